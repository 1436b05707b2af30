' Builds a drop-down navigation panel that lists the machine's drives for either of the two file
' panes, plays drag-and-drop sounds, and handles mouse events and context-menu commands for the
' left list. Both show routines refill the same drive slots, record the calling pane in
' navContainerFenster, enable or disable ToolStripButton10 and ToolStripButton11 for that pane's
' location, and then place NavContainer under that pane's header. Several menu handlers forward to
' shared handlers, while the new-ZIP command copies a template file from the program folder into
' the current local folder. A network command is stored in execStr and run later on a Timer4 tick.
' User options are read with GetSetting under "Operation Center x64 Platform", and absent keys
' fall back to the defaults given in each call.
Imports System.IO
Partial Public Class Form1
    Inherits Form

    'Navigation anzeigen
    Sub showNavRight()
        ' With Resume Next, a statement that throws, such as reading the label of a drive that is
        ' not ready, does not stop the method, so the panel is still positioned and shown.
        On Error Resume Next
        ' The value 2 marks the right pane as the owner of the open panel; showNavLeft sets 1, and
        ' nav1F_MouseMove compares against 1.
        navContainerFenster = 2
        ' All 26 slots (NavCDrv4 to NavCDrv29) are hidden first, so a slot filled by an earlier
        ' call when more drives were present does not stay visible.
        NavCDrv4.Visible = False
        NavCDrv5.Visible = False
        NavCDrv6.Visible = False
        NavCDrv7.Visible = False
        NavCDrv8.Visible = False
        NavCDrv9.Visible = False
        NavCDrv10.Visible = False
        NavCDrv11.Visible = False
        NavCDrv12.Visible = False
        NavCDrv13.Visible = False
        NavCDrv14.Visible = False
        NavCDrv15.Visible = False
        NavCDrv16.Visible = False
        NavCDrv17.Visible = False
        NavCDrv18.Visible = False
        NavCDrv19.Visible = False
        NavCDrv20.Visible = False
        NavCDrv21.Visible = False
        NavCDrv22.Visible = False
        NavCDrv23.Visible = False
        NavCDrv24.Visible = False
        NavCDrv25.Visible = False
        NavCDrv26.Visible = False
        NavCDrv27.Visible = False
        NavCDrv28.Visible = False
        NavCDrv29.Visible = False

        ' Drive index i goes into slot NavCDrv(i + 4), so index 0 fills NavCDrv4 and index 25
        ' fills NavCDrv29; a drive at index 26 or higher gets no slot.
        For i As Integer = 0 To My.Computer.FileSystem.Drives.Count - 1
            ' The first two characters of the drive's text are kept, so "C:\" becomes "C:".
            Dim driveNumber As String = Strings.Left(My.Computer.FileSystem.Drives(i).ToString, 2)
            ' A drive with an empty label shows only its letter; one labelled "Data" becomes "C:
            ' [Data]".
            If My.Computer.FileSystem.Drives(i).VolumeLabel = "" Then
            Else
                driveNumber &= " [" & My.Computer.FileSystem.Drives(i).VolumeLabel & "]"
            End If
            ' Each index matches exactly one of these blocks, so every listed drive fills one slot
            ' and makes it visible.
            If i = 0 Then
                NavCDrv4.Text = driveNumber
                NavCDrv4.Visible = True
            End If
            If i = 1 Then
                NavCDrv5.Text = driveNumber
                NavCDrv5.Visible = True
            End If
            If i = 2 Then
                NavCDrv6.Text = driveNumber
                NavCDrv6.Visible = True
            End If
            If i = 3 Then
                NavCDrv7.Text = driveNumber
                NavCDrv7.Visible = True
            End If
            If i = 4 Then
                NavCDrv8.Text = driveNumber
                NavCDrv8.Visible = True
            End If
            If i = 5 Then
                NavCDrv9.Text = driveNumber
                NavCDrv9.Visible = True
            End If
            If i = 6 Then
                NavCDrv10.Text = driveNumber
                NavCDrv10.Visible = True
            End If
            If i = 7 Then
                NavCDrv11.Text = driveNumber
                NavCDrv11.Visible = True
            End If
            If i = 8 Then
                NavCDrv12.Text = driveNumber
                NavCDrv12.Visible = True
            End If
            If i = 9 Then
                NavCDrv13.Text = driveNumber
                NavCDrv13.Visible = True
            End If
            If i = 10 Then
                NavCDrv14.Text = driveNumber
                NavCDrv14.Visible = True
            End If
            If i = 11 Then
                NavCDrv15.Text = driveNumber
                NavCDrv15.Visible = True
            End If
            If i = 12 Then
                NavCDrv16.Text = driveNumber
                NavCDrv16.Visible = True
            End If
            If i = 13 Then
                NavCDrv17.Text = driveNumber
                NavCDrv17.Visible = True
            End If
            If i = 14 Then
                NavCDrv18.Text = driveNumber
                NavCDrv18.Visible = True
            End If
            If i = 15 Then
                NavCDrv19.Text = driveNumber
                NavCDrv19.Visible = True
            End If
            If i = 16 Then
                NavCDrv20.Text = driveNumber
                NavCDrv20.Visible = True
            End If
            If i = 17 Then
                NavCDrv21.Text = driveNumber
                NavCDrv21.Visible = True
            End If
            If i = 18 Then
                NavCDrv22.Text = driveNumber
                NavCDrv22.Visible = True
            End If
            If i = 19 Then
                NavCDrv23.Text = driveNumber
                NavCDrv23.Visible = True
            End If
            If i = 20 Then
                NavCDrv24.Text = driveNumber
                NavCDrv24.Visible = True
            End If
            If i = 21 Then
                NavCDrv25.Text = driveNumber
                NavCDrv25.Visible = True
            End If
            If i = 22 Then
                NavCDrv26.Text = driveNumber
                NavCDrv26.Visible = True
            End If
            If i = 23 Then
                NavCDrv27.Text = driveNumber
                NavCDrv27.Visible = True
            End If
            If i = 24 Then
                NavCDrv28.Text = driveNumber
                NavCDrv28.Visible = True
            End If
            If i = 25 Then
                NavCDrv29.Text = driveNumber
                NavCDrv29.Visible = True
            End If
        Next

        ' Both buttons are re-enabled on every call, so a state left from the other pane does not
        ' carry over.
        ToolStripButton10.Enabled = True
        ToolStripButton11.Enabled = True
        ' When Form3's locationServer text is exactly "/", both buttons end up disabled.
        If Form3.locationServer.Text = "/" Then
            ToolStripButton10.Enabled = False
            ToolStripButton11.Enabled = False
        End If

        ' The left edge adds the offsets of Dateifenster2, Panel15 and nav2F, which puts the panel
        ' under nav2F in form coordinates.
        NavContainer.Left = Dateifenster2.Left + Panel15.Left + nav2F.Left
        ' ToolStrip2 and networkNoticePanel are disabled for the right pane, whereas showNavLeft
        ' enables them.
        ToolStrip2.Enabled = False
        ' The panel's top lines up with HeaderTitle2 inside Dateifenster2 and is raised by Line1's
        ' height.
        NavContainer.Top = Dateifenster2.Top + HeaderTitle2.Top - Line1.Height
        NavContainer.BringToFront()
        networkNoticePanel.Enabled = False
        NavContainer.Visible = True
        ' The height reaches the bottom of ToolStrip2, less navSpacer's height and vertical
        ' margins, plus networkNoticePanel; for example, Top 200 + Height 300 − spacer 10 −
        ' margins 3 + 3 + notice 40 gives 524.
        NavContainer.Height = ToolStrip2.Top + ToolStrip2.Height - navSpacer.Height - navSpacer.Margin.Top - navSpacer.Margin.Bottom + networkNoticePanel.Height
    End Sub

    'Maus fährt über schrittweise Anzeige des Navigationsstatusleistenelements
    Private Sub nav1F_MouseMove(sender As Object, e As MouseEventArgs) Handles nav1F.MouseMove
        On Error Resume Next
        ' If the panel is already open for the left pane, further mouse moves return at once
        ' instead of rebuilding the drive list on every move event.
        If NavContainer.Visible = True And navContainerFenster = 1 Then
            Exit Sub
        End If
        ' Resetting navOpenedByKey to 0 records that this opening came from the mouse rather than
        ' the keyboard.
        navOpenedByKey = 0
        showNavLeft()
    End Sub

    'Navigation anzeigen
    Sub showNavLeft()
        On Error Resume Next
        ' The value 1 marks the left pane as the owner; nav1F_MouseMove uses it to skip reopening.
        navContainerFenster = 1
        NavCDrv4.Visible = False
        NavCDrv5.Visible = False
        NavCDrv6.Visible = False
        NavCDrv7.Visible = False
        NavCDrv8.Visible = False
        NavCDrv9.Visible = False
        NavCDrv10.Visible = False
        NavCDrv11.Visible = False
        NavCDrv12.Visible = False
        NavCDrv13.Visible = False
        NavCDrv14.Visible = False
        NavCDrv15.Visible = False
        NavCDrv16.Visible = False
        NavCDrv17.Visible = False
        NavCDrv18.Visible = False
        NavCDrv19.Visible = False
        NavCDrv20.Visible = False
        NavCDrv21.Visible = False
        NavCDrv22.Visible = False
        NavCDrv23.Visible = False
        NavCDrv24.Visible = False
        NavCDrv25.Visible = False
        NavCDrv26.Visible = False
        NavCDrv27.Visible = False
        NavCDrv28.Visible = False
        NavCDrv29.Visible = False

        ' The mapping is the same as in showNavRight: drive index i fills NavCDrv(i + 4), and
        ' drives beyond index 25 are not listed.
        For i As Integer = 0 To My.Computer.FileSystem.Drives.Count - 1
            Dim driveNumber As String = Strings.Left(My.Computer.FileSystem.Drives(i).ToString, 2)
            If My.Computer.FileSystem.Drives(i).VolumeLabel = "" Then
            Else
                driveNumber &= " [" & My.Computer.FileSystem.Drives(i).VolumeLabel & "]"
            End If
            If i = 0 Then
                NavCDrv4.Text = driveNumber
                NavCDrv4.Visible = True
            End If
            If i = 1 Then
                NavCDrv5.Text = driveNumber
                NavCDrv5.Visible = True
            End If
            If i = 2 Then
                NavCDrv6.Text = driveNumber
                NavCDrv6.Visible = True
            End If
            If i = 3 Then
                NavCDrv7.Text = driveNumber
                NavCDrv7.Visible = True
            End If
            If i = 4 Then
                NavCDrv8.Text = driveNumber
                NavCDrv8.Visible = True
            End If
            If i = 5 Then
                NavCDrv9.Text = driveNumber
                NavCDrv9.Visible = True
            End If
            If i = 6 Then
                NavCDrv10.Text = driveNumber
                NavCDrv10.Visible = True
            End If
            If i = 7 Then
                NavCDrv11.Text = driveNumber
                NavCDrv11.Visible = True
            End If
            If i = 8 Then
                NavCDrv12.Text = driveNumber
                NavCDrv12.Visible = True
            End If
            If i = 9 Then
                NavCDrv13.Text = driveNumber
                NavCDrv13.Visible = True
            End If
            If i = 10 Then
                NavCDrv14.Text = driveNumber
                NavCDrv14.Visible = True
            End If
            If i = 11 Then
                NavCDrv15.Text = driveNumber
                NavCDrv15.Visible = True
            End If
            If i = 12 Then
                NavCDrv16.Text = driveNumber
                NavCDrv16.Visible = True
            End If
            If i = 13 Then
                NavCDrv17.Text = driveNumber
                NavCDrv17.Visible = True
            End If
            If i = 14 Then
                NavCDrv18.Text = driveNumber
                NavCDrv18.Visible = True
            End If
            If i = 15 Then
                NavCDrv19.Text = driveNumber
                NavCDrv19.Visible = True
            End If
            If i = 16 Then
                NavCDrv20.Text = driveNumber
                NavCDrv20.Visible = True
            End If
            If i = 17 Then
                NavCDrv21.Text = driveNumber
                NavCDrv21.Visible = True
            End If
            If i = 18 Then
                NavCDrv22.Text = driveNumber
                NavCDrv22.Visible = True
            End If
            If i = 19 Then
                NavCDrv23.Text = driveNumber
                NavCDrv23.Visible = True
            End If
            If i = 20 Then
                NavCDrv24.Text = driveNumber
                NavCDrv24.Visible = True
            End If
            If i = 21 Then
                NavCDrv25.Text = driveNumber
                NavCDrv25.Visible = True
            End If
            If i = 22 Then
                NavCDrv26.Text = driveNumber
                NavCDrv26.Visible = True
            End If
            If i = 23 Then
                NavCDrv27.Text = driveNumber
                NavCDrv27.Visible = True
            End If
            If i = 24 Then
                NavCDrv28.Text = driveNumber
                NavCDrv28.Visible = True
            End If
            If i = 25 Then
                NavCDrv29.Text = driveNumber
                NavCDrv29.Visible = True
            End If
        Next

        ToolStripButton10.Enabled = True
        ToolStripButton11.Enabled = True
        ' A local path of length 3, such as "C:\", is a drive root, so both buttons are disabled
        ' there.
        If Len(Form3.locationLocal.Text) = 3 Then
            ToolStripButton10.Enabled = False
            ToolStripButton11.Enabled = False
        End If

        ' Appending "|||||" before Split guarantees at least six elements, so index 1 exists even
        ' when the key is absent; for example, "a|b" becomes "a|b|||||", which splits into seven
        ' items.
        Dim oneDrive0() As String = (GetSetting("Operation Center x64 Platform", "Temporary", "cloud0", "") & "|||||").Split("|")
        Dim oneDrive1() As String = (GetSetting("Operation Center x64 Platform", "Temporary", "cloud1", "") & "|||||").Split("|")
        Dim oneDrive2() As String = (GetSetting("Operation Center x64 Platform", "Temporary", "cloud2", "") & "|||||").Split("|")
        ' Both buttons are also disabled when HeaderTitle1 shows "OneDrive\" or the second field
        ' of any of the three cloud entries followed by a backslash.
        If HeaderTitle1.Text = "OneDrive\" Or HeaderTitle1.Text = oneDrive0(1) & "\" Or HeaderTitle1.Text = oneDrive1(1) & "\" Or HeaderTitle1.Text = oneDrive2(1) & "\" Then
            ToolStripButton10.Enabled = False
            ToolStripButton11.Enabled = False
        End If

        ' Unlike the right pane, no Dateifenster offset is added horizontally; the panel sits at
        ' Panel14's left plus nav1F's left.
        NavContainer.Left = Panel14.Left + nav1F.Left
        ToolStrip2.Enabled = True
        NavContainer.Top = Dateifenster1.Top + HeaderTitle1.Top - Line1.Height
        NavContainer.BringToFront()
        networkNoticePanel.Enabled = True
        NavContainer.Visible = True
        NavContainer.Height = ToolStrip2.Top + ToolStrip2.Height - navSpacer.Height - navSpacer.Margin.Top - navSpacer.Margin.Bottom + networkNoticePanel.Height
    End Sub

    'Sound abspielen
    Sub dragEnterSound()
        On Error Resume Next
        ' Both the master Sound switch and the Sound_DragDrop switch must be nonzero; each
        ' defaults to 1, so sounds play when the keys are absent.
        If GetSetting("Operation Center x64 Platform", "Settings", "Sound", 1) = 0 Then Exit Sub
        If GetSetting("Operation Center x64 Platform", "Settings", "Sound_DragDrop", 1) = 0 Then Exit Sub
        ' The sound file is taken from the program folder by its bare name, without an extension;
        ' a missing file is ignored through Resume Next.
        My.Computer.Audio.Play(My.Application.Info.DirectoryPath & "\Sound_Enter")
    End Sub
    'Sound abspielen
    Sub dragLeavingSound()
        On Error Resume Next
        ' This uses the same two switches as dragEnterSound, so the two drag sounds are always on
        ' or off together.
        If GetSetting("Operation Center x64 Platform", "Settings", "Sound", 1) = 0 Then Exit Sub
        If GetSetting("Operation Center x64 Platform", "Settings", "Sound_DragDrop", 1) = 0 Then Exit Sub
        My.Computer.Audio.Play(My.Application.Info.DirectoryPath & "\Sound_Leave")
    End Sub

    Private Sub ListView1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListView1.SelectedIndexChanged
        On Error Resume Next
        ' Stopping the timer before restarting it resets its interval, so a burst of selection
        ' changes leads to a single tick after the last change.
        Timer5.Enabled = False

        ' With nothing selected, objSelected runs immediately and the timer stays off.
        If ListView1.SelectedItems.Count = 0 Then
            objSelected()
            Exit Sub
        End If

        Timer5.Enabled = True
    End Sub

    Private Sub Panel14_MouseDown(sender As Object, e As MouseEventArgs) Handles Panel14.MouseDown
        On Error Resume Next
        ' Moving or clicking over either pane's panel closes open menus through hideMenus; a click
        ' also moves the keyboard focus to that pane's list.
        hideMenus()
        ListView1.Focus()
    End Sub
    Private Sub Panel14_MouseMove(sender As Object, e As MouseEventArgs) Handles Panel14.MouseMove
        On Error Resume Next
        hideMenus()
    End Sub
    Private Sub Panel15_MouseDown(sender As Object, e As MouseEventArgs) Handles Panel15.MouseDown
        On Error Resume Next
        hideMenus()
        ListView2.Focus()
    End Sub
    Private Sub Panel15_MouseMove(sender As Object, e As MouseEventArgs) Handles Panel15.MouseMove
        On Error Resume Next
        hideMenus()
    End Sub
    Private Sub HeaderTitle1_MouseDown(sender As Object, e As MouseEventArgs) Handles HeaderTitle1.MouseDown
        On Error Resume Next
        ' Only a left click on a header moves the focus to the list below it; other buttons do
        ' nothing here.
        If e.Button = MouseButtons.Left Then
            ListView1.Focus()
        End If
    End Sub
    Private Sub HeaderTitle2_MouseDown(sender As Object, e As MouseEventArgs) Handles HeaderTitle2.MouseDown
        On Error Resume Next
        If e.Button = MouseButtons.Left Then
            ListView2.Focus()
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        ' Button1 only hides the panel; the drive slots keep their text until the next show call
        ' refills them.
        NavContainer.Visible = False
    End Sub

    Private Sub networkLink_MouseDown(sender As Object, e As MouseEventArgs) Handles networkLink.MouseDown
        On Error Resume Next
        ' The command is not run here. It is stored in execStr and started by the next Timer4
        ' tick, after this handler has returned and the wait cursor is set.
        Cursor = Cursors.WaitCursor
        execStr = "RUNDLL32.EXE Shell32,SHHelpShortcuts_RunDLL Connect"
        Timer4.Enabled = True
    End Sub

    Private Sub Timer4_Tick(sender As Object, e As EventArgs) Handles Timer4.Tick
        On Error Resume Next
        ' Disabling the timer first makes each Enabled = True produce exactly one run of the
        ' command.
        Timer4.Enabled = False
        ' An empty execStr only restores the arrow cursor.
        If execStr = "" Then
            Cursor = Cursors.Arrow
            Exit Sub
        End If
        Shell(execStr, AppWinStyle.NormalFocus)
        Cursor = Cursors.Arrow
    End Sub

    Private Sub KopierenToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles KopierenToolStripMenuItem1.Click
        On Error Resume Next
        ' These forwarders pass Me as the sender, so the shared handler receives the form rather
        ' than the menu item that was clicked.
        KopierenToolStripMenuItem_Click(Me, e)
    End Sub
    Private Sub LöschenToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles LöschenToolStripMenuItem2.Click
        On Error Resume Next
        LöschenToolStripMenuItem_Click(Me, e)
    End Sub
    Private Sub UmbenennenToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles UmbenennenToolStripMenuItem1.Click
        On Error Resume Next
        UmbenennenToolStripMenuItem_Click(Me, e)
    End Sub

    Private Sub OrdnerToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OrdnerToolStripMenuItem.Click
        On Error Resume Next
        NeuerOrdnerToolStripMenuItem_Click(Me, e)
    End Sub

    Private Sub DateiMitEditorToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DateiMitEditorToolStripMenuItem.Click
        On Error Resume Next
        Cursor = Cursors.WaitCursor
        ' The editor is started from the program folder; Shell returns without waiting, so the
        ' wait cursor lasts only while the process is being launched.
        Shell(My.Application.Info.DirectoryPath & "\OCEdit.exe", AppWinStyle.NormalFocus)
        Cursor = Cursors.Arrow
    End Sub
    Private Sub ZIPArchivToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ZIPArchivToolStripMenuItem.Click
        On Error Resume Next
        Dim emptyZipFile As Integer = 0
        ' If the template is missing, FileLen throws, emptyZipFile stays 0, and the repair message
        ' appears; 22 bytes is the size of an empty ZIP, which holds only the
        ' end-of-central-directory record.
        emptyZipFile = FileLen(My.Application.Info.DirectoryPath & "\zip")
        If emptyZipFile = 22 Then 'Hier wird geprüft, ob die leere ZIP-Vorlage die richtige Größe hat.
        Else
            If Form3.lang.Text = "1" Then
                MsgBox("An error occurred. Please repair this installation of Operation Center.",
                       MsgBoxStyle.Critical,
                       "Error")
            Else
                MsgBox("Ein Fehler trat auf. Bitte reparieren Sie diese Installation von Operation Center.",
                       MsgBoxStyle.Critical,
                       "Fehler")
            End If
            Exit Sub
        End If
        Cursor = Cursors.WaitCursor
        ' The base name follows the language flag: "1" selects the English name, and any other
        ' value selects German.
        Dim zipName As String = "Neues ZIP-Archiv"
        If Form3.lang.Text = "1" Then
            zipName = "New ZIP archive"
        End If
        Dim dif As Integer = -1
        ' FileLen throws when the file is absent and leaves dif at -1, so dif >= 0 means the base
        ' name is already taken.
        dif = FileLen(Form3.locationLocal.Text & zipName & ".zip")
        If dif >= 0 Then
            ' Suffixes 1 to 99 are tried in order; Str(3) gives " 3", and the Right call strips
            ' the leading space, which yields "New ZIP archive (3)".
            For i = 1 To 99
                ' The name is reset on every pass so that suffixes do not pile up; if all 99 are
                ' taken, the loop ends with the bare base name, and the existence check below
                ' reports the failure.
                zipName = "Neues ZIP-Archiv"
                If Form3.lang.Text = "1" Then
                    zipName = "New ZIP archive"
                End If
                Dim dif2 As Integer = -1
                dif2 = FileLen(Form3.locationLocal.Text & zipName & " (" & Strings.Right(Str(i), Len(Str(i)) - 1) & ").zip")
                If dif2 = -1 Then
                    zipName &= " (" & Strings.Right(Str(i), Len(Str(i)) - 1) & ")"
                    Exit For
                End If
            Next i
        End If
        zipName &= ".zip"
        Dim targetLen As Integer = -1
        ' As above, a value of -1 after FileLen means no file exists at the target, which is the
        ' only case in which the copy is made.
        targetLen = FileLen(Form3.locationLocal.Text & zipName)
        If targetLen = -1 Then
            Dim str_zip_neu_datei As String = Form3.locationLocal.Text & zipName
            Dim stream As FileStream = New FileStream(My.Application.Info.DirectoryPath & "\zip", FileMode.Open, FileAccess.Read) 'Hier wird das leere ZIP-Archiv geöffnet und gelesen.
            Dim streamNeu As FileStream = New FileStream(str_zip_neu_datei, FileMode.Create) 'Hier wird das neue, leere ZIP-Archiv geöffnet.
            ' VB array bounds are inclusive, so a 22-byte template gives 23 elements; reading and
            ' writing at offset 1 uses elements 1 to 22 and leaves element 0 unused.
            Dim bytFile(stream.Length) As Byte 'In diese Variable wird das alte, leere ZIP-Archiv eingelesen.
            stream.Read(bytFile, 1, FileLen(My.Application.Info.DirectoryPath & "\zip")) 'Das alte, leere ZIP-Archiv wird aus dem Programmverzeichnis eingelesen.
            streamNeu.Write(bytFile, 1, FileLen(My.Application.Info.DirectoryPath & "\zip")) 'Das neue, leere ZIP-Archiv wird geschrieben.
            stream.Close() 'Das alte, leere ZIP-Archiv wird geschlossen.
            streamNeu.Close() 'Das neue, leere ZIP-Archiv wird geschlossen.
        Else
            Cursor = Cursors.Arrow
            If Form3.lang.Text = "1" Then
                MsgBox("The ZIP archive could not be created.",
                       MsgBoxStyle.Critical,
                       "Create new ZIP archive")
            Else
                MsgBox("Das ZIP-Archiv konnte nicht erstellt werden.",
                       MsgBoxStyle.Critical,
                       "Neues ZIP-Archiv erstellen")
            End If
            Exit Sub
        End If
        Dim notExists As Integer = 0
        ' Because Resume Next hides any failure while the file is created, this existence check
        ' decides whether the user sees success or an error.
        If My.Computer.FileSystem.FileExists(Form3.locationLocal.Text & zipName) = False Then
            notExists = 1
        End If
        If notExists = 1 Then
            Cursor = Cursors.Arrow
            If Form3.lang.Text = "1" Then
                MsgBox("The ZIP archive could not be created.",
                       MsgBoxStyle.Critical,
                       "Create new ZIP archive")
            Else
                MsgBox("Das ZIP-Archiv konnte nicht erstellt werden.",
                       MsgBoxStyle.Critical,
                       "Neues ZIP-Archiv erstellen")
            End If
        Else
            ' The local list is reloaded, and the new archive is scrolled into view and selected
            ' by matching its full file name.
            EinlesenLokal()
            For i = 0 To ListView1.Items.Count - 1
                If ListView1.Items(i).Text = zipName Then
                    ListView1.EnsureVisible(i)
                    ListView1.Items(i).Selected = True
                    Exit For
                End If
            Next
            Cursor = Cursors.Arrow
        End If
    End Sub

    Private Sub KopierenToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles KopierenToolStripMenuItem2.Click
        On Error Resume Next
        KopierenToolStripMenuItem_Click(Me, e)
    End Sub
    Private Sub LöschenToolStripMenuItem3_Click(sender As Object, e As EventArgs) Handles LöschenToolStripMenuItem3.Click
        On Error Resume Next
        LöschenToolStripMenuItem_Click(Me, e)
    End Sub

    Private Sub ÖffnenMitToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ÖffnenMitToolStripMenuItem.Click
        On Error Resume Next
        If ListView1.SelectedItems(0).Text = "" Then
            Exit Sub
        End If
        ' Folders are recognised by the text in the type column, SubItems(2), in either German or
        ' English, and Open With is not offered for them.
        If ListView1.SelectedItems(0).SubItems(2).Text = "Ordner" Or
            ListView1.SelectedItems(0).SubItems(2).Text = "Folder" Then
            Exit Sub
        End If
        Cursor = Cursors.WaitCursor
        ' The full local path of the item goes to the shell's OpenAs_RunDLL entry point, which
        ' shows the Windows Open With dialog.
        Shell("RUNDLL32.EXE shell32.dll,OpenAs_RunDLL " & Form3.locationLocal.Text & ListView1.SelectedItems(0).Text, AppWinStyle.NormalFocus)
        Cursor = Cursors.Arrow
    End Sub
    Private Sub ÖffnenUndParameterÜbergebenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ÖffnenUndParameterÜbergebenToolStripMenuItem.Click
        On Error Resume Next
        ' initform runs before the modal ShowDialog so that Form8 is prepared each time it opens.
        Form8.initform()
        Form8.ShowDialog()
    End Sub
    Private Sub ÖffnenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ÖffnenToolStripMenuItem.Click
        On Error Resume Next
        If ListView1.SelectedItems(0).Text = "" Then
            Exit Sub
        End If
        ' Only a single selection is acted on; with several items selected, nothing opens.
        If ListView1.SelectedItems.Count = 1 Then
            If ListView1.SelectedItems(0).SubItems(2).Text = "Ordner" Or
                ListView1.SelectedItems(0).SubItems(2).Text = "Folder" Then
                If ListView1.SelectedItems(0).Text = ".." Then
                    Übergeordnet()
                Else
                    ' The folder name and a trailing backslash are appended, so "C:\Data\" plus
                    ' "Photos" gives "C:\Data\Photos\", and later item names can be joined
                    ' straight on.
                    Form3.locationLocal.Text = Form3.locationLocal.Text & ListView1.SelectedItems(0).Text & "\"
                    EinlesenLokal()
                    Exit Sub
                End If
            End If
            Cursor = Cursors.WaitCursor
            ' The path is quoted so that spaces survive, and explorer opens it with its associated
            ' program.
            Shell("explorer " & Chr(34) & Form3.locationLocal.Text & ListView1.SelectedItems(0).Text & Chr(34), AppWinStyle.NormalFocus, False)
            Cursor = Cursors.Arrow
        End If
    End Sub

    Private Sub ContextMenuStrip1_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip1.Opening
        On Error Resume Next
        ' The simplified-selection entry and ToolStripMenuItem6 are shown only when
        ' Allow_Single_Selection is 1; by default they are hidden.
        If GetSetting("Operation Center x64 Platform", "Settings", "Allow_Single_Selection", 0) = 1 Then
            ToolStripMenuItem6.Visible = True
            VereinfachteAuswahlToolStripMenuItem.Visible = True
        Else
            ToolStripMenuItem6.Visible = False
            VereinfachteAuswahlToolStripMenuItem.Visible = False
        End If
        ÖffnenMitToolStripMenuItem.Enabled = False
        ÖffnenUndParameterÜbergebenToolStripMenuItem.Enabled = False
        ' Every item that depends on the selection is first reset to off, so a state from a
        ' previous opening does not leak into this one.
        EntpackenToolStripMenuItem.Visible = False
        TestenToolStripMenuItem.Visible = False

        ' With no items or several items selected, the menu still opens, but these items stay
        ' disabled or hidden.
        If ListView1.SelectedItems.Count = 0 Then
            Exit Sub
        End If
        If ListView1.SelectedItems.Count > 1 Then
            Exit Sub
        End If

        ' Open With is enabled only when the selected name does not resolve to an existing folder
        ' under the local location.
        If My.Computer.FileSystem.DirectoryExists(Form3.locationLocal.Text & ListView1.SelectedItems(0).Text) Then
        Else
            ÖffnenMitToolStripMenuItem.Enabled = True 'Öffnen mit...
        End If
        ' The extension test ignores case: "Setup.EXE" gives ".EXE", which LCase turns into
        ' ".exe".
        If LCase(Strings.Right(ListView1.SelectedItems(0).Text, 4)) = ".exe" Then
            ÖffnenUndParameterÜbergebenToolStripMenuItem.Enabled = True 'Öffnen und Parameter übergeben...
        End If
        If LCase(Strings.Right(ListView1.SelectedItems(0).Text, 4)) = ".zip" Then
            EntpackenToolStripMenuItem.Visible = True 'Entpacken...
            TestenToolStripMenuItem.Visible = True
        End If
        ' Each packer entry is split like the cloud entries: field 0 is a name ending, field 1 a
        ' folder, and field 2 a program file.
        Dim pack0() As String = (GetSetting("Operation Center x64 Platform", "Temporary", "packer0", "") & "|||||").Split("|")
        Dim pack1() As String = (GetSetting("Operation Center x64 Platform", "Temporary", "packer1", "") & "|||||").Split("|")
        ' For an entry ".abc|Packer|pack.exe", the item "x.ABC" matches its last four characters,
        ' and extraction is offered only if pack.exe exists under Packer in either fixed Program
        ' Files folder on C:.
        If LCase(Strings.Right(ListView1.SelectedItems(0).Text, Len(pack0(0)))) = LCase(pack0(0)) Then
            If IO.File.Exists("C:\Program Files\" & pack0(1) & "\" & pack0(2)) Or IO.File.Exists("C:\Program Files (x86)\" & pack0(1) & "\" & pack0(2)) Then
                EntpackenToolStripMenuItem.Visible = True 'Entpacken...
                TestenToolStripMenuItem.Visible = True
            End If
        End If
        If LCase(Strings.Right(ListView1.SelectedItems(0).Text, Len(pack1(0)))) = LCase(pack1(0)) Then
            If IO.File.Exists("C:\Program Files\" & pack1(1) & "\" & pack1(2)) Or IO.File.Exists("C:\Program Files (x86)\" & pack1(1) & "\" & pack1(2)) Then
                EntpackenToolStripMenuItem.Visible = True 'Entpacken...
                TestenToolStripMenuItem.Visible = True
            End If
        End If
    End Sub
End Class
