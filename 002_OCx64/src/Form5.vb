''' <summary>
''' Progress dialog for copy, move, duplicate and "pack in ZIP archive" (after 007 LorriBex Form15).
''' The caller fills Form2.DateiOps (folders end in "\") and Form2.DateiOpsZielpfad and sets the
''' title, which selects the mode. Folders are copied with everything below them.
''' </summary>
Public Class Form5

    ''' <summary>
    ''' Untyped flags. abbruch is 0 while running, 1 after a user cancel and 2 after a failed move.
    ''' inside is 1 while a run is active, and pause is 1 while paused.
    ''' </summary>
    Dim abbruch
    Dim inside
    Dim pause

    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        On Error Resume Next
        ' Switched off first so the whole run happens in a single tick; initForm enables it again.
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Form1.startExtSignals()

        Dim isMove As Boolean = (Me.Text = "Verschieben" Or Me.Text = "Move")
        Dim isDuplicate As Boolean = (Me.Text = "Duplizieren" Or Me.Text = "Duplicate")
        Dim isZip As Boolean = (Me.Text = "In ZIP-Archiv packen" Or Me.Text = "Pack in ZIP Archive")
        Dim isCopy As Boolean = Not (isMove Or isDuplicate Or isZip)

        Dim Zielpfad As String = Form2.DateiOpsZielpfad.Text
        If Microsoft.VisualBasic.Right(Zielpfad, 1) <> "\" Then Zielpfad = Zielpfad + "\"

        ' Digits-only stamp for the checksum list, handed to the helper as services_param2.
        Dim datePF As String = (DateString + TimeString).Replace("-", "").Replace(".", "").Replace(":", "")

        ' Pairs of source and target file. A folder is created in the target and every file
        ' below it is listed with its path relative to the folder.
        Dim quellen As New List(Of String), ziele As New List(Of String), ordner As New List(Of String)
        Dim error_abbruch = 0
        For i = 0 To Form2.DateiOps.Items.Count - 1
            Dim q As String = Form2.DateiOps.Items(i).ToString
            If My.Computer.FileSystem.DirectoryExists(q) Then
                If Microsoft.VisualBasic.Right(q, 1) <> "\" Then q = q + "\"
                Dim zielOrdner As String = Zielpfad + IO.Path.GetFileName(q.TrimEnd("\"c)) + "\"
                ' A folder cannot be copied or moved into itself.
                If LCase(Microsoft.VisualBasic.Left(zielOrdner, Len(q))) = LCase(q) Then
                    error_abbruch = 1
                    Continue For
                End If
                If isDuplicate And My.Computer.FileSystem.DirectoryExists(zielOrdner) Then zielOrdner = freierName(zielOrdner.TrimEnd("\"c), "") + "\"
                My.Computer.FileSystem.CreateDirectory(zielOrdner)
                ordner.Add(q)
                For Each d As String In IO.Directory.GetDirectories(q, "*", IO.SearchOption.AllDirectories)
                    My.Computer.FileSystem.CreateDirectory(zielOrdner + Mid(d, Len(q) + 1))
                Next
                For Each f As String In IO.Directory.GetFiles(q, "*", IO.SearchOption.AllDirectories)
                    quellen.Add(f)
                    ziele.Add(zielOrdner + Mid(f, Len(q) + 1))
                Next
            Else
                quellen.Add(q)
                ziele.Add(Zielpfad + IO.Path.GetFileName(q))
            End If
        Next

        ' Progress counts in units of 100000 bytes, as in the other progress dialogs.
        Dim Gesamtsize As Long = 0, aktuelleGroesse As Long = 0
        For Each q As String In quellen
            Gesamtsize += FileLen(q)
        Next
        ProgressBar1.Maximum = Gesamtsize \ 100000
        ProgressBar1.Value = 0

        Dim dateizahl = 5
        For i = 0 To quellen.Count - 1
            Dim q As String = quellen(i), z As String = ziele(i)
            Dim filesize As Long = FileLen(q)
            If Form2.lang.Text = "1" Then
                Label1.Text = IIf(isMove, "Moving ", IIf(isDuplicate, "Duplicating ", IIf(isZip, "Packing ", "Copying "))) + q + "..."
            Else
                Label1.Text = IIf(isMove, "Verschiebe ", IIf(isDuplicate, "Dupliziere ", IIf(isZip, "Packe ", "Kopiere "))) + q + "..."
            End If
            Label2.Text = (i + 1).ToString + " / " + quellen.Count.ToString
            Refresh()

            If My.Computer.FileSystem.FileExists(z) Then
                If LCase(z) = LCase(q) Or isDuplicate Then
                    ' A file copied onto itself becomes "name (n).ext", as a duplicate does.
                    Dim ext As String = IO.Path.GetExtension(z)
                    z = freierName(Microsoft.VisualBasic.Left(z, Len(z) - Len(ext)), ext)
                ElseIf dateizahl <> -99 Then
                    Me.Cursor = Cursors.Arrow
                    Dim returnval
                    If Form2.lang.Text = "1" Then
                        returnval = MsgBox("A file with the name " + Chr(34) + z + Chr(34) + " already exists. Do you want to overwrite it?", MsgBoxStyle.Question + MsgBoxStyle.YesNoCancel, "File already exists")
                    Else
                        returnval = MsgBox("Es existiert bereits eine Datei mit dem Namen " + Chr(34) + z + Chr(34) + ". Soll sie überschrieben werden?", MsgBoxStyle.Question + MsgBoxStyle.YesNoCancel, "Datei existiert bereits")
                    End If
                    Me.Cursor = Cursors.WaitCursor
                    If returnval = MsgBoxResult.Cancel Then
                        abbruch = 1
                        GoTo 20
                    End If
                    If returnval = MsgBoxResult.No Then GoTo 10
                    dateizahl += 1
                    ' After the third Yes the overwrite-all question comes up; Yes there
                    ' suppresses all further prompts for this run.
                    If dateizahl > 7 Then
                        dateizahl = 0
                        If Form2.lang.Text = "1" Then
                            returnval = MsgBox("Do you want to overwrite all other files?", MsgBoxStyle.Question + MsgBoxStyle.YesNoCancel, "File already exists")
                        Else
                            returnval = MsgBox("Sollen alle weiteren Dateien überschrieben werden?", MsgBoxStyle.Question + MsgBoxStyle.YesNoCancel, "Datei existiert bereits")
                        End If
                        If returnval = MsgBoxResult.Cancel Then
                            abbruch = 1
                            GoTo 20
                        End If
                        If returnval = MsgBoxResult.Yes Then dateizahl = -99
                    End If
                End If
                If My.Computer.FileSystem.FileExists(z) Then IO.File.SetAttributes(z, IO.FileAttributes.Normal)
            End If

            Err.Clear()
            If isMove Then
                ' Unlike a copy failure, a failed move ends the whole run with abbruch = 2.
                My.Computer.FileSystem.MoveFile(q, z, True)
                If Err.Number > 0 Then
                    abbruch = 2
                    GoTo 20
                End If
            Else
                My.Computer.FileSystem.CopyFile(q, z, True)
                If Err.Number > 0 Then
                    error_abbruch = 1
                ElseIf isCopy Or isDuplicate Then
                    ' Each copied pair is appended as two lines, source then destination.
                    FileOpen(11, Form2.WorkDir.Text + "~sha256_verify_" + datePF + ".tmp", OpenMode.Append)
                    PrintLine(11, q)
                    PrintLine(11, z)
                    FileClose(11)
                End If
            End If
10:
            aktuelleGroesse += filesize
            ProgressBar1.Value = Math.Min(ProgressBar1.Maximum, aktuelleGroesse \ 100000)
            My.Application.DoEvents()
            ' Busy wait that keeps the window responsive; Button1 or Button2 resets pause.
            If pause = 1 Then
                Do
                    My.Application.DoEvents()
                Loop Until pause = 0
            End If
            If abbruch = 1 Then GoTo 20
        Next

        ' A moved folder is removed once it is empty, deepest folders first.
        If isMove Then
            For Each q As String In ordner
                Dim unter As New List(Of String)(IO.Directory.GetDirectories(q, "*", IO.SearchOption.AllDirectories))
                unter.Reverse()
                For Each d As String In unter
                    My.Computer.FileSystem.DeleteDirectory(d, FileIO.DeleteDirectoryOption.ThrowIfDirectoryNonEmpty)
                Next
                My.Computer.FileSystem.DeleteDirectory(q, FileIO.DeleteDirectoryOption.ThrowIfDirectoryNonEmpty)
            Next
        End If

        ' The ZIP work folder is handed to OCCmpr.exe, which packs it into the archive chosen in
        ' Form60 (Settings/ZIP_Pfad, ZIP_Compr_Level) and empties it again.
        If isZip Then
            Shell(My.Application.Info.DirectoryPath & "\OCCmpr.exe /zip", AppWinStyle.NormalFocus, False)
        End If

        ProgressBar1.Value = ProgressBar1.Maximum
        If ProgressBar1.Maximum = 0 Then
            ProgressBar1.Maximum = 1
            ProgressBar1.Value = 1
        End If
20:
        Me.Cursor = Cursors.Arrow
        If abbruch = 0 Then Form1.extSignalAuswertung(1)
        If abbruch = 1 Then
            If Form2.lang.Text = "1" Then
                MsgBox("Cancelled by user.", MsgBoxStyle.Critical, Me.Text)
            Else
                MsgBox("Abbruch durch Nutzer.", MsgBoxStyle.Critical, Me.Text)
            End If
        End If
        If abbruch = 2 Then
            Form1.extSignalAuswertung(0)
            If Form2.lang.Text = "1" Then
                MsgBox("An error occurred. The process is aborted.", MsgBoxStyle.Critical, Me.Text)
            Else
                MsgBox("Es trat ein Fehler auf. Der Vorgang wurde abgebrochen.", MsgBoxStyle.Critical, Me.Text)
            End If
        End If
        If error_abbruch = 1 Then
            If Form2.lang.Text = "1" Then
                MsgBox("At least one object could not be processed.", MsgBoxStyle.Critical, Me.Text)
            Else
                MsgBox("Mindestens ein Objekt konnte nicht verarbeitet werden.", MsgBoxStyle.Critical, Me.Text)
            End If
        End If

        ' Lets the Close below pass FormClosing, which refuses to close while inside = 1.
        inside = 0
        Me.Hide()

        If isCopy Or isDuplicate Then
            If CheckBox1.Visible And CheckBox1.Checked Then
                ' The helper receives the list suffix through these settings.
                SaveSetting("Operation Center x64 Platform", "Settings", "Copy_SHA256_Check", 1)
                If abbruch = 0 And FileLen(Form2.WorkDir.Text + "~sha256_verify_" + datePF + ".tmp") > 0 Then
                    SaveSetting("Operation Center x64 Platform", "Temporary", "services_param", 2)
                    SaveSetting("Operation Center x64 Platform", "Temporary", "services_param2", datePF)
                    Shell(My.Application.Info.DirectoryPath + "\OC-all-CPUs-Ext.exe /services", AppWinStyle.NormalFocus)
                End If
            Else
                If CheckBox1.Visible Then DeleteSetting("Operation Center x64 Platform", "Settings", "Copy_SHA256_Check")
                My.Computer.FileSystem.DeleteFile(Form2.WorkDir.Text + "~sha256_verify_" + datePF + ".tmp")
            End If
        End If

        Form1.EinlesenLokal()
        Me.Close()
    End Sub

    ''' <summary>
    ''' First free name "basis (n)ext" from n = 2 that no file or folder uses.
    ''' </summary>
    Function freierName(basis As String, ext As String) As String
        On Error Resume Next
        For n = 2 To 99999
            freierName = basis + " (" + n.ToString + ")" + ext
            If Not My.Computer.FileSystem.FileExists(freierName) And Not My.Computer.FileSystem.DirectoryExists(freierName) Then Exit Function
        Next
    End Function

    ''' <summary>
    ''' The caller sets the title (the mode), Label1 and CheckBox1.Visible; the run starts with
    ''' Timer1 once the dialog shows.
    ''' </summary>
    Public Sub initForm()
        On Error Resume Next
        abbruch = 0
        inside = 1
        pause = 0
        ProgressBar1.Value = 0
        Label2.Text = ""
        If Form2.lang.Text = "1" Then
            Button2.Text = "Cancel"
            CheckBox1.Text = "Compare SHA256 checksums after completion"
        End If
        ' With no stored value, the default 0 leaves the box unchecked.
        CheckBox1.Checked = (GetSetting("Operation Center x64 Platform", "Settings", "Copy_SHA256_Check", 0) = 1)
        If Form64.isOn.Text = "1" Then
            Me.BackColor = Form64.BackColor
        End If
        Timer1.Enabled = True
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        On Error Resume Next
        abbruch = 1
        pause = 0
    End Sub

    Private Sub Form5_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next
        ' While a run is active, closing becomes a cancel request.
        If inside = 1 Then
            abbruch = 1
            pause = 0
            e.Cancel = True
        End If
    End Sub

    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        On Error Resume Next
        Timer2.Enabled = False
    End Sub

    ''' <summary>
    ''' Toggles pause with a "(paused)" suffix; the mode checks compare the plain titles, so the
    ''' suffix is removed again on resume.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        On Error Resume Next
        If pause = 1 Then
            pause = 0
            Me.Text = Me.Text.Replace(" (pausiert)", "").Replace(" (paused)", "")
        Else
            pause = 1
            If Form2.lang.Text = "1" Then Me.Text = Me.Text + " (paused)" Else Me.Text = Me.Text + " (pausiert)"
        End If
    End Sub

End Class
