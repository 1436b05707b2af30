' Handles the menu and toolbar commands of the two-pane file window: editing an entry's
' description, folder sizes, a tree view, drive tools, a slideshow, the webcam viewer, help and
' about, and shortcut buttons for copy, move, delete and rename. Each handler reads shared state
' kept in text fields on Form2: Fenster picks the active pane (ListView2 with Location_b for "2",
' otherwise ListView1 with Location), and lang picks English ("1") or German messages. Most
' handlers call checkHideMenu first and then open another form or start the external helper
' program. Some handlers only store a command line in execStr and enable Timer3, so the command is
' run by that timer's handler rather than here. All handlers use On Error Resume Next, so a
' failing step is skipped and the handler goes on.
Imports System.IO

Partial Public Class Form1
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens Form24 to edit the description of the selected entry, filling its text box from the
    ''' Descriptions.oc file in the active folder when that file holds an entry for the selection.
    ''' </summary>
    Private Sub BeschreibungBearbeitenToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles BeschreibungBearbeitenToolStripMenuItem.Click
        On Error Resume Next
        Dim activeDir As String
        Dim dirSel As Integer = 0
        Dim descF As String

        checkHideMenu()
        ' Closes any earlier instance of the dialog before it is filled again.
        Form24.Close()

        If Form2.Fenster.Text = "2" Then

            activeDir = Form2.Location_b.Text
            dirSel = ListView2.SelectedItems.Count

        Else

            activeDir = Form2.Location.Text
            dirSel = ListView1.SelectedItems.Count

        End If

        ' With nothing selected there is nothing to describe.
        If dirSel = 0 Then
            Exit Sub
        End If

        ' A lone ".." parent entry cannot be described; a multi-selection that includes ".." is
        ' not checked here.
        If dirSel = 1 Then
            If Form2.Fenster.Text = "2" Then
                If ListView2.SelectedItems(0).Text = ".." Then Exit Sub
            Else
                If ListView1.SelectedItems(0).Text = ".." Then Exit Sub
            End If
        End If

        ' With more than one entry selected, Temp is set to "multi" and Form24's extra checkbox
        ' and label are shown; a single selection clears Temp and hides them.
        If dirSel > 1 Then
            Form2.Temp.Text = "multi"

            prepareFileOPs()

            Form24.CheckBox1.Visible = True
            Form24.Label2.Visible = True

        Else
            Form2.Temp.Text = ""

            Form24.CheckBox1.Visible = False
            Form24.Label2.Visible = False

        End If

        ' Passes the drive prefix of the folder path, for example "D:" from "D:\Data\", so
        ' checkIfOptical can set Form2.isOptical, which is read on the next line.
        checkIfOptical(Strings.Left(activeDir, 2))

        If Form2.isOptical.Text = "1" Then

            Me.Cursor = Cursors.Arrow

            If Form2.lang.Text = "1" Then
                MsgBox("This drive Is read-only.", vbOKOnly + vbCritical, "Edit Description")
            Else
                MsgBox("Dieses Laufwerk kann nicht beschrieben werden.", vbOKOnly + vbCritical, "Beschreibung bearbeiten")
            End If

            Exit Sub

        End If

        ' Without a Descriptions.oc file the dialog still opens, with no description loaded.
        If Form2.Fenster.Text = "2" Then

            If Not File.Exists(Form2.Location_b.Text & "Descriptions.oc") Then GoTo acknowledge
            FileOpen(1, Form2.Location_b.Text & "Descriptions.oc", OpenMode.Input)

        Else

            If Not File.Exists(Form2.Location.Text & "Descriptions.oc") Then GoTo acknowledge
            FileOpen(1, Form2.Location.Text & "Descriptions.oc", OpenMode.Input)

        End If

        ' The file holds pairs of lines, a name line and then its description line. An empty file,
        ' or a name line with no description after it, ends the loop.
        While Not EOF(1)
            If LOF(1) = 0 Then
                Exit While
            End If
            Dim d1 As String = LineInput(1)
            If EOF(1) Then
                Exit While
            End If
            Dim d2 As String = LineInput(1)

            If Form2.Fenster.Text = "2" Then

                ' Rebuilt on every pass from the first selected item only, so with several entries
                ' selected only the first one's description is looked up.
                descF = Form2.Location_b.Text & ListView2.SelectedItems(0).Text

            Else

                descF = Form2.Location.Text & ListView1.SelectedItems(0).Text

            End If

            ' Dir returns only the name part of descF when the entry exists, and the attribute
            ' mask lets hidden, system, read-only and folder entries match too. The match ignores
            ' case: for "C:\Data\Report.TXT" and d1 "report.txt" it succeeds. The loop does not
            ' stop at a match, so a later matching pair overwrites an earlier one.
            If LCase(Dir(descF, FileAttribute.ReadOnly Or FileAttribute.Hidden Or FileAttribute.System Or FileAttribute.Directory)) = LCase(d1) Then
                Form24.TextBox1.Text = d2
            End If
        End While
        ' Releases file number 1 before the modal dialog opens.
        FileClose(1)

