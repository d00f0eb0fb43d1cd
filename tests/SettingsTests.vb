''' <summary>The extra-option boxes and the three settings files read at start.</summary>
Public Class SettingsTests
    <Fact>
    Public Sub OptionBoxesShowTheirFieldsAndComeBackAtTheNextStart()
        ' Files are reset once only, so the second start reads what the first one wrote.
        ResetProgramFiles()
        OnUiThread(Sub()
                       Dim main = StartProgram()
                       Assert.False(main.Text6.Visible)
                       ClickOn(main.Check1)
                       Assert.True(main.Text6.Visible)
                       ClickOn(main.Check3)
                       Assert.True(main.Text16.Visible)
                       ClickOn(main.Check3)
                       Assert.False(main.Text16.Visible)
                       ' CheckBox1 sets both the main window and Form2 to 85% opacity.
                       ClickOn(main.CheckBox1)
                       Assert.Equal(0.85, main.Opacity, 2)
                       Assert.Equal(0.85, Forms.Form2.Opacity, 2)
                       ' The first and fifth lines hold Check1 and CheckBox1. Check3 was ticked
                       ' twice, so its state is back to False.
                       Assert.Equal({"True", "False", "False", "False", "True", "Default", "No"}, ProgramLines("settings.ini"))
                   End Sub)
        OnUiThread(Sub()
                       Dim main = StartProgram()
                       Assert.True(main.Check1.Checked)
                       Assert.True(main.Text6.Visible)
                       Assert.False(main.Check3.Checked)
                       ' The saved 0.85 caps the fade-in, so opacity ends there rather than at 1.
                       Assert.True(PumpUntil(Function() Not main.Timer1.Enabled))
                       Assert.Equal(0.85, main.Opacity, 2)
                       ' On a normal second start only the skins message is shown.
                       Assert.Equal({"Skins: No skins folder was found, so the default look is used."}, Shown)
                   End Sub)
    End Sub

    <Fact>
    Public Sub DamagedSettingsAreResetWithTheirMessages()
        ResetProgramFiles()
        Dim game = ProgramFile("game")
        Directory.CreateDirectory(game)
        ' Each file holds one bad value: a missing ships folder, an extra line in parameters.cfg,
        ' and in options.ini an unknown language plus a game folder without stbc.exe.
        File.WriteAllLines(ProgramFile("settings.ini"), {"True", "True", "False", "False", "False", "/no/such/ships", "Yes"})
        File.WriteAllLines(ProgramFile("parameters.cfg"), {"Default", "Nothing", "extra"})
        File.WriteAllLines(ProgramFile("options.ini"), {"False", "Default", game, "BCSMC", "Klingon", "Default"})
        OnUiThread(Sub()
                       Dim main = StartProgram()
                       Assert.Contains("Reverting To English Language: Selected language not found.", Shown)
                       Assert.Contains("Folder Not Found: The ships folder does not exist, so the default ships folder is used.", Shown)
                       Assert.Contains("Unpacker Settings: parameters.cfg was damaged and has been written again with the default settings.", Shown)
                       Assert.Contains("Game Folder: The game folder must be an existing folder that holds stbc.exe.", Shown)
                       Assert.Equal("English", Forms.Form2.ListBox1.SelectedItem)
                       ' Only the bad entries are replaced, and the other lines keep their values.
                       Assert.Equal({"True", "True", "False", "False", "False", "Default", "Yes"}, ProgramLines("settings.ini"))
                       Assert.Equal({"Default", "Nothing"}, ProgramLines("parameters.cfg"))
                       Assert.Equal({"False", "Default", "None", "BCSMC", "English", "Default"}, ProgramLines("options.ini"))
                       ' With no valid game folder, options.ini stores None and Form5's box shows
                       ' the lngarr(96) text.
                       Assert.Equal(main.lngarr(96), Forms.Form5.TextBox1.Text)
                   End Sub)
        File.WriteAllText(Path.Combine(game, "stbc.exe"), "")
        ' Once stbc.exe exists, the same folder is accepted and Fast BCSMC mode is restored. The
        ' single message left is the skins message.
        File.WriteAllLines(ProgramFile("options.ini"), {"True", "Default", game, "Fast BCSMC", "English", "Default"})
        OnUiThread(Sub()
                       Dim main = StartProgram()
                       Assert.Equal("Mode: Fast BCSMC", main.ModeSelectionToolStripMenuItem.Text)
                       Assert.True(Forms.Form2.RadioButton4.Checked)
                       Assert.Equal(game, Forms.Form5.TextBox1.Text)
                       Assert.True(Forms.Form5.CheckBox1.Checked)
                       Assert.Single(Shown)
                   End Sub)
        Directory.Delete(game, True)
    End Sub
    <Fact>
    Public Sub SettingsFilesThatCannotBeReadOrWrittenKeepTheDefaults()
        ResetProgramFiles()
        Dim names = {"settings.ini", "parameters.cfg", "options.ini"}
        For Each name In names
            ' A folder with the file's name makes every read and write of that file fail.
            Directory.CreateDirectory(ProgramFile(name))
        Next
        Try
            OnUiThread(Sub()
                           Dim main = StartProgram()
                           ' Skip(1) passes over the first message. Each file then gives one
                           ' failure message, with the lngarr texts 103, 106 and 109, and the
                           ' folder boxes keep their defaults.
                           Assert.Equal({"Settings: " & main.lngarr(103), "Unpacker Settings: " & main.lngarr(106), "Options: " & main.lngarr(109)}, Shown.Skip(1))
                           Assert.Equal(ProgramDir & "\scripts\Custom\Ships\", Forms.Form2.TextBox1.Text)
                           Assert.Equal(ProgramDir & "\unpacked\", Forms.Form3.TextBox1.Text)
                       End Sub)
        Finally
            For Each name In names
                Directory.Delete(ProgramFile(name))
            Next
        End Try
        WriteDefaultSettings()
        ' Opening with FileShare.None locks these two files against the program. The expected
        ' lngarr 102 and 105 texts differ from the folder case, and options.ini stays free, so no
        ' Options message is expected.
        Using settings = New FileStream(ProgramFile("settings.ini"), FileMode.Open, FileAccess.Read, FileShare.None),
              parameters = New FileStream(ProgramFile("parameters.cfg"), FileMode.Open, FileAccess.Read, FileShare.None)
            OnUiThread(Sub()
                           Dim main = StartProgram()
                           Assert.Equal({"Settings: " & main.lngarr(102), "Unpacker Settings: " & main.lngarr(105)}, Shown.Skip(1))
                       End Sub)
        End Using
    End Sub
End Class
