' Switches the main window between three working modes chosen from a menu. Each mode shows its own
' set of controls and fades every window back in with Timer1, and this file also holds the
' handlers those modes use. One mode renames each *.Disabled file in a chosen folder to a .py name
' and logs every step in ListBox1. Another builds rows across ListBox2 to ListBox4 from TextBox1
' to TextBox3, and those lists stay aligned by index. The folder picked by Button1 reaches Button2
' through the shared field sPath, and all user-facing text comes from lngarr by index.
Imports System.IO
Partial Public Class Form1

    ''' <summary>
    ''' Keeps Text3 a copy of Text1, so any later edit of Text1 overwrites whatever was typed into
    ''' Text3.
    ''' </summary>
    Private Sub Text1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Text1.TextChanged
        Text3.Text = Text1.Text
    End Sub

    ''' <summary>
    ''' While the menu strip is active the mode menu's caption turns black; MenuDeactivate sets it
    ''' back to SkyBlue.
    ''' </summary>
    Private Sub MenuStrip1_MenuActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuStrip1.MenuActivate
        ModeSelectionToolStripMenuItem.ForeColor = Color.Black
    End Sub

    Private Sub MenuStrip1_MenuDeactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuStrip1.MenuDeactivate
        ModeSelectionToolStripMenuItem.ForeColor = Color.SkyBlue
    End Sub

    Private Sub ModeSelectionToolStripMenuItem_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles ModeSelectionToolStripMenuItem.MouseHover
        ModeSelectionToolStripMenuItem.ForeColor = Color.Black
    End Sub

    ''' <summary>
    ''' On leaving the caption it stays black only when both BCSMCToolStripMenuItem1 and
    ''' ExitBCSMCToolStripMenuItem are visible; otherwise it returns to SkyBlue.
    ''' </summary>
    Private Sub ModeSelectionToolStripMenuItem_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ModeSelectionToolStripMenuItem.MouseLeave
        If BCSMCToolStripMenuItem1.Visible = True And ExitBCSMCToolStripMenuItem.Visible = True Then
            ModeSelectionToolStripMenuItem.ForeColor = Color.Black
        Else
            ModeSelectionToolStripMenuItem.ForeColor = Color.SkyBlue
        End If
    End Sub

    ''' <summary>
    ''' Enters the first mode. It clears Text1 to Text17, hides all windows and restarts the
    ''' fade-in, then shows the base controls of this mode. The four optional groups follow Check1
    ''' to Check4, so a box ticked before switching brings its controls back with the mode. Controls
    ''' of the other two modes are hidden.
    ''' </summary>
    Private Sub BCSMCToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BCSMCToolStripMenuItem.Click
        Text1.Text = ""
        Text2.Text = ""
        Text3.Text = ""
        Text4.Text = ""
        Text5.Text = ""
        Text6.Text = ""
        Text7.Text = ""
        Text8.Text = ""
        Text9.Text = ""
        Text10.Text = ""
        Text11.Text = ""
        Text12.Text = ""
        Text13.Text = ""
        Text14.Text = ""
        Text15.Text = ""
        Text16.Text = ""
        Text17.Text = ""
        ' All six windows drop to fully transparent before Timer1 is enabled. Timer1 stops on this
        ' form's Opacity alone, so the windows finish together only because they all start from
        ' the same value.
        Opacity = 0
        Form2.Opacity = 0
        Form3.Opacity = 0
        AboutBox1.Opacity = 0
        Form4.Opacity = 0
        Form5.Opacity = 0
        Timer1.Enabled = True
        ' The menu caption shows the active mode's name, taken from lngarr by index.
        ModeSelectionToolStripMenuItem.Text = lngarr(139).ToString
        Label3.Visible = True
        Label4.Visible = True
        Label5.Visible = True
        Label6.Visible = True
        Label8.Visible = True
        Text1.Visible = True
        Text2.Visible = True
        Text3.Visible = True
        Text4.Visible = True
        Text5.Visible = True
        Command2.Visible = True
        Command3.Visible = True
        Command4.Visible = True
        Command5.Visible = True
        Command6.Visible = True
        Command8.Visible = True
        Command11.Visible = True
        Command12.Visible = True
        Command13.Visible = True
        GroupBox1.Visible = True
        Check1.Visible = True
        Check2.Visible = True
        Check3.Visible = True
        Check4.Visible = True
        ' Each optional group is set both ways, so visibility left over from a previous mode
        ' cannot carry through.
        If Check1.Checked = True Then
            Label7.Visible = True
            Text6.Visible = True
            Command7.Visible = True
        Else
            Label7.Visible = False
            Text6.Visible = False
            Command7.Visible = False
        End If
        If Check2.Checked = True Then
            Label9.Visible = True
            Text7.Visible = True
            Command9.Visible = True
            Label10.Visible = True
            Text8.Visible = True
            Command10.Visible = True
        Else
            Label9.Visible = False
            Text7.Visible = False
            Command9.Visible = False
            Label10.Visible = False
            Text8.Visible = False
            Command10.Visible = False
        End If
        If Check3.Checked = True Then
            Label11.Visible = True
            Text9.Visible = True
            Text10.Visible = True
            Text11.Visible = True
            Text12.Visible = True
            Text13.Visible = True
            Text14.Visible = True
            Text15.Visible = True
            Text16.Visible = True
            Label12.Visible = True
            Label13.Visible = True
            Command14.Visible = True
            Command15.Visible = True
        Else
            Label11.Visible = False
            Text9.Visible = False
            Text10.Visible = False
            Text11.Visible = False
            Text12.Visible = False
            Text13.Visible = False
            Text14.Visible = False
            Text15.Visible = False
            Text16.Visible = False
            Label12.Visible = False
            Label13.Visible = False
            Command14.Visible = False
            Command15.Visible = False
        End If
        If Check4.Checked = True Then
            Command16.Visible = True
            Label14.Visible = True
            Text17.Visible = True
            Command17.Visible = True
            Command18.Visible = True
        Else
            Command16.Visible = False
            Label14.Visible = False
            Text17.Visible = False
            Command17.Visible = False
            Command18.Visible = False
        End If
        ' The controls of the folder-renaming and list-building modes are hidden here, so only
        ' this mode's controls remain.
        Button1.Visible = False
        Button2.Visible = False
        RichTextBox1.Visible = False
        Label15.Visible = False
        ListBox1.Visible = False
        Button3.Visible = False
        Button4.Visible = False
        Button5.Visible = False
        Label16.Visible = False
        Label17.Visible = False
        Label18.Visible = False
        Label19.Visible = False
        TextBox1.Visible = False
        TextBox2.Visible = False
        TextBox3.Visible = False
        ComboBox1.Visible = False
        ListBox2.Visible = False
        ListBox3.Visible = False
        ListBox4.Visible = False
        Label20.Visible = False
        Label21.Visible = False
        Label22.Visible = False
        Button6.Visible = False
        Button7.Visible = False
        Button8.Visible = False
        Button9.Visible = False
        Button10.Visible = False
        Button11.Visible = False
    End Sub

    ''' <summary>
    ''' Enters the folder-renaming mode. Every control of the first mode is hidden, including its
    ''' optional groups whatever Check1 to Check4 say. Only the folder picker, the rename button,
    ''' the path box, the log list and Button6 are shown. Text1 to Text17 keep their contents here;
    ''' only entering the first mode empties them.
    ''' </summary>
    Private Sub BCMPFixerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BCMPFixerToolStripMenuItem.Click
        Opacity = 0
        Form2.Opacity = 0
        Form3.Opacity = 0
        AboutBox1.Opacity = 0
        Form4.Opacity = 0
        Form5.Opacity = 0
        Timer1.Enabled = True
        ModeSelectionToolStripMenuItem.Text = lngarr(140).ToString
        Label3.Visible = False
        Label4.Visible = False
        Label5.Visible = False
        Label6.Visible = False
        Label8.Visible = False
        Text1.Visible = False
        Text2.Visible = False
        Text3.Visible = False
        Text4.Visible = False
        Text5.Visible = False
        Command2.Visible = False
        Command3.Visible = False
        Command4.Visible = False
        Command5.Visible = False
        Command6.Visible = False
        Command8.Visible = False
        Command11.Visible = False
        Command12.Visible = False
        Command13.Visible = False
        GroupBox1.Visible = False
        Check1.Visible = False
        Check2.Visible = False
        Check3.Visible = False
        Check4.Visible = False
        Label7.Visible = False
        Text6.Visible = False
        Command7.Visible = False
        Label9.Visible = False
        Text7.Visible = False
        Command9.Visible = False
        Label10.Visible = False
        Text8.Visible = False
        Command10.Visible = False
        Label11.Visible = False
        Text9.Visible = False
        Text10.Visible = False
        Text11.Visible = False
        Text12.Visible = False
        Text13.Visible = False
        Text14.Visible = False
        Text15.Visible = False
        Text16.Visible = False
        Label12.Visible = False
        Label13.Visible = False
        Command14.Visible = False
        Command15.Visible = False
        Command16.Visible = False
        Label14.Visible = False
        Text17.Visible = False
        Command17.Visible = False
        Command18.Visible = False
        Button1.Visible = True
        Button2.Visible = True
        RichTextBox1.Visible = True
        Label15.Visible = True
        ListBox1.Visible = True
        ' Button2 starts disabled each time this mode is entered. Button1 enables it once a folder
        ' has been stored in sPath, which Button2 needs to build its DirectoryInfo.
        Button2.Enabled = False
        Button3.Visible = False
        Button4.Visible = False
        Button5.Visible = False
        Label16.Visible = False
        Label17.Visible = False
        Label18.Visible = False
        Label19.Visible = False
        TextBox1.Visible = False
        TextBox2.Visible = False
        TextBox3.Visible = False
        ComboBox1.Visible = False
        ListBox2.Visible = False
        ListBox3.Visible = False
        ListBox4.Visible = False
        Label20.Visible = False
        Label21.Visible = False
        Label22.Visible = False
        Button6.Visible = True
        Button7.Visible = False
        Button8.Visible = False
        Button9.Visible = False
        Button10.Visible = False
        Button11.Visible = False
    End Sub

    ''' <summary>
    ''' Enters the list-building mode. It hides the other two modes' controls and shows TextBox1 to
    ''' TextBox3, ComboBox1, the three parallel lists and their buttons. List rows and text box
    ''' contents are kept across mode switches.
    ''' </summary>
    Private Sub FastBCSMCToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FastBCSMCToolStripMenuItem.Click
        Opacity = 0
        Form2.Opacity = 0
        Form3.Opacity = 0
        AboutBox1.Opacity = 0
        Form4.Opacity = 0
        Form5.Opacity = 0
        Timer1.Enabled = True
        ModeSelectionToolStripMenuItem.Text = lngarr(141).ToString
        Label3.Visible = False
        Label4.Visible = False
        Label5.Visible = False
        Label6.Visible = False
        Label8.Visible = False
        Text1.Visible = False
        Text2.Visible = False
        Text3.Visible = False
        Text4.Visible = False
        Text5.Visible = False
        Command2.Visible = False
        Command3.Visible = False
        Command4.Visible = False
        Command5.Visible = False
        Command6.Visible = False
        Command8.Visible = False
        Command11.Visible = False
        Command12.Visible = False
        Command13.Visible = False
        GroupBox1.Visible = False
        Check1.Visible = False
        Check2.Visible = False
        Check3.Visible = False
        Check4.Visible = False
        Label7.Visible = False
        Text6.Visible = False
        Command7.Visible = False
        Label9.Visible = False
        Text7.Visible = False
        Command9.Visible = False
        Label10.Visible = False
        Text8.Visible = False
        Command10.Visible = False
        Label11.Visible = False
        Text9.Visible = False
        Text10.Visible = False
        Text11.Visible = False
        Text12.Visible = False
        Text13.Visible = False
        Text14.Visible = False
        Text15.Visible = False
        Text16.Visible = False
        Label12.Visible = False
        Label13.Visible = False
        Command14.Visible = False
        Command15.Visible = False
        Command16.Visible = False
        Label14.Visible = False
        Text17.Visible = False
        Command17.Visible = False
        Command18.Visible = False
        Button1.Visible = False
        Button2.Visible = False
        RichTextBox1.Visible = False
        Label15.Visible = False
        ListBox1.Visible = False
        Button3.Visible = True
        Button4.Visible = True
        Button5.Visible = True
        Label16.Visible = True
        Label17.Visible = True
        Label18.Visible = True
        Label19.Visible = True
        TextBox1.Visible = True
        TextBox2.Visible = True
        TextBox3.Visible = True
        ComboBox1.Visible = True
        ListBox2.Visible = True
        ListBox3.Visible = True
        ListBox4.Visible = True
        Label20.Visible = True
        Label21.Visible = True
        Label22.Visible = True
        Button6.Visible = False
        Button7.Visible = True
        Button8.Visible = True
        Button9.Visible = True
        Button10.Visible = True
        ' Button11 is hidden in all three modes.
        Button11.Visible = False
    End Sub

    ''' <summary>
    ''' Lets the user pick the folder whose *.Disabled files Button2 renames. Only on OK is sPath
    ''' replaced, the path echoed in RichTextBox1, Button2 enabled and the previous log cleared.
    ''' Cancel leaves everything as it was.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim dialog As New OpenDirectoryDialog()
        With dialog
            If .ShowBrowser() = Windows.Forms.DialogResult.OK Then
                sPath = .Path
                RichTextBox1.Text = sPath
                Button2.Enabled = True
                ListBox1.Items.Clear()
            End If
        End With
    End Sub

    ''' <summary>
    ''' Renames each *.Disabled file found directly in sPath; GetFiles with only a pattern does not
    ''' descend into subfolders. For each file ListBox1 gets three lines: a lead-in text from
    ''' lngarr, the name without .Disabled, and then either a success text or the exception message.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim di As New IO.DirectoryInfo(sPath)
        Dim aryFi As IO.FileInfo() = di.GetFiles("*.Disabled")
        Dim fi As IO.FileInfo
        Dim sOldPath As String
        Dim sNewPath As String
        Dim sName As String

        ListBox1.Items.Clear()
        For Each fi In aryFi
            ListBox1.Items.Add(lngarr(142).ToString)
            ' For example, plugin.Disabled gives sName plugin and sNewPath folder\plugin, and the
            ' Rename below turns it into folder\plugin.py.
            sName = fi.Name.Replace(".Disabled", "")
            sOldPath = fi.DirectoryName & "\" & fi.Name
            sNewPath = fi.DirectoryName & "\" & fi.Name.Replace(".Disabled", "")
            ListBox1.Items.Add(sName)
            ' Rename raises an error when the target .py already exists. That file keeps its
            ' .Disabled name, the error takes the place of the second status line, and the loop
            ' goes on with the next file.
            Try
                Rename(sOldPath, sNewPath & ".py")
                ListBox1.Items.Add(lngarr(143).ToString)
            Catch ex As Exception
                ListBox1.Items.Add(ex.Message)
            End Try
        Next
        ' Button2 is disabled again after a run, so it cannot repeat on the same folder until
        ' Button1 picks one. The path box then shows a completion text instead of the path.
        Button2.Enabled = False
        RichTextBox1.Text = lngarr(144).ToString
    End Sub

    ''' <summary>
    ''' Fades every window in by one step per tick after a mode switch. With CheckBox1 ticked the
    ''' step is 0.04 and the fade stops at 0.85. Starting from 0, about 21 ticks reach 0.84, and the
    ''' next tick gives 0.88, which is pulled back to 0.85. With CheckBox1 unticked the step is
    ''' 0.05, and the timer stops once this form reaches 1, after about twenty ticks.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If CheckBox1.Checked = True Then
            Opacity += 0.04
            Form2.Opacity += 0.04
            Form3.Opacity += 0.04
            AboutBox1.Opacity += 0.04
            Form4.Opacity += 0.04
            Form5.Opacity += 0.04
            ' The clamp makes all six windows land exactly on 0.85, the same level CheckBox1_Click
            ' sets directly.
            If Opacity >= 0.85 Then
                Timer1.Enabled = False
                Opacity = 0.85
                Form2.Opacity = 0.85
                Form3.Opacity = 0.85
                AboutBox1.Opacity = 0.85
                Form4.Opacity = 0.85
                Form5.Opacity = 0.85
            End If
        Else
            Opacity += 0.05
            Form2.Opacity += 0.05
            Form3.Opacity += 0.05
            AboutBox1.Opacity += 0.05
            Form4.Opacity += 0.05
            Form5.Opacity += 0.05
            If Opacity >= 1 Then
                Timer1.Enabled = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Fades every window out by 0.02 per tick, then closes this form and ends the program once its
    ''' Opacity reaches 0. From 1 this takes about 50 ticks; from 0.85, about 43. End then
    ''' terminates the whole application, so the other windows are not closed one by one.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        Opacity -= 0.02
        Form2.Opacity -= 0.02
        Form3.Opacity -= 0.02
        AboutBox1.Opacity -= 0.02
        Form4.Opacity -= 0.02
        Form5.Opacity -= 0.02
        If Opacity <= 0 Then
            Timer2.Enabled = False
            Me.Close()
            End
        End If
    End Sub

    ''' <summary>
    ''' Saves settings first, to settings.ini in the application folder and through SaveSettings2
    ''' and SaveSettings3. It then applies the transparency choice at once to all six windows: 0.85
    ''' when ticked, fully opaque otherwise. These are the same end levels Timer1 fades to.
    ''' </summary>
    Private Sub CheckBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.Click
        SaveSettings(AppPath() & "\settings.ini")
        SaveSettings2()
        SaveSettings3()

        If CheckBox1.Checked = True Then
            Opacity = 0.85
            Form2.Opacity = 0.85
            Form3.Opacity = 0.85
            AboutBox1.Opacity = 0.85
            Form4.Opacity = 0.85
            Form5.Opacity = 0.85
        Else
            Opacity = 1
            Form2.Opacity = 1
            Form3.Opacity = 1
            AboutBox1.Opacity = 1
            Form4.Opacity = 1
            Form5.Opacity = 1
        End If
    End Sub

    ''' <summary>
    ''' Shows two lngarr texts separated by a blank line (two vbCr) in an information box titled
    ''' with lngarr(145), a title Button7 shares.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        MsgBox(lngarr(146).ToString & vbCr & vbCr & lngarr(147).ToString, vbInformation, lngarr(145).ToString)
    End Sub

    ''' <summary>
    ''' Same pattern with four paragraphs, from lngarr(148) to lngarr(151), each separated by a
    ''' blank line.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        MsgBox(lngarr(148).ToString & vbCr & vbCr & lngarr(149).ToString & vbCr & vbCr & lngarr(150).ToString & vbCr & vbCr & lngarr(151).ToString, vbInformation, lngarr(145).ToString)
    End Sub

    ''' <summary>
    ''' Ctrl+V is answered with a warning, because the KeyPress filter only sees typed characters
    ''' and would let pasted text through unchecked. ReadOnly is held on only while the message box
    ''' is open and is restored afterwards.
    ''' </summary>
    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        If e.Control = True And e.KeyCode = Keys.V Then
            TextBox1.ReadOnly = True
            MsgBox(lngarr(13).ToString, MsgBoxStyle.Exclamation, lngarr(12).ToString)
            TextBox1.ReadOnly = False
        End If
    End Sub

    ''' <summary>
    ''' Drops any typed character not in strValidChars by marking the key handled. InStr returns 0
    ''' when the character is absent, so '/' or 'ä' is discarded while 'a', '7' or '-' pass. Chr(8)
    ''' is backspace and is listed so that deleting still works. Space is not in this set, so
    ''' TextBox1 rejects it.
    ''' </summary>
    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        Dim strValidChars As String
        strValidChars = "0123456789QWERTZUIOPASDFGHJKLYXCVBNMqwertzuiopasdfghjklyxcvbnm_.,-" & Chr(127) & Chr(8)
        If InStr(strValidChars, e.KeyChar) = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' A right click shows a warning, since the standard context menu of a text box offers Paste,
    ''' which would also get around the KeyPress filter.
    ''' </summary>
    Private Sub TextBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TextBox1.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            MsgBox(lngarr(15).ToString, MsgBoxStyle.Exclamation, lngarr(14).ToString)
        End If
    End Sub

    ''' <summary>
    ''' Same Ctrl+V warning as TextBox1, using the same lngarr texts.
    ''' </summary>
    Private Sub TextBox2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox2.KeyDown
        If e.Control = True And e.KeyCode = Keys.V Then
            TextBox2.ReadOnly = True
            MsgBox(lngarr(13).ToString, MsgBoxStyle.Exclamation, lngarr(12).ToString)
            TextBox2.ReadOnly = False
        End If
    End Sub

    ''' <summary>
    ''' Same character set as TextBox1, without the space.
    ''' </summary>
    Private Sub TextBox2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox2.KeyPress
        Dim strValidChars As String
        strValidChars = "0123456789QWERTZUIOPASDFGHJKLYXCVBNMqwertzuiopasdfghjklyxcvbnm_.,-" & Chr(127) & Chr(8)
        If InStr(strValidChars, e.KeyChar) = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TextBox2.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            MsgBox(lngarr(15).ToString, MsgBoxStyle.Exclamation, lngarr(14).ToString)
        End If
    End Sub

    Private Sub TextBox3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox3.KeyDown
        If e.Control = True And e.KeyCode = Keys.V Then
            TextBox3.ReadOnly = True
            MsgBox(lngarr(13).ToString, MsgBoxStyle.Exclamation, lngarr(12).ToString)
            TextBox3.ReadOnly = False
        End If
    End Sub

    ''' <summary>
    ''' Unlike the sets for TextBox1 and TextBox2, this one begins with a space, so TextBox3 accepts
    ''' spaces.
    ''' </summary>
    Private Sub TextBox3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox3.KeyPress
        Dim strValidChars As String
        strValidChars = " 0123456789QWERTZUIOPASDFGHJKLYXCVBNMqwertzuiopasdfghjklyxcvbnm_.,-" & Chr(127) & Chr(8)
        If InStr(strValidChars, e.KeyChar) = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox3_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TextBox3.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            MsgBox(lngarr(15).ToString, MsgBoxStyle.Exclamation, lngarr(14).ToString)
        End If
    End Sub

    ''' <summary>
    ''' ComboBox1 uses the TextBox3 character set, spaces included, and only typed keys are
    ''' filtered.
    ''' </summary>
    Private Sub ComboBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox1.KeyPress
        Dim strValidChars As String
        strValidChars = " 0123456789QWERTZUIOPASDFGHJKLYXCVBNMqwertzuiopasdfghjklyxcvbnm_.,-" & Chr(127) & Chr(8)
        If InStr(strValidChars, e.KeyChar) = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub ComboBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ComboBox1.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            MsgBox(lngarr(15).ToString, MsgBoxStyle.Exclamation, lngarr(14).ToString)
        End If
    End Sub

    ''' <summary>
    ''' Mirrors TextBox1 into TextBox3, so picking a file or loading a row changes TextBox3 too. Any
    ''' code that sets both boxes must set TextBox3 last.
    ''' </summary>
    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        TextBox3.Text = TextBox1.Text
    End Sub

    Private Sub Button3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button3.Click
        DoBrowseForTextBox1()
    End Sub

    ''' <summary>
    ''' Opens a file picker for Python files. On OK it writes the chosen full path into TextBox1 and
    ''' then reduces it via ReturnNameForTextBox1. Both writes raise TextBox1_TextChanged, so
    ''' TextBox3 ends up with the reduced text as well.
    ''' </summary>
    Private Sub DoBrowseForTextBox1()

        Dim dlg As New OpenFileDialog, fn As New Filename

        With dlg

            fn.sFolderAndName = TextBox1.Text
            ' The start folder comes from AppPath() alone, with a trailing backslash added through
            ' Filename.AddBackslash.
            .InitialDirectory = fn.AddBackslash(AppPath())
            ' RestoreDirectory puts the process's current directory back after the dialog closes,
            ' so browsing does not change it for the code that follows.
            .RestoreDirectory = True
            .CheckFileExists = True
            .ReadOnlyChecked = True
            .ShowReadOnly = False
            ' One filter entry covers both .py and .pyc, and CheckFileExists rejects typed names
            ' of files that do not exist.
            .Filter = "Python|*.py; *.pyc"
            .Title = lngarr(85).ToString

            If .ShowDialog() = Windows.Forms.DialogResult.OK Then

                TextBox1.Text = .FileName
                ReturnNameForTextBox1()
            End If

        End With

    End Sub

    ''' <summary>
    ''' Replaces the full path in TextBox1 with Filename.sNameNoExt, computed from the trimmed text.
    ''' Trimming first keeps surrounding spaces out of what Filename is given.
    ''' </summary>
    Private Sub ReturnNameForTextBox1()

        Dim fn As New Filename

        With fn
            .sFolderAndName = Trim$(TextBox1.Text)
        End With

        TextBox1.Text = fn.sNameNoExt

    End Sub

    Private Sub Button4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button4.Click
        DoBrowseForTextBox2()
    End Sub

    ''' <summary>
    ''' Same as the TextBox1 picker but limited to .tga files. TextBox2 has no mirror, so only it
    ''' changes.
    ''' </summary>
    Private Sub DoBrowseForTextBox2()

        Dim dlg As New OpenFileDialog, fn As New Filename

        With dlg

            fn.sFolderAndName = TextBox2.Text
            .InitialDirectory = fn.AddBackslash(AppPath())
            .RestoreDirectory = True
            .CheckFileExists = True
            .ReadOnlyChecked = True
            .ShowReadOnly = False
            .Filter = "TGA|*.tga"
            .Title = lngarr(85).ToString

            If .ShowDialog() = Windows.Forms.DialogResult.OK Then

                TextBox2.Text = .FileName
                ReturnNameForTextBox2()

            End If

        End With

    End Sub

    ''' <summary>
    ''' Same reduction as for TextBox1, applied to TextBox2's trimmed text.
    ''' </summary>
    Private Sub ReturnNameForTextBox2()

        Dim fn As New Filename

        With fn
            .sFolderAndName = Trim$(TextBox2.Text)
        End With

        TextBox2.Text = fn.sNameNoExt

    End Sub

    ''' <summary>
    ''' Appends one row across the three parallel lists, one text box each, then clears the inputs.
    ''' All three boxes must be non-empty, otherwise an error box appears and nothing is added. This
    ''' keeps the three lists the same length.
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button8.Click
        If TextBox1.Text = "" Or TextBox2.Text = "" Or TextBox3.Text = "" Then
            MsgBox(lngarr(153).ToString, MsgBoxStyle.Critical, lngarr(152).ToString)
        Else
            ListBox2.Items.Add(TextBox1.Text)
            ListBox3.Items.Add(TextBox2.Text)
            ListBox4.Items.Add(TextBox3.Text)
            TextBox1.Text = ""
            TextBox2.Text = ""
            TextBox3.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Selecting a row in any of the three lists selects the same index in the other two and loads
    ''' that row into the text boxes. TextBox1 is written before TextBox3, so the mirror copy into
    ''' TextBox3 is then overwritten by the row's own value. With no selection (-1) the boxes are
    ''' left alone.
    ''' </summary>
    Private Sub ListBox2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox2.SelectedIndexChanged
        ListBox3.SelectedIndex = ListBox2.SelectedIndex
        ListBox4.SelectedIndex = ListBox2.SelectedIndex
        If ListBox2.SelectedIndex > -1 Then
            Dim indx As Integer
            indx = ListBox2.SelectedIndex
            TextBox1.Text = ListBox2.Items(indx).ToString
            TextBox2.Text = ListBox3.Items(indx).ToString
            TextBox3.Text = ListBox4.Items(indx).ToString
        End If
    End Sub

    ''' <summary>
    ''' Same as the ListBox2 handler but driven from ListBox3. The row is read at ListBox2's index,
    ''' which was just set to match.
    ''' </summary>
    Private Sub ListBox3_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox3.SelectedIndexChanged
        ListBox2.SelectedIndex = ListBox3.SelectedIndex
        ListBox4.SelectedIndex = ListBox3.SelectedIndex
        If ListBox2.SelectedIndex > -1 Then
            Dim indx As Integer
            indx = ListBox2.SelectedIndex
            TextBox1.Text = ListBox2.Items(indx).ToString
            TextBox2.Text = ListBox3.Items(indx).ToString
            TextBox3.Text = ListBox4.Items(indx).ToString
        End If
    End Sub

    ''' <summary>
    ''' Same again, driven from ListBox4.
    ''' </summary>
    Private Sub ListBox4_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox4.SelectedIndexChanged
        ListBox2.SelectedIndex = ListBox4.SelectedIndex
        ListBox3.SelectedIndex = ListBox4.SelectedIndex
        If ListBox2.SelectedIndex > -1 Then
            Dim indx As Integer
            indx = ListBox2.SelectedIndex
            TextBox1.Text = ListBox2.Items(indx).ToString
            TextBox2.Text = ListBox3.Items(indx).ToString
            TextBox3.Text = ListBox4.Items(indx).ToString
        End If
    End Sub

    ''' <summary>
    ''' Empties the inputs and all three lists together, so the lists stay aligned.
    ''' </summary>
    Private Sub Button9_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button9.Click
        TextBox1.Text = ""
        TextBox2.Text = ""
        TextBox3.Text = ""
        ListBox2.Items.Clear()
        ListBox3.Items.Clear()
        ListBox4.Items.Clear()
    End Sub

    ''' <summary>
    ''' Removes the selected row from all three lists at the same index. The selection handlers keep
    ''' the index shared, so ListBox2's index is also valid in the other two. Without a selection,
    ''' an error box appears instead.
    ''' </summary>
    Private Sub Button10_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button10.Click
        If ListBox2.SelectedIndex > -1 Then
            Dim indx As Integer
            indx = ListBox2.SelectedIndex
            ListBox2.Items.RemoveAt(indx)
            ListBox3.Items.RemoveAt(indx)
            ListBox4.Items.RemoveAt(indx)
        Else
            MsgBox(lngarr(155).ToString, MsgBoxStyle.Critical, lngarr(154).ToString)

        End If
    End Sub

End Class
