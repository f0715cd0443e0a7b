' Runs the calculator window's life: it loads the message texts, reacts to shortcut keys, keeps
' the list of stored values and handles tray, timers and closing. Load switches the number format
' to the invariant one, starts the recovery timer and loads the message texts, either English or
' an .ini beside the executable. It then fills the interface texts and recent-file menu items and
' opens any file passed on the command line. Keystrokes on the listed controls go to the class's
' digit and operator methods, and lbl1, lbl2 and eq decide which value a digit belongs to. The
' saved flag is cleared by any change to the list and is checked by the recovery timer and when
' the window closes. shownWindow lets background threads reach the visible instance through
' Invoke.
Imports System.Threading, System.IO, System.ComponentModel, System.Globalization, System.text.RegularExpressions
Imports Microsoft.Win32

Partial Public Class calculator
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Read after save() during closing: True ends the process, False cancels the close and is
    ''' reset.
    ''' </summary>
    Public savedexit As Boolean
    ''' <summary>
    ''' Set by Timer1 from the window height: 680 gives True and 425 gives False; any other height
    ''' leaves it unchanged.
    ''' </summary>
    Public logShown As Boolean

    ''' <summary>
    ''' Mirrors whether Ctrl is held; it is refreshed by polling on each TmrKEYS tick rather than
    ''' from key events.
    ''' </summary>
    Public ctrl As Boolean
    ''' <summary>
    ''' Makes the tray balloon tip appear at most once per run; calculator_Resize sets it after the
    ''' first tip.
    ''' </summary>
    Public shwn As Boolean
#Region " Trigonometry "
#End Region
#Region " Language vars 1 "
    ''' <summary>
    ''' Value already entered.
    ''' </summary>
    Public val_al_ent As String
    ''' <summary>
    ''' Would you like to reenter it?
    ''' </summary>
    Public reenter As String
#End Region
#Region " Language file importation messages "
    ''' <summary>
    ''' This file is already valid
    ''' </summary>
    Public al_valid As String
    ''' <summary>
    ''' The file is not valid anymore for the current version, would you like to convert it right now?
    ''' </summary>
    Public not_val As String
#End Region
    ''' <summary>
    ''' Invalid file detected
    ''' </summary>
    Public invalid As String
#Region " Divided by zero "
#End Region
#Region " Settings "
    ''' <summary>
    ''' Settings successfully saved
    ''' </summary>
    Public sett_save As String
    ''' <summary>
    ''' Settings successfully loaded
    ''' </summary>
    Public sett_load As String
    ''' <summary>
    ''' Would you really like to reset the options?
    ''' </summary>
    Public reset As String
    ''' <summary>
    ''' You should restart the application!
    ''' </summary>
    Public restart As String
    ''' <summary>
    ''' The installation wizard will be shown on the next start
    ''' </summary>
    Public inst_wiz As String
#End Region

#Region " Update from message "
    ''' <summary>
    ''' Update-check texts, filled with the other message texts. cur_ver also marks whether any
    ''' texts are loaded yet, because shownWindow tests it for Nothing.
    ''' </summary>
    Public cur_ver As String, lat_ver As String, wts_new As String
    Public download_conf As String
    Public download_comp As String
    Public inst As String
    Public located As String
    Public run_cls As String
    Public email As String
    Public infos As String
#End Region
#Region " Feedback formula "
    Public hrd_of As String
    Public desc As String
    Public fill As String
    Public fdbk As String
