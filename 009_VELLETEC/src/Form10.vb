' Shows the consent dialog for microphone access by voice input. initForm has to be called before
' the dialog is shown: it applies English texts when Form1.lang is 1 and dark colours when
' Form9.isOn is 1, and otherwise the designer values stay. Only Yes writes anything, a transformed
' consent timestamp, while No just closes.
Imports System.Media
Public Class Form10
    ' Dialog NEIN clicken --------------------------------------------------------
    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        On Error Resume Next
        Me.Close()
    End Sub
    ' ------------------------------------------------------------


    ' Dialog JA clicken ----------------------------------------------------------
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        On Error Resume Next
        Dim dateTime0 As New DateTime(1970, 1, 1, 0, 0, 0, 0)
        ' Seconds elapsed since the epoch built above; the Double from TotalSeconds is rounded
        ' into the Long.
        Dim unixDateTime As Long = (DateTime.Now - dateTime0).TotalSeconds

        ' The saved value is not the raw count: the constant is subtracted and the result doubled,
        ' e.g. 1,000,000,000 seconds is saved as 1,933,326,400.
        unixDateTime = (unixDateTime - 33336800) * 2
        SaveSetting("Operation Center x64 Platform", "Boot", "Speech_C_v18", CStr(unixDateTime))

        Me.Close()
    End Sub
    ' ------------------------------------------------------------


    ' Dialog initialisieren -------------------------------------------------------
    Public Sub initForm()
        On Error Resume Next
        PictureBox1.Image = Form8.icon4_inv.Image

        If Form1.lang.Text = "1" Then
            Me.Text = "Voice Input"
            Label1.Text = "Do you allow Operation Center to access your microphone to record voice input? Processing takes place exclusively locally on this PC."
            LinkLabel1.Text = "Privacy Statement"
            Button1.Text = "Yes"
            Button2.Text = "No"
        End If

        If Form9.isOn.Text = "1" Then
            Me.BackColor = Form9.BackColor
            ' Dark mode sets all three link colour states to the same light value.
            LinkLabel1.ActiveLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel1.VisitedLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel1.LinkColor = Color.FromArgb(224, 224, 255)
        End If
    End Sub
    ' ------------------------------------------------------------


    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor

        If Form1.lang.Text = "1" Then
            ' The privacy page opens through explorer.exe, with the English or German address
            ' chosen by Form1.lang.
            Shell("explorer.exe ""https://www.vendor.example/privacy.php""", AppWinStyle.NormalFocus)
        Else
            Shell("explorer.exe ""https://www.vendor.example/datenschutz.php""", AppWinStyle.NormalFocus)
        End If

        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub Form10_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
End Class
