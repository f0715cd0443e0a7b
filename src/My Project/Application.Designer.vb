Option Strict On
Option Explicit On

Namespace My

    'The start: Splash is the main form; it hands over to the calculator window.
    Partial Friend Class MyApplication

        <Global.System.Diagnostics.DebuggerStepThroughAttribute()>  _
        Public Sub New()
            MyBase.New(Global.Microsoft.VisualBasic.ApplicationServices.AuthenticationMode.Windows)
            Me.IsSingleInstance = False
            Me.EnableVisualStyles = True
            Me.SaveMySettingsOnExit = True
            Me.ShutDownStyle = Global.Microsoft.VisualBasic.ApplicationServices.ShutdownMode.AfterMainFormCloses
        End Sub

        'Splash deploys WindowsFormsAero.dll from the resources when it is missing beside the program;
        'until it is there, the library is loaded from the same bytes.
        Private Sub MyApplication_Startup(ByVal sender As Object, ByVal e As Global.Microsoft.VisualBasic.ApplicationServices.StartupEventArgs) Handles Me.Startup
            AddHandler Global.System.AppDomain.CurrentDomain.AssemblyResolve,
                Function(s, args) If(New Global.System.Reflection.AssemblyName(args.Name).Name = "WindowsFormsAero", Global.System.Reflection.Assembly.Load(My.Resources.WindowsFormsAero), Nothing)
        End Sub

        <Global.System.Diagnostics.DebuggerStepThroughAttribute()>  _
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.ZalvaTix.Splash
        End Sub
    End Class
End Namespace
