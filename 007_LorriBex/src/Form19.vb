''' <summary>
''' Rename dialog for one file: the full path comes from the first entry of Form4.Sammelkorb_work,
''' and the new name comes from TextBox2. Button1 insists that the extension stays the same
''' (ignoring case) and builds the target from the original folder plus the new name. It refuses an
''' existing target, renames the file, deletes the cached thumbnail files keyed by the old path, and
''' makes Form3 reload. initForm sets English captions when Form4.lang is "1" and starts Timer1,
''' whose tick focuses TextBox2 so GotFocus selects all of its text.
''' </summary>
Public Class Form19
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        On Error Resume Next
        Me.Close()

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        Dim i As Integer
        Dim suffix As String
        Dim neuDat As String
        Dim Dateiname As String
        Dim suffix2 As String

        ' The comparison is case-sensitive, so a change only in letter case still goes through the
        ' rename.
        If TextBox1.Text = TextBox2.Text Then
            Me.Close() 'it's the same name => nothing changed => nothing to do
            Exit Sub
        End If

        suffix = ""
        ' Scans the path backward to its last "." and keeps the text after it. For "C:\a\b.JPG"
        ' (length 10) the dot is at 7, so suffix = Right(s, 3) = "JPG". With no dot, suffix stays
        ' "".
        For i = Len(Form4.Sammelkorb_work.Items.Item(0).ToString) To 1 Step -1
            If Strings.Right(Strings.Left(Form4.Sammelkorb_work.Items.Item(0).ToString, i), 1) = "." Then
                suffix = Strings.Right(Form4.Sammelkorb_work.Items.Item(0).ToString, Len(Form4.Sammelkorb_work.Items.Item(0).ToString) - i)
                Exit For
            End If
        Next

        suffix2 = ""
        For i = Len(TextBox2.Text) To 1 Step -1
            If Strings.Right(Strings.Left(TextBox2.Text, i), 1) = "." Then
                suffix2 = Strings.Right(TextBox2.Text, Len(TextBox2.Text) - i)
                Exit For
            End If
        Next

        ' The comparison ignores case, so changing "JPG" to "jpg" is accepted.
        If LCase(suffix) = LCase(suffix2) Then ' It's okay (the user has not modified the suffix)
        Else
            If Form4.lang.Text = "1" Then ' english
                MsgBox("The file extension (." & LCase(suffix) & ") must not be changed.", MsgBoxStyle.Information, Me.Text)
            Else
                MsgBox("Die Dateiendung (." & LCase(suffix) & ") muss unverändert bleiben.", MsgBoxStyle.Information, Me.Text)
            End If
            Exit Sub ' The file extention is must be the same!
        End If

        ' Finds the last "\" and keeps the path up to and including it, so "C:\a\b.JPG" gives the
        ' folder "C:\a\". If there is no backslash, a message is shown and the whole application
        ' exits.
        For i = Len(Form4.Sammelkorb_work.Items.Item(0).ToString) To 1 Step -1
            If Strings.Right(Strings.Left(Form4.Sammelkorb_work.Items.Item(0).ToString, i), 1) = "\" Then
                Dateiname = Strings.Left(Form4.Sammelkorb_work.Items.Item(0).ToString, i)
                GoTo 10
            End If
        Next
        If Form4.lang.Text = "1" Then ' english
            MsgBox("The file could not be renamed.", MsgBoxStyle.Critical, "Rename")
        Else
            MsgBox("Die Datei konnte nicht umbenannt werden.", MsgBoxStyle.Critical, "Umbenennen")
        End If
        Application.Exit()

