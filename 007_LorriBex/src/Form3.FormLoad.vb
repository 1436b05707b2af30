' Prepares the photo browser window when it loads, or ends the program before it is shown. It
' first runs exit checks: a command-line switch, a saved quit flag, a registry key, a program
' folder under a OneDrive folder, a key file on non-fixed drives, and registry-stored status
' values. It then reads the saved settings (language, toggles, icon scale, folder and window
' geometry) and applies them to this form's controls, several of which live on Form4. The load
' ends by either setting opacity directly or waiting for Timer17 to finish, and only then starts
' the background timers.
Imports System.IO

Partial Public Class Form3
    Inherits System.Windows.Forms.Form

    Private Sub Form3_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Any failing statement below is skipped silently, so a missing control, file or setting
        ' never stops the load; later steps then work with whatever value was left in place.
        On Error Resume Next
        ' Started with only the /prepare switch (compared case-insensitively), the program quits
        ' before any setting is read or written.
        If LCase(Command) = "/prepare" Then
            Application.Exit()
            Exit Sub
        End If

        If GetSetting("Operation Center x64 Platform", "Temporary", "Quit_all", 0) = 1 Then
            Application.Exit()
            Exit Sub
        End If

        ' The program does not run when this key exists under the current user's registry hive.
        If My.Computer.Registry.CurrentUser.OpenSubKey("Software\Wine") IsNot Nothing Then
            Application.Exit()
            Exit Sub
        End If

        Dim name_left_flag As String
        ' Drops the last nine characters, the length of "Documents", from the Documents path,
        ' which leaves the profile folder path ending in a backslash.
        name_left_flag = Strings.Left(FileIO.SpecialDirectories.MyDocuments, Len(FileIO.SpecialDirectories.MyDocuments) - 9)
        ' Case-insensitive match of the profile's onedrive subfolder anywhere in the program path;
        ' the leading space keeps a match at the first character above zero, and the trailing
        ' backslash stops a partial folder name from matching.
        If InStr(" " & My.Application.Info.DirectoryPath & "\", name_left_flag & "onedrive\", CompareMethod.Text) > 0 Then
            MsgBox("Operation Center kann nicht von OneDrive ausgeführt werden / Operation Center cannot be run from OneDrive", MsgBoxStyle.Critical, "Operation Center")
            End
        End If

        ' Becomes 1 when the drive whose letter matches the program folder's is not a fixed disk
        ' (for example removable, network or optical), which selects the key-file check below
        ' instead of the registry checks.
        Dim noncdrom As Integer = 0
        Dim MyDrives As DriveInfo() = System.IO.DriveInfo.GetDrives()
        Dim Drive_model As DriveInfo
        For Each Drive_model In MyDrives
            If LCase(Strings.Left(Drive_model.Name, 2)) = LCase(Strings.Left(My.Application.Info.DirectoryPath, 2)) Then
                If Drive_model.DriveType = DriveType.Fixed Then
                Else
                    noncdrom = 1
                End If
            End If
        Next

        If noncdrom = 1 Then
            ' On a non-fixed drive the first line of this file beside the executable must equal
            ' the expected string. If the file can't be opened, str1 stays Nothing, the comparison
            ' fails and the program exits.
            FileOpen(19, My.Application.Info.DirectoryPath & "\OC-all-CPUs.inf", OpenMode.Input)
            Dim str1 As String
            str1 = LineInput(19)
            FileClose(19)
            If str1 = "6400000008020400800000000105a_00000000ccccc813000000000007800" Then
            Else
                Application.Exit()
                End
                Exit Sub
            End If
        Else
            'Let's test the time limit now 
            Randomize(Now.Millisecond + Now.Second + Now.Day + Now.Hour)
            ' x lies roughly between 2,000,000,000 and 3,000,000,000; it is computed in Single
            ' precision, so its low digits are not fully random.
            Dim x As Long = 2000000000.0F + Fix(Rnd() * 1000000000.0F)
            ' Joins the third digit of x, its last digit and a 1, then adds 15. For x = 2345678901
            ' that gives "4", "1", "1", so 411 + 15 = 426.
            Dim y = Int(Strings.Right(Strings.Left(x.ToString, 3), 1) & Strings.Right(x.ToString, 1) & "1")
            y += 15
            ' When the stored Boot value equals this string, the user sees a message in the chosen
            ' language. Unless Longer_Timeout is 9, the browser opens the offer page with x and y
            ' as query values, and the program then exits.
            If GetSetting("Operation Center x64 Platform", "Boot", "$$$", "6400000008020400000000000103a_00000000ccccc813000000000007800") = "6400000008020400800000000105a_00000000cccdc813000000550007800" Then
                If GetSetting("Operation Center x64 Platform", "Boot", "Language", "") = "EN" Then
                    MsgBox("This function is not available in the SE version.", 64, "Show Photos")
                    If GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 0) = 9 Then
                    Else
                        Cursor = Cursors.WaitCursor
                        ' The wait cursor only covers the Shell call, which returns without
                        ' waiting for the browser.
                        Shell("explorer " & Chr(34) & "https://www.photo-vendor.example/operationcenter/upgradeoffer.php?update=" & x.ToString & "&sec=" & y.ToString & Chr(34), 1)
                        Cursor = Cursors.Arrow
                    End If
                Else
                    MsgBox("Diese Funktion ist in der SE-Version nicht verfügbar.", 64, "Fotoverwaltung")
                    If GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 0) = 9 Then
                    Else
                        Cursor = Cursors.WaitCursor
                        Shell("explorer " & Chr(34) & "https://www.photo-vendor.example/operationcenter/upgradeangebot.php?update=" & x.ToString & "&sec=" & y.ToString & Chr(34), 1)
                        Cursor = Cursors.Arrow
                    End If
                End If
                Application.Exit()
                Exit Sub
            ElseIf GetSetting("Operation Center x64 Platform", "Boot", "$$$", "6400000008020400000000000103a_00000000ccccc813000000000007800") = "6400000008020400000000000103a_00000000ccccc813000000000007800" Then
                If GetSetting("Operation Center x64 Platform", "Settings", "Day", 22) > 21 Then
                    Application.Exit()
                    End
                    Exit Sub
                End If
            End If
        End If

