' Keeps a list of reusable text snippets in ListView1 and lets the user add, edit, delete and copy
' them to the clipboard. Load reads the snippets from a checksummed file in the Documents folder
' and asks whether to continue if the checksum does not match. FormClosed rebuilds the same
' checksum and rewrites the file, unless doNotSave is 1. Timer1_Tick stores the current
' hour:minute through SaveSetting as a heartbeat. Load exits at once when the stored value equals
' the current minute, and sets flags so that this copy neither saves the file nor clears the
' heartbeat.
Imports Microsoft.VisualBasic.FileIO

Public Class Form13
    ''' <summary>
    ''' Set to 1 when the list must not be written back on close: after a rejected damaged file, or
    ''' when Load exits because another copy is running.
    ''' </summary>
    Dim doNotSave = 0
    ''' <summary>
    ''' 1 once a 9-point list font has been applied by the timer, 0 once an 8-point font has; this
    ''' avoids recreating the font on every tick.
    ''' </summary>
    Dim lastFontArt
    ''' <summary>
    ''' Set to 1 when Load finds a live heartbeat, so FormClosed leaves the other copy's timestamp
    ''' in place.
    ''' </summary>
    Dim lastTS0
    ''' <summary>
    ''' Last hour:minute value written as the heartbeat; a new one is saved only when the minute
    ''' changes.
    ''' </summary>
    Dim lastTS As String
    Dim WorkDir As String = SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\"
    ''' <summary>
    ''' Edit and Delete work on the selected item, so they are enabled only while the list has
    ''' items. When the list is empty, Enter triggers Add instead.
    ''' </summary>
    Public Sub updateList()
On Error Resume Next

If ListView1.Items.Count > 0 Then
Button2.Enabled = True
Button3.Enabled = True
Else
Button2.Enabled = False
Button3.Enabled = False
End If

If ListView1.Items.Count = 0 Then
AcceptButton = Button4
Else
AcceptButton = Nothing
End If

End Sub

''' <summary>
''' Runs the same checksum as Load over the stored raw text (column 1), so a file written here
''' validates on the next load.
''' </summary>
Private Sub Form13_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

On Error Resume Next

If doNotSave = 1 Then GoTo 10

Dim tsc As String = ""
Dim tsr As Integer
For tsr = 0 To ListView1.Items.Count - 1
' Each item contributes its text, the first 19 characters of everything accumulated so far, its
' index times 7 and a fixed suffix, so reordering or editing items changes the sum.
tsc = tsc & ListView1.Items.Item(tsr).SubItems(1).Text & Strings.Left(tsc, 19) & (tsr * 7).ToString & "993000320q"
Next

' The checksum is 23 plus the character codes of the whole string; an empty list gives 23, and a
' single item "ab" gives 23 + 814 = 837.
Dim chk As Integer = 23
For tsr = 1 To Len(tsc)
chk = chk + Asc(Strings.Right(Strings.Left(tsc, tsr), 1))
Next

FileOpen(1, WorkDir & "Text_Modules.ls", OpenMode.Output, OpenAccess.Default, OpenShare.Default)
PrintLine(1, "#Operation Center Platform -- Editor")
PrintLine(1, chk.ToString)
For tsr = 0 To ListView1.Items.Count - 1
' Items keep literal "\n" markers in place of line breaks, so each snippet fits on one file line.
PrintLine(1, ListView1.Items.Item(tsr).SubItems(1).Text)
Next
FileClose(1)

10:
Timer1.Enabled = False
If lastTS0 = 1 Then GoTo 20
DeleteSetting("Operation Center x64 Platform", "Timestamp", "textbausteine")

20:
' Closing this form ends the whole application.
Application.Exit()

End Sub

Private Sub Form13_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
On Error Resume Next

