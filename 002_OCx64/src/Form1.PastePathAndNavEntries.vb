' Handles several Form1 actions that steer a two-pane file browser whose state lives in Form2:
' navigation entries for cloud folders, pasting a folder path from the clipboard, and a clickable
' function-key strip. Each navigation routine picks a pane, writes "1" or "2" to Form2.Fenster and
' the path to Form2.Location or Location_b, then calls EinlesenLokal. Cloud folder names come from
' pipe-separated registry values under "Temporary", and one-time notices are gated by flags under
' "Settings". The key strip is hit-tested by rebuilding its text segment by segment in
' Form2.Label3_Copy and comparing the mouse X with the measured widths. Every routine runs under
' On Error Resume Next, so a failing statement is skipped and the rest still runs.
Imports System.IO

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' A left press places Form50 inside Form1's bottom-right corner, inset by 5% of Form50's own
    ''' size. Example: a 400-pixel-wide Form50 gets Left = Form1's right edge minus Fix(420.0), so
    ''' 420 pixels in.
    ''' </summary>
    Private Sub wavePanel_MouseDown(sender As Object, e As MouseEventArgs) Handles wavePanel.MouseDown
On Error Resume Next
If e.Button = Windows.Forms.MouseButtons.Left Then
Form50.Left = Me.Left + Me.Width - Fix(Form50.Width * 1.05)
Form50.Top = Me.Top + Me.Height - Fix(Form50.Height * 1.05)
' Only the English setting "1" rewrites the caption and label; otherwise the text is left as it
' is.
If Form2.lang.Text = "1" Then
Form50.Text = "Preview"
Form50.Label1.Text = "Close this window" & vbCrLf & "to stop playback."
End If
Form50.Timer1.Enabled = True
Form50.Show()
End If
    End Sub

    ''' <summary>
    ''' Click acts only when navOpenedByKey is 1.
    ''' </summary>
    Private Sub NavCDrv28_Click(sender As Object, e As EventArgs) Handles NavCDrv28.Click
On Error Resume Next
If navOpenedByKey = 1 Then NavCDrv28cl()
    End Sub

    ''' <summary>
    ''' With navOpenedByKey at 0, only a left press runs NavCDrv28cl; with any other value every
    ''' mouse button gets through.
    ''' </summary>
    Private Sub NavCDrv28_MouseDown(sender As Object, e As MouseEventArgs) Handles NavCDrv28.MouseDown
On Error Resume Next
If navOpenedByKey = 0 Then
    If e.Button = Windows.Forms.MouseButtons.Left Then
    Else
        Exit Sub
        End If
End If
NavCDrv28cl()
End Sub

''' <summary>
''' Opens the cloud folder described by the registry value "cloud1" in the pane chosen by
''' navContainerFenster, then shows a one-time notice.
''' </summary>
Sub NavCDrv30cl()
On Error Resume Next
' Appending five pipes guarantees at least six elements, so indices 0 to 2 exist even when the
' setting is missing. Element 0 is the folder name, 1 the name in the notice, and 2 the program
' the user must keep active.
Dim cloud1() As String = (GetSetting("Operation Center x64 Platform", "Temporary", "cloud1", "") & "|||||").Split("|")

' A value of 2 targets the right pane (Fenster "2", Location_b). Any other value targets the left
' pane.
If navContainerFenster = 2 Then
Form2.Fenster.Text = "2"
Dim pfad As String = ""
Dim anzahl As Integer = 0
' Finds the third backslash in the Documents path and keeps everything up to it. Example:
' "C:\Users\name\Documents" has backslashes at positions 3, 9 and 14, giving "C:\Users\name\" &
' cloud1(0) & "\". With fewer than three backslashes, pfad stays empty.
For pos As Integer = 1 To Len(FileIO.SpecialDirectories.MyDocuments)
If Strings.Right(Strings.Left(FileIO.SpecialDirectories.MyDocuments, pos), 1) = "\" Then
    anzahl = anzahl + 1
    If anzahl = 3 Then
        pfad = Strings.Left(FileIO.SpecialDirectories.MyDocuments, pos) & cloud1(0) & "\"
        Exit For
    End If
