' Runs the calculator form's one-operand operations and reads and writes its log files. lg,
' changesign, dop2 and del act on one field picked by flags: TextBox3 while eq marks a shown
' result, otherwise TextBox1 or TextBox2 by lbl1 and lbl2. Acting on a result puts the outcome in
' TextBox1 as a new first operand and clears the rest. open, con and save share a .vbtlog layout
' of a header line, the log lines, a "Variables" line, then one ListBox1 item per line. selpath,
' saved and the five recent-file menu items carry state between the file methods.
Imports System.IO

Partial Public Class calculator
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' sym is cleared whenever input goes back to TextBox1, and val1 and val2 track TextBox1 and
    ''' TextBox2 as numbers.
    ''' </summary>
    Friend WithEvents sym As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.Label
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Button41 As System.Windows.Forms.Button
    Friend WithEvents Button42 As System.Windows.Forms.Button
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenFileDialog3 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents optionbut As System.Windows.Forms.ToolStripButton
    Friend WithEvents AddAMessageBoxTranslationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenFileDialog4 As System.Windows.Forms.OpenFileDialog

    ''' <summary>
    ''' Takes the base-10 logarithm of the active field. Text is converted to Double implicitly, so
    ''' non-numeric text throws and lands in the Catch below.
    ''' </summary>
    Private Sub lg()
        Try
            If eq = True And TextBox3.Text <> "" Then
                ' For example, a result of "100" becomes "2" in TextBox1, and val1 becomes 2 so
                ' later operations can build on it.
                TextBox1.Text = Math.Log10(TextBox3.Text)
                sym.Text = ""
                TextBox2.Text = ""
                TextBox3.Text = ""
                val1 = Val(TextBox1.Text)
                val2 = 0
                val3 = 0
                lbl1 = True
                lbl2 = False
                eq = False
            ElseIf lbl1 = True And TextBox1.Text <> "" Then
                TextBox1.Text = Math.Log10(TextBox1.Text)
            ElseIf lbl2 = True And TextBox2.Text <> "" Then
                TextBox2.Text = Math.Log10(TextBox2.Text)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical)
        End Try
    End Sub
    ''' <summary>
    ''' Adds the header line in front of the file's text so that open will accept it, then loads the
    ''' file.
    ''' </summary>
    Private Sub con(ByVal [file] As String)
        If [file] = String.Empty Then Return
        Try
            If My.Computer.FileSystem.ReadAllText([file]).StartsWith("Validation certificate: *.vbtlog file = true") Then
                MsgBox(al_valid, MsgBoxStyle.Information)
            Else
                ' The file is read in full before the write replaces it, so the header ends up
                ' first and the old text follows unchanged.
                My.Computer.FileSystem.WriteAllText([file], "Validation certificate: *.vbtlog file = true" + vbNewLine + My.Computer.FileSystem.ReadAllText([file]), False)
                ' This second call to open cannot come back here, because the file now starts with
                ' the header.
                open([file])
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical)
        End Try
    End Sub
    ''' <summary>
    ''' Loads a .vbtlog file. Without the header line it offers to add one through con; with it, the
    ''' file is read in two passes.
    ''' </summary>
    Public Sub open(ByVal [file] As String)
        If My.Computer.FileSystem.GetFileInfo([file]).Extension = ".vbtlog" Then
            If Not My.Computer.FileSystem.ReadAllText([file]).StartsWith("Validation certificate: *.vbtlog file = true") Then
                If MsgBox(not_val, MsgBoxStyle.YesNo + MsgBoxStyle.Information) = MsgBoxResult.Yes Then
                    con([file])
                End If
            Else
                Try
                    Dim sr As New StreamReader([file])
                    Dim logLine As String
                    While sr.EndOfStream = False
                        logLine = sr.ReadLine()
                        ' The header and blank lines are skipped, so blank lines inside a log do
                        ' not survive a load.
                        If logLine <> "Validation certificate: *.vbtlog file = true" And logLine <> String.Empty Then
                            ' "Variables" ends the first pass and leaves the reader on the first
                            ' variable line.
                            If logLine = "Variables" Then Exit While Else TextBox4.Text += logLine + vbNewLine
                        End If
                    End While
                    Dim variable As String
                    While sr.EndOfStream = False
                        variable = sr.ReadLine
                        ' Variables run until the first empty line or the end of the file, one
                        ' ListBox1 item per line.
                        If variable = String.Empty Then Exit While Else ListBox1.Items.Add(variable)
                    End While
                    ' shlog toggles, so checking logShown keeps a loaded log from collapsing a
                    ' panel that is already open.
                    If TextBox4.Text <> String.Empty And logShown = False Then
                        shlog()
                    End If
                    sr.Close()
                    log = TextBox4.Text
                    saved = True
                    ' A just-loaded file counts as saved and goes to the top of the recent-files
                    ' list.
                    addentry([file])
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Critical)
                End Try
            End If
        Else
            MsgBox(invalid, MsgBoxStyle.Critical)
        End If
    End Sub
    ''' <summary>
    ''' Keeps the five recent-file menu items as a list with the newest first. For example,
    ''' [x,y,z,w,v] after opening a becomes [a,x,y,z,w], and v is dropped.
    ''' </summary>
    Public Sub addentry(ByVal [file] As String)
        ' Contains tests substrings, so a path that appears anywhere in any slot's text leaves the
        ' list unchanged.
        If EmptyToolStripMenuItem4.Text.Contains([file]) = False And EmptyToolStripMenuItem3.Text.Contains([file]) = False And EmptyToolStripMenuItem2.Text.Contains([file]) = False And EmptyToolStripMenuItem1.Text.Contains([file]) = False And EmptyToolStripMenuItem.Text.Contains([file]) = False Then
            EmptyToolStripMenuItem4.Text = EmptyToolStripMenuItem3.Text
            EmptyToolStripMenuItem3.Text = EmptyToolStripMenuItem2.Text
            EmptyToolStripMenuItem2.Text = EmptyToolStripMenuItem1.Text
            EmptyToolStripMenuItem1.Text = EmptyToolStripMenuItem.Text
            EmptyToolStripMenuItem.Text = [file]
        End If
    End Sub
    ''' <summary>
    ''' Every branch ends by showing OpenFileDialog1. The save prompt appears only when the SaveLog
    ''' setting is on and the current log is unsaved.
    ''' </summary>
    Public Sub openfile()
        If My.Settings.SaveLog = True Then
            If Not saved = True Then
                Dim res As MsgBoxResult = MsgBox(savelog, MsgBoxStyle.Exclamation + vbYesNo, "Confirmation")
                If res = MsgBoxResult.Yes Then
                    save()
                    OpenFileDialog1.ShowDialog()
                Else
                    OpenFileDialog1.ShowDialog()
                End If
            ElseIf saved = True Then
                OpenFileDialog1.ShowDialog()
            End If
        Else
            OpenFileDialog1.ShowDialog()
        End If
        ' The chosen name becomes selpath, which save then uses as its target.
        selpath = OpenFileDialog1.FileName
    End Sub
    ''' <summary>
    ''' With no selpath it only shows SaveFileDialog1 and writes nothing. Otherwise it writes the
    ''' header, the log and "Variables", then appends the items.
    ''' </summary>
    Private Sub save()
        If selpath = "" Then
            SaveFileDialog1.ShowDialog()
        Else
            Try
                My.Computer.FileSystem.WriteAllText(selpath, "Validation certificate: *.vbtlog file = true" + vbNewLine + TextBox4.Text + vbNewLine + "Variables", False)
                For Each i In ListBox1.Items
                    ' Each item is appended by reading the whole file back and rewriting it with a
                    ' new line added.
                    My.Computer.FileSystem.WriteAllText(selpath, My.Computer.FileSystem.ReadAllText(selpath) + vbNewLine + i.ToString, False)
                Next
                saved = True
                savedexit = True
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical)
            End Try
        End If
    End Sub
    Public Sub shlog()
        ' logShown is True while the log panel is expanded. Each call switches the form height and
        ' moves the arrow to the new bottom edge.
        If logShown = True Then
            logShown = False
            Me.Height = 425
            PictureBox3.Location = New Point(0, 334)
            PictureBox3.Image = My.Resources.Arrow_Down
            PictureBox3.Refresh()
        ElseIf logShown = False Then
            logShown = True
            Me.Height = 680
            PictureBox3.Location = New Point(0, 594)
            PictureBox3.Image = My.Resources.Arrow_Up
            PictureBox3.Refresh()
        End If
    End Sub
    ''' <summary>
    ''' Backspace: removes the last character of the active field and puts "0" back when the field
    ''' empties.
    ''' </summary>
    Public Sub del()
        If eq = False Then
            If lbl1 = True And TextBox1.Text = "" Then
                TextBox1.Text = ""
            End If

            ' A second operand that is empty or "0" is removed entirely, along with the operator,
            ' and input returns to TextBox1.
            If lbl2 = True And (TextBox2.Text = "0" Or TextBox2.Text = "") Then
                TextBox2.Text = ""
                val2 = 0
                lbl1 = True
                lbl2 = False
                sym.Text = ""
                Return
            End If


            ' Emptying "0" here lets the block below restore it, so "0" stays "0" rather than
            ' being trimmed.
            If lbl1 = True And TextBox1.Text = "0" Then
                TextBox1.Text = ""
            End If
            If lbl1 = True Then
                If Len(TextBox1.Text) >= 1 Then
                    TextBox1.Text = Mid(TextBox1.Text, 1, Len(TextBox1.Text) - 1)
                End If
            End If
            If lbl2 = True Then
                If Len(TextBox2.Text) >= 1 Then
                    TextBox2.Text = Mid(TextBox2.Text, 1, Len(TextBox2.Text) - 1)
                End If
            End If
            'Set to 0 If Blank
            If lbl1 = True Then
                If Len(TextBox1.Text) = 0 Then
                    TextBox1.Text = "0"
                    val1 = 0
                End If
            End If
            If lbl2 = True Then
                If Len(TextBox2.Text) = 0 Then
                    TextBox2.Text = "0"
                    val2 = 0
                End If
            End If
        ElseIf eq = True Then
            ' A shown result first becomes the first operand, and then one character is trimmed.
            ' For example, "123" becomes "12", and "5" becomes "0".
            TextBox1.Text = TextBox3.Text
            val1 = Val(TextBox1.Text)
            sym.Text = ""
            val2 = 0
            TextBox2.Text = ""
            TextBox3.Text = ""
            lbl1 = True
            lbl2 = False
            eq = False

            If TextBox1.Text = "" Then
                Return
            ElseIf TextBox1.Text = "0" Then
                Return
            End If
            If Len(TextBox1.Text) >= 1 Then
                TextBox1.Text = Mid(TextBox1.Text, 1, Len(TextBox1.Text) - 1)
            End If
            If Len(TextBox1.Text) = 0 Then
                TextBox1.Text = "0"
                val1 = 0
            End If
        End If

    End Sub
    ''' <summary>
    ''' Negates the active value with Val, which reads only the leading number. For example, "7.5"
    ''' becomes "-7.5", and a second call gives "7.5".
    ''' </summary>
    Private Sub changesign()
        If eq = True Then
            val1 = -Val(TextBox3.Text)
            TextBox1.Text = val1
            val2 = 0
            TextBox2.Text = ""
            sym.Text = ""
            TextBox3.Text = ""
            eq = False
            lbl1 = True
            lbl2 = False
            Return
        End If
        If lbl1 = True Then
            ' An empty field is left as is, rather than being turned into "0" by Val.
            If TextBox1.Text = "" Then
                Return
            Else
                val1 = -Val(TextBox1.Text)
                TextBox1.Text = val1
            End If
        End If
        If lbl2 = True Then
            If TextBox2.Text = "" Then
                Return
            Else
                val2 = -Val(TextBox2.Text)
                TextBox2.Text = val2
            End If
        End If
    End Sub
    ''' <summary>
    ''' Raises the active value to an exponent chosen in the Power dialog. The dialog reports
    ''' through My.Settings: PwrCancel marks a cancel and Power holds the exponent.
    ''' </summary>
    Private Sub dop2()
        Power.ShowDialog()
        If My.Settings.PwrCancel = True Then
            ' Resetting the flag keeps the next call from being read as cancelled as well.
            My.Settings.PwrCancel = False
            Return
        End If
        If eq = True Then
            ' For example, a result of 3 with Power 2 gives 9, which becomes the new first
            ' operand.
            val1 = Math.Pow(Val(TextBox3.Text), My.Settings.Power)
            TextBox1.Text = val1
            val2 = 0
            TextBox2.Text = ""
            sym.Text = ""
            TextBox3.Text = ""
            eq = False
            lbl1 = True
            lbl2 = False
            Return
        End If
        If lbl1 = True Then
            val1 = Math.Pow(Val(TextBox1.Text), My.Settings.Power)
            TextBox1.Text = val1
        End If
        If lbl2 = True Then
            val2 = Math.Pow(Val(TextBox2.Text), My.Settings.Power)
            TextBox2.Text = val2
        End If
    End Sub
End Class
