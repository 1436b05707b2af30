Partial Class Form3
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form3))
        StatusleisteToolStripMenuItem.Text = "&Statusleiste"
        Panel4.Controls.Add(Me.ToolStrip4)
        Panel4.Controls.Add(Me.ToolStrip3)
        Panel4.Location = New System.Drawing.Point(6, 0)
        Panel4.Name = "Panel4"
        Panel4.Size = New System.Drawing.Size(9000, 43)
        Panel4.TabIndex = 0
        'ToolStrip4
        ToolStrip4.AutoSize = False
        ToolStrip4.BackColor = System.Drawing.SystemColors.Control
        ToolStrip4.ContextMenuStrip = ContextMenuStrip2
        ToolStrip4.Dock = System.Windows.Forms.DockStyle.None
        ToolStrip4.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        ToolStrip4.ImageScalingSize = New System.Drawing.Size(24, 24)
        ToolStrip4.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton7, Me.ToolStripButton19, Me.ToolStripSeparator1, Me.ToolStripButton8, Me.ToolStripSeparator2, Me.ToolStripButton23, Me.ToolStripButton24, Me.ToolStripButton26, Me.ToolStripButton43, Me.ToolStripSeparator3, Me.ToolStripButton32, Me.lastClickedStatus})
        ToolStrip4.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        ToolStrip4.Location = New System.Drawing.Point(0, -2)
        ToolStrip4.Name = "ToolStrip4"
        ToolStrip4.Padding = New System.Windows.Forms.Padding(0, 4, 1, 4)
        ToolStrip4.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        ToolStrip4.Size = New System.Drawing.Size(10000, 48)
        ToolStrip4.TabIndex = 2
        ToolStrip4.Text = "ToolStrip4"
        'ContextMenuStrip2
        ContextMenuStrip2.ImageScalingSize = New System.Drawing.Size(20, 20)
        ContextMenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {ToolStripMenuItem3, PfadAusZwischenablageeinfügenToolStripMenuItem1, ToolStripMenuItem5, DateinameAnzeigenToolStripMenuItem1, StatusleisteToolStripMenuItem1})
        ContextMenuStrip2.Name = "ContextMenuStrip3"
        ContextMenuStrip2.Size = New System.Drawing.Size(258, 115)
        'ToolStripMenuItem3
        ToolStripMenuItem3.Margin = New System.Windows.Forms.Padding(0, 2, 0, 2)
        ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        ToolStripMenuItem3.Size = New System.Drawing.Size(257, 22)
        ToolStripMenuItem3.Text = "&Pfad in Zwischenablage kopieren"
        'PfadAusZwischenablageeinfügenToolStripMenuItem1
        PfadAusZwischenablageeinfügenToolStripMenuItem1.Margin = New System.Windows.Forms.Padding(0, 1, 0, 2)
        PfadAusZwischenablageeinfügenToolStripMenuItem1.Name = "PfadAusZwischenablageeinfügenToolStripMenuItem1"
        PfadAusZwischenablageeinfügenToolStripMenuItem1.Size = New System.Drawing.Size(257, 22)
        PfadAusZwischenablageeinfügenToolStripMenuItem1.Text = "Pfad aus Zwischenablage &einfügen"
        'ToolStripMenuItem5
        ToolStripMenuItem5.Margin = New System.Windows.Forms.Padding(0, 1, 0, 3)
        ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        ToolStripMenuItem5.Size = New System.Drawing.Size(254, 6)
        'DateinameAnzeigenToolStripMenuItem1
        DateinameAnzeigenToolStripMenuItem1.Margin = New System.Windows.Forms.Padding(0, 1, 0, 2)
        DateinameAnzeigenToolStripMenuItem1.Name = "DateinameAnzeigenToolStripMenuItem1"
        DateinameAnzeigenToolStripMenuItem1.Size = New System.Drawing.Size(257, 22)
        DateinameAnzeigenToolStripMenuItem1.Text = "&Dateiname anzeigen"
        'StatusleisteToolStripMenuItem1
        StatusleisteToolStripMenuItem1.Margin = New System.Windows.Forms.Padding(0, 1, 0, 2)
        StatusleisteToolStripMenuItem1.Name = "StatusleisteToolStripMenuItem1"
        StatusleisteToolStripMenuItem1.Size = New System.Drawing.Size(257, 22)
        StatusleisteToolStripMenuItem1.Text = "&Statusleiste"
        'ToolStripButton7
        ToolStripButton7.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ToolStripButton7.ForeColor = System.Drawing.Color.White
        ToolStripButton7.Image = CType(resources.GetObject("ToolStripButton7.Image"), System.Drawing.Image)
        ToolStripButton7.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        ToolStripButton7.ImageTransparentColor = System.Drawing.Color.Magenta
        ToolStripButton7.Margin = New System.Windows.Forms.Padding(5, 2, 0, 2)
        ToolStripButton7.Name = "ToolStripButton7"
        ToolStripButton7.Padding = New System.Windows.Forms.Padding(5, 0, 5, 0)
        ToolStripButton7.Size = New System.Drawing.Size(158, 36)
        ToolStripButton7.Text = "&Optionen"
        ToolStripButton7.ToolTipText = "Optionen"
        'ToolStripButton19
        ToolStripButton19.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        ToolStripButton19.ForeColor = System.Drawing.Color.White
        ToolStripButton19.Image = CType(resources.GetObject("ToolStripButton19.Image"), System.Drawing.Image)
        ToolStripButton19.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        ToolStripButton19.ImageTransparentColor = System.Drawing.Color.Magenta
        ToolStripButton19.Margin = New System.Windows.Forms.Padding(0, 2, 8, 2)
        ToolStripButton19.Name = "ToolStripButton19"
        ToolStripButton19.Padding = New System.Windows.Forms.Padding(5, 0, 5, 0)
        ToolStripButton19.Size = New System.Drawing.Size(115, 36)
        ToolStripButton19.Text = "&Layout"
        ToolStripButton19.ToolTipText = "Layout"
        'ToolStripSeparator1
        ToolStripSeparator1.Name = "ToolStripSeparator1"
        ToolStripSeparator1.Size = New System.Drawing.Size(6, 40)
        'ToolStripButton8
        ToolStripButton8.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ToolStripButton8.ForeColor = System.Drawing.Color.White
        ToolStripButton8.Image = CType(resources.GetObject("ToolStripButton8.Image"), System.Drawing.Image)
        ToolStripButton8.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        ToolStripButton8.ImageTransparentColor = System.Drawing.Color.Magenta
        ToolStripButton8.Margin = New System.Windows.Forms.Padding(8, 2, 8, 2)
        ToolStripButton8.Name = "ToolStripButton8"
        ToolStripButton8.Padding = New System.Windows.Forms.Padding(5, 0, 5, 0)
        ToolStripButton8.Size = New System.Drawing.Size(216, 36)
        ToolStripButton8.Text = "Ordner &auswählen"
        ToolStripButton8.ToolTipText = "Ordner auswählen"
        'ToolStripSeparator2
        ToolStripSeparator2.Name = "ToolStripSeparator2"
        ToolStripSeparator2.Size = New System.Drawing.Size(6, 40)
        'ToolStripButton23
        ToolStripButton23.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        ToolStripButton23.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ToolStripButton23.ForeColor = System.Drawing.Color.Black
        ToolStripButton23.Image = CType(resources.GetObject("ToolStripButton23.Image"), System.Drawing.Image)
        ToolStripButton23.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        ToolStripButton23.ImageTransparentColor = System.Drawing.Color.Magenta
        ToolStripButton23.Margin = New System.Windows.Forms.Padding(8, 2, 0, 2)
        ToolStripButton23.Name = "ToolStripButton23"
        ToolStripButton23.Padding = New System.Windows.Forms.Padding(5, 0, 5, 0)
        ToolStripButton23.Size = New System.Drawing.Size(66, 36)
        ToolStripButton23.ToolTipText = "Kopieren"
        'ToolStripButton24
        ToolStripButton24.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        ToolStripButton24.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ToolStripButton24.ForeColor = System.Drawing.Color.Black
        ToolStripButton24.Image = CType(resources.GetObject("ToolStripButton24.Image"), System.Drawing.Image)
        ToolStripButton24.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        ToolStripButton24.ImageTransparentColor = System.Drawing.Color.Magenta
        ToolStripButton24.Margin = New System.Windows.Forms.Padding(0, 2, 0, 2)
        ToolStripButton24.Name = "ToolStripButton24"
        ToolStripButton24.Padding = New System.Windows.Forms.Padding(5, 0, 5, 0)
        ToolStripButton24.Size = New System.Drawing.Size(66, 36)
        ToolStripButton24.ToolTipText = "Verschieben"
        'ToolStripButton26
        ToolStripButton26.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        ToolStripButton26.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ToolStripButton26.ForeColor = System.Drawing.Color.Black
        ToolStripButton26.Image = CType(resources.GetObject("ToolStripButton26.Image"), System.Drawing.Image)
        ToolStripButton26.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        ToolStripButton26.ImageTransparentColor = System.Drawing.Color.Magenta
        ToolStripButton26.Margin = New System.Windows.Forms.Padding(0, 2, 0, 2)
        ToolStripButton26.Name = "ToolStripButton26"
        ToolStripButton26.Padding = New System.Windows.Forms.Padding(5, 0, 5, 0)
        ToolStripButton26.Size = New System.Drawing.Size(138, 36)
        ToolStripButton26.ToolTipText = "Löschen"
        'ToolStripButton43
        ToolStripButton43.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        ToolStripButton43.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ToolStripButton43.ForeColor = System.Drawing.Color.Black
        ToolStripButton43.Image = CType(resources.GetObject("ToolStripButton43.Image"), System.Drawing.Image)
        ToolStripButton43.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        ToolStripButton43.ImageTransparentColor = System.Drawing.Color.Magenta
        ToolStripButton43.Margin = New System.Windows.Forms.Padding(8, 2, 8, 2)
        ToolStripButton43.Name = "ToolStripButton43"
        ToolStripButton43.Padding = New System.Windows.Forms.Padding(5, 0, 5, 0)
        ToolStripButton43.Size = New System.Drawing.Size(92, 36)
        ToolStripButton43.ToolTipText = "Umbenennen"
        'ToolStripSeparator3
        ToolStripSeparator3.Name = "ToolStripSeparator3"
        ToolStripSeparator3.Size = New System.Drawing.Size(6, 40)
        'ToolStripButton32
        ToolStripButton32.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        ToolStripButton32.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ToolStripButton32.ForeColor = System.Drawing.Color.Black
        ToolStripButton32.Image = CType(resources.GetObject("ToolStripButton32.Image"), System.Drawing.Image)
        ToolStripButton32.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        ToolStripButton32.ImageTransparentColor = System.Drawing.Color.Magenta
        ToolStripButton32.Margin = New System.Windows.Forms.Padding(8, 2, 8, 2)
        ToolStripButton32.Name = "ToolStripButton32"
        ToolStripButton32.Padding = New System.Windows.Forms.Padding(5, 0, 5, 0)
        ToolStripButton32.Size = New System.Drawing.Size(138, 36)
        ToolStripButton32.ToolTipText = "Baumansicht"
        'lastClickedStatus
        lastClickedStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lastClickedStatus.ForeColor = System.Drawing.Color.White
        lastClickedStatus.Name = "lastClickedStatus"
        lastClickedStatus.Padding = New System.Windows.Forms.Padding(36, 0, 0, 0)
        lastClickedStatus.Size = New System.Drawing.Size(36, 37)
        'ToolStrip3
        ToolStrip3.AutoSize = False
        ToolStrip3.BackColor = System.Drawing.SystemColors.Control
        ToolStrip3.Dock = System.Windows.Forms.DockStyle.None
        ToolStrip3.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        ToolStrip3.ImageScalingSize = New System.Drawing.Size(24, 24)
        ToolStrip3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton6})
        ToolStrip3.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        ToolStrip3.Location = New System.Drawing.Point(0, -8)
        ToolStrip3.Name = "ToolStrip3"
        ToolStrip3.Padding = New System.Windows.Forms.Padding(0, 4, 1, 4)
        ToolStrip3.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        ToolStrip3.Size = New System.Drawing.Size(10000, 46)
        ToolStrip3.TabIndex = 1
        ToolStrip3.Text = "ToolStrip3"
        'ToolStripButton6
        ToolStripButton6.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ToolStripButton6.ForeColor = System.Drawing.Color.Black
        ToolStripButton6.Image = CType(resources.GetObject("ToolStripButton6.Image"), System.Drawing.Image)
        ToolStripButton6.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        ToolStripButton6.ImageTransparentColor = System.Drawing.Color.Magenta
        ToolStripButton6.Name = "ToolStripButton6"
        ToolStripButton6.Padding = New System.Windows.Forms.Padding(5, 0, 5, 0)
        ToolStripButton6.Size = New System.Drawing.Size(191, 35)
        ToolStripButton6.Text = "Ordner"
        ToolStripButton6.ToolTipText = "Ordner"
        'MainMenu
        MainMenu.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        MainMenu.Controls.Add(Me.Panel13)
        MainMenu.Controls.Add(Me.Panel17)
        MainMenu.Location = New System.Drawing.Point(494, 48)
        MainMenu.Name = "MainMenu"
        MainMenu.Size = New System.Drawing.Size(212, 514)
        MainMenu.TabIndex = 44
        MainMenu.Visible = False
        'Panel13
        Panel13.BackColor = System.Drawing.Color.FromArgb(CType(CType(38, Byte), Integer), CType(CType(38, Byte), Integer), CType(CType(38, Byte), Integer))
        Panel13.Controls.Add(Me.ToolStrip1)
        Panel13.Dock = System.Windows.Forms.DockStyle.Fill
        Panel13.Location = New System.Drawing.Point(0, 0)
        Panel13.Margin = New System.Windows.Forms.Padding(2)
        Panel13.Name = "Panel13"
        Panel13.Size = New System.Drawing.Size(210, 474)
        Panel13.TabIndex = 1
        'ToolStrip1
        ToolStrip1.AutoSize = False
        ToolStrip1.BackColor = System.Drawing.Color.FromArgb(CType(CType(38, Byte), Integer), CType(CType(38, Byte), Integer), CType(CType(38, Byte), Integer))
        ToolStrip1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        ToolStrip1.ImageScalingSize = New System.Drawing.Size(24, 24)
        ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton10, Me.ToolStripButton5, Me.ToolStripButton11, Me.ToolStripButton12, Me.ToolStripButton15, Me.ToolStripButton16, Me.ToolStripButton4, Me.ToolStripButton3, Me.ToolStripButton1, Me.ToolStripButton2, Me.ToolStripButton13, Me.ToolStripButton22, Me.ToolStripButton9, Me.ToolStripButton18, Me.ToolStripButton17, Me.ToolStripButton21, Me.ToolStripButton14, Me.ToolStripButton36})
        ToolStrip1.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.VerticalStackWithOverflow
        ToolStrip1.Location = New System.Drawing.Point(0, 0)
        ToolStrip1.Name = "ToolStrip1"
        ToolStrip1.Padding = New System.Windows.Forms.Padding(0, 0, 2, 0)
        ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        ToolStrip1.Size = New System.Drawing.Size(210, 550)
        ToolStrip1.TabIndex = 0
        ToolStrip1.TabStop = True
        ToolStrip1.Text = "ToolStrip1"
        ToolStrip1.Visible = False
        'ToolStripButton10
        ToolStripButton10.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        ToolStripButton10.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        ToolStripButton10.ForeColor = System.Drawing.Color.Black
        ToolStripButton10.Image = CType(resources.GetObject("ToolStripButton10.Image"), System.Drawing.Image)
        ToolStripButton10.ImageTransparentColor = System.Drawing.Color.Magenta
        ToolStripButton10.Name = "ToolStripButton10"
        ToolStripButton10.Size = New System.Drawing.Size(207, 19)
        ToolStripButton10.Text = "&Dia-Schau..."
        ToolStripButton10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'ToolStripButton5
        ToolStripButton5.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        ToolStripButton5.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        ToolStripButton5.ForeColor = System.Drawing.Color.Black
        ToolStripButton5.Image = CType(resources.GetObject("ToolStripButton5.Image"), System.Drawing.Image)
        ToolStripButton5.ImageTransparentColor = System.Drawing.Color.Magenta
        ToolStripButton5.Name = "ToolStripButton5"
        ToolStripButton5.Size = New System.Drawing.Size(207, 19)
        ToolStripButton5.Text = "Fotos &suchen..."
        ToolStripButton5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'ToolStripButton11
        ToolStripButton11.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        ToolStripButton11.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        ToolStripButton11.ForeColor = System.Drawing.Color.Black
        ToolStripButton11.Image = CType(resources.GetObject("ToolStripButton11.Image"), System.Drawing.Image)
        ToolStripButton11.ImageTransparentColor = System.Drawing.Color.Magenta
        ToolStripButton11.Name = "ToolStripButton11"
        ToolStripButton11.Size = New System.Drawing.Size(207, 19)
        ToolStripButton11.Text = "Fotos &importieren..."
        ToolStripButton11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'ToolStripButton12
        ToolStripButton12.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        ToolStripButton12.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        ToolStripButton12.ForeColor = System.Drawing.Color.Black
        ToolStripButton12.Image = CType(resources.GetObject("ToolStripButton12.Image"), System.Drawing.Image)
        ToolStripButton12.ImageTransparentColor = System.Drawing.Color.Magenta
        ToolStripButton12.Name = "ToolStripButton12"
        ToolStripButton12.Size = New System.Drawing.Size(207, 19)
        ToolStripButton12.Text = "Sta&pelumwandlung..."
        ToolStripButton12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'ToolStripButton15
        ToolStripButton15.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        ToolStripButton15.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        ToolStripButton15.ForeColor = System.Drawing.Color.Black
        ToolStripButton15.Image = CType(resources.GetObject("ToolStripButton15.Image"), System.Drawing.Image)
        ToolStripButton15.ImageTransparentColor = System.Drawing.Color.Magenta
        ToolStripButton15.Name = "ToolStripButton15"
        ToolStripButton15.Size = New System.Drawing.Size(207, 19)
        ToolStripButton15.Text = "In &ZIP-Archiv packen..."
        ToolStripButton15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'ToolStripButton16
        ToolStripButton16.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        ToolStripButton16.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        ToolStripButton16.ForeColor = System.Drawing.Color.Black
        ToolStripButton16.Image = CType(resources.GetObject("ToolStripButton16.Image"), System.Drawing.Image)
        ToolStripButton16.ImageTransparentColor = System.Drawing.Color.Magenta
        ToolStripButton16.Name = "ToolStripButton16"
        ToolStripButton16.Size = New System.Drawing.Size(207, 19)
        ToolStripButton16.Text = "D&rucken..."
        ToolStripButton16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'ToolStripButton4
        ToolStripButton4.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        ToolStripButton4.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        ToolStripButton4.ForeColor = System.Drawing.Color.Black
        ToolStripButton4.Image = CType(resources.GetObject("ToolStripButton4.Image"), System.Drawing.Image)
        ToolStripButton4.ImageTransparentColor = System.Drawing.Color.Magenta
        ToolStripButton4.Margin = New System.Windows.Forms.Padding(0, 8, 0, 2)
        ToolStripButton4.Name = "ToolStripButton4"
        ToolStripButton4.Size = New System.Drawing.Size(207, 19)
        ToolStripButton4.Text = "&Bearbeiten"
        ToolStripButton4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'ToolStripButton3
        ToolStripButton3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        ToolStripButton3.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        ToolStripButton3.ForeColor = System.Drawing.Color.Black
        ToolStripButton3.Image = CType(resources.GetObject("ToolStripButton3.Image"), System.Drawing.Image)
        ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        ToolStripButton3.Name = "ToolStripButton3"
        ToolStripButton3.Size = New System.Drawing.Size(207, 19)
        ToolStripButton3.Text = "&Löschen..."
        ToolStripButton3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'ToolStripButton1
        ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        ToolStripButton1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        ToolStripButton1.ForeColor = System.Drawing.Color.Black
        ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        ToolStripButton1.Name = "ToolStripButton1"
        ToolStripButton1.Size = New System.Drawing.Size(207, 19)
        ToolStripButton1.Text = "&Kopieren..."
        ToolStripButton1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'ToolStripButton2
        ToolStripButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        ToolStripButton2.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        ToolStripButton2.ForeColor = System.Drawing.Color.Black
        ToolStripButton2.Image = CType(resources.GetObject("ToolStripButton2.Image"), System.Drawing.Image)
        ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        ToolStripButton2.Name = "ToolStripButton2"
        ToolStripButton2.Size = New System.Drawing.Size(207, 19)
        ToolStripButton2.Text = "&Verschieben..."
        ToolStripButton2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'ToolStripButton13
        ToolStripButton13.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        ToolStripButton13.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        ToolStripButton13.ForeColor = System.Drawing.Color.Black
        ToolStripButton13.Image = CType(resources.GetObject("ToolStripButton13.Image"), System.Drawing.Image)
        ToolStripButton13.ImageTransparentColor = System.Drawing.Color.Magenta
        ToolStripButton13.Name = "ToolStripButton13"
        ToolStripButton13.Size = New System.Drawing.Size(207, 19)
        ToolStripButton13.Text = "&Umbenennen..."
        ToolStripButton13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'ToolStripButton22
        ToolStripButton22.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        ToolStripButton22.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        ToolStripButton22.ForeColor = System.Drawing.Color.Black
        ToolStripButton22.Image = CType(resources.GetObject("ToolStripButton22.Image"), System.Drawing.Image)
        ToolStripButton22.ImageTransparentColor = System.Drawing.Color.Magenta
        ToolStripButton22.Margin = New System.Windows.Forms.Padding(0, 8, 0, 2)
        ToolStripButton22.Name = "ToolStripButton22"
        ToolStripButton22.Size = New System.Drawing.Size(207, 19)
        ToolStripButton22.Text = "&Alles markieren"
        ToolStripButton22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'ToolStripButton9
        ToolStripButton9.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        ToolStripButton9.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        ToolStripButton9.ForeColor = System.Drawing.Color.Black
        ToolStripButton9.Image = CType(resources.GetObject("ToolStripButton9.Image"), System.Drawing.Image)
        ToolStripButton9.ImageTransparentColor = System.Drawing.Color.Magenta
        ToolStripButton9.Name = "ToolStripButton9"
        ToolStripButton9.Size = New System.Drawing.Size(207, 19)
        ToolStripButton9.Text = "&Neu einlesen"
        ToolStripButton9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'ToolStripButton18
        ToolStripButton18.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        ToolStripButton18.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        ToolStripButton18.ForeColor = System.Drawing.Color.Black
        ToolStripButton18.Image = CType(resources.GetObject("ToolStripButton18.Image"), System.Drawing.Image)
        ToolStripButton18.ImageTransparentColor = System.Drawing.Color.Magenta
        ToolStripButton18.Margin = New System.Windows.Forms.Padding(0, 8, 0, 2)
        ToolStripButton18.Name = "ToolStripButton18"
        ToolStripButton18.Size = New System.Drawing.Size(207, 19)
        ToolStripButton18.Text = "B&eschreibung bearbeiten..."
        ToolStripButton18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'ToolStripButton17
        ToolStripButton17.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        ToolStripButton17.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        ToolStripButton17.ForeColor = System.Drawing.Color.Black
        ToolStripButton17.Image = CType(resources.GetObject("ToolStripButton17.Image"), System.Drawing.Image)
        ToolStripButton17.ImageTransparentColor = System.Drawing.Color.Magenta
        ToolStripButton17.Margin = New System.Windows.Forms.Padding(0, 8, 0, 2)
        ToolStripButton17.Name = "ToolStripButton17"
        ToolStripButton17.Size = New System.Drawing.Size(207, 19)
        ToolStripButton17.Text = "Als Desktop&hintergrund"
        ToolStripButton17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'ToolStripButton21
        ToolStripButton21.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        ToolStripButton21.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        ToolStripButton21.ForeColor = System.Drawing.Color.Black
        ToolStripButton21.Image = CType(resources.GetObject("ToolStripButton21.Image"), System.Drawing.Image)
        ToolStripButton21.ImageTransparentColor = System.Drawing.Color.Magenta
        ToolStripButton21.Margin = New System.Windows.Forms.Padding(0, 8, 0, 2)
        ToolStripButton21.Name = "ToolStripButton21"
        ToolStripButton21.Size = New System.Drawing.Size(207, 19)
        ToolStripButton21.Text = "Ka&mera öffnen"
        ToolStripButton21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'ToolStripButton14
        ToolStripButton14.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        ToolStripButton14.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        ToolStripButton14.ForeColor = System.Drawing.Color.Black
        ToolStripButton14.Image = CType(resources.GetObject("ToolStripButton14.Image"), System.Drawing.Image)
        ToolStripButton14.ImageTransparentColor = System.Drawing.Color.Magenta
        ToolStripButton14.Name = "ToolStripButton14"
        ToolStripButton14.Size = New System.Drawing.Size(207, 19)
        ToolStripButton14.Text = "E&XIF-Daten zeigen"
        ToolStripButton14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'ToolStripButton36
        ToolStripButton36.Checked = True
        ToolStripButton36.CheckState = System.Windows.Forms.CheckState.Checked
        ToolStripButton36.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        ToolStripButton36.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        ToolStripButton36.ForeColor = System.Drawing.Color.Black
        ToolStripButton36.Image = CType(resources.GetObject("ToolStripButton36.Image"), System.Drawing.Image)
        ToolStripButton36.ImageTransparentColor = System.Drawing.Color.Magenta
        ToolStripButton36.Margin = New System.Windows.Forms.Padding(0, 8, 0, 2)
        ToolStripButton36.Name = "ToolStripButton36"
        ToolStripButton36.Size = New System.Drawing.Size(207, 19)
        ToolStripButton36.Text = "&Thumbnail-Cache verwenden"
        ToolStripButton36.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Panel17
        Panel17.BackColor = System.Drawing.Color.FromArgb(CType(CType(38, Byte), Integer), CType(CType(38, Byte), Integer), CType(CType(38, Byte), Integer))
        Panel17.Controls.Add(Me.ToolStrip2)
        Panel17.Controls.Add(Me.Panel18)
        Panel17.Controls.Add(Me.Panel19)
        Panel17.Dock = System.Windows.Forms.DockStyle.Bottom
        Panel17.Location = New System.Drawing.Point(0, 474)
        Panel17.Margin = New System.Windows.Forms.Padding(2)
        Panel17.Name = "Panel17"
        Panel17.Padding = New System.Windows.Forms.Padding(14, 0, 14, 10)
        Panel17.Size = New System.Drawing.Size(210, 38)
        Panel17.TabIndex = 25
        'ToolStrip2
        ToolStrip2.AutoSize = False
        ToolStrip2.BackColor = System.Drawing.Color.FromArgb(CType(CType(38, Byte), Integer), CType(CType(38, Byte), Integer), CType(CType(38, Byte), Integer))
        ToolStrip2.Dock = System.Windows.Forms.DockStyle.None
        ToolStrip2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ToolStrip2.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        ToolStrip2.ImageScalingSize = New System.Drawing.Size(24, 24)
        ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {ToolStripButton30, ToolStripLabel1, ToolStripButton31})
        ToolStrip2.Location = New System.Drawing.Point(10, -8)
        ToolStrip2.Name = "ToolStrip2"
        ToolStrip2.Padding = New System.Windows.Forms.Padding(3, 10, 0, 25)
        ToolStrip2.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        ToolStrip2.Size = New System.Drawing.Size(252, 65)
        ToolStrip2.TabIndex = 1
        ToolStrip2.TabStop = True
        ToolStrip2.Text = "ToolStrip2"
        'ToolStripButton30
        ToolStripButton30.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        ToolStripButton30.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        ToolStripButton30.ForeColor = System.Drawing.Color.Black
        ToolStripButton30.Image = CType(resources.GetObject("ToolStripButton30.Image"), System.Drawing.Image)
        ToolStripButton30.ImageTransparentColor = System.Drawing.Color.Magenta
        ToolStripButton30.Margin = New System.Windows.Forms.Padding(0)
        ToolStripButton30.Name = "ToolStripButton30"
        ToolStripButton30.Size = New System.Drawing.Size(23, 30)
        ToolStripButton30.Text = "–"
        ToolStripButton30.ToolTipText = "Verkleinern"
        'ToolStripLabel1
        ToolStripLabel1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        ToolStripLabel1.ForeColor = System.Drawing.Color.Black
        ToolStripLabel1.Margin = New System.Windows.Forms.Padding(0, 1, 4, 0)
        ToolStripLabel1.Name = "ToolStripLabel1"
        ToolStripLabel1.Size = New System.Drawing.Size(39, 29)
        ToolStripLabel1.Text = "Zoom"
        'ToolStripButton31
        ToolStripButton31.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        ToolStripButton31.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        ToolStripButton31.ForeColor = System.Drawing.Color.Black
        ToolStripButton31.Image = CType(resources.GetObject("ToolStripButton31.Image"), System.Drawing.Image)
        ToolStripButton31.ImageTransparentColor = System.Drawing.Color.Magenta
        ToolStripButton31.Margin = New System.Windows.Forms.Padding(0)
        ToolStripButton31.Name = "ToolStripButton31"
        ToolStripButton31.Size = New System.Drawing.Size(23, 30)
        ToolStripButton31.Text = "+"
        ToolStripButton31.ToolTipText = "Vergrößern"
        'Panel18
        Panel18.Location = New System.Drawing.Point(200, 0)
        Panel18.Name = "Panel18"
        Panel18.Size = New System.Drawing.Size(1, 9000)
        Panel18.TabIndex = 23
        'Panel19
        Panel19.Location = New System.Drawing.Point(0, 0)
        Panel19.Name = "Panel19"
        Panel19.Size = New System.Drawing.Size(400, 1)
        Panel19.TabIndex = 22
        'Statusbar
        Statusbar.ContextMenuStrip = ContextMenuStrip4
        Statusbar.Controls.Add(Me.Label1)
        Statusbar.Dock = System.Windows.Forms.DockStyle.Bottom
        Statusbar.Location = New System.Drawing.Point(0, 561)
        Statusbar.Name = "Statusbar"
        Statusbar.Size = New System.Drawing.Size(1068, 27)
        Statusbar.TabIndex = 45
        'Label1
        Label1.Dock = System.Windows.Forms.DockStyle.Fill
        Label1.ForeColor = System.Drawing.Color.White
        Label1.Location = New System.Drawing.Point(0, 0)
        Label1.Name = "Label1"
        Label1.Padding = New System.Windows.Forms.Padding(11, 0, 0, 2)
        Label1.Size = New System.Drawing.Size(1068, 27)
        Label1.TabIndex = 0
        Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Line1
        Line1.Dock = System.Windows.Forms.DockStyle.Top
        Line1.Location = New System.Drawing.Point(2, 43)
        Line1.Name = "Line1"
        Line1.Size = New System.Drawing.Size(1064, 1)
        Line1.TabIndex = 47
        'P0
        P0.BackColor = System.Drawing.Color.Transparent
        P0.ContextMenuStrip = ContextMenuStrip3
        P0.Location = New System.Drawing.Point(0, 0)
        P0.Margin = New System.Windows.Forms.Padding(2)
        P0.Name = "P0"
        P0.Size = New System.Drawing.Size(134, 130)
        P0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        P0.TabIndex = 101
        P0.TabStop = False
        'ContextMenuStrip3
        ContextMenuStrip3.ImageScalingSize = New System.Drawing.Size(20, 20)
        ContextMenuStrip3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {AuswählenToolStripMenuItem, AllesAuswählenToolStripMenuItem, ToolStripMenuItem1, LöschenToolStripMenuItem, KopierenToolStripMenuItem, VerschiebenToolStripMenuItem, UmbenennenToolStripMenuItem, DuplizierenToolStripMenuItem, InZIPArchivPackenToolStripMenuItem, ToolStripMenuItem2, AlsDesktopHintergrundToolStripMenuItem, ToolStripMenuItem4, NeuEinlesenToolStripMenuItem})
        ContextMenuStrip3.Name = "ContextMenuStrip3"
        ContextMenuStrip3.Size = New System.Drawing.Size(200, 285)
        'AuswählenToolStripMenuItem
        AuswählenToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 2, 0, 2)
        AuswählenToolStripMenuItem.Name = "AuswählenToolStripMenuItem"
        AuswählenToolStripMenuItem.Size = New System.Drawing.Size(199, 22)
        AuswählenToolStripMenuItem.Text = "Aus&wählen"
        'AllesAuswählenToolStripMenuItem
        AllesAuswählenToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 1, 0, 2)
        AllesAuswählenToolStripMenuItem.Name = "AllesAuswählenToolStripMenuItem"
        AllesAuswählenToolStripMenuItem.Size = New System.Drawing.Size(199, 22)
        AllesAuswählenToolStripMenuItem.Text = "&Alles auswählen"
        'ToolStripMenuItem1
        ToolStripMenuItem1.Margin = New System.Windows.Forms.Padding(0, 1, 0, 3)
        ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        ToolStripMenuItem1.Size = New System.Drawing.Size(196, 6)
        'LöschenToolStripMenuItem
        LöschenToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 1, 0, 2)
        LöschenToolStripMenuItem.Name = "LöschenToolStripMenuItem"
        LöschenToolStripMenuItem.Size = New System.Drawing.Size(199, 22)
        LöschenToolStripMenuItem.Text = "&Löschen..."
        'KopierenToolStripMenuItem
        KopierenToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 1, 0, 2)
        KopierenToolStripMenuItem.Name = "KopierenToolStripMenuItem"
        KopierenToolStripMenuItem.Size = New System.Drawing.Size(199, 22)
        KopierenToolStripMenuItem.Text = "&Kopieren..."
        'VerschiebenToolStripMenuItem
        VerschiebenToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 1, 0, 2)
        VerschiebenToolStripMenuItem.Name = "VerschiebenToolStripMenuItem"
        VerschiebenToolStripMenuItem.Size = New System.Drawing.Size(199, 22)
        VerschiebenToolStripMenuItem.Text = "&Verschieben..."
        'UmbenennenToolStripMenuItem
        UmbenennenToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 1, 0, 2)
        UmbenennenToolStripMenuItem.Name = "UmbenennenToolStripMenuItem"
        UmbenennenToolStripMenuItem.Size = New System.Drawing.Size(199, 22)
        UmbenennenToolStripMenuItem.Text = "&Umbenennen..."
        'DuplizierenToolStripMenuItem
        DuplizierenToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 1, 0, 2)
        DuplizierenToolStripMenuItem.Name = "DuplizierenToolStripMenuItem"
        DuplizierenToolStripMenuItem.Size = New System.Drawing.Size(199, 22)
        DuplizierenToolStripMenuItem.Text = "&Duplizieren"
        'InZIPArchivPackenToolStripMenuItem
        InZIPArchivPackenToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 1, 0, 2)
        InZIPArchivPackenToolStripMenuItem.Name = "InZIPArchivPackenToolStripMenuItem"
        InZIPArchivPackenToolStripMenuItem.Size = New System.Drawing.Size(199, 22)
        InZIPArchivPackenToolStripMenuItem.Text = "In &ZIP-Archiv packen..."
        'ToolStripMenuItem2
        ToolStripMenuItem2.Margin = New System.Windows.Forms.Padding(0, 1, 0, 3)
        ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        ToolStripMenuItem2.Size = New System.Drawing.Size(196, 6)
        'AlsDesktopHintergrundToolStripMenuItem
        AlsDesktopHintergrundToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 1, 0, 2)
        AlsDesktopHintergrundToolStripMenuItem.Name = "AlsDesktopHintergrundToolStripMenuItem"
        AlsDesktopHintergrundToolStripMenuItem.Size = New System.Drawing.Size(199, 22)
        AlsDesktopHintergrundToolStripMenuItem.Text = "Als Desktop&hintergrund"
        'ToolStripMenuItem4
        ToolStripMenuItem4.Margin = New System.Windows.Forms.Padding(0, 1, 0, 3)
        ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        ToolStripMenuItem4.Size = New System.Drawing.Size(196, 6)
        'NeuEinlesenToolStripMenuItem
        NeuEinlesenToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 1, 0, 2)
        NeuEinlesenToolStripMenuItem.Name = "NeuEinlesenToolStripMenuItem"
        NeuEinlesenToolStripMenuItem.Size = New System.Drawing.Size(199, 22)
        NeuEinlesenToolStripMenuItem.Text = "&Neu einlesen"
        'P1
        P1.ContextMenuStrip = ContextMenuStrip3
        P1.Location = New System.Drawing.Point(0, 0)
        P1.Margin = New System.Windows.Forms.Padding(2)
        P1.Name = "P1"
        P1.Size = New System.Drawing.Size(134, 130)
        P1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        P1.TabIndex = 102
        P1.TabStop = False
        'P2
        P2.ContextMenuStrip = ContextMenuStrip3
        P2.Location = New System.Drawing.Point(0, 0)
        P2.Margin = New System.Windows.Forms.Padding(2)
        P2.Name = "P2"
        P2.Size = New System.Drawing.Size(134, 130)
        P2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        P2.TabIndex = 103
        P2.TabStop = False
        'P3
        P3.ContextMenuStrip = ContextMenuStrip3
        P3.Location = New System.Drawing.Point(0, 0)
        P3.Margin = New System.Windows.Forms.Padding(2)
        P3.Name = "P3"
        P3.Size = New System.Drawing.Size(134, 130)
        P3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        P3.TabIndex = 104
        P3.TabStop = False
        'P4
        P4.ContextMenuStrip = ContextMenuStrip3
        P4.Location = New System.Drawing.Point(0, 0)
        P4.Margin = New System.Windows.Forms.Padding(2)
        P4.Name = "P4"
        P4.Size = New System.Drawing.Size(134, 130)
        P4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        P4.TabIndex = 105
        P4.TabStop = False
        'P5
        P5.ContextMenuStrip = ContextMenuStrip3
        P5.Location = New System.Drawing.Point(0, 0)
        P5.Margin = New System.Windows.Forms.Padding(2)
        P5.Name = "P5"
        P5.Size = New System.Drawing.Size(134, 130)
        P5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        P5.TabIndex = 106
        P5.TabStop = False
        'P6
        P6.ContextMenuStrip = ContextMenuStrip3
        P6.Location = New System.Drawing.Point(0, 0)
        P6.Margin = New System.Windows.Forms.Padding(2)
        P6.Name = "P6"
        P6.Size = New System.Drawing.Size(134, 130)
        P6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        P6.TabIndex = 107
        P6.TabStop = False
        'P7
        P7.ContextMenuStrip = ContextMenuStrip3
        P7.Location = New System.Drawing.Point(0, 0)
        P7.Margin = New System.Windows.Forms.Padding(2)
        P7.Name = "P7"
        P7.Size = New System.Drawing.Size(134, 130)
        P7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        P7.TabIndex = 108
        P7.TabStop = False
        'P8
        P8.ContextMenuStrip = ContextMenuStrip3
        P8.Location = New System.Drawing.Point(0, 0)
        P8.Margin = New System.Windows.Forms.Padding(2)
        P8.Name = "P8"
        P8.Size = New System.Drawing.Size(134, 130)
        P8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        P8.TabIndex = 109
        P8.TabStop = False
        'P9
        P9.ContextMenuStrip = ContextMenuStrip3
        P9.Location = New System.Drawing.Point(0, 0)
        P9.Margin = New System.Windows.Forms.Padding(2)
        P9.Name = "P9"
        P9.Size = New System.Drawing.Size(134, 130)
        P9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        P9.TabIndex = 110
        P9.TabStop = False
        'P10
        P10.ContextMenuStrip = ContextMenuStrip3
        P10.Location = New System.Drawing.Point(0, 0)
        P10.Margin = New System.Windows.Forms.Padding(2)
        P10.Name = "P10"
        P10.Size = New System.Drawing.Size(134, 130)
        P10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        P10.TabIndex = 111
        P10.TabStop = False
        'P11
        P11.ContextMenuStrip = ContextMenuStrip3
        P11.Location = New System.Drawing.Point(0, 0)
        P11.Margin = New System.Windows.Forms.Padding(2)
        P11.Name = "P11"
        P11.Size = New System.Drawing.Size(134, 130)
        P11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        P11.TabIndex = 112
        P11.TabStop = False
        'P12
        P12.ContextMenuStrip = ContextMenuStrip3
        P12.Location = New System.Drawing.Point(0, 0)
        P12.Margin = New System.Windows.Forms.Padding(2)
        P12.Name = "P12"
        P12.Size = New System.Drawing.Size(134, 130)
        P12.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        P12.TabIndex = 113
        P12.TabStop = False
        'P13
        P13.ContextMenuStrip = ContextMenuStrip3
        P13.Location = New System.Drawing.Point(0, 0)
        P13.Margin = New System.Windows.Forms.Padding(2)
        P13.Name = "P13"
        P13.Size = New System.Drawing.Size(134, 130)
        P13.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        P13.TabIndex = 114
        P13.TabStop = False
        'P14
        P14.ContextMenuStrip = ContextMenuStrip3
        P14.Location = New System.Drawing.Point(0, 0)
        P14.Margin = New System.Windows.Forms.Padding(2)
        P14.Name = "P14"
        P14.Size = New System.Drawing.Size(134, 130)
        P14.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        P14.TabIndex = 115
        P14.TabStop = False
        'P15
        P15.ContextMenuStrip = ContextMenuStrip3
        P15.Location = New System.Drawing.Point(0, 0)
        P15.Margin = New System.Windows.Forms.Padding(2)
        P15.Name = "P15"
        P15.Size = New System.Drawing.Size(134, 130)
        P15.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        P15.TabIndex = 116
        P15.TabStop = False
        'P16
        P16.ContextMenuStrip = ContextMenuStrip3
        P16.Location = New System.Drawing.Point(0, 0)
        P16.Margin = New System.Windows.Forms.Padding(2)
        P16.Name = "P16"
        P16.Size = New System.Drawing.Size(134, 130)
        P16.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        P16.TabIndex = 117
        P16.TabStop = False
        'P17
        P17.ContextMenuStrip = ContextMenuStrip3
        P17.Location = New System.Drawing.Point(0, 0)
        P17.Margin = New System.Windows.Forms.Padding(2)
        P17.Name = "P17"
        P17.Size = New System.Drawing.Size(134, 130)
        P17.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        P17.TabIndex = 118
        P17.TabStop = False
        'P18
        P18.ContextMenuStrip = ContextMenuStrip3
        P18.Location = New System.Drawing.Point(0, 0)
        P18.Margin = New System.Windows.Forms.Padding(2)
        P18.Name = "P18"
        P18.Size = New System.Drawing.Size(134, 130)
        P18.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        P18.TabIndex = 119
        P18.TabStop = False
        'P19
        P19.ContextMenuStrip = ContextMenuStrip3
        P19.Location = New System.Drawing.Point(0, 0)
        P19.Margin = New System.Windows.Forms.Padding(2)
        P19.Name = "P19"
        P19.Size = New System.Drawing.Size(134, 130)
        P19.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        P19.TabIndex = 120
        P19.TabStop = False
        'P21
        P21.ContextMenuStrip = ContextMenuStrip3
        P21.Location = New System.Drawing.Point(0, 0)
        P21.Margin = New System.Windows.Forms.Padding(2)
        P21.Name = "P21"
        P21.Size = New System.Drawing.Size(134, 130)
        P21.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        P21.TabIndex = 122
        P21.TabStop = False
        'P22
        P22.ContextMenuStrip = ContextMenuStrip3
        P22.Location = New System.Drawing.Point(0, 0)
        P22.Margin = New System.Windows.Forms.Padding(2)
        P22.Name = "P22"
        P22.Size = New System.Drawing.Size(134, 130)
        P22.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        P22.TabIndex = 123
        P22.TabStop = False
        'P23
        P23.ContextMenuStrip = ContextMenuStrip3
        P23.Location = New System.Drawing.Point(0, 0)
        P23.Margin = New System.Windows.Forms.Padding(2)
        P23.Name = "P23"
        P23.Size = New System.Drawing.Size(134, 130)
        P23.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        P23.TabIndex = 124
        P23.TabStop = False
        'P24
        P24.ContextMenuStrip = ContextMenuStrip3
        P24.Location = New System.Drawing.Point(0, 0)
        P24.Margin = New System.Windows.Forms.Padding(2)
        P24.Name = "P24"
        P24.Size = New System.Drawing.Size(134, 130)
        P24.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        P24.TabIndex = 125
        P24.TabStop = False
        'P25
        P25.ContextMenuStrip = ContextMenuStrip3
        P25.Location = New System.Drawing.Point(0, 0)
        P25.Margin = New System.Windows.Forms.Padding(2)
        P25.Name = "P25"
        P25.Size = New System.Drawing.Size(134, 130)
        P25.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        P25.TabIndex = 126
        P25.TabStop = False
        'P26
        P26.ContextMenuStrip = ContextMenuStrip3
        P26.Location = New System.Drawing.Point(0, 0)
        P26.Margin = New System.Windows.Forms.Padding(2)
        P26.Name = "P26"
        P26.Size = New System.Drawing.Size(134, 130)
        P26.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        P26.TabIndex = 127
        P26.TabStop = False
        'P27
        P27.ContextMenuStrip = ContextMenuStrip3
        P27.Location = New System.Drawing.Point(0, 0)
        P27.Margin = New System.Windows.Forms.Padding(2)
        P27.Name = "P27"
        P27.Size = New System.Drawing.Size(134, 130)
        P27.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        P27.TabIndex = 128
        P27.TabStop = False
        'P28
        P28.ContextMenuStrip = ContextMenuStrip3
        P28.Location = New System.Drawing.Point(0, 0)
        P28.Margin = New System.Windows.Forms.Padding(2)
        P28.Name = "P28"
        P28.Size = New System.Drawing.Size(134, 130)
        P28.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        P28.TabIndex = 129
        P28.TabStop = False
        'P29
        P29.ContextMenuStrip = ContextMenuStrip3
        P29.Location = New System.Drawing.Point(0, 0)
        P29.Margin = New System.Windows.Forms.Padding(2)
        P29.Name = "P29"
        P29.Size = New System.Drawing.Size(134, 130)
        P29.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        P29.TabIndex = 130
        P29.TabStop = False
        'P30
        P30.ContextMenuStrip = ContextMenuStrip3
        P30.Location = New System.Drawing.Point(0, 0)
        P30.Margin = New System.Windows.Forms.Padding(2)
        P30.Name = "P30"
        P30.Size = New System.Drawing.Size(134, 130)
        P30.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        P30.TabIndex = 131
        P30.TabStop = False
        'P31
        P31.ContextMenuStrip = ContextMenuStrip3
        P31.Location = New System.Drawing.Point(0, 0)
        P31.Margin = New System.Windows.Forms.Padding(2)
        P31.Name = "P31"
        P31.Size = New System.Drawing.Size(134, 130)
        P31.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        P31.TabIndex = 132
        P31.TabStop = False
        'P32
        P32.ContextMenuStrip = ContextMenuStrip3
        P32.Location = New System.Drawing.Point(0, 0)
        P32.Margin = New System.Windows.Forms.Padding(2)
        P32.Name = "P32"
        P32.Size = New System.Drawing.Size(134, 130)
        P32.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        P32.TabIndex = 133
        P32.TabStop = False
        'P33
        P33.ContextMenuStrip = ContextMenuStrip3
        P33.Location = New System.Drawing.Point(0, 0)
        P33.Margin = New System.Windows.Forms.Padding(2)
        P33.Name = "P33"
        P33.Size = New System.Drawing.Size(134, 130)
        P33.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        P33.TabIndex = 134
        P33.TabStop = False
        'P34
        P34.ContextMenuStrip = ContextMenuStrip3
        P34.Location = New System.Drawing.Point(0, 0)
        P34.Margin = New System.Windows.Forms.Padding(2)
        P34.Name = "P34"
        P34.Size = New System.Drawing.Size(134, 130)
        P34.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        P34.TabIndex = 135
        P34.TabStop = False
        'P35
        P35.ContextMenuStrip = ContextMenuStrip3
        P35.Location = New System.Drawing.Point(0, 0)
        P35.Margin = New System.Windows.Forms.Padding(2)
        P35.Name = "P35"
        P35.Size = New System.Drawing.Size(134, 130)
        P35.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        P35.TabIndex = 136
        P35.TabStop = False
        'P36
        P36.ContextMenuStrip = ContextMenuStrip3
        P36.Location = New System.Drawing.Point(0, 0)
        P36.Margin = New System.Windows.Forms.Padding(2)
        P36.Name = "P36"
        P36.Size = New System.Drawing.Size(134, 130)
        P36.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        P36.TabIndex = 137
        P36.TabStop = False
        'P37
        P37.ContextMenuStrip = ContextMenuStrip3
        P37.Location = New System.Drawing.Point(0, 0)
        P37.Margin = New System.Windows.Forms.Padding(2)
        P37.Name = "P37"
        P37.Size = New System.Drawing.Size(134, 130)
        P37.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        P37.TabIndex = 138
        P37.TabStop = False
        'P38
        P38.ContextMenuStrip = ContextMenuStrip3
        P38.Location = New System.Drawing.Point(0, 0)
        P38.Margin = New System.Windows.Forms.Padding(2)
        P38.Name = "P38"
        P38.Size = New System.Drawing.Size(134, 130)
        P38.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        P38.TabIndex = 139
        P38.TabStop = False
        'P39
        P39.ContextMenuStrip = ContextMenuStrip3
        P39.Location = New System.Drawing.Point(0, 0)
        P39.Margin = New System.Windows.Forms.Padding(2)
        P39.Name = "P39"
        P39.Size = New System.Drawing.Size(134, 130)
        P39.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        P39.TabIndex = 140
        P39.TabStop = False
        'P40
        P40.ContextMenuStrip = ContextMenuStrip3
        P40.Location = New System.Drawing.Point(0, 0)
        P40.Margin = New System.Windows.Forms.Padding(2)
        P40.Name = "P40"
        P40.Size = New System.Drawing.Size(134, 130)
        P40.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        P40.TabIndex = 141
        P40.TabStop = False
        'P41
        P41.ContextMenuStrip = ContextMenuStrip3
        P41.Location = New System.Drawing.Point(0, 0)
        P41.Margin = New System.Windows.Forms.Padding(2)
        P41.Name = "P41"
        P41.Size = New System.Drawing.Size(134, 130)
        P41.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        P41.TabIndex = 142
        P41.TabStop = False
        'P42
        P42.ContextMenuStrip = ContextMenuStrip3
        P42.Location = New System.Drawing.Point(0, 0)
        P42.Margin = New System.Windows.Forms.Padding(2)
        P42.Name = "P42"
        P42.Size = New System.Drawing.Size(134, 130)
        P42.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        P42.TabIndex = 143
        P42.TabStop = False
        'P43
        P43.ContextMenuStrip = ContextMenuStrip3
        P43.Location = New System.Drawing.Point(0, 0)
        P43.Margin = New System.Windows.Forms.Padding(2)
        P43.Name = "P43"
        P43.Size = New System.Drawing.Size(134, 130)
        P43.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        P43.TabIndex = 144
        P43.TabStop = False
        'P44
        P44.ContextMenuStrip = ContextMenuStrip3
        P44.Location = New System.Drawing.Point(0, 0)
        P44.Margin = New System.Windows.Forms.Padding(2)
        P44.Name = "P44"
        P44.Size = New System.Drawing.Size(134, 130)
        P44.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        P44.TabIndex = 145
        P44.TabStop = False
        'P45
        P45.ContextMenuStrip = ContextMenuStrip3
        P45.Location = New System.Drawing.Point(0, 0)
        P45.Margin = New System.Windows.Forms.Padding(2)
        P45.Name = "P45"
        P45.Size = New System.Drawing.Size(134, 130)
        P45.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        P45.TabIndex = 146
        P45.TabStop = False
        'P46
        P46.ContextMenuStrip = ContextMenuStrip3
        P46.Location = New System.Drawing.Point(0, 0)
        P46.Margin = New System.Windows.Forms.Padding(2)
        P46.Name = "P46"
        P46.Size = New System.Drawing.Size(134, 130)
        P46.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        P46.TabIndex = 147
        P46.TabStop = False
        'P47
        P47.ContextMenuStrip = ContextMenuStrip3
        P47.Location = New System.Drawing.Point(0, 0)
        P47.Margin = New System.Windows.Forms.Padding(2)
        P47.Name = "P47"
        P47.Size = New System.Drawing.Size(134, 130)
        P47.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        P47.TabIndex = 148
        P47.TabStop = False
        'P48
        P48.ContextMenuStrip = ContextMenuStrip3
        P48.Location = New System.Drawing.Point(0, 0)
        P48.Margin = New System.Windows.Forms.Padding(2)
        P48.Name = "P48"
        P48.Size = New System.Drawing.Size(134, 130)
        P48.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        P48.TabIndex = 149
        P48.TabStop = False
        'P49
        P49.ContextMenuStrip = ContextMenuStrip3
        P49.Location = New System.Drawing.Point(0, 0)
        P49.Margin = New System.Windows.Forms.Padding(2)
        P49.Name = "P49"
        P49.Size = New System.Drawing.Size(134, 130)
        P49.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        P49.TabIndex = 150
        P49.TabStop = False
        'P50
        P50.ContextMenuStrip = ContextMenuStrip3
        P50.Location = New System.Drawing.Point(0, 0)
        P50.Margin = New System.Windows.Forms.Padding(2)
        P50.Name = "P50"
        P50.Size = New System.Drawing.Size(134, 130)
        P50.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        P50.TabIndex = 151
        P50.TabStop = False
        'P51
        P51.ContextMenuStrip = ContextMenuStrip3
        P51.Location = New System.Drawing.Point(0, 0)
        P51.Margin = New System.Windows.Forms.Padding(2)
        P51.Name = "P51"
        P51.Size = New System.Drawing.Size(134, 130)
        P51.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        P51.TabIndex = 152
        P51.TabStop = False
        'P52
        P52.ContextMenuStrip = ContextMenuStrip3
        P52.Location = New System.Drawing.Point(0, 0)
        P52.Margin = New System.Windows.Forms.Padding(2)
        P52.Name = "P52"
        P52.Size = New System.Drawing.Size(134, 130)
        P52.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        P52.TabIndex = 153
        P52.TabStop = False
        'P53
        P53.ContextMenuStrip = ContextMenuStrip3
        P53.Location = New System.Drawing.Point(0, 0)
        P53.Margin = New System.Windows.Forms.Padding(2)
        P53.Name = "P53"
        P53.Size = New System.Drawing.Size(134, 130)
        P53.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        P53.TabIndex = 154
        P53.TabStop = False
        'P54
        P54.ContextMenuStrip = ContextMenuStrip3
        P54.Location = New System.Drawing.Point(0, 0)
        P54.Margin = New System.Windows.Forms.Padding(2)
        P54.Name = "P54"
        P54.Size = New System.Drawing.Size(134, 130)
        P54.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        P54.TabIndex = 155
        P54.TabStop = False
        'P55
        P55.ContextMenuStrip = ContextMenuStrip3
        P55.Location = New System.Drawing.Point(0, 0)
        P55.Margin = New System.Windows.Forms.Padding(2)
        P55.Name = "P55"
        P55.Size = New System.Drawing.Size(134, 130)
        P55.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        P55.TabIndex = 156
        P55.TabStop = False
        'P56
        P56.ContextMenuStrip = ContextMenuStrip3
        P56.Location = New System.Drawing.Point(0, 0)
        P56.Margin = New System.Windows.Forms.Padding(2)
        P56.Name = "P56"
        P56.Size = New System.Drawing.Size(134, 130)
        P56.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        P56.TabIndex = 157
        P56.TabStop = False
        'P57
        P57.ContextMenuStrip = ContextMenuStrip3
        P57.Location = New System.Drawing.Point(0, 0)
        P57.Margin = New System.Windows.Forms.Padding(2)
        P57.Name = "P57"
        P57.Size = New System.Drawing.Size(134, 130)
        P57.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        P57.TabIndex = 158
        P57.TabStop = False
        'P58
        P58.ContextMenuStrip = ContextMenuStrip3
        P58.Location = New System.Drawing.Point(0, 0)
        P58.Margin = New System.Windows.Forms.Padding(2)
        P58.Name = "P58"
        P58.Size = New System.Drawing.Size(134, 130)
        P58.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        P58.TabIndex = 159
        P58.TabStop = False
        'P59
        P59.ContextMenuStrip = ContextMenuStrip3
        P59.Location = New System.Drawing.Point(0, 0)
        P59.Margin = New System.Windows.Forms.Padding(2)
        P59.Name = "P59"
        P59.Size = New System.Drawing.Size(134, 130)
        P59.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        P59.TabIndex = 160
        P59.TabStop = False
        'P60
        P60.ContextMenuStrip = ContextMenuStrip3
        P60.Location = New System.Drawing.Point(0, 0)
        P60.Margin = New System.Windows.Forms.Padding(2)
        P60.Name = "P60"
        P60.Size = New System.Drawing.Size(134, 130)
        P60.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        P60.TabIndex = 161
        P60.TabStop = False
        'P61
        P61.ContextMenuStrip = ContextMenuStrip3
        P61.Location = New System.Drawing.Point(0, 0)
        P61.Margin = New System.Windows.Forms.Padding(2)
        P61.Name = "P61"
        P61.Size = New System.Drawing.Size(134, 130)
        P61.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        P61.TabIndex = 162
        P61.TabStop = False
        'P62
        P62.ContextMenuStrip = ContextMenuStrip3
        P62.Location = New System.Drawing.Point(0, 0)
        P62.Margin = New System.Windows.Forms.Padding(2)
        P62.Name = "P62"
        P62.Size = New System.Drawing.Size(134, 130)
        P62.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        P62.TabIndex = 163
        P62.TabStop = False
        'P63
        P63.ContextMenuStrip = ContextMenuStrip3
        P63.Location = New System.Drawing.Point(0, 0)
        P63.Margin = New System.Windows.Forms.Padding(2)
        P63.Name = "P63"
        P63.Size = New System.Drawing.Size(134, 130)
        P63.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        P63.TabIndex = 164
        P63.TabStop = False
        'P64
        P64.ContextMenuStrip = ContextMenuStrip3
        P64.Location = New System.Drawing.Point(0, 0)
    End Sub
End Class