End If
        Next
Form2.Location_b.Text = pfad
Else
Form2.Fenster.Text = "1"
Dim pfad As String = ""
Dim anzahl As Integer = 0
For pos As Integer = 1 To Len(FileIO.SpecialDirectories.MyDocuments)
If Strings.Right(Strings.Left(FileIO.SpecialDirectories.MyDocuments, pos), 1) = "\" Then
    anzahl = anzahl + 1
    If anzahl = 3 Then
        pfad = Strings.Left(FileIO.SpecialDirectories.MyDocuments, pos) & cloud1(0) & "\"
        Exit For
    End If
End If
Next
Form2.Location.Text = pfad
End If
' Lists the chosen folder, then hides the navigation container and repaints.
EinlesenLokal()
NavContainer.Visible = 0
Refresh()
' The notice appears once, because cl1_Notice defaults to 0 and is set to 1 right after the
' message. The German text turns " for " into " für " inside the program name.
If GetSetting("Operation Center x64 Platform", "Settings", "cl1_Notice", 0) = 0 Then
If Form2.lang.Text = "1" Then
MsgBox("This is your " & cloud1(1) & " folder on this PC. Make sure that " & cloud1(2) & " is active so that your files are synchronised.", vbInformation, "Note")
Else
MsgBox("Dies ist Ihr " & cloud1(1) & "-Ordner auf diesem PC. Stellen Sie sicher, dass " & cloud1(2).Replace(" for ", " für ") & " aktiv ist, damit Ihre Dateien synchronisiert werden.", vbInformation, "Hinweis")
End If
SaveSetting("Operation Center x64 Platform", "Settings", "cl1_Notice", 1)
End If
End Sub

''' <summary>
''' Works like NavCDrv30cl but uses the "cloud0" setting and builds the path under the Pictures
''' folder, lowercasing the whole Pictures path.
''' </summary>
Sub NavCDrv31cl()
On Error Resume Next
Dim cloud0() As String = (GetSetting("Operation Center x64 Platform", "Temporary", "cloud0", "") & "|||||").Split("|")

If navContainerFenster = 2 Then
Form2.Fenster.Text = "2"
Form2.Location_b.Text = LCase(FileIO.SpecialDirectories.MyPictures) & "\" &  cloud0(0) & "\"
Else
Form2.Fenster.Text = "1"
Form2.Location.Text = LCase(FileIO.SpecialDirectories.MyPictures) & "\" & cloud0(0) & "\"
End If
EinlesenLokal()
NavContainer.Visible = 0
Refresh()
If GetSetting("Operation Center x64 Platform", "Settings", "cl0_Notice", 0) = 0 Then
If Form2.lang.Text = "1" Then
MsgBox("This is your " & cloud0(1) & " folder on this PC. Make sure that " & cloud0(2) & " is active so that your files are synchronised.", vbInformation, "Note")
Else
MsgBox("Dies ist Ihr " & cloud0(1) & "-Ordner auf diesem PC. Stellen Sie sicher, dass " & cloud0(2).Replace(" for ", " für ") & " aktiv ist, damit Ihre Dateien synchronisiert werden.", vbInformation, "Hinweis")
End If
SaveSetting("Operation Center x64 Platform", "Settings", "cl0_Notice", 1)
End If
End Sub

