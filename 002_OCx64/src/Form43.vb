''' <summary>
''' Font-size popup of the main window: the slider sets the list font size at once through
''' Form1.setFontArt and stores it as Settings/Font_Size.
''' </summary>
Public Class Form43
    ''' <summary>
    ''' 1 while Form1 sets the slider to the stored value, so that this does not count as a change.
    ''' </summary>
    Dim beimLaden As Integer = 0

    Public Sub setOnLoad()
        beimLaden = 1
    End Sub

    Public Sub UpdateStatus()
        On Error Resume Next
        Label1.Text = TrackBar1.Value.ToString
    End Sub

    Public Sub initForm()
        On Error Resume Next
        If Form2.lang.Text = "1" Then Me.Text = "Font Size" Else Me.Text = "Schriftgröße"
        If Form64.isOn.Text = "1" Then
            Me.BackColor = Form64.BackColor
            Label1.ForeColor = Color.White
        End If
        ' Form1 gives a position inside its own window.
        Me.Left = Form1.Left + Me.Left
        Me.Top = Form1.Top + Me.Top
        beimLaden = 0
    End Sub

    Private Sub TrackBar1_ValueChanged(sender As Object, e As EventArgs) Handles TrackBar1.ValueChanged
        On Error Resume Next
        UpdateStatus()
        If beimLaden = 1 Then Exit Sub
        SaveSetting("Operation Center x64 Platform", "Settings", "Font_Size", TrackBar1.Value)
        Form1.setFontArt(TrackBar1.Value)
    End Sub

    ''' <summary>
    ''' The popup closes when it loses focus or on Esc/Enter.
    ''' </summary>
    Private Sub Form43_Deactivate(sender As Object, e As EventArgs) Handles Me.Deactivate
        On Error Resume Next
        Me.Close()
    End Sub

    Private Sub TrackBar1_KeyDown(sender As Object, e As KeyEventArgs) Handles TrackBar1.KeyDown
        On Error Resume Next
        If e.KeyCode = Keys.Escape Or e.KeyCode = Keys.Enter Then Me.Close()
    End Sub

End Class
