''' <summary>
''' Load copies six My.Settings flags into CheckBox1 to CheckBox6. Button1 writes each box back to
''' the same setting before closing.
''' </summary>
Public Class Wizard
    'Shows the current choices; only Finish stores them.
    Private Sub Wizard_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CheckBox1.Checked = My.Settings.update
        CheckBox2.Checked = My.Settings.tips
        CheckBox3.Checked = My.Settings.Shell
        CheckBox4.Checked = My.Settings.Shortcuts
        CheckBox5.Checked = My.Settings.SaveLog
        CheckBox6.Checked = My.Settings.tray
    End Sub

    ''' <summary>
    ''' The values are only assigned here; nothing in this form calls My.Settings.Save.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        My.Settings.update = CheckBox1.Checked
        My.Settings.tips = CheckBox2.Checked
        My.Settings.Shell = CheckBox3.Checked
        My.Settings.Shortcuts = CheckBox4.Checked
        My.Settings.SaveLog = CheckBox5.Checked
        My.Settings.tray = CheckBox6.Checked
        Me.Close()
    End Sub
End Class
