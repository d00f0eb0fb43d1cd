''' <summary>
''' The buttons that Form2 to Form5 share: Close, Save and Browse.
''' </summary>
Module ChildForms
    ''' <summary>
    ''' Close and the close box hide the form, as AboutBox1 does, so the instance keeps its settings.
    ''' </summary>
    Public Sub HideChild(ByVal child As Form, ByVal e As EventArgs)
        If TypeOf e Is FormClosingEventArgs Then CType(e, FormClosingEventArgs).Cancel = True
        child.Visible = False
    End Sub

    ''' <summary>
    ''' Save writes all three settings files; their messages cover a folder that does not exist.
    ''' </summary>
    Public Sub SaveAllSettings()
        Form1.SaveSettings(AppPath() & "\settings.ini")
        Form1.SaveSettings2()
        Form1.SaveSettings3()
    End Sub

    Public Sub BrowseFolderInto(ByVal box As TextBox)
        Dim dialog As New OpenDirectoryDialog()
        If dialog.ShowBrowser() = DialogResult.OK Then box.Text = dialog.Path
    End Sub
End Module
