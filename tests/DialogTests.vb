'The calculator's own dialogs, opened by its keys and driven through their controls.
<Collection("UI")>
Public Class DialogTests

    ''' <summary>
    ''' Queues a driver for the next dialog that types value into its TextBox1, then presses Button2
    ''' when cancel is set and Button1 otherwise. The tests queue it before the key that opens the
    ''' dialog.
    ''' </summary>
    Private Shared Sub Answer(ByVal value As String, Optional ByVal cancel As Boolean = False)
        Dialogs.Enqueue(Sub(f)
                            f.Controls("TextBox1").Text = value
                            CType(f.Controls(If(cancel, "Button2", "Button1")), Button).PerformClick()
                        End Sub)
    End Sub

    ''' <summary>
    ''' The queued driver copies the Label1 text of the dialog that Button41 opens into shown, then
    ''' closes the dialog with Button1. If the click opens no dialog, shown stays Nothing.
    ''' </summary>
    Private Shared Function FracOf() As String
        Dim shown As String = Nothing
        Dialogs.Enqueue(Sub(f)
                            shown = f.Controls("Label1").Text
                            CType(f.Controls("Button1"), Button).PerformClick()
                        End Sub)
        Calc.Button41.PerformClick()
        Return shown
    End Function

    <Fact>
    Public Sub Power_RaisesTheActiveValueAndCancelChangesNothing()
        Run(Sub()
                Fresh()
                Keys("3")
                Answer("2")
                ' The typed exponent is 2, so 3 raised to it gives 9.
                Keys("x^y")
                Assert.Equal("9", Calc.TextBox1.Text)
                ' The menu item reopens the power dialog. Cancelling with 5 typed must leave 9
                ' rather than 9^5, and PwrCancel must not stay set afterwards.
                Answer("5", cancel:=True)
                Calc.XToolStripMenuItem.PerformClick()
                Assert.Equal("9", Calc.TextBox1.Text)
                Assert.False(Settings.PwrCancel)
            End Sub)
    End Sub

    <Fact>
    Public Sub Root_TakesTheRootOfTheActiveValueAndCancelChangesNothing()
        Run(Sub()
                Fresh()
                Keys("1", "6")
                Answer("4")
                ' The typed root is 4, and the fourth root of 16 is 2.
                Keys("y√x")
                Assert.Equal("2", Calc.TextBox1.Text)
                Answer("3", cancel:=True)
                ' The second menu item reopens the root dialog. Cancelling with 3 typed must leave
                ' 2, and RtCancel must not stay set.
                Calc.XToolStripMenuItem1.PerformClick()
                Assert.Equal("2", Calc.TextBox1.Text)
                Assert.False(Settings.RtCancel)
            End Sub)
    End Sub

    <Fact>
    Public Sub Power_AfterEqualsRaisesTheResultOnce()
        Run(Sub()
                Fresh()
                ' 1 + 2 = 3 is on screen. Squaring it once gives 9, while squaring it twice would
                ' give 81.
                Keys("1", "+", "2", "=")
                Answer("2")
                Keys("x^y")
                Assert.Equal("9", Calc.TextBox1.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub PowerAndRoot_ClosingTheDialogChangesNothing()
        Run(Sub()
                Fresh()
                ' Stored values of 2 give both dialogs something to fall back on. A dialog closed
                ' without OK must still leave 5, not 25 or √5.
                Settings.Power = 2
                Settings.Root = 2
                Keys("5")
                ' The same close-without-OK driver is queued for each key in turn, and the screen
                ' is checked after each one.
                For Each key In {"x^y", "y√x"}
                    Dialogs.Enqueue(Sub(f)
                                        f.Controls("TextBox1").Text = "3"
                                        f.Close()
                                    End Sub)
                    Keys(key)
                    Assert.Equal("5", Calc.TextBox1.Text)
                Next
            End Sub)
    End Sub

    <Fact>
    Public Sub Var_AddsTheTypedValueAsksOnRepeatAndSkipsAnEmptyOne()
        Run(Sub()
                Fresh()
                Answer("12")
                ' Button35 takes the typed 12 into ListBox1, and Calc.saved is false after the
                ' addition.
                Calc.Button35.PerformClick()
                Assert.Equal(New Object() {"12"}, Calc.ListBox1.Items.Cast(Of Object).ToArray)
                Assert.False(Calc.saved)
                ' An empty answer through addtool adds nothing to the list.
                Answer("")
                Calc.addtool.PerformClick()
                Assert.Equal(1, Calc.ListBox1.Items.Count)
                ' The No is queued for the reentry question that a duplicate 12 raises, so the
                ' list keeps one item.
                Answers.Enqueue("No")
                Answer("12")
                Calc.AddToolStripMenuItem.PerformClick()
                Assert.Equal(1, Calc.ListBox1.Items.Count)
                Assert.Contains("Value already entered" & vbNewLine & "Would you like to reenter it?", Messages)
            End Sub)
    End Sub

    <Fact>
    Public Sub Frac_ShowsTheActiveValueInLowestTerms()
        Run(Sub()
                Fresh()
                ' With nothing entered, the label is empty.
                Assert.Equal("", FracOf())
                Keys(".", "7", "5")
                ' 0.75 is 75/100, which reduces to 3/4.
                Assert.Equal("3/4", FracOf())
                Keys("+", "2", ".", "5")
                ' While the second operand is typed, it is the active value: 2.5 is 25/10, which
                ' reduces to 5/2.
                Assert.Equal("5/2", FracOf())
                Keys("=")
                ' After =, the result 0.75 + 2.5 = 3.25 is active, and 325/100 reduces to 13/4.
                Assert.Equal("13/4", FracOf())
                Keys("CE", "1", "2", "±")
                ' A whole number keeps the denominator 1, and the sign stays on the numerator.
                Assert.Equal("-12/1", FracOf())
            End Sub)
    End Sub

    <Fact>
    Public Sub About_Help_And_Report_ShowTheirText()
        Run(Sub()
                Fresh()
                Dim texts As New List(Of String)
                ' Queues one driver each for the About and Help dialogs. Each driver records the
                ' title and every control's text joined by "|", then closes the dialog.
                For i = 1 To 2
                    Dialogs.Enqueue(Sub(f)
                                        texts.Add(f.Text & "|" & String.Join("|", f.Controls.Cast(Of Control).Select(Function(c) c.Text)))
                                        f.Close()
                                    End Sub)
                Next
                Calc.aboutbutton.PerformClick()
                Calc.ToolStripButton3.PerformClick()
                ' One record must be the About text. The second record, texts(1), is Help, whose
                ' text must mention F1.
                Assert.Contains("About ZalvaTix 5.1|OK|Version 5.1|ZalvaTix", texts)
                Assert.StartsWith("ZalvaTix Help|", texts(1))
                Assert.Contains("F1", texts(1))
                ' The report dialog must show whatever Calc.exception holds in its TextBox1.
                Calc.exception = "System.Exception: test"
                Dim report As String = Nothing
                Dialogs.Enqueue(Sub(f)
                                    report = f.Controls("TextBox1").Text
                                    f.Close()
                                End Sub)
                Forms.Report.ShowDialog()
                Assert.Equal("System.Exception: test", report)
            End Sub)
    End Sub
End Class
