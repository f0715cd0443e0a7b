'The unit converter and the time converter.
<Collection("UI")>
Public Class UniconTests

    ''' <summary>
    ''' Shows the converter through the calculator's button only when it is hidden, so repeated
    ''' calls within a test reuse one form. Nothing pumps messages between the value being typed and
    ''' TextBox2 being read, so the form must update its result synchronously while these properties
    ''' are set.
    ''' </summary>
    Private Shared Function Convert(ByVal category As Integer, ByVal source As Integer, ByVal target As Integer, ByVal value As String) As Double
        Dim u = Forms.Unicon
        If Not u.Visible Then Calc.uniconbutton.PerformClick()
        u.ComboBox1.SelectedIndex = category
        u.ComboBox2.SelectedIndex = source
        u.ComboBox3.SelectedIndex = target
        u.TextBox1.Text = value
        ' Val reads only the leading number in the text, so text with no number comes back as 0
        ' instead of throwing.
        Return Val(u.TextBox2.Text)
    End Function

    <Fact>
    Public Sub Angle_GradeAndRadianTargetsAreNotSwapped()
        Run(Sub()
                Fresh()
                ' The third argument rounds both doubles to that many decimal places. Each source
                ' is checked against a cross target and against itself, so if the two targets were
                ' swapped, at least one assertion would fail.
                Assert.Equal(1.5708, Convert(0, 1, 2, "100"), 4)
                Assert.Equal(100, Convert(0, 1, 1, "100"), 9)
                Assert.Equal(63.662, Convert(0, 2, 1, "1"), 3)
                Assert.Equal(1, Convert(0, 2, 2, "1"), 9)
            End Sub)
    End Sub

    <Fact>
    Public Sub Length_MileAndYardTargetsMatchTheirListPlaces()
        Run(Sub()
                Fresh()
                ' The same source is sent to two neighbouring list places, so if those places were
                ' swapped, both results would be wrong.
                Assert.Equal(1.0936, Convert(3, 3, 8, "1"), 4)
                Assert.Equal(0.000621, Convert(3, 3, 7, "1"), 6)
            End Sub)
    End Sub

    <Fact>
    Public Sub Length_MileToFootIs5280()
        Run(Sub()
                Fresh()
                Assert.Equal(5280, Convert(3, 7, 6, "1"), 6)
            End Sub)
    End Sub

    <Fact>
    Public Sub Mass_TonneToGramIsAMillion()
        Run(Sub()
                Fresh()
                Assert.Equal(1000000, Convert(4, 2, 0, "1"), 6)
            End Sub)
    End Sub

    <Fact>
    Public Sub Surface_SquareMileToSquareMileKeepsTheValue()
        Run(Sub()
                Fresh()
                Assert.Equal(3, Convert(7, 2, 2, "3"), 9)
            End Sub)
    End Sub

    <Fact>
    Public Sub Time_SixtySecondsIsAMinuteAndSixtyMinutesAnHour()
        Run(Sub()
                Fresh()
                Assert.Equal(1, Convert(9, 1, 2, "60"), 9)
                Assert.Equal(1, Convert(9, 2, 3, "60"), 9)
            End Sub)
    End Sub

    <Fact>
    Public Sub Temperature_UsesTheConversionsForAllSixPairs()
        Run(Sub()
                Fresh()
                ' 100, 212 and 373.15 are the same temperature on the three scales. Each of the
                ' six source and target pairs must therefore turn one of these values into
                ' another.
                Assert.Equal(212, Convert(8, 0, 1, "100"), 9)
                Assert.Equal(373.15, Convert(8, 0, 2, "100"), 9)
                Assert.Equal(100, Convert(8, 1, 0, "212"), 9)
                Assert.Equal(373.15, Convert(8, 1, 2, "212"), 9)
                Assert.Equal(100, Convert(8, 2, 0, "373.15"), 9)
                Assert.Equal(212, Convert(8, 2, 1, "373.15"), 9)
            End Sub)
    End Sub

    <Fact>
    Public Sub Converter_TypedValueSwitchAndSendToScreenMemoryAndVariables()
        Run(Sub()
                Fresh()
                Calc.uniconbutton.PerformClick()
                Dim u = Forms.Unicon
                u.ComboBox1.SelectedIndex = 3
                u.ComboBox2.SelectedIndex = 3
                u.ComboBox3.SelectedIndex = 2
                u.TextBox1.Text = "0"
                ' Raising OnKeyPress runs the form's key handler without a real keystroke. The
                ' expected 200 shows that the handler takes the typed 2 as the value and converts
                ' it at once.
                Raise(u.TextBox1, "OnKeyPress", New KeyPressEventArgs("2"c))
                Assert.Equal("200", u.TextBox2.Text)
                ' After the swap, Centimeter is the source and the value 2 stays, so the result
                ' becomes 0.02.
                u.Button1.PerformClick()
                Assert.Equal("Centimeter", u.ComboBox2.Text)
                Assert.Equal("0.02", u.TextBox2.Text)
                u.Button2.PerformClick()
                Assert.Equal("0.02", Calc.TextBox1.Text)
                u.Button3.PerformClick()
                Assert.Equal("0.02", Calc.TextBox5.Text)
                u.Button4.PerformClick()
                ' ListBox1 holds only this item because Fresh emptied it first.
                Assert.Equal(New Object() {"0.02"}, Calc.ListBox1.Items.Cast(Of Object).ToArray)
            End Sub)
    End Sub

    <Fact>
    Public Sub TimeConverter_ConvertsBetweenZonesAndGoesBack()
        Run(Sub()
                Fresh()
                If Not Forms.Unicon.Visible Then Calc.uniconbutton.PerformClick()
                ' The time form replaces the converter, which is hidden while the time form is
                ' shown.
                Forms.Unicon.Button5.PerformClick()
                Dim t = Forms.TIme
                Assert.True(t.Visible)
                Assert.False(Forms.Unicon.Visible)
                t.ComboBox1.SelectedItem = "Europe/Berlin"
                t.ComboBox2.SelectedItem = "Asia/Tokyo"
                t.DateTimePicker1.Value = New DateTime(2026, 1, 15, 12, 0, 0)
                ' In mid-January, Berlin is one hour ahead of UTC and Tokyo nine hours ahead, so
                ' noon in Berlin is 20:00 in Tokyo.
                Assert.Equal("2026-01-15 20:00", t.TextBox1.Text)
                t.Button1.PerformClick()
                Assert.False(t.Visible)
                Assert.True(Forms.Unicon.Visible)
            End Sub)
    End Sub
End Class
