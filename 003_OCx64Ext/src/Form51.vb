' Works on a list view of file rows, each with a name, folder, size, type and modification time,
' plus optional MD5 and SHA-256 columns, and offers open, open-with, view, edit, copy, delete,
' rename and hash actions on the selected row. Most file actions rebuild the full path by joining
' the folder subitem (index 1) directly to the item text, so the folder text is expected to end
' with a backslash. Sorting uses ListViewItemComparer over a subitem index, and the column-click
' handler and the sort menu items share the state in LastColumn and LastColumnSO. Size and date
' sort by the separate subitems 8 and 9, and reversal uses subitem 11. initForm applies language,
' colours and font from stored settings and starts Timer2, which keeps the font in step with the
' stored size. Load starts Timer1, which refreshes a minute-resolution timestamp setting until
' FormClosing removes it and ends the application.
Imports System.IO
Imports System.Text
Imports System.Security.Cryptography
Public Class Form51
    ''' <summary>
    ''' Set to 1 on the first pass through FormClosing; while it is 1 the handler returns at once.
    ''' </summary>
    Dim closingOnce = 0
    Private col As Object = 0
    ''' <summary>
    ''' Display column the list was last sorted by (0 to 7); clicks and menu choices compare against
    ''' it to decide between a fresh sort and a reversal.
    ''' </summary>
    Private LastColumn As Object = 0
    ''' <summary>
    ''' 0 after a fresh ascending sort, 1 after a reversal; sort menu items skip work only when
    ''' their column is current and this is 0, and for column 0 it toggles between ascending and
    ''' descending.
    ''' </summary>
    Private LastColumnSO As Object = 0
    ''' <summary>
    ''' Font_Size value last applied to the list; Timer2 compares the stored setting against it so
    ''' the font is rebuilt only after the setting changes.
    ''' </summary>
    Private lastFontArt As Object
    ''' <summary>
    ''' Last HH:MM string written to the Timestamp/multiple setting; Timer1 writes again only when
    ''' the minute text differs from it.
    ''' </summary>
    Private lastTS As String
    Private WorkDir As String = FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\"

    ''' <summary>
    ''' Applies language, font and colours from the stored settings and starts Timer2. When
    ''' Form1.lang holds "1" the menu and column captions get English texts; otherwise the designer
    ''' captions stay. Errors are skipped statement by statement, so a bad setting leaves only that
    ''' one property unchanged.
    ''' </summary>
    Public Sub initForm()
        On Error Resume Next
        If Form1.lang.Text = "1" Then
            Me.Text = "Find Multiple Existing Files"

            ÖffnenToolStripMenuItem.Text = "&Open"
            ÖffnenmitToolStripMenuItem.Text = "Open &with..."
            KopierenToolStripMenuItem.Text = "&Copy..."
            LöschenToolStripMenuItem.Text = "&Delete..."
            UmbenennenToolStripMenuItem.Text = "&Rename..."
            MD5ZeigenToolStripMenuItem.Text = "Show MD&5"
            SHA256ZeigenToolStripMenuItem.Text = "Show SHA&256"
            AlleDateienMitDiesemNamenMarkierenToolStripMenuItem.Text = "Show MD5 && SHA256 (all files with this &name)"
            MD5SHA256AllerDateienZeigenToolStripMenuItem.Text = "Show MD5 && SHA25&6 (all files)"

            ListView1.Columns(0).Text = "File name"
            ListView1.Columns(1).Text = "Folder"
            ListView1.Columns(2).Text = "Size"
            ListView1.Columns(3).Text = "Type"
            ListView1.Columns(4).Text = "Last modified"
        End If

        ' Applies an optional stored font name and a size of the stored Font_Size plus 2, so the
        ' default 8 gives 10 pt.
        setFontArt(GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8))

        'Set backcolor
        Dim back1, back2, back3, linebck1, linebck2, linebck3, linebck01, linebck02, linebck03, linebck001, linebck002, linebck003 As String
        back1 = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorR", 38)
        back2 = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorG", 38)
        back3 = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorB", 42)
        linebck1 = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorR2", 38)
        linebck2 = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorG2", 38)
        linebck3 = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorB2", 42)
        linebck01 = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorR3", 38)
        linebck02 = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorG3", 38)
        linebck03 = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorB3", 42)
        linebck001 = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorR0", 38)
        linebck002 = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorG0", 38)
        linebck003 = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorB0", 42)
        Me.BackColor = Color.FromArgb(linebck01, linebck02, linebck03)
        ListView1.BackColor = Color.FromArgb(back1, back2, back3)

        'Set Linecolor
        Line1.BackColor = Color.FromArgb(linebck001, linebck002, linebck003)
        Line2.BackColor = Color.FromArgb(linebck001, linebck002, linebck003)
        Line3.BackColor = Color.FromArgb(linebck001, linebck002, linebck003)
        Line4.BackColor = Color.FromArgb(linebck001, linebck002, linebck003)

        ' Text colour changes only for the three Design values tested here; any other Design keeps
        ' the designer ForeColor.
        If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Dunkelgrau" Or GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Schwarz" Or GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Dunkelblau" Then
            ' For Schwarz, No_Blue_Borders selects one of four text colours by its value 0 to 3;
            ' any other value leaves the colour as it was.
            If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Schwarz" Then
                If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 3 Then
                    ListView1.ForeColor = Color.FromArgb(255, 255, 255)
                End If
                If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 2 Then
                    ListView1.ForeColor = Color.FromArgb(26, 244, 74)
                End If
                If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 1 Then
                    ListView1.ForeColor = Color.FromArgb(255, 167, 45)
                End If
                If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 0 Then
                    ListView1.ForeColor = Color.FromArgb(55, 141, 255)
                End If
            Else
                ' For the other two designs, value 1 gives pure white and anything else the
                ' slightly bluish 248,248,255.
                If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 1 Then
                    ListView1.ForeColor = Color.White
                Else
                    ListView1.ForeColor = Color.FromArgb(248, 248, 255)
                End If
            End If
        End If

        ' The border lines take their Height from Form1.lineMeasure: Line1 and Line2 from its
        ' Height, Line3 and Line4 from its Width.
        Line1.Height = Form1.lineMeasure.Height
        Line2.Height = Form1.lineMeasure.Height
        Line3.Height = Form1.lineMeasure.Width
        Line4.Height = Form1.lineMeasure.Width

        ' Re-applies the size and records it in lastFontArt, so the first Timer2 tick finds no
        ' change and does not rebuild the font again.
        Dim temp As String = GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8)
        ListView1.Font = New Font(ListView1.Font.Name, temp + 2)
        lastFontArt = GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8)

        Me.Icon = Form1.Icon

        ' Timer2 is started here rather than in Load, so font polling runs only after initForm has
        ' been called.
        Timer2.Enabled = True
    End Sub

    ''' <summary>
    ''' A click on a new column sorts ascending by that column's key. A repeated click on column 0
    ''' toggles Sorting between ascending and descending, and a repeated click on any other column
    ''' reverses the current row order. LastColumn and LastColumnSO record the outcome for the sort
    ''' menu items.
    ''' </summary>
    Private Sub ListView1_ColumnClick(sender As Object, e As ColumnClickEventArgs) Handles ListView1.ColumnClick
        On Error Resume Next
        Dim index As Integer

        If e.Column = LastColumn Then
            If e.Column = 0 Then
                If LastColumnSO = 1 Then
                    ListView1.Sorting = SortOrder.Ascending
                    LastColumnSO = 0
                Else
                    ListView1.Sorting = SortOrder.None
                    ListView1.Sorting = SortOrder.Descending
                    LastColumnSO = 1
                End If
            Else
                If e.Column = LastColumn Then
                    ' Each row receives its position counted from the end, zero-padded to 20
                    ' digits, in subitem 11, and the list is then sorted by that text. With three
                    ' rows the keys become 00…002, 00…001 and 00…000, so the former last row moves
                    ' to the top. The padding keeps the string order equal to the numeric order
                    ' beyond nine rows.
                    For index = 0 To ListView1.Items.Count - 1
                        ListView1.Items(index).SubItems(11).Text = (ListView1.Items.Count - 1 - index).ToString("D20")
                    Next
                    ListView1.ListViewItemSorter = New ListViewItemComparer(11)
                    LastColumnSO = 1
                End If
            End If
        Else
            ' Clicking a different column resets the direction flag; the column is stored below,
            ' so a second click on it counts as a repeat.
            LastColumnSO = 0
            If e.Column = 0 Then
                ListView1.Sorting = SortOrder.Ascending
            End If
            If e.Column = 0 Then
                LastColumn = 0
                ListView1.ListViewItemSorter = New ListViewItemComparer(0)
            End If
            If e.Column = 1 Then
                LastColumn = 1
                ListView1.ListViewItemSorter = New ListViewItemComparer(1)
            End If
            ' Size sorts by the text of subitem 8 rather than the displayed size text; Last
            ' modified below does the same with subitem 9.
            If e.Column = 2 Then
                LastColumn = 2
                ListView1.ListViewItemSorter = New ListViewItemComparer(8)
            End If
            If e.Column = 3 Then
                LastColumn = 3
                ListView1.ListViewItemSorter = New ListViewItemComparer(3)
            End If
            If e.Column = 4 Then
                LastColumn = 4
                ListView1.ListViewItemSorter = New ListViewItemComparer(9)
            End If
            If e.Column = 5 Then
                LastColumn = 5
                ListView1.ListViewItemSorter = New ListViewItemComparer(5)
            End If
            If e.Column = 6 Then
                LastColumn = 6
                ListView1.ListViewItemSorter = New ListViewItemComparer(6)
            End If
            If e.Column = 7 Then
                LastColumn = 7
                ListView1.ListViewItemSorter = New ListViewItemComparer(7)
            End If
        End If
    End Sub

    ''' <summary>
    ''' For columns 8 to 11, any resize is undone by setting the width back to 0 as long as at least
    ''' one of columns 6 to 9 is wider than zero.
    ''' </summary>
    Private Sub ListView1_ColumnWidthChanged(sender As Object, e As ColumnWidthChangedEventArgs) Handles ListView1.ColumnWidthChanged
        On Error Resume Next
        If e.ColumnIndex = 8 Or e.ColumnIndex = 9 Or e.ColumnIndex = 10 Or e.ColumnIndex = 11 Then
            If ListView1.Columns(6).Width > 0 Or ListView1.Columns(7).Width > 0 Or ListView1.Columns(8).Width > 0 Or ListView1.Columns(9).Width > 0 Then ListView1.Columns(e.ColumnIndex).Width = 0
        End If
    End Sub

    ''' <summary>
    ''' Same rule as the ColumnWidthChanged handler, but applied while the width is still being
    ''' dragged.
    ''' </summary>
    Private Sub ListView1_ColumnWidthChanging(sender As Object, e As ColumnWidthChangingEventArgs) Handles ListView1.ColumnWidthChanging
        On Error Resume Next
        If e.ColumnIndex = 8 Or e.ColumnIndex = 9 Or e.ColumnIndex = 10 Or e.ColumnIndex = 11 Then
            If ListView1.Columns(6).Width > 0 Or ListView1.Columns(7).Width > 0 Or ListView1.Columns(8).Width > 0 Or ListView1.Columns(9).Width > 0 Then ListView1.Columns(e.ColumnIndex).Width = 0
        End If
    End Sub

    ''' <summary>
    ''' Batch files run directly after the current drive and directory are switched to the file's
    ''' folder, so relative paths inside the batch resolve there. Every other file goes to explorer,
    ''' which opens it with its associated program.
    ''' </summary>
    Private Sub ListView1_DoubleClick(sender As Object, e As EventArgs) Handles ListView1.DoubleClick
        On Error Resume Next
        ' An empty folder-plus-name means the row has no file to act on; the other handlers use
        ' the same guard.
        If ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text = "" Then Exit Sub
        Cursor = Cursors.WaitCursor
        If LCase(Microsoft.VisualBasic.Right(ListView1.SelectedItems(0).Text, 4)) = ".bat" Then
            ' ChDrive takes the first two characters of the folder, e.g. C: from C:\Tools\.
            ChDrive(Microsoft.VisualBasic.Left(ListView1.SelectedItems(0).SubItems(1).Text, 2))
            ChDir(ListView1.SelectedItems(0).SubItems(1).Text)
            Shell(Chr(34) & ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text & Chr(34), AppWinStyle.NormalFocus)
        Else
            Shell("explorer " & Chr(34) & ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text & Chr(34), AppWinStyle.NormalFocus)
        End If
        Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Enter opens the selected file through explorer like the Open menu, with no batch-file case.
    ''' Escape closes the form, which through FormClosing ends the application.
    ''' </summary>
    Private Sub ListView1_KeyDown(sender As Object, e As KeyEventArgs) Handles ListView1.KeyDown
        On Error Resume Next
        If e.KeyCode = Keys.Enter Then
            If ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text = "" Then Exit Sub
            Cursor = Cursors.WaitCursor
            Shell("explorer " & Chr(34) & ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text & Chr(34), AppWinStyle.NormalFocus)
            Cursor = Cursors.Arrow
        End If

        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub ÖffnenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ÖffnenToolStripMenuItem.Click
        On Error Resume Next
        If ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text = "" Then Exit Sub
        Cursor = Cursors.WaitCursor
        Shell("explorer " & Chr(34) & ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text & Chr(34), AppWinStyle.NormalFocus)
        Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Deletes the selected file permanently after a Yes/No confirmation; in LargeIcon view it does
    ''' nothing.
    ''' </summary>
    Private Sub LöschenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LöschenToolStripMenuItem.Click
        On Error Resume Next
        If ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text = "" Then Exit Sub
        If ListView1.View = View.LargeIcon Then Exit Sub
        Dim titel, message As String
        If Form1.lang.Text = "1" Then
            titel = "Delete"
            message = "Do you want to delete this file?" & vbNewLine & "Recovering from the Recycle Bin is not possible." & vbNewLine & vbNewLine & ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text
        Else
            titel = "Löschen"
            message = "Möchten Sie diese Datei löschen?" & vbNewLine & "Eine Wiederherstellung über den Papierkorb ist nicht möglich." & vbNewLine & vbNewLine & ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text
        End If
        Dim frage As MsgBoxResult = MsgBox(message, MsgBoxStyle.YesNo Or MsgBoxStyle.Question, titel)
        If frage = MsgBoxResult.Yes Then
            Cursor = Cursors.WaitCursor
            ' Resetting the attributes to Normal first clears read-only, hidden and system flags
            ' so the delete is not refused because of them.
            File.SetAttributes(ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text, FileAttribute.Normal)
            ' DeleteFile with only a path deletes without going through the Recycle Bin, which
            ' matches the warning text.
            My.Computer.FileSystem.DeleteFile(ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text)
            Cursor = Cursors.Arrow

            ' Errors are suppressed, so success is judged by whether the file still exists; the
            ' row is removed only when it is gone.
            If My.Computer.FileSystem.FileExists(ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text) Then
                If Form1.lang.Text = "1" Then
                    MsgBox("The file could not be deleted.", MsgBoxStyle.Critical, "Delete")
                Else
                    MsgBox("Die Datei konnte nicht gelöscht werden.", MsgBoxStyle.Critical, "Löschen")
                End If
            Else
                ListView1.SelectedItems(0).Remove()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens Form52 modally with both text boxes set to the current file name; the folder is not
    ''' passed. Switching Timer1 off and on again restarts its interval before the dialog appears.
    ''' </summary>
    Private Sub UmbenennenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles UmbenennenToolStripMenuItem.Click
        On Error Resume Next
        If ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text = "" Then Exit Sub
        Form52.initForm()
        Form52.TextBox1.Text = ListView1.SelectedItems(0).Text
        Form52.TextBox2.Text = ListView1.SelectedItems(0).Text
        Form52.Timer1.Enabled = False
        Form52.Timer1.Enabled = True
        Form52.ShowDialog()
    End Sub

    ''' <summary>
    ''' Copies the selected file into a folder chosen through Form49's FolderBrowserDialog; that
    ''' shared dialog gets its Description overwritten here.
    ''' </summary>
    Private Sub KopierenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles KopierenToolStripMenuItem.Click
        On Error Resume Next

        If ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text = "" Then Exit Sub

        If Form1.lang.Text = "1" Then
            Form49.FolderBrowserDialog1.Description = "Where do you want to copy this file?"
        Else
            Form49.FolderBrowserDialog1.Description = "Wohin möchten Sie diese Datei kopieren?"
        End If

        If Form49.FolderBrowserDialog1.ShowDialog = DialogResult.OK Then
            Dim final As String = Form49.FolderBrowserDialog1.SelectedPath
            ' The destination is normalised to end with a backslash so it can be compared with the
            ' folder subitem and joined to the file name; D:\Backup becomes D:\Backup\.
            If Microsoft.VisualBasic.Right(final, 1) = "\" Then
                'do nothing
            Else
                final = final & "\"
            End If
            ' Plain string comparison of the two folder texts.
            If ListView1.SelectedItems(0).SubItems(1).Text = final Then
                If Form1.lang.Text = "1" Then
                    MsgBox("Source and destination path must not be identical. Select an other destination folder.", MsgBoxStyle.Critical, "Copy")
                Else
                    MsgBox("Quell- und Zielordner dürfen nicht identisch sein. Wählen Sie einen anderen Ziel-Ordner aus.", MsgBoxStyle.Critical, "Kopieren")
                End If
            Else
                Dim control As Object
                If My.Computer.FileSystem.FileExists(final & ListView1.SelectedItems(0).Text) Then
                    If Form1.lang.Text = "1" Then
                        control = MsgBox("A file with the name " & Chr(34) & final & ListView1.SelectedItems(0).Text & Chr(34) & " already exists. Do you want to overwrite it?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "File already exists")
                    Else
                        control = MsgBox("Es existiert bereits eine Datei mit dem Namen " & Chr(34) & final & ListView1.SelectedItems(0).Text & Chr(34) & ". Soll sie überschrieben werden?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Datei existiert bereits")
                    End If
                    ' On overwrite, the target's attributes are reset so a read-only target does
                    ' not block the copy.
                    If control = MsgBoxResult.Yes Then
                        File.SetAttributes(final & ListView1.SelectedItems(0).Text, FileAttribute.Normal)
                    Else
                        Exit Sub
                    End If
                End If
                Cursor = Cursors.WaitCursor
                ' Err is cleared before the copy and its number saved straight after, so a later
                ' error from SetAttributes cannot hide a copy failure.
                Err.Clear()
                My.Computer.FileSystem.CopyFile(ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text, final & ListView1.SelectedItems(0).Text, True)
                Dim copyErr As Integer = Err.Number
                ' Gives the copy the same attributes as the source file.
                File.SetAttributes(final & ListView1.SelectedItems(0).Text, File.GetAttributes(ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text))
                Cursor = Cursors.Arrow
                ' Failure is reported if the copy raised an error or the target file is missing
                ' afterwards.
                If copyErr <> 0 Or My.Computer.FileSystem.FileExists(final & ListView1.SelectedItems(0).Text) = False Then
                    If Form1.lang.Text = "1" Then
                        MsgBox("The file could not be copied.", MsgBoxStyle.Critical, "Copy")
                    Else
                        MsgBox("Die Datei konnte nicht kopiert werden.", MsgBoxStyle.Critical, "Kopieren")
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shows the shell's Open With dialog for the selected file through RUNDLL32 and the
    ''' OpenAs_RunDLL entry of shell32.
    ''' </summary>
    Private Sub ÖffnenmitToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ÖffnenmitToolStripMenuItem.Click
        On Error Resume Next
        If ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text = "" Then Exit Sub
        Cursor = Cursors.WaitCursor
        Shell("RUNDLL32.EXE shell32.dll,OpenAs_RunDLL " & ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text, AppWinStyle.NormalFocus)
        Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Launches the companion executable in the application folder with the /help46 switch.
    ''' </summary>
    Private Sub HilfeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HilfeToolStripMenuItem.Click
        On Error Resume Next
        Cursor = Cursors.WaitCursor
        Shell(My.Application.Info.DirectoryPath & "\OC-all-CPUs-Ext.exe /help46", AppWinStyle.NormalFocus)
        Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' The items ending in 1 are second entry points that forward to the main Copy, Delete and
    ''' Rename handlers.
    ''' </summary>
    Private Sub KopierenToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles KopierenToolStripMenuItem1.Click
        On Error Resume Next
        KopierenToolStripMenuItem_Click(Me, e)
    End Sub

    Private Sub LöschenToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles LöschenToolStripMenuItem1.Click
        On Error Resume Next
        LöschenToolStripMenuItem_Click(Me, e)
    End Sub

    Private Sub UmbenennenToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles UmbenennenToolStripMenuItem1.Click
        On Error Resume Next
        UmbenennenToolStripMenuItem_Click(Me, e)
    End Sub

    ''' <summary>
    ''' Recognised image files are loaded into Form2 and shown modally. JPEG, PNG and TIFF are first
    ''' turned upright using an orientation value from the companion executable. Any other file goes
    ''' to the editor executable in the application folder with /v appended.
    ''' </summary>
    Private Sub BetrachtenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BetrachtenToolStripMenuItem.Click
        On Error Resume Next

        Dim test As Integer = 0
        ' Extension checks are case-insensitive and look at the last 4 or 5 characters of the
        ' name.
        If LCase(Microsoft.VisualBasic.Right(ListView1.SelectedItems(0).Text, 4)) = ".bmp" Then test = 1
        If LCase(Microsoft.VisualBasic.Right(ListView1.SelectedItems(0).Text, 4)) = ".dib" Then test = 1
        If LCase(Microsoft.VisualBasic.Right(ListView1.SelectedItems(0).Text, 4)) = ".gif" Then test = 1
        If LCase(Microsoft.VisualBasic.Right(ListView1.SelectedItems(0).Text, 4)) = ".jpg" Then test = 1
        If LCase(Microsoft.VisualBasic.Right(ListView1.SelectedItems(0).Text, 4)) = ".jpe" Then test = 1
        If LCase(Microsoft.VisualBasic.Right(ListView1.SelectedItems(0).Text, 5)) = ".jpeg" Then test = 1
        If LCase(Microsoft.VisualBasic.Right(ListView1.SelectedItems(0).Text, 5)) = ".jfif" Then test = 1
        If LCase(Microsoft.VisualBasic.Right(ListView1.SelectedItems(0).Text, 4)) = ".png" Then test = 1
        If LCase(Microsoft.VisualBasic.Right(ListView1.SelectedItems(0).Text, 4)) = ".tif" Then test = 1
        If LCase(Microsoft.VisualBasic.Right(ListView1.SelectedItems(0).Text, 5)) = ".tiff" Then test = 1
        If LCase(Microsoft.VisualBasic.Right(ListView1.SelectedItems(0).Text, 4)) = ".wmf" Then test = 1
        If LCase(Microsoft.VisualBasic.Right(ListView1.SelectedItems(0).Text, 4)) = ".rle" Then test = 1
        If test = 1 Then
            Dim endV As Integer = 0

            ' Only these formats get an orientation check; BMP, DIB, GIF, WMF and RLE keep endV at
            ' 0 and are shown unrotated.
            If LCase(Microsoft.VisualBasic.Right(ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text, 4)) = ".jpg" Or LCase(Microsoft.VisualBasic.Right(ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text, 4)) = ".jpe" Or LCase(Microsoft.VisualBasic.Right(ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text, 5)) = ".jpeg" Or LCase(Microsoft.VisualBasic.Right(ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text, 5)) = ".jfif" Or LCase(Microsoft.VisualBasic.Right(ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text, 4)) = ".png" Or LCase(Microsoft.VisualBasic.Right(ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text, 4)) = ".tif" Or LCase(Microsoft.VisualBasic.Right(ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text, 5)) = ".tiff" Then
                ' Handshake through settings: the old result is deleted, the file path is stored
                ' under Temporary, and the companion process is started hidden with
                ' /chkorientation to write Check_Orientation_res.
                DeleteSetting("Operation Center x64 Platform", "Temporary", "Check_Orientation_res")
                SaveSetting("Operation Center x64 Platform", "Temporary", "Check_Orientation_of", ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text)
                Shell(My.Application.Info.DirectoryPath & "\OC-all-CPUs-Ext.exe /chkorientation", AppWinStyle.Hide)
                Dim tickStamp As TimeSpan
                ' Elapsed milliseconds since a fixed epoch serve as the clock for the timeout.
                tickStamp = DateTime.UtcNow - New DateTime(2016, 1, 1, 0, 0, 0)
                Dim TickStamp_now As Double = tickStamp.TotalMilliseconds
                Dim end_in As Double
                ' Polls until the result key appears (99999 is the sentinel while it is absent) or
                ' until 5000 ms have passed since the start. end_in is always the start time plus
                ' 5000, so the wait stays bounded however often the loop runs.
                Do
                    If GetSetting("Operation Center x64 Platform", "Temporary", "Check_Orientation_res", 99999) = 99999 Then
                        end_in = TickStamp_now + 5000
                        tickStamp = DateTime.UtcNow - New DateTime(2016, 1, 1, 0, 0, 0)
                    Else
                        Exit Do
                    End If
                Loop Until end_in < tickStamp.TotalMilliseconds
                ' With no result after the timeout, the default 0 leaves the image unrotated.
                endV = GetSetting("Operation Center x64 Platform", "Temporary", "Check_Orientation_res", 0)
            End If

            ' The image is read from a FileStream and copied into a new Bitmap, so the stream can
            ' be closed and the file is not held open while the viewer shows it.
            Dim file1 As New FileStream(ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text, FileMode.Open, FileAccess.Read)
            Dim srcpic As Image = Bitmap.FromStream(file1)
            Dim newpic As New Bitmap(srcpic.Width, srcpic.Height)
            ' A GIF is drawn onto a fresh bitmap of the same size, which gives one static frame;
            ' other formats are copied with New Bitmap.
            If LCase(Microsoft.VisualBasic.Right(ListView1.SelectedItems(0).Text, 4)) = ".gif" Then
                Using g As Graphics = Graphics.FromImage(newpic)
                    g.DrawImage(srcpic, 0, 0, newpic.Width, newpic.Height)
                End Using
                Form2.PictureBox1.Image = newpic.Clone()
            Else
                Form2.PictureBox1.Image = New Bitmap(srcpic)
            End If
            newpic.Dispose()
            srcpic.Dispose()
            file1.Close()
            ' DrawImage with three points places the source's upper-left, upper-right and
            ' lower-left corners. For value 3 they go to (W,H), (0,H) and (W,-1), a half turn on a
            ' canvas of the same size.
            If endV = 3 Then
                Dim ptsArray() As Point = New Point() {New Point(Form2.PictureBox1.Image.Width, Form2.PictureBox1.Image.Height), New Point(0, Form2.PictureBox1.Image.Height), New Point(Form2.PictureBox1.Image.Width, -1)}
                Dim loadimg As Bitmap = New Bitmap(Form2.PictureBox1.Image.Width, Form2.PictureBox1.Image.Height)
                Using g As Graphics = Graphics.FromImage(loadimg)
                    g.DrawImage(Form2.PictureBox1.Image, ptsArray)
                End Using
                Form2.PictureBox1.Image = loadimg
            End If
            ' For value 6 the canvas becomes H×W and the corners go to (H,0), (H,W) and (0,0), a
            ' quarter turn clockwise. A 400×300 image becomes 300×400 with its old upper-left
            ' corner at (300,0).
            If endV = 6 Then
                Dim ptsArray() As Point = New Point() {New Point(Form2.PictureBox1.Image.Height, 0), New Point(Form2.PictureBox1.Image.Height, Form2.PictureBox1.Image.Width), New Point(0, 0)}
                Dim loadimg As Bitmap = New Bitmap(Form2.PictureBox1.Image.Height, Form2.PictureBox1.Image.Width)
                Using g As Graphics = Graphics.FromImage(loadimg)
                    g.DrawImage(Form2.PictureBox1.Image, ptsArray)
                End Using
                Form2.PictureBox1.Image = loadimg
            End If
            ' For value 8 or 9 the corners go to (0,W), (0,0) and (H,W), a quarter turn
            ' counter-clockwise on an H×W canvas.
            If endV = 8 Or endV = 9 Then
                Dim ptsArray() As Point = New Point() {New Point(0, Form2.PictureBox1.Image.Width), New Point(0, 0), New Point(Form2.PictureBox1.Image.Height, Form2.PictureBox1.Image.Width)}
                Dim loadimg As Bitmap = New Bitmap(Form2.PictureBox1.Image.Height, Form2.PictureBox1.Image.Width)
                Using g As Graphics = Graphics.FromImage(loadimg)
                    g.DrawImage(Form2.PictureBox1.Image, ptsArray)
                End Using
                Form2.PictureBox1.Image = loadimg
            End If

            Form2.initForm()
            ' Dir with the hidden, system and read-only flags returns just the file name, even for
            ' files carrying those attributes, so the title shows the name without its folder.
            Form2.Text = Dir(ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text, FileAttribute.Hidden Or FileAttribute.System Or FileAttribute.ReadOnly) & " - Betrachten"

            Me.Cursor = Cursors.Arrow

            Form2.ShowDialog()
        Else
            Cursor = Cursors.WaitCursor
            Shell(My.Application.Info.DirectoryPath & "\OCEdit.exe " & ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text & "/v", AppWinStyle.NormalFocus)
            Cursor = Cursors.Arrow
        End If
    End Sub

    ''' <summary>
    ''' Opens the selected file for editing. With Internal_Editor at its default 1, images go to the
    ''' companion executable's /peditor switch with the path appended directly, and other files go
    ''' to the editor executable. Otherwise images open through explorer and all other files in
    ''' Notepad.
    ''' </summary>
    Private Sub BearbeitenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BearbeitenToolStripMenuItem.Click
        On Error Resume Next
        Dim test As Integer = 0
        ' The extension is tested on the full path, which ends the same way as the name.
        If LCase(Microsoft.VisualBasic.Right(ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text, 4)) = ".bmp" Then test = 1
        If LCase(Microsoft.VisualBasic.Right(ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text, 4)) = ".dib" Then test = 1
        If LCase(Microsoft.VisualBasic.Right(ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text, 4)) = ".gif" Then test = 1
        If LCase(Microsoft.VisualBasic.Right(ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text, 4)) = ".jpg" Then test = 1
        If LCase(Microsoft.VisualBasic.Right(ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text, 4)) = ".jpe" Then test = 1
        If LCase(Microsoft.VisualBasic.Right(ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text, 5)) = ".jpeg" Then test = 1
        If LCase(Microsoft.VisualBasic.Right(ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text, 5)) = ".jfif" Then test = 1
        If LCase(Microsoft.VisualBasic.Right(ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text, 4)) = ".png" Then test = 1
        If LCase(Microsoft.VisualBasic.Right(ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text, 4)) = ".tif" Then test = 1
        If LCase(Microsoft.VisualBasic.Right(ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text, 5)) = ".tiff" Then test = 1
        If LCase(Microsoft.VisualBasic.Right(ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text, 4)) = ".wmf" Then test = 1
        If LCase(Microsoft.VisualBasic.Right(ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text, 4)) = ".rle" Then test = 1

        Cursor = Cursors.WaitCursor

        If GetSetting("Operation Center x64 Platform", "Settings", "Internal_Editor", 1) = 1 Then
            If test = 1 Then
                Shell(My.Application.Info.DirectoryPath & "\OC-all-CPUs-Ext.exe /peditor" & ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text, AppWinStyle.NormalFocus)
            Else
                Shell(My.Application.Info.DirectoryPath & "\OCEdit.exe " & ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text, AppWinStyle.NormalFocus)
            End If
        Else
            If test = 1 Then
                Shell("explorer.exe " & Chr(34) & ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text & Chr(34), AppWinStyle.NormalFocus)
            Else
                Shell("notepad.exe " & Chr(34) & ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text & Chr(34), AppWinStyle.NormalFocus)
            End If
        End If

        Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' A non-empty Font_Name setting replaces the font face at the current size. The size then
    ''' becomes f plus 2 through late-bound addition, so 8 or "8" gives 10 pt. The result is copied
    ''' to Form1.iconSizeMeasure.
    ''' </summary>
    Public Sub setFontArt(ByVal f)
        On Error Resume Next
        Dim newFontN As String
        Dim newFontS As Object
        If GetSetting("Operation Center x64 Platform", "Settings", "Font_Name", "") = "" Then
        Else
            newFontN = GetSetting("Operation Center x64 Platform", "Settings", "Font_Name", "")
            ListView1.Font = New Font(newFontN, ListView1.Font.Size)
        End If

        newFontS = f
        ListView1.Font = New Font(ListView1.Font.Name, newFontS + 2)
        Form1.iconSizeMeasure.Font = ListView1.Font
    End Sub

    ''' <summary>
    ''' Sort menu items sort ascending by their column's key, scroll to the first row and clear
    ''' LastColumnSO. They return early when that column is already the current ascending sort, and
    ''' unlike column clicks they do not set ListView1.Sorting.
    ''' </summary>
    Private Sub DateinameToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DateinameToolStripMenuItem.Click
        On Error Resume Next
        If LastColumn = 0 And LastColumnSO = 0 Then Exit Sub
        LastColumn = 0
        ListView1.ListViewItemSorter = New ListViewItemComparer(0)
        ListView1.EnsureVisible(0)
        LastColumnSO = 0
    End Sub

    ''' <summary>
    ''' Uses subitem 8 as the key, like a click on the Size column.
    ''' </summary>
    Private Sub GrößeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles GrößeToolStripMenuItem.Click
        On Error Resume Next
        If LastColumn = 2 And LastColumnSO = 0 Then Exit Sub
        LastColumn = 2
        ListView1.ListViewItemSorter = New ListViewItemComparer(8)
        ListView1.EnsureVisible(0)
        LastColumnSO = 0
    End Sub

    Private Sub TypToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TypToolStripMenuItem.Click
        On Error Resume Next
        If LastColumn = 3 And LastColumnSO = 0 Then Exit Sub
        LastColumn = 3
        ListView1.ListViewItemSorter = New ListViewItemComparer(3)
        ListView1.EnsureVisible(0)
        LastColumnSO = 0
    End Sub

    ''' <summary>
    ''' Uses subitem 9 as the key, like a click on the Last modified column.
    ''' </summary>
    Private Sub ZuletztGeändertToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ZuletztGeändertToolStripMenuItem.Click
        On Error Resume Next
        If LastColumn = 4 And LastColumnSO = 0 Then Exit Sub
        LastColumn = 4
        ListView1.ListViewItemSorter = New ListViewItemComparer(9)
        ListView1.EnsureVisible(0)
        LastColumnSO = 0
    End Sub

    ''' <summary>
    ''' Acts only while column 5 is shown, i.e. wider than 1 pixel.
    ''' </summary>
    Private Sub BeschreibungToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BeschreibungToolStripMenuItem.Click
        On Error Resume Next
        If ListView1.Columns(5).Width > 1 Then
            If LastColumn = 5 And LastColumnSO = 0 Then Exit Sub
            LastColumn = 5
            ListView1.ListViewItemSorter = New ListViewItemComparer(5)
            ListView1.EnsureVisible(0)
            LastColumnSO = 0
        End If
    End Sub

    ''' <summary>
    ''' Closing this form ends the whole application, after stopping the timestamp timer and
    ''' removing the Timestamp/multiple setting.
    ''' </summary>
    Private Sub Form51_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next
        ' Under Mono Application.Exit raises FormClosing again; the close runs once.
        If closingOnce = 1 Then Exit Sub
        closingOnce = 1
        Timer1.Enabled = False
        DeleteSetting("Operation Center x64 Platform", "Timestamp", "multiple")
        Application.Exit()
    End Sub

    ''' <summary>
    ''' Writes the current HH:MM into Timestamp/multiple and starts Timer1 to keep it current. Also
    ''' scales the first five columns for DPI and applies the grid-line, full-row-selection and
    ''' bottom-panel colour settings.
    ''' </summary>
    Private Sub Form51_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        On Error Resume Next
        lastTS = Microsoft.VisualBasic.Left(DateAndTime.TimeString, 5)
        SaveSetting("Operation Center x64 Platform", "Timestamp", "multiple", lastTS)
        ' A Form1.dpiMeasure width above 100 is used as a percentage factor. At 150, each of
        ' columns 0 to 4 becomes 1.5 times wider, e.g. 200 to 300 pixels.
        If Form1.dpiMeasure.Width > 100 Then
            For i As Integer = 0 To 4
                ListView1.Columns(i).Width = ListView1.Columns(i).Width * (Form1.dpiMeasure.Width / 100)
            Next
        End If
        If GetSetting("Operation Center x64 Platform", "Settings", "Grid_Lines", 0) = 1 Then
            ListView1.GridLines = True
        Else
            ListView1.GridLines = False
        End If
        If GetSetting("Operation Center x64 Platform", "Settings", "Larger_Selection", 0) = 1 Then
            ListView1.FullRowSelect = True
        Else
            ListView1.FullRowSelect = False
        End If

        Dim C6_1, C6_2, C6_3 As String
        C6_1 = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorR6", 248)
        C6_2 = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorG6", 248)
        C6_3 = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorB6", 248)
        dekorPanelBottom.BackColor = Color.FromArgb(C6_1, C6_2, C6_3)

        ' Sorting starts ascending, matching LastColumn 0 and LastColumnSO 0, so the first click
        ' on column 0 counts as a repeat and switches to descending.
        ListView1.Sorting = SortOrder.Ascending

        Timer1.Enabled = True
    End Sub

    ''' <summary>
    ''' Runs on every Timer1 tick but writes the setting only when the HH:MM text has moved on, so
    ''' at most once per minute.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next
        If lastTS = Microsoft.VisualBasic.Left(DateAndTime.TimeString, 5) Then Exit Sub
        lastTS = Microsoft.VisualBasic.Left(DateAndTime.TimeString, 5)
        SaveSetting("Operation Center x64 Platform", "Timestamp", "multiple", lastTS)
    End Sub

    ''' <summary>
    ''' Rebuilds the list font at the stored size plus 2 when Font_Size differs from lastFontArt;
    ''' only the size is compared, so a change of Font_Name alone is not picked up here.
    ''' </summary>
    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        On Error Resume Next
        If GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8) = lastFontArt Then Exit Sub

        Dim temp As String = GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8)
        ListView1.Font = New Font(ListView1.Font.Name, temp + 2)
        Form1.iconSizeMeasure.Font = ListView1.Font
        lastFontArt = GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8)
    End Sub

    ''' <summary>
    ''' Computes the MD5 of the selected file and shows it as uppercase hex in subitem 6. If column
    ''' 6 is still hidden, it is opened at colMeasure's width.
    ''' </summary>
    Private Sub MD5ZeigenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MD5ZeigenToolStripMenuItem.Click
        On Error Resume Next
        If ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text = "" Then Exit Sub
        Cursor = Cursors.WaitCursor

        Dim md5 As New MD5CryptoServiceProvider()
        ' Err is cleared just before the file is opened, so a failure while opening or hashing is
        ' caught below and reported, and the subitem is left unchanged.
        Err.Clear()
        ' FileShare.Read lets the file be hashed while other processes also have it open for
        ' reading.
        Dim file As New FileStream(ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text, FileMode.Open, FileAccess.Read, FileShare.Read)
        md5.ComputeHash(file)
        file.Close()
        If Err.Number <> 0 Then
            Cursor = Cursors.Arrow
            If Form1.lang.Text = "1" Then
                MsgBox("The file could not be read.", MsgBoxStyle.Critical, "MD5")
            Else
                MsgBox("Die Datei konnte nicht gelesen werden.", MsgBoxStyle.Critical, "MD5")
            End If
            Exit Sub
        End If
        Dim result() As Byte = md5.Hash
        Dim strbuild As New StringBuilder()
        Dim b As Byte
        ' Two uppercase hex digits per byte, so the 16 MD5 bytes give a 32-character string.
        For Each b In result
            strbuild.Append(String.Format("{0:X2}", b))
        Next
        ListView1.SelectedItems(0).SubItems(6).Text = strbuild.ToString

        If ListView1.Columns(6).Width = 0 Then ListView1.Columns(6).Width = colMeasure.Width

        Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Works like the MD5 handler but writes SHA-256 into subitem 7. The 32 bytes give 64 hex
    ''' characters, and a hidden column opens at 1.9 times colMeasure's width, e.g. 150 becomes 285
    ''' pixels.
    ''' </summary>
    Private Sub SHA256ZeigenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SHA256ZeigenToolStripMenuItem.Click
        On Error Resume Next
        If ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text = "" Then Exit Sub
        Cursor = Cursors.WaitCursor

        Dim sha256 As New SHA256CryptoServiceProvider()
        Err.Clear()
        Dim file As New FileStream(ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text, FileMode.Open, FileAccess.Read, FileShare.Read)
        sha256.ComputeHash(file)
        file.Close()
        If Err.Number <> 0 Then
            Cursor = Cursors.Arrow
            If Form1.lang.Text = "1" Then
                MsgBox("The file could not be read.", MsgBoxStyle.Critical, "SHA-256")
            Else
                MsgBox("Die Datei konnte nicht gelesen werden.", MsgBoxStyle.Critical, "SHA-256")
            End If
            Exit Sub
        End If
        Dim result() As Byte = sha256.Hash
        Dim strbuild As New StringBuilder()
        Dim b As Byte
        For Each b In result
            strbuild.Append(String.Format("{0:X2}", b))
        Next
        ListView1.SelectedItems(0).SubItems(7).Text = strbuild.ToString

        If ListView1.Columns(7).Width = 0 Then ListView1.Columns(7).Width = CInt(Fix(colMeasure.Width * 1.9))

        Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Opens Form65 modally with an empty argument for all files; the handler further down passes
    ''' the selected name instead.
    ''' </summary>
    Private Sub MD5SHA256AllerDateienZeigenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MD5SHA256AllerDateienZeigenToolStripMenuItem.Click
        On Error Resume Next
        Form65.initForm("")
        Form65.ShowDialog()
    End Sub

    ''' <summary>
    ''' The hash sort entries do nothing while their column is still at width 0, which is its state
    ''' until a hash of that kind has been shown.
    ''' </summary>
    Private Sub MD5ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MD5ToolStripMenuItem.Click
        On Error Resume Next
        If ListView1.Columns(6).Width = 0 Then Exit Sub
        If LastColumn = 6 And LastColumnSO = 0 Then Exit Sub
        LastColumn = 6
        ListView1.ListViewItemSorter = New ListViewItemComparer(6)
        ListView1.EnsureVisible(0)
        LastColumnSO = 0
    End Sub

    Private Sub SHA256ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SHA256ToolStripMenuItem.Click
        On Error Resume Next
        If ListView1.Columns(7).Width = 0 Then Exit Sub
        If LastColumn = 7 And LastColumnSO = 0 Then Exit Sub
        LastColumn = 7
        ListView1.ListViewItemSorter = New ListViewItemComparer(7)
        ListView1.EnsureVisible(0)
        LastColumnSO = 0
    End Sub

    ''' <summary>
    ''' Keeps the bottom panel as wide as the form and puts its bottom edge at the list height plus
    ''' twice the list top. With top 10, list height 400 and panel height 30, the panel top is 390.
    ''' </summary>
    Private Sub Form51_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        On Error Resume Next
        dekorPanelBottom.Width = Me.Width
        dekorPanelBottom.Top = ListView1.Height + Fix(ListView1.Top * 2) - dekorPanelBottom.Height
    End Sub

    ''' <summary>
    ''' Opens Form65 modally for the selected file name; in LargeIcon view it does nothing.
    ''' </summary>
    Private Sub AlleDateienMitDiesemNamenMarkierenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AlleDateienMitDiesemNamenMarkierenToolStripMenuItem.Click
        On Error Resume Next
        If ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text = "" Then Exit Sub
        If ListView1.View = View.LargeIcon Then Exit Sub
        On Error Resume Next
        Form65.initForm(ListView1.SelectedItems(0).Text)
        Form65.ShowDialog()
    End Sub

    Private Sub ListView1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListView1.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Orders rows by the text of one subitem using String.Compare, which is culture-aware and
    ''' case-sensitive. Numbers therefore sort as text: "10" comes before "9" unless they are
    ''' zero-padded, as the reversal keys are.
    ''' </summary>
    Public Class ListViewItemComparer
        Implements IComparer
        ''' <summary>
        ''' Index of the subitem to compare; 0 is the item text itself.
        ''' </summary>
        Private col As Integer
        Public Sub New()
            col = 0
        End Sub
        Public Sub New(ByVal column As Integer)
            col = column
        End Sub
        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
            Return [String].Compare(DirectCast(x, ListViewItem).SubItems(col).Text, DirectCast(y, ListViewItem).SubItems(col).Text)
        End Function
    End Class
End Class
