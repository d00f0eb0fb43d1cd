' Stand-in for "BCMod Unpacker.exe", the external unpacker that ZalneRex starts to open a mod
' archive. That program is not part of this project and cannot be had, so this one does its job:
' it reads parameters.cfg beside itself (line 1: the unpack folder, or "Default" for unpacked\
' beside it; line 2: the archive) and extracts the archive there.
Module Unpacker
    ''' <summary>
    ''' This program's folder. ZalneRex starts it by a path that ends in "\BCMod Unpacker.exe", which
    ''' Mono does not split at the backslash, so the path is read with either separator.
    ''' </summary>
    ReadOnly Folder As String = IO.Path.GetDirectoryName(Reflection.Assembly.GetEntryAssembly().Location.Replace("\"c, "/"c))

    Sub Main()
        AddHandler AppDomain.CurrentDomain.AssemblyResolve,
            Function(sender, e)
                Dim dll As String = IO.Path.Combine(Folder, New Reflection.AssemblyName(e.Name).Name & ".dll")
                If IO.File.Exists(dll) Then Return Reflection.Assembly.LoadFrom(dll)
                Return Nothing
            End Function
        Unpack()
    End Sub

    Sub Unpack()
        Dim lines As String() = IO.File.ReadAllLines(IO.Path.Combine(Folder, "parameters.cfg"))
        Dim target As String = lines(0)
        If target = "Default" Then target = IO.Path.Combine(Folder, "unpacked")
        Call New ICSharpCode.SharpZipLib.Zip.FastZip().ExtractZip(lines(1), target, Nothing)
    End Sub
End Module
