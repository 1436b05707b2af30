' Sets up a working folder tree under the user's Documents folder and a marker file next to the
' executable, and computes a file's MD5 or SHA-256 digest as uppercase hex. initRes shows the user
' folder path in WorkDir. Both hash methods write their result into the same SHA256_MD5 text box,
' so the last one called decides what it shows.
Imports System.IO
Imports System.Text
Imports System.Security.Cryptography
Public Class Form2
    Sub initRes()
        ' Any failing step is skipped and the next one runs, so a folder that cannot be created
        ' leaves no error for the caller.
        On Error Resume Next
        WorkDir.Text = My.Computer.FileSystem.SpecialDirectories.MyDocuments + "\Operation Center x64 Platform\" + "User\"
        ' Each folder is checked and created parent first, from the platform root down to its
        ' Eclpb and ZIP subfolders.
        If My.Computer.FileSystem.DirectoryExists(My.Computer.FileSystem.SpecialDirectories.MyDocuments + "\Operation Center x64 Platform\") = False Then MkDir(My.Computer.FileSystem.SpecialDirectories.MyDocuments + "\Operation Center x64 Platform\")
        If My.Computer.FileSystem.DirectoryExists(My.Computer.FileSystem.SpecialDirectories.MyDocuments + "\Operation Center x64 Platform\User\") = False Then MkDir(My.Computer.FileSystem.SpecialDirectories.MyDocuments + "\Operation Center x64 Platform\User\")
        If My.Computer.FileSystem.DirectoryExists(My.Computer.FileSystem.SpecialDirectories.MyDocuments + "\Operation Center x64 Platform\User\Eclpb\") = False Then MkDir(My.Computer.FileSystem.SpecialDirectories.MyDocuments + "\Operation Center x64 Platform\User\Eclpb\")
        If My.Computer.FileSystem.DirectoryExists(My.Computer.FileSystem.SpecialDirectories.MyDocuments + "\Operation Center x64 Platform\User\ZIP\") = False Then MkDir(My.Computer.FileSystem.SpecialDirectories.MyDocuments + "\Operation Center x64 Platform\User\ZIP\")
        ' The marker file is written only when absent, so existing content is kept; file number 1
        ' must not already be open.
        If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath + "\File_ext") = False Then
            FileOpen(1, My.Application.Info.DirectoryPath + "\File_ext", OpenMode.Output)
            PrintLine(1, "OC_x64_Platform")
            FileClose(1)
        End If
    End Sub
    Sub CalculateMD5(ByVal dn As String)
        ' Errors are not skipped, so an exception reaches the caller when the file cannot be read.
        On Error GoTo 0
        Dim Crypto As MD5CryptoServiceProvider
        Dim Stream As FileStream
        Dim Hash() As Byte
        Dim Output As StringBuilder
        Dim Part As Byte
        Crypto = New MD5CryptoServiceProvider
        Stream = New FileStream(dn, FileMode.Open, FileAccess.Read, FileShare.Read)
        ' ComputeHash reads the stream to its end; the digest stays available from Crypto.Hash
        ' after the stream is closed.
        Crypto.ComputeHash(Stream)
        Stream.Close()
        Hash = Crypto.Hash
        Output = New StringBuilder()
        For Each Part In Hash
            ' X2 gives two uppercase hex digits per byte: MD5's 16 bytes become 32 characters,
            ' SHA-256's 32 bytes become 64.
            Output.Append(String.Format("{0:X2}", Part))
        Next
        SHA256_MD5.Text = Output.ToString()
    End Sub
    Sub CalculateSHA256(ByVal dn As String)
        On Error GoTo 0
        Dim Crypto As SHA256CryptoServiceProvider
        Dim Stream As FileStream
        Dim Hash() As Byte
        Dim Output As StringBuilder
        Dim Part As Byte
        Crypto = New SHA256CryptoServiceProvider
        Stream = New FileStream(dn, FileMode.Open, FileAccess.Read, FileShare.Read)
        Crypto.ComputeHash(Stream)
        Stream.Close()
        Hash = Crypto.Hash
        Output = New StringBuilder()
        For Each Part In Hash
            Output.Append(String.Format("{0:X2}", Part))
        Next
        SHA256_MD5.Text = Output.ToString()
    End Sub
    Private Sub Form2_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
End Class
