Imports System.ComponentModel

'The calculator window's jobs, driven through its own buttons, menus and key handlers.
<Collection("UI")>
Public Class CalculatorTests

    ''' <summary>
    ''' Splits on CRLF or a bare LF and drops empty pieces, so the log's trailing newline gives no
    ''' blank last item; "1 + 1 = 2" &amp; CRLF yields one element.
    ''' </summary>
    Private Shared Function LogLines() As String()
        Return Calc.TextBox4.Text.Split(New String() {vbNewLine, vbLf}, StringSplitOptions.RemoveEmptyEntries)
    End Function

    ''' <summary>
    ''' Only builds a path in the system temp folder; no file is created.
    ''' </summary>
    Private Shared Function TempFile(ByVal name As String) As String
        Return IO.Path.Combine(IO.Path.GetTempPath(), name)
    End Function

    ''' <summary>
    ''' Writes the header line, then the given log lines, then a Variables line, joined by CRLF with
    ''' no final newline. With no lines the file is just the header and Variables.
    ''' </summary>
    Private Shared Function LogFile(ByVal name As String, ByVal ParamArray lines() As String) As String
        Dim file = TempFile(name)
        ' The header must be exactly this text, since other tests compare whole file contents
        ' against it.
        IO.File.WriteAllText(file, String.Join(vbNewLine, {"Validation certificate: *.vbtlog file = true"}.Concat(lines).Concat({"Variables"})))
        Return file
    End Function

    ''' <summary>
    ''' Binds to Mono's runtime function that replaces the arguments Environment.GetCommandLineArgs
    ''' reports, looked up in the running process itself.
    ''' </summary>
    <Runtime.InteropServices.DllImport("__Internal")>
    Private Shared Function mono_runtime_set_main_args(ByVal argc As Integer, ByVal argv() As String) As Integer
    End Function

    ''' <summary>A new calculator window started as `ZalvaTix.exe file` starts it (Mono's command line is set meanwhile).</summary>
    Private Shared Function StartedWith(ByVal file As String) As calculator
        ' The real arguments are kept so the Finally block can put them back for later tests.
        Dim args = Environment.GetCommandLineArgs()
        ' Two arguments, the program path unchanged plus the file, as if the program had been
        ' launched on that file.
        mono_runtime_set_main_args(2, {args(0), file})
        Try
            Dim window As New calculator()
            ' Show raises the form's Load event; hiding it at once keeps the extra window off
            ' screen.
            window.Show()
            window.Hide()
            Return window
        Finally
            ' Restored even when construction throws, so no later window sees the file argument.
            mono_runtime_set_main_args(args.Length, args)
        End Try
    End Function

    <Fact>
    Public Sub Start_SplashHandsOverToTheCalculator()
        Run(Sub()
                ' These settings are saved before the splash is shown, so the values are in place
                ' when it starts.
                Settings.Frst = True
                Settings.show = False
                Settings.update = False
                Settings.splash = True
                Settings.Save()
                Forms.Splash.Show()
                ' Waits, up to the limit given to WaitFor, until the splash has closed and the
                ' calculator is showing.
                Assert.True(WaitFor(Function() Calc.Visible And Not Forms.Splash.Visible, 20))
                Assert.Equal("V.5.1", Forms.Splash.Label2.Text)
                Assert.StartsWith("ZalvaTix 5.1", Calc.Text)
                ' Marking the window unsaved should add (*) to its title; WaitFor allows the title
                ' to change a little later rather than at once.
                Calc.saved = False
                Assert.True(WaitFor(Function() Calc.Text = "ZalvaTix 5.1(*)"))
                'A window just started takes digits into its first operand and has nothing unsaved.
                Dim started As New calculator()
                started.Show()
                ' A typed 7 goes in through TextBox1's OnKeyPress, with no real keyboard needed.
                Raise(started.TextBox1, "OnKeyPress", New KeyPressEventArgs("7"c))
                Assert.Equal("7", started.TextBox1.Text)
                ' A new window's title has no (*), so it starts out saved.
                Assert.True(WaitFor(Function() started.Text = "ZalvaTix 5.1"))
                started.Hide()
            End Sub)
    End Sub

    <Fact>
    Public Sub Arithmetic_ChainsLogsAndRefusesAZeroDivisor()
        Run(Sub()
                Fresh()
                ' The digits 1 and 2 build 12 as the first operand, and = puts 15 in TextBox3.
                Keys("1", "2", "+", "3", "=")
                Assert.Equal("15", Calc.TextBox3.Text)
                ' Pressing x after 2 + 3 works out the pending sum first, so 5 becomes the first
                ' operand of the multiplication.
                Keys("C", "2", "+", "3", "x")
                Assert.Equal("5", Calc.TextBox1.Text)
                Keys("4", "=")
                Assert.Equal("20", Calc.TextBox3.Text)
                ' ± negates the second operand, and the log writes it in brackets: 7 - (-2) = 9.
                Keys("C", "7", "-", "2", "±", "=")
                ' Each finished calculation adds one log line, including the chained 2 + 3 = 5
                ' step.
                Assert.Equal(New String() {"12 + 3 = 15", "2 + 3 = 5", "5 x 4 = 20", "7 - (-2) = 9"}, LogLines())
                ' Dividing by zero shows MATH ERROR and a message instead of a result.
                Keys("C", "8", "/", "0", "=")
                Assert.Equal("MATH ERROR", Calc.TextBox3.Text)
                Assert.Contains("Cannot divide by zero!", Messages)
                ' After the error, + starts from 0 as the first operand.
                Keys("+")
                Assert.Equal("0", Calc.TextBox1.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub Operators_ChainedZeroDivisorKeepsTheOperandsInPlusButIsSkippedByDivide()
        Run(Sub()
                Fresh()
                ' Chaining 8 / 0 with + is refused with the message, and the operands and operator
                ' stay as typed.
                Keys("8", "/", "0", "+")
                Assert.Equal(New String() {"8", "/", "0"}, {Calc.TextBox1.Text, Calc.sym.Text, Calc.TextBox2.Text})
                Assert.Contains("Cannot divide by zero!", Messages)
                Messages.Clear()
                ' Pressing / again leaves everything as it was and shows no message.
                Keys("/")
                Assert.Equal(New String() {"8", "/", "0"}, {Calc.TextBox1.Text, Calc.sym.Text, Calc.TextBox2.Text})
                Assert.Empty(Messages)
                ' Neither refused step writes anything to the log.
                Assert.Equal("", Calc.TextBox4.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub Editing_DeleteClearSignAndPoint()
        Run(Sub()
                Fresh()
                ' Del removes the last digit, turning 123 into 12.
                Keys("1", "2", "3", "Del")
                Assert.Equal("12", Calc.TextBox1.Text)
                ' Backspace arriving through KeyDown does the same.
                Raise(Calc.TextBox1, "OnKeyDown", New KeyEventArgs(Windows.Forms.Keys.Back))
                Assert.Equal("1", Calc.TextBox1.Text)
                ' ± after 1.5 gives -1.5.
                Keys(".", "5", "±")
                Assert.Equal("-1.5", Calc.TextBox1.Text)
                ' C after + 4 clears only the second operand; the first operand and the operator
                ' remain.
                Keys("+", "4", "C")
                Assert.Equal(New String() {"-1.5", "+", ""}, {Calc.TextBox1.Text, Calc.sym.Text, Calc.TextBox2.Text})
                'Deleting from an empty second operand drops the operator and goes back to the first.
                Keys("Del")
                Assert.Equal("", Calc.sym.Text)
                Assert.True(Calc.lbl1)
                ' CE clears the first operand.
                Keys("CE")
                Assert.Equal("", Calc.TextBox1.Text)
                ' A point typed into an empty operand gets a leading 0.
                Keys(".")
                Assert.Equal("0.", Calc.TextBox1.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub Trigonometry_ConstantsFunctionsAndHyperbolicWhileHIsHeld()
        Run(Sub()
                Fresh()
                ' The constant keys enter radians, so sin(π/2) = 1, cos(π) = -1 and tan(π/4) = 1,
                ' each checked to six decimal places.
                Keys("π/2", "Sine")
                Assert.Equal(1.0, Val(Calc.TextBox1.Text), 6)
                Keys("π", "Cosine")
                Assert.Equal(-1.0, Val(Calc.TextBox1.Text), 6)
                Keys("π/4", "Tangent")
                Assert.Equal(1.0, Val(Calc.TextBox1.Text), 6)
                ' The array literals infer Object, hence CDbl; π/3 and π/6 must match to nine
                ' decimal places.
                For Each pair In {({"π/3", 1.0471975511966}), ({"π/6", 0.523598775598299})}
                    Keys(pair(0))
                    Assert.Equal(CDbl(pair(1)), Val(Calc.TextBox1.Text), 9)
                Next
                ' Holding H (KeyDown) relabels Button24 to Sinh and makes the trigonometry keys
                ' hyperbolic; KeyUp brings back Sine.
                Raise(Calc.TextBox1, "OnKeyDown", New KeyEventArgs(Windows.Forms.Keys.H))
                Assert.Equal("Sinh", Calc.Button24.Text)
                Keys("CE", "1", "Sinh")
                Assert.Equal(Math.Sinh(1), Val(Calc.TextBox1.Text), 9)
                Raise(Calc.TextBox1, "OnKeyUp", New KeyEventArgs(Windows.Forms.Keys.H))
                Assert.Equal("Sine", Calc.Button24.Text)
                ' log is base 10, so log 100 gives 2.
                Keys("CE", "1", "0", "0", "log")
                Assert.Equal("2", Calc.TextBox1.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub AfterEquals_SignChangesTheResultOnce()
        Run(Sub()
                Fresh()
                ' 1 - 2 = -1, and ± then flips the shown result once, to 1.
                Keys("1", "-", "2", "=", "±")
                Assert.Equal("1", Calc.TextBox1.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub AfterEquals_LogTakesTheResult()
        Run(Sub()
                Fresh()
                ' log takes the result 100 of 50 + 50 and gives 2.
                Keys("5", "0", "+", "5", "0", "=", "log")
                Assert.Equal("2", Calc.TextBox1.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub AfterEquals_MinusTakesTheResultAndThePointTakesAnErrorAsZero()
        Run(Sub()
                Fresh()
                ' After =, a minus key starts a new operation with the result 5 in val1.
                Keys("2", "+", "3", "=", "-")
                Assert.Equal(5, Calc.val1)
                ' After a MATH ERROR, a point starts 0. instead of being appended to the error
                ' text.
                Keys("CE", "8", "/", "0", "=", ".")
                Assert.Equal("0.", Calc.TextBox1.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub Arithmetic_ChainingKeepsTheFractionUnderACommaCulture()
        Run(Sub()
                Fresh()
                Dim culture = Threading.Thread.CurrentThread.CurrentCulture
                ' German culture uses a comma as the decimal separator; the result must still show
                ' a point.
                Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
                Try
                    Dim window As New calculator()
                    window.Show()
                    ' Clicks six calculator buttons in this order through PerformClick; the
                    ' chained result must read 3.5 in TextBox3.
                    For Each key In {window.Button5, window.Button16, window.Button2, window.Button13, window.Button1, window.Button12}
                        key.PerformClick()
                    Next
                    window.Hide()
                    Assert.Equal("3.5", window.TextBox3.Text)
                Finally
                    ' Restoring in Finally keeps the original culture for other tests even when an
                    ' assertion fails.
                    Threading.Thread.CurrentThread.CurrentCulture = culture
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub Memory_KeepsItsValueThroughACalculationAndStoresAResult()
        Run(Sub()
                Fresh()
                ' MS stores 9; C, a full calculation and = leave memory alone, so MR brings back
                ' 9.
                Keys("9", "MS", "C", "1", "+", "2", "=", "MR")
                Assert.Equal("9", Calc.TextBox1.Text)
                ' MS after = stores the result, 42 + 42 = 84.
                Keys("CE", "4", "2", "+", "4", "2", "=", "MS")
                Assert.Equal("84", Calc.TextBox5.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub Memory_SaveRecallClearAndAns()
        Run(Sub()
                Fresh()
                ' MS copies 42 into the memory display TextBox5.
                Keys("4", "2", "MS")
                Assert.Equal("42", Calc.TextBox5.Text)
                ' MR after an operator fills the second operand.
                Keys("+", "MR")
                Assert.Equal("42", Calc.TextBox2.Text)
                Keys("=")
                Assert.Equal("84", Calc.TextBox3.Text)
                ' Ans recalls the last result, 84.
                Keys("Ans")
                Assert.Equal("84", Calc.TextBox1.Text)
                ' memclear sets memory to 0, and the Save menu item then stores 84 again.
                Calc.memclear.PerformClick()
                Assert.Equal("0", Calc.TextBox5.Text)
                Calc.SaveToolStripMenuItem1.PerformClick()
                Assert.Equal("84", Calc.TextBox5.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub Variables_AddAskOnRepeatDeleteClearAndDoubleClick()
        Run(Sub()
                Fresh()
                Keys("5", "+", "6", "=")
                ' The three add items append the first operand, the second operand and the result:
                ' 5, 6 and 11.
                Calc.addftool.PerformClick()
                Calc.addstool.PerformClick()
                Calc.addrtool.PerformClick()
                Assert.Equal(New Object() {"5", "6", "11"}, Calc.ListBox1.Items.Cast(Of Object).ToArray)
                Assert.False(Calc.saved)
                ' A queued No answers the duplicate question, so the repeated value is not added.
                Answers.Enqueue("No")
                Calc.Button40.PerformClick()
                Assert.Equal(3, Calc.ListBox1.Items.Count)
                Assert.Contains("Value already entered" & vbNewLine & "Would you like to reenter it?", Messages)
                Answers.Enqueue("Yes")
                ' Yes accepts the repeat, and a fourth entry (11 again) is added.
                Calc.Button40.PerformClick()
                Assert.Equal(4, Calc.ListBox1.Items.Count)
                Calc.ListBox1.SelectedIndex = 0
                ' Button36 deletes the selected entry at index 0, leaving 6, 11 and 11.
                Calc.Button36.PerformClick()
                Assert.Equal(New Object() {"6", "11", "11"}, Calc.ListBox1.Items.Cast(Of Object).ToArray)
                Keys("CE", "1", "+")
                Calc.ListBox1.SelectedIndex = 1
                ' Double-clicking a variable while an operator is pending puts it into the second
                ' operand.
                Raise(Calc.ListBox1, "OnDoubleClick", EventArgs.Empty)
                Assert.Equal("11", Calc.TextBox2.Text)
                ' Button37 empties the whole list.
                Calc.Button37.PerformClick()
                Assert.Equal(0, Calc.ListBox1.Items.Count)
            End Sub)
    End Sub

    <Fact>
    Public Sub Log_ShowHideClearCutAndCopy()
        Run(Sub()
                Fresh()
                ' L shows the log: the window grows to 680 pixels and PictureBox3 moves to y 594;
                ' the menu item shrinks it back to 425.
                Raise(Calc.TextBox1, "OnKeyDown", New KeyEventArgs(Windows.Forms.Keys.L))
                Assert.Equal(680, Calc.Height)
                Assert.Equal(New Point(0, 594), Calc.PictureBox3.Location)
                Calc.shlogtool.PerformClick()
                Assert.Equal(425, Calc.Height)
                Keys("1", "+", "1", "=")
                ' Copy all takes the whole log, including its trailing CRLF.
                Calc.copyalltool.PerformClick()
                Assert.Equal("1 + 1 = 2" & vbNewLine, Clipboard.GetText())
                ' Clearing asks first, and No keeps the log.
                Answers.Enqueue("No")
                Calc.clearlogtool.PerformClick()
                Assert.Equal("1 + 1 = 2" & vbNewLine, Calc.TextBox4.Text)
                Answers.Enqueue("Yes")
                ' Yes clears the log, and an emptied log counts as saved.
                Calc.ClearToolStripMenuItem.PerformClick()
                Assert.Equal("", Calc.TextBox4.Text)
                Assert.True(Calc.saved)
                Keys("2", "+", "2", "=")
                ' The clipboard is cleared first, so the text found afterwards can only come from
                ' the cut.
                Clipboard.Clear()
                Answers.Enqueue("Yes")
                ' Cut also asks first; Yes copies the log and then empties it.
                Calc.CutToolStripMenuItem.PerformClick()
                Assert.Equal("2 + 2 = 4" & vbNewLine, Clipboard.GetText())
                Assert.Equal("", Calc.TextBox4.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub Files_SaveAsWritesTheLayoutThatOpenReadsBack()
        Run(Sub()
                Fresh()
                Dim file = TempFile("zalvatix-test.vbtlog")
                ' Deleting the file first ensures the compared content comes only from this save.
                IO.File.Delete(file)
                Keys("3", "x", "3", "=")
                Calc.addrtool.PerformClick()
                Calc.addftool.PerformClick()
                Calc.SaveFileDialog1.FileName = file
                ' Raising FileOk runs the save handler with the chosen name, without showing the
                ' dialog.
                Raise(Calc.SaveFileDialog1, "OnFileOk", New CancelEventArgs())
                ' The layout is the header, the log with its trailing newline (giving an empty
                ' line), a Variables line, then the variables in list order 9 and 3, with no final
                ' newline.
                Assert.Equal("Validation certificate: *.vbtlog file = true" & vbNewLine & "3 x 3 = 9" & vbNewLine & vbNewLine & "Variables" & vbNewLine & "9" & vbNewLine & "3",
                             IO.File.ReadAllText(file))
                Assert.Equal(file, Calc.selpath)
                Assert.True(Calc.saved)
                'Save writes to the chosen file again.
                Keys("1", "+", "1", "=")
                ' Save writes to the selpath that Save As set, without asking for a name.
                Calc.SaveToolStripMenuItem.PerformClick()
                Assert.Contains("1 + 1 = 2", IO.File.ReadAllText(file))
                ' Emptying both the log and the list first shows that Open restores each of them
                ' from the file.
                Calc.TextBox4.Text = ""
                Calc.ListBox1.Items.Clear()
                Calc.OpenFileDialog1.FileName = file
                Raise(Calc.OpenFileDialog1, "OnFileOk", New CancelEventArgs())
                Assert.Equal(New String() {"3 x 3 = 9", "1 + 1 = 2"}, LogLines())
                Assert.Equal(New Object() {"9", "3"}, Calc.ListBox1.Items.Cast(Of Object).ToArray)
                ' The opened file becomes the first recent entry.
                Assert.Equal(file, Calc.EmptyToolStripMenuItem.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub Files_RecentListReordersOnUseSetsTheSavePathAndDropsMissingFiles()
        Run(Sub()
                Fresh()
                Settings.SaveLog = False
                Dim files = {"a", "b", "c"}.Select(Function(n) TempFile("zalvatix-recent-" & n & ".vbtlog")).ToArray
                For Each f In files
                    ' Each file holds the header, one log line and the Variables line.
                    IO.File.WriteAllText(f, "Validation certificate: *.vbtlog file = true" & vbNewLine & "1 + 1 = 2" & vbNewLine & "Variables")
                Next
                ' Clearing the recent list first gives known starting entries.
                Calc.clearrecent.PerformClick()
                Calc.EmptyToolStripMenuItem.Text = files(0)
                Calc.EmptyToolStripMenuItem1.Text = files(1)
                Calc.EmptyToolStripMenuItem2.Text = files(2)
                ' Opening the third entry moves it to the top and shifts the others down: c, a, b.
                Calc.EmptyToolStripMenuItem2.PerformClick()
                Assert.Equal(New String() {files(2), files(0), files(1)}, {Calc.EmptyToolStripMenuItem.Text, Calc.EmptyToolStripMenuItem1.Text, Calc.EmptyToolStripMenuItem2.Text})
                Assert.Equal(files(2), Calc.selpath)
                ' Opening a from the second slot moves it back to the top and makes it the save
                ' path.
                Calc.EmptyToolStripMenuItem1.PerformClick()
                Assert.Equal(files(0), Calc.selpath)
                Assert.Equal(files(0), Calc.EmptyToolStripMenuItem.Text)
                IO.File.Delete(files(2))
                ' Once c is deleted, a later refresh drops its entry: b moves up to the second
                ' slot and the third reads (Empty).
                Assert.True(WaitFor(Function() Calc.EmptyToolStripMenuItem1.Text = files(1) And Calc.EmptyToolStripMenuItem2.Text = "(Empty)"))
                'The fourth and the fifth entry: the file opened is the one saved to.
                Dim more = {"d", "e"}.Select(Function(n) LogFile("zalvatix-recent-" & n & ".vbtlog")).ToArray
                Calc.EmptyToolStripMenuItem3.Text = more(0)
                Calc.EmptyToolStripMenuItem4.Text = more(1)
                ' Entries four and five open their files and set selpath just as the first three
                ' do.
                Calc.EmptyToolStripMenuItem3.PerformClick()
                Assert.Equal(more(0), Calc.selpath)
                Calc.EmptyToolStripMenuItem4.PerformClick()
                Assert.Equal(more(1), Calc.selpath)
                Settings.SaveLog = True
            End Sub)
    End Sub

    <Fact>
    Public Sub Files_ConvertAddsTheHeaderToAnOldFile()
        Run(Sub()
                Fresh()
                Dim file = TempFile("zalvatix-old.vbtlog")
                ' An old file has no header line.
                IO.File.WriteAllText(file, "2 + 2 = 4" & vbNewLine & "Variables" & vbNewLine & "4")
                Calc.OpenFileDialog2.FileName = file
                ' The queued action closes whatever form the conversion shows.
                Dialogs.Enqueue(Sub(f) f.Close())
                ' Conversion puts the header in front of the file's contents and loads its log
                ' line.
                Calc.ConvertOldvbtlogFileToolStripMenuItem.PerformClick()
                Assert.StartsWith("Validation certificate: *.vbtlog file = true" & vbNewLine & "2 + 2 = 4", IO.File.ReadAllText(file))
                Assert.Equal(New String() {"2 + 2 = 4"}, LogLines())
            End Sub)
    End Sub

    <Fact>
    Public Sub Files_AfterOpenEachNewLogLineStandsOnItsOwnLine()
        Run(Sub()
                Fresh()
                ' A digit typed before opening leaves the calculator mid-entry; new results must
                ' still start on their own lines.
                Keys("5")
                Calc.OpenFileDialog1.FileName = LogFile("zalvatix-open.vbtlog", "2 + 2 = 4")
                Raise(Calc.OpenFileDialog1, "OnFileOk", New CancelEventArgs())
                Keys("CE", "1", "+", "1", "=")
                ' The opened line ends with CRLF, so the next result starts on a new line.
                Assert.Equal("2 + 2 = 4" & vbNewLine & "1 + 1 = 2" & vbNewLine, Calc.TextBox4.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub CommandLine_AMissingFileIsReportedAndAnOldFileIsConvertedAndOpened()
        Run(Sub()
                Fresh()
                ' A missing file is reported by a message that names it.
                StartedWith(TempFile("zalvatix-missing.vbtlog"))
                Assert.Contains(Messages, Function(m) m.Contains("zalvatix-missing.vbtlog"))
                Dim file = TempFile("zalvatix-cmd-old.vbtlog")
                IO.File.WriteAllText(file, "3 + 3 = 6" & vbNewLine & "Variables")
                ' Yes agrees to convert the headerless file; it is rewritten with the header and
                ' its log is shown.
                Answers.Enqueue("Yes")
                Dim started = StartedWith(file)
                Assert.Equal("Validation certificate: *.vbtlog file = true" & vbNewLine & "3 + 3 = 6" & vbNewLine & "Variables", IO.File.ReadAllText(file))
                Assert.Equal("3 + 3 = 6" & vbNewLine, started.TextBox4.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub CommandLine_TheFileIsListedInRecent()
        Run(Sub()
                Fresh()
                Dim file = LogFile("zalvatix-cmd-recent.vbtlog", "1 + 2 = 3")
                ' The file given on the command line becomes the first recent entry.
                Assert.Equal(file, StartedWith(file).EmptyToolStripMenuItem.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub Recent_YesSavesTheLogThenOpensTheChosenFile()
        Run(Sub()
                Fresh()
                ' selpath is the current file; Yes saves the log there before the chosen file
                ' opens.
                Calc.selpath = LogFile("zalvatix-current.vbtlog")
                Calc.EmptyToolStripMenuItem.Text = LogFile("zalvatix-chosen.vbtlog", "7 x 7 = 49")
                Keys("1", "+", "1", "=")
                ' ToolStripItem.PerformClick does nothing while the item is disabled, so the test
                ' waits for it to be enabled.
                Assert.True(WaitFor(Function() Calc.EmptyToolStripMenuItem.Enabled))
                Answers.Enqueue("Yes")
                Calc.EmptyToolStripMenuItem.PerformClick()
                Assert.Contains("1 + 1 = 2", IO.File.ReadAllText(TempFile("zalvatix-current.vbtlog")))
                ' The opened log is appended after the current one rather than replacing it.
                Assert.Equal("1 + 1 = 2" & vbNewLine & "7 x 7 = 49" & vbNewLine, Calc.TextBox4.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub Closing_YesSavesToTheKnownFileAndEnds()
        Run(Sub()
                Fresh()
                'A file opened (not saved through Save As) in this window.
                Dim file = LogFile("zalvatix-close.vbtlog")
                ' With savedexit False and selpath known, Yes writes the log straight to that file
                ' without a dialog.
                Calc.selpath = file
                Calc.savedexit = False
                Keys("1", "+", "1", "=")
                'End comes right after the tray icon is hidden: without the icon the way out stops there.
                Dim icon = Calc.NotifyIcon1
                ' With the field set to Nothing, hiding the icon throws NullReferenceException,
                ' which the test expects in place of the program ending.
                Calc.NotifyIcon1 = Nothing
                Answers.Enqueue("Yes")
                Try
                    Assert.Throws(Of NullReferenceException)(Sub() Calc.Close())
                Finally
                    ' Restored in Finally so later tests find the icon.
                    Calc.NotifyIcon1 = icon
                End Try
                ' The save has already happened before the point where the exception is thrown.
                Assert.Contains("1 + 1 = 2", IO.File.ReadAllText(file))
            End Sub)
    End Sub

    <Fact>
    Public Sub Keyboard_DigitsOperatorsEnterEndInsertAndF1()
        Run(Sub()
                Fresh()
                ' Types 1.5, then Multiply through KeyDown, then 4 and Insert; Enter on KeyUp
                ' evaluates, and -6 shows that Insert negated the 4 (1.5 x -4).
                For Each ch In "1.5"
                    Raise(Calc.TextBox1, "OnKeyPress", New KeyPressEventArgs(ch))
                Next
                Raise(Calc.TextBox1, "OnKeyDown", New KeyEventArgs(Windows.Forms.Keys.Multiply))
                Raise(Calc.TextBox1, "OnKeyPress", New KeyPressEventArgs("4"c))
                Raise(Calc.TextBox1, "OnKeyDown", New KeyEventArgs(Windows.Forms.Keys.Insert))
                Raise(Calc.TextBox1, "OnKeyUp", New KeyEventArgs(Windows.Forms.Keys.Enter))
                Assert.Equal("-6", Calc.TextBox3.Text)
                ' Add, Subtract and Divide are pressed in turn on the result -6; after 2 and End
                ' the answer is -3, so Divide is the operator applied.
                For Each key In {Windows.Forms.Keys.Add, Windows.Forms.Keys.Subtract, Windows.Forms.Keys.Divide}
                    Raise(Calc.TextBox1, "OnKeyDown", New KeyEventArgs(key))
                Next
                Raise(Calc.TextBox1, "OnKeyPress", New KeyPressEventArgs("2"c))
                Raise(Calc.TextBox1, "OnKeyDown", New KeyEventArgs(Windows.Forms.Keys.End))
                Assert.Equal("-3", Calc.TextBox3.Text)
                Dim helped As Boolean
                ' F1 should open the Help form; the queued action records the form's type and
                ' closes it.
                Dialogs.Enqueue(Sub(f)
                                    helped = TypeOf f Is Help
                                    f.Close()
                                End Sub)
                Raise(Calc.TextBox1, "OnKeyDown", New KeyEventArgs(Windows.Forms.Keys.F1))
                Assert.True(helped)
                ' With Shortcuts off, a typed 7 leaves the result at -3.
                Settings.Shortcuts = False
                Raise(Calc.TextBox1, "OnKeyPress", New KeyPressEventArgs("7"c))
                Assert.Equal("-3", Calc.TextBox3.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub Window_AlwaysOnTopTrayAndTheSaveQuestionOnClosing()
        Run(Sub()
                Fresh()
                ' Each click of the menu item toggles TopMost.
                Calc.AlwaysOnTopToolStripMenuItem.PerformClick()
                Assert.True(Calc.TopMost)
                Calc.AlwaysOnTopToolStripMenuItem.PerformClick()
                Assert.False(Calc.TopMost)
                'Minimising needs a window manager; the tray menu's Show brings the hidden window back.
                Calc.Hide()
                Calc.NotifyIcon1.Visible = True
                Calc.ShowToolStripMenuItem.PerformClick()
                Assert.True(Calc.Visible)
                ' The tray menu's Show also hides the tray icon again.
                Assert.False(Calc.NotifyIcon1.Visible)
                Keys("1", "+", "1", "=")
                Settings.SaveLog = True
                ' Cancel at the save question stops the close, so the window stays visible.
                Answers.Enqueue("Cancel")
                Calc.Close()
                Assert.Contains("Would you like to save your log?", Messages)
                Assert.True(Calc.Visible)
            End Sub)
    End Sub

    <Fact>
    Public Sub Clipboard_CopyFromEachScreenField()
        Run(Sub()
                Fresh()
                Keys("1", "2", "+", "3", "4")
                ' The four copy items take, in turn, the first operand, the second operand, the
                ' result and the whole log with its trailing CRLF.
                Calc.CopyToolStripMenuItem.PerformClick()
                Assert.Equal("12", Clipboard.GetText())
                Calc.CopyToolStripMenuItem1.PerformClick()
                Assert.Equal("34", Clipboard.GetText())
                Keys("=")
                Calc.CopyToolStripMenuItem2.PerformClick()
                Assert.Equal("46", Clipboard.GetText())
                Calc.CopyToolStripMenuItem3.PerformClick()
                Assert.Equal("12 + 34 = 46" & vbNewLine, Clipboard.GetText())
            End Sub)
    End Sub
End Class
