' Handles Form1's quick-view search and CSV extraction, opening the selected file of the active
' pane, header and drive-button navigation, the path box's keys, and a polling timer.
' Form2.Fenster ("1" or "2") picks whether ListView1 with Form2.Location or ListView2 with
' Form2.Location_b is used. quickviewCurrRow is written by CellEnter and by the grid search, and
' it sets the row where the next search starts. quickviewCurrCellContent is rebuilt by
' quickviewUpdateCSV, either at once on CellEnter or after the Timer7 delay on a selection change.
Imports System.Threading
Imports System.Drawing.Imaging
Imports Microsoft.VisualBasic.Devices
Imports Microsoft.VisualBasic.CallType
Imports Microsoft.Win32
Imports System.Threading.Timer
Imports System.Drawing.Drawing2D
Imports System.Runtime.InteropServices
Imports System.Security

Partial Public Class Form1

    Inherits System.Windows.Forms.Form

    Private Sub LinkLabel7_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel7.LinkClicked
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left = True Then ' Der Suche in einem bearbeitungsdokument wird nur stattgegeben, wenn die anklickung linksseitig erfolgt
            ' An empty search term only moves the focus into the box, so nothing is searched.
            If TextBox1.Text = "" Then
                TextBox1.Focus()
                Exit Sub
            End If
