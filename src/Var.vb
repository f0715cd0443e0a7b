''' <summary>
''' Asks for one value and appends it to the calculator's ListBox1, marking the calculator unsaved.
''' A value already in the list is added again only if the user answers Yes. An empty entry or
''' Button2 closes without any change.
''' </summary>
Public Class Var
    Private Sub Var_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TextBox1.Text = ""
        TextBox1.Select()
    End Sub

    'OK: adds the typed value to the variables the way addfrst does.
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Empty text adds nothing but still reaches the Close below.
        If TextBox1.Text = "" Then
        ElseIf calculator.ListBox1.Items.Contains(TextBox1.Text) = True Then
            If MsgBox(calculator.val_al_ent + vbNewLine + calculator.reenter, MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                calculator.ListBox1.Items.Add(TextBox1.Text)
                calculator.saved = False
            End If
        Else
            calculator.ListBox1.Items.Add(TextBox1.Text)
            calculator.saved = False
        End If
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
