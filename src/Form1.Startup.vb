' Handles Form1's startup, its field input filters and the writing of its two settings files.
' Form1_Load first loads language and skin data, then settings, then shows or hides each group of
' fields from its checkbox and fills the category lists. If the program was started with a file
' argument, Load hands off to DoubleClickCall, which writes that path into parameters.cfg, runs
' the unpacker and ends the process. FormClosing never lets the form close; it hides the other
' forms and enables Timer2. SaveSettings and SaveSettings2 write the line layouts that the
' settings readers and DoubleClickCall expect.
Imports System.Windows.Forms
Imports System.IO

Partial Public Class Form1

    ''' <summary>
    ''' A right-click shows a warning whose text comes from lngarr(15) and whose title comes from
    ''' lngarr(14); the same pair is used for Text8 and Text17.
    ''' </summary>
    Private Sub Text7_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Text7.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            MsgBox(lngarr(15).ToString, MsgBoxStyle.Exclamation, lngarr(14).ToString)
        End If
    End Sub

    ''' <summary>
    ''' "=" binds tighter than "And", so this reads as Control-held And (KeyCode is V), which is
    ''' true only for Ctrl+V.
    ''' </summary>
    Private Sub Text8_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Text8.KeyDown
        If e.Control And e.KeyCode = Keys.V Then
            ' The box is made read-only for as long as the modal warning is shown, and editable
            ' again once it is dismissed; e.Handled is not set here.
            Text8.ReadOnly = True
            MsgBox(lngarr(13).ToString, MsgBoxStyle.Exclamation, lngarr(12).ToString)
            Text8.ReadOnly = False
        End If
    End Sub

    ''' <summary>
    ''' Digits and the period are the only printable characters accepted, so "12.5" can be typed but
    ''' "12a" loses the "a"; more than one period, as in "1..2", still passes.
    ''' </summary>
    Private Sub Text8_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Text8.KeyPress

        ' This ensures that the textbox only accepts numbers and periods
        Dim strValidate As String
        strValidate = "0123456789." & Chr(127) & Chr(8) ' Chr(127) -> delete; Chr(8) -> backspace
        ' InStr returns 0 when the typed character is not in the allowed string, and setting
        ' Handled drops that keystroke. Control characters other than delete and backspace, such
        ' as Enter, are dropped too.
        If InStr(strValidate, e.KeyChar) = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub Text8_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Text8.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            MsgBox(lngarr(15).ToString, MsgBoxStyle.Exclamation, lngarr(14).ToString)
        End If
    End Sub

    ''' <summary>
    ''' Text9 through Text16 all warn with the lngarr(17) and lngarr(16) pair on Ctrl+V.
    ''' </summary>
    Private Sub Text9_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Text9.KeyDown
        If e.Control And e.KeyCode = Keys.V Then
            Text9.ReadOnly = True
            MsgBox(lngarr(17).ToString, MsgBoxStyle.Exclamation, lngarr(16).ToString)
            Text9.ReadOnly = False
        End If
    End Sub

    ''' <summary>
    ''' The accepted set is the 26 ASCII letters in both cases, digits, underscore, period, comma
    ''' and hyphen. Accented letters and spaces are rejected, so "my ship" can only be entered as
    ''' "my_ship".
    ''' </summary>
    Private Sub Text9_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Text9.KeyPress

        ' This ensures that the textbox only accepts letters, numbers, underlines, commas, periods and hyphens
        Dim strValidate As String
        strValidate = "0123456789QWERTZUIOPASDFGHJKLYXCVBNMqwertzuiopasdfghjklyxcvbnm_.,-" & Chr(127) & Chr(8) ' Chr(127) -> delete; Chr(8) -> backspace
        If InStr(strValidate, e.KeyChar) = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub Text10_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Text10.KeyDown
        If e.Control And e.KeyCode = Keys.V Then
            Text10.ReadOnly = True
            MsgBox(lngarr(17).ToString, MsgBoxStyle.Exclamation, lngarr(16).ToString)
            Text10.ReadOnly = False
        End If
    End Sub

    ''' <summary>
    ''' Same set as Text9, plus backslash and forward slash, so folder-style values such as
    ''' "data\ships" can be typed.
    ''' </summary>
    Private Sub Text10_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Text10.KeyPress

        ' This ensures that the textbox only accepts letters, numbers, underlines, commas, periods, hyphens and slashes
        Dim strValidate As String
        strValidate = "0123456789QWERTZUIOPASDFGHJKLYXCVBNMqwertzuiopasdfghjklyxcvbnm_.,-\/" & Chr(127) & Chr(8) ' Chr(127) -> delete; Chr(8) -> backspace
        If InStr(strValidate, e.KeyChar) = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub Text11_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Text11.KeyDown
        If e.Control And e.KeyCode = Keys.V Then
            Text11.ReadOnly = True
            MsgBox(lngarr(17).ToString, MsgBoxStyle.Exclamation, lngarr(16).ToString)
            Text11.ReadOnly = False
        End If
    End Sub

    ''' <summary>
    ''' Text11, Text13 and Text15 use the set without slashes; Text12, Text14 and Text16 use the set
    ''' with them.
    ''' </summary>
    Private Sub Text11_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Text11.KeyPress

        ' This ensures that the textbox only accepts letters, numbers, underlines, commas, periods and hyphens
        Dim strValidate As String
        strValidate = "0123456789QWERTZUIOPASDFGHJKLYXCVBNMqwertzuiopasdfghjklyxcvbnm_.,-" & Chr(127) & Chr(8) ' Chr(127) -> delete; Chr(8) -> backspace
        If InStr(strValidate, e.KeyChar) = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub Text12_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Text12.KeyDown
        If e.Control And e.KeyCode = Keys.V Then
            Text12.ReadOnly = True
            MsgBox(lngarr(17).ToString, MsgBoxStyle.Exclamation, lngarr(16).ToString)
            Text12.ReadOnly = False
        End If
    End Sub

    Private Sub Text12_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Text12.KeyPress

        ' This ensures that the textbox only accepts letters, numbers, underlines, commas, periods, hyphens and slashes
        Dim strValidate As String
        strValidate = "0123456789QWERTZUIOPASDFGHJKLYXCVBNMqwertzuiopasdfghjklyxcvbnm_.,-\/" & Chr(127) & Chr(8) ' Chr(127) -> delete; Chr(8) -> backspace
        If InStr(strValidate, e.KeyChar) = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub Text13_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Text13.KeyDown
        If e.Control And e.KeyCode = Keys.V Then
            Text13.ReadOnly = True
            MsgBox(lngarr(17).ToString, MsgBoxStyle.Exclamation, lngarr(16).ToString)
            Text13.ReadOnly = False
        End If
    End Sub

    Private Sub Text13_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Text13.KeyPress

        ' This ensures that the textbox only accepts letters, numbers, underlines, commas, periods and hyphens
        Dim strValidate As String
        strValidate = "0123456789QWERTZUIOPASDFGHJKLYXCVBNMqwertzuiopasdfghjklyxcvbnm_.,-" & Chr(127) & Chr(8) ' Chr(127) -> delete; Chr(8) -> backspace
        If InStr(strValidate, e.KeyChar) = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub Text14_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Text14.KeyDown
        If e.Control And e.KeyCode = Keys.V Then
            Text14.ReadOnly = True
            MsgBox(lngarr(17).ToString, MsgBoxStyle.Exclamation, lngarr(16).ToString)
            Text14.ReadOnly = False
        End If
    End Sub

    Private Sub Text14_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Text14.KeyPress

        ' This ensures that the textbox only accepts letters, numbers, underlines, commas, periods, hyphens and slashes
        Dim strValidate As String
        strValidate = "0123456789QWERTZUIOPASDFGHJKLYXCVBNMqwertzuiopasdfghjklyxcvbnm_.,-\/" & Chr(127) & Chr(8) ' Chr(127) -> delete; Chr(8) -> backspace
        If InStr(strValidate, e.KeyChar) = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub Text15_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Text15.KeyDown
        If e.Control And e.KeyCode = Keys.V Then
            Text15.ReadOnly = True
            MsgBox(lngarr(17).ToString, MsgBoxStyle.Exclamation, lngarr(16).ToString)
            Text15.ReadOnly = False
        End If
    End Sub

    Private Sub Text15_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Text15.KeyPress

        ' This ensures that the textbox only accepts letters, numbers, underlines, commas, periods and hyphens
        Dim strValidate As String
        strValidate = "0123456789QWERTZUIOPASDFGHJKLYXCVBNMqwertzuiopasdfghjklyxcvbnm_.,-" & Chr(127) & Chr(8) ' Chr(127) -> delete; Chr(8) -> backspace
        If InStr(strValidate, e.KeyChar) = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub Text16_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Text16.KeyDown
        If e.Control And e.KeyCode = Keys.V Then
            Text16.ReadOnly = True
            MsgBox(lngarr(17).ToString, MsgBoxStyle.Exclamation, lngarr(16).ToString)
            Text16.ReadOnly = False
        End If
    End Sub

    Private Sub Text16_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Text16.KeyPress

        ' This ensures that the textbox only accepts letters, numbers, underlines, commas, periods, hyphens and slashes
        Dim strValidate As String
        strValidate = "0123456789QWERTZUIOPASDFGHJKLYXCVBNMqwertzuiopasdfghjklyxcvbnm_.,-\/" & Chr(127) & Chr(8) ' Chr(127) -> delete; Chr(8) -> backspace
        If InStr(strValidate, e.KeyChar) = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Text17 uses the lngarr(13) and lngarr(12) warning, the same one as Text8, instead of the
    ''' pair used by Text9 to Text16.
    ''' </summary>
    Private Sub Text17_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Text17.KeyDown
        If e.Control And e.KeyCode = Keys.V Then
            Text17.ReadOnly = True
            MsgBox(lngarr(13).ToString, MsgBoxStyle.Exclamation, lngarr(12).ToString)
            Text17.ReadOnly = False
        End If
    End Sub

    ''' <summary>
    ''' Same character set as Text9: no slashes.
    ''' </summary>
    Private Sub Text17_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Text17.KeyPress

        ' This ensures that the textbox only accepts letters, numbers, underlines, commas, periods and hyphens
        Dim strValidate As String
        strValidate = "0123456789QWERTZUIOPASDFGHJKLYXCVBNMqwertzuiopasdfghjklyxcvbnm_.,-" & Chr(127) & Chr(8) ' Chr(127) -> delete; Chr(8) -> backspace
        If InStr(strValidate, e.KeyChar) = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub Text17_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Text17.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            MsgBox(lngarr(15).ToString, MsgBoxStyle.Exclamation, lngarr(14).ToString)
        End If
    End Sub


    ''' <summary>
    ''' Setting Cancel means a close request, including Me.Close() called in this class, never
    ''' actually closes Form1. That is why DoubleClickCall follows each Me.Close() with End to stop
    ''' the process.
    ''' </summary>
    Private Sub Form1_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        'ignore closing
        e.Cancel = True

        'hide child forms
        Form2.Visible = False
        Form3.Visible = False
        AboutBox1.Visible = False
        Form4.Visible = False
        Form5.Visible = False
        ' Enabling Timer2 is the only step taken after hiding; whatever its Tick handler does runs
        ' later, once this handler has returned.
        Timer2.Enabled = True

    End Sub

    ''' <summary>
    ''' The order matters: language strings are loaded before anything shows lngarr text, and skin
    ''' images come next. Settings are read before the checkbox states drive field visibility.
    ''' CheckOS runs before bVistaInstalled is tested.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        CheckRunSettings()

        'get language selection
        Form2.bKillListBox = True ' bKillListbox = true; if form2 nothing has been changed in his listbox of languages (multiple selectflags!)
        GetLanguage()
        LoadLanguageFiles()
        MakeDefaultLanguageSelection()
        LoadCustomStrings()
        Form2.bKillListBox = False

        ' get skin selection
        Form2.bKillListBox2 = True ' bKillListbox2 = true; if form2 nothing has been changed in his listbox of skins (multiple selectflags!)
        GetSkin()
        LoadSkinProperties()
        MakeDefaultSkinSelection()
        OverrideDefaultImages()
        Form2.bKillListBox2 = False

        ' settings.ini is the file SaveSettings writes when given this same path: five True/False
        ' lines, a ships folder line and a Yes/No line.
        GetSettings(AppPath() & "\settings.ini")
        GetSettings2()
        GetSettings3()

        ' Each checkbox controls one group of label, text boxes and buttons. Either branch empties
        ' the group's text, so fields always start blank.
        If Check1.Checked = True Then
            Label7.Visible = True
            Text6.Visible = True
            Command7.Visible = True
            Text6.Text = ""
        Else
            Label7.Visible = False
            Text6.Visible = False
            Command7.Visible = False
            Text6.Text = ""
        End If

        If Check2.Checked = True Then
            Label9.Visible = True
            Text7.Visible = True
            Command9.Visible = True
            Label10.Visible = True
            Text8.Visible = True
            Command10.Visible = True
            Text7.Text = ""
            Text8.Text = ""
        Else
            Label9.Visible = False
            Text7.Visible = False
            Command9.Visible = False
            Label10.Visible = False
            Text8.Visible = False
            Command10.Visible = False
            Text7.Text = ""
            Text8.Text = ""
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
            Text9.Text = ""
            Text10.Text = ""
            Text11.Text = ""
            Text12.Text = ""
            Text13.Text = ""
            Text14.Text = ""
            Text15.Text = ""
            Text16.Text = ""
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
            Text9.Text = ""
            Text10.Text = ""
            Text11.Text = ""
            Text12.Text = ""
            Text13.Text = ""
            Text14.Text = ""
            Text15.Text = ""
            Text16.Text = ""
        End If


        If Check4.Checked = True Then
            Command16.Visible = True
            Label14.Visible = True
            Text17.Visible = True
            Command17.Visible = True
            Command18.Visible = True
            Text17.Text = ""
        Else
            Command16.Visible = False
            Label14.Visible = False
            Text17.Visible = False
            Command17.Visible = False
            Command18.Visible = False
            Text17.Text = ""
        End If

        ' The translucency option applies the same opacity to Form1 and all five other forms: 0.85
        ' when checked, fully opaque otherwise.
        If CheckBox1.Checked = True Then
            Me.Opacity = 0.85
            Form2.Opacity = 0.85
            Form3.Opacity = 0.85
            AboutBox1.Opacity = 0.85
            Form4.Opacity = 0.85
            Form5.Opacity = 0.85
        Else
            Me.Opacity = 1
            Form2.Opacity = 1
            Form3.Opacity = 1
            AboutBox1.Opacity = 1
            Form4.Opacity = 1
            Form5.Opacity = 1
        End If

        ' Text4 and ComboBox1 get the same eleven categories in the same order. Items.Add appends,
        ' so running this again would list each category twice.
        Text4.Items.Add("Bases")
        Text4.Items.Add("Breen Ships")
        Text4.Items.Add("Borg Ships")
        Text4.Items.Add("Card Ships")
        Text4.Items.Add("Dominion Ships")
        Text4.Items.Add("Fed Ships")
        Text4.Items.Add("Ferengi Ships")
        Text4.Items.Add("Kessok Ships")
        Text4.Items.Add("Klingon Ships")
        Text4.Items.Add("Other Ships")
        Text4.Items.Add("Romulan Ships")

        ComboBox1.Items.Add("Bases")
        ComboBox1.Items.Add("Breen Ships")
        ComboBox1.Items.Add("Borg Ships")
        ComboBox1.Items.Add("Card Ships")
        ComboBox1.Items.Add("Dominion Ships")
        ComboBox1.Items.Add("Fed Ships")
        ComboBox1.Items.Add("Ferengi Ships")
        ComboBox1.Items.Add("Kessok Ships")
        ComboBox1.Items.Add("Klingon Ships")
        ComboBox1.Items.Add("Other Ships")
        ComboBox1.Items.Add("Romulan Ships")

        ' Form4 starts with RadioButton1 selected and its three progress bars set to 100.
        Form4.RadioButton1.Checked = True
        Form4.RadioButton2.Checked = False

        Form4.ProgressBar1.Value = 100
        Form4.ProgressBar2.Value = 100
        Form4.ProgressBar3.Value = 100

        ' Mode handling and the graphics refresh run after the skin and settings have been loaded.
        HandleModeSelection(ModeSelected)
        RefreshAllGraphics()

        CheckOS()

        ' Disposing the tab removes it from Form2 for the rest of the run; it is not recreated if
        ' the value of bVistaInstalled changes later.
        If bVistaInstalled = False Then Form2.TabPage4.Dispose() ' Galaxy Tab is only used when Vista is installed, so we don't need it otherwise

        ' Command() returns the whole command-line argument string. Stripping the quote characters
        ' turns "C:\My Files\a.zip", in quotes, into C:\My Files\a.zip, spaces kept. An empty
        ' result means a normal start, and DoubleClickCall is skipped.
        sFileName = Command()
        sFileName = sFileName.Replace(Chr(34), "")
        If sFileName <> "" Then DoubleClickCall()

    End Sub


    ''' <summary>
    ''' Passes the file named on the command line to the unpacker through parameters.cfg, then
    ''' terminates the whole program with End. Form1 is never left running on this path.
    ''' </summary>
    Sub DoubleClickCall()
        Dim sReader As StreamReader ' variable to read from an external file
        Dim sWriter As StreamWriter ' variable to write to an external file
        Dim sLine1 As String ' line1 of external file
        Dim sLine2 As String ' line2 of external file
        Dim sUnpackedPath As String
        Dim myUnpack As Process
        ' With no parameters.cfg there is no unpack folder to read, so the program ends at once;
        ' the Close call is cancelled by FormClosing, and End does the exit.
        If Not File.Exists(AppPath() & "\parameters.cfg") Then
            Me.Close()
            End
        Else
            sReader = File.OpenText(AppPath() & "\parameters.cfg")
            With sReader
                sLine1 = .ReadLine
                sLine2 = .ReadLine
            End With
            sReader.Close()

            sWriter = File.CreateText(AppPath() & "\parameters.cfg")
            With sWriter
                .WriteLine(sLine1)
                .WriteLine(sFileName)
            End With
            sWriter.Close()

            ' Clearing sFileName means a later call would find it empty and not write the same
            ' name again.
            sFileName = "" ' The name is in the file now, so clear this variable - if another doubleclick occurs, it is added to the file again.

            sUnpackedPath = sLine1
            If sUnpackedPath = "Default" Then
                sUnpackedPath = AppPath() & "\unpacked\"
            End If
            If Not Directory.Exists(sUnpackedPath) Then Directory.CreateDirectory(sUnpackedPath)
            If Not File.Exists(AppPath() & "\BCMod Unpacker.exe") Then
                Me.Close()
                End
            Else
                ' WaitForExit blocks until the unpacker finishes, so the completion message
                ' lngarr(68) only appears after it has read parameters.cfg and done its work.
                myUnpack = Process.Start(AppPath() & "\BCMod Unpacker.exe")
                myUnpack.WaitForExit()
                myUnpack.Close()
                MsgBox(lngarr(68).ToString, MsgBoxStyle.Information, lngarr(67).ToString)
                Me.Close()
                End
            End If
        End If
    End Sub

    ''' <summary>
    ''' Does the same hiding and Timer2 start as FormClosing, without a close request.
    ''' </summary>
    Private Sub Command1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command1.Click
        Form2.Visible = False
        Form3.Visible = False
        AboutBox1.Visible = False
        Form4.Visible = False
        Form5.Visible = False
        Timer2.Enabled = True
    End Sub

    ''' <summary>
    ''' Each help button shows a message whose text is at one lngarr index and whose title is at the
    ''' index just below it, for example 70 and 69 here.
    ''' </summary>
    Private Sub Command3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command3.Click
        MsgBox(lngarr(70).ToString, MsgBoxStyle.Information, lngarr(69).ToString)
    End Sub

    Private Sub Command4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command4.Click
        MsgBox(lngarr(72).ToString, MsgBoxStyle.Information, lngarr(71).ToString)
    End Sub

    Private Sub Command5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command5.Click
        MsgBox(lngarr(74).ToString, MsgBoxStyle.Information, lngarr(73).ToString)
    End Sub

    Private Sub Command6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command6.Click
        MsgBox(lngarr(76).ToString, MsgBoxStyle.Information, lngarr(75).ToString)
    End Sub

    Private Sub Command7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command7.Click
        MsgBox(lngarr(78).ToString, MsgBoxStyle.Information, lngarr(77).ToString)
    End Sub

    Private Sub Command8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command8.Click
        MsgBox(lngarr(80).ToString, MsgBoxStyle.Information, lngarr(79).ToString)
    End Sub

    Private Sub Command9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command9.Click
        MsgBox(lngarr(82).ToString, MsgBoxStyle.Information, lngarr(81).ToString)
    End Sub

    Private Sub Command10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command10.Click
        MsgBox(lngarr(84).ToString, MsgBoxStyle.Information, lngarr(83).ToString)
    End Sub

    ''' <summary>
    ''' Clears all seventeen fields, hidden ones included. For the Text4 list this clears only its
    ''' displayed text; its items stay.
    ''' </summary>
    Private Sub Command11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command11.Click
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
    End Sub

    Private Sub Command12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command12.Click
        DoBrowseForText1()
    End Sub

    ''' <summary>
    ''' Opens a file dialog that starts in the application folder and accepts only an existing .py
    ''' or .pyc file; cancelling leaves Text1 unchanged.
    ''' </summary>
    Private Sub DoBrowseForText1()
        Dim OFDBrowse As OpenFileDialog = New OpenFileDialog
        Dim f As Filename = New Filename
        With OFDBrowse
            f.sFolderAndName = Text1.Text
            .InitialDirectory = f.AddBackslash(AppPath())
            ' RestoreDirectory puts the process's current directory back after the dialog closes,
            ' so later relative paths are not affected by where the user browsed.
            .RestoreDirectory = True
            .CheckFileExists = True
            .ReadOnlyChecked = True
            .ShowReadOnly = False
            .Filter = "Python|*.py; *.pyc"
            .Title = lngarr(85).ToString
            If .ShowDialog() = DialogResult.OK Then
                Text1.Text = .FileName
                ReturnNameForText1()
            End If
        End With
    End Sub

    ''' <summary>
    ''' Replaces the full path just stored in Text1 with Filename's sNameNoExt value for it, after
    ''' trimming surrounding spaces.
    ''' </summary>
    Private Sub ReturnNameForText1()
        Dim f As Filename = New Filename
        With f
            .sFolderAndName = Trim(Text1.Text)
        End With
        Text1.Text = f.sNameNoExt
    End Sub

    Private Sub Command13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command13.Click
        DoBrowseForText2()
    End Sub

    ''' <summary>
    ''' Same as DoBrowseForText1, except that it filters for .tga files and fills Text2.
    ''' </summary>
    Private Sub DoBrowseForText2()
        Dim OFDBrowse As OpenFileDialog = New OpenFileDialog
        Dim f As Filename = New Filename
        With OFDBrowse
            f.sFolderAndName = Text2.Text
            .InitialDirectory = f.AddBackslash(AppPath())
            .RestoreDirectory = True
            .CheckFileExists = True
            .ReadOnlyChecked = True
            .ShowReadOnly = False
            .Filter = "TGA|*.tga"
            .Title = lngarr(85).ToString
            If .ShowDialog() = DialogResult.OK Then
                Text2.Text = .FileName
                ReturnNameForText2()
            End If
        End With
    End Sub

    Private Sub ReturnNameForText2()
        Dim f As Filename = New Filename
        With f
            .sFolderAndName = Trim(Text2.Text)
        End With
        Text2.Text = f.sNameNoExt
    End Sub

    Private Sub Command14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command14.Click
        MsgBox(lngarr(87).ToString, MsgBoxStyle.Information, lngarr(86).ToString)
    End Sub

    Private Sub Command15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command15.Click
        MsgBox(lngarr(89).ToString, MsgBoxStyle.Information, lngarr(88).ToString)
    End Sub

    Private Sub Command17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command17.Click
        MsgBox(lngarr(91).ToString, MsgBoxStyle.Information, lngarr(90).ToString)
    End Sub

    Private Sub Command18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command18.Click
        DoBrowseForText17()
    End Sub

    ''' <summary>
    ''' Same as DoBrowseForText1, but for Text17.
    ''' </summary>
    Private Sub DoBrowseForText17()
        Dim OFDBrowse As OpenFileDialog = New OpenFileDialog
        Dim f As Filename = New Filename
        With OFDBrowse
            f.sFolderAndName = Text17.Text
            .InitialDirectory = f.AddBackslash(AppPath())
            .RestoreDirectory = True
            .CheckFileExists = True
            .ReadOnlyChecked = True
            .ShowReadOnly = False
            .Filter = "Python|*.py; *.pyc"
            .Title = lngarr(85).ToString
            If .ShowDialog() = DialogResult.OK Then
                Text17.Text = .FileName
                ReturnNameForText17()
            End If
        End With
    End Sub

    Private Sub ReturnNameForText17()
        Dim f As Filename = New Filename
        With f
            .sFolderAndName = Trim(Text17.Text)
        End With
        Text17.Text = f.sNameNoExt
    End Sub

    ''' <summary>
    ''' Every path writes seven lines: the five checkbox states as True or False, then a ships
    ''' folder or "Default", then "Yes" or "No" from Form2.RadioButton1. With all boxes checked, an
    ''' existing D:\Ships folder and RadioButton1 set, the file reads True five times, then
    ''' D:\Ships, then Yes.
    ''' </summary>
    Public Sub SaveSettings(ByVal [Filename] As String)
        Dim settingsFile As StreamWriter
        ' CreateText replaces any existing file, so the previous settings are gone even if the
        ' write stops early.
        settingsFile = File.CreateText([Filename])
        With settingsFile
            .WriteLine(Check1.Checked)
            .WriteLine(Check2.Checked)
            .WriteLine(Check3.Checked)
            .WriteLine(Check4.Checked)
            .WriteLine(CheckBox1.Checked)
            ' The exact default folder, an empty box or a leading space are all stored as
            ' "Default", and the box is reset to the default folder. "...\Ships" without the
            ' trailing backslash does not match and is saved as it stands.
            If Form2.TextBox1.Text = AppPath() & "\scripts\Custom\Ships\" _
            Or Form2.TextBox1.Text.StartsWith(" ") Or Form2.TextBox1.Text = "" Then
                .WriteLine("Default")
                Form2.TextBox1.Text = AppPath() & "\scripts\Custom\Ships\"
            Else
                ' A folder that does not exist is stored as "Default". This branch writes the
                ' Yes/No line and closes the file itself before returning, so the file keeps its
                ' seven-line layout even though the normal ending below is skipped.
                If Not Directory.Exists(Form2.TextBox1.Text) Then
                    .WriteLine("Default")
                    If Form2.RadioButton1.Checked = True Then
                        .WriteLine("Yes")
                    Else
                        .WriteLine("No")
                    End If
                    .Close()
                    Form2.TextBox1.Text = AppPath() & "\scripts\Custom\Ships\"
                    MsgBox(lngarr(93).ToString, _
                           MsgBoxStyle.Critical, lngarr(92).ToString)
                    Me.BringToFront()
                    Exit Sub
                Else
                    .WriteLine(Form2.TextBox1.Text)
                End If
            End If
            ' Normal ending: the Yes/No line goes after the folder line, and the file is closed.
            If Form2.RadioButton1.Checked = True Then
                .WriteLine("Yes")
            Else
                .WriteLine("No")
            End If
            .Close()
        End With
    End Sub

    Public Sub SaveSettings2()
        Dim settingsFile As StreamWriter
        settingsFile = File.CreateText(AppPath() & "\parameters.cfg")
        With settingsFile
            If Form3.TextBox1.Text = AppPath() & "\unpacked\" Or _
            Form3.TextBox1.Text.StartsWith(" ") Or Form3.TextBox1.Text = "" Then
                .WriteLine("Default")
                .WriteLine("Nothing")
                .Close()
                Form3.TextBox1.Text = AppPath() & "\unpacked\"
                Exit Sub
            End If
            ' A folder that does not exist is also stored as "Default", and the user is shown the
            ' lngarr(95) error before the method returns.
            If Not Directory.Exists(Form3.TextBox1.Text) Then
                .WriteLine("Default")
                .WriteLine("Nothing")
                .Close()
                Form3.TextBox1.Text = AppPath() & "\unpacked\"
                MsgBox(lngarr(95).ToString, _
                       MsgBoxStyle.Critical, lngarr(94).ToString)
                Me.BringToFront()
                Exit Sub
            End If
            .WriteLine(Form3.TextBox1.Text)
            .WriteLine("Nothing")
            .Close()
        End With
    End Sub

End Class
