''' <summary>
''' Renames the file selected in Form36's list view, where the item's second column holds the
''' directory and its text holds the file name. Button1 rejects an unchanged name or an existing
''' target, calls Rename and checks that the new path exists. It then updates the list item and,
''' when Form36's index panel is visible, records the new path in the indexed-search temp file under
''' WorkDir. initForm sets English labels and the colour, then starts Timer1, whose one tick moves
''' focus to TextBox2.
''' </summary>
Public Class Form12

    ''' <summary>
    ''' Per-user folder holding the indexed-search temp file; the trailing backslash lets a file
    ''' name be appended directly.
    ''' </summary>
    Dim WorkDir As String = FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\"

    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        On Error Resume Next
        Close()
    End Sub

    ''' <summary>
    ''' Selecting everything on focus lets a typed name replace the box's contents at once.
    ''' </summary>
    Private Sub TextBox2_GotFocus(sender As Object, e As System.EventArgs) Handles TextBox2.GotFocus
        On Error Resume Next
        TextBox2.SelectAll()
    End Sub

    Private Sub TextBox2_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox2.TextChanged

    End Sub

    ''' <summary>
    ''' The timer is switched off on its first tick, so focus is moved to TextBox2 only once, after
    ''' initForm has started it.
    ''' </summary>
    Private Sub Timer1_Tick(sender As System.Object, e As System.EventArgs) Handles Timer1.Tick
        On Error Resume Next
        Timer1.Enabled = False
        TextBox2.Focus()
    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        On Error Resume Next
        ' An identical name, or one differing only in case (such as "a.txt" and "A.TXT"), skips
        ' the rename and just closes the form.
        If TextBox1.Text = TextBox2.Text Then
            GoTo 20
        End If
        If LCase(TextBox1.Text) = LCase(TextBox2.Text) Then
            GoTo 20
        End If
        ' The target path is the directory text plus the new name; if a file already exists there,
        ' a message is shown and the form stays open.
        If My.Computer.FileSystem.FileExists(Form36.ListView1.SelectedItems.Item(0).SubItems(1).Text & TextBox2.Text) = True Then
            If Form1.lang.Text = "1" Then
                MsgBox("A file already exists with the name """ & Form36.ListView1.SelectedItems.Item(0).SubItems(1).Text & TextBox2.Text & """", MsgBoxStyle.Information, "Rename")
            Else
                MsgBox("Es existiert bereits eine Datei mit dem Namen """ & Form36.ListView1.SelectedItems.Item(0).SubItems(1).Text & TextBox2.Text & """", MsgBoxStyle.Information, "Umbenennen")
            End If
            Exit Sub
        End If
10:     Err.Clear()
        ' Under On Error Resume Next a failed Rename sets Err instead of throwing, so Err is
        ' cleared just before the call and tested after it.
        Rename(Form36.ListView1.SelectedItems.Item(0).SubItems(1).Text & Form36.ListView1.SelectedItems.Item(0).Text, Form36.ListView1.SelectedItems.Item(0).SubItems(1).Text & TextBox2.Text)
        If Err.Number > 0 Then
            If Form1.lang.Text = "1" Then
                MsgBox("The file could not be renamed.", MsgBoxStyle.Critical, "Rename")
            Else
                MsgBox("Die Datei konnte nicht umbenannt werden.", MsgBoxStyle.Critical, "Umbenennen")
            End If
        Else
            ' The rename counts as done only if the new path exists; only then is the list item's
            ' text changed.
            If My.Computer.FileSystem.FileExists(Form36.ListView1.SelectedItems.Item(0).SubItems(1).Text & TextBox2.Text) = True Then
                Form36.ListView1.SelectedItems.Item(0).Text = TextBox2.Text
                If Form36.indexPanel.Visible = True Then
                    Dim tRes As Integer = 0
                    ' The index file stores each entry as two lines, directory then name, so lines
                    ' are read in pairs and joined for a case-insensitive comparison with the
                    ' renamed item's path.
                    FileOpen(1, WorkDir & "~indexedsearch.tmp", OpenMode.Input)
                    While Not EOF(1)
                        Dim b As String = LineInput(1)
                        Dim c As String = LineInput(1)
                        If LCase(b & c) = LCase(Form36.ListView1.SelectedItems.Item(0).SubItems(1).Text & Form36.ListView1.SelectedItems.Item(0).Text) Then
                            tRes = 1
                            Exit While
                        End If
                    End While
                    FileClose(1)
                    ' The path is appended only when no matching pair was found, written as a
                    ' directory line then a name line to keep the pair layout.
                    If tRes = 0 Then
                        FileOpen(1, WorkDir & "~indexedsearch.tmp", OpenMode.Append)
                        PrintLine(1, Form36.ListView1.SelectedItems.Item(0).SubItems(1).Text)
                        PrintLine(1, Form36.ListView1.SelectedItems.Item(0).Text)
                        FileClose(1)
                    End If
                End If
            Else
                If Form1.lang.Text = "1" Then
                    MsgBox("The file could not be renamed.", MsgBoxStyle.Critical, "Rename")
                Else
                    MsgBox("Die Datei konnte nicht umbenannt werden.", MsgBoxStyle.Critical, "Umbenennen")
                End If
            End If
        End If
20:     Close()
    End Sub

    Private Sub HilfeToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles HilfeToolStripMenuItem.Click
        On Error Resume Next
        Cursor = Cursors.WaitCursor
        Shell(My.Application.Info.DirectoryPath & "\OC-all-CPUs-Ext.exe /help47", AppWinStyle.NormalFocus)
        Cursor = Cursors.Arrow
    End Sub

    Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' The labels keep their designer text unless Form1's lang is "1", which switches them to
    ''' English.
    ''' </summary>
    Sub initForm()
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
        Timer1.Enabled = True
    End Sub

End Class
