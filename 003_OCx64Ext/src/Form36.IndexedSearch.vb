' Implements the indexed file search view of the form: Label15 switches the panel into search
' mode, and edits to TextBox5 or the option check boxes restart Timer4 as a debounce. When Timer4
' fires, it reads the index file "~indexedsearch.tmp" in WorkDir as directory and file-name line
' pairs and fills ListView1 with the files that match and still exist. The flag abbruchIndex is
' shared by these handlers: they set it to 1 to stop a search loop in progress, and Timer4_Tick
' resets it to 0 before scanning. While the search runs, ProgressBar1 is visible and blocks the
' tab switch and the context menu, and Timer5 hides the bar again afterwards. The remaining
' handlers sync the two hidden-file check boxes, write bookmark files, and add a OneDrive path to
' ComboBox1.
Imports System.ComponentModel
Imports System.IO
Imports System.Management
Imports System.Net.WebRequestMethods
Imports System.Runtime.InteropServices
Imports System.Security.Principal
Imports System.Speech
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.ToolBar
Imports Microsoft.VisualBasic.Devices
Imports Microsoft.VisualBasic.FileIO
Imports Microsoft.Win32

Partial Public Class Form36
    Inherits System.Windows.Forms.Form

    Private Sub Label15_MouseDown(sender As Object, e As MouseEventArgs) Handles Label15.MouseDown
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' A visible progress bar means a search loop is still running, so the mode switch is
            ' refused until it ends.
            If ProgressBar1.Visible = True Then
                Exit Sub
            End If

            ' When the stored Boot value equals this exact string, the search view is not opened
            ' at all; only the unavailability message is shown, and possibly an upgrade page.
            If GetSetting("Operation Center x64 Platform", "Boot", "$$$", "6400000008020400000000000103a_00000000ccccc813000000000007800") = "6400000008020400800000000105a_00000000cccdc813000000550007800" Then
                Randomize(Now.Millisecond + Now.Second + Now.Day + Now.Hour)
                ' trueID falls between 2000000000 and 2999999999, so its string always has ten
                ' digits.
                Dim trueID As Long = 2000000000 + Fix(Rnd() * 1000000000)
                ' Takes the third digit of trueID, then its last digit, then a literal "1". For
                ' example, 2345678901 gives "4", "1" and "1", so the value is 411, and the next
                ' line makes it 426.
                Dim trueUpdateCode = Int(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(trueID.ToString(), 3), 1) & Microsoft.VisualBasic.Right(trueID.ToString(), 1) & "1")
                trueUpdateCode += 15
                If GetSetting("Operation Center x64 Platform", "Boot", "Language", "") = "EN" Then
                    MsgBox("This function is not available in the SE version.", MsgBoxStyle.Information, "Show Photos")
                    ' A Longer_Timeout value of 9 suppresses opening the browser, leaving only the
                    ' message box.
                    If GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 0) = 9 Then
                        Exit Sub
                    End If
                    Me.Cursor = Cursors.WaitCursor()
                    ' Uses explorer to open the page with the random ID and the derived code as
                    ' query parameters.
                    Shell("explorer ""https://www.vendor.example/operationcenter/upgradeoffer.php?update=" & trueID.ToString & "&sec=" & trueUpdateCode.ToString & """", AppWinStyle.NormalFocus)
                    Me.Cursor = Cursors.Arrow()
                Else
                    MsgBox("Diese Funktion ist in der SE-Version nicht verfügbar.", MsgBoxStyle.Information, "Fotoverwaltung")
                    If GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 0) = 9 Then
                        Exit Sub
                    End If
                    Me.Cursor = Cursors.WaitCursor()
                    Shell("explorer ""https://www.vendor.example/operationcenter/upgradeangebot.php?update=" & trueID.ToString & "&sec=" & trueUpdateCode.ToString & """", AppWinStyle.NormalFocus)
                    Me.Cursor = Cursors.Arrow()
                End If
                Exit Sub
            End If

            ÖffnenmitToolStripMenuItem.Visible = True
            KopierenToolStripMenuItem.Visible = True
            LöschenToolStripMenuItem.Visible = True
            UmbenennenToolStripMenuItem.Visible = True
            VerknüpfungAufDemDesktopErstellenToolStripMenuItem.Visible = False
            AnwendungAlsLesezeichenSpeichernToolStripMenuItem.Visible = False
            infoPanel.Visible = False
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
            ' Resets the tab labels to the panel colour and highlights only Label15 as the active
            ' tab.
            Label1.BackColor = Panel1.BackColor
            Label2.BackColor = Panel1.BackColor
            Label13.BackColor = Panel1.BackColor
            Label15.BackColor = activeColor
            indexPanel.Enabled = True

            ListView1.Items.Clear()
            ListView1.Visible = False
            searchBackground.Visible = True
            ' Sizes Panel1 to 2.8 times the reduced height, so that it holds the search controls.
            Panel1.Height = CInt(Fix(heightReduced.Height * 2.8))
            ListView1.Columns(0).Width = oldCol0Width
            makeFieldsVisible()
            AcceptButton = Button2
            ' Switching off and on restarts Timer4's interval, so the previous search term is
            ' searched again shortly after the view opens.
            search3()
            If Len(TextBox5.Text) > 0 Then
                Timer4.Enabled = False
                Timer4.Enabled = True
            End If
        End If
    End Sub

    Private Sub Timer4_Tick(sender As Object, e As EventArgs) Handles Timer4.Tick
        On Error Resume Next
        ' Stops the timer first, so that each restart triggers exactly one search run.
        Timer4.Enabled = False

        If TextBox5.Text = "" Then
            Exit Sub
        End If

        Me.Cursor = Cursors.AppStarting
        Dim fastRead = 0
        If GetSetting("Operation Center x64 Platform", "Settings", "Fast_read", 0) = 1 Then
            fastRead = 1
        End If
        Dim fullDate = 0
        If GetSetting("Operation Center x64 Platform", "Settings", "Full_Date", 0) = 1 Then
            fullDate = 1
        End If

        If CheckBox3.Checked = True Then
            ' Saves the prefix and folder options as registry settings, storing them only when
            ' checked and deleting them otherwise.
            SaveSetting("Operation Center x64 Platform", "Settings", "Indexed_Search_begin", 1)
        Else
            DeleteSetting("Operation Center x64 Platform", "Settings", "Indexed_Search_begin")
        End If
        If CheckBox4.Checked = True Then
            SaveSetting("Operation Center x64 Platform", "Settings", "Indexed_Search_Folders", 1)
        Else
            DeleteSetting("Operation Center x64 Platform", "Settings", "Indexed_Search_Folders")
        End If

        searchBackground.Visible = False
        ListView1.Visible = True


        Dim foundDir As String
        Dim foundFile As String
        Dim foundIcon As Icon
        Dim UpdateCode As Object
        Dim foundSize As String
        Dim foundSizeSO As String
        Dim foundModified As String
        Dim foundDateSO As String
        Dim counter = 0

        ' The first pass only counts the directory and file-name line pairs, to set
        ' ProgressBar1.Maximum before the second pass advances the bar once per pair.
        FileOpen(9, WorkDir & "~indexedsearch.tmp", OpenMode.Input)
        While Not EOF(9)
            foundDir = LineInput(9)
            foundFile = LineInput(9)
            counter = counter + 1
        End While
        FileClose(9)
        ProgressBar1.Maximum = counter
        ProgressBar1.Value = 0

        Timer5.Enabled = False
        Label17.Visible = False
        ProgressBar1.Visible = True
        Me.Refresh()

        ListView1.Items.Clear()
        ListView1.View = View.Details
        ' Scrolling stays off while items are being added and is switched back on once the loop
        ' ends.
        ListView1.Scrollable = False
        ' Icons are sized relative to Form1's measure; for example, a height of 24 gives 20 by 20
        ' pixels.
        ImageList1.ImageSize = New Size(CInt(Fix(Form1.iconSizeMeasure.Height / 1.2)), CInt(Fix(Form1.iconSizeMeasure.Height / 1.2)))
        ' The "Datei" image is the generic icon, used for files without an extension and for every
        ' file in fast-read mode.
        foundIcon = Icon.ExtractAssociatedIcon(My.Application.Info.DirectoryPath & "\File_ext")
        ImageList1.Images.Add("Datei", foundIcon)

        ' Holds milliseconds since a fixed date; only the difference between two readings matters
        ' here.
        Dim lastTime As Double = (DateTime.UtcNow - New DateTime(2016, 1, 1)).TotalMilliseconds
        Dim foundAddFlag As Object
        ' Cleared before the scan; a handler run during DoEvents sets it to 1, and the loop then
        ' jumps to label 50.
        abbruchIndex = 0
        counter = 0
        FileOpen(9, WorkDir & "~indexedsearch.tmp", OpenMode.Input)
        While Not EOF(9)
            foundDir = LineInput(9)
            foundFile = LineInput(9)
            counter = counter + 1
            ProgressBar1.Value = counter
            ' Yields to the message loop at most once per second, which keeps the UI responsive
            ' and lets typing or option changes abort the scan.
            If lastTime + 1000 <= (DateTime.UtcNow - New DateTime(2016, 1, 1)).TotalMilliseconds Then
                My.Application.DoEvents()
                lastTime = (DateTime.UtcNow - New DateTime(2016, 1, 1)).TotalMilliseconds
            End If
            If abbruchIndex = 1 Then
                GoTo 50
            End If

            foundAddFlag = 0

            '#########################################################################################################################################################
            'Funktion 1 = Suchbegriff in Anführungszeichen=identischen Dateinamen suchen...
            '######################################################################################################################################################
            Dim aFiles As FileInfo
            Dim fileExt As String
            Dim totalSize As String
            Dim position3 As Integer
            Dim foundModifiedSortierung As String
            ' A term starting with a quote, or ending in "*" without a leading "*", is a prefix
            ' match on the file name after quotes and stars are removed. For example, "rep*
            ' matches Report.txt but not MyReport.txt.
            If Microsoft.VisualBasic.Left(TextBox5.Text, 1) = Chr(34) Or (Microsoft.VisualBasic.Right(TextBox5.Text, 1) = "*" And Microsoft.VisualBasic.Left(TextBox5.Text, 1) <> "*") Then
                If LCase(Microsoft.VisualBasic.Left(foundFile, Len(TextBox5.Text.Replace(Chr(34), "").Replace("*", "")))) = LCase(TextBox5.Text.Replace(Chr(34), "").Replace("*", "")) Then
                    foundAddFlag = 1
                End If
                '######################################################################################################################################################
                'Funktion 2 = identischen Begriff in den Datei- UND Ordnernamen suchen...
                '######################################################################################################################################################
            ElseIf CheckBox3.Checked = True Then
                If CheckBox4.Checked = True Then
                    ' The leading space lets a term that starts with a space match at the very
                    ' beginning of the path.
                    If InStr(" " & LCase(foundDir & foundFile), LCase(TextBox5.Text.Replace(Chr(34), "").Replace("*", "")), CompareMethod.Text) > 0 Then
                        foundAddFlag = 1
                    End If
                Else
                    If LCase(Microsoft.VisualBasic.Left(foundFile, Len(TextBox5.Text.Replace(Chr(34), "").Replace("*", "")))) = LCase(TextBox5.Text.Replace(Chr(34), "").Replace("*", "")) Then
                        foundAddFlag = 1
                    End If
                End If
            ElseIf CheckBox4.Checked = True Then
                If InStr(" " & LCase(foundDir & foundFile), LCase(TextBox5.Text.Replace(Chr(34), "").Replace("*", "")), CompareMethod.Text) > 0 Then
                    foundAddFlag = 1
                End If
            Else
                ' The default search is a case-insensitive substring match on the file name only.
                If InStr(" " & LCase(foundFile), LCase(TextBox5.Text.Replace(Chr(34), "").Replace("*", "")), CompareMethod.Text) > 0 Then
                    foundAddFlag = 1
                End If
            End If

            If foundAddFlag = 1 Then
                ' Index entries can be stale, so a match is dropped if the file no longer exists;
                ' GetAttributes then fails and On Error Resume Next skips it with the flag already
                ' 0.
                If My.Computer.FileSystem.FileExists(foundDir & foundFile) = False Then
                    foundAddFlag = 0
                End If
                ' Hidden files are dropped unless CheckBox5 is checked.
                If CheckBox5.Checked = False Then
                    If (System.IO.File.GetAttributes(foundDir & foundFile) And FileAttributes.Hidden) = FileAttributes.Hidden Then
                        foundAddFlag = 0
                    End If
                End If
            End If
            If foundAddFlag = 1 Then

                aFiles = My.Computer.FileSystem.GetFileInfo(foundDir & foundFile)
                ' Builds the type column from the extension without its dot, for example ".pdf"
                ' gives "PDF file" or "PDF-Datei". A file without an extension is just "File" or
                ' "Datei".
                If aFiles.Extension = "" Then
                    If Form1.lang.Text = "1" Then
                        fileExt = "File"
                    Else
                        fileExt = "Datei"
                    End If
                Else
                    If Form1.lang.Text = "1" Then
                        fileExt = UCase(Microsoft.VisualBasic.Right(aFiles.Extension, Len(aFiles.Extension) - 1)) & " file"
                    Else
                        fileExt = UCase(Microsoft.VisualBasic.Right(aFiles.Extension, Len(aFiles.Extension) - 1)) & "-Datei"
                    End If
                End If

                ' A few common types get friendlier names in the chosen language.
                If Form1.lang.Text = "1" Then
                    If fileExt = "TXT file" Then
                        fileExt = "Text file"
                    End If
                    If fileExt = "EXE file" Then
                        fileExt = "Application"
                    End If
                    If fileExt = "LNK file" Then
                        fileExt = "Shortcut"
                    End If
                Else
                    If fileExt = "TXT-Datei" Then
                        fileExt = "Textdatei"
                    End If
                    If fileExt = "EXE-Datei" Then
                        fileExt = "Anwendung"
                    End If
                    If fileExt = "LNK-Datei" Then
                        fileExt = "Verknüpfung"
                    End If
                End If

                totalSize = aFiles.Length.ToString()

                For position3 = 1 To 20 - Len(totalSize)
                    totalSize = "0" & totalSize
                Next

                ' The displayed size uses group separators, for example 1234567 becomes
                ' "1,234,567" under an English culture.
                foundSize = aFiles.Length.ToString("n0")

                UpdateCode = 0

                ' The size is zero-padded to 20 digits so that text sorting follows numeric order,
                ' for example 1234 gives "00000000000000001234".
                foundSizeSO = aFiles.Length.ToString("D20")
                foundDateSO = FormatDateTime(aFiles.LastWriteTime, DateFormat.ShortDate) & " " & FormatDateTime(aFiles.LastWriteTime, DateFormat.ShortTime)
                ' With Full_Date set, the date part is built from the fixed pattern instead of the
                ' culture's short date.
                If fullDate = 1 Then
                    foundDateSO = aFiles.LastWriteTime.ToString("dd/MM/yyyy") & " " & FormatDateTime(aFiles.LastWriteTime, DateFormat.ShortTime)
                End If
                ' The year-first timestamp sorts chronologically as text, for example
                ' "20240131093000".
                foundModifiedSortierung = aFiles.LastWriteTime.ToString("yyyyMMddHHmmss")

                ' Icons are cached per lower-case extension, so the associated icon is extracted
                ' only from the first file of each type.
                If ImageList1.Images.ContainsKey(aFiles.Extension.ToLower) = False Then
                    foundIcon = Icon.ExtractAssociatedIcon(aFiles.FullName)
                    ImageList1.Images.Add(aFiles.Extension.ToLower, foundIcon)
                End If
                If fastRead = 1 Then
                    ' Column order: name, directory, size, type, date, the modified-date value,
                    ' the sort key for size, the sort key for date, and an empty column.
                    ListView1.Items.Add(New ListViewItem(New String() {foundFile, foundDir, foundSize, fileExt, foundDateSO, foundModified, foundSizeSO, foundModifiedSortierung, ""}, "Datei"))
                Else
                    If aFiles.Extension = "" Then
                        ListView1.Items.Add(New ListViewItem(New String() {foundFile, foundDir, foundSize, fileExt, foundDateSO, foundModified, foundSizeSO, foundModifiedSortierung, ""}, "Datei"))
                    Else
                        ListView1.Items.Add(New ListViewItem(New String() {foundFile, foundDir, foundSize, fileExt, foundDateSO, foundModified, foundSizeSO, foundModifiedSortierung, ""}, aFiles.Extension.ToLower))
                    End If
                End If

            End If
        End While
50:
        FileClose(9)

        searchBackground.Visible = False
        ListView1.Visible = True

        ListView1.Scrollable = True

        ' Timer5 hides the progress bar after its interval, and the bar's visibility is what the
        ' other handlers check to tell a search is running.
        Timer5.Enabled = True
        LastColumnSO = 0
        Me.Cursor = Cursors.Arrow()
    End Sub

    Private Sub TextBox5_GotFocus(sender As Object, e As EventArgs) Handles TextBox5.GotFocus
        On Error Resume Next
        ' Selects the whole term on focus, so typing replaces it.
        TextBox5.SelectAll()
    End Sub

    Private Sub TextBox5_TextChanged(sender As Object, e As EventArgs) Handles TextBox5.TextChanged
        On Error Resume Next
        ' Aborts any scan in progress and restarts the debounce timer, so the search runs only
        ' once typing pauses for Timer4's interval.
        abbruchIndex = 1
        Timer4.Enabled = False
        Timer4.Enabled = True
    End Sub

    Private Sub LinkLabel3_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' Clears the stored index date before showing Form53, and once the dialog closes,
            ' reruns the current search against the index file.
            DeleteSetting("Operation Center x64 Platform", "Settings", "Search_Index_Date")
            Form53.initForm()
            Form53.Timer1.Enabled = True
            Form53.ShowDialog()
            TextBox5_TextChanged(Me, e)
        End If
    End Sub

    Private Sub CheckBox3_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox3.CheckedChanged
        On Error Resume Next
        abbruchIndex = 1
        Timer4.Enabled = False
        Timer4.Enabled = True
    End Sub

    Private Sub CheckBox4_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox4.CheckedChanged
        On Error Resume Next
        abbruchIndex = 1
        ' Folder-name search overrides prefix mode in Timer4_Tick, so CheckBox3 is disabled while
        ' CheckBox4 is checked.
        If CheckBox4.Checked = True Then
            CheckBox3.Enabled = False
        Else
            CheckBox3.Enabled = True
        End If
        Timer4.Enabled = False
        Timer4.Enabled = True
    End Sub

    Private Sub CheckBox5_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox5.CheckedChanged
        On Error Resume Next
        ' The guard stops the mirrored check boxes from re-entering each other's handler when one
        ' sets the other's Checked state.
        If insideHiddenChange = 1 Then
            Exit Sub
        End If
        insideHiddenChange = 1
        ' Mirrors the hidden-file option into CheckBox2, then restarts the search with the new
        ' filter.
        CheckBox2.Checked = CheckBox5.Checked
        insideHiddenChange = 0
        abbruchIndex = 1
        Timer4.Enabled = False
        Timer4.Enabled = True
    End Sub

    Private Sub CheckBox2_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox2.CheckedChanged
        On Error Resume Next
        If insideHiddenChange = 1 Then
            Exit Sub
        End If
        insideHiddenChange = 1
        ' Because the guard is still set when CheckBox5 changes here, CheckBox5's handler exits
        ' early, and a change made in CheckBox2 does not restart the search.
        CheckBox5.Checked = CheckBox2.Checked
        insideHiddenChange = 0
    End Sub

    Private Sub Timer5_Tick(sender As Object, e As EventArgs) Handles Timer5.Tick
        On Error Resume Next
        Timer5.Enabled = False
        ' Runs once per search, hiding the progress bar after a delay.
        ProgressBar1.Visible = False
    End Sub

    Private Sub ContextMenuStrip1_Opening(sender As Object, e As CancelEventArgs) Handles ContextMenuStrip1.Opening
        On Error Resume Next
        ' No context menu opens while a search is filling the list.
        If ProgressBar1.Visible = True Then
            e.Cancel = True
            Exit Sub
        End If
        Dim selectedFileName As String = ""
        ' With nothing selected, SelectedItems(0) fails and the error is skipped, so the name
        ' stays empty and "Open" is disabled.
        selectedFileName = ListView1.SelectedItems(0).Text
        If selectedFileName = "" Then
            ÖffnenToolStripMenuItem.Enabled = False
        Else
            ÖffnenToolStripMenuItem.Enabled = True
        End If
        If ListView1.View = View.Details Then
            ' Column 3 holds the type text, and folder rows get no file actions.
            If ListView1.SelectedItems(0).SubItems(3).Text = "Ordner" Or ListView1.SelectedItems(0).SubItems(3).Text = "Folder" Then
                ÖffnenmitToolStripMenuItem.Enabled = False
                KopierenToolStripMenuItem.Enabled = False
                LöschenToolStripMenuItem.Enabled = False
                UmbenennenToolStripMenuItem.Enabled = False
            Else
                ÖffnenmitToolStripMenuItem.Enabled = True
                KopierenToolStripMenuItem.Enabled = True
                LöschenToolStripMenuItem.Enabled = True
                UmbenennenToolStripMenuItem.Enabled = True
            End If
        End If
    End Sub

    Private Sub Label14_MouseDown(sender As Object, e As MouseEventArgs) Handles Label14.MouseDown
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' Closes the info panel on a left click.
            infoPanel.Visible = False
        End If
    End Sub

    Private Sub AnwendungAlsLesezeichenSpeichernToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AnwendungAlsLesezeichenSpeichernToolStripMenuItem.Click
        On Error Resume Next
        clickedNo = 0
        Dim bookmarkSize As Integer = 0
        ' FileLen fails when no bookmark with that name exists; the error is skipped, so the size
        ' stays 0 and the limit check runs instead.
        bookmarkSize = FileLen(WorkDir & ListView1.SelectedItems(0).Text & ".Bookmark")
        If bookmarkSize > 0 Then
            Dim antwort
            If Form1.lang.Text = "1" Then
                antwort = MsgBox("A bookmark using this name already exists. Do you want to replace the existing bookmark?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Add Bookmark")
            Else
                antwort = MsgBox("Es existiert bereits ein Lesezeichen mit diesem Namen. Soll das vorhandene durch das neue ersetzt werden?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Lesezeichen hinzufügen")
            End If
            ' clickedNo records that the user declined to replace.
            If antwort = MsgBoxResult.No Then
                clickedNo = 1
                Exit Sub
            End If
        Else
            ' Counts the existing bookmark files. A new bookmark is refused at 35 or more, but
            ' replacing an existing one is not limited.
            Dim fileCount = 0
            Dim foundFile As String = Dir(WorkDir & "*.Bookmark", vbNormal)
            While foundFile <> ""
                fileCount += 1
                foundFile = Dir()
            End While
            If fileCount >= 35 Then

                If Form1.lang.Text = "1" Then
                    MsgBox("The maximum number of bookmarks has been reached. Delete another bookmark to add a new one.", MsgBoxStyle.Information, "Add Bookmark")
                Else
                    MsgBox("Die maximale Anzahl an Lesezeichen ist erreicht. Löschen Sie ein bestehendes Lesezeichen, um ein neues hinzufügen zu können.", MsgBoxStyle.Information, "Lesezeichen hinzufügen")
                End If
                Exit Sub
            End If

        End If
10:
        Me.Cursor = Cursors.WaitCursor()

        Dim bookmarkLine = ""
        Dim checkSum As Integer
        ' A bookmark file holds the item's directory on the first line and a checksum on the
        ' second.
        FileOpen(1, WorkDir & ListView1.SelectedItems(0).Text & ".Bookmark", OpenMode.Output)
        PrintLine(1, ListView1.SelectedItems(0).SubItems(1).Text)
        ' The checksum input joins fixed strings with the directory, its first 11 characters, and
        ' the item name.
        bookmarkLine = "000080300000005760000932j" + ListView1.SelectedItems(0).SubItems(1).Text + Microsoft.VisualBasic.Left(ListView1.SelectedItems(0).SubItems(1).Text, 11) + "604339000" + ListView1.SelectedItems(0).Text + "0400021700800"
        ' The checksum is 12 plus the character code of every character in bookmarkLine, so
        ' changing one character from "a" to "b" raises it by 1.
        checkSum = 12
        For bookmarkLineCount = 1 To Len(bookmarkLine) Step 1
            checkSum = checkSum + Asc(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(bookmarkLine, bookmarkLineCount), 1))
        Next
        ' Print writes the checksum without a line terminator, so it is the last content of the
        ' file.
        Print(1, checkSum.ToString)
        FileClose(1)


        Me.Cursor = Cursors.Arrow()

        If Form1.lang.Text = "1" Then
            MsgBox("The application has been added to the bookmarks.", MsgBoxStyle.Information, "Add Bookmark")
        Else
            MsgBox("Die Anwendung wurde zu den Lesezeichen hinzugefügt.", MsgBoxStyle.Information, "Lesezeichen hinzufügen")
        End If
    End Sub

    Private Sub TextBox5_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox5.KeyDown
        On Error Resume Next
        ' The Down key moves from the search box to the first result and focuses the list. With an
        ' empty list, the selection fails and the error is skipped.
        If e.KeyCode = Keys.Down And ListView1.Visible = True Then
            ListView1.EnsureVisible(0)
            ListView1.Items.Item(0).Selected = True
            ListView1.Focus()
        End If
    End Sub

    Private Sub LinkLabel4_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel4.LinkClicked
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Dim oneDrivePfad As String = Microsoft.VisualBasic.Left(LCase(SpecialDirectories.MyDocuments), Len(SpecialDirectories.MyDocuments) - 9) + "onedrive\"
            Dim skipFlag = 0
            ' Adds the path to ComboBox1 only if no entry already matches it exactly.
            For i As Integer = 0 To ComboBox1.Items.Count - 1
                If ComboBox1.Items.Item(i).ToString = oneDrivePfad Then
                    skipFlag = 1
                End If
            Next
            If skipFlag = 0 Then
                ComboBox1.Items.Add(oneDrivePfad)
            End If

            ' Then selects the matching entry, whether it already existed or was just added.
            For i As Integer = 0 To ComboBox1.Items.Count - 1
                If ComboBox1.Items.Item(i).ToString = oneDrivePfad Then
                    ComboBox1.SelectedIndex = i
                    oneDrivePfad = ComboBox1.SelectedItem.ToString
                    Exit For
                End If
            Next
        End If
    End Sub

End Class
