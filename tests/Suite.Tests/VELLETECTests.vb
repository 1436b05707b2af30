Imports System.IO
Imports System.Net
Imports System.Reflection
Imports System.Text
Imports Xunit
Imports VELLETEC

' VELLETEC stops at its licence gates (Form1_Load) here. The in-process tests take the default Form1,
' unhook Form1_Load and run the code that follows the gates (checkRun, continueInit) in the trial
' state (Day 1) of this run's own HOME; one test shows that the started exe exits at the gates.
Public Class VELLETECTests
    ''' <summary>
    ''' Application name passed to every settings call in this class, so all seeds, checks and
    ''' deletions land in one tree of sections.
    ''' </summary>
    Private Const App = "Operation Center x64 Platform"
    ''' <summary>
    ''' Licence value written to boot/$$$ for the trial state. Quick writes it for each fresh
    ''' window, and the SE test writes it back after switching away.
    ''' </summary>
    Private Const Trial = "6400000008020400000000000103a_00000000ccccc813000000000007800"
    ''' <summary>
    ''' Licence value for the SE edition. Only the upgrade test uses it, and that test restores
    ''' Trial before asserting.
    ''' </summary>
    Private Const SE = "6400000008020400800000000105a_00000000cccdc813000000550007800"
    ''' <summary>
    ''' The Form1 instance that Quick last took through Init. Comparing against it tells whether the
    ''' default instance has already been initialised.
    ''' </summary>
    Private Shared started As Form1

    ' The default Form1 after the gates: a 40x20 world map in User\VELLETEC.data, position 100/50.
    Private Shared Function Quick() As Form1
        ' My.Forms returns the same default instance until it is disposed, then a new one. A new
        ' instance differs from started, so it is seeded and initialised below.
        Dim f = Global.VELLETEC.My.MyProject.Forms.Form1
        ' Reuse skips all seeding, so settings a test changed on the shared window stay changed.
        ' Tests that change Day, the licence or a path therefore restore it themselves.
        If f Is started Then Return f
        ' The trial licence and Day 1 are seeded before Init, so Init runs in the trial state.
        SaveSetting(App, "boot", "$$$", Trial)
        SaveSetting(App, "Settings", "Day", "1")
        ' Sound off, world clock on, and the window position 100/50 that the position test checks.
        SaveSetting(App, "Settings", "Sound", "0")
        SaveSetting(App, "Settings", "Weltzeit", "1")
        SaveSetting(App, "Settings", "VELLETEC_Left", "100")
        SaveSetting(App, "Settings", "VELLETEC_Top", "50")
        ' Stored from Now, so the value always matches the month of the current run.
        SaveSetting(App, "Settings", "OC64_Data_Month", CStr(Now.Month))
        ' A 40x20 PNG with one red pixel at (3,4). The world-map test recognises it by that width
        ' and pixel.
        Using map As New Bitmap(40, 20)
            map.SetPixel(3, 4, Color.Red)
            map.Save(Path.Combine(Docs(), "VELLETEC.data"), Imaging.ImageFormat.Png)
        End Using
        Init(f)
        ' Set only after Init returns, so a failing Init leaves started unset and the next call
        ' tries again.
        started = f
        Return f
    End Function

    Private Shared Sub Init(f As Form1)
        ' The delegate is built for this instance and the Form1_Load method, so it compares equal
        ' to the one wired to Load. RemoveHandler therefore detaches it, and showing the form
        ' later never runs the gates.
        RemoveHandler f.Load, CType([Delegate].CreateDelegate(GetType(EventHandler), f, GetType(Form1).GetMethod("Form1_Load", BindingFlags.NonPublic Or BindingFlags.Instance)), EventHandler)
        ' checkRun runs before continueInit, the order of the code that follows the gates.
        f.checkRun()
        f.continueInit()
    End Sub

    ' The User folder (WorkDir) of this run's HOME.
    Private Shared Function Docs() As String
        ' CreateDirectory does nothing when the folder exists, so every call can create it without
        ' failing.
        Dim d = Path.Combine(FileIO.SpecialDirectories.MyDocuments, App, "User")
        Directory.CreateDirectory(d)
        Return d
    End Function

    ' DeleteSetting without the error Mono raises for a missing value.
    Private Shared Sub Forget(section As String, key As String)
        ' GetSetting gives "" for an absent key, so only non-empty values are deleted; a value
        ' stored as "" is left in place.
        If GetSetting(App, section, key) <> "" Then DeleteSetting(App, section, key)
    End Sub

    Private Shared Function Run(o As Object, name As String, ParamArray args() As Object) As Object
        ' Finds public or non-public instance methods by name. An unknown name gives Nothing, so
        ' the call fails with NullReferenceException, and an exception inside the handler comes
        ' back wrapped in TargetInvocationException.
        Return o.GetType().GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).Invoke(o, args)
    End Function

    ''' <summary>
    ''' Left-button arguments shared by every link click and mouse-down call, so any handler that
    ''' checks the button sees Left.
    ''' </summary>
    Private Shared ReadOnly LeftLink As New LinkLabelLinkClickedEventArgs(Nothing, MouseButtons.Left)
    Private Shared ReadOnly LeftDown As New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0)

    ''' <summary>
    ''' Keeps the message loop of this thread running while waiting, so WinForms timers, animations
    ''' and message boxes opened here make progress.
    ''' </summary>
    Private Shared Sub Pump(ms As Integer, Optional done As Func(Of Boolean) = Nothing)
        Dim until = DateTime.Now.AddMilliseconds(ms)
        ' The condition is tested before each pass, so a condition that is already true returns at
        ' once; after ms milliseconds the loop ends whatever the condition says.
        While DateTime.Now < until AndAlso (done Is Nothing OrElse Not done())
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        End While
    End Sub

    ' Command lines of the processes this test process has started; they are ended.
    Private Shared Function Children() As List(Of String)
        Dim mine = Process.GetCurrentProcess().Id.ToString()
        Dim found As New List(Of String)
        ' Each numeric folder in /proc is a process. Other folders lack stat or a numeric name and
        ' throw, and so does a process that ends mid-scan; the empty Catch skips all of these.
        For Each d In Directory.GetDirectories("/proc")
            Try
                Dim stat = File.ReadAllText(d & "/stat")
                ' The command name in stat is in parentheses and may hold spaces, so parsing
                ' starts after the last ")". Skipping ") " leaves "state ppid ...", and index 1 is
                ' the parent PID; for example, "42 (sh) S 7 ..." gives "S 7 ..." and field 1 is
                ' "7".
                If stat.Substring(stat.LastIndexOf(")"c) + 2).Split(" "c)(1) <> mine Then Continue For
                ' cmdline separates arguments with NUL characters, and replacing them with spaces
                ' gives one line of the form "/bin/sh <script> <args>".
                found.Add(File.ReadAllText(d & "/cmdline").Replace(ChrW(0), " ").Trim())
                ' Killing right after recording reports each child once and stops the sleeping
                ' scripts from piling up between tests.
                Process.GetProcessById(CInt(Path.GetFileName(d))).Kill()
            Catch
            End Try
        Next
        Return found
    End Function

    ' Runs act and returns the command line it started. Stand-ins that only wait stand for explorer and
    ' rundll32 (on PATH) and for the suite's exes beside VELLETEC where the real one is absent.
    Private Shared Function Launched(act As Action) As String
        ' Folder in the temp path that is put at the front of PATH, so explorer and rundll32
        ' resolve to the scripts here.
        Dim fakes = Path.Combine(Path.GetTempPath(), "velletec-fakes")
        Dim made As New List(Of String)
        Directory.CreateDirectory(fakes)
        ' Lookup on Linux matches names exactly, so both explorer and explorer.exe are written,
        ' and rundll32 only as rundll32.exe.
        For Each n In {"explorer", "explorer.exe", "rundll32.exe"}
            made.Add(Path.Combine(fakes, n))
        Next
        ' Suite exes are written into BinDir only when no file of that name is there, and only
        ' those written here are deleted at the end.
        For Each n In {"OC-all-CPUs-Ext.exe", "OC-all-CPUs.exe", "OCEdit.exe", "LorriBex.exe", "JALMETEC.exe"}
            If Not File.Exists(Path.Combine(BinDir, n)) Then made.Add(Path.Combine(BinDir, n))
        Next
        For Each m In made
            ' Each script sleeps 5 seconds, long enough for Children to find it while Pump polls.
            ' Started through the shebang, its cmdline reads "/bin/sh <script> <args>", which is
            ' why callers compare with EndsWith.
            File.WriteAllText(m, "#!/bin/sh" & vbLf & "sleep 5" & vbLf)
            ' Waiting for chmod makes the script executable before act can start it.
            Process.Start("chmod", "+x """ & m & """").WaitForExit()
        Next
        Dim oldPath = Environment.GetEnvironmentVariable("PATH")
        ' Set on this process so that children started by act inherit it; the old value is put
        ' back afterwards.
        Environment.SetEnvironmentVariable("PATH", fakes & ":" & oldPath)
        ' Clears children left from earlier calls, so only those started by act are reported.
        Children()
        act()
        Dim seen As New List(Of String)
        ' Polls for up to 4 seconds and stops at the first pass that finds any child. If act
        ' starts nothing, the result is "".
        Pump(4000, Function()
                       seen.AddRange(Children())
                       Return seen.Count > 0
                   End Function)
        Environment.SetEnvironmentVariable("PATH", oldPath)
        For Each m In made
            ' Scripts in the temp folder stay for reuse. Those in BinDir are removed, so the next
            ' File.Exists check sees the folder as it was.
            If m.StartsWith(BinDir) Then File.Delete(m)
        Next
        ' Several children found in one pass are joined with line feeds, and EndsWith then matches
        ' the last of them.
        Return String.Join(vbLf, seen)
    End Function

    Private Shared Function Click(f As Form1, handler As String) As String
        ' Each click starts from a Normal window. The form is passed as sender with a left-button
        ' click, and the command line that was started is returned.
        f.WindowState = FormWindowState.Normal
        Return Launched(Sub() Run(f, handler, f, LeftLink))
    End Function

    <Fact>
    Public Sub Start_exits_at_the_licence_gates()
        ' A fresh HOME seeded with the trial licence, Day 1 and the welcome-window flag, then the
        ' real exe is started in it.
        Dim home = NewHome()
        SeedReg(home, "boot", "$$$", Trial)
        SeedReg(home, "Settings", "Day", "1")
        SeedReg(home, "Settings", "Welcome_Window", "1")
        Assert.True(RunExe(home, "VELLETEC.exe", "", 30))
        ' An unset VELLETEC1st_run is taken as proof that the start never passed the gates.
        Assert.Null(ReadReg(home, "Settings", "VELLETEC1st_run"))
    End Sub

    <Fact>
    Public Sub Window_restores_and_saves_its_position()
        Dim f = Quick()
        Assert.Equal(100, f.Left)
        Assert.Equal(50, f.Top)
        f.WindowState = FormWindowState.Normal
        ' Quick seeded 100/50. After a move to 120, one Timer11 tick must store the new Left.
        f.Left = 120
        Run(f, "Timer11_Tick", f, EventArgs.Empty)
        Assert.Equal("120", GetSetting(App, "Settings", "VELLETEC_Left"))
    End Sub

    ' Default Dunkelgrau with no stored colours: Panel1 is (225, 225, 236), so the lighter borders and the
    ' decoration line reach white.
    <Fact>
    Public Sub Default_design_draws_lighter_borders_and_decoration_line()
        Dim f = Quick()
        ' Colours are compared through ToArgb, because a named Color.White and a white built from
        ' RGB values are not Equal.
        Assert.Equal(Color.FromArgb(225, 225, 236), f.Panel1.BackColor)
        Assert.Equal(Color.White.ToArgb(), f.PictureBox6.BackColor.ToArgb())
        Assert.Equal(Color.White.ToArgb(), f.dekorPanelTop2.BackColor.ToArgb())
        Dim dekor = CType(f.dekorPanelTop.Image, Bitmap)
        ' Row 1 of the decoration image is white at half its width and header-coloured at column
        ' 0, so the line runs from the header colour at its edge to white in the middle.
        Assert.Equal(Color.White.ToArgb(), dekor.GetPixel(dekor.Width \ 2, 1).ToArgb())
        Assert.Equal(f.Header.BackColor.ToArgb(), dekor.GetPixel(0, 1).ToArgb())
    End Sub

    <Fact>
    Public Sub Start_Uninst_quits_the_window()
        Dim f = Quick()
        ' Timer5_Tick reads this flag. Pump(500) lets the close finish before IsDisposed is
        ' checked, and the flag must be consumed. Once the form is disposed, the next Quick builds
        ' a new default instance.
        SaveSetting(App, "Temporary", "Start_Uninst", "1")
        Run(f, "Timer5_Tick", f, EventArgs.Empty)
        Pump(500)
        Assert.True(f.IsDisposed)
        Assert.Equal("", GetSetting(App, "Temporary", "Start_Uninst"))
    End Sub

    <Fact>
    Public Sub Clock_and_system_values_show()
        Dim f = Quick()
        ' Timer7 draws the clock face and Timer8 fills the RAM and HDD labels.
        f.Timer7_Tick(f, EventArgs.Empty)
        f.Timer8_Tick(f, EventArgs.Empty)
        Assert.NotNull(f.Uhr.Image)
        ' The next tick shows a new face and releases the one it replaces.
        Dim face = f.Uhr.Image
        f.Timer7_Tick(f, EventArgs.Empty)
        ' A disposed GDI+ Bitmap throws ArgumentException on Width, which proves the replaced face
        ' was released.
        Assert.Throws(Of ArgumentException)(Function() face.Width)
        Assert.Equal(Color.White.ToArgb(), CType(f.Uhr.Image, Bitmap).GetPixel(220, 20).ToArgb())
        ' The number may use dot or comma, so either decimal separator passes.
        Assert.Matches("^RAM: [0-9.,]+ GB frei", f.Label4.Text)
        Assert.StartsWith("HDD: ", f.Label3.Text)
    End Sub

    <Fact>
    Public Sub World_map_comes_from_VELLETEC_data_with_clocks_and_licence_link()
        Dim f = Quick()
        ' The background image is the PNG that Quick saved: width 40 and red at (3,4) prove it
        ' came from VELLETEC.data.
        Dim map = CType(f.Panel4.BackgroundImage, Bitmap)
        Assert.Equal(40, map.Width)
        Assert.Equal(Color.Red.ToArgb(), map.GetPixel(3, 4).ToArgb())
        Assert.True(f.WeltzeitNYC.Visible)
        ' The licence link opens whatever URL this setting holds, started through explorer on
        ' PATH.
        SaveSetting(App, "Settings", "VELLETEC_WorldMapLicenseURL", "https://maps.example/licence")
        Assert.EndsWith("explorer https://maps.example/licence", Click(f, "LinkLabel15_LinkClicked"))
    End Sub

    <Fact>
    Public Sub Moon_phase_is_drawn_from_the_206px_images()
        Dim f = Quick()
        ' The lit source is fully white, so any pixel that drawMoonPhase darkens shows up with R
        ' below 255.
        Dim lit As New Bitmap(206, 206)
        Using g = Graphics.FromImage(lit)
            g.Clear(Color.White)
        End Using
        f.fullMoon_Image.Image = lit
        f.drawMoonPhase()
        Dim moon = CType(f.fullMoon.Image, Bitmap)
        Assert.Equal(206, moon.Width)
        ' Near full moon (within about 16 h of it) nothing is shaded.
        Dim t = CLng(Fix((DateTime.Now - New DateTime(1970, 1, 1)).TotalSeconds))
        ' The expression folds the distance from the nearest instant 1433185265 + k*2551540 into
        ' about ±1275770 seconds, half of 2551540. Example: t = 1433185265 + 2*2551540 + 1000
        ' gives (5103080 + 1000 + 1275770) Mod 2551540 = 1276770, minus 1275770 leaves 1000, which
        ' is under 60000.
        Dim nearFull = Math.Abs(((t - 1433185265 + 1275770) Mod 2551540) - 1275770) < 60000
        ' Row 103 is the middle row; unless t is near that instant, at least one pixel there must
        ' be shaded.
        Assert.True(nearFull OrElse Enumerable.Range(0, 206).Any(Function(x) moon.GetPixel(x, 103).R < 255))
    End Sub

    <Fact>
    Public Sub RSS_ticker_reads_a_feed_rotates_and_opens_the_link()
        Dim f = Quick()
        ' Serves on a free loopback port, so the feed needs no outside network.
        Using server As New FeedServer()
            Dim feed = server.Url & "feed.xml"
            f.readRSSFeed(feed)
            Assert.Equal(2, f.Meldungen.Items.Count)
            Assert.Equal("First news (1/2)", f.Label1.Text)
            Assert.Contains("© Test Feed", f.Label7.Text)
            ' After two Timer2 ticks the ticker shows the second item. RSS_failed staying "" shows
            ' the read was not counted as a failure.
            Run(f, "Timer2_Tick", f, EventArgs.Empty)
            Run(f, "Timer2_Tick", f, EventArgs.Empty)
            Assert.Equal("Second news (2/2)", f.Label1.Text)
            Assert.Equal("", GetSetting(App, "Temporary", "RSS_failed"))
            ' A left mouse-down on the ticker label opens the link of the current item, /two,
            ' through explorer.exe.
            Dim cmd = Launched(Sub() Run(f, "Label1_MouseDown", f, LeftDown))
            Assert.EndsWith("explorer.exe " & server.Url & "two", cmd)
        End Using
    End Sub

    <Fact>
    Public Sub RSS_feed_refused_by_its_robots_txt_is_read_again_later()
        Dim f = Quick()
        ' The window's own first read (Timer1) is over before this one.
        Pump(3000, Function() Not f.Timer1.Enabled)
        Using server As New FeedServer()
            ' Every path other than /feed.xml returns Robots, so robots.txt now carries this
            ' refusal line.
            server.Robots = "#disallow_oc_rss_agent"
            Dim seen As New List(Of String)
            ' The refusal is reported in a message box, which is answered OK and recorded in seen.
            Using AnswerMsgBoxes(DialogResult.OK, seen)
                f.readRSSFeed(server.Url & "feed.xml")
            End Using
            Assert.NotEmpty(seen)
            Assert.Equal("", GetSetting(App, "Temporary", "RSS_failed"))
            ' With the permissive text back and the list cleared, a second read must fill both
            ' items, so the earlier refusal does not block the URL.
            server.Robots = "User-agent: *"
            f.Meldungen.Items.Clear()
            f.readRSSFeed(server.Url & "feed.xml")
            Assert.Equal(2, f.Meldungen.Items.Count)
        End Using
    End Sub

    <Fact>
    Public Sub RSS_feed_set_to_60_minutes_is_refreshed_in_the_60th()
        Dim f = Quick()
        Using server As New FeedServer()
            SaveSetting(App, "Settings", "RSS_URL", server.Url & "feed.xml")
            SaveSetting(App, "Settings", "RSS_refresh", "60")
            f.Meldungen.Items.Clear()
            ' Private counters are set through reflection: refreshCnt 59 and an empty
            ' refreshLastMin, so the single Timer2 tick below is the 60th.
            GetType(Form1).GetField("refreshCnt", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(f, 59)
            GetType(Form1).GetField("refreshLastMin", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(f, "")
            Run(f, "Timer2_Tick", f, EventArgs.Empty)
            ' Both settings are removed before asserting, so a failure cannot leave the 60-minute
            ' feed behind for later tests.
            Forget("Settings", "RSS_refresh")
            Forget("Settings", "RSS_URL")
            Assert.Equal(2, f.Meldungen.Items.Count)
        End Using
    End Sub

    <Fact>
    Public Sub Settings_dialog_saves_and_applies()
        Dim f = Quick()
        Dim s = Global.VELLETEC.My.MyProject.Forms.Form2
        ' initForm loads the stored values into the dialog before single controls are overwritten.
        s.initForm()
        s.ComboBox3.Text = "digital"
        s.ComboBox2.Text = "127.0.0.1:9/news.xml"
        ' "3" must be stored as RSS_next and applied as Timer2.Interval 3000, that is 3 × 1000 ms.
        s.TextBox2.Text = "3"
        Run(s, "Button1_Click", s, EventArgs.Empty)
        Assert.Equal("http://127.0.0.1:9/news.xml", GetSetting(App, "Settings", "RSS_URL"))
        Assert.Equal("3", GetSetting(App, "Settings", "RSS_next"))
        Assert.Equal(3000, f.Timer2.Interval)
        Assert.True(f.Timer3.Enabled)
        Assert.True(f.digitalUhr.Visible)
        Assert.False(f.Uhr.Visible)
        ' Reading the default instance again yields a new form if Button1_Click disposed the first
        ' one.
        s = Global.VELLETEC.My.MyProject.Forms.Form2
        s.initForm()
        ' 12 must be refused with exactly one message, and RSS_next keeps 3.
        s.TextBox2.Text = "12"
        Dim seen As New List(Of String)
        Using AnswerMsgBoxes(DialogResult.OK, seen)
            Run(s, "Button1_Click", s, EventArgs.Empty)
        End Using
        Assert.Equal("3", GetSetting(App, "Settings", "RSS_next"))
        Assert.Equal(1, seen.Count)
        ' "Spracheingabe deaktivieren" withdraws the voice consent.
        SaveSetting(App, "Boot", "Speech_C_v18", "7")
        s.initForm()
        ' The consent value must move to Speech_C_v18_old, and Speech_C_v18 must be cleared.
        Run(s, "LinkLabel1_LinkClicked", s, LeftLink)
        Assert.Equal("", GetSetting(App, "Boot", "Speech_C_v18"))
        Assert.Equal("7", GetSetting(App, "Boot", "Speech_C_v18_old"))
    End Sub

    <Fact>
    Public Sub Feed_picker_saves_the_chosen_url_and_cancel_keeps_it()
        Quick()
        SaveSetting(App, "Settings", "RSS_URL", "http://old.example/rss")
        Dim p = Global.VELLETEC.My.MyProject.Forms.Form5
        ' Each ListBox2 entry is "name}description}url}", at the same index as its name in
        ' ListBox1.
        p.ListBox1.Items.Add("News") : p.ListBox2.Items.Add("News}Daily news}http://news.example/rss}")
        p.ListBox1.Items.Add("Tech") : p.ListBox2.Items.Add("Tech}Tech articles}http://tech.example/rss}")
        p.initForm()
        p.ListBox1.SelectedIndex = 1
        ' Choosing index 1 shows the second field of that entry in Label1.
        Assert.Equal("Tech articles", p.Label1.Text)
        ' Button2 cancels, so the stored URL stays. Button1 then saves the third field of the
        ' selected entry.
        Run(p, "Button2_Click", p, EventArgs.Empty)
        Assert.Equal("http://old.example/rss", GetSetting(App, "Settings", "RSS_URL"))
        Run(p, "Button1_Click", p, EventArgs.Empty)
        Assert.Equal("http://tech.example/rss", GetSetting(App, "Settings", "RSS_URL"))
    End Sub

    <Fact>
    Public Sub Launch_links_start_each_tool_with_its_switch()
        Dim f = Quick()
        ' Each row pairs a link handler with the end of the command line it must start.
        Dim table = {
            ({"LinkLabel2_LinkClicked", "OCEdit.exe"}), ({"LinkLabel3_LinkClicked", "LorriBex.exe"}),
            ({"LinkLabel4_LinkClicked", "OC-all-CPUs-Ext.exe /ascii"}), ({"LinkLabel5_LinkClicked", "OC-all-CPUs-Ext.exe /eclp"}),
            ({"LinkLabel6_LinkClicked", "OC-all-CPUs-Ext.exe /notizzettel"}), ({"LinkLabel7_LinkClicked", "OC-all-CPUs-Ext.exe /capture"}),
            ({"LinkLabel8_LinkClicked", "OC-all-CPUs-Ext.exe /color"}), ({"LinkLabel10_LinkClicked", "explorer.exe https://www.vendor.example/app/location/"}),
            ({"LinkLabel11_LinkClicked", "OC-all-CPUs.exe"}), ({"LinkLabel12_LinkClicked", "OC-all-CPUs-Ext.exe /textbausteine"}),
            ({"LinkLabel14_LinkClicked_1", "OC-all-CPUs-Ext.exe /download"}), ({"LinkLabel29_LinkClicked", "OC-all-CPUs-Ext.exe /symbole"}),
            ({"LinkLabel34_LinkClicked", "OC-all-CPUs-Ext.exe /calendar"})}
        For Each row In table
            ' Quit_all is set to 1 before every click. After the loop it must be empty, and
            ' OC_on_Top must be 1.
            SaveSetting(App, "Temporary", "Quit_all", "1")
            Assert.EndsWith(row(1), Click(f, row(0)))
        Next
        Assert.Equal("", GetSetting(App, "Temporary", "Quit_all"))
        Assert.Equal("1", GetSetting(App, "Temporary", "OC_on_Top"))
        ' A custom photo program that exists starts instead of LorriBex, and the cursor is reset.
        Dim photos = Path.Combine(Path.GetTempPath(), "velletec-fakes", "photos")
        Directory.CreateDirectory(Path.GetDirectoryName(photos))
        File.WriteAllText(photos, "#!/bin/sh" & vbLf & "sleep 5" & vbLf)
        Process.Start("chmod", "+x " & photos).WaitForExit()
        ' Points the custom photo program at an executable script. It is removed before asserting,
        ' so later LinkLabel3 clicks start LorriBex again.
        SaveSetting(App, "Settings", "Individual_Fotoverwaltung", photos)
        Dim cmd = Click(f, "LinkLabel3_LinkClicked")
        Forget("Settings", "Individual_Fotoverwaltung")
        Assert.EndsWith(photos, cmd)
        ' After the launch the cursor must be back to Arrow.
        Assert.Equal(Cursors.Arrow, f.Cursor)
    End Sub

    <Fact>
    Public Sub SE_edition_offers_the_upgrade_instead_of_the_tool()
        Dim f = Quick()
        ' SE applies to this one click. Trial is written back before the asserts, so a failure
        ' still leaves the trial licence for later tests.
        SaveSetting(App, "boot", "$$$", SE)
        Dim seen As New List(Of String)
        Dim cmd As String
        Using AnswerMsgBoxes(DialogResult.OK, seen)
            cmd = Click(f, "LinkLabel5_LinkClicked")
        End Using
        SaveSetting(App, "boot", "$$$", Trial)
        Assert.EndsWith("explorer https://www.vendor.example/operationcenter/upgradeangebot.php", cmd)
        ' A message ending in "Fotoverwaltung" is shown, and the upgrade page opens through
        ' explorer instead of the tool.
        Assert.Contains(seen, Function(m) m.EndsWith("Fotoverwaltung"))
    End Sub

    <Fact>
    Public Sub Expired_trial_disables_the_tools_and_starts_the_cleanup_check()
        Quick()
        ' Day 22 on a start that is not the first. A separate Form1 is used, so the shared window
        ' keeps its enabled links.
        SaveSetting(App, "Settings", "Day", "22")
        SaveSetting(App, "Settings", "VELLETEC1st_run", "0")
        Dim g As New Form1
        ' Init on g runs under Launched, so the cleanup check started during initialisation is
        ' captured.
        Dim cmd = Launched(Sub() Init(g))
        ' Day is restored before the asserts.
        SaveSetting(App, "Settings", "Day", "1")
        Assert.EndsWith("OC-all-CPUs-Ext.exe /sysclean0", cmd)
        Assert.False(g.LinkLabel2.Enabled)
        Assert.False(g.LinkLabel17.Enabled)
        Assert.True(g.LinkLabel6.Enabled)
        Assert.True(g.Timer9.Enabled)
        ' g is hidden and disposed so it does not linger beside the default window.
        g.Hide()
        g.Dispose()
    End Sub

    <Fact>
    Public Sub Search_starts_the_search_tool()
        Dim f = Quick()
        f.WindowState = FormWindowState.Normal
        Assert.EndsWith("OC-all-CPUs-Ext.exe /search0", Launched(Sub() f.Sym1_Cl()))
    End Sub

    <Fact>
    Public Sub Help_key_opens_help_page_83()
        Dim f = Quick()
        ' The help menu item must start the extension exe with /help83.
        Assert.EndsWith("OC-all-CPUs-Ext.exe /help83", Launched(Sub() Run(f, "HelpToolStripMenuItem_Click", f, EventArgs.Empty)))
    End Sub

    ' "Close all" leaves Quit_all at 1; the tool started by these links would quit at once.
    <Fact>
    Public Sub PC_info_drive_check_and_help_clear_Quit_all()
        Dim f = Quick()
        For Each act In New Action() {Sub() Click(f, "LinkLabel16_LinkClicked"), Sub() Click(f, "LinkLabel18_LinkClicked"),
                                      Sub() Launched(Sub() Run(f, "HelpToolStripMenuItem_Click", f, EventArgs.Empty))}
            SaveSetting(App, "Temporary", "Quit_all", "1")
            act()
            Assert.Equal("", GetSetting(App, "Temporary", "Quit_all"))
        Next
    End Sub

    ' F1 in Settings and in the stopwatch, the cleanup toast, the voice help offered after an unclear input and the
    ' cleanup check at start (not the first) clear Quit_all too.
    <Fact>
    Public Sub Settings_stopwatch_cleanup_and_voice_help_clear_Quit_all()
        Dim f = Quick()
        Dim g As New Form1
        ' The two private speech counters are fetched once by reflection and set below.
        Dim counts = {"speechFailCnt", "speechSilenceCnt"}.Select(Function(n) GetType(Form1).GetField(n, BindingFlags.NonPublic Or BindingFlags.Instance)).ToArray()
        ' Not the first start and Bereinigung 1, so Init on g, in the last row, must start
        ' /sysclean0.
        SaveSetting(App, "Settings", "VELLETEC1st_run", "0")
        SaveSetting(App, "Settings", "Bereinigung", "1")
        Forget("Settings", "Speech_success_2")
        ' Each row pairs an action with the switch expected at the end of the started command
        ' line.
        Dim table As (Action, String)() = {
            (Sub() Run(Global.VELLETEC.My.MyProject.Forms.Form2, "HelpToolStripMenuItem_Click", f, EventArgs.Empty), "/help83"),
            (Sub() Run(Global.VELLETEC.My.MyProject.Forms.Form6, "HelpToolStripMenuItem_Click", f, EventArgs.Empty), "/help83"),
            (Sub() Run(Global.VELLETEC.My.MyProject.Forms.Form4, "Timer3_Tick", f, EventArgs.Empty), "/sysclean"),
            (Sub() Run(f, "Timer18_Tick", f, EventArgs.Empty), "/help85"), (Sub() Init(g), "/sysclean0")}
        ' speechFailCnt 2, speechSilenceCnt 0 and Speech_done 2 set up the Timer18 row, whose help
        ' offer is accepted by the Yes answer and must start /help85.
        counts(0).SetValue(f, 2)
        counts(1).SetValue(f, 0)
        SaveSetting(App, "Temporary", "Speech_done", "2")
        Using AnswerMsgBoxes(DialogResult.Yes)
            For Each row In table
                SaveSetting(App, "Temporary", "Quit_all", "1")
                Assert.EndsWith("OC-all-CPUs-Ext.exe " & row.Item2, Launched(row.Item1))
                Assert.Equal("", GetSetting(App, "Temporary", "Quit_all"))
            Next
        End Using
        ' The fail counter is reset, so the shared window does not go on offering help in later
        ' tests.
        counts(0).SetValue(f, 0)
        g.Hide()
        g.Dispose()
    End Sub

    <Fact>
    Public Sub Change_date_and_time_calls_the_control_panel()
        Dim f = Quick()
        ' Double-clicking the clock starts rundll32.exe from PATH with the date and time control
        ' panel arguments.
        Assert.EndsWith("rundll32.exe shell32.dll,Control_RunDLL timedate.cpl", Launched(Sub() Run(f, "Uhr_DoubleClick", f, EventArgs.Empty)))
    End Sub

    ' Shows Form3 from act and, once it is up, reads its list and opens the first entry.
    Private Shared Function InForm3(act As Action, ByRef items As List(Of String)) As String
        ' list, cmd and read are captured by the timer handler, which fills them while act runs.
        Dim t3 = Global.VELLETEC.My.MyProject.Forms.Form3
        Dim list As New List(Of String)
        Dim cmd = ""
        Dim read = False
        ' A WinForms timer ticks on this thread, so it only runs while act keeps a message loop
        ' going with Form3 up. If act returns at once, nothing is read and "" is returned.
        Dim t As New Timer With {.Interval = 300}
        AddHandler t.Tick, Sub()
                               If Not t3.Visible Then Return
                               ' read makes the list and the launch happen once, even when several
                               ' ticks come before Form3 is hidden.
                               If Not read Then
                                   read = True
                                   list.AddRange(t3.ListView1.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
                                   If list.Count > 0 Then
                                       ' The first entry is selected, and Form3's Timer2 tick then
                                       ' opens it under Launched.
                                       t3.ListView1.Items(0).Selected = True
                                       cmd = Launched(Sub() Run(t3, "Timer2_Tick", t3, EventArgs.Empty))
                                   End If
                               End If
                               ' hideMe runs on every tick while Form3 is visible, which is what
                               ' lets act return.
                               t3.hideMe()
                           End Sub
        t.Start()
        act()
        ' Disposed right after act, so it cannot fire later during another test.
        t.Dispose()
        items = list
        Return cmd
    End Function

    <Fact>
    Public Sub Recently_edited_files_are_watched_listed_and_opened()
        Dim f = Quick()
        Dim doc = Path.Combine(FileIO.SpecialDirectories.MyDocuments, "report.txt")
        ' A new file in MyDocuments. Pump waits up to 5 s for Form3.ListView2 to list it.
        File.WriteAllText(doc, "x")
        Dim t3 = Global.VELLETEC.My.MyProject.Forms.Form3
        Pump(5000, Function() t3.ListView2.Items.Count > 0)
        f.WindowState = FormWindowState.Normal
        Dim items As List(Of String) = Nothing
        ' Sym2_Cl(1) shows Form3 with the recent files. The list must hold only this path, and
        ' opening it must go through explorer.exe.
        Dim cmd = InForm3(Sub() f.Sym2_Cl(1), items)
        Assert.Equal({doc}, items)
        Assert.EndsWith("explorer.exe " & doc, cmd)
        ' The main window must be enabled again after Form3 is hidden.
        Assert.True(f.Enabled)
        ' A file changed after the first opening is listed at the second.
        Dim doc2 = Path.Combine(FileIO.SpecialDirectories.MyDocuments, "later.csv")
        File.WriteAllText(doc2, "x")
        Pump(5000, Function() t3.ListView2.Items.Count > 1)
        InForm3(Sub() f.Sym2_Cl(1), items)
        Assert.Contains(doc2, items)
        ' Entries older than one hour leave the list, two in a row as well (Mend Form3.vb).
        For Each entry As ListViewItem In t3.ListView2.Items
            ' Each entry's text holds Unix seconds. Moving it 3601 seconds back puts it one second
            ' over the hour, so a single Timer1 tick must remove every entry.
            entry.Text = CStr(Fix((Date.Now() - #1/1/1970#).TotalSeconds) - 3601)
        Next
        Run(t3, "Timer1_Tick", t3, EventArgs.Empty)
        Assert.Equal(0, t3.ListView2.Items.Count)
    End Sub

    Private Shared Sub Bookmark(name As String, target As String, Optional sum As String = Nothing)
        Dim dat = "000080300000005760000932j" & target & Strings.Left(target, 11) & "604339000" & name & "0400021700800"
        ' The .Bookmark file has two lines, the target and then 12 plus the sum of the UTF-16 code
        ' values of dat, unless sum overrides it.
        File.WriteAllLines(Path.Combine(Docs(), name & ".Bookmark"), {target, If(sum, CStr(12 + dat.Sum(Function(c) AscW(c))))})
    End Sub

    <Fact>
    Public Sub Bookmarks_are_checked_and_opened()
        Dim f = Quick()
        Bookmark("Site", "https://site.example/")
        f.WindowState = FormWindowState.Normal
        Dim items As List(Of String) = Nothing
        ' Sym3_Cl(1) lists bookmarks by name. The file is deleted before asserting, so a failure
        ' cannot leave it behind.
        Dim cmd = InForm3(Sub() f.Sym3_Cl(1), items)
        File.Delete(Path.Combine(Docs(), "Site.Bookmark"))
        Assert.Equal({"Site"}, items)
        Assert.EndsWith("explorer https://site.example/", cmd)
    End Sub

    <Fact>
    Public Sub Bookmark_with_a_wrong_checksum_is_refused()
        Dim f = Quick()
        ' "123" does not match the computed sum, so the bookmark must be refused: nothing is
        ' started and exactly one message appears.
        Bookmark("Bad", "https://bad.example/", "123")
        f.WindowState = FormWindowState.Normal
        Dim items As List(Of String) = Nothing
        Dim seen As New List(Of String)
        Dim cmd As String
        Using AnswerMsgBoxes(DialogResult.OK, seen)
            cmd = InForm3(Sub() f.Sym3_Cl(1), items)
        End Using
        File.Delete(Path.Combine(Docs(), "Bad.Bookmark"))
        Assert.Equal("", cmd)
        Assert.Equal({"OK Lesezeichen"}, seen)
    End Sub

    <Fact>
    Public Sub Voice_input_asks_consent_hands_over_and_acts_on_the_result()
        Dim f = Quick()
        f.WindowState = FormWindowState.Normal
        ' With no stored consent, Sym4_Cl must ask. The timer clicks Button1 on Form10 as soon as
        ' it shows, and stops itself.
        Forget("Boot", "Speech_C_v18")
        Dim consent = Global.VELLETEC.My.MyProject.Forms.Form10
        Dim t As New Timer With {.Interval = 300}
        AddHandler t.Tick, Sub()
                               If Not consent.Visible Then Return
                               t.Stop()
                               consent.Button1.PerformClick()
                           End Sub
        t.Start()
        ' Speech_done must be cleared by the voice start, and Timer18 left running to poll for the
        ' result.
        SaveSetting(App, "Temporary", "Speech_done", "1")
        Dim cmd = Launched(Sub() f.Sym4_Cl())
        t.Dispose()
        Assert.EndsWith("OC-all-CPUs-Ext.exe /voiceinput", cmd)
        Assert.NotEqual("", GetSetting(App, "Boot", "Speech_C_v18"))
        Assert.Equal("", GetSetting(App, "Temporary", "Speech_done"))
        Assert.True(f.Timer18.Enabled)
        ' Speech_done 3 with action 3: one tick must stop Timer18 and leave the window Normal.
        SaveSetting(App, "Temporary", "Speech_done", "3")
        SaveSetting(App, "tempvar", "Speech_action", "3")
        Run(f, "Timer18_Tick", f, EventArgs.Empty)
        Assert.False(f.Timer18.Enabled)
        Assert.Equal(FormWindowState.Normal, f.WindowState)
        ' Action 1 opens the bookmarks.
        Bookmark("Spoken", "https://spoken.example/")
        SaveSetting(App, "Temporary", "Speech_done", "3")
        SaveSetting(App, "tempvar", "Speech_action", "1")
        ' The previous tick stopped Timer18, so it is enabled again. Action 1 then shows Form3
        ' with the bookmarks, read through InForm3.
        f.Timer18.Enabled = True
        Dim items As List(Of String) = Nothing
        InForm3(Sub() Run(f, "Timer18_Tick", f, EventArgs.Empty), items)
        File.Delete(Path.Combine(Docs(), "Spoken.Bookmark"))
        Assert.Equal({"Spoken"}, items)
        Assert.Equal("", GetSetting(App, "tempvar", "Speech_action"))
    End Sub

    <Fact>
    Public Sub Voice_input_failure_is_relaunched()
        Dim f = Quick()
        SaveSetting(App, "Boot", "Speech_C_v18", "5")
        ' Consent stored and Speech_done 2: one tick must start /voiceinput again and clear
        ' Speech_done. The timer is turned off afterwards so it does not keep polling.
        SaveSetting(App, "Temporary", "Speech_done", "2")
        f.Timer18.Enabled = True
        Dim cmd = Launched(Sub() Run(f, "Timer18_Tick", f, EventArgs.Empty))
        f.Timer18.Enabled = False
        Assert.EndsWith("OC-all-CPUs-Ext.exe /voiceinput", cmd)
        Assert.Equal("", GetSetting(App, "Temporary", "Speech_done"))
    End Sub

    <Fact>
    Public Sub Stopwatch_and_timer_count()
        Dim f = Quick()
        Dim w = Global.VELLETEC.My.MyProject.Forms.Form6
        ' Any question asked while the stopwatch opens is answered No.
        Using AnswerMsgBoxes(DialogResult.No)
            Run(f, "StoppuhrToolStripMenuItem_Click", f, EventArgs.Empty)
            Pump(500)
        End Using
        Assert.True(w.Visible)
        ' The first mouse-down starts the watch and the second, 400 ms later, stops it. The comma
        ' is replaced by a dot before parsing, so the reading must be at least 0.3.
        Run(w, "Form6_MouseDown", w, LeftDown)
        Pump(400)
        Run(w, "Form6_MouseDown", w, LeftDown)
        Assert.True(CDbl(w.Label2.Text.Replace(",", ".")) >= 0.3)
        ' Stopped 30 ms before the second full minute, it shows that minute, not 01:60.0 (Mend Form6.vb).
        Run(w, "Form6_MouseDown", w, LeftDown)
        ' startTimer is put 119970 ms before now on the scale used in this line, that is 1 min
        ' 59.97 s, which must show rounded to tenths as 02:00.0.
        w.GetType().GetField("startTimer", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(w, (DateTime.UtcNow - New DateTime(2016, 1, 1)).TotalMilliseconds - 119970)
        Run(w, "Form6_MouseDown", w, LeftDown)
        Assert.Equal("02:00.0", w.Label2.Text)
        ' Label4 switches to countdown, set to 00 minutes and 15 seconds.
        Run(w, "Label4_MouseDown", w, LeftDown)
        w.ComboBox1.Text = "00"
        w.ComboBox2.Text = "15"
        Run(w, "Form6_MouseDown", w, LeftDown)
        Assert.Equal("00:15", w.Label2.Text)
        ' About two seconds of ticks bring 00:15 down to 00:13, and the seconds value is saved as
        ' Timer_SS.
        Pump(3000, Function() w.Label2.Text = "00:13")
        Assert.Equal("00:13", w.Label2.Text)
        Assert.Equal("15", GetSetting(App, "Settings", "Timer_SS"))
        ' Closing, answered Yes, must stop Timer1.
        Using AnswerMsgBoxes(DialogResult.Yes)
            w.Close()
        End Using
        Assert.False(w.Timer1.Enabled)
    End Sub

    <Fact>
    Public Sub Maintenance_panel_slides_in_and_starts_its_tools()
        Dim f = Quick()
        f.WindowState = FormWindowState.Normal
        ' LinkLabel1 slides the panel in with Timer14. Pump waits until that timer is off.
        Run(f, "LinkLabel1_LinkClicked", f, LeftLink)
        Pump(3000, Function() Not f.Timer14.Enabled)
        Assert.True(f.maintenancePanel.Visible)
        ' The panel must end flush under Header, with Panel2 disabled while it is open.
        Assert.Equal(f.Header.Top + f.Header.Height, f.maintenancePanel.Top)
        Assert.False(f.Panel2.Enabled)
        Assert.EndsWith("OC-all-CPUs-Ext.exe /pc", Click(f, "LinkLabel16_LinkClicked"))
        Assert.EndsWith("OC-all-CPUs-Ext.exe /bereinigen", Click(f, "LinkLabel17_LinkClicked"))
        Assert.EndsWith("OC-all-CPUs-Ext.exe /checkdrive", Click(f, "LinkLabel18_LinkClicked"))
        Assert.EndsWith("OC-all-CPUs-Ext.exe /datenrettung", Click(f, "LinkLabel20_LinkClicked"))
        ' Contains is used because the defragmenter starts from a System32 path rather than a
        ' suite exe.
        Assert.Contains("System32\dfrgui.exe", Click(f, "LinkLabel19_LinkClicked"))
        Click(f, "LinkLabel21_LinkClicked")
        ' The settings pages are opened through ~runsettings.bat in the User folder, so its text
        ' is checked instead of a process.
        Assert.Equal("@start ms-settings:appsfeatures", File.ReadAllText(Path.Combine(Docs(), "~runsettings.bat")).Trim())
        Click(f, "LinkLabel22_LinkClicked")
        Assert.Equal("@start ms-settings:", File.ReadAllText(Path.Combine(Docs(), "~runsettings.bat")).Trim())
        f.WindowState = FormWindowState.Normal
        ' LinkLabel23 slides the panel out with Timer15 and enables Panel2 again.
        Run(f, "LinkLabel23_LinkClicked", f, LeftLink)
        Pump(3000, Function() Not f.Timer15.Enabled)
        Assert.False(f.maintenancePanel.Visible)
        Assert.True(f.Panel2.Enabled)
    End Sub

    <Fact>
    Public Sub Troubleshooting_shows_its_panel_and_hints()
        Dim f = Quick()
        f.WindowState = FormWindowState.Normal
        ' Opens maintenance first, so troubleshooting is reached from that state.
        f.starteWartung()
        Run(f, "LinkLabel9_LinkClicked", f, LeftLink)
        Assert.True(f.troubleshootPanel.Visible)
        Click(f, "LinkLabel24_LinkClicked")
        Assert.Equal("@start ms-settings:troubleshoot", File.ReadAllText(Path.Combine(Docs(), "~runsettings.bat")).Trim())
        f.WindowState = FormWindowState.Normal
        Dim seen As New List(Of String)
        Using AnswerMsgBoxes(DialogResult.OK, seen)
            ' LinkLabel28 shows one message, and furtherPanel stays hidden.
            Run(f, "LinkLabel28_LinkClicked", f, LeftLink)
        End Using
        Assert.Equal({"OK Problembehandlung"}, seen)
        Assert.False(f.furtherPanel.Visible)
        Run(f, "LinkLabel30_LinkClicked", f, LeftLink)
        Assert.True(f.hintPanel.Visible)
        Assert.Contains("Nachtmodus", f.Label11.Text)
    End Sub

    <Fact>
    Public Sub Cleanup_toast_shows_the_measured_size_and_starts_the_cleanup()
        Dim f = Quick()
        ' With Can_Clean_Msg removed, nothing marks the toast as already shown today.
        Forget("Temporary", "Can_Clean_Msg")
        SaveSetting(App, "Temporary", "Check_Clean", "1")
        ' 100 MiB is 104857600 bytes, which the toast must show with "100" in its text.
        SaveSetting(App, "Temporary", "Can_Clean", CStr(100L * 1024 * 1024))
        Run(f, "Timer9_Tick", f, EventArgs.Empty)
        Dim toast = Global.VELLETEC.My.MyProject.Forms.Form4
        Assert.True(toast.Visible)
        Assert.Contains("100", toast.Label13.Text)
        ' Today's DateString is stored, which limits the toast to once a day.
        Assert.Equal(DateString, GetSetting(App, "Temporary", "Can_Clean_Msg"))
        Assert.EndsWith("OC-all-CPUs-Ext.exe /sysclean", Launched(Sub() Run(toast, "LinkLabel3_LinkClicked", toast, LeftLink)))
    End Sub

    <Fact>
    Public Sub Buy_reminder_shows_once_a_day_on_odd_days()
        Dim f = Quick()
        ' Order_Msg removed. Even Day 6 shows no toast and odd Day 7 does; Day is set back to 1
        ' before the asserts.
        Forget("Temporary", "Order_Msg")
        Dim toast = Global.VELLETEC.My.MyProject.Forms.Form7
        SaveSetting(App, "Settings", "Day", "6")
        f.orderNotice()
        Assert.False(toast.Visible)
        SaveSetting(App, "Settings", "Day", "7")
        f.orderNotice()
        SaveSetting(App, "Settings", "Day", "1")
        Assert.True(toast.Visible)
        Assert.Equal(DateString, GetSetting(App, "Temporary", "Order_Msg"))
        Assert.EndsWith("explorer https://www.vendor.example/operationcenter/kaufen.php", Launched(Sub() Run(toast, "LinkLabel3_LinkClicked", toast, LeftLink)))
    End Sub

    ' Command() is the process's own command line, and Application.Restart starts the entry exe again: both are
    ' run in a child process whose entry exe (written here, beside VELLETEC.exe) calls the given Shared Sub of
    ' this class, which takes the window behind the gates as Quick() does. Returns the child's output.
    Private Shared Function Host(method As String, args As String, home As String, Optional after As Action = Nothing) As String
        ' A GUID makes the name unique to each call, so the files and processes of one call never
        ' match another's.
        Dim name = "velletec-host-" & Guid.NewGuid().ToString("N")
        ' Saved into BinDir, the folder of VELLETEC.exe.
        Dim ab = AppDomain.CurrentDomain.DefineDynamicAssembly(New AssemblyName(name), Emit.AssemblyBuilderAccess.Save, BinDir)
        Dim tb = ab.DefineDynamicModule(name, name & ".exe").DefineType("Host", TypeAttributes.Public)
        Dim main = tb.DefineMethod("Main", MethodAttributes.Public Or MethodAttributes.Static, Nothing, Type.EmptyTypes)
        ' STAThread puts the child's UI thread in a single-threaded apartment, which WinForms
        ' requires.
        main.SetCustomAttribute(New Emit.CustomAttributeBuilder(GetType(STAThreadAttribute).GetConstructor(Type.EmptyTypes), {}))
        ' Main's body is one call to the named method followed by ret. GetMethod(name) finds only
        ' public members, so the target must be a Public Shared Sub without parameters, as
        ' MaintenanceHost and RestartHost are.
        main.GetILGenerator().Emit(Emit.OpCodes.Call, GetType(VELLETECTests).GetMethod(method))
        main.GetILGenerator().Emit(Emit.OpCodes.Ret)
        tb.CreateType()
        ' WindowApplication makes the saved file a GUI exe rather than a console one.
        ab.SetEntryPoint(main, Emit.PEFileKinds.WindowApplication)
        ab.Save(name & ".exe")
        ' A copy of VELLETEC.exe.config under the new name gives the child the same configuration.
        File.Copy(Path.Combine(BinDir, "VELLETEC.exe.config"), Path.Combine(BinDir, name & ".exe.config"))
        Try
            Assert.True(RunExe(home, name & ".exe", args, 60))
            ' after runs before the kill sweep, so it can still wait for processes the child
            ' started.
            If after IsNot Nothing Then after()
            Return RunOutput.ToString()
        Finally
            ' Kills every process whose cmdline holds the unique name, including one started again
            ' by Application.Restart.
            For Each d In Directory.GetDirectories("/proc")
                Try
                    If File.ReadAllText(d & "/cmdline").Contains(name) Then Process.GetProcessById(CInt(Path.GetFileName(d))).Kill()
                Catch
                End Try
            Next
            File.Delete(Path.Combine(BinDir, name & ".exe"))
            File.Delete(Path.Combine(BinDir, name & ".exe.config"))
        End Try
    End Function

    Public Shared Sub MaintenanceHost()
        ' Not the first start (the switch is read only then), no cleanup check.
        SaveSetting(App, "Settings", "VELLETEC1st_run", "0")
        SaveSetting(App, "Settings", "Bereinigung", "0")
        Dim f = Quick()
        ' One second of message pumping lets the start-up layout settle before the flags are read.
        Pump(1000)
        ' The flags are printed in a fixed order, so the test can match them as one string.
        Console.WriteLine("maintenance: " & String.Join(" ", f.Panel1.Visible, f.Panel3.Visible, f.Panel5.Visible, f.LinkLabel23.Visible, f.maintenancePanel.Visible, f.maintenancePanel.Top = f.Header.Top + f.Header.Height, f.WindowState))
        ' Environment.Exit ends the child at once, so RunExe can return.
        Environment.Exit(0)
    End Sub

    Public Shared Sub RestartHost()
        ' VELLETEC_Quick 1 marks the restarted process, which writes its arguments to the marker
        ' and exits. The marker appears only if Timer4_Tick left that value before restarting.
        If GetSetting(App, "Temporary", "VELLETEC_Quick") = "1" Then
            ' Command() holds the arguments without the exe name, so the test expects "args:/x".
            File.WriteAllText(Path.Combine(Docs(), "restarted"), "args:" & Command())
            Environment.Exit(0)
        End If
        Dim f = Quick()
        f.WindowState = FormWindowState.Normal
        ' A changed colour value, after which one Timer4 tick must restart the application.
        SaveSetting(App, "Settings", "gui_colorR3", "10")
        Run(f, "Timer4_Tick", f, EventArgs.Empty)
        Console.WriteLine("restart called")
        Environment.Exit(0)
    End Sub

    <Fact>
    Public Sub Maintenance_switch_opens_only_the_maintenance_panel()
        Dim outp = Host("MaintenanceHost", "/maintenance", NewHome())
        ' With /maintenance only the maintenance panel shows, aligned under Header; without the
        ' switch the normal panels show and the maintenance panel does not.
        Assert.Contains("maintenance: False False False False True True Normal", outp)
        Assert.Contains("maintenance: True True True False False False", Host("MaintenanceHost", "", NewHome()))
    End Sub

    <Fact>
    Public Sub Design_change_restarts_the_window()
        Dim home = NewHome()
        Dim marker = Path.Combine(UserDir(home), "restarted")
        ' after waits up to 30 s for the marker, because the restarted process runs on after the
        ' host exits.
        Host("RestartHost", "/x", home, Sub() Pump(30000, Function() File.Exists(marker)))
        Assert.Equal("args:/x", File.ReadAllText(marker))
        ' VELLETEC_normal must be 1 in the child's HOME.
        Assert.Equal("1", ReadReg(home, "Settings", "VELLETEC_normal"))
    End Sub

    ' A small RSS feed with its robots.txt from 127.0.0.1, served while the test runs.
    Private Class FeedServer
        Implements IDisposable
        Private ReadOnly listener As New HttpListener()
        Public ReadOnly Url As String
        ''' <summary>
        ''' Read on every request, so a change applies from the next request on.
        ''' </summary>
        Public Robots As String = "User-agent: *"

        Public Sub New()
            ' Port 0 lets the system pick a free port. The probe is stopped to release it before
            ' HttpListener binds the same URL.
            Dim probe As New Sockets.TcpListener(IPAddress.Loopback, 0)
            probe.Start()
            Url = "http://127.0.0.1:" & CType(probe.LocalEndpoint, IPEndPoint).Port & "/"
            probe.Stop()
            listener.Prefixes.Add(Url)
            listener.Start()
            ' A background thread, so it never keeps the test process alive.
            Dim t As New Threading.Thread(AddressOf Serve) With {.IsBackground = True}
            t.Start()
        End Sub

        Private Sub Serve()
            Try
                ' GetContext blocks until a request arrives. Stop makes it throw, and the Catch
                ' ends the thread quietly.
                While listener.IsListening
                    Dim c = listener.GetContext()
                    ' Every path except /feed.xml gets the Robots text, including /robots.txt and
                    ' the item links /one and /two.
                    Dim body = If(c.Request.Url.AbsolutePath = "/feed.xml",
                        "<?xml version=""1.0""?><rss><channel><title>T</title><copyright>Test Feed</copyright>" &
                        "<item><title>First news</title><link>" & Url & "one</link></item>" &
                        "<item><title>Second news</title><link>" & Url & "two</link></item></channel></rss>",
                        Robots)
                    Dim b = Encoding.UTF8.GetBytes(body)
                    c.Response.OutputStream.Write(b, 0, b.Length)
                    c.Response.Close()
                End While
            Catch
            End Try
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            ' Stops listening, which also ends the serving thread.
            listener.Stop()
        End Sub
    End Class
End Class
