' Downloads one image from a typed URL into a chosen folder and then has the main listing reload
' that folder. initForm fills the language texts and restores the last import folder from the
' saved settings. The link label picks a folder through Form3's shared folder dialog. Button1
' works out the file name from the URL, checks it and the folder, follows at most one redirect by
' hand, downloads with a timeout taken from the settings, and clears cached thumbnails for that
' path. State passes between forms through control texts such as Form4.lang, Form4.isOptical and
' Form4.Location.
Imports Microsoft.VisualBasic.FileIO
Imports Microsoft.VisualBasic.CompilerServices
Imports System.IO
Public Class Form6

    ''' <summary>
    ''' Form6_Load is empty, so the texts, the folder and the focus timer are set only when a caller
    ''' runs this before showing the form.
    ''' </summary>
    Sub initForm() 'Initialisiert die Form
        On Error Resume Next

        If Form4.lang.Text = "1" Then 'Sprache ist Englisch
            Me.Text = "Import single Photo from URL"
            Button2.Text = "Cancel"
            Label1.Text = "URL of the image:"
            Label2.Text = "Import to:"
            LinkLabel1.Text = "select"
        End If
        ' The text is set in both languages before positioning so the width is final; the link is
        ' right-aligned to TextBox2, e.g. Left 10 and Width 300 with a 40-wide link give Left 270.
        LinkLabel1.Text = "select"
        LinkLabel1.Left = TextBox2.Left + TextBox2.Width - LinkLabel1.Width
        TextBox1.Text = ""

        ' The saved folder is used only if it still exists; otherwise the current Form4.Location
        ' folder is shown.
        TextBox2.Text = GetSetting("Operation Center x64 Platform", "Settings", "Importieren_Pfad", Form4.Location.Text)
        If IO.Directory.Exists(TextBox2.Text) = False Then
            TextBox2.Text = Form4.Location.Text
        End If

        Me.Enabled = True
        If Form17.isOn.Text = "1" Then
            Me.BackColor = Form17.BackColor
            LinkLabel1.ActiveLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel1.VisitedLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel1.LinkColor = Color.FromArgb(224, 224, 255)
        End If

        ' Focus is deferred to the first timer tick, and the tick turns the timer off, so it fires
        ' once per initForm.
        Timer1.Enabled = True
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        On Error Resume Next
        Timer1.Enabled = False
        TextBox1.Focus()
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        On Error Resume Next

        If e.Button = MouseButtons.Left Then
            ' An empty or missing folder starts the browser at the Desktop instead.
            If TextBox2.Text = "" Then
                Form3.FolderBrowserDialog1.SelectedPath = Microsoft.VisualBasic.FileIO.SpecialDirectories.Desktop
            ElseIf My.Computer.FileSystem.DirectoryExists(TextBox2.Text) = True Then
                Form3.FolderBrowserDialog1.SelectedPath = TextBox2.Text
            Else
                Form3.FolderBrowserDialog1.SelectedPath = Microsoft.VisualBasic.FileIO.SpecialDirectories.Desktop
            End If

            If Form4.lang.Text = "1" Then  ' Englisch
                Form3.FolderBrowserDialog1.Description = "Select a destination folder:"
            Else
                Form3.FolderBrowserDialog1.Description = "Wählen Sie einen Ziel-Ordner aus:"
            End If


