' Implements the filter-picker side of Form29: the tab buttons fill ListBox1 with filter names in
' English or German, and picking one either opens a settings dialog or runs ApplyFilter straight
' away as a preview. Several actions go through one-shot timers, so the work runs on a later tick
' instead of inside the click or change handler that triggered it. Form-level state ties the
' handlers together: BlockThisTime lets a programmatic TrackBar2 reset skip the Timer1 restart,
' Vorschau is set before each preview ApplyFilter call, and canUndo0, undoImage, Changes and
' changesOld hold a single undo step.
Partial Public Class Form29
    Inherits System.Windows.Forms.Form

    Private Sub ListBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBox1.SelectedIndexChanged
        On Error Resume Next
        ' TrackBar2_ValueChanged clears this flag and returns without starting Timer1, so
        ' resetting the slider here does not schedule a second filter run on top of the one
        ' started below.
        BlockThisTime = 1
        TrackBar1.Value = 0
        ' The flag is set again just before TrackBar2 changes, so TrackBar2's handler finds it set
        ' whatever happened during the TrackBar1 reset.
        BlockThisTime = 1
        TrackBar2.Value = 0
        ' Cleared unconditionally because no ValueChanged fires when a slider was already 0, and a
        ' flag left at 1 would swallow the user's next real slider move.
        BlockThisTime = 0
        If ListBox1.SelectedItem Is Nothing Then Exit Sub
        FilterSelected = ListBox1.SelectedItem.ToString
        ' Each name is tested in both languages because the tab buttons fill the list in English
        ' or German depending on Form1.lang.
        If FilterSelected = "Farbkorrektur..." Or FilterSelected = "Color correction..." Then
            Form48.Close()
            Form48.initForm()
            Form48.ShowDialog()
        Else
            If FilterSelected = "Mosaik..." Or FilterSelected = "Mosaic..." Then
                Form30.Close()
                Form30.initForm()
                Form30.ShowDialog()
            End If
            If FilterSelected = "Offenes Mosaik..." Or FilterSelected = "Open mosaic..." Then
                Form30.Close()
                ' The raised minimum is set before initForm so that the form's setup already sees
                ' the lower bound of 4.
                Form30.TrackBar1.Minimum = 4
                Form30.initForm()
                Form30.ShowDialog()
                Me.Show()
                Me.Show()
            End If
            If FilterSelected = "Mosaik..." Or FilterSelected = "Mosaic..." _
            Or FilterSelected = "Offenes Mosaik..." Or FilterSelected = "Open mosaic..." Then
                ' A preview is skipped when Form30's caption is exactly one of these strings after
                ' its dialog closes, trailing space included.
                If Form30.Text = "Mosaik " Or Form30.Text = "Mosaic " Then
                    Exit Sub
                End If
            End If
            ' Setting Vorschau to 1 before ApplyFilter runs the filter in preview mode;
            ' showPreview below follows the same two steps.
            Vorschau = 1
            ApplyFilter()
        End If
    End Sub
    Public Sub showPreview()
        ' show preview image immediately before init
        On Error Resume Next
        Vorschau = 1
        ApplyFilter()
    End Sub
    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        On Error Resume Next
        ' The timer is a one-shot: it disables itself before closing the form so it cannot fire
        ' again.
        Timer2.Enabled = False
        Me.Close()
    End Sub
    Private Sub CloseToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CloseToolStripMenuItem.Click
        On Error Resume Next
        ' The menu item only arms Timer2, so the form closes on the timer's next tick, after the
        ' click handler has returned.
        Timer2.Enabled = True
    End Sub
    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' Any pending result is committed through Button2 first, and PictureBox2's image is
            ' then copied to PictureBox1 and shown in the viewer.
            If Button2.Enabled = True Then
                Button2_Click(Me, e)
            End If
            PictureBox1.Image = PictureBox2.Image
            ' Form35 fills 90% of the working area with a 5% margin on each side; for a 1920x1040
            ' area at 0,0 this gives Left 96, Top 52, Width 1728 and Height 936.
            Form35.Left = CInt(My.Computer.Screen.WorkingArea.Left + My.Computer.Screen.WorkingArea.Width * 0.05)
            Form35.Top = CInt(My.Computer.Screen.WorkingArea.Top + My.Computer.Screen.WorkingArea.Height * 0.05)
            Form35.Width = CInt(My.Computer.Screen.WorkingArea.Width * 0.9)
            Form35.Height = CInt(My.Computer.Screen.WorkingArea.Height * 0.9)
            Form35.BackColor = PictureBox1.BackColor
            Form35.PictureBox1.Image = PictureBox2.Image
            Form35.PictureBox1.Width = PictureBox1.Image.Width
            Form35.PictureBox1.Height = PictureBox1.Image.Height
            Dim colorX_R, colorX_G, colorX_B, color1X_R, color1X_G, color1X_B As String
            ' The saved theme colours come back as strings, with 40, 36, 36 as defaults, and are
            ' converted implicitly to integers when passed to Color.FromArgb.
            colorX_R = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorR0", 40)
            colorX_G = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorG0", 36)
            colorX_B = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorB0", 36)
            color1X_R = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorR3", 40)
            color1X_G = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorG3", 36)
            color1X_B = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorB3", 36)
            Form35.Panel1.BackColor = Color.FromArgb(color1X_R, color1X_G, color1X_B)
            Form35.Panel2.BackColor = Color.FromArgb(color1X_R, color1X_G, color1X_B)
            Form35.Panel7.BackColor = Color.FromArgb(color1X_R, color1X_G, color1X_B)
            Form35.TrackBar1.BackColor = Color.FromArgb(color1X_R, color1X_G, color1X_B)
            Form35.Panel6.BackColor = Color.FromArgb(colorX_R, colorX_G, colorX_B)
            ' Panel7 is assigned twice; this later value from the gui_color*0 settings is the one
            ' that remains.
            Form35.Panel7.BackColor = Color.FromArgb(colorX_R, colorX_G, colorX_B)

            ' Sizing is done before initForm, and ShowDialog keeps Form29 waiting until the viewer
            ' closes.
            Form35.Resizing()
            Form35.initForm()
            Form35.ShowDialog()
        End If
    End Sub
    Private Sub HelpToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HelpToolStripMenuItem.Click
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor
        ' Shell is called with Wait set to False, so it returns at once and the wait cursor is
        ' shown only while the helper process starts.
        Shell(My.Application.Info.DirectoryPath & "\OC-all-CPUs-Ext.exe /help19", AppWinStyle.NormalFocus, False, -1)
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        On Error Resume Next
        ' Button3 commits through Button2 when that action is both visible and enabled; otherwise
        ' it just closes the form.
        If Button2.Visible = True And Button2.Enabled = True Then
            Button2_Click(Me, e)
        Else
            Me.Close()
        End If
    End Sub
    Private Sub Timer3_Tick(sender As Object, e As EventArgs) Handles Timer3.Tick
        On Error Resume Next
        Timer3.Enabled = False
        focusPanel.Focus()
    End Sub
    Private Sub SaveToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SaveToolStripMenuItem.Click
        On Error Resume Next
        Speichern()
    End Sub
    Private Sub TrackBar2_ValueChanged(sender As Object, e As EventArgs) Handles TrackBar2.ValueChanged
        On Error Resume Next
        ' Stopping and restarting Timer1 resets its interval, so a burst of slider changes leads
        ' to a single tick after the last change.
        Timer1.Enabled = False
        If BlockThisTime = 1 Then
            BlockThisTime = 0
        Else
            Me.Cursor = Cursors.WaitCursor
            Timer1.Enabled = True
        End If
    End Sub
    Private Sub Timer4_Tick(sender As Object, e As EventArgs) Handles Timer4.Tick
        On Error Resume Next
        ' lastFontArt records which size was last applied (1 for 9 pt, 0 for 8 pt), so the fonts
        ' are rebuilt only when the stored Font_Size moves across that boundary. For example,
        ' Font_Size 10 with lastFontArt 0 applies 9 pt and sets the flag to 1, and the next tick
        ' exits here.
        If GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8) >= 9 And lastFontArt = 1 Then
            Exit Sub
        End If
        ' Only a setting of exactly 8 matches this early exit; a value below 8 falls through to
        ' the 8 pt branch and rebuilds the fonts on every tick.
        If GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8) = 8 And lastFontArt = 0 Then
            Exit Sub
        End If
        If GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8) >= 9 Then
            LinkLabel1.Font = New System.Drawing.Font(LinkLabel1.Font.Name, 9)
            LinkLabel4.Font = New System.Drawing.Font(LinkLabel4.Font.Name, 9)
            Label9.Font = New System.Drawing.Font(Label9.Font.Name, 9)
            ListBox1.Font = New System.Drawing.Font(ListBox1.Font.Name, 9)
            lastFontArt = 1
        Else

            LinkLabel1.Font = New System.Drawing.Font(LinkLabel1.Font.Name, 8)
            LinkLabel4.Font = New System.Drawing.Font(LinkLabel4.Font.Name, 8)
            Label9.Font = New System.Drawing.Font(Label9.Font.Name, 8)
            ListBox1.Font = New System.Drawing.Font(ListBox1.Font.Name, 8)
            lastFontArt = 0
        End If
    End Sub

    Private Sub Button13_Click(sender As Object, e As EventArgs) Handles Button13.Click
        On Error Resume Next
        ' Each tab button works the same way: it refills the list, disables itself as the active
        ' tab, stretches itself down to Panel2's bottom edge and resets the other tabs to
        ' oldTabHeight.
        ListBox1.Items.Clear()
        If Form1.lang.Text = "1" Then
            ListBox1.Items.Add("Painting")
            ListBox1.Items.Add("Mosaic...")
            ListBox1.Items.Add("Open mosaic...")
            ListBox1.Items.Add("Noise")
            ListBox1.Items.Add("Noise (strong)")
            ListBox1.Items.Add("Video lines")
            ListBox1.Items.Add("Freezing")
            ListBox1.Items.Add("Drawing")
        Else
            ListBox1.Items.Add("Gemälde")
            ListBox1.Items.Add("Mosaik...")
            ListBox1.Items.Add("Offenes Mosaik...")
            ListBox1.Items.Add("Rauschen")
            ListBox1.Items.Add("Rauschen (stark)")
            ListBox1.Items.Add("Videozeilen")
            ListBox1.Items.Add("Vereisung")
            ListBox1.Items.Add("Zeichnung")
        End If
        Button11.Enabled = True
        Button12.Enabled = True
        Button13.Enabled = False
        Button4.Enabled = True
        Panel2.Visible = True
        Button11.Height = oldTabHeight
        Button12.Height = oldTabHeight
        ' The active tab's height runs from Button13.Top to the bottom of Panel2, so the tab joins
        ' visually onto the open list panel.
        Button13.Height = Panel2.Top + Panel2.Height - Button13.Top
        Button4.Height = oldTabHeight
        ListBox1.Focus()
    End Sub
    Private Sub Button12_Click(sender As Object, e As EventArgs) Handles Button12.Click
        On Error Resume Next
        ListBox1.Items.Clear()
        If Form1.lang.Text = "1" Then
            ListBox1.Items.Add("Old photo")
            ListBox1.Items.Add("Reduce number of colors")
            ListBox1.Items.Add("Change colors")
            ListBox1.Items.Add("Change colors (variation 2)")
            ListBox1.Items.Add("Color correction...")
            ListBox1.Items.Add("Invert colors")
            ListBox1.Items.Add("Greyscale")
            ListBox1.Items.Add("Greyscale (cold)")
            ListBox1.Items.Add("Greyscale (yellowed)")
            ListBox1.Items.Add("Change channels (green and blue)")
            ListBox1.Items.Add("Change channels (red and blue)")
            ListBox1.Items.Add("Change channels (red and green)")
            ListBox1.Items.Add("Increase contrast")
            ListBox1.Items.Add("Increase contrast (only dark areas)")
            ListBox1.Items.Add("Increase saturation")
            ListBox1.Items.Add("Reduce saturation")
        Else
            ' The German list places "Farben umkehren" before "Farbkorrektur...", which is not the
            ' position of the matching English entries.
            ListBox1.Items.Add("Altes Foto")
            ListBox1.Items.Add("Farbanzahl reduzieren")
            ListBox1.Items.Add("Farben tauschen")
            ListBox1.Items.Add("Farben tauschen (Variante 2)")
            ListBox1.Items.Add("Farben umkehren")
            ListBox1.Items.Add("Farbkorrektur...")
            ListBox1.Items.Add("Graustufen")
            ListBox1.Items.Add("Graustufen (kalt)")
            ListBox1.Items.Add("Graustufen (vergilbt)")
            ListBox1.Items.Add("Kanäle tauschen (grün und blau)")
            ListBox1.Items.Add("Kanäle tauschen (rot und blau)")
            ListBox1.Items.Add("Kanäle tauschen (rot und grün)")
            ListBox1.Items.Add("Kontrast erhöhen")
            ListBox1.Items.Add("Kontrast erhöhen (nur dunkle Bereiche)")
            ListBox1.Items.Add("Sättigung erhöhen")
            ListBox1.Items.Add("Sättigung reduzieren")
        End If
        Button11.Enabled = True
        Button12.Enabled = False
        Button13.Enabled = True
        Button4.Enabled = True
        Panel2.Visible = True
        Button11.Height = oldTabHeight
        Button12.Height = Panel2.Top + Panel2.Height - Button13.Top
        Button13.Height = oldTabHeight
        Button4.Height = oldTabHeight
        ListBox1.Focus()
    End Sub
    Private Sub Button11_Click(sender As Object, e As EventArgs) Handles Button11.Click
        On Error Resume Next
        ListBox1.Items.Clear()
        If Form1.lang.Text = "1" Then
            ListBox1.Items.Add("Mirror horizontal")
            ListBox1.Items.Add("Mirror vertical")
            ListBox1.Items.Add("Mirror left half")
            ListBox1.Items.Add("Mirror right half")
            ListBox1.Items.Add("Mirror top half")
            ListBox1.Items.Add("Mirror bottom half")
        Else
            ListBox1.Items.Add("Horizontal spiegeln")
            ListBox1.Items.Add("Vertikal spiegeln")
            ListBox1.Items.Add("Linke Hälfte spiegeln")
            ListBox1.Items.Add("Rechte Hälfte spiegeln")
            ListBox1.Items.Add("Obere Hälfte spiegeln")
            ListBox1.Items.Add("Untere Hälfte spiegeln")
        End If
        Button11.Enabled = False
        Button12.Enabled = True
        Button13.Enabled = True
        Button4.Enabled = True
        Panel2.Visible = True
        Button11.Height = Panel2.Top + Panel2.Height - Button13.Top
        Button12.Height = oldTabHeight
        Button13.Height = oldTabHeight
        Button4.Height = oldTabHeight
        ListBox1.Focus()
    End Sub
    Private Sub Timer5_Tick(sender As Object, e As EventArgs) Handles Timer5.Tick
        On Error Resume Next
        ' The timer disables itself first and then runs Button1's action once, outside the event
        ' that armed it.
        Timer5.Enabled = False
        Button1_Click(Me, e)
    End Sub
    Private Sub Timer6_Tick(sender As Object, e As EventArgs) Handles Timer6.Tick
        On Error Resume Next
        Timer6.Enabled = False
        ' The deferred commit runs only if Button2 is still enabled when the timer fires.
        If Button2.Enabled = True Then
            Button2_Click(Me, e)
        End If
    End Sub

    Private Sub InDieZwischenablageKopierenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles InDieZwischenablageKopierenToolStripMenuItem.Click
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor
        ' Copies the image that PictureBox1 holds at this moment, which may be a preview.
        Clipboard.SetImage(PictureBox1.Image)
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub ContextMenuStrip1_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip1.Opening
        On Error Resume Next
        ' The context menu is suppressed whenever Button1 is enabled.
        If Button1.Enabled = True Then e.Cancel = True
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        On Error Resume Next
        ' With no tab selected, the list is emptied, Panel2 is hidden and all four tabs go back to
        ' oldTabHeight.
        ListBox1.Items.Clear()
        Button11.Enabled = True
        Button12.Enabled = True
        Button13.Enabled = True
        Button4.Enabled = False
        Panel2.Visible = False
        Button11.Height = oldTabHeight
        Button12.Height = oldTabHeight
        Button13.Height = oldTabHeight
        Button4.Height = oldTabHeight
    End Sub
    Private Sub Form29_Resize(sender As Object, e As EventArgs) Handles MyBase.Resize
        On Error Resume Next
        ' The condition reduces to Panel10.Top > 0. For example, with Panel11.Height 600,
        ' Panel10.Top 40, ListBox1.Top 20 and Button12.Height 30, the list height becomes 600 - 40
        ' - 20 - 10 = 530.
        If Panel10.Top + Panel11.Height > Panel11.Height Then
            ListBox1.Height = CInt(Panel11.Height - Panel10.Top - ListBox1.Top - Fix(Button12.Height / 3))
        Else
            ListBox1.Height = CInt(Panel10.Height - ListBox1.Top)
        End If
    End Sub
    Private Sub UndoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles UndoToolStripMenuItem.Click
        On Error Resume Next
        ' Only one undo step exists; canUndo0 is 0 until an undo image is stored and is cleared
        ' again after it is used.
        If canUndo0 = 0 Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        ' UNDO:
        PictureBox1.Image = undoImage.Image.Clone()
        ' PictureBox1 receives a clone, so later edits cannot alter undoImage, and the other two
        ' boxes then share that same restored image object.
        PictureBox2.Image = PictureBox1.Image
        PictureBox3.Image = PictureBox1.Image

        ' catch bug, when "exit button" (back arrow)
        ' is clicked, and then undo was selected and executed:
        Changes = changesOld
        ' Resetting the flag blocks a second undo from restoring the same image again, and
        ' updateInfo then refreshes the display with the restored Changes value.
        canUndo0 = 0
        updateInfo()
        Me.Cursor = Cursors.Arrow
    End Sub
End Class
