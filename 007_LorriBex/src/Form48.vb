''' <summary>
''' Delete progress: deletes the photos in Form4.Sammelkorb_work permanently together with their
''' thumbnail cache files, then trims the descriptions and reads the folder again.
''' </summary>
Public Class Form48

    ''' <summary>
    ''' Cancel flag, 0 or 1, set by Button2 or by an attempt to close during the loop; it is read
    ''' after each file.
    ''' </summary>
    Dim abbruch
    ''' <summary>
    ''' 1 while the delete loop runs, so FormClosing turns a close into a cancel; set to 0 before
    ''' the form closes itself.
    ''' </summary>
    Dim inside

    Sub initForm()
        On Error Resume Next
        WindowState = FormWindowState.Normal
        ' Both flags are reset on every open, so a cancel from the previous run does not carry
        ' over.
        abbruch = 0
        inside = 1
        If Form4.lang.Text = "1" Then
            Me.Text = "Delete"
            Label1.Text = "Deleting is being prepared..."
            Button2.Text = "Cancel"
        Else
            Me.Text = "Löschen"
            Label1.Text = "Löschen wird vorbereitet..."
        End If
        ProgressBar1.Value = 0
        If Form17.isOn.Text = "1" Then Me.BackColor = Form17.BackColor
        ' Deleting starts from the timer, so the form is already visible when work begins.
        Timer1.Enabled = True
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next
        Timer1.Enabled = False
        ' secPathCheck is skipped when Form4.Location holds search results instead of a folder.
        If Form4.Location.Text = "Suchergebnis" Then
        Else
            Form3.secPathCheck()
        End If
        Me.Cursor = Cursors.WaitCursor
        Form3.startExtSignals()
        Dim fehler = 0
        ' Maximum equals the file count, so Value i + 1 reaches it on the last file.
        ProgressBar1.Maximum = Form4.Sammelkorb_work.Items.Count
        For i = 0 To Form4.Sammelkorb_work.Items.Count - 1
            Dim datei As String = Form4.Sammelkorb_work.Items(i).ToString
            If Form4.lang.Text = "1" Then Label1.Text = "Deleting " & datei & "..." Else Label1.Text = "Lösche " & datei & "..."
            Refresh()
            ' Attributes are reset first so that read-only files can be deleted as well.
            IO.File.SetAttributes(datei, vbNormal)
            My.Computer.FileSystem.DeleteFile(datei)
            ' With On Error Resume Next a failed delete raises no error, so it is detected by the
            ' file still existing; the loop goes on with the next file.
            If IO.File.Exists(datei) Then fehler = 1
            ' The cached thumbnail is named after the full path with "\" and ":" turned into "-".
            Dim tn As String = Form4.Thumbnails.Text & datei.Replace("\", "-").Replace(":", "-")
            ' Example: C:\Fotos\a.jpg is looked up as Thumbnails & "C--Fotos-a.jpg".
            If IO.File.Exists(tn) Then My.Computer.FileSystem.DeleteFile(tn)
            If IO.File.Exists(tn & ".info") Then My.Computer.FileSystem.DeleteFile(tn & ".info")
            ProgressBar1.Value = i + 1
            ' DoEvents lets a Cancel click set abbruch; the file in progress is already deleted by
            ' then.
            Application.DoEvents()
            If abbruch = 1 Then Exit For
        Next
        Form3.trimDescr()
        Me.Cursor = Cursors.Arrow
        ' inside is cleared before Close, so FormClosing no longer cancels the close.
        inside = 0
        Me.Hide()
        ' A failed delete is reported ahead of a cancel. extSignalAuswertung gets 0 on failure and
        ' 1 on full success, and it is not called after a cancel.
        If fehler = 1 Then
            Form3.extSignalAuswertung(0)
            If Form4.lang.Text = "1" Then
                MsgBox("At least one file could not be deleted.", MsgBoxStyle.Critical, Me.Text)
            Else
                MsgBox("Mindestens eine Datei konnte nicht gelöscht werden.", MsgBoxStyle.Critical, Me.Text)
            End If
        ElseIf abbruch = 1 Then
            If Form4.lang.Text = "1" Then MsgBox("Cancelled by user.", MsgBoxStyle.Critical, Me.Text) Else MsgBox("Abbruch durch Nutzer.", MsgBoxStyle.Critical, Me.Text)
        Else
            Form3.extSignalAuswertung(1)
        End If
        ' The folder is read again in every case, so deleted files disappear from the list.
        Form3.EinlesenLokal()
        Form3.Activate()
        Me.Close()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        On Error Resume Next
        abbruch = 1
    End Sub

    Private Sub Form48_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next
        ' While deleting, closing becomes a cancel request.
        If inside = 1 Then
            abbruch = 1
            e.Cancel = True
        End If
    End Sub

End Class
