''' <summary>
''' Shows a help overlay listing the slide show controls and closes on any key or click once its
''' layout is done. The caller runs initForm, which sets English text when Form1.lang is "1", picks
''' font sizes from a saved setting, makes the form fully transparent and starts Timer2. Timer2 then
''' makes the form visible and starts Timer1, which lays out and reveals Panel1. Until Timer1 has
''' ticked, every key or mouse handler returns without closing. On closing, the form waits for one
''' Timer3 tick.
''' </summary>
Public Class Form62
    Private Sub Form62_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        On Error Resume Next
        Timer3.Enabled = True

        ' Pumps messages until Timer3_Tick clears Enabled, so the close is held back by one Timer3
        ' interval.
        Do
            Application.DoEvents()
        Loop While Timer3.Enabled
    End Sub

    Private Sub Form62_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        On Error Resume Next
        ' Timer1 stays enabled until Panel1 is laid out and shown, so input during that delay does
        ' not close the form.
        If Timer1.Enabled = True Then Exit Sub
        Call Me.Close()
    End Sub

    Private Sub Panel2_MouseDown(sender As Object, e As MouseEventArgs) Handles Panel2.MouseDown
        On Error Resume Next
        If Timer1.Enabled = True Then Exit Sub
        Call Me.Close()
    End Sub

    Private Sub Label2_MouseDown(sender As Object, e As MouseEventArgs) Handles Label2.MouseDown
        On Error Resume Next
        ' Clicks on the labels, panels, picture and form all forward here, so each shares the
        ' Timer1 guard.
        Panel2_MouseDown(Me, e)
    End Sub

    Private Sub Label1_MouseDown(sender As Object, e As MouseEventArgs) Handles Label1.MouseDown
        On Error Resume Next
        Panel2_MouseDown(Me, e)
    End Sub

    Private Sub Label3_MouseDown(sender As Object, e As MouseEventArgs) Handles Label3.MouseDown
        On Error Resume Next
        Panel2_MouseDown(Me, e)

    End Sub

    Private Sub PictureBox1_MouseDown(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseDown
        On Error Resume Next
        Panel2_MouseDown(Me, e)

    End Sub

    Private Sub Label4_MouseDown(sender As Object, e As MouseEventArgs) Handles Label4.MouseDown
        On Error Resume Next
        Panel2_MouseDown(Me, e)
    End Sub

    Private Sub Form62_MouseDown(sender As Object, e As MouseEventArgs) Handles MyBase.MouseDown
        On Error Resume Next
        Panel2_MouseDown(Me, e)
    End Sub

    Private Sub Panel1_MouseDown(sender As Object, e As MouseEventArgs) Handles Panel1.MouseDown
        On Error Resume Next
        Panel2_MouseDown(Me, e)
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next
        Timer1.Enabled = False
        ' Label2 sits right of Label1 with a gap of Label5.Width; for example, Left 10, Width 150
        ' and gap 20 give 180.
        Label2.Left = Label1.Left + Label1.Width + Label5.Width
        ' Centres Panel1; for example, a form width of 800 and a panel width of 400 give 400 - 200
        ' = 200.
        Panel1.Left = CInt(Fix(Me.Width / 2) - Fix(Panel1.Width / 2))
        Panel1.Top = CInt(Fix(Me.Height / 2) - Fix(Panel1.Height / 2))
        Panel1.Visible = True
    End Sub

    Public Sub initForm()
        On Error Resume Next
        If Form1.lang.Text = "1" Then
            Label3.Text = "How to Control the Slide Show"
            Label1.Text = "Left mouse button" & vbCrLf & "Middle mouse button" & vbCrLf & "Right mouse button" & vbCrLf & vbCrLf & "→" & vbCrLf & "←" & vbCrLf & vbCrLf & "R" & vbCrLf & "L" & vbCrLf & vbCrLf & "ESC"
            Label2.Text = "Next image" & vbCrLf & "Previous image" & vbCrLf & "Quit slide show" & vbCrLf & vbCrLf & "Next image" & vbCrLf & "Previous image" & vbCrLf & vbCrLf & "Rotate image 90 degrees" & vbCrLf & "Rotate image by -90 °" & vbCrLf & vbCrLf & "Quit slide show"
            Label4.Text = "Press any key to continue." & vbCrLf & "Press F1 at any time to access this overview."
        End If
        PictureBox1.Top = Panel2.Top + Panel2.Height - PictureBox1.Height + 4

        ' A missing setting reads as "8", below 9, so the designer fonts stay.
        If CDbl(GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", CStr(8))) >= 9 Then
            Label3.Font = New Font(Label3.Font.Name, 20)
            Label1.Font = New Font(Label1.Font.Name, 12)
            Label2.Font = New Font(Label2.Font.Name, 12)
            Label4.Font = New Font(Label4.Font.Name, 12)
        End If
        ' Keeps the form hidden until Timer2 ticks.
        Me.Opacity = 0
        Timer2.Enabled = True
    End Sub

    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        On Error Resume Next
        Timer2.Enabled = False
        Me.Opacity = 0.95
        Timer1.Enabled = True
    End Sub

    Private Sub Timer3_Tick(sender As Object, e As EventArgs) Handles Timer3.Tick
        On Error Resume Next
        ' Clearing Enabled ends the wait loop in Form62_FormClosing.
        Timer3.Enabled = False
    End Sub

    Private Sub Form62_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
End Class
