''' <summary>
''' Converts a date and time from one system time zone to another. Load fills both lists once and
''' picks the local zone and UTC. Every later change to the picker or either list calls con again
''' through Changed. Button1 hides the window and brings back Unicon.
''' </summary>
Public Class TIme
    Private Sub TIme_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The lists are filled only while empty, so a window shown again keeps the user's zones
        ' and date.
        If ComboBox1.Items.Count = 0 Then
            For Each zone As TimeZoneInfo In TimeZoneInfo.GetSystemTimeZones()
                ComboBox1.Items.Add(zone.Id)
                ComboBox2.Items.Add(zone.Id)
            Next
            ComboBox1.SelectedItem = TimeZoneInfo.Local.Id
            ComboBox2.SelectedItem = TimeZoneInfo.Utc.Id
            ' If a zone id is missing from the list, the first entry is used instead.
            If ComboBox1.SelectedIndex < 0 And ComboBox1.Items.Count > 0 Then ComboBox1.SelectedIndex = 0
            If ComboBox2.SelectedIndex < 0 And ComboBox2.Items.Count > 0 Then ComboBox2.SelectedIndex = 0
            DateTimePicker1.Value = DateTime.Now
        End If
        con()
    End Sub

    'Converts the date and time from the first zone to the second.
    Private Sub con()
        If ComboBox1.SelectedItem Is Nothing Or ComboBox2.SelectedItem Is Nothing Then
            TextBox1.Text = ""
            Return
        End If
        Try
            Dim source As TimeZoneInfo = TimeZoneInfo.FindSystemTimeZoneById(ComboBox1.SelectedItem)
            Dim target As TimeZoneInfo = TimeZoneInfo.FindSystemTimeZoneById(ComboBox2.SelectedItem)
            ' ConvertTime throws when a Local-kind value comes with a source zone other than the
            ' local one; Unspecified makes it read the value as time in the source zone.
            Dim time As DateTime = DateTime.SpecifyKind(DateTimePicker1.Value, DateTimeKind.Unspecified)
            TextBox1.Text = TimeZoneInfo.ConvertTime(time, source, target).ToString("yyyy-MM-dd HH:mm")
        Catch ex As Exception
            TextBox1.Text = ex.Message
        End Try
    End Sub

    Private Sub Changed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateTimePicker1.ValueChanged, ComboBox1.SelectedIndexChanged, ComboBox2.SelectedIndexChanged
        con()
    End Sub

    'Back to the unit converter, as Unicon's Button5 does the other way.
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Hide rather than Close keeps the form, its filled lists and its choices for the next
        ' showing.
        Me.Hide()
        Unicon.Visible = True
    End Sub
End Class
