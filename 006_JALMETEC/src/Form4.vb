Imports System.Net

' New folder in the active pane: "1" local (MkDir), "2" server (FTP MKD). The local half follows
' 007's "Neuen Ordner erstellen" dialog.
Public Class Form4

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        On Error Resume Next
        Me.Close()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' With On Error Resume Next a failing MkDir or MKD raises nothing, which is why the result
        ' is checked afterwards: locally on the disk, on the server in the new listing.
        On Error Resume Next
        Dim vorhanden As Boolean = False, erstellt As Boolean = False
        ' Subfolders are not created in this step, so separators are refused with the other
        ' characters that a name must not hold.
        If TextBox1.Text = "" Or TextBox1.Text.IndexOfAny("/\:*?<>|".ToCharArray) >= 0 Then
            If Form3.lang.Text = "1" Then
                MsgBox("The name contains characters that are not allowed.", MsgBoxStyle.Critical, Me.Text)
            Else
                MsgBox("Der Name enthält nicht erlaubte Zeichen.", MsgBoxStyle.Critical, Me.Text)
            End If
            Exit Sub
        End If
        If Form3.Fenster.Text = "2" Then
            For i = 0 To Form1.ListView2.Items.Count - 1
                If LCase(Form1.ListView2.Items(i).Text) = LCase(TextBox1.Text) Then vorhanden = True
            Next
        Else
            vorhanden = System.IO.Directory.Exists(Form3.locationLocal.Text & TextBox1.Text)
        End If
        If vorhanden Then
            If Form3.lang.Text = "1" Then
                MsgBox("A folder using this name already exists.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "New Folder")
            Else
                MsgBox("Es existiert bereits ein Ordner mit diesem Namen.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Neuer Ordner")
            End If
            TextBox1.SelectAll()
            TextBox1.Focus()
            Exit Sub
        End If

        If Form3.Fenster.Text = "2" Then
            Dim link As FtpWebRequest = DirectCast(FtpWebRequest.Create(Form2.ComboBox1.Text & Form3.locationServer.Text & TextBox1.Text), FtpWebRequest)
            link.Credentials = New NetworkCredential(Form2.TextBox2.Text, Form2.TextBox4.Text)
            link.Method = WebRequestMethods.Ftp.MakeDirectory
            link.GetResponse().Close()
            Form1.EinlesenServer()
            For i = 0 To Form1.ListView2.Items.Count - 1
                If Form1.ListView2.Items(i).Text = TextBox1.Text Then erstellt = True
            Next
        Else
            MkDir(Form3.locationLocal.Text & TextBox1.Text)
            erstellt = System.IO.Directory.Exists(Form3.locationLocal.Text & TextBox1.Text)
            If erstellt Then Form1.EinlesenLokal()
        End If

        If erstellt Then
            Me.Close()
        Else
            If Form3.lang.Text = "1" Then
                MsgBox("The folder could not be created.", MsgBoxStyle.Critical, Me.Text)
            Else
                MsgBox("Der Ordner konnte nicht erstellt werden.", MsgBoxStyle.Critical, Me.Text)
            End If
        End If
    End Sub

    Public Sub initForm()
        On Error Resume Next
        ' The text is cleared on every call because the form instance is reused.
        TextBox1.Text = ""
        If Form3.lang.Text = "1" Then
            Me.Text = "New Folder"
            Button2.Text = "Cancel"
        End If
        If Form10.isOn.Text = "1" Then
            Me.BackColor = Form10.BackColor
        End If
    End Sub
End Class
