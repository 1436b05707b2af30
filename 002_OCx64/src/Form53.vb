''' <summary>
''' Converts a whole number entered in one unit (bit, byte, KB, MB, GB or TB) into the other units
''' and writes the result as text into TextBox2, first with binary 1024 steps and then with decimal
''' 1000 steps. initForm fills the unit list, restores the saved unit and font size, and arms
''' Timer1, whose first tick moves focus to the input box. Each edit of TextBox1 runs the
''' conversion, and so does each change of unit. Labels and messages follow Form2.lang, and the
''' colours follow Form64 when its isOn flag is "1".
''' </summary>
Public Class Form53
    Public Sub initForm()
        On Error Resume Next
        ' The list is cleared first so that calling initForm again does not add the units twice.
        ComboBox1.Items.Clear()
        ' Both spellings of bit and byte work later on, because the conversion compares them
        ' through LCase.
        If Form2.lang.Text = "1" Then
            ComboBox1.Items.Add("bit")
            ComboBox1.Items.Add("byte")
        Else
            ComboBox1.Items.Add("Bit")
            ComboBox1.Items.Add("Byte")
        End If
        ComboBox1.Items.Add("KB")
        ComboBox1.Items.Add("MB")
        ComboBox1.Items.Add("GB")
        ComboBox1.Items.Add("TB")
        If Form2.lang.Text = "1" Then Me.Text = "Data Volume Calculator"
        ' The saved font size defaults to 8; any stored value of 9 or more gives a 9 pt output
        ' box, and anything smaller gives 8 pt.
        If GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8) >= 9 Then
            TextBox2.Font = New Font(TextBox2.Font.Name, 9)
        Else
            TextBox2.Font = New Font(TextBox2.Font.Name, 8)
        End If
        ' This restores the unit that TextBox1_TextChanged saves on every run, with "Byte" as the
        ' default.
        ComboBox1.Text = GetSetting("Operation Center x64 Platform", "Settings", "Calc_Unit", "Byte")
        If ComboBox1.Text = "" Then ComboBox1.Text = "byte"
        If Form64.isOn.Text = "1" Then
            Me.BackColor = Form64.BackColor
            TextBox2.BackColor = Form64.BackColor
        End If
        ' Clearing the input raises TextChanged, which saves the unit and blanks the output.
        TextBox1.Text = ""
        ' Focus is set from the timer, and the first tick switches the timer off again.
        Timer1.Enabled = True
    End Sub
    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        On Error Resume Next
        ' The unit is saved before any validation, so it is kept even when the input is rejected.
        SaveSetting("Operation Center x64 Platform", "Settings", "Calc_Unit", ComboBox1.Text)
        Dim fehler, i As Integer
        Dim Wert As Long
        Dim Wert2 As Long
        Dim Wert5 As String
        If TextBox1.Text = "" Then TextBox2.Text = "" : Exit Sub
        fehler = 0
        ' Each character is checked in turn and a later match overwrites an earlier one: "-1."
        ' ends with fehler 1 (decimal separator), while "1.-" ends with 2 (invalid).
        For i = 1 To Len(TextBox1.Text)
            If Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(TextBox1.Text, i), 1) = "." Then fehler = 1
            If Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(TextBox1.Text, i), 1) = "," Then fehler = 1
            If Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(TextBox1.Text, i), 1) = "-" Then fehler = 2
            If Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(TextBox1.Text, i), 1) Like "[!0-9.,-]" Then fehler = 2
        Next i
        ' Wert5 is the first letter of the unit words, joined to "it"/"yte": capital for German,
        ' lower case for English.
        Wert5 = "B"
        If Form2.lang.Text = "1" Then
            If fehler = 1 Then MsgBox("Only integers may be entered.", MsgBoxStyle.Information, Me.Text) : Exit Sub
            If fehler = 2 Then MsgBox("Invalid input.", MsgBoxStyle.Information, Me.Text) : Exit Sub
            Wert5 = "b"
        Else
            If fehler = 1 Then MsgBox("Es dürfen nur ganze Zahlen eingegeben werden.", MsgBoxStyle.Information, Me.Text) : Exit Sub
            If fehler = 2 Then MsgBox("Ungültige Eingabe.", MsgBoxStyle.Information, Me.Text) : Exit Sub
        End If
        ' These digit-count limits cap KB to TB input; bit and byte amounts have no limit here.
        fehler = 0
        If ComboBox1.Text = "TB" And (Len(TextBox1.Text) > 2) Then fehler = 1
        If ComboBox1.Text = "GB" And (Len(TextBox1.Text) > 5) Then fehler = 1
        If ComboBox1.Text = "MB" And (Len(TextBox1.Text) > 8) Then fehler = 1
        If ComboBox1.Text = "KB" And (Len(TextBox1.Text) > 11) Then fehler = 1
        If fehler = 1 Then
            If Form2.lang.Text = "1" Then TextBox2.Text = "The entered value must not exceed 99 TB." Else TextBox2.Text = "Der eingegebene Wert darf nicht größer als 99 TB sein."
            Beep()
            Exit Sub
        End If
        ' The text goes through a temporary setting and CLng and is then deleted. If the
        ' conversion fails, On Error Resume Next skips the assignment and Wert stays 0.
        SaveSetting("Operation Center x64 Platform", "Temporary", "Calc", TextBox1.Text)
        Wert = CLng(GetSetting("Operation Center x64 Platform", "Temporary", "Calc", 0))
        DeleteSetting("Operation Center x64 Platform", "Temporary", "Calc")
        ' Bits are rounded up to whole bytes: 8 bits gives Fix(7/8)+1 = 1, 9 bits gives Fix(8/8)+1
        ' = 2, and 0 bits also gives 1, which is why the zero checks below print "0" directly.
        If LCase(ComboBox1.Text) = "bit" Then Wert2 = Fix((Wert - 1) / 8) + 1
        If LCase(ComboBox1.Text) = "byte" Then Wert2 = Wert
        If ComboBox1.Text = "KB" Then Wert2 = Wert * 1024
        If ComboBox1.Text = "MB" Then Wert2 = Wert * 1024 * 1024
        If ComboBox1.Text = "GB" Then Wert2 = Wert * 1024 * 1024 * 1024
        ' 1024 ^ 4 is a Double, and the product is stored back into the Long Wert2.
        If ComboBox1.Text = "TB" Then Wert2 = Wert * 1024 ^ 4
        If Form2.lang.Text = "1" Then
            TextBox2.Text = "Binary calculation (1 KB = 1024 byte):" & vbNewLine
        Else
            TextBox2.Text = "Binäre Rechenweise (1 KB = 1024 Byte):" & vbNewLine
        End If
        ' For bit input the typed count is shown as it is; other units show the byte count times
        ' 8.
        If LCase(ComboBox1.Text) = "bit" Then
            ' The "##,##" format adds group separators (1234567 becomes 1,234,567 in en-US) and
            ' turns 0 into an empty string, so zero is written out by hand.
            If Format(Wert, "##,##") = 1 Then
                If Wert = 0 Then
                    TextBox2.Text = TextBox2.Text & "0 " & Wert5 & "it" & vbNewLine
                Else
                    TextBox2.Text = TextBox2.Text & Format(Wert, "##,##") & " " & Wert5 & "it" & vbNewLine
                End If
            Else
                TextBox2.Text = TextBox2.Text & Format(Wert, "##,##") & " " & Wert5 & "its" & vbNewLine
            End If
        Else
            If Wert = 0 Then
                TextBox2.Text = TextBox2.Text & "0 " & Wert5 & "its" & vbNewLine
            Else
                TextBox2.Text = TextBox2.Text & Format((Wert2 * 8), "##,##") & " " & Wert5 & "its" & vbNewLine
            End If
        End If
        ' The singular "yte" is used only when the byte count formats as "1".
        If Format(Wert2, "##,##") = "1" Then
            If Wert = 0 Then
                TextBox2.Text = TextBox2.Text & "0 " & Wert5 & "yte" & vbNewLine
            Else
                TextBox2.Text = TextBox2.Text & Format(Wert2, "##,##") & " " & Wert5 & "yte" & vbNewLine
            End If
        Else
            If Wert = 0 Then
                TextBox2.Text = TextBox2.Text & "0 " & Wert5 & "ytes" & vbNewLine
            Else
                TextBox2.Text = TextBox2.Text & Format(Wert2, "##,##") & " " & Wert5 & "ytes" & vbNewLine
            End If
        End If
        ' A unit is omitted when it rounds to zero, compared against zero formatted with the
        ' current decimal separator.
        If Format((Wert2 / 1024), "0.00") = Format(0, "0.00") Then
        Else
            ' Example: 512 bytes shows "0.50 KB", while MB and above round to 0.00 and are left
            ' out.
            TextBox2.Text = TextBox2.Text & Format((Wert2 / 1024), "##,##0.00") & " KB" & vbNewLine
        End If
        If Format((Wert2 / (1024 * 1024)), "0.00") = Format(0, "0.00") Then
        Else
            TextBox2.Text = TextBox2.Text & Format((Wert2 / (1024 * 1024)), "##,##0.00") & " MB" & vbNewLine
        End If
        If Format((Wert2 / (1024 * 1024 * 1024)), "0.00") = Format(0, "0.00") Then
        Else
            TextBox2.Text = TextBox2.Text & Format((Wert2 / (1024 * 1024 * 1024)), "##,##0.00") & " GB" & vbNewLine
        End If
        If Format((Wert2 / (1024 ^ 4)), "0.00") = Format(0, "0.00") Then
        Else
            TextBox2.Text = TextBox2.Text & Format((Wert2 / (1024 ^ 4)), "##,##0.00") & " TB" & vbNewLine
        End If
        ' Wert2 is recomputed with decimal factors; bit and byte give the same values as in the
        ' binary part.
        If LCase(ComboBox1.Text) = "bit" Then Wert2 = Fix((Wert - 1) / 8) + 1
        If LCase(ComboBox1.Text) = "byte" Then Wert2 = Wert
        ' Example: 5 KB becomes 5,000 bytes here, against 5,120 in the binary part.
        If ComboBox1.Text = "KB" Then Wert2 = Wert * 1000
        If ComboBox1.Text = "MB" Then Wert2 = Wert * 1000 * 1000
        If ComboBox1.Text = "GB" Then Wert2 = Wert * 1000 * 1000 * 1000
        If ComboBox1.Text = "TB" Then Wert2 = Wert * 1000 ^ 4
        If Form2.lang.Text = "1" Then
            TextBox2.Text = TextBox2.Text & vbNewLine & "Decimal calculation (1 KB = 1000 byte):" & vbNewLine
        Else
            TextBox2.Text = TextBox2.Text & vbNewLine & "Dezimale Rechenweise (1 KB = 1000 Byte):" & vbNewLine
        End If
        If LCase(ComboBox1.Text) = "bit" Then
            ' This repeats the binary bit line so that each part can be read on its own.
            If Format(Wert, "##,##") = 1 Then
                If Wert = 0 Then
                    TextBox2.Text = TextBox2.Text & "0 " & Wert5 & "it" & vbNewLine
                Else
                    TextBox2.Text = TextBox2.Text & Format(Wert, "##,##") & " " & Wert5 & "it" & vbNewLine
                End If
            Else
                TextBox2.Text = TextBox2.Text & Format(Wert, "##,##") & " " & Wert5 & "its" & vbNewLine
            End If
        Else
            If Wert = 0 Then
                TextBox2.Text = TextBox2.Text & "0 " & Wert5 & "its" & vbNewLine
            Else
                TextBox2.Text = TextBox2.Text & Format((Wert2 * 8), "##,##") & " " & Wert5 & "its" & vbNewLine
            End If
        End If
        If Format(Wert2, "##,##") = 1 Then
            If Wert = 0 Then
                TextBox2.Text = TextBox2.Text & "0 " & Wert5 & "yte" & vbNewLine
            Else
                TextBox2.Text = TextBox2.Text & Format(Wert2, "##,##") & " " & Wert5 & "yte" & vbNewLine
            End If
        Else
            TextBox2.Text = TextBox2.Text & Format(Wert2, "##,##") & " " & Wert5 & "ytes" & vbNewLine
        End If
        If Format((Wert2 / 1000), "0.00") = Format(0, "0.00") Then
        Else
            TextBox2.Text = TextBox2.Text & Format((Wert2 / 1000), "##,##0.00") & " KB" & vbNewLine
        End If
        If Format((Wert2 / (1000 * 1000)), "0.00") = Format(0, "0.00") Then
        Else
            TextBox2.Text = TextBox2.Text & Format((Wert2 / (1000 * 1000)), "##,##0.00") & " MB" & vbNewLine
        End If
        If Format((Wert2 / (1000 * 1000 * 1000)), "0.00") = Format(0, "0.00") Then
        Else
            TextBox2.Text = TextBox2.Text & Format((Wert2 / (1000 * 1000 * 1000)), "##,##0.00") & " GB" & vbNewLine
        End If
        If Format((Wert2 / (1000 ^ 4)), "0.00") = Format(0, "0.00") Then
        Else
            TextBox2.Text = TextBox2.Text & Format((Wert2 / (1000 ^ 4)), "##,##0.00") & " TB" & vbNewLine
        End If
        ' A disclaimer closes the output in the chosen language.
        If Form2.lang.Text = "1" Then
            TextBox2.Text = TextBox2.Text & vbNewLine & "Errors excepted."
        Else
            TextBox2.Text = TextBox2.Text & vbNewLine & "Alle Angaben ohne Gewähr."
        End If
    End Sub
    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        On Error Resume Next
        ' The conversion is rerun so that the output and the saved unit match the new selection.
        TextBox1_TextChanged(Me, e)
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        ' Focus returns to the input box before the form closes.
        TextBox1.Focus()
        Me.Close()
    End Sub

    Private Sub HilfeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HilfeToolStripMenuItem.Click
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor
        ' The helper program is started from the application folder with the /help45 switch. The
        ' wait cursor shows only while Shell starts the process, since Shell does not wait for it
        ' here.
        Shell(My.Application.Info.DirectoryPath & "\OC-all-CPUs-Ext.exe /help45", AppWinStyle.NormalFocus)
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next
        ' Switching the timer off first makes this a one-time focus step after initForm.
        Timer1.Enabled = False
        TextBox1.Focus()
    End Sub

    Private Sub Form53_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
End Class
