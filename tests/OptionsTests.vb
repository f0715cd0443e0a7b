'The Options dialog and the language files.
<Collection("UI")>
Public Class OptionsTests

    Private Shared Function TempFile(ByVal name As String) As String
        ' The paths lie in the user's temp folder, so files there can remain from earlier runs.
        Return IO.Path.Combine(IO.Path.GetTempPath(), name)
    End Function

    'A language file in import()'s line order.
    Private Shared Function LanguageFile(ByVal name As String) As String
        ' Writes name.ini as a "5.1" line followed by T1 to T107, 108 lines in all, so each
        ' translated text shows the line it came from. Any copy beside the program is deleted, so
        ' an import has to make its own.
        Dim folder = TempFile("zalvatix-lang")
        IO.Directory.CreateDirectory(folder)
        Dim lang = IO.Path.Combine(folder, name & ".ini")
        IO.File.WriteAllLines(lang, {"5.1"}.Concat(Enumerable.Range(1, 107).Select(Function(i) "T" & i)).ToArray)
        IO.File.Delete(IO.Path.Combine(Application.StartupPath, name & ".ini"))
        Return lang
    End Function

    Private Shared Sub ShowOptions(ByVal drive As Action(Of Options))
        ' The Options cast happens inside the driver, which runs while the dialog opened by
        ' optionbut is showing.
        Dialogs.Enqueue(Sub(f) drive(CType(f, Options)))
        Calc.optionbut.PerformClick()
    End Sub

    <Fact>
    Public Sub Save_StoresAndAppliesAChangedBoxButCancelDoesNot()
        Run(Sub()
                Fresh()
                Settings.tips = True
                ShowOptions(Sub(o)
                                o.CheckBox5.Checked = False
                                ' Button2 discards the unchecked box, so tips stays on.
                                o.Button2.PerformClick()
                            End Sub)
                Assert.True(Settings.tips)
                ShowOptions(Sub(o)
                                ' Reopened, the box shows the stored value again, not the change
                                ' that was discarded.
                                Assert.True(o.CheckBox5.Checked)
                                o.CheckBox5.Checked = False
                                ' Button1 stores the change and applies it at once, so the tool
                                ' tips turn inactive.
                                o.Button1.PerformClick()
                            End Sub)
                Assert.False(Settings.tips)
                Assert.False(Calc.ToolTip11.Active)
                Assert.Contains("Settings successfully saved", Messages)
                ' Settings carry over between tests, so tips is put back.
                Settings.tips = True
            End Sub)
    End Sub

    <Fact>
    Public Sub Reset_AskedFirst_PutsTheDefaultsBack()
        Run(Sub()
                Fresh()
                Settings.Shortcuts = False
                ' Yes confirms the reset question. Button3 then brings back the defaults,
                ' Shortcuts among them, and exactly these two messages appear in this order.
                Answers.Enqueue("Yes")
                ShowOptions(Sub(o) o.Button3.PerformClick())
                Assert.True(Settings.Shortcuts)
                Assert.Equal(New String() {"Would you really like to reset the options?", "You should restart the application!"}, Messages.ToArray)
            End Sub)
    End Sub

    <Fact>
    Public Sub BackupThenRestore_BringsAChangedSettingBack()
        Run(Sub()
                Fresh()
                Dim file = TempFile("zalvatix-settings.txt")
                Settings.tray = False
                Settings.rectime = "7000"
                ' The file dialogs are never shown. FileName is set and OnFileOk is raised
                ' directly, so the backup and restore handlers run without user input.
                Forms.Options.SaveFileDialog1.FileName = file
                Raise(Forms.Options.SaveFileDialog1, "OnFileOk", New ComponentModel.CancelEventArgs())
                ' The settings are changed after the backup so the restore has something to bring
                ' back.
                Settings.tray = True
                Settings.rectime = "5000"
                Forms.Options.OpenFileDialog1.FileName = file
                Raise(Forms.Options.OpenFileDialog1, "OnFileOk", New ComponentModel.CancelEventArgs())
                Assert.False(Settings.tray)
                Assert.Equal("7000", Settings.rectime)
                Assert.Contains("Settings successfully loaded", Messages)
                ' Both values are put back for later tests.
                Settings.tray = True
                Settings.rectime = "5000"
            End Sub)
    End Sub

    <Fact>
    Public Sub LanguageFiles_ImportedThroughTheOpenMenuAndChosenInOptions()
        Run(Sub()
                Fresh()
                'A language file and a message file in imp_msg()'s line order beside it.
                Dim lang = LanguageFile("Test")
                Dim msgs = IO.Path.Combine(IO.Path.GetDirectoryName(lang), "Msg Test.ini")
                ' The message file holds 41 lines after the version, M1 to M41, so the division by
                ' zero later must show M13, its thirteenth text.
                IO.File.WriteAllLines(msgs, {"5.1"}.Concat(Enumerable.Range(1, 41).Select(Function(i) "M" & i)).ToArray)
                Dim besideProgram = {"Test.ini", "Msg Test.ini"}.Select(Function(n) IO.Path.Combine(Application.StartupPath, n)).ToArray
                ' Both copies beside the program are removed so the imports must create them.
                For Each f In besideProgram
                    IO.File.Delete(f)
                Next
                Try
                    Calc.OpenFileDialog3.FileName = lang
                    Raise(Calc.OpenFileDialog3, "OnFileOk", New ComponentModel.CancelEventArgs())
                    ' GroupBox5 gets T2, and the title gets T1 plus the version. The language
                    ' becomes Test, and the file is copied beside the program.
                    Assert.Equal("T2", Calc.GroupBox5.Text)
                    Assert.Equal("T1 5.1", Calc.Text)
                    Assert.Equal("Test", Settings.Language)
                    Assert.True(IO.File.Exists(besideProgram(0)))
                    'English's question about the message file beside it.
                    Assert.Contains("A message box translation has been found beside this file, would you like to import it too?", Messages)
                    ' Importing the message file makes a division by zero report M13.
                    Calc.OpenFileDialog4.FileName = msgs
                    Raise(Calc.OpenFileDialog4, "OnFileOk", New ComponentModel.CancelEventArgs())
                    Keys("C", "8", "/", "0", "=")
                    Assert.Contains("M13", Messages)
                    ShowOptions(Sub(o)
                                    ' Options lists English and the imported language. Selecting
                                    ' one applies its texts to the calculator at once, while the
                                    ' dialog is still open.
                                    Assert.Equal(New Object() {"English", "Test"}, o.ListBox1.Items.Cast(Of Object).ToArray)
                                    o.ListBox1.SelectedItem = "English"
                                    Assert.Equal("Screen", Calc.GroupBox5.Text)
                                    Assert.Equal("Language:", o.Label1.Text)
                                    ' Selecting English restores the texts on buttons, menus and
                                    ' Options' own controls alike.
                                    Assert.Equal(New String() {"Tangent", "Import A Language File", "Add A Message Box Translation", "Misc.", "Add A Message Box Translation", "Save every", "milliseconds", "Enable File Recovery"},
                                                 {Calc.Button22.Text, Calc.ToolStripMenuItem5.Text, Calc.AddAMessageBoxTranslationToolStripMenuItem.Text, Calc.miscmenu.Text, o.Button9.Text, o.Label3.Text, o.Label4.Text, o.CheckBox6.Text})
                                    o.ListBox1.SelectedItem = "Test"
                                    Assert.Equal("T2", Calc.GroupBox5.Text)
                                    o.ListBox1.SelectedItem = "English"
                                    ' After Button2, English stays applied, including the division
                                    ' message.
                                    o.Button2.PerformClick()
                                End Sub)
                    Assert.Equal("Screen", Calc.GroupBox5.Text)
                    Assert.Equal("Cannot divide by zero!", Calc.div_zero)
                Finally
                    ' The Finally removes the copies and resets both text sets to English even
                    ' when an assertion fails, so later tests start in English.
                    For Each f In besideProgram
                        IO.File.Delete(f)
                    Next
                    Calc.English()
                    Calc.msg_english()
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub LanguageFiles_ReimportingTheCopyBesideTheProgramKeepsIt()
        Run(Sub()
                Fresh()
                Dim lang = LanguageFile("Again")
                Dim msgs = IO.Path.Combine(Application.StartupPath, "Msg Again.ini")
                ' The file already sits beside the program, so the import copies it onto itself.
                ' Both files must still exist afterwards.
                IO.File.Copy(lang, IO.Path.Combine(Application.StartupPath, "Again.ini"))
                IO.File.WriteAllLines(msgs, {"5.1"}.Concat(Enumerable.Range(1, 41).Select(Function(i) "M" & i)).ToArray)
                Try
                    ' A Yes is queued ahead of each of the two imports.
                    Answers.Enqueue("Yes")
                    Calc.OpenFileDialog3.FileName = IO.Path.Combine(Application.StartupPath, "Again.ini")
                    Raise(Calc.OpenFileDialog3, "OnFileOk", New ComponentModel.CancelEventArgs())
                    Assert.Equal("T2", Calc.GroupBox5.Text)
                    Answers.Enqueue("Yes")
                    Calc.OpenFileDialog4.FileName = msgs
                    Raise(Calc.OpenFileDialog4, "OnFileOk", New ComponentModel.CancelEventArgs())
                    Assert.Equal("M13", Calc.div_zero)
                    Assert.True(IO.File.Exists(msgs) And IO.File.Exists(IO.Path.Combine(Application.StartupPath, "Again.ini")))
                Finally
                    IO.File.Delete(msgs)
                    IO.File.Delete(IO.Path.Combine(Application.StartupPath, "Again.ini"))
                    Calc.English()
                    Calc.msg_english()
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub LanguageFiles_AFileWithoutAMessageFileBesideItAsksNothingAboutOne()
        Run(Sub()
                Fresh()
                Dim lang = LanguageFile("Alt")
                Try
                    Calc.OpenFileDialog3.FileName = lang
                    ' With no Msg Alt.ini beside the file, the only message is the import's
                    ' success.
                    Raise(Calc.OpenFileDialog3, "OnFileOk", New ComponentModel.CancelEventArgs())
                    Assert.Equal("Alt", Settings.Language)
                    Assert.Equal(New String() {"The language file has been successfully imported"}, Messages.ToArray)
                Finally
                    IO.File.Delete(IO.Path.Combine(Application.StartupPath, "Alt.ini"))
                    Calc.English()
                End Try
            End Sub)
    End Sub
End Class
