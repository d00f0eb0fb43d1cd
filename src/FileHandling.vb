''' <summary>
''' Paths and plugin files: the program's folder, and the files that the plugin writers put into
''' the ships folder named in Form2.TextBox1.
''' </summary>
Module FileHandling
    Public sFileName As String
    Public sPath As String

    ''' <summary>
    ''' The program's folder with no trailing separator; callers append "\name".
    ''' </summary>
    Public Function AppPath() As String
        Return IO.Path.GetDirectoryName(Reflection.Assembly.GetExecutingAssembly().Location)
    End Function

    ''' <summary>
    ''' The ships folder from Form2.TextBox1, ending in a backslash even when the text has none.
    ''' </summary>
    Private Function ShipsFolder() As String
        If Form2.TextBox1.Text.EndsWith("\") Then Return Form2.TextBox1.Text
        Return Form2.TextBox1.Text & "\"
    End Function

    Public Sub SaveText(ByVal sLine As String, ByVal sFile As String)
        Dim sw As IO.StreamWriter = IO.File.AppendText(ShipsFolder() & sFile)
        sw.WriteLine(sLine)
        sw.Close()
    End Sub

    ''' <summary>
    ''' Text to write between single quotes in a plugin script: backslashes and quotes in it are
    ''' escaped, so they cannot end the Python string early.
    ''' </summary>
    Public Function PythonText(ByVal sText As String) As String
        Return sText.Replace("\", "\\").Replace("'", "\'")
    End Function

    Public Function FileExists(ByVal sFile As String) As Boolean
        Return IO.File.Exists(ShipsFolder() & sFile)
    End Function

    Public Sub DestroyFile(ByVal sFile As String)
        If FileExists(sFile) Then IO.File.Delete(ShipsFolder() & sFile)
    End Sub

    Public Sub CreatePath()
        If Not IO.Directory.Exists(Form2.TextBox1.Text) Then IO.Directory.CreateDirectory(Form2.TextBox1.Text)
    End Sub
End Module
