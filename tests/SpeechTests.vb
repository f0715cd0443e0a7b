'Ctrl + click on a screen field speaks it through CreateObject("sapi.spvoice").
<Collection("UI")>
Public Class SpeechTests

    ''' <summary>
    ''' The file that the spoken text is expected to produce.
    ''' </summary>
    Private Shared ReadOnly wav As String = IO.Path.Combine(IO.Path.GetTempPath(), "zalvatix-speech.wav")

    Private Shared Function ClickTextBox1(ByVal ctrl As Boolean) As Boolean
        ' Deleting the file first means only this click can create it. TmrKEYS is stopped while
        ' ctrl is set by hand and restarted in the Finally. The function waits up to 30 for
        ' BackgroundWorker1. It returns true only for a file of more than 44 bytes, the size of a
        ' canonical PCM WAV header alone.
        IO.File.Delete(wav)
        Calc.TmrKEYS.Stop()
        Try
            Calc.ctrl = ctrl
            Raise(Calc.TextBox1, "OnClick", EventArgs.Empty)
            WaitFor(Function() Not Calc.BackgroundWorker1.IsBusy, 30)
        Finally
            Calc.TmrKEYS.Start()
        End Try
        Return IO.File.Exists(wav) AndAlso New IO.FileInfo(wav).Length > 44
    End Function

    <Fact>
    Public Sub CtrlClick_SpeaksTheFieldToAWavFile_AndAPlainClickDoesNot()
        Run(Sub()
                Fresh()
                Keys("1", "2")
                Assert.True(ClickTextBox1(True))
                ' A plain click must produce no file.
                Assert.False(ClickTextBox1(False))
            End Sub)
    End Sub
End Class
