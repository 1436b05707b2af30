' Form1's handlers for the bottom key legend, the status bar, list views, the archive test and
' small helper actions. The two file panes are ListView1 and ListView2, and Form2.Fenster.Text
' ("1" or "2") marks the active one. Most handlers read that flag to choose a list and a base
' folder, Form2.Location or Form2.Location_b. Visibility toggles are stored with
' SaveSetting/GetSetting under the "Settings" section, so they carry over between sessions.
' Timer12 and Timer33 work as a pair: Timer12 opens a selected folder once, and Timer33 stays
' enabled for one interval afterwards.
Imports System.IO
Imports System.Security.Cryptography
Imports System.ComponentModel
Imports System.Net.Mail
Imports Microsoft.Win32
Imports System.IO.Ports
Imports System.Net.Sockets
Imports System.Drawing.Drawing2D
Imports System.IO.Compression
Imports System.Drawing

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Disable Warning IDE0051 ' Ungenutzte private Member entfernen
#Disable Warning IDE0060 ' Nicht verwendete Parameter entfernen
    ''' <summary>
    ''' Toggles the key legend from the toolbar. When the legend is turned off, Show_Keys is saved
    ''' as 0. When it is turned on, the key is deleted, so GetSetting falls back to its default of
    ''' 1. In full-screen mode only the setting and check mark change, and the legend and spacer
    ''' keep their current visibility.
    ''' </summary>
    Private Sub ToolStripButton41_Click(sender As Object, e As EventArgs) Handles ToolStripButton41.Click
        On Error Resume Next

        ' The active pane is read before hideMenus runs, so focus can go back to that same list
        ' after the layout is rebuilt.
        Dim act As String = Form2.Fenster.Text
        ' leaveQuickview is set to 1 for the duration of this handler and cleared at the end.
        leaveQuickview = 1
        hideMenus()
        If GetSetting("Operation Center x64 Platform", "Settings", "Show_Keys", 1) = 1 Then
            SaveSetting("Operation Center x64 Platform", "Settings", "Show_Keys", 0)
            ToolStripButton41.Checked = False
            If Not GanzerBildschirmToolStripMenuItem.Checked Then
                Tastenbelegung.Visible = False
                spacerBottom.Visible = True
            End If
        Else
            DeleteSetting("Operation Center x64 Platform", "Settings", "Show_Keys")
            ToolStripButton41.Checked = True
            If Not GanzerBildschirmToolStripMenuItem.Checked Then
                Tastenbelegung.Visible = True
                spacerBottom.Visible = False
            End If
        End If
        ' The layout is recalculated because showing the legend takes the place of spacerBottom,
        ' or the reverse.
        resizing(0)
        If act = "2" Then ListView2.Focus() Else ListView1.Focus()
        leaveQuickview = 0
    End Sub

    ''' <summary>
    ''' On a left click, makes the pane given by navContainerFenster active (1 means the left list,
    ''' anything else the right list) and then reloads it.
    ''' </summary>
    Private Sub ToolStripButton42_MouseDown(sender As Object, e As MouseEventArgs) Handles ToolStripButton42.MouseDown
        On Error Resume Next
        If e.Button = MouseButtons.Left Then
            If navContainerFenster = 1 Then
                ListView1.Focus()
                Form2.Fenster.Text = "1"
            Else
                ListView2.Focus()
                Form2.Fenster.Text = "2"
            End If
            NeuEinlesenToolStripMenuItem_Click(Me, e)
        End If
    End Sub

    ''' <summary>
    ''' Works like the reload button, but switches the now-active pane to the detailed view instead
    ''' of re-reading it.
    ''' </summary>
    Private Sub ToolStripButton19_MouseDown(sender As Object, e As MouseEventArgs) Handles ToolStripButton19.MouseDown
        On Error Resume Next
        If e.Button = MouseButtons.Left Then
            If navContainerFenster = 1 Then
                ListView1.Focus()
                Form2.Fenster.Text = "1"
            Else
                ListView2.Focus()
                Form2.Fenster.Text = "2"
            End If

            Details()
        End If
    End Sub

    Private Sub BewertungImMicrosoftStoreSchreibenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BewertungImMicrosoftStoreSchreibenToolStripMenuItem.Click
        On Error Resume Next
        checkHideMenu()
        ' A Longer_Timeout value of 9 is read here as "internal Internet access disabled". In that
        ' case only a message appears, in English when Form2.lang is "1" and in German otherwise.
        If GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 0) = 9 Then
            If Form2.lang.Text = "1" Then MsgBox("The software´s internal access to the Internet is disabled at the moment. You can re-enable it under ""Extras - Options - Internet Access"".", MsgBoxStyle.Information, "Rate in Microsoft Store") Else MsgBox("Der programminterne Internet-Zugriff ist zurzeit deaktiviert. Unter ""Extras - Optionen - Internet-Zugriff"" können Sie ihn wieder aktivieren.", MsgBoxStyle.Information, "Im Microsoft Store bewerten")
        Else
            Cursor = Cursors.WaitCursor
            ' Feedback_Reminder is set to 0 before the store review page opens through
            ' explorer.exe with an ms-windows-store URI.
            SaveSetting("Operation Center x64 Platform", "Settings", "Feedback_Reminder", 0)
            Shell("explorer.exe " & """ms-windows-store://review/?productid=9NVCGCLJCL70""", AppWinStyle.NormalFocus, False)
            Cursor = Cursors.Arrow
        End If
    End Sub

    ''' <summary>
    ''' Runs the archive test. The helper executable gets only "/test" on its command line, so the
    ''' archive path is passed to it through the ZIP_Pfad setting, which must be written before the
    ''' launch.
    ''' </summary>
    Public Sub testZIP(dn As String)
        On Error Resume Next
        SaveSetting("Operation Center x64 Platform", "Settings", "ZIP_Pfad", dn)
        Cursor = Cursors.WaitCursor
        ' Shell is called with Wait = False, so the call returns right away and the wait cursor
        ' shows only during the launch, not during the test itself.
        Shell(My.Application.Info.DirectoryPath & "\OCCmpr.exe /test", AppWinStyle.Hide, False, -1)
        Cursor = Cursors.Arrow
    End Sub
#Enable Warning IDE0060 ' Nicht verwendete Parameter entfernen

    Private Sub TestenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TestenToolStripMenuItem.Click
        On Error Resume Next
        ' The full path is built from the active pane's folder and the first selected item's name.
        ' With nothing selected, SelectedItems(0) throws, On Error Resume Next skips the whole
        ' statement, and testZIP is not called.
        If Form2.Fenster.Text = "2" Then testZIP(Form2.Location_b.Text & ListView2.SelectedItems(0).Text) Else testZIP(Form2.Location.Text & ListView1.SelectedItems(0).Text)
    End Sub

#Disable Warning IDE0051 ' Ungenutzte private Member entfernen
    ''' <summary>
    ''' One-shot timer that opens the single selected entry, if it is ".." or an existing folder, by
    ''' calling that pane's double-click handler. Selections of files or of several items do
    ''' nothing.
    ''' </summary>
    Private Sub Timer12_Tick(sender As Object, e As EventArgs) Handles Timer12.Tick
        On Error Resume Next
        Timer12.Enabled = False
        If Form2.Fenster.Text = "2" Then
            If ListView2.SelectedItems.Count = 1 Then
                If ListView2.SelectedItems(0).Text = ".." Or Directory.Exists(Form2.Location_b.Text & ListView2.SelectedItems(0).Text) = True Then
                    ListView2_DoubleClick(Me, e)
                    ' Disabling and then re-enabling Timer33 restarts its full interval, so its
                    ' Enabled flag stays True for one interval after each folder change.
                    Timer33.Enabled = False
                    Timer33.Enabled = True
                End If
            End If
        Else
            If ListView1.SelectedItems.Count = 1 Then
                If ListView1.SelectedItems(0).Text = ".." Or Directory.Exists(Form2.Location.Text & ListView1.SelectedItems(0).Text) = True Then
                    ListView1_DoubleClick(Me, e)
                    Timer33.Enabled = False
                    Timer33.Enabled = True
                End If
            End If
        End If
    End Sub

    Private Sub Timer33_Tick(sender As Object, e As EventArgs) Handles Timer33.Tick
        'Bremspause; Verhindert, dass es mehrfach hintereinander doppelt ausgelöst wird
        On Error Resume Next
        Timer33.Enabled = False
    End Sub

    ''' <summary>
    ''' Asks for confirmation and then turns off the preview size limit for good. The setting is
    ''' saved as 0 and the in-memory limit is cleared, so the change applies right away.
    ''' </summary>
    Private Sub Label11_MouseDown(sender As Object, e As MouseEventArgs) Handles Label11.MouseDown
        On Error Resume Next
        If e.Button = MouseButtons.Left Then
            hideMenus()
            Dim MsgRes
            If Form2.lang.Text = "1" Then MsgRes = MsgBox("Are you sure that you want to disable the preview size limit? Loading the preview can lead to long waiting times for particularly large files.", MsgBoxStyle.YesNo + MsgBoxStyle.Question,
                            "Preview") Else MsgRes = MsgBox("Möchten Sie die Größenbeschränkung für die Vorschau wirklich aufheben? Das Laden der Vorschau kann bei besonders großen Dateien zu langen Wartezeiten führen.", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Vorschau")

            If MsgRes = MsgBoxResult.No Then Exit Sub
            If Form2.lang.Text = "1" Then MsgBox("You can reactivate the size limit at any time under ""Extras - Options"".",
                       MsgBoxStyle.Information, "Preview") Else MsgBox("Unter ""Extras - Optionen"" können Sie die Größenbeschränkung jederzeit wieder aktivieren.",
                 MsgBoxStyle.Information, "Vorschau")
            SaveSetting("Operation Center x64 Platform", "Settings", "Preview_Limit", 0)
            quickviewPreviewLimit = 0
            ' lastQuickviewDn is replaced with ":/?", a value no real file path equals, before the
            ' saved name is handed back to Quickview. The current file is then shown again without
            ' the limit.
            Dim vdn As String = lastQuickviewDn
            lastQuickviewDn = ":/?"
            Quickview(vdn, 0)
        End If
    End Sub

    ''' <summary>
    ''' Sets quickviewPreviewLimit to 2 and reloads the current preview in the same way. This change
    ''' is not saved to the settings, so it lasts only for the current session.
    ''' </summary>
    Private Sub Label9_MouseDown(sender As Object, e As MouseEventArgs) Handles Label9.MouseDown
        On Error Resume Next
        If e.Button = MouseButtons.Left Then
            hideMenus()
            quickviewPreviewLimit = 2
            Dim vdn As String = lastQuickviewDn
            lastQuickviewDn = ":/?"
            Quickview(vdn, 0)
        End If
    End Sub


#Enable Warning IDE0051 ' Ungenutzte private Member entfernen

    Private Sub taskSel5_MouseDown(sender As Object, e As MouseEventArgs) Handles taskSel5.MouseDown
        On Error Resume Next
        ' The task label's own caption is passed to taskselExec, so the text shown decides which
        ' task runs.
        If e.Button = MouseButtons.Left Then taskselExec(taskSel5.Text)
    End Sub

    ''' <summary>
    ''' Fills the Form63 checklist with every item of the active pane in list order. Each item is
    ''' checked exactly when it is selected in the list. Form63 is then centred over that pane and
    ''' shown modally.
    ''' </summary>
    Private Sub VereinfachteAuswahlToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VereinfachteAuswahlToolStripMenuItem.Click
        On Error Resume Next
        Form63.CheckedListBox1.Items.Clear()

        If Form2.Fenster.Text = "2" Then
            For i = 0 To ListView2.Items.Count - 1
                If ListView2.Items(i).Selected Then Form63.CheckedListBox1.Items.Add(ListView2.Items(i).Text, True) Else Form63.CheckedListBox1.Items.Add(ListView2.Items(i).Text, False)
            Next
        Else
            For i = 0 To ListView1.Items.Count - 1
                If ListView1.Items(i).Selected Then Form63.CheckedListBox1.Items.Add(ListView1.Items(i).Text, True) Else Form63.CheckedListBox1.Items.Add(ListView1.Items(i).Text, False)
            Next
        End If

        Dim addLeft As Integer = 0
        ' When the bookmarks panel is shown, the panes start further right by its width, so that
        ' width is added to every horizontal position.
        If LesezeichenAnwendungenToolStripMenuItem.Checked = True Then addLeft = leftContainer.Width

        If Form2.Fenster.Text = "2" Then
            If DateifensterÜbereinanderToolStripMenuItem.Checked Then
                ' With the panes stacked, both span the same width, so the dialog is centred the
                ' same way for pane 2 as for pane 1.
                Form63.Left = addLeft + Me.Left + Fix(ListView1.Width / 2) - Form63.Width / 2
                Form63.Top = Me.Top + Fix(Me.Height / 2 - Form63.Height / 2)
            Else
                If GetSetting("Operation Center x64 Platform", "Settings", "Layout", 2) = 1 And AufgabenVorschauToolStripMenuItem.Checked Then
                    ' In layout 1 with the task preview shown, the right container's width is
                    ' added as well. The dialog is then clamped so its right edge stays inside the
                    ' working area.
                    Form63.Left = addLeft + Me.Left + ListView1.Width + ListView2.Left + Fix(ListView2.Width / 2) - Form63.Width / 2 + rightContainer.Width
                    If Form63.Left + Form63.Width > My.Computer.Screen.WorkingArea.Left + My.Computer.Screen.WorkingArea.Width Then Form63.Left = My.Computer.Screen.WorkingArea.Left + My.Computer.Screen.WorkingArea.Width - Form63.Width
                    Form63.Top = Me.Top + Fix(Me.Height / 2 - Form63.Height / 2)
                Else
                    Form63.Left = addLeft + Me.Left + ListView1.Width + ListView2.Left + Fix(ListView2.Width / 2) - Form63.Width / 2
                    If Form63.Left < My.Computer.Screen.WorkingArea.Left Then Form63.Left = My.Computer.Screen.WorkingArea.Left
                    Form63.Top = Me.Top + Fix(Me.Height / 2 - Form63.Height / 2)
                End If
            End If
        Else
            ' Example for the left pane: with Me.Left = 100, ListView1.Width = 600, Form63.Width =
            ' 300 and no bookmarks panel, Left = 100 + 300 - 150 = 250.
            Form63.Left = addLeft + Me.Left + Fix(ListView1.Width / 2) - Form63.Width / 2
            If Form63.Left < My.Computer.Screen.WorkingArea.Left Then Form63.Left = My.Computer.Screen.WorkingArea.Left
            Form63.Top = Me.Top + Fix(Me.Height / 2 - Form63.Height / 2)
        End If
        ' initForm is called after the list is filled and the position is set, just before the
        ' blocking ShowDialog.
        Form63.initForm()
        Form63.ShowDialog()
    End Sub

    Private Sub SicherentfernenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SicherentfernenToolStripMenuItem.Click
        On Error Resume Next
        Cursor = Cursors.WaitCursor
        checkHideMenu()
        ' The command is not run here. It is stored in the shared execStr field, Timer3 is
        ' started, and the wait cursor is left on.
        execStr = "RUNDLL32.EXE Shell32,Control_RunDLL hotplug.dll"
        Timer3.Enabled = True
    End Sub

    Private Sub NotizzettelToDosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NotizzettelToDosToolStripMenuItem.Click
        On Error Resume Next
        Cursor = Cursors.WaitCursor
        checkHideMenu()
        ' Uses the same execStr/Timer3 route to start the extension executable with the
        ' /notizzettel switch.
        execStr = My.Application.Info.DirectoryPath & "\OC-all-CPUs-Ext.exe /notizzettel"
        Timer3.Enabled = True
    End Sub

    Private Sub StatusToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles StatusToolStripMenuItem.Click
        On Error Resume Next
        ' Show_Status defaults to 1, so both status panels count as visible until the user turns
        ' them off.
        If GetSetting("Operation Center x64 Platform", "Settings", "Show_Status", 1) = 1 Then
            SaveSetting("Operation Center x64 Platform", "Settings", "Show_Status", 0)
            StatusToolStripMenuItem.Checked = False
            Status1.Visible = False
            Status2.Visible = False
        Else
            SaveSetting("Operation Center x64 Platform", "Settings", "Show_Status", 1)
            StatusToolStripMenuItem.Checked = True
            Status1.Visible = True
            Status2.Visible = True
        End If

    End Sub

    ''' <summary>
    ''' Toggles the key legend from the context menu. Unlike the toolbar button, it writes 1
    ''' explicitly instead of deleting the key. It also does not recalculate the layout or move
    ''' focus.
    ''' </summary>
    Private Sub TastenbelegungToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles TastenbelegungToolStripMenuItem1.Click
        On Error Resume Next
        If GetSetting("Operation Center x64 Platform", "Settings", "Show_Keys", 1) = 1 Then
            SaveSetting("Operation Center x64 Platform", "Settings", "Show_Keys", 0)
            TastenbelegungToolStripMenuItem1.Checked = False
            If Not GanzerBildschirmToolStripMenuItem.Checked Then
                Tastenbelegung.Visible = False
                spacerBottom.Visible = True
            End If
        Else
            SaveSetting("Operation Center x64 Platform", "Settings", "Show_Keys", 1)
            TastenbelegungToolStripMenuItem1.Checked = True
            If Not GanzerBildschirmToolStripMenuItem.Checked Then
                Tastenbelegung.Visible = True
                spacerBottom.Visible = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Each time the menu opens, both check marks are rebuilt from the saved settings. This keeps
    ''' them correct after either toggle path has run. Missing keys count as 1, so they show as
    ''' checked.
    ''' </summary>
    Private Sub ContextMenuStrip10_Opening(sender As Object, e As CancelEventArgs) Handles ContextMenuStrip10.Opening
        On Error Resume Next
        StatusToolStripMenuItem.Checked = False
        TastenbelegungToolStripMenuItem1.Checked = False
        If GetSetting("Operation Center x64 Platform", "Settings", "Show_Status", 1) = 1 Then StatusToolStripMenuItem.Checked = True
        If GetSetting("Operation Center x64 Platform", "Settings", "Show_Keys", 1) = 1 Then TastenbelegungToolStripMenuItem1.Checked = True
    End Sub

    ''' <summary>
    ''' With Taste = 1 this button minimizes the window. In any other state it closes the
    ''' drag-and-drop menu if that is open, and otherwise hides the open menus.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        On Error Resume Next
        If Taste = 1 Then
            ' Window bounds are saved only for a normal, non-maximized, non-full-screen window.
            ' This keeps a maximized or full-screen size from replacing the restore geometry saved
            ' for the next start.
            If WindowState = FormWindowState.Normal And isMaximized = 0 And GanzerBildschirmToolStripMenuItem.Checked = False Then
                SaveSetting("Operation Center x64 Platform", "Settings", "Window_left", Me.Left)
                SaveSetting("Operation Center x64 Platform", "Settings", "Window_top", Me.Top)
                SaveSetting("Operation Center x64 Platform", "Settings", "Window_width", Me.Width)
                SaveSetting("Operation Center x64 Platform", "Settings", "Window_height", Me.Height)
                SaveSetting("Operation Center x64 Platform", "Settings", "Window_maximized", 0)
            End If
            WindowState = FormWindowState.Minimized
        Else
            If DragDropMenu.Visible Then closeDropDownMenu() Else hideMenus()
        End If
    End Sub

    Private Sub EinfacheListeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EinfacheListeToolStripMenuItem.Click
        On Error Resume Next
        checkHideMenu()
        ' Focus goes to the pane already marked active, and Fenster is written again to match it
        ' before the list view is switched.
        If Form2.Fenster.Text = "2" Then
            ListView2.Focus()
            Form2.Fenster.Text = "2"
        Else
            ListView1.Focus()
            Form2.Fenster.Text = "1"
        End If
        Liste()
    End Sub

    Private Sub DetaillierteListeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DetaillierteListeToolStripMenuItem.Click
        On Error Resume Next
        checkHideMenu()
        If Form2.Fenster.Text = "2" Then
            ListView2.Focus()
            Form2.Fenster.Text = "2"
        Else
            ListView1.Focus()
            Form2.Fenster.Text = "1"
        End If
        Details()
    End Sub

    ''' <summary>
    ''' One-shot check for screen rotation. oldRes is compared with the current bounds written
    ''' height first. If oldRes was "1920x1080" and the screen now reports Height = 1920 and Width =
    ''' 1080, the strings match. oldRes then becomes "1080x1920" and the layout is rebuilt with
    ''' resizing(1).
    ''' </summary>
    Private Sub Timer34_Tick(sender As Object, e As EventArgs) Handles Timer34.Tick
        On Error Resume Next ' Neu: 25.05.2024
        Timer34.Enabled = False
        If oldRes = My.Computer.Screen.Bounds.Height.ToString & "x" & My.Computer.Screen.Bounds.Width.ToString Then
            oldRes = My.Computer.Screen.Bounds.Width.ToString & "x" & My.Computer.Screen.Bounds.Height.ToString
            resizing(1)
            ' Refresh repaints the form at once so the rebuilt layout is drawn.
            Refresh()
        End If
    End Sub

    Private Sub ToolStripButton14_MouseEnter(sender As Object, e As EventArgs) Handles ToolStripButton14.MouseEnter
        On Error Resume Next ' Neu: 21.04.2024
        ' The hover colour changes only on Windows 11 while Form64.isOn is "0", and only for the
        ' four dark designs. An unset Design setting counts as "Dunkelgrau". On hover the text
        ' turns black, and on leave it turns white again.
        If InStr(" " & My.Computer.Info.OSFullName, "Windows 11") > 0 And Form64.isOn.Text = "0" Then
            If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Dunkelgrau" Or GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Blau" Or GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Schwarz" Or GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Dunkelblau" Then ToolStripButton14.ForeColor = Color.Black
        End If
    End Sub

    Private Sub ToolStripButton14_MouseLeave(sender As Object, e As EventArgs) Handles ToolStripButton14.MouseLeave
        On Error Resume Next
        ' Undoes the hover colour under the same conditions.
        If InStr(" " & My.Computer.Info.OSFullName, "Windows 11") > 0 And Form64.isOn.Text = "0" Then
            If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Dunkelgrau" Or GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Blau" Or GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Schwarz" Or GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Dunkelblau" Then ToolStripButton14.ForeColor = Color.White
        End If
    End Sub

    Private Sub ToolStripButton2_MouseEnter(sender As Object, e As EventArgs) Handles ToolStripButton2.MouseEnter
        On Error Resume Next ' Neu: 21.04.2024
        ' Same hover rule as ToolStripButton14, applied to ToolStripButton2.
        If InStr(" " & My.Computer.Info.OSFullName, "Windows 11") > 0 And Form64.isOn.Text = "0" Then
            If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Dunkelgrau" Or GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Blau" Or GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Schwarz" Or GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Dunkelblau" Then ToolStripButton2.ForeColor = Color.Black
        End If
    End Sub

    Private Sub ToolStripButton2_MouseLeave(sender As Object, e As EventArgs) Handles ToolStripButton2.MouseLeave
        On Error Resume Next ' Neu: 21.04.2024
        ' Restores ToolStripButton2's white text when the pointer leaves, under the same
        ' conditions.
        If InStr(" " & My.Computer.Info.OSFullName, "Windows 11") > 0 And Form64.isOn.Text = "0" Then
            If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Dunkelgrau" Or GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Blau" Or GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Schwarz" Or GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Dunkelblau" Then ToolStripButton2.ForeColor = Color.White
        End If
    End Sub

    Private Sub ToolStripButton15_MouseEnter(sender As Object, e As EventArgs) Handles ToolStripButton15.MouseEnter
        On Error Resume Next ' Neu: 21.04.2024
        ' Same hover rule, applied to ToolStripButton15.
        If InStr(" " & My.Computer.Info.OSFullName, "Windows 11") > 0 And Form64.isOn.Text = "0" Then
            If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Dunkelgrau" Or GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Blau" Or GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Schwarz" Or GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Dunkelblau" Then ToolStripButton15.ForeColor = Color.Black
        End If
    End Sub
#Enable Warning IDE0060 ' Nicht verwendete Parameter entfernen
#Enable Warning IDE0051 ' Ungenutzte private Member entfernen
End Class
