''' <summary>
''' Hides on Button1 or when the window is closed, saves all settings on Button3, browses a folder
''' into TextBox1 on Button2, and on Button4 resets TextBox1 to the Autoload scripts folder beside
''' the program.
''' </summary>
Public Class Form4
    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click, Me.FormClosing
        HideChild(Me, e)
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        SaveAllSettings()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        BrowseFolderInto(TextBox1)
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        TextBox1.Text = AppPath() & "\scripts\Custom\Autoload\"
    End Sub
End Class
