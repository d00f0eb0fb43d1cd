' Chooses the user interface language and applies it to the program's forms. GetLanguage reads the
' saved name from options.ini into Form1.LangSelection. LoadLanguageFiles fills Form2.ListBox1
' with the names of the .lng files in the languages folder. MakeDefaultLanguageSelection selects
' the saved name in that list and loads the numbered entries of its file into Form1.lngarr, and
' LoadCustomStrings copies those entries by index onto captions, buttons, labels, menu items and
' tooltips. The calls depend on this order, because the selection needs both the saved name and
' the filled list, and the captions need the loaded entries. Problems in the language files show a
' message and end the program, while a missing or malformed options.ini falls back to English.
Imports System.IO
Module LanguageSel
    ''' <summary>
    ''' Reads the saved language name into Form1.LangSelection. The file must have exactly six
    ''' lines, and the fifth line holds the name; for example, a six-line file whose fifth line is
    ''' French gives LangSelection = "French". Any other line count, or no file at all, gives
    ''' English. The name is not checked against the available language files here;
    ''' MakeDefaultLanguageSelection does that later.
    ''' </summary>
    Public Sub GetLanguage()
        Dim count As Integer = 0
        ' Every path in this module is built from AppPath(), so options.ini and the languages
        ' folder are looked up under the same base directory.
        If IO.File.Exists(AppPath() + "\options.ini") Then
            Dim reader As StreamReader = File.OpenText(AppPath() + "\options.ini")
            ' Counts lines by reading to the end; Peek returns -1 once no characters remain, so a
            ' final line break after the last line does not add a line to the count.
            Do While reader.Peek <> -1
                reader.ReadLine()
                count = count + 1

            Loop
            reader.Close()
            If count <> 6 Then 'if there aren't 6 lines in the Options.INI file then don't bother reading the rest of the options, something is wrong with the Options !
                Form1.LangSelection = "English"
                Exit Sub
            End If
            ' The first reader was read to the end and closed, so the file is opened again to
            ' reach the fifth line from the start.
            reader = File.OpenText(AppPath() + "\options.ini")
            ' Skips the first four lines, which this method does not use, so the next ReadLine
            ' returns line five.
            reader.ReadLine()
            reader.ReadLine()
            reader.ReadLine()
            reader.ReadLine()
            Dim LangDir As String = reader.ReadLine
            reader.Close()
            ' Stored as read, without trimming; a name with no matching .lng file is caught by
            ' MakeDefaultLanguageSelection, which then falls back to English.
            Form1.LangSelection = LangDir             'Language Selection

        Else 'If options.ini file is missing/corrupted, don't even bother reading it, just set the program to English
            Form1.LangSelection = "English"
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Fills Form2.ListBox1 with one entry per .lng file, named without its extension, and ends the
    ''' program if the languages folder, English.lng, or all .lng files are missing. English.lng is
    ''' required on its own because MakeDefaultLanguageSelection uses English as its fallback and
    ''' looks for it in this list.
    ''' </summary>
    Public Sub LoadLanguageFiles()
        If Not IO.Directory.Exists(AppPath() + "\languages") Then
            MsgBox("BCSMC cannot find the language files needed to operate, the program will now terminate!", MsgBoxStyle.Critical, "Directory Not Found!")
            ' End stops the program at once, so nothing after this point runs when the folder is
            ' missing.
            Form1.Close() : End
        End If
        If Not File.Exists(AppPath() + "\languages\English.lng") Then
            MsgBox("Core English.lng file not found, program will now terminate!", MsgBoxStyle.Critical, "Core File Not Found!")
            Form1.Close() : End
        End If
        'Preferably English.lng is going to be included in the BCSMC installer, since in theory a mission critical file shouldn't get deleted
        Dim di As New DirectoryInfo(AppPath() + "\languages")
        Dim aryFi() As FileInfo = di.GetFiles("*.lng") 'load all lng files
        ' Clearing first keeps a repeated call from listing each language twice.
        Form2.ListBox1.Items.Clear()
        Dim fi As FileInfo 'Strip Everything that's after the dot
        For Each fi In aryFi
            Dim sName As String = fi.Name
            ' Removes characters from the end until the name ends in a dot, which drops the
            ' extension; the next line then removes the dot itself. For "English.lng" this gives
            ' "English." and then "English"; a name with inner dots such as "a.b.lng" keeps them
            ' and becomes "a.b". Every name returned by the *.lng search contains a dot, so the
            ' loop stops.
            While Not sName.EndsWith(".") 'Strip EVERYTHING after the Extension 
                sName = sName.Remove(sName.Length - 1, 1)
            End While
            sName = sName.Remove(sName.Length - 1, 1)
            Form2.ListBox1.Items.Add(sName)
        Next fi
        ' Ends the program when the search returned no files at all.
        If Form2.ListBox1.Items.Count <= 0 Then
            MsgBox("BCSMC did not find any language files needed to operate, the program will now terminate!", MsgBoxStyle.Critical, "No Language Files!")
            Form1.Close() : End
        End If
    End Sub

    ''' <summary>
    ''' Selects the saved language in Form2.ListBox1 and loads its file's numbered entries, in
    ''' order, into Form1.lngarr. It needs LangSelection set by GetLanguage and the list filled by
    ''' LoadLanguageFiles. Entries are appended, so an entry's index in lngarr equals its number
    ''' only when lngarr is empty beforehand, which LoadCustomStrings relies on.
    ''' </summary>
    Public Sub MakeDefaultLanguageSelection()
        Dim iSelected, iEntry As Integer
        ' IndexOf compares with string equality, an exact and case-sensitive match on the list
        ' text, so a saved name of "english" would not match "English".
        Dim iIndex As Integer = Form2.ListBox1.Items.IndexOf(Form1.LangSelection)
        ' A name with no .lng file falls back to English, which LoadLanguageFiles has already
        ' confirmed is in the list.
        If iIndex <= -1 Then
            iIndex = Form2.ListBox1.Items.IndexOf("English")
            MsgBox("Selected language not found.", MsgBoxStyle.Exclamation, "Reverting To English Language")
        End If
        ' Setting SelectedIndex highlights the language in the options list; reading it back gives
        ' the same index.
        Form2.ListBox1.SelectedIndex = iIndex
        iSelected = Form2.ListBox1.SelectedIndex
        Dim sr As StreamReader
        Dim sLine As String
        ' The name is read back from the list, so the file opened is the one actually selected,
        ' including after the English fallback.
        Dim sLanguage As String = CStr(Form2.ListBox1.Items(iSelected))
        iEntry = 0
        ' The file path is rebuilt from the list text by adding back the .lng extension that
        ' LoadLanguageFiles removed.
        sr = File.OpenText(AppPath() + "\languages\" + sLanguage + ".lng")
        Do While sr.Peek <> -1
            sLine = sr.ReadLine
            If sLine.Contains("=") And sLine.StartsWith(CStr(iEntry)) Then
                ' Drops the number and the equals sign: Len("12=") is 3, so 12=Save becomes Save.
                ' Anything after the first = is kept, including further = signs.
                sLine = sLine.Substring(Len(iEntry.ToString + "="))
                iEntry = iEntry + 1
                Form1.lngarr.Add(sLine)
            End If
        Loop
        sr.Close()

        ' Each accepted entry raises iEntry by one, so a file holding entries 0 to 365 ends with
        ' iEntry = 366. A missing or out-of-order number stops the count early, and extra entries
        ' after 365 push it past 366; either way the program ends.
        If iEntry <> 366 Then
            MsgBox("The language file is invalid, program will now terminate", MsgBoxStyle.Critical, "Invalid Language File")
            Form1.Close() : End
        End If

    End Sub

    ''' <summary>
    ''' Copies loaded entries onto the forms by fixed index, so each index here must match the
    ''' numbering used in every .lng file. It must run after MakeDefaultLanguageSelection. The
    ''' highest index used is 362, within the 366 entries that method requires, so a file that
    ''' passed its check supplies every index read here.
    ''' </summary>
    Public Sub LoadCustomStrings()
        ' The window title is entry 0 followed by a space and Form1.version, so the version number
        ' itself is not translated.
        Form1.Text = Form1.lngarr(0).ToString + " " + Form1.version 'Load Each line from the linecode into the form
        AboutBox1.Text = Form1.lngarr(1).ToString
        Form2.Text = Form1.lngarr(2).ToString
        Form3.Text = Form1.lngarr(3).ToString
        Form4.Text = Form1.lngarr(4).ToString
        Form5.Text = Form1.lngarr(5).ToString
        AboutBox1.OKButton.Text = Form1.lngarr(6).ToString
        ' Tooltip titles and texts come in pairs of entries, with the title at an even index and
        ' the text at the next odd one. One pair can serve several controls, such as 18 and 19 for
        ' Command12, Command13 and Command18 here and for Button3 and Button4 further down.
        Form1.ToolTip1.ToolTipTitle = Form1.lngarr(18).ToString
        Form1.ToolTip2.ToolTipTitle = Form1.lngarr(18).ToString
        Form1.ToolTip3.ToolTipTitle = Form1.lngarr(18).ToString
        Form1.ToolTip1.SetToolTip(Form1.Command12, Form1.lngarr(19).ToString)
        Form1.ToolTip2.SetToolTip(Form1.Command13, Form1.lngarr(19).ToString)
        Form1.ToolTip3.SetToolTip(Form1.Command18, Form1.lngarr(19).ToString)
        Form1.ToolTip4.ToolTipTitle = Form1.lngarr(20).ToString
        Form1.ToolTip4.SetToolTip(Form1.Text1, Form1.lngarr(21).ToString)
        Form1.ToolTip5.ToolTipTitle = Form1.lngarr(22).ToString
        Form1.ToolTip5.SetToolTip(Form1.Text2, Form1.lngarr(23).ToString)
        Form1.ToolTip6.ToolTipTitle = Form1.lngarr(24).ToString
        Form1.ToolTip6.SetToolTip(Form1.Text3, Form1.lngarr(25).ToString)
        Form1.ToolTip7.ToolTipTitle = Form1.lngarr(26).ToString
        Form1.ToolTip7.SetToolTip(Form1.Text4, Form1.lngarr(27).ToString)
        Form1.ToolTip8.ToolTipTitle = Form1.lngarr(28).ToString
        Form1.ToolTip8.SetToolTip(Form1.Text5, Form1.lngarr(29).ToString)
        Form1.ToolTip9.ToolTipTitle = Form1.lngarr(30).ToString
        Form1.ToolTip9.SetToolTip(Form1.Text6, Form1.lngarr(31).ToString)
        Form1.ToolTip10.ToolTipTitle = Form1.lngarr(32).ToString
        Form1.ToolTip10.SetToolTip(Form1.Text7, Form1.lngarr(33).ToString)
        Form1.ToolTip11.ToolTipTitle = Form1.lngarr(34).ToString
        Form1.ToolTip11.SetToolTip(Form1.Text8, Form1.lngarr(35).ToString)
        Form1.ToolTip12.ToolTipTitle = Form1.lngarr(36).ToString
        Form1.ToolTip13.ToolTipTitle = Form1.lngarr(36).ToString
        Form1.ToolTip14.ToolTipTitle = Form1.lngarr(36).ToString
        Form1.ToolTip15.ToolTipTitle = Form1.lngarr(36).ToString
        Form1.ToolTip12.SetToolTip(Form1.Text9, Form1.lngarr(37).ToString)
        Form1.ToolTip13.SetToolTip(Form1.Text11, Form1.lngarr(37).ToString)
        Form1.ToolTip14.SetToolTip(Form1.Text13, Form1.lngarr(37).ToString)
        Form1.ToolTip15.SetToolTip(Form1.Text15, Form1.lngarr(37).ToString)
        ' These Label tooltips reuse the title and text pairs 20 to 37 already given to Text1
        ' through Text9, so each label shows the same help as its matching text box.
        Form1.ToolTip16.ToolTipTitle = Form1.lngarr(20).ToString
        Form1.ToolTip16.SetToolTip(Form1.Label3, Form1.lngarr(21).ToString)
        Form1.ToolTip17.ToolTipTitle = Form1.lngarr(22).ToString
        Form1.ToolTip17.SetToolTip(Form1.Label4, Form1.lngarr(23).ToString)
        Form1.ToolTip18.ToolTipTitle = Form1.lngarr(24).ToString
        Form1.ToolTip18.SetToolTip(Form1.Label5, Form1.lngarr(25).ToString)
        Form1.ToolTip19.ToolTipTitle = Form1.lngarr(26).ToString
        Form1.ToolTip19.SetToolTip(Form1.Label6, Form1.lngarr(27).ToString)
        Form1.ToolTip20.ToolTipTitle = Form1.lngarr(28).ToString
        Form1.ToolTip20.SetToolTip(Form1.Label8, Form1.lngarr(29).ToString)
        Form1.ToolTip21.ToolTipTitle = Form1.lngarr(30).ToString
        Form1.ToolTip21.SetToolTip(Form1.Label7, Form1.lngarr(31).ToString)
        Form1.ToolTip22.ToolTipTitle = Form1.lngarr(32).ToString
        Form1.ToolTip22.SetToolTip(Form1.Label9, Form1.lngarr(33).ToString)
        Form1.ToolTip23.ToolTipTitle = Form1.lngarr(34).ToString
        Form1.ToolTip23.SetToolTip(Form1.Label10, Form1.lngarr(35).ToString)
        Form1.ToolTip24.ToolTipTitle = Form1.lngarr(36).ToString
        Form1.ToolTip24.SetToolTip(Form1.Label12, Form1.lngarr(37).ToString)
        Form1.ToolTip25.ToolTipTitle = Form1.lngarr(38).ToString
        Form1.ToolTip26.ToolTipTitle = Form1.lngarr(38).ToString
        Form1.ToolTip27.ToolTipTitle = Form1.lngarr(38).ToString
        Form1.ToolTip28.ToolTipTitle = Form1.lngarr(38).ToString
        Form1.ToolTip29.ToolTipTitle = Form1.lngarr(38).ToString
        Form1.ToolTip25.SetToolTip(Form1.Label13, Form1.lngarr(39).ToString)
        Form1.ToolTip26.SetToolTip(Form1.Text10, Form1.lngarr(39).ToString)
        Form1.ToolTip27.SetToolTip(Form1.Text12, Form1.lngarr(39).ToString)
        Form1.ToolTip28.SetToolTip(Form1.Text14, Form1.lngarr(39).ToString)
        Form1.ToolTip29.SetToolTip(Form1.Text16, Form1.lngarr(39).ToString)
        Form1.ToolTip30.ToolTipTitle = Form1.lngarr(40).ToString
        Form1.ToolTip31.ToolTipTitle = Form1.lngarr(40).ToString
        Form1.ToolTip30.SetToolTip(Form1.Text17, Form1.lngarr(41).ToString)
        Form1.ToolTip31.SetToolTip(Form1.Label14, Form1.lngarr(41).ToString)
        Form1.ToolTip32.ToolTipTitle = Form1.lngarr(42).ToString
        Form1.ToolTip32.SetToolTip(Form1.Command1, Form1.lngarr(43).ToString)
        Form1.ToolTip33.ToolTipTitle = Form1.lngarr(44).ToString
        Form1.ToolTip33.SetToolTip(Form1.Command11, Form1.lngarr(45).ToString)
        Form1.ToolTip34.ToolTipTitle = Form1.lngarr(46).ToString
        Form1.ToolTip34.SetToolTip(Form1.Command16, Form1.lngarr(47).ToString)
        Form1.ToolTip35.ToolTipTitle = Form1.lngarr(48).ToString
        Form1.ToolTip35.SetToolTip(Form1.Command2, Form1.lngarr(49).ToString)
        Form1.ToolTip36.ToolTipTitle = Form1.lngarr(50).ToString
        Form1.ToolTip36.SetToolTip(Form1.Button1, Form1.lngarr(51).ToString)
        Form1.ToolTip37.ToolTipTitle = Form1.lngarr(52).ToString
        Form1.ToolTip37.SetToolTip(Form1.Button2, Form1.lngarr(53).ToString)
        Form1.ToolTip38.ToolTipTitle = Form1.lngarr(20).ToString
        Form1.ToolTip38.SetToolTip(Form1.Label16, Form1.lngarr(21).ToString)
        Form1.ToolTip39.ToolTipTitle = Form1.lngarr(22).ToString
        Form1.ToolTip39.SetToolTip(Form1.Label17, Form1.lngarr(23).ToString)
        ' Label18 takes its tooltip from entries 316 and 317, outside the block of tooltip entries
        ' near the start of the file.
        Form1.ToolTip40.ToolTipTitle = Form1.lngarr(316).ToString
        Form1.ToolTip40.SetToolTip(Form1.Label18, Form1.lngarr(317).ToString)
        Form1.ToolTip41.ToolTipTitle = Form1.lngarr(26).ToString
        Form1.ToolTip41.SetToolTip(Form1.Label19, Form1.lngarr(27).ToString)
        Form1.ToolTip42.ToolTipTitle = Form1.lngarr(18).ToString
        Form1.ToolTip43.ToolTipTitle = Form1.lngarr(18).ToString
        Form1.ToolTip42.SetToolTip(Form1.Button3, Form1.lngarr(19).ToString)
        Form1.ToolTip43.SetToolTip(Form1.Button4, Form1.lngarr(19).ToString)
        Form1.ToolTip44.ToolTipTitle = Form1.lngarr(20).ToString
        Form1.ToolTip44.SetToolTip(Form1.TextBox1, Form1.lngarr(21).ToString)
        Form1.ToolTip45.ToolTipTitle = Form1.lngarr(22).ToString
        Form1.ToolTip45.SetToolTip(Form1.TextBox2, Form1.lngarr(23).ToString)
        Form1.ToolTip46.ToolTipTitle = Form1.lngarr(24).ToString
        Form1.ToolTip46.SetToolTip(Form1.TextBox3, Form1.lngarr(25).ToString)
        Form1.ToolTip47.ToolTipTitle = Form1.lngarr(26).ToString
        Form1.ToolTip47.SetToolTip(Form1.ComboBox1, Form1.lngarr(27).ToString)
        Form1.ToolTip48.ToolTipTitle = Form1.lngarr(54).ToString
        Form1.ToolTip48.SetToolTip(Form1.Button8, Form1.lngarr(55).ToString)
        Form1.ToolTip49.ToolTipTitle = Form1.lngarr(56).ToString
        Form1.ToolTip49.SetToolTip(Form1.Button5, Form1.lngarr(57).ToString)
        Form1.ToolTip50.ToolTipTitle = Form1.lngarr(58).ToString
        Form1.ToolTip50.SetToolTip(Form1.Button10, Form1.lngarr(59).ToString)
        Form1.ToolTip51.ToolTipTitle = Form1.lngarr(60).ToString
        Form1.ToolTip51.SetToolTip(Form1.Button9, Form1.lngarr(61).ToString)
        Form1.ToolTip52.ToolTipTitle = Form1.lngarr(62).ToString
        Form1.ToolTip52.SetToolTip(Form1.Button11, Form1.lngarr(63).ToString)
        'ToolTip section end
        Form4.Label1.Text = Form1.lngarr(64).ToString + ": " + Form4.ProgressBar1.Value.ToString + "%"
        Form4.Label2.Text = Form1.lngarr(64).ToString + ": " + Form4.ProgressBar2.Value.ToString + "%"
        Form4.Label6.Text = Form1.lngarr(64).ToString + ": " + Form4.ProgressBar3.Value.ToString + "%"
        ' Form1's menu items, buttons, checkboxes and labels use entries from 182 onward, and
        ' several controls share one entry, such as 193 for Button3, Button4, Command12, Command13
        ' and Command18.
        Form1.AboutToolStripMenuItem.Text = Form1.lngarr(182).ToString
        Form1.BackupBCToolStripMenuItem.Text = Form1.lngarr(183).ToString
        Form1.BCModUnpackerToolStripMenuItem.Text = Form1.lngarr(184).ToString
        Form1.BCMPFixerToolStripMenuItem.Text = Form1.lngarr(185).ToString
        Form1.BCSMCOptionsToolStripMenuItem.Text = Form1.lngarr(186).ToString
        Form1.BCSMCToolStripMenuItem.Text = Form1.lngarr(187).ToString
        Form1.BCSMCToolStripMenuItem1.Text = Form1.lngarr(187).ToString
        Form1.BCToolsToolStripMenuItem.Text = Form1.lngarr(188).ToString
        Form1.Button1.Text = Form1.lngarr(189).ToString
        Form1.Button10.Text = Form1.lngarr(190).ToString
        Form1.Button11.Text = Form1.lngarr(191).ToString
        Form1.Button2.Text = Form1.lngarr(192).ToString
        Form1.Button3.Text = Form1.lngarr(193).ToString
        Form1.Button4.Text = Form1.lngarr(193).ToString
        Form1.Button5.Text = Form1.lngarr(194).ToString
        Form1.Button6.Text = Form1.lngarr(195).ToString
        Form1.Button7.Text = Form1.lngarr(195).ToString
        Form1.Button8.Text = Form1.lngarr(196).ToString
        Form1.Button9.Text = Form1.lngarr(197).ToString
        Form1.Check1.Text = Form1.lngarr(198).ToString
        Form1.Check2.Text = Form1.lngarr(199).ToString
        Form1.Check3.Text = Form1.lngarr(200).ToString
        Form1.Check4.Text = Form1.lngarr(201).ToString
        Form1.CheckBox1.Text = Form1.lngarr(202).ToString
        Form1.Command1.Text = Form1.lngarr(203).ToString
        Form1.Command11.Text = Form1.lngarr(204).ToString
        Form1.Command12.Text = Form1.lngarr(193).ToString
        Form1.Command13.Text = Form1.lngarr(193).ToString
        Form1.GroupBox1.Text = Form1.lngarr(209).ToString
        Form1.Command16.Text = Form1.lngarr(205).ToString
        Form1.Command18.Text = Form1.lngarr(193).ToString
        Form1.Command2.Text = Form1.lngarr(206).ToString
        Form1.ExitBCSMCToolStripMenuItem.Text = Form1.lngarr(207).ToString
        Form1.FastBCSMCToolStripMenuItem.Text = Form1.lngarr(208).ToString
        Form1.HelpToolStripMenuItem.Text = Form1.lngarr(210).ToString
        Form1.HomepageToolStripMenuItem.Text = Form1.lngarr(211).ToString
        Form1.Label10.Text = Form1.lngarr(212).ToString
        Form1.Label11.Text = Form1.lngarr(213).ToString
        Form1.Label12.Text = Form1.lngarr(214).ToString
        Form1.Label13.Text = Form1.lngarr(215).ToString
        Form1.Label14.Text = Form1.lngarr(216).ToString
        Form1.Label15.Text = Form1.lngarr(217).ToString
        Form1.Label16.Text = Form1.lngarr(218).ToString
        Form1.Label17.Text = Form1.lngarr(219).ToString
        Form1.Label18.Text = Form1.lngarr(220).ToString
        Form1.Label19.Text = Form1.lngarr(221).ToString
        Form1.Label20.Text = Form1.lngarr(222).ToString
        Form1.Label21.Text = Form1.lngarr(223).ToString
        Form1.Label22.Text = Form1.lngarr(224).ToString
        Form1.Label3.Text = Form1.lngarr(225).ToString
        Form1.Label4.Text = Form1.lngarr(226).ToString
        Form1.Label5.Text = Form1.lngarr(227).ToString
        Form1.Label6.Text = Form1.lngarr(228).ToString
        Form1.Label7.Text = Form1.lngarr(229).ToString
        Form1.Label8.Text = Form1.lngarr(230).ToString
        Form1.Label9.Text = Form1.lngarr(231).ToString
        Form1.LegalToolStripMenuItem.Text = Form1.lngarr(232).ToString
        Form1.ManualToolStripMenuItem.Text = Form1.lngarr(233).ToString
        Form1.MenuStrip1.Text = Form1.lngarr(234).ToString
        Form1.ModeSelectionToolStripMenuItem.Text = Form1.lngarr(235).ToString
        Form1.PluginEditorToolStripMenuItem.Text = Form1.lngarr(236).ToString
        Form1.QBDescFixToolStripMenuItem.Text = Form1.lngarr(237).ToString
        Form1.ReadmeToolStripMenuItem.Text = Form1.lngarr(238).ToString
        Form1.RichTextBox1.Text = Form1.lngarr(239).ToString
        Form1.SoundDefPluginToolStripMenuItem.Text = Form1.lngarr(240).ToString
        Form1.SupportToolStripMenuItem.Text = Form1.lngarr(241).ToString
        ' These menu items use entries 333 and 360 to 362, apart from the surrounding run of
        ' numbers, so a language file must still number its entries that far.
        Form1.UpdatesToolStripMenuItem.Text = Form1.lngarr(333).ToString
        Form1.FoundationToolStripMenuItem.Text = Form1.lngarr(360).ToString
        Form1.BCFoundationToolStripMenuItem.Text = Form1.lngarr(361).ToString
        Form1.NanoFX2FixToolStripMenuItem.Text = Form1.lngarr(362).ToString
        ' Entries 244, 245, 246 and 257 are shared by buttons on Form2, Form3 and Form4, and Form5
        ' uses 245, 246 and 257. On Form2, entries 245 and 246 go to Button4 and Button3, the
        ' reverse of Form3 and Form4.
        Form2.Button2.Text = Form1.lngarr(244).ToString
        Form2.Button4.Text = Form1.lngarr(245).ToString
        Form2.Button3.Text = Form1.lngarr(246).ToString
        Form2.Button1.Text = Form1.lngarr(257).ToString
        Form2.GroupBox1.Text = Form1.lngarr(247).ToString
        Form2.GroupBox2.Text = Form1.lngarr(248).ToString
        Form2.RadioButton1.Text = Form1.lngarr(249).ToString
        Form2.RadioButton2.Text = Form1.lngarr(250).ToString
        Form2.GroupBox3.Text = Form1.lngarr(251).ToString
        Form2.RadioButton3.Text = Form1.lngarr(252).ToString
        Form2.RadioButton4.Text = Form1.lngarr(253).ToString
        Form2.RadioButton5.Text = Form1.lngarr(254).ToString
        Form2.RadioButton6.Text = Form1.lngarr(255).ToString
        Form2.GroupBox4.Text = Form1.lngarr(256).ToString
        Form2.TabPage1.Text = Form1.lngarr(340).ToString
        Form2.TabPage2.Text = Form1.lngarr(341).ToString
        Form2.TabPage3.Text = Form1.lngarr(342).ToString
        Form2.GroupBox5.Text = Form1.lngarr(343).ToString
        Form2.TabPage4.Text = Form1.lngarr(350).ToString
        Form2.Label1.Text = Form1.lngarr(351).ToString
        Form2.Button5.Text = Form1.lngarr(352).ToString
        Form2.Button6.Text = Form1.lngarr(353).ToString
        Form3.Button2.Text = Form1.lngarr(244).ToString
        Form3.Button3.Text = Form1.lngarr(245).ToString
        Form3.Button4.Text = Form1.lngarr(246).ToString
        Form3.Button1.Text = Form1.lngarr(257).ToString
        Form3.Button5.Text = Form1.lngarr(258).ToString
        Form3.Button6.Text = Form1.lngarr(259).ToString
        Form3.GroupBox1.Text = Form1.lngarr(260).ToString
        Form3.GroupBox2.Text = Form1.lngarr(261).ToString
        Form4.Button2.Text = Form1.lngarr(244).ToString
        Form4.Button3.Text = Form1.lngarr(245).ToString
        Form4.Button4.Text = Form1.lngarr(246).ToString
        Form4.GroupBox1.Text = Form1.lngarr(272).ToString
        Form4.GroupBox2.Text = Form1.lngarr(273).ToString
        Form4.GroupBox3.Text = Form1.lngarr(274).ToString
        Form4.RadioButton1.Text = Form1.lngarr(275).ToString
        Form4.RadioButton2.Text = Form1.lngarr(276).ToString
        Form4.Label5.Text = Form1.lngarr(277).ToString
        Form4.Label3.Text = Form1.lngarr(278).ToString
        Form4.Label4.Text = Form1.lngarr(279).ToString
        Form4.Label1.Text = Form1.lngarr(280).ToString
        Form4.Label6.Text = Form1.lngarr(280).ToString
        Form4.Label2.Text = Form1.lngarr(280).ToString
        Form4.Button1.Text = Form1.lngarr(257).ToString
        Form4.Button12.Text = Form1.lngarr(281).ToString
        Form4.Button11.Text = Form1.lngarr(282).ToString
        ' Three Form4 buttons, Button15, Button9 and Button10, all show entry 283.
        Form4.Button15.Text = Form1.lngarr(283).ToString
        Form4.Button9.Text = Form1.lngarr(283).ToString
        Form4.Button10.Text = Form1.lngarr(283).ToString
        Form5.GroupBox1.Text = Form1.lngarr(289).ToString
        Form5.GroupBox3.Text = Form1.lngarr(290).ToString
        Form5.GroupBox2.Text = Form1.lngarr(291).ToString
        Form5.Button1.Text = Form1.lngarr(245).ToString
        Form5.Button2.Text = Form1.lngarr(246).ToString
        Form5.Button4.Text = Form1.lngarr(292).ToString
        Form5.Button5.Text = Form1.lngarr(293).ToString
        Form5.Button6.Text = Form1.lngarr(294).ToString
        Form5.Button3.Text = Form1.lngarr(257).ToString
        ' The checkbox text joins entry 295 and entry 318, separated by a carriage return and a
        ' space.
        Form5.CheckBox1.Text = Form1.lngarr(295).ToString + vbCr + " " + Form1.lngarr(318).ToString
        Form5.Label1.Text = Form1.lngarr(296).ToString
        Form5.Label2.Text = Form1.lngarr(297).ToString

    End Sub
End Module
