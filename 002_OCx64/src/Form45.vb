''' <summary>
''' Duplicates the items selected in one of Form1's two list views, giving each copy the next free "
''' (n)" name in the same folder and showing progress by size. initForm resets the shared flags and
''' starts Timer1, whose single tick does the whole job. Button1 and Button2 change the pause and
''' abbruch flags, which the tick reads between items through DoEvents. Directories are created
''' here, but Form5 copies their contents, using paths passed through fields on Form2. The inside
''' flag keeps the form open until the tick has finished and reported to Form1.
''' </summary>
Public Class Form45
    ''' <summary>
    ''' Untyped flags shared by the tick and the event handlers. abbruch is 0 while running, 1 when
    ''' cancelled by the button or by closing, and 2 after setAbbruch. pause is 1 while paused.
    ''' inside is 1 from initForm until the tick finishes.
    ''' </summary>
    Dim abbruch, pause, inside

    Private Sub Timer1_Tick(sender As System.Object, e As System.EventArgs) Handles Timer1.Tick
        ' With On Error Resume Next a failing statement is skipped, so a copy result can only be
        ' read from Err.Number after Err.Clear further down.
        On Error Resume Next
        ' Disabling the timer first makes it tick once per initForm call, even though the DoEvents
        ' calls below could otherwise re-enter this handler.
        Timer1.Enabled = False
        Form1.secPathCheck()
        Form1.startExtSignals() 'bei Änderung auch Kopie in Form1/Form2 anpassen! Copy/Move
        Dim itemCount As Integer = -1
        Dim targetPath As String

        ' Fenster "2" selects ListView2 with Location_b, otherwise ListView1 with Location, and
        ' every later use repeats this choice. itemCount is the last index, so an empty selection
        ' gives -1 and both loops are skipped.
        If Form2.Fenster.Text = "2" Then
            itemCount = Form1.ListView2.SelectedItems.Count - 1
            targetPath = Form2.Location_b.Text
        Else
            itemCount = Form1.ListView1.SelectedItems.Count - 1
            targetPath = Form2.Location.Text
        End If

        Dim iA As Integer, iB As Integer, iC
        Dim error1 As Integer = 0
        Dim totalSize As Long = 0
        Dim copiedSize As Long = 0

        For iB = 0 To itemCount
            If Form2.Fenster.Text = "2" Then
                totalSize = totalSize + FileLen(Form2.Location_b.Text & Form1.ListView2.SelectedItems.Item(iB).Text)
            Else
                totalSize = totalSize + FileLen(Form2.Location.Text & Form1.ListView1.SelectedItems.Item(iB).Text)
            End If
        Next

        ' Progress is counted in units of 100,000 bytes, so a total of 250,000 bytes gives a
        ' Maximum of 2.
        ProgressBar1.Maximum = totalSize \ 100000
        ProgressBar1.Value = 0

        Form1.secPathCheck()
        ' If the copy-source window no longer matches the active window, End terminates the whole
        ' application at once.
        If Form2.Fenster_Copy.Text <> Form2.Fenster.Text Then End

        For iA = 0 To itemCount
            'get filenames to copy
            Dim sourceFileName As String
            If Form2.Fenster.Text = "2" Then
                sourceFileName = Form2.Location_b.Text & Form1.ListView2.SelectedItems.Item(iA).Text
            Else
                sourceFileName = Form2.Location.Text & Form1.ListView1.SelectedItems.Item(iA).Text
            End If

            'search for next free file index
            Dim targetFileNoIndex As String
            Dim lastIndex As Integer = 0
            ' Dir returns the bare name of the source. The loop finds the first n from 2 whose "
            ' (n)" appears in it, so "report (3).txt" leaves iC = 3 and lastIndex = 1. Str adds a
            ' leading space to positive numbers, and Right(..., Len - 1) drops it.
            Dim foundName As String = Dir(sourceFileName, vbReadOnly Or vbHidden Or vbSystem Or vbDirectory)
            For iC = 2 To 99999
                If InStr(1, " " & foundName, " (" & Microsoft.VisualBasic.Right(Str(iC), Len(Str(iC)) - 1) & ")") > 0 Then
                    lastIndex = 1
                    Exit For
                End If
            Next iC
8:
            'calculate target file name
            targetFileNoIndex = sourceFileName
            Dim ending As String = ""
            ' For a file the scan finds the last dot. "C:\d\report (3).txt" gives the base
            ' "C:\d\report (3)", trimming Len(" (3)") = 4 characters gives "C:\d\report", and the
            ' ending is "txt". GoTo 10 skips the branch below.
            If System.IO.File.Exists(sourceFileName) Then
                For iB = Len(sourceFileName) To 1 Step -1
                    If Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(sourceFileName, iB), 1) = "." Then
                        targetFileNoIndex = Microsoft.VisualBasic.Left(sourceFileName, iB - 1)
                        If lastIndex = 1 Then
                            targetFileNoIndex = Microsoft.VisualBasic.Left(targetFileNoIndex, Len(targetFileNoIndex) - Len(" (" & Microsoft.VisualBasic.Right(Str(iC), Len(Str(iC)) - 1) & ")"))
                        End If
                        ending = Microsoft.VisualBasic.Right(sourceFileName, Len(sourceFileName) - iB)
                        GoTo 10
                    End If
                Next iB
            End If
            ' This branch is reached for directories and for files without a dot, and the same
            ' trim removes a found " (n)" from the end of the whole path.
            If lastIndex = 1 Then
                targetFileNoIndex = Microsoft.VisualBasic.Left(targetFileNoIndex, Len(targetFileNoIndex) - Len(" (" & Microsoft.VisualBasic.Right(Str(iC), Len(Str(iC)) - 1) & ")"))
            Else
                iC = 2
            End If
10:
            'locate free target filename
            Dim zielsuchtext As String = ""
            ' Tries "base (2).ext", then "base (3).ext", and so on, and stops at the first name
            ' that is neither a file nor a directory. If "report (2).txt" exists, the target
            ' becomes "report (3).txt". Reaching 100000 shows an error and exits the application.
            For iC = 2 To 100000
                If iC > 99999 Then
                    If Form2.lang.Text = "1" Then
                        MsgBox("An error occurred. Operation Center must be closed as a precaution.", MsgBoxStyle.Critical, Me.Text)
                    Else
                        MsgBox("Es trat ein Fehler auf. Operation Center muss sicherheitshalber beendet werden.", MsgBoxStyle.Critical, Me.Text)
                    End If

                    Application.Exit()
                    Exit Sub
                End If

                zielsuchtext = targetFileNoIndex & " (" & Microsoft.VisualBasic.Right(Str(iC), Len(Str(iC)) - 1) & ")"
                If Microsoft.VisualBasic.Len(ending) > 0 Then
                    zielsuchtext = zielsuchtext & "." & ending
                End If

                Dim sumsp As Object = 0
                If My.Computer.FileSystem.FileExists(zielsuchtext) Then
                    sumsp = 1
                End If
                If My.Computer.FileSystem.DirectoryExists(zielsuchtext) Then
                    sumsp = 1
                End If
                If sumsp = 0 Then Exit For
            Next iC

            If Me.Text = "Duplizieren" Then
                Label1.Text = "Dupliziere " & Dir(sourceFileName, vbReadOnly Or vbHidden Or vbSystem Or vbDirectory) & " nach " & targetPath & "..."
            End If
            If Me.Text = "Duplicate" Then
                Label1.Text = "Duplicating " & Dir(sourceFileName, vbReadOnly Or vbHidden Or vbSystem Or vbDirectory) & " to " & targetPath & "..."
            End If
            ' Clearing Err here makes Err.Number reflect only the copy below. Overwrite is True,
            ' but the target name was just found to be free.
            Err.Clear()
            If FileIO.FileSystem.FileExists(sourceFileName) Then
                FileIO.FileSystem.CopyFile(sourceFileName, zielsuchtext, True)
            End If
            If Err.Number > 0 Then
                error1 = 1
            End If
            ' For a directory only the empty folder is created here. Its entries are listed into
            ' Form2.DateiOps, both paths are given a trailing backslash, and Form5 copies the
            ' entries in its own modal dialog, which is skipped if the folder could not be
            ' created.
            If FileIO.FileSystem.DirectoryExists(sourceFileName) Then
                FileIO.FileSystem.CreateDirectory(zielsuchtext)
                Dim dirFailed As Boolean = (Err.Number > 0)
                If dirFailed Then error1 = 1
                Form2.DateiOpsZielpfad.Text = zielsuchtext
                'save all files in dir
                Dim dirEntry As String = Dir(sourceFileName & "\*.*", vbReadOnly Or vbHidden Or vbSystem Or vbDirectory)
                Form2.DateiOps.Items.Clear()
                Do While dirEntry <> ""
                    If (dirEntry = "." Or dirEntry = "..") Then 'If found item is "."  or ".." then don't display it (ie. start over)
                        'Do Nothing
                    Else
                        Form2.DateiOps.Items.Add(sourceFileName & "\" & dirEntry)
                    End If
                    dirEntry = Dir()  ' Befehl aufrufen, um den nächsten Eintrag zu finden.
                Loop
                If Microsoft.VisualBasic.Right(Form2.DateiOpsZielpfad.Text, 1) = "\" Then
                    'bereits enthalten
                Else
                    Form2.DateiOpsZielpfad.Text = Form2.DateiOpsZielpfad.Text & "\"
                End If
                Form2.duplicateSource.Text = sourceFileName
                If Microsoft.VisualBasic.Right(Form2.duplicateSource.Text, 1) = "\" Then
                    'bereits enthalten
                Else
                    Form2.duplicateSource.Text = Form2.duplicateSource.Text & "\"
                End If
                If Form2.lang.Text = "1" Then
                    Form5.Text = "Duplicate"
                    Form5.Label1.Text = "Duplicating is being prepared..."
                Else
                    Form5.Text = "Duplizieren"
                    Form5.Label1.Text = "Duplizieren wird vorbereitet..."
                End If
                Form5.PictureBox1.Image = PictureBox1.Image
                If Not dirFailed Then Form5.initForm()
                Form5.Label2.Text = ""
                Form5.CheckBox1.Visible = False
                If Not dirFailed Then Form5.ShowDialog()
            End If
            ' Progress advances by the source size whether or not the copy succeeded.
            copiedSize = copiedSize + FileLen(sourceFileName)
            ProgressBar1.Value = copiedSize \ 100000

            ' DoEvents lets Button1, Button2 and FormClosing run between items. While paused the
            ' code spins here, and because Button2 clears pause, a cancel also ends the wait. Any
            ' nonzero abbruch jumps past the completion wait.
            My.Application.DoEvents()
            If pause = 1 Then
                Do
                    My.Application.DoEvents()
                Loop Until pause = 0
            End If
            If abbruch >= 1 Then GoTo 20
        Next iA
        ProgressBar1.Value = ProgressBar1.Maximum
        ' A total under 100,000 bytes leaves Maximum at 0, so both values are set to 1 to show a
        ' full bar.
        If ProgressBar1.Maximum = 0 Then
            ProgressBar1.Maximum = 1
            ProgressBar1.Value = 1
        End If
        ' Waits with DoEvents until Timer2's single tick disables it, so the full bar stays
        ' visible for one Timer2 interval.
        Timer2.Enabled = True
        Do
            System.Windows.Forms.Application.DoEvents()
        Loop Until Timer2.Enabled = False
20:
        ' Only abbruch 1 shows the cancel message. Values 0 and 2 report to
        ' Form1.extSignalAuswertung, with 0 for at least one failure and 1 for none.
        If abbruch = 1 Then
            If Me.Text = "Duplizieren" Then
                MsgBox("Abbruch durch Nutzer.", MsgBoxStyle.Critical, "Duplizieren")
            End If
            If Me.Text = "Duplicate" Then
                MsgBox("Cancelled by user.", MsgBoxStyle.Critical, "Duplicate")
            End If
        Else
            If error1 = 1 Then
                Form1.extSignalAuswertung(0)
            Else
                Form1.extSignalAuswertung(1)
            End If
        End If

        If Me.Text = "Duplizieren" And error1 = 1 Then MsgBox("Mindestens eine Datei konnte nicht dupliziert werden.", MsgBoxStyle.Critical, "Duplizieren")
        If Me.Text = "Duplicate" And error1 = 1 Then MsgBox("At least one file could not be duplicated.", MsgBoxStyle.Critical, "Duplicate")
        ' Calling the list's GotFocus handler and EinlesenLokal refreshes Form1. inside is cleared
        ' first so that FormClosing does not turn the Close below into a cancel.
        If Form2.Fenster.Text = "2" Then
            Form1.ListView2_GotFocus(Me, e)
        Else
            Form1.ListView1_GotFocus(Me, e)
        End If
        inside = 0
        Form1.EinlesenLokal()
        Close()
    End Sub

    ''' <summary>
    ''' Starts a run: it resets the flags, sets inside so the form cannot close, then starts Timer3
    ''' for focus and Timer1 for the copying.
    ''' </summary>
    Public Sub initForm()
        On Error Resume Next
        abbruch = 0
        pause = 0
        inside = 1
        If Form2.lang.Text = "1" Then
            Button2.Text = "Cancel"
        End If
        ProgressBar1.Value = 0
        If Form64.isOn.Text = "1" Then Me.BackColor = Form64.BackColor
        Timer3.Enabled = True
        Timer1.Enabled = True
    End Sub

    ''' <summary>
    ''' Also clears pause, so a paused run leaves its wait loop and sees the cancel.
    ''' </summary>
    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        On Error Resume Next
        abbruch = 1
        pause = 0
    End Sub
    ''' <summary>
    ''' Toggles pause and switches the title back exactly, because Timer1_Tick compares Me.Text with
    ''' "Duplizieren" and "Duplicate" to choose its messages.
    ''' </summary>
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        On Error Resume Next
        If pause = 1 Then 'unpause
            pause = 0
            If Me.Text = "Duplizieren (pausiert)" Then
                Me.Text = "Duplizieren"
            End If
            If Me.Text = "Duplicate (paused)" Then
                Me.Text = "Duplicate"
            End If
        Else
            pause = 1
            If Me.Text = "Duplizieren" Then
                Me.Text = "Duplizieren (pausiert)"
            End If
            If Me.Text = "Duplicate" Then
                Me.Text = "Duplicate (paused)"
            End If
        End If
    End Sub

    ''' <summary>
    ''' One-shot tick; disabling the timer ends the wait loop at the end of Timer1_Tick.
    ''' </summary>
    Private Sub Timer2_Tick(sender As System.Object, e As System.EventArgs) Handles Timer2.Tick
        On Error Resume Next
        Timer2.Enabled = False
    End Sub

    ''' <summary>
    ''' One-shot tick that moves focus to focusPanel once after initForm.
    ''' </summary>
    Private Sub Timer3_Tick(sender As System.Object, e As System.EventArgs) Handles Timer3.Tick
        On Error Resume Next
        Timer3.Enabled = False
        focusPanel.Focus()
    End Sub

    ''' <summary>
    ''' abbruch 2 stops the loop like a cancel, but without the cancel message, and the result is
    ''' still reported to Form1.
    ''' </summary>
    Public Sub setAbbruch()
        abbruch = 2
    End Sub

    ''' <summary>
    ''' While a run is active, a close request is turned into a cancel and the form stays open until
    ''' Timer1_Tick closes it.
    ''' </summary>
    Private Sub Form45_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        On Error Resume Next
        If inside = 1 Then
            abbruch = 1
            pause = 0
            e.Cancel = True
        End If
    End Sub

    Private Sub Form45_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
