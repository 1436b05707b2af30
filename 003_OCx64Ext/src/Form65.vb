' Computes MD5 and SHA256 checksums for the file rows of Form51.ListView1 and writes them as
' uppercase hex into sub-items 6 and 7. initForm stores the optional file name and starts Timer1,
' whose first tick does all the hashing and then closes the form. The abbruch flag links the
' Cancel button, FormClosing and the loop, so a close request stops the work instead of closing
' mid-loop.
Imports System.IO

Public Class Form65
    ''' <summary>
    ''' 0 while hashing may run, 1 once a stop was asked for or the loop has finished.
    ''' </summary>
    Dim abbruch 'als 1 kann Funktion abgebrochen werden

    Dim giveDn As String

    Sub initForm(giveDn0 As String)
        On Error Resume Next

        abbruch = 0

        If Form1.lang.Text = "1" Then
            Me.Text = "Show MD5 & SHA256"
            Label1.Text = "Calculating the checksums..."
            Button1.Text = "Cancel"
        End If

        If Form60.isOn.Text = "1" Then
            Me.BackColor = Form60.BackColor
        End If

        giveDn = giveDn0
        Timer1.Enabled = True

    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next

        ' Disabled first so the long-running tick cannot be re-entered while DoEvents pumps
        ' messages.
        Timer1.Enabled = False

        If Form51.ListView1.Columns(6).Width = 0 Then
            Form51.ListView1.Columns(6).Width = Form51.colMeasure.Width
        End If

        If Form51.ListView1.Columns(7).Width = 0 Then
            ' An SHA256 hex string has 64 characters against MD5's 32, so this column is made
            ' wider.
            Form51.ListView1.Columns(7).Width = CInt(Fix(Form51.colMeasure.Width * 1.9))
        End If

        For i = 0 To Form51.ListView1.Items.Count - 1

            ' An empty name hashes every row; otherwise only rows whose text equals it, ignoring
            ' case.
            If Len(giveDn) > 0 Then
                If LCase(Form51.ListView1.Items(i).Text) = LCase(giveDn) Then
                Else
                    GoTo 10
                End If
            End If

            ' Under On Error Resume Next, failures in opening or reading the file show only
            ' through Err.Number, so it must start at zero. The path is sub-item 1 joined directly
            ' with the file name.
            Err.Clear()
            Dim md5cr As New System.Security.Cryptography.MD5CryptoServiceProvider
            Dim streami As New System.IO.FileStream(Form51.ListView1.Items(i).SubItems(1).Text & Form51.ListView1.Items(i).Text, FileMode.Open, FileAccess.Read, FileShare.Read)
            md5cr.ComputeHash(streami)
            streami.Close()
            If Err.Number <> 0 Then
                showHashError(i)
                GoTo 10
            End If
            Dim hash As Byte() = md5cr.Hash()
            Dim sb As New System.Text.StringBuilder
            For Each b As Byte In hash
                sb.Append(String.Format("{0:X2}", b))
            Next
            Form51.ListView1.Items(i).SubItems(6).Text = sb.ToString()

            Dim sha256cr As New System.Security.Cryptography.SHA256CryptoServiceProvider
            streami = New System.IO.FileStream(Form51.ListView1.Items(i).SubItems(1).Text & Form51.ListView1.Items(i).Text, FileMode.Open, FileAccess.Read, FileShare.Read)
            sha256cr.ComputeHash(streami)
            streami.Close()
            If Err.Number <> 0 Then
                showHashError(i)
                GoTo 10
            End If
            Dim hash2 As Byte() = sha256cr.Hash()
            sb = New System.Text.StringBuilder
            For Each b As Byte In hash2
                sb.Append(String.Format("{0:X2}", b))
            Next
            Form51.ListView1.Items(i).SubItems(7).Text = sb.ToString()

10:
            ' Lets Button1 clicks and close requests run and set abbruch between files.
            Application.DoEvents()

            If abbruch = 1 Then Exit For
        Next
        ' Marks the work done so the FormClosing handler lets the following Close through.
        abbruch = 1

        Me.Close()
    End Sub

    Private Sub Form65_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        On Error Resume Next
        If abbruch = 1 Then Exit Sub

        ' A close during hashing is refused once and turned into a stop request; the loop then
        ' ends and closes the form itself.
        If abbruch = 0 Then
            abbruch = 1
            e.Cancel = True
        End If

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        abbruch = 1
    End Sub

    Private Sub showHashError(i As Integer)
        ' Takes the message before clearing Err, so the next file's check starts clean.
        Dim msg As String = Err.Description
        Err.Clear()
        Form51.ListView1.Items(i).SubItems(6).Text = ""
        Form51.ListView1.Items(i).SubItems(7).Text = ""
        If Form1.lang.Text = "1" Then
            MsgBox("The checksum could not be calculated: " & Form51.ListView1.Items(i).Text & vbCrLf & msg)
        Else
            MsgBox("Die Prüfsumme konnte nicht berechnet werden: " & Form51.ListView1.Items(i).Text & vbCrLf & msg)
        End If
    End Sub

    Private Sub Form65_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
End Class
