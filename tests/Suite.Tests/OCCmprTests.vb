Imports System.IO
Imports System.IO.Compression
Imports Xunit

Public Class OCCmprTests
    ''' <summary>
    ''' Each call makes a new empty directory under the temp path; the GUID in "N" form (32 hex
    ''' digits, no dashes) keeps parallel tests and repeated runs apart.
    ''' </summary>
    Private Function NewDir() As String
        Dim d = Path.Combine(Path.GetTempPath(), "occmpr-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(d)
        Return d
    End Function

    ' A zip with a.txt and sub/b.txt.
    Private Function MakeZip(dir As String) As String
        ' CreateFromDirectory stores what src contains, not src itself, so the archive's entries
        ' are "a.txt" and "sub/b.txt". The 5000 'b' characters give the second entry a length that
        ' the unzip test checks after extraction.
        Dim src = Path.Combine(dir, "src")
        Directory.CreateDirectory(Path.Combine(src, "sub"))
        File.WriteAllText(Path.Combine(src, "a.txt"), "alpha")
        File.WriteAllText(Path.Combine(src, "sub", "b.txt"), New String("b"c, 5000))
        Dim z = Path.Combine(dir, "good.zip")
        ZipFile.CreateFromDirectory(src, z)
        Return z
    End Function

    ''' <summary>
    ''' The source is the ZIP folder in this home's user directory, and Settings\ZIP_Pfad names the
    ''' archive that /zip writes.
    ''' </summary>
    <Fact>
    Public Sub Zip_packs_the_user_zip_folder_into_the_target_and_empties_it()
        Dim home = NewHome(), dir = NewDir()
        Dim zipDir = Path.Combine(UserDir(home), "ZIP")
        Directory.CreateDirectory(Path.Combine(zipDir, "sub"))
        File.WriteAllText(Path.Combine(zipDir, "a.txt"), "alpha")
        File.WriteAllText(Path.Combine(zipDir, "sub", "b.txt"), "beta")
        Dim target = Path.Combine(dir, "out.zip")
        SeedReg(home, "Settings", "ZIP_Pfad", target)
        Assert.True(RunExe(home, "OCCmpr.exe", "/zip", 60))
        Using z = ZipFile.OpenRead(target)
            ' Entry names are turned to forward slashes and sorted, so the check holds whatever
            ' separator or entry order the archive uses.
            Assert.Equal({"a.txt", "sub/b.txt"}, z.Entries.Select(Function(x) x.FullName.Replace("\", "/")).OrderBy(Function(x) x).ToArray())
        End Using
        ' The source folder must be left with no entries at all, so the sub folder must be gone as
        ' well as the files.
        Assert.Empty(Directory.GetFileSystemEntries(zipDir))
    End Sub

    ' Started as OCx64 and JALMETEC start it: DirectoryPath & "\OCCmpr.exe /unzip".
    <Fact>
    Public Sub Unzip_extracts_a_zip_and_a_gz_into_the_destination()
        Dim home = NewHome(), dir = NewDir()
        ' The destination is seeded with a trailing separator.
        Dim dest = Path.Combine(dir, "dest") & "/"
        Directory.CreateDirectory(dest)
        SeedReg(home, "Temporary", "ZIP_Source", MakeZip(dir))
        SeedReg(home, "Temporary", "ZIP_Destination", dest)
        Assert.True(RunExe(home, "\OCCmpr.exe", "/unzip", 60))
        Assert.Equal("alpha", File.ReadAllText(Path.Combine(dest, "a.txt")))
        Assert.Equal(5000, File.ReadAllText(Path.Combine(dest, "sub", "b.txt")).Length)

        ' A bare GZip stream has no entry names, so the expected output is the source name without
        ' ".gz": data.csv.
        Dim gz = Path.Combine(dir, "data.csv.gz")
        ' Using disposes in reverse order: the writer flushes into the GZip stream, that stream
        ' writes its trailer, and then the file closes, all before the exe reads it.
        Using fs = File.Create(gz), g As New GZipStream(fs, CompressionMode.Compress), w As New StreamWriter(g)
            w.Write("x;y" & vbCrLf & "1;2")
        End Using
        SeedReg(home, "Temporary", "ZIP_Source", gz)
        SeedReg(home, "Temporary", "ZIP_Destination", dest)
        Assert.True(RunExe(home, "OCCmpr.exe", "/unzip", 60))
        Assert.Equal("x;y" & vbCrLf & "1;2", File.ReadAllText(Path.Combine(dest, "data.csv")))

        ' A damaged .gz is reported and leaves no empty output file behind.
        File.WriteAllText(Path.Combine(dir, "bad.csv.gz"), "not gzip")
        SeedReg(home, "Temporary", "ZIP_Source", Path.Combine(dir, "bad.csv.gz"))
        SeedReg(home, "Temporary", "ZIP_Destination", dest)
        ' The error path shows a message box, so the run's return value is not checked; the box's
        ' text is checked instead.
        RunExe(home, "OCCmpr.exe", "/unzip", 60, Function() MsgBoxShown())
        Assert.True(MsgBoxShown("Beim Extrahieren trat ein Fehler auf."))
        Assert.False(File.Exists(Path.Combine(dest, "bad.csv")))
    End Sub

    <Fact>
    Public Sub Test_reports_errors_only_for_a_damaged_zip_or_a_non_archive()
        Dim dir = NewDir()
        Dim good = MakeZip(dir)
        Dim damaged = Path.Combine(dir, "damaged.zip")
        Dim bytes = File.ReadAllBytes(good)
        ' The central directory at the end of the file is left intact, so the archive still opens
        ' and only reading the entry fails.
        bytes(0) = AscW("X"c) ' the first entry's local header no longer reads
        File.WriteAllBytes(damaged, bytes)
        Dim notZip = Path.Combine(dir, "text.zip")
        File.WriteAllText(notZip, "not a zip")
        ' Each case pairs an archive with the message /test must show: the good zip gets the
        ' no-errors text, and the damaged zip and the plain text file both get the errors text.
        For Each c In {(good, "Es wurden keine Fehler gefunden."), (damaged, "Es wurden Fehler im Archiv festgestellt."), (notZip, "Es wurden Fehler im Archiv festgestellt.")}
            ' Each case gets a fresh home, so no registry value carries over from the case before.
            Dim home = NewHome(), user = UserDir(home)
            SeedReg(home, "Settings", "ZIP_Pfad", c.Item1)
            RunExe(home, "OCCmpr.exe", "/test", 60, Function() MsgBoxShown())
            ' The archive path is the failure message, so a failing assertion names its case.
            Assert.True(MsgBoxShown(c.Item2), c.Item1)
        Next
    End Sub

    <Fact>
    Public Sub Preview_writes_the_sorted_entry_list_and_says_done()
        Dim home = NewHome(), dir = NewDir(), user = UserDir(home)
        SeedReg(home, "Temporary", "ZIP_Preview", MakeZip(dir))
        Assert.True(RunExe(home, "OCCmpr.exe", "/preview", 60))
        ' The listing uses a backslash ("sub\b.txt") where the archive entry uses "sub/b.txt", and
        ' it comes out sorted.
        Assert.Equal({"a.txt", "sub\b.txt"}, File.ReadAllLines(Path.Combine(user, "~zip_preview.tmp")))
        ' On success the ZIP_Preview value is overwritten with "done", so the caller can tell the
        ' listing is ready.
        Assert.Equal("done", ReadReg(home, "Temporary", "ZIP_Preview"))

        ' An archive that cannot be opened gives no empty listing and no "done".
        File.Delete(Path.Combine(user, "~zip_preview.tmp"))
        SeedReg(home, "Temporary", "ZIP_Preview", Path.Combine(dir, "missing.zip"))
        ' A missing archive still lets the exe exit within the time limit; only the listing and
        ' the "done" marker must be absent.
        Assert.True(RunExe(home, "OCCmpr.exe", "/preview", 60))
        Assert.False(File.Exists(Path.Combine(user, "~zip_preview.tmp")))
        Assert.NotEqual("done", ReadReg(home, "Temporary", "ZIP_Preview"))
    End Sub

    <Fact>
    Public Sub Prepare_and_an_unknown_switch_exit_at_once()
        ' Both switches get a fresh home, so a .mono directory found afterwards can only come from
        ' that run.
        For Each sw In {"/prepare", "/other"}
            Dim home = NewHome()
            Assert.True(RunExe(home, "OCCmpr.exe", sw, 30))
            Assert.False(Directory.Exists(Path.Combine(home, ".mono")))
        Next
    End Sub
End Class
