' Part of an image-editing form that shows the picture's size, previews brightness and rotation
' changes, opens a crop dialog, takes undo snapshots and saves the image to BMP, JPEG or PNG.
' PictureBox1 holds the preview on screen, while PictureBox2 holds the image that Button2 reverts
' to and that Speichern writes to disk. BlockThisTime lets code reset the sliders without starting
' a preview, and Timer1 delays the brightness preview until slider movement pauses. Speichern can
' rename an existing target to ".bak" before writing, puts it back if the JPEG dialog is
' cancelled, and sets blockBak after a failed save so the next attempt keeps that backup.
Imports System.IO
Partial Public Class Form29
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the value of Changes at the moment createUndo took its snapshot.
    ''' </summary>
    Dim changesOld
    ''' <summary>
    ''' When 1, Speichern skips the backup step; it is set after a failed save and cleared after a
    ''' successful one.
    ''' </summary>
    Dim blockBak
    ''' <summary>
    ''' Set to 1 once createUndo has stored a snapshot.
    ''' </summary>
    Dim canUndo0
    ''' <summary>
    ''' Caches the size text last written by updateInfo so Button2 can restore it after a preview
    ''' changed Label9.
    ''' </summary>
    Dim lastInfo As String

    Public Sub updateInfo()
        On Error Resume Next
        ' A command line of exactly "/peditorsc" (in any case) gives the title no file name;
        ' otherwise the title starts with the name part that Dir returns for Dateiname.Text.
        If LCase(Command()) = "/peditorsc" Then
            If Form1.lang.Text = "1" Then
                Me.Text = "Edit"
                ' Str adds a leading space to positive numbers, and Right(..., Len - 1) strips it;
                ' for 1920x1080 this gives "1920x1080 pixels" and 2073600 / 1000000 = 2.0736,
                ' formatted "0.##" as "2.07 megapixels".
                Label9.Text = Strings.Right(Str(PictureBox1.Image.Width), Len(Str(PictureBox1.Image.Width)) - 1) & "x" & Strings.Right(Str(PictureBox1.Image.Height), Len(Str(PictureBox1.Image.Height)) - 1) & " pixels" & vbNewLine & Format(PictureBox1.Image.Width * PictureBox1.Image.Height / 1000000, "0.##") & " megapixels"
            Else
                Me.Text = "Bearbeiten"
                Label9.Text = Strings.Right(Str(PictureBox1.Image.Width), Len(Str(PictureBox1.Image.Width)) - 1) & "x" & Strings.Right(Str(PictureBox1.Image.Height), Len(Str(PictureBox1.Image.Height)) - 1) & " Pixel" & vbNewLine & Format(PictureBox1.Image.Width * PictureBox1.Image.Height / 1000000, "0.##") & " Megapixel"
            End If
        Else
            If Form1.lang.Text = "1" Then
                Me.Text = Dir(Dateiname.Text, vbSystem + vbHidden + vbReadOnly) & " – Edit"
                Label9.Text = Strings.Right(Str(PictureBox1.Image.Width), Len(Str(PictureBox1.Image.Width)) - 1) & "x" & Strings.Right(Str(PictureBox1.Image.Height), Len(Str(PictureBox1.Image.Height)) - 1) & " pixels" & vbNewLine & Format(PictureBox1.Image.Width * PictureBox1.Image.Height / 1000000, "0.##") & " megapixels"
            Else
                Me.Text = Dir(Dateiname.Text, vbSystem + vbHidden + vbReadOnly) & " – Bearbeiten"
                Label9.Text = Strings.Right(Str(PictureBox1.Image.Width), Len(Str(PictureBox1.Image.Width)) - 1) & "x" & Strings.Right(Str(PictureBox1.Image.Height), Len(Str(PictureBox1.Image.Height)) - 1) & " Pixel" & vbNewLine & Format(PictureBox1.Image.Width * PictureBox1.Image.Height / 1000000, "0.##") & " Megapixel"
            End If
        End If
        lastInfo = Label9.Text
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        On Error Resume Next
        ' Discards the preview by showing PictureBox2's image again.
        PictureBox1.Image = PictureBox2.Image
        Label9.Text = lastInfo
        ' The slider handler consumes and clears BlockThisTime, so the flag is set again before
        ' the second slider; if a slider was already 0, no ValueChanged event fires, so the flag
        ' is also cleared explicitly afterwards.
        BlockThisTime = 1
        TrackBar1.Value = 0
        BlockThisTime = 1
        TrackBar2.Value = 0
        BlockThisTime = 0
        ' Returns the apply button and Panel1 to their idle state, since no preview is pending any
        ' more.
        Button1.BackColor = Color.Transparent
        Panel1.Enabled = False
    End Sub

    Private Sub TrackBar1_ValueChanged(sender As Object, e As EventArgs) Handles TrackBar1.ValueChanged
        On Error Resume Next
        ' Stopping and restarting the timer on every change restarts its interval, so a drag
        ' across many values yields a single preview once movement pauses.
        Timer1.Enabled = False
        ' A reset made from code sets the flag, which is consumed here so no preview starts.
        If BlockThisTime = 1 Then BlockThisTime = 0 : Exit Sub
        Me.Cursor = Cursors.WaitCursor
        Timer1.Enabled = True
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next
        ' The tick runs once per slider pause; the timer is re-armed only by the next slider
        ' change.
        Timer1.Enabled = False 'Für einen Moment deaktivieren
        FilterSelected = "Helligkeit"
        Vorschau = 1
        ' Vorschau = 1 asks ApplyFilter for a preview of the brightness filter.
        ApplyFilter()
    End Sub

    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        On Error Resume Next
        ' With Button1 hidden or disabled there is nothing to discard, so the form closes;
        ' otherwise the click only reverts the preview.
        If Not Button1.Visible Or Not Button1.Enabled Then Me.Close() : Exit Sub
        Call Button2_Click(Me, e)
    End Sub

    Public Sub setChanges()
        ' Marks the image as having unsaved edits; Speichern resets this to 0 after a successful
        ' write.
        Changes = 1
    End Sub

    Private Sub Button16_Click(sender As Object, e As EventArgs) Handles Button16.Click
        On Error Resume Next
        Speichern()
    End Sub

    Sub Speichern()
        On Error Resume Next
        Dim showNote As Integer = 0
        ' An enabled Label7 marks a previewed change that is not yet applied; Yes applies it
        ' first, while No saves without it and sets showNote so the label is not overwritten
        ' afterwards.
        If Label7.Enabled = True Then
            If Form1.lang.Text = "1" Then
                Select Case MsgBox("The change was not yet applied. Apply now?", vbQuestion + vbYesNoCancel, "Edit")
                    Case vbCancel
                        Exit Sub
                    Case vbYes
                        Call JetztAnwenden()
                    Case Else
                        showNote = 1
                End Select
            Else
                Select Case MsgBox("Die Änderung wurde noch nicht angewendet. Jetzt anwenden?", vbQuestion + vbYesNoCancel, "Bearbeiten")
                    Case vbCancel
                        Exit Sub
                    Case vbYes
                        Call JetztAnwenden()
                    Case Else
                        showNote = 1
                End Select
            End If
        End If
        ' The setting is written before the note appears, so the EXIF note shows only on the first
        ' save.
        If GetSetting("Operation Center x64 Platform", "Settings", "Editor_Exif_Note", 0) = 0 Then
            SaveSetting("Operation Center x64 Platform", "Settings", "Editor_Exif_Note", 1)
            If Form1.lang.Text = "1" Then
                MsgBox("EXIF data from the original image is not included in the edited version. Save it under a different name if you want to keep the original image.", vbInformation, "Note")
            Else
                MsgBox("EXIF-Daten aus dem Originalbild werden nicht in die bearbeitete Version übernommen. Speichern Sie sie unter einem anderen Namen, wenn Sie das Originalbild behalten möchten.", vbInformation, "Hinweis")
            End If
        End If
        SaveFileDialog1.DefaultExt = "*.png;*.bmp;*.dib;*.jpg;*.jpe;*.jpeg;*.jfif"
        If Form1.lang.Text = "1" Then
            SaveFileDialog1.Title = "Save As"
            SaveFileDialog1.Filter = "All Supported Graphics Formats|*.png;*.bmp;*.dib;*.jpg;*.jpe;*.jpeg;*.jfif|Bitmaps (*.bmp,*.dib)|*.bmp;*.dib|JPEG Files (*.jpg,*.jpe;*.jpeg;*.jfif)|*.jpg;*.jpe;*.jpeg;*.jfif|PNG Files (*.png)|*.png|All Files (*.*)|*.*"
        Else
            SaveFileDialog1.Title = "Speichern unter"
            SaveFileDialog1.Filter = "Alle unterstützten Grafikformate|*.png;*.bmp;*.dib;*.jpg;*.jpe;*.jpeg;*.jfif|Bitmaps (*.bmp,*.dib)|*.bmp;*.dib|JPEG-Dateien (*.jpg,*.jpe;*.jpeg;*.jfif)|*.jpg;*.jpe;*.jpeg;*.jfif|PNG-Dateien (*.png)|*.png|Alle Dateien (*.*)|*.*"
        End If
        SaveFileDialog1.FileName = Dateiname.Text
        Dim filestr As String
        ' In "/peditorsc" mode there is no path on the command line, so the initial folder is left
        ' as it is.
        If LCase(Command()) = "/peditorsc" Then GoTo 10
        ' Everything after the first eight characters of the command line is treated as the file
        ' path.
        filestr = Strings.Right(Command(), Len(Command()) - 8)
        ' Scans backwards for the last backslash; "C:\Pics\a.png" gives the folder "C:\Pics\", and
        ' a path without one leaves InitialDirectory unchanged.
        For i As Integer = Len(filestr) To 1 Step -1
            If Strings.Right(Strings.Left(filestr, i), 1) = "\" Then
                SaveFileDialog1.InitialDirectory = Strings.Left(filestr, i)
                Exit For
            End If
        Next i
