Imports System.IO
Imports System.Reflection
Imports Xunit
Imports OCx64

' OC-all-CPUs.exe (002): the main window's jobs, run through Form1's own handlers. Programs that the code
' starts are caught by FakeDir/recorders: a started command is looked up in /proc and ended there.
Public Class OCx64Tests
    ''' <summary>
    ''' Registry application name for SaveSetting and GetSetting. It must be the one the program
    ''' uses, or tests would read and write a different store.
    ''' </summary>
    Private Const App = "Operation Center x64 Platform"
    ''' <summary>
    ''' FakeDir goes first on PATH for the whole process and is never taken off. Commands started by
    ''' name in any later test resolve to recorders here.
    ''' </summary>
    Private Shared ReadOnly FakeDir As String = Path.Combine(Path.GetTempPath(), "ocx64-fakes")
    Private Shared ReadOnly Root As String = Path.Combine(Path.GetTempPath(), "ocx64-files")
    ''' <summary>
    ''' Holds the Form1 instance already shown. After a test closes the window, the default instance
    ''' is a new object, so the identity check shows and prepares it again.
    ''' </summary>
    Private Shared Prepared As Form1

    Shared Sub New()
        Directory.CreateDirectory(FakeDir)
        Environment.SetEnvironmentVariable("PATH", FakeDir & ":" & Environment.GetEnvironmentVariable("PATH"))
        ' Linux file names are case-sensitive, so each spelling by which a command may be started
        ' gets its own recorder file.
        For Each n In {"explorer", "explorer.exe", "rundll32.exe", "RUNDLL32", "shutdown", "cmd.exe", "calc.exe", "powershell"}
            Recorder(Path.Combine(FakeDir, n))
        Next
        ' The suite's other programs: a recorder only where the real one is not built beside OC-all-CPUs.exe.
        For Each n In {"OC-all-CPUs-Ext.exe", "OCEdit.exe", "OCCmpr.exe", "LorriBex.exe", "JALMETEC.exe", "OCPreviewExt.exe", "OC-all-CPUs-A.exe", "OCFix.exe"}
            ' A built program in BinDir is never overwritten. Only missing ones get a recorder
            ' that sleeps for 20 seconds.
            If Not File.Exists(Path.Combine(BinDir, n)) Then Recorder(Path.Combine(BinDir, n))
        Next
        Directory.CreateDirectory(Root)
        SaveSetting(App, "Settings", "Welcome_Window", "1")
        SaveSetting(App, "Settings", "Day", "1")
        SaveSetting(App, "Settings", "LastDirectory", Root & "/")
        SaveSetting(App, "Settings", "LastDirectory0", Root & "/")
    End Sub

    Private Shared Sub Recorder(p As String)
        ' The sleep keeps the recorder's process alive longer than Started's 8-second wait, so its
        ' command line can still be read.
        File.WriteAllText(p, "#!/bin/sh" & vbLf & "sleep 20" & vbLf)
        Process.Start("chmod", "+x """ & p & """").WaitForExit()
    End Sub

    ' The main window as the program shows it, with the start-up dialogs (Timer6) left out.
    Private Shared Function MainForm() As Form1
        ' The identity check, unlike a Visible check, also skips forms that were hidden on purpose
        ' by a test. Only a new instance is shown and pumped again.
        Dim f = OCx64.My.MyProject.Forms.Form1
        If f IsNot Prepared Then
            f.Timer6.Enabled = False
            f.Show()
            Pump(300)
            Prepared = f
        End If
        Return f
    End Function

    ' Form2, the hidden form that holds the panes' locations, the active pane and WorkDir.
    Private Shared ReadOnly Property Res As Form2
        Get
            Return OCx64.My.MyProject.Forms.Form2
        End Get
    End Property

    Private Shared Sub Pump(ms As Integer)
        ' Handles messages for at least ms milliseconds. The body runs once before the check, so
        ' Pump(0) still does one round.
        Dim until = DateTime.Now.AddMilliseconds(ms)
        Do
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop While DateTime.Now < until
    End Sub

    ' Waits (pumping messages) for a started process whose command line holds every part; ends it, returns its command line.
    Private Shared Function Started(ParamArray parts() As String) As String
        ' Fixed 8-second limit. Processes the code starts from timers get that long to appear.
        Dim until = DateTime.Now.AddSeconds(8)
        Do
            For Each d In Directory.GetDirectories("/proc")
                Dim cmd As String = Nothing
                Try
                    ' NUL separators become spaces. Entries that cannot be read, such as processes
                    ' that ended in the meantime, are skipped.
                    cmd = File.ReadAllText(Path.Combine(d, "cmdline")).Replace(ChrW(0), " ")
                Catch
                End Try
                ' Every part must occur in the command line, ignoring case. This test process is
                ' excluded by its id.
                If cmd IsNot Nothing AndAlso Path.GetFileName(d) <> Process.GetCurrentProcess().Id.ToString() AndAlso parts.All(Function(p) cmd.IndexOf(p, StringComparison.OrdinalIgnoreCase) >= 0) Then
                    Try
                        ' The match is ended so that it does not linger or match in a later test.
                        ' A failed Kill still returns the command line.
                        Process.GetProcessById(CInt(Path.GetFileName(d))).Kill()
                    Catch
                    End Try
                    Return cmd
                End If
            Next
            ' Pumping between scans lets the form's own timers and events start the process being
            ' waited for.
            Pump(100)
        Loop While DateTime.Now < until
        Return Nothing
    End Function

    ' Acts on each form of type T that is open, from a timer, while the calling code waits in a dialog.
    Private Shared Function OnForm(Of T As Form)(act As Action(Of T)) As Timer
        ' The tick runs on the UI thread and keeps firing while a modal dialog runs its own
        ' message loop. The caller's Using block stops it.
        Dim tm As New Timer With {.Interval = 250}
        AddHandler tm.Tick, Sub()
                                ' OpenForms is copied first, because act may close forms while
                                ' they are being enumerated.
                                For Each f In Application.OpenForms.OfType(Of T)().ToList()
                                    If f.Visible Then act(f)
                                Next
                            End Sub
        tm.Start()
        Return tm
    End Function

    ' A new folder with the given files and a "sub" folder, as the code writes paths ("\tmp\...\", which MONO_IOMAP=all maps).
    Private Shared Function Folder(ParamArray files() As String) As String
        Dim d = Path.Combine(Root, Guid.NewGuid().ToString("N"))
        ' Every folder also gets an empty "sub" folder. That gives each listing a subfolder to
        ' open, go up from, copy or delete.
        Directory.CreateDirectory(Path.Combine(d, "sub"))
        For Each n In files
            File.WriteAllText(Path.Combine(d, n), "content of " & n)
        Next
        ' Example: "/tmp/ocx64-files/ab12" becomes "\tmp\ocx64-files\ab12\".
        Return d.Replace("/", "\") & "\"
    End Function

    ' Lists dir in the given pane and selects the named items there.
    Private Shared Function Pane(n As Integer, dir As String, ParamArray sel() As String) As ListView
        Dim f = MainForm()
        ' n picks the pane. 2 means the right pane's Location_b and ListView2, and any other value
        ' means the left pane's Location and ListView1. Fenster tells EinlesenLokal which pane to
        ' read and is written again after the selection.
        Res.Fenster.Text = n.ToString()
        If n = 2 Then Res.Location_b.Text = dir Else Res.Location.Text = dir
        f.EinlesenLokal()
        Dim lv = If(n = 2, f.ListView2, f.ListView1)
        For Each it As ListViewItem In lv.Items
            ' Each item is assigned, so items not named in sel are deselected and earlier
            ' selections do not carry over.
            it.Selected = sel.Contains(it.Text)
        Next
        Res.Fenster.Text = n.ToString()
        Return lv
    End Function

    Private Shared Function Names(lv As ListView) As String()
        ' Item texts in list order. Tests check with Contains, so their order does not matter.
        Return lv.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text).ToArray()
    End Function

    Private Shared Sub Raise(target As Object, method As String, e As EventArgs)
        ' Calls a control's non-public On… method to simulate input. The overload is chosen by the
        ' exact runtime type of e. If no such method exists, GetMethod returns Nothing and Invoke
        ' throws.
        target.GetType().GetMethod(method, BindingFlags.Instance Or BindingFlags.NonPublic, Nothing, {e.GetType()}, Nothing).Invoke(target, {e})
    End Sub

    ' ReadReg while the started program may be writing the file.
    Private Shared Function Reg(home As String, section As String, key As String) As String
        ' Any failure, such as the file being half written, becomes Nothing. A polling condition
        ' that compares the result is then simply false instead of throwing.
        Try
            Return ReadReg(home, section, key)
        Catch
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Left button, one click, at (1,1), with no wheel movement. It is shared by every simulated
    ''' mouse-down.
    ''' </summary>
    Private Shared ReadOnly LeftDown As New MouseEventArgs(MouseButtons.Left, 1, 1, 1, 0)

    ' --- start and quit ---

    <Fact>
    Public Sub Start_shows_the_window_lists_LastDirectory_and_reaches_the_trial_step()
        ' The program runs as its own process with a new HOME. Settings are seeded into that
        ' home's store, not into this process's store.
        Dim home = NewHome()
        Dim dir = Folder("one.txt")
        SeedReg(home, "Settings", "LastDirectory", dir)
        SeedReg(home, "Settings", "LastDirectory0", dir & "sub/")
        SeedReg(home, "Settings", "Welcome_Window", "1")
        SeedReg(home, "Settings", "Day", "1")
        ' The trial dialog (Form39) raises the day counter: the licence step runs after the panes are read.
        Assert.True(RunExe(home, "OC-all-CPUs.exe", "", 60, Function() Reg(home, "Settings", "Day") = "2"))
        ' Boot/Dir is expected to be BinDir with a trailing backslash.
        Assert.Equal(BinDir & "\", ReadReg(home, "Boot", "Dir"))
        Assert.True(Directory.Exists(Path.Combine(UserDir(home), "ZIP")))
    End Sub

    ' loadDesign saves the colours it applied: Sandstein's window colour is (252, 251, 250).
    <Fact>
    Public Sub The_stored_design_is_applied_at_start()
        Dim home = NewHome()
        SeedReg(home, "Settings", "Welcome_Window", "1")
        SeedReg(home, "Settings", "Day", "1")
        SeedReg(home, "Settings", "Design", "Sandstein")
        ' RunExe's result is not checked here. The assert reads the setting again after the run
        ' has ended.
        RunExe(home, "OC-all-CPUs.exe", "", 60, Function() Reg(home, "Settings", "gui_colorR") = "252")
        Assert.Equal("252", Reg(home, "Settings", "gui_colorR"))
    End Sub

    <Fact>
    Public Sub Quit_runs_Ende_once_and_saves_the_window_state()
        Dim f = MainForm()
        ' Full_Screen is emptied first, so the "0" found afterwards must have been written while
        ' quitting.
        SaveSetting(App, "Settings", "Full_Screen", "")
        SaveSetting(App, "Settings", "Longer_Timeout", "9")
        f.BeendenToolStripMenuItem1.PerformClick()
        Pump(300)
        ' The window is disposed after quitting. The next MainForm call then sees a new default
        ' instance and prepares it.
        Assert.True(f.IsDisposed)
        Assert.Equal("0", GetSetting(App, "Settings", "Full_Screen", ""))
    End Sub

    ' --- X-01 browsing ---

    <Fact>
    Public Sub Browse_lists_a_folder_goes_up_and_back_through_the_history()
        Dim dir = Folder("a.txt", "b.txt")
        ' The pane starts in sub, so going up must land on dir itself.
        Dim lv = Pane(1, dir & "sub\")
        Dim f = MainForm()
        f.ÜbergeordneterOrdnerToolStripMenuItem.PerformClick()
        Assert.Equal(dir, Res.Location.Text)
        Assert.Contains("a.txt", Names(lv))
        Assert.Contains("sub", Names(lv))
        ' openVerlauf goes straight to the given path. The "sub" listing holds no a.txt.
        f.openVerlauf(dir & "sub\")
        Assert.Equal(dir & "sub\", Res.Location.Text)
        Assert.DoesNotContain("a.txt", Names(lv))
        f.DokumenteToolStripMenuItem.PerformClick()
        ' The documents folder is expected with a backslash appended.
        Assert.Equal(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\", Res.Location.Text)
    End Sub

    <Fact>
    Public Sub Going_up_from_a_Linux_path_reaches_the_parent()
        ' Here the path keeps "/" separators throughout, so going up must handle a path with no
        ' backslashes at all.
        Dim dir = Folder().Replace("\", "/")
        Dim f = MainForm()
        Pane(1, dir & "sub/")
        f.ÜbergeordneterOrdnerToolStripMenuItem.PerformClick()
        Assert.Equal(dir, Res.Location.Text)
        Pane(1, dir & "sub/")
        ' Backspace in the left list goes up one folder.
        Raise(f.ListView1, "OnKeyDown", New KeyEventArgs(Keys.Back))
        Assert.Equal(dir, Res.Location.Text)
        ' The ".." entry is selected in the right pane, and a double click on it must open the
        ' parent there.
        Pane(2, dir & "sub/", "..")
        Raise(f.ListView2, "OnDoubleClick", EventArgs.Empty)
        Assert.Equal(dir, Res.Location_b.Text)
    End Sub

    <Fact>
    Public Sub Go_to_offers_up_and_root_in_a_subfolder_of_a_Linux_path_and_not_at_its_root()
        Dim dir = Folder().Replace("\", "/")
        Dim f = MainForm()
        ' At "/" there is no folder to go up to, so the root entry is expected to be disabled.
        Pane(1, "/")
        ' ShowDropDown raises the menu's opening, and the item states are worked out then.
        f.WechselnZuToolStripMenuItem.ShowDropDown()
        Assert.False(f.StammordnerToolStripMenuItem.Enabled)
        f.WechselnZuToolStripMenuItem.HideDropDown()
        ' A "/" path with a backslash appended, as opening a folder produces it.
        Pane(1, dir & "sub\")
        f.WechselnZuToolStripMenuItem.ShowDropDown()
        Assert.True(f.ÜbergeordneterOrdnerToolStripMenuItem.Enabled)
        f.ÜbergeordneterOrdnerToolStripMenuItem.PerformClick()
        Assert.Equal(dir, Res.Location.Text)
        f.StammordnerToolStripMenuItem.PerformClick()
        Assert.Equal("/", Res.Location.Text)
    End Sub

    <Fact>
    Public Sub Selecting_in_the_left_pane_shows_the_quick_view()
        Dim dir = Folder("note.txt")
        Dim f = MainForm()
        Dim lv = Pane(1, dir, "note.txt")
        ' The wait gives the selection's event path time to update the quick view before its text
        ' is checked.
        Pump(1500)
        Assert.Contains("content of note.txt", f.RichTextBox1.Text)
    End Sub

    ' --- X-02 tabs ---

    <Fact>
    Public Sub A_second_tab_keeps_its_own_folder_in_the_left_pane()
        Dim a = Folder("a.txt"), b = Folder("b.txt")
        Dim f = MainForm()
        Dim lv = Pane(1, a)
        ' A click on the first tab is expected to make Tab1b visible. Pane(1, b) then changes the
        ' folder shown under that new tab.
        Raise(f.Tab1, "OnMouseDown", LeftDown)
        Assert.True(f.Tab1b.Visible)
        Pane(1, b)
        ' Going back to the first tab must restore folder a and list it again.
        Raise(f.Tab1, "OnMouseDown", LeftDown)
        Assert.Equal(a, Res.Location.Text)
        Assert.Contains("a.txt", Names(lv))
        Raise(f.Tab1b, "OnMouseDown", LeftDown)
        Assert.Equal(b, Res.Location.Text)
        Assert.Contains("b.txt", Names(lv))
        f.TabschließenToolStripMenuItem.PerformClick()
        ' When the tab is closed, the first tab's text becomes "Tab +" again.
        Assert.Equal("Tab +", f.Tab1.Text)
    End Sub

    ' --- X-18 bookmarks ---

    Private Shared Sub WriteBookmark(name As String, target As String)
        ' The check number is 12 plus the sum of the character codes of dat, and dat includes both
        ' name and target. Any change to the target in the file therefore no longer fits the
        ' number.
        Dim dat = "000080300000005760000932j" & target & Strings.Left(target, 11) & "604339000" & name & "0400021700800"
        Dim sum = 12 + dat.Sum(Function(c) AscW(c))
        ' The file is written to WorkDir as <name>.Bookmark, holding the target on one line and
        ' the check number on the next.
        File.WriteAllText(Res.WorkDir.Text & name & ".Bookmark", target & vbCrLf & sum.ToString())
    End Sub

    <Fact>
    Public Sub A_bookmark_button_opens_its_folder_in_the_active_pane()
        Dim dir = Folder("x.txt")
        Dim f = MainForm()
        ' Three bookmarks all lead to dir, so whichever of them Fav1 shows, it opens dir.
        For i = 1 To 3
            WriteBookmark("bm" & i, dir)
        Next
        f.EinlesenFavoriten()
        ' The pane starts in Root, so a change of location after the click can be seen.
        Pane(1, Root & "/")
        f.Fav1.PerformClick()
        Assert.Equal(dir, Res.Location.Text)
        Assert.Contains("x.txt", Names(f.ListView1))
    End Sub

    <Fact>
    Public Sub A_bookmark_of_a_Linux_path_opens_it_as_it_stands_so_going_up_leaves_it()
        Dim dir = Folder().Replace("\", "/")
        Dim f = MainForm()
        WriteBookmark("MeinL", dir)
        Pane(1, Root & "/")
        f.openFav("MeinL")
        Assert.Equal(dir, Res.Location.Text)
        ' The target was kept as written, with "/", so going up removes one folder and gives Root
        ' & "/".
        f.ÜbergeordneterOrdnerToolStripMenuItem.PerformClick()
        Assert.Equal(Root & "/", Res.Location.Text)
    End Sub

    <Fact>
    Public Sub A_manipulated_bookmark_is_refused()
        Dim f = MainForm()
        WriteBookmark("bad", "/tmp/")
        ' Appending "1" extends the check number by a digit, for example 4321 becomes 43211, so it
        ' no longer fits the target.
        File.AppendAllText(Res.WorkDir.Text & "bad.Bookmark", "1")
        Pane(1, Root & "/")
        Dim seen As New List(Of String)
        Using AnswerMsgBoxes(DialogResult.OK, seen)
            f.openFav("bad")
        End Using
        Assert.Equal(Root & "/", Res.Location.Text)
        ' The refusal shows exactly one message, and the pane stays where it was.
        Assert.Equal("OK Lesezeichen", Assert.Single(seen))
    End Sub

    <Fact>
    Public Sub An_ftp_bookmark_hands_the_address_to_JALMETEC()
        Dim f = MainForm()
        WriteBookmark("ftp", "ftp://example.org/pub/")
        f.openFav("ftp")
        ' The ftp address must appear in JALMETEC's command line.
        Assert.NotNull(Started("JALMETEC.exe", "ftp://example.org/pub/"))
    End Sub

    <Fact>
    Public Sub Manage_bookmarks_opens_the_bar_where_Del_removes_one()
        Dim f = MainForm()
        WriteBookmark("gone", "/tmp/")
        ' The bookmark written just before must be in the list, so First finds it.
        f.LesezeichenVerwaltenToolStripButton.PerformClick()
        Assert.True(f.LesezeichenAnwendungenToolStripMenuItem.Checked)
        Dim it = f.ListView3.Items.Cast(Of ListViewItem)().First(Function(i) i.Text = "gone")
        it.Selected = True
        Using AnswerMsgBoxes(DialogResult.Yes)
            ' Delete in the bookmark list asks first, and the question is answered Yes.
            Raise(f.ListView3, "OnKeyDown", New KeyEventArgs(Keys.Delete))
        End Using
        Assert.False(File.Exists(Res.WorkDir.Text & "gone.Bookmark"))
        Assert.DoesNotContain(f.ListView3.Items.Cast(Of ListViewItem)(), Function(i) i.Text = "gone")
    End Sub
    ' --- X-03 layout, X-04 quick view ---

    <Fact>
    Public Sub Hiding_the_second_window_is_saved()
        Dim f = MainForm()
        ' The item is made checked first, so the next click hides the second pane and stores "0".
        ' The click after that shows it again and stores "1".
        If Not f.ZweitesDateifensterToolStripMenuItem1.Checked Then f.ZweitesDateifensterToolStripMenuItem1.PerformClick()
        f.ZweitesDateifensterToolStripMenuItem1.PerformClick()
        Assert.Equal("0", GetSetting(App, "Settings", "2nd", ""))
        f.ZweitesDateifensterToolStripMenuItem1.PerformClick()
        Assert.Equal("1", GetSetting(App, "Settings", "2nd", ""))
        Assert.True(f.Dateifenster2.Visible)
    End Sub

    ' --- X-05 open / run, X-06 view / edit ---

    <Fact>
    Public Sub Run_as_administrator_runs_the_file_through_the_admin_helper()
        Dim dir = Folder()
        Dim marker = Path.Combine(Root, Guid.NewGuid().ToString("N"))
        ' The .bat file holds a shell script that creates marker. The file existing proves the
        ' script ran.
        File.WriteAllText(dir & "tool.bat", "#!/bin/sh" & vbLf & "touch '" & marker & "'" & vbLf)
        Process.Start("chmod", "+x """ & dir.Replace("\", "/") & "tool.bat""").WaitForExit()
        Dim f = MainForm()
        ' The entry is shown for .exe and .bat files; the .bat here is a shell script.
        Pane(1, dir, "tool.bat")
        ' explorer.exe opens the helper exe it is given, as Windows does; the helper is the real one in bin/.
        Dim explorer = Path.Combine(FakeDir, "explorer.exe")
        ' For this test only, the explorer.exe recorder is replaced by a script that runs its
        ' first argument under mono. Finally writes the recorder back, so later tests see it
        ' again.
        File.WriteAllText(explorer, "#!/bin/sh" & vbLf & "exec mono ""$1""" & vbLf)
        ' LinkAllUsersData returns an action that undoes what it set up. Finally calls that action
        ' whether or not the marker appears.
        Dim unlink = LinkAllUsersData()
        Try
            f.AlsAdministratorAusführenToolStripMenuItem.PerformClick()
            Dim until = DateTime.Now.AddSeconds(20)
            ' Waits up to 20 seconds for the script to create the marker, pumping messages
            ' meanwhile.
            Do Until File.Exists(marker) OrElse DateTime.Now > until
                Pump(100)
            Loop
        Finally
            unlink()
            Recorder(explorer)
        End Try
        Assert.True(File.Exists(marker))
        ' The temporary file in the all-users data folder must be gone after the run.
        Assert.False(File.Exists(Path.Combine(AllUsersData(), "~exec_as_admin.tmp")))
    End Sub

    <Fact>
    Public Sub Viewing_a_text_file_hands_it_to_OCEdit_read_only()
        Dim dir = Folder("read.txt")
        Dim f = MainForm()
        Pane(1, dir, "read.txt")
        ' Betrachten("") works on the selection. OCEdit's command line is expected to hold the
        ' path followed directly by "/v".
        f.Betrachten("")
        Assert.NotNull(Started("OCEdit.exe", dir & "read.txt/v"))
    End Sub

    ' A file that does not decode opens no viewer, rather than the previous picture under its name.
    <Fact>
    Public Sub Viewing_an_image_opens_the_viewer_and_a_broken_one_none()
        Dim dir = Folder("broken.bmp")
        Using b As New Bitmap(30, 20)
            b.Save(dir.Replace("\", "/") & "good.bmp", Imaging.ImageFormat.Bmp)
        End Using
        Dim shown As New List(Of String)
        Using OnForm(Of Form47)(Sub(d)
                                    ' Records the first word of the viewer's title and the image
                                    ' width. "good.bmp 30" identifies the picture that was shown.
                                    shown.Add(d.Text.Split(" "c)(0) & " " & d.PictureBox1.Image.Width)
                                    d.Close()
                                End Sub)
            MainForm().Betrachten(dir & "good.bmp")
            MainForm().Betrachten(dir & "broken.bmp")
        End Using
        ' Only one entry is expected. The broken bitmap adds none, not even one with the good
        ' picture's width.
        Assert.Equal({"good.bmp 30"}, shown)
    End Sub

    ' --- X-07 copy, X-08 delete, X-09 secure delete ---

    <Fact>
    Public Sub Copy_puts_the_selection_into_the_other_pane()
        Dim src = Folder("c1.txt", "c2.txt"), dst = Folder()
        Dim f = MainForm()
        Pane(2, dst)
        ' Both c1.txt and the "sub" folder are selected, while c2.txt is left out.
        Pane(1, src, "c1.txt", "sub")
        Using OnForm(Of Form41)(Sub(d)
                                    ' Form41 gets the destination path with "/" separators before
                                    ' it is confirmed.
                                    d.TextBox1.Text = dst.Replace("\", "/")
                                    d.Button1.PerformClick()
                                End Sub)
            f.Kopieren()
        End Using
        Assert.True(File.Exists(dst & "c1.txt"))
        Assert.True(Directory.Exists(dst & "sub"))
        Assert.False(File.Exists(dst & "c2.txt"))
        ' The source file must still be there afterwards, so this is a copy and not a move.
        Assert.True(File.Exists(src & "c1.txt"))
    End Sub

    <Fact>
    Public Sub Delete_asks_then_removes_the_selection()
        Dim dir = Folder("d1.txt", "d2.txt")
        Dim f = MainForm()
        Pane(1, dir, "d1.txt")
        ' A mouse-down on the delete button shows Form7. Clicking its Button1 confirms the
        ' deletion.
        Using OnForm(Of Form7)(Sub(d) d.Button1.PerformClick())
            Raise(f.ToolStripButton3, "OnMouseDown", LeftDown)
        End Using
        Assert.False(File.Exists(dir & "d1.txt"))
        Assert.True(File.Exists(dir & "d2.txt"))
    End Sub

    <Fact>
    Public Sub Secure_delete_removes_the_file()
        Dim dir = Folder("s1.txt")
        Dim f = MainForm()
        Pane(1, dir, "s1.txt")
        ' Secure delete shows both a message box, answered Yes, and Form48, which is confirmed by
        ' its Button1.
        Using answer = AnswerMsgBoxes(DialogResult.Yes)
            Using OnForm(Of Form48)(Sub(d) d.Button1.PerformClick())
                f.SicherLöschen()
            End Using
        End Using
        Assert.False(File.Exists(dir & "s1.txt"))
    End Sub

    <Fact>
    Public Sub Delete_and_secure_delete_work_in_a_Linux_path_and_after_opening_a_folder()
        ' "/.../" as the README gives it, then "/.../L\" as opening L makes it; each "sub" holds a deeper folder.
        Dim dir = Folder("s3.txt").Replace("\", "/")
        ' Each "sub" holds a folder with a file inside, so deleting "sub" must remove a tree that
        ' is not empty.
        For Each d In {dir & "sub/deeper/", dir & "L/sub/deeper/"}
            Directory.CreateDirectory(d)
            File.WriteAllText(d & "x.txt", "x")
        Next
        Dim f = MainForm()
        ' The code's "could not be deleted" message is answered, so that a fault fails the asserts.
        Using answer = AnswerMsgBoxes(DialogResult.Yes)
            Using OnForm(Of Form7)(Sub(d) d.Button1.PerformClick())
                Pane(1, dir, "sub")
                Raise(f.ToolStripButton3, "OnMouseDown", LeftDown)
                Assert.False(Directory.Exists(dir & "sub"))
                Pane(1, dir, "L")
                ' A double click on the selected L folder opens it, and the location becomes
                ' "/…/L\" with a backslash at the end.
                Raise(f.ListView1, "OnDoubleClick", EventArgs.Empty)
                Assert.Equal(dir & "L\", Res.Location.Text)
                ' The listing is read again from the location exactly as the code left it, with
                ' mixed separators.
                Pane(1, Res.Location.Text, "sub")
                Raise(f.ToolStripButton3, "OnMouseDown", LeftDown)
                Assert.False(Directory.Exists(dir & "L/sub"))
            End Using
            Pane(1, dir, "s3.txt")
            Using OnForm(Of Form48)(Sub(d) d.Button1.PerformClick())
                f.SicherLöschen()
            End Using
        End Using
        Assert.False(File.Exists(dir & "s3.txt"))
    End Sub

    ' --- X-10 rename, X-11 attributes, X-12 new ---

    <Fact>
    Public Sub New_folder_is_created_in_the_active_pane()
        Dim dir = Folder()
        Dim f = MainForm()
        Pane(1, dir)
        ' Form40 receives the new folder name "made" and is confirmed.
        Using OnForm(Of Form40)(Sub(d)
                                    d.TextBox1.Text = "made"
                                    d.Button1.PerformClick()
                                End Sub)
            f.OrdnerToolStripMenuItem1.PerformClick()
        End Using
        Assert.True(Directory.Exists(dir & "made"))
    End Sub

    <Fact>
    Public Sub Attributes_set_read_only()
        Dim dir = Folder("ro.txt")
        Dim f = MainForm()
        Pane(1, dir, "ro.txt")
        ' Form17's CheckBox1 is ticked before it is confirmed, and the file must end up read-only.
        Using OnForm(Of Form17)(Sub(d)
                                    d.CheckBox1.Checked = True
                                    d.Button1.PerformClick()
                                End Sub)
            f.AttributeÄndernToolStripMenuItem1.PerformClick()
        End Using
        Assert.True(New FileInfo(dir & "ro.txt").IsReadOnly)
    End Sub

    ' --- X-13 ZIP, X-14 selection ---

    <Fact>
    Public Sub Testing_a_ZIP_hands_the_path_to_OCCmpr()
        Dim f = MainForm()
        ' testZIP must store the path under Settings/ZIP_Pfad as given and start OCCmpr with
        ' /test.
        f.testZIP("/tmp/x.zip")
        Assert.Equal("/tmp/x.zip", GetSetting(App, "Settings", "ZIP_Pfad", ""))
        Assert.NotNull(Started("OCCmpr.exe", "/test"))
    End Sub

    <Fact>
    Public Sub Select_all_invert_and_select_group()
        Dim dir = Folder("g1.txt", "g2.log")
        Dim f = MainForm()
        Dim lv = Pane(1, dir)
        f.ToolStripButton25.PerformClick()
        ' Selecting all leaves exactly one listed item unselected, so the expected count is the
        ' item count minus one.
        Assert.Equal(lv.Items.Count - 1, lv.SelectedItems.Count)
        f.ToolStripButton26.PerformClick()
        Assert.Equal(0, lv.SelectedItems.Count)
        ' The wildcard "*.txt" entered in Form4 must select only g1.txt.
        Using OnForm(Of Form4)(Sub(d)
                                   d.TextBox1.Text = "*.txt"
                                   d.Button1.PerformClick()
                               End Sub)
            f.ToolStripButton23.PerformClick()
        End Using
        Assert.Equal("g1.txt", Assert.Single(lv.SelectedItems.Cast(Of ListViewItem)()).Text)
        ' Same extension: a name that ends in a dot has none, so nothing else is selected.
        lv = Pane(1, Folder("e1.", "e2."), "e1.")
        ' The button is enabled by hand before the click.
        f.ToolStripButton36.Enabled = True
        f.ToolStripButton36.PerformClick()
        ' Neither "e1." nor "e2." has an extension, so selecting by extension leaves only the item
        ' that was already selected.
        Assert.Equal("e1.", Assert.Single(lv.SelectedItems.Cast(Of ListViewItem)()).Text)
    End Sub

    <Fact>
    Public Sub Toolbar_buttons_show_their_panels()
        Dim f = MainForm()
        Pane(1, Folder())
        Dim shown = {f.MainMenu, f.SearchMenu, f.FavMenu}
        Dim buttons = {f.ToolStripButton14, f.ToolStripButton2, f.ToolStripButton21}
        For i = 0 To 2
            ' A click on the strip, with the focus away from the list, as a user's click after typing a command.
            f.ToolStripTextBox1.Focus()
            ' The point lies 5 pixels inside the button's bounds. The mouse-move comes first so
            ' that the strip knows which item is under the pointer when the mouse goes down.
            Dim at As New MouseEventArgs(MouseButtons.Left, 1, buttons(i).Bounds.X + 5, buttons(i).Bounds.Y + 5, 0)
            Raise(f.ToolStrip1, "OnMouseMove", at)
            Raise(f.ToolStrip1, "OnMouseDown", at)
            Assert.True(shown(i).Visible, buttons(i).Text)
        Next
        ' hideMenus closes the panels again, so later tests start with them hidden.
        f.hideMenus()
    End Sub

    ' --- X-16 file info, X-17 tools in OC-all-CPUs-Ext ---

    <Fact>
    Public Sub Printing_a_file_list_hands_over_to_Ext_services()
        Dim dir = Folder("p.txt")
        Dim f = MainForm()
        Pane(1, dir, "p.txt")
        f.DateilisteToolStripMenuItem.PerformClick()
        ' The file-list print stores "3" under Temporary/services_param before Ext is started with
        ' /services.
        Assert.Equal("3", GetSetting(App, "Temporary", "services_param", ""))
        Assert.NotNull(Started("OC-all-CPUs-Ext.exe", "/services"))
    End Sub

    ' The converted docx replaces a ~print.rtf left from an earlier print.
    <Fact>
    Public Sub Printing_a_docx_hands_its_converted_text_to_Ext_services()
        Dim dir = DocxFolder()
        Dim f = MainForm()
        ' An older ~print.rtf is left in WorkDir first, so the assert proves that the print
        ' replaced it.
        File.WriteAllText(Res.WorkDir.Text & "~print.rtf", "{\rtf1 earlier print}")
        Pane(1, dir, "d.docx")
        f.Drucken()
        Assert.Contains("docx words", File.ReadAllText(Res.WorkDir.Text & "~print.rtf"))
        Assert.NotNull(Started("OC-all-CPUs-Ext.exe", "/services"))
    End Sub

    <Fact>
    Public Sub The_ASCII_table_starts_Ext_with_its_switch()
        Dim f = MainForm()
        f.ASCIICodeTabelleToolStripMenuItem.PerformClick()
        Assert.NotNull(Started("OC-all-CPUs-Ext.exe", "/ascii"))
    End Sub

    ' --- X-20 photos, X-21 online ---

    <Fact>
    Public Sub F9_hands_the_folder_to_LorriBex()
        Dim dir = Folder()
        Dim f = MainForm()
        Pane(1, dir)
        f.FotoverwaltungToolStripMenuItem.PerformClick()
        Assert.NotNull(Started("LorriBex.exe", dir))
    End Sub

    <Fact>
    Public Sub FTP_keeps_the_folder_and_starts_JALMETEC()
        Dim dir = Folder()
        Dim f = MainForm()
        Pane(1, dir)
        f.FTPToolStripMenuItem.PerformClick()
        Assert.Equal(dir, GetSetting(App, "Settings", "LastDirectory_FTP", ""))
        Assert.NotNull(Started("JALMETEC.exe"))
    End Sub

    ' --- X-22 execute box, X-23 session commands ---

    <Fact>
    Public Sub The_execute_box_opens_a_command_line_in_the_folder()
        Dim dir = Folder()
        Dim f = MainForm()
        Pane(1, dir)
        f.ToolStripTextBox1.Text = "cmd"
        f.Button1.PerformClick()
        ' The execute box writes ~runcmd.bat into WorkDir. It must change to the pane's folder,
        ' quoted, and then run cmd.
        Dim bat = File.ReadAllText(Res.WorkDir.Text & "~runcmd.bat")
        Assert.Contains("@chdir """ & dir & """", bat)
        Assert.Contains("@cmd", bat)
    End Sub

    <Fact>
    Public Sub Restart_and_lock_call_the_Windows_commands()
        Dim f = MainForm()
        ' Both commands resolve to recorders in FakeDir. Only their arguments are checked.
        f.NeuStartenToolStripMenuItem.PerformClick()
        Assert.NotNull(Started("shutdown", "/r /t 0"))
        f.ArbeitsstationsperrenToolStripMenuItem.PerformClick()
        Assert.NotNull(Started("rundll32.exe", "user32.dll,LockWorkStation"))
    End Sub

    ' --- X-24 plug-ins, X-25 options ---

    <Fact>
    Public Sub A_plug_in_appears_in_the_menu_and_gets_the_selection()
        Dim dir = Folder("pl.txt")
        ' The plug-in description is placed in the documents folder under App/Plug-Ins. Its fourth
        ' line points at a recorder in FakeDir.
        Dim plDir = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments), App, "Plug-Ins")
        Directory.CreateDirectory(plDir)
        Dim exe = Path.Combine(FakeDir, "plugin-exe")
        Recorder(exe)
        File.WriteAllLines(Path.Combine(plDir, "t.ocpl"), {"#Operation Center Plug-In/Platform x64", "Test", "Test Plug-In", exe, "menue_file=true", "", ""})
        Dim f = MainForm()
        f.LoadPlugins()
        Assert.Equal("Test Plug-In", f.PluginD1ToolStripMenuItem.Text)
        Pane(1, dir, "pl.txt")
        f.PluginD1ToolStripMenuItem.PerformClick()
        Assert.NotNull(Started("plugin-exe"))
        ' The transfer file in Temp must hold a header line, the folder, the selected file and an
        ' end line, in that order.
        Assert.Equal({"#Operation Center Plug-In/Platform x64 -- Information Transfer File", dir, "pl.txt", "#End_of_File"}, File.ReadAllLines(Path.Combine(plDir, "Temp", "t.tmp")))
    End Sub

    <Fact>
    Public Sub Options_save_the_internet_setting()
        Dim f = MainForm()
        ' Longer_Timeout starts at "0". The option chosen in Form25 must store "9".
        SaveSetting(App, "Settings", "Longer_Timeout", "0")
        Using OnForm(Of Form25)(Sub(d)
                                    ' The combo box text follows the UI language. Form2's lang "1"
                                    ' selects the English wording.
                                    d.ComboBox2.Text = If(Res.lang.Text = "1", "Disable Internet features", "Internet-Funktionen deaktivieren")
                                    d.Button1.PerformClick()
                                End Sub)
            f.OptionenToolStripMenuItem.PerformClick()
        End Using
        Assert.Equal("9", GetSetting(App, "Settings", "Longer_Timeout", ""))
    End Sub

    ' --- X-26 help, X-27 licence ---

    <Fact>
    Public Sub The_unlock_dialog_refuses_a_code_and_writes_no_licence()
        Dim d = OCx64.My.MyProject.Forms.Form36
        ' initForm runs before Show, and the code is then confirmed with Button1.
        d.initForm()
        d.Show()
        d.TextBox1.Text = "6400000008020400000000000105a"
        d.Button1.PerformClick()
        d.Close()
        ' An empty Boot/$$$ means no licence was written. A non-empty Label2 means a message was
        ' shown.
        Assert.Equal("", GetSetting(App, "Boot", "$$$", ""))
        Assert.NotEqual("", d.Label2.Text)
    End Sub

    <Fact>
    Public Sub After_the_trial_the_start_step_disables_the_paid_features()
        Dim f = MainForm()
        Try
            ' DeleteSetting throws when Day does not exist, and that case is ignored.
            DeleteSetting(App, "Settings", "Day")
        Catch
        End Try
        SaveSetting(App, "Settings", "Show_Intro", "0")
        SaveSetting(App, "Settings", "Wait_Updating", "2")
        SaveSetting(App, "Settings", "Longer_Timeout", "9")
        Using OnForm(Of Form39)(Sub(d)
                                    ' Form39's timers are stopped and it is made fully opaque
                                    ' before closing, so none of its own steps run on.
                                    d.Timer1.Enabled = False
                                    d.Timer3.Enabled = False
                                    d.Opacity = 1
                                    d.Close()
                                End Sub)
            Using AnswerMsgBoxes(DialogResult.OK)
                ' Enabling Timer6 runs the start step that MainForm had turned off. The 3-second
                ' pump gives it time, while message boxes are answered OK.
                f.Timer6.Enabled = True
                Pump(3000)
            End Using
        End Using
        ' After the start step the day counter is expected to read "23", with Duplizieren and
        ' Dateiinhalt off and Öffnen still on.
        Assert.Equal("23", GetSetting(App, "Settings", "Day", ""))
        Assert.False(f.DuplizierenToolStripMenuItem.Enabled)
        Assert.False(f.DateiinhaltToolStripMenuItem.Enabled)
        Assert.True(f.ÖffnenToolStripMenuItem.Enabled)
        ' Day is put back and the window closed. The next MainForm call then prepares a new
        ' instance with Timer6 off.
        SaveSetting(App, "Settings", "Day", "1")
        f.Close()
    End Sub
    ' --- X-10 rename, X-12 shortcut, X-15 descriptions, X-16 MD5 ---

    <Fact>
    Public Sub Renaming_in_the_list_renames_the_file()
        Dim dir = Folder("old.txt")
        Dim lv = Pane(1, dir, "old.txt")
        Dim i = lv.SelectedItems(0).Index
        ' The label edit is started and then ended with the new name "new.txt". The pump lets the
        ' rename finish.
        Raise(lv, "OnBeforeLabelEdit", New LabelEditEventArgs(i))
        Raise(lv, "OnAfterLabelEdit", New LabelEditEventArgs(i, "new.txt"))
        Pump(300)
        Assert.True(File.Exists(dir & "new.txt"))
        Assert.False(File.Exists(dir & "old.txt"))
    End Sub

    <Fact>
    Public Sub A_new_shortcut_goes_to_the_Windows_wizard_in_the_folder()
        Dim dir = Folder()
        Dim f = MainForm()
        Pane(1, dir)
        f.VerknüpfungToolStripMenuItem.PerformClick()
        ' rundll32's command line must hold the wizard call and a newlink.tmp path inside the
        ' pane's folder.
        Assert.NotNull(Started("rundll32.exe", "appwiz.cpl,NewLinkHere", dir & "newlink.tmp"))
    End Sub

    ' A file that does not decode leaves the wallpaper handed over before.
    <Fact>
    Public Sub Wallpaper_from_a_file_that_does_not_decode_keeps_the_last_one()
        Dim dir = Folder("broken.bmp")
        Dim f = MainForm()
        ' WorkDir already holds a wallpaper file. It must still exist after the broken bitmap is
        ' chosen.
        File.WriteAllText(Res.WorkDir.Text & "Operation Center Wallpaper.png", "last wallpaper")
        Pane(1, dir, "broken.bmp")
        f.taskselExec("Als Desktophintergrund")
        Assert.True(File.Exists(Res.WorkDir.Text & "Operation Center Wallpaper.png"))
    End Sub

    <Fact>
    Public Sub A_description_is_saved_beside_the_file()
        Dim dir = Folder("desc.txt", "gone.txt")
        File.WriteAllText(dir & "Descriptions.oc", "gone.txt" & vbCrLf & "old words" & vbCrLf)
        Dim f = MainForm()
        Pane(1, dir, "desc.txt")
        ' A file deleted elsewhere after the listing: its entry, the list's last, must not cost the list.
        File.Delete(dir & "gone.txt")
        ' Form24 receives the new description and is confirmed.
        Using OnForm(Of Form24)(Sub(d)
                                    d.TextBox1.Text = "my words"
                                    d.Button1.PerformClick()
                                End Sub)
            f.BeschreibungBearbeitenToolStripMenuItem.PerformClick()
        End Using
        Assert.Contains("my words", File.ReadAllText(dir & "Descriptions.oc"))
        ' The new entry for desc.txt and the old one for gone.txt must both be read back.
        Assert.Equal("my words", f.getDescrFromFile(dir, "desc.txt"))
        Assert.Equal("old words", f.getDescrFromFile(dir, "gone.txt"))
    End Sub

    <Fact>
    Public Sub MD5_of_the_selected_file_is_shown()
        Dim dir = Folder("h.txt")
        Dim f = MainForm()
        Pane(1, dir, "h.txt")
        Dim shown = ""
        Using OnForm(Of Form19)(Sub(d)
                                    ' Pump inside the tick gives Form19 half a second to fill in
                                    ' the hash before its text is taken.
                                    Pump(500)
                                    shown = d.TextBox1.Text
                                    d.Close()
                                End Sub)
            f.MD5ZeigenToolStripMenuItem.PerformClick()
        End Using
        ' The hash is computed here as hex without dashes and compared ignoring case, so upper or
        ' lower case output both pass.
        Dim md5 = BitConverter.ToString(Security.Cryptography.MD5.Create().ComputeHash(File.ReadAllBytes(dir & "h.txt"))).Replace("-", "")
        Assert.Contains(md5, shown, StringComparison.OrdinalIgnoreCase)
    End Sub

    ' --- X-19 drive tools, X-20 slide show, X-26 help ---

    <Fact>
    Public Sub Check_drive_passes_the_drive_to_Ext()
        Dim f = MainForm()
        Pane(1, Root & "/")
        f.PrüfenToolStripMenuItem.PerformClick()
        ' The check-drive call must pass the drive, for Root that is "/", right after the switch.
        Assert.NotNull(Started("OC-all-CPUs-Ext.exe", "/checkdrive/"))
    End Sub

    <Fact>
    Public Sub The_slide_show_lists_the_images_for_Ext()
        Dim dir = Folder("p1.jpg", "p2.png", "t.txt")
        Dim f = MainForm()
        Pane(1, dir)
        f.Diaschau()
        ' Only the two images are written, in listing order and with full paths. The .txt file is
        ' left out.
        Assert.Equal({dir & "p1.jpg", dir & "p2.png"}, File.ReadAllLines(Res.WorkDir.Text & "~slideshow.tmp"))
        Assert.NotNull(Started("OC-all-CPUs-Ext.exe", "/slideshow"))
    End Sub

    <Fact>
    Public Sub Help_starts_Ext_with_the_help_switch()
        Dim f = MainForm()
        f.OperationCenterHilfeToolStripMenuItem.PerformClick()
        Assert.NotNull(Started("OC-all-CPUs-Ext.exe", "/help"))
    End Sub
    <Fact>
    Public Sub Move_to_the_other_pane_moves_the_file()
        Dim src = Folder("m.txt"), dst = Folder()
        Dim f = MainForm()
        Pane(2, dst)
        Pane(1, src, "m.txt")
        f.moveToOtherWindow()
        Assert.True(File.Exists(dst & "m.txt"))
        Assert.False(File.Exists(src & "m.txt"))
    End Sub

    ' A folder holding d.docx, whose text is "docx words".
    Private Function DocxFolder() As String
        Dim dir = Folder()
        ' The archive holds only word/document.xml, with one run of text.
        Using z = IO.Compression.ZipFile.Open(dir & "d.docx", IO.Compression.ZipArchiveMode.Create)
            Using w As New StreamWriter(z.CreateEntry("word/document.xml").Open())
                w.Write("<w:document xmlns:w=""http://schemas.openxmlformats.org/wordprocessingml/2006/main""><w:body><w:p><w:r><w:t>docx words</w:t></w:r></w:p></w:body></w:document>")
            End Using
        End Using
        Return dir
    End Function

    <Fact>
    Public Sub A_docx_quick_view_goes_through_OCPreviewExt()
        Dim dir = DocxFolder()
        Dim f = MainForm()
        Pane(1, dir, "d.docx")
        f.Quickview(dir & "d.docx", 1)
        ' A recorder script starts with "#", so then only the hand-over to OCPreviewExt is
        ' checked. Otherwise the built program's preview text must show.
        If File.ReadAllBytes(Path.Combine(BinDir, "OCPreviewExt.exe"))(0) = AscW("#"c) Then
            Assert.NotNull(Started("OCPreviewExt.exe", "/xmldoc_preview"))
        Else
            Assert.Contains("docx words", f.RichTextBox1.Text)
        End If
    End Sub

    <Fact>
    Public Sub About_opens_and_fades_in()
        Dim f = MainForm()
        Dim seen = 0.0
        Using OnForm(Of Form55)(Sub(d)
                                    ' Pump inside the tick lets the fade run for 1.5 seconds
                                    ' before Opacity is read. Anything above 0.5 counts as faded
                                    ' in.
                                    Pump(1500)
                                    seen = d.Opacity
                                    d.Close()
                                End Sub)
            f.ÜberOperationCenterToolStripMenuItem.PerformClick()
        End Using
        Assert.True(seen > 0.5)
    End Sub

    <Fact>
    Public Sub A_new_file_opens_the_editor()
        Dim f = MainForm()
        f.DateiMitEditorToolStripMenuItem.PerformClick()
        Assert.NotNull(Started("OCEdit.exe"))
    End Sub
    <Fact>
    Public Sub Open_and_pass_parameters_asks_for_the_selected_file()
        Dim dir = Folder("tool.exe")
        Dim f = MainForm()
        Pane(1, dir, "tool.exe")
        Dim shown = ""
        Using OnForm(Of Form22)(Sub(d)
                                    shown = d.Label1.Text
                                    ' Label1 shows the selected file's full path. Button2 closes
                                    ' Form22.
                                    d.Button2.PerformClick()
                                End Sub)
            f.ÖffnenUndParameterÜbergebenToolStripMenuItem.PerformClick()
        End Using
        Assert.Equal(dir & "tool.exe", shown)
    End Sub
    <Fact>
    Public Sub Ctrl_N_opens_the_new_popup()
        Dim f = MainForm()
        f.NeuToolStripMenuItem1.PerformClick()
        ' Form15 is taken as its default instance and must be visible after the click.
        Dim d = OCx64.My.MyProject.Forms.Form15
        Assert.True(d.Visible)
        d.Close()
    End Sub
End Class
