''' <summary>
''' Converts a number typed into TextBox1 between units of one category and shows the result in
''' TextBox2, with ComboBox1 picking the category and ComboBox2 and ComboBox3 the units converted
''' from and to. Choosing a category fills both unit lists with the same items in the same order,
''' and every input edit, unit change or swap ends in con. con finds a hard-coded factor by
''' category, from-index and to-index and multiplies, except for temperature, which uses formulas.
''' Key handlers on the form and on every control build the input in TextBox1, and Timer1 puts back
''' a '0' placeholder when the box is emptied. Other buttons pass the result to the calculator form
''' or switch to the TIme form.
''' </summary>
Public Class Unicon
    ''' <summary>
    ''' Category key set alongside each ComboBox1 choice; con picks its table by
    ''' ComboBox1.SelectedIndex, so this string plays no part in the conversion shown here.
    ''' </summary>
    Public type As String
    ''' <summary>
    ''' Scratch slots for the swap in Button1_Click; they are Doubles but hold list indices, which
    ''' VB narrows back to Integer when they are assigned to SelectedIndex.
    ''' </summary>
    Public indexf, indext As Double
    ''' <summary>
    ''' Runs when the form first loads: a one-time notice, then the angle category as the starting
    ''' state.
    ''' </summary>
    Private Sub Unicon_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' The setting starts False, so the notice built from two calculator strings appears only
        ' until the flag is stored as True; Save persists it so later launches skip the message.
        If My.Settings.frstucnicon = False Then
            MsgBox(calculator.wlcm & vbCrLf & calculator.kbrd, MsgBoxStyle.Information)
            My.Settings.frstucnicon = True
            My.Settings.Save()
        End If
        ' Moving ComboBox1 from -1 to 0 raises ComboBox1_SelectedIndexChanged, which already fills
        ' the angle lists and calls con; the lines below rebuild the same lists, so both boxes end
        ' on Degree either way.
        ComboBox1.SelectedIndex = 0
        type = "angle"
        ' Both unit lists get identical items in identical order, so a from-index and a to-index
        ' together address exactly one cell of con's table.
        ComboBox2.Items.Clear()
        ComboBox2.Items.Add("Degree")
        ComboBox2.Items.Add("Grade")
        ComboBox2.Items.Add("Radian")
        ' Each SelectedIndex assignment raises that list's change handler and so calls con; with
        ' both lists on Degree the result is a straight copy of the input.
        ComboBox2.SelectedIndex = 0
        ComboBox3.Items.Clear()
        ComboBox3.Items.Add("Degree")
        ComboBox3.Items.Add("Grade")
        ComboBox3.Items.Add("Radian")
        ComboBox3.SelectedIndex = 0
    End Sub
    ''' <summary>
    ''' Refills both unit lists for the chosen category, then recomputes. Each unit's position in
    ''' these lists is the index that con tests, so adding, removing or reordering an item here
    ''' needs the matching row and column in con.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        ' Emptying both lists before the If chain means every branch starts from empty lists,
        ' including the branches below that add items without clearing first.
        ComboBox2.Items.Clear()
        ComboBox3.Items.Clear()
        ' Category indices: 0 angle, 1 Byte units, 2 energy, 3 length, 4 mass, 5 power, 6
        ' pressure, 7 surface, 8 temperature, 9 time; con's outer If chain uses the same
        ' numbering.
        If ComboBox1.SelectedIndex = 0 Then
            type = "angle"
            ComboBox2.Items.Clear()
            ComboBox2.Items.Add("Degree")
            ComboBox2.Items.Add("Grade")
            ComboBox2.Items.Add("Radian")
            ' ComboBox2 is set before ComboBox3 is filled, so the con raised here sees ComboBox3
            ' at -1; no inner branch matches and TextBox2 is left alone until the later calls.
            ComboBox2.SelectedIndex = 0
            ComboBox3.Items.Clear()
            ComboBox3.Items.Add("Degree")
            ComboBox3.Items.Add("Grade")
            ComboBox3.Items.Add("Radian")
            ComboBox3.SelectedIndex = 0
        ElseIf ComboBox1.SelectedIndex = 1 Then
            type = "dmass"
            ComboBox2.Items.Clear()
            ' Neighbouring entries differ by 1024, so con's factors in this category are powers of
            ' 1024, e.g. KByte to Byte is 1024 and GByte to Byte is 1073741824.
            ComboBox2.Items.Add("Byte")
            ComboBox2.Items.Add("KByte")
            ComboBox2.Items.Add("MBytes")
            ComboBox2.Items.Add("GBytes")
            ComboBox2.SelectedIndex = 0
            ComboBox3.Items.Clear()
            ComboBox3.Items.Add("Byte")
            ComboBox3.Items.Add("KByte")
            ComboBox3.Items.Add("MBytes")
            ComboBox3.Items.Add("GBytes")
            ComboBox3.SelectedIndex = 0
        ElseIf ComboBox1.SelectedIndex = 2 Then
            type = "energy"
            ComboBox2.Items.Clear()
            ComboBox2.Items.Add("Joule")
            ComboBox2.Items.Add("KJoule")
            ComboBox2.Items.Add("Calorie")
            ComboBox2.Items.Add("KCalori")
            ComboBox2.SelectedIndex = 0
            ComboBox3.Items.Clear()
            ComboBox3.Items.Add("Joule")
            ComboBox3.Items.Add("KJoule")
            ComboBox3.Items.Add("Calorie")
            ComboBox3.Items.Add("KCalorie")
            ComboBox3.SelectedIndex = 0
        ElseIf ComboBox1.SelectedIndex = 3 Then
            type = "lenght"
            ComboBox2.Items.Clear()
            ' Nine length units, metric first, then Inch, Foot, Mile, Yard; con uses indices 0 to
            ' 8 in this exact order, so Mile is 7 and Yard is 8.
            ComboBox2.Items.Add("Nanometer")
            ComboBox2.Items.Add("Millimeter")
            ComboBox2.Items.Add("Centimeter")
            ComboBox2.Items.Add("Meter")
            ComboBox2.Items.Add("Kilometer")
            ComboBox2.Items.Add("Inch")
            ComboBox2.Items.Add("Foot")
            ComboBox2.Items.Add("Mile")
            ComboBox2.Items.Add("Yard")
            ComboBox2.SelectedIndex = 0
            ComboBox3.Items.Clear()
            ComboBox3.Items.Add("Nanometer")
            ComboBox3.Items.Add("Millimeter")
            ComboBox3.Items.Add("Centimeter")
            ComboBox3.Items.Add("Meter")
            ComboBox3.Items.Add("Kilometer")
            ComboBox3.Items.Add("Inch")
            ComboBox3.Items.Add("Foot")
            ComboBox3.Items.Add("Mile")
            ComboBox3.Items.Add("Yard")
            ComboBox3.SelectedIndex = 0
        ElseIf ComboBox1.SelectedIndex = 4 Then
            type = "mass"
            ComboBox2.Items.Clear()
            ComboBox2.Items.Add("Gram")
            ComboBox2.Items.Add("KGram")
            ComboBox2.Items.Add("Tonne")
            ComboBox2.Items.Add("Ounce")
            ComboBox2.Items.Add("Pound")
            ComboBox2.SelectedIndex = 0
            ComboBox3.Items.Clear()
            ComboBox3.Items.Add("Gram")
            ComboBox3.Items.Add("KGram")
            ComboBox3.Items.Add("Tonne")
            ComboBox3.Items.Add("Ounce")
            ComboBox3.Items.Add("Pound")
            ComboBox3.SelectedIndex = 0
        ElseIf ComboBox1.SelectedIndex = 5 Then
            type = "power"
            ' ComboBox2 was already emptied at the top of the handler, so adding straight away
            ' still yields a list holding only these three units.
            ComboBox2.Items.Add("Watt")
            ComboBox2.Items.Add("KWatt")
            ComboBox2.Items.Add("Horsepower")
            ComboBox2.SelectedIndex = 0
            ComboBox3.Items.Clear()
            ComboBox3.Items.Add("Watt")
            ComboBox3.Items.Add("KWatt")
            ComboBox3.Items.Add("Horsepower")
            ComboBox3.SelectedIndex = 0
        ElseIf ComboBox1.SelectedIndex = 6 Then
            type = "press"
            ComboBox2.Items.Clear()
            ComboBox2.Items.Add("Pascal")
            ComboBox2.Items.Add("KPascal")
            ComboBox2.Items.Add("Bar")
            ComboBox2.Items.Add("Atmosphere")
            ComboBox2.SelectedIndex = 0
            ComboBox3.Items.Clear()
            ComboBox3.Items.Add("Pascal")
            ComboBox3.Items.Add("KPascal")
            ComboBox3.Items.Add("Bar")
            ComboBox3.Items.Add("Atmosphere")
            ComboBox3.SelectedIndex = 0
        ElseIf ComboBox1.SelectedIndex = 7 Then
            type = "surface"
            ComboBox2.Items.Add("Square meter")
            ComboBox2.Items.Add("Square kmeter")
            ComboBox2.Items.Add("Square mile")
            ComboBox2.SelectedIndex = 0
            ComboBox3.Items.Clear()
            ComboBox3.Items.Add("Square meter")
            ComboBox3.Items.Add("Square kmeter")
            ComboBox3.Items.Add("Square mile")
            ComboBox3.SelectedIndex = 0
        ElseIf ComboBox1.SelectedIndex = 8 Then
            type = "temp"
            ' Temperature is the one category that con converts with offsets as well as scales, so
            ' its cells are formulas rather than single factors.
            ComboBox2.Items.Add("Celsius")
            ComboBox2.Items.Add("Farenheit")
            ComboBox2.Items.Add("Kelvin")
            ComboBox2.SelectedIndex = 0
            ComboBox3.Items.Clear()
            ComboBox3.Items.Add("Celsius")
            ComboBox3.Items.Add("Farenheit")
            ComboBox3.Items.Add("Kelvin")
            ComboBox3.SelectedIndex = 0
        ElseIf ComboBox1.SelectedIndex = 9 Then
            type = "time"
            ComboBox2.Items.Clear()
            ComboBox2.Items.Add("Milliseconds")
            ComboBox2.Items.Add("Seconds")
            ComboBox2.Items.Add("Minutes")
            ComboBox2.Items.Add("Hours")
            ComboBox2.SelectedIndex = 0
            ComboBox3.Items.Clear()
            ComboBox3.Items.Add("Milliseconds")
            ComboBox3.Items.Add("Seconds")
            ComboBox3.Items.Add("Minutes")
            ComboBox3.Items.Add("Hours")
            ComboBox3.SelectedIndex = 0
        End If
        ' Final recompute once both lists hold their new selection, because the calls raised while
        ' ComboBox2 was being set ran before ComboBox3 had items.
        con()
    End Sub
    ''' <summary>
    ''' Any change to the input, whether typed directly or built by the key handlers below,
    ''' recomputes the result at once.
    ''' </summary>
    Private Sub TextBox1_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox1.TextChanged
        con()
    End Sub
    ''' <summary>
    ''' Recomputes TextBox2 from TextBox1 and the three selections as a three-level lookup:
    ''' ComboBox1 picks the table, ComboBox2 the row (from-unit) and ComboBox3 the column (to-unit),
    ''' and the result is input times that cell's factor. Combinations with no branch, such as an
    ''' index of -1 while a list is rebuilt, leave TextBox2 untouched.
    ''' </summary>
    Private Sub con()
        ' Any exception from converting the text is shown in a message box instead of leaving the
        ' event handler, and TextBox2 keeps its previous value.
        Try
            ' Empty input skips all work; Timer1_Tick later writes '0' and calls con again.
            If TextBox1.Text <> "" Then
                If ComboBox1.SelectedIndex = 0 Then
                    If ComboBox2.SelectedIndex = 0 Then
                        If ComboBox3.SelectedIndex = 0 Then
                            ' Same-unit cells copy the text verbatim, so an input like '5.'
                            ' appears unchanged, whereas cells that multiply by 1 and go through
                            ' Val show '5'.
                            TextBox2.Text = TextBox1.Text
                        ElseIf ComboBox3.SelectedIndex = 1 Then
                            ' Multiplying the text makes VB convert it to a Double, so non-numeric
                            ' input throws here and reaches the Catch; the product then passes
                            ' through Val and is written back as text. Degree to Grade is 10/9, so
                            ' 90 gives about 100.
                            TextBox2.Text = Val(TextBox1.Text * 1.11111111111)
                        ElseIf ComboBox3.SelectedIndex = 2 Then
                            ' Degree to Radian is pi/180: an input of 180 gives about 3.14159.
                            TextBox2.Text = Val(TextBox1.Text * 0.0174532925199430000000000)
                        End If
                    ElseIf ComboBox2.SelectedIndex = 1 Then
                        If ComboBox3.SelectedIndex = 0 Then
                            ' Grade to Degree is 0.9, the inverse of the 10/9 above: 100 grade
                            ' gives 90.
                            TextBox2.Text = Val(TextBox1.Text * 0.90000000000000000000000)
                        ElseIf ComboBox3.SelectedIndex = 2 Then
                            ' Grade to Radian is pi/200, so 200 grade gives about 3.14159.
                            TextBox2.Text = Val(TextBox1.Text * 0.0157079632679490000000)
                        ElseIf ComboBox3.SelectedIndex = 1 Then
                            TextBox2.Text = TextBox1.Text
                        End If
                    ElseIf ComboBox2.SelectedIndex = 2 Then
                        If ComboBox3.SelectedIndex = 0 Then
                            ' Radian to Degree is 180/pi: 1 radian gives 57.295779513082.
                            TextBox2.Text = Val(TextBox1.Text * 57.295779513082)
                        ElseIf ComboBox3.SelectedIndex = 2 Then
                            TextBox2.Text = TextBox1.Text
                        ElseIf ComboBox3.SelectedIndex = 1 Then
                            ' Radian to Grade is 200/pi, so pi radians give about 200.
                            TextBox2.Text = Val(TextBox1.Text * 63.6619772367580000)
                        End If
                    End If
                ElseIf ComboBox1.SelectedIndex = 1 Then
                    ' Byte table: each row is a from-unit, each column a to-unit, and each index
                    ' step scales by 1024.
                    If ComboBox2.SelectedIndex = 0 Then
                        If ComboBox3.SelectedIndex = 0 Then
                            TextBox2.Text = TextBox1.Text
                        ElseIf ComboBox3.SelectedIndex = 1 Then
                            ' Exactly 1/1024, so 2048 bytes give 2 KByte; the MBytes and GBytes
                            ' columns use 1/1024^2 and 1/1024^3.
                            TextBox2.Text = Val(TextBox1.Text * 0.000976562500000000)
                        ElseIf ComboBox3.SelectedIndex = 2 Then
                            TextBox2.Text = Val(TextBox1.Text * 0.00000095367431640625)
                        ElseIf ComboBox3.SelectedIndex = 3 Then
                            TextBox2.Text = Val(TextBox1.Text * 0.000000000931322574615478500000)
                        End If
                    ElseIf ComboBox2.SelectedIndex = 1 Then
                        If ComboBox3.SelectedIndex = 0 Then
                            ' KByte to Byte: 3 KByte give 3072 bytes.
                            TextBox2.Text = Val(TextBox1.Text * 1024)
                        ElseIf ComboBox3.SelectedIndex = 1 Then
                            TextBox2.Text = Val(TextBox1.Text * 1)
                        ElseIf ComboBox3.SelectedIndex = 2 Then
                            TextBox2.Text = Val(TextBox1.Text * 0.000976562500000000)
                        ElseIf ComboBox3.SelectedIndex = 3 Then
                            TextBox2.Text = Val(TextBox1.Text * 0.000000953674316406250)
                        End If
                    ElseIf ComboBox2.SelectedIndex = 2 Then
                        If ComboBox3.SelectedIndex = 0 Then
                            TextBox2.Text = Val(TextBox1.Text * 1048576)
                        ElseIf ComboBox3.SelectedIndex = 1 Then
                            TextBox2.Text = Val(TextBox1.Text * 1024)
                        ElseIf ComboBox3.SelectedIndex = 2 Then
                            TextBox2.Text = Val(TextBox1.Text * 1)
                        ElseIf ComboBox3.SelectedIndex = 3 Then
                            TextBox2.Text = Val(TextBox1.Text * 0.000976562500000000)
                        End If
                    ElseIf ComboBox2.SelectedIndex = 3 Then
                        If ComboBox3.SelectedIndex = 0 Then
                            ' GBytes to Byte is 1024^3 = 1073741824.
                            TextBox2.Text = Val(TextBox1.Text * 1073741824)
                        ElseIf ComboBox3.SelectedIndex = 1 Then
                            TextBox2.Text = Val(TextBox1.Text * 1048576)
                        ElseIf ComboBox3.SelectedIndex = 2 Then
                            TextBox2.Text = Val(TextBox1.Text * 1024)
                        ElseIf ComboBox3.SelectedIndex = 3 Then
                            TextBox2.Text = Val(TextBox1.Text * 1)
                        End If
                    End If
                ElseIf ComboBox1.SelectedIndex = 2 Then
                    ' Energy table, with the calorie taken as 4.1868 joules; Joule to Calorie
                    ' below is its reciprocal, about 0.23885.
                    If ComboBox2.SelectedIndex = 0 Then
                        If ComboBox3.SelectedIndex = 0 Then
                            TextBox2.Text = TextBox1.Text
                        ElseIf ComboBox3.SelectedIndex = 1 Then
                            TextBox2.Text = Val(TextBox1.Text * 0.001000000000000)
                        ElseIf ComboBox3.SelectedIndex = 2 Then
                            TextBox2.Text = Val(TextBox1.Text * 0.2388458966274959)
                        ElseIf ComboBox3.SelectedIndex = 3 Then
                            TextBox2.Text = Val(TextBox1.Text * 0.0002388458966274959)
                        End If
                    ElseIf ComboBox2.SelectedIndex = 1 Then
                        If ComboBox3.SelectedIndex = 0 Then
                            TextBox2.Text = Val(TextBox1.Text * 1000)
                        ElseIf ComboBox3.SelectedIndex = 1 Then
                            TextBox2.Text = Val(TextBox1.Text * 1)
                        ElseIf ComboBox3.SelectedIndex = 2 Then
                            TextBox2.Text = Val(TextBox1.Text * 238.8458966274959)
                        ElseIf ComboBox3.SelectedIndex = 3 Then
                            TextBox2.Text = Val(TextBox1.Text * 0.2388458966274959)
                        End If
                    ElseIf ComboBox2.SelectedIndex = 2 Then
                        If ComboBox3.SelectedIndex = 0 Then
                            ' Calorie to Joule: 10 calories give 41.868 joules.
                            TextBox2.Text = Val(TextBox1.Text * 4.1868)
                        ElseIf ComboBox3.SelectedIndex = 1 Then
                            TextBox2.Text = Val(TextBox1.Text * 0.0041868)
                        ElseIf ComboBox3.SelectedIndex = 2 Then
                            TextBox2.Text = Val(TextBox1.Text * 1)
                        ElseIf ComboBox3.SelectedIndex = 3 Then
                            TextBox2.Text = Val(TextBox1.Text * 0.001000000000000)
                        End If
                    ElseIf ComboBox2.SelectedIndex = 3 Then
                        If ComboBox3.SelectedIndex = 0 Then
                            ' KCalorie to Joule is 4186.8, a thousand times the calorie factor.
                            TextBox2.Text = Val(TextBox1.Text * 4186.8)
                        ElseIf ComboBox3.SelectedIndex = 1 Then
                            TextBox2.Text = Val(TextBox1.Text * 4.1868)
                        ElseIf ComboBox3.SelectedIndex = 2 Then
                            TextBox2.Text = Val(TextBox1.Text * 1000)
                        ElseIf ComboBox3.SelectedIndex = 3 Then
                            TextBox2.Text = Val(TextBox1.Text * 1)
                        End If
                    End If
                ElseIf ComboBox1.SelectedIndex = 3 Then
                    ' Length table, rows and columns both ordered Nanometer, Millimeter,
                    ' Centimeter, Meter, Kilometer, Inch, Foot, Mile, Yard; metric cells are
                    ' powers of ten and the imperial ones derive from 1 inch = 25.4 mm.
                    If ComboBox2.SelectedIndex = 0 Then
                        If ComboBox3.SelectedIndex = 0 Then
                            TextBox2.Text = TextBox1.Text
                        ElseIf ComboBox3.SelectedIndex = 1 Then
                            TextBox2.Text = Val(TextBox1.Text * 0.000001000000000)
                        ElseIf ComboBox3.SelectedIndex = 2 Then
                            TextBox2.Text = Val(TextBox1.Text * 0.000000100000000)
                        ElseIf ComboBox3.SelectedIndex = 3 Then
                            TextBox2.Text = Val(TextBox1.Text * 0.000000001000000)
                        ElseIf ComboBox3.SelectedIndex = 4 Then
                            ' Nanometer to Kilometer is 1e-12, so a result such as 5E-12 is shown
                            ' in exponent form when the Double is turned into text.
                            TextBox2.Text = Val(TextBox1.Text * 0.000000000001000)
                        ElseIf ComboBox3.SelectedIndex = 5 Then
                            ' Nanometer to Inch is 1/25400000, so 25400000 nm give 1 inch.
                            TextBox2.Text = Val(TextBox1.Text * 0.00000003937007874015748)
                        ElseIf ComboBox3.SelectedIndex = 6 Then
                            TextBox2.Text = Val(TextBox1.Text * 0.000000003280839895013123)
                        ElseIf ComboBox3.SelectedIndex = 7 Then
                            TextBox2.Text = Val(TextBox1.Text * 0.000000000000621371192237334)
                        ElseIf ComboBox3.SelectedIndex = 8 Then
                            TextBox2.Text = Val(TextBox1.Text * 0.000000001093613298337708)
                        End If
                    ElseIf ComboBox2.SelectedIndex = 1 Then
                        If ComboBox3.SelectedIndex = 0 Then
                            ' Millimeter to Nanometer is 10^6: 2 mm give 2000000 nm.
                            TextBox2.Text = Val(TextBox1.Text * 1000000)
                        ElseIf ComboBox3.SelectedIndex = 1 Then
                            TextBox2.Text = Val(TextBox1.Text * 1)
                        ElseIf ComboBox3.SelectedIndex = 2 Then
                            TextBox2.Text = Val(TextBox1.Text * 0.100000000000000)
                        ElseIf ComboBox3.SelectedIndex = 3 Then
                            TextBox2.Text = Val(TextBox1.Text * 0.001000000000000)
                        ElseIf ComboBox3.SelectedIndex = 4 Then
                            TextBox2.Text = Val(TextBox1.Text * 0.000001000000000)
                        ElseIf ComboBox3.SelectedIndex = 5 Then
                            TextBox2.Text = Val(TextBox1.Text * 0.0393700787401575)
                        ElseIf ComboBox3.SelectedIndex = 6 Then
                            TextBox2.Text = Val(TextBox1.Text * 0.0032808398950131)
                        ElseIf ComboBox3.SelectedIndex = 7 Then
                            TextBox2.Text = Val(TextBox1.Text * 0.000000621371192237334)
                        ElseIf ComboBox3.SelectedIndex = 8 Then
                            TextBox2.Text = Val(TextBox1.Text * 0.0010936132983377)
                        End If
                    ElseIf ComboBox2.SelectedIndex = 2 Then
                        If ComboBox3.SelectedIndex = 0 Then
                            TextBox2.Text = Val(TextBox1.Text * 10000000)
                        ElseIf ComboBox3.SelectedIndex = 1 Then
                            TextBox2.Text = Val(TextBox1.Text * 10)
                        ElseIf ComboBox3.SelectedIndex = 2 Then
                            TextBox2.Text = Val(TextBox1.Text * 1)
                        ElseIf ComboBox3.SelectedIndex = 3 Then
                            TextBox2.Text = Val(TextBox1.Text * 0.01)
                        ElseIf ComboBox3.SelectedIndex = 4 Then
                            TextBox2.Text = Val(TextBox1.Text * 0.00001)
                        ElseIf ComboBox3.SelectedIndex = 5 Then
                            TextBox2.Text = Val(TextBox1.Text * 0.3937007874015748)
                        ElseIf ComboBox3.SelectedIndex = 6 Then
                            TextBox2.Text = Val(TextBox1.Text * 0.0328083989501312)
                        ElseIf ComboBox3.SelectedIndex = 7 Then
                            TextBox2.Text = Val(TextBox1.Text * 0.00000621371192237334)
                        ElseIf ComboBox3.SelectedIndex = 8 Then
                            TextBox2.Text = Val(TextBox1.Text * 0.0109361329833771)
                        End If
                    ElseIf ComboBox2.SelectedIndex = 3 Then
                        If ComboBox3.SelectedIndex = 0 Then
                            TextBox2.Text = Val(TextBox1.Text * 1000000000)
                        ElseIf ComboBox3.SelectedIndex = 1 Then
                            TextBox2.Text = Val(TextBox1.Text * 1000)
                        ElseIf ComboBox3.SelectedIndex = 2 Then
                            TextBox2.Text = Val(TextBox1.Text * 100)
                        ElseIf ComboBox3.SelectedIndex = 3 Then
                            TextBox2.Text = Val(TextBox1.Text * 1)
                        ElseIf ComboBox3.SelectedIndex = 4 Then
                            TextBox2.Text = Val(TextBox1.Text * 0.001)
                        ElseIf ComboBox3.SelectedIndex = 5 Then
                            ' Meter to Inch is 1/0.0254: 1 meter gives 39.37007874015748 inches.
                            TextBox2.Text = Val(TextBox1.Text * 39.37007874015748)
                        ElseIf ComboBox3.SelectedIndex = 6 Then
                            TextBox2.Text = Val(TextBox1.Text * 3.280839895013123)
                        ElseIf ComboBox3.SelectedIndex = 7 Then
                            ' Meter to Mile is 1/1609.344, the mile's length in meters used by the
                            ' Mile row.
                            TextBox2.Text = Val(TextBox1.Text * 0.000621371192237334)
                        ElseIf ComboBox3.SelectedIndex = 8 Then
                            TextBox2.Text = Val(TextBox1.Text * 1.093613298337708)
                        End If
                    ElseIf ComboBox2.SelectedIndex = 4 Then
                        If ComboBox3.SelectedIndex = 0 Then
                            ' Kilometer to Nanometer is 10^12; the literal is too large for
                            ' Integer, so it is a Long, and the product is still a Double.
                            TextBox2.Text = Val(TextBox1.Text * 1000000000000)
                        ElseIf ComboBox3.SelectedIndex = 1 Then
                            TextBox2.Text = Val(TextBox1.Text * 1000000)
                        ElseIf ComboBox3.SelectedIndex = 2 Then
                            TextBox2.Text = Val(TextBox1.Text * 100000)
                        ElseIf ComboBox3.SelectedIndex = 3 Then
                            TextBox2.Text = Val(TextBox1.Text * 1000)
                        ElseIf ComboBox3.SelectedIndex = 4 Then
                            TextBox2.Text = Val(TextBox1.Text * 1)
                        ElseIf ComboBox3.SelectedIndex = 5 Then
                            TextBox2.Text = Val(TextBox1.Text * 39370.07874015748)
                        ElseIf ComboBox3.SelectedIndex = 6 Then
                            TextBox2.Text = Val(TextBox1.Text * 3280.839895013123)
                        ElseIf ComboBox3.SelectedIndex = 7 Then
                            TextBox2.Text = Val(TextBox1.Text * 0.621371192237334)
                        ElseIf ComboBox3.SelectedIndex = 8 Then
                            TextBox2.Text = Val(TextBox1.Text * 1093.613298337708)
                        End If
                    ElseIf ComboBox2.SelectedIndex = 5 Then
                        If ComboBox3.SelectedIndex = 0 Then
                            ' Inch row: each metric cell is 25.4 mm scaled by a power of ten, e.g.
                            ' 2 inches give 5.08 centimeters.
                            TextBox2.Text = Val(TextBox1.Text * 25400000)
                        ElseIf ComboBox3.SelectedIndex = 1 Then
                            TextBox2.Text = Val(TextBox1.Text * 25.4)
                        ElseIf ComboBox3.SelectedIndex = 2 Then
                            TextBox2.Text = Val(TextBox1.Text * 2.54)
                        ElseIf ComboBox3.SelectedIndex = 3 Then
                            TextBox2.Text = Val(TextBox1.Text * 0.0254)
                        ElseIf ComboBox3.SelectedIndex = 4 Then
                            TextBox2.Text = Val(TextBox1.Text * 0.0000254)
                        ElseIf ComboBox3.SelectedIndex = 5 Then
                            TextBox2.Text = Val(TextBox1.Text * 1)
                        ElseIf ComboBox3.SelectedIndex = 6 Then
                            ' Inch to Foot is 1/12, to Mile 1/63360 and to Yard 1/36, the
                            ' reciprocals of the Foot, Mile and Yard rows' inch cells.
                            TextBox2.Text = Val(TextBox1.Text * 0.0833333333333333)
                        ElseIf ComboBox3.SelectedIndex = 7 Then
                            TextBox2.Text = Val(TextBox1.Text * 0.00001578282828282828)
                        ElseIf ComboBox3.SelectedIndex = 8 Then
                            TextBox2.Text = Val(TextBox1.Text * 0.0277777777777778)
                        End If
                    ElseIf ComboBox2.SelectedIndex = 6 Then
                        If ComboBox3.SelectedIndex = 0 Then
                            ' Foot row, built on 1 foot = 0.3048 m, with 12 inches and one third
                            ' of a yard per foot.
                            TextBox2.Text = Val(TextBox1.Text * 304800000)
                        ElseIf ComboBox3.SelectedIndex = 1 Then
                            TextBox2.Text = Val(TextBox1.Text * 304.8)
                        ElseIf ComboBox3.SelectedIndex = 2 Then
                            TextBox2.Text = Val(TextBox1.Text * 30.48)
                        ElseIf ComboBox3.SelectedIndex = 3 Then
                            TextBox2.Text = Val(TextBox1.Text * 0.3048)
                        ElseIf ComboBox3.SelectedIndex = 4 Then
                            TextBox2.Text = Val(TextBox1.Text * 0.0003048)
                        ElseIf ComboBox3.SelectedIndex = 5 Then
                            TextBox2.Text = Val(TextBox1.Text * 12)
                        ElseIf ComboBox3.SelectedIndex = 6 Then
                            TextBox2.Text = Val(TextBox1.Text * 1)
                        ElseIf ComboBox3.SelectedIndex = 7 Then
                            TextBox2.Text = Val(TextBox1.Text * 0.0001893939393939394)
                        ElseIf ComboBox3.SelectedIndex = 8 Then
                            TextBox2.Text = Val(TextBox1.Text * 0.3333333333333333)
                        End If
                    ElseIf ComboBox2.SelectedIndex = 7 Then
                        If ComboBox3.SelectedIndex = 0 Then
                            ' Mile row from 1 mile = 1609.344 m = 5280 feet = 1760 yards = 63360
                            ' inches: 2 miles give 3218.688 meters.
                            TextBox2.Text = Val(TextBox1.Text * 1609344000000)
                        ElseIf ComboBox3.SelectedIndex = 1 Then
                            TextBox2.Text = Val(TextBox1.Text * 1609344)
                        ElseIf ComboBox3.SelectedIndex = 2 Then
                            TextBox2.Text = Val(TextBox1.Text * 160934.4)
                        ElseIf ComboBox3.SelectedIndex = 3 Then
                            TextBox2.Text = Val(TextBox1.Text * 1609.344)
                        ElseIf ComboBox3.SelectedIndex = 4 Then
                            TextBox2.Text = Val(TextBox1.Text * 1.609344)
                        ElseIf ComboBox3.SelectedIndex = 5 Then
                            TextBox2.Text = Val(TextBox1.Text * 63360)
                        ElseIf ComboBox3.SelectedIndex = 6 Then
                            TextBox2.Text = Val(TextBox1.Text * 5280)
                        ElseIf ComboBox3.SelectedIndex = 7 Then
                            TextBox2.Text = Val(TextBox1.Text * 1)
                        ElseIf ComboBox3.SelectedIndex = 8 Then
                            TextBox2.Text = Val(TextBox1.Text * 1760)
                        End If
                    ElseIf ComboBox2.SelectedIndex = 8 Then
                        If ComboBox3.SelectedIndex = 0 Then
                            ' Yard row from 1 yard = 0.9144 m, 36 inches and 3 feet.
                            TextBox2.Text = Val(TextBox1.Text * 914400000)
                        ElseIf ComboBox3.SelectedIndex = 1 Then
                            TextBox2.Text = Val(TextBox1.Text * 914.4)
                        ElseIf ComboBox3.SelectedIndex = 2 Then
                            TextBox2.Text = Val(TextBox1.Text * 91.44)
                        ElseIf ComboBox3.SelectedIndex = 3 Then
                            TextBox2.Text = Val(TextBox1.Text * 0.9144)
                        ElseIf ComboBox3.SelectedIndex = 4 Then
                            TextBox2.Text = Val(TextBox1.Text * 0.0009144)
                        ElseIf ComboBox3.SelectedIndex = 5 Then
                            TextBox2.Text = Val(TextBox1.Text * 36)
                        ElseIf ComboBox3.SelectedIndex = 6 Then
                            TextBox2.Text = Val(TextBox1.Text * 3)
                        ElseIf ComboBox3.SelectedIndex = 7 Then
                            TextBox2.Text = Val(TextBox1.Text * 0.0005681818181818182)
                        ElseIf ComboBox3.SelectedIndex = 8 Then
                            TextBox2.Text = Val(TextBox1.Text * 1)
                        End If
                    End If
                ElseIf ComboBox1.SelectedIndex = 4 Then
                    ' Mass table ordered Gram, KGram, Tonne, Ounce, Pound, with the ounce at
                    ' 28.349523125 g and the pound at 453.59237 g, which is 16 ounces.
                    If ComboBox2.SelectedIndex = 0 Then
                        If ComboBox3.SelectedIndex = 0 Then
                            TextBox2.Text = TextBox1.Text
                        ElseIf ComboBox3.SelectedIndex = 1 Then
                            TextBox2.Text = Val(TextBox1.Text * 0.001)
                        ElseIf ComboBox3.SelectedIndex = 2 Then
                            ' Gram to Tonne is 10^-6: 2500000 g give 2.5 tonnes.
                            TextBox2.Text = Val(TextBox1.Text * 0.000001)
                        ElseIf ComboBox3.SelectedIndex = 3 Then
                            TextBox2.Text = Val(TextBox1.Text * 0.0352739619495804)
                        ElseIf ComboBox3.SelectedIndex = 4 Then
                            TextBox2.Text = Val(TextBox1.Text * 0.0022046226218488)
                        End If
                    ElseIf ComboBox2.SelectedIndex = 1 Then
                        If ComboBox3.SelectedIndex = 0 Then
                            TextBox2.Text = Val(TextBox1.Text * 1000)
                        ElseIf ComboBox3.SelectedIndex = 1 Then
                            TextBox2.Text = Val(TextBox1.Text * 1)
                        ElseIf ComboBox3.SelectedIndex = 2 Then
                            TextBox2.Text = Val(TextBox1.Text * 0.001)
                        ElseIf ComboBox3.SelectedIndex = 3 Then
                            TextBox2.Text = Val(TextBox1.Text * 35.27396194958041)
                        ElseIf ComboBox3.SelectedIndex = 4 Then
                            TextBox2.Text = Val(TextBox1.Text * 2.204622621848776)
                        End If
                    ElseIf ComboBox2.SelectedIndex = 2 Then
                        If ComboBox3.SelectedIndex = 0 Then
                            TextBox2.Text = Val(TextBox1.Text * 1000000)
                        ElseIf ComboBox3.SelectedIndex = 1 Then
                            TextBox2.Text = Val(TextBox1.Text * 1000)
                        ElseIf ComboBox3.SelectedIndex = 2 Then
                            TextBox2.Text = Val(TextBox1.Text * 1)
                        ElseIf ComboBox3.SelectedIndex = 3 Then
                            TextBox2.Text = Val(TextBox1.Text * 35273.96194958041)
                        ElseIf ComboBox3.SelectedIndex = 4 Then
                            TextBox2.Text = Val(TextBox1.Text * 2204.622621848776)
                        End If
                    ElseIf ComboBox2.SelectedIndex = 3 Then
                        If ComboBox3.SelectedIndex = 0 Then
                            TextBox2.Text = Val(TextBox1.Text * 28.349523125)
                        ElseIf ComboBox3.SelectedIndex = 1 Then
                            TextBox2.Text = Val(TextBox1.Text * 0.028349523125)
                        ElseIf ComboBox3.SelectedIndex = 2 Then
                            TextBox2.Text = Val(TextBox1.Text * 0.000028349523125)
                        ElseIf ComboBox3.SelectedIndex = 3 Then
                            TextBox2.Text = Val(TextBox1.Text * 1)
                        ElseIf ComboBox3.SelectedIndex = 4 Then
                            TextBox2.Text = Val(TextBox1.Text * 0.0625)
                        End If
                    ElseIf ComboBox2.SelectedIndex = 4 Then
                        If ComboBox3.SelectedIndex = 0 Then
                            ' Pound to Gram: 2 pounds give 907.18474 grams.
                            TextBox2.Text = Val(TextBox1.Text * 453.59237)
                        ElseIf ComboBox3.SelectedIndex = 1 Then
                            TextBox2.Text = Val(TextBox1.Text * 0.45359237)
                        ElseIf ComboBox3.SelectedIndex = 2 Then
                            TextBox2.Text = Val(TextBox1.Text * 0.00045359237)
                        ElseIf ComboBox3.SelectedIndex = 3 Then
                            TextBox2.Text = Val(TextBox1.Text * 16)
                        ElseIf ComboBox3.SelectedIndex = 4 Then
                            TextBox2.Text = Val(TextBox1.Text * 1)
                        End If
                    End If
                ElseIf ComboBox1.SelectedIndex = 5 Then
                    ' Power table with the horsepower taken as 745.6998715822702 W; the Watt to
                    ' Horsepower cell is its reciprocal, about 0.001341.
                    If ComboBox2.SelectedIndex = 0 Then
                        If ComboBox3.SelectedIndex = 0 Then
                            TextBox2.Text = TextBox1.Text
                        ElseIf ComboBox3.SelectedIndex = 1 Then
                            TextBox2.Text = Val(TextBox1.Text * 0.001)
                        ElseIf ComboBox3.SelectedIndex = 2 Then
                            TextBox2.Text = Val(TextBox1.Text * 0.001341022089595)
                        End If
                    ElseIf ComboBox2.SelectedIndex = 1 Then
                        If ComboBox3.SelectedIndex = 0 Then
                            TextBox2.Text = Val(TextBox1.Text * 1000)
                        ElseIf ComboBox3.SelectedIndex = 1 Then
                            TextBox2.Text = Val(TextBox1.Text * 1)
                        ElseIf ComboBox3.SelectedIndex = 2 Then
                            TextBox2.Text = Val(TextBox1.Text * 1.341022089595028)
                        End If
                    ElseIf ComboBox2.SelectedIndex = 2 Then
                        If ComboBox3.SelectedIndex = 0 Then
                            TextBox2.Text = Val(TextBox1.Text * 745.6998715822702)
                        ElseIf ComboBox3.SelectedIndex = 1 Then
                            TextBox2.Text = Val(TextBox1.Text * 0.7456998715822702)
                        ElseIf ComboBox3.SelectedIndex = 2 Then
                            TextBox2.Text = Val(TextBox1.Text * 1)
                        End If
                    End If
                ElseIf ComboBox1.SelectedIndex = 6 Then
                    ' Pressure table ordered Pascal, KPascal, Bar, Atmosphere: a bar is 100000 Pa
                    ' and an atmosphere 101325 Pa, so 1 atmosphere gives 1.01325 bar.
                    If ComboBox2.SelectedIndex = 0 Then
                        If ComboBox3.SelectedIndex = 0 Then
                            TextBox2.Text = TextBox1.Text
                        ElseIf ComboBox3.SelectedIndex = 1 Then
                            TextBox2.Text = Val(TextBox1.Text * 0.001)
                        ElseIf ComboBox3.SelectedIndex = 2 Then
                            TextBox2.Text = Val(TextBox1.Text * 0.00001)
                        ElseIf ComboBox3.SelectedIndex = 3 Then
                            TextBox2.Text = Val(TextBox1.Text * 0.000009869232667160129)
                        End If
                    ElseIf ComboBox2.SelectedIndex = 1 Then
                        If ComboBox3.SelectedIndex = 0 Then
                            TextBox2.Text = Val(TextBox1.Text * 1000)
                        ElseIf ComboBox3.SelectedIndex = 1 Then
                            TextBox2.Text = Val(TextBox1.Text * 1)
                        ElseIf ComboBox3.SelectedIndex = 2 Then
                            TextBox2.Text = Val(TextBox1.Text * 0.01)
                        ElseIf ComboBox3.SelectedIndex = 3 Then
                            TextBox2.Text = Val(TextBox1.Text * 0.0098692326671601)
                        End If
                    ElseIf ComboBox2.SelectedIndex = 2 Then
                        If ComboBox3.SelectedIndex = 0 Then
                            TextBox2.Text = Val(TextBox1.Text * 100000)
                        ElseIf ComboBox3.SelectedIndex = 1 Then
                            TextBox2.Text = Val(TextBox1.Text * 100)
                        ElseIf ComboBox3.SelectedIndex = 2 Then
                            TextBox2.Text = Val(TextBox1.Text * 1)
                        ElseIf ComboBox3.SelectedIndex = 3 Then
                            TextBox2.Text = Val(TextBox1.Text * 0.9869232667160128)
                        End If
                    ElseIf ComboBox2.SelectedIndex = 3 Then
                        If ComboBox3.SelectedIndex = 0 Then
                            TextBox2.Text = Val(TextBox1.Text * 101325)
                        ElseIf ComboBox3.SelectedIndex = 1 Then
                            TextBox2.Text = Val(TextBox1.Text * 101.325)
                        ElseIf ComboBox3.SelectedIndex = 2 Then
                            TextBox2.Text = Val(TextBox1.Text * 1.01325)
                        ElseIf ComboBox3.SelectedIndex = 3 Then
                            TextBox2.Text = Val(TextBox1.Text * 1)
                        End If
                    End If
                ElseIf ComboBox1.SelectedIndex = 7 Then
                    ' Surface table in square meters, square kilometers and square miles; the
                    ' square mile is 2589988.110336 m², the square of 1609.344 m.
                    If ComboBox2.SelectedIndex = 0 Then
                        If ComboBox3.SelectedIndex = 0 Then
                            TextBox2.Text = TextBox1.Text
                        ElseIf ComboBox3.SelectedIndex = 1 Then
                            TextBox2.Text = Val(TextBox1.Text * 0.000001)
                        ElseIf ComboBox3.SelectedIndex = 2 Then
                            TextBox2.Text = Val(TextBox1.Text * 0.0000003861021585424458)
                        End If
                    ElseIf ComboBox2.SelectedIndex = 1 Then
                        If ComboBox3.SelectedIndex = 0 Then
                            TextBox2.Text = Val(TextBox1.Text * 1000000)
                        ElseIf ComboBox3.SelectedIndex = 1 Then
                            ' Same unit, passed through Val only; with no multiplication, text
                            ' that is not a number does not throw here but gets Val's reading of
                            ' its leading digits.
                            TextBox2.Text = Val(TextBox1.Text)
                        ElseIf ComboBox3.SelectedIndex = 2 Then
                            TextBox2.Text = Val(TextBox1.Text * 0.3861021585424458)
                        End If
                    ElseIf ComboBox2.SelectedIndex = 2 Then
                        If ComboBox3.SelectedIndex = 0 Then
                            TextBox2.Text = Val(TextBox1.Text * 2589988.110336)
                        ElseIf ComboBox3.SelectedIndex = 1 Then
                            TextBox2.Text = Val(TextBox1.Text * 2.589988110336)
                        ElseIf ComboBox3.SelectedIndex = 2 Then
                            ' Same unit copied verbatim, unlike the Val path in the KGram-to-KGram
                            ' style cell two branches above.
                            TextBox2.Text = TextBox1.Text
                        End If
                    End If
                ElseIf ComboBox1.SelectedIndex = 8 Then
                    ' Temperature cells use offsets as well as scales, so each is written as a
                    ' formula rather than a factor.
                    If ComboBox2.SelectedIndex = 0 Then
                        If ComboBox3.SelectedIndex = 0 Then
                            TextBox2.Text = TextBox1.Text
                        ElseIf ComboBox3.SelectedIndex = 1 Then
                            ' Celsius to Fahrenheit: 100 * 1.8 + 32 gives 212.
                            TextBox2.Text = Val(TextBox1.Text * 1.8 + 32)
                        ElseIf ComboBox3.SelectedIndex = 2 Then
                            ' '+' between this String and a Double adds numerically rather than
                            ' concatenating, since the text is converted to Double: '20' gives
                            ' 293.15.
                            TextBox2.Text = Val(TextBox1.Text + 273.15)
                        End If
                    ElseIf ComboBox2.SelectedIndex = 1 Then
                        If ComboBox3.SelectedIndex = 0 Then
                            ' Fahrenheit to Celsius removes the offset before scaling: 212 gives
                            ' (212 - 32) / 1.8 = 100.
                            TextBox2.Text = Val((TextBox1.Text - 32) / 1.8)
                        ElseIf ComboBox3.SelectedIndex = 1 Then
                            TextBox2.Text = Val(TextBox1.Text)
                        ElseIf ComboBox3.SelectedIndex = 2 Then
                            ' Fahrenheit to Kelvin goes through Celsius: 32 gives 0 + 273.15 =
                            ' 273.15.
                            TextBox2.Text = Val((TextBox1.Text - 32) / 1.8 + 273.15)
                        End If
                    ElseIf ComboBox2.SelectedIndex = 2 Then
                        If ComboBox3.SelectedIndex = 0 Then
                            ' Kelvin to Celsius: 0 K gives -273.15.
                            TextBox2.Text = Val(TextBox1.Text - 273.15)
                        ElseIf ComboBox3.SelectedIndex = 1 Then
                            ' Kelvin to Fahrenheit via Celsius: 373.15 gives about 100 * 1.8 + 32
                            ' = 212, up to Double rounding.
                            TextBox2.Text = Val((TextBox1.Text - 273.15) * 1.8 + 32)
                        ElseIf ComboBox3.SelectedIndex = 2 Then
                            TextBox2.Text = Val(TextBox1.Text)
                        End If
                    End If
                ElseIf ComboBox1.SelectedIndex = 9 Then
                    ' Time table ordered Milliseconds, Seconds, Minutes, Hours, with 1000 ms per
                    ' second and 60 per step after that: 1 hour gives 3600000 ms.
                    If ComboBox2.SelectedIndex = 0 Then
                        If ComboBox3.SelectedIndex = 0 Then
                            TextBox2.Text = TextBox1.Text
                        ElseIf ComboBox3.SelectedIndex = 1 Then
                            TextBox2.Text = Val(TextBox1.Text * 0.001)
                        ElseIf ComboBox3.SelectedIndex = 2 Then
                            ' Milliseconds to Minutes is 1/60000, so 90000 ms give about 1.5
                            ' minutes.
                            TextBox2.Text = Val(TextBox1.Text * 0.00001666666666666667)
                        ElseIf ComboBox3.SelectedIndex = 3 Then
                            TextBox2.Text = Val(TextBox1.Text * 0.0000002777777777777778)
                        End If
                    ElseIf ComboBox2.SelectedIndex = 1 Then
                        If ComboBox3.SelectedIndex = 0 Then
                            TextBox2.Text = Val(TextBox1.Text * 1000)
                        ElseIf ComboBox3.SelectedIndex = 1 Then
                            TextBox2.Text = Val(TextBox1.Text * 1)
                        ElseIf ComboBox3.SelectedIndex = 2 Then
                            TextBox2.Text = Val(TextBox1.Text * 0.01666666666666667)
                        ElseIf ComboBox3.SelectedIndex = 3 Then
                            TextBox2.Text = Val(TextBox1.Text * 0.0002777777777777778)
                        End If
                    ElseIf ComboBox2.SelectedIndex = 2 Then
                        If ComboBox3.SelectedIndex = 0 Then
                            TextBox2.Text = Val(TextBox1.Text * 60000)
                        ElseIf ComboBox3.SelectedIndex = 1 Then
                            TextBox2.Text = Val(TextBox1.Text * 60)
                        ElseIf ComboBox3.SelectedIndex = 2 Then
                            TextBox2.Text = Val(TextBox1.Text * 1)
                        ElseIf ComboBox3.SelectedIndex = 3 Then
                            TextBox2.Text = Val(TextBox1.Text * 0.01666666666666667)
                        End If
                    ElseIf ComboBox2.SelectedIndex = 3 Then
                        If ComboBox3.SelectedIndex = 0 Then
                            TextBox2.Text = Val(TextBox1.Text * 3600000)
                        ElseIf ComboBox3.SelectedIndex = 1 Then
                            TextBox2.Text = Val(TextBox1.Text * 3600)
                        ElseIf ComboBox3.SelectedIndex = 2 Then
                            TextBox2.Text = Val(TextBox1.Text * 60)
                        ElseIf ComboBox3.SelectedIndex = 3 Then
                            TextBox2.Text = Val(TextBox1.Text * 1)
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            ' Reports the exception's message; a failed conversion does not clear TextBox2.
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub
    ''' <summary>
    ''' Swaps the from and to units. Each SelectedIndex assignment raises that list's change handler
    ''' and runs con on a half-swapped pair, so the closing con call is what makes the result match
    ''' the completed swap, e.g. Meter to Foot becomes Foot to Meter.
    ''' </summary>
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        ' Both indices are saved before either list changes, since the first assignment below
        ' would otherwise lose the value needed for the second.
        indexf = ComboBox2.SelectedIndex
        indext = ComboBox3.SelectedIndex
        ComboBox2.SelectedIndex = indext
        ComboBox3.SelectedIndex = indexf
        con()
    End Sub
    ''' <summary>
    ''' Picking another from-unit recomputes at once; this also fires when code fills or swaps the
    ''' lists.
    ''' </summary>
    Private Sub ComboBox2_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged
        con()
    End Sub
    ''' <summary>
    ''' Picking another to-unit recomputes at once, including when this list is set from code.
    ''' </summary>
    Private Sub ComboBox3_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBox3.SelectedIndexChanged
        con()
    End Sub
    Private Sub ExitToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' TopMost follows whatever Checked state the item has at click time, so the item has to toggle
    ''' its own check for this to switch both ways.
    ''' </summary>
    Private Sub AlwaysOnTopToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles AlwaysOnTopToolStripMenuItem.Click
        If AlwaysOnTopToolStripMenuItem.Checked = True Then
            Me.TopMost = True
        ElseIf AlwaysOnTopToolStripMenuItem.Checked = False Then
            Me.TopMost = False
        End If
    End Sub
    ''' <summary>
    ''' Sends the converted result into the calculator form. When calculator.eq is True the result
    ''' starts afresh as the first operand, with the symbol, second and third boxes, val1 and val2
    ''' cleared and lbl1 and lbl2 set True; otherwise it fills the operand box whose flag is set,
    ''' lbl1 first, and with both flags False nothing is written.
    ''' </summary>
    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        If calculator.eq = True Then
            ' Clearing eq means a second press takes the Else path and, since lbl1 was just set
            ' True, writes into calculator.TextBox1 again.
            calculator.eq = False
            calculator.TextBox1.Text = Me.TextBox2.Text
            calculator.sym.Text = ""
            calculator.TextBox2.Text = ""
            calculator.TextBox3.Text = ""
            calculator.val1 = 0
            calculator.val2 = 0
            calculator.lbl1 = True
            calculator.lbl2 = True
        Else
            If calculator.lbl1 = True Then
                calculator.TextBox1.Text = TextBox2.Text
            ElseIf calculator.lbl2 = True Then
                calculator.TextBox2.Text = TextBox2.Text
            End If
        End If
    End Sub
    ''' <summary>
    ''' Stores the result as a number in calculator.val2 and shows its text in calculator.TextBox5;
    ''' CDbl converts the displayed text back to a Double, so the stored value is exactly what
    ''' TextBox2 shows, rounding included.
    ''' </summary>
    Private Sub Button3_Click(sender As System.Object, e As System.EventArgs) Handles Button3.Click
        calculator.val2 = CDbl(TextBox2.Text)
        calculator.TextBox5.Text = TextBox2.Text
    End Sub
    ''' <summary>
    ''' Appends the result to calculator.ListBox1. Contains compares items with Equals, so an equal
    ''' string counts as already present and the user is asked before a second copy goes in;
    ''' answering No leaves the list unchanged.
    ''' </summary>
    Private Sub Button4_Click(sender As System.Object, e As System.EventArgs) Handles Button4.Click
        If calculator.ListBox1.Items().Contains(TextBox2.Text) Then
            If MsgBox(calculator.val_al_ent & vbCrLf & calculator.reenter, MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                calculator.ListBox1.Items.Add((TextBox2.Text))
            End If
        Else
            calculator.ListBox1.Items.Add((TextBox2.Text))
        End If
    End Sub
    ''' <summary>
    ''' One handler for key presses on the form and every control, so digits typed while any of them
    ''' has focus build the number in TextBox1. Each accepted key rewrites TextBox1.Text, which
    ''' raises TextChanged and recomputes.
    ''' </summary>
    Private Sub TextBox1_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress, TextBox1.KeyPress, TextBox2.KeyPress, ComboBox1.KeyPress, ComboBox2.KeyPress, ComboBox3.KeyPress, Button1.KeyPress, Button2.KeyPress, Button3.KeyPress, Button4.KeyPress
        ' A lone '0' is a placeholder that is dropped before the key is applied, so typing 5 gives
        ' '5', not '05'. A key matching no branch below also leaves the box empty until Timer1
        ' restores '0'.
        If TextBox1.Text = "0" Then
            TextBox1.Text = ""
        End If

        If (e.KeyChar) = "1" Then
            TextBox1.Text += "1"
        ElseIf (e.KeyChar) = "2" Then
            TextBox1.Text += "2"
        ElseIf (e.KeyChar) = "3" Then
            TextBox1.Text += "3"
        ElseIf (e.KeyChar) = "4" Then
            TextBox1.Text += "4"
        ElseIf (e.KeyChar) = "5" Then
            TextBox1.Text += "5"
        ElseIf (e.KeyChar) = "6" Then
            TextBox1.Text += "6"
        ElseIf (e.KeyChar) = "7" Then
            Me.TextBox1.Text += "7"
        ElseIf (e.KeyChar) = "8" Then
            Me.TextBox1.Text += "8"
        ElseIf (e.KeyChar) = "9" Then
            TextBox1.Text += "9"
        ElseIf (e.KeyChar) = "0" Then
            TextBox1.Text += "0"
        ElseIf (e.KeyChar) = "-" Then
            ' '-' negates the value rather than inserting a sign: Val reads the text, so '12'
            ' becomes -12 and a second press gives 12 again; the Double is converted back to text
            ' on assignment.
            Me.TextBox1.Text = -(Val(Me.TextBox1.Text))
        ElseIf e.KeyChar = "." And Not TextBox1.Text.Contains(".") Then
            If TextBox1.Text = "" Then
                TextBox1.Text = "0"
            End If
            TextBox1.Text += "."
        End If
    End Sub
    ''' <summary>
    ''' Handles Backspace for the same set of sources and, after any key, puts '0' back if the box
    ''' is empty; KeyDown is raised before KeyPress for the same key.
    ''' </summary>
    Private Sub TextBox1_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown, TextBox1.KeyDown, TextBox2.KeyDown, ComboBox1.KeyDown, ComboBox2.KeyDown, ComboBox3.KeyDown, Button1.KeyDown, Button2.KeyDown, Button3.KeyDown, Button4.KeyDown
        If e.KeyValue = Keys.Back Then
            Try
                ' Drops the last character. On empty text Mid is asked for a length of -1 and
                ' throws; the exception is swallowed and the check below refills the box.
                TextBox1.Text = (Mid(TextBox1.Text, 1, Len(TextBox1.Text) - 1))
            Catch ex As Exception
            End Try
        End If
        ' Example: Backspace on '7' leaves an empty box, and this writes '0' back.
        If TextBox1.Text = "" Then
            TextBox1.Text = "0"
        End If
    End Sub
    ''' <summary>
    ''' Safety net for an empty input: KeyPress can drop the placeholder '0' without adding
    ''' anything, as it does for the Backspace character after KeyDown restored '0', and con ignores
    ''' empty text, so each tick writes '0' and recomputes.
    ''' </summary>
    Private Sub Timer1_Tick(sender As System.Object, e As System.EventArgs) Handles Timer1.Tick
        If TextBox1.Text = "" Then
            TextBox1.Text = "0"
            ' Writing the text already raised TextChanged and con; this call repeats the same
            ' computation.
            con()
        End If
    End Sub
    ''' <summary>
    ''' Switches to the TIme form; Hide keeps this instance alive with its selections and input.
    ''' </summary>
    Private Sub Button5_Click(sender As System.Object, e As System.EventArgs) Handles Button5.Click
        Me.Hide()
        TIme.Visible = True
    End Sub
End Class