''' <summary>
''' Opens the OneDrive folder beside the Documents folder in the pane chosen by navContainerFenster.
''' </summary>
Sub NavCDrv32cl()
On Error Resume Next

If navContainerFenster = 2 Then
Form2.Fenster.Text = "2"
' Dropping the last nine characters removes "Documents", so "C:\Users\name\Documents" becomes
' "C:\Users\name\". This works only if the folder name is exactly nine characters long.
Dim basis As String = Strings.Left(FileIO.SpecialDirectories.MyDocuments, Len(FileIO.SpecialDirectories.MyDocuments) - 9)
Form2.Location_b.Text = basis & "OneDrive\"
Else
Form2.Fenster.Text = "1"
Dim basis As String = Strings.Left(FileIO.SpecialDirectories.MyDocuments, Len(FileIO.SpecialDirectories.MyDocuments) - 9)
Form2.Location.Text = basis & "OneDrive\"
End If
EinlesenLokal()
NavContainer.Visible = 0
Refresh()
' OneDrive_Notice makes this message a one-time notice, like the cloud entries.
If GetSetting("Operation Center x64 Platform", "Settings", "OneDrive_Notice", 0) = 0 Then
If Form2.lang.Text = "1" Then
MsgBox("This is your OneDrive folder on this PC. Make sure that OneDrive is active so that your files are synchronised.", vbInformation, "Note")
Else
MsgBox("Dies ist Ihr OneDrive-Ordner auf diesem PC. Stellen Sie sicher, dass OneDrive aktiv ist, damit Ihre Dateien synchronisiert werden.", vbInformation, "Hinweis")
End If
SaveSetting("Operation Center x64 Platform", "Settings", "OneDrive_Notice", 1)
End If
End Sub

''' <summary>
''' Works like NavCDrv30cl, but uses the "cloud2" setting and the cl2_Notice flag.
''' </summary>
Sub NavCDrv33cl()
On Error Resume Next
Dim cloud2() As String = (GetSetting("Operation Center x64 Platform", "Temporary", "cloud2", "") & "|||||").Split("|")

If navContainerFenster = 2 Then
Form2.Fenster.Text = "2"
Dim pfad As String = ""
Dim anzahl As Integer = 0
For pos As Integer = 1 To Len(FileIO.SpecialDirectories.MyDocuments)
If Strings.Right(Strings.Left(FileIO.SpecialDirectories.MyDocuments, pos), 1) = "\" Then
    anzahl = anzahl + 1
    If anzahl = 3 Then
        pfad = Strings.Left(FileIO.SpecialDirectories.MyDocuments, pos) & cloud2(0) & "\"
        Exit For
    End If
End If
Next
Form2.Location_b.Text = pfad
Else
Form2.Fenster.Text = "1"
Dim pfad As String = ""
Dim anzahl As Integer = 0
For pos As Integer = 1 To Len(FileIO.SpecialDirectories.MyDocuments)
If Strings.Right(Strings.Left(FileIO.SpecialDirectories.MyDocuments, pos), 1) = "\" Then
    anzahl = anzahl + 1
    If anzahl = 3 Then
        pfad = Strings.Left(FileIO.SpecialDirectories.MyDocuments, pos) & cloud2(0) & "\"
        Exit For
    End If
