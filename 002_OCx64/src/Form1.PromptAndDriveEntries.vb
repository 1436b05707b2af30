' Handles several main-form menu commands and a popup list of drive entries. The prompt command
' writes a small batch file to the work folder and starts it. That file switches to the active
' pane's folder and launches cmd or PowerShell. Other commands open the font-size window and the
' dialog that makes a drive from the current folder, or duplicate the selection. Each drive entry
' NavCDrvNN has a ...cl routine that copies navContainerFenster into Form2.Fenster. That routine
' then puts the entry's drive root into that pane's location, reloads through EinlesenLokal and
' hides NavContainer.
Imports System.Drawing.Drawing2D
Imports System.Drawing.Text
Imports System.Windows.Forms.ListView

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub EingabeaufforderungToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EingabeaufforderungToolStripMenuItem.Click
        ' With errors ignored, a failing step does not stop the handler, so later lines still run.
        ' For example, DeleteFile on a file that is not there is skipped.
        On Error Resume Next
        ' Both conditions are always evaluated because And does not short-circuit. The prompt is
        ' skipped only when a batch file is still present and canDeleteCmdProcess is 0. If the
        ' file is absent, or the flag is non-zero, the file is rebuilt.
        If My.Computer.FileSystem.FileExists(Form2.WorkDir.Text + "~runcmd.bat") And canDeleteCmdProcess = 0 Then
            Exit Sub
        End If
        Cursor = Cursors.WaitCursor
        ' Removes the previous batch file so FileOpen below starts from an empty file.
        My.Computer.FileSystem.DeleteFile(Form2.WorkDir.Text + "~runcmd.bat")
        ' Clearing the flag means a later call that finds the batch file still present will leave
        ' at the guard above. It stays that way until canDeleteCmdProcess is set to a non-zero
        ' value again.
        canDeleteCmdProcess = 0
        checkHideMenu()
        ' File number 1 is opened for output and closed again by FileClose(1) before the file is
        ' started.
        FileOpen(1, Form2.WorkDir.Text + "~runcmd.bat", OpenMode.Output)
        PrintLine(1, "@cls")
        ' Fenster "2" selects the second pane, so its Location_b is used; any other value uses
        ' Location.
        If Form2.Fenster.Text = "2" Then
            ' The first two characters form the drive, e.g. "D:\Data" gives "@D:". It is needed
            ' because chdir in cmd changes the folder but not the current drive.
            PrintLine(1, "@" + Microsoft.VisualBasic.Left(Form2.Location_b.Text, 2))
            ' Quotes keep folder names with spaces as one argument, e.g. @chdir "D:\My Data".
            PrintLine(1, "@chdir """ + Form2.Location_b.Text + """")
        Else
            PrintLine(1, "@" + Microsoft.VisualBasic.Left(Form2.Location.Text, 2))
            PrintLine(1, "@chdir """ + Form2.Location.Text + """")
        End If
        PrintLine(1, "cls")
        ' runCorrectCommand = 1 is a one-shot request to use the text typed in ToolStripTextBox1.
        ' It is reset at once, so the next call falls back to the saved setting.
        If runCorrectCommand = 1 Then
            runCorrectCommand = 0
            ' The comparison is case-insensitive, so "PowerShell" also matches. Any other text,
            ' including empty, starts cmd.
            If LCase(ToolStripTextBox1.Text) = "powershell" Then
                PrintLine(1, "@powershell")
            Else
                PrintLine(1, "@cmd")
            End If
        Else
            ' Reads Use_PowerShell from the VB settings store with default 0. Only a stored value
            ' of 1 starts PowerShell; a missing key starts cmd.
            If GetSetting("Operation Center x64 Platform", "Settings", "Use_PowerShell", 0) = 1 Then
                PrintLine(1, "@powershell")

            Else
                PrintLine(1, "@cmd")
            End If
        End If
        PrintLine(1, "cls")
        FileClose(1)
        ' Shell starts the batch file in a normal focused window and returns without waiting for
        ' it. The cursor is restored right away, not when the prompt closes.
        Shell(Form2.WorkDir.Text + "~runcmd.bat", AppWinStyle.NormalFocus)
        Cursor = Cursors.Arrow
    End Sub

    Sub unsetOrder()
        ' Resets order to 0; nothing else in this routine depends on it.
        order = 0
    End Sub

    Private Sub SchriftgrößeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SchriftgrößeToolStripMenuItem.Click
        On Error Resume Next
        checkHideMenu()
        Form43.setOnLoad()
        ' Places Form43 at 60 percent of ToolStripButton14's width, truncated by Fix, e.g. a width
        ' of 75 gives Left = 45.
        Form43.Left = Fix(ToolStripButton14.Width * 0.6)
        ' Top is twice the toolbar height, e.g. a height of 25 gives 50.
        Form43.Top = ToolStrip1.Height * 2
        ' Font_Size defaults to 8 when never saved. A stored value outside the TrackBar's range
        ' throws, and the error is skipped, so the TrackBar keeps its previous value.
        Form43.TrackBar1.Value = GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8)
        ' UpdateStatus and initForm run after the TrackBar value is set and before the window is
        ' shown.
        Form43.UpdateStatus()
        Form43.initForm()
        Form43.Show()
    End Sub

    Private Sub LaufwerkAusDiesemOrdnerErstellenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LaufwerkAusDiesemOrdnerErstellenToolStripMenuItem.Click
        On Error Resume Next
        checkHideMenu()
        Form44.initForm()
        ' An empty ComboBox1 after initForm counts as no free drive letter. The dialog is then
        ' closed with an error message instead of being shown.
        If Form44.ComboBox1.Items.Count = 0 Then
            ' lang "1" picks the English text; every other value gets the German one.
            If Form2.lang.Text = "1" Then
                MsgBox("All drive letters are already taken. Another drive cannot be created the moment.", MsgBoxStyle.Critical, Form44.Text)
            Else
                MsgBox("Es sind bereits alle Laufwerksbuchstaben vergeben. Ein weiteres Laufwerk kann daher zurzeit nicht erstellt werden.", MsgBoxStyle.Critical, Form44.Text)
            End If
            Form44.Close()
        Else
            If Form2.lang.Text = "1" Then
                ' The label shows the folder of the active pane, so the user sees which folder the
                ' new drive will point to.
                If Form2.Fenster.Text = "2" Then
                    Form44.Label3.Text = "Folder:" + vbNewLine + (Form2.Location_b.Text)
                Else
                    Form44.Label3.Text = "Folder:" + vbNewLine + (Form2.Location.Text)
                End If
            Else
                If Form2.Fenster.Text = "2" Then
                    Form44.Label3.Text = "Ordner:" + vbNewLine + (Form2.Location_b.Text)
                Else
                    Form44.Label3.Text = "Ordner:" + vbNewLine + (Form2.Location.Text)
                End If
            End If
            ' Shown modally, so this handler returns only after the dialog is closed.
            Form44.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Acts only when the popup was opened by keyboard (navOpenedByKey = 1); mouse use goes through
    ''' the MouseDown handlers.
    ''' </summary>
    Private Sub NavCDrv15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NavCDrv15.Click
        On Error Resume Next
        ' Only a key-opened popup reacts to Click here.
        If navOpenedByKey = 1 Then
            NavCDrv15cl()
        End If
    End Sub

    Private Sub NavCDrv17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NavCDrv17.Click
        On Error Resume Next
        If navOpenedByKey = 1 Then
            NavCDrv17cl()
        End If
    End Sub


    ''' <summary>
    ''' When navOpenedByKey is 0, only the left button selects the entry and other buttons are
    ''' ignored. When it is non-zero, any button selects it.
    ''' </summary>
    Private Sub NavCDrv17_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NavCDrv17.MouseDown
        On Error Resume Next
        If navOpenedByKey = 0 Then
            If e.Button = MouseButtons.Left Then
            Else
                Exit Sub
            End If
        End If
        NavCDrv17cl()
    End Sub

    ''' <summary>
    ''' Shared by the Click and MouseDown handlers of this entry, so both paths end in the same
    ''' navigation.
    ''' </summary>
    Sub NavCDrv17cl()
        On Error Resume Next
        ' Copies the pane the popup belongs to into Form2.Fenster, so the test below and
        ' EinlesenLokal use that pane.
        If navContainerFenster = 2 Then
            Form2.Fenster.Text = "2"
        Else
            Form2.Fenster.Text = "1"
        End If
        If Form2.Fenster.Text = "2" Then
            ' Keeps the first two characters of the entry text and adds a backslash, e.g. "E:
            ' Backup" becomes "E:\". The text must begin with the drive letter and colon.
            Form2.Location_b.Text = Microsoft.VisualBasic.Left(NavCDrv17.Text, 2) & "\"
        Else
            Form2.Location.Text = Microsoft.VisualBasic.Left(NavCDrv17.Text, 2) & "\"
        End If
        ' Reload runs after the location is set, so the list shows the new drive; the popup is
        ' hidden only afterwards.
        EinlesenLokal()
        NavContainer.Visible = False
    End Sub

    ''' <summary>
    ''' Same key-only Click rule as the other entries, for NavCDrv18.
    ''' </summary>
    Private Sub NavCDrv18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NavCDrv18.Click
        On Error Resume Next
        If navOpenedByKey = 1 Then
            NavCDrv18cl()
        End If
    End Sub

    ''' <summary>
    ''' Same button filter as NavCDrv17's MouseDown: left button only when navOpenedByKey is 0.
    ''' </summary>
    Private Sub NavCDrv18_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NavCDrv18.MouseDown
        On Error Resume Next
        If navOpenedByKey = 0 Then
            If e.Button = MouseButtons.Left Then
            Else
                Exit Sub
            End If
        End If
        NavCDrv18cl()
    End Sub

    ''' <summary>
    ''' Sets the selected pane's location to NavCDrv18's drive root, reloads and hides the popup.
    ''' </summary>
    Sub NavCDrv18cl()
        On Error Resume Next
        If navContainerFenster = 2 Then
            Form2.Fenster.Text = "2"
        Else
            Form2.Fenster.Text = "1"
        End If
        If Form2.Fenster.Text = "2" Then
            Form2.Location_b.Text = Microsoft.VisualBasic.Left(NavCDrv18.Text, 2) & "\"
        Else
            Form2.Location.Text = Microsoft.VisualBasic.Left(NavCDrv18.Text, 2) & "\"
        End If
        EinlesenLokal()
        NavContainer.Visible = False
    End Sub

    ''' <summary>
    ''' Key-only Click for NavCDrv19.
    ''' </summary>
    Private Sub NavCDrv19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NavCDrv19.Click
        On Error Resume Next
        If navOpenedByKey = 1 Then
            NavCDrv19cl()
        End If
    End Sub

    ''' <summary>
    ''' Left button only unless the popup was opened by key.
    ''' </summary>
    Private Sub NavCDrv19_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NavCDrv19.MouseDown
        On Error Resume Next
        If navOpenedByKey = 0 Then
            If e.Button = MouseButtons.Left Then
            Else
                Exit Sub
            End If
        End If
        NavCDrv19cl()
    End Sub

    ''' <summary>
    ''' Navigates the chosen pane to NavCDrv19's drive root.
    ''' </summary>
    Sub NavCDrv19cl()
        On Error Resume Next
        If navContainerFenster = 2 Then
            Form2.Fenster.Text = "2"
        Else
            Form2.Fenster.Text = "1"
        End If
        If Form2.Fenster.Text = "2" Then
            Form2.Location_b.Text = Microsoft.VisualBasic.Left(NavCDrv19.Text, 2) & "\"
        Else
            Form2.Location.Text = Microsoft.VisualBasic.Left(NavCDrv19.Text, 2) & "\"
        End If
        EinlesenLokal()
        NavContainer.Visible = False
    End Sub

    ''' <summary>
    ''' Key-only Click for NavCDrv20.
    ''' </summary>
    Private Sub NavCDrv20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NavCDrv20.Click
        On Error Resume Next
        If navOpenedByKey = 1 Then
            NavCDrv20cl()
        End If
    End Sub

    ''' <summary>
    ''' Same button filter for NavCDrv20.
    ''' </summary>
    Private Sub NavCDrv20_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NavCDrv20.MouseDown
        On Error Resume Next
        If navOpenedByKey = 0 Then
            If e.Button = MouseButtons.Left Then
            Else
                Exit Sub
            End If
        End If
        NavCDrv20cl()
    End Sub

    ''' <summary>
    ''' Navigates the chosen pane to NavCDrv20's drive root.
    ''' </summary>
    Sub NavCDrv20cl()
        On Error Resume Next
        If navContainerFenster = 2 Then
            Form2.Fenster.Text = "2"
        Else
            Form2.Fenster.Text = "1"
        End If
        If Form2.Fenster.Text = "2" Then
            Form2.Location_b.Text = Microsoft.VisualBasic.Left(NavCDrv20.Text, 2) & "\"
        Else
            Form2.Location.Text = Microsoft.VisualBasic.Left(NavCDrv20.Text, 2) & "\"
        End If
        EinlesenLokal()
        NavContainer.Visible = False
    End Sub

    ''' <summary>
    ''' Key-only Click for NavCDrv21.
    ''' </summary>
    Private Sub NavCDrv21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NavCDrv21.Click
        On Error Resume Next
        If navOpenedByKey = 1 Then
            NavCDrv21cl()
        End If
    End Sub

    ''' <summary>
    ''' Same button filter for NavCDrv21.
    ''' </summary>
    Private Sub NavCDrv21_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NavCDrv21.MouseDown
        On Error Resume Next
        If navOpenedByKey = 0 Then
            If e.Button = MouseButtons.Left Then
            Else
                Exit Sub
            End If
        End If
        NavCDrv21cl()
    End Sub

    ''' <summary>
    ''' Navigates the chosen pane to NavCDrv21's drive root.
    ''' </summary>
    Sub NavCDrv21cl()
        On Error Resume Next
        If navContainerFenster = 2 Then
            Form2.Fenster.Text = "2"
        Else
            Form2.Fenster.Text = "1"
        End If
        If Form2.Fenster.Text = "2" Then
            Form2.Location_b.Text = Microsoft.VisualBasic.Left(NavCDrv21.Text, 2) & "\"
        Else
            Form2.Location.Text = Microsoft.VisualBasic.Left(NavCDrv21.Text, 2) & "\"
        End If
        EinlesenLokal()
        NavContainer.Visible = False
    End Sub

    ''' <summary>
    ''' Key-only Click for NavCDrv22.
    ''' </summary>
    Private Sub NavCDrv22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NavCDrv22.Click
        On Error Resume Next
        If navOpenedByKey = 1 Then
            NavCDrv22cl()
        End If
    End Sub

    ''' <summary>
    ''' Same button filter for NavCDrv22.
    ''' </summary>
    Private Sub NavCDrv22_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NavCDrv22.MouseDown
        On Error Resume Next
        If navOpenedByKey = 0 Then
            If e.Button = MouseButtons.Left Then
            Else
                Exit Sub
            End If
        End If
        NavCDrv22cl()
    End Sub

    ''' <summary>
    ''' Navigates the chosen pane to NavCDrv22's drive root.
    ''' </summary>
    Sub NavCDrv22cl()
        On Error Resume Next
        If navContainerFenster = 2 Then
            Form2.Fenster.Text = "2"
        Else
            Form2.Fenster.Text = "1"
        End If
        If Form2.Fenster.Text = "2" Then
            Form2.Location_b.Text = Microsoft.VisualBasic.Left(NavCDrv22.Text, 2) & "\"
        Else
            Form2.Location.Text = Microsoft.VisualBasic.Left(NavCDrv22.Text, 2) & "\"
        End If
        EinlesenLokal()
        NavContainer.Visible = False
    End Sub

    ''' <summary>
    ''' Key-only Click for NavCDrv23.
    ''' </summary>
    Private Sub NavCDrv23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NavCDrv23.Click
        On Error Resume Next
        If navOpenedByKey = 1 Then
            NavCDrv23cl()
        End If
    End Sub

    ''' <summary>
    ''' Same button filter for NavCDrv23.
    ''' </summary>
    Private Sub NavCDrv23_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NavCDrv23.MouseDown
        On Error Resume Next
        If navOpenedByKey = 0 Then
            If e.Button = MouseButtons.Left Then
            Else
                Exit Sub
            End If
        End If
        NavCDrv23cl()
    End Sub

    ''' <summary>
    ''' Navigates the chosen pane to NavCDrv23's drive root.
    ''' </summary>
    Sub NavCDrv23cl()
        On Error Resume Next
        If navContainerFenster = 2 Then
            Form2.Fenster.Text = "2"
        Else
            Form2.Fenster.Text = "1"
        End If
        If Form2.Fenster.Text = "2" Then
            Form2.Location_b.Text = Microsoft.VisualBasic.Left(NavCDrv23.Text, 2) & "\"
        Else
            Form2.Location.Text = Microsoft.VisualBasic.Left(NavCDrv23.Text, 2) & "\"
        End If
        EinlesenLokal()
        NavContainer.Visible = False
    End Sub

    ''' <summary>
    ''' Key-only Click for NavCDrv24.
    ''' </summary>
    Private Sub NavCDrv24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NavCDrv24.Click
        On Error Resume Next
        If navOpenedByKey = 1 Then
            NavCDrv24cl()
        End If
    End Sub

    ''' <summary>
    ''' Same button filter for NavCDrv24.
    ''' </summary>
    Private Sub NavCDrv24_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NavCDrv24.MouseDown
        On Error Resume Next
        If navOpenedByKey = 0 Then
            If e.Button = MouseButtons.Left Then
            Else
                Exit Sub
            End If
        End If
        NavCDrv24cl()
    End Sub

    ''' <summary>
    ''' Navigates the chosen pane to NavCDrv24's drive root.
    ''' </summary>
    Sub NavCDrv24cl()
        On Error Resume Next
        If navContainerFenster = 2 Then
            Form2.Fenster.Text = "2"
        Else
            Form2.Fenster.Text = "1"
        End If
        If Form2.Fenster.Text = "2" Then
            Form2.Location_b.Text = Microsoft.VisualBasic.Left(NavCDrv24.Text, 2) & "\"
        Else
            Form2.Location.Text = Microsoft.VisualBasic.Left(NavCDrv24.Text, 2) & "\"
        End If
        EinlesenLokal()
        NavContainer.Visible = False
    End Sub

    ''' <summary>
    ''' Key-only Click for NavCDrv25.
    ''' </summary>
    Private Sub NavCDrv25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NavCDrv25.Click
        On Error Resume Next
        If navOpenedByKey = 1 Then
            NavCDrv25cl()
        End If
    End Sub

    ''' <summary>
    ''' Same button filter for NavCDrv25.
    ''' </summary>
    Private Sub NavCDrv25_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NavCDrv25.MouseDown
        On Error Resume Next
        If navOpenedByKey = 0 Then
            If e.Button = MouseButtons.Left Then
            Else
                Exit Sub
            End If
        End If
        NavCDrv25cl()
    End Sub

    ''' <summary>
    ''' Navigates the chosen pane to NavCDrv25's drive root.
    ''' </summary>
    Sub NavCDrv25cl()
        On Error Resume Next
        If navContainerFenster = 2 Then
            Form2.Fenster.Text = "2"
        Else
            Form2.Fenster.Text = "1"
        End If
        If Form2.Fenster.Text = "2" Then
            Form2.Location_b.Text = Microsoft.VisualBasic.Left(NavCDrv25.Text, 2) & "\"
        Else
            Form2.Location.Text = Microsoft.VisualBasic.Left(NavCDrv25.Text, 2) & "\"
        End If
        EinlesenLokal()
        NavContainer.Visible = False
    End Sub

    ''' <summary>
    ''' Key-only Click for NavCDrv26.
    ''' </summary>
    Private Sub NavCDrv26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NavCDrv26.Click
        On Error Resume Next
        If navOpenedByKey = 1 Then
            NavCDrv26cl()
        End If
    End Sub

    ''' <summary>
    ''' Same button filter for NavCDrv26.
    ''' </summary>
    Private Sub NavCDrv26_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NavCDrv26.MouseDown
        On Error Resume Next
        If navOpenedByKey = 0 Then
            If e.Button = MouseButtons.Left Then
            Else
                Exit Sub
            End If
        End If
        NavCDrv26cl()
    End Sub

    ''' <summary>
    ''' Navigates the chosen pane to NavCDrv26's drive root.
    ''' </summary>
    Sub NavCDrv26cl()
        On Error Resume Next
        If navContainerFenster = 2 Then
            Form2.Fenster.Text = "2"
        Else
            Form2.Fenster.Text = "1"
        End If
        If Form2.Fenster.Text = "2" Then
            Form2.Location_b.Text = Microsoft.VisualBasic.Left(NavCDrv26.Text, 2) & "\"
        Else
            Form2.Location.Text = Microsoft.VisualBasic.Left(NavCDrv26.Text, 2) & "\"
        End If
        EinlesenLokal()
        NavContainer.Visible = False
    End Sub

    ''' <summary>
    ''' Key-only Click for NavCDrv27.
    ''' </summary>
    Private Sub NavCDrv27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NavCDrv27.Click
        On Error Resume Next
        If navOpenedByKey = 1 Then
            NavCDrv27cl()
        End If
    End Sub

    ''' <summary>
    ''' Same button filter for NavCDrv27.
    ''' </summary>
    Private Sub NavCDrv27_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NavCDrv27.MouseDown
        On Error Resume Next
        If navOpenedByKey = 0 Then
            If e.Button = MouseButtons.Left Then
            Else
                Exit Sub
            End If
        End If
        NavCDrv27cl()
    End Sub

    ''' <summary>
    ''' Navigates the chosen pane to NavCDrv27's drive root.
    ''' </summary>
    Sub NavCDrv27cl()
        On Error Resume Next
        If navContainerFenster = 2 Then
            Form2.Fenster.Text = "2"
        Else
            Form2.Fenster.Text = "1"
        End If
        If Form2.Fenster.Text = "2" Then
            Form2.Location_b.Text = Microsoft.VisualBasic.Left(NavCDrv27.Text, 2) & "\"
        Else
            Form2.Location.Text = Microsoft.VisualBasic.Left(NavCDrv27.Text, 2) & "\"
        End If
        EinlesenLokal()
        NavContainer.Visible = False
    End Sub

    ''' <summary>
    ''' Same navigation for NavCDrv28: picks the pane from navContainerFenster, sets that pane's
    ''' location to the entry's first two characters plus a backslash, reloads and hides the popup.
    ''' </summary>
    Sub NavCDrv28cl()
        On Error Resume Next
        If navContainerFenster = 2 Then
            Form2.Fenster.Text = "2"
        Else
            Form2.Fenster.Text = "1"
        End If
        If Form2.Fenster.Text = "2" Then
            Form2.Location_b.Text = Microsoft.VisualBasic.Left(NavCDrv28.Text, 2) & "\"
        Else
            Form2.Location.Text = Microsoft.VisualBasic.Left(NavCDrv28.Text, 2) & "\"
        End If
        EinlesenLokal()
        NavContainer.Visible = False
    End Sub

    ''' <summary>
    ''' Same navigation for NavCDrv29. An entry text shorter than two characters yields only what is
    ''' there plus a backslash.
    ''' </summary>
    Sub NavCDrv29cl()
        On Error Resume Next
        If navContainerFenster = 2 Then
            Form2.Fenster.Text = "2"
        Else
            Form2.Fenster.Text = "1"
        End If
        If Form2.Fenster.Text = "2" Then
            Form2.Location_b.Text = Microsoft.VisualBasic.Left(NavCDrv29.Text, 2) & "\"
        Else
            Form2.Location.Text = Microsoft.VisualBasic.Left(NavCDrv29.Text, 2) & "\"
        End If
        EinlesenLokal()
        NavContainer.Visible = False
    End Sub

    Private Sub DuplizierenToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DuplizierenToolStripMenuItem1.Click
        On Error Resume Next
        ' Runs checkHideMenu first, as the other menu handlers here do, and then Duplizieren.
        checkHideMenu()
        Duplizieren()
    End Sub
End Class
