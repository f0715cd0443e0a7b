' Event handlers for the calculator form's menus, tray icon, text boxes and log arrow, plus the
' loader for message-language files. A timer tick keeps the five recent-file menu slots compact,
' shows or hides them, swaps the converter button between unit and time mode, and refreshes the
' title's unsaved marker from saved. Clicking any of the three value boxes toggles its own
' BackgroundWorker, which reads the box aloud through the SAPI voice when ctrl is True. imp_msg
' reads a "Msg *.ini" file line by line into the shared message strings, and many handlers here
' and elsewhere display those strings.
Imports System.IO
Partial Public Class calculator
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Filled by imp_msg from the last line of a message file, so a short file leaves it Nothing.
    ''' </summary>
    Public man_inst As String
    ''' <summary>
    ''' Filled by imp_msg from the second-to-last message line, and used as the question when a
    ''' companion translation file is found beside the imported one.
    ''' </summary>
    Public detect_trans As String

    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        ' The Ctrl key is polled on every tick, so the icon and tooltip follow the key with a
        ' delay of up to one timer interval.
        If My.Computer.Keyboard.CtrlKeyDown Then
            uniconbutton.Image = My.Resources.Clock
            uniconbutton.ToolTipText = "Time Converter"
        Else
            uniconbutton.Image = My.Resources._In
            uniconbutton.ToolTipText = "Unit Converter"
        End If
        ' Each of the three placeholder texts marks an empty slot; a slot whose path no longer
        ' exists is dropped by moving the later slots up one place and putting "(Empty)" in the
        ' last. Example: A (deleted), B, C, (Empty), (Empty) becomes B, C, (Empty), (Empty),
        ' (Empty). Each slot is checked once per tick in order, so a missing path that moves into
        ' an earlier slot is dropped on a later tick.
        If (EmptyToolStripMenuItem.Text <> "(Empty)") And (EmptyToolStripMenuItem.Text <> "(Vide)") And (EmptyToolStripMenuItem.Text <> "(Tom)") AndAlso Not My.Computer.FileSystem.FileExists(EmptyToolStripMenuItem.Text) Then
            EmptyToolStripMenuItem.Text = EmptyToolStripMenuItem1.Text
            EmptyToolStripMenuItem1.Text = EmptyToolStripMenuItem2.Text
            EmptyToolStripMenuItem2.Text = EmptyToolStripMenuItem3.Text
            EmptyToolStripMenuItem3.Text = EmptyToolStripMenuItem4.Text
            EmptyToolStripMenuItem4.Text = "(Empty)"
        End If
        If (EmptyToolStripMenuItem1.Text <> "(Empty)") And (EmptyToolStripMenuItem1.Text <> "(Vide)") And (EmptyToolStripMenuItem1.Text <> "(Tom)") AndAlso Not My.Computer.FileSystem.FileExists(EmptyToolStripMenuItem1.Text) Then
            EmptyToolStripMenuItem1.Text = EmptyToolStripMenuItem2.Text
            EmptyToolStripMenuItem2.Text = EmptyToolStripMenuItem3.Text
            EmptyToolStripMenuItem3.Text = EmptyToolStripMenuItem4.Text
            EmptyToolStripMenuItem4.Text = "(Empty)"
        End If
        If (EmptyToolStripMenuItem2.Text <> "(Empty)") And (EmptyToolStripMenuItem2.Text <> "(Vide)") And (EmptyToolStripMenuItem2.Text <> "(Tom)") AndAlso Not My.Computer.FileSystem.FileExists(EmptyToolStripMenuItem2.Text) Then
            EmptyToolStripMenuItem2.Text = EmptyToolStripMenuItem3.Text
            EmptyToolStripMenuItem3.Text = EmptyToolStripMenuItem4.Text
            EmptyToolStripMenuItem4.Text = "(Empty)"
        End If
        If (EmptyToolStripMenuItem3.Text <> "(Empty)") And (EmptyToolStripMenuItem3.Text <> "(Vide)") And (EmptyToolStripMenuItem3.Text <> "(Tom)") AndAlso Not My.Computer.FileSystem.FileExists(EmptyToolStripMenuItem3.Text) Then
            EmptyToolStripMenuItem3.Text = EmptyToolStripMenuItem4.Text
            EmptyToolStripMenuItem4.Text = "(Empty)"
        End If
        If (EmptyToolStripMenuItem4.Text <> "(Empty)") And (EmptyToolStripMenuItem4.Text <> "(Vide)") And (EmptyToolStripMenuItem4.Text <> "(Tom)") AndAlso Not My.Computer.FileSystem.FileExists(EmptyToolStripMenuItem4.Text) Then
            EmptyToolStripMenuItem4.Text = "(Empty)"
        End If
        ' The first slot is only disabled when empty, so the recent list keeps one visible row;
        ' slots 1 to 4 are hidden instead.
        If EmptyToolStripMenuItem.Text = "(Empty)" Or EmptyToolStripMenuItem.Text = "(Vide)" Or EmptyToolStripMenuItem.Text = "(Tom)" Then
            EmptyToolStripMenuItem.Enabled = False
        Else
            EmptyToolStripMenuItem.Enabled = True
        End If
        If EmptyToolStripMenuItem1.Text = "(Empty)" Or EmptyToolStripMenuItem1.Text = "(Vide)" Or EmptyToolStripMenuItem1.Text = "(Tom)" Then
            EmptyToolStripMenuItem1.Visible = False
        Else
            EmptyToolStripMenuItem1.Visible = True
        End If
        If EmptyToolStripMenuItem2.Text = "(Empty)" Or EmptyToolStripMenuItem2.Text = "(Vide)" Or EmptyToolStripMenuItem2.Text = "(Tom)" Then
            EmptyToolStripMenuItem2.Visible = False
        Else
            EmptyToolStripMenuItem2.Visible = True
        End If
        If EmptyToolStripMenuItem3.Text = "(Empty)" Or EmptyToolStripMenuItem3.Text = "(Vide)" Or EmptyToolStripMenuItem3.Text = "(Tom)" Then
            EmptyToolStripMenuItem3.Visible = False
        Else
            EmptyToolStripMenuItem3.Visible = True
        End If
        If EmptyToolStripMenuItem4.Text = "(Empty)" Or EmptyToolStripMenuItem4.Text = "(Vide)" Or EmptyToolStripMenuItem4.Text = "(Tom)" Then
            EmptyToolStripMenuItem4.Visible = False
        Else
            EmptyToolStripMenuItem4.Visible = True
        End If
        ' Appends "(*)" to the title while saved is False; any handler that changes saved shows up
        ' here on the next tick.
        If saved = False Then
            Me.Text = txt & " " & My.Settings.Version & "(*)"
        ElseIf saved = True Then
            Me.Text = txt & " " & My.Settings.Version
        End If
    End Sub
    Private Sub TextBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.Click
        ' The other two speech workers are asked to stop first, so a click requests that only this
        ' box is being read.
        BackgroundWorker2.CancelAsync()
        BackgroundWorker3.CancelAsync()
        ' A second click on a box that is still speaking requests cancellation instead of starting
        ' a new run.
        If BackgroundWorker1.IsBusy Then
            BackgroundWorker1.CancelAsync()
        Else
            BackgroundWorker1.RunWorkerAsync()
        End If
    End Sub
    Private Sub BackgroundWorker1_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        ' Nothing is spoken unless ctrl is True, and the worker then ends at once.
        If ctrl Then
            ' The SAPI voice is created late-bound on the worker thread; Speak with default flags
            ' blocks until the sentence is finished, which keeps IsBusy True for that long.
            Dim speech = CreateObject("sapi.spvoice")
            If TextBox1.Text = String.Empty Then
                speech.speak("Please type in your values before using the text-to-speech")
            Else
                speech.speak(TextBox1.Text)
            End If
        End If
    End Sub
    Private Sub TextBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.Click
        BackgroundWorker1.CancelAsync()
        BackgroundWorker3.CancelAsync()
        If BackgroundWorker2.IsBusy Then
            BackgroundWorker2.CancelAsync()
        Else
            BackgroundWorker2.RunWorkerAsync()
        End If
    End Sub
    Private Sub BackgroundWorker2_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker2.DoWork
        If ctrl Then
            Dim speech = CreateObject("sapi.spvoice")
            If TextBox2.Text = String.Empty Then
                speech.speak("Please type in your values before using the text-to-speech")
            Else
                ' The operator is spoken before the second value, with "x" and "/" turned into the
                ' × and ÷ signs so the voice reads them as operators; for example sym "x" and "5"
                ' speak "×5". Any other symbol speaks nothing.
                If sym.Text = "+" Or sym.Text = "-" Then
                    speech.speak(sym.Text & TextBox2.Text)
                ElseIf sym.Text = "x" Then
                    speech.speak("×" & TextBox2.Text)
                ElseIf sym.Text = "/" Then
                    speech.speak("÷" & TextBox2.Text)
                End If
            End If
        End If
    End Sub
    Private Sub TextBox3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox3.Click
        BackgroundWorker2.CancelAsync()
        BackgroundWorker1.CancelAsync()
        If BackgroundWorker3.IsBusy Then
            BackgroundWorker3.CancelAsync()
        Else
            BackgroundWorker3.RunWorkerAsync()
        End If
    End Sub
    Private Sub BackgroundWorker3_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker3.DoWork
        If ctrl Then
            Dim speech = CreateObject("sapi.spvoice")
            If TextBox3.Text = String.Empty Then
                speech.speak("Please type in your values before using the text-to-speech")
            Else
                ' No space is inserted, so a result of 12 is passed as "equals12".
                speech.speak("equals" & TextBox3.Text)
            End If
        End If
    End Sub
    Private Sub ShowToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowToolStripMenuItem.Click
        Me.Show()
        ' Mono drops TopMost set while the window was hidden: it is set again on the shown window.
        If TopMost Then TopMost = False : TopMost = True
        ' The tray icon is only needed while the window is hidden, and Normal undoes a minimised
        ' state.
        NotifyIcon1.Visible = False
        Me.WindowState = FormWindowState.Normal
    End Sub
    Private Sub NotifyIcon1_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NotifyIcon1.MouseDoubleClick
        Me.Show()
        ' Mono drops TopMost set while the window was hidden: it is set again on the shown window.
        If TopMost Then TopMost = False : TopMost = True
        NotifyIcon1.Visible = False
        Me.WindowState = FormWindowState.Normal
    End Sub
    Private Sub MyYouTubeChannelToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyYouTubeChannelToolStripMenuItem.Click
        ' Opens the channel address with the shell's default handler for that link.
        System.Diagnostics.Process.Start("http://videos.example/channel")
    End Sub
    Private Sub AboutToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem1.Click
        About.ShowDialog()
    End Sub
    Private Sub ExitToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem1.Click
        Me.Close()
    End Sub
    Private Sub NotifyIcon1_BalloonTipClicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles NotifyIcon1.BalloonTipClicked
        ' The setting is saved immediately, so clicking the balloon keeps the change after the
        ' application closes.
        My.Settings.message = False
        My.Settings.Save()
    End Sub
    Private Sub CopyToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyToolStripMenuItem3.Click
        ' An empty box leaves the clipboard unchanged, because Clipboard.SetText does not accept
        ' an empty string.
        If TextBox4.Text = "" Then
            Exit Sub
        Else
            Clipboard.SetText(TextBox4.Text)
        End If
    End Sub
    Private Sub CutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CutToolStripMenuItem.Click
        If TextBox4.Text = "" Then
            Exit Sub
        Else
            Clipboard.SetText(TextBox4.Text)
            If TextBox4.Text <> "" Then
                ' The text is copied before the question, so it stays on the clipboard even if the
                ' user answers No.
                If MsgBox(cll, MsgBoxStyle.Information + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    TextBox4.Text = ""
                    ' Emptying the box marks the document as saved, which drops the "(*)" from the
                    ' title.
                    saved = True
                End If
            End If
        End If
    End Sub
    Private Sub ClearToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearToolStripMenuItem.Click
        If TextBox4.Text <> "" Then
            ' Asks with the cll message before emptying the box; answering No leaves both the text
            ' and saved unchanged.
            If MsgBox(cll, MsgBoxStyle.Information + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                TextBox4.Text = ""
                saved = True
            End If
        End If
    End Sub
    Private Sub LoadToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LoadToolStripMenuItem.Click
        meml()
    End Sub
    Private Sub SaveToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripMenuItem1.Click
        mems()
    End Sub
    Private Sub ClearToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearToolStripMenuItem1.Click
        memc()
    End Sub
    Private Sub AddToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddToolStripMenuItem.Click
        Var.ShowDialog()
    End Sub
    Private Sub AddFirstValueToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddFirstValueToolStripMenuItem.Click
        addfrst()
    End Sub
    Private Sub AddSecondValueToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddSecondValueToolStripMenuItem.Click
        addsec()
    End Sub
    Private Sub AddResultToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddResultToolStripMenuItem.Click
        addres()
    End Sub
    Private Sub ClearSelectedToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearSelectedToolStripMenuItem.Click
        ' With no selection there is nothing to remove and saved stays as it is.
        If ListBox1.SelectedItem = Nothing Then
            Exit Sub
        Else
            ListBox1.Items.Remove(ListBox1.SelectedItem)
            ' Removing an entry marks the document unsaved, so the title gains "(*)" on the next
            ' timer tick.
            saved = False
        End If
    End Sub
    Private Sub ClearAllToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearAllToolStripMenuItem.Click
        clr()
    End Sub
    Private Sub CopyToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyToolStripMenuItem1.Click
        If TextBox2.Text = "" Then
            Exit Sub
        Else
            Clipboard.SetText(TextBox2.Text)
        End If
    End Sub
    Private Sub CopyToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyToolStripMenuItem2.Click
        If TextBox3.Text = "" Then
            Exit Sub
        Else
            Clipboard.SetText(TextBox3.Text)
        End If
    End Sub
    Private Sub CopyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyToolStripMenuItem.Click
        If TextBox1.Text = "" Then
            Exit Sub
        Else
            Clipboard.SetText(TextBox1.Text)
        End If
    End Sub
    ''' <summary>
    ''' Handles both Click and MouseClick, and shlog runs first so the arrow is chosen from the new
    ''' logShown value.
    ''' </summary>
    Private Sub PictureBox3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.MouseClick, PictureBox3.Click
        shlog()
        If logShown = True Then
            PictureBox3.Image = My.Resources.Arrow_Down
        Else
            PictureBox3.Image = My.Resources.Arrow_Up
        End If

        Dim pointer As Point = Cursor.Position
        ' Moves the pointer to screen point (47, 3) and straight back to its saved position, so
        ' the pointer ends where it started.
        Dim off As New Point(47, 3)
        Cursor.Position = off
        Cursor.Position = pointer
    End Sub
    ''' <summary>
    ''' Hover uses the "_e" variants of the arrow images. Leaving and releasing restore the plain
    ''' ones, chosen by logShown.
    ''' </summary>
    Private Sub PictureBox3_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.MouseEnter
        If logShown = True Then
            PictureBox3.Image = My.Resources.Arrow_Up_e
        Else
            PictureBox3.Image = My.Resources.Arrow_Down_e
        End If
    End Sub
    Private Sub PictureBox3_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.MouseLeave
        If logShown = True Then
            PictureBox3.Image = My.Resources.Arrow_Up
        Else
            PictureBox3.Image = My.Resources.Arrow_Down
        End If
    End Sub
    Private Sub PictureBox3_MouseUp(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.MouseUp
        ' Releasing the button restores the plain arrow for the current logShown before shlog runs
        ' again.
        If logShown = True Then
            PictureBox3.Image = My.Resources.Arrow_Up
        Else
            PictureBox3.Image = My.Resources.Arrow_Down
        End If

        Dim pointer As Point = Cursor.Position
        Dim off As New Point(47, 3)
        Cursor.Position = off
        Cursor.Position = pointer
        shlog()
    End Sub
    ''' <summary>
    ''' fn is the full path of the chosen file and sfn its file name. msg True means an interactive
    ''' import with prompts, copying and confirmation, while False loads silently in place.
    ''' chk_prsnc also offers the companion translation file.
    ''' </summary>
    Public Sub imp_msg(ByVal fn As String, ByVal sfn As String, ByVal msg As Boolean, ByVal chk_prsnc As Boolean)
        Try
            ' Paths that do not end in ".ini" are ignored without any message.
            If fn.EndsWith(".ini") Then
                If sfn.StartsWith("Msg ") Then
                    ' Only the ".ini" extension is cut and the "Msg " prefix is kept, so "Msg
                    ' French.ini" is stored as "Msg French".
                    Dim langName As String = Mid(sfn, 1, Len(sfn) - 4)
                    If My.Computer.FileSystem.FileExists(Application.StartupPath & "\" & sfn) And msg = True Then
                        If MsgBox(reimp & vbNewLine & siden, MsgBoxStyle.Critical + MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                            ' A file chosen in the startup folder is that copy itself: it stays and is read in place.
                            If My.Computer.FileSystem.GetParentPath(fn) <> Application.StartupPath Then My.Computer.FileSystem.DeleteFile(Application.StartupPath & "\" & sfn)
                        Else
                            ' Answering No cancels the import, leaving the existing copy and the
                            ' current messages unchanged.
                            Exit Sub
                        End If
                    End If
                    ' A copy is placed in the startup folder only for an interactive import from
                    ' another folder.
                    If msg = True And My.Computer.FileSystem.GetParentPath(fn) <> Application.StartupPath Then
                        My.Computer.FileSystem.CopyFile(fn, Application.StartupPath & "\" & sfn)
                    End If
                    Dim reader As New StreamReader(fn)
                    Dim langVersion As String
                    ' The first line holds the version the file was written for; every later line
                    ' is one message in a fixed order.
                    langVersion = reader.ReadLine

                    ' Val gives 0 for text that is not numeric, so such a file counts as older. A
                    ' mismatch only warns and the load continues. The warning uses the messages
                    ' loaded before this file, because the new ones are read afterwards.
                    If Val(langVersion) < My.Settings.Version Then
                        MsgBox(early, MsgBoxStyle.Exclamation)
                    ElseIf Val(langVersion) > My.Settings.Version Then
                        MsgBox(newer, MsgBoxStyle.Exclamation)
                    End If
                    My.Settings.msg_lang = langName
                    ' Each ReadLine fills the next message in order, so the file needs 42 lines in
                    ' total; lines past the end of the file come back as Nothing.
                    val_al_ent = reader.ReadLine
                    reenter = reader.ReadLine
                    savelog = reader.ReadLine
                    cll = reader.ReadLine
                    reimp = reader.ReadLine
                    siden = reader.ReadLine
                    early = reader.ReadLine
                    newer = reader.ReadLine
                    lang_imp = reader.ReadLine
                    al_valid = reader.ReadLine
                    not_val = reader.ReadLine
                    invalid = reader.ReadLine
                    div_zero = reader.ReadLine
                    sett_save = reader.ReadLine
                    sett_load = reader.ReadLine
                    reset = reader.ReadLine
                    restart = reader.ReadLine
                    inst_wiz = reader.ReadLine
                    cur_ver = reader.ReadLine
                    lat_ver = reader.ReadLine
                    wts_new = reader.ReadLine
                    download_conf = reader.ReadLine
                    download_comp = reader.ReadLine
                    inst = reader.ReadLine
                    located = reader.ReadLine
                    run_cls = reader.ReadLine
                    email = reader.ReadLine
                    infos = reader.ReadLine
                    hrd_of = reader.ReadLine
                    desc = reader.ReadLine
                    fill = reader.ReadLine
                    fdbk = reader.ReadLine
                    wlcm = reader.ReadLine
                    kbrd = reader.ReadLine
                    al_down = reader.ReadLine
                    no_int = reader.ReadLine
                    up_to_date = reader.ReadLine
                    ds_not_exist = reader.ReadLine
                    detect_msg = reader.ReadLine
                    detect_trans = reader.ReadLine
                    man_inst = reader.ReadLine
                    reader.Close()
                    reader.Dispose()
                    If msg = True Then
                        ' The confirmation is already in the newly loaded language.
                        MsgBox(lang_imp, MsgBoxStyle.Information)
                        If chk_prsnc = True Then
                            ' The companion file sits in the same folder under the name without
                            ' "Msg ", e.g. "C:\L\Msg French.ini" gives "C:\L\French.ini".
                            Dim langFile = fn.Remove(fn.Length - sfn.Length, sfn.Length)
                            langFile = langFile & sfn.Remove(0, 4)
                            If My.Computer.FileSystem.FileExists(langFile) Then
                                If MsgBox(detect_trans, MsgBoxStyle.Information + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                                    ' The companion file is handed to import with its own name and
                                    ' the flags True, False.
                                    import(langFile, sfn.Remove(0, 4), True, False)
                                End If
                            End If
                        End If
                    End If
                Else
                    MsgBox(invalid, MsgBoxStyle.Critical)
                End If
            End If
        Catch ex As Exception
            ' Any failure, such as an unreadable file or a failed copy or delete, is shown and
            ' then the English messages are loaded with msg_english.
            MsgBox(ex.Message, MsgBoxStyle.Critical)
            msg_english()
        End Try
    End Sub
End Class
