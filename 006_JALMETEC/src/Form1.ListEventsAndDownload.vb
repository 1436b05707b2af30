' Handles the two file lists of a transfer window. ListView1 shows a local folder whose path is
' kept in Form3.locationLocal, and ListView2 shows a server folder whose path is kept in
' Form3.locationServer; both paths end in a separator, as the appends assume. Double clicks,
' Backspace and ".." entries change these paths and then call EinlesenLokal or EinlesenServer,
' while in-place renames and the download button act on ListView2's selection. Form3.Fenster
' records the active list ("1" local, "2" server) and is shared with startDragIn, ddStartFenster,
' Taste and scrollViaKeys by the drag, focus and keyboard handlers. Column widths and sort order
' are stored with SaveSetting under "Operation Center x64 Platform".
Imports System.Net

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set to 1 when a drag enters ListView1 while the server list is active, so DragLeave knows to
    ''' play the leaving sound. Before the first assignment it holds Nothing, so comparing it with 1
    ''' is false.
    ''' </summary>
    Dim playDragLeaveSound As Object
    ''' <summary>
    ''' Is 1 while a drag that started in ListView1 is running, so ListView1_DragDrop can ignore a
    ''' drop back onto the same list.
    ''' </summary>
    Dim startDragIn As Object

#Region "Wieder sichtbar machen"
    ''' <summary>
    ''' Keeps columns 4 to 6 hidden at width 0 and saves the widths of the visible columns 0 to 3
    ''' whenever one of them changes.
    ''' </summary>
    Private Sub ListView1_ColumnWidthChanged(sender As Object, e As ColumnWidthChangedEventArgs) Handles ListView1.ColumnWidthChanged
        ' Verhindere Sichtbarkeit von nicht sichtbaren Spalten
        On Error Resume Next
        ' Only a change to a hidden column triggers the reset: if any of the three is wider than
        ' 0, the changed one is forced back to 0.
        If e.ColumnIndex = 4 Or e.ColumnIndex = 5 Or e.ColumnIndex = 6 Then
            If ListView1.Columns(4).Width > 0 Or ListView1.Columns(5).Width > 0 Or ListView1.Columns(6).Width > 0 Then
                ListView1.Columns(e.ColumnIndex).Width = 0
            End If
        End If
        ' Spaltenbreiten sichern
        If startUpCompleted = 0 Then Exit Sub
        ' Changes to columns 4 to 6 are never saved, and no saves happen while startUpCompleted is
        ' 0, so widths applied before then are not written back.
        If e.ColumnIndex > 3 Then
            Exit Sub
        End If
        ' All four widths are written on every change, not just the changed one, each under its
        ' own FTP_Window1_ColN value.
        SaveSetting("Operation Center x64 Platform", "Settings", "FTP_Window1_Col0", ListView1.Columns(0).Width)
        SaveSetting("Operation Center x64 Platform", "Settings", "FTP_Window1_Col1", ListView1.Columns(1).Width)
        SaveSetting("Operation Center x64 Platform", "Settings", "FTP_Window1_Col2", ListView1.Columns(2).Width)
        SaveSetting("Operation Center x64 Platform", "Settings", "FTP_Window1_Col3", ListView1.Columns(3).Width)
    End Sub
    ''' <summary>
    ''' Applies the same reset while a divider is still being dragged, so a hidden column does not
    ''' appear during the drag.
    ''' </summary>
    Private Sub ListView1_ColumnWidthChanging(sender As Object, e As ColumnWidthChangingEventArgs) Handles ListView1.ColumnWidthChanging
        ' Verhindere Sichtbarkeit von nicht sichtbaren Spalten
        On Error Resume Next
        If e.ColumnIndex = 4 Or e.ColumnIndex = 5 Or e.ColumnIndex = 6 Then
            If ListView1.Columns(4).Width > 0 Or ListView1.Columns(5).Width > 0 Or ListView1.Columns(6).Width > 0 Then
                ListView1.Columns(e.ColumnIndex).Width = 0
            End If
        End If
    End Sub
    ''' <summary>
    ''' Mirror of the ListView1 handler; widths go to FTP_Window2_ColN, so the two lists keep
    ''' separate layouts.
    ''' </summary>
    Private Sub ListView2_ColumnWidthChanged(sender As Object, e As ColumnWidthChangedEventArgs) Handles ListView2.ColumnWidthChanged
        ' Verhindere Sichtbarkeit von nicht sichtbaren Spalten
        On Error Resume Next
        If e.ColumnIndex = 4 Or e.ColumnIndex = 5 Or e.ColumnIndex = 6 Then
            If ListView2.Columns(4).Width > 0 Or ListView2.Columns(5).Width > 0 Or ListView2.Columns(6).Width > 0 Then
                ListView2.Columns(e.ColumnIndex).Width = 0
            End If
        End If
        ' Spaltenbreiten sichern
        If startUpCompleted = 0 Then Exit Sub
        If e.ColumnIndex > 3 Then
            Exit Sub
        End If
        SaveSetting("Operation Center x64 Platform", "Settings", "FTP_Window2_Col0", ListView2.Columns(0).Width)
        SaveSetting("Operation Center x64 Platform", "Settings", "FTP_Window2_Col1", ListView2.Columns(1).Width)
        SaveSetting("Operation Center x64 Platform", "Settings", "FTP_Window2_Col2", ListView2.Columns(2).Width)
        SaveSetting("Operation Center x64 Platform", "Settings", "FTP_Window2_Col3", ListView2.Columns(3).Width)
    End Sub
    Private Sub ListView2_ColumnWidthChanging(sender As Object, e As ColumnWidthChangingEventArgs) Handles ListView2.ColumnWidthChanging
        ' Verhindere Sichtbarkeit von nicht sichtbaren Spalten
        On Error Resume Next
        If e.ColumnIndex = 4 Or e.ColumnIndex = 5 Or e.ColumnIndex = 6 Then
            If ListView2.Columns(4).Width > 0 Or ListView2.Columns(5).Width > 0 Or ListView2.Columns(6).Width > 0 Then
                ListView2.Columns(e.ColumnIndex).Width = 0
            End If
        End If
    End Sub
#End Region

#Region "Doppelklick Listview"
    ''' <summary>
    ''' Opens the single selected local entry: ".." moves up, a folder is entered and a file is
    ''' started. With zero or several items selected nothing happens.
    ''' </summary>
    Private Sub ListView1_DoubleClick(sender As Object, e As EventArgs) Handles ListView1.DoubleClick
        On Error Resume Next
        Dim selectedClick As String
        If ListView1.SelectedItems.Count = 1 Then
            selectedClick = ListView1.SelectedItems(0).Text
            If selectedClick = ".." Then
                ' The path always ends in "\" (or "/" in Linux form). Scanning back from its
                ' second-to-last character finds the parent. For example, "C:\a\b\" has length 7;
                ' i=6 gives "C:\a\b", and i=5 gives "C:\a\", which ends in "\". At "C:\" no
                ' earlier "\" exists, so nothing changes.
                For i As Object = Len(Form3.locationLocal.Text) - 1 To 1 Step -1
                    If Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form3.locationLocal.Text, i), 1) = "\" Or Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form3.locationLocal.Text, i), 1) = "/" Then
                        Form3.locationLocal.Text = Microsoft.VisualBasic.Left(Form3.locationLocal.Text, i)
                        EinlesenLokal()
                        Exit For
                    End If
                Next
            ElseIf My.Computer.FileSystem.DirectoryExists(Form3.locationLocal.Text & selectedClick) Then
                ' The folder name is appended without a separator, so locationLocal must already
                ' end in "\"; the "\" added here keeps that rule for the next level.
                Form3.locationLocal.Text = Form3.locationLocal.Text & selectedClick & "\"
                EinlesenLokal()
            Else
                ' Shell does not wait for the started program, so the wait cursor shows only while
                ' the launch is issued.
                Me.Cursor = Cursors.WaitCursor
                If LCase(Microsoft.VisualBasic.Right(selectedClick, 4)) = ".bat" Then
                    ' A batch file runs with the listed folder as current drive and directory, so
                    ' relative paths inside it resolve there; Left(..., 2) gives the drive, e.g.
                    ' "D:" from "D:\Tools\".
                    ChDrive(Microsoft.VisualBasic.Left(Form3.locationLocal.Text, 2))
                    ChDir(Form3.locationLocal.Text)
                    Shell("""" & Form3.locationLocal.Text & selectedClick & """", AppWinStyle.NormalFocus)
                Else
                    ' Any other file is passed in quotes to explorer.exe, so a path with spaces
                    ' stays one argument and the file opens with its associated program.
                    Shell("explorer.exe """ & Form3.locationLocal.Text & selectedClick & """", AppWinStyle.NormalFocus)
                End If
                Me.Cursor = Cursors.Arrow
            End If
        End If
    End Sub
    ''' <summary>
    ''' Server counterpart of the double click: ".." trims locationServer to its parent and a folder
    ''' entry is entered. Files are ignored here.
    ''' </summary>
    Private Sub ListView2_DoubleClick(sender As Object, e As EventArgs) Handles ListView2.DoubleClick
        On Error Resume Next
        Dim selectedClick As String
        If ListView2.SelectedItems.Count = 1 Then
            selectedClick = ListView2.SelectedItems(0).Text
            If selectedClick = ".." Then
                ' Server paths use only "/". For "/pub/docs/" (length 10), i=9 gives "/pub/docs"
                ' and i=5 gives "/pub/", so the path becomes "/pub/". At "/" the loop does not
                ' run.
                For i As Object = Len(Form3.locationServer.Text) - 1 To 1 Step -1
                    If Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form3.locationServer.Text, i), 1) = "/" Then
                        Form3.locationServer.Text = Microsoft.VisualBasic.Left(Form3.locationServer.Text, i)
                        EinlesenServer()
                        Exit For
                    End If
                Next
            ElseIf ListView2.SelectedItems(0).SubItems(2).Text = "Ordner" Or ListView2.SelectedItems(0).SubItems(2).Text = "Folder" Then
                ' Folders are recognised by the type text in subitem 2, which is "Ordner" or
                ' "Folder" depending on the listing language.
                Form3.locationServer.Text = Form3.locationServer.Text & selectedClick & "/"
                EinlesenServer()
            End If
        End If
    End Sub
#End Region

#Region "Drag & Drop Listview"
    ''' <summary>
    ''' If startDragIn is still 1, the drag began in ListView1 itself and the drop is ignored; the
    ''' flag is cleared on both paths.
    ''' </summary>
    Private Sub ListView1_DragDrop(sender As Object, e As DragEventArgs) Handles ListView1.DragDrop
        On Error Resume Next
        If startDragIn = 1 Then
            startDragIn = 0
            Exit Sub
        End If
        startDragIn = 0
        ' Only a drag that started in the server list (ddStartFenster "2") copies, by running the
        ' same handler as the copy menu item.
        If ddStartFenster = "2" Then
            KopierenToolStripMenuItem_Click(Me, e)
        End If
    End Sub
    ''' <summary>
    ''' Accepts only data in the format that ItemDrag offers; anything else, such as files from
    ''' Explorer, gets no drop effect.
    ''' </summary>
    Private Sub ListView1_DragEnter(sender As Object, e As DragEventArgs) Handles ListView1.DragEnter
        On Error Resume Next
        If (e.Data.GetDataPresent("System.Windows.Forms.ListViewItem()")) Then
            e.Effect = DragDropEffects.Move
            ' The enter sound plays only while the server list is the active one, meaning the drag
            ' comes from the other list.
            If Form3.Fenster.Text = "2" Then
                playDragLeaveSound = 1
                dragEnterSound()
            End If
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub
    ''' <summary>
    ''' The leaving sound plays only for a drag that played the enter sound; if the active list has
    ''' changed meanwhile, the flag is just cleared.
    ''' </summary>
    Private Sub ListView1_DragLeave(sender As Object, e As EventArgs) Handles ListView1.DragLeave
        On Error Resume Next
        If playDragLeaveSound = 1 Then
            If Form3.Fenster.Text = "2" Then
                dragLeavingSound()
            Else
                playDragLeaveSound = 0
            End If
        End If
    End Sub
    ''' <summary>
    ''' The payload is an empty string, and the format name only marks the drag as coming from a
    ''' list. DoDragDrop blocks until the drag ends, so startDragIn is still 1 when
    ''' ListView1_DragDrop runs for a drop on the same list.
    ''' </summary>
    Private Sub ListView1_ItemDrag(sender As Object, e As System.Windows.Forms.ItemDragEventArgs) Handles ListView1.ItemDrag
        On Error Resume Next
        startDragIn = 1
        sender.DoDragDrop(New DataObject("System.Windows.Forms.ListViewItem()", ""), DragDropEffects.Move)
    End Sub
