''' <summary>
''' Secure delete. Form1.SicherLöschen fills Form2.DateiOps (files only), Form2.DateiOpsZielpfad and
''' Label1. Yes overwrites each file with zeros, then with random bytes, and deletes it.
''' </summary>
Public Class Form48
    ''' <summary>
    ''' Set to 1 by No or by closing during a run. Button1's loop checks it after each file.
    ''' </summary>
    Dim abbruch As Integer = 0
    ''' <summary>
    ''' Set to 1 while Button1 overwrites files. It decides whether No and closing cancel the run or
    ''' close the form.
    ''' </summary>
    Dim inside As Integer = 0

    Public Sub initForm()
        On Error Resume Next
        ' Both flags are reset so that a cancel request left from an earlier run cannot stop the
        ' next one.
        abbruch = 0
        inside = 0
        ProgressBar1.Value = 0
        ListBox1.Visible = False
        ' Collapsed height that hides ListBox1 until LinkLabel2 expands the form.
        Me.ClientSize = New Size(Me.ClientSize.Width, 170)
        Button1.Enabled = True
        If Form2.lang.Text = "1" Then
            Me.Text = "Secure Delete"
            Button1.Text = "Yes"
            Button2.Text = "No"
            LinkLabel2.Text = "Show list"
        Else
            Me.Text = "Sicher löschen"
        End If
        If Form64.isOn.Text = "1" Then
            Me.BackColor = Form64.BackColor
            LinkLabel2.LinkColor = Color.FromArgb(224, 224, 255)
        End If
    End Sub

    ''' <summary>
    ''' Overwrites the whole file twice in place (zeros, then random bytes), flushing each pass to
    ''' the disk, and then deletes it. Returns False when a step fails.
    ''' </summary>
    Function ueberschreibenUndLoeschen(p As String) As Boolean
        Try
            ' A read-only attribute would make opening the file for writing fail.
            IO.File.SetAttributes(p, IO.FileAttributes.Normal)
            ' Read before opening so each pass writes exactly the original size, e.g. 150000 bytes
            ' as 65536 + 65536 + 18928.
            Dim laenge As Long = New IO.FileInfo(p).Length
            Dim puffer(65535) As Byte
            Dim zufall As New Random()
            ' FileShare.None keeps other processes out during the passes. A file open elsewhere
            ' makes this throw, so the function returns False.
            Using fs As New IO.FileStream(p, IO.FileMode.Open, IO.FileAccess.Write, IO.FileShare.None)
                For durchgang = 1 To 2
                    ' Back to the start so the second pass covers the same bytes instead of
                    ' extending the file.
                    fs.Position = 0
                    Dim rest As Long = laenge
                    Do While rest > 0
                        If durchgang = 1 Then Array.Clear(puffer, 0, puffer.Length) Else zufall.NextBytes(puffer)
                        Dim n As Integer = CInt(Math.Min(rest, puffer.Length))
                        fs.Write(puffer, 0, n)
                        rest -= n
                    Loop
                    ' Flush(True) pushes the pass through to the disk before the next pass begins.
                    fs.Flush(True)
                Next
            End Using
            IO.File.Delete(p)
            Return True
        Catch
            Return False
        End Try
    End Function

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        inside = 1
        Button1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Dim fehler As Integer = 0
        ' Max keeps the maximum at least 1 for an empty list. Skipped entries advance the bar too,
        ' so it reaches the end.
        ProgressBar1.Maximum = Math.Max(1, Form2.DateiOps.Items.Count)
        For i = 0 To Form2.DateiOps.Items.Count - 1
            Dim p As String = Form2.DateiOps.Items(i).ToString
            ' Only files in the folder the confirmation was asked for are touched.
            If LCase(Microsoft.VisualBasic.Left(p, Len(Form2.DateiOpsZielpfad.Text))) = LCase(Form2.DateiOpsZielpfad.Text) And My.Computer.FileSystem.FileExists(p) Then
                If Form2.lang.Text = "1" Then Label1.Text = "Secure deleting " & p & "..." Else Label1.Text = "Lösche sicher " & p & "..."
                ' Repaints now, since the window only handles messages at DoEvents.
                Label1.Refresh()
                If Not ueberschreibenUndLoeschen(p) Then fehler = 1
            End If
            ProgressBar1.Value = i + 1
            My.Application.DoEvents()
            ' A cancel waits for the current file to finish, and later entries are left untouched.
            If abbruch = 1 Then Exit For
        Next
        Me.Cursor = Cursors.Arrow
        inside = 0
        If fehler = 1 Then
            If Form2.lang.Text = "1" Then
                MsgBox("At least one file could not be secure deleted.", MsgBoxStyle.Critical, Me.Text)
            Else
                MsgBox("Mindestens eine Datei konnte nicht sicher gelöscht werden.", MsgBoxStyle.Critical, Me.Text)
            End If
        End If
        LinkLabel2.Visible = False
        Me.Close()
        Form1.EinlesenLokal()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        On Error Resume Next
        If inside = 1 Then
            abbruch = 1
            Exit Sub
        End If
        LinkLabel2.Visible = False
        Me.Close()
    End Sub

    ''' <summary>
    ''' Form1 starts Timer1 before ShowDialog; the first tick puts the focus on No.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next
        Timer1.Enabled = False
        Button2.Focus()
    End Sub

    Private Sub LinkLabel2_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        On Error Resume Next
        ListBox1.Items.Clear()
        For Each it As Object In Form2.DateiOps.Items
            ListBox1.Items.Add(it.ToString)
        Next
        ListBox1.Visible = True
        Me.ClientSize = New Size(Me.ClientSize.Width, ListBox1.Bottom + 12)
        LinkLabel2.Visible = False
    End Sub

    Private Sub Form48_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next
        ' While files are overwritten, closing becomes a cancel request.
        If inside = 1 Then
            abbruch = 1
            ' The form stays open. Button1 closes it itself once the loop ends and inside is back
            ' to 0.
            e.Cancel = True
        End If
    End Sub

End Class
