Imports ICSharpCode.SharpZipLib.Zip

''' <summary>The zip calls behind the game folder's backup and restore.</summary>
Public Class CompressionTests
    ''' <summary>
    ''' Each call makes an empty folder under the temp path with a new GUID in its name, so runs do
    ''' not share files.
    ''' </summary>
    Private Shared Function NewFolder() As String
        Dim folder = Path.Combine(Path.GetTempPath(), "zalnerex-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Return folder
    End Function

    Private Shared Sub Write(folder As String, name As String)
        Directory.CreateDirectory(Path.GetDirectoryName(Path.Combine(folder, name)))
        File.WriteAllText(Path.Combine(folder, name), name)
    End Sub

    Private Shared Function Listing(folder As String) As String()
        ' Lists every file below folder, recursively, as a relative path with forward slashes and
        ' sorted; Substring(folder.Length + 1) drops the folder and its separator, so assertions
        ' compare one fixed order on any platform.
        Return Directory.GetFiles(folder, "*", SearchOption.AllDirectories).Select(Function(f) f.Substring(folder.Length + 1).Replace("\", "/")).OrderBy(Function(f) f).ToArray()
    End Function

    <Fact>
    Public Sub CreateZipPacksCollectedFilesAndExtractAllWritesThemBack()
        OnUiThread(Sub()
                       Dim temp = NewFolder()
                       Dim game = Path.Combine(temp, "game")
                       For Each name In {"stbc.exe", "sub/a.txt", "sub/deeper/b.txt"}
                           Write(game, name)
                       Next
                       Write(temp, "extra.txt")
                       Dim zip As New ZalneRex.Compression(Path.Combine(temp, "backup.zip"))
                       zip.AddFolder(game)
                       ' A file added by itself lands at the archive root under its bare name, so
                       ' it is listed as extra.txt and not under temp.
                       zip.AddFile(Path.Combine(temp, "extra.txt"))
                       ' The second argument names the entry inside the archive, and its backslash
                       ' comes back as a subfolder, listed as mapped/extra.txt.
                       zip.AddFile(Path.Combine(temp, "extra.txt"), "mapped\extra.txt")
                       zip.CreateZip()
                       ' Five entries were collected, three from the game folder and extra.txt
                       ' twice, and Form5's ProgressBar2 ends at that count after packing.
                       Assert.Equal(5, Forms.Form5.ProgressBar2.Value)
                       Dim restored = Path.Combine(temp, "restored")
                       Directory.CreateDirectory(restored)
                       zip.ExtractAll(restored)
                       Assert.Equal({"extra.txt", "mapped/extra.txt", "stbc.exe", "sub/a.txt", "sub/deeper/b.txt"}, Listing(restored))
                       Assert.Equal("sub/deeper/b.txt", File.ReadAllText(Path.Combine(restored, "sub", "deeper", "b.txt")))
                       ' The bar also reads 5 after extracting the same five entries.
                       Assert.Equal(5, Forms.Form5.ProgressBar2.Value)
                       Directory.Delete(temp, True)
                   End Sub)
    End Sub

    <Fact>
    Public Sub ExtractAllSkipsRootedNamesAndNamesLeadingOutOfTheFolder()
        OnUiThread(Sub()
                       Dim temp = NewFolder()
                       Dim zipFile = Path.Combine(temp, "mod.zip")
                       ' NameTransform is cleared so the names below reach the archive exactly as
                       ' written, including the .. parts and the rooted path.
                       Using zipStream As New ZipOutputStream(File.Create(zipFile)) With {.NameTransform = Nothing}
                           ' Of these five names only good.txt and inside\..\kept.txt resolve to a
                           ' place inside the target; the two names starting with .. and the
                           ' rooted path under temp are expected to be skipped.
                           For Each name In {"../escape.txt", "..\escape2.txt", Path.Combine(temp, "rooted.txt"), "inside\..\kept.txt", "good.txt"}
                               zipStream.PutNextEntry(New ZipEntry(name))
                               zipStream.Write({65}, 0, 1)
                           Next
                       End Using
                       Dim out = Path.Combine(temp, "out")
                       Directory.CreateDirectory(out)
                       Call New ZalneRex.Compression(zipFile).ExtractAll(out)
                       Assert.Equal({"good.txt", "kept.txt"}, Listing(out))
                       ' Listing temp as well proves nothing was written beside out or at the
                       ' rooted path: only the archive and the two kept files exist.
                       Assert.Equal({"mod.zip", "out/good.txt", "out/kept.txt"}, Listing(temp))
                       Directory.Delete(temp, True)
                   End Sub)
    End Sub
End Class
