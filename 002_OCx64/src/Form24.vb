' Edits a folder's description list. The list is a hidden Descriptions.oc file in the active
' panel's folder: Location_b when Form2.Fenster is "2", otherwise Location. It holds alternating
' lines of object name and description. Button1 saves TextBox1's text as the description of each
' selected object, replacing the old one or, with CheckBox1 ticked, appending to it; Button3 drops
' the matching entries. Both rebuild the list in descrip.tmp under Form2.WorkDir, copy it over the
' original, then delete the file if it is empty or hide it again, and refresh Form1's quick view
' for a single selection.
Imports System.IO

Public Class Form24

    ''' <summary>
    ''' Cancel closes the dialog without reading or writing any description file.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        On Error Resume Next

        Me.Close()

    End Sub

    ''' <summary>
    ''' Saves the description for each selected object, going through one of two paths: rewrite an
    ''' existing list through the temp file, or create a new list holding a single pair.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next

        ' Set to 1 when a write fails, so the quick view refresh at the end is skipped.
        Dim CancelButtonPressed As Integer = 0
        Dim newlines As String
        Dim LongNameIsFolder As Integer
        Dim x As Integer
        Dim y As Integer

        y = 0
        ' With three items in DateiOps in multi mode, y is 2 and the loop makes passes 0 to 2;
        ' otherwise there is one pass. y is above 0 only when at least two items exist, so a multi
        ' selection of one item takes the list view path.
        If Form2.Temp.Text = "multi" Then y = Form2.DateiOps.Items.Count - 1

        For x = 0 To y

            ' newlines is filled on every pass but is only used for matching when y is above 0.
            newlines = Form2.DateiOps.Items(x).ToString

            ' "C:\Data\Sub\" becomes "C:\Data\Sub", so the path names the folder itself and Dir
            ' below yields its name.
            If Strings.Right(newlines, 1) = "\" Then newlines = Strings.Left(newlines, Len(newlines) - 1)

            LongNameIsFolder = 0

            ' The following four commands check existence of a file or folder
            ' If one file does not exist (not to interfere with files with the attributes hidden or system
            ' we always want to check whether all selected objects are folders, so that we look for an
            ' existing folder

            If Form2.Fenster.Text = "2" Then
                ' A missing list jumps to label 10 with the flag still 0, which leads to the
                ' branch that creates a new single-entry file.
                If File.Exists(Form2.Location_b.Text & "Descriptions.oc") = False Then GoTo 10
                FileOpen(1, Form2.Location_b.Text & "Descriptions.oc", OpenMode.Input)
            Else
                If File.Exists(Form2.Location.Text & "Descriptions.oc") = False Then GoTo 10
                FileOpen(1, Form2.Location.Text & "Descriptions.oc", OpenMode.Input)
            End If

            Dim line1 As String, line2 As String

            Do While Not EOF(1)
                ' An empty file leaves the flag at 0, so it is overwritten like a missing one.
                If LOF(1) = 0 Then Exit Do
                line1 = LineInput(1)
                ' A trailing name with no description line does not count as a pair.
                If EOF(1) Then Exit Do
                line2 = LineInput(1)
                If y > 0 Then
                    If My.Computer.FileSystem.FileExists(newlines) Then LongNameIsFolder = 1
                    If My.Computer.FileSystem.DirectoryExists(newlines) Then LongNameIsFolder = 1
                    If newlines = ".." Then LongNameIsFolder = 0
                Else
                    If Form2.Fenster.Text = "2" Then
                        If My.Computer.FileSystem.FileExists(Form2.Location_b.Text & line1) Then LongNameIsFolder = 1
                        If My.Computer.FileSystem.DirectoryExists(Form2.Location_b.Text & line1) Then LongNameIsFolder = 1
                        If line1 = ".." Then LongNameIsFolder = 0
                    Else
                        If My.Computer.FileSystem.FileExists(Form2.Location.Text & line1) Then LongNameIsFolder = 1
                        If My.Computer.FileSystem.DirectoryExists(Form2.Location.Text & line1) Then LongNameIsFolder = 1
                        If line1 = ".." Then LongNameIsFolder = 0
                    End If

                End If
                ' This assignment runs for every complete pair regardless of the checks above, so
                ' the flag ends as 1 whenever the file holds at least one full pair.
                LongNameIsFolder = 1
            Loop
            FileClose(1)
10:         If LongNameIsFolder = 1 Then
                ' The list is reopened from the start because the scan above consumed it.
                If Form2.Fenster.Text = "2" Then
                    FileOpen(1, Form2.Location_b.Text & "Descriptions.oc", OpenMode.Input)
                Else
                    FileOpen(1, Form2.Location.Text & "Descriptions.oc", OpenMode.Input)
                End If
                Dim changed As Integer = 0
                ' Clearing attributes lets Output mode truncate a temp file left hidden or
                ' read-only by an earlier run.
                File.SetAttributes(Form2.WorkDir.Text & "descrip.tmp", FileAttribute.Normal)
                FileOpen(2, Form2.WorkDir.Text & "descrip.tmp", OpenMode.Output)
                Do While Not EOF(1)
                    line1 = LineInput(1)
                    line2 = LineInput(1)
                    If y > 0 Then
                        If CheckBox1.Checked = True Then
                            ' Dir returns only the name part of an existing object, including
                            ' hidden, system and read-only folders, and both sides are lowercased.
                            ' For example, the path "C:\Data\Notes.txt" matches the stored line
                            ' "notes.txt".
                            If LCase(line1) = LCase(Dir(newlines, FileAttribute.Directory Or FileAttribute.Hidden Or FileAttribute.System Or FileAttribute.ReadOnly)) Then
                                ' Append mode: "old" plus typed "new" gives "old, new", cut to at
                                ' most 256 characters.
                                line2 = Strings.Left(line2 & ", " & TextBox1.Text, 256)
                                changed = 1
                            End If
                        Else
                            If LCase(line1) = LCase(Dir(newlines, FileAttribute.Directory Or FileAttribute.Hidden Or FileAttribute.System Or FileAttribute.ReadOnly)) Then
                                ' Replace mode; an empty text here makes the pair vanish at the
                                ' empty-description check below.
                                line2 = TextBox1.Text
                                changed = 1
                            End If
                        End If


                    ElseIf Form2.Fenster.Text = "2" Then
                        If CheckBox1.Checked = True Then
                            ' In single mode the name comes from the first selected item of the
                            ' panel's list view, resolved through Dir so the stored spelling is
                            ' compared case-insensitively.
                            If LCase(line1) = LCase(Dir(Form2.Location_b.Text & Form1.ListView2.SelectedItems.Item(0).Text, FileAttribute.Directory Or FileAttribute.Hidden Or FileAttribute.System Or FileAttribute.ReadOnly)) Then
                                line2 = Strings.Left(line2 & ", " & TextBox1.Text, 256)
                                changed = 1
                            End If
                        Else
                            If LCase(line1) = LCase(Dir(Form2.Location_b.Text & Form1.ListView2.SelectedItems.Item(0).Text, FileAttribute.Directory Or FileAttribute.Hidden Or FileAttribute.System Or FileAttribute.ReadOnly)) Then
                                line2 = TextBox1.Text
                                changed = 1
                            End If
                        End If
                    Else
                        If CheckBox1.Checked = True Then
                            If LCase(line1) = LCase(Dir(Form2.Location.Text & Form1.ListView1.SelectedItems.Item(0).Text, FileAttribute.Directory Or FileAttribute.Hidden Or FileAttribute.System Or FileAttribute.ReadOnly)) Then
                                line2 = Strings.Left(line2 & ", " & TextBox1.Text, 256)
                                changed = 1
                            End If
                        Else
                            If LCase(line1) = LCase(Dir(Form2.Location.Text & Form1.ListView1.SelectedItems.Item(0).Text, FileAttribute.Directory Or FileAttribute.Hidden Or FileAttribute.System Or FileAttribute.ReadOnly)) Then
                                line2 = TextBox1.Text
                                changed = 1
                            End If
                        End If

                    End If
                    ' Pairs whose description is empty are not copied, so they drop out of the
                    ' rebuilt list.
                    If line2 = "" Then GoTo 60
                    PrintLine(2, line1)
                    PrintLine(2, line2)
60:
                Loop
                ' No existing pair matched, so the object and its text are added as a new pair at
                ' the end.
                If changed = 0 Then
                    If y > 0 Then
                        PrintLine(2, Dir(newlines, FileAttribute.Directory Or FileAttribute.Hidden Or FileAttribute.System Or FileAttribute.ReadOnly))
                    Else
                        If Form2.Fenster.Text = "2" Then
                            PrintLine(2, Form1.ListView2.SelectedItems.Item(0).Text)
                        Else
                            PrintLine(2, Form1.ListView1.SelectedItems.Item(0).Text)
                        End If
                    End If
                    PrintLine(2, TextBox1.Text)
                End If

                FileClose(1)
                FileClose(2)

                If Form2.Fenster.Text = "2" Then
                    File.SetAttributes(Form2.Location_b.Text & "Descriptions.oc", FileAttribute.Normal)
                    ' The original is made normal first so FileCopy can overwrite a hidden file.
                    FileCopy(Form2.WorkDir.Text & "descrip.tmp", Form2.Location_b.Text & "Descriptions.oc")
                Else
                    File.SetAttributes(Form2.Location.Text & "Descriptions.oc", FileAttribute.Normal)
                    FileCopy(Form2.WorkDir.Text & "descrip.tmp", Form2.Location.Text & "Descriptions.oc")
                End If


                Dim len1 As Integer = 0
                Dim len2 As Integer = 0

                ' A successful copy leaves both files the same length. If the copy fails, for
                ' example in a read-only folder, On Error Resume Next skips it, the old length
                ' remains, and the mismatch triggers the message.
                len1 = FileLen(Form2.WorkDir.Text & "descrip.tmp")
                If Form2.Fenster.Text = "2" Then
                    len2 = FileLen(Form2.Location_b.Text & "Descriptions.oc")
                    ' A list emptied of all pairs is deleted instead of being kept as a
                    ' zero-length file; otherwise it is hidden again.
                    If FileLen(Form2.Location_b.Text & "Descriptions.oc") = 0 Then
                        My.Computer.FileSystem.DeleteFile(Form2.Location_b.Text & "Descriptions.oc")
                    Else
                        File.SetAttributes(Form2.Location_b.Text & "Descriptions.oc", FileAttribute.Hidden)
                    End If
                Else
                    len2 = FileLen(Form2.Location.Text & "Descriptions.oc")
                    If FileLen(Form2.Location.Text & "Descriptions.oc") = 0 Then
                        My.Computer.FileSystem.DeleteFile(Form2.Location.Text & "Descriptions.oc")
                    Else
                        File.SetAttributes(Form2.Location.Text & "Descriptions.oc", FileAttribute.Hidden)
                    End If
                End If
                ' The temp file is removed on every pass, so the next object starts from a fresh
                ' copy.
                My.Computer.FileSystem.DeleteFile(Form2.WorkDir.Text & "descrip.tmp")

                If len1 <> len2 Then
                    If Form2.lang.Text = "1" Then
                        MsgBox("The description could not be edited because the folder is read-only.", MsgBoxStyle.Critical, Me.Text)
                    Else
                        MsgBox("Die Beschreibung konnte nicht bearbeitet werden, weil der Ordner schreibgeschützt ist.", MsgBoxStyle.Critical, Me.Text)
                    End If
                    CancelButtonPressed = 1
                    ' After a failure the remaining objects are not processed.
                    Exit For
                End If
            Else
                ' No list exists and no text was entered, so there is nothing to write for this
                ' object.
                If TextBox1.Text = "" Then
                    GoTo 65
                End If
                If Form2.Fenster.Text = "2" Then
                    File.SetAttributes(Form2.Location_b.Text & "Descriptions.oc", FileAttribute.Normal)
                    ' Output mode truncates, so the file afterwards holds only this one pair; a
                    ' lone unpaired line left from before is discarded.
                    FileOpen(1, Form2.Location_b.Text & "Descriptions.oc", OpenMode.Output)
                    If y > 0 Then
                        PrintLine(1, Dir(newlines, FileAttribute.Directory Or FileAttribute.Hidden Or FileAttribute.System Or FileAttribute.ReadOnly))
                    Else
                        PrintLine(1, Form1.ListView2.SelectedItems.Item(0).Text)
                    End If
                Else
                    File.SetAttributes(Form2.Location.Text & "Descriptions.oc", FileAttribute.Normal)
                    FileOpen(1, Form2.Location.Text & "Descriptions.oc", OpenMode.Output)
                    If y > 0 Then
                        PrintLine(1, Dir(newlines, FileAttribute.Directory Or FileAttribute.Hidden Or FileAttribute.System Or FileAttribute.ReadOnly))
                    Else
                        PrintLine(1, Form1.ListView1.SelectedItems.Item(0).Text)
                    End If
                End If

                PrintLine(1, TextBox1.Text)
                FileClose(1)

                If Form2.Fenster.Text = "2" Then
                    Dim testen As Integer = 0
                    File.SetAttributes(Form2.Location_b.Text & "Descriptions.oc", FileAttribute.Hidden)
                    ' If the file could not be created, FileLen raises an error that is skipped,
                    ' testen stays 0, and the read-only message follows.
                    testen = FileLen(Form2.Location_b.Text & "Descriptions.oc")
                    If testen = 0 Then
                        If Form2.lang.Text = "1" Then
                            MsgBox("The description could not be edited because the folder is read-only.", MsgBoxStyle.Critical, Me.Text)
                        Else
                            MsgBox("Die Beschreibung konnte nicht bearbeitet werden, weil der Ordner schreibgeschützt ist.", MsgBoxStyle.Critical, Me.Text)
                        End If
                        CancelButtonPressed = 1
                        Exit For
                    End If
                Else
                    Dim testen As Integer = 0
                    File.SetAttributes(Form2.Location.Text & "Descriptions.oc", FileAttribute.Hidden)
                    testen = FileLen(Form2.Location.Text & "Descriptions.oc")
                    If testen = 0 Then
                        If Form2.lang.Text = "1" Then
                            MsgBox("The description could not be edited because the folder is read-only.", MsgBoxStyle.Critical, Me.Text)
                        Else
                            MsgBox("Die Beschreibung konnte nicht bearbeitet werden, weil der Ordner schreibgeschützt ist.", MsgBoxStyle.Critical, Me.Text)
                        End If
                        CancelButtonPressed = 1
                        Exit For
                    End If
                End If

65:
            End If
70:
        Next x

80:
        ' The dialog closes before Form1's preview is refreshed.
        Me.Close()

        ' The refresh runs only if the preview menu is checked, no write failed and exactly one
        ' item is selected; the second argument, 2 or 1, names the panel.
        If Form1.AufgabenVorschauToolStripMenuItem.Checked = True And CancelButtonPressed = 0 Then
            If Form2.Fenster.Text = "2" Then
                If Form1.ListView2.SelectedItems.Count <> 1 Then Exit Sub
                Call Form1.Quickview(Form1.ListView2.SelectedItems.Item(0).Text, 2)
            Else
                If Form1.ListView1.SelectedItems.Count <> 1 Then Exit Sub
                Call Form1.Quickview(Form1.ListView1.SelectedItems.Item(0).Text, 1)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Removes the entry of each selected object by copying every other pair to the temp file and
    ''' copying the result back.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        On Error Resume Next

        Dim y As Integer = 0

        ' Multi mode sets the pass count from DateiOps, but the names matched below come from the
        ' list view selection.
        If Form2.Temp.Text = "multi" Then y = Form2.DateiOps.Items.Count - 1

        For x = 0 To y

            If Form2.Fenster.Text = "2" Then
                If File.Exists(Form2.Location_b.Text & "Descriptions.oc") = False Then GoTo 75
                FileOpen(1, Form2.Location_b.Text & "Descriptions.oc", OpenMode.Input)
            Else
                If File.Exists(Form2.Location.Text & "Descriptions.oc") = False Then GoTo 75
                FileOpen(1, Form2.Location.Text & "Descriptions.oc", OpenMode.Input)
            End If

            ' The temp file is rebuilt from empty on every pass.
            FileOpen(2, Form2.WorkDir.Text & "descrip.tmp", OpenMode.Output)

            Do While Not EOF(1)
                Dim line1 As String
                Dim line2 As String
                line1 = LineInput(1)
                line2 = LineInput(1)
                If y > 0 Then
                    If Form2.Fenster.Text = "2" Then
                        ' In multi mode pass x matches the x-th selected list view item, and a
                        ' match skips both lines of that pair.
                        If LCase(line1) = LCase(Dir(Form2.Location_b.Text & Form1.ListView2.SelectedItems.Item(x).Text, FileAttribute.Directory Or FileAttribute.Hidden Or FileAttribute.System Or FileAttribute.ReadOnly)) Then GoTo 60
                    Else
                        If LCase(line1) = LCase(Dir(Form2.Location.Text & Form1.ListView1.SelectedItems.Item(x).Text, FileAttribute.Directory Or FileAttribute.Hidden Or FileAttribute.System Or FileAttribute.ReadOnly)) Then GoTo 60
                    End If

                Else
                    If Form2.Fenster.Text = "2" Then
                        ' In single mode the first selected item is matched on the only pass.
                        If LCase(line1) = LCase(Dir(Form2.Location_b.Text & Form1.ListView2.SelectedItems.Item(0).Text, FileAttribute.Directory Or FileAttribute.Hidden Or FileAttribute.System Or FileAttribute.ReadOnly)) Then GoTo 60
                    Else
                        If LCase(line1) = LCase(Dir(Form2.Location.Text & Form1.ListView1.SelectedItems.Item(0).Text, FileAttribute.Directory Or FileAttribute.Hidden Or FileAttribute.System Or FileAttribute.ReadOnly)) Then GoTo 60
                    End If
                End If
                PrintLine(2, line1)
                PrintLine(2, line2)