' A minimized form reports unusable bounds, so nothing is stored in that state.
If Me.WindowState = FormWindowState.Minimized Then Exit Sub
SaveSetting("Operation Center x64 Platform", "Settings", "textbausteine_l", Me.Left)
SaveSetting("Operation Center x64 Platform", "Settings", "textbausteine_t", Me.Top)
SaveSetting("Operation Center x64 Platform", "Settings", "textbausteine_w", Me.Width)
SaveSetting("Operation Center x64 Platform", "Settings", "textbausteine_h", Me.Height)

End Sub

Private Sub Form13_Load(sender As Object, e As EventArgs) Handles Me.Load
On Error Resume Next

' A stored heartbeat equal to the current minute means another copy is ticking, so this one quits
' without saving and without clearing that stamp.
If GetSetting("Operation Center x64 Platform", "Timestamp", "textbausteine", "") = Strings.Left(TimeString, 5) Then lastTS0 = 1 : doNotSave = 1 : Application.Exit() : Exit Sub
Me.Icon = Form1.Icon

If GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8) >= 9 Then
ListView1.Font = New System.Drawing.Font(ListView1.Font.Name, 9)
Else
ListView1.Font = New System.Drawing.Font(ListView1.Font.Name, 8)
End If

Dim tsc As String = ""
Dim tsr As Integer
Dim tx As String
Dim tx1 As String
Dim tsrs2 As String
ListView1.Items.Clear()
' With no file, the list stays empty and the checksum test is skipped.
If My.Computer.FileSystem.FileExists(WorkDir & "Text_Modules.ls") = False Then GoTo 20

FileOpen(1, (WorkDir & "Text_Modules.ls"), OpenMode.Input, OpenAccess.Default, OpenShare.Default)
tx = LineInput(1)
' A file whose first line is not this header loads no items and leaves tsrs2 unset, so the
' checksum test below fails and the user is asked.
If tx = "#Operation Center Platform -- Editor" Then
tsrs2 = LineInput(1)
tsr = 0
Do While Not EOF(1)
    tx = LineInput(1)
    ' Column 0 shows the snippet on one line with each "\n" marker replaced by two spaces; column
    ' 1 keeps the raw text for saving, editing and copying.
    tx1 = tx.Replace("\n", "  ")

        With ListView1.Items.Add(tx1)
            .SubItems.Add(tx)
        End With
    tsc = tsc & tx & Strings.Left(tsc, 19) & (tsr * 7).ToString & "993000320q"
    tsr = tsr + 1
Loop
End If

10:
FileClose(1)

updateList()

Dim chk As Integer = 23
For tsr = 1 To Len(tsc)
chk = chk + Asc(Strings.Right(Strings.Left(tsc, tsr), 1))
Next

' Answering No to the mismatch prompt exits and sets doNotSave, so the suspect file is not
' overwritten.
If chk.ToString = tsrs2 Then GoTo 20

