''' <summary>
''' Colour correction: the sliders set Settings\Korrektur_R/G/B (-25 to 25), which Form29's filter
''' turns into the factor 1 + v / 25; each move shows Form29's preview.
''' </summary>
Public Class Form48
    ''' <summary>
    ''' While this is 1, ValueChanged neither saves nor redraws, so loading the three stored values
    ''' doesn't write them back or draw the preview three times.
    ''' </summary>
    Dim loading = 0

    Public Sub initForm()
        On Error Resume Next
        Me.Icon = Form1.Icon
        If Form1.lang.Text = "1" Then
            Me.Text = "Color Correction"
            Label1.Text = "Red:"
            Label2.Text = "Green:"
            Label3.Text = "Blue:"
            Button2.Text = "Cancel"
        End If
        If Form60.isOn.Text = "1" Then Me.BackColor = Form60.BackColor
        loading = 1
        TrackBar1.Value = GetSetting("Operation Center x64 Platform", "Settings", "Korrektur_R", 0)
        TrackBar2.Value = GetSetting("Operation Center x64 Platform", "Settings", "Korrektur_G", 0)
        TrackBar3.Value = GetSetting("Operation Center x64 Platform", "Settings", "Korrektur_B", 0)
        loading = 0
        ' The preview is drawn once, after all three sliders hold their stored values.
        Form29.showPreview()
    End Sub

    Private Sub TrackBar_ValueChanged(sender As Object, e As EventArgs) Handles TrackBar1.ValueChanged, TrackBar2.ValueChanged, TrackBar3.ValueChanged
        On Error Resume Next
        If loading = 1 Then Exit Sub
        ' One handler serves all three sliders, so every move saves all three values together.
        SaveSetting("Operation Center x64 Platform", "Settings", "Korrektur_R", TrackBar1.Value)
        SaveSetting("Operation Center x64 Platform", "Settings", "Korrektur_G", TrackBar2.Value)
        SaveSetting("Operation Center x64 Platform", "Settings", "Korrektur_B", TrackBar3.Value)
        Form29.showPreview()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' No save is needed here, because each slider move was already stored.
        Me.Hide()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        On Error Resume Next
        ' Cancel sets the sliders back to neutral, which restores the preview.
        TrackBar1.Value = 0
        TrackBar2.Value = 0
        TrackBar3.Value = 0
        ' Each reset that changes a value fires ValueChanged with loading at 0, which saves 0 and
        ' refreshes the preview.
        Me.Hide()
    End Sub
End Class
