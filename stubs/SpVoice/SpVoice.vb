' Stand-in for the SAPI voice (ProgId SAPI.SpVoice): there is no COM and no sound device here.
' Under Mono, CreateObject("sapi.spvoice") finds this class by its ProgId. Speak hands the text to
' espeak-ng, which writes the speech to zalvatix-speech.wav in the temporary folder.
Imports System.Diagnostics
Imports System.Runtime.InteropServices

<ProgId("SAPI.SpVoice")>
Public Class SpVoice
    Public Function Speak(ByVal Text As String) As Integer
        Dim wav As String = IO.Path.Combine(IO.Path.GetTempPath(), "zalvatix-speech.wav")
        Dim start As New ProcessStartInfo("espeak-ng", "--stdin -w """ & wav & """")
        start.UseShellExecute = False
        start.RedirectStandardInput = True
        Using espeak As Process = Process.Start(start)
            espeak.StandardInput.Write(Text)
            espeak.StandardInput.Close()
            espeak.WaitForExit()
            Return espeak.ExitCode
        End Using
    End Function
End Class
