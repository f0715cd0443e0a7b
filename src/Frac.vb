Public Class Frac
    'Shows the active value of the calculator as a fraction in lowest terms.
    Private Sub Frac_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim value As String
        If calculator.eq = True Then
            value = calculator.TextBox3.Text
        ElseIf calculator.lbl2 = True Then
            value = calculator.TextBox2.Text
        Else
            value = calculator.TextBox1.Text
        End If
        Label1.Text = ""
        If value = "" Then Return
        Try
            Dim numerator As Decimal = CDec(Val(value))
            Dim denominator As Decimal = 1
            While numerator <> Decimal.Truncate(numerator) And denominator < 1000000000000000D
                numerator *= 10
                denominator *= 10
            End While
            numerator = Decimal.Truncate(numerator)
            Dim a As Decimal = Math.Abs(numerator), b As Decimal = denominator
            While b <> 0
                Dim r As Decimal = a Mod b
                a = b
                b = r
            End While
            If a = 0 Then a = 1
            Label1.Text = (numerator / a).ToString & "/" & (denominator / a).ToString
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class
