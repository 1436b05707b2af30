''' <summary>
''' Copies every file of one drive into a target folder, reporting progress and letting the user
''' pause or cancel. initForm resets the flags and starts Timer1, whose single tick does the whole
''' job. First it runs a search through Form3, which writes file paths to ~fileop.tmp and folder
''' entries to ~fileop0.tmp. It then sums file sizes, rebuilds the folder tree under the target,
''' copies each file and finally shows any failures in Form31. The flags abbruch (cancel), pause and
''' inside are shared with the buttons and FormClosing, which change them while the copy loops call
''' DoEvents.
''' </summary>
Public Class Form21

    Dim abbruch
    Dim pause
    Dim phase1
    Dim inside
    Dim dirCnt
    Dim fileCnt
    Dim filesizeInsg

    ''' <summary>
    ''' Counts one more folder and shows the count in Label1. Timer2 limits updates to one per tick
    ''' interval: Label1 is only redrawn while Timer2 is off, and Timer2_Tick turns it off again.
    ''' </summary>
    Public Sub incrDirCnt()
        On Error Resume Next
        dirCnt = dirCnt + 1
        If Not Timer2.Enabled Then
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
            Timer2.Enabled = True
        End If
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next
        Dim error2 As Integer
        ' The timer is turned off first, so the copy runs once per initForm call even though it
        ' takes longer than the interval.
        Timer1.Enabled = False
        phase1 = 0
        Form1.fileOpSecurity()
        Form1.startExtSignals()

        Dim s As String, i As Integer, j As Long, k As Long, wo1 As Integer, wo2 As Integer

        ' ab hier alle Dateien vollständig in Verzeichnis eintragen

        wo1 = 3
        i = 0

        ' The counters are reset here because incrDirCnt and addToFilesizeInsg add to them during
        ' the search below.
        fileCnt = 0
        dirCnt = 0
        Form31.ListBox1.Items.Clear()

        FileOpen(9, Form2.WorkDir.Text + "~fileop.tmp", OpenMode.Output)
        FileOpen(10, Form2.WorkDir.Text + "~fileop0.tmp", OpenMode.Output)

        Form3.Close()
        ' The search starts at the root of the drive named by the first two characters of the
        ' selected Form20 entry, for example "D:\" from "D: Data".
        Form3.dirPath.Text = Strings.Left(Form20.ListBox1.Text, 2) + "\"
        Form3.txtSearchSpec.Text = "*.*"
        Form3.Action.Text = "2"
        Form3.addFilesizes.Text = "3"
        ' phase1 stays 1 only while the search call runs, so that Button2 can forward a cancel to
        ' Form3.
        phase1 = 1

        Form3.cmdSearch_Click(Me, e)

        phase1 = 0

        ' Both lists are closed before they are reopened for reading, so the buffered output is on
        ' disk first.
        FileClose(9)
        FileClose(10)

        If abbruch = 1 Then
            GoTo printext1
        End If

        Dim dirStr As String, verzMin1 As String
        error2 = 0
        Dim t0 As Integer
        t0 = Now.Second
        j = 0
        k = 0
        FileOpen(9, Form2.WorkDir.Text + "~fileop.tmp", OpenMode.Input)

        ' First pass: adds up the bytes of every listed file in j so the progress bar can be
        ' scaled.
        Do While Not EOF(9)
            s = LineInput(9)
            j = j + FileLen(s)
            i = i + 1
            ' DoEvents runs only when the clock second changes, so the UI and the Cancel button
            ' respond about once a second without slowing the loop.
            If Not t0 = Now.Second Then
                t0 = Now.Second
                Application.DoEvents()
                If abbruch = 1 Then
                    Exit Do
                End If
            End If
        Loop

        FileClose(9)

        If abbruch = 1 Then
            GoTo printext1
        End If

        ' The bar counts steps of 100000 bytes, so 2,500,000 bytes in total gives a Maximum of 25.
        ProgressBar1.Maximum = CInt(Fix(j / 100000))
        ProgressBar1.Value = 0

        If Me.Text = "Laufwerk kopieren" Then
            Label1.Text = "Die Ordnerstruktur wird erstellt..."
        End If

        If Me.Text = "Copy Volume" Then
            Label1.Text = "Creating the folder structure..."
        End If
        Me.Refresh()
        Dim hh1

        t0 = Now.Second

        FileOpen(10, Form2.WorkDir.Text + "~fileop0.tmp", OpenMode.Input)

        Do While Not EOF(10)

            s = LineInput(10)
            ' dirStr is the folder entry relative to the drive root, for example "Data\Sub\" from
            ' "C:\Data\Sub\".
            dirStr = Strings.Right(s, Len(s) - wo1)

            For wo2 = 1 To Len(dirStr)

                ' Every prefix of dirStr that ends in a backslash is one level of the tree, so
                ' "Data\Sub\" creates "Data\" and then "Data\Sub\" under the target path.
                If Strings.Right(Strings.Left(dirStr, wo2), 1) = "\" Then
                    If My.Computer.FileSystem.DirectoryExists(Form2.DateiOpsZielpfad.Text + Strings.Left(dirStr, wo2)) = False Then
                        System.IO.Directory.CreateDirectory(Form2.DateiOpsZielpfad.Text + Strings.Left(dirStr, wo2))
                        hh1 = 0
                        ' 16 is the Directory attribute value, so subtracting it leaves the
                        ' source's other attributes, such as hidden or read-only, for the new
                        ' folder.
                        hh1 = GetAttr(s)
                        System.IO.File.SetAttributes(Form2.DateiOpsZielpfad.Text + Strings.Left(dirStr, wo2), hh1 - 16)
                    End If
                End If

            Next

            If Not t0 = Now.Second Then
                t0 = Now.Second
                Application.DoEvents()
                If abbruch = 1 Then
                    Exit Do
                End If
            End If

        Loop
        FileClose(10)

        If abbruch = 1 Then
            GoTo printext1
        End If

        My.Application.DoEvents()
        ' While paused, this loop keeps the window responsive and waits until Button1 or Button2
        ' sets pause back to 0.
        If pause = 1 Then
            Do
                My.Application.DoEvents()
            Loop Until pause = 0
        End If

        If abbruch = 1 Then
            GoTo printext1
        Else
            FileOpen(9, Form2.WorkDir.Text + "~fileop.tmp", OpenMode.Input)

            Do While Not EOF(9)
                ' This step is replaced at the end of the iteration by the byte-based value
                ' computed from k.
                ProgressBar1.Value = ProgressBar1.Value + 1
                s = LineInput(9)

                If Me.Text = "Laufwerk kopieren" Then
                    Label1.Text = "Kopiere " + s + " nach " + Form2.DateiOpsZielpfad.Text + "..."
                End If

                If Me.Text = "Copy Volume" Then
                    Label1.Text = "Copying " + s + " to " + Form2.DateiOpsZielpfad.Text + "..."
                End If
                Me.Refresh()

                ' Scanning backwards for the last backslash gives the file's folder part, for
                ' example "Data\Sub\" from "Data\Sub\a.txt".
                For wo2 = Len(Strings.Right(s, Len(s) - wo1)) To 1 Step -1
                    If Strings.Right(Strings.Left(Strings.Right(s, Len(s) - wo1), wo2), 1) = "\" Then
                        verzMin1 = Strings.Left(Strings.Right(s, Len(s) - wo1), wo2)
                        Exit For
                    End If
                Next

5:
                ' Resetting the attributes of an existing target file to Normal clears read-only,
                ' so the overwrite below can replace it. If no target exists yet, the error is
                ' ignored by Resume Next.
                System.IO.File.SetAttributes(Form2.DateiOpsZielpfad.Text + Strings.Right(s, Len(s) - wo1), 0)

                ' Under Resume Next, Err is the only sign of a failed copy, so it is cleared just
                ' before the copy and checked just after.
                Err.Clear()
                FileIO.FileSystem.CopyFile(s, Form2.DateiOpsZielpfad.Text + Strings.Right(s, Len(s) - wo1), True)
                If Err.Number > 0 Then
                    error2 = 1

                    If Form2.lang.Text = "1" Then
                        ' Label2 is set only on the first failure. Later failures jump past it and
                        ' only add their path to the Form31 list.
                        If Label2.Text = "At least one file could not be copied" Then
                            GoTo nochKeineFehler
                        Else
                            Label2.Text = "At least one file could not be copied"
                        End If

                    Else
                        If Label2.Text = "Mindestens eine Datei konnte nicht kopiert werden" Then
                            GoTo nochKeineFehler
                        Else
                            Label2.Text = "Mindestens eine Datei konnte nicht kopiert werden"
                        End If

                    End If

nochKeineFehler:
                    Form31.ListBox1.Items.Add(s)
                End If

                ' k holds the bytes copied so far, so after 1,250,000 bytes the bar shows 12 of
                ' its steps.
                k = k + FileLen(s)
                ProgressBar1.Value = CInt(Fix(k / 100000))
                My.Application.DoEvents()
                If pause = 1 Then
                    Do
                        My.Application.DoEvents()
                    Loop Until pause = 0
                End If
                If abbruch = 1 Then
                    GoTo 10
                End If

            Loop
            ProgressBar1.Value = ProgressBar1.Maximum

            ' If the total is under 100000 bytes, Maximum is 0, so the bar is set to 1 of 1 to
            ' appear full.
            If ProgressBar1.Maximum = 0 Then
                ProgressBar1.Maximum = 1
                ProgressBar1.Value = 1
            End If

10:
            FileClose(9)
        End If
printext1:
15:
        ' The temporary lists are deleted on every path through the method, including a cancel.
        My.Computer.FileSystem.DeleteFile(Form2.WorkDir.Text + "~fileop.tmp")
        My.Computer.FileSystem.DeleteFile(Form2.WorkDir.Text + "~fileop0.tmp")

20:
        If abbruch = 0 Then

            ' Timer2_Tick turns the timer off, so this loop waits one Timer2 interval before the
            ' result is reported.
            Timer2.Enabled = True

            Do
                Application.DoEvents()
            Loop While Timer2.Enabled

        End If

        If abbruch = 1 Then
            If Form2.lang.Text = "1" Then
                MsgBox("Cancelled by user.", vbCritical, "Copy Volume")
            Else
                MsgBox("Abbruch durch Nutzer.", vbCritical, "Laufwerk kopieren")
            End If

        Else
            If error2 = 1 Then
                ' Form1 is told whether the copy failed (0) or succeeded (1). A cancel reports
                ' neither.
                Form1.extSignalAuswertung(0)
            Else
                Form1.extSignalAuswertung(1)
            End If
        End If

        If error2 = 1 Then
            If Form2.lang.Text = "1" Then
                Form31.Text = "Copy Volume"
                Form31.Label1.Text = "The following files could not be copied:"
                Form31.Button1.Text = "Close"
            End If

            ' The saved font size setting defaults to 8. Sizes of 9 or more use a 9-point list
            ' font, and smaller sizes use 8 points.
            If CDbl(GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8)) >= 9 Then
                Form31.ListBox1.Font = New System.Drawing.Font(Form31.ListBox1.Font.Name, 9)
            Else
                Form31.ListBox1.Font = New System.Drawing.Font(Form31.ListBox1.Font.Name, 8)
            End If

            Form31.Icon = Form1.Icon
            Form31.Timer1.Enabled = True
            Form31.ShowDialog()

        End If

        ' inside is cleared before Me.Close so that FormClosing lets the window close instead of
        ' turning the close into a cancel.
        inside = 0
        Form3.Close()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Must run before each copy: it clears the cancel and pause flags, sets inside, sets the
    ''' language texts, and starts Timer3 (focus) and Timer1 (the copy itself).
    ''' </summary>
    Sub initForm()
        On Error Resume Next
        Me.WindowState = FormWindowState.Normal
        abbruch = 0
        pause = 0
        inside = 1

        If Form2.lang.Text = "1" Then
            Me.Text = "Copy Volume"
            Button2.Text = "Cancel"
            Label2.Text = "No errors were deteced so far"
        Else
            Me.Text = "Laufwerk kopieren"
        End If

        If Form64.isOn.Text = "1" Then
            Me.BackColor = Form64.BackColor
        End If

        PictureBox1.Image = Form1.ToolStripButton1.Image
        ProgressBar1.Value = 0
        Timer3.Enabled = True
        Timer1.Enabled = True

    End Sub

    ''' <summary>
    ''' Toggles pause. The title gets or loses a "(paused)" suffix, and the title is matched
    ''' exactly, so it changes only from one of the two known texts.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        If pause = 1 Then
            pause = 0
            If Me.Text = "Laufwerk kopieren (pausiert)" Then
                Me.Text = "Laufwerk kopieren"
            End If
            If Me.Text = "Copy Volume (paused)" Then
                Me.Text = "Copy Volume"
            End If
        Else
            pause = 1

            If Me.Text = "Laufwerk kopieren" Then
                Me.Text = "Laufwerk kopieren (pausiert)"
            End If

            If Me.Text = "Copy Volume" Then
                Me.Text = "Copy Volume (paused)"
            End If

        End If

    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        On Error Resume Next
        abbruch = 1
        ' pause is cleared as well, so that a copy waiting in a pause loop can reach the cancel
        ' check.
        pause = 0
        If phase1 = 1 Then
            Form3.CancelSearch.Text = "1"
        End If
    End Sub

    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        On Error Resume Next
        Timer2.Enabled = False
    End Sub

    ''' <summary>
    ''' Adds one file and its size to the running totals and updates Label1, limited by Timer2 like
    ''' incrDirCnt. Sizes are shown in whole megabytes, so 5,300,000 bytes divided by 1048576 shows
    ''' "5 MB".
    ''' </summary>
    Public Sub addToFilesizeInsg(ByVal l)
        On Error Resume Next
        Dim systext As String
        filesizeInsg = filesizeInsg + l
        fileCnt = fileCnt + 1
        If Not Timer2.Enabled Then

            If Form2.lang.Text = "1" Then
                If dirCnt = 1 Then
                    systext = dirCnt.ToString + " folder found, "
                Else
                    systext = dirCnt.ToString + " folders found, "
                End If

                If fileCnt = 1 Then
                    systext = systext + fileCnt.ToString + " file found (" + Fix(filesizeInsg / 1048576).ToString + " MB)..."
                Else
                    systext = systext + fileCnt.ToString + " files found (" + Fix(filesizeInsg / 1048576).ToString + " MB)..."
                End If
            Else
                systext = dirCnt.ToString + " Ordner gefunden, "
                If fileCnt = 1 Then
                    systext = systext + fileCnt.ToString + " Datei gefunden (" + Fix(filesizeInsg / 1048576).ToString + " MB)..."
                Else
                    systext = systext + fileCnt.ToString + " Dateien gefunden (" + Fix(filesizeInsg / 1048576).ToString + " MB)..."
                End If
            End If

            Label1.Text = systext
            Timer2.Enabled = True
        End If
    End Sub

    Private Sub Timer3_Tick(sender As Object, e As EventArgs) Handles Timer3.Tick
        On Error Resume Next
        Timer3.Enabled = False
        focusPanel.Focus()
    End Sub

    ''' <summary>
    ''' While a copy is running, closing the window only requests a cancel. Timer1_Tick closes the
    ''' window after it has finished cleaning up.
    ''' </summary>
    Private Sub Form21_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next
        If inside = 1 Then
            abbruch = 1
            pause = 0
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' The main window Form1 follows this window: it is minimized when this one is minimized and
    ''' restored otherwise.
    ''' </summary>
    Private Sub Form21_ResizeEnd(sender As Object, e As EventArgs) Handles Me.ResizeEnd
        On Error Resume Next
        If Me.WindowState = System.Windows.Forms.FormWindowState.Minimized Then
            Form1.WindowState = FormWindowState.Minimized
        Else
            Form1.WindowState = FormWindowState.Normal
        End If

        Application.DoEvents()

    End Sub

    ''' <summary>
    ''' Moving the window also runs the state sync, so Form1 follows a restore even when no resize
    ''' took place.
    ''' </summary>
    Private Sub Form21_Move(sender As Object, e As EventArgs) Handles Me.Move
        On Error Resume Next
        Form21_ResizeEnd(Me, e)
    End Sub

    Private Sub Form21_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

End Class
