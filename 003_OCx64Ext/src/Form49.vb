''' <summary>
''' Start of the duplicate-files search (/multiplefiles&lt;folder&gt;): folder and pattern, then Form50
''' scans and Form51 lists. Timestamp\multiple keeps a second copy from starting.
''' </summary>
Public Class Form49

    Private Sub Form49_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        On Error Resume Next
        ' The saved value is compared with the first five characters of TimeString (hours and
        ' minutes, e.g. "14:05"), so a start in the same minute as the stored one exits the whole
        ' application before the form is set up.
        If GetSetting("Operation Center x64 Platform", "Timestamp", "multiple") = Strings.Left(TimeString, 5) Then
            Application.Exit()
            Exit Sub
        End If
        Me.Icon = Form1.Icon
        ' With lang at "1" the labels switch to English; otherwise the designer texts stay.
        If Form1.lang.Text = "1" Then
            Me.Text = "Find Multiple Existing Files"
            Label1.Text = "Folder:"
            Label2.Text = "Files (pattern):"
            Button1.Text = "Start search"
        End If
        If Form60.isOn.Text = "1" Then Me.BackColor = Form60.BackColor
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        On Error Resume Next
        FolderBrowserDialog1.SelectedPath = TextBox1.Text
        If FolderBrowserDialog1.ShowDialog = DialogResult.OK Then TextBox1.Text = FolderBrowserDialog1.SelectedPath
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        ' A folder that does not exist keeps the dialog open, with focus back on the folder box.
        If IO.Directory.Exists(TextBox1.Text) = False Then
            TextBox1.Focus()
            Exit Sub
        End If
        ' A blank pattern becomes "*.*" before the scan starts.
        If Trim(TextBox2.Text) = "" Then TextBox2.Text = "*.*"
        ' This form hides while Form50 runs modally with its timer already on, and closes once
        ' that dialog returns.
        Me.Hide()
        Form50.initForm()
        Form50.Timer1.Enabled = True
        Form50.ShowDialog()
        Me.Close()
    End Sub
End Class
