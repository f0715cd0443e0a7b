Public Class Power
    Private Sub Power_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TextBox1.Text = ""
        TextBox1.Select()
        My.Settings.PwrCancel = True
    End Sub

    'OK: the exponent goes to My.Settings.Power, which dop2 reads after the dialog closes.
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        My.Settings.Power = Val(TextBox1.Text)
        My.Settings.PwrCancel = False
        Me.Close()
    End Sub

    'Cancel, like the close box: PwrCancel stays set from Load, dop2 sees it, clears it and changes nothing.
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
