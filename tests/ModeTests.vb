''' <summary>The modes of the main window, the BCMP Fixer and the Fast BCSMC list.</summary>
Public Class ModeTests
    ''' <summary>
    ''' Expects Opacity below 0.5 right after a mode switch and 1 once Timer1 stops, so Timer1 is
    ''' treated here as the fade-in timer that each menu mode restarts.
    ''' </summary>
    <Fact>
    Public Sub MenuModesShowTheirControlsAndFadeIn()
        OnUiThread(Sub()
                       ResetProgramFiles()
                       Dim main = StartProgram()
                       ' Waits for the start-up fade to finish, so the low opacity seen after the
                       ' menu click comes from the new fade and not the first one.
                       PumpUntil(Function() Not main.Timer1.Enabled)
                       main.FastBCSMCToolStripMenuItem.PerformClick()
                       Assert.Equal("Mode: Fast BCSMC", main.ModeSelectionToolStripMenuItem.Text)
                       Assert.True(main.Button8.Visible)
                       Assert.False(main.Text1.Visible)
                       Assert.True(main.Opacity < 0.5)
                       Assert.True(PumpUntil(Function() Not main.Timer1.Enabled))
                       ' The precision argument rounds both values to two decimals, so a final
                       ' opacity such as 0.999 still counts as 1.
                       Assert.Equal(1, main.Opacity, 2)
                       main.BCMPFixerToolStripMenuItem.PerformClick()
                       Assert.Equal("Mode: BCMP Fixer", main.ModeSelectionToolStripMenuItem.Text)
                       Assert.True(main.Button1.Visible)
                       ' In BCMP Fixer mode Button2 stays disabled until a folder has been picked
                       ' with Button1, as the fixer test below shows.
                       Assert.False(main.Button2.Enabled)
                       Assert.False(main.Button8.Visible)
                       main.BCSMCToolStripMenuItem.PerformClick()
                       Assert.Equal("Mode: BCSMC", main.ModeSelectionToolStripMenuItem.Text)
                       Assert.True(main.Text1.Visible)
                       Assert.False(main.Button1.Visible)
                   End Sub)
    End Sub

    <Fact>
    Public Sub TheCloseBoxFadesTheWindowsOut()
        OnUiThread(Sub()
                       ResetProgramFiles()
                       Dim main = StartProgram()
                       PumpUntil(Function() Not main.Timer1.Enabled)
                       ' Close is expected to start Timer2 instead of disposing the form at once,
                       ' so the window stays alive while it fades.
                       main.Close()
                       Assert.False(main.IsDisposed)
                       Assert.True(main.Timer2.Enabled)
                       Pump(100)
                       ' Timer2 is stopped after about 100 ms of pumping, so the fade cannot run
                       ' to its end while the test still checks the form; only a drop below full
                       ' opacity is required.
                       main.Timer2.Enabled = False
                       Assert.True(main.Opacity < 1)
                   End Sub)
    End Sub

    <Fact>
    Public Sub ExitFadesOutAndEndsTheProgram()
        ResetProgramFiles()
        WriteDefaultSettings()
        ' Exit is checked in a separate process because the test waits up to 20 seconds for that
        ' process to end.
        Using program = StartOwnProcess("")
            Try
                ' The Skins message appears on every start without a skins folder, so it must be
                ' answered before the Exit item can be reached.
                Assert.True(AnswerWindow(program, "Skins"))
                ' Uses xdotool to click 5 pixels in from the top-left corner of the Exit window.
                Xdotool("mousemove --window " & FindWindow(program, "Exit") & " 5 5 click 1")
                Assert.True(program.WaitForExit(20000))
            Finally
                ' Kills a process that is still running, so a failed run leaves no program behind.
                If Not program.HasExited Then program.Kill()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub FixMyInstallationRenamesTheDisabledPlugins()
        OnUiThread(Sub()
                       ResetProgramFiles()
                       Dim folder = ProgramFile(Path.Combine("scripts", "mods"))
                       Directory.CreateDirectory(folder)
                       ' Two .Disabled files, one of which already has a .py twin, plus a .txt
                       ' file the fixer must not touch.
                       For Each name In {"a.Disabled", "b.Disabled", "c.txt", "a.py"}
                           File.WriteAllText(Path.Combine(folder, name), name)
                       Next
                       Dim main = StartProgram()
                       main.BCMPFixerToolStripMenuItem.PerformClick()
                       Picks.Enqueue(folder)
                       ClickOn(main.Button1)
                       Assert.Equal(folder, main.RichTextBox1.Text)
                       Assert.True(main.Button2.Enabled)
                       ClickOn(main.Button2)
                       ' The expected folder after the fix: b.Disabled becomes b.py, a.Disabled
                       ' stays because a.py already exists, and c.txt is left alone. OrderBy makes
                       ' the check independent of the order GetFiles returns.
                       Assert.Equal({"a.Disabled", "a.py", "b.py", "c.txt"}, Directory.GetFiles(folder).Select(Function(f) Path.GetFileName(f)).OrderBy(Function(f) f))
                       Assert.Equal("a.py", File.ReadAllText(Path.Combine(folder, "a.py")))
                       ' b.py still holds the text written into b.Disabled, so the file was
                       ' renamed rather than written again.
                       Assert.Equal("b.Disabled", File.ReadAllText(Path.Combine(folder, "b.py")))
                       Dim log = main.ListBox1.Items.Cast(Of String)().ToArray()
                       ' The log holds one three-line block per plugin: "Fixing:", the plugin
                       ' name, then a result. The blocks may come in either order, so b's block is
                       ' found by which name appears first.
                       Assert.Equal({"Fixing:", "Fixing:"}, {log(0), log(3)})
                       Assert.Equal({"a", "b"}, {log(1), log(4)}.OrderBy(Function(n) n))
                       ' Only b, which had no .py twin, reports "Fixed."; a's block ends with some
                       ' other line.
                       Assert.Equal("Fixed.", If(log(1) = "b", log(2), log(5)))
                       Assert.NotEqual("Fixed.", If(log(1) = "a", log(2), log(5)))
                       ' After the fix the folder box shows the lngarr(144) text and Button2 is
                       ' disabled again, so another fix needs a new pick.
                       Assert.Equal(main.lngarr(144), main.RichTextBox1.Text)
                       Assert.False(main.Button2.Enabled)
                   End Sub)
    End Sub

    <Fact>
    Public Sub FastListAddsSelectsAndRemovesRowsInAllThreeLists()
        OnUiThread(Sub()
                       ResetProgramFiles()
                       Dim main = StartProgram()
                       main.FastBCSMCToolStripMenuItem.PerformClick()
                       ' Typing a file name into TextBox1 also fills TextBox3. TextBox3 is then
                       ' cleared so the first add fails with the missing-field message.
                       main.TextBox1.Text = "one"
                       Assert.Equal("one", main.TextBox3.Text)
                       main.TextBox3.Text = ""
                       ClickOn(main.Button8)
                       Assert.Equal("Missing Information: Please fill in the file name, the icon name and the ship name.", Shown.Last())
                       For Each row In {"one", "two"}
                           main.TextBox1.Text = row
                           main.TextBox2.Text = row & "Icon"
                           main.TextBox3.Text = row & " Ship"
                           ClickOn(main.Button8)
                       Next
                       ' A successful add clears the input boxes.
                       Assert.Equal("", main.TextBox1.Text)
                       ClickOn(main.Button10)
                       Assert.Equal("Remove Selected: Please select the row to remove.", Shown.Last())
                       ' The three lists stay in step: selecting an index in one selects it in the
                       ' others and loads that row into the text boxes, whichever list was
                       ' clicked.
                       main.ListBox4.SelectedIndex = 1
                       Assert.Equal(1, main.ListBox2.SelectedIndex)
                       Assert.Equal(1, main.ListBox3.SelectedIndex)
                       Assert.Equal({"two", "twoIcon", "two Ship"}, {main.TextBox1.Text, main.TextBox2.Text, main.TextBox3.Text})
                       main.ListBox3.SelectedIndex = 0
                       Assert.Equal("one", main.TextBox1.Text)
                       ' Removes row 0, the "one" row selected through ListBox3, from all three
                       ' lists.
                       ClickOn(main.Button10)
                       Assert.Equal({"two"}, main.ListBox2.Items.Cast(Of String)())
                       Assert.Equal({"twoIcon"}, main.ListBox3.Items.Cast(Of String)())
                       Assert.Equal({"two Ship"}, main.ListBox4.Items.Cast(Of String)())
                       ' Button9 empties the lists and clears the input boxes.
                       ClickOn(main.Button9)
                       Assert.Empty(main.ListBox2.Items)
                       Assert.Empty(main.ListBox4.Items)
                       Assert.Equal("", main.TextBox1.Text)
                   End Sub)
    End Sub
End Class
