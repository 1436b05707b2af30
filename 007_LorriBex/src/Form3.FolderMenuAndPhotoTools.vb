' Handlers for the main window's toolbar buttons, folder list context menu, filter and open
' panels, and timers. They read shared state from Form4 (current location text, language flag,
' isOptical flag, file lists) and place the other forms relative to this window's Nav, NavMenu and
' leftSpace controls and optional Statusbar. Settings are kept through GetSetting and SaveSetting.
' Many handlers first reset shiftPressed and strgPressed, call hideOptionsBar, and set
' createAbbrechen to 1 before opening another window. Form4.lang.Text equal to "1" selects the
' English message, and any other value selects the German one.
Partial Public Class Form3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each accepted call raises ImageSizePlus by 0.25 and stores it as Sym_Size. For example, 5.5
    ''' becomes 5.75, and the next call stops at the 5.75 guard.
    ''' </summary>
    Private Sub ToolStripButton31_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles ToolStripButton31.MouseDown
        On Error Resume Next

        ' When mouseWheelActive is 1, any button is accepted. Otherwise only a left click gets
        ' past this check.
        If mouseWheelActive = 1 Then
            'do nothing
        ElseIf e.Button = Windows.Forms.MouseButtons.Left Then
        Else
            Exit Sub
        End If
