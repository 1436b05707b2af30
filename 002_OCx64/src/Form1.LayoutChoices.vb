' Handles the preview's copy and search buttons, plus the toolbar and menu entries that switch
' screen layouts, turn the second file window and the task preview on or off, stack the file
' windows and enter full screen. Choices are stored with SaveSetting under "Operation Center x64
' Platform"/"Settings" and read back with GetSetting; the stored "Layout" value is "0" without
' preview, "1" for the layout entered through a restart, and "2" with preview. Switching into
' layout 1 calls restartApp(), and every layout button that leaves it does too. Other switches
' apply live by setting the menu check marks, raising the overlay menus and calling resizing(2)
' and resizingTabs(). Form2.Fenster.Text is shared state naming the active file window, "1" or
' "2", and is set to "2" around EinlesenLokal() calls; every handler runs under On Error Resume
' Next, so a failing step is skipped and the rest still runs.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Copies what the preview shows: the selected text of RichTextBox1, or all of it when nothing
    ''' is selected; the current grid cell via quickviewCurrCellContent; or the picture. Each
    ''' visible view writes to the clipboard in turn, so if several were visible the last one
    ''' written replaces the others. A failing clipboard call is skipped by On Error Resume Next,
    ''' and the cursor is still set back to the arrow.
    ''' </summary>
    Private Sub qTaskSel0_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles qTaskSel0.MouseDown
        ' Kopieren
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Cursor = Cursors.WaitCursor

            ' Read before hideMenus() so focus returns to the file window that was active when the
            ' click came in; "2" means ListView2 and any other value means ListView1.
            Dim lastFenster = Form2.Fenster.Text
            hideMenus()

            If lastFenster = "2" Then
                ListView2.Focus()
            Else
                ListView1.Focus()
            End If

            If RichTextBox1.Visible = True Then ' Falls Text-Vorschau        
                If RichTextBox1.SelectionLength = 0 Then
                    Clipboard.SetText(RichTextBox1.Text)
                Else
                    Clipboard.SetText(RichTextBox1.SelectedText)
                End If

            End If

            If DataGridView1.Visible = True Then
                Clipboard.SetText(quickviewCurrCellContent) ' falls Windows Update Log Vorschau
            End If

            If PictureBox1.Visible = True Then
                Clipboard.SetImage(PictureBox1.Image)
            End If
            

            Cursor = Cursors.Arrow
        End If
    End Sub

    ''' <summary>
    ''' Toggles the search box above the preview's search button. Opening it places the box just
    ''' above the button, focuses TextBox1 and also calls its GotFocus handler directly with the
    ''' mouse event args.
    ''' </summary>
    Private Sub qTaskSel1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles qTaskSel1.MouseDown
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Dim lastFenster = Form2.Fenster.Text
            hideMenus()

            If lastFenster = "2" Then
                ListView2.Focus()
            Else
                ListView1.Focus()
            End If

            ' Suchen            
            If suchContainer.Visible = True Then
                suchContainer.Visible = False
            Else
                ' Adds the Top of Vorschau and Panel9 to the button's own Top, then lifts the box
                ' by its height plus a 5 px gap. Example: 100 + 400 + 8 with height 60 gives 100 +
                ' 400 + 8 - 60 - 5 = 443.
                suchContainer.Top = Vorschau.Top + Panel9.Top + qTaskSel1.Top - suchContainer.Height - 5
                suchContainer.Visible = True
                TextBox1.Focus()
                TextBox1_GotFocus(Me, e)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Sets the preview layout with a single file window and a wide preview: Layout "2", preview
    ''' width 0.45, second window off. The stored Layout is read before it is overwritten, because
    ''' leaving layout 1 needs a restart instead of a live rearrangement.
    ''' </summary>
    Public Sub Layout0ToolStripButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Layout0ToolStripButton.Click
        On Error Resume Next
        Dim restart = 0
        ' GetSetting returns a string, and comparing it with the number 1 makes VB convert it, so
        ' a stored "1" matches.
        If GetSetting("Operation Center x64 Platform", "Settings", "Layout", "2") = 1 Then restart = 1

        SaveSetting("Operation Center x64 Platform", "Settings", "Layout", "2")

        SaveSetting("Operation Center x64 Platform", "Settings", "Preview_Width", 0.45)

        SaveSetting("Operation Center x64 Platform", "Settings", "2nd", "0")

        ' When the file windows are stacked, the stacking handler flips the stored flag back to
        ' "0" and docks Dateifenster2 to the right again, so this layout always starts side by
        ' side.
        If GetSetting("Operation Center x64 Platform", "Settings", "Dateifenster_übereinander", "0") = 1 Then
            DateifensterÜbereinanderToolStripMenuItem_Click(Me, e)
        End If

        If restart = 1 Then
            ' Restart App           
            restartApp()

        Else

            ' When the preview is meant for the second screen, that screen is activated before the
            ' main window is resized.
            If quickviewOn2ndScreen = 1 Then Activate2ndScreen()

            ' The preview gets 45% of the full screen width; for example, 1920 px gives Fix(864.0)
            ' = 864.
            rightContainer.Width = CInt(Fix(My.Computer.Screen.Bounds.Width * 0.45))
            Line2.Visible = True
            ZweitesDateifensterToolStripMenuItem1.Checked = False
            AufgabenVorschauToolStripMenuItem.Checked = True
            SaveSetting("Operation Center x64 Platform", "Settings", "Dateifenster_Breite", 0.5)

            resizing(2)
            resizingTabs()

            ListView1.Focus()

        End If


    End Sub

    ''' <summary>
    ''' Sets the layout without the task preview but with both file windows: Layout "0" and second
    ''' window on, with the stored preview width left unchanged. openSec records, before the check
    ''' mark changes, whether the second window still has to be filled.
    ''' </summary>
    Public Sub Layout1ToolStripButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Layout1ToolStripButton.Click
        On Error Resume Next
        Dim restart = 0
        If GetSetting("Operation Center x64 Platform", "Settings", "Layout", "2") = 1 Then restart = 1

        Dim openSec = 0
        If ZweitesDateifensterToolStripMenuItem1.Checked = False Then openSec = 1

        SaveSetting("Operation Center x64 Platform", "Settings", "Layout", "0")

        SaveSetting("Operation Center x64 Platform", "Settings", "2nd", "1")

        If GetSetting("Operation Center x64 Platform", "Settings", "Dateifenster_übereinander", "0") = 1 Then
            DateifensterÜbereinanderToolStripMenuItem_Click(Me, e)
        End If

        If restart = 1 Then
            ' Restart App            
            restartApp()

        Else

            Line2.Visible = True
            ZweitesDateifensterToolStripMenuItem1.Checked = True
            AufgabenVorschauToolStripMenuItem.Checked = False
            SaveSetting("Operation Center x64 Platform", "Settings", "Dateifenster_Breite", 0.5)

            ' Raises the overlay menus above the re-laid-out panels. Each BringToFront puts its
            ' control on top, so FavMenu ends up topmost.
            MainMenu.BringToFront()
            DragDropMenu.BringToFront()
            SearchMenu.BringToFront()
            NavContainer.BringToFront()
            ViewMenu.BringToFront()
            FavMenu.BringToFront()

            resizing(2)
            resizingTabs()

            If openSec = 1 Then
                ' Fenster is "2" only during the EinlesenLokal() call and is then reset to "1", so
                ' in this case the focus step below picks ListView1.
                Form2.Fenster.Text = "2"
                EinlesenLokal()
                Form2.Fenster.Text = "1"
            End If


            If Form2.Fenster.Text = "2" Then
                ListView2.Focus()
            Else
                ListView1.Focus()
            End If


        End If


    End Sub

    ''' <summary>
    ''' Switches to layout 1, with preview width 0.28, the windows side by side and the second
    ''' window on. restart starts at 1, so once the settings are written the app restarts.
    ''' </summary>
    Public Sub Layout2ToolStripButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Layout2ToolStripButton.Click
        On Error Resume Next
        Dim restart = 1
        ' Layout 1 is already stored, so the jump to label 10 skips all saving and the restart,
        ' and only focus is restored.
        If GetSetting("Operation Center x64 Platform", "Settings", "Layout", "2") = 1 Then GoTo 10

        SaveSetting("Operation Center x64 Platform", "Settings", "Layout", "1")

        SaveSetting("Operation Center x64 Platform", "Settings", "Preview_Width", 0.28)

        SaveSetting("Operation Center x64 Platform", "Settings", "Dateifenster_übereinander", "0")

        SaveSetting("Operation Center x64 Platform", "Settings", "2nd", "1")

        If GetSetting("Operation Center x64 Platform", "Settings", "Dateifenster_übereinander", "0") = 1 Then
            DateifensterÜbereinanderToolStripMenuItem_Click(Me, e)
        End If

        If restart = 1 Then
            ' Restart App
            restartApp()
            Exit Sub

        Else

            resizing(2)
            If GetSetting("Operation Center x64 Platform", "Settings", "Layout", "2") = 1 Then
                layout1Correction()
                layout1Correction()
            End If

        End If

