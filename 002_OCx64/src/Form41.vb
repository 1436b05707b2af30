' Asks the user for the destination folder of a copy, move or duplicate job and passes it to the
' progress dialog Form5. initForm sets captions from the window title, which must already read
' "Kopieren", "Verschieben", "Copy" or "Move", and from the language flag Form2.lang ("1" selects
' English). Button1_Click checks the typed path and leaves it, with a trailing backslash, in
' Form2.DateiOpsZielpfad. It then hides this form, shows Form5 modally and closes when that dialog
' returns. Button3_Click fills the text box from a folder browser, and Timer1 moves focus to the
' text box once after the form opens.
Imports VB = Microsoft.VisualBasic
Imports System
Imports System.IO
Imports System.Windows.Forms
Imports System.IO.Compression
Imports System.Security
Public Class Form41
    Public Sub initForm()
        ' Every handler here uses On Error Resume Next, so a failing statement is skipped and the
        ' rest still runs.
        On Error Resume Next
        If Form2.lang.Text = "1" Then
            Button2.Text = "Cancel"
            Button3.Text = "Browse..."
        End If
        ' The prompt text is chosen by the title only, so any other title keeps the label text set
        ' in the designer.
        If Me.Text = "Kopieren" Then
            Label1.Text = "Geben Sie den Pfad des Ordners ein, in den die Objekte" & vbCrLf & "kopiert werden sollen."
        End If
        If Me.Text = "Verschieben" Then
            Label1.Text = "Geben Sie den Pfad des Ordners ein, in den die Objekte" & vbCrLf & "verschoben werden sollen."
        End If
        If Me.Text = "Copy" Then
            Label1.Text = "Enter the path where the objects should be copied."
        End If
        If Me.Text = "Move" Then
            Label1.Text = "Enter the path where the objects should be moved."
        End If
        If Form64.isOn.Text = "1" Then
            Me.BackColor = Form64.BackColor
        End If
        ' Focus is set by the timer's first tick rather than here, so the text box gets it after
        ' the form is displayed.
        Timer1.Enabled = True
    End Sub
    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        On Error Resume Next
        Call Me.Close()
    End Sub
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        On Error Resume Next
        ' A UNC path such as "\\server\share" is refused outright; the drive letter taken below
        ' would come out as "\\".
        If VB.Left(TextBox1.Text, 2) = "\\" Then
            If Form2.lang.Text = "1" Then
                MsgBox("Assign a drive letter to a network drive via " & Chr(34) & "Drive – Connect to Network Drive..." & Chr(34) & " and use it to address it.", vbCritical, Me.Text)
            Else
                MsgBox("Weisen Sie einem Netzlaufwerk mit der Funktion " & Chr(34) & "Laufwerk – Netzlaufwerk verbinden..." & Chr(34) & " einen Laufwerksbuchstaben zu und sprechen Sie es darüber an.", vbCritical, Me.Text)
            End If
            Exit Sub
        End If
        ' A rooted path without a drive, such as "\Temp", takes the first two characters of the
        ' source location, giving e.g. "D:\Temp" when that location starts with "D:". Location_b
        ' is used when Form2.Fenster is "2", otherwise Location.
        If VB.Left(TextBox1.Text, 1) = "\" Then
            If Form2.Fenster.Text = "2" Then
                TextBox1.Text = VB.Left(Form2.Location_b.Text, 2) & TextBox1.Text
            Else
                TextBox1.Text = VB.Left(Form2.Location.Text, 2) & TextBox1.Text
            End If
        End If
        ' A full path is "X:\...", or under Mono a Linux path starting with "/".
        If Form2.lang.Text = "1" Then
            If VB.Left(TextBox1.Text, 1) = "." Then
                MsgBox("Please enter a full path.", MsgBoxStyle.Information, Me.Text)
                Exit Sub
            End If
            ' The third character must be a backslash: "C:\Temp" gives "C:\" and passes, while
            ' "Temp" gives "Tem" and is refused unless it starts with "/".
            If VB.Right(VB.Left(TextBox1.Text, 3), 1) <> "\" And VB.Left(TextBox1.Text, 1) <> "/" Then
                MsgBox("Please enter a full path.", MsgBoxStyle.Critical, Me.Text)
                Exit Sub
            End If
        Else
            If VB.Left(TextBox1.Text, 1) = "." Then
                MsgBox("Bitte geben Sie einen vollständigen Pfad ein.", MsgBoxStyle.Information, Me.Text)
                Exit Sub
            End If
            If VB.Right(VB.Left(TextBox1.Text, 3), 1) <> "\" And VB.Left(TextBox1.Text, 1) <> "/" Then
                MsgBox("Bitte geben Sie einen vollständigen Pfad ein.", MsgBoxStyle.Critical, Me.Text)
                Exit Sub
            End If
        End If
        Form2.DateiOpsZielpfad.Text = TextBox1.Text
        ' Appending the backslash lets "D:\Data" and "D:\Data\" compare alike below; the
        ' comparison ignores case.
        If VB.Right(Form2.DateiOpsZielpfad.Text, 1) <> "\" Then Form2.DateiOpsZielpfad.Text = Form2.DateiOpsZielpfad.Text & "\"
        If Form2.Fenster.Text = "2" Then
            If VB.LCase(Form2.DateiOpsZielpfad.Text) = VB.LCase(Form2.Location_b.Text) Then
                If Form2.lang.Text = "1" Then
                    MsgBox("Source and destination path must not be identical. Select an other destination folder.", vbCritical, Me.Text)
                Else
                    MsgBox("Quell- und Zielordner dürfen nicht identisch sein. Wählen Sie einen anderen Ziel-Ordner aus.", vbCritical, Me.Text)
                End If
                Exit Sub
            End If
        Else
            If VB.LCase(Form2.DateiOpsZielpfad.Text) = VB.LCase(Form2.Location.Text) Then
                If Form2.lang.Text = "1" Then
                    MsgBox("Source and destination path must not be identical. Select an other destination folder.", vbCritical, Me.Text)
                Else
                    MsgBox("Quell- und Zielordner dürfen nicht identisch sein. Wählen Sie einen anderen Ziel-Ordner aus.", vbCritical, Me.Text)
                End If
                Exit Sub
            End If
        End If
        ' checkIfOptical receives only the drive part, e.g. "D:", and its answer is read from
        ' Form2.isOptical right after the call.
        Form1.checkIfOptical(VB.Left(Form2.DateiOpsZielpfad.Text, 2))
        If Form2.isOptical.Text = "1" Then
            If Form2.lang.Text = "1" Then
                MsgBox("The selected drive is read-only.", vbCritical, Me.Text)
            Else
                MsgBox("Das ausgewählte Laufwerk kann nicht beschrieben werden.", vbCritical, Me.Text)
            End If
            Exit Sub
        End If
        If My.Computer.FileSystem.DirectoryExists(Form2.DateiOpsZielpfad.Text) = False Then
            Dim Antwort2
            If Form2.lang.Text = "1" Then
                Antwort2 = MsgBox("The destination path " & Chr(34) & Form2.DateiOpsZielpfad.Text & Chr(34) & " does not exist. Do you want to create it now?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, Me.Text)
            Else
                Antwort2 = MsgBox("Der angegebene Zielpfad " & Chr(34) & Form2.DateiOpsZielpfad.Text & Chr(34) & " existiert nicht. Möchten Sie ihn jetzt erstellen?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, Me.Text)
            End If
            If Antwort2 = vbYes Then
                ' Each prefix that ends in a backslash is created in turn, so "D:\A\B\" yields
                ' "D:\", "D:\A\" and "D:\A\B\". Creating a level that already exists fails, and
                ' that error is skipped.
                For F = 1 To Len(Form2.DateiOpsZielpfad.Text)
                    If VB.Right(VB.Left(Form2.DateiOpsZielpfad.Text, F), 1) = "\" Then
                        MkDir(VB.Left(Form2.DateiOpsZielpfad.Text, F))
                    End If
                Next
                MkDir(Form2.DateiOpsZielpfad.Text)
            Else
                Exit Sub
            End If
        End If
        ' The form is made invisible rather than closed, because the code after ShowDialog still
        ' has to run once the progress dialog returns.
        Me.Opacity = 0

        ' Only a move hides Form5's CheckBox1; duplicate and copy show it, and any other title is
        ' handled as a copy.
        If Me.Text = "Verschieben" Or Me.Text = "Move" Then
            Form5.PictureBox1.Image = Form2.moveSym.Image
            If Form2.lang.Text = "1" Then
                Form5.Text = "Move"
                Form5.Label1.Text = "Moving is being prepared..."
            Else
                Form5.Text = "Verschieben"
                Form5.Label1.Text = "Verschieben wird vorbereitet..."
            End If

            Form5.CheckBox1.Visible = False

        ElseIf Me.Text = "Duplizieren" Or Me.Text = "Duplicate" Then
            Form5.PictureBox1.Image = Form2.copySym.Image
            If Form2.lang.Text = "1" Then
                Form5.Text = "Duplicate"
                Form5.Label1.Text = "Duplicating is being prepared..."
            Else
                Form5.Text = "Duplizieren"
                Form5.Label1.Text = "Duplizieren wird vorbereitet..."
            End If

            Form5.CheckBox1.Visible = True
        Else
            Form5.PictureBox1.Image = Form2.copySym.Image
            If Form2.lang.Text = "1" Then
                Form5.Text = "Copy"
                Form5.Label1.Text = "Copying is being prepared..."
            Else
                Form5.Text = "Kopieren"
                Form5.Label1.Text = "Kopieren wird vorbereitet..."
            End If

            Form5.CheckBox1.Visible = True
        End If

        If Form2.lang.Text = "1" Then Form5.Button2.Text = "Cancel"
        ' This replaces the symbol set in the branches above, so the dialog finally shows this
        ' form's own picture.
        Form5.PictureBox1.Image = Me.PictureBox1.Image
        Form5.Label2.Text = ""
        ' Form5.initForm runs before ShowDialog so its captions are ready when it appears;
        ' ShowDialog blocks until Form5 closes, then this form closes too.
        Form5.initForm()
        Form5.ShowDialog()
        Call Me.Close()
    End Sub

    Private Sub Button3_Click(sender As System.Object, e As System.EventArgs) Handles Button3.Click
        On Error Resume Next
        ' The browser dialog belongs to Form1 and is shared, so its description is overwritten on
        ' each call; no line here sets it for other titles.
        If Me.Text = "Kopieren" Then Form1.FolderBrowserDialog1.Description = "Kopieren - Wählen Sie einen Zielordner aus:"
        If Me.Text = "Verschieben" Then Form1.FolderBrowserDialog1.Description = "Verschieben - Wählen Sie einen Zielordner aus:"
        If Me.Text = "Copy" Then Form1.FolderBrowserDialog1.Description = "Copy - Select a destination folder:"
        If Me.Text = "Move" Then Form1.FolderBrowserDialog1.Description = "Move - Select a destination folder:"

3:
        ' Label 3 is jumped back to when the chosen drive is read-only, reopening the browser
        ' until a writable folder is picked or the user cancels.
        If Form1.FolderBrowserDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim sPathTemp As String
            sPathTemp = Form1.FolderBrowserDialog1.SelectedPath
            ' The trailing backslash matches the form Button1_Click builds, so the path in the
            ' text box looks the same either way.
            If VB.Right(sPathTemp, 1) <> "\" Then sPathTemp = sPathTemp & "\"

            Form1.checkIfOptical(VB.Left(sPathTemp, 2))

            If Form2.isOptical.Text = "1" Then

                If Form2.lang.Text = "1" Then
                    MsgBox("The selected drive is read-only.", vbCritical, Me.Text)
                Else
                    MsgBox("Das ausgewählte Laufwerk kann nicht beschrieben werden.", vbCritical, Me.Text)
                End If
                GoTo 3

            Else
                TextBox1.Text = sPathTemp
                TextBox1.Focus()
            End If
        Else
            Exit Sub
        End If
    End Sub

    Private Sub HilfeToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles HilfeToolStripMenuItem.Click
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor
        ' Help is shown by starting an executable from the application folder with the /help01
        ' argument; the wait cursor is reset as soon as Shell returns.
        Shell(My.Application.Info.DirectoryPath & "\OC-all-CPUs-Ext.exe /help01", AppWinStyle.NormalFocus)
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub TextBox1_GotFocus(sender As System.Object, e As System.EventArgs) Handles TextBox1.GotFocus
        On Error Resume Next
        ' Selecting the whole text lets typing replace a proposed path instead of adding to it.
        TextBox1.SelectAll()
    End Sub
    Private Sub Timer1_Tick(sender As System.Object, e As System.EventArgs) Handles Timer1.Tick
        On Error Resume Next
        ' The timer is switched off first, so focus is moved only once for each time initForm
        ' starts it.
        Timer1.Enabled = False
        TextBox1.Focus()
    End Sub
    Private Sub Form41_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
