''' <summary>
''' Download files from a USB device: copies everything on the chosen removable drive into a new
''' sub-folder "USB yyyy-MM-dd HH.mm" of the target folder (the active pane's folder by default).
''' Label4 is the one-time notice that Form1 shows on the first internal import.
''' </summary>
Public Class Form32
    Dim lastDrives As String = ""
    Dim abbruch As Integer = 0
    Dim inside As Integer = 0

    Public Sub initForm()
        On Error Resume Next
        If Form2.lang.Text = "1" Then
            Me.Text = "Download Files from USB Device"
            Label1.Text = "USB device:"
            Label2.Text = "Destination folder:"
            Label4.Text = "Note: under Extras - Options you can choose to open the Windows Explorer instead."
            Button1.Text = "Download"
            Button2.Text = "Cancel"
        End If
        If Form64.isOn.Text = "1" Then
            Me.BackColor = Form64.BackColor
        End If
        If Form2.Fenster.Text = "2" Then TextBox1.Text = Form2.Location_b.Text Else TextBox1.Text = Form2.Location.Text
        Label3.Text = ""
        ProgressBar1.Value = 0
        lastDrives = ""
        EinlesenLaufwerke()
        If ListBox1.Items.Count > 0 Then ListBox1.SelectedIndex = 0
        Timer1.Enabled = True
    End Sub

    ''' <summary>
    ''' Lists the removable drives that are ready, as "X: [label]".
    ''' </summary>
    Sub EinlesenLaufwerke()
        On Error Resume Next
        Dim lastcheck As String = ""
        Dim eintraege As New List(Of String)
        For Each d As IO.DriveInfo In My.Computer.FileSystem.Drives
            If d.DriveType = IO.DriveType.Removable AndAlso d.IsReady Then
                Dim laufwerk As String = Microsoft.VisualBasic.Left(d.Name, 2)
                If d.VolumeLabel <> "" Then laufwerk = laufwerk & " [" & d.VolumeLabel & "]"
                eintraege.Add(laufwerk)
                lastcheck = lastcheck & laufwerk
            End If
        Next
        If lastDrives = lastcheck Then Exit Sub
        lastDrives = lastcheck
        ListBox1.Items.Clear()
        ListBox1.Items.AddRange(eintraege.ToArray)
        If ListBox1.Items.Count > 0 Then ListBox1.SelectedIndex = 0
        If ListBox1.Items.Count = 0 Then
            If Form2.lang.Text = "1" Then Label3.Text = "Connect a USB device." Else Label3.Text = "Schließen Sie ein USB-Gerät an."
        Else
            Label3.Text = ""
        End If
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next
        If inside = 0 Then EinlesenLaufwerke()
    End Sub

    ''' <summary>
    ''' Copies every file below quelle into a new dated folder in ziel, keeping the folder
    ''' structure; returns the new folder, or "" after a cancel. Failed files are counted in fehler.
    ''' </summary>
    Function importieren(quelle As String, ziel As String, ByRef fehler As Integer) As String
        On Error Resume Next
        If Microsoft.VisualBasic.Right(quelle, 1) <> "\" And Microsoft.VisualBasic.Right(quelle, 1) <> "/" Then quelle = quelle & "\"
        If Microsoft.VisualBasic.Right(ziel, 1) <> "\" And Microsoft.VisualBasic.Right(ziel, 1) <> "/" Then ziel = ziel & "\"
        Dim neu As String = ziel & "USB " & Now.ToString("yyyy-MM-dd HH.mm") & "\"
        My.Computer.FileSystem.CreateDirectory(neu)
        Dim dateien() As String = IO.Directory.GetFiles(quelle, "*", IO.SearchOption.AllDirectories)
        ProgressBar1.Maximum = Math.Max(1, dateien.Length)
        ProgressBar1.Value = 0
        fehler = 0
        For Each f As String In dateien
            Label3.Text = f
            Err.Clear()
            My.Computer.FileSystem.CopyFile(f, neu & Mid(f, Len(quelle) + 1), False)
            If Err.Number > 0 Then fehler += 1
            ProgressBar1.Value += 1
            My.Application.DoEvents()
            If abbruch = 1 Then Return ""
        Next
        Return neu
    End Function

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        If ListBox1.SelectedIndex < 0 Or Not My.Computer.FileSystem.DirectoryExists(TextBox1.Text) Then
            If Form2.lang.Text = "1" Then
                MsgBox("Please select a USB device and an existing destination folder.", MsgBoxStyle.Information, Me.Text)
            Else
                MsgBox("Wählen Sie ein USB-Gerät und einen vorhandenen Zielordner aus.", MsgBoxStyle.Information, Me.Text)
            End If
            Exit Sub
        End If
        Dim fehler As Integer = 0
        abbruch = 0
        inside = 1
        Button1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Dim neu As String = importieren(Microsoft.VisualBasic.Left(ListBox1.Text, 2) & "\", TextBox1.Text, fehler)
        Me.Cursor = Cursors.Arrow
        Button1.Enabled = True
        inside = 0
        If fehler > 0 Then
            If Form2.lang.Text = "1" Then
                MsgBox(fehler.ToString & " file(s) could not be copied.", MsgBoxStyle.Critical, Me.Text)
            Else
                MsgBox(fehler.ToString & " Datei(en) konnten nicht kopiert werden.", MsgBoxStyle.Critical, Me.Text)
            End If
        End If
        If neu = "" Then Exit Sub
        Timer1.Enabled = False
        Me.Close()
        ' The pane shows the new folder.
        If Form2.Fenster.Text = "2" Then Form2.Location_b.Text = neu Else Form2.Location.Text = neu
        Form1.EinlesenLokal()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        On Error Resume Next
        If inside = 1 Then
            abbruch = 1
            Exit Sub
        End If
        Timer1.Enabled = False
        Me.Close()
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        On Error Resume Next
        Form1.FolderBrowserDialog1.SelectedPath = TextBox1.Text
        If Form1.FolderBrowserDialog1.ShowDialog = DialogResult.OK Then
            TextBox1.Text = Form1.FolderBrowserDialog1.SelectedPath
            If Microsoft.VisualBasic.Right(TextBox1.Text, 1) <> "\" Then TextBox1.Text = TextBox1.Text & "\"
        End If
    End Sub

    Private Sub Form32_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        On Error Resume Next
        ' The one-time notice is shown only for this opening.
        Label4.Visible = False
    End Sub

End Class
