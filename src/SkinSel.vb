''' <summary>
''' Reads the saved theme choice, lists the available themes and applies one theme's images across
''' the app's forms. GetSkin takes the sixth line of options.ini as Form1.ThemeSelection, or
''' "Default" when the file is missing or lacks exactly six lines. LoadSkinProperties fills
''' Form1.skinarr through the recursive ScanDirectory, keeps in skinarrshort the app-relative paths
''' of files that have a skinname= line, and shows those names in Form2.ListBox2.
''' MakeDefaultSkinSelection relies on that matching order to highlight the current theme.
''' OverrideDefaultImages loads bitmaps named in the chosen theme file and assigns them to controls
''' on Form1 to Form5 and AboutBox1. All state lives in Form1's shared fields, so ThemeSelection
''' must hold "Default" or an app-relative theme file path before the later calls.
''' </summary>
Module SkinSel

    ''' <summary>
    ''' Opens options.ini twice: first to count its lines, then to read the sixth. A five-line or
    ''' seven-line file gives "Default"; a six-line file sets ThemeSelection to its sixth line
    ''' unchecked, and LoadSkinProperties later tests whether that file exists.
    ''' </summary>
    Sub GetSkin()

        Dim totline As Integer
        totline = 0
        If IO.File.Exists(AppPath() & "\options.ini") Then
            Dim sr As IO.StreamReader

            sr = IO.File.OpenText(AppPath() & "\options.ini")
            ' Peek returns -1 only at end of stream, so each ReadLine here counts one line.
            Do While sr.Peek <> -1
                sr.ReadLine()
                totline = totline + 1
            Loop

            sr.Close()


            ' Exactly six lines are required; any other count, including zero for an empty file,
            ' falls back to "Default".
            If totline <> 6 Then
                Form1.ThemeSelection = "Default"
            Else
                sr = IO.File.OpenText(AppPath() & "\options.ini")

                ' Skips the first five lines, which this method does not use.
                sr.ReadLine()
                sr.ReadLine()
                sr.ReadLine()
                sr.ReadLine()
                sr.ReadLine()
                Dim tempskin As String = sr.ReadLine
                sr.Close()


                Form1.ThemeSelection = tempskin
            End If
        Else
            Form1.ThemeSelection = "Default"
        End If

    End Sub


    ''' <summary>
    ''' Clears skinarr and skinarrshort and then rebuilds them on every call. Messages and their
    ''' title come from Form1.lngarr entries 344 to 347, with 344 always used as the title.
    ''' </summary>
    Sub LoadSkinProperties()

        Form1.skinarr.Clear()
        Form1.skinarrshort.Clear()
        ' With no skins folder there is nothing to scan, so the method returns before the scan and
        ' both lists stay empty.
        If IO.Directory.Exists(AppPath() & "\skins") = False Then
            MsgBox(Form1.lngarr(345).ToString, MsgBoxStyle.Information, Form1.lngarr(344).ToString)
            Form1.ThemeSelection = "Default"
            Exit Sub
        End If


        ' A missing theme file only resets the choice to "Default". The scan below still runs, so
        ' the user can pick another theme. "Default" names no file and is no missing theme.
        If Form1.ThemeSelection <> "Default" AndAlso IO.File.Exists(AppPath() & "\" & Form1.ThemeSelection) = False Then
            MsgBox(Form1.lngarr(346).ToString, MsgBoxStyle.Information, Form1.lngarr(344).ToString)
            Form1.ThemeSelection = "Default"
        End If
        ' ScanDirectory appends full paths to skinarr; stripping AppPath() & "\" below gives the
        ' app-relative form that is stored in skinarrshort and compared with ThemeSelection.
        ScanDirectory(AppPath() & "\skins")
        For Each p As String In Form1.skinarr
            ' Changes only the loop variable, so skinarr keeps its full paths. For example,
            ' AppPath() & "\skins\Blue\bcsmcskin.ini" becomes "skins\Blue\bcsmcskin.ini".
            p = p.Replace(AppPath() & "\", "")

            Dim sr As IO.StreamReader


            sr = IO.File.OpenText(AppPath() & "\" & p)
            ' "None" marks a file without a skinname= line. A file whose value is literally "None"
            ' is therefore also treated as nameless and left out.
            Dim ln As String = "None"
            Dim ln2 As String = "None"
            Do While sr.Peek <> -1


                ln = sr.ReadLine


                ' Only the first skinname= line counts, because Exit Do stops reading there. The
                ' match is case-sensitive and must start at the first character of the line.
                If ln.StartsWith("skinname=") = True Then
                    ln2 = ln

                    ' Replace removes every occurrence of "skinname=" in the line, not only the
                    ' prefix.
                    ln2 = ln2.Replace("skinname=", "")
                    Exit Do

                End If


            Loop

            sr.Close()
            ' skinarrshort gets an entry only with a list box row, so both keep the same positions.
            If ln2 <> "None" Then
                Form1.skinarrshort.Add(p)
                Form2.ListBox2.Items.Add(ln2)
            End If


        Next
        ' An empty list box after the scan means no theme file had a name, so the choice falls
        ' back to "Default".
        If Form2.ListBox2.Items.Count <= 0 Then
            MsgBox(Form1.lngarr(347).ToString, MsgBoxStyle.Information, Form1.lngarr(344).ToString)
            Form1.ThemeSelection = "Default"
        End If


    End Sub


    ''' <summary>
    ''' Walks the tree depth-first, adding a folder's files before visiting its subfolders, so
    ''' skinarr follows the order of GetFiles and GetDirectories. A file matches when its full path
    ''' ends with bcsmcskin.ini in any letter case, so a name such as myBcsmcskin.ini also matches.
    ''' An exception from GetFiles or GetDirectories is not caught here.
    ''' </summary>
    Sub ScanDirectory(ByVal path As String)

        Dim directoryArray() As String


        Dim searchTerm As String
        searchTerm = "bcsmcskin.ini"
        directoryArray = IO.Directory.GetFiles(path)
        Dim i As String
        For Each i In directoryArray


            If i.ToString.ToLower.EndsWith(searchTerm.ToLower) Then
                Form1.skinarr.Add(i)
            End If
        Next
        Dim d As String
        For Each d In IO.Directory.GetDirectories(path)
            ScanDirectory(d)
        Next
    End Sub


    ''' <summary>
    ''' Call this after LoadSkinProperties. It compares ThemeSelection with each skinarrshort entry
    ''' case-sensitively, and the first match selects the ListBox2 row at the same position. With
    ''' "Default" or no match, SelectedIndex is left untouched.
    ''' </summary>
    Sub MakeDefaultSkinSelection()


        Dim bfound As Boolean = False
        Dim loopct As Integer = 0
        ' loopct is a position in skinarrshort and is used as a ListBox2 index; LoadSkinProperties
        ' adds to both together.
        For Each f As String In Form1.skinarrshort
            If f = Form1.ThemeSelection Then
                bfound = True
                Exit For
            End If
            ' Incremented only after a miss, so on a match loopct is the zero-based position; a
            ' match on the third entry leaves it at 2.
            loopct = loopct + 1
        Next
        If bfound = True Then
            Form2.ListBox2.SelectedIndex = loopct
        End If


    End Sub
    ''' <summary>
    ''' Returns at once for "Default". Otherwise bNoSwapImage is set while the images are replaced
    ''' and cleared at the end; if a bitmap load throws, the flag stays set and the file is not
    ''' closed.
    ''' </summary>
    Sub OverrideDefaultImages()

        If Form1.ThemeSelection = "Default" Then
            Exit Sub
        End If

        Form1.bNoSwapImage = True


        Dim temp As String
        Dim path As String


        path = Form1.ThemeSelection
        ' Trims back to the last separator of the system to get the theme folder, e.g.
        ' "skins\Blue\bcsmcskin.ini" becomes "skins\Blue\". ThemeSelection must contain one.
        ' Without one, the path shrinks to empty and Remove(-1) throws.
        Do While path.EndsWith(IO.Path.DirectorySeparatorChar) = False

            path = path.Remove(path.Length - 1, 1)

        Loop


        Dim sr As IO.StreamReader
        ' Reads every line and matches each key at the start of the line. A repeated key replaces
        ' the earlier bitmap, and a key absent from the file leaves that Form1 bitmap field as it
        ' was, which is still assigned below.
        sr = IO.File.OpenText(AppPath() & "\" & Form1.ThemeSelection)
        Do While sr.Peek <> -1

            temp = sr.ReadLine
            If temp.StartsWith("preview=") = True Then
                ' Joins the app folder, the theme folder and the value, for example AppPath(),
                ' "skins\Blue\" and "prev.png". A rooted value is returned by Combine unchanged. A
                ' missing or unreadable image makes New Bitmap throw.
                Dim pth As String = IO.Path.Combine(AppPath(), path, temp.Replace("preview=", ""))
                Form1.btpreview = New Bitmap(pth)
            ElseIf temp.StartsWith("background=") = True Then
                Dim pth As String = IO.Path.Combine(AppPath(), path, temp.Replace("background=", ""))
                Form1.btbackground = New Bitmap(pth)
            ElseIf temp.StartsWith("staticbutton=") = True Then
                Dim pth As String = IO.Path.Combine(AppPath(), path, temp.Replace("staticbutton=", ""))
                Form1.btstaticbutton = New Bitmap(pth)
            ElseIf temp.StartsWith("buttonhover=") = True Then
                Dim pth As String = IO.Path.Combine(AppPath(), path, temp.Replace("buttonhover=", ""))
                Form1.btbuttonhover = New Bitmap(pth)
            ElseIf temp.StartsWith("maindropdownicon=") = True Then
                Dim pth As String = IO.Path.Combine(AppPath(), path, temp.Replace("maindropdownicon=", ""))
                Form1.btmaindropdownicon = New Bitmap(pth)

            ElseIf temp.StartsWith("expandmenusicon=") = True Then
                Dim pth As String = IO.Path.Combine(AppPath(), path, temp.Replace("expandmenusicon=", ""))
                Form1.btexpandmenusicon = New Bitmap(pth)
            ElseIf temp.StartsWith("selectoptionicon=") = True Then
                Dim pth As String = IO.Path.Combine(AppPath(), path, temp.Replace("selectoptionicon=", ""))
                Form1.btselectoptionicon = New Bitmap(pth)
            ElseIf temp.StartsWith("exitbcsmcicon=") = True Then
                Dim pth As String = IO.Path.Combine(AppPath(), path, temp.Replace("exitbcsmcicon=", ""))
                Form1.btexitbcsmcicon = New Bitmap(pth)
            End If

        Loop
        sr.Close()
        ' Applies the loaded bitmaps by role: preview to Form2's picture box, background to Form1
        ' to Form5 and AboutBox1, staticbutton to every listed button, and the three icon fields
        ' to menu items.
        Form2.PictureBox1.Image = Form1.btpreview
        Form1.BackgroundImage = Form1.btbackground
        AboutBox1.BackgroundImage = Form1.btbackground
        Form2.BackgroundImage = Form1.btbackground
        Form3.BackgroundImage = Form1.btbackground
        Form4.BackgroundImage = Form1.btbackground
        Form5.BackgroundImage = Form1.btbackground
        AboutBox1.OKButton.BackgroundImage = Form1.btstaticbutton
        Form1.AboutToolStripMenuItem.Image = Form1.btselectoptionicon
        Form1.BackupBCToolStripMenuItem.Image = Form1.btselectoptionicon
        Form1.BCModUnpackerToolStripMenuItem.Image = Form1.btselectoptionicon
        Form1.BCMPFixerToolStripMenuItem.Image = Form1.btselectoptionicon
        Form1.BCSMCOptionsToolStripMenuItem.Image = Form1.btselectoptionicon
        Form1.BCSMCToolStripMenuItem.Image = Form1.btselectoptionicon
        Form1.BCSMCToolStripMenuItem1.Image = Form1.btexpandmenusicon
        Form1.BCToolsToolStripMenuItem.Image = Form1.btexpandmenusicon
        Form1.Button1.BackgroundImage = Form1.btstaticbutton
        Form1.Button10.BackgroundImage = Form1.btstaticbutton
        Form1.Button11.BackgroundImage = Form1.btstaticbutton
        Form1.Button2.BackgroundImage = Form1.btstaticbutton
        Form1.Button3.BackgroundImage = Form1.btstaticbutton
        Form1.Button4.BackgroundImage = Form1.btstaticbutton
        Form1.Button5.BackgroundImage = Form1.btstaticbutton
        Form1.Button6.BackgroundImage = Form1.btstaticbutton
        Form1.Button7.BackgroundImage = Form1.btstaticbutton
        Form1.Button8.BackgroundImage = Form1.btstaticbutton
        Form1.Button9.BackgroundImage = Form1.btstaticbutton
        Form1.Command1.BackgroundImage = Form1.btstaticbutton
        Form1.Command2.BackgroundImage = Form1.btstaticbutton
        Form1.Command3.BackgroundImage = Form1.btstaticbutton
        Form1.Command4.BackgroundImage = Form1.btstaticbutton
        Form1.Command5.BackgroundImage = Form1.btstaticbutton
        Form1.Command6.BackgroundImage = Form1.btstaticbutton
        Form1.Command7.BackgroundImage = Form1.btstaticbutton
        Form1.Command8.BackgroundImage = Form1.btstaticbutton
        Form1.Command9.BackgroundImage = Form1.btstaticbutton
        Form1.Command10.BackgroundImage = Form1.btstaticbutton
        Form1.Command11.BackgroundImage = Form1.btstaticbutton
        Form1.Command12.BackgroundImage = Form1.btstaticbutton
        Form1.Command13.BackgroundImage = Form1.btstaticbutton
        Form1.Command14.BackgroundImage = Form1.btstaticbutton
        Form1.Command15.BackgroundImage = Form1.btstaticbutton
        Form1.Command16.BackgroundImage = Form1.btstaticbutton
        Form1.Command17.BackgroundImage = Form1.btstaticbutton
        Form1.Command18.BackgroundImage = Form1.btstaticbutton
        Form1.ExitBCSMCToolStripMenuItem.Image = Form1.btexitbcsmcicon
        Form1.FastBCSMCToolStripMenuItem.Image = Form1.btselectoptionicon
        Form1.HelpToolStripMenuItem.Image = Form1.btexpandmenusicon
        Form1.HomepageToolStripMenuItem.Image = Form1.btselectoptionicon
        Form1.LegalToolStripMenuItem.Image = Form1.btselectoptionicon
        Form1.ManualToolStripMenuItem.Image = Form1.btselectoptionicon
        Form1.ModeSelectionToolStripMenuItem.Image = Form1.btmaindropdownicon
        Form1.PluginEditorToolStripMenuItem.Image = Form1.btselectoptionicon
        Form1.QBDescFixToolStripMenuItem.Image = Form1.btselectoptionicon
        Form1.ReadmeToolStripMenuItem.Image = Form1.btselectoptionicon
        Form1.SoundDefPluginToolStripMenuItem.Image = Form1.btselectoptionicon
        Form1.SupportToolStripMenuItem.Image = Form1.btselectoptionicon
        Form1.UpdatesToolStripMenuItem.Image = Form1.btselectoptionicon
        Form1.FoundationToolStripMenuItem.Image = Form1.btexpandmenusicon
        Form1.BCFoundationToolStripMenuItem.Image = Form1.btselectoptionicon
        Form1.NanoFX2FixToolStripMenuItem.Image = Form1.btselectoptionicon
        Form2.Button1.BackgroundImage = Form1.btstaticbutton
        Form2.Button2.BackgroundImage = Form1.btstaticbutton
        Form2.Button3.BackgroundImage = Form1.btstaticbutton
        Form2.Button4.BackgroundImage = Form1.btstaticbutton
        Form2.Button5.BackgroundImage = Form1.btstaticbutton
        Form2.Button6.BackgroundImage = Form1.btstaticbutton
        Form3.Button1.BackgroundImage = Form1.btstaticbutton
        Form3.Button2.BackgroundImage = Form1.btstaticbutton
        Form3.Button3.BackgroundImage = Form1.btstaticbutton
        Form3.Button4.BackgroundImage = Form1.btstaticbutton
        Form3.Button5.BackgroundImage = Form1.btstaticbutton
        Form3.Button6.BackgroundImage = Form1.btstaticbutton
        Form4.Button1.BackgroundImage = Form1.btstaticbutton
        Form4.Button10.BackgroundImage = Form1.btstaticbutton
        Form4.Button11.BackgroundImage = Form1.btstaticbutton
        Form4.Button12.BackgroundImage = Form1.btstaticbutton
        Form4.Button13.BackgroundImage = Form1.btstaticbutton
        Form4.Button14.BackgroundImage = Form1.btstaticbutton
        Form4.Button15.BackgroundImage = Form1.btstaticbutton
        Form4.Button2.BackgroundImage = Form1.btstaticbutton
        Form4.Button3.BackgroundImage = Form1.btstaticbutton
        Form4.Button4.BackgroundImage = Form1.btstaticbutton
        Form4.Button5.BackgroundImage = Form1.btstaticbutton
        Form4.Button6.BackgroundImage = Form1.btstaticbutton
        Form4.Button7.BackgroundImage = Form1.btstaticbutton
        Form4.Button8.BackgroundImage = Form1.btstaticbutton
        Form4.Button9.BackgroundImage = Form1.btstaticbutton
        Form5.Button1.BackgroundImage = Form1.btstaticbutton
        Form5.Button2.BackgroundImage = Form1.btstaticbutton
        Form5.Button3.BackgroundImage = Form1.btstaticbutton
        Form5.Button4.BackgroundImage = Form1.btstaticbutton
        Form5.Button5.BackgroundImage = Form1.btstaticbutton
        Form5.Button6.BackgroundImage = Form1.btstaticbutton
        ' Cleared only after every assignment above has run.
        Form1.bNoSwapImage = False
    End Sub

End Module
