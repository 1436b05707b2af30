' Handles Form3's toolbar, mouse, menu and timer events for a photo browser whose file list,
' selection basket and current folder live on Form4. The wallpaper button loads the chosen photo
' and asks a helper program for its orientation through registry settings. It turns the picture
' upright if needed, writes it as a PNG under My Documents and runs the helper again to apply it.
' The description button works out which folder and file are meant, reads any saved text from that
' folder's Descriptions.oc and passes both to Form35, shown as a modal dialog. Most other handlers
' hide menus, move keyboard focus to getKeys, toggle settings or forward to Form3's own file
' routines.
Imports System.IO
Imports System.ComponentModel
Partial Public Class Form3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sets the selected photo as desktop wallpaper. The Shift and Ctrl flags are reset first, so a
    ''' modifier state from before the click does not carry over.
    ''' </summary>
    Private Sub ToolStripButton17_Click(sender As Object, e As EventArgs) Handles ToolStripButton17.Click
        On Error Resume Next
        hideOptionsBar()
        Me.Refresh()
        shiftPressed = 0
        strgPressed = 0


        If Form4.Dateien.Items.Count = 0 Then
            Exit Sub
        End If
        ' Sammelkorb_work is checked only after finishSammelkorb has run, so the count reflects
        ' its result; an empty list ends the handler before any file or registry work.
        finishSammelkorb()
        If Form4.Sammelkorb_work.Items.Count = 0 Then
            Exit Sub
        End If
        Dim Sammelkorb_ImageSelected As String

        Dim MyDocuments As String = FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\"

        'Save Wallpaper

        Sammelkorb_ImageSelected = Form4.Dateien.Items(ImageSelected).ToString
        ' With more than one entry in the work list, the path comes from lccopy instead of the
        ' highlighted list item.
        If Form4.Sammelkorb_work.Items.Count > 1 Then
            Sammelkorb_ImageSelected = lccopy
        End If

        Me.Cursor = Cursors.WaitCursor

        Dim Check_Orientation_res As Integer = 0

        ' Only JPEG, PNG and TIFF names go through the orientation check, compared
        ' case-insensitively on the last four or five characters, e.g. "IMG.JPEG" matches ".jpeg".
        ' Any other file keeps Check_Orientation_res at 0 and is copied unrotated.
        If LCase(Microsoft.VisualBasic.Right(Sammelkorb_ImageSelected, 4)) = ".jpg" Or LCase(Microsoft.VisualBasic.Right(Sammelkorb_ImageSelected, 4)) = ".jpe" Or LCase(Microsoft.VisualBasic.Right(Sammelkorb_ImageSelected, 5)) = ".jpeg" Or LCase(Microsoft.VisualBasic.Right(Sammelkorb_ImageSelected, 5)) = ".jfif" Or LCase(Microsoft.VisualBasic.Right(Sammelkorb_ImageSelected, 4)) = ".png" Or LCase(Microsoft.VisualBasic.Right(Sammelkorb_ImageSelected, 4)) = ".tif" Or LCase(Microsoft.VisualBasic.Right(Sammelkorb_ImageSelected, 5)) = ".tiff" Then

            ' The old result is deleted before the helper starts, so the wait loop below sees the
            ' 99999 default until the helper writes a fresh value. The path to inspect is handed
            ' over in Check_Orientation_of.
            DeleteSetting("Operation Center x64 Platform", "Temporary", "Check_Orientation_res")
            SaveSetting("Operation Center x64 Platform", "Temporary", "Check_Orientation_of", Sammelkorb_ImageSelected)

            Shell(My.Application.Info.DirectoryPath & "\OC-all-CPUs-Ext.exe /chkorientation", AppWinStyle.Hide)

            ' Times are milliseconds since a fixed reference, and only differences matter. Zeit2
            ' is always Aktuell plus 5000, so the loop gives up five seconds after the helper was
            ' started even if it never answers.
            Dim Aktuell As Double = (DateTime.UtcNow - New DateTime(2016, 1, 1, 0, 0, 0, 0)).TotalMilliseconds
            Dim Zeit2 As Double
            ' Spins without sleeping until the result key exists. While the key is absent,
            ' GetSetting returns the string "99999", which compares equal to the number.
            While GetSetting("Operation Center x64 Platform", "Temporary", "Check_Orientation_res", CStr(99999)) = 99999
                Zeit2 = Aktuell + 5000
                If Zeit2 < (DateTime.UtcNow - New DateTime(2016, 1, 1, 0, 0, 0, 0)).TotalMilliseconds Then
                    Exit While
                End If
            End While

            ' If the wait timed out, the key is still missing and the default 0 leaves the picture
            ' unrotated.
            Check_Orientation_res = GetSetting("Operation Center x64 Platform", "Temporary", "Check_Orientation_res", CStr(0))

        End If


        ' The file is read through a stream rather than by path, and the stream has to stay open
        ' while tempField.Image depends on it.
        Dim fs As New System.IO.FileStream(Sammelkorb_ImageSelected, System.IO.FileMode.Open, System.IO.FileAccess.Read)

        Form4.tempField.Image = Nothing

        Form4.tempField.Image = Image.FromStream(fs)

        Dim bmp
        Dim DrawImg As Integer = 1

        ' Value 3: the three points are where the source's top-left, top-right and bottom-left
        ' corners land: (W,H), (0,H) and (W,-1). This flips both axes, a half turn at the original
        ' size.
        If Check_Orientation_res = 3 Then
            Dim destCorners() As Point = {New Point(Form4.tempField.Image.Width, Form4.tempField.Image.Height), New Point(0, Form4.tempField.Image.Height), New Point(Form4.tempField.Image.Width, -1)}
            Dim srcBitmap As New Bitmap(Form4.tempField.Image.Width, Form4.tempField.Image.Height)

            Using g As Graphics = Graphics.FromImage(srcBitmap)
                g.DrawImage(Form4.tempField.Image, destCorners)
            End Using

            bmp = New Bitmap(srcBitmap, srcBitmap.Width, srcBitmap.Height)
            DrawImg = 0
        End If

        ' Value 6: the target is H wide and W high, so a 4000x3000 photo becomes 3000x4000.
        ' Top-left goes to (H,0) and top-right to (H,W), so the top edge runs down the right side,
        ' a quarter turn clockwise.
        If Check_Orientation_res = 6 Then
            Dim destCorners() As Point = {New Point(Form4.tempField.Image.Height, 0), New Point(Form4.tempField.Image.Height, Form4.tempField.Image.Width), New Point(0, 0)}
            Dim srcBitmap As New Bitmap(Form4.tempField.Image.Height, Form4.tempField.Image.Width)

            Using g As Graphics = Graphics.FromImage(srcBitmap)
                g.DrawImage(Form4.tempField.Image, destCorners)
            End Using

            bmp = New Bitmap(srcBitmap, srcBitmap.Width, srcBitmap.Height)
            DrawImg = 0
        End If

        ' Values 8 and 9: top-left lands at (0,W) and top-right at (0,0), so the top edge runs up
        ' the left side. The result is a quarter turn counterclockwise into an H by W bitmap.
        If Check_Orientation_res = 8 Or Check_Orientation_res = 9 Then
            Dim destCorners() As Point = {New Point(0, Form4.tempField.Image.Width), New Point(0, 0), New Point(Form4.tempField.Image.Height, Form4.tempField.Image.Width)}
            Dim srcBitmap As New Bitmap(Form4.tempField.Image.Height, Form4.tempField.Image.Width)

            Using g As Graphics = Graphics.FromImage(srcBitmap)
                g.DrawImage(Form4.tempField.Image, destCorners)
            End Using

            bmp = New Bitmap(srcBitmap, srcBitmap.Width, srcBitmap.Height)
            DrawImg = 0
        End If

        ' When no rotation was applied (any other result, including 0), bmp is a straight copy at
        ' the source size. That copy no longer needs the stream closed next.
        If DrawImg = 1 Then
            bmp = New Bitmap(Form4.tempField.Image, Form4.tempField.Image.Width, Form4.tempField.Image.Height)
        End If
        ' The stream stays open until the photo has been drawn into bmp.
        fs.Close()

        ' Both earlier wallpaper files are made writable and removed. If either is missing, the
        ' resulting error is skipped by On Error Resume Next.
        File.SetAttributes(MyDocuments & "Operation Center Wallpaper.jpg", vbNormal)
        File.SetAttributes(MyDocuments & "Operation Center Wallpaper.png", vbNormal)

        My.Computer.FileSystem.DeleteFile(MyDocuments & "Operation Center Wallpaper.jpg")
        My.Computer.FileSystem.DeleteFile(MyDocuments & "Operation Center Wallpaper.png")

        ' Always written as PNG, whatever the source format.
        ' Saved through a stream: under Mono GDI+ opens a path by itself, past MONO_IOMAP.
        Using wfs As FileStream = File.Create(MyDocuments & "Operation Center Wallpaper.png")
            bmp.Save(wfs, Imaging.ImageFormat.Png)
        End Using

        ' Replacing tempField's image with a copy of Form4.Clear's image drops the photo that was
        ' loaded from the file.
        Form4.tempField.Image = Form4.Clear.Image.Clone

        ' The helper is started again, this time visibly and with /wallpaper, after the Using
        ' block has fully written and closed the PNG.
        Shell(My.Application.Info.DirectoryPath & "\OC-all-CPUs-Ext.exe /wallpaper", AppWinStyle.NormalFocus)
        Me.Cursor = Cursors.Arrow

    End Sub
    ''' <summary>
    ''' A left click returns keyboard focus to getKeys, whose key events go to Form3_KeyDown and
    ''' Form3_KeyUp; a middle click pages down.
    ''' </summary>
    Private Sub Panel9_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Panel9.MouseUp
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            getKeys.Focus()
        End If
        If e.Button = Windows.Forms.MouseButtons.Middle Then
            onePageDown()
        End If
    End Sub
    Private Sub leftSpace_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles leftSpace.MouseMove
        On Error Resume Next
        ' Moving over leftSpace hides the scrollbar unless Timer15 is running.
        If VScrollBar1.Visible = True And Timer15.Enabled = False Then
            VScrollBar1.Visible = False
            ' treeViewIsTop is copied before getKeys takes focus, so the decision to show Form31
            ' uses the value it had when the mouse arrived.
            Dim TreeIsTop As Object = treeViewIsTop
            If treeViewIsTop = 1 Then
                Form31.TopMost = True
            End If
            getKeys.Focus()
            If TreeIsTop = 1 Then

                Form31.Show()
                Form31.checkTopMost()

            End If
        End If

    End Sub
    Private Sub leftSpace_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles leftSpace.MouseUp
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            getKeys.Focus()
        End If
        If e.Button = Windows.Forms.MouseButtons.Middle Then
            onePageDown()
        End If
    End Sub

    Private Sub NavToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NavToolStripMenuItem.Click
        On Error Resume Next
        ' Ignored while Timer2 is running.
        If Timer2.Enabled = True Then
            Exit Sub
        End If
        tsb8_md()
    End Sub

    ''' <summary>
    ''' Opens Form35 to edit the description of the selected photo or photos. Any open Form35 is
    ''' closed first, so the dialog is rebuilt from the current selection each time.
    ''' </summary>
    Private Sub ToolStripButton18_Click(sender As Object, e As EventArgs) Handles ToolStripButton18.Click
        On Error Resume Next
        hideOptionsBar()
        shiftPressed = 0
        strgPressed = 0
        minimizeExtraWindows()
        Form35.Close()


        finishSammelkorb()
        If Form4.Sammelkorb_work.Items.Count = 0 Then
            Exit Sub
        End If

        ' The first two characters of the location name the drive to check, e.g. "D:" from
        ' "D:\Fotos\". An optical drive ends the handler with a message, in English when lang is
        ' "1" and in German otherwise.
        checkIfOptical(Microsoft.VisualBasic.Left(Form4.Location.Text, 2))

        If Form4.isOptical.Text = "1" Then
            Me.Cursor = Cursors.Arrow
            If Form4.lang.Text = "1" Then
                MsgBox("This drive is read-only.", vbCritical, "Edit Description")
            Else
                MsgBox("Dieses Laufwerk kann nicht beschrieben werden.", vbCritical, "Beschreibung bearbeiten")
            End If
            Exit Sub
        End If

        ' In the search result view, Location holds the text "Suchergebnis" rather than a folder.
        ' The folder is therefore taken from the selected file's own path, and only a single photo
        ' is accepted.
        If Form4.Location.Text = "Suchergebnis" Then

            If Form4.Sammelkorb_work.Items.Count > 1 Then
                If Form4.lang.Text = "1" Then
                    MsgBox("The description of multiple photos cannot be edited in the search result.", vbInformation, "Edit Description")
                Else
                    MsgBox("Die Beschreibung mehrerer Fotos kann im Suchergebnis nicht bearbeitet werden.", vbInformation, "Beschreibung bearbeiten")
                End If
                Form4.Sammelkorb_work.Items.Clear()
                Exit Sub
            Else
                Dim Sammelkorb_Name As String = ""

                ' Walks back from the end of the path to the last backslash and keeps everything
                ' up to and including it, e.g. "C:\Fotos\Urlaub\a.jpg" gives "C:\Fotos\Urlaub\".
                For Step1 = Len(Form4.Dateien.Items(ImageSelected).ToString) To 1 Step -1
                    If Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form4.Dateien.Items(ImageSelected).ToString, Step1), 1) = "\" Then
                        Sammelkorb_Name = Microsoft.VisualBasic.Left(Form4.Dateien.Items(ImageSelected).ToString, Step1)
                        Exit For
                    End If
                Next
