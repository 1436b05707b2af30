' A helper process whose job is picked by one command-line switch. /preview writes an archive's
' entry list to a temp file, and /test and /unzip hand off to modal dialogs. /zip packs the
' User\ZIP staging folder into the path stored in the ZIP_Pfad setting, clears the staging folder
' and then signals an external program. The form's fields carry state between handlers: the cancel
' flag is set by Button2 and read by Timer1, noCloseNow blocks closing while unsetAttr runs, and
' the start time from startExtSignals decides whether a sound signal is sent.
Imports System.IO
Imports System.IO.Compression

Public Class Form1
    ''' <summary>
    ''' Set to 1 by Button2 and read only once, at the start of Timer1_Tick. Because that timer
    ''' disables itself, a click after the tick has no effect.
    ''' </summary>
    Dim abbruch = 0
    ''' <summary>
    ''' Is 1 while unsetAttr runs; Form1_FormClosing refuses to close the form during that time.
    ''' </summary>
    Dim noCloseNow = 0
    ''' <summary>
    ''' Milliseconds since a fixed epoch, recorded by startExtSignals and compared in
    ''' extSignalAuswertung.
    ''' </summary>
    Dim startExtSignalTimer

    Public Sub startExtSignals()
        On Error Resume Next
        startExtSignalTimer = (DateTime.UtcNow - New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds
    End Sub

    Public Sub extSignalAuswertung(p)
        On Error Resume Next
        ' The default of 1 means a missing setting counts as enabled; either Sound or Sound_Ext
        ' set to 0 suppresses the signal.
        If GetSetting("Operation Center x64 Platform", "Settings", "Sound", 1) = 0 Then Exit Sub
        If GetSetting("Operation Center x64 Platform", "Settings", "Sound_Ext", 1) = 0 Then Exit Sub
        ' A signal is sent only when more than 7000 ms have passed since startExtSignals. For
        ' example, a job that finishes 3000 ms after the start sends nothing.
        If startExtSignalTimer + 7000 < (DateTime.UtcNow - New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds Then
            ' p = 1 is passed after success and p = 0 after failure; any other value launches
            ' nothing.
            If p = 1 Then Shell(My.Application.Info.DirectoryPath & "\OC-all-CPUs-Ext.exe /msge", AppWinStyle.Hide)
            If p = 0 Then Shell(My.Application.Info.DirectoryPath & "\OC-all-CPUs-Ext.exe /msgf", AppWinStyle.Hide)
        End If
    End Sub


    ''' <summary>
    ''' Lists the entries of the archive named in the Temporary\ZIP_Preview setting into ListBox1,
    ''' writes them to ~zip_preview.tmp, overwrites the setting with "done" and ends the process.
    ''' </summary>
    Sub createPreview()
        On Error Resume Next

        Dim userDir As String = FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\"
        Dim zipPath As String = GetSetting("Operation Center x64 Platform", "Temporary", "ZIP_Preview", "")
        ' A local variable that hides the field of the same name; it only times this listing
        ' against a 5000 ms budget.
        Dim startExtSignalTimer = (DateTime.UtcNow - New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds
        Dim toooo = 0

        Err.Clear()
        Using archive As System.IO.Compression.ZipArchive = System.IO.Compression.ZipFile.OpenRead(zipPath)
            For i = 0 To archive.Entries.Count - 1
                ListBox1.Items.Add(archive.Entries(i).ToString().Replace("/", "\"))
                ' Each entry is added before the checks run, so the list can hold at most 10001
                ' entries: at i = 10000 the entry is added and only then does i > 9999 stop the
                ' loop.
                If startExtSignalTimer + 5000 < (DateTime.UtcNow - New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds Then
                    ' Marks the list as truncated so that "[...]" is appended to the file.
                    toooo = 1
                    Exit For
                End If
                If i > 9999 Then
                    toooo = 1
                    Exit For
                End If
            Next
        End Using
        ' Under On Error Resume Next, a failed open (for example an empty or missing path) leaves
        ' Err set. The process then ends without writing the file or setting "done".
        If Err.Number <> 0 Then
            Application.Exit()
            End
        End If

        FileOpen(1, (userDir & "\~zip_preview.tmp"), OpenMode.Output)
        For i = 0 To ListBox1.Items.Count - 1
            PrintLine(1, ListBox1.Items.Item(i).ToString())
        Next
        If toooo = 1 Then PrintLine(1, "[...]")
        FileClose(1)

        SaveSetting("Operation Center x64 Platform", "Temporary", "ZIP_Preview", "done")

        Application.Exit()
        End

    End Sub


    ''' <summary>
    ''' Translates Form3 when English is active, shows it modally with its Timer1 enabled, and ends
    ''' the process once the dialog closes.
    ''' </summary>
    Sub testArchive()
        On Error Resume Next

        If lang.Text = "1" Then
            Form3.Text = "Test ZIP Archive"
            Form3.Label1.Text = "The ZIP archive is being tested..."
            Form3.Button1.Text = "Cancel"
        End If

        ' An archive that does not end in ".zip" still runs the test, but behind a fully transparent
        ' dialog.
        If (LCase(Strings.Right(GetSetting("Operation Center x64 Platform", "Settings", "ZIP_Pfad", ""), 4)) = ".zip") Then

        Else
            Form3.Opacity = 0
        End If

        Form3.Timer1.Enabled = True
        Form3.ShowDialog()

        Application.Exit()
        End

    End Sub

    Private Sub Form1_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next

        ' Command() returns the whole argument string, so any extra argument makes none of these
        ' switches match and the process exits.
        If LCase(Command()) = "/prepare" Then
            Application.Exit()
            Exit Sub
        End If

        If LCase(Command()) = "/unzip" Or LCase(Command()) = "/zip" Or LCase(Command()) = "/preview" Or LCase(Command()) = "/test" Then

        Else
            Application.Exit()
            Exit Sub
        End If

        ' lang.Text = "1" is the English flag that every other method reads; only "EN" sets it,
        ' otherwise the German texts stay.
        If GetSetting("Operation Center x64 Platform", "Boot", "Language", "") = "EN" Then
            lang.Text = "1"
        End If

        Form4.checkContrast()

        If LCase(Command()) = "/preview" Then
            createPreview()
            Exit Sub
        End If

        If LCase(Command()) = "/test" Then
            testArchive()
            Exit Sub
        End If

        If LCase(Command()) = "/unzip" Then
            If lang.Text = "1" Then
                Form2.Text = "Extracting"
                Form2.Button2.Text = "Cancel"
                Form2.Label1.Text = "Extracting is being prepared..."
            End If

            ' The same transparency rule as in testArchive, but here the Temporary\ZIP_Source
            ' setting is checked.
            If (LCase(Strings.Right(GetSetting("Operation Center x64 Platform", "Temporary", "ZIP_Source", ""), 4)) = ".zip") Then

            Else
                Form2.Opacity = 0
            End If

            ' For /unzip, Form2's own timers drive the work and Form1 only waits for its dialog to
            ' close.
            Form2.Timer1.Enabled = True
            Form2.Timer3.Enabled = True
            Form2.ShowDialog()
            Application.Exit()
            Exit Sub
        End If

        ' Only /zip reaches this point: Form1 itself is shown, and Timer1 starts the packing.
        If lang.Text = "1" Then
            Me.Text = "Pack in ZIP Archive"
            Label1.Text = "Finishing the process..."

            Button2.Text = "Cancel"
        End If


        Me.Opacity = 1

        If Form4.isOn.Text = "1" Then
            Me.BackColor = Form4.BackColor
        End If

        Timer1.Enabled = True
        Timer3.Enabled = True


    End Sub

    Private Sub Timer1_Tick(sender As System.Object, e As System.EventArgs) Handles Timer1.Tick
        On Error Resume Next
        ' Disabled first so the tick runs only once, even though MsgBox and DoEvents pump messages
        ' while it runs.
        Timer1.Enabled = False

        Dim userDir As String = FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\"
        ' Starts the 7000 ms window that decides whether extSignalAuswertung sends anything.
        startExtSignals()

        If abbruch = 1 Then

            If lang.Text = "1" Then
                MsgBox("Cancelled by user.", MsgBoxStyle.Critical, Me.Text)
            Else
                MsgBox("Abbruch durch Nutzer.", MsgBoxStyle.Critical, Me.Text)
            End If

            If My.Computer.FileSystem.DirectoryExists(FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\ZIP\") Then
                unsetAttr()
                My.Computer.FileSystem.DeleteDirectory(FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\ZIP\", FileIO.DeleteDirectoryOption.DeleteAllContents)
                MkDir(FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\ZIP\")
            End If

            End
            Application.Exit()
            Exit Sub
        End If

        Dim zipSourceDir As String = FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\ZIP\"

        ' Without a staging folder the target setting is still removed before the error is
        ' reported.
        If Not My.Computer.FileSystem.DirectoryExists(zipSourceDir) Then

            DeleteSetting("Operation Center x64 Platform", "Settings", "ZIP_Pfad")

            If lang.Text = "1" Then
                MsgBox("An error occurred.", MsgBoxStyle.Critical, Me.Text)
            Else
                MsgBox("Ein Fehler trat auf.", MsgBoxStyle.Critical, Me.Text)
            End If

            End
            Application.Exit()
            Exit Sub
        End If

        Dim ZIP_Pfad = GetSetting("Operation Center x64 Platform", "Settings", "ZIP_Pfad", "")

        ' The setting is consumed before it is used, so a later run without a freshly written
        ' ZIP_Pfad takes the empty-path branch below.
        DeleteSetting("Operation Center x64 Platform", "Settings", "ZIP_Pfad")

        If ZIP_Pfad = "" Then
            If My.Computer.FileSystem.DirectoryExists(FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\ZIP\") Then
                unsetAttr()
                My.Computer.FileSystem.DeleteDirectory(FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\ZIP\", FileIO.DeleteDirectoryOption.DeleteAllContents)
                MkDir(FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\ZIP\")
            End If

            If lang.Text = "1" Then
                MsgBox("An error occurred.", MsgBoxStyle.Critical, Me.Text)
            Else
                MsgBox("Ein Fehler trat auf.", MsgBoxStyle.Critical, Me.Text)
            End If

            End
            Application.Exit()
            Exit Sub
        End If

        ' Any existing target is removed, because CreateFromDirectory throws when the destination
        ' file exists. Attributes are reset first so a read-only file can be deleted.
        If My.Computer.FileSystem.FileExists(ZIP_Pfad) Then
            System.IO.File.SetAttributes(ZIP_Pfad, vbNormal)
            My.Computer.FileSystem.DeleteFile(ZIP_Pfad)
        End If

        Dim fehler = 0
        Err.Clear()
        ' The setting is read anew for each branch with a default of 2. The values 0, 1 and 2 map
        ' to NoCompression, Fastest and Optimal; includeBaseDirectory False stores entries
        ' relative to the staging folder.
        If (GetSetting("Operation Center x64 Platform", "Settings", "ZIP_Compr_Level", 2) = 0) Then
            ZipFile.CreateFromDirectory(zipSourceDir, ZIP_Pfad, CompressionLevel.NoCompression, False)
        End If
        If (GetSetting("Operation Center x64 Platform", "Settings", "ZIP_Compr_Level", 2) = 1) Then
            ZipFile.CreateFromDirectory(zipSourceDir, ZIP_Pfad, CompressionLevel.Fastest, False)
        End If
        If (GetSetting("Operation Center x64 Platform", "Settings", "ZIP_Compr_Level", 2) = 2) Then
            ZipFile.CreateFromDirectory(zipSourceDir, ZIP_Pfad, CompressionLevel.Optimal, False)
        End If
        If Err.Number > 0 Then
            fehler = 1
            ' Only error numbers 57 and 61 remove the partly written archive; other errors leave
            ' it in place.
            If Err.Number = 57 Or Err.Number = 61 Then
                My.Computer.FileSystem.DeleteFile(ZIP_Pfad)
            End If
        End If

        ' The staging folder is emptied and recreated after success and after failure alike.
        If My.Computer.FileSystem.DirectoryExists(FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\ZIP\") Then
            unsetAttr()
            My.Computer.FileSystem.DeleteDirectory(FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\ZIP\", FileIO.DeleteDirectoryOption.DeleteAllContents)
            MkDir(FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\ZIP\")
        End If

        ' The signal is evaluated after cleanup, so cleanup time counts toward the 7000 ms
        ' threshold.
        If fehler = 1 Then
            extSignalAuswertung(0)

            If lang.Text = "1" Then
                MsgBox("An error occurred.", MsgBoxStyle.Critical, Me.Text)
            Else
                MsgBox("Ein Fehler trat auf.", MsgBoxStyle.Critical, Me.Text)
            End If
        Else
            extSignalAuswertung(1)
        End If

        End
        Application.Exit()
        Exit Sub

    End Sub

    ''' <summary>
    ''' Resets attributes on every file and subfolder under User\ZIP so DeleteDirectory with
    ''' DeleteAllContents can remove read-only or hidden items. DoEvents lets the label repaint
    ''' before the possibly long walk.
    ''' </summary>
    Sub unsetAttr()
        On Error Resume Next
        noCloseNow = 1

        If lang.Text = "1" Then
            Label1.Text = "Cleaning up..."
        Else
            Label1.Text = "Aufräumen..."
        End If
        Application.DoEvents()

        Dim Folder1 As String = FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\ZIP\"
        Dim myArray() As String = System.IO.Directory.GetFiles(Folder1, "*",
        SearchOption.AllDirectories)

        For Each sFileName As String In myArray
            System.IO.File.SetAttributes(sFileName, vbNormal)
        Next

        Dim myArray2() As String = System.IO.Directory.GetDirectories(Folder1, "*",
        SearchOption.AllDirectories)

        For Each sFileName As String In myArray2
            SetAttr(sFileName, vbNormal)
        Next

        noCloseNow = 0
    End Sub

    Private Sub Timer2_Tick(sender As System.Object, e As System.EventArgs) Handles Timer2.Tick
        On Error Resume Next
        Timer2.Enabled = False
    End Sub

    Private Sub Timer3_Tick(sender As System.Object, e As System.EventArgs) Handles Timer3.Tick
        On Error Resume Next

        ' Polled while Timer3 runs; when the Quit_all setting reads 1, this process ends wherever
        ' it is.
        If GetSetting("Operation Center x64 Platform", "Temporary", "Quit_all", 0) = 1 Then

            Application.Exit()
            End
        End If
    End Sub


    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        On Error Resume Next
        abbruch = 1
    End Sub

    ''' <summary>
    ''' Closing is refused only while unsetAttr runs; at every other time the form may close.
    ''' </summary>
    Private Sub Form1_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next
        If noCloseNow = 1 Then
            e.Cancel = True
        End If
    End Sub
End Class
