' Loads a language .ini file into the calculator's captions. When called interactively it first
' copies the file into the startup folder, asking before it replaces a copy already there. It then
' reads the file one line at a time in a fixed order: a version line, then texts for this form,
' its menus, other forms and tooltips. Many captions are copied from texts read earlier, so the
' order of reads and assignments is part of the file format. It can then offer to import a
' matching "Msg " message file, and any failure shows the error and calls English.
Imports System
Imports System.Math

Imports System.IO
Imports System.Deployment.Internal.CodeSigning
Imports System.Security.Permissions
Imports System.Runtime.InteropServices

Partial Public Class calculator
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Text read from the file or used as prompts by import: sinnus, cosinus and tang keep the trig
    ''' button captions, txt the title, and curver the last line read; the rest supply the message
    ''' box texts.
    ''' </summary>
    Public sinnus, cosinus, tang, txt, curver, reimp, siden, early, newer, lang_imp, detect_msg As String

    ''' <summary>
    ''' Controls declared here with WithEvents; import sets their captions and tooltips along with
    ''' those of the form's other controls.
    ''' </summary>
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button18 As System.Windows.Forms.Button
    Friend WithEvents Button19 As System.Windows.Forms.Button
    Friend WithEvents Button20 As System.Windows.Forms.Button
    Friend WithEvents Button21 As System.Windows.Forms.Button
    Friend WithEvents ShowHideLogToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ClearLogToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ClearLog As System.Windows.Forms.Button
    Friend WithEvents Button22 As System.Windows.Forms.Button
    Friend WithEvents Button24 As System.Windows.Forms.Button
    Friend WithEvents Button25 As System.Windows.Forms.Button
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents HelpToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem

    'Importing Language Files Via .ini File.
    Public Sub import(ByVal fn As String, ByVal sfn As String, ByVal msg As Boolean, ByVal chk_prsnc As Boolean)
        ' Any exception raised while copying, opening or reading lands in the Catch below, which
        ' reports it and calls English.
        Try
            ' The extension test is case-sensitive, so a name ending in ".INI" is ignored without
            ' any message.
            If fn.EndsWith(".ini") Then
                Dim langName As String
                ' Using sfn, copy the language to the main application startup directory, then use it.
                langName = sfn
                ' Drops the last four characters (the extension): "French.ini" becomes "French".
                ' Because Mid is given a negative length, an sfn shorter than four characters
                ' raises an exception, which the Catch handles.
                langName = Mid(langName, 1, Len(langName) - 4)
                ' Only interactive imports (msg True) look for an existing copy. With msg False
                ' nothing is copied, and the file is read from where it is.
                If My.Computer.FileSystem.FileExists(Application.StartupPath & "\" & sfn) And msg Then
                    If MsgBox(reimp & vbNewLine & siden, MsgBoxStyle.YesNo + MsgBoxStyle.Exclamation) = MsgBoxResult.Yes Then
                        ' A file chosen in the startup folder is that copy itself: it stays and is read in place.
                        If My.Computer.FileSystem.GetParentPath(fn) <> Application.StartupPath Then My.Computer.FileSystem.DeleteFile(Application.StartupPath & "\" & sfn)
                    Else
                        ' Answering No leaves every caption and setting as it was.
                        Exit Sub
                    End If
                End If
                ' CopyFile is called without overwrite. This succeeds because any earlier copy was
                ' deleted above, unless fn already lies in the startup folder, in which case no
                ' copy is made.
                If msg And My.Computer.FileSystem.GetParentPath(fn) <> Application.StartupPath Then
                    My.Computer.FileSystem.CopyFile(fn, Application.StartupPath & "\" & sfn)
                End If
                'Open the Language File
                Dim sr As New StreamReader(fn)
                ' The file's first line holds its version, and it is compared with the application
                ' version.
                Dim langVersion As String
                'Read First Line (Version Line)
                langVersion = sr.ReadLine()
                ' Val reads only the leading number, so "1.2" against a version of 1.3 shows the
                ' early message. A first line that is not a number gives 0 and counts as older.
                ' Either message is only a warning, and the import goes on.
                If Val(langVersion) < My.Settings.Version Then
                    ' if the language file version is older than the actual(About) version the message is shown.
                    MsgBox(early, MsgBoxStyle.Exclamation)
                ElseIf Val(langVersion) > My.Settings.Version Then
                    ' if the language file version is newer than the actual(About) version the message is shown.
                    MsgBox(newer, MsgBoxStyle.Exclamation)
                End If
                ' The language name is stored before any caption is read, and it is stored again
                ' once reading succeeds.
                My.Settings.Language = langName
                'txt is text variable that stores the title of the form
                txt = sr.ReadLine()
                'Update the title of app:
                Me.Text = txt & " " & My.Settings.Version
                'gb5 -> LabelOutput (DO NOT CHANGE) **
                GroupBox5.Text = sr.ReadLine()
                'gb1 -> Input field
                GroupBox1.Text = sr.ReadLine()
                'gb2 -> Basic Functions
                GroupBox2.Text = sr.ReadLine()
                'gb3 -> Trigonometric Functions
                GroupBox3.Text = sr.ReadLine()
                'gb7 -> Constants
                GroupBox7.Text = sr.ReadLine()
                'gb4 -> Miscellaneous Functions
                GroupBox4.Text = sr.ReadLine()
                'gb6 -> Logarithmic functions
                GroupBox6.Text = sr.ReadLine()
                'gb8 -> Variables
                GroupBox8.Text = sr.ReadLine()
                '***Basic Functions***
                Button35.Text = sr.ReadLine()
                ' These six captions are reused further down: Button35 for the add items, Button36
                ' for delete, Button37 for every clear item, and Button38 to Button40 for the
                ' first value, second value and result items.
                Button36.Text = sr.ReadLine()
                Button37.Text = sr.ReadLine()
                Button38.Text = sr.ReadLine()
                Button39.Text = sr.ReadLine()
                Button40.Text = sr.ReadLine()
                '** Trigonometric Functions***
                Button25.Text = sr.ReadLine()
                ' The file lists these in the order cosine, sine, tangent, since Button25 is
                ' cosine and Button24 is sine.
                Button24.Text = sr.ReadLine()
                Button22.Text = sr.ReadLine()
                ' The trig captions are kept in fields and then used again for the sine, cosine
                ' and tangent menu items.
                sinnus = Button24.Text
                cosinus = Button25.Text
                tang = Button22.Text
                'ZalvaTix Help btn
                'MenuStrip1 Items:
                ' Graphical Interface
                ToolStripButton3.Text = sr.ReadLine()
                'LogBoxPadMenu AND CopyLogToolStripMenuItem
                CopyToolStripMenuItem.Text = sr.ReadLine()
                ' One line of the file supplies all four copy menu items.
                CopyToolStripMenuItem1.Text = CopyToolStripMenuItem.Text
                CopyToolStripMenuItem2.Text = CopyToolStripMenuItem.Text
                CopyToolStripMenuItem3.Text = CopyToolStripMenuItem.Text
                ' Lines that reuse an earlier text, such as the clear item on the next line, read
                ' nothing from the file.
                CutToolStripMenuItem.Text = sr.ReadLine()
                ClearToolStripMenuItem.Text = Button37.Text
                LoadToolStripMenuItem.Text = sr.ReadLine()
                SaveToolStripMenuItem1.Text = sr.ReadLine()
                'MemoryPadMenu ** B-E-G-I-N **
                AddToolStripMenuItem.Text = Button35.Text
                AddFirstValueToolStripMenuItem.Text = Button38.Text
                AddSecondValueToolStripMenuItem.Text = Button39.Text
                AddResultToolStripMenuItem.Text = Button40.Text
                ' ClearAll's text is reused later as the cetool caption.
                ClearSelectedToolStripMenuItem.Text = sr.ReadLine()
                ClearAllToolStripMenuItem.Text = sr.ReadLine()
                ClearToolStripMenuItem1.Text = Button37.Text
                '***** E - N - D ******
                ConvertOldvbtlogFileToolStripMenuItem.Text = sr.ReadLine()
                ' ToolStripButton2's text becomes the FeedBack title, and ClearLog's text goes to
                ' the log menu's clear item.
                ToolStripButton1.Text = sr.ReadLine()
                ToolStripButton2.Text = sr.ReadLine()
                ClearLog.Text = sr.ReadLine()
                'OpenPadMenu **B-E-G-I-N**
                openmenu.Text = sr.ReadLine()
                ' The open menu and the open tool show the same caption.
                opentool.Text = openmenu.Text
                recenttool.Text = sr.ReadLine()
                ToolStripMenuItem5.Text = sr.ReadLine()
                clearrecent.Text = Button37.Text
                '**E-N-D**
                savebutton.Text = SaveToolStripMenuItem1.Text
                'save shortcut in Menu
                SaveToolStripMenuItem.Text = SaveToolStripMenuItem1.Text
                ' The Save items all share SaveToolStripMenuItem1's text, but Save As has a line
                ' of its own.
                SaveAsToolStripMenuItem.Text = sr.ReadLine()
                optionbut.Text = sr.ReadLine()
                Unicon.Text = sr.ReadLine()
                'Set the same text As the title of Unicon
                uniconbutton.ToolTipText = Unicon.Text
                'LogPadMenu title
                logmenu.Text = GroupBox6.Text
                ' shlogtool and copyalltool are copied to the show/hide log and copy-all items
                ' further down.
                shlogtool.Text = sr.ReadLine()
                clearlogtool.Text = Button37.Text
                copyalltool.Text = sr.ReadLine()
                'varopmenu
                varmenu.Text = GroupBox8.Text
                ' The variable menu repeats the captions of the six basic-function buttons.
                addtool.Text = Button35.Text
                addftool.Text = Button38.Text
                addstool.Text = Button39.Text
                addrtool.Text = Button40.Text
                vardel.Text = Button36.Text
                varclear.Text = Button37.Text
                ' functionmenu section
                functionsmenu.Text = sr.ReadLine()
                'trigomenu
                trigomenu.Text = GroupBox3.Text
                'constanttoolstrip
                pitool.Text = sr.ReadLine()
                ' Each fraction appends a divisor to the single pi caption: a line "Pi" gives
                ' "Pi/2", "Pi/3", "Pi/4" and "Pi/6".
                pi2tool.Text = pitool.Text & "/2"
                pi3tool.Text = pitool.Text & "/3"
                pi4tool.Text = pitool.Text & "/4"
                pi6tool.Text = pitool.Text & "/6"
                'sin
                sine.Text = sinnus
                'cos
                cosine.Text = cosinus
                'tg
                tangent.Text = tang
                'miscellaneous menu
                deletetool.Text = sr.ReadLine()
                ' Ctool and memclear use Button37's clear text, and cetool uses the clear-all
                ' text.
                Ctool.Text = Button37.Text
                'cetool
                cetool.Text = ClearAllToolStripMenuItem.Text
                'pad memory
                memmenu.Text = sr.ReadLine()
                ' memsave takes its text from SaveToolStripMenuItem, which itself holds
                ' SaveToolStripMenuItem1's text.
                memsave.Text = SaveToolStripMenuItem.Text
                memload.Text = LoadToolStripMenuItem.Text
                memclear.Text = Button37.Text
                ClearLogToolStripMenuItem.Text = ClearLog.Text
                ShowHideLogToolStripMenuItem.Text = shlogtool.Text
                HelpToolStripMenuItem2.Text = ToolStripButton3.Text
                CopyAllToolStripMenuItem.Text = copyalltool.Text
                'Options UI
                'Form Title
                Options.Text = optionbut.Text
                ' From here on, the captions of the other forms are set through their names, and
                ' these lines appear in the file in the same order as the assignments.
                Options.CheckBox4.Text = sr.ReadLine()
                Options.Button8.Text = sr.ReadLine()
                Options.Button5.Text = sr.ReadLine()
                Options.Button6.Text = sr.ReadLine()
                Options.Button7.Text = sr.ReadLine()
                'Warnings
                Options.CheckBox7.Text = sr.ReadLine()
                Options.CheckBox5.Text = sr.ReadLine()
                Options.Button3.Text = sr.ReadLine()
                'Checkboxes
                Options.CheckBox1.Text = sr.ReadLine()
                Options.CheckBox2.Text = sr.ReadLine()
                Options.CheckBox3.Text = sr.ReadLine()
                Options.Button1.Text = SaveToolStripMenuItem1.Text
                Options.Button2.Text = sr.ReadLine()
                Options.Button4.Text = sr.ReadLine()
                ' Clearing first means that a second import replaces the entries instead of adding
                ' to them. Seven entries follow, and the fifth is the miscellaneous menu caption,
                ' which is read once and used twice.
                Options.ComboBox2.Items.Clear()
                Options.ComboBox2.Items.Add(sr.ReadLine())
                Options.ComboBox2.Items.Add(sr.ReadLine())
                Options.ComboBox2.Items.Add(sr.ReadLine())
                Options.ComboBox2.Items.Add(sr.ReadLine())
                miscmenu.Text = sr.ReadLine()
                Options.ComboBox2.Items.Add(miscmenu.Text)
                Options.ComboBox2.Items.Add(sr.ReadLine())
                Options.ComboBox2.Items.Add(sr.ReadLine())
                Options.Label1.Text = sr.ReadLine()
                'Unicon
                Unicon.Label1.Text = sr.ReadLine()
                Unicon.Label2.Text = sr.ReadLine()
                Unicon.Label3.Text = sr.ReadLine()
                Unicon.Button1.Text = sr.ReadLine()
                Unicon.Button2.Text = sr.ReadLine()
                Unicon.Button3.Text = sr.ReadLine()
                Unicon.Button4.Text = sr.ReadLine()
                'Feedback
                FeedBack.Text = ToolStripButton2.Text
                ' Seventeen consecutive lines fill the FeedBack labels, radio buttons and button.
                FeedBack.Label1.Text = sr.ReadLine()
                FeedBack.Label4.Text = sr.ReadLine()
                FeedBack.Label5.Text = sr.ReadLine()
                FeedBack.Label6.Text = sr.ReadLine()
                FeedBack.RadioButton1.Text = sr.ReadLine()
                FeedBack.RadioButton2.Text = sr.ReadLine()
                FeedBack.RadioButton3.Text = sr.ReadLine()
                FeedBack.RadioButton4.Text = sr.ReadLine()
                FeedBack.RadioButton5.Text = sr.ReadLine()
                FeedBack.Label7.Text = sr.ReadLine()
                FeedBack.RadioButton6.Text = sr.ReadLine()
                FeedBack.RadioButton10.Text = sr.ReadLine()
                FeedBack.Label8.Text = sr.ReadLine()
                FeedBack.Label9.Text = sr.ReadLine()
                FeedBack.Label10.Text = sr.ReadLine()
                FeedBack.Label11.Text = sr.ReadLine()
                FeedBack.Button1.Text = sr.ReadLine()
                'Help
                Help.Text = sr.ReadLine()
                ' This caption is overwritten by a line read near the end, so the later assignment
                ' is the one that remains.
                aboutbutton.Text = AboutToolStripMenuItem1.Text
                'About
                About.Text = sr.ReadLine() & " " & My.Settings.Version
                ' One line sets the Power title and label, and the next sets its button. Root and
                ' Var then copy both texts.
                Power.Text = sr.ReadLine()
                Power.Label1.Text = Power.Text
                Power.Button2.Text = sr.ReadLine()
                'Code For Root Form Whose Title Is The Same As Power Form Title:
                Root.Text = Power.Text
                Root.Label1.Text = Power.Text
                Root.Button2.Text = Power.Button2.Text
                'And For Var Form:
                Var.Text = Power.Text
                Var.Label1.Text = Power.Text
                Var.Button2.Text = Power.Button2.Text
                'ToolTip string code.
                'Note that toolstrips do not support tooltips -> There is a workaround for ToolTips for MenuItems,but not for toolbars.
                'Unfortunately this means for now MenuStrip1's tooltips (toolbar) are not translatable and are defined by default as the items' texts.
                ToolTip1.SetToolTip(Button22, sr.ReadLine())
                ToolTip2.SetToolTip(Button25, sr.ReadLine())
                ToolTip3.SetToolTip(Button24, sr.ReadLine())
                ToolTip5.SetToolTip(PictureBox3, sr.ReadLine())
                ToolTip6.SetToolTip(Button18, sr.ReadLine())
                ToolTip7.SetToolTip(Button19, sr.ReadLine())
                ToolTip8.SetToolTip(Button21, sr.ReadLine())
                ToolTip9.SetToolTip(Button20, sr.ReadLine())
                ToolTip10.SetToolTip(TextBox5, sr.ReadLine())
                ' A single line supplies the tooltip for all three input text boxes.
                Dim ToolTipTextBoxes As String = sr.ReadLine()
                ToolTip11.SetToolTip(TextBox1, ToolTipTextBoxes)
                ToolTip12.SetToolTip(TextBox2, ToolTipTextBoxes)
                ToolTip13.SetToolTip(TextBox3, ToolTipTextBoxes)
                AddAMessageBoxTranslationToolStripMenuItem.Text = sr.ReadLine()
                Options.Button9.Text = sr.ReadLine()
                Options.Label3.Text = sr.ReadLine()
                Options.Label4.Text = sr.ReadLine()
                Options.CheckBox6.Text = sr.ReadLine()
                aboutbutton.Text = sr.ReadLine()
                ' curver takes the 108th line, the last one used. Past the end of the file,
                ' ReadLine returns Nothing.
                curver = sr.ReadLine()
                sr.Close()
                sr.Dispose()
                ' Only interactive imports confirm success and look for a message file.
                If msg = True Then
                    MsgBox(lang_imp, MsgBoxStyle.Information)
                    ' Dont check if located bmsg file if msg False
                    If chk_prsnc = True Then
                        ' Removing sfn from the end of fn leaves the folder with its trailing
                        ' separator, so "C:\L\French.ini" with sfn "French.ini" gives "C:\L\" and
                        ' then "C:\L\Msg French.ini". This assumes fn ends with sfn.
                        Dim msgFile As String = fn.Remove(fn.Length - sfn.Length, sfn.Length)
                        msgFile = msgFile + "Msg" & " " & sfn
                        ' The prompt is shown only when that file exists. The message file's path
                        ' is built from the name pattern "Msg " plus sfn.
                        If My.Computer.FileSystem.FileExists(msgFile) AndAlso MsgBox(detect_msg, MsgBoxStyle.Information + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                            ' The message file is passed on with its own file name and the flags
                            ' True and False.
                            imp_msg(msgFile, "Msg" & " " & sfn, True, False)
                            ' import message lang file
                        End If
                    End If
                End If
                ' Stored again here, after every line has been read and any message import has
                ' run.
                My.Settings.Language = langName
            End If
        Catch ex As Exception
            ' The exception's message is shown to the user before English is called.
            MsgBox(ex.Message, MsgBoxStyle.Critical)
            English()
        End Try

    End Sub
End Class
