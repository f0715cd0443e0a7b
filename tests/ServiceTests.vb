'Feedback through the mail settings of the config, and the update check against a local server.
<Collection("UI")>
Public Class ServiceTests

    ''' <summary>A one-connection SMTP listener on the port the test config names; returns what DATA carried.</summary>
    Friend Shared Function ReceiveMail(ByVal listener As Net.Sockets.TcpListener) As Threading.Tasks.Task(Of String)
        ' Runs on a worker so the test thread stays free to click. It accepts one client, greets
        ' it with 220 and answers 250 to each command. After DATA it answers 354 and collects
        ' lines until the lone ".", and the 250 that follows acknowledges the mail. QUIT gets 221
        ' and ends the session, as does a closed connection, where ReadLine returns Nothing. The
        ' result is the collected body.
        Return Threading.Tasks.Task.Run(Function()
                                            Using client = listener.AcceptTcpClient(), stream = client.GetStream(),
                                                  reader As New IO.StreamReader(stream), writer As New IO.StreamWriter(stream) With {.AutoFlush = True, .NewLine = vbCrLf}
                                                writer.WriteLine("220 test")
                                                Dim data As New Text.StringBuilder
                                                Do
                                                    Dim line = reader.ReadLine()
                                                    If line Is Nothing Then Exit Do
                                                    If line.StartsWith("DATA") Then
                                                        writer.WriteLine("354 go on")
                                                        Do
                                                            line = reader.ReadLine()
                                                            If line = "." Then Exit Do
                                                            data.AppendLine(line)
                                                        Loop
                                                    ElseIf line.StartsWith("QUIT") Then
                                                        writer.WriteLine("221 bye")
                                                        Exit Do
                                                    End If
                                                    writer.WriteLine("250 ok")
                                                Loop
                                                Return data.ToString
                                            End Using
                                        End Function)
    End Function

    <Fact>
    Public Sub FeedBack_SendsNothingWithAStarredAnswerMissingAndOneMailWhenComplete()
        Run(Sub()
                Fresh()
                ' Port 2526 on loopback is listening before the click, so the program's connection
                ' has somewhere to go.
                Dim listener As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 2526)
                listener.Start()
                Try
                    Dim mail = ReceiveMail(listener)
                    Calc.ToolStripButton2.PerformClick()
                    Dim form = Forms.FeedBack
                    form.TextBox1.Text = "4 cores"
                    form.TextBox2.Text = "me@example.org"
                    form.TextBox3.Text = "a friend"
                    form.RadioButton4.Checked = True
                    ' One starred answer is still missing, so the click must only produce this
                    ' message.
                    form.Button1.PerformClick()
                    Assert.Equal(New String() {"Please fill all the required (*) informations."}, Messages.ToArray)
                    ' An unfinished task means no session with a message has completed.
                    Assert.False(mail.IsCompleted)
                    form.RadioButton7.Checked = True
                    ' RadioButton4 stays checked after RadioButton7 is checked, so the two belong
                    ' to separate groups.
                    Assert.True(form.RadioButton4.Checked)
                    form.TextBox4.Text = "none really"
                    form.Button1.PerformClick()
                    ' Waits up to 10 seconds for the session. The body must carry the subject, the
                    ' recipient, every answer, the rating text and the version.
                    Assert.True(mail.Wait(10000))
                    For Each part In {"ZalvaTix feedback", "feedback@mail.example", "4 cores", "me@example.org", "a friend", "Very good", "none really", "5.1"}
                        Assert.Contains(part, mail.Result)
                    Next
                    Assert.Contains("Thank you very much for your feedback, you will get a PM as soon as i read your message :)", Messages)
                    ' A sent mail hides the form.
                    Assert.False(form.Visible)
                Finally
                    listener.Stop()
                End Try
            End Sub)
    End Sub

    ''' <summary>Serves Version.txt (the given version) and changelog.txt on the update address of the test config.</summary>
    Friend Shared Function ServeUpdates(ByVal version As Func(Of String)) As Net.HttpListener
        'The test host does not read the update address from the test config: set it, also after a Reload.
        Settings("UpdateUrl") = "http://127.0.0.1:28765/"
        ' The handler stays attached for the rest of the process, so every later Reload keeps the
        ' local address.
        AddHandler Settings.SettingsLoaded, Sub() Settings("UpdateUrl") = "http://127.0.0.1:28765/"
        Dim listener As New Net.HttpListener()
        listener.Prefixes.Add(Settings.UpdateUrl)
        listener.Start()
        Dim serve As AsyncCallback = Nothing
        ' Handles one request and then re-arms with BeginGetContext, so any number of requests are
        ' served in turn. A path ending in Calculator.exe gets status 404. Version.txt gets
        ' version()'s value, and any other path gets "Faster keys". Once the listener is closed,
        ' the pending EndGetContext throws, and the Catch ends the chain.
        serve = Sub(ar)
                    Try
                        Dim ctx = listener.EndGetContext(ar)
                        If ctx.Request.Url.AbsolutePath.EndsWith("Calculator.exe") Then ctx.Response.StatusCode = 404
                        Dim body = Text.Encoding.UTF8.GetBytes(If(ctx.Request.Url.AbsolutePath.EndsWith("Version.txt"), version(), "Faster keys"))
                        ctx.Response.OutputStream.Write(body, 0, body.Length)
                        ctx.Response.Close()
                        listener.BeginGetContext(serve, Nothing)
                    Catch ex As Exception
                    End Try
                End Sub
        listener.BeginGetContext(serve, Nothing)
        Return listener
    End Function

    <Fact>
    Public Sub Updates_ComparesTheServersVersionWithTheProgramsOne()
        Run(Sub()
                Fresh()
                ' version is read through the lambda on each request, so reassigning it changes
                ' what the next check receives.
                Dim version = "5.1" & vbNewLine
                Dim listener = ServeUpdates(Function() version)
                'The form's label changes on the form's own thread only.
                Dim ui = Threading.Thread.CurrentThread
                Dim elsewhere As Boolean
                ' elsewhere becomes true the first time Label1's text changes on another thread,
                ' and it then stays true.
                AddHandler Forms.Updates.Label1.TextChanged, Sub() elsewhere = elsewhere Or Threading.Thread.CurrentThread IsNot ui
                'A check, once its worker has ended, as before a user's next click.
                Dim check = Sub()
                                Calc.ToolStripButton1.PerformClick()
                                Assert.True(WaitFor(Function() Not Forms.Updates.TXT.IsBusy And Not Forms.Updates.EXE.IsBusy))
                            End Sub
                Try
                    Settings.dwnl = False
                    check()
                    ' The served "5.1" with its trailing newline counts as the program's own
                    ' version.
                    Assert.Equal(New String() {"You are up to date"}, Messages.ToArray)
                    Messages.Clear()
                    version = "10.0"
                    ' The No declines the offer, so only the one message appears, and available is
                    ' set.
                    Answers.Enqueue("No")
                    check()
                    Assert.Single(Messages)
                    Assert.StartsWith("Your current version is5.1" & vbNewLine & "The latest version is10.0" & vbNewLine & "What's new:" & vbNewLine & "Faster keys", Messages(0))
                    Assert.True(Settings.available)
                    'A download that fails is reported, not offered for install.
                    Messages.Clear()
                    ' The Yes accepts the download, which the server refuses with 404. The last
                    ' message must report that, and the install question must never come.
                    Answers.Enqueue("Yes")
                    check()
                    Assert.Contains("404", Messages.Last)
                    Assert.DoesNotContain("Download complete" & vbNewLine & "Would you like to install it now?", Messages)
                    Assert.False(elsewhere)
                Finally
                    listener.Close()
                End Try
            End Sub)
    End Sub
End Class
