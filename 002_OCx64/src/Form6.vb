''' <summary>
''' Runs a delete operation in a progress window. initForm starts Timer1, whose tick writes each
''' entry of Form2.DateiOps to a temp list (running a Form3 search on directory entries), then reads
''' the list back and deletes each file whose path starts with Form2.DateiOpsZielpfad, and finally
''' removes the selected folders of the active pane in up to six passes. The pause and cancel
''' buttons and the closing handler only set the shared pause and abbruch flags, which the work
''' loops poll between DoEvents calls. addToFilesizeInsg and incrDirCnt update the counters and a
''' status label that Timer3 throttles. At the end it reports failures through
''' Form1.extSignalAuswertung and a message box, refreshes Form1's views, and closes itself and
''' Form3.
''' </summary>
Public Class Form6
    ''' <summary>
    ''' These fields have no type, so they hold Object values that are summed and compared
    ''' late-bound; initForm sets each to 0 except insideCrawling. abbruch = 1, set by Button2 or by
    ''' closing, stops the run at its next check. pause = 1 makes the work loops spin on DoEvents
    ''' until it returns to 0. inside = 1 marks a run in progress, and FormClosing refuses to close
    ''' while it is set.
    ''' </summary>
    Dim abbruch, pause, dirCnt, fileCnt, filesizeInsg, inside, insideCrawling
    ''' <summary>
    ''' Adds l bytes and one file to the totals on every call. Sizes are shown as whole megabytes
    ''' truncated by Fix: 3,500,000 / 1,048,576 = 3.34, shown as "3 MB".
    ''' </summary>
    Sub addToFilesizeInsg(ByVal l)
        On Error Resume Next
        filesizeInsg += l
        fileCnt += 1

        ' The label is rewritten only while Timer3 is off, and Timer3 is then switched on. Further
        ' calls just count until Timer3_Tick turns it off again, so the label changes at most once
        ' per Timer3 interval.
        If Timer3.Enabled = True Then Exit Sub
        Dim core As String = ""
        If Form2.lang.Text = "1" Then
            If dirCnt = 1 Then
                core = dirCnt.ToString + " folder, "
            Else
                core = dirCnt.ToString + " folders, "
            End If
            If fileCnt = 1 Then
                core = core + fileCnt.ToString + " file found (" + Fix(filesizeInsg / 1048576).ToString + " MB)..."
            Else
                core = core + fileCnt.ToString + " files found (" + Fix(filesizeInsg / 1048576).ToString + " MB)..."
            End If
        Else
            If dirCnt = 1 Then
                core = dirCnt.ToString + " Ordner, "
            Else
                core = dirCnt.ToString + " Ordner, "
            End If
            If fileCnt = 1 Then
                core = core + fileCnt.ToString + " Datei gefunden (" + Fix(filesizeInsg / 1048576).ToString + " MB)..."
            Else
                core = core + fileCnt.ToString + " Dateien gefunden (" + Fix(filesizeInsg / 1048576).ToString + " MB)..."
            End If
        End If
        Label1.Text = core
        Timer3.Enabled = True
    End Sub
    ''' <summary>
    ''' Counts one folder under the same Timer3 throttle. The text it writes always reports 0 files
    ''' and 0 MB, whatever the current totals are, and Refresh repaints the label at once.
    ''' </summary>
    Sub incrDirCnt()
        On Error Resume Next
        dirCnt += 1

        If Timer3.Enabled = True Then Exit Sub
        If Form2.lang.Text = "1" Then
            If dirCnt = 1 Then
                Label1.Text = dirCnt.ToString + " folder, 0 files found (0 MB)..."
            Else
                Label1.Text = dirCnt.ToString + " folders, 0 files found (0 MB)..."
            End If
        Else
            Label1.Text = dirCnt.ToString + " Ordner, 0 Dateien gefunden (0 MB)..."
        End If
        Label1.Refresh()
        Timer3.Enabled = True
    End Sub
    ''' <summary>
    ''' Timer1 is a one-shot started by initForm that performs the whole run. It is switched off
    ''' first so the tick cannot fire again while DoEvents pumps messages.
    ''' </summary>
    Private Sub Timer1_Tick(sender As System.Object, e As System.EventArgs) _
        Handles Timer1.Tick
        On Error Resume Next
        Dim sec, c As Integer
        Dim tmp As String
        Timer1.Enabled = False

        ' A cancel that arrives before the tick starts skips straight to the cleanup at ende.
        If abbruch = 1 Then GoTo ende
        Form1.fileOpSecurity()
        c = 0

        Form1.startExtSignals()

        abbruch = 0
        pause = 0
        fileCnt = 0 'Dateien in Liste
        filesizeInsg = 0
        Form1.PictureBox1.Image = Form2.Clear.Image.Clone
        ' Switching Timer3 on here holds back label updates from addToFilesizeInsg and incrDirCnt
        ' until its first tick.
        Timer3.Enabled = True

        ' Both temp lists are created empty in Form2.WorkDir. File 9 receives the paths to delete,
        ' and both files are deleted again at ende.
        FileOpen(10, Form2.WorkDir.Text & "~fileop0.tmp", OpenMode.Output) 'FileOp-Daten
        FileOpen(9, Form2.WorkDir.Text & "~fileop.tmp", OpenMode.Output) 'FileOp-Daten
        For i = 0 To Form2.DateiOps.Items.Count - 1
            ' A directory entry is handed to a Form3 search with pattern "*.*". insideCrawling is
            ' 1 only for the duration of that call, so Button2 can also stop the search through
            ' Form3.CancelSearch. Any other entry is written to the list as it is.
            If My.Computer.FileSystem.DirectoryExists(Form2.DateiOps.Items.Item(i).ToString) Then
                Form3.Close()
                Form3.dirPath.Text = Form2.DateiOps.Items.Item(i).ToString
                Form3.txtSearchSpec.Text = "*.*"
                Form3.Action.Text = "1"
                Form3.addFilesizes.Text = "2"
                insideCrawling = 1
                Form3.cmdSearch_Click(Me, e)
                insideCrawling = 0
            Else
                PrintLine(9, Form2.DateiOps.Items.Item(i).ToString)
            End If

            ' Each listed entry adds one to fileCnt, on top of anything counted through
            ' addToFilesizeInsg. This total becomes the progress bar maximum.
            fileCnt += 1
        Next
        FileClose(9)
        FileClose(10)

        Timer3.Enabled = False

        ' A pause pressed during listing takes effect here. Button1, Button2 or closing the form
        ' set pause back to 0.
        If pause = 1 Then
            Do Until pause = 0
                My.Application.DoEvents()
            Loop
        End If
        If abbruch = 1 Then GoTo ende

        ' The bar advances one step per line read back, whether or not that line gets deleted.
        ProgressBar1.Maximum = CInt(fileCnt)
        ProgressBar1.Value = 0

        Form1.secPathCheck()
        FileOpen(9, Form2.WorkDir.Text & "~fileop.tmp", OpenMode.Input) 'FileOp-Daten

        ' Reads back the list written above, one path per line. Pause and cancel are checked after
        ' every line.
        Do Until EOF(9)
            tmp = LineInput(9)
            ' Only paths that start with DateiOpsZielpfad (compared case-insensitively) are
            ' deleted. Other lines still move the progress bar. For example, prefix "C:\Data\"
            ' matches "c:\data\a.txt". "/" counts as "\", as in Form3 (Mono returns "/").
            If LCase(Microsoft.VisualBasic.Left(tmp, Len(Form2.DateiOpsZielpfad.Text))).Replace("/", "\") = LCase(Form2.DateiOpsZielpfad.Text).Replace("/", "\") Then

                If Form2.lang.Text = "1" Then
                    Label1.Text = "Deleting " + tmp + "..."
                Else
                    Label1.Text = "Lösche " + tmp + "..."
                End If

                ' If a file has any attributes other than none or Archive alone, such as ReadOnly
                ' or Hidden, they are all cleared first so that DeleteFile is not refused.
                If System.IO.File.GetAttributes(tmp) = 0 Or System.IO.File.GetAttributes(tmp) = System.IO.FileAttributes.Archive Then
                Else
                    System.IO.File.SetAttributes(tmp, 0)
                End If

                ' Err is cleared so that only this delete's failure is seen. A failed line that
                ' names a directory is not counted, because folders are handled by the passes
                ' below. Any other failure sets c to 1, which later triggers the error message and
                ' extSignalAuswertung(0).
                Err.Clear()
                My.Computer.FileSystem.DeleteFile(tmp)
                If Err.Number > 0 Then
                    If My.Computer.FileSystem.DirectoryExists(tmp) = False Then
                        c = 1
                    End If
                End If

            End If
            ProgressBar1.Value = ProgressBar1.Value + 1
            My.Application.DoEvents()
            If pause = 1 Then
                Do Until pause = 0
                    My.Application.DoEvents()
                Loop
            End If
            If abbruch = 1 Then GoTo ende
        Loop

        ' Forces a full bar. With Maximum 0 (nothing listed), it is set to 1 of 1 so the bar still
        ' shows complete.
        ProgressBar1.Value = ProgressBar1.Maximum
        If ProgressBar1.Maximum = 0 Then
            ProgressBar1.Maximum = 1
            ProgressBar1.Value = 1
        End If


        Form1.secPathCheck()
        ' End stops the whole application at once when these two texts differ, so none of the
        ' cleanup below runs.
        If Form2.Fenster_Copy.Text <> Form2.Fenster.Text Then End

        If Form2.lang.Text = "1" Then
            Label1.Text = "Completing the deletion process..."
        Else
            Label1.Text = "Der Löschvorgang wird abgeschlossen..."
        End If
        Me.Refresh()

        ' sec and secTick drive the 'Periodisches Event' blocks. Each change of the clock second
        ' raises secTick, and DoEvents runs on every third change, so the window is serviced
        ' roughly every three seconds during folder removal.
        sec = Now.Second
        Dim secTick As Integer = 0

        ' abbruch is saved here and restored after the folder passes, which never check it. A
        ' cancel set by Button2 or by closing during this phase is therefore overwritten, and the
        ' run ends as not cancelled.
        Dim tmpabbruch As Object = abbruch
        ' Retry level 0 to 5 for the current selected folder. Each failed delete of that folder
        ' raises the level and repeats the pass below. state is reset for each selected
        ' folder.
        Dim state As Integer = 0 'State-Machine
        ' Fenster "2" selects the second pane (ListView2 under Location_b); any other value
        ' selects the first (ListView1 under Location).
        If Form2.Fenster.Text = "2" Then
            For a = 0 To Form1.ListView2.SelectedItems.Count - 1
                ' A selected item is removed only when its full path begins, case-insensitively,
                ' with DateiOpsZielpfad plus the same item name. This holds when Location_b starts
                ' with that target path: "D:\Work\" and "d:\work\" with item "old" give
                ' "D:\Work\old" against "d:\work\old", which matches. Unlike the file check, "/"
                ' is not mapped to "\" here.
                If LCase(Microsoft.VisualBasic.Left(Form2.Location_b.Text & Form1.ListView2.SelectedItems.Item(a).Text, Len(Form2.DateiOpsZielpfad.Text & Form1.ListView2.SelectedItems.Item(a).Text))) = LCase(Form2.DateiOpsZielpfad.Text & Form1.ListView2.SelectedItems.Item(a).Text) Then
                    state = 0
' Each pass re-enumerates every subfolder of the selected folder into deleteEmptyFoldersList, so
' folders removed by earlier passes drop out of the list.
state_auswerten:    Form2.deleteEmptyFoldersList.Items.Clear()
                    Dim root As New IO.DirectoryInfo(Form2.Location_b.Text & Form1.ListView2.SelectedItems.Item(a).Text)
                    For Each di As IO.DirectoryInfo In root.GetDirectories("*", IO.SearchOption.AllDirectories)
                        Form2.deleteEmptyFoldersList.Items.Add(di.FullName)
                        If sec <> Now.Second Then 'Periodisches Event
                            sec = Now.Second
                            secTick += 1
                            If secTick > 2 Then
                                secTick = 0
                                Application.DoEvents()
                            End If
                        End If
                    Next

                    ' Levels 0 and 1 make one backward sweep of the list, and levels 2 to 5 make
                    ' three, so a parent emptied by one sweep can be removed in the next.
                    Dim stateStep As Integer = 3
                    If state = 0 Or state = 1 Then stateStep = 1


                    For stateLoop = 1 To stateStep
                        ' Walking backwards tries later-listed folders first, so a nested folder
                        ' listed after its parent is tried before that parent.
                        For idx = Form2.deleteEmptyFoldersList.Items.Count To 0 Step -1
                            ' Subfolder attributes are cleared only in the first sweep at level 0.
                            If state = 0 And stateLoop = 1 Then
                                System.IO.File.SetAttributes(Form2.deleteEmptyFoldersList.Items().Item(idx).ToString(), 0)
                            End If

                            ' ThrowIfDirectoryNonEmpty removes a folder only once it is empty. The
                            ' error for a non-empty folder is ignored through On Error Resume
                            ' Next, and that folder is tried again in a later sweep or pass.
                            My.Computer.FileSystem.DeleteDirectory(Form2.deleteEmptyFoldersList.Items().Item(idx).ToString(), FileIO.DeleteDirectoryOption.ThrowIfDirectoryNonEmpty)

                            If sec <> Now.Second Then 'Periodisches Event
                                sec = Now.Second
                                secTick += 1
                                If secTick > 2 Then
                                    secTick = 0
                                    Application.DoEvents()
                                End If
                            End If
                        Next
                    Next

                    ' This is the attempt on the selected folder itself. If it still exists, one
                    ' block below raises state by one and jumps back to state_auswerten; the
                    ' blocks after it are not reached, so each pass raises the level once. A
                    ' folder that survives levels 0 to 5 gets six passes, then the final attempt
                    ' below.
                    My.Computer.FileSystem.DeleteDirectory(Form2.Location_b.Text & Form1.ListView2.SelectedItems.Item(a).Text, FileIO.DeleteDirectoryOption.ThrowIfDirectoryNonEmpty)
                    If state = 0 Then
                        If My.Computer.FileSystem.DirectoryExists(Form2.Location_b.Text & Form1.ListView2.SelectedItems.Item(a).Text) Then
                            state = 1
                            GoTo state_auswerten
                        End If
                    End If

                    If state = 1 Then
                        If My.Computer.FileSystem.DirectoryExists(Form2.Location_b.Text & Form1.ListView2.SelectedItems.Item(a).Text) Then
                            state = 2
                            GoTo state_auswerten
                        End If
                    End If

                    If state = 2 Then
                        If My.Computer.FileSystem.DirectoryExists(Form2.Location_b.Text & Form1.ListView2.SelectedItems.Item(a).Text) Then
                            state = 3
                            GoTo state_auswerten
                        End If
                    End If

                    If state = 3 Then
                        If My.Computer.FileSystem.DirectoryExists(Form2.Location_b.Text & Form1.ListView2.SelectedItems.Item(a).Text) Then
                            state = 4
                            GoTo state_auswerten
                        End If
                    End If

                    If state = 4 Then
                        If My.Computer.FileSystem.DirectoryExists(Form2.Location_b.Text & Form1.ListView2.SelectedItems.Item(a).Text) Then
                            state = 5
                            GoTo state_auswerten
                        End If
                    End If

                    ' Last resort after level 5, skipped when the folder is gone: attributes are
                    ' reset to normal and a non-recursive Directory.Delete is tried. If the folder
                    ' still exists, c becomes 1.
                    If My.Computer.FileSystem.DirectoryExists(Form2.Location_b.Text & Form1.ListView2.SelectedItems.Item(a).Text) Then
                        SetAttr(Form2.Location_b.Text & Form1.ListView2.SelectedItems.Item(a).Text, vbNormal) 'Achive, Readonly etc. entfernen
                        System.IO.Directory.Delete(Form2.Location_b.Text & Form1.ListView2.SelectedItems.Item(a).Text)
                        If My.Computer.FileSystem.DirectoryExists(Form2.Location_b.Text & Form1.ListView2.SelectedItems.Item(a).Text) = True Then
                            c = 1
                        End If
                    End If
                End If
            Next
        Else
            ' Same procedure as the second-pane branch, using Location, ListView1 and the jump
            ' label state_auswerten1.
            For a = 0 To Form1.ListView1.SelectedItems.Count - 1
                If LCase(Microsoft.VisualBasic.Left(Form2.Location.Text & Form1.ListView1.SelectedItems.Item(a).Text, Len(Form2.DateiOpsZielpfad.Text & Form1.ListView1.SelectedItems.Item(a).Text))) = LCase(Form2.DateiOpsZielpfad.Text & Form1.ListView1.SelectedItems.Item(a).Text) Then
                    'Verzeichnis Löschen
                    state = 0
state_auswerten1:
                    Form2.deleteEmptyFoldersList.Items.Clear()
                    Dim root As New IO.DirectoryInfo(Form2.Location.Text & Form1.ListView1.SelectedItems.Item(a).Text)
                    For Each di As IO.DirectoryInfo In root.GetDirectories("*", IO.SearchOption.AllDirectories)
                        Form2.deleteEmptyFoldersList.Items.Add(di.FullName)
                        If sec <> Now.Second Then 'Periodisches Event
                            sec = Now.Second
                            secTick += 1
                            If secTick > 2 Then
                                secTick = 0
                                Application.DoEvents()
                            End If
                        End If
                    Next


                    Dim stateStep As Integer = 3
                    If state = 0 Or state = 1 Then stateStep = 1
                    For stateLoop = 1 To stateStep
                        For idx = Form2.deleteEmptyFoldersList.Items.Count To 0 Step -1
                            If state = 0 And stateLoop = 1 Then
                                System.IO.File.SetAttributes(Form2.deleteEmptyFoldersList.Items().Item(idx).ToString(), 0)
                            End If

                            My.Computer.FileSystem.DeleteDirectory(Form2.deleteEmptyFoldersList.Items().Item(idx).ToString(), FileIO.DeleteDirectoryOption.ThrowIfDirectoryNonEmpty)

                            If sec <> Now.Second Then 'Periodisches Event
                                sec = Now.Second
                                secTick += 1
                                If secTick > 2 Then
                                    secTick = 0
                                    Application.DoEvents()
                                End If
                            End If
                        Next
                    Next

                    ' Same retry chain as above: while the folder remains, each block raises state
                    ' by one and jumps back to state_auswerten1.
                    My.Computer.FileSystem.DeleteDirectory(Form2.Location.Text & Form1.ListView1.SelectedItems.Item(a).Text, FileIO.DeleteDirectoryOption.ThrowIfDirectoryNonEmpty)
                    If state = 0 Then
                        If My.Computer.FileSystem.DirectoryExists(Form2.Location.Text & Form1.ListView1.SelectedItems.Item(a).Text) Then
                            state = 1
                            GoTo state_auswerten1
                        End If
                    End If

                    If state = 1 Then
                        If My.Computer.FileSystem.DirectoryExists(Form2.Location.Text & Form1.ListView1.SelectedItems.Item(a).Text) Then
                            state = 2
                            GoTo state_auswerten1
                        End If
                    End If

                    If state = 2 Then
                        If My.Computer.FileSystem.DirectoryExists(Form2.Location.Text & Form1.ListView1.SelectedItems.Item(a).Text) Then
                            state = 3
                            GoTo state_auswerten1
                        End If
                    End If

                    If state = 3 Then
                        If My.Computer.FileSystem.DirectoryExists(Form2.Location.Text & Form1.ListView1.SelectedItems.Item(a).Text) Then
                            state = 4
                            GoTo state_auswerten1
                        End If
                    End If

                    If state = 4 Then
                        If My.Computer.FileSystem.DirectoryExists(Form2.Location.Text & Form1.ListView1.SelectedItems.Item(a).Text) Then
                            state = 5
                            GoTo state_auswerten1
                        End If
                    End If


                    If My.Computer.FileSystem.DirectoryExists(Form2.Location.Text & Form1.ListView1.SelectedItems.Item(a).Text) Then
                        SetAttr(Form2.Location.Text & Form1.ListView1.SelectedItems.Item(a).Text, vbNormal) 'Achive, Readonly etc. entfernen
                        System.IO.Directory.Delete(Form2.Location.Text & Form1.ListView1.SelectedItems.Item(a).Text)
                        If My.Computer.FileSystem.DirectoryExists(Form2.Location.Text & Form1.ListView1.SelectedItems.Item(a).Text) = True Then
                            c = 1
                        End If
                    End If
                End If
            Next
        End If
        abbruch = tmpabbruch

        ProgressBar1.Value = ProgressBar1.Maximum
        If ProgressBar1.Maximum = 0 Then
            ProgressBar1.Maximum = 1
            ProgressBar1.Value = 1
        End If
' ende is reached after a normal run and on every cancel, so both temp lists are removed on each
' path through here.
ende:
        FileClose(9)

        My.Computer.FileSystem.DeleteFile(Form2.WorkDir.Text & "~fileop.tmp")
        My.Computer.FileSystem.DeleteFile(Form2.WorkDir.Text & "~fileop0.tmp")

        ' Only after a run that was not cancelled, Timer2 is enabled and messages are pumped until
        ' its tick disables it. This holds the window open for one Timer2 interval.
        If abbruch = 0 Then
            Timer2.Enabled = True
            Do Until Timer2.Enabled = False
                Application.DoEvents()
            Loop
        End If

        If abbruch = 1 Then
            If Form2.lang.Text = "1" Then
                MsgBox("Cancelled by user.", MsgBoxStyle.Critical, "Delete")
            Else
                MsgBox("Abbruch durch Nutzer.", MsgBoxStyle.Critical, "Löschen")
            End If
        Else
            ' When c = 1, 0 is reported to Form1.extSignalAuswertung; on success, 1 is reported. A
            ' cancelled run reports nothing there.
            If c = 1 Then
                Form1.extSignalAuswertung(0)
            Else
                Form1.extSignalAuswertung(1)
            End If
        End If

        ' This message is shown whenever c is 1, including after a cancel.
        If c = 1 Then
            If Form2.lang.Text = "1" Then
                MsgBox("At least one file or one folder could not be deleted.", MsgBoxStyle.Critical, "Delete")
            Else
                MsgBox("Mindestens eine Datei oder ein Ordner konnte nicht gelöscht werden.", MsgBoxStyle.Critical, "Löschen")
            End If
        End If

        ' inside must be cleared before Close below, because FormClosing refuses to close while it
        ' is 1.
        inside = 0

        ' Refreshes the pane that was worked on and reloads Form1's listing before closing Form3
        ' and this form.
        If Form2.Fenster.Text = "2" Then
            Form1.Quickview("", 2)
        Else
            Form1.Quickview("", 1)
        End If

        Form1.EinlesenLokal()
        Form3.Close()
        Close()
    End Sub
    ''' <summary>
    ''' Prepares and starts a run. Counters and flags are reset, inside is set to 1 so the form
    ''' cannot be closed mid-run, Timer5 later moves focus to focusPanel, and Timer1 starts the
    ''' work. When Form64.isOn is "1", the back color is copied from Form64.
    ''' </summary>
    Sub initForm()
        On Error Resume Next

        abbruch = 0
        pause = 0
        inside = 1
        dirCnt = 0 'Dirs in Liste
        fileCnt = 0 'Dateien in Liste
        filesizeInsg = 0

        Label2.Text = ""
        ProgressBar1.Value = 0

        If Form64.isOn.Text = "1" Then
            Me.BackColor = Form64.BackColor
        End If

        Timer5.Enabled = True
        Timer1.Enabled = True
    End Sub
    ''' <summary>
    ''' Toggles pause. The title gains or loses its "(paused)" or "(pausiert)" suffix only when it
    ''' currently matches one of the four exact strings.
    ''' </summary>
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        On Error Resume Next
        If pause = 1 Then
            pause = 0
            If Me.Text = "Löschen (pausiert)" Then Me.Text = "Löschen"
            If Me.Text = "Delete (paused)" Then Me.Text = "Delete"
        Else
            pause = 1
            If Me.Text = "Löschen" Then Me.Text = "Löschen (pausiert)"
            If Me.Text = "Delete" Then Me.Text = "Delete (paused)"
        End If
    End Sub

    ''' <summary>
    ''' Requests a cancel. pause is also cleared so the pause wait loops exit and the next abbruch
    ''' check is reached.
    ''' </summary>
    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        On Error Resume Next
        abbruch = 1
        pause = 0
        If insideCrawling = 1 Then
            Form3.CancelSearch.Text = "1"
        End If
    End Sub

    ''' <summary>
    ''' One-shot: switching itself off ends the wait loop at the end of Timer1_Tick.
    ''' </summary>
    Private Sub Timer2_Tick(sender As System.Object, e As System.EventArgs) _
        Handles Timer2.Tick
        On Error Resume Next
        Timer2.Enabled = False
    End Sub

    ''' <summary>
    ''' Forwards to the pause toggle of Button1.
    ''' </summary>
    Private Sub focusButton_Click(sender As System.Object, e As System.EventArgs)
        On Error Resume Next
        Button1_Click(Me, e)
    End Sub

    ''' <summary>
    ''' Ends the label throttle of addToFilesizeInsg and incrDirCnt, so the next call writes the
    ''' label again.
    ''' </summary>
    Private Sub Timer3_Tick(sender As System.Object, e As System.EventArgs) _
    Handles Timer3.Tick
        On Error Resume Next
        Timer3.Enabled = False
    End Sub
    Private Sub Timer4_Tick(sender As System.Object, e As System.EventArgs) _
        Handles Timer4.Tick
        On Error Resume Next
        Timer4.Enabled = False
    End Sub
    ''' <summary>
    ''' While a run is in progress, closing becomes a cancel request and the form stays open. The
    ''' run then reaches ende, clears inside and closes the form itself.
    ''' </summary>
    Private Sub Form6_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        On Error Resume Next
        If inside = 1 Then
            abbruch = 1
            pause = 0
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' One-shot that gives focusPanel the keyboard focus shortly after initForm starts.
    ''' </summary>
    Private Sub Timer5_Tick(sender As System.Object, e As System.EventArgs) Handles Timer5.Tick
        On Error Resume Next
        Timer5.Enabled = False
        focusPanel.Focus()
    End Sub

    Private Sub Timer6_Tick(sender As System.Object, e As System.EventArgs) Handles Timer6.Tick
        On Error Resume Next
        Timer6.Enabled = False
    End Sub

    Private Sub Form6_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
End Class