If Form1.lang.Text = "1" Then
If MsgBox("The text modules file is damaged or it was tried to be manipulated." & vbNewLine & vbNewLine & "Do you want to continue?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then doNotSave = 1 : Application.Exit() : Exit Sub
GoTo 20
End If
If MsgBox("Die Textbausteine-Datei ist beschädigt oder sie wurde zu manipulieren versucht." & vbNewLine & vbNewLine & "Möchten Sie dennoch fortfahren?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then doNotSave = 1 : Application.Exit() : Exit Sub

20:
' The default position is the right edge of the working area, vertically centred; width and height
' change only when stored, with -99 meaning none.
Me.Left = GetSetting("Operation Center x64 Platform", "Settings", "textbausteine_l", My.Computer.Screen.WorkingArea.Left + My.Computer.Screen.WorkingArea.Width - Me.Width)
Me.Top = GetSetting("Operation Center x64 Platform", "Settings", "textbausteine_t", My.Computer.Screen.WorkingArea.Top + (My.Computer.Screen.WorkingArea.Height / 2) - (Me.Height) / 2)


If GetSetting("Operation Center x64 Platform", "Settings", "textbausteine_w", -99) = -99 Then GoTo 30
Me.Width = GetSetting("Operation Center x64 Platform", "Settings", "textbausteine_w", -99)

30:
If GetSetting("Operation Center x64 Platform", "Settings", "textbausteine_h", -99) = -99 Then GoTo 40
Me.Height = GetSetting("Operation Center x64 Platform", "Settings", "textbausteine_h", -99)

40:
' A stored position that puts the window mostly off screen is deleted, and the bounds are applied
' again with the defaults. For example, with a 1920-pixel screen and a width of 400, a Left above
' 1880 is reset.
If Me.Left + Me.Width < Me.Width / 10 Then DeleteSetting("Operation Center x64 Platform", "Settings", "textbausteine_l") : DeleteSetting("Operation Center x64 Platform", "Settings", "textbausteine_w")
If Me.Top + Me.Height < Me.Height / 10 Then DeleteSetting("Operation Center x64 Platform", "Settings", "textbausteine_t") : DeleteSetting("Operation Center x64 Platform", "Settings", "textbausteine_h")
If Me.Left > My.Computer.Screen.Bounds.Width - (Me.Width / 10) Then DeleteSetting("Operation Center x64 Platform", "Settings", "textbausteine_l") : DeleteSetting("Operation Center x64 Platform", "Settings", "textbausteine_w")
If Me.Top > My.Computer.Screen.Bounds.Height - (Me.Height / 10) Then DeleteSetting("Operation Center x64 Platform", "Settings", "textbausteine_t") : DeleteSetting("Operation Center x64 Platform", "Settings", "textbausteine_h")

Me.Left = GetSetting("Operation Center x64 Platform", "Settings", "textbausteine_l", My.Computer.Screen.WorkingArea.Left + My.Computer.Screen.WorkingArea.Width - Me.Width)
Me.Top = GetSetting("Operation Center x64 Platform", "Settings", "textbausteine_t", My.Computer.Screen.WorkingArea.Top + (My.Computer.Screen.WorkingArea.Height / 2) - (Me.Height) / 2)


If GetSetting("Operation Center x64 Platform", "Settings", "textbausteine_w", -99) = -99 Then GoTo 50
Me.Width = GetSetting("Operation Center x64 Platform", "Settings", "textbausteine_w", -99)

50:
If GetSetting("Operation Center x64 Platform", "Settings", "textbausteine_h", -99) = -99 Then GoTo 60
Me.Height = GetSetting("Operation Center x64 Platform", "Settings", "textbausteine_h", -99)


60:
If Form1.lang.Text = "1" Then
Me.Text = "Text Modules"
Label1.Text = "Double-click on a text module to copy it to the Windows Clipboard."
Button2.Text = "&Edit"
Button3.Text = "&Delete"
Button4.Text = "&Add"
End If

If Form60.isOn.Text = "1" Then
Me.BackColor = Form60.BackColor

Button2.BackColor = Color.FromArgb(64, 64, 64)
Button3.BackColor = Color.FromArgb(64, 64, 64)
Button4.BackColor = Color.FromArgb(64, 64, 64)

End If

' Leaves room for a vertical scrollbar: a list 300 wide with a measure 17 wide gives 300 -
' Fix(25.5) = 275.
Dim tsrs As Double = ListView1.Width - Fix(vscrollWidthMeasure.Width * 1.5)
ListView1.Columns(0).Width = tsrs

Timer1.Enabled = True

' Called directly so that the heartbeat is written at once rather than after the first interval.
Timer1_Tick(Me, e)

Form13_Resize(Me, e)

Me.Opacity = 1.0

End Sub

Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
On Error Resume Next

' At most 64 snippets are allowed.
If ListView1.Items.Count >= 64 Then
If Form1.lang.Text = "1" Then
MsgBox("The maximum number of text modules has been reached.", MsgBoxStyle.Critical, "Add Text Module")
Else
MsgBox("Die maximale Anzahl an Textbausteinen ist erreicht.", MsgBoxStyle.Critical, "Textbaustein hinzufügen")
End If
Exit Sub
End If

Form14.Close()
Form14.initForm()
Form14.ShowDialog()

End Sub

Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
On Error Resume Next

If ListView1.SelectedItems.Count = 0 Then Exit Sub
Form14.Close()
Dim tsr As String = ListView1.Items.Item(ListView1.SelectedIndices(0)).SubItems(1).Text
' Turns the stored "\n" markers into real line breaks for the editing text box.
tsr = tsr.Replace("\n", vbNewLine)
Form14.TextBox1.Text = tsr
If Form1.lang.Text = "1" Then
Form14.Text = "Edit Text Module"
Else
Form14.Text = "Textbaustein bearbeiten"
End If
Form14.initForm()
Form14.ShowDialog()


End Sub

Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
On Error Resume Next

If ListView1.SelectedItems.Count = 0 Then Exit Sub

If Form1.lang.Text = "1" Then
If MsgBox("Do you want to delete this text module?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Delete Text Module") = MsgBoxResult.Yes Then
ListView1.Items.RemoveAt(ListView1.SelectedIndices(0))
updateList()
End If
Else
If MsgBox("Möchten Sie diesen Textbaustein löschen?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Textbaustein löschen") = MsgBoxResult.Yes Then
ListView1.Items.RemoveAt(ListView1.SelectedIndices(0))
updateList()
End If
End If

End Sub

Private Sub Form13_Resize(sender As Object, e As EventArgs) Handles Me.Resize
On Error Resume Next


' Splits Panel1 between the two buttons: a panel 200 wide at Left 8 gives each button 100 - 2 =
' 98.
Button2.Width = (Panel1.Width / 2) - (Panel1.Left / 4)
Button3.Width = (Panel1.Width / 2) - (Panel1.Left / 4)

End Sub

Private Sub HelpToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HelpToolStripMenuItem.Click
On Error Resume Next

Cursor = Cursors.WaitCursor

' Opens help by launching the companion executable with the /help14 switch.
Shell(My.Application.Info.DirectoryPath & "\OC-all-CPUs-Ext.exe /help14", AppWinStyle.NormalFocus)

Cursor = Cursors.Arrow

End Sub

Private Sub ListView1_DoubleClick(sender As Object, e As EventArgs) Handles ListView1.DoubleClick
On Error Resume Next

If ListView1.SelectedItems.Count = 0 Then Exit Sub

Cursor = Cursors.WaitCursor

Clipboard.Clear()
Dim tsr As String = ListView1.Items.Item(ListView1.SelectedIndices(0)).SubItems(1).Text
' The clipboard receives real line breaks, not the stored "\n" markers.
tsr = tsr.Replace("\n", vbNewLine)
Clipboard.SetText(tsr)

Cursor = Cursors.Arrow

End Sub

Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
On Error Resume Next

' The font is rebuilt only when the Font_Size setting crosses between 8 and 9 or more points since
' the last tick.
If GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8) >= 9 And lastFontArt = 1 Then GoTo 20
If GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8) = 8 And lastFontArt = 0 Then GoTo 10
If GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8) >= 9 Then
ListView1.Font = New System.Drawing.Font(ListView1.Font.Name, 9)
lastFontArt = 1
Else
ListView1.Font = New System.Drawing.Font(ListView1.Font.Name, 8)
lastFontArt = 0
End If

10:
20:
' The heartbeat is saved at most once per minute; Load compares against this value.
If lastTS = Strings.Left(TimeString, 5) Then Exit Sub
lastTS = Strings.Left(TimeString, 5)
SaveSetting("Operation Center x64 Platform", "Timestamp", "textbausteine", lastTS)

End Sub

Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
On Error Resume Next

Me.Close()

End Sub

Private Sub ListView1_KeyDown(sender As Object, e As KeyEventArgs) Handles ListView1.KeyDown
On Error Resume Next

If e.KeyCode <> Keys.Enter Then Exit Sub
' Enter copies the selected snippet, the same as a double-click.
ListView1_DoubleClick(Me, e)

End Sub

Private Sub ListView1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListView1.SelectedIndexChanged

End Sub

End Class