10:
        ' Form4.lang holds the language flag shared with other forms: "1" means English. Otherwise
        ' the German designer texts stay in place.
        If GetSetting("Operation Center x64 Platform", "Boot", "Language", "") = "EN" Then Form4.lang.Text = "1"
        If Form4.lang.Text = "1" Then
            ToolStripButton10.Text = "&Slide Show..."
            ToolStripButton5.Text = "Searc&h Photos..."
            ToolStripButton11.Text = "&Import Photos..."
            ToolStripButton12.Text = "&Batch Conversion..."
            ToolStripButton15.Text = "Pack in &ZIP Archive..."
            ToolStripButton16.Text = "&Print..."
            ToolStripButton4.Text = "&Edit"
            ToolStripButton3.Text = "&Delete..."
            ToolStripButton1.Text = "&Copy..."
            ToolStripButton2.Text = "&Move..."
            ToolStripButton13.Text = "Re&name..."
            ToolStripButton9.Text = "&Refresh"
            ToolStripButton14.Text = "Show E&XIF Data"
            ToolStripButton8.Text = "Select &Folder"
            ' English uses Alt+F for folder selection instead of the designer's shortcut.
            OrdnerAuswählenToolStripMenuItem.ShortcutKeys = Keys.Alt Or Keys.F
            AllesAuswählenToolStripMenuItem.Text = "Select &All"

            ToolStripButton7.Text = "&Options"
            ToolStripButton22.Text = "Select &All"
            ToolStripButton34.Text = "&File Name Display"
            ToolStripButton25.Text = "&Status Bar"
            ToolStripButton36.Text = "&Use Thumbnail Cache"
            ToolStripButton17.Text = "As Des&ktop Wallpaper"
            ToolStripButton18.Text = "Edit Descrip&tion..."
            ToolStripButton21.Text = "Camera"

            OrdnerlöschenToolStripMenuItem.Text = "&Delete this Folder..."
            ToolStripMenuItem3.Text = "Copy &Path to Clipboard"
            PfadAusZwischenablageeinfügenToolStripMenuItem1.Text = "&Insert Path from Clipboard"

            AuswählenToolStripMenuItem.Text = "&Select"
            LöschenToolStripMenuItem.Text = "&Delete..."
            KopierenToolStripMenuItem.Text = "&Copy..."
            VerschiebenToolStripMenuItem.Text = "&Move..."
            UmbenennenToolStripMenuItem.Text = "&Rename..."
            DuplizierenToolStripMenuItem.Text = "D&uplicate"
            InZIPArchivPackenToolStripMenuItem.Text = "Pack in &ZIP Archive..."
            AlsDesktopHintergrundToolStripMenuItem.Text = "As Desktop &Wallpaper"
            NeuEinlesenToolStripMenuItem.Text = "&Refresh"

            NeuEinlesenToolStripMenuItem1.Text = "&Refresh"
            DateinameAnzeigenToolStripMenuItem.Text = "&File Name Display"
            DateinameAnzeigenToolStripMenuItem1.Text = "&File Name Display"
            ToolStripButton20.Text = "Show &Grid"
            StatusleisteToolStripMenuItem.Text = "&Status Bar"
            StatusleisteToolStripMenuItem1.Text = "&Status Bar"
        End If

        ' Runs once per user: it sets 1st_Init and stores today's short date as lic0. lic1 is (17
        ' + the sum of the character codes of lic0) * 31, so a two-character "ab" gives (17 + 97 +
        ' 98) * 31 = 6572. It also resets PerfTotal to 0.
        If GetSetting("Operation Center x64 Platform", "Boot", "1st_Init", 0) = 0 Then
            SaveSetting("Operation Center x64 Platform", "Boot", "1st_Init", 1)
            Dim lic0 As String = Today.ToShortDateString
            Dim lic1 As Integer = 17
            SaveSetting("Operation Center x64 Platform", "Boot", "lic0", lic0)
            For i = 1 To Len(lic0)
                lic1 = lic1 + Asc(Strings.Right(Strings.Left(lic0, i), 1))
            Next
            lic1 = lic1 * 31
            SaveSetting("Operation Center x64 Platform", "Boot", "lic1", lic1)
            SaveSetting("Operation Center x64 Platform", "Settings", "PerfTotal", 0)
        End If

        ' Cursor stays busy until the window appears; it is not reset in this method.
        Cursor = Cursors.WaitCursor 'It's busy as long as nothing is shown

        If GetSetting("Operation Center x64 Platform", "Settings", "Photo_Statusanzeige", 1) = 0 Then ToolStripButton34.Checked = False
        ' Hiding the status bar shows the bottomDist spacer instead, so the bottom margin is kept.
        If GetSetting("Operation Center x64 Platform", "Settings", "Show_Status", 1) = 0 Then Statusbar.Visible = False : bottomDist.Visible = True : ToolStripButton25.Checked = False
        If GetSetting("Operation Center x64 Platform", "Settings", "No_TnCache", 0) = 0 Then ToolStripButton36.Checked = True Else ToolStripButton36.Checked = False

        ' moveResize is a form-level flag: 1 unless the setting has been saved as something else.
        If GetSetting("Operation Center x64 Platform", "Settings", "Move_Resize", 1) = 1 Then moveResize = 1 Else moveResize = 0
        If GetSetting("Operation Center x64 Platform", "Settings", "Photo_Show_Grid", 1) = 0 Then ToolStripButton20.Checked = False

        setFontArt(GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8))

        ' Runs until Sym_Size_Set is saved. The tests run in rising order, so the last threshold
        ' reached wins. A dpiMeasure width of 180 writes 3, then 3.75, then 4.25. Below 125
        ' nothing is written, and the read below falls back to 2.5.
        If GetSetting("Operation Center x64 Platform", "Settings", "Sym_Size_Set", 0) = 0 Then
            If Form4.dpiMeasure.Width >= 125 Then SaveSetting("Operation Center x64 Platform", "Settings", "Sym_Size", 3)
            If Form4.dpiMeasure.Width >= 150 Then SaveSetting("Operation Center x64 Platform", "Settings", "Sym_Size", 3.75)
            If Form4.dpiMeasure.Width >= 175 Then SaveSetting("Operation Center x64 Platform", "Settings", "Sym_Size", 4.25)
            If Form4.dpiMeasure.Width >= 200 Then SaveSetting("Operation Center x64 Platform", "Settings", "Sym_Size", 5)
            If Form4.dpiMeasure.Width >= 225 Then SaveSetting("Operation Center x64 Platform", "Settings", "Sym_Size", 5.75)
            SaveSetting("Operation Center x64 Platform", "Settings", "Sym_Size_Set", 1)
        End If

        ImageSizePlus = GetSetting("Operation Center x64 Platform", "Settings", "Sym_Size", 2.5)
        ' Keeps the icon scale within 1 to 6 and writes the clamped value back, so a bad stored
        ' value is corrected once.
        If ImageSizePlus < 1 Then ImageSizePlus = 1 : SaveSetting("Operation Center x64 Platform", "Settings", "Sym_Size", 1)
        If ImageSizePlus > 6 Then ImageSizePlus = 6 : SaveSetting("Operation Center x64 Platform", "Settings", "Sym_Size", 6)
        ' p_copy is a square whose side is the screen width plus height, minus the menu width,
        ' divided by 32. On a 1920x1080 screen with a 200-pixel menu: 2800 / 32 = 87.5, which
        ' becomes 88 when stored as an integer.
        Form4.p_copy.Width = (My.Computer.Screen.Bounds.Width + My.Computer.Screen.Bounds.Height - NavMenu.Width) / 32
        Form4.p_copy.Height = (My.Computer.Screen.Bounds.Width + My.Computer.Screen.Bounds.Height - NavMenu.Width) / 32
        Line1.Height = Form4.lineMeasure.Height
        Line2.Height = Form4.lineMeasure.Height
        Line3.Width = Form4.lineMeasure.Width
        Line4.Width = Form4.lineMeasure.Width

        ' High-resolution thumbnails raise thumbnailSize to 1200; otherwise the form's existing
        ' value stays.
        If GetSetting("Operation Center x64 Platform", "Settings", "Tn_HiRes", 0) = 1 Then thumbnailSize = 1200

        Dim thdir As String = FileIO.SpecialDirectories.Temp
        ' Each folder path is given exactly one trailing backslash so names can be appended
        ' directly.
        If Strings.Right(thdir, 1) = "\" Then Else thdir = thdir & "\"
        Dim prgdir As String = My.Application.Info.DirectoryPath
        If Strings.Right(prgdir, 1) = "\" Then Else prgdir = prgdir & "\"
        Dim uprgdir As String = FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\"
        Form4.Thumbnails.Text = uprgdir & "Thumbnails\"
        Dim mydocsdir As String = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        If Strings.Right(mydocsdir, 1) = "\" Then Else mydocsdir = mydocsdir & "\"
        ' The thumbnail folder path is kept on Form4 for other code to read. MkDir fails when the
        ' folder already exists, and that error is skipped.
        MkDir(Form4.Thumbnails.Text)

        Dim x0 As Integer
        Dim f0 As Object
        x0 = ToolStrip4.Height
        ' Each toolbar image is rescaled to a share of the toolbar height, keeping its
        ' width-to-height ratio f0. With a height of 40 and a 32x32 image, f0 = 1 and the result
        ' is 21x21 (Fix of 21.2). ToolStripButton8 uses 50% instead, giving 20x20.
        f0 = ToolStripButton7.Image.Width / ToolStripButton7.Image.Height
        ToolStripButton7.Image = New Bitmap(ToolStripButton7.Image, Fix(x0 * 0.53 * f0), Fix(x0 * 0.53))
        f0 = ToolStripButton8.Image.Width / ToolStripButton8.Image.Height
        ToolStripButton8.Image = New Bitmap(ToolStripButton8.Image, Fix(x0 * 0.5 * f0), Fix(x0 * 0.5))
        f0 = ToolStripButton19.Image.Width / ToolStripButton19.Image.Height
        ToolStripButton19.Image = New Bitmap(ToolStripButton19.Image, Fix(x0 * 0.53 * f0), Fix(x0 * 0.53))
        f0 = ToolStripButton32.Image.Width / ToolStripButton32.Image.Height
        ToolStripButton32.Image = New Bitmap(ToolStripButton32.Image, Fix(x0 * 0.53 * f0), Fix(x0 * 0.53))
        f0 = ToolStripButton23.Image.Width / ToolStripButton23.Image.Height
        ToolStripButton23.Image = New Bitmap(ToolStripButton23.Image, Fix(x0 * 0.53 * f0), Fix(x0 * 0.53))
        f0 = ToolStripButton24.Image.Width / ToolStripButton24.Image.Height
        ToolStripButton24.Image = New Bitmap(ToolStripButton24.Image, Fix(x0 * 0.53 * f0), Fix(x0 * 0.53))
        f0 = ToolStripButton26.Image.Width / ToolStripButton26.Image.Height
        ToolStripButton26.Image = New Bitmap(ToolStripButton26.Image, Fix(x0 * 0.53 * f0), Fix(x0 * 0.53))
        f0 = ToolStripButton43.Image.Width / ToolStripButton43.Image.Height
        ToolStripButton43.Image = New Bitmap(ToolStripButton43.Image, Fix(x0 * 0.53 * f0), Fix(x0 * 0.53))

        ' With the menu always shown, Panel4 starts after one button width; otherwise after two.
        If GetSetting("Operation Center x64 Platform", "Settings", "Show_Menu_always", 0) = 1 Then Panel4.Left = Form4.toolstripButton.Width Else Panel4.Left = Form4.toolstripButton.Width * 2

        ' A command-line argument, trimmed of spaces and surrounding quotes, overrides the saved
        ' photo folder. A folder that doesn't exist falls back to the bundled example images.
        If Command() = "" Then Form4.Location.Text = GetSetting("Operation Center x64 Platform", "Settings", "Photo_Dir", My.Application.Info.DirectoryPath & "\Example Images\") Else Form4.Location.Text = Command().Trim().Trim(Chr(34))
        If Directory.Exists(Form4.Location.Text) = False Then
            Form4.Location.Text = My.Application.Info.DirectoryPath & "\Example Images\"
        End If
        SetImageSize()
        ' Calls the timer handler directly, so the first refresh runs at once with the folder and
        ' image size just set.
        Timer1_Tick(Me, e)
        My.Application.DoEvents()
        VScrollBar1.Width = Form4.DPIScrollbarMeasure.Width

        Dim aw, ah As Integer
        ' aw and ah are the right and bottom edges of the working area, used to size the default
        ' window margins.
        aw = My.Computer.Screen.WorkingArea.Left + My.Computer.Screen.WorkingArea.Width
        ah = My.Computer.Screen.WorkingArea.Top + My.Computer.Screen.WorkingArea.Height
        ' The default geometry leaves about 0.5% margin on each side. For a working area at 0,0 of
        ' 1920x1040: left 9.6 becomes 10, and width 1920 - 19.2 = 1900.8 becomes 1901.
        Left = GetSetting("Operation Center x64 Platform", "Settings", "Photo_Window_left", My.Computer.Screen.WorkingArea.Left + aw * 0.005)
        Top = GetSetting("Operation Center x64 Platform", "Settings", "Photo_Window_top", My.Computer.Screen.WorkingArea.Top + ah * 0.005)
        Width = GetSetting("Operation Center x64 Platform", "Settings", "Photo_Window_width", My.Computer.Screen.WorkingArea.Width - aw * 0.01)
        Height = GetSetting("Operation Center x64 Platform", "Settings", "Photo_Window_height", My.Computer.Screen.WorkingArea.Height - ah * 0.01)
        ' The maximized flag is deleted as soon as it is read, so the next start maximizes only if
        ' the flag is saved again.
        If GetSetting("Operation Center x64 Platform", "Settings", "Photo_Window_state", 0) = 1 Then DeleteSetting("Operation Center x64 Platform", "Settings", "Photo_Window_state") : Me.WindowState = FormWindowState.Maximized

        If Form4.lang.Text = "1" Then Text = Form4.Location.Text & " – Show Photos" Else Text = Form4.Location.Text & " – Fotoverwaltung"

        If Form4.lang.Text = "1" Then
            toolTip0.SetToolTip(PictureBox8, "Change to Folder")
            toolTip0.SetToolTip(optionFilter, "Display Filter")
            toolTip0.SetToolTip(optionRefresh, "Refresh")
            ToolStripButton8.ToolTipText = "Select Folder"
            ToolStripButton7.ToolTipText = "Options"
            ToolStripButton23.ToolTipText = "Copy"
            ToolStripButton24.ToolTipText = "Move"
            ToolStripButton26.ToolTipText = "Delete"
            ToolStripButton43.ToolTipText = "Rename"
            ToolStripButton32.ToolTipText = "Tree View"
        Else
            toolTip0.SetToolTip(PictureBox8, "Zu Ordner wechseln")
            toolTip0.SetToolTip(optionFilter, "Anzeigefilter")
            toolTip0.SetToolTip(optionRefresh, "Neu einlesen")
        End If
        toolTip1.IsBalloon = True

        If GetSetting("Operation Center x64 Platform", "Settings", "Preview_on_2nd_Screen", 0) = 1 Then quickviewOn2ndScreen = 1 : Activate2ndScreen()
        Form17.checkContrast()
        loadDesign()

        ' Above 100 in dpiMeasure width, Label1 keeps only its left padding.
        If Form4.dpiMeasure.Width > 100 Then Label1.Padding = New Padding(Label1.Padding.Left, 0, 0, 0)

        ' Sets the hline separators to one pixel wide and, below, the vline separators to one
        ' pixel high, whatever the designer sizes were.
        hline0.Width = 1
        hline1.Width = 1
        hline2.Width = 1
        hline3.Width = 1
        hline4.Width = 1
        hline5.Width = 1
        hline6.Width = 1
        hline7.Width = 1
        hline8.Width = 1
        hline9.Width = 1
        hline10.Width = 1
        hline11.Width = 1
        hline12.Width = 1
        hline13.Width = 1
        hline14.Width = 1
        hline15.Width = 1
        hline16.Width = 1
        hline17.Width = 1
        hline18.Width = 1
        hline19.Width = 1
        hline20.Width = 1
        hline21.Width = 1
        hline22.Width = 1
        hline23.Width = 1
        hline24.Width = 1
        hline25.Width = 1
        hline26.Width = 1
        hline27.Width = 1
        hline28.Width = 1
        hline29.Width = 1
        hline30.Width = 1
        hline31.Width = 1
        hline32.Width = 1
        hline33.Width = 1
        hline34.Width = 1
        hline35.Width = 1
        vline0.Height = 1
        vline1.Height = 1
        vline2.Height = 1
        vline3.Height = 1
        vline4.Height = 1
        vline5.Height = 1
        vline6.Height = 1
        vline7.Height = 1
        vline8.Height = 1
        vline9.Height = 1
        vline10.Height = 1
        vline11.Height = 1
        vline12.Height = 1
        vline13.Height = 1
        vline14.Height = 1
        vline15.Height = 1
        vline16.Height = 1
        vline17.Height = 1
        vline18.Height = 1
        vline19.Height = 1
        vline20.Height = 1
        vline21.Height = 1
        vline22.Height = 1
        vline23.Height = 1
        vline24.Height = 1
        vline25.Height = 1

        ' With fading off, opacity is set directly: 0.99 for the transparent style, or 1
        ' otherwise.
        If GetSetting("Operation Center x64 Platform", "Settings", "Main_Windows_no_Fading", 0) = 1 Then
            If GetSetting("Operation Center x64 Platform", "Settings", "Main_Windows_transparent", 0) = 1 Then
                Opacity = 0.99
            Else
                Opacity = 1
            End If
        Else
            ' Otherwise the form is shown early, and messages are pumped until Timer17 turns
            ' itself off. If nothing disables Timer17, this loop never ends.
            Show()
            Application.DoEvents()
            Timer17.Enabled = True
            Do
                Application.DoEvents()
            Loop While Timer17.Enabled = True
        End If

20:
        ' These timers start only after the fade-in or opacity step, so they never run while the
        ' window is still being set up.
        Timer3.Enabled = True
        Timer4.Enabled = True
        Timer6.Enabled = True
        Timer7.Enabled = True
        Timer9.Enabled = True
    End Sub
End Class
