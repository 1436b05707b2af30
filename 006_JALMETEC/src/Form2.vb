Imports System.IO
Imports System.Net.FtpWebRequest
Imports System.Security.Cryptography
Imports System.Text
''' <summary>
''' Collects an FTP server address, port, user name and password, and either passes the server on to
''' Form1 or tests the login directly. Saved logins are kept as one ".FTP" file per host in a folder
''' under My Documents. Button3 writes an entry, ComboBox1_SelectedIndexChanged reads it back and
''' verifies its checksum, Button4 deletes it, and einlesenEntries rebuilds the list from the
''' folder. The real password lives in TextBox4 while TextBox3 shows asterisks, and pwProtMode stops
''' TextBox3_TextChanged from copying that mask back. Form2_Load must run first because it sets
''' WorkDir, and closing the form ends the program unless Button1 set wentThruOK beforehand.
''' </summary>
Public Class Form2
    ''' <summary>
    ''' Folder that holds the .FTP entries, ending in a backslash so file names can be appended
    ''' directly; it stays empty until Form2_Load runs.
    ''' </summary>
    Dim WorkDir As String
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        On Error Resume Next
        Application.Exit()
    End Sub

    ''' <summary>
    ''' Both are untyped. wentThruOK = 1 lets the form close without ending the program, and
    ''' pwProtMode = 2 suppresses the TextBox3 to TextBox4 mirroring while code writes the mask.
    ''' </summary>
    Dim pwProtMode, wentThruOK
    ''' <summary>
    ''' Filled by getFragments just before key derivation and blanked again right after use.
    ''' </summary>
    Dim r4, r5 As String

    ''' <summary>
    ''' Re-arms the end-the-program-on-close behaviour, for callers that show this form again after
    ''' Button1 has hidden it.
    ''' </summary>
    Public Sub unsetWentThruOK()
        wentThruOK = 0
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        If ComboBox1.Text = "" Then Exit Sub
        If LCase(Microsoft.VisualBasic.Left(ComboBox1.Text, 7)) = "ftps://" Then
            If Form3.lang.Text = "1" Then
                MsgBox("FTPS is not supported.", MsgBoxStyle.Critical, "FTP")
            Else
                MsgBox("FTPS wird nicht unterstützt.", MsgBoxStyle.Critical, "FTP")
            End If
        Else
            Form1.Cursor = Cursors.WaitCursor
            ' Set before Hide so that a later close of this form is treated as a normal exit and
            ' does not reach the End statement in Form2_FormClosing.
            wentThruOK = 1

            Me.Hide()

            Form1.Activate()
            Form1.Refresh()
            ' Stored in the registry so that Form2_Load can restore the checkbox the next time the
            ' form opens.
            If CheckBox2.Checked = True Then
                SaveSetting("Operation Center x64 Platform", "Settings", "Passive_FTP", 1)
            Else
                SaveSetting("Operation Center x64 Platform", "Settings", "Passive_FTP", 0)
            End If

            If LCase(Microsoft.VisualBasic.Left(ComboBox1.Text, 6)) = "ftp://" Then
            Else
                ComboBox1.Text = "ftp://" + ComboBox1.Text
            End If
            If Microsoft.VisualBasic.Right(ComboBox1.Text, 1) = "/" Then ComboBox1.Text = Microsoft.VisualBasic.Left(ComboBox1.Text, Len(ComboBox1.Text) - 1)

            If Len(TextBox1.Text) > 0 Then ComboBox1.Text = ComboBox1.Text + ":" + TextBox1.Text

            ' Called last, once ComboBox1 holds the final address including the port.
            Form1.EinlesenServer()
        End If
    End Sub

    Private Sub Form2_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next
        ' Any close that did not come through Button1, such as the window's close box, terminates
        ' the whole program.
        If wentThruOK = 1 Then Exit Sub
        End
    End Sub

    Private Sub Form2_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        On Error Resume Next
        ' The parent folder has to be created before the child. MkDir fails when a folder already
        ' exists, and On Error Resume Next ignores that.
        WorkDir = FileIO.SpecialDirectories.MyDocuments + "\Operation Center x64 Platform\User\"
        MkDir(FileIO.SpecialDirectories.MyDocuments + "\Operation Center x64 Platform\")
        MkDir(FileIO.SpecialDirectories.MyDocuments + "\Operation Center x64 Platform\User\")
        ' When lang is not "1", the designer's German captions stay in place.
        If Form3.lang.Text = "1" Then
            Me.Text = "Connect to FTP server"
            Label3.Text = "User name:"
            Label4.Text = "Password:"
            Button2.Text = "Cancel"
            Button3.Text = "Save these login details"
            Button4.Text = "Remove these login details"
            CheckBox1.Text = "Also save the password"
            CheckBox2.Text = "Use &passive mode"
            LinkLabel1.Text = "Check login details"
        End If
        If Form10.isOn.Text = "1" Then
            Me.BackColor = Form10.BackColor
            LinkLabel1.ActiveLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel1.VisitedLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel1.LinkColor = Color.FromArgb(224, 224, 255)
        End If
        ' The list is filled before the command-line argument is applied, so the argument's text
        ' overrides whatever the combo box currently shows.
        einlesenEntries()

        If Len(Command()) > 0 Then ComboBox1.Text = Command()

        ' The first read uses default 9, so a missing value leaves the checkbox as designed. Only
        ' a stored 0 or 1 changes it.
        If GetSetting("Operation Center x64 Platform", "Settings", "Passive_FTP", 9) = 0 Then
            CheckBox2.Checked = False
        End If
        If GetSetting("Operation Center x64 Platform", "Settings", "Passive_FTP", 0) = 1 Then
            CheckBox2.Checked = True
            CheckBox2.CheckState = CheckState.Checked
        End If

    End Sub
    Public Sub einlesenEntries()
        On Error Resume Next
        ComboBox1.Items.Clear()

        Dim tmp As String

        tmp = Dir(WorkDir + "*.FTP", vbNormal)
        Do Until tmp = ""
            ComboBox1.Items.Add("ftp://" + Microsoft.VisualBasic.Left(tmp, Len(tmp) - 4))
            tmp = Dir()
        Loop
    End Sub


    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        On Error Resume Next
        ' This message exists only in German. There is no English branch here.
        If ComboBox1.Text = "" Then
            MsgBox("Es wurde keine Serveradresse angegeben.", MsgBoxStyle.Critical, "FTP")
        Else
            If LCase(Microsoft.VisualBasic.Left(ComboBox1.Text, 7)) = "ftps://" Then
                If Form3.lang.Text = "1" Then
                    MsgBox("FTPS is not supported.", MsgBoxStyle.Critical, "FTP")
                Else
                    MsgBox("FTPS wird nicht unterstützt.", MsgBoxStyle.Critical, "FTP")
                End If
            Else
                Dim origpwd As String
                ' Kept because rewriting TextBox3 below mirrors the mask into TextBox4, which then
                ' has to be restored.
                origpwd = TextBox4.Text

                If LCase(Microsoft.VisualBasic.Left(ComboBox1.Text, 6)) = "ftp://" Then
                Else
                    ComboBox1.Text = "ftp://" + ComboBox1.Text
                End If

                ' Saved because clearing the items below also clears the combo box text.
                Dim origFTP As String = ComboBox1.Text
                Dim uleaf4 As String = ""
                ' The password is included only when "also save the password" is ticked. Otherwise
                ' an empty string is encrypted and then discarded at the marker step.
                If CheckBox1.Checked = True Then
                    uleaf4 = TextBox4.Text
                End If
                Dim uleaf1, uleaf2, uleaf3 As String
                uleaf1 = "PLACEHOLDER_KEY_PART_1"
                uleaf2 = "PLACEHOLDER_KEY_PART_2"
                uleaf3 = "PLACEHOLDER_KEY_PART_3"

                Dim sha256Oc As SHA256
                sha256Oc = SHA256.Create()


                ' r4 must be filled before it is hashed into the salt, and it is cleared straight
                ' after.
                getFragments()
                Dim uleaf5 As String = sha256Oc.ComputeHash(Encoding.UTF8.GetBytes("_int384" + uleaf3 + r4)).ToString()
                r4 = ""
                r5 = ""

                ' The reader in ComboBox1_SelectedIndexChanged derives from exactly the same
                ' password and salt inputs, so both blocks must change together or saved entries
                ' will no longer decrypt.
                Dim PDBKDF2ocn As New Rfc2898DeriveBytes(uleaf2 + uleaf1 + uleaf3, Encoding.UTF8.GetBytes(uleaf5))
                uleaf1 = "" : uleaf2 = "" : uleaf3 = "" : uleaf5 = ""
                Dim uleaf7(), uleaf8() As Byte
                ' Both arrays come from one derived byte stream. The first 32 bytes are the
                ' AES-256 key and the next 16 are the IV, so the order of these two calls matters.
                uleaf7 = PDBKDF2ocn.GetBytes(32)
                uleaf8 = PDBKDF2ocn.GetBytes(16)

                ' The ciphertext is stored as Base64 so it fits on one text line of the entry
                ' file.
                Dim AES2ocn As Aes = Aes.Create()
                Dim encryptor As ICryptoTransform = AES2ocn.CreateEncryptor(uleaf7, uleaf8)
                Dim plainBytes() As Byte = Encoding.UTF8.GetBytes(uleaf4)
                uleaf4 = Convert.ToBase64String(encryptor.TransformFinalBlock(plainBytes, 0, plainBytes.Length))

                ' This 16-character marker tells the reader to use AES. It is written even when no
                ' password is saved, in which case the field holds only the marker.
                Dim leafPW As String = "#OCPv3__________"
                If TextBox4.Text = "" Or CheckBox1.Checked = False Then uleaf4 = ""
                uleaf4 = leafPW + uleaf4


                Dim tmp As String = "0540000362910000m" + ComboBox1.Text + TextBox1.Text + Microsoft.VisualBasic.Right(ComboBox1.Text, Len(ComboBox1.Text) - 6) + Microsoft.VisualBasic.Right(ComboBox1.Text, 23) + TextBox2.Text + Microsoft.VisualBasic.Left(TextBox2.Text, 4) + "0820000777" + uleaf4 + "99800007600b"
                Dim julia As Integer 'erzeugung der pruefsumme
                ' The checksum is 17 plus the character code of every character. For example, a
                ' string "AB" would give 17 + 65 + 66 = 148.
                julia = 17
                For i = 1 To Len(tmp)
                    julia = julia + Asc(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(tmp, i), 1))
                Next
                FileOpen(1, WorkDir + Microsoft.VisualBasic.Right(ComboBox1.Text, Len(ComboBox1.Text) - 6) + ".FTP", OpenMode.Output)

                ' The four lines are written in a fixed order, user, password field, port and
                ' checksum, and the reader reads them in that same order.
                PrintLine(1, TextBox2.Text) 'Username
                PrintLine(1, uleaf4) 'pw
                PrintLine(1, TextBox1.Text)
                PrintLine(1, julia.ToString())
                FileClose(1)

                Dim tmp2 As String
                ComboBox1.Items.Clear()
                tmp2 = Dir(WorkDir + "*.FTP", vbNormal)
                Do Until tmp2 = ""
                    ComboBox1.Items.Add("ftp://" + Microsoft.VisualBasic.Left(tmp2, Len(tmp2) - 4))
                    tmp2 = Dir()
                Loop
                ComboBox1.Text = origFTP

                ' Builds one asterisk per password character. Setting TextBox3 fires TextChanged,
                ' and since pwProtMode is not 2 here, TextBox4 receives the mask until the next
                ' line restores it.
                Dim aa As String = ""
                For i = 1 To Len(origpwd)
                    aa = aa + "*"
                Next
                TextBox3.Text = aa
                TextBox4.Text = origpwd

                ' Restoring the combo box text fired ComboBox1_TextChanged, which disabled this
                ' button, so it is enabled again afterwards.
                Button4.Enabled = True
            End If
        End If
    End Sub

    Private Sub ComboBox1_GotFocus(sender As Object, e As EventArgs) Handles ComboBox1.GotFocus
        On Error Resume Next
        ComboBox1.SelectAll()
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        On Error Resume Next
        Dim fileLength As Integer = 0

        fileLength = FileLen(WorkDir + Microsoft.VisualBasic.Right(ComboBox1.Text, Len(ComboBox1.Text) - 6) + ".FTP")
        If fileLength = 0 Then Exit Sub

        FileOpen(1, WorkDir + Microsoft.VisualBasic.Right(ComboBox1.Text, Len(ComboBox1.Text) - 6) + ".FTP", OpenMode.Input)
        Dim tmpFTPuser As String = LineInput(1)
        Dim tmpFTPpwd As String = LineInput(1)
        Dim tmpFTPport As String = LineInput(1)
        Dim tmpFTPchksum As String = LineInput(1)

        FileClose(1)

        ' The raw stored field is kept because the checksum covers the stored form, not the
        ' decoded password.
        Dim tmpFTPpwdWrite As String = tmpFTPpwd
        Dim tmp As String
        ' The first 16 characters select one of three stored formats: the AES marker, the older
        ' "#OCPv2" shift scheme, or plain shifted text with no marker.
        If Microsoft.VisualBasic.Left(tmpFTPpwd, 16) = "#OCPv3__________" Then
            Dim uleaf1, uleaf2, uleaf3 As String
            uleaf1 = "PLACEHOLDER_KEY_PART_1"
            uleaf2 = "PLACEHOLDER_KEY_PART_2"
            uleaf3 = "PLACEHOLDER_KEY_PART_3"

            Dim sha256Oc As SHA256
            sha256Oc = SHA256.Create()


            getFragments()
            Dim uleaf5 As String = sha256Oc.ComputeHash(Encoding.UTF8.GetBytes("_int384" + uleaf3 + r4)).ToString()
            r4 = ""
            r5 = ""

            ' These must match the derivation in Button3 exactly, so that the same key and IV come
            ' out.
            Dim PDBKDF2ocn As New Rfc2898DeriveBytes(uleaf2 + uleaf1 + uleaf3, Encoding.UTF8.GetBytes(uleaf5))
            uleaf1 = "" : uleaf2 = "" : uleaf3 = "" : uleaf5 = ""
            Dim uleaf7(), uleaf8() As Byte
            uleaf7 = PDBKDF2ocn.GetBytes(32)
            uleaf8 = PDBKDF2ocn.GetBytes(16)

            Dim AES2ocn As Aes = Aes.Create()
            Dim decryptor As ICryptoTransform = AES2ocn.CreateDecryptor(uleaf7, uleaf8)
            ' The 16-character marker is stripped before the rest is decoded from Base64 and
            ' decrypted.
            Dim oBuffer() As Byte = Convert.FromBase64String(Microsoft.VisualBasic.Right(tmpFTPpwd, Len(tmpFTPpwd) - 16))
            tmpFTPpwd = Encoding.UTF8.GetString(decryptor.TransformFinalBlock(oBuffer, 0, oBuffer.Length))
        ElseIf Microsoft.VisualBasic.Left(tmpFTPpwd, 16) = "#OCPv2__________" Then
            ' Changing i inside the For loop makes it skip characters. The first read character
            ' code is shifted by +1, the next by -1, and so on alternately. Positions 1, 3, 6, 10,
            ' 17, 25 are read, because each step adds the growing cntr plus padding 2 once cntr
            ' exceeds 3, or 6 once it exceeds 7.
            tmp = Microsoft.VisualBasic.Right(tmpFTPpwd, Len(tmpFTPpwd) - 16)
            Dim toggle As Integer = 0
            Dim out As String = ""
            Dim cntr As Integer = 0
            Dim i, padding As Integer
            For i = 1 To Len(tmp)
                padding = 0
                If toggle = 1 Then
                    out = out + Chr((Asc(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(tmp, i), 1))) - 1)
                    cntr = cntr + 1
                    i = i + cntr
                    If cntr > 3 Then padding = 2
                    If cntr > 7 Then padding = 6
                    i = i + padding
                    toggle = 0
                Else
                    out = out + Chr((Asc(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(tmp, i), 1))) + 1)
                    cntr = cntr + 1
                    i = i + cntr
                    If cntr > 3 Then padding = 2
                    If cntr > 7 Then padding = 6
                    i = i + padding
                    toggle = 1
                End If
            Next
            tmpFTPpwd = out

        Else
            ' This subtracts 1, 2 and 0 from the character codes in a repeating cycle. For
            ' example, "BDc" becomes "ABc".
            Dim out As String = ""
            Dim cntr As Integer = 0
            For i = 1 To Len(tmpFTPpwd)
                cntr = cntr + 1
                If cntr = 3 Then cntr = 0
                out = out + Chr((Asc(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(tmpFTPpwd, i), 1))) - cntr)
            Next
            tmpFTPpwd = out
        End If