10:
                ' Descriptions.oc is read as pairs of lines: the first line of each pair is
                ' compared with the file name, and the second is the text put into
                ' Form35.TextBox1. An empty file or an unpaired last line stops the loop. A match
                ' does not end the loop, so the last matching pair wins.
                If File.Exists(Sammelkorb_Name & "Descriptions.oc") Then
                    FileOpen(1, Sammelkorb_Name & "Descriptions.oc", OpenMode.Input)
                    Do While Not EOF(1)
                        If LOF(1) = 0 Then
                            Exit Do
                        End If

                        Dim Sammelkorb_Beschreibung_Lokal As String = LineInput(1)
                        If EOF(1) Then
                            Exit Do
                        End If

                        Dim Sammelkorb_FileName As String = LineInput(1)
                        ' With these attribute flags, Dir returns just the file name when the file
                        ' exists, even if it is hidden, read-only or system. The comparison is
                        ' therefore by name only and ignores case.
                        Dim Sammelkorb_FilePath As String = Sammelkorb_Name & Dir(Form4.Dateien.Items(ImageSelected).ToString, vbReadOnly Or vbHidden Or vbSystem)

                        If LCase(Dir(Sammelkorb_FilePath, vbReadOnly Or vbHidden Or vbSystem Or vbDirectory)) = LCase(Sammelkorb_Beschreibung_Lokal) Then
                            Form35.TextBox1.Text = Sammelkorb_FileName
                        End If

                    Loop
                    FileClose(1)
                End If
            End If
        Else

            ' For several photos outside the search view, the user chooses between editing all of
            ' them and editing only the last clicked one.
            If Form4.Sammelkorb_work.Items.Count > 1 Then
                Dim msg

                If Form4.lang.Text = "1" Then
                    msg = MsgBox("You have selected more than one photo. Do you want to edit the descriptions of all of these photos?", vbQuestion + vbYesNo, "Edit Descriptions")
                Else
                    msg = MsgBox("Sie haben mehrere Fotos ausgewählt. Möchten Sie die Beschreibung aller dieser Fotos bearbeiten?", vbQuestion + vbYesNo, "Beschreibung bearbeiten")
                End If

                ' On No, the work list is rebuilt as the last clicked file plus the end marker
                ' "ZZZZZZZ:END", and that file's description is looked up in the current folder.
                If msg = vbNo Then
                    Form4.Sammelkorb_work.Items.Clear()
                    Form4.Sammelkorb_work.Items.Add(lastClickedStatusFull)
                    Form4.Sammelkorb_work.Items.Add("ZZZZZZZ:END")

                    ' Location.Text is joined directly with the file name, so it is expected to
                    ' end in a backslash.
                    If File.Exists(Form4.Location.Text & "Descriptions.oc") Then

                        FileOpen(1, Form4.Location.Text & "Descriptions.oc", OpenMode.Input)
                        Do Until EOF(1)
                            If LOF(1) = 0 Then
                                Exit Do
                            End If

                            Dim Sammelkorb_Beschreibung_Lokal As String = LineInput(1)
                            If EOF(1) Then
                                Exit Do
                            End If

                            Dim Sammelkorb_FileName As String = LineInput(1)
                            Dim Sammelkorb_FilePath As String = Form4.Location.Text & Dir(lastClickedStatusFull, vbReadOnly Or vbHidden Or vbSystem)

                            If LCase(Dir(Sammelkorb_FilePath, vbReadOnly Or vbHidden Or vbSystem Or vbDirectory)) = LCase(Sammelkorb_Beschreibung_Lokal) Then
                                Form35.TextBox1.Text = Sammelkorb_FileName
                            End If

                        Loop
                        FileClose(1)
                    End If
                Else
                    ' On Yes, the text box starts empty instead of showing any one photo's text.
                    Form35.TextBox1.Text = ""
                End If

            End If

            ' A list with more than one entry skips the lookup below. After a No this includes the
            ' rebuilt two-entry list, whose description was already loaded above.
            If Form4.Sammelkorb_work.Items.Count > 1 Then GoTo NoNext

            ' For a single selection, this is the same pair-wise lookup as above, applied to the
            ' highlighted file in the current folder.
            If File.Exists(Form4.Location.Text & "Descriptions.oc") Then
                FileOpen(1, Form4.Location.Text & "Descriptions.oc", OpenMode.Input)
                Do Until EOF(1)
                    If LOF(1) = 0 Then
                        Exit Do
                    End If

                    Dim Sammelkorb_Beschreibung_Lokal As String = LineInput(1)
                    If EOF(1) Then
                        Exit Do
                    End If

                    Dim Sammelkorb_FileName As String = LineInput(1)
                    Dim Sammelkorb_FilePath As String = Form4.Location.Text & Dir(Form4.Dateien.Items(ImageSelected).ToString, vbReadOnly Or vbHidden Or vbSystem)

                    If LCase(Dir(Sammelkorb_FilePath, vbReadOnly Or vbHidden Or vbSystem Or vbDirectory)) = LCase(Sammelkorb_Beschreibung_Lokal) Then
                        Form35.TextBox1.Text = Sammelkorb_FileName
                    End If
                Loop
                FileClose(1)
            End If

        End If