' Reached after reading the file and also directly when the folder has no description file.
acknowledge:
10:     Form24.initForm()
        Form24.ShowDialog()

    End Sub

    ''' <summary>
    ''' Passes 0, so even a single selected folder leads to every folder in the pane being selected.
    ''' </summary>
    Private Sub OrdnergrößenBerechnenToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles OrdnergrößenBerechnenToolStripMenuItem.Click
        On Error Resume Next
        ordnergrößenBerechnen(0)
    End Sub

    ''' <summary>
    ''' Counts the selected rows whose type column (SubItems(2)) reads "Ordner" or "Folder". If at
    ''' most one folder is selected, every folder except ".." is added to the selection. When p is 1
    ''' and exactly one folder is selected, that selection is kept as it is: p=1 with one folder
    ''' selects only that folder, while p=0 selects all folders. Selecting only adds rows and never
    ''' clears the existing selection.
    ''' </summary>
    Sub ordnergrößenBerechnen(p)
        On Error Resume Next

        Dim multiSel As Integer = 0
        Dim doSelect As Integer = 0

        checkHideMenu()
        prepareFileOPsMini()

        If Form2.Fenster.Text = "2" Then

            For i As Integer = 0 To ListView2.SelectedItems.Count - 1

                If ListView2.SelectedItems.Item(i).SubItems(2).Text = "Ordner" Or ListView2.SelectedItems.Item(i).SubItems(2).Text = "Folder" Then
                    multiSel += 1
                End If

            Next

            If multiSel <= 1 Then
                doSelect = 1
            End If

            If multiSel = 1 And p = 1 Then
                doSelect = 0
            End If

            If doSelect = 1 Then
                For i As Integer = 0 To ListView2.Items.Count - 1

                    If ListView2.Items(i).SubItems(2).Text = "Ordner" Or ListView2.Items(i).SubItems(2).Text = "Folder" Then
                        If ListView2.Items.Item(i).Text = ".." Then
                            Continue For
                        End If
                        ListView2.Items(i).Selected = True
                    End If

                Next
            End If

        Else

            For i As Integer = 0 To ListView1.SelectedItems.Count - 1

                If ListView1.SelectedItems.Item(i).SubItems(2).Text = "Ordner" Or ListView1.SelectedItems.Item(i).SubItems(2).Text = "Folder" Then
                    multiSel += 1
                End If

            Next

            If multiSel <= 1 Then
                doSelect = 1
            End If

            If multiSel = 1 And p = 1 Then
                doSelect = 0
            End If

            If doSelect = 1 Then
                For i As Integer = 0 To ListView1.Items.Count - 1

                    If ListView1.Items(i).SubItems(2).Text = "Ordner" Or ListView1.Items(i).SubItems(2).Text = "Folder" Then
                        If ListView1.Items.Item(i).Text = ".." Then
                            Continue For
                        End If
                        ListView1.Items(i).Selected = True
                    End If
                Next
            End If

        End If

        ' Timer1 is enabled before ShowDialog because ShowDialog blocks until Form11 closes, so
        ' the size work has to be started beforehand.
        Form11.initForm()
        Form11.Timer1.Enabled = True
        Form11.ShowDialog()

    End Sub

    ''' <summary>
    ''' Only sets the shared cancelFolderSizes field to 1; nothing is stopped in this method itself.
    ''' </summary>
    Sub setFolderSizesCancel()
        cancelFolderSizes = 1
    End Sub

    ''' <summary>
    ''' Opens Form16 as a folder tree rooted at the drive of the active pane, using the pane's
    ''' background color.
    ''' </summary>
    Private Sub BaumansichtToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles BaumansichtToolStripMenuItem.Click
        On Error Resume Next
        checkHideMenu()

        Form16.BackColor = ListView1.BackColor

        Form16.TreeView1.Nodes.Clear()
        Form16.Refresh()

        Dim rn As New TreeNode

        If Form2.Fenster.Text = "2" Then

            ' The first three characters give the drive root, for example "C:\" from
            ' "C:\Windows\". The root is used as both the label and the Tag path.
            rn.Text = Strings.Left(Form2.Location_b.Text, 3)
            rn.Tag = Strings.Left(Form2.Location_b.Text, 3)

        Else

            rn.Text = Strings.Left(Form2.Location.Text, 3)
            rn.Tag = Strings.Left(Form2.Location.Text, 3)

        End If

        ' The empty child node gives the root an expand button before its real subfolders are
        ' known, and Expand is called on it right away.
        rn.Nodes.Add("")
        Form16.TreeView1.Nodes.Add(rn)
        Form16.TreeView1.Nodes(0).Expand()

        loadTreeDimensions()

        ' treeOpen stays 1 until unsetTreeOpen sets it back to 0.
        treeOpen = 1

        ' Disabling and then enabling Timer19 restarts its interval from zero.
        Timer19.Enabled = False
        Timer19.Enabled = True

        ' Form16 is hidden and then shown again after initForm, so an already open tree window is
        ' set up again rather than duplicated.
        Form16.Hide()

        Form16.initForm()

        Form16.Show()
    End Sub

    Public Sub unsetTreeOpen()
        treeOpen = 0
    End Sub

    ''' <summary>
    ''' Sets the wait cursor and leaves the helper command in execStr for Timer3's handler; the
    ''' cursor is not reset here.
    ''' </summary>
    Private Sub ASCIICodeTabelleToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ASCIICodeTabelleToolStripMenuItem.Click
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor

        checkHideMenu()
        execStr = My.Application.Info.DirectoryPath & "\OC-all-CPUs-Ext.exe /ascii"
        Timer3.Enabled = True
    End Sub

    Private Sub ErweiterteZwischenablageToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ErweiterteZwischenablageToolStripMenuItem.Click
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor

        checkHideMenu()
        execStr = My.Application.Info.DirectoryPath & "\OC-all-CPUs-Ext.exe /eclp"
        Timer3.Enabled = True
    End Sub

    Private Sub InformationenZuDiesemPCToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles InformationenZuDiesemPCToolStripMenuItem.Click
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor

        checkHideMenu()
        execStr = My.Application.Info.DirectoryPath & "\OC-all-CPUs-Ext.exe /pc"
        Timer3.Enabled = True
    End Sub

    ''' <summary>
    ''' Timer1 is disabled after initForm when noDriveUpdateCurrent is 1, so the dialog opens with
    ''' that timer off whatever initForm set.
    ''' </summary>
    Private Sub KopierenToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles KopierenToolStripMenuItem1.Click
        On Error Resume Next
        checkHideMenu()
        Form20.initForm()

        If noDriveUpdateCurrent = 1 Then
            Form20.Timer1.Enabled = False
        End If
        Form20.ShowDialog()
    End Sub

    Private Sub FormatierenToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles FormatierenToolStripMenuItem.Click
        On Error Resume Next
        checkHideMenu()
        Form37.initForm()

        If noDriveUpdateCurrent = 1 Then
            Form37.Timer1.Enabled = False
        End If
        Form37.ShowDialog()
    End Sub

    Private Sub BenennenToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles BenennenToolStripMenuItem.Click
        On Error Resume Next
        checkHideMenu()
        Form38.initForm()

        If noDriveUpdateCurrent = 1 Then
            Form38.Timer1.Enabled = False
        End If
        Form38.ShowDialog()
    End Sub

    ''' <summary>
    ''' Starts the helper with a switch followed directly by the drive letter of the active pane.
    ''' </summary>
    Private Sub SpeicherbelegungAnalysierenToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles SpeicherbelegungAnalysierenToolStripMenuItem.Click
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor

        checkHideMenu()

        Dim driveA As String = ""

        If Form2.Fenster.Text = "2" Then

            ' Only the first character is used: "D:\Music\" gives "D", so the command ends in
            ' "/speicherbelegungD" with no space.
            driveA = Strings.Left(Form2.Location_b.Text, 1)

        Else

            driveA = Strings.Left(Form2.Location.Text, 1)

        End If

        execStr = My.Application.Info.DirectoryPath & "\OC-all-CPUs-Ext.exe /speicherbelegung" & driveA
        Timer3.Enabled = True
    End Sub

    Private Sub OptimierenToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles OptimierenToolStripMenuItem.Click
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor

        checkHideMenu()
        ' WinDir is joined directly to "System32\...", so its text must end with a backslash.
        execStr = "explorer " & Form2.WinDir.Text & "System32\dfrgui.exe"
        Timer3.Enabled = True
    End Sub

    Private Sub DiaSchauToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles DiaSchauToolStripMenuItem.Click
        On Error Resume Next
        Diaschau()
    End Sub

    ''' <summary>
    ''' A disabled slideshow menu item leads to the expired-trial message instead of a slideshow.
    ''' </summary>
    Sub Diaschau()
        On Error Resume Next
        If Not DiaSchauToolStripMenuItem.Enabled Then

            If Form2.lang.Text = "1" Then
                MsgBox("The trial period has expired. We would be pleased to welcome you as a user of the full version!", vbOKOnly + vbCritical, "Operation Center")
            Else
                MsgBox("Die Testphase ist abgelaufen. Wir würden uns freuen, Sie als Nutzer der Vollversion begrüßen zu dürfen!", vbOKOnly + vbCritical, "Operation Center")
            End If

        Else
            Me.Cursor = Cursors.WaitCursor

            Dim sps As String

            checkHideMenu()
            ' prepareFileOPs fills Form2.DateiOps with the selected entries, which are read below.
            prepareFileOPs()

            ' With several selected entries, the files directly inside each selected folder are
            ' appended to the list, one level deep. The For bound is evaluated once, so appended
            ' file paths are not scanned again as folders.
            If Form2.DateiOps.Items.Count > 1 Then
                Dim iout As Integer
                For iout = 0 To Form2.DateiOps.Items.Count - 1
                    If Directory.Exists(Form2.DateiOps.Items(iout).ToString) Then
                        ' Dir with a pattern starts a search, and each following Dir() call with
                        ' no argument returns the next match until it returns an empty string.
                        sps = Dir(Form2.DateiOps.Items(iout).ToString & "\*.*", FileAttribute.Normal)
                        While Not sps = ""
                            Form2.DateiOps.Items.Add(Form2.DateiOps.Items(iout).ToString & "\" & sps)
                            sps = Dir()
                        End While
                    End If
                Next iout
            End If

            ' One or no selected entry is replaced by every entry of the active pane except "..",
            ' so a lone selection shows the whole folder.
            If Form2.DateiOps.Items.Count <= 1 Then
                Form2.DateiOps.Items.Clear()

                If Form2.Fenster.Text = "2" Then
                    For i As Integer = 0 To ListView2.Items.Count - 1
                        If ListView2.Items.Item(i).Text = ".." Then
                            Continue For
                        End If
                        Form2.DateiOps.Items.Add(Form2.Location_b.Text & ListView2.Items.Item(i).Text)
                    Next
                Else
                    For i As Integer = 0 To ListView1.Items.Count - 1
                        If ListView1.Items.Item(i).Text = ".." Then
                            Continue For
                        End If
                        Form2.DateiOps.Items.Add(Form2.Location.Text & ListView1.Items.Item(i).Text)
                    Next
                End If
            End If

            ' The list is written to ~slideshow.tmp in WorkDir, one path per line, before the
            ' helper is started with /slideshow.
            FileOpen(2, Form2.WorkDir.Text & "~slideshow.tmp", OpenMode.Output)
            For i As Integer = 0 To Form2.DateiOps.Items.Count - 1
                ' Only image paths are written, matched by their lowercased last four or five
                ' characters: "C:\Pics\Cat.JPEG" gives ".jpeg" and is kept. Folders and other
                ' files are left out.
                If LCase(Strings.Right(Form2.DateiOps.Items(i).ToString, 4)) = ".bmp" Or LCase(Strings.Right(Form2.DateiOps.Items(i).ToString, 4)) = ".dib" Or LCase(Strings.Right(Form2.DateiOps.Items(i).ToString, 4)) = ".gif" Or LCase(Strings.Right(Form2.DateiOps.Items(i).ToString, 4)) = ".jpg" Or
                    LCase(Strings.Right(Form2.DateiOps.Items(i).ToString, 4)) = ".jpe" Or LCase(Strings.Right(Form2.DateiOps.Items(i).ToString, 5)) = ".jpeg" Or LCase(Strings.Right(Form2.DateiOps.Items(i).ToString, 5)) = ".jfif" Or LCase(Strings.Right(Form2.DateiOps.Items(i).ToString, 4)) = ".png" Or LCase(Strings.Right(Form2.DateiOps.Items(i).ToString, 4)) = ".tif" Or
                    LCase(Strings.Right(Form2.DateiOps.Items(i).ToString, 5)) = ".tiff" Then
                    PrintLine(2, Form2.DateiOps.Items(i).ToString)
                End If
            Next
            FileClose(2)

            Shell(My.Application.Info.DirectoryPath & "\OC-all-CPUs-Ext.exe /slideshow", AppWinStyle.NormalFocus)

            Me.Cursor = Cursors.Arrow

        End If
    End Sub

    Private Sub WebcamBetrachtenToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles WebcamBetrachtenToolStripMenuItem.Click
        On Error Resume Next
        checkHideMenu()

        ' A stored Longer_Timeout of 9 shows the message that internet access is switched off, and
        ' the webcam dialog is not opened.
        If GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 0) = 9 Then

            If Form2.lang.Text = "1" Then
                MsgBox("The software´s internal access to the Internet Is disabled at the moment. You can re-enable it under ""Extras - Options - Internet Access"".", vbOKOnly + vbInformation, "Show Webcam")
            Else
                MsgBox("Der programminterne Internet-Zugriff ist zurzeit deaktiviert. Unter ""Extras - Optionen - Internet-Zugriff"" können Sie ihn wieder aktivieren.", vbOKOnly + vbInformation, "Webcam betrachten")
            End If

            Exit Sub

        End If

        ' The Worldmap data file in My Documents is fetched with getDataFile(1) when it is
        ' missing. When it exists, it is fetched again unless the stored Update_Worldmap value
        ' equals the current month number as text, for example "7".
        If Not My.Computer.FileSystem.FileExists(FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\Worldmap") Then

            Me.Cursor = Cursors.WaitCursor
            getDataFile(1)
            Me.Cursor = Cursors.Arrow

        Else
            If My.Computer.FileSystem.FileExists(FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\Worldmap") Then
                If GetSetting("Operation Center x64 Platform", "Temporary", "Update_Worldmap", "") = Now.Month.ToString Then
                    GoTo acknowledge
                End If

                Me.Cursor = Cursors.WaitCursor
                getDataFile(1)
                Me.Cursor = Cursors.Arrow

            End If
        End If

acknowledge:
10:     Form34.initForm()

        ' When ComboBox1 holds at most one item after initForm, the webcam dialog is not shown.
        If Form34.ComboBox1.Items.Count <= 1 Then
            Exit Sub
        End If

        Form34.ShowDialog()

    End Sub

    Sub OperationCenterHilfeToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles OperationCenterHilfeToolStripMenuItem.Click
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor

        checkHideMenu()

        ' Help is started directly with Shell, not through execStr and Timer3, and the cursor is
        ' reset at once.
        Shell(My.Application.Info.DirectoryPath & "\OC-all-CPUs-Ext.exe /help", vbNormalFocus)

        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub ÜberOperationCenterToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ÜberOperationCenterToolStripMenuItem.Click
        On Error Resume Next
        checkHideMenu()

        ' Form55 starts fully transparent, and its Timer1 is restarted before the modal ShowDialog
        ' call.
        Form55.Opacity = 0
        Form55.Timer1.Enabled = False
        Form55.Timer1.Enabled = True

        Form55.ShowDialog()
    End Sub

    ''' <summary>
    ''' The active pane is saved before MainMenu is hidden, with leaveQuickview set to 1 only around
    ''' the hiding. Fenster is then written back and that pane focused, so the copy runs on the pane
    ''' that was active when the button was clicked.
    ''' </summary>
    Private Sub ToolStripButton4_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton4.Click
        On Error Resume Next
        Dim swto As String = Form2.Fenster.Text
        leaveQuickview = 1
        MainMenu.Visible = False
        leaveQuickview = 0
        Form2.Fenster.Text = swto
        If swto = "2" Then
            ListView2.Focus()
        Else
            ListView1.Focus()
        End If
        Kopieren()
    End Sub

    ''' <summary>
    ''' Same pane-restoring steps as the copy button, followed by a move.
    ''' </summary>
    Private Sub ToolStripButton9_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton9.Click
        On Error Resume Next
        Dim swto As String = Form2.Fenster.Text
        leaveQuickview = 1
        MainMenu.Visible = False
        leaveQuickview = 0
        Form2.Fenster.Text = swto
        If swto = "2" Then
            ListView2.Focus()
        Else
            ListView1.Focus()
        End If
        Verschieben()
    End Sub

    ''' <summary>
    ''' Same pane-restoring steps as the copy button, followed by a delete.
    ''' </summary>
    Private Sub ToolStripButton16_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton16.Click
        On Error Resume Next
        Dim swto As String = Form2.Fenster.Text
        leaveQuickview = 1
        MainMenu.Visible = False
        leaveQuickview = 0
        Form2.Fenster.Text = swto
        If swto = "2" Then
            ListView2.Focus()
        Else
            ListView1.Focus()
        End If
        Löschen()
    End Sub

    ''' <summary>
    ''' Same pane-restoring steps as the copy button, followed by a rename.
    ''' </summary>
    Private Sub ToolStripButton28_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton28.Click
        On Error Resume Next
        Dim swto As String = Form2.Fenster.Text
        leaveQuickview = 1
        MainMenu.Visible = False
        leaveQuickview = 0
        Form2.Fenster.Text = swto
        If swto = "2" Then
            ListView2.Focus()
        Else
            ListView1.Focus()
        End If
        Umbenennen()
    End Sub

    ''' <summary>
    ''' Only a left mouse press runs a task, passing the label's text to taskselExec; the matching
    ''' Click handlers below are empty.
    ''' </summary>
    Private Sub taskSel0_MouseDown(sender As Object, e As MouseEventArgs) Handles taskSel0.MouseDown
        On Error Resume Next
        If e.Button = MouseButtons.Left Then taskselExec(taskSel0.Text)
    End Sub

    Private Sub taskSel1_Click(sender As System.Object, e As System.EventArgs) Handles taskSel1.Click

    End Sub

    Private Sub taskSel1_MouseDown(sender As Object, e As MouseEventArgs) Handles taskSel1.MouseDown
        On Error Resume Next
        If e.Button = MouseButtons.Left Then taskselExec(taskSel1.Text)
    End Sub

    Private Sub taskSel2_Click(sender As System.Object, e As System.EventArgs) Handles taskSel2.Click

    End Sub

    Private Sub taskSel2_MouseDown(sender As Object, e As MouseEventArgs) Handles taskSel2.MouseDown
        On Error Resume Next
        If e.Button = MouseButtons.Left Then taskselExec(taskSel2.Text)
    End Sub

    Private Sub taskSel3_Click(sender As System.Object, e As System.EventArgs) Handles taskSel3.Click

    End Sub

    Private Sub taskSel3_MouseDown(sender As Object, e As MouseEventArgs) Handles taskSel3.MouseDown
        On Error Resume Next
        If e.Button = MouseButtons.Left Then taskselExec(taskSel3.Text)
    End Sub

End Class
