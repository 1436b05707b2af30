''' <summary>
''' Compares two chosen files line by line and shows, in the two lower boxes, each line where they
''' differ, prefixed by its line number. initForm must run before the form is used: it resets the
''' output boxes and first-pick flags, applies English captions, font size and a shared back color,
''' and starts a one-shot timer that focuses the first path box. Button1 and Button2 fill the two
''' path boxes through Form1's shared open-file dialog, and the TextChanged handlers enable Compare
''' only when both paths are set. When the scan finds no differing line, or a file type is not in
''' the text-extension list, Compare falls back to SHA-256 hashes from Form2 and file sizes.
''' </summary>
Public Class Form18

    ''' <summary>
    ''' Each flag is 0 until the first Select click after initForm, so that dialog's start folder is
    ''' set only once per initForm call.
    ''' </summary>
    Dim initLeft As Object, initRight As Object

    Public Sub initForm()
        On Error Resume Next
        initLeft = 0 : initRight = 0
        TextBox3.Text = ""
        TextBox4.Text = ""
        ' Captions are replaced only for language "1"; any other value keeps the designer's texts,
        ' which are German like the other non-English messages here.
        If Form2.lang.Text = "1" Then
            Me.Text = "Compare Files"
            Label1.Text = "Select the files you want to compare."
            Button1.Text = "Select..." : Button2.Text = "Select..."
            Button3.Text = "Close" : Button4.Text = "Compare"
        End If
        Button4.Enabled = True
        ' Mirrors the TextChanged handlers, because setting the paths elsewhere may not have
        ' passed through them yet.
        If TextBox1.Text = "" Or TextBox2.Text = "" Then
            Button4.Enabled = False
        End If
        ' The stored font size is read with a default of 8; any value of 9 or more gives 9 pt,
        ' anything lower gives 8 pt.
        If GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8) >= 9 Then
            TextBox3.Font = New Font(TextBox3.Font.Name, 9)
            TextBox4.Font = New Font(TextBox4.Font.Name, 9)
        Else
            TextBox3.Font = New Font(TextBox3.Font.Name, 8)
            TextBox4.Font = New Font(TextBox4.Font.Name, 8)
        End If
        If Form64.isOn.Text = "1" Then
            Me.BackColor = Form64.BackColor
            TextBox3.BackColor = Form64.BackColor
            TextBox4.BackColor = Form64.BackColor
        End If
        ' Timer1 fires once (its Tick disables it) to move focus to the first path box after the
        ' form is shown.
        Timer1.Enabled = True
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        On Error Resume Next
        Me.Close()
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        On Error Resume Next
        If TextBox1.Text = TextBox2.Text Then
            If Form2.lang.Text = "1" Then
                MsgBox("Please select two different files.", MsgBoxStyle.Information, Me.Text)
            Else
                MsgBox("Bitte wählen Sie zwei verschiedene Dateien aus.", MsgBoxStyle.Information, Me.Text)
            End If
        Else
            Me.Cursor = Cursors.WaitCursor
            ' filetype_ok stays 1 only if both extensions are in the list; ok stays 1 only while
            ' no differing line has been written.
            Dim filetype_ok As Integer = 1, ok As Integer = 1
            TextBox3.Text = "" : TextBox4.Text = ""
            ' Repaints now so the cleared boxes and wait cursor show before the blocking loop
            ' starts.
            Me.Refresh()
            ' Lowercased suffixes are checked, so "Notes.TXT" passes while "data.csv" sets
            ' filetype_ok to 0, skipping the line scan entirely and leaving ok at 1 for the hash
            ' check.
            If LCase(Strings.Right(TextBox1.Text, 4)) = ".css" Or LCase(Strings.Right(TextBox1.Text, 4)) = ".htm" Or LCase(Strings.Right(TextBox1.Text, 5)) = ".html" Or LCase(Strings.Right(TextBox1.Text, 3)) = ".js" Or LCase(Strings.Right(TextBox1.Text, 4)) = ".log" Or LCase(Strings.Right(TextBox1.Text, 4)) = ".php" Or LCase(Strings.Right(TextBox1.Text, 4)) = ".txt" Then
            Else
                filetype_ok = 0
            End If
            If LCase(Strings.Right(TextBox2.Text, 4)) = ".css" Or LCase(Strings.Right(TextBox2.Text, 4)) = ".htm" Or LCase(Strings.Right(TextBox2.Text, 5)) = ".html" Or LCase(Strings.Right(TextBox2.Text, 3)) = ".js" Or LCase(Strings.Right(TextBox2.Text, 4)) = ".log" Or LCase(Strings.Right(TextBox2.Text, 4)) = ".php" Or LCase(Strings.Right(TextBox2.Text, 4)) = ".txt" Then
            Else
                filetype_ok = 0
            End If
            Dim textL As String = ""
            Dim textR As String = ""
            If filetype_ok = 1 Then
                ' B is the start time in milliseconds since a fixed date; the loop later compares
                ' the current value against B plus 12000, giving a 12-second limit.
                Dim A As TimeSpan = Date.UtcNow - #1/1/2016#, B As Double, X1 As Integer = 0, X2 As Integer = 0, blockout As Integer = 1, sLine As String = "", dLine As String = ""
                B = A.TotalMilliseconds
                ' Clearing first means the check after FileOpen sees only errors from opening the
                ' two files.
                Err.Clear()
                FileOpen(1, TextBox1.Text, OpenMode.Input)
                FileOpen(2, TextBox2.Text, OpenMode.Input)
                If Err.Number <> 0 Then FileClose(1) : FileClose(2) : ShowReadError() : Exit Sub
                Dim B2 As Double
                Dim A2 As TimeSpan
                ' Each pass handles one line number (blockout) of both files; X1 and X2 latch to 1
                ' once their file reaches its end, so its end marker is written once and it is not
                ' read again.
                Do
                    If Form2.lang.Text = "1" Then
                        If X1 = 0 Then
                            If EOF(1) = True Then
                                textL = textL & Trim(Str(blockout)) & ": [END OF FILE]" & vbNewLine
                                X1 = 1
                            End If
                        End If
                        If X2 = 0 Then
                            If EOF(2) = True Then
                                textR = textR & Trim(Str(blockout)) & ": [END OF FILE]" & vbNewLine
                                X2 = 1
                            End If
                        End If
                    Else
                        If X1 = 0 Then
                            If EOF(1) = True Then
                                textL = textL & Trim(Str(blockout)) & ": [DATEIENDE]" & vbNewLine
                                X1 = 1
                            End If
                        End If
                        If X2 = 0 Then
                            If EOF(2) = True Then
                                textR = textR & Trim(Str(blockout)) & ": [DATEIENDE]" & vbNewLine
                                X2 = 1
                            End If
                        End If
                    End If
                    ' Exiting here jumps past the timeout markers. Example: "a","b" against
                    ' "a","c" gives "2: b" and "2: c", then on the third pass both ends are marked
                    ' "3:" and the loop leaves.
                    If EOF(1) = True And EOF(2) = True Then GoTo 10
                    If X1 = 0 Then sLine = LineInput(1)
                    If X2 = 0 Then dLine = LineInput(2)
                    ' Err was not cleared since opening, so this also catches any error raised by
                    ' the reads in this pass.
                    If Err.Number <> 0 Then FileClose(1) : FileClose(2) : ShowReadError() : Exit Sub
                    If X1 = 0 Then
                        ' Once the right file has ended, dLine is overwritten with a fixed marker
                        ' so the left line is not compared against the right file's stale last
                        ' line.
                        If X2 = 1 Then dLine = "#023840238402384023"
                        ' Equal lines skip the left output; the right block below then compares
                        ' the same pair and skips too, so neither side records that line.
                        If sLine = dLine Then GoTo 5
                        textL = textL & Trim(Str(blockout)) & ": " & sLine & vbNewLine
                        ok = 0
                    End If
5:                  If X2 = 0 Then
                        ' The same stale-line guard for the right side once the left file has
                        ' ended.
                        If X1 = 1 Then sLine = "#483042800384023480"
                        If sLine = dLine Then GoTo 6
                        textR = textR & Trim(Str(blockout)) & ": " & dLine & vbNewLine
                        ok = 0
                    End If
6:                  blockout = blockout + 1
                    ' The limit is checked only at the end of a pass, so at least one line pair is
                    ' always processed before a timeout.
                    B2 = B + 12000
                    A2 = Date.UtcNow - #1/1/2016#
                Loop Until B2 < A2.TotalMilliseconds
                ' Timeout markers go only to sides whose file had not yet ended.
                If Form2.lang.Text = "1" Then
                    If X1 = 0 Then textL = textL & Trim(Str(blockout)) & ": [TIMEOUT]" & vbNewLine
                    If X2 = 0 Then textR = textR & Trim(Str(blockout)) & ": [TIMEOUT]" & vbNewLine
                Else
                    If X1 = 0 Then textL = textL & Trim(Str(blockout)) & ": [ZEITÜBERSCHREITUNG]" & vbNewLine
                    If X2 = 0 Then textR = textR & Trim(Str(blockout)) & ": [ZEITÜBERSCHREITUNG]" & vbNewLine
                End If
10:             FileClose(1)
                FileClose(2)
            End If
            ' Reached when the scan wrote no differing line, timed out without one, or was skipped
            ' by the extension check.
            If ok = 1 Then
                TextBox3.Text = ""
                Dim l_filesize As String, r_filesize As String, l_sha256 As String = "", r_sha256 As String = "", filesize_ok As Integer = 0
                Err.Clear()
                ' Cleared before each call so an empty result afterwards signals a failed hash,
                ' which the check below treats as a read error.
                Form2.SHA256_MD5.Text = ""
                Call Form2.CalculateSHA256(TextBox1.Text)
                l_sha256 = Form2.SHA256_MD5.Text
                Form2.SHA256_MD5.Text = ""
                Call Form2.CalculateSHA256(TextBox2.Text)
                r_sha256 = Form2.SHA256_MD5.Text
                ' Sizes are formatted with group separators and compared as these strings.
                l_filesize = FileLen(TextBox1.Text).ToString("n0")
                r_filesize = FileLen(TextBox2.Text).ToString("n0")
                If Err.Number <> 0 Or l_sha256 = "" Or r_sha256 = "" Then ShowReadError() : Exit Sub
                ' filesize_ok becomes 1 when the sizes differ.
                If l_filesize = r_filesize Then
                Else
                    filesize_ok = 1
                End If
                ' Any end or timeout markers already in textL stay in front of the message, e.g.
                ' "4: [END OF FILE]" followed by "No differences were found."
                If l_sha256 = r_sha256 And filesize_ok = 0 Then
                    If Form2.lang.Text = "1" Then textL = textL & "No differences were found." Else textL = textL & "Es wurden keine Unterschiede festgestellt."
                    textR = ""
                Else
                    Dim l_txt As String = "", r_txt As String = ""
                    ' Only an exact size of "1" drops the plural "s".
                    If l_filesize = "1" Then
                    Else
                        l_txt = "s"
                    End If
                    If r_filesize = "1" Then
                    Else
                        r_txt = "s"
                    End If
                    If Form2.lang.Text = "1" Then
                        textL = "SHA256: " & l_sha256 & vbNewLine & "File size: " & l_filesize & " byte" & l_txt & vbNewLine & vbNewLine & "Differences were found."
                        textR = "SHA256: " & r_sha256 & vbNewLine & "File size: " & r_filesize & " byte" & r_txt
                    Else
                        textL = "SHA256: " & l_sha256 & vbNewLine & "Dateigröße: " & l_filesize & " Byte" & l_txt & vbNewLine & vbNewLine & "Es wurden Unterschiede festgestellt."
                        textR = "SHA256: " & r_sha256 & vbNewLine & "Dateigröße: " & r_filesize & " Byte" & r_txt
                    End If
                End If
            End If
            ' Both boxes are filled only at the end, so a read-error exit leaves them empty after
            ' the earlier clear.
            TextBox3.Text = textL
            TextBox4.Text = textR
            Me.Cursor = Cursors.Arrow
        End If
    End Sub

    ''' <summary>
    ''' The error exits leave Button4_Click before its own cursor reset, so the cursor is restored
    ''' here.
    ''' </summary>
    Private Sub ShowReadError()
        On Error Resume Next
        Me.Cursor = Cursors.Arrow
        If Form2.lang.Text = "1" Then
            MsgBox("The files could not be read.", MsgBoxStyle.Critical, Me.Text)
        Else
            MsgBox("Die Dateien konnten nicht gelesen werden.", MsgBoxStyle.Critical, Me.Text)
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        If initLeft = 0 Then
            ' Form2.Location.Text gives the start folder, but only on the first pick; later picks
            ' start wherever the shared dialog last was.
            Form1.OpenFileDialog1.InitialDirectory = Form2.Location.Text
            initLeft = 1
        End If
        Form1.OpenFileDialog1.FileName = ""
        If Form1.OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            TextBox1.Text = Form1.OpenFileDialog1.FileName
            TextBox1.Focus()
        End If
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        On Error Resume Next
        If initRight = 0 Then
            ' The right-hand pick starts in Location_b instead when that Form1 menu item is
            ' checked.
            If Form1.ZweitesDateifensterToolStripMenuItem1.Checked = True Then
                Form1.OpenFileDialog1.InitialDirectory = Form2.Location_b.Text
            Else
                Form1.OpenFileDialog1.InitialDirectory = Form2.Location.Text
            End If
            initRight = 1
        End If
        ' Cleared so the previous pick is not preselected in the shared dialog.
        Form1.OpenFileDialog1.FileName = ""
        If Form1.OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            TextBox2.Text = Form1.OpenFileDialog1.FileName
            TextBox2.Focus()
        End If
    End Sub

    Private Sub TextBox1_GotFocus(sender As Object, e As EventArgs) Handles TextBox1.GotFocus
        On Error Resume Next
        ' Selecting all on focus lets a typed path replace the current one at once.
        TextBox1.SelectAll()
    End Sub

    Private Sub TextBox2_GotFocus(sender As Object, e As EventArgs) Handles TextBox2.GotFocus
        On Error Resume Next
        TextBox2.SelectAll()
    End Sub

    Private Sub TextBox2_TextChanged(sender As Object, e As EventArgs) Handles TextBox2.TextChanged
        On Error Resume Next
        ' Compare is enabled only while both path boxes are non-empty; TextBox1_TextChanged
        ' applies the same rule.
        If TextBox1.Text = "" Or TextBox2.Text = "" Then
            Button4.Enabled = False
        Else
            Button4.Enabled = True
        End If
    End Sub

    Private Sub HilfeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HilfeToolStripMenuItem.Click
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor
        ' Help is shown by starting a companion program from the application folder with the
        ' /help05 argument.
        Shell(My.Application.Info.DirectoryPath & "\OC-all-CPUs-Ext.exe /help05", AppWinStyle.NormalFocus)
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        On Error Resume Next
        If TextBox1.Text = "" Or TextBox2.Text = "" Then
            Button4.Enabled = False
        Else
            Button4.Enabled = True
        End If
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next
        ' Disabling first makes this a one-time deferred focus rather than a repeating one.
        Timer1.Enabled = False
        TextBox1.Focus()
    End Sub

    Private Sub Form18_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
End Class
