' Builds a disk cache of PNG thumbnails for the files listed in Form4.Dateien and handles several
' Form3 events: renaming, printing, list-view navigation, scroll-bar visibility and keeping the
' window fitted to the screen. createThumbnailsInBackground walks the file list and checks each
' file's cached thumbnail against a sidecar ".info" file. It then pauses on Timer5 while pumping
' messages, so the UI stays usable, and writes a new thumbnail when needed. The shared fields
' createAbbrechen and waitAfterRefreshTimer connect it to Umbenennen: setting createAbbrechen to 1
' stops the loop at its next wait, and Umbenennen waits until two seconds have passed since the
' last thumbnail was written. Timer18 and insideDbclClWait together keep list-view activations
' from overlapping.
Imports System.Drawing.Imaging
Imports System.IO
Imports System.Text

Partial Public Class Form3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each source path becomes a flat cache name by turning "\" and ":" into "-", so
    ''' "C:\Fotos\a.jpg" is stored as "C--Fotos-a.jpg" (PNG data despite the extension) next to
    ''' "C--Fotos-a.jpg.info". The info file holds the source timestamp, a size line that is skipped
    ''' on read, and the source length in bytes.
    ''' </summary>
    Public Sub createThumbnailsInBackground()
        On Error Resume Next
        ' The setting is read again inside the loop because DoEvents lets it change while the loop
        ' runs.
        If GetSetting("Operation Center x64 Platform", "Settings", "No_TnCache", 0) = 1 Then Exit Sub
        createAbbrechen = 0
        For i = 0 To Form4.Dateien.Items.Count - 1
            Dim newName = Form4.Dateien.Items(i).ToString
            newName = Replace(newName, "\", "-")
            newName = Replace(newName, ":", "-")

            Dim shortNameInfo = ""
            Dim shortSizeInfo As Long

            If GetSetting("Operation Center x64 Platform", "Settings", "No_TnCache", 0) = 1 Then GoTo weiter
            ' FileOpen mode 1 is OpenMode.Input.
            FileOpen(1, Form4.Thumbnails.Text & newName & ".info", 1)
            shortNameInfo = LineInput(1)
            LineInput(1) ' long dateiname erkennen, damit existierende thumbnails ersetzt werden können

            ' Presetting -1 means an unreadable or missing size line leaves a value that no real
            ' file length equals, which forces the thumbnail to be rebuilt.
            shortSizeInfo = -1
            shortSizeInfo = CLng(LineInput(1))

            FileClose(1)

            ' The cache is kept only when the stored and current timestamps agree to the minute
            ' (short date plus short time) and the byte lengths match; otherwise both the
            ' thumbnail and its info file are deleted.
            If FormatDateTime(CDate(shortNameInfo), DateFormat.ShortDate) & " " & FormatDateTime(CDate(shortNameInfo), DateFormat.ShortTime) = FormatDateTime(FileDateTime(Form4.Dateien.Items(i).ToString), DateFormat.ShortDate) & " " & FormatDateTime(FileDateTime(Form4.Dateien.Items(i).ToString), DateFormat.ShortTime) And FileLen(Form4.Dateien.Items(i).ToString) = shortSizeInfo Then
            Else
                If File.Exists(Form4.Thumbnails.Text & newName) Then My.Computer.FileSystem.DeleteFile(Form4.Thumbnails.Text & newName)
                If File.Exists(Form4.Thumbnails.Text & newName & ".info") Then My.Computer.FileSystem.DeleteFile(Form4.Thumbnails.Text & newName & ".info")
            End If
            If My.Computer.FileSystem.FileExists(Form4.Thumbnails.Text & newName) Then GoTo weiter_1

            ' Switching Timer5 off and on restarts its interval, so each newly built thumbnail is
            ' preceded by a full pause.
            Timer5.Enabled = False
            Timer5.Enabled = True

' Messages are pumped until Timer5_Tick switches the timer off, or until createAbbrechen is set to
' 1 elsewhere, which abandons the whole run.
Warten:
            My.Application.DoEvents()
            If createAbbrechen = 1 Then GoTo Ende
            If Timer5.Enabled = True Then GoTo Warten
            If createAbbrechen = 1 Then GoTo Ende

weiter:
            ' Despite the variable name, this is the system default ANSI encoding; it only turns
            ' the first byte of a property value into a character for Asc.
            Dim utf8 As Encoding = Encoding.Default
            Err.Clear()
            ' The stream stays open until weiter_1, because an Image loaded with FromStream needs
            ' its stream for as long as the image is used.
            Dim FS As New FileStream(Form4.Dateien.Items(i).ToString, FileMode.Open, FileAccess.Read)
            Form4.tempField.Image = System.Drawing.Image.FromStream(FS, False, False)
            If Err.Number > 0 Then GoTo weiter_1
            ' Property ID 0x112 is the EXIF Orientation tag. Only the first byte of its value is
            ' inspected, which for a little-endian SHORT is the low byte.
            For Each prop As PropertyItem In Form4.tempField.Image.PropertyItems
                If prop.Id.ToString("X") = "112" Then
                    If Asc(utf8.GetString(prop.Value, 0, prop.Len - 1)) = 3 Then
                        ' The three points are the destinations of the source's upper-left,
                        ' upper-right and lower-left corners. Mapping them to (W,H), (0,H) and
                        ' (W,0) turns the picture by 180 degrees at the same size.
                        Dim ptsf = {New Point(Form4.tempField.Image.Width, Form4.tempField.Image.Height), New Point(0, Form4.tempField.Image.Height), New Point(Form4.tempField.Image.Width, 0)}
                        Dim bmp = New Bitmap(Form4.tempField.Image.Width, Form4.tempField.Image.Height)
                        Using gfx = Graphics.FromImage(bmp)
                            gfx.DrawImage(Form4.tempField.Image, ptsf)
                        End Using
                        Form4.tempField.Image.Dispose()
                        Form4.tempField.Image = bmp
                    End If
                    If Asc(utf8.GetString(prop.Value, 0, prop.Len - 1)) = 6 Then
                        ' The target bitmap swaps width and height. The top edge is drawn down the
                        ' right side (H,0)-(H,W), which turns the picture 90 degrees clockwise.
                        Dim ptsf = {New Point(Form4.tempField.Image.Height, 0), New Point(Form4.tempField.Image.Height, Form4.tempField.Image.Width), New Point(0, 0)}
                        Dim bmp = New Bitmap(Form4.tempField.Image.Height, Form4.tempField.Image.Width)
                        Using gfx = Graphics.FromImage(bmp)
                            gfx.DrawImage(Form4.tempField.Image, ptsf)
                        End Using
                        Form4.tempField.Image.Dispose()
                        Form4.tempField.Image = bmp
                    End If
                    If Asc(utf8.GetString(prop.Value, 0, prop.Len - 1)) = 8 Or Asc(utf8.GetString(prop.Value, 0, prop.Len - 1)) = 9 Then
                        ' The top edge is drawn up the left side from (0,W) to (0,0), which turns
                        ' the picture 90 degrees counter-clockwise into an H by W bitmap.
                        Dim ptsf = {New Point(0, Form4.tempField.Image.Width), New Point(0, 0), New Point(Form4.tempField.Image.Height, Form4.tempField.Image.Width)}
                        Dim bmp = New Bitmap(Form4.tempField.Image.Height, Form4.tempField.Image.Width)
                        Using gfx = Graphics.FromImage(bmp)
                            gfx.DrawImage(Form4.tempField.Image, ptsf)
                        End Using
                        Form4.tempField.Image.Dispose()
                        Form4.tempField.Image = bmp
                    End If
                End If
            Next
            If GetSetting("Operation Center x64 Platform", "Settings", "No_TnCache", 0) = 1 Then
                Me.Refresh()
            Else
                Dim newWidth As Integer = Form4.tempField.Image.Width
                Dim newHeight As Integer = Form4.tempField.Image.Height
                ' Images that fit within thumbnailSize keep their size. Otherwise the longer side
                ' becomes thumbnailSize and the shorter side is scaled by the aspect ratio: with
                ' thumbnailSize 200, a 4000x3000 image gives 200 by 200/(4000/3000) = 150.
                If Form4.tempField.Image.Width > thumbnailSize Or Form4.tempField.Image.Height > thumbnailSize Then
                    If Form4.tempField.Image.Width > Form4.tempField.Image.Height Then
                        newWidth = thumbnailSize
                        newHeight = thumbnailSize / (Form4.tempField.Image.Width / Form4.tempField.Image.Height)
                    Else
                        newWidth = thumbnailSize / (Form4.tempField.Image.Height / Form4.tempField.Image.Width)
                        newHeight = thumbnailSize
                    End If
                End If
                Dim bmp = New Bitmap(newWidth, newHeight)
                ' The image is drawn inset, leaving a transparent border. For 200x150 the corners
                ' land at (8,6), (192,6) and (8,144), so the picture fills about 184x138.
                Dim ptsf = {New Point(newWidth * 0.04, newHeight * 0.04), New Point(newWidth / 1.04, newHeight * 0.04), New Point(newWidth * 0.04, newHeight / 1.04)}
                Using gfx = Graphics.FromImage(bmp)
                    gfx.DrawImage(Form4.tempField.Image, ptsf)
                End Using
                Form4.tempField.Image.Dispose()
                ' tempField gets a clone of the Clear image so it no longer refers to the image
                ' that was just disposed.
                Form4.tempField.Image = Form4.Clear.Image.Clone
                bmp.Save(Form4.Thumbnails.Text & newName, System.Drawing.Imaging.ImageFormat.Png)
                bmp.Dispose()
                ' Mode 2 is OpenMode.Output, so any existing info file is overwritten.
                FileOpen(9, Form4.Thumbnails.Text & newName & ".info", 2)
                PrintLine(9, FileDateTime(Form4.Dateien.Items(i).ToString))
                PrintLine(9, Form4.tempField.Image.Width.ToString & "x" & Form4.tempField.Image.Height.ToString)
                PrintLine(9, FileLen(Form4.Dateien.Items(i).ToString))
                FileClose(9)

                ' Records milliseconds since 1 January 2016 (UTC) at the moment this thumbnail was
                ' finished; Umbenennen measures its two-second wait from this value.
                waitAfterRefreshTimer = (DateTime.UtcNow - New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds
                Me.Refresh()
            End If
weiter_1:
            FS.Close()
        Next
Ende:
    End Sub
    ''' <summary>
    ''' Timer5 is one-shot: its first tick ends the wait loop in createThumbnailsInBackground.
    ''' </summary>
    Private Sub Timer5_Tick(sender As Object, e As EventArgs) Handles Timer5.Tick
        On Error Resume Next
        Timer5.Enabled = False
    End Sub
    ''' <summary>
    ''' Renames the collected selection, using Form19 for a single file and Form20 for several. Any
    ''' thumbnail run is stopped first, and nothing happens for an empty list, an empty selection or
    ''' an optical drive.
    ''' </summary>
    Public Sub Umbenennen()
        On Error Resume Next

        If Form4.Dateien.Items.Count = 0 Then Exit Sub
        finishSammelkorb()
        If Form4.Sammelkorb_work.Items.Count = 0 Then Exit Sub
        ' The first two characters of the location are the drive letter and colon.
        checkIfOptical(Strings.Left(Form4.Location.Text, 2))
        If Form4.isOptical.Text = "1" Then
            If Form4.lang.Text = "1" Then
                MsgBox("This drive is read-only.", vbInformation, "Rename")
            Else
                MsgBox("Dieses Laufwerk kann nicht beschrieben werden.", vbInformation, "Umbenennen")
            End If
            Exit Sub
        End If

        minimizeExtraWindows()

        ' Stops createThumbnailsInBackground at its next Timer5 wait.
        createAbbrechen = 1

        Dim nowerTimer
        nowerTimer = waitAfterRefreshTimer + 2000
        ' Busy-waits without pumping messages until 2000 ms have passed since the last thumbnail
        ' was written, showing the wait cursor meanwhile.
        If nowerTimer > (DateTime.UtcNow - New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds Then
            Me.Cursor = Windows.Forms.Cursors.WaitCursor
            Do
                nowerTimer = waitAfterRefreshTimer + 2000
            Loop While Not nowerTimer < (DateTime.UtcNow - New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds
            Me.Cursor = Windows.Forms.Cursors.Arrow
        End If

        If Form4.Sammelkorb_work.Items.Count = 1 Then
            ' Dir with the read-only, hidden and system attributes also finds such files, and it
            ' returns only the file name, so both text boxes start with the bare name.
            Form19.TextBox1.Text = Dir(Form4.Sammelkorb_work.Items(0).ToString, vbReadOnly + vbHidden + vbSystem)
            Form19.TextBox2.Text = Form19.TextBox1.Text
            Form19.initForm()
            Form19.ShowDialog()
        Else
            If Form4.Location.Text = "Suchergebnis" Then
                If Form4.lang.Text = "1" Then
                    MsgBox("Multi-Rename ist not supported on search results.", vbInformation, "Rename")
                Else
                    MsgBox("Mehrfach-Umbenennung ist bei Suchergebnissen nicht möglich.", vbInformation, "Umbenennen")
                End If
            Else
                If Form4.lang.Text = "1" Then
                    Form20.Label1.Text = Trim(Str(Form4.Sammelkorb_work.Items.Count)) & " photos selected for renaming."
                Else
                    Form20.Label1.Text = Trim(Str(Form4.Sammelkorb_work.Items.Count)) & " Fotos zur Umbenennung ausgewählt."
                End If
                Form20.initForm()
                ' Form20's CheckBox2 is available only when ten or more photos are selected.
                If Form4.Sammelkorb_work.Items.Count > 9 Then
                    Form20.CheckBox2.Enabled = True
                Else
                    Form20.CheckBox2.Enabled = False
                End If
                Form20.ShowDialog()
            End If
        End If
    End Sub
    Private Sub Panel9_MouseDown(sender As Object, e As MouseEventArgs) Handles Panel9.MouseDown
        On Error Resume Next
        hideOptionsBar()
    End Sub
    Private Sub Panel9_MouseMove(sender As Object, e As MouseEventArgs) Handles Panel9.MouseMove
        On Error Resume Next
        ' The scroll bar appears when the pointer is within four scroll-bar widths of the right
        ' edge. It is not shown for an empty list or when the last image is already visible.
        If e.X > Panel9.Width - (VScrollBar1.Width * 4) Then
            If ImagesVisibleUntil = Form4.Dateien.Items.Count - 1 Then Exit Sub
            If Form4.Dateien.Items.Count = 0 Then Exit Sub
            VScrollBar1.Visible = True
        Else
            ' While Timer15 runs, the scroll bar stays visible even when the pointer moves away.
            If VScrollBar1.Visible = True And Not Timer15.Enabled Then
                VScrollBar1.Visible = False
                ' treeViewIsTop is read before focus moves, so the reshow check uses the value
                ' from before the focus change.
                Dim tempTreeViewVisible = treeViewIsTop
                If treeViewIsTop = 1 Then Form31.TopMost = True
                getKeys.Focus()
                If tempTreeViewVisible = 1 Then
                    Form31.Show()
                    Form31.checkTopMost()
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Setting myWindowState to 0 stops Timer7 from fitting the window to the working area.
    ''' </summary>
    Public Sub MaximizeRe()
        myWindowState = 0
    End Sub

    Private Sub Panel15_MouseMove(sender As Object, e As MouseEventArgs) Handles Panel15.MouseMove
        On Error Resume Next
        If VScrollBar1.Visible Then
            VScrollBar1.Visible = False
            Dim tempTreeViewVisible = treeViewIsTop
            If treeViewIsTop = 1 Then Form31.TopMost = True
            getKeys.Focus()
            If tempTreeViewVisible = 1 Then
                Form31.Show()
                Form31.checkTopMost()
            End If
        End If
    End Sub
    Private Sub ToolStrip1_KeyUp(sender As Object, e As KeyEventArgs) Handles ToolStrip1.KeyUp
        On Error Resume Next
        Form3_KeyUp(Me, e)
    End Sub
    Private Sub Timer7_Tick(sender As Object, e As EventArgs) Handles Timer7.Tick
        On Error Resume Next
        If myWindowState = 1 Then
            ' ScreenMeasures caches "left top width height" of the working area, so the window is
            ' moved and resized only after the working area changes.
            If ScreenMeasures = My.Computer.Screen.WorkingArea.Left.ToString & " " & My.Computer.Screen.WorkingArea.Top.ToString & " " & My.Computer.Screen.WorkingArea.Width.ToString & " " & My.Computer.Screen.WorkingArea.Height.ToString Then Exit Sub
            ScreenMeasures = My.Computer.Screen.WorkingArea.Left.ToString & " " & My.Computer.Screen.WorkingArea.Top.ToString & " " & My.Computer.Screen.WorkingArea.Width.ToString & " " & My.Computer.Screen.WorkingArea.Height.ToString

            Me.Left = My.Computer.Screen.WorkingArea.Left
            Me.Top = My.Computer.Screen.WorkingArea.Top
            Me.Width = My.Computer.Screen.WorkingArea.Width
            Me.Height = My.Computer.Screen.WorkingArea.Height
        End If
    End Sub
    Private Sub ListView1_DoubleClick(sender As Object, e As EventArgs) Handles ListView1.DoubleClick
        On Error Resume Next
        If einlesenAktiv = 1 Then Exit Sub
        ' While Timer18 runs, a new activation waits for it to stop, re-selecting the saved row on
        ' each message pump so the selection cannot drift. insideDbclClWait drops any activation
        ' that arrives during this wait.
        If Timer18.Enabled Then
            If insideDbclClWait = 1 Then Exit Sub
            Dim tempSelectedIndex = ListView1.SelectedIndices(0)
            insideDbclClWait = 1
            Do
                ListView1.Items(tempSelectedIndex).Selected = True
                Application.DoEvents()
            Loop While Timer18.Enabled
            ListView1.Items(tempSelectedIndex).Selected = True
            insideDbclClWait = 0
        End If

        ' Timer18 is off while listboxAction runs and restarts afterwards, which opens the next
        ' waiting window.
        Timer18.Enabled = False
        listboxAction()
        Timer18.Enabled = True
    End Sub
    Private Sub ListView1_GotFocus(sender As Object, e As EventArgs) Handles ListView1.GotFocus
        On Error Resume Next
        insideFolderBrowser = 1
    End Sub
    Private Sub ListView1_KeyDown(sender As Object, e As KeyEventArgs) Handles ListView1.KeyDown
        On Error Resume Next
        If einlesenAktiv = 1 Then Exit Sub
        If e.KeyCode = Keys.Back Then
            ' Going up is only possible for locations longer than three characters, so a drive
            ' root such as "C:\" stays put.
            If Len(Form4.Location.Text) > 3 Then
                If Timer18.Enabled Then
                    If insideDbclClWait = 1 Then Exit Sub
                    Dim tempSelectedIndex = ListView1.SelectedIndices(0)
                    insideDbclClWait = 1
                    Do
                        ListView1.Items(tempSelectedIndex).Selected = True
                        Application.DoEvents()
                    Loop While Timer18.Enabled
                    insideDbclClWait = 0
                End If
                ' Searches backwards from the second-to-last character for a backslash. For
                ' "C:\Fotos\2020\" the first hit is at position 9, giving "C:\Fotos\", and a path
                ' without a trailing backslash ends up at the same parent.
                For i = Len(Form4.Location.Text) - 1 To 1 Step -1
                    If Strings.Right(Strings.Left(Form4.Location.Text, i), 1) = "\" Then
                        Timer18.Enabled = False
                        Form4.Location.Text = Strings.Left(Form4.Location.Text, i)
                        EinlesenLokal()
                        ListView1.Visible = True
                        ListView1.Focus()
                        Timer18.Enabled = True
                        createAbbrechen = 0
                        Application.DoEvents()
                        ' Thumbnails for the newly read folder are built straight after the
                        ' listing is shown.
                        createThumbnailsInBackground()
                        Exit For
                    End If
                Next
            End If
        ElseIf e.KeyCode = Keys.Enter Then
            If Timer18.Enabled Then
                If insideDbclClWait = 1 Then Exit Sub
                Dim tempSelectedIndex = ListView1.SelectedIndices(0)
                insideDbclClWait = 1
                Do
                    ListView1.Items(tempSelectedIndex).Selected = True
                    Application.DoEvents()
                Loop While Timer18.Enabled
                ListView1.Items(tempSelectedIndex).Selected = True
                insideDbclClWait = 0
            End If

            Timer18.Enabled = False
            listboxAction()
            Timer18.Enabled = True
        Else
            ' Navigation keys are left to the list view itself; every other key goes to the form's
            ' key handler.
            If e.KeyCode = Keys.PageUp Or e.KeyCode = Keys.PageDown Or e.KeyCode = Keys.End Or e.KeyCode = Keys.Home Or e.KeyCode = Keys.Left Or e.KeyCode = Keys.Up Or e.KeyCode = Keys.Right Or e.KeyCode = Keys.Down Then
            Else
                Form3_KeyDown(Me, e)
            End If
        End If
    End Sub
    Private Sub ListView1_KeyUp(sender As Object, e As KeyEventArgs) Handles ListView1.KeyUp
        On Error Resume Next
        Form3_KeyUp(Me, e)
    End Sub
    Public Sub setFileToEdit(dn As String)
        On Error Resume Next
        fileToEdit = dn
    End Sub
    ''' <summary>
    ''' One-shot timer: it switches itself off and opens whichever path setFileToEdit stored last.
    ''' </summary>
    Private Sub Timer8_Tick(sender As Object, e As EventArgs) Handles Timer8.Tick
        On Error Resume Next
        Timer8.Enabled = False
        Bearbeiten(fileToEdit)
    End Sub
    ''' <summary>
    ''' Searches the decoder list, not the encoder list, for the codec whose FormatID equals the
    ''' format's Guid, and returns Nothing when none matches.
    ''' </summary>
    Public Function JPEGenc(ByVal format As ImageFormat) As ImageCodecInfo
        On Error Resume Next
        Dim j As ImageCodecInfo
        For Each j In ImageCodecInfo.GetImageDecoders
            If j.FormatID = format.Guid Then Return j
        Next
        Return Nothing
    End Function
    Private Sub ToolStripButton16_MouseDown(sender As Object, e As MouseEventArgs) Handles ToolStripButton16.MouseDown
    End Sub
    Public Sub Drucken()
        On Error Resume Next

        If Form4.Dateien.Items.Count = 0 Then Exit Sub
        minimizeExtraWindows()
        finishSammelkorb()

        ' Only the first entry of the collected selection is handed to the print dialog.
        Form32.pushFilename(Form4.Sammelkorb_work.Items(0).ToString)
        Form32.initForm()
        Form32.ShowDialog()
    End Sub
End Class
