' Lets the user browse folders and act on photos from this form's list. listboxAction reads the
' selected ListView entry and sets Form4.Location.Text to the folder to open, which always ends
' with a backslash. It then calls EinlesenLokal to reload the list and
' createThumbnailsInBackground to build thumbnails. Kopieren, Duplizieren, Verschieben and Löschen
' share one pattern: finishSammelkorb fills Form4.Sammelkorb_work, the call stops if that list is
' empty, and the work is handed to the Form15 or Form48 dialog. Messages are in English when
' Form4.lang.Text is "1" and in German otherwise.
Imports Microsoft.VisualBasic.FileIO

Partial Public Class Form3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Forwards keys to the form's own key handler, so shortcuts still work while the scrollbar has
    ''' focus.
    ''' </summary>
    Private Sub VScrollBar1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles VScrollBar1.KeyDown
        On Error Resume Next
        Form3_KeyDown(Me, e)
    End Sub

    ''' <summary>
    ''' Each scroll step sets createAbbrechen to 1 and restarts Timer2. Turning the timer off and on
    ''' again resets its interval, so Timer2 only fires once scrolling has paused.
    ''' </summary>
    Private Sub VScrollBar1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles VScrollBar1.ValueChanged
        On Error Resume Next
        createAbbrechen = 1
        hideOptionsBar()
        Timer2.Enabled = False
        Timer2.Enabled = True
    End Sub

    ''' <summary>
    ''' Chooses the target folder from the selected item's text and from its index counted back from
    ''' the end of the list. The last entries are shortcuts: Count-6 or Count-5 for the cloud
    ''' folder, Count-5 named "OneDrive", then Count-4 desktop, Count-3 documents, Count-2 downloads
    ''' and Count-1 pictures. Any other entry is treated as a subfolder of the current location.
    ''' </summary>
    Public Sub listboxAction()
        On Error Resume Next
        Dim productDataCloudString() As String

        If ListView1.SelectedItems(0).Text = ".." Then
            ' Goes up one level by searching back from the character before the trailing backslash
            ' for the previous backslash. Example: "C:\Fotos\2020\" has length 14, so i starts at
            ' 13 and stops at 9, leaving "C:\Fotos\". At a drive root such as "C:\" no backslash
            ' is found, so nothing changes.
            For i = Len(Form4.Location.Text) - 1 To 1 Step -1
                If Strings.Right(Strings.Left(Form4.Location.Text, i), 1) = "\" Then
                    Form4.Location.Text = Strings.Left(Form4.Location.Text, i)
                    EinlesenLokal()
                    ListView1.Visible = True
                    ListView1.Focus()
                    createAbbrechen = 0
                    ' Handles pending window messages so the reloaded list can paint before
                    ' thumbnail creation starts.
                    Application.DoEvents()
                    createThumbnailsInBackground()
                    Exit For
                End If
            Next
        ElseIf Strings.Right(Strings.Left(ListView1.SelectedItems(0).Text, 2), 1) = ":" Then
            ' A second character of ":" marks a drive entry. Its first two characters plus a
            ' backslash become the root, so an entry starting with "D:" opens "D:\".
            Form4.Location.Text = Strings.Left(ListView1.SelectedItems(0).Text, 2) & "\"
            EinlesenLokal()
            ListView1.Visible = True
            ListView1.Focus()
            createAbbrechen = 0
            Application.DoEvents()
            createThumbnailsInBackground()
        Else
            ' Splits the stored cloud setting on "|". Field 0 is the folder name under My
            ' Pictures, field 1 is the list text and field 2 is the name used in the note. The
            ' appended "|||||" makes sure indices 0 to 2 exist even when the setting is missing or
            ' has fewer fields.
            productDataCloudString = (GetSetting("Operation Center x64 Platform", "Temporary", "cloud0", "") & "|||||").Split("|")
            If ListView1.SelectedItems(0).Text = productDataCloudString(1) Then
                ' The text must match and the position must be one of the two cloud slots. A
                ' normal subfolder with the same name therefore still falls through to the plain
                ' subfolder case.
                If ListView1.SelectedIndices(0) = ListView1.Items.Count - 6 Or ListView1.SelectedIndices(0) = ListView1.Items.Count - 5 Then
                    Form4.Location.Text = SpecialDirectories.MyPictures & "\" & productDataCloudString(0) & "\"
                    EinlesenLokal()
                    ListView1.Visible = True
                    Me.Refresh()
                    ' The note appears only on the first visit, because cl0_Notice is saved as 1
                    ' right after it is shown.
                    If GetSetting("Operation Center x64 Platform", "Settings", "cl0_Notice", CStr(0)) = 0 Then
                        If Form4.lang.Text = "1" Then
                            MsgBox(
                                "This is your " & productDataCloudString(1) & " folder on this PC. Make sure that " & productDataCloudString(2) &
                                " is active so that your files are synchronised.", MsgBoxStyle.Information, "Note")
                        Else
                            MsgBox(
                                "Dies ist Ihr " & productDataCloudString(1) & "-Ordner auf diesem PC. Stellen Sie sicher, dass " &
                                productDataCloudString(2).Replace(" for ", " für ") & " aktiv ist, damit Ihre Dateien synchronisiert werden.", MsgBoxStyle.Information,
                                "Hinweis")
                        End If
                        SaveSetting("Operation Center x64 Platform", "Settings", "cl0_Notice", CStr(1))
                    End If
                    ListView1.Focus()
                    createAbbrechen = 0
                    Application.DoEvents()
                    createThumbnailsInBackground()
                    ' Returning here is needed because the If chain below would otherwise test the
                    ' same index again. It could then append the item name to the folder that was
                    ' just set.
                    Exit Sub
                End If
            End If

            If ListView1.SelectedIndices(0) = ListView1.Items.Count - 5 And ListView1.SelectedItems(0).Text = "OneDrive" Then
                ' Drops the last 9 characters of the Documents path to reach the profile folder.
                ' Example: "C:\Users\Name\Documents" becomes "C:\Users\Name\" and then
                ' "C:\Users\Name\OneDrive\".
                Form4.Location.Text = Strings.Left(SpecialDirectories.MyDocuments, Len(SpecialDirectories.MyDocuments) - 9) & "OneDrive\"
                EinlesenLokal()
                ListView1.Visible = True
                Me.Refresh()
                ' Like the cloud note, this one shows once and is then suppressed by the
                ' OneDrive_Notice flag.
                If GetSetting("Operation Center x64 Platform", "Settings", "OneDrive_Notice", CStr(0)) = 0 Then
                    If Form4.lang.Text = "1" Then
                        MsgBox("This is your OneDrive folder on this PC. Make sure that OneDrive is active so that your files are synchronised.", MsgBoxStyle.Information,
                               "Note")
                    Else
                        MsgBox(
                            "Dies ist Ihr OneDrive-Ordner auf diesem PC. Stellen Sie sicher, dass OneDrive aktiv ist, damit Ihre Dateien synchronisiert werden.",
                            MsgBoxStyle.Information,
                            "Hinweis")
                    End If
                    SaveSetting("Operation Center x64 Platform", "Settings", "OneDrive_Notice", CStr(1))
                End If
                ListView1.Focus()
                createAbbrechen = 0
                Application.DoEvents()
                createThumbnailsInBackground()
            ElseIf ListView1.SelectedIndices(0) = ListView1.Items.Count - 4 Then
                Form4.Location.Text = SpecialDirectories.Desktop & "\"
                EinlesenLokal()
                ListView1.Visible = True
                ListView1.Focus()
                createAbbrechen = 0
                Application.DoEvents()
                createThumbnailsInBackground()
            ElseIf ListView1.SelectedIndices(0) = ListView1.Items.Count - 3 Then
                Form4.Location.Text = SpecialDirectories.MyDocuments & "\"
                EinlesenLokal()
                ListView1.Visible = True
                ListView1.Focus()
                createAbbrechen = 0
                Application.DoEvents()
                createThumbnailsInBackground()
            ElseIf ListView1.SelectedIndices(0) = ListView1.Items.Count - 2 Then
                Dim downloadDirectory As String = ""
                Dim backslashCount As Integer = 0
                ' Builds the Downloads path from the part of the Documents path up to its third
                ' backslash. Example: "C:\Users\Name\Documents" has backslashes at positions 3, 9
                ' and 14, which gives "C:\Users\Name\Downloads\". With fewer than three
                ' backslashes downloadDirectory stays empty, and that empty string becomes the
                ' location.
                For i = 1 To Len(SpecialDirectories.MyDocuments)
                    If Strings.Right(Strings.Left(SpecialDirectories.MyDocuments, i), 1) = "\" Then
                        backslashCount += 1
                        If backslashCount = 3 Then
                            downloadDirectory = Strings.Left(SpecialDirectories.MyDocuments, i) & "Downloads\"
                            Exit For
                        End If
                    End If
                Next
                Form4.Location.Text = downloadDirectory
                EinlesenLokal()
                ListView1.Visible = True
                ListView1.Focus()
                createAbbrechen = 0
                Application.DoEvents()
                createThumbnailsInBackground()
            ElseIf ListView1.SelectedIndices(0) = ListView1.Items.Count - 1 Then
                Form4.Location.Text = SpecialDirectories.MyPictures & "\"
                EinlesenLokal()
                ListView1.Visible = True
                ListView1.Focus()
                createAbbrechen = 0
                Application.DoEvents()
                createThumbnailsInBackground()
            Else
                ' Appending the name and a backslash depends on Location already ending with a
                ' backslash, which every branch above ensures.
                Form4.Location.Text = Form4.Location.Text & ListView1.SelectedItems(0).Text & "\"
                EinlesenLokal()
                ListView1.Visible = True
                ListView1.Focus()
                createAbbrechen = 0
                Application.DoEvents()
                createThumbnailsInBackground()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Copy flow: collect the selection, ask for a destination and reject unusable targets, then
    ''' let Form15 do the copy in mode 0.
    ''' </summary>
    Public Sub Kopieren()
        On Error Resume Next
        Dim src, dest As String
        If Form4.Dateien.Items.Count = 0 Then Exit Sub
        finishSammelkorb()
        If Form4.Sammelkorb_work.Items.Count = 0 Then Exit Sub
        minimizeExtraWindows()
        ' createAbbrechen is set to 1 before every operation in this file. Navigation sets it back
        ' to 0 just before thumbnails are restarted.
        createAbbrechen = 1
        If Form4.lang.Text = "1" Then
            FolderBrowserDialog1.Description = "Copy - Select a destination folder:"
        Else
            FolderBrowserDialog1.Description = "Kopieren - Wählen Sie einen Zielordner aus:"
        End If
