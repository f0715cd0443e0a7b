' Implements the calculator's key handlers: digit and decimal-point entry, fixed constants,
' trigonometric and hyperbolic functions, n-th roots, and the plus and minus operators. The
' handlers share form state: lbl1 and lbl2 choose whether input goes to the first operand box
' TextBox1 or the second operand box TextBox2, sym holds the pending operator, and eq marks that
' TextBox3 holds a finished result. Most handlers check eq first and either discard that result or
' carry it into TextBox1, so input after a result starts from a known state. Operator keys
' evaluate any pending operation once a second operand exists, append the step to the TextBox4
' history, clear saved, then keep the running value in TextBox1 and move input to TextBox2.
Partial Public Class calculator
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Starts True and is set False each time doplus or dominus appends a line to the TextBox4
    ''' history.
    ''' </summary>
    Public saved As Boolean = True


    'Führt Quadratwurzel aus
    Private Sub dosrt()
        ' Negative values in the active field are refused before the dialog opens, so no root of a
        ' negative number is ever computed and the dialog is not shown at all.
        If Val(TextBox1.Text) < 0 And lbl1 = True Then
            Exit Sub
        ElseIf Val(TextBox2.Text) < 0 And lbl2 = True Then
            Exit Sub
        ElseIf Val(TextBox3.Text) < 0 And eq = True Then
            Exit Sub
        End If
        ' The Root dialog is modal, so My.Settings.Root and RtCancel are read only after it
        ' closes.
        Root.ShowDialog()
        ' The Root dialog sets this flag on cancel; as in dop2, nothing changes then.
        If My.Settings.RtCancel = True Then
            ' The flag is cleared here so the next call does not see a stale cancel from this one.
            My.Settings.RtCancel = False
            Exit Sub
        End If
        If eq = True Then
            ' The root index n from settings is applied as the exponent 1/n, so 16 with Root 2
            ' gives 16 ^ 0.5 = 4.
            val1 = Val(TextBox3.Text) ^ (1 / My.Settings.Root)
            TextBox1.Text = val1
            val2 = 0
            TextBox2.Text = ""
            sym.Text = ""
            TextBox3.Text = ""
            eq = False
            lbl1 = True
            lbl2 = False
            ' Without this exit, lbl1 has just been set True, so the block below would take the
            ' root of the new TextBox1 value a second time.
            Exit Sub
        End If
        If lbl1 = True Then
            val1 = Val(TextBox1.Text) ^ (1 / My.Settings.Root)
            TextBox1.Text = val1
        End If
        ' This is a separate If rather than ElseIf, so when both flags are True both operands are
        ' rooted.
        If lbl2 = True Then
            val2 = Val(TextBox2.Text) ^ (1 / My.Settings.Root)
            TextBox2.Text = val2
        End If
    End Sub

    'Fügt Pi ein
    Private Sub pi2()
        ' After a result the constant replaces it as the first operand and the operator is
        ' dropped; the later lbl1 check then writes the same text again, which changes nothing.
        If eq = True Then
            TextBox1.Text = "1.5707963267948966192313216916398"
            val2 = 0
            TextBox2.Text = ""
            sym.Text = ""
            TextBox3.Text = ""
            eq = False
            lbl1 = True
            lbl2 = False
        End If
        ' Only the field whose flag is set is overwritten; the digits typed so far are replaced,
        ' not appended to.
        If lbl1 = True Then
            TextBox1.Text = "1.5707963267948966192313216916398"
        End If
        If lbl2 = True Then
            TextBox2.Text = "1.5707963267948966192313216916398"
        End If
    End Sub
    ''' <summary>
    ''' Same pattern as pi2, writing π divided by 3 as literal text that Val later parses.
    ''' </summary>
    Private Sub pi3()
        If eq = True Then
            TextBox1.Text = "1.0471975511965977461542144610932"
            val2 = 0
            TextBox2.Text = ""
            sym.Text = ""
            TextBox3.Text = ""
            eq = False
            lbl1 = True
            lbl2 = False
        End If
        If lbl1 = True Then
            TextBox1.Text = "1.0471975511965977461542144610932"
        End If
        If lbl2 = True Then
            TextBox2.Text = "1.0471975511965977461542144610932"
        End If
    End Sub
    ''' <summary>
    ''' Same pattern as pi2, writing π divided by 4.
    ''' </summary>
    Private Sub pi4()
        If eq = True Then
            TextBox1.Text = "0.78539816339744830961566084581988"
            val2 = 0
            TextBox2.Text = ""
            sym.Text = ""
            TextBox3.Text = ""
            eq = False
            lbl1 = True
            lbl2 = False
        End If
        If lbl1 = True Then
            TextBox1.Text = "0.78539816339744830961566084581988"
        End If
        If lbl2 = True Then
            TextBox2.Text = "0.78539816339744830961566084581988"
        End If
    End Sub
    ''' <summary>
    ''' Same pattern as pi2, writing π divided by 6.
    ''' </summary>
    Private Sub pi6()
        If eq = True Then
            TextBox1.Text = "0.52359877559829887307710723054658"
            val2 = 0
            TextBox2.Text = ""
            sym.Text = ""
            TextBox3.Text = ""
            eq = False
            lbl1 = True
            lbl2 = False
        End If
        If lbl1 = True Then
            TextBox1.Text = "0.52359877559829887307710723054658"
        End If
        If lbl2 = True Then
            TextBox2.Text = "0.52359877559829887307710723054658"
        End If
    End Sub
    ''' <summary>
    ''' Same pattern as pi2, writing π itself.
    ''' </summary>
    Private Sub pi1()
        If eq = True Then
            TextBox1.Text = "3.1415926535897932384626433832795"
            val2 = 0
            TextBox2.Text = ""
            sym.Text = ""
            TextBox3.Text = ""
            eq = False
            lbl1 = True
            lbl2 = False
        End If
        If lbl1 = True Then
            TextBox1.Text = "3.1415926535897932384626433832795"
        End If
        If lbl2 = True Then
            TextBox2.Text = "3.1415926535897932384626433832795"
        End If
    End Sub

    'Rechnet Tangens bzw. Tangens hyp.
    Private Sub dotan()
        ' The button caption selects the function, so a caption other than "Tangent" or "Tanh"
        ' makes the key do nothing.
        If Button22.Text = "Tangent" Then
            ' An empty active field is skipped so Val does not turn it into 0 and write tan(0)
            ' into the box.
            If TextBox1.Text = "" And lbl1 = True Then
                Exit Sub
            ElseIf TextBox2.Text = "" And lbl2 = True Then
                Exit Sub
            ElseIf eq = True Then
                ' Math.Tan works in radians, so entering π/4 via pi4 gives a value of about 1
                ' here.
                val1 = Math.Tan(Val(TextBox3.Text))
                TextBox1.Text = val1
                val2 = 0
                TextBox2.Text = ""
                sym.Text = ""
                TextBox3.Text = ""
                eq = False
                lbl1 = True
                lbl2 = False
                Exit Sub
            ElseIf lbl1 = True Then
                val1 = Math.Tan(Val(TextBox1.Text))
                TextBox1.Text = val1
            ElseIf lbl2 = True Then
                val2 = Math.Tan(Val(TextBox2.Text))
                TextBox2.Text = val2
            End If
        ElseIf Button22.Text = "Tanh" Then
            If TextBox1.Text = "" And lbl1 = True Then
                Exit Sub
            ElseIf TextBox2.Text = "" And lbl2 = True Then
                Exit Sub
            ElseIf eq = True Then
                val1 = Math.Tanh(Val(TextBox3.Text))
                TextBox1.Text = val1
                val2 = 0
                TextBox2.Text = ""
                sym.Text = ""
                TextBox3.Text = ""
                eq = False
                lbl1 = True
                lbl2 = False
                Exit Sub
            ElseIf lbl1 = True Then
                val1 = Math.Tanh(Val(TextBox1.Text))
                TextBox1.Text = val1
            ElseIf lbl2 = True Then
                val2 = Math.Tanh(Val(TextBox2.Text))
                TextBox2.Text = val2
            End If
        End If
    End Sub

    'Rechnet Kosinus bzw. Kosinus hyp.
    Private Sub docos()
        ' Both captions are accepted, so the key keeps working whichever of the two caption texts
        ' the form shows.
        If Button25.Text = "Cosine" Or Button25.Text = "Cosinus" Then
            If TextBox1.Text = "" And lbl1 = True Then
                Exit Sub
            ElseIf TextBox2.Text = "" And lbl2 = True Then
                Exit Sub
            ElseIf eq = True Then
                val1 = Math.Cos(Val(TextBox3.Text))
                TextBox1.Text = val1
                val2 = 0
                TextBox2.Text = ""
                sym.Text = ""
                TextBox3.Text = ""
                eq = False
                lbl1 = True
                lbl2 = False
                Exit Sub
            ElseIf lbl1 = True Then
                val1 = Math.Cos(Val(TextBox1.Text))
                TextBox1.Text = val1
            ElseIf lbl2 = True Then
                val2 = Math.Cos(Val(TextBox2.Text))
                TextBox2.Text = val2
            End If
        ElseIf Button25.Text = "Cosh" Then
            If TextBox1.Text = "" And lbl1 = True Then
                Exit Sub
            ElseIf TextBox2.Text = "" And lbl2 = True Then
                Exit Sub
            ElseIf eq = True Then
                val1 = Math.Cosh(Val(TextBox3.Text))
                TextBox1.Text = val1
                val2 = 0
                TextBox2.Text = ""
                sym.Text = ""
                TextBox3.Text = ""
                eq = False
                lbl1 = True
                lbl2 = False
                Exit Sub
            ElseIf lbl1 = True Then
                val1 = Math.Cosh(Val(TextBox1.Text))
                TextBox1.Text = val1
            ElseIf lbl2 = True Then
                val2 = Math.Cosh(Val(TextBox2.Text))
                TextBox2.Text = val2
            End If
        End If
    End Sub

    'Rechnet Sinus bzw. Sinus hyp.
    Private Sub dosin()
        ' As in docos, either caption text selects sine and "Sinh" selects the hyperbolic form.
        If Button24.Text = "Sine" Or Button24.Text = "Sinus" Then
            If TextBox1.Text = "" And lbl1 = True Then
                Exit Sub
            ElseIf TextBox2.Text = "" And lbl2 = True Then
                Exit Sub
            ElseIf eq = True Then
                val1 = Math.Sin(Val(TextBox3.Text))
                TextBox1.Text = val1
                val2 = 0
                TextBox2.Text = ""
                sym.Text = ""
                TextBox3.Text = ""
                eq = False
                lbl1 = True
                lbl2 = False
                Exit Sub
            ElseIf lbl1 = True Then
                val1 = Math.Sin(Val(TextBox1.Text))
                TextBox1.Text = val1
            ElseIf lbl2 = True Then
                val2 = Math.Sin(Val(TextBox2.Text))
                TextBox2.Text = val2
            End If
        ElseIf Button24.Text = "Sinh" Then
            If TextBox1.Text = "" And lbl1 = True Then
                Exit Sub
            ElseIf TextBox2.Text = "" And lbl2 = True Then
                Exit Sub
            ElseIf eq = True Then
                val1 = Math.Sinh(Val(TextBox3.Text))
                TextBox1.Text = val1
                val2 = 0
                TextBox2.Text = ""
                sym.Text = ""
                TextBox3.Text = ""
                eq = False
                lbl1 = True
                lbl2 = False
                Exit Sub
            ElseIf lbl1 = True Then
                val1 = Math.Sinh(Val(TextBox1.Text))
                TextBox1.Text = val1
            ElseIf lbl2 = True Then
                val2 = Math.Sinh(Val(TextBox2.Text))
                TextBox2.Text = val2
            End If
        End If
    End Sub

    'Fügt 1 in das Ergebnisfeld ein
    Private Sub doone()
        ' A digit after a result starts a new calculation: all three boxes, both values and the
        ' operator are cleared rather than reused.
        If eq = True Then
            eq = False
            TextBox1.Text = ""
            TextBox2.Text = ""
            TextBox3.Text = ""
            val1 = 0
            val2 = 0
            sym.Text = ""
        End If
        If lbl1 = True Then
            ' A lone "0" is replaced instead of appended, so pressing 0 then 1 shows "1" rather
            ' than "01"; "0." is not exactly "0", so digits after a decimal point append normally.
            If TextBox1.Text = "0" Then
                TextBox1.Text = "1"
            Else
                TextBox1.Text &= "1"
            End If
        ElseIf lbl2 = True Then
            If TextBox2.Text = "0" Then
                TextBox2.Text = "1"
            Else
                TextBox2.Text &= "1"
            End If
        End If
    End Sub

    'Fügt 2 in das Ergebnisfeld ein
    Private Sub dotwo()
        ' Same entry rule as doone: clear after a result, replace a lone "0", otherwise append.
        If eq = True Then
            eq = False
            TextBox1.Text = ""
            TextBox2.Text = ""
            TextBox3.Text = ""
            val1 = 0
            val2 = 0
            sym.Text = ""
        End If
        If lbl1 = True Then
            If TextBox1.Text = "0" Then
                TextBox1.Text = "2"
            Else
                TextBox1.Text &= "2"
            End If
        ElseIf lbl2 = True Then
            If TextBox2.Text = "0" Then
                TextBox2.Text = "2"
            Else
                TextBox2.Text &= "2"
            End If
        End If
    End Sub

    'Fügt 3 in das Ergebnisfeld ein
    Private Sub dothree()
        If eq = True Then
            eq = False
            TextBox1.Text = ""
            TextBox2.Text = ""
            TextBox3.Text = ""
            val1 = 0
            val2 = 0
            sym.Text = ""
        End If
        If lbl1 = True Then
            If TextBox1.Text = "0" Then
                TextBox1.Text = "3"
            Else
                TextBox1.Text &= "3"
            End If
        ElseIf lbl2 = True Then
            If TextBox2.Text = "0" Then
                TextBox2.Text = "3"
            Else
                TextBox2.Text &= "3"
            End If
        End If
    End Sub

    'Fügt 4 in das Ergebnisfeld ein
    Private Sub dofour()
        If eq = True Then
            eq = False
            TextBox1.Text = ""
            TextBox2.Text = ""
            TextBox3.Text = ""
            val1 = 0
            val2 = 0
            sym.Text = ""
        End If
        If lbl1 = True Then
            If TextBox1.Text = "0" Then
                TextBox1.Text = "4"
            Else
                TextBox1.Text &= "4"
            End If
        ElseIf lbl2 = True Then
            If TextBox2.Text = "0" Then
                TextBox2.Text = "4"
            Else
                TextBox2.Text &= "4"
            End If
        End If
    End Sub

    'Fügt 5 in das Ergebnisfeld ein
    Private Sub dofive()
        If eq = True Then
            eq = False
            TextBox1.Text = ""
            TextBox2.Text = ""
            TextBox3.Text = ""
            val1 = 0
            val2 = 0
            sym.Text = ""
        End If
        If lbl1 = True Then
            If TextBox1.Text = "0" Then
                TextBox1.Text = "5"
            Else
                TextBox1.Text &= "5"
            End If
        ElseIf lbl2 = True Then
            If TextBox2.Text = "0" Then
                TextBox2.Text = "5"
            Else
                TextBox2.Text &= "5"
            End If
        End If
    End Sub

    'Fügt 6 in das Ergebnisfeld ein
    Private Sub dosix()
        If eq = True Then
            eq = False
            TextBox1.Text = ""
            TextBox2.Text = ""
            TextBox3.Text = ""
            val1 = 0
            val2 = 0
            sym.Text = ""
        End If
        If lbl1 = True Then
            If TextBox1.Text = "0" Then
                TextBox1.Text = "6"
            Else
                TextBox1.Text &= "6"
            End If
        ElseIf lbl2 = True Then
            If TextBox2.Text = "0" Then
                TextBox2.Text = "6"
            Else
                TextBox2.Text &= "6"
            End If
        End If
    End Sub

    'Fügt 7 in das Ergebnisfeld ein
    Private Sub doseven()
        If eq = True Then
            eq = False
            TextBox1.Text = ""
            TextBox2.Text = ""
            TextBox3.Text = ""
            val1 = 0
            val2 = 0
            sym.Text = ""
        End If
        If lbl1 = True Then
            If TextBox1.Text = "0" Then
                TextBox1.Text = "7"
            Else
                TextBox1.Text &= "7"
            End If
        ElseIf lbl2 = True Then
            If TextBox2.Text = "0" Then
                TextBox2.Text = "7"
            Else
                TextBox2.Text &= "7"
            End If
        End If
    End Sub

    'Fügt 8 in das Ergebnisfeld ein
    Private Sub doeight()
        If eq = True Then
            eq = False
            TextBox1.Text = ""
            TextBox2.Text = ""
            TextBox3.Text = ""
            val1 = 0
            val2 = 0
            sym.Text = ""
        End If
        If lbl1 = True Then
            If TextBox1.Text = "0" Then
                TextBox1.Text = "8"
            Else
                TextBox1.Text &= "8"
            End If
        ElseIf lbl2 = True Then
            If TextBox2.Text = "0" Then
                TextBox2.Text = "8"
            Else
                TextBox2.Text &= "8"
            End If
        End If
    End Sub

    'Fügt 9 in das Ergebnisfeld ein
    Private Sub donine()
        If eq = True Then
            eq = False
            TextBox1.Text = ""
            TextBox2.Text = ""
            TextBox3.Text = ""
            val1 = 0
            val2 = 0
            sym.Text = ""
        End If
        If lbl1 = True Then
            If TextBox1.Text = "0" Then
                TextBox1.Text = "9"
            Else
                TextBox1.Text &= "9"
            End If
        ElseIf lbl2 = True Then
            If TextBox2.Text = "0" Then
                TextBox2.Text = "9"
            Else
                TextBox2.Text &= "9"
            End If
        End If
    End Sub

    'Fügt 0 in das Ergebnisfeld ein
    Private Sub dozero()
        ' Same entry rule as the other digit keys.
        If eq = True Then
            eq = False
            TextBox1.Text = ""
            TextBox2.Text = ""
            TextBox3.Text = ""
            val1 = 0
            val2 = 0
            sym.Text = ""
        End If
        If lbl1 = True Then
            ' Keeping "0" as "0" stops repeated presses from building "000"; any other text,
            ' including "", gets a "0" appended.
            If TextBox1.Text = "0" Then
                TextBox1.Text = "0"
            Else
                TextBox1.Text &= "0"
            End If
        ElseIf lbl2 = True Then
            If TextBox2.Text = "0" Then
                TextBox2.Text = "0"
            Else
                TextBox2.Text &= "0"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Unlike the digit keys, a decimal point after a result keeps that result as the first
    ''' operand, so e.g. a result of 12 followed by this key yields "12.".
    ''' </summary>
    Private Sub docomma()
        If eq = True Then
            eq = False
            ' Val, as the other methods use, reads "MATH ERROR" as 0, which is shown in its place.
            val1 = Val(TextBox3.Text)
            TextBox1.Text = val1
            TextBox2.Text = ""
            TextBox3.Text = ""
            val2 = 0
            sym.Text = ""
        End If
        If lbl1 = True Then
            ' Assigning a Double to Text writes "." as its separator (calculator_Load sets the
            ' number format). Either character counts as present, and only "." is appended
            ' because Val reads only "." as the decimal point.
            If TextBox1.Text.Contains(",") = False And TextBox1.Text.Contains(".") = False Then
                ' An empty field becomes "0" first, so the key yields "0." instead of a bare ".".
                If TextBox1.Text = "" Then
                    TextBox1.Text = "0"
                End If
                TextBox1.Text &= "."
            End If
        ElseIf lbl2 = True Then
            ' Same rule for the second operand, so at most one separator is ever added to either
            ' box.
            If TextBox2.Text.Contains(",") = False And TextBox2.Text.Contains(".") = False Then
                If TextBox2.Text = "" Then
                    TextBox2.Text = "0"
                End If
                TextBox2.Text &= "."
            End If
        End If
    End Sub

    'Rechnet Plus
    Private Sub doplus()
        ' A field showing Infinity is reset to 0 before being parsed; ElseIf means only the first
        ' box is reset when both show it.
        If TextBox1.Text.Contains("Infinity") Then
            TextBox1.Text = "0"
        ElseIf TextBox2.Text.Contains("Infinity") Then
            TextBox2.Text = "0"
        End If
        ' Chaining: with an operator pending and a second operand typed, that operation is
        ' evaluated first, e.g. TextBox1 "7", sym "x", TextBox2 "6" leaves "42" in TextBox1 and
        ' logs "7 x 6 = 42".
        If lbl2 = True And TextBox2.Text <> "" Then
            val1 = Val(TextBox1.Text)
            val2 = Val(TextBox2.Text)
            ' The left operand is kept in result because TextBox1 is overwritten with the answer
            ' before the history line is built.
            result = val1
            If sym.Text = "+" Then
                TextBox1.Text = Val(val1 + val2)
            ElseIf sym.Text = "-" Then
                TextBox1.Text = Val(val1 - val2)
            ElseIf sym.Text = "x" Then
                TextBox1.Text = Val(val1 * val2)
            ElseIf sym.Text = "/" And Not val2 = 0 Then
                TextBox1.Text = Val(val1 / val2)
            ElseIf sym.Text = "/" And val2 = 0 Then
                ' Division by zero exits before anything is cleared, so both operands and the
                ' operator stay as typed and can be corrected.
                MsgBox(div_zero, MsgBoxStyle.Critical)
                Exit Sub
            End If
            ' Negative second operands are logged in parentheses, so 5 - -3 appears as "5 - (-3) =
            ' 8".
            If Val(TextBox2.Text) < 0 Then
                TextBox4.Text &= result & " " & sym.Text & " " & "(" & TextBox2.Text & ")" & " = " & TextBox1.Text & vbNewLine
            Else
                TextBox4.Text &= result & " " & sym.Text & " " & TextBox2.Text & " = " & TextBox1.Text & vbNewLine
            End If
            saved = False
            ' The answer becomes the new left operand and the second field is emptied to take the
            ' next number.
            val1 = Val(TextBox1.Text)
            val2 = 0
            TextBox2.Text = ""
            TextBox3.Text = ""
        End If
        ' After a result, that result becomes the first operand so the plus continues from it.
        If eq = True Then
            eq = False
            ' The "MATH ERROR" text is not carried over as an operand; 0 is used instead.
            If Not TextBox3.Text = "MATH ERROR" Then
                TextBox1.Text = TextBox3.Text
                val1 = Val(TextBox3.Text)
            ElseIf TextBox3.Text = "MATH ERROR" Then
                TextBox1.Text = "0"
                val1 = 0
            End If
            TextBox2.Text = ""
            TextBox3.Text = ""
            val2 = 0
            sym.Text = ""
        End If
        ' Input now goes to the second operand and the pending operator is replaced by "+",
        ' whichever operator was pending before.
        lbl1 = False
        lbl2 = True
        sym.Text = "+"
        ' An empty first operand becomes "0" so the calculation reads as 0 + the next number.
        If TextBox1.Text = "" Then
            TextBox1.Text = "0"
        End If
        val1 = Val(TextBox1.Text)
        ' Enabled is set True on these twelve buttons every time plus is pressed.
        Button1.Enabled = True
        Button2.Enabled = True
        Button3.Enabled = True
        Button4.Enabled = True
        Button5.Enabled = True
        Button6.Enabled = True
        Button7.Enabled = True
        Button8.Enabled = True
        Button9.Enabled = True
        Button10.Enabled = True
        Button11.Enabled = True
        Button20.Enabled = True
    End Sub

    Private Sub dominus()
        ' An error result is cleared first and eq reset, so the eq block below is skipped and the
        ' method ends with "0" as first operand and "-" pending.
        If TextBox3.Text = "MATH ERROR" Then
            TextBox1.Text = "0"
            TextBox2.Text = ""
            TextBox3.Text = ""
            eq = False
            lbl2 = False
            lbl1 = True
            val1 = 0
            val2 = 0
        Else
            val1 = Val(TextBox1.Text)
        End If
        ' After a normal result, minus continues from it and returns here, setting the operator
        ' itself; the button re-enabling further down is not reached on this path.
        If eq = True Then
            eq = False
            TextBox1.Text = TextBox3.Text
            TextBox2.Text = ""
            TextBox3.Text = ""
            val1 = Val(TextBox1.Text)
            val2 = 0
            sym.Text = "-"
            lbl1 = False
            lbl2 = True
            Exit Sub
        End If
        ' Same chaining as in doplus: a pending operation with a typed second operand is evaluated
        ' and logged before "-" becomes the new operator.
        If lbl2 = True And TextBox2.Text <> "" Then
            val1 = Val(TextBox1.Text)
            val2 = Val(TextBox2.Text)
            result = val1
            If sym.Text = "+" Then
                TextBox1.Text = Val(val1 + val2)
            ElseIf sym.Text = "-" Then
                TextBox1.Text = Val(val1 - val2)
            ElseIf sym.Text = "x" Then
                TextBox1.Text = Val(val1 * val2)
            ElseIf sym.Text = "/" And Not val2 = 0 Then
                TextBox1.Text = Val(val1 / val2)
            ElseIf sym.Text = "/" And val2 = 0 Then
                ' As in doplus, the exit keeps operands and operator unchanged after the
                ' division-by-zero message.
                MsgBox(div_zero, MsgBoxStyle.Critical)
                Exit Sub
            End If
            If Val(TextBox2.Text) < 0 Then
                TextBox4.Text &= result & " " & sym.Text & " " & "(" & TextBox2.Text & ")" & " = " & TextBox1.Text & vbNewLine
            Else
                TextBox4.Text &= result & " " & sym.Text & " " & TextBox2.Text & " = " & TextBox1.Text & vbNewLine
            End If
            saved = False
            val1 = Val(TextBox1.Text)
            val2 = 0
            TextBox2.Text = ""
            TextBox3.Text = ""
        End If
        Button1.Enabled = True
        Button2.Enabled = True
        Button3.Enabled = True
        Button4.Enabled = True
        Button5.Enabled = True
        Button6.Enabled = True
        Button7.Enabled = True
        Button8.Enabled = True
        Button9.Enabled = True
        Button10.Enabled = True
        Button11.Enabled = True
        Button20.Enabled = True
        ' Input moves to the second operand, so the next digits form the number to subtract.
        lbl1 = False
        lbl2 = True
        sym.Text = "-"
        ' An empty first operand is shown as "0" so the pending calculation reads as 0 - the next
        ' number.
        If TextBox1.Text = "" Then
            TextBox1.Text = "0"
        End If
    End Sub

    ''' <summary>
    ''' Starts True so the first digits go to TextBox1; the handlers above switch it with lbl2 when
    ''' an operator is chosen or a result is consumed.
    ''' </summary>
    Public lbl1 As Boolean = True
    ''' <summary>
    ''' True while input goes to the second operand box TextBox2, which is the state the operator
    ''' keys test before evaluating a chained operation.
    ''' </summary>
    Public lbl2 As Boolean

    ''' <summary>
    ''' True when TextBox3 holds a finished result; each handler that consumes or discards that
    ''' result sets it back to False.
    ''' </summary>
    Public eq As Boolean

    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Button11 As System.Windows.Forms.Button
    ''' <summary>
    ''' History box: doplus and dominus each append one line per evaluated operation in the form "a
    ''' op b = c".
    ''' </summary>
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
End Class
