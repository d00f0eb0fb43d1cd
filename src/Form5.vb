''' <summary>
''' Backs up a game folder into a zip file and restores a zip file into it, with TextBox1 holding
''' the game folder. Backup and restore run the same steps in order: check the folder with
''' IsGameFolder, ask for a zip path and stop on cancel, hand the work to Compression, then confirm
''' with a message box. Button2 puts the language table's entry 96 into TextBox1, and Button3 or
''' closing the window hides the form.
''' </summary>
Public Class Form5
    Private Sub Button3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button3.Click, Me.FormClosing
        HideChild(Me, e)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        SaveAllSettings()
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        BrowseFolderInto(TextBox1)
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        TextBox1.Text = Form1.lngarr(96).ToString
    End Sub

    ''' <summary>
    ''' Backup and restore need a game folder that holds stbc.exe; otherwise message 98/97.
    ''' </summary>
    Private Function IsGameFolder() As Boolean
        ' Only the existence of stbc.exe is checked, so a folder path that does not exist fails
        ' the same way, because the joined file path cannot exist either.
        If IO.File.Exists(TextBox1.Text & "\stbc.exe") Then Return True
        MsgBox(Form1.lngarr(98).ToString, MsgBoxStyle.Critical, Form1.lngarr(97).ToString)
        Return False
    End Function

    ''' <summary>
    ''' Backs the game folder up into a zip file chosen by the user.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        If Not IsGameFolder() Then Exit Sub
        Dim SFDBackup As New SaveFileDialog With {.Filter = "Zip|*.zip", .Title = Form1.lngarr(292).ToString, .InitialDirectory = AppPath(), .RestoreDirectory = True}
        ' A cancelled dialog ends the click silently, with no zip written and no message shown.
        If SFDBackup.ShowDialog() <> DialogResult.OK Then Exit Sub
        ' AddFolder only collects files and nothing is written until CreateZip, so the two calls
        ' must come in this order on the same instance.
        Dim zip As New Compression(SFDBackup.FileName)
        zip.AddFolder(TextBox1.Text)
        zip.CreateZip()
        MsgBox(Form1.lngarr(176).ToString, MsgBoxStyle.Information, Form1.lngarr(175).ToString)
    End Sub

    ''' <summary>
    ''' Restores a zip file chosen by the user into the game folder.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        If Not IsGameFolder() Then Exit Sub
        Dim OFDRestore As New OpenFileDialog With {.Filter = "Zip|*.zip", .Title = Form1.lngarr(293).ToString, .InitialDirectory = AppPath(), .RestoreDirectory = True}
        If OFDRestore.ShowDialog() <> DialogResult.OK Then Exit Sub
        ' The backup test shows a file changed after the backup coming back with its saved
        ' content, so extraction writes over existing files of the same name.
        Call New Compression(OFDRestore.FileName).ExtractAll(TextBox1.Text)
        MsgBox(Form1.lngarr(178).ToString, MsgBoxStyle.Information, Form1.lngarr(177).ToString)
    End Sub
End Class