10:
            ' Searches the RichTextBox from the caret when it is visible, otherwise the
            ' DataGridView; label 10 is the re-entry point after wrapping to the start.
            Dim Start As Integer = 0
            Dim ofset As Integer = 0
            If RichTextBox1.Visible = True Then
                Start = RichTextBox1.SelectionStart
                ofset = 0
                ' A checked CheckBox1 means a case-sensitive (Binary) match; unchecked uses Text
                ' comparison, which ignores case.
                If CheckBox1.Checked = True Then
                    ' InStr is 1-based and SelectionStart 0-based, so Start + 2 starts one
                    ' character past the current selection start and skips the match already
                    ' selected. Example: a match selected at index 4 makes the search start at
                    ' 1-based 6, which is index 5.
                    ofset = InStr(Start + 2, RichTextBox1.Text, TextBox1.Text, CompareMethod.Binary)
                Else
                    ofset = InStr(Start + 2, RichTextBox1.Text, TextBox1.Text, CompareMethod.Text)
                End If
                If ofset > 0 Then
                    ' ofset - 1 turns InStr's 1-based hit back into a 0-based index; a hit at 10
                    ' selects from index 9.
                    RichTextBox1.SelectionStart = ofset - 1
                    RichTextBox1.SelectionLength = Len(TextBox1.Text)
                Else
                    ' msgbox1 holds the answer of whichever message box ran; Form2.lang "1" picks
                    ' English, anything else German.
                    Dim msgbox1 = If(Form2.lang.Text = "1", MsgBox("The end of the document has been reached. Do you want to continue from the beginning of the document?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Find"), MsgBox("Das Dokumentenende ist erreicht. Möchten Sie am Anfang des Dokuments fortfahren?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Suchen"))
                    If msgbox1 = MsgBoxResult.Yes Then
                        ' Because the search starts at Start + 2, a match at index 0 would be
                        ' skipped, so the beginning of the document is compared directly first.
                        RichTextBox1.SelectionStart = 0
                        RichTextBox1.SelectionLength = 0
                        If CheckBox1.Checked = True Then
                            If Strings.Left(RichTextBox1.Text, Len(TextBox1.Text)) = TextBox1.Text Then ' Dokumentanfang stimmt mit Suche überein
                                RichTextBox1.SelectionLength = Len(TextBox1.Text)
                                Exit Sub
                            Else
                                ' Jumps back with the caret at 0. If the term occurs nowhere, the
                                ' wrap prompt comes up again on every pass until No is chosen.
                                GoTo 10
                            End If
                        Else
                            If LCase(Strings.Left(RichTextBox1.Text, Len(TextBox1.Text))) = LCase(TextBox1.Text) Then ' Dokumentanfang stimmt mit Suche überein
                                RichTextBox1.SelectionLength = Len(TextBox1.Text)
                                Exit Sub
                            Else
                                GoTo 10
                            End If
                        End If
                    Else
                        Exit Sub
                    End If
                End If
            End If
            ' The grid search starts at the row after quickviewCurrRow and checks every cell of
            ' each row. The first hit ends the search, so further hits in the same row are passed
            ' over on the next click.
            If DataGridView1.Visible = True Then
                For i As Integer = quickviewCurrRow + 1 To DataGridView1.Rows.Count - 1 ' Selektion eruieren
                    For g As Integer = 0 To DataGridView1.Columns.Count - 1
                        ofset = 0
                        If CheckBox1.Checked = True Then
                            ' Prefixing " " makes the operand a string even when the cell Value is
                            ' Nothing, so an empty cell just yields no hit.
                            ofset = InStr(1, " " + DataGridView1.Rows(i).Cells(g).Value, TextBox1.Text, CompareMethod.Binary)
                        Else
                            ofset = InStr(1, " " + DataGridView1.Rows(i).Cells(g).Value, TextBox1.Text, CompareMethod.Text)
                        End If
                        If ofset > 0 Then
                            ' Setting CurrentCell fires CellEnter, which also writes
                            ' quickviewCurrRow; assigning i afterwards keeps the found row. A hit
                            ' in row 3 makes the next search start at row 4.
                            Me.DataGridView1.CurrentCell = Me.DataGridView1(g, i)
                            quickviewCurrRow = i
                            Exit Sub
                        End If
                    Next g
                Next i
                ' The grid search does not wrap; quickviewCurrRow is left as it was, so the same
                ' message repeats until an earlier cell is entered.
                Dim msgbox1 = If(Form2.lang.Text = "1", MsgBox("The end of the document has been reached.", MsgBoxStyle.Information, "Search"), MsgBox("Das Dokumentenende ist erreicht.", MsgBoxStyle.Information, "Suchen"))
                Exit Sub
            End If
        End If
    End Sub

    ''' <summary>
    ''' Entering a cell cancels any pending Timer7 rebuild, rebuilds the CSV text at once and
    ''' records the row as the start point for the next grid search.
    ''' </summary>
    Private Sub DataGridView1_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        On Error Resume Next
        Timer7.Enabled = False
        quickviewCurrRow = e.RowIndex
        quickviewUpdateCSV()
    End Sub

    Private Sub DataGridView1_SelectionChanged(sender As Object, e As EventArgs) Handles DataGridView1.SelectionChanged
        On Error Resume Next
        ' Disabling and re-enabling restarts Timer7's interval, so a burst of selection changes
        ' leads to a single rebuild after the last one.
        Timer7.Enabled = False
        Timer7.Enabled = True
    End Sub

    ''' <summary>
    ''' Builds quickviewCurrCellContent as one line per selected row, each column's value followed
    ''' by ";", in grid row order rather than selection order. Example: cells (2,0), (2,1) and (0,3)
    ''' selected in a two-column grid give "a0;b0;" then "a2;b2;", each ending in a newline. Every
    ''' grid row is checked against every selected cell, so the cost grows with rows times selected
    ''' cells.
    ''' </summary>
    Sub quickviewUpdateCSV()
        On Error Resume Next
        quickviewCurrCellContent = ""
        Dim letzteZeile As Integer = -99
        For i As Integer = 0 To DataGridView1.Rows.Count - 1
            For g As Integer = 0 To DataGridView1.SelectedCells.Count - 1
                ' Parsed as (i = RowIndex) = True, so only selected cells lying in row i are
                ' handled in this pass.
                If i = DataGridView1.SelectedCells(g).RowIndex = True Then
                    ' letzteZeile starts at -99 so the first selected cell of a row is never
                    ' skipped; further cells of the same row are skipped so the row is written
                    ' once.
                    If letzteZeile = DataGridView1.SelectedCells(g).RowIndex = True Then
                        Continue For
                    Else
                        For l As Integer = 0 To DataGridView1.Columns.Count - 1
                            quickviewCurrCellContent = quickviewCurrCellContent + DataGridView1.Rows(DataGridView1.SelectedCells(g).RowIndex).Cells(l).Value + ";"
                        Next l
                        quickviewCurrCellContent += Environment.NewLine
                        letzteZeile = DataGridView1.SelectedCells(g).RowIndex
                    End If
                End If
            Next g
        Next i
    End Sub

    Private Sub Timer7_Tick(sender As Object, e As EventArgs) Handles Timer7.Tick
        On Error Resume Next
        ' One-shot: the timer switches itself off before rebuilding.
        Timer7.Enabled = False
        quickviewUpdateCSV()
    End Sub

    ''' <summary>
    ''' Opens the selected file of the active pane. It stops on an empty name, on more than one
    ''' selected item, on "..", or when the path is a directory. The path is the location text with
    ''' the item name appended directly, so the location is expected to end in a backslash, as the
    ''' drive buttons below set it.
    ''' </summary>
    Sub Bearbeiten()
        On Error Resume Next
        Dim yto As Integer = 0
        If Form2.Fenster.Text = "2" = True Then
            If ListView2.SelectedItems.Item(0).Text = "" = True Then Exit Sub
            If ListView2.SelectedItems.Count > 1 = True Then Exit Sub 'Abbruch, wenn mehr als ein Element markiert ist und nicht in den Ordner gewechselt werden soll.
            If ListView2.SelectedItems.Item(0).Text = ".." = True Then Exit Sub
            If My.Computer.FileSystem.DirectoryExists(Form2.Location_b.Text + ListView2.SelectedItems.Item(0).Text) = True Then Exit Sub
            ' A disabled BearbeitenToolStripMenuItem stands for an expired trial; the message is
            ' shown and nothing is launched.
            If BearbeitenToolStripMenuItem.Enabled = False Then
                Dim msgbox1 = If(Form2.lang.Text = "1", MsgBox("The trial period has expired. We would be pleased to welcome you as a user of the full version!", MsgBoxStyle.Critical, "Operation Center"), MsgBox("Die Testphase ist abgelaufen. Wir würden uns freuen, Sie als Nutzer der Vollversion begrüßen zu dürfen!", MsgBoxStyle.Critical, "Operation Center"))
            Else
                ' yto = 1 marks image files; the last 4 or 5 characters are lower-cased, so
                ' "PHOTO.JPG" matches as well as "photo.jpg".
                If LCase(Strings.Right(ListView2.SelectedItems.Item(0).Text, 4)) = ".bmp" = True Then yto = 1
                If LCase(Strings.Right(ListView2.SelectedItems.Item(0).Text, 4)) = ".dib" = True Then yto = 1
                If LCase(Strings.Right(ListView2.SelectedItems.Item(0).Text, 4)) = ".gif" = True Then yto = 1
                If LCase(Strings.Right(ListView2.SelectedItems.Item(0).Text, 4)) = ".jpg" = True Then yto = 1
                If LCase(Strings.Right(ListView2.SelectedItems.Item(0).Text, 4)) = ".jpe" = True Then yto = 1
                If LCase(Strings.Right(ListView2.SelectedItems.Item(0).Text, 5)) = ".jpeg" = True Then yto = 1
                If LCase(Strings.Right(ListView2.SelectedItems.Item(0).Text, 5)) = ".jfif" = True Then yto = 1
                If LCase(Strings.Right(ListView2.SelectedItems.Item(0).Text, 4)) = ".png" = True Then yto = 1
                If LCase(Strings.Right(ListView2.SelectedItems.Item(0).Text, 4)) = ".tif" = True Then yto = 1
                If LCase(Strings.Right(ListView2.SelectedItems.Item(0).Text, 5)) = ".tiff" = True Then yto = 1
                If LCase(Strings.Right(ListView2.SelectedItems.Item(0).Text, 4)) = ".wmf" = True Then yto = 1
                If LCase(Strings.Right(ListView2.SelectedItems.Item(0).Text, 4)) = ".rle" = True Then yto = 1
                Cursor = Cursors.WaitCursor
                ' The registry value Internal_Editor, default 1, chooses the programs in the
                ' application folder. Images go to OC-all-CPUs-Ext.exe with the path directly
                ' after /peditor, and other files go to OCEdit.exe. Otherwise Explorer or Notepad
                ' is used with the path in quotes. Shell is called with Wait False, so the arrow
                ' cursor returns as soon as the process starts.
                If GetSetting("Operation Center x64 Platform", "Settings", "Internal_Editor", 1) = 1 Then
                    If yto = 1 Then
                        Shell(My.Application.Info.DirectoryPath + "\OC-all-CPUs-Ext.exe /peditor" + Form2.Location_b.Text + ListView2.SelectedItems.Item(0).Text, AppWinStyle.NormalFocus, False, -1)
                    Else
                        Shell(My.Application.Info.DirectoryPath + "\OCEdit.exe " + Form2.Location_b.Text + ListView2.SelectedItems.Item(0).Text, AppWinStyle.NormalFocus, False, -1)
                    End If
                Else
                    If yto = 1 Then
                        Shell("explorer.exe """ & Form2.Location_b.Text + ListView2.SelectedItems.Item(0).Text & """", AppWinStyle.NormalFocus, False, -1)
                    Else
                        Shell("notepad.exe """ & Form2.Location_b.Text + ListView2.SelectedItems.Item(0).Text & """", AppWinStyle.NormalFocus, False, -1)
                    End If
                End If
                Cursor = Cursors.Arrow
            End If
            Exit Sub
        Else
            ' Same rules for pane 1, using ListView1 and Form2.Location.
            If ListView1.SelectedItems.Item(0).Text = "" = True Then Exit Sub
            If ListView1.SelectedItems.Count > 1 = True Then Exit Sub 'Abbruch, wenn mehr als ein Element markiert ist und nicht in den Ordner gewechselt werden soll.
            If ListView1.SelectedItems.Item(0).Text = ".." = True Then Exit Sub
            If My.Computer.FileSystem.DirectoryExists(Form2.Location.Text + ListView1.SelectedItems.Item(0).Text) = True Then Exit Sub
            If BearbeitenToolStripMenuItem.Enabled = False Then
                Dim msgbox1 = If(Form2.lang.Text = "1", MsgBox("The trial period has expired. We would be pleased to welcome you as a user of the full version!", MsgBoxStyle.Critical, "Operation Center"), MsgBox("Die Testphase ist abgelaufen. Wir würden uns freuen, Sie als Nutzer der Vollversion begrüßen zu dürfen!", MsgBoxStyle.Critical, "Operation Center"))
            Else
                If LCase(Strings.Right(ListView1.SelectedItems.Item(0).Text, 4)) = ".bmp" = True Then yto = 1
                If LCase(Strings.Right(ListView1.SelectedItems.Item(0).Text, 4)) = ".dib" = True Then yto = 1
                If LCase(Strings.Right(ListView1.SelectedItems.Item(0).Text, 4)) = ".gif" = True Then yto = 1
                If LCase(Strings.Right(ListView1.SelectedItems.Item(0).Text, 4)) = ".jpg" = True Then yto = 1
                If LCase(Strings.Right(ListView1.SelectedItems.Item(0).Text, 4)) = ".jpe" = True Then yto = 1
                If LCase(Strings.Right(ListView1.SelectedItems.Item(0).Text, 5)) = ".jpeg" = True Then yto = 1
                If LCase(Strings.Right(ListView1.SelectedItems.Item(0).Text, 5)) = ".jfif" = True Then yto = 1
                If LCase(Strings.Right(ListView1.SelectedItems.Item(0).Text, 4)) = ".png" = True Then yto = 1
                If LCase(Strings.Right(ListView1.SelectedItems.Item(0).Text, 4)) = ".tif" = True Then yto = 1
                If LCase(Strings.Right(ListView1.SelectedItems.Item(0).Text, 5)) = ".tiff" = True Then yto = 1
                If LCase(Strings.Right(ListView1.SelectedItems.Item(0).Text, 4)) = ".wmf" = True Then yto = 1
                If LCase(Strings.Right(ListView1.SelectedItems.Item(0).Text, 4)) = ".rle" = True Then yto = 1
                Cursor = Cursors.WaitCursor
                If GetSetting("Operation Center x64 Platform", "Settings", "Internal_Editor", 1) = 1 Then
                    If yto = 1 Then
                        Shell(My.Application.Info.DirectoryPath + "\OC-all-CPUs-Ext.exe /peditor" + Form2.Location.Text + ListView1.SelectedItems.Item(0).Text, AppWinStyle.NormalFocus, False, -1)
                    Else
                        Shell(My.Application.Info.DirectoryPath + "\OCEdit.exe " + Form2.Location.Text + ListView1.SelectedItems.Item(0).Text, AppWinStyle.NormalFocus, False, -1)
                    End If
                Else
                    If yto = 1 Then
                        Shell("explorer.exe """ & Form2.Location.Text + ListView1.SelectedItems.Item(0).Text & """", AppWinStyle.NormalFocus, False, -1)
                    Else
                        Shell("notepad.exe """ & Form2.Location.Text + ListView1.SelectedItems.Item(0).Text & """", AppWinStyle.NormalFocus, False, -1)
                    End If
                End If
                Cursor = Cursors.Arrow
            End If
        End If
    End Sub

    Private Sub PfadInZwischenablageKopierenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PfadInZwischenablageKopierenToolStripMenuItem.Click
        On Error Resume Next
        Cursor = Cursors.WaitCursor
        ' Copies pane 1's current location; the handler further down copies pane 2's.
        Clipboard.SetText(Form2.Location.Text)
        Cursor = Cursors.Arrow
    End Sub

    Private Sub HeaderTitle1_DoubleClick(sender As Object, e As EventArgs) Handles HeaderTitle1.DoubleClick
        On Error Resume Next
        ' Fenster is set before ToolStripButton25_Click is invoked, so that handler runs with pane
        ' 1 marked active.
        Form2.Fenster.Text = "1"
        ToolStripButton25_Click(Me, e)
        ListView1.Focus()
    End Sub

    Private Sub HeaderTitle1_MouseDown(sender As Object, e As MouseEventArgs) Handles HeaderTitle1.MouseDown
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' Disable then enable restarts Timer28's interval on each left press on the header.
            Timer28.Enabled = False
            Timer28.Enabled = True
            ListView1.Focus()
        End If
    End Sub

    Private Sub HeaderTitle2_DoubleClick(sender As Object, e As EventArgs) Handles HeaderTitle2.DoubleClick
        On Error Resume Next
        ' Same as the pane 1 header, with pane 2 made active first.
        Form2.Fenster.Text = "2"
        ToolStripButton25_Click(Me, e)
        ListView2.Focus()
    End Sub

    Private Sub HeaderTitle2_MouseDown(sender As Object, e As MouseEventArgs) Handles HeaderTitle2.MouseDown
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Timer28.Enabled = False
            Timer28.Enabled = True
            ListView2.Focus()
        End If
    End Sub

    Private Sub PfadInZwischenablageKopierenToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles PfadInZwischenablageKopierenToolStripMenuItem1.Click
        On Error Resume Next
        Cursor = Cursors.WaitCursor
        Clipboard.SetText(Form2.Location_b.Text)
        Cursor = Cursors.Arrow
    End Sub

    Private Sub ToolStripTextBox1_GotFocus(sender As Object, e As EventArgs) Handles ToolStripTextBox1.GotFocus
        On Error Resume Next
        hideMenus()
        ' While the path box has focus, Enter presses Button1; LostFocus sets AcceptButton back to
        ' Nothing.
        Me.AcceptButton = Button1
        ToolStripTextBox1.SelectAll() ' dadurch wird der Laufwerks und Pfadname immer so angezeigt, dass das Ende des Pfades lesbar ist.
    End Sub

    Private Sub ToolStripTextBox1_KeyDown(sender As Object, e As KeyEventArgs) Handles ToolStripTextBox1.KeyDown
        On Error Resume Next
        ' Pressing Ctrl disables MenuStrip1 until KeyUp or LostFocus enables it again; the key is
        ' then passed to hotkey.
        If e.KeyCode = Keys.ControlKey = True Then
            MenuStrip1.Enabled = False
        End If
        hotkey(e.KeyCode)
    End Sub

    Private Sub ToolStripTextBox1_KeyUp(sender As Object, e As KeyEventArgs) Handles ToolStripTextBox1.KeyUp
        On Error Resume Next
        MenuStrip1.Enabled = True
        ' The key is also handed to ListView1's KeyUp handler before the path logic runs.
        ListView1_KeyUp(Me, e)
        ' Checks whether characters 2 and 3 are ":\"; for "C:\Users", Left 3 gives "C:\" and Right
        ' 2 gives ":\".
        If Strings.Right(Strings.Left(ToolStripTextBox1.Text, 3), 2) = ":\" = True Then
            Timer42.Enabled = False
            ' Backspace stops Timer42 without restarting it and only records the new length.
            If e.KeyCode = Keys.Back = True Then GoTo 10

            ' An unchanged length, for example after an arrow key, leaves Timer42 stopped; a
            ' changed length restarts it. Text without a drive prefix never touches the timer.
            If LastInputLen = Len(ToolStripTextBox1.Text) = True Then
                Exit Sub
            Else
                Timer42.Enabled = True
            End If
        End If
10:
        LastInputLen = Len(ToolStripTextBox1.Text)
    End Sub

    Private Sub ToolStripTextBox1_LostFocus(sender As Object, e As EventArgs) Handles ToolStripTextBox1.LostFocus
        On Error Resume Next
        MenuStrip1.Enabled = True
        Me.AcceptButton = Nothing
    End Sub

    Private Sub Label15_MouseDown1(sender As Object, e As MouseEventArgs) Handles nav1C.MouseDown
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left = True Then ' links Mausklick
            hideMenus()
            Me.Refresh()
            Form2.Fenster.Text = "1"
            ' The first two characters plus "\" become the location, so a button reading "D:
            ' [Data]" yields "D:\". Fenster and the location are set before EinlesenLokal is
            ' called.
            Form2.Location.Text = Strings.Left(nav1C.Text, 2) + "\"
            EinlesenLokal()
        End If
    End Sub

    Private Sub nav2C_MouseDown(sender As Object, e As MouseEventArgs) Handles nav2C.MouseDown
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left = True Then ' links Mausklick
            hideMenus()
            Me.Refresh()
            Form2.Fenster.Text = "2"
            ' Same for pane 2, writing Form2.Location_b.
            Form2.Location_b.Text = Strings.Left(nav2C.Text, 2) + "\"
            EinlesenLokal()
        End If
    End Sub

    Private Sub Timer8_Tick(sender As Object, e As EventArgs) Handles Timer8.Tick
        On Error Resume Next
        ' A registry flag Quit_all of 1 ends the application on the next tick.
        If GetSetting("Operation Center x64 Platform", "Temporary", "Quit_all", 0) = 1 Then
            Application.Exit()
            Exit Sub
        End If
        ' With both noDriveUpdate flags at 1 the rest of the tick is skipped, including the header
        ' update and the bring-to-front check.
        If noDriveUpdate = 1 And noDriveUpdateCurrent = 1 Then Exit Sub
        ' Builds a drive signature from each drive's two-letter name plus " [label]" when a label
        ' exists, joined without separators. For example, C: labelled System and unlabelled D:
        ' give "C: [System]D:". Any difference from laufwerksListe reloads the drives.
        Dim Laufwerke As String = ""
        For i As Integer = 0 To My.Computer.FileSystem.Drives.Count - 1
            Dim Tempi As String = Strings.Left(My.Computer.FileSystem.Drives.Item(i).ToString, 2)
            If My.Computer.FileSystem.Drives.Item(i).VolumeLabel = "" Then

            Else
                Tempi = Tempi + " [" + My.Computer.FileSystem.Drives.Item(i).VolumeLabel + "]"
            End If
            Laufwerke += Tempi
        Next i
        If Laufwerke = laufwerksListe Then

        Else
            EinlesenLaufwerke()
        End If
        updateHeaderInfos()
        If quickviewOn2ndScreen = 1 Then
            ' A second-screen quick view that sits at position 0,0 has its flag cleared and Form23
            ' closed.
            If Form23.Left = 0 And Form23.Top = 0 Then
                quickviewOn2ndScreen = 0
                Form23.Close()
            End If
        End If
        If GetSetting("Operation Center x64 Platform", "Temporary", "OC_on_Top", 0) = 1 = True Then
            ' OC_on_Top is a one-shot request: the value is deleted, then a minimized window is
            ' restored and activated.
            DeleteSetting("Operation Center x64 Platform", "Temporary", "OC_on_Top")
            If Me.WindowState = FormWindowState.Minimized = True Then Me.WindowState = FormWindowState.Normal
            Me.Activate()
        End If
    End Sub

    ''' <summary>
    ''' Sets the Jahreszahl label to the battery percentage, shown only when on battery, followed by
    ''' the current year when showYear is 1. It returns early when the text is unchanged, so the
    ''' label is not moved and resizing(3) is not called on every timer tick.
    ''' </summary>
    Sub updateHeaderInfos()
        On Error Resume Next
        Dim alternateText As String = ""
        If showBattStatus = 1 Then
            ' BatteryLifePercent is a 0 to 1 fraction; 0.57 gives Fix(57) and the text "57%".
            ' Online or Unknown power line status clears it again.
            alternateText = CStr(Fix(System.Windows.Forms.SystemInformation.PowerStatus.BatteryLifePercent * 100)) + "%"
            If System.Windows.Forms.SystemInformation.PowerStatus.PowerLineStatus = PowerLineStatus.Online Then alternateText = ""
            If System.Windows.Forms.SystemInformation.PowerStatus.PowerLineStatus = PowerLineStatus.Unknown Then alternateText = ""
        End If

        If showYear = 1 = True Then
            If alternateText = "" = True Then
            Else
                alternateText += " "
            End If
            alternateText += CStr(Now.Year)
        End If
        If Jahreszahl.Text = alternateText = True Then Exit Sub
        Jahreszahl.Text = alternateText
        ' The label's right edge is placed at 70% of PictureBox4's width, offset by windowPanel0.
        ' Example: panel Left 10, box Left 200, box Width 100 and label Width 40 give 10 + 200 +
        ' 70 - 40 = 240.
        Jahreszahl.Left = windowPanel0.Left + PictureBox4.Left + Fix(PictureBox4.Width * 0.7) - Jahreszahl.Width
        resizing(3)
    End Sub

    Private Sub ToolStripButton21_MouseDown(sender As Object, e As MouseEventArgs) Handles ToolStripButton21.MouseDown
        On Error Resume Next
        ' The favourites menu opens on a left-button press rather than on a click.
        If e.Button = Windows.Forms.MouseButtons.Left Then
            showFavMenu()
        End If
    End Sub

End Class
