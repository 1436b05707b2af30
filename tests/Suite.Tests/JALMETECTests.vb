Imports System.IO
Imports System.Net.Sockets
Imports System.Reflection
Imports Xunit

' A local FTP server (python3-pyftpdlib) on a free port of 127.0.0.1 for the JALMETEC tests;
' it is started once for the class and ended by its process id.
Public Class JalmetecFtp
    Implements IDisposable
    ''' <summary>
    ''' Root gets a fresh GUID per fixture, so parallel or repeated runs never share a served tree;
    ''' the log sits beside Root rather than inside it, so it never shows up in a server listing.
    ''' </summary>
    Public ReadOnly Root As String = Path.Combine(Path.GetTempPath(), "jalmetec-ftp-" & Guid.NewGuid().ToString("N"))
    Public ReadOnly Log As String = Root & ".log"
    Public ReadOnly Port As Integer
    Private ReadOnly server As Process

    Public Sub New()
        ' Creating tree/deep gives the served root a folder "tree" that holds a subfolder; the
        ' login tests expect "tree" in the server list, and the browsing test expects exactly
        ' "..", "deep" inside it.
        Directory.CreateDirectory(Path.Combine(Root, "tree", "deep"))
        ' Port 0 makes the system pick a free loopback port. The listener is stopped again at once
        ' so that the server can bind that port number itself.
        Dim l As New TcpListener(Net.IPAddress.Loopback, 0)
        l.Start() : Port = CType(l.LocalEndpoint, Net.IPEndPoint).Port : l.Stop()
        ' exec makes the started process id that of timeout, so Dispose can signal it by id.
        ' timeout 900 ends the server on its own if Dispose never runs. The server gets write
        ' access (-w), serves Root, accepts user and password test (the values Fill and
        ' StartAndLogIn type in), uses ports 60000-60100 for passive data connections, and logs
        ' commands (-D) to stderr, which goes into Log.
        Dim psi As New ProcessStartInfo("/bin/sh", "-c ""exec timeout 900 /usr/bin/python3 -m pyftpdlib -i 127.0.0.1 -p " & Port & " -w -d '" & Root & "' -u test -P test -r 60000-60100 -D 2>'" & Log & "'""")
        psi.UseShellExecute = False
        server = Process.Start(psi)
        ' The server takes a moment to listen. The loop retries a TCP connect every 200 ms for up
        ' to 15 s; the first connect that succeeds leaves the loop. After the time is up the
        ' constructor returns without an error.
        Dim until = DateTime.Now.AddSeconds(15)
        While DateTime.Now < until
            Try
                Using c As New TcpClient("127.0.0.1", Port)
                    Exit While
                End Using
            Catch ex As SocketException
                Threading.Thread.Sleep(200)
            End Try
        End While
    End Sub

    ''' <summary>
    ''' FileShare.ReadWrite is needed because the server still holds the log open for writing. The
    ''' whole log is returned each time, so tests remember its length first and look only at the
    ''' part after it.
    ''' </summary>
    Public Function LogText() As String
        Using s As New FileStream(Log, FileMode.Open, FileAccess.Read, FileShare.ReadWrite), r As New StreamReader(s)
            Return r.ReadToEnd()
        End Using
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        ' TERM to timeout, which hands it on to the server.
        If Not server.HasExited Then Process.Start("kill", server.Id.ToString()).WaitForExit()
        ' Waiting up to 5 s for the exit keeps Root from being deleted while the server still
        ' serves it.
        server.WaitForExit(5000)
        Directory.Delete(Root, True)
        File.Delete(Log)
    End Sub
End Class

''' <summary>
''' xunit builds one JalmetecFtp for all tests of this class, but a new JALMETECTests for each test,
''' so the constructor and Dispose below run around every single test.
''' </summary>
Public Class JALMETECTests
    Implements IClassFixture(Of JalmetecFtp), IDisposable
    ''' <summary>
    ''' The registry application name that the program under test reads with GetSetting; SaveSetting
    ''' here writes into this process's own settings, which the in-process forms see.
    ''' </summary>
    Private Const App = "Operation Center x64 Platform"
    Private ReadOnly ftp As JalmetecFtp
    ''' <summary>
    ''' A new local folder per test, used as the local pane's location; Dispose deletes it with
    ''' everything the test left in it.
    ''' </summary>
    Private ReadOnly local As String = Path.Combine(Path.GetTempPath(), "jalmetec-local-" & Guid.NewGuid().ToString("N"))

    Public Sub New(f As JalmetecFtp)
        ftp = f
        Directory.CreateDirectory(local)
        ' Written before every test, so each test starts from the same values of these two
        ' settings whatever an earlier test left behind.
        SaveSetting(App, "Settings", "Sound", "0")
        SaveSetting(App, "Settings", "Password_Warning", "1")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Directory.Delete(local, True)
    End Sub

    ''' <summary>
    ''' The program's My.Forms default instances, so a test works on the same form objects that the
    ''' program's own code reaches through Form1, Form2 and so on. Once a default instance is
    ''' disposed, the next access yields a new one.
    ''' </summary>
    Private Shared ReadOnly Property F As JALMETEC.My.MyProject.MyForms
        Get
            Return JALMETEC.My.MyProject.Forms
        End Get
    End Property

    ' Calls a (private) member of a form as the program's event wiring would.
    Private Shared Function Run(target As Object, name As String, ParamArray args() As Object) As Object
        ' Reflection reaches private handlers too. The name must match exactly one instance
        ' method, and args must fit its parameters. Invoke returns the method's result, or Nothing
        ' for a Sub.
        Return target.GetType().GetMethod(name, BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic).Invoke(target, args)
    End Function

    Private Shared Sub Click(c As Control)
        ' OnClick is protected, so it is called through Run; it raises Click as a real click
        ' would, with no need for the control to be visible.
        Run(c, "OnClick", EventArgs.Empty)
    End Sub

    ' Runs the action once on the first visible form of type T (a modal dialog the code opened).
    Private Shared Function WhenShown(Of T As Form)(action As Action(Of T)) As Timer
        ' A WinForms timer ticks only while a message loop runs on this thread, which is the modal
        ' loop of the dialog the code under test opened.
        Dim tm As New Timer With {.Interval = 200}
        AddHandler tm.Tick, Sub()
                                Dim d = Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(x) x.Visible)
                                If d Is Nothing Then Return
                                ' Stopping before the action makes the action run exactly once,
                                ' even if it opens another modal loop in which the timer could
                                ' tick again. StartAndLogIn also uses the stopped timer as its
                                ' sign that the dialog was handled.
                                tm.Stop()
                                action(d)
                            End Sub
        tm.Start()
        Return tm
    End Function

    ' Answers every MsgBox with the given result and records its text (kept in a field of the box).
    Private Shared Function Answer(result As DialogResult, seen As List(Of String)) As Timer
        ' Same polling as WhenShown, but for every message box and without stopping. The box's
        ' text is not in a control, so all private String fields of the box are joined into one
        ' entry of seen.
        Dim tm As New Timer With {.Interval = 200}
        AddHandler tm.Tick, Sub()
                                For Each b In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.GetType().Name = "MessageBoxForm").ToList()
                                    seen.Add(String.Join(" ", b.GetType().GetFields(BindingFlags.Instance Or BindingFlags.NonPublic).Where(Function(fi) fi.FieldType Is GetType(String)).Select(Function(fi) CStr(fi.GetValue(b)))))
                                    ' Setting DialogResult on a modal form ends its ShowDialog, so
                                    ' the code under test continues as if the user had answered.
                                    b.DialogResult = result
                                Next
                            End Sub
        tm.Start()
        Return tm
    End Function

    Private Shared Function AllControls(c As Control) As IEnumerable(Of Control)
        ' Depth-first: each child control, then all of its descendants, so buttons nested in
        ' panels of a dialog are found as well.
        Return c.Controls.Cast(Of Control)().SelectMany(Function(x) {x}.Concat(AllControls(x)))
    End Function

    Private Shared Function Names(lv As ListView) As String()
        ' Item texts in list order; tests compare positions in it for sorting and pass its indices
        ' to LabelEditEventArgs.
        Return lv.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text).ToArray()
    End Function

    Private Shared Sub SelectOnly(lv As ListView, ParamArray names() As String)
        For Each i As ListViewItem In lv.Items
            ' Every item is set, so any earlier selection is cleared; names absent from the list
            ' are simply not selected.
            i.Selected = names.Contains(i.Text)
        Next
    End Sub

    ' The login as the user makes it: local pane first (as at the start), then Form2's Ok.
    Private Sub Login(Optional passive As Boolean = True)
        ' Fill only sets the fields. The click then runs the real connect and listing, and Quietly
        ' turns any message shown meanwhile into a test failure.
        Fill(passive)
        Quietly(Sub() Click(F.Form2.Button1))
    End Sub

    ' Runs a job and fails when it showed any message (an error here), answering it with Ok.
    Private Shared Sub Quietly(job As Action)
        Dim seen As New List(Of String)
        ' The answering timer lives only for the job; disposing it afterwards keeps it from
        ' answering boxes of later steps.
        Using mb = Answer(DialogResult.OK, seen)
            job()
        End Using
        ' On failure, xunit shows the recorded message texts, which tells what went wrong in the
        ' program.
        Assert.Empty(seen)
    End Sub

    Private Sub Fill(passive As Boolean)
        ' The lists keep a selection only once their window exists; the form stays hidden.
        F.Form1.ListView1.CreateControl() : F.Form1.ListView2.CreateControl()
        ' Reading Handle creates each native window, which covers the login combo box as well as
        ' the two lists. The sum exists only so that the three reads form one statement.
        Dim h = F.Form1.ListView1.Handle.ToInt64() + F.Form1.ListView2.Handle.ToInt64() + F.Form2.ComboBox1.Handle.ToInt64()
        ' These text boxes of Form3 hold state the program reads. Fenster and Fenster_Copy are
        ' kept equal, with "1" for the local list; Pane sets "2" before server actions.
        F.Form3.lang.Text = "0"
        F.Form3.Fenster.Text = "1" : F.Form3.Fenster_Copy.Text = "1"
        ' A trailing "/" is kept, because later tests expect paths such as local & "/sub\" that
        ' are built onto this value.
        F.Form3.locationLocal.Text = local & "/"
        F.Form1.EinlesenLokal()
        ' Set after the local listing: its path check ends the program when the server path
        ' changed without a server listing.
        F.Form3.locationServer.Text = "/"
        ' Server, port, user and password as a user would type them; user and password match the
        ' server's -u and -P.
        F.Form2.ComboBox1.Text = "127.0.0.1"
        F.Form2.TextBox1.Text = ftp.Port.ToString()
        F.Form2.TextBox2.Text = "test"
        F.Form2.TextBox3.Text = "test"
        ' Passive by default; Login_active_lists_through_PORT clears it and then expects a PORT
        ' command in the server log.
        F.Form2.CheckBox2.Checked = passive
    End Sub

    Private Sub Pane(p As String)
        ' Both copies get the same value, as Fill sets them.
        F.Form3.Fenster.Text = p : F.Form3.Fenster_Copy.Text = p
    End Sub

    Private Function OnServer(ParamArray parts() As String) As String
        ' The disk path of a file as the server lists it, with Root served as "/", e.g.
        ' OnServer("tree") is Root/tree.
        Return Path.Combine({ftp.Root}.Concat(parts).ToArray())
    End Function


    ' Finds, within a few seconds, a process that the code under test started with the given
    ' text (unique to this test) in its command line; ends it by its id and returns the command line.
    Private Shared Function Started(fragment As String) As String
        Dim until = DateTime.Now.AddSeconds(10)
        While DateTime.Now < until
            ' Every /proc entry is tried. cmdline separates arguments by NUL characters, which
            ' become spaces here, so a fragment such as "note.txt /v" matches across arguments.
            For Each d In Directory.GetDirectories("/proc")
                Dim cmd As String = Nothing
                Try
                    ' Entries that are not processes, or processes that ended meanwhile, throw
                    ' here; they are skipped.
                    cmd = File.ReadAllText(Path.Combine(d, "cmdline")).Replace(ChrW(0), " ")
                Catch ex As Exception
                End Try
                ' Command lines containing "xunit" are passed over so the test runner itself is
                ' never matched or killed.
                If cmd IsNot Nothing AndAlso cmd.Contains(fragment) AndAlso Not cmd.Contains("xunit") Then
                    Try
                        ' A non-numeric name makes CInt throw, which is ignored; a found process
                        ' is ended so the script Helper wrote does not linger for its 20 s.
                        Process.GetProcessById(CInt(Path.GetFileName(d))).Kill()
                    Catch ex As Exception
                    End Try
                    Return cmd
                End If
            Next
            Threading.Thread.Sleep(100)
        End While
        ' After 10 s without a match, "" is returned, which the callers' assertions reject.
        Return ""
    End Function

    ' A helper exe of the suite beside the program; where it is not built here, a script that
    ' waits stands in for it during the test.
    Private Shared Function Helper(exe As String) As String
        Dim p = Path.Combine(BinDir, exe)
        ' Nothing tells the caller that a real helper exists and must not be deleted in its
        ' Finally.
        If File.Exists(p) Then Return Nothing
        ' The script discards its output and sleeps 20 s, longer than Started searches, so it is
        ' still running when it is looked for.
        Script(p, "exec >/dev/null 2>&1; sleep 20")
        Return p
    End Function

    ' A setting that the started program has written (its file may be mid-write).
    Private Shared Function Written(home As String, key As String) As Boolean
        Try
            ' Present means the program got past the point where it writes this key.
            Return ReadReg(home, "Settings", key) IsNot Nothing
        Catch ex As Xml.XmlException
            ' A file caught mid-write fails to parse; that counts as not written yet, and the
            ' caller polls again.
            Return False
        End Try
    End Function

    Private Shared Sub Script(p As String, body As String)
        ' A shebang line and LF line endings, with the executable bit, let the file be started
        ' directly like a program.
        File.WriteAllText(p, "#!/bin/sh" & vbLf & body & vbLf)
        Process.Start("chmod", "+x """ & p & """").WaitForExit()
    End Sub

    <Fact>
    Public Sub Fresh_registry_ends_the_trial_and_the_program_exits()
        Dim home = NewHome()
        ' No Day value is seeded. Without a done function, RunExe returns True only if the program
        ' exited by itself within 30 s.
        Assert.True(RunExe(home, "JALMETEC.exe", "", 30))
        ' The key was not seeded either, so its absence shows the program ended before writing it.
        Assert.Null(ReadReg(home, "Settings", "LastDirectory_FTP"))
    End Sub

    <Fact>
    Public Sub Start_without_argument_passes_the_trial_check_and_stays_open()
        Dim home = NewHome()
        ' Day=1 together with a last local folder is the state of a trial user who may start the
        ' program.
        SeedReg(home, "Settings", "Day", "1")
        SeedReg(home, "Settings", "LastDirectory_FTP", local & "/")
        ' Load writes the column settings after the checks; the program is still running then
        ' (waiting for the login) and is ended by the helper.
        Dim loaded = False
        ' RunExe's result is not checked: the program waits for a login and never exits by itself,
        ' so done() decides when it is ended.
        RunExe(home, "JALMETEC.exe", "", 30, Function()
                                                 loaded = Written(home, "FTP_Windows_Col_DPI")
                                                 Return loaded
                                             End Function)
        Assert.True(loaded)
    End Sub

    <Fact>
    Public Sub Start_with_an_ftp_address_prefills_the_server_and_logs_in()
        Dim home = NewHome()
        SeedReg(home, "Settings", "Day", "1")
        SeedReg(home, "Settings", "LastDirectory_FTP", local & "/")
        ' before marks the log length at the start, so only this run's commands count; typed makes
        ' the keystrokes go out once.
        Dim before = ftp.LogText().Length, typed = False
        ' The user's part, typed into the login dialog: port and server come from the argument.
        Dim loggedIn = RunExe(home, "JALMETEC.exe", "ftp://127.0.0.1:" & ftp.Port, 40,
            Function()
                ' The column settings are written during Load, so from then on the login dialog
                ' can be expected; 1.5 s gives it time to show.
                If Not typed AndAlso Written(home, "FTP_Windows_Col_DPI") Then
                    Threading.Thread.Sleep(1500)
                    ' xdotool finds the dialog by its title, focuses it, tabs twice past the
                    ' fields the argument already filled, and types user and password before
                    ' confirming with Return.
                    Dim xdo = Process.Start(New ProcessStartInfo("/bin/sh", "-c ""W=$(xdotool search --name 'An FTP-Server anmelden' | head -1); xdotool windowfocus --sync $W; sleep 0.5; xdotool key Tab Tab; xdotool type test; xdotool key Tab; xdotool type test; xdotool key Return""") With {.UseShellExecute = False})
                    xdo.WaitForExit(15000)
                    typed = True
                End If
                ' A LIST command after before means the login succeeded and the server list was
                ' requested.
                Return ftp.LogText().Substring(before).Contains("<- LIST")
            End Function)
        Assert.True(loggedIn)
        ' The program stored the passive setting during this login.
        Assert.Equal("1", ReadReg(home, "Settings", "Passive_FTP"))
    End Sub

    <Fact>
    Public Sub Cancel_in_the_login_dialog_ends_the_program_at_once()
        Dim home = NewHome()
        SeedReg(home, "Settings", "Day", "1")
        SeedReg(home, "Settings", "LastDirectory_FTP", local & "/")
        ' Started directly rather than through RunExe, since no MsgBox trace is needed; stderr is
        ' redirected so it can be drained.
        Dim psi As New ProcessStartInfo("mono", """" & Path.Combine(BinDir, "JALMETEC.exe") & """") With {.UseShellExecute = False, .RedirectStandardError = True, .WorkingDirectory = BinDir}
        psi.EnvironmentVariables("HOME") = home
        psi.EnvironmentVariables("MONO_IOMAP") = "all"
        Using p = Process.Start(psi)
            ' Read, so that a long trace on stderr cannot stall the program.
            p.BeginErrorReadLine()
            ' The user's part: a click on Abbrechen once the dialog is shown.
            Process.Start(New ProcessStartInfo("/bin/sh", "-c ""for i in $(seq 60); do B=$(xdotool search --onlyvisible --name '^Abbrechen$' | head -1); [ $B ] && break; sleep 0.5; done; sleep 1; xdotool mousemove --window $B 10 10 click 1""") With {.UseShellExecute = False}).WaitForExit(40000)
            ' Up to 10 s for the program to end after the click. If it is still running it is
            ' killed, so it never outlives the test, and the test fails.
            Dim ended = p.WaitForExit(10000)
            If Not ended Then p.Kill()
            Assert.True(ended)
            ' Exit code 0 means the program ended normally and not through an unhandled exception.
            Assert.Equal(0, p.ExitCode)
        End Using
    End Sub

    ' The program's own start in this process (licence state of a trial user): Form1's Load and
    ' Timer1 open the login dialog, which is filled in and confirmed.
    Private Function StartAndLogIn() As JALMETEC.Form1
        ' These go into this process's registry, because here the program runs inside the test
        ' process and not under a seeded HOME.
        SaveSetting(App, "Settings", "Day", "1")
        SaveSetting(App, "Settings", "LastDirectory_FTP", local & "/")
        Dim main = F.Form1
        Using t = WhenShown(Of JALMETEC.Form2)(Sub(d)
                                                     d.ComboBox1.Text = "127.0.0.1"
                                                     d.TextBox1.Text = ftp.Port.ToString()
                                                     d.TextBox2.Text = "test"
                                                     d.TextBox3.Text = "test"
                                                     Click(d.Button1)
                                                 End Sub)
            ' Show runs Form1's Load and starts its timer. The login dialog opens from there, and
            ' WhenShown fills it in and clicks its Button1.
            main.Show()
            ' The timer stops itself once it has handled the dialog, so Not t.Enabled means the
            ' login was made; the wait is capped at 20 s.
            Pump(20, Function() Not t.Enabled)
        End Using
        Return main
    End Function

    Private Shared Sub Pump(seconds As Integer, done As Func(Of Boolean))
        Dim until = DateTime.Now.AddSeconds(seconds)
        Do
            ' DoEvents handles pending window messages, and with them timer ticks, without a
            ' blocking message loop; done is checked after each round.
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop Until done() OrElse DateTime.Now > until
        ' One more round handles what the last step posted, such as a form closing.
        Application.DoEvents()
    End Sub

    <Fact>
    Public Sub After_the_login_dialog_the_main_window_takes_input_again()
        Dim main = StartAndLogIn()
        Try
            ' "tree" comes from the server root, so the listing after login ran.
            Assert.Contains("tree", Names(main.ListView2))
            Assert.True(main.Enabled)
        Finally
            ' Disposing makes the next access to F.Form1 create a new default instance, so later
            ' tests do not inherit this window.
            main.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub Quit_all_from_another_program_closes_the_main_window()
        Dim main = StartAndLogIn()
        Try
            ' Another program signals through this shared registry value; the open main window is
            ' expected to notice it within 5 s.
            SaveSetting(App, "Temporary", "Quit_all", "1")
            Pump(5, Function() main.IsDisposed OrElse Not main.Visible)
            Assert.False(main.Visible)
        Finally
            ' Removed in Finally, so no later test or program sees the request to quit.
            DeleteSetting(App, "Temporary", "Quit_all")
            main.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub Sorting_the_server_list_by_size_is_kept_as_the_setting()
        ' Names and sizes run in opposite orders (aa is 3000 bytes, zz 1 byte), so zz-small before
        ' aa-big can only come from sorting by size, smallest first.
        File.WriteAllText(OnServer("aa-big.txt"), New String("x"c, 3000))
        File.WriteAllText(OnServer("zz-small.txt"), "x")
        Login()
        Pane("2")
        Run(F.Form1, "GrößeToolStripMenuItem1_Click", F.Form1, EventArgs.Empty)
        Dim listed = Names(F.Form1.ListView2)
        Assert.True(Array.IndexOf(listed, "zz-small.txt") < Array.IndexOf(listed, "aa-big.txt"))
        ' The chosen sort order is stored as FTP_Sort2 = "1".
        Assert.Equal("1", GetSetting(App, "Settings", "FTP_Sort2"))
    End Sub

    <Fact>
    Public Sub Login_passive_lists_folders_with_subfolders_and_files()
        File.WriteAllText(OnServer("listed.txt"), "12345")
        Login(True)
        Dim listed = Names(F.Form1.ListView2)
        Assert.Contains("tree", listed)
        Assert.Contains("listed.txt", listed)
        Dim item = F.Form1.ListView2.Items.Cast(Of ListViewItem)().First(Function(i) i.Text = "tree")
        ' Sub-item 2 of a folder row holds the type text "Ordner".
        Assert.Equal("Ordner", item.SubItems(2).Text)
        Assert.Contains("Ordner", F.Form1.Status2.Text)
        Assert.Equal("ftp://127.0.0.1:" & ftp.Port, F.Form2.ComboBox1.Text)
    End Sub

    <Fact>
    Public Sub Login_active_lists_through_PORT()
        Login(False)
        Assert.Contains("tree", Names(F.Form1.ListView2))
        ' Only an active connection sends PORT, so its presence in the log proves CheckBox2 was
        ' honoured.
        Assert.Contains("PORT", ftp.LogText())
    End Sub
    <Fact>
    Public Sub Test_login_reports_success_and_a_later_Ok_still_connects()
        Dim seen As New List(Of String)
        Fill(True)
        Using mb = Answer(DialogResult.OK, seen)
            ' The handler is invoked with the label's first link and a left click, as a click on
            ' that link would deliver them.
            Run(F.Form2, "LinkLabel1_LinkClicked", F.Form2.LinkLabel1, New LinkLabelLinkClickedEventArgs(F.Form2.LinkLabel1.Links(0), MouseButtons.Left))
        End Using
        ' The test connection reports success in a message box, which Answer records.
        Assert.Contains(seen, Function(m) m.Contains("erfolgreich hergestellt"))
        ' After the test connection the normal Ok must still connect, without any message.
        Quietly(Sub() Click(F.Form2.Button1))
        Assert.Equal("ftp://127.0.0.1:" & ftp.Port, F.Form2.ComboBox1.Text)
        Assert.Contains("tree", Names(F.Form1.ListView2))
    End Sub

    <Fact>
    Public Sub Saved_login_is_written_loaded_and_removed()
        Dim f2 = F.Form2
        ' Form2 is never shown here, so its Load handler is called by hand to prepare the form as
        ' opening it would.
        Run(f2, "Form2_Load", f2, EventArgs.Empty)
        Fill(True)
        f2.CheckBox1.Checked = True
        Click(f2.Button3)
        ' The file is named after the server with ".FTP" and lies in the User folder of this
        ' process's HOME.
        Dim saved = Path.Combine(UserDir(Environment.GetEnvironmentVariable("HOME")), "127.0.0.1.FTP")
        Assert.True(File.Exists(saved))
        Assert.DoesNotContain("test" & vbLf, File.ReadAllLines(saved)(1) & vbLf)
        f2.TextBox1.Text = "" : f2.TextBox2.Text = "" : f2.TextBox3.Text = ""
        ' Going through -1 makes the following selection a real change, so the combo box's
        ' selection handler fires and loads the saved entry into the fields.
        f2.ComboBox1.SelectedIndex = -1
        f2.ComboBox1.SelectedIndex = f2.ComboBox1.Items.IndexOf("ftp://127.0.0.1")
        Assert.Equal({ftp.Port.ToString(), "test", "test"}, {f2.TextBox1.Text, f2.TextBox2.Text, f2.TextBox4.Text})
        ' Button4 removes the saved entry, file included.
        Click(f2.Button4)
        Assert.False(File.Exists(saved))
    End Sub

    <Fact>
    Public Sub Browsing_enters_a_server_folder_that_holds_a_subfolder()
        Login()
        SelectOnly(F.Form1.ListView2, "tree")
        ' The handler works on the current selection, which SelectOnly set to "tree".
        Run(F.Form1, "ListView2_DoubleClick", F.Form1, EventArgs.Empty)
        Assert.Equal("/tree/", F.Form3.locationServer.Text)
        ' Inside a folder the list starts with "..", followed by its contents.
        Assert.Equal({"..", "deep"}, Names(F.Form1.ListView2))
    End Sub

    <Fact>
    Public Sub Browsing_enters_a_local_folder()
        Directory.CreateDirectory(Path.Combine(local, "sub"))
        File.WriteAllText(Path.Combine(local, "sub", "inner.txt"), "x")
        Login()
        SelectOnly(F.Form1.ListView1, "sub")
        Run(F.Form1, "ListView1_DoubleClick", F.Form1, EventArgs.Empty)
        ' The program appends "\" to the folder it enters, so the path ends in "/sub\".
        Assert.Equal(local & "/sub\", F.Form3.locationLocal.Text)
        Assert.Contains("inner.txt", Names(F.Form1.ListView1))
    End Sub

    ' "..", Backspace and the up button on a local folder in Linux form ("/" separators).
    <Fact>
    Public Sub Going_up_from_a_local_folder_given_with_slashes()
        Directory.CreateDirectory(Path.Combine(local, "a", "b"))
        Login()
        ' Set by hand to a path in "/" form only, then read in again.
        F.Form3.locationLocal.Text = local & "/a/b/"
        F.Form1.EinlesenLokal()
        SelectOnly(F.Form1.ListView1, "..")
        ' ".." goes up one level from a/b/ to a/.
        Run(F.Form1, "ListView1_DoubleClick", F.Form1, EventArgs.Empty)
        Assert.Equal(local & "/a/", F.Form3.locationLocal.Text)
        ' Backspace goes up one more level, back to the local folder.
        Run(F.Form1, "ListView1_KeyDown", F.Form1.ListView1, New KeyEventArgs(Keys.Back))
        Assert.Equal(local & "/", F.Form3.locationLocal.Text)
        SelectOnly(F.Form1.ListView1, "a")
        Run(F.Form1, "ListView1_DoubleClick", F.Form1, EventArgs.Empty)
        ' Entering "a" and then calling Übergeordnet must return to the local folder as well.
        F.Form1.Übergeordnet()
        Assert.Equal(local & "/", F.Form3.locationLocal.Text)
    End Sub

    ' "Weitere > Stammordner" on a local folder in Linux form lists the file system root.
    <Fact>
    Public Sub Root_folder_of_a_local_folder_given_with_slashes_is_the_file_system_root()
        Login()
        ' The navigation entries must be shown before ToolStripButton11 acts on them.
        F.Form1.showNavLeft()
        Quietly(Sub() Run(F.Form1, "ToolStripButton11_MouseDown", F.Form1, New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0)))
        Assert.Equal("/", F.Form3.locationLocal.Text)
        ' "tmp" shows that the list holds the root's contents and not just the changed path.
        Assert.Contains("tmp", Names(F.Form1.ListView1))
    End Sub

    ' The drive tab "/ [/]" lists the root, from which a folder is opened and left with Backspace; so does the same
    ' drive in the "Weitere" list.
    <Fact>
    Public Sub Drive_tab_of_the_root_lists_it_and_Backspace_returns_to_it()
        Login()
        ' nav1A is the drive tab of the root, pressed with the left button.
        Quietly(Sub() Run(F.Form1, "nav1A_MouseDown", F.Form1.nav1A, New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0)))
        Assert.Equal("/", F.Form3.locationLocal.Text)
        SelectOnly(F.Form1.ListView1, "tmp")
        Run(F.Form1, "ListView1_DoubleClick", F.Form1, EventArgs.Empty)
        ' Entering a folder from the root gives "/tmp\", and Backspace leads back to "/".
        Assert.Equal("/tmp\", F.Form3.locationLocal.Text)
        Run(F.Form1, "ListView1_KeyDown", F.Form1.ListView1, New KeyEventArgs(Keys.Back))
        Assert.Equal("/", F.Form3.locationLocal.Text)
        Assert.Contains("tmp", Names(F.Form1.ListView1))
        F.Form3.locationLocal.Text = local & "/"
        F.Form1.showNavLeft()
        ' NavCDrv4cl is the same root drive reached from the list; it is called after a different
        ' folder is set, so the change to "/" comes from it.
        Quietly(Sub() F.Form1.NavCDrv4cl())
        Assert.Equal("/", F.Form3.locationLocal.Text)
    End Sub

    <Fact>
    Public Sub Upload_copies_the_selected_local_file_to_the_server()
        File.WriteAllText(Path.Combine(local, "up.txt"), "upload")
        Login()
        SelectOnly(F.Form1.ListView1, "up.txt")
        ' The upload runs on MouseDown, which is the handler called here, and must show no
        ' message.
        Quietly(Sub() Run(F.Form1, "buttonUpload_MouseDown", F.Form1, New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0)))
        Assert.Equal("upload", File.ReadAllText(OnServer("up.txt")))
        ' The server list is read in again after the upload.
        Assert.Contains("up.txt", Names(F.Form1.ListView2))
    End Sub

    <Fact>
    Public Sub Download_copies_the_selected_server_file_to_the_local_folder()
        File.WriteAllText(OnServer("down.txt"), "download")
        ' mine.txt exists on both sides with different contents for the overwrite case below.
        File.WriteAllText(OnServer("mine.txt"), "server") : File.WriteAllText(Path.Combine(local, "mine.txt"), "mine")
        Login()
        Pane("2")
        SelectOnly(F.Form1.ListView2, "down.txt")
        Quietly(Sub() Run(F.Form1, "buttonDownload_MouseDown", F.Form1, New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0)))
        Assert.Equal("download", File.ReadAllText(Path.Combine(local, "down.txt")))
        Assert.Contains("down.txt", Names(F.Form1.ListView1))
        ' Overwrite agreed, but the file is gone from the server by now: the local copy stays.
        File.Delete(OnServer("mine.txt"))
        SelectOnly(F.Form1.ListView2, "mine.txt")
        ' Yes answers the overwrite question for the file that already exists locally.
        Using mb = AnswerMsgBoxes(DialogResult.Yes)
            Run(F.Form1, "buttonDownload_MouseDown", F.Form1, New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
        End Using
        Assert.Equal("mine", File.ReadAllText(Path.Combine(local, "mine.txt")))
    End Sub

    <Fact>
    Public Sub Delete_removes_a_file_and_an_empty_folder_on_the_server()
        File.WriteAllText(OnServer("del.txt"), "x")
        Directory.CreateDirectory(OnServer("gone"))
        Login()
        Pane("2")
        SelectOnly(F.Form1.ListView2, "del.txt", "gone")
        Dim seen As New List(Of String)
        ' Yes to the confirmation; seen counts how many questions came.
        Using mb = AnswerMsgBoxes(DialogResult.Yes, seen)
            F.Form1.Löschen()
        End Using
        ' Two items are selected, but exactly one question is asked for both.
        Assert.Single(seen)
        Assert.False(File.Exists(OnServer("del.txt")))
        ' The empty folder is removed on the server as well as the file.
        Assert.False(Directory.Exists(OnServer("gone")))
        Assert.DoesNotContain("gone", Names(F.Form1.ListView2))
    End Sub

    <Fact>
    Public Sub Delete_removes_a_local_file_and_folder()
        File.WriteAllText(Path.Combine(local, "ldel.txt"), "x")
        Directory.CreateDirectory(Path.Combine(local, "ldir"))
        Login()
        SelectOnly(F.Form1.ListView1, "ldel.txt", "ldir")
        Using mb = AnswerMsgBoxes(DialogResult.Yes)
            ' Both selected local items are deleted after the confirmation.
            F.Form1.Löschen()
        End Using
        Assert.False(File.Exists(Path.Combine(local, "ldel.txt")))
        Assert.False(Directory.Exists(Path.Combine(local, "ldir")))
    End Sub

    <Fact>
    Public Sub Rename_on_the_server_renames_the_edited_item_not_the_selected_one()
        File.WriteAllText(OnServer("r1.txt"), "r")
        File.WriteAllText(OnServer("keep.txt"), "k")
        Login()
        Pane("2")
        ' The selection is on keep.txt while r1.txt is edited, so the selection and the edited
        ' item differ.
        SelectOnly(F.Form1.ListView2, "keep.txt")
        Dim idx = Array.IndexOf(Names(F.Form1.ListView2), "r1.txt")
        ' BeforeLabelEdit and AfterLabelEdit get the index of the edited item, as the list reports
        ' a label edit.
        Run(F.Form1, "ListView2_BeforeLabelEdit", F.Form1, New LabelEditEventArgs(idx))
        Quietly(Sub() Run(F.Form1, "ListView2_AfterLabelEdit", F.Form1, New LabelEditEventArgs(idx, "r2.txt")))
        Assert.True(File.Exists(OnServer("r2.txt")))
        ' keep.txt is still there, so the selected item was not renamed.
        Assert.True(File.Exists(OnServer("keep.txt")))
        Assert.Contains("r2.txt", Names(F.Form1.ListView2))
    End Sub

    <Fact>
    Public Sub Rename_in_the_local_folder()
        File.WriteAllText(Path.Combine(local, "l1.txt"), "l")
        Login()
        Dim idx = Array.IndexOf(Names(F.Form1.ListView1), "l1.txt")
        Run(F.Form1, "ListView1_BeforeLabelEdit", F.Form1, New LabelEditEventArgs(idx))
        ' The new label from the edit becomes the local file's new name.
        Quietly(Sub() Run(F.Form1, "ListView1_AfterLabelEdit", F.Form1, New LabelEditEventArgs(idx, "l2.txt")))
        Assert.True(File.Exists(Path.Combine(local, "l2.txt")))
        Assert.False(File.Exists(Path.Combine(local, "l1.txt")))
    End Sub

    <Fact>
    Public Sub New_folder_is_made_on_the_server_and_in_the_local_folder()
        Login()
        ' Server pane first, then local; each pass answers the folder-name dialog with "made" plus
        ' the pane number.
        For Each p In {"2", "1"}
            Pane(p)
            Using t = WhenShown(Of JALMETEC.Form4)(Sub(d)
                                                         d.TextBox1.Text = "made" & p
                                                         Click(d.Button1)
                                                         ' Closed here as well, so the modal loop ends even
                                                         ' if Button1 leaves the dialog open.
                                                         d.Close()
                                                     End Sub)
                Quietly(Sub() Run(F.Form1, "NeuerOrdnerToolStripMenuItem_Click", F.Form1, EventArgs.Empty))
            End Using
        Next
        Assert.True(Directory.Exists(OnServer("made2")))
        Assert.Contains("made2", Names(F.Form1.ListView2))
        Assert.True(Directory.Exists(Path.Combine(local, "made1")))
        Assert.Contains("made1", Names(F.Form1.ListView1))
    End Sub

    <Fact>
    Public Sub View_and_edit_hand_a_local_file_to_OCEdit()
        ' stand is not Nothing only when Helper wrote a script, and only then is it deleted in
        ' Finally.
        Dim stand = Helper("OCEdit.exe")
        File.WriteAllText(Path.Combine(local, "note.txt"), "n")
        Try
            Login()
            SelectOnly(F.Form1.ListView1, "note.txt")
            Run(F.Form1, "BetrachtenToolStripMenuItem_Click", F.Form1, EventArgs.Empty)
            ' Viewing passes the file path with "/v" appended; Started also ends the process it
            ' finds.
            Assert.Contains("OCEdit.exe " & local & "/note.txt/v", Started(local & "/note.txt/v"))
            Run(F.Form1, "BearbeitenToolStripMenuItem_Click", F.Form1, EventArgs.Empty)
            ' Editing passes the path without "/v", so a space follows it in the command line.
            Assert.Contains("OCEdit.exe " & local & "/note.txt ", Started(local & "/note.txt "))
        Finally
            If stand IsNot Nothing Then File.Delete(stand)
        End Try
    End Sub

    <Fact>
    Public Sub View_of_a_server_file_downloads_it_to_the_temp_folder_for_OCEdit()
        Dim stand = Helper("OCEdit.exe")
        ' A unique name, so Started's fragment can match only the process of this test.
        Dim name = "sv-" & Guid.NewGuid().ToString("N") & ".txt"
        File.WriteAllText(OnServer(name), "seen")
        Try
            Login()
            Pane("2")
            SelectOnly(F.Form1.ListView2, name)
            Run(F.Form1, "BetrachtenToolStripMenuItem_Click", F.Form1, EventArgs.Empty)
            Assert.Contains("OCEdit.exe ", Started(name & "/v"))
            ' The server file is first downloaded into Temp under its own name, and that copy is
            ' what gets handed over.
            Assert.Equal("seen", File.ReadAllText(Path.Combine(FileIO.SpecialDirectories.Temp, name)))
        Finally
            ' The downloaded copy is removed whether the test passed or not.
            File.Delete(Path.Combine(FileIO.SpecialDirectories.Temp, name))
            If stand IsNot Nothing Then File.Delete(stand)
        End Try
    End Sub

    <Fact>
    Public Sub Open_with_parameters_starts_the_program_with_them()
        Dim prog = Path.Combine(local, "prog.exe")
        ' The script writes the arguments it got into prog.exe.args, where the test reads them.
        Script(prog, "echo ""$@"" > """ & prog & ".args""")
        Login()
        SelectOnly(F.Form1.ListView1, "prog.exe")
        Using t = WhenShown(Of JALMETEC.Form8)(Sub(d)
                                                     ' Form8's TextBox1 takes the parameters; Button1
                                                     ' confirms them.
                                                     d.TextBox1.Text = "-a b"
                                                     Click(d.Button1)
                                                 End Sub)
            Run(F.Form1, "ÖffnenUndParameterÜbergebenToolStripMenuItem_Click", F.Form1, EventArgs.Empty)
        End Using
        ' The program runs separately, so the file is waited for for up to 10 s; if it is still
        ' missing, reading it fails the test.
        Dim until = DateTime.Now.AddSeconds(10)
        While Not File.Exists(prog & ".args") AndAlso DateTime.Now < until
            Threading.Thread.Sleep(100)
        End While
        Assert.Equal("-a b", File.ReadAllText(prog & ".args").Trim())
    End Sub

    <Fact>
    Public Sub Simplified_selection_turns_the_ticks_into_the_selection()
        File.WriteAllText(OnServer("pick.txt"), "p")
        Login()
        Pane("2")
        SelectOnly(F.Form1.ListView2, "tree")
        Dim before As String() = Nothing
        Using t = WhenShown(Of JALMETEC.Form9)(Sub(d)
                                                     ' The ticks the dialog opens with are recorded
                                                     ' before they are changed.
                                                     before = d.CheckedListBox1.CheckedItems.Cast(Of Object)().Select(Function(o) o.ToString()).ToArray()
                                                     For q = 0 To d.CheckedListBox1.Items.Count - 1
                                                         ' Only pick.txt stays ticked; Button2 confirms.
                                                         d.CheckedListBox1.SetItemChecked(q, d.CheckedListBox1.Items(q).ToString() = "pick.txt")
                                                     Next
                                                     Click(d.Button2)
                                                 End Sub)
            Run(F.Form1, "VereinfachteAuswahlToolStripMenuItem_Click", F.Form1, EventArgs.Empty)
        End Using
        ' The dialog starts with exactly the current selection ticked.
        Assert.Equal({"tree"}, before)
        ' After confirming, the list's selection is exactly the ticked items.
        Assert.Equal({"pick.txt"}, F.Form1.ListView2.SelectedItems.Cast(Of ListViewItem)().Select(Function(i) i.Text).ToArray())
    End Sub

    <Fact>
    Public Sub New_ZIP_archive_is_the_empty_template()
        Login()
        Run(F.Form1, "ZIPArchivToolStripMenuItem_Click", F.Form1, EventArgs.Empty)
        ' 22 bytes is a ZIP that holds only its end-of-central-directory record, i.e. an archive
        ' with no entries.
        Assert.Equal(22L, New FileInfo(Path.Combine(local, "Neues ZIP-Archiv.zip")).Length)
    End Sub

    <Fact>
    Public Sub ZIP_test_and_extract_hand_the_archive_to_OCCmpr()
        Dim stand = Helper("OCCmpr.exe")
        ' The "zip" file from bin becomes a.zip in the local folder.
        File.Copy(Path.Combine(BinDir, "zip"), Path.Combine(local, "a.zip"))
        Try
            Login()
            SelectOnly(F.Form1.ListView1, "a.zip")
            Run(F.Form1, "TestenToolStripMenuItem_Click", F.Form1, EventArgs.Empty)
            ' Before starting the helper, the archive path is written to ZIP_Pfad, where the
            ' helper can read it.
            Assert.Equal(local & "/a.zip", GetSetting(App, "Settings", "ZIP_Pfad"))
            Assert.NotEqual("", Started("OCCmpr.exe /test"))
            ' The folder dialog opens on the local folder; Ok there, and "No" (go on) to the note
            ' that the folder is not empty.
            Using t = WhenShown(Of Form)(Sub(d) Click(AllControls(d).OfType(Of Button)().First(Function(b) b.Text = "OK"))),
                  mb = AnswerMsgBoxes(DialogResult.No)
                Run(F.Form1, "EntpackenToolStripMenuItem_Click", F.Form1, EventArgs.Empty)
            End Using
            ' Extracting hands over source and destination through Temporary settings; the
            ' destination is the local folder with "\" appended.
            Assert.Equal(local & "/a.zip", GetSetting(App, "Temporary", "ZIP_Source"))
            Assert.Equal(local & "/\", GetSetting(App, "Temporary", "ZIP_Destination"))
            ' A second helper start, this time with /unzip.
            Assert.NotEqual("", Started("OCCmpr.exe /unzip"))
        Finally
            If stand IsNot Nothing Then File.Delete(stand)
        End Try
    End Sub

    <Fact>
    Public Sub Help_without_the_helper_program_does_not_end_the_program()
        Login()
        ' The test passes if the click returns without an exception, even though no help program
        ' is there to start.
        Run(F.Form1, "HilfeToolStripMenuItem_Click", F.Form1, EventArgs.Empty)
    End Sub
End Class
