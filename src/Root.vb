Public Class Root
    Private Sub Root_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TextBox1.Text = ""
        TextBox1.Select()
        My.Settings.RtCancel = True
    End Sub

    'OK: the degree goes to My.Settings.Root, which dosrt reads after the dialog closes.
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        My.Settings.Root = Val(TextBox1.Text)
        My.Settings.RtCancel = False
        Me.Close()
    End Sub

    'Cancel, like the close box: RtCancel stays set from Load, dosrt sees it, clears it and changes nothing.
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
