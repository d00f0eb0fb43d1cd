''' <summary>The main window's fields: clearing, browsing, help buttons and input filters.</summary>
Public Class FieldTests
    <Fact>
    Public Sub ResetFieldsEmptiesEveryFieldAndText1IsMirroredIntoText3()
        OnUiThread(Sub()
                       ResetProgramFiles()
                       Dim main = StartProgram()
                       Dim boxes As Control() = {main.Text1, main.Text2, main.Text3, main.Text4, main.Text5, main.Text6, main.Text7, main.Text8, main.Text9,
                                                 main.Text10, main.Text11, main.Text12, main.Text13, main.Text14, main.Text15, main.Text16, main.Text17}
                       For Each box In boxes
                           box.Text = "x"
                       Next
                       ' Text1 is set after the loop, so the value mirrored into Text3 differs
                       ' from the x that the loop left there.
                       main.Text1.Text = "Mirror"
                       Assert.Equal("Mirror", main.Text3.Text)
                       ' Command11 empties all seventeen boxes, Text3 included, even though it has
                       ' just received the mirrored text.
                       ClickOn(main.Command11)
                       Assert.All(boxes, Sub(box) Assert.Equal("", box.Text))
                   End Sub)
    End Sub

    <Fact>
    Public Sub LocateKeepsOnlyTheNameWithoutFolderAndExtension()
        OnUiThread(Sub()
                       ResetProgramFiles()
                       Dim main = StartProgram()
                       ' The locate dialogs are answered from Picks, so the files to pick must
                       ' already exist, here in a scripts folder beside the program.
                       Dim folder = ProgramFile("scripts")
                       Directory.CreateDirectory(folder)
                       For Each name In {"Warbird.py", "Warbird.tga"}
                           File.WriteAllText(Path.Combine(folder, name), "")
                       Next
                       ClickOn(main.Check4)
                       ' Each tuple pairs a locate button, the box it fills and the file to pick;
                       ' whether the pick is .py or .tga, only Warbird must remain, so both the
                       ' folder and the extension are dropped.
                       For Each pair In {Tuple.Create(main.Command12, main.Text1, "Warbird.py"), Tuple.Create(main.Command13, main.Text2, "Warbird.tga"),
                                         Tuple.Create(main.Command18, main.Text17, "Warbird.py"), Tuple.Create(main.Button3, main.TextBox1, "Warbird.py"),
                                         Tuple.Create(main.Button4, main.TextBox2, "Warbird.tga")}
                           ' The path is queued before the click because the dialog opens modally
                           ' inside the click and the timer in Harness answers it from Picks.
                           Picks.Enqueue(Path.Combine(folder, pair.Item3))
                           ClickOn(pair.Item1)
                           Assert.Equal("Warbird", pair.Item2.Text)
                       Next
                   End Sub)
    End Sub

    <Fact>
    Public Sub HelpButtonsShowTheirTexts()
        OnUiThread(Sub()
                       ResetProgramFiles()
                       Dim main = StartProgram()
                       Dim lng = main.lngarr
                       ' Each help button maps to a language index for its text, and its title is
                       ' the entry just before it: Command3 with 70 shows title lng(69) and text
                       ' lng(70).
                       Dim helps As New Dictionary(Of Control, Integer) From {
                           {main.Command3, 70}, {main.Command4, 72}, {main.Command5, 74}, {main.Command6, 76}, {main.Command7, 78}, {main.Command8, 80},
                           {main.Command9, 82}, {main.Command10, 84}, {main.Command14, 87}, {main.Command15, 89}, {main.Command17, 91}}
                       For Each h In helps
                           ClickOn(h.Key)
                           ' Shown records every answered box as "title: text", so its last entry
                           ' is the box that this click opened.
                           Assert.Equal(lng(h.Value - 1) & ": " & lng(h.Value), Shown.Last())
                       Next
                       ClickOn(main.Button6)
                       ' Button6 and Button7 join their entries with two carriage returns, one
                       ' blank line between paragraphs, under the fixed title Help.
                       Assert.Equal("Help: " & lng(146) & vbCr & vbCr & lng(147), Shown.Last())
                       ClickOn(main.Button7)
                       Assert.Equal("Help: " & lng(148) & vbCr & vbCr & lng(149) & vbCr & vbCr & lng(150) & vbCr & vbCr & lng(151), Shown.Last())
                   End Sub)
    End Sub

    ''' <summary>
    ''' Sends key through the control's protected OnKeyPress and reports whether a handler refused
    ''' it by setting Handled.
    ''' </summary>
    Private Shared Function Refused(box As Control, key As Char) As Boolean
        Dim e As New KeyPressEventArgs(key)
        Raise(box, "OnKeyPress", e)
        Return e.Handled
    End Function

    <Fact>
    Public Sub InputFiltersRefuseOtherCharactersAndWarnOnPaste()
        OnUiThread(Sub()
                       ResetProgramFiles()
                       Dim main = StartProgram()
                       ' Each box keeps its own filter: Text1 takes letters but no space, Text3
                       ' does take a space, Text5 refuses an apostrophe but takes a backslash,
                       ' Text9 refuses a slash that Text10 takes, and backspace (8) passes in
                       ' Text4.
                       Assert.False(Refused(main.Text1, "a"c))
                       Assert.True(Refused(main.Text1, " "c))
                       Assert.False(Refused(main.Text3, " "c))
                       Assert.True(Refused(main.Text5, "'"c))
                       Assert.False(Refused(main.Text5, "\"c))
                       Assert.True(Refused(main.Text7, "a"c))
                       Assert.False(Refused(main.Text8, "."c))
                       Assert.True(Refused(main.Text9, "/"c))
                       Assert.False(Refused(main.Text10, "/"c))
                       Assert.True(Refused(main.TextBox1, " "c))
                       Assert.False(Refused(main.ComboBox1, " "c))
                       Assert.False(Refused(main.Text4, ChrW(8)))
                       ' Ctrl+V is caught in KeyDown and warns with a text particular to each box,
                       ' entry 13 for Text1 and 17 for Text9; Text1 must stay editable afterwards.
                       Raise(main.Text1, "OnKeyDown", New KeyEventArgs(Keys.Control Or Keys.V))
                       Assert.Equal("Paste Not Allowed: " & main.lngarr(13), Shown.Last())
                       Assert.False(main.Text1.ReadOnly)
                       Raise(main.Text9, "OnKeyDown", New KeyEventArgs(Keys.Control Or Keys.V))
                       Assert.Equal("Paste Not Allowed: " & main.lngarr(17), Shown.Last())
                       ' Comparing the count of Shown before and after proves that a plain V and a
                       ' left click open no box at all.
                       Dim count = Shown.Count
                       Raise(main.Text9, "OnKeyDown", New KeyEventArgs(Keys.V))
                       Raise(main.Text4, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 1, 1, 0))
                       Assert.Equal(count, Shown.Count)
                       ' Only the right button warns, with entry 15 under the title Right Click.
                       Raise(main.Text4, "OnMouseDown", New MouseEventArgs(MouseButtons.Right, 1, 1, 1, 0))
                       Assert.Equal("Right Click: " & main.lngarr(15), Shown.Last())
                   End Sub)
    End Sub
End Class
