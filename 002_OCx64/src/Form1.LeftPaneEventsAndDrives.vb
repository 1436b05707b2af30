' Runs the left file pane (ListView1) of the main window and lays out the drive buttons shared by
' both panes. Form2.Location.Text holds the left pane's folder, always ending in a separator, and
' navigation edits it and then calls EinlesenLokal to re-read the list. Form2.Fenster.Text records
' which pane is active ("1" or "2"), and the drag handlers read it together with startDragIn,
' ddStartFenster and playDragLeaveSound to tell a drag between panes from a drop back on its own
' pane. extrahiereZIP hands the archive and target folder to the external OCCmpr.exe through the
' settings store. Every method runs under On Error Resume Next, so a failing step is skipped
' silently.
Imports System.IO
Imports System.Security.Cryptography
Imports System.Runtime.Remoting
Imports System.Runtime.InteropServices
Imports System.Text.Encoding


Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub ListView1_ColumnWidthChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnWidthChangedEventArgs) Handles ListView1.ColumnWidthChanged
        On Error Resume Next

        ' Columns 5 to 8 are kept collapsed: if any of them has a width above zero, the column
        ' being resized is forced back to zero.
        If e.ColumnIndex = 5 Or e.ColumnIndex = 6 Or e.ColumnIndex = 7 Or e.ColumnIndex = 8 Then
            If ListView1.Columns(5).Width > 0 Or ListView1.Columns(6).Width > 0 Or ListView1.Columns(7).Width > 0 Or ListView1.Columns(8).Width > 0 Then
                ListView1.Columns(e.ColumnIndex).Width = 0
            End If
        End If

        ' Widths set while the form is still loading are not written back to the settings.
        If startUpCompleted = 0 Then Exit Sub

        ' A change to any of columns 0 to 4 saves columns 0 to 3 together. Column 4 is saved only while
        ' it is visible, so hiding it keeps the last stored width.
        If e.ColumnIndex < 5 Then
            SaveSetting("Operation Center x64 Platform", "Settings", "Window1_Col0", ListView1.Columns(0).Width)
            SaveSetting("Operation Center x64 Platform", "Settings", "Window1_Col1", ListView1.Columns(1).Width)
            SaveSetting("Operation Center x64 Platform", "Settings", "Window1_Col2", ListView1.Columns(2).Width)
            SaveSetting("Operation Center x64 Platform", "Settings", "Window1_Col3", ListView1.Columns(3).Width)
            If ListView1.Columns(4).Width > 0 Then SaveSetting("Operation Center x64 Platform", "Settings", "Window1_Col4", ListView1.Columns(4).Width)
        End If
    End Sub

    ''' <summary>
    ''' Applies the same collapse rule while the user is still dragging a column edge, so a hidden
    ''' column cannot be pulled open.
    ''' </summary>
    Private Sub ListView1_ColumnWidthChanging(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnWidthChangingEventArgs) Handles ListView1.ColumnWidthChanging
        On Error Resume Next

        If e.ColumnIndex = 5 Or e.ColumnIndex = 6 Or e.ColumnIndex = 7 Or e.ColumnIndex = 8 Then
            If ListView1.Columns(5).Width > 0 Or ListView1.Columns(6).Width > 0 Or ListView1.Columns(7).Width > 0 Or ListView1.Columns(8).Width > 0 Then
                ListView1.Columns(e.ColumnIndex).Width = 0
            End If
        End If
    End Sub

    Private Sub ListView1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.DoubleClick
        On Error Resume Next
        Dim Datei As String
        Dim II As Object


        ' Only a single selected item is acted on. With several selected, a double-click does
        ' nothing.
        If ListView1.SelectedItems.Count = 1 Then
            Datei = ListView1.SelectedItems(0).Text

            '-- Eintrag wurde zurück befohlen!--'
            If Datei = ".." Then
                ' Location always ends with "\" (or "/"), so the search starts one character earlier to
                ' skip it. Example: "C:\Data\Sub\" has length 12; at II = 8 the text "C:\Data\"
                ' ends with "\" and becomes the parent. At a root like "C:\" nothing matches and
                ' the folder stays.
                For II = Len(Form2.Location.Text) - 1 To 1 Step -1
                    If Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.Location.Text, II), 1) = "\" Or Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.Location.Text, II), 1) = "/" Then
                        Form2.Location.Text = Microsoft.VisualBasic.Left(Form2.Location.Text, II)
                        Call EinlesenLokal()
                        Exit For
                    End If
                Next II
                '-- Es handelt sich um ein Verzeichnis! --'
            ElseIf My.Computer.FileSystem.DirectoryExists(Form2.Location.Text & Datei) Then
                Form2.Location.Text = Form2.Location.Text & Datei & "\"
                Call EinlesenLokal()
                '-- Es handelt sich um eine Datei! --'
            Else
                Cursor = Cursors.WaitCursor
                ' A batch file is run with the current drive and directory set to its folder.
                ' ChDrive takes the first two characters, such as "C:". Any other file is passed
                ' to explorer.exe, which opens it with its associated program.
                If LCase(Microsoft.VisualBasic.Right(Datei, 4)) = ".bat" Then
                    ChDrive(Microsoft.VisualBasic.Left(Form2.Location.Text, 2))
                    ChDir(Form2.Location.Text)
                    Shell("""" & Form2.Location.Text & Datei & """", AppWinStyle.NormalFocus)
                Else
                    Shell("explorer.exe """ & Form2.Location.Text & Datei & """", AppWinStyle.NormalFocus)
                End If
                ' Under Resume Next the arrow cursor is restored even if Shell fails.
                Cursor = Cursors.Arrow
            End If
        End If
    End Sub

    Sub extrahiereZIP(ByVal dn As String)
        On Error Resume Next

        Call prepareFileOPs()

        ' The extraction dialog runs only when prepareFileOPs leaves exactly one item in
        ' Form2.DateiOps.
        If Form2.DateiOps.Items.Count = 1 Then

10:         If Dateifenster2.Visible = True Then
                ' When the second pane is shown, the dialog starts in the folder of the active
                ' pane. Label 10 above is where a "choose another folder" answer returns.
                If Form2.Fenster.Text = "2" Then
                    FolderBrowserDialog1.SelectedPath = Form2.Location_b.Text
                Else
                    FolderBrowserDialog1.SelectedPath = Form2.Location.Text
                End If
            End If

            If Form2.lang.Text = "1" Then
                FolderBrowserDialog1.Description = "Select the destination path where you want the files to be extracted."
            Else
                FolderBrowserDialog1.Description = "Wählen Sie den Zielordner aus, in welchen die Dateien extrahiert werden sollen."
            End If
            If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Dim target As String = FolderBrowserDialog1.SelectedPath

                ' A trailing "\" is added so the Dir scan below lists the folder's contents.
                If Microsoft.VisualBasic.Right(target, 1) = "\" Then
                Else
                    target = target & "\"
                End If


                ' Despite its name, isEmpty becomes 1 when the target holds any entry other than
                ' "." and "..", including hidden, system and read-only ones.
                Dim isEmpty As Integer = 0
                Dim DD_DirEntry As String = Dir(target, FileAttribute.Directory Or FileAttribute.Hidden Or FileAttribute.System Or FileAttribute.ReadOnly)
                Do Until DD_DirEntry = ""
                    If DD_DirEntry = "." Or DD_DirEntry = ".." Then
                    Else

                        isEmpty = 1
                    End If
                    DD_DirEntry = Dir()
                Loop
                If isEmpty = 1 Then

                    Dim k As Object
                    If Form2.lang.Text = "1" Then
                        ' vbAbortRetryIgnore (2) plus vbOKCancel (1) gives button style 3, the
                        ' Yes/No/Cancel box. Yes jumps back to label 10 to pick again, No extracts
                        ' into the non-empty folder, and Cancel aborts.
                        k = MsgBox("The selected destination folder is not empty. Existing files will not be replaced." & vbNewLine & vbNewLine & "Do you want to select another destination folder now?", vbQuestion + vbAbortRetryIgnore + vbOKCancel, "Extract")
                    Else
                        k = MsgBox("Der ausgewählte Zielordner ist nicht leer. Bereits vorhandene Dateien werden nicht überschrieben." & vbNewLine & vbNewLine & "Möchten Sie einen anderen Zielordner auswählen?", vbQuestion + vbAbortRetryIgnore + vbOKCancel, "Extrahieren")
                    End If
                    If k = vbCancel Then
                        Exit Sub
                    ElseIf k = vbYes Then
                        GoTo 10
                    End If
                End If

                Cursor = Cursors.WaitCursor
                If Form2.Fenster.Text = "2" Then
                    ' The source is the selected item of whichever pane is active, joined to that
                    ' pane's folder.
                    SaveSetting("Operation Center x64 Platform", "Temporary", "ZIP_Source", Form2.Location_b.Text & ListView2.SelectedItems(0).Text)
                Else
                    SaveSetting("Operation Center x64 Platform", "Temporary", "ZIP_Source", Form2.Location.Text & ListView1.SelectedItems(0).Text)
                End If
                SaveSetting("Operation Center x64 Platform", "Temporary", "ZIP_Destination", target)

                Err.Clear()
                ' Only "/unzip" goes on the command line. Source and destination are written to
                ' the Temporary settings first, so they are in place before the helper starts.
                Shell(My.Application.Info.DirectoryPath & "\OCCmpr.exe /unzip", vbNormalFocus)
                Cursor = Cursors.Arrow

            End If
        End If
    End Sub

    Private Sub ListView1_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles ListView1.DragDrop
        On Error Resume Next
        Dim II As Integer

        ' Drag and drop between panes works only while the second file window is switched on.
        If ZweitesDateifensterToolStripMenuItem1.Checked = False Then Exit Sub

        ' startDragIn is 1 only when the drag began in this same list, so a drop back onto its own
        ' pane clears the flag and is ignored.
        If startDragIn = 1 Then
            startDragIn = 0
            Exit Sub
        End If

        startDragIn = 0


        ' A drop that started in pane 2 opens the copy/move menu, unless both panes show the same
        ' folder.
        If ddStartFenster = "2" Then
            If Form2.Location.Text = Form2.Location_b.Text Then
                Exit Sub
            End If

            ' Drop coordinates are screen-based, and subtracting the form position makes them
            ' form-relative. Example: a drop at (500, 300) with the form at (100, 50) puts the
            ' menu at (380, 240).
            DragDropMenu.Left = e.X - 20 - Me.Left
            DragDropMenu.Top = e.Y - 10 - Me.Top
            DragDropMenu.Visible = True
            DragDropMenu.Focus()
        End If

    End Sub


    Private Sub ListView1_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles ListView1.DragEnter
        On Error Resume Next

        If ZweitesDateifensterToolStripMenuItem1.Checked = False Then Exit Sub

        ' Only the private format string created by ItemDrag is accepted, so files dragged in from
        ' outside the program are refused.
        If e.Data.GetDataPresent("System.Windows.Forms.ListViewItem()") Then
            e.Effect = DragDropEffects.Move
            ' The enter sound plays only when pane 2 is active, meaning the drag came from the
            ' other pane. It arms playDragLeaveSound so that leaving again plays the matching
            ' leave sound.
            If Form2.Fenster.Text = "2" Then
                playDragLeaveSound = 1
                Call dragEnterSound()
            End If
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    Private Sub ListView1_DragLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.DragLeave
        On Error Resume Next

        If ZweitesDateifensterToolStripMenuItem1.Checked = False Then Exit Sub

        ' The leave sound plays only if DragEnter armed it. The flag is cleared in both branches,
        ' so at most one leave sound plays per entry.
        If playDragLeaveSound = 1 Then
            If Form2.Fenster.Text = "2" Then
                Call dragLeavingSound()
                playDragLeaveSound = 0
            Else
                playDragLeaveSound = 0
            End If
        End If
    End Sub


    Sub ListView1_GotFocus(sender As System.Object, e As System.EventArgs) Handles ListView1.GotFocus
        On Error Resume Next

        Call hideMenus()

        ' Timer11 is restarted only when focus moves here from the other pane. Disabling and then
        ' enabling it resets its interval.
        If Form2.Fenster.Text = "1" Then
        Else
            Timer11.Enabled = False : Timer11.Enabled = True
        End If

        Form2.Fenster.Text = "1"

        ' The active pane's header gets a blue tone, darker in high-contrast mode, and the other
        ' pane's header is greyed.
        If highContrast = 1 Then
            HeaderTitle1.BackColor = Color.FromArgb(109, 140, 170)
        Else
            HeaderTitle1.BackColor = Color.FromArgb(143, 168, 193)
        End If
        HeaderTitle2.BackColor = Color.FromArgb(180, 188, 196)
        scrollViaKeys = 0
        Timer37.Enabled = False
        Timer37.Enabled = True
    End Sub


    Private Sub ListView1_ItemDrag(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemDragEventArgs) Handles ListView1.ItemDrag
        On Error Resume Next

        If ZweitesDateifensterToolStripMenuItem1.Checked = False Then Exit Sub

        ' The flag must be set before DoDragDrop, because DoDragDrop does not return until the
        ' drop is finished. DragDrop on this list then sees it.
        startDragIn = 1
        ' The payload is an empty string. Only the format name matters to the DragEnter handlers.
        sender.DoDragDrop(New System.Windows.Forms.DataObject("System.Windows.Forms.ListViewItem()", ""), DragDropEffects.Move)
    End Sub

    Private Sub ListView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ListView1.KeyDown
        On Error Resume Next

        Form2.Fenster.Text = "1"
        ' Five extra separators guarantee at least six fields, so index 1 exists even when the
        ' setting is missing. Example: an empty setting gives "|||||", which splits into six empty
        ' strings.
        Dim tmp As String = GetSetting("Operation Center x64 Platform", "Temporary", "cloud0", "") & "|||||"
        Dim CBlist0() As String = tmp.Split("|")
        Dim tmp1 As String = GetSetting("Operation Center x64 Platform", "Temporary", "cloud1", "") & "|||||"
        Dim CBlist1() As String = tmp1.Split("|")

        If e.KeyCode = Keys.Back Then
            ' A length of 3 means a drive root such as "C:\", which has no parent.
            If Len(Form2.Location.Text) = 3 Then Exit Sub
            ' Backspace also stops at the top folder of OneDrive and of the two cloud entries,
            ' whose display names are taken from field 1 of the cloud0 and cloud1 settings.
            If HeaderTitle1.Text = "OneDrive\" Or HeaderTitle1.Text = CBlist0(1) & "\" Or HeaderTitle1.Text = CBlist1(1) & "\" Then Exit Sub
            For II As Integer = Len(Form2.Location.Text) - 1 To 1 Step -1
                If Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.Location.Text, II), 1) = "\" Or Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.Location.Text, II), 1) = "/" Then
                    Form2.Location.Text = Microsoft.VisualBasic.Left(Form2.Location.Text, II)
                    Call EinlesenLokal() : Exit For
                End If
            Next II
        Else

            ' Enter opens the item like a double-click, but only while Taste is 0. KeyUp sets it
            ' back to 0 when Shift, Ctrl or Alt is released.
            If Taste = 0 And e.KeyCode = Keys.Return Then Call ListView1_DoubleClick(Me, e)

            ' Alt shows the hidden menu bar when not in full-screen mode. The form width is
            ' captured first and restored after the controls are restacked.
            If e.KeyCode = Keys.Menu Then
                If GetSetting("Operation Center x64 Platform", "Settings", "Show_Menu_always", 0) = 1 And MenuStrip0.Visible = True Then Exit Sub
                If GanzerBildschirmToolStripMenuItem.Checked = False Then
                    If MenuStrip0.Visible = True Then Exit Sub
                    Dim w As Integer = Me.Width
                    Call hideMenus()
                    MenuStrip0.Visible = True
                    MenuStrip0.SendToBack()
                    Header.SendToBack()
                    Mover_T.SendToBack()
                    Mover_L.SendToBack()
                    Mover_R.SendToBack()
                    Me.Width = w
                End If
            End If

            ' Arrow keys mark key scrolling so that KeyUp checks whether the newly selected item
            ' still exists.
            If e.KeyCode = Keys.Left Or e.KeyCode = Keys.Up Or e.KeyCode = Keys.Right Or e.KeyCode = Keys.Down Then
                scrollViaKeys = 1
            End If

            If insideQuitting = 1 Then Exit Sub

            ' The general hotkeys run first, then the file-window hotkeys. Both are skipped while
            ' the program is quitting.
            Call hotkey(e.KeyCode)
            Call hotkeyInFileWindow(e.KeyCode)

        End If
    End Sub

    Private Sub ListView1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ListView1.KeyUp
        On Error Resume Next

        ' If the item reached by arrow keys is no longer on disk as a file or folder, and is not
        ' "..", the list is re-read and the modifier reset below is skipped.
        If scrollViaKeys = 1 Then
            scrollViaKeys = 0
            Dim Z1 As Integer = 0
            If My.Computer.FileSystem.DirectoryExists(Form2.Location.Text & ListView1.SelectedItems(0).Text) Then Z1 = 1
            If My.Computer.FileSystem.FileExists(Form2.Location.Text & ListView1.SelectedItems(0).Text) Then Z1 = 1
            If ListView1.SelectedItems(0).Text = ".." Then Z1 = 1
            If Z1 = 0 Then Call EinlesenLokal() : Exit Sub
        End If

        If e.KeyCode = Keys.ShiftKey Then Taste = 0
        ' Releasing Ctrl or Alt also restores Label3 to the text held in tbCopy.
        If e.KeyCode = Keys.ControlKey Then Taste = 0 : Label3.Text = tbCopy
        If e.KeyCode = Keys.Menu Then Taste = 0 : Label3.Text = tbCopy
    End Sub

    Private Sub ListView1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListView1.MouseDown
        On Error Resume Next
        ' ddStartFenster records this pane as the drag origin for the other pane's DragDrop
        ' handler.
        ddStartFenster = "1"
        Form2.Fenster.Text = "1"
        Call hideMenus()
        ' Single-click opening is off unless the Folder_Single_Click setting is nonzero. A left
        ' click then starts Timer12, unless Timer33 is already running.
        If GetSetting("Operation Center x64 Platform", "Settings", "Folder_Single_Click", 0) = 0 Then Exit Sub
        If e.Button = Windows.Forms.MouseButtons.Left Then
            If Timer33.Enabled = True Then Exit Sub
            Timer12.Enabled = True
        End If
    End Sub

    Sub hideMenus()
        On Error Resume Next

        ' dontHideMainBarNow is a one-shot flag that spares the menu bar once and is then cleared.
        If dontHideMainBarNow = 1 Then
            dontHideMainBarNow = 0
        ElseIf MenuStrip0.Visible = True And GetSetting("Operation Center x64 Platform", "Settings", "Show_Menu_always", 0) = 0 Then
            MenuStrip0.Visible = False
            Call hideMenus()
            Exit Sub
        End If

10:     kategSelector.Visible = False
        NavContainer.Visible = False
        MainMenu.Visible = False
        ViewMenu.Visible = False
        SearchMenu.Visible = False
        FavMenu.Visible = False
        VerlaufMenu.Visible = False

    End Sub

    Private Sub ListView1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.MouseLeave
        On Error Resume Next
        playDragLeaveSound = 0
    End Sub

    Private Sub ListView1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListView1.MouseMove
        On Error Resume Next

        ' A navigation panel opened from the keyboard stays open when the mouse moves over the
        ' list.
        If navOpenedByKey = 1 Then Exit Sub

        NavContainer.Visible = False
    End Sub

    Sub EinlesenLaufwerke()
        On Error Resume Next

        ' Milliseconds since a fixed reference point, compared at the end to detect a slow drive
        ' scan.
        Dim timerStart0 As Double = (DateTime.UtcNow - New Date(2016, 1, 1)).TotalMilliseconds

        ' The space available for drive buttons is the smaller of the two panes' widths, minus
        ' 2.25 tab widths. Example: Panel14 800 with Tab1 100 gives 575, and Panel15 700 with Tab2
        ' 100 gives 475, so 475 is used.
        Dim widthChange1 As Double = Panel14.Width - Tab1.Width * 2.25
        If widthChange1 > Panel15.Width - Tab2.Width * 2.25 Then widthChange1 = Panel15.Width - Tab2.Width * 2.25
        ' maxVoll is the index of the last drive button to show, capped at 4 so each pane shows at
        ' most five buttons, A to E.
        Dim maxVoll As Integer = My.Computer.FileSystem.Drives.Count - 1
        If maxVoll > 4 Then maxVoll = 4
        ' Half of Panel14's left offset, truncated, is used as the gap between buttons.
        Dim diff As Double = Fix(Panel14.Left / 2)
        Dim oX As Integer = 0
        laufwerksListe = ""

        For II As Integer = 0 To My.Computer.FileSystem.Drives.Count - 1
            ' A button caption is the two-character drive name, such as "D:", followed by the
            ' volume label in brackets when the label is not empty. laufwerksListe collects all
            ' captions with no separator between them.
            Dim iV As String = Microsoft.VisualBasic.Left(My.Computer.FileSystem.Drives(II).ToString, 2)
            If My.Computer.FileSystem.Drives(II).VolumeLabel = "" Then
            Else
                iV = iV & " [" + My.Computer.FileSystem.Drives(II).VolumeLabel + "]"
            End If
            laufwerksListe = laufwerksListe + iV

            If II = 0 And maxVoll >= 0 Then : nav1A.Text = iV : nav2A.Text = iV : End If
            If II = 1 And maxVoll >= 1 Then : nav1B.Text = iV : nav2B.Text = iV : End If
            If II = 2 And maxVoll >= 2 Then : nav1C.Text = iV : nav2C.Text = iV : End If
            If II = 3 And maxVoll >= 3 Then : nav1D.Text = iV : nav2D.Text = iV : End If
            If II = 4 And maxVoll >= 4 Then : nav1E.Text = iV : nav2E.Text = iV : End If
        Next II

5:      For II As Integer = 0 To 4
            ' Label 5 lays the buttons out left to right. Each one is placed at the previous
            ' button's right edge plus the gap, pane 2's buttons get the same positions, and oX
            ' ends at the right edge of the last button placed.
            If II = 0 And maxVoll >= 0 Then : oX = nav1A.Left + nav1A.Width : nav1A.Visible = True : nav2A.Visible = True
            End If
            If II = 1 And maxVoll >= 1 Then : nav1B.Left = oX + diff : nav2B.Left = oX + diff : oX = nav1B.Left + nav1B.Width : nav1B.Visible = True : nav2B.Visible = True
            End If
            If II = 2 And maxVoll >= 2 Then : nav1C.Left = oX + diff : nav2C.Left = oX + diff : oX = nav1C.Left + nav1C.Width : nav1C.Visible = True : nav2C.Visible = True
            End If
            If II = 3 And maxVoll >= 3 Then : nav1D.Left = oX + diff : nav2D.Left = oX + diff : oX = nav1D.Left + nav1D.Width : nav1D.Visible = True : nav2D.Visible = True
            End If
            If II = 4 And maxVoll >= 4 Then : nav1E.Left = oX + diff : nav2E.Left = oX + diff : oX = nav1E.Left + nav1E.Width : nav1E.Visible = True : nav2E.Visible = True
            End If
        Next II

        ' If the last shown button's right edge, plus three gaps and the width of nav1F, exceeds
        ' the available width, maxVoll drops by one and the layout is redone. Example: with width
        ' 475, gap 10 and nav1F 60, button E is dropped once its right edge passes 385.
        If maxVoll >= 4 And nav1E.Left + diff * 3 + nav1E.Width + nav1F.Width > widthChange1 Then : maxVoll = 3
        ElseIf maxVoll >= 3 And nav1D.Left + diff * 3 + nav1D.Width + nav1F.Width > widthChange1 Then : maxVoll = 2
        ElseIf maxVoll >= 2 And nav1C.Left + diff * 3 + nav1C.Width + nav1F.Width > widthChange1 Then : maxVoll = 1
        ElseIf maxVoll >= 1 And nav1B.Left + diff * 3 + nav1B.Width + nav1F.Width > widthChange1 Then : maxVoll = 0
        ElseIf maxVoll >= 0 And nav1A.Left + diff * 3 + nav1A.Width + nav1F.Width > widthChange1 Then : maxVoll = -1
        Else : GoTo 52
        End If
        ' The loop ends when the row fits, or when maxVoll reaches -1, because then no condition
        ' above holds and control jumps to label 52.
        GoTo 5

52:     If My.Computer.FileSystem.Drives.Count - 1 = 0 Then : nav1B.Visible = False : nav2B.Visible = False : nav1C.Visible = False : nav2C.Visible = False : nav1D.Visible = False : nav2D.Visible = False : nav1E.Visible = False : nav2E.Visible = False
        ElseIf My.Computer.FileSystem.Drives.Count - 1 = 1 Then : nav1C.Visible = False : nav2C.Visible = False : nav1D.Visible = False : nav2D.Visible = False : nav1E.Visible = False : nav2E.Visible = False
        ElseIf My.Computer.FileSystem.Drives.Count - 1 = 2 Then : nav1D.Visible = False : nav2D.Visible = False : nav1E.Visible = False : nav2E.Visible = False
        ElseIf My.Computer.FileSystem.Drives.Count - 1 = 3 Then : nav1E.Visible = False : nav2E.Visible = False
        End If

        ' Label 52 first hides buttons beyond the actual number of drives. nav1F and nav2F are
        ' always shown, and any button past maxVoll is then hidden.
        nav1F.Visible = True : nav2F.Visible = True
        If maxVoll = -1 Then : nav1A.Visible = False : nav1B.Visible = False : nav1C.Visible = False : nav1D.Visible = False : nav1E.Visible = False : nav2A.Visible = False : nav2B.Visible = False : nav2C.Visible = False : nav2D.Visible = False : nav2E.Visible = False
        End If
        If maxVoll = 0 Then : nav1B.Visible = False : nav1C.Visible = False : nav1D.Visible = False : nav1E.Visible = False : nav2B.Visible = False : nav2C.Visible = False : nav2D.Visible = False : nav2E.Visible = False
        End If
        If maxVoll = 1 Then : nav1C.Visible = False : nav1D.Visible = False : nav1E.Visible = False : nav2C.Visible = False : nav2D.Visible = False : nav2E.Visible = False
        End If
        If maxVoll = 2 Then : nav1D.Visible = False : nav1E.Visible = False : nav2D.Visible = False : nav2E.Visible = False
        End If
        If maxVoll = 3 Then : nav1E.Visible = False : nav2E.Visible = False
        End If

        ' nav1F follows the last shown button. When no drive button fits, it takes button A's
        ' place, because oX would still hold a stale edge.
        If maxVoll = -1 Then : nav1F.Left = nav1A.Left : nav2F.Left = nav2A.Left
        Else : nav1F.Left = oX + diff : nav2F.Left = oX + diff
        End If

        Dim aktuell As Double = (DateTime.UtcNow - New Date(2016, 1, 1)).TotalMilliseconds
        ' A scan that takes more than 10 seconds sets noDriveUpdateCurrent.
        If timerStart0 + 10000 < aktuell Then
            noDriveUpdateCurrent = 1

            ' The slow-drive note appears at most once. The setting is stored as 1 after the first
            ' slow scan, even when no network drive was found and no note was shown.
            If GetSetting("Operation Center x64 Platform", "Settings", "Slow_Network_Drive_Note", 0) = 1 Then Exit Sub
            Dim noNetworkDrv As Integer = 0
            For II As Integer = 0 To My.Computer.FileSystem.Drives.Count - 1
                ' noNetworkDrv becomes 1 as soon as any network drive is found, and only then is
                ' the note shown.
                If My.Computer.FileSystem.Drives(II).DriveType = DriveType.Network Then noNetworkDrv = 1 : Exit For
            Next II


            If noNetworkDrv = 1 Then
                If Form2.lang.Text = "1" Then
                    MsgBox("Updating the drive list takes a long time because a network drive is not responding. Make sure it is responsive to avoid future lags.", MsgBoxStyle.Information, "Note")
                Else
                    MsgBox("Das Aktualisieren der Laufwerksliste dauert sehr lange, weil ein Netzlaufwerk nicht reagiert. Tragen Sie Sorge dafür, dass es reagiert, um zukünftige Verzögerungen zu vermeiden.", MsgBoxStyle.Information, "Hinweis")
                End If
            End If

            SaveSetting("Operation Center x64 Platform", "Settings", "Slow_Network_Drive_Note", 1)

        End If
    End Sub

End Class
