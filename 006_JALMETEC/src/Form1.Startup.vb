Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "Form Starten"


    ''' <summary>
    ''' Runs the whole start-up in order: exit checks, restoring settings, language texts, toolbar
    ''' scaling, column widths, cloud shortcuts, then the fade-in. Only after all of that are
    ''' startUpCompleted and Timer1 and Timer2 set. Because of On Error Resume Next, a step that
    ''' fails is skipped and the next one still runs, so a bad setting or a missing file does not
    ''' stop the load.
    ''' </summary>
    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        On Error Resume Next

        ' Command() returns the whole argument string, so only the exact argument "/prepare" (in
        ' any case) ends the program before any window work is done.
        If LCase(Microsoft.VisualBasic.Command()) = "/prepare" Then
            Application.Exit()
            Exit Sub
        End If

        ' A Temporary/Quit_all value of 1 makes every start exit at once; when the value is absent
        ' the default 0 lets the start go on.
        If GetSetting("Operation Center x64 Platform", "Temporary", "Quit_all", 0) = 1 Then
            Application.Exit()
            Exit Sub
        End If
        ' Start-up stops whenever the current user's registry contains a Software\Wine key.
        If My.Computer.Registry.CurrentUser.OpenSubKey("Software\" & "Wine") IsNot Nothing Then
            Application.Exit()
            Exit Sub
        End If

        Dim check_onedrive = Strings.Left(My.Computer.FileSystem.SpecialDirectories.MyDocuments, Len(My.Computer.FileSystem.SpecialDirectories.MyDocuments) - 9)
        ' The leading space makes a match start at position 2 or later, so any hit is greater than
        ' 0. The trailing "\" lets a program placed directly in the OneDrive root match too.
        ' CompareMethod.Text makes the test case-insensitive. A match shows the message and ends
        ' the process with End.
        If InStr(" " & My.Application.Info.DirectoryPath & "\", check_onedrive & "onedrive\", CompareMethod.Text) > 0 Then
            MsgBox("Operation Center kann nicht von OneDrive ausgeführt werden / Operation Center cannot be run from OneDrive", MsgBoxStyle.Critical, "Operation Center")
            End
        End If
        ' Set to 1 when the drive holding the program folder is not Fixed. Drives are matched on
        ' their first two characters, e.g. "e:" against "E:\", with case ignored. A UNC folder
        ' starts with "\\", matches no drive name, and so leaves the flag at 0.
        Dim removable_fals = 0
        Dim diskinfo() As System.IO.DriveInfo
        diskinfo = System.IO.DriveInfo.GetDrives()
        For Each entry As System.IO.DriveInfo In diskinfo
            If LCase(Strings.Left(entry.Name, 2)) = LCase(Strings.Left(My.Application.Info.DirectoryPath, 2)) Then
                If entry.DriveType <> System.IO.DriveType.Fixed Then removable_fals = 1
            End If
        Next
        If removable_fals = 1 Then
            Dim ocell$
            ' File number 19 is opened, its first line is read and the number is freed again. If
            ' the file is missing or cannot be read, ocell$ gets no line, so the comparison below
            ' fails and the program exits.
            FileOpen(19, My.Application.Info.DirectoryPath & "\OC-all-CPUs.inf", OpenMode.Input)
            ocell$ = LineInput(19)
            FileClose(19)
            ' From a non-fixed drive, start-up continues only when the first line of the file
            ' equals this exact string.
            If ocell$ <> "6400000008020400800000000105a_00000000ccccc813000000000007800" Then
                Application.Exit()
                End
            End If
        ElseIf GetSetting("Operation Center x64 Platform", "Boot", "$$$", "6400000008020400000000000103a_00000000ccccc813000000000007800") = "6400000008020400000000000103a_00000000ccccc813000000000007800" Then
            ' This branch is reached on a fixed drive when Boot/$$$ holds the compared string, or
            ' when it is absent, because its default is that same string. Day then decides: with
            ' no Day stored, the default 22 is over 21 and the program exits; a stored Day of 21
            ' or less lets it continue.
            If GetSetting("Operation Center x64 Platform", "Settings", "Day", 22) > 21 Then
                Application.Exit()
                End
            End If
        End If

10:

        '10.02.2024
        If GetSetting("Operation Center x64 Platform", "Boot", "Language", "") = "EN" Then Form3.lang.Text = "1"

        '10.02.2024
        navBaseFontName = nav1A.Font.Name
        ' Both base font names are captured before setFontArt runs. setFontArt receives the stored
        ' Font_Size, which defaults to 8.
        statusBaseFontName = Status1.Font.Name
        setFontArt(GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8))

        '21.07.2023
        If GetSetting("Operation Center x64 Platform", "Settings", "Window1_List_FTP", 1) = 0 Then ListView1.View = View.List
        ' For both panes a stored 0 switches to List view, while the default 1 leaves the view set
        ' in the designer.
        If GetSetting("Operation Center x64 Platform", "Settings", "Window2_List_FTP", 1) = 0 Then ListView2.View = View.List

        ' Pane 2's saved sort is replayed while Fenster is "2" and navContainerFenster is 2. Pane
        ' 1's sort follows with both set to 1, so pane 1 is the one marked active for the rest of
        ' the load.
        Form3.Fenster.Text = "2"
        navContainerFenster = 2

        If GetSetting("Operation Center x64 Platform", "Settings", "FTP_Sort2", 0) = 1 Then GrößeToolStripMenuItem_Click(Me, e)
        If GetSetting("Operation Center x64 Platform", "Settings", "FTP_Sort2", 0) = 2 Then TypToolStripMenuItem_Click(Me, e)
        If GetSetting("Operation Center x64 Platform", "Settings", "FTP_Sort2", 0) = 3 Then ZuletztGeändertToolStripMenuItem_Click(Me, e)
        If GetSetting("Operation Center x64 Platform", "Settings", "FTP_Sort2", 0) = 5 Then ListView2.Sorting = System.Windows.Forms.SortOrder.Descending

        Form3.Fenster.Text = "1"
        navContainerFenster = 1
        If GetSetting("Operation Center x64 Platform", "Settings", "FTP_Sort", 0) = 1 Then GrößeToolStripMenuItem_Click(Me, e)
        If GetSetting("Operation Center x64 Platform", "Settings", "FTP_Sort", 0) = 2 Then TypToolStripMenuItem_Click(Me, e)
        If GetSetting("Operation Center x64 Platform", "Settings", "FTP_Sort", 0) = 3 Then ZuletztGeändertToolStripMenuItem_Click(Me, e)
        If GetSetting("Operation Center x64 Platform", "Settings", "FTP_Sort", 0) = 5 Then ListView1.Sorting = System.Windows.Forms.SortOrder.Descending

        Form10.checkContrast()
        loadDesign() '07.02.2024

        ' The saved local folder is restored only when the setting is non-empty and the folder
        ' still exists. A path starting with "\\" is then replaced by "C:\", even if it exists, so
        ' "\\srv\share" opens as "C:\".
        If Len(GetSetting("Operation Center x64 Platform", "Settings", "LastDirectory_FTP", "")) > 0 Then
            If My.Computer.FileSystem.DirectoryExists(GetSetting("Operation Center x64 Platform", "Settings", "LastDirectory_FTP", "")) Then
                Form3.locationLocal.Text = GetSetting("Operation Center x64 Platform", "Settings", "LastDirectory_FTP", "")
            End If
            If Strings.Left(GetSetting("Operation Center x64 Platform", "Settings", "LastDirectory_FTP", ""), 2) = "\\" Then
                Form3.locationLocal.Text = "C:\"
            End If
        End If

        ' Called after locationLocal has received its restored value.
        EinlesenLaufwerke()

        ' Each cloud setting is a "|"-separated record. Appending five bars guarantees at least
        ' six fields, so an empty setting splits into six empty strings and indexes 0 to 3 below
        ' never go out of range. Field 0 is used as the folder name, field 1 as the label and
        ' field 3 as the "on" flag.
        Dim tcloud0() As String = (GetSetting("Operation Center x64 Platform", "Temporary", "cloud0", "") & "|||||").Split("|")
        Dim tcloud1() As String = (GetSetting("Operation Center x64 Platform", "Temporary", "cloud1", "") & "|||||").Split("|")
        Dim tcloud2() As String = (GetSetting("Operation Center x64 Platform", "Temporary", "cloud2", "") & "|||||").Split("|")

        ' The labels map NavCDrv30 to cloud1, NavCDrv31 to cloud0 and NavCDrv33 to cloud2, the
        ' same pairing used by the visibility checks further down.
        NavCDrv30.Text = tcloud1(1)
        NavCDrv31.Text = tcloud0(1)
        NavCDrv33.Text = tcloud2(1)
        ' In German (lang "0") " Folder" becomes "-Ordner", so "X Folder" is shown as "X-Ordner".
        If Form3.lang.Text = "0" Then
            NavCDrv30.Text = NavCDrv30.Text.Replace(" Folder", "-Ordner")
            NavCDrv31.Text = NavCDrv31.Text.Replace(" Folder", "-Ordner")
            NavCDrv33.Text = NavCDrv33.Text.Replace(" Folder", "-Ordner")
        End If


        Dim tooltip11 As New ToolTip

        ' EN

        If Form3.lang.Text = "1" Then
            ' In English every text below replaces the designer text. The German branch sets only
            ' the three tooltips, so in German the other controls keep their designer texts.
            nav1F.Text = "More ⏷"
            nav2F.Text = "More ⏷"
            NavCDrv1.Text = "Documents"
            NavCDrv3.Text = "Pictures"

            tooltip11.SetToolTip(buttonUpload, "Upload")
            tooltip11.SetToolTip(buttonDownload, "Download")
            tooltip11.SetToolTip(buttonDelete, "Delete")
            buttonUpload.AccessibleDescription = "Upload"
            buttonDownload.AccessibleDescription = "Download"
            buttonDelete.AccessibleDescription = "Delete"

            ToolStripButton10.ToolTipText = "Up one Level"
            ToolStripButton11.ToolTipText = "Root Folder"
            ToolStripButton18.ToolTipText = "Simple List"
            ToolStripButton19.ToolTipText = "Detailed List"
            ToolStripDropDownButton1.ToolTipText = "Sort by"

            networkLink.Text = "Connect to Network Drive"

            ÖffnenToolStripMenuItem.Text = "&Open"
            ÖffnenMitToolStripMenuItem.Text = "Open &with..."
            ÖffnenUndParameterÜbergebenToolStripMenuItem.Text = "Open and &pass Parameters..."
            VereinfachteAuswahlToolStripMenuItem.Text = "&Simplified Selection..."
            VereinfachteAuswahlToolStripMenuItem1.Text = "&Simplified Selection..."
            EntpackenToolStripMenuItem.Text = "E&xtract..."
            TestenToolStripMenuItem.Text = "&Test"
            KopierenToolStripMenuItem1.Text = "&Copy"
            LöschenToolStripMenuItem2.Text = "&Delete..."
            UmbenennenToolStripMenuItem1.Text = "&Rename"
            UmbenennenToolStripMenuItem2.Text = "&Rename"
            NeuToolStripMenuItem.Text = "&New"
            NeuToolStripMenuItem1.Text = "&New"
            OrdnerToolStripMenuItem.Text = "&Folder..."
            OrdnerToolStripMenuItem1.Text = "&Folder..."
            DateiMitEditorToolStripMenuItem.Text = "File in &Editor"
            ZIPArchivToolStripMenuItem.Text = "&ZIP Archive"
            BearbeitenToolStripMenuItem1.Text = "&Edit"
            NeuEinlesenToolStripMenuItem2.Text = "Re&fresh"
            NeuEinlesenToolStripMenuItem3.Text = "Re&fresh"
            KopierenToolStripMenuItem2.Text = "&Copy"
            LöschenToolStripMenuItem3.Text = "&Delete..."
            PfadInZwischenablageKopierenToolStripMenuItem.Text = "Copy &Path to Clipboard"
            PfadAusZwischenablageeinfügenToolStripMenuItem.Text = "&Insert Path from Clipboard"
            ToolStripMenuItem3.Text = "Copy &Path to Clipboard"
            PfadAusZwischenablageeinfügenToolStripMenuItem1.Text = "&Insert Path from Clipboard"

            ' Only columns 1 to 3 are renamed; column 0 keeps its designer heading in both
            ' languages.
            ListView1.Columns(1).Text = "Size"
            ListView1.Columns(2).Text = "Type"
            ListView1.Columns(3).Text = "Last modified"
            ListView2.Columns(1).Text = "Size"
            ListView2.Columns(2).Text = "Type"
            ListView2.Columns(3).Text = "Last modified"
            NameToolStripMenuItem.Text = "&Name"
            GrößeToolStripMenuItem.Text = "&Size"
            TypToolStripMenuItem.Text = "&Type"
            ZuletztGeändertToolStripMenuItem.Text = "&Last modified"
            NeueinlesenToolStripMenuItem1.Text = "&Refresh"
        Else

            ' DE

            tooltip11.SetToolTip(buttonUpload, "Hochladen")
            tooltip11.SetToolTip(buttonDownload, "Herunterladen")
            tooltip11.SetToolTip(buttonDelete, "Löschen")

        End If

        ' Set after the texts have changed in either language, so both labels fit their final
        ' text.
        nav1F.AutoSize = True
        nav2F.AutoSize = True

        ' At 100 x 100 the toolbar images are only set to SizeToFit. Otherwise each image is
        ' rebuilt at 53% of ToolStrip8's height and keeps its aspect ratio. For example, with a
        ' height of 40 a 24x16 image has factor 1.5 and becomes Fix(31.8) x Fix(21.2) = 31x21. The
        ' dropdown image then copies ToolStripButton11's new size.
        If (Form3.dpiMeasure.Width = 100 And Form3.dpiMeasure.Height = 100) Then

            ToolStripButton10.ImageScaling = ToolStripItemImageScaling.SizeToFit
            ToolStripButton11.ImageScaling = ToolStripItemImageScaling.SizeToFit
            ToolStripButton18.ImageScaling = ToolStripItemImageScaling.SizeToFit
            ToolStripButton19.ImageScaling = ToolStripItemImageScaling.SizeToFit
            ToolStripDropDownButton1.ImageScaling = ToolStripItemImageScaling.SizeToFit

        Else
            Dim toolstrip8Height = ToolStrip8.Height
            Dim factor
            factor = ToolStripButton10.Image.Width / ToolStripButton10.Image.Height
            ToolStripButton10.Image = New Bitmap(ToolStripButton10.Image, Fix(toolstrip8Height * 0.53 * factor), Fix(toolstrip8Height * 0.53))

            factor = ToolStripButton11.Image.Width / ToolStripButton11.Image.Height
            ToolStripButton11.Image = New Bitmap(ToolStripButton11.Image, Fix(toolstrip8Height * 0.53 * factor), Fix(toolstrip8Height * 0.53))

            factor = ToolStripButton18.Image.Width / ToolStripButton18.Image.Height
            ToolStripButton18.Image = New Bitmap(ToolStripButton18.Image, Fix(toolstrip8Height * 0.53 * factor), Fix(toolstrip8Height * 0.53))

            factor = ToolStripButton19.Image.Width / ToolStripButton19.Image.Height
            ToolStripButton19.Image = New Bitmap(ToolStripButton19.Image, Fix(toolstrip8Height * 0.53 * factor), Fix(toolstrip8Height * 0.53))

            ToolStripDropDownButton1.Image = New Bitmap(ToolStripDropDownButton1.Image, ToolStripButton11.Image.Width, ToolStripButton11.Image.Height)
        End If

        ' A Show_Status value of 0 hides both status bars; the default 1 keeps them visible.
        If GetSetting("Operation Center x64 Platform", "Settings", "Show_Status", 1) = 0 Then
            Status1.Visible = False
            Status2.Visible = False
        End If

        ' This scaling happens only once. While the flag is 1 (the default) and the DPI width is
        ' above 100, all four column widths of both panes are multiplied, e.g. 200 at 150 becomes
        ' 300, and then saved. The flag is cleared even when the DPI is 100 or less, so the step
        ' never repeats on a later start.
        If GetSetting("Operation Center x64 Platform", "Settings", "FTP_Windows_Col_DPI", 1) = 1 Then
            If Form3.dpiMeasure.Width > 100 Then
                For i2% = 0 To 3
                    ListView1.Columns(i2%).Width = ListView1.Columns(i2%).Width * (Form3.dpiMeasure.Width / 100)
                    ListView2.Columns(i2%).Width = ListView2.Columns(i2%).Width * (Form3.dpiMeasure.Width / 100)
                Next
                SaveSetting("Operation Center x64 Platform", "Settings", "FTP_Window1_Col0", ListView1.Columns(0).Width)
                SaveSetting("Operation Center x64 Platform", "Settings", "FTP_Window1_Col1", ListView1.Columns(1).Width)
                SaveSetting("Operation Center x64 Platform", "Settings", "FTP_Window1_Col2", ListView1.Columns(2).Width)
                SaveSetting("Operation Center x64 Platform", "Settings", "FTP_Window1_Col3", ListView1.Columns(3).Width)
                SaveSetting("Operation Center x64 Platform", "Settings", "FTP_Window2_Col0", ListView2.Columns(0).Width)
                SaveSetting("Operation Center x64 Platform", "Settings", "FTP_Window2_Col1", ListView2.Columns(1).Width)
                SaveSetting("Operation Center x64 Platform", "Settings", "FTP_Window2_Col2", ListView2.Columns(2).Width)
                SaveSetting("Operation Center x64 Platform", "Settings", "FTP_Window2_Col3", ListView2.Columns(3).Width)
            End If
            SaveSetting("Operation Center x64 Platform", "Settings", "FTP_Windows_Col_DPI", 0)
        End If

        ' Stored widths are applied only when they are above 0. On a first start at 100 DPI
        ' nothing has been saved, so every column keeps its designer width.
        Dim FTP_Window1_Col0 = GetSetting("Operation Center x64 Platform", "Settings", "FTP_Window1_Col0", 0)
        Dim FTP_Window1_Col1 = GetSetting("Operation Center x64 Platform", "Settings", "FTP_Window1_Col1", 0)
        Dim FTP_Window1_Col2 = GetSetting("Operation Center x64 Platform", "Settings", "FTP_Window1_Col2", 0)
        Dim FTP_Window1_Col3 = GetSetting("Operation Center x64 Platform", "Settings", "FTP_Window1_Col3", 0)
        If FTP_Window1_Col0 > 0 Then ListView1.Columns(0).Width = FTP_Window1_Col0
        If FTP_Window1_Col1 > 0 Then ListView1.Columns(1).Width = FTP_Window1_Col1
        If FTP_Window1_Col2 > 0 Then ListView1.Columns(2).Width = FTP_Window1_Col2
        If FTP_Window1_Col3 > 0 Then ListView1.Columns(3).Width = FTP_Window1_Col3

        Dim FTP_Window2_Col0 = GetSetting("Operation Center x64 Platform", "Settings", "FTP_Window2_Col0", 0)
        Dim FTP_Window2_Col1 = GetSetting("Operation Center x64 Platform", "Settings", "FTP_Window2_Col1", 0)
        Dim FTP_Window2_Col2 = GetSetting("Operation Center x64 Platform", "Settings", "FTP_Window2_Col2", 0)
        Dim FTP_Window2_Col3 = GetSetting("Operation Center x64 Platform", "Settings", "FTP_Window2_Col3", 0)
        If FTP_Window2_Col0 > 0 Then ListView2.Columns(0).Width = FTP_Window2_Col0
        If FTP_Window2_Col1 > 0 Then ListView2.Columns(1).Width = FTP_Window2_Col1
        If FTP_Window2_Col2 > 0 Then ListView2.Columns(2).Width = FTP_Window2_Col2
        If FTP_Window2_Col3 > 0 Then ListView2.Columns(3).Width = FTP_Window2_Col3

        ' For Grid_Lines and Larger_Selection, only a stored 1 turns the feature on; any other
        ' value, including the default 0, turns it off.
        If GetSetting("Operation Center x64 Platform", "Settings", "Grid_Lines", 0) = 1 Then
            ListView1.GridLines = True
            ListView2.GridLines = True
        Else
            ListView1.GridLines = False
            ListView2.GridLines = False
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "Larger_Selection", 0) = 1 Then
            ListView1.FullRowSelect = True
            ListView2.FullRowSelect = True
        Else
            ListView1.FullRowSelect = False
            ListView2.FullRowSelect = False
        End If

        ' Walks along the Documents path, counting backslashes. At the third one the prefix, e.g.
        ' "C:\Users\x\" from "C:\Users\x\Documents", is joined with the cloud1 and cloud2 folder
        ' names. A path with fewer than three backslashes leaves both strings empty.
        Dim verz = ""
        Dim verz2 = ""
        Dim count = 0
        For i% = 1 To Len(My.Computer.FileSystem.SpecialDirectories.MyDocuments)
            If Strings.Right(Strings.Left(My.Computer.FileSystem.SpecialDirectories.MyDocuments, i%), 1) = "\" Then count = count + 1
            If count = 3 Then
                verz = Strings.Left(My.Computer.FileSystem.SpecialDirectories.MyDocuments, i%) & tcloud1(0) & "\"
                verz2 = Strings.Left(My.Computer.FileSystem.SpecialDirectories.MyDocuments, i%) & tcloud2(0) & "\"
                Exit For
            End If
        Next


        ' A cloud shortcut appears only when its folder exists, its name is non-empty and field 3
        ' is "on". The length check matters because an empty name turns verz into the profile
        ' folder itself, which exists. NavCDrv31 looks inside MyPictures instead.
        If System.IO.Directory.Exists(verz) And Len(tcloud1(0)) > 0 And tcloud1(3) = "on" Then
            NavCDrv30.Visible = True
        End If

        If System.IO.Directory.Exists(verz2) And Len(tcloud2(0)) > 0 And tcloud2(3) = "on" Then
            NavCDrv33.Visible = True
        End If

        If System.IO.Directory.Exists(My.Computer.FileSystem.SpecialDirectories.MyPictures & "\" & tcloud0(0) & "\") And Len(tcloud0(0)) > 0 And tcloud0(3) = "on" Then
            NavCDrv31.Visible = True
        End If

        If System.IO.Directory.Exists(Strings.Left(My.Computer.FileSystem.SpecialDirectories.MyDocuments, Len(My.Computer.FileSystem.SpecialDirectories.MyDocuments) - 9) & "OneDrive\") Then
            NavCDrv32.Visible = True
        End If

        '21.07.2023
        Dateifenster1.Padding = New Padding(Form3.dpiMeasure.Height * 0.1, Form3.dpiMeasure.Height * 0.09, Form3.dpiMeasure.Height * 0.1, Form3.dpiMeasure.Height * 0.12)
        ' Both panes get padding derived from dpiMeasure.Height. At 100 this is left 10, top 9,
        ' right 10, bottom 12; at 150 it is 15, 14, 15, 18.
        Dateifenster2.Padding = New Padding(Form3.dpiMeasure.Height * 0.1, Form3.dpiMeasure.Height * 0.09, Form3.dpiMeasure.Height * 0.1, Form3.dpiMeasure.Height * 0.12)

        ' Runs the resize layout once, so it reflects the padding and font changes before the form
        ' appears.
        Form1_Resize(Me, e)


        ' With fading off, opacity is set directly: 0.99 when Main_Windows_transparent is 1,
        ' otherwise 1. Otherwise the form is shown early and Timer9 is started. The DoEvents loop
        ' keeps ticks and painting running, and Load does not continue until Timer9 is disabled
        ' again.
        If GetSetting("Operation Center x64 Platform", "Settings", "Main_Windows_no_Fading", 0) = 1 Then
            If GetSetting("Operation Center x64 Platform", "Settings", "Main_Windows_transparent", 0) = 1 Then
                Me.Opacity = 0.99
            Else
                Me.Opacity = 1
            End If
        Else
            Me.Show()
            System.Windows.Forms.Application.DoEvents()
            Timer9.Enabled = True
            Do
                System.Windows.Forms.Application.DoEvents()
            Loop While Timer9.Enabled = True
        End If


20:

        ' Set only after every step above, including the fade loop, has finished; Timer1 and
        ' Timer2 start after it.
        startUpCompleted = 1

        Timer1.Enabled = True
        Timer2.Enabled = True

    End Sub
#End Region
End Class
