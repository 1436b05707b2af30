''' <summary>
''' Copies the files selected in Form1's lists, in a progress window: upload from the local folder
''' to the server when the direction is 0, download into the local folder when it is 1. initForm
''' stores the direction, checks Form3's window fields and starts two one-shot timers. Timer1's tick
''' then runs the whole copy loop. Button1, Button2 and FormClosing only flip the shared abbruch,
''' pause and inside fields, which the loop polls between files. When the loop ends, the result goes
''' to Form1 as a signal, and the side that was written to is re-read.
''' </summary>
Public Class Form6
    ''' <summary>
    ''' Outcome state: 0 means running or finished normally, 1 means cancelled by the user, 2 means
    ''' at least one file failed.
    ''' </summary>
    Dim abbruch As Object
    ''' <summary>
    ''' Set from initForm's argument; 0 selects the upload branch and 1 the download branch.
    ''' </summary>
    Dim direction As Object
    ''' <summary>
    ''' Is 1 while the copy loop runs, so FormClosing can turn a close into a cancel request.
    ''' </summary>
    Dim inside As Object
    ''' <summary>
    ''' Is 1 while paused; the copy loop spins on DoEvents until it returns to 0.
    ''' </summary>
    Dim pause As Object
    ''' <summary>
    ''' Must be called before the form is used, because it resets the cancel and pause state and
    ''' arms the timer that starts the copy.
    ''' </summary>
    Public Sub initForm(p As Object)
        On Error Resume Next
        Me.WindowState = FormWindowState.Normal
        abbruch = 0
        pause = 0

        direction = p

        ' If the two Form3 fields differ, the program stops right after the message, so the copy
        ' is never started.
        If Form3.Fenster_Copy.Text = Form3.Fenster.Text Then
        Else
            If Form3.lang.Text = "1" Then
                MsgBox("An error occurred. Operation Center must be closed as a precaution.", MsgBoxStyle.Critical, Me.Text)
            Else
                MsgBox("Es trat ein Fehler auf. Operation Center muss sicherheitshalber beendet werden.", MsgBoxStyle.Critical, Me.Text)
            End If
            End
            System.Windows.Forms.Application.Exit()
            Exit Sub
        End If

        If Form3.lang.Text = "1" Then
            Me.Text = "Copy"
            Me.Button2.Text = "Cancel"
        End If
        ' Takes Form10's back colour only when its isOn field reads "1".
        If Form10.isOn.Text = "1" Then
            Me.BackColor = Form10.BackColor
        End If
        ' The work is started from timers rather than run here, so initForm returns and the form
        ' can paint first.
        Timer3.Enabled = True
        Timer1.Enabled = True
    End Sub
    ''' <summary>
    ''' One-shot: it disables itself, then moves focus to focusPanel once the form is shown.
    ''' </summary>
    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        On Error Resume Next
        Timer3.Enabled = False
        focusPanel.Focus()
    End Sub
    ''' <summary>
    ''' Runs once, since the timer is disabled at once, and performs the whole copy, then closes the
    ''' form.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        On Error Resume Next
        Timer1.Enabled = False
        Form1.secPathCheck()
        ' Repeats the window check from initForm after secPathCheck and ends the program if the
        ' fields no longer match.
        If Form3.Fenster_Copy.Text = Form3.Fenster.Text Then
        Else
            End
        End If

        inside = 1

        Dim curFileSize As Integer
        Dim fsize As Integer
        Dim Fehler As Integer
        Dim counter As Integer
        Dim mbox As Object
        Dim mboxbutton As Integer

        Dim LVi As Integer
        Dim fcount As Long
        Dim tmpFile As String

        fcount = 0

        ' Counts overwrite confirmations: starting at 5, the third Yes takes it past 7 and
        ' triggers the overwrite-all question. After a reset to 0, eight more Yes answers are
        ' needed. The value -99 means overwrite all without asking.
        mboxbutton = 5

        Fehler = 0
3:      Form1.startExtSignals()
        ' The total size is scaled to units of 100000 bytes. For example, files of 250000 and
        ' 150000 bytes give a maximum of 4, and the bar reads 2 after the first file and 4 after
        ' the second.
        If direction = 0 Then 'Nach Server
            fsize = 0
            curFileSize = 0
            For LVi = 0 To Form1.ListView1.SelectedItems.Count - 1
                curFileSize = curFileSize + FileLen(Form3.locationLocal.Text & Form1.ListView1.SelectedItems.Item(LVi).Text)
            Next LVi

            ProgressBar1.Maximum = curFileSize \ 100000
            ProgressBar1.Value = 0

            For LVi = 0 To Form1.ListView1.SelectedItems.Count - 1
                fsize = FileLen(Form3.locationLocal.Text & Form1.ListView1.SelectedItems.Item(LVi).Text)
                If Form3.lang.Text = "1" Then
                    Label1.Text = "Copying " & Form1.ListView1.SelectedItems.Item(LVi).Text & " to " & Form3.locationServer.Text & "..."
                Else
                    Label1.Text = "Kopiere " & Form1.ListView1.SelectedItems.Item(LVi).Text & " nach " & Form3.locationServer.Text & "..."
                End If
                Me.Refresh()
                ' A name clash is detected by a case-insensitive match against the names in
                ' ListView2, not by asking the server.
                If mboxbutton = -99 Then
                Else
                    counter = 0
                    For lvi2 = 0 To Form1.ListView2.Items.Count - 1
                        If LCase(Form1.ListView2.Items.Item(lvi2).Text) = LCase(Form1.ListView1.SelectedItems.Item(LVi).Text) Then
                            counter = 1
                            Exit For
                        End If
                    Next lvi2
                    If counter = 1 Then
                        If Form3.lang.Text = "1" Then
                            mbox = MsgBox("A file with the name """ & Form3.locationServer.Text & Form1.ListView1.SelectedItems.Item(LVi).Text & """ already exists. Do you want to overwrite it?", MsgBoxStyle.Question Or MsgBoxStyle.YesNoCancel, "File already exists")
                        Else
                            mbox = MsgBox("Es existiert bereits eine Datei mit dem Namen """ & Form3.locationServer.Text & Form1.ListView1.SelectedItems.Item(LVi).Text & """. Soll sie überschrieben werden?", MsgBoxStyle.Question Or MsgBoxStyle.YesNoCancel, "Datei existiert bereits")
                        End If
                        ' No skips the upload, but the file's size is still added at label 12, so
                        ' the bar keeps in step.
                        If mbox = MsgBoxResult.No Then GoTo 12
                        If mbox = MsgBoxResult.Cancel Then
                            abbruch = 1
                            GoTo 20
                        End If
                        mboxbutton = mboxbutton + 1
                        If mboxbutton > 7 Then
                            mboxbutton = 0
                            If Form3.lang.Text = "1" Then
                                mbox = MsgBox("Do you want to overwrite all other files?", MsgBoxStyle.Question Or MsgBoxStyle.YesNoCancel, "File already exists")
                            Else
                                mbox = MsgBox("Sollen alle weiteren Dateien überschrieben werden?", MsgBoxStyle.Question Or MsgBoxStyle.YesNoCancel, "Datei existiert bereits")
                            End If
                            If mbox = MsgBoxResult.No Then GoTo 12
                            If mbox = MsgBoxResult.Cancel Then
                                abbruch = 1
                                GoTo 20
                            End If
                            mboxbutton = -99
                        End If
                    End If
                End If
                ' Clearing first makes Err reflect only the upload, since On Error Resume Next
                ' lets every failure pass silently.
                Err.Clear()
                My.Computer.Network.UploadFile(Form3.locationLocal.Text & Form1.ListView1.SelectedItems.Item(LVi).Text, Form2.ComboBox1.Text & Form3.locationServer.Text & Form1.ListView1.SelectedItems.Item(LVi).Text, Form2.TextBox2.Text, Form2.TextBox4.Text)
                If Err.Number > 0 Then
                    Fehler = 1
                End If
12:             fcount = fcount + fsize
                ProgressBar1.Value = fcount \ 100000
                My.Application.DoEvents()
                ' Pausing blocks here between files, never inside a transfer. Button1, Button2 or
                ' closing the form releases it by setting pause to 0.
                If pause = 1 Then
                    Do
                        My.Application.DoEvents()
                    Loop While pause <> 0
                End If
                If abbruch = 1 Then GoTo 20
            Next LVi
        End If
        If direction = 1 Then 'Nach Lokal
            ' The download bar counts files, not bytes. With three selected files the maximum is
            ' 2, and the value is set to the index 0, 1, 2 at label 11.
            ProgressBar1.Maximum = Form1.ListView2.SelectedItems.Count - 1
            ProgressBar1.Value = 0
            For LVi = 0 To Form1.ListView2.SelectedItems.Count - 1
                If Form3.lang.Text = "1" Then
                    Label1.Text = "Copying " & Form3.locationServer.Text & Form1.ListView2.SelectedItems.Item(LVi).Text & " to " & Form3.locationLocal.Text & "..."
                Else
                    Label1.Text = "Kopiere " & Form3.locationServer.Text & Form1.ListView2.SelectedItems.Item(LVi).Text & " nach " & Form3.locationLocal.Text & "..."
                End If
                Me.Refresh()
                ' A name that resolves outside the local folder, for example one containing "..\",
                ' is not copied and counts as an error.
                If Not IsInsideLocalFolder(Form1.ListView2.SelectedItems.Item(LVi).Text) Then
                    Fehler = 1
                    GoTo 11
                End If
                If mboxbutton = -99 Then
                ElseIf My.Computer.FileSystem.FileExists(Form3.locationLocal.Text & Form1.ListView2.SelectedItems.Item(LVi).Text) Then
                    If Form3.lang.Text = "1" Then
                        mbox = MsgBox("A file with the name """ & Form3.locationLocal.Text & Form1.ListView2.SelectedItems.Item(LVi).Text & """ already exists. Do you want to overwrite it?", MsgBoxStyle.Question Or MsgBoxStyle.YesNoCancel, "File already exists")
                    Else
                        mbox = MsgBox("Es existiert bereits eine Datei mit dem Namen """ & Form3.locationLocal.Text & Form1.ListView2.SelectedItems.Item(LVi).Text & """. Soll sie überschrieben werden?", MsgBoxStyle.Question Or MsgBoxStyle.YesNoCancel, "Datei existiert bereits")
                    End If
                    If mbox = MsgBoxResult.No Then GoTo 11
                    If mbox = MsgBoxResult.Cancel Then
                        abbruch = 1
                        GoTo 20
                    End If
                    mboxbutton = mboxbutton + 1
                    If mboxbutton > 7 Then
                        mboxbutton = 0
                        If Form3.lang.Text = "1" Then
                            mbox = MsgBox("Do you want to overwrite all other files?", MsgBoxStyle.Question Or MsgBoxStyle.YesNoCancel, "File already exists")
                        Else
                            mbox = MsgBox("Sollen alle weiteren Dateien überschrieben werden?", MsgBoxStyle.Question Or MsgBoxStyle.YesNoCancel, "Datei existiert bereits")
                        End If
                        If mbox = MsgBoxResult.No Then GoTo 11
                        If mbox = MsgBoxResult.Cancel Then
                            abbruch = 1
                            GoTo 20
                        End If
                        mboxbutton = -99
                    End If
                End If
                ' The download goes to a temporary file first and replaces the local file only
                ' once it has arrived; a missing local file does not count as a failure.
                Err.Clear()
                ' GetTempFileName creates an empty file, which is deleted so DownloadFile, called
                ' without overwrite, can create it.
                tmpFile = System.IO.Path.GetTempFileName()
                My.Computer.FileSystem.DeleteFile(tmpFile)
                Err.Clear()
                My.Computer.Network.DownloadFile(Form2.ComboBox1.Text & Form3.locationServer.Text & Form1.ListView2.SelectedItems.Item(LVi).Text, tmpFile, Form2.TextBox2.Text, Form2.TextBox4.Text)
                If Err.Number > 0 Then
                    Fehler = 1
                Else
                    ' Clears attributes such as read-only so the overwriting move can replace the
                    ' file.
                    SetAttr(Form3.locationLocal.Text & Form1.ListView2.SelectedItems.Item(LVi).Text, FileAttribute.Normal)
                    Err.Clear()
                    My.Computer.FileSystem.MoveFile(tmpFile, Form3.locationLocal.Text & Form1.ListView2.SelectedItems.Item(LVi).Text, True)
                    If Err.Number > 0 Then Fehler = 1
                End If
                ' Removes the temporary file when the move did not happen; after a successful
                ' move, the failing delete is ignored.
                My.Computer.FileSystem.DeleteFile(tmpFile)
11:             ProgressBar1.Value = LVi
                My.Application.DoEvents()
                If pause = 1 Then
                    Do
                        My.Application.DoEvents()
                    Loop While pause <> 0
                End If
                If abbruch = 1 Then GoTo 20
            Next LVi
        End If
        ' A single-file download leaves the maximum at 0, so it is raised to 1 and filled to show
        ' completion.
        ProgressBar1.Value = ProgressBar1.Maximum
        If ProgressBar1.Maximum = 0 Then
            ProgressBar1.Maximum = 1
            ProgressBar1.Value = 1
        End If

        ' Spins on DoEvents until Timer2's tick disables it, keeping the window responsive during
        ' the pause.
        Timer2.Enabled = True 'ca. 500ms warten
        Do
            System.Windows.Forms.Application.DoEvents()
        Loop While Timer2.Enabled
        abbruch = 0
20:     If Fehler = 1 Then abbruch = 2
        inside = 0
        If abbruch = 1 Then
            If Form3.lang.Text = "1" Then
                MsgBox("Cancelled by user.", MsgBoxStyle.Critical, Me.Text)
            Else
                MsgBox("Abbruch durch Nutzer.", MsgBoxStyle.Critical, Me.Text)
            End If
        End If
        ' Form1 gets signal 1 on success and 0 on failure. A plain cancel sends neither.
        If abbruch = 0 Then
            Form1.extSignalAuswertung(1)
        End If
        If abbruch = 2 Then
            Form1.extSignalAuswertung(0)
            If Form3.lang.Text = "1" Then
                MsgBox("At least one file could not be copied.", MsgBoxStyle.Critical, "Copy")
            Else
                MsgBox("Mindestens eine Datei konnte nicht kopiert werden.", MsgBoxStyle.Critical, "Kopieren")
            End If
        End If
        ' Re-reads whichever side was written to: the local list after a download, the server list
        ' after an upload.
        If direction = 1 Then
            Form1.EinlesenLokal()
        Else
            Form1.EinlesenServer()
        End If
        Me.Close()
    End Sub

    ''' <summary>
    ''' Resolves both the base folder and the target to full paths and requires the target to lie
    ''' strictly below the base. Any exception while building the paths gives False.
    ''' </summary>
    Private Function IsInsideLocalFolder(name As String) As Boolean
        Try
            ' The appended "_" makes GetDirectoryName return the folder named by locationLocal
            ' when that text ends in a separator.
            Dim baseDir As String = System.IO.Path.GetDirectoryName(System.IO.Path.GetFullPath(Form3.locationLocal.Text & "_"))
            If Not baseDir.EndsWith(System.IO.Path.DirectorySeparatorChar) Then baseDir &= System.IO.Path.DirectorySeparatorChar
            Dim target As String = System.IO.Path.GetFullPath(Form3.locationLocal.Text & name)
            ' The length test rejects a name that resolves to the base folder itself. The
            ' comparison ignores case.
            Return target.Length > baseDir.Length AndAlso target.StartsWith(baseDir, StringComparison.OrdinalIgnoreCase)
        Catch
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Closing during a copy is refused and turned into a cancel request. The loop then reaches its
    ''' own Me.Close with inside at 0, and that close succeeds.
    ''' </summary>
    Private Sub Form6_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        On Error Resume Next
        If inside = 1 Then
            abbruch = 1
            pause = 0
            e.Cancel = True
        End If
    End Sub
    ''' <summary>
    ''' Toggles the pause and tags the title; only the exact German or English titles are rewritten.
    ''' </summary>
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        On Error Resume Next
        If pause = 1 Then
            pause = 0
            If Me.Text = "Kopieren (pausiert)" Then Me.Text = "Kopieren"
            If Me.Text = "Copy (paused)" Then Me.Text = "Copy"
        Else
            pause = 1
            If Me.Text = "Kopieren" Then Me.Text = "Kopieren (pausiert)"
            If Me.Text = "Copy" Then Me.Text = "Copy (paused)"
        End If
    End Sub
    ''' <summary>
    ''' Cancel also clears pause so a paused loop can exit. Clearing inside lets a later close go
    ''' through at once.
    ''' </summary>
    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        On Error Resume Next
        abbruch = 1
        pause = 0
        inside = 0
    End Sub
    Private Sub Timer2_Tick(sender As System.Object, e As System.EventArgs) Handles Timer2.Tick
        On Error Resume Next
        Timer2.Enabled = False
    End Sub
    Private Sub Form6_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
    ''' <summary>
    ''' Mirrors this window's minimized or normal state onto Form1.
    ''' </summary>
    Private Sub Form6_ResizeEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ResizeEnd
        On Error Resume Next
        If Me.WindowState = FormWindowState.Minimized Then
            Form1.WindowState = FormWindowState.Minimized
        Else
            Form1.WindowState = FormWindowState.Normal
        End If
        Application.DoEvents()
    End Sub
    ''' <summary>
    ''' Any move also runs the resize handler, so the state is mirrored without waiting for a
    ''' resize.
    ''' </summary>
    Private Sub Form6_Move(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Move
        On Error Resume Next
        Form6_ResizeEnd(Me, e)
    End Sub
End Class