NoNext:

        ' Form35 receives the bare file name and the folder with its trailing backslash; in the
        ' search view the folder is found the same way as above.
        If Form4.Location.Text = "Suchergebnis" Then
            Dim Sammelkorb_Name As String = ""

            For Step1 = Len(Form4.Dateien.Items(ImageSelected).ToString) To 1 Step -1
                If Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form4.Dateien.Items(ImageSelected).ToString, Step1), 1) = "\" Then
                    Sammelkorb_Name = Microsoft.VisualBasic.Left(Form4.Dateien.Items(ImageSelected).ToString, Step1)
                    Exit For
                End If
            Next

20:
            Form35.selectedFile(Dir(Form4.Dateien.Items(ImageSelected).ToString, vbReadOnly Or vbHidden Or vbSystem), Sammelkorb_Name)
        Else
            Form35.selectedFile(Dir(Form4.Dateien.Items(ImageSelected).ToString, vbReadOnly Or vbHidden Or vbSystem), Form4.Location.Text)
        End If

        ' Form35's Label2 and CheckBox1 appear only when the work list has more than one entry,
        ' which includes the two-entry list left after a No.
        If Form4.Sammelkorb_work.Items.Count > 1 Then
            Form35.Label2.Visible = True
            Form35.CheckBox1.Visible = True
        Else
            Form35.Label2.Visible = False
            Form35.CheckBox1.Visible = False
        End If

        ' initForm runs after selectedFile and the text box have been set, and then the dialog is
        ' shown modally.
        Form35.initForm()
        Form35.ShowDialog()
    End Sub

    Private Sub Nav_MouseDown(sender As Object, e As MouseEventArgs) Handles Nav.MouseDown
        On Error Resume Next
        hideOptionsBar()
    End Sub

    Private Sub Label1_MouseDown(sender As Object, e As MouseEventArgs) Handles Label1.MouseDown
        On Error Resume Next
        hideOptionsBar()
    End Sub

    Private Sub lastClickedStatus_MouseDown(sender As Object, e As MouseEventArgs) Handles lastClickedStatus.MouseDown
        On Error Resume Next
        hideOptionsBar()
    End Sub

    ''' <summary>
    ''' Closes whichever of the three menus is open.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next

        If NavMenu.Visible Then
            NavMenu.Visible = False
        End If

        If MainMenu.Visible Then
            MainMenu.Visible = False
        End If

        If LayoutMenu.Visible Then
            LayoutMenu.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' getKeys receives the keyboard while it has focus, so its key events are passed to the form's
    ''' own handlers with the form as sender.
    ''' </summary>
    Private Sub getKeys_KeyDown(sender As Object, e As KeyEventArgs) Handles getKeys.KeyDown
        On Error Resume Next
        Form3_KeyDown(Me, e)
    End Sub

    Private Sub getKeys_KeyUp(sender As Object, e As KeyEventArgs) Handles getKeys.KeyUp
        On Error Resume Next
        Form3_KeyUp(Me, e)
    End Sub

    ''' <summary>
    ''' Disables itself before moving focus to VScrollBar1, so it acts once per start.
    ''' </summary>
    Private Sub Timer11_Tick(sender As Object, e As EventArgs) Handles Timer11.Tick
        On Error Resume Next
        Timer11.Enabled = False
        VScrollBar1.Focus()
    End Sub

    Private Sub ToolStripMenuItem3_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem3.Click
        On Error Resume Next

        Me.Cursor = Cursors.WaitCursor
        ' Copies the current location text to the clipboard.
        Clipboard.SetText(Form4.Location.Text)
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub PfadAusZwischenablageeinfügenToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles PfadAusZwischenablageeinfügenToolStripMenuItem1.Click
        On Error Resume Next
        ' Only an existing directory replaces Location.Text, and EinlesenLokal then reads that
        ' folder.
        If Directory.Exists(Clipboard.GetText) = False Then
            If Form4.lang.Text = "1" Then
                MsgBox("The inserted path does not exist.", vbCritical, "Open")
            Else
                MsgBox("Der eingefügte Pfad existiert nicht.", vbCritical, "Öffnen")
            End If
            Exit Sub
        End If
        Form4.Location.Text = Clipboard.GetText
        EinlesenLokal()
    End Sub

    ''' <summary>
    ''' Paste is enabled only when the clipboard holds text. The two check marks mirror
    ''' ToolStripButton34 and ToolStripButton25.
    ''' </summary>
    Private Sub ContextMenuStrip2_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip2.Opening
        On Error Resume Next
        PfadAusZwischenablageeinfügenToolStripMenuItem1.Enabled = False
        If Len(Clipboard.GetText) > 0 Then PfadAusZwischenablageeinfügenToolStripMenuItem1.Enabled = True

        On Error Resume Next
        DateinameAnzeigenToolStripMenuItem1.Checked = False
        StatusleisteToolStripMenuItem1.Checked = False
        If ToolStripButton34.Checked = True Then
            DateinameAnzeigenToolStripMenuItem1.Checked = True
        End If
        If ToolStripButton25.Checked = True Then
            StatusleisteToolStripMenuItem1.Checked = True
        End If
    End Sub

    Private Sub ToolStripButton20_Click(sender As Object, e As EventArgs) Handles ToolStripButton20.Click
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor
        shiftPressed = 0
        strgPressed = 0
        ' Photo_Show_Grid defaults to 1 when it was never saved. The first click on a fresh
        ' setting therefore turns the grid off and unchecks the button.
        If GetSetting("Operation Center x64 Platform", "Settings", "Photo_Show_Grid", CStr(1)) = 0 Then
            SaveSetting("Operation Center x64 Platform", "Settings", "Photo_Show_Grid", CStr(1))
            ToolStripButton20.Checked = True
        Else
            SaveSetting("Operation Center x64 Platform", "Settings", "Photo_Show_Grid", CStr(0))
            ToolStripButton20.Checked = False
        End If

        ' Timer1_Tick runs right away instead of waiting for the timer.
        Timer1_Tick(Me, e)

        LayoutMenu.Visible = False
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub Timer13_Tick(sender As Object, e As EventArgs) Handles Timer13.Tick
        On Error Resume Next
        ' Timer13 only switches itself off here.
        Timer13.Enabled = False
    End Sub

    Private Sub Timer12_Tick(sender As Object, e As EventArgs) Handles Timer12.Tick
        On Error Resume Next
        ' Acts once per start. With exactly one ListView item selected, it opens that item through
        ' the double-click handler and restarts Timer7, where the off-on pair resets its interval.
        Timer12.Enabled = False
        If ListView1.SelectedItems.Count = 1 Then
            ListView1_DoubleClick(Me, e)
            Timer7.Enabled = False
            Timer7.Enabled = True
        End If
    End Sub

    Private Sub P127_Click(sender As Object, e As EventArgs) Handles P127.Click

    End Sub

    Private Sub LöschenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LöschenToolStripMenuItem.Click
        On Error Resume Next
        ' These menu entries forward to Form3's delete, copy, move, rename and reload routines. An
        ' error raised in them resumes after the call.
        Löschen()
    End Sub

    Private Sub KopierenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles KopierenToolStripMenuItem.Click
        On Error Resume Next
        Kopieren()
    End Sub

    Private Sub VerschiebenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VerschiebenToolStripMenuItem.Click
        On Error Resume Next
        Verschieben()
    End Sub

    Private Sub UmbenennenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles UmbenennenToolStripMenuItem.Click
        On Error Resume Next
        Umbenennen()
    End Sub

    Private Sub NeuEinlesenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NeuEinlesenToolStripMenuItem.Click
        On Error Resume Next
        EinlesenLokal()
    End Sub
End Class