End If
Next
Form2.Location.Text = pfad
End If
EinlesenLokal()
NavContainer.Visible = 0
Refresh()
If GetSetting("Operation Center x64 Platform", "Settings", "cl2_Notice", 0) = 0 Then
If Form2.lang.Text = "1" Then
MsgBox("This is your " & cloud2(1) & " folder on this PC. Make sure that " & cloud2(2) & " is active so that your files are synchronised.", vbInformation, "Note")
Else
MsgBox("Dies ist Ihr " & cloud2(1) & "-Ordner auf diesem PC. Stellen Sie sicher, dass " & cloud2(2).Replace(" for ", " für ") & " aktiv ist, damit Ihre Dateien synchronisiert werden.", vbInformation, "Hinweis")
End If
SaveSetting("Operation Center x64 Platform", "Settings", "cl2_Notice", 1)
End If
End Sub

    ''' <summary>
    ''' Delegates to the other purchase menu item's handler, so both items behave the same.
    ''' </summary>
    Private Sub FreischaltcodekaufenToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles FreischaltcodekaufenToolStripMenuItem1.Click
On Error Resume Next
FreischaltcodekaufenToolStripMenuItem_Click(Me, e)
    End Sub

    ''' <summary>
    ''' Runs the command whose segment of the function-key strip was clicked, using the same
    ''' measurement as Label3_MouseMove.
    ''' </summary>
    Private Sub Label3_MouseDown(sender As Object, e As MouseEventArgs) Handles Label3.MouseDown
On Error Resume Next
If e.Button = Windows.Forms.MouseButtons.Left Then
' When Taste is 2, clicks on the strip do nothing.
If Taste = 2 Then Exit Sub
' The pane flag read here decides which list gets focus back after hideMenus.
Dim prSelectedListView3 As String = Form2.Fenster.Text
hideMenus()
If prSelectedListView3 = "2" Then ListView2.Focus() Else ListView1.Focus()
Form2.Label3_Copy.Text = ""
' For each key i, w holds the width of the text before segment i (earlier segments plus
' separators). The text is then extended through Fi and measured again. This relies on Label3_Copy
' resizing to its text and matching Label3's layout.
Dim w As Integer = 0
For i As Integer = 1 To 9
w = Form2.Label3_Copy.Width
If Form2.lang.Text = "1" Then
If i = 1 Then Form2.Label3_Copy.Text = "F1: Help"
If i = 2 Then Form2.Label3_Copy.Text = "F1: Help     F2: Rename"
If i = 3 Then Form2.Label3_Copy.Text = "F1: Help     F2: Rename     F3: View"
If i = 4 Then Form2.Label3_Copy.Text = "F1: Help     F2: Rename     F3: View     F4: Edit"
If i = 5 Then Form2.Label3_Copy.Text = "F1: Help     F2: Rename     F3: View     F4: Edit     F5: Copy"
If i = 6 Then Form2.Label3_Copy.Text = "F1: Help     F2: Rename     F3: View     F4: Edit     F5: Copy     F6: Move"
If i = 7 Then Form2.Label3_Copy.Text = "F1: Help     F2: Rename     F3: View     F4: Edit     F5: Copy     F6: Move     F7: New Folder"
If i = 8 Then Form2.Label3_Copy.Text = "F1: Help     F2: Rename     F3: View     F4: Edit     F5: Copy     F6: Move     F7: New Folder     F8: Delete"
If i = 9 Then Form2.Label3_Copy.Text = "F1: Help     F2: Rename     F3: View     F4: Edit     F5: Copy     F6: Move     F7: New Folder     F8: Delete     F9: Show Photos"
Else
If i = 1 Then Form2.Label3_Copy.Text = "F1: Hilfe"
If i = 2 Then Form2.Label3_Copy.Text = "F1: Hilfe     F2: Umbenennen"
If i = 3 Then Form2.Label3_Copy.Text = "F1: Hilfe     F2: Umbenennen     F3: Anzeigen"
If i = 4 Then Form2.Label3_Copy.Text = "F1: Hilfe     F2: Umbenennen     F3: Anzeigen     F4: Bearbeiten"
If i = 5 Then Form2.Label3_Copy.Text = "F1: Hilfe     F2: Umbenennen     F3: Anzeigen     F4: Bearbeiten     F5: Kopieren"
If i = 6 Then Form2.Label3_Copy.Text = "F1: Hilfe     F2: Umbenennen     F3: Anzeigen     F4: Bearbeiten     F5: Kopieren     F6: Verschieben"
If i = 7 Then Form2.Label3_Copy.Text = "F1: Hilfe     F2: Umbenennen     F3: Anzeigen     F4: Bearbeiten     F5: Kopieren     F6: Verschieben     F7: Neuer Ordner"
If i = 8 Then Form2.Label3_Copy.Text = "F1: Hilfe     F2: Umbenennen     F3: Anzeigen     F4: Bearbeiten     F5: Kopieren     F6: Verschieben     F7: Neuer Ordner     F8: Löschen"
If i = 9 Then Form2.Label3_Copy.Text = "F1: Hilfe     F2: Umbenennen     F3: Anzeigen     F4: Bearbeiten     F5: Kopieren     F6: Verschieben     F7: Neuer Ordner     F8: Löschen     F9: Fotoverwaltung"
End If
' The hit window runs from a sixth of the left padding before the segment start to a third of the
' padding before its end. Example: with padding 12, w 80 and new width 150, X from 78 to 146
' selects key i.
If e.X >= w - Fix(Form2.Label3_Copy.Padding.Left / 6) And e.X <= Form2.Label3_Copy.Width - Fix(Form2.Label3_Copy.Padding.Left / 3) Then
If i = 1 Then OperationCenterHilfeToolStripMenuItem_Click(Me, e)
If i = 2 Then Umbenennen()
If i = 3 Then Betrachten("")
If i = 4 Then Bearbeiten()
If i = 5 Then Kopieren()
If i = 6 Then Verschieben()
If i = 7 Then OrdnerToolStripMenuItem_Click(Me, e)
If i = 8 Then Löschen()
If i = 9 Then FotoverwaltungToolStripMenuItem_Click(Me, e)
' Only the first matching segment runs.
Exit For
Else
' Adding the five-space separator makes the next w include the gap, so clicks on a gap match no
' key.
Form2.Label3_Copy.Text = Form2.Label3_Copy.Text & "     "
End If
Next
End If
    End Sub

    Private Sub Label3_MouseLeave(sender As Object, e As EventArgs) Handles Label3.MouseLeave
On Error Resume Next
Label3.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Repeats the hit test from Label3_MouseDown and shows a hand cursor over any key segment.
    ''' </summary>
    Private Sub Label3_MouseMove(sender As Object, e As MouseEventArgs) Handles Label3.MouseMove