3:      If FolderBrowserDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            ' Both paths are lowercased and lose a trailing backslash so the comparison below
            ' ignores case and slashes. For example, "D:\Fotos\" and "d:\fotos" become equal.
            src = LCase(Form4.Location.Text)
            dest = LCase(FolderBrowserDialog1.SelectedPath)
            If Strings.Right(src, 1) = "\" Then src = Strings.Left(src, Len(src) - 1)
            If Strings.Right(dest, 1) = "\" Then dest = Strings.Left(dest, Len(dest) - 1)

            ' A UNC path is refused here because the checks that follow read the first two
            ' characters as a drive letter.
            If Strings.Left(dest, 2) = "\\" Then
                If Form4.lang.Text = "1" Then
                    MsgBox("Assign a drive letter to a network drive via ""Drive – Connect to Network Drive..."" and use it to address it.",
                           MsgBoxStyle.Critical, "Copy")
                Else
                    MsgBox(
                        "Weisen Sie einem Netzlaufwerk mit der Funktion ""Laufwerk – Netzlaufwerk verbinden..."" einen Laufwerksbuchstaben zu und sprechen Sie es darüber an.",
                        MsgBoxStyle.Critical, "Kopieren")
                End If
                Exit Sub
            End If

            ' Passes only the drive part, such as "d:". The result comes back through
            ' Form4.isOptical.Text.
            checkIfOptical(Strings.Left(dest, 2))
            If Form4.isOptical.Text = "1" Then
                Me.Cursor = Cursors.Arrow
                If Form4.lang.Text = "1" Then
                    MsgBox("The selected drive is read-only.", MsgBoxStyle.Critical, "Copy")
                Else
                    MsgBox("Das ausgewählte Laufwerk kann nicht beschrieben werden.", MsgBoxStyle.Critical, "Kopieren")
                End If
                ' Jumps back to the dialog so the user can pick another folder without collecting
                ' the selection again.
                GoTo 3
            End If
        Else
            Exit Sub
        End If

        If src = dest Then
            If Form4.lang.Text = "1" Then
                MsgBox("Source and destination path must not be identical. Select an other destination folder.", MsgBoxStyle.Critical, "Copy")
            Else
                MsgBox("Quell- und Zielordner dürfen nicht identisch sein. Wählen Sie einen anderen Ziel-Ordner aus.", MsgBoxStyle.Critical, "Kopieren")
            End If
            ' Calling the method again restarts the whole flow, including finishSammelkorb and the
            ' destination dialog.
            Kopieren()
            Exit Sub
        End If

        ' The number passed to Form15.initForm picks the operation: Kopieren passes 0, Duplizieren
        ' 1 and Verschieben 2.
        Form15.PictureBox1.Image = Form4.copySym.Image
        Form15.initForm(0)
        Form15.ShowDialog()
    End Sub

    ''' <summary>
    ''' Duplicates into the current folder, so no destination is asked for. The special
    ''' "Suchergebnis" location is rejected before any work starts.
    ''' </summary>
    Public Sub Duplizieren()
        On Error Resume Next
        If Form4.Dateien.Items.Count = 0 Then Exit Sub
        If Form4.Location.Text = "Suchergebnis" Then
            If Form4.lang.Text = "1" Then
                MsgBox("Duplicating is not supported on search results.", MsgBoxStyle.Information, "Duplicate")
            Else
                MsgBox("Duplizieren ist bei Suchergebnissen nicht möglich.", MsgBoxStyle.Information, "Duplizieren")
            End If
            Exit Sub
        End If
        finishSammelkorb()
        If Form4.Sammelkorb_work.Items.Count = 0 Then Exit Sub
        minimizeExtraWindows()
        createAbbrechen = 1
        Form15.PictureBox1.Image = Form4.copySym.Image
        Form15.initForm(1)
        Form15.ShowDialog()
        ' The first reload runs with the refresh sound suppressed. A second reload about one
        ' second later plays it, so files that appear late are still picked up.
        shiftPressed = 0
        waitAfterRefreshNow = 1
        noRefreshSoundNow = 1
        EinlesenLokal()
        ' c is the number of milliseconds since a fixed date when the wait starts. Because c does
        ' not change, the loop between labels 2 and 1 repeats until the current time passes c +
        ' 1000, about one second later.
        Dim c As Double = (DateTime.UtcNow - New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds
        Dim d As Double
        Me.Cursor = Cursors.WaitCursor
2:      d = c + 1000
        If d < (DateTime.UtcNow - New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds Then GoTo 1 'This makes sure that the Explorer isn't refreshed to often when copying/moving. Otherwise, you have to wait longer!
        GoTo 2
1:      Me.Cursor = Cursors.WaitCursor
        ' Clears the shift state again after the wait, then reloads with noRefreshSoundNow set to
        ' 0.
        shiftPressed = 0
        waitAfterRefreshNow = 1
        noRefreshSoundNow = 0
        EinlesenLokal()
    End Sub

    ''' <summary>
    ''' Same destination checks as Kopieren. Afterwards it may wait for the refresh pause, then lets
    ''' Form15 move the files in mode 2 and reloads the list.
    ''' </summary>
    Public Sub Verschieben()
        On Error Resume Next
        Dim src, dest As String
        If Form4.Dateien.Items.Count = 0 Then Exit Sub
        finishSammelkorb()
        If Form4.Sammelkorb_work.Items.Count = 0 Then Exit Sub
        minimizeExtraWindows()
        createAbbrechen = 1
        If Form4.lang.Text = "1" Then
            FolderBrowserDialog1.Description = "Move - Select a destination folder:"
        Else
            FolderBrowserDialog1.Description = "Verschieben - Wählen Sie einen Zielordner aus:"
        End If
3:      If FolderBrowserDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            src = LCase(Form4.Location.Text)
            dest = LCase(FolderBrowserDialog1.SelectedPath)
            If Strings.Right(src, 1) = "\" Then src = Strings.Left(src, Len(src) - 1)
            If Strings.Right(dest, 1) = "\" Then dest = Strings.Left(dest, Len(dest) - 1)

            If Strings.Left(dest, 2) = "\\" Then
                If Form4.lang.Text = "1" Then
                    MsgBox("Assign a drive letter to a network drive via ""Drive – Connect to Network Drive..."" and use it to address it.",
                           MsgBoxStyle.Information, "Move")
                Else
                    MsgBox(
                        "Weisen Sie einem Netzlaufwerk mit der Funktion ""Laufwerk – Netzlaufwerk verbinden..."" einen Laufwerksbuchstaben zu und sprechen Sie es darüber an.",
                        MsgBoxStyle.Information, "Verschieben")
                End If
                Exit Sub
            End If

            checkIfOptical(Strings.Left(dest, 2))
            If Form4.isOptical.Text = "1" Then
                Me.Cursor = Cursors.Arrow
                If Form4.lang.Text = "1" Then
                    MsgBox("The selected drive is read-only.", MsgBoxStyle.Critical, "Move")
                Else
                    MsgBox("Das ausgewählte Laufwerk kann nicht beschrieben werden.", MsgBoxStyle.Critical, "Verschieben")
                End If
                GoTo 3
            End If
        Else
            Exit Sub
        End If

        If src = dest Then
            If Form4.lang.Text = "1" Then
                MsgBox("Source and destination path must not be identical. Select an other destination folder.", MsgBoxStyle.Critical, "Move")
            Else
                MsgBox("Quell- und Zielordner dürfen nicht identisch sein. Wählen Sie einen anderen Ziel-Ordner aus.", MsgBoxStyle.Critical, "Verschieben")
            End If
            Verschieben()
            Exit Sub
        End If

        ' If the last refresh was less than 2000 ms ago (waitAfterRefreshTimer uses the same
        ' milliseconds-since-date scale), this loops between labels 10 and 11 until that time has
        ' passed. The wait cursor shows during the loop.
        If waitAfterRefreshTimer + 2000 > (DateTime.UtcNow - New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds Then
            Me.Cursor = Cursors.WaitCursor
10:         If waitAfterRefreshTimer + 2000 < (DateTime.UtcNow - New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds Then GoTo 11
            GoTo 10
11:         Me.Cursor = Cursors.Arrow
        End If

        Form15.PictureBox1.Image = Form4.moveSym.Image
        Form15.initForm(2)
        Form15.ShowDialog()
        ' The list is reloaded because the moved files have left the current folder.
        shiftPressed = 0
        EinlesenLokal()
    End Sub

    ''' <summary>
    ''' Deletion asks for confirmation and then hands off to Form48. Unlike copy and move, it checks
    ''' the source drive, since files are removed from there.
    ''' </summary>
    Public Sub Löschen()
        On Error Resume Next
        Dim fileContextMenuState
        If Form4.Dateien.Items.Count = 0 Then Exit Sub
        finishSammelkorb()
        If Form4.Sammelkorb_work.Items.Count = 0 Then Exit Sub
        ' Takes the first two characters of the current location, such as "C:", as the drive to
        ' check.
        checkIfOptical(Strings.Left(Form4.Location.Text, 2))
        If Form4.isOptical.Text = "1" Then
            If Form4.lang.Text = "1" Then
                MsgBox("This drive is read-only.", MsgBoxStyle.Critical, "Delete")
            Else
                MsgBox("Dieses Laufwerk kann nicht beschrieben werden.", MsgBoxStyle.Critical, "Löschen")
            End If
            Exit Sub
        End If
        minimizeExtraWindows()
        createAbbrechen = 1
        ' One photo gets a singular question and several get a plural one. The text warns that the
        ' Recycle Bin cannot restore them.
        If Form4.Sammelkorb_work.Items.Count = 1 Then
            If Form4.lang.Text = "1" Then
                fileContextMenuState = MsgBox("Do you want to delete the selected photo?" & vbNewLine & "Recovering from the Recycle Bin is not possible.",
                                              MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Delete")
            Else
                fileContextMenuState = MsgBox(
                    "Soll das ausgewählte Foto gelöscht werden?" & vbNewLine & "Eine Wiederherstellung über den Papierkorb ist nicht möglich.",
                    MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Löschen")
            End If
            ' The Yes branch is empty, so Yes goes on to the deletion and any other answer
            ' returns.
            If fileContextMenuState = MsgBoxResult.Yes Then
            Else : Exit Sub
            End If
        Else
            If Form4.lang.Text = "1" Then
                ' Str puts a leading space before a positive number, so a count of 3 reads "delete
                ' the 3 selected photos".
                fileContextMenuState = MsgBox("Do you want to delete the" & Str(Form4.Sammelkorb_work.Items.Count) & " selected photos?" & vbNewLine &
                                              "Recovering from the Recycle Bin is not possible.",
                                              MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Delete")
            Else
                fileContextMenuState = MsgBox(
                    "Sollen die" & Str(Form4.Sammelkorb_work.Items.Count) & " ausgewählten Fotos gelöscht werden?" & vbNewLine &
                    "Eine Wiederherstellung über den Papierkorb ist nicht möglich.",
                    MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Löschen")
            End If
            If fileContextMenuState = MsgBoxResult.Yes Then
            Else : Exit Sub
            End If
        End If

        ' Same refresh pause as in Verschieben: up to 2000 ms after waitAfterRefreshTimer before
        ' Form48 opens.
        If waitAfterRefreshTimer + 2000 > (DateTime.UtcNow - New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds Then
            Me.Cursor = Cursors.WaitCursor
10:         If waitAfterRefreshTimer + 2000 < (DateTime.UtcNow - New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds Then GoTo 11
            GoTo 10
11:         Me.Cursor = Cursors.Arrow
        End If
        Form48.initForm()
        Form48.ShowDialog()
    End Sub

    ''' <summary>
    ''' Opens fileToEdit in an editor chosen by the Internal_Editor setting, which defaults to 1.
    ''' With 1 it starts the program in the application folder with /peditor followed by the path.
    ''' Otherwise explorer.exe opens the path in quotes.
    ''' </summary>
    Public Sub Bearbeiten(ByVal fileToEdit As String)
        On Error Resume Next
        If Form4.Dateien.Items.Count = 0 Then Exit Sub
        finishSammelkorb()
        If Form4.Sammelkorb_work.Items.Count = 0 Then Exit Sub
        minimizeExtraWindows()
        createAbbrechen = 1
        Me.Cursor = Cursors.WaitCursor
        If GetSetting("Operation Center x64 Platform", "Settings", "Internal_Editor", CStr(1)) = 1 Then
            ' Shell with Wait set to False returns right away, so the wait cursor is reset as soon
            ' as the process has started.
            Shell(My.Application.Info.DirectoryPath & "\OC-all-CPUs-Ext.exe /peditor" & fileToEdit, AppWinStyle.NormalFocus, False, -1)
        Else
            Shell("explorer.exe " & Chr(34) & fileToEdit & Chr(34), AppWinStyle.NormalFocus, False, -1)
        End If
        Me.Cursor = Cursors.Arrow
    End Sub


    ''' <summary>
    ''' Runs once at startup and turns itself off first. It shows the toolbar, loads the list with
    ''' sound suppressed, stops Timer2 and clears the startup flags.
    ''' </summary>
    Private Sub Timer3_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        On Error Resume Next
        Timer3.Enabled = False
        ToolStrip1.Visible = True
        Me.Refresh()
        noRefreshSoundNow = 1
        noStartRepeat = 0
        EinlesenLokal()
        Timer2.Enabled = False
        noRefreshSoundNow = 0
        justStarted = 0
        onStartUp = 0
    End Sub

    ''' <summary>
    ''' Runs before each operation's dialogs. Form34 is minimized only while regFilterWindow0 is 1.
    ''' </summary>
    Sub minimizeExtraWindows()
        On Error Resume Next
        If regFilterWindow0 = 1 Then Form34.WindowState = FormWindowState.Minimized
    End Sub

    ''' <summary>
    ''' Forwards toolbar keys to the form's key handler, the same way as for the scrollbar.
    ''' </summary>
    Private Sub ToolStrip1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ToolStrip1.KeyDown
        On Error Resume Next
        Form3_KeyDown(Me, e)
    End Sub
End Class
