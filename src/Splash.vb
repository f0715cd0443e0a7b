Imports System.Net
Public Class Splash
    ''' <summary>
    ''' This one WebClient does all three DownloadFile calls in the update check, and it is the
    ''' instance Button1_Click cancels.
    ''' </summary>
    Public WithEvents webClient As New WebClient
    'The shown calculator window: the BackgroundWorkers run on other threads.
    Private ReadOnly Property calculator As calculator
        Get
            ' Being a property, every use of calculator in the workers calls shownWindow again
            ' instead of keeping a reference.
            Return Global.ZalvaTix.calculator.shownWindow(Me)
        End Get
    End Property
    'Shows the start-up step on the form's own thread: the BackgroundWorkers run on others.
    Private Sub status(ByVal text As String)
        ' Invoke blocks the calling worker until Label1 has been set on the form's thread, so
        ' status texts appear in the order they are sent.
        Invoke(New MethodInvoker(Sub() Label1.Text = text))
    End Sub
    ''' <summary>
    ''' The splash setting picks one of two start paths: a visible fade-in, where Timer1 starts
    ''' BackgroundWorker1 once the form is opaque, or an invisible form that starts the worker at
    ''' once.
    ''' </summary>
    Private Sub Splash_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' This turns off the cross-thread check for every control, so the workers can set
        ' calculator's tooltips and show Wizard without going through Invoke.
        Control.CheckForIllegalCrossThreadCalls = False
        If My.Settings.splash = True Then
            Label2.Text = "V." & My.Settings.Version
            ' SKIP is hidden when the wizard is due, which happens on first run (Frst False) or
            ' when show asks for it. Skipping would only lead to the same dialog.
            If My.Settings.Frst = False Or My.Settings.show = True Then
                Button1.Visible = False
            End If
            ' Timer1 raises Opacity by 0.1 per tick and hands over to BackgroundWorker1 when it
            ' reaches 1.
            Timer1.Start()
        End If

        If My.Settings.splash = False Then
            ' At Opacity 0 the first Timer2 tick after the worker finishes already reaches 0 or
            ' below, so calculator is shown after a single tick.
            Opacity = 0
            BackgroundWorker1.RunWorkerAsync()
        End If
    End Sub

    ''' <summary>
    ''' This runs on a worker thread. Its steps go in this order: reload settings, deploy the DLL,
    ''' check for updates, stop here if SKIP was pressed, then the wizard, icon, tooltips, registry
    ''' and finally save.
    ''' </summary>
    Private Sub BackgroundWorker1_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        ' Reload drops unsaved in-memory setting changes and rereads the stored values, so every
        ' check below sees what was last saved.
        My.Settings.Reload()
        Try
            'Deploy Dll
            If My.Computer.FileSystem.FileExists(Application.StartupPath & "\WindowsFormsAero.dll") = False Then
                status("Deploying Dll...")
                Try
                    ' The embedded resource is written only when the file is missing. The False
                    ' argument means overwrite, not append. A failure just shows its message and
                    ' start-up goes on.
                    My.Computer.FileSystem.WriteAllBytes(Application.StartupPath & "\WindowsFormsAero.dll", My.Resources.WindowsFormsAero, False)
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End If
            'Check for updates
            If My.Settings.update = True Then
                status("Checking for updates...")
                If My.Computer.Network.IsAvailable = True Then
                    Try
                        ' Any earlier copy of version.txt is removed first, so the comparison
                        ' below reads only what was just downloaded.
                        If My.Computer.FileSystem.FileExists(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\version.txt") = True Then
                            My.Computer.FileSystem.DeleteFile(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\version.txt")
                        End If
                        webClient.DownloadFile(New Uri(My.Settings.UpdateUrl & "Version.txt"), Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\version.txt")
                        'compare
                        If New Version(My.Computer.FileSystem.ReadAllText(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\version.txt").Trim) > New Version(My.Settings.Version) Then
                            'update available
                            webClient.DownloadFile(New Uri(My.Settings.UpdateUrl & "changelog.txt"), Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\changelog.txt")
                            ' The dialog joins calculator's text members with the two downloaded
                            ' files. Only Yes goes on to download the executable.
                            If MsgBox(calculator.cur_ver & My.Settings.Version & vbNewLine & calculator.lat_ver & My.Computer.FileSystem.ReadAllText(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\version.txt") & vbNewLine & calculator.wts_new & vbNewLine & My.Computer.FileSystem.ReadAllText(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\changelog.txt") & vbNewLine & vbNewLine & calculator.download_conf, MsgBoxStyle.YesNo + MsgBoxStyle.Information) = MsgBoxResult.Yes Then
                                My.Computer.FileSystem.DeleteFile(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\version.txt")
                                My.Computer.FileSystem.DeleteFile(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\changelog.txt")
                                If My.Computer.FileSystem.FileExists(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\update.exe") = True Then
                                    My.Computer.FileSystem.DeleteFile(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\update.exe")
                                End If
                                status("Downloading the update...")
                                ' This download is blocking. The new executable lands as
                                ' update.exe in My Documents, after any older copy has been
                                ' deleted above.
                                webClient.DownloadFile(New Uri(My.Settings.UpdateUrl & "Calculator.exe"), Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\update.exe")
                                status("Download complete!")
                                If MsgBox(calculator.download_comp & vbNewLine & calculator.inst, MsgBoxStyle.YesNo + MsgBoxStyle.Information, calculator.download_comp) = vbYes Then
                                    ' End stops the whole process right after the installer
                                    ' starts. The Save below is never reached on this path.
                                    Process.Start(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\update.exe")
                                    End
                                Else
                                    ' If the user chooses not to install now, the file is kept and
                                    ' both available and dwnl are set. The Save after the If
                                    ' stores them.
                                    MsgBox(calculator.located & Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\update.exe" & vbNewLine & calculator.run_cls, MsgBoxStyle.Information)
                                    My.Settings.available = True
                                    My.Settings.dwnl = True
                                End If
                            Else
                                ' A declined update sets only available. version.txt stays behind
                                ' until the next check deletes it.
                                My.Settings.available = True
                            End If
                        End If
                        ' This Save also runs when the remote version is not newer, so the flags
                        ' from any branch above are stored.
                        My.Settings.Save()
                    Catch ex As Exception
                        Try
                            ' A cancelled request is ignored without any message. The match is
                            ' made on the exact message text.
                            If ex.Message = "The request was aborted: The request was canceled." Then

                            Else
                                ' Any other update failure is mailed as a report, then shown to
                                ' the user, followed by the manual-install hint. The executable's
                                ' URL is then opened with the shell.
                                Dim Message As New Net.Mail.MailMessage
                                Message.Subject = "ZalvaTix feedback"
                                Message.To.Add("feedback@mail.example")
                                Message.From = New Net.Mail.MailAddress("feedback@mail.example")
                                'And a message! :D
                                Message.Body = "Report from update: " & ex.Message

                                'Now you need some SMTP settings: host, port, SSL and the account's credentials come from the config, as for FeedBack
                                Dim SMTP As New Net.Mail.SmtpClient()
                                'So, now just send the msg; the user hears of the update error whether it goes or not
                                Try
                                    SMTP.Send(Message)
                                Catch
                                End Try
                                MsgBox(ex.Message, MsgBoxStyle.Critical)
                                status("Error")
                                MsgBox(calculator.man_inst, MsgBoxStyle.Information)
                                Process.Start(My.Settings.UpdateUrl & "calculator.exe")
                            End If
                        Catch ex2 As Exception

                        End Try
                    End Try
                End If
                ' This pause, and the 100 ms pauses below, keep each status text on screen for at
                ' least that long.
                Threading.Thread.Sleep(100)
            End If
            'SKIP (Button1) cancelled the update check here and left the rest to BackgroundWorker2
            If BackgroundWorker1.CancellationPending Then e.Cancel = True : Return
            ' SKIP has no effect past this point, so it is hidden through the form's thread.
            Invoke(New MethodInvoker(Sub() Button1.Visible = False))
            If My.Settings.Frst = False Or My.Settings.show = True Then
                status("Waiting for dialog...")
                ' ShowDialog is modal on this worker thread, so the rest of start-up waits until
                ' the wizard closes. The flags are only stored by the Save further down.
                Wizard.ShowDialog()
                My.Settings.Frst = True
                My.Settings.show = False
                ' The link opens in the default browser each time the wizard has been shown.
                Process.Start("http://video.example/channel")
            End If
            ' The icon has to be on disk before the DefaultIcon key below points at
            ' C:\Calculator\Shell.ico. CreateDirectory does nothing when the folder already
            ' exists.
            My.Computer.FileSystem.CreateDirectory("C:\Calculator")
            My.Computer.FileSystem.WriteAllBytes("C:\Calculator\Shell.ico", My.Resources.application_x_rar, False)
            ' When tips is False, all thirteen tooltips on the calculator window are switched off
            ' before Timer2 shows that window.
            If My.Settings.tips = False Then
                status("Disabling tips...")
                calculator.ToolTip1.Active = False
                calculator.ToolTip2.Active = False
                calculator.ToolTip3.Active = False
                calculator.ToolTip4.Active = False
                calculator.ToolTip5.Active = False
                calculator.ToolTip6.Active = False
                calculator.ToolTip7.Active = False
                calculator.ToolTip8.Active = False
                calculator.ToolTip9.Active = False
                calculator.ToolTip10.Active = False
                calculator.ToolTip11.Active = False
                calculator.ToolTip12.Active = False
                calculator.ToolTip13.Active = False
                Threading.Thread.Sleep(100)
            End If
            Threading.Thread.Sleep(100)
            ' This registers the .vbtlog file type in four steps: extension, then type name, then
            ' open command, then icon. Any exception is ignored and start-up continues.
            If My.Settings.Shell = True Then
                status("Setting registry values...")
                Try
                    My.Computer.Registry.ClassesRoot.CreateSubKey(".vbtlog").SetValue("", "vbtlogfile")
                    My.Computer.Registry.ClassesRoot.CreateSubKey("vbtlogfile").SetValue("", "ZalvaTix log file")
                    ' For example, opening a.vbtlog runs this executable with a.vbtlog in place of
                    ' %1.
                    My.Computer.Registry.ClassesRoot.CreateSubKey("vbtlogfile\Shell\Open\command").SetValue("", Application.ExecutablePath & " %1")
                    My.Computer.Registry.ClassesRoot.CreateSubKey("vbtlogfile\DefaultIcon").SetValue("", "C:\Calculator\Shell.ico")
                Catch ex As Exception

                End Try
                Threading.Thread.Sleep(100)
            End If
            ' This stores the Frst and show values changed after the wizard.
            My.Settings.Save()
            status("Initializing...")
        Catch ex As Exception
            ' The outer handler uses the same cancelled-request test. Any other error sets the
            ' status to Error and shows its message.
            If ex.Message = "The request was aborted: The request was canceled." Then

            Else
                status("Error")
                MsgBox(ex.Message, MsgBoxStyle.Critical)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Both workers share this handler. Only BackgroundWorker1, stopped by SKIP, ever sets Cancel.
    ''' BackgroundWorker2 never does, so its end always starts the Timer2 fade-out.
    ''' </summary>
    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted, BackgroundWorker2.RunWorkerCompleted
        'BackgroundWorker1 stopped by SKIP hands the rest on to BackgroundWorker2, whose end fades out
        If e.Cancelled Then BackgroundWorker2.RunWorkerAsync() : Return
        Timer2.Start()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Opacity = Opacity + 0.1
        If Opacity >= 1 Then
            ' RunWorkerAsync throws on a worker that is already busy, so the worker is only
            ' started if it is idle.
            If BackgroundWorker1.IsBusy = False Then
                BackgroundWorker1.RunWorkerAsync()
            End If
            Timer1.Stop()
        End If
    End Sub

    ''' <summary>
    ''' Timer2 fades out by 0.1 per tick. At 0 it shows calculator and hides the splash rather than
    ''' closing it, since FormClosing cancels every close.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        Opacity = Opacity - 0.1
        If Opacity <= 0 Then
            calculator.Show()
            Me.Hide()
            Timer2.Stop()
        End If
    End Sub

    ''' <summary>
    ''' On the SKIP path this repeats BackgroundWorker1's steps after the update check, without
    ''' reloading settings. It also creates the Languages file.
    ''' </summary>
    Private Sub BackgroundWorker2_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker2.DoWork
        Invoke(New MethodInvoker(Sub() Button1.Visible = False))
        If My.Settings.Frst = False Or My.Settings.show = True Then
            ' ShowDialog throws on a form that is already visible, so the wizard is only opened
            ' when it is not showing.
            If Wizard.Visible = False Then
                status("Waiting for dialog...")
                Wizard.ShowDialog()
            End If
            My.Settings.Frst = True
            My.Settings.show = False
            Process.Start("http://video.example/channel")
        End If
        status("Deploying icon...")
        My.Computer.FileSystem.CreateDirectory("C:\Calculator")
        My.Computer.FileSystem.WriteAllBytes("C:\Calculator\Shell.ico", My.Resources.application_x_rar, False)
        If My.Settings.tips = False Then
            status("Disabling tips...")
            calculator.ToolTip1.Active = False
            calculator.ToolTip2.Active = False
            calculator.ToolTip3.Active = False
            calculator.ToolTip4.Active = False
            calculator.ToolTip5.Active = False
            calculator.ToolTip6.Active = False
            calculator.ToolTip7.Active = False
            calculator.ToolTip8.Active = False
            calculator.ToolTip9.Active = False
            calculator.ToolTip10.Active = False
            calculator.ToolTip11.Active = False
            calculator.ToolTip12.Active = False
            calculator.ToolTip13.Active = False
            Threading.Thread.Sleep(100)
        End If
        Threading.Thread.Sleep(100)
        If My.Settings.Shell = True Then
            status("Setting registry values...")
            Try
                My.Computer.Registry.ClassesRoot.CreateSubKey(".vbtlog").SetValue("", "vbtlogfile")
                My.Computer.Registry.ClassesRoot.CreateSubKey("vbtlogfile").SetValue("", "ZalvaTix log file")
                My.Computer.Registry.ClassesRoot.CreateSubKey("vbtlogfile\Shell\Open\command").SetValue("", Application.ExecutablePath & " %1")
                My.Computer.Registry.ClassesRoot.CreateSubKey("vbtlogfile\DefaultIcon").SetValue("", "C:\Calculator\Shell.ico")
            Catch ex As Exception

            End Try
            Threading.Thread.Sleep(100)
        End If
        My.Settings.Save()
        ' The Languages file is written as "English" only when it is missing, so an existing
        ' choice is never overwritten. This happens only on the SKIP path.
        If My.Computer.FileSystem.FileExists(Application.StartupPath & "\Languages") = False Then
            My.Computer.FileSystem.WriteAllText(Application.StartupPath & "\Languages", "English", False)
        End If
        status("Initializing...")
    End Sub

    ''' <summary>
    ''' SKIP cancels the WebClient and requests cancellation of BackgroundWorker1. That worker only
    ''' checks the request once the update check is over.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        webClient.CancelAsync()
        Button1.Visible = False
        BackgroundWorker1.CancelAsync()
        'A running BackgroundWorker1 starts BackgroundWorker2 once it has stopped
        If BackgroundWorker1.IsBusy = False Then BackgroundWorker2.RunWorkerAsync()
    End Sub

    Private Sub Splash_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Every close request is refused, so the form stays alive. It leaves the screen only
        ' through Timer2's Hide, and the process ends only through End.
        e.Cancel = True
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        ' Each picture box opens its link in the default browser when clicked.
        Process.Start("http://video.example/channel")
    End Sub

    Private Sub PictureBox2_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.MouseEnter
        ' On hover the image switches to its _e resource, and MouseLeave puts the normal image
        ' back.
        PictureBox2.Image = My.Resources.Facebook_e
    End Sub

    Private Sub PictureBox2_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.MouseLeave
        PictureBox2.Image = My.Resources.Facebook
    End Sub

    Private Sub PictureBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        Process.Start("http://social.example/page")
    End Sub

    Private Sub PictureBox3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        Process.Start("http://blog.example")
    End Sub

    Private Sub PictureBox3_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.MouseEnter
        PictureBox3.Image = My.Resources.Blogger_e
    End Sub

    Private Sub PictureBox3_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.MouseLeave
        PictureBox3.Image = My.Resources.Blogger
    End Sub

    Private Sub PictureBox4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.Click
        Process.Start("http://microblog.example/user")
    End Sub

    Private Sub PictureBox4_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.MouseEnter
        PictureBox4.Image = My.Resources.Twitter_e
    End Sub

    Private Sub PictureBox4_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.MouseLeave
        PictureBox4.Image = My.Resources.Twitter
    End Sub

    Private Sub PictureBox1_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.MouseEnter
        PictureBox1.Image = My.Resources.YouTube_e
    End Sub

    Private Sub PictureBox1_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.MouseLeave
        PictureBox1.Image = My.Resources.Youtube1
    End Sub
End Class
