' Verifies a batch of copied files by comparing SHA-256 hashes of each source and its copy. The
' list is a temporary file in the user work folder whose name includes the
' Temporary\services_param2 registry value, and its lines come in pairs: source path, then
' destination path. Timer1_Tick reads the list twice, first to sum sizes for the progress shown in
' the title bar, then to hash each pair through Calculate_SHA256. That method passes its input and
' result through the SHA256_Path and SHA256_Return fields. Mismatches and unreadable files are
' appended to TextBox1, and closing the form deletes the list and the registry value and ends the
' application.
Imports System.IO
Imports System.Security.Cryptography
Imports System.Text

Public Class Form7
    ''' <summary>
    ''' Set by Timer1_Tick before each Calculate_SHA256 call, which takes no parameters and reads
    ''' this field as its input.
    ''' </summary>
    Dim SHA256_Path As String  'File path to hash
    ''' <summary>
    ''' Holds only the latest result, so Timer1_Tick copies it out before the next call overwrites
    ''' it.
    ''' </summary>
    Dim SHA256_Return As String  'Hash value for SHA256 in character format
    ''' <summary>
    ''' Ends in a backslash so the temporary list file name can be appended directly.
    ''' </summary>
    Dim WorkDir As String = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\"

    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        On Error Resume Next

        ' F1 opens help by starting the companion executable from the application folder with the
        ' /help01 argument.
        If e.KeyCode = Keys.F1 Then
            'trigger function F1
            Dim BootDrive As String = GetSetting("Operation Center x64 Platform", "Boot", "Dir", "")  'Holen des Schlüssels „boot\dir“ aus den Registrierungsinformationen
            ' Makes the stored directory end in exactly one backslash, e.g. C:\OC becomes C:\OC\
            ' while C:\OC\ is left as is.
            If Strings.Right(BootDrive, 1) = "\" Then

            Else
                BootDrive = BootDrive & "\"
            End If

            'Open help
            Shell(My.Application.Info.DirectoryPath & "\OC-all-CPUs-Ext.exe /help01", AppWinStyle.NormalFocus)

            Exit Sub
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        On Error Resume Next

        Me.Close()

    End Sub

    ''' <summary>
    ''' The End statement at the bottom terminates the whole application, not just this form.
    ''' </summary>
    Private Sub Form7_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next

        ' Reads the same registry value the verification used, so the name matches the list file
        ' Timer1_Tick opened.
        Dim TMP_Day As String = GetSetting("Operation Center x64 Platform", "Temporary", "services_param2", "")

        'Close open files and delete them
        FileClose(1)
        ' Channel 1 is closed above in case the form closes while the list is still being read.
        ' Attributes such as read-only are cleared so the delete is not refused.
        System.IO.File.SetAttributes(WorkDir & "~sha256_verify_" & TMP_Day & ".tmp", vbNormal)
        My.Computer.FileSystem.DeleteFile(WorkDir & "~sha256_verify_" & TMP_Day & ".tmp")
        'Delete key services_param2
        DeleteSetting("Operation Center x64 Platform", "Temporary", "services_param2")

        End
    End Sub

    Private Sub Form7_Load(sender As Object, e As EventArgs) Handles Me.Load
        On Error Resume Next

        Me.Icon = Form1.Icon
        ' A Font_Size of 9 or more gives a 9 pt box, and anything lower or missing (default 8)
        ' gives 8 pt.
        If GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8) >= 9 Then
            TextBox1.Font = New Font(TextBox1.Font.Name, 9)
        Else
            TextBox1.Font = New Font(TextBox1.Font.Name, 8)
        End If

        'Start Language option
        If Form1.lang.Text = "1" Then
            ' Language 1 selects English captions; otherwise the existing captions stay.
            Me.Text = "Verify Copied Files"
            Button1.Text = "Cancel"
        End If

        'Copy OLED settings without transparency effect regarding Fenster...
        If Form60.isOn.Text = "1" Then
            ' Only the colours are copied from Form60, and only when its isOn flag is 1.
            Me.BackColor = Form60.BackColor
            Panel1.BackColor = Form60.BackColor
            TextBox1.BackColor = Form60.BackColor
        End If

        ' Runs the resize layout once so the button is placed before any user resize.
        Form7_Resize(Me, e)
    End Sub

    Private Sub Form7_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        On Error Resume Next

        ' Keeps the right margin equal to the button's top offset, e.g. panel width 400, button
        ' width 75 and top 10 give Left 315.
        Button1.Left = Panel1.Width - Button1.Width - Button1.Top
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As System.EventArgs) Handles Timer1.Tick
        On Error Resume Next

        ' Disabled first so the verification runs only once and is not re-entered when DoEvents
        ' below processes further ticks.
        Timer1.Enabled = False
        Me.TopMost = False
        Dim TmpDay As String = GetSetting("Operation Center x64 Platform", "Temporary", "services_param2", "")

        ' k counts verified pairs, and x becomes 1 once any pair differs or cannot be read.
        Dim k As Integer = 0
        Dim x As Integer = 0
        Dim SHA256_orig As String
        Dim SHA256_copy As String
        Dim SHA256_File As String
        Dim Fixed_total As Long = 0
        Dim Fixed_done As Long = 0

        If Form1.lang.Text = "1" Then
            TextBox1.Text = "Verifying the copied files..." & vbNewLine & vbNewLine
        Else
            TextBox1.Text = "Verifiziere die kopierten Dateien..." & vbNewLine & vbNewLine
        End If

        'Calculate the total size of the copied old files
        Fixed_done = 0
        Fixed_total = 0
        FileOpen(1, WorkDir & "~sha256_verify_" & TmpDay & ".tmp", OpenMode.Input)
        While EOF(1) = False
            ' Each pair takes two lines, source then destination; only the first line's size is
            ' counted.
            SHA256_File = LineInput(1)
            ' Sizes are summed in whole thousands of bytes, so a 2,500-byte file adds 2 and a
            ' 900-byte file adds 0.
            Fixed_total = Fixed_total + Fix((FileLen(SHA256_File) / 1000))
            SHA256_File = LineInput(1)
        End While
        FileClose(1)

        'Calculate the hash value of the original and the copy
        k = 0
        FileOpen(1, WorkDir & "~sha256_verify_" & TmpDay & ".tmp", OpenMode.Input)
        While EOF(1) = False
            SHA256_Path = LineInput(1)
            SHA256_Return = ""

            ' Progress counts the same source sizes as the total. With a total of 3 and a first
            ' file worth 2, the title shows Fix(66.7) = 66 %.
            Fixed_done = Fixed_done + Fix(FileLen(SHA256_Path) / 1000)
            ' Avoids dividing by zero when every source file is under 1,000 bytes.
            If Fixed_total > 0 Then
                If Form1.lang.Text = "1" Then
                    Me.Text = "Verify Copied Files – " & Fix(Fixed_done / Fixed_total * 100).ToString & " %"
                Else
                    Me.Text = "Kopierte Dateien verifizieren – " & Fix(Fixed_done / Fixed_total * 100).ToString & " %"
                End If
            End If

            Calculate_SHA256()
            SHA256_File = SHA256_Path
            ' An empty source line compares equal to Nothing in Visual Basic, so it ends the loop
            ' before any destination is read.
            If SHA256_File = Nothing Then Exit While
            SHA256_orig = SHA256_Return

            SHA256_Path = LineInput(1)
            Calculate_SHA256()
            SHA256_File = SHA256_Path
            SHA256_copy = SHA256_Return

            If SHA256_orig = SHA256_copy Then
                ' Equal values shorter than a 64-character hash mean neither file produced a hash,
                ' so the pair is reported as inaccessible rather than as matching.
                If Len(SHA256_copy) < 5 Then
                    x = 1
                    If Form1.lang.Text = "1" Then
                        TextBox1.Text = TextBox1.Text & SHA256_File & " [ERROR]" & vbNewLine & "    The file could not be accessed" & vbNewLine
                    Else
                        TextBox1.Text = TextBox1.Text & SHA256_File & " [FEHLER]" & vbNewLine & "    Auf die Datei konnte nicht zugegriffen werden" & vbNewLine
                    End If
                Else
                    ' A value of 00 is displayed as an en dash.
                    If SHA256_copy = "00" Then
                        SHA256_copy = ChrW(&H2013)
                    End If
                End If
            Else
                x = 1
                If SHA256_orig = "00" Then SHA256_orig = ChrW(&H2013)
                If SHA256_copy = "00" Then SHA256_copy = ChrW(&H2013)
                If Form1.lang.Text = "1" Then
                    TextBox1.Text = TextBox1.Text & SHA256_File & " [ERROR]" & vbNewLine & "    SHA256 (source): " & SHA256_orig & ", SHA256 (destination): " & SHA256_copy & vbNewLine
                Else
                    TextBox1.Text = TextBox1.Text & SHA256_File & " [FEHLER]" & vbNewLine & "    SHA256 (Quelle): " & SHA256_orig & ", SHA256 (Ziel): " & SHA256_copy & vbNewLine
                End If
            End If
            ' Moving the caret to the end keeps the newest entry in view, and DoEvents repaints
            ' the box between files.
            TextBox1.SelectionStart = Len(TextBox1.Text)
            TextBox1.ScrollToCaret()
            Application.DoEvents()

            k = k + 1
        End While
        FileClose(1)

        'Delete the current log file
        System.IO.File.SetAttributes(WorkDir & "~sha256_verify_" & TmpDay & ".tmp", vbNormal)
        My.Computer.FileSystem.DeleteFile(WorkDir & "~sha256_verify_" & TmpDay & ".tmp")

        If Form1.lang.Text = "1" Then
            Me.Text = "Verify Copied Files – " & "100 %"
        Else
            Me.Text = "Kopierte Dateien verifizieren – " & "100 %"
        End If

        ' A blank line separates the error list from the summary.
        If x = 1 Then TextBox1.Text = TextBox1.Text & vbNewLine

        'Final information line
        If Form1.lang.Text = "1" Then
            ' The n0 format adds group separators, e.g. 1234 becomes 1,234 under an English
            ' culture.
            TextBox1.Text = TextBox1.Text & "Number of verified files: " & k.ToString("n0") & vbNewLine
            If x = 1 Then
                TextBox1.Text = TextBox1.Text & "WARNING: Differences were found. Please check the list!"
            Else
                TextBox1.Text = TextBox1.Text & "No differences were found [OK]"
            End If
        Else
            TextBox1.Text = TextBox1.Text & "Anzahl der verifizierten Dateien: " & k.ToString("n0") & vbNewLine
            If x = 1 Then
                TextBox1.Text = TextBox1.Text & "ACHTUNG: Es wurden Unterschiede festgestellt. Bitte überprüfen Sie die Liste!"
            Else
                TextBox1.Text = TextBox1.Text & "Es wurden keine Unterschiede festgestellt [OK]"
            End If
        End If
        TextBox1.SelectionStart = Len(TextBox1.Text)
        TextBox1.ScrollToCaret()

        If Form1.lang.Text = "1" Then
            ' After verification the Cancel button reads Close, and it still only closes the form.
            Button1.Text = "Close"
        Else
            Button1.Text = "Schließen"
        End If
    End Sub

    ''' <summary>
    ''' Hashes the file named by SHA256_Path and stores the digest as uppercase hex in
    ''' SHA256_Return. Any error is skipped by On Error Resume Next, so the caller must judge the
    ''' result by its length.
    ''' </summary>
    Public Sub Calculate_SHA256()
        On Error Resume Next

        'Calculate SHA256
        Dim SHA256 As New SHA256CryptoServiceProvider
        ' FileShare.Read lets other readers keep the file open while it is hashed.
        Dim s1 As FileStream = New IO.FileStream(SHA256_Path, IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.Read)
        SHA256.ComputeHash(s1)
        s1.Close()
        Dim hash As Byte() = SHA256.Hash
        SHA256.Clear()
        'Return string value
        Dim Hex_Value As StringBuilder = New StringBuilder
        Dim b As Byte
        For Each b In hash
            ' X2 writes each byte as two uppercase hex digits, so 0x0A becomes 0A and the 32-byte
            ' digest becomes 64 characters.
            Hex_Value.Append(String.Format("{0:X2}", b))
        Next
        SHA256_Return = Hex_Value.ToString()
        'Return
        Exit Sub
    End Sub

    Private Sub Button1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Button1.KeyDown
        On Error Resume Next

        ' Handles F1 the same way as the text box, so help opens whichever of the two controls has
        ' focus.
        If e.KeyCode = Keys.F1 Then
            'trigger function F1
            Dim BootDrive As String = GetSetting("Operation Center x64 Platform", "Boot", "Dir", "")  'Holen des Schlüssels „boot\dir“ aus den Registrierungsinformationen
            If Strings.Right(BootDrive, 1) = "\" Then

            Else
                BootDrive = BootDrive & "\"
            End If

            'Open help
            Shell(My.Application.Info.DirectoryPath & "\OC-all-CPUs-Ext.exe /help01", AppWinStyle.NormalFocus)

            Exit Sub
        End If

    End Sub
End Class