#End Region
    ''' <summary>
    ''' More message texts, set in msg_english like the regions above.
    ''' </summary>
    Public wlcm As String
    Public kbrd As String
    Public al_down As String
    Public no_int As String
    Public up_to_date As String
    Public ds_not_exist As String


    ''' <summary>
    ''' Gives every message field its English text and records English as the message language.
    ''' </summary>
    Public Sub msg_english()
        val_al_ent = "Value already entered"
        reenter = "Would you like to reenter it?"
        savelog = "Would you like to save your log?"
        cll = "Are you sure you want to clear your log?"

        reimp = "This file has already been imported, would you like to reimport it?"
        siden = "Side note: you can change languages from the options window"
        early = "The file you selected is for earlier versions, therefore, it might not be compatible"
        newer = "The file you selected is for newer versions, therefore, it might not be compatible"
        lang_imp = "The language file has been successfully imported"
        al_valid = "This file is already valid"
        not_val = "The file is not valid anymore for  this version, would you like to convert it right now?"

        invalid = "Invalid file detected"

        div_zero = "Cannot divide by zero!"

        sett_save = "Settings successfully saved"
        sett_load = "Settings successfully loaded"
        reset = "Would you really like to reset the options?"
        restart = "You should restart the application!"
        inst_wiz = "The installation wizard will be shown on the next start"

        cur_ver = "Your current version is"
        lat_ver = "The latest version is"
        wts_new = "What's new:"
        download_conf = "Would you like to download it?"
        download_comp = "Download complete"
        inst = "Would you like to install it now?"
        located = "The installation is located at "
        run_cls = "Please run it when the application is closed"
        email = "This e-mail will only be used for informing you about your feedback status, and nothing else."
        infos = infos

        hrd_of = "Either google, a forum, a website, a friend..."
        desc = "A short description to help me fix those bugs."
        fill = "Please fill all the required (*) informations."
        fdbk = "Thank you very much for your feedback, you will get a PM as soon as i read your message :)"
        wlcm = "Welcome to the ZenvaVel unit converter"

        kbrd = "Please use your keyboard to type in your values"
        al_down = "Already Downloaded"
        no_int = "No internet connction found!"
        up_to_date = "You are up to date"
        ds_not_exist = "The language file does not exist"
        detect_msg = "A message box translation has been found beside this file, would you like to import it too?"
        detect_trans = "An interface translation has been found beside this file, would you like to import it too?"
        man_inst = "Please download and install the new version manually"

        ' With "English" stored, load_msg takes the msg_english path on later loads instead of
        ' looking for an .ini file.
        My.Settings.msg_lang = "English"
    End Sub

    ''' <summary>
    ''' Polls the keyboard state, so ctrl follows the key even when the key events go to a control
    ''' outside the shortcut handlers.
    ''' </summary>
    Private Sub TmrKEYS_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TmrKEYS.Tick
        If My.Computer.Keyboard.CtrlKeyDown Then
            ctrl = True
        Else
            ctrl = False
        End If
    End Sub
    ''' <summary>
    ''' Digits and "." become calls to the digit methods. The three blocks are independent, so a key
    ''' is acted on once for each of lbl1, lbl2 and eq that is True.
    ''' </summary>
    Private Sub Shortcuts_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Button34.KeyPress, ListBox1.KeyPress, Button36.KeyPress, Button35.KeyPress, _
             Button37.KeyPress, Button40.KeyPress, Button39.KeyPress, Button38.KeyPress, ToolStrip1.KeyPress, TextBox3.KeyPress, TextBox2.KeyPress, TextBox1.KeyPress, Button41.KeyPress, Button42.KeyPress
        If My.Settings.Shortcuts Then
            ' The first value takes at most 42 characters: with 41 characters, "5" calls dofive,
            ' and with 42 the key is ignored here.
            If TextBox1.TextLength < 42 And lbl1 = True Then
                If e.KeyChar = "0" Then
                    dozero()
                ElseIf e.KeyChar = "1" Then
                    doone()
                ElseIf e.KeyChar = "2" Then
                    dotwo()
                ElseIf e.KeyChar = "3" Then
                    dothree()
                ElseIf e.KeyChar = "4" Then
                    dofour()
                ElseIf e.KeyChar = "5" Then
                    dofive()
                ElseIf e.KeyChar = "6" Then
                    dosix()
                ElseIf e.KeyChar = "7" Then
                    doseven()
                ElseIf e.KeyChar = "8" Then
                    doeight()
                ElseIf e.KeyChar = "9" Then
                    donine()
                ElseIf e.KeyChar = "." Then
                    ' Only the period key reaches docomma; a typed comma matches no branch.
                    docomma()
                End If
            End If
            ' The second value has a lower limit, 39 characters, and applies only while lbl2 is
            ' set.
            If TextBox2.TextLength < 39 And lbl2 = True Then
                If e.KeyChar = "0" Then
                    dozero()
                ElseIf e.KeyChar = "1" Then
                    doone()
                ElseIf e.KeyChar = "2" Then
                    dotwo()
                ElseIf e.KeyChar = "3" Then
                    dothree()
                ElseIf e.KeyChar = "4" Then
                    dofour()
                ElseIf e.KeyChar = "5" Then
                    dofive()
                ElseIf e.KeyChar = "6" Then
                    dosix()
                ElseIf e.KeyChar = "7" Then
                    doseven()
                ElseIf e.KeyChar = "8" Then
                    doeight()
                ElseIf e.KeyChar = "9" Then
                    donine()
                ElseIf e.KeyChar = "." Then
                    docomma()
                End If
            End If
            ' After a result no length limit applies, and digits still go to the digit methods.
            If eq = True Then
                If e.KeyChar = "0" Then
                    dozero()
                ElseIf e.KeyChar = "1" Then
                    doone()
                ElseIf e.KeyChar = "2" Then
                    dotwo()
                ElseIf e.KeyChar = "3" Then
                    dothree()
                ElseIf e.KeyChar = "4" Then
                    dofour()
                ElseIf e.KeyChar = "5" Then
                    dofive()
                ElseIf e.KeyChar = "6" Then
                    dosix()
                ElseIf e.KeyChar = "7" Then
                    doseven()
                ElseIf e.KeyChar = "8" Then
                    doeight()
                ElseIf e.KeyChar = "9" Then
                    donine()
                ElseIf e.KeyChar = "." Then
                    docomma()
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Releasing H restores the normal trig captions set by KeyDown; Enter computes on key up
    ''' rather than key down.
    ''' </summary>
    Private Sub Shortcuts_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Button34.KeyUp, ListBox1.KeyUp, Button36.KeyUp, Button35.KeyUp, _
             Button37.KeyUp, Button40.KeyUp, Button39.KeyUp, Button38.KeyUp, ToolStrip1.KeyUp, TextBox3.KeyUp, TextBox2.KeyUp, TextBox1.KeyUp, Button41.KeyUp, Button42.KeyUp
        If My.Settings.Shortcuts Then
            If e.KeyValue = Keys.H Then
                Button22.Text = tang
                Button25.Text = cosinus
                Button24.Text = sinnus
            ElseIf e.KeyValue = Keys.Enter Then
                doeq()
            End If
        End If
    End Sub
    ''' <summary>
    ''' F1 is checked apart from the chain below, so Help opens even though another branch may also
    ''' run. Divide, Subtract, Add and Multiply are the numeric keypad codes; the main-row "-" and
    ''' "+" keys do not match them.
    ''' </summary>
    Private Sub Shortcuts_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Button34.KeyDown, ListBox1.KeyDown, Button36.KeyDown, Button35.KeyDown, _
             Button37.KeyDown, Button40.KeyDown, Button39.KeyDown, Button38.KeyDown, ToolStrip1.KeyDown, TextBox3.KeyDown, TextBox2.KeyDown, TextBox1.KeyDown, Button41.KeyDown, Button42.KeyDown
        If My.Settings.Shortcuts Then
            If e.KeyValue = Keys.F1 Then
                Help.ShowDialog()
            End If
            If e.KeyValue = Keys.Back Then
                del()
            ElseIf e.KeyValue = Keys.Divide Then
                dodiv()
            ElseIf e.KeyValue = Keys.Subtract Then
                dominus()
            ElseIf e.KeyValue = Keys.Add Then
                doplus()
            ElseIf e.KeyValue = Keys.Multiply Then
                doby()
            ElseIf e.KeyValue = Keys.C And Width = 580 Or e.KeyCode = Keys.C And Width = 860 Then
                docos()
            ElseIf e.KeyValue = Keys.S And Width = 580 Or e.KeyCode = Keys.S And Width = 860 Then
                dosin()
            ElseIf e.KeyValue = Keys.T And Width = 580 Or e.KeyCode = Keys.T And Width = 860 Then
                dotan()
            ElseIf e.KeyValue = Keys.End Then
                doeq()
            ElseIf e.KeyValue = Keys.Insert Then
                changesign()
            ElseIf e.KeyValue = Keys.L Then
                shlog()
            End If

            ' Holding H shows the hyperbolic captions. They revert on key up or on the first
            ' Timer5 tick, whichever comes first.
            If e.KeyValue = Keys.H Then
                Timer5.Start()
                Button22.Text = "Tanh"
                Button25.Text = "Cosh"
                Button24.Text = "Sinh"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Copies the chosen stored value into whichever field is active. After a result it starts a
    ''' new calculation with that value as the first operand and clears the rest.
    ''' </summary>
    Private Sub ListBox1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox1.DoubleClick
        If lbl1 = True Then
            TextBox1.Text = ListBox1.SelectedItem
        End If
        If lbl2 = True Then
            TextBox2.Text = ListBox1.SelectedItem
        End If
        If eq = True Then
            TextBox1.Text = ListBox1.SelectedItem
            ' val2 and the text fields are reset together so the next operation does not reuse the
            ' old second value.
            val2 = 0
            TextBox2.Text = ""
            TextBox3.Text = ""
            sym.Text = ""
            eq = False
        End If
    End Sub

#Region " List Handle "
    ''' <summary>
    ''' Empty result: nothing happens. A value already in the list: the user is asked, and Yes
    ''' stores the duplicate. Every addition clears saved so closing and the recovery timer see
    ''' unsaved changes.
    ''' </summary>
    Private Sub addres()
        'Adds the result to the listbox
        If TextBox3.Text = "" Then
        ElseIf ListBox1.Items.Contains(TextBox3.Text) = True Then
            If MsgBox(val_al_ent + vbNewLine + reenter, MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                ListBox1.Items.Add(TextBox3.Text)
                saved = False
            End If
        Else
            ListBox1.Items.Add(TextBox3.Text)
            saved = False
        End If
    End Sub
    ''' <summary>
    ''' Same rules as addres, applied to the second value field.
    ''' </summary>
    Private Sub addsec()
        'Adds the second value to the listbox
        If TextBox2.Text = "" Then
        ElseIf ListBox1.Items.Contains(TextBox2.Text) = True Then
            If MsgBox(val_al_ent + vbNewLine + reenter, MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                ListBox1.Items.Add(TextBox2.Text)
                saved = False
            End If
        Else
            ListBox1.Items.Add(TextBox2.Text)
            saved = False
        End If
    End Sub
    ''' <summary>
    ''' Same rules as addres, applied to the first value field.
    ''' </summary>
    Private Sub addfrst()
        'Adds the first value to the listbox
        If TextBox1.Text = "" Then
        ElseIf ListBox1.Items.Contains(TextBox1.Text) = True Then
            If MsgBox(val_al_ent + vbNewLine + reenter, MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                ListBox1.Items.Add(TextBox1.Text)
                saved = False
            End If
        Else
            ListBox1.Items.Add(TextBox1.Text)
            saved = False
        End If
    End Sub
    ''' <summary>
    ''' saved is cleared only when there were items, so clearing an empty list keeps the saved
    ''' state.
    ''' </summary>
    Private Sub clr()
        'Clears the listbox
        If ListBox1.Items.Count = 0 Then
        Else
            saved = False
        End If
        ListBox1.Items.Clear()
    End Sub
    ''' <summary>
    ''' The tray icon is hidden first so it does not linger in the notification area, then End stops
    ''' the whole process at once.
    ''' </summary>
    Private Sub calculator_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        'Closes the application
        NotifyIcon1.Visible = False
        End
    End Sub
#End Region

    ''' <summary>
    ''' Only a minimize with the tray setting on hides the window; the balloon shows for 5000 ms and
    ''' only once per run.
    ''' </summary>
    Private Sub calculator_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        'Minimizes to the notification area
        If Me.WindowState = FormWindowState.Minimized And My.Settings.tray = True Then
            Me.Hide()
            NotifyIcon1.Visible = True
            If My.Settings.message = True And shwn = False Then
                NotifyIcon1.ShowBalloonTip(5000)
                shwn = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Starts or stops the recovery timer from the settings; Options calls it again after a save.
    ''' </summary>
    Public Sub rec_timer()
        'Recovery mode timer - interval
        If My.Settings.rec = True Then
            ' rectime is read with Val, which takes leading digits only, as milliseconds; "60000",
            ' for example, writes a recovery file once a minute. Timer.Interval rejects values
            ' below 1.
            Timer8.Interval = Val(My.Settings.rectime)
            Timer8.Start()
        Else
            ' Once stopped, Timer8 never ticks, so no recovery file is written while recovery is
            ' off.
            Timer8.Interval = 99999
            Timer8.Stop()
        End If
    End Sub

    ''' <summary>
    ''' Reads the message texts of the chosen message language.
    ''' </summary>
    Public Sub load_msg()
        'Language message strings
        If My.Settings.msg_lang = "English" Then
            ' English is built in, so it needs no file.
            msg_english()
        Else
            ' Any other language loads from the application folder: "French" gives
            ' StartupPath\French.ini, and the bare name "French.ini" is passed as the second
            ' argument.
            imp_msg(Application.StartupPath + "\" + My.Settings.msg_lang + ".ini", My.Settings.msg_lang + ".ini", False, False)
        End If
    End Sub

    ''' <summary>
    ''' The shown window, reached from the thread of owner. Splash and Updates work in
    ''' BackgroundWorkers, on threads where the default instance would be another window that is
    ''' never shown. Its message texts are read here when its Load has not come yet, as at start.
    ''' </summary>
    Friend Shared Function shownWindow(ByVal owner As Control) As calculator
        ' When called off owner's thread, the function reruns itself on that thread through the
        ' synchronous Invoke, and the lambda carries the result back in window.
        If owner.InvokeRequired Then
            Dim window As calculator = Nothing
            owner.Invoke(New MethodInvoker(Sub() window = shownWindow(owner)))
            Return window
        End If
        ' cur_ver is still Nothing before any message load, so the texts are loaded ahead of Load;
        ' Load later calls load_msg again.
        If My.Forms.calculator.cur_ver Is Nothing Then My.Forms.calculator.load_msg()
        Return My.Forms.calculator
    End Function

    ''' <summary>
    ''' The order matters: culture first, then timer, message texts, interface texts, recent items,
    ''' command-line file and finally window state and title.
    ''' </summary>
    Private Sub calculator_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The screen fields are read back with Val, which takes "." alone as the decimal point: the
        ' numbers written into them take it too, whatever the culture's own separator.
        Dim culture = CType(Threading.Thread.CurrentThread.CurrentCulture.Clone(), Globalization.CultureInfo)
        ' Only the number format is swapped, so 1.5 is written as "1.5" and not "1,5", which Val
        ' would read as 1. Dates, names and sorting keep the user's culture.
        culture.NumberFormat = Globalization.CultureInfo.InvariantCulture.NumberFormat
        Threading.Thread.CurrentThread.CurrentCulture = culture
        rec_timer()

        ' Message texts are loaded before the command-line file opens, so any prompts it raises
        ' use them.
        load_msg()

        NotifyIcon1.Text = "ZalvaTix " + My.Settings.Version
        'Calculator language strings
        If My.Settings.Language = "English" Then
            English()
        Else
            ' The interface texts follow the same rule as load_msg, with Language in place of
            ' msg_lang.
            import(Application.StartupPath + "\" + My.Settings.Language + ".ini", My.Settings.Language + ".ini", False, False)
        End If

        ' An empty rc setting keeps the item's designer text, which FormClosing treats as the
        ' "(empty)" placeholder.
        If My.Settings.rc1 <> "" Then : EmptyToolStripMenuItem.Text = My.Settings.rc1 : End If
        If My.Settings.rc2 <> "" Then : EmptyToolStripMenuItem1.Text = My.Settings.rc2 : End If
        If My.Settings.rc3 <> "" Then : EmptyToolStripMenuItem2.Text = My.Settings.rc3 : End If
        If My.Settings.rc4 <> "" Then : EmptyToolStripMenuItem3.Text = My.Settings.rc4 : End If
        If My.Settings.rc5 <> "" Then : EmptyToolStripMenuItem4.Text = My.Settings.rc5 : End If

        'Checks if the commandline parameter is a valid VBT file
        Dim CmdLine As String = Microsoft.VisualBasic.Command
        If CmdLine <> String.Empty Then 'checks if there was any paramters passed into the application
            ' Every double quote is removed, so a path quoted because of spaces opens; the whole
            ' argument text is treated as one path.
            Dim CmdFile As String = CmdLine.Replace("""", "")
            Try
                ' A failed open only shows the error, and startup goes on.
                open(CmdFile)
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical)
            End Try
        End If

        Me.WindowState = FormWindowState.Normal
        Me.Text = "ZalvaTix " + My.Settings.Version
        ' Mono leaves a tool strip item that the first layout overflowed at its overflow place
        ' once it fits the strip; a second layout puts it in line.
        ToolStrip1.PerformLayout()

    End Sub
    ''' <summary>
    ''' dwnl is reset and saved first, then the five recent items are stored and saved again, and
    ''' only then is the user asked about the log.
    ''' </summary>
    Private Sub calculator_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        My.Settings.dwnl = False

        My.Settings.Save()
        ' The placeholder "(empty)" is stored as "", so the next Load leaves that item's text
        ' alone.
        If EmptyToolStripMenuItem.Text <> "(empty)" Then : My.Settings.rc1 = EmptyToolStripMenuItem.Text : Else : My.Settings.rc1 = "" : End If
        If EmptyToolStripMenuItem1.Text <> "(empty)" Then : My.Settings.rc2 = EmptyToolStripMenuItem1.Text : Else : My.Settings.rc2 = "" : End If
        If EmptyToolStripMenuItem2.Text <> "(empty)" Then : My.Settings.rc3 = EmptyToolStripMenuItem2.Text : Else : My.Settings.rc3 = "" : End If
        If EmptyToolStripMenuItem3.Text <> "(empty)" Then : My.Settings.rc4 = EmptyToolStripMenuItem3.Text : Else : My.Settings.rc4 = "" : End If
        If EmptyToolStripMenuItem4.Text <> "(empty)" Then : My.Settings.rc5 = EmptyToolStripMenuItem4.Text : Else : My.Settings.rc5 = "" : End If
        My.Settings.Save()
        'Checks if the user saved the calculation log, if not, the application asks the user to do so
        If My.Settings.SaveLog = True Then
            If saved = False Then
                ' Yes saves, and savedexit decides between ending and staying. No ends without
                ' saving, and Cancel or closing the box keeps the window open.
                Select Case MsgBox(savelog, MsgBoxStyle.YesNoCancel + MsgBoxStyle.Question, "Confirmation")
                    Case MsgBoxResult.Yes
                        save()
                        If savedexit = True Then
                            NotifyIcon1.Visible = False
                            End
                        Else
                            ' Resetting the flag lets the next close attempt decide again from a
                            ' fresh save.
                            savedexit = False
                            e.Cancel = True
                        End If
                    Case MsgBoxResult.No
                        NotifyIcon1.Visible = False
                        End
                    Case Else
                        e.Cancel = True
                End Select
            Else
                ' With the log already saved, only the icon is hidden and the close goes on to
                ' FormClosed.
                NotifyIcon1.Visible = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Rewrites the recovery file while changes are unsaved. It holds a header line, TextBox4's
    ''' text, a "Variables" line, then each list item on its own line. Items "3" and "7.5", for
    ''' example, make it end with "Variables", "3", "7.5". saved is not changed here, so the file is
    ''' rewritten on every tick.
    ''' </summary>
    Private Sub Timer8_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer8.Tick
        'Saves the calculations into a recovery file
        If saved = False Then
            Try
                'Deletes the recovery file
                Try
                    ' Errors are ignored, so a missing file, as on the first tick, does not stop
                    ' the rewrite.
                    My.Computer.FileSystem.DeleteFile(My.Computer.FileSystem.SpecialDirectories.AllUsersApplicationData + "\Recovery.vbtlog")
                Catch ex As Exception
                End Try
                'Creates the recovery file
                My.Computer.FileSystem.WriteAllText(My.Computer.FileSystem.SpecialDirectories.AllUsersApplicationData + "\Recovery.vbtlog", "Validation certificate: *.vbtlog file = true" + vbNewLine + TextBox4.Text + vbNewLine + "Variables", False)
                'Writes each variable into the log
                For Each lbitm In ListBox1.Items
                    ' Each item is appended by reading the whole file back and writing it out with
                    ' the new line added.
                    My.Computer.FileSystem.WriteAllText(My.Computer.FileSystem.SpecialDirectories.AllUsersApplicationData + "\Recovery.vbtlog", My.Computer.FileSystem.ReadAllText(My.Computer.FileSystem.SpecialDirectories.AllUsersApplicationData + "\Recovery.vbtlog") + vbNewLine + lbitm.ToString, False)
                Next
            Catch ex As Exception
                ' A failure shows a message, and the timer keeps running, so the next tick tries
                ' again.
                MsgBox(ex.Message, MsgBoxStyle.Critical)
            End Try

        End If
    End Sub

    ''' <summary>
    ''' Keeps the menu check mark matching TopMost, whatever changed it.
    ''' </summary>
    Private Sub Timer7_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer7.Tick
        AlwaysOnTopToolStripMenuItem.Checked = Me.TopMost
    End Sub

    ''' <summary>
    ''' A one-shot timer: it puts back the normal trig captions after the H key changed them, then
    ''' stops itself.
    ''' </summary>
    Private Sub Timer5_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer5.Tick
        Button22.Text = tang
        Button25.Text = cosinus
        Button24.Text = sinnus
        Timer5.Stop()
    End Sub

    ''' <summary>
    ''' A one-shot timer: the splash window is hidden after one interval.
    ''' </summary>
    Private Sub Timer4_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer4.Tick
        Splash.Hide()
        Timer4.Stop()
    End Sub

    ''' <summary>
    ''' Saves the settings periodically, so changes survive even if closing never reaches its own
    ''' saves.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        My.Settings.Save()
    End Sub
    ''' <summary>
    ''' Because of the ElseIf chain, at most one field is reset per tick: with "NaN" in TextBox1 and
    ''' "Infinity" in TextBox3, the first tick zeroes TextBox1 and the next tick zeroes TextBox3.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        'Resets Infinity, NaN and -Infinity

        'Resets logShown
        If Me.Height = 680 Then
            logShown = True
        ElseIf Me.Height = 425 Then
            logShown = False
        End If

        If TextBox1.Text = "NaN" Or TextBox1.Text = "Infinity" Or TextBox1.Text = "-Infinity" Then : TextBox1.Text = "0"
        ElseIf TextBox2.Text = "NaN" Or TextBox2.Text = "Infinity" Or TextBox2.Text = "-Infinity" Then : TextBox2.Text = "0"
        ElseIf TextBox3.Text = "NaN" Or TextBox3.Text = "Infinity" Or TextBox3.Text = "-Infinity" Then : TextBox3.Text = "0"
        End If
    End Sub

End Class
