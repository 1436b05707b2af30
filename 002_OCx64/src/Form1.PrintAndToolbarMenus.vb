' Prints the selected file of the active pane and runs the toolbar buttons that open the main and
' view drop-down panels, switch list views, navigate, copy and delete. Hidden controls on Form2
' act as shared state: Fenster.Text picks pane "2" or the other pane, lang.Text picks English
' ("1") or German, and WorkDir, Location and Location_b supply paths. Drucken does not print
' anything itself. It writes values under the registry section "Temporary" and then launches
' OC-all-CPUs-Ext.exe, and for .odt/.docx it first waits for OCPreviewExt.exe to convert the file.
' The menu-opening methods save the pane number before hideMenus, restore it afterwards, and focus
' the list before showing the panel.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Checks that exactly one non-folder file is selected in the active pane, then routes by
    ''' extension. Images go to the helper with services_param 4. Other files are staged in WorkDir
    ''' as ~print.txt or ~print.rtf, and the helper runs with services_param 3. Under On Error
    ''' Resume Next a failing call just continues, so only the sections that follow an Err.Clear
    ''' look at Err.Number.
    ''' </summary>
    Public Sub Drucken()
        On Error Resume Next

        ' Runs before any check that can leave the method.
        checkHideMenu()

        ' When DateiinhaltToolStripMenuItem is disabled, printing is refused with a message in the
        ' chosen language.
        If DateiinhaltToolStripMenuItem.Enabled = False Then
            If Form2.lang.Text = "1" Then
                MsgBox("The trial period has expired. We would be pleased to welcome you as a user of the full version!", 16, "Operation Center")
            Else
                MsgBox("Die Testphase ist abgelaufen. Wir würden uns freuen, Sie als Nutzer der Vollversion begrüßen zu dürfen!", 16, "Operation Center")
            End If
            Exit Sub
        End If

        Dim PrintFileName As String
        Dim PrintError As Integer = 0

        ' Pane "2" reads from ListView2 and Location_b, and any other value falls back to
        ' ListView1 and Location. An empty selection exits without a message.
        If Form2.Fenster.Text = "2" Then

            ' Windows 2
            If ListView2.SelectedItems.Count = 0 Then Exit Sub

            ' Dateinamen scannen

            If ListView2.SelectedItems.Count > 1 Then
                ' A multiple selection is only flagged here, and the path is still built from the
                ' first item. The message below then ends the method.
                PrintError = 1
            End If

            ' Location_b is joined directly to the item text, so it is expected to end with a path
            ' separator.
            PrintFileName = Form2.Location_b.Text & ListView2.SelectedItems(0).Text

        Else

            ' Windows 1
            If ListView1.SelectedItems.Count = 0 Then Exit Sub

            ' Dateinamen scannen

            If ListView1.SelectedItems.Count > 1 Then
                PrintError = 1
            End If

            PrintFileName = Form2.Location.Text & ListView1.SelectedItems(0).Text

        End If

        If PrintError = 1 Then
            If Form2.lang.Text = "1" Then
                MsgBox("Only one file can be printed at once. Use ""Show Photos"" if you want to print several photos.", MsgBoxStyle.Information, "Print")
            Else
                MsgBox("Es kann nur eine Datei gleichzeitig gedruckt werden. Nutzen Sie die Fotoverwaltung, wenn Sie mehrere Fotos drucken möchten.", MsgBoxStyle.Information, "Drucken")
            End If
            Exit Sub
        End If

        ' Ordner auf Druck
        If My.Computer.FileSystem.DirectoryExists(PrintFileName) Then
            ' A selected folder also yields a path, so it is rejected here before anything reaches
            ' the helper.
            PrintError = 2
        End If

        If PrintError = 2 Then
            If Form2.lang.Text = "1" Then
                MsgBox("Folders cannot be printed.", MsgBoxStyle.Information, "Print")
            Else
                MsgBox("Ordner können nicht gedruckt werden.", MsgBoxStyle.Information, "Drucken")
            End If
            Exit Sub
        End If

        ' Image extensions are matched on the last four or five characters of the lowercased path.
        ' For example, "Photo.JPEG" becomes "photo.jpeg", whose last five characters equal
        ' ".jpeg".
        Dim PrintImage As Integer = 0

        ' Bild Check
        If Microsoft.VisualBasic.Right(LCase(PrintFileName), 4) = ".bmp" Then
            PrintImage = 1
        End If
        If Microsoft.VisualBasic.Right(LCase(PrintFileName), 4) = ".dib" Then
            PrintImage = 1
        End If
        If Microsoft.VisualBasic.Right(LCase(PrintFileName), 4) = ".gif" Then
            PrintImage = 1
        End If
        If Microsoft.VisualBasic.Right(LCase(PrintFileName), 4) = ".jpg" Then
            PrintImage = 1
        End If
        If Microsoft.VisualBasic.Right(LCase(PrintFileName), 4) = ".jpe" Then
            PrintImage = 1
        End If
        If Microsoft.VisualBasic.Right(LCase(PrintFileName), 5) = ".jpeg" Then
            PrintImage = 1
        End If
        If Microsoft.VisualBasic.Right(LCase(PrintFileName), 5) = ".jfif" Then
            PrintImage = 1
        End If
        If Microsoft.VisualBasic.Right(LCase(PrintFileName), 4) = ".png" Then
            PrintImage = 1
        End If
        If Microsoft.VisualBasic.Right(LCase(PrintFileName), 4) = ".tif" Then
            PrintImage = 1
        End If
        If Microsoft.VisualBasic.Right(LCase(PrintFileName), 5) = ".tiff" Then
            PrintImage = 1
        End If
        If Microsoft.VisualBasic.Right(LCase(PrintFileName), 4) = ".wmf" Then
            PrintImage = 1
        End If
        If Microsoft.VisualBasic.Right(LCase(PrintFileName), 4) = ".rle" Then
            PrintImage = 1
        End If

        ' Images skip the size checks. The draft-print setting is removed, and services_param 4
        ' plus the path stored under printimg tell the helper what to do. The helper is started
        ' without waiting for it.
        If PrintImage = 1 Then
            DeleteSetting("Operation Center x64 Platform", "Settings", "Print_as_draft")
            SaveSetting("Operation Center x64 Platform", "Temporary", "services_param", 4)
            SaveSetting("Operation Center x64 Platform", "Temporary", "printimg", PrintFileName)
            Shell(My.Application.Info.DirectoryPath & "\OC-all-CPUs-Ext.exe" & " /services", AppWinStyle.NormalFocus, False)
            Exit Sub
        End If

        ' TEXT
        Dim CheckFormat As Integer = 1

        ' CheckFormat stays 1 for any extension not matched below, so such files are handled as
        ' text and copied as ~print.txt. A value of 0 marks .rtf, .odt and .docx.
        If Microsoft.VisualBasic.Right(LCase(PrintFileName), 4) = ".rtf" Then
            CheckFormat = 0
        End If
        If Microsoft.VisualBasic.Right(LCase(PrintFileName), 4) = ".odt" Then
            CheckFormat = 0
        End If
        If Microsoft.VisualBasic.Right(LCase(PrintFileName), 5) = ".docx" Then
            CheckFormat = 0
        End If

        Dim countForm As Integer = 0

        ' For these files the size is the file length in bytes, and the jump skips loading the
        ' file into printFileList.
        If CheckFormat = 1 Then
            countForm = FileLen(PrintFileName)
            GoTo PrintFormatigns
        End If

        ' .odt and .docx are converted by OCPreviewExt.exe, which receives the source path in
        ' xmldoc_preview and mode 0.
        If Microsoft.VisualBasic.Right(LCase(PrintFileName), 4) = ".odt" Or Microsoft.VisualBasic.Right(LCase(PrintFileName), 5) = ".docx" Then
            SaveSetting("Operation Center x64 Platform", "Temporary", "xmldoc_preview", PrintFileName)
            SaveSetting("Operation Center x64 Platform", "Temporary", "xmldoc_preview_mode", 0)
            ' When dpiMeasure is wider than 105, the image width limit is scaled down. For
            ' maxImageWidth 600 and dpiMeasure width 150, the stored value is 600 / 1.5 = 400; at
            ' 105 or below, 600 is stored unchanged.
            If Form2.dpiMeasure.Width > 105 Then
                SaveSetting("Operation Center x64 Platform", "Temporary", "docx_image_width_limiter", Form2.maxImageWidth.Width / (Form2.dpiMeasure.Width / 100))
            Else
                SaveSetting("Operation Center x64 Platform", "Temporary", "docx_image_width_limiter", Form2.maxImageWidth.Width)
            End If

            Shell(My.Application.Info.DirectoryPath & "\OCPreviewExt.exe " & "/xmldoc_preview", AppWinStyle.Hide, False)
            ' The loop runs on the calling thread and polls without pausing. It ends when the
            ' helper empties xmldoc_preview or after 60000 ms. After a timeout the user is told
            ' and the method stops before the rename.
            Dim StartTime = DateTime.UtcNow - New DateTime(2016, 1, 1)
            ' Start and current time are both taken as milliseconds since the same fixed date, so
            ' they compare as plain numbers.
            Dim StartTimeMS As Double = StartTime.TotalMilliseconds
            Do
                ' An empty value means the helper has finished. The key is then deleted and
                ' control jumps past the timeout check to label 8.
                If GetSetting("Operation Center x64 Platform", "Temporary", "xmldoc_preview", "") = "" Then
                    DeleteSetting("Operation Center x64 Platform", "Temporary", "xmldoc_preview")
                    GoTo 8
                End If
            Loop Until (DateTime.UtcNow - New DateTime(2016, 1, 1)).TotalMilliseconds >= (StartTimeMS + 60000)
            If GetSetting("Operation Center x64 Platform", "Temporary", "xmldoc_preview", "") <> "" Then
                ShowPrintError("")
                Exit Sub
            End If
8:
            ' Clearing here makes the check below reflect only the delete, rename and load.
            Err.Clear()
            ' Any older ~print.rtf is removed because Rename raises an error when the target
            ' exists. The helper's output ~preview.tmp then becomes ~print.rtf and is loaded only
            ' to measure its text.
            If My.Computer.FileSystem.FileExists(Form2.WorkDir.Text & "~print.rtf") Then Kill(Form2.WorkDir.Text & "~print.rtf")
            Rename(Form2.WorkDir.Text & "~preview.tmp", Form2.WorkDir.Text & "~print.rtf")
            Form2.printFileList.LoadFile(Form2.WorkDir.Text & "~print.rtf", RichTextBoxStreamType.RichText)
            If Err.Number <> 0 Then
                ShowPrintError(Err.Description)
                Exit Sub
            End If
        Else
            ' A .rtf file is loaded directly into printFileList, only to count its characters.
            Form2.printFileList.LoadFile(PrintFileName, RichTextBoxStreamType.RichText)
        End If

        ' For rich formats countForm is the character count of the rendered text, not the file
        ' size. The box is cleared straight after counting.
        countForm = Len(Form2.printFileList.Text)
        Form2.printFileList.Clear()

PrintFormatigns:

        ' Above 102400 (100 × 1024) the user must confirm, and answering No ends the method
        ' without printing.
        If countForm > 102400 Then
            Dim Printask
            If Form2.lang.Text = "1" Then
                Printask = MsgBox("The selected file Is very large. Do you want to continue anyway?", vbQuestion + vbYesNo, "Print")
            Else
                Printask = MsgBox("Die ausgewählte Datei ist sehr groß. Möchten Sie trotzdem fortfahren?", vbQuestion + vbYesNo, "Drucken")
            End If
            If Printask = vbNo Then Exit Sub
        End If

        Dim PrintPath As String
        ' Cleared again so the check at PrintFormattings covers only the copy.
        Err.Clear()
        ' Text-handled files are copied to ~print.txt and .rtf to ~print.rtf. .odt/.docx skip the
        ' copy because the converted file already sits at ~print.rtf.
        If CheckFormat = 1 Then
            PrintPath = Form2.WorkDir.Text & "~print.txt"
            FileCopy(PrintFileName, PrintPath)
        Else
            If Microsoft.VisualBasic.Right(LCase(PrintFileName), 4) = ".odt" Or Microsoft.VisualBasic.Right(LCase(PrintFileName), 5) = ".docx" Then
                GoTo PrintFormattings
            End If
            PrintPath = Form2.WorkDir.Text & "~print.rtf"
            FileCopy(PrintFileName, PrintPath)
        End If

PrintFormattings:
        If Err.Number <> 0 Then
            ShowPrintError(Err.Description)
            Exit Sub
        End If
        ' services_param 3 hands the staged file to the helper, which is launched with focus and
        ' not awaited.
        SaveSetting("Operation Center x64 Platform", "Temporary", "services_param", 3)
        Shell(My.Application.Info.DirectoryPath & "\OC-all-CPUs-Ext.exe" & " /services", AppWinStyle.NormalFocus, False)

    End Sub

    ''' <summary>
    ''' Shows the preparation failure in the chosen language with detail appended. After a
    ''' conversion timeout, detail is empty.
    ''' </summary>
    Private Sub ShowPrintError(detail As String)
        If Form2.lang.Text = "1" Then
            MsgBox("The file could not be prepared for printing. " & detail, MsgBoxStyle.Critical, "Print")
        Else
            MsgBox("Die Datei konnte nicht für den Druck vorbereitet werden. " & detail, MsgBoxStyle.Critical, "Drucken")
        End If
    End Sub

    ''' <summary>
    ''' Shows or hides both status panels together and stores Statusbar as 1 or 0 so the choice
    ''' persists, then flips the menu check mark.
    ''' </summary>
    Private Sub StatusleisteToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles StatusleisteToolStripMenuItem.Click
        On Error Resume Next
        If StatusleisteToolStripMenuItem.Checked = True Then
            SaveSetting("Operation Center x64 Platform", "Settings", "Statusbar", 0)
            Status1.Visible = False
            Status2.Visible = False
            StatusleisteToolStripMenuItem.Checked = False
        Else
            SaveSetting("Operation Center x64 Platform", "Settings", "Statusbar", 1)
            Status1.Visible = True
            Status2.Visible = True
            StatusleisteToolStripMenuItem.Checked = True
        End If
    End Sub


    ''' <summary>
    ''' Only the left button opens the main menu.
    ''' </summary>
    Private Sub ToolStripButton14_MouseDown(sender As Object, e As MouseEventArgs) Handles ToolStripButton14.MouseDown
        On Error Resume Next
        If e.Button = MouseButtons.Left Then
            showMainMenu()
        End If
    End Sub

    ''' <summary>
    ''' Toggles the MainMenu panel. leaveQuickview is 1 while the method runs and returns to 0 at
    ''' the end of either branch. Closing the panel refocuses the active pane's list.
    ''' </summary>
    Public Sub showMainMenu()
        On Error Resume Next
        leaveQuickview = 1
        If MainMenu.Visible = True Then
            Dim countC As String = Form2.Fenster.Text
            MainMenu.Visible = False
            If countC = "2" Then
                ListView2.Focus()
            Else
                ListView1.Focus()
            End If
            leaveQuickview = 0
        Else
            ' Fenster.Text is captured before hideMenus and written back after it, so the active
            ' pane survives.
            Dim countC As String = Form2.Fenster.Text
            hideMenus()
            Form2.Fenster.Text = countC

            ' Left starts at posOrg.Left, plus Mover_L's width unless full screen is checked.
            If GanzerBildschirmToolStripMenuItem.Checked = True Then
                MainMenu.Left = posOrg.Left
            Else
                MainMenu.Left = posOrg.Left + Mover_L.Width
            End If

            ' When Show_Menu_always is 1 outside full screen, the panel sits below the header,
            ' menu strip and nav bar. Otherwise Top is header plus nav minus a hundredth of
            ' dpiMeasure's height, e.g. 40 + 30 − Fix(150 / 100) = 69.
            If GetSetting("Operation Center x64 Platform", "Settings", "Show_Menu_always", 0) = 1 And GanzerBildschirmToolStripMenuItem.Checked = False Then
                MainMenu.Top = Header.Height + MenuStrip1.Height + Nav.Height
            Else
                MainMenu.Top = Header.Height + Nav.Height - Fix(Form2.dpiMeasure.Height / 100)
            End If

            ' When the menu strip is not always shown, the panel moves right by half of
            ' toolstripLeft's width, truncated, so a width of 25 adds 12.
            If GetSetting("Operation Center x64 Platform", "Settings", "Show_Menu_always", 0) = 0 Then
                MainMenu.Left = MainMenu.Left + Fix(Form2.toolstripLeft.Width * 0.5)
            End If

            ' When maximized but not full screen, Mover_L's width is taken off again.
            If isMaximized = 1 And GanzerBildschirmToolStripMenuItem.Checked = False Then
                MainMenu.Left = MainMenu.Left - Mover_L.Width
            End If

            ' Full screen replaces Top with the nav bar's height alone.
            If GanzerBildschirmToolStripMenuItem.Checked = True Then
                MainMenu.Top = Nav.Height
            End If

            ' Maximized or full screen lifts the panel by Mover_T's height, applied after the
            ' full-screen override.
            If isMaximized = 1 Or GanzerBildschirmToolStripMenuItem.Checked = True Then
                MainMenu.Top = MainMenu.Top - Mover_T.Height
            End If

            ' ToolStripButton36 and ToolStripButton37 stay enabled only when exactly one item is
            ' selected in the active pane.
            ToolStripButton36.Enabled = True
            ToolStripButton37.Enabled = True

            If Form2.Fenster.Text = "2" Then
                If ListView2.SelectedItems.Count = 0 Or ListView2.SelectedItems.Count > 1 Then
                    ToolStripButton36.Enabled = False
                    ToolStripButton37.Enabled = False
                End If
            Else
                If ListView1.SelectedItems.Count = 0 Or ListView1.SelectedItems.Count > 1 Then
                    ToolStripButton36.Enabled = False
                    ToolStripButton37.Enabled = False
                End If
            End If

            ' The list gets focus before the toolstrip, so the toolstrip ends up holding the focus
            ' while the menu is open. The panel is shown after the list's focus, whose GotFocus
            ' hides the menus.
            If countC = "2" Then
                ListView2.Focus()
            Else
                ListView1.Focus()
            End If
            MainMenu.Visible = True
            ToolStrip5.Focus()
            leaveQuickview = 0
        End If
    End Sub

    Private Sub ToolStripButton15_MouseDown(sender As Object, e As MouseEventArgs) Handles ToolStripButton15.MouseDown
        On Error Resume Next
        If e.Button = MouseButtons.Left Then
            showLayoutMenu()
        End If
    End Sub

    ''' <summary>
    ''' Toggles ViewMenu the same way as showMainMenu. Before showing it, the method syncs three
    ''' toggle buttons from stored settings and places the panel further right by the widths of
    ''' ToolStripButton14 and ToolStripButton2.
    ''' </summary>
    Public Sub showLayoutMenu()
        On Error Resume Next
        leaveQuickview = 1
        If ViewMenu.Visible = True Then
            Dim countC As String = Form2.Fenster.Text
            ViewMenu.Visible = False
            If countC = "2" Then
                ListView2.Focus()
            Else
                ListView1.Focus()
            End If
            leaveQuickview = 0
        Else
            Dim countC As String = Form2.Fenster.Text
            hideMenus()
            Form2.Fenster.Text = countC

            ' Show_Status and Show_Keys default to 1, so their buttons appear checked when unset.
            ' Font_Size defaults to 8, so ToolStripButton34 is checked only at 9 or more.
            If GetSetting("Operation Center x64 Platform", "Settings", "Show_Status", 1) = 1 Then
                ToolStripButton40.Checked = True
            Else
                ToolStripButton40.Checked = False
            End If

            If GetSetting("Operation Center x64 Platform", "Settings", "Show_Keys", 1) = 1 Then
                ToolStripButton41.Checked = True
            Else
                ToolStripButton41.Checked = False
            End If

            If GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8) >= 9 Then
                ToolStripButton34.Checked = True
            Else
                ToolStripButton34.Checked = False
            End If

            If GanzerBildschirmToolStripMenuItem.Checked = True Then
                ViewMenu.Left = posOrg.Left + ToolStripButton14.Width + ToolStripButton2.Width
            Else
                ViewMenu.Left = posOrg.Left + ToolStripButton14.Width + ToolStripButton2.Width + Mover_L.Width
            End If

            If GetSetting("Operation Center x64 Platform", "Settings", "Show_Menu_always", 0) = 1 And GanzerBildschirmToolStripMenuItem.Checked = False Then
                ViewMenu.Top = Header.Height + MenuStrip1.Height + Nav.Height
            Else
                ViewMenu.Top = Header.Height + Nav.Height - Fix(Form2.dpiMeasure.Height / 100)
            End If

            If GetSetting("Operation Center x64 Platform", "Settings", "Show_Menu_always", 0) = 0 Then
                ViewMenu.Left = ViewMenu.Left + Fix(Form2.toolstripLeft.Width * 0.5)
            End If

            If isMaximized = 1 And GanzerBildschirmToolStripMenuItem.Checked = False Then
                ViewMenu.Left = ViewMenu.Left - Mover_L.Width
            End If

            If GanzerBildschirmToolStripMenuItem.Checked = True Then
                ViewMenu.Top = Nav.Height
            End If

            If isMaximized = 1 Or GanzerBildschirmToolStripMenuItem.Checked = True Then
                ViewMenu.Top = ViewMenu.Top - Mover_T.Height
            End If

            ' Width is 106% of viewMenuMeasure's width, truncated, so 200 gives 212.
            ViewMenu.Width = CInt(Fix(Form2.viewMenuMeasure.Width * 1.06))

            ' Shown after the list's focus, whose GotFocus hides the menus.
            If countC = "2" Then
                ListView2.Focus()
            Else
                ListView1.Focus()
            End If
            ViewMenu.Visible = True
            ToolStrip9.Focus()
            leaveQuickview = 0
        End If
    End Sub

    ''' <summary>
    ''' Runs Übergeordnet on the pane given by navContainerFenster (1 means pane 1, anything else
    ''' pane 2) and then hides NavContainer.
    ''' </summary>
    Private Sub ToolStripButton10_MouseDown(sender As Object, e As MouseEventArgs) Handles ToolStripButton10.MouseDown
        On Error Resume Next
        If e.Button = MouseButtons.Left Then
            ' Appending five separators guarantees at least six elements, so index 1 exists even
            ' when the cloud setting is empty or has no separator.
            Dim C0 As String() = (GetSetting("Operation Center x64 Platform", "Temporary", "cloud0", "") & "|||||").Split("|")
            Dim C1 As String() = (GetSetting("Operation Center x64 Platform", "Temporary", "cloud1", "") & "|||||").Split("|")
            If navContainerFenster = 1 Then
                ' Does nothing when the header shows "OneDrive\" or the second field of either
                ' cloud setting followed by a backslash.
                If HeaderTitle1.Text = "OneDrive\" Or HeaderTitle1.Text = C0(1) & "\" Or HeaderTitle1.Text = C1(1) & "\" Then Exit Sub
                ' Focusing the list and setting Fenster make Übergeordnet act on this pane.
                ListView1.Focus()
                Form2.Fenster.Text = "1"
            Else
                If HeaderTitle2.Text = "OneDrive\" Or HeaderTitle2.Text = C0(1) & "\" Or HeaderTitle2.Text = C1(1) & "\" Then Exit Sub
                ListView2.Focus()
                Form2.Fenster.Text = "2"
            End If
            Übergeordnet()
            NavContainer.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Uses the same pane selection, then calls Stammordner and hides NavContainer.
    ''' </summary>
    Private Sub ToolStripButton11_MouseDown(sender As Object, e As MouseEventArgs) Handles ToolStripButton11.MouseDown
        On Error Resume Next
        If e.Button = MouseButtons.Left Then
            If navContainerFenster = 1 Then
                ListView1.Focus()
                Form2.Fenster.Text = "1"
            Else
                ListView2.Focus()
                Form2.Fenster.Text = "2"
            End If
            Stammordner()
            NavContainer.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Uses the same pane selection and switches to list view; unlike the two buttons above, it
    ''' leaves NavContainer visible.
    ''' </summary>
    Private Sub ToolStripButton18_MouseDown(sender As Object, e As MouseEventArgs) Handles ToolStripButton18.MouseDown
        On Error Resume Next
        If e.Button = MouseButtons.Left Then
            If navContainerFenster = 1 Then
                ListView1.Focus()
                Form2.Fenster.Text = "1"
            Else
                ListView2.Focus()
                Form2.Fenster.Text = "2"
            End If
            Liste()
        End If
    End Sub

    ''' <summary>
    ''' Switches the active pane's list to List view and stores 0 in Window1_List or Window2_List so
    ''' the mode persists; Details stores 1 instead.
    ''' </summary>
    Public Sub Liste()
        On Error Resume Next
        If Form2.Fenster.Text = "2" Then
            SaveSetting("Operation Center x64 Platform", "Settings", "Window2_List", 0)
            ListView2.View = View.List
        Else
            SaveSetting("Operation Center x64 Platform", "Settings", "Window1_List", 0)
            ListView1.View = View.List
        End If
    End Sub

    Public Sub Details()
        On Error Resume Next
        If Form2.Fenster.Text = "2" Then
            SaveSetting("Operation Center x64 Platform", "Settings", "Window2_List", 1)
            ' Column headers are made clickable before the view changes to Details.
            ListView2.HeaderStyle = ColumnHeaderStyle.Clickable
            ListView2.View = View.Details
        Else
            SaveSetting("Operation Center x64 Platform", "Settings", "Window1_List", 1)
            ListView1.HeaderStyle = ColumnHeaderStyle.Clickable
            ListView1.View = View.Details
        End If
    End Sub


    ''' <summary>
    ''' The active pane is recorded before hideMenus and its list refocused, so Kopieren acts on
    ''' that pane.
    ''' </summary>
    Private Sub ToolStripButton1_MouseDown(sender As Object, e As MouseEventArgs) Handles ToolStripButton1.MouseDown
        On Error Resume Next
        If e.Button = MouseButtons.Left Then
            Dim countC As String = Form2.Fenster.Text
            hideMenus()
            If countC = "2" Then
                ListView2.Focus()
            Else
                ListView1.Focus()
            End If
            Kopieren()
        End If
    End Sub

    ''' <summary>
    ''' While LinkLabel7 has focus, Enter activates LinkLabel7 and Escape activates LinkLabel8, as
    ''' the form's accept and cancel buttons.
    ''' </summary>
    Private Sub LinkLabel7_GotFocus(sender As Object, e As EventArgs) Handles LinkLabel7.GotFocus
        On Error Resume Next
        Me.AcceptButton = LinkLabel7
        Me.CancelButton = LinkLabel8
    End Sub



    ''' <summary>
    ''' Follows the same pattern as the copy button, then calls Löschen on the refocused pane.
    ''' </summary>
    Private Sub ToolStripButton3_MouseDown(sender As Object, e As MouseEventArgs) Handles ToolStripButton3.MouseDown
        On Error Resume Next
        If e.Button = MouseButtons.Left Then
            Dim countC As String = Form2.Fenster.Text
            hideMenus()
            If countC = "2" Then
                ListView2.Focus()
            Else
                ListView1.Focus()
            End If
            Löschen()
        End If
    End Sub
End Class