10:     If SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' Dateiname takes the chosen name before the write is known to have succeeded.
            Dateiname.Text = SaveFileDialog1.FileName
            Dim sicherungFehler As Integer = 0
            Dim bakErstellt As Integer = 0
            Dim geschrieben As Integer = 0
            ' Under On Error Resume Next, failures show only in Err.Number, so it is cleared here
            ' and checked after the writes.
            Err.Clear()
            ' A backup is made only when the setting (default 1) is on and no earlier save failed.
            If GetSetting("Operation Center x64 Platform", "Settings", "Editor_Create_Bak_File", 1) = 1 And blockBak = 0 Then
                If File.Exists(SaveFileDialog1.FileName) = True Then
                    Err.Clear()
                    ' Rename fails if the target already exists, so an old ".bak" is first
                    ' stripped of its attributes and deleted.
                    If File.Exists(SaveFileDialog1.FileName & ".bak") = True Then
                        SetAttr(SaveFileDialog1.FileName & ".bak", vbNormal)
                        File.Delete(SaveFileDialog1.FileName & ".bak")
                    End If
                    Rename(SaveFileDialog1.FileName, SaveFileDialog1.FileName & ".bak")
                    ' If the rename fails, all writes are skipped and the save is reported as
                    ' failed.
                    If Err.Number > 0 Then sicherungFehler = 1 : GoTo 20
                    bakErstellt = 1
                End If
            End If
            ' Extensions are compared case-insensitively. A name matching none of the three blocks
            ' writes nothing and counts as a failed save below.
            If LCase(Strings.Right(SaveFileDialog1.FileName, 4)) = ".bmp" Or LCase(Strings.Right(SaveFileDialog1.FileName, 4)) = ".dib" Then
                Me.Cursor = Cursors.WaitCursor
                ' The committed image from PictureBox2 is copied into a new Bitmap and that copy
                ' is written.
                Dim tmpb1 = New Bitmap(PictureBox2.Image)
                tmpb1.Save(SaveFileDialog1.FileName, System.Drawing.Imaging.ImageFormat.Bmp)
                tmpb1.Dispose()
                geschrieben = 1
            End If
            ' Both four- and five-character JPEG extensions are matched.
            If LCase(Strings.Right(SaveFileDialog1.FileName, 4)) = ".jpg" Or LCase(Strings.Right(SaveFileDialog1.FileName, 4)) = ".jpe" Or LCase(Strings.Right(SaveFileDialog1.FileName, 5)) = ".jpeg" Or LCase(Strings.Right(SaveFileDialog1.FileName, 5)) = ".jfif" Then
                ' The setting is preset to 1 so the save counts as cancelled unless Form23 leaves
                ' a different value behind.
                SaveSetting("Operation Center x64 Platform", "Temporary", "JPEG_cancel", 1)
                Form23.initForm()
                Form23.ShowDialog()
                If GetSetting("Operation Center x64 Platform", "Temporary", "JPEG_cancel", 0) = 1 Then
                    ' On cancel the backup is renamed back, so the original file is restored and
                    ' nothing is written.
                    If bakErstellt = 1 Then Rename(SaveFileDialog1.FileName & ".bak", SaveFileDialog1.FileName)
                    Me.Cursor = Cursors.Arrow
                    Exit Sub
                End If
                Me.Cursor = Cursors.WaitCursor
                Dim myImageCodecInfo As System.Drawing.Imaging.ImageCodecInfo
                Dim myEncoder As System.Drawing.Imaging.Encoder
                Dim myEncoderParameter As System.Drawing.Imaging.EncoderParameter
                Dim myEncoderParameters As System.Drawing.Imaging.EncoderParameters
                myImageCodecInfo = Form1.JPEGenc(System.Drawing.Imaging.ImageFormat.Jpeg)
                myEncoder = System.Drawing.Imaging.Encoder.Quality
                myEncoderParameters = New System.Drawing.Imaging.EncoderParameters(1)
                Dim qlty As String = GetSetting("Operation Center x64 Platform", "Temporary", "Quality", 90)
                ' 90 is the fallback; only 100, 95, 85, 80, 75 and 70 replace it, so a stored "60"
                ' still encodes at 90.
                myEncoderParameter = New System.Drawing.Imaging.EncoderParameter(myEncoder, 90L)
                If qlty = 100 Then
                    myEncoderParameter = New System.Drawing.Imaging.EncoderParameter(myEncoder, 100L)
                End If
                If qlty = 95 Then
                    myEncoderParameter = New System.Drawing.Imaging.EncoderParameter(myEncoder, 95L)
                End If
                If qlty = 85 Then
                    myEncoderParameter = New System.Drawing.Imaging.EncoderParameter(myEncoder, 85L)
                End If
                If qlty = 80 Then
                    myEncoderParameter = New System.Drawing.Imaging.EncoderParameter(myEncoder, 80L)
                End If
                If qlty = 75 Then
                    myEncoderParameter = New System.Drawing.Imaging.EncoderParameter(myEncoder, 75L)
                End If
                If qlty = 70 Then
                    myEncoderParameter = New System.Drawing.Imaging.EncoderParameter(myEncoder, 70L)
                End If
                myEncoderParameters.Param(0) = myEncoderParameter
                Dim tmpb2 = New Bitmap(PictureBox2.Image)
                tmpb2.Save(SaveFileDialog1.FileName, myImageCodecInfo, myEncoderParameters)
                tmpb2.Dispose()
                geschrieben = 1
            End If
            If LCase(Strings.Right(SaveFileDialog1.FileName, 4)) = ".png" Then
                Me.Cursor = Cursors.WaitCursor
                Dim tmpb3 = New Bitmap(PictureBox2.Image)
                tmpb3.Save(SaveFileDialog1.FileName, System.Drawing.Imaging.ImageFormat.Png)
                tmpb3.Dispose()
                geschrieben = 1
            End If
            ' Any error from the writes, a name matching no format, a missing file or a
            ' zero-length file each count as a failed save.
            If Err.Number > 0 Then sicherungFehler = 1
            If geschrieben = 0 Then sicherungFehler = 1
            If My.Computer.FileSystem.FileExists(SaveFileDialog1.FileName) = False Then sicherungFehler = 1