#End Region

#Region "Keyboard Drag Drop"
    ''' <summary>
    ''' Taste tracks held modifiers: 0 none, 1 Alt (Keys.Menu), 2 Shift or Ctrl.
    ''' </summary>
    Private Sub ListView1_KeyDown(sender As Object, e As KeyEventArgs) Handles ListView1.KeyDown
        On Error Resume Next
        Form3.Fenster.Text = "1"
        ' Enter opens the selected item like a double click, but only when no modifier is held.
        If Taste = 0 And e.KeyCode = Keys.Enter Then ListView1_DoubleClick(Me, e)
        If Taste = 1 Then
            ' With Alt held, F1 and F2 open the left or right navigation. navOpenedByKey keeps
            ' ListView1_MouseMove from hiding it again at once.
            If e.KeyCode = Keys.F1 Then
                navOpenedByKey = 1
                showNavLeft()
                ToolStrip2.Focus()
            End If
            If e.KeyCode = Keys.F2 Then
                navOpenedByKey = 1
                showNavRight()
                ToolStrip2.Focus()
            End If
        ElseIf e.KeyCode = Keys.Back Then
            ' Backspace stops at a drive root, where the path has three characters, e.g. "C:\".
            If Len(Form3.locationLocal.Text) = 3 Then
                Exit Sub
            Else
                ' Each cloud setting is a "|"-separated record whose second field is compared with
                ' the header. Appending "|||||" gives the split at least six elements, so
                ' result0(1) exists even when the setting is missing or empty.
                Dim result0() As String = (GetSetting("Operation Center x64 Platform", "Temporary", "cloud0", "") & "|||||").Split("|"c)
                Dim result1() As String = (GetSetting("Operation Center x64 Platform", "Temporary", "cloud1", "") & "|||||").Split("|"c)
                Dim result2() As String = (GetSetting("Operation Center x64 Platform", "Temporary", "cloud2", "") & "|||||").Split("|"c)
                ' Backspace does nothing when HeaderTitle1 shows the top of OneDrive or of one of
                ' the three stored cloud folders.
                If HeaderTitle1.Text = "OneDrive\" Or HeaderTitle1.Text = result0(1) & "\" Or HeaderTitle1.Text = result1(1) & "\" Or HeaderTitle1.Text = result2(1) & "\" Then Exit Sub
                ' Uses the same parent search as ListView1_DoubleClick.
                For i = Len(Form3.locationLocal.Text) - 1 To 1 Step -1
                    If Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form3.locationLocal.Text, i), 1) = "\" Or Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form3.locationLocal.Text, i), 1) = "/" Then
                        Form3.locationLocal.Text = Microsoft.VisualBasic.Left(Form3.locationLocal.Text, i)
                        EinlesenLokal()
                        Exit For
                    End If
                Next
            End If
        Else
            ' Shift or Ctrl sets Taste to 2, which stops Enter from opening items until KeyUp
            ' resets it. With Alt (Taste 1), Backspace is ignored as well.
            If e.KeyCode = Keys.ShiftKey Or e.KeyCode = Keys.ControlKey Then
                Taste = 2
            End If
            If e.KeyCode = Keys.Menu Then
                Taste = 1
            End If
            ' Arrow keys only mark that the selection moved by keyboard; the check follows in
            ' KeyUp.
            If e.KeyCode = Keys.Left Or e.KeyCode = Keys.Up Or e.KeyCode = Keys.Right Or e.KeyCode = Keys.Down Then
                scrollViaKeys = 1
            End If
        End If
    End Sub
    ''' <summary>
    ''' Releasing any of the three modifiers clears Taste, whichever one was held.
    ''' </summary>
    Private Sub ListView1_KeyUp(sender As Object, e As KeyEventArgs) Handles ListView1.KeyUp
        On Error Resume Next
        If e.KeyCode = Keys.ShiftKey Then Taste = 0
        If e.KeyCode = Keys.ControlKey Then Taste = 0
        If e.KeyCode = Keys.Menu Then Taste = 0
        ' After keyboard navigation, the list is reread if the selected entry is not "..", an
        ' existing folder or an existing file.
        If scrollViaKeys = 1 Then
            scrollViaKeys = 0
            Dim checkLoad As Integer = 0
            If My.Computer.FileSystem.DirectoryExists(Form3.locationLocal.Text & ListView1.SelectedItems(0).Text) Then checkLoad = 1
            If My.Computer.FileSystem.FileExists(Form3.locationLocal.Text & ListView1.SelectedItems(0).Text) Then checkLoad = 1
            If ListView1.SelectedItems(0).Text = ".." Then checkLoad = 1
            If checkLoad = 0 Then EinlesenLokal()
        End If
    End Sub
