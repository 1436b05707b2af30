' Handles the right file pane's list view and a shared viewer routine. Betrachten opens a file
' named by its argument or by the selection in the active pane: images go to Form47, and other
' files go to an external editor. Form2.Fenster.Text = "2" marks the right pane as active, and
' ListView2_ColumnClick sets it; the right pane uses ListView2 with Form2.Location_b, the other
' pane uses ListView1 with Form2.Location. Orientation results, sort mode and column widths pass
' through registry settings. The label edit handlers share labelEditOld: the handler that runs
' before an edit saves it, and the one that runs after reads it.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' A non-empty p is used as the full path as given; an empty p builds the path from the single
    ''' selected item of the active pane. Because of On Error Resume Next, a failing statement does
    ''' not end the method, so later checks such as Err.Number decide what happens.
    ''' </summary>
    Public Sub Betrachten(ByVal p As String)

        'Anzeige einer Datei im Betrachter

        On Error Resume Next
        Dim dtei As String
        Dim mirror As Integer
        If Len(p) > 0 Then
            dtei = p
        Else
            ' The folder text and the item name are joined with no separator added, so the folder
            ' text must already end in one.
            If Form2.Fenster.Text = "2" Then
                If ListView2.SelectedItems(0).Text = "" Then Exit Sub
                If ListView2.SelectedItems.Count > 1 Then Exit Sub
                If ListView2.SelectedItems(0).Text = ".." Then Exit Sub
                If My.Computer.FileSystem.DirectoryExists(Form2.Location_b.Text & ListView2.SelectedItems(0).Text) Then Exit Sub
                dtei = Form2.Location_b.Text & ListView2.SelectedItems(0).Text
            Else
                If ListView1.SelectedItems(0).Text = "" Then Exit Sub
                If ListView1.SelectedItems.Count > 1 Then Exit Sub
                If ListView1.SelectedItems(0).Text = ".." Then Exit Sub
                If My.Computer.FileSystem.DirectoryExists(Form2.Location.Text & ListView1.SelectedItems(0).Text) Then Exit Sub
                dtei = Form2.Location.Text & ListView1.SelectedItems(0).Text
            End If
        End If
        If dtei = ".." Then Exit Sub
        If My.Computer.FileSystem.DirectoryExists(dtei) = True Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        ' mirror starts at 2, meaning not an image, and the extension list below sets it to 1. The
        ' match is on the lowercased last 4 or 5 characters, so "Photo.JPEG" matches ".jpeg".
        mirror = 2
        'View if bitmap/JPG:
        If LCase(Strings.Right(dtei, 4)) = ".bmp" Then mirror = 1
        If LCase(Strings.Right(dtei, 4)) = ".dib" Then mirror = 1
        If LCase(Strings.Right(dtei, 4)) = ".gif" Then mirror = 1
        If LCase(Strings.Right(dtei, 4)) = ".jpg" Then mirror = 1
        If LCase(Strings.Right(dtei, 4)) = ".jpe" Then mirror = 1
        If LCase(Strings.Right(dtei, 5)) = ".jpeg" Then mirror = 1
        If LCase(Strings.Right(dtei, 5)) = ".jfif" Then mirror = 1
        If LCase(Strings.Right(dtei, 4)) = ".png" Then mirror = 1
        If LCase(Strings.Right(dtei, 4)) = ".tif" Then mirror = 1
        If LCase(Strings.Right(dtei, 5)) = ".tiff" Then mirror = 1
        If LCase(Strings.Right(dtei, 4)) = ".wmf" Then mirror = 1
        If LCase(Strings.Right(dtei, 4)) = ".rle" Then mirror = 1
        If LCase(Strings.Right(dtei, 4)) = ".ico" Then mirror = 1
        If mirror = 2 Then
            If Len(p) > 0 Then
                ' The "/v" switch is appended directly after the path with no space, for example
                ' "C:\a.txt/v".
                Shell(My.Application.Info.DirectoryPath & "\OCEdit.exe " & dtei & "/v", vbNormalFocus)
            Else
                If Form2.Fenster.Text = "2" Then
                    Shell(My.Application.Info.DirectoryPath & "\OCEdit.exe " & Form2.Location_b.Text & ListView2.SelectedItems(0).Text & "/v", vbNormalFocus)
                Else
                    Shell(My.Application.Info.DirectoryPath & "\OCEdit.exe " & Form2.Location.Text & ListView1.SelectedItems(0).Text & "/v", vbNormalFocus)
                End If
            End If
        Else
            If mirror = 1 Then
                Dim s_txt As String = "Betrachten"
                ' Only lang "1" changes the menu texts and title word to English; in all other
                ' cases the title word stays "Betrachten".
                If Form2.lang.Text = "1" Then
                    s_txt = "View"

                    Form47.InDieZwischenablagekopierenToolStripMenuItem.Text = "&Copy to Clipboard"
                    Form47.OriginalgrößeToolStripMenuItem.Text = "&Original Size"
                    Form47.BildfüllendToolStripMenuItem.Text = "&Fill"
                    Form47.AnBildschirmAnpassenToolStripMenuItem.Text = "&Autosize"
                End If
                ' The image already loaded for the quick view is reused only when the preview
                ' option is checked, the path equals lastQuickviewDn and sizeNotice is hidden;
                ' otherwise the file is read again from disk.
                Dim viewTask As Integer = 1
                If AufgabenVorschauToolStripMenuItem.Checked Then
                    If dtei = lastQuickviewDn Then
                        'Nutze die bereits geladene View
                    Else
                        viewTask = 0
                    End If
                Else
                    viewTask = 0
                End If
                If sizeNotice.Visible Then viewTask = 0
                If viewTask = 1 Then
                    'Zeige Task Picture an
                    If quickviewOn2ndScreen = 1 Then
                        Form47.PictureBox1.Image = Form23.PictureBox1.Image
                    Else
                        Form47.PictureBox1.Image = PictureBox1.Image
                    End If
                    Form47.initForm()
                    If Len(p) > 0 Then
                        ' Dir returns just the file name, and passing the hidden, system and
                        ' read-only attributes lets it still find such files for the title.
                        Form47.Text = Dir(dtei, FileAttribute.ReadOnly Or FileAttribute.System Or FileAttribute.Hidden) & " - " & s_txt
                    Else
                        If Form2.Fenster.Text = "2" Then
                            Form47.Text = ListView2.SelectedItems(0).Text & " - " & s_txt
                        Else
                            Form47.Text = ListView1.SelectedItems(0).Text & " - " & s_txt
                        End If
                    End If
                    Form47.ShowDialog()
                Else
                    Dim rot As Integer = 0
                    '| BMP Rotation
                    If LCase(Strings.Right(dtei, 4)) = ".jpg" Or LCase(Strings.Right(dtei, 4)) = ".jpe" Or LCase(Strings.Right(dtei, 5)) = ".jpeg" Or LCase(Strings.Right(dtei, 5)) = ".jfif" Or LCase(Strings.Right(dtei, 4)) = ".png" Or LCase(Strings.Right(dtei, 4)) = ".tif" Or LCase(Strings.Right(dtei, 5)) = ".tiff" Then
                        DeleteSetting("Operation Center x64 Platform", "Temporary", "Check_Orientation_res")
                        SaveSetting("Operation Center x64 Platform", "Temporary", "Check_Orientation_of", dtei)
                        Shell(My.Application.Info.DirectoryPath & "\OC-all-CPUs-Ext.exe /chkorientation", vbHide)
                        Dim mstime As Double = (System.DateTime.UtcNow - New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds
                        Dim mstmout As Double
                        ' Polls until the helper writes a value other than the 99999 default, or
                        ' until 5000 ms have passed since mstime. If nothing arrives, rot falls
                        ' back to 0, which means no rotation.
                        Do While GetSetting("Operation Center x64 Platform", "Temporary", "Check_Orientation_res", 99999) = 99999
                            mstmout = mstime + 5000
                            If mstmout < (System.DateTime.UtcNow - New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds Then Exit Do
                        Loop
                        rot = GetSetting("Operation Center x64 Platform", "Temporary", "Check_Orientation_res", 0)
                    End If
                    ' Clearing here means the Err.Number test after the stream is closed reflects
                    ' only the decoding below.
                    Err.Clear()
                    Dim fs As New System.IO.FileStream(dtei, IO.FileMode.Open, IO.FileAccess.Read)
                    Dim bm As Bitmap
                    ' This first decode only supplies the width and height for bm and is disposed
                    ' right away.
                    Using sizeImg As Image = Image.FromStream(fs)
                        bm = New Bitmap(sizeImg.Width, sizeImg.Height)
                    End Using
                    ' A GIF is drawn into the plain bitmap bm at full size, and a clone of bm
                    ' becomes the temporary image.
                    If LCase(Strings.Right(dtei, 4)) = ".gif" Then
                        Using g = Graphics.FromImage(bm)
                            g.DrawImage(Image.FromStream(fs), 0, 0, bm.Width, bm.Height)
                        End Using
                        Form2.TempField.Image = CType(bm.Clone, Image)
                    Else
                        ' Copying into a new Bitmap keeps the image usable after the stream is
                        ' closed below, because an image decoded with Image.FromStream needs its
                        ' stream to stay open.
                        Dim orginal As Image = Image.FromStream(fs)
                        Form2.TempField.Image = New Bitmap(orginal)
                        orginal.Dispose()
                    End If

                    fs.Close()
                    ' If any decode or file step failed, the cursor is restored and no dialog is
                    ' shown.
                    If Err.Number <> 0 Then Me.Cursor = Cursors.Arrow : Exit Sub
                    Dim AddvFormatPicture1 As Integer = 1
                    ' Result 3 turns the image half a turn at the same size. For a 400×300 image
                    ' the top-left, top-right and bottom-left corners go to (400,300), (0,300) and
                    ' (400,0).
                    If rot = 3 Then
                        Dim destinationPoints180() As Point = New Point() {New Point(Form2.TempField.Image.Width, Form2.TempField.Image.Height), New Point(0, Form2.TempField.Image.Height), New Point(Form2.TempField.Image.Width, 0)}
                        Dim bm_temp As New Bitmap(Form2.TempField.Image.Width, Form2.TempField.Image.Height)
                        Using graph As Graphics = Graphics.FromImage(bm_temp)
                            graph.DrawImage(Form2.TempField.Image, destinationPoints180)
                        End Using
                        Form47.PictureBox1.Image = bm_temp
                        AddvFormatPicture1 = 0
                    End If 'mirror 180 and turn on right angles.
                    ' Result 6 swaps width and height and turns the image a quarter turn
                    ' clockwise. A 400×300 image becomes 300×400, with its top-left corner at
                    ' (300,0) and its top-right corner at (300,400).
                    If rot = 6 Then
                        Dim destinationPoints90() As Point = New Point() {New Point(Form2.TempField.Image.Height, 0), New Point(Form2.TempField.Image.Height, Form2.TempField.Image.Width), New Point(0, 0)}
                        Dim bm_temp As New Bitmap(Form2.TempField.Image.Height, Form2.TempField.Image.Width)
                        Using graph As Graphics = Graphics.FromImage(bm_temp)
                            graph.DrawImage(Form2.TempField.Image, destinationPoints90)
                        End Using
                        Form47.PictureBox1.Image = bm_temp
                        AddvFormatPicture1 = 0
                    End If 'mirror right and turn on 90 degree angles
                    ' Results 8 and 9 also swap the sides but turn the image counterclockwise. The
                    ' top-left corner goes to (0,W) at the bottom left, and the top-right corner
                    ' goes to (0,0).
                    If rot = 8 Or rot = 9 Then
                        Dim destinationPoints270() As Point = New Point() {New Point(0, Form2.TempField.Image.Width), New Point(0, 0), New Point(Form2.TempField.Image.Height, Form2.TempField.Image.Width)}
                        Dim bm_temp As New Bitmap(Form2.TempField.Image.Height, Form2.TempField.Image.Width)
                        Using graph As Graphics = Graphics.FromImage(bm_temp)
                            graph.DrawImage(Form2.TempField.Image, destinationPoints270)
                        End Using
                        Form47.PictureBox1.Image = bm_temp
                        AddvFormatPicture1 = 0
                    End If 'mirror left and turn on 90 degree angles
                    ' When no rotation applied, the dialog gets a clone, so it does not hold the
                    ' same object as Form2.TempField.
                    If AddvFormatPicture1 = 1 Then Form47.PictureBox1.Image = Form2.TempField.Image.Clone()
                    Form47.initForm()
                    Form47.Text = Dir(dtei, FileAttribute.ReadOnly Or FileAttribute.System Or FileAttribute.Hidden) & " - " & s_txt
                    Form47.ShowDialog()
                End If
            Else
                If Len(p) > 0 Then
                    Shell(My.Application.Info.DirectoryPath & "\OCEdit.exe " & dtei, vbNormalFocus)
                Else
                    If Form2.Fenster.Text = "2" Then
                        Shell(My.Application.Info.DirectoryPath & "\OCEdit.exe " & Form2.Location_b.Text & ListView2.SelectedItems(0).Text, vbNormalFocus)
                    Else
                        Shell(My.Application.Info.DirectoryPath & "\OCEdit.exe " & Form2.Location.Text & ListView1.SelectedItems(0).Text, vbNormalFocus)
                    End If
                End If
            End If
        End If
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' A label that equals the name saved before editing is cancelled without touching the disk.
    ''' Otherwise the method tries to rename the item, then checks whether the old path is gone.
    ''' </summary>
    Private Sub ListView2_AfterLabelEdit(ByVal sender As Object, ByVal e As LabelEditEventArgs) Handles ListView2.AfterLabelEdit
        On Error Resume Next
        If labelEditOld = e.Label.ToString Then
            e.CancelEdit = True
        Else
            Dim lokal As Integer
            Dim lokal_file As Integer
            lokal = 0
            lokal_file = 0
            ' lokal_file = 1 records that the old name was a folder, which only chooses which
            ' failure message is shown.
            If My.Computer.FileSystem.DirectoryExists(Form2.Location_b.Text & labelEditOld) Then lokal_file = 1
            ' lokal = 1 blocks the rename when a folder or file with the new name already exists.
            If My.Computer.FileSystem.DirectoryExists(Form2.Location_b.Text & e.Label.ToString) Then lokal = 1
            If My.Computer.FileSystem.FileExists(Form2.Location_b.Text & e.Label.ToString) Then lokal = 1
            ' A change of case only, such as "readme.txt" to "README.txt", finds the item itself
            ' in the checks above, so the block is lifted.
            If (LCase(Form2.Location_b.Text & labelEditOld) = LCase(Form2.Location_b.Text & e.Label.ToString)) Then lokal = 0
            Err.Clear()
            If lokal = 0 Then Rename(Form2.Location_b.Text & labelEditOld, Form2.Location_b.Text & e.Label.ToString)
            ' A case-only rename that raised no error ends here and keeps the new label.
            If Err.Number > 0 Then
            Else
                If (LCase(Form2.Location_b.Text & labelEditOld) = LCase(Form2.Location_b.Text & e.Label.ToString)) Then Exit Sub
            End If
            ' The result is checked by whether the old path still exists. If it does, the rename
            ' was blocked or failed, so the edit is cancelled, the old label returns and a message
            ' appears.
            If lokal_file = 1 Then
                If My.Computer.FileSystem.DirectoryExists(Form2.Location_b.Text & labelEditOld) Then
                    e.CancelEdit = True
                    'Msgbox umbennennen abgebrochen
                    If Form2.lang.Text = "1" Then
                        MsgBox("The folder could not be renamed.", MsgBoxStyle.Critical, "Rename")
                    Else
                        MsgBox("Der Ordner konnte nicht umbenannt werden.", MsgBoxStyle.Critical, "Umbenennen")
                    End If
                End If
            Else
                If My.Computer.FileSystem.FileExists(Form2.Location_b.Text & labelEditOld) Then
                    e.CancelEdit = True
                    'Msgbox umbennennen abgebrochen
                    If Form2.lang.Text = "1" Then
                        MsgBox("The file could not be renamed.", MsgBoxStyle.Critical, "Rename")
                    Else
                        MsgBox("Die Datei konnte nicht umbenannt werden.", MsgBoxStyle.Critical, "Umbenennen")
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' While Timer11 is enabled no rename may start, and the ".." parent entry can never be
    ''' renamed.
    ''' </summary>
    Private Sub ListView2_BeforeLabelEdit(ByVal sender As Object, ByVal e As LabelEditEventArgs) Handles ListView2.BeforeLabelEdit
        On Error Resume Next
        If Timer11.Enabled = True Then
            e.CancelEdit = True
            Exit Sub
        End If
        If ListView2.Items(e.Item).Text = ".." Then
            e.CancelEdit = True
        Else
            ' Saved for ListView2_AfterLabelEdit, which compares and renames against this name.
            labelEditOld = ListView2.Items(e.Item).Text
        End If
    End Sub

    Private Sub ListView2_ColumnClick(ByVal sender As Object, ByVal e As ColumnClickEventArgs) Handles ListView2.ColumnClick
        On Error Resume Next
        If NavContainer.Visible = True Then NavContainer.Visible = False : ListView2.Focus()
        ' Marks the right pane as active, which Betrachten uses to choose ListView2 and
        ' Form2.Location_b.
        Form2.Fenster.Text = "2"
        If e.Column = 0 Then
            ' Repeated clicks on column 0 switch between descending order (Sort2 = 5) and no
            ' sorting (Sort2 = 0). Turning sorting off reloads the list through EinlesenLokal to
            ' get the unsorted order back.
            If LastColumn2 = 0 Then
                If ListView2.Sorting = SortOrder.Descending Then
                    ListView2.Sorting = SortOrder.None
                    EinlesenLokal()
                    SaveSetting("Operation Center x64 Platform", "Settings", "Sort2", 0)
                    LastColumnSO2 = 0
                Else
                    ListView2.Sorting = SortOrder.Descending
                    SaveSetting("Operation Center x64 Platform", "Settings", "Sort2", 5)
                    LastColumnSO2 = 1
                End If
            Else
                ' When coming from another column, the list is emptied, sorting is turned off and
                ' the list is reloaded, with Sort2 set back to 0.
                LastColumn2 = 0
                LastColumnSO2 = 0
                ListView2.Items.Clear()
                ListView2.Sorting = SortOrder.None
                ListView2.Sorting = SortOrder.Descending
                ListView2.Sorting = SortOrder.None
                ListView2.Sorting = SortOrder.Descending
                ListView2.Sorting = SortOrder.None
                SaveSetting("Operation Center x64 Platform", "Settings", "Sort2", 0)
                EinlesenLokal()
            End If
        Else
            ' A second click on the same column reverses the current order through the hidden
            ' column 8 and flips LastColumnSO2.
            If e.Column = LastColumn2 Then
                For i = 0 To ListView2.Items.Count - 1
                    ' Each item gets its reverse index padded to 20 digits, so text order matches
                    ' number order. With 3 items the values are "…02", "…01" and "…00".
                    ListView2.Items(i).SubItems(8).Text = (ListView2.Items.Count - 1 - i).ToString("D" & 20)
                Next
                ListView2.ListViewItemSorter = New ListViewItemComparer(8)
                If LastColumnSO2 = 1 Then
                    LastColumnSO2 = 0
                Else
                    LastColumnSO2 = 99
                End If
            Else
                LastColumnSO2 = 0
                ' Display columns map to compare columns 1→5, 2→2, 3→6 and 4→4, and Sort2 stores
                ' the display column.
                If e.Column = 1 Then LastColumn2 = 1 : ListView2.ListViewItemSorter = New ListViewItemComparer(5) : SaveSetting("Operation Center x64 Platform", "Settings", "Sort2", 1)
                If e.Column = 2 Then LastColumn2 = 2 : ListView2.ListViewItemSorter = New ListViewItemComparer(2) : SaveSetting("Operation Center x64 Platform", "Settings", "Sort2", 2)
                If e.Column = 3 Then LastColumn2 = 3 : ListView2.ListViewItemSorter = New ListViewItemComparer(6) : SaveSetting("Operation Center x64 Platform", "Settings", "Sort2", 3)
                If e.Column = 4 Then LastColumn2 = 4 : ListView2.ListViewItemSorter = New ListViewItemComparer(4) : SaveSetting("Operation Center x64 Platform", "Settings", "Sort2", 4)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Keeps columns 5 to 8 hidden, and after startup saves the widths of columns 0 to 4.
    ''' </summary>
    Private Sub ListView2_ColumnWidthChanged(ByVal sender As Object, ByVal e As ColumnWidthChangedEventArgs) Handles ListView2.ColumnWidthChanged
        On Error Resume Next
        ' If any of columns 5 to 8 has a width, the resized one is set back to 0, so these sort
        ' helper columns stay hidden.
        If e.ColumnIndex = 5 Or e.ColumnIndex = 6 Or e.ColumnIndex = 7 Or e.ColumnIndex = 8 Then
            If ListView2.Columns(5).Width > 0 Or ListView2.Columns(6).Width > 0 Or ListView2.Columns(7).Width > 0 Or ListView2.Columns(8).Width > 0 Then ListView2.Columns(e.ColumnIndex).Width = 0
        End If
        ' Until startUpCompleted is set, width changes made during loading do not overwrite the
        ' stored widths.
        If startUpCompleted = 0 Then Exit Sub
        If e.ColumnIndex <= 4 Then
            SaveSetting("Operation Center x64 Platform", "Settings", "Window2_Col0", ListView2.Columns(0).Width)
            SaveSetting("Operation Center x64 Platform", "Settings", "Window2_Col1", ListView2.Columns(1).Width)
            SaveSetting("Operation Center x64 Platform", "Settings", "Window2_Col2", ListView2.Columns(2).Width)
            SaveSetting("Operation Center x64 Platform", "Settings", "Window2_Col3", ListView2.Columns(3).Width)
            ' Column 4 is saved only when wider than 0, so collapsing it keeps its last stored
            ' width.
            If ListView2.Columns(4).Width > 0 Then SaveSetting("Operation Center x64 Platform", "Settings", "Window2_Col4", ListView2.Columns(4).Width)
        End If
    End Sub

    ''' <summary>
    ''' Applies the same hiding rule while a column is being dragged, so columns 5 to 8 cannot be
    ''' widened.
    ''' </summary>
    Private Sub ListView2_ColumnWidthChanging(ByVal sender As Object, ByVal e As ColumnWidthChangingEventArgs) Handles ListView2.ColumnWidthChanging
        On Error Resume Next
        If e.ColumnIndex = 5 Or e.ColumnIndex = 6 Or e.ColumnIndex = 7 Or e.ColumnIndex = 8 Then
            If ListView2.Columns(5).Width > 0 Or ListView2.Columns(6).Width > 0 Or ListView2.Columns(7).Width > 0 Or ListView2.Columns(8).Width > 0 Then ListView2.Columns(e.ColumnIndex).Width = 0
        End If
    End Sub
End Class
