' Dispatches on the "services_param" value in the application settings store and runs one of three
' jobs. The checksum job hashes the file named in "services_file" and writes its MD5 hex string to
' "services". The verify job checks a temp file under the Documents folder and then shows Form7.
' The print job shows Form8 modally. Most paths end the process with End, so results pass back
' only through settings. On Error Resume Next silently skips any failing line.
Imports System.Text
Imports System.Security.Cryptography
Imports System.IO
Public Class Form6
    Sub ServicesSubArea()
On Error Resume Next

        Me.Hide()
        ' Value 1 computes the MD5 checksum, 2 verifies copied files, 3 to 5 open the print dialog,
        ' and any other value ends the whole process.
        If GetSetting("Operation Center x64 Platform", "Temporary", "services_param", "") = 1 Then
            GoTo 20
        ElseIf GetSetting("Operation Center x64 Platform", "Temporary", "services_param", "") = 2 Then
            GoTo 10
        ElseIf GetSetting("Operation Center x64 Platform", "Temporary", "services_param", "") = 3 Or GetSetting("Operation Center x64 Platform", "Temporary", "services_param", "") = 4 Or GetSetting("Operation Center x64 Platform", "Temporary", "services_param", "") = 5 Then
            Form8.Icon = Form1.Icon
            If Form1.lang.Text = "1" Then
                Form8.Text = "Print"
            End If
            Form8.Timer1.Enabled = True
            Form8.ShowDialog()
            End
        Else
            End
        End If

10:

        Dim newcopy As String
        newcopy = GetSetting("Operation Center x64 Platform", "Temporary", "services_param2", "")
        ' Only "services_param" is cleared here; "services_param2" stays on success and is removed
        ' only on the failure path below.
        DeleteSetting("Operation Center x64 Platform", "Temporary", "services_param")

        Dim verify_doc_dir As String
        verify_doc_dir = FileIO.SpecialDirectories.MyDocuments + "\Operation Center x64 Platform\User\"

        Dim verifysize As Object
        ' An empty "~sha256_verify_<services_param2>.tmp" file counts as a failed verification;
        ' any other length hands over to Form7.
        verifysize = FileLen(verify_doc_dir + "~sha256_verify_" + newcopy + ".tmp")
        If verifysize = 0 Then
            DeleteSetting("Operation Center x64 Platform", "Temporary", "services_param2")

            Me.Hide()
            If Form1.lang.Text = "1" Then
                MsgBox("An error occurred while verifying the copied files.", MsgBoxStyle.SystemModal + MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "Copy")
            Else
                MsgBox("Fehler bei der Verifikation der kopierten Dateien.", MsgBoxStyle.SystemModal + MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "Kopieren")
            End If
            End
        Else
            Form7.Timer1.Enabled = True
            Form7.Show()
        End If
        Exit Sub


20:

        DeleteSetting("Operation Center x64 Platform", "Temporary", "services_param")
        DeleteSetting("Operation Center x64 Platform", "Temporary", "services_param2")

        ' "services" is emptied before hashing, so a run whose hashing lines fail leaves an empty
        ' value rather than an older digest.
        SaveSetting("Operation Center x64 Platform", "Temporary", "services", "")
        Dim md5FilePath As String = GetSetting("Operation Center x64 Platform", "Temporary", "services_file", "")

        ' MD5 Hash mit den Bytes der MD5 Prüfsumme der ausgewählten Datei berechnen
        Dim md5Hash As MD5 = New MD5CryptoServiceProvider()
        ' FileShare.Read still lets other readers open the file while it is being hashed.
        Dim fs As New FileStream(md5FilePath, FileMode.Open, FileAccess.Read, FileShare.Read)
        md5Hash.ComputeHash(fs)
        fs.Close()
        Dim hashBytes As Byte() = md5Hash.Hash
        ' Die Bytes in einen einzigen hexadezimalen String umwandeln
        Dim hashString As New StringBuilder()
        Dim bytee As Byte
        For Each bytee In hashBytes
            ' X2 writes each byte as two uppercase hex digits, so byte 10 becomes "0A" and the 16
            ' MD5 bytes give 32 characters.
            hashString.Append(String.Format("{0:X2}", bytee))
        Next

        SaveSetting("Operation Center x64 Platform", "Temporary", "services", hashString.ToString()) 'MD5 Hash speichern
        End
    End Sub
    Private Sub Form6_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    End Sub
End Class
