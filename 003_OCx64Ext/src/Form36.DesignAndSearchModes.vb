' Lets the user switch Form36 between its search modes and applies the colour theme stored in the
' registry settings of "Operation Center x64 Platform". loadDesign reads RGB triples and the
' "Design" and "No_Blue_Borders" settings, paints the controls and sets activeColor. The mode
' handlers and the search1 and search3 helpers later reuse activeColor to mark which mode label is
' selected, so loadDesign has to run before them. The Label1 and Label2 handlers and search3 each
' show or hide the query fields, using makeFieldsVisible or hiding them directly, and resize
' Panel1 for their mode.
Imports System.Data.OleDb
Imports System.Drawing.Text

Partial Public Class Form36
    Inherits Form

    Public Sub loadDesign()
        On Error Resume Next
        ' GetSetting returns strings, and Color.FromArgb takes them through implicit conversion.
        ' Under On Error Resume Next, a stored value that is not a number from 0 to 255 makes that
        ' assignment fail silently, and the control keeps its previous colour.
        Dim FormR = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorR", 38)
        Dim FormG = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorG", 38)
        Dim FormB = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorB", 42)

        Dim TabR = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorR2", 38)
        Dim TabG = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorG2", 38)
        Dim TabB = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorB2", 42)


        Dim PanelR = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorR3", 38)
        Dim PanelG = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorG3", 38)
        Dim PanelB = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorB3", 42)


        Dim LinieR = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorR0", 38)
        Dim LinieG = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorG0", 38)
        Dim LinieB = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorB0", 42)

        Dim BottomR = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorR6", 248)
        Dim BottomG = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorG6", 248)
        Dim BottomB = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorB6", 248)

        Me.BackColor = Color.FromArgb(FormR, FormG, FormB)
        ListView1.BackColor = Color.FromArgb(FormR, FormG, FormB)

        Line1.BackColor = Color.FromArgb(LinieR, LinieG, LinieB)
        Line2.BackColor = Color.FromArgb(LinieR, LinieG, LinieB)
        Line3.BackColor = Color.FromArgb(LinieR, LinieG, LinieB)
        Line4.BackColor = Color.FromArgb(LinieR, LinieG, LinieB)

        ' GetSetting is called again for every comparison, so a setting changed between calls
        ' could mix branches. The dark designs Dunkelgrau, Schwarz and Dunkelblau get light list
        ' text; other designs leave ListView1.ForeColor as it was.
        If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Dunkelgrau" Or GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Schwarz" Or GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Dunkelblau" Then
            ' Schrift hell
            ListView1.BackColor = Color.FromArgb(FormR, FormG, FormB)
            If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Schwarz" Then
                ' For Schwarz, No_Blue_Borders selects the accent: 3 gives white, 2 green, 1
                ' orange, and 0 (the default) blue. Any other value leaves the foreground
                ' unchanged.
                If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", "0") = 3 Then ListView1.ForeColor = Color.FromArgb(255, 255, 255)
                If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", "0") = 2 Then ListView1.ForeColor = Color.FromArgb(26, 244, 74)
                If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", "0") = 1 Then ListView1.ForeColor = Color.FromArgb(255, 167, 45)
                If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", "0") = 0 Then ListView1.ForeColor = Color.FromArgb(55, 141, 255)
            ElseIf GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", "0") = 1 Then
                ListView1.ForeColor = Color.White
            Else
                ListView1.ForeColor = Color.FromArgb(248, 248, 255)
            End If
        End If

        Panel1.BackColor = Color.FromArgb(PanelR, PanelG, PanelB)
        Panel2.BackColor = Color.FromArgb(PanelR, PanelG, PanelB)
        searchBackground.BackColor = Color.FromArgb(FormR, FormG, FormB)
        Label2.BackColor = Panel1.BackColor
        Label13.BackColor = Panel1.BackColor
        Label15.BackColor = Panel1.BackColor
        ' activeColor is the highlight that the mode handlers and search1/search3 put on the
        ' selected mode label. Each design maps to one fixed colour, and unknown designs fall to
        ' the light grey in the Else branch.
        If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Hellgrau" Then
            activeColor = Color.FromArgb(240, 240, 240)
        ElseIf GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Dunkelgrau" Or GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Blau" Then
            If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Dunkelgrau" Then
                activeColor = Color.FromArgb(78, 83, 89)
            Else
                activeColor = Color.FromArgb(101, 122, 178)
            End If
        ElseIf GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Weiß" Then
            activeColor = Color.FromArgb(209, 211, 214)
        ElseIf GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Schwarz" Then
            ' If No_Blue_Borders holds a value other than 0 to 3, none of these lines fires and
            ' activeColor keeps whatever it held before this call.
            If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", "0") = 3 Then activeColor = Color.FromArgb(64, 64, 64)
            If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", "0") = 2 Then activeColor = Color.FromArgb(0, 66, 13)
            If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", "0") = 1 Then activeColor = Color.FromArgb(71, 44, 1)
            If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", "0") = 0 Then activeColor = Color.FromArgb(30, 37, 86)

        ElseIf GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Dunkelblau" Then
            activeColor = Color.FromArgb(42, 55, 114)
        Else
            activeColor = Color.FromArgb(208, 208, 208)
        End If
        ' Sandstein has no branch in the chain above, so it first receives the Else grey, and this
        ' check then overrides it.
        If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Sandstein" Then
            activeColor = Color.FromArgb(249, 239, 229)
        End If

        Label1.BackColor = activeColor
        Label11.BackColor = activeColor
        Label12.BackColor = activeColor

        searchBackground.Image = Lupe.Image

        ' This list of dark designs includes Blau, which the ListView check above does not, so
        ' under Blau the labels turn white while the list text is left unchanged.
        If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Dunkelgrau" Or GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Blau" Or GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Schwarz" Or GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Dunkelblau" Then
            Label1.ForeColor = Color.White
            Label2.ForeColor = Color.White
            Label3.ForeColor = Color.White
            Label4.ForeColor = Color.White
            Label5.ForeColor = Color.White
            Label6.ForeColor = Color.White
            Label7.ForeColor = Color.White
            Label8.ForeColor = Color.White
            Label9.ForeColor = Color.White
            Label11.ForeColor = Color.White
            Label12.ForeColor = Color.White
            Label13.ForeColor = Color.White
            Label15.ForeColor = Color.White
            Label16.ForeColor = Color.White
            Label17.ForeColor = Color.White
            CheckBox1.ForeColor = Color.White
            CheckBox2.ForeColor = Color.White
            CheckBox3.ForeColor = Color.White
            CheckBox4.ForeColor = Color.White
            CheckBox5.ForeColor = Color.White

            LinkLabel1.ActiveLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel1.LinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel1.VisitedLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel2.ActiveLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel2.LinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel2.VisitedLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel3.ActiveLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel3.LinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel3.VisitedLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel4.ActiveLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel4.LinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel4.VisitedLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel5.ActiveLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel5.LinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel5.VisitedLinkColor = Color.FromArgb(224, 224, 255)
        End If

        Line1.ForeColor = Color.FromArgb(LinieR, LinieG, LinieB)
        ' The separator lines copy their thickness from Form1.lineMeasure, so they match the main
        ' form. Line1 and Line2 take its height, Line3 and Line4 its width.
        Line1.Height = Form1.lineMeasure.Height
        Line2.Height = Form1.lineMeasure.Height
        Line3.Width = Form1.lineMeasure.Width
        Line4.Width = Form1.lineMeasure.Width

        dekorPanelBottom2.BackColor = Color.FromArgb(PanelR, PanelG, PanelB)
        dekorPanelBottom.BackColor = Color.FromArgb(BottomR, BottomG, BottomB)
    End Sub


    Private Sub Label11_MouseDown(sender As Object, e As MouseEventArgs) Handles Label11.MouseDown
        On Error Resume Next
        If e.Button = MouseButtons.Left Then
            gotoCancel()
        End If
    End Sub
    ''' <summary>
    ''' Ends a running search from the cancel label. It sets both the form's abbruch field and
    ''' Form3.CancelSearch to 1, then hides the index panel and the cancel label and shows the four
    ''' mode labels again, so the user can pick a mode.
    ''' </summary>
    Sub gotoCancel()
        On Error Resume Next
        abbruch = 1
        Form3.CancelSearch.Text = "1"
        indexPanel.Visible = False
        Label11.Visible = False
        Label1.Visible = True
        Label2.Visible = True
        Label13.Visible = True
        Label15.Visible = True

    End Sub
    ''' <summary>
    ''' Switches to file-name search. The click is ignored while ProgressBar1 is visible, so the
    ''' mode cannot change during a running search. It sets abbruchIndex, highlights only Label1
    ''' with activeColor and enables the size and date filter fields that search1 disables.
    ''' </summary>
    Private Sub Label1_MouseDown(sender As Object, e As MouseEventArgs) Handles Label1.MouseDown
        'Suche 1
        On Error Resume Next
        If e.Button = MouseButtons.Left Then
            If ProgressBar1.Visible = True Then Exit Sub
            abbruchIndex = 1
            indexPanel.Visible = False
            Label1.BackColor = activeColor
            Label2.BackColor = Panel1.BackColor
            Label13.BackColor = Panel1.BackColor
            Label15.BackColor = Panel1.BackColor
            ÖffnenmitToolStripMenuItem.Visible = True
            KopierenToolStripMenuItem.Visible = True
            LöschenToolStripMenuItem.Visible = True
            UmbenennenToolStripMenuItem.Visible = True
            VerknüpfungAufDemDesktopErstellenToolStripMenuItem.Visible = False
            AnwendungAlsLesezeichenSpeichernToolStripMenuItem.Visible = False
            infoPanel.Visible = False
            CheckBox1.Enabled = True
            Label4.Enabled = True
            Label7.Enabled = True
            Label8.Enabled = True
            Label9.Enabled = True
            TextBox2.Enabled = True
            TextBox3.Enabled = True
            TextBox4.Enabled = True
            ' Form1.lang.Text = "1" selects English texts; any other value selects German.
            If Form1.lang.Text = "1" Then
                Label3.Text = "File name contains (e.g. " & Chr(34) & "Vacation" & Chr(34) & ", " & Chr(34) & "*.txt" & Chr(34) & "):"
            Else
                Label3.Text = "Dateiname enthält (z. B. " & Chr(34) & "Urlaub" & Chr(34) & ", " & Chr(34) & "*.txt" & Chr(34) & "):"
            End If
            ListView1.Visible = False
            searchBackground.Visible = True
            ' Panel1 returns to the full height that search3 reduces. AcceptButton makes Enter
            ' trigger Button2.
            Panel1.Height = heightFull.Height
            makeFieldsVisible()
            AcceptButton = Button2
            ' The first column's width saved in oldCol0Width is restored, undoing any change
            ' another mode made to it.
            ListView1.Columns(0).Width = oldCol0Width
            TextBox1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Switches to description search. It shares the file-name setup above, including the
    ''' progress-bar guard, then search1 disables the filter fields and relabels the query prompt.
    ''' </summary>
    Private Sub Label2_MouseDown(sender As Object, e As MouseEventArgs) Handles Label2.MouseDown
        'Suche 2
        On Error Resume Next
        If e.Button = MouseButtons.Left Then
            If ProgressBar1.Visible = True Then Exit Sub
            abbruchIndex = 1
            indexPanel.Visible = False
            Label1.BackColor = Panel1.BackColor
            Label2.BackColor = activeColor
            Label13.BackColor = Panel1.BackColor
            Label15.BackColor = Panel1.BackColor
            ÖffnenmitToolStripMenuItem.Visible = True
            KopierenToolStripMenuItem.Visible = True
            LöschenToolStripMenuItem.Visible = True
            UmbenennenToolStripMenuItem.Visible = True
            VerknüpfungAufDemDesktopErstellenToolStripMenuItem.Visible = False
            AnwendungAlsLesezeichenSpeichernToolStripMenuItem.Visible = False
            infoPanel.Visible = False
            ListView1.Visible = False
            searchBackground.Visible = True
            Panel1.Height = heightFull.Height
            makeFieldsVisible()
            ListView1.Columns(0).Width = oldCol0Width
            AcceptButton = Button2
            search1()
        End If
    End Sub
    ''' <summary>
    ''' Shows the query controls used by the file-name and description modes, which search3 hides.
    ''' LinkLabel4 and LinkLabel5 appear only when their folders exist on disk.
    ''' </summary>
    Sub makeFieldsVisible()
        On Error Resume Next
        Button1.Visible = True
        Button2.Visible = True
        CheckBox1.Visible = True
        CheckBox2.Visible = True
        ComboBox1.Visible = True
        ComboBox2.Visible = True
        Label3.Visible = True
        Label4.Visible = True
        Label5.Visible = True
        Label6.Visible = True
        Label7.Visible = True
        Label8.Visible = True
        Label9.Visible = True
        LinkLabel1.Visible = True
        LinkLabel2.Visible = True
        Dim clouddir As String = Strings.Left(LCase(My.Computer.FileSystem.SpecialDirectories.MyDocuments), Len(My.Computer.FileSystem.SpecialDirectories.MyDocuments) - 9) & "onedrive\"
        If IO.Directory.Exists(clouddir) Then
            LinkLabel4.Visible = True
        Else
            LinkLabel4.Visible = False
        End If

        Dim clouddaten As String = GetSetting("Operation Center x64 Platform", "Temporary", "cloud1", "")
        Dim clouddt() As String
        ' Padding with "|||||" keeps indexes 0 to 5 valid after Split, even when the cloud1
        ' setting is empty. Only element 0, the folder name, is used here.
        clouddaten = clouddaten & "|||||"
        clouddt = clouddaten.Split("|"c)
        Dim clouddir2 As String = ""
        Dim v1 As Integer = 0
        ' Scans for the third backslash in the Documents path, which is the end of the profile
        ' folder. For "C:\Users\x\Documents" the backslashes are at positions 3, 9 and 11, so the
        ' prefix is "C:\Users\x\", followed by the stored folder name and "\". With fewer than
        ' three backslashes, clouddir2 stays "", Directory.Exists is false and the link stays
        ' hidden.
        For n3 = 1 To Len(My.Computer.FileSystem.SpecialDirectories.MyDocuments)
            If Strings.Right(Strings.Left(My.Computer.FileSystem.SpecialDirectories.MyDocuments, n3), 1) = "\" Then
                v1 = v1 + 1
                If v1 = 3 Then
                    clouddir2 = LCase(Strings.Left(My.Computer.FileSystem.SpecialDirectories.MyDocuments, n3) & clouddt(0)) & "\"
                    Exit For
                End If
            End If
        Next
        If IO.Directory.Exists(clouddir2) Then
            LinkLabel5.Visible = True
        Else
            LinkLabel5.Visible = False
        End If
        TextBox1.Visible = True
        TextBox2.Visible = True
        TextBox3.Visible = True
        TextBox4.Visible = True
    End Sub
    ''' <summary>
    ''' Sets up the description query. It re-applies the highlight to Label2 and disables CheckBox1,
    ''' the size and date labels and TextBox2 to TextBox4, which Label1_MouseDown enables again.
    ''' </summary>
    Sub search1()
        On Error Resume Next
        Label1.BackColor = Panel1.BackColor
        Label2.BackColor = activeColor
        Label13.BackColor = Panel1.BackColor
        Label15.BackColor = Panel1.BackColor
        CheckBox1.Enabled = False
        Label4.Enabled = False
        Label7.Enabled = False
        Label8.Enabled = False
        Label9.Enabled = False
        TextBox2.Enabled = False
        TextBox3.Enabled = False
        TextBox4.Enabled = False
        If Form1.lang.Text = "1" Then
            Label3.Text = "Description contains:"
        Else
            Label3.Text = "Beschreibung enthält:"
        End If
        TextBox1.Focus()

    End Sub
    ''' <summary>
    ''' Switches to the index search. It highlights Label15, hides every query control that
    ''' makeFieldsVisible shows and shows indexPanel instead.
    ''' </summary>
    Sub search3()
        On Error Resume Next
        Label1.BackColor = Panel1.BackColor
        Label2.BackColor = Panel1.BackColor
        Label13.BackColor = Panel1.BackColor
        Label15.BackColor = activeColor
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
        indexPanel.Visible = True
        ' The panel height is scaled from heightReduced and truncated. For example, a height of
        ' 100 gives Fix(293.0) = 293.
        Panel1.Height = CInt(Fix(heightReduced.Height * 2.93))
        ' When the stored Boot "$$$" value equals the fixed string, this mode is refused: a
        ' message is shown and the application closes through label 56, whichever branch runs.
        If GetSetting("Operation Center x64 Platform", "Boot", "$$$", "6400000008020400000000000103a_00000000ccccc813000000000007800") = "6400000008020400800000000105a_00000000cccdc813000000550007800" Then
            Randomize(Now.Millisecond + Now.Second + Now.Day + Now.Hour)
            ' UpdateStringA falls between 2000000000 and 2999999999. sec joins the third digit,
            ' the last digit and "1", then adds 15. For example, 2345678901 gives "4" & "1" & "1"
            ' = 411, so sec is 426.
            Dim UpdateStringA As Long = 2000000000 + Fix(Rnd() * 1000000000)
            Dim sec As Object = Int(Strings.Right(Strings.Left(UpdateStringA.ToString, 3), 1) & Strings.Right(UpdateStringA.ToString, 1) & "1") + 15
            If GetSetting("Operation Center x64 Platform", "Boot", "Language", "") = "EN" Then
                MsgBox("This function is not available in the SE version.", vbInformation, "Show Photos")
                ' With Longer_Timeout = 9 the browser step is skipped and execution goes straight
                ' to the exit.
                If GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", "0") = 9 Then
                    GoTo 56
                End If
                Me.Cursor = Cursors.WaitCursor
                ' Both values are passed as query parameters to a page opened in the default
                ' browser through explorer. The wait cursor covers only the Shell call.
                Shell("explorer " & Chr(34) & "https://www.vendor.example/operationcenter/upgradeoffer.php?update=" & UpdateStringA.ToString & "&sec=" & sec.ToString & Chr(34), vbNormalFocus)
                Me.Cursor = Cursors.Arrow
            Else
                MsgBox("Diese Funktion ist in der SE-Version nicht verfügbar.", vbInformation, "Fotoverwaltung")
                If GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", "0") = 9 Then
                    GoTo 56
                End If
                Me.Cursor = Cursors.WaitCursor
                Shell("explorer " & Chr(34) & "https://www.vendor.example/operationcenter/upgradeangebot.php?update=" & UpdateStringA.ToString & "&sec=" & sec.ToString & Chr(34), vbNormalFocus)
                Me.Cursor = Cursors.Arrow
            End If
56:         Application.Exit()
            Exit Sub
        End If
        TextBox5.Focus()

        ' The index dialog Form53 opens when no index file exists in WorkDir, or when the file
        ' exists but Search_Index_Date differs from today's DateString. If the index was already
        ' built today, the dialog is skipped.
        If Not My.Computer.FileSystem.FileExists(WorkDir & "~indexedsearch.tmp") Then
            'Erster Start
        Else
            If GetSetting("Operation Center x64 Platform", "Settings", "Search_Index_Date", "") = DateString Then
                'Index ist aktuell und wird nicht neu geladen
                GoTo 60
            End If
        End If

55:     Form53.initForm()
        Form53.Timer1.Enabled = True
        Form53.ShowDialog()
60:
    End Sub
    ''' <summary>
    ''' Runs search2 first and then disables the mode labels and Label12, so the mode cannot be
    ''' switched while this search proceeds.
    ''' </summary>
    Sub search4()
        On Error Resume Next
        search2()
        ' Deaktiviere controls
        Label1.Enabled = False
        Label2.Enabled = False
        Label12.Enabled = False
        Label13.Enabled = False
        Label15.Enabled = False
    End Sub
End Class
