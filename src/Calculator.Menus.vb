' Event handlers for the calculator form's menus, toolbar items and file dialogs, most of them
' passing the click on to routines of the same partial class such as save, open, del, mems or
' dosin. The recent-files menu keeps five entries, EmptyToolStripMenuItem through
' EmptyToolStripMenuItem4, with the most recently opened path in the first. Opening one of them
' may first offer to save the log, depending on My.Settings.SaveLog and the shared saved flag.
' Handlers here set saved to True when they clear the log or write it, and selpath holds the path
' of the current log file. The TextBox1 and TextBox2 change handlers enable or disable Button1
' through Button11 by text length, and English() relabels this form and several other forms.
Partial Public Class calculator
    Inherits System.Windows.Forms.Form

    'MenuStrip1 functions
    'about button
    Private Sub aboutbutton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles aboutbutton.Click
        ' ShowDialog is modal, so this handler does not return until the About window is closed.
        About.ShowDialog()
    End Sub
    'help button
    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Help.ShowDialog()
    End Sub


    'UT#############################################################
    'FILE#################################################################################################################
    'recent files menu:
    'empty 1
    Private Sub EmptyToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EmptyToolStripMenuItem1.Click
        ' An exception from save or open is shown in a message box, and control then falls through
        ' to the label, so the menu is reordered even when opening failed.
        Try
            ' The prompt appears only when the SaveLog setting is on and the log has unsaved
            ' changes; in every other case the file is opened straight away.
            If My.Settings.SaveLog = True Then
                If saved = False Then
                    ' Only a Yes answer saves. No skips saving, and neither answer cancels the
                    ' open that follows.
                    Select Case MsgBox(savelog, MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.Critical, "Confirmation")
                        Case MsgBoxResult.Yes
                            save()
                    End Select
                    ' Reached after either answer. The GoTo skips the second open call below, so
                    ' the file is opened only once.
                    open(EmptyToolStripMenuItem1.Text)
                    GoTo 10
                End If
                open(EmptyToolStripMenuItem1.Text)
            Else
                open(EmptyToolStripMenuItem1.Text)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Nothing)
        End Try
10:
        ' Moves the clicked path to the top slot by swapping slots 1 and 0, with the shared path
        ' field as the temporary; e.g. entries A,B become B,A.
        path = EmptyToolStripMenuItem1.Text
        EmptyToolStripMenuItem1.Text = EmptyToolStripMenuItem.Text
        EmptyToolStripMenuItem.Text = path
        ' The top entry is now the file just opened, so selpath names it.
        selpath = EmptyToolStripMenuItem.Text
    End Sub
    'empty 3
    Private Sub EmptyToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EmptyToolStripMenuItem3.Click
        ' Same flow as the slot 1 handler: an optional save prompt when there are unsaved changes,
        ' one open call, and any error shown before the list is reordered.
        Try
            If My.Settings.SaveLog = True Then
                If saved = False Then
                    Select Case MsgBox(savelog, MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.Critical, "Confirmation")
                        Case MsgBoxResult.Yes
                            save()
                    End Select
                    open(EmptyToolStripMenuItem3.Text)
                    GoTo 20
                End If
                open(EmptyToolStripMenuItem3.Text)
            Else
                open(EmptyToolStripMenuItem3.Text)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Nothing)
        End Try
20:
        ' Rotates slots 0 to 3 down one place and puts the clicked path on top; e.g. A,B,C,D,E
        ' becomes D,A,B,C,E, and slot 4 stays untouched.
        path = EmptyToolStripMenuItem3.Text
        EmptyToolStripMenuItem3.Text = EmptyToolStripMenuItem2.Text
        EmptyToolStripMenuItem2.Text = EmptyToolStripMenuItem1.Text
        EmptyToolStripMenuItem1.Text = EmptyToolStripMenuItem.Text
        EmptyToolStripMenuItem.Text = path
        selpath = EmptyToolStripMenuItem.Text
    End Sub
    'empty 4
    Private Sub EmptyToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EmptyToolStripMenuItem4.Click
        ' Same prompt, open and error handling as the other recent-file handlers, for the last
        ' slot.
        Try
            If My.Settings.SaveLog = True Then
                If saved = False Then
                    Select Case MsgBox(savelog, MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.Critical, "Confirmation")
                        Case MsgBoxResult.Yes
                            save()
                    End Select
                    open(EmptyToolStripMenuItem4.Text)
                    GoTo 30
                End If
                open(EmptyToolStripMenuItem4.Text)
            Else
                open(EmptyToolStripMenuItem4.Text)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Nothing)
        End Try
