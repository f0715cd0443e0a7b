'The first-start wizard and the splash's start-up work.
<Collection("UI")>
Public Class StartTests

    Private Shared Sub StartFromSplash()
        ' Saves the current settings, sets Forms.Splash to Nothing so the Show works on a new
        ' splash form, then waits up to 30 for the calculator to appear and the splash to go.
        Settings.Save()
        Forms.Splash = Nothing
        Forms.Splash.Show()
        Assert.True(WaitFor(Function() Calc.Visible And Not Forms.Splash.Visible, 30))
    End Sub

    'A start after the first one (wizard done) with the update check on, from a hidden calculator.
    Private Shared Sub LaterStartWithUpdateCheck(ByVal splash As Boolean)
        ' Frst true marks the wizard as done. show is turned off and update is turned on.
        Fresh()
        Calc.Hide()
        Settings.Frst = True
        Settings.show = False
        Settings.splash = splash
        Settings.update = True
    End Sub

    <Fact>
    Public Sub Wizard_FinishStoresTheBoxesAndClosingWithoutFinishDoesNot()
        Run(Sub()
                Fresh()
                Settings.update = True
                Settings.tray = True
                ' CheckBox1 starts checked because update is True. Unchecking it and closing
                ' without Button1 must keep update on.
                Dialogs.Enqueue(Sub(f)
                                    Dim w = CType(f, Wizard)
                                    Assert.True(w.CheckBox1.Checked)
                                    w.CheckBox1.Checked = False
                                    w.Close()
                                End Sub)
                Forms.Wizard.ShowDialog()
                Assert.True(Settings.update)
                ' Button1 finishes the wizard, and the unchecked CheckBox1 and CheckBox6 turn
                ' update and tray off.
                Dialogs.Enqueue(Sub(f)
                                    Dim w = CType(f, Wizard)
                                    w.CheckBox1.Checked = False
                                    w.CheckBox6.Checked = False
                                    w.Button1.PerformClick()
                                End Sub)
                Forms.Wizard.ShowDialog()
                Assert.False(Settings.update)
                Assert.False(Settings.tray)
                Settings.tray = True
            End Sub)
    End Sub

    <Fact>
    Public Sub Splash_FirstStartShowsTheWizardAndSetsFrst_ThenAStartWithTipsOffDisablesThem()
        Run(Sub()
                Fresh()
                Calc.Hide()
                ' Frst false makes this a first start. update and splash are off, so the start
                ' neither checks for updates nor waits on the splash.
                Settings.Frst = False
                Settings.update = False
                Settings.splash = False
                Dim wizard As Boolean
                ' Records whether the first dialog is the wizard, and finishes it with Button1.
                Dialogs.Enqueue(Sub(f)
                                    wizard = TypeOf f Is Wizard
                                    CType(f.Controls("Button1"), Button).PerformClick()
                                End Sub)
                'The program's folder is the test runner's here; the library is deployed beside it.
                Dim dll = IO.Path.Combine(Application.StartupPath, "WindowsFormsAero.dll")
                ' The library is deleted so the start has to write it. Afterwards it must match
                ' the loaded assembly byte for byte.
                IO.File.Delete(dll)
                StartFromSplash()
                Assert.Equal(IO.File.ReadAllBytes(GetType(WindowsFormsAero.LabeledDivider).Assembly.Location), IO.File.ReadAllBytes(dll))
                IO.File.Delete(dll)
                Assert.True(wizard)
                ' Finishing the wizard sets Frst and leaves show false.
                Assert.True(Settings.Frst)
                Assert.False(Settings.show)
                Calc.Hide()
                Calc.ToolTip11.Active = True
                ' A second start with tips off must make the tool tips inactive. The values are
                ' restored afterwards.
                Settings.tips = False
                StartFromSplash()
                Assert.False(Calc.ToolTip11.Active)
                Settings.tips = True
                Settings.splash = True
                Calc.ToolTip11.Active = True
            End Sub)
    End Sub

    <Fact>
    Public Sub Splash_UpdateCheckAtStartOffersANewerVersionWithItsTexts()
        Run(Sub()
                LaterStartWithUpdateCheck(splash:=False)
                ' The server offers 10.0, and the queued No declines it. The offer must be the
                ' first message.
                Dim listener = ServiceTests.ServeUpdates(Function() "10.0")
                Try
                    Answers.Enqueue("No")
                    StartFromSplash()
                    Assert.StartsWith("Your current version is5.1" & vbNewLine & "The latest version is10.0" & vbNewLine & "What's new:", Messages(0))
                    Assert.True(Settings.available)
                Finally
                    listener.Close()
                    Settings.update = False
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub Splash_UpdateCheckAtStartWithTheServerDownMailsAReportThenTellsTheUser()
        Run(Sub()
                LaterStartWithUpdateCheck(splash:=False)
                'The update address, with nothing serving it.
                ServiceTests.ServeUpdates(Function() "6.0").Close()
                Dim listener As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 2526)
                listener.Start()
                Try
                    ' The mail receiver is started before the start-up, so the report has a
                    ' listener.
                    Dim mail = ServiceTests.ReceiveMail(listener)
                    StartFromSplash()
                    Assert.True(mail.Wait(10000))
                    Assert.Contains("Report from update: ", mail.Result)
                    Assert.Contains("Please download and install the new version manually", Messages)
                    'The account's password is the config's, not the program's (whose strings are UTF-16).
                    Dim program = Text.Encoding.GetEncoding(28591).GetString(IO.File.ReadAllBytes(GetType(Splash).Assembly.Location))
                    Assert.DoesNotContain(String.Join(vbNullChar, "SMTP_PASSWORD_PLACEHOLDER".ToCharArray()), program)
                Finally
                    listener.Stop()
                    Settings.update = False
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub Splash_SkipDuringASlowUpdateCheckLeavesTheRestToTheOtherWorker()
        Run(Sub()
                LaterStartWithUpdateCheck(splash:=True)
                Dim asked As New Threading.ManualResetEvent(False)
                Dim skipped As New Threading.ManualResetEvent(False)
                ' The version handler signals asked and then holds its reply up to 10 seconds,
                ' until skipped is set in the Finally. The check is therefore still pending when
                ' Skip is pressed.
                Dim listener = ServiceTests.ServeUpdates(Function()
                                                             asked.Set()
                                                             skipped.WaitOne(10000)
                                                             Return "5.1"
                                                         End Function)
                'The start-up work saves the settings once, from whichever worker does it.
                Dim ui = Threading.Thread.CurrentThread
                Dim saves As Integer
                ' Counts only saves raised off the test thread. Interlocked keeps the count exact
                ' if workers raise the event concurrently.
                Dim count As Configuration.SettingsSavingEventHandler = Sub(s, e)
                                                                     If Threading.Thread.CurrentThread IsNot ui Then Threading.Interlocked.Increment(saves)
                                                                 End Sub
                Try
                    ' This save runs before the handler is attached, so it is not counted.
                    Settings.Save()
                    AddHandler Settings.SettingsSaving, count
                    Forms.Splash = Nothing
                    Forms.Splash.Show()
                    ' Waits up to 20 for the version request to arrive before skipping.
                    Assert.True(WaitFor(Function() asked.WaitOne(0), 20))
                    Forms.Splash.Button1.PerformClick()
                    ' Skip leaves BackgroundWorker2 idle at once, and the rest of the start-up is
                    ' left to BackgroundWorker1.
                    Assert.False(Forms.Splash.BackgroundWorker2.IsBusy)
                    Assert.True(WaitFor(Function() Calc.Visible And Not Forms.Splash.BackgroundWorker1.IsBusy And Not Forms.Splash.BackgroundWorker2.IsBusy, 30))
                    ' Exactly one worker save and no messages must follow. The held reply ends
                    ' after 10 seconds at most.
                    Assert.Equal(1, saves)
                    Assert.Empty(Messages)
                Finally
                    ' The Finally detaches the counter, releases the held reply, closes the server
                    ' and turns update off.
                    RemoveHandler Settings.SettingsSaving, count
                    skipped.Set()
                    listener.Close()
                    Settings.update = False
                End Try
            End Sub)
    End Sub
End Class
