Partial Class Form1
    Inherits System.Windows.Forms.Form

    'WICHTIG: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart6()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.VerknüpfungAufDemDesktopErstellenToolStripMenuItem.Name = "VerknüpfungAufDemDesktopErstellenToolStripMenuItem"
        Me.VerknüpfungAufDemDesktopErstellenToolStripMenuItem.Size = New System.Drawing.Size(282, 22)
        Me.VerknüpfungAufDemDesktopErstellenToolStripMenuItem.Text = "&Verknüpfung auf dem Desktop erstellen"
        '
        'AnwendungAlsLesezeichenSpeichernToolStripMenuItem
        '
        Me.AnwendungAlsLesezeichenSpeichernToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 1, 0, 2)
        Me.AnwendungAlsLesezeichenSpeichernToolStripMenuItem.Name = "AnwendungAlsLesezeichenSpeichernToolStripMenuItem"
        Me.AnwendungAlsLesezeichenSpeichernToolStripMenuItem.Size = New System.Drawing.Size(282, 22)
        Me.AnwendungAlsLesezeichenSpeichernToolStripMenuItem.Text = "&Anwendung als Lesezeichen speichern"
        '
        'Panel8
        '
        Me.Panel8.Controls.Add(Me.Panel10)
        Me.Panel8.Controls.Add(Me.Label7)
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel8.Location = New System.Drawing.Point(10, 29)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(200, 30)
        Me.Panel8.TabIndex = 3
        '
        'Panel10
        '
        Me.Panel10.BackColor = System.Drawing.SystemColors.Window
        Me.Panel10.Controls.Add(Me.TextBox2)
        Me.Panel10.Location = New System.Drawing.Point(50, 5)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Padding = New System.Windows.Forms.Padding(2, 3, 0, 0)
        Me.Panel10.Size = New System.Drawing.Size(149, 19)
        Me.Panel10.TabIndex = 4
        '
        'TextBox2
        '
        Me.TextBox2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox2.Dock = System.Windows.Forms.DockStyle.Top
        Me.TextBox2.Location = New System.Drawing.Point(2, 3)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(147, 13)
        Me.TextBox2.TabIndex = 3
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(0, 7)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(49, 13)
        Me.Label7.TabIndex = 1
        Me.Label7.Text = "Suchen: "
        '
        'Label6
        '
        Me.Label6.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(10, 11)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(200, 18)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Anwendungen"
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.Schließen)
        Me.Panel6.Controls.Add(Me.PictureBox13)
        Me.Panel6.Controls.Add(Me.ListView3)
        Me.Panel6.Controls.Add(Me.Label5)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel6.Location = New System.Drawing.Point(0, 0)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Padding = New System.Windows.Forms.Padding(10, 13, 0, 11)
        Me.Panel6.Size = New System.Drawing.Size(210, 395)
        Me.Panel6.TabIndex = 0
        '
        'Schließen
        '
        Me.Schließen.AccessibleDescription = "Schließen"
        Me.Schließen.Image = CType(resources.GetObject("Schließen.Image"), System.Drawing.Image)
        Me.Schließen.Location = New System.Drawing.Point(100, 8)
        Me.Schließen.Name = "Schließen"
        Me.Schließen.Size = New System.Drawing.Size(16, 14)
        Me.Schließen.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Schließen.TabIndex = 3
        Me.Schließen.TabStop = False
        '
        'PictureBox13
        '
        Me.PictureBox13.AccessibleDescription = "Ein- und ausklappen"
        Me.PictureBox13.Image = CType(resources.GetObject("PictureBox13.Image"), System.Drawing.Image)
        Me.PictureBox13.Location = New System.Drawing.Point(78, 8)
        Me.PictureBox13.Name = "PictureBox13"
        Me.PictureBox13.Size = New System.Drawing.Size(16, 14)
        Me.PictureBox13.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox13.TabIndex = 4
        Me.PictureBox13.TabStop = False
        '
        'ListView3
        '
        Me.ListView3.BackColor = System.Drawing.Color.Gray
        Me.ListView3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ListView3.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader13})
        Me.ListView3.ContextMenuStrip = Me.ContextMenuStrip8
        Me.ListView3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListView3.ForeColor = System.Drawing.Color.White
        Me.ListView3.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.ListView3.HideSelection = False
        Me.ListView3.Location = New System.Drawing.Point(10, 33)
        Me.ListView3.MultiSelect = False
        Me.ListView3.Name = "ListView3"
        Me.ListView3.Size = New System.Drawing.Size(200, 351)
        Me.ListView3.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.ListView3.TabIndex = 2
        Me.ListView3.UseCompatibleStateImageBehavior = False
        Me.ListView3.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader13
        '
        Me.ColumnHeader13.Text = "Name"
        Me.ColumnHeader13.Width = 165
        '
        'ContextMenuStrip8
        '
        Me.ContextMenuStrip8.ImageScalingSize = New System.Drawing.Size(28, 28)
        Me.ContextMenuStrip8.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ÖffnenToolStripMenuItem2, Me.ToolStripMenuItem25, Me.LesezeichenverwaltenToolStripMenuItem})
        Me.ContextMenuStrip8.Name = "ContextMenuStrip8"
        Me.ContextMenuStrip8.Size = New System.Drawing.Size(201, 65)
        '
        'ÖffnenToolStripMenuItem2
        '
        Me.ÖffnenToolStripMenuItem2.Margin = New System.Windows.Forms.Padding(0, 2, 0, 2)
        Me.ÖffnenToolStripMenuItem2.Name = "ÖffnenToolStripMenuItem2"
        Me.ÖffnenToolStripMenuItem2.Size = New System.Drawing.Size(200, 22)
        Me.ÖffnenToolStripMenuItem2.Text = "Ö&ffnen"
        '
        'ToolStripMenuItem25
        '
        Me.ToolStripMenuItem25.Margin = New System.Windows.Forms.Padding(0, 1, 0, 3)
        Me.ToolStripMenuItem25.Name = "ToolStripMenuItem25"
        Me.ToolStripMenuItem25.Size = New System.Drawing.Size(197, 6)
        '
        'LesezeichenverwaltenToolStripMenuItem
        '
        Me.LesezeichenverwaltenToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 1, 0, 2)
        Me.LesezeichenverwaltenToolStripMenuItem.Name = "LesezeichenverwaltenToolStripMenuItem"
        Me.LesezeichenverwaltenToolStripMenuItem.Size = New System.Drawing.Size(200, 22)
        Me.LesezeichenverwaltenToolStripMenuItem.Text = "Lesezeichen &verwalten..."
        '
        'Label5
        '
        Me.Label5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(10, 13)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(200, 20)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Lesezeichen"
        '
        'Timer15
        '
        Me.Timer15.Interval = 500
        '
        'Line9
        '
        Me.Line9.BackColor = System.Drawing.Color.White
        Me.Line9.Dock = System.Windows.Forms.DockStyle.Right
        Me.Line9.Location = New System.Drawing.Point(1452, 111)
        Me.Line9.Name = "Line9"
        Me.Line9.Size = New System.Drawing.Size(1, 748)
        Me.Line9.TabIndex = 57
        Me.Line9.TabStop = False
        Me.Line9.Visible = False
        '
        'Timer17
        '
        Me.Timer17.Interval = 1000
        '
        'Timer19
        '
        Me.Timer19.Interval = 2000
        '
        'Line10
        '
        Me.Line10.Location = New System.Drawing.Point(0, 299)
        Me.Line10.Name = "Line10"
        Me.Line10.Size = New System.Drawing.Size(216, 1)
        Me.Line10.TabIndex = 59
        Me.Line10.TabStop = False
        Me.Line10.Visible = False
        '
        'MenuStrip2
        '
        Me.MenuStrip2.ImageScalingSize = New System.Drawing.Size(28, 28)
        Me.MenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem16})
        Me.MenuStrip2.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip2.Name = "MenuStrip2"
        Me.MenuStrip2.Padding = New System.Windows.Forms.Padding(4, 2, 0, 2)
        Me.MenuStrip2.Size = New System.Drawing.Size(1215, 24)
        Me.MenuStrip2.TabIndex = 60
        Me.MenuStrip2.Text = "MenuStrip2"
        Me.MenuStrip2.Visible = False
        '
        'ToolStripMenuItem16
        '
        Me.ToolStripMenuItem16.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LayoutToolStripMenuItem, Me.NeuToolStripMenuItem1, Me.OrganisierenToolStripMenuItem, Me.SuchenToolStripMenuItem, Me.LaufwerkWechselnLinksToolStripMenuItem, Me.LaufwerkWechselnRechtsToolStripMenuItem, Me.BeendenToolStripMenuItem1, Me.NeuerTabToolStripMenuItem, Me.TabWechselnToolStripMenuItem, Me.TabSchließenToolStripMenuItem1, Me.LesezeichenToolStripMenuItem, Me.VerlaufToolStripMenuItem, Me.MenüToolStripMenuItem})
        Me.ToolStripMenuItem16.Name = "ToolStripMenuItem16"
        Me.ToolStripMenuItem16.Size = New System.Drawing.Size(22, 20)
        Me.ToolStripMenuItem16.Text = " "
        Me.ToolStripMenuItem16.Visible = False
        '
        'LayoutToolStripMenuItem
        '
        Me.LayoutToolStripMenuItem.Name = "LayoutToolStripMenuItem"
        Me.LayoutToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.Y), System.Windows.Forms.Keys)
        Me.LayoutToolStripMenuItem.Size = New System.Drawing.Size(251, 22)
        Me.LayoutToolStripMenuItem.Text = "Layout"
        '
        'NeuToolStripMenuItem1
        '
        Me.NeuToolStripMenuItem1.Name = "NeuToolStripMenuItem1"
        Me.NeuToolStripMenuItem1.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.NeuToolStripMenuItem1.Size = New System.Drawing.Size(251, 22)
        Me.NeuToolStripMenuItem1.Text = "Neu"
        '
        'OrganisierenToolStripMenuItem
        '
        Me.OrganisierenToolStripMenuItem.Name = "OrganisierenToolStripMenuItem"
        Me.OrganisierenToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.OrganisierenToolStripMenuItem.Size = New System.Drawing.Size(251, 22)
        Me.OrganisierenToolStripMenuItem.Text = "Organisieren"
        '
        'SuchenToolStripMenuItem
        '
        Me.SuchenToolStripMenuItem.Name = "SuchenToolStripMenuItem"
        Me.SuchenToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.SuchenToolStripMenuItem.Size = New System.Drawing.Size(251, 22)
        Me.SuchenToolStripMenuItem.Text = "Suchen"
        '
        'LaufwerkWechselnLinksToolStripMenuItem
        '
        Me.LaufwerkWechselnLinksToolStripMenuItem.Name = "LaufwerkWechselnLinksToolStripMenuItem"
        Me.LaufwerkWechselnLinksToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.F1), System.Windows.Forms.Keys)
        Me.LaufwerkWechselnLinksToolStripMenuItem.Size = New System.Drawing.Size(251, 22)
        Me.LaufwerkWechselnLinksToolStripMenuItem.Text = "Laufwerk wechseln links"
        '
        'LaufwerkWechselnRechtsToolStripMenuItem
        '
        Me.LaufwerkWechselnRechtsToolStripMenuItem.Name = "LaufwerkWechselnRechtsToolStripMenuItem"
        Me.LaufwerkWechselnRechtsToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.F2), System.Windows.Forms.Keys)
        Me.LaufwerkWechselnRechtsToolStripMenuItem.Size = New System.Drawing.Size(251, 22)
        Me.LaufwerkWechselnRechtsToolStripMenuItem.Text = "Laufwerk wechseln rechts"
        '
        'BeendenToolStripMenuItem1
        '
        Me.BeendenToolStripMenuItem1.Name = "BeendenToolStripMenuItem1"
        Me.BeendenToolStripMenuItem1.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.F4), System.Windows.Forms.Keys)
        Me.BeendenToolStripMenuItem1.Size = New System.Drawing.Size(251, 22)
        Me.BeendenToolStripMenuItem1.Text = "Beenden"
        '
        'NeuerTabToolStripMenuItem
        '
        Me.NeuerTabToolStripMenuItem.Name = "NeuerTabToolStripMenuItem"
        Me.NeuerTabToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.T), System.Windows.Forms.Keys)
        Me.NeuerTabToolStripMenuItem.Size = New System.Drawing.Size(251, 22)
        Me.NeuerTabToolStripMenuItem.Text = "Neuer Tab"
        '
        'TabWechselnToolStripMenuItem
        '
        Me.TabWechselnToolStripMenuItem.Name = "TabWechselnToolStripMenuItem"
        Me.TabWechselnToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Tab), System.Windows.Forms.Keys)
        Me.TabWechselnToolStripMenuItem.Size = New System.Drawing.Size(251, 22)
        Me.TabWechselnToolStripMenuItem.Text = "Tab wechseln"
        '
        'TabSchließenToolStripMenuItem1
        '
        Me.TabSchließenToolStripMenuItem1.Name = "TabSchließenToolStripMenuItem1"
        Me.TabSchließenToolStripMenuItem1.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.W), System.Windows.Forms.Keys)
        Me.TabSchließenToolStripMenuItem1.Size = New System.Drawing.Size(251, 22)
        Me.TabSchließenToolStripMenuItem1.Text = "Tab schließen"
        '
        'LesezeichenToolStripMenuItem
        '
        Me.LesezeichenToolStripMenuItem.Name = "LesezeichenToolStripMenuItem"
        Me.LesezeichenToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.L), System.Windows.Forms.Keys)
        Me.LesezeichenToolStripMenuItem.Size = New System.Drawing.Size(251, 22)
        Me.LesezeichenToolStripMenuItem.Text = "Lesezeichen"
        '
        'VerlaufToolStripMenuItem
        '
        Me.VerlaufToolStripMenuItem.Name = "VerlaufToolStripMenuItem"
        Me.VerlaufToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.V), System.Windows.Forms.Keys)
        Me.VerlaufToolStripMenuItem.Size = New System.Drawing.Size(251, 22)
        Me.VerlaufToolStripMenuItem.Text = "Verlauf"
        '
        'MenüToolStripMenuItem
        '
        Me.MenüToolStripMenuItem.Name = "MenüToolStripMenuItem"
        Me.MenüToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F10
        Me.MenüToolStripMenuItem.Size = New System.Drawing.Size(251, 22)
        Me.MenüToolStripMenuItem.Text = "Menü"
        '
        'Timer20
        '
        Me.Timer20.Interval = 500
        '
        'Timer21
        '
        Me.Timer21.Interval = 1500
        '
        'Timer22
        '
        Me.Timer22.Interval = 2000
        '
        'Timer26
        '
        Me.Timer26.Interval = 3000
        '
        'Timer28
        '
        Me.Timer28.Interval = 1250
        '
        'Timer30
        '
        Me.Timer30.Interval = 1000
        '
        'VerlaufMenu
        '
        Me.VerlaufMenu.BackColor = System.Drawing.SystemColors.Control
        Me.VerlaufMenu.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.VerlaufMenu.Controls.Add(Me.ToolStrip6)
        Me.VerlaufMenu.Location = New System.Drawing.Point(225, 128)
        Me.VerlaufMenu.Name = "VerlaufMenu"
        Me.VerlaufMenu.Size = New System.Drawing.Size(239, 482)
        Me.VerlaufMenu.TabIndex = 61
        Me.VerlaufMenu.Visible = False
        '
        'ToolStrip6
        '
        Me.ToolStrip6.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStrip6.CanOverflow = False
        Me.ToolStrip6.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip6.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.ToolStrip6.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Verlauf0, Me.Verlauf1, Me.Verlauf2, Me.Verlauf3, Me.Verlauf4, Me.Verlauf5, Me.Verlauf6, Me.Verlauf7, Me.Verlauf8, Me.Verlauf9, Me.Verlauf10, Me.Verlauf11, Me.Verlauf12, Me.Verlauf13, Me.Verlauf14, Me.Verlauf15, Me.Verlauf16, Me.Verlauf17, Me.Verlauf18, Me.Verlauf19, Me.ToolStripButton39})
        Me.ToolStrip6.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.VerticalStackWithOverflow
        Me.ToolStrip6.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip6.Name = "ToolStrip6"
        Me.ToolStrip6.Padding = New System.Windows.Forms.Padding(0, 0, 0, 2)
        Me.ToolStrip6.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip6.Size = New System.Drawing.Size(237, 487)
        Me.ToolStrip6.TabIndex = 2
        Me.ToolStrip6.Text = "ToolStrip6"
        '
        'Verlauf0
        '
        Me.Verlauf0.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Verlauf0.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Verlauf0.ForeColor = System.Drawing.Color.Black
        Me.Verlauf0.Image = CType(resources.GetObject("Verlauf0.Image"), System.Drawing.Image)
        Me.Verlauf0.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Verlauf0.Name = "Verlauf0"
        Me.Verlauf0.Size = New System.Drawing.Size(236, 19)
        Me.Verlauf0.Text = " "
        Me.Verlauf0.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Verlauf1
        '
        Me.Verlauf1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Verlauf1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Verlauf1.ForeColor = System.Drawing.Color.Black
        Me.Verlauf1.Image = CType(resources.GetObject("Verlauf1.Image"), System.Drawing.Image)
        Me.Verlauf1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Verlauf1.Name = "Verlauf1"
        Me.Verlauf1.Size = New System.Drawing.Size(236, 19)
        Me.Verlauf1.Text = " "
        Me.Verlauf1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Verlauf2
        '
        Me.Verlauf2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Verlauf2.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Verlauf2.ForeColor = System.Drawing.Color.Black
        Me.Verlauf2.Image = CType(resources.GetObject("Verlauf2.Image"), System.Drawing.Image)
        Me.Verlauf2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Verlauf2.Name = "Verlauf2"
        Me.Verlauf2.Size = New System.Drawing.Size(236, 19)
        Me.Verlauf2.Text = " "
        Me.Verlauf2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Verlauf3
        '
        Me.Verlauf3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Verlauf3.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Verlauf3.ForeColor = System.Drawing.Color.Black
        Me.Verlauf3.Image = CType(resources.GetObject("Verlauf3.Image"), System.Drawing.Image)
        Me.Verlauf3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Verlauf3.Name = "Verlauf3"
        Me.Verlauf3.Size = New System.Drawing.Size(236, 19)
        Me.Verlauf3.Text = " "
        Me.Verlauf3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Verlauf4
        '
        Me.Verlauf4.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Verlauf4.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Verlauf4.ForeColor = System.Drawing.Color.Black
        Me.Verlauf4.Image = CType(resources.GetObject("Verlauf4.Image"), System.Drawing.Image)
        Me.Verlauf4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Verlauf4.Name = "Verlauf4"
        Me.Verlauf4.Size = New System.Drawing.Size(236, 19)
        Me.Verlauf4.Text = " "
        Me.Verlauf4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Verlauf5
        '
        Me.Verlauf5.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Verlauf5.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Verlauf5.ForeColor = System.Drawing.Color.Black
        Me.Verlauf5.Image = CType(resources.GetObject("Verlauf5.Image"), System.Drawing.Image)
        Me.Verlauf5.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Verlauf5.Name = "Verlauf5"
        Me.Verlauf5.Size = New System.Drawing.Size(236, 19)
        Me.Verlauf5.Text = " "
        Me.Verlauf5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Verlauf6
        '
        Me.Verlauf6.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Verlauf6.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Verlauf6.ForeColor = System.Drawing.Color.Black
        Me.Verlauf6.Image = CType(resources.GetObject("Verlauf6.Image"), System.Drawing.Image)
        Me.Verlauf6.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Verlauf6.Name = "Verlauf6"
        Me.Verlauf6.Size = New System.Drawing.Size(236, 19)
        Me.Verlauf6.Text = " "
        Me.Verlauf6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Verlauf7
        '
        Me.Verlauf7.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Verlauf7.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Verlauf7.ForeColor = System.Drawing.Color.Black
        Me.Verlauf7.Image = CType(resources.GetObject("Verlauf7.Image"), System.Drawing.Image)
        Me.Verlauf7.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Verlauf7.Name = "Verlauf7"
        Me.Verlauf7.Size = New System.Drawing.Size(236, 19)
        Me.Verlauf7.Text = " "
        Me.Verlauf7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Verlauf8
        '
        Me.Verlauf8.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Verlauf8.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Verlauf8.ForeColor = System.Drawing.Color.Black
        Me.Verlauf8.Image = CType(resources.GetObject("Verlauf8.Image"), System.Drawing.Image)
        Me.Verlauf8.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Verlauf8.Name = "Verlauf8"
        Me.Verlauf8.Size = New System.Drawing.Size(236, 19)
        Me.Verlauf8.Text = " "
        Me.Verlauf8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Verlauf9
        '
        Me.Verlauf9.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Verlauf9.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Verlauf9.ForeColor = System.Drawing.Color.Black
        Me.Verlauf9.Image = CType(resources.GetObject("Verlauf9.Image"), System.Drawing.Image)
        Me.Verlauf9.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Verlauf9.Name = "Verlauf9"
        Me.Verlauf9.Size = New System.Drawing.Size(236, 19)
        Me.Verlauf9.Text = " "
        Me.Verlauf9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Verlauf10
        '
        Me.Verlauf10.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Verlauf10.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Verlauf10.ForeColor = System.Drawing.Color.Black
        Me.Verlauf10.Image = CType(resources.GetObject("Verlauf10.Image"), System.Drawing.Image)
        Me.Verlauf10.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Verlauf10.Name = "Verlauf10"
        Me.Verlauf10.Size = New System.Drawing.Size(236, 19)
        Me.Verlauf10.Text = " "
        Me.Verlauf10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Verlauf11
        '
        Me.Verlauf11.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Verlauf11.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Verlauf11.ForeColor = System.Drawing.Color.Black
        Me.Verlauf11.Image = CType(resources.GetObject("Verlauf11.Image"), System.Drawing.Image)
        Me.Verlauf11.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Verlauf11.Name = "Verlauf11"
        Me.Verlauf11.Size = New System.Drawing.Size(236, 19)
        Me.Verlauf11.Text = " "
        Me.Verlauf11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Verlauf12
        '
        Me.Verlauf12.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Verlauf12.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Verlauf12.ForeColor = System.Drawing.Color.Black
        Me.Verlauf12.Image = CType(resources.GetObject("Verlauf12.Image"), System.Drawing.Image)
        Me.Verlauf12.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Verlauf12.Name = "Verlauf12"
        Me.Verlauf12.Size = New System.Drawing.Size(236, 19)
        Me.Verlauf12.Text = " "
        Me.Verlauf12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Verlauf13
        '
        Me.Verlauf13.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Verlauf13.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Verlauf13.ForeColor = System.Drawing.Color.Black
        Me.Verlauf13.Image = CType(resources.GetObject("Verlauf13.Image"), System.Drawing.Image)
        Me.Verlauf13.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Verlauf13.Name = "Verlauf13"
        Me.Verlauf13.Size = New System.Drawing.Size(236, 19)
        Me.Verlauf13.Text = " "
        Me.Verlauf13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Verlauf14
        '
        Me.Verlauf14.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Verlauf14.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Verlauf14.ForeColor = System.Drawing.Color.Black
        Me.Verlauf14.Image = CType(resources.GetObject("Verlauf14.Image"), System.Drawing.Image)
        Me.Verlauf14.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Verlauf14.Name = "Verlauf14"
        Me.Verlauf14.Size = New System.Drawing.Size(236, 19)
        Me.Verlauf14.Text = " "
        Me.Verlauf14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Verlauf15
        '
        Me.Verlauf15.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Verlauf15.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Verlauf15.ForeColor = System.Drawing.Color.Black
        Me.Verlauf15.Image = CType(resources.GetObject("Verlauf15.Image"), System.Drawing.Image)
        Me.Verlauf15.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Verlauf15.Name = "Verlauf15"
        Me.Verlauf15.Size = New System.Drawing.Size(236, 19)
        Me.Verlauf15.Text = " "
        Me.Verlauf15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Verlauf16
        '
        Me.Verlauf16.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Verlauf16.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Verlauf16.ForeColor = System.Drawing.Color.Black
        Me.Verlauf16.Image = CType(resources.GetObject("Verlauf16.Image"), System.Drawing.Image)
        Me.Verlauf16.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Verlauf16.Name = "Verlauf16"
        Me.Verlauf16.Size = New System.Drawing.Size(236, 19)
        Me.Verlauf16.Text = " "
        Me.Verlauf16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Verlauf17
        '
        Me.Verlauf17.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Verlauf17.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Verlauf17.ForeColor = System.Drawing.Color.Black
        Me.Verlauf17.Image = CType(resources.GetObject("Verlauf17.Image"), System.Drawing.Image)
        Me.Verlauf17.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Verlauf17.Name = "Verlauf17"
        Me.Verlauf17.Size = New System.Drawing.Size(236, 19)
        Me.Verlauf17.Text = " "
        Me.Verlauf17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Verlauf18
        '
        Me.Verlauf18.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Verlauf18.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Verlauf18.ForeColor = System.Drawing.Color.Black
        Me.Verlauf18.Image = CType(resources.GetObject("Verlauf18.Image"), System.Drawing.Image)
        Me.Verlauf18.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Verlauf18.Name = "Verlauf18"
        Me.Verlauf18.Size = New System.Drawing.Size(236, 19)
        Me.Verlauf18.Text = " "
        Me.Verlauf18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Verlauf19
        '
        Me.Verlauf19.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Verlauf19.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Verlauf19.ForeColor = System.Drawing.Color.Black
        Me.Verlauf19.Image = CType(resources.GetObject("Verlauf19.Image"), System.Drawing.Image)
        Me.Verlauf19.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Verlauf19.Name = "Verlauf19"
        Me.Verlauf19.Size = New System.Drawing.Size(236, 19)
        Me.Verlauf19.Text = " "
        Me.Verlauf19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripButton39
        '
        Me.ToolStripButton39.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton39.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.ToolStripButton39.ForeColor = System.Drawing.Color.Black
        Me.ToolStripButton39.Image = CType(resources.GetObject("ToolStripButton39.Image"), System.Drawing.Image)
        Me.ToolStripButton39.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton39.Margin = New System.Windows.Forms.Padding(0, 12, 0, 12)
        Me.ToolStripButton39.Name = "ToolStripButton39"
        Me.ToolStripButton39.Size = New System.Drawing.Size(236, 19)
        Me.ToolStripButton39.Text = "&Verlauf leeren"
        Me.ToolStripButton39.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Timer32
        '
        Me.Timer32.Interval = 500
        '
        'leftSpacer
        '
        Me.leftSpacer.Dock = System.Windows.Forms.DockStyle.Left
        Me.leftSpacer.Location = New System.Drawing.Point(0, 110)
        Me.leftSpacer.Name = "leftSpacer"
        Me.leftSpacer.Size = New System.Drawing.Size(6, 752)
        Me.leftSpacer.TabIndex = 62
        '
        'Button2
        '
        Me.Button2.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button2.Location = New System.Drawing.Point(-500, -500)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 23)
        Me.Button2.TabIndex = 63
        Me.Button2.TabStop = False
        Me.Button2.Text = "Esc"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Timer34
        '
        Me.Timer34.Interval = 2000
        '
        'Timer35
        '
        Me.Timer35.Enabled = True
        Me.Timer35.Interval = 20
        '
        'dekorBottom
        '
        Me.dekorBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.dekorBottom.Location = New System.Drawing.Point(0, 889)
        Me.dekorBottom.Name = "dekorBottom"
        Me.dekorBottom.Size = New System.Drawing.Size(1455, 1)
        Me.dekorBottom.TabIndex = 65
        Me.dekorBottom.Visible = False
        '
        'spacerBottom
        '
        Me.spacerBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.spacerBottom.Location = New System.Drawing.Point(0, 890)
        Me.spacerBottom.Name = "spacerBottom"
        Me.spacerBottom.Size = New System.Drawing.Size(1455, 4)
        Me.spacerBottom.TabIndex = 66
        '
        'leftBarOpener
        '
        Me.leftBarOpener.Controls.Add(Me.leftBarOpener0b)
        Me.leftBarOpener.Controls.Add(Me.leftBarOpener0)
        Me.leftBarOpener.Controls.Add(Me.Line17)
        Me.leftBarOpener.Controls.Add(Me.Line16)
        Me.leftBarOpener.Controls.Add(Me.Line15)
        Me.leftBarOpener.Location = New System.Drawing.Point(0, 129)
        Me.leftBarOpener.Name = "leftBarOpener"
        Me.leftBarOpener.Size = New System.Drawing.Size(10, 60)
        Me.leftBarOpener.TabIndex = 67
        Me.leftBarOpener.Visible = False
        '
        'leftBarOpener0b
        '
        Me.leftBarOpener0b.Cursor = System.Windows.Forms.Cursors.Hand
        Me.leftBarOpener0b.Dock = System.Windows.Forms.DockStyle.Right
        Me.leftBarOpener0b.Location = New System.Drawing.Point(8, 1)
        Me.leftBarOpener0b.Name = "leftBarOpener0b"
        Me.leftBarOpener0b.Size = New System.Drawing.Size(1, 58)
        Me.leftBarOpener0b.TabIndex = 199
        Me.leftBarOpener0b.TabStop = False
        '
        'leftBarOpener0
        '
        Me.leftBarOpener0.Cursor = System.Windows.Forms.Cursors.Hand
        Me.leftBarOpener0.Dock = System.Windows.Forms.DockStyle.Fill
        Me.leftBarOpener0.Image = CType(resources.GetObject("leftBarOpener0.Image"), System.Drawing.Image)
        Me.leftBarOpener0.Location = New System.Drawing.Point(0, 1)
        Me.leftBarOpener0.Name = "leftBarOpener0"
        Me.leftBarOpener0.Size = New System.Drawing.Size(9, 58)
        Me.leftBarOpener0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.leftBarOpener0.TabIndex = 195
        Me.leftBarOpener0.TabStop = False
        '
        'Line17
        '
        Me.Line17.Dock = System.Windows.Forms.DockStyle.Right
        Me.Line17.Location = New System.Drawing.Point(9, 1)
        Me.Line17.Name = "Line17"
        Me.Line17.Size = New System.Drawing.Size(1, 58)
        Me.Line17.TabIndex = 198
        Me.Line17.TabStop = False
        '
        'Line16
        '
        Me.Line16.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Line16.Location = New System.Drawing.Point(0, 59)
        Me.Line16.Name = "Line16"
        Me.Line16.Size = New System.Drawing.Size(10, 1)
        Me.Line16.TabIndex = 197
        Me.Line16.TabStop = False
        '
        'Line15
        '
        Me.Line15.Dock = System.Windows.Forms.DockStyle.Top
        Me.Line15.Location = New System.Drawing.Point(0, 0)
        Me.Line15.Name = "Line15"
        Me.Line15.Size = New System.Drawing.Size(10, 1)
        Me.Line15.TabIndex = 196
        Me.Line15.TabStop = False
        '
        'MenuStrip0
        '
        Me.MenuStrip0.ContextMenuStrip = Me.ContextMenuStrip10
        Me.MenuStrip0.Controls.Add(Me.menuRight)
        Me.MenuStrip0.Controls.Add(Me.menuLeft)
        Me.MenuStrip0.Controls.Add(Me.MenuStrip1)
        Me.MenuStrip0.Dock = System.Windows.Forms.DockStyle.Top
        Me.MenuStrip0.Location = New System.Drawing.Point(0, 2)
        Me.MenuStrip0.Name = "MenuStrip0"
        Me.MenuStrip0.Size = New System.Drawing.Size(1455, 31)
        Me.MenuStrip0.TabIndex = 68
        '
        'menuRight
        '
        Me.menuRight.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.menuRight.Location = New System.Drawing.Point(500, 1)
        Me.menuRight.Name = "menuRight"
        Me.menuRight.Size = New System.Drawing.Size(3, 24)
        Me.menuRight.TabIndex = 44
        Me.menuRight.TabStop = False
        '
        'menuLeft
        '
        Me.menuLeft.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.menuLeft.Location = New System.Drawing.Point(6, 1)
        Me.menuLeft.Name = "menuLeft"
        Me.menuLeft.Size = New System.Drawing.Size(3, 24)
        Me.menuLeft.TabIndex = 43
        Me.menuLeft.TabStop = False
        '
        'FullScreenHeader
        '
        Me.FullScreenHeader.Dock = System.Windows.Forms.DockStyle.Top
        Me.FullScreenHeader.Location = New System.Drawing.Point(0, 0)
        Me.FullScreenHeader.Name = "FullScreenHeader"
        Me.FullScreenHeader.Size = New System.Drawing.Size(1455, 2)
        Me.FullScreenHeader.TabIndex = 69
        Me.FullScreenHeader.Visible = False
        '
        'Timer40
        '
        Me.Timer40.Interval = 1000
        '
        'Timer41
        '
        Me.Timer41.Interval = 500
        '
        'Timer42
        '
        Me.Timer42.Interval = 500
        '
        'Timer44
        '
        Me.Timer44.Interval = 2000
        '
        'Timer47
        '
        Me.Timer47.Interval = 750
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.CancelButton = Me.Button2
        Me.ClientSize = New System.Drawing.Size(1455, 894)
        Me.Controls.Add(Me.MainMenu)
        Me.Controls.Add(Me.leftBarOpener)
        Me.Controls.Add(Me.VerlaufMenu)
        Me.Controls.Add(Me.FavMenu)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.ViewMenu)
        Me.Controls.Add(Me.SearchMenu)
        Me.Controls.Add(Me.NavContainer)
        Me.Controls.Add(Me.DragDropMenu)
        Me.Controls.Add(Me.Line10)
        Me.Controls.Add(Me.kategSelector)
        Me.Controls.Add(Me.Dateisystem)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Dateifenster2)
        Me.Controls.Add(Me.Line2)
        Me.Controls.Add(Me.Mover_L)
        Me.Controls.Add(Me.leftContainer)
        Me.Controls.Add(Me.rightContainer)
        Me.Controls.Add(Me.Line9)
        Me.Controls.Add(Me.Line1)
        Me.Controls.Add(Me.Mover_B)
        Me.Controls.Add(Me.Line4)
        Me.Controls.Add(Me.leftSpacer)
        Me.Controls.Add(Me.Mover_R)
        Me.Controls.Add(Me.Nav)
        Me.Controls.Add(Me.Header)
        Me.Controls.Add(Me.Mover_T)
        Me.Controls.Add(Me.Tastenbelegung)
        Me.Controls.Add(Me.dekorBottom)
        Me.Controls.Add(Me.spacerBottom)
        Me.Controls.Add(Me.MenuStrip0)
        Me.Controls.Add(Me.FullScreenHeader)
        Me.Controls.Add(Me.MenuStrip2)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip2
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.MinimumSize = New System.Drawing.Size(400, 300)
        Me.Name = "Form1"
        Me.Opacity = 0R
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Operation Center"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.Dateisystem.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Dateifenster1.ResumeLayout(False)
        Me.Dateifenster1.PerformLayout()
        CType(Me.posOrg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip6.ResumeLayout(False)
        Me.ContextMenuStrip2.ResumeLayout(False)
        Me.ContextMenuStrip10.ResumeLayout(False)
        Me.Panel14.ResumeLayout(False)
        Me.Panel14.PerformLayout()
        Me.ContextMenuStrip4.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Vorschau.ResumeLayout(False)
        Me.Vorschau.PerformLayout()
        Me.suchContainer.ResumeLayout(False)
        Me.suchContainer.PerformLayout()
        Me.Panel27.ResumeLayout(False)
        Me.Panel27.PerformLayout()
        CType(Me.wavePanel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SecondMonitorSymbolDisplay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        Me.Nav.ResumeLayout(False)
        Me.windowPanel.ResumeLayout(False)
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        CType(Me.monitorOffField, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip9.ResumeLayout(False)
        Me.rightContainer.ResumeLayout(False)
        CType(Me.PictureBox11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Line5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel11.ResumeLayout(False)
        Me.Panel11.PerformLayout()
        Me.Dateifenster2.ResumeLayout(False)
        Me.Dateifenster2.PerformLayout()
        CType(Me.Line6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip3.ResumeLayout(False)
        Me.Panel15.ResumeLayout(False)
        Me.Panel15.PerformLayout()
        Me.ContextMenuStrip5.ResumeLayout(False)
        Me.NavContainer.ResumeLayout(False)
        Me.NavContainer.PerformLayout()
        Me.networkNoticePanel.ResumeLayout(False)
        Me.networkNoticePanel.PerformLayout()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.Panel13.ResumeLayout(False)
        Me.ToolStrip8.ResumeLayout(False)
        Me.ToolStrip8.PerformLayout()
        Me.DragDropMenu.ResumeLayout(False)
        Me.DragDropMenu.PerformLayout()
        Me.ToolStrip3.ResumeLayout(False)
        Me.ToolStrip3.PerformLayout()
        Me.MainMenu.ResumeLayout(False)
        Me.MainMenu.PerformLayout()
        Me.ToolStrip5.ResumeLayout(False)
        Me.ToolStrip5.PerformLayout()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.FavMenu.ResumeLayout(False)
        Me.FavMenu.PerformLayout()
        Me.ToolStrip12.ResumeLayout(False)
        Me.ToolStrip12.PerformLayout()
        Me.Tastenbelegung.ResumeLayout(False)
        CType(Me.Line4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ViewMenu.ResumeLayout(False)
        Me.ViewMenu.PerformLayout()
        Me.ToolStrip9.ResumeLayout(False)
        Me.ToolStrip9.PerformLayout()
        Me.SearchMenu.ResumeLayout(False)
        Me.SearchMenu.PerformLayout()
        Me.ToolStrip4.ResumeLayout(False)
        Me.ToolStrip4.PerformLayout()
        CType(Me.Line1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.kategSelector.ResumeLayout(False)
        CType(Me.kategCyan, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.kategYellow, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.kategGreen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.kategRed, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Header.ResumeLayout(False)
        CType(Me.dekorPanelTop, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.windowPanel0.ResumeLayout(False)
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ThreeD6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Mover_T.ResumeLayout(False)
        Me.Mover_TR.ResumeLayout(False)
        CType(Me.Mover_TRb, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Mover_TL.ResumeLayout(False)
        CType(Me.Mover_TLb, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Mover_Tb, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Mover_L.ResumeLayout(False)
        Me.Mover_BL2.ResumeLayout(False)
        CType(Me.Mover_BL2b, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Mover_TL2.ResumeLayout(False)
        CType(Me.Mover_TL2b, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Mover_Lb, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Mover_R.ResumeLayout(False)
        Me.Mover_BR2.ResumeLayout(False)
        CType(Me.Mover_BR2b, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Mover_TR2.ResumeLayout(False)
        CType(Me.Mover_TR2b, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Mover_Rb, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Mover_B.ResumeLayout(False)
        Me.Mover_BL.ResumeLayout(False)
        CType(Me.Mover_BLb, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Mover_BR.ResumeLayout(False)
        CType(Me.Mover_BRb, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Mover_Bb, System.ComponentModel.ISupportInitialize).EndInit()
        Me.leftContainer.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.ContextMenuStrip7.ResumeLayout(False)
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.Panel10.ResumeLayout(False)
        Me.Panel10.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        CType(Me.Schließen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox13, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip8.ResumeLayout(False)
        CType(Me.Line9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Line10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip2.ResumeLayout(False)
        Me.MenuStrip2.PerformLayout()
        Me.VerlaufMenu.ResumeLayout(False)
        Me.VerlaufMenu.PerformLayout()
        Me.ToolStrip6.ResumeLayout(False)
        Me.ToolStrip6.PerformLayout()
        Me.leftBarOpener.ResumeLayout(False)
        CType(Me.leftBarOpener0b, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.leftBarOpener0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Line17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Line16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Line15, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip0.ResumeLayout(False)
        Me.MenuStrip0.PerformLayout()
        CType(Me.menuRight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.menuLeft, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