On Error Resume Next
Form2.Label3_Copy.Text = ""
Dim w As Integer = 0
For i As Integer = 1 To 9
w = Form2.Label3_Copy.Width
If Form2.lang.Text = "1" Then
If i = 1 Then Form2.Label3_Copy.Text = "F1: Help"
If i = 2 Then Form2.Label3_Copy.Text = "F1: Help     F2: Rename"
If i = 3 Then Form2.Label3_Copy.Text = "F1: Help     F2: Rename     F3: View"
If i = 4 Then Form2.Label3_Copy.Text = "F1: Help     F2: Rename     F3: View     F4: Edit"
If i = 5 Then Form2.Label3_Copy.Text = "F1: Help     F2: Rename     F3: View     F4: Edit     F5: Copy"
If i = 6 Then Form2.Label3_Copy.Text = "F1: Help     F2: Rename     F3: View     F4: Edit     F5: Copy     F6: Move"
If i = 7 Then Form2.Label3_Copy.Text = "F1: Help     F2: Rename     F3: View     F4: Edit     F5: Copy     F6: Move     F7: New Folder"
If i = 8 Then Form2.Label3_Copy.Text = "F1: Help     F2: Rename     F3: View     F4: Edit     F5: Copy     F6: Move     F7: New Folder     F8: Delete"
If i = 9 Then Form2.Label3_Copy.Text = "F1: Help     F2: Rename     F3: View     F4: Edit     F5: Copy     F6: Move     F7: New Folder     F8: Delete     F9: Show Photos"
Else
If i = 1 Then Form2.Label3_Copy.Text = "F1: Hilfe"
If i = 2 Then Form2.Label3_Copy.Text = "F1: Hilfe     F2: Umbenennen"
If i = 3 Then Form2.Label3_Copy.Text = "F1: Hilfe     F2: Umbenennen     F3: Anzeigen"
If i = 4 Then Form2.Label3_Copy.Text = "F1: Hilfe     F2: Umbenennen     F3: Anzeigen     F4: Bearbeiten"
If i = 5 Then Form2.Label3_Copy.Text = "F1: Hilfe     F2: Umbenennen     F3: Anzeigen     F4: Bearbeiten     F5: Kopieren"
If i = 6 Then Form2.Label3_Copy.Text = "F1: Hilfe     F2: Umbenennen     F3: Anzeigen     F4: Bearbeiten     F5: Kopieren     F6: Verschieben"
If i = 7 Then Form2.Label3_Copy.Text = "F1: Hilfe     F2: Umbenennen     F3: Anzeigen     F4: Bearbeiten     F5: Kopieren     F6: Verschieben     F7: Neuer Ordner"
If i = 8 Then Form2.Label3_Copy.Text = "F1: Hilfe     F2: Umbenennen     F3: Anzeigen     F4: Bearbeiten     F5: Kopieren     F6: Verschieben     F7: Neuer Ordner     F8: Löschen"
If i = 9 Then Form2.Label3_Copy.Text = "F1: Hilfe     F2: Umbenennen     F3: Anzeigen     F4: Bearbeiten     F5: Kopieren     F6: Verschieben     F7: Neuer Ordner     F8: Löschen     F9: Fotoverwaltung"
End If
If e.X >= w - Fix(Form2.Label3_Copy.Padding.Left / 6) And e.X <= Form2.Label3_Copy.Width - Fix(Form2.Label3_Copy.Padding.Left / 3) Then
Label3.Cursor = Cursors.Hand
Exit Sub
Else
Form2.Label3_Copy.Text = Form2.Label3_Copy.Text & "     "
End If
Next
' Reached only when no segment contains X.
Label3.Cursor = Cursors.Arrow
End Sub

