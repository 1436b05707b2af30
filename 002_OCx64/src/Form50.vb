' Plays the WAV file named in Form2.openFileWav once when Timer1 fires, and stops it when the form
' closes, including closing by Escape; on load the background image is rescaled.
Imports System.IO.Path
Imports System.Media


Public Class Form50
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next
        ' The timer is disabled first, so each time Timer1 is enabled the sound plays only once.
        Timer1.Enabled = False
        Dim mPlayer As New SoundPlayer(Form2.openFileWav.Text)
        mPlayer.Load()
        mPlayer.Play()
        If Err.Number <> 0 Then
            MessageBox.Show(Err.Description, Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub
    Public Sub fileStop()
        On Error Resume Next
        ' The player started in Timer1_Tick is not kept, so a new one is built from the same path
        ' and stopped.
        Dim mPlayer As New SoundPlayer(Form2.openFileWav.Text)
        mPlayer.Load()
        mPlayer.Stop()
        mPlayer.Dispose()
    End Sub

    Private Sub Form50_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next
        fileStop()
    End Sub

    Private Sub Form50_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        On Error Resume Next
        If e.KeyCode = Keys.Escape Then
            Close()
        End If
    End Sub

    Private Sub Label1_Click(sender As Object, e As EventArgs) Handles Label1.Click

    End Sub

    Private Sub Form50_Load(sender As Object, e As EventArgs) Handles Me.Load
        On Error Resume Next
        ' The square side is 500 scaled by dpiMeasure.Width as a percentage; for example, 150
        ' gives 750 by 750.
        BackgroundImage = New Bitmap(Me.BackgroundImage, CInt(Fix(500 * (dpiMeasure.Width / 100))), CInt(Fix(500 * (dpiMeasure.Width / 100))))
    End Sub
End Class
