''' <summary>
''' Lets the user pick a capture delay from a fixed list and stores the chosen list position as the
''' Capture_Delay setting. initForm must run before the form is shown: it fills the list in English
''' when Form1.lang is "1" and in German otherwise, selects the stored position and copies Form60's
''' colour when Form60.isOn is "1". Button1 saves the position and closes, and Button2 closes
''' without saving.
''' </summary>
Public Class Form64

    Private Sub Form64_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Sub initForm()
        On Error Resume Next
        ComboBox1.Items.Clear()
        If Form1.lang.Text = "1" Then
            ComboBox1.Items.Add("none")
            ComboBox1.Items.Add("1 second")
            ComboBox1.Items.Add("2 seconds")
            ComboBox1.Items.Add("3 seconds")
            ComboBox1.Items.Add("5 seconds")
            ComboBox1.Items.Add("10 seconds")
            Me.Text = "Set Delay"
            Label1.Text = "Delay:"
            Button2.Text = "Cancel"
        Else
            ComboBox1.Items.Add("keine")
            ComboBox1.Items.Add("1 Sekunde")
            ComboBox1.Items.Add("2 Sekunden")
            ComboBox1.Items.Add("3 Sekunden")
            ComboBox1.Items.Add("5 Sekunden")
            ComboBox1.Items.Add("10 Sekunden")
        End If

        ' The setting holds a list position, not seconds: position 4 is "5 seconds". A non-numeric
        ' or out-of-range value raises an error that is skipped, leaving nothing selected.
        ComboBox1.SelectedIndex = CInt(GetSetting("Operation Center x64 Platform", "Settings", "Capture_Delay", CStr(0)))

        If Form60.isOn.Text = "1" Then
            Me.BackColor = Form60.BackColor
        End If

    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        On Error Resume Next
        Me.Close()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        SaveSetting("Operation Center x64 Platform", "Settings", "Capture_Delay", CStr(ComboBox1.SelectedIndex))
        Me.Close()
    End Sub

    Private Sub HelpToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HelpToolStripMenuItem.Click
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor
        Shell(My.Application.Info.DirectoryPath & "\OC-all-CPUs-Ext.exe /help18", AppWinStyle.NormalFocus)
        Me.Cursor = Cursors.Arrow

    End Sub
End Class