''' <summary>
''' Opens the clipboard path in the right pane. Directory.Exists returns False for empty text or
''' text that is not an existing folder, which leads to the error message.
''' </summary>
Private Sub PfadAusZwischenablageeinfügenToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles PfadAusZwischenablageeinfügenToolStripMenuItem1.Click
On Error Resume Next
If Directory.Exists(Clipboard.GetText) = False Then
If Form2.lang.Text = "1" Then
MsgBox("The inserted path does not exist.", vbCritical, "Open")
Else
MsgBox("Der eingefügte Pfad existiert nicht.", vbCritical, "Öffnen")
End If
Else
Form2.Fenster.Text = "2"
ListView2.Focus()
Refresh()
Form2.Location_b.Text = Clipboard.GetText()
' Adds a trailing backslash when it is missing, e.g. "D:\Data" becomes "D:\Data\".
If Strings.Right(Form2.Location_b.Text, 1) = "\" Then Else Form2.Location_b.Text = Form2.Location_b.Text & "\"
EinlesenLokal()
End If
End Sub

''' <summary>
''' Does the same as the handler above, but for the left pane (Fenster "1", ListView1, Location).
''' </summary>
Private Sub PfadAusZwischenablageeinfügenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PfadAusZwischenablageeinfügenToolStripMenuItem.Click
On Error Resume Next
If Directory.Exists(Clipboard.GetText) = False Then
If Form2.lang.Text = "1" Then
MsgBox("The inserted path does not exist.", vbCritical, "Open")
Else
MsgBox("Der eingefügte Pfad existiert nicht.", vbCritical, "Öffnen")
End If
Else
Form2.Fenster.Text = "1"
ListView1.Focus()
Refresh()
Form2.Location.Text = Clipboard.GetText()
If Strings.Right(Form2.Location.Text, 1) = "\" Then Else Form2.Location.Text = Form2.Location.Text & "\"
EinlesenLokal()
End If
End Sub

''' <summary>
''' The first tick switches the timer off, so each enabling lasts one interval.
''' </summary>
Private Sub Timer19_Tick(sender As Object, e As EventArgs) Handles Timer19.Tick
On Error Resume Next
Timer19.Enabled = False
End Sub
End Class
