' Records sound through the winmm MCI command-string interface, shows how long the take runs,
' saves it as a WAV file and plays it back. Button1 switches between opening and recording a
' device under the alias "capture" and stopping it; a save dialog then repeats until the save
' works or the take is discarded. Timer1 counts seconds while recording, and Timer2 counts them
' again in the title bar during playback, stopping at the recorded length. recordingNow, countSec
' and lastDN carry state between these handlers. Timer3 saves the current minute as a setting, so
' a start that finds the same minute stored quits in Load.
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Text

Public Class Form37
    ''' <summary>
    ''' Set to 1 by the first FormClosing pass so that a repeated closing event skips the second
    ''' Application.Exit.
    ''' </summary>
    Dim closingOnce = 0
    ''' <summary>
    ''' These are untyped. recordingNow is 1 while the MCI device records. countSec is the counted
    ''' recording length in seconds. The two "Last" fields hold the Now.Second value seen on the
    ''' previous timer tick.
    ''' </summary>
    Private countSec, countSecLast, countSecPlay, countSecPlayLast, recordingNow

    ''' <summary>
    ''' Each MCI command string returns 0 on success; only the result of the save command is
    ''' checked.
    ''' </summary>
    <DllImport("winmm.dll")>
    Private Shared Function mciSendString(command As String, buffer As StringBuilder, bufferSize As Integer, hwndCallback As IntPtr) As Integer
    End Function


    Private Sub Form37_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next
        ' If the user answers No, the close is cancelled, and Timer3 and the stored timestamp stay
        ' untouched.
        If recordingNow = 1 Then
            If Form1.lang.Text = "1" Then
                If MsgBox("A recording is in progress. If you want to quit however?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.Yes Then
                Else
                    e.Cancel = True
                    Exit Sub
                End If
            Else
                If MsgBox("Zurzeit läuft eine Aufnahme. Möchten Sie trotzdem beenden?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.Yes Then
                Else
                    e.Cancel = True
                    Exit Sub
                End If
            End If
            recordingNow = 0
        End If

        ' Timer3 is stopped before the timestamp is deleted, so a late tick cannot write it back.
        Timer3.Enabled = False
        ' lastTS0 is 1 only when Load found a matching timestamp. That stamp came from another
        ' running copy, so it is kept for that copy.
        If lastTS0 = 1 Then
        Else
            DeleteSetting("Operation Center x64 Platform", "Timestamp", "audiorec")
        End If

        ' Under Mono Application.Exit raises FormClosing again; the close runs once.
        If closingOnce = 1 Then Exit Sub
        closingOnce = 1
        Application.Exit()
    End Sub

    ''' <summary>
    ''' Full path of the last saved WAV file, which LinkLabel1 plays back.
    ''' </summary>
    Private lastDN As String
    Private lastTS0

    ''' <summary>
    ''' Quits at once when the stored HH:mm equals the current minute, which means a running copy
    ''' wrote it this minute. Application.Exit raises FormClosing, where lastTS0 = 1 keeps the
    ''' stamp.
    ''' </summary>
    Private Sub Form37_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        On Error Resume Next
        If GetSetting("Operation Center x64 Platform", "Timestamp", "audiorec") = Strings.Left(TimeString, 5) Then
            lastTS0 = 1
            Application.Exit()
            Exit Sub
        End If

        ' Scales the background to a square of 500 × dpiMeasure.Width / 100 pixels, with Fix
        ' truncating; a width of 125 gives 625 × 625.
        BackgroundImage = New Bitmap(BackgroundImage, CInt(Fix(500 * (dpiMeasure.Width / 100))), CInt(Fix(500 * (dpiMeasure.Width / 100))))

        Icon = Form1.Icon

        Timer3.Enabled = True

        ' Only English texts are set here; for other language values the existing control texts
        ' stay.
        If Form1.lang.Text = "1" Then
            Text = "Audio Recording"

            LinkLabel1.Text = "Playback recording"
            LinkLabel2.Text = "Create another recording"
            LinkLabel3.Text = "Select recording quality"

            SaveFileDialog1.Title = "Save As"
        End If

        resizing()
    End Sub


    ''' <summary>
    ''' Starts a take when idle. When recording, stops it and runs the save loop that begins at
    ''' label 10.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        If recordingNow = 1 Then
            Timer1.Enabled = False
            recordingNow = 0
            Button1.Text = "REC"

            ' Stopping leaves the device open, so the captured data can still be saved or closed
            ' below.
            mciSendString("stop capture", Nothing, 0, CType(0, IntPtr))

