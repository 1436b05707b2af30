Imports System.IO
Imports System.Reflection
Imports Xunit

' OC-all-CPUs-Ext (003): ASCII table, picture editor, voice input, and the helpers of stubs/.
Public Class OCx64ExtToolsTests
    Implements IDisposable
    ''' <summary>
    ''' App is the settings application name passed to GetSetting and SaveSetting. The assertions
    ''' read the keys the program writes under this same name, so changing it would make every
    ''' setting check read the default instead.
    ''' </summary>
    Private Const App = "Operation Center x64 Platform"

    ' The processes of this run's bin/ before the test: the test ends, by pid, each one it caused.
    Private ReadOnly before As Dictionary(Of Integer, String) = BinProcesses()

    ''' <summary>
    ''' Maps each numeric /proc entry to its command line, with the NUL separators turned into
    ''' spaces. Names that are not numbers fail TryParse and are skipped. A process that ends during
    ''' the scan makes the read throw, and the empty Catch skips it, so a short-lived child cannot
    ''' fail the test.
    ''' </summary>
    Private Shared Function BinProcesses() As Dictionary(Of Integer, String)
        Dim d As New Dictionary(Of Integer, String)
        For Each p In Directory.GetDirectories("/proc")
            Dim id As Integer
            Try
                If Integer.TryParse(Path.GetFileName(p), id) Then d(id) = IO.File.ReadAllText(p & "/cmdline").Replace(vbNullChar, " ")
            Catch
            End Try
        Next
        ' Only command lines containing BinDir are kept. The current pid is excluded, so Dispose
        ' can never kill the test host, even if its own command line points into bin/.
        Return d.Where(Function(x) x.Value.Contains(BinDir) AndAlso x.Key <> Process.GetCurrentProcess().Id).ToDictionary(Function(x) x.Key, Function(x) x.Value)
    End Function

    ' After each test: children ended, the program's forms disposed (a MsgBox on the way answered), a quit message taken up.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Except compares whole pid/command-line pairs. A pid that was reused with a different
        ' command line since the snapshot therefore counts as new and is killed. A process that
        ' was already running with the same command line is left alone. Kill on a process that has
        ' already exited throws, and that is swallowed.
        For Each p In BinProcesses().Except(before)
            Try
                Process.GetProcessById(p.Key).Kill()
            Catch
            End Try
        Next
        ' Only forms from the OCx64Ext assembly are disposed. ToList copies the list first because
        ' disposing changes Application.OpenForms during the loop. Any MsgBox raised on the way is
        ' answered No, so the test thread is not left waiting on a question.
        Using AnswerMsgBoxes(DialogResult.No)
            For Each f In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.GetType().Assembly Is GetType(OCx64Ext.Form10).Assembly).ToList()
                f.Dispose()
            Next
        End Using
        DrainQuit()
    End Sub

    ''' <summary>
    ''' Whole seconds from a fixed UTC instant to now, truncated by Fix, minus back, returned as
    ''' text. For example, at 1000000.7 seconds Seconds() gives "1000000" and Seconds(600) gives
    ''' "999400", which is a stamp ten minutes old.
    ''' </summary>
    Private Shared Function Seconds(Optional back As Integer = 0) As String
        Return CStr(Fix((DateTime.UtcNow - New DateTime(2016, 1, 1, 0, 0, 0)).TotalSeconds) - back)
    End Function

    ''' <summary>
    ''' Calls the protected On* method of Control by name through reflection. This runs the
    ''' control's event handlers as if the input had happened, without focus or a real window
    ''' message. A misspelled name makes GetMethod return Nothing, and the call then throws.
    ''' </summary>
    Private Shared Sub Raise(c As Control, name As String, e As EventArgs)
        GetType(Control).GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {e})
    End Sub

    <Fact>
    Public Sub Ascii_table_lays_out_the_cells_copies_a_character_marks_a_favourite_and_shows_key_codes()
        Dim f As New OCx64Ext.Form10
        ' Show plus DoEvents gives the cells their positions before Top and Left are compared.
        f.Show()
        Application.DoEvents()
        Assert.Equal("A", f.A065.Text)
        Assert.True(f.A002.Top > f.A001.Top)
        Assert.True(f.A255.Left > f.A001.Left)
        ' A left MouseDown at (2,2), inside cell A065, makes Label1 show its code, 65.
        Raise(f.A065, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 2, 2, 0))
        Assert.Equal("ASCII-Code: 65", f.Label1.Text)
        Raise(f.A065, "OnDoubleClick", EventArgs.Empty)
        Assert.Equal("A", Clipboard.GetText())
        ' The favourite item toggles. The first click stores "1" under ASCII_Fav_65 and paints the
        ' cell 212,212,212. The second click removes the key, so GetSetting returns "".
        f.AlsFavoritToolStripMenuItem.PerformClick()
        Assert.Equal("1", GetSetting(App, "Settings", "ASCII_Fav_65"))
        Assert.Equal(Color.FromArgb(212, 212, 212).ToArgb(), f.A065.BackColor.ToArgb())
        f.AlsFavoritToolStripMenuItem.PerformClick()
        Assert.Equal("", GetSetting(App, "Settings", "ASCII_Fav_65"))
        ' KeyDown reports the key code, and Keys.B is 66 whatever the case. KeyPress reports the
        ' typed character, and 'b' is 98. So the same key gives two different numbers in Label3.
        Raise(f.Button1, "OnKeyDown", New KeyEventArgs(Keys.B))
        Assert.Equal("ASCII-Code der gedrückten Taste: 66", f.Label3.Text)
        Raise(f.Button1, "OnKeyPress", New KeyPressEventArgs("b"c))
        Assert.Equal("ASCII-Code der gedrückten Taste: 98", f.Label3.Text)
        Assert.True(f.Panel2.Visible)
        f.Dispose()
    End Sub

    ' Saves through the editor's own "save as", filling in the file dialog and the JPEG quality dialog (or cancelling it).
    Private Shared Sub SaveAs(f As OCx64Ext.Form29, name As String, Optional cancelJpeg As Boolean = False)
        Dim fd = GetType(FileDialog)
        ' The timer ticks on the UI thread while the modal save dialog, and later the quality
        ' dialog Form23, run their own message loops. Form23 is checked first because the file
        ' dialog has already closed by the time it appears.
        Dim t As New Timer With {.Interval = 300}
        AddHandler t.Tick, Sub()
                               Dim q = OCx64Ext.My.MyProject.Forms.Form23
                               If q.Visible Then
                                   q.TrackBar1.Value = 70
                                   If cancelJpeg Then q.Button2.PerformClick() Else q.Button1.PerformClick()
                                   Exit Sub
                               End If
                               ' fileNameComboBox and openSaveButton are private fields of the
                               ' managed FileDialog. Before the dialog is built the field is
                               ' Nothing or the combo is invisible, and the tick simply waits for
                               ' the next one.
                               Dim combo = CType(fd.GetField("fileNameComboBox", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f.SaveFileDialog1), ComboBox)
                               If combo Is Nothing OrElse Not combo.Visible Then Exit Sub
                               combo.Text = name
                               CType(fd.GetField("openSaveButton", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f.SaveFileDialog1), Button).PerformClick()
                           End Sub
        t.Start()
        ' The Yes answers for the overwrite question stay active until PerformClick returns, that
        ' is, until every dialog of the save has closed.
        Dim overwrite = AnswerMsgBoxes(DialogResult.Yes)
        f.SaveToolStripMenuItem.PerformClick()
        t.Dispose() : overwrite.Dispose()
    End Sub

    <Fact>
    Public Sub Picture_editor_filters_brightens_rotates_undoes_copies_and_saves_with_bak_file_and_jpeg_quality()
        ' Each run gets a fresh folder, so pic.png and pic.png.bak never meet files from an
        ' earlier run.
        Dim dir = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "ocx-" & Guid.NewGuid().ToString("N"))).FullName
        Dim file = Path.Combine(dir, "pic.png")
        Using bmp As New Bitmap(40, 20)
            Using g = Graphics.FromImage(bmp)
                ' The image is pure red, so inverting the colours must give exactly 0,255,255 at
                ' the sampled pixel (5,5).
                g.Clear(Color.FromArgb(255, 0, 0))
            End Using
            bmp.Save(file, Imaging.ImageFormat.Png)
        End Using
        Dim f = OCx64Ext.My.MyProject.Forms.Form29
        Using img = Image.FromFile(file)
            ' Every PictureBox gets its own Bitmap copy. Disposing img then releases pic.png,
            ' which Image.FromFile keeps open, so the later save can overwrite it.
            f.PictureBox1.Image = New Bitmap(img) : f.PictureBox2.Image = New Bitmap(img) : f.PictureBox3.Image = New Bitmap(img)
        End Using
        f.Dateiname.Text = file
        f.Show()
        Application.DoEvents()
        f.Button12.PerformClick()
        f.ListBox1.SelectedItem = "Farben umkehren"
        ' Button1 applies the filter chosen in ListBox1, and the result is read from PictureBox2.
        f.Button1.PerformClick()
        Assert.Equal(Color.FromArgb(0, 255, 255).ToArgb(), DirectCast(f.PictureBox2.Image, Bitmap).GetPixel(5, 5).ToArgb())
        f.Button4.PerformClick()
        f.TrackBar1.Value = 20
        ' Button4 and the slider at 20 brighten the image. The loop waits up to 5 seconds for
        ' Button1 to reappear before applying. The inverted pixel starts with R = 0, so R above 50
        ' shows the brightening took effect.
        Dim until = DateTime.Now.AddSeconds(5)
        While Not f.Button1.Visible AndAlso DateTime.Now < until
            Application.DoEvents()
        End While
        f.Button1.PerformClick()
        Assert.True(DirectCast(f.PictureBox2.Image, Bitmap).GetPixel(5, 5).R > 50)
        ' Undo drops the brightening. Button7 with Button1 rotates the image, so 40×20 becomes
        ' 20×40, and a second undo restores 40×20.
        f.UndoToolStripMenuItem.PerformClick()
        f.Button7.PerformClick()
        f.Button1.PerformClick()
        Assert.Equal(New Size(20, 40), f.PictureBox2.Image.Size)
        f.UndoToolStripMenuItem.PerformClick()
        Assert.Equal(New Size(40, 20), f.PictureBox2.Image.Size)
        f.InDieZwischenablageKopierenToolStripMenuItem.PerformClick()
        Assert.True(Clipboard.ContainsImage())
        ' Save as, answering the file dialog (and the overwrite question with Yes): the old pic.png becomes
        ' pic.png.bak; then as JPEG, answering the quality dialog with 70.
        SaveSetting(App, "Settings", "Editor_Exif_Note", "1")
        SaveAs(f, file)
        Assert.True(IO.File.Exists(file & ".bak"))
        ' PNG is lossless, so the saved pixel must be exactly the inverted cyan, not the original
        ' red.
        Using saved As New Bitmap(file)
            Assert.Equal(Color.FromArgb(0, 255, 255).ToArgb(), saved.GetPixel(5, 5).ToArgb())
        End Using
        SaveAs(f, Path.Combine(dir, "pic.jpg"))
        ' The quality of 70 chosen in the dialog is kept under Temporary\Quality. JPEG is lossy,
        ' so only the size of the saved image is checked.
        Assert.Equal("70", GetSetting(App, "Temporary", "Quality"))
        Using saved As New Bitmap(Path.Combine(dir, "pic.jpg"))
            Assert.Equal(New Size(40, 20), saved.Size)
        End Using
        ' Cancelling the quality dialog over the existing JPEG leaves it under its name.
        SaveAs(f, Path.Combine(dir, "pic.jpg"), True)
        Assert.True(IO.File.Exists(Path.Combine(dir, "pic.jpg")))
        f.Dispose()
    End Sub

    <Fact>
    Public Sub Cleaner_deletes_the_listed_files_only_with_a_fresh_unlock()
        ' ~cleanup.tmp lists the files to delete. ~cleanupc.tmp holds "UNLOCK_CLN" and a Seconds
        ' stamp. A stamp 600 seconds old is refused, so the victim survives the first run. A
        ' current stamp lets the second run delete both the victim and the list.
        Dim d = AllUsersData()
        Dim victim = Path.GetTempFileName()
        IO.File.WriteAllLines(Path.Combine(d, "~cleanup.tmp"), {victim})
        IO.File.WriteAllLines(Path.Combine(d, "~cleanupc.tmp"), {"UNLOCK_CLN", Seconds(600)})
        Assert.True(RunExe(NewHome(), "OCCln.exe", "", 30))
        Assert.True(IO.File.Exists(victim))
        IO.File.WriteAllLines(Path.Combine(d, "~cleanupc.tmp"), {"UNLOCK_CLN", Seconds()})
        Assert.True(RunExe(NewHome(), "OCCln.exe", "", 30))
        Assert.False(IO.File.Exists(victim))
        Assert.False(IO.File.Exists(Path.Combine(d, "~cleanup.tmp")))
    End Sub

    <Fact>
    Public Sub Drive_cleanup_hands_the_checked_files_to_the_cleaner_which_deletes_them()
        Dim victim = Path.Combine(Path.GetTempPath(), "ocx-" & Guid.NewGuid().ToString("N") & ".tmp")
        ' Writes 1,048,576 zero bytes, because the array bound 1048575 is inclusive. That gives
        ' the cleanup space to report as freed.
        IO.File.WriteAllBytes(victim, New Byte(1048575) {})
        ' is_ws (an installer file) makes Form4 start OCCln.exe directly rather than through explorer.exe.
        Dim isWs = Path.Combine(OCx64Ext.My.MyProject.Application.Info.DirectoryPath, "is_ws")
        ' hadWs remembers whether is_ws was already there, so the Finally block deletes it only
        ' when this test created it.
        Dim hadWs = IO.File.Exists(isWs)
        IO.File.WriteAllText(isWs, "")
        Dim seen As New List(Of String)
        ' LinkAllUsersData returns the action that undoes it, and the Finally block calls that
        ' action.
        Dim unlink = LinkAllUsersData()
        Try
            Dim f = OCx64Ext.My.MyProject.Forms.Form4
            f.CheckedListBox2.Items.Add(victim, True)
            Using AnswerMsgBoxes(DialogResult.OK, seen)
                ' LinkLabel2_LinkClicked is private, so it is invoked through reflection with the
                ' form as sender. The checked victim in CheckedListBox2 is what it hands on. Every
                ' MsgBox is answered OK and its text is collected in seen.
                f.GetType().GetMethod("LinkLabel2_LinkClicked", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {f, New LinkLabelLinkClickedEventArgs(Nothing, MouseButtons.Left)})
            End Using
        Finally
            unlink()
            If Not hadWs Then IO.File.Delete(isWs)
        End Try
        Assert.False(IO.File.Exists(victim))
        Assert.False(IO.File.Exists(Path.Combine(AllUsersData(), "~cleanup.tmp")))
        ' The report of the space freed.
        Assert.Single(seen)
    End Sub

    <Fact>
    Public Sub Admin_runner_starts_the_handed_over_file_only_when_its_length_matches_EAA()
        Dim d = AllUsersData()
        Dim home = NewHome()
        Dim marker = Path.Combine(home, "ran")
        Dim script = Path.Combine(home, "job.sh")
        ' The script only touches marker, so marker's existence proves the runner started the
        ' file.
        IO.File.WriteAllText(script, "#!/bin/sh" & vbLf & "touch '" & marker & "'" & vbLf)
        ' The script is started directly, so it needs the execute bit. WaitForExit makes sure the
        ' bit is set before the first run.
        Process.Start("chmod", "+x """ & script & """").WaitForExit()
        Dim handOver = Path.Combine(d, "~exec_as_admin.tmp")
        ' A hand-over whose length differs from Temporary\EAA is refused; the matching one runs the file.
        For Each matching In {False, True}
            ' The non-matching pass must come first, because a marker left by the matching run
            ' would make a later refusal look like a start. "1" cannot equal the length of a file
            ' that holds a path and a stamp.
            IO.File.WriteAllLines(handOver, {script, Seconds()})
            SeedReg(home, "Temporary", "EAA", If(matching, CStr(New FileInfo(handOver).Length), "1"))
            Assert.True(RunExe(home, "OC-all-CPUs-A.exe", "", 30))
            ' The started script may finish after the runner exits, so the check waits a second.
            Threading.Thread.Sleep(1000)
            Assert.Equal(matching, IO.File.Exists(marker))
        Next
    End Sub

    <Fact>
    Public Sub Voice_input_maps_the_recognised_phrase_to_its_command()
        Dim home = NewHome()
        ' The home's speech_input.txt supplies the phrase "bitte lesezeichen". /voiceinput must
        ' turn it into Speech_action 1 and Speech_done 3.
        IO.File.WriteAllText(Path.Combine(home, "speech_input.txt"), "bitte lesezeichen")
        Assert.True(RunExe(home, "OC-all-CPUs-Ext.exe", "/voiceinput", 60))
        Assert.Equal("1", ReadReg(home, "tempvar", "Speech_action"))
        Assert.Equal("3", ReadReg(home, "Temporary", "Speech_done"))
    End Sub
End Class
