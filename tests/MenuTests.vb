Imports System.Drawing

''' <summary>Form1's menu items, hover images, and the buttons of the forms they open.</summary>
Public Class MenuTests
    ''' <summary>
    ''' Tells images apart by the colour of their top-left pixel, read from the control's background
    ''' bitmap.
    ''' </summary>
    Private Shared Function Colour(b As Control) As Color
        Return DirectCast(b.BackgroundImage, Bitmap).GetPixel(0, 0)
    End Function

    <Fact>
    Public Sub HoverSwapsTheButtonImageUnlessImagesAreBeingSwapped()
        OnUiThread(Sub()
                       ResetProgramFiles()
                       Dim main = StartProgram()
                       ' The colour before hovering is kept so the leave event can be checked to
                       ' restore exactly that image.
                       Dim still = Colour(main.Command2)
                       Raise(main.Command2, "OnMouseHover")
                       ' Hovering puts the Image3 resource on Command2, and the colour must differ
                       ' from the resting one for the check to mean anything.
                       Assert.Equal(ZalneRex.My.Resources.Image3.GetPixel(0, 0), Colour(main.Command2))
                       Assert.NotEqual(still, Colour(main.Command2))
                       Raise(main.Command2, "OnMouseLeave")
                       Assert.Equal(still, Colour(main.Command2))
                       ' With bNoSwapImage set, a mouse move over Button11 must leave its image
                       ' unchanged.
                       main.bNoSwapImage = True
                       Raise(main.Button11, "OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, 1, 1, 0))
                       Assert.Equal(still, Colour(main.Button11))
                   End Sub)
    End Sub

    <Fact>
    Public Sub ASkinChosenInTheOptionsLoadsAtTheNextStart()
        ' The skin files are written before the UI thread starts, so the first start already finds
        ' the Blue skin to list.
        ResetProgramFiles()
        Dim skin = ProgramFile(Path.Combine("skins", "Blue"))
        Directory.CreateDirectory(skin)
        ' Each of the eight images gets a 2×2 png whose first pixel has red 20×i, so every key can
        ' be recognised later: preview 0, background 20, staticbutton 40, buttonhover 60.
        Dim keys = {"preview", "background", "staticbutton", "buttonhover", "maindropdownicon", "expandmenusicon", "selectoptionicon", "exitbcsmcicon"}
        For i = 0 To keys.Length - 1
            Using image As New Bitmap(2, 2)
                image.SetPixel(0, 0, Color.FromArgb(255, 20 * i, 0, 0))
                image.Save(Path.Combine(skin, keys(i) & ".png"), Imaging.ImageFormat.Png)
            End Using
        Next
        ' The skin's ini starts with skinname=Blue and then has one key=file line for each image.
        File.WriteAllLines(Path.Combine(skin, "bcsmcskin.ini"), {"skinname=Blue"}.Concat(keys.Select(Function(k) k & "=" & k & ".png")))
        ' Settings files as a first start leaves them keep the reset message from appearing, so
        ' Shown is asserted empty.
        WriteDefaultSettings()
        OnUiThread(Sub()
                       StartProgram()
                       Assert.Empty(Shown)
                       Forms.Form2.ListBox2.SelectedItem = "Blue"
                       ' Selecting Blue in Form2's skin list and pressing Button4 saves the choice
                       ' to disk for the next start.
                       ClickOn(Forms.Form2.Button4)
                   End Sub)
        ' A second UI thread gets new default form instances, so this start reads its settings
        ' from disk, as a restart would.
        OnUiThread(Sub()
                       Dim main = StartProgram()
                       ' By the red values set above, background (20) paints the main form,
                       ' staticbutton (40) Command2, buttonhover (60) appears on hover, and
                       ' preview (0) shows in Form2's PictureBox1.
                       Assert.Equal(Color.FromArgb(255, 20, 0, 0), Colour(main))
                       Assert.Equal(Color.FromArgb(255, 40, 0, 0), Colour(main.Command2))
                       Raise(main.Command2, "OnMouseHover")
                       Assert.Equal(Color.FromArgb(255, 60, 0, 0), Colour(main.Command2))
                       Assert.Equal(Color.FromArgb(255, 0, 0, 0), DirectCast(Forms.Form2.PictureBox1.Image, Bitmap).GetPixel(0, 0))
                   End Sub)
    End Sub

    <Fact>
    Public Sub OpenedFormsFadeInAndHideOnClose()
        OnUiThread(Sub()
                       ResetProgramFiles()
                       Dim main = StartProgram()
                       ' An opened form starts almost transparent, and Form1's Timer6 raises its
                       ' Opacity until the timer stops at full opacity, checked to two decimals.
                       main.BackupBCToolStripMenuItem.PerformClick()
                       Dim backup = Forms.Form5
                       Assert.True(backup.Visible)
                       Assert.True(backup.Opacity < 0.5)
                       Assert.True(PumpUntil(Function() Not main.Timer6.Enabled))
                       Assert.Equal(1, backup.Opacity, 2)
                       ' Button3 on the backup form hides it.
                       ClickOn(backup.Button3)
                       Assert.False(backup.Visible)
                       main.BCModUnpackerToolStripMenuItem.PerformClick()
                       ' Close goes through the FormClosing handler, which hides the form, so it
                       ' ends hidden but not disposed and can be shown again.
                       Forms.Form3.Close()
                       Assert.False(Forms.Form3.Visible)
                       Assert.False(Forms.Form3.IsDisposed)
                   End Sub)
    End Sub

    <Fact>
    Public Sub SaveInTheOptionsComesBackAtTheNextStart()
        ResetProgramFiles()
        Dim ships = ProgramFile("myships")
        Directory.CreateDirectory(ships)
        OnUiThread(Sub()
                       Dim main = StartProgram()
                       main.BCSMCOptionsToolStripMenuItem.PerformClick()
                       Dim options = Forms.Form2
                       ' The folder is queued for the folder dialog that Button2 opens; Harness
                       ' sets SelectedPath and presses OK.
                       Picks.Enqueue(ships)
                       ClickOn(options.Button2)
                       Assert.Equal(ships, options.TextBox1.Text)
                       options.RadioButton1.Checked = True
                       options.RadioButton6.Checked = True
                       ' After RadioButton1 and RadioButton6 are checked, Button4 saves; the next
                       ' start expects both back and the mode menu item to read BCMP Fixer.
                       ClickOn(options.Button4)
                   End Sub)
        OnUiThread(Sub()
                       Dim main = StartProgram()
                       Dim options = Forms.Form2
                       Assert.Equal(ships, options.TextBox1.Text)
                       Assert.True(options.RadioButton1.Checked)
                       Assert.True(options.RadioButton6.Checked)
                       Assert.Equal("Mode: BCMP Fixer", main.ModeSelectionToolStripMenuItem.Text)
                       ' Button3 replaces the saved folder with the default ships path built from
                       ' the program's folder.
                       ClickOn(options.Button3)
                       Assert.Equal(ProgramDir & "\scripts\Custom\Ships\", options.TextBox1.Text)
                   End Sub)
        ' The non-recursive delete works because nothing was written into the folder.
        Directory.Delete(ships)
    End Sub

    <Fact>
    Public Sub PluginEditorModeStartsFromTheOptionsAndOpensAPlugin()
        ResetProgramFiles()
        ' The fourth line of options.ini holds the mode, so writing Plugin Editor there makes the
        ' program start in that mode.
        File.WriteAllLines(ProgramFile("options.ini"), {"False", "Default", "None", "Plugin Editor", "English", "Default"})
        Dim opener = ProgramFile("opener")
        Directory.CreateDirectory(opener)
        ' A script named xdg-open writes its first argument into a file named opened, so the test
        ' can see which file the program asked to open.
        File.WriteAllText(Path.Combine(opener, "xdg-open"), "#!/bin/sh" & vbLf & "echo ""$1"" > """ & Path.Combine(opener, "opened") & """" & vbLf)
        Process.Start("chmod", "+x " & Path.Combine(opener, "xdg-open")).WaitForExit()
        ' Putting the script's folder first in PATH makes it found before any system xdg-open, and
        ' the change lasts for the rest of the test process.
        Environment.SetEnvironmentVariable("PATH", opener & ":" & Environment.GetEnvironmentVariable("PATH"))
        OnUiThread(Sub()
                       Dim main = StartProgram()
                       Assert.Equal("Mode: Plugin Editor", main.ModeSelectionToolStripMenuItem.Text)
                       Assert.True(Forms.Form2.RadioButton5.Checked)
                       ' In this mode Button11 is shown while Text1 and Button8 are hidden.
                       Assert.True(main.Button11.Visible)
                       Assert.False(main.Text1.Visible)
                       Assert.False(main.Button8.Visible)
                       Dim plugin = ProgramFile(Path.Combine("scripts", "Custom", "Ships", "Edit.py"))
                       Directory.CreateDirectory(Path.GetDirectoryName(plugin))
                       File.WriteAllText(plugin, "import App")
                       ' The path to pick is Form2's folder text with Edit.py appended directly.
                       Picks.Enqueue(Forms.Form2.TextBox1.Text & "Edit.py")
                       ClickOn(main.Button11)
                       ' The script runs as a separate process, so the test waits for the file to
                       ' appear and then pumps 200 ms more before reading it.
                       Assert.True(PumpUntil(Function() File.Exists(Path.Combine(opener, "opened"))))
                       Pump(200)
                       Assert.Equal(plugin, File.ReadAllText(Path.Combine(opener, "opened")).Trim())
                   End Sub)
        Directory.Delete(opener, True)
    End Sub

    <Fact>
    Public Sub BackupAndRestoreNeedAGameFolderWithStbcExe()
        ResetProgramFiles()
        Dim game = ProgramFile("game")
        ' The game folder starts without stbc.exe, so the first backup must be refused and write
        ' no zip.
        Directory.CreateDirectory(Path.Combine(game, "data"))
        File.WriteAllText(Path.Combine(game, "data", "ship.txt"), "saved")
        Dim zip = ProgramFile("backup.zip")
        OnUiThread(Sub()
                       Dim main = StartProgram()
                       main.BackupBCToolStripMenuItem.PerformClick()
                       Dim backup = Forms.Form5
                       backup.TextBox1.Text = game
                       ' The refused click opens no dialog, so this queued pick stays in Picks and
                       ' is used by the second backup click below.
                       Picks.Enqueue(zip)
                       ClickOn(backup.Button4)
                       Assert.Equal("Game Folder: The game folder must be an existing folder that holds stbc.exe.", Shown.Last())
                       Assert.False(File.Exists(zip))
                       File.WriteAllText(Path.Combine(game, "stbc.exe"), "")
                       ClickOn(backup.Button4)
                       Assert.Equal("Backup BC: The game folder has been backed up.", Shown.Last())
                       ' Changing the file after the backup lets the restore prove that it wrote
                       ' the saved content back.
                       File.WriteAllText(Path.Combine(game, "data", "ship.txt"), "changed")
                       Picks.Enqueue(zip)
                       ClickOn(backup.Button5)
                       Assert.Equal("Backup BC: The game folder has been restored.", Shown.Last())
                       Assert.Equal("saved", File.ReadAllText(Path.Combine(game, "data", "ship.txt")))
                       ClickOn(backup.Button2)
                       Assert.Equal(main.lngarr(96), backup.TextBox1.Text)
                   End Sub)
        ' Cleanup runs after the UI thread has joined, outside the forms' lifetime.
        Directory.Delete(game, True)
        File.Delete(zip)
    End Sub

    <Fact>
    Public Sub InformationItemsShowTheirTexts()
        OnUiThread(Sub()
                       ResetProgramFiles()
                       Dim main = StartProgram()
                       ' Each information item opens a message box titled by the item and shows
                       ' its own language entry, 164 for Legal and 174 for Updates.
                       main.LegalToolStripMenuItem.PerformClick()
                       Assert.Equal("Legal: " & main.lngarr(164), Shown.Last())
                       main.UpdatesToolStripMenuItem.PerformClick()
                       Assert.Equal("Updates: " & main.lngarr(174), Shown.Last())
                   End Sub)
    End Sub

    <Fact>
    Public Sub AboutShowsTheVersionAndTheDescription()
        OnUiThread(Sub()
                       ResetProgramFiles()
                       Dim main = StartProgram()
                       main.AboutToolStripMenuItem.PerformClick()
                       Assert.True(Forms.AboutBox1.Visible)
                       ' The About box shows the version and a description that begins with the
                       ' expected text.
                       Assert.Equal("Version 5.6.0.0", Forms.AboutBox1.LabelVersion.Text)
                       Assert.StartsWith("Writes ship menu plugin scripts (.py)", Forms.AboutBox1.TextBoxDescription.Text)
                   End Sub)
    End Sub
End Class