10:
            ' Target of the GoTo statements: reached again after a failed save, or when the user
            ' refuses to discard, so the take is never lost silently.
            If Form1.lang.Text = "1" Then
                SaveFileDialog1.Filter = "Wave Audio (*.wav)|*.wav|All Files (*.*)|*.*"
            Else
                SaveFileDialog1.Filter = "Wave-Audio (*.wav)|*.wav|Alle Dateien (*.*)|*.*"
            End If
            SaveFileDialog1.DefaultExt = "*.wav"

            If SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                Dim errCode As Integer
                lastDN = SaveFileDialog1.FileName
                errCode = 0
                ' The path is quoted so spaces survive the MCI parser. A nonzero result or a
                ' missing file means the save failed (errCode 1). A file of at most 44 bytes holds
                ' no more than a canonical WAV header, so nothing was recorded (errCode 2).
                If mciSendString("save capture """ & lastDN & """", Nothing, 0, CType(0, IntPtr)) <> 0 Then
                    errCode = 1
                ElseIf File.Exists(lastDN) = False Then
                    errCode = 1
                ElseIf FileLen(lastDN) <= 44 Then
                    errCode = 2
                End If
                If errCode = 1 Then
                    If Form1.lang.Text = "1" Then
                        MsgBox("An error occurred while saving. Please save this file in a different location to avoid data loss.", MsgBoxStyle.Critical, "Save As")
                        GoTo 10
                    Else
                        MsgBox("Beim Speichern trat ein Fehler auf. Bitte speichern Sie diese Datei an einem anderen Ort, um Datenverlust zu vermeiden.", MsgBoxStyle.Critical, "Speichern unter")
                        GoTo 10
                    End If
                Else
                    ' Close only after a save that did not fail, so a retry can still save the
                    ' open capture.
                    mciSendString("close capture", Nothing, 0, CType(0, IntPtr))
                End If

                If errCode = 2 Then
                    If Form1.lang.Text = "1" Then
                        MsgBox("An error occurred while recording.", MsgBoxStyle.Critical, "Save As")
                    Else
                        MsgBox("Bei der Aufnahme trat ein Fehler auf.", MsgBoxStyle.Critical, "Speichern unter")
                    End If
                    ' The device is already closed here; newRecording only resets the window.
                    newRecording()
                    Exit Sub
                End If

                resizing()

                Label1.Text = ""

                ' Button1 stays disabled until newRecording runs from "Create another recording".
                Button1.Enabled = False

                LinkLabel1.Visible = True
                LinkLabel2.Visible = True
                LinkLabel3.Visible = False
                Exit Sub
            Else
                If Form1.lang.Text = "1" Then
                    If MsgBox("Do you really want to discard the recording?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.Yes Then
                        LinkLabel3.Visible = True
                        ' Discarding closes the device without saving. Button1 stays enabled, so
                        ' the next click records a new take.
                        mciSendString("close capture", Nothing, 0, CType(0, IntPtr))
                    Else
                        GoTo 10
                    End If
                Else
                    If MsgBox("Möchten Sie die Aufnahme wirklich verwerfen?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.Yes Then
                        LinkLabel3.Visible = True
                        mciSendString("close capture", Nothing, 0, CType(0, IntPtr))
                    Else
                        GoTo 10
                    End If
                End If
            End If

            Label1.Text = "00:00:00"
        Else
            Dim getQual As String

            LinkLabel3.Visible = False

            recordingNow = 1
            Button1.Text = "STOP"
            getQual = GetSetting("Operation Center x64 Platform", "Settings", "Rec_Quality", "")

            ' Opens a fresh waveaudio device under the alias that every later command uses.
            mciSendString("open new type waveaudio alias capture", Nothing, 0, CType(0, IntPtr))
            ' Each line sets bytespersec to samplespersec × channels × bytes per sample, and
            ' alignment to channels × bytes per sample; 44100 × 2 × 2 gives 176400 with alignment
            ' 4. An empty setting picks 48 kHz. Any other unknown text sends no set command.
            If LCase(getQual) = "11.025 khz, 8 bit, mono" Then mciSendString("set capture alignment 1 bitspersample 8 samplespersec 11025 channels 1 bytespersec 11025 time format milliseconds format tag pcm", Nothing, 0, CType(0, IntPtr))
            If LCase(getQual) = "32.000 khz, 16 bit, stereo" Then mciSendString("set capture alignment 4 bitspersample 16 samplespersec 32000 channels 2 bytespersec 128000 time format milliseconds format tag pcm", Nothing, 0, CType(0, IntPtr))
            If LCase(getQual) = "44.100 khz, 16 bit, stereo" Then mciSendString("set capture alignment 4 bitspersample 16 samplespersec 44100 channels 2 bytespersec 176400 time format milliseconds format tag pcm", Nothing, 0, CType(0, IntPtr))
            If getQual = "" Or LCase(getQual) = "48.000 khz, 16 bit, stereo" Then mciSendString("set capture alignment 4 bitspersample 16 samplespersec 48000 channels 2 bytespersec 192000 time format milliseconds format tag pcm", Nothing, 0, CType(0, IntPtr))
            mciSendString("record capture", Nothing, 0, CType(0, IntPtr))

            countSec = 0

            ' Seeding with the current second makes the first count happen at the next change of
            ' second.
            countSecLast = Now.Second

            Timer1.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Adds one for each tick on which the wall-clock second differs from the last one seen. The
    ''' count goes through TimeSpan and DateTime ticks to format as HH:mm:ss, so 3725 shows
    ''' 01:02:05.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next
        Dim ts As TimeSpan
        Dim dt As DateTime

        If countSecLast = Now.Second Then Exit Sub

        countSec = countSec + 1
        countSecLast = Now.Second

        ts = TimeSpan.FromSeconds(countSec)
        dt = New DateTime(ts.Ticks)
        Label1.Text = dt.ToString("HH:mm:ss")
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' The current state is read from the link text, so both language versions of the stop
            ' text are checked.
            If LinkLabel1.Text = "Stop playback" Or LinkLabel1.Text = "Wiedergabe beenden" Then
                Timer2.Enabled = False
                My.Computer.Audio.Stop()
                If Form1.lang.Text = "1" Then
                    Text = "Audio Recording"
                    LinkLabel1.Text = "Playback recording"
                Else
                    Text = "Audioaufnahme"
                    LinkLabel1.Text = "Aufnahme anhören"
                End If
                resizing()
            Else
                If Form1.lang.Text = "1" Then
                    LinkLabel1.Text = "Stop playback"
                Else
                    LinkLabel1.Text = "Wiedergabe beenden"
                End If
                resizing()
                ' countSecPlayLast = 99 can never equal Now.Second (0 to 59), so the first Timer2
                ' tick always shows a value.
                countSecPlay = 1
                countSecPlayLast = 99
                If Form1.lang.Text = "1" Then
                    Text = "Audio Recording - 00:00:00"
                Else
                    Text = "Audioaufnahme - 00:00:00"
                End If
                My.Computer.Audio.Play(lastDN)
                Timer2.Enabled = True
            End If
        End If
    End Sub

    Private Sub LinkLabel2_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then newRecording()
    End Sub

    ''' <summary>
    ''' Stops playback and returns the window to its ready state. It does not touch the MCI device.
    ''' </summary>
    Public Sub newRecording()
        On Error Resume Next
        My.Computer.Audio.Stop()
        Timer2.Enabled = False

        If Form1.lang.Text = "1" Then
            Text = "Audio Recording"
            LinkLabel1.Text = "Playback recording"
        Else
            Text = "Audioaufnahme"
            LinkLabel1.Text = "Aufnahme anhören"
        End If

        LinkLabel1.Visible = False
        LinkLabel2.Visible = False
        LinkLabel3.Visible = True

        Button1.Enabled = True

        Label1.Text = "00:00:00"

        Button1.Focus()
    End Sub

    Private Sub Button2_Click_1(sender As Object, e As EventArgs) Handles Button2.Click
        On Error Resume Next
        If recordingNow = 1 Then
            Button1_Click(Me, e)
        Else
            Me.Close()
        End If
    End Sub

    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        On Error Resume Next
        ' Shows countSecPlay, then increments it. With countSec = 3 the title shows 00:00:01 to
        ' 00:00:04, and on the tick that shows 04 the title is reset at once.
        If countSecPlayLast = Now.Second Then Exit Sub

        Dim ts As TimeSpan
        Dim dt As DateTime

        ts = TimeSpan.FromSeconds(countSecPlay)
        dt = New DateTime(ts.Ticks)
        If Form1.lang.Text = "1" Then
            Text = "Audio Recording - " & dt.ToString("HH:mm:ss")
        Else
            Text = "Audioaufnahme - " & dt.ToString("HH:mm:ss")
        End If

        countSecPlay = countSecPlay + 1
        countSecPlayLast = Now.Second

        If countSecPlay > countSec + 1 Then
            Timer2.Enabled = False
            If Form1.lang.Text = "1" Then
                Text = "Audio Recording"
                LinkLabel1.Text = "Playback recording"
            Else
                Text = "Audioaufnahme"
                LinkLabel1.Text = "Aufnahme anhören"
            End If
            resizing()
        End If
    End Sub

    ''' <summary>
    ''' Centers each control on widthMeasure's width. Left takes an Integer, so 500/2 − 75/2 = 212.5
    ''' rounds to 212.
    ''' </summary>
    Public Sub resizing()
        On Error Resume Next
        Button1.Left = (widthMeasure.Width / 2) - (Button1.Width / 2)
        Label1.Left = (widthMeasure.Width / 2) - (Label1.Width / 2)
        LinkLabel1.Left = (widthMeasure.Width / 2) - (LinkLabel1.Width / 2)
        LinkLabel2.Left = (widthMeasure.Width / 2) - (LinkLabel2.Width / 2)
        LinkLabel3.Left = (widthMeasure.Width / 2) - (LinkLabel3.Width / 2)
    End Sub

    ''' <summary>
    ''' Button1 gets the focus back once the Form38 dialog closes.
    ''' </summary>
    Private Sub LinkLabel3_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Form38.initForm()
            Form38.ShowDialog()
            Button1.Focus()
        End If
    End Sub

    Private Sub HelpToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HelpToolStripMenuItem.Click
        On Error Resume Next
        Cursor = Cursors.WaitCursor
        ' Shell with Wait = False returns right away, so the wait cursor shows only while the
        ' process starts.
        Shell(My.Application.Info.DirectoryPath & "\OC-all-CPUs-Ext.exe /help48", AppWinStyle.NormalFocus, False, -1)
        Cursor = Cursors.Arrow
    End Sub


    ''' <summary>
    ''' The HH:mm last written by Timer3, so the setting is saved once per new minute, not on every
    ''' tick.
    ''' </summary>
    Private lastTS As String

    ''' <summary>
    ''' Keeps the stored stamp equal to the current minute while this window runs. Load compares
    ''' against it to detect a running copy.
    ''' </summary>
    Private Sub Timer3_Tick(sender As Object, e As EventArgs) Handles Timer3.Tick
        On Error Resume Next
        If lastTS = Strings.Left(TimeString, 5) Then Exit Sub

        lastTS = Strings.Left(TimeString, 5)
        SaveSetting("Operation Center x64 Platform", "Timestamp", "audiorec", lastTS)
    End Sub
End Class
