' Handles the results list of a file search window: opening, editing and launching the selected
' entry, sorting its columns, and picking a search root from ComboBox1. Each list item carries the
' file name in Text and its folder in SubItems(1), so most handlers build the full path by joining
' the two. Hidden columns 6, 7 and 8 hold sort keys that the column-click handler sorts on, and
' the width handlers keep those columns collapsed. Viewing and editing hand work to companion
' executables in the application folder through Shell, with the orientation check exchanging data
' through the VB settings store. While ProgressBar1 is visible, most handlers return at once.
Imports System.IO

Partial Public Class Form36
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows the selected file. Raster and metafile extensions open in the modal Form2 viewer, with
    ''' JPEG, PNG and TIFF first rotated by an orientation code from a helper process; any other
    ''' file goes to OCEdit.exe.
    ''' </summary>
    Private Sub BetrachtenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BetrachtenToolStripMenuItem.Click
        ' Errors are suppressed, so a failing step, such as reading SelectedItems.Item(0) with
        ' nothing selected, is skipped rather than raised.
        On Error Resume Next
        If ProgressBar1.Visible = True Then Exit Sub
        ' GOE becomes 1 when the case-insensitive suffix matches any listed image type;
        ' five-character suffixes are tested separately, so "photo.JPEG" matches through the
        ' ".jpeg" test.
        Dim GOE As Integer = 0
        If LCase(Microsoft.VisualBasic.Right(ListView1.SelectedItems.Item(0).Text, 4)) = ".bmp" Then GOE = 1
        If LCase(Microsoft.VisualBasic.Right(ListView1.SelectedItems.Item(0).Text, 4)) = ".dib" Then GOE = 1
        If LCase(Microsoft.VisualBasic.Right(ListView1.SelectedItems.Item(0).Text, 4)) = ".gif" Then GOE = 1
        If LCase(Microsoft.VisualBasic.Right(ListView1.SelectedItems.Item(0).Text, 4)) = ".jpg" Then GOE = 1
        If LCase(Microsoft.VisualBasic.Right(ListView1.SelectedItems.Item(0).Text, 4)) = ".jpe" Then GOE = 1
        If LCase(Microsoft.VisualBasic.Right(ListView1.SelectedItems.Item(0).Text, 5)) = ".jpeg" Then GOE = 1
        If LCase(Microsoft.VisualBasic.Right(ListView1.SelectedItems.Item(0).Text, 5)) = ".jfif" Then GOE = 1
        If LCase(Microsoft.VisualBasic.Right(ListView1.SelectedItems.Item(0).Text, 4)) = ".png" Then GOE = 1
        If LCase(Microsoft.VisualBasic.Right(ListView1.SelectedItems.Item(0).Text, 4)) = ".tif" Then GOE = 1
        If LCase(Microsoft.VisualBasic.Right(ListView1.SelectedItems.Item(0).Text, 5)) = ".tiff" Then GOE = 1
        If LCase(Microsoft.VisualBasic.Right(ListView1.SelectedItems.Item(0).Text, 4)) = ".wmf" Then GOE = 1
        If LCase(Microsoft.VisualBasic.Right(ListView1.SelectedItems.Item(0).Text, 4)) = ".rle" Then GOE = 1
        If GOE = 1 Then
            Dim dwRotation As Integer = 0
            If LCase(Microsoft.VisualBasic.Right(ListView1.SelectedItems.Item(0).Text, 4)) = ".jpg" Or LCase(Microsoft.VisualBasic.Right(ListView1.SelectedItems.Item(0).Text, 4)) = ".jpe" Or LCase(Microsoft.VisualBasic.Right(ListView1.SelectedItems.Item(0).Text, 5)) = ".jpeg" Or LCase(Microsoft.VisualBasic.Right(ListView1.SelectedItems.Item(0).Text, 5)) = ".jfif" Or
                LCase(Microsoft.VisualBasic.Right(ListView1.SelectedItems.Item(0).Text, 4)) = ".png" Or LCase(Microsoft.VisualBasic.Right(ListView1.SelectedItems.Item(0).Text, 4)) = ".tif" Or LCase(Microsoft.VisualBasic.Right(ListView1.SelectedItems.Item(0).Text, 5)) = ".tiff" Then
                ' The result key is deleted first so the wait loop below cannot pick up a value
                ' left from an earlier file.
                DeleteSetting("Operation Center x64 Platform", "Temporary", "Check_Orientation_res")
                ' The full path goes to the helper through the settings store, and the helper is
                ' expected to write its answer to Check_Orientation_res.
                SaveSetting("Operation Center x64 Platform", "Temporary", "Check_Orientation_of", ListView1.SelectedItems.Item(0).SubItems(1).Text & ListView1.SelectedItems.Item(0).Text)
                Shell(My.Application.Info.DirectoryPath & "\OC-all-CPUs-Ext.exe /chkorientation", AppWinStyle.Hide)
                ' Milliseconds since a fixed epoch serve only as a start time for the 5000 ms
                ' timeout below.
                Dim lastTimeMSecs As Double = (DateTime.UtcNow - New DateTime(2016, 1, 1, 0, 0, 0, DateTimeKind.Utc)).TotalMilliseconds
                Do While True
                    ' 99999 is the sentinel for "not written yet"; the loop exits as soon as any
                    ' other value appears or 5 seconds pass, busy-polling the UI thread meanwhile.
                    If GetSetting("Operation Center x64 Platform", "Temporary", "Check_Orientation_res", CStr(99999)) <> 99999 Then Exit Do
                    If lastTimeMSecs + 5000 < (DateTime.UtcNow - New DateTime(2016, 1, 1, 0, 0, 0, DateTimeKind.Utc)).TotalMilliseconds Then Exit Do
                Loop
                ' On timeout the key is still absent, so dwRotation falls back to 0 and the image
                ' is shown unrotated.
                dwRotation = GetSetting("Operation Center x64 Platform", "Temporary", "Check_Orientation_res", CStr(0))
            End If
            ' The image is decoded from a stream and then copied into new bitmaps, so the copies
            ' no longer depend on the stream and it can be closed below.
            Dim fs As New System.IO.FileStream(ListView1.SelectedItems.Item(0).SubItems(1).Text & ListView1.SelectedItems.Item(0).Text, IO.FileMode.Open, IO.FileAccess.Read)
            Dim srcImg As Image = Image.FromStream(fs)
            Dim img1 As New Bitmap(srcImg.Width, srcImg.Height)
            ' The previous image in Form1.tempField is disposed before replacement to release its
            ' GDI+ resources.
            If Form1.tempField.Image IsNot Nothing Then Form1.tempField.Image.Dispose() : Form1.tempField.Image = Nothing
            If LCase(Microsoft.VisualBasic.Right(ListView1.SelectedItems.Item(0).Text, 4)) = ".gif" Then
                ' GIF frames are redrawn onto a fresh bitmap of the same size; other formats are
                ' copied with the Bitmap constructor.
                Using g As Graphics = Graphics.FromImage(img1)
                    g.DrawImage(srcImg, 0, 0, img1.Width, img1.Height)
                End Using
                Form1.tempField.Image = CType(img1.Clone, Image)
            Else
                Form1.tempField.Image = New Bitmap(srcImg)
            End If
            srcImg.Dispose()
            img1.Dispose()
            fs.Close()
            If Form2.PictureBox1.Image IsNot Nothing Then Form2.PictureBox1.Image.Dispose() : Form2.PictureBox1.Image = Nothing
            ' Stays 1 unless one of the rotation branches below has already filled
            ' Form2.PictureBox1.
            Dim showUsualWay As Integer = 1
            If dwRotation = 3 Then
                ' DrawImage maps the source's upper-left, upper-right and lower-left corners to
                ' these three points; (W,H), (0,H), (W,0) turns the image 180 degrees at the same
                ' size.
                Dim destPara2() = New Point() {New Point(Form1.tempField.Image.Width, Form1.tempField.Image.Height), New Point(0, Form1.tempField.Image.Height), New Point(Form1.tempField.Image.Width, 0)}
                Dim img2 As New Bitmap(Form1.tempField.Image.Width, Form1.tempField.Image.Height)
                Using g As Graphics = Graphics.FromImage(img2)
                    g.DrawImage(Form1.tempField.Image, destPara2)
                End Using
                Form2.PictureBox1.Image = img2
                showUsualWay = 0
            End If
            If dwRotation = 6 Then
                ' Upper-left goes to (H,0), upper-right to (H,W), lower-left to (0,0): a quarter
                ' turn clockwise, so a 400x300 image becomes a 300x400 bitmap with its old top
                ' edge running down the right side.
                Dim destPara2() = New Point() {New Point(Form1.tempField.Image.Height, 0), New Point(Form1.tempField.Image.Height, Form1.tempField.Image.Width), New Point(0, 0)}
                Dim img2 As New Bitmap(Form1.tempField.Image.Height, Form1.tempField.Image.Width)
                Using g As Graphics = Graphics.FromImage(img2)
                    g.DrawImage(Form1.tempField.Image, destPara2)
                End Using
                Form2.PictureBox1.Image = img2
                showUsualWay = 0
            End If
            If dwRotation = 8 Or dwRotation = 9 Then
                ' Upper-left goes to (0,W), upper-right to (0,0), lower-left to (H,W): a quarter
                ' turn counterclockwise, again swapping width and height.
                Dim destPara2() = New Point() {New Point(0, Form1.tempField.Image.Width), New Point(0, 0), New Point(Form1.tempField.Image.Height, Form1.tempField.Image.Width)}
                Dim img2 As New Bitmap(Form1.tempField.Image.Height, Form1.tempField.Image.Width)
                Using g As Graphics = Graphics.FromImage(img2)
                    g.DrawImage(Form1.tempField.Image, destPara2)
                End Using
                Form2.PictureBox1.Image = img2
                showUsualWay = 0
            End If
            ' Without a rotation the viewer gets its own clone, so Form1.tempField keeps an
            ' independent copy.
            If showUsualWay = 1 Then Form2.PictureBox1.Image = CType(Form1.tempField.Image.Clone, Image)
            Form2.initForm()
            ' A lang value of "1" selects English captions; otherwise the German title is set and
            ' the menu captions stay as they are.
            If Form1.lang.Text = "1" Then
                ' Dir with these attribute flags returns just the file name, even for read-only,
                ' hidden or system files.
                Form2.Text = Dir(ListView1.SelectedItems.Item(0).SubItems(1).Text & ListView1.SelectedItems.Item(0).Text, FileAttribute.ReadOnly Or FileAttribute.Hidden Or FileAttribute.System) & " - View"
                Form2.InDieZwischenablagekopierenToolStripMenuItem.Text = "&Copy to Clipboard"
                Form2.OriginalgrößeToolStripMenuItem.Text = "&Original Size"
                Form2.BildfüllendToolStripMenuItem.Text = "&Fill"
                Form2.AnBildschirmAnpassenToolStripMenuItem.Text = "&Autosize"
            Else
                Form2.Text = Dir(ListView1.SelectedItems.Item(0).SubItems(1).Text & ListView1.SelectedItems.Item(0).Text, FileAttribute.ReadOnly Or FileAttribute.Hidden Or FileAttribute.System) & " - Betrachten"
            End If
            Me.Cursor = Cursors.Arrow
            Form2.ShowDialog()
        Else
            Me.Cursor = Cursors.WaitCursor
            ' Non-image files open in OCEdit.exe with the path and the /v argument on its command
            ' line.
            Shell(My.Application.Info.DirectoryPath & "\OCEdit.exe " & ListView1.SelectedItems.Item(0).SubItems(1).Text & ListView1.SelectedItems.Item(0).Text & "/v", AppWinStyle.NormalFocus)
            Me.Cursor = Cursors.Arrow
        End If
    End Sub

    ''' <summary>
    ''' Opens the selected file for editing, blocked by a trial check and routed by the
    ''' Internal_Editor setting and the image-extension test.
    ''' </summary>
    Private Sub BearbeitenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BearbeitenToolStripMenuItem.Click
        On Error Resume Next
        If ProgressBar1.Visible = True Then Exit Sub
        ' The trial message appears when the Boot value still equals its built-in default and the
        ' stored Day count is above 21; without a Day value the default 22 also passes that test.
        If GetSetting("Operation Center x64 Platform", "Boot", "$$$", "6400000008020400000000000103a_00000000ccccc813000000000007800") = "6400000008020400000000000103a_00000000ccccc813000000000007800" And GetSetting("Operation Center x64 Platform", "Settings", "Day", CStr(22)) > 21 Then
            If Form1.lang.Text = "1" Then
                MsgBox("The trial period has expired. We would be pleased to welcome you as a user of the full version!", MsgBoxStyle.Critical, "Operation Center")
            Else
                MsgBox("Die Testphase ist abgelaufen. Wir würden uns freuen, Sie als Nutzer der Vollversion begrüßen zu dürfen!", MsgBoxStyle.Information, "Operation Center")
            End If
            Exit Sub
        End If
        Dim GOE As Integer = 0
        If LCase(Microsoft.VisualBasic.Right(ListView1.SelectedItems.Item(0).Text, 4)) = ".bmp" Then GOE = 1
        If LCase(Microsoft.VisualBasic.Right(ListView1.SelectedItems.Item(0).Text, 4)) = ".dib" Then GOE = 1
        If LCase(Microsoft.VisualBasic.Right(ListView1.SelectedItems.Item(0).Text, 4)) = ".gif" Then GOE = 1
        If LCase(Microsoft.VisualBasic.Right(ListView1.SelectedItems.Item(0).Text, 4)) = ".jpg" Then GOE = 1
        If LCase(Microsoft.VisualBasic.Right(ListView1.SelectedItems.Item(0).Text, 4)) = ".jpe" Then GOE = 1
        If LCase(Microsoft.VisualBasic.Right(ListView1.SelectedItems.Item(0).Text, 5)) = ".jpeg" Then GOE = 1
        If LCase(Microsoft.VisualBasic.Right(ListView1.SelectedItems.Item(0).Text, 5)) = ".jfif" Then GOE = 1
        If LCase(Microsoft.VisualBasic.Right(ListView1.SelectedItems.Item(0).Text, 4)) = ".png" Then GOE = 1
        If LCase(Microsoft.VisualBasic.Right(ListView1.SelectedItems.Item(0).Text, 4)) = ".tif" Then GOE = 1
        If LCase(Microsoft.VisualBasic.Right(ListView1.SelectedItems.Item(0).Text, 5)) = ".tiff" Then GOE = 1
        If LCase(Microsoft.VisualBasic.Right(ListView1.SelectedItems.Item(0).Text, 4)) = ".wmf" Then GOE = 1
        If LCase(Microsoft.VisualBasic.Right(ListView1.SelectedItems.Item(0).Text, 4)) = ".rle" Then GOE = 1
        Me.Cursor = Cursors.WaitCursor
        ' Internal_Editor defaults to 1, so the bundled editors are used unless the setting is
        ' changed.
        If CDbl(GetSetting("Operation Center x64 Platform", "Settings", "Internal_Editor", CStr(1))) = 1 Then
            If GOE = 1 Then
                ' The path is appended straight after /peditor with no separator, so the helper
                ' receives switch and path as one argument.
                Shell(My.Application.Info.DirectoryPath & "\OC-all-CPUs-Ext.exe /peditor" & ListView1.SelectedItems.Item(0).SubItems(1).Text & ListView1.SelectedItems.Item(0).Text, AppWinStyle.NormalFocus)
            Else
                Shell(My.Application.Info.DirectoryPath & "\OCEdit.exe " & ListView1.SelectedItems.Item(0).SubItems(1).Text & ListView1.SelectedItems.Item(0).Text, AppWinStyle.NormalFocus)
            End If
        Else
            If GOE = 1 Then
                ' Quoting keeps paths with spaces intact; images go to explorer, which opens them
                ' with their associated program.
                Shell("explorer.exe " & Chr(34) & ListView1.SelectedItems.Item(0).SubItems(1).Text & ListView1.SelectedItems.Item(0).Text & Chr(34), AppWinStyle.NormalFocus)
            Else
                Shell("notepad.exe " & Chr(34) & ListView1.SelectedItems.Item(0).SubItems(1).Text & ListView1.SelectedItems.Item(0).Text & Chr(34), AppWinStyle.NormalFocus)
            End If
        End If
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Starts the help through the helper with /help47, leaving the cursor untouched while
    ''' ProgressBar1 is shown so the current cursor is not reset.
    ''' </summary>
    Private Sub HilfeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HilfeToolStripMenuItem.Click
        On Error Resume Next
        Dim pb1v As Integer = 0
        If ProgressBar1.Visible = True Then pb1v = 1
        If pb1v = 0 Then Me.Cursor = Cursors.WaitCursor
        Shell(My.Application.Info.DirectoryPath & "\OC-all-CPUs-Ext.exe /help47", AppWinStyle.NormalFocus)
        If pb1v = 0 Then Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' While the combo box has focus, Enter triggers Button2.
    ''' </summary>
    Private Sub ComboBox1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox1.GotFocus
        On Error Resume Next
        Me.AcceptButton = Button2
    End Sub

    ''' <summary>
    ''' Turns the chosen entry into selPath: a bare drive such as "C:", or an entry whose third
    ''' character is a space such as "C: Data", becomes "C:\"; any other text is used as is.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        On Error Resume Next
        If Len(ComboBox1.Text) = 2 Or Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(ComboBox1.Text, 3), 1) = " " Then
            selPath = Microsoft.VisualBasic.Left(ComboBox1.Text, 2) & "\"
            Exit Sub
        End If
        selPath = ComboBox1.Text
    End Sub

    ''' <summary>
    ''' Sorts on the clicked column. A first click picks a comparer for a sort-key subitem; columns
    ''' 2 and 4 sort on hidden columns 6 and 7 instead of their displayed text.
    ''' </summary>
    Private Sub ListView1_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles ListView1.ColumnClick
        On Error Resume Next
        If ProgressBar1.Visible = True Then Exit Sub
        If e.Column = LastColumn Then
            ' Column 0 toggles between ascending and descending through the Sorting property, with
            ' LastColumnSO recording which was applied last.
            If e.Column = 0 Then
                If LastColumnSO = 1 Then
                    ListView1.Sorting = SortOrder.Ascending
                    LastColumnSO = 0
                Else
                    ListView1.Sorting = SortOrder.None
                    ListView1.Sorting = SortOrder.Descending
                    LastColumnSO = 1
                End If
            ElseIf e.Column = LastColumn Then
                ' Reversal for other columns: each item gets its reversed index, zero-padded to 20
                ' digits so text order equals numeric order; with 3 items, item 0 gets "...002"
                ' and item 2 gets "...000", so sorting on column 8 flips the current order on
                ' every repeated click.
                For Counter As Integer = 0 To ListView1.Items.Count - 1 Step 1
                    ListView1.Items.Item(Counter).SubItems(8).Text = (ListView1.Items.Count - 1 - Counter).ToString("D" & 20)
                Next
                ListView1.ListViewItemSorter = New ListViewItemComparer(8)
                LastColumnSO = 1
            End If
        Else
            ' A new column always starts ascending, and LastColumn remembers it so the next click
            ' on it reverses.
            LastColumnSO = 0
            If e.Column = 0 Then LastColumn = 0
            If e.Column = 0 Then ListView1.ListViewItemSorter = New ListViewItemComparer(0)
            If e.Column = 1 Then LastColumn = 1
            If e.Column = 1 Then ListView1.ListViewItemSorter = New ListViewItemComparer(1)
            If e.Column = 2 Then LastColumn = 2
            If e.Column = 2 Then ListView1.ListViewItemSorter = New ListViewItemComparer(6)
            If e.Column = 3 Then LastColumn = 3
            If e.Column = 3 Then ListView1.ListViewItemSorter = New ListViewItemComparer(3)
            If e.Column = 4 Then LastColumn = 4
            If e.Column = 4 Then ListView1.ListViewItemSorter = New ListViewItemComparer(7)
            If e.Column = 5 Then LastColumn = 5
            If e.Column = 5 Then ListView1.ListViewItemSorter = New ListViewItemComparer(5)
        End If
    End Sub

    ''' <summary>
    ''' Keeps the hidden sort-key columns 6, 7 and 8 at zero width: a resize of any of them resets
    ''' it to 0 when any of the three is wider than 0.
    ''' </summary>
    Private Sub ListView1_ColumnWidthChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnWidthChangedEventArgs) Handles ListView1.ColumnWidthChanged
        On Error Resume Next
        If e.ColumnIndex = 6 Or e.ColumnIndex = 7 Or e.ColumnIndex = 8 Then
            If ListView1.Columns.Item(6).Width > 0 Or ListView1.Columns.Item(7).Width > 0 Or ListView1.Columns.Item(8).Width > 0 Then ListView1.Columns.Item(e.ColumnIndex).Width = 0
        End If
    End Sub

    ''' <summary>
    ''' Same rule during a drag, so the hidden columns are reset while being resized as well as
    ''' afterwards.
    ''' </summary>
    Private Sub ListView1_ColumnWidthChanging(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnWidthChangingEventArgs) Handles ListView1.ColumnWidthChanging
        On Error Resume Next
        If e.ColumnIndex = 6 Or e.ColumnIndex = 7 Or e.ColumnIndex = 8 Then
            If ListView1.Columns.Item(6).Width > 0 Or ListView1.Columns.Item(7).Width > 0 Or ListView1.Columns.Item(8).Width > 0 Then ListView1.Columns.Item(e.ColumnIndex).Width = 0
        End If
    End Sub

    ''' <summary>
    ''' Opens the selected entry. In List view SubItems(1) holds a full application path, in other
    ''' views it is the folder joined with the file name in Text.
    ''' </summary>
    Private Sub ListView1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.DoubleClick
        On Error Resume Next
        If ProgressBar1.Visible = True Then Exit Sub
        ' Skips empty rows where both name and folder are blank.
        If ListView1.SelectedItems.Item(0).SubItems(1).Text & ListView1.SelectedItems.Item(0).Text = "" Then Exit Sub
        If ListView1.View = View.List Then
            If File.Exists(ListView1.SelectedItems.Item(0).SubItems(1).Text) = False Then
                If Form1.lang.Text = "1" Then
                    MsgBox("This application no longer exists.", MsgBoxStyle.Critical, "Run Application")
                Else
                    MsgBox("Diese Anwendung ist nicht mehr vorhanden.", MsgBoxStyle.Critical, "Anwendung starten")
                End If
                Exit Sub
            End If
            ' When started with /search4 the double-click saves the application as a bookmark and
            ' closes the window unless clickedNo was set by that handler.
            If LCase(Command) = "/search4" Then
                AnwendungAlsLesezeichenSpeichernToolStripMenuItem_Click(Me, e)
                If clickedNo = 0 Then Me.Close()
                Exit Sub
            End If
            Me.Cursor = Cursors.WaitCursor
            Shell("explorer " & Chr(34) & ListView1.SelectedItems.Item(0).SubItems(1).Text & Chr(34), AppWinStyle.NormalFocus)
        ElseIf LCase(Microsoft.VisualBasic.Right(ListView1.SelectedItems.Item(0).Text, 4)) = ".bat" Then
            ' Drive and directory are switched to the batch file's folder so it runs with that
            ' folder as the working directory before Shell starts it.
            ChDrive(Microsoft.VisualBasic.Left(ListView1.SelectedItems.Item(0).SubItems(1).Text, 2))
            ChDir(ListView1.SelectedItems.Item(0).SubItems(1).Text)
            Shell(Chr(34) & ListView1.SelectedItems.Item(0).SubItems(1).Text & ListView1.SelectedItems.Item(0).Text & Chr(34), AppWinStyle.NormalFocus)
        Else
            ' Other files are passed to explorer, which opens them with their associated program.
            Shell("explorer " & Chr(34) & ListView1.SelectedItems.Item(0).SubItems(1).Text & ListView1.SelectedItems.Item(0).Text & Chr(34), AppWinStyle.NormalFocus)
        End If
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Enter opens the selection like a double-click, without the batch and /search4 cases; Up on
    ''' the first row moves focus to TextBox5 when it is visible.
    ''' </summary>
    Private Sub ListView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ListView1.KeyDown
        On Error Resume Next
        If ProgressBar1.Visible = True Then Exit Sub
        ' Verknüpfungen aufrufen
        If e.KeyCode = Keys.Enter Then
            If ListView1.SelectedItems.Item(0).SubItems(1).Text & ListView1.SelectedItems.Item(0).Text = "" Then Exit Sub
            Me.Cursor = Cursors.WaitCursor
            If ListView1.View = View.List Then
                If File.Exists(ListView1.SelectedItems.Item(0).SubItems(1).Text) = False Then
                    ' The cursor is reset before the message box because Exit Sub skips the reset
                    ' at the end.
                    Me.Cursor = Cursors.Arrow
                    If Form1.lang.Text = "1" Then
                        MsgBox("This application no longer exists.", MsgBoxStyle.Critical, "Run Application")
                    Else
                        MsgBox("Diese Anwendung ist nicht mehr vorhanden.", MsgBoxStyle.Critical, "Anwendung starten")
                    End If
                    Exit Sub
                Else
                    Shell("explorer " & Chr(34) & ListView1.SelectedItems.Item(0).SubItems(1).Text & Chr(34), AppWinStyle.NormalFocus)
                End If
            Else
                Shell("explorer " & Chr(34) & ListView1.SelectedItems.Item(0).SubItems(1).Text & ListView1.SelectedItems.Item(0).Text & Chr(34), AppWinStyle.NormalFocus)
            End If
            Me.Cursor = Cursors.Arrow
        End If
        If TextBox5.Visible = True Then
            If e.KeyCode = Keys.Up Then
                ' Only the first row hands focus back to TextBox5; on other rows Up moves within
                ' the list as usual.
                If ListView1.SelectedIndices(0) = 0 Then
                    TextBox5.Focus()
                End If
            End If
        End If
    End Sub

End Class
