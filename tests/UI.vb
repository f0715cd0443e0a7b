Imports System.Runtime.ExceptionServices

''' <summary>
''' Runs every test on one thread with a message loop, as the program runs, so that the default
''' form instances, timers and modal dialogs behave as they do for a user. Message boxes are
''' answered from Answers (the button's text) and recorded in Messages; other modal dialogs are
''' handed to the actions queued in Dialogs.
''' </summary>
Friend Module UI
    Private host As Control
    Private thread As Threading.Thread
    Private ReadOnly ready As New Threading.ManualResetEvent(False)
    Private ReadOnly handled As New List(Of Form)
    Public ReadOnly Messages As New List(Of String)
    Public ReadOnly Answers As New Queue(Of String)
    Public ReadOnly Dialogs As New Queue(Of Action(Of Form))
    Private driveFailure As ExceptionDispatchInfo

    Public ReadOnly Property Forms As Global.ZalvaTix.My.MyProject.MyForms
        Get
            Return Global.ZalvaTix.My.MyProject.Forms
        End Get
    End Property

    Public ReadOnly Property Calc As calculator
        Get
            Return Forms.calculator
        End Get
    End Property

    Public ReadOnly Property Settings As Global.ZalvaTix.My.MySettings
        Get
            Return Global.ZalvaTix.My.MySettings.Default
        End Get
    End Property

    Public Sub Run(ByVal act As Action)
        If host Is Nothing Then
            thread = New Threading.Thread(
                Sub()
                    host = New Control()
                    host.CreateControl()
                    Dim watcher As New Timer With {.Interval = 50}
                    AddHandler watcher.Tick, AddressOf Watch
                    watcher.Start()
                    ready.Set()
                    Application.Run()
                End Sub)
            thread.SetApartmentState(Threading.ApartmentState.STA)
            thread.IsBackground = True
            thread.Start()
            ready.WaitOne()
        End If
        Dim failure As ExceptionDispatchInfo = Nothing
        host.Invoke(New MethodInvoker(
            Sub()
                Try
                    act()
                Catch ex As Exception
                    failure = ExceptionDispatchInfo.Capture(ex)
                End Try
            End Sub))
        If failure Is Nothing Then failure = driveFailure
        driveFailure = Nothing
        If failure IsNot Nothing Then failure.Throw()
    End Sub

    ''' <summary>Ends the message loop, so that the test run can unload.</summary>
    Public Sub Shutdown()
        If host Is Nothing Then Return
        host.Invoke(New MethodInvoker(AddressOf Application.ExitThread))
        thread.Join(5000)
    End Sub

    ''' <summary>Starts from a shown calculator with an empty screen, a closed empty log and an empty variable list.</summary>
    Public Sub Fresh()
        Messages.Clear()
        Answers.Clear()
        Dialogs.Clear()
        If Not Calc.Visible Then Calc.Show()
        'The tests save the settings themselves: a window's 5-second save would meet a splash
        'worker's save of the same user.config, which Mono writes in place.
        For Each window In Application.OpenForms.OfType(Of calculator)()
            window.Timer2.Stop()
        Next
        Calc.Button18.PerformClick()
        Calc.TextBox4.Text = ""
        If Calc.logShown Then Calc.shlog()
        Calc.ListBox1.Items.Clear()
        Calc.TextBox5.Text = "0"
        Calc.saved = True
        Settings.Shortcuts = True
    End Sub

    ''' <summary>Clicks the buttons whose captions are given, in order.</summary>
    Public Sub Keys(ByVal ParamArray captions() As String)
        Dim byText As New Dictionary(Of String, Button)
        For Each c As Control In Calc.Panel1.Controls
            If TypeOf c Is Button Then byText(c.Text) = c
        Next
        For Each caption In captions
            byText(caption).PerformClick()
        Next
    End Sub

    ''' <summary>Raises a protected event method (OnKeyDown, OnFileOk ...) as a user's action would.</summary>
    Public Sub Raise(ByVal target As Object, ByVal method As String, ByVal e As EventArgs)
        Dim m = target.GetType().GetMethod(method, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance)
        m.Invoke(target, New Object() {e})
    End Sub

    ''' <summary>Runs the message loop until cond holds or the time is up.</summary>
    Public Function WaitFor(ByVal cond As Func(Of Boolean), Optional ByVal seconds As Double = 10) As Boolean
        Dim until = DateTime.Now.AddSeconds(seconds)
        While Not cond() And DateTime.Now < until
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While
        Return cond()
    End Function

    Private Sub Watch(ByVal sender As Object, ByVal e As EventArgs)
        Dim forms = Application.OpenForms.Cast(Of Form)().ToList()
        handled.RemoveAll(Function(f) Not forms.Contains(f) Or Not f.Visible)
        For i = forms.Count - 1 To 0 Step -1
            Dim f = forms(i)
            If Not f.Visible Or handled.Contains(f) Then Continue For
            If f.GetType().Name = "MessageBoxForm" Then
                handled.Add(f)
                Messages.Add(f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f))
                Dim answer = If(Answers.Count > 0, Answers.Dequeue(), Nothing)
                Dim buttons = f.Controls.OfType(Of Button)().ToList()
                Dim choice = buttons.FirstOrDefault(Function(b) b.Text = answer)
                If choice Is Nothing Then choice = buttons.FirstOrDefault(Function(b) b.Text = "OK" Or b.Text = "No")
                If choice Is Nothing Then choice = buttons.Last()
                f.BeginInvoke(New MethodInvoker(Sub() choice.PerformClick()))
                Return
            ElseIf f.Modal And Dialogs.Count > 0 Then
                handled.Add(f)
                Dim drive = Dialogs.Dequeue()
                f.BeginInvoke(New MethodInvoker(Sub()
                                                       Try
                                                           drive(f)
                                                       Catch ex As Exception
                                                           driveFailure = ExceptionDispatchInfo.Capture(ex)
                                                           f.Close()
                                                       End Try
                                                       handled.Remove(f)
                                                   End Sub))
                Return
            End If
        Next
    End Sub
End Module

<CollectionDefinition("UI")>
Public Class UICollection
    Implements ICollectionFixture(Of UIShutdown)
End Class

Public Class UIShutdown
    Implements IDisposable
    Public Sub Dispose() Implements IDisposable.Dispose
        Shutdown()
    End Sub
End Class
