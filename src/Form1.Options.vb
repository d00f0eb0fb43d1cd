' Loads the options from options.ini beside the application, which must have exactly six lines:
' autoload flag, autoload folder, stbc folder, mode, language and theme. GetSettings3 checks each
' value and puts it into the public fields and into controls on Form4 and Form5. When the file is
' missing, has the wrong line count, or names a folder that fails its check, it resets the
' affected value and calls SaveSettings3. If that raised no error, it rereads the file, then shows
' a message built from lngarr entries. Each checkbox click handler first calls all three save
' routines, then shows or hides its group of inputs and empties them.
Imports System.IO

Partial Public Class Form1

    ''' <summary>
    ''' Filled by GetSettings3 from the fourth line of options.ini, after it has been checked
    ''' against the four allowed mode names.
    ''' </summary>
    Public ModeSelected As String
    Public LangSelection As String
    Public ThemeSelection As String

    ''' <summary>
    ''' WithEvents lets these buttons be wired with Handles clauses; the click handlers below show
    ''' and hide them with their checkbox.
    ''' </summary>
    Friend WithEvents Command7 As System.Windows.Forms.Button
    Friend WithEvents Command9 As System.Windows.Forms.Button
    Friend WithEvents Command10 As System.Windows.Forms.Button
    Friend WithEvents Command14 As System.Windows.Forms.Button
    Friend WithEvents Command15 As System.Windows.Forms.Button
    Friend WithEvents Command16 As System.Windows.Forms.Button
    Friend WithEvents Command17 As System.Windows.Forms.Button
    Friend WithEvents Command18 As System.Windows.Forms.Button

    Public Sub GetSettings3()
        ' Any runtime error moves on to the next statement, so a bad value leaves the control it
        ' was meant for unchanged. For example, a first line that CBool cannot convert leaves
        ' Form5.CheckBox1 as it was.
        On Error Resume Next
        Dim intCounter As Integer = 0
        If File.Exists(AppPath() & "\" & "options.ini") = True Then
            Dim objReader As StreamReader
            objReader = File.OpenText(AppPath() & "\" & "options.ini")
            ' Counts the lines first. The values are read only when the count is exactly 6, so a
            ' file with 5 or 7 lines goes to the reset branch further down.
            While objReader IsNot Nothing AndAlso objReader.Peek() <> -1
                objReader.ReadLine()
                intCounter = intCounter + 1
            End While
            objReader.Close()
            If intCounter = 6 Then
                objReader = File.OpenText(AppPath() & "\" & "options.ini")
                With objReader
                    Dim CustomAutoload As String = .ReadLine
                    Dim Line2 As String = .ReadLine()
                    Dim StbcDir As String = .ReadLine()
                    Dim ModeCustomSelected As String = .ReadLine()
                    Dim LanguageCustomSelected As String = .ReadLine()
                    Dim ThemeCustomSelected As String = .ReadLine()
                    ' Any mode other than these four exact strings falls back to "BCSMC".
                    If Not (ModeCustomSelected = "BCSMC" Or ModeCustomSelected = "Fast BCSMC" Or ModeCustomSelected = "BCMP Fixer" Or ModeCustomSelected = "Plugin Editor") Then
                        ModeCustomSelected = "BCSMC"
                    End If

                    ' The theme value is treated as a file name under AppPath; if that file is
                    ' absent, the theme becomes "Default".
                    If Not File.Exists(AppPath() & "\" & ThemeCustomSelected) = True Then
                        ThemeCustomSelected = "Default"
                    End If

                    ModeSelected = ModeCustomSelected
                    LangSelection = LanguageCustomSelected
                    If ThemeSelection <> "Default" Then
                        ThemeSelection = ThemeCustomSelected
                    End If

                    Form5.CheckBox1.Checked = CBool(CustomAutoload)
                    ' "Default", an empty line or a line that starts with a space all mean the
                    ' built-in autoload folder under scripts\Custom\Autoload.
                    If Line2 = "Default" Or Line2.StartsWith(" ") Or Line2 = "" Then
                        Form4.TextBox1.Text = AppPath() & "\scripts\Custom\Autoload\"
                    Else
                        Form4.TextBox1.Text = Line2
                        ' A custom autoload folder that does not exist starts the reset path. The
                        ' stbc value is still checked first so that SaveSettings3 gets a
                        ' consistent Form5 value.
                        If Directory.Exists(Form4.TextBox1.Text) = False Then
                            If StbcDir = "None" Or StbcDir.StartsWith(" ") Or StbcDir = "" Then
                                Form5.TextBox1.Text = lngarr.Item(96).ToString
                            Else
                                Form5.TextBox1.Text = StbcDir
                                ' An stbc folder is accepted only if it exists and contains
                                ' stbc.exe; otherwise the text falls back to lngarr entry 96.
                                If Directory.Exists(Form5.TextBox1.Text) = False Or Not File.Exists(Form5.TextBox1.Text & "\stbc.exe") Then
                                    Form5.TextBox1.Text = lngarr.Item(96).ToString
                                    MsgBox(lngarr.Item(98).ToString, MsgBoxStyle.Critical, lngarr.Item(97).ToString)
                                End If
                            End If
                            ' The reader is closed before SaveSettings3 runs and before the reread
                            ' opens options.ini again.
                            objReader.Close()
                            Form4.TextBox1.Text = AppPath() & "\scripts\Custom\Autoload\"
                            ' Clearing Err here means Err.Number on the next check shows only
                            ' whether SaveSettings3 failed, not an earlier error that Resume Next
                            ' skipped over.
                            Err.Clear()
                            Call SaveSettings3()
                            ' After a failed check, the defaults are saved and, when that worked,
                            ' the method calls itself again to read them.
                            If Err.Number = 0 Then Call GetSettings3()
                            ' The message is shown after the reread, and Exit Sub stops this call
                            ' from going on with the values it read before the reset.
                            MsgBox(lngarr.Item(100).ToString, MsgBoxStyle.Critical, lngarr.Item(99).ToString)
                            Exit Sub
                        End If
                    End If
                    ' Reached only when the autoload folder was the default or exists.
                    If StbcDir = "None" Or StbcDir.StartsWith(" ") Or StbcDir = "" Then
                        Form5.TextBox1.Text = lngarr.Item(96).ToString
                    Else
                        Form5.TextBox1.Text = StbcDir
                        If Directory.Exists(Form5.TextBox1.Text) = False Or Not File.Exists(Form5.TextBox1.Text & "\stbc.exe") Then
                            ' Same reset as above for a bad stbc folder alone; the autoload folder
                            ' read from the file is kept.
                            objReader.Close()
                            Form5.TextBox1.Text = lngarr.Item(96).ToString
                            Err.Clear()
                            Call SaveSettings3()
                            If Err.Number = 0 Then Call GetSettings3()
                            MsgBox(lngarr.Item(98).ToString, MsgBoxStyle.Critical, lngarr.Item(97).ToString)
                            Exit Sub
                        End If
                    End If
                    objReader.Close()
                    objReader = Nothing
                End With
            Else
                ' Wrong line count: only the autoload folder is set to its default before saving
                ' and rereading.
                Form4.TextBox1.Text = AppPath() & "\scripts\Custom\Autoload\"
                Err.Clear()
                Call SaveSettings3()
                If Err.Number = 0 Then Call GetSettings3()
                MsgBox(lngarr.Item(108).ToString, MsgBoxStyle.Critical, lngarr.Item(107).ToString)
            End If
        Else
            ' No options.ini at all: the same reset runs, but the message uses lngarr entry 109
            ' instead of 108.
            Form4.TextBox1.Text = AppPath() & "\scripts\Custom\Autoload\"
            Err.Clear()
            Call SaveSettings3()
            If Err.Number = 0 Then Call GetSettings3()
            MsgBox(lngarr.Item(109).ToString, MsgBoxStyle.Critical, lngarr.Item(107).ToString)
        End If
    End Sub
#Region "Custom Extensions controls"

    'AutoLoad
    Private Sub Check1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Check1.Click
        ' All three settings routines run before the inputs below are cleared, so the save sees
        ' the text boxes as they were before this click.
        Call SaveSettings(AppPath() & "\" & "settings.ini")
        Call SaveSettings2()
        Call SaveSettings3()
        If Check1.Checked = True Then
            Label7.Visible = True
            Text6.Visible = True
            Command7.Visible = True
            ' The path box is emptied in both branches, so turning the option off and on again
            ' discards what was typed.
            Text6.Text = ""
        Else
            Label7.Visible = False
            Text6.Visible = False
            Command7.Visible = False
            Text6.Text = ""
        End If
    End Sub

    'Custom Ship
    Private Sub Check2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Check2.Click
        ' Custom ship option: saves settings, then shows or hides two label, text box and button
        ' sets and empties both text boxes.
        Call SaveSettings(AppPath() & "\" & "settings.ini")
        Call SaveSettings2()
        Call SaveSettings3()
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
    End Sub

    'Skins
    Private Sub Check3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Check3.Click
        ' Skins option: saves settings, then shows or hides three labels, two buttons and eight
        ' text boxes (Text9 to Text16).
        Call SaveSettings(AppPath() & "\" & "settings.ini")
        Call SaveSettings2()
        Call SaveSettings3()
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
            ' All eight skin text boxes are emptied whether the option was turned on or off.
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
    End Sub

    'Custom stbc.exe
    Private Sub Check4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Check4.Click
        ' Custom stbc.exe option: saves settings, then shows or hides three buttons, a label and
        ' Text17.
        Call SaveSettings(AppPath() & "\" & "settings.ini")
        Call SaveSettings2()
        Call SaveSettings3()
        If Check4.Checked = True Then
            Command16.Visible = True
            Label14.Visible = True
            Text17.Visible = True
            Command17.Visible = True
            Command18.Visible = True
            ' Text17 is emptied in both branches, like the other groups.
            Text17.Text = ""
        Else
            Command16.Visible = False
            Label14.Visible = False
            Text17.Visible = False
            Command17.Visible = False
            Command18.Visible = False
            Text17.Text = ""
        End If
    End Sub

#End Region

End Class
