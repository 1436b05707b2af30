''' <summary>
''' Runs a timed self-diagnosis once initForm starts Timer1. After a short pause it hashes each of
''' eighteen program files through Form2, folds the hash and the file size into a number, and
''' compares that number with a value stored in the settings. Any existing file whose number differs
''' is flagged. It then deletes undersized data files in the user's documents folder as a repair,
''' reports the outcome on Label1 and closes. Timer2 acts as a one-shot delay, and the Cancel button
''' or Escape sets abbruch to divert the run to the cancellation message.
''' </summary>
Public Class Form46
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' Any failing statement is skipped and execution continues with the next one.
        On Error Resume Next
        Timer1.Enabled = False
        Dim a, j, k, b As Integer, t As String, m As Long
        Dim nn() As String
        Dim c() As Object
        ' Two Timer2 delays run before the checks begin. abbruch is polled after each pumped
        ' message, so a cancel request jumps to label 70.
        For j = 1 To 2
            Timer2.Enabled = False
            Timer2.Enabled = True
            Do
                System.Windows.Forms.Application.DoEvents()
                If abbruch = 1 Then GoTo 70
            Loop Until Timer2.Enabled = False
        Next
        ' a becomes 1 once any file fails its check and stays 1 for the rest of the loop.
        a = 0
        ReDim nn(17)
        ReDim c(17)
        nn(0) = "OC-all-CPUs.exe"
        nn(1) = "OC-all-CPUs-A.exe"
        nn(2) = "OC-all-CPUs-Ext.exe"
        nn(3) = "OCCln.exe"
        nn(4) = "OCCmpr.exe"
        nn(5) = "OCEdit.exe"
        nn(6) = "OCFix.exe"
        nn(7) = "JALMETEC.exe"
        nn(8) = "LorriBex.exe"
        nn(9) = "OCPreviewExt.exe"
        nn(10) = "VELLETEC.exe"
        nn(11) = "Maintenance.exe"
        nn(12) = "SELRINO_Tools.exe"
        nn(13) = "Resources_A"
        nn(14) = "Resources_B"
        nn(15) = "zip"
        nn(16) = "EULA_DE.rtf"
        nn(17) = "EULA_EN.rtf"
        For j = 0 To 17
            If Form2.lang.Text = "1" Then Label1.Text = "Checking " & nn(j) & "..." Else Label1.Text = "Prüfe " & nn(j) & "..."
            Timer2.Enabled = False
            Timer2.Enabled = True
            Do
                System.Windows.Forms.Application.DoEvents()
                If abbruch = 1 Then GoTo 70
            Loop Until Timer2.Enabled = False
            ' Form2 leaves the hash text in its SHA256_MD5 control, which is read just below.
            Form2.CalculateSHA256(My.Application.Info.DirectoryPath & "\" & nn(j))
            ' Starts at j*3 and adds the character code of every hash character, taken one at a
            ' time from the left. For j = 2 and a hash of "ab" this gives 6 + 97 + 98 = 201.
            b = j * 3
            For k = 1 To Len(Form2.SHA256_MD5.Text)
                b = b + Asc(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.SHA256_MD5.Text, k), 1))
            Next
            ' Reads the stored value for this slot as text, or 0 when no entry exists.
            t = GetSetting("Operation Center x64 Platform", "Selfdiag", "Val_" & j.ToString, 0)
            Dim st As String
            st = t.ToString
            ' Continuing the example, a 1000-byte file gives m = 1000 + 201 * 7 = 2407, which must
            ' equal the stored string exactly.
            m = FileLen(My.Application.Info.DirectoryPath & "\" & nn(j)) + (b * 7)
            ' A matching value skips the flag. A missing file also skips it and is judged
            ' separately at label 20.
            If st = m.ToString OrElse System.IO.File.Exists(My.Application.Info.DirectoryPath & "\" & nn(j)) = False Then GoTo 20          'Checksum
21:
            a = 1
20:
            ' A missing file also counts as corrupted, except for SELRINO_Tools.exe.
            If System.IO.File.Exists(My.Application.Info.DirectoryPath & "\" & nn(j)) = False Then If nn(j) <> "SELRINO_Tools.exe" Then a = 1
        Next
        If Form2.lang.Text = "1" Then Label1.Text = "Finishing the self diagnosis..." Else Label1.Text = "Die Selbstdiagnose wird abgeschlossen..."
        ' These final pauses do not poll abbruch, so cancelling has no effect from this point on.
        For j = 1 To 4
            Timer2.Enabled = False
            Timer2.Enabled = True
            Do
                System.Windows.Forms.Application.DoEvents()
            Loop Until Timer2.Enabled = False
        Next
        ' fa records that a repair deletion happened. It only changes the message when no file was
        ' flagged.
        Dim fa As Integer = 0 'Fehler aufgetreten.
        If My.Computer.FileSystem.FileExists(FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\OC2025-all-CPUs-Package") = True Then
            ' A package file under 24000 bytes is deleted, and fa is set only after the file is
            ' confirmed gone.
            If FileLen(FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\OC2025-all-CPUs-Package") < 24000 Then My.Computer.FileSystem.DeleteFile(FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\OC2025-all-CPUs-Package") : If My.Computer.FileSystem.FileExists(FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\OC2025-all-CPUs-Package") = False Then fa = 1
        End If
        If My.Computer.FileSystem.FileExists(FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\VELLETEC.data") = True Then
            ' Here fa is set right after the delete call, without checking that the file is gone.
            If FileLen(FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\VELLETEC.data") < 280000 Then My.Computer.FileSystem.DeleteFile(FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\VELLETEC.data") : fa = 1
        End If
        If My.Computer.FileSystem.FileExists(FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\Worldmap") = True Then
            If FileLen(FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\Worldmap") < 42000 Then My.Computer.FileSystem.DeleteFile(FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\Worldmap") : fa = 1
        End If
        ' A flagged file takes priority over a repair in the report and also notifies Form1.
        If a = 1 Then
            Form1.setSelfDiagError()
            If Form2.lang.Text = "1" Then Label1.Text = "At least one corrupted or changed file was found." Else Label1.Text = "Es wurde mindestens eine beschädigte oder veränderte Datei gefunden."
        ElseIf fa = 1 Then
            If Form2.lang.Text = "1" Then Label1.Text = "A repair was made." Else Label1.Text = "Es wurde eine Reparatur vorgenommen."
        Else
            If Form2.lang.Text = "1" Then Label1.Text = "No problems were found." Else Label1.Text = "Es wurden keine Probleme festgestellt."
        End If
        For j = 1 To 5
            Timer2.Enabled = False
            Timer2.Enabled = True
            Do
                System.Windows.Forms.Application.DoEvents()
            Loop Until Timer2.Enabled = False
        Next
        Me.Close()
        Exit Sub
70:     If Form2.lang.Text = "1" Then Label1.Text = "Cancelled by user." Else Label1.Text = "Abbruch durch Nutzer."
        For j = 1 To 6
            Timer2.Enabled = False
            Timer2.Enabled = True
            Do
                System.Windows.Forms.Application.DoEvents()
            Loop Until Timer2.Enabled = False
        Next
        Me.Close()
    End Sub
    ''' <summary>
    ''' Resets abbruch and starts Timer1, whose tick runs the whole diagnosis.
    ''' </summary>
    Public Sub initForm()
        On Error Resume Next
        If Form2.lang.Text = "1" Then Label1.Text = "Initialising the self diagnosis..." Else Label1.Text = "Die Selbstdiagnose wird vorbereitet..."
        Label2.Text = ""
        Timer1.Enabled = True
        abbruch = 0
    End Sub
    Private Sub Form46_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        On Error Resume Next
        ' Escape pressed on the form acts like the Cancel button.
        If e.KeyCode = Keys.Escape Then Button1_Click(Me, e)
    End Sub
    Private Sub Form46_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        On Error Resume Next
        ' Copying the image into a new Bitmap and disposing the loaded one releases the lock that
        ' Image.FromFile holds. This lets the repair step delete the file later.
        Dim img As Image = Image.FromFile(FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\OC2025-all-CPUs-Package")
        Boxshot.Image = New Bitmap(img)
        img.Dispose()
        If Form2.lang.Text = "1" Then
            Me.Text = "Self-Diagnosis"
            Button1.Text = "Cancel"
        End If
        ' Takes the background colour from Form64 when its isOn text is "1".
        If Form64.isOn.Text = "1" Then Me.BackColor = Form64.BackColor
    End Sub
    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        On Error Resume Next
        ' Turning the timer off after a single tick is what ends each delay loop.
        Timer2.Enabled = False
    End Sub
    ''' <summary>
    ''' Untyped flag that is 0 after initForm and 1 after a cancel request.
    ''' </summary>
    Dim abbruch
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        abbruch = 1
    End Sub
    Private Sub Button1_KeyDown(sender As Object, e As KeyEventArgs) Handles Button1.KeyDown
        On Error Resume Next
        If e.KeyCode = Keys.Escape Then Button1_Click(Me, e)
    End Sub
End Class