20:         If FileSystem.FileLen(SaveFileDialog1.FileName) = 0 Then sicherungFehler = 1
            Me.Cursor = Cursors.Arrow
            If sicherungFehler = 1 Then
                ' Blocks the next backup so a retry cannot delete the ".bak" made from the
                ' original.
                blockBak = 1
                If Form1.lang.Text = "1" Then
                    MsgBox("An error occurred while saving. Please save this file in a different location to avoid data loss.", vbCritical + vbOKOnly, "Save As")
                Else
                    MsgBox("Beim Speichern trat ein Fehler auf. Bitte speichern Sie diese Datei an einem anderen Ort, um Datenverlust zu vermeiden.", vbCritical + vbOKOnly, "Speichern unter")
                End If
            Else
                ' Success clears the unsaved flag and re-enables backups.
                Changes = 0
                blockBak = 0
                If Form1.lang.Text = "1" Then
                    Me.Text = Dir(Dateiname.Text, vbSystem + vbHidden + vbReadOnly) & " – Edit"
                    ' After the user declined to apply a pending change, the label is left showing
                    ' the preview's info.
                    If showNote = 0 Then
                        Label9.Text = Strings.Right(Str(PictureBox1.Image.Width), Len(Str(PictureBox1.Image.Width)) - 1) & "x" & Strings.Right(Str(PictureBox1.Image.Height), Len(Str(PictureBox1.Image.Height)) - 1) & " pixels" & vbNewLine & Format(PictureBox1.Image.Width * PictureBox1.Image.Height / 1000000, "0.##") & " megapixels"
                    End If
                Else
                    Me.Text = Dir(Dateiname.Text, vbSystem + vbHidden + vbReadOnly) & " – Bearbeiten"
                    If showNote = 0 Then
                        Label9.Text = Strings.Right(Str(PictureBox1.Image.Width), Len(Str(PictureBox1.Image.Width)) - 1) & "x" & Strings.Right(Str(PictureBox1.Image.Height), Len(Str(PictureBox1.Image.Height)) - 1) & " Pixel" & vbNewLine & Format(PictureBox1.Image.Width * PictureBox1.Image.Height / 1000000, "0.##") & " Megapixel"
                    End If
                End If
            End If
        End If
        focusPanel.Focus()
    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        On Error Resume Next
        ' Resets both sliders without starting a brightness preview, then previews the rotation.
        BlockThisTime = 1
        TrackBar1.Value = 0
        BlockThisTime = 1
        TrackBar2.Value = 0
        BlockThisTime = 0
        FilterSelected = "-90°"
        Vorschau = 1
        ApplyFilter()
    End Sub

    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        On Error Resume Next
        BlockThisTime = 1
        TrackBar1.Value = 0
        BlockThisTime = 1
        TrackBar2.Value = 0
        BlockThisTime = 0
        FilterSelected = "90°"
        Vorschau = 1
        ApplyFilter()
    End Sub

    Private Sub Button10_Click(sender As Object, e As EventArgs) Handles Button10.Click
        On Error Resume Next
        BlockThisTime = 1
        TrackBar1.Value = 0
        BlockThisTime = 1
        TrackBar2.Value = 0
        BlockThisTime = 0
        FilterSelected = "180°"
        Vorschau = 1
        ApplyFilter()
    End Sub

    Private Sub LinkLabel4_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel4.LinkClicked
        On Error Resume Next
        If e.Button = MouseButtons.Left Then
            ' A pending preview is discarded first so the crop dialog works on the committed
            ' image.
            If Button2.Enabled = True Then Call Button2_Click(Me, e)
            PictureBox1.Image = PictureBox2.Image
            ' Each crop scrollbar covers up to a third of the image; a width of 3000 gives a
            ' maximum of 1000 and a LargeChange of 10, while a width of 150 gives 50, then 0,
            ' which is raised to 2.
            Form33.HScrollBar1.Maximum = PictureBox1.Image.Width \ 3
            Form33.HScrollBar2.Maximum = PictureBox1.Image.Width \ 3
            Form33.HScrollBar3.Maximum = PictureBox1.Image.Height \ 3
            Form33.HScrollBar4.Maximum = PictureBox1.Image.Height \ 3
            Form33.HScrollBar1.LargeChange = Form33.HScrollBar1.Maximum \ 100
            Form33.HScrollBar2.LargeChange = Form33.HScrollBar2.Maximum \ 100
            Form33.HScrollBar3.LargeChange = Form33.HScrollBar3.Maximum \ 100
            Form33.HScrollBar4.LargeChange = Form33.HScrollBar4.Maximum \ 100
            If Form33.HScrollBar1.LargeChange < 2 Then Form33.HScrollBar1.LargeChange = 2
            If Form33.HScrollBar2.LargeChange < 2 Then Form33.HScrollBar2.LargeChange = 2
            If Form33.HScrollBar3.LargeChange < 2 Then Form33.HScrollBar3.LargeChange = 2
            If Form33.HScrollBar4.LargeChange < 2 Then Form33.HScrollBar4.LargeChange = 2
            ' Form33 is laid out from the sizes of this form's DPI measuring controls.
            Form33.Panel1.Left = dpiMargin.Width
            Form33.Panel1.Top = dpiMargin.Height
            Form33.Panel1.Width = panel1DPI.Width
            Form33.Panel1.Height = panel1DPI.Height
            Form33.HScrollBar1.Width = panel1DPI.Width
            Form33.HScrollBar2.Width = panel1DPI.Width
            Form33.HScrollBar3.Width = panel1DPI.Width
            Form33.HScrollBar4.Width = panel1DPI.Width
            Form33.HScrollBar1.Height = dpiMeasure.Height
            Form33.HScrollBar2.Height = dpiMeasure.Height
            Form33.HScrollBar3.Height = dpiMeasure.Height
            Form33.HScrollBar4.Height = dpiMeasure.Height
            If Form33.Width < minSize.Width Then Form33.Width = minSize.Width
            If Form33.Height < minSize.Height Then Form33.Height = minSize.Height
            Form33.Button1.Size = buttonSize.Size
            Form33.Button6.Size = buttonSize.Size
            ' Buttons sit to the right of the panel with a gap of 1.9 times the left margin; a
            ' margin of 12 gives Fix(22.8) = 22.
            Form33.Button1.Left = Form33.Panel1.Width + Fix(Form33.Panel1.Left * 1.9)
            Form33.Button6.Left = Form33.Panel1.Width + Fix(Form33.Panel1.Left * 1.9)
            Form33.Button6.Top = dpiMargin.Height
            Form33.Button1.Top = Form33.Button6.Top + Form33.Button6.Height + Fix(dpiMargin.Height / 2)
            ' initForm runs before the modal dialog opens.
            Form33.initForm()
            Form33.ShowDialog()
            Form33.Close()
            Me.Show()
        End If
    End Sub

    Public Sub createUndo()
        On Error Resume Next
        ' Clone stores a separate copy of the committed image in undoImage, together with the
        ' unsaved flag.
        undoImage.Image = PictureBox2.Image.Clone
        changesOld = Changes
        canUndo0 = 1
    End Sub

End Class