3:
            ' GoTo 3 jumps back here, so the dialog reopens after each read-only pick until a
            ' writable folder is chosen or the user cancels.
            If Form3.FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Dim s As String

                s = Form3.FolderBrowserDialog1.SelectedPath
                ' A trailing backslash is added because Button1 joins TextBox2.Text and the file
                ' name directly, e.g. "D:\Pics" becomes "D:\Pics\".
                If Microsoft.VisualBasic.Strings.Right(s, 1) = "\" Then
                Else
                    s = s & "\"
                End If
                ' Only the drive part such as "D:" is checked; the answer comes back as "1" in
                ' Form4.isOptical.Text.
                Form3.checkIfOptical(Microsoft.VisualBasic.Strings.Left(s, 2))
                If Form4.isOptical.Text = "1" Then
                    If Form4.lang.Text = "1" Then 'Sprache ist Englisch
                        MsgBox("The selected drive is read-only.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Me.Text)
                    Else
                        MsgBox("Das ausgewählte Laufwerk kann nicht beschrieben werden.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Me.Text)
                    End If
                    GoTo 3
                End If

                TextBox2.Text = s

            End If
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        On Error Resume Next

        Me.Close()

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        On Error Resume Next


        Dim s As String = ""
        Dim i As Integer

        Dim u As String = TextBox1.Text
        If InStr(u, "?") > 0 Then u = Microsoft.VisualBasic.Strings.Left(u, InStr(u, "?") - 1)

        ' Scans backwards for the last "/" and keeps what follows, giving "cat.jpg"; a URL ending
        ' in "/" or with no slash leaves s empty.
        For i = Len(u) To 1 Step -1
            If Microsoft.VisualBasic.Strings.Right(Microsoft.VisualBasic.Strings.Left(u, i), 1) = "/" Then
                s = Microsoft.VisualBasic.Strings.Right(u, Len(u) - i)
                Exit For
            End If
        Next

        ' Characters that Windows rejects in file names are removed from the derived name.
        s = s.Replace("/", "")
        s = s.Replace(":", "")
        s = s.Replace("*", "")
        s = s.Replace("?", "")
        s = s.Replace("<", "")
        s = s.Replace(">", "")
        s = s.Replace("|", "")

        ' Checks run in order: file name, then folder present, then folder exists, then writable
        ' drive.
        If s = "" Then
            If Form4.lang.Text = "1" Then 'Sprache ist Englisch
                MsgBox("Please also specify the filename inside the URL.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Me.Text)
            Else
                MsgBox("Bitte geben Sie innerhalb der URL auch den entsprechenden Dateinamen an.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Me.Text)
            End If
        ElseIf TextBox2.Text = "" Then
            If Form4.lang.Text = "1" Then 'Sprache ist Englisch
                MsgBox("You must select a destination folder before you can begin.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Me.Text)
            Else
                MsgBox("Sie müssen einen Ziel-Ordner auswählen, bevor Sie beginnen können.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Me.Text)
            End If
        ElseIf IO.Directory.Exists(TextBox2.Text) = False Then
            If Form4.lang.Text = "1" Then 'Sprache ist Englisch
                MsgBox("The selected destination folder does not exist anymore. Please select an other one.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Me.Text)
            Else
                MsgBox("Der ausgewählte Ziel-Ordner existiert nicht mehr. Bitte wählen Sie einen anderen aus.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Me.Text)
            End If
        Else
            Form3.checkIfOptical(Microsoft.VisualBasic.Strings.Left(TextBox2.Text, 2))
            If Form4.isOptical.Text = "1" Then
                If Form4.lang.Text = "1" Then 'Sprache ist Englisch
                    MsgBox("The selected drive is read-only.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Me.Text)
                Else
                    MsgBox("Das ausgewählte Laufwerk kann nicht beschrieben werden.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Me.Text)
                End If
            Else
                ' Disabled while the blocking request runs; every early Exit Sub below enables it
                ' again, and so does the success path before it closes the form.
                Me.Enabled = False

                If (LCase(Microsoft.VisualBasic.Strings.Left(TextBox1.Text, 7)) = "http://") Or (LCase(Microsoft.VisualBasic.Strings.Left(TextBox1.Text, 8)) = "https://") Then
                Else
                    TextBox1.Text = "http://" & TextBox1.Text
                    Me.TextBox1.Refresh()
                End If

                ' The folder is saved before the download, so it is remembered even if the import
                ' then fails.
                SaveSetting("Operation Center x64 Platform", "Settings", "Importieren_Pfad", TextBox2.Text)

                If My.Computer.FileSystem.FileExists(TextBox2.Text & s) = True Then
                    If Form4.lang.Text = "1" Then 'English
                        If MsgBox("A file with the name """ & TextBox2.Text & s & """ already exists. Do you want to overwrite it?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "File already exists") = MsgBoxResult.No Then
                            Me.Enabled = True
                            Exit Sub
                        End If
                    Else  'Deutsch
                        If MsgBox("Es existiert bereits eine Datei mit dem Namen """ & TextBox2.Text & s & """. Soll sie überschrieben werden?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Datei existiert bereits") = MsgBoxResult.No Then
                            Me.Enabled = True
                            Exit Sub
                        End If
                    End If
                    ' Attributes are reset to Normal so a read-only file can be overwritten by the
                    ' download.
                    System.IO.File.SetAttributes(TextBox2.Text & s, FileAttribute.Normal)
                End If

                Me.Cursor = Cursors.WaitCursor


                ' Redirects are not followed automatically; the status code is read as text, so
                ' 301 or 302 start with "30" and count as a redirect.
                Dim objRequest As System.Net.HttpWebRequest = System.Net.WebRequest.Create(TextBox1.Text)
                objRequest.AllowAutoRedirect = False
                Dim objResponse As System.Net.HttpWebResponse = objRequest.GetResponse
                If Microsoft.VisualBasic.Left(objResponse.StatusCode, 2) = "30" Then
                    Dim newURL As String = ""
                    For i = 0 To objResponse.Headers.Keys.Count - 1
                        ' Only an absolute http or https Location value is used; anything else
                        ' leaves the URL unchanged, and only this one hop is followed.
                        If LCase(objResponse.Headers.Keys(i).ToString) = "location" Then
                            newURL = objResponse.Headers(i).ToString
                            If LCase(Microsoft.VisualBasic.Left(newURL, 7)) = "http://" Or LCase(Microsoft.VisualBasic.Left(newURL, 8)) = "https://" Then
                            Else
                                newURL = ""
                            End If
                        End If
                    Next
                    If Len(newURL) > 0 Then
                        TextBox1.Text = newURL
                        Me.TextBox1.Refresh()
                    End If
                End If
                ' This first response only resolves the redirect; DownloadFile below makes its own
                ' request to the final URL.
                objResponse.Close()

                ' Timeout in milliseconds: 7000 by default, 12000 when Longer_Timeout is 1, 20000
                ' when it is 2.
                Dim t As Integer = 7000
                If GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", CStr(0)) = 1 Then
                    t = 12000
                End If

                If GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", CStr(0)) = 2 Then
                    t = 20000
                End If

                ' Clearing Err here keeps an earlier ignored error from being read as a download
                ' failure.
                Err.Clear()
                ' Empty user name and password, no progress UI, and overwrite set to True,
                ' matching the confirmation above.
                My.Computer.Network.DownloadFile(TextBox1.Text, TextBox2.Text & s, "", "", False, t, True)
                ' Under On Error Resume Next a failed download raises nothing, so the error number
                ' and a missing target file are the failure signals here.
                If Err.Number <> 0 Or My.Computer.FileSystem.FileExists(TextBox2.Text & s) = False Then
                    If Form4.lang.Text = "1" Then 'Sprache ist Englisch
                        MsgBox("The photo could not be imported.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Me.Text)
                    Else
                        MsgBox("Das Foto konnte nicht importiert werden.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Me.Text)
                    End If
                    Me.Enabled = True
                    Me.Cursor = Cursors.Arrow
                    Exit Sub
                End If


10:
                Me.Cursor = Cursors.Arrow
                ' These formats only trigger a note; the import itself goes on.
                If Microsoft.VisualBasic.Strings.Right(s, 4) = ".svg" Or Microsoft.VisualBasic.Strings.Right(s, 5) = ".heic" Or Microsoft.VisualBasic.Strings.Right(s, 5) = ".webp" Then
                    If Form4.lang.Text = "1" Then 'Sprache ist Englisch
                        MsgBox("A photo in HEIC/WebP or SVG format was imported. Show Photos cannot display this image format.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Note")
                    Else
                        MsgBox("Es wurde ein Foto im Format HEIC/WebP oder SVG importiert. Die Fotoverwaltung kann dieses Bildformat nicht darstellen.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Hinweis")
                    End If
                End If

                If My.Computer.FileSystem.FileExists(TextBox2.Text & s) Then


                    Dim ff As String
                    ff = TextBox2.Text & s
                    ' The thumbnail cache key is the full path with "\" and ":" turned into "-",
                    ' e.g. "D:\Pics\cat.jpg" becomes "D--Pics-cat.jpg".
                    ff = Microsoft.VisualBasic.Replace(ff, "\", "-")
                    ff = Microsoft.VisualBasic.Replace(ff, ":", "-")

                    ' The old thumbnail and its .info file are deleted so an overwritten image is
                    ' not shown with a stale preview.
                    If IO.File.Exists(Form4.Thumbnails.Text & ff) Then
                        My.Computer.FileSystem.DeleteFile(Form4.Thumbnails.Text & ff)
                    End If
                    If IO.File.Exists(Form4.Thumbnails.Text & ff & ".info") Then
                        My.Computer.FileSystem.DeleteFile(Form4.Thumbnails.Text & ff & ".info")
                    End If

                    ' The listing is switched to the import folder before Form3 reloads, so the
                    ' new file appears in the reloaded view.
                    Form4.Location.Text = TextBox2.Text

                    Form3.setWaitAfterRefreshNow()
                    Form3.EinlesenLokal()

                End If
                ' Mono ignores Close on a disabled modal form.
                Me.Enabled = True
                Me.Close()
            End If
        End If
    End Sub

    Private Sub HelpToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles HelpToolStripMenuItem.Click
        On Error Resume Next

        Me.Cursor = Cursors.WaitCursor
        ' Help is shown by starting a helper program beside the application with the /help08
        ' argument.
        Shell(My.Application.Info.DirectoryPath + "\OC-all-CPUs-Ext.exe /help08", AppWinStyle.NormalFocus)
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub TextBox1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.GotFocus
        On Error Resume Next

        ' Selecting all text on focus lets a pasted URL replace the previous one.
        TextBox1.SelectAll()
    End Sub

    Private Sub Form6_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

    End Sub
End Class