#End Region

#Region "Fokus und Maus Listview"
    ''' <summary>
    ''' Timer3 is restarted, by disabling and re-enabling it, only when focus comes from the other
    ''' list.
    ''' </summary>
    Private Sub ListView1_GotFocus(sender As Object, e As EventArgs) Handles ListView1.GotFocus
        On Error Resume Next
        If Form3.Fenster.Text <> "1" Then
            Timer3.Enabled = False
            Timer3.Enabled = True
        End If
        Form3.Fenster.Text = "1"
        scrollViaKeys = 0
        ' The active list's header gets the blue tone, darker in high-contrast mode, and the
        ' server header is greyed.
        If highContrast = 1 Then
            HeaderTitle1.BackColor = Color.FromArgb(109, 140, 170)
        Else
            HeaderTitle1.BackColor = Color.FromArgb(143, 168, 193)
        End If
        HeaderTitle2.BackColor = Color.FromArgb(180, 188, 196)
    End Sub
    ''' <summary>
    ''' Marks the local list as the origin of a possible drag; ListView1_DragDrop copies only when
    ''' this value is "2".
    ''' </summary>
    Private Sub ListView1_MouseDown(sender As Object, e As MouseEventArgs) Handles ListView1.MouseDown
        On Error Resume Next
        hideMenus()
        ddStartFenster = "1"
        Form3.Fenster.Text = "1"
        ' The rest runs only when Folder_Single_Click is nonzero. A left click then enables
        ' Timer6, unless Timer7 is already running.
        If GetSetting("Operation Center x64 Platform", "Settings", "Folder_Single_Click", 0) = 0 Then Exit Sub
        If e.Button = Windows.Forms.MouseButtons.Left Then
            If Timer7.Enabled = True Then Exit Sub
            Timer6.Enabled = True
        End If
    End Sub
    Private Sub ListView1_MouseMove(sender As Object, e As MouseEventArgs) Handles ListView1.MouseMove
        On Error Resume Next
        ' Mouse movement closes open menus, except after the navigation was opened by keyboard.
        If navOpenedByKey = 0 Then hideMenus()
    End Sub
