' Handles the sort menus, ZIP extraction, clipboard path commands and mouse/focus handlers for two
' file panes: ListView1 (local, Form3.locationLocal) and ListView2 (server, Form3.locationServer).
' navContainerFenster picks the pane for the toolbar sort handlers, and the context-menu "1"
' variants set it from Form3.Fenster.Text before delegating to them. LastColumn/LastColumnSO and
' LastColumn2/LastColumnSO2 record the active sort so a repeated choice exits early, and each
' choice is saved under FTP_Sort or FTP_Sort2, which the dropdown reads back to tick its items.
' Extraction itself runs in OCCmpr.exe, which receives its paths through Temporary settings. Most
' handlers use On Error Resume Next, so failures pass silently.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Name order is the only choice with no early exit, so picking it always clears the pane and
    ''' reloads it from its location.
    ''' </summary>
    Private Sub NameToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NameToolStripMenuItem.Click
        On Error Resume Next

        If navContainerFenster = 2 Then


            ' 0 marks name order; LastColumnSO2 is left unchanged here.
            LastColumn2 = 0

            ' Clear items to avoid item-ListViewImageIndex mismatching.
            ListView2.Items.Clear()
            ListView2.Sorting = Windows.Forms.SortOrder.None

            ListView2.Sorting = Windows.Forms.SortOrder.Descending
            ListView2.Sorting = Windows.Forms.SortOrder.None

            ListView2.Sorting = Windows.Forms.SortOrder.Descending
            ListView2.Sorting = Windows.Forms.SortOrder.None

            ' 0 is the value the dropdown reads back to tick the Name item.
            SaveSetting("Operation Center x64 Platform", "Settings", "FTP_Sort2", 0)

            ' The pane stays empty until this reload, because its items were cleared above.
            EinlesenServer()

            Exit Sub
        End If


        ' Same sequence as the server branch, applied to the local pane.
        LastColumn = 0

        ' Clear items to avoid item-ListViewImageIndex mismatching.
        ListView1.Items.Clear()
        ListView1.Sorting = Windows.Forms.SortOrder.None

        ListView1.Sorting = Windows.Forms.SortOrder.Descending
        ListView1.Sorting = Windows.Forms.SortOrder.None

        ListView1.Sorting = Windows.Forms.SortOrder.Descending
        ListView1.Sorting = Windows.Forms.SortOrder.None

        SaveSetting("Operation Center x64 Platform", "Settings", "FTP_Sort", 0)

        EinlesenLokal()
    End Sub

    ''' <summary>
    ''' Skips when size order is already active with LastColumnSO2/LastColumnSO at 0. For example,
    ''' LastColumn2 = 1 and LastColumnSO2 = 0 exits, while LastColumnSO2 = 1 re-sorts and resets it
    ''' to 0.
    ''' </summary>
    Private Sub GrößeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles GrößeToolStripMenuItem.Click
        On Error Resume Next

        If navContainerFenster = 2 Then

            If LastColumn2 = 1 And LastColumnSO2 = 0 Then Exit Sub

            LastColumn2 = 1
            ' Assigning a comparer to ListViewItemSorter makes the ListView sort right away, here
            ' on column index 4. The menu index saved below (1) differs from that column index.
            ListView2.ListViewItemSorter = New ListViewItemComparer(4)

            SaveSetting("Operation Center x64 Platform", "Settings", "FTP_Sort2", 1)

            LastColumnSO2 = 0

            Exit Sub
        End If

        If LastColumn = 1 And LastColumnSO = 0 Then Exit Sub

        LastColumn = 1
        ListView1.ListViewItemSorter = New ListViewItemComparer(4)

        SaveSetting("Operation Center x64 Platform", "Settings", "FTP_Sort", 1)

        LastColumnSO = 0
    End Sub


    ''' <summary>
    ''' Type order follows the same early-exit rule as size order; here the column index and the
    ''' saved value are both 2.
    ''' </summary>
    Private Sub TypToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TypToolStripMenuItem.Click
        On Error Resume Next

        If navContainerFenster = 2 Then

            If LastColumn2 = 2 And LastColumnSO2 = 0 Then Exit Sub

            LastColumn2 = 2
            ListView2.ListViewItemSorter = New ListViewItemComparer(2)
            SaveSetting("Operation Center x64 Platform", "Settings", "FTP_Sort2", 2)

            LastColumnSO2 = 0

            Exit Sub
        End If

        If LastColumn = 2 And LastColumnSO = 0 Then Exit Sub

        LastColumn = 2
        ListView1.ListViewItemSorter = New ListViewItemComparer(2)
        SaveSetting("Operation Center x64 Platform", "Settings", "FTP_Sort", 2)

        LastColumnSO = 0
    End Sub

    ''' <summary>
    ''' Applies only to the local pane, because the server pane returns at once. The dropdown also
    ''' disables this item for the server pane.
    ''' </summary>
    Private Sub ZuletztGeändertToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ZuletztGeändertToolStripMenuItem.Click
        On Error Resume Next

        If navContainerFenster = 2 Then
            Exit Sub


        End If

        If LastColumn = 3 And LastColumnSO = 0 Then Exit Sub

        LastColumn = 3
        ' Column index 5 is used for this order, while the value saved to settings is 3.
        ListView1.ListViewItemSorter = New ListViewItemComparer(5)
        SaveSetting("Operation Center x64 Platform", "Settings", "FTP_Sort", 3)

        LastColumnSO = 0
    End Sub

    ''' <summary>
    ''' Rebuilds the check marks from the saved setting each time the dropdown opens, after clearing
    ''' them all. A missing setting defaults to 0 and ticks Name, and a saved 5 also ticks Name.
    ''' </summary>
    Private Sub ToolStripDropDownButton1_DropDownOpening(sender As Object, e As EventArgs) Handles ToolStripDropDownButton1.DropDownOpening
        On Error Resume Next

        NameToolStripMenuItem.Checked = False
        GrößeToolStripMenuItem.Checked = False
        TypToolStripMenuItem.Checked = False
        ZuletztGeändertToolStripMenuItem.Checked = False

        ' In server mode the last-modified item is disabled, and a saved FTP_Sort2 value other
        ' than 0, 1, 2 or 5 leaves nothing ticked.
        If navContainerFenster = 2 Then
            ZuletztGeändertToolStripMenuItem.Enabled = False
            If GetSetting("Operation Center x64 Platform", "Settings", "FTP_Sort2", 0) = 0 Then NameToolStripMenuItem.Checked = True
            If GetSetting("Operation Center x64 Platform", "Settings", "FTP_Sort2", 0) = 1 Then GrößeToolStripMenuItem.Checked = True
            If GetSetting("Operation Center x64 Platform", "Settings", "FTP_Sort2", 0) = 2 Then TypToolStripMenuItem.Checked = True
            If GetSetting("Operation Center x64 Platform", "Settings", "FTP_Sort2", 0) = 5 Then NameToolStripMenuItem.Checked = True
        Else
            ZuletztGeändertToolStripMenuItem.Enabled = True
            If GetSetting("Operation Center x64 Platform", "Settings", "FTP_Sort", 0) = 0 Then NameToolStripMenuItem.Checked = True
            If GetSetting("Operation Center x64 Platform", "Settings", "FTP_Sort", 0) = 1 Then GrößeToolStripMenuItem.Checked = True
            If GetSetting("Operation Center x64 Platform", "Settings", "FTP_Sort", 0) = 2 Then TypToolStripMenuItem.Checked = True
            If GetSetting("Operation Center x64 Platform", "Settings", "FTP_Sort", 0) = 3 Then ZuletztGeändertToolStripMenuItem.Checked = True
            If GetSetting("Operation Center x64 Platform", "Settings", "FTP_Sort", 0) = 5 Then NameToolStripMenuItem.Checked = True
        End If

    End Sub

    Private Sub nav2F_Click(sender As Object, e As EventArgs) Handles nav2F.Click

    End Sub

    ''' <summary>
    ''' With no selection, SelectedItems(0) raises an error that is resumed, and extrahiereZIP then
    ''' exits on its own count check. extrahiereZIP builds the source path from the selection again
    ''' rather than from dn.
    ''' </summary>
    Private Sub EntpackenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EntpackenToolStripMenuItem.Click
        On Error Resume Next

        extrahiereZIP(Form3.locationLocal.Text & ListView1.SelectedItems(0).Text)
    End Sub

    Sub extrahiereZIP(dn As String)
        On Error Resume Next

        ' Exactly one selected item is required, because the source path is taken from
        ' SelectedItems(0).
        If ListView1.SelectedItems.Count <> 1 Then Exit Sub

