' Drives a small screen-capture launcher window. Button1 optionally waits for a delay read from
' the Capture_Delay setting, hides this form, grabs the primary screen into a bitmap and passes it
' to Form19 and the modal Form20. Timer2 stores the current "HH:mm" minute under the
' Timestamp/capture setting. At load, the application exits if the stored minute equals the
' current one. Closing deletes that setting unless the load-time exit happened, then ends the
' application.
Imports System.Drawing.Imaging
Imports System.Drawing
Imports System.Management
Imports System.Threading.Thread

Public Class Form17
    ''' <summary>
    ''' Set to 1 on the first FormClosing so that its body runs only once.
    ''' </summary>
    Dim closingOnce = 0
    ''' <summary>
    ''' Set to 1 when Load finds a matching stored timestamp, so FormClosing keeps the setting
    ''' rather than deleting it.
    ''' </summary>
    Dim lastTS0
    Dim lastTS As String
    ''' <summary>
    ''' Set to 1 during closing so the wait loop in Button1_Click stops instead of capturing.
    ''' </summary>
    Dim quitting = 0
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        ' Guards re-entry while DoEvents is running, because the buttons are disabled during the
        ' delay.
        If Not Button1.Enabled Then Exit Sub
        ' Capture_Delay 1 to 5 maps to 1, 2, 3, 5 and 10 seconds; other values above 0 keep
        ' Timer3's current interval.
        If GetSetting("Operation Center x64 Platform", "Settings", "Capture_Delay", 0) > 0 Then
            Me.Cursor = Cursors.WaitCursor
            Button1.Enabled = False
            LinkLabel1.Enabled = False
            Button2.Enabled = False
            If GetSetting("Operation Center x64 Platform", "Settings", "Capture_Delay", 0) = 1 Then
                Timer3.Interval = 1000
            End If
            If GetSetting("Operation Center x64 Platform", "Settings", "Capture_Delay", 0) = 2 Then
                Timer3.Interval = 2000
            End If
            If GetSetting("Operation Center x64 Platform", "Settings", "Capture_Delay", 0) = 3 Then
                Timer3.Interval = 3000
            End If
            If GetSetting("Operation Center x64 Platform", "Settings", "Capture_Delay", 0) = 4 Then
                Timer3.Interval = 5000
            End If
            If GetSetting("Operation Center x64 Platform", "Settings", "Capture_Delay", 0) = 5 Then
                Timer3.Interval = 10000
            End If
            Timer3.Enabled = True
            ' Pumps messages until Timer3_Tick disables the timer, so the UI stays responsive
            ' during the delay.
            Do
                Application.DoEvents()
            Loop While Timer3.Enabled = True
            Button1.Enabled = True
            LinkLabel1.Enabled = True
            Button2.Enabled = True
            Me.Cursor = Cursors.Arrow
        End If
        ' Makes the form invisible and waits one Timer1 tick so the window is not in the capture.
        Me.Opacity = 0
        Timer1.Enabled = True
        Do
            My.Application.DoEvents()
            If (quitting = 1) Then
                Exit Sub
            End If
        Loop While Timer1.Enabled = True
        ' Only the primary screen is captured, at full size from its top-left corner.
        Dim r As Rectangle = Screen.PrimaryScreen.Bounds
        Dim b As New Bitmap(r.Width, r.Height)
        Using g As Graphics = Graphics.FromImage(b)
            g.CopyFromScreen(0, 0, 0, 0, b.Size)
        End Using
        If GetSetting("Operation Center x64 Platform", "Settings", "Sound", 1) = 1 Then
            My.Computer.Audio.Play(My.Application.Info.DirectoryPath & "\Sound_Capture")
        End If
        ' Form19 gets the bitmap, and Form20 starts transparent with its Timer2 running before
        ' ShowDialog blocks.
        Form19.BackgroundImage = b
        Form20.Init()
        ' When lang is "1", the label is switched to English, and the resize handler reruns to lay
        ' it out.
        If Form1.lang.Text = "1" Then
            Form20.Label1.Text = "Make a selection or click into the image to use the full capture."
            Form20.Form20_Resize(Me, e)
        End If
        Form19.Show()
        Form20.Opacity = 0
        Form20.Timer2.Enabled = True
        Form20.ShowDialog()
    End Sub

    Private Sub Form17_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next
        ' Under Mono Application.Exit raises FormClosing again; the close runs once.
        If closingOnce = 1 Then Exit Sub
        closingOnce = 1
        Timer2.Enabled = False
        ' A timestamp seen at load is left in place; otherwise it is removed so a later start is
        ' not stopped.
        If (lastTS0 = 1) Then

        Else
            DeleteSetting("Operation Center x64 Platform", "Timestamp", "capture")
        End If
        quitting = 1
        Application.Exit()
    End Sub

    Private Sub Form17_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        On Error Resume Next
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    Private Sub Form17_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        On Error Resume Next
        ' Left(TimeString, 5) is "HH:mm". For example, a stored "14:05" read at 14:05:30 matches,
        ' so the application exits without showing this form.
        If GetSetting("Operation Center x64 Platform", "Timestamp", "capture", "") = Strings.Left(TimeString, 5) Then
            lastTS0 = 1
            Application.Exit()
        Else
            ' Places the form 40 pixels in from the bottom-right corner of the working area.
            Me.Left = (My.Computer.Screen.WorkingArea.Left + My.Computer.Screen.WorkingArea.Width) - Me.Width - 40
            Me.Top = (My.Computer.Screen.WorkingArea.Top + My.Computer.Screen.WorkingArea.Height) - Me.Height - 40
            If Form1.lang.Text = "1" Then
                LinkLabel1.Text = "Set delay"
                Button2.Text = "Mass-capture"
            End If
            If Form60.isOn.Text = "1" Then
                Me.BackColor = Form60.BackColor
                LinkLabel1.ActiveLinkColor = Color.FromArgb(224, 224, 255)
                LinkLabel1.VisitedLinkColor = Color.FromArgb(224, 224, 255)
                LinkLabel1.LinkColor = Color.FromArgb(224, 224, 255)
            End If
            ' Centres the link horizontally under Button1.
            LinkLabel1.Left = Button1.Left + Fix(Button1.Width / 2) - LinkLabel1.Width / 2
            Me.Icon = Form1.Icon
            Me.Opacity = 1
            Timer2.Enabled = True
            ' Calling the handler directly writes the timestamp at once, not after the first
            ' interval.
            Timer2_Tick(Me, e)
        End If
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        On Error Resume Next
        Me.Hide()
        Form21.Show()
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next
        Timer1.Enabled = False
    End Sub

    Private Sub HelpToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HelpToolStripMenuItem.Click
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor
        Shell(My.Application.Info.DirectoryPath & "\OC-all-CPUs-Ext.exe /help18", AppWinStyle.NormalFocus, False, -1)
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub Button1_KeyDown(sender As Object, e As KeyEventArgs) Handles Button1.KeyDown
        On Error Resume Next
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    Private Sub Button2_KeyDown(sender As Object, e As KeyEventArgs) Handles Button2.KeyDown
        On Error Resume Next
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub


    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        On Error Resume Next
        ' Writes the setting only when the minute changes, not on every tick.
        If lastTS = Strings.Left(TimeString, 5) Then Exit Sub
        lastTS = Strings.Left(TimeString, 5)
        SaveSetting("Operation Center x64 Platform", "Timestamp", "capture", lastTS)
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        On Error Resume Next
        Form64.initForm()
        Form64.ShowDialog()
        Button1.Focus()
    End Sub

    Private Sub Timer3_Tick(sender As Object, e As EventArgs) Handles Timer3.Tick
        On Error Resume Next
        ' Disabling the timer ends the delay loop in Button1_Click.
        Timer3.Enabled = False
    End Sub

    Private Sub Timer4_Tick(sender As Object, e As EventArgs) Handles Timer4.Tick
        On Error Resume Next
        ' Runs once, moving focus to Button1.
        Timer4.Enabled = False
        Button1.Focus()
    End Sub
End Class
