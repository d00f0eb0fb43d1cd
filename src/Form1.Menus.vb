Partial Public Class Form1

    Public version As String = "v5.6"
    Public skinarr As New ArrayList
    ''' <summary>
    ''' True while OverrideDefaultImages swaps the skin images, so the hover handlers leave them.
    ''' </summary>
    Public bNoSwapImage As Boolean
    ''' <summary>
    ''' Skin images used when ThemeSelection is not "Default". The hover handlers below use
    ''' btbuttonhover and btstaticbutton in place of My.Resources.Image3 and Image2.
    ''' </summary>
    Public btpreview As Bitmap
    Public btbackground As Bitmap
    Public btstaticbutton As Bitmap
    Public btbuttonhover As Bitmap
    Public btmaindropdownicon As Bitmap
    Public btexpandmenusicon As Bitmap
    Public btselectoptionicon As Bitmap
    Public btexitbcsmcicon As Bitmap

    ''' <summary>
    ''' Checks the Form2 radio button of the mode from options.ini, so SaveSettings3 saves it back,
    ''' and shows that mode through its menu handler.
    ''' </summary>
    Public Sub HandleModeSelection(ByVal mode As String)
        ' The mode name must match exactly, case included. An empty, unknown or differently cased
        ' value falls through to the Else branch and gives BCSMC mode.
        If mode = "Fast BCSMC" Then
            Form2.RadioButton4.Checked = True
            ' The mode handlers use neither sender nor e, so calling them directly with Me and
            ' EventArgs.Empty shows the mode just as a menu click does.
            FastBCSMCToolStripMenuItem_Click(Me, EventArgs.Empty)
        ElseIf mode = "Plugin Editor" Then
            Form2.RadioButton5.Checked = True
            PluginEditorToolStripMenuItem_Click(Me, EventArgs.Empty)
        ElseIf mode = "BCMP Fixer" Then
            Form2.RadioButton6.Checked = True
            BCMPFixerToolStripMenuItem_Click(Me, EventArgs.Empty)
        Else
            Form2.RadioButton3.Checked = True
            BCSMCToolStripMenuItem_Click(Me, EventArgs.Empty)
        End If
    End Sub

    ''' <summary>
    ''' Hover and leave swap the button images the way AboutBox1's OKButton handlers do.
    ''' </summary>
    Private Sub MainButtons_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Command1.MouseHover, Command2.MouseHover, Command3.MouseHover, Command4.MouseHover, Command5.MouseHover, Button11.MouseHover, _
        Command1.MouseMove, Command2.MouseMove, Command3.MouseMove, Command4.MouseMove, Command5.MouseMove, Button11.MouseMove
        ' MouseMove is also in the Handles list, so the hover image is set as soon as the pointer
        ' moves over a button, not only after it rests there. The flag is tested first so that
        ' nothing is swapped while it is set.
        If bNoSwapImage Then Exit Sub
        If ThemeSelection = "Default" Then
            ' sender is cast to Button, so each control in both Handles lists must be a Button or
            ' the cast throws.
            CType(sender, Button).BackgroundImage = My.Resources.Image3
        Else
            CType(sender, Button).BackgroundImage = btbuttonhover
        End If
    End Sub

    Private Sub MainButtons_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Command1.MouseLeave, Command2.MouseLeave, Command3.MouseLeave, Command4.MouseLeave, Command5.MouseLeave, Button11.MouseLeave
        If bNoSwapImage Then Exit Sub
        If ThemeSelection = "Default" Then
            CType(sender, Button).BackgroundImage = My.Resources.Image2
        Else
            CType(sender, Button).BackgroundImage = btstaticbutton
        End If
    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        AboutBox1.Show()
    End Sub

    Private Sub ExitBCSMCToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitBCSMCToolStripMenuItem.Click
        ' The menu item reuses Command1's click handler, so the menu and the button exit through
        ' the same path.
        Command1_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Shows a child form from opacity 0; its timer then fades it in.
    ''' </summary>
    Private Sub ShowFadingIn(ByVal child As Form, ByVal fader As Timer)
        ' Opacity is set to 0 before Show so the form never appears at its earlier opacity.
        ' Calling this on a form that is already shown restarts its fade from 0.
        child.Opacity = 0
        child.Show()
        fader.Enabled = True
    End Sub

    ''' <summary>
    ''' One tick of a child form's fade-in, to the same ceilings as Timer1_Tick.
    ''' </summary>
    Private Sub FadeIn(ByVal child As Form, ByVal fader As Timer)
        ' CheckBox1 is read on every tick, so toggling it during a fade changes both the step and
        ' the ceiling for the ticks that remain.
        If CheckBox1.Checked = True Then
            child.Opacity += 0.04
            If child.Opacity >= 0.85 Then
                fader.Enabled = False
                child.Opacity = 0.85
            End If
        Else
            child.Opacity += 0.05
            If child.Opacity >= 1 Then fader.Enabled = False
        End If
    End Sub

    Private Sub BCSMCOptionsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BCSMCOptionsToolStripMenuItem.Click
        ' Each child form has its own timer: Form2 with Timer3, Form3 with Timer4, Form4 with
        ' Timer5 and Form5 with Timer6. The Tick handlers below must pass the same pair, or one
        ' form would be faded while another form's timer is stopped.
        ShowFadingIn(Form2, Timer3)
    End Sub

    Private Sub BCModUnpackerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BCModUnpackerToolStripMenuItem.Click
        ShowFadingIn(Form3, Timer4)
    End Sub

    Private Sub SoundDefPluginToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SoundDefPluginToolStripMenuItem.Click
        ShowFadingIn(Form4, Timer5)
    End Sub

    Private Sub BackupBCToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BackupBCToolStripMenuItem.Click
        ShowFadingIn(Form5, Timer6)
    End Sub

    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        FadeIn(Form2, Timer3)
    End Sub

    Private Sub Timer4_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer4.Tick
        FadeIn(Form3, Timer4)
    End Sub

    Private Sub Timer5_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer5.Tick
        FadeIn(Form4, Timer5)
    End Sub

    Private Sub Timer6_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer6.Tick
        FadeIn(Form5, Timer6)
    End Sub

    ''' <summary>
    ''' The fourth mode: only the menu, the title labels, the transparency box, Exit and Button11
    ''' stay shown.
    ''' </summary>
    Private Sub PluginEditorToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PluginEditorToolStripMenuItem.Click
        ' Unlike the BCSMC handler, this one clears no text fields, so entries in the hidden BCSMC
        ' fields survive until BCSMC mode is chosen again.
        Opacity = 0
        Form2.Opacity = 0
        Form3.Opacity = 0
        AboutBox1.Opacity = 0
        Form4.Opacity = 0
        Form5.Opacity = 0
        ' Timer1 then raises all six forms together from 0; Timer1_Tick sets the step and the
        ' ceiling.
        Timer1.Enabled = True
        ' The heading shows lngarr entry 156. The other three modes use 139, 140 and 141.
        ModeSelectionToolStripMenuItem.Text = lngarr(156).ToString
        ' Only controls placed directly on the form are visited. A control inside a container such
        ' as GroupBox1 keeps its own Visible value but is hidden along with its hidden parent. Any
        ' top-level control not named in this test is hidden in this mode.
        For Each c As Control In Controls
            c.Visible = c Is MenuStrip1 Or c Is Label1 Or c Is Label2 Or c Is CheckBox1 Or c Is Command1 Or c Is Button11
        Next
    End Sub

    ''' <summary>
    ''' Picks a plugin in the ships folder, as DoBrowseForText1 picks a file, and opens it in the
    ''' system's editor for .py files.
    ''' </summary>
    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        Dim OFDBrowse As OpenFileDialog = New OpenFileDialog
        With OFDBrowse
            ' If this folder text is empty or does not name an existing folder, the dialog picks
            ' its own starting folder.
            .InitialDirectory = Form2.TextBox1.Text
            ' RestoreDirectory puts the process's current directory back when the dialog closes,
            ' so relative paths used elsewhere are not changed by browsing.
            .RestoreDirectory = True
            .CheckFileExists = True
            .Filter = "Python|*.py"
            .Title = lngarr(85).ToString
            If .ShowDialog() = DialogResult.OK Then
                ' Mono opens no document through the shell: there xdg-open, the desktop's own
                ' opener, starts the editor.
                If Environment.OSVersion.Platform = PlatformID.Unix Then
                    ' The quotes keep a path that contains spaces as one argument. Backslashes
                    ' become forward slashes, the separator Unix paths use.
                    Process.Start("xdg-open", Chr(34) & .FileName.Replace("\", "/") & Chr(34))
                Else
                    ' On Windows the shell opens the file with whatever program is associated with
                    ' .py files.
                    Process.Start(.FileName)
                End If
            End If
        End With
    End Sub

    Private Sub BCFoundationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BCFoundationToolStripMenuItem.Click
        ' Each help item shows a message box whose text is an even lngarr entry and whose title is
        ' the odd entry just before it. The pairs run from 157/158 here to 173/174 in
        ' UpdatesToolStripMenuItem_Click.
        MsgBox(lngarr(158).ToString, MsgBoxStyle.Information, lngarr(157).ToString)
    End Sub

    Private Sub QBDescFixToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles QBDescFixToolStripMenuItem.Click
        MsgBox(lngarr(160).ToString, MsgBoxStyle.Information, lngarr(159).ToString)
    End Sub

    Private Sub NanoFX2FixToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NanoFX2FixToolStripMenuItem.Click
        MsgBox(lngarr(162).ToString, MsgBoxStyle.Information, lngarr(161).ToString)
    End Sub

    Private Sub LegalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LegalToolStripMenuItem.Click
        MsgBox(lngarr(164).ToString, MsgBoxStyle.Information, lngarr(163).ToString)
    End Sub

    Private Sub ManualToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ManualToolStripMenuItem.Click
        MsgBox(lngarr(166).ToString, MsgBoxStyle.Information, lngarr(165).ToString)
    End Sub

    Private Sub ReadmeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReadmeToolStripMenuItem.Click
        MsgBox(lngarr(168).ToString, MsgBoxStyle.Information, lngarr(167).ToString)
    End Sub

    Private Sub HomepageToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HomepageToolStripMenuItem.Click
        MsgBox(lngarr(170).ToString, MsgBoxStyle.Information, lngarr(169).ToString)
    End Sub

    Private Sub SupportToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SupportToolStripMenuItem.Click
        MsgBox(lngarr(172).ToString, MsgBoxStyle.Information, lngarr(171).ToString)
    End Sub

    Private Sub UpdatesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpdatesToolStripMenuItem.Click
        MsgBox(lngarr(174).ToString, MsgBoxStyle.Information, lngarr(173).ToString)
    End Sub

End Class
