' Runs once when the main window loads and rebuilds its whole startup state from values stored
' with GetSetting under the "Operation Center x64 Platform" key, then writes some of them back. It
' first prepares the helper forms and design, then resolves the start folders, home path and
' Windows folder. Next it restores the layout, window bounds and list column widths, and applies
' the English labels when the language setting asks for them. Last, it scales the toolbar icons,
' sets z-order and layout corrections, and sets two completion flags. The order matters: Form2's
' measuring controls and language flag are read by almost every later step.
Imports System.IO
Partial Public Class Form1
    Inherits Form

    ''' <summary>
    ''' Handles the form's Load event; every later step in this method depends on Form2 being
    ''' initialised first.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' With this, any statement that raises an error is skipped and the method carries on. A
        ' missing registry key, a bad stored number or a missing column therefore never aborts
        ' startup; it only leaves that one setting unapplied.
        On Error Resume Next
        ' Form2 is used as a store of measuring and state controls (language flag, paths, DPI and
        ' line measures), so it has to be initialised before any of them is read below.
        Form2.initRes()
        loadDesign()

        ' The two defaults differ ("-" against ""), so on a first run where neither value is
        ' stored the self-test values are refreshed. They are skipped only when the stored Update
        ' value equals the stored Last_Update value.
        If GetSetting("Operation Center x64 Platform", "Boot", "Update", "-") = GetSetting("Operation Center x64 Platform", "Boot", "Last_Update", "") Then
        Else
            updateSelftestValues()
        End If

        ' Clears the temporary quit and uninstall flags on every start, so a value left from an
        ' earlier session cannot take effect now. Deleting a key that does not exist raises an
        ' error, which On Error Resume Next skips.
        DeleteSetting("Operation Center x64 Platform", "Temporary", "Quit_all")
        DeleteSetting("Operation Center x64 Platform", "Temporary", "Start_Uninst")

        ' Records the program folder and the per-user work folder with a trailing backslash, so
        ' later code can append file names directly.
        SaveSetting("Operation Center x64 Platform", "Boot", "Dir", My.Application.Info.DirectoryPath & "\")

        SaveSetting("Operation Center x64 Platform", "Boot", "WorkDir", FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\")

        ' Keeps the current screen resolution as text such as "1920x1080", so it can be compared
        ' with the screen bounds later.
        oldRes = My.Computer.Screen.Bounds.Width.ToString & "x" & My.Computer.Screen.Bounds.Height.ToString
        ' Only the stored value "EN" switches to English ("1" in Form2.lang). Any other value, or
        ' none, keeps German, and every language branch below tests this flag.
        If GetSetting("Operation Center x64 Platform", "Boot", "Language", "") = "EN" Then
            Form2.lang.Text = "1"
        End If
        ' Stores the current year as text on Form2 for use elsewhere.
        Form2.Jahreszahl_measure.Text = Now.Year.ToString

        ' Startpfade setzen
        Dim iCount As Integer
        ' Normalises the Documents path to end with a backslash so it can serve as a folder
        ' default; for example "C:\Users\someone\Documents" becomes "C:\Users\someone\Documents\".
        Dim doc = FileIO.SpecialDirectories.MyDocuments
        If Strings.Right(doc, 1) = "\" Then
        Else
            doc = doc & "\"
        End If

        ' The left window starts in LastDirectory (Documents if unset) and the right one in
        ' LastDirectory0 ("C:\" if unset). A non-empty Path_Left or Path_Right setting then takes
        ' priority over each.
        Form2.Location.Text = GetSetting("Operation Center x64 Platform", "Settings", "LastDirectory", doc)
        Form2.Location_b.Text = GetSetting("Operation Center x64 Platform", "Settings", "LastDirectory0", "C:\")
        If Len(GetSetting("Operation Center x64 Platform", "Settings", "Path_Left", "")) > 0 Then
            Form2.Location.Text = GetSetting("Operation Center x64 Platform", "Settings", "Path_Left", "")
        End If
        If Len(GetSetting("Operation Center x64 Platform", "Settings", "Path_Right", "")) > 0 Then
            Form2.Location_b.Text = GetSetting("Operation Center x64 Platform", "Settings", "Path_Right", "")
        End If
        ' Keeps copies of the two resolved start paths in secPath0 and secPath1.
        secPath0 = Form2.Location.Text
        secPath1 = Form2.Location_b.Text

        ' The status bar is visible by default. Only a stored 0 (not 1) reuses the menu's own
        ' click handler to hide it, which keeps the menu check state in step with the visibility.
        If GetSetting("Operation Center x64 Platform", "Settings", "Statusbar", 1) = 1 Then ' Statusleiste sichtbar lassen

        Else
            StatusleisteToolStripMenuItem_Click(Me, e)
        End If

        ' When the key assignment bar is hidden, spacerBottom is shown in its place. When the bar
        ' is shown, the spacer is hidden.
        If GetSetting("Operation Center x64 Platform", "Settings", "Show_Keys", 1) = 1 Then ' Tastenbelegung sichtbar lassen
            spacerBottom.Visible = False
        Else
            Tastenbelegung.Visible = False
            spacerBottom.Visible = True
        End If

        ' A stored value other than 1 hides both status labels together.
        If GetSetting("Operation Center x64 Platform", "Settings", "Show_Status", 1) = 1 Then ' Status sichtbar lassen

        Else
            Status1.Visible = False
            Status2.Visible = False
        End If

        ' Layout defaults to 2. Only layout 1 shows these extra lines and Panel12, and it disables
        ' the stacked-windows menu item, which that layout does not offer.
        If GetSetting("Operation Center x64 Platform", "Settings", "Layout", 2) = 1 Then

            Line5.Visible = True
            Line6.Visible = True
            Line9.Visible = True
            Line14.Visible = True
            Panel12.Visible = True
            DateifensterÜbereinanderToolStripMenuItem.Enabled = False

        End If

        ' Stores the menu strip's height as designed, before any later step can change it.
        origMenuHeight = MenuStrip1.Height

        updateSomeSettings()


        ' Finds the user's home folder by counting backslashes in the Desktop path from character
        ' 4 onward, which skips the root backslash at position 3. With "C:\Users\someone\Desktop"
        ' the count reaches 2 at "C:\Users\someone\", and that prefix becomes HomePath.
        Dim bgs As Integer = 0
        For iCount = 4 To Len(FileIO.SpecialDirectories.Desktop)
            If Strings.Right(Strings.Left(FileIO.SpecialDirectories.Desktop, iCount), 1) = "\" Then
                bgs = bgs + 1
            End If
            If bgs = 2 Then
                Form2.HomePath.Text = Strings.Left(FileIO.SpecialDirectories.Desktop, iCount)
                Exit For
            End If
        Next

        ' Walks the environment block (entries "NAME=value") for the windir entry. The comparison
        ' ignores case, and the first 7 characters ("windir=") are dropped to leave the folder. If
        ' none of the first 255 entries match, WinDir keeps its previous text.
        Dim x As Integer
        For x = 1 To 255
            If LCase(Strings.Left(Environ(x), 7)) = "windir=" Then
                Form2.WinDir.Text = Strings.Right(Environ(x), Len(Environ(x)) - 7)
                Exit For
            End If
        Next


        ' A WinDir without a drive letter (second character not ":") gets the drive of HomePath in
        ' front; for example "\Windows" with HomePath "C:\Users\someone\" becomes "C:\Windows". A
        ' trailing backslash is then added in either case.
        If Strings.Right(Strings.Left(Form2.WinDir.Text, 2), 1) = ":" Then
        Else
            Form2.WinDir.Text = Strings.Left(Form2.HomePath.Text, 2) & Form2.WinDir.Text
        End If

        If Strings.Right(Form2.WinDir.Text, 1) = "\" Then
        Else
            Form2.WinDir.Text = Form2.WinDir.Text & "\"
        End If

        ' The form width is captured here and restored after the z-order changes, so showing and
        ' hiding MenuStrip0 around the SendToBack calls cannot leave the window at a different
        ' width.
        Dim myWidth As Integer
        myWidth = Me.Width

        ' MenuStrip0 is made visible only while the docked controls are sent to the back in this
        ' order, then hidden again. The order of SendToBack calls decides the docking order of
        ' these strips.
        MenuStrip0.Visible = True
        Nav.SendToBack()
        showMenuBar.SendToBack()
        MenuStrip0.SendToBack()


        Header.SendToBack()
        Mover_T.SendToBack()
        MenuStrip0.Visible = False

        Me.Width = myWidth


        ' Sizes the separator lines: the thick sides take the measured line thickness from
        ' Form2.lineMeasure, and the others are one pixel.
        Line1.Height = Form2.lineMeasure.Height
        Line2.Width = 1
        Line3.Width = Form2.lineMeasure.Width
        Line4.Height = Form2.lineMeasure.Height
        Line5.Width = 1
        Line6.Height = 1
        Line7.Width = Form2.lineMeasure.Width
        Line8.Width = Form2.lineMeasure.Width
        ' Line9 is drawn at the measured thickness only in layout 1, which is the same layout that
        ' made it visible above.
        If GetSetting("Operation Center x64 Platform", "Settings", "Layout", 2) = 1 Then
            Line9.Width = Form2.lineMeasure.Width
        Else
            Line9.Width = 1
        End If
        Line10.Height = 1
        Line11.Height = 1
        Line12.Height = 1
        Line13.Width = 1
        Line14.Width = 1

        ' When the menu bar is set to stay visible, it is shown again here after being hidden
        ' during the z-order step.
        If GetSetting("Operation Center x64 Platform", "Settings", "Show_Menu_always", 0) = 1 Then
            ' Menüleiste NICHT ausblenden
            MenuStrip0.Visible = True

        End If

        ' Right and bottom edges of the primary working area, used to derive the default window
        ' margins below.
        Dim screenRight As Integer
        Dim screenBottom As Integer

        ' main screen offsets
        screenRight = My.Computer.Screen.WorkingArea.Left +
                      My.Computer.Screen.WorkingArea.Width
        screenBottom = My.Computer.Screen.WorkingArea.Top +
                       My.Computer.Screen.WorkingArea.Height


        ' parameters I wish to save
        Dim rcLeft As Double
        ' Defaults when nothing is stored: a 0.5% margin on the left and top, and width and height
        ' reduced by 1%. For a working area at 0,0 of 1920x1040, the left default is 9.6 and the
        ' width default is 1900.8.
        Dim rcTop As Double
        Dim rcWidth As String
        Dim rcHeight As String
        Dim rc1Col0 As String
        Dim rc1Col1 As String
        Dim rc1Col2 As String
        Dim rc1Col3 As String
        Dim rc1Col4 As String
        Dim rc2Col0 As String
        Dim rc2Col1 As String
        Dim rc2Col2 As String
        Dim rc2Col3 As String
        Dim rc2Col4 As String


        ' load 
        rcLeft =
                    GetSetting("Operation Center x64 Platform", "Settings",
                               "Window_left",
                               My.Computer.Screen.WorkingArea.Left + screenRight * 0.005)
        rcTop =
                GetSetting("Operation Center x64 Platform", "Settings",
                           "Window_top",
                           My.Computer.Screen.WorkingArea.Top + screenBottom * 0.005)
        rcWidth = GetSetting("Operation Center x64 Platform", "Settings",
                             "Window_width",
                             My.Computer.Screen.WorkingArea.Width - screenRight * 0.01)
        rcHeight = GetSetting("Operation Center x64 Platform", "Settings",
                              "Window_height",
                              My.Computer.Screen.WorkingArea.Height - screenBottom * 0.01)


        ' set fields
        Me.Left = rcLeft
        ' The stored or default values are converted on assignment; Left 9.6 rounds to 10, and a
        ' width read back as "1900.8" rounds to 1901.
        Me.Top = rcTop
        Me.Width = rcWidth
        Me.Height = rcHeight
        ' When the window was saved maximised, it is set to the full working area instead of using
        ' the saved bounds. The top decor panel and the four Mover controls are hidden, and the
        ' bottom decor is shown.
        If GetSetting("Operation Center x64 Platform", "Settings", "Window_maximized", 0) = 1 Then
            isMaximized = 1
            Me.Left = My.Computer.Screen.WorkingArea.Left
            Me.Width = My.Computer.Screen.WorkingArea.Width
            Me.Top = My.Computer.Screen.WorkingArea.Top
            Me.Height = My.Computer.Screen.WorkingArea.Height

            dekorPanelTop.Visible = False
            dekorBottom.Visible = True

            Mover_T.Visible = False
            Mover_R.Visible = False
            Mover_B.Visible = False
            Mover_L.Visible = False

        End If

        ' Full screen, the hidden second window and the classic layout (0) are each applied by
        ' calling the matching menu click handler, so the menus' checked state stays in step with
        ' the view.
        If GetSetting("Operation Center x64 Platform", "Settings", "Full_Screen", 0) = 1 Then ' Fullscreen aus Menüleiste
            GanzerBildschirmToolStripMenuItem_Click(Me, e)
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "2nd", 1) = 0 Then ' 2. Fenster dauerhaft ausblenden
            ZweitesDateifensterToolStripMenuItem1_Click(Me, e)
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "Layout", 2) = 0 Then ' klassisches Layout
            AufgabenVorschauToolStripMenuItem_Click(Me, e)
        End If

        ' The battery and year flags are set before updateHeaderInfos runs, so the header is built
        ' with them already in place.
        If GetSetting("Operation Center x64 Platform", "Settings", "Show_Batt_Status", 0) = 1 Then ' Batteriespannung anzeigen
            showBattStatus = 1
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "Show_Year", 0) = 1 Then ' Jahreszahl anzeigen
            showYear = 1
        End If

        updateHeaderInfos()

        ' The year label appears only outside full screen and only when the year or the battery
        ' display is on. The hand cursor is used only when the year itself is shown.
        If GanzerBildschirmToolStripMenuItem.Checked = False Then
            If GetSetting("Operation Center x64 Platform", "Settings", "Show_Year", 0) = 1 Or GetSetting("Operation Center x64 Platform", "Settings", "Show_Batt_Status", 0) = 1 Then ' Jahreszahl anzeigen
                Jahreszahl.Visible = True

                If GetSetting("Operation Center x64 Platform", "Settings", "Show_Year", 0) = 1 Then
                    Jahreszahl.Cursor = Cursors.Hand
                Else
                    Jahreszahl.Cursor = Cursors.Default
                End If

            End If
        End If

        ' A dpiMeasure width above 100 means the display is scaled; the key-assignment label then
        ' keeps its left padding and drops top, right and bottom padding.
        If Form2.dpiMeasure.Width > 100 Then
            Label3.Padding = New Padding(Label3.Padding.Left, 0, 0, 0)
        End If

        ' One-time column scaling for display zoom. With a dpiMeasure width of 150 the factor is
        ' 1.5, so a 120 px column becomes 180. The scaled widths of columns 0 to 3 are saved, so
        ' the reads below pick them up, and the flag is then set to 0 so this does not repeat.
        If GetSetting("Operation Center x64 Platform", "Settings", "Windows_Col_DPI", 1) = 1 Then
            'change column sizes if user scaling is changed
            If Form2.dpiMeasure.Width > 100 Then
                Dim iCol As Integer

                ' Both lists are scaled over columns 0 to 4, so each list must have at least five
                ' columns.
                For iCol = 0 To 4
                    ListView1.Columns(iCol).Width = ListView1.Columns(iCol).Width * (Form2.dpiMeasure.Width / 100)
                    ListView2.Columns(iCol).Width = ListView2.Columns(iCol).Width * (Form2.dpiMeasure.Width / 100)
                Next

                SaveSetting("Operation Center x64 Platform", "Settings", "Window1_Col0", ListView1.Columns(0).Width)
                SaveSetting("Operation Center x64 Platform", "Settings", "Window1_Col1", ListView1.Columns(1).Width)
                SaveSetting("Operation Center x64 Platform", "Settings", "Window1_Col2", ListView1.Columns(2).Width)
                SaveSetting("Operation Center x64 Platform", "Settings", "Window1_Col3", ListView1.Columns(3).Width)
                SaveSetting("Operation Center x64 Platform", "Settings", "Window2_Col0", ListView2.Columns(0).Width)
                SaveSetting("Operation Center x64 Platform", "Settings", "Window2_Col1", ListView2.Columns(1).Width)
                SaveSetting("Operation Center x64 Platform", "Settings", "Window2_Col2", ListView2.Columns(2).Width)
                SaveSetting("Operation Center x64 Platform", "Settings", "Window2_Col3", ListView2.Columns(3).Width)
            End If

            ' Stored as 0 whether or not scaling was needed, so the check runs only once per
            ' stored setting.
            SaveSetting("Operation Center x64 Platform", "Settings", "Windows_Col_DPI", 0)
        End If

        ' load 
        rc1Col0 = GetSetting("Operation Center x64 Platform", "Settings",
                           "Window1_Col0",
                           0)

        ' A value of 0, whether stored or the default, means no saved width, and the designer
        ' width is kept. Only values above 0 replace a column width, and the text read here is
        ' converted to a number for the comparison.
        rc1Col1 = GetSetting("Operation Center x64 Platform", "Settings",
                             "Window1_Col1",
                             0)
        rc1Col2 = GetSetting("Operation Center x64 Platform", "Settings",
                             "Window1_Col2",
                             0)
        rc1Col3 = GetSetting("Operation Center x64 Platform", "Settings",
                             "Window1_Col3",
                             0)
        rc1Col4 = GetSetting("Operation Center x64 Platform", "Settings",
                             "Window1_Col4",
                             0)

        ' set fields
        If rc1Col0 > 0 Then
            ListView1.Columns(0).Width = rc1Col0
        End If
        If rc1Col1 > 0 Then
            ListView1.Columns(1).Width = rc1Col1
        End If
        If rc1Col2 > 0 Then
            ListView1.Columns(2).Width = rc1Col2
        End If
        If rc1Col3 > 0 Then
            ListView1.Columns(3).Width = rc1Col3
        End If
        If rc1Col4 > 0 Then
            ListView1.Columns(4).Width = rc1Col4
        End If

        ' load 
        rc2Col0 = GetSetting("Operation Center x64 Platform", "Settings",
                           "Window2_Col0",
                           0)

        ' The same rule applies to the second list: a stored width of 0 leaves its designer width
        ' in place.
        rc2Col1 = GetSetting("Operation Center x64 Platform", "Settings",
                             "Window2_Col1",
                             0)
        rc2Col2 = GetSetting("Operation Center x64 Platform", "Settings",
                             "Window2_Col2",
                             0)
        rc2Col3 = GetSetting("Operation Center x64 Platform", "Settings",
                             "Window2_Col3",
                             0)
        rc2Col4 = GetSetting("Operation Center x64 Platform", "Settings",
                             "Window2_Col4",
                             0)

        ' set fields
        If rc2Col0 > 0 Then
            ListView2.Columns(0).Width = rc2Col0
        End If
        If rc2Col1 > 0 Then
            ListView2.Columns(1).Width = rc2Col1
        End If
        If rc2Col2 > 0 Then
            ListView2.Columns(2).Width = rc2Col2
        End If
        If rc2Col3 > 0 Then
            ListView2.Columns(3).Width = rc2Col3
        End If
        If rc2Col4 > 0 Then
            ListView2.Columns(4).Width = rc2Col4
        End If

        ' The stored flag is reset to 0 before the stacked arrangement is applied through the same
        ' handler the menu uses.
        If GetSetting("Operation Center x64 Platform", "Settings", "Dateifenster_übereinander", 0) = 1 Then
            SaveSetting("Operation Center x64 Platform", "Settings", "Dateifenster_übereinander", 0)
            DateifensterÜbereinanderToolStripMenuItem_Click(Me, e)
        End If

        ' The navigation bar's "do not hide" button starts checked unless the setting has been
        ' stored as 0.
        If GetSetting("Operation Center x64 Platform", "Settings", "Full_Screen_Show_Nav_Always", 1) = 1 Then
            ToolStripButton13.Checked = 1
        End If

        ' Tooltips and accessible descriptions for the caption and close buttons are set per
        ' language. The German branch sets only the tooltips.
        Dim toolTip1 As New System.Windows.Forms.ToolTip

        If Form2.lang.Text = "1" Then
            toolTip1.SetToolTip(PictureBox6, "Minimise")
            toolTip1.SetToolTip(PictureBox7, "Maximise")
            toolTip1.SetToolTip(PictureBox4, "Close")
            toolTip1.SetToolTip(PictureBox5, "Minimise")
            toolTip1.SetToolTip(PictureBox3, "Maximise")
            toolTip1.SetToolTip(PictureBox2, "Close")
            toolTip1.SetToolTip(Schließen, "Close")
            toolTip1.SetToolTip(PictureBox11, "Close")
            toolTip1.SetToolTip(PictureBox13, "Fold / Expand")

            PictureBox6.AccessibleDescription = "Minimise"
            PictureBox7.AccessibleDescription = "Maximise"
            PictureBox4.AccessibleDescription = "Close"
            PictureBox5.AccessibleDescription = "Minimise"
            PictureBox3.AccessibleDescription = "Maximise"
            PictureBox2.AccessibleDescription = "Close"
            Schließen.AccessibleDescription = "Close"
            PictureBox11.AccessibleDescription = "Close"
            PictureBox13.AccessibleDescription = "Fold / Expand"
        Else
            toolTip1.SetToolTip(PictureBox6, "Minimieren")
            toolTip1.SetToolTip(PictureBox7, "Maximieren")
            toolTip1.SetToolTip(PictureBox4, "Schließen")
            toolTip1.SetToolTip(PictureBox5, "Minimieren")
            toolTip1.SetToolTip(PictureBox3, "Maximieren")
            toolTip1.SetToolTip(PictureBox2, "Schließen")
            toolTip1.SetToolTip(Schließen, "Schließen")
            toolTip1.SetToolTip(PictureBox11, "Schließen")
            toolTip1.SetToolTip(PictureBox13, "Ein- und ausklappen")
        End If

        ' The original font names of the navigation and status labels are kept before setFontArt
        ' applies the stored font size (default 8).
        navBaseFontName = nav1A.Font.Name
        statusBaseFontName = Status1.Font.Name

        setFontArt(GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8))

        ' With the menu always shown, Panel4 sits one toolstrip width from the left. Otherwise it
        ' is offset by 1.5 times that width.
        If GetSetting("Operation Center x64 Platform", "Settings", "Show_Menu_always", 0) = 1 Then ' Menüleiste immer einblenden
            MenüleisteNichtAusblendenToolStripMenuItem.Checked = True
            Panel4.Left = Form2.toolstripLeft.Width

        Else
            Panel4.Left = Form2.toolstripLeft.Width * 1.5
        End If

        ' Set here, before the relabeling and final layout passes; the end of the method sets
        ' startUpFullyCompleted separately.
        startUpCompleted = 1

        ' Padding each stored value with "|||||" makes Split return at least six elements, so
        ' index 1 exists even when nothing is stored. An empty value gives six empty strings, and
        ' "a|b" gives seven elements with "b" at index 1.
        Dim cloud0() As String = (GetSetting("Operation Center x64 Platform", "Temporary", "cloud0", "") & "|||||").Split("|")
        Dim cloud1() As String = (GetSetting("Operation Center x64 Platform", "Temporary", "cloud1", "") & "|||||").Split("|")
        Dim cloud2() As String = (GetSetting("Operation Center x64 Platform", "Temporary", "cloud2", "") & "|||||").Split("|")

        ' English relabeling of menus, toolbar buttons, labels and list column headers. With
        ' German the designer texts stay, and only the title bar text is set below.
        If Form2.lang.Text = "1" Then
            DateiToolStripMenuItem.Text = "&File"
            AnsichtToolStripMenuItem.Text = "&View"
            ExtrasToolStripMenuItem.Text = "E&xtras"
            LaufwerkToolStripMenuItem.Text = "&Drive"
            AssistentenToolStripMenuItem.Text = "&Wizards"
            WechselnZuToolStripMenuItem.Text = "&Go To"
            FotosToolStripMenuItem.Text = "&Photos"

            ToolStripButton14.Text = "&Organise"
            ToolStripButton2.Text = "&Search "

            ToolStripButton14.Text = "Organise"
            ToolStripButton2.Text = "Search"

            ' nav1F and nav2F are switched to AutoSize further down, so they grow to fit the
            ' English text.
            nav1F.Text = "More ⏷  "
            nav2F.Text = "More ⏷  "
            NavCDrv1.Text = "Documents"


            ÖffnenToolStripMenuItem.Text = "&Open"
            ÖffnenmitToolStripMenuItem.Text = "Open &with..."
            ÖffnenUndParameterÜbergebenToolStripMenuItem.Text = "Open and &Pass Parameters..."
            AlsAdministratorAusführenToolStripMenuItem.Text = "R&un as Administrator..."
            VereinfachteAuswahlToolStripMenuItem.Text = "&Simplified Selection..."
            EntpackenToolStripMenuItem.Text = "E&xtract..."
            TestenToolStripMenuItem.Text = "&Test"
            KopierenToolStripMenuItem.Text = "&Copy..."
            VerschiebenToolStripMenuItem.Text = "&Move..."
            LöschenToolStripMenuItem.Text = "&Delete..."
            UmbenennenToolStripMenuItem.Text = "&Rename"
            AttributeÄndernToolStripMenuItem1.Text = "Change &Attributes..."
            DuplizierenToolStripMenuItem.Text = "&Duplicate"
            SicherLöschenToolStripMenuItem1.Text = "&Secure Delete..."
            InZIPArchivPackenToolStripMenuItem1.Text = "Pack in &ZIP Archive..."

            NeuToolStripMenuItem2.Text = "&New"
            DateiAusZwischenablageToolStripMenuItem.Text = "File from &Clipboard"
            VerknüpfungToolStripMenuItem.Text = "&Shortcut..."
            NeuEinlesenToolStripMenuItem1.Text = "Re&fresh"
            OrdnerToolStripMenuItem1.Text = "&Folder..."
            VerknüpfungToolStripMenuItem1.Text = "&Shortcut"
            DateiMitEditorToolStripMenuItem1.Text = "File in &Editor"
            ZIPArchivToolStripMenuItem1.Text = "&ZIP Archive"
            DateiAusZwischenablageToolStripMenuItem1.Text = "File from &Clipboard"
            BearbeitenToolStripMenuItem1.Text = "&Edit"

            ÖffnenToolStripMenuItem1.Text = "&Open"
            ÖffnenToolStripMenuItem2.Text = "&Open"

            LesezeichenverwaltenToolStripMenuItem.Text = "&Manage Bookmarks..."
            VerknüpfungAufDemDesktopErstellenToolStripMenuItem.Text = "&Create Shortcut on Desktop"
            AnwendungAlsLesezeichenSpeichernToolStripMenuItem.Text = "Save &Application as Bookmark"

            ' In English, toolbar texts keep "&" mnemonics for keyboard access, and the icon-only
            ' buttons get matching tooltip and accessible texts.
            ToolStripButton5.Text = "&Copy"
            ToolStripButton6.Text = "&Move"
            ToolStripButton7.Text = "Cancel"
            ToolStripButton4.Text = "&Copy..."
            ToolStripButton9.Text = "&Move..."
            ToolStripButton16.Text = "&Delete..."
            ToolStripButton28.Text = "&Rename"
            ToolStripButton30.Text = "Cat&egorise..."
            ToolStripButton31.Text = "Unca&tegorise"
            ToolStripButton23.Text = "Select &Group..."
            ToolStripButton24.Text = "&Unselect Group..."
            ToolStripButton25.Text = "Select &All"
            ToolStripButton26.Text = "U&nselect All"
            ToolStripButton27.Text = "&Invert Selection"
            ToolStripButton36.Text = "Select by T&ype"
            ToolStripButton37.Text = "&Select by Date"
            ToolStripButton12.Text = "&Normal Search"
            ToolStripButton17.Text = "Inside &Descriptions"
            ToolStripButton22.Text = "Using &Indexing"
            ToolStripButton29.Text = "&Applications"

            ToolStripButton10.ToolTipText = "Up one Level"
            ToolStripButton11.ToolTipText = "Root Folder"
            ToolStripButton13.ToolTipText = "Do not Hide this Bar"
            ToolStripButton14.ToolTipText = "Organise"
            ToolStripButton18.ToolTipText = "Simple List"
            ToolStripButton19.ToolTipText = "Detailed List"
            ToolStripButton42.ToolTipText = "Refresh"
            ToolStripButton1.ToolTipText = "Copy"
            ToolStripButton20.ToolTipText = "Move"
            ToolStripButton3.ToolTipText = "Delete"
            ToolStripButton43.ToolTipText = "Rename"
            ToolStripButton44.ToolTipText = "New Folder"
            ToolStripButton32.ToolTipText = "Tree View"
            ToolStripButton38.ToolTipText = "History"
            ToolStripButton21.ToolTipText = "Bookmarks"

            ToolStripButton10.AccessibleDescription = "Up one Level"
            ToolStripButton11.AccessibleDescription = "Root Folder"
            ToolStripButton13.AccessibleDescription = "Do not Hide this Bar"
            ToolStripButton14.AccessibleDescription = "Organise"
            ToolStripButton18.AccessibleDescription = "Simple List"
            ToolStripButton19.AccessibleDescription = "Detailed List"
            ToolStripButton42.AccessibleDescription = "Refresh"
            ToolStripButton1.AccessibleDescription = "Copy"
            ToolStripButton20.AccessibleDescription = "Move"
            ToolStripButton3.AccessibleDescription = "Delete"
            ToolStripButton43.AccessibleDescription = "Rename"
            ToolStripButton44.AccessibleDescription = "New Folder"
            ToolStripButton32.AccessibleDescription = "Tree View"
            ToolStripButton38.AccessibleDescription = "History"
            ToolStripButton21.AccessibleDescription = "Bookmarks"

            ' The label is placed before the run-command input on the toolbar.
            ToolStripLabel1.Text = "Execute/www:"

            AttributeÄndernToolStripMenuItem.Text = "Change &Attributes..."
            DateienvergleichenToolStripMenuItem.Text = "&Compare Files..."
            DuplizierenToolStripMenuItem1.Text = "&Duplicate"
            SicherLöschenToolStripMenuItem.Text = "&Secure Delete..."
            SpeicherbedarfBerechnenToolStripMenuItem.Text = "Calculate &Occupied Space"

            NeuToolStripMenuItem.Text = "&New"
            OrdnerToolStripMenuItem.Text = "&Folder..."
            DateiMitEditorToolStripMenuItem.Text = "File in &Editor"
            ZIPArchivToolStripMenuItem.Text = "&ZIP Archive"
            DruckenToolStripMenuItem1.Text = "&Print"
            DateiinhaltToolStripMenuItem.Text = "&File Content"
            DateilisteToolStripMenuItem.Text = "File &List"
            BearbeitenToolStripMenuItem.Text = "&Edit"

            InZIPArchivPackenToolStripMenuItem.Text = "Pack in &ZIP Archive..."
            MD5ZeigenToolStripMenuItem.Text = "Show MD&5"
            SHA256ZeigenToolStripMenuItem.Text = "Show SHA&256"
            BildschirmAufStandbySchaltenToolStripMenuItem.Text = "Switch Monitor to Standb&y"
            BildschirmAufStandbySchaltenToolStripMenuItem1.Text = "Switch Monitor to Standb&y"
            HerunterfahrenToolStripMenuItem.Text = "Shut Down &Windows"
            HerunterfahrenToolStripMenuItem1.Text = "&Shut Down"
            NeuStartenToolStripMenuItem.Text = "&Restart"
            ArbeitsstationsperrenToolStripMenuItem.Text = "&Lock Workstation"
            SchließenToolStripMenuItem.Text = "&Close"
            BeendenToolStripMenuItem.Text = "&Quit..."

            ZweitesDateifensterToolStripMenuItem1.Text = "&Second File Window"
            AufgabenVorschauToolStripMenuItem.Text = "&Tasks && Preview"
            MenüleisteNichtAusblendenToolStripMenuItem.Text = "Do not Hide &Menu Bar"
            SchriftgrößeToolStripMenuItem.Text = "&Font Size..."

            SortierenNachToolStripMenuItem.Text = "&Sort by"
            GrößeToolStripMenuItem.Text = "&Size"
            TypToolStripMenuItem.Text = "&Type"
            ZuletztGeändertToolStripMenuItem.Text = "&Last Modifed"
            BeschreibungToolStripMenuItem.Text = "&Description"
            EinfacheListeToolStripMenuItem.Text = "S&imple List"
            DetaillierteListeToolStripMenuItem.Text = "&Detailed List"

            DateifensterÜbereinanderToolStripMenuItem.Text = "St&acked File Windows"
            GanzerBildschirmToolStripMenuItem.Text = "F&ull Screen"
            DateifensterAusrichtenToolStripMenuItem.Text = "&Order File Windows"
            DateifenstertauschenToolStripMenuItem.Text = "&Change File Windows"
            DateifensterAngleichenToolStripMenuItem.Text = "&Assimilate File Windows"

            LesezeichenAnwendungenToolStripMenuItem.Text = "&Bookmarks && Applications"
            BatteriestandToolStripMenuItem.Text = "Batt&ery Status"

            NeuEinlesenToolStripMenuItem.Text = "&Refresh"
            BeschreibungBearbeitenToolStripMenuItem.Text = "&Edit Description..."
            BaumansichtToolStripMenuItem.Text = "&Tree View"
            OrdnergrößenBerechnenToolStripMenuItem.Text = "&Calculate Folder Sizes"
            OrdnervergleichenToolStripMenuItem.Text = "Compare &Folders"

            ErweiterteZwischenablageToolStripMenuItem.Text = "E&xtended Clipboard"
            ToolStripMenuItem27.Text = "Ca&lendar"
            NotizzettelToDosToolStripMenuItem.Text = "Notes && To-&Do"
            ASCIICodeTabelleToolStripMenuItem.Text = "&ASCII Code Table"
            SymboleUndEmojisToolStripMenuItem.Text = "&Symbols and Emojis"
            IPAdresseUndStandortErmittelnToolStripMenuItem.Text = "Determine &IP Address and Location"
            InformationenZuDiesemPCToolStripMenuItem.Text = "I&nformation about this PC"

            OptionenToolStripMenuItem.Text = "&Options..."
            KopierenToolStripMenuItem1.Text = "&Copy..."
            FormatierenToolStripMenuItem.Text = "&Format..."
            BenennenToolStripMenuItem.Text = "&Label..."
            PrüfenToolStripMenuItem.Text = "C&heck..."
            SpeicherbelegungAnalysierenToolStripMenuItem.Text = "&Analyse Memory Allocation..."
            LaufwerkAusDiesemOrdnerErstellenToolStripMenuItem.Text = "Open this Folder as &Drive..."
            NetzlaufwerkVerbindenToolStripMenuItem.Text = "Map &Network Drive..."
            SicherentfernenToolStripMenuItem.Text = "Safely &Remove..."
            BereinigenToolStripMenuItem.Text = "Clean&up..."
            OptimierenToolStripMenuItem.Text = "&Optimise..."
            DiaSchauToolStripMenuItem.Text = "S&lide Show..."
            FotoverwaltungToolStripMenuItem.Text = "Show &Photos"
            WebcamBetrachtenToolStripMenuItem.Text = "Show &Webcam..."
            DatenrettungToolStripMenuItem.Text = "&Data Recovery"
            DownloadManagerToolStripMenuItem.Text = "Do&wnload Manager"
            DatenmengenUmrechnenToolStripMenuItem.Text = "Data Volume &Calculator"

            DateilisteExportierenToolStripMenuItem.Text = "E&xport File List"
            MehrfachVorhandeneDateienAuffindenToolStripMenuItem.Text = "&Find Multiple Existing Files"
            DateienVonUSBGerätHerunterladenToolStripMenuItem.Text = "Download Files from &USB Device"
            FarbwertErmittelnToolStripMenuItem.Text = "&Determine Color Value"
            AudioAufzeichnenToolStripMenuItem.Text = "&Audio Recording"
            WebsiteHerunterladenToolStripMenuItem.Text = "Down&load Website"

            ÜbergeordneterOrdnerToolStripMenuItem.Text = "&Up One Level"
            StammordnerToolStripMenuItem.Text = "&Root Folder"
            DokumenteToolStripMenuItem.Text = "D&ocuments"
            BilderToolStripMenuItem.Text = "&Pictures"
            WeitereBibliothekenToolStripMenuItem.Text = "&More Libraries"
            MusikToolStripMenuItem.Text = "&Music"
            VideosToolStripMenuItem.Text = "&Videos"

            EingabeaufforderungToolStripMenuItem.Text = "&Command Line"
            ProgrammDeinstallierenToolStripMenuItem.Text = "&Uninstall Apps"
            SystemsteuerungToolStripMenuItem.Text = "Con&trol Panel"

            OperationCenterHilfeToolStripMenuItem.Text = "Operation Center &Help"
            TastenbelegungToolStripMenuItem2.Text = "Assignment of &Keys"
            TippsTricksToolStripMenuItem.Text = "&Tips and Tricks"
            AufAktualisierungenPrüfenToolStripMenuItem.Text = "&Check for Updates"
            OperationCenterImWebToolStripMenuItem.Text = "Operation Center on the &Web"
            SelbstdiagnoseToolStripMenuItem.Text = "&Self-Diagnosis"
            FeedbackSendenToolStripMenuItem.Text = "Send &Feedback"
            BewertungImMicrosoftStoreSchreibenToolStripMenuItem.Text = "&Rate in Microsoft Store"
            NewsletterAbonnierenToolStripMenuItem.Text = "Subscribe to &Newsletter"
            DatenschutzerklärungToolStripMenuItem.Text = "&Privacy Statement"
            ÜberOperationCenterToolStripMenuItem.Text = "&About Operation Center..."
            FreischaltcodekaufenToolStripMenuItem.Text = "&Buy Unlock Code"
            FreischaltcodeeingebenToolStripMenuItem.Text = "&Enter Unlock Code..."

            FreischaltcodekaufenToolStripMenuItem1.Text = "&Buy Unlock Code"

            Layout0ToolStripButton.Text = "&One File Window with Preview"
            Layout1ToolStripButton.Text = "&Two File Windows without Preview"
            Layout2ToolStripButton.Text = "Two File Windows with &Centered Preview"
            Layout3ToolStripButton.Text = "Two File Windows with &Right-Aligned Preview"
            Layout4ToolStripButton.Text = "Two File Windows with Right-Aligned &Small Preview"
            Layout5ToolStripButton.Text = "Two File Windows with Right-Aligned Preview (&Portrait Mode)"

            Form2.viewMenuMeasure.Text = "Two File windows with Right-Aligned Preview (Portrait Mode)"

            ToolStripButton34.Text = "&Enlarged Font Size"
            ToolStripButton35.Text = "Se&lect Color Scheme..."
            ToolStripButton40.Text = "St&atus Bar"
            ToolStripButton41.Text = "Assignment of &Keys"
            ' Alt+H becomes the history shortcut only with the English interface.
            VerlaufToolStripMenuItem.ShortcutKeys = Keys.Alt Or Keys.H
            ToolStripButton39.Text = "Clear &History"

            ToolStripMenuItem1.Text = "&Close Tab"
            TabschließenToolStripMenuItem.Text = "&Close Tab"

            ' Sets the captions of the quick task choices; their horizontal spacing is recomputed
            ' after the language branch.
            qTaskSel0.Text = "Copy to clipboard"
            qTaskSel1.Text = "Search"

            Label10.Text = "Find what:"
            CheckBox1.Text = "Match case"
            LinkLabel7.Text = "Search"
            LinkLabel8.Text = "Close"

            Label5.Text = "Bookmarks"
            Label6.Text = "Applications"
            Label7.Text = "Search: "

            LesezeichenHinzufügenToolStripButton.Text = "&Add Bookmark..."
            LesezeichenVerwaltenToolStripButton.Text = "&Manage Bookmarks..."

            ' The cloud navigation entries take their captions from field 1 of the padded "cloud"
            ' strings split above.
            NavCDrv30.Text = cloud1(1)
            NavCDrv31.Text = cloud0(1)
            NavCDrv33.Text = cloud2(1)

            If Form2.lang.Text = "0" Then
                NavCDrv30.Text = NavCDrv30.Text.Replace(" Folder", "-Ordner")
                NavCDrv31.Text = NavCDrv30.Text.Replace(" Folder", "-Ordner")
                NavCDrv33.Text = NavCDrv30.Text.Replace(" Folder", "-Ordner")
            End If

            USBLink.Text = "Access to USB Device"
            networkLink.Text = "Connect to Network Drive"

            StatusToolStripMenuItem.Text = "&Status Bar"
            TastenbelegungToolStripMenuItem1.Text = "&Assignment of Keys"
            AusblendenToolStripMenuItem.Text = "&Hide"

            ' The preview size notice is three lines of text; Label9 and Label11 are placed below
            ' it further down.
            sizeNotice.Text = "Files larger than 10 MB will not be displayed" & vbNewLine &
                "as preview. You can still display this file" & vbNewLine &
                "or deactivate the size limit in general."
            Label9.Text = "Show this file anyway"
            Label11.Text = "Disable the size limit"

            ' Key assignment bar text; a copy is kept in tbCopy after the language branch.
            Label3.Text = "F1: Help     F2: Rename     F3: View     F4: Edit     F5: Copy     F6: Move     F7: New Folder     F8: Delete     F9: Show Photos"

            PfadInZwischenablageKopierenToolStripMenuItem.Text = "Copy &Path to Clipboard"
            PfadInZwischenablageKopierenToolStripMenuItem1.Text = "Copy &Path to Clipboard"
            PfadAusZwischenablageeinfügenToolStripMenuItem.Text = "&Insert Path from Clipboard"
            PfadAusZwischenablageeinfügenToolStripMenuItem1.Text = "&Insert Path from Clipboard"

            ' Column 0 (name) keeps its designer header; only columns 1 to 4 are relabeled, in
            ' both lists.
            ListView1.Columns(1).Text = "Size"
            ListView1.Columns(2).Text = "Type"
            ListView1.Columns(3).Text = "Last modified"
            ListView1.Columns(4).Text = "Description"
            ListView2.Columns(1).Text = "Size"
            ListView2.Columns(2).Text = "Type"
            ListView2.Columns(3).Text = "Last modified"
            ListView2.Columns(4).Text = "Description"
            NavCDrv3.Text = "Pictures"
            editDescrLabel.Text = "Edit Description"

            ' The title reports whether the process runs as 64 or 32 bit, in the chosen language.
            If System.Environment.Is64BitProcess Then
                Label2.Text = "Operation Center [64 Bit Mode]"
            Else
                Label2.Text = "Operation Center [32 Bit Mode]"
            End If
            ' Label9 is placed one of its own heights below the notice, and Label11 1.8 Label9
            ' heights below Label9, truncated by Fix; a 20 px label gives a 36 px step.
            Label9.Top = sizeNotice.Top + sizeNotice.Height + Label9.Height
            Label11.Top = Label9.Top + Fix(Label9.Height * 1.8)

        Else

            ' German title text; the English branch above sets the same information in English.
            If System.Environment.Is64BitProcess Then
                Label2.Text = "Operation Center [64-Bit-Modus]"
            Else
                Label2.Text = "Operation Center [32-Bit-Modus]"
            End If
        End If

        ' Hide_Bit_Mode replaces either title with the plain product name.
        If GetSetting("Operation Center x64 Platform", "Settings", "Hide_Bit_Mode", 0) = 1 Then ' Bit-Modus nicht anzeigen
            Label2.Text = "Operation Center"
        End If

        ' A file named is_ws in the program folder hides self-diagnosis and ToolStripMenuItem7.
        ' Without it, the Microsoft Store rating item is hidden, so only one of the two groups is
        ' shown.
        If File.Exists(My.Application.Info.DirectoryPath & "\is_ws") Then
            SelbstdiagnoseToolStripMenuItem.Visible = False
            ToolStripMenuItem7.Visible = False
        Else
            BewertungImMicrosoftStoreSchreibenToolStripMenuItem.Visible = False
        End If

        ' Places the second quick task choice so the gap between the two equals the first one's
        ' left margin; for example left 5 and width 80 give 90.
        qTaskSel1.Left = (qTaskSel0.Left * 2) + qTaskSel0.Width
        nav1F.AutoSize = 1
        nav2F.AutoSize = 1
        ' Saves the key assignment text after the language step, so it matches the current
        ' language.
        tbCopy = Label3.Text

        ' The second file window takes the padding of the first, so both frames match.
        Dateifenster2.Padding = Dateifenster1.Padding

        Dim ToolHeight As Integer
        Dim ToolHeight8 As Integer
        Dim KM As Object

        ' Toolbar heights are read once; buttons on ToolStrip8 are scaled from its own height, and
        ' the others from ToolStrip1.
        ToolHeight = ToolStrip1.Height
        ToolHeight8 = ToolStrip8.Height
        ' KM holds the icon's width-to-height ratio, so the icon keeps its shape when rescaled.
        KM = ToolStripButton1.Image.Width / ToolStripButton1.Image.Height
        ' Icons are redrawn at 53% of the toolbar height. With a height of 30 and a 32x16 icon, KM
        ' is 2, the width is Fix(31.8) = 31 and the height 15.9 rounds to 16. A button without an
        ' image fails here, and that line is skipped.
        ToolStripButton1.Image = New System.Drawing.Bitmap(ToolStripButton1.Image, Fix(ToolHeight * 0.53 * KM), ToolHeight * 0.53)

        KM = ToolStripButton2.Image.Width / ToolStripButton2.Image.Height
        ToolStripButton2.Image = New System.Drawing.Bitmap(ToolStripButton2.Image, Fix(ToolHeight * 0.53 * KM), ToolHeight * 0.53)

        KM = ToolStripButton3.Image.Width / ToolStripButton3.Image.Height
        ToolStripButton3.Image = New System.Drawing.Bitmap(ToolStripButton3.Image, Fix(ToolHeight * 0.53 * KM), ToolHeight * 0.53)

        KM = ToolStripButton10.Image.Width / ToolStripButton10.Image.Height
        ' Same scaling as above, but from ToolStrip8's height for this button.
        ToolStripButton10.Image = New System.Drawing.Bitmap(ToolStripButton10.Image, Fix(ToolHeight8 * 0.53 * KM), ToolHeight8 * 0.53)

        KM = ToolStripButton11.Image.Width / ToolStripButton11.Image.Height
        ToolStripButton11.Image = New System.Drawing.Bitmap(ToolStripButton11.Image, Fix(ToolHeight8 * 0.53 * KM), ToolHeight8 * 0.53)

        KM = ToolStripButton13.Image.Width / ToolStripButton13.Image.Height
        ToolStripButton13.Image = New System.Drawing.Bitmap(ToolStripButton13.Image, Fix(ToolHeight * 0.53 * KM), ToolHeight * 0.53)

        KM = ToolStripButton14.Image.Width / ToolStripButton14.Image.Height
        ToolStripButton14.Image = New System.Drawing.Bitmap(ToolStripButton14.Image, Fix(ToolHeight * 0.53 * KM), ToolHeight * 0.53)

        KM = ToolStripButton15.Image.Width / ToolStripButton15.Image.Height
        ToolStripButton15.Image = New System.Drawing.Bitmap(ToolStripButton15.Image, Fix(ToolHeight * 0.53 * KM), ToolHeight * 0.53)

        KM = ToolStripButton18.Image.Width / ToolStripButton18.Image.Height
        ToolStripButton18.Image = New System.Drawing.Bitmap(ToolStripButton18.Image, Fix(ToolHeight8 * 0.53 * KM), ToolHeight8 * 0.53)

        KM = ToolStripButton19.Image.Width / ToolStripButton19.Image.Height
        ToolStripButton19.Image = New System.Drawing.Bitmap(ToolStripButton19.Image, Fix(ToolHeight8 * 0.53 * KM), ToolHeight8 * 0.53)

        KM = ToolStripButton20.Image.Width / ToolStripButton20.Image.Height
        ToolStripButton20.Image = New System.Drawing.Bitmap(ToolStripButton20.Image, Fix(ToolHeight * 0.53 * KM), ToolHeight * 0.53)

        KM = ToolStripButton21.Image.Width / ToolStripButton21.Image.Height
        ToolStripButton21.Image = New System.Drawing.Bitmap(ToolStripButton21.Image, Fix(ToolHeight * 0.53 * KM), ToolHeight * 0.53)

        KM = ToolStripButton32.Image.Width / ToolStripButton32.Image.Height
        ToolStripButton32.Image = New System.Drawing.Bitmap(ToolStripButton32.Image, Fix(ToolHeight8 * 0.53 * KM), ToolHeight8 * 0.53)

        KM = ToolStripButton33.Image.Width / ToolStripButton33.Image.Height
        ToolStripButton33.Image = New System.Drawing.Bitmap(ToolStripButton33.Image, Fix(ToolHeight8 * 0.53 * KM), ToolHeight8 * 0.53)

        KM = ToolStripButton38.Image.Width / ToolStripButton38.Image.Height
        ToolStripButton38.Image = New System.Drawing.Bitmap(ToolStripButton38.Image, Fix(ToolHeight * 0.53 * KM), ToolHeight * 0.53)

        KM = ToolStripButton42.Image.Width / ToolStripButton42.Image.Height
        ToolStripButton42.Image = New System.Drawing.Bitmap(ToolStripButton42.Image, Fix(ToolHeight8 * 0.53 * KM), ToolHeight8 * 0.53)

        KM = ToolStripButton43.Image.Width / ToolStripButton43.Image.Height
        ToolStripButton43.Image = New System.Drawing.Bitmap(ToolStripButton43.Image, Fix(ToolHeight * 0.53 * KM), ToolHeight * 0.53)

        KM = ToolStripButton44.Image.Width / ToolStripButton44.Image.Height
        ToolStripButton44.Image = New System.Drawing.Bitmap(ToolStripButton44.Image, Fix(ToolHeight * 0.53 * KM), ToolHeight * 0.53)


        ' Mover_L is sent to the back again after the toolbar changes.
        Mover_L.SendToBack()


        ' The buy-unlock menu item is shown, and menuRight is aligned to the right edge of
        ' MenuStrip1, whenever the stored Boot value differs from this fixed string.
        If GetSetting("Operation Center x64 Platform", "Boot", "$$$", "") = "6400000008020400000000000105a_00000000ccccc813000000000007800" Then ' Premium freigeschaltet
        Else
            FreischaltcodekaufenToolStripMenuItem1.Visible = True
            menuRight.Left = MenuStrip1.Left + MenuStrip1.Width - menuRight.Width
        End If

        ' The general layout pass runs only after the sizes, languages and icons above have been
        ' set, since it depends on them.
        resizing(2)

        ' The layout 1 correction runs once before the overflow menus are raised and once more
        ' below.
        If GetSetting("Operation Center x64 Platform", "Settings", "Layout", 2) = 1 Then
            layout1Correction()
        End If

        'Bring overflown menus to front
        MainMenu.BringToFront()
        ' The overflow menus are raised above everything so the panels arranged above cannot cover
        ' them.
        SearchMenu.BringToFront()
        ViewMenu.BringToFront()
        FavMenu.BringToFront()

        ' When the tasks and preview area is off, the four Mover controls are sent to the back.
        If AufgabenVorschauToolStripMenuItem.Checked = False Then
            Mover_T.SendToBack()
            Mover_B.SendToBack()
            Mover_L.SendToBack()
            Mover_R.SendToBack()
        End If

        ' Layout 1 only: the correction runs again, MenuStrip0 is kept hidden in full screen, and
        ' the preview labels are centred.
        If GetSetting("Operation Center x64 Platform", "Settings", "Layout", 2) = 1 Then
            layout1Correction()
            If GetSetting("Operation Center x64 Platform", "Settings", "Full_Screen", 0) = 1 Then ' Fullscreen aus Menüleiste
                MenuStrip0.Visible = False
            End If

            ' The height is read before AutoSize is turned off and written back afterwards, so the
            ' label keeps its auto-sized height. The left padding is set to the right padding so
            ' centred text sits evenly.
            Dim currH As Integer
            currH = Label1.Height
            Label1.AutoSize = False
            Label1.TextAlign = ContentAlignment.TopCenter
            Label1.Padding = New Padding(Label1.Padding.Right, Label1.Padding.Top, Label1.Padding.Right, Label1.Padding.Bottom)
            Label1.Height = currH

            ' Label8 is fixed to the preview's width through equal minimum and maximum widths,
            ' with height left free (0), so its centred text wraps within the preview.
            Label8.TextAlign = ContentAlignment.TopCenter
            Label8.Padding = New Padding(Label8.Padding.Right, Label8.Padding.Top, Label8.Padding.Right, Label8.Padding.Bottom)
            Label8.MinimumSize = New Drawing.Size(Vorschau.Width, 0)
            Label8.MaximumSize = New Drawing.Size(Vorschau.Width, 0)

            ' Same height-preserving steps as Label1, applied to the edit description label.
            currH = editDescrLabel.Height
            editDescrLabel.AutoSize = False
            editDescrLabel.TextAlign = ContentAlignment.TopCenter
            editDescrLabel.Padding = New Padding(editDescrLabel.Padding.Right, editDescrLabel.Padding.Top, editDescrLabel.Padding.Right, editDescrLabel.Padding.Bottom)
            editDescrLabel.Height = currH

        End If

        ' Tab sizes are recalculated after all width changes above.
        resizingTabs()

        ' With quick view on the second screen, Form23's picture is placed 12% of the DPI measure
        ' from the left and top. Its width is 30% of Form23's width, and its height keeps a 16:9
        ' ratio.
        If quickviewOn2ndScreen = 1 Then
            Form23.PictureBox2.Left = Form2.dpiMeasure.Width * 0.12
            Form23.PictureBox2.Top = Form2.dpiMeasure.Height * 0.12
            Form23.PictureBox2.Width = Form23.Width * 0.3
            ' For example, a width of 600 gives a height of 600 / 1.777... = 337.5, which is
            ' converted to an integer on assignment.
            Form23.PictureBox2.Height = Form23.PictureBox2.Width / (16 / 9)
            Form23.PictureBox2.Visible = True
        End If
        ' Set as the last step, after the layout passes and the second-screen setup, so it marks
        ' the end of startup; startUpCompleted was set earlier.
        startUpFullyCompleted = 1

    End Sub

End Class