10:
        tmp = "0540000362910000m" + ComboBox1.Text + tmpFTPport + Microsoft.VisualBasic.Right(ComboBox1.Text, Len(ComboBox1.Text) - 6) + Microsoft.VisualBasic.Right(ComboBox1.Text, 23) + tmpFTPuser + Microsoft.VisualBasic.Left(tmpFTPuser, 4) + "0820000777" + tmpFTPpwdWrite + "99800007600b"
        Dim julia As Integer 'erzeugung der pruefsumme
        julia = 17
        For i = 1 To Len(tmp)
            julia = julia + Asc(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(tmp, i), 1))
        Next

        ' On a mismatch the user chooses. No leaves the fields untouched, and Yes loads the entry
        ' anyway.
        If julia.ToString() = tmpFTPchksum Then
        Else
            Dim ask As Object
            If Form3.lang.Text = "1" Then
                ask = MsgBox("This entry is damaged or it was tried to be manipulated. Please delete it and create it again." + vbCrLf + vbCrLf + "Do you want to continue?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, Me.Text)
            Else
                ask = MsgBox("Dieser Eintrag ist beschädigt oder es wurde zu manipulieren versucht. Bitte löschen Sie ihn und erstellen Sie ihn neu." + vbCrLf + vbCrLf + "Möchten Sie dennoch fortfahren?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, Me.Text)
            End If
            If ask = vbNo Then Exit Sub
        End If

        TextBox1.Text = tmpFTPport
        TextBox2.Text = tmpFTPuser
        TextBox4.Text = tmpFTPpwd

        Dim aa As String = ""
        For i = 1 To Len(TextBox4.Text)
            aa = aa + "*"
        Next
        ' pwProtMode is held at 2 while the mask is written, so TextBox4 keeps the decoded
        ' password instead of asterisks.
        pwProtMode = 2
        TextBox3.Text = aa
        pwProtMode = 0

        ' This lets the entry that was just loaded be removed with Button4.
        Button4.Enabled = True

    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        On Error Resume Next
        ' The attributes are reset to Normal first, so that a read-only flag does not stop the
        ' delete. The path is derived exactly as it is when the entry is saved.
        File.SetAttributes(WorkDir + Microsoft.VisualBasic.Right(ComboBox1.Text, Len(ComboBox1.Text) - 6) + ".FTP", FileAttribute.Normal)
        My.Computer.FileSystem.DeleteFile(WorkDir + Microsoft.VisualBasic.Right(ComboBox1.Text, Len(ComboBox1.Text) - 6) + ".FTP")

        einlesenEntries()

        ComboBox1.Text = ""
        TextBox1.Text = ""
        TextBox2.Text = ""
        ' Clearing TextBox3 also blanks TextBox4 through TextBox3_TextChanged.
        TextBox3.Text = ""
    End Sub

    Private Sub ComboBox1_TextChanged(sender As Object, e As EventArgs) Handles ComboBox1.TextChanged
        ' Any edit to the server text disables removal, so Button4 only acts on an entry that was
        ' just loaded or saved.
        Button4.Enabled = False
    End Sub

    Private Sub TextBox2_GotFocus(sender As Object, e As EventArgs) Handles TextBox2.GotFocus
        On Error Resume Next
        TextBox2.SelectAll()
    End Sub

    Private Sub TextBox3_GotFocus(sender As Object, e As EventArgs) Handles TextBox3.GotFocus
        On Error Resume Next
        TextBox3.SelectAll()
    End Sub

    Private Sub HilfeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HilfeToolStripMenuItem.Click
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor
        ' Shell does not wait for the helper program, so the cursor is reset straight away.
        Shell(My.Application.Info.DirectoryPath + "\OC-all-CPUs-Ext.exe /help10", vbNormalFocus)
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub TextBox3_TextChanged(sender As Object, e As EventArgs) Handles TextBox3.TextChanged
        On Error Resume Next
        ' Typed input is copied into TextBox4, which is the password that is saved and tested.
        ' This is skipped while code writes the mask.
        If pwProtMode = 2 Then Exit Sub
        TextBox4.Text = TextBox3.Text
    End Sub

    Private Sub TextBox1_GotFocus(sender As Object, e As EventArgs) Handles TextBox1.GotFocus
        On Error Resume Next
        TextBox1.SelectAll()
    End Sub

    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged
        On Error Resume Next
        ' The warning appears on the first toggle in either direction, and the registry flag keeps
        ' it from appearing again.
        If GetSetting("Operation Center x64 Platform", "Settings", "Password_Warning", 0) = 0 Then
            If Form3.lang.Text = "1" Then
                MsgBox("Saving the passwort is a security risk and not recommended.", MsgBoxStyle.Exclamation, "Note")
            Else
                MsgBox("Das Speichern des Passworts stellt ein Sicherheitsrisiko dar und wird nicht empfohlen.", MsgBoxStyle.Exclamation, "Hinweis")
            End If
            SaveSetting("Operation Center x64 Platform", "Settings", "Password_Warning", 1)
        End If
    End Sub


    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        On Error Resume Next
        ' Only left clicks start a test.
        If e.Button = Windows.Forms.MouseButtons.Left Then
            If ComboBox1.Text = "" Then Exit Sub
            If LCase(Microsoft.VisualBasic.Left(ComboBox1.Text, 7)) = "ftps://" Then
                If Form3.lang.Text = "1" Then
                    MsgBox("FTPS is not supported.", MsgBoxStyle.Critical, "FTP")
                Else
                    MsgBox("FTPS wird nicht unterstützt.", MsgBoxStyle.Critical, "FTP")
                End If
            Else
                Me.Cursor = Cursors.WaitCursor

                If LCase(Microsoft.VisualBasic.Left(ComboBox1.Text, 6)) = "ftp://" Then
                Else
                    ComboBox1.Text = "ftp://" + ComboBox1.Text
                End If
                If Microsoft.VisualBasic.Right(ComboBox1.Text, 1) = "/" Then ComboBox1.Text = Microsoft.VisualBasic.Left(ComboBox1.Text, Len(ComboBox1.Text) - 1)

                ' The port goes into the test address only; Ok appends it to the server field.
                Dim testServer As String = ComboBox1.Text
                If Len(TextBox1.Text) > 0 Then testServer = ComboBox1.Text + ":" + TextBox1.Text

                ' The test URL is the server plus an optional port plus the path in
                ' Form3.locationServer. A directory listing is used only to prove that the login
                ' works.
                Dim request As System.Net.FtpWebRequest = System.Net.WebRequest.Create(testServer + Form3.locationServer.Text)
                request.Credentials = New System.Net.NetworkCredential(TextBox2.Text, TextBox4.Text)
                request.Method = System.Net.WebRequestMethods.Ftp.ListDirectoryDetails
                If CheckBox2.Checked = True Then
                    request.UsePassive = True
                Else
                    request.UsePassive = False
                End If
                ' Err is cleared first, so that under On Error Resume Next, Err.Number reflects
                ' only a failure from GetResponse, for example wrong credentials or an unreachable
                ' host.
                Err.Clear()
                Dim response As IO.StreamReader = New IO.StreamReader(request.GetResponse().GetResponseStream())
                ' The cursor is reset before either message is shown, whether the test succeeded
                ' or failed.
                Me.Cursor = Cursors.Arrow
                If Err.Number > 0 Then
                    If Form3.lang.Text = "1" Then
                        MsgBox("A connection to the FTP server could not be established. Check the Internet connection and if the access detail is correct.", MsgBoxStyle.Critical, LinkLabel1.Text)
                    Else
                        MsgBox("Es konnte keine Verbindung mit dem FTP-Server hergestellt werden. Prüfen Sie, ob eine Internetverbindung besteht und die Zugangsdaten korrekt sind.", MsgBoxStyle.Critical, LinkLabel1.Text)
                    End If
                Else
                    If Form3.lang.Text = "1" Then
                        MsgBox("A connection to the FTP server was successfully established.", MsgBoxStyle.Information, LinkLabel1.Text)
                    Else
                        MsgBox("Eine Verbindung mit dem FTP-Server wurde erfolgreich hergestellt.", MsgBoxStyle.Information, LinkLabel1.Text)
                    End If
                End If

            End If
        End If
    End Sub
    ''' <summary>
    ''' Fills r4 and r5 for the key derivation. Both callers blank these fields immediately after
    ''' use.
    ''' </summary>
    Public Sub getFragments()
        On Error Resume Next
        r4 = "PLACEHOLDER_KEY_PART_4" : r5 = "PLACEHOLDER_KEY_PART_5"

    End Sub
End Class
