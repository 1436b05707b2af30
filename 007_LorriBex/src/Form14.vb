''' <summary>
''' Batch conversion options: target folder, format and size. OK hands the selection to Form12,
''' which reads these controls while it converts.
''' </summary>
Public Class Form14

    ''' <summary>
    ''' Prepares the dialog before it is shown. The English texts apply only when lang is "1";
    ''' otherwise the designer texts stay.
    ''' </summary>
    Sub initForm()
        On Error Resume Next
        If Form4.lang.Text = "1" Then
            Me.Text = "Batch Conversion"
            Label1.Text = "Destination folder:"
            LinkLabel1.Text = "Select..."
            Label2.Text = "Format:"
            RadioButton1.Text = "Keep size"
            RadioButton2.Text = "Size in percent:"
            RadioButton3.Text = "Fit into (width x height):"
            Button2.Text = "Cancel"
        End If
        If Form17.isOn.Text = "1" Then Me.BackColor = Form17.BackColor
        ' The destination defaults to the current location. When that location is "Suchergebnis",
        ' MyPictures with a trailing "\" is used instead.
        If Form4.Location.Text = "Suchergebnis" Then TextBox1.Text = FileIO.SpecialDirectories.MyPictures & "\" Else TextBox1.Text = Form4.Location.Text
        ' JPEG is filled in only when the box is empty, so a format chosen earlier in this form
        ' instance is kept.
        If ComboBox1.Text = "" Then ComboBox1.Text = "JPEG (*.jpg)"
        ComboBox2.Text = GetSetting("Operation Center x64 Platform", "Settings", "Stapelumwandung_Prozent", "50 %")
        ' The stored option 0, 1 or 2 checks exactly one radio button. Any other stored value
        ' leaves all three unchecked.
        Dim opt = GetSetting("Operation Center x64 Platform", "Settings", "Stapelumwandung_Option", 0)
        RadioButton1.Checked = (opt = 0)
        RadioButton2.Checked = (opt = 1)
        RadioButton3.Checked = (opt = 2)
    End Sub

    ''' <summary>
    ''' Disables itself before focusing, so each time the timer is enabled Button1 is focused only
    ''' once.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next
        Timer1.Enabled = False
        Button1.Focus()
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        On Error Resume Next
        ' The shared Form3 folder dialog starts at the typed folder only when it exists, and it
        ' gets its description anew on each open.
        If My.Computer.FileSystem.DirectoryExists(TextBox1.Text) Then Form3.FolderBrowserDialog1.SelectedPath = TextBox1.Text
        If Form4.lang.Text = "1" Then
            Form3.FolderBrowserDialog1.Description = "Select a destination folder:"
        Else
            Form3.FolderBrowserDialog1.Description = "Wählen Sie einen Ziel-Ordner aus:"
        End If
        If Form3.FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then TextBox1.Text = Form3.FolderBrowserDialog1.SelectedPath
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        ' A trailing "\" is added unless the path already ends in "\" or "/", so "D:\Out" becomes
        ' "D:\Out\" before the existence check.
        If Strings.Right(TextBox1.Text, 1) <> "\" And Strings.Right(TextBox1.Text, 1) <> "/" Then TextBox1.Text = TextBox1.Text & "\"
        If My.Computer.FileSystem.DirectoryExists(TextBox1.Text) = False Then
            If Form4.lang.Text = "1" Then MsgBox("The destination folder does not exist.", MsgBoxStyle.Critical, Me.Text) Else MsgBox("Der Zielordner existiert nicht.", MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End If
        ' checkIfOptical gets the drive letter and colon, e.g. "D:", and its result is read back
        ' from Form4.isOptical.
        Form3.checkIfOptical(Strings.Left(TextBox1.Text, 2))
        If Form4.isOptical.Text = "1" Then
            If Form4.lang.Text = "1" Then MsgBox("The selected drive is read-only.", MsgBoxStyle.Critical, Me.Text) Else MsgBox("Das ausgewählte Laufwerk kann nicht beschrieben werden.", MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End If
        ' Fit mode needs both values to be at least 1. Val returns 0 for non-numeric text, so
        ' "abc" is refused.
        If RadioButton3.Checked And (Val(TextBox2.Text) < 1 Or Val(TextBox3.Text) < 1) Then
            If Form4.lang.Text = "1" Then MsgBox("Enter width and height in pixels.", MsgBoxStyle.Critical, Me.Text) Else MsgBox("Geben Sie Breite und Höhe in Pixeln an.", MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End If
        ' The options are saved only after every check above has passed.
        If RadioButton1.Checked Then SaveSetting("Operation Center x64 Platform", "Settings", "Stapelumwandung_Option", 0)
        If RadioButton2.Checked Then SaveSetting("Operation Center x64 Platform", "Settings", "Stapelumwandung_Option", 1)
        If RadioButton3.Checked Then SaveSetting("Operation Center x64 Platform", "Settings", "Stapelumwandung_Option", 2)
        SaveSetting("Operation Center x64 Platform", "Settings", "Stapelumwandung_Prozent", ComboBox2.Text)
        Me.Hide()
        ' initForm sets the search title, so the batch title follows it; Form14 stays open while
        ' Form12 reads its controls.
        Form12.initForm()
        If Form4.lang.Text = "1" Then
            Form12.Text = "Batch Conversion"
            Form12.Label1.Text = "Converting is being prepared..."
        Else
            Form12.Text = "Stapelumwandlung"
            Form12.Label1.Text = "Umwandlung wird vorbereitet..."
        End If
        ' Form12's timer is enabled before ShowDialog, so its ticks can run while the modal dialog
        ' is open. Form14 closes only after Form12 returns.
        Form12.Timer1.Enabled = True
        Form12.ShowDialog()
        Me.Close()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        On Error Resume Next
        Me.Close()
    End Sub

End Class
