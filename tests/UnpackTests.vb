Imports ICSharpCode.SharpZipLib.Zip

''' <summary>Opening a mod archive from the command line, through the unpacker beside the program.</summary>
Public Class UnpackTests
    ''' <summary>
    ''' Builds a zip whose two entries each hold the bytes 65 and 66 ("AB"). It passes the zip on
    ''' the command line, answers the Skins and BCMod Unpacker windows, then checks the files under
    ''' unpacked.
    ''' </summary>
    <Fact>
    Public Sub AnArchiveOnTheCommandLineIsUnpackedIntoTheUnpackFolder()
        ResetProgramFiles()
        WriteDefaultSettings()
        Dim folder = ProgramFile("my mods")
        Directory.CreateDirectory(folder)
        Dim archive = Path.Combine(folder, "mod.zip")
        Using zip As New ZipOutputStream(File.Create(archive))
            For Each name In {"ships/Warbird.py", "ships/Warbird.txt"}
                zip.PutNextEntry(New ZipEntry(name))
                zip.Write({65, 66}, 0, 2)
            Next
        End Using
        ' The path is quoted because the folder name "my mods" contains a space.
        Using program = StartOwnProcess("""" & archive & """")
            Try
                Assert.True(AnswerWindow(program, "Skins"))
                Assert.True(AnswerWindow(program, "BCMod Unpacker"))
                Assert.True(program.WaitForExit(20000))
            Finally
                If Not program.HasExited Then program.Kill()
            End Try
        End Using
        Assert.Equal("AB", File.ReadAllText(ProgramFile(Path.Combine("unpacked", "ships", "Warbird.py"))))
        Assert.True(File.Exists(ProgramFile(Path.Combine("unpacked", "ships", "Warbird.txt"))))
        ' The second line of parameters.cfg changes from Nothing to the archive's path.
        Assert.Equal({"Default", archive}, File.ReadAllLines(ProgramFile("parameters.cfg")))
        Directory.Delete(folder, True)
    End Sub
End Class
