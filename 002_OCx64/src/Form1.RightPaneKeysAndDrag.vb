' Handles the right-hand file list (ListView2): opening folders and files by double-click or
' Enter, going up with ".." or Backspace, drag-and-drop from the other pane with optional sounds,
' focus highlighting, and keyboard shortcuts. Shared form state ties the handlers together.
' Form2.Location_b holds this pane's current folder with its trailing separator, and EinlesenLokal
' re-reads the folder after each change. Form2.Fenster records which pane is active ("1" or "2"),
' and startDragIn and ddStartFenster tell the drop handler where a drag began. KeyDown passes keys
' first to hotkey, which tracks Shift/Ctrl in Taste, then to hotkeyInFileWindow, which maps
' function keys and Ctrl combinations to file operations and sorting.
Imports System.Math
Imports System.ComponentModel
Imports System.Threading
Imports Microsoft.VisualBasic.ApplicationServices


Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub ListView2_DoubleClick(sender As Object, e As EventArgs) Handles ListView2.DoubleClick
        ' Every handler here uses On Error Resume Next, so a failing statement is skipped and the
        ' next one still runs; for example, the cursor is reset to the arrow even if Shell fails.
        On Error Resume Next
        Dim f As String
        Dim i

        ' Only acts on exactly one selected entry; with none or several selected, a double-click
        ' does nothing.
        If ListView2.SelectedItems.Count = 1 Then
            f = ListView2.SelectedItems.Item(0).Text

            If f = ".." Then
                ' The path always ends in "\" (or "/"), so the search starts one character early to skip
                ' that final backslash. For example, "C:\Data\Sub\" becomes "C:\Data\". At "C:\"
                ' no earlier backslash exists, so the pane stays where it is.
                For i = Len(Form2.Location_b.Text) - 1 To 1 Step -1
                    If Strings.Right(Strings.Left(Form2.Location_b.Text, i), 1) = "\" Or Strings.Right(Strings.Left(Form2.Location_b.Text, i), 1) = "/" Then
                        Form2.Location_b.Text = Strings.Left(Form2.Location_b.Text, i)
                        EinlesenLokal()
                        Exit For
                    End If
                Next
            Else
                ' Location_b ends in a separator, so plain concatenation yields the full path of
                ' the clicked entry. Folders are entered by appending the name plus "\" to keep
                ' that trailing-separator rule for the next step.
                If My.Computer.FileSystem.DirectoryExists(Form2.Location_b.Text & f) Then
                    Form2.Location_b.Text = Form2.Location_b.Text & f & "\"
                    EinlesenLokal()
                Else
                    Cursor = System.Windows.Forms.Cursors.WaitCursor
                    If LCase(Strings.Right(f, 4)) = ".bat" Then
                        ' ChDir does not switch drives, so the drive letter (the first two
                        ' characters, e.g. "D:") is selected first. That way the batch file runs
                        ' with its own folder as the working directory.
                        ChDrive(Strings.Left(Form2.Location_b.Text, 2))
                        ChDir(Form2.Location_b.Text)
                        Shell(Chr(34) & Form2.Location_b.Text & f & Chr(34), AppWinStyle.NormalFocus)
                    Else

                        ' Any other file is handed to explorer.exe, which opens it with its
                        ' associated program. The quotes keep paths with spaces intact.
                        Shell("explorer.exe " & Chr(34) & Form2.Location_b.Text & f & Chr(34), AppWinStyle.NormalFocus)
                    End If
                    Cursor = System.Windows.Forms.Cursors.Arrow
                End If
            End If
        End If
    End Sub

    Private Sub ListView2_DragDrop(sender As Object, e As DragEventArgs) Handles ListView2.DragDrop
        On Error Resume Next
        ' Drag-and-drop into this pane only works while the second file window is enabled through
        ' its menu item.
        If Not ZweitesDateifensterToolStripMenuItem1.Checked Then Exit Sub

        ' A value of 2 means the drag started in this same list (set in ItemDrag), so dropping
        ' onto itself only clears the marker and does nothing else.
        If startDragIn = 2 Then
            startDragIn = 0
        Else
            startDragIn = 0
            If ddStartFenster = "1" Then
                ' A drop from pane 1 into a pane showing the same folder is ignored, because
                ' copying or moving onto itself makes no sense.
                If Form2.Location.Text = Form2.Location_b.Text Then Exit Sub

                ' e.X and e.Y are screen coordinates; subtracting the form's position makes them
                ' form-relative, and the menu is shifted up-left of the pointer. Example: pointer
                ' at (500,300) with the form at (100,50) places the menu at (380,240).
                DragDropMenu.Left = e.X - 20 - Me.Left
                DragDropMenu.Top = e.Y - 10 - Me.Top
                DragDropMenu.Visible = True
                DragDropMenu.Focus()
            End If
        End If
    End Sub

    Private Sub ListView2_DragEnter(sender As Object, e As DragEventArgs) Handles ListView2.DragEnter
        On Error Resume Next
        If Not ZweitesDateifensterToolStripMenuItem1.Checked Then Exit Sub

        ' Only drags carrying the custom format name that ItemDrag registers are accepted.
        ' Anything else, such as files dragged in from outside, gets no drop effect.
        If e.Data.GetDataPresent("System.Windows.Forms.ListViewItem()") Then
            e.Effect = DragDropEffects.Move
            ' The enter sound plays only when pane 1 is active, i.e. the drag came from the other
            ' pane. The flag arms the matching leave sound.
            If Form2.Fenster.Text = "1" Then
                playDragLeaveSound = 1
                dragEnterSound()
            End If
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    Private Sub ListView2_DragLeave(sender As Object, e As EventArgs) Handles ListView2.DragLeave
        On Error Resume Next
        If Not ZweitesDateifensterToolStripMenuItem1.Checked Then Exit Sub

        ' The leave sound plays only if an enter sound was armed and pane 1 is still active; the
        ' flag is cleared in both cases so each enter produces at most one leave sound.
        If playDragLeaveSound = 1 Then
            If Form2.Fenster.Text = "1" Then
                dragLeavingSound()
                playDragLeaveSound = 0
            Else
                playDragLeaveSound = 0
            End If
        End If
    End Sub

    Sub dragEnterSound() 'Datei-Sounds Kopieren, wenn eine Datei im Dateibereich gezogen wird
        On Error Resume Next
        ' GetSetting falls back to 1 when nothing is stored, so sounds are on unless the master
        ' switch or the drag-drop switch has been saved as 0.
        If GetSetting("Operation Center x64 Platform", "Settings", "Sound", 1) = 0 Then Exit Sub
        If GetSetting("Operation Center x64 Platform", "Settings", "Sound_DragDrop", 1) = 0 Then Exit Sub

        ' The sound file is looked up next to the executable. If it is missing, the error is
        ' swallowed and nothing plays.
        My.Computer.Audio.Play(My.Application.Info.DirectoryPath & "\Sound_Enter")
    End Sub

    Sub dragLeavingSound()
        On Error Resume Next
        If GetSetting("Operation Center x64 Platform", "Settings", "Sound", 1) = 0 Then Exit Sub
        If GetSetting("Operation Center x64 Platform", "Settings", "Sound_DragDrop", 1) = 0 Then Exit Sub

        My.Computer.Audio.Play(My.Application.Info.DirectoryPath & "\Sound_Leave")
    End Sub

    Public Sub ListView2_GotFocus(sender As Object, e As EventArgs) Handles ListView2.GotFocus
        On Error Resume Next
        hideMenus()
        ' Timer11 is restarted only when focus moves here from the other pane; toggling Enabled
        ' off and on resets its interval.
        If Form2.Fenster.Text = "2" Then
        Else
            Timer11.Enabled = False
            Timer11.Enabled = True
        End If

        Form2.Fenster.Text = "2"
        ' Header colours mark the active pane: pane 1's header turns grey and pane 2's turns blue,
        ' with a darker blue in high-contrast mode.
        HeaderTitle1.BackColor = Drawing.Color.FromArgb(180, 188, 196)
        If highContrast = 1 Then
            HeaderTitle2.BackColor = Drawing.Color.FromArgb(109, 140, 170)
        Else
            HeaderTitle2.BackColor = Drawing.Color.FromArgb(143, 168, 193)
        End If
        ' Focus resets the arrow-key scroll flag, which KeyDown sets again when an arrow key is
        ' pressed.
        scrollViaKeys = 0
        Timer37.Enabled = False
        Timer37.Enabled = True
    End Sub

    Private Sub ListView2_ItemDrag(sender As Object, e As ItemDragEventArgs) Handles ListView2.ItemDrag
        On Error Resume Next
        If Not ZweitesDateifensterToolStripMenuItem1.Checked Then Exit Sub

        ' Marks this pane as the drag origin so that DragDrop can recognise a drop back onto
        ' itself.
        startDragIn = 2
        ' The payload is an empty string; only the format name matters, and receivers identify the
        ' drag by it alone.
        sender.DoDragDrop(New DataObject("System.Windows.Forms.ListViewItem()", ""), DragDropEffects.Move)
    End Sub

    Private Sub ListView2_KeyDown(sender As Object, e As KeyEventArgs) Handles ListView2.KeyDown
        On Error Resume Next
        Form2.Fenster.Text = "2"
        ' Appending "|||||" guarantees the split array has at least six elements, so index 1
        ' exists even when the stored setting is empty. Element 1 is then compared with the header
        ' title.
        Dim CzPfade As String() = (GetSetting("Operation Center x64 Platform", "Temporary", "cloud0", "") & "|||||").Split("|")
        Dim DzPfade As String() = (GetSetting("Operation Center x64 Platform", "Temporary", "cloud1", "") & "|||||").Split("|")

        If e.KeyCode = Keys.Back Then
            ' A length of 3 means a drive root such as "C:\", where there is no parent to go to.
            If Len(Form2.Location_b.Text) = 3 Then Exit Sub 'am Laufwerks-Root
            ' Backspace also stops at a cloud-storage root, recognised by the header text matching
            ' "OneDrive\" or one of the two stored cloud paths plus "\".
            If HeaderTitle2.Text = "OneDrive\" Or HeaderTitle2.Text = CzPfade(1) & "\" Or HeaderTitle2.Text = DzPfade(1) & "\" Then Exit Sub 'am OneDrive-Root

            ' Same parent-folder search as the ".." entry in ListView2_DoubleClick.
            For i = Len(Form2.Location_b.Text) - 1 To 1 Step -1
                If Strings.Right(Strings.Left(Form2.Location_b.Text, i), 1) = "\" Or Strings.Right(Strings.Left(Form2.Location_b.Text, i), 1) = "/" Then
                    Form2.Location_b.Text = Strings.Left(Form2.Location_b.Text, i)
                    EinlesenLokal()
                    Exit For
                End If
            Next
        Else
            ' Enter acts like a double-click only when neither Shift nor Ctrl is being tracked in
            ' Taste.
            If Taste = 0 Then
                If e.KeyCode = Keys.Enter Then
                    ListView2_DoubleClick(Me, e)
                End If
            End If

            If e.KeyCode = Keys.Menu Then
                ' With "menu always shown" saved as 1 and the menu already visible, Alt does
                ' nothing more. In full-screen mode, Alt never reveals the menu.
                If GetSetting("Operation Center x64 Platform", "Settings", "Show_Menu_always", 0) = 1 And MenuStrip0.Visible = True Then Exit Sub
                If Not GanzerBildschirmToolStripMenuItem.Checked Then
                    If MenuStrip0.Visible Then Exit Sub
                    hideMenus()
                    ' Width is saved before the menu strip is shown and the controls are
                    ' reordered, then written back so the form keeps its width. The SendToBack
                    ' calls fix the z-order, which decides the layout order of docked controls;
                    ' the last control sent back ends up rearmost.
                    Dim b = Width
                    MenuStrip0.Visible = True
                    MenuStrip0.SendToBack()
                    Header.SendToBack()
                    Mover_T.SendToBack()
                    Mover_L.SendToBack()
                    Mover_R.SendToBack()
                    Width = b
                End If
            End If

            If e.KeyCode = Keys.Left Or e.KeyCode = Keys.Up Or e.KeyCode = Keys.Right Or e.KeyCode = Keys.Down Then
                scrollViaKeys = 1
            End If

            ' After quitting has started, no further shortcuts are dispatched.
            If insideQuitting = 1 Then Exit Sub
            hotkey(e.KeyCode)
            hotkeyInFileWindow(e.KeyCode)
        End If
    End Sub

    Sub hotkey(v)
        On Error Resume Next
        ' v is a Keys code: 16 is Shift and 17 is Control, stored in Taste as 1 and 2. With Ctrl
        ' held, F (70) starts the normal search and O (79) focuses the toolbar text box.
        If v = 16 Then
            Taste = 1
        ElseIf v = 17 Then
            Taste = 2
        ElseIf Taste = 2 Then
            If v = 70 Then
                NormaleSuche()
                SearchMenu.Visible = False
            ElseIf v = 79 Then
                ToolStripTextBox1.Focus()
            End If
        End If
    End Sub

    Sub hotkeyInFileWindow(v)
        On Error Resume Next
        ' Without modifiers: Delete (46) and F8 both delete, numpad + (107) and - (109) select or
        ' clear a group, and F1 to F9 (112 to 120) map to help, rename, view, edit, copy, move,
        ' new folder, delete and OCFV.
        If Taste = 0 Then
            If v = 46 Then
                Löschen()
            End If

            If v = 107 Then
                GruppeAuswählen()
            End If

            If v = 109 Then
                GruppenauswahlAufheben()
            End If

            If v = 112 Then
                OperationCenterHilfeToolStripMenuItem_Click(Me, EventArgs.Empty)
            End If

            If v = 113 Then
                Umbenennen()
            End If

            If v = 114 Then
                Betrachten("")
            End If

            If v = 115 Then
                Bearbeiten()
            End If

            If v = 116 Then
                Kopieren()
            End If

            If v = 117 Then
                Verschieben()
            End If

            If v = 118 Then
                OrdnerToolStripMenuItem_Click(Me, EventArgs.Empty)
            End If

            If v = 119 Then
                Löschen()
            End If

            If v = 120 Then
                OCFV()
            End If
        End If

        ' Shift+F5 duplicates and clears Taste right away, so the Shift state does not carry over
        ' to the next key.
        If Taste = 1 Then
            If v = 116 Then
                Taste = 0
                Duplizieren()
                Exit Sub
            End If
        End If

        If Taste = 2 Then
            ' While Ctrl is held, Label3 shows the Ctrl shortcut help, in English when lang is "1"
            ' and in German otherwise. The description-sort entry appears only if column 4 is
            ' visible (wider than 1 pixel).
            If Form2.lang.Text = "1" Then
                If ListView2.Columns(4).Width > 1 Then
                    Label3.Text = "Ctrl+F1: List     Ctrl+F2: Details     Ctrl+F3 Sort by Name     Ctrl+F4 Sort by Size     Ctrl+F5 Sort by Type     Ctrl+F6 Sort by Date     Ctrl+F7 Sort by Description"
                Else
                    Label3.Text = "Ctrl+F1: List     Ctrl+F2: Details     Ctrl+F3 Sort by Name     Ctrl+F4 Sort by Size     Ctrl+F5 Sort by Type     Ctrl+F6 Sort by Date"
                End If
            Else
                If ListView2.Columns(4).Width > 1 Then
                    Label3.Text = "Strg+F1: Liste     Strg+F2: Details     Strg+F3 Sortieren nach Name     Strg+F4 Sortieren nach Größe     Strg+F5 Sortieren nach Typ     Strg+F6 Sortieren nach Datum     Strg+F7 Sortieren nach Beschreibung"
                Else
                    Label3.Text = "Strg+F1: Liste     Strg+F2: Details     Strg+F3 Sortieren nach Name     Strg+F4 Sortieren nach Größe     Strg+F5 Sortieren nach Typ     Strg+F6 Sortieren nach Datum"
                End If
            End If

            ' Ctrl+A selects all, Ctrl+C copies, Ctrl+X moves, Ctrl+F1 switches to list view and
            ' Ctrl+F2 to details. Ctrl+F3 to Ctrl+F7 sort whichever pane Form2.Fenster marks as
            ' active.
            If v = 65 Then
                AllesMarkieren()
            ElseIf v = 67 Then
                Kopieren()
            ElseIf v = 88 Then
                Verschieben()
            ElseIf v = 112 Then
                Liste()
            ElseIf v = 113 Then
                Details()
            ElseIf v = 114 Then
                If Form2.Fenster.Text = "2" Then
                    ' LastColumn/LastColumnSO (and the ...2 pair for pane 2) record the current
                    ' sort column and order. 0/0 means name order as read from disk, so a repeat
                    ' of Ctrl+F3 exits early.
                    If LastColumn2 = 0 And LastColumnSO2 = 0 Then Exit Sub
                    LastColumn2 = 0
                    ' Name order is restored by clearing the list, cycling Sorting, and reloading
                    ' with EinlesenLokal rather than by using a comparer.
                    ListView2.Items.Clear()
                    ListView2.Sorting = SortOrder.None
                    ListView2.Sorting = SortOrder.Descending
                    ListView2.Sorting = SortOrder.None
                    ListView2.Sorting = SortOrder.Descending
                    ListView2.Sorting = SortOrder.None
                    EinlesenLokal()

                Else
                    If LastColumn = 0 And LastColumnSO = 0 Then Exit Sub
                    LastColumn = 0
                    ListView1.Sorting = SortOrder.None
                    ListView1.Items.Clear()
                    ListView1.Sorting = SortOrder.None
                    ListView1.Sorting = SortOrder.Descending
                    ListView1.Sorting = SortOrder.None
                    ListView1.Sorting = SortOrder.Descending
                    ListView1.Sorting = SortOrder.None
                    EinlesenLokal()
                End If

            ElseIf v = 115 Then
                If Form2.Fenster.Text = "2" Then
                    ' Pressing the same sort key again when that column is already sorted with
                    ' order flag 0 does nothing. Order flag 1 is reset to 0 and the list scrolls
                    ' to the top.
                    If LastColumn2 = 1 And LastColumnSO2 = 0 Then Exit Sub
                    If LastColumn2 = 1 And LastColumnSO2 = 1 Then
                        LastColumnSO2 = 0
                        ListView2.EnsureVisible(0)
                    End If
                    LastColumn2 = 1
                    ' Ctrl+F4 (size) passes 5 to the comparer, Ctrl+F5 (type) passes 2, Ctrl+F6
                    ' (date) passes 6, and Ctrl+F7 (description) passes 4. Assigning
                    ' ListViewItemSorter re-sorts the items immediately.
                    Me.ListView2.ListViewItemSorter = New ListViewItemComparer(5)
                    ListView2.EnsureVisible(0)
                    LastColumnSO2 = 0
                Else
                    If LastColumn = 1 And LastColumnSO = 0 Then Exit Sub
                    If LastColumn = 1 And LastColumnSO = 1 Then
                        LastColumnSO = 0
                        ListView1.EnsureVisible(0)
                    End If
                    LastColumn = 1
                    Me.ListView1.ListViewItemSorter = New ListViewItemComparer(5)
                    ListView1.EnsureVisible(0)
                    LastColumnSO = 0
                End If

            ElseIf v = 116 Then
                If Form2.Fenster.Text = "2" Then
                    If LastColumn2 = 2 And LastColumnSO2 = 0 Then Exit Sub
                    If LastColumn2 = 2 And LastColumnSO2 = 1 Then
                        LastColumnSO2 = 0
                        ListView2.EnsureVisible(0)
                    End If
                    LastColumn2 = 2
                    Me.ListView2.ListViewItemSorter = New ListViewItemComparer(2)
                    ListView2.EnsureVisible(0)
                    LastColumnSO2 = 0
                Else
                    If LastColumn = 2 And LastColumnSO = 0 Then Exit Sub
                    If LastColumn = 2 And LastColumnSO = 1 Then
                        LastColumnSO = 0
                        ListView1.EnsureVisible(0)
                    End If
                    LastColumn = 2
                    Me.ListView1.ListViewItemSorter = New ListViewItemComparer(2)
                    ListView1.EnsureVisible(0)
                    LastColumnSO = 0
                End If

            ElseIf v = 117 Then
                If Form2.Fenster.Text = "2" Then
                    If LastColumn2 = 3 And LastColumnSO2 = 0 Then Exit Sub
                    If LastColumn2 = 3 And LastColumnSO2 = 1 Then
                        LastColumnSO2 = 0
                        ListView2.EnsureVisible(0)
                    End If
                    LastColumn2 = 3
                    Me.ListView2.ListViewItemSorter = New ListViewItemComparer(6)
                    ListView2.EnsureVisible(0)
                    LastColumnSO2 = 0
                Else
                    If LastColumn = 3 And LastColumnSO = 0 Then Exit Sub
                    If LastColumn = 3 And LastColumnSO = 1 Then
                        LastColumnSO = 0
                        ListView1.EnsureVisible(0)
                    End If
                    LastColumn = 3
                    Me.ListView1.ListViewItemSorter = New ListViewItemComparer(6)
                    ListView1.EnsureVisible(0)
                    LastColumnSO = 0
                End If

            ElseIf v = 118 Then
                If Form2.Fenster.Text = "2" Then
                    ' The description sort applies only while column 4 is visible; otherwise
                    ' Ctrl+F7 is ignored.
                    If ListView2.Columns(4).Width > 1 Then
                        If LastColumn2 = 4 And LastColumnSO2 = 0 Then Exit Sub
                        If LastColumn2 = 4 And LastColumnSO2 = 1 Then
                            LastColumnSO2 = 0
                            ListView2.EnsureVisible(0)
                        End If
                        LastColumn2 = 4
                        Me.ListView2.ListViewItemSorter = New ListViewItemComparer(4)
                        ListView2.EnsureVisible(0)
                        LastColumnSO2 = 0
                    End If
                Else
                    If ListView1.Columns(4).Width > 1 Then
                        If LastColumn = 4 And LastColumnSO = 0 Then Exit Sub
                        If LastColumn = 4 And LastColumnSO = 1 Then
                            LastColumnSO = 0
                            ListView1.EnsureVisible(0)
                        End If
                        LastColumn = 4
                        Me.ListView1.ListViewItemSorter = New ListViewItemComparer(4)
                        ListView1.EnsureVisible(0)
                        LastColumnSO = 0
                    End If
                End If
            End If
        End If
    End Sub
End Class