10:

        If Form2.Fenster.Text = "2" Then
            ListView2.Focus()
        Else
            ListView1.Focus()
        End If


    End Sub

    ''' <summary>
    ''' Follows the same steps as the first layout button, but with a narrower preview and the
    ''' second file window on. openSec again decides whether the second window must be filled after
    ''' the resize.
    ''' </summary>
    Public Sub Layout3ToolStripButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Layout3ToolStripButton.Click
        On Error Resume Next
        Dim restart = 0
        If GetSetting("Operation Center x64 Platform", "Settings", "Layout", "2") = 1 Then restart = 1

        Dim openSec = 0
        If ZweitesDateifensterToolStripMenuItem1.Checked = False Then openSec = 1

        SaveSetting("Operation Center x64 Platform", "Settings", "Layout", "2")

        SaveSetting("Operation Center x64 Platform", "Settings", "Preview_Width", 0.28)

        SaveSetting("Operation Center x64 Platform", "Settings", "2nd", "1")

        If GetSetting("Operation Center x64 Platform", "Settings", "Dateifenster_übereinander", "0") = 1 Then
            DateifensterÜbereinanderToolStripMenuItem_Click(Me, e)
        End If

        If restart = 1 Then
            ' Restart App
            restartApp()


        Else

            If quickviewOn2ndScreen = 1 Then Activate2ndScreen()

            ' For example, 1920 px * 0.28 = 537.6, which Fix truncates to 537.
            rightContainer.Width = CInt(Fix(My.Computer.Screen.Bounds.Width * 0.28))
            Line2.Visible = True
            ZweitesDateifensterToolStripMenuItem1.Checked = True
            AufgabenVorschauToolStripMenuItem.Checked = True
            SaveSetting("Operation Center x64 Platform", "Settings", "Dateifenster_Breite", 0.5)

            MainMenu.BringToFront()
            DragDropMenu.BringToFront()
            SearchMenu.BringToFront()
            NavContainer.BringToFront()
            ViewMenu.BringToFront()
            FavMenu.BringToFront()

            resizing(2)
            resizingTabs()

            If openSec = 1 Then
                Form2.Fenster.Text = "2"
                EinlesenLokal()
                Form2.Fenster.Text = "1"
            End If


            If Form2.Fenster.Text = "2" Then
                ListView2.Focus()
            Else
                ListView1.Focus()
            End If

        End If
    End Sub

    ''' <summary>
    ''' Preview layout like the previous one with an even narrower preview; the restart check and
    ''' the openSec fill work the same way.
    ''' </summary>
    Public Sub Layout4ToolStripButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Layout4ToolStripButton.Click
        On Error Resume Next
        Dim restart = 0
        If GetSetting("Operation Center x64 Platform", "Settings", "Layout", "2") = 1 Then restart = 1


        Dim openSec = 0
        If ZweitesDateifensterToolStripMenuItem1.Checked = False Then openSec = 1


        SaveSetting("Operation Center x64 Platform", "Settings", "Layout", "2")

        SaveSetting("Operation Center x64 Platform", "Settings", "Preview_Width", 0.18)

        SaveSetting("Operation Center x64 Platform", "Settings", "2nd", "1")

        If GetSetting("Operation Center x64 Platform", "Settings", "Dateifenster_übereinander", "0") = 1 Then
            DateifensterÜbereinanderToolStripMenuItem_Click(Me, e)
        End If

        If restart = 1 Then
            ' Restart App
            restartApp()


        Else

            If quickviewOn2ndScreen = 1 Then Activate2ndScreen()

            ' For example, 1920 px * 0.17 = 326.4, which Fix truncates to 326.
            rightContainer.Width = CInt(Fix(My.Computer.Screen.Bounds.Width * 0.17))
            Line2.Visible = True
            ZweitesDateifensterToolStripMenuItem1.Checked = True
            AufgabenVorschauToolStripMenuItem.Checked = True
            SaveSetting("Operation Center x64 Platform", "Settings", "Dateifenster_Breite", 0.5)


            MainMenu.BringToFront()
            DragDropMenu.BringToFront()
            SearchMenu.BringToFront()
            NavContainer.BringToFront()
            ViewMenu.BringToFront()
            FavMenu.BringToFront()

            resizing(2)
            resizingTabs()

            If openSec = 1 Then
                Form2.Fenster.Text = "2"
                EinlesenLokal()
                Form2.Fenster.Text = "1"
            End If

            If Form2.Fenster.Text = "2" Then
                ListView2.Focus()
            Else
                ListView1.Focus()
            End If

        End If
    End Sub

    ''' <summary>
    ''' Turns the second file window off or on, based on the current check mark. Turning it off
    ''' while layout 1 is stored restarts the app after saving Layout "2" and preview width 0.45.
    ''' The restart is suppressed while startUpCompleted is 0, so calls made during start-up only
    ''' change settings and controls.
    ''' </summary>
    Private Sub ZweitesDateifensterToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ZweitesDateifensterToolStripMenuItem1.Click
        On Error Resume Next

        checkHideMenu() ' Vorschaufenster ausblenden, falls es im Fokus liegt

        Dim restart = 0
        If ZweitesDateifensterToolStripMenuItem1.Checked = True Then ' Zurückstellen falls offen
            SaveSetting("Operation Center x64 Platform", "Settings", "2nd", "0")
            ZweitesDateifensterToolStripMenuItem1.Checked = False
            resizing(2)
            If GetSetting("Operation Center x64 Platform", "Settings", "Layout", "2") = 1 Then restart = 1

            ListView1.Focus()


        Else


            SaveSetting("Operation Center x64 Platform", "Settings", "2nd", "1")
            ZweitesDateifensterToolStripMenuItem1.Checked = True
            ' Makes the second window the active one before the alignment and EinlesenLokal()
            ' calls below.
            Form2.Fenster.Text = "2"


            MainMenu.BringToFront()
            DragDropMenu.BringToFront()
            SearchMenu.BringToFront()
            NavContainer.BringToFront()
            ViewMenu.BringToFront()
            FavMenu.BringToFront()

            SaveSetting("Operation Center x64 Platform", "Settings", "Dateifenster_Breite", 0.45)

            DateifensterAusrichtenToolStripMenuItem_Click(Me, e)
            If DateifensterÜbereinanderToolStripMenuItem.Checked = True Then
                DateifensterAusrichtenToolStripMenuItem_Click(Me, e)
            End If
            EinlesenLokal()

        End If

        If startUpCompleted = 0 Then restart = 0
        If restart = 1 Then
            SaveSetting("Operation Center x64 Platform", "Settings", "Layout", "2")
            SaveSetting("Operation Center x64 Platform", "Settings", "Preview_Width", 0.45)
            ' Restart App
            restartApp()
        End If

    End Sub

    ''' <summary>
    ''' Turns the task preview off or on. Turning it off calls Quickview with an empty name for the
    ''' active window, stores Layout "0", closes Form23 when the preview runs on the second screen,
    ''' and ends in a restart when coming from layout 1. Turning it on stores Layout "2",
    ''' reactivates the second-screen preview if set, and calls showColorGradientAgain().
    ''' </summary>
    Private Sub AufgabenVorschauToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AufgabenVorschauToolStripMenuItem.Click
        On Error Resume Next

        checkHideMenu() ' Vorschaufenster ausblenden, falls es im Fokus liegt
        Panel27.BackgroundImage = Nothing

        Dim restart = 0
        If AufgabenVorschauToolStripMenuItem.Checked = True Then ' Zurückstellen falls offen
            If Form2.Fenster.Text = "2" Then
                Quickview("", 2)
            Else
                Quickview("", 1)
            End If
            If GetSetting("Operation Center x64 Platform", "Settings", "Layout", "2") = 1 Then
                restart = 1
                Line2.Visible = False
            End If
            SaveSetting("Operation Center x64 Platform", "Settings", "Layout", "0")

            AufgabenVorschauToolStripMenuItem.Checked = False
            If quickviewOn2ndScreen = 1 Then Form23.Close()
            lastQuickviewDn = "" ' reset Variable

        Else

            SaveSetting("Operation Center x64 Platform", "Settings", "Layout", "2")

            AufgabenVorschauToolStripMenuItem.Checked = True

            If quickviewOn2ndScreen = 1 Then Activate2ndScreen()

            showColorGradientAgain()

        End If

        resizing(2)

        If restart = 1 Then
            ' Restart App
            restartApp()

        Else
            ' Disabling and re-enabling a WinForms Timer restarts its interval, so Timer2's next
            ' Tick comes a full interval after this change.
            Timer2.Enabled = False
            Timer2.Enabled = True
        End If

    End Sub


    ''' <summary>
    ''' Toggles between side-by-side file windows (Dateifenster2 docked right, Panel3 shown) and
    ''' stacked ones (docked at the bottom, Line7 and Panel5 shown). The branch follows the stored
    ''' setting, not the check mark, and the check mark is then set to match. The layout handlers
    ''' rely on this when they call it to undo stacking.
    ''' </summary>
    Private Sub DateifensterÜbereinanderToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DateifensterÜbereinanderToolStripMenuItem.Click
        On Error Resume Next

        checkHideMenu() ' Vorschaufenster ausblenden, falls es im Fokus liegt

        If GetSetting("Operation Center x64 Platform", "Settings", "Dateifenster_übereinander", "0") = 1 Then
            Dateifenster2.Dock = DockStyle.Right
            Line7.Visible = False
            Panel3.Visible = True
            Panel5.Visible = False
            SaveSetting("Operation Center x64 Platform", "Settings", "Dateifenster_übereinander", "0") ' Einstellung speichern
            DateifensterÜbereinanderToolStripMenuItem.Checked = False
        Else
            Dateifenster2.Dock = DockStyle.Bottom
            Line7.Visible = True
            Panel3.Visible = False
            Panel5.Visible = True
            SaveSetting("Operation Center x64 Platform", "Settings", "Dateifenster_übereinander", "1") ' Einstellung speichern   
            DateifensterÜbereinanderToolStripMenuItem.Checked = True
        End If


        resizing(2)

    End Sub



    ''' <summary>
    ''' Full screen is handled entirely by vollbildModus(), and any error it raises is skipped.
    ''' </summary>
    Private Sub GanzerBildschirmToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GanzerBildschirmToolStripMenuItem.Click
        On Error Resume Next
        vollbildModus()
    End Sub


End Class
