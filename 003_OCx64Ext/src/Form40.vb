' Crawls one web site and downloads the files the user picks, moving through four panels: address
' entry (Step0), reading (Step1), selection (Step2) and download (Step3). LinkLabel3 normalises
' the address, offers to follow one redirect, reads robots.txt into Form41.listBlocked, and then
' works through Form41.listHTML as a page queue by calling readURL. readURL gathers same-domain
' link and image addresses into CheckedListBox1 and records each page it has read in
' Form41.listDone. checkForRobotsDisallow and a prefix test inside readURL keep blocked paths out;
' the crawl stops after 300 pages, when the queue is empty, or when abbruch is set. LinkLabel4
' then maps each checked URL to a file under the destination folder and downloads it, while Timer1
' writes the current minute to a stored setting that Load checks on start and closing deletes.
Imports VB = Microsoft.VisualBasic
Imports System.IO
Imports System.Net

Public Class Form40
    Dim closingOnce = 0

    Dim lastTS0
    ''' <summary>
    ''' Last "HH:MM" written by Timer1_Tick, so the setting is rewritten only when the minute
    ''' changes rather than on every tick.
    ''' </summary>
    Dim lastTS As String

    ''' <summary>
    ''' Holds ~website.tmp (the page being parsed) and ~website_r.tmp (robots.txt). Both are deleted
    ''' before each download and again when the form closes.
    ''' </summary>
    Dim WorkDir As String = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\"

    ''' <summary>
    ''' Cancel flag shared by the loops. LinkLabel6 sets it to 1 to stop the crawl, and LinkLabel7
    ''' sets it to 2 to stop the download. It is only seen where those loops call DoEvents.
    ''' </summary>
    Dim abbruch = 0
    ''' <summary>
    ''' Page counter for the crawl. The loop in LinkLabel3 adds one after each readURL call, and
    ''' readURL adds one itself when it finishes a page. The 300-page stop compares against this
    ''' combined count.
    ''' </summary>
    Dim anzahlDateien

    ''' <summary>
    ''' Set to 1 once a download run starts, so repeated clicks on LinkLabel4 (including through
    ''' AcceptButton) cannot start a second run.
    ''' </summary>
    Dim insideDownload = 0

    ''' <summary>
    ''' Records which font size was last applied to CheckedListBox1: 1 for 9 pt, 0 for 8 pt. Timer2
    ''' compares it with the stored setting to skip redundant font changes.
    ''' </summary>
    Dim lastFontArt

    ''' <summary>
    ''' Output flag for checkForRobotsDisallow. Callers must reset it to 0 before each call, because
    ''' that method only ever sets it to 1.
    ''' </summary>
    Dim RobotsDisallow
    Dim thisDomain As String

    ''' <summary>
    ''' Attributes are set to normal before each delete so that read-only temp files can still be
    ''' removed. Deleting the timestamp setting lets the next start pass the check in Load at once
    ''' instead of waiting for the minute to change.
    ''' </summary>
    Private Sub Form40_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next
        ' Under Mono Application.Exit raises FormClosing again; the close runs once.
        If closingOnce = 1 Then Exit Sub
        closingOnce = 1
        Timer1.Enabled = False
        File.SetAttributes(WorkDir & "~website.tmp", vbNormal)
        File.SetAttributes(WorkDir & "~website_r.tmp", vbNormal)
        My.Computer.FileSystem.DeleteFile(WorkDir & "~website.tmp")
        My.Computer.FileSystem.DeleteFile(WorkDir & "~website_r.tmp")
        DeleteSetting("Operation Center x64 Platform", "Timestamp", "website")
        Application.Exit()
    End Sub

    ''' <summary>
    ''' Prepares the form: English labels when Form1.lang is "1", the default destination folder,
    ''' the start check, the font size and the Form60 colours. It then starts the per-minute
    ''' timestamp.
    ''' </summary>
    Private Sub Form40_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        On Error Resume Next
        Icon = Form1.Icon
        If Form1.lang.Text = "1" Then
            Me.Text = "Download Website"
            Label1.Text = "Enter the internet address of the web site from which you want to download files."
            Label2.Text = "Internet address:"
            LinkLabel1.Text = "Select all"
            LinkLabel2.Text = "Unselect all"
            LinkLabel3.Text = "Continue"
            LinkLabel4.Text = "Begin download"
            LinkLabel5.Text = "select"
            LinkLabel6.Text = "Cancel"
            LinkLabel7.Text = "Cancel"
            Label4.Text = "What do you want to download?"
            Label6.Text = "Destination folder:"
        End If

        Dim defaultPath As String = ""
        Dim defaultPath0 As String = ""

        ' Builds "<drive>\<dir>\<user>\Downloads\" from the Documents path by cutting at its third
        ' backslash. For "C:\Users\Ann\Documents" the backslashes come after "C:", "Users" and
        ' "Ann", which gives "C:\Users\Ann\Downloads\". A path with fewer than three backslashes
        ' leaves defaultPath empty.
        Dim zaehler As Integer = 0
        For i = 1 To Len(My.Computer.FileSystem.SpecialDirectories.MyDocuments)
            If Strings.Right(Strings.Left(My.Computer.FileSystem.SpecialDirectories.MyDocuments, i), 1) = "\" Then
                zaehler = zaehler + 1
                If zaehler = 3 Then
                    defaultPath = Strings.Left(My.Computer.FileSystem.SpecialDirectories.MyDocuments, i) & "Downloads\"
                    Exit For
                End If
            End If
        Next

        defaultPath0 = defaultPath
        TextBox2.Text = GetSetting("Operation Center x64 Platform", "Settings", "Website_Pfad", defaultPath0)

        ' A saved folder that no longer exists falls back to the computed Downloads path.
        If Not IO.Directory.Exists(TextBox2.Text) Then
            TextBox2.Text = defaultPath0
        End If

        ' Timer1 stores the current "HH:MM" every minute. If the stored value equals the current
        ' minute, a running form has written it within this minute, so the program quits instead
        ' of opening the dialog.
        If GetSetting("Operation Center x64 Platform", "Timestamp", "website", "") = Strings.Left(TimeString, 5) Then
            lastTS0 = 1
            Application.Exit()
            Exit Sub
        End If

        ' A Longer_Timeout value of 9 means internet access is switched off. Leaving here also
        ' skips the font and colour setup and leaves Timer1 stopped, so no timestamp is written.
        If GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 0) = 9 Then
            If Form1.lang.Text = "1" Then
                MsgBox("The software´s internal access to the Internet is disabled at the moment. You can re-enable it under ""Extras - Options - Internet Access"".", vbInformation)
            Else
                MsgBox("Der programminterne Internet-Zugriff ist zurzeit deaktiviert. Unter ""Extras - Optionen - Internet-Zugriff"" können Sie ihn wieder aktivieren.", vbInformation)
            End If
            Exit Sub
        End If

        ' Settings of 9 or more give a 9 pt list font, and anything lower gives 8 pt. lastFontArt
        ' records the choice for Timer2.
        If GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8) >= 9 Then
            CheckedListBox1.Font = New Font(CheckedListBox1.Font.Name, 9)
            lastFontArt = 1
        Else
            CheckedListBox1.Font = New Font(CheckedListBox1.Font.Name, 8)
            lastFontArt = 0
        End If

        ' When Form60 reports its colour theme as on, the form copies Form60's background and
        ' gives every link label a light lavender colour in all three link states.
        If Form60.isOn.Text = "1" Then
            BackColor = Form60.BackColor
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
            LinkLabel6.ActiveLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel6.VisitedLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel6.LinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel7.ActiveLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel7.VisitedLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel7.LinkColor = Color.FromArgb(224, 224, 255)
        End If

        ' Calls the tick handler directly so the timestamp is stored at once rather than one timer
        ' interval later.
        Timer1_Tick(Me, e)
        Timer1.Enabled = True

    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs)
        On Error Resume Next

        Application.Exit()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs)
        On Error Resume Next

        Me.Close()

    End Sub

    Private Sub TextBox1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.GotFocus
        On Error Resume Next

        TextBox1.SelectAll()

    End Sub

    ''' <summary>
    ''' Runs the whole reading stage. It validates and normalises the address, applies robots.txt,
    ''' loops readURL over the page queue, and then shows the selection panel or relaunches and
    ''' quits on failure.
    ''' </summary>
    Private Sub LinkLabel3_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked
        On Error Resume Next

        If TextBox1.Text = "" Then
            Exit Sub
        End If

        If LCase(Strings.Left(TextBox1.Text, 7)) = "http://" Or LCase(Strings.Left(TextBox1.Text, 8)) = "https://" Then
        Else
            TextBox1.Text = "http://" & TextBox1.Text
        End If

        Dim counter = 0
        For i = 1 To Len(TextBox1.Text)
            If Strings.Right(Strings.Left(TextBox1.Text, i), 1) = "/" Then
                counter = counter + 1
            End If
        Next
        If counter = 2 Then
            TextBox1.Text = TextBox1.Text & "/"
        End If

        ' Requests the address once with automatic redirects turned off, so a 3xx answer can be
        ' shown to the user before the address is replaced.
        Dim request As HttpWebRequest = WebRequest.Create(TextBox1.Text)
        request.AllowAutoRedirect = False
        Dim response As HttpWebResponse = request.GetResponse
        response.Close()

        ' In VB the status enum converts to its number, so 301, 302 or 307 all begin with "30".
        If Strings.Left(response.StatusCode, 2) = "30" Then
            Dim neueAdr = ""
            For i = 0 To response.Headers.Keys.Count - 1
                If LCase(response.Headers.Keys(i).ToString) = "location" Then
                    neueAdr = response.Headers(i).ToString
                    ' Only an absolute http or https Location is accepted. A relative Location
                    ' leaves neueAdr empty, and the original address is kept.
                    If LCase(Strings.Left(neueAdr, 7)) = "http://" Or LCase(Strings.Left(neueAdr, 8)) = "https://" Then
                    Else
                        neueAdr = ""
                    End If
                End If
            Next
            If Len(neueAdr) > 0 Then
                Dim msf1
                If Form1.lang.Text = "1" Then
                    msf1 = MsgBox("The specified URL """ & TextBox1.Text & """ is redirected to """ & neueAdr & """." & vbNewLine & vbNewLine & "Do you want to continue?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, Me.Text)
                Else
                    msf1 = MsgBox("Die eingegebene URL """ & TextBox1.Text & """ wird weitergeleitet auf """ & neueAdr & """." & vbNewLine & vbNewLine & "Möchten Sie fortfahren?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, Me.Text)
                End If
                If msf1 = vbNo Then
                    Exit Sub
                End If
                TextBox1.Text = neueAdr

                ' The redirect target may also be a bare domain, so the trailing-slash rule is
                ' applied again.
                counter = 0
                For i = 1 To Len(TextBox1.Text)
                    If Strings.Right(Strings.Left(TextBox1.Text, i), 1) = "/" Then
                        counter = counter + 1
                    End If
                Next
                If counter = 2 Then
                    TextBox1.Text = TextBox1.Text & "/"
                End If
            End If
        End If

        ' Form41 holds the shared crawl state: RichTextBox1 is the page buffer, listBlocked the
        ' robots paths, listDone the pages already read, and listHTML the queue. All four are
        ' cleared so a second run starts fresh.
        Form41.RichTextBox1.Text = ""
        Form41.listBlocked.Items.Clear()
        Form41.listDone.Items.Clear()
        Form41.listHTML.Items.Clear()

        If LCase(Strings.Left(TextBox1.Text, 6)) = "ftp://" Then
            If Form1.lang.Text = "1" Then
                MsgBox("FTP is not allowed here. Use the FTP function instead.", vbCritical, Me.Text)
            Else
                MsgBox("FTP hier nicht erlaubt. Verwenden Sie stattdessen die FTP-Funktion.", vbCritical, Me.Text)
            End If
            Exit Sub
        End If

        counter = 0
        For i = 1 To Len(TextBox1.Text)
            If Strings.Right(Strings.Left(TextBox1.Text, i), 1) = "/" Then
                counter = counter + 1
            End If
        Next
        If counter > 3 Then
            If Form1.lang.Text = "1" Then
                MsgBox("Please enter the Domain without subfolders. For example:" & vbNewLine & vbNewLine & "https://www.example.com", vbInformation, Me.Text)
            Else
                MsgBox("Bitte geben Sie die Domain ohne Unterordner ein. Zum Beispiel:" & vbNewLine & vbNewLine & "https://www.example.com", vbInformation, Me.Text)
            End If
            Exit Sub
        End If

        AcceptButton = Nothing
        CancelButton = LinkLabel6
        Me.Cursor = Cursors.AppStarting

        Form1.startExtSignals()

        'robots.txt
        Dim nichtErlaubt = 0
        Dim robotsURL As String
        counter = 0
        For i = 1 To Len(TextBox1.Text)
            If Strings.Right(Strings.Left(TextBox1.Text, i), 1) = "/" Then
                counter = counter + 1
            End If
            If counter = 3 Then
                robotsURL = Strings.Left(TextBox1.Text, i) & "robots.txt"
                thisDomain = Strings.Left(TextBox1.Text, i)
                Exit For
            End If
        Next

        ' The robots.txt timeout in milliseconds is 5000 by default, 10000 when Longer_Timeout is
        ' 1, and 20000 when it is 2.
        Dim reaTimeout = 5000

        If GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 0) = 1 Then
            reaTimeout = 10000
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 0) = 2 Then
            reaTimeout = 20000
        End If

        ' The old robots file is deleted first so that the FileExists test below only sees a file
        ' from this download. If the download fails, robots parsing is skipped.
        File.SetAttributes(WorkDir & "~website_r.tmp", vbNormal)
        My.Computer.FileSystem.DeleteFile(WorkDir & "~website_r.tmp")
        My.Computer.Network.DownloadFile(robotsURL, WorkDir & "~website_r.tmp", "", "", False, reaTimeout, True)
        If My.Computer.FileSystem.FileExists(WorkDir & "~website_r.tmp") Then
            Dim ohneWildcards As String
            Dim matchFound = 0
            FileOpen(1, WorkDir & "~website_r.tmp", OpenMode.Input)
            Do Until EOF(1)
                Dim line As String = LineInput(1)
                line = Trim(line)
                ' A group counts as ours when its User-agent line, trimmed and lower-cased, is "*"
                ' or the program's own agent name, with zero to ten spaces after the colon. The
                ' most recent User-agent line decides, so a later line naming another agent
                ' switches matching off again.
                If LCase(line) = "user-agent:*" Then
                    matchFound = 1
                ElseIf LCase(line) = "user-agent: *" Then
                    matchFound = 1
                ElseIf LCase(line) = "user-agent:  *" Then
                    matchFound = 1
                ElseIf LCase(line) = "user-agent:   *" Then
                    matchFound = 1
                ElseIf LCase(line) = "user-agent:    *" Then
                    matchFound = 1
                ElseIf LCase(line) = "user-agent:     *" Then
                    matchFound = 1
                ElseIf LCase(line) = "user-agent:      *" Then
                    matchFound = 1
                ElseIf LCase(line) = "user-agent:       *" Then
                    matchFound = 1
                ElseIf LCase(line) = "user-agent:        *" Then
                    matchFound = 1
                ElseIf LCase(line) = "user-agent:         *" Then
                    matchFound = 1
                ElseIf LCase(line) = "user-agent:          *" Then
                    matchFound = 1
                ElseIf LCase(line) = "user-agent:operation center platform" Then
                    matchFound = 1
                ElseIf LCase(line) = "user-agent: operation center platform" Then
                    matchFound = 1
                ElseIf LCase(line) = "user-agent:  operation center platform" Then
                    matchFound = 1
                ElseIf LCase(line) = "user-agent:   operation center platform" Then
                    matchFound = 1
                ElseIf LCase(line) = "user-agent:    operation center platform" Then
                    matchFound = 1
                ElseIf LCase(line) = "user-agent:     operation center platform" Then
                    matchFound = 1
                ElseIf LCase(line) = "user-agent:      operation center platform" Then
                    matchFound = 1
                ElseIf LCase(line) = "user-agent:       operation center platform" Then
                    matchFound = 1
                ElseIf LCase(line) = "user-agent:        operation center platform" Then
                    matchFound = 1
                ElseIf LCase(line) = "user-agent:         operation center platform" Then
                    matchFound = 1
                ElseIf LCase(line) = "user-agent:          operation center platform" Then
                    matchFound = 1
                ElseIf LCase(Strings.Left(line, 11)) = "user-agent:" Then
                    matchFound = 0
                End If
5:
                If matchFound = 1 Then
                    If LCase(Strings.Left(line, 9)) = "disallow:" Then
                        Dim ersterTreffer = 0
                        Dim letzterTreffer = 0
                        For i = 10 To Len(line)
                            If Strings.Right(Strings.Left(line, i), 1) = " " Then
                            Else
                                ersterTreffer = i
                                Exit For
                            End If
                        Next
                        For i = Len(line) To 1 Step -1
                            If Strings.Right(Strings.Left(line, i), 1) = " " Then
                            Else
                                letzterTreffer = i
                                Exit For
                            End If
                        Next
                        ohneWildcards = ""
                        ohneWildcards = Strings.Right(Strings.Left(line, letzterTreffer), letzterTreffer - ersterTreffer + 1)
                        If Strings.Right(ohneWildcards, 2) = "/*" Then
                            ohneWildcards = Strings.Left(ohneWildcards, Len(ohneWildcards) - 1)
                        End If
                        If Strings.Right(ohneWildcards, 1) = "$" Then
                            ohneWildcards = Strings.Left(ohneWildcards, Len(ohneWildcards) - 1)
                        End If
                        Form41.listBlocked.Items.Add(ohneWildcards)
                        ' A bare "/" blocks the whole site, so the reading stage is abandoned.
                        If ohneWildcards = "/" Then
                            nichtErlaubt = 1
                        End If
                    End If
                End If
            Loop
            FileClose(1)
            File.SetAttributes(WorkDir & "~website_r.tmp", vbNormal)
            My.Computer.FileSystem.DeleteFile(WorkDir & "~website_r.tmp")
            If nichtErlaubt = 1 Then
                Me.Cursor = Cursors.Arrow
                If Form1.lang.Text = "1" Then
                    MsgBox("The policies of this web site do not allow automated access.", vbCritical, Me.Text)
                Else
                    MsgBox("Die Richtlinien dieser Website erlauben keinen automatisierten Zugriff.", vbCritical, Me.Text)
                End If
                Timer1.Enabled = False
                DeleteSetting("Operation Center x64 Platform", "Timestamp", "website")
                ' Removes the timestamp, starts the companion executable from the application
                ' folder with the /website argument, and quits this process.
                Shell(My.Application.Info.DirectoryPath & "\OC-all-CPUs-Ext.exe /website", AppWinStyle.NormalFocus)
                Application.Exit()
                Exit Sub
            End If
        End If

        ' Checks the start address itself against the collected paths. An allowed domain can still
        ' have its start page blocked.
        RobotsDisallow = 0
        checkForRobotsDisallow(TextBox1.Text)
        If RobotsDisallow = 1 Then
            Me.Cursor = Cursors.Arrow
            If Form1.lang.Text = "1" Then
                MsgBox("The policies of this web site do not allow automated access.", vbCritical, Me.Text)
            Else
                MsgBox("Die Richtlinien dieser Website erlauben keinen automatisierten Zugriff.", vbCritical, Me.Text)
            End If
            Timer1.Enabled = False
            DeleteSetting("Operation Center x64 Platform", "Timestamp", "website")
            Shell(My.Application.Info.DirectoryPath & "\OC-all-CPUs-Ext.exe /website", AppWinStyle.NormalFocus)
            Application.Exit()
            Exit Sub
        End If

        ' Switches from the address panel to the progress panel. DoEvents lets the panel paint
        ' before the first blocking download.
        Step0.Visible = False
        If Form1.lang.Text = "1" Then
            Label3.Text = "Reading " & TextBox1.Text & "..."
        Else
            Label3.Text = "Einlesen von " & TextBox1.Text & "..."
        End If
        Label3.Refresh()
        Label7.Text = ""
        Step1.Visible = True
        Application.DoEvents()

        anzahlDateien = 0

        readURL(TextBox1.Text)
10:

        ' The queue can hold pages that are already done, because readURL queues any link not yet
        ' in listDone, even when it is already waiting. Such entries are removed here one at a
        ' time before the next page is picked.
        If Form41.listHTML.Items.Count > 0 Then
            If Form41.listDone.Items.Contains(Form41.listHTML.Items(0).ToString) Then
                Form41.listHTML.Items.Remove(Form41.listHTML.Items(0).ToString)
                GoTo 10
            End If
        End If
        If Form1.lang.Text = "1" Then
            Label3.Text = "Reading " & Form41.listHTML.Items(0).ToString & "..."
        Else
            Label3.Text = "Einlesen von " & Form41.listHTML.Items(0).ToString & "..."
        End If
        Label3.Refresh()
        ' The page stays at the head of the queue after it is read. readURL adds it to listDone,
        ' so the next pass through the check above removes it.
        readURL(Form41.listHTML.Items(0).ToString)
        anzahlDateien = anzahlDateien + 1
        ' The progress maximum is the current queue length, capped at 300 to match the page limit
        ' below.
        Dim maximal As String = Form41.listHTML.Items.Count.ToString.ToString
        If Form41.listHTML.Items.Count > 300 Then maximal = "300"
        ProgressBar1.Maximum = maximal
        ProgressBar1.Value = anzahlDateien
        If Form1.lang.Text = "1" Then
            Label7.Text = anzahlDateien.ToString & "/" & maximal & " read"
        Else
            Label7.Text = anzahlDateien.ToString & "/" & maximal & " eingelesen"
        End If
        Application.DoEvents()
        ' The crawl ends on user cancel, after 300 counted pages, or when the queue is empty. All
        ' three continue to the same result handling.
        If abbruch = 1 Then GoTo 20
        If anzahlDateien >= 300 Then
            GoTo 20
        End If
        If Form41.listHTML.Items.Count > 0 Then GoTo 10

20:

        Me.Cursor = Cursors.Arrow

        If abbruch = 1 Then
            If Form1.lang.Text = "1" Then
                MsgBox("Cancelled by user.", vbCritical, Me.Text)
            Else
                MsgBox("Abbruch durch Nutzer.", vbCritical, Me.Text)
            End If
        End If

        Step1.Visible = False
        ' Every harvested address is added already checked, so zero checked items here means
        ' nothing was harvested at all.
        If CheckedListBox1.CheckedItems.Count = 0 Then
            If Form1.lang.Text = "1" Then
                MsgBox("The web site could not be read.", vbInformation, Me.Text)
            Else
                MsgBox("Die Website konnte nicht eingelesen werden.", vbInformation, Me.Text)
            End If
            Timer1.Enabled = False
            DeleteSetting("Operation Center x64 Platform", "Timestamp", "website")
            Shell(My.Application.Info.DirectoryPath & "\OC-all-CPUs-Ext.exe /website", AppWinStyle.NormalFocus)
            Application.Exit()
            Exit Sub
        End If

        ' Enables maximise and Timer2 only for the selection panel, lays the panel out for the
        ' current size, and makes Enter start the download.
        MaximizeBox = True
        Timer2.Enabled = True

        Step2.Visible = True
        Form40_Resize(Me, e)
        AcceptButton = LinkLabel4
        CancelButton = Button1
        updateStatus()
        Form1.extSignalAuswertung(1)

    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        On Error Resume Next

        If e.Button = Windows.Forms.MouseButtons.Left Then
            For i = 0 To CheckedListBox1.Items.Count - 1
                CheckedListBox1.SetItemChecked(i, True)
            Next

            updateStatus()

        End If
    End Sub

    Private Sub LinkLabel2_LinkClicked(sender As Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        On Error Resume Next

        If e.Button = Windows.Forms.MouseButtons.Left Then
            For i = 0 To CheckedListBox1.Items.Count - 1
                CheckedListBox1.SetItemChecked(i, False)
            Next

            updateStatus()

        End If
    End Sub

    ''' <summary>
    ''' Shows the number of checked entries with a plural ending: "s" in English, "en" in German,
    ''' none for exactly one. For example, 1 gives "1 File selected" and 3 gives "3 Dateien
    ''' ausgewählt". Download is enabled only when at least one entry is checked.
    ''' </summary>
    Sub updateStatus()
        On Error Resume Next
        Dim en As String = "en"
        If Form1.lang.Text = "1" Then en = "s"
        If CheckedListBox1.CheckedItems.Count = 1 Then en = ""
        If Form1.lang.Text = "1" Then
            Label5.Text = CheckedListBox1.CheckedItems.Count.ToString & " File" & en & " selected"
        Else
            Label5.Text = CheckedListBox1.CheckedItems.Count.ToString & " Datei" & en & " ausgewählt"
        End If
        If CheckedListBox1.CheckedItems.Count = 0 Then
            LinkLabel4.Enabled = False
        Else
            LinkLabel4.Enabled = True
        End If

    End Sub

    Private Sub LinkLabel5_LinkClicked(sender As Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel5.LinkClicked
        On Error Resume Next

        If e.Button = Windows.Forms.MouseButtons.Left Then
            If Form1.lang.Text = "1" Then
                FolderBrowserDialog1.Description = "Select a destination folder:"
            Else
                FolderBrowserDialog1.Description = "Wählen Sie einen Ziel-Ordner aus:"
            End If
            If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Dim ziel As String = FolderBrowserDialog1.SelectedPath
                ' A trailing backslash is enforced because LinkLabel4 appends the relative file
                ' path directly to this text.
                If Strings.Right(ziel, 1) = "\" Then
                Else
                    ziel = ziel & "\"
                End If
                TextBox2.Text = ziel
            End If
        End If
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next

        ' Stores the minute only when it changes. The stored "HH:MM" is what Load compares with
        ' the clock on the next start.
        If lastTS = Strings.Left(TimeString, 5) Then Exit Sub
        lastTS = Strings.Left(TimeString, 5)
        SaveSetting("Operation Center x64 Platform", "Timestamp", "website", lastTS)

    End Sub

    ''' <summary>
    ''' Sets RobotsDisallow to 1 when adr matches any entry in Form41.listBlocked. adr may be
    ''' absolute or start with "/". Both the path and each pattern are split into slash-ended
    ''' segments, each pattern segment is split at "*", and every piece must occur in the matching
    ''' path segment.
    ''' </summary>
    Sub checkForRobotsDisallow(adr As String)
        On Error Resume Next

        ' This local shadows the field of the same name, so the domain is taken from adr itself.
        ' For an adr that starts with "/", it stays empty.
        Dim thisDomain As String
        Dim j
        If Strings.Left(adr, 1) = "/" Then
        Else
            thisDomain = ""
            Dim counter = 0
            For i = 1 To Len(adr)
                If Strings.Right(Strings.Left(adr, i), 1) = "/" Then
                    counter = counter + 1
                End If
                If counter = 3 Then
                    thisDomain = Strings.Left(adr, i)
                    Exit For
                End If
            Next
        End If

2:

        ' Declared once outside the pattern loop. Pieces are appended to disallowListe by wildcard
        ' index for every segment and every pattern, and are never cleared.
        Dim disallowListe(99999) As String
        For i = 0 To Form41.listBlocked.Items.Count - 1
            Dim nichtErlaubt = 1
            Dim disallowListeVar(100) As String
            Dim disallowListeVar1(100) As String
            Dim anzahlTreffer = 0
            Dim gefundenNotLast
            Dim ersterTreffer
            Dim nichtErlaubt2

            Dim rex1 As String
            Dim rex2 As String
            If Strings.Left(adr, 1) = "/" Then
                rex1 = adr
            Else
                rex1 = Strings.Right(adr, Len(adr) - Len(thisDomain) + 1)
            End If
            rex2 = Form41.listBlocked.Items(i).ToString
            If Strings.Left(rex1, 1) = "/" Then
            Else
                rex1 = "/" & rex1
            End If
            If Strings.Left(rex2, 1) = "/" Then
            Else
                rex2 = "/" & rex2
            End If

            ' Splits at each slash after the first character. "/a/b.html" gives "/a/" when the
            ' slash at position 3 is reached, and "/b.html" at the last character, so
            ' anzahlTreffer0 is 2. A path ending in "/" adds no empty tail segment.
            Dim anzahlTreffer0 = 0
            Dim letzterTresser0 As Integer = 1
            For j = 2 To Len(rex1)
                If Strings.Right(Strings.Left(rex1, j), 1) = "/" Then
                    disallowListeVar(anzahlTreffer0) = "/" & Strings.Right(Strings.Left(rex1, j), (j - letzterTresser0))
                    letzterTresser0 = j
                    anzahlTreffer0 = anzahlTreffer0 + 1
                End If
                If j = Len(rex1) Then
                    If Strings.Right(Strings.Left(rex1, j), 1) = "/" Then Continue For
                    disallowListeVar(anzahlTreffer0) = "/" & Strings.Right(Strings.Left(rex1, j), (j - letzterTresser0))
                    anzahlTreffer0 = anzahlTreffer0 + 1
                End If
            Next

            anzahlTreffer = 0
            Dim letzterTresser As Integer = 1
            For j = 2 To Len(rex2)
                If Strings.Right(Strings.Left(rex2, j), 1) = "/" Then
                    disallowListeVar1(anzahlTreffer) = "/" & Strings.Right(Strings.Left(rex2, j), (j - letzterTresser))
                    letzterTresser = j
                    anzahlTreffer = anzahlTreffer + 1
                End If
                If j = Len(rex2) Then
                    If Strings.Right(Strings.Left(rex2, j), 1) = "/" Then Continue For
                    disallowListeVar1(anzahlTreffer) = "/" & Strings.Right(Strings.Left(rex2, j), (j - letzterTresser))
                    anzahlTreffer = anzahlTreffer + 1
                End If
            Next

            ' A pattern ending in "/" compares one more piece per segment, and it skips the extra
            ' tail comparison below.
            If Strings.Right(rex2, 1) = "/" Then
                gefundenNotLast = 1
            End If

            ' Each "*" in a segment raises ersterTreffer, and the other characters go into
            ' disallowListe(ersterTreffer). So "/a*b/" fills index 0 with "/a" and index 1 with
            ' "b/".
            For j = 0 To anzahlTreffer - 1
                ersterTreffer = 0
                For k = 1 To Len(disallowListeVar1(j))
                    If Strings.Right(Strings.Left(disallowListeVar1(j), k), 1) = "*" Then
                        ersterTreffer = ersterTreffer + 1
                    Else
                        disallowListe(ersterTreffer) = disallowListe(ersterTreffer) & Strings.Right(Strings.Left(disallowListeVar1(j), k), 1)
                    End If
                Next
                If gefundenNotLast = 1 Then
                    For k = 0 To ersterTreffer
                        nichtErlaubt2 = 0
                        ' CompareMethod.Text makes the search case-insensitive. The leading space
                        ' keeps the text non-empty, and an empty piece counts as found because
                        ' InStr returns the start position for an empty search string. For adr
                        ' "/private/x.html" and pattern "/private/", " /private/" contains
                        ' "/private/", so the path stays blocked.
                        nichtErlaubt2 = InStr(1, " " & disallowListeVar(j), disallowListe(k), CompareMethod.Text)
                        If nichtErlaubt2 = 0 Then
                            nichtErlaubt = 0
                        End If
                    Next
                Else
                    For k = 0 To ersterTreffer - 1
                        nichtErlaubt2 = 0
                        nichtErlaubt2 = InStr(1, " " & disallowListeVar(j), disallowListe(k), CompareMethod.Text)
                        If nichtErlaubt2 = 0 Then
                            nichtErlaubt = 0
                        End If
                    Next
                End If
            Next

            ' For a pattern without a trailing slash, the path segment just after the pattern's
            ' last segment index is also tested against the pieces of that last pattern segment.
            If gefundenNotLast = 1 Then
            Else
                j = anzahlTreffer
                For k = 0 To ersterTreffer
                    nichtErlaubt2 = 0
                    nichtErlaubt2 = InStr(1, " " & disallowListeVar(j), disallowListe(k), CompareMethod.Text)
                    If nichtErlaubt2 = 0 Then
                        nichtErlaubt = 0
                    End If
                Next
            End If

            ' A pattern blocks the address only if every comparison for it succeeded. Any miss
            ' clears nichtErlaubt for that pattern.
            If nichtErlaubt = 1 Then
                RobotsDisallow = 1
            End If

        Next
    End Sub


    ''' <summary>
    ''' Reads one page and harvests its addresses. It skips pages blocked by robots, downloads the
    ''' page into Form41.RichTextBox1, walks every "&lt;a" tag for href links and then every
    ''' "&lt;img" tag for src links, resolves each against adr and thisDomain, and finally marks adr
    ''' as done.
    ''' </summary>
    Sub readURL(adr As String)
        On Error Resume Next

        RobotsDisallow = 0
        checkForRobotsDisallow(adr)
        If RobotsDisallow = 1 Then
            Form41.listDone.Items.Add(adr)
            Exit Sub
        End If

        ' The old file and the previous page's text are removed first so a failed download cannot
        ' leave a previous page behind to be read under this address.
        File.SetAttributes(WorkDir & "~website.tmp", vbNormal)
        My.Computer.FileSystem.DeleteFile(WorkDir & "~website.tmp")
        Form41.RichTextBox1.Text = ""
        ' The page download timeout in milliseconds is 7000 by default, 12000 when Longer_Timeout
        ' is 1, and 20000 when it is 2.
        Dim timeowi = 7000
        If GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 0) = 1 Then
            timeowi = 12000
        End If
        If GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 0) = 2 Then
            timeowi = 20000
        End If
        My.Computer.Network.DownloadFile(adr, WorkDir & "~website.tmp", "", "", False, timeowi, True)
        Dim liste As String = ""
        ' Loading as plain text puts the raw HTML into the shared box. Because the box was cleared
        ' and the temp file deleted earlier, a failed download leaves it empty and nothing is
        ' harvested.
        Form41.RichTextBox1.LoadFile(WorkDir & "~website.tmp", RichTextBoxStreamType.PlainText)
        File.SetAttributes(WorkDir & "~website.tmp", vbNormal)
        My.Computer.FileSystem.DeleteFile(WorkDir & "~website.tmp")

        Dim x0, x1, x2, x3, x4, x5, x6, x7
        Dim y0 As String
        Dim z0 As Integer

        x1 = 1
        liste = Form41.RichTextBox1.Text

        ' Milliseconds since a fixed start point are used only as a clock. Every time more than
        ' 3000 ms pass during parsing, DoEvents runs so that the Cancel link can set abbruch.
        x7 = (DateTime.UtcNow - (New DateTime(2016, 1, 1, 0, 0, 0))).TotalMilliseconds

2:
10:

        If (x7 + 3000) < (DateTime.UtcNow - (New DateTime(2016, 1, 1, 0, 0, 0))).TotalMilliseconds Then

            x7 = (DateTime.UtcNow - (New DateTime(2016, 1, 1, 0, 0, 0))).TotalMilliseconds
            Application.DoEvents()

        End If

        If abbruch = 1 Then
            Exit Sub
        End If

        x0 = 0
        ' x1 is the search start and moves one character past each "<a" that is found, so every
        ' anchor is visited once, case-insensitively.
        x0 = InStr(x1, liste, "<a", CompareMethod.Text)

        ' The noindex test removes spaces and turns double quotes into single ones. So both <meta
        ' name="robots" content="noindex, nofollow"> and the content-first order are recognised. A
        ' match clears x0, which stops link harvesting for this page, but images are still
        ' collected.
        y0 = liste.Replace(" ", "")
        y0 = y0.Replace("""", "'")

        If InStr(1, y0, "<metaname='robots'content='noindex", CompareMethod.Binary) > 0 Then
            x0 = 0
        End If
        If InStr(1, y0, "<metaname='robots'content='nofollow,noindex", CompareMethod.Binary) > 0 Then
            x0 = 0
        End If
        If InStr(1, y0, "<metacontent='noindex'name='robots'", CompareMethod.Binary) > 0 Then
            x0 = 0
        End If
        If InStr(1, y0, "<metacontent='noindex,nofollow'name='robots'", CompareMethod.Binary) > 0 Then
            x0 = 0
        End If
        If InStr(1, y0, "<metacontent='nofollow,noindex'name='robots'", CompareMethod.Binary) > 0 Then
            x0 = 0
        End If

        If x0 > 0 Then
            ' x3 is the tag text from just after "<" through the next ">", prefixed with two
            ' spaces. This lets " href" be found even when the attribute follows the tag name
            ' directly.
            x2 = InStr(x0 + 1, liste, ">", CompareMethod.Text)
            x3 = "  " & Strings.Right(Strings.Left(liste, x2), x2 - x0)
            x1 = x0 + 1
            x4 = 0
            x4 = InStr(1, x3, " href", CompareMethod.Text)
            If x4 > 0 Then
                x6 = 0
                x5 = ""
                ' Walks from " href": the first quote opens the value, the characters are
                ' collected, and the next quote (single or double) closes it. An unquoted href is
                ' never picked up. Line breaks, escaped "\/" and a trailing backslash are cleaned
                ' from the value as it grows.
                For i = x4 To Len(x3)
                    If x6 = 1 Then
                        If Strings.Right(Strings.Left(x3, i), 1) = """" Or Strings.Right(Strings.Left(x3, i), 1) = "'" Then
                            GoTo 5
                        Else
                            x5 = x5 & Strings.Right(Strings.Left(x3, i), 1)
                        End If
                    End If
5:
                    x5 = x5.Replace(vbLf, "")
                    x5 = x5.Replace(vbCr, "")
                    x5 = x5.Replace("\/", "/")
                    x5 = Trim(x5)
                    If Strings.Right(x5, 1) = "\" Then
                        x5 = Strings.Left(x5, Len(x5) - 1)
                    End If
                    If Strings.Right(Strings.Left(x3, i), 1) = """" Or Strings.Right(Strings.Left(x3, i), 1) = "'" Then
                        If x6 = 0 Then
                            x6 = 1
                        Else
                            x6 = 0
                            ' Empty values, in-page anchors, "&" entities and tel, data, mailto or
                            ' javascript links are skipped, and the scan goes on to the next
                            ' anchor.
                            If x5 = "" Or Strings.Left(x5, 1) = "#" Or Strings.Left(x5, 1) = "&" Or LCase(Strings.Left(x5, 4)) = "tel:" Or LCase(Strings.Left(x5, 5)) = "data:" Or LCase(Strings.Left(x5, 7)) = "mailto:" Or InStr(" " & x5, "javascript:", CompareMethod.Text) > 0 Then
                                GoTo 2
                            End If
                            x4 = 0
                            ' Query and fragment are cut off, so "page.html?x=1#top" becomes
                            ' "page.html". Different queries therefore map to one address.
                            x4 = InStr(1, x5, "?", CompareMethod.Text)
                            If x4 > 0 Then
                                x5 = Strings.Left(x5, x4 - 1)
                            End If
                            x4 = 0
                            x4 = InStr(1, x5, "#", CompareMethod.Text)
                            If x4 > 0 Then
                                x5 = Strings.Left(x5, x4 - 1)
                            End If
                            If Strings.Left(x5, 9) = "../../../" Then
                                z0 = 0
                                x5 = Strings.Right(x5, Len(x5) - 9)
                                y0 = ""
                                For k = Len(adr) To 1 Step -1
                                    If Strings.Right(Strings.Left(adr, k), 1) = "/" Then
                                        z0 = z0 + 1
                                        If z0 = 4 Then
                                            y0 = Strings.Left(adr, k)
                                            x5 = y0 & x5
                                            Exit For
                                        End If
                                    End If
                                Next
                            End If
                            If Strings.Left(x5, 6) = "../../" Then
                                z0 = 0
                                x5 = Strings.Right(x5, Len(x5) - 6)
                                y0 = ""
                                For k = Len(adr) To 1 Step -1
                                    If Strings.Right(Strings.Left(adr, k), 1) = "/" Then
                                        z0 = z0 + 1
                                        If z0 = 3 Then
                                            y0 = Strings.Left(adr, k)
                                            x5 = y0 & x5
                                            Exit For
                                        End If
                                    End If
                                Next
                            End If
                            If Strings.Left(x5, 3) = "../" Then
                                z0 = 0
                                x5 = Strings.Right(x5, Len(x5) - 3)
                                y0 = ""
                                For k = Len(adr) To 1 Step -1
                                    If Strings.Right(Strings.Left(adr, k), 1) = "/" Then
                                        z0 = z0 + 1
                                        If z0 = 2 Then
                                            y0 = Strings.Left(adr, k)
                                            x5 = y0 & x5
                                            Exit For
                                        End If
                                    End If
                                Next
                            End If
                            If Strings.Left(x5, 2) = "./" Then
                                x5 = Strings.Right(x5, Len(x5) - 2)
                            End If
                            ' A protocol-relative "//host/x" gets the scheme of the current page.
                            If Strings.Left(x5, 2) = "//" Then
                                If LCase(Strings.Left(adr, 7)) = "http://" Then
                                    x5 = "http:" & x5
                                End If
                                If LCase(Strings.Left(adr, 8)) = "https://" Then
                                    x5 = "https:" & x5
                                End If
                            End If
                            If Strings.Left(x5, 1) = "/" Then
                                x5 = Strings.Left(thisDomain, Len(thisDomain) - 1) & x5
                            End If

                            If LCase(Strings.Left(x5, 7)) = "http://" Or LCase(Strings.Left(x5, 8)) = "https://" Or LCase(Strings.Left(x5, 6)) = "ftp://" Then
                            Else
                                y0 = ""

                                If Strings.Right(x5, 1) = "/" Then
                                    y0 = Strings.Left(adr, Len(adr) - 1)
                                Else
                                    For k = Len(adr) To 1 Step -1
                                        If Strings.Right(Strings.Left(adr, k), 1) = "/" Then
                                            y0 = Strings.Left(adr, k)
                                            Exit For
                                        End If
                                    Next
                                End If

                                If Len(y0) > 0 Then
                                    If Strings.Right(y0, 1) = "/" Then y0 = Strings.Left(y0, Len(y0) - 1)
                                    x5 = y0 & "/" & x5
                                End If
                            End If

                            For k = 0 To Form41.listBlocked.Items.Count - 1
                                If LCase(Strings.Mid(x5, Len(thisDomain), Len(Form41.listBlocked.Items(k).ToString))) = LCase(Form41.listBlocked.Items(k).ToString) Then
                                    GoTo 2
                                End If
                            Next

                            ' Only links starting with the start domain, compared without case,
                            ' are kept. Other hosts, subdomains and a different scheme are all
                            ' excluded.
                            If LCase(Strings.Left(x5, Len(thisDomain))) <> LCase(thisDomain) Then GoTo 2

                            ' Any kept link that has not been read yet is queued for crawling,
                            ' whatever its file type. It is also offered, already checked, for
                            ' download once only.
                            If Form41.listDone.Items.Contains(x5) Then
                            Else
                                Form41.listHTML.Items.Add(x5)
                            End If

                            If CheckedListBox1.Items.Contains(x5) Then GoTo 2

                            CheckedListBox1.Items.Add(x5, True)

                            GoTo 2

                        End If
                    End If
                Next

            End If
        End If
        If x0 > 0 Then GoTo 10

        ' The image pass rescans the page from the start. Its filter is lighter: no tel, mailto or
        ' javascript test and no robots prefix test. Images are only offered for download and are
        ' never queued as pages.
        x1 = 1
20:


        x0 = 0
        x0 = InStr(x1, liste, "<img", CompareMethod.Text)
        If x0 > 0 Then
            x2 = InStr(x0 + 1, liste, ">", CompareMethod.Text)
            x3 = "  " & Strings.Right(Strings.Left(liste, x2), x2 - x0)
            x1 = x0 + 1
            x4 = 0
            x4 = InStr(1, x3, " src", CompareMethod.Text)
            If x4 > 0 Then
                x6 = 0
                x5 = ""
                For i = x4 To Len(x3)
                    If x6 = 1 Then
                        If Strings.Right(Strings.Left(x3, i), 1) = """" Or Strings.Right(Strings.Left(x3, i), 1) = "'" Then
                            GoTo 25
                        Else
                            x5 = x5 & Strings.Right(Strings.Left(x3, i), 1)
                        End If
                    End If
25:
                    If Strings.Right(Strings.Left(x3, i), 1) = """" Or Strings.Right(Strings.Left(x3, i), 1) = "'" Then
                        If x6 = 0 Then
                            x6 = 1
                        Else
                            x6 = 0
                            If x5 = "" Or Strings.Left(x5, 1) = "#" Or Strings.Left(x5, 1) = "&" Then
                                GoTo 20
                            End If
                            x4 = 0
                            x4 = InStr(1, x5, "?", CompareMethod.Text)
                            If x4 > 0 Then
                                x5 = Strings.Left(x5, x4 - 1)
                            End If
                            x4 = 0
                            x4 = InStr(1, x5, "#", CompareMethod.Text)
                            If x4 > 0 Then
                                x5 = Strings.Left(x5, x4 - 1)
                            End If
                            If Strings.Left(x5, 9) = "../../../" Then
                                z0 = 0
                                x5 = Strings.Right(x5, Len(x5) - 9)
                                y0 = ""
                                For k = Len(adr) To 1 Step -1
                                    If Strings.Right(Strings.Left(adr, k), 1) = "/" Then
                                        z0 = z0 + 1
                                        If z0 = 4 Then
                                            y0 = Strings.Left(adr, k)
                                            x5 = y0 & x5
                                            Exit For
                                        End If
                                    End If
                                Next
                            End If
                            If Strings.Left(x5, 6) = "../../" Then
                                z0 = 0
                                x5 = Strings.Right(x5, Len(x5) - 6)
                                y0 = ""
                                For k = Len(adr) To 1 Step -1
                                    If Strings.Right(Strings.Left(adr, k), 1) = "/" Then
                                        z0 = z0 + 1
                                        If z0 = 3 Then
                                            y0 = Strings.Left(adr, k)
                                            x5 = y0 & x5
                                            Exit For
                                        End If
                                    End If
                                Next
                            End If
                            If Strings.Left(x5, 3) = "../" Then
                                z0 = 0
                                x5 = Strings.Right(x5, Len(x5) - 3)
                                y0 = ""
                                For k = Len(adr) To 1 Step -1
                                    If Strings.Right(Strings.Left(adr, k), 1) = "/" Then
                                        z0 = z0 + 1
                                        If z0 = 2 Then
                                            y0 = Strings.Left(adr, k)
                                            x5 = y0 & x5
                                            Exit For
                                        End If
                                    End If
                                Next
                            End If
                            If Strings.Left(x5, 2) = "./" Then
                                x5 = Strings.Right(x5, Len(x5) - 2)
                            End If
                            If Strings.Left(x5, 2) = "//" Then
                                If LCase(Strings.Left(adr, 7)) = "http://" Then
                                    x5 = "http:" & x5
                                End If
                                If LCase(Strings.Left(adr, 8)) = "https://" Then
                                    x5 = "https:" & x5
                                End If
                            End If
                            If Strings.Left(x5, 1) = "/" Then
                                x5 = Strings.Left(thisDomain, Len(thisDomain) - 1) & x5
                            End If

                            If LCase(Strings.Left(x5, 7)) = "http://" Or LCase(Strings.Left(x5, 8)) = "https://" Or LCase(Strings.Left(x5, 6)) = "ftp://" Then
                            Else
                                y0 = ""

                                If Strings.Right(x5, 1) = "/" Then
                                    y0 = Strings.Left(adr, Len(adr) - 1)
                                Else
                                    For k = Len(adr) To 1 Step -1
                                        If Strings.Right(Strings.Left(adr, k), 1) = "/" Then
                                            y0 = Strings.Left(adr, k)
                                            Exit For
                                        End If
                                    Next
                                End If

                                If Len(y0) > 0 Then
                                    If Strings.Right(y0, 1) = "/" Then y0 = Strings.Left(y0, Len(y0) - 1)
                                    x5 = y0 & "/" & x5
                                End If
                            End If
                            If LCase(Strings.Left(x5, Len(thisDomain))) <> LCase(thisDomain) Then GoTo 20
                            If CheckedListBox1.Items.Contains(x5) Then GoTo 20
                            CheckedListBox1.Items.Add(x5, True)
                            GoTo 20
                        End If
                    End If
                Next

            End If
        End If
        If x0 > 0 Then GoTo 20

        ' Marking adr as read lets the crawl loop drop it from the queue head, and stops later
        ' links to it from being queued again.
        Form41.listDone.Items.Add(adr)

        anzahlDateien = anzahlDateien + 1

    End Sub

    ''' <summary>
    ''' Items are added during the crawl too, so the count is refreshed only once the selection
    ''' panel is showing.
    ''' </summary>
    Private Sub CheckedListBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CheckedListBox1.SelectedIndexChanged
        On Error Resume Next

        If Step2.Visible Then updateStatus()

    End Sub

    ''' <summary>
    ''' Shows the wait cursor while the companion executable is launched with the /help58 argument.
    ''' </summary>
    Private Sub HilfeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HilfeToolStripMenuItem.Click
        On Error Resume Next

        Me.Cursor = Cursors.WaitCursor
        Shell(My.Application.Info.DirectoryPath & "\OC-all-CPUs-Ext.exe /help58", AppWinStyle.NormalFocus)
        Me.Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Only requests a stop. The crawl notices it the next time it checks abbruch after DoEvents,
    ''' and disabling the link prevents repeat clicks.
    ''' </summary>
    Private Sub LinkLabel6_LinkClicked(sender As Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel6.LinkClicked
        On Error Resume Next

        abbruch = 1
        LinkLabel6.Enabled = False
    End Sub

    ''' <summary>
    ''' Downloads every checked address into the destination folder and keeps the site's folder
    ''' layout. Each failure is recorded in x2 and reported in the final message, without stopping
    ''' the run.
    ''' </summary>
    Private Sub LinkLabel4_LinkClicked(sender As Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel4.LinkClicked
        On Error Resume Next

        If insideDownload = 1 Then Exit Sub
        If CheckedListBox1.CheckedItems.Count = 0 Then Exit Sub

        SaveSetting("Operation Center x64 Platform", "Settings", "Website_Pfad", TextBox2.Text)
        ' The folder is created if it is missing and checked again, because On Error Resume Next
        ' would hide a failed create.
        If Not My.Computer.FileSystem.DirectoryExists(TextBox2.Text) Then
            My.Computer.FileSystem.CreateDirectory(TextBox2.Text)
            If Not My.Computer.FileSystem.DirectoryExists(TextBox2.Text) Then
                If Form1.lang.Text = "1" Then
                    MsgBox("An error occured.", vbCritical, Me.Text)
                Else
                    MsgBox("Es trat ein Fehler auf.", vbCritical, Me.Text)
                End If
                Exit Sub
            End If
        End If

        Dim x0 As String = TextBox2.Text
        If Strings.Right(x0, 1) = "\" Then
        Else
            x0 = x0 & "\"
        End If

        ' The first two characters, such as "D:", name the drive. Form1 reports a read-only drive
        ' by setting isOptical.Text to "1".
        Form1.checkIfOptical(Strings.Left(x0, 2))

        If Form1.isOptical.Text = "1" Then
            If Form1.lang.Text = "1" Then
                MsgBox("The selected drive is read-only.", vbCritical, Me.Text)
            Else
                MsgBox("Das ausgewählte Laufwerk kann nicht beschrieben werden.", vbCritical, Me.Text)
            End If
            Exit Sub
        End If

        Dim x1 As Integer = 0

        ' Stops at the first entry other than "." and "..", including hidden and system entries
        ' and subfolders. So x1 becomes 1 for any non-empty folder, which triggers the overwrite
        ' question and the attribute reset below.
        Dim x7 = Dir(x0 & "*.*", vbDirectory Or vbHidden Or vbReadOnly Or vbSystem)
        Do Until x7 = ""
            If x7 = "." Or x7 = ".." Then
            Else
                x1 = x1 + 1
                Exit Do
            End If
            x7 = Dir()
        Loop

        If x1 = 1 Then
            Dim msf1
            If Form1.lang.Text = "1" Then
                msf1 = MsgBox("The selected folder already contains files. Existing files with the same name will be overwritten. Do you want to continue?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, Me.Text)
                If msf1 = vbNo Then
                    Exit Sub
                End If
            Else
                msf1 = MsgBox("Der ausgewählte Ziel-Ordner enthält bereits Dateien. Etwaige vorhandene Dateien mit gleichem Namen werden überschrieben. Möchten Sie fortfahren?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, Me.Text)
                If msf1 = vbNo Then
                    Exit Sub
                End If
            End If
        End If

        Me.Cursor = Cursors.AppStarting

        insideDownload = 1

        Dim x2 As Integer = 0

        Form1.startExtSignals()
        CancelButton = LinkLabel7
        Step2.Visible = False
        Label9.Text = ""
        Step3.Visible = True
        MaximizeBox = False
        WindowState = FormWindowState.Normal

        Dim timeowi = 7000
        If GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 0) = 1 Then
            timeowi = 12000
        End If
        If GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 0) = 2 Then
            timeowi = 20000
        End If

        ' The bar is indexed by item position from 0, so its maximum is the count minus one. For a
        ' single item this is 0, which is patched after the loop.
        ProgressBar2.Maximum = CheckedListBox1.CheckedItems.Count - 1
        Dim x5 As String
        Dim basisPfad As String = ""
        basisPfad = Path.GetFullPath(TextBox2.Text)


        For i = 0 To CheckedListBox1.CheckedItems.Count - 1
            If Form1.lang.Text = "1" Then
                Label9.Text = "Downloading " & CheckedListBox1.CheckedItems(i) & "..."
            Else
                Label9.Text = "Herunterladen von " & CheckedListBox1.CheckedItems(i) & "..."
            End If
            Me.Refresh()
            x5 = Strings.Right(CheckedListBox1.CheckedItems(i).ToString, Len(CheckedListBox1.CheckedItems(i).ToString) - Len(thisDomain)).Replace("/", "\")
            Dim zielPfad As String = ""
            zielPfad = Path.GetFullPath(TextBox2.Text & x5)
            ' The full target path must stay under the full destination folder. An address whose
            ' path resolves outside it is not downloaded and counts as a failed file.
            If basisPfad = "" Or zielPfad = "" Or Not zielPfad.StartsWith(basisPfad, StringComparison.OrdinalIgnoreCase) Then
                x2 = 1
                ProgressBar2.Value = i
                My.Application.DoEvents()
                If abbruch = 2 Then
                    Exit For
                End If
                Continue For
            End If
            ' Creates the folder up to the last backslash of the target, such as "C:\DL\img\" for
            ' "C:\DL\img\a.png", before the download writes into it.
            For j = Len(TextBox2.Text & x5) To 1 Step -1
                If Strings.Right(Strings.Left(TextBox2.Text & x5, j), 1) = "\" Then
                    My.Computer.FileSystem.CreateDirectory(Strings.Left(TextBox2.Text & x5, j))
                    Exit For
                End If
            Next
10:
            ' A URL ending in "/" or the bare domain has no file name, so it is saved as
            ' index.html in that folder.
            If Strings.Right(x5, Len("1")) = "\" Then x5 = x5 & "index.html"
            If x5 = "" Then x5 = "index.html"
            ' Only when the folder already had content is a possibly read-only file reset to
            ' normal, so the overwriting download does not fail.
            If x1 = 1 Then
                File.SetAttributes(TextBox2.Text & x5, vbNormal)
            End If
            ' The error state is cleared right before the download, so Err.Number afterwards
            ' reflects only this file.
            VB.Err.Clear()

            My.Computer.Network.DownloadFile(CheckedListBox1.CheckedItems(i).ToString, TextBox2.Text & x5, "", "", False, timeowi, True)
            If VB.Err.Number > 0 Then
                x2 = 1
            End If

            ProgressBar2.Value = i
            My.Application.DoEvents()
            If abbruch = 2 Then
                Exit For
            End If
        Next

        Me.Cursor = Cursors.Arrow
        ' After a cancelled download the program quits. Otherwise the run completes and the final
        ' state is shown.
        If abbruch = 2 Then
            If Form1.lang.Text = "1" Then
                MsgBox("Cancelled by user.", vbCritical, Me.Text)
            Else
                MsgBox("Abbruch durch Nutzer.", vbCritical, Me.Text)
            End If
            Application.Exit()
        Else
            ' Prevents Value = Maximum = 0 for a single file, so the bar appears full.
            If ProgressBar2.Maximum = 0 Then ProgressBar2.Maximum = 1
            ProgressBar2.Value = ProgressBar2.Maximum
            If Form1.lang.Text = "1" Then
                LinkLabel7.Text = "Done"
                If x2 = 1 Then
                    Label9.Text = "Download completed. Not all files could be downloaded."
                Else
                    Label9.Text = "Download completed."
                End If
            Else
                LinkLabel7.Text = "Fertig"
                If x2 = 1 Then
                    Label9.Text = "Download abgeschlossen. Nicht alle Dateien konnten heruntergeladen werden."
                Else
                    Label9.Text = "Download abgeschlossen."
                End If
            End If
            If abbruch = 2 Then
                AcceptButton = Nothing
            Else
                AcceptButton = LinkLabel7
            End If
            CancelButton = Button1

            Form1.extSignalAuswertung(1)

        End If

    End Sub

    ''' <summary>
    ''' The link has two roles depending on its text. After a finished run it shows "Done" or
    ''' "Fertig" and closes the form; before that it cancels the download at the next check of
    ''' abbruch.
    ''' </summary>
    Private Sub LinkLabel7_LinkClicked(sender As Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel7.LinkClicked
        On Error Resume Next

        If LinkLabel7.Text = "Fertig" Or LinkLabel7.Text = "Done" Then
            Close()
        Else
            abbruch = 2
        End If
    End Sub

    Private Sub Button1_Click_1(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next

        Close()
    End Sub

    ''' <summary>
    ''' Polls the font setting and rebuilds the list font only when the size bucket has changed. A
    ''' stored value of exactly 8, or 9 and above, with an unchanged bucket, returns at once. Any
    ''' other lower value falls through and applies 8 pt again.
    ''' </summary>
    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        On Error Resume Next

        If GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8) >= 9 And lastFontArt = 1 Then Exit Sub
        If GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8) = 8 And lastFontArt = 0 Then Exit Sub

        If GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8) >= 9 Then
            CheckedListBox1.Font = New Font(CheckedListBox1.Font.Name, 9)
            lastFontArt = 1
        Else
            CheckedListBox1.Font = New Font(CheckedListBox1.Font.Name, 8)
            lastFontArt = 0
        End If

    End Sub

    ''' <summary>
    ''' Lays out the selection panel. Its height is the form height minus three text-box heights, so
    ''' with a form 500 high and a text box 20 high Step2 is 440. The button panel is first placed
    ''' at the bottom to size the list, then moved just below the list with a gap of half a text-box
    ''' height.
    ''' </summary>
    Private Sub Form40_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        On Error Resume Next

        CheckedListBox1.Width = Step2.Width - CheckedListBox1.Left
        Panel1.Width = Step2.Width
        Step2.Height = Me.Height - (TextBox1.Height * 3)
        Label5.Left = Step2.Width - Label5.Width
        Panel1.Top = Step2.Height - Panel1.Height
        CheckedListBox1.Height = Panel1.Top - CheckedListBox1.Top - 1
        Panel1.Top = CheckedListBox1.Top + CheckedListBox1.Height + Fix(TextBox1.Height / 2)

    End Sub

End Class
