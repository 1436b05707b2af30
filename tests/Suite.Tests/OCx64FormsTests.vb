Imports System.IO
Imports System.Threading
Imports Xunit
Imports OCx64

' The 25 dialogs of OC-all-CPUs.exe, each through its own code as Form1 opens it.
' All of them run on one UI thread, as the program's default instances do.
Public Class OCx64FormsTests
    ''' <summary>
    ''' A hidden form owned by the UI thread. Its Invoke carries every test body onto that thread,
    ''' and it lives for the whole run.
    ''' </summary>
    Private Shared ui As Form

    ' The program's default instances (Form1, Form2, ...), as its own code reaches them.
    Private Shared ReadOnly Property OC As OCx64.My.MyProject.MyForms
        Get
            ' These instances are shared across tests, so texts and paths left by one test are
            ' seen by the next. Pane resets the fields the file tests rely on.
            Return OCx64.My.MyProject.Forms
        End Get
    End Property
    ''' <summary>
    ''' uiLock makes sure only one caller creates the UI thread when several arrive at once.
    ''' </summary>
    Private Shared ReadOnly uiLock As New Object

    ' Runs a test body on the single UI thread (message loop kept alive between tests).
    Private Shared Sub OnUi(body As Action)
        SyncLock uiLock
            If ui Is Nothing Then
                Dim ready As New ManualResetEvent(False)
                Dim t As New Thread(Sub()
                                        ui = New Form()
                                        ' Reading Handle creates the window on this thread, which
                                        ' binds Invoke to it. ready is set only after that,
                                        ' because Invoke on a form without a handle throws.
                                        Dim h = ui.Handle
                                        ready.Set()
                                        Application.Run()
                                    End Sub)
                ' STA is needed for the clipboard and the common dialogs. IsBackground keeps the
                ' endless Application.Run from holding the test process open.
                t.SetApartmentState(ApartmentState.STA)
                t.IsBackground = True
                t.Start()
                ready.WaitOne()
            End If
        End SyncLock
        Dim err As Exception = Nothing
        ui.Invoke(Sub()
                      ' Every MsgBox raised during the body is answered Yes. seen is emptied
                      ' first, so it holds only this test's texts.
                      Dim answer = AnswerMsgBoxes(DialogResult.Yes, seen)
                      Try
                          seen.Clear()
                          ' Form1 stands in for the main window here: its start-up steps
                          ' (first listing, fade-in, welcome/licence step) are not run.
                          OC.Form1.Timer1.Enabled = False
                          OC.Form1.Timer6.Enabled = False
                          OC.Form1.Timer35.Enabled = False
                          body()
                      Catch ex As Exception
                          err = ex
                      Finally
                          answer.Dispose()
                          ' Every visible form other than ui and Form1 is closed, so the next test
                          ' starts with no dialog open. Form1 is kept because the panes live in
                          ' it. ToList copies the list because Close changes OpenForms.
                          For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                              If f IsNot ui And f.Visible And Not TypeOf f Is OCx64.Form1 Then f.Close()
                          Next
                      End Try
                  End Sub)
        ' The exception is caught on the UI thread and rethrown on the test thread, with its full
        ' text including the UI-thread stack.
        If err IsNot Nothing Then Throw New Exception(err.ToString)
    End Sub

    ' Texts of the MsgBoxes answered during the running test.
    Private Shared ReadOnly seen As New List(Of String)

    ' Keeps the UI thread's message loop running for ms milliseconds, or until done() holds.
    Private Shared Sub Pump(ms As Integer, Optional done As Func(Of Boolean) = Nothing)
        ' Runs inside a test body on the UI thread. DoEvents lets timers and child dialogs
        ' advance. The wait ends after ms milliseconds even when done never holds, and the
        ' following assert then fails.
        Dim until = DateTime.Now.AddMilliseconds(ms)
        While DateTime.Now < until
            Application.DoEvents()
            If done IsNot Nothing AndAlso done() Then Exit While
            Thread.Sleep(10)
        End While
    End Sub

    ' A new folder with the given files (relative paths, "/" for sub-folders), ending in "/".
    Private Shared Function NewDir(ParamArray files() As String) As String
        ' The trailing "/" lets callers append names directly. Each file holds "content of
        ' <relative path>", which lets asserts tell copies and renames apart.
        Dim d = Path.Combine(Path.GetTempPath(), "ocx64f-" & Guid.NewGuid().ToString("N")) & "/"
        Directory.CreateDirectory(d)
        For Each f In files
            ' GetDirectoryName of "tree/sub/b.txt" is the folder holding b.txt, so nested folders
            ' are created before the write.
            Directory.CreateDirectory(Path.GetDirectoryName(d & f))
            File.WriteAllText(d & f, "content of " & f)
        Next
        Return d
    End Function

    ''' <summary>
    ''' panesRead is False only until the first Pane call of the run.
    ''' </summary>
    Private Shared panesRead As Boolean

    ' Shows dir in the left pane as the program does (Location, then EinlesenLokal), and selects
    ' the named entries there. WorkDir gets a folder of its own.
    Private Shared Sub Pane(dir As String, ParamArray selected() As String)
        OC.Form2.lang.Text = "0"
        OC.Form2.WorkDir.Text = NewDir()
        ' Both panes are read in turn, so that Form1.secPathCheck finds each pane where it was
        ' last listed (before the first listing that is nowhere).
        If Not panesRead Then OC.Form2.Location.Text = ""
        ' The lists hold a selection only once they have a handle.
        Dim h = OC.Form1.ListView1.Handle
        h = OC.Form1.ListView2.Handle
        panesRead = True
        ' Fenster "2" lists Location_b into the right pane. Then Fenster "1" lists Location into
        ' the left pane, which is read last because the selection is made there.
        OC.Form2.Fenster.Text = "2"
        OC.Form2.Location_b.Text = dir
        OC.Form1.EinlesenLokal()
        OC.Form2.Fenster.Text = "1"
        OC.Form2.Fenster_Copy.Text = "1"
        OC.Form2.Location.Text = dir
        OC.Form1.EinlesenLokal()
        For Each it As ListViewItem In OC.Form1.ListView1.Items
            ' Items are matched by their Text, so the names passed must equal the listed names.
            ' prepareFileOPs runs after selecting so it sees the selection.
            it.Selected = selected.Contains(it.Text)
        Next
        OC.Form1.prepareFileOPs()
        ' The target defaults to dir. Tests that need another target set DateiOpsZielpfad after
        ' calling Pane.
        OC.Form2.DateiOpsZielpfad.Text = dir
    End Sub

    ' Answers the next modal dialog of type T with act, from a timer on the UI thread.
    Private Shared Function WhenShown(Of T As Form)(act As Action(Of T)) As Windows.Forms.Timer
        ' Polls every 100 ms and stops at the first visible T, so act runs only once. An exception
        ' in act is added to seen instead of being thrown inside the modal loop. A form that act
        ' left open is closed so that ShowDialog returns. The caller disposes the timer after the
        ' modal call.
        Dim tm As New Windows.Forms.Timer With {.Interval = 100}
        AddHandler tm.Tick, Sub()
                                For Each f In Application.OpenForms.OfType(Of T)().ToList()
                                    If f.Visible Then
                                        tm.Stop()
                                        Try
                                            act(f)
                                        Catch ex As Exception
                                            seen.Add(ex.ToString)
                                        End Try
                                        If f.Visible Then f.Close()
                                    End If
                                Next
                            End Sub
        tm.Start()
        Return tm
    End Function

    <Fact>
    Public Sub Form3_lists_the_nested_files_of_a_folder_that_Form6_deletes()
        OnUi(Sub()
                 ' tree is nested three levels deep. keep.txt lies outside the selection and shows
                 ' that only the selection is deleted.
                 Dim d = NewDir("keep.txt", "tree/a.txt", "tree/sub/b.txt", "tree/sub/deeper/c.txt")
                 Pane(d, "tree")
                 OC.Form6.initForm()
                 OC.Form6.ShowDialog()
                 ' Form6 deletes the files that Form3 listed at every depth, then the folders.
                 Assert.False(Directory.Exists(d & "tree"))
                 Assert.True(File.Exists(d & "keep.txt"))
             End Sub)
    End Sub

    <Fact>
    Public Sub Form4_selects_and_unselects_the_entries_that_match_the_mask()
        OnUi(Sub()
                 Dim d = NewDir("a.txt", "b.TXT", "c.jpg")
                 Pane(d)
                 OC.Form4.Text = "Gruppe auswählen"
                 ' a.txt and b.TXT are both selected, so the masks are matched regardless of case
                 ' and ";" separates them. The second pass unselects "a*" and leaves only b.TXT.
                 OC.Form4.TextBox1.Text = "*.txt;*.png"
                 OC.Form4.Show()
                 OC.Form4.Button1.PerformClick()
                 Assert.Equal({"a.txt", "b.TXT"}, OC.Form1.ListView1.SelectedItems.Cast(Of ListViewItem).Select(Function(x) x.Text).OrderBy(Function(x) x).ToArray())
                 OC.Form4.Text = "Gruppenauswahl aufheben"
                 OC.Form4.TextBox1.Text = "a*"
                 OC.Form4.Show()
                 OC.Form4.Button1.PerformClick()
                 Assert.Equal({"b.TXT"}, OC.Form1.ListView1.SelectedItems.Cast(Of ListViewItem).Select(Function(x) x.Text).ToArray())
             End Sub)
    End Sub

    <Fact>
    Public Sub Form5_copies_files_and_whole_folders_into_the_target()
        OnUi(Sub()
                 Dim d = NewDir("x.txt", "dir/y.txt", "dir/sub/z.txt")
                 Dim target = NewDir()
                 ' The existing x.txt with "old" raises the "existiert bereits" question, which
                 ' OnUi answers Yes. So x.txt is overwritten, and dir/y.txt still exists at the
                 ' source.
                 File.WriteAllText(target & "x.txt", "old")
                 Pane(d, "x.txt", "dir")
                 OC.Form2.DateiOpsZielpfad.Text = target
                 OC.Form5.Text = "Kopieren"
                 OC.Form5.initForm()
                 OC.Form5.CheckBox1.Visible = False
                 OC.Form5.ShowDialog()
                 Assert.Equal("content of x.txt", File.ReadAllText(target & "x.txt"))
                 Assert.Equal("content of dir/sub/z.txt", File.ReadAllText(target & "dir/sub/z.txt"))
                 Assert.True(File.Exists(d & "dir/y.txt"))
                 Assert.Contains(seen, Function(s) s.Contains("existiert bereits"))
             End Sub)
    End Sub
    <Fact>
    Public Sub Form7_on_yes_starts_Form6_which_deletes_the_selection()
        OnUi(Sub()
                 Dim d = NewDir("x.txt", "y.txt")
                 Pane(d, "x.txt")
                 OC.Form7.initForm()
                 OC.Form7.Show()
                 OC.Form7.Button1.PerformClick()
                 Assert.False(File.Exists(d & "x.txt"))
                 Assert.True(File.Exists(d & "y.txt"))
             End Sub)
    End Sub

    <Fact>
    Public Sub Form15_new_folder_button_runs_the_new_folder_dialog_of_the_main_window()
        OnUi(Sub()
                 Dim d = NewDir()
                 Pane(d)
                 OC.Form15.initForm()
                 OC.Form15.Show()
                 ' The answering timer must start before Button1, because Button1 does not return
                 ' until the modal Form40 closes.
                 Using WhenShown(Of Form40)(Sub(f)
                                                f.TextBox1.Text = "Neu"
                                                f.Button1.PerformClick()
                                            End Sub)
                     OC.Form15.Button1.PerformClick()
                 End Using
                 Assert.True(Directory.Exists(d & "Neu"))
             End Sub)
    End Sub

    <Fact>
    Public Sub Form17_gives_the_selection_the_checked_attributes()
        OnUi(Sub()
                 Dim d = NewDir("x.txt")
                 Pane(d, "x.txt")
                 ' Only CheckBox1 is checked, and the result is a read-only file. The attribute is
                 ' reset to Normal afterwards.
                 For Each c In {OC.Form17.CheckBox1, OC.Form17.CheckBox2, OC.Form17.CheckBox3, OC.Form17.CheckBox4, OC.Form17.CheckBox5}
                     c.Checked = (c Is OC.Form17.CheckBox1)
                 Next
                 OC.Form17.initForm()
                 OC.Form17.Show()
                 OC.Form17.Button1.PerformClick()
                 Assert.True(File.GetAttributes(d & "x.txt").HasFlag(FileAttributes.ReadOnly))
                 File.SetAttributes(d & "x.txt", FileAttributes.Normal)
             End Sub)
    End Sub

    <Fact>
    Public Sub Form18_reports_files_it_cannot_read_instead_of_no_differences()
        OnUi(Sub()
                 Dim d = NewDir()
                 Pane(d)
                 ' Neither file exists. Button4 must then raise exactly one message and must not
                 ' state in TextBox3 that there are no differences.
                 OC.Form18.TextBox1.Text = d & "missing1.bin"
                 OC.Form18.TextBox2.Text = d & "missing2.bin"
                 OC.Form18.initForm()
                 OC.Form18.Show()
                 OC.Form18.Button4.PerformClick()
                 Assert.Equal({"OK Dateien vergleichen"}, seen)
                 Assert.DoesNotContain("keine Unterschiede", OC.Form18.TextBox3.Text)
             End Sub)
    End Sub

    <Fact>
    Public Sub Form20_reports_a_missing_destination_folder_and_the_program_keeps_running()
        OnUi(Sub()
                 Pane(NewDir())
                 OC.Form20.initForm()
                 OC.Form20.Show()
                 OC.Form20.ListBox1.SelectedIndex = 0
                 ' The destination is a folder that was never created, inside a fresh folder.
                 OC.Form20.TextBox1.Text = NewDir() & "missing/"
                 OC.Form20.Button1.PerformClick()
                 ' Its message, where the program used to quit.
                 Assert.Equal({"OK Laufwerk kopieren"}, seen)
             End Sub)
    End Sub

    <Fact>
    Public Sub Form22_starts_the_selected_file_with_the_typed_parameters()
        OnUi(Sub()
                 Dim d = NewDir()
                 ' run.sh writes its arguments to out.txt. It runs as a separate process, so Pump
                 ' waits up to 5 seconds for the file. Trim drops echo's newline.
                 File.WriteAllText(d & "run.sh", "#!/bin/sh" & vbLf & "echo ""$@"" > """ & d & "out.txt""" & vbLf)
                 Process.Start("chmod", "+x " & d & "run.sh").WaitForExit()
                 Pane(d, "run.sh")
                 OC.Form22.initform()
                 OC.Form22.TextBox1.Text = "eins zwei"
                 OC.Form22.Show()
                 OC.Form22.Button1.PerformClick()
                 Pump(5000, Function() File.Exists(d & "out.txt"))
                 Assert.Equal("eins zwei", File.ReadAllText(d & "out.txt").Trim())
             End Sub)
    End Sub

    <Fact>
    Public Sub Form23_keeps_its_one_second_guard_that_Form1_reads()
        OnUi(Sub()
                 OC.Form23.Show()
                 OC.Form23.Timer2.Enabled = True
                 ' Timer2 must still be on after 400 ms and must go off within another 1.5
                 ' seconds, roughly one second in all.
                 Pump(400)
                 Assert.True(OC.Form23.Timer2.Enabled)
                 Pump(1500, Function() Not OC.Form23.Timer2.Enabled)
                 Assert.False(OC.Form23.Timer2.Enabled)
             End Sub)
    End Sub

    <Fact>
    Public Sub Form26_writes_a_bookmark_that_Form1_openFav_accepts()
        OnUi(Sub()
                 Dim d = NewDir("x.txt")
                 Pane(d, "x.txt")
                 OC.Form26.TextBox2.Text = "Mein x"
                 OC.Form26.initForm()
                 OC.Form26.Show()
                 OC.Form26.Button1.PerformClick()
                 ' The bookmark lives in WorkDir and is named from TextBox2 plus ".Bookmark". Its
                 ' first line is the full path of the selected file, and openFav must raise no
                 ' message mentioning "Lesezeichen".
                 Dim bm = OC.Form2.WorkDir.Text & "Mein x.Bookmark"
                 Assert.Equal(d & "x.txt", File.ReadAllLines(bm)(0))
                 OC.Form1.openFav("Mein x")
                 Assert.DoesNotContain(seen, Function(t) t.Contains("Lesezeichen"))
             End Sub)
    End Sub

    <Fact>
    Public Sub Form29_numbers_the_files_in_the_order_set_there()
        OnUi(Sub()
                 Dim d = NewDir("a.txt", "b.txt")
                 Pane(d, "a.txt", "b.txt")
                 ' Files are named from Form42's prefix "Foto" with " (n)" added.
                 OC.Form42.TextBox1.Text = "Foto"
                 OC.Form42.CheckBox1.Checked = False
                 OC.Form29.ListView1.Items.Clear()
                 For Each n In {"a.txt", "b.txt"}
                     OC.Form29.ListView1.Items.Add(New ListViewItem({n, n}))
                 Next
                 ' The list starts in a, b order.
                 OC.Form29.updateEntries()
                 OC.Form29.Text = "Individuelle Reihenfolge festlegen"
                 OC.Form29.initForm()
                 OC.Form29.Show()
                 OC.Form29.Button4.PerformClick()
                 ' After Button4 the list shows the new names, but b.txt ends up as number 1 and
                 ' a.txt as number 2. So the order set in the list, not the original order,
                 ' decides the numbers.
                 Assert.Equal({"Foto (1).txt", "Foto (2).txt"}, OC.Form29.ListView1.Items.Cast(Of ListViewItem).Select(Function(x) x.Text).ToArray())
                 OC.Form29.Button1.PerformClick()
                 Assert.Equal("content of b.txt", File.ReadAllText(d & "Foto (1).txt"))
                 Assert.Equal("content of a.txt", File.ReadAllText(d & "Foto (2).txt"))
             End Sub)
    End Sub

    <Fact>
    Public Sub Form31_shows_the_list_of_files_not_copied()
        OnUi(Sub()
                 OC.Form31.ListBox1.Items.Clear()
                 OC.Form31.ListBox1.Items.Add("D:\a.txt")
                 OC.Form31.ListBox1.Items.Add("D:\b.txt")
                 ' Timer1 selects the first entry after Show, and Pump waits up to a second for
                 ' that to happen.
                 OC.Form31.Timer1.Enabled = True
                 OC.Form31.Show()
                 Pump(1000, Function() OC.Form31.ListBox1.SelectedIndex = 0)
                 Assert.Equal(0, OC.Form31.ListBox1.SelectedIndex)
                 OC.Form31.Button1.PerformClick()
                 Assert.False(OC.Form31.Visible)
             End Sub)
    End Sub

    <Fact>
    Public Sub Form32_imports_everything_on_the_device_into_a_new_dated_folder()
        OnUi(Sub()
                 Dim src = NewDir("DCIM/1.jpg", "DCIM/2.jpg", "notes.txt")
                 Dim target = NewDir()
                 ' fehler starts at -1, so 0 afterwards shows that importieren wrote it.
                 Dim fehler As Integer = -1
                 Dim neu = OC.Form32.importieren(src, target, fehler)
                 Assert.Equal(0, fehler)
                 Assert.StartsWith(target & "USB ", neu)
                 Assert.Equal("content of DCIM/2.jpg", File.ReadAllText(neu & "DCIM/2.jpg"))
                 Assert.True(File.Exists(neu & "notes.txt"))
             End Sub)
    End Sub

    <Fact>
    Public Sub Form33_shows_the_battery_state_and_remembers_it_until_closed()
        OnUi(Sub()
                 OC.Form33.initForm()
                 ' The tick is called directly, so the label fills without waiting. Show_Batt is
                 ' "1" while the form is up and is removed on Close.
                 OC.Form33.Timer1_Tick(Nothing, EventArgs.Empty)
                 Assert.NotEqual("", OC.Form33.Label1.Text)
                 Assert.Equal("1", GetSetting("Operation Center x64 Platform", "Settings", "Show_Batt", ""))
                 OC.Form33.Show()
                 OC.Form33.Close()
                 Assert.Equal("", GetSetting("Operation Center x64 Platform", "Settings", "Show_Batt", ""))
             End Sub)
    End Sub

    <Fact>
    Public Sub Form34_shows_a_single_webcam_at_once_in_the_image_viewer()
        OnUi(Sub()
                 Dim user = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments), "Operation Center x64 Platform", "User")
                 Directory.CreateDirectory(user)
                 Using b As New Bitmap(40, 20)
                     ' A 40×20 image saved as Worldmap in the user folder.
                     b.Save(Path.Combine(user, "Worldmap"), Imaging.ImageFormat.Png)
                 End Using
                 ' With Webcams cleared, ComboBox1 must end up with exactly one entry. Form47 must
                 ' show an image of that same 40×20 size, and no MsgBox may appear.
                 OC.Form2.Webcams.Items.Clear()
                 Dim shown As Size
                 Using WhenShown(Of Form47)(Sub(f)
                                                shown = f.PictureBox1.Image.Size
                                                f.Close()
                                            End Sub)
                     OC.Form34.initForm()
                 End Using
                 Assert.Equal(1, OC.Form34.ComboBox1.Items.Count)
                 Assert.Empty(seen)
                 Assert.Equal(New Size(40, 20), shown)
             End Sub)
    End Sub

    <Fact>
    Public Sub Form35_fades_in_and_then_shows_the_picture_of_the_main_window()
        OnUi(Sub()
                 ' Assert.Same checks that Form35 shows this very Bitmap instance, not a copy.
                 Dim bmp As New Bitmap(10, 10)
                 OC.Form2.TempField.Image = bmp
                 OC.Form35.initForm()
                 OC.Form35.Timer5.Enabled = True
                 OC.Form35.Show()
                 Pump(3000, Function() OC.Form35.Timer1.Enabled)
                 Assert.True(OC.Form35.Timer1.Enabled)
                 Assert.Same(bmp, OC.Form35.PictureBox1.Image)
                 OC.Form35.Close()
             End Sub)
    End Sub

    <Fact>
    Public Sub Form36_refuses_every_unlock_code_and_writes_no_licence_value()
        OnUi(Sub()
                 OC.Form36.initForm()
                 OC.Form36.Show()
                 ' Any code, including this one, must be rejected. Boot\$$$ must stay absent, so
                 ' its "none" default comes back.
                 OC.Form36.TextBox1.Text = "6400000008020400000000000105a"
                 OC.Form36.Button1.PerformClick()
                 Assert.Contains("ungültig", OC.Form36.Label2.Text)
                 Assert.Equal("none", GetSetting("Operation Center x64 Platform", "Boot", "$$$", "none"))
             End Sub)
    End Sub

    <Fact>
    Public Sub Form37_hands_the_chosen_drive_to_Form14_after_asking()
        OnUi(Sub()
                 OC.Form37.initForm()
                 OC.Form37.Show()
                 OC.Form37.ListBox1.SelectedIndex = 0
                 ' Form14.Timer1 is switched off first so that finding it on proves Form37 started
                 ' it. It is switched off again so it does not run after the test.
                 OC.Form14.Timer1.Enabled = False
                 OC.Form37.Button1.PerformClick()
                 Assert.True(OC.Form14.Timer1.Enabled)
                 OC.Form14.Timer1.Enabled = False
                 Assert.Contains(seen, Function(t) t.Contains("Laufwerk formatieren"))
             End Sub)
    End Sub

    <Fact>
    Public Sub Form38_lists_the_drives_and_reports_a_label_it_cannot_set()
        OnUi(Sub()
                 OC.Form38.initForm()
                 OC.Form38.Show()
                 Assert.NotEmpty(OC.Form38.ListBox1.Items)
                 ' Takes the first listed drive.
                 OC.Form38.ListBox1.SelectedIndex = 0
                 OC.Form38.TextBox1.Text = "NEU"
                 OC.Form38.Button1.PerformClick()
                 ' Mono cannot set a volume label, so the error message comes.
                 Assert.Contains(seen, Function(t) t.Contains("Laufwerksbezeichnung"))
             End Sub)
    End Sub

    <Fact>
    Public Sub Form40_creates_the_folder_and_changes_into_it()
        OnUi(Sub()
                 Dim d = NewDir()
                 Pane(d)
                 OC.Form40.initForm()
                 ' CheckBox1 makes the dialog change into the new folder. Location ends in "\"
                 ' even though d uses "/".
                 OC.Form40.CheckBox1.Checked = True
                 OC.Form40.TextBox1.Text = "Neu"
                 OC.Form40.Show()
                 OC.Form40.Button1.PerformClick()
                 Assert.True(Directory.Exists(d & "Neu"))
                 Assert.Equal(d & "Neu\", OC.Form2.Location.Text)
             End Sub)
    End Sub

    <Fact>
    Public Sub Form43_stores_the_font_size_only_when_the_user_moves_the_slider()
        OnUi(Sub()
                 SaveSetting("Operation Center x64 Platform", "Settings", "Font_Size", "8")
                 ' setOnLoad, the slider at 9, UpdateStatus and initForm must leave Font_Size at
                 ' 8. Only the later slider move to 11 stores a value.
                 OC.Form43.setOnLoad()
                 OC.Form43.TrackBar1.Value = 9
                 OC.Form43.UpdateStatus()
                 OC.Form43.initForm()
                 Assert.Equal("8", GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", ""))
                 OC.Form43.TrackBar1.Value = 11
                 Assert.Equal("11", GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", ""))
                 Assert.Equal("11", OC.Form43.Label1.Text)
             End Sub)
    End Sub

    <Fact>
    Public Sub Form47_fits_the_image_and_shows_it_in_original_size()
        OnUi(Sub()
                 ' The image is 300×200. After initForm it is shown zoomed, and the original-size
                 ' item resizes the box to the image's own size.
                 OC.Form47.PictureBox1.Image = New Bitmap(300, 200)
                 OC.Form47.initForm()
                 OC.Form47.Show()
                 Assert.Equal(PictureBoxSizeMode.Zoom, OC.Form47.PictureBox1.SizeMode)
                 OC.Form47.OriginalgrößeToolStripMenuItem.PerformClick()
                 Assert.Equal(New Size(300, 200), OC.Form47.PictureBox1.Size)
             End Sub)
    End Sub

    <Fact>
    Public Sub Form48_overwrites_the_file_before_deleting_it()
        OnUi(Sub()
                 Dim d = NewDir()
                 ' "geheim " is 7 characters, so 2000 repeats give 14,000 bytes.
                 File.WriteAllText(d & "secret.txt", String.Concat(Enumerable.Repeat("geheim ", 2000)))
                 ' A second name of the same file shows what was written into it.
                 Process.Start("ln", d & "secret.txt " & d & "link").WaitForExit()
                 Pane(d, "secret.txt")
                 OC.Form48.initForm()
                 OC.Form48.Show()
                 OC.Form48.Button1.PerformClick()
                 Assert.False(File.Exists(d & "secret.txt"))
                 ' The hard link keeps the same data after secret.txt is deleted. The link must
                 ' still be 14,000 bytes long, with no "geheim" left, which shows the file was
                 ' overwritten in place before the deletion.
                 Dim rest = File.ReadAllBytes(d & "link")
                 Assert.Equal(14000, rest.Length)
                 Assert.DoesNotContain("geheim", Text.Encoding.ASCII.GetString(rest))
             End Sub)
    End Sub

    <Fact>
    Public Sub Form55_fades_in_and_shows_the_version()
        OnUi(Sub()
                 ' Starting at opacity 0, the form fades in. Timer1 switches itself off once the
                 ' fade is done, and Pump waits up to 3 seconds for that.
                 OC.Form55.Opacity = 0
                 OC.Form55.Timer1.Enabled = True
                 OC.Form55.Show()
                 Pump(3000, Function() Not OC.Form55.Timer1.Enabled)
                 Assert.False(OC.Form55.Timer1.Enabled)
                 Assert.Contains("Version", OC.Form55.Label2.Text)
             End Sub)
    End Sub

    <Fact>
    Public Sub Form58_and_Form65_show_their_text_until_Ok()
        OnUi(Sub()
                 ' The text set before initForm must survive initForm and Show.
                 OC.Form58.Label2.Text = "Neu in dieser Version"
                 OC.Form58.initForm()
                 OC.Form58.Show()
                 Assert.Equal("Neu in dieser Version", OC.Form58.Label2.Text)
                 OC.Form58.Button1.PerformClick()
                 Assert.False(OC.Form58.Visible)
                 OC.Form65.Show()
                 Assert.NotEqual("", OC.Form65.Label2.Text)
                 OC.Form65.Button1.PerformClick()
                 Assert.False(OC.Form65.Visible)
             End Sub)
    End Sub
End Class
