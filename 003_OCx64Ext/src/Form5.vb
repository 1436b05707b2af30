' Runs a timed microphone test through the winmm MCI string interface. Button1 opens a capture
' device and sets its format from Form38's combo box text. It then starts recording and resets
' recordingCnt. Timer1 counts ticks to 100, then stops and saves the capture to ~mictest.wav under
' WorkDir and plays it back. Timer2 then restores the controls. The form cannot close while
' Button1 is disabled, which is from the click until Timer2 fires.
Imports System.Runtime.InteropServices
Imports System.Text

Public Class Form5

    <DllImport("winmm.dll")>
    Private Shared Function mciSendString(ByVal command As String,
    ByVal buffer As StringBuilder,
    ByVal bufferSize As Integer,
    ByVal hwndCallback As IntPtr) As Integer

    End Function

    Dim WorkDir As String = Microsoft.VisualBasic.FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform" & "\User" & "\"
    ''' <summary>
    ''' Tick counter for the current recording, reset to 0 just before Timer1 starts.
    ''' </summary>
    Dim recordingCnt
    Dim recordingNow = 0

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        On Error Resume Next

        recordingCnt = recordingCnt + 1
        ' The bar stops rising at 81, so it never shows full before the capture ends at tick 100.
        If ProgressBar1.Value <= 80 Then
            ProgressBar1.Value = ProgressBar1.Value + 1
        End If

        If recordingCnt = 100 Then
            Timer1.Enabled = False
            ProgressBar1.Refresh()
            mciSendString("stop capture", Nothing, 0, 0)
            mciSendString("save capture " & Chr(34) & WorkDir & "~mictest.wav" & Chr(34), Nothing, 0, 0)
            mciSendString("close capture", Nothing, 0, 0)
            ' WaitToComplete blocks until playback ends, so Timer2 can only restore the controls
            ' afterwards.
            My.Computer.Audio.Play(WorkDir & "~mictest.wav", AudioPlayMode.WaitToComplete)
            Timer2.Enabled = True
        End If

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        On Error Resume Next

        ProgressBar1.Value = 0
        ' Removes the previous recording, and On Error Resume Next ignores a missing file.
        My.Computer.FileSystem.DeleteFile(WorkDir & "~mictest.wav")

        Cursor = Cursors.WaitCursor
        Button1.Enabled = False
        Refresh()
        mciSendString("open new type waveaudio alias capture", Nothing, 0, 0)
        Dim x = Form38.ComboBox1.Text

        ' LCase makes each match case-insensitive. In each format, bytespersec is samplespersec
        ' times alignment; for example, 44100 × 4 = 176400, where alignment 4 is 2 channels × 2
        ' bytes.
        If LCase(x) = "11.025 khz, 8 bit, mono" Then
            mciSendString("set capture alignment 1 " & "bitspersample 8 " & "samplespersec 11025 " & "channels 1 " & "bytespersec 11025 " & "time format milliseconds " & "format tag pcm", Nothing, 0, 0)
        End If

        If LCase(x) = "32.000 khz, 16 bit, stereo" Then
            mciSendString("set capture alignment 4 " & "bitspersample 16 " & "samplespersec 32000 " & "channels 2 " & "bytespersec 128000 " & "time format milliseconds " & "format tag pcm", Nothing, 0, 0)
        End If

        If LCase(x) = "44.100 khz, 16 bit, stereo" Then
            mciSendString("set capture alignment 4 " & "bitspersample 16 " & "samplespersec 44100 " & "channels 2 " & "bytespersec 176400 " & "time format milliseconds " & "format tag pcm", Nothing, 0, 0)
        End If

        ' An empty selection falls back to 48 kHz. Text that matches none of the four options
        ' sends no set command.
        If x = "" Or LCase(x) = "48.000 khz, 16 bit, stereo" Then
            mciSendString("set capture alignment 4 " & "bitspersample 16 " & "samplespersec 48000 " & "channels 2 " & "bytespersec 192000 " & "time format milliseconds " & "format tag pcm", Nothing, 0, 0)
        End If

        mciSendString("record capture", Nothing, 0, 0)
        recordingCnt = 0
        Timer1.Enabled = True

    End Sub

    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As EventArgs) Handles Timer2.Tick

        On Error Resume Next

        Timer2.Enabled = False
        Button1.Enabled = True
        ProgressBar1.Value = 0
        Cursor = Cursors.Arrow

    End Sub

    Private Sub Form5_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

        On Error Resume Next

        ' Button1 stays disabled for the whole record-and-play cycle, so closing is refused until
        ' Timer2 runs.
        If Button1.Enabled = False Then
            e.Cancel = True
        Else
            My.Computer.FileSystem.DeleteFile(WorkDir & "~mictest.wav")
        End If

    End Sub

    Private Sub HelpToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripMenuItem.Click

        On Error Resume Next
        Cursor = Cursors.WaitCursor
        Shell(My.Application.Info.DirectoryPath & "\OC-all-CPUs-Ext.exe /help48", AppWinStyle.NormalFocus)
        Cursor = Cursors.Arrow

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        On Error Resume Next
        Me.Close()

    End Sub

    Public Sub initForm()

        On Error Resume Next

        If Form1.lang.Text = "1" Then
            Me.Text = "Test Microphone"
        End If

        If Form60.isOn.Text = "1" Then
            Me.BackColor = Form60.BackColor
        End If

        ProgressBar1.Value = 0
        ' Clears any leftover recording each time the form is prepared.
        My.Computer.FileSystem.DeleteFile(WorkDir & "~mictest.wav")

    End Sub
End Class
