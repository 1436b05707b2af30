' Copies, duplicates or moves every path in Form4's Sammelkorb_work list, showing per-file
' progress and allowing pause and cancel. initForm picks the mode by setting the window title,
' resets the shared abbruch, inside and pause flags, and starts Timer1. Timer1's tick then does
' the whole run in one pass. It pumps messages between files, so Button1 (pause), Button2 (cancel)
' and closing the window can change those flags mid-run. Copies are also logged as source/target
' line pairs in a time-stamped list in WorkDir, which is handed to an external program for a
' SHA256 check when the check box is ticked. Thumbnail cache entries for changed paths are deleted
' along the way.
Imports Microsoft.VisualBasic.FileIO
Public Class Form15

    ''' <summary>
    ''' Folder under My Documents that holds the checksum lists; it ends in a backslash, so file
    ''' names are appended directly.
    ''' </summary>
    Dim WorkDir As String = SpecialDirectories.MyDocuments + "\Operation Center x64 Platform\User\"

    ''' <summary>
    ''' 0 means running or finished normally, 1 means cancelled by the user (Button2, closing the
    ''' window, or Cancel in an overwrite prompt), and 2 means a move failed; Timer1_Tick jumps to
    ''' label 20 on 1 or 2.
    ''' </summary>
    Dim abbruch
    ''' <summary>
    ''' 1 from initForm until the end of the run; while it is 1, FormClosing turns a close request
    ''' into a cancel.
    ''' </summary>
    Dim inside
    ''' <summary>
    ''' 1 while Button1 has paused the run; Timer1_Tick waits on DoEvents after each file until it
    ''' is 0 again.
    ''' </summary>
    Dim pause

    ''' <summary>
    ''' Does the whole operation once. Timer1 is switched off first so the tick cannot fire again
    ''' while DoEvents pumps messages. Every runtime error is passed over by On Error Resume Next,
    ''' so failures are seen only where Err.Number is read.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Dim jav
        Dim newfilename As String

        On Error Resume Next

        Timer1.Enabled = False

        If Form4.Location.Text = "Suchergebnis" Then
            'lösche keinen Pfad
        Else
            Form3.secPathCheck()
        End If

        Me.Cursor = Cursors.WaitCursor

        Dim Zielpfad As String = Form3.FolderBrowserDialog1.SelectedPath
        ' Guarantees a trailing backslash, e.g. "D:\Out" becomes "D:\Out\", so a bare file name
        ' can be appended to form the target path.
        If Microsoft.VisualBasic.Right(Zielpfad, 1) = "\" Then
        Else
            Zielpfad = Zielpfad + "\"
        End If

        Call Form3.startExtSignals()

        'Altes temp.Prüfsummen-Paar löschen
        My.Computer.FileSystem.DeleteFile(WorkDir + "~sha256_verify.tmp")

        'Temp. Prüfsummen-Paar für eventuellen Vergleich schreiben
        Dim datePF = DateString + TimeString
        datePF = datePF.Replace("-", "")
        datePF = datePF.Replace(".", "")
        datePF = datePF.Replace(":", "")

        ProgressBar1.Maximum = Form4.Sammelkorb_work.Items.Count - 1

        Dim dateizahl = 5

        Dim error_abbruch = 0

        Dim dateipfadTemp As String
        Dim filesize As Long = 0
        Dim Gesamtsize As Long = 0
        Dim aktuelleGroesse As Long = 0

        ' The sizes are totalled first so the progress bar advances by bytes rather than by file
        ' count.
        For ija = 0 To Form4.Sammelkorb_work.Items.Count - 1
            Gesamtsize += FileLen(Form4.Sammelkorb_work.Items(ija).ToString)
        Next

        ' One bar step is 100000 bytes: files of 250000 and 50000 bytes give Maximum 3, Value 2
        ' after the first file and 3 after the second; the running sum never exceeds the total, so
        ' Value stays within Maximum.
        ProgressBar1.Maximum = Gesamtsize \ 100000
        ProgressBar1.Value = 0

        If Me.Text = "Duplizieren" Or Me.Text = "Duplicate" Then
            For i = 0 To Form4.Sammelkorb_work.Items.Count - 1

                filesize = FileLen(Form4.Sammelkorb_work.Items(i).ToString)


                If Form4.lang.Text = "1" Then
                    Label1.Text = "Duplicating " + _
                              Form4.Sammelkorb_work.Items(i).ToString + "..."
                Else
                    Label1.Text = "Dupliziere " + _
                              Form4.Sammelkorb_work.Items(i).ToString + "..."
                End If
                Refresh()

                Dim duplicateline As String = ""
                duplicateline = Form4.Sammelkorb_work.Items(i).ToString()
                'flag, ob etwas dupliziert wird
                Dim flag_duplicate = 0
                Dim tx_pos2 = 1
                Dim fname, ext As String
                Dim tempint

                ' Only names with "(" after their first character are searched for a " (n)"
                ' suffix; otherwise flag_duplicate stays 0 and the number scan is skipped.
                If (InStr(1, duplicateline, "(") > 1) Then
                    '=0, wenn keine Zahlenklammer vorhanden

                    For tx_pos2 = Len(duplicateline) To 1 Step -1
                        If Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(duplicateline, tx_pos2), 1) = "\" Then
                            Exit For
                        End If
                    Next

                    ' Str(jav) puts a leading blank before a positive number, e.g. " 3"; Right
                    ' with Len - 1 strips it to "3", giving the pattern " (3)". Numbers are tried
                    ' from 2 upward and the first hit wins, leaving jav at that number for the
                    ' stripping below; for "b (2) (5).jpg" that is 2, which does not end the base
                    ' name, so nothing is stripped.
                    For jav = 2 To 99999
                        'es wird bei dem zuletzt gefundenen Zeichen "\" gestartet
                        Dim tx_pos1 = 0
                        tx_pos1 = InStr(tx_pos2, " " + duplicateline, " (" + Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Str(jav), Microsoft.VisualBasic.Len(Microsoft.VisualBasic.Str(jav)) - 1) + ")")

                        If tx_pos1 > 0 Then
                            flag_duplicate = 1
                            Exit For
                        End If

                    Next
                End If
2:
                ' Splits at the last dot: for "C:\Pics\b (3).jpg", fname becomes "C:\Pics\b (3)"
                ' and ext becomes "jpg" before the suffix is cut.
                fname = duplicateline
                ext = ""

                For tx_pos2 = Len(duplicateline) To 1 Step -1
                    If Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(duplicateline, tx_pos2), 1) = "." Then
                        fname = Microsoft.VisualBasic.Left(duplicateline, tx_pos2 - 1)
                        If flag_duplicate = 1 AndAlso fname.EndsWith(" (" + Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Str(jav), Microsoft.VisualBasic.Len(Microsoft.VisualBasic.Str(jav)) - 1) + ")") Then
                            ' Cuts the found " (n)" off the end of the base name, so a duplicate
                            ' of "b (3).jpg" is numbered from "b" rather than becoming "b (3)
                            ' (2)". This is only done when the suffix sits directly before the extension.
                            fname = Microsoft.VisualBasic.Left(fname, Microsoft.VisualBasic.Len(fname) - Microsoft.VisualBasic.Len(" (" + Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Str(jav), Microsoft.VisualBasic.Len(Microsoft.VisualBasic.Str(jav)) - 1) + ")"))
                        End If
                        ext = Microsoft.VisualBasic.Right(duplicateline, Microsoft.VisualBasic.Len(duplicateline) - tx_pos2)
                        GoTo gefunden
                    End If
                Next

                ' With no dot at all, the whole path is the base name and a trailing " (n)" is
                ' stripped from it in the same way.
                If flag_duplicate = 1 AndAlso fname.EndsWith(" (" + Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Str(jav), Microsoft.VisualBasic.Len(Microsoft.VisualBasic.Str(jav)) - 1) + ")") Then
                    fname = Microsoft.VisualBasic.Left(fname, Microsoft.VisualBasic.Len(fname) - Microsoft.VisualBasic.Len(" (" + Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Str(jav), Microsoft.VisualBasic.Len(Microsoft.VisualBasic.Str(jav)) - 1) + ")"))
                Else
                    jav = 2
                End If
gefunden:
3:
                ' Tries "<base> (2).<ext>", "<base> (3).<ext>" and so on, and takes the first name
                ' that is used by neither a file nor a folder; for the example above that is
                ' "C:\Pics\b (2).jpg" if it is free. When there is no extension, no dot is added.
                newfilename = ""
                For jav = 2 To 100000
                    ' If every number from 2 through 99999 is taken, the user is told, and End
                    ' stops the whole process at once.
                    If jav > 99999 Then
                        'niemals erreichen!
                        If Form4.lang.Text = "1" Then
                            MsgBox("An error occurred. Operation Center must be closed as a precaution.", MsgBoxStyle.Critical, Me.Text)
                        Else
                            MsgBox("Es trat ein Fehler auf. Operation Center muss sicherheitshalber beendet werden.", MsgBoxStyle.Critical, Me.Text)
                        End If
                        End
                        Application.Exit()
                        Exit Sub
                    End If
                    newfilename = fname + " (" + Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Str(jav), Microsoft.VisualBasic.Len(Microsoft.VisualBasic.Str(jav)) - 1) + ")"
                    If Microsoft.VisualBasic.Len(ext) > 0 Then newfilename = newfilename + "." + ext

                    tempint = 0
                    If My.Computer.FileSystem.FileExists(newfilename) Then tempint = 1
                    If My.Computer.FileSystem.DirectoryExists(newfilename) Then tempint = 1

                    If tempint = 0 Then Exit For
                Next

                ' Clearing Err first makes Err.Number reflect only this copy. A failure just marks
                ' error_abbruch, and the loop goes on with the next file.
                Err.Clear()
                FileSystem.CopyFile(Form4.Sammelkorb_work.Items(i).ToString(), newfilename)

                If Err.Number > 0 Then error_abbruch = 1

                ' Progress moves by this file's size whether or not the copy succeeded.
                aktuelleGroesse += filesize

                ProgressBar1.Value = aktuelleGroesse \ 100000

                My.Application.DoEvents()

                ' Keeps the window responsive while paused. Button2 also sets pause to 0, so a
                ' cancel ends this wait and the abbruch test below jumps to the end.
                If pause = 1 Then
                    Do 'Loop: >> Programm hält an
                        My.Application.DoEvents()
                    Loop Until pause = 0 'Break: >> Programm geht weiter oder zu Abbruch (danach)
                End If

                If abbruch = 1 Then GoTo 20

            Next

        Else 'Nicht Duplizieren


            For i = 0 To Form4.Sammelkorb_work.Items.Count - 1

                filesize = FileLen(Form4.Sammelkorb_work.Items(i).ToString)

                If (Me.Text = "Verschieben" Or Me.Text = "Move") Then
                    If Form4.lang.Text = "1" Then
                        Label1.Text = "Moving " + _
                                  Form4.Sammelkorb_work.Items(i).ToString + " to " + Zielpfad + "..."
                    Else
                        Label1.Text = "Verschiebe " + _
                                  Form4.Sammelkorb_work.Items(i).ToString + " nach " + Zielpfad + "..."
                    End If
                Else
                    If Form4.lang.Text = "1" Then
                        Label1.Text = "Copying " + _
                                  Form4.Sammelkorb_work.Items(i).ToString + " to " + Zielpfad + "..."
                    Else
                        Label1.Text = "Kopiere " + _
                                  Form4.Sammelkorb_work.Items(i).ToString + " nach " + Zielpfad + "..."
                    End If
                End If

                Refresh()

                dateipfadTemp = ""
                ' Keeps what follows the last backslash, e.g. "C:\Pics\a.jpg" gives "a.jpg", so
                ' the target is Zielpfad + "a.jpg".
                For k = Len(Form4.Sammelkorb_work.Items(i).ToString) To 1 Step -1
                    If Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form4.Sammelkorb_work.Items(i).ToString(), k), 1) = "\" Then
                        dateipfadTemp = Microsoft.VisualBasic.Right(Form4.Sammelkorb_work.Items(i).ToString(), Microsoft.VisualBasic.Len(Form4.Sammelkorb_work.Items(i).ToString) - k)
                        Exit For
                    End If
                Next
                '->>Pfad abtrennen: dateipfadTemp enthält: Dateiname + Erweiterung (ohne Pfad)
5:
                ' The style sum OkCancel (1) + AbortRetryIgnore (2) equals YesNoCancel (3), so the
                ' dialog offers Yes, No and Cancel, which is why the answer is tested against
                ' Cancel and No. Cancel aborts the run. No skips the file via label 10, so its
                ' size is not added to the progress. Yes overwrites.
                If System.IO.File.Exists(Zielpfad + dateipfadTemp) Then
                    If dateizahl = -99 Then GoTo Vergleich_erledigt 'Alle haben zugestimmt... überspringe die Abfrage
                    Me.Cursor = Cursors.Arrow
                    Dim returnval
                    If Form4.lang.Text = "1" Then
                        returnval = MsgBox("A file with the name " + Chr(34) + Zielpfad + dateipfadTemp + Chr(34) + " already exists. Do you want to overwrite it?", MsgBoxStyle.Question + MsgBoxStyle.OkCancel + MsgBoxStyle.AbortRetryIgnore, "File already exists")
                    Else
                        returnval = MsgBox("Es existiert bereits eine Datei mit dem Namen " + Chr(34) + Zielpfad + dateipfadTemp + Chr(34) + ". Soll sie überschrieben werden?", MsgBoxStyle.Question + MsgBoxStyle.OkCancel + MsgBoxStyle.AbortRetryIgnore, "Datei existiert bereits")
                    End If
                    Me.Cursor = Cursors.WaitCursor
                    If returnval = MsgBoxResult.Cancel Then
                        abbruch = 1
                        GoTo 20
                    End If
                    If returnval = MsgBoxResult.No Then GoTo 10
                    ' Counts confirmed overwrites starting from 5, so the third Yes lifts it to 8
                    ' and brings up the overwrite-all question. Yes there sets -99, which skips
                    ' every later prompt. No resets it to 0, so the question returns after eight
                    ' more Yes answers.
                    dateizahl += 1
                    If dateizahl > 7 Then
                        dateizahl = 0
                        If Form4.lang.Text = "1" Then
                            returnval = MsgBox("Do you want to overwrite all other files?", MsgBoxStyle.Question + MsgBoxStyle.OkCancel + MsgBoxStyle.AbortRetryIgnore, "File already exists")
                        Else
                            returnval = MsgBox("Sollen alle weiteren Dateien überschrieben werden?", MsgBoxStyle.Question + MsgBoxStyle.OkCancel + MsgBoxStyle.AbortRetryIgnore, "Datei existiert bereits")
                        End If
                        If returnval = MsgBoxResult.Cancel Then
                            abbruch = 1
                            GoTo 20
                        End If
                        If returnval <> MsgBoxResult.No Then dateizahl = -99
                    End If
                    ' Clears attributes such as read-only on the existing target so the overwrite
                    ' below is not refused.
                    System.IO.File.SetAttributes(Zielpfad + dateipfadTemp, FileAttribute.Normal)
Vergleich_erledigt:
                End If
                ' In overwrite-all mode the prompt block is jumped over, so attributes are cleared
                ' here instead. For a target that does not exist, SetAttributes raises an error
                ' that On Error Resume Next passes over and Err.Clear below discards.
                If dateizahl = -99 Then System.IO.File.SetAttributes(Zielpfad + dateipfadTemp, FileAttribute.Normal)

                Err.Clear()

                If (Me.Text = "Verschieben" Or Me.Text = "Move") Then
                    ' A failed move ends the whole run with abbruch 2, unlike a failed copy, which
                    ' only flags error_abbruch.
                    FileSystem.MoveFile(Form4.Sammelkorb_work.Items(i).ToString(), Zielpfad + dateipfadTemp, overwrite:=True)
                    If Err.Number > 0 Then
                        abbruch = 2
                        GoTo 20
                    End If
                    'es muss die zugehörige Thumbnail-Datei gelöscht werden!
                    Dim lscht As String = Form4.Sammelkorb_work.Items(i).ToString()
                    ' A thumbnail cache name is the full path with "\" and ":" turned into "-",
                    ' e.g. "C:\Pics\a.jpg" gives "C--Pics-a.jpg" in the Form4.Thumbnails.Text
                    ' folder, with a ".info" file beside it. On a move, entries for both source
                    ' and target are deleted because both paths changed.
                    lscht = Replace(lscht, "\", "-")
                    lscht = Replace(lscht, ":", "-")

                    If System.IO.File.Exists(Form4.Thumbnails.Text + lscht) Then _
                            My.Computer.FileSystem.DeleteFile _
                            (Form4.Thumbnails.Text + lscht)
                    If System.IO.File.Exists(Form4.Thumbnails.Text + lscht _
                                             + ".info") Then My.Computer.FileSystem.DeleteFile _
                            (Form4.Thumbnails.Text + lscht + ".info")

                    lscht = Zielpfad + dateipfadTemp
                    lscht = Replace(lscht, "\", "-")
                    lscht = Replace(lscht, ":", "-")
                    If System.IO.File.Exists(Form4.Thumbnails.Text + lscht) Then _
                             My.Computer.FileSystem.DeleteFile _
                             (Form4.Thumbnails.Text + lscht)
                    If System.IO.File.Exists(Form4.Thumbnails.Text + lscht _
                                             + ".info") Then My.Computer.FileSystem.DeleteFile _
                             (Form4.Thumbnails.Text + lscht + ".info")
                Else
                    FileSystem.CopyFile(Form4.Sammelkorb_work.Items(i).ToString(), Zielpfad + dateipfadTemp, overwrite:=True)

                    ' Appends source and target as two consecutive lines to this run's list;
                    ' channel 11 is opened and closed for each file.
                    FileOpen(11, WorkDir + "~sha256_verify_" + datePF + ".tmp", OpenMode.Append)

                    PrintLine(11, Form4.Sammelkorb_work.Items(i).ToString())
                    PrintLine(11, Zielpfad + dateipfadTemp)

                    FileClose(11)

                    ' The error test comes after the list write, so a failure in these steps flags
                    ' error_abbruch and the loop continues.
                    If Err.Number > 0 Then error_abbruch = 1
                    ' Only the target's thumbnail entry is removed, since the source file is left
                    ' as it was.
                    Dim lscht As String = Zielpfad + dateipfadTemp
                    lscht = Replace(lscht, "\", "-")
                    lscht = Replace(lscht, ":", "-")

                    If System.IO.File.Exists(Form4.Thumbnails.Text + lscht) Then My.Computer.FileSystem.DeleteFile (Form4.Thumbnails.Text + lscht)
                    If System.IO.File.Exists(Form4.Thumbnails.Text + lscht + _
                                             ".info") Then My.Computer.FileSystem.DeleteFile (Form4.Thumbnails.Text + lscht _
                                             + ".info")
                End If

                aktuelleGroesse += filesize

                ProgressBar1.Value = aktuelleGroesse \ 100000

                My.Application.DoEvents()

                If pause = 1 Then
                    Do 'Loop: >> Programm hält an
                        My.Application.DoEvents()
                    Loop Until pause = 0 'Break: >> Programm geht weiter oder zu Abbruch (danach)
                End If

                If abbruch = 1 Then GoTo 20
10:
                ' Also reached by files skipped with No in the overwrite prompt.
                ProgressBar1.Refresh()
            Next


        End If
15:
        ' Fills the bar; a total under 100000 bytes leaves Maximum at 0, and setting both Maximum
        ' and Value to 1 still shows a full bar.
        ProgressBar1.Value = ProgressBar1.Maximum

        If ProgressBar1.Maximum = 0 Then
            ProgressBar1.Maximum = 1
            ProgressBar1.Value = 1
        End If

        ' Enables Timer2 and pumps messages until its tick disables it, so the finished bar stays
        ' visible for one Timer2 interval.
        Timer2.Enabled = True
        Do
            Application.DoEvents()
        Loop While Timer2.Enabled = True


        ' Reached only on normal completion; resetting abbruch makes a Cancel click during the
        ' wait above still count as completion.
        abbruch = 0
20:
        Me.Cursor = Cursors.Arrow
        ' Form3.extSignalAuswertung gets 1 on completion and 0 after a failed move, and it is not
        ' called after a user cancel.
        If abbruch = 0 Then Form3.extSignalAuswertung(1)

        If abbruch = 1 Then

            If Form4.lang.Text = "1" Then
                MsgBox("Cancelled by user.", MsgBoxStyle.Critical, Me.Text)
            Else
                MsgBox("Abbruch durch Nutzer.", MsgBoxStyle.Critical, Me.Text)
            End If
        End If

        If abbruch = 2 Then
            Call Form3.extSignalAuswertung(0)

            If Form4.lang.Text = "1" Then
                MsgBox("An error occurred. The process is aborted.", MsgBoxStyle.Critical, Me.Text)
            Else
                MsgBox("Es trat ein Fehler auf. Der Vorgang wurde abgebrochen.", MsgBoxStyle.Critical, Me.Text)
            End If
        End If

        ' The failure summary is chosen by window title, one per mode and language; move has none
        ' because a failed move has already aborted.
        If Me.Text = "Kopieren" And error_abbruch = 1 Then
            MsgBox("Mindestens eine Datei konnte nicht kopiert werden.", MsgBoxStyle.Critical, "Kopieren")
        End If

        If Me.Text = "Copy" And error_abbruch = 1 Then
            MsgBox("At least one file could not be copied.", MsgBoxStyle.Critical, "Copy")
        End If

        If Me.Text = "Duplizieren" And error_abbruch = 1 Then
            MsgBox("Mindestens eine Datei konnte nicht dupliziert werden.", MsgBoxStyle.Critical, "Duplizieren")
        End If

        If Me.Text = "Duplicate" And error_abbruch = 1 Then
            MsgBox("At least one file could not be duplicated.", MsgBoxStyle.Critical, "Duplicate")
        End If

        ' Cleared before Hide so that Me.Close at the end is not cancelled by FormClosing.
        inside = 0

        Me.Hide()

        'teste Schalter SHA256_check
        If Me.Text = "Kopieren" Or Me.Text = "Copy" Then
            If CheckBox1.Checked = True Then
                Dim dateiSize = 0
                dateiSize = FileLen(WorkDir + "~sha256_verify_" + datePF + ".tmp")

                If abbruch = 0 And dateiSize > 0 Then
                    SaveSetting("Operation Center x64 Platform", "Settings", "Copy_SHA256_Check", 1)
                    SaveSetting("Operation Center x64 Platform", "Temporary", "services_param", 2)
                    SaveSetting("Operation Center x64 Platform", "Temporary", "services_param2", datePF)

                    Shell(My.Application.Info.DirectoryPath + "\OC-all-CPUs-Ext.exe /services", AppWinStyle.NormalFocus)
                End If
            Else
                'lösche den gespeicherten SHA256_Verify-Schlüssel
                DeleteSetting("Operation Center x64 Platform", "Settings", "Copy_SHA256_Check")
                My.Computer.FileSystem.DeleteFile(WorkDir + "~sha256_verify_" + datePF + ".tmp")
            End If
        Else
            'Prüfung ist nicht angefordert
            My.Computer.FileSystem.DeleteFile(WorkDir + "~sha256_verify_" + datePF + ".tmp")
        End If
        Form3.Activate()
        Me.Close()
    End Sub
    ''' <summary>
    ''' p selects the mode: 0 is copy, 1 is duplicate and 2 is move. The mode is kept only as the
    ''' window title in English or German, chosen by Form4.lang, and Timer1_Tick and Button1_Click
    ''' compare that title exactly. Any other p leaves the title unchanged. It must run before the
    ''' form is used because it resets the flags and enables Timer1, which does the work.
    ''' </summary>
    Sub initForm(ByVal p)
        On Error Resume Next

        WindowState = FormWindowState.Normal

        abbruch = 0
        inside = 1

        If p = 0 Then

            If Form4.lang.Text = "1" Then
                Me.Text = "Copy"
                Label1.Text = "Copying is being prepared..."
                Button2.Text = "Cancel"
            Else
                Me.Text = "Kopieren"
                Label1.Text = "Kopieren wird vorbereitet..."
            End If

            If Form4.lang.Text = "1" Then
                Button2.Text = "Cancel"
                CheckBox1.Text = "Compare SHA256 checksums after completion"
            End If

            CheckBox1.Visible = True

            ' Restores the box to its last saved state; Timer1_Tick saves it as 1 whenever it
            ' starts a check.
            If GetSetting("Operation Center x64 Platform", "Settings", "Copy_SHA256_Check", 0) = 1 Then
                CheckBox1.Checked = True
            Else
                CheckBox1.Checked = False
            End If
        End If

        If p = 1 Then
            If Form4.lang.Text = "1" Then
                Me.Text = "Duplicate"
                Label1.Text = "Duplicating is being prepared..."
                Button2.Text = "Cancel"
            Else
                Me.Text = "Duplizieren"
                Label1.Text = "Duplizieren wird vorbereitet..."
            End If

            CheckBox1.Visible = False

        End If
        If p = 2 Then

            If Form4.lang.Text = "1" Then
                Me.Text = "Move"
                Label1.Text = "Moving is being prepared..."
                Button2.Text = "Cancel"
            Else
                Me.Text = "Verschieben"
                Label1.Text = "Verschieben wird vorbereitet..."
            End If

            CheckBox1.Visible = False

        End If
        ProgressBar1.Value = 0
        pause = 0

        If Form17.isOn.Text = "1" Then Me.BackColor = Form17.BackColor

        ' Timer3 moves focus to focusPanel once, and Timer1 starts the operation on its first
        ' tick.
        Timer3.Enabled = True
        Timer1.Enabled = True

    End Sub

    ''' <summary>
    ''' Requests a cancel. Resetting pause lets a paused run leave its wait loop and reach the
    ''' abbruch test.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        On Error Resume Next
        abbruch = 1
        pause = 0
        inside = 0
    End Sub

    ''' <summary>
    ''' While a run is active the close is refused and turned into a cancel; the run then clears
    ''' inside and closes the form itself.
    ''' </summary>
    Private Sub Form15_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next

        If inside = 1 Then
            abbruch = 1
            pause = 0
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' One-shot: disabling itself ends the wait loop in Timer1_Tick.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        On Error Resume Next

        Timer2.Enabled = False
    End Sub

    ''' <summary>
    ''' Toggles pause and adds or removes the paused suffix on the title. The title must be the
    ''' plain mode name again when the run resumes, because Timer1_Tick chooses between move and
    ''' copy for each file by comparing it.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        On Error Resume Next

        If pause = 1 Then
            pause = 0
            If Me.Text = "Kopieren (pausiert)" Then Me.Text = "Kopieren"
            If Me.Text = "Copy (paused)" Then Me.Text = "Copy"
            If Me.Text = "Duplizieren (pausiert)" Then Me.Text = "Duplizieren"
            If Me.Text = "Duplicate (paused)" Then Me.Text = "Duplicate"
            If Me.Text = "Verschieben (pausiert)" Then Me.Text = "Verschieben"
            If Me.Text = "Move (paused)" Then Me.Text = "Move"
        Else
            pause = 1
            If Me.Text = "Kopieren" Then Me.Text = "Kopieren (pausiert)"
            If Me.Text = "Copy" Then Me.Text = "Copy (paused)"
            If Me.Text = "Duplizieren" Then Me.Text = "Duplizieren (pausiert)"
            If Me.Text = "Duplicate" Then Me.Text = "Duplicate (paused)"
            If Me.Text = "Verschieben" Then Me.Text = "Verschieben (pausiert)"
            If Me.Text = "Move" Then Me.Text = "Move (paused)"
        End If

    End Sub

    ''' <summary>
    ''' One-shot focus move, run shortly after initForm.
    ''' </summary>
    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        On Error Resume Next

        Timer3.Enabled = False

        focusPanel.Focus()

    End Sub

    ''' <summary>
    ''' Mirrors minimizing: minimizing this window minimizes Form3, and restoring it restores a
    ''' minimized Form3.
    ''' </summary>
    Private Sub Form15_ResizeEnd(sender As Object, e As EventArgs) Handles Me.ResizeEnd
        On Error Resume Next

        If Me.WindowState = FormWindowState.Minimized Then
            Form3.WindowState = FormWindowState.Minimized
        Else
            If Form3.WindowState = FormWindowState.Minimized Then
                Form3.WindowState = FormWindowState.Normal
            End If
        End If

        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Moving the window runs the same sync as ResizeEnd.
    ''' </summary>
    Private Sub Form15_Move(sender As Object, e As EventArgs) Handles Me.Move
        On Error Resume Next

        Form15_ResizeEnd(Me, e)
    End Sub

    Private Sub Form15_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
End Class
