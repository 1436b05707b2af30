''' <summary>
''' Full-screen image view with fade-in. It shows Form2.TempField.Image, the picture that Form1
''' loads for viewing. Form1.Timer5_Tick starts Timer5 (fade-in, Settings/View_transp) or calls
''' Timer1_Tick at once; Timer1 then keeps the picture current.
''' </summary>
Public Class Form35

    Public Sub initForm()
        On Error Resume Next
        Me.Opacity = 0
        If GetSetting("Operation Center x64 Platform", "Settings", "View_transp", 1) <> 1 Then Me.Opacity = 1
        PictureBox1.Image = Nothing
    End Sub

    Public Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next
        If PictureBox1.Image IsNot Form2.TempField.Image Then PictureBox1.Image = Form2.TempField.Image
        Me.Opacity = 1
    End Sub

    ''' <summary>
    ''' Fades in by a tenth every 20 ms, then hands over to Timer1.
    ''' </summary>
    Private Sub Timer5_Tick(sender As Object, e As EventArgs) Handles Timer5.Tick
        On Error Resume Next
        If PictureBox1.Image Is Nothing Then PictureBox1.Image = Form2.TempField.Image
        If Me.Opacity < 1 Then
            Me.Opacity = Math.Min(1, Me.Opacity + 0.1)
        Else
            Timer5.Enabled = False
            Timer1.Enabled = True
        End If
    End Sub

    Private Sub Schliessen(sender As Object, e As EventArgs) Handles PictureBox1.Click
        On Error Resume Next
        Me.Close()
    End Sub

    Private Sub Form35_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        On Error Resume Next
        If e.KeyCode = Keys.Escape Or e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Space Then Me.Close()
    End Sub

    Private Sub Form35_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next
        Timer5.Enabled = False
    End Sub

End Class
