''' <summary>
''' Shows the text kept in calculator.exception in a text box; Button1 only closes the window.
''' </summary>
Public Class Report
    'Shows the exception that doeq caught.
    Private Sub Report_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TextBox1.Text = calculator.exception
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class