10:
        ' GoTo 10 returns here, so choosing another folder reopens the dialog at the current local
        ' folder.
        FolderBrowserDialog1.SelectedPath = Form3.locationLocal.Text

        If Form3.lang.Text = "1" Then
            FolderBrowserDialog1.Description = "Select the destination path where you want the files to be extracted."
        Else
            FolderBrowserDialog1.Description = "Wählen Sie den Zielordner aus, in welchen die Dateien extrahiert werden sollen."
        End If

        If FolderBrowserDialog1.ShowDialog = DialogResult.OK Then
            Dim destPath As String
            destPath = FolderBrowserDialog1.SelectedPath

            ' The trailing backslash is needed so Dir lists the folder's contents and so destPath
            ' ends properly when it is passed on as a folder.
            If Strings.Right(destPath, 1) <> "\" Then destPath = destPath & "\"

            Dim intFiles As Integer = 0

            ' Dir with these attributes also returns hidden, read-only, system and directory
            ' entries. "." and ".." are skipped, so only real entries mark the folder as
            ' non-empty. The loop runs to the end even after the first hit.
            Dim cName As String = Dir(destPath, FileAttribute.Hidden + FileAttribute.ReadOnly + FileAttribute.System + FileAttribute.Directory)
            Do Until cName = ""

                If cName = "." Or cName = ".." Then
                Else
                    intFiles = 1
                End If

                cName = Dir()
            Loop

            If intFiles = 1 Then
                ' AbortRetryIgnore (2) plus OkCancel (1) gives style 3, which is Yes/No/Cancel.
                ' Yes goes back to the folder dialog, No extracts into the non-empty folder
                ' anyway, and Cancel stops.
                Dim erg As Object

                If Form3.lang.Text = "1" Then
                    erg = MsgBox("The selected destination folder is not empty. Existing files will not be replaced." & vbCrLf & vbCrLf & "Do you want to select another destination folder now?", MsgBoxStyle.Question + MsgBoxStyle.AbortRetryIgnore + MsgBoxStyle.OkCancel, "Extract")
                Else
                    erg = MsgBox("Der ausgewählte Zielordner ist nicht leer. Bereits vorhandene Dateien werden nicht überschrieben." & vbCrLf & vbCrLf & "Möchten Sie einen anderen Zielordner auswählen?", MsgBoxStyle.Question + MsgBoxStyle.AbortRetryIgnore + MsgBoxStyle.OkCancel, "Extrahieren")
                End If

                If erg = MsgBoxResult.Cancel Then
                    Exit Sub
                ElseIf erg = MsgBoxResult.Yes Then
                    GoTo 10
                End If
            End If

            Cursor = Cursors.WaitCursor

            ' OCCmpr.exe gets its source and destination only through these two settings, so they
            ' must be written before the Shell call.
            SaveSetting("Operation Center x64 Platform", "Temporary", "ZIP_Source", Form3.locationLocal.Text & ListView1.SelectedItems(0).Text)
            SaveSetting("Operation Center x64 Platform", "Temporary", "ZIP_Destination", destPath)

            Err.Clear()

            ' With Wait set to False, Shell returns as soon as the process starts. The wait cursor
            ' therefore covers only the launch, not the extraction.
            Shell(My.Application.Info.DirectoryPath & "\OCCmpr.exe /unzip", AppWinStyle.NormalFocus, False)

            Cursor = Cursors.Arrow
        End If

    End Sub

    Private Sub ToolStripMenuItem3_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem3.Click
        On Error Resume Next

        Cursor = Cursors.WaitCursor

        ' Copies the current server path text, unchanged, to the clipboard.
        Clipboard.SetText(Form3.locationServer.Text)

        Cursor = Cursors.Arrow
    End Sub

    Private Sub PfadInZwischenablageKopierenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PfadInZwischenablageKopierenToolStripMenuItem.Click
        On Error Resume Next

        Cursor = Cursors.WaitCursor

        ' Copies the current local path, including its trailing backslash, to the clipboard.
        Clipboard.SetText(Form3.locationLocal.Text)

        Cursor = Cursors.Arrow
    End Sub

    Private Sub BearbeitenToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles BearbeitenToolStripMenuItem1.Click
        On Error Resume Next

        BearbeitenToolStripMenuItem_Click(Me, e)
    End Sub

    ''' <summary>
    ''' The context-menu variants set navContainerFenster from Form3.Fenster.Text ("2" means server,
    ''' anything else local) before delegating, because the toolbar handlers branch on that field.
    ''' They repeat the same already-active check first.
    ''' </summary>
    Private Sub NameToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles NameToolStripMenuItem1.Click
        On Error Resume Next

        If Form3.Fenster.Text = "2" Then
            navContainerFenster = 2
            If LastColumn2 = 0 And LastColumnSO2 = 0 Then Exit Sub
        Else
            navContainerFenster = 1
            If LastColumn = 0 And LastColumnSO = 0 Then Exit Sub
        End If

        NameToolStripMenuItem_Click(Me, e)
    End Sub

    Private Sub GrößeToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles GrößeToolStripMenuItem1.Click
        On Error Resume Next

        If Form3.Fenster.Text = "2" Then
            navContainerFenster = 2
            If LastColumn2 = 1 And LastColumnSO2 = 0 Then Exit Sub
        Else
            navContainerFenster = 1
            If LastColumn = 1 And LastColumnSO = 0 Then Exit Sub
        End If

        ' The size, type and last-modified variants then scroll the first item into view. An empty
        ' list raises an error that is resumed.
        GrößeToolStripMenuItem_Click(Me, e)

        If Form3.Fenster.Text = "2" Then
            ListView2.EnsureVisible(0)
        Else
            ListView1.EnsureVisible(0)
        End If
    End Sub

    Private Sub TypToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles TypToolStripMenuItem1.Click
        On Error Resume Next

        If Form3.Fenster.Text = "2" Then
            navContainerFenster = 2
            If LastColumn2 = 2 And LastColumnSO2 = 0 Then Exit Sub
        Else
            navContainerFenster = 1
            If LastColumn = 2 And LastColumnSO = 0 Then Exit Sub
        End If

        TypToolStripMenuItem_Click(Me, e)

        If Form3.Fenster.Text = "2" Then
            ListView2.EnsureVisible(0)
        Else
            ListView1.EnsureVisible(0)
        End If
    End Sub

    ''' <summary>
    ''' In server mode the delegated handler returns without sorting, but EnsureVisible still runs
    ''' on ListView2.
    ''' </summary>
    Private Sub ZuletztGeändertToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ZuletztGeändertToolStripMenuItem1.Click
        On Error Resume Next

        If Form3.Fenster.Text = "2" Then
            navContainerFenster = 2
            If LastColumn2 = 3 And LastColumnSO2 = 0 Then Exit Sub
        Else
            navContainerFenster = 1
            If LastColumn = 3 And LastColumnSO = 0 Then Exit Sub
        End If

        ZuletztGeändertToolStripMenuItem_Click(Me, e)

        If Form3.Fenster.Text = "2" Then
            ListView2.EnsureVisible(0)
        Else
            ListView1.EnsureVisible(0)
        End If
    End Sub

    Private Sub KopierenToolStripMenuItem3_Click(sender As Object, e As EventArgs) Handles KopierenToolStripMenuItem3.Click
        On Error Resume Next

        KopierenToolStripMenuItem_Click(Me, e)
    End Sub

    ''' <summary>
    ''' Mouse movement over the buttons and panes closes open menus only when they were not opened
    ''' from the keyboard (navOpenedByKey = 0). A keyboard-opened menu stays open.
    ''' </summary>
    Private Sub buttonDelete_MouseMove(sender As Object, e As MouseEventArgs) Handles buttonDelete.MouseMove
        On Error Resume Next

        If navOpenedByKey = 0 Then
            hideMenus()
        End If
    End Sub

    Private Sub buttonDownload_MouseMove(sender As Object, e As MouseEventArgs) Handles buttonDownload.MouseMove
        On Error Resume Next

        If navOpenedByKey = 0 Then
            hideMenus()
        End If
    End Sub

    Private Sub buttonUpload_MouseMove(sender As Object, e As MouseEventArgs) Handles buttonUpload.MouseMove
        On Error Resume Next

        If navOpenedByKey = 0 Then
            hideMenus()
        End If
    End Sub

    ''' <summary>
    ''' A mouse press in a pane always closes menus, whatever navOpenedByKey holds, and gives that
    ''' pane's list the focus.
    ''' </summary>
    Private Sub Dateifenster2_MouseDown(sender As Object, e As MouseEventArgs) Handles Dateifenster2.MouseDown
        On Error Resume Next

        hideMenus()
        ListView2.Focus()
    End Sub

    Private Sub Dateifenster2_MouseMove(sender As Object, e As MouseEventArgs) Handles Dateifenster2.MouseMove
        On Error Resume Next

        If navOpenedByKey = 0 Then
            hideMenus()
        End If
    End Sub

    Private Sub Dateifenster1_MouseDown(sender As Object, e As MouseEventArgs) Handles Dateifenster1.MouseDown
        On Error Resume Next

        hideMenus()
        ListView1.Focus()
    End Sub

    Private Sub Dateifenster1_MouseMove(sender As Object, e As MouseEventArgs) Handles Dateifenster1.MouseMove
        On Error Resume Next

        If navOpenedByKey = 0 Then
            hideMenus()
        End If
    End Sub

    ''' <summary>
    ''' Every selection change restarts Timer5, so a quick run of changes leads to one objSelected
    ''' call when the timer ticks. An empty selection calls objSelected at once instead.
    ''' </summary>
    Private Sub ListView2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListView2.SelectedIndexChanged
        On Error Resume Next

        Timer5.Enabled = False

        If ListView2.SelectedItems.Count = 0 Then
            objSelected()
        Else
            Timer5.Enabled = True
        End If

    End Sub

    Private Sub Timer5_Tick(sender As Object, e As EventArgs) Handles Timer5.Tick
        On Error Resume Next

        ' Disabling first makes each restart produce a single call.
        Timer5.Enabled = False

        objSelected()
    End Sub

    Private Sub PfadAusZwischenablageeinfügenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PfadAusZwischenablageeinfügenToolStripMenuItem.Click
        On Error Resume Next

        ' The clipboard text must name an existing folder, or nothing is changed. The clipboard is
        ' read again below, so its contents are used twice.
        If System.IO.Directory.Exists(Clipboard.GetText) = False Then
            If Form3.lang.Text = "1" Then
                MsgBox("The inserted path does not exist.", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "Open")
            Else
                MsgBox("Der eingefügte Pfad existiert nicht.", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "Öffnen")
            End If

            Exit Sub
        End If

        ' Switches to the local pane before setting the path, so the reload fills ListView1.
        Form3.Fenster.Text = "1"
        ListView1.Focus()
        Me.Refresh()

        Form3.locationLocal.Text = Clipboard.GetText

        ' The trailing backslash keeps the path in the same form as other local locations, which
        ' file names are appended to directly.
        If Strings.Right(Form3.locationLocal.Text, 1) <> "\" Then Form3.locationLocal.Text = Form3.locationLocal.Text & "\"

        EinlesenLokal()
    End Sub

    Private Sub PfadAusZwischenablageeinfügenToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles PfadAusZwischenablageeinfügenToolStripMenuItem1.Click
        On Error Resume Next

        ' The server path is not checked in advance. serverFail is set to 1 before the read and
        ' tested for 2 afterwards to decide whether the pasted path failed.
        serverFail = 1

        Form3.Fenster.Text = "2"
        ListView2.Focus()
        Me.Refresh()

        Form3.locationServer.Text = Clipboard.GetText

        EinlesenServer()

        ' On failure the pane falls back to the root "/", which is set and read again with
        ' serverFail cleared.
        If serverFail = 2 Then
            HeaderTitle2.Text = "/"

            If Form3.lang.Text = "1" Then
                MsgBox("The inserted path does not exist.", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "Open")
            Else
                MsgBox("Der eingefügte Pfad existiert nicht.", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "Öffnen")
            End If

            serverFail = 0

            Form3.Fenster.Text = "2"
            ListView2.Focus()
            Me.Refresh()

            Form3.locationServer.Text = "/"

            EinlesenServer()
        End If

        ' serverFail is reset to 0 on both paths.
        serverFail = 0

    End Sub

    Private Sub ContextMenuStrip3_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip3.Opening
        On Error Resume Next
        ' The paste item is enabled only when the clipboard holds text; Len of an empty string is
        ' 0.
        PfadAusZwischenablageeinfügenToolStripMenuItem.Enabled = False

        If Len(Clipboard.GetText) = 0 Then Exit Sub
        PfadAusZwischenablageeinfügenToolStripMenuItem.Enabled = True
    End Sub

    Private Sub ContextMenuStrip4_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip4.Opening
        On Error Resume Next

        ' Same rule for the server pane's paste item.
        PfadAusZwischenablageeinfügenToolStripMenuItem1.Enabled = False

        If Len(Clipboard.GetText) = 0 Then Exit Sub
        PfadAusZwischenablageeinfügenToolStripMenuItem1.Enabled = True
    End Sub

    Private Sub NavCDrv28_Click(sender As Object, e As EventArgs) Handles NavCDrv28.Click
        On Error Resume Next

        NavCDrv28cl()
    End Sub

    Private Sub NavCDrv29_Click(sender As Object, e As EventArgs) Handles NavCDrv29.Click
        On Error Resume Next

        NavCDrv29cl()
    End Sub

    ''' <summary>
    ''' With mouse navigation only the left button acts, but when navOpenedByKey is non-zero any
    ''' button does. A left click raises MouseDown and then Click, so NavCDrv28cl is reached from
    ''' both handlers.
    ''' </summary>
    Private Sub NavCDrv28_MouseDown(sender As Object, e As MouseEventArgs) Handles NavCDrv28.MouseDown
        On Error Resume Next

        If navOpenedByKey = 0 Then
            If e.Button = MouseButtons.Left Then Else Exit Sub
        End If

        NavCDrv28cl()
    End Sub

    ''' <summary>
    ''' Same button rule as NavCDrv28, calling NavCDrv29cl.
    ''' </summary>
    Private Sub NavCDrv29_MouseDown(sender As Object, e As MouseEventArgs) Handles NavCDrv29.MouseDown
        On Error Resume Next

        If navOpenedByKey = 0 Then
            If e.Button = MouseButtons.Left Then Else Exit Sub
        End If

        NavCDrv29cl()
    End Sub

    Private Sub UmbenennenToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles UmbenennenToolStripMenuItem2.Click
        On Error Resume Next

        ' Starts in-place renaming of the first selected server item. With no selection the
        ' resulting error is resumed.
        ListView2.SelectedItems(0).BeginEdit()
    End Sub

    Private Sub OrdnerToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles OrdnerToolStripMenuItem1.Click
        On Error Resume Next

        NeuerOrdnerToolStripMenuItem_Click(Me, e)
    End Sub

    Private Sub NeueinlesenToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles NeueinlesenToolStripMenuItem1.Click
        On Error Resume Next

        ' Focus goes to the pane named by navContainerFenster before the refresh handler runs.
        If navContainerFenster = 2 Then
            ListView2.Focus()
        Else
            ListView1.Focus()
        End If


        NeuEinlesenToolStripMenuItem_Click(Me, e)
    End Sub
End Class
