' Runs a one-time startup pass that applies stored sort and view settings to one or both file
' lists and loads them, and it handles the copy and delete commands for the current selection. The
' text of Form2.Fenster acts as shared state naming the active pane, "2" for ListView2 and
' anything else for ListView1. prepareFileOPs reads that state to fill Form2.DateiOps with full
' paths: the pane's folder plus each selected name, with a trailing backslash for folders.
' Kopieren and Löschen both save Fenster into Fenster_Copy before that call, and then either open
' Form41, or check the selection and open Form7, as modal dialogs.
Imports System.Runtime.InteropServices
Imports System.Threading
Imports System.Media
Imports Microsoft.Win32

Partial Public Class Form1

    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Runs its work only once, because the timer is switched off first. Each setting is read with
    ''' GetSetting under the application's section "Settings". Sort values 1, 2 and 3 invoke the
    ''' matching menu handlers, and 5 sets descending order. Fenster is "1" during the first load
    ''' and "2" during the second, so code that reads it sees the right pane as active.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick

        ' Any failing step, such as a missing form or control, is skipped and the next statement
        ' runs.
        On Error Resume Next
        Timer1.Enabled = False
        If GetSetting("Operation Center x64 Platform", "Settings", "Show_Batt", 0) = 1 Then
            BatteriestandToolStripMenuItem_Click(Me, e)
            Form33.Refresh()
        End If
        Form2.Fenster.Text = "1"
        If GetSetting("Operation Center x64 Platform", "Settings", "Sort", 0) = 1 Then
            GrößeToolStripMenuItem_Click(Me, e)
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "Sort", 0) = 2 Then
            TypToolStripMenuItem_Click(Me, e)
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "Sort", 0) = 3 Then
            ZuletztGeändertToolStripMenuItem_Click(Me, e)
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "Sort", 0) = 5 Then
            ListView1.Sorting = SortOrder.Descending
        End If

        ' The default of 1 keeps the current view, so the list view is used only when the stored
        ' value is exactly 0.
        If GetSetting("Operation Center x64 Platform", "Settings", "Window1_List", 1) = 0 Then
            ListView1.View = View.List
        End If

        ' The flag stays 1 for both loads and is set back to 0 only inside the second-pane branch
        ' below.
        noRefreshSoundNow = 1
        EinlesenLokal()

        ' The default is 1, so the second pane is loaded unless the setting holds another value.
        If GetSetting("Operation Center x64 Platform", "Settings", "2nd", 1) = 1 Then
            'Verhindert das löchrige einlesen von Windows 10
            ListView1.Refresh()
            Status1.Refresh()
            Form2.Fenster.Text = "2"
            ' Sort2 has the same meaning for the second pane that Sort has for the first, but
            ' value 5 acts on ListView2.
            If GetSetting("Operation Center x64 Platform", "Settings", "Sort2", 0) = 1 Then
                GrößeToolStripMenuItem_Click(Me, e)
            End If

            If GetSetting("Operation Center x64 Platform", "Settings", "Sort2", 0) = 2 Then
                TypToolStripMenuItem_Click(Me, e)
            End If

            If GetSetting("Operation Center x64 Platform", "Settings", "Sort2", 0) = 3 Then
                ZuletztGeändertToolStripMenuItem_Click(Me, e)
            End If

            If GetSetting("Operation Center x64 Platform", "Settings", "Sort2", 0) = 5 Then
                ListView2.Sorting = SortOrder.Descending
            End If

            If GetSetting("Operation Center x64 Platform", "Settings", "Window2_List", 1) = 0 Then
                ListView2.View = View.List
            End If
            EinlesenLokal()
            noRefreshSoundNow = 0
        End If

        ' Leaves pane 1 marked as active and gives it the keyboard focus, whatever the second pass
        ' changed.
        Form2.Fenster.Text = "1"
        ListView1.Focus()


    End Sub

    ''' <summary>
    ''' Rebuilds Form2.DateiOps from the active pane's selection, clearing it first so that no
    ''' earlier entries remain. The parent entry ".." is deselected and also skipped when building
    ''' the list. For example, with Location_b "D:\Data\", a selected folder "Photos" becomes
    ''' "D:\Data\Photos\" and a file "a.txt" becomes "D:\Data\a.txt". The folder text is joined
    ''' directly to each name, so it must already end in a separator.
    ''' </summary>
    Sub prepareFileOPs()
        On Error Resume Next
        Form2.DateiOps.Items.Clear()

        If Form2.Fenster.Text = "2" Then
            For i = 0 To ListView2.SelectedItems.Count - 1
                If ListView2.SelectedItems.Item(i).Text = ".." Then
                    ListView2.SelectedItems.Item(i).Selected = False
                End If
            Next

            For i = 0 To ListView2.SelectedItems.Count - 1
                If ListView2.SelectedItems.Item(i).Text = ".." Then

                Else
                    If My.Computer.FileSystem.DirectoryExists((Form2.Location_b.Text & ListView2.SelectedItems.Item(i).Text)) Then
                        Form2.DateiOps.Items.Add(Form2.Location_b.Text & ListView2.SelectedItems.Item(i).Text & "\")
                    Else
                        Form2.DateiOps.Items.Add(Form2.Location_b.Text & ListView2.SelectedItems.Item(i).Text)
                    End If

                End If
            Next
        Else

            For i = 0 To ListView1.SelectedItems.Count - 1
                If ListView1.SelectedItems.Item(i).Text = ".." Then
                    ListView1.SelectedItems.Item(i).Selected = False
                End If
            Next

            For i = 0 To ListView1.SelectedItems.Count - 1
                If ListView1.SelectedItems.Item(i).Text = ".." Then

                Else
                    ' Folders get a trailing backslash, which later lets Löschen match entries
                    ' such as "c:\windows\" exactly.
                    If My.Computer.FileSystem.DirectoryExists((Form2.Location.Text & ListView1.SelectedItems.Item(i).Text)) Then
                        Form2.DateiOps.Items.Add(Form2.Location.Text & ListView1.SelectedItems.Item(i).Text & "\")
                    Else
                        Form2.DateiOps.Items.Add(Form2.Location.Text & ListView1.SelectedItems.Item(i).Text)
                    End If

                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Performs only the ".." deselection of prepareFileOPs and leaves Form2.DateiOps unchanged.
    ''' </summary>
    Sub prepareFileOPsMini()
        On Error Resume Next
        If Form2.Fenster.Text = "2" Then
            For i = 0 To ListView2.SelectedItems.Count - 1
                If ListView2.SelectedItems.Item(i).Text = ".." Then
                    ListView2.SelectedItems.Item(i).Selected = False
                End If
            Next
        Else

            For i = 0 To ListView1.SelectedItems.Count - 1
                If ListView1.SelectedItems.Item(i).Text = ".." Then
                    ListView1.SelectedItems.Item(i).Selected = False
                End If
            Next

        End If
    End Sub

    ''' <summary>
    ''' Starts a copy: builds the path list, returns with the normal cursor if it is empty, and
    ''' otherwise prepares Form41 and shows it modally.
    ''' </summary>
    Sub Kopieren()
        On Error Resume Next
        ' The saved pane number is compared after prepareFileOPs, and if Fenster changed in the
        ' meantime, End stops the whole program at once.
        Form2.Fenster_Copy.Text = Form2.Fenster.Text
        Me.Cursor = Cursors.WaitCursor
        checkHideMenu()
        Form2.Temp.Text = ""
        prepareFileOPs()

        If Form2.Fenster_Copy.Text = Form2.Fenster.Text Then

        Else
            End
        End If
        If Form2.DateiOps.Items.Count = 0 Then
            Me.Cursor = Cursors.Arrow
            Exit Sub
        End If

        secPathCheck()
        ' When the second file window is visible, the folder dialog starts in the other pane's
        ' folder, Location when pane 2 is active and Location_b otherwise.
        If Dateifenster2.Visible = True Then
            If Form2.Fenster.Text = "2" Then
                FolderBrowserDialog1.SelectedPath = Form2.Location.Text
            Else
                FolderBrowserDialog1.SelectedPath = Form2.Location_b.Text
            End If
        End If
        ' Closes any earlier instance so that the fields below are set on a fresh dialog.
        Form41.Close()

        ' With the second-window option checked, the target box is prefilled with the inactive
        ' pane's folder.
        If ZweitesDateifensterToolStripMenuItem1.Checked = True Then
            If Form2.Fenster.Text = "2" Then
                Form41.TextBox1.Text = Form2.Location.Text
            Else
                Form41.TextBox1.Text = Form2.Location_b.Text
            End If
        End If
        Form41.Opacity = 1
        ' Language "1" selects English captions; any other value gives the German title, and
        ' Button2 keeps its existing text.
        If Form2.lang.Text = "1" Then

            Form41.Text = "Copy"
            Form41.Button2.Text = "Cancel"
        Else
            Form41.Text = "Kopieren"
        End If
        Form41.PictureBox1.Image = Form2.copySym.Image
        Me.Cursor = Cursors.Arrow
        ' initForm runs after all fields are set, and ShowDialog blocks until Form41 closes.
        Form41.initForm()
        Form41.ShowDialog()

    End Sub

    ''' <summary>
    ''' Starts a delete, which stops at the first failing check: empty selection, read-only drive,
    ''' missing item, or protected folder. Only when every check passes does it fill Form7 and show
    ''' it modally.
    ''' </summary>
    Sub Löschen()
        On Error Resume Next
        Form2.Fenster_Copy.Text = Form2.Fenster.Text
        Me.Cursor = Cursors.WaitCursor

        checkHideMenu()
        Form7.Close()
        Form2.Temp.Text = ""
        prepareFileOPs()

        If Form2.Fenster_Copy.Text = Form2.Fenster.Text Then

        Else
            End
        End If
        If Form2.DateiOps.Items.Count = 0 Then
            Me.Cursor = Cursors.Arrow
            Exit Sub
        End If
        Dim tempLocation As String
        If Form2.Fenster.Text = "2" Then
            tempLocation = Form2.Location_b.Text
        Else
            tempLocation = Form2.Location.Text
        End If
        ' Passes only the drive part, for example "D:" from "D:\Data\"; the result is read back
        ' from Form2.isOptical.
        checkIfOptical(Strings.Left(tempLocation, 2))
        If Form2.isOptical.Text = "1" Then
            Me.Cursor = Cursors.Arrow
            If Form2.lang.Text = "1" Then
                MsgBox("This drive is read-only.", MsgBoxStyle.Critical, "Delete")
            Else
                MsgBox("Dieses Laufwerk kann nicht beschrieben werden.", MsgBoxStyle.Critical, "Löschen")
            End If

        Else
            secPathCheck()

            ' Checks each selected name against the active folder as either a file or a folder.
            ' The first name that matches neither sets tempInt to 1 and stops the loop. For
            ' example, a file removed by another program since the list was loaded cancels the
            ' whole delete.
            Dim instanz
            Dim tempInt As Integer = 0
            If Form2.Fenster.Text = "2" Then
                For i = 0 To ListView2.SelectedItems.Count - 1
                    instanz = 0
                    If My.Computer.FileSystem.FileExists((Form2.Location_b.Text & ListView2.SelectedItems.Item(i).Text)) Then
                        instanz = 1
                    End If
                    If My.Computer.FileSystem.DirectoryExists((Form2.Location_b.Text & ListView2.SelectedItems.Item(i).Text)) Then
                        instanz = 1
                    End If
                    If instanz = 0 Then
                        tempInt = 1
                        Exit For
                    End If
                Next
            Else
                For i = 0 To ListView1.SelectedItems.Count - 1
                    instanz = 0
                    If My.Computer.FileSystem.FileExists((Form2.Location.Text & ListView1.SelectedItems.Item(i).Text)) Then
                        instanz = 1
                    End If
                    If My.Computer.FileSystem.DirectoryExists((Form2.Location.Text & ListView1.SelectedItems.Item(i).Text)) Then
                        instanz = 1
                    End If
                    If instanz = 0 Then
                        tempInt = 1
                        Exit For
                    End If
                Next
            End If
            If tempInt = 1 Then
                Me.Cursor = Cursors.Arrow
                If Form2.lang.Text = "1" Then
                    MsgBox("At least one of the selected objects does not exist anymore. The process was cancelled.", MsgBoxStyle.Critical, "Delete")
                Else
                    MsgBox("Mindestens eines der ausgewählten Objekte existiert nicht mehr. Der Vorgang wurde abgebrochen.", MsgBoxStyle.Critical, "Löschen")
                End If
                Exit Sub
            End If

            For i = 0 To Form2.DateiOps.Items.Count - 1
                If LCase(Form2.DateiOps.Items(i).ToString) = (LCase(Strings.Left(Form2.HomePath.Text, 2)) & "\users\") Then
                    Me.Cursor = Cursors.Arrow
                    If Form2.lang.Text = "1" Then
                        MsgBox("Deleting the ""Users"" folder was blocked for security reasons.", MsgBoxStyle.Information, "Delete")
                    Else
                        MsgBox("Das Löschen des ""Users""-Ordners wurde aus Sicherheitsgründen blockiert.", MsgBoxStyle.Information, "Löschen")
                    End If
                    Exit Sub
                End If
                If LCase(Form2.DateiOps.Items(i).ToString) = (LCase(Strings.Left(Form2.WinDir.Text, 2)) & "\windows\") Then
                    Me.Cursor = Cursors.Arrow
                    If Form2.lang.Text = "1" Then
                        MsgBox("Deleting the ""Windows"" folder was blocked for security reasons.", MsgBoxStyle.Information, "Delete")
                    Else
                        MsgBox("Das Löschen des ""Windows""-Ordners wurde aus Sicherheitsgründen blockiert.", MsgBoxStyle.Information, "Löschen")
                    End If
                    Exit Sub
                End If
                ' A "windows.old" folder is never deleted here. The user may instead start
                ' cleanmgr.exe, and the method ends either way.
                If LCase(Form2.DateiOps.Items(i).ToString) = (LCase(Strings.Left(Form2.WinDir.Text, 2)) & "\windows.old\") Then
                    Me.Cursor = Cursors.Arrow
                    Dim result
                    If Form2.lang.Text = "1" Then
                        result = MsgBox("The folder """ & Form2.DateiOps.Items(i).ToString & """ can only be deleted by using the Windows Disk Cleanup." & vbCrLf & "Do you want to run it now?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Delete")
                    Else
                        result = MsgBox("Der Ordner """ & Form2.DateiOps.Items(i).ToString & """ kann nur über die Windows-Datenträgerbereinigung gelöscht werden." & vbCrLf & "Möchten Sie diese jetzt aufrufen?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Löschen")
                    End If
                    If result = MsgBoxResult.Yes Then
                        If Form2.lang.Text = "1" Then
                            MsgBox("In Windows Disk Cleanup select ""Clean up system files"". Then select in the following list ""Previous Windows Installation(s)"".", MsgBoxStyle.Information, "Delete")
                        Else
                            MsgBox("Wählen Sie in der Windows-Datenträgerbereinigung ""Systemdateien bereinigen"". Wählen Sie anschließend in der Auswahlliste ""Vorherige Windows-Installation(en)"".", MsgBoxStyle.Information, "Löschen")
                        End If
                        Me.Cursor = Cursors.WaitCursor
                        Shell("cleanmgr.exe", AppWinStyle.NormalFocus)
                        Me.Cursor = Cursors.Arrow
                    End If
                    Exit Sub
                End If
            Next


            ' With one entry, its name comes from the first selected item, which is the only
            ' selection left after ".." was removed.
            If Form2.DateiOps.Items.Count = 1 Then
                If Form2.Fenster.Text = "2" Then
                    If Form2.lang.Text = "1" Then
                        Form7.Label1.Text = """" & ListView2.SelectedItems.Item(0).Text & """ will be deleted." & vbCrLf & "Recovering from the Recycle Bin is not possible."
                    Else
                        Form7.Label1.Text = """" & ListView2.SelectedItems.Item(0).Text & """ wird gelöscht." & vbCrLf & "Eine Wiederherstellung über den Papierkorb ist nicht möglich."
                    End If
                Else
                    If Form2.lang.Text = "1" Then
                        Form7.Label1.Text = """" & ListView1.SelectedItems.Item(0).Text & """ will be deleted." & vbCrLf & "Recovering from the Recycle Bin is not possible."
                    Else
                        Form7.Label1.Text = """" & ListView1.SelectedItems.Item(0).Text & """ wird gelöscht." & vbCrLf & "Eine Wiederherstellung über den Papierkorb ist nicht möglich."
                    End If
                End If
            Else
                If Form2.lang.Text = "1" Then
                    ' Str puts a leading space before a positive number, so Str(3) gives " 3".
                    ' Taking the rightmost Len - 1 characters yields "3".
                    Form7.Label1.Text = Strings.Right(Str(Form2.DateiOps.Items.Count), Len(Str(Form2.DateiOps.Items.Count)) - 1) & " elements will be deleted." & vbCrLf & "Recovering from the Recycle Bin is not possible."
                Else
                    Form7.Label1.Text = Strings.Right(Str(Form2.DateiOps.Items.Count), Len(Str(Form2.DateiOps.Items.Count)) - 1) & " Elemente werden gelöscht." & vbCrLf & "Eine Wiederherstellung über den Papierkorb ist nicht möglich."
                End If
                ' The link is shown only when more than one element is affected.
                Form7.LinkLabel1.Visible = True
            End If

            ' The target path is the active pane's folder, Location_b for pane 2 and Location
            ' otherwise.
            If Form2.Fenster.Text = "2" Then
                Form2.DateiOpsZielpfad.Text = Form2.Location_b.Text
            Else
                Form2.DateiOpsZielpfad.Text = Form2.Location.Text
            End If
            ' Adds the missing backslash to the target path, e.g. "D:\Data" becomes "D:\Data\"; a
            ' path that ends in "/" (Linux form, "/tmp/x/") already has its separator.
            If Strings.Right(Form2.DateiOpsZielpfad.Text, 1) = "\" Or Strings.Right(Form2.DateiOpsZielpfad.Text, 1) = "/" Then

            Else
                Form2.DateiOpsZielpfad.Text = Form2.DateiOpsZielpfad.Text & "\"
            End If
            Me.Cursor = Cursors.Arrow
            Opacity = 1
            ' initForm runs after the label and target path are set, and ShowDialog then waits for
            ' the user's choice in Form7.
            Form7.initForm()
            Form7.ShowDialog()
        End If
    End Sub


End Class
