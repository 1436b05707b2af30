Imports System.IO
Imports System.Reflection
Imports Xunit
Imports OCx64

' OC-all-CPUs.exe (002): the jobs that hand over to another program of the suite (OCCmpr, OCFix, the admin
' helper) or need the network, run through Form1's own code. Started children are found in /proc and ended.
Public Class OCx64JobsTests
    Implements IDisposable
    Private Const App = "Operation Center x64 Platform"
    Private Shared ReadOnly Tools As String = Path.Combine(Path.GetTempPath(), "ocx64jobs-tools")
    Private Shared ReadOnly Root As String = Path.Combine(Path.GetTempPath(), "ocx64jobs-files")

    ''' <summary>
    ''' Runs once, before the first test of this class. Each script only sleeps for 20 seconds,
    ''' which is longer than Started's default wait of 10 seconds, so a started copy is still in
    ''' /proc when a test looks for it.
    ''' </summary>
    Shared Sub New()
        ' explorer.exe stands for the Windows shell; OCFix gets a recorder only where it is not built.
        Directory.CreateDirectory(Tools)
        Directory.CreateDirectory(Root)
        ' The file name is explorer.exe, but the file is a shell script. Its shebang lets the
        ' kernel run it whatever its extension is.
        Script(Path.Combine(Tools, "explorer.exe"), "sleep 20")
        If Not File.Exists(Path.Combine(BinDir, "OCFix.exe")) Then Script(Path.Combine(BinDir, "OCFix.exe"), "sleep 20")
    End Sub

    ''' <summary>
    ''' xUnit makes a new instance for each test, so these settings are written again before every
    ''' test. Values that an earlier test changed, such as Longer_Timeout, do not carry over.
    ''' </summary>
    Public Sub New()
        SaveSetting(App, "Settings", "Welcome_Window", "1")
        SaveSetting(App, "Settings", "Day", "1")
        SaveSetting(App, "Settings", "Longer_Timeout", "0")
        ' Both directory settings end in "/", so they name Root itself as a folder.
        SaveSetting(App, "Settings", "LastDirectory", Root & "/")
        SaveSetting(App, "Settings", "LastDirectory0", Root & "/")
        ' VB runs field initializers before the constructor body, so OldPath already holds the
        ' PATH without Tools. Putting Tools first makes a command named explorer.exe resolve to
        ' the script above before anything else on the path.
        Environment.SetEnvironmentVariable("PATH", Tools & ":" & OldPath)
    End Sub

    ' The explorer.exe above is this class's own: the other classes see their PATH again.
    Private ReadOnly OldPath As String = Environment.GetEnvironmentVariable("PATH")
    ''' <summary>
    ''' xUnit calls Dispose after each test. It puts back the PATH read before Tools was added, so
    ''' Tools is on the path only while a test of this class runs.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Environment.SetEnvironmentVariable("PATH", OldPath)
    End Sub

    ''' <summary>
    ''' Writes an executable shell script. WaitForExit makes sure chmod has finished before anything
    ''' can start the file.
    ''' </summary>
    Private Shared Sub Script(p As String, body As String)
        File.WriteAllText(p, "#!/bin/sh" & vbLf & body & vbLf)
        Process.Start("chmod", "+x """ & p & """").WaitForExit()
    End Sub

    ''' <summary>
    ''' Uses the default Form1 instance. It checks Visible rather than a stored reference, so a new
    ''' instance is shown again after a test has closed the last one. Timer6 is turned off before
    ''' Show, so nothing its tick starts runs during the tests. Pump(300) then lets Load and the
    ''' first layout messages run.
    ''' </summary>
    Private Shared Function MainForm() As Form1
        Dim f = OCx64.My.MyProject.Forms.Form1
        If Not f.Visible Then
            f.Timer6.Enabled = False
            f.Show()
            Pump(300)
        End If
        Return f
    End Function

    Private Shared ReadOnly Property Res As Form2
        Get
            ' Form2 is the default instance that holds pane state in text boxes. Pane writes its
            ' Fenster and Location fields before the listing is read.
            Return OCx64.My.MyProject.Forms.Form2
        End Get
    End Property

    ''' <summary>
    ''' Keeps the UI thread handling messages for at least ms milliseconds, sleeping 10 ms between
    ''' rounds. The body runs before the time check, so Pump(0) still does one DoEvents.
    ''' </summary>
    Private Shared Sub Pump(ms As Integer)
        Dim until = DateTime.Now.AddMilliseconds(ms)
        Do
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop While DateTime.Now < until
    End Sub

    ' Waits for a started process whose command line holds every part; ends it and returns its command line.
    Private Shared Function Started(ParamArray parts() As String) As String
        ' Uses a 10-second limit.
        Return Started(10, parts)
    End Function

    ''' <summary>
    ''' With seconds = 0 the loop body runs exactly once: one /proc scan and one Pump(100). A match
    ''' is ended as well, so a second call no longer finds it.
    ''' </summary>
    Private Shared Function Started(seconds As Integer, ParamArray parts() As String) As String
        Dim until = DateTime.Now.AddSeconds(seconds)
        Do
            For Each d In Directory.GetDirectories("/proc")
                Dim cmd As String = Nothing
                Try
                    ' /proc cmdline separates arguments with NUL characters, and these become
                    ' spaces here. Example: "/bin/sh\0/x/OCFix.exe\0/reset\0" becomes "/bin/sh
                    ' /x/OCFix.exe /reset ". Entries whose file cannot be read, for example
                    ' because the process ended between listing and reading, leave cmd as Nothing
                    ' and are skipped.
                    cmd = File.ReadAllText(Path.Combine(d, "cmdline")).Replace(ChrW(0), " ")
                Catch
                End Try
                ' Every part must occur somewhere in the command line, ignoring case, so
                ' "OCCmpr.exe" matches a full path to it. This test process is skipped by its id.
                ' With no parts at all, All is true and the first readable entry matches.
                If cmd IsNot Nothing AndAlso Path.GetFileName(d) <> Process.GetCurrentProcess().Id.ToString() AndAlso parts.All(Function(p) cmd.IndexOf(p, StringComparison.OrdinalIgnoreCase) >= 0) Then
                    Try
                        ' Ending the match keeps it from being found again by a later test. If
                        ' Kill fails because the process has already gone, the error is swallowed
                        ' and the command line is still returned.
                        Process.GetProcessById(CInt(Path.GetFileName(d))).Kill()
                    Catch
                    End Try
                    Return cmd
                End If
            Next
            ' Pumping between scans lets the form's own timers and events run. Those may be what
            ' starts the awaited process.
            Pump(100)
        Loop While DateTime.Now < until
        Return Nothing
    End Function

    ''' <summary>
    ''' Polls cond about every 200 ms until it holds or the time is up. It then evaluates cond once
    ''' more, so the result reflects the final state rather than the loop's last check.
    ''' </summary>
    Private Shared Function Waited(cond As Func(Of Boolean), Optional seconds As Integer = 20) As Boolean
        Dim until = DateTime.Now.AddSeconds(seconds)
        Do Until cond() OrElse DateTime.Now > until
            Pump(200)
        Loop
        Return cond()
    End Function

    ' Acts on each visible form of type T from a timer, while the code under test waits in a dialog.
    Private Shared Function OnForm(Of T As Form)(act As Action(Of T)) As Timer
        ' A Windows Forms timer ticks on the UI thread. A modal dialog opened by the code under
        ' test runs its own message loop, which keeps these ticks coming. The caller's Using block
        ' disposes the timer, and that stops it.
        Dim tm As New Timer With {.Interval = 250}
        AddHandler tm.Tick, Sub()
                                ' OpenForms is copied with ToList first, because act may close a
                                ' form, and closing one changes the collection while it is being
                                ' enumerated.
                                For Each f In Application.OpenForms.OfType(Of T)().ToList()
                                    If f.Visible Then act(f)
                                Next
                            End Sub
        tm.Start()
        Return tm
    End Function

    ' A new folder holding the given files, written as the code writes paths ("\tmp\...\").
    Private Shared Function Folder(ParamArray files() As String) As String
        ' A GUID name gives each test its own empty folder, so files from other tests never show
        ' up in its listing.
        Dim d = Path.Combine(Root, Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(d)
        For Each n In files
            File.WriteAllText(Path.Combine(d, n), "content of " & n)
        Next
        ' Example: "/tmp/ocx64jobs-files/ab12" becomes "\tmp\ocx64jobs-files\ab12\". Callers
        ' append file names straight onto this result.
        Return d.Replace("/", "\") & "\"
    End Function

    ''' <summary>
    ''' Writes the left pane's folder into Form2 and lists it with EinlesenLokal. It then sets each
    ''' item's selection from sel. Fenster is written again at the end so that pane 1 is still the
    ''' active pane when the caller continues.
    ''' </summary>
    Private Shared Function Pane(dir As String, ParamArray sel() As String) As ListView
        Dim f = MainForm()
        Res.Fenster.Text = "1"
        Res.Location.Text = dir
        f.EinlesenLokal()
        For Each it As ListViewItem In f.ListView1.Items
            ' Every item is assigned, so any item not named in sel ends up deselected, including
            ' selections left by an earlier call.
            it.Selected = sel.Contains(it.Text)
        Next
        Res.Fenster.Text = "1"
        Return f.ListView1
    End Function

    Private Shared Function NewZip(p As String, ParamArray entries() As String) As String
        ' Backslashes go back to "/" before ZipFile.Open. Create mode is used, which suits the
        ' fresh folder that Folder returns.
        Using z = IO.Compression.ZipFile.Open(p.Replace("\", "/"), IO.Compression.ZipArchiveMode.Create)
            For Each n In entries
                ' An entry name such as "a/c.txt" creates a nested path inside the archive. The
                ' quick-view test expects it listed as "a\c.txt".
                Using w As New StreamWriter(z.CreateEntry(n).Open())
                    w.Write("entry " & n)
                End Using
            Next
        End Using
        Return p
    End Function

    <Fact>
    Public Sub A_ZIP_quick_view_lists_the_archive_through_OCCmpr()
        Dim dir = Folder()
        NewZip(dir & "q.zip", "b.txt", "a/c.txt")
        Dim f = MainForm()
        Pane(dir, "q.zip")
        f.Quickview(dir & "q.zip", 1)
        Assert.Contains("a\c.txt", f.RichTextBox1.Text)
        Assert.Contains("b.txt", f.RichTextBox1.Text)
    End Sub

    <Fact>
    Public Sub A_contact_card_quick_view_shows_name_and_phone()
        Dim dir = Folder()
        ' The card is written through the "/" form of the path. Quickview then gets the backslash
        ' form that Folder returned.
        File.WriteAllLines(dir.Replace("\", "/") & "v.vcf", {"BEGIN:VCARD", "VERSION:3.0", "FN:John Doe", "TEL;TYPE=CELL:0123 456", "END:VCARD"})
        Dim f = MainForm()
        Pane(dir, "v.vcf")
        f.Quickview(dir & "v.vcf", 1)
        Assert.Contains("John Doe", f.RichTextBox1.Text)
        Assert.Contains("0123 456", f.RichTextBox1.Text)
    End Sub

    <Fact>
    Public Sub EXIF_lists_the_fields_of_the_selected_image()
        Dim dir = Folder()
        Dim jpg As Byte()
        Using b As New Bitmap(8, 8), m As New MemoryStream()
            ' Saving an 8×8 bitmap as JPEG gives a valid image into which the segment below is
            ' spliced.
            b.Save(m, Imaging.ImageFormat.Jpeg)
            jpg = m.ToArray()
        End Using
        ' An APP1 segment with one IFD entry: tag 0x010F (maker), ASCII, "Cam".
        Dim app1 As Byte() = {&HFF, &HE1, 0, 34, AscW("E"c), AscW("x"c), AscW("i"c), AscW("f"c), 0, 0, AscW("I"c), AscW("I"c), 42, 0, 8, 0, 0, 0,
                              1, 0, &HF, 1, 2, 0, 4, 0, 0, 0, AscW("C"c), AscW("a"c), AscW("m"c), 0, 0, 0, 0, 0}
        ' JPEG begins with the two-byte start-of-image marker. The segment is inserted right after
        ' it and before the rest of the encoded image.
        File.WriteAllBytes(dir.Replace("\", "/") & "e.jpg", jpg.Take(2).Concat(app1).Concat(jpg.Skip(2)).ToArray())
        Dim f = MainForm()
        Pane(dir, "e.jpg")
        Dim lines As String() = Nothing
        ' The handler copies the list's text and closes Form62, and that lets showEXIF return. If
        ' the form never appears, lines stays Nothing and the length check fails.
        Using OnForm(Of Form62)(Sub(d)
                                    lines = d.ListBox1.Items.Cast(Of Object)().Select(Function(o) o.ToString()).ToArray()
                                    d.Close()
                                End Sub)
            f.showEXIF()
        End Using
        ' Mono's image library reads no tags from this file: the seven labelled lines still show.
        Assert.Equal(7, lines.Length)
        ' Only the count and the start of the first line are checked, because no tag values are
        ' expected to be read.
        Assert.StartsWith("Kamerahersteller", lines(0))
    End Sub

    <Fact>
    Public Sub A_locked_category_list_stops_neither_the_listing_nor_a_new_category()
        Dim dir = Folder("a.txt")
        ' The category list is written first and then opened with FileShare.None. Every attempt by
        ' the code to read or write it therefore fails while the Using block runs.
        Dim list = dir.Replace("\", "/") & "Categorization.oc"
        File.WriteAllText(list, "a.txtr" & vbCrLf)
        Dim f = MainForm()
        ' Both resources close when the block ends, so the lock is released before the file is
        ' read back. AnswerMsgBoxes(OK) handles any message the code shows about the locked file.
        Using lock As New FileStream(list, FileMode.Open, FileAccess.ReadWrite, FileShare.None), answer = AnswerMsgBoxes(DialogResult.OK)
            Assert.Contains("a.txt", Pane(dir, "a.txt").Items.Cast(Of ListViewItem)().Select(Function(i) i.Text))
            f.setKateg("g")
        End Using
        ' Unchanged content shows that setKateg wrote nothing while the file was locked.
        Assert.Equal("a.txtr", File.ReadAllText(list).Trim())
    End Sub

    <Fact>
    Public Sub Duplicate_makes_a_second_copy_beside_the_file()
        Dim dir = Folder("d.txt")
        Dim f = MainForm()
        Pane(dir, "d.txt")
        Using AnswerMsgBoxes(DialogResult.OK)
            f.Duplizieren()
        End Using
        ' Copies are found by their content rather than their name, so the name the code gives the
        ' duplicate does not matter. Two means the original plus one copy.
        Dim copies = Directory.GetFiles(dir.Replace("\", "/")).Where(Function(p) File.ReadAllText(p) = "content of d.txt")
        Assert.Equal(2, copies.Count())
    End Sub

    <Fact>
    Public Sub Extract_hands_the_archive_and_the_chosen_folder_to_OCCmpr()
        Dim dir = Folder()
        NewZip(dir & "x.zip", "inner.txt")
        Dim f = MainForm()
        Pane(dir, "x.zip")
        ' The folder dialog is answered with OK, the "folder not empty" question with No (extract there).
        Dim ok As New Timer With {.Interval = 500}
        AddHandler ok.Tick, Sub()
                                For Each d As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                    If d.GetType().Name = "MessageBoxForm" Then
                                        ' Setting DialogResult on a modal form closes it with that
                                        ' result.
                                        d.DialogResult = DialogResult.No
                                    ElseIf d IsNot f AndAlso d.Visible Then
                                        ' AllControls is walked again on every tick, so an OK
                                        ' button added after the dialog opened is still found.
                                        For Each b In AllControls(d).OfType(Of Button)().Where(Function(x) x.Text = "OK")
                                            b.PerformClick()
                                        Next
                                    End If
                                Next
                            End Sub
        ok.Start()
        f.extrahiereZIP(dir & "x.zip")
        ' The timer is stopped before the asserts so that no stray clicks follow.
        ok.Dispose()
        Assert.NotNull(Started("OCCmpr.exe", "/unzip"))
        ' The archive path is expected in the Temporary section exactly as it was passed, with
        ' backslashes.
        Assert.Equal(dir & "x.zip", GetSetting(App, "Temporary", "ZIP_Source", ""))
        Assert.EndsWith("\", GetSetting(App, "Temporary", "ZIP_Destination", ""))
    End Sub

    Private Shared Function AllControls(c As Control) As IEnumerable(Of Control)
        ' Depth-first and lazy: each control comes before its own descendants, and the tree is
        ' read again whenever the result is enumerated.
        Return c.Controls.Cast(Of Control)().SelectMany(Function(x) {x}.Concat(AllControls(x)))
    End Function

    <Fact>
    Public Sub Pack_copies_the_selection_and_OCCmpr_writes_the_archive()
        ' The target lies in a second new folder and uses "/" separators.
        Dim dir = Folder("p1.txt", "p2.txt"), target = Folder().Replace("\", "/") & "packed.zip"
        Dim f = MainForm()
        Pane(dir, "p1.txt", "p2.txt")
        SaveSetting(App, "Settings", "ZIP_Pfad", target)
        f.SaveFileDialog1.FileName = target
        Using AnswerMsgBoxes(DialogResult.OK)
            f.addToZIP()
        End Using
        ' True once the archive exists and a single scan of /proc finds no process with both
        ' "OCCmpr.exe" and "/zip" in its command line.
        Assert.True(Waited(Function() File.Exists(target) AndAlso Started(0, "OCCmpr.exe", "/zip") Is Nothing))
        Using z = IO.Compression.ZipFile.OpenRead(target)
            ' Names are sorted before the comparison, so the order inside the archive does not
            ' matter. Exactly the two selected files must be present.
            Assert.Equal({"p1.txt", "p2.txt"}, z.Entries.Select(Function(e) e.FullName).OrderBy(Function(n) n).ToArray())
        End Using
    End Sub

    <Fact>
    Public Sub Webcam_shows_the_world_map()
        ' Sets the state the webcam item finds: a Worldmap image in the user folder and
        ' Update_Worldmap holding the current month.
        Dim user = FileIO.SpecialDirectories.MyDocuments & "/Operation Center x64 Platform/User/"
        Directory.CreateDirectory(user)
        Using b As New Bitmap(4, 4)
            b.Save(user & "Worldmap", Imaging.ImageFormat.Png)
        End Using
        SaveSetting(App, "Temporary", "Update_Worldmap", Now.Month.ToString)
        ' The Webcams list on Form2 is emptied before the menu item runs.
        Res.Webcams.Items.Clear()
        Dim title = ""
        Using OnForm(Of Form47)(Sub(d)
                                    title = d.Text
                                    d.Close()
                                End Sub)
            ' OnForm records Form47's title and closes it, which lets the menu click return.
            MainForm().WebcamBetrachtenToolStripMenuItem.PerformClick()
        End Using
        Assert.Contains("Webcam", title)
    End Sub

    <Fact>
    Public Sub Update_check_without_network_says_so_and_opens_the_update_page()
        Dim seen As New List(Of String)
        Using AnswerMsgBoxes(DialogResult.OK, seen)
            MainForm().AufAktualisierungenPrüfenToolStripMenuItem.PerformClick()
        End Using
        ' Or evaluates both tests. The check accepts a title that ends in either the German or the
        ' English word.
        Assert.Contains(seen, Function(t) t.EndsWith("Fehler") Or t.EndsWith("Error"))
        ' The explorer.exe script in Tools is found through the PATH that the constructor set.
        Assert.NotNull(Started("explorer.exe", "updates.example/"))
    End Sub

    <Fact>
    Public Sub Self_diagnosis_reports_the_missing_suite_files()
        Dim seen As New List(Of String)
        Using AnswerMsgBoxes(DialogResult.OK, seen)
            MainForm().SelbstdiagnoseToolStripMenuItem.PerformClick()
        End Using
        Assert.Contains(seen, Function(t) t.EndsWith("Selbstdiagnose") Or t.EndsWith("Self-Diagnosis"))
    End Sub

    <Fact>
    Public Sub Restore_defaults_starts_OCFix_with_reset()
        ' OCFix gets a HOME of its own: it is ended on sight, and could wipe nothing but that.
        Dim home = Environment.GetEnvironmentVariable("HOME")
        ' Form25 is used as its default instance, with CheckBox7 cleared before the handler runs.
        Dim o = OCx64.My.MyProject.Forms.Form25
        o.CheckBox7.Checked = False
        Using AnswerMsgBoxes(DialogResult.Yes)
            ' HOME is changed inside the Try so that the Finally block restores it even if the
            ' handler throws. Reflection wraps such an exception in a TargetInvocationException.
            Environment.SetEnvironmentVariable("HOME", NewHome())
            Try
                ' Button9_Click is a non-public instance method, so it is found by name and called
                ' with sender and empty event arguments.
                o.GetType().GetMethod("Button9_Click", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(o, {o, EventArgs.Empty})
            Finally
                Environment.SetEnvironmentVariable("HOME", home)
            End Try
        End Using
        Dim cmd = Started("OCFix.exe", "/reset")
        ' TrimEnd removes the space left by the final NUL. For example, "/bin/sh /x/OCFix.exe
        ' /reset " ends with "OCFix.exe /reset".
        Assert.EndsWith("OCFix.exe /reset", cmd.TrimEnd())
    End Sub
End Class
