' Event handlers on the main form that launch helper programs, web pages and Windows shell
' commands, and that drive the window's fade-in, header dragging and menu-bar reveal. Most
' handlers read shared state from other forms: Form2.Fenster says which of the two file panes is
' active ("2" selects ListView2 and Form2.Location_b, anything else selects ListView1 and
' Form2.Location), and Form2.lang picks English ("1") or German texts. Several handlers do not
' start a process themselves; they put a command line into the shared execStr field and enable
' Timer3. Settings are read and written through GetSetting/SaveSetting under one application key,
' and nearly every handler uses On Error Resume Next.
Imports System.Net.Sockets
Imports System.IO
Imports System.Windows.Forms.Form
Imports Microsoft.Win32
Imports System.Drawing.Printing
Imports System.Security.Cryptography

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub ToolStripButton15_MouseLeave(sender As Object, e As EventArgs) Handles ToolStripButton15.MouseLeave
        On Error Resume Next

        ' The leading space makes InStr return at least 2 on a match, so the > 0 test works even
        ' if the name starts with "Windows 11".
        If InStr(" " & My.Computer.Info.OSFullName, "Windows 11") > 0 And Form64.isOn.Text = "0" Then
            ' Design falls back to "Dunkelgrau" when unset, so a fresh install counts as one of
            ' the four dark designs that need white button text on leave.
            If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Dunkelgrau" Or GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Blau" Or GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Schwarz" Or GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Dunkelblau" Then

                ToolStripButton15.ForeColor = Color.White
            End If
        End If

    End Sub

    ''' <summary>
    ''' Fade-in for the main window, one step per tick. mft counts the ticks and opacity is mft /
    ''' 10, so the third tick gives 0.3.
    ''' </summary>
    Private Sub Timer35_Tick(sender As Object, e As EventArgs) Handles Timer35.Tick
        On Error Resume Next
        mft = mft + 1
        ' At the tenth tick the window is fully shown. If the transparency option is on, it stays
        ' at 0.99 instead of 1.0, which keeps a small amount of translucency.
        If mft = 10 Then
            If GetSetting("Operation Center x64 Platform", "Settings", "Main_Windows_transparent", 0) = 1 Then
                Me.Opacity = 0.99
            Else
                Me.Opacity = mft / 10
            End If
        Else
            Me.Opacity = mft / 10
        End If

        ' The timer stops itself once mft reaches 10, so the fade runs only once per enable.
        If mft = 10 Then Timer35.Enabled = False
    End Sub

    Private Sub Jahreszahl_MouseDown(sender As Object, e As MouseEventArgs) Handles Jahreszahl.MouseDown
        On Error Resume Next

        If e.Button <> MouseButtons.Left Then
            Exit Sub
        End If

        ' Clicking the year display opens the calendar only when the Show_Year setting is
        ' non-zero.
        If GetSetting("Operation Center x64 Platform", "Settings", "Show_Year", 0) = 0 Then
            Exit Sub
        End If
        Cursor = Cursors.WaitCursor
        checkHideMenu()
        ' The calendar is not started here. The command is stored in execStr and Timer3 is
        ' enabled, as the IP-lookup and network-drive handlers below also do.
        execStr = My.Application.Info.DirectoryPath & "\OC-all-CPUs-Ext.exe /calendar"

        Timer3.Enabled = True
    End Sub

    ''' <summary>
    ''' Refresh for the active pane. It focuses that pane's list first and then reuses the main
    ''' refresh handler.
    ''' </summary>
    Private Sub NeuEinlesenToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles NeuEinlesenToolStripMenuItem1.Click
        On Error Resume Next
        If Form2.Fenster.Text = "1" Then
            ListView1.Focus()
            Form2.Fenster.Text = "1"
        Else
            ListView2.Focus()
            Form2.Fenster.Text = "2"
        End If

        NeuEinlesenToolStripMenuItem_Click(Me, e)
    End Sub

    Private Sub Label5_MouseDown1(sender As Object, e As MouseEventArgs) Handles Label5.MouseDown
        On Error Resume Next
        ListView3.Focus()
    End Sub

    Private Sub Label6_MouseDown1(sender As Object, e As MouseEventArgs) Handles Label6.MouseDown
        On Error Resume Next
        ListView4.Focus()
    End Sub

    Private Sub Label7_MouseDown1(sender As Object, e As MouseEventArgs) Handles Label7.MouseDown
        On Error Resume Next
        TextBox2.Focus()
    End Sub

    ''' <summary>
    ''' One-shot timer that opens Quickview for the first selected item of the active pane. The
    ''' directory text is joined directly to the item name, so it is expected to end with a path
    ''' separator.
    ''' </summary>
    Private Sub Timer37_Tick(sender As Object, e As EventArgs) Handles Timer37.Tick
        On Error Resume Next
        Timer37.Enabled = False
        If Form2.Fenster.Text = "2" Then
            Dim strLocation_b As String
            strLocation_b = Form2.Location_b.Text & ListView2.SelectedItems.Item(0).Text
            Quickview(strLocation_b, 0)
        Else
            Dim strLocation As String
            strLocation = Form2.Location.Text & ListView1.SelectedItems.Item(0).Text
            Quickview(strLocation, 0)
        End If
    End Sub

    ''' <summary>
    ''' One-shot timer. Restarting through a tick lets the event that enabled it finish before
    ''' restartApp runs.
    ''' </summary>
    Private Sub Timer38_Tick(sender As Object, e As EventArgs) Handles Timer38.Tick
        On Error Resume Next
        Timer38.Enabled = False
        restartApp()
    End Sub

    Private Sub IPAdresseUndStandortErmittelnToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles IPAdresseUndStandortErmittelnToolStripMenuItem.Click
        On Error Resume Next

        ' A Longer_Timeout value of 9 is how this code detects that internet access is switched
        ' off, as the message shown says. In that case no page is opened.
        If GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 0) = 9 Then
            If Form2.lang.Text = "1" Then 'English
                MsgBox("The software´s internal access to the Internet is disabled at the moment. You can re-enable it under ""Extras - Options - Internet Access"".", MsgBoxStyle.Information, "Determine IP Address and Location")
            Else
                MsgBox("Der programminterne Internet-Zugriff ist zurzeit deaktiviert. Unter ""Extras - Optionen - Internet-Zugriff"" können Sie ihn wieder aktivieren.", MsgBoxStyle.Information, "IP-Adresse und Standort ermitteln")
            End If

            Exit Sub
        End If

        Cursor = Cursors.WaitCursor
        checkHideMenu()
        If Form2.lang.Text = "1" Then 'English
            ' The location page is opened through explorer.exe with a quoted URL. The English
            ' variant adds a lang query parameter.
            execStr = "explorer.exe " & Chr(34) & "https://www.vendor.example/app/location/?lang=en" & Chr(34)
        Else
            execStr = "explorer.exe " & Chr(34) & "https://www.vendor.example/app/location/" & Chr(34)
        End If


        Timer3.Enabled = True
    End Sub

    Private Sub FTPToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FTPToolStripMenuItem.Click
        On Error Resume Next
        Cursor = Cursors.WaitCursor
        checkHideMenu()

        ' An empty Individual_FTP setting, or one that names a missing file, falls through to the
        ' built-in JALMETEC.exe.
        If GetSetting("Operation Center x64 Platform", "Settings", "Individual_FTP", "") = "" Then
        ElseIf My.Computer.FileSystem.FileExists(GetSetting("Operation Center x64 Platform", "Settings", "Individual_FTP", "")) Then
            ' The configured path is passed to Shell as the whole command line, and the handler
            ' returns without touching LastDirectory_FTP.
            Shell(GetSetting("Operation Center x64 Platform", "Settings", "Individual_FTP", ""), AppWinStyle.NormalFocus)
            Cursor = Cursors.Arrow
            Exit Sub
        End If

        ' The active pane's directory is stored under LastDirectory_FTP before JALMETEC.exe starts.
        If Form2.Fenster.Text = "2" Then
            SaveSetting("Operation Center x64 Platform", "Settings", "LastDirectory_FTP", Form2.Location_b.Text)
        Else
            SaveSetting("Operation Center x64 Platform", "Settings", "LastDirectory_FTP", Form2.Location.Text)
        End If
        ' The bundled program is started from the application directory after the setting above
        ' has been stored.
        Shell(My.Application.Info.DirectoryPath & "\JALMETEC.exe", AppWinStyle.NormalFocus)
        Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' The download manager, website downloader and tips handlers all start the same helper
    ''' executable with a different switch and return at once without waiting.
    ''' </summary>
    Private Sub DownloadManagerToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DownloadManagerToolStripMenuItem.Click
        On Error Resume Next
        checkHideMenu()
        Cursor = Cursors.WaitCursor
        Shell(My.Application.Info.DirectoryPath & "\OC-all-CPUs-Ext.exe /download", AppWinStyle.NormalFocus)
        Cursor = Cursors.Arrow
    End Sub

    Private Sub WebsiteHerunterladenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles WebsiteHerunterladenToolStripMenuItem.Click
        On Error Resume Next
        checkHideMenu()
        Cursor = Cursors.WaitCursor
        Shell(My.Application.Info.DirectoryPath & "\OC-all-CPUs-Ext.exe /website", AppWinStyle.NormalFocus)
        Cursor = Cursors.Arrow
    End Sub

    Private Sub NetzlaufwerkVerbindenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NetzlaufwerkVerbindenToolStripMenuItem.Click
        On Error Resume Next
        Cursor = Cursors.WaitCursor
        checkHideMenu()
        ' This asks the Windows shell for its "map network drive" dialog, deferred through execStr
        ' and Timer3 like the other shell launches.
        execStr = "RUNDLL32.EXE Shell32,SHHelpShortcuts_RunDLL Connect"
        Timer3.Enabled = True
    End Sub

    Private Sub DateiAusZwischenablageToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DateiAusZwischenablageToolStripMenuItem.Click
        On Error Resume Next
        checkHideMenu()
        NeuAusZwischenablage()
    End Sub

    ''' <summary>
    ''' Saves the clipboard as a new file in the active pane's directory, then re-reads the listing
    ''' and selects the new file. Image data wins over text. Text that starts with "{\rtf" is saved
    ''' as .rtf and all other text as .txt.
    ''' </summary>
    Public Sub NeuAusZwischenablage()
        On Error Resume Next

        ' With neither text nor an image on the clipboard, the user is told so and nothing is
        ' created.
        If Clipboard.ContainsText = False And Clipboard.ContainsImage = False Then
            If Form2.lang.Text = "1" Then 'English
                MsgBox("The clipboard does not contain text or image data.", MsgBoxStyle.Critical, "New File from Clipboard")
            Else
                MsgBox("Die Zwischenablage enthält keine Text- oder Bilddaten.", MsgBoxStyle.Critical, "Neue Datei aus Zwischenablage")
                Exit Sub
            End If
            Exit Sub
        End If

        Cursor = Cursors.WaitCursor
        Dim strLocation As String

        If Form2.Fenster.Text = "2" Then
            strLocation = Form2.Location_b.Text
        Else
            strLocation = Form2.Location.Text
        End If

        Dim strNeueDatei As String
        strNeueDatei = "Neu aus Zwischenablage"

        If Form2.lang.Text = "1" Then  'englisch
            strNeueDatei = "New from Clipboard"
        End If

        Dim lngN1 As Integer
        Dim lngN2 As Integer
        Dim lngN3 As Integer
        ' FileLen raises an error for a missing file, and On Error Resume Next then skips the
        ' assignment. A value left at -1 therefore means "no such file".
        lngN1 = -1
        lngN2 = -1
        lngN3 = -1
        lngN1 = FileLen(strLocation & strNeueDatei & ".txt")
        lngN2 = FileLen(strLocation & strNeueDatei & ".png")
        lngN3 = FileLen(strLocation & strNeueDatei & ".rtf")

        ' The base name is used only if none of the .txt, .png and .rtf variants exists. This
        ' keeps one name free across all three extensions, whatever type ends up being written.
        If lngN1 = -1 And lngN2 = -1 And lngN3 = -1 Then
        Else
            Dim i As Integer
            ' Numbered names are tried from 2 upward. Str(2) returns " 2" with a leading space,
            ' which Right(..., Len - 1) strips, giving "New from Clipboard (2)". The first number
            ' with all three extensions free is used.
            For i = 2 To 99999
                strNeueDatei = "Neu aus Zwischenablage"

                If Form2.lang.Text = "1" Then  'englisch
                    strNeueDatei = "New from Clipboard"
                End If
                lngN1 = -1
                lngN2 = -1
                lngN3 = -1
                lngN1 = FileLen(strLocation & strNeueDatei & " (" & Strings.Right(Str(i), Len(Str(i)) - 1) & ").txt")
                lngN2 = FileLen(strLocation & strNeueDatei & " (" & Strings.Right(Str(i), Len(Str(i)) - 1) & ").png")
                lngN3 = FileLen(strLocation & strNeueDatei & " (" & Strings.Right(Str(i), Len(Str(i)) - 1) & ").rtf")
                If lngN1 = -1 And lngN2 = -1 And lngN3 = -1 Then
                    strNeueDatei = strNeueDatei & " (" & Strings.Right(Str(i), Len(Str(i)) - 1) & ")"
                    Exit For
                End If
            Next
            ' A For loop that runs to completion leaves i one past its upper bound, so 100000
            ' means every number from 2 to 99999 was taken.
            If i = 100000 Then
                Cursor = Cursors.Arrow
                If Form2.lang.Text = "1" Then 'English
                    MsgBox("The file could not be created.", MsgBoxStyle.Critical, "New File from Clipboard")
                Else
                    MsgBox("Die Datei konnte nicht erstellt werden.", MsgBoxStyle.Critical, "Neue Datei aus Zwischenablage")
                End If

                Exit Sub
            End If
        End If
        Dim Fehler As Integer
        Fehler = 0
        If Clipboard.ContainsImage = True Then
            ' Err is cleared before each write so that Err.Number afterwards reflects only this
            ' save.
            Err.Clear()
            strNeueDatei = strNeueDatei & ".png"
            Clipboard.GetImage().Save(strLocation & strNeueDatei, System.Drawing.Imaging.ImageFormat.Png)
            If Err.Number > 0 Then Fehler = 1
        Else
            ' An empty text clipboard ends the method quietly with no file and no message.
            If Clipboard.GetText.ToString = "" Then
                Cursor = Cursors.Arrow
                Exit Sub
            Else
                Err.Clear()
                If Strings.Left(Clipboard.GetText.ToString, 5) = "{\rtf" Then
                    strNeueDatei = strNeueDatei & ".rtf"
                Else
                    strNeueDatei = strNeueDatei & ".txt"
                End If
                ' File number 1 is opened for output and closed straight after the write.
                ' PrintLine writes the clipboard text followed by a line break.
                FileOpen(1, strLocation & strNeueDatei, OpenMode.Output)
                PrintLine(1, Clipboard.GetText.ToString)
                FileClose(1)
                If Err.Number > 0 Then Fehler = 1
            End If
        End If

        ' A missing file counts as a failure even when no error was raised.
        If Not System.IO.File.Exists(strLocation & strNeueDatei) Or Fehler = 1 Then
            Cursor = Cursors.Arrow
            If Form2.lang.Text = "1" Then 'English
                MsgBox("An error occurred while creating the file.", MsgBoxStyle.Critical, "New File from Clipboard")
            Else
                MsgBox("Beim Erstellen der Datei trat ein Fehler auf.", MsgBoxStyle.Critical, "Neue Datei aus Zwischenablage")
            End If
            Exit Sub
        End If
        ' The listing is re-read so the new file appears. Its exact name, extension included, is
        ' then searched for in the active pane's list to scroll to it and select it.
        EinlesenLokal()

        If Form2.Fenster.Text = "2" Then
            For i As Integer = 0 To ListView2.Items.Count - 1
                If ListView2.Items.Item(i).Text = strNeueDatei Then
                    ListView2.EnsureVisible(i)
                    ListView2.Items.Item(i).Selected = True
                    Exit For
                End If
            Next
        Else
            For i As Integer = 0 To ListView1.Items.Count - 1
                If ListView1.Items.Item(i).Text = strNeueDatei Then
                    ListView1.EnsureVisible(i)
                    ListView1.Items.Item(i).Selected = True
                    Exit For
                End If
            Next
        End If
        Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Creates an empty newlink.tmp in the active directory and hands it to the Windows shortcut
    ''' wizard (appwiz.cpl NewLinkHere), which works on that placeholder file.
    ''' </summary>
    Public Sub NeueVerknüpfung()
        On Error Resume Next
        Cursor = Cursors.WaitCursor
        If Form2.Fenster.Text = "2" Then
            FileOpen(1, Form2.Location_b.Text & "newlink.tmp", OpenMode.Output)
            FileClose(1)
            Shell("rundll32.exe appwiz.cpl,NewLinkHere " & Form2.Location_b.Text & "newlink.tmp", AppWinStyle.NormalFocus)
        Else
            FileOpen(1, Form2.Location.Text & "newlink.tmp", OpenMode.Output)
            FileClose(1)
            Shell("rundll32.exe appwiz.cpl,NewLinkHere " & Form2.Location.Text & "newlink.tmp", AppWinStyle.NormalFocus)
        End If
        Cursor = Cursors.Arrow
    End Sub

    Private Sub VerknüpfungToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VerknüpfungToolStripMenuItem.Click
        On Error Resume Next
        checkHideMenu()
        NeueVerknüpfung()
    End Sub

    Private Sub ToolStripButton43_MouseDown(sender As Object, e As MouseEventArgs) Handles ToolStripButton43.MouseDown
        On Error Resume Next
        If e.Button <> MouseButtons.Left Then Exit Sub

        ' The active pane is read before hideMenus runs. Focus is then returned to that pane's
        ' list so the rename acts on the pane that was active when the button was pressed.
        Dim strFenster As String = Form2.Fenster.Text
        hideMenus()

        'rename dialog
        If strFenster = "2" Then
            ListView2.Focus()
        Else
            ListView1.Focus()
        End If
        Umbenennen()
    End Sub

    Private Sub ToolStripButton44_MouseDown(sender As Object, e As MouseEventArgs) Handles ToolStripButton44.MouseDown
        On Error Resume Next

        If e.Button <> MouseButtons.Left Then Exit Sub

        ' As with the rename button, the pane is captured first and its list focused before the
        ' new-folder handler runs.
        Dim strFenster As String = Form2.Fenster.Text
        hideMenus()

        'Neuer Ordner
        If strFenster = "2" Then
            ListView2.Focus()
        Else
            ListView1.Focus()
        End If
        OrdnerToolStripMenuItem_Click(Me, e)
    End Sub

    ''' <summary>
    ''' Entering the file lists, the pane containers, the two panels or the right container is
    ''' treated as leaving the toolbar, so they all call its MouseLeave handler.
    ''' </summary>
    Private Sub ListView2_MouseEnter(sender As Object, e As EventArgs) Handles ListView2.MouseEnter
        On Error Resume Next

        ToolStrip1_MouseLeave(Me, e)
    End Sub

    Private Sub ListView1_MouseEnter(sender As Object, e As EventArgs) Handles ListView1.MouseEnter
        On Error Resume Next

        ToolStrip1_MouseLeave(Me, e)
    End Sub

    Private Sub Dateifenster2_MouseEnter(sender As Object, e As EventArgs) Handles Dateifenster2.MouseEnter
        On Error Resume Next

        ToolStrip1_MouseLeave(Me, e)
    End Sub

    Private Sub Dateifenster1_MouseEnter(sender As Object, e As EventArgs) Handles Dateifenster1.MouseEnter
        On Error Resume Next

        ToolStrip1_MouseLeave(Me, e)
    End Sub

    Private Sub Panel15_MouseEnter(sender As Object, e As EventArgs) Handles Panel15.MouseEnter
        On Error Resume Next

        ToolStrip1_MouseLeave(Me, e)
    End Sub

    Private Sub Panel14_MouseEnter(sender As Object, e As EventArgs) Handles Panel14.MouseEnter
        On Error Resume Next

        ToolStrip1_MouseLeave(Me, e)
    End Sub

    Private Sub rightContainer_MouseEnter(sender As Object, e As EventArgs) Handles rightContainer.MouseEnter
        On Error Resume Next

        ToolStrip1_MouseLeave(Me, e)
    End Sub

    ''' <summary>
    ''' Hovering the toolbar text box switches from Timer14 to Timer13.
    ''' </summary>
    Private Sub ToolStripTextBox1_MouseEnter(sender As Object, e As EventArgs) Handles ToolStripTextBox1.MouseEnter
        On Error Resume Next
        Timer14.Enabled = False
        Timer13.Enabled = True
    End Sub

    Private Sub VerknüpfungToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles VerknüpfungToolStripMenuItem1.Click
        On Error Resume Next
        NeueVerknüpfung()
    End Sub

    Private Sub DateiAusZwischenablageToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles DateiAusZwischenablageToolStripMenuItem1.Click
        On Error Resume Next
        NeuAusZwischenablage()
    End Sub

    Private Sub BildschirmAufStandbySchaltenToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles BildschirmAufStandbySchaltenToolStripMenuItem1.Click
        On Error Resume Next
        BildschirmAufStandbySchaltenToolStripMenuItem_Click(Me, e)
    End Sub

    Private Sub ArbeitsstationsperrenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ArbeitsstationsperrenToolStripMenuItem.Click

        On Error Resume Next
        Cursor = Cursors.WaitCursor
        ' LockWorkStation is called through rundll32, and vbHide keeps the helper process from
        ' showing a window.
        Shell("rundll32.exe user32.dll,LockWorkStation", vbHide)
        Cursor = Cursors.Arrow
    End Sub

    Private Sub NeuStartenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NeuStartenToolStripMenuItem.Click
        On Error Resume Next
        Cursor = Cursors.WaitCursor
        ' /r with /t 0 restarts Windows at once, with no countdown and no further prompt from this
        ' code.
        Shell("shutdown /r /t 0", vbHide)
        Cursor = Cursors.Arrow
    End Sub

    Private Sub HerunterfahrenToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles HerunterfahrenToolStripMenuItem1.Click
        On Error Resume Next
        Cursor = Cursors.WaitCursor
        ' /s with /t 0 shuts Windows down at once, in the same way as the restart item.
        Shell("shutdown /s /t 0", vbHide)
        Cursor = Cursors.Arrow
    End Sub

    Private Sub dekorPanelTop_DoubleClick(sender As Object, e As EventArgs) Handles dekorPanelTop.DoubleClick
        On Error Resume Next
        Label2_DoubleClick(Me, e)
    End Sub

    Private Sub dekorPanelTop_MouseLeave(sender As Object, e As EventArgs) Handles dekorPanelTop.MouseLeave
        On Error Resume Next
        showMenuBar_MouseLeave(Me, e)
    End Sub

    ''' <summary>
    ''' Starts a drag of the window from the decorative top panel by recording the press point in
    ''' oldX2/oldY2.
    ''' </summary>
    Private Sub dekorPanelTop_MouseDown(sender As Object, e As MouseEventArgs) Handles dekorPanelTop.MouseDown
        On Error Resume Next
        ' While Quickview is on the second screen and Form23.Timer2 is running, the press point is
        ' set to -99/-99. MouseMove treats that pair as "no drag", so the window cannot be moved
        ' at that time.
        If quickviewOn2ndScreen = 1 Then
            If Form23.Timer2.Enabled Then
                oldX2 = -99
                oldY2 = -99
                Exit Sub
            End If
        End If
        If e.Button = MouseButtons.Left Then
            oldX2 = e.X
            oldY2 = e.Y
            ' A press in the lower half of the header also opens the menu bar. With a 40-pixel
            ' header, that means Y greater than 20.
            If e.Y > Header.Height / 2 Then
                showMenuBar_MouseDown(Me, e)
                showMenuBar_MouseLeave(Me, e)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Moves the window while the left button is held and opens or closes the menu bar depending on
    ''' which half of the header the pointer is in.
    ''' </summary>
    Private Sub dekorPanelTop_MouseMove(sender As Object, e As MouseEventArgs) Handles dekorPanelTop.MouseMove
        On Error Resume Next

        If quickviewOn2ndScreen = 1 Then
            If Form23.Timer2.Enabled Then
                Exit Sub
            End If
        End If

        If oldX2 = -99 And oldY2 = -99 Then Exit Sub

        ' A maximized window is not dragged, but the menu-bar hover logic below still runs.
        If isMaximized = 1 Then
        ElseIf e.Button = MouseButtons.Left Then
            ' The panel moves with the form, so e.X and e.Y stay relative to the original press
            ' point. Pressed at X 100 and now at X 130, the form moves 30 pixels right.
            Me.Left = Me.Left + (e.X - oldX2)
            Me.Top = Me.Top + (e.Y - oldY2)
        End If

        If e.Y > Header.Height / 2 Then
            showMenuBar_MouseEnter(Me, e)
        Else
            showMenuBar_MouseLeave(Me, e)
        End If
    End Sub

    Private Sub dekorPanelTop_MouseUp(sender As Object, e As MouseEventArgs) Handles dekorPanelTop.MouseUp
        On Error Resume Next
        Mover_T_MouseUp(Me, e)
    End Sub
    ''' <summary>
    ''' A left click opens the bookmarks/applications bar in its small form and stores
    ''' Left_Bar_Small = 1 so the choice is kept.
    ''' </summary>
    Public Sub PictureBox13_MouseDown(sender As Object, e As MouseEventArgs) Handles PictureBox13.MouseDown
        On Error Resume Next
        If e.Button = MouseButtons.Left Then

            ' Disabling and then re-enabling Timer19 restarts its interval from zero rather than
            ' leaving an earlier countdown running.
            Timer19.Enabled = False
            Timer19.Enabled = True
            LesezeichenAnwendungenToolStripMenuItem_Click(Me, e)
            leftBarOpener.Visible = True
            SaveSetting("Operation Center x64 Platform", "Settings", "Left_Bar_Small", CStr(1))
        End If
    End Sub


    Private Sub leftBarOpener0_MouseDown(sender As Object, e As MouseEventArgs) Handles leftBarOpener0.MouseDown
        On Error Resume Next
        If e.Button = MouseButtons.Left Then
            LesezeichenAnwendungenToolStripMenuItem_Click(Me, e)
        End If
    End Sub

    ''' <summary>
    ''' The second opener control forwards to the first, so both behave the same.
    ''' </summary>
    Private Sub leftBarOpener0b_MouseDown(sender As Object, e As MouseEventArgs) Handles leftBarOpener0b.MouseDown
        On Error Resume Next
        leftBarOpener0_MouseDown(Me, e)
    End Sub

    Private Sub TippsTricksToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TippsTricksToolStripMenuItem.Click
        On Error Resume Next
        Cursor = Cursors.WaitCursor
        checkHideMenu()
        Shell(My.Application.Info.DirectoryPath & "\OC-all-CPUs-Ext.exe /tips", AppWinStyle.NormalFocus)
        Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Shows the classic menu bar unless it is already shown permanently or the window is in
    ''' full-screen mode.
    ''' </summary>
    Private Sub MenüToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MenüToolStripMenuItem.Click
        On Error Resume Next
        If GetSetting("Operation Center x64 Platform", "Settings", "Show_Menu_always", 0) = 1 And MenuStrip0.Visible = True Then
            Exit Sub
        End If
        If GanzerBildschirmToolStripMenuItem.Checked = False Then
            If MenuStrip0.Visible = False Then
                Dim lngStart As Integer
                ' Showing the menu bar can change the form's width, so the width is saved first
                ' and restored afterwards.
                lngStart = Me.Width
                hideMenus()
                MenuStrip0.Visible = True

                ' Each SendToBack moves that control behind all others, so the order of the calls
                ' fixes the final stacking, with Mover_R ending at the very back. For docked
                ' controls, that order decides which one is laid out first.
                MenuStrip0.SendToBack()
                Header.SendToBack()
                Mover_T.SendToBack()
                Mover_L.SendToBack()
                Mover_R.SendToBack()
                Me.Width = lngStart
            End If
        End If
    End Sub

    Private Sub TastenbelegungToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles TastenbelegungToolStripMenuItem2.Click
        On Error Resume Next
        Cursor = Cursors.WaitCursor
        ' The key-assignment help is another switch of the same helper executable.
        Shell(My.Application.Info.DirectoryPath & "\OC-all-CPUs-Ext.exe /help86", AppWinStyle.NormalFocus)
        Cursor = Cursors.Arrow
    End Sub

End Class
