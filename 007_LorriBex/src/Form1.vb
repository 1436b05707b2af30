''' <summary>
''' Shows a small photo-import chooser in which each link hides this form, opens a different form
''' modally and then closes this one. Callers run initForm before showing it: it switches the texts
''' to English when Form4.lang is "1", applies Form17's colors when Form17.isOn is "1", and starts
''' Timer1 so that focus moves to the first link. The two web links first read a stored registry
''' setting, and a value of 9 shows a message instead of opening anything. Every handler uses On
''' Error Resume Next, so errors are passed over silently.
''' </summary>
Public Class Form1
    Private Sub LinkLabel4_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel4.LinkClicked
        On Error Resume Next
        ' Only left-button clicks act, and any other button does nothing.
        If e.Button = MouseButtons.Left Then
            Me.Close()
        End If
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        On Error Resume Next
        If e.Button = MouseButtons.Left Then
            ' Opacity 0 hides the chooser while the modal dialog is open, and the instance stays
            ' alive until the Close after ShowDialog returns.
            Me.Opacity = 0.0R
            ' The block is set before Form11 opens and unset after it closes, so it covers the
            ' whole modal session.
            Form3.setBlockWhileSearch()
            Form11.initForm()
            ' This runs after Form11.initForm, so Form11 opens with Timer2 off when
            ' Form4.noDriveUpdateCurrent holds "1".
            If Form4.noDriveUpdateCurrent.Text = "1" Then
                Form11.Timer2.Enabled = False
            End If
            Form11.ShowDialog()
            Form3.unsetBlockWhileSearch()
            Me.Close()
        End If
    End Sub

    Private Sub LinkLabel2_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        On Error Resume Next
        If e.Button = MouseButtons.Left Then
            ' The setting defaults to "0" and is compared numerically, and 9 is the value whose
            ' message says internet access is disabled. The message is English when Form4.lang is
            ' "1" and German otherwise.
            If GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", CStr(0)) = 9 Then
                If Form4.lang.Text = "1" Then
                    MsgBox("The software´s internal access to the Internet is disabled at the moment. You can re-enable it under ""Extras - Options - Internet Access"".", MsgBoxStyle.Information, Me.Text)
                Else
                    MsgBox("Der programminterne Internet-Zugriff ist zurzeit deaktiviert. Unter ""Extras - Optionen - Internet-Zugriff"" können Sie ihn wieder aktivieren.", MsgBoxStyle.Information, Me.Text)
                End If
            Else
                Me.Opacity = 0.0R
                Form2.initForm()
                Form2.ShowDialog()
                Me.Close()
            End If
        End If
    End Sub

    Private Sub LinkLabel3_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked
        On Error Resume Next
        If e.Button = MouseButtons.Left Then
            ' This is the same gate as the web-page link, but a pass opens Form6 instead of Form2.
            If GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", CStr(0)) = 9 Then
                If Form4.lang.Text = "1" Then
                    MsgBox("The software´s internal access to the Internet is disabled at the moment. You can re-enable it under ""Extras - Options - Internet Access"".", MsgBoxStyle.Information, Me.Text)
                Else
                    MsgBox("Der programminterne Internet-Zugriff ist zurzeit deaktiviert. Unter ""Extras - Optionen - Internet-Zugriff"" können Sie ihn wieder aktivieren.", MsgBoxStyle.Information, Me.Text)
                End If
            Else
                Me.Opacity = 0.0R
                Form6.initForm()
                ' Form6's Timer1 is enabled after its initForm and before the modal show.
                Form6.Timer1.Enabled = True
                Form6.ShowDialog()
                Me.Close()
            End If
        End If
    End Sub

    Private Sub HelpToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HelpToolStripMenuItem.Click
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor
        ' Shell starts the helper from the application folder with the /help52 argument and
        ' returns without waiting, so the wait cursor covers only the launch itself.
        Call Shell(My.Application.Info.DirectoryPath & "\OC-all-CPUs-Ext.exe /help52", vbNormalFocus)
        Me.Cursor = Cursors.Arrow
    End Sub

    Sub initForm()
        On Error Resume Next
        ' Any lang value other than "1" leaves the texts set in the designer.
        If Form4.lang.Text = "1" Then
            Me.Text = "Import Photos"
            Me.Label1.Text = "From where do you want to import photos?"
            Me.LinkLabel1.Text = "From a memory card"
            Me.LinkLabel2.Text = "From a web page"
            Me.LinkLabel3.Text = "Single image from a URL"
            Me.LinkLabel4.Text = "Cancel"
        End If
        ' The light color (224, 224, 255) goes to the active, visited and normal states of all
        ' four links.
        If Form17.isOn.Text = "1" Then
            Me.BackColor = Form17.BackColor
            Me.LinkLabel1.ActiveLinkColor = Color.FromArgb(224, 224, 255)
            Me.LinkLabel1.VisitedLinkColor = Color.FromArgb(224, 224, 255)
            Me.LinkLabel1.LinkColor = Color.FromArgb(224, 224, 255)
            Me.LinkLabel2.ActiveLinkColor = Color.FromArgb(224, 224, 255)
            Me.LinkLabel2.VisitedLinkColor = Color.FromArgb(224, 224, 255)
            Me.LinkLabel2.LinkColor = Color.FromArgb(224, 224, 255)
            Me.LinkLabel3.ActiveLinkColor = Color.FromArgb(224, 224, 255)
            Me.LinkLabel3.VisitedLinkColor = Color.FromArgb(224, 224, 255)
            Me.LinkLabel3.LinkColor = Color.FromArgb(224, 224, 255)
            Me.LinkLabel4.ActiveLinkColor = Color.FromArgb(224, 224, 255)
            Me.LinkLabel4.VisitedLinkColor = Color.FromArgb(224, 224, 255)
            Me.LinkLabel4.LinkColor = Color.FromArgb(224, 224, 255)
        End If
        ' Timer1 delays focusing LinkLabel1 until after the form is displayed.
        Me.Timer1.Enabled = True
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next
        ' Turning the timer off first makes the tick run only once.
        Me.Timer1.Enabled = False
        Me.LinkLabel1.Focus()
    End Sub

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
End Class
