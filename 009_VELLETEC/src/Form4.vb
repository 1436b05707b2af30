''' <summary>
''' Shows a small cleanup notice in the bottom-right corner, in English when Form1.lang reads "1".
''' Moving the pointer over the form or its controls restarts a three-second Timer2 countdown, and
''' the form closes when that runs out. The cleanup link checks two stored settings for an ended
''' trial, then arms Timer3, whose tick starts the external cleanup program and closes the form.
''' Every close fades the opacity out in steps paced by Timer1.
''' </summary>
Public Class Form4
    Private inClosing As Object = 0

    Private Sub Form4_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next
        ' The Me.Close at the end re-enters this handler, and the flag makes that second pass
        ' return at once, so the form closes instead of fading again.
        If inClosing = 1 Then Exit Sub
        inClosing = 1
        ' Stopping Timer2 keeps the idle countdown from calling Close during the fade, and it also
        ' makes the cleanup link ignore clicks from then on.
        Timer2.Enabled = False

        Dim Counter As Double
        Counter = 0.9
        ' Each pass sets one opacity step and pumps messages until Timer1 ticks, so Timer1's
        ' interval sets the fade speed. Going from 0.9 down by 0.05 gives about nineteen steps.
        Do
            Timer1.Enabled = True
            Me.Opacity = Counter
            Do
                My.Application.DoEvents()
            Loop Until Timer1.Enabled = False
            Counter -= 0.05
        Loop Until Counter < 0
        Opacity = 0
        Me.Close()
    End Sub

    Private Sub Form4_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next

        ' Anchors the form to the bottom-right of the primary screen's working area. For example,
        ' a working area 1920 wide starting at 0 and a form 300 wide give Left 1620.
        Left = My.Computer.Screen.WorkingArea.Left + My.Computer.Screen.WorkingArea.Width - Width
        Top = My.Computer.Screen.WorkingArea.Top + My.Computer.Screen.WorkingArea.Height - Height

        ' A missing font size defaults to 8, which keeps the designer font.
        If GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8) >= 9 Then LinkLabel3.Font = Form1.mirror.Font

        ' Places LinkLabel3 above LinkLabel1 with a gap of 85 percent of LinkLabel1's height,
        ' truncated. For example, Top 200 and heights of 20 give a gap of 17 and Top 163.
        LinkLabel3.Top = LinkLabel1.Top - (Fix(LinkLabel1.Height * 0.85)) - LinkLabel3.Height

        If Form1.lang.Text = "1" Then
            Label1.Text = "Drive Cleanup"
            Label2.Text = "You can choose which areas and which files shall be cleaned."
            LinkLabel3.Text = "Continue to Clean-Up"
            LinkLabel1.Text = "Do not show these notifications anymore"
        End If
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        On Error Resume Next
        ' Disabling itself is what ends the inner wait loop in FormClosing, so each tick releases
        ' one fade step.
        Timer1.Enabled = False
    End Sub

    Private Sub PictureBox7_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox7.MouseDown
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Form1.Timer3.Enabled = False
            Me.Close()
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        On Error Resume Next
        Me.Close()
    End Sub

    Private Sub Form4_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseMove
        On Error Resume Next
        ' Re-enabling restarts the full three-second countdown. The handlers below repeat this for
        ' each child control, because those controls get their own mouse moves and the form does
        ' not see them.
        Timer2.Enabled = False
        Timer2.Interval = 3000
        Timer2.Enabled = True
    End Sub

    Private Sub LinkLabel3_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LinkLabel3.MouseMove
        On Error Resume Next
        Timer2.Enabled = False
        Timer2.Interval = 3000
        Timer2.Enabled = True
    End Sub

    Private Sub PictureBox3_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox3.MouseMove
        On Error Resume Next
        Timer2.Enabled = False
        Timer2.Interval = 3000
        Timer2.Enabled = True
    End Sub

    Private Sub Label13_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label13.MouseMove
        On Error Resume Next
        Timer2.Enabled = False
        Timer2.Interval = 3000
        Timer2.Enabled = True
    End Sub

    Private Sub Label1_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label1.MouseMove
        On Error Resume Next
        Timer2.Enabled = False
        Timer2.Interval = 3000
        Timer2.Enabled = True
    End Sub

    Private Sub PictureBox7_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox7.MouseMove
        On Error Resume Next
        Timer2.Enabled = False
        Timer2.Interval = 3000
        Timer2.Enabled = True
    End Sub

    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        On Error Resume Next
        Timer2.Enabled = False
        Me.Close()
    End Sub

    Private Sub LinkLabel3_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' The trial counts as over only when the "$$$" value still equals its own default
            ' string and Day exceeds 21. A missing Day defaults to 22, so with neither value
            ' stored this branch is taken.
            If (GetSetting("Operation Center x64 Platform", "boot", "$$$", "6400000008020400000000000103a_00000000ccccc813000000000007800") = "6400000008020400000000000103a_00000000ccccc813000000000007800" And GetSetting("Operation Center x64 Platform", "Settings", "Day", 22) > 21) Then
                If Form1.lang.Text = "1" Then
                    MsgBox("The trial period has expired. We would be pleased to welcome you as a user of the full version!", 16, "Operation Center")
                    ' A Longer_Timeout value of 9 keeps the purchase page from opening.
                    If GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 0) = 9 Then Exit Sub
                    Shell("explorer ""https://www.vendor.example/operationcenter/buy.php?free=1""", 1)
                    Exit Sub
                Else
                    MsgBox("Die Testphase ist abgelaufen. Wir würden uns freuen, Sie als Nutzer der Vollversion begrüßen zu dürfen!", 16, "Operation Center")
                    If GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 0) = 9 Then Exit Sub
                    Shell("explorer ""https://www.vendor.example/operationcenter/kaufen.php?free=1""", 1)
                    Exit Sub
                End If
            End If
            ' Timer2 is off once closing has begun or a dialog is open, so such clicks start
            ' nothing.
            If Timer2.Enabled = False Then Exit Sub
            Cursor = Cursors.WaitCursor
            ' Toggling restarts Timer3, so repeated clicks give a single launch, and the wait
            ' cursor is shown before the launch happens.
            Timer3.Enabled = False
            Timer3.Enabled = True
        End If
    End Sub

    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        On Error Resume Next
        Timer3.Enabled = False
        DeleteSetting("Operation Center x64 Platform", "Temporary", "Quit_all")
        ' The program is looked up next to this executable, and its path is quoted so that spaces
        ' in the folder name still work.
        Shell("""" + My.Application.Info.DirectoryPath + "\OC-all-CPUs-Ext.exe"" /sysclean", AppWinStyle.NormalFocus)
        Cursor = Cursors.Arrow
        Me.Close()
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' Stops the countdown so the form cannot close behind the open dialog.
            Timer2.Enabled = False
            Dim Result As Object
            If Form1.lang.Text = "1" Then
                Result = MsgBox("Do you want to deactivate notifications about cleaning up your system drive?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Recommend Cleanup")
            Else
                Result = MsgBox("Möchten Sie Benachrichtigungen zur Bereinigung Ihres Systemlaufwerks deaktivieren?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Bereinigung vorschlagen")
            End If

            ' Any answer other than Yes restarts the countdown from a full three seconds.
            If Result = vbYes Then
                SaveSetting("Operation Center x64 Platform", "Settings", "Bereinigung", 0)
                Form1.Timer13.Enabled = False
                If Form1.lang.Text = "1" Then
                    MsgBox("Notifications have been disabled. Choose ""Settings"" and here ""Recommend cleanup"" to reactivate this setting at anytime.", MsgBoxStyle.Information, "Recommend Cleanup")
                Else
                    MsgBox("Die Benachrichtigungen wurden deaktiviert. Unter ""Einstellungen"" und dort ""Bereinigung vorschlagen"" können Sie sie jederzeit wieder aktivieren.", MsgBoxStyle.Information, "Bereinigung vorschlagen")
                End If
                Me.Close()
            Else
                Timer2.Enabled = True
            End If
        End If
    End Sub
End Class
