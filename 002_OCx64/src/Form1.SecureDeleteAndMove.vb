' Handles two file commands for a form with two file lists: secure deletion and moving. Both read
' shared state kept in text fields of Form2 (Fenster, Location, Location_b, lang, DateiOps) and
' call prepareFileOPs to fill the DateiOps list. If that call leaves Fenster different from the
' copy saved in Fenster_Copy beforehand, the program ends. Secure deletion checks the drive,
' rejects folders and selections that no longer exist, then fills Form48 and shows it as a dialog.
' Moving presets a target path and shows Form41 as a dialog, and messages are English when lang is
' "1" and German otherwise.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs under On Error Resume Next, so a failing statement is skipped and the next one runs.
    ''' The checks use Location_b and ListView2 when Fenster is "2", and Location and ListView1
    ''' otherwise.
    ''' </summary>
    Public Sub SicherLöschen()
        On Error Resume Next
        ' Saved so the comparison after prepareFileOPs can tell whether that call changed Fenster.
        My.Forms.Form2.Fenster_Copy.Text = My.Forms.Form2.Fenster.Text
        Me.Cursor = Cursors.WaitCursor
        checkHideMenu()
        Dim pfad As String
        If My.Forms.Form2.Fenster.Text = "2" Then
            pfad = My.Forms.Form2.Location_b.Text
        Else
            pfad = My.Forms.Form2.Location.Text
        End If
        ' Only the drive part goes to checkIfOptical, for example "D:\Data\" gives "D:". The
        ' result comes back through Form2.isOptical, where "1" blocks the operation.
        checkIfOptical(Strings.Left(pfad, 2))
        If My.Forms.Form2.isOptical.Text = "1" Then
            Me.Cursor = Cursors.Arrow
            If My.Forms.Form2.lang.Text = "1" Then
                MsgBox("This drive is read-only.", MsgBoxStyle.Critical, "Secure Delete")
            Else
                MsgBox("Dieses Laufwerk kann nicht beschrieben werden.", MsgBoxStyle.Critical, "Sicher löschen")
            End If
        Else
            My.Forms.Form48.Close()
            My.Forms.Form2.Temp.Text = ""
            prepareFileOPs()
            If My.Forms.Form2.Fenster_Copy.Text <> My.Forms.Form2.Fenster.Text Then
                End
            Else
                Dim gefunden As Object
                Dim fehlt As Integer
                ' A single folder anywhere in DateiOps cancels the whole operation before any
                ' dialog is shown.
                For i As Integer = 0 To My.Forms.Form2.DateiOps.Items.Count - 1
                    If My.Computer.FileSystem.DirectoryExists(My.Forms.Form2.DateiOps.Items(i).ToString()) Then
                        Me.Cursor = Cursors.Arrow
                        If My.Forms.Form2.lang.Text = "1" Then
                            MsgBox("Only files can be secure deleted, no folders.", MsgBoxStyle.Information, "Secure Delete")
                            Exit Sub
                        End If
                        MsgBox("Es können nur Dateien sicher gelöscht werden, keine Ordner.", MsgBoxStyle.Information, "Sicher löschen")
                        Exit Sub
                    End If
                Next
                If My.Forms.Form2.DateiOps.Items.Count = 0 Then
                    Me.Cursor = Cursors.Arrow
                Else
                    secPathCheck()
                    ' Each selected name is joined to the active location, so "C:\Temp\" and
                    ' "a.txt" give "C:\Temp\a.txt". An entry that is neither a file nor a folder
                    ' sets fehlt to 1 and ends the scan.
                    fehlt = 0
                    If My.Forms.Form2.Fenster.Text = "2" Then
                        For i As Integer = 0 To ListView2.SelectedItems.Count - 1
                            gefunden = 0
                            If My.Computer.FileSystem.FileExists(My.Forms.Form2.Location_b.Text & ListView2.SelectedItems(i).Text) Then
                                gefunden = 1
                            End If
                            If My.Computer.FileSystem.DirectoryExists(My.Forms.Form2.Location_b.Text & ListView2.SelectedItems(i).Text) Then
                                gefunden = 1
                            End If
                            If gefunden = 0 Then
                                fehlt = 1
                                Exit For
                            End If
                        Next
                    Else
                        For i As Integer = 0 To ListView1.SelectedItems.Count - 1
                            gefunden = 0
                            If My.Computer.FileSystem.FileExists(My.Forms.Form2.Location.Text & ListView1.SelectedItems(i).Text) Then
                                gefunden = 1
                            End If
                            If My.Computer.FileSystem.DirectoryExists(My.Forms.Form2.Location.Text & ListView1.SelectedItems(i).Text) Then
                                gefunden = 1
                            End If
                            If gefunden = 0 Then
                                fehlt = 1
                                Exit For
                            End If
                        Next
                    End If
                    If fehlt = 1 Then
                        Me.Cursor = Cursors.Arrow
                        If My.Forms.Form2.lang.Text = "1" Then
                            MsgBox("At least one of the selected objects does not exist anymore. The process was cancelled.", MsgBoxStyle.Critical, "Secure Delete")
                        Else
                            MsgBox("Mindestens eines der ausgewählten Objekte existiert nicht mehr. Der Vorgang wurde abgebrochen.", MsgBoxStyle.Critical, "Sicher löschen")
                        End If
                    Else
                        ' A single item is named in quotes, while several are only counted.
                        ' LinkLabel2 is made visible only in the second case.
                        If My.Forms.Form2.DateiOps.Items.Count = 1 Then
                            If My.Forms.Form2.lang.Text = "1" Then
                                My.Forms.Form48.Label1.Text = """" & My.Forms.Form2.DateiOps.Items(0).ToString() & """ will be secure deleted." & vbCrLf & "Recovering from the Recycle Bin is not possible."
                            Else
                                My.Forms.Form48.Label1.Text = """" & My.Forms.Form2.DateiOps.Items(0).ToString() & """ wird sicher gelöscht." & vbCrLf & "Eine Wiederherstellung über den Papierkorb ist nicht möglich."
                            End If
                        Else
                            If My.Forms.Form2.lang.Text = "1" Then
                                ' Str puts a leading space before a non-negative number, and Right
                                ' with the length minus one removes it. For example, Str(3) is "
                                ' 3", which gives "3 elements will be secure deleted."
                                My.Forms.Form48.Label1.Text = Strings.Right(Str(My.Forms.Form2.DateiOps.Items.Count), Len(Str(My.Forms.Form2.DateiOps.Items.Count)) - 1) & " elements will be secure deleted." & vbCrLf & "Recovering from the Recycle Bin is not possible."
                            Else
                                My.Forms.Form48.Label1.Text = Strings.Right(Str(My.Forms.Form2.DateiOps.Items.Count), Len(Str(My.Forms.Form2.DateiOps.Items.Count)) - 1) & " Elemente werden sicher gelöscht." & vbCrLf & "Eine Wiederherstellung über den Papierkorb ist nicht möglich."
                            End If
                            My.Forms.Form48.LinkLabel2.Visible = True
                        End If
                        ' The active location is copied into DateiOpsZielpfad and given a trailing
                        ' backslash below, before Form48 is initialized and shown.
                        If My.Forms.Form2.Fenster.Text = "2" Then
                            My.Forms.Form2.DateiOpsZielpfad.Text = My.Forms.Form2.Location_b.Text
                        Else
                            My.Forms.Form2.DateiOpsZielpfad.Text = My.Forms.Form2.Location.Text
                        End If
                        ' Makes sure the path ends in a backslash, e.g. "C:\Temp" becomes
                        ' "C:\Temp\". A path already ending in one, or in "/", stays unchanged.
                        If Strings.Right(My.Forms.Form2.DateiOpsZielpfad.Text, 1) = "\" Or Strings.Right(My.Forms.Form2.DateiOpsZielpfad.Text, 1) = "/" Then
                        Else
                            My.Forms.Form2.DateiOpsZielpfad.Text = My.Forms.Form2.DateiOpsZielpfad.Text & "\"
                        End If
                        Me.Cursor = Cursors.Arrow
                        ' Form48 is initialized, its Timer1 is enabled, and then it is shown
                        ' modally, so this method returns only after that dialog closes.
                        My.Forms.Form48.initForm()
                        Opacity = 1
                        My.Forms.Form48.Timer1.Enabled = True
                        My.Forms.Form48.ShowDialog()
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Unlike secure deletion, moving does not check for read-only drives, folders or missing
    ''' selections. It stops early only when DateiOps is empty.
    ''' </summary>
    Public Sub Verschieben()
        On Error Resume Next
        My.Forms.Form2.Fenster_Copy.Text = My.Forms.Form2.Fenster.Text
        Me.Cursor = Cursors.WaitCursor
        checkHideMenu()
        My.Forms.Form2.Temp.Text = ""
        prepareFileOPs()
        If My.Forms.Form2.Fenster_Copy.Text <> My.Forms.Form2.Fenster.Text Then
            End
        ElseIf My.Forms.Form2.DateiOps.Items.Count = 0 Then
            Me.Cursor = Cursors.Arrow
        Else
            secPathCheck()
            ' With Dateifenster2 visible, the folder browser starts in the location of the list
            ' that is not active: Location when Fenster is "2", and Location_b otherwise.
            If Dateifenster2.Visible Then
                If My.Forms.Form2.Fenster.Text = "2" Then
                    FolderBrowserDialog1.SelectedPath = My.Forms.Form2.Location.Text
                Else
                    FolderBrowserDialog1.SelectedPath = My.Forms.Form2.Location_b.Text
                End If
            End If
            My.Forms.Form41.Close()
            ' Form41's TextBox1 is prefilled with the same opposite location, but only when
            ' ZweitesDateifensterToolStripMenuItem1 is checked.
            If ZweitesDateifensterToolStripMenuItem1.Checked Then
                If My.Forms.Form2.Fenster.Text = "2" Then
                    My.Forms.Form41.TextBox1.Text = My.Forms.Form2.Location.Text
                Else
                    My.Forms.Form41.TextBox1.Text = My.Forms.Form2.Location_b.Text
                End If
            End If
            If My.Forms.Form2.lang.Text = "1" Then
                My.Forms.Form41.Text = "Move"
            Else
                My.Forms.Form41.Text = "Verschieben"
            End If
            ' Form41 gets the move title and Form2's moveSym image, and is then initialized and
            ' shown modally.
            My.Forms.Form41.PictureBox1.Image = My.Forms.Form2.moveSym.Image
            Me.Cursor = Cursors.Arrow
            My.Forms.Form41.initForm()
            My.Forms.Form41.ShowDialog()
        End If
    End Sub
End Class
