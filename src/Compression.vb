' Builds and unpacks zip archives with SharpZipLib while driving two progress bars on Form5.
' Callers queue files through AddFile, AddFiles or AddFolder, which record each disk path together
' with the name it will carry inside the archive. CreateZip then streams every queued file into
' the archive named in the constructor. ExtractAll reads that archive into a folder, counting its
' entries in a first pass so the overall bar has a range. Both operations apply the stored
' password and report failures through message boxes whose texts come from Form1.lngarr.
Imports System.IO
Imports ICSharpCode.SharpZipLib.Zip

Public Class Compression

    Private _Password As String
    Private _Zip_File As String
    Private _Compression As eCompression = eCompression.Maximum
    ''' <summary>
    ''' Used from index 1 up to NbFiles. Slot 0 is created by the constructor but never filled or
    ''' read, so NbFiles equals the number of queued files.
    ''' </summary>
    Private Files() As sFiles
    Private NbFiles As Integer

    ''' <summary>
    ''' Sets the read buffer size in CreateZip and the cycle length of the per-file bar in
    ''' ExtractAll.
    ''' </summary>
    Private KiloByte As Long = 1024

    Public Sub New(ByVal Zip_File As String, Optional ByVal Password As String = "")
        _Zip_File = Zip_File
        _Password = Password
        NbFiles = 0
        ReDim Files(NbFiles)
    End Sub

    Public ReadOnly Property ZipFile() As String
        Get
            Return _Zip_File
        End Get
    End Property

    Public Property Password() As String
        Get
            Return _Password
        End Get
        Set(ByVal value As String)
            _Password = value
        End Set
    End Property

    Public Property CompressionLevel() As eCompression
        Get
            Return _Compression
        End Get
        Set(ByVal value As eCompression)
            _Compression = value
        End Set
    End Property

    Public Sub AddFile(ByVal PhysicalFile As String, Optional ByVal MappedFile As String = "")
        ' Growing the array by one before storing keeps the 1-based layout, so the first call
        ' fills Files(1).
        NbFiles += 1
        ReDim Preserve Files(NbFiles)
        If MappedFile = "" Then
            ' If there is no path separator, LastIndexOf returns -1, so the whole path becomes the
            ' name.
            MappedFile = PhysicalFile.Substring(PhysicalFile.LastIndexOf(Path.DirectorySeparatorChar) + 1)
        End If
        Files(NbFiles).PhysicalFile = PhysicalFile
        Files(NbFiles).MappedFile = MappedFile
    End Sub

    ''' <summary>
    ''' Walks the tree depth-first: the files of Folder are queued first, then each subfolder is
    ''' handled recursively with its own name appended to the mapped prefix, so the archive mirrors
    ''' the folder layout. With an empty MappedPath, the top folder's files go to the archive root.
    ''' </summary>
    Public Sub AddFolder(ByVal Folder As String, Optional ByVal MappedPath As String = "")
        Dim i As String
        Dim subFolders() As String

        If MappedPath <> "" Then
            If MappedPath.EndsWith("\") = False Then
                MappedPath += "\"
            End If
        End If
        AddFiles(Folder, MappedPath)
        subFolders = Directory.GetDirectories(Folder)
        For Each i In subFolders
            AddFolder(i, MappedPath + i.Substring(i.LastIndexOf(Path.DirectorySeparatorChar) + 1))
        Next
    End Sub

    Public Sub AddFiles(ByVal Folder As String, Optional ByVal MappedPath As String = "")
        Dim File As String
        ' This local array hides the Files field of the class, but queuing still goes through
        ' AddFile.
        Dim Files() As String

        Files = Directory.GetFiles(Folder)
        If MappedPath <> "" AndAlso MappedPath.EndsWith("\") = False Then MappedPath += "\"
        For Each File In Files
            AddFile(File, MappedPath & Path.GetFileName(File))
        Next
    End Sub

    Public Sub CreateZip()
        Form5.ProgressBar1.Value = 0
        Dim FIN As FileStream
        Dim f As Integer
        Dim Buffer() As Byte
        Dim bytesRead As Integer
        Dim j As Integer
        Dim Diviseur As Integer
        Dim Entree As ZipEntry
        Dim i As Integer
        Dim FOUT As FileStream = File.Create(_Zip_File)
        ' VB array bounds are inclusive, so this buffer holds KiloByte + 1 bytes.
        Buffer = New Byte(CInt(KiloByte)) {}
        Diviseur = 1
        Dim zipStream As ZipOutputStream = New ZipOutputStream(FOUT)
        Form5.ProgressBar2.Maximum = NbFiles
        i = 0
        For j = 1 To NbFiles

            i = i + 1

            ' Yields to the message loop every eleventh file: i reaches 11, triggers DoEvents and
            ' restarts at 0.
            If i > 10 Then
                Application.DoEvents()
                i = 0
            End If

            If j >= Form5.ProgressBar2.Maximum Then
                Form5.ProgressBar2.Value = Form5.ProgressBar2.Maximum
            Else
                Form5.ProgressBar2.Value = j
            End If
            FIN = New FileStream(Files(j).PhysicalFile, FileMode.Open, FileAccess.Read)
            Entree = New ZipEntry(Files(j).MappedFile)
            zipStream.Password = _Password
            zipStream.PutNextEntry(Entree)
            zipStream.SetLevel(6)
            ' The first chunk is written before the loop, so bytesRead already counts it when
            ' compared with the file length. A file no larger than the buffer never enters the
            ' loop.
            bytesRead = FIN.Read(Buffer, 0, Buffer.Length)
            zipStream.Write(Buffer, 0, bytesRead)
            ' Diviseur scales the file length down for ProgressBar1. It starts at 1 and is never
            ' reset, so once a large file raises it, later files are shown at that coarser scale
            ' too.
            Do Until FIN.Length <= CType((Int32.MaxValue * Diviseur), Int64)
                Diviseur += 1
            Loop
            Form5.ProgressBar1.Maximum = CInt(FIN.Length \ Diviseur)

            Try
                Do While bytesRead < FIN.Length
                    f = FIN.Read(Buffer, 0, Buffer.Length)
                    zipStream.Write(Buffer, 0, f)
                    bytesRead += f
                    Form5.ProgressBar1.Value = bytesRead \ Diviseur
                Loop
            Catch ex As Exception
                ' A failure stops the whole archive; files after this one are not added. The file
                ' and the archive are closed, so neither stays locked.
                FIN.Close()
                zipStream.Close()
                MsgBox(Form1.lngarr(9).ToString(), MsgBoxStyle.Critical, Form1.lngarr(8).ToString())
                Exit Sub
            End Try
            FIN.Close()
        Next
        ' Finish writes the archive's closing directory, and Close then releases the stream.
        zipStream.Finish()
        zipStream.Close()

    End Sub

    Public Sub ExtractAll(ByVal Folder As String)
        Dim zipStream As ZipInputStream
        Dim Entree As ZipEntry
        Dim sfichier As String
        Dim ssdir As String
        Dim Buffer() As Byte
        Dim size As Integer
        Dim fos As FileStream
        Dim i As Long
        Dim TailleTotale As Long
        Dim j As Integer

        ' An empty target folder makes extraction do nothing.
        If Folder = "" Then Exit Sub

        If Folder.EndsWith("\") = False Then
            Folder += "\"
        End If

        Dim zipf As ZipInputStream = New ZipInputStream(File.OpenRead(_Zip_File))

        zipf.Password = _Password
        Dim zipEn As ZipEntry

        ' Reading the first entry is where an unreadable archive can raise. That case ends
        ' extraction with a message before any file is written.
        Try
            zipEn = zipf.GetNextEntry()
        Catch ex As Exception
            zipf.Close()
            MsgBox(Form1.lngarr(11).ToString(), MsgBoxStyle.Critical, Form1.lngarr(10).ToString())
            Exit Sub
        End Try
        Form5.ProgressBar1.Value = 0
        Form5.ProgressBar1.Maximum = CInt(KiloByte)

        i = 0
        TailleTotale = 0

        ' A second, separate stream over the same file counts the entries, so ProgressBar2 gets
        ' its range without moving zipf's position.
        zipStream = New ZipInputStream(File.OpenRead(_Zip_File))
        zipStream.Password = _Password

        Entree = zipStream.GetNextEntry()
        Do Until Entree Is Nothing
            TailleTotale += 1
            Entree = zipStream.GetNextEntry()
        Loop

        zipStream.Close()

        Form5.ProgressBar2.Maximum = CType(TailleTotale, Int32)

        Dim j2 As Integer = 0
        ' Racine is the resolved target folder, with its trailing backslash, and is used to keep
        ' every entry inside it.
        Dim Racine As String = Path.GetFullPath(Folder)

        Do Until zipEn Is Nothing
            j2 = j2 + 1

            If j2 > 10 Then
                Application.DoEvents()
                j2 = 0
            End If

            i += 1

            If i >= Form5.ProgressBar2.Maximum Then
                Form5.ProgressBar2.Value = Form5.ProgressBar2.Maximum
            Else
                Form5.ProgressBar2.Value = CType(i, Int32)
            End If

            sfichier = zipEn.Name

            ' Entries with a rooted name, or whose combined path resolves outside Racine, are
            ' skipped without being written. For example, "..\x.txt" resolves to the parent of
            ' Folder and fails the StartsWith test.
            If Path.IsPathRooted(sfichier) OrElse _
               Not Path.GetFullPath(Folder + sfichier).StartsWith(Racine, StringComparison.OrdinalIgnoreCase) Then
                zipEn = zipf.GetNextEntry()
                Continue Do
            End If

            Form5.ProgressBar1.Value = 0
            ssdir = Folder
            ' Every segment but the last (the file name) becomes a folder. For example,
            ' "a\b\c.txt" or "a/b/c.txt" creates Folder\a\ and Folder\a\b\.
            For j = 0 To sfichier.Split("\"c, "/"c).Length - 2
                ssdir += sfichier.Split("\"c, "/"c)(j)
                If ssdir.EndsWith("\") = False Then ssdir += "\"
                If Directory.Exists(ssdir) = False Then
                    Directory.CreateDirectory(ssdir)
                End If
            Next

            ' An existing file has its attributes reset so it can be removed, then is deleted. If
            ' that fails, the whole extraction stops and later entries are not written.
            If File.Exists(Folder + sfichier) Then
                Try
                    File.SetAttributes(Folder + sfichier, FileAttributes.Normal)
                    File.Delete(Folder + sfichier)
                Catch ex As Exception
                    zipf.Close()
                    MsgBox(Form1.lngarr(9).ToString(), MsgBoxStyle.Critical, Form1.lngarr(8).ToString())
                    Exit Sub
                End Try
            End If

            fos = File.Create(Folder + sfichier)
            size = 2048

            Buffer = New Byte(size) {}

            ' Reads until the entry's data is exhausted, which is when Read returns 0.
            ' ProgressBar1 advances one step per chunk and wraps to 0 at KiloByte, so it shows
            ' activity rather than a fraction of the entry.
            Do
                size = zipf.Read(Buffer, 0, Buffer.Length)

                If size > 0 Then
                    fos.Write(Buffer, 0, size)
                    Form5.ProgressBar1.Value += 1
                    If Form5.ProgressBar1.Value = KiloByte Then Form5.ProgressBar1.Value = 0
                Else
                    Exit Do
                End If
            Loop

            fos.Close()

            zipEn = zipf.GetNextEntry()

        Loop

        zipf.Close()

    End Sub

    ''' <summary>
    ''' Numeric levels run from 0 for None to 10 for Maximum, and new instances default to Maximum.
    ''' </summary>
    Public Enum eCompression
        None = 0
        Standard = 5
        Maximum = 10
    End Enum

    ''' <summary>
    ''' One queued item: the path read from disk and the entry name written into the archive.
    ''' </summary>
    Public Structure sFiles
        Public PhysicalFile As String
        Public MappedFile As String
    End Structure

End Class