10:
        My.Application.DoEvents()

        Dateiname = Dateiname & TextBox2.Text

        ' On a case-insensitive file system, File.Exists would find the original file itself, so
        ' the existence check is skipped for case-only changes.
        If LCase(TextBox1.Text) = LCase(TextBox2.Text) Then 'File has the same name => Nothing to do (just different lowercase/uppercase letters)
        Else

            If System.IO.File.Exists(Dateiname) Then
                If Form4.lang.Text = "1" Then ' english
                    MsgBox("A file with the name """ & TextBox2.Text & """ already exists.", MsgBoxStyle.Critical, "Rename")
                Else ' Default: Deutsch
                    MsgBox("Eine Datei mit dem Namen """ & TextBox2.Text & """ existiert bereits.", MsgBoxStyle.Critical, "Umbenennen")
                End If
                Exit Sub
            End If
        End If

        ' Under On Error Resume Next, clearing Err here means Err.Number afterwards reflects only
        ' the Rename call.
        Err.Clear()
        Rename(Form4.Sammelkorb_work.Items.Item(0).ToString, Dateiname)

        If Err.Number > 0 Then
            If Form4.lang.Text = "1" Then ' english
                MsgBox("The file could not be renamed.", MsgBoxStyle.Critical, "Rename")
            Else
                MsgBox("Die Datei konnte nicht umbenannt werden.", MsgBoxStyle.Critical, "Umbenennen")
            End If
        Else
            ' Delete the thumbnails (thumbnail and icon information files)
            Dim fName As String
            ' The cache name is the old full path with "\" and ":" turned into "-", so
            ' "C:\a\b.jpg" becomes "C--a-b.jpg" inside the Form4.Thumbnails folder. Deleting it
            ' and its ".info" companion drops data tied to the old name.
            fName = Form4.Sammelkorb_work.Items.Item(0).ToString
            fName = Replace(fName, "\", "-")
            fName = Replace(fName, ":", "-")
            If System.IO.File.Exists(Form4.Thumbnails.Text & fName) Then
                My.Computer.FileSystem.DeleteFile(Form4.Thumbnails.Text & fName)
            End If
            If System.IO.File.Exists(Form4.Thumbnails.Text & fName & ".info") Then
                My.Computer.FileSystem.DeleteFile(Form4.Thumbnails.Text & fName & ".info")
            End If
        End If
        ' This runs whether or not the rename succeeded.
        Form3.setWaitAfterRefreshNow()

20:
        ' Form3 is activated and reloads its listing through EinlesenLokal before this dialog
        ' closes.
        Me.Hide()
        Form3.Activate()
        Form3.EinlesenLokal()

        Me.Close()

    End Sub

    Private Sub TextBox2_GotFocus(sender As Object, e As EventArgs) Handles TextBox2.GotFocus
        On Error Resume Next
        ' Selecting the whole name lets typing replace it at once.
        TextBox2.SelectionStart = 0
        TextBox2.SelectionLength = Len(TextBox2.Text)
    End Sub
    Private Sub HelpToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HelpToolStripMenuItem.Click
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor
        ' Starts the helper program from the application folder with the /help50 argument. The
        ' wait cursor only covers starting it, not the time the help is open.
        Shell(My.Application.Info.DirectoryPath & "\" & "OC-all-CPUs-Ext.exe /help50", AppWinStyle.NormalFocus) ' Hilfe anzeigen
        Me.Cursor = Cursors.Arrow
    End Sub

    Public Sub initForm()
        On Error Resume Next

        If Form4.lang.Text = "1" Then ' english
            Me.Text = "Rename"
            Me.Label1.Text = "Old file name:"
            Me.Label2.Text = "New file name:"
            Button2.Text = "Cancel"
        End If

        'Farbverlauf
        If Form17.isOn.Text = "1" Then
            Me.BackColor = Form17.BackColor
        End If

        'Timer zum setfocus auf die Textbox (sonst funktioniert die Umschaltung zwischen beiden Fenstern irgendwie nicht korrekt)
        Timer1.Enabled = True
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next
        ' Disabling the timer first makes it fire only once per initForm call.
        Timer1.Enabled = False
        TextBox2.Focus() ' funktioniert nur über einen Timer!
    End Sub

    Private Sub Form19_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
End Class
