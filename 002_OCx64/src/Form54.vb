' Runs a welcome dialog where the user picks the main window's layout, font size, menu bar
' visibility and a high-contrast mode, or applies a touch preset. Most handlers forward to Form1
' methods, or write values under "Operation Center x64 Platform" with SaveSetting and then ask
' Form1 to apply them. On load, the text is switched to English when Form2.lang is "1". The check
' boxes are then set from the stored settings, and stillLoading stops the CheckBox1 and CheckBox2
' handlers from writing those values back. Every handler uses On Error Resume Next, so a failing
' step is skipped and the following steps still run.
Imports System.IO

Public Class Form54

    ''' <summary>
    ''' Set to 1 by the CheckBox3 handler; Button1 then calls Form1.resizing(0) before closing.
    ''' </summary>
    Private check3Clicked
    ''' <summary>
    ''' Font_Size read when CheckBox3 is checked, and written back when it is unchecked unless the
    ''' size is then 14.
    ''' </summary>
    Private oldFontSize
    ''' <summary>
    ''' 1 if CheckBox1 was already checked before CheckBox3 forced it on, else 0; used to restore
    ''' CheckBox1 when CheckBox3 is cleared.
    ''' </summary>
    Private oldLargeSel = 0
    ''' <summary>
    ''' Stays 1 until the end of Form54_Load, so setting the check boxes from stored settings does
    ''' not save those settings again.
    ''' </summary>
    Private stillLoading = 1


    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        Form1.unsetLater()

        Dim CDrive = 0
        For Each drive As DriveInfo In DriveInfo.GetDrives()
            ' Compares the first two characters of the drive name and the program folder, ignoring
            ' case, so "C:\" matches "c:\Program Files\...".
            If LCase(Microsoft.VisualBasic.Left(drive.Name, 2)) = LCase(Microsoft.VisualBasic.Left(My.Application.Info.DirectoryPath, 2)) Then
                If drive.DriveType = DriveType.Fixed Then
                Else
                    CDrive = 1
                End If
            End If
        Next
        ' CDrive is 0 unless the program's drive is listed and is not a fixed disk, so removable
        ' or network drives skip the VELLETEC.exe launch.
        If CDrive = 0 Then
            ' The flag is written before Shell, so it already exists when VELLETEC.exe starts.
            SaveSetting("Operation Center x64 Platform", "Temporary", "VELLETEC_Quick", 1)
            Shell(My.Application.Info.DirectoryPath & "\VELLETEC.exe", AppWinStyle.NormalFocus)
        End If

        ' Only a CheckBox3 change made after loading leaves this at 1, because Form54_Load resets
        ' it.
        If check3Clicked = 1 Then
            Form1.resizing(0)
        End If
        Me.Close()
    End Sub


    ''' <summary>
    ''' Each layout button hands its click to the matching Form1 handler, passing this dialog as
    ''' sender.
    ''' </summary>
    Private Sub Layout0ToolStripButton_Click(sender As Object, e As EventArgs) Handles Layout0ToolStripButton.Click
        On Error Resume Next
        Form1.Layout0ToolStripButton_Click(Me, e)
    End Sub

    Private Sub Layout1ToolStripButton_Click(sender As Object, e As EventArgs) Handles Layout1ToolStripButton.Click
        On Error Resume Next
        Form1.Layout1ToolStripButton_Click(Me, e)


    End Sub

    Private Sub Layout2ToolStripButton_Click(sender As Object, e As EventArgs) Handles Layout2ToolStripButton.Click
        On Error Resume Next
        Form1.Layout2ToolStripButton_Click(Me, e)
    End Sub

    Private Sub Layout3ToolStripButton_Click(sender As Object, e As EventArgs) Handles Layout3ToolStripButton.Click
        On Error Resume Next
        Form1.Layout3ToolStripButton_Click(Me, e)
    End Sub

    Private Sub Layout4ToolStripButton_Click(sender As Object, e As EventArgs) Handles Layout4ToolStripButton.Click
        On Error Resume Next
        Form1.Layout4ToolStripButton_Click(Me, e)
    End Sub

    Private Sub LinkLabel2_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        On Error Resume Next
        ' Clicking the link toggles the layout list; a mouse press on the form or focus on
        ' CheckBox1 or Button1 hides it again.
        If layoutSelector.Visible = True Then
            layoutSelector.Visible = False
        Else
            ' Adds the top margin, height and bottom margin of layout buttons 0 to 5, then
            ' Layout9's height plus three times its top margin. With 22-pixel buttons and margins
            ' of 1 and 2, that gives 6 × 25 + 22 + 3 = 175.
            layoutSelector.Height = Layout0ToolStripButton.Margin.Top + Layout0ToolStripButton.Height + Layout0ToolStripButton.Margin.Bottom + Layout1ToolStripButton.Margin.Top + Layout1ToolStripButton.Height + Layout1ToolStripButton.Margin.Bottom + Layout2ToolStripButton.Margin.Top + Layout2ToolStripButton.Height + Layout2ToolStripButton.Margin.Bottom + Layout3ToolStripButton.Margin.Top + Layout3ToolStripButton.Height + Layout3ToolStripButton.Margin.Bottom + Layout4ToolStripButton.Margin.Top + Layout4ToolStripButton.Height + Layout4ToolStripButton.Margin.Bottom + Layout5ToolStripButton.Margin.Top + Layout5ToolStripButton.Height + Layout5ToolStripButton.Margin.Bottom + Layout9ToolStripButton.Margin.Top + Layout9ToolStripButton.Height + (Layout9ToolStripButton.Margin.Top * 2)
            layoutSelector.Visible = True
        End If
    End Sub

    Private Sub Form54_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        On Error Resume Next
        ' Any other value keeps the captions set in the designer.
        If Form2.lang.Text = "1" Then
            Me.Text = "Welcome to Operation Center"
            Button1.Text = "Done"
            CheckBox1.Text = "&Enlarged Font Size"
            CheckBox2.Text = "Do not hide &Menu Bar"
            CheckBox3.Text = "&Support for users with poor eyesight"
            Label1.Text = "Hello and welcome to Operation Center."
            Label3.Text = "Customize Operation Center to your needs:"
            LinkLabel2.Text = "Change Layout"
            LinkLabel3.Text = "Load optimal settings for touch operation"
            LinkLabel4.Text = "Continue later"
            Layout0ToolStripButton.Text = "&One file window with preview"
            Layout1ToolStripButton.Text = "&Two file windows without preview"
            Layout2ToolStripButton.Text = "Two file windows with &centered preview"
            Layout3ToolStripButton.Text = "Two file windows with &right-aligned preview"
            Layout4ToolStripButton.Text = "Two file windows with right-aligned &small preview"
            Layout5ToolStripButton.Text = "Two file windows with right-aligned preview (&Portrait Mode)"
            ' The doubled ampersand shows one literal "&", because a single one marks a mnemonic
            ' key.
            Layout9ToolStripButton.Text = "Bookmarks && Applications"
        End If

        ' When Form64.isOn is "1", the form takes Form64's back color, and the links are lightened
        ' in all three link states so they stay readable.
        If Form64.isOn.Text = "1" Then
            Me.BackColor = Form64.BackColor
            ToolStrip9.BackColor = Form64.BackColor

            LinkLabel2.ActiveLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel2.VisitedLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel2.LinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel3.ActiveLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel3.VisitedLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel3.LinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel4.ActiveLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel4.VisitedLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel4.LinkColor = Color.FromArgb(224, 224, 255)
        End If

        If (Form1.LesezeichenAnwendungenToolStripMenuItem.Checked = True) Then
            Layout9ToolStripButton.Checked = True
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "Show_Menu_always", 0) = 1 Then
            CheckBox2.Checked = True
        End If
        ' Any stored size of 9 or more counts as enlarged; the default of 8 leaves the box clear.
        If GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8) >= 9 Then
            CheckBox1.Checked = True
        End If
        ' Only the exact mix of size 11, grid lines and high contrast counts, so the touch size 14
        ' with both flags leaves CheckBox3 clear. Checking it here runs the CheckBox3 handler,
        ' which has no stillLoading guard.
        If GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8) = 11 And GetSetting("Operation Center x64 Platform", "Settings", "Grid_Lines", 0) = 1 And GetSetting("Operation Center x64 Platform", "Settings", "High_Contrast", 0) = 1 Then
            CheckBox3.Checked = True
        End If
        ' Reset after CheckBox3 is set, because its handler has just set this to 1.
        check3Clicked = 0
        stillLoading = 0
    End Sub

    Private Sub Form54_MouseDown(sender As Object, e As MouseEventArgs) Handles Me.MouseDown
        On Error Resume Next
        If layoutSelector.Visible = True Then
            layoutSelector.Visible = False
        End If
    End Sub

    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged
        On Error Resume Next
        If stillLoading = 1 Then
            Exit Sub
        End If
        ' Checking writes 8 and clearing writes 9, and both then hand over to
        ' Form1.ToolStripButton34_Click.
        If CheckBox1.Checked = True Then
            SaveSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8)
            Form1.ToolStripButton34_Click(Me, e)
        Else
            Dim wasMaximizedThenSet = 0
            ' Leaving the touch size 14: a window stored as maximized but not full screen is
            ' passed to Form1.maximizeWindow. The file windows are reloaded whenever the size was
            ' 14, whatever the window state.
            If GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8) = 14 Then
                If GetSetting("Operation Center x64 Platform", "Settings", "Window_maximized", 0) = 1 Then
                    If GetSetting("Operation Center x64 Platform", "Settings", "Full_Screen", 0) = 0 Then
                        Form1.maximizeWindow()
                    End If
                End If
                wasMaximizedThenSet = 1
            End If
            SaveSetting("Operation Center x64 Platform", "Settings", "Font_Size", 9)
            Form1.ToolStripButton34_Click(Me, e)
            ' The second file window is reloaded first, when it is shown, so Form2.Fenster ends at
            ' "1".
            If wasMaximizedThenSet = 1 Then
                If Form1.ZweitesDateifensterToolStripMenuItem1.Checked = True Then
                    Form2.Fenster.Text = "2"
                    Form1.EinlesenLokal()
                End If
                Form2.Fenster.Text = "1"
                Form1.EinlesenLokal()
            End If
        End If
    End Sub

    Private Sub CheckBox1_GotFocus(sender As Object, e As EventArgs) Handles CheckBox1.GotFocus
        On Error Resume Next
        If layoutSelector.Visible = True Then
            layoutSelector.Visible = False
        End If
    End Sub

    Private Sub LinkLabel1_GotFocus(sender As Object, e As EventArgs)
        On Error Resume Next
        If layoutSelector.Visible = True Then
            layoutSelector.Visible = False
        End If
    End Sub

    Private Sub Button1_GotFocus(sender As Object, e As EventArgs) Handles Button1.GotFocus
        On Error Resume Next
        If layoutSelector.Visible = True Then
            layoutSelector.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Closes without the unsetLater call, VELLETEC launch or resize that Button1 performs.
    ''' </summary>
    Private Sub LinkLabel4_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel4.LinkClicked
        On Error Resume Next
        Me.Close()
    End Sub

    Private Sub CheckBox2_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox2.CheckedChanged
        On Error Resume Next
        If stillLoading = 1 Then
            Exit Sub
        End If
        Dim oldWidth As Integer
        If CheckBox2.Checked = True Then
            SaveSetting("Operation Center x64 Platform", "Settings", "Show_Menu_always", 1)
            Form1.leftSpacer.SendToBack()
            Form1.MenüleisteNichtAusblendenToolStripMenuItem.Checked = True
            Form1.MenuStrip0.Visible = True
            ' The dialog's width is saved before Form1.hideMenus and restored afterwards, so this
            ' dialog keeps its size.
            oldWidth = Me.Width
            Form1.hideMenus()
            Form1.MenuStrip0.Visible = True
            ' These SendToBack calls set the relative z-order of the menu strip, header and
            ' movers; the control sent last ends up at the back.
            Form1.MenuStrip0.SendToBack()
            Form1.Header.SendToBack()
            Form1.Mover_T.SendToBack()
            Form1.Mover_L.SendToBack()
            Form1.Mover_R.SendToBack()
            Me.Width = oldWidth
        Else
            SaveSetting("Operation Center x64 Platform", "Settings", "Show_Menu_always", 0)
            Form1.MenüleisteNichtAusblendenToolStripMenuItem.Checked = False
            Form1.MenuStrip0.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Form1 toggles its menu item, and the button then copies the resulting state instead of
    ''' flipping its own.
    ''' </summary>
    Private Sub Layout9ToolStripButton_Click(Sender As Object, e As EventArgs) Handles Layout9ToolStripButton.Click
        On Error Resume Next
        Form1.LesezeichenAnwendungenToolStripMenuItem_Click(Me, e)
        If Form1.LesezeichenAnwendungenToolStripMenuItem.Checked = True Then
            Layout9ToolStripButton.Checked = True
        Else
            Layout9ToolStripButton.Checked = False
        End If
    End Sub

    Private Sub Layout5ToolStripButton_Click(sender As Object, e As EventArgs) Handles Layout5ToolStripButton.Click
        On Error Resume Next
        Form1.Layout5ToolStripButton_Click(Me, e)
    End Sub

    Private Sub LinkLabel3_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked
        On Error Resume Next
        If e.Button = MouseButtons.Left Then
            ' Does nothing if the preset is already in place: size 14, menu always shown, single
            ' selection allowed, and the window maximized or full screen.
            If GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8) = 14 And Form1.MenüleisteNichtAusblendenToolStripMenuItem.Checked = True And GetSetting("Operation Center x64 Platform", "Settings", "Allow_Single_Selection", 0) = 1 Then
                If GetSetting("Operation Center x64 Platform", "Settings", "Window_maximized", 0) = 1 Or GetSetting("Operation Center x64 Platform", "Settings", "Full_Screen", 0) = 1 Then
                    Exit Sub
                End If
            End If
            If GetSetting("Operation Center x64 Platform", "Settings", "Window_maximized", 0) = 0 Then
                Form1.maximizeWindow()
            End If
            ' Checking the boxes runs their handlers, which save Show_Menu_always and, if
            ' CheckBox1 changes, a Font_Size of 8.
            CheckBox2.Checked = True
            CheckBox1.Checked = True
            SaveSetting("Operation Center x64 Platform", "Settings", "Allow_Single_Selection", 1)
            ' Written after CheckBox1 is checked, so 14 replaces the 8 that CheckBox1's handler
            ' may have saved.
            SaveSetting("Operation Center x64 Platform", "Settings", "Font_Size", 14)
            Form1.setFontArt(14)
            ' The preview width is stored before Form1.resizing(2).
            SaveSetting("Operation Center x64 Platform", "Settings", "Preview_Width", 0.2)
            Form1.resizing(2)
            ' Both file windows are reloaded, second one first, so they pick up the new font.
            If Form1.ZweitesDateifensterToolStripMenuItem1.Checked = True Then
                Form2.Fenster.Text = "2"
                Form1.EinlesenLokal()
            End If
            Form2.Fenster.Text = "1"
            Form1.EinlesenLokal()
            If Form2.lang.Text = "1" Then
                MsgBox("The settings has been optimised for touch operation." & vbNewLine & vbNewLine & "Tap in a file window and hold for a second to open its context menu. There you will find the option ""Simplified Selection"", with which you can select files and folders by checking a box.", vbInformation, Me.Text)
            Else
                MsgBox("Die Einstellungen wurden für Touch-Bedienung optimiert." & vbNewLine & vbNewLine & "Tippen Sie in ein Dateifenster und halten Sie dies für eine Sekunde, um dessen Kontextmenü zu öffnen. Darin finden Sie die Option ""Vereinfachte Auswahl"", mit der Sie Dateien und Ordner durch das Setzen von Häkchen auswählen können.", vbInformation, Me.Text)
            End If
        End If
    End Sub

    Private Sub CheckBox3_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox3.CheckedChanged
        On Error Resume Next
        If CheckBox3.Checked = True Then
            ' CheckBox1's current state is remembered before it is forced on and disabled. Forcing
            ' it on can run its handler, which saves 8, so the size below is written afterwards.
            If CheckBox1.Checked = True Then
                oldLargeSel = 1
            Else
                oldLargeSel = 0
            End If
            CheckBox1.Checked = True
            CheckBox1.Enabled = False
            oldFontSize = GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8)
            ' Below 14 the size becomes 11, for example 9 becomes 11, while the touch size 14 is
            ' kept.
            If oldFontSize < 14 Then
                SaveSetting("Operation Center x64 Platform", "Settings", "Font_Size", 11)
            End If
            SaveSetting("Operation Center x64 Platform", "Settings", "Grid_Lines", 1)
            SaveSetting("Operation Center x64 Platform", "Settings", "High_Contrast", 1)
            Form1.ListView1.GridLines = True
            Form1.ListView2.GridLines = True
        Else
            If oldLargeSel = 1 Then
                CheckBox1.Checked = True
            Else
                CheckBox1.Checked = False
            End If
            CheckBox1.Enabled = True
            ' A size of 14 set meanwhile is kept; any other size goes back to the value saved when
            ' the box was checked.
            If GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8) = 14 Then
            Else
                SaveSetting("Operation Center x64 Platform", "Settings", "Font_Size", oldFontSize)
            End If
            ' The keys are deleted rather than set to 0; reading them later falls back to the
            ' default of 0.
            DeleteSetting("Operation Center x64 Platform", "Settings", "Grid_Lines")
            DeleteSetting("Operation Center x64 Platform", "Settings", "High_Contrast")
            Form1.ListView1.GridLines = False
            Form1.ListView2.GridLines = False
        End If
        ' Form1 applies the contrast setting and the stored font size whichever way the box
        ' changed.
        Form1.updateContrastSetting()
        Form1.setFontArt(GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8))
        check3Clicked = 1
    End Sub
End Class
