' A full-screen photo viewer that walks through file paths held in Form4's lists. It loads each
' file into Form4.tempField, corrects its rotation from a code a hidden helper process writes to
' the registry, and shows the result in PictureBox1. The arrow keys, clicks near the left or right
' edge, geheZurück/geheVorwärts and Timer1 all move through the list via NextImage and the shared
' index bildPos. Timer5 fades the form in and Timer6 fades it out through the shared step counter
' t, while Timer3 hides an idle cursor. Closing hands control back to Form3, which reloads its
' files if one was deleted or starts its editor timer when F4 was pressed.
Imports System.ComponentModel
Imports System.IO
Imports System.IO.StringWriter

Public Class Form5
    ''' <summary>
    ''' Index of the next item NextImage will show, so it is always one past the picture on screen;
    ''' showing item 3 leaves it at 4.
    ''' </summary>
    Dim bildPos = 0
    Dim curFile As String
    ''' <summary>
    ''' Each of these is a 0/1 flag; menuOpen records that the right button opened the context menu,
    ''' and isMouseVisible records whether Cursor.Hide is in effect.
    ''' </summary>
    Dim fileDeleted, gotoEdit, isMouseVisible, menuOpen
    Dim nextEffekt As String
    ''' <summary>
    ''' Fade step from 0 to 10; the form's opacity is t / 10, shared by the fade-in (Timer5) and
    ''' fade-out (Timer6) timers.
    ''' </summary>
    Dim t
    ''' <summary>
    ''' Last mouse position, used by PictureBox1_MouseMove to ignore movements of 8 pixels or less.
    ''' </summary>
    Dim oldX, oldY
    ''' <summary>
    ''' Passes the file on screen to Form3 before closing; the gotoEdit flag then makes closeMe
    ''' start Form3.Timer8.
    ''' </summary>
    Public Sub setGotoEdit()
        On Error Resume Next
        Form3.setFileToEdit(curFile)
        gotoEdit = 1
    End Sub
    Public Sub setBildPos(ByVal p)
        On Error Resume Next
        bildPos = p
    End Sub
    ''' <summary>
    ''' Clicks are split by horizontal zone: the outer 8 % on each side navigates and the middle
    ''' starts the fade-out that closes the viewer.
    ''' </summary>
    Private Sub PictureBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' The first left click after the context menu was opened only clears the flag, so
            ' dismissing the menu does not also navigate or close.
            If menuOpen = 1 Then
                menuOpen = 0

                Exit Sub
            End If
            ' For a 1000-pixel-wide form, x below 80 goes back and x above 920 goes forward.
            If e.X < Me.Width * 0.08 Then
                ' Going back subtracts 2 because bildPos is one past the shown item: showing item
                ' 3 (bildPos 4) becomes bildPos 2, and NextImage shows item 2 and leaves bildPos
                ' at 3. Below 2 the first item is already on screen.
                If bildPos < 2 Then Exit Sub
                bildPos = bildPos - 2
                NextImage()
                Me.Cursor = Cursors.Arrow

            Else

                If e.X > Me.Width * 0.92 Then
                    ' Sammelkorb_work is used only when it holds more than one entry; otherwise
                    ' Dateien is the list. This matches the choice NextImage makes, so the bound
                    ' and the list being shown agree.
                    If bildPos >= IIf(Form4.Sammelkorb_work.Items.Count > 1, Form4.Sammelkorb_work.Items.Count, Form4.Dateien.Items.Count) Then Exit Sub
                    NextImage()
                    Me.Cursor = Cursors.Arrow
                Else
                    ' Timer6 fades the form out and then calls closeMe.
                    Timer6.Enabled = True
                End If

            End If

        End If
        ' Only marks the menu as open; the menu itself is shown by the form's context menu, whose
        ' Opening handler keeps the cursor visible.
        If e.Button = MouseButtons.Right Then
            menuOpen = 1
        End If

    End Sub
    Public Sub Form5_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        On Error Resume Next
        ' Escape stops the automatic advance from Timer1 before fading out, so no new image is
        ' loaded during the fade.
        If e.KeyCode = Keys.Escape Then
            Timer1.Enabled = False
            Timer6.Enabled = True
        End If

        If e.KeyCode = Keys.Delete Then
            ' The stored font size is capped at 9 for Form7's label; the copy capped at 11 is not
            ' used afterwards.
            Dim txtFontSize As String = GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8)
            Dim txtFontSize2 As String = txtFontSize
            If txtFontSize > 11 Then
                txtFontSize = 11
            End If
            If txtFontSize2 > 9 Then
                txtFontSize2 = 9
            End If
            Form7.Label1.Font = New Font(Form3.ToolStripButton7.Font.Name, txtFontSize2)
            Form7.Label1.Text = curFile
            ' Form7 is first shown maximized but fully transparent so its maximized width can be
            ' read, then restored to normal state with that width, making it span the screen while
            ' the dialog is up.
            Form7.WindowState = FormWindowState.Maximized
            Form7.Opacity = 0
            Form7.Show()
            Dim vp As String = Form7.Width
            Form7.WindowState = FormWindowState.Normal
            Form7.Width = vp
            Form7.Timer1.Enabled = False
            Form7.Timer1.Enabled = True
            Dim myDelete
            ' A lang value of "1" selects English texts; any other value gives German.
            If Form4.lang.Text = "1" Then
                myDelete = MsgBox("Do you want to delete the selected photo?" + vbCrLf + "Recovering from the Recycle Bin is not possible.", vbYesNo + MsgBoxStyle.Question, "Delete")
            Else
                myDelete = MsgBox("Soll das ausgewählte Foto gelöscht werden?" + vbCrLf + "Eine Wiederherstellung über den Papierkorb ist nicht möglich.", vbYesNo + MsgBoxStyle.Question, "Löschen")
            End If
            ' Form7 is closed whatever the answer, so it only accompanies the question.
            Form7.Close()
            If myDelete = vbYes Then
                deleteFile()
            Else
                Exit Sub
            End If
        End If
        If e.KeyCode = Keys.Left Then
            If bildPos < 2 Then Exit Sub
            bildPos = bildPos - 2
            NextImage()

        End If
        ' Same bound as the right-edge click: when bildPos equals the list count, the last item is
        ' already shown.
        If e.KeyCode = Keys.Right Then
            If bildPos >= IIf(Form4.Sammelkorb_work.Items.Count > 1, Form4.Sammelkorb_work.Items.Count, Form4.Dateien.Items.Count) Then Exit Sub
            NextImage()

        End If
        ' F4 records the current file for Form3's editor and closes at once, without the fade-out.
        If e.KeyCode = Keys.F4 Then
            setGotoEdit()
            closeMe()
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' One-shot: the timer disables itself, and NextImage disables it again, so every advance needs
    ''' Timer1 to be re-enabled elsewhere.
    ''' </summary>
    Public Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        On Error Resume Next
        Timer1.Enabled = False
        NextImage()
    End Sub
    ''' <summary>
    ''' Shows the item at bildPos and then advances bildPos by one; callers move bildPos first to
    ''' choose which item appears.
    ''' </summary>
    Public Sub NextImage()
        On Error Resume Next
        Timer1.Enabled = False
        Dim bann = 0
        ' The same list choice as the navigation bounds; past the end the picture and info display
        ' are hidden instead of loading anything.
        If Form4.Sammelkorb_work.Items.Count > 1 Then
            If bildPos >= Form4.Sammelkorb_work.Items.Count Then
                bann = 1
            End If
        Else
            If bildPos >= Form4.Dateien.Items.Count Then
                bann = 1
            End If
        End If
        If bann = 1 Then
            PictureBox1.Visible = False
            infoDisplay.Visible = False
            Exit Sub
            End If


            Dim curfile1 As String
            ' The counts in sourceFiles_count1 are computed but not used beyond this block.
            If Form4.Sammelkorb_work.Items.Count > 1 Then
                curfile1 = Form4.Sammelkorb_work.Items(bildPos).ToString
                Dim sourceFiles_count1 As String
                sourceFiles_count1 = Str(Form4.Sammelkorb_work.Items.Count)
            Else
                curfile1 = Form4.Dateien.Items(bildPos).ToString
                Dim sourceFiles_count1 As String
                sourceFiles_count1 = Str(Form4.Dateien.Items.Count)
            End If
        curFile = curfile1
        Dim myResult = 0
        ' Only JPEG, PNG and TIFF extensions (compared in lower case) are checked for orientation;
        ' any other file keeps myResult at 0 and is shown unrotated.
        If LCase(Strings.Right(curfile1, 4)) = ".jpg" Or LCase(Strings.Right(curfile1, 4)) = ".jpe" Or LCase(Strings.Right(curfile1, 5)) = ".jpeg" Or LCase(Strings.Right(curfile1, 5)) = ".jfif" Or LCase(Strings.Right(curfile1, 4)) = ".png" Or LCase(Strings.Right(curfile1, 4)) = ".tif" Or LCase(Strings.Right(curfile1, 5)) = ".tiff" Then
            ' The old result is deleted first so the polling loop below can tell a fresh answer
            ' from a stale one by the missing key.
            DeleteSetting("Operation Center x64 Platform", "Temporary", "Check_Orientation_res")
            SaveSetting("Operation Center x64 Platform", "Temporary", "Check_Orientation_of", curfile1)
            ' The file name goes to the helper through the registry value written above, and its
            ' answer comes back in Check_Orientation_res.
            Shell(My.Application.Info.DirectoryPath + "\OC-all-CPUs-Ext.exe /chkorientation", AppWinStyle.Hide)
            Dim Start1 As Double = Date.UtcNow.Subtract(New Date(2016, 1, 1)).TotalMilliseconds
            Dim Current As Double = Nothing
            Dim Over As Double = Nothing
            ' Polls until the result key appears or more than 5000 ms have passed since Start1. On
            ' a timeout the key is still missing, so the read below falls back to 0 and the image
            ' is shown unrotated.
            Do
                    If GetSetting("Operation Center x64 Platform", "Temporary", "Check_Orientation_res", 99999) = 99999 Then
                        Over = Start1 + 5000
                        Current = Date.UtcNow.Subtract(New Date(2016, 1, 1)).TotalMilliseconds()
                    Else
                        Exit Do
                    End If
                Loop Until Over < Current
                myResult = GetSetting("Operation Center x64 Platform", "Temporary", "Check_Orientation_res", 0)
        End If
            ' The decoded image is copied into a new Bitmap so that the stream and the decoded
            ' image can be released right away while tempField keeps its own copy.
            Dim M1 As New IO.FileStream(curfile1, IO.FileMode.Open, IO.FileAccess.Read)
        Dim loadedImage As Image = Image.FromStream(M1)
        Dim oldTemp As Image = Form4.tempField.Image
        Form4.tempField.Image = New Bitmap(loadedImage)
        loadedImage.Dispose()
        M1.Close()
        ' The previous tempField image is disposed only after it has been replaced and only if it
        ' is a different object.
        If oldTemp IsNot Nothing AndAlso oldTemp IsNot Form4.tempField.Image Then oldTemp.Dispose()
        ' Kept so the previously displayed bitmap can be disposed once the new one is on screen.
        Dim oldShown As Image = PictureBox1.Image
            Dim redrawindicator = 1
            ' The three points are where the source's top-left, top-right and bottom-left corners
            ' land. Mapping top-left to (W,H) and top-right to (0,H) turns the picture upside
            ' down, i.e. a 180° rotation at the same size.
            If myResult = 3 Then
                Dim points5 As Point() = {
                New Point(Form4.tempField.Image.Width, Form4.tempField.Image.Height),
                New Point(0, Form4.tempField.Image.Height),
                New Point(Form4.tempField.Image.Width, 0)}
                Dim destImage5 As New Bitmap(Form4.tempField.Image.Width, Form4.tempField.Image.Height)
                Using g As Graphics = Graphics.FromImage(destImage5)
                    g.DrawImage(Form4.tempField.Image, points5)
                End Using
            PictureBox1.Image = destImage5

                redrawindicator = 0
            End If

            ' Top-left goes to (H,0) and top-right to (H,W), so the source's top edge runs down
            ' the right side: a 90° clockwise turn onto an H-wide, W-tall bitmap.
            If myResult = 6 Then
                Dim points5 As Point() = {
            New Point(Form4.tempField.Image.Height, 0),
            New Point(Form4.tempField.Image.Height, Form4.tempField.Image.Width),
            New Point(0, 0)}

                Dim destImage5 As New Bitmap(Form4.tempField.Image.Height, Form4.tempField.Image.Width)
                Using g As Graphics = Graphics.FromImage(destImage5)
                    g.DrawImage(Form4.tempField.Image, points5)
                End Using
            PictureBox1.Image = destImage5
                redrawindicator = 0
            End If

            ' Top-left goes to (0,W) and top-right to (0,0), so the top edge runs up the left
            ' side: a 90° counter-clockwise turn, used for both codes 8 and 9.
            If myResult = 8 Or myResult = 9 Then
                Dim points5 As Point() = {
            New Point(0, Form4.tempField.Image.Width),
            New Point(0, 0),
            New Point(Form4.tempField.Image.Height, Form4.tempField.Image.Width)}
                Dim destImage5 As New Bitmap(Form4.tempField.Image.Height, Form4.tempField.Image.Width)
                Using g As Graphics = Graphics.FromImage(destImage5)
                    g.DrawImage(Form4.tempField.Image, points5)
                End Using
            PictureBox1.Image = destImage5
                redrawindicator = 0
            End If
            ' Any other code, including 0 from a timeout or a non-checked extension, shows a
            ' clone, so PictureBox1 never shares its bitmap with tempField.
            If redrawindicator = 1 Then
            PictureBox1.Image = Form4.tempField.Image.Clone

            End If
        ' Form4.Clear.Image is excluded because closeMe puts that shared image into PictureBox1,
        ' and disposing it would break later uses.
        If oldShown IsNot Nothing AndAlso oldShown IsNot PictureBox1.Image AndAlso oldShown IsNot Form4.Clear.Image Then oldShown.Dispose()
            bildPos = bildPos + 1

    End Sub
    ''' <summary>
    ''' Runs the resize handler once so the picture box covers the form before the first image is
    ''' shown.
    ''' </summary>
    Private Sub Form5_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        On Error Resume Next
        Form5_Resize(Me, e)
    End Sub
    ''' <summary>
    ''' Clicks on the form outside the picture box follow the same zone rules.
    ''' </summary>
    Private Sub Form5_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        On Error Resume Next
        PictureBox1_MouseDown(Me, e)
    End Sub
    Private Sub Form5_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Timer6.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' The picture box always covers the whole form, which the 8 %/92 % zones in the mouse handlers
    ''' rely on.
    ''' </summary>
    Private Sub Form5_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        On Error Resume Next
        PictureBox1.Width = Me.Width
        PictureBox1.Height = Me.Height
    End Sub
    Private Sub Label1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        On Error Resume Next
        If e.Button = MouseButtons.Left Then
            Timer1.Enabled = False
        End If
    End Sub
    Private Sub Label1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        On Error Resume Next
        If e.Button = MouseButtons.Left Then
            Timer6.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Sets a pan cursor over an edge zone only when a move in that direction is possible, and
    ''' treats larger movements as activity that keeps the cursor visible.
    ''' </summary>
    Private Sub PictureBox1_MouseMove(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseMove
        On Error Resume Next
        If menuOpen = 1 Then
            Exit Sub
        End If
        If e.X < Me.Width * 0.08 Then
            ' At a boundary the GoTo skips the cursor change, leaving whatever cursor was set
            ' before, and continues with the movement check.
            If bildPos < 2 Then GoTo 5
            Me.Cursor = Cursors.PanWest
        Else
            If e.X > Me.Width * 0.92 Then
                If bildPos >= IIf(Form4.Sammelkorb_work.Items.Count > 1, Form4.Sammelkorb_work.Items.Count, Form4.Dateien.Items.Count) Then GoTo 5
                Me.Cursor = Cursors.PanEast
            Else
                Me.Cursor = Cursors.Arrow

            End If
        End If
5:
        ' Movement of more than 8 pixels on either axis counts as activity: from (100,100) to
        ' (105,110) is activity because y changed by 10.
        Dim mMove = 0
        If e.X - oldX < -8 Or e.X - oldX > 8 Then
            mMove = 1
        End If
        If e.Y - oldY < -8 Or e.Y - oldY > 8 Then
            mMove = 1
        End If
        ' Restarting Timer3 delays hiding the cursor again; isMouseVisible keeps Show and Hide
        ' calls paired.
        If mMove = 1 Then
            Timer3.Enabled = False
            Timer3.Enabled = True
            If isMouseVisible = 0 Then
                Cursor.Show()
                isMouseVisible = 1
            End If
        End If
        oldX = e.X
        oldY = e.Y
    End Sub
    ''' <summary>
    ''' Resets navigation, fade and cursor state and applies the saved view mode; the first image
    ''' still has to be shown by a NextImage call.
    ''' </summary>
    Public Sub initForm(ByVal p As String)
        On Error Resume Next
        isMouseVisible = 1
        menuOpen = 0
        oldX = 0
        oldY = 0
        PictureBox1.Visible = True
        bildPos = 0
        fileDeleted = 0
        t = 0
        ' An empty argument keeps the previous curFile.
        If Len(p) > 0 Then
            curFile = p
        End If
        ' Default mode "2" means full view; each size method also writes the mode back to the
        ' setting.
        If GetSetting("Operation Center x64 Platform", "Settings", "View_Viewmode", "2") = "0" Then
            sizeFit()
        End If
        If GetSetting("Operation Center x64 Platform", "Settings", "View_Viewmode", "2") = "1" Then
            sizeOrig()
        End If
        If GetSetting("Operation Center x64 Platform", "Settings", "View_Viewmode", "2") = "2" Then
            sizeFull()
        End If
        If Form4.lang.Text = "1" Then
            PictureBox1.AccessibleDescription = "Full screen view of a photo"
        End If
        ' Restarting Timer3 starts the idle countdown after which the cursor is hidden.
        Timer3.Enabled = False
        Timer3.Enabled = True
    End Sub
    ''' <summary>
    ''' Fade-in: each tick raises t by one, so from 0 it takes ten ticks to reach full opacity and
    ''' the eleventh tick stops the timer.
    ''' </summary>
    Private Sub Timer5_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer5.Tick
        On Error Resume Next
        ' With transparency turned off in the settings, the form becomes opaque at once and t is
        ' set to 10 so a later fade-out starts from full.
        If GetSetting("Operation Center x64 Platform", "Settings", "View_transp", 1) = 1 Then

            If t = 10 Then
                Timer5.Enabled = False
                Exit Sub
            End If
            t = t + 1
            Me.Opacity = t / 10
        Else
            Timer5.Enabled = False
            t = 10
            Me.Opacity = 1

        End If
    End Sub
    ''' <summary>
    ''' Puts the shared Clear image into the picture box before closing, then restores the cursor
    ''' and returns to Form3, telling it to reload after a deletion or to start its editor timer
    ''' after F4.
    ''' </summary>
    Public Sub closeMe()
        On Error Resume Next
        PictureBox1.Image = Form4.Clear.Image
        If isMouseVisible = 0 Then
            Cursor.Show()
            isMouseVisible = 1
        End If
        Form3.Show()
        If fileDeleted = 1 Then
            Form3.EinlesenLokal()
        End If
        If gotoEdit = 1 Then
            Form3.Timer8.Enabled = True
        End If
        Me.Close()

    End Sub
    ''' <summary>
    ''' Deletes curFile, removes it from Dateien, and moves on to the item that followed it, or
    ''' closes when Dateien is empty.
    ''' </summary>
    Sub deleteFile()
        On Error Resume Next
        ' Resetting the attributes to normal lets read-only files be deleted.
        IO.File.SetAttributes(curFile, vbNormal)
        ' DeleteFile without a recycle option removes the file permanently, as the confirmation
        ' text states.
        My.Computer.FileSystem.DeleteFile(curFile)
        If Not (File.Exists(curFile)) Then
            Form4.Dateien.Items.Remove(curFile)
        End If
        fileDeleted = 1
        ' bildPos drops to the deleted item's index, which now holds the following item. With 5
        ' items and index 2 on screen (bildPos 3) it becomes 2, and old item 3 is shown next.
        bildPos = bildPos - 1
        If Form4.Dateien.Items.Count = 0 Then
            closeMe()
            Exit Sub
        Else
            ' When the last item was deleted, one more step back shows the new last item: showing
            ' index 4 of 5 gives bildPos 4, then 3.
            If bildPos >= Form4.Dateien.Items.Count Then bildPos = bildPos - 1

        End If
        NextImage()
    End Sub
    Private Sub CloseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error Resume Next
        Timer1.Enabled = False
        Timer6.Enabled = True
    End Sub
    ''' <summary>
    ''' Same back-step as the left key, for callers outside this form.
    ''' </summary>
    Public Sub geheZurück()
        On Error Resume Next
        If bildPos < 2 Then Exit Sub
        bildPos = bildPos - 2
        NextImage()
    End Sub
    ''' <summary>
    ''' Bounded by Dateien alone, unlike the key and edge-click paths, which check Sammelkorb_work
    ''' first.
    ''' </summary>
    Public Sub geheVorwärts()
        On Error Resume Next
        If bildPos >= Form4.Dateien.Items.Count Then Exit Sub
        NextImage()
    End Sub
    ''' <summary>
    ''' Fade-out: waits while a fade-in is still running, then lowers t by one per tick and calls
    ''' closeMe once t reaches 0.
    ''' </summary>
    Private Sub Timer6_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer6.Tick
        On Error Resume Next
        If Timer5.Enabled Then Exit Sub
        ' With transparency off in the settings, the form closes on the first tick without fading.
        If GetSetting("Operation Center x64 Platform", "Settings", "View_transp", 1) = 1 Then

            If t = 0 Then
                Timer6.Enabled = False
                closeMe()
            Else
                t = t - 1
                Me.Opacity = t / 10
            End If
        Else
            t = 0
            Timer6.Enabled = False
            closeMe()
        End If
    End Sub
    Private Sub AnBildschirmAnpassenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AnBildschirmAnpassenToolStripMenuItem.Click
        On Error Resume Next
        sizeFit()
    End Sub
    Private Sub BildfüllendToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BildfüllendToolStripMenuItem.Click
        On Error Resume Next
        sizeFull()
    End Sub
    Private Sub OriginalgrößeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OriginalgrößeToolStripMenuItem.Click
        On Error Resume Next
        sizeOrig()
    End Sub
    ''' <summary>
    ''' Zooms only images larger than the form in either dimension, so smaller images are centred at
    ''' their own size. The choice uses the image shown now and is not redone when NextImage changes
    ''' the picture.
    ''' </summary>
    Public Sub sizeFit()
        On Error Resume Next
        AnBildschirmAnpassenToolStripMenuItem.Checked = True
        BildfüllendToolStripMenuItem.Checked = False
        OriginalgrößeToolStripMenuItem.Checked = False
        SaveSetting("Operation Center x64 Platform", "Settings", "View_Viewmode", "0")
        If PictureBox1.Image.Width > Me.Width Or PictureBox1.Image.Height > Me.Height Then
            PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Else
            PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        End If
        menuOpen = 0
    End Sub
    ''' <summary>
    ''' Zoom in full mode scales every image to fit the form, enlarging small ones too.
    ''' </summary>
    Public Sub sizeFull()
        On Error Resume Next
        AnBildschirmAnpassenToolStripMenuItem.Checked = False
        BildfüllendToolStripMenuItem.Checked = True
        OriginalgrößeToolStripMenuItem.Checked = False
        SaveSetting("Operation Center x64 Platform", "Settings", "View_Viewmode", "2")
        PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        menuOpen = 0
    End Sub
    ''' <summary>
    ''' CenterImage shows the image at its original pixel size, cropped by the form edges if it is
    ''' larger.
    ''' </summary>
    Public Sub sizeOrig()
        On Error Resume Next
        AnBildschirmAnpassenToolStripMenuItem.Checked = False
        BildfüllendToolStripMenuItem.Checked = False
        OriginalgrößeToolStripMenuItem.Checked = True
        SaveSetting("Operation Center x64 Platform", "Settings", "View_Viewmode", "1")
        PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        menuOpen = 0
    End Sub
    ''' <summary>
    ''' Copies the displayed bitmap, so a rotation applied by NextImage is included.
    ''' </summary>
    Private Sub InDieZwischenablagekopierenToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InDieZwischenablagekopierenToolStripMenuItem1.Click
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor
        Clipboard.SetImage(PictureBox1.Image)
        menuOpen = 0
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub InDieZwischenablagekopierenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InDieZwischenablagekopierenToolStripMenuItem.Click
        On Error Resume Next
        InDieZwischenablagekopierenToolStripMenuItem1_Click(Me, e)
    End Sub
    ''' <summary>
    ''' Idle timer: hides the cursor after movement stops, but not while the context menu is open or
    ''' when it is already hidden.
    ''' </summary>
    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        On Error Resume Next
        Timer3.Enabled = False
        If isMouseVisible = 0 Then
            Exit Sub
        End If
        If menuOpen = 1 Then
            Exit Sub
        End If
        Cursor.Hide()
        isMouseVisible = 0
    End Sub
    ''' <summary>
    ''' Opening the menu restarts the idle countdown and brings back a hidden cursor so the menu can
    ''' be used.
    ''' </summary>
    Private Sub ContextMenuStrip1_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip1.Opening
        On Error Resume Next
        Timer3.Enabled = False
        Timer3.Enabled = True
        If isMouseVisible = 0 Then
            Cursor.Show()
            isMouseVisible = 1
        End If
    End Sub

    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click

    End Sub
End Class
