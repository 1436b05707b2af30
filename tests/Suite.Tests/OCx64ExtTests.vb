Imports System.IO
Imports System.Reflection
Imports Xunit

' OC-all-CPUs-Ext.exe: the hub's switches (run from bin/ with a fresh HOME) and the tools behind them
' (in-process, through the default form instances the program itself uses).
Public Class OCx64ExtTests
    Implements IDisposable
    ''' <summary>
    ''' Registry application name for the in-process tests' SaveSetting and GetSetting calls.
    ''' </summary>
    Private Const App = "Operation Center x64 Platform"
    ''' <summary>
    ''' The hub's executable name: it is passed to RunExe and looked for in the command lines of
    ''' running processes.
    ''' </summary>
    Private Const Exe = "OC-all-CPUs-Ext.exe"

    ' The suite's exes that ran before this test: a test ends, by pid, each one it caused (the code under
    ' test starts the real exes of bin/, e.g. /restart starts OC-all-CPUs.exe, Form40 restarts /website).
    Private ReadOnly before As Dictionary(Of Integer, String) = BinProcesses()

    ' The running processes whose command line names this run's bin/ folder, by pid.
    Friend Shared Function BinProcesses() As Dictionary(Of Integer, String)
        ' Each numeric folder in /proc is a process id; its cmdline file holds the arguments
        ' separated by NUL characters, which are turned into spaces here.
        Dim d As New Dictionary(Of Integer, String)
        For Each p In Directory.GetDirectories("/proc")
            Dim id As Integer
            ' A process can end between the folder listing and the read; such errors are skipped.
            Try
                If Integer.TryParse(Path.GetFileName(p), id) Then d(id) = File.ReadAllText(p & "/cmdline").Replace(vbNullChar, " ")
            Catch
            End Try
        Next
        ' Only command lines that contain this run's BinDir count, and the test process itself is
        ' left out.
        Return d.Where(Function(x) x.Value.Contains(BinDir) AndAlso x.Key <> Process.GetCurrentProcess().Id).ToDictionary(Function(x) x.Key, Function(x) x.Value)
    End Function

    ' After each test: its children are ended, and its forms disposed (an Application.Exit elsewhere would close
    ' them, and a closing form may ask a question); a MsgBox on the way is answered, a quit message taken up.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Except compares whole pid and command line pairs, so only processes that appeared during
        ' the test are ended, including a reused pid with a new command line.
        For Each p In BinProcesses().Except(before)
            Try
                ' A process may already have ended; Kill's error is ignored.
                Process.GetProcessById(p.Key).Kill()
            Catch
            End Try
        Next
        Using AnswerMsgBoxes(DialogResult.No)
            ' ToList takes a copy first, because disposing a form removes it from OpenForms while
            ' the loop runs; only forms from the program's assembly are disposed, not the test's
            ' own.
            For Each f In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.GetType().Assembly Is GetType(OCx64Ext.Form1).Assembly).ToList()
                f.Dispose()
            Next
        End Using
        DrainQuit()
    End Sub

    ' The program's default form instances, which its forms use among each other.
    Private Shared ReadOnly Property Ext As OCx64Ext.My.MyProject.MyForms
        Get
            ' The default instances are shared by every test in this process, so one test's form
            ' state can carry into the next; several tests reset settings or call initForm for
            ' that reason.
            Return OCx64Ext.My.MyProject.Forms
        End Get
    End Property

    Private Shared Function Field(o As Object, name As String) As Object
        ' Finds non-public instance fields of the object's own type; a wrong name makes GetField
        ' return Nothing and the GetValue call fail.
        Return o.GetType().GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(o)
    End Function

    Private Shared Sub Invoke(o As Object, name As String, ParamArray args() As Object)
        ' Finds public or non-public instance methods, so the designer's event handlers can be
        ' called directly; args must match the method's parameters.
        o.GetType().GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).Invoke(o, args)
    End Sub

    Private Shared Function TempDir() As String
        ' A fresh folder named with a GUID, so no test sees another test's files.
        Dim d = Path.Combine(Path.GetTempPath(), "ocx-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(d)
        Return d
    End Function

    ' A JPEG whose EXIF block holds orientation 6.
    Private Shared Function JpegWithOrientation6() As String
        Dim f = Path.Combine(TempDir(), "rot.jpg")
        Dim ms As New MemoryStream()
        Using b As New Bitmap(8, 8)
            b.Save(ms, Imaging.ImageFormat.Jpeg)
        End Using
        Dim jpg = ms.ToArray()
        Dim tiff As Byte() = {&H49, &H49, &H2A, 0, 8, 0, 0, 0, 1, 0, &H12, 1, 3, 0, 1, 0, 0, 0, 6, 0, 0, 0, 0, 0, 0, 0}
        ' The APP1 payload is the six bytes "Exif" and two NULs, followed by the TIFF block.
        Dim app1 = Text.Encoding.ASCII.GetBytes("Exif" & vbNullChar & vbNullChar).Concat(tiff).ToArray()
        ' The segment marker FF E1 is followed by a big-endian length that counts its own two
        ' bytes but not the marker: 6 + 26 = 32 payload bytes give 34, written as 0 and 34.
        Dim seg = New Byte() {&HFF, &HE1, CByte((app1.Length + 2) >> 8), CByte((app1.Length + 2) And 255)}.Concat(app1)
        ' The segment goes right after the two-byte start-of-image marker, ahead of the encoder's
        ' own segments.
        File.WriteAllBytes(f, jpg.Take(2).Concat(seg).Concat(jpg.Skip(2)).ToArray())
        Return f
    End Function

    ' ---- the hub (switches run from bin/) ----

    <Fact>
    Public Sub Prepare_exits_at_once_and_Quit_all_exits_before_any_tool()
        Dim home = NewHome()
        Assert.True(RunExe(home, Exe, "/prepare", 30))
        Assert.False(Directory.Exists(Path.Combine(home, ".mono", "registry")))
        home = NewHome()
        ' With Quit_all at 1, /notizzettel must end within the 30 second limit instead of staying
        ' open in its tool.
        SeedReg(home, "Temporary", "Quit_all", "1")
        Assert.True(RunExe(home, Exe, "/notizzettel", 30))
    End Sub

    <Fact>
    Public Sub Chkorientation_writes_the_exif_orientation_and_exits()
        Dim home = NewHome()
        ' As LorriBex hands it: the folder with its "/", then "\" and the name.
        Dim f = JpegWithOrientation6()
        SeedReg(home, "Temporary", "Check_Orientation_of", Path.GetDirectoryName(f) & "/\" & Path.GetFileName(f))
        ' 99999 is seeded first, so an unchanged value cannot pass for a result: the program must
        ' write "6".
        SeedReg(home, "Temporary", "Check_Orientation_res", "99999")
        Assert.True(RunExe(home, Exe, "/chkorientation", 30))
        Assert.Equal("6", ReadReg(home, "Temporary", "Check_Orientation_res"))
    End Sub

    <Fact>
    Public Sub Msge_and_msgf_play_their_signal_and_exit()
        For Each sw In {"/msge", "/msgf"}
            ' Each switch runs against its own fresh home.
            Assert.True(RunExe(NewHome(), Exe, sw, 30))
        Next
    End Sub

    <Fact>
    Public Sub Services_md5_writes_the_checksum_of_services_file()
        Dim home = NewHome()
        Dim f = Path.Combine(TempDir(), "a.txt")
        File.WriteAllText(f, "abc")
        ' services_param 1 selects the MD5 branch, which writes its result to Temporary\services.
        SeedReg(home, "Temporary", "services_param", "1")
        SeedReg(home, "Temporary", "services_file", f)
        Assert.True(RunExe(home, Exe, "/services", 30))
        ' The well-known MD5 digest of the three bytes "abc", as uppercase hex.
        Assert.Equal("900150983CD24FB0D6963F7D28E17F72", ReadReg(home, "Temporary", "services"))
    End Sub

    <Fact>
    Public Sub Sysclean0_measures_without_showing_and_reports_to_the_registry()
        Dim home = NewHome()
        Dim tmp = TempDir()
        Dim old = Path.Combine(tmp, "old.tmp")
        ' New Byte(1233) has an upper bound of 1233, so the file holds 1234 bytes, the figure
        ' expected in Can_Clean.
        File.WriteAllBytes(old, New Byte(1233) {})
        ' Files of any age: under Mono the creation time of a file cannot be set back.
        SeedReg(home, "Settings", "Bereinigen_Op2", "0")
        Dim before = Environment.GetEnvironmentVariable("TMPDIR")
        ' TMPDIR is set only around the run and restored in Finally, so later tests in this
        ' process do not see the changed temporary folder.
        Environment.SetEnvironmentVariable("TMPDIR", tmp)
        Try
            Assert.True(RunExe(home, Exe, "/sysclean0", 120))
        Finally
            Environment.SetEnvironmentVariable("TMPDIR", before)
        End Try
        Assert.Equal("1", ReadReg(home, "Temporary", "Check_Clean"))
        ' 1234 is the size of old.tmp alone, so the measurement must have counted that one file in
        ' the redirected folder.
        Assert.Equal("1234", ReadReg(home, "Temporary", "Can_Clean"))
    End Sub

    <Fact>
    Public Sub Wallpaper_power_restart_and_feedback_make_their_call_and_exit()
        ' user32, explorer and OC-all-CPUs.exe are not here: each switch makes its call and ends.
        For Each sw In {"/wallpaper", "/power", "/restart", "/feedback"}
            ' The switch is passed as the message, so a failure names the switch that did not end.
            Assert.True(RunExe(NewHome(), Exe, sw, 30), sw)
        Next
    End Sub

    <Fact>
    Public Sub Restart_passes_Quit_all_and_starts_the_main_program_again()
        ' The free mode and the options set Quit_all before they start /restart.
        Dim home = NewHome()
        SeedReg(home, "Settings", "Day", "1")
        SeedReg(home, "Temporary", "Quit_all", "1")
        Assert.True(RunExe(home, Exe, "/restart", 90))
        ' The lambda lists the processes afresh on each call; the OC-all-CPUs.exe it finds is new
        ' to this test, so Dispose ends it.
        Dim started = Function() BinProcesses().Values.Any(Function(c) c.Contains("OC-all-CPUs.exe"))
        ' Polls every 250 ms for up to 20 seconds, then asserts once more, so a start just at the
        ' deadline still counts.
        Dim until = DateTime.Now.AddSeconds(20)
        While Not started() AndAlso DateTime.Now < until
            Threading.Thread.Sleep(250)
        End While
        Assert.True(started())
    End Sub

    ' ---- the tools (in-process) ----

    <Fact>
    Public Sub Notes_and_todo_list_round_trip_through_the_settings()
        SaveSetting(App, "Settings", "notizzettel", "one")
        ' "[x] " marks a checked item; items are separated by vbLf, and the list ends with one.
        SaveSetting(App, "Settings", "todo_list", "[x] done" & vbLf & "open" & vbLf)
        Using f As New OCx64Ext.Form15
            f.Show()
            Assert.Equal("one", f.TextBox1.Text)
            ' The first item shows checked and the second as "open", so the "[x] " prefix is read
            ' as the check state and not kept in the text.
            Assert.True(f.CheckedListBox1.GetItemChecked(0))
            Assert.Equal("open", f.CheckedListBox1.Items(1).ToString)
            f.TextBox3.Text = "three"
            ' Index 3 is the fourth page, the To-Do page, TabPage4.
            f.TabControl1.SelectedIndex = 3
            ' DoEvents lets the page lay out its controls before their bounds are compared.
            Application.DoEvents()
            ' The entry field and its buttons lie inside the To-Do page.
            Assert.True(f.TabPage4.ClientRectangle.Contains(f.TextBox4.Bounds))
            Assert.True(f.TabPage4.ClientRectangle.Contains(f.Button2.Bounds))
            f.TextBox4.Text = "new task"
            f.Button1.PerformClick()
            ' Called directly, so the settings are written before the form is disposed and read
            ' below.
            f.saveNotes()
        End Using
        ' TextBox3's text must be saved under notizzettel3.
        Assert.Equal("three", GetSetting(App, "Settings", "notizzettel3"))
        ' The new task is appended unchecked, keeping the vbLf after every item, the last one
        ' included.
        Assert.Equal("[x] done" & vbLf & "open" & vbLf & "new task" & vbLf, GetSetting(App, "Settings", "todo_list"))
    End Sub

    <Fact>
    Public Sub Help_opens_the_page_of_its_topic_number_and_tips_show_tips()
        Using f As New OCx64Ext.Form27
            ' Topic 69 must open the page titled "Kalender", with a text that mentions holidays.
            f.showTopic("help69")
            Assert.Equal("Kalender", f.Label1.Text)
            Assert.Contains("Feiertagen", f.TextBox1.Text)
            f.showTopic("help")
            ' The plain "help" topic lists 41 entries.
            Assert.Equal(41, f.ListBox1.Items.Count)
            f.showTopic("tips")
            Assert.StartsWith("Tipp", f.Label1.Text)
        End Using
    End Sub

    <Fact>
    Public Sub Extended_clipboard_keeps_new_texts_once_and_copies_one_back()
        Dim dir = Path.Combine(UserDir(Environment.GetEnvironmentVariable("HOME")), "Eclpb")
        Clipboard.SetText("first copy")
        Using f As New OCx64Ext.Form26
            f.Show()
            ' Keeps the text now on the clipboard; each kept text is written as a .txt file in the
            ' user folder's Eclpb folder.
            f.keepClipboard()
            Clipboard.SetText("second copy")
            f.keepClipboard()
            Assert.Equal(2, Directory.GetFiles(dir, "*.txt").Length)
            ' The newest text comes first in the list, at index 0.
            Assert.Equal("second copy", f.ListBox1.Items(0).ToString)
            ' Index 1 is the older "first copy", which Button1 must put back on the clipboard.
            f.ListBox1.SelectedIndex = 1
            f.Button1.PerformClick()
            Assert.Equal("first copy", Clipboard.GetText())
            ' The clipboard now holds a text already kept, so no third file may appear.
            f.keepClipboard()
            Assert.Equal(2, Directory.GetFiles(dir, "*.txt").Length)
        End Using
    End Sub

    <Fact>
    Public Sub Services_verify_copied_files_reaches_the_sha256_window_and_its_close_button_ends_the_process()
        Dim home = NewHome()
        Dim a = Path.Combine(TempDir(), "a.txt")
        File.WriteAllText(a, "abc")
        ' The list's file name carries the "t1" that services_param2 hands over, and it names the
        ' same file twice.
        Dim list = Path.Combine(UserDir(home), "~sha256_verify_t1.tmp")
        File.WriteAllLines(list, {a, a})
        SeedReg(home, "Temporary", "services_param", "2")
        SeedReg(home, "Temporary", "services_param2", "t1")
        ' Escape, after a click into the window, is its "Schließen" button; closing the window deletes the list and ends the process.
        Dim xdo = Process.Start(New ProcessStartInfo("/bin/sh", "-c ""for i in $(seq 60); do W=$(xdotool search --name 'Kopierte Dateien' | head -1); [ -n \""$W\"" ] && break; sleep 0.5; done; sleep 1; xdotool mousemove --window $W 300 150 click 1; sleep 0.5; xdotool key Escape""") With {.UseShellExecute = False})
        ' RunExe gets 20 seconds, so the process must end once the window has been closed.
        Assert.True(RunExe(home, Exe, "/services", 20))
        xdo.WaitForExit()
        Assert.False(File.Exists(list))
        ' The MD5 branch would write Temporary\services.
        Assert.Null(ReadReg(home, "Temporary", "services"))
    End Sub

    <Fact>
    Public Sub Print_service_spreads_the_text_over_pages_and_fits_the_image()
        Dim u = UserDir(Environment.GetEnvironmentVariable("HOME"))
        ' Two hundred numbered lines joined by CRLF: more than one page fits.
        File.WriteAllText(Path.Combine(u, "~print.txt"), String.Join(vbCrLf, Enumerable.Range(1, 200).Select(Function(i) "line " & i)))
        ' Removed, so only the text file is there for the text job.
        File.Delete(Path.Combine(u, "~print.rtf"))
        SaveSetting(App, "Temporary", "services_param", "3")
        SaveSetting(App, "Settings", "Print_Orientation", "2")
        Dim f = Ext.Form8
        ' loadJob must return 1 and clear services_param, as the next assertion checks.
        Assert.Equal(1, f.loadJob())
        Assert.Equal("", GetSetting(App, "Temporary", "services_param"))
        Dim pages = 0
        Using bmp As New Bitmap(300, 300), g = Graphics.FromImage(bmp)
            Dim e As Printing.PrintPageEventArgs
            Do
                ' New event arguments for each page, with margins of 280 by 200 on a 300 by 300
                ' page; HasMorePages is read after the handler has set it.
                e = New Printing.PrintPageEventArgs(g, New Rectangle(0, 0, 280, 200), New Rectangle(0, 0, 300, 300), f.PrintDocument1.DefaultPageSettings)
                f.PrintDocument1_PrintPage(f, e)
                pages += 1
            Loop While e.HasMorePages And pages < 100
        End Using
        Assert.InRange(pages, 2, 99)
        ' services_param 4: the image named in Temporary\printimg, fitted into the margins.
        Dim img = Path.Combine(TempDir(), "red.png")
        Using b As New Bitmap(10, 10), g = Graphics.FromImage(b), fs = File.Create(img)
            g.Clear(Color.Red)
            b.Save(fs, Imaging.ImageFormat.Png)
        End Using
        SaveSetting(App, "Temporary", "services_param", "4")
        SaveSetting(App, "Temporary", "printimg", img)
        Assert.Equal(1, f.loadJob())
        Using bmp As New Bitmap(300, 300), g = Graphics.FromImage(bmp)
            ' The bitmap is cleared to white first, so a red centre can only come from the printed
            ' image.
            g.Clear(Color.White)
            f.PrintDocument1_PrintPage(f, New Printing.PrintPageEventArgs(g, New Rectangle(0, 0, 300, 200), New Rectangle(0, 0, 300, 300), f.PrintDocument1.DefaultPageSettings))
            ' (150, 100) is the centre of the 300 by 200 margins, so a red pixel there shows the
            ' image was scaled into them.
            Assert.Equal(Color.Red.ToArgb(), bmp.GetPixel(150, 100).ToArgb())
        End Using
    End Sub

    <Fact>
    Public Sub Text_module_dialog_adds_and_edits_with_line_breaks_kept_as_backslash_n()
        Ext.Form13.Show()
        ' The count before the add, used as the index of the new item.
        Dim n = Ext.Form13.ListView1.Items.Count
        Ext.Form14.Show()
        Ext.Form14.initForm()
        Ext.Form14.TextBox1.Text = "Dear Sir," & vbCrLf & "thanks"
        Ext.Form14.Button1.PerformClick()
        Assert.Equal(n + 1, Ext.Form13.ListView1.Items.Count)
        Dim it = Ext.Form13.ListView1.Items(n)
        ' The stored text keeps the CRLF as the two characters backslash and n.
        Assert.Equal("Dear Sir,\nthanks", it.SubItems(1).Text)
        ' The list's caption column shows the line break as two spaces.
        Assert.Equal("Dear Sir,  thanks", it.Text)
        ' With an item selected and the caption set to "Textbaustein bearbeiten", Form14 must
        ' change that item in place: the count stays at n + 1.
        it.Selected = True
        Ext.Form14.Text = "Textbaustein bearbeiten"
        Ext.Form14.Show()
        Ext.Form14.initForm()
        Ext.Form14.TextBox1.Text = "Hello"
        Ext.Form14.Button1.PerformClick()
        Assert.Equal(n + 1, Ext.Form13.ListView1.Items.Count)
        Assert.Equal("Hello", Ext.Form13.ListView1.Items(n).SubItems(1).Text)
    End Sub

    <Fact>
    Public Sub Applications_list_holds_the_start_menu_shortcuts_and_one_becomes_a_bookmark()
        Dim menu = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "Microsoft", "Windows", "Start Menu", "Programs")
        Directory.CreateDirectory(menu)
        ' Only the name and place of the shortcut matter: its entry must be "Editor", without the
        ' .lnk ending.
        File.WriteAllText(Path.Combine(menu, "Editor.lnk"), "x")
        Ext.Form36.Show()
        ' Form28's timer handler fills Form36's list; it is called directly instead of waiting for
        ' the timer.
        Invoke(Ext.Form28, "Timer1_Tick", Ext.Form28, EventArgs.Empty)
        ' Single also requires exactly one entry named Editor.
        Dim it = Ext.Form36.ListView1.Items.Cast(Of ListViewItem)().Single(Function(i) i.Text = "Editor")
        Assert.EndsWith("Editor.lnk", it.SubItems(1).Text)
        Assert.True(File.Exists(it.SubItems(1).Text))
        Dim bm = Path.Combine(UserDir(Environment.GetEnvironmentVariable("HOME")), "Editor.Bookmark")
        Ext.Form36.ListView1.Visible = True
        Ext.Form36.ListView1.SelectedIndices.Add(it.Index)
        Using AnswerMsgBoxes(DialogResult.OK)
            Invoke(Ext.Form36, "AnwendungAlsLesezeichenSpeichernToolStripMenuItem_Click", Ext.Form36, EventArgs.Empty)
        End Using
        ' The bookmark's first line must be the shortcut's full path.
        Assert.Equal(it.SubItems(1).Text, File.ReadAllLines(bm)(0))
    End Sub

    <Fact>
    Public Sub Search_by_name_lists_the_matching_files_below_the_documents()
        Dim d = Environment.GetEnvironmentVariable("HOME")
        d = Path.Combine(d, "docs")
        Directory.CreateDirectory(d)
        File.WriteAllText(Path.Combine(d, "report_2024.txt"), "x")
        File.WriteAllText(Path.Combine(d, "other.txt"), "x")
        Ext.Form36.Show()
        ' The link is followed first, and TextBox2 is enabled before the name search runs from
        ' Button2.
        Invoke(Ext.Form36, "LinkLabel2_LinkClicked", Ext.Form36, New LinkLabelLinkClickedEventArgs(Nothing, MouseButtons.Left))
        Ext.Form36.TextBox2.Enabled = True
        Ext.Form36.TextBox1.Text = "report"
        Invoke(Ext.Form36, "Button2_Click", Ext.Form36, EventArgs.Empty)
        Dim names = Ext.Form36.ListView1.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text).ToList()
        Assert.Contains("report_2024.txt", names)
        ' Both files lie in the same folder, so only the name "report" can tell them apart.
        Assert.DoesNotContain("other.txt", names)
    End Sub

    <Fact>
    Public Sub Capture_edit_hands_the_picture_to_the_editor_in_the_user_folder()
        ' The main program writes Boot\Dir with these capitals.
        SaveSetting(App, "Boot", "Dir", BinDir & "\")
        Dim user = UserDir(Environment.GetEnvironmentVariable("HOME"))
        ' A 30 by 20 picture, so its size can be recognised in the file that is written.
        Ext.Form18.PictureBox2.Image = New Bitmap(30, 20)
        Invoke(Ext.Form18, "LinkLabel5_LinkClicked", Ext.Form18, New LinkLabelLinkClickedEventArgs(Nothing, MouseButtons.Left))
        Using fs = File.OpenRead(Path.Combine(user, "~scedit.png")), b As New Bitmap(fs)
            Assert.Equal(New Size(30, 20), b.Size)
        End Using
        ' The editor is started as a separate process with /peditorsc; Dispose ends it.
        Assert.Contains(BinProcesses().Values, Function(c) c.Contains(Exe & " /peditorsc"))
    End Sub

    <Fact>
    Public Sub Mass_capture_saves_numbered_files_in_the_chosen_format()
        Dim d = TempDir()
        ' The folder ends with "/", since the program adds the file name straight to it.
        SaveSetting(App, "Settings", "Screen_Capture_Dir", d & "/")
        SaveSetting(App, "Settings", "Screen_Capture_Format", "PNG (*.png)")
        SaveSetting(App, "Settings", "Screen_Capture_Ausschnitt", "1")
        SaveSetting(App, "Settings", "Screen_Capture_Area_X1", "10")
        SaveSetting(App, "Settings", "Screen_Capture_Area_Y1", "10")
        SaveSetting(App, "Settings", "Screen_Capture_Area_X2", "40")
        SaveSetting(App, "Settings", "Screen_Capture_Area_Y2", "30")
        Using f As New OCx64Ext.Form22
            ' Numbering starts at 0001 with four digits; the .png ending comes from the Format
            ' setting.
            Assert.EndsWith("Capture_0001.png", f.captureNow())
            Dim second = f.captureNow()
            Assert.EndsWith("Capture_0002.png", second)
            Using fs = File.OpenRead(second), b As New Bitmap(fs)
                ' The saved picture measures 40 by 30, the values given as X2 and Y2, not their
                ' differences from X1 and Y1.
                Assert.Equal(New Size(40, 30), b.Size)
            End Using
        End Using
        ' Cancel in the mass-capture settings goes back to the capture window.
        Ext.Form17.Show()
        Ext.Form21.Show()
        Invoke(Ext.Form21, "Button2_Click", Ext.Form21, EventArgs.Empty)
        Assert.True(Ext.Form17.Visible)
    End Sub

    <Fact>
    Public Sub Colour_picker_shows_the_pixel_under_the_mouse_and_guards_a_second_start()
        Dim bmp As New Bitmap(20, 20)
        ' A single coloured pixel at (5, 7) in an otherwise empty bitmap.
        bmp.SetPixel(5, 7, Color.FromArgb(10, 20, 200))
        Ext.Form24.BackgroundImage = bmp
        Ext.Form24.cacheBitmap()
        ' The mouse is placed exactly on that pixel.
        Invoke(Ext.Form24, "Form24_MouseMove", Ext.Form24, New MouseEventArgs(MouseButtons.None, 0, 5, 7, 0))
        ' 10, 20 and 200 are 0A, 14 and C8 in hex, giving 0A14C8.
        Assert.Equal("RGB: 10 / 20 / 200" & vbCrLf & "HEX: 0A14C8", Ext.Form25.Label2.Text)
        Ext.Form25.Show()
        ' Showing Form25 writes the current hh:mm as Timestamp\color; that value is the guard
        ' against a second start.
        Assert.Equal(Left(TimeString, 5), GetSetting(App, "Timestamp", "color"))
        Ext.Form25.Hide()
    End Sub

    <Fact>
    Public Sub Recording_quality_is_saved_with_its_exact_item_text()
        Ext.Form38.Show()
        Ext.Form38.initForm()
        ' initForm selects 48 kHz, 16 bit, stereo when nothing has been saved before.
        Assert.Equal("48.000 kHz, 16 Bit, Stereo", Ext.Form38.ComboBox1.Text)
        Ext.Form38.ComboBox1.SelectedIndex = 0
        Ext.Form38.Button1.PerformClick()
        ' The text of item 0 is saved exactly as it is listed.
        Assert.Equal("11.025 kHz, 8 Bit, Mono", GetSetting(App, "Settings", "Rec_Quality"))
    End Sub

    <Fact>
    Public Sub Storage_usage_sorts_sizes_into_folders_and_categories()
        Dim d = TempDir()
        ' 2048 and 1024 bytes, in two files of different kinds.
        File.WriteAllBytes(Path.Combine(d, "a.mp3"), New Byte(2047) {})
        File.WriteAllBytes(Path.Combine(d, "letter.docx"), New Byte(1023) {})
        ' Set before Show and startScan, with the closing "/" that the scan expects.
        Ext.Form11.drivePath = d & "/"
        Ext.Form11.Show()
        Ext.Form11.startScan()
        Assert.Contains("Freier Speicherplatz", Ext.Form11.TextBox1.Text)
        ' Each file falls into its own category, so each of the two labels counts one file.
        Assert.Contains(" 1 Datei ", Ext.Form11.Label6.Text)
        Assert.Contains(" 1 Datei ", Ext.Form11.Label8.Text)
        Assert.NotNull(Ext.Form11.PictureBox1.Image)
        Ext.Form11.Close()
    End Sub

    <Fact>
    Public Sub Pc_information_lists_the_system_and_guards_while_open()
        Dim f = Ext.Form32
        ' collectInfo also writes the hh:mm timestamp that guards the window while it is open.
        f.collectInfo()
        Assert.Contains("Computername:", f.TextBox1.Text)
        Assert.Contains(Environment.ProcessorCount.ToString, f.TextBox1.Text)
        Assert.Contains("ARBEITSSPEICHER", f.TextBox1.Text)
        Assert.Equal(Left(TimeString, 5), GetSetting(App, "Timestamp", "pcinfo"))
        f.Show()
        f.Close()
        ' Closing the window clears the guard.
        Assert.Equal("", GetSetting(App, "Timestamp", "pcinfo"))
        ' A current guard pretends an open window, so startTool("/pc") must return 0 without
        ' showing Form66.
        SaveSetting(App, "Timestamp", "pcinfo", Left(TimeString, 5))
        Assert.Equal(0, Ext.Form1.startTool("/pc"))
        Assert.False(Ext.Form66.Visible)
    End Sub

    <Fact>
    Public Sub Data_recovery_demo_refuses_the_second_use()
        ' DrCnt0 at 1 stands for a use already made, so the demo must refuse this one.
        SaveSetting(App, "Settings", "DrCnt0", "1")
        Dim seen As New List(Of String)
        Ext.Form9.Show()
        ' seen collects the text of every box that gets answered.
        Using AnswerMsgBoxes(DialogResult.OK, seen)
            Invoke(Ext.Form9, "Button1_Click", Ext.Form9, EventArgs.Empty)
        End Using
        ' The first use would go on past the notice to ask for a selection: a second MsgBox.
        Assert.Single(seen)
        Assert.Contains("Demoversion", seen(0))
        Ext.Form9.Hide()
    End Sub

    ' The entry of the drive list that stands for the root "/" ("/ [/]").
    Private Shared Function RootEntry(c As ComboBox) As Integer
        ' "/ [/]" cut to two characters is "/ ", and trimmed it is "/"; FindIndex gives -1 when no
        ' entry matches, which clears the selection.
        Return c.Items.Cast(Of Object)().ToList().FindIndex(Function(i) Strings.Left(i.ToString(), 2).Trim() = "/")
    End Function

    <Fact>
    Public Sub Data_recovery_lists_the_folders_of_the_drive_root()
        Ext.Form9.Show()
        Ext.Form9.CheckBox3.Checked = True
        Ext.Form9.ComboBox1.SelectedIndex = RootEntry(Ext.Form9.ComboBox1)
        Invoke(Ext.Form9, "LinkLabel1_LinkClicked", Ext.Form9, New LinkLabelLinkClickedEventArgs(Nothing, MouseButtons.Left))
        ' First throws if no "tmp" entry is listed, which fails the test.
        Dim tmp = Ext.Form9.ListView1.Items.Cast(Of ListViewItem)().First(Function(i) i.Text = "tmp")
        ' The second column gives the entry's type, "Ordner" for a folder.
        Assert.Equal("Ordner", tmp.SubItems(1).Text)
        Assert.True(Ext.Form9.Button1.Enabled)
        Ext.Form9.Hide()
    End Sub

    <Fact>
    Public Sub Data_recovery_goes_back_to_the_drive_root_from_a_first_level_folder_by_dotdot_and_backspace()
        ' An earlier test's Form9 left its minute guard.
        SaveSetting(App, "Timestamp", "dguard", "")
        Ext.Form9.Show()
        Ext.Form9.CheckBox3.Checked = True
        Ext.Form9.ComboBox1.SelectedIndex = RootEntry(Ext.Form9.ComboBox1)
        Invoke(Ext.Form9, "LinkLabel1_LinkClicked", Ext.Form9, New LinkLabelLinkClickedEventArgs(Nothing, MouseButtons.Left))
        Dim lv = Ext.Form9.ListView1
        ' The same trip into tmp is made twice: once back by the ".." entry and once by the
        ' Backspace key.
        For Each up In {"..", "Back"}
            lv.SelectedItems.Clear()
            lv.Items.Cast(Of ListViewItem)().First(Function(i) i.Text = "tmp").Selected = True
            Invoke(Ext.Form9, "ListView1_DoubleClick", lv, EventArgs.Empty)
            ' The location is kept with "\" after the folder name, even below "/".
            Assert.Equal("/tmp\", CStr(Field(Ext.Form9, "DirLocation")))
            If up = ".." Then
                ' Item 0 is the ".." entry of the folder listing.
                lv.Items(0).Selected = True
                Invoke(Ext.Form9, "ListView1_DoubleClick", lv, EventArgs.Empty)
            Else
                Invoke(Ext.Form9, "ListView1_KeyDown", lv, New KeyEventArgs(Keys.Back))
            End If
            Assert.Equal("/", CStr(Field(Ext.Form9, "DirLocation")))
            ' After going up, the list must show the root again, with tmp in it.
            Assert.Contains(lv.Items.Cast(Of ListViewItem)(), Function(i) i.Text = "tmp")
        Next
        Ext.Form9.Hide()
    End Sub

    <Fact>
    Public Sub Drive_cleanup_offers_the_folders_of_the_boot_disk_and_scans_from_the_drive_root()
        ' Only the .tmp ending checked and only certain areas: the ending scan stays in the root folder.
        SaveSetting(App, "Settings", "Bereinigen_List0", "-")
        SaveSetting(App, "Settings", "Bereinigen_List", "9")
        SaveSetting(App, "Settings", "Bereinigen_Op3", "1")
        Ext.Form4.Show()
        Ext.Form4.ComboBox1.SelectedIndex = RootEntry(Ext.Form4.ComboBox1)
        ' The areas are read after the root is chosen, so they must be offered for the boot disk.
        Dim offered = Ext.Form4.CheckedListBox1.Items.Cast(Of Object)().Select(Function(i) i.ToString()).ToList()
        Assert.Contains("Temp-Ordner", offered)
        Assert.Contains("Downloads", offered)
        Invoke(Ext.Form4, "LinkLabel1_LinkClicked", Ext.Form4, New LinkLabelLinkClickedEventArgs(Nothing, MouseButtons.Left))
        ' Form3 is passed the folder to scan; it must exist, which shows the scan started from the
        ' drive root.
        Assert.True(Directory.Exists(Ext.Form3.dirPath.Text), Ext.Form3.dirPath.Text)
    End Sub

    <Fact>
    Public Sub Calendar_gives_the_movable_holidays_under_english_and_german_culture()
        SaveSetting(App, "Settings", "Full_Date", "1")
        Dim old = Threading.Thread.CurrentThread.CurrentCulture
        Try
            ' Under each culture the holidays of 2024 must come out the same.
            For Each c In {"en-US", "de-DE"}
                Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo(c)
                Dim f As New OCx64Ext.Form59
                f.feierTage("2024")
                ' Only "/" is changed to ".": under en-US the day must already come before the
                ' month.
                Dim t = CStr(Field(f, "ftTemp")).Replace("/", ".")
                ' Easter Sunday 2024 fell on 31 March.
                Assert.Contains("Ostersonntag: 31.03.2024", t)
                Assert.Contains("1. Advent: 01.12.2024", t)
                ' Buß- und Bettag is the Wednesday 11 days before the first Advent: 1 December
                ' minus 11 days is 20 November.
                Assert.Contains("Buß- und Bettag: 20.11.2024", t)
            Next
        Finally
            ' Restored in Finally, since the culture belongs to the thread that runs the other
            ' tests.
            Threading.Thread.CurrentThread.CurrentCulture = old
        End Try
    End Sub

    <Fact>
    Public Sub Crop_cuts_the_chosen_edges_and_keeps_an_undo_copy()
        Ext.Form29.PictureBox2.Image = New Bitmap(90, 60)
        Ext.Form33.HScrollBar1.Maximum = 30
        Ext.Form33.HScrollBar4.Maximum = 20
        Ext.Form33.HScrollBar1.Value = 10
        ' Cuts of 10 and 5 must turn 90 by 60 into 80 by 55.
        Ext.Form33.HScrollBar4.Value = 5
        Invoke(Ext.Form33, "Button6_Click", Ext.Form33, EventArgs.Empty)
        ' Both picture boxes must hold the cropped picture, while undoImage keeps the original 90
        ' by 60.
        Assert.Equal(New Size(80, 55), Ext.Form29.PictureBox2.Image.Size)
        Assert.Equal(New Size(80, 55), Ext.Form29.PictureBox1.Image.Size)
        Assert.Equal(New Size(90, 60), Ext.Form29.undoImage.Image.Size)
    End Sub

    <Fact>
    Public Sub Picture_editor_preview_keeps_a_tall_pictures_shape_and_saturation_keeps_grey()
        ' A uniform grey: saturation cannot change it except by rounding.
        Dim grey As New Bitmap(100, 1000)
        Using g = Graphics.FromImage(grey)
            g.Clear(Color.FromArgb(100, 100, 100))
        End Using
        Dim f = Ext.Form29
        f.PictureBox1.Image = grey : f.PictureBox2.Image = New Bitmap(grey) : f.PictureBox3.Image = New Bitmap(grey)
        f.Show()
        ' Button7 must leave a 900 by 90 picture in PictureBox1.
        f.Button7.PerformClick()
        Assert.Equal(New Size(900, 90), f.PictureBox1.Image.Size)
        f.Button12.PerformClick()
        ' Selecting the list item applies the effect to the preview in PictureBox1.
        f.ListBox1.SelectedItem = "Sättigung erhöhen"
        Dim px = DirectCast(f.PictureBox1.Image, Bitmap).GetPixel(5, 5)
        ' Grey stays grey, up to the rounding of the matrix.
        Assert.All({px.R, px.G, px.B}, Sub(c) Assert.InRange(CInt(c), 99, 101))
    End Sub

    <Fact>
    Public Sub Correction_stamp_copies_the_shift_clicked_source_to_the_click_point()
        Dim img As New Bitmap(100, 100)
        Using g = Graphics.FromImage(img)
            g.Clear(Color.White)
            ' Red fills only the corner from 0 to 30, so a point far away shows where red was
            ' copied to.
            g.FillRectangle(Brushes.Red, 0, 0, 30, 30)
        End Using
        Using f As New OCx64Ext.Form35
            f.PictureBox1.Image = img
            f.initForm()
            f.TrackBar1.Value = 2
            ' The shift state is set through its private field, so the first click chooses the
            ' source point at (15, 15).
            f.GetType().GetField("shiftPressed", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(f, 1)
            Invoke(f, "PictureBox1_MouseDown", f, New MouseEventArgs(MouseButtons.Left, 1, 15, 15, 0))
            f.GetType().GetField("shiftPressed", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(f, 0)
            ' A click without shift stamps at (70, 70) what lies around the source point.
            Invoke(f, "PictureBox1_MouseDown", f, New MouseEventArgs(MouseButtons.Left, 1, 70, 70, 0))
            Dim after = CType(f.PictureBox1.Image, Bitmap)
            Assert.Equal(Color.Red.ToArgb(), after.GetPixel(70, 70).ToArgb())
            ' (95, 95) lies outside the stamp at TrackBar1 size 2, so it must stay white.
            Assert.Equal(Color.White.ToArgb(), after.GetPixel(95, 95).ToArgb())
            ' The picture handed in stays unchanged: the form stamps onto another bitmap.
            Assert.Equal(Color.White.ToArgb(), img.GetPixel(70, 70).ToArgb())
            Assert.True(f.Button6.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub Indexed_search_is_refused_in_the_SE_edition()
        Dim home = NewHome()
        SeedReg(home, "Boot", "$$$", "6400000008020400800000000105a_00000000cccdc813000000550007800")
        SeedReg(home, "Settings", "Longer_Timeout", "9")
        ' RunExe waits until a box mentioning the SE-Version shows, and the test then checks its
        ' "nicht verfügbar" text.
        Assert.True(RunExe(home, Exe, "/search3", 60, Function() MsgBoxShown("SE-Version")))
        Assert.True(MsgBoxShown("nicht verfügbar"))
        ' No index list may be written for a search that was refused.
        Assert.False(File.Exists(Path.Combine(UserDir(home), "~indexedsearch.tmp")))
    End Sub

    <Fact>
    Public Sub Search_in_descriptions_finds_the_file_by_its_description()
        Dim d = Environment.GetEnvironmentVariable("HOME")
        File.WriteAllText(Path.Combine(d, "q3.xlsx"), "x")
        ' Descriptions.oc gives the file name on one line and its description on the next.
        File.WriteAllLines(Path.Combine(d, "Descriptions.oc"), {"q3.xlsx", "quarterly numbers"})
        Ext.Form36.Show()
        ' search1 is called with no arguments before the search link is followed.
        Invoke(Ext.Form36, "search1")
        Invoke(Ext.Form36, "LinkLabel2_LinkClicked", Ext.Form36, New LinkLabelLinkClickedEventArgs(Nothing, MouseButtons.Left))
        Ext.Form36.TextBox1.Text = "quarterly"
        Invoke(Ext.Form36, "Button2_Click", Ext.Form36, EventArgs.Empty)
        Assert.Contains("q3.xlsx", Ext.Form36.ListView1.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text))
    End Sub

    <Fact>
    Public Sub Symbol_double_click_copies_it_to_the_clipboard()
        Ext.Form55.initForm()
        Ext.Form55.Show()
        Ext.Form55.ListBox1.SelectedIndex = 4
        Invoke(Ext.Form55, "ListBox1_DoubleClick", Ext.Form55, EventArgs.Empty)
        ' The double-clicked entry's text must be exactly what lands on the clipboard.
        Assert.Equal(Ext.Form55.ListBox1.Items(4).ToString, Clipboard.GetText())
        Ext.Form55.Hide()
    End Sub

    <Fact>
    Public Sub Peditor_switch_loads_the_image_into_the_editor()
        Dim img = Path.Combine(TempDir(), "p.png")
        Using b As New Bitmap(64, 48), fs = File.Create(img)
            b.Save(fs, Imaging.ImageFormat.Png)
        End Using
        ' Called as the /peditor switch would be; Form29 must show the path, the picture and its
        ' size as "64x48".
        Ext.Form1.loadEditorImage(img)
        Assert.Equal(img, Ext.Form29.Dateiname.Text)
        Assert.Equal(New Size(64, 48), Ext.Form29.PictureBox2.Image.Size)
        Assert.Contains("64x48", Ext.Form29.Label9.Text)
        Ext.Form29.Hide()
    End Sub

    <Fact>
    Public Sub Mosaic_cancel_marks_the_caption_and_colour_correction_saves_its_sliders()
        Ext.Form30.Show()
        Ext.Form30.initForm()
        Ext.Form30.Button2.PerformClick()
        ' Cancel leaves "Mosaik " with its trailing space as the caption.
        Assert.Equal("Mosaik ", Ext.Form30.Text)
        Ext.Form48.Show()
        Ext.Form48.initForm()
        Ext.Form48.TrackBar1.Value = 5
        Ext.Form48.TrackBar3.Value = -25
        ' Moving the trackbars saves at once: the values are read with no button pressed.
        Assert.Equal("5", GetSetting(App, "Settings", "Korrektur_R"))
        Assert.Equal("-25", GetSetting(App, "Settings", "Korrektur_B"))
        Ext.Form48.Button2.PerformClick()
        ' Button2 sets the red correction back to 0 in the settings as well.
        Assert.Equal("0", GetSetting(App, "Settings", "Korrektur_R"))
    End Sub

    <Fact>
    Public Sub Fire_slide_show_shows_the_next_picture_and_lights_the_fire()
        Dim img = Path.Combine(TempDir(), "s.bmp")
        Using b As New Bitmap(30, 20), fs = File.Create(img)
            b.Save(fs, Imaging.ImageFormat.Bmp)
        End Using
        Ext.Form43.DateiOps.Items.Clear()
        ' Form43's list is where Form56 takes its pictures from.
        Ext.Form43.DateiOps.Items.Add(img)
        Ext.Form56.loadValues()
        Invoke(Ext.Form56, "NextImage")
        Assert.Equal(New Size(30, 20), Ext.Form56.Leinwand.Image.Size)
        Using bmp As New Bitmap(100, 100), g = Graphics.FromImage(bmp)
            ' A paint of the canvas must start the fire timer.
            Invoke(Ext.Form56, "Leinwand_Paint", Ext.Form56.Leinwand, New PaintEventArgs(g, New Rectangle(0, 0, 100, 100)))
        End Using
        Assert.True(Ext.Form56.fireTimer.Enabled)
        ' Stopped again, so the timer does not keep running into later tests on the shared default
        ' form.
        Ext.Form56.fireTimer.Enabled = False
    End Sub

    <Fact>
    Public Sub Check_drive_writes_the_chkdsk_batch_with_the_chosen_switches()
        Ext.Form46.Show()
        ' A made-up entry in the form "letter: [label]", so the batch must take the drive from
        ' before the bracket.
        Ext.Form46.ComboBox1.Items.Add("D: [Data]")
        Ext.Form46.ComboBox1.SelectedIndex = Ext.Form46.ComboBox1.Items.Count - 1
        Ext.Form46.CheckBox1.Enabled = True
        Ext.Form46.CheckBox1.Checked = True
        Ext.Form46.CheckBox2.Enabled = True
        Ext.Form46.CheckBox2.Checked = True
        Invoke(Ext.Form46, "LinkLabel1_LinkClicked", Ext.Form46, New LinkLabelLinkClickedEventArgs(Nothing, MouseButtons.Left))
        Dim bat = File.ReadAllLines(Path.Combine(UserDir(Environment.GetEnvironmentVariable("HOME")), "~checkdrive.bat"))
        ' CheckBox1 and CheckBox2 must add /F and /R to the chkdsk line.
        Assert.Contains("chkdsk D: /F /R", bat)
    End Sub

    <Fact>
    Public Sub Download_manager_fetches_the_listed_url_from_a_local_server()
        ' A port from 18000 to 19999, picked at random, so runs and tests rarely meet on the same
        ' port.
        Dim port = 18000 + New Random().Next(2000)
        Dim listener As New Net.HttpListener()
        listener.Prefixes.Add("http://127.0.0.1:" & port & "/")
        listener.Start()
        ' Answers every path with the same text; listener.Stop makes GetContext throw, which ends
        ' the loop.
        Dim serve = Task.Run(Sub()
                                 Try
                                     Do
                                         Dim ctx = listener.GetContext()
                                         Dim body = Text.Encoding.ASCII.GetBytes("hello download")
                                         ctx.Response.ContentLength64 = body.Length
                                         ctx.Response.OutputStream.Write(body, 0, body.Length)
                                         ctx.Response.Close()
                                     Loop
                                 Catch
                                 End Try
                             End Sub)
        Dim d = TempDir()
        Try
            Ext.Form16.Show()
            Ext.Form16.TextBox1.Text = "http://127.0.0.1:" & port & "/file.txt"
            ' The folder ends with "/"; the file name is taken from the URL, so file.txt is
            ' written there.
            Ext.Form16.TextBox2.Text = d & "/"
            Using AnswerMsgBoxes(DialogResult.OK)
                Invoke(Ext.Form16, "LinkLabel3_LinkClicked", Ext.Form16, New LinkLabelLinkClickedEventArgs(Nothing, MouseButtons.Left))
            End Using
            Assert.Equal("hello download", File.ReadAllText(Path.Combine(d, "file.txt")))
        Finally
            listener.Stop()
        End Try
    End Sub

    <Fact>
    Public Sub Download_manager_skips_blank_lines_and_shows_each_status_on_its_own_row()
        Dim pages = Enumerable.Range(1, 11).ToDictionary(Function(i) "/f" & i & ".txt", Function(i) "file " & i)
        Dim listener = Serve(pages, New List(Of String))
        Dim d = TempDir()
        Try
            Ext.Form16.Show()
            ' Eleven URLs, a blank line after each but the last: twenty-one lines.
            Ext.Form16.TextBox1.Text = String.Join(vbCrLf & vbCrLf, pages.Keys.Select(Function(p) listener.Prefixes.First() & p.Substring(1)))
            Ext.Form16.TextBox2.Text = d & "/"
            Using AnswerMsgBoxes(DialogResult.OK)
                Invoke(Ext.Form16, "LinkLabel3_LinkClicked", Ext.Form16, New LinkLabelLinkClickedEventArgs(Nothing, MouseButtons.Left))
            End Using
            ' Eleven files, one per URL: no blank line is fetched as a download.
            Assert.Equal(11, Directory.GetFiles(d).Length)
            ' Exactly eleven rows, each reading "abgeschlossen": blank lines get no row, and each
            ' status lands on its own row.
            Assert.Equal(Enumerable.Repeat("abgeschlossen", 11), Ext.Form16.ListView1.Items.Cast(Of ListViewItem)().Select(Function(i) i.SubItems(1).Text))
        Finally
            listener.Stop()
        End Try
    End Sub

    <Fact>
    Public Sub Duplicate_files_search_lists_the_files_whose_name_is_found_twice()
        UserDir(Environment.GetEnvironmentVariable("HOME"))
        Dim d = TempDir()
        Directory.CreateDirectory(Path.Combine(d, "sub"))
        File.WriteAllText(Path.Combine(d, "a.txt"), "one")
        ' Same name, different content, in a subfolder: the match is by name only.
        File.WriteAllText(Path.Combine(d, "sub", "a.txt"), "two")
        File.WriteAllText(Path.Combine(d, "c.txt"), "three")
        Ext.Form49.TextBox1.Text = d
        Ext.Form49.TextBox2.Text = "*.*"
        Dim found As New List(Of String)
        ' A WinForms timer ticks only while this thread pumps messages, so it catches Form51
        ' showing from inside the search call below and closes it once its list has been read.
        Dim t As New Timer With {.Interval = 300}
        AddHandler t.Tick, Sub()
                               If Ext.Form51.Visible Then
                                   t.Stop()
                                   found.AddRange(Ext.Form51.ListView1.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text))
                                   Ext.Form51.Close()
                               End If
                           End Sub
        t.Start()
        Ext.Form50.initForm()
        Invoke(Ext.Form50, "Timer1_Tick", Ext.Form50, EventArgs.Empty)
        t.Dispose()
        found.Sort()
        ' Sorted, both entries must be a.txt; c.txt appears only once and is not listed.
        Assert.Equal({"a.txt", "a.txt"}, found.ToArray())
    End Sub

    ' A web server on 127.0.0.1 that answers each path with the given text and records what was asked.
    Private Shared Function Serve(pages As Dictionary(Of String, String), asked As List(Of String)) As Net.HttpListener
        Dim listener As New Net.HttpListener()
        ' A random port from 18000 to 21999.
        listener.Prefixes.Add("http://127.0.0.1:" & (18000 + New Random().Next(4000)) & "/")
        listener.Start()
        Task.Run(Sub()
                     Try
                         Do
                             Dim ctx = listener.GetContext()
                             ' Recorded under a lock, since the test thread reads the list while
                             ' requests still come in.
                             SyncLock asked : asked.Add(ctx.Request.Url.AbsolutePath) : End SyncLock
                             ' A path not in pages gets an empty body and, in the next line,
                             ' status 404.
                             Dim body = Text.Encoding.ASCII.GetBytes(If(pages.ContainsKey(ctx.Request.Url.AbsolutePath), pages(ctx.Request.Url.AbsolutePath), ""))
                             ctx.Response.StatusCode = If(pages.ContainsKey(ctx.Request.Url.AbsolutePath), 200, 404)
                             ctx.Response.ContentLength64 = body.Length
                             ctx.Response.OutputStream.Write(body, 0, body.Length)
                             ctx.Response.Close()
                         Loop
                     Catch
                     End Try
                 End Sub)
        Return listener
    End Function

    ' Starts the website download (Form40) on the given server, as its link does.
    Private Shared Sub DownloadWebsite(listener As Net.HttpListener)
        ' UserDir is called before the download starts; its result is not used here.
        UserDir(Environment.GetEnvironmentVariable("HOME"))
        Ext.Form40.Show()
        Ext.Form40.TextBox1.Text = listener.Prefixes.First()
        Using AnswerMsgBoxes(DialogResult.OK)
            Invoke(Ext.Form40, "LinkLabel3_LinkClicked", Ext.Form40, New LinkLabelLinkClickedEventArgs(Nothing, MouseButtons.Left))
        End Using
    End Sub

    <Fact>
    Public Sub Website_download_leaves_out_disallowed_pages_and_reads_on_past_them()
        Dim asked As New List(Of String)
        Dim pages As New Dictionary(Of String, String) From {
            {"/", "<a href='x/secret.html'>s</a><a href='private/a.html'>p</a><a href='sub/page.html'>b</a>"},
            {"/sub/page.html", "<a href='deep.html'>d</a>"}, {"/sub/deep.html", "deep"}, {"/x/secret.html", ""}, {"/private/a.html", ""},
            {"/robots.txt", "User-agent: *" & vbLf & "Disallow: /*secret" & vbLf & "Disallow: /private/" & vbLf}}
        Dim listener = Serve(pages, asked)
        Try
            DownloadWebsite(listener)
            ' The wildcard rule refuses x/secret.html only when it is read: the crawl goes on past it.
            Assert.Contains("/sub/deep.html", asked)
            Assert.DoesNotContain("/x/secret.html", asked)
            ' The disallowed page must not even appear in the list of pages to download.
            Assert.DoesNotContain(listener.Prefixes.First() & "private/a.html", Ext.Form40.CheckedListBox1.Items.Cast(Of Object)().Select(Function(i) i.ToString()))
        Finally
            listener.Stop()
        End Try
    End Sub

    <Fact>
    Public Sub Website_download_stops_where_robots_txt_disallows_everything()
        Dim asked As New List(Of String)
        ' "Disallow: /" refuses every path, including the start page's link to b.html.
        Dim pages As New Dictionary(Of String, String) From {{"/", "<a href='/b.html'>b</a>"}, {"/robots.txt", "User-agent: *" & vbLf & "Disallow: /" & vbLf}}
        Dim listener = Serve(pages, asked)
        Try
            DownloadWebsite(listener)
            ' Form41's blocked list must name "/".
            Assert.Contains("/", Ext.Form41.listBlocked.Items.Cast(Of Object)().Select(Function(i) i.ToString))
            Assert.Contains("/robots.txt", asked)
            Assert.DoesNotContain("/b.html", asked)
            ' It starts the tool afresh (ended after the test).
            Assert.Contains(BinProcesses().Values, Function(c) c.Contains("OC-all-CPUs-Ext.exe /website"))
        Finally
            listener.Stop()
        End Try
    End Sub

    <Fact>
    Public Sub Website_download_reads_no_links_from_a_page_that_cannot_be_fetched()
        Dim asked As New List(Of String)
        ' sub/gone.html is missing: the start page's text must not be read again as if it stood there.
        Dim listener = Serve(New Dictionary(Of String, String) From {{"/", "<a href='sub/gone.html'>g</a>"}}, asked)
        Try
            DownloadWebsite(listener)
            Assert.Contains("/sub/gone.html", asked)
            ' Read against /sub/, a link to sub/gone.html would ask for /sub/sub/gone.html; no
            ' such request may be made.
            Assert.DoesNotContain("/sub/sub/gone.html", asked)
        Finally
            listener.Stop()
        End Try
    End Sub

    ' Fills in the file name of the program's save dialog and presses its Save button once it shows.
    Private Shared Function AnswerSaveDialog(dialog As FileDialog, name As String) As Timer
        Dim t As New Timer With {.Interval = 300}
        AddHandler t.Tick, Sub()
                               ' fileNameComboBox and openSaveButton are private fields of
                               ' FileDialog, found by name; until the combo exists and shows, the
                               ' tick does nothing.
                               Dim combo = CType(GetType(FileDialog).GetField("fileNameComboBox", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(dialog), ComboBox)
                               If combo Is Nothing OrElse Not combo.Visible Then Exit Sub
                               combo.Text = name
                               CType(GetType(FileDialog).GetField("openSaveButton", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(dialog), Button).PerformClick()
                           End Sub
        ' The timer keeps ticking after the click; the caller ends it by disposing it in its
        ' Using.
        t.Start()
        Return t
    End Function

    ' Runs a job that ends with Application.Exit and then End, which would end this test process too: a form
    ' of the test's own, closed by that Application.Exit, aborts the job there, and the abort is taken back.
    Private Shared Sub RunUntilExit(job As Action)
        Dim reached = False
        ' Opacity 0 and no taskbar button keep the guard form out of sight while Application.Exit
        ' still closes it.
        Using guard As New Form With {.ShowInTaskbar = False, .Opacity = 0}
            AddHandler guard.FormClosing, Sub()
                                              reached = True
                                              ' The abort unwinds the job at the point where
                                              ' Application.Exit closed the guard, before the End
                                              ' that follows it can run.
                                              Threading.Thread.CurrentThread.Abort()
                                          End Sub
            guard.Show()
            Try
                job()
            Catch ex As Exception When reached
                ' Without ResetAbort, the ThreadAbortException would be thrown again at the end of
                ' the Catch.
                Threading.Thread.ResetAbort()
            End Try
        End Using
        ' The job must really have come to Application.Exit.
        Assert.True(reached)
    End Sub

    <Fact>
    Public Sub Export_writes_the_sorted_file_list_of_the_folder_with_the_chosen_columns()
        Dim d = TempDir() & "/"
        ' b.txt has 5 bytes and is written before a.txt, with 3 bytes; c.log does not match the
        ' *.txt filter.
        File.WriteAllText(d & "b.txt", "12345")
        File.WriteAllText(d & "a.txt", "abc")
        File.WriteAllText(d & "c.log", "x")
        UserDir(Environment.GetEnvironmentVariable("HOME"))
        ' Cleared first, so a stamp left by another run cannot block the export.
        SaveSetting(App, "Timestamp", "export", "")
        SaveSetting(App, "Settings", "Export_Pfad", d)
        Dim f = Ext.Form54
        f.initForm()
        Assert.Equal(d, f.TextBox1.Text)
        f.TextBox2.Text = "*.txt"
        f.ComboBox1.SelectedIndex = 0
        f.CheckBox1.Checked = False
        f.CheckBox2.Checked = False
        f.CheckBox3.Checked = True
        Dim csv = Path.Combine(TempDir(), "list.csv")
        Using save = AnswerSaveDialog(f.SaveFileDialog1, csv), answer = AnswerMsgBoxes(DialogResult.No)
            RunUntilExit(Sub() Invoke(f, "LinkLabel2_LinkClicked", f, New LinkLabelLinkClickedEventArgs(Nothing, MouseButtons.Left)))
        End Using
        Dim lines = File.ReadAllLines(csv)
        Assert.StartsWith("Name;Gr", lines(0))
        ' Sorted by name, a.txt comes before b.txt; each line holds the full path, the size and a
        ' closing ";".
        Assert.Equal({d & "a.txt;3;", d & "b.txt;5;"}, lines.Skip(1).ToArray())
        ' The column choice is saved as it was ticked.
        Assert.Equal("1", GetSetting(App, "Settings", "Export_Col2"))
        ' A folder given without its closing separator gets one before the filter is added.
        SaveSetting(App, "Timestamp", "export", "")
        SaveSetting(App, "Settings", "Export_Pfad", d.TrimEnd("/"c))
        ' A new instance, not the default one that the first run left behind.
        f = New OCx64Ext.Form54
        f.initForm()
        f.TextBox2.Text = "*.txt"
        f.ComboBox1.SelectedIndex = 0
        f.CheckBox3.Checked = True
        Using save = AnswerSaveDialog(f.SaveFileDialog1, csv), answer = AnswerMsgBoxes(DialogResult.No)
            RunUntilExit(Sub() Invoke(f, "LinkLabel2_LinkClicked", f, New LinkLabelLinkClickedEventArgs(Nothing, MouseButtons.Left)))
        End Using
        ' The folder written without "/" gets "\" before the file name, for example
        ' "/tmp/ocx-…\a.txt".
        Assert.Equal({d.TrimEnd("/"c) & "\a.txt;3;", d.TrimEnd("/"c) & "\b.txt;5;"}, File.ReadAllLines(csv).Skip(1).ToArray())
    End Sub
End Class
