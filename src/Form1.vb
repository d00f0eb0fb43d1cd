' Filters keyboard and mouse input on the text fields Text1 to Text7. Each KeyPress handler checks
' the typed character against a whitelist string for that field and discards anything not in it,
' so typing can only insert listed characters. KeyDown handlers on Text1, Text2, Text3, Text5,
' Text6 and Text7 catch Ctrl+V and show a warning. MouseDown handlers on Text1 to Text6 show a
' different warning on a right-click. All message texts and titles are read from lngarr by index
' (12 and 13 for paste, 14 and 15 for right-click), so lngarr must hold at least 16 entries before
' any of these events fire.
Partial Public Class Form1

    ''' <summary>
    ''' Declared WithEvents so that methods in this class can attach to their events through Handles
    ''' clauses; assigning a new control to one of these fields moves those handlers to the new
    ''' instance.
    ''' </summary>
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents ToolTip52 As System.Windows.Forms.ToolTip
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    Friend WithEvents Timer4 As System.Windows.Forms.Timer
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SupportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HomepageToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LegalToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ManualToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReadmeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer5 As System.Windows.Forms.Timer
    Friend WithEvents BCSMCToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BCToolsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BCSMCToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FastBCSMCToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PluginEditorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BCSMCOptionsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SoundDefPluginToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BCMPFixerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BCModUnpackerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BackupBCToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer6 As System.Windows.Forms.Timer
    Friend WithEvents ExitBCSMCToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UpdatesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FoundationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents QBDescFixToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BCFoundationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NanoFX2FixToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' Ctrl+V is detected from the Control modifier flag together with the key code, so
    ''' Ctrl+Shift+V also matches; the other KeyDown handlers below repeat this pattern for their
    ''' own field.
    ''' </summary>
    Private Sub Text1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Text1.KeyDown
        If e.Control = True And e.KeyCode = Keys.V Then
            ' The field is read-only only while the modal message box below is open; ReadOnly is
            ' switched back before the handler returns, and e.Handled is left unchanged.
            Text1.ReadOnly = True
            ' MsgBox takes prompt, style and title in that order, so lngarr(13) is the body and
            ' lngarr(12) the caption; ToString throws if either entry is Nothing.
            MsgBox(lngarr(13).ToString, MsgBoxStyle.Exclamation, lngarr(12).ToString)
            Text1.ReadOnly = False
        End If
    End Sub

    Private Sub Text1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Text1.KeyPress
        ' Whitelist for Text1: digits, the 26 Latin letters in both cases (listed in keyboard
        ' order), underscore, dot, comma and hyphen, plus Chr(127) (DEL) and Chr(8) (backspace) so
        ' that deleting still works; space is not in this list.
        Dim strValidate As String = "0123456789QWERTZUIOPASDFGHJKLYXCVBNMqwertzuiopasdfghjklyxcvbnm_.,-" & Chr(127) & Chr(8)
        ' InStr returns the 1-based position of the character, or 0 when it is absent; setting
        ' Handled to True stops the TextBox from inserting it. For example, a space or Enter
        ' (character 13) yields 0 and is dropped, while "7" is found and typed normally.
        If InStr(strValidate, e.KeyChar) = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Warns on a right mouse button press, using lngarr(15) as the body and lngarr(14) as the
    ''' caption.
    ''' </summary>
    Private Sub Text1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Text1.MouseDown
        If e.Button = MouseButtons.Right Then
            MsgBox(lngarr(15).ToString, MsgBoxStyle.Exclamation, lngarr(14).ToString)
        End If
    End Sub

    ''' <summary>
    ''' Same Ctrl+V warning as for Text1, applied to Text2.
    ''' </summary>
    Private Sub Text2_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Text2.KeyDown
        If e.Control = True And e.KeyCode = Keys.V Then
            Text2.ReadOnly = True
            MsgBox(lngarr(13).ToString, MsgBoxStyle.Exclamation, lngarr(12).ToString)
            Text2.ReadOnly = False
        End If
    End Sub

    ''' <summary>
    ''' Identical whitelist to Text1, so Text2 also rejects spaces.
    ''' </summary>
    Private Sub Text2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Text2.KeyPress
        Dim strValidate As String = "0123456789QWERTZUIOPASDFGHJKLYXCVBNMqwertzuiopasdfghjklyxcvbnm_.,-" & Chr(127) & Chr(8)
        If InStr(strValidate, e.KeyChar) = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Same right-click warning as for Text1.
    ''' </summary>
    Private Sub Text2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Text2.MouseDown
        If e.Button = MouseButtons.Right Then
            MsgBox(lngarr(15).ToString, MsgBoxStyle.Exclamation, lngarr(14).ToString)
        End If
    End Sub

    Private Sub Text3_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Text3.KeyDown
        If e.Control = True And e.KeyCode = Keys.V Then
            Text3.ReadOnly = True
            MsgBox(lngarr(13).ToString, MsgBoxStyle.Exclamation, lngarr(12).ToString)
            Text3.ReadOnly = False
        End If
    End Sub

    Private Sub Text3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Text3.KeyPress
        ' Unlike the lists for Text1 and Text2, this one begins with a space, so Text3 accepts
        ' spaces between words.
        Dim strValidate As String = " 0123456789QWERTZUIOPASDFGHJKLYXCVBNMqwertzuiopasdfghjklyxcvbnm_.,-" & Chr(127) & Chr(8)
        If InStr(strValidate, e.KeyChar) = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub Text3_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Text3.MouseDown
        If e.Button = MouseButtons.Right Then
            MsgBox(lngarr(15).ToString, MsgBoxStyle.Exclamation, lngarr(14).ToString)
        End If
    End Sub

    ''' <summary>
    ''' Text4 uses the same space-inclusive whitelist as Text3.
    ''' </summary>
    Private Sub Text4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Text4.KeyPress
        Dim strValidate As String = " 0123456789QWERTZUIOPASDFGHJKLYXCVBNMqwertzuiopasdfghjklyxcvbnm_.,-" & Chr(127) & Chr(8)
        If InStr(strValidate, e.KeyChar) = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Same right-click warning, for Text4.
    ''' </summary>
    Private Sub Text4_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Text4.MouseDown
        If e.Button = MouseButtons.Right Then
            MsgBox(lngarr(15).ToString, MsgBoxStyle.Exclamation, lngarr(14).ToString)
        End If
    End Sub

    ''' <summary>
    ''' Same Ctrl+V warning, for Text5.
    ''' </summary>
    Private Sub Text5_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Text5.KeyDown
        If e.Control = True And e.KeyCode = Keys.V Then
            Text5.ReadOnly = True
            MsgBox(lngarr(13).ToString, MsgBoxStyle.Exclamation, lngarr(12).ToString)
            Text5.ReadOnly = False
        End If
    End Sub

    Private Sub Text5_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Text5.KeyPress
        ' Text5 accepts everything Text3 does plus backslash and forward slash; for example, every
        ' character of "data\sub dir/file_1.txt" passes the check.
        Dim strValidate As String = " 0123456789QWERTZUIOPASDFGHJKLYXCVBNMqwertzuiopasdfghjklyxcvbnm_.,-\/" & Chr(127) & Chr(8)
        If InStr(strValidate, e.KeyChar) = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub Text5_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Text5.MouseDown
        If e.Button = MouseButtons.Right Then
            MsgBox(lngarr(15).ToString, MsgBoxStyle.Exclamation, lngarr(14).ToString)
        End If
    End Sub

    Private Sub Text6_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Text6.KeyDown
        If e.Control = True And e.KeyCode = Keys.V Then
            Text6.ReadOnly = True
            MsgBox(lngarr(13).ToString, MsgBoxStyle.Exclamation, lngarr(12).ToString)
            Text6.ReadOnly = False
        End If
    End Sub

    Private Sub Text6_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Text6.KeyPress
        ' Same space-inclusive whitelist as Text3.
        Dim strValidate As String = " 0123456789QWERTZUIOPASDFGHJKLYXCVBNMqwertzuiopasdfghjklyxcvbnm_.,-" & Chr(127) & Chr(8)
        If InStr(strValidate, e.KeyChar) = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub Text6_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Text6.MouseDown
        If e.Button = MouseButtons.Right Then
            MsgBox(lngarr(15).ToString, MsgBoxStyle.Exclamation, lngarr(14).ToString)
        End If
    End Sub

    ''' <summary>
    ''' Same Ctrl+V warning, for Text7.
    ''' </summary>
    Private Sub Text7_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Text7.KeyDown
        If e.Control = True And e.KeyCode = Keys.V Then
            Text7.ReadOnly = True
            MsgBox(lngarr(13).ToString, MsgBoxStyle.Exclamation, lngarr(12).ToString)
            Text7.ReadOnly = False
        End If
    End Sub

    Private Sub Text7_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Text7.KeyPress
        ' Text7 accepts only digits and the dot (plus DEL and backspace), with no letters, spaces,
        ' signs or commas.
        Dim strValidate As String = "0123456789." & Chr(127) & Chr(8)
        ' The check looks at one character at a time, so neither the number nor the position of
        ' dots is enforced: "1.5" and "1..2." are both accepted.
        If InStr(strValidate, e.KeyChar) = 0 Then
            e.Handled = True
        End If
    End Sub

End Class
