''' <summary>
''' Shows a JPEG quality picker whose result is handed back only through the "Temporary" application
''' settings. initForm must run before the form is shown: it switches the captions to English when
''' Form1.lang is "1", loads the last Quality (90 if none is stored), may copy Form60's background
''' color, and starts a one-shot timer that focuses the slider. OK stores Quality and removes
''' JPEG_cancel; Cancel sets JPEG_cancel to 1 and leaves Quality unchanged.
''' </summary>
Public Class Form23

    Public Sub initForm()
        On Error Resume Next
        Me.Icon = Form1.Icon
        If Form1.lang.Text = "1" Then
            Me.Text = "Save as JPEG"
            Label1.Text = "Quality:"
            Button2.Text = "Cancel"
        End If
        TrackBar1.Value = GetSetting("Operation Center x64 Platform", "Temporary", "Quality", 90)
        If Form60.isOn.Text = "1" Then Me.BackColor = Form60.BackColor
        Timer1.Enabled = True
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        On Error Resume Next
        ' This flag is the only thing that tells a cancel apart from an accepted value, because
        ' Quality keeps its old value.
        SaveSetting("Operation Center x64 Platform", "Temporary", "JPEG_cancel", 1)
        Me.Close()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        SaveSetting("Operation Center x64 Platform", "Temporary", "Quality", TrackBar1.Value)
        DeleteSetting("Operation Center x64 Platform", "Temporary", "JPEG_cancel")
        Me.Close()
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next
        ' Disabling first makes this a single delayed focus call that runs after the form is on
        ' screen.
        Timer1.Enabled = False
        TrackBar1.Focus()
    End Sub

    Private Sub TrackBar1_ValueChanged(sender As Object, e As EventArgs) Handles TrackBar1.ValueChanged
        On Error Resume Next
        ' Values from 71 to 99 snap up to the next multiple of five, for example 83 becomes 85 and
        ' 96 becomes 100; values of 70 or less stay as they are. Each assignment raises
        ' ValueChanged again, but the new value is a multiple of five and matches no test, so the
        ' re-entry ends after one level.
        If TrackBar1.Value = 71 Then TrackBar1.Value = 75
        If TrackBar1.Value = 72 Then TrackBar1.Value = 75
        If TrackBar1.Value = 73 Then TrackBar1.Value = 75
        If TrackBar1.Value = 74 Then TrackBar1.Value = 75
        If TrackBar1.Value = 76 Then TrackBar1.Value = 80
        If TrackBar1.Value = 77 Then TrackBar1.Value = 80
        If TrackBar1.Value = 78 Then TrackBar1.Value = 80
        If TrackBar1.Value = 79 Then TrackBar1.Value = 80
        If TrackBar1.Value = 81 Then TrackBar1.Value = 85
        If TrackBar1.Value = 82 Then TrackBar1.Value = 85
        If TrackBar1.Value = 83 Then TrackBar1.Value = 85
        If TrackBar1.Value = 84 Then TrackBar1.Value = 85
        If TrackBar1.Value = 86 Then TrackBar1.Value = 90
        If TrackBar1.Value = 87 Then TrackBar1.Value = 90
        If TrackBar1.Value = 88 Then TrackBar1.Value = 90
        If TrackBar1.Value = 89 Then TrackBar1.Value = 90
        If TrackBar1.Value = 91 Then TrackBar1.Value = 95
        If TrackBar1.Value = 92 Then TrackBar1.Value = 95
        If TrackBar1.Value = 93 Then TrackBar1.Value = 95
        If TrackBar1.Value = 94 Then TrackBar1.Value = 95
        If TrackBar1.Value = 96 Then TrackBar1.Value = 100
        If TrackBar1.Value = 97 Then TrackBar1.Value = 100
        If TrackBar1.Value = 98 Then TrackBar1.Value = 100
        If TrackBar1.Value = 99 Then TrackBar1.Value = 100
    End Sub

    Private Sub Form23_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
End Class