30:
        ' Rotates all five slots; e.g. A,B,C,D,E becomes E,A,B,C,D, so the other entries keep
        ' their relative order.
        path = EmptyToolStripMenuItem4.Text
        EmptyToolStripMenuItem4.Text = EmptyToolStripMenuItem3.Text
        EmptyToolStripMenuItem3.Text = EmptyToolStripMenuItem2.Text
        EmptyToolStripMenuItem2.Text = EmptyToolStripMenuItem1.Text
        EmptyToolStripMenuItem1.Text = EmptyToolStripMenuItem.Text
        EmptyToolStripMenuItem.Text = path
        selpath = EmptyToolStripMenuItem.Text
    End Sub
    'clear
    Private Sub clearrecent_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles clearrecent.Click
        ' Only the menu texts are reset; selpath and the log currently loaded stay as they are.
        EmptyToolStripMenuItem.Text = "(Empty)"
        EmptyToolStripMenuItem1.Text = "(Empty)"
        EmptyToolStripMenuItem2.Text = "(Empty)"
        EmptyToolStripMenuItem3.Text = "(Empty)"
        EmptyToolStripMenuItem4.Text = "(Empty)"
    End Sub
    'open new:
    Private Sub opentool_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles opentool.Click
        openfile()
    End Sub
    'Save Log:
    Private Sub SaveLogToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        save()
    End Sub
    'About button:
    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        About.ShowDialog()
    End Sub
    'exit:
    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        ' Close raises the form's closing events, unlike the End statement in
        ' ExitToolStripMenuItem2_Click, which stops the program at once without them.
        Close()
    End Sub
    'MenuStrip2 functions:
    'clear log:
    Private Sub ClearLogToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearLogToolStripMenuItem.Click
        ' An emptied log counts as saved, so it is not treated as unsaved work by the save
        ' prompts.
        TextBox4.Text = ""
        saved = True
    End Sub
    'save log dialog
    Private Sub SaveLogToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveLogToolStripMenuItem1.Click
        save()
    End Sub
    'load log
    Private Sub LoadLogToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LoadLogToolStripMenuItem.Click
        ' This only shows the dialog. The file is opened by openfd, which handles
        ' OpenFileDialog1.FileOk, so cancelling the dialog opens nothing.
        OpenFileDialog1.ShowDialog()
    End Sub
    'copy all
    Private Sub CopyAllToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyAllToolStripMenuItem.Click
        ' Clearing first drops whatever formats the clipboard held before the log is put there as
        ' plain text.
        Clipboard.Clear()
        Clipboard.SetText(TextBox4.Text)
    End Sub
    'UT#############################################################
    'AB#############################################################
    'clear log:
    Private Sub ClearLogToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        TextBox4.Text = ""
        saved = True
    End Sub
    'exit:
    Private Sub ExitToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem2.Click
        End
    End Sub
    'help:
    Private Sub HelpToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripMenuItem2.Click
        Help.ShowDialog()
    End Sub
    'AB#############################################################
    'TM#############################################################
    'feedback tool:
    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Process.Start with a web address hands it to the shell, which opens it in the default
        ' browser.
        System.Diagnostics.Process.Start("http://www.youtube.com/examplechannel")
    End Sub
    'TM#############################################################
    'Init#############################################################
    'save button :
    Private Sub memsave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles memsave.Click
        ' Memory save, load and clear are done by mems, meml and memc; these menu handlers only
        ' call them.
        mems()
    End Sub
    'load button:
    Private Sub memload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles memload.Click
        meml()
    End Sub
    'clear button:
    Private Sub memclear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles memclear.Click
        memc()
    End Sub
    'Init#############################################################
    '##########################################################################################################
    'T3##################################################
    'MenuStrip3 function:
    'delete
    Private Sub deletetool_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles deletetool.Click
        del()
    End Sub
    'clear
    Private Sub Ctool_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ctool.Click
        c()
    End Sub
    'clear all
    Private Sub cetool_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cetool.Click
        ce()
    End Sub
    'Trigonometry:
    'π
    Private Sub pitool_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pitool.Click
        pi1()
    End Sub
    'π/2
    Private Sub pi2tool_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pi2tool.Click
        pi2()
    End Sub
    'π/3
    Private Sub pi3tool_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pi3tool.Click
        pi3()
    End Sub
    'π/4
    Private Sub pi4tool_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pi4tool.Click
        pi4()
    End Sub
    'π/6
    Private Sub pi6tool_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pi6tool.Click
        pi6()
    End Sub
    'sin
    Private Sub sine_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sine.Click
        ' The trigonometry and arithmetic items only call routines such as dosin or doplus, so any
        ' change to a calculation belongs in those routines.
        dosin()
    End Sub
    'cos
    Private Sub cosine_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cosine.Click
        docos()
    End Sub
    'tan
    Private Sub tangent_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tangent.Click
        dotan()
    End Sub
    'arithmetic :
    'plus
    Private Sub ToolStripMenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem10.Click
        doplus()
    End Sub
    'minus
    Private Sub MinusToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MinusToolStripMenuItem.Click
        dominus()
    End Sub
    'mutiplication
    Private Sub ToolStripMenuItem11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem11.Click
        doby()
    End Sub
    'division
    Private Sub ToolStripMenuItem12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem12.Click
        dodiv()
    End Sub
    'equal
    Private Sub ToolStripMenuItem14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem14.Click
        doeq()
    End Sub
    'change sign
    Private Sub ToolStripMenuItem15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem15.Click
        changesign()
    End Sub
    'power, root
    'power
    Private Sub XToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles XToolStripMenuItem.Click
        dop2()
    End Sub
    'root
    Private Sub XToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles XToolStripMenuItem1.Click
        dosrt()
    End Sub
    'T3##################################################
    'UT#############################################################
    'VARIABLES:
    'variables menu:
    'menu for adding
    Private Sub addtool_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles addtool.Click
        ' Var is shown modally as the value picker, and ShowDialog blocks until it closes.
        Var.ShowDialog()
    End Sub
    'first value
    Private Sub addftool_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles addftool.Click
        addfrst()
    End Sub
    'second value
    Private Sub addstool_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles addstool.Click
        addsec()
    End Sub
    'result
    Private Sub addrtool_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles addrtool.Click
        addres()
    End Sub
    'delete selected
    Private Sub vardel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles vardel.Click
        ' Items.Remove drops the first item equal to the selection. With duplicate texts the first
        ' match is removed, which looks the same in the list.
        ListBox1.Items.Remove(ListBox1.SelectedItem)
    End Sub
    'clear
    Private Sub varclear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles varclear.Click
        ListBox1.Items.Clear()
    End Sub
    'log menu:
    'show/hide
    Private Sub shlogtool_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles shlogtool.Click
        shlog()
    End Sub
    'clear
    Private Sub clearlogtool_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles clearlogtool.Click
        ' An empty log needs no confirmation, so the empty Then branch does nothing. Otherwise the
        ' message in cll asks before the log is cleared.
        If TextBox4.Text = "" Then
        Else
            If MsgBox(cll, MsgBoxStyle.Information + MsgBoxStyle.YesNo, Nothing) = MsgBoxResult.Yes Then
                TextBox4.Text = ""
                saved = True
            End If
        End If
    End Sub
    'copy all
    Private Sub copyalltool_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles copyalltool.Click
        Clipboard.Clear()
        Clipboard.SetText(TextBox4.Text)
    End Sub
    'options:
    'unit converter
    Private Sub uniconbutton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uniconbutton.Click
        ' Holding Ctrl while clicking opens the TIme form instead of the unit converter. Both are
        ' opened with Show, so they are modeless and the calculator stays usable.
        If My.Computer.Keyboard.CtrlKeyDown Then
            TIme.Show()
        Else
            Unicon.Show()
        End If
    End Sub
    'option button
    Private Sub optionbut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optionbut.Click
        Options.ShowDialog()
    End Sub
    'UT#############################################################
    'TextBox reading ON LOADED/TYPED
    Private Sub TextBox3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox3.TextChanged
        ' An empty box leaves ans at its last value. Otherwise Val reads the leading number:
        ' "12.5abc" gives 12.5 and "abc" gives 0. Val always takes '.' as the decimal point,
        ' whatever the culture.
        If Not TextBox3.Text = String.Empty Then
            ans = Val(TextBox3.Text)
        End If
    End Sub
    ''' <summary>
    ''' Moves focus from TextBox3 and TextBox2 to TextBox1, so keyboard input goes to TextBox1
    ''' instead.
    ''' </summary>
    Private Sub TextBox2And3_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) _
  Handles TextBox3.GotFocus, TextBox2.GotFocus
        TextBox1.Focus()
    End Sub
    'LIMIT
    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        ' Runs only while lbl1 is True; when it is False, typing in TextBox1 neither calls del()
        ' nor changes the buttons.
        If lbl1 = True Then
            ' A trailing E, + or - sends the box through del(). This check runs on every text
            ' change, before the length test.
            If TextBox1.Text.EndsWith("E") Or TextBox1.Text.EndsWith("+") Or TextBox1.Text.EndsWith("-") Then
                del()
            End If
            ' 41 characters or fewer enables Button1 to Button11, and 42 or more disables them;
            ' e.g. at 41 characters they stay usable and one more locks them. The two tests are
            ' exact opposites, so exactly one of them runs.
            If TextBox1.TextLength < 42 Then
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
            End If
            If TextBox1.TextLength >= 42 Then
                Button1.Enabled = False
                Button2.Enabled = False
                Button3.Enabled = False
                Button4.Enabled = False
                Button5.Enabled = False
                Button6.Enabled = False
                Button7.Enabled = False
                Button8.Enabled = False
                Button9.Enabled = False
                Button10.Enabled = False
                Button11.Enabled = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' Follows the same rules as TextBox1_TextChanged, but is gated by lbl2 and has a limit of 39
    ''' characters instead of 42.
    ''' </summary>
    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged

        If lbl2 = True Then
            If TextBox2.Text.EndsWith("E") Or TextBox2.Text.EndsWith("+") Or TextBox2.Text.EndsWith("-") Then
                del()
            End If
            ' Both boxes toggle the same eleven buttons, so whichever box changed last decides
            ' their state. For example, 39 characters here disables the buttons even when TextBox1
            ' is short.
            If TextBox2.TextLength < 39 Then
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
            End If
            If TextBox2.TextLength >= 39 Then
                Button1.Enabled = False
                Button2.Enabled = False
                Button3.Enabled = False
                Button4.Enabled = False
                Button5.Enabled = False
                Button6.Enabled = False
                Button7.Enabled = False
                Button8.Enabled = False
                Button9.Enabled = False
                Button10.Enabled = False
                Button11.Enabled = False
            End If
        End If
    End Sub
    '#####################################################################################################################
    'msg file
    Private Sub OpenFileDialog4_FileOk(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles OpenFileDialog4.FileOk
        ' FileOk fires only when the user confirms a file. FileName is the full path and
        ' SafeFileName the name without its folder, and both are passed to imp_msg with two True
        ' flags.
        imp_msg(OpenFileDialog4.FileName, OpenFileDialog4.SafeFileName, True, True)
    End Sub
    'import file
    Private Sub OpenFileDialog3_FileOk(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles OpenFileDialog3.FileOk
        ' Same pattern as the message-file dialog, but the chosen file goes to import.
        import(OpenFileDialog3.FileName, OpenFileDialog3.SafeFileName, True, True)
    End Sub
    'open dialog
    Private Sub openfd(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles OpenFileDialog1.FileOk
        ' Opens the log chosen through the Load Log menu item.
        open(OpenFileDialog1.FileName)
    End Sub
    '*.vbtlog
    Private Sub SaveFileDialog1_FileOk(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles SaveFileDialog1.FileOk
        ' selpath is updated before writing, so it points at the chosen file even if a write below
        ' fails.
        selpath = SaveFileDialog1.FileName
        Try
            ' This first write replaces the whole file with a fixed header line, the log text and
            ' a line reading Variables. Example: log "2+2=4" with variables 5 and 7 gives the
            ' lines header, 2+2=4, Variables, 5, 7.
            My.Computer.FileSystem.WriteAllText(selpath, "Validation certificate: *.vbtlog file = true" & vbNewLine & TextBox4.Text & vbNewLine & "Variables", False)
            For Each item As Object In ListBox1.Items
                ' Each variable is appended by reading back the whole file and writing it again
                ' with one more line, so n variables mean n full rewrites.
                My.Computer.FileSystem.WriteAllText(selpath, My.Computer.FileSystem.ReadAllText(selpath) & vbNewLine & item.ToString, False)
            Next
            ' Set only after every write has succeeded. An exception skips this line, and its
            ' message is shown instead.
            saved = True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Nothing)
        End Try
        ' This line is outside the Try, so savedexit becomes True whether or not the writes
        ' worked.
        savedexit = True
    End Sub
    'SET LANGUAGE
    Sub English()
        ' The window title joins the app name with the version from settings. The words for sine,
        ' cosine and tangent are kept in the form's fields sinnus, cosinus and tang rather than in
        ' controls.
        Text = "ZalvaTix " & My.Settings.Version
        sinnus = "Sine"
        cosinus = "Cosine"
        tang = "Tangent"
        txt = "ZalvaTix"
        ' Records the chosen language in My.Settings alongside the other settings.
        My.Settings.Language = "English"
        'windows:
        'calculator
        GroupBox5.Text = "Screen"
        GroupBox1.Text = "Numbers"
        GroupBox2.Text = "Operators"
        GroupBox3.Text = "Trigonometry"
        GroupBox7.Text = "Memory Screen"
        GroupBox4.Text = "Functions"
        GroupBox6.Text = "Log"
        GroupBox8.Text = "Variables"
        Button35.Text = "Add"
        Button36.Text = "Delete Selected"
        Button37.Text = "Clear"
        Button38.Text = "Add First Value"
        Button39.Text = "Add Second Value"
        Button40.Text = "Add Result"
        Button25.Text = "Cosine"
        Button24.Text = "Sine"
        Button22.Text = "Tangent"
        ToolStripButton3.Text = "Help"
        CopyToolStripMenuItem.Text = "Copy"
        CopyToolStripMenuItem1.Text = "Copy"
        CopyToolStripMenuItem2.Text = "Copy"
        CopyToolStripMenuItem3.Text = "Copy"
        CutToolStripMenuItem.Text = "Cut"
        ClearToolStripMenuItem.Text = "Clear"
        LoadToolStripMenuItem.Text = "Load"
        SaveToolStripMenuItem1.Text = "Save"
        AddToolStripMenuItem.Text = "Add.."
        AddFirstValueToolStripMenuItem.Text = "Add First Value"
        AddSecondValueToolStripMenuItem.Text = "Add Second Value"
        AddResultToolStripMenuItem.Text = "Add Result"
        ClearSelectedToolStripMenuItem.Text = "Clear Selected"
        ClearAllToolStripMenuItem.Text = "Clear All"
        ClearToolStripMenuItem1.Text = "Clear"
        ConvertOldvbtlogFileToolStripMenuItem.Text = "Convert Old *.vbtlog File"
        ToolStripButton1.Text = "Update"
        ToolStripButton2.Text = "Feedback Tool"
        ClearLog.Text = "Clear Log"
        openmenu.Text = "Open"
        opentool.Text = "Open"
        recenttool.Text = "Recent"
        ToolStripMenuItem5.Text = "Import A Language File"
        AddAMessageBoxTranslationToolStripMenuItem.Text = "Add A Message Box Translation"
        clearrecent.Text = "Clear"
        savebutton.Text = "Save"
        SaveToolStripMenuItem.Text = "Save"
        SaveAsToolStripMenuItem.Text = "Save as"
        optionbut.Text = "Options"
        uniconbutton.Text = "Unit Converter"
        logmenu.Text = "Log"
        shlogtool.Text = "Show/Hide"
        clearlogtool.Text = "Clear"
        copyalltool.Text = "Copy All"
        varmenu.Text = "Variables"
        addtool.Text = "Add"
        addftool.Text = "Add First Value"
        addstool.Text = "Add Second Value"
        addrtool.Text = "Add Result"
        vardel.Text = "Delete Selected"
        varclear.Text = "Clear"
        functionsmenu.Text = "Operators/Functions"
        miscmenu.Text = "Misc."
        trigomenu.Text = "Trigonometry"
        pitool.Text = "Insert π"
        pi2tool.Text = "Insert π/2"
        pi3tool.Text = "Insert π/3"
        pi4tool.Text = "Insert π/4"
        pi6tool.Text = "Insert π/6"
        sine.Text = "Sine"
        cosine.Text = "Cosine"
        tangent.Text = "Tangent"
        deletetool.Text = "Delete"
        Ctool.Text = "Clear"
        cetool.Text = "Clear All"
        memmenu.Text = "Memory"
        memsave.Text = "Save"
        memload.Text = "Load"
        memclear.Text = "Clear"
        ClearLogToolStripMenuItem.Text = "Clear Log"
        ShowHideLogToolStripMenuItem.Text = "Show/Hide Log"
        HelpToolStripMenuItem2.Text = "Help"
        AboutToolStripMenuItem.Text = "About"
        ExitToolStripMenuItem.Text = "Exit"
        CopyAllToolStripMenuItem.Text = "Copy All"
        SaveLogToolStripMenuItem1.Text = "Save Log"
        LoadLogToolStripMenuItem.Text = "Load Log"
        ClearLogToolStripMenuItem.Text = "Clear Log"
        ExitToolStripMenuItem2.Text = "Exit"
        'options
        Options.Text = "Options"
        ' The other forms are reached through their default instances in My.Forms. Naming one here
        ' creates it if it does not exist yet, so its captions are set before it is first shown.
        Options.CheckBox4.Text = "Automatically Check For Updates"
        Options.Button8.Text = "Recover Latest File"
        Options.Button5.Text = "Show The Installation Wizard On Next Start"
        Options.Button6.Text = "Backup"
        Options.Button7.Text = "Restore"
        Options.CheckBox7.Text = "Minimize To Tray"
        Options.CheckBox5.Text = "Enable Tips"
        Options.Button3.Text = "Reset"
        Options.CheckBox1.Text = "Enable Keyboard Shortcuts"
        Options.CheckBox2.Text = "Ask For Log Saving On Exit"
        Options.CheckBox3.Text = "Enable Shell Integration"
        Options.Button1.Text = "Save"
        Options.Button2.Text = "Cancel"
        Options.Button4.Text = "Check For Updates"
        ' The list is cleared before the seven section names are added, so calling English again
        ' does not list them twice. Each name's index follows the order used here.
        Options.ComboBox2.Items.Clear()
        Options.ComboBox2.Items.Add("General")
        Options.ComboBox2.Items.Add("Log Settings")
        Options.ComboBox2.Items.Add("Updates")
        Options.ComboBox2.Items.Add("Regional Settings")
        Options.ComboBox2.Items.Add("Misc.")
        Options.ComboBox2.Items.Add("Backup/Restore")
        Options.ComboBox2.Items.Add("File Recovery")
        Options.Label1.Text = "Language:"
        Options.Button9.Text = "Add A Message Box Translation"
        Options.Label3.Text = "Save every"
        Options.Label4.Text = "milliseconds"
        Options.CheckBox6.Text = "Enable File Recovery"
        'unicon
        Unicon.Text = "ZenvaVel Unit Converter"
        ' These unit converter labels and buttons are set directly on its default instance, like
        ' the Options captions above.
        Unicon.Label1.Text = "Conversion Type:"
        Unicon.Label2.Text = "Convert From:"
        Unicon.Label3.Text = "Convert To:"
        Unicon.Button1.Text = "Switch"
        Unicon.Button2.Text = "Send To Screen"
        Unicon.Button3.Text = "Send To Memory"
        Unicon.Button4.Text = "Send To Variables"
        'Feedback tool
        FeedBack.Text = "Feedback"
        FeedBack.Label9.Text = "What features would you like to get in next versions:"
        FeedBack.Label11.Text = "What did you hate the most about this app:"
        FeedBack.Label10.Text = "What did you like the most about this app:"
        FeedBack.Label4.Text = "What is your e-mail*:"
        FeedBack.Label1.Text = "Tell us about your specs*:"
        FeedBack.Label5.Text = "Where have you heard about ZalvaTix*:"
        FeedBack.Label6.Text = "How would you rate this calculator*?"
        ' The five rating buttons get their texts in order from worst to best.
        FeedBack.RadioButton1.Text = "Very poor"
        FeedBack.RadioButton2.Text = "Poor"
        FeedBack.RadioButton3.Text = "Good"
        FeedBack.RadioButton4.Text = "Very good"
        FeedBack.RadioButton5.Text = "Absolutely awesome"
        FeedBack.Label7.Text = "Did you find any bugs, crashes...*?"
        FeedBack.RadioButton6.Text = "Nope"
        ' The bug-count choices run from none through 4 or more.
        FeedBack.RadioButton7.Text = "1"
        FeedBack.RadioButton8.Text = "2"
        FeedBack.RadioButton9.Text = "3"
        FeedBack.RadioButton10.Text = "4 or more"
        FeedBack.Label8.Text = "Please describe those bugs:"
        FeedBack.Button1.Text = "Send"
        'help
        Help.Text = "ZalvaTix Help"
        'about button
        aboutbutton.Text = "About"
        ' The About caption includes the version from My.Settings, like the main window title.
        About.Text = "About ZalvaTix " & My.Settings.Version
        'values:
        'power
        Power.Text = "Select Your Value"
        ' Power, Root and Var share the same picker wording: a caption, a prompt label and a
        ' Cancel button.
        Power.Label1.Text = "Select Your Value"
        Power.Button2.Text = "Cancel"
        'root
        Root.Text = "Select Your Value"
        Root.Label1.Text = "Select Your Value"
        Root.Button2.Text = "Cancel"
        'variables
        Var.Text = "Select Your Value"
        Var.Label1.Text = "Select Your Value"
        Var.Button2.Text = "Cancel"
        'tooltips
        ToolTip1.SetToolTip(Button22, "Hold 'H' to show tanh")
        ToolTip2.SetToolTip(Button25, "Hold 'H' to show cosh")
        ToolTip3.SetToolTip(Button24, "Hold 'H' to show sinh")
        ToolTip5.SetToolTip(PictureBox3, "This button allows you to access your calculations and their results during this session")
        ToolTip6.SetToolTip(Button18, "i.e. clear everything")
        ToolTip7.SetToolTip(Button19, "i.e. memory save")
        ToolTip8.SetToolTip(Button21, "i.e. memory clear")
        ToolTip9.SetToolTip(Button20, "i.e. memory load")
        ToolTip10.SetToolTip(TextBox5, "Shows you the current value in the memory")
        ' One ToolTip component carries the same hint for all three screen boxes.
        ToolTip11.SetToolTip(TextBox1, "Hold 'CTRL' and press a text field to read its content")
        ToolTip11.SetToolTip(TextBox2, "Hold 'CTRL' and press a text field to read its content")
        ToolTip11.SetToolTip(TextBox3, "Hold 'CTRL' and press a text field to read its content")
    End Sub

End Class
