''' <summary>
''' Small battery window. Form1 calls Timer1_Tick once, starts Timer1 and shows the window; it
''' remembers Settings/Show_Batt so that the next start shows it again.
''' </summary>
Public Class Form33

    Public Sub initForm()
        On Error Resume Next
        If Form2.lang.Text = "1" Then Me.Text = "Battery" Else Me.Text = "Akku"
        If Form64.isOn.Text = "1" Then
            Me.BackColor = Form64.BackColor
            Label1.ForeColor = Color.White
            Label2.ForeColor = Color.White
        End If
        ' Top right corner of the main window.
        Me.Left = Form1.Left + Form1.Width - Me.Width - 24
        Me.Top = Form1.Top + 64
        Me.Owner = Form1
        SaveSetting("Operation Center x64 Platform", "Settings", "Show_Batt", 1)
    End Sub

    ''' <summary>
    ''' Reads the charge and the power line status and shows them.
    ''' </summary>
    Public Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next
        Dim ps As PowerStatus = SystemInformation.PowerStatus
        Dim prozent As Integer = CInt(Math.Round(ps.BatteryLifePercent * 100))
        If prozent < 0 Or prozent > 100 Or ps.BatteryChargeStatus = BatteryChargeStatus.NoSystemBattery Then
            ProgressBar1.Value = 0
            If Form2.lang.Text = "1" Then Label1.Text = "No battery" Else Label1.Text = "Kein Akku"
        Else
            ProgressBar1.Value = prozent
            Label1.Text = prozent.ToString & " %"
        End If
        If ps.PowerLineStatus = PowerLineStatus.Online Then
            If Form2.lang.Text = "1" Then Label2.Text = "Mains power" Else Label2.Text = "Netzbetrieb"
        Else
            If Form2.lang.Text = "1" Then Label2.Text = "Battery power" Else Label2.Text = "Akkubetrieb"
        End If
    End Sub

    ''' <summary>
    ''' Closing the window by its close box works like the menu item: it is not shown again.
    ''' </summary>
    Private Sub Form33_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next
        If e.CloseReason = CloseReason.UserClosing Then
            Form1.BatteriestandToolStripMenuItem.Checked = False
            DeleteSetting("Operation Center x64 Platform", "Settings", "Show_Batt")
        End If
        Timer1.Enabled = False
    End Sub

End Class
