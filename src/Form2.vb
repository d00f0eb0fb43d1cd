''' <summary>
''' Options window: Button1 or closing the window hides it, Button4 saves every setting through
''' SaveAllSettings, Button2 browses a folder into TextBox1, and Button3 resets TextBox1 to the
''' ships scripts folder beside the program.
''' </summary>
Public Class Form2
    ''' <summary>
    ''' True while Form1_Load fills and selects ListBox1 (languages) and ListBox2 (skins).
    ''' </summary>
    Public bKillListBox As Boolean
    Public bKillListBox2 As Boolean

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click, Me.FormClosing
        HideChild(Me, e)
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        SaveAllSettings()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        BrowseFolderInto(TextBox1)
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' AppPath() is joined with no separator of its own, so it must return the folder without a
        ' trailing backslash; the options test expects ProgramDir followed by this exact suffix.
        TextBox1.Text = AppPath() & "\scripts\Custom\Ships\"
    End Sub
End Class
