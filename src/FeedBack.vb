Public Class FeedBack
    Private Sub FeedBack_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip1.SetToolTip(TextBox2, calculator.email)
        ToolTip1.SetToolTip(TextBox3, calculator.hrd_of)
        ToolTip1.SetToolTip(TextBox4, calculator.desc)
    End Sub

    'The checked answer of a group of radio buttons, or "" when none is checked.
    Private Function answer(ByVal group As Panel) As String
        For Each choice As RadioButton In group.Controls
            If choice.Checked Then Return choice.Text
        Next
        Return ""
    End Function

    'Send: one mail with every question and its answer; host, port and SSL come from the config.
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If TextBox1.Text = "" Or TextBox2.Text = "" Or TextBox3.Text = "" Or answer(Panel1) = "" Or answer(Panel2) = "" Then
            MsgBox(calculator.fill, MsgBoxStyle.Exclamation)
            Return
        End If
        Try
            Dim Message As New Net.Mail.MailMessage
            Message.Subject = "ZalvaTix feedback"
            Message.To.Add("feedback@mail.example")
            Message.From = New Net.Mail.MailAddress("feedback@mail.example")
            Message.Body = String.Join(vbNewLine, New String() {
                "Version: " & My.Settings.Version,
                Label1.Text & " " & TextBox1.Text,
                Label4.Text & " " & TextBox2.Text,
                Label5.Text & " " & TextBox3.Text,
                Label6.Text & " " & answer(Panel1),
                Label7.Text & " " & answer(Panel2),
                Label8.Text & " " & TextBox4.Text,
                Label9.Text & " " & TextBox5.Text,
                Label10.Text & " " & TextBox6.Text,
                Label11.Text & " " & TextBox7.Text})
            Dim SMTP As New Net.Mail.SmtpClient()
            SMTP.Send(Message)
            MsgBox(calculator.fdbk, MsgBoxStyle.Information)
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub
End Class
