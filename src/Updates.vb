''' <summary>
''' Checks a web folder for a newer version of the program and, if the user agrees, downloads and
''' launches it. Load either offers an installer saved by an earlier run or starts the TXT worker,
''' which fetches version.txt and hands control to checktxt on the form's thread. checktxt compares
''' versions, shows the changelog and, on Yes, starts EXE, which begins the asynchronous download of
''' the executable. The download's completion handler then calls checkexe, which runs update.exe or
''' saves it for later. All temporary files live in the user's Documents folder, and every exit path
''' closes the form, whose closing handler cancels both WebClients and both workers.
''' </summary>
Public Class Updates
    'The shown calculator window: the BackgroundWorkers run on other threads.
    Private ReadOnly Property calculator As calculator
        Get
            ' Every message-box text here, except raw exception messages, comes through this
            ' property.
            Return Global.ZalvaTix.calculator.shownWindow(Me)
        End Get
    End Property
    Private Sub Updates_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' dwnl is set to True by checkexe when a downloaded update.exe was kept rather than run,
        ' so that this run offers it first.
        If My.Settings.dwnl Then
            Try
                If MsgBox(calculator.al_down & vbNewLine & calculator.inst, MsgBoxStyle.Information + MsgBoxStyle.YesNo, calculator.al_down) = MsgBoxResult.Yes Then
                    ' If update.exe is missing, Process.Start throws into the Catch below, and the
                    ' update check is not started on that path.
                    Process.Start(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\update.exe")
                    End
                Else
                    Label1.Text = "Gathering updates informations..."
                    Me.Text = "Updating"
                    ' With this False, WinForms does not raise on control access from TXT's
                    ' thread, though TXT_DoWork still marshals its control work through Invoke.
                    CheckForIllegalCrossThreadCalls = False
                    TXT.RunWorkerAsync()
                End If
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical)
            End Try
        Else
            Label1.Text = "Gathering updates informations..."
            Me.Text = "Updating"
            CheckForIllegalCrossThreadCalls = False
            TXT.RunWorkerAsync()
        End If
    End Sub

    Private Sub TXT_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles TXT.DoWork
        Try
            If My.Computer.Network.IsAvailable Then
                ' Removes any version.txt left by an earlier run before the new copy is written.
                If My.Computer.FileSystem.FileExists(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\version.txt") Then
                    My.Computer.FileSystem.DeleteFile(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\version.txt")
                End If
                ' UpdateUrl is concatenated as is, so it must end with a "/" for the file name to
                ' become its own path segment.
                webClient.DownloadFile(New Uri(My.Settings.UpdateUrl & "Version.txt"), _
                               Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\version.txt")
                'The form's controls and its message boxes are used on its own thread, not on TXT's
                Invoke(New MethodInvoker(Sub()
                                             Label1.Text = "Checking version..."
                                             ' Because checktxt runs inside Invoke, TXT's DoWork
                                             ' waits until checktxt, including its message boxes
                                             ' and the changelog download, has finished.
                                             checktxt()
                                         End Sub))
            Else
                Invoke(New MethodInvoker(Sub()
                                             Label1.Text = "No access to internet"
                                             MsgBox(calculator.no_int, MsgBoxStyle.Critical)
                                             Me.Close()
                                         End Sub))
            End If
        Catch ex As Exception
            Invoke(New MethodInvoker(Sub()
                                         ' A cancellation is recognised only by this exact message
                                         ' text; it closes the form quietly, while any other error
                                         ' is shown first.
                                         If ex.Message = "The request was aborted: The request was canceled." Then
                                             Me.Close()
                                         Else
                                             Label1.Text = "Error"
                                             MsgBox(ex.Message, MsgBoxStyle.Critical)
                                             Me.Close()
                                         End If
                                     End Sub))
        End Try
    End Sub
    Private Sub checktxt()
        Label1.Text = "Checking version..."
        Try
            ' Compares numeric parts, not text: a file holding "1.2.0" and a line break trims to
            ' 1.2.0, which is lower than a setting of 1.10.0, so the program counts as up to date.
            ' Text that is not a valid version throws and lands in the Catch.
            If New Version(My.Computer.FileSystem.ReadAllText(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\version.txt").Trim) <= New Version(My.Settings.Version) Then
                Label1.Text = "No new version is available"
                My.Settings.available = False
                MsgBox(calculator.up_to_date, MsgBoxStyle.Information)
                My.Computer.FileSystem.DeleteFile(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\version.txt")
                Me.Close()
            Else
                ' This download is synchronous on the form's thread, so the window does not
                ' respond until it completes.
                webClient.DownloadFile(New Uri(My.Settings.UpdateUrl & "changelog.txt"), _
                               Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\changelog.txt")
                Label1.Text = "A new version is available"
                My.Settings.available = True
                ' The message shows the current version, the latest one (read again, untrimmed),
                ' the changelog and the download question. Only Yes leads on to the download.
                If MsgBox(calculator.cur_ver & My.Settings.Version & vbNewLine & calculator.lat_ver & _
                          My.Computer.FileSystem.ReadAllText(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\version.txt") & vbNewLine & calculator.wts_new & _
                          vbNewLine & My.Computer.FileSystem.ReadAllText(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\changelog.txt") & vbNewLine & vbNewLine & _
                          calculator.download_conf, _
                          MsgBoxStyle.Information + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    Label1.Text = "Downloading executable..."
                    ' Both text files are deleted only on Yes. On No they stay until the next
                    ' check removes version.txt.
                    My.Computer.FileSystem.DeleteFile(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\version.txt")
                    My.Computer.FileSystem.DeleteFile(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\changelog.txt")
                    EXE.RunWorkerAsync()
                Else
                    ' Declining leaves the update recorded as available.
                    My.Settings.available = True
                    Me.Close()
                End If
            End If
        Catch ex As Exception
            If ex.Message = "The request was aborted: The request was canceled." Then
                Me.Close()
            Else
                Label1.Text = "Error"
                MsgBox(ex.Message, MsgBoxStyle.Critical)
                Me.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' download handles the executable asynchronously, and its events drive the progress bar and
    ''' checkexe. webClient fetches the small text files synchronously and has no handlers here.
    ''' </summary>
    Public WithEvents download As New Net.WebClient
    Public WithEvents webClient As New Net.WebClient
    Private Sub download_DownloadProgressChanged(sender As Object, e As System.Net.DownloadProgressChangedEventArgs) Handles download.DownloadProgressChanged
        ' ProgressPercentage runs from 0 to 100, which matches the bar's default range.
        ProgressBar1.Value = e.ProgressPercentage
    End Sub

    Private Sub download_DownloadFileCompleted(sender As Object, e As System.ComponentModel.AsyncCompletedEventArgs) Handles download.DownloadFileCompleted
        ' A cancellation comes from download.CancelAsync when the form closes, so nothing more is
        ' done on a closing form.
        If e.Cancelled Then Return
        'A failed download is no update: the error is shown and nothing is offered
        If e.Error IsNot Nothing Then
            Label1.Text = "Error"
            MsgBox(e.Error.Message, MsgBoxStyle.Critical)
            Me.Close()
            Return
        End If
        ProgressBar1.Value = 100
        ' Shrinks the form back from the 110 set in EXE_DoWork, one pixel per pass: 45 steps down
        ' to 65.
        Do Until Me.Height = 65
            Me.Height -= 1
        Loop
        checkexe()
    End Sub

    Private Sub EXE_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles EXE.DoWork
        'On the form's own thread, as its controls are: the download then reports its progress and end there too
        Invoke(New MethodInvoker(Sub()
                                     Label1.Text = "Downloading executable..."
                                     Try
                                         ' Deleting the old file first means checkexe's existence
                                         ' test can only be satisfied by this download.
                                         If My.Computer.FileSystem.FileExists(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\update.exe") Then
                                             My.Computer.FileSystem.DeleteFile(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\update.exe")
                                         End If
                                         Do Until Me.Height = 110
                                             Me.Height += 1
                                         Loop
                                         ' DownloadFileAsync returns at once, so this delegate and
                                         ' EXE's DoWork end here. The result arrives through
                                         ' download's events, and this Catch covers only errors
                                         ' raised while starting the download.
                                         download.DownloadFileAsync(New Uri(My.Settings.UpdateUrl & "Calculator.exe"), _
                                                               Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\update.exe")
                                     Catch ex As Exception
                                         If ex.Message = "The request was aborted: The request was canceled." Then
                                             Me.Close()
                                         Else
                                             Label1.Text = "Error"
                                             MsgBox(ex.Message, MsgBoxStyle.Critical)
                                             MsgBox(calculator.man_inst, MsgBoxStyle.Information)
                                             ' Passing the URL to Process.Start opens it with the
                                             ' system's default handler, so the user can fetch the
                                             ' file by hand.
                                             Process.Start(My.Settings.UpdateUrl & "calculator.exe")
                                             Me.Close()
                                         End If
                                     End Try
                                 End Sub))
    End Sub
    Private Sub checkexe()
        Try
            Label1.Text = "Checking executable..."
            ' Only the file's presence is checked, not its contents.
            If My.Computer.FileSystem.FileExists(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\update.exe") Then
                My.Settings.available = True
                Label1.Text = calculator.download_comp
                If MsgBox(calculator.download_comp & vbNewLine & calculator.inst, MsgBoxStyle.Information + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    ' End stops the whole program immediately after the installer is launched.
                    Process.Start(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\update.exe")
                    End
                Else
                    My.Settings.available = True
                    ' Makes the next Updates_Load offer this saved update.exe before checking the
                    ' web again.
                    My.Settings.dwnl = True
                    MsgBox(calculator.located & _
                           Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\update.exe" & vbNewLine & calculator.run_cls _
                           , MsgBoxStyle.Information)
                    Me.Close()
                End If
            Else
                Label1.Text = "Error"
                MsgBox(calculator.invalid, MsgBoxStyle.Critical)
                MsgBox(calculator.man_inst, MsgBoxStyle.Information)
                ' Same manual fallback as in EXE_DoWork: the executable's URL is opened directly.
                Process.Start(My.Settings.UpdateUrl & "calculator.exe")
                Me.Close()
            End If
        Catch ex As Exception
            If ex.Message = "The request was aborted: The request was canceled." Then
                Me.Close()
            Else
                Label1.Text = "Error"
                MsgBox(ex.Message, MsgBoxStyle.Critical)
                MsgBox(calculator.man_inst, MsgBoxStyle.Information)
                Process.Start(My.Settings.UpdateUrl & "calculator.exe")
                Me.Close()
            End If
        End Try
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' Cycles through four titles, for example "Updating.." to "Updating..." to "Updating". Any
        ' other title, such as one set before Load, is left unchanged.
        If Me.Text = "Updating" Then
            Me.Text = "Updating."
        ElseIf Me.Text = "Updating." Then
            Me.Text = "Updating.."
        ElseIf Me.Text = "Updating.." Then
            Me.Text = "Updating..."
        ElseIf Me.Text = "Updating..." Then
            Me.Text = "Updating"
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub Updates_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Every exit path ends in Close, so both downloads and both workers are asked to cancel,
        ' whichever step was running.
        webClient.CancelAsync()
        download.CancelAsync()
        TXT.CancelAsync()
        EXE.CancelAsync()
    End Sub
End Class
