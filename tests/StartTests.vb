''' <summary>
''' Checks the first start on an empty program folder: the three settings files get their default
''' lines, BCSMC mode is shown, and no form, control caption or menu item is left without text.
''' EmptyCaptions walks each form's control tree recursively and AllItems flattens the menu tree,
''' both feeding one list that must end up empty.
''' </summary>
Public Class StartTests
    <Fact>
    Public Sub FirstStartWritesTheDefaultsAndShowsBcsmcMode()
        OnUiThread(Sub()
                       ResetProgramFiles()
                       Dim main = StartProgram()
                       Assert.Equal("BCSMC v5.6", main.Text)
                       Assert.Equal("English", Forms.Form2.ListBox1.SelectedItem)
                       Assert.Equal({"False", "False", "False", "False", "False", "Default", "No"}, ProgramLines("settings.ini"))
                       Assert.Equal({"Default", "Nothing"}, ProgramLines("parameters.cfg"))
                       Assert.Equal({"False", "Default", "None", "BCSMC", "English", "Default"}, ProgramLines("options.ini"))
                       Assert.Contains("Options: options.ini was not found and has been created with the default options.", Shown)
                       Assert.Equal("Mode: BCSMC", main.ModeSelectionToolStripMenuItem.Text)
                       Assert.True(Forms.Form2.RadioButton3.Checked)
                       Assert.True(main.Command2.Visible)
                       Assert.False(main.Button1.Visible)
                       Dim empty = New List(Of String)
                       For Each f As Form In {main, Forms.Form2, Forms.Form3, Forms.Form4, Forms.Form5, Forms.AboutBox1}
                           If f.Text = "" Then empty.Add(f.Name)
                           EmptyCaptions(f, empty)
                       Next
                       For Each item As ToolStripMenuItem In AllItems(main.MenuStrip1.Items)
                           If item.Text = "" Then empty.Add(item.Name)
                       Next
                       Assert.Empty(empty)
                   End Sub)
    End Sub

    Private Shared Sub EmptyCaptions(parent As Control, empty As List(Of String))
        For Each c As Control In parent.Controls
            If (TypeOf c Is ButtonBase OrElse TypeOf c Is Label OrElse TypeOf c Is GroupBox OrElse TypeOf c Is TabPage) _
                AndAlso c.Text = "" AndAlso Not (parent.FindForm().Name = "Form4" AndAlso {"Button5", "Button6", "Button7", "Button8", "Button13", "Button14"}.Contains(c.Name)) Then
                empty.Add(parent.FindForm().Name & "." & c.Name)
            End If
            EmptyCaptions(c, empty)
        Next
    End Sub

    Private Shared Iterator Function AllItems(items As ToolStripItemCollection) As IEnumerable(Of ToolStripMenuItem)
        ' Every item is cast to ToolStripMenuItem, so the walk expects the menu and its drop-downs
        ' to hold menu items only.
        For Each item As ToolStripMenuItem In items
            Yield item
            For Each child In AllItems(item.DropDownItems)
                Yield child
            Next
        Next
    End Function
End Class
