' Event handlers for Form3's context menus, toolbar buttons and mouse wheel. Most of them only
' forward to other handlers or helpers of the form. Wheel input steps VScrollBar1 by SmallChange
' and is throttled by Timer14. Timer15 and Timer16 are restarted on each wheel step and switch
' themselves off on their next tick, so their Enabled state marks recent activity. Three drop-down
' panels (MainMenu, LayoutMenu, NavMenu) are toggled by tsb7_md, tsb19_md and tsb8_md, which hide
' the other two panels, set createAbbrechen = 1, and compute position and size from toolbar
' metrics. Hover handlers, the opacity fade and two separator painters complete the file.
Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports Microsoft.VisualBasic.FileIO
Imports System.Math
Imports System.Threading
Imports System.Windows.Forms.ToolStripPanelRow
Partial Public Class Form3
    Inherits System.Windows.Forms.Form

    Private Sub AuswählenToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AuswählenToolStripMenuItem.Click
        'Markieren-Aktivieren
        On Error Resume Next

        Markieren(ausgewaehlt)
    End Sub
    Private Sub optionRefresh_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles optionRefresh.MouseDown
        'Optionen-Ordneransicht aktualisieren
        On Error Resume Next

        ' Only the left button triggers the refresh; other buttons fall through without effect.
        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            hideOptionsBar()
            ' Refresh repaints synchronously, so the options bar hidden just before is gone from
            ' the screen before the folder is read again.
            Me.Refresh()
            NeuEinlesenToolStripMenuItem_Click(Me, e)
        End If
    End Sub
    Private Sub ToolStripButton21_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton21.Click
        On Error Resume Next

        hideOptionsBar()
        ' bP ends with a backslash so file names can be appended directly; the User folder under
        ' Documents has to exist for FileOpen to create the batch file.
        Dim bP As String = SpecialDirectories.MyDocuments & "\" & "Operation Center x64 Platform\User\"
        Me.Cursor = Cursors.WaitCursor
        ' File number 1 is fixed, and OpenMode.Output overwrites the batch file on every click.
        FileOpen(1, bP & "~runcamera.bat", OpenMode.Output)
        PrintLine(1, "@start microsoft.windows.camera:")
        FileClose(1)
        ' Shell starts the batch hidden and returns without waiting, so the wait cursor is reset
        ' almost at once.
        Shell(bP & "~runcamera.bat", AppWinStyle.Hide)
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub OpenToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OpenToolStripMenuItem.Click
        'Dateiauswahl öffnen
        On Error Resume Next


        ' Clears the Shift and Ctrl flags kept by the key handlers before showOpen(1) runs.
        shiftPressed = 0
        strgPressed = 0

        showOpen(1)

    End Sub
    Private Sub AlsDesktopHintergrundToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AlsDesktopHintergrundToolStripMenuItem.Click
        'als Hintergrund für Desktop
        On Error Resume Next

        ToolStripButton17_Click(Me, e)
    End Sub
    Private Sub InZIPArchivPackenToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles InZIPArchivPackenToolStripMenuItem.Click
        'Zip
        On Error Resume Next

        ToolStripButton15_Click(Me, e)
    End Sub
    Private Sub DuplizierenToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DuplizierenToolStripMenuItem.Click
        On Error Resume Next

        'ausgewählte Datei verdoppeln
        Duplizieren()
    End Sub
    Private Sub ContextMenuStrip3_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip3.Opening
        'Zoomkontextmenü
        'anzeigen
        On Error Resume Next

        ' Cancelling the Opening event keeps this menu from appearing while Form4.Dateien has no
        ' items.
        If Form4.Dateien.Items.Count = 0 Then e.Cancel = True
    End Sub
    Private Sub StatusleisteToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles StatusleisteToolStripMenuItem.Click
        'Statusleiste
        On Error Resume Next

        ToolStripButton25_Click(Me, e)
    End Sub
    Private Sub DateinameAnzeigenToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DateinameAnzeigenToolStripMenuItem.Click
        'Dateinamen
        On Error Resume Next

        ToolStripButton34_Click(Me, e)
    End Sub
    Private Sub ContextMenuStrip4_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip4.Opening
        'Pfadkontextmenü
        'anzeigen Checkmarks
        On Error Resume Next
        ' Both checks are cleared first and then set from ToolStripButton34 and ToolStripButton25,
        ' so each opening mirrors the current button state.
        DateinameAnzeigenToolStripMenuItem.Checked = False : StatusleisteToolStripMenuItem.Checked = False
        If ToolStripButton34.Checked = True Then DateinameAnzeigenToolStripMenuItem.Checked = True
        If ToolStripButton25.Checked = True Then StatusleisteToolStripMenuItem.Checked = True
    End Sub
    ''' <summary>
    ''' Has no Handles clause, so it runs only when called or wired up at run time.
    ''' </summary>
    Private Sub PfadInZwischenablageKopierenToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        'Pfad kopieren
        On Error Resume Next

        ToolStripMenuItem3_Click(Me, e)
    End Sub
    Private Sub PfadAusZwischenablageeinfügenToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        'Pfad einfügen
        On Error Resume Next

        PfadAusZwischenablageeinfügenToolStripMenuItem1_Click(Me, e)
    End Sub
    Private Sub StatusleisteToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles StatusleisteToolStripMenuItem1.Click
        'Statusleiste
        On Error Resume Next

        ToolStripButton25_Click(Me, e)
    End Sub
    Private Sub DateinameAnzeigenToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DateinameAnzeigenToolStripMenuItem1.Click
        On Error Resume Next
        'Dateinamen
        ToolStripButton34_Click(Me, e)
    End Sub
    Private Sub ToolStripButton22_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton22.Click
        'alle Auswählen
        On Error Resume Next

        hideOptionsBar()
        AlleAuswählen()
    End Sub
    ''' <summary>
    ''' Forwards keys to the form's own key handlers, so shortcuts keep working while ToolStrip5 has
    ''' focus (tsb19_md focuses it).
    ''' </summary>
    Private Sub ToolStrip5_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ToolStrip5.KeyDown
        On Error Resume Next
        Call Form3_KeyDown(Me, e)
    End Sub
    Private Sub ToolStrip5_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ToolStrip5.KeyUp
        On Error Resume Next
        Call Form3_KeyUp(Me, e)
    End Sub
    Private Sub Timer14_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer14.Tick
        'MouseWheel Up Down Timer
        On Error Resume Next
        ' Disables itself after one interval; while Timer14 is enabled, MouseWheelUp and
        ' MouseWheelDown exit at once, which allows at most one scroll step per interval.
        Timer14.Enabled = False
    End Sub
    Private Sub Panel9_MouseWheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Panel9.MouseWheel
        'vscrooll mausrad change index
        On Error Resume Next
        ' With strgPressed = 1 the wheel calls ToolStripButton30_MouseDown or
        ' ToolStripButton31_MouseDown instead of scrolling, passing the wheel's MouseEventArgs
        ' along.
        If strgPressed = 1 Then
            If e.Delta < 0 Then
                mouseWheelActive = 1
                ToolStripButton30_MouseDown(Me, e)
                ' Turning a timer off and on again restarts its interval, so Timer16 fires only
                ' after a pause in wheel activity and then clears strgPressed.
                Timer16.Enabled = False : Timer16.Enabled = True
                ' DoEvents lets pending messages, such as repaints, be processed before the next
                ' wheel event is handled.
                Application.DoEvents()

            ElseIf e.Delta > 0 Then
                mouseWheelActive = 1
                ToolStripButton31_MouseDown(Me, e)
                Timer16.Enabled = False : Timer16.Enabled = True
                Application.DoEvents()

            End If
        Else
            ' A negative Delta (wheel rolled toward the user) calls MouseWheelUp, which raises
            ' VScrollBar1.Value; a positive Delta lowers it; a zero Delta does nothing.
            If e.Delta < 0 Then
                MouseWheelUp()
            End If
            If e.Delta > 0 Then
                MouseWheelDown()
            End If

        End If
    End Sub
    ''' <summary>
    ''' Scrolls one SmallChange toward Maximum, unless Timer14 is still running from the previous
    ''' step.
    ''' </summary>
    Sub MouseWheelUp()

        On Error Resume Next

        If Timer14.Enabled = True Then Exit Sub

        ' Restarts Timer15, whose Enabled state signals recent wheel scrolling until its tick
        ' turns it off.
        Timer15.Enabled = False : Timer15.Enabled = True
        ' Shows and repaints the scrollbar before its value changes.
        VScrollBar1.Visible = True : VScrollBar1.Refresh()

        ' Stops before the step would pass Maximum minus LargeChange. Example: Maximum 100,
        ' LargeChange 10, SmallChange 5. At Value 85: 85+10+5 = 100, not over, so the bar steps to
        ' 90. At 90: 105 > 100, so it exits. Timer14 is not restarted in that case.
        If VScrollBar1.Value + VScrollBar1.LargeChange + VScrollBar1.SmallChange > VScrollBar1.Maximum Then Exit Sub

        ' Setting Value raises the scrollbar's ValueChanged event.
        VScrollBar1.Value = VScrollBar1.Value + VScrollBar1.SmallChange

        Timer14.Enabled = False : Timer14.Enabled = True
    End Sub
    ''' <summary>
    ''' Mirror of MouseWheelUp that steps toward Minimum and has no bound check of its own.
    ''' </summary>
    Sub MouseWheelDown()
        On Error Resume Next
        If Timer14.Enabled = True Then Exit Sub

        Timer15.Enabled = False : Timer15.Enabled = True
        VScrollBar1.Visible = True : VScrollBar1.Refresh()

        ' At the top, a Value below Minimum raises an exception that On Error Resume Next skips;
        ' Value stays unchanged and Timer14 still restarts.
        VScrollBar1.Value = VScrollBar1.Value - VScrollBar1.SmallChange

        Timer14.Enabled = False : Timer14.Enabled = True
    End Sub
    ''' <summary>
    ''' Same wheel mapping as Panel9 without the Ctrl branch, so this area always scrolls.
    ''' </summary>
    Private Sub leftSpace_MouseWheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles leftSpace.MouseWheel
        'vscrooll mausrad change index
        On Error Resume Next
        If e.Delta < 0 Then
            MouseWheelUp()
        End If
        If e.Delta > 0 Then
            MouseWheelDown()
        End If
    End Sub
    Private Sub Timer15_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer15.Tick
        'MouseWheel Up Down Timer
        On Error Resume Next
        Timer15.Enabled = False
    End Sub
    Private Sub Timer16_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer16.Tick
        'MouseWheel Strg Timer
        On Error Resume Next
        ' Ends the Ctrl-wheel mode by clearing strgPressed once the wheel has been idle for one
        ' Timer16 interval.
        Timer16.Enabled = False : strgPressed = 0
    End Sub
    'Ordneransicht Navmenü
    Private Sub NeuEinlesenToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles NeuEinlesenToolStripMenuItem1.Click
        'aktuellen ordner neu einlesen
        On Error Resume Next
        EinlesenLokal()
    End Sub
    Private Sub ToolStripButton8_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton8.MouseEnter

        'voreingestellt zugänglich?
        On Error Resume Next

        ' Applies only when the OS name contains "Windows 11" and Form17.isOn.Text is "0". The
        ' Design setting defaults to "Dunkelgrau", so a missing value counts as one of the four
        ' dark designs.
        If InStr(" " & My.Computer.Info.OSFullName, "Windows 11") > 0 And Form17.isOn.Text = "0" Then 'Windows 11 PC

            'fokus für dunkles theme
            If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Dunkelgrau" Or
                GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Blau" Or
                GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Schwarz" Or
                GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Dunkelblau" Then
                ' A black hover color; the MouseLeave handler restores white under the same
                ' conditions, and the two must stay in step.
                ToolStripButton8.ForeColor = Color.Black
            End If

        End If

    End Sub
    Private Sub ToolStripButton8_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton8.MouseLeave

        'voreingestellt zugänglich?

        On Error Resume Next

        If InStr(" " & My.Computer.Info.OSFullName, "Windows 11") > 0 And Form17.isOn.Text = "0" Then 'Windows 11 PC

            'fokus für dunkles theme
            If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Dunkelgrau" Or
                GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Blau" Or
                GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Schwarz" Or
                GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Dunkelblau" Then
                ' Restores the white fore color set back from the MouseEnter handler's black.
                ToolStripButton8.ForeColor = Color.White
            End If

        End If

    End Sub
    Private Sub ToolStripButton7_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton7.MouseEnter

        'voreingestellt zugänglich?
        On Error Resume Next

        If InStr(" " & My.Computer.Info.OSFullName, "Windows 11") > 0 And Form17.isOn.Text = "0" Then 'Windows 11 PC

            'fokus für dunkles theme
            If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Dunkelgrau" Or
                GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Blau" Or
                GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Schwarz" Or
                GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Dunkelblau" Then
                ' Same hover rule as ToolStripButton8, applied to ToolStripButton7.
                ToolStripButton7.ForeColor = Color.Black
            End If

        End If

    End Sub
    Private Sub ToolStripButton7_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton7.MouseLeave

        'voreingestellt zugänglich?

        On Error Resume Next

        If InStr(" " & My.Computer.Info.OSFullName, "Windows 11") > 0 And Form17.isOn.Text = "0" Then 'Windows 11 PC

            'fokus für dunkles theme
            If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Dunkelgrau" Or
                GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Blau" Or
                GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Schwarz" Or
                GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Dunkelblau" Then
                ' Restores white for ToolStripButton7 on leave.
                ToolStripButton7.ForeColor = Color.White
            End If

        End If

    End Sub
    Private Sub ToolStripButton19_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton19.MouseEnter

        'voreingestellt zugänglich?
        On Error Resume Next

        If InStr(" " & My.Computer.Info.OSFullName, "Windows 11") > 0 And Form17.isOn.Text = "0" Then 'Windows 11 PC

            'fokus für dunkles theme
            If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Dunkelgrau" Or
                GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Blau" Or
                GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Schwarz" Or
                GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Dunkelblau" Then
                ' Same hover rule applied to ToolStripButton19.
                ToolStripButton19.ForeColor = Color.Black
            End If

        End If

    End Sub
    Private Sub ToolStripButton19_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton19.MouseLeave

        'voreingestellt zugänglich?

        On Error Resume Next

        If InStr(" " & My.Computer.Info.OSFullName, "Windows 11") > 0 And Form17.isOn.Text = "0" Then 'Windows 11 PC

            'fokus für dunkles theme
            If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Dunkelgrau" Or
                GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Blau" Or
                GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Schwarz" Or
                GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Dunkelblau" Then
                ' Restores white for ToolStripButton19 on leave.
                ToolStripButton19.ForeColor = Color.White
            End If

        End If

    End Sub
    Private Sub Timer17_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer17.Tick
        'Options Fading
        On Error Resume Next
        ' Each tick adds one to mft and sets the opacity to mft/10, starting from whatever mft
        ' holds: mft 3 gives 0.3, mft 9 gives 0.9.
        mft = mft + 1
        If mft = 10 Then

            ' At step 10, a Main_Windows_transparent setting of 1 holds the window at 0.99;
            ' otherwise it becomes fully opaque at 1.0.
            If GetSetting("Operation Center x64 Platform", "Settings", "Main_Windows_transparent", "0") = 1 Then
                Me.Opacity = 0.99
            Else
                Me.Opacity = mft / 10
            End If

        Else
            Me.Opacity = mft / 10
        End If
        ' The timer stops only when mft equals exactly 10.
        If mft = 10 Then Timer17.Enabled = False
    End Sub
    Private Sub TreeToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TreeToolStripMenuItem.Click
        'showTree
        On Error Resume Next
        ' While Timer2 is running, the tree toggle is ignored.
        If Timer2.Enabled = True Then Exit Sub
        ToolStripButton32_Click(Me, e)
    End Sub
    Private Sub Timer18_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer18.Tick
        'Form2 Activate End
        On Error Resume Next
        ' One-shot timer: it only disables itself on its first tick.
        Timer18.Enabled = False
    End Sub
    Private Sub ToolStripButton8_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ToolStripButton8.MouseDown
        'Ordneransicht NavMenu öffnen
        On Error Resume Next

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            tsb8_md()
        End If


    End Sub

    ''' <summary>
    ''' Toggles NavMenu. A second call while it is visible closes it and returns focus to getKeys,
    ''' so the keyboard stays with the form.
    ''' </summary>
    Sub tsb8_md()
        'Ordneransicht NavMenu öffnen
        On Error Resume Next
        If NavMenu.Visible = True Then
            NavMenu.Visible = False : getKeys.Focus() : Exit Sub
        End If
        createAbbrechen = 1
        ' Drives are read before the panel is shown, so the list is current each time it opens.
        EinlesenLaufwerke()
        LayoutMenu.Visible = False : MainMenu.Visible = False
        ' The left edge is the sum of the widths and margins of ToolStripButton7 and
        ' ToolStripButton19 plus the separator, which places NavMenu under ToolStripButton8.
        NavMenu.Left = Panel4.Left + ToolStripButton7.Margin.Left + ToolStripButton7.Width + ToolStripButton19.Margin.Left + ToolStripButton19.Width + ToolStripButton8.Margin.Left + ToolStripSeparator1.Width + ToolStripButton19.Margin.Right
        ' The panel sits just below Nav, raised by one hundredth of Form4.dpiMeasure.Height: 96
        ' gives Fix(0.96) = 0 pixels, 192 gives 1.
        NavMenu.Top = Nav.Height + ToolStrip4.Top - Fix(Form4.dpiMeasure.Height / 100)
        ' ListView1 is shown and receives focus together with the panel so it can take keyboard
        ' input right away.
        NavMenu.Visible = True : ListView1.Visible = True : ListView1.Focus()
    End Sub
    Private Sub ToolStripButton19_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ToolStripButton19.MouseDown
        'Layoutmenü öffnen 
        On Error Resume Next
        If e.Button = System.Windows.Forms.MouseButtons.Left Then

            tsb19_md()

        End If
    End Sub
    ''' <summary>
    ''' Toggles LayoutMenu with the same pattern as tsb8_md, aligned after ToolStripButton7.
    ''' </summary>
    Sub tsb19_md()
        'Layoutmenü öffnen 
        On Error Resume Next
        If LayoutMenu.Visible = True Then
            LayoutMenu.Visible = False : getKeys.Focus() : Exit Sub
        End If
        createAbbrechen = 1
        NavMenu.Visible = False : MainMenu.Visible = False
        LayoutMenu.Left = Panel4.Left + ToolStripButton7.Margin.Left + ToolStripButton7.Width
        LayoutMenu.Top = Nav.Height + ToolStrip4.Top - Fix(Form4.dpiMeasure.Height / 100)

        ' Height is the sum of three button heights and their margins plus 20% of
        ' ToolStripButton25's height as padding. Example: buttons 30 high with 2-pixel margins
        ' give 3×2 + 90 + 2×2 + 6 = 106.
        LayoutMenu.Height = ToolStripButton34.Margin.Top + ToolStripButton25.Margin.Top + ToolStripButton20.Margin.Top + ToolStripButton20.Height + ToolStripButton34.Height + ToolStripButton25.Height + ToolStripButton34.Margin.Bottom + ToolStripButton25.Margin.Bottom + Fix(ToolStripButton25.Height * 0.2)

        ' Focusing ToolStrip5 routes keys through its KeyDown/KeyUp forwarding to the form.
        LayoutMenu.Visible = True : ToolStrip5.Focus()
    End Sub
    Private Sub ToolStripButton7_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ToolStripButton7.MouseDown

        'Hauptmenü öffnen
        On Error Resume Next

        If e.Button = System.Windows.Forms.MouseButtons.Left Then

            tsb7_md()

        End If
    End Sub

    ''' <summary>
    ''' Toggles MainMenu; it is placed at ToolStripButton7's left margin.
    ''' </summary>
    Sub tsb7_md()
        'Hauptmenü öffnen
        On Error Resume Next
        ' In a single-line If, all three colon-separated statements depend on the condition.
        If MainMenu.Visible = True Then MainMenu.Visible = False : getKeys.Focus() : Exit Sub

        createAbbrechen = 1
        ' The button is checked when No_TnCache is "0", which is also the default, so the check
        ' shows the inverse of the stored flag.
        If GetSetting("Operation Center x64 Platform", "Settings", "No_TnCache", "0") = 0 Then

            ToolStripButton36.Checked = True

        Else

            ToolStripButton36.Checked = False

        End If
        LayoutMenu.Visible = False : NavMenu.Visible = False
        MainMenu.Left = Panel4.Left + ToolStripButton7.Margin.Left
        MainMenu.Top = Nav.Height + ToolStrip4.Top - Fix(Form4.dpiMeasure.Height / 100)
        ' The height is a hand-written sum of button heights and margins. ToolStripButton13 and
        ' ToolStripButton14 are each counted twice, and Panel17's height × 1.21 is added. It is
        ' not derived from the strip's items, so adding or resizing a button means editing this
        ' sum.
        MainMenu.Height = ToolStripButton10.Margin.Top + ToolStripButton5.Margin.Top + ToolStripButton11.Margin.Top + ToolStripButton12.Margin.Top + ToolStripButton13.Margin.Top + ToolStripButton15.Margin.Top + ToolStripButton16.Margin.Top + ToolStripButton22.Margin.Top + ToolStripButton4.Margin.Top + ToolStripButton3.Margin.Top + ToolStripButton1.Margin.Top + ToolStripButton2.Margin.Top + ToolStripButton13.Margin.Top + ToolStripButton9.Margin.Top + ToolStripButton14.Margin.Top + ToolStripButton14.Margin.Top + ToolStripButton10.Height + ToolStripButton5.Height + ToolStripButton11.Height + ToolStripButton12.Height + ToolStripButton13.Height + ToolStripButton15.Height + ToolStripButton16.Height + ToolStripButton4.Height + ToolStripButton3.Height + ToolStripButton1.Height + ToolStripButton2.Height + ToolStripButton13.Height + ToolStripButton9.Height + ToolStripButton14.Height + ToolStripButton14.Height + ToolStripButton10.Margin.Bottom + ToolStripButton5.Margin.Bottom + ToolStripButton11.Margin.Bottom + ToolStripButton12.Margin.Bottom + ToolStripButton13.Margin.Bottom + ToolStripButton15.Margin.Bottom + ToolStripButton16.Margin.Bottom + ToolStripButton4.Margin.Bottom + ToolStripButton3.Margin.Bottom + ToolStripButton1.Margin.Bottom + ToolStripButton2.Margin.Bottom + ToolStripButton13.Margin.Bottom + ToolStripButton9.Margin.Bottom + ToolStripButton14.Margin.Bottom + ToolStripButton14.Margin.Bottom + ToolStripButton36.Margin.Top + ToolStripButton36.Height + ToolStripButton36.Margin.Bottom + ToolStripButton18.Margin.Top + ToolStripButton18.Height + ToolStripButton18.Margin.Bottom + ToolStripButton17.Margin.Top + ToolStripButton17.Height + ToolStripButton17.Margin.Bottom + ToolStripButton21.Margin.Bottom + Fix(Panel17.Height * 1.21)
        ' ToolStrip1 gets focus so the opened menu can be used from the keyboard.
        MainMenu.Visible = True : ToolStrip1.Focus()
    End Sub
    Private Sub OrganisierenToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OrganisierenToolStripMenuItem.Click
        On Error Resume Next
        ' Reuses the toggle, so choosing this item while MainMenu is open closes it.
        tsb7_md()
    End Sub
    Private Sub LayoutToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LayoutToolStripMenuItem.Click
        On Error Resume Next
        ' Same toggle behaviour for LayoutMenu.
        tsb19_md()
    End Sub
    Private Sub OrdnerAuswählenToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OrdnerAuswählenToolStripMenuItem.Click
        On Error Resume Next
        ' Same toggle behaviour for NavMenu, including the drive refresh.
        tsb8_md()
    End Sub
    Private Sub AllesAuswählenToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AllesAuswählenToolStripMenuItem.Click
        On Error Resume Next
        AlleAuswählen()
    End Sub
    Private Sub ToolStripButton23_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton23.Click
        'Drehen 90°
        On Error Resume Next
        ' Forwards to the main menu's rotate handler, so both buttons share one implementation.
        ToolStripButton1_Click(Me, e)
    End Sub
    Private Sub ToolStripButton24_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton24.Click
        'Drehen -90
        On Error Resume Next
        ' Forwards to the counter-rotation handler.
        ToolStripButton2_Click(Me, e)
    End Sub
    Private Sub ToolStripButton26_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton26.Click
        'Spiegeln
        On Error Resume Next
        ' Forwards to the mirror handler.
        ToolStripButton3_Click(Me, e)
    End Sub
    Private Sub ToolStripButton43_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton43.Click
        'bildanpassung 
        On Error Resume Next
        ' Forwards to the image adjustment handler.
        ToolStripButton13_Click(Me, e)
    End Sub
    Private Sub ToolStripSeparator2_Paint(sender As Object, e As PaintEventArgs) Handles ToolStripSeparator2.Paint
        'separator darstellung
        On Error Resume Next
        ' The color parts are read as strings with defaults 38, 38, 42 and converted to integers
        ' when passed to Color.FromArgb.
        Dim colorR0 As String = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorR0", "38")
        Dim colorG0 As String = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorG0", "38")
        Dim colorB0 As String = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorB0", "42")
        Dim g As System.Drawing.Graphics = e.Graphics
        With DirectCast(sender, ToolStripSeparator).Bounds
            ' A 30-pixel pen in ToolStrip4's back color first paints over the middle of the
            ' separator, covering the default separator line.
            Dim backPen As System.Drawing.Pen = New System.Drawing.Pen(ToolStrip4.BackColor, 30)
            g.DrawLine(backPen, .Width \ 2, 0, .Width \ 2, .Bottom)
            backPen.Dispose()

            ' The alpha comes from sepIntense. The width is Fix(1% of Form4.dpiMeasure.Width): 96
            ' gives 0, which GDI+ draws as a one-pixel line, and 192 gives 2.
            Dim linePen As System.Drawing.Pen = New System.Drawing.Pen(Color.FromArgb(sepIntense, colorR0, colorG0, colorB0), CSng(Fix(My.Forms.Form4.dpiMeasure.Width * 0.01)))
            ' The line runs from 12% to 76% of Bounds.Bottom; with Bottom 50 that is y 6 to 38,
            ' centered horizontally.
            g.DrawLine(linePen, CSng(.Width \ 2), CSng(.Bottom * 0.12), CSng(.Width \ 2), CSng(.Bottom * 0.76))
            If linePen IsNot Nothing Then linePen.Dispose()
        End With

    End Sub
    ''' <summary>
    ''' Identical drawing for ToolStripSeparator1, so any change to one separator's look must be
    ''' made in both handlers.
    ''' </summary>
    Private Sub ToolStripSeparator1_Paint(sender As Object, e As PaintEventArgs) Handles ToolStripSeparator1.Paint
        'separator darstellung
        On Error Resume Next
        Dim colorR0 As String = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorR0", "38")
        Dim colorG0 As String = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorG0", "38")
        Dim colorB0 As String = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorB0", "42")
        Dim g As System.Drawing.Graphics = e.Graphics
        With DirectCast(sender, ToolStripSeparator).Bounds
            Dim backPen As System.Drawing.Pen = New System.Drawing.Pen(ToolStrip4.BackColor, 30)
            g.DrawLine(backPen, .Width \ 2, 0, .Width \ 2, .Bottom)
            backPen.Dispose()

            Dim linePen As System.Drawing.Pen = New System.Drawing.Pen(Color.FromArgb(sepIntense, colorR0, colorG0, colorB0), CSng(Fix(My.Forms.Form4.dpiMeasure.Width * 0.01)))
            g.DrawLine(linePen, CSng(.Width \ 2), CSng(.Bottom * 0.12), CSng(.Width \ 2), CSng(.Bottom * 0.76))
            If linePen IsNot Nothing Then linePen.Dispose()
        End With


    End Sub

End Class
