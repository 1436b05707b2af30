''' <summary>
''' Batch-renames every path listed in Form4.Sammelkorb_work to a typed base name plus a running
''' number, keeping each file's folder and extension. initForm restores the saved leading-zeros
''' choice, applies language, font size and dark colors, draws a preview and starts a one-shot timer
''' that focuses the name box. Edits to the name box or either checkbox redraw the preview. Button1
''' stores the leading-zeros choice, renames the files in list order, deletes the cached thumbnail
''' files for renamed paths, reports any failure and then makes Form3 reload its listing.
''' </summary>
Public Class Form20

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        On Error Resume Next
        Me.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        On Error Resume Next

        ' A base name is only demanded when bracketed numbering is on; without brackets an empty
        ' name yields bare numbers such as "1.jpg".
        If TextBox2.Text = "" And CheckBox1.Checked = True Then
            If Form4.lang.Text = "1" Then
                MsgBox("You must fill the field ""New file name"" before you can continue.", MsgBoxStyle.Information, Me.Text)
            Else
                MsgBox("Sie müssen das Feld ""Neuer Dateiname"" ausfüllen, bevor Sie fortfahren können.", MsgBoxStyle.Information, Me.Text)
            End If
        Else

            ' Deleting and then saving only when checked means an unchecked box leaves no stored
            ' value, so initForm falls back to its default of 0.
            DeleteSetting("Operation Center x64 Platform", "Settings", "Multi_Rename_Leading_Zeros")

            If CheckBox2.Checked = True Then
                SaveSetting("Operation Center x64 Platform", "Settings", "Multi_Rename_Leading_Zeros", 1)
            End If

            Dim mm As String = "" 'fuer die fuehrenden nullen
            ' The pad width is the digit count of the item count. For example, 150 items give
            ' "150", which is length 3, so the format is "D3" and item 7 becomes "007". Fewer than
            ' 10 items leave mm empty, so the numbers are not padded.
            If CheckBox2.Checked = True Then
                If Len(Form4.Sammelkorb_work.Items.Count.ToString) = 2 Then mm = "D2"
                If Len(Form4.Sammelkorb_work.Items.Count.ToString) = 3 Then mm = "D3"
                If Len(Form4.Sammelkorb_work.Items.Count.ToString) = 4 Then mm = "D4"
                If Len(Form4.Sammelkorb_work.Items.Count.ToString) = 5 Then mm = "D5"
                If Len(Form4.Sammelkorb_work.Items.Count.ToString) = 6 Then mm = "D6"
                If Len(Form4.Sammelkorb_work.Items.Count.ToString) = 7 Then mm = "D7"
                If Len(Form4.Sammelkorb_work.Items.Count.ToString) = 8 Then mm = "D8"
                If Len(Form4.Sammelkorb_work.Items.Count.ToString) = 9 Then mm = "D9"
            End If


            Dim erro As Integer = 0
            For i As Integer = 0 To Form4.Sammelkorb_work.Items.Count - 1
                Dim c As String = ""
                ' Scans backwards for the last dot, so c is the extension without the dot:
                ' "C:\a\b.x.jpg" gives "jpg". With no dot, c stays empty and the new name ends in
                ' a bare ".".
                For x As Integer = Len(Form4.Sammelkorb_work.Items.Item(i).ToString) To 1 Step -1
                    If Strings.Right(Strings.Left(Form4.Sammelkorb_work.Items.Item(i).ToString, x), 1) = "." Then
                        c = Strings.Right(Form4.Sammelkorb_work.Items.Item(i).ToString, Len(Form4.Sammelkorb_work.Items.Item(i).ToString) - x)
                        Exit For
                    End If
                Next

                Dim ziel As String
                ' Scans backwards for the last backslash, so ziel becomes the folder including its
                ' trailing backslash. A path without one shows an error and exits the application.
                For x As Integer = Len(Form4.Sammelkorb_work.Items.Item(i).ToString) To 1 Step -1
                    If Strings.Right(Strings.Left(Form4.Sammelkorb_work.Items.Item(i).ToString, x), 1) = "\" Then
                        ziel = Strings.Left(Form4.Sammelkorb_work.Items.Item(i).ToString, x)
                        GoTo 10
                    End If
                Next
                If Form4.lang.Text = "1" Then
                    MsgBox("An error occurred.", MsgBoxStyle.Critical, Me.Text)
                Else
                    MsgBox("Es trat ein Fehler auf.", MsgBoxStyle.Critical, Me.Text)
                End If
                Application.Exit()