10:

        If ImageSizePlus >= 5.75 Then Exit Sub
        ImageSizePlus = ImageSizePlus + 0.25
        SaveSetting("Operation Center x64 Platform", "Settings", "Sym_Size", ImageSizePlus)

        createAbbrechen = 1

        SetImageSize()
        ' Timer1_Tick is called directly so that its work runs now, using the new size, instead of
        ' waiting for the next tick.
        Timer1_Tick(Me, e)
        ' The wheel flag works once: it is cleared here. MainMenu is shown again only on the click
        ' path.
        If mouseWheelActive = 1 Then
            mouseWheelActive = 0
        Else
            MainMenu.Visible = True
        End If
    End Sub


    Sub loadTreeDimensions()
        On Error Resume Next
        ' A stored width of 0 or less leaves Form31 at its current size. The height is read
        ' without a check of its own.
        If GetSetting("Operation Center x64 Platform", "Settings", "Tree_Photos_Window_Width", 0) > 0 Then
            Form31.Width = GetSetting("Operation Center x64 Platform", "Settings", "Tree_Photos_Window_Width", 0)
            Form31.Height = GetSetting("Operation Center x64 Platform", "Settings", "Tree_Photos_Window_Height", 0)
        End If
    End Sub

    Private Sub optionFilter_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles optionFilter.MouseDown
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then

            shiftPressed = 0
            strgPressed = 0
            ' A search result has no real folder, so filtering is refused there.
            If Form4.Location.Text = "Suchergebnis" Then
                If Form4.lang.Text = "1" Then
                    MsgBox("Filters could not be applied to a search result.", vbInformation, "Apply Filter")
                Else
                    MsgBox("Filter können nicht auf ein Suchergebnis angewendet werden.", vbInformation, "Filter setzen")
                End If
                Exit Sub
            End If

            ' regFilterWindow and loadTreeDimensions run before the position is worked out and
            ' before Form34 is initialised and shown.
            regFilterWindow()
            loadTreeDimensions()

            Dim thisHeight As Integer = 0
            If Statusbar.Visible Then thisHeight = Statusbar.Height
            Form34.Timer1.Enabled = True
            Form34.WindowState = FormWindowState.Normal
            Form34.Left = Me.Left + Fix(NavMenu.Width * 1.12)
            ' Example with Me.Top 100, Height 800, leftSpace 600, Nav 50 and a visible status bar
            ' of 20: 800-600-50-20 is 130, and Fix(57.5) is 57, so Top is 100+130+57 = 287.
            Form34.Top = Me.Top + (Me.Height - leftSpace.Height - Nav.Height - thisHeight) + Fix(Nav.Height * 1.15)

            Form34.initForm()
            Form34.Show()

        End If
    End Sub

    Private Sub PictureBox8_MouseCaptureChanged(sender As Object, e As System.EventArgs) Handles PictureBox8.MouseCaptureChanged

    End Sub

    Private Sub PictureBox8_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles PictureBox8.MouseDown
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then

            showOpen(0)

        End If

    End Sub

    ''' <summary>
    ''' p only matters while NavMenu is hidden. When p is 1, the panel sits at the left edge of the
    ''' Nav area. Any other value uses the same centred offset as the visible-menu case.
    ''' </summary>
    Sub showOpen(ByVal p As Integer)

        On Error Resume Next

        shiftPressed = 0
        strgPressed = 0

        ' The box starts with the current folder. It is cleared for a search result because that
        ' has no usable path.
        Form47.TextBox1.Text = Form4.Location.Text
        If Form4.Location.Text = "Suchergebnis" Then
            Form47.TextBox1.Text = ""
        End If

        ' Doubling Button1.Top leaves the same margin below the button as above it. For example,
        ' Top 10 and Height 30 give a height of 50.
        Form47.Height = (Form47.Button1.Top * 2) + Form47.Button1.Height

        Dim thisHeight As Integer = 0
        If Statusbar.Visible Then thisHeight = Statusbar.Height
        If NavMenu.Visible Then
            ' Fix((Me.Width - Nav.Width) / 2) is half of the spare width. For example, 1200 and
            ' 800 give 200, and NavMenu.Left is added to that.
            Form47.Left = Me.Left + Fix((Me.Width - Nav.Width) / 2) + NavMenu.Left
            Form47.Top = Me.Top + (Me.Height - leftSpace.Height - Nav.Height - thisHeight) + NavMenu.Height + Nav.Height
        Else
            If p = 1 Then
                Form47.Left = Me.Left + (Me.Width - Nav.Width)
                Form47.Top = Me.Top + (Me.Height - leftSpace.Height - Nav.Height - thisHeight) + Nav.Height
            Else
                Form47.Left = Me.Left + Fix((Me.Width - Nav.Width) / 2) + NavMenu.Left
                Form47.Top = Me.Top + (Me.Height - leftSpace.Height - Nav.Height - thisHeight) + NavMenu.Height + Nav.Height
            End If
        End If

        ' Timer1 is stopped while initForm runs and is switched on again afterwards, so it starts
        ' again only once the form is initialised.
        Form47.Timer1.Enabled = False
        Form47.initForm()
        Form47.Timer1.Enabled = True

        Form47.Show()
    End Sub

    Sub minimieren()

        On Error Resume Next

        ' If the filter window is registered, it is hidden and showWindowAgain records that it
        ' should come back.
        If regFilterWindow0 = 1 Then
            showWindowAgain = 1
            Form34.Hide()
        End If

        ' treeOpen records Form31's state before minimising it: 1 for normal, 2 for maximised, 3
        ' for minimised. This lets the earlier state be told apart later.
        If treeOpen > 0 Then
            If Form31.WindowState = FormWindowState.Normal Then treeOpen = 1
            If Form31.WindowState = FormWindowState.Maximized Then treeOpen = 2
            If Form31.WindowState = FormWindowState.Minimized Then treeOpen = 3
            Form31.WindowState = FormWindowState.Minimized
        End If
        Me.WindowState = FormWindowState.Minimized
        ' noResizingOneTime is set after the window is minimised.
        noResizingOneTime = 1


    End Sub


    Private Sub NewFolderToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles NewFolderToolStripMenuItem.Click
        On Error Resume Next
        ' While Timer2 is running, the command is ignored.
        If Timer2.Enabled Then Exit Sub
        If Form4.Location.Text = "Suchergebnis" Then
            If Form4.lang.Text = "1" Then
                MsgBox("This function is not available on search results.", vbInformation, "New Folder")
            Else
                MsgBox("Diese Funktion ist in Suchergebnissen nicht verfügbar.", vbInformation, "Neuer Ordner")
            End If

            Exit Sub
        End If

        ' The first two characters of the location, for example "D:" from "D:\Photos\", name the
        ' drive. checkIfOptical reports its result through Form4.isOptical.Text.
        checkIfOptical(Strings.Left(Form4.Location.Text, 2))
        If Form4.isOptical.Text = "1" Then
            If Form4.lang.Text = "1" Then
                MsgBox("This drive is read-only.", vbCritical, "New Folder")
            Else
                MsgBox("Dieses Laufwerk kann nicht beschrieben werden.", vbCritical, "Neuer Ordner")
            End If

            Exit Sub
        End If

        Form49.initForm()
        Form49.ShowDialog()
    End Sub


    ''' <summary>
    ''' Same checks as the other New Folder item, with the modifier flags also reset.
    ''' </summary>
    Private Sub NewFolderToolStripMenuItem1_Click(sender As Object, e As System.EventArgs) Handles NewFolderToolStripMenuItem1.Click
        On Error Resume Next
        If Timer2.Enabled Then Exit Sub
        shiftPressed = 0
        strgPressed = 0
        If Form4.Location.Text = "Suchergebnis" Then
            If Form4.lang.Text = "1" Then
                MsgBox("This function is not available on search results.", vbInformation, "New Folder")
            Else
                MsgBox("Diese Funktion ist in Suchergebnissen nicht verfügbar.", vbInformation, "Neuer Ordner")
            End If

            Exit Sub
        End If


        checkIfOptical(Strings.Left(Form4.Location.Text, 2))
        If Form4.isOptical.Text = "1" Then
            If Form4.lang.Text = "1" Then
                MsgBox("This drive is read-only.", vbCritical, "New Folder")
            Else
                MsgBox("Dieses Laufwerk kann nicht beschrieben werden.", vbCritical, "Neuer Ordner")
            End If

            Exit Sub
        End If

        Form49.initForm()
        Form49.ShowDialog()
    End Sub


    Private Sub ListView1_LostFocus(sender As Object, e As System.EventArgs) Handles ListView1.LostFocus
        On Error Resume Next
        ' Leaving the list clears insideFolderBrowser.
        insideFolderBrowser = 0
    End Sub

    ''' <summary>
    ''' Deletes the selected folder only if a directory scan finds no entries in it, after asking
    ''' the user to confirm.
    ''' </summary>
    Private Sub OrdnerlöschenToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles OrdnerlöschenToolStripMenuItem.Click
        On Error Resume Next
        ' An entry whose second character is a colon, such as "C:", is a drive and is never
        ' deleted.
        If Strings.Right(Strings.Left(ListView1.SelectedItems.Item(0).Text, 2), 1) = ":" Then Exit Sub

        ' The cloud0 setting is padded with pipes so that llt(1) exists even when the stored value
        ' has no separator. For example, "a|b" gives llt(1) = "b".
        Dim sw As String = GetSetting("Operation Center x64 Platform", "Temporary", "cloud0", "") & "|||||"

        Dim llt() As String = sw.Split("|")
        ' The parent entry, well-known special folder names and the name stored in cloud0 are
        ' protected from deletion.
        If ListView1.SelectedItems.Item(0).Text = ".." Or ListView1.SelectedItems.Item(0).Text = "Desktop" Or ListView1.SelectedItems.Item(0).Text = "Downloads" Or ListView1.SelectedItems.Item(0).Text = "Bilder" Or ListView1.SelectedItems.Item(0).Text = "Pictures" Or ListView1.SelectedItems.Item(0).Text = "OneDrive" Or ListView1.SelectedItems.Item(0).Text = llt(1) Then Exit Sub

        ' The name is appended directly to Location.Text, so the location is expected to end with
        ' a path separator.
        If My.Computer.FileSystem.DirectoryExists(Form4.Location.Text & ListView1.SelectedItems.Item(0).Text) = False Then
            Exit Sub
        End If

        Dim zz As Integer
        zz = 0
        Dim dateiname As String
        ' Directory, System, Hidden and ReadOnly are included so that subfolders and hidden or
        ' system files also count as content.
        dateiname = Dir(Form4.Location.Text & ListView1.SelectedItems.Item(0).Text & "\" & "*.*", FileAttribute.Directory + FileAttribute.System + FileAttribute.Hidden + FileAttribute.ReadOnly)

        Do Until dateiname = ""
            ' The "." and ".." entries are skipped. Any other entry makes zz nonzero and blocks
            ' deletion.
            If dateiname = "." Or dateiname = ".." Then
            Else
                zz = zz + 1
            End If
            dateiname = Dir()
        Loop


        If zz = 0 Then
            Dim result As Object
            If Form4.lang.Text = "1" Then
                result = MsgBox("Do you want to delete this empty folder?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Delete this Folder")
            Else
                result = MsgBox("Möchten Sie diesen leeren Ordner löschen?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Diesen Ordner löschen")
            End If
            If result = MsgBoxResult.Yes Then
            Else
                Exit Sub
            End If
        Else
            If Form4.lang.Text = "1" Then
                MsgBox("This folder contains files. Only empty folders can be deleted.", vbCritical, "Delete this Folder")
            Else
                MsgBox("Dieser Ordner enthält Dateien. Es können nur leere Ordner gelöscht werden.", vbCritical, "Diesen Ordner löschen")
            End If

            Exit Sub
        End If


        ' The attributes are reset to normal before RmDir so that a read-only attribute on the
        ' folder does not stop its removal.
        SetAttr(Form4.Location.Text & ListView1.SelectedItems.Item(0).Text, vbNormal)
        RmDir(Form4.Location.Text & ListView1.SelectedItems.Item(0).Text)

        ' Errors are swallowed by On Error Resume Next, so success is judged by checking whether
        ' the folder still exists.
        If My.Computer.FileSystem.DirectoryExists(Form4.Location.Text & ListView1.SelectedItems.Item(0).Text) = True Then
            If Form4.lang.Text = "1" Then
                MsgBox("This folder could not be deleted because it is eather read-only or accessed by another application.", vbCritical, "Delete this Folder")
            Else
                MsgBox("Dieser Ordner konnte nicht gelöscht werden, weil er entweder schreibgeschützt ist oder eine andere Anwendung darauf zugreift.", vbCritical, "Diesen Ordner löschen")
            End If

        End If

        ' The list is reloaded after every deletion attempt, whether or not the folder went away.
        EinlesenLaufwerke()

    End Sub

    Private Sub ContextMenuStrip1_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip1.Opening
        On Error Resume Next
        ' The same protections as the delete command are applied here, plus the Dokumente and
        ' Documents names, so the menu opens only on an existing folder that is not protected.
        If Strings.Right(Strings.Left(ListView1.SelectedItems.Item(0).Text, 2), 1) = ":" Then
            e.Cancel = True
            Exit Sub
        End If

        Dim sw As String = GetSetting("Operation Center x64 Platform", "Temporary", "cloud0", "") & "|||||"

        Dim llt() As String = sw.Split("|")
        If ListView1.SelectedItems.Item(0).Text = ".." Or ListView1.SelectedItems.Item(0).Text = "Desktop" Or ListView1.SelectedItems.Item(0).Text = "Dokumente" Or ListView1.SelectedItems.Item(0).Text = "Documents" Or ListView1.SelectedItems.Item(0).Text = "Downloads" Or ListView1.SelectedItems.Item(0).Text = "Bilder" Or ListView1.SelectedItems.Item(0).Text = "Pictures" Or ListView1.SelectedItems.Item(0).Text = "OneDrive" Or ListView1.SelectedItems.Item(0).Text = llt(1) Then
            e.Cancel = True
            Exit Sub
        End If

        If My.Computer.FileSystem.DirectoryExists(Form4.Location.Text & ListView1.SelectedItems.Item(0).Text) = False Then
            e.Cancel = True
            Exit Sub
        End If

    End Sub

    Private Sub leftSpace_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles leftSpace.MouseDown
        On Error Resume Next
        ' A mouse press on leftSpace closes the option bars.
        hideOptionsBar()
    End Sub

    ''' <summary>
    ''' Hides all three menu panels. Toolbar actions call it first so that no panel stays open over
    ''' the next window.
    ''' </summary>
    Sub hideOptionsBar()
        On Error Resume Next
        NavMenu.Visible = False
        MainMenu.Visible = False
        LayoutMenu.Visible = False
    End Sub


    Private Sub HelpToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles HelpToolStripMenuItem.Click
        On Error Resume Next
        ' Shell returns without waiting for the started process, so the wait cursor shows only
        ' while the launch is being made.
        Me.Cursor = Cursors.WaitCursor
        Shell(My.Application.Info.DirectoryPath & "\OC-all-CPUs-Ext.exe /help50", AppWinStyle.NormalFocus)
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub Timer4_Tick(sender As System.Object, e As System.EventArgs) Handles Timer4.Tick
        On Error Resume Next
        ' The check is skipped unless moveResize is nonzero.
        If moveResize = 0 Then Exit Sub
        Dim flg As Integer = 0
        ' A Left below -200 is treated as the window being off screen.
        If Me.Left < -200 Then
            flg = 1
        End If
        If flg = 1 Then
            Dim ll As Integer
            Dim tt As Integer
            ll = My.Computer.Screen.WorkingArea.Left + My.Computer.Screen.WorkingArea.Width
            tt = My.Computer.Screen.WorkingArea.Top + My.Computer.Screen.WorkingArea.Height

            ' The margins are 0.5% of the working area's right and bottom coordinates. For a
            ' working area at 0 with width 1920, ll is 1920, Left becomes 9.6 and is stored as 10,
            ' and Width becomes 1900.8 and is stored as 1901.
            Me.Left = My.Computer.Screen.WorkingArea.Left + (ll * 0.005)
            Me.Width = My.Computer.Screen.WorkingArea.Width - (ll * 0.01)
            Me.Top = My.Computer.Screen.WorkingArea.Top + (tt * 0.005)
            Me.Height = My.Computer.Screen.WorkingArea.Height - (tt * 0.01)

        End If

    End Sub

    Private Sub Timer9_Tick(sender As System.Object, e As System.EventArgs) Handles Timer9.Tick
        On Error Resume Next
        ' This polls the shared Quit_all setting. A value of 1 leaves the message loop, and End
        ' then ends the process.
        If GetSetting("Operation Center x64 Platform", "Temporary", "Quit_all", 0) = 1 Then
            Application.Exit()
            End
        End If
        Exit Sub
    End Sub

    Private Sub ToolStripButton16_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton16.Click
        On Error Resume Next
        hideOptionsBar()
        shiftPressed = 0
        strgPressed = 0
        Drucken()

    End Sub

    Private Sub Timer10_Tick(sender As System.Object, e As System.EventArgs) Handles Timer10.Tick
        On Error Resume Next
        ' The timer switches itself off, so the status is cleared once per start.
        Timer10.Enabled = False
        lastClickedStatus.Text = ""
        lastClickedStatusFull = ""
    End Sub

    Private Sub ToolStripButton10_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton10.Click
        On Error Resume Next
        hideOptionsBar()

        ' With no files in the current list, there is nothing to show.
        If Form4.Dateien.Items.Count = 0 Then
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor
        shiftPressed = 0
        strgPressed = 0

        minimizeExtraWindows()

        createAbbrechen = 1

        finishSammelkorb()
        ' A work list of at most one entry is replaced by all current files. For example, a single
        ' entry becomes the full list of 40 files.
        If Form4.Sammelkorb_work.Items.Count <= 1 Then
            Form4.Sammelkorb_work.Items.Clear()
            For zx As Integer = 0 To Form4.Dateien.Items.Count - 1
                Form4.Sammelkorb_work.Items.Add(Form4.Dateien.Items(zx).ToString)
            Next
        End If

        Dim basic As String = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\"
        ' Output mode rewrites the file, so it holds only this run's list, one path per line, for
        ' the external program started below.
        FileOpen(2, basic & "~slideshow.tmp", OpenMode.Output)

        For zx As Integer = 0 To Form4.Sammelkorb_work.Items.Count - 1
            PrintLine(2, Form4.Sammelkorb_work.Items(zx).ToString)
        Next

        FileClose(2)

        Shell(My.Application.Info.DirectoryPath & "\OC-all-CPUs-Ext.exe /slideshow", AppWinStyle.NormalFocus)
        Me.Cursor = Cursors.Arrow
        Exit Sub

    End Sub

    Private Sub ToolStripButton5_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton5.Click
        On Error Resume Next
        hideOptionsBar()
        shiftPressed = 0
        strgPressed = 0
        minimizeExtraWindows()

        createAbbrechen = 1
        ' The search block is set before the modal Form9 opens and is released after ShowDialog
        ' returns, when that dialog closes. Form8 is closed first.
        setBlockWhileSearch()
        Form8.Close()
        Form9.initForm()
        Form9.ShowDialog()
        unsetBlockWhileSearch()

    End Sub

    Private Sub ToolStripButton11_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton11.Click
        On Error Resume Next
        hideOptionsBar()
        shiftPressed = 0
        strgPressed = 0

        minimizeExtraWindows()
        createAbbrechen = 1
        Form1.initForm()
        ' Opacity is reset to 1 before the modal dialog opens.
        Form1.Opacity = 1
        Form1.ShowDialog()

    End Sub

    Private Sub ToolStripButton12_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton12.Click
        On Error Resume Next
        hideOptionsBar()
        ' finishSammelkorb runs before the count check, so the check sees the finished list. An
        ' empty list opens nothing.
        finishSammelkorb()
        If Form4.Sammelkorb_work.Items.Count = 0 Then
            Exit Sub
        End If
        shiftPressed = 0
        strgPressed = 0
        minimizeExtraWindows()
        createAbbrechen = 1
        Form14.initForm()
        ' Timer1 is switched on before ShowDialog, because ShowDialog does not return until Form14
        ' closes.
        Form14.Timer1.Enabled = True
        Form14.ShowDialog()

    End Sub


End Class
