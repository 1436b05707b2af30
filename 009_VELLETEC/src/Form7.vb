''' <summary>
''' A notification window that sits in the bottom-right corner of the screen and offers an unlock
''' code for sale, fading out and closing on its own. Timer2 is the auto-close countdown, and moving
''' the mouse over PictureBox7 restarts it at 3 seconds. Clicking the link starts Timer3, whose tick
''' opens a purchase page chosen by Form1.lang and then closes the form. Every close goes through
''' FormClosing, which fades the window by waiting on Timer1 ticks.
''' </summary>
Public Class Form7
    ''' <summary>
    ''' Set to 1 once the fade has started, so that later FormClosing events skip the fade.
    ''' </summary>
    Dim inClosing = 0
    Private Sub LinkLabel3_LinkClicked(sender As Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' The link only acts while Timer2 is still counting, because FormClosing turns Timer2
            ' off once the fade begins.
            If Timer2.Enabled Then
                Me.Cursor = Cursors.WaitCursor
                Timer3.Enabled = False
                ' Turning the timer off and back on restarts its delay.
                Timer3.Enabled = True
            Else

                Exit Sub
            End If
        End If
    End Sub
    Private Sub Timer3_Tick(sender As Object, e As System.EventArgs) Handles Timer3.Tick
        On Error Resume Next
        ' Disabled first so the page opens only once per click.
        Timer3.Enabled = False
        If Form1.lang.Text = "1" Then
            Shell("explorer ""https://www.vendor.example/operationcenter/buy.php""", AppWinStyle.NormalFocus)
        Else
            Shell("explorer ""https://www.vendor.example/operationcenter/kaufen.php""", AppWinStyle.NormalFocus)
        End If
        Me.Cursor = Cursors.Arrow
        Close()
    End Sub
    Private Sub Timer1_Tick(sender As Object, e As System.EventArgs) Handles Timer1.Tick
        On Error Resume Next
        ' Clearing Enabled is the signal the fade loop in FormClosing waits for.
        Timer1.Enabled = False
    End Sub
    Private Sub Timer2_Tick(sender As Object, e As System.EventArgs) Handles Timer2.Tick
        On Error Resume Next
        Timer2.Enabled = False
        Close()
    End Sub
    Private Sub Form7_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next
        If inClosing = 1 Then Exit Sub
        inClosing = 1

        Timer2.Enabled = False
        Dim i As Double
        ' About 18 steps of 0.05, each held for one Timer1 interval.
        For i = 0.9 To 0 Step -0.05
            Timer1.Enabled = True
            Me.Opacity = i
            Do
                ' Pumping messages lets Timer1 tick, which ends this wait.
                My.Application.DoEvents()
            Loop While Timer1.Enabled
        Next
        Me.Opacity = 0

        ' This raises FormClosing again, which returns at the inClosing check and lets the close
        ' finish.
        Close()
    End Sub
    Private Sub Form7_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next
        ' Example: a working area with Left 0 and Width 1920 and a form 300 wide gives Left 1620.
        Me.Left = My.Computer.Screen.WorkingArea.Left + My.Computer.Screen.WorkingArea.Width - Me.Width
        Me.Top = My.Computer.Screen.WorkingArea.Top + My.Computer.Screen.WorkingArea.Height - Me.Height
        ' If the setting is missing, the value 8 is used and the link keeps its own font.
        If GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8) >= 9 Then
            LinkLabel3.Font = Form1.mirror.Font
        End If
        If Form1.lang.Text = "1" Then
            Label13.Text = "Do you want to use all functions permanently? Then buy an unlock code now!"
            LinkLabel3.Text = "Buy unlock code now"
        End If
    End Sub
    Private Sub PictureBox7_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox7.MouseDown
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Me.Close()
        End If
    End Sub
    Private Sub PictureBox7_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox7.MouseMove
        On Error Resume Next
        Timer2.Enabled = False
        ' Each mouse move pushes the automatic close 3 seconds further away.
        Timer2.Interval = 3000
        Timer2.Enabled = True
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        On Error Resume Next
        Me.Close()
    End Sub
End Class
