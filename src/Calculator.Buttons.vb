' Runs a button-driven two-operand calculator on a Windows Forms form, and also handles memory,
' the calculation log, recent files and several dialogs. TextBox1 holds the first operand,
' TextBox2 the second, TextBox3 the result, TextBox4 the log and TextBox5 the memory, while sym
' shows the pending operator. Every method shares three flags that set the mode: lbl1 while the
' first operand is entered, lbl2 while the second is entered, and eq once a result is shown. The
' operator methods finish any pending operation into TextBox1 and switch to second-operand mode,
' and doeq writes the result and switches to result mode. Each finished operation appends a line
' to TextBox4 and clears saved.
Imports System.Math, Microsoft.VisualBasic
Imports System.IO
Imports System.Runtime
Partial Public Class calculator
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Holds the first operand as text. It is captured just before a chained operation overwrites
    ''' TextBox1, so the log line can still show it.
    ''' </summary>
    Public result$
    ''' <summary>
    ''' Holds a copy of the whole TextBox4 log, refreshed after each equals.
    ''' </summary>
    Public log$
    ''' <summary>
    ''' Holds a value during the recent-file rotation, and afterwards the path that was just opened.
    ''' </summary>
    Public path$
    ''' <summary>
    ''' Holds the path in the top recent-file entry once an entry has been opened.
    ''' </summary>
    Public selpath$
    ''' <summary>
    ''' Holds the first operand as a number, read from TextBox1 with Val, so empty or non-numeric
    ''' text gives 0.
    ''' </summary>
    Public val1#
    ''' <summary>
    ''' val2 holds the second operand. The memory value is what TextBox5 (the Memory Screen) shows:
    ''' mems and memc set it and meml recalls it, so a calculation in between leaves it alone.
    ''' </summary>
    Public val2#
    Public val3#
    ''' <summary>
    ''' Holds the full exception text from a failed equals; it is set just before the Report dialog
    ''' opens.
    ''' </summary>
    Public exception$
    ''' <summary>
    ''' Holds the value that Button42 writes into the active operand field.
    ''' </summary>
    Public ans#
    ''' <summary>
    ''' Holds the prompt shown when a recent file is opened while the log has unsaved lines.
    ''' </summary>
    Public savelog$
    ''' <summary>
    ''' Holds the confirmation prompt shown before the log is cleared.
    ''' </summary>
    Public cll$
    ''' <summary>
    ''' Holds the message shown whenever a division has a zero divisor.
    ''' </summary>
    Public div_zero$

    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog

    ''' <summary>
    ''' Handles the multiply key. It first leaves any error or result state. Then, if a second
    ''' operand is waiting, it completes the pending operation as equals would, but writes the
    ''' answer into TextBox1 so it becomes the next first operand. For example, 6 + 4 followed by
    ''' this key puts 10 in TextBox1, logs "6 + 4 = 10", and leaves x as the operator with TextBox2
    ''' empty for the next number.
    ''' </summary>
    Private Sub doby()
        ' A shown MATH ERROR cannot be used as an operand, so the calculator restarts from 0 in
        ' first-operand mode.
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
        ' After equals, the shown result becomes the new first operand.
        If eq = True Then
            If TextBox3.Text <> "MATH ERROR" Then
                TextBox1.Text = TextBox3.Text
                val1 = Val(TextBox3.Text)
            ElseIf TextBox3.Text = "MATH ERROR" Then
                TextBox1.Text = "0"
                val1 = 0
            End If
            eq = False
            ' The raw result text replaces whatever was set just above. val1 becomes 0 here
            ' because TextBox3 was already emptied, and the last step of the method reloads it
            ' from TextBox1.
            TextBox1.Text = TextBox3.Text

            TextBox2.Text = ""
            TextBox3.Text = ""
            val1 = Val(TextBox3.Text)
            val2 = 0
            sym.Text = ""
        End If
        ' Runs only in second-operand mode with a typed operand. sym still holds the previous
        ' operator, and that operator is applied here.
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
            ElseIf sym.Text = "/" And val2 <> 0 Then
                TextBox1.Text = Val(val1 / val2)
            ElseIf sym.Text = "/" And val2 = 0 Then
                MsgBox(div_zero, MsgBoxStyle.Critical)
                Exit Sub
            End If
            ' A negative second operand is wrapped in parentheses, so 5 - -3 is logged as "5 -
            ' (-3) = 8".
            If Val(TextBox2.Text) < 0 Then
                TextBox4.Text =
                    TextBox4.Text +
                    result + " " +
                    sym.Text + " (" +
                    TextBox2.Text + ") = " +
                    TextBox1.Text + vbNewLine
            Else
                TextBox4.Text =
                    TextBox4.Text +
                    result + " " +
                    sym.Text + " " +
                    TextBox2.Text + " = " +
                    TextBox1.Text + vbNewLine
            End If
            saved = False
            val1 = Val(TextBox1.Text)
            val2 = 0
            TextBox2.Text = ""
            TextBox3.Text = ""
        End If
        ' Button1 through Button11 and Button20 are re-enabled on every call that gets this far.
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
        ' Switches to second-operand mode. An empty first operand is shown as 0, so the log and
        ' the next calculation have a number to use.
        lbl1 = False
        lbl2 = True
        sym.Text = "x"
        If TextBox1.Text = "" Then
            TextBox1.Text = "0"
        End If
        val1 = Val(TextBox1.Text)
    End Sub


    ''' <summary>
    ''' Handles the divide key with the same steps as doby, with two differences: the carried result
    ''' is passed through Val before the raw text replaces it, and Button20 is not among the
    ''' re-enabled keys.
    ''' </summary>
    Private Sub dodiv()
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
        If eq = True Then
            If TextBox3.Text <> "MATH ERROR" Then
                TextBox1.Text = Val(TextBox3.Text)
                val1 = Val(TextBox3.Text)
            ElseIf TextBox3.Text = "MATH ERROR" Then
                TextBox1.Text = "0"
                val1 = 0
            End If
            eq = False
            TextBox1.Text = TextBox3.Text

            TextBox2.Text = ""
            TextBox3.Text = ""
            val1 = Val(TextBox3.Text)
            val2 = 0
            sym.Text = ""
        End If
        ' When the second operand is typed exactly as "0", the pending operation is skipped
        ' entirely and only the operator changes to /. Text such as "00" still enters here and,
        ' with / pending, reaches the zero-divisor message.
        If lbl2 = True And TextBox2.Text <> "0" And TextBox2.Text <> "" Then
            val1 = Val(TextBox1.Text)
            val2 = Val(TextBox2.Text)
            result = val1
            If sym.Text = "+" Then
                TextBox1.Text = Val(val1 + val2)
            ElseIf sym.Text = "-" Then
                TextBox1.Text = Val(val1 - val2)
            ElseIf sym.Text = "x" Then
                TextBox1.Text = Val(val1 * val2)
            ElseIf sym.Text = "/" And val2 <> 0 Then
                TextBox1.Text = Val(val1 / val2)
            ElseIf sym.Text = "/" And val2 = 0 Then
                MsgBox(div_zero, MsgBoxStyle.Critical)
                Exit Sub
            End If
            If Val(TextBox2.Text) < 0 Then
                TextBox4.Text =
                    TextBox4.Text +
                    result + " " +
                    sym.Text + " (" +
                    TextBox2.Text + ") = " +
                    TextBox1.Text + vbNewLine
            Else
                TextBox4.Text =
                    TextBox4.Text +
                    result + " " +
                    sym.Text + " " +
                    TextBox2.Text + " = " +
                    TextBox1.Text + vbNewLine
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
        lbl1 = False
        lbl2 = True
        sym.Text = "/"
        If TextBox1.Text = "" Then
            TextBox1.Text = "0"
        End If
        val1 = Val(TextBox1.Text)
    End Sub
    ''' <summary>
    ''' Stores the value of the active field in val2 and shows it in TextBox5, the memory display.
    ''' </summary>
    Private Sub mems()
        ' A field showing "Infinity" is not stored, and TextBox5 keeps its old value.
        If TextBox1.Text = "Infinity" And lbl1 = True Then
            val2 = 0
            Exit Sub
        ElseIf TextBox2.Text = "Infinity" And lbl2 = True Then
            val2 = 0
            Exit Sub
        ElseIf TextBox3.Text = "Infinity" And eq = True Then
            val2 = 0
            Exit Sub
        End If
        ' The assignments convert text to Double with the language's own conversion rather than
        ' Val. Text such as "MATH ERROR" therefore raises an exception, which is reported instead
        ' of stored.
        Try
            ' The order of preference is the shown result, then the first operand, then the
            ' second.
            If eq = True And TextBox3.Text <> "" Then
                val2 = TextBox3.Text
            Else
                If lbl1 = True And TextBox1.Text <> "" Then
                    val2 = TextBox1.Text
                Else
                    If lbl2 = True And TextBox2.Text <> "" Then
                        val2 = TextBox2.Text
                    End If
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try

        ' Also reached after an error or when no branch applied; in those cases the previous val2
        ' is shown again.
        TextBox5.Text = val2
    End Sub
    ''' <summary>
    ''' Puts the memory text from TextBox5 into the field being entered. After equals it first
    ''' clears every field. Because doeq leaves lbl1 True and lbl2 False, the recalled value then
    ''' lands in TextBox1 as a new first operand. When lbl1 and lbl2 are equal, nothing is placed.
    ''' </summary>
    Private Sub meml()
        If eq = True Then
            TextBox1.Text = ""

            TextBox2.Text = ""

            TextBox3.Text = ""
            sym.Text = ""
            eq = False
        End If
        If lbl1 = False And lbl2 = True Then
            TextBox2.Text = TextBox5.Text
        End If
        If lbl1 = True And lbl2 = False Then
            TextBox1.Text = TextBox5.Text
        End If
    End Sub

    ''' <summary>
    ''' Computes the pending operation into TextBox3 and enters result mode. Pressing it again while
    ''' a result is shown, or with no operator chosen, changes nothing except re-enabling keys.
    ''' </summary>
    Private Sub doeq()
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
        If eq = True Then
            Exit Sub
        ElseIf sym.Text = "" Then
            Exit Sub
        End If
        If TextBox1.Text = "" Then TextBox1.Text = "0"
        ' A missing second operand defaults to 1 for division and to 0 otherwise: 8 / gives 8, 8 +
        ' gives 8 and 8 x gives 0.
        If TextBox2.Text = "" Then
            If sym.Text = "/" Then
                TextBox2.Text = "1"
            Else
                TextBox2.Text = "0"
            End If
        End If
        val2 = Val(TextBox2.Text)
        val1 = Val(TextBox1.Text)
        Try
            If sym.Text = "+" Then
                TextBox3.Text = Val(val1 + val2)
            End If
            If sym.Text = "-" Then
                TextBox3.Text = Val(val1 - val2)
            End If
            If sym.Text = "x" Then
                TextBox3.Text = Val(val1 * val2)
            End If
            ' val2 is compared with the string "0", which is converted to a number for the
            ' comparison, so this is a numeric zero test.
            If sym.Text = "/" And val2 = "0" Then
                MsgBox(div_zero, MsgBoxStyle.Critical)
                ' The error text goes into the result field, and doby and dodiv check for it on
                ' their next press.
                TextBox3.Text = "MATH ERROR"
                GoTo when_done
            ElseIf sym.Text = "/" And val2 <> "0" Then
                TextBox3.Text = Val(val1 / val2)
            End If
        Catch ex2 As Exception
            exception = ex2.ToString
            Report.ShowDialog()
        End Try
when_done:
        ' These lines run on every path, including the zero-divisor jump. They set result mode and
        ' zero both operands.
        lbl1 = True
        lbl2 = False
        eq = True
        val1 = 0
        val2 = 0
        ' The log line uses TextBox1 rather than val1, which was just zeroed. 7 / 2 is logged as
        ' "7 / 2 = 3.5", and a zero divisor is logged with MATH ERROR as its result.
        If Val(TextBox2.Text) < 0 Then
            TextBox4.Text =
                TextBox4.Text +
                TextBox1.Text + " " +
                sym.Text + " (" +
                TextBox2.Text + ") = " +
                TextBox3.Text + vbNewLine
        Else
            TextBox4.Text =
                TextBox4.Text +
                TextBox1.Text + " " +
                sym.Text + " " +
                TextBox2.Text + " = " +
                TextBox3.Text + vbNewLine
        End If
        log = TextBox4.Text
        ' Marks the log as changed, so when the SaveLog setting is on, opening a recent file asks
        ' to save first.
        saved = False
    End Sub
    ''' <summary>
    ''' Clears the memory. val2 is reset with it, so a following mems with nothing to store shows 0.
    ''' </summary>
    Private Sub memc()
        val2 = 0
        TextBox5.Text = 0
    End Sub
    ''' <summary>
    ''' Clears only the field in use. In first-operand mode it clears TextBox1 and the operator; in
    ''' second-operand mode it clears TextBox2 and TextBox3 and keeps the first operand and
    ''' operator. With a result shown, every field and the operator are cleared and result mode
    ''' ends, while lbl1 and lbl2 are left unchanged.
    ''' </summary>
    Private Sub c()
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
        If lbl1 = True And lbl2 = False Then
            val1 = 0
            TextBox1.Text = ""
            sym.Text = ""
        End If
        If lbl1 = False And lbl2 = True Then
            val2 = 0

            TextBox2.Text = ""

            TextBox3.Text = ""
        End If
        If eq = True Then
            val1 = 0
            val2 = 0
            TextBox1.Text = ""

            TextBox2.Text = ""

            TextBox3.Text = ""
            eq = False
            sym.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' Resets everything except the memory and the log, and returns to first-operand mode.
    ''' </summary>
    Private Sub ce()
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
        lbl1 = True
        lbl2 = False
        val1 = 0
        val2 = 0
        TextBox1.Text = ""

        TextBox2.Text = ""

        TextBox3.Text = ""
        eq = False
        sym.Text = ""
    End Sub
    ''' <summary>
    ''' Each handler from here on only forwards to a helper or opens a dialog. Resetter below also
    ''' handles several of the same buttons.
    ''' </summary>
    Private Sub Button41_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button41.Click
        Frac.ShowDialog()
    End Sub

    Private Sub Button23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button23.Click
        lg()
    End Sub
    Private Sub Button35_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button35.Click
        Var.ShowDialog()

    End Sub

    ''' <summary>
    ''' With nothing selected, the list is left alone; a removal clears saved.
    ''' </summary>
    Private Sub Button36_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button36.Click
        If ListBox1.SelectedItem = Nothing Then
            Exit Sub
        End If
        ListBox1.Items.Remove(ListBox1.SelectedItem)
        saved = False
    End Sub

    Private Sub Button37_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button37.Click
        clr()
    End Sub

    Private Sub Button38_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button38.Click
        addfrst()
    End Sub

    Private Sub Button39_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button39.Click
        addsec()
    End Sub

    Private Sub Button40_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button40.Click
        addres()
    End Sub

    Private Sub Button34_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        del()
    End Sub

    Private Sub Button34_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button34.Click
        del()
    End Sub

    Private Sub Button33_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button33.Click
        changesign()
    End Sub

    Private Sub Button31_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button31.Click
        dop2()
    End Sub


    Private Sub Button32_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button32.Click
        dosrt()
    End Sub


    Private Sub Button22_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button22.Click
        dotan()
    End Sub

    Private Sub Button24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button24.Click
        dosin()
    End Sub

    Private Sub Button25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button25.Click
        docos()
    End Sub

    Private Sub Button26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button26.Click
        pi1()
    End Sub

    Private Sub Button27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button27.Click
        pi6()
    End Sub

    Private Sub Button28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button28.Click
        pi4()
    End Sub

    Private Sub Button29_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button29.Click
        pi3()
    End Sub

    Private Sub Button30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button30.Click
        pi2()
    End Sub

    ''' <summary>
    ''' An empty log needs no confirmation. After Yes, saved is set because nothing is left to keep.
    ''' </summary>
    Private Sub ClearLog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearLog.Click

        If TextBox4.Text = "" Then
        Else
            If Microsoft.VisualBasic.MsgBox(cll, MsgBoxStyle.YesNo + MsgBoxStyle.Information) = MsgBoxResult.Yes Then

                TextBox4.Text = ""
                saved = True

            End If
        End If
    End Sub
    ''' <summary>
    ''' Handles Click for several buttons alongside their own handlers, and gives keyboard focus
    ''' back to TextBox1 after each.
    ''' </summary>
    Private Sub Resetter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button34.Click, Button36.Click, Button35.Click, Button37.Click, Button40.Click, Button39.Click, Button38.Click, Button41.Click, Button42.Click
        TextBox1.Focus()
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        doone()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        dotwo()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        dothree()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        dofour()
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        dofive()
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        dosix()
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        doseven()
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        doeight()
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        donine()
    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        dozero()
    End Sub

    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        docomma()
    End Sub

    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        doplus()
    End Sub

    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.Click
        dominus()
    End Sub
    Private Sub Button15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button15.Click
        doby()
    End Sub
    Private Sub Button16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button16.Click
        dodiv()
    End Sub
    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        doeq()
    End Sub
    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click   '== C ==
        c()
    End Sub
    Private Sub Button18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button18.Click   '== CE ==
        ce()
    End Sub
    Private Sub Button19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button19.Click  '== MS ==
        mems()
    End Sub

    Private Sub Button20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button20.Click
        meml()
    End Sub

    Private Sub Button21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button21.Click
        memc()
    End Sub
    Private Sub ShowHideLogToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowHideLogToolStripMenuItem.Click
        shlog()
    End Sub
    Private Sub Button22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        TextBox4.Text = ""
        saved = True
    End Sub

    ''' <summary>
    ''' After equals, the stored answer starts a new calculation as the first operand and the mode
    ''' returns to first-operand entry. Otherwise the answer goes into whichever operand field is
    ''' active.
    ''' </summary>
    Private Sub Button42_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button42.Click
        If eq Then
            TextBox1.Text = ans
            val2 = 0
            TextBox2.Text = ""
            sym.Text = ""
            TextBox3.Text = ""
            eq = False
            lbl1 = True
            lbl2 = False
        End If
        If lbl1 Then
            TextBox1.Text = ans
        End If
        If lbl2 Then
            TextBox2.Text = ans
        End If
    End Sub
    Private Sub AddAMessageBoxTranslationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddAMessageBoxTranslationToolStripMenuItem.Click
        OpenFileDialog4.ShowDialog()
    End Sub
    Private Sub ToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem5.Click
        OpenFileDialog3.ShowDialog()
    End Sub
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Help.ShowDialog()
    End Sub
    Private Sub PictureBox2_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Help.ShowDialog()
    End Sub


    ''' <summary>
    ''' Keeps the menu checkmark in step with the form's TopMost state.
    ''' </summary>
    Private Sub AlwaysOnTopToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AlwaysOnTopToolStripMenuItem.Click
        If TopMost = True Then
            TopMost = False
            AlwaysOnTopToolStripMenuItem.Checked = False
        Else
            TopMost = True
            AlwaysOnTopToolStripMenuItem.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Opens the third recent-file entry. When the SaveLog setting is on and the log has unsaved
    ''' changes, it first asks whether to save. Both answers go on to open the file, and any error
    ''' is shown as a message.
    ''' </summary>
    Private Sub EmptyToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EmptyToolStripMenuItem2.Click
        Try
            If My.Settings.SaveLog Then
                If saved = False Then
                    Select Case MsgBox(savelog, vbYesNo + MsgBoxStyle.Critical + MsgBoxStyle.Question, "Confirmation")
                        Case vbYes
                            ' Yes saves the log first, then the chosen file opens below.
                            save()
                    End Select
                    open(EmptyToolStripMenuItem2.Text)
                Else
                    open(EmptyToolStripMenuItem2.Text)
                End If
            Else
                open(EmptyToolStripMenuItem2.Text)
            End If
        Catch ex3 As Exception
            MsgBox(ex3.Message, vbCritical)
        End Try
        ' The entries rotate so the one just opened moves to the top and the others shift down:
        ' with A, B, C listed top to bottom, opening C leaves C, A, B. The rotation runs even when
        ' opening failed.
        path = EmptyToolStripMenuItem2.Text
        EmptyToolStripMenuItem2.Text = EmptyToolStripMenuItem1.Text
        EmptyToolStripMenuItem1.Text = EmptyToolStripMenuItem.Text
        EmptyToolStripMenuItem.Text = path
        selpath = EmptyToolStripMenuItem.Text
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Updates.ShowDialog()
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        FeedBack.Show()
    End Sub

    ''' <summary>
    ''' The converter receives whatever file name the dialog holds once it closes.
    ''' </summary>
    Private Sub ConvertOldvbtlogFileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConvertOldvbtlogFileToolStripMenuItem.Click
        OpenFileDialog2.ShowDialog()
        con(OpenFileDialog2.FileName)
    End Sub

    Private Sub SaveToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripMenuItem.Click
        save()
    End Sub

    Private Sub SaveAsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveAsToolStripMenuItem.Click
        SaveFileDialog1.ShowDialog()
    End Sub

    ''' <summary>
    ''' Opens the top recent-file entry with the same save prompt. Since the entry is already first,
    ''' only selpath is updated.
    ''' </summary>
    Private Sub EmptyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EmptyToolStripMenuItem.Click
        Try
            If My.Settings.SaveLog Then
                If saved = False Then
                    Select Case MsgBox(savelog, vbYesNo + MsgBoxStyle.Critical + MsgBoxStyle.Question, "Confirmation")
                        Case vbYes
                            save()
                    End Select
                    open(EmptyToolStripMenuItem.Text)
                Else
                    open(EmptyToolStripMenuItem.Text)
                End If
            Else
                open(EmptyToolStripMenuItem.Text)
            End If
        Catch ex3 As Exception
            MsgBox(ex3.Message, vbCritical)
        End Try
        selpath = EmptyToolStripMenuItem.Text

    End Sub

End Class
