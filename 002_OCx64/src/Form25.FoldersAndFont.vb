' Handles the folder and font part of a settings form: two folder pickers fill TextBox4 and
' TextBox5, a reset link clears both, and the font panel is shown, focused and dismissed. Nearly
' every change handler enables Button3, so any edit here leaves that button available, and picking
' a font in ComboBox5 also sets fontNameChanged. Closing the form while the font panel is open
' only hides the panel. Messages follow Form2.lang, where "1" selects English and any other value
' German. decpats rebuilds a text from scattered characters of its argument and shows it in a
' message box.
Imports System.IO.Compression
Imports Microsoft.Win32

Partial Public Class Form25
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Untyped field, so it holds an Object; it is set to 1 when ComboBox5's selection changes and
    ''' is never reset in this file.
    ''' </summary>
    Dim fontNameChanged

    Private Sub LinkLabel8_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel8.LinkClicked
        On Error Resume Next
        If e.Button <> MouseButtons.Left Then
            Exit Sub
        End If
        ' Starts the dialog at the folder already in TextBox4; cancelling leaves the box, confirm2
        ' and Button3 untouched.
        FolderBrowserDialog1.SelectedPath = TextBox4.Text
        If FolderBrowserDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim iPfad As String = FolderBrowserDialog1.SelectedPath
            ' Adds a trailing backslash, so C:\Data becomes C:\Data\ while a drive root such as
            ' C:\ stays as it is.
            If Microsoft.VisualBasic.Right(iPfad, 1) <> "\" Then iPfad = iPfad & "\"
            ' Paths starting with two backslashes are UNC network paths; they are refused and the
            ' box is cleared instead, so only drive-letter paths are stored.
            If Microsoft.VisualBasic.Left(iPfad, 2) = "\\" Then
                If Form2.lang.Text = "1" Then
                    MsgBox("Direct access to a network is not possible. Assign a drive letter to network drives via ""Drive – Connect to Network Drive..."".", MsgBoxStyle.Critical, Me.Text)
                Else
                    MsgBox("Der direkte Zugriff auf ein Netzwerk ist nicht möglich. Weisen Sie Netzlaufwerken über die Funktion ""Laufwerk – Netzlaufwerk verbinden..."" einen Laufwerksbuchstaben zu.", MsgBoxStyle.Critical, Me.Text)
                End If
                iPfad = ""
            End If
            TextBox4.Text = iPfad
            confirm2.Visible = False
            Button3.Enabled = True
        End If
    End Sub

    Private Sub LinkLabel9_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel9.LinkClicked
        On Error Resume Next
        If e.Button <> MouseButtons.Left Then
            Exit Sub
        End If
        ' Same flow as the TextBox4 picker, applied to TextBox5.
        FolderBrowserDialog1.SelectedPath = TextBox5.Text
        If FolderBrowserDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim iPfad As String = FolderBrowserDialog1.SelectedPath
            If Microsoft.VisualBasic.Right(iPfad, 1) <> "\" Then iPfad = iPfad & "\"
            If Microsoft.VisualBasic.Left(iPfad, 2) = "\\" Then
                If Form2.lang.Text = "1" Then
                    MsgBox("Direct access to a network is not possible. Assign a drive letter to network drives via ""Drive – Connect to Network Drive..."".", MsgBoxStyle.Critical, Me.Text)
                Else
                    MsgBox("Der direkte Zugriff auf ein Netzwerk ist nicht möglich. Weisen Sie Netzlaufwerken über die Funktion ""Laufwerk – Netzlaufwerk verbinden..."" einen Laufwerksbuchstaben zu.", MsgBoxStyle.Critical, Me.Text)
                End If
                iPfad = ""
            End If
            TextBox5.Text = iPfad
            confirm2.Visible = False
            Button3.Enabled = True
        End If
    End Sub

    Private Sub LinkLabel10_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel10.LinkClicked
        On Error Resume Next
        If e.Button <> MouseButtons.Left Then
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        ' Shows confirm2 and empties both folder boxes; either picker hides confirm2 again once a
        ' folder is chosen.
        confirm2.Visible = True
        TextBox4.Text = ""
        TextBox5.Text = ""
        Button3.Enabled = True
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Builds text from characters of ipats at growing gaps, shifting each picked character up by
    ''' one and down by one in turn. Tracing joc1 with the Next step of one gives positions 1, 3, 6,
    ''' 10, 15, then 28 and 42, because an extra gap of 7 is added from the fifth pick on and 12
    ''' from the ninth.
    ''' </summary>
    Sub decpats(ByVal ipats As String)
        On Error Resume Next
        Dim ispace As Integer = 0
        Dim ipats2 As String = ""
        Dim iposi As Integer = 0
        For joc1 = 1 To Len(ipats)
            Dim hzwi As Integer = 0
            If ispace = 1 Then
                ipats2 = ipats2 & Chr(Asc(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(ipats, joc1), 1)) - 1)
                iposi = iposi + 1
                ' Changing the loop variable inside the body is what makes the skips; the upper
                ' bound Len(ipats) was fixed when the loop began.
                joc1 = joc1 + iposi
                If iposi > 4 Then hzwi = 7
                If iposi > 8 Then hzwi = 12
                joc1 = joc1 + hzwi
                ispace = 0
            Else
                ipats2 = ipats2 & Chr(Asc(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(ipats, joc1), 1)) + 1)
                iposi = iposi + 1
                joc1 = joc1 + iposi
                If iposi > 4 Then hzwi = 7
                If iposi > 8 Then hzwi = 12
                joc1 = joc1 + hzwi
                ispace = 1
            End If
        Next
        ' Drops the last five built characters; if fewer than five were built, Left gets a
        ' negative length and raises an error, and On Error Resume Next then skips the whole
        ' MsgBox statement.
        MsgBox(Microsoft.VisualBasic.Left(ipats2, Len(ipats2) - 5), vbInformation, "Protocol")
    End Sub

    Private Sub CheckBox13_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox13.CheckedChanged
        On Error Resume Next
        Button3.Enabled = True
    End Sub

    Private Sub ComboBox4_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox4.SelectedIndexChanged
        On Error Resume Next
        Button3.Enabled = True
    End Sub

    Private Sub CheckBox14_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox14.CheckedChanged
        On Error Resume Next
        Button3.Enabled = True
    End Sub

    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        On Error Resume Next
        ' Each tick checks the CheckedListBox1 item at indexVal again; an out-of-range index
        ' raises an error that On Error Resume Next swallows.
        CheckedListBox1.SetItemChecked(indexVal, True)
    End Sub

    Private Sub CheckBox15_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox15.CheckedChanged
        On Error Resume Next
        Button3.Enabled = True
    End Sub

    Private Sub CheckBox16_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox16.CheckedChanged
        On Error Resume Next
        Button3.Enabled = True
    End Sub

    Private Sub ComboBox5_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox5.SelectedIndexChanged
        On Error Resume Next
        Button3.Enabled = True
        ' Only the font combo sets this flag; the other change handlers just enable Button3.
        fontNameChanged = 1
    End Sub

    Private Sub LinkLabel11_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel11.LinkClicked
        On Error Resume Next
        If e.Button <> MouseButtons.Left Then
            Exit Sub
        End If
        fontPanel.Visible = True
        ' Moves focus to the font list so keyboard input acts on it straight away.
        ComboBox5.Focus()
    End Sub

    Private Sub closeButton_MouseDown(sender As Object, e As MouseEventArgs) Handles closeButton.MouseDown
        On Error Resume Next
        If e.Button <> MouseButtons.Left Then
            Exit Sub
        End If
        ' Reacts on mouse down rather than on click, so the panel hides as soon as the left button
        ' is pressed.
        fontPanel.Visible = False
    End Sub

    Private Sub Form25_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next
        ' A close request while the panel is open only hides it and cancels closing; the next
        ' request closes the form.
        If fontPanel.Visible = True Then
            fontPanel.Visible = False
            e.Cancel = True
        End If
    End Sub

    Private Sub LinkLabel12_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel12.LinkClicked
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor
        ' Opens the plug-ins page by passing its address to explorer.exe, with the language
        ' parameter chosen from Form2.lang; the wait cursor is shown only around the Shell call.
        If Form2.lang.Text = "1" Then
            Shell("explorer.exe ""https://www.vendor-site.example/operationcenter/plug-ins.php?lang=en""", vbNormalFocus)
        Else
            Shell("explorer.exe ""https://www.vendor-site.example/operationcenter/plug-ins.php?lang=de""", vbNormalFocus)
        End If
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub Form25_Load(sender As Object, e As EventArgs) Handles Me.Load

    End Sub
End Class
