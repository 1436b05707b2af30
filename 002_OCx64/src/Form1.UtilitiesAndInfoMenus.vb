' Handlers for the main window's utility, print, help and navigation menus. Most of them hand work
' to another form, to a helper executable in the application directory started with a command-line
' switch, or to the shell. The active pane is chosen by the text of Form2.Fenster: "2" means the
' right pane (ListView2, Location_b), and anything else means the left pane (ListView1, Location).
' Form2 also holds the language flag, where "1" selects English text, and the working directory
' for temporary files. Nearly every handler starts with On Error Resume Next, so a failing step is
' skipped and the rest still runs.
Imports System.ComponentModel
Imports Microsoft.Win32
Imports System.Runtime.InteropServices
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Checks that the active pane has a real selection and that its drive is writable, then opens
    ''' the Form45 dialog modally. Form45 carries out the duplication itself.
    ''' </summary>
    Sub Duplizieren()
        On Error Resume Next
        ' The pane marker is copied into Fenster_Copy before any early exit, so the copy is
        ' updated even when nothing is duplicated.
        Form2.Fenster_Copy.Text = Form2.Fenster.Text
        If Form2.Fenster.Text = "2" Then
            If ListView2.SelectedItems.Count = 0 Then Exit Sub
            ' A lone ".." row is the parent-directory entry, so there is nothing to duplicate. And
            ' evaluates both operands, but the count check above guarantees that SelectedItems(0)
            ' exists here.
            If (ListView2.SelectedItems.Count = 1 And ListView2.SelectedItems(0).Text = "..") Then Exit Sub
        Else
            If ListView1.SelectedItems.Count = 0 Then Exit Sub
            If (ListView1.SelectedItems.Count = 1 And ListView1.SelectedItems(0).Text = "..") Then Exit Sub
        End If
        Dim Laufwerk As String
        If Form2.Fenster.Text = "2" Then Laufwerk = Form2.Location_b.Text Else Laufwerk = Form2.Location.Text
        ' Only the drive prefix is passed, for example "D:" from "D:\Data". The result comes back
        ' through Form2.isOptical, which is read on the next line.
        checkIfOptical(Strings.Left(Laufwerk, 2))
        If Form2.isOptical.Text = "1" Then
            If Form2.lang.Text = "1" Then
                MsgBox("The selected drive is read-only.", MsgBoxStyle.Critical, "Duplicate")
            Else
                MsgBox("Das ausgewählte Laufwerk kann nicht beschrieben werden.", MsgBoxStyle.Critical, "Duplizieren")
            End If
        Else
            ' Only the English case overrides Form45's captions; otherwise the form keeps the
            ' captions it already has.
            If Form2.lang.Text = "1" Then
                Form45.Text = "Duplicate"
                Form45.Label1.Text = "Duplicating is being prepared..."
                Form45.Button2.Text = "Cancel"
            End If
            ' The icon is set before initForm and ShowDialog, so it is in place when the dialog
            ' prepares and opens.
            Form45.PictureBox1.Image = Form2.copySym.Image
            Form45.initForm()
            Form45.ShowDialog()
        End If
    End Sub

    Private Sub DatenrettungToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DatenrettungToolStripMenuItem.Click
        On Error Resume Next
        checkHideMenu()
        Me.Cursor = Cursors.WaitCursor
        ' Shell returns as soon as the helper process has started, so the wait cursor only covers
        ' the launch and not the helper's work.
        Shell(My.Application.Info.DirectoryPath & "\OC-all-CPUs-Ext.exe /datenrettung", vbNormalFocus)
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub DatenmengenUmrechnenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DatenmengenUmrechnenToolStripMenuItem.Click
        On Error Resume Next
        checkHideMenu()
        ' initForm is called before each ShowDialog so the converter form is reset every time it
        ' is opened.
        Form53.initForm()
        Form53.ShowDialog()
    End Sub

    Private Sub AudioAufzeichnenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AudioAufzeichnenToolStripMenuItem.Click
        On Error Resume Next
        checkHideMenu()
        Me.Cursor = Cursors.WaitCursor
        ' Same launch pattern as data recovery, with a different switch selecting the helper's
        ' function.
        Shell(My.Application.Info.DirectoryPath & "\OC-all-CPUs-Ext.exe /audiorec", vbNormalFocus)
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub ScreenCaptureToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ScreenCaptureToolStripMenuItem.Click
        On Error Resume Next
        checkHideMenu()
        Me.Cursor = Cursors.WaitCursor
        Shell(My.Application.Info.DirectoryPath & "\OC-all-CPUs-Ext.exe /capture", vbNormalFocus)
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub ProgrammDeinstallierenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ProgrammDeinstallierenToolStripMenuItem.Click
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor
        checkHideMenu()
        ' The settings page is opened by writing a one-line batch file into the working directory
        ' and running it hidden. OpenMode.Output overwrites any earlier copy of the file. File
        ' number 1 is fixed here, so it must not already be open when this runs.
        FileOpen(1, Form2.WorkDir.Text & "~runsettings.bat", OpenMode.Output)
        PrintLine(1, "@start ms-settings:appsfeatures")
        FileClose(1)
        Shell(Form2.WorkDir.Text & "~runsettings.bat", vbHide)
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub SystemsteuerungToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SystemsteuerungToolStripMenuItem.Click
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor
        checkHideMenu()
        ' Same batch-file approach as the uninstall entry, but with no page after the scheme, so
        ' the settings home opens.
        FileOpen(1, Form2.WorkDir.Text & "~runsettings.bat", OpenMode.Output)
        PrintLine(1, "@start ms-settings:")
        FileClose(1)
        Shell(Form2.WorkDir.Text & "~runsettings.bat", vbHide)
        Me.Cursor = Cursors.Arrow
    End Sub

    Sub DateiMitEditorToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DateiMitEditorToolStripMenuItem.Click
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor
        checkHideMenu()
        Shell(My.Application.Info.DirectoryPath & "\OCEdit.exe", vbNormalFocus)
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub DateiinhaltToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DateiinhaltToolStripMenuItem.Click
        On Error Resume Next
        Drucken()
    End Sub

    ''' <summary>
    ''' Builds a fixed-width text listing of the active pane and saves it as RTF in the working
    ''' directory. It then starts the helper with the /services switch to handle the printing.
    ''' </summary>
    Private Sub DateilisteToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DateilisteToolStripMenuItem.Click
        On Error Resume Next
        checkHideMenu()
        ' The description column counts as shown only when column 4 is wider than 1 pixel.
        ' formatNeeded then adds that column to the header and rows and triggers the landscape
        ' hint.
        Dim formatNeeded As Integer = 0
        If Form2.Fenster.Text = "2" Then
            If ListView2.Columns(4).Width > 1 Then formatNeeded = 1
        Else
            If ListView1.Columns(4).Width > 1 Then formatNeeded = 1
        End If

        Dim headerString As String
        If Form2.Fenster.Text = "2" Then
            headerString = " " & HeaderTitle2.Text & vbCrLf & vbCrLf
        Else
            headerString = " " & HeaderTitle1.Text & vbCrLf & vbCrLf
        End If

        If Form2.lang.Text = "1" Then
            If formatNeeded = 1 Then
                headerString = headerString & " Name                                      Size  Type                 Last modified     Description" & vbCrLf & vbCrLf
            Else
                headerString = headerString & " Name                                      Size  Type                 Last modified" & vbCrLf & vbCrLf
            End If
        Else
            If formatNeeded = 1 Then
                headerString = headerString & " Name                                     Größe  Typ                  Zuletzt geändert  Beschreibung" & vbCrLf & vbCrLf
            Else
                headerString = headerString & " Name                                     Größe  Typ                  Zuletzt geändert" & vbCrLf & vbCrLf
            End If
        End If

        If Form2.Fenster.Text = "2" Then
            ' List view shows only names, so the header built above is replaced by a name-only
            ' one.
            If ListView2.View = View.List Then
                headerString = " " & HeaderTitle2.Text & vbCrLf & vbCrLf
                headerString = headerString & " Name" & vbCrLf & vbCrLf
            End If
        Else
            If ListView1.View = View.List Then
                headerString = " " & HeaderTitle1.Text & vbCrLf & vbCrLf
                headerString = headerString & " Name" & vbCrLf & vbCrLf
            End If
        End If

        Dim item1, item2, item3, item4, item5 As String
        ' selected becomes 1 only when more than one row is selected, and then only selected rows
        ' are listed. With no selection or a single selection, every row is listed. For example, 3
        ' of 10 rows selected lists 3 rows, but 1 of 10 selected lists all 10.
        Dim selected As Integer = 0

        If Form2.Fenster.Text = "2" Then
            If ListView2.SelectedItems.Count > 1 Then selected = 1
            For i = 0 To ListView2.Items.Count - 1
                If ListView2.Items(i).Selected Or selected = 0 Then
                    ' Each field is padded and then cut to a fixed width so the columns line up in
                    ' a monospaced font. A name "a.txt" gets 23 trailing spaces, and a
                    ' 40-character name is cut to 28. The size is right-aligned in 16 characters.
                    item1 = Strings.Left(ListView2.Items.Item(i).Text & Space(28), 28)
                    item2 = Strings.Right(Space(16) & ListView2.Items.Item(i).SubItems(1).Text, 16)
                    item3 = Strings.Left(ListView2.Items.Item(i).SubItems(2).Text & Space(19), 19)
                    item4 = Strings.Left(ListView2.Items.Item(i).SubItems(3).Text & Space(16), 16)
                    If formatNeeded = 1 Then
                        item5 = ListView2.Items.Item(i).SubItems(4).Text
                    End If
                    ' Descriptions longer than 20 characters are cut to 20 plus "...", so this
                    ' column is at most 23 characters wide.
                    If Len(item5) > 20 Then item5 = Strings.Left(item5, 20) & "..."
                    If ListView2.View = View.List Then
                        headerString = headerString & " " & item1 & vbCrLf
                    Else
                        headerString = headerString & " " & item1 & "  " & item2 & "  " & item3 & "  " & item4 & "  " & item5 & vbCrLf
                    End If
                End If
            Next
        Else
            For i = 0 To ListView1.Items.Count - 1
                ' Here the multi-selection check runs on every pass. The selection does not change
                ' during the loop, so the result matches the right pane's single check.
                If ListView1.SelectedItems.Count > 1 Then selected = 1
                If ListView1.Items(i).Selected Or selected = 0 Then
                    item1 = Strings.Left(ListView1.Items.Item(i).Text & Space(28), 28)
                    item2 = Strings.Right(Space(16) & ListView1.Items.Item(i).SubItems(1).Text, 16)
                    item3 = Strings.Left(ListView1.Items.Item(i).SubItems(2).Text & Space(19), 19)
                    item4 = Strings.Left(ListView1.Items.Item(i).SubItems(3).Text & Space(16), 16)
                    If formatNeeded = 1 Then
                        item5 = ListView1.Items.Item(i).SubItems(4).Text
                    End If
                    If Len(item5) > 20 Then item5 = Strings.Left(item5, 20) & "..."
                    If ListView1.View = View.List Then
                        headerString = headerString & " " & item1 & vbCrLf
                    Else
                        headerString = headerString & " " & item1 & "  " & item2 & "  " & item3 & "  " & item4 & "  " & item5 & vbCrLf
                    End If
                End If
            Next
        End If

        If formatNeeded = 1 Then
            ' The landscape hint appears only while the stored orientation is still 0, the
            ' default. Storing 2 afterwards means later printouts skip the hint.
            If GetSetting("Operation Center x64 Platform", "Settings", "Print_Orientation", 0) = 0 Then
                If Form2.lang.Text = "1" Then
                    MsgBox("The list also includes a column with descriptions. It is therefore recommended to print it out in landscape format.", MsgBoxStyle.Information, "Print File List")
                Else
                    MsgBox("Die Liste enthält auch eine Spalte mit Beschreibungen. Es wird deshalb empfohlen, sie im Querformat auszudrucken.", MsgBoxStyle.Information, "Dateiliste drucken")
                End If
                SaveSetting("Operation Center x64 Platform", "Settings", "Print_Orientation", 2)
            End If
        End If

        Form2.printFileList.Text = headerString
        Form2.printFileList.SelectAll()
        ' Courier New is monospaced, which keeps the space-padded columns aligned in the saved
        ' RTF.
        Form2.printFileList.SelectionFont = New Font("Courier New", 8)
        Form2.printFileList.SaveFile(Form2.WorkDir.Text & "~print.rtf", RichTextBoxStreamType.RichText)
        ' services_param is written to the registry before the helper starts, so the value is
        ' already present when that process launches.
        SaveSetting("Operation Center x64 Platform", "Temporary", "services_param", 3)
        Shell(My.Application.Info.DirectoryPath & "\OC-all-CPUs-Ext.exe /services", vbNormalFocus)
    End Sub

    Private Sub BeendenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BeendenToolStripMenuItem.Click
        On Error Resume Next
        checkHideMenu()
        Dim r
        If Form2.lang.Text = "1" Then
            r = MsgBox("Do you want to quit Operation Center and close all open program windows?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Quit Operation Center")
        Else
            r = MsgBox("Möchten Sie Operation Center und alle offenen Programmfenster schließen?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Operation Center beenden")
        End If
        If r = MsgBoxResult.Yes Then
            ' Quit_all is stored before Ende runs, so the flag is already in the registry while
            ' the application shuts down.
            SaveSetting("Operation Center x64 Platform", "Temporary", "Quit_all", 1)
            Ende()
        End If
    End Sub

    ''' <summary>
    ''' A left click switches the left pane to the root of the drive named by the first two
    ''' characters of the button text. For example, "C: System" becomes "C:\".
    ''' </summary>
    Private Sub nav1D_MouseDown(sender As Object, e As MouseEventArgs) Handles nav1D.MouseDown
        On Error Resume Next
        If e.Button = MouseButtons.Left Then
            hideMenus()
            Refresh()
            ' Fenster and Location are set before EinlesenLokal, so the reload runs with this pane
            ' and drive as the current state.
            Form2.Fenster.Text = "1"
            Form2.Location.Text = Strings.Left(nav1D.Text, 2) & "\"
            EinlesenLokal()
        End If
    End Sub

    ''' <summary>
    ''' Right-pane counterpart of nav1D: it sets Fenster to "2" and uses Location_b instead of
    ''' Location.
    ''' </summary>
    Private Sub nav2D_MouseDown(sender As Object, e As MouseEventArgs) Handles nav2D.MouseDown
        On Error Resume Next
        If e.Button = MouseButtons.Left Then
            hideMenus()
            Refresh()
            Form2.Fenster.Text = "2"
            Form2.Location_b.Text = Strings.Left(nav2D.Text, 2) & "\"
            EinlesenLokal()
        End If
    End Sub

    Private Sub nav2F_MouseDown(sender As Object, e As MouseEventArgs) Handles nav2F.MouseDown
        On Error Resume Next
        If e.Button = MouseButtons.Left Then
            ' navOpenedByKey = 0 records that the navigation panel was opened by mouse and not by
            ' keyboard.
            navOpenedByKey = 0
            showNavRight()
        End If
    End Sub

    Private Sub nav2F_MouseMove(sender As Object, e As MouseEventArgs) Handles nav2F.MouseMove
        On Error Resume Next
        ' Hovering opens the panel too, but not while any dropdown menu is visible or while
        ' Timer19 is running. This stops the panel from popping up over an open menu.
        If MainMenu.Visible Or SearchMenu.Visible Or ViewMenu.Visible Or VerlaufMenu.Visible Or FavMenu.Visible Then Exit Sub
        If Timer19.Enabled = True Then Exit Sub
        navOpenedByKey = 0
        showNavRight()
    End Sub

    Private Sub nav1F_MouseDown(sender As Object, e As MouseEventArgs) Handles nav1F.MouseDown
        On Error Resume Next
        If e.Button = MouseButtons.Left Then
            navOpenedByKey = 0
            showNavLeft()
        End If
    End Sub

    Private Sub nav1F_MouseMove(sender As Object, e As MouseEventArgs) Handles nav1F.MouseMove
        On Error Resume Next
        If MainMenu.Visible Or SearchMenu.Visible Or ViewMenu.Visible Or VerlaufMenu.Visible Or FavMenu.Visible Then Exit Sub
        If Timer19.Enabled = True Then Exit Sub
        navOpenedByKey = 0
        showNavLeft()
    End Sub

    ''' <summary>
    ''' Same behaviour as nav1D, driven by the text of the nav1E button.
    ''' </summary>
    Private Sub nav1E_MouseDown(sender As Object, e As MouseEventArgs) Handles nav1E.MouseDown
        On Error Resume Next
        If e.Button = MouseButtons.Left Then
            hideMenus()
            Refresh()
            Form2.Fenster.Text = "1"
            Form2.Location.Text = Strings.Left(nav1E.Text, 2) & "\"
            EinlesenLokal()
        End If
    End Sub

    ''' <summary>
    ''' Same behaviour as nav2D, driven by the text of the nav2E button.
    ''' </summary>
    Private Sub nav2E_MouseDown(sender As Object, e As MouseEventArgs) Handles nav2E.MouseDown
        On Error Resume Next
        If e.Button = MouseButtons.Left Then
            hideMenus()
            Refresh()
            Form2.Fenster.Text = "2"
            Form2.Location_b.Text = Strings.Left(nav2E.Text, 2) & "\"
            EinlesenLokal()
        End If
    End Sub

    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        On Error Resume Next
        ' Timer2 switches itself off on its first tick, so the tab resize and drive scan run once
        ' per start of the timer.
        Timer2.Enabled = False
        resizingTabs()
        EinlesenLaufwerke()
    End Sub

    ''' <summary>
    ''' Resets the error flag, then runs the self-diagnosis in the modal Form46. The flag is checked
    ''' only after the dialog closes, so any error raised during the run shows up in one message.
    ''' </summary>
    Private Sub SelbstdiagnoseToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SelbstdiagnoseToolStripMenuItem.Click
        On Error Resume Next
        selfDiagError = 0
        hideMenus()
        Form46.initForm()
        ' getPackage runs after initForm and before ShowDialog, so its work is done before the
        ' dialog is shown.
        getPackage()
        Form46.ShowDialog()
        If selfDiagError = 1 Then
            If Form2.lang.Text = "1" Then
                MsgBox("Errors were detected. To avoid possible malfunctions, you should immediately reinstall Operation Center.", MsgBoxStyle.Critical, "Self-Diagnosis")
            Else
                MsgBox("Es wurden Fehler festgestellt. Um mögliche Fehlfunktionen zu vermeiden, sollten Sie Operation Center umgehend neu installieren.", MsgBoxStyle.Critical, "Selbstdiagnose")
            End If
        End If
    End Sub

    ''' <summary>
    ''' This is the only code shown that sets selfDiagError to 1. Other forms can call it because a
    ''' Sub without a modifier is Public. The flag is cleared again at the start of each diagnosis.
    ''' </summary>
    Sub setSelfDiagError()
        selfDiagError = 1
    End Sub

    Private Sub DatenschutzerklärungToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DatenschutzerklärungToolStripMenuItem.Click
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor
        checkHideMenu()
        If Form2.lang.Text = "1" Then
            ' The page is opened by passing a quoted address to explorer, which hands it to the
            ' default browser. The English and German texts have separate pages.
            Shell("explorer ""https://www.brisario.com/privacy.php""", vbNormalFocus)
        Else
            Shell("explorer ""https://www.brisario.com/datenschutz.php""", vbNormalFocus)
        End If
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub OperationCenterImWebToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OperationCenterImWebToolStripMenuItem.Click
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor
        checkHideMenu()
        If Form2.lang.Text = "1" Then
            ' Same launch pattern, with separate English and German product pages.
            Shell("explorer ""https://www.brisario.com/" & "operationcenter/en.php""", vbNormalFocus)
        Else
            Shell("explorer ""https://www.brisario.com/operationcenter/""", vbNormalFocus)
        End If
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub NewsletterAbonnierenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NewsletterAbonnierenToolStripMenuItem.Click
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor
        checkHideMenu()
        ' Only one page is used here, whatever the language setting.
        Shell("explorer ""https://www.brisario.com/newsletter/""", vbNormalFocus)
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' A left click shows the hidden menu strip again, unless it is already visible or full-screen
    ''' mode is checked.
    ''' </summary>
    Private Sub showMenuBar_MouseDown(sender As Object, e As MouseEventArgs) Handles showMenuBar.MouseDown
        On Error Resume Next
        If e.Button = MouseButtons.Left Then
            If MenuStrip0.Visible Then Exit Sub
            If GanzerBildschirmToolStripMenuItem.Checked Then Exit Sub
            If MenuStrip0.Visible Then Exit Sub
            ' The width is read before the strip appears and written back afterwards, so showing
            ' the strip does not change the window width.
            Dim contentWidth As Integer = Me.Width

            ' The active pane is read before hideMenus runs, and focus then returns to that pane's
            ' list.
            Dim address As String = Form2.Fenster.Text
            hideMenus()

            If address = "2" Then
                ListView2.Focus()
            Else
                ListView1.Focus()
            End If

            MenuStrip0.Visible = True
            ' Docking lays out controls from the back of the z-order first. The order of these
            ' SendToBack calls therefore decides how the menu strip, header and resize borders
            ' nest.
            MenuStrip0.SendToBack()
            Header.SendToBack()
            Mover_T.SendToBack()
            Mover_L.SendToBack()
            Mover_R.SendToBack()
            Me.Width = contentWidth
            MenuStrip0.Refresh()

            ' Dunkelgrau, Blau and Schwarz are treated as dark designs. Schwarz uses a fixed color
            ' for each stored No_Blue_Borders value from 0 to 3, and any other value leaves the
            ' color unchanged. The other two dark designs brighten backCol3 by 1.5, so (40,40,40)
            ' becomes (60,60,60).
            If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Dunkelgrau" Or GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Blau" Or GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Schwarz" Then
                If (GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Schwarz") Then
                    If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 3 Then showMenuBar.BackColor = Color.FromArgb(64, 64, 64)
                    If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 2 Then showMenuBar.BackColor = Color.FromArgb(14, 43, 14)
                    If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 1 Then showMenuBar.BackColor = Color.FromArgb(43, 29, 0)
                    If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 0 Then showMenuBar.BackColor = Color.FromArgb(21, 24, 58)
                Else
                    showMenuBar.BackColor = Color.FromArgb(CInt(Fix(Form2.backCol3.BackColor.R * 1.5)), CInt(Fix(Form2.backCol3.BackColor.G * 1.5)), CInt(Fix(Form2.backCol3.BackColor.B * 1.5)))
                End If
            Else
                ' Designs not listed above darken backCol3 to 80 percent, with Fix dropping
                ' fractions. For example, (200,200,200) becomes (160,160,160).
                showMenuBar.BackColor = Color.FromArgb(CInt(Fix(Form2.backCol3.BackColor.R * 0.8)), CInt(Fix(Form2.backCol3.BackColor.G * 0.8)), CInt(Fix(Form2.backCol3.BackColor.B * 0.8)))
            End If
        End If
    End Sub

End Class