#End Region

#Region "Click Listview AfterLabelEdit"
    ''' <summary>
    ''' Renames a server entry after in-place editing; labelEditOld holds the name captured in
    ''' BeforeLabelEdit.
    ''' </summary>
    Private Sub ListView2_AfterLabelEdit(sender As Object, e As LabelEditEventArgs) Handles ListView2.AfterLabelEdit
        On Error Resume Next
        ' An unchanged name cancels the edit, so no request is sent.
        If labelEditOld = e.Label.ToString Then
            e.CancelEdit = True
        Else
            Dim checkForExistingFolder As Integer = 0
            ' The comparison ignores case, and the loop scans every item, including the one being
            ' edited.
            For i = 0 To ListView2.Items.Count - 1
                If LCase(ListView2.Items(i).Text) = LCase(e.Label) Then
                    checkForExistingFolder = 1
                    If ListView2.Items(i).SubItems(2).Text = "Ordner" Or ListView2.Items(i).SubItems(2).Text = "Folder" Then checkForExistingFolder = 2
                End If
            Next
            ' An existing folder with that name refuses the rename; an existing file prompts for
            ' overwrite.
            If checkForExistingFolder = 2 Then
                If Form3.lang.Text = "1" Then
                    MsgBox("A folder using this name already exists.", vbInformation, "New Folder")
                Else
                    MsgBox("Es existiert bereits ein Ordner mit diesem Namen.", vbInformation, "Neuer Ordner")
                End If
                e.CancelEdit = True
            Else
                If checkForExistingFolder = 1 Then
                    Dim overwriteAnswer As Object
                    If Form3.lang.Text = "1" Then
                        overwriteAnswer = MsgBox("A file with the name """ & Form3.locationServer.Text & e.Label & """ already exists. Do you want to overwrite it?", vbQuestion + vbYesNo, "File already exists")
                    Else
                        overwriteAnswer = MsgBox("Es existiert bereits eine Datei mit dem Namen """ & Form3.locationServer.Text & e.Label & """. Soll sie überschrieben werden?", vbQuestion + vbYesNo, "Datei existiert bereits")
                    End If
                    If overwriteAnswer = vbNo Then
                        e.CancelEdit = True
                        Exit Sub
                    End If
                End If
                ' The request addresses the edited item's old name under the current server path.
                ' RenameTo gets only the new name.
                Dim myFTPRequest1 As FtpWebRequest = DirectCast(FtpWebRequest.Create(Form2.ComboBox1.Text & Form3.locationServer.Text & labelEditOld), FtpWebRequest)
                ' Credentials come from Form2's text boxes on each request. "RENAME" is the method
                ' string of WebRequestMethods.Ftp.Rename.
                myFTPRequest1.Credentials = New NetworkCredential(Form2.TextBox2.Text, Form2.TextBox4.Text)
                myFTPRequest1.Method = "RENAME"
                myFTPRequest1.RenameTo = e.Label
                ' GetResponse sends the command and blocks until the server replies; the response
                ' is closed at once because only the side effect matters.
                Dim myFTPResp1 As FtpWebResponse = DirectCast(myFTPRequest1.GetResponse, FtpWebResponse)
                myFTPResp1.Close()
                ' Success is checked by reloading and scanning the list for the old name with a
                ' case-sensitive match, so the check depends on EinlesenServer refilling
                ' ListView2.
                EinlesenServer()
                ' prüfen auf Erfolg
                Dim showErrorMessage As Integer = 0
                For i = 0 To ListView2.Items.Count - 1
                    If ListView2.Items(i).Text = labelEditOld Then showErrorMessage = 1
                Next
                If showErrorMessage = 1 Then
                    If Form3.lang.Text = "1" Then
                        MsgBox("An Error occurred while renaming.", vbCritical, "Rename")
                    Else
                        MsgBox("Beim Umbenennen trat ein Fehler auf.", vbCritical, "Umbenennen")
                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Editing is refused while Timer3 runs. Otherwise the current name is stored, and
    ''' AfterLabelEdit needs it to detect no change and to build the request URL.
    ''' </summary>
    Private Sub ListView2_BeforeLabelEdit(sender As Object, e As LabelEditEventArgs) Handles ListView2.BeforeLabelEdit
        On Error Resume Next
        If Timer3.Enabled = True Then
            e.CancelEdit = True
        Else
            labelEditOld = ListView2.Items(e.Item).Text
        End If
    End Sub
#End Region

#Region "Click Listview # Sortierung"
    ''' <summary>
    ''' Sorts the server list. LastColumn2 and LastColumnSO2 remember the last key column and
    ''' whether it was reversed.
    ''' </summary>
    Private Sub ListView2_ColumnClick(sender As Object, e As ColumnClickEventArgs) Handles ListView2.ColumnClick
        On Error Resume Next
        If NavContainer.Visible = True Then
            NavContainer.Visible = False
            ListView2.Focus()
        End If
        Form3.Fenster.Text = "2"
        ' Column 3 is never sorted.
        If e.Column = 3 Then Exit Sub
        If e.Column = 0 Then
            ' Repeated clicks on the name column toggle between descending order (saved as 5) and
            ' the unsorted listing order (saved as 0 and reloaded).
            If LastColumn2 = 0 Then
                LastColumn2 = 0
                If ListView2.Sorting = SortOrder.Descending Then
                    ListView2.Sorting = SortOrder.None
                    SaveSetting("Operation Center x64 Platform", "Settings", "FTP_Sort2", 0)
                    EinlesenServer()
                Else
                    ListView2.Sorting = SortOrder.Descending
                    SaveSetting("Operation Center x64 Platform", "Settings", "FTP_Sort2", 5)
                    LastColumnSO2 = 1
                End If
            Else
                LastColumn2 = 0
                ' Switching to the name column from another key clears the list and cycles Sorting
                ' several times, ending at None, before reloading in listing order.
                ListView2.Items.Clear()
                ListView2.Sorting = SortOrder.None
                ListView2.Sorting = SortOrder.Descending
                ListView2.Sorting = SortOrder.None
                ListView2.Sorting = SortOrder.Descending
                ListView2.Sorting = SortOrder.None
                SaveSetting("Operation Center x64 Platform", "Settings", "FTP_Sort2", 0)
                EinlesenServer()
            End If
        ElseIf e.Column = LastColumn2 Then
            ' A repeat click on the current key writes each row's position, counting down, into
            ' subitem 6 (3 rows get 2, 1, 0) and sorts on it, so an ascending text sort reverses
            ' the rows. "D20" pads to 20 digits so text order matches numeric order; otherwise
            ' "10" would sort before "9".
            For I = 0 To ListView2.Items.Count - 1
                ListView2.Items(I).SubItems.Item(6).Text = (ListView2.Items.Count - 1 - I).ToString("D20")
            Next
            ListView2.ListViewItemSorter = New ListViewItemComparer(6)
            ' LastColumnSO2 flips between 0 and 99 on each repeat click.
            If LastColumnSO2 = 99 Then
                LastColumnSO2 = 0
            Else
                LastColumnSO2 = 99
            End If
        Else
            ' For a new key, header 1 sorts by subitem 4, header 2 by subitem 2 and header 4 by
            ' subitem 3; the header index is saved as FTP_Sort2.
            LastColumnSO2 = 0
            If e.Column = 1 Then
                LastColumn2 = 1
                ListView2.ListViewItemSorter = New ListViewItemComparer(4)
                SaveSetting("Operation Center x64 Platform", "Settings", "FTP_Sort2", 1)
            End If
            If e.Column = 2 Then
                LastColumn2 = 2
                ListView2.ListViewItemSorter = New ListViewItemComparer(2)
                SaveSetting("Operation Center x64 Platform", "Settings", "FTP_Sort2", 2)
            End If
            If e.Column = 4 Then
                LastColumn2 = 4
                ListView2.ListViewItemSorter = New ListViewItemComparer(3)
                SaveSetting("Operation Center x64 Platform", "Settings", "FTP_Sort2", 4)
            End If
        End If
    End Sub
#End Region

#Region "Click DownloadButton"
    ''' <summary>
    ''' Opens Form6 for the selected server files after checking the selection and the local drive;
    ''' only the left button acts.
    ''' </summary>
    Private Sub buttonDownload_MouseDown(sender As Object, e As MouseEventArgs) Handles buttonDownload.MouseDown
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' Saves the list that is active at the moment of the click into Fenster_Copy.
            Form3.Fenster_Copy.Text = Form3.Fenster.Text
            hideMenus()
            Dim dontCopyFolders As Integer = 0
            ' A ".." entry is deselected first. The loop stops after it because deselecting
            ' changes SelectedItems while it is being indexed.
            For I = 0 To ListView2.SelectedItems.Count - 1
                If ListView2.SelectedItems(I).Text = ".." Then
                    ListView2.SelectedItems(I).Selected = False
                    Exit For
                End If
            Next
            ' Any selected folder blocks the whole download.
            For I = 0 To ListView2.SelectedItems.Count - 1
                If ListView2.SelectedItems(I).SubItems(2).Text = "Ordner" Or ListView2.SelectedItems(I).SubItems(2).Text = "Folder" Then dontCopyFolders = 1
            Next
            ' If only ".." was selected, the selection is now empty and nothing happens.
            If ListView2.SelectedItems.Count = 0 Then Exit Sub
            ' The local drive is checked by its first two characters, e.g. "E:", and
            ' checkIfOptical reports the result through Form3.isOptical.
            checkIfOptical(Microsoft.VisualBasic.Left(Form3.locationLocal.Text, 2))
            If Form3.isOptical.Text = "1" Then
                If Form3.lang.Text = "1" Then
                    MsgBox("This drive is read-only.", vbOKOnly + vbCritical, "Copy")
                Else
                    MsgBox("Dieses Laufwerk kann nicht beschrieben werden.", vbOKOnly + vbCritical, "Kopieren")
                End If
            Else
                If dontCopyFolders = 1 Then
                    If Form3.lang.Text = "1" Then
                        MsgBox("Only files can be copied, no folders.", vbOKOnly + vbInformation, "Copy")
                    Else
                        MsgBox("Es können nur Dateien kopiert werden, keine Ordner.", vbOKOnly + vbInformation, "Kopieren")
                    End If
                Else
                    ' Form6 is initialised with 1 and shown modally, so this handler returns only
                    ' after Form6 closes.
                    Form6.initForm(1)
                    Form6.ShowDialog()
                End If
            End If
        End If
    End Sub
#End Region

End Class
