' The form takes up to twenty URLs and a destination folder, downloads them one after another, and
' shows each one's status in ListView1. Load restores the folder and checkbox choices from the
' GetSetting/SaveSetting store, adjusts fonts and column widths, and starts Timer1, which writes
' the current hh:mm under Timestamp/download. Load closes the application if that stored value
' already equals the current minute, and FormClosing removes the value unless that early exit
' happened. LinkLabel3 checks the input, then probes each URL without following redirects before
' downloading it with My.Computer.Network.DownloadFile. Timer2 gives the optional pause between
' downloads, Timer3 follows font-size changes, and Form1 and Form60 supply the language, icon, DPI
' and theme state.
Imports System.IO
Imports System.Net

Public Class Form16
    ''' <summary>
    ''' Set to 1 by the first FormClosing run, so any later raise returns at once.
    ''' </summary>
    Dim closingOnce = 0

    ''' <summary>
    ''' lastFontArt records the applied font size (1 for 9 pt, 0 for 8 pt), so Timer3 only rebuilds
    ''' fonts when the setting crosses that line. lastTS0 becomes 1 only when Load exits because of
    ''' a matching timestamp.
    ''' </summary>
    Dim lastFontArt, lastTS0
    ''' <summary>
    ''' The last hh:mm that Timer1 wrote, so the setting is written only when the minute changes.
    ''' </summary>
    Dim lastTS As String
    ''' <summary>
    ''' startUp keeps CheckBox1's info message quiet while Load sets the box from settings.
    ''' quitting, set on close, ends both the pause wait and the download loop.
    ''' </summary>
    Dim startUp = 1, quitting = 0
    ''' <summary>
    ''' Folder for the temporary URL file; the value already ends in a backslash and the temp path
    ''' adds another.
    ''' </summary>
    Dim WorkDir As String = FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\"

    Private Sub Form16_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next
        ' Under Mono Application.Exit raises FormClosing again; the close runs once.
        If closingOnce = 1 Then Exit Sub
        closingOnce = 1

        Timer1.Enabled = False
        Timer3.Enabled = False
        quitting = 1
        ' After an early exit from Load, the stored timestamp is left in place rather than
        ' removed.
        If lastTS0 = 1 Then GoTo lastTSAusnahme

        ' Removing the timestamp lets the next Load go ahead even within the same minute.
        DeleteSetting("Operation Center x64 Platform", "Timestamp", "download")

lastTSAusnahme:

        Application.Exit()

    End Sub

    Private Sub Form16_Load(sender As Object, e As EventArgs) Handles Me.Load
        On Error Resume Next

        ' TimeString is "HH:mm:ss", so the first five characters give "HH:mm". If the stored value
        ' is "14:07" and the time is 14:07:30, the application exits; from 14:08 on, a value that
        ' has not been refreshed no longer matches.
        If GetSetting("Operation Center x64 Platform", "Timestamp", "download") = Strings.Left(TimeString, 5) Then
            lastTS0 = 1
            Application.Exit()
            Exit Sub
        End If

        Me.Icon = Form1.Icon

        Dim Desktop, defaultDir As String
        Dim countFolder, zeichenKette As Integer

        Desktop = ""
        defaultDir = ""
        countFolder = 0

        ' Takes MyDocuments up to its third backslash and appends "Downloads\", so
        ' "C:\Users\Name\Documents" gives "C:\Users\Name\Downloads\". With fewer than three
        ' backslashes, the default stays empty.
        For zeichenKette = 1 To Len(FileIO.SpecialDirectories.MyDocuments) Step 1
            If Strings.Right(Strings.Left(FileIO.SpecialDirectories.MyDocuments, zeichenKette), 1) = "\" Then
                countFolder = countFolder + 1
                If countFolder = 3 Then
                    Desktop = Strings.Left(FileIO.SpecialDirectories.MyDocuments, zeichenKette) & "Downloads\"
                    Exit For
                End If
            End If
        Next

        defaultDir = Desktop

        Me.TextBox2.Text = GetSetting("Operation Center x64 Platform", "Temporary", "Download_Pfad", defaultDir)

        ' A stored folder that no longer exists falls back to the derived Downloads folder.
        If Not IO.Directory.Exists(Me.TextBox2.Text) Then Me.TextBox2.Text = defaultDir
        If GetSetting("Operation Center x64 Platform", "Settings", "Download_NoCaching", 0) = 1 Then Me.CheckBox1.Checked = True
        If GetSetting("Operation Center x64 Platform", "Settings", "Download_Pause", 0) = 1 Then Me.CheckBox2.Checked = True

        ' The same rule as in Timer3: 9 or more gives 9 pt and anything else gives 8 pt, and
        ' lastFontArt records the choice.
        If CDbl(GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8)) >= 9 Then
            Me.TextBox1.Font = New Font(Me.TextBox1.Font.Name, 9)
            Me.ListView1.Font = New Font(Me.ListView1.Font.Name, 9)
            lastFontArt = 1
        Else
            Me.TextBox1.Font = New Font(Me.TextBox1.Font.Name, 8)
            Me.ListView1.Font = New Font(Me.ListView1.Font.Name, 8)
            lastFontArt = 0
        End If

        ' dpiMeasure.Width is treated as a percentage, so 150 widens both list columns by a factor
        ' of 1.5; 100 or less leaves them unchanged.
        If Form1.dpiMeasure.Width > 100 Then
            For count = 0 To 1
                Me.ListView1.Columns(count).Width = Me.ListView1.Columns(count).Width * (Form1.dpiMeasure.Width / 100)
            Next
        End If

        ' Language "1" switches all captions to English; otherwise the designer texts stay.
        If Form1.lang.Text = "1" Then

            Me.Text = "Download Manager"
            Me.Button2.Text = "Done"
            Me.Label1.Text = "Enter up to twenty URLs (one URL per line):"
            Me.Label2.Text = "Destination folder:"
            Me.Label3.Text = "20 URLs maximum"
            Me.CheckBox1.Text = "Try to prevent caching"
            Me.CheckBox2.Text = "Pause 30 seconds after each download"
            Me.Label4.Text = "Your downloads:"
            Me.LinkLabel1.Text = "select"
            Me.LinkLabel3.Text = "Begin download"
            ' Label3's width changes with its new text, so it is right-aligned again against
            ' Step1.
            Me.Label3.Left = Me.Step1.Width - Me.Label3.Width

        End If

        If Form60.isOn.Text = "1" Then

            Me.BackColor = Form60.BackColor
            Me.LinkLabel1.ActiveLinkColor = Color.FromArgb(224, 224, 255)
            Me.LinkLabel1.VisitedLinkColor = Color.FromArgb(224, 224, 255)
            Me.LinkLabel1.LinkColor = Color.FromArgb(224, 224, 255)
            Me.LinkLabel3.ActiveLinkColor = Color.FromArgb(224, 224, 255)
            Me.LinkLabel3.VisitedLinkColor = Color.FromArgb(224, 224, 255)
            Me.LinkLabel3.LinkColor = Color.FromArgb(224, 224, 255)

        End If

        Me.Opacity = 1
        ' Calling the tick handler directly writes the timestamp at once rather than at the first
        ' timer tick.
        Timer1_Tick(Me, e)
        Me.Timer1.Enabled = True
        Me.Timer3.Enabled = True
        ' Cleared only after the checkboxes hold their stored states, so only later user clicks
        ' reach CheckBox1's handler.
        startUp = 0

    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        On Error Resume Next

        ' Only left clicks act; other buttons leave everything unchanged.
        If e.Button <> MouseButtons.Left Then Exit Sub

        If Form1.lang.Text = "1" Then
            Me.FolderBrowserDialog1.Description = "Select a destination folder:"
        Else
            Me.FolderBrowserDialog1.Description = "Wählen Sie einen Ziel-Ordner aus:"
        End If

        If My.Computer.FileSystem.DirectoryExists(Me.TextBox2.Text) Then
            Me.FolderBrowserDialog1.SelectedPath = Me.TextBox2.Text
        Else
            Me.FolderBrowserDialog1.SelectedPath = FileIO.SpecialDirectories.Desktop
        End If

10:

        ' Cancelling the dialog keeps the current folder.
        If Not Me.FolderBrowserDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then Exit Sub
        Dim newFolder As String = Me.FolderBrowserDialog1.SelectedPath
        ' The trailing backslash lets a file name be appended directly to form the target path.
        If Not Strings.Right(newFolder, 1) = "\" Then newFolder = newFolder & "\"

        ' Passes the drive part, e.g. "D:"; the answer comes back through Form1.isOptical.Text.
        Form1.checkIfOptical(Strings.Left(newFolder, 2))

        If Form1.isOptical.Text = "1" Then

            If Form1.lang.Text = "1" Then
                MsgBox("The selected drive is read-only.", MsgBoxStyle.Critical, Me.Text)
            Else
                MsgBox("Das ausgewählte Laufwerk kann nicht beschrieben werden.", MsgBoxStyle.Critical, Me.Text)
            End If

            ' Reopens the dialog until a writable folder is chosen or the dialog is cancelled.
            GoTo 10
        End If

        Me.TextBox2.Text = newFolder

    End Sub

    Private Sub LinkLabel3_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked
        On Error Resume Next

        If e.Button <> MouseButtons.Left Then Exit Sub

        If Me.TextBox1.Text = "" Then

            If Form1.lang.Text = "1" Then
                MsgBox("You must specify at least one URL.", MsgBoxStyle.Information, Me.Text)
            Else
                MsgBox("Sie müssen mindestens eine URL angeben.", MsgBoxStyle.Information, Me.Text)
            End If

            Exit Sub
        End If

        Dim userCancel, count1, count2 As Integer

        userCancel = 0

        Dim Konto As String = Me.TextBox1.Text
        Dim str() As String = Konto.Split(vbNewLine)

        Dim doublicated As Integer

        doublicated = 0

        For count1 = 0 To str.Count - 1

            ' Removes whatever CR or LF the split leaves on a piece, so equal lines compare equal.
            str(count1) = str(count1).Replace(vbCr, "")
            str(count1) = str(count1).Replace(vbLf, "")
            str(count1) = str(count1).Replace("http://", "")

            If LCase(Strings.Left(str(count1), 6)) = "ftp://" Then

                If Form1.lang.Text = "1" Then
                    MsgBox("The FTP protocol is not supported by this function.", MsgBoxStyle.Information, Me.Text)
                Else
                    MsgBox("Das FTP-Protokoll wird von dieser Funktion nicht unterstützt.", MsgBoxStyle.Information, Me.Text)
                End If

                Exit Sub

            End If

        Next

        ' Compares every pair of different positions, ignoring blank lines; one repeated URL sets
        ' the flag and the batch is refused.
        For count1 = 0 To str.Count - 1

            For count2 = 0 To str.Count - 1

                If count1 <> count2 Then

                    If Len(str(count1)) > 0 And Len(str(count2)) > 0 Then

                        If str(count1) = str(count2) Then doublicated = 1

                    End If

                End If

            Next count2

        Next count1

        If doublicated = 1 Then

            If Form1.lang.Text = "1" Then
                MsgBox("At least one URL was specified twice. Remove duplicate URLs and try again.", MsgBoxStyle.Information, Me.Text)
            Else
                MsgBox("Mindestens eine URL wurde doppelt angegeben. Entfernen Sie doppelte URLs und wiederholen Sie den Vorgang.", MsgBoxStyle.Information, Me.Text)
            End If

            Exit Sub
        End If

        Dim loc2 As String, antwort

        loc2 = Me.TextBox2.Text

        If Not Strings.Right(loc2, 1) = "\" Then loc2 = loc2 & "\"

        ' Dir returns the first matching name, including read-only, hidden and system files, so
        ' any non-empty result means the folder is not empty.
        Dim search As String = Dir(loc2 & "*.*", FileAttribute.ReadOnly + FileAttribute.Hidden + FileAttribute.System)

        If Len(search) > 0 Then

            If Form1.lang.Text = "1" Then
                antwort = MsgBox("The selected folder already contains files. Existing files with the same name will be overwritten. Do you want to continue?", vbQuestion + vbYesNo, Me.Text)
                If antwort = vbNo Then Exit Sub
            Else
                antwort = MsgBox("Der ausgewählte Ziel-Ordner enthält bereits Dateien. Etwaige vorhandene Dateien mit gleichem Namen werden überschrieben. Möchten Sie fortfahren?", vbQuestion + vbYesNo, Me.Text)
                If antwort = vbNo Then Exit Sub
            End If

        End If

        Form1.startExtSignals()

        SaveSetting("Operation Center x64 Platform", "Temporary", Me.TextBox2.Text, loc2)

        Me.Cursor = Cursors.AppStarting

        Me.Step1.Visible = False
        Me.Step2.Visible = True
        Me.Panel1.Visible = True

        ' The checkbox choices are saved before the loop because the pause check reads the stored
        ' setting, not CheckBox2 itself.
        If Me.CheckBox1.Checked = True Then

            SaveSetting("Operation Center x64 Platform", "Settings", "Download_NoCaching", 1)

        Else

            DeleteSetting("Operation Center x64 Platform", "Settings", "Download_NoCaching")

        End If

        If Me.CheckBox2.Checked = True Then

            SaveSetting("Operation Center x64 Platform", "Settings", "Download_Pause", 1)

        Else

            DeleteSetting("Operation Center x64 Platform", "Settings", "Download_Pause")

        End If

        SaveSetting("Operation Center x64 Platform", "Temporary", "Download_Pfad", Me.TextBox2.Text)

        Dim arrayEntries As Integer
        ' Indexes 1 to 20 hold the URLs; index 0 stays unused.
        Dim dnDummy(20) As String

        arrayEntries = 0

        ' The text goes through a temp file so LineInput can read it line by line. Blank lines are
        ' skipped, so up to 20 URLs are read and URL n stands in row n - 1.
        FileOpen(1, WorkDir & "\~download.tmp", OpenMode.Output)
        PrintLine(1, Me.TextBox1.Text)
        FileClose(1)

        Me.ListView1.Items.Clear()
        FileOpen(1, WorkDir & "\~download.tmp", OpenMode.Input)

        For count = 1 To 20
            Do
                ' Exit For here leaves the outer For as well, so at end of file the remaining
                ' slots stay empty.
                If EOF(1) Then Exit For
                dnDummy(count) = LineInput(1)
            Loop While dnDummy(count) = ""

            If dnDummy(count) = "" Then
            Else

                If LCase(Strings.Left(dnDummy(count), 6)) = "ftp://" Or LCase(Strings.Left(dnDummy(count), 7)) = "http://" Or LCase(Strings.Left(dnDummy(count), 8)) = "https://" Then
                Else
                    dnDummy(count) = "http://" & dnDummy(count)
                End If

                If Form1.lang.Text = "1" Then
                    Me.ListView1.Items.Add(New ListViewItem(New String() {dnDummy(count), "pending"}))
                Else
                    Me.ListView1.Items.Add(New ListViewItem(New String() {dnDummy(count), "ausstehend"}))
                End If

                arrayEntries = arrayEntries + 1

            End If

        Next

        FileClose(1)
        ' The temp file is deleted once the lines are in dnDummy.
        IO.File.SetAttributes(WorkDir & "\~download.tmp", FileAttribute.Normal)
        My.Computer.FileSystem.DeleteFile(WorkDir & "\~download.tmp")

        Dim zeit1, count3, noDownload As Integer
        Dim usefulString As String

        noDownload = 0
        count3 = 0

        ' The slots are filled without gaps, so slot zeit1 always matches list row zeit1 - 1.
        For zeit1 = 1 To 20

            If dnDummy(zeit1) = "" Then
            Else

                ' count3 becomes 1 only after the first download starts, so the pause comes before
                ' the second and each later download. Turning Timer2 off and on restarts its
                ' interval. Timer2_Tick disables the timer, which ends the wait. DoEvents keeps
                ' the form responsive, and closing the form also ends the wait.
                If GetSetting("Operation Center x64 Platform", "Settings", "Download_Pause", 0) = 1 And count3 = 1 Then

                    Timer2.Enabled = False
                    Timer2.Enabled = True

                    Do
                        Application.DoEvents()
                        If Timer2.Enabled = False Then Exit Do
                    Loop Until quitting = 1

                End If

                If quitting = 1 Then Exit Sub

                usefulString = ""

                For count = Len(dnDummy(zeit1)) To 1 Step -1

                    If Strings.Right(Strings.Left(dnDummy(zeit1), count), 1) = "/" Then

                        usefulString = Strings.Right(dnDummy(zeit1), Len(dnDummy(zeit1)) - count)
                        Exit For

                    End If

                Next

5:

                count3 = 1

                If Form1.lang.Text = "1" Then
                    Me.ListView1.Items(zeit1 - 1).SubItems.Item(1).Text = "Download in progress"
                Else
                    Me.ListView1.Items(zeit1 - 1).SubItems.Item(1).Text = "Download läuft"
                End If

                Me.Refresh()

                Dim MyDrives() As System.IO.DriveInfo
                Dim MyDrive As System.IO.DriveInfo
                Dim freeSpace As Long = 0
                ' Finds the destination drive by comparing the first two characters
                ' case-insensitively, e.g. "C:" with "c:\...". The batch stops only when the free
                ' space is exactly zero.
                MyDrives = System.IO.DriveInfo.GetDrives

                For Each MyDrive In MyDrives
                    If LCase(Strings.Left(MyDrive.ToString, 2)) = LCase(Strings.Left(Me.TextBox2.Text, 2)) Then
                        freeSpace = MyDrive.TotalFreeSpace
                        If freeSpace = 0 Then

                            If userCancel = 0 Then Form1.extSignalAuswertung(0)

                            If Form1.lang.Text = "1" Then
                                MsgBox("The destination drive does not have enough space", MsgBoxStyle.Critical, Me.Text)
                            Else
                                MsgBox("Das Ziellaufwerk verfügt nicht über ausreichend Speicherplatz.", MsgBoxStyle.Critical, Me.Text)
                            End If

                            Me.Panel1.Visible = False
                            Me.Step2.Visible = False
                            Me.Step1.Visible = True
                            Exit Sub

                        End If
                    End If
                Next

                ' From now on, pressing Enter triggers Button2.
                Me.AcceptButton = Me.Button2

                Dim URLZusatz As String = ""

                ' The number is built from weighted date and time fields, so it changes with the
                ' time. It is added after "?" to both the probe URL and the download URL.
                If Me.CheckBox1.Checked = True Then URLZusatz = "?nocaching_parameter=" & ((Now.Second * 16) + (Now.Millisecond * 32) + (Now.Minute * 64) + (Now.Hour * 128) + (Now.Day * 256) + (Now.Year * 512) + (Now.Month * 1024)).ToString

                ' Clears attributes such as read-only on an existing target so it can be
                ' overwritten; when no such file exists, the error is passed over.
                IO.File.SetAttributes(Me.TextBox2.Text & usefulString, FileAttribute.Normal)

                Dim request As HttpWebRequest
                Dim response As HttpWebResponse
                request = WebRequest.Create(dnDummy(zeit1) & URLZusatz)
                ' With redirects turned off, the probe's own status shows whether the server
                ' answers directly.
                request.AllowAutoRedirect = False
                Err.Clear()
                response = request.GetResponse

                response.Close()

                ' The status code converts to its number text, so a status starting with "30" (a
                ' redirect) or exactly 404 marks the row as failed without a download.
                If Strings.Left(response.StatusCode, 2) = "30" Or Strings.Left(response.StatusCode, 3) = "404" Then

                    request = Nothing
                    response = Nothing

                    If Form1.lang.Text = "1" Then
                        ListView1.Items(zeit1 - 1).SubItems(1).Text = "failed"
                    Else
                        ListView1.Items(zeit1 - 1).SubItems(1).Text = "fehlgeschlagen"
                    End If

                    noDownload = 1

                Else

                    request = Nothing
                    response = Nothing

                    Dim longerTimeout As Integer = 10000
                    ' Longer_Timeout 1 gives 20000 ms, 2 gives 40000 ms, and any other value keeps
                    ' 10000 ms.
                    If CDbl(GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 0)) = 1 Then longerTimeout = 20000
                    If CDbl(GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 0)) = 2 Then longerTimeout = 40000

                    ' Shows the progress dialog and overwrites an existing file of the same name. Its
                    ' cancel button raises OperationCanceledException.
                    Err.Clear()
                    My.Computer.Network.DownloadFile(dnDummy(zeit1) & URLZusatz, Me.TextBox2.Text & usefulString, "", "", True, longerTimeout, True, FileIO.UICancelOption.ThrowException)
                    If TypeOf Err.GetException() Is OperationCanceledException Then userCancel = 1
                    ' Where the progress window cannot be built (Mono), the file is fetched without it.
                    If Err.Number <> 0 And userCancel = 0 Then Err.Clear() : My.Computer.Network.DownloadFile(dnDummy(zeit1) & URLZusatz, Me.TextBox2.Text & usefulString, "", "", False, longerTimeout, True)

                    ' A cancel jumps to label 20, skipping the remaining URLs and the final
                    ' summary.
                    If userCancel = 1 Then

                        If Form1.lang.Text = "1" Then
                            ListView1.Items(zeit1 - 1).SubItems(1).Text = "cancelled"
                        Else
                            ListView1.Items(zeit1 - 1).SubItems(1).Text = "abgebrochen"
                        End If

                        GoTo 20
                    End If

                    ' Success needs a download without error and the target file afterwards; an
                    ' older file of the same name alone is no success.
                    If Err.Number = 0 And My.Computer.FileSystem.FileExists(Me.TextBox2.Text & usefulString) Then

                        If Form1.lang.Text = "1" Then
                            ListView1.Items(zeit1 - 1).SubItems(1).Text = "completed"
                        Else
                            ListView1.Items(zeit1 - 1).SubItems(1).Text = "abgeschlossen"
                        End If

                    Else

                        If Form1.lang.Text = "1" Then
                            ListView1.Items(zeit1 - 1).SubItems(1).Text = "failed"
                        Else
                            ListView1.Items(zeit1 - 1).SubItems(1).Text = "fehlgeschlagen"
                        End If

                        noDownload = 1

                    End If

                End If

            End If

10:

            ' Closing the form during a download stops the loop before the next URL.
            If quitting = 1 Then Exit Sub

        Next

        Me.Cursor = Cursors.Arrow

        ' After any failure, the form reports it and returns to Step1 with the status list still
        ' filled. Only a fully successful run enables Button2. The outcome is passed to
        ' Form1.extSignalAuswertung unless the user cancelled.
        If noDownload = 1 Then

            If userCancel = 0 Then Form1.extSignalAuswertung(0)

            If Form1.lang.Text = "1" Then
                MsgBox("At least one download failed.", MsgBoxStyle.Critical, Me.Text)
            Else
                MsgBox("Mindestens ein Download ist fehlgeschlagen.", MsgBoxStyle.Critical, Me.Text)
            End If

        Else

            If userCancel = 0 Then Form1.extSignalAuswertung(1)

        End If

        If noDownload = 0 Then

            Me.Button2.Enabled = True

        Else

            Me.Panel1.Visible = False
            Me.Step2.Visible = False
            Me.Step1.Visible = True
            Me.AcceptButton = Nothing

        End If

        Exit Sub

20:

        ' Reached only through a user cancel; it restores Step1 without the success or failure
        ' summary.
        Me.Cursor = Cursors.Arrow

        If Form1.lang.Text = "1" Then
            MsgBox("Cancelled by user.", MsgBoxStyle.Critical, Me.Text)
        Else
            MsgBox("Abbruch durch Nutzer.", MsgBoxStyle.Critical, Me.Text)
        End If

        Me.Panel1.Visible = False
        Me.Step2.Visible = False
        Me.Step1.Visible = True

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next

        ' Closing runs FormClosing, which removes the timestamp and exits the application.
        Me.Close()

    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        On Error Resume Next

        ' Exits directly; FormClosing still runs once because of closingOnce.
        Application.Exit()

    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next

        ' Writes the setting only when the hh:mm part changes, not on every tick.
        If lastTS = Strings.Left(TimeString, 5) Then Exit Sub

        lastTS = Strings.Left(TimeString, 5)

        SaveSetting("Operation Center x64 Platform", "Timestamp", "download", lastTS)

    End Sub

    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged
        On Error Resume Next

        If startUp = 1 Then Exit Sub

        If Me.CheckBox1.Checked Then

            ' The server-support note is shown only once; the stored flag suppresses it
            ' afterwards.
            If GetSetting("Operation Center x64 Platform", "Settings", "Download_NoCaching_Info", 0) = 0 Then

                If Form1.lang.Text = "1" Then
                    MsgBox("Not all servers do support this feature. For more information, see help (F1).", MsgBoxStyle.Information, Me.Text)
                Else
                    MsgBox("Nicht alle Server unterstützen diese Funktion. Weitere Informationen erhalten Sie in der Hilfe (F1).", MsgBoxStyle.Information, Me.Text)
                End If

                SaveSetting("Operation Center x64 Platform", "Settings", "Download_NoCaching_Info", 1)

            End If

        End If

    End Sub

    Private Sub HelpToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HelpToolStripMenuItem.Click
        On Error Resume Next

        Me.Cursor = Cursors.WaitCursor
        ' Opens help by starting the companion executable with the /help17 switch.
        Shell(My.Application.Info.DirectoryPath & "\OC-all-CPUs-Ext.exe /help17", vbNormalFocus)
        Me.Cursor = Cursors.Arrow

    End Sub

    Private Sub Timer3_Tick(sender As Object, e As EventArgs) Handles Timer3.Tick
        On Error Resume Next

        ' Returns early when the stored size still matches the applied font, so fonts are rebuilt
        ' only after a change.
        If CDbl(GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8)) >= 9 And lastFontArt = 1 Then Exit Sub
        If CDbl(GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8)) = 8 And lastFontArt = 0 Then Exit Sub

        If CDbl(GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8)) >= 9 Then
            Me.TextBox1.Font = New Font(Me.TextBox1.Font.Name, 9)
            Me.ListView1.Font = New Font(Me.ListView1.Font.Name, 9)
            lastFontArt = 1
        Else
            Me.TextBox1.Font = New Font(Me.TextBox1.Font.Name, 8)
            Me.ListView1.Font = New Font(Me.ListView1.Font.Name, 8)
            lastFontArt = 0
        End If

    End Sub

    Private Sub AllToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AllToolStripMenuItem.Click
        On Error Resume Next

        ' Select All works only while the URL input step is visible.
        If Me.Step1.Visible = False Then Exit Sub
        Me.TextBox1.SelectAll()

    End Sub

    Private Sub ListView1_DoubleClick(sender As Object, e As EventArgs) Handles ListView1.DoubleClick
        On Error Resume Next

        Me.Cursor = Cursors.WaitCursor
        Dim u As String
        u = ""

        ' Takes the file name after the last "/" of the selected URL and opens it in Explorer from
        ' the destination folder; quotes are removed so they cannot break the quoted argument.
        For count = Len(ListView1.SelectedItems.Item(0).Text) To 1 Step -1

            If Strings.Right(Strings.Left(ListView1.SelectedItems.Item(0).Text, count), 1) = "/" Then

                u = Strings.Right(ListView1.SelectedItems.Item(0).Text, Len(ListView1.SelectedItems.Item(0).Text) - count)
                Exit For

            End If

        Next
5:

        u = u.Replace("""", "")
        Shell("explorer " & Chr(34) & TextBox2.Text & u & Chr(34), vbNormalFocus)
        Me.Cursor = Cursors.Arrow

    End Sub

    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        On Error Resume Next
        ' Counts lines on a copy in countURLs with doubled line breaks collapsed once, so "a" +
        ' blank line + "b" counts as two lines. More than 20 lines shows the limit label.
        countURLs.Text = TextBox1.Text
        countURLs.Text = countURLs.Text.Replace(vbNewLine & vbNewLine, vbNewLine)
        If countURLs.Lines.Count > 20 Then
            Me.Label3.Visible = True
            Me.Label4.Visible = True
        Else
            Me.Label3.Visible = False
            Me.Label4.Visible = False
        End If
    End Sub

    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        On Error Resume Next
        ' Turning the timer off is the signal that ends the pause wait in the download loop.
        Me.Timer2.Enabled = False
    End Sub

End Class
