' Handles the two file list panes: it adds up the byte size of the current selection and reports
' it, and it reacts to key, mouse and selection events on the panes. Form2.Fenster.Text records
' which pane is active ("2" for ListView2, anything else for ListView1). The mouse-down handler
' sets it, and the size routine reads it to pick both the list and its base path (Location_b or
' Location). The flag scrollViaKeys lets a keyboard-driven selection skip the on-disk existence
' check until the key is released.
Imports System.Runtime.InteropServices
Imports System.Threading
Imports System.Drawing.Imaging
Imports System.IO.Compression
Imports System.Text


Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "Other Init Start"

#End Region 'Other Init End
    ''' <summary>
    ''' Folders take their size from the size column (SubItems(1)) once ordnergrößenBerechnen has
    ''' run, and files are measured with FileLen. Example: a 1200-byte file plus a folder showing
    ''' "3.500" gives 4700, reported as "4,700 bytes in 2 selected objects." with n0 grouping.
    ''' </summary>
    Public Sub speicherbedarfErmitteln()
        'berechnet die Größe der markierten Dateien inkl. eventueller Unterordner und deren Inhalte.
        On Error Resume Next


        ' Reset here and tested again after summing; if it is 1 by then, no message box appears.
        cancelFolderSizes = 0
        If Form2.Fenster.Text = "2" Then
            If ListView2.SelectedItems.Count = 0 Then Exit Sub
            ' A selection made up only of the ".." parent entry has no size to report.
            If (ListView2.SelectedItems.Count = 1) And (ListView2.SelectedItems.Item(0).Text = "..") Then Exit Sub

        Else
            If ListView1.SelectedItems.Count = 0 Then Exit Sub
            If (ListView1.SelectedItems.Count = 1) And (ListView1.SelectedItems.Item(0).Text = "..") Then Exit Sub
        End If

        prepareFileOPsMini()

        Dim ordnerDarunter = 0
        If Form2.Fenster.Text = "2" Then
            If ListView2.SelectedItems.Count = 0 Then Exit Sub
            For i = 0 To ListView2.SelectedItems.Count - 1
                ' Folder rows are recognised by the type column text, in either German or English.
                If ((ListView2.SelectedItems.Item(i).SubItems(2).Text = "Ordner") Or (ListView2.SelectedItems.Item(i).SubItems(2).Text = "Folder")) Then
                    ordnerDarunter = 1
                End If
            Next
        Else
            If ListView1.SelectedItems.Count = 0 Then Exit Sub
            For i = 0 To ListView1.SelectedItems.Count - 1
                If ((ListView1.SelectedItems.Item(i).SubItems(2).Text = "Ordner") Or (ListView1.SelectedItems.Item(i).SubItems(2).Text = "Folder")) Then
                    ordnerDarunter = 1
                End If
            Next
        End If


        ' The folder scan runs only when at least one folder is selected, so a selection of files
        ' alone skips it.
        If ordnerDarunter = 1 Then
            ordnergrößenBerechnen(1)
        End If

        Dim speicherbedarf As Long = 0
        Dim objektZahl As String

        If Form2.Fenster.Text = "2" Then
            For i = 0 To ListView2.SelectedItems.Count - 1
                If ((ListView2.SelectedItems.Item(i).SubItems(2).Text = "Ordner") Or (ListView2.SelectedItems.Item(i).SubItems(2).Text = "Folder")) Then
                    ' The "." group separators are stripped before CLng, so "3.500" becomes 3500.
                    ' Under On Error Resume Next, text that fails to convert leaves the total
                    ' unchanged.
                    speicherbedarf = speicherbedarf + CLng(ListView2.SelectedItems.Item(i).SubItems(1).Text.Replace(".", ""))
                Else
                    ' The path is built by plain concatenation, so it relies on Location_b.Text
                    ' ending with a separator.
                    speicherbedarf = speicherbedarf + FileLen(Form2.Location_b.Text & ListView2.SelectedItems.Item(i).Text)
                End If
            Next
            objektZahl = ListView2.SelectedItems.Count.ToString
        Else
            For i = 0 To ListView1.SelectedItems.Count - 1
                If ((ListView1.SelectedItems.Item(i).SubItems(2).Text = "Ordner") Or (ListView1.SelectedItems.Item(i).SubItems(2).Text = "Folder")) Then
                    speicherbedarf = speicherbedarf + CLng(ListView1.SelectedItems.Item(i).SubItems(1).Text.Replace(".", ""))
                Else
                    speicherbedarf = speicherbedarf + FileLen(Form2.Location.Text & ListView1.SelectedItems.Item(i).Text)
                End If
            Next
            objektZahl = ListView1.SelectedItems.Count.ToString
        End If
        If (cancelFolderSizes = 1) Then Exit Sub
        ' A lang value of "1" selects English text; any other value gives German.
        If (Form2.lang.Text = "1") Then

            ' The singular or plural wording is chosen by comparing the count string with "1".
            If objektZahl = "1" Then
                objektZahl = objektZahl & " selected object"
            Else
                objektZahl = objektZahl & " selected objects"
            End If

            MsgBox(speicherbedarf.ToString("n0") & " bytes in " & objektZahl & ".", MsgBoxStyle.Information, "Calculate Occupied Space")


        Else
            If objektZahl = "1" Then
                objektZahl = objektZahl & " markierten Objekt"
            Else
                objektZahl = objektZahl & " markierten Objekten"
            End If

            MsgBox(speicherbedarf.ToString("n0") & " Bytes in " & objektZahl & ".", MsgBoxStyle.Information, "Speicherbedarf berechnen")

        End If

    End Sub


    ''' <summary>
    ''' After keyboard navigation, the key release clears scrollViaKeys and performs the existence
    ''' check that SelectedIndexChanged skipped; a missing entry triggers EinlesenLokal.
    ''' </summary>
    Private Sub ListView2_KeyUp(sender As Object, e As KeyEventArgs) Handles ListView2.KeyUp
        On Error Resume Next

        If scrollViaKeys = 1 Then
            scrollViaKeys = 0

            Dim exists As Integer = 0

            If My.Computer.FileSystem.DirectoryExists(Form2.Location_b.Text & ListView2.SelectedItems.Item(0).Text) Then
                exists = 1
            End If
            If My.Computer.FileSystem.FileExists(Form2.Location_b.Text & ListView2.SelectedItems.Item(0).Text) Then
                exists = 1
            End If
            If ListView2.SelectedItems.Item(0).Text = ".." Then
                exists = 1
            End If

            If exists = 0 Then
                EinlesenLokal()
                Exit Sub
            End If
        End If

        ' Releasing Shift, Ctrl or Alt (Keys.Menu) clears Taste. Ctrl and Alt also restore Label3
        ' to tbCopy.
        If e.KeyCode = Keys.ShiftKey Then
            Taste = 0
        End If
        If e.KeyCode = Keys.ControlKey Then
            Taste = 0
            Label3.Text = tbCopy
            Exit Sub
        End If
        If e.KeyCode = Keys.Menu Then
            Taste = 0
            Label3.Text = tbCopy
            Exit Sub
        End If
    End Sub

    Private Sub ListView2_MouseDown(sender As Object, e As MouseEventArgs) Handles ListView2.MouseDown
        On Error Resume Next

        ' ddStartFenster and Form2.Fenster both mark ListView2 as the active pane before any other
        ' handling.
        ddStartFenster = "2"
        Form2.Fenster.Text = "2"
        hideMenus()
        ' When the Folder_Single_Click registry setting is 0, which is also the default, nothing
        ' more happens.
        If CDbl(GetSetting("Operation Center x64 Platform", "Settings", "Folder_Single_Click", 0)) = 0 Then Exit Sub

        If e.Button = MouseButtons.Left Then
            ' A left click enables Timer12 unless Timer33 is already running.
            If Timer33.Enabled = True Then Exit Sub
            Timer12.Enabled = True
        End If
    End Sub

    Private Sub ListView2_MouseLeave(sender As Object, e As EventArgs) Handles ListView2.MouseLeave
        On Error Resume Next
        ' Leaving the list clears playDragLeaveSound.
        playDragLeaveSound = 0
    End Sub

    Private Sub ListView2_MouseMove(sender As Object, e As MouseEventArgs) Handles ListView2.MouseMove
        On Error Resume Next
        ' A navigation container opened by keyboard stays visible; otherwise any mouse movement
        ' over the list hides it.
        If navOpenedByKey = 1 Then Exit Sub
        NavContainer.Visible = False
    End Sub

    Public Function JPEGenc(format As ImageFormat) As ImageCodecInfo
        On Error Resume Next

        ' Returns the first codec whose FormatID equals format.Guid, or Nothing when none matches.
        Dim encoders() As ImageCodecInfo = ImageCodecInfo.GetImageDecoders()
        Dim encoder As ImageCodecInfo
        For Each encoder In encoders
            If encoder.FormatID = format.Guid Then Return encoder
        Next encoder
        Return Nothing
    End Function

    Private Sub ListView2_MouseUp(sender As Object, e As MouseEventArgs) Handles ListView2.MouseUp
        On Error Resume Next

        ' A click that leaves nothing selected calls Quickview with an empty path for pane 2.
        If ListView2.SelectedItems.Count = 0 Then Quickview("", 2)
    End Sub

    Private Sub ListView2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListView2.SelectedIndexChanged
        On Error Resume Next
        ' Timer37 is stopped on every selection change, including keyboard-driven ones.
        Timer37.Enabled = False

        Dim exists As Integer = 0

        If scrollViaKeys = 1 Then
            ' displays the item in the preview window (tooltip) and "unhighlights" the item selected via keys
            ' at this moment, the source (2 or 1) cannot be determined, so this item could be delayed selected or same item could be displayed twice.
            ' we can only prevent showing a preview for a non-existent item
            GoTo 10
        End If

        ' The entry must exist as a directory or a file, or be "..". Otherwise the handler calls
        ' EinlesenLokal and returns without restarting Timer9.
        If My.Computer.FileSystem.DirectoryExists(Form2.Location_b.Text & ListView2.SelectedItems.Item(0).Text) Then
            exists = 1
        End If
        If My.Computer.FileSystem.FileExists(Form2.Location_b.Text & ListView2.SelectedItems.Item(0).Text) Then
            exists = 1
        End If
        If ListView2.SelectedItems.Item(0).Text = ".." Then
            exists = 1
        End If

        If exists = 0 Then
            EinlesenLokal()
            Exit Sub
        End If
10:
        ' Switching Enabled off and on restarts the interval, so a quick run of selection changes
        ' fires Timer9 only once, after the last change.
        Timer9.Enabled = False
        Timer9.Enabled = True
    End Sub



    Private Sub ListView1_MouseUp(sender As Object, e As MouseEventArgs) Handles ListView1.MouseUp
        On Error Resume Next
        ' A click that leaves nothing selected calls Quickview with an empty path for pane 1.
        If ListView1.SelectedItems.Count = 0 Then Quickview("", 1)
    End Sub

    Private Sub ListView1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListView1.SelectedIndexChanged
        On Error Resume Next
        Timer37.Enabled = False
        Dim exists As Integer = 0
        ' This mirrors the ListView2 handler but uses ListView1 and Form2.Location;
        ' keyboard-driven changes jump straight to the timer restart.
        If scrollViaKeys = 1 Then GoTo 10
        If My.Computer.FileSystem.DirectoryExists(Form2.Location.Text & ListView1.SelectedItems.Item(0).Text) Then
            exists = 1
        End If
        If My.Computer.FileSystem.FileExists(Form2.Location.Text & ListView1.SelectedItems.Item(0).Text) Then
            exists = 1
        End If
        If ListView1.SelectedItems.Item(0).Text = ".." Then
            exists = 1
        End If
        ' A listed entry that no longer exists on disk leads to EinlesenLokal instead of the
        ' Timer9 restart.
        If exists = 0 Then
            EinlesenLokal()
            Exit Sub
        End If
10:
        Timer9.Enabled = False
        Timer9.Enabled = True
    End Sub
End Class
