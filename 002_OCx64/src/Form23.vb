''' <summary>
''' Quick view on the second monitor (after 007 LorriBex Form10). Form1.Activate2ndScreen shows it
''' borderless and maximised on the other screen, and Form1.Quickview fills PictureBox1,
''' RichTextBox1 or DataGridView1 as it does its own preview pane. PictureBox2 is the start-up
''' hint that Form1 places and hides again.
''' </summary>
Public Class Form23

    ''' <summary>
    ''' Keys go to Form1's handler so its shortcuts work while this window has focus.
    ''' </summary>
    Private Sub Form23_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        On Error Resume Next
        Form1.hotkey(e.KeyCode)
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next
        ' One-shot: returns activation to Form1 one tick later.
        Me.Timer1.Enabled = False
        Form1.Activate()
    End Sub

    ''' <summary>
    ''' Guard of one second while Form23 was last woken by Form1_Activated; Form1 reads Enabled.
    ''' </summary>
    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        On Error Resume Next
        Me.Timer2.Enabled = False
    End Sub

    ''' <summary>
    ''' A click on the preview hands activation back to the main window.
    ''' </summary>
    Private Sub Preview_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click, PictureBox2.Click, Panel27.Click
        On Error Resume Next
        PictureBox2.Visible = False
        Timer1.Enabled = True
    End Sub

    Private Sub Form23_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        On Error Resume Next
        If Form64.isOn.Text = "1" Then
            RichTextBox1.BackColor = Form64.BackColor
            RichTextBox1.ForeColor = Color.White
        End If
    End Sub

End Class