60:
            Loop
            FileClose(1)
            FileClose(2)

70:
            If Form2.Fenster.Text = "2" Then
                File.SetAttributes(Form2.Location_b.Text & "Descriptions.oc", FileAttribute.Normal)
                FileCopy(Form2.WorkDir.Text & "descrip.tmp", Form2.Location_b.Text & "Descriptions.oc")
                ' If every pair was removed, the file is empty and is deleted; otherwise it is
                ' hidden again.
                If FileLen(Form2.Location_b.Text & "Descriptions.oc") = 0 Then
                    My.Computer.FileSystem.DeleteFile(Form2.Location_b.Text & "Descriptions.oc")
                Else
                    File.SetAttributes(Form2.Location_b.Text & "Descriptions.oc", FileAttribute.Hidden)
                End If
            Else
                File.SetAttributes(Form2.Location.Text & "Descriptions.oc", FileAttribute.Normal)
                FileCopy(Form2.WorkDir.Text & "descrip.tmp", Form2.Location.Text & "Descriptions.oc")
                If FileLen(Form2.Location.Text & "Descriptions.oc") = 0 Then
                    My.Computer.FileSystem.DeleteFile(Form2.Location.Text & "Descriptions.oc")
                Else
                    File.SetAttributes(Form2.Location.Text & "Descriptions.oc", FileAttribute.Hidden)
                End If
            End If

