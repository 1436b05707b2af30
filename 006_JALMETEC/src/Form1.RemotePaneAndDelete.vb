' Drives the second (server-side) pane of a two-pane file window and the delete, copy, rename and
' new-folder commands shared by both panes. The active pane is kept as the text "1" or "2" in
' Form3.Fenster. Each command reads that value to choose ListView1, whose paths are built on
' Form3.locationLocal, or ListView2, whose paths are built on Form3.locationServer. Commands first
' check the selection: they drop the ".." entry, refuse read-only optical drives, abort on missing
' items and reject folders when copying. They then open the modal dialog Form7 (delete), Form6
' (copy) or Form4 (new folder), passing 1 for the server pane and 0 for the local one. A timer
' polls the drive list and the stored settings, and refreshes drives, font and contrast when any
' of them change.
Imports System.Runtime.InteropServices
Imports System.Net.NetworkInformation
Imports System.Security.Principal
Imports System.IO.Ports
Imports System.Net.Sockets
Imports System.ComponentModel
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Font size that the timer tick compares with the stored Font_Size setting; a mismatch makes
    ''' the tick reapply the font.
    ''' </summary>
    Dim lastFontSize As Object

    ''' <summary>
    ''' startDragIn is 2 only when the drag began in this same list (set in ListView2_ItemDrag), so
    ''' dropping onto itself does nothing; the flag is cleared on every path so the next drag starts
    ''' fresh.
    ''' </summary>
    Private Sub ListView2_DragDrop(sender As Object, e As DragEventArgs) Handles ListView2.DragDrop
        On Error Resume Next
        If startDragIn = 2 Then
            startDragIn = 0
            Exit Sub
        End If
        startDragIn = 0

        ' A drop copies only when the drag began in the local pane, so the copy runs with pane 1
        ' as its source.
        If ddStartFenster = "1" Then
            KopierenToolStripMenuItem_Click(Me, e)
        End If
    End Sub

    ''' <summary>
    ''' Only data with the marker format "System.Windows.Forms.ListViewItem()" is accepted, which is
    ''' what ItemDrag creates with an empty payload; anything else, such as files dragged in from
    ''' outside, gets no drop effect.
    ''' </summary>
    Private Sub ListView2_DragEnter(sender As Object, e As DragEventArgs) Handles ListView2.DragEnter
        On Error Resume Next
        If e.Data.GetDataPresent("System.Windows.Forms.ListViewItem()") Then
            e.Effect = DragDropEffects.Move
            ' The enter sound plays only while pane 1 is still active, i.e. the drag came from the
            ' local list; setting playDragLeaveSound arms the matching leave sound.
            If Form3.Fenster.Text = "1" Then
                playDragLeaveSound = 1
                dragEnterSound()
            End If
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    Private Sub ListView2_DragLeave(sender As Object, e As EventArgs) Handles ListView2.DragLeave
        On Error Resume Next
        ' The leave sound needs both the armed flag and pane 1 still active; if the active pane
        ' changed meanwhile, the flag is disarmed instead.
        If playDragLeaveSound = 1 Then
            If Form3.Fenster.Text = "1" Then
                dragLeavingSound()
            Else
                playDragLeaveSound = 0
            End If
        End If
    End Sub

    Private Sub ListView2_GotFocus(sender As Object, e As EventArgs) Handles ListView2.GotFocus
        On Error Resume Next
        ' Timer3 is restarted only when focus arrives from the other pane; turning Enabled off and
        ' on resets its interval to zero.
        If Form3.Fenster.Text = "2" Then
        Else
            Timer3.Enabled = False
            Timer3.Enabled = True
        End If
        ' Marks pane 2 active and shows that with colour: header 1 is dimmed and header 2
        ' highlighted, using a darker blue in high-contrast mode.
        Form3.Fenster.Text = "2"
        HeaderTitle1.BackColor = Color.FromArgb(180, 188, 196)
        If highContrast = 1 Then
            HeaderTitle2.BackColor = Color.FromArgb(109, 140, 170)
        Else
            HeaderTitle2.BackColor = Color.FromArgb(143, 168, 193)
        End If
    End Sub

    Private Sub ListView2_ItemDrag(sender As Object, e As ItemDragEventArgs) Handles ListView2.ItemDrag
        On Error Resume Next
        ' Set before DoDragDrop, because DoDragDrop blocks until the drop ends and DragDrop must
        ' already see the value 2.
        startDragIn = 2
        sender.DoDragDrop(New DataObject("System.Windows.Forms.ListViewItem()", ""), DragDropEffects.Move)
    End Sub

    ''' <summary>
    ''' Taste holds the modifier state: 0 none, 1 Alt (Keys.Menu), 2 Shift or Ctrl. It is set here
    ''' and cleared in ListView2_KeyUp.
    ''' </summary>
    Private Sub ListView2_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles ListView2.KeyDown
        On Error Resume Next
        Form3.Fenster.Text = "2"

        ' Enter with no modifier held opens the selected item the same way a double click does.
        If Taste = 0 And e.KeyCode = Keys.Enter Then
            ListView2_DoubleClick(Me, e)
        End If

        ' With Alt held, F1 and F2 open the left or right navigation menu and move focus to the
        ' toolbar; navOpenedByKey stops the mouse-move handlers from closing that menu at once.
        If Taste = 1 Then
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
        Else
            ' Backspace moves the server pane up one level; a path of length 1 is the root "/",
            ' where nothing happens.
            If e.KeyCode = Keys.Back Then
                If Len(Form3.locationServer.Text) = 1 Then
                    Exit Sub
                Else
                    ' Scans backwards from the second-to-last character for the previous "/" and
                    ' truncates just after it. For example, "/pub/docs/" (length 10) is checked at
                    ' i = 9, 8, … until i = 5 gives "/pub/", which becomes the new path and is
                    ' reloaded. If no "/" is found, the path stays unchanged.
                    For i = Len(Form3.locationServer.Text) - 1 To 1 Step -1
                        If Strings.Right(Strings.Left(Form3.locationServer.Text, i), 1) = "/" Then
                            Form3.locationServer.Text = Strings.Left(Form3.locationServer.Text, i)
                            EinlesenServer()
                            Exit For
                        End If
                    Next
                End If
            Else
                ' Any other key only records which modifier went down; the Enter check above sees
                ' the state from earlier keystrokes.
                If e.KeyCode = Keys.ShiftKey Or e.KeyCode = Keys.ControlKey Then Taste = 2
                If e.KeyCode = Keys.Menu Then Taste = 1
            End If
        End If
    End Sub

    Private Sub buttonDelete_MouseDown(sender As Object, e As MouseEventArgs) Handles buttonDelete.MouseDown
        On Error Resume Next
        ' Only the left button deletes; open menus are closed first so they don't stay over the
        ' confirmation box.
        If e.Button = Windows.Forms.MouseButtons.Left Then
            hideMenus()
            Löschen()
        End If
    End Sub

    ''' <summary>
    ''' Deletes the active pane's selection after validation and a yes/no prompt. Fenster_Copy keeps
    ''' the source pane for the delete dialog, and Form7 receives 1 for the server pane or 0 for the
    ''' local one.
    ''' </summary>
    Sub Löschen()
        On Error Resume Next
        Form3.Fenster_Copy.Text = Form3.Fenster.Text
        prepareFileOPsMini()

        If Form3.Fenster.Text = "2" Then
            For i = 0 To ListView2.SelectedItems.Count - 1
                ' The ".." parent entry is deselected so it can never be part of a deletion; if
                ' nothing else is selected, the command ends silently.
                If ListView2.SelectedItems.Item(i).Text = ".." Then ListView2.SelectedItems.Item(i).Selected = False
            Next
            If ListView2.SelectedItems.Count = 0 Then Exit Sub
        Else
            For i = 0 To ListView1.SelectedItems.Count - 1
                If ListView1.SelectedItems.Item(i).Text = ".." Then ListView1.SelectedItems.Item(i).Selected = False
            Next
            If ListView1.SelectedItems.Count = 0 Then Exit Sub
            ' The first two characters of the local path are the drive, e.g. "D:\data\" gives
            ' "D:"; optical drives are refused as read-only.
            checkIfOptical(Strings.Left(Form3.locationLocal.Text, 2))
            If Form3.isOptical.Text = "1" Then
                If Form3.lang.Text = "1" Then
                    MsgBox("This drive is read-only.", MsgBoxStyle.Critical, "Delete")
                Else
                    MsgBox("Dieses Laufwerk kann nicht beschrieben werden.", MsgBoxStyle.Critical, "Löschen")
                End If
                Exit Sub
            End If
        End If

        Dim exist
        Dim fehlt_hinweis As Integer
        fehlt_hinweis = 0
        ' Only local items are checked for existence. Each name is appended to locationLocal
        ' (which ends in "\") and tested as a file or a folder; the first missing one cancels the
        ' whole operation.
        If Form3.Fenster.Text = "1" Then
            For i = 0 To ListView1.SelectedItems.Count - 1
                exist = 0
                If My.Computer.FileSystem.FileExists(Form3.locationLocal.Text & ListView1.SelectedItems(i).Text) Then exist = 1
                If My.Computer.FileSystem.DirectoryExists(Form3.locationLocal.Text & ListView1.SelectedItems(i).Text) Then exist = 1
                If exist = 0 Then
                    fehlt_hinweis = 1
                    Exit For
                End If
            Next
        End If
        If fehlt_hinweis = 1 Then
            If Form3.lang.Text = "1" Then
                MsgBox("At least one of the selected objects does not exist anymore. The process was canceled.", MsgBoxStyle.Critical, "Delete")
            Else
                MsgBox("Mindestens eines der ausgewählten Objekte existiert nicht mehr. Der Vorgang wurde abgebrochen.", MsgBoxStyle.Critical, "Löschen")
            End If
            Exit Sub
        End If

        Dim deleteArray(30000) As String
        Dim reply As Microsoft.VisualBasic.MsgBoxResult
        Dim fragen, fenster As String
        ' The prompt names a single item in quotes and counts several, e.g. 3 items give "Do you
        ' want to delete these 3 Objects?"; the language follows Form3.lang.
        If Form3.Fenster.Text = "2" Then
            If Form3.lang.Text = "1" Then
                fenster = "Delete"
                fragen = "Do you want to delete "
                If ListView2.SelectedItems.Count = 1 Then
                    fragen = fragen & Chr(34) & ListView2.SelectedItems.Item(0).Text & Chr(34) & "?" & vbCrLf & "Recovering from the Recycle Bin is not possible."
                Else
                    fragen = fragen & "these " & ListView2.SelectedItems.Count.ToString & " Objects?" & vbCrLf & "Recovering from the Recycle Bin is not possible."
                End If
            Else
                fenster = "Löschen"
                fragen = "Möchten Sie "
                If ListView2.SelectedItems.Count = 1 Then
                    fragen = fragen & Chr(34) & ListView2.SelectedItems.Item(0).Text & Chr(34) & " löschen?" & vbCrLf & "Eine Wiederherstellung über den Papierkorb ist nicht möglich."
                Else
                    fragen = fragen & "diese " & ListView2.SelectedItems.Count.ToString & " Objekte löschen?" & vbCrLf & "Eine Wiederherstellung über den Papierkorb ist nicht möglich."
                End If
            End If
            reply = MsgBox(fragen, MsgBoxStyle.Question + vbYesNo, fenster)
            ' Answering No leaves before the dialog opens, so nothing is deleted.
            If reply = MsgBoxResult.No Then Exit Sub

            ' Mode 1 sets up the dialog for deleting on the server pane.
            Form7.initForm(1)
            Form7.ShowDialog()
        Else
            If Form3.lang.Text = "1" Then
                fenster = "Delete"
                fragen = "Do you want to delete "
                If ListView1.SelectedItems.Count = 1 Then
                    fragen = fragen & Chr(34) & ListView1.SelectedItems.Item(0).Text & Chr(34) & "?" & vbCrLf & "Recovering from the Recycle Bin is not possible."
                Else
                    fragen = fragen & "these " & ListView1.SelectedItems.Count.ToString & " Objects?" & vbCrLf & "Recovering from the Recycle Bin is not possible."
                End If
            Else
                fenster = "Löschen"
                fragen = "Möchten Sie "
                If ListView1.SelectedItems.Count = 1 Then
                    fragen = fragen & Chr(34) & ListView1.SelectedItems.Item(0).Text & Chr(34) & " löschen?"
                Else
                    fragen = fragen & "diese " & ListView1.SelectedItems.Count.ToString & " Objekte löschen?"
                End If
            End If
            reply = MsgBox(fragen, MsgBoxStyle.Question + vbYesNo, fenster)
            If reply = MsgBoxResult.No Then Exit Sub

            ' Mode 0 sets up the dialog for deleting in the local pane.
            Form7.initForm(0)
            Form7.ShowDialog()
        End If

    End Sub

    Private Sub Form1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        On Error Resume Next
        ' Clicking on the bare form closes any open menu.
        hideMenus()
    End Sub

    Private Sub Form1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
        On Error Resume Next
        ' Mouse movement closes menus only when they were opened by mouse; a menu opened with
        ' Alt+F1/F2 stays open.
        If navOpenedByKey = 0 Then hideMenus()
    End Sub

    Private Sub Form1_Resize(sender As Object, e As System.EventArgs) Handles Me.Resize
        On Error Resume Next
        ' The bottom decoration panel is shown only in Normal state and hidden when the window is
        ' maximized or minimized.
        If Me.WindowState = FormWindowState.Normal Then dekorPanelBottom.Visible = True Else dekorPanelBottom.Visible = False

        ' Splits the combined width evenly; integer division drops an odd pixel, e.g. 301 + 300 =
        ' 601 gives 300 each.
        Dim bb As Integer = Dateifenster1.Width + Dateifenster2.Width
        Dateifenster1.Width = bb \ 2
        Dateifenster2.Width = bb \ 2
    End Sub

    Private Sub Timer8_Tick(sender As Object, e As EventArgs) Handles Timer8.Tick
        On Error Resume Next
        ' With noDriveUpdate set, drive polling is skipped but the settings checks below still
        ' run.
        If noDriveUpdate = 1 Then GoTo 10
        Dim laufwerksListe_neu As String = ""
        ' Builds a signature of all drives, e.g. "C: [System]D:", and re-reads the drive list only
        ' when it differs from laufwerksListe.
        For j = 0 To My.Computer.FileSystem.Drives.Count - 1
            Dim anzeigeName As String = Strings.Left(My.Computer.FileSystem.Drives.Item(j).ToString, 2)
            If My.Computer.FileSystem.Drives.Item(j).VolumeLabel = "" Then
            Else
                anzeigeName = anzeigeName & " [" & My.Computer.FileSystem.Drives.Item(j).VolumeLabel & "]"
            End If
            laufwerksListe_neu = laufwerksListe_neu & anzeigeName
        Next
        If laufwerksListe_neu = laufwerksListe Then GoTo 10
        EinlesenLaufwerke()

10:
        ' check_pt stops a second drive reload in the same tick when both the font size and the
        ' font name changed.
        Dim check_pt As Integer = 0

        ' Settings come from the VB registry store under this application key, with defaults 8 for
        ' size and "" for name.
        If lastFontSize = GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8) Then
        Else
            setFontArt(GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8))
            EinlesenLaufwerke()
            check_pt = 1
        End If
        If oldFont0 = GetSetting("Operation Center x64 Platform", "Settings", "Font_Name", "") Then
        Else
            oldFont0 = GetSetting("Operation Center x64 Platform", "Settings", "Font_Name", "")
            ' A changed font name is applied with the size currently stored.
            setFontArt(GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8))
            If check_pt = 0 Then EinlesenLaufwerke()
        End If

        ' Contrast is refreshed only when the stored value differs from the in-memory
        ' highContrast.
        If GetSetting("Operation Center x64 Platform", "Settings", "High_Contrast", 0) = highContrast Then Exit Sub
        updateContrastSetting()
    End Sub

    Private Sub nav1A_MouseDown(sender As Object, e As MouseEventArgs) Handles nav1A.MouseDown
        On Error Resume Next
        ' Switches the local pane to this button's drive: the first two characters plus "\", e.g.
        ' "C: [System]" gives "C:\". A label starting with "/" gives the root "/". The list is
        ' then reloaded.
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Form3.Fenster.Text = "1"
            Form3.locationLocal.Text = Strings.Left(nav1A.Text, 2) & "\"
            If Strings.Left(Form3.locationLocal.Text, 1) = "/" Then Form3.locationLocal.Text = "/"
            EinlesenLokal()
        End If
    End Sub

    Private Sub nav1B_MouseDown(sender As Object, e As MouseEventArgs) Handles nav1B.MouseDown
        On Error Resume Next
        ' Same navigation as nav1A, using nav1B's label.
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Form3.Fenster.Text = "1"
            Form3.locationLocal.Text = Strings.Left(nav1B.Text, 2) & "\"
            If Strings.Left(Form3.locationLocal.Text, 1) = "/" Then Form3.locationLocal.Text = "/"
            EinlesenLokal()
        End If
    End Sub

    Private Sub nav1C_MouseDown(sender As Object, e As MouseEventArgs) Handles nav1C.MouseDown
        On Error Resume Next
        ' Same navigation as nav1A, using nav1C's label.
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Form3.Fenster.Text = "1"
            Form3.locationLocal.Text = Strings.Left(nav1C.Text, 2) & "\"
            If Strings.Left(Form3.locationLocal.Text, 1) = "/" Then Form3.locationLocal.Text = "/"
            EinlesenLokal()
        End If
    End Sub

    Private Sub NeuerOrdnerToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NeuerOrdnerToolStripMenuItem.Click
        On Error Resume Next
        ' Only the local pane is checked for a read-only optical drive; on the server pane the
        ' new-folder dialog opens directly.
        If Form3.Fenster.Text = "1" Then
            checkIfOptical(Strings.Left(Form3.locationLocal.Text, 2))
            If Form3.isOptical.Text = "1" Then
                If Form3.lang.Text = "1" Then
                    MsgBox("This drive is read-only.", MsgBoxStyle.Critical, "New Folder")
                Else
                    MsgBox("Dieses Laufwerk kann nicht beschrieben werden.", MsgBoxStyle.Critical, "Neuer Ordner")
                End If
                Exit Sub
            End If
        End If

        Form4.initForm()
        Form4.ShowDialog()
    End Sub

    ''' <summary>
    ''' Copies the selected files from the active pane through Form6 (1 = server pane as source, 0 =
    ''' local). Only the first ".." found is deselected before the folder scan.
    ''' </summary>
    Private Sub KopierenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles KopierenToolStripMenuItem.Click
        On Error Resume Next
        Form3.Fenster_Copy.Text = Form3.Fenster.Text
        prepareFileOPsMini()

        Dim ordnerbeteiligt As Integer = 0
        If Form3.Fenster.Text = "2" Then
            For i = 0 To ListView2.SelectedItems.Count - 1
                If ListView2.SelectedItems.Item(i).Text = ".." Then
                    ListView2.SelectedItems.Item(i).Selected = False
                    Exit For
                End If
            Next
            For i = 0 To ListView2.SelectedItems.Count - 1
                ' Server folders are recognised by the type column (SubItems(2)) reading "Ordner"
                ' or "Folder", so both language settings are covered.
                If ListView2.SelectedItems.Item(i).SubItems(2).Text = "Ordner" Or ListView2.SelectedItems.Item(i).SubItems(2).Text = "Folder" Then
                    ordnerbeteiligt = 1
                End If
            Next
            If ListView2.SelectedItems.Count = 0 Then Exit Sub
            ' The optical check uses the local path even though pane 2 is the source here.
            checkIfOptical(Strings.Left(Form3.locationLocal.Text, 2))
            If Form3.isOptical.Text = "1" Then
                If Form3.lang.Text = "1" Then
                    MsgBox("This drive is read-only.", MsgBoxStyle.Critical, "Copy")
                Else
                    MsgBox("Dieses Laufwerk kann nicht beschrieben werden.", MsgBoxStyle.Critical, "Kopieren")
                End If
                Exit Sub
            End If
        Else
            For i = 0 To ListView1.SelectedItems.Count - 1
                If ListView1.SelectedItems.Item(i).Text = ".." Then
                    ListView1.SelectedItems.Item(i).Selected = False
                    Exit For
                End If
            Next
            For i = 0 To ListView1.SelectedItems.Count - 1
                ' Local folders are detected by asking the file system about the combined path.
                If My.Computer.FileSystem.DirectoryExists(Form3.locationLocal.Text & ListView1.SelectedItems(i).Text) Then ordnerbeteiligt = 1
            Next
            If ListView1.SelectedItems.Count = 0 Then Exit Sub
        End If

        ' A single folder in the selection cancels the whole copy; only files are passed on.
        If ordnerbeteiligt = 1 Then
            If Form3.lang.Text = "1" Then
                MsgBox("Only files can be copied, no folders.", MsgBoxStyle.Information, "Copy")
            Else
                MsgBox("Es können nur Dateien kopiert werden, keine Ordner.", MsgBoxStyle.Information, "Kopieren")

            End If
            Exit Sub
        End If

        If Form3.Fenster.Text = "2" Then
            Form6.initForm(1)
            Form6.ShowDialog()
        Else
            Form6.initForm(0)
            Form6.ShowDialog()
        End If
    End Sub

    Private Sub LöschenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LöschenToolStripMenuItem.Click
        On Error Resume Next
        ' The context-menu delete uses the same validated path as the delete button.
        Löschen()
    End Sub

    Private Sub LöschenToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles LöschenToolStripMenuItem1.Click
        On Error Resume Next
        ' Second menu entry, same delete routine.
        Löschen()
    End Sub

    Private Sub UmbenennenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles UmbenennenToolStripMenuItem.Click
        On Error Resume Next
        ' Renaming allows exactly one item and starts in-place label editing; an empty selection
        ' ends silently.
        prepareFileOPsMini()

        If Form3.Fenster.Text = "2" Then
            If ListView2.SelectedItems.Count = 0 Then Exit Sub
            If ListView2.SelectedItems.Count > 1 Then
                MsgBox("In der FTP-Funktion kann nur eine Datei gleichzeitig umbenannt werden.", MsgBoxStyle.Information, Me.Text)
                Exit Sub
            End If
            ListView2.SelectedItems.Item(0).BeginEdit()
        Else
            If ListView1.SelectedItems.Count = 0 Then Exit Sub
            ' In the local pane the read-only drive check runs before the single-item check.
            checkIfOptical(Strings.Left(Form3.locationLocal.Text, 2))
            If Form3.isOptical.Text = "1" Then
                If Form3.lang.Text = "1" Then
                    MsgBox("This drive is read-only.", MsgBoxStyle.Critical, "Rename")
                Else
                    MsgBox("Dieses Laufwerk kann nicht beschrieben werden.", MsgBoxStyle.Critical, "Umbenennen")
                End If
                Exit Sub
            End If
            If ListView1.SelectedItems.Count > 1 Then
                MsgBox("In der FTP-Funktion kann nur eine Datei gleichzeitig umbenannt werden.", MsgBoxStyle.Information, Me.Text)
                Exit Sub
            End If
            ListView1.SelectedItems.Item(0).BeginEdit()
        End If
    End Sub

    Private Sub ListView2_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles ListView2.KeyUp
        On Error Resume Next
        ' Releasing Shift, Ctrl or Alt resets Taste to 0, matching the states set in
        ' ListView2_KeyDown.
        If e.KeyCode = Keys.ShiftKey Then Taste = 0
        If e.KeyCode = Keys.ControlKey Then Taste = 0
        If e.KeyCode = Keys.Menu Then Taste = 0
    End Sub

    Private Sub ListView2_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles ListView2.MouseDown
        On Error Resume Next
        hideMenus()
        ' Records pane 2 as the drag source for DragDrop and makes it the active pane.
        ddStartFenster = "2"
        Form3.Fenster.Text = "2"
        ' Single-click mode is off when the Folder_Single_Click setting is 0; when on, a left
        ' click starts Timer6 unless Timer7 is already running.
        If GetSetting("Operation Center x64 Platform", "Settings", "Folder_Single_Click", 0) = 0 Then Exit Sub
        If e.Button = Windows.Forms.MouseButtons.Left Then
            If Timer7.Enabled = True Then Exit Sub
            Timer6.Enabled = True
        End If
    End Sub

    Private Sub ListView2_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles ListView2.MouseMove
        On Error Resume Next
        ' Same rule as the form's mouse-move handler: menus opened by keyboard are left open.
        If navOpenedByKey = 0 Then hideMenus()
    End Sub

End Class
