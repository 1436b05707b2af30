' Sets up the search form and starts file searches. On load it fills the drive list and chooses
' English texts when Form1.lang is "1", otherwise German. It reads options with GetSetting, scales
' the result columns for DPI and shows optional Desktop, Documents, OneDrive and cloud shortcuts.
' It also reads command-line switches to preselect a drive or start Timer2. Button2 turns the
' typed pattern into a search spec and passes it to Form3 through that form's text fields. It then
' pumps messages until Form3 sets GoOn to "1". The folder handlers keep the shared selPath, which
' always ends in a backslash, in step with ComboBox1.
Imports Microsoft.VisualBasic.Interaction
Imports Microsoft.VisualBasic.VBMath
Imports VB = Microsoft.VisualBasic
Imports System.Runtime.InteropServices
Imports System.IO
Imports System.Security.Cryptography
Imports System.ComponentModel
Imports System.Drawing.Drawing2D
Imports System.Management
Imports Microsoft.Win32
Imports System.Text.RegularExpressions

Partial Public Class Form36
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Prepares the form before it is first shown. Every step ignores errors, so a failing setting
    ''' or control access just skips that line.
    ''' </summary>
    Private Sub Form36_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next
        Me.Icon = Form1.Icon
        ' selPath is the folder the search starts in and always carries a trailing backslash.
        ' Button2 checks that it still exists before searching.
        selPath = FileIO.SpecialDirectories.MyDocuments
        If VB.Right(selPath, 1) = "\" Then

        Else
            selPath = selPath & "\"
        End If
        loadDesign()

        EinlesenLaufwerke()
        ' A "/search0" or "/search1" switch can end with a drive letter that selects the matching
        ' drive. For example, "/search1d" becomes "D:", which matches the item "D: [Data]" because
        ' only the first two characters of each item are compared.
        If LCase(VB.Left(Microsoft.VisualBasic.Command, 8)) = "/search0" Or LCase(VB.Left(Microsoft.VisualBasic.Command, 8)) = "/search1" Then

            If Microsoft.VisualBasic.Len(Microsoft.VisualBasic.Command) > 8 Then
                For x As Integer = 0 To ComboBox1.Items.Count - 1
                    If UCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Command, 1)) & ":" = Microsoft.VisualBasic.Left(ComboBox1.Items(x).ToString, 2) Then
                        ComboBox1.SelectedIndex = x
                        Exit For
                    End If

                Next
            End If
        End If

        ' One stored option turns on both hidden-file checkboxes, one for the normal search and
        ' one for the index panel.
        If GetSetting("Operation Center x64 Platform", "Settings", "Show_Hidden", 0) = 1 Then
            CheckBox2.Checked = True
            CheckBox5.Checked = True
        End If

        ' Scales only the first five columns by the DPI percentage, so the Description column
        ' keeps its designer width. For example, at 150 a 100-pixel column becomes 150 pixels
        ' wide.
        If Form1.dpiMeasure.Width > 100 Then
            For X As Integer = 0 To 4
                ListView1.Columns(X).Width = ListView1.Columns(X).Width * (Form1.dpiMeasure.Width / 100)
            Next
        End If

        If Form1.lang.Text = "1" Then
            Me.Text = "Search"
            Label1.Text = "Normal Search"
            Label2.Text = "Search inside Descriptions"
            Label3.Text = "File name contains (e.g. ""Vacation"", ""*.txt""):"
            Label4.Text = "Text inside the file (optional):"
            Label5.Text = "Search in:"
            Label6.Text = "Last changed:"
            Label7.Text = "Size:"
            Label11.Text = "Cancel"
            Label12.Text = "Back"
            Label13.Text = "Applications"
            Label15.Text = "Search using Indexing"
            Label16.Text = "Enter at least one letter:"
            Label17.Text = "The search index is updated once a day. Choose ""Update index now"" to update it manually."
            Button1.Text = "&Path..."
            Button2.Text = "Begin search"
            LinkLabel2.Text = "Documents"
            LinkLabel3.Text = "Update index now"
            CheckBox1.Text = "&Match case"
            CheckBox2.Text = "Include &hidden files"
            CheckBox3.Text = "&Name starts with the entered string"
            CheckBox4.Text = "&Also consider folder names"
            CheckBox5.Text = "Include &hidden files"
            ' The English checkbox text is longer, so CheckBox4 is moved to sit just right of
            ' CheckBox3 inside indexPanel.
            CheckBox4.Left = CheckBox3.Left + CheckBox3.Width + indexPanel.Left

            ListView1.Columns(0).Text = "File name"
            ListView1.Columns(1).Text = "Folder"
            ListView1.Columns(2).Text = "Size"
            ListView1.Columns(3).Text = "Type"
            ListView1.Columns(4).Text = "Last modified"
            ListView1.Columns(5).Text = "Description"
            ÖffnenToolStripMenuItem.Text = "&Open"
            ÖffnenmitToolStripMenuItem.Text = "Open &with..."
            KopierenToolStripMenuItem.Text = "&Copy..."
            LöschenToolStripMenuItem.Text = "&Delete..."
            UmbenennenToolStripMenuItem.Text = "&Rename..."
            VerknüpfungAufDemDesktopErstellenToolStripMenuItem.Text = "&Create shortcut on Desktop"
            AnwendungAlsLesezeichenSpeichernToolStripMenuItem.Text = "Save &application as bookmark"
        End If

        ' When Form60.isOn is "1", every link label gets the same pale blue in all three link
        ' states.
        If Form60.isOn.Text = "1" Then
            LinkLabel1.ActiveLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel1.VisitedLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel1.LinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel2.ActiveLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel2.VisitedLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel2.LinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel3.ActiveLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel3.VisitedLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel3.LinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel4.ActiveLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel4.VisitedLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel4.LinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel5.ActiveLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel5.VisitedLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel5.LinkColor = Color.FromArgb(224, 224, 255)
        End If

        ' The date-range entries are added in the same order in both languages, so their index
        ' means the same range either way.
        ComboBox2.Items.Clear()

        If Form1.lang.Text = "1" Then
            ComboBox2.Items.Add("No limitation")
            ComboBox2.Items.Add("today")
            ComboBox2.Items.Add("yesterday")
            ComboBox2.Items.Add("in the last 3 days")
            ComboBox2.Items.Add("in the last 7 days")
            ComboBox2.Items.Add("in the last 30 days")
            ComboBox2.Items.Add("this year")
            ComboBox2.Items.Add("last year")
            ComboBox2.Text = "No limitation"
        Else
            ComboBox2.Items.Add("Keine Einschränkung")
            ComboBox2.Items.Add("heute")
            ComboBox2.Items.Add("gestern")
            ComboBox2.Items.Add("in den letzten 3 Tagen")
            ComboBox2.Items.Add("in den letzten 7 Tagen")
            ComboBox2.Items.Add("in den letzten 30 Tagen")
            ComboBox2.Items.Add("in diesem Jahr")
            ComboBox2.Items.Add("im letzten Jahr")
            ComboBox2.Text = "Keine Einschränkung"
        End If

        ' On scaling above 105 the two shortcut links are moved one pixel to the right.
        If Form1.dpiMeasure.Width > 105 Then
            LinkLabel1.Left = LinkLabel1.Left + 1
            LinkLabel2.Left = LinkLabel2.Left + 1
        End If

        ' The stored font size, 8 by default, is passed to setFontArt.
        setFontArt(GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8))

        If GetSetting("Operation Center x64 Platform", "Settings", "Indexed_Search_begin", 0) = 1 Then
            CheckBox3.Checked = True
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "Indexed_Search_Folders", 0) = 1 Then
            CheckBox4.Checked = True
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "Grid_Lines", 0) = 1 Then
            ListView1.GridLines = True
        Else
            ListView1.GridLines = False
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "Larger_Selection", 0) = 1 Then
            ListView1.FullRowSelect = True
        Else
            ListView1.FullRowSelect = False
        End If

        ' Labels 2, 13 and 15 switch to the description, application and indexed searches. They
        ' are disabled only when the "$$$" Boot setting still equals its default text and the
        ' stored Day value is above 21.
        If GetSetting("Operation Center x64 Platform", "Boot", "$$$", "6400000008020400000000000103a_00000000ccccc813000000000007800") = "6400000008020400000000000103a_00000000ccccc813000000000007800" And GetSetting("Operation Center x64 Platform", "Settings", "Day", 22) > 21 Then
            Label2.Enabled = False
            Label13.Enabled = False
            Label15.Enabled = False
        End If
        ' "/search4" collapses Panel1 to the height of the two decoration panels and uses the
        ' bookmark title instead of the search title.
        If LCase(Microsoft.VisualBasic.Command) = "/search4" Then
            Panel1.Height = dekorPanelBottom.Height + dekorPanelBottom2.Height
            If Form1.lang.Text = "1" Then
                Me.Text = "Add Application as Bookmark"
            Else
                Me.Text = "Anwendung als Lesezeichen hinzufügen"
            End If
        End If

        Dim oneDrivePath As String = VB.Left(LCase(FileIO.SpecialDirectories.MyDocuments), Len(FileIO.SpecialDirectories.MyDocuments) - 9) & "onedrive\"
        If System.IO.Directory.Exists(oneDrivePath) Then
            LinkLabel4.Visible = True
        End If

        ' The "cloud1" setting holds "|"-separated fields. Entry 0 is a folder name under the
        ' profile and entry 1 is the link caption. The extra pipes make sure both entries exist
        ' even when the setting is empty.
        Dim entries() As String = (GetSetting("Operation Center x64 Platform", "Temporary", "cloud1", "") & "|||||").Split("|")

        Dim cloudPath As String = ""

        Dim backslash As Integer = 0
        For X As Integer = 1 To Len(FileIO.SpecialDirectories.MyDocuments)
            If VB.Right(VB.Left(FileIO.SpecialDirectories.MyDocuments, X), 1) = "\" Then
                backslash = backslash + 1
                If backslash = 3 Then
                    cloudPath = LCase(VB.Left(FileIO.SpecialDirectories.MyDocuments, X) & entries(0)) & "\"
                    Exit For
                End If
            End If
        Next

        If System.IO.Directory.Exists(cloudPath) Then
            LinkLabel5.Text = entries(1)
            LinkLabel5.Visible = True
        End If

        ' Result icons are the measured icon height divided by 1.2 and truncated. For example, a
        ' height of 48 gives 40-pixel icons.
        ImageList1.ImageSize = New Size(CInt(Fix(Form1.iconSizeMeasure.Height / 1.2)), CInt(Fix(Form1.iconSizeMeasure.Height / 1.2)))
        ImageList1.Images.Add("applist", applist0.Image)
        ListView1.Sorting = System.Windows.Forms.SortOrder.Ascending

        ' The designer width of column 0 is saved so each search in Button2 can restore it before
        ' new results arrive.
        oldCol0Width = ListView1.Columns(0).Width
        Timer1.Enabled = True


        ' "/search1" matches as a prefix, so it may carry a drive letter. "/search2" to "/search4"
        ' must match exactly. Only these switches enable Timer2.
        If LCase(VB.Left(Microsoft.VisualBasic.Command(), 8)) = "/search1" Or LCase(Microsoft.VisualBasic.Command()) = "/search2" Or LCase(Microsoft.VisualBasic.Command()) = "/search3" Or LCase(Microsoft.VisualBasic.Command()) = "/search4" Then
            Timer2.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Checks the input and switches the form into its results view. It then runs the search
    ''' through Form3 and blocks in a message loop until Form3 reports it has finished or been
    ''' cancelled.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        On Error Resume Next
        Dim startSpec As String = TextBox1.Text
        ' An empty name field searches for everything.
        If startSpec = "" Then
            startSpec = "*"
        End If

        Dim quotationMark As Integer = 0
        ' quotationMark is set when the pattern starts with a quote, whether or not it ends with
        ' one. A trailing quote alone is stripped but does not set the flag.
        If VB.Left(startSpec, 1) = """" And VB.Right(startSpec, 1) = """" Then
            quotationMark = 1
        End If

        If VB.Left(startSpec, 1) = """" Then
            startSpec = VB.Right(startSpec, Len(startSpec) - 1)
            quotationMark = 1
        End If

        If VB.Right(startSpec, 1) = """" Then
            startSpec = VB.Left(startSpec, Len(startSpec) - 1)
        End If


        ' In a normal search, an unquoted pattern without "*" is wrapped in wildcards. For
        ' example, "Vacation" becomes "*Vacation*". The quoted "\"Vacation\"" stays as "Vacation",
        ' and Form3 later receives "Vacation*".
        If quotationMark = 0 And TextBox2.Enabled = True Then

            If InStr(" " & startSpec, "*") > 0 Then
            Else
                startSpec = "*" & startSpec & "*"
            End If
        End If

        ' In description mode (TextBox2 disabled) a quoted pattern gets its leading quote back.
        If TextBox2.Enabled = False Then
            If quotationMark = 1 Then
                startSpec = """" & startSpec
            End If
        End If

        ' The chosen folder may have been removed since it was picked, so the search refuses to
        ' start without a message.
        If System.IO.Directory.Exists(selPath) = False Then
            If Form1.lang.Text = "1" Then
                MsgBox("The selected path does not exist anymore. Please select another path.", MsgBoxStyle.Critical, Me.Text)
            Else
                MsgBox("Der ausgewählte Pfad existiert nicht mehr. Bitte wählen Sie einen anderen Pfad.", MsgBoxStyle.Critical, Me.Text)
            End If
            Exit Sub
        End If

        If TextBox2.Enabled = False Then

        Else
            ' The size limits are compared only when both fields are filled. A minimum larger than
            ' the maximum stops the search.
            If Len(TextBox3.Text) > 0 And Len(TextBox4.Text) > 0 Then
                If CInt(TextBox3.Text) > CInt(TextBox4.Text) Then
                    If Form1.lang.Text = "1" Then
                        MsgBox("Incorrect Input: The maximum size must not be less than the minimum size.", MsgBoxStyle.Critical, Me.Text)
                        Exit Sub
                    Else
                        MsgBox("Fehlerhafte Eingabe: Die maximale Größe darf nicht kleiner als die minimale Größe sein.", MsgBoxStyle.Critical, Me.Text)
                        Exit Sub
                    End If
                End If
            End If
        End If

        ' Hides every input control and leaves only the Cancel label (Label11) visible while the
        ' search runs.
        Me.Cursor = Cursors.WaitCursor
        Label1.Visible = False
        Label2.Visible = False
        Label13.Visible = False
        Label15.Visible = False
        Label11.Visible = True
        Button1.Visible = False
        Button2.Visible = False
        CheckBox1.Visible = False
        CheckBox2.Visible = False
        ComboBox1.Visible = False
        ComboBox2.Visible = False
        Label3.Visible = False
        Label4.Visible = False
        Label5.Visible = False
        Label6.Visible = False
        Label7.Visible = False
        Label8.Visible = False
        Label9.Visible = False
        LinkLabel1.Visible = False
        LinkLabel2.Visible = False
        LinkLabel4.Visible = False
        LinkLabel5.Visible = False
        TextBox1.Visible = False
        TextBox2.Visible = False
        TextBox3.Visible = False
        TextBox4.Visible = False
        Panel1.Height = Label2.Height + (Label2.Top * 2)
        ' Forces the background to repaint now, because the wait loop below keeps the form busy
        ' until the search ends.
        searchBackground.Refresh()

        ListView1.Items.Clear()
        ListView1.View = View.Details

        ' Description mode sends Form3 action "9" with the fixed file name "Descriptions.oc".
        ' Normal mode sends action "8" with the built pattern.
        If TextBox2.Enabled = False Then

            ' Clears the cancel flags on both forms before the run. Form3 is closed so its default
            ' instance starts fresh before its fields are filled.
            abbruch = 0
            Form3.CancelSearch.Text = "0"
            ListView1.Items.Clear()
            ListView1.Columns(0).Width = oldCol0Width
            Form3.Close()
            Form3.Action.Text = "9"

            Form3.dirPath.Text = selPath
            Form3.txtSearchSpec.Text = "Descriptions.oc"
            Form3.cmdSearch_Click(Me, e)

            ' Processes messages so the UI and Cancel stay responsive. This loop ends only once
            ' Form3 sets GoOn to "1", so a search that never sets it keeps the handler here.
            Do
                My.Application.DoEvents()
            Loop Until Form3.GoOn.Text = "1"


            ' A cancel during the loop sets abbruch to 1. The user is told and backButton restores
            ' the input view.
            If abbruch = 1 Then
                Me.Cursor = Cursors.Arrow
                If Form1.lang.Text = "1" Then
                    MsgBox("Cancelled by user.", MsgBoxStyle.Critical, Me.Text)
                Else
                    MsgBox("Abbruch durch Nutzer.", MsgBoxStyle.Critical, Me.Text)
                End If
                backButton()
                Exit Sub
            End If

            ' On success, Cancel gives way to the Back label (Label12) and the result list
            ' replaces the background panel.
            Label11.Visible = False
            Label12.Visible = True
            searchBackground.Visible = False
            ListView1.Visible = True

        Else

            abbruch = 0
            Form3.CancelSearch.Text = "0"
            ListView1.Items.Clear()
            ListView1.Columns(0).Width = oldCol0Width
            Form3.Close()
            Form3.Action.Text = "8"
            Form3.dirPath.Text = selPath
            Form3.txtSearchSpec.Text = startSpec

            ' Form3 always gets a pattern ending in "*". For example, "*.txt" becomes "*.txt*".
            If VB.Right(Form3.txtSearchSpec.Text, 1) = "*" Then
            Else
                Form3.txtSearchSpec.Text = Form3.txtSearchSpec.Text & "*"
            End If

            Form3.cmdSearch_Click(Me, e)

            Do
                My.Application.DoEvents()
            Loop Until Form3.GoOn.Text = "1"


            If abbruch = 1 Then
                Me.Cursor = Cursors.Arrow
                If Form1.lang.Text = "1" Then
                    MsgBox("Cancelled by user.", MsgBoxStyle.Critical, Me.Text)
                Else
                    MsgBox("Abbruch durch Nutzer.", MsgBoxStyle.Critical, Me.Text)
                End If
                backButton()
                Exit Sub
            End If

            Label11.Visible = False
            Label12.Visible = True
            searchBackground.Visible = False
            ListView1.Visible = True
            ListView1.Focus()
        End If


        ' Clears the accept button so pressing Enter in the results no longer triggers it.
        AcceptButton = Nothing


        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Rebuilds ComboBox1 with one entry per drive: the two-character root, plus the volume label
    ''' in brackets if there is one. The same entries are joined into DriveWatcher, and the first
    ''' drive is selected by default.
    ''' </summary>
    Sub EinlesenLaufwerke()
        On Error Resume Next

        DriveWatcher = ""
        Dim selDrive As String
        Dim i As Integer
        Dim aktLW As String
        Dim selIndex As Integer = 0

        ComboBox1.Items.Clear()

        For i = 0 To My.Computer.FileSystem.Drives.Count - 1
            aktLW = VB.Left(My.Computer.FileSystem.Drives(i).ToString, 2)

            If Len(My.Computer.FileSystem.Drives(i).VolumeLabel) > 0 Then
                aktLW = aktLW & " [" & My.Computer.FileSystem.Drives(i).VolumeLabel & "]"
                If LCase(VB.Left(aktLW, 2)) = LCase(selDrive) & ":" Then
                    selIndex = i
                End If

            End If

            DriveWatcher = DriveWatcher & aktLW
            ComboBox1.Items.Add(aktLW)

        Next
        ComboBox1.SelectedIndex = selIndex
    End Sub

    ''' <summary>
    ''' A left click on the Desktop link makes the Desktop the search folder. It adds the folder to
    ''' ComboBox1 only if an identical entry is not already there, then selects that entry.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            selPath = FileIO.SpecialDirectories.Desktop
            If VB.Right(selPath, 1) = "\" Then

            Else
                selPath = selPath & "\"

            End If
            Dim found As Integer = 0
            For i As Integer = 0 To ComboBox1.Items.Count - 1
                ' The comparison is exact and case-sensitive, so the same folder written in
                ' different case would be added twice.
                If ComboBox1.Items(i).ToString = selPath Then
                    found = 1
                End If

            Next

            If found = 0 Then
                ComboBox1.Items.Add(selPath)
            End If


            For x As Integer = 0 To ComboBox1.Items.Count - 1
                If ComboBox1.Items(x).ToString = selPath Then
                    ComboBox1.SelectedIndex = x
                    ' selPath is read back from the selected item so the variable and the visible
                    ' selection hold the same text.
                    selPath = ComboBox1.SelectedItem.ToString
                    Exit For
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Opens the folder dialog at the current search folder. Choosing OK normalizes the trailing
    ''' backslash and merges the folder into ComboBox1 the same way as the shortcut links.
    ''' Cancelling changes nothing.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        On Error Resume Next
        FolderBrowserDialog1.SelectedPath = selPath


        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            selPath = FolderBrowserDialog1.SelectedPath
            If VB.Right(selPath, 1) = "\" Then

            Else
                selPath = selPath & "\"
            End If
            Dim found As Integer = 0
            For i As Integer = 0 To ComboBox1.Items.Count - 1
                If ComboBox1.Items(i).ToString = selPath Then
                    found = 1
                End If

            Next

            If found = 0 Then
                ComboBox1.Items.Add(selPath)
            End If


            For x As Integer = 0 To ComboBox1.Items.Count - 1
                If ComboBox1.Items(x).ToString = selPath Then
                    ComboBox1.SelectedIndex = x
                    selPath = ComboBox1.SelectedItem.ToString
                    Exit For
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' A left click on the Documents link sets the search folder the same way the Desktop link
    ''' does, using the Documents folder.
    ''' </summary>
    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            selPath = FileIO.SpecialDirectories.MyDocuments
            If VB.Right(selPath, 1) = "\" Then

            Else
                selPath = selPath & "\"
            End If
            Dim found As Integer = 0
            For i As Integer = 0 To ComboBox1.Items.Count - 1
                If ComboBox1.Items(i).ToString = selPath Then
                    found = 1
                End If

            Next

            If found = 0 Then
                ComboBox1.Items.Add(selPath)
            End If


            For x As Integer = 0 To ComboBox1.Items.Count - 1
                If ComboBox1.Items(x).ToString = selPath Then
                    ComboBox1.SelectedIndex = x
                    selPath = ComboBox1.SelectedItem.ToString
                    Exit For
                End If
            Next
        End If
    End Sub

End Class
