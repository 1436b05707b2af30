Imports System.IO
Imports System.Net
Imports System.Reflection
Imports Xunit
Imports LorriBex

' LorriBex (photo manager). In-process tests use the program's default form instances and never show
' Form3 (its Load holds the trial check); the whole start runs through RunExe in a HOME of its own.
Public Class LorriBexTests
    Private Const App = "Operation Center x64 Platform"
    Private ReadOnly F3 As Form3 = LorriBex.My.MyProject.Forms.Form3
    Private ReadOnly F4 As Form4 = LorriBex.My.MyProject.Forms.Form4
    ''' <summary>
    ''' Joins the Documents folder, App and "User" with forward slashes; the tests look here for the
    ''' files the program hands over, such as ~slideshow.tmp, the Thumbnails folder, the ZIP folder
    ''' and the wallpaper PNG.
    ''' </summary>
    Private ReadOnly User As String = FileIO.SpecialDirectories.MyDocuments & "/" & App & "/User/"

    ' Where a suite exe is not built beside the program (a test run of this file alone), a script
    ' stands there that only waits, so that the command the code starts can be read.
    Shared Sub New()
        ' Runs once for the class, before the first test, and covers both programs that the tests
        ' expect the code to start.
        For Each n In {"OC-all-CPUs-Ext.exe", "OCCmpr.exe"}
            Dim p = Path.Combine(BinDir, n)
            If File.Exists(p) Then Continue For
            ' The shell script only sleeps for 20 seconds, which is longer than the 8 seconds
            ' Started waits, so the child is still in /proc when Started looks for it.
            File.WriteAllText(p, "#!/bin/sh" & vbLf & "sleep 20" & vbLf)
            ' Without the execute bit, Process.Start could not run the script; WaitForExit makes
            ' sure the mode is set before any test starts the file.
            Process.Start("chmod", "+x """ & p & """").WaitForExit()
        Next
    End Sub

    ' Waits for a process started by this one whose command line holds every part, ends it by its
    ' pid and returns its command line (Nothing when none came).
    Private Shared Function Started(ParamArray parts() As String) As String
        ' The pid is kept as text so it can be compared with the PPid field of /proc/<pid>/status
        ' without parsing.
        Dim me_ = Process.GetCurrentProcess().Id.ToString()
        ' The process table is polled until this deadline, which is 8 seconds from now.
        Dim until = DateTime.Now.AddSeconds(8)
        Do
            ' Each numeric entry under /proc is a process. Other entries have no cmdline or status
            ' file, so reading them throws, and the Catch below skips them.
            For Each d In Directory.GetDirectories("/proc")
                Try
                    ' cmdline holds the arguments separated by NUL bytes. For example, "/bin/sh",
                    ' NUL, "/x/OC-all-CPUs-Ext.exe", NUL, "/slideshow", NUL becomes "/bin/sh
                    ' /x/OC-all-CPUs-Ext.exe /slideshow ", so each part can be found with
                    ' Contains.
                    Dim cmd = File.ReadAllText(d & "/cmdline").Replace(ChrW(0), " ")
                    ' The status line reads "PPid:" followed by a tab and the number. Substring(5)
                    ' drops the label and Trim removes the tab.
                    Dim ppid = File.ReadAllLines(d & "/status").First(Function(l) l.StartsWith("PPid:")).Substring(5).Trim()
                    ' Only direct children of the test process count, and every part must occur as
                    ' a substring. A part such as "/peditor" joined with a path therefore only
                    ' matches when both are written side by side.
                    If ppid = me_ AndAlso parts.All(Function(x) cmd.Contains(x)) Then
                        ' The folder name is the pid. The child is killed so that the sleeping
                        ' script does not linger and cannot be matched again by a later Started in
                        ' another test.
                        Process.GetProcessById(CInt(Path.GetFileName(d))).Kill()
                        Return cmd
                    End If
                Catch
                End Try
            Next
            ' Pending UI messages are processed while the test waits, so work the program queues
            ' on the UI thread can go on.
            Application.DoEvents()
            Threading.Thread.Sleep(100)
        Loop While DateTime.Now < until
        ' Nothing is returned after 8 seconds without a match, and Assert.NotNull then fails.
        Return Nothing
    End Function

    ' A new folder holding the named red 64x48 images; returned with a trailing "/".
    Private Shared Function Pics(ParamArray names() As String) As String
        ' Every call builds a new home through NewHome, so two folders from Pics never share a
        ' path. The trailing "/" lets callers append file names directly.
        Dim d = Path.Combine(NewHome(), "pics") & "/"
        Directory.CreateDirectory(d)
        For Each n In names
            Using b As New Bitmap(64, 48), g = Graphics.FromImage(b)
                g.Clear(Color.Red)
                ' Only names ending in ".bmp" are saved as BMP; every other name, ".c.png"
                ' included, is saved as PNG. The check is case-sensitive.
                b.Save(d & n, If(n.EndsWith(".bmp"), Imaging.ImageFormat.Bmp, Imaging.ImageFormat.Png))
            End Using
        Next
        Return d
    End Function

    ' A registry value of a started program, read while it may be writing it.
    Private Shared Function RegNow(home As String, key As String) As String
        ' While the started program is running, the value may be absent or half written. Any
        ' exception becomes Nothing, so a polling predicate simply reports False and the wait goes
        ' on.
        Try
            Return ReadReg(home, "Settings", key)
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ' Shows the folder as the program does after a folder change.
    Private Sub Show(d As String)
        ' The thumbnails folder is created first so the read that follows has somewhere to put
        ' thumbnails.
        Directory.CreateDirectory(User & "Thumbnails/")
        ' The folder state is set directly in F4's Thumbnails and Location text boxes.
        ' EinlesenLokal is then called as the program itself calls it after a folder change.
        F4.Thumbnails.Text = User & "Thumbnails/"
        F4.Location.Text = d
        ' The read completes before Show returns, so the tests assert on Names() immediately
        ' afterwards.
        F3.EinlesenLokal()
    End Sub

    ' Calls a private member (an event handler) of the program.
    Private Shared Function Run(o As Object, name As String, ParamArray args() As Object) As Object
        ' Public and non-public instance methods are both found. A wrong name makes GetMethod
        ' return Nothing, so the call fails. An exception thrown by the handler arrives wrapped in
        ' a TargetInvocationException.
        Return o.GetType().GetMethod(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).Invoke(o, args)
    End Function

    ''' <summary>
    ''' Reads a private instance field by name. The value comes back boxed, so callers convert it
    ''' with CDbl or CInt.
    ''' </summary>
    Private Shared Function Field(o As Object, name As String) As Object
        Return o.GetType().GetField(name, BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(o)
    End Function

    ' Runs act on the UI thread once form is shown (so a ShowDialog that follows can be driven).
    Private Shared Function WhenShown(form As Func(Of Form), act As Action) As Timer
        ' A WinForms Timer ticks on the UI thread, and that thread keeps processing messages
        ' inside a modal ShowDialog. The act therefore runs while the dialog is open, checked
        ' every 300 ms.
        Dim t As New Timer With {.Interval = 300}
        AddHandler t.Tick, Sub()
                               ' form() is called again on each tick, so an instance replaced
                               ' after the call started is still found. The timer stops before act
                               ' runs, so act runs at most once.
                               If form().Visible Then t.Stop() : act()
                           End Sub
        t.Start()
        ' Callers dispose the Timer with Using. Disposing it stops it, so a form that never became
        ' visible cannot trigger act in a later test.
        Return t
    End Function

    Private Function Names() As String()
        ' The program joins paths with "\", which is not a separator on Linux. Turning it into "/"
        ' lets GetFileName work: "/h/pics/\a.png" becomes "/h/pics//a.png" and then "a.png".
        Return F4.Dateien.Items.Cast(Of Object).Select(Function(x) Path.GetFileName(x.ToString.Replace("\", "/"))).ToArray()
    End Function

    <Fact>
    Public Sub Fresh_registry_trial_is_over_and_the_program_exits()
        ' No Day value is seeded here, unlike the next test.
        Dim home = NewHome()
        Assert.True(RunExe(home, "LorriBex.exe", Pics("a.png"), 150))
        ' RunExe reports True, yet Photo_Dir was never written, so the folder argument was not
        ' taken.
        Assert.Null(ReadReg(home, "Settings", "Photo_Dir"))
    End Sub

    <Fact>
    Public Sub Start_with_a_folder_argument_shows_that_folder()
        Dim home = NewHome()
        ' Seeding Day as 1 is what separates this start from the previous test's start, which ends
        ' without opening the folder.
        SeedReg(home, "Settings", "Day", "1")
        Dim d = Pics("a.png")
        ' The predicate polls the registry; the run is waited on until Photo_Dir appears.
        Assert.True(RunExe(home, "LorriBex.exe", d, 150, Function() RegNow(home, "Photo_Dir") IsNot Nothing))
        ' The program stores the folder argument with "\" appended, even though the path already
        ' ends in "/".
        Assert.Equal(d & "\", RegNow(home, "Photo_Dir"))
    End Sub

    <Fact>
    Public Sub Folder_is_read_sorted_without_hidden_files_with_title_status_and_Photo_Dir()
        ' ".c.png" starts with a dot, so it counts as hidden, and note.txt is not an image. Both
        ' are expected to be left out of the list.
        Dim d = Pics("b.png", "A.bmp", ".c.png")
        File.WriteAllText(d & "note.txt", "x")
        Show(d)
        Assert.Equal({"A.bmp", "b.png"}, Names())
        ' The title is the folder plus "\" followed by " – Fotoverwaltung".
        Assert.Equal(d & "\ – Fotoverwaltung", F3.Text)
        ' The status label starts with the count of photos read, which is 2 here.
        Assert.StartsWith("2 Fotos, ", F3.Label1.Text)
        Assert.Equal(d & "\", GetSetting(App, "Settings", "Photo_Dir"))
        ' P0 holds an image other than F4.Clear, so a thumbnail was actually loaded into it.
        Assert.NotSame(F4.Clear.Image, F3.P0.Image)
        ' A portrait photo larger than the thumbnail size is scaled to fit by its height.
        Dim p = Pics()
        ' The image is 480 wide and 800 high, so it is taller than it is wide.
        Using b As New Bitmap(480, 800)
            b.Save(p & "tall.png", Imaging.ImageFormat.Png)
        End Using
        ' The list skips a reload of the same start within 750 ms of the last one.
        Threading.Thread.Sleep(800)
        Show(p)
        ' Scaling by height gives a factor of 640/800 = 0.8, so the width becomes 480 × 0.8 = 384.
        Assert.Equal(New Size(384, 640), F3.P0.Image.Size)
    End Sub

    <Fact>
    Public Sub Navigation_list_opens_a_subfolder_and_goes_back_up()
        Dim d = Pics("a.png")
        ' The subfolder gets two copies of a.png so that entering it shows a different list.
        Directory.CreateDirectory(d & "sub")
        File.Copy(d & "a.png", d & "sub/x.png")
        File.Copy(d & "a.png", d & "sub/y.png")
        Show(d)
        ' An image list on the navigation list shows that it was filled with icons.
        Assert.NotNull(F3.ListView1.SmallImageList)
        ' Reading Handle creates the control's native handle before items are selected, because
        ' the form is never shown.
        Dim h = F3.ListView1.Handle
        F3.ListView1.Items.Cast(Of ListViewItem).First(Function(i) i.Text = "sub").Selected = True
        ' listboxAction acts on whichever navigation item is selected; here that is the subfolder.
        F3.listboxAction()
        Assert.Equal({"x.png", "y.png"}, Names())
        ' Item 0 is the entry that leads back up, as the return to a.png shows.
        F3.ListView1.Items(0).Selected = True
        F3.listboxAction()
        Assert.Equal({"a.png"}, Names())
    End Sub

    <Fact>
    Public Sub Go_to_folder_strip_opens_the_typed_folder()
        Show(Pics("a.png"))
        Dim d = Pics("g1.png", "g2.png")
        ' showOpen(0) prepares Form47; its text box and button are then driven directly, without
        ' showing the form.
        F3.showOpen(0)
        LorriBex.My.MyProject.Forms.Form47.TextBox1.Text = d
        LorriBex.My.MyProject.Forms.Form47.Button1.PerformClick()
        Assert.Equal({"g1.png", "g2.png"}, Names())
    End Sub

    <Fact>
    Public Sub Display_filter_shows_only_matching_photos_until_its_window_closes()
        Show(Pics("cat.png", "dog.png", "cat.bmp"))
        ' The private MouseDown handler is raised with a left click, as the toolbar would raise
        ' it, and this brings up Form34.
        Run(F3, "optionFilter_MouseDown", F3, New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
        Dim f34 = LorriBex.My.MyProject.Forms.Form34
        f34.TextBox1.Text = "cat"
        ' Typing "cat" drops dog.png. cat.bmp is dropped as well, so unchecking the first entry
        ' excludes it.
        f34.CheckedListBox1.SetItemChecked(0, False)
        f34.Button1.PerformClick()
        Assert.Equal({"cat.png"}, Names())
        ' Closing the filter window brings all three photos back.
        f34.Close()
        Assert.Equal(3, F4.Dateien.Items.Count)
    End Sub

    <Fact>
    Public Sub Refresh_shortcut_and_timer_pick_up_a_new_photo()
        Dim d = Pics("a.png")
        Show(d)
        ' The file is added after the read, so it appears only after a re-read.
        File.Copy(d & "a.png", d & "b.png")
        F3.RefreshToolStripMenuItem.PerformClick()
        Assert.Equal(2, F4.Dateien.Items.Count)
        File.Copy(d & "a.png", d & "c.png")
        ' The Timer6 tick picks up a new file the same way the Refresh command does.
        Run(F3, "Timer6_Tick", F3, EventArgs.Empty)
        Assert.Equal(3, F4.Dateien.Items.Count)
    End Sub

    <Fact>
    Public Sub Zoom_out_and_in_change_the_thumbnail_size()
        Show(Pics("a.png"))
        ' ImageSizePlus comes back boxed as a Double; before holds the value at the start of the
        ' test.
        Dim before As Double = Field(F3, "ImageSizePlus")
        ' Button30 lowers the size by 0.25 and Button31 raises it by the same step. The round trip
        ' ends at the start value, and that value is stored as Sym_Size.
        Run(F3, "ToolStripButton30_MouseDown", F3, New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
        Assert.Equal(before - 0.25, CDbl(Field(F3, "ImageSizePlus")))
        Run(F3, "ToolStripButton31_MouseDown", F3, New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
        Assert.Equal(before, CDbl(GetSetting(App, "Settings", "Sym_Size")))
    End Sub

    <Fact>
    Public Sub Select_all_shortcut_selects_every_photo()
        Show(Pics("a.png", "b.png", "c.png"))
        ' Select-all marks the photos, and finishSammelkorb copies the selection into
        ' Sammelkorb_work, where all three are counted.
        F3.SelallToolStripMenuItem.PerformClick()
        F3.finishSammelkorb()
        Assert.Equal(3, F4.Sammelkorb_work.Items.Count)
    End Sub

    <Fact>
    Public Sub Slide_show_hands_over_all_photos_in_a_list_file()
        Dim d = Pics("a.png", "b.png")
        Show(d)
        ' Button10 writes the list file and starts the hub with "/slideshow", which Started waits
        ' for.
        Run(F3, "ToolStripButton10_Click", F3, EventArgs.Empty)
        Assert.NotNull(Started("OC-all-CPUs-Ext.exe", "/slideshow"))
        ' The list file holds one full path per line, each built as folder plus "\" plus name, in
        ' list order.
        Assert.Equal({d & "\a.png", d & "\b.png"}, File.ReadAllLines(User & "~slideshow.tmp"))
    End Sub

    <Fact>
    Public Sub Print_draws_the_photo_fitted_and_centred_on_the_page()
        Dim d = Pics("a.bmp")
        Dim f32 = LorriBex.My.MyProject.Forms.Form32
        ' The file is pushed before initForm, and printing uses that file.
        f32.pushFilename(d & "a.bmp")
        f32.initForm()
        Using page As New Bitmap(200, 300), g = Graphics.FromImage(page)
            ' The page bounds and the margin bounds are both the whole 200×300 bitmap, which the
            ' handler draws into.
            Run(f32, "PrintDocument1_PrintPage", f32, New Printing.PrintPageEventArgs(g, New Rectangle(0, 0, 200, 300), New Rectangle(0, 0, 200, 300), New Printing.PageSettings()))
            ' 64x48 fitted to 186 wide gives 186x140, centred: rows 80 to 219.
            Assert.Equal(Color.Red.ToArgb(), page.GetPixel(100, 85).ToArgb())
            ' Row 214 lies just inside the bottom edge of the drawn area, as row 85 does at the
            ' top.
            Assert.Equal(Color.Red.ToArgb(), page.GetPixel(100, 214).ToArgb())
            ' A new Bitmap starts fully transparent. Alpha 0 at rows 75 and 225, both outside rows
            ' 80 to 219, shows nothing was drawn above or below the photo.
            Assert.Equal(0, page.GetPixel(100, 75).A + page.GetPixel(100, 225).A)
        End Using
        ' The form is a default instance, so it is closed to leave nothing open for later tests.
        f32.Close()
    End Sub

    <Fact>
    Public Sub Delete_removes_the_selected_photos_and_their_thumbnails()
        Dim d = Pics("a.png", "b.png")
        Show(d)
        ' The thumbnail name is the full path with "\" and ":" turned into "-", while "/" stays.
        ' For example "/h/pics/\a.png" becomes "/h/pics/-a.png", which nests under the Thumbnails
        ' folder.
        Dim tn = F4.Thumbnails.Text & (d & "\a.png").Replace("\", "-").Replace(":", "-")
        ' Because "/" is kept, the thumbnail path is nested, and its folders must exist before
        ' writing.
        Directory.CreateDirectory(Path.GetDirectoryName(tn))
        File.WriteAllText(tn, "x")
        F3.AlleAuswählen()
        ' Within the Using, the confirmation is answered Yes.
        Using AnswerMsgBoxes(DialogResult.Yes)
            F3.DeleteToolStripMenuItem1.PerformClick()
        End Using
        ' Or evaluates all three checks, and none of the files may remain.
        Assert.False(File.Exists(d & "a.png") Or File.Exists(d & "b.png") Or File.Exists(tn))
        Assert.Equal(0, F4.Dateien.Items.Count)
    End Sub

    <Fact>
    Public Sub Copy_copies_the_selection_and_hands_over_the_SHA256_list()
        Dim d = Pics("a.png", "b.png")
        ' The destination is a sibling of the pics folder, reached through "..".
        Dim dest = d & "../dest/"
        Directory.CreateDirectory(dest)
        Show(d)
        F3.AlleAuswählen()
        F3.finishSammelkorb()
        ' With Copy_SHA256_Check set to 1, the copy also writes a hash list and starts the hub
        ' with "/services".
        SaveSetting(App, "Settings", "Copy_SHA256_Check", 1)
        F3.FolderBrowserDialog1.SelectedPath = dest
        ' initForm(0) selects copying; the Move test uses 2.
        LorriBex.My.MyProject.Forms.Form15.initForm(0)
        LorriBex.My.MyProject.Forms.Form15.ShowDialog()
        Assert.NotNull(Started("OC-all-CPUs-Ext.exe", "/services"))
        Assert.True(File.Exists(dest & "a.png") And File.Exists(dest & "b.png"))
        ' services_param is "2", and services_param2 names the ~sha256_verify_ file that the hub
        ' is given.
        Assert.Equal("2", GetSetting(App, "Temporary", "services_param"))
        Assert.True(File.Exists(User & "~sha256_verify_" & GetSetting(App, "Temporary", "services_param2") & ".tmp"))
    End Sub

    <Fact>
    Public Sub Move_moves_the_selection_away()
        Dim d = Pics("a.png")
        Dim dest = d & "../dest/"
        Directory.CreateDirectory(dest)
        Show(d)
        F3.AlleAuswählen()
        F3.finishSammelkorb()
        F3.FolderBrowserDialog1.SelectedPath = dest
        ' Mode 2 moves the files, so the source must be gone afterwards.
        LorriBex.My.MyProject.Forms.Form15.initForm(2)
        LorriBex.My.MyProject.Forms.Form15.ShowDialog()
        Assert.True(File.Exists(dest & "a.png") And Not File.Exists(d & "a.png"))
    End Sub

    <Fact>
    Public Sub Duplicate_shortcut_adds_a_numbered_copy()
        Dim d = Pics("a.png")
        Show(d)
        F3.AlleAuswählen()
        ' The duplicate is named with " (2)" before the extension.
        F3.DuplicateToolStripMenuItem.PerformClick()
        Assert.Equal({"a (2).png", "a.png"}, Names())
        ' A " (n)" inside the name, not before the extension, stays part of it.
        Show(Pics("b (2) x.png"))
        F3.AlleAuswählen()
        F3.DuplicateToolStripMenuItem.PerformClick()
        Assert.Contains("b (2) x (2).png", Names())
    End Sub

    Private Shared Sub SetField(o As Object, name As String, v As Object)
        ' The writing counterpart of Field: it sets a private instance field by name.
        o.GetType().GetField(name, BindingFlags.Instance Or BindingFlags.NonPublic).SetValue(o, v)
    End Sub

    ' Selects the photo at index i alone, as a click does.
    Private Sub SelectOne(i As Integer)
        ' The old selection is cleared first; only then is ImageSelected set, so exactly one photo
        ' is selected.
        F3.unsetAuswahl()
        SetField(F3, "ImageSelected", i)
    End Sub

    ' A web server on 127.0.0.1 for the imports: a page with two same-site images and one foreign
    ' one, robots.txt and the images; stopped by Dispose.
    Private Class WebSite
        Implements IDisposable
        Private ReadOnly L As New HttpListener
        Public ReadOnly Url As String
        Sub New()
            ' Port 0 lets the system choose a free port. The probe is stopped so the HttpListener
            ' can bind the same port.
            Dim probe As New Sockets.TcpListener(IPAddress.Loopback, 0)
            probe.Start()
            Url = "http://127.0.0.1:" & CType(probe.LocalEndpoint, IPEndPoint).Port & "/"
            probe.Stop()
            ' An HttpListener prefix must end in "/", and Url already does.
            L.Prefixes.Add(Url)
            L.Start()
            Dim png As Byte()
            ' One 8×8 PNG is served for both image paths.
            Using b As New Bitmap(8, 8), m As New MemoryStream
                b.Save(m, Imaging.ImageFormat.Png)
                png = m.ToArray()
            End Using
            Dim th As New Threading.Thread(
                Sub()
                    Try
                        ' Requests are served one at a time. GetContext blocks until the next
                        ' request arrives.
                        While L.IsListening
                            Dim c = L.GetContext()
                            Dim p = c.Request.Url.AbsolutePath
                            Dim body As Byte() = Nothing
                            ' The page holds a relative src, a root-relative src and an absolute
                            ' src on another host; the import is expected to list only the first
                            ' two.
                            If p = "/page.html" Then body = Text.Encoding.UTF8.GetBytes("<html><body><img src=""a.png""><img src='/img/b.png'><img src=""http://elsewhere.example/c.png""></body></html>")
                            ' Disallow covers /private/, which the robots check in the import test
                            ' relies on.
                            If p = "/robots.txt" Then body = Text.Encoding.UTF8.GetBytes("User-agent: *" & vbLf & "Disallow: /private/" & vbLf)
                            If p = "/a.png" Or p = "/img/b.png" Then body = png
                            ' Any other path gets a 404 with no body.
                            c.Response.StatusCode = If(body Is Nothing, 404, 200)
                            If body IsNot Nothing Then c.Response.OutputStream.Write(body, 0, body.Length)
                            ' Closing the response sends it and frees the connection.
                            c.Response.Close()
                        End While
                    Catch
                    End Try
                End Sub)
            ' A background thread does not keep the test process alive. Close in Dispose makes
            ' GetContext throw, which ends the loop through the Catch.
            th.IsBackground = True
            th.Start()
        End Sub
        Public Sub Dispose() Implements IDisposable.Dispose
            L.Close()
        End Sub
    End Class

    <Fact>
    Public Sub Viewer_opens_with_F3_and_its_Delete_key_deletes_the_photo()
        Dim d = Pics("a.bmp", "b.bmp")
        Show(d)
        ' Index 0 is a.bmp, the photo that the viewer then deletes.
        SelectOne(0)
        Dim f5 = LorriBex.My.MyProject.Forms.Form5
        Dim shown As Size
        ' The size is captured before the Delete key removes the photo from the viewer.
        Using t1 = WhenShown(Function() f5, Sub()
                                           shown = f5.PictureBox1.Image.Size
                                           ' The Delete key goes through the viewer's own KeyDown
                                           ' handler; the confirmation is answered by t2.
                                           f5.Form5_KeyDown(f5, New KeyEventArgs(Keys.Delete))
                                           f5.Close()
                                       End Sub), t2 = AnswerMsgBoxes(DialogResult.Yes)
            F3.ViewToolStripMenuItem.PerformClick()
        End Using
        ' The viewer shows the photo at its own size of 64×48.
        Assert.Equal(New Size(64, 48), shown)
        Assert.False(File.Exists(d & "a.bmp"))
        Assert.Equal({"b.bmp"}, Names())
    End Sub

    <Fact>
    Public Sub Web_page_import_lists_same_site_images_and_downloads_them()
        ' Pics() with no names gives an empty new folder, and "in/" is created beneath it.
        Dim dest = Pics() & "in/"
        Directory.CreateDirectory(dest)
        Show(Pics("a.png"))
        Using site As New WebSite
            Dim f2 = LorriBex.My.MyProject.Forms.Form2
            f2.initForm()
            f2.TextBox1.Text = site.Url & "page.html"
            ' Button3 reads the page and lists the image addresses resolved against the site; the
            ' foreign host is left out.
            Run(f2, "Button3_Click", f2, EventArgs.Empty)
            Assert.Equal({site.Url & "a.png", site.Url & "img/b.png"}, f2.CheckedListBox1.Items.Cast(Of Object).Select(Function(x) x.ToString))
            ' A robots rule without a trailing slash blocks the addresses inside it.
            LorriBex.My.MyProject.Forms.Form41.listBlocked.Items.Clear()
            LorriBex.My.MyProject.Forms.Form41.listBlocked.Items.Add("/private")
            ' The checked address lies under /private/, so RobotsDisallow becomes 1.
            f2.checkForRobotsDisallow(site.Url & "private/p.png")
            Assert.Equal(1, CInt(Field(f2, "RobotsDisallow")))
            f2.TextBox2.Text = dest
            f2.TextBox3.Text = "Web_"
            ' Button1 downloads the listed images and names them with the prefix and a five-digit
            ' counter starting at 00001.
            Run(f2, "Button1_Click", f2, EventArgs.Empty)
        End Using
        Assert.True(File.Exists(dest & "Web_00001.png") And File.Exists(dest & "Web_00002.png"))
    End Sub

    <Fact>
    Public Sub Single_URL_import_downloads_the_image_and_shows_its_folder()
        Dim dest = Pics()
        Dim f6 = LorriBex.My.MyProject.Forms.Form6
        ' closing records a FormClosing event; closedByJob keeps its value at the moment
        ' PerformClick returned, which shows that the job itself closed the form.
        Dim closing = False, closedByJob = False
        Dim h As FormClosingEventHandler = Sub() closing = True
        AddHandler f6.FormClosing, h
        Using site As New WebSite, t = WhenShown(Function() f6, Sub()
                                                               f6.TextBox1.Text = site.Url & "img/b.png"
                                                               f6.TextBox2.Text = dest
                                                               f6.Button1.PerformClick()
                                                               closedByJob = closing
                                                               ' The form is re-enabled and closed so that
                                                               ' ShowDialog returns either way.
                                                               f6.Enabled = True
                                                               f6.Close()
                                                           End Sub)
            f6.initForm()
            f6.ShowDialog()
        End Using
        ' f6 is a default instance that outlives this test, so the handler is removed.
        RemoveHandler f6.FormClosing, h
        ' After the download, the destination folder is shown with b.png in it.
        Assert.Equal({"b.png"}, Names())
        Assert.True(closedByJob)
    End Sub

    <Fact>
    Public Sub Batch_conversion_writes_resized_copies_with_conv_suffix()
        Dim d = Pics("a.bmp")
        ' The output folder is a sibling of the source folder.
        Dim out = d & "../out/"
        Directory.CreateDirectory(out)
        Show(d)
        F3.AlleAuswählen()
        Dim f14 = LorriBex.My.MyProject.Forms.Form14
        Using WhenShown(Function() f14, Sub()
                                            ' As the folder dialog gives it; the form adds "\".
                                            f14.TextBox1.Text = d & "../out"
                                            f14.ComboBox1.Text = "PNG (*.png)"
                                            f14.RadioButton2.Checked = True
                                            ' Half size: 64×48 becomes 32×24, written as a PNG
                                            ' with "_conv" added to the name.
                                            f14.ComboBox2.Text = "50 %"
                                            f14.Button1.PerformClick()
                                        End Sub)
            ' Button12 opens Form14, and WhenShown drives it while it is open.
            Run(F3, "ToolStripButton12_Click", F3, EventArgs.Empty)
        End Using
        ' The bytes are read first, so the file is not held open while the Image lives.
        Using i = Image.FromStream(New MemoryStream(File.ReadAllBytes(out & "a_conv.png")))
            Assert.Equal(New Size(32, 24), i.Size)
        End Using
        ' Choosing RadioButton2 is stored as option "1".
        Assert.Equal("1", GetSetting(App, "Settings", "Stapelumwandung_Option"))
    End Sub

    <Fact>
    Public Sub EXIF_dialog_gets_the_seven_EXIF_lines_of_the_photo()
        ' A JPEG whose EXIF block holds the camera maker "Cam" and orientation 6.
        Dim d = Pics()
        Dim ms As New MemoryStream()
        Using b As New Bitmap(8, 8)
            b.Save(ms, Imaging.ImageFormat.Jpeg)
        End Using
        Dim jpg = ms.ToArray()
        Dim tiff As Byte() = {&H49, &H49, &H2A, 0, 8, 0, 0, 0, 2, 0, &HF, 1, 2, 0, 4, 0, 0, 0, &H43, &H61, &H6D, 0, &H12, 1, 3, 0, 1, 0, 0, 0, 6, 0, 0, 0, 0, 0, 0, 0}
        ' The APP1 payload is "Exif" followed by two NUL bytes, then the TIFF data.
        Dim app1 = Text.Encoding.ASCII.GetBytes("Exif" & vbNullChar & vbNullChar).Concat(tiff).ToArray()
        ' Marker FF E1, then a big-endian length that counts its own two bytes plus the payload.
        ' For example, a 44-byte payload is stored as 0 and 46.
        Dim seg = New Byte() {&HFF, &HE1, CByte((app1.Length + 2) >> 8), CByte((app1.Length + 2) And 255)}.Concat(app1)
        ' The segment goes right after the two-byte SOI marker and before the rest of the JPEG.
        File.WriteAllBytes(d & "e.jpg", jpg.Take(2).Concat(seg).Concat(jpg.Skip(2)).ToArray())
        Show(d)
        ' e.jpg is the only file, so index 0 selects it.
        SelectOne(0)
        Dim f13 = LorriBex.My.MyProject.Forms.Form13
        Dim lines As String() = Nothing
        Using WhenShown(Function() f13, Sub()
                                            lines = f13.ListBox1.Items.Cast(Of Object).Select(Function(x) x.ToString).ToArray()
                                            f13.Close()
                                        End Sub)
            Run(F3, "ToolStripButton14_Click", F3, EventArgs.Empty)
        End Using
        ' Exactly seven lines are expected. Only the maker has a value; the other six labels end
        ' with an empty value.
        Assert.Equal({"Kamerahersteller: Cam", "Kameramodell: ", "Softwareversion: ", "Aufnahmedatum: ", "Objektivhersteller: ", "Objektivmodell: ", "Blitz: "}, lines)
    End Sub

    <Fact>
    Public Sub Wallpaper_hands_over_the_photo_as_a_PNG()
        Show(Pics("a.bmp"))
        SelectOne(0)
        ' Button17 saves the photo as a PNG in the User folder, keeping its size, and starts the
        ' hub with "/wallpaper".
        Run(F3, "ToolStripButton17_Click", F3, EventArgs.Empty)
        Assert.NotNull(Started("OC-all-CPUs-Ext.exe", "/wallpaper"))
        Using i = Image.FromStream(New MemoryStream(File.ReadAllBytes(User & "Operation Center Wallpaper.png")))
            Assert.Equal(New Size(64, 48), i.Size)
        End Using
    End Sub

    <Fact>
    Public Sub Rename_shortcut_renames_the_selected_photo()
        Dim d = Pics("a.png")
        Show(d)
        SelectOne(0)
        Dim f19 = LorriBex.My.MyProject.Forms.Form19
        Using WhenShown(Function() f19, Sub()
                                            f19.TextBox2.Text = "new.png"
                                            f19.Button1.PerformClick()
                                        End Sub)
            ' With one photo selected, the Rename command opens Form19. With all photos selected,
            ' as in the Multi-rename test, the same command opens Form20.
            F3.RenameToolStripMenuItem.PerformClick()
        End Using
        Assert.Equal({"new.png"}, Names())
    End Sub

    <Fact>
    Public Sub Camera_button_writes_the_camera_start_file()
        ' Button21 only writes ~runcamera.bat here, and the test reads the file back; Trim ignores
        ' a trailing line break.
        Run(F3, "ToolStripButton21_Click", F3, EventArgs.Empty)
        Assert.Equal("@start microsoft.windows.camera:", File.ReadAllText(User & "~runcamera.bat").Trim())
    End Sub

    <Fact>
    Public Sub Grid_layout_switch_is_saved()
        ' The default "1" is used when the value is unset, so the comparison still works on a
        ' fresh registry.
        Dim before = GetSetting(App, "Settings", "Photo_Show_Grid", "1")
        Run(F3, "ToolStripButton20_Click", F3, EventArgs.Empty)
        Assert.NotEqual(before, GetSetting(App, "Settings", "Photo_Show_Grid", "1"))
    End Sub

    <Fact>
    Public Sub New_folder_is_created_and_opened()
        Dim d = Pics("a.png")
        Show(d)
        Dim f49 = LorriBex.My.MyProject.Forms.Form49
        Using WhenShown(Function() f49, Sub()
                                            f49.TextBox1.Text = "neu"
                                            ' With CheckBox1 checked, the new folder is opened as
                                            ' well as created.
                                            f49.CheckBox1.Checked = True
                                            f49.Button1.PerformClick()
                                        End Sub)
            Run(F3, "NewFolderToolStripMenuItem_Click", F3, EventArgs.Empty)
        End Using
        Assert.True(Directory.Exists(d & "neu"))
        ' Location becomes the folder plus "\neu\".
        Assert.Equal(d & "\neu\", F4.Location.Text)
    End Sub

    <Fact>
    Public Sub Search_shortcut_lists_the_photos_found_as_search_result()
        Dim d = Pics("a.png", "b.bmp")
        Directory.CreateDirectory(d & "sub")
        File.Copy(d & "a.png", d & "sub/c.png")
        ' An empty folder is shown first, so the result cannot come from the list already shown.
        Show(Pics())
        Dim f9 = LorriBex.My.MyProject.Forms.Form9
        Using WhenShown(Function() f9, Sub()
                                           f9.TextBox1.Text = d
                                           f9.Button1.PerformClick()
                                       End Sub)
            F3.SearchToolStripMenuItem.PerformClick()
        End Using
        Assert.Equal("Suchergebnis", F4.Location.Text)
        ' The search also finds c.png in sub. Order is not part of the check, so the names are
        ' sorted first.
        Assert.Equal({"a.png", "b.bmp", "c.png"}, Names().OrderBy(Function(n) n).ToArray())
    End Sub

    <Fact>
    Public Sub Description_is_stored_beside_the_photo()
        Dim d = Pics("a.png")
        Show(d)
        SelectOne(0)
        ' The button closes Form35 before it opens it, so the instance is looked up when shown.
        Using WhenShown(Function() LorriBex.My.MyProject.Forms.Form35, Sub()
                                                                          LorriBex.My.MyProject.Forms.Form35.TextBox1.Text = "Urlaub"
                                                                          LorriBex.My.MyProject.Forms.Form35.Button1.PerformClick()
                                                                      End Sub)
            Run(F3, "ToolStripButton18_Click", F3, EventArgs.Empty)
        End Using
        ' On Linux, d & "\Descriptions.oc" names a file whose name starts with "\" inside the pics
        ' folder. It holds the photo name on one line and the description on the next.
        Assert.Equal({"a.png", "Urlaub"}, File.ReadAllLines(d & "\Descriptions.oc"))
    End Sub

    <Fact>
    Public Sub Multi_rename_numbers_the_selected_photos()
        Show(Pics("x.png", "y.png"))
        F3.AlleAuswählen()
        Dim f20 = LorriBex.My.MyProject.Forms.Form20
        Using WhenShown(Function() f20, Sub()
                                            f20.TextBox2.Text = "Foto"
                                            f20.CheckBox1.Checked = True
                                            f20.Button1.PerformClick()
                                        End Sub)
            F3.RenameToolStripMenuItem.PerformClick()
        End Using
        ' Each selected photo gets the base name and " (n)" counted from 1, keeping its extension.
        Assert.Equal({"Foto (1).png", "Foto (2).png"}, Names())
    End Sub

    <Fact>
    Public Sub Folder_tree_opens_the_chosen_folder()
        Dim d = Pics("t.png")
        Show(Pics("a.png"))
        ' Button32 opens Form31 with the folder tree.
        Run(F3, "ToolStripButton32_Click", F3, EventArgs.Empty)
        Dim f31 = LorriBex.My.MyProject.Forms.Form31
        ' Starting from root node 0, each path segment is looked up among the children: "/h/pics/"
        ' gives "h", then "pics". Every node is expanded first so that its children exist.
        Dim node = f31.TreeView1.Nodes(0)
        For Each teil In d.Trim("/"c).Split("/"c)
            node.Expand()
            node = node.Nodes.Cast(Of TreeNode).First(Function(n) n.Text = teil)
        Next
        f31.TreeView1.SelectedNode = node
        ' Button1 opens the selected tree node's folder.
        f31.Button1.PerformClick()
        f31.Close()
        Assert.Equal({"t.png"}, Names())
    End Sub

    <Fact>
    Public Sub Copied_path_pasted_back_opens_that_folder()
        Dim d = Pics("p.png")
        Show(d)
        ' MenuItem3 copies the shown folder's path; another folder is then shown, and pasting
        ' opens the copied one again.
        Run(F3, "ToolStripMenuItem3_Click", F3, EventArgs.Empty)
        Show(Pics("a.png", "b.png"))
        Run(F3, "PfadAusZwischenablageeinfügenToolStripMenuItem1_Click", F3, EventArgs.Empty)
        Assert.Equal({"p.png"}, Names())
    End Sub

    <Fact>
    Public Sub Only_an_empty_folder_is_deleted_from_the_navigation_list()
        Dim d = Pics("a.png")
        Directory.CreateDirectory(d & "leer")
        Directory.CreateDirectory(d & "voll")
        File.WriteAllText(d & "voll/x.txt", "x")
        Show(d)
        ' Creates the list's handle before selection, as in the navigation test.
        Dim h = F3.ListView1.Handle
        ' Both folders are tried with Yes answered, but only the empty one may go.
        For Each n In {"leer", "voll"}
            F3.ListView1.Items.Cast(Of ListViewItem).First(Function(i) i.Text = n).Selected = True
            Using AnswerMsgBoxes(DialogResult.Yes)
                Run(F3, "OrdnerlöschenToolStripMenuItem_Click", F3, EventArgs.Empty)
            End Using
        Next
        Assert.False(Directory.Exists(d & "leer"))
        Assert.True(Directory.Exists(d & "voll"))
        ' The deleted folder is also removed from the navigation list.
        Assert.DoesNotContain("leer", F3.ListView1.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
    End Sub

    <Fact>
    Public Sub Selected_photo_is_shown_on_the_second_screen()
        Show(Pics("a.bmp", "b.bmp"))
        Dim f10 = LorriBex.My.MyProject.Forms.Form10
        ' The image is cleared first, so the assertion can only see an image set by Auswaehlen.
        f10.PictureBox1.Image = Nothing
        ' As the start sets it with Preview_on_2nd_Screen = 1 and a second screen found.
        SetField(F3, "quickviewOn2ndScreen", 1)
        Try
            ' Auswaehlen(1) selects b.bmp, and with the flag at 1 it is also shown in Form10 at
            ' 64×48.
            F3.Auswaehlen(1)
        Finally
            ' F3 is shared, so the flag is reset even when Auswaehlen throws.
            SetField(F3, "quickviewOn2ndScreen", 0)
        End Try
        Assert.Equal(New Size(64, 48), f10.PictureBox1.Image.Size)
    End Sub

    <Fact>
    Public Sub Help_key_starts_the_help_of_the_hub()
        F3.HelpToolStripMenuItem.PerformClick()
        ' The help command starts the hub with "/help50".
        Assert.NotNull(Started("OC-all-CPUs-Ext.exe", "/help50"))
    End Sub

    <Fact>
    Public Sub Edit_keys_F4_and_Ctrl_E_hand_the_photo_to_the_picture_editor()
        ' With Internal_Editor set to 1, edits are handed to the hub with "/peditor" followed
        ' directly by the path.
        SaveSetting(App, "Settings", "Internal_Editor", "1")
        Dim d = Pics("a.bmp", "b.bmp")
        Show(d)
        ' Both menu items, F4 and Ctrl+E, are checked, each after selecting b.bmp again.
        For Each item In {F3.EditToolStripMenuItem, F3.EditToolStripMenuItem1}
            SelectOne(1)
            item.PerformClick()
            Assert.NotNull(Started("OC-all-CPUs-Ext.exe", "/peditor" & d & "\b.bmp"))
        Next
    End Sub

    ' Accepts the folder dialog that the code shows (under Mono a form) with the folder given.
    Private Function AcceptFolder(folder As String) As Timer
        ' The preset path is what the dialog returns when accepted.
        F3.FolderBrowserDialog1.SelectedPath = folder
        Dim t As New Timer With {.Interval = 300}
        AddHandler t.Tick, Sub()
                               ' OpenForms is copied with ToList, because clicking can close a
                               ' form and change the collection during the loop. The timer is
                               ' never stopped and keeps accepting until it is disposed.
                               For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                   If f.Visible AndAlso f.GetType().Name = "DialogForm" AndAlso f.AcceptButton IsNot Nothing Then CType(f.AcceptButton, Button).PerformClick()
                               Next
                           End Sub
        t.Start()
        Return t
    End Function

    <Fact>
    Public Sub Copy_key_F5_copies_into_the_chosen_folder()
        ' With the hash check off, the copy does not go through the hub.
        SaveSetting(App, "Settings", "Copy_SHA256_Check", 0)
        Dim d = Pics("a.png")
        Dim dest = Pics()
        Show(d)
        F3.AlleAuswählen()
        Using AcceptFolder(dest)
            F3.CopyToolStripMenuItem.PerformClick()
        End Using
        ' A copy keeps the source file.
        Assert.True(File.Exists(dest & "a.png") And File.Exists(d & "a.png"))
    End Sub

    <Fact>
    Public Sub Move_keys_F6_and_Ctrl_X_move_into_the_chosen_folder()
        ' Each menu item gets its own new source and destination, so the second move does not see
        ' the first one's result.
        For Each item In {F3.MoveToolStripMenuItem, F3.MoveToolStripMenuItem1}
            Dim d = Pics("a.png")
            Dim dest = Pics()
            Show(d)
            F3.AlleAuswählen()
            Using AcceptFolder(dest)
                item.PerformClick()
            End Using
            Assert.True(File.Exists(dest & "a.png") And Not File.Exists(d & "a.png"))
        Next
    End Sub

    <Fact>
    Public Sub Print_key_Ctrl_P_opens_print_with_the_selected_photo()
        Dim d = Pics("a.bmp", "b.bmp")
        Show(d)
        SelectOne(1)
        Dim f32 = LorriBex.My.MyProject.Forms.Form32
        Dim shown As String = Nothing
        Using WhenShown(Function() f32, Sub()
                                            ' Label1 holds the full path of the selected photo;
                                            ' Button2 then closes the form so the command returns.
                                            shown = f32.Label1.Text
                                            f32.Button2.PerformClick()
                                        End Sub)
            F3.PrintToolStripMenuItem.PerformClick()
        End Using
        Assert.Equal(d & "\b.bmp", shown)
    End Sub

    <Fact>
    Public Sub Full_screen_key_F11_fits_the_window_to_the_screen_and_back()
        ' Explicit bounds let the test check that the second press restores exactly these bounds.
        Dim before As New Rectangle(30, 40, 500, 400)
        F3.Bounds = before
        F3.FullScreenToolStripMenuItem.PerformClick()
        ' Full screen means the primary screen's working area.
        Assert.Equal(Screen.PrimaryScreen.WorkingArea, F3.Bounds)
        F3.FullScreenToolStripMenuItem.PerformClick()
        Assert.Equal(before, F3.Bounds)
    End Sub

    ' Types a file name into the file dialog with the given title (under Mono a form) and accepts it.
    Private Shared Function FileDialogAnswer(title As String, name As String) As Timer
        Dim t As New Timer With {.Interval = 300}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                   If f.Text = title Then
                                       ' The timer stops before the click, so a later tick cannot
                                       ' answer the dialog a second time.
                                       t.Stop()
                                       ' The control tree is walked breadth-first: the list grows
                                       ' while it is indexed, and the 1001-step cap bounds the
                                       ' walk.
                                       Dim all = New List(Of Control) From {f}
                                       For i = 0 To 1000
                                           If i >= all.Count Then Exit For
                                           all.AddRange(all(i).Controls.Cast(Of Control))
                                       Next
                                       ' The visible editable drop-down is taken as the file name
                                       ' field, and the full path is typed into it.
                                       all.OfType(Of ComboBox).First(Function(c) c.Visible AndAlso c.DropDownStyle = ComboBoxStyle.DropDown).Text = name
                                       CType(f.AcceptButton, Button).PerformClick()
                                   End If
                               Next
                           End Sub
        t.Start()
        Return t
    End Function

    <Fact>
    Public Sub Memory_card_import_copies_the_chosen_photo_with_the_label()
        Dim src = Pics("card.png")
        Dim dest = Pics()
        Show(dest)
        Dim f11 = LorriBex.My.MyProject.Forms.Form11
        f11.initForm()
        ' EinlesenLaufwerke fills the drive list, including the entry "Anderes USB-Gerät".
        f11.EinlesenLaufwerke()
        ' Creates the list's handle before SelectedItem is set, as the form is never shown.
        Dim h = f11.ListBox1.Handle
        f11.ListBox1.SelectedItem = "Anderes USB-Gerät"
        f11.TextBox1.Text = dest
        ' A start refused for the missing label keeps the drive list polling.
        f11.TextBox2.Text = ""
        Using AnswerMsgBoxes(DialogResult.OK)
            Run(f11, "Button1_Click", f11, EventArgs.Empty)
        End Using
        ' After a start refused for the missing label, Timer2 is still enabled.
        Assert.True(f11.Timer2.Enabled)
        f11.TextBox2.Text = "Karte_"
        Dim seen As New List(Of String)
        ' seen is passed to the message-box answerer, and it must stay empty for the import to
        ' count as clean.
        Using t1 = FileDialogAnswer("Fotos von einem USB-Gerät importieren", src & "card.png"), t2 = AnswerMsgBoxes(DialogResult.OK, seen)
            Run(f11, "Button1_Click", f11, EventArgs.Empty)
        End Using
        ' The file is named with the label and counter 00001 and keeps the source's extension. The
        ' failure text lists the messages and the drive entry chosen.
        Assert.True(File.Exists(dest & "Karte_00001.png"), String.Join("|", seen) & f11.ListBox1.Text)
        Assert.Empty(seen)
    End Sub

    <Fact>
    Public Sub ZIP_hands_the_selection_and_target_to_OCCmpr()
        Dim d = Pics("a.png", "b.png")
        Show(d)
        F3.AlleAuswählen()
        ' The target is typed into the save dialog that the ZIP command shows.
        Using FileDialogAnswer("In ZIP-Archiv packen", d & "fotos.zip")
            Run(F3, "ToolStripButton15_Click", F3, EventArgs.Empty)
        End Using
        Assert.NotNull(Started("OCCmpr.exe", "/zip"))
        Assert.Equal(d & "fotos.zip", GetSetting(App, "Settings", "ZIP_Pfad"))
        ' The selected photos are copied into the ZIP folder under User, where OCCmpr is pointed.
        Assert.Equal({"a.png", "b.png"}, Directory.GetFiles(User & "ZIP").Select(Function(f) Path.GetFileName(f)).OrderBy(Function(n) n))
        ' A photo gone from disk stops the packing with one (error) message, and nothing is handed over.
        File.Delete(d & "b.png")
        Dim seen As New List(Of String)
        Using t1 = FileDialogAnswer("In ZIP-Archiv packen", d & "ohne.zip"), t2 = AnswerMsgBoxes(DialogResult.OK, seen)
            Run(F3, "ToolStripButton15_Click", F3, EventArgs.Empty)
        End Using
        ' Exactly one message may appear for the missing photo.
        Assert.Single(seen)
        ' ZIP_Pfad keeps the first target, so "ohne.zip" was never stored.
        Assert.Equal(d & "fotos.zip", GetSetting(App, "Settings", "ZIP_Pfad"))
    End Sub
End Class
