' Saves and restores the tool's settings through plain text files in the application folder.
' SaveSettings3 writes options.ini from controls on Form2, Form4 and Form5, and GetSettings and
' GetSettings2 read a seven-line settings file and parameters.cfg back into controls on Form1,
' Form2 and Form3. Any path that is blank, starts with a space or points to a missing folder is
' replaced with a folder under AppPath, and a warning is shown whose text and title come from
' lngarr. When a read is rejected, the reader rewrites the file through SaveSettings or
' SaveSettings2 and then calls itself to read it again.
Imports System.IO
Imports System.Windows.Forms
Imports Microsoft.VisualBasic
Partial Public Class Form1
    ''' <summary>
    ''' Localized strings indexed by position; entries 92 to 106 supply the warning texts and titles
    ''' here, and entry 96 is also the placeholder text that Form5.TextBox1 shows when no game
    ''' folder is set.
    ''' </summary>
    Public lngarr As New ArrayList
    ''' <summary>
    ''' Short skin names kept parallel to Form2.ListBox2, so the entry at a list index is the name
    ''' saved for that row; a list row with no matching entry makes the save throw.
    ''' </summary>
    Public skinarrshort As New ArrayList

    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents ListBox2 As System.Windows.Forms.ListBox
    ''' <summary>
    ''' Filled from the fifth line of the settings file by GetSettings.
    ''' </summary>
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' Always writes six lines to options.ini: the Form5 check state, the Form4 folder or Default,
    ''' the Form5 game folder or None, the mode name, the language and the skin. Each branch repeats
    ''' the same mode, language and skin steps and differs only in what it writes for the two
    ''' folders and which warning it shows.
    ''' </summary>
    Public Sub SaveSettings3()
        ' The file is created or truncated before any validation, so even a run that warns and
        ' exits leaves a complete six-line file.
        Dim sw As StreamWriter = File.CreateText(AppPath() & "\options.ini")
        Dim MyList1 As String, MyList2 As String, item As String, item2 As String
        Dim MySelected1 As Integer, MySelected2 As Integer
        ' Stays BCSMC when none of the four radio buttons is checked.
        Dim SaveVersion As String = "BCSMC"

        sw.WriteLine(Form5.CheckBox1.Checked.ToString)

        ' The comparison is an exact string match, so a path such as the default folder without
        ' its trailing backslash is not seen as the default; it goes to the existence check below
        ' and, if the folder exists, is written verbatim. VB's Or evaluates all three tests.
        If Form4.TextBox1.Text = AppPath() & "\scripts\Custom\Autoload\" Or Form4.TextBox1.Text.StartsWith(" ") Or Form4.TextBox1.Text = "" Then
            sw.WriteLine("Default")
            ' Normalises blank or space-led input back to the default folder so the screen matches
            ' the Default just written.
            Form4.TextBox1.Text = AppPath() & "\scripts\Custom\Autoload\"
            ' The placeholder text from lngarr(96), an empty box or a leading space all mean no
            ' game folder and are saved as None.
            If Form5.TextBox1.Text = lngarr(96).ToString Or Form5.TextBox1.Text.StartsWith(" ") Or Form5.TextBox1.Text = "" Then
                sw.WriteLine("None")
                If Form2.RadioButton3.Checked = True Then
                    SaveVersion = "BCSMC"
                ElseIf Form2.RadioButton4.Checked = True Then
                    SaveVersion = "Fast BCSMC"
                ElseIf Form2.RadioButton5.Checked = True Then
                    SaveVersion = "Plugin Editor"
                ElseIf Form2.RadioButton6.Checked = True Then
                    SaveVersion = "BCMP Fixer"
                Else

                End If
                sw.WriteLine(SaveVersion)
                ' A SelectedIndex of -1 means nothing is selected, and English is saved instead.
                If Not Form2.ListBox1.SelectedIndex = -1 Then
                    MySelected1 = Form2.ListBox1.SelectedIndex
                    item = Form2.ListBox1.Items(MySelected1)
                    MyList1 = item.ToString
                Else
                    MyList1 = "English"
                End If
                sw.WriteLine(MyList1)
                If Not Form2.ListBox2.SelectedIndex = -1 Then
                    MySelected2 = Form2.ListBox2.SelectedIndex
                    ' Reads the short name from skinarrshort rather than the list text, relying on
                    ' the two lists sharing indices.
                    item2 = skinarrshort(MySelected2)
                    MyList2 = item2.ToString
                Else
                    MyList2 = "Default"
                End If
                sw.WriteLine(MyList2)
                ' Restores the placeholder so a blank or space-led entry is not left in the box.
                Form5.TextBox1.Text = lngarr(96).ToString
            Else
                ' A game folder counts only if it exists and contains stbc.exe; for example, an
                ' existing folder without that file is still saved as None.
                If Not IO.Directory.Exists(Form5.TextBox1.Text) Or Not IO.File.Exists(Form5.TextBox1.Text & "\stbc.exe") Then
                    sw.WriteLine("None")
                    If Form2.RadioButton3.Checked = True Then
                        SaveVersion = "BCSMC"
                    ElseIf Form2.RadioButton4.Checked = True Then
                        SaveVersion = "Fast BCSMC"
                    ElseIf Form2.RadioButton5.Checked = True Then
                        SaveVersion = "Plugin Editor"
                    ElseIf Form2.RadioButton6.Checked = True Then
                        SaveVersion = "BCMP Fixer"
                    Else

                    End If
                    sw.WriteLine(SaveVersion)
                    If Not Form2.ListBox1.SelectedIndex = -1 Then
                        MySelected1 = Form2.ListBox1.SelectedIndex
                        item = Form2.ListBox1.Items(MySelected1)
                        MyList1 = item.ToString
                    Else
                        MyList1 = "English"
                    End If
                    sw.WriteLine(MyList1)
                    If Not Form2.ListBox2.SelectedIndex = -1 Then
                        MySelected2 = Form2.ListBox2.SelectedIndex
                        item2 = skinarrshort(MySelected2)
                        MyList2 = item2.ToString
                    Else
                        MyList2 = "Default"
                    End If
                    sw.WriteLine(MyList2)
                    ' Closed here because Exit Sub below skips the Close at the end of this
                    ' branch, and the warning is shown only after the file is complete.
                    sw.Close()
                    Form5.TextBox1.Text = lngarr(96).ToString
                    MsgBox(lngarr(98).ToString, _
                            MsgBoxStyle.Critical, lngarr(97).ToString)
                    Me.BringToFront()
                    Exit Sub
                Else
                    ' The verified game folder is stored exactly as typed.
                    sw.WriteLine(Form5.TextBox1.Text)
                    If Form2.RadioButton3.Checked = True Then
                        SaveVersion = "BCSMC"
                    ElseIf Form2.RadioButton4.Checked = True Then
                        SaveVersion = "Fast BCSMC"
                    ElseIf Form2.RadioButton5.Checked = True Then
                        SaveVersion = "Plugin Editor"
                    ElseIf Form2.RadioButton6.Checked = True Then
                        SaveVersion = "BCMP Fixer"
                    Else

                    End If
                    sw.WriteLine(SaveVersion)
                    If Not Form2.ListBox1.SelectedIndex = -1 Then
                        MySelected1 = Form2.ListBox1.SelectedIndex
                        item = Form2.ListBox1.Items(MySelected1)
                        MyList1 = item.ToString
                    Else
                        MyList1 = "English"
                    End If
                    sw.WriteLine(MyList1)
                    If Not Form2.ListBox2.SelectedIndex = -1 Then
                        MySelected2 = Form2.ListBox2.SelectedIndex
                        item2 = skinarrshort(MySelected2)
                        MyList2 = item2.ToString
                    Else
                        MyList2 = "Default"
                    End If
                    sw.WriteLine(MyList2)
                End If
            End If
            ' Ends the branch where the Form4 folder is the default.
            sw.Close()
        Else
            ' A non-default Form4 folder that does not exist is saved as Default, and the warning
            ' below always follows, whatever happens with the game folder.
            If Not IO.Directory.Exists(Form4.TextBox1.Text) Then
                sw.WriteLine("Default")
                If Form5.TextBox1.Text = lngarr(96).ToString Or Form5.TextBox1.Text.StartsWith(" ") Or Form5.TextBox1.Text = "" Then
                    sw.WriteLine("None")
                    If Form2.RadioButton3.Checked = True Then
                        SaveVersion = "BCSMC"
                    ElseIf Form2.RadioButton4.Checked = True Then
                        SaveVersion = "Fast BCSMC"
                    ElseIf Form2.RadioButton5.Checked = True Then
                        SaveVersion = "Plugin Editor"
                    ElseIf Form2.RadioButton6.Checked = True Then
                        SaveVersion = "BCMP Fixer"
                    Else

                    End If
                    sw.WriteLine(SaveVersion)
                    If Not Form2.ListBox1.SelectedIndex = -1 Then
                        MySelected1 = Form2.ListBox1.SelectedIndex
                        item = Form2.ListBox1.Items(MySelected1)
                        MyList1 = item.ToString
                    Else
                        MyList1 = "English"
                    End If
                    sw.WriteLine(MyList1)
                    If Not Form2.ListBox2.SelectedIndex = -1 Then
                        MySelected2 = Form2.ListBox2.SelectedIndex
                        item2 = skinarrshort(MySelected2)
                        MyList2 = item2.ToString
                    Else
                        MyList2 = "Default"
                    End If
                    sw.WriteLine(MyList2)
                    Form5.TextBox1.Text = lngarr(96).ToString
                ElseIf Not IO.Directory.Exists(Form5.TextBox1.Text) Or Not IO.File.Exists(Form5.TextBox1.Text & "\stbc.exe") Then
                    sw.WriteLine("None")
                    If Form2.RadioButton3.Checked = True Then
                        SaveVersion = "BCSMC"
                    ElseIf Form2.RadioButton4.Checked = True Then
                        SaveVersion = "Fast BCSMC"
                    ElseIf Form2.RadioButton5.Checked = True Then
                        SaveVersion = "Plugin Editor"
                    ElseIf Form2.RadioButton6.Checked = True Then
                        SaveVersion = "BCMP Fixer"
                    Else

                    End If
                    sw.WriteLine(SaveVersion)
                    If Not Form2.ListBox1.SelectedIndex = -1 Then
                        MySelected1 = Form2.ListBox1.SelectedIndex
                        item = Form2.ListBox1.Items(MySelected1)
                        MyList1 = item.ToString
                    Else
                        MyList1 = "English"
                    End If
                    sw.WriteLine(MyList1)
                    If Not Form2.ListBox2.SelectedIndex = -1 Then
                        MySelected2 = Form2.ListBox2.SelectedIndex
                        item2 = skinarrshort(MySelected2)
                        MyList2 = item2.ToString
                    Else
                        MyList2 = "Default"
                    End If
                    sw.WriteLine(MyList2)
                    sw.Close()
                    Form5.TextBox1.Text = lngarr(96).ToString
                    ' When both folders are invalid the code does not exit here, so two warnings
                    ' appear in turn: first this game-folder one, then the Form4 one below.
                    MsgBox(lngarr(98).ToString, _
                            MsgBoxStyle.Critical, lngarr(97).ToString)
                    Me.BringToFront()
                Else
                    sw.WriteLine(Form5.TextBox1.Text)
                    If Form2.RadioButton3.Checked = True Then
                        SaveVersion = "BCSMC"
                    ElseIf Form2.RadioButton4.Checked = True Then
                        SaveVersion = "Fast BCSMC"
                    ElseIf Form2.RadioButton5.Checked = True Then
                        SaveVersion = "Plugin Editor"
                    ElseIf Form2.RadioButton6.Checked = True Then
                        SaveVersion = "BCMP Fixer"
                    Else

                    End If
                    sw.WriteLine(SaveVersion)
                    If Not Form2.ListBox1.SelectedIndex = -1 Then
                        MySelected1 = Form2.ListBox1.SelectedIndex
                        item = Form2.ListBox1.Items(MySelected1)
                        MyList1 = item.ToString
                    Else
                        MyList1 = "English"
                    End If
                    sw.WriteLine(MyList1)
                    If Not Form2.ListBox2.SelectedIndex = -1 Then
                        MySelected2 = Form2.ListBox2.SelectedIndex
                        item2 = skinarrshort(MySelected2)
                        MyList2 = item2.ToString
                    Else
                        MyList2 = "Default"
                    End If
                    sw.WriteLine(MyList2)
                End If
                ' Runs after every inner branch, including the one that already closed the writer.
                sw.Close()
                ' The bad Form4 path is replaced on screen with the default folder before the
                ' warning, matching the Default saved in the file.
                Form4.TextBox1.Text = AppPath() & "\scripts\Custom\Autoload\"
                MsgBox(lngarr(100).ToString, _
                            MsgBoxStyle.Critical, lngarr(99).ToString)
                Me.BringToFront()
                Exit Sub
            Else
                ' The Form4 folder exists, so it is saved verbatim and only the game folder still
                ' needs checking.
                sw.WriteLine(Form4.TextBox1.Text)
                If Form5.TextBox1.Text = lngarr(96).ToString Or Form5.TextBox1.Text.StartsWith(" ") Or Form5.TextBox1.Text = "" Then
                    sw.WriteLine("None")
                    If Form2.RadioButton3.Checked = True Then
                        SaveVersion = "BCSMC"
                    ElseIf Form2.RadioButton4.Checked = True Then
                        SaveVersion = "Fast BCSMC"
                    ElseIf Form2.RadioButton5.Checked = True Then
                        SaveVersion = "Plugin Editor"
                    ElseIf Form2.RadioButton6.Checked = True Then
                        SaveVersion = "BCMP Fixer"
                    Else

                    End If
                    sw.WriteLine(SaveVersion)
                    If Not Form2.ListBox1.SelectedIndex = -1 Then
                        MySelected1 = Form2.ListBox1.SelectedIndex
                        item = Form2.ListBox1.Items(MySelected1)
                        MyList1 = item.ToString
                    Else
                        MyList1 = "English"
                    End If
                    sw.WriteLine(MyList1)
                    If Not Form2.ListBox2.SelectedIndex = -1 Then
                        MySelected2 = Form2.ListBox2.SelectedIndex
                        item2 = skinarrshort(MySelected2)
                        MyList2 = item2.ToString
                    Else
                        MyList2 = "Default"
                    End If
                    sw.WriteLine(MyList2)
                    Form5.TextBox1.Text = lngarr(96).ToString
                Else
                    ' Same rule as before: the folder must exist and hold stbc.exe, or None is
                    ' written and the user is warned.
                    If Not IO.Directory.Exists(Form5.TextBox1.Text) Or Not IO.File.Exists(Form5.TextBox1.Text & "\stbc.exe") Then
                        sw.WriteLine("None")
                        If Form2.RadioButton3.Checked = True Then
                            SaveVersion = "BCSMC"
                        ElseIf Form2.RadioButton4.Checked = True Then
                            SaveVersion = "Fast BCSMC"
                        ElseIf Form2.RadioButton5.Checked = True Then
                            SaveVersion = "Plugin Editor"
                        ElseIf Form2.RadioButton6.Checked = True Then
                            SaveVersion = "BCMP Fixer"
                        Else

                        End If
                        sw.WriteLine(SaveVersion)
                        If Not Form2.ListBox1.SelectedIndex = -1 Then
                            MySelected1 = Form2.ListBox1.SelectedIndex
                            item = Form2.ListBox1.Items(MySelected1)
                            MyList1 = item.ToString
                        Else
                            MyList1 = "English"
                        End If
                        sw.WriteLine(MyList1)
                        If Not Form2.ListBox2.SelectedIndex = -1 Then
                            MySelected2 = Form2.ListBox2.SelectedIndex
                            item2 = skinarrshort(MySelected2)
                            MyList2 = item2.ToString
                        Else
                            MyList2 = "Default"
                        End If
                        sw.WriteLine(MyList2)
                        ' Closed before the warning because Exit Sub skips the Close at the end of
                        ' this branch.
                        sw.Close()
                        Form5.TextBox1.Text = lngarr(96).ToString
                        MsgBox(lngarr(98).ToString, _
                            MsgBoxStyle.Critical, lngarr(97).ToString)
                        Me.BringToFront()
                        Exit Sub
                    Else
                        sw.WriteLine(Form5.TextBox1.Text)
                        If Form2.RadioButton3.Checked = True Then
                            SaveVersion = "BCSMC"
                        ElseIf Form2.RadioButton4.Checked = True Then
                            SaveVersion = "Fast BCSMC"
                        ElseIf Form2.RadioButton5.Checked = True Then
                            SaveVersion = "Plugin Editor"
                        ElseIf Form2.RadioButton6.Checked = True Then
                            SaveVersion = "BCMP Fixer"
                        Else

                        End If
                        sw.WriteLine(SaveVersion)
                        If Not Form2.ListBox1.SelectedIndex = -1 Then
                            MySelected1 = Form2.ListBox1.SelectedIndex
                            item = Form2.ListBox1.Items(MySelected1)
                            MyList1 = item.ToString
                        Else
                            MyList1 = "English"
                        End If
                        sw.WriteLine(MyList1)
                        If Not Form2.ListBox2.SelectedIndex = -1 Then
                            MySelected2 = Form2.ListBox2.SelectedIndex
                            item2 = skinarrshort(MySelected2)
                            MyList2 = item2.ToString
                        Else
                            MyList2 = "Default"
                        End If
                        sw.WriteLine(MyList2)
                    End If
                End If
                ' Normal completion when both folders are either valid or deliberately left unset.
                sw.Close()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Applies a seven-line file in order: four Check boxes, CheckBox1, the Form2 ships folder, and
    ''' Yes or anything else for Form2's two radio buttons. Only a file that exists, has seven lines
    ''' and names a usable folder is taken as is; every other case resets the folder, rewrites
    ''' settings.ini, reads it again and warns.
    ''' </summary>
    Public Sub GetSettings(ByVal Filename As String) ' reads the settings
        Dim intCounter As Integer
        ' Any failing statement below is skipped rather than raised, which the Err.Number checks
        ' after each rewrite depend on.
        On Error Resume Next
        If File.Exists(Filename) Then
            Dim objFile = File.OpenText(Filename)
            ' count the lines
            intCounter = 0
            ' Lines are counted before anything is applied, so a file of the wrong length changes
            ' no control. Only exactly 7 lines is accepted, and an empty file, or one that could
            ' not be opened, counts 0.
            Do While objFile IsNot Nothing AndAlso objFile.Peek <> -1
                objFile.ReadLine()
                intCounter += 1
            Loop
            objFile.Close()
            ' end count the lines

            If intCounter = 7 Then
                ' Reopened so reading starts again from the first line after the count consumed
                ' the stream.
                objFile = File.OpenText(Filename)
                With objFile
                    ' Each line is converted to Boolean. Text that cannot be converted raises an
                    ' error that is skipped, leaving that box unchanged, but the line is still
                    ' consumed, so later lines stay aligned.
                    Check1.Checked = .ReadLine()
                    Check2.Checked = .ReadLine()
                    Check3.Checked = .ReadLine()
                    Check4.Checked = .ReadLine()
                    CheckBox1.Checked = .ReadLine()
                    ' Default, an empty line or a leading space selects the ships folder under
                    ' AppPath.
                    Form2.TextBox1.Text = .ReadLine()
                    If Form2.TextBox1.Text = "Default" Or Form2.TextBox1.Text.StartsWith(" ") Or Form2.TextBox1.Text = "" Then
                        Form2.TextBox1.Text = AppPath() & "\scripts\Custom\Ships\"
                    Else
                        ' A named folder that no longer exists is treated like a rejected file.
                        If Not IO.Directory.Exists(Form2.TextBox1.Text) Then
                            Dim x As String
                            x = .ReadLine
                            If x = "Yes" Then
                                Form2.RadioButton1.Checked = True
                            Else
                                Form2.RadioButton2.Checked = True
                            End If
                            .Close()
                            Form2.TextBox1.Text = AppPath() & "\scripts\Custom\Ships\"
                            ' The rewrite always goes to settings.ini, whatever Filename was. It is
                            ' read again only when the rewrite worked, so a file that cannot be
                            ' written keeps the defaults set here.
                            Err.Clear()
                            SaveSettings(AppPath() & "\settings.ini")
                            If Err.Number = 0 Then GetSettings(AppPath() & "\settings.ini")
                            ' Because of the nested read, its own warning, if any, appears before
                            ' this one.
                            MsgBox(lngarr(93).ToString, _
                        MsgBoxStyle.Critical, lngarr(92).ToString)
                            Exit Sub
                        End If
                    End If
                    ' Exactly the text Yes selects RadioButton1, and anything else, including an
                    ' empty line, selects RadioButton2.
                    Dim y As String
                    y = .ReadLine
                    If y = "Yes" Then
                        Form2.RadioButton1.Checked = True
                    Else
                        Form2.RadioButton2.Checked = True
                    End If
                    .Close()
                End With
            Else
                ' Wrong line count: for example, a six-line file changes no checkbox, resets only
                ' the ships folder, and goes through the same rewrite and re-read before its
                ' warning.
                Form2.TextBox1.Text = AppPath() & "\scripts\Custom\Ships\"
                Err.Clear()
                SaveSettings(AppPath() & "\settings.ini")
                If Err.Number = 0 Then GetSettings(AppPath() & "\settings.ini")
                MsgBox(lngarr(102).ToString, _
            MsgBoxStyle.Critical, lngarr(101).ToString)
                Exit Sub
            End If

        Else
            ' Missing file: the same recovery as a wrong count, with its own message text but the
            ' same title.
            Form2.TextBox1.Text = AppPath() & "\scripts\Custom\Ships\"
            Err.Clear()
            SaveSettings(AppPath() & "\settings.ini")
            If Err.Number = 0 Then GetSettings(AppPath() & "\settings.ini")
            MsgBox(lngarr(103).ToString, _
            MsgBoxStyle.Critical, lngarr(101).ToString)
        End If
    End Sub
    ''' <summary>
    ''' Reads parameters.cfg from the application folder into Form3.TextBox1. The file must have
    ''' exactly two lines, yet only the first, the unpacked folder, is used. Any rejection resets to
    ''' the unpacked folder under AppPath, rewrites through SaveSettings2, reads again and warns.
    ''' </summary>
    Public Sub GetSettings2() ' reads the settings
        Dim line As String
        Dim intCounter As Integer
        On Error Resume Next
        If File.Exists(AppPath() & "\parameters.cfg") Then
            Dim objFile = File.OpenText(AppPath() & "\parameters.cfg")
            ' count the lines
            intCounter = 0
            ' A file that could not be opened leaves objFile as Nothing and counts 0, which fails
            ' the two-line test below.
            Do While objFile IsNot Nothing AndAlso objFile.Peek <> -1
                objFile.ReadLine()
                intCounter += 1
            Loop
            objFile.Close()
            ' end count the lines

            If intCounter = 2 Then
                ' Reopened so the first line can be read after counting used up the stream.
                objFile = File.OpenText(AppPath() & "\parameters.cfg")
                With objFile
                    ' The second line is only counted and never read, so its content has no
                    ' effect.
                    line = .ReadLine
                    ' Default, an empty line or a leading space selects the unpacked folder under
                    ' AppPath.
                    If line = "Default" Or line.StartsWith(" ") Or line = "" Then
                        Form3.TextBox1.Text = AppPath() & "\unpacked\"
                    Else
                        Form3.TextBox1.Text = line
                        ' A named folder must exist; for example, a first line naming a deleted
                        ' folder leads to a reset, a rewrite and warning 95.
                        If Not IO.Directory.Exists(Form3.TextBox1.Text) Then
                            ' Closed so parameters.cfg can be rewritten. It is read again only when
                            ' the rewrite worked.
                            objFile.Close()
                            Form3.TextBox1.Text = AppPath() & "\unpacked\"
                            Err.Clear()
                            SaveSettings2()
                            If Err.Number = 0 Then GetSettings2()
                            MsgBox(lngarr(95).ToString, _
                    MsgBoxStyle.Critical, lngarr(94).ToString)
                            Exit Sub
                        End If
                    End If
                    ' Closes the file on the path where the folder was accepted.
                    objFile.Close()
                End With
            Else
                ' Wrong line count: for example, a one-line file is rewritten and re-read before
                ' warning 105 appears.
                Form3.TextBox1.Text = AppPath() & "\unpacked\"
                Err.Clear()
                SaveSettings2()
                If Err.Number = 0 Then GetSettings2()
                MsgBox(lngarr(105).ToString, _
                    MsgBoxStyle.Critical, lngarr(104).ToString)
                Exit Sub
            End If

        Else
            ' Missing file: the same recovery as a wrong count, with warning 106 under the same
            ' title.
            Form3.TextBox1.Text = AppPath() & "\unpacked\"
            Err.Clear()
            SaveSettings2()
            If Err.Number = 0 Then GetSettings2()
            MsgBox(lngarr(106).ToString, _
                    MsgBoxStyle.Critical, lngarr(104).ToString)
        End If
    End Sub
End Class