10:
                ' For example, base "Trip" with brackets, i = 0 and mm = "D2" gives "Trip
                ' (01).jpg". Without brackets it gives "Trip01.jpg".
                If CheckBox1.Checked = True Then
                    ziel = ziel & TextBox2.Text & " (" & (i + 1).ToString(mm) & ")." & c
                Else
                    ziel = ziel & TextBox2.Text & (i + 1).ToString(mm) & "." & c
                End If
                ' Under On Error Resume Next, clearing Err first makes the check after Rename
                ' reflect only this rename. Once erro is 1 it stays 1, so thumbnails are deleted
                ' only for items renamed before the first failure.
                Err.Clear()
                Form3.setWaitAfterRefreshNow()
                Rename(Form4.Sammelkorb_work.Items.Item(i).ToString, ziel)
                If Err.Number > 0 Then erro = 1

                If erro = 0 Then
                    ' The cache file name is the old full path with "\" and ":" turned into "-",
                    ' so "C:\a\b.jpg" becomes "C--a-b.jpg". It is looked up in the folder given by
                    ' Form4.Thumbnails.Text, together with its ".info" companion.
                    Dim tn = Form4.Sammelkorb_work.Items.Item(i).ToString
                    tn = Replace(tn, "\", "-")
                    tn = Replace(tn, ":", "-")
                    If System.IO.File.Exists(Form4.Thumbnails.Text & tn) = True Then My.Computer.FileSystem.DeleteFile(Form4.Thumbnails.Text & tn)
                    If System.IO.File.Exists(Form4.Thumbnails.Text & tn & ".info") = True Then My.Computer.FileSystem.DeleteFile(Form4.Thumbnails.Text & tn & ".info")

                End If
            Next
            If erro = 1 Then
                If Form4.lang.Text = "1" Then
                    MsgBox("An error occurred.", MsgBoxStyle.Critical, Me.Text)
                Else
                    MsgBox("Es trat ein Fehler auf.", MsgBoxStyle.Critical, Me.Text)
                End If
            End If
            ' Form3 reloads its listing through EinlesenLokal so that it shows the new names.
            Me.Hide()
            Form3.Activate()
            Call Form3.EinlesenLokal()
            Me.Close()
        End If
    End Sub

    Private Sub TextBox2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox2.GotFocus
        On Error Resume Next
        TextBox2.SelectAll()
    End Sub

    Private Sub TextBox2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged
        On Error Resume Next
        Call showPreview()
    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        On Error Resume Next
        Call showPreview()
    End Sub

    ''' <summary>
    ''' Uses the same pad-width rule as Button1 but always shows ".jpg" and the numbers 1 and 2. For
    ''' example, 25 items with leading zeros and base "A" show "A01.jpg" and "A02.jpg". It runs on
    ''' changes to TextBox2, CheckBox1 or CheckBox2, and from initForm.
    ''' </summary>
    Public Sub showPreview()
        On Error Resume Next
        Dim mm As String = "" 'fuer die fuehrenden nullen
        If CheckBox2.Checked = True Then
            If Len(Form4.Sammelkorb_work.Items.Count.ToString) = 2 Then mm = "D2"
            If Len(Form4.Sammelkorb_work.Items.Count.ToString) = 3 Then mm = "D3"
            If Len(Form4.Sammelkorb_work.Items.Count.ToString) = 4 Then mm = "D4"
            If Len(Form4.Sammelkorb_work.Items.Count.ToString) = 5 Then mm = "D5"
            If Len(Form4.Sammelkorb_work.Items.Count.ToString) = 6 Then mm = "D6"
            If Len(Form4.Sammelkorb_work.Items.Count.ToString) = 7 Then mm = "D7"
            If Len(Form4.Sammelkorb_work.Items.Count.ToString) = 8 Then mm = "D8"
            If Len(Form4.Sammelkorb_work.Items.Count.ToString) = 9 Then mm = "D9"
        End If

        If CheckBox1.Checked = True Then
            TextBox1.Text = TextBox2.Text & " (" & 1.ToString(mm) & ").jpg" & vbNewLine & TextBox2.Text & " (" & 2.ToString(mm) & ").jpg" & vbNewLine & "..."
        Else
            TextBox1.Text = TextBox2.Text & 1.ToString(mm) & ".jpg" & vbNewLine & TextBox2.Text & 2.ToString(mm) & ".jpg" & vbNewLine & "..."
        End If
    End Sub

    Private Sub HelpToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripMenuItem.Click
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor
        ' Launches the helper executable in the application folder with the /help50 argument.
        Shell(My.Application.Info.DirectoryPath & "\" & "OC-all-CPUs-Ext.exe /help50", AppWinStyle.NormalFocus)
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Setting CheckBox2 here also fires its CheckedChanged handler, which refreshes the preview.
    ''' Labels are switched to English only when lang is "1"; otherwise the designer texts stay.
    ''' </summary>
    Public Sub initForm()
        On Error Resume Next

        If GetSetting("Operation Center x64 Platform", "Settings", "Multi_Rename_Leading_Zeros", 0) = 1 Then CheckBox2.Checked = True

        If Form4.lang.Text = "1" Then
            Me.Text = "Rename"
            Button2.Text = "Cancel"
            Label2.Text = "New file name (without file extension):"
            Label3.Text = "Preview:"
            CheckBox1.Text = "&Numbering in brackets"
            CheckBox2.Text = "&Use leading zeros"
        End If

        'font-size
        If GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8) >= 9 Then
            TextBox1.Font = New Font(TextBox1.Font.Name, 9)
        Else
            TextBox1.Font = New Font(TextBox1.Font.Name, 8)
        End If

        'darkmode
        If Form17.isOn.Text = "1" Then
            Me.BackColor = Form17.BackColor
            TextBox1.BackColor = Form17.BackColor
        End If

        Call showPreview()
        Timer1.Enabled = True
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        On Error Resume Next
        ' The timer is disabled before focusing, so the focus step runs once. The GotFocus handler
        ' then selects the whole name for overtyping.
        Timer1.Enabled = False
        TextBox2.Focus()
    End Sub

    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        On Error Resume Next
        Call showPreview()
    End Sub

    Private Sub Form20_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
End Class
