' Handlers for Form1's main menu, the file-list context menu, the preview-pane splitter, the
' monitor-off hover field and the file-list sort commands. Most of them first read Form2.Fenster
' ("2" for the second pane, anything else for the first) to pick which of ListView1/ListView2 and
' Location/Location_b they act on. Form2.lang set to "1" selects English captions and messages,
' otherwise German. Settings are kept under the "Operation Center x64 Platform" registry key
' through GetSetting/SaveSetting. Every handler uses On Error Resume Next, so a failing statement
' is skipped and the rest still runs.
Imports System.ComponentModel

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub NavCDrv2_Click(sender As System.Object, e As System.EventArgs) Handles NavCDrv2.Click
        On Error Resume Next
        ' Acts only when navOpenedByKey is 1, which the left/right drive-change menu items below
        ' set before showing their navigation menus.
        If navOpenedByKey = 1 Then
            NavCDrv2cl()
        End If
    End Sub

    Private Sub FavMenu_Paint(sender As System.Object, e As System.Windows.Forms.PaintEventArgs) Handles FavMenu.Paint
    End Sub

    'Beendet das Programm
    Private Sub BeendenToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles BeendenToolStripMenuItem1.Click
        On Error Resume Next
        ' The flag is set before delegating to SchließenToolStripMenuItem_Click, so it is already
        ' 1 while that handler runs.
        insideQuitting = 1
        SchließenToolStripMenuItem_Click(Me, e)
    End Sub

    'Aktiviert Auswahlmenü des Laufwerks links
    Private Sub LaufwerkWechselnLinksToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LaufwerkWechselnLinksToolStripMenuItem.Click
        On Error Resume Next
        ' Marks the navigation menu as opened from the menu, which NavCDrv2_Click requires; focus
        ' then moves to ToolStrip2.
        navOpenedByKey = 1
        showNavLeft()
        ToolStrip2.Focus()
    End Sub

    'Aktiviert Auswahlmenü des Laufwerks rechts
    Private Sub LaufwerkWechselnRechtsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LaufwerkWechselnRechtsToolStripMenuItem.Click
        On Error Resume Next
        navOpenedByKey = 1
        showNavRight()
        ToolStrip2.Focus()
    End Sub

    'Menü-Eintrag Suchen
    Private Sub SuchenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SuchenToolStripMenuItem.Click
        On Error Resume Next
        showSearchMenu()
    End Sub

    'Menü-Eintrag Organisieren
    Private Sub OrganisierenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OrganisierenToolStripMenuItem.Click
        On Error Resume Next
        showMainMenu()
    End Sub

    'Menü-Eintrag Layout
    Private Sub LayoutToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LayoutToolStripMenuItem.Click
        On Error Resume Next
        showLayoutMenu()
    End Sub

    'Menu Neu
    Private Sub NeuToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles NeuToolStripMenuItem1.Click
        On Error Resume Next
        ' tbCopy is copied into Label3 before Form15 is initialised and shown modelessly.
        Label3.Text = tbCopy
        Form15.initForm()
        Form15.Show()
    End Sub

    ' Datei mit Parameter öffnen
    Private Sub ÖffnenUndParameterÜbergebenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ÖffnenUndParameterÜbergebenToolStripMenuItem.Click
        On Error Resume Next
        Form22.initform()
        ' Shown modally, so this handler returns only after Form22 closes.
        Form22.ShowDialog()
    End Sub

    Private Sub ContextMenuStrip6_Opening(sender As Object, e As CancelEventArgs) Handles ContextMenuStrip6.Opening
        On Error Resume Next
        ' Each packer setting is split on "|". The appended "|||||" guarantees at least six
        ' fields, so packer0(0..2) and packer1(0..2) can be indexed even when the setting is
        ' missing. Field 0 is compared with the end of the file name, and fields 1 and 2 form a
        ' folder and file name under Program Files.
        Dim packer0() As String = (GetSetting("Operation Center x64 Platform", "Temporary", "packer0", "") + "|||||").Split("|"c)
        Dim packer1() As String = (GetSetting("Operation Center x64 Platform", "Temporary", "packer1", "") + "|||||").Split("|"c)
        ÖffnenmitToolStripMenuItem.Enabled = False
        ÖffnenUndParameterÜbergebenToolStripMenuItem.Enabled = False
        ' Every opening starts from a reset state: both open items disabled and the admin, unpack
        ' and test items hidden. The checks below re-enable them only for a single selected entry.
        AlsAdministratorAusführenToolStripMenuItem.Visible = False
        EntpackenToolStripMenuItem.Visible = False
        TestenToolStripMenuItem.Visible = False
        ' The stored value is a string compared with the number 1, so only a setting of "1" shows
        ' the two simplified-selection items.
        If GetSetting("Operation Center x64 Platform", "Settings", "Allow_Single_Selection", "0") = 1 Then
            ToolStripMenuItem31.Visible = True
            VereinfachteAuswahlToolStripMenuItem.Visible = True
        Else
            ToolStripMenuItem31.Visible = False
            VereinfachteAuswahlToolStripMenuItem.Visible = False
        End If
        If Form2.Fenster.Text = "2" Then
            ' The clipboard caption is set before the selection-count exits, so it is updated even
            ' when nothing or several entries are selected.
            If ListView2.SelectedItems.Count > 1 Then
                If Form2.lang.Text = "1" Then
                    PfadInDieZwischenablageKopierenToolStripMenuItem.Text = "Copy Paths to Clip&board"
                Else
                    PfadInDieZwischenablageKopierenToolStripMenuItem.Text = "Pfade in die Z&wischenablage kopieren"
                End If
            Else
                If Form2.lang.Text = "1" Then
                    PfadInDieZwischenablageKopierenToolStripMenuItem.Text = "Copy Path to Clip&board"
                Else
                    PfadInDieZwischenablageKopierenToolStripMenuItem.Text = "Pfad in die Z&wischenablage kopieren"
                End If
            End If
            ' Everything below needs exactly one selected entry; for none or several, the items
            ' stay in their reset state.
            If ListView2.SelectedItems.Count = 0 Then
                Exit Sub
            End If
            If ListView2.SelectedItems.Count > 1 Then
                Exit Sub
            End If
            ' The selected name is appended directly to Location_b to test for a folder; only a
            ' non-folder enables "Open with".
            If My.Computer.FileSystem.DirectoryExists(Form2.Location_b.Text & ListView2.SelectedItems(0).Text) = True Then
                'Ordner
            Else
                'Datei
                ÖffnenmitToolStripMenuItem.Enabled = True
            End If
            ' An extension check on the last four characters, case-insensitive: "Setup.EXE"
            ' matches ".exe". For .exe and .bat, "Open with parameters" is enabled and the admin
            ' item shown.
            If LCase(Microsoft.VisualBasic.Right(ListView2.SelectedItems(0).Text, 4)) = ".exe" Or LCase(Microsoft.VisualBasic.Right(ListView2.SelectedItems(0).Text, 4)) = ".bat" Then
                ÖffnenUndParameterÜbergebenToolStripMenuItem.Enabled = True
                ' When a file named is_ws exists in the program folder, the admin item stays
                ' hidden.
                If System.IO.File.Exists(My.Application.Info.DirectoryPath & "\is_ws") = True Then
                Else
                    AlsAdministratorAusführenToolStripMenuItem.Visible = True
                End If
            End If
            ' ".gz" is tested on three characters and ".zip" on four; either match shows Unpack
            ' and Test.
            If LCase(Microsoft.VisualBasic.Right(ListView2.SelectedItems(0).Text, 3)) = ".gz" Or LCase(Microsoft.VisualBasic.Right(ListView2.SelectedItems(0).Text, 4)) = ".zip" Then
                EntpackenToolStripMenuItem.Visible = True
                TestenToolStripMenuItem.Visible = True
            End If
            ' A configured packer suffix also shows Unpack and Test, but only when its executable
            ' exists under either Program Files folder.
            If LCase(Microsoft.VisualBasic.Right(ListView2.SelectedItems(0).Text, Microsoft.VisualBasic.Len(packer0(0)))) = LCase(packer0(0)) Then
                If System.IO.File.Exists("C:\Program Files\" & packer0(1) & "\" & packer0(2)) = True Or System.IO.File.Exists("C:\Program Files (x86)\" & packer0(1) & "\" & packer0(2)) = True Then
                    EntpackenToolStripMenuItem.Visible = True
                    TestenToolStripMenuItem.Visible = True
                End If
            End If
            If LCase(Microsoft.VisualBasic.Right(ListView2.SelectedItems(0).Text, Microsoft.VisualBasic.Len(packer1(0)))) = LCase(packer1(0)) Then
                If System.IO.File.Exists("C:\Program Files\" & packer1(1) & "\" & packer1(2)) = True Or System.IO.File.Exists("C:\Program Files (x86)\" & packer1(1) & "\" & packer1(2)) = True Then
                    EntpackenToolStripMenuItem.Visible = True
                    TestenToolStripMenuItem.Visible = True
                End If
            End If
        Else
            ' Mirrors the branch above for the first pane, using ListView1 and Form2.Location.
            If ListView1.SelectedItems.Count > 1 Then
                If Form2.lang.Text = "1" Then
                    PfadInDieZwischenablageKopierenToolStripMenuItem.Text = "Copy Paths to Clip&board"
                Else
                    PfadInDieZwischenablageKopierenToolStripMenuItem.Text = "Pfade in die Z&wischenablage kopieren"
                End If
            Else
                If Form2.lang.Text = "1" Then
                    PfadInDieZwischenablageKopierenToolStripMenuItem.Text = "Copy Path to Clip&board"
                Else
                    PfadInDieZwischenablageKopierenToolStripMenuItem.Text = "Pfad in die Z&wischenablage kopieren"
                End If
            End If
            If ListView1.SelectedItems.Count = 0 Then
                Exit Sub
            End If
            If ListView1.SelectedItems.Count > 1 Then
                Exit Sub
            End If
            If My.Computer.FileSystem.DirectoryExists(Form2.Location.Text & ListView1.SelectedItems(0).Text) = True Then
                'Ordner
            Else
                'Datei
                ÖffnenmitToolStripMenuItem.Enabled = True
            End If
            If LCase(Microsoft.VisualBasic.Right(ListView1.SelectedItems(0).Text, 4)) = ".exe" Or LCase(Microsoft.VisualBasic.Right(ListView1.SelectedItems(0).Text, 4)) = ".bat" Then
                ÖffnenUndParameterÜbergebenToolStripMenuItem.Enabled = True
                If System.IO.File.Exists(My.Application.Info.DirectoryPath & "\is_ws") = True Then
                Else
                    AlsAdministratorAusführenToolStripMenuItem.Visible = True
                End If
            End If
            If LCase(Microsoft.VisualBasic.Right(ListView1.SelectedItems(0).Text, 3)) = ".gz" Or LCase(Microsoft.VisualBasic.Right(ListView1.SelectedItems(0).Text, 4)) = ".zip" Then
                EntpackenToolStripMenuItem.Visible = True
                TestenToolStripMenuItem.Visible = True
            End If
            If LCase(Microsoft.VisualBasic.Right(ListView1.SelectedItems(0).Text, Microsoft.VisualBasic.Len(packer0(0)))) = LCase(packer0(0)) Then
                If System.IO.File.Exists("C:\Program Files\" & packer0(1) & "\" & packer0(2)) = True Or System.IO.File.Exists("C:\Program Files (x86)\" & packer0(1) & "\" & packer0(2)) = True Then
                    EntpackenToolStripMenuItem.Visible = True
                    TestenToolStripMenuItem.Visible = True
                End If
            End If
            If LCase(Microsoft.VisualBasic.Right(ListView1.SelectedItems(0).Text, Microsoft.VisualBasic.Len(packer1(0)))) = LCase(packer1(0)) Then
                If System.IO.File.Exists("C:\Program Files\" & packer1(1) & "\" & packer1(2)) = True Or System.IO.File.Exists("C:\Program Files (x86)\" & packer1(1) & "\" & packer1(2)) = True Then
                    EntpackenToolStripMenuItem.Visible = True
                    TestenToolStripMenuItem.Visible = True
                End If
            End If
        End If
    End Sub

    'Handles - Netzlaufwerk verbinden
    Private Sub networkLink_MouseDown(sender As Object, e As MouseEventArgs) Handles networkLink.MouseDown
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' navContainerFenster decides which pane becomes active. Fenster and focus are set
            ' before the connect-network-drive handler is called, so it sees the intended pane.
            If navContainerFenster = 2 Then
                Form2.Fenster.Text = "2"
                ListView2.Focus()
            Else
                Form2.Fenster.Text = "1"
                ListView1.Focus()
            End If
            NetzlaufwerkVerbindenToolStripMenuItem_Click(Me, e)
        End If
    End Sub

    Private Sub Label2_MouseLeave(sender As System.Object, e As System.EventArgs) Handles Label2.MouseLeave
        On Error Resume Next
        ' Disabling and re-enabling restarts Timer46's interval from zero on each mouse leave.
        Timer46.Enabled = False
        Timer46.Enabled = True
    End Sub

    'Handles - Mover links
    Private Sub Panel12_MouseDown(sender As Object, e As MouseEventArgs) Handles Panel12.MouseDown
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' oldX is the press position; MouseMove measures every movement against it.
            oldX = e.X
            ' Fenster is read before hideMenus runs, so focus returns to the pane that was active
            ' at the press.
            Dim fenster As String = Form2.Fenster.Text
            hideMenus()
            If fenster = "2" Then
                ListView2.Focus()
            Else
                ListView1.Focus()
            End If
            ' The background image is cleared for the drag; MouseUp calls showColorGradientAgain
            ' when the drag ends.
            Panel27.BackgroundImage = Nothing
        End If
    End Sub

    Private Sub Panel12_MouseMove(sender As Object, e As MouseEventArgs) Handles Panel12.MouseMove
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' Moving left of the press point gives a positive change and widens the right
            ' container. The step is clamped to ±4 and ignored within ±2. For example, oldX 100
            ' and e.X 90 give 10, clamped to 4, so each move adds 4 pixels.
            Dim change = oldX - e.X
            If change < -4 Then change = -4
            If change > 4 Then change = 4
            If change < -2 Or change > 2 Then
                ' The width stays between four ToolStripButton1 widths and half the form width.
                ' With a 25-pixel button and a 1200-pixel form, that range is 100 to 600.
                If rightContainer.Width + change < Fix(ToolStripButton1.Width * 4) Then
                    If rightContainer.Width <> Fix(ToolStripButton1.Width * 4) Then
                        rightContainer.Width = Fix(ToolStripButton1.Width * 4)
                        resizingQuickview()
                    End If
                ElseIf rightContainer.Width + change > Fix(Me.Width / 2) Then
                    rightContainer.Width = CInt(Fix(Me.Width / 2))
                Else
                    rightContainer.Width = rightContainer.Width + change
                    resizingQuickview()
                End If
            End If
            ' Keeps PictureBox11 at 1.65 of its own width from the container's right edge: a
            ' 20-pixel box sits 33 pixels from the edge.
            PictureBox11.Left = rightContainer.Width - Fix(PictureBox11.Width * 1.65)
            If GetSetting("Operation Center x64 Platform", "Settings", "Layout", 2) = 1 Then
                ' In layout 1, Label8's minimum and maximum width are both pinned to the preview
                ' width, so its text wraps to it. A height of 0 leaves the height unconstrained.
                Label8.MinimumSize = New System.Drawing.Size(Vorschau.Width, 0)
                Label8.MaximumSize = New System.Drawing.Size(Vorschau.Width, 0)
            End If
        End If
    End Sub

    Private Sub Panel12_MouseUp(sender As Object, e As MouseEventArgs) Handles Panel12.MouseUp
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' The width is stored as a fraction of the screen width: 480 pixels on a 1920-pixel
            ' screen saves 0.25.
            Dim percentage As Double = rightContainer.Width / My.Computer.Screen.Bounds.Width
            SaveSetting("Operation Center x64 Platform", "Settings", "Preview_Width", percentage)
            If GetSetting("Operation Center x64 Platform", "Settings", "Layout", 2) = 1 Then
                ' In layout 1, the file windows are realigned before resizing(0), and the movers
                ' and tabs are adjusted after it.
                DateifensterAusrichtenToolStripMenuItem_Click(Me, e)
            End If
            resizing(0)
            If GetSetting("Operation Center x64 Platform", "Settings", "Layout", 2) = 1 Then
                Mover_L.SendToBack()
                Mover_R.SendToBack()
                resizingTabs()
            End If
            showColorGradientAgain()
        End If
    End Sub

    Private Sub Timer20_Tick(sender As Object, e As EventArgs) Handles Timer20.Tick
        On Error Resume Next
        ' One-shot timer: it disables itself and then records the Welcome_Window setting as 1.
        Timer20.Enabled = False
        SaveSetting("Operation Center x64 Platform", "Settings", "Welcome_Window", 1)
    End Sub

    'Handles - Dateiabläufe starten
    Private Sub taskSel4_MouseDown(sender As Object, e As MouseEventArgs) Handles taskSel4.MouseDown
        On Error Resume Next
        If e.Button = MouseButtons.Left Then
            ' Left-clicking runs the task named by the control's own text.
            taskselExec(taskSel4.Text)
        End If
    End Sub

    Private Sub BildschirmAufStandbySchaltenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BildschirmAufStandbySchaltenToolStripMenuItem.Click
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor
        checkHideMenu()
        ' Shell is called with Wait set to False, so it returns at once and the wait cursor is
        ' reset immediately rather than when the helper finishes.
        Shell(My.Application.Info.DirectoryPath & "\OC-all-CPUs-Ext.exe /power", AppWinStyle.MinimizedFocus, False)
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub Timer21_Tick(sender As Object, e As EventArgs) Handles Timer21.Tick
        On Error Resume Next
        ' First stage of the hover-to-standby sequence: it optionally plays the power-off sound
        ' (Sound setting, default 1) and then arms Timer22.
        Timer21.Enabled = False
        If GetSetting("Operation Center x64 Platform", "Settings", "Sound", 1) = 1 Then
            My.Computer.Audio.Play(My.Application.Info.DirectoryPath & "\Sound_Monitor_Power_Off")
        End If
        Timer22.Enabled = True
    End Sub

    Private Sub monitorOffField_MouseEnter(sender As Object, e As EventArgs) Handles monitorOffField.MouseEnter
        On Error Resume Next
        ' Both timers are reset and Timer21 restarts. Standby follows only if the pointer stays
        ' over the field through Timer21's and then Timer22's intervals.
        Timer21.Enabled = False
        Timer22.Enabled = False
        Timer21.Enabled = True
    End Sub

    Private Sub monitorOffField_MouseLeave(sender As Object, e As EventArgs) Handles monitorOffField.MouseLeave
        On Error Resume Next
        ' Leaving the field cancels whichever stage is pending.
        Timer21.Enabled = False
        Timer22.Enabled = False
    End Sub

    Private Sub Timer22_Tick(sender As Object, e As EventArgs) Handles Timer22.Tick
        On Error Resume Next
        ' Second stage: it disables itself so standby is triggered only once per hover.
        Timer22.Enabled = False
        BildschirmAufStandbySchaltenToolStripMenuItem_Click(Me, e)
    End Sub

    'Handles - Funktion Dateifenster angleichen
    Private Sub DateifensterAngleichenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DateifensterAngleichenToolStripMenuItem.Click
        On Error Resume Next
        ' Requires the second file window; otherwise the handler does nothing.
        If ZweitesDateifensterToolStripMenuItem1.Checked = False Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        checkHideMenu()
        ' Selection flags are recorded by item index in positions 0 to 99999. They are applied to
        ' the other list after the reload, so they match only if both lists hold the same items in
        ' the same order.
        Dim Array(99999)
        If Form2.Fenster.Text = "2" Then
            For j = 0 To ListView2.Items.Count - 1
                If ListView2.Items(j).Selected = True Then
                    Array(j) = 1
                End If
            Next
            ' The other pane gets this pane's folder, Fenster is switched to it, and then
            ' EinlesenLokal runs. The switched pane then stays active.
            Form2.Location.Text = Form2.Location_b.Text
            Form2.Fenster.Text = "1"
            EinlesenLokal()
            ' The loop bound comes from the source list ListView2, while the selections are set on
            ' ListView1.
            For j = 0 To ListView2.Items.Count - 1
                If Array(j) = 1 Then
                    ListView1.Items(j).Selected = True
                End If
            Next
        Else
            For j = 0 To ListView1.Items.Count - 1
                If ListView1.Items(j).Selected = True Then
                    Array(j) = 1
                End If
            Next
            Form2.Location_b.Text = Form2.Location.Text
            Form2.Fenster.Text = "2"
            EinlesenLokal()
            For j = 0 To ListView1.Items.Count - 1
                If Array(j) = 1 Then
                    ListView2.Items(j).Selected = True
                End If
            Next
        End If
        Me.Cursor = Cursors.Arrow
    End Sub

    'Handles - Funktion Ordner vergleichen
    Private Sub OrdnervergleichenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OrdnervergleichenToolStripMenuItem.Click
        On Error Resume Next
        If ZweitesDateifensterToolStripMenuItem1.Checked = False Then
            If Form2.lang.Text = "1" Then
                MsgBox("The second file window must be activated to compare folders.", vbCritical, "Compare Folders")
            Else
                MsgBox("Das zweite Dateifenster muss eingeschaltet sein, um Ordner vergleichen zu können.", vbCritical, "Ordner vergleichen")
            End If
            Exit Sub
        End If
        ' Identical paths are rejected because comparing a folder with itself is not allowed.
        If Form2.Location.Text = Form2.Location_b.Text Then
            If Form2.lang.Text = "1" Then
                MsgBox("Please select different folders.", vbInformation, "Compare Folders")
            Else
                MsgBox("Bitte wählen Sie unterschiedliche Ordner aus.", vbInformation, "Ordner vergleichen")
            End If
            Exit Sub
        End If
        ' Fenster is saved before the modal Form61 and restored afterwards, so focus returns to
        ' the pane that was active before the dialog.
        Dim fenster As String = Form2.Fenster.Text
        Form61.initForm()
        Form61.ShowDialog()
        Form2.Fenster.Text = fenster
        If Form2.Fenster.Text = "2" Then
            ListView2.Focus()
        Else
            ListView1.Focus()
        End If
    End Sub

    'Dateiliste sortieren nach Name
    Private Sub NameToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NameToolStripMenuItem.Click
        On Error Resume Next
        checkHideMenu()
        If Form2.Fenster.Text = "2" Then
            ' Name sorting uses column index 0. The item list is cleared and Sorting ends at None
            ' before EinlesenLokal refills it, so no sort is applied to the reloaded items. Sort
            ' (pane 1) or Sort2 (pane 2) stores 0.
            LastColumn2 = 0
            ListView2.Items.Clear()
            ListView2.Sorting = SortOrder.None
            ListView2.Sorting = SortOrder.Descending
            ListView2.Sorting = SortOrder.None
            ListView2.Sorting = SortOrder.Descending
            ListView2.Sorting = SortOrder.None
            SaveSetting("Operation Center x64 Platform", "Settings", "Sort2", 0)
            EinlesenLokal()
        Else
            LastColumn = 0
            ListView1.Items.Clear()
            ListView1.Sorting = SortOrder.None
            ListView1.Sorting = SortOrder.Descending
            ListView1.Sorting = SortOrder.None
            ListView1.Sorting = SortOrder.Descending
            ListView1.Sorting = SortOrder.None
            SaveSetting("Operation Center x64 Platform", "Settings", "Sort", 0)
            EinlesenLokal()
        End If
    End Sub

    'Dateiliste sortieren nach Größe
    Private Sub GrößeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles GrößeToolStripMenuItem.Click
        On Error Resume Next
        checkHideMenu()
        If Form2.Fenster.Text = "2" Then
            LastColumn2 = 1
            ' Size sorting: LastColumn2 and the saved setting become 1, while the comparer uses
            ' sub-item column 5. Assigning ListViewItemSorter re-sorts the existing items, so no
            ' reload is needed.
            ListView2.ListViewItemSorter = New ListViewItemComparer(5)
            SaveSetting("Operation Center x64 Platform", "Settings", "Sort2", 1)
        Else
            LastColumn = 1
            ListView1.ListViewItemSorter = New ListViewItemComparer(5)
            SaveSetting("Operation Center x64 Platform", "Settings", "Sort", 1)
        End If
    End Sub

    'Dateiliste sortieren nach Typ
    Private Sub TypToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TypToolStripMenuItem.Click
        On Error Resume Next
        checkHideMenu()
        If Form2.Fenster.Text = "2" Then
            LastColumn2 = 2
            ' Type sorting: menu index 2 with comparer column 2.
            ListView2.ListViewItemSorter = New ListViewItemComparer(2)
            SaveSetting("Operation Center x64 Platform", "Settings", "Sort2", 2)
        Else
            LastColumn = 2
            ListView1.ListViewItemSorter = New ListViewItemComparer(2)
            SaveSetting("Operation Center x64 Platform", "Settings", "Sort", 2)
        End If
    End Sub

    'Dateiliste sortieren nach zuletzt geändert
    Private Sub ZuletztGeändertToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ZuletztGeändertToolStripMenuItem.Click
        On Error Resume Next
        checkHideMenu()
        If Form2.Fenster.Text = "2" Then
            LastColumn2 = 3
            ' Last-modified sorting: menu index 3 with comparer column 6. The setting values 0 to
            ' 3 match LastColumn/LastColumn2.
            ListView2.ListViewItemSorter = New ListViewItemComparer(6)
            SaveSetting("Operation Center x64 Platform", "Settings", "Sort2", 3)
        Else
            LastColumn = 3
            ListView1.ListViewItemSorter = New ListViewItemComparer(6)
            SaveSetting("Operation Center x64 Platform", "Settings", "Sort", 3)
        End If
    End Sub

    Private Sub SortierenNachToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SortierenNachToolStripMenuItem.Click

    End Sub

End Class
