Imports System.IO
Imports Microsoft.Win32
Imports System.Media
Imports System.ComponentModel


Partial Public Class Form1
    Inherits Form

    ''' <summary>
    ''' Runs the rest of the main window's startup in a fixed order: it captures layout metrics,
    ''' checks autostart and the saved position, refreshes the cached world map, applies the colour
    ''' design and font size, and sets texts and tooltips. It then starts the timers and optional
    ''' maintenance or cleanup, and finally sets opacity and shows the form. Several stages stop
    ''' early and exit the application when the Temporary\Start_Uninst setting is 1.
    ''' </summary>
    Sub continueInit()
        ' With Resume Next, any statement that throws is skipped and execution continues with the
        ' following line. A missing file, a failed download, an unconvertible setting or an
        ' out-of-range colour therefore never aborts startup; only that one statement has no
        ' effect.
        On Error Resume Next
        ' The clock position, Panel6 position and the form and Panel5 heights are recorded before
        ' loadSettings or the font-size block below can move or resize those controls, so the
        ' stored values reflect the designer layout.
        Form3.initForm()
        copyUhrPos = Uhr.Left
        copyFreePos = Panel6.Left
        originalF1h = Me.Height
        originalP5h = Panel5.Height

        loadSettings()
        ' Command() returns the whole argument string, so this matches only when the sole argument
        ' is /maintenance, in any letter case. Hiding these three panels here is undone or
        ' completed by the maintenance branch further down.
        If LCase(Command()) = "/maintenance" Then
            Panel1.Visible = False
            Panel3.Visible = False
            Panel5.Visible = False
        End If

        ' VELLETEC_zero is a one-shot flag. When it is 1, the autostart box is unchecked and the
        ' flag is deleted, so the next start goes through the drive check in the Else branch
        ' again.
        If GetSetting("Operation Center x64 Platform", "Settings", "VELLETEC_zero", 0) = 1 Then
            CheckBox1.Checked = False
            DeleteSetting("Operation Center x64 Platform", "Settings", "VELLETEC_zero")
        Else
            ' Drives are matched on their first two characters against the program's directory.
            ' For example, a directory of "D:\Tools\OC" gives "d:", which matches the drive named
            ' "D:\" after lowercasing. Only the drive holding the executable is examined.
            Dim DriveArray() As DriveInfo = DriveInfo.GetDrives()
            Dim Drive As DriveInfo
            For Each Drive In DriveArray
                If LCase(Strings.Left(Drive.Name, 2)) = LCase(Strings.Left(My.Application.Info.DirectoryPath, 2)) Then
                    ' On a fixed drive, the HKCU Run value is written on every start, overwriting
                    ' any previous one. The entry assembly path is wrapped in double quotes so a
                    ' path containing spaces survives as one command.
                    If Drive.DriveType = DriveType.Fixed Then
                        Dim Regkey As RegistryKey
                        Regkey = My.Computer.Registry.CurrentUser.CreateSubKey("Software\Microsoft\Windows\CurrentVersion\Run")
                        Regkey.SetValue("Operation Center Schnellzugriff", Chr(34) & System.Reflection.Assembly.GetEntryAssembly.Location & Chr(34))
                        Regkey.Close()
                    Else
                        ' When the program runs from a non-fixed drive (removable, network,
                        ' optical), the autostart box is forced off and disabled so it cannot be
                        ' switched on.
                        CheckBox1.Checked = False
                        CheckBox1.Enabled = False
                    End If
                End If
            Next Drive
        End If

        ' Each coordinate defaults to the same expression used at 52 and 53. The position is reset
        ' when the window would reach past the primary screen's right or bottom edge, or when
        ' either coordinate is negative. For example, on a 1920-wide screen with Width 400, a
        ' saved Left of 1700 gives 2100 > 1920. Both keys are deleted together, so Left and Top
        ' always fall back as a pair.
        If (GetSetting("Operation Center x64 Platform", "Settings", "VELLETEC_Left", My.Computer.Screen.WorkingArea.Left + My.Computer.Screen.WorkingArea.Width / 2 - Me.Width / 2) + Me.Width > My.Computer.Screen.Bounds.Width) Or (GetSetting("Operation Center x64 Platform", "Settings", "VELLETEC_Top", My.Computer.Screen.WorkingArea.Top + My.Computer.Screen.WorkingArea.Height - Me.Height) + Me.Height > My.Computer.Screen.Bounds.Height) Or GetSetting("Operation Center x64 Platform", "Settings", "VELLETEC_Left", My.Computer.Screen.WorkingArea.Left + My.Computer.Screen.WorkingArea.Width / 2 - Me.Width / 2) < 0 Or GetSetting("Operation Center x64 Platform", "Settings", "VELLETEC_Top", My.Computer.Screen.WorkingArea.Top + My.Computer.Screen.WorkingArea.Height - Me.Height) < 0 Then
            DeleteSetting("Operation Center x64 Platform", "Settings", "VELLETEC_Left")
            DeleteSetting("Operation Center x64 Platform", "Settings", "VELLETEC_Top")
        End If

        ' Default placement is horizontally centred and bottom-aligned in the working area. For
        ' example, with a working area of 0,0,1920,1040 and a 400×300 form: Left = 0 + 960 − 200 =
        ' 760 and Top = 0 + 1040 − 300 = 740.
        Me.Left = GetSetting("Operation Center x64 Platform", "Settings", "VELLETEC_Left", My.Computer.Screen.WorkingArea.Left + My.Computer.Screen.WorkingArea.Width / 2 - Me.Width / 2)
        Me.Top = GetSetting("Operation Center x64 Platform", "Settings", "VELLETEC_Top", My.Computer.Screen.WorkingArea.Top + My.Computer.Screen.WorkingArea.Height - Me.Height)
        ' This clamps only the top edge; a window taller than the working area would otherwise
        ' start above the screen.
        If Me.Top < 0 Then Me.Top = 0

        ' The form is built while minimized and only shown at the end. The maintenance branch is
        ' the one path that restores it to Normal first.
        Me.WindowState = FormWindowState.Minimized
        ' Opacity 0 keeps the window invisible while Application.Exit closes it. The same check
        ' recurs at later stages, and each stops startup at the point it is reached.
        If GetSetting("Operation Center x64 Platform", "Temporary", "Start_Uninst", 0) = 1 Then
            Me.Opacity = 0
            Application.Exit()
            Exit Sub
        End If

        ' The built-in image from PictureBox1 is the fallback map. It stays in place when the data
        ' section is skipped or the cached file cannot be read.
        Panel4.BackgroundImage = PictureBox1.Image

        Dim dritte As IO.FileStream

        If GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 0) = 9 Then GoTo very_short_timeout

        ' The cached map is invalidated once per calendar month. The month number, with -1 when
        ' missing, is compared with today's, so the file is deleted and the new month stored. Only
        ' the month is compared, not the year.
        If GetSetting("Operation Center x64 Platform", "Settings", "OC64_Data_Month", -1) <> Now.Month Then
            My.Computer.FileSystem.DeleteFile(WorkDir & "VELLETEC.data")
            SaveSetting("Operation Center x64 Platform", "Settings", "OC64_Data_Month", Now.Month)
        End If
        If Not My.Computer.FileSystem.FileExists(WorkDir & "VELLETEC.data") Then
            ' The control file is fetched only when no map file exists. It uses a 30000 ms
            ' timeout, no progress UI, and overwrites any earlier copy in WorkDir.
            My.Computer.Network.DownloadFile("http://www.brisario.example/data/OC64_data_file", WorkDir & "OC64_data_file", "", "", False, 30000, True)
            FileOpen(1, WorkDir & "OC64_data_file", OpenMode.Input)
            Dim eZeile As String = LineInput(1)
            If eZeile = "#Operation Center x64 Platform - Data File" Then
                eZeile = LineInput(1)
                Dim xBl As String = GetSetting("Operation Center x64 Platform", "Boot", "Version", "")
                If eZeile = "BLOCK_V" & UCase(xBl) Or eZeile = "BLOCK_ALL" Then SaveSetting("Operation Center x64 Platform", "Settings", "Block_v" & xBl, 1)
                If eZeile = "URGENT_V" & UCase(xBl) Or eZeile = "URGENT_ALL" Then SaveSetting("Operation Center x64 Platform", "Settings", "Urgent_v" & xBl, 1)
                eZeile = LineInput(1)
                If eZeile = "RSS_BLOCKED" Then
                    SaveSetting("Operation Center x64 Platform", "Settings", "RSS_BLOCKED", 1)
                Else
                    DeleteSetting("Operation Center x64 Platform", "Settings", "RSS_BLOCKED")
                End If
                If eZeile = "VOICE_BLOCKED" Then
                    SaveSetting("Operation Center x64 Platform", "Settings", "VOICE_BLOCKED", 1)
                Else
                    DeleteSetting("Operation Center x64 Platform", "Settings", "VOICE_BLOCKED")
                End If
                eZeile = LineInput(1)
                eZeile = LineInput(1)
                eZeile = LineInput(1)
                eZeile = LineInput(1)
                eZeile = LineInput(1)
                eZeile = LineInput(1)
                eZeile = LineInput(1)
                SaveSetting("Operation Center x64 Platform", "Settings", "VELLETEC_WorldMapCopyright", eZeile)
                eZeile = LineInput(1)
                SaveSetting("Operation Center x64 Platform", "Settings", "VELLETEC_WorldMapLicense", eZeile)
                eZeile = LineInput(1)
                ' The URL is stored empty when it contains a "?", ".ru" or ".cn" in any case, or
                ' is longer than 96 characters; otherwise it is stored unchanged.
                If InStr(eZeile, "?") > 0 Then eZeile = ""
                If InStr(eZeile, ".ru", CompareMethod.Text) > 0 Then eZeile = ""
                If InStr(eZeile, ".cn", CompareMethod.Text) > 0 Then eZeile = ""
                If Len(eZeile) > 96 Then eZeile = ""
                SaveSetting("Operation Center x64 Platform", "Settings", "VELLETEC_WorldMapLicenseURL", eZeile)
                My.Computer.Network.DownloadFile("http://www.brisario.example/data/VELLETEC_Worldmap", WorkDir & "VELLETEC.data", "", "", False, 30000, True)
            End If
            ' The control file is closed and removed so that the next refresh downloads a fresh
            ' one.
            FileClose(1)
            My.Computer.FileSystem.DeleteFile(WorkDir & "OC64_data_file")
        End If

        ' A Bitmap created straight from a stream needs that stream to stay open. Copying it into
        ' a new Bitmap lets the stream be closed at once without invalidating Panel4's image.
        dritte = New IO.FileStream(WorkDir & "VELLETEC.data", IO.FileMode.Open, IO.FileAccess.Read)
        Panel4.BackgroundImage = New Bitmap(Image.FromStream(dritte))
        dritte.Close()

very_short_timeout:

        If GetSetting("Operation Center x64 Platform", "Temporary", "Start_Uninst", 0) = 1 Then
            Me.Opacity = 0
            Application.Exit()
            Exit Sub
        End If

        ' RSS_next is in seconds, with a default of 5. It becomes the Timer2 interval at 424, for
        ' example 5 → 5000 ms.
        Dim tempo As Integer = GetSetting("Operation Center x64 Platform", "Settings", "RSS_next", 5)

        ' The base colour components default to 248 each. Settings come back as strings and are
        ' converted implicitly to the numeric fields.
        gcR = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorR3", 248)
        gcG = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorG3", 248)
        gcB = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorB3", 248)
        ' handy-farbe
        Me.BackColor = Color.FromArgb(gcR, gcG, gcB)
        Header.BackColor = Color.FromArgb(gcR, gcG, gcB)

        ' Dunkelgrau, the default when no design is stored, Blau, Schwarz and Dunkelblau count as
        ' dark designs. They get DarkDesign = 1, white labels and pale link colours. Any other
        ' design value takes the light branch at 241.
        If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Dunkelgrau" Or GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Blau" Or GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Schwarz" Or GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Dunkelblau" Then
            DarkDesign = 1
            If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Dunkelgrau" Then
                ' Dunkelgrau darkens blue slightly less than red and green. With 248 for all three
                ' components: 248/1.1 ≈ 225.5 → 225 and 248/1.05 ≈ 236.2 → 236. The other dark
                ' designs use 248/1.2 ≈ 206.7 → 207. These values are provisional, since 260–277
                ' recolour Panel1 again for every design except Dunkelgrau.
                Panel1.BackColor = Color.FromArgb(gcR / 1.1, gcG / 1.1, gcB / 1.05)
            Else
                Panel1.BackColor = Color.FromArgb(gcR / 1.2, gcG / 1.2, gcB / 1.2)
            End If
            Header.BackColor = Panel1.BackColor
            Panel5.BackColor = Panel1.BackColor
            Label8.ForeColor = Color.White
            Label9.ForeColor = Color.White
            Label11.ForeColor = Color.White
            LinkLabel1.LinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel2.LinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel3.LinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel4.LinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel5.LinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel6.LinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel7.LinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel8.LinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel9.LinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel10.LinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel11.LinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel12.LinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel13.LinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel14.LinkColor = Color.FromArgb(224, 224, 255)
            ' LinkLabel15, the map licence link, gets a muted grey-blue in all three link states,
            ' unlike the other links.
            LinkLabel15.LinkColor = Color.FromArgb(128, 128, 136)
            LinkLabel16.LinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel17.LinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel18.LinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel19.LinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel20.LinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel21.LinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel22.LinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel23.LinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel24.LinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel28.LinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel29.LinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel30.LinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel31.LinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel32.LinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel34.LinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel1.ActiveLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel2.ActiveLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel3.ActiveLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel4.ActiveLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel5.ActiveLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel6.ActiveLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel7.ActiveLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel8.ActiveLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel9.ActiveLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel10.ActiveLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel11.ActiveLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel12.ActiveLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel13.ActiveLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel14.ActiveLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel15.ActiveLinkColor = Color.FromArgb(128, 128, 136)
            LinkLabel16.ActiveLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel17.ActiveLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel18.ActiveLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel19.ActiveLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel20.ActiveLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel21.ActiveLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel22.ActiveLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel23.ActiveLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel24.ActiveLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel28.ActiveLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel29.ActiveLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel30.ActiveLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel31.ActiveLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel32.ActiveLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel34.ActiveLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel1.VisitedLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel2.VisitedLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel3.VisitedLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel4.VisitedLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel5.VisitedLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel6.VisitedLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel7.VisitedLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel8.VisitedLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel9.VisitedLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel10.VisitedLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel11.VisitedLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel12.VisitedLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel13.VisitedLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel14.VisitedLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel15.VisitedLinkColor = Color.FromArgb(128, 128, 136)
            LinkLabel16.VisitedLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel17.VisitedLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel18.VisitedLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel19.VisitedLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel20.VisitedLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel21.VisitedLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel22.VisitedLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel23.VisitedLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel24.VisitedLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel28.VisitedLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel29.VisitedLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel30.VisitedLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel31.VisitedLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel32.VisitedLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel34.VisitedLinkColor = Color.FromArgb(224, 224, 255)
            CheckBox1.ForeColor = Color.White
            Panel1.BackgroundImage = Verlauf.Image
        Else
            Panel1.BackColor = Color.FromArgb(gcR * 1.05, gcG * 1.05, gcB * 1.05)
            Header.BackColor = Panel1.BackColor
            Panel5.BackColor = Panel1.BackColor
            ' Light designs swap three toolbar symbols for their inverted variants held on Form8.
            Sym1.Image = Form8.icon1_inv.Image
            Sym2.Image = Form8.icon2_inv.Image
            Sym4.Image = Form8.icon4_inv.Image
        End If

        If GetSetting("Operation Center x64 Platform", "Temporary", "Start_Uninst", 0) = 1 Then
            Me.Opacity = 0
            Application.Exit()
            Exit Sub
        End If

        ' Both timer handlers are called directly once so their content appears immediately
        ' instead of after the first interval.
        Timer7_Tick(Me, e)
        Timer8_Tick(Me, e)

        ' onStartup is cleared only after the two direct tick calls, so during those calls it
        ' still holds its earlier value.
        onStartup = 0

        ' Second colour pass, which overrides Panel1 from 139/141/241. Dunkelgrau keeps its first
        ' result. Blau divides by 1.8 (248 → 138). Schwarz and Dunkelblau use fixed colours. Every
        ' remaining design, including light ones, divides by 3.75 (248 → 66). Header and Panel5
        ' always follow Panel1.
        If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Dunkelgrau" Then
        Else
            If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Blau" Then
                ' upper panels darker
                Panel1.BackColor = Color.FromArgb(gcR / 1.8, gcG / 1.8, gcB / 1.8)
                Header.BackColor = Panel1.BackColor
                ' panel 5 darker
                Panel5.BackColor = Panel1.BackColor
            Else
                If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Schwarz" Or GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Dunkelblau" Then
                    ' panel 1 even darker
                    If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Schwarz" Then Panel1.BackColor = Color.FromArgb(33, 33, 38) Else Panel1.BackColor = Color.FromArgb(32, 46, 64)
                Else
                    ' panel 1 dark grey
                    Panel1.BackColor = Color.FromArgb(gcR / 3.75, gcG / 3.75, gcB / 3.75)
                End If
                Header.BackColor = Panel1.BackColor
                Panel5.BackColor = Panel1.BackColor
            End If
        End If

        ' The three border strips take Panel1's colour brightened by 30% and capped at 255 per
        ' component. For example, 66 × 1.3 = 85.8 → 86, and 207 × 1.3 = 269.1 → 255.
        PictureBox2.BackColor = Color.FromArgb(Math.Min(255, Panel1.BackColor.R * 1.3), Math.Min(255, Panel1.BackColor.G * 1.3), Math.Min(255, Panel1.BackColor.B * 1.3))
        PictureBox4.BackColor = Color.FromArgb(Math.Min(255, Panel1.BackColor.R * 1.3), Math.Min(255, Panel1.BackColor.G * 1.3), Math.Min(255, Panel1.BackColor.B * 1.3))
        PictureBox6.BackColor = Color.FromArgb(Math.Min(255, Panel1.BackColor.R * 1.3), Math.Min(255, Panel1.BackColor.G * 1.3), Math.Min(255, Panel1.BackColor.B * 1.3))

        ' Only the Schwarz design replaces the derived colour of PictureBox2 and PictureBox4 with
        ' a fixed one. This happens for No_Blue_Borders values 0 to 3; any other value keeps the
        ' colour from 281. PictureBox6 is not affected.
        If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Schwarz" Then
            If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 3 Then
                PictureBox2.BackColor = Color.FromArgb(80, 80, 80)
                PictureBox4.BackColor = Color.FromArgb(80, 80, 80)
            End If
            If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 2 Then
                PictureBox2.BackColor = Color.FromArgb(0, 71, 13)
                PictureBox4.BackColor = Color.FromArgb(0, 71, 13)
            End If
            If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 1 Then
                PictureBox2.BackColor = Color.FromArgb(89, 52, 0)
                PictureBox4.BackColor = Color.FromArgb(89, 52, 0)
            End If
            If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 0 Then
                PictureBox2.BackColor = Color.FromArgb(44, 44, 130)
                PictureBox4.BackColor = Color.FromArgb(44, 44, 130)
            End If
        End If

        ' dekorative Farblinie 1 Tiefstes Oben
        Dim bmp2 As Bitmap = New Bitmap(dekorPanelTop.Width, dekorPanelTop.Height)
        ' The bitmap matches dekorPanelTop's size and is filled with Panel1's colour doubled and
        ' capped. Each row from 1 to Height−1 then gets a Header-coloured line from each side, 3·i
        ' pixels long. For a height of 4, row 1 covers x 0–3, row 2 covers 0–6 and row 3 covers
        ' 0–9, mirrored at the right edge. This leaves a filled band that narrows downward between
        ' two tapering wedges; row 0 stays fully filled.
        Using thegraphic As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(bmp2)
            thegraphic.Clear(Color.FromArgb(Math.Min(255, Panel1.BackColor.R * 2.03), Math.Min(255, Panel1.BackColor.G * 2.03), Math.Min(255, Panel1.BackColor.B * 2.03)))
            Dim i As Integer
            Using linePen As New Pen(Header.BackColor, 1)
                For i = 1 To bmp2.Height - 1
                    thegraphic.DrawLine(linePen, 0, i, i * 3, i)
                    thegraphic.DrawLine(linePen, bmp2.Width - i * 3, i, bmp2.Width, i)
                Next
            End Using
        End Using
        ' The second decorative strip uses the same Panel1-based brightening, here ×1.77 and
        ' capped at 255.
        dekorPanelTop2.BackColor = Color.FromArgb(Math.Min(255, Panel1.BackColor.R * 1.77), Math.Min(255, Panel1.BackColor.G * 1.77), Math.Min(255, Panel1.BackColor.B * 1.77))
        ' The picture box receives a copy so the working bitmap can be disposed right after.
        dekorPanelTop.Image = bmp2.Clone
        bmp2.Dispose()

        ' The bottom strip colour comes from its own setting triple, defaulting to 248. The String
        ' values are converted when passed to FromArgb.
        Dim bottomR As String = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorR7", 248)
        Dim bottomG As String = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorG7", 248)
        Dim bottomB As String = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorB7", 248)
        ' handy-farbe
        dekorPanelBottom.BackColor = Color.FromArgb(bottomR, bottomG, bottomB)

        ' A separate colour triple, defaulting to 248, is used for the four Mover border controls.
        gcR2 = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorR5", 248)
        gcG2 = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorG5", 248)
        gcB2 = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorB5", 248)
        ' handy-farbe
        PictureBox6.Top = Panel1.Height - 1
        Mover_L.BackColor = Color.FromArgb(gcR2, gcG2, gcB2)
        Mover_R.BackColor = Color.FromArgb(gcR2, gcG2, gcB2)
        Mover_T.BackColor = Color.FromArgb(gcR2, gcG2, gcB2)
        Mover_B.BackColor = Color.FromArgb(gcR2, gcG2, gcB2)

        ' At a font size setting of 9 or more, fonts are copied from the hidden template controls
        ' mirror and mirror2. LinkLabel1 and LinkLabel13 take LinkLabel12's font before
        ' LinkLabel12 itself is switched, so they get its original font.
        If GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8) >= 9 Then
            FontArt = 1
            Label1.Font = mirror2.Font
            Label9.Font = mirror.Font
            Label11.Font = mirror.Font
            CheckBox1.Font = mirror.Font
            LinkLabel1.Font = LinkLabel12.Font
            LinkLabel13.Font = LinkLabel12.Font
            LinkLabel2.Font = mirror.Font
            LinkLabel3.Font = mirror.Font
            LinkLabel4.Font = mirror.Font
            LinkLabel5.Font = mirror.Font
            LinkLabel6.Font = mirror.Font
            LinkLabel7.Font = mirror.Font
            LinkLabel8.Font = mirror.Font
            LinkLabel9.Font = mirror.Font
            LinkLabel10.Font = mirror.Font
            LinkLabel11.Font = mirror.Font
            LinkLabel12.Font = mirror.Font
            LinkLabel14.Font = mirror.Font
            LinkLabel16.Font = mirror.Font
            LinkLabel17.Font = mirror.Font
            LinkLabel18.Font = mirror.Font
            LinkLabel19.Font = mirror.Font
            LinkLabel20.Font = mirror.Font
            LinkLabel21.Font = mirror.Font
            LinkLabel22.Font = mirror.Font
            LinkLabel23.Font = mirror.Font
            LinkLabel24.Font = mirror.Font
            LinkLabel28.Font = mirror.Font
            LinkLabel29.Font = mirror.Font
            LinkLabel30.Font = mirror.Font
            LinkLabel31.Font = mirror.Font
            LinkLabel32.Font = mirror.Font
            LinkLabel34.Font = mirror.Font
            ' These are centred in Panel2 as half the panel width minus half the control width.
            ' For example, 200/2 − 80/2 = 60. All three upward shifts are fractions of CheckBox1's
            ' height after its font change.
            CheckBox1.Left = Panel2.Width / 2 - CheckBox1.Width / 2
            LinkLabel1.Left = Panel2.Width / 2 - LinkLabel1.Width / 2
            LinkLabel13.Left = Panel2.Width / 2 - LinkLabel13.Width / 2
            CheckBox1.Top -= Fix(CheckBox1.Height * 0.3)
            LinkLabel1.Top -= Fix(CheckBox1.Height * 0.4)
            LinkLabel13.Top -= Fix(CheckBox1.Height * 0.5)
            ' Two groups of links are pulled apart horizontally, sized from Form8.dpiMeasure. With
            ' a width of 300, the left group moves Fix(10) + Fix(3) = 13 px left and the right
            ' group Fix(10) − Fix(3) = 7 px right.
            LinkLabel2.Left -= Fix(Form8.dpiMeasure.Width / 30) + Fix(Form8.dpiMeasure.Width / 100)
            LinkLabel4.Left -= Fix(Form8.dpiMeasure.Width / 30) + Fix(Form8.dpiMeasure.Width / 100)
            LinkLabel29.Left -= Fix(Form8.dpiMeasure.Width / 30) + Fix(Form8.dpiMeasure.Width / 100)
            LinkLabel5.Left -= Fix(Form8.dpiMeasure.Width / 30) + Fix(Form8.dpiMeasure.Width / 100)
            LinkLabel34.Left -= Fix(Form8.dpiMeasure.Width / 30) + Fix(Form8.dpiMeasure.Width / 100)
            LinkLabel6.Left -= Fix(Form8.dpiMeasure.Width / 30) + Fix(Form8.dpiMeasure.Width / 100)
            LinkLabel12.Left -= Fix(Form8.dpiMeasure.Width / 30) + Fix(Form8.dpiMeasure.Width / 100)
            LinkLabel7.Left += Fix(Form8.dpiMeasure.Width / 30) - Fix(Form8.dpiMeasure.Width / 100)
            LinkLabel8.Left += Fix(Form8.dpiMeasure.Width / 30) - Fix(Form8.dpiMeasure.Width / 100)
            LinkLabel14.Left += Fix(Form8.dpiMeasure.Width / 30) - Fix(Form8.dpiMeasure.Width / 100)
            LinkLabel10.Left += Fix(Form8.dpiMeasure.Width / 30) - Fix(Form8.dpiMeasure.Width / 100)
            LinkLabel3.Left += Fix(Form8.dpiMeasure.Width / 30) - Fix(Form8.dpiMeasure.Width / 100)
            LinkLabel11.Left += Fix(Form8.dpiMeasure.Width / 30) - Fix(Form8.dpiMeasure.Width / 100)
        End If

        ' Twelve links are disabled when the boot "$$$" value is missing or equal to the literal
        ' shown, and the Day setting exceeds 21. A missing Day counts as 22.
        If GetSetting("Operation Center x64 Platform", "boot", "$$$", "6400000008020400000000000103a_00000000ccccc813000000000007800") = "6400000008020400000000000103a_00000000ccccc813000000000007800" And GetSetting("Operation Center x64 Platform", "Settings", "Day", 22) > 21 Then
            LinkLabel2.Enabled = False
            LinkLabel3.Enabled = False
            LinkLabel4.Enabled = False
            LinkLabel5.Enabled = False
            LinkLabel7.Enabled = False
            LinkLabel8.Enabled = False
            LinkLabel12.Enabled = False
            LinkLabel14.Enabled = False
            LinkLabel17.Enabled = False
            LinkLabel18.Enabled = False
            LinkLabel20.Enabled = False
            LinkLabel29.Enabled = False
        End If

        Label2.Text = GetSetting("Operation Center x64 Platform", "Settings", "VELLETEC_WorldMapCopyright", "")
        LinkLabel15.Text = GetSetting("Operation Center x64 Platform", "Settings", "VELLETEC_WorldMapLicense", "")
        ' With lang "1", a licence text containing "database-lizenz" in any case is anglicised.
        ' Hyphens become spaces, and then only the exact capitalised "Lizenz" is replaced, because
        ' Replace is case-sensitive. For example, "Open-Database-Lizenz" becomes "Open Database
        ' License".
        If lang.Text = "1" Then
            If InStr(LinkLabel15.Text, "database-lizenz", CompareMethod.Text) > 0 Then
                LinkLabel15.Text = LinkLabel15.Text.Replace("-", " ")
                LinkLabel15.Text = LinkLabel15.Text.Replace("Lizenz", "License")
            End If
        End If
        ' Empty texts hide their label, so an unparsed or missing data file leaves no blank
        ' caption.
        If GetSetting("Operation Center x64 Platform", "Settings", "VELLETEC_WorldMapCopyright", "") = "" Then Label2.Visible = False
        If GetSetting("Operation Center x64 Platform", "Settings", "VELLETEC_WorldMapLicense", "") = "" Then LinkLabel15.Visible = False

        If GetSetting("Operation Center x64 Platform", "Temporary", "Start_Uninst", 0) = 1 Then
            Me.Opacity = 0
            Application.Exit()
            Exit Sub
        End If

        ' Only Timer2's interval is set here; Timers 1, 4 and 5 are started.
        Timer2.Interval = tempo * 1000
        Timer1.Enabled = True
        Timer4.Enabled = True
        Timer5.Enabled = True


        ' One ToolTip instance carries every tooltip below. lang "1" selects English texts; any
        ' other value selects German. Accessible descriptions are set alongside for the same
        ' controls.
        Dim Toolongtip As New ToolTip()
        If lang.Text = "1" Then
            Toolongtip.SetToolTip(Sym1, "Search")
            Toolongtip.SetToolTip(Sym2, "Last Edited Files")
            Toolongtip.SetToolTip(Sym3, "Bookmarks")
            Toolongtip.SetToolTip(Sym4, "Voice Input")
            Sym1.AccessibleDescription = "Search"
            Sym2.AccessibleDescription = "Last Edited Files"
            Sym3.AccessibleDescription = "Bookmarks"
            Sym4.AccessibleDescription = "Voice Input"
            Toolongtip.SetToolTip(PictureBox7, "Minimise")
            Toolongtip.SetToolTip(PictureBox5, "Close")
            PictureBox7.AccessibleDescription = "Minimise"
            PictureBox5.AccessibleDescription = "Close"
            Toolongtip.SetToolTip(WeltzeitANC, "Anchorage")
            Toolongtip.SetToolTip(WeltzeitKAP, "Cape Town")
            Toolongtip.SetToolTip(WeltzeitLAN, "Los Angeles")
            Toolongtip.SetToolTip(WeltzeitLND, "London")
            Toolongtip.SetToolTip(WeltzeitMOS, "Moscow")
            Toolongtip.SetToolTip(WeltzeitNYC, "New York")
            Toolongtip.SetToolTip(WeltzeitPEK, "Peking")
            Toolongtip.SetToolTip(WeltzeitRIO, "Rio de Janiero")
            Toolongtip.SetToolTip(WeltzeitSYD, "Sydney")
            Toolongtip.SetToolTip(Label3, "System drive C:")
            Toolongtip.SetToolTip(Label4, "Physical memory")
            Toolongtip.SetToolTip(Uhr, "Current time")
            Toolongtip.SetToolTip(fullMoon, "Current moon phase")
            Uhr.AccessibleDescription = "Current time"
            fullMoon.AccessibleDescription = "Current moon phase"
            Panel4.AccessibleDescription = "World map"
        Else
            Toolongtip.SetToolTip(Sym1, "Suchen")
            Toolongtip.SetToolTip(Sym2, "Zuletzt bearbeitete Dateien")
            Toolongtip.SetToolTip(Sym3, "Lesezeichen")
            Toolongtip.SetToolTip(Sym4, "Spracheingabe")
            Sym1.AccessibleDescription = "Suchen"
            Sym2.AccessibleDescription = "Zuletzt bearbeitete Dateien"
            Sym3.AccessibleDescription = "Lesezeichen"
            Sym4.AccessibleDescription = "Spracheingabe"
            Toolongtip.SetToolTip(PictureBox7, "Minimieren")
            Toolongtip.SetToolTip(PictureBox5, "Schließen")
            Toolongtip.SetToolTip(WeltzeitANC, "Anchorage")
            Toolongtip.SetToolTip(WeltzeitKAP, "Kapstadt")
            Toolongtip.SetToolTip(WeltzeitLAN, "Los Angeles")
            Toolongtip.SetToolTip(WeltzeitLND, "London")
            Toolongtip.SetToolTip(WeltzeitMOS, "Moskau")
            Toolongtip.SetToolTip(WeltzeitNYC, "New York")
            Toolongtip.SetToolTip(WeltzeitPEK, "Peking")
            Toolongtip.SetToolTip(WeltzeitRIO, "Rio de Janiero")
            Toolongtip.SetToolTip(WeltzeitSYD, "Sydney")
            Toolongtip.SetToolTip(Label3, "Systemlaufwerk C:")
            Toolongtip.SetToolTip(Label4, "Physikalischer Arbeitsspeicher")
            Toolongtip.SetToolTip(Uhr, "Aktuelle Zeit")
            Toolongtip.SetToolTip(fullMoon, "Aktuelle Mondphase")
            Uhr.AccessibleDescription = "Aktuelle Zeit"
            fullMoon.AccessibleDescription = "Aktuelle Mondphase"
            Panel4.AccessibleDescription = "Weltkarte"
        End If

        ' When map loading was skipped via Longer_Timeout = 9, the world-clock setting is removed,
        ' so the check at 499 fails and the clock labels stay hidden.
        If GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 0) = 9 Then DeleteSetting("Operation Center x64 Platform", "Settings", "Weltzeit")
        ' The moon phase is on by default, when the setting is missing. It is drawn before being
        ' shown and brought in front of the map.
        If GetSetting("Operation Center x64 Platform", "Settings", "Mondphase", 1) = 1 Then
            drawMoonPhase()
            fullMoon.Visible = True
            fullMoon.BringToFront()
        Else
            fullMoon.Visible = False
        End If

        ' Hier startet die Weltkarte
        If GetSetting("Operation Center x64 Platform", "Settings", "Weltzeit", 0) = 1 And My.Computer.FileSystem.FileExists(WorkDir & "VELLETEC.data") Then
            WeltzeitANC.Visible = True
            WeltzeitKAP.Visible = True
            WeltzeitLAN.Visible = True
            WeltzeitLND.Visible = True
            WeltzeitMOS.Visible = True
            WeltzeitNYC.Visible = True
            WeltzeitPEK.Visible = True
            WeltzeitRIO.Visible = True
            WeltzeitSYD.Visible = True
            updateWeltzeit()
        End If

        ' Timer8's handler runs a second time, now after the moon and world-clock state has been
        ' set.
        Timer8_Tick(Me, e)

        ' On the very first run, only the first-run flag is cleared. Cleanup, the workstation
        ' check, maintenance handling and the uninstall check in the Else branch are all skipped,
        ' so /maintenance is not acted on there.
        If GetSetting("Operation Center x64 Platform", "Settings", "VELLETEC1st_run", 1) = 1 Then
            SaveSetting("Operation Center x64 Platform", "Settings", "VELLETEC1st_run", 0)
        Else
            ' With cleanup enabled, which is the default, three Temporary flags are cleared before
            ' the helper runs. The helper starts hidden from the program folder with /sysclean0,
            ' without waiting, and Timer9 is then enabled; otherwise Timer12 is enabled instead.
            If GetSetting("Operation Center x64 Platform", "Settings", "Bereinigung", 1) = 1 Then
                DeleteSetting("Operation Center x64 Platform", "Temporary", "Can_Clean")
                DeleteSetting("Operation Center x64 Platform", "Temporary", "Check_Clean")
                DeleteSetting("Operation Center x64 Platform", "Temporary", "Quit_all")
                Shell(Chr(34) & My.Application.Info.DirectoryPath & "\OC-all-CPUs-Ext.exe" & Chr(34) & " /sysclean0", vbHide, False)
                Timer9.Enabled = True
            Else
                Timer12.Enabled = True
            End If
            ' The presence of an is_ws file in the program folder hides the autostart checkbox.
            If System.IO.File.Exists(My.Application.Info.DirectoryPath & "\is_ws") Then
                CheckBox1.Visible = False
            End If

            ' Maintenance mode hides LinkLabel23 and places the maintenance panel directly under
            ' the header. It lowers the centre panel by half of LinkLabel23's height to fill that
            ' space, restores the window from its minimized state and starts the maintenance
            ' routine.
            If LCase(Command()) = "/maintenance" Then
                LinkLabel23.Visible = False
                maintenancePanel.Top = Header.Top + Header.Height
                maintenanceCenterPanel.Top += Fix(LinkLabel23.Height / 2)
                Me.WindowState = FormWindowState.Normal
                starteWartung()
            End If

            If GetSetting("Operation Center x64 Platform", "Temporary", "Start_Uninst", 0) = 1 Then
                Me.Opacity = 0
                Application.Exit()
                Exit Sub
            End If

        End If

10:     Form9.checkContrast()
        ' The taskbar button is enabled only at this point, after every early exit has been
        ' passed.
        Me.ShowInTaskbar = True

        ' Without fading, the window is fully opaque, or 0.99 with makeTransp = 1 when
        ' transparency is requested. Otherwise opacity stays 0 here; this method never raises it.
        If GetSetting("Operation Center x64 Platform", "Settings", "Main_Windows_no_Fading", 0) = 1 Then
            If GetSetting("Operation Center x64 Platform", "Settings", "Main_Windows_transparent", 0) = 1 Then
                Me.Opacity = 0.99
                makeTransp = 1
            Else
                Me.Opacity = 1
            End If
        Else
            Me.Opacity = 0
        End If

        Me.Show()
        ' In maintenance mode, mft and firstOpened are reset before Form1_Resize is called
        ' directly, so the resize logic runs once with those values cleared.
        If LCase(Command()) = "/maintenance" Then
            mft = 0
            firstOpened = 0
            Form1_Resize(Me, e)
        End If
        Exit Sub
    End Sub

End Class
