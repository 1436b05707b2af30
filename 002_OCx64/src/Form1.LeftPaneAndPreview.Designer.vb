Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.ToolStripButton3.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripButton3.ForeColor = System.Drawing.Color.Black
        Me.ToolStripButton3.Image = CType(resources.GetObject("ToolStripButton3.Image"), System.Drawing.Image)
        Me.ToolStripButton3.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton3.Margin = New System.Windows.Forms.Padding(0, 2, 0, 2)
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Padding = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.ToolStripButton3.Size = New System.Drawing.Size(138, 36)
        Me.ToolStripButton3.ToolTipText = "Löschen"
        '
        'ToolStripButton43
        '
        Me.ToolStripButton43.AccessibleDescription = "Umbenennen"
        Me.ToolStripButton43.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton43.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripButton43.ForeColor = System.Drawing.Color.Black
        Me.ToolStripButton43.Image = CType(resources.GetObject("ToolStripButton43.Image"), System.Drawing.Image)
        Me.ToolStripButton43.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton43.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton43.Margin = New System.Windows.Forms.Padding(8, 2, 0, 2)
        Me.ToolStripButton43.Name = "ToolStripButton43"
        Me.ToolStripButton43.Padding = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.ToolStripButton43.Size = New System.Drawing.Size(92, 36)
        Me.ToolStripButton43.ToolTipText = "Umbenennen"
        '
        'ToolStripButton44
        '
        Me.ToolStripButton44.AccessibleDescription = "Neuer Ordner"
        Me.ToolStripButton44.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton44.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripButton44.ForeColor = System.Drawing.Color.Black
        Me.ToolStripButton44.Image = CType(resources.GetObject("ToolStripButton44.Image"), System.Drawing.Image)
        Me.ToolStripButton44.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton44.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton44.Margin = New System.Windows.Forms.Padding(0, 2, 8, 2)
        Me.ToolStripButton44.Name = "ToolStripButton44"
        Me.ToolStripButton44.Padding = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.ToolStripButton44.Size = New System.Drawing.Size(92, 36)
        Me.ToolStripButton44.ToolTipText = "Neuer Ordner"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 40)
        '
        'ToolStripButton32
        '
        Me.ToolStripButton32.AccessibleDescription = "Baumansicht"
        Me.ToolStripButton32.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton32.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripButton32.ForeColor = System.Drawing.Color.Black
        Me.ToolStripButton32.Image = CType(resources.GetObject("ToolStripButton32.Image"), System.Drawing.Image)
        Me.ToolStripButton32.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton32.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton32.Margin = New System.Windows.Forms.Padding(8, 2, 0, 2)
        Me.ToolStripButton32.Name = "ToolStripButton32"
        Me.ToolStripButton32.Padding = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.ToolStripButton32.Size = New System.Drawing.Size(138, 36)
        Me.ToolStripButton32.ToolTipText = "Baumansicht"
        '
        'ToolStripButton33
        '
        Me.ToolStripButton33.AccessibleDescription = "FTP"
        Me.ToolStripButton33.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton33.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripButton33.ForeColor = System.Drawing.Color.Black
        Me.ToolStripButton33.Image = CType(resources.GetObject("ToolStripButton33.Image"), System.Drawing.Image)
        Me.ToolStripButton33.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton33.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton33.Margin = New System.Windows.Forms.Padding(0, 1, 8, 2)
        Me.ToolStripButton33.Name = "ToolStripButton33"
        Me.ToolStripButton33.Padding = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.ToolStripButton33.Size = New System.Drawing.Size(138, 37)
        Me.ToolStripButton33.Text = "FTP"
        Me.ToolStripButton33.ToolTipText = "FTP"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 40)
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripLabel1.ForeColor = System.Drawing.Color.White
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Padding = New System.Windows.Forms.Padding(16, 0, 0, 0)
        Me.ToolStripLabel1.Size = New System.Drawing.Size(108, 37)
        Me.ToolStripLabel1.Text = "Ausführen/ www:"
        Me.ToolStripLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ToolStripTextBox1
        '
        Me.ToolStripTextBox1.AutoSize = False
        Me.ToolStripTextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ToolStripTextBox1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripTextBox1.Name = "ToolStripTextBox1"
        Me.ToolStripTextBox1.Size = New System.Drawing.Size(200, 22)
        '
        'ToolStripButton38
        '
        Me.ToolStripButton38.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton38.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripButton38.ForeColor = System.Drawing.Color.Black
        Me.ToolStripButton38.Image = CType(resources.GetObject("ToolStripButton38.Image"), System.Drawing.Image)
        Me.ToolStripButton38.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton38.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton38.Margin = New System.Windows.Forms.Padding(8, 2, 0, 2)
        Me.ToolStripButton38.Name = "ToolStripButton38"
        Me.ToolStripButton38.Padding = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.ToolStripButton38.Size = New System.Drawing.Size(138, 36)
        Me.ToolStripButton38.ToolTipText = "Verlauf"
        '
        'ToolStripButton21
        '
        Me.ToolStripButton21.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton21.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripButton21.ForeColor = System.Drawing.Color.Black
        Me.ToolStripButton21.Image = CType(resources.GetObject("ToolStripButton21.Image"), System.Drawing.Image)
        Me.ToolStripButton21.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton21.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton21.Margin = New System.Windows.Forms.Padding(8, 2, 0, 2)
        Me.ToolStripButton21.Name = "ToolStripButton21"
        Me.ToolStripButton21.Padding = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.ToolStripButton21.Size = New System.Drawing.Size(83, 36)
        Me.ToolStripButton21.ToolTipText = "Lesezeichen"
        '
        'ToolStripButton13
        '
        Me.ToolStripButton13.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton13.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripButton13.ForeColor = System.Drawing.Color.Black
        Me.ToolStripButton13.Image = CType(resources.GetObject("ToolStripButton13.Image"), System.Drawing.Image)
        Me.ToolStripButton13.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton13.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton13.Margin = New System.Windows.Forms.Padding(16, 2, 0, 2)
        Me.ToolStripButton13.Name = "ToolStripButton13"
        Me.ToolStripButton13.Padding = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.ToolStripButton13.Size = New System.Drawing.Size(138, 36)
        Me.ToolStripButton13.ToolTipText = "Diese Leiste nicht ausblenden"
        Me.ToolStripButton13.Visible = False
        '
        'Dateisystem
        '
        Me.Dateisystem.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.Dateisystem.Controls.Add(Me.Panel1)
        Me.Dateisystem.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Dateisystem.Location = New System.Drawing.Point(228, 111)
        Me.Dateisystem.Margin = New System.Windows.Forms.Padding(2)
        Me.Dateisystem.Name = "Dateisystem"
        Me.Dateisystem.Size = New System.Drawing.Size(216, 748)
        Me.Dateisystem.TabIndex = 7
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.Panel1.Controls.Add(Me.Dateifenster1)
        Me.Panel1.Controls.Add(Me.Panel5)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(216, 748)
        Me.Panel1.TabIndex = 8
        '
        'Dateifenster1
        '
        Me.Dateifenster1.BackColor = System.Drawing.Color.White
        Me.Dateifenster1.Controls.Add(Me.tabInfo1)
        Me.Dateifenster1.Controls.Add(Me.Line3)
        Me.Dateifenster1.Controls.Add(Me.posOrg)
        Me.Dateifenster1.Controls.Add(Me.ListView1)
        Me.Dateifenster1.Controls.Add(Me.Header_Buffer_1)
        Me.Dateifenster1.Controls.Add(Me.HeaderTitle1)
        Me.Dateifenster1.Controls.Add(Me.Status1)
        Me.Dateifenster1.Controls.Add(Me.Panel14)
        Me.Dateifenster1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Dateifenster1.Location = New System.Drawing.Point(0, 0)
        Me.Dateifenster1.Margin = New System.Windows.Forms.Padding(2)
        Me.Dateifenster1.Name = "Dateifenster1"
        Me.Dateifenster1.Padding = New System.Windows.Forms.Padding(10, 9, 10, 12)
        Me.Dateifenster1.Size = New System.Drawing.Size(216, 738)
        Me.Dateifenster1.TabIndex = 2
        '
        'tabInfo1
        '
        Me.tabInfo1.AutoSize = True
        Me.tabInfo1.BackColor = System.Drawing.SystemColors.Info
        Me.tabInfo1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tabInfo1.Location = New System.Drawing.Point(167, 32)
        Me.tabInfo1.Name = "tabInfo1"
        Me.tabInfo1.Padding = New System.Windows.Forms.Padding(3)
        Me.tabInfo1.Size = New System.Drawing.Size(24, 21)
        Me.tabInfo1.TabIndex = 62
        Me.tabInfo1.Text = "..."
        Me.tabInfo1.Visible = False
        '
        'Line3
        '
        Me.Line3.Location = New System.Drawing.Point(0, 0)
        Me.Line3.Name = "Line3"
        Me.Line3.Size = New System.Drawing.Size(1, 10000)
        Me.Line3.TabIndex = 51
        '
        'posOrg
        '
        Me.posOrg.Location = New System.Drawing.Point(15, 59)
        Me.posOrg.Name = "posOrg"
        Me.posOrg.Size = New System.Drawing.Size(100, 50)
        Me.posOrg.TabIndex = 44
        Me.posOrg.TabStop = False
        Me.posOrg.Visible = False
        '
        'ListView1
        '
        Me.ListView1.AllowDrop = True
        Me.ListView1.BackColor = System.Drawing.Color.White
        Me.ListView1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader16, Me.ColumnHeader17, Me.ColumnHeader18, Me.ColumnHeader12, Me.ColumnHeader21})
        Me.ListView1.ContextMenuStrip = Me.ContextMenuStrip6
        Me.ListView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListView1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListView1.ForeColor = System.Drawing.Color.Black
        Me.ListView1.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.ListView1.HideSelection = False
        Me.ListView1.LabelEdit = True
        Me.ListView1.Location = New System.Drawing.Point(10, 55)
        Me.ListView1.Margin = New System.Windows.Forms.Padding(0, 2, 0, 2)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Scrollable = False
        Me.ListView1.Size = New System.Drawing.Size(196, 647)
        Me.ListView1.TabIndex = 0
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Name"
        Me.ColumnHeader1.Width = 180
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Größe"
        Me.ColumnHeader2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader2.Width = 130
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Typ"
        Me.ColumnHeader3.Width = 130
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Zuletzt geändert"
        Me.ColumnHeader4.Width = 130
        '
        'ColumnHeader16
        '
        Me.ColumnHeader16.Text = "Beschreibung"
        Me.ColumnHeader16.Width = 0
        '
        'ColumnHeader17
        '
        Me.ColumnHeader17.Text = ""
        Me.ColumnHeader17.Width = 0
        '
        'ColumnHeader18
        '
        Me.ColumnHeader18.Text = ""
        Me.ColumnHeader18.Width = 0
        '
        'ColumnHeader12
        '
        Me.ColumnHeader12.Text = ""
        Me.ColumnHeader12.Width = 0
        '
        'ColumnHeader21
        '
        Me.ColumnHeader21.Text = "0"
        Me.ColumnHeader21.Width = 0
        '
        'ContextMenuStrip6
        '
        Me.ContextMenuStrip6.ImageScalingSize = New System.Drawing.Size(28, 28)
        Me.ContextMenuStrip6.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ÖffnenToolStripMenuItem, Me.ÖffnenmitToolStripMenuItem, Me.ÖffnenUndParameterÜbergebenToolStripMenuItem, Me.AlsAdministratorAusführenToolStripMenuItem, Me.EntpackenToolStripMenuItem, Me.TestenToolStripMenuItem, Me.ToolStripMenuItem31, Me.VereinfachteAuswahlToolStripMenuItem, Me.ToolStripMenuItem13, Me.KopierenToolStripMenuItem, Me.VerschiebenToolStripMenuItem, Me.LöschenToolStripMenuItem, Me.UmbenennenToolStripMenuItem, Me.ToolStripMenuItem12, Me.PfadInDieZwischenablageKopierenToolStripMenuItem, Me.AttributeÄndernToolStripMenuItem1, Me.DuplizierenToolStripMenuItem, Me.SicherLöschenToolStripMenuItem1, Me.InZIPArchivPackenToolStripMenuItem1, Me.ToolStripMenuItem22, Me.NeuToolStripMenuItem2, Me.BearbeitenToolStripMenuItem1, Me.ToolStripMenuItem34, Me.NeuEinlesenToolStripMenuItem1, Me.ToolStripMenuItem23, Me.PluginK1ToolStripMenuItem, Me.PluginK2ToolStripMenuItem, Me.PluginK3ToolStripMenuItem, Me.PluginK4ToolStripMenuItem, Me.PluginK5ToolStripMenuItem})
        Me.ContextMenuStrip6.Name = "ContextMenuStrip6"
        Me.ContextMenuStrip6.Size = New System.Drawing.Size(268, 665)
        '
        'ÖffnenToolStripMenuItem
        '
        Me.ÖffnenToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 2, 0, 2)
        Me.ÖffnenToolStripMenuItem.Name = "ÖffnenToolStripMenuItem"
        Me.ÖffnenToolStripMenuItem.Size = New System.Drawing.Size(267, 22)
        Me.ÖffnenToolStripMenuItem.Text = "Ö&ffnen"
        '
        'ÖffnenmitToolStripMenuItem
        '
        Me.ÖffnenmitToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 1, 0, 2)
        Me.ÖffnenmitToolStripMenuItem.Name = "ÖffnenmitToolStripMenuItem"
        Me.ÖffnenmitToolStripMenuItem.Size = New System.Drawing.Size(267, 22)
        Me.ÖffnenmitToolStripMenuItem.Text = "Öffnen &mit..."
        '
        'ÖffnenUndParameterÜbergebenToolStripMenuItem
        '
        Me.ÖffnenUndParameterÜbergebenToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 1, 0, 2)
        Me.ÖffnenUndParameterÜbergebenToolStripMenuItem.Name = "ÖffnenUndParameterÜbergebenToolStripMenuItem"
        Me.ÖffnenUndParameterÜbergebenToolStripMenuItem.Size = New System.Drawing.Size(267, 22)
        Me.ÖffnenUndParameterÜbergebenToolStripMenuItem.Text = "Öffnen und &Parameter übergeben..."
        '
        'AlsAdministratorAusführenToolStripMenuItem
        '
        Me.AlsAdministratorAusführenToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 1, 0, 2)
        Me.AlsAdministratorAusführenToolStripMenuItem.Name = "AlsAdministratorAusführenToolStripMenuItem"
        Me.AlsAdministratorAusführenToolStripMenuItem.Size = New System.Drawing.Size(267, 22)
        Me.AlsAdministratorAusführenToolStripMenuItem.Text = "Als Adminis&trator ausführen..."
        '
        'EntpackenToolStripMenuItem
        '
        Me.EntpackenToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 1, 0, 2)
        Me.EntpackenToolStripMenuItem.Name = "EntpackenToolStripMenuItem"
        Me.EntpackenToolStripMenuItem.Size = New System.Drawing.Size(267, 22)
        Me.EntpackenToolStripMenuItem.Text = "E&xtrahieren..."
        Me.EntpackenToolStripMenuItem.Visible = False
        '
        'TestenToolStripMenuItem
        '
        Me.TestenToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 1, 0, 2)
        Me.TestenToolStripMenuItem.Name = "TestenToolStripMenuItem"
        Me.TestenToolStripMenuItem.Size = New System.Drawing.Size(267, 22)
        Me.TestenToolStripMenuItem.Text = "&Testen"
        Me.TestenToolStripMenuItem.Visible = False
        '
        'ToolStripMenuItem31
        '
        Me.ToolStripMenuItem31.Margin = New System.Windows.Forms.Padding(0, 1, 0, 3)
        Me.ToolStripMenuItem31.Name = "ToolStripMenuItem31"
        Me.ToolStripMenuItem31.Size = New System.Drawing.Size(264, 6)
        Me.ToolStripMenuItem31.Visible = False
        '
        'VereinfachteAuswahlToolStripMenuItem
        '
        Me.VereinfachteAuswahlToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 1, 0, 2)
        Me.VereinfachteAuswahlToolStripMenuItem.Name = "VereinfachteAuswahlToolStripMenuItem"
        Me.VereinfachteAuswahlToolStripMenuItem.Size = New System.Drawing.Size(267, 22)
        Me.VereinfachteAuswahlToolStripMenuItem.Text = "Vereinfachte Aus&wahl..."
        Me.VereinfachteAuswahlToolStripMenuItem.Visible = False
        '
        'ToolStripMenuItem13
        '
        Me.ToolStripMenuItem13.Margin = New System.Windows.Forms.Padding(0, 1, 0, 3)
        Me.ToolStripMenuItem13.Name = "ToolStripMenuItem13"
        Me.ToolStripMenuItem13.Size = New System.Drawing.Size(264, 6)
        '
        'KopierenToolStripMenuItem
        '
        Me.KopierenToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 1, 0, 2)
        Me.KopierenToolStripMenuItem.Name = "KopierenToolStripMenuItem"
        Me.KopierenToolStripMenuItem.Size = New System.Drawing.Size(267, 22)
        Me.KopierenToolStripMenuItem.Text = "&Kopieren..."
        '
        'VerschiebenToolStripMenuItem
        '
        Me.VerschiebenToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 1, 0, 2)
        Me.VerschiebenToolStripMenuItem.Name = "VerschiebenToolStripMenuItem"
        Me.VerschiebenToolStripMenuItem.Size = New System.Drawing.Size(267, 22)
        Me.VerschiebenToolStripMenuItem.Text = "&Verschieben..."
        '
        'LöschenToolStripMenuItem
        '
        Me.LöschenToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 1, 0, 2)
        Me.LöschenToolStripMenuItem.Name = "LöschenToolStripMenuItem"
        Me.LöschenToolStripMenuItem.Size = New System.Drawing.Size(267, 22)
        Me.LöschenToolStripMenuItem.Text = "&Löschen..."
        '
        'UmbenennenToolStripMenuItem
        '
        Me.UmbenennenToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 1, 0, 2)
        Me.UmbenennenToolStripMenuItem.Name = "UmbenennenToolStripMenuItem"
        Me.UmbenennenToolStripMenuItem.Size = New System.Drawing.Size(267, 22)
        Me.UmbenennenToolStripMenuItem.Text = "&Umbenennen"
        '
        'ToolStripMenuItem12
        '
        Me.ToolStripMenuItem12.Margin = New System.Windows.Forms.Padding(0, 1, 0, 3)
        Me.ToolStripMenuItem12.Name = "ToolStripMenuItem12"
        Me.ToolStripMenuItem12.Size = New System.Drawing.Size(264, 6)
        '
        'PfadInDieZwischenablageKopierenToolStripMenuItem
        '
        Me.PfadInDieZwischenablageKopierenToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 1, 0, 2)
        Me.PfadInDieZwischenablageKopierenToolStripMenuItem.Name = "PfadInDieZwischenablageKopierenToolStripMenuItem"
        Me.PfadInDieZwischenablageKopierenToolStripMenuItem.Size = New System.Drawing.Size(267, 22)
        Me.PfadInDieZwischenablageKopierenToolStripMenuItem.Text = "Pfad in die &Zwischenablage kopieren"
        '
        'AttributeÄndernToolStripMenuItem1
        '
        Me.AttributeÄndernToolStripMenuItem1.Margin = New System.Windows.Forms.Padding(0, 1, 0, 2)
        Me.AttributeÄndernToolStripMenuItem1.Name = "AttributeÄndernToolStripMenuItem1"
        Me.AttributeÄndernToolStripMenuItem1.Size = New System.Drawing.Size(267, 22)
        Me.AttributeÄndernToolStripMenuItem1.Text = "&Attribute ändern..."
        '
        'DuplizierenToolStripMenuItem
        '
        Me.DuplizierenToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 1, 0, 2)
        Me.DuplizierenToolStripMenuItem.Name = "DuplizierenToolStripMenuItem"
        Me.DuplizierenToolStripMenuItem.Size = New System.Drawing.Size(267, 22)
        Me.DuplizierenToolStripMenuItem.Text = "&Duplizieren"
        '
        'SicherLöschenToolStripMenuItem1
        '
        Me.SicherLöschenToolStripMenuItem1.Margin = New System.Windows.Forms.Padding(0, 1, 0, 2)
        Me.SicherLöschenToolStripMenuItem1.Name = "SicherLöschenToolStripMenuItem1"
        Me.SicherLöschenToolStripMenuItem1.Size = New System.Drawing.Size(267, 22)
        Me.SicherLöschenToolStripMenuItem1.Text = "&Sicher löschen..."
        '
        'InZIPArchivPackenToolStripMenuItem1
        '
        Me.InZIPArchivPackenToolStripMenuItem1.Margin = New System.Windows.Forms.Padding(0, 1, 0, 2)
        Me.InZIPArchivPackenToolStripMenuItem1.Name = "InZIPArchivPackenToolStripMenuItem1"
        Me.InZIPArchivPackenToolStripMenuItem1.Size = New System.Drawing.Size(267, 22)
        Me.InZIPArchivPackenToolStripMenuItem1.Text = "In &ZIP-Archiv packen..."
        '
        'ToolStripMenuItem22
        '
        Me.ToolStripMenuItem22.Margin = New System.Windows.Forms.Padding(0, 1, 0, 3)
        Me.ToolStripMenuItem22.Name = "ToolStripMenuItem22"
        Me.ToolStripMenuItem22.Size = New System.Drawing.Size(264, 6)
        '
        'NeuToolStripMenuItem2
        '
        Me.NeuToolStripMenuItem2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OrdnerToolStripMenuItem1, Me.DateiMitEditorToolStripMenuItem1, Me.DateiAusZwischenablageToolStripMenuItem1, Me.VerknüpfungToolStripMenuItem1, Me.ZIPArchivToolStripMenuItem1})
        Me.NeuToolStripMenuItem2.Margin = New System.Windows.Forms.Padding(0, 1, 0, 2)
        Me.NeuToolStripMenuItem2.Name = "NeuToolStripMenuItem2"
        Me.NeuToolStripMenuItem2.Size = New System.Drawing.Size(267, 22)
        Me.NeuToolStripMenuItem2.Text = "&Neu"
        '
        'OrdnerToolStripMenuItem1
        '
        Me.OrdnerToolStripMenuItem1.Margin = New System.Windows.Forms.Padding(0, 2, 0, 2)
        Me.OrdnerToolStripMenuItem1.Name = "OrdnerToolStripMenuItem1"
        Me.OrdnerToolStripMenuItem1.Size = New System.Drawing.Size(210, 22)
        Me.OrdnerToolStripMenuItem1.Text = "&Ordner..."
        '
        'DateiMitEditorToolStripMenuItem1
        '
        Me.DateiMitEditorToolStripMenuItem1.Margin = New System.Windows.Forms.Padding(0, 1, 0, 2)
        Me.DateiMitEditorToolStripMenuItem1.Name = "DateiMitEditorToolStripMenuItem1"
        Me.DateiMitEditorToolStripMenuItem1.Size = New System.Drawing.Size(210, 22)
        Me.DateiMitEditorToolStripMenuItem1.Text = "&Datei mit Editor"
        '
        'DateiAusZwischenablageToolStripMenuItem1
        '
        Me.DateiAusZwischenablageToolStripMenuItem1.Margin = New System.Windows.Forms.Padding(0, 1, 0, 2)
        Me.DateiAusZwischenablageToolStripMenuItem1.Name = "DateiAusZwischenablageToolStripMenuItem1"
        Me.DateiAusZwischenablageToolStripMenuItem1.Size = New System.Drawing.Size(210, 22)
        Me.DateiAusZwischenablageToolStripMenuItem1.Text = "Datei aus Z&wischenablage"
        '
        'VerknüpfungToolStripMenuItem1
        '
        Me.VerknüpfungToolStripMenuItem1.Margin = New System.Windows.Forms.Padding(0, 1, 0, 2)
        Me.VerknüpfungToolStripMenuItem1.Name = "VerknüpfungToolStripMenuItem1"
        Me.VerknüpfungToolStripMenuItem1.Size = New System.Drawing.Size(210, 22)
        Me.VerknüpfungToolStripMenuItem1.Text = "&Verknüpfung..."
        '
        'ZIPArchivToolStripMenuItem1
        '
        Me.ZIPArchivToolStripMenuItem1.Margin = New System.Windows.Forms.Padding(0, 1, 0, 2)
        Me.ZIPArchivToolStripMenuItem1.Name = "ZIPArchivToolStripMenuItem1"
        Me.ZIPArchivToolStripMenuItem1.Size = New System.Drawing.Size(210, 22)
        Me.ZIPArchivToolStripMenuItem1.Text = "&ZIP-Archiv"
        '
        'BearbeitenToolStripMenuItem1
        '
        Me.BearbeitenToolStripMenuItem1.Margin = New System.Windows.Forms.Padding(0, 1, 0, 2)
        Me.BearbeitenToolStripMenuItem1.Name = "BearbeitenToolStripMenuItem1"
        Me.BearbeitenToolStripMenuItem1.Size = New System.Drawing.Size(267, 22)
        Me.BearbeitenToolStripMenuItem1.Text = "&Bearbeiten"
        '
        'ToolStripMenuItem34
        '
        Me.ToolStripMenuItem34.Margin = New System.Windows.Forms.Padding(0, 1, 0, 3)
        Me.ToolStripMenuItem34.Name = "ToolStripMenuItem34"
        Me.ToolStripMenuItem34.Size = New System.Drawing.Size(264, 6)
        '
        'NeuEinlesenToolStripMenuItem1
        '
        Me.NeuEinlesenToolStripMenuItem1.Margin = New System.Windows.Forms.Padding(0, 1, 0, 2)
        Me.NeuEinlesenToolStripMenuItem1.Name = "NeuEinlesenToolStripMenuItem1"
        Me.NeuEinlesenToolStripMenuItem1.Size = New System.Drawing.Size(267, 22)
        Me.NeuEinlesenToolStripMenuItem1.Text = "N&eu einlesen"
        '
        'ToolStripMenuItem23
        '
        Me.ToolStripMenuItem23.Margin = New System.Windows.Forms.Padding(0, 1, 0, 3)
        Me.ToolStripMenuItem23.Name = "ToolStripMenuItem23"
        Me.ToolStripMenuItem23.Size = New System.Drawing.Size(264, 6)
        Me.ToolStripMenuItem23.Visible = False
        '
        'PluginK1ToolStripMenuItem
        '
        Me.PluginK1ToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 1, 0, 2)
        Me.PluginK1ToolStripMenuItem.Name = "PluginK1ToolStripMenuItem"
        Me.PluginK1ToolStripMenuItem.Size = New System.Drawing.Size(267, 22)
        Me.PluginK1ToolStripMenuItem.Text = "PluginK1"
        Me.PluginK1ToolStripMenuItem.Visible = False
        '
        'PluginK2ToolStripMenuItem
        '
        Me.PluginK2ToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 1, 0, 2)
        Me.PluginK2ToolStripMenuItem.Name = "PluginK2ToolStripMenuItem"
        Me.PluginK2ToolStripMenuItem.Size = New System.Drawing.Size(267, 22)
        Me.PluginK2ToolStripMenuItem.Text = "PluginK2"
        Me.PluginK2ToolStripMenuItem.Visible = False
        '
        'PluginK3ToolStripMenuItem
        '
        Me.PluginK3ToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 1, 0, 2)
        Me.PluginK3ToolStripMenuItem.Name = "PluginK3ToolStripMenuItem"
        Me.PluginK3ToolStripMenuItem.Size = New System.Drawing.Size(267, 22)
        Me.PluginK3ToolStripMenuItem.Text = "PluginK3"
        Me.PluginK3ToolStripMenuItem.Visible = False
        '
        'PluginK4ToolStripMenuItem
        '
        Me.PluginK4ToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 1, 0, 2)
        Me.PluginK4ToolStripMenuItem.Name = "PluginK4ToolStripMenuItem"
        Me.PluginK4ToolStripMenuItem.Size = New System.Drawing.Size(267, 22)
        Me.PluginK4ToolStripMenuItem.Text = "PluginK4"
        Me.PluginK4ToolStripMenuItem.Visible = False
        '
        'PluginK5ToolStripMenuItem
        '
        Me.PluginK5ToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 1, 0, 2)
        Me.PluginK5ToolStripMenuItem.Name = "PluginK5ToolStripMenuItem"
        Me.PluginK5ToolStripMenuItem.Size = New System.Drawing.Size(267, 22)
        Me.PluginK5ToolStripMenuItem.Text = "PluginK5"
        Me.PluginK5ToolStripMenuItem.Visible = False
        '
        'Header_Buffer_1
        '
        Me.Header_Buffer_1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Header_Buffer_1.Location = New System.Drawing.Point(10, 51)
        Me.Header_Buffer_1.Name = "Header_Buffer_1"
        Me.Header_Buffer_1.Size = New System.Drawing.Size(196, 4)
        Me.Header_Buffer_1.TabIndex = 4
        '
        'HeaderTitle1
        '
        Me.HeaderTitle1.AutoEllipsis = True
        Me.HeaderTitle1.BackColor = System.Drawing.Color.Navy
        Me.HeaderTitle1.ContextMenuStrip = Me.ContextMenuStrip2
        Me.HeaderTitle1.Dock = System.Windows.Forms.DockStyle.Top
        Me.HeaderTitle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.HeaderTitle1.ForeColor = System.Drawing.Color.White
        Me.HeaderTitle1.Location = New System.Drawing.Point(10, 31)
        Me.HeaderTitle1.Name = "HeaderTitle1"
        Me.HeaderTitle1.Padding = New System.Windows.Forms.Padding(2, 3, 2, 2)
        Me.HeaderTitle1.Size = New System.Drawing.Size(196, 20)
        Me.HeaderTitle1.TabIndex = 3
        '
        'ContextMenuStrip2
        '
        Me.ContextMenuStrip2.ImageScalingSize = New System.Drawing.Size(28, 28)
        Me.ContextMenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PfadInZwischenablageKopierenToolStripMenuItem, Me.PfadAusZwischenablageeinfügenToolStripMenuItem})
        Me.ContextMenuStrip2.Name = "ContextMenuStrip2"
        Me.ContextMenuStrip2.Size = New System.Drawing.Size(258, 55)
        '
        'PfadInZwischenablageKopierenToolStripMenuItem
        '
        Me.PfadInZwischenablageKopierenToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 2, 0, 2)
        Me.PfadInZwischenablageKopierenToolStripMenuItem.Name = "PfadInZwischenablageKopierenToolStripMenuItem"
        Me.PfadInZwischenablageKopierenToolStripMenuItem.Size = New System.Drawing.Size(257, 22)
        Me.PfadInZwischenablageKopierenToolStripMenuItem.Text = "&Pfad in Zwischenablage kopieren"
        '
        'PfadAusZwischenablageeinfügenToolStripMenuItem
        '
        Me.PfadAusZwischenablageeinfügenToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 1, 0, 2)
        Me.PfadAusZwischenablageeinfügenToolStripMenuItem.Name = "PfadAusZwischenablageeinfügenToolStripMenuItem"
        Me.PfadAusZwischenablageeinfügenToolStripMenuItem.Size = New System.Drawing.Size(257, 22)
        Me.PfadAusZwischenablageeinfügenToolStripMenuItem.Text = "Pfad aus Zwischenablage &einfügen"
        '
        'Status1
        '
        Me.Status1.AutoSize = True
        Me.Status1.ContextMenuStrip = Me.ContextMenuStrip10
        Me.Status1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Status1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status1.ForeColor = System.Drawing.Color.Black
        Me.Status1.Location = New System.Drawing.Point(10, 702)
        Me.Status1.MaximumSize = New System.Drawing.Size(0, 28)
        Me.Status1.Name = "Status1"
        Me.Status1.Padding = New System.Windows.Forms.Padding(0, 10, 0, 0)
        Me.Status1.Size = New System.Drawing.Size(0, 24)
        Me.Status1.TabIndex = 6
        '
        'ContextMenuStrip10
        '
        Me.ContextMenuStrip10.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ContextMenuStrip10.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StatusToolStripMenuItem, Me.TastenbelegungToolStripMenuItem1})
        Me.ContextMenuStrip10.Name = "ContextMenuStrip10"
        Me.ContextMenuStrip10.Size = New System.Drawing.Size(159, 55)
        '
        'StatusToolStripMenuItem
        '
        Me.StatusToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 2, 0, 2)
        Me.StatusToolStripMenuItem.Name = "StatusToolStripMenuItem"
        Me.StatusToolStripMenuItem.Size = New System.Drawing.Size(158, 22)
        Me.StatusToolStripMenuItem.Text = "&Statusleiste"
        '
        'TastenbelegungToolStripMenuItem1
        '
        Me.TastenbelegungToolStripMenuItem1.Margin = New System.Windows.Forms.Padding(0, 1, 0, 2)
        Me.TastenbelegungToolStripMenuItem1.Name = "TastenbelegungToolStripMenuItem1"
        Me.TastenbelegungToolStripMenuItem1.Size = New System.Drawing.Size(158, 22)
        Me.TastenbelegungToolStripMenuItem1.Text = "&Tastenbelegung"
        '
        'Panel14
        '
        Me.Panel14.Controls.Add(Me.nav1E)
        Me.Panel14.Controls.Add(Me.nav1D)
        Me.Panel14.Controls.Add(Me.Tab1b)
        Me.Panel14.Controls.Add(Me.Tab1)
        Me.Panel14.Controls.Add(Me.nav1C)
        Me.Panel14.Controls.Add(Me.nav1B)
        Me.Panel14.Controls.Add(Me.nav1A)
        Me.Panel14.Controls.Add(Me.nav1F)
        Me.Panel14.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel14.Location = New System.Drawing.Point(10, 9)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(196, 22)
        Me.Panel14.TabIndex = 8
        '
        'nav1E
        '
        Me.nav1E.AutoSize = True
        Me.nav1E.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nav1E.ForeColor = System.Drawing.Color.Black
        Me.nav1E.Location = New System.Drawing.Point(113, 4)
        Me.nav1E.Name = "nav1E"
        Me.nav1E.Size = New System.Drawing.Size(0, 13)
        Me.nav1E.TabIndex = 13
        '
        'nav1D
        '
        Me.nav1D.AutoSize = True
        Me.nav1D.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nav1D.ForeColor = System.Drawing.Color.Black
        Me.nav1D.Location = New System.Drawing.Point(85, 4)
        Me.nav1D.Name = "nav1D"
        Me.nav1D.Size = New System.Drawing.Size(0, 13)
        Me.nav1D.TabIndex = 12
        '
        'Tab1b
        '
        Me.Tab1b.ContextMenuStrip = Me.ContextMenuStrip4
        Me.Tab1b.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Tab1b.Location = New System.Drawing.Point(287, 2)
        Me.Tab1b.Name = "Tab1b"
        Me.Tab1b.Padding = New System.Windows.Forms.Padding(4)
        Me.Tab1b.Size = New System.Drawing.Size(50, 28)
        Me.Tab1b.TabIndex = 11
        Me.Tab1b.Text = "Tab 2"
        Me.Tab1b.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Tab1b.Visible = False
        '
        'ContextMenuStrip4
        '
        Me.ContextMenuStrip4.ImageScalingSize = New System.Drawing.Size(28, 28)
        Me.ContextMenuStrip4.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TabschließenToolStripMenuItem})
        Me.ContextMenuStrip4.Name = "ContextMenuStrip4"
        Me.ContextMenuStrip4.Size = New System.Drawing.Size(147, 30)
        '
        'TabschließenToolStripMenuItem
        '
        Me.TabschließenToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 2, 0, 2)
        Me.TabschließenToolStripMenuItem.Name = "TabschließenToolStripMenuItem"
        Me.TabschließenToolStripMenuItem.Size = New System.Drawing.Size(146, 22)
        Me.TabschließenToolStripMenuItem.Text = "Tab &schließen"
        '
        'Tab1
        '
        Me.Tab1.ContextMenuStrip = Me.ContextMenuStrip4
        Me.Tab1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Tab1.Location = New System.Drawing.Point(248, 2)
        Me.Tab1.Name = "Tab1"
        Me.Tab1.Padding = New System.Windows.Forms.Padding(4)
        Me.Tab1.Size = New System.Drawing.Size(50, 28)
        Me.Tab1.TabIndex = 10
        Me.Tab1.Text = "Tab +"
        Me.Tab1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'nav1C
        '
        Me.nav1C.AutoSize = True
        Me.nav1C.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nav1C.ForeColor = System.Drawing.Color.Black
        Me.nav1C.Location = New System.Drawing.Point(57, 4)
        Me.nav1C.Name = "nav1C"
        Me.nav1C.Size = New System.Drawing.Size(0, 13)
        Me.nav1C.TabIndex = 9
        '
        'nav1B
        '
        Me.nav1B.AutoSize = True
        Me.nav1B.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nav1B.ForeColor = System.Drawing.Color.Black
        Me.nav1B.Location = New System.Drawing.Point(28, 4)
        Me.nav1B.Name = "nav1B"
        Me.nav1B.Size = New System.Drawing.Size(0, 13)
        Me.nav1B.TabIndex = 8
        '
        'nav1A
        '
        Me.nav1A.AutoSize = True
        Me.nav1A.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nav1A.ForeColor = System.Drawing.Color.Black
        Me.nav1A.Location = New System.Drawing.Point(1, 4)
        Me.nav1A.Name = "nav1A"
        Me.nav1A.Size = New System.Drawing.Size(18, 13)
        Me.nav1A.TabIndex = 7
        Me.nav1A.Text = "C:"
        '
        'nav1F
        '
        Me.nav1F.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nav1F.ForeColor = System.Drawing.Color.Black
        Me.nav1F.Location = New System.Drawing.Point(154, 4)
        Me.nav1F.Name = "nav1F"
        Me.nav1F.Padding = New System.Windows.Forms.Padding(0, 0, 0, 10)
        Me.nav1F.Size = New System.Drawing.Size(73, 23)
        Me.nav1F.TabIndex = 6
        Me.nav1F.Text = "Weitere ⏷"
        Me.nav1F.Visible = False
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.Black
        Me.Panel5.BackgroundImage = CType(resources.GetObject("Panel5.BackgroundImage"), System.Drawing.Image)
        Me.Panel5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Panel5.Controls.Add(Me.Line8)
        Me.Panel5.Cursor = System.Windows.Forms.Cursors.SizeNS
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel5.Location = New System.Drawing.Point(0, 738)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(216, 10)
        Me.Panel5.TabIndex = 6
        Me.Panel5.Visible = False
        '
        'Line8
        '
        Me.Line8.Dock = System.Windows.Forms.DockStyle.Left
        Me.Line8.Location = New System.Drawing.Point(0, 0)
        Me.Line8.Name = "Line8"
        Me.Line8.Size = New System.Drawing.Size(1, 10)
        Me.Line8.TabIndex = 52
        '
        'Vorschau
        '
        Me.Vorschau.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Vorschau.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Vorschau.Controls.Add(Me.Line14)
        Me.Vorschau.Controls.Add(Me.Line13)
        Me.Vorschau.Controls.Add(Me.Line12)
        Me.Vorschau.Controls.Add(Me.Line11)
        Me.Vorschau.Controls.Add(Me.suchContainer)
        Me.Vorschau.Controls.Add(Me.Panel27)
        Me.Vorschau.Controls.Add(Me.Panel9)
        Me.Vorschau.Controls.Add(Me.editDescrLabel)
        Me.Vorschau.Controls.Add(Me.Label8)
        Me.Vorschau.Controls.Add(Me.Label1)
        Me.Vorschau.Dock = System.Windows.Forms.DockStyle.Top
        Me.Vorschau.Location = New System.Drawing.Point(11, 33)
        Me.Vorschau.Margin = New System.Windows.Forms.Padding(2)
        Me.Vorschau.Name = "Vorschau"
        Me.Vorschau.Size = New System.Drawing.Size(298, 364)
        Me.Vorschau.TabIndex = 9
        '
        'Line14
        '
        Me.Line14.Location = New System.Drawing.Point(10, 0)
        Me.Line14.Name = "Line14"
        Me.Line14.Size = New System.Drawing.Size(1, 9000)
        Me.Line14.TabIndex = 13
        Me.Line14.Visible = False
        '
        'Line13
        '
        Me.Line13.Location = New System.Drawing.Point(0, 0)
        Me.Line13.Name = "Line13"
        Me.Line13.Size = New System.Drawing.Size(1, 9000)
        Me.Line13.TabIndex = 12
        '
        'Line12
        '
        Me.Line12.Location = New System.Drawing.Point(0, 0)
        Me.Line12.Name = "Line12"
        Me.Line12.Size = New System.Drawing.Size(9000, 1)
        Me.Line12.TabIndex = 11
        '
        'Line11
        '
        Me.Line11.Location = New System.Drawing.Point(0, 0)
        Me.Line11.Name = "Line11"
        Me.Line11.Size = New System.Drawing.Size(9000, 1)
        Me.Line11.TabIndex = 10
        '
        'suchContainer
        '
        Me.suchContainer.BackColor = System.Drawing.Color.White
        Me.suchContainer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.suchContainer.Controls.Add(Me.LinkLabel8)
        Me.suchContainer.Controls.Add(Me.LinkLabel7)
        Me.suchContainer.Controls.Add(Me.CheckBox1)
        Me.suchContainer.Controls.Add(Me.TextBox1)
        Me.suchContainer.Controls.Add(Me.Label10)
        Me.suchContainer.Location = New System.Drawing.Point(46, 192)
        Me.suchContainer.Name = "suchContainer"
        Me.suchContainer.Size = New System.Drawing.Size(280, 90)
        Me.suchContainer.TabIndex = 6
        Me.suchContainer.Visible = False
        '
        'LinkLabel8
        '
        Me.LinkLabel8.ActiveLinkColor = System.Drawing.Color.FromArgb(CType(CType(21, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.LinkLabel8.AutoSize = True
        Me.LinkLabel8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.LinkLabel8.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkLabel8.LinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(12, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.LinkLabel8.Location = New System.Drawing.Point(63, 66)
        Me.LinkLabel8.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LinkLabel8.Name = "LinkLabel8"
        Me.LinkLabel8.Size = New System.Drawing.Size(54, 13)
        Me.LinkLabel8.TabIndex = 4
        Me.LinkLabel8.TabStop = True
        Me.LinkLabel8.Text = "Schließen"
        Me.LinkLabel8.VisitedLinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(12, Byte), Integer), CType(CType(196, Byte), Integer))
        '
        'LinkLabel7
        '
        Me.LinkLabel7.ActiveLinkColor = System.Drawing.Color.FromArgb(CType(CType(21, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.LinkLabel7.AutoSize = True
        Me.LinkLabel7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.LinkLabel7.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkLabel7.LinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(12, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.LinkLabel7.Location = New System.Drawing.Point(4, 66)
        Me.LinkLabel7.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LinkLabel7.Name = "LinkLabel7"
        Me.LinkLabel7.Size = New System.Drawing.Size(44, 13)
        Me.LinkLabel7.TabIndex = 3
        Me.LinkLabel7.TabStop = True
        Me.LinkLabel7.Text = "Suchen"
        Me.LinkLabel7.VisitedLinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(12, Byte), Integer), CType(CType(196, Byte), Integer))
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(14, 35)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(199, 17)
        Me.CheckBox1.TabIndex = 2
        Me.CheckBox1.Text = "Groß- und Kleinschreibung beachten"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(81, 9)
        Me.TextBox1.MaxLength = 256
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(183, 20)
        Me.TextBox1.TabIndex = 1
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(11, 12)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(64, 13)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "Suchbegriff:"
        '
        'Panel27
        '
        Me.Panel27.BackColor = System.Drawing.Color.Transparent
        Me.Panel27.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel27.Controls.Add(Me.Label11)
        Me.Panel27.Controls.Add(Me.Label9)
        Me.Panel27.Controls.Add(Me.sizeNotice)
        Me.Panel27.Controls.Add(Me.wavePanel)
        Me.Panel27.Controls.Add(Me.SecondMonitorSymbolDisplay)
        Me.Panel27.Controls.Add(Me.DataGridView1)
        Me.Panel27.Controls.Add(Me.RichTextBox1)
        Me.Panel27.Controls.Add(Me.PictureBox1)
        Me.Panel27.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel27.Location = New System.Drawing.Point(0, 94)
        Me.Panel27.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel27.Name = "Panel27"
        Me.Panel27.Padding = New System.Windows.Forms.Padding(8, 16, 7, 16)
        Me.Panel27.Size = New System.Drawing.Size(298, 230)
        Me.Panel27.TabIndex = 5
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label11.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label11.Location = New System.Drawing.Point(8, 117)
        Me.Label11.Name = "Label11"
        Me.Label11.Padding = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Size = New System.Drawing.Size(200, 14)
        Me.Label11.TabIndex = 11
        Me.Label11.Text = "Die Größenbeschränkung deaktivieren"
        Me.Label11.Visible = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(8, 88)
        Me.Label9.Name = "Label9"
        Me.Label9.Padding = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Size = New System.Drawing.Size(149, 14)
        Me.Label9.TabIndex = 10
        Me.Label9.Text = "Diese Datei trotzdem zeigen"
        Me.Label9.Visible = False
        '
        'sizeNotice
        '
        Me.sizeNotice.AutoSize = True
        Me.sizeNotice.BackColor = System.Drawing.Color.Transparent
        Me.sizeNotice.Cursor = System.Windows.Forms.Cursors.Default
        Me.sizeNotice.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sizeNotice.ForeColor = System.Drawing.Color.White
        Me.sizeNotice.Location = New System.Drawing.Point(8, 17)
        Me.sizeNotice.Name = "sizeNotice"
        Me.sizeNotice.Padding = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.sizeNotice.Size = New System.Drawing.Size(226, 56)
        Me.sizeNotice.TabIndex = 5
        Me.sizeNotice.Text = "Dateien, die größer als 10 MB sind, werden" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "nicht als Vorschau angezeigt. Sie können" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "diese Datei" &
    " trotzdem anzeigen oder die" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Größenbeschränkung generell deaktivieren."
        Me.sizeNotice.Visible = False
        '
        'wavePanel
        '
        Me.wavePanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.wavePanel.Image = CType(resources.GetObject("wavePanel.Image"), System.Drawing.Image)
        Me.wavePanel.Location = New System.Drawing.Point(8, 16)
        Me.wavePanel.Name = "wavePanel"
        Me.wavePanel.Size = New System.Drawing.Size(283, 198)
        Me.wavePanel.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.wavePanel.TabIndex = 7
        Me.wavePanel.TabStop = False
        Me.wavePanel.Visible = False
        '
        'SecondMonitorSymbolDisplay
        '
        Me.SecondMonitorSymbolDisplay.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SecondMonitorSymbolDisplay.Location = New System.Drawing.Point(8, 16)
        Me.SecondMonitorSymbolDisplay.Name = "SecondMonitorSymbolDisplay"
        Me.SecondMonitorSymbolDisplay.Size = New System.Drawing.Size(283, 198)
        Me.SecondMonitorSymbolDisplay.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.SecondMonitorSymbolDisplay.TabIndex = 6
        Me.SecondMonitorSymbolDisplay.TabStop = False
        '
        'DataGridView1
        '
        Me.DataGridView1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2})
        Me.DataGridView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView1.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DataGridView1.Location = New System.Drawing.Point(8, 16)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.RowHeadersWidth = 51
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView1.Size = New System.Drawing.Size(283, 198)
        Me.DataGridView1.TabIndex = 4
        Me.DataGridView1.TabStop = False
        Me.DataGridView1.Visible = False
        '
        'Column1
        '
        Me.Column1.HeaderText = "Column1"
        Me.Column1.MinimumWidth = 6
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.Width = 125
        '
        'Column2
        '
        Me.Column2.HeaderText = "Column2"
        Me.Column2.MinimumWidth = 6
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        Me.Column2.Width = 125
        '
        'RichTextBox1
        '
        Me.RichTextBox1.BackColor = System.Drawing.Color.White
        Me.RichTextBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.RichTextBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RichTextBox1.ForeColor = System.Drawing.Color.Black
        Me.RichTextBox1.HideSelection = False
        Me.RichTextBox1.Location = New System.Drawing.Point(8, 16)
        Me.RichTextBox1.Margin = New System.Windows.Forms.Padding(0)
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.ReadOnly = True
        Me.RichTextBox1.Size = New System.Drawing.Size(283, 198)
        Me.RichTextBox1.TabIndex = 1
        Me.RichTextBox1.TabStop = False
        Me.RichTextBox1.Text = ""
        Me.RichTextBox1.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox1.Location = New System.Drawing.Point(8, 16)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(283, 198)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 3
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Visible = False
        '
        'Panel9
        '
        Me.Panel9.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Panel9.Controls.Add(Me.qTaskSel1)
        Me.Panel9.Controls.Add(Me.qTaskSel0)
        Me.Panel9.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel9.Location = New System.Drawing.Point(0, 324)
        Me.Panel9.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Padding = New System.Windows.Forms.Padding(16, 10, 16, 0)
        Me.Panel9.Size = New System.Drawing.Size(298, 40)
        Me.Panel9.TabIndex = 2
        '
        'qTaskSel1
        '
        Me.qTaskSel1.AutoSize = True
        Me.qTaskSel1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.qTaskSel1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qTaskSel1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.qTaskSel1.Location = New System.Drawing.Point(163, 11)
        Me.qTaskSel1.Name = "qTaskSel1"
        Me.qTaskSel1.Size = New System.Drawing.Size(44, 14)
        Me.qTaskSel1.TabIndex = 7
        Me.qTaskSel1.Text = "Suchen"
        '
        'qTaskSel0
        '
        Me.qTaskSel0.AutoSize = True
        Me.qTaskSel0.Cursor = System.Windows.Forms.Cursors.Hand
        Me.qTaskSel0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qTaskSel0.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.qTaskSel0.Location = New System.Drawing.Point(12, 11)
        Me.qTaskSel0.Name = "qTaskSel0"
        Me.qTaskSel0.Size = New System.Drawing.Size(143, 14)
        Me.qTaskSel0.TabIndex = 6
        Me.qTaskSel0.Text = "In Zwischenablage kopieren"
        '
        'editDescrLabel
        '
        Me.editDescrLabel.AutoSize = True
        Me.editDescrLabel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.editDescrLabel.Dock = System.Windows.Forms.DockStyle.Top
        Me.editDescrLabel.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.editDescrLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.editDescrLabel.Location = New System.Drawing.Point(0, 68)
        Me.editDescrLabel.Name = "editDescrLabel"
        Me.editDescrLabel.Padding = New System.Windows.Forms.Padding(12, 0, 0, 12)
        Me.editDescrLabel.Size = New System.Drawing.Size(140, 26)
        Me.editDescrLabel.TabIndex = 9
        Me.editDescrLabel.Text = "Beschreibung bearbeiten"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label8.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(0, 50)
        Me.Label8.Name = "Label8"
        Me.Label8.Padding = New System.Windows.Forms.Padding(12, 0, 0, 4)
        Me.Label8.Size = New System.Drawing.Size(43, 18)
        Me.Label8.TabIndex = 8
        Me.Label8.Text = "#Info"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label1.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Padding = New System.Windows.Forms.Padding(9, 14, 0, 12)
        Me.Label1.Size = New System.Drawing.Size(202, 50)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "Nichts ausgewählt"
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1
        '
        'Nav
        '
        Me.Nav.BackColor = System.Drawing.SystemColors.Control
        Me.Nav.ContextMenuStrip = Me.ContextMenuStrip10
        Me.Nav.Controls.Add(Me.windowPanel)
        Me.Nav.Controls.Add(Me.showMenuBar)
        Me.Nav.Controls.Add(Me.Panel4)
        Me.Nav.Controls.Add(Me.Label4)
        Me.Nav.Dock = System.Windows.Forms.DockStyle.Top
        Me.Nav.Location = New System.Drawing.Point(0, 67)
        Me.Nav.Margin = New System.Windows.Forms.Padding(2)
        Me.Nav.Name = "Nav"
        Me.Nav.Size = New System.Drawing.Size(1455, 43)
        Me.Nav.TabIndex = 17
        '
        'windowPanel
        '
        Me.windowPanel.BackColor = System.Drawing.Color.Transparent
        Me.windowPanel.Controls.Add(Me.PictureBox4)
        Me.windowPanel.Controls.Add(Me.PictureBox7)
        Me.windowPanel.Controls.Add(Me.PictureBox6)
        Me.windowPanel.Location = New System.Drawing.Point(1328, 10)
        Me.windowPanel.Name = "windowPanel"
        Me.windowPanel.Size = New System.Drawing.Size(80, 18)
        Me.windowPanel.TabIndex = 60
        Me.windowPanel.Visible = False
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(57, 1)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(18, 16)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox4.TabIndex = 2
        Me.PictureBox4.TabStop = False
        '
        'PictureBox7
        '
        Me.PictureBox7.AccessibleDescription = "Maximieren"
        Me.PictureBox7.Image = CType(resources.GetObject("PictureBox7.Image"), System.Drawing.Image)
        Me.PictureBox7.Location = New System.Drawing.Point(27, 1)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(18, 16)
        Me.PictureBox7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox7.TabIndex = 1
        Me.PictureBox7.TabStop = False
        '
        'PictureBox6
        '
        Me.PictureBox6.AccessibleDescription = "Minimieren"
        Me.PictureBox6.Image = CType(resources.GetObject("PictureBox6.Image"), System.Drawing.Image)
        Me.PictureBox6.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(18, 16)
        Me.PictureBox6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox6.TabIndex = 0
        Me.PictureBox6.TabStop = False
        '
        'showMenuBar
        '
        Me.showMenuBar.Dock = System.Windows.Forms.DockStyle.Left
        Me.showMenuBar.Location = New System.Drawing.Point(1, 0)
        Me.showMenuBar.Name = "showMenuBar"
        Me.showMenuBar.Size = New System.Drawing.Size(12, 43)
        Me.showMenuBar.TabIndex = 61
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.monitorOffField)
        Me.Panel4.Controls.Add(Me.Jahreszahl)
        Me.Panel4.Controls.Add(Me.ToolStrip1)
        Me.Panel4.Location = New System.Drawing.Point(6, -1)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(10000, 43)
        Me.Panel4.TabIndex = 19
        '
        'monitorOffField
        '
        Me.monitorOffField.BackColor = System.Drawing.Color.Transparent
        Me.monitorOffField.Location = New System.Drawing.Point(1296, 0)
        Me.monitorOffField.Name = "monitorOffField"
        Me.monitorOffField.Size = New System.Drawing.Size(32, 8)
        Me.monitorOffField.TabIndex = 68
        Me.monitorOffField.TabStop = False
        Me.monitorOffField.Visible = False
        '
        'Jahreszahl
        '
        Me.Jahreszahl.AutoSize = True
        Me.Jahreszahl.ContextMenuStrip = Me.ContextMenuStrip9
        Me.Jahreszahl.Font = New System.Drawing.Font("Segoe UI", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Jahreszahl.ForeColor = System.Drawing.Color.Gray
        Me.Jahreszahl.Location = New System.Drawing.Point(1300, 2)
        Me.Jahreszahl.Name = "Jahreszahl"
        Me.Jahreszahl.Size = New System.Drawing.Size(85, 40)
        Me.Jahreszahl.TabIndex = 66
        Me.Jahreszahl.Text = "2025"
        Me.Jahreszahl.Visible = False
        '
        'ContextMenuStrip9
        '
        Me.ContextMenuStrip9.ImageScalingSize = New System.Drawing.Size(28, 28)
        Me.ContextMenuStrip9.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AusblendenToolStripMenuItem})
        Me.ContextMenuStrip9.Name = "ContextMenuStrip9"
        Me.ContextMenuStrip9.Size = New System.Drawing.Size(138, 30)
        '
        'AusblendenToolStripMenuItem
        '
        Me.AusblendenToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 2, 0, 2)
        Me.AusblendenToolStripMenuItem.Name = "AusblendenToolStripMenuItem"
        Me.AusblendenToolStripMenuItem.Size = New System.Drawing.Size(137, 22)
        Me.AusblendenToolStripMenuItem.Text = "&Ausblenden"
        '
        'Label4
        '
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(0, 0)
        Me.Label4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(1, 43)
        Me.Label4.TabIndex = 17
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'rightContainer
        '
        Me.rightContainer.BackColor = System.Drawing.Color.Black
        Me.rightContainer.Controls.Add(Me.PictureBox11)
        Me.rightContainer.Controls.Add(Me.Line5)
        Me.rightContainer.Controls.Add(Me.Panel11)
        Me.rightContainer.Controls.Add(Me.Vorschau)
        Me.rightContainer.Controls.Add(Me.Panel2)
        Me.rightContainer.Controls.Add(Me.Panel12)
        Me.rightContainer.Dock = System.Windows.Forms.DockStyle.Right
        Me.rightContainer.Location = New System.Drawing.Point(1131, 111)
        Me.rightContainer.Name = "rightContainer"
    End Sub
End Class
