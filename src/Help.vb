Public Class Help
    Private Sub Help_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TextBox1.Text = String.Join(vbNewLine, New String() {
            "Type the first value, choose an operator (+, -, x, /), type the second value and press =.",
            "Pressing another operator first finishes the pending calculation, so 2 + 3 x 4 = gives 20.",
            "The result of the last = is kept in Ans; MS, MR and MC save, recall and clear the memory.",
            "Sine, Cosine and Tangent work in radians. x^y and y√x ask for the exponent or degree.",
            "The arrow below the keys opens the log and the variables. Save and Open keep them in a *.vbtlog file.",
            "Double-click a variable to put it on the screen.",
            "",
            "Keyboard shortcuts (Options, Enable Keyboard Shortcuts):",
            "0-9 and .   type the value",
            "+ - * /     the operators (numeric keypad)",
            "Enter, End  equals",
            "Insert      change the sign",
            "Backspace   delete the last digit",
            "S, C, T     sine, cosine, tangent",
            "hold H      show Sinh, Cosh and Tanh instead",
            "L           show or hide the log",
            "F1          this help",
            "",
            "Hold Ctrl and click a screen field to hear its content."})
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class