75:
            ' Close sits inside the loop, so it runs once per pass, including passes skipped for a
            ' missing list.
            Me.Close()
        Next x

        ' Unlike the save path, the refresh here has no failure flag and depends only on the menu
        ' and a single selection.
        If Form1.AufgabenVorschauToolStripMenuItem.Checked = True Then
            If Form2.Fenster.Text = "2" Then
                If Form1.ListView2.SelectedItems.Count <> 1 Then Exit Sub
                Call Form1.Quickview(Form1.ListView2.SelectedItems.Item(0).Text, 2)
            Else
                If Form1.ListView1.SelectedItems.Count <> 1 Then Exit Sub
                Call Form1.Quickview(Form1.ListView1.SelectedItems.Item(0).Text, 1)
            End If
        End If
    End Sub

    Private Sub TextBox1_GotFocus(sender As Object, e As EventArgs) Handles TextBox1.GotFocus
        On Error Resume Next

        ' Selecting all the text on focus lets typing replace the current description in one step.
        TextBox1.SelectAll()

    End Sub


    Private Sub HilfeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HilfeToolStripMenuItem.Click
        On Error Resume Next

        ' The wait cursor covers only the launch of the external help program, not the time it
        ' stays open.
        Me.Cursor = Cursors.WaitCursor
        ' The help program is started from the application's own folder with the /help41 switch.
        Shell(My.Application.Info.DirectoryPath & "\OC-all-CPUs-Ext.exe /help41", AppWinStyle.NormalFocus)
        Me.Cursor = Cursors.Arrow

    End Sub


    Public Sub initForm()
        On Error Resume Next

        ' When lang is "1" the captions are switched to English; otherwise the designer text
        ' stays.
        If Form2.lang.Text = "1" Then
            Me.Text = "Edit Description"
            CheckBox1.Text = "Append to &existing descriptions"
            Label1.Text = "Description:"
            Label2.Text = "ATTENTION: You have selected several objects. Existing descriptions will be overwritten or extended!"
            Button2.Text = "Cancel"
            Button3.Text = "Remove"
        End If

        ' When Form64 is switched on, this dialog takes its background color.
        If Form64.isOn.Text = "1" Then
            Me.BackColor = Form64.BackColor
        End If

        ' Focus is given to TextBox1 from the timer instead of here, so it happens once the tick
        ' fires rather than during initForm.
        Timer1.Enabled = True

    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next

        ' The timer disables itself first, so the focus call happens only once per initForm.
        Timer1.Enabled = False
        TextBox1.Focus()

    End Sub

    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        On Error Resume Next

        ' Saving is possible only with non-empty text, so Button1 cannot write an empty
        ' description.
        If TextBox1.Text = "" Then
            Button1.Enabled = False
        Else
            Button1.Enabled = True
        End If

    End Sub

End Class
