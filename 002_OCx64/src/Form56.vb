Public Class Form56
    ''' <summary>
    ''' Runs once, since it disables itself: raising the opacity from the 0 set in initForm makes
    ''' the form visible only after it has been positioned and its text and fonts set.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next
        Timer1.Enabled = False
        Me.Opacity = 0.98
    End Sub
    Private Sub PictureBox1_MouseDown(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseDown
        On Error Resume Next
        If e.Button = MouseButtons.Left Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Callers run this before showing the form; it sets placement, text and fonts, then starts
    ''' both timers.
    ''' </summary>
    Public Sub initForm()
        On Error Resume Next
        Me.Opacity = 0
        ' Places the form in the bottom-right corner of the working area, e.g. Left 0, width 1920
        ' and form width 400 gives Left 1520.
        Me.Left = My.Computer.Screen.WorkingArea.Left + My.Computer.Screen.WorkingArea.Width - Me.Width
        Me.Top = My.Computer.Screen.WorkingArea.Top + My.Computer.Screen.WorkingArea.Height - Me.Height
        Dim ToolTip1 As New ToolTip()
        ' Only the value "1" swaps in English texts; otherwise only the German tooltip is set and
        ' the labels keep their designer text.
        If Form2.lang.Text = "1" Then
            Label1.Text = "Note"
            Label2.Text = "With this gesture you optimise the size of the application window."
            LinkLabel1.Text = "Drag to the second screen instead"
            ToolTip1.SetToolTip(Me.PictureBox1, "Close")
        Else
            ToolTip1.SetToolTip(Me.PictureBox1, "Schließen")
        End If
        ' A stored Font_Size of 9 or more (default 8) picks fonts one point larger.
        If GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8) >= 9 Then
            Label1.Font = New Font(Label1.Font.Name.ToString, 15)
            Label2.Font = New Font(Label1.Font.Name.ToString, 10)
            LinkLabel1.Font = New Font(LinkLabel1.Font.Name.ToString, 10)
        Else
            Label1.Font = New Font(Label1.Font.Name.ToString, 14)
            Label2.Font = New Font(Label1.Font.Name.ToString, 9)
            LinkLabel1.Font = New Font(LinkLabel1.Font.Name.ToString, 9)
        End If
        Timer1.Enabled = True
        Timer2.Enabled = True
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        On Error Resume Next
        If e.Button = MouseButtons.Left Then
            ' Stores 0 under Move_Resize before asking Form1 to update its settings, so the saved
            ' value is already there when that call runs.
            SaveSetting("Operation Center x64 Platform", "Settings", "Move_Resize", 0)
            Form1.updateSomeSettings()
            Me.Close()
        End If
    End Sub

    Private Sub Form56_Deactivate(sender As Object, e As EventArgs) Handles Me.Deactivate
        On Error Resume Next
        ' While Timer2 is still running, losing focus does not close the form; after its first
        ' tick, deactivation closes it.
        If Timer2.Enabled = False Then
            Me.Close()
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        Me.Close()
    End Sub

    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        On Error Resume Next
        Timer2.Enabled = False
    End Sub

    Private Sub HilfeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HilfeToolStripMenuItem.Click
        On Error Resume Next
        Form1.OperationCenterHilfeToolStripMenuItem_Click(Me, e)
    End Sub

    Private Sub Form56_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
End Class
