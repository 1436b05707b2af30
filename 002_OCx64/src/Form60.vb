''' <summary>
''' Collects a ZIP archive path and compression level, saves both with SaveSetting, then starts
''' packing through Form1.addToZIP. The target path is kept in Form1.SaveFileDialog1.FileName, which
''' this form shares: typing in TextBox1 rebuilds it on every change, and the Browse link sets it
''' straight from the dialog. The noRefreshNow and overwriteOk fields coordinate those two paths.
''' initForm should run before the form is shown, because it resets both fields, applies English
''' captions when Form2.lang is "1", and restores the saved compression choice.
''' </summary>
Public Class Form60
    ''' <summary>
    ''' Set to 1 while the Browse handler writes into TextBox1, so TextChanged does not rebuild a
    ''' file name the dialog already supplied in full.
    ''' </summary>
    Private noRefreshNow
    ''' <summary>
    ''' The path last picked through the save dialog; while the target still equals it, Button1
    ''' skips its own overwrite prompt.
    ''' </summary>
    Private overwriteOk As String
    Private Sub TextBox1_GotFocus(sender As Object, e As EventArgs) Handles TextBox1.GotFocus
        On Error Resume Next
        TextBox1.SelectAll()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        On Error Resume Next
        Me.Close()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        If TextBox1.Text = "" Then
            ' Form2.lang "1" selects English messages; any other value uses German.
            If Form2.lang.Text = "1" Then
                MsgBox("You must specify an archive name.", vbCritical, Me.Text)
            Else
                MsgBox("Sie müssen einen Archivnamen angeben.", vbCritical, Me.Text)
            End If
        Else
            ' The empty Then branch means the path came unchanged from Browse, so no overwrite
            ' question is asked here.
            If overwriteOk = Form1.SaveFileDialog1.FileName Then
            Else
                If My.Computer.FileSystem.FileExists(Form1.SaveFileDialog1.FileName) Then
                    If Form2.lang.Text = "1" Then
                        If MsgBox("A file with the name """ & Form1.SaveFileDialog1.FileName & """ already exists. Do you want to overwrite it?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "File already exists") = MsgBoxResult.Yes Then
                            GoTo 10
                        Else
                            Exit Sub
                        End If
                    Else
                        If MsgBox("Es existiert bereits eine Datei mit dem Namen """ & Form1.SaveFileDialog1.FileName & """. Soll sie überschrieben werden?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Datei existiert bereits") = MsgBoxResult.Yes Then
                            GoTo 10
                        Else
                            Exit Sub
                        End If
                    End If
                End If
            End If
10:
            SaveSetting("Operation Center x64 Platform", "Settings", "ZIP_Pfad", Form1.SaveFileDialog1.FileName)
            ' The old level is deleted first, so choosing RadioButton3 leaves the key absent, and
            ' initForm's default of 2 then selects it again.
            DeleteSetting("Operation Center x64 Platform", "Settings", "ZIP_Compr_Level")
            If RadioButton1.Checked Then
                SaveSetting("Operation Center x64 Platform", "Settings", "ZIP_Compr_Level", 0)
            End If
            If RadioButton2.Checked Then
                SaveSetting("Operation Center x64 Platform", "Settings", "ZIP_Compr_Level", 1)
            End If
            ' The dialog is hidden while addToZIP runs and closed only after it returns.
            Me.Hide()
            Form1.Activate()
            Form1.addToZIP()
            Me.Close()
        End If
    End Sub
    Sub initForm()
        On Error Resume Next
        noRefreshNow = 0
        overwriteOk = ""
        If Form2.lang.Text = "1" Then
            Me.Text = "Pack in ZIP Archive"
            Button2.Text = "Cancel"
            Label1.Text = "Archive name:"
            Label2.Text = "Compression:"
            RadioButton1.Text = "&none"
            RadioButton2.Text = "&fast"
            RadioButton3.Text = "&best"
            LinkLabel1.Text = "Browse..."
        End If
        ' A missing key yields the default 2, which checks RadioButton3.
        If GetSetting("Operation Center x64 Platform", "Settings", "ZIP_Compr_Level", 2) = 0 Then RadioButton1.Checked = True
        If GetSetting("Operation Center x64 Platform", "Settings", "ZIP_Compr_Level", 2) = 1 Then RadioButton2.Checked = True
        If GetSetting("Operation Center x64 Platform", "Settings", "ZIP_Compr_Level", 2) = 2 Then RadioButton3.Checked = True
        ' When Form64.isOn is "1", this form takes Form64's back color and light link colors.
        If Form64.isOn.Text = "1" Then
            Me.BackColor = Form64.BackColor
            LinkLabel1.ActiveLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel1.VisitedLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel1.LinkColor = Color.FromArgb(224, 224, 255)
        End If
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then

            If Form2.lang.Text = "1" Then
                Form1.SaveFileDialog1.Title = "Pack in ZIP Archive"
                Form1.SaveFileDialog1.Filter = "ZIP Archives (*.zip)|*.zip|All Files (*.*)|*.*"
            Else
                Form1.SaveFileDialog1.Title = "In ZIP-Archiv packen"
                Form1.SaveFileDialog1.Filter = "ZIP-Archive (*.zip)|*.zip|Alle Dateien (*.*)|*.*"
            End If

            If Form1.SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' The flag brackets the TextBox1 assignment so that TextChanged exits early and
                ' leaves the dialog's full path untouched.
                noRefreshNow = 1
                TextBox1.Text = Form1.SaveFileDialog1.FileName
                overwriteOk = Form1.SaveFileDialog1.FileName
                noRefreshNow = 0
            End If
        End If
    End Sub
    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        On Error Resume Next
        If noRefreshNow = 1 Then Exit Sub
        Dim CLT As String = TextBox1.Text
        ' The ending is compared in lowercase, so "a.ZIP" is left as is, while "backup" becomes
        ' "backup.zip".
        If LCase(Microsoft.VisualBasic.Right(CLT, 4)) = ".zip" Then
        Else
            CLT &= ".zip"
        End If
        ' Text containing a backslash is taken as a full path. Otherwise a Form2 folder is
        ' prepended by plain concatenation with no separator added: Location_b when Form2.Fenster
        ' is "2", else Location.
        If InStr(CLT, "\") > 0 Then
            Form1.SaveFileDialog1.FileName = CLT
        Else
            If Form2.Fenster.Text = "2" Then
                Form1.SaveFileDialog1.FileName = Form2.Location_b.Text & CLT
            Else
                Form1.SaveFileDialog1.FileName = Form2.Location.Text & CLT
            End If
        End If
    End Sub
    Private Sub HilfeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HilfeToolStripMenuItem.Click
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor
        ' Starts the helper executable from the application folder with the /help71 argument,
        ' showing a wait cursor during the launch.
        Shell(My.Application.Info.DirectoryPath & "\OC-all-CPUs-Ext.exe /help71", vbNormalFocus)
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub Form60_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
End Class
