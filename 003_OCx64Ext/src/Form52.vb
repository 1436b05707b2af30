''' <summary>
''' Dialog that renames the file selected in Form51's list: the folder in the item's second column
''' plus the name in TextBox2 forms the target path, and the list item's text is changed only after
''' the new file is confirmed on disk. initForm must be called before the form is shown; it sets
''' English captions when Form1.lang is "1", applies Form60's colour when that theme is on, and
''' starts Timer2, which moves focus to TextBox2 once, where GotFocus selects the whole name. Every
''' handler runs under On Error Resume Next, so failures show up through Err or file checks rather
''' than exceptions.
''' </summary>
Public Class Form52

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        On Error Resume Next

        Me.Close()

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next

        ' An unchanged name closes the dialog without touching the file, and so does one that
        ' differs only in letter case, so "Data.txt" to "data.TXT" counts as no change.
        If TextBox1.Text = TextBox2.Text Then
            GoTo 20
        End If

        If LCase(TextBox1.Text) = LCase(TextBox2.Text) Then
            GoTo 20
        End If

        ' Paths are joined by plain concatenation, so the folder text in SubItems(1) must already
        ' end with a separator; an existing target is reported and left alone, and nothing is
        ' overwritten.
        If My.Computer.FileSystem.FileExists(Form51.ListView1.SelectedItems.Item(0).SubItems(1).Text & TextBox2.Text) = True Then
            If Form1.lang.Text = "1" Then
                MsgBox("A file already exists with the name """ & Form51.ListView1.SelectedItems.Item(0).SubItems(1).Text & TextBox2.Text & """", MsgBoxStyle.Information, "Rename")
            Else
                MsgBox("Es existiert bereits eine Datei mit dem Namen """ & Form51.ListView1.SelectedItems.Item(0).SubItems(1).Text & TextBox2.Text & """", MsgBoxStyle.Information, "Umbenennen")
            End If

            GoTo 20

        End If

10:
        ' Clearing first makes Err.Number below reflect only the Rename call.
        Err.Clear()
        FileSystem.Rename(Form51.ListView1.SelectedItems.Item(0).SubItems(1).Text & Form51.ListView1.SelectedItems.Item(0).Text, Form51.ListView1.SelectedItems.Item(0).SubItems(1).Text & TextBox2.Text)

        If Err.Number > 0 Then
            If Form1.lang.Text = "1" Then
                MsgBox("The file could not be renamed.", MsgBoxStyle.Critical, "Rename")
            Else
                MsgBox("Die Datei konnte nicht umbenannt werden.", MsgBoxStyle.Critical, "Umbenennen")
            End If
        Else
            ' A rename that raised no error is still checked on disk before the list entry is
            ' changed.
            If My.Computer.FileSystem.FileExists(Form51.ListView1.SelectedItems.Item(0).SubItems(1).Text & TextBox2.Text) = True Then
                Form51.ListView1.SelectedItems.Item(0).Text = TextBox2.Text
            Else
                If Form1.lang.Text = "1" Then
                    MsgBox("The file could not be renamed.", MsgBoxStyle.Critical, "Rename")
                Else
                    MsgBox("Die Datei konnte nicht umbenannt werden.", MsgBoxStyle.Critical, "Umbenennen")
                End If

            End If
        End If

20:
        Me.Close()

    End Sub

    Private Sub TextBox2_GotFocus(sender As Object, e As EventArgs) Handles TextBox2.GotFocus
        On Error Resume Next

        TextBox2.SelectAll()

    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next

        ' Disabling the timer first makes this a one-shot tick.
        Timer1.Enabled = False

        TextBox2.Focus()

    End Sub

    Private Sub HilfeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HilfeToolStripMenuItem.Click
        On Error Resume Next

        Me.Cursor = Cursors.WaitCursor

        Shell(My.Application.Info.DirectoryPath & "\OC-all-CPUs-Ext.exe" & " /help46", AppWinStyle.NormalFocus)

        Me.Cursor = Cursors.Arrow

    End Sub

    Public Sub initForm()
        On Error Resume Next

        If Form1.lang.Text = "1" Then
            Me.Text = "Rename"
            Label1.Text = "Old file name:"
            Label2.Text = "New file name:"
            Button2.Text = "Cancel"
        End If

        If Form60.isOn.Text = "1" Then
            Me.BackColor = Form60.BackColor
        End If

        Timer2.Enabled = True

    End Sub

    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        On Error Resume Next

        Timer2.Enabled = False

        TextBox2.Focus()

    End Sub

    Private Sub Form52_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
End Class
