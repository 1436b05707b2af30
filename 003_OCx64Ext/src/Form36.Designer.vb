Partial Class Form36
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form36))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.pathDisplay = New System.Windows.Forms.Label()
        Me.LinkLabel5 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel4 = New System.Windows.Forms.LinkLabel()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Lupe = New System.Windows.Forms.PictureBox()
        Me.heightReduced = New System.Windows.Forms.Panel()
        Me.heightFull = New System.Windows.Forms.Panel()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.indexPanel = New System.Windows.Forms.Panel()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.CheckBox5 = New System.Windows.Forms.CheckBox()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.LinkLabel3 = New System.Windows.Forms.LinkLabel()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.HilfeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UmbenennenToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.BetrachtenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BearbeitenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.KopierenToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.LöschenToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.DateinameToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GrößeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TypToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ZuletztGeändertToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BeschreibungToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader8 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader9 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader10 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ÖffnenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ÖffnenmitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.VerknüpfungAufDemDesktopErstellenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AnwendungAlsLesezeichenSpeichernToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.KopierenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LöschenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UmbenennenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Button3 = New System.Windows.Forms.Button()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.searchBackground = New System.Windows.Forms.PictureBox()
        Me.infoPanel = New System.Windows.Forms.Panel()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer4 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer5 = New System.Windows.Forms.Timer(Me.components)
        Me.cacheField = New System.Windows.Forms.RichTextBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.appMeasure = New System.Windows.Forms.Label()
        Me.Line1 = New System.Windows.Forms.Panel()
        Me.Line2 = New System.Windows.Forms.Panel()
        Me.Line3 = New System.Windows.Forms.Panel()
        Me.Line4 = New System.Windows.Forms.Panel()
        Me.applist0 = New System.Windows.Forms.PictureBox()
        Me.dekorPanelBottom2 = New System.Windows.Forms.Panel()
        Me.dekorPanelBottom = New System.Windows.Forms.Panel()
        Me.Panel1.SuspendLayout()
        CType(Me.Lupe, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.indexPanel.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.searchBackground, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.infoPanel.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.applist0, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.pathDisplay)
        Me.Panel1.Controls.Add(Me.LinkLabel5)
        Me.Panel1.Controls.Add(Me.LinkLabel4)
        Me.Panel1.Controls.Add(Me.Label15)
        Me.Panel1.Controls.Add(Me.Lupe)
        Me.Panel1.Controls.Add(Me.heightReduced)
        Me.Panel1.Controls.Add(Me.heightFull)
        Me.Panel1.Controls.Add(Me.Label13)
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.CheckBox2)
        Me.Panel1.Controls.Add(Me.Button2)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.TextBox4)
        Me.Panel1.Controls.Add(Me.TextBox3)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.ComboBox2)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Controls.Add(Me.LinkLabel2)
        Me.Panel1.Controls.Add(Me.LinkLabel1)
        Me.Panel1.Controls.Add(Me.ComboBox1)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.CheckBox1)
        Me.Panel1.Controls.Add(Me.TextBox2)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.TextBox1)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.indexPanel)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(914, 170)
        Me.Panel1.TabIndex = 0
        '
        'pathDisplay
        '
        Me.pathDisplay.AutoEllipsis = True
        Me.pathDisplay.AutoSize = True
        Me.pathDisplay.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.pathDisplay.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pathDisplay.ForeColor = System.Drawing.Color.White
        Me.pathDisplay.Location = New System.Drawing.Point(282, 140)
        Me.pathDisplay.MaximumSize = New System.Drawing.Size(234, 33)
        Me.pathDisplay.Name = "pathDisplay"
        Me.pathDisplay.Padding = New System.Windows.Forms.Padding(1)
        Me.pathDisplay.Size = New System.Drawing.Size(18, 17)
        Me.pathDisplay.TabIndex = 31
        Me.pathDisplay.Text = "#"
        Me.pathDisplay.Visible = False
        '
        'LinkLabel5
        '
        Me.LinkLabel5.ActiveLinkColor = System.Drawing.Color.FromArgb(CType(CType(21, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.LinkLabel5.AutoSize = True
        Me.LinkLabel5.LinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(12, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.LinkLabel5.Location = New System.Drawing.Point(357, 118)
        Me.LinkLabel5.Name = "LinkLabel5"
        Me.LinkLabel5.Size = New System.Drawing.Size(40, 13)
        Me.LinkLabel5.TabIndex = 8
        Me.LinkLabel5.TabStop = True
        Me.LinkLabel5.Text = "Cloud1"
        Me.LinkLabel5.Visible = False
        Me.LinkLabel5.VisitedLinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(12, Byte), Integer), CType(CType(196, Byte), Integer))
        '
        'LinkLabel4
        '
        Me.LinkLabel4.ActiveLinkColor = System.Drawing.Color.FromArgb(CType(CType(21, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.LinkLabel4.AutoSize = True
        Me.LinkLabel4.LinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(12, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.LinkLabel4.Location = New System.Drawing.Point(357, 99)
        Me.LinkLabel4.Name = "LinkLabel4"
        Me.LinkLabel4.Size = New System.Drawing.Size(52, 13)
        Me.LinkLabel4.TabIndex = 7
        Me.LinkLabel4.TabStop = True
        Me.LinkLabel4.Text = "OneDrive"
        Me.LinkLabel4.Visible = False
        Me.LinkLabel4.VisitedLinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(12, Byte), Integer), CType(CType(196, Byte), Integer))
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.SystemColors.ButtonShadow
        Me.Label15.Location = New System.Drawing.Point(291, 10)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(140, 34)
        Me.Label15.TabIndex = 27
        Me.Label15.Text = "Suchen mit Indexierung"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Lupe
        '
        Me.Lupe.Image = CType(resources.GetObject("Lupe.Image"), System.Drawing.Image)
        Me.Lupe.Location = New System.Drawing.Point(752, 9)
        Me.Lupe.Name = "Lupe"
        Me.Lupe.Size = New System.Drawing.Size(64, 64)
        Me.Lupe.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Lupe.TabIndex = 26
        Me.Lupe.TabStop = False
        Me.Lupe.Visible = False
        '
        'heightReduced
        '
        Me.heightReduced.Location = New System.Drawing.Point(889, 0)
        Me.heightReduced.Name = "heightReduced"
        Me.heightReduced.Size = New System.Drawing.Size(25, 53)
        Me.heightReduced.TabIndex = 24
        Me.heightReduced.Visible = False
        '
        'heightFull
        '
        Me.heightFull.Location = New System.Drawing.Point(865, 0)
        Me.heightFull.Name = "heightFull"
        Me.heightFull.Size = New System.Drawing.Size(25, 170)
        Me.heightFull.TabIndex = 23
        Me.heightFull.Visible = False
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.SystemColors.ButtonShadow
        Me.Label13.Location = New System.Drawing.Point(437, 10)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(103, 34)
        Me.Label13.TabIndex = 22
        Me.Label13.Text = "Anwendungen"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.SystemColors.ButtonShadow
        Me.Label12.Location = New System.Drawing.Point(10, 11)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(82, 34)
        Me.Label12.TabIndex = 21
        Me.Label12.Text = "Zurück"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label12.Visible = False
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.SystemColors.ButtonShadow
        Me.Label11.Location = New System.Drawing.Point(12, 9)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(82, 34)
        Me.Label11.TabIndex = 20
        Me.Label11.Text = "Abbrechen"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label11.Visible = False
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.ForeColor = System.Drawing.Color.Black
        Me.CheckBox2.Location = New System.Drawing.Point(524, 140)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(177, 17)
        Me.CheckBox2.TabIndex = 12
        Me.CheckBox2.Text = "&Versteckte Dateien einbeziehen"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(731, 131)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(92, 26)
        Me.Button2.TabIndex = 13
        Me.Button2.Text = "Suche starten"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(678, 104)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(21, 13)
        Me.Label9.TabIndex = 18
        Me.Label9.Text = "KB"
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(629, 101)
        Me.TextBox4.MaxLength = 8
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(44, 20)
        Me.TextBox4.TabIndex = 11
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(566, 101)
        Me.TextBox3.MaxLength = 8
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(44, 20)
        Me.TextBox3.TabIndex = 10
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(521, 104)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(39, 13)
        Me.Label7.TabIndex = 14
        Me.Label7.Text = "Größe:"
        '
        'ComboBox2
        '
        Me.ComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Location = New System.Drawing.Point(524, 72)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(149, 21)
        Me.ComboBox2.TabIndex = 9
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(521, 57)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(87, 13)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "Zuletzt geändert:"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(437, 71)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(64, 22)
        Me.Button1.TabIndex = 4
        Me.Button1.Text = "Pfad..."
        Me.Button1.UseVisualStyleBackColor = True
        '
        'LinkLabel2
        '
        Me.LinkLabel2.ActiveLinkColor = System.Drawing.Color.FromArgb(CType(CType(21, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.LinkLabel2.AutoSize = True
        Me.LinkLabel2.LinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(12, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.LinkLabel2.Location = New System.Drawing.Point(279, 118)
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.Size = New System.Drawing.Size(62, 13)
        Me.LinkLabel2.TabIndex = 6
        Me.LinkLabel2.TabStop = True
        Me.LinkLabel2.Text = "Dokumente"
        Me.LinkLabel2.VisitedLinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(12, Byte), Integer), CType(CType(196, Byte), Integer))
        '
        'LinkLabel1
        '
        Me.LinkLabel1.ActiveLinkColor = System.Drawing.Color.FromArgb(CType(CType(21, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.LinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(12, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.LinkLabel1.Location = New System.Drawing.Point(279, 99)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(47, 13)
        Me.LinkLabel1.TabIndex = 5
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Desktop"
        Me.LinkLabel1.VisitedLinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(12, Byte), Integer), CType(CType(196, Byte), Integer))
        '
        'ComboBox1
        '
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(282, 72)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(149, 21)
        Me.ComboBox1.TabIndex = 3
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(279, 57)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(58, 13)
        Me.Label5.TabIndex = 7
        Me.Label5.Text = "Suchen in:"
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(10, 140)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(199, 17)
        Me.CheckBox1.TabIndex = 2
        Me.CheckBox1.Text = "&Groß- und Kleinschreibung beachten"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(10, 114)
        Me.TextBox2.MaxLength = 256
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(241, 20)
        Me.TextBox2.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(8, 98)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(169, 13)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "Text innerhalb der Datei (optional):"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(10, 73)
        Me.TextBox1.MaxLength = 256
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(241, 20)
        Me.TextBox1.TabIndex = 0
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(8, 57)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(204, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Dateiname enthält (z. B. ""Urlaub"", ""*.txt""):"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.ButtonShadow
        Me.Label2.Location = New System.Drawing.Point(127, 10)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(158, 34)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Suchen in Beschreibungen"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.ButtonShadow
        Me.Label1.Location = New System.Drawing.Point(10, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(111, 34)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Normale Suche"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(614, 104)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(12, 13)
        Me.Label8.TabIndex = 15
        Me.Label8.Text = "–"
        '
        'indexPanel
        '
        Me.indexPanel.Controls.Add(Me.Label17)
        Me.indexPanel.Controls.Add(Me.CheckBox5)
        Me.indexPanel.Controls.Add(Me.CheckBox4)
        Me.indexPanel.Controls.Add(Me.CheckBox3)
        Me.indexPanel.Controls.Add(Me.LinkLabel3)
        Me.indexPanel.Controls.Add(Me.ProgressBar1)
        Me.indexPanel.Controls.Add(Me.TextBox5)
        Me.indexPanel.Controls.Add(Me.Label16)
        Me.indexPanel.Location = New System.Drawing.Point(8, 55)
        Me.indexPanel.Name = "indexPanel"
        Me.indexPanel.Size = New System.Drawing.Size(814, 102)
        Me.indexPanel.TabIndex = 28
        Me.indexPanel.Visible = False
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.ForeColor = System.Drawing.Color.Black
        Me.Label17.Location = New System.Drawing.Point(0, 73)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(574, 13)
        Me.Label17.TabIndex = 8
        Me.Label17.Text = "Der Suchindex wird einmal täglich aktualisiert. Klicken Sie auf ""Index jetzt akt" &
    "ualisieren"", um ihn manuell zu aktualisieren."
        '
        'CheckBox5
        '
        Me.CheckBox5.AutoSize = True
        Me.CheckBox5.ForeColor = System.Drawing.Color.Black
        Me.CheckBox5.Location = New System.Drawing.Point(261, 44)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(177, 17)
        Me.CheckBox5.TabIndex = 7
        Me.CheckBox5.Text = "&Versteckte Dateien einbeziehen"
        Me.CheckBox5.UseVisualStyleBackColor = True
        '
        'CheckBox4
        '
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.ForeColor = System.Drawing.Color.Black
        Me.CheckBox4.Location = New System.Drawing.Point(531, 20)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(196, 17)
        Me.CheckBox4.TabIndex = 6
        Me.CheckBox4.Text = "Auch &Ordnernamen berücksichtigen"
        Me.CheckBox4.UseVisualStyleBackColor = True
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.ForeColor = System.Drawing.Color.Black
        Me.CheckBox3.Location = New System.Drawing.Point(261, 20)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(262, 17)
        Me.CheckBox3.TabIndex = 5
        Me.CheckBox3.Text = "&Name beginnt mit der eingegebenen Zeichenfolge"
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'LinkLabel3
        '
        Me.LinkLabel3.ActiveLinkColor = System.Drawing.Color.FromArgb(CType(CType(21, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.LinkLabel3.AutoSize = True
        Me.LinkLabel3.LinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(12, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.LinkLabel3.Location = New System.Drawing.Point(-1, 45)
        Me.LinkLabel3.Name = "LinkLabel3"
        Me.LinkLabel3.Size = New System.Drawing.Size(117, 13)
        Me.LinkLabel3.TabIndex = 4
        Me.LinkLabel3.TabStop = True
        Me.LinkLabel3.Text = "Index jetzt aktualisieren"
        Me.LinkLabel3.VisitedLinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(12, Byte), Integer), CType(CType(196, Byte), Integer))
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(2, 71)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(725, 16)
        Me.ProgressBar1.TabIndex = 5
        Me.ProgressBar1.Visible = False
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(2, 18)
        Me.TextBox5.MaxLength = 256
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(241, 20)
        Me.TextBox5.TabIndex = 3
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.Location = New System.Drawing.Point(0, 2)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(223, 13)
        Me.Label16.TabIndex = 4
        Me.Label16.Text = "Tippen Sie mindestens einen Buchstaben ein:"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.MenuStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem2})
        Me.MenuStrip1.Location = New System.Drawing.Point(-500, -500)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Padding = New System.Windows.Forms.Padding(4, 2, 0, 2)
        Me.MenuStrip1.Size = New System.Drawing.Size(202, 24)
        Me.MenuStrip1.TabIndex = 2
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HilfeToolStripMenuItem, Me.UmbenennenToolStripMenuItem1, Me.BetrachtenToolStripMenuItem, Me.BearbeitenToolStripMenuItem, Me.KopierenToolStripMenuItem1, Me.LöschenToolStripMenuItem1, Me.DateinameToolStripMenuItem, Me.GrößeToolStripMenuItem, Me.TypToolStripMenuItem, Me.ZuletztGeändertToolStripMenuItem, Me.BeschreibungToolStripMenuItem})
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(22, 20)
        Me.ToolStripMenuItem2.Text = " "
        Me.ToolStripMenuItem2.Visible = False
        '
        'HilfeToolStripMenuItem
        '
        Me.HilfeToolStripMenuItem.Name = "HilfeToolStripMenuItem"
        Me.HilfeToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F1
        Me.HilfeToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.HilfeToolStripMenuItem.Text = "Hilfe"
        '
        'UmbenennenToolStripMenuItem1
        '
        Me.UmbenennenToolStripMenuItem1.Name = "UmbenennenToolStripMenuItem1"
        Me.UmbenennenToolStripMenuItem1.ShortcutKeys = System.Windows.Forms.Keys.F2
        Me.UmbenennenToolStripMenuItem1.Size = New System.Drawing.Size(208, 22)
        Me.UmbenennenToolStripMenuItem1.Text = "Umbenennen"
        '
        'BetrachtenToolStripMenuItem
        '
        Me.BetrachtenToolStripMenuItem.Name = "BetrachtenToolStripMenuItem"
        Me.BetrachtenToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F3
        Me.BetrachtenToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.BetrachtenToolStripMenuItem.Text = "Betrachten"
        '
        'BearbeitenToolStripMenuItem
        '
        Me.BearbeitenToolStripMenuItem.Name = "BearbeitenToolStripMenuItem"
        Me.BearbeitenToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F4
        Me.BearbeitenToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.BearbeitenToolStripMenuItem.Text = "Bearbeiten"
        '
        'KopierenToolStripMenuItem1
        '
        Me.KopierenToolStripMenuItem1.Name = "KopierenToolStripMenuItem1"
        Me.KopierenToolStripMenuItem1.ShortcutKeys = System.Windows.Forms.Keys.F5
        Me.KopierenToolStripMenuItem1.Size = New System.Drawing.Size(208, 22)
        Me.KopierenToolStripMenuItem1.Text = "Kopieren"
        '
        'LöschenToolStripMenuItem1
        '
        Me.LöschenToolStripMenuItem1.Name = "LöschenToolStripMenuItem1"
        Me.LöschenToolStripMenuItem1.ShortcutKeys = System.Windows.Forms.Keys.F8
        Me.LöschenToolStripMenuItem1.Size = New System.Drawing.Size(208, 22)
        Me.LöschenToolStripMenuItem1.Text = "Löschen"
        '
        'DateinameToolStripMenuItem
        '
        Me.DateinameToolStripMenuItem.Name = "DateinameToolStripMenuItem"
        Me.DateinameToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F3), System.Windows.Forms.Keys)
        Me.DateinameToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.DateinameToolStripMenuItem.Text = "Dateiname"
        '
        'GrößeToolStripMenuItem
        '
        Me.GrößeToolStripMenuItem.Name = "GrößeToolStripMenuItem"
        Me.GrößeToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F4), System.Windows.Forms.Keys)
        Me.GrößeToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.GrößeToolStripMenuItem.Text = "Größe"
        '
        'TypToolStripMenuItem
        '
        Me.TypToolStripMenuItem.Name = "TypToolStripMenuItem"
        Me.TypToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F5), System.Windows.Forms.Keys)
        Me.TypToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.TypToolStripMenuItem.Text = "Typ"
        '
        'ZuletztGeändertToolStripMenuItem
        '
        Me.ZuletztGeändertToolStripMenuItem.Name = "ZuletztGeändertToolStripMenuItem"
        Me.ZuletztGeändertToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F6), System.Windows.Forms.Keys)
        Me.ZuletztGeändertToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.ZuletztGeändertToolStripMenuItem.Text = "Zuletzt geändert"
        '
        'BeschreibungToolStripMenuItem
        '
        Me.BeschreibungToolStripMenuItem.Name = "BeschreibungToolStripMenuItem"
        Me.BeschreibungToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F7), System.Windows.Forms.Keys)
        Me.BeschreibungToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.BeschreibungToolStripMenuItem.Text = "Beschreibung"
        '
        'ListView1
        '
        Me.ListView1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader8, Me.ColumnHeader9, Me.ColumnHeader10, Me.ColumnHeader6})
        Me.ListView1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.ListView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListView1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListView1.ForeColor = System.Drawing.Color.Black
        Me.ListView1.HideSelection = False
        Me.ListView1.Location = New System.Drawing.Point(9, 1)
        Me.ListView1.MultiSelect = False
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(896, 329)
        Me.ListView1.SmallImageList = Me.ImageList1
        Me.ListView1.TabIndex = 3
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.Details
        Me.ListView1.Visible = False
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Dateiname"
        Me.ColumnHeader1.Width = 240
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Ordner"
        Me.ColumnHeader2.Width = 210
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Größe"
        Me.ColumnHeader3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader3.Width = 130
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Typ"
        Me.ColumnHeader4.Width = 130
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Zuletzt geändert"
        Me.ColumnHeader5.Width = 130
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "Beschreibung"
        Me.ColumnHeader8.Width = 0
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = ""
        Me.ColumnHeader9.Width = 0
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Text = ""
        Me.ColumnHeader10.Width = 0
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = ""
        Me.ColumnHeader6.Width = 0
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ÖffnenToolStripMenuItem, Me.ÖffnenmitToolStripMenuItem, Me.ToolStripSeparator1, Me.VerknüpfungAufDemDesktopErstellenToolStripMenuItem, Me.AnwendungAlsLesezeichenSpeichernToolStripMenuItem, Me.KopierenToolStripMenuItem, Me.LöschenToolStripMenuItem, Me.UmbenennenToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(283, 188)
        '
        'ÖffnenToolStripMenuItem
        '
        Me.ÖffnenToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 2, 0, 2)
        Me.ÖffnenToolStripMenuItem.Name = "ÖffnenToolStripMenuItem"
        Me.ÖffnenToolStripMenuItem.Size = New System.Drawing.Size(282, 22)
        Me.ÖffnenToolStripMenuItem.Text = "Ö&ffnen"
        '
        'ÖffnenmitToolStripMenuItem
        '
        Me.ÖffnenmitToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 1, 0, 2)
        Me.ÖffnenmitToolStripMenuItem.Name = "ÖffnenmitToolStripMenuItem"
        Me.ÖffnenmitToolStripMenuItem.Size = New System.Drawing.Size(282, 22)
        Me.ÖffnenmitToolStripMenuItem.Text = "Öffnen &mit..."
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Margin = New System.Windows.Forms.Padding(0, 1, 0, 3)
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(279, 6)
        '
        'VerknüpfungAufDemDesktopErstellenToolStripMenuItem
        '
        Me.VerknüpfungAufDemDesktopErstellenToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 1, 0, 2)
        Me.VerknüpfungAufDemDesktopErstellenToolStripMenuItem.Name = "VerknüpfungAufDemDesktopErstellenToolStripMenuItem"
        Me.VerknüpfungAufDemDesktopErstellenToolStripMenuItem.Size = New System.Drawing.Size(282, 22)
        Me.VerknüpfungAufDemDesktopErstellenToolStripMenuItem.Text = "&Verknüpfung auf dem Desktop erstellen"
        Me.VerknüpfungAufDemDesktopErstellenToolStripMenuItem.Visible = False
        '
        'AnwendungAlsLesezeichenSpeichernToolStripMenuItem
        '
        Me.AnwendungAlsLesezeichenSpeichernToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 1, 0, 2)
        Me.AnwendungAlsLesezeichenSpeichernToolStripMenuItem.Name = "AnwendungAlsLesezeichenSpeichernToolStripMenuItem"
        Me.AnwendungAlsLesezeichenSpeichernToolStripMenuItem.Size = New System.Drawing.Size(282, 22)
        Me.AnwendungAlsLesezeichenSpeichernToolStripMenuItem.Text = "&Anwendung als Lesezeichen speichern"
        Me.AnwendungAlsLesezeichenSpeichernToolStripMenuItem.Visible = False
        '
        'KopierenToolStripMenuItem
        '
        Me.KopierenToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 1, 0, 2)
        Me.KopierenToolStripMenuItem.Name = "KopierenToolStripMenuItem"
        Me.KopierenToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.KopierenToolStripMenuItem.ShowShortcutKeys = False
        Me.KopierenToolStripMenuItem.Size = New System.Drawing.Size(282, 22)
        Me.KopierenToolStripMenuItem.Text = "&Kopieren..."
        '
        'LöschenToolStripMenuItem
        '
        Me.LöschenToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 1, 0, 2)
        Me.LöschenToolStripMenuItem.Name = "LöschenToolStripMenuItem"
        Me.LöschenToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.Delete
        Me.LöschenToolStripMenuItem.Size = New System.Drawing.Size(282, 22)
        Me.LöschenToolStripMenuItem.Text = "&Löschen..."
        '
        'UmbenennenToolStripMenuItem
        '
        Me.UmbenennenToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.UmbenennenToolStripMenuItem.Name = "UmbenennenToolStripMenuItem"
        Me.UmbenennenToolStripMenuItem.Size = New System.Drawing.Size(282, 22)
        Me.UmbenennenToolStripMenuItem.Text = "&Umbenennen..."
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'Button3
        '
        Me.Button3.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button3.Location = New System.Drawing.Point(-1000, -1000)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(54, 23)
        Me.Button3.TabIndex = 4
        Me.Button3.TabStop = False
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Timer1
        '
        Me.Timer1.Interval = 5000
        '
        'Timer2
        '
        Me.Timer2.Interval = 1
        '
        'searchBackground
        '
        Me.searchBackground.Dock = System.Windows.Forms.DockStyle.Fill
        Me.searchBackground.Location = New System.Drawing.Point(9, 1)
        Me.searchBackground.Margin = New System.Windows.Forms.Padding(0)
        Me.searchBackground.Name = "searchBackground"
        Me.searchBackground.Padding = New System.Windows.Forms.Padding(1)
        Me.searchBackground.Size = New System.Drawing.Size(896, 329)
        Me.searchBackground.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.searchBackground.TabIndex = 6
        Me.searchBackground.TabStop = False
        '
        'infoPanel
        '
        Me.infoPanel.BackColor = System.Drawing.SystemColors.Info
        Me.infoPanel.Controls.Add(Me.Label14)
        Me.infoPanel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.infoPanel.Location = New System.Drawing.Point(9, 330)
        Me.infoPanel.Name = "infoPanel"
        Me.infoPanel.Size = New System.Drawing.Size(896, 24)
        Me.infoPanel.TabIndex = 7
        Me.infoPanel.Visible = False
        '
        'Label14
        '
        Me.Label14.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label14.Location = New System.Drawing.Point(0, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.Label14.Size = New System.Drawing.Size(896, 24)
        Me.Label14.TabIndex = 0
        Me.Label14.Text = "Tippen Sie den Anfangsbuchstaben einer gesuchten Anwendung ein, um sie schneller " &
    "zu finden."
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Timer3
        '
        Me.Timer3.Interval = 20000
        '
        'Timer4
        '
        Me.Timer4.Interval = 1000
        '
        'Timer5
        '
        Me.Timer5.Interval = 750
        '
        'cacheField
        '
        Me.cacheField.Location = New System.Drawing.Point(500, 250)
        Me.cacheField.Name = "cacheField"
        Me.cacheField.Size = New System.Drawing.Size(100, 96)
        Me.cacheField.TabIndex = 8
        Me.cacheField.Text = ""
        Me.cacheField.Visible = False
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.appMeasure)
        Me.Panel2.Controls.Add(Me.Line1)
        Me.Panel2.Controls.Add(Me.ListView1)
        Me.Panel2.Controls.Add(Me.searchBackground)
        Me.Panel2.Controls.Add(Me.infoPanel)
        Me.Panel2.Controls.Add(Me.Line2)
        Me.Panel2.Controls.Add(Me.Line3)
        Me.Panel2.Controls.Add(Me.Line4)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 170)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Padding = New System.Windows.Forms.Padding(1)
        Me.Panel2.Size = New System.Drawing.Size(914, 365)
        Me.Panel2.TabIndex = 12
        '
        'appMeasure
        '
        Me.appMeasure.AutoSize = True
        Me.appMeasure.Location = New System.Drawing.Point(17, 9)
        Me.appMeasure.Name = "appMeasure"
        Me.appMeasure.Size = New System.Drawing.Size(0, 13)
        Me.appMeasure.TabIndex = 8
        Me.appMeasure.Visible = False
        '
        'Line1
        '
        Me.Line1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Line1.Location = New System.Drawing.Point(9, 1)
        Me.Line1.Name = "Line1"
        Me.Line1.Size = New System.Drawing.Size(896, 8)
        Me.Line1.TabIndex = 0
        '
        'Line2
        '
        Me.Line2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Line2.Location = New System.Drawing.Point(9, 354)
        Me.Line2.Name = "Line2"
        Me.Line2.Size = New System.Drawing.Size(896, 10)
        Me.Line2.TabIndex = 2
        '
        'Line3
        '
        Me.Line3.Dock = System.Windows.Forms.DockStyle.Left
        Me.Line3.Location = New System.Drawing.Point(1, 1)
        Me.Line3.Name = "Line3"
        Me.Line3.Size = New System.Drawing.Size(8, 363)
        Me.Line3.TabIndex = 1
        '
        'Line4
        '
        Me.Line4.Dock = System.Windows.Forms.DockStyle.Right
        Me.Line4.Location = New System.Drawing.Point(905, 1)
        Me.Line4.Name = "Line4"
        Me.Line4.Size = New System.Drawing.Size(8, 363)
        Me.Line4.TabIndex = 3
        '
        'applist0
        '
        Me.applist0.Image = CType(resources.GetObject("applist0.Image"), System.Drawing.Image)
        Me.applist0.Location = New System.Drawing.Point(-500, -500)
        Me.applist0.Name = "applist0"
        Me.applist0.Size = New System.Drawing.Size(100, 50)
        Me.applist0.TabIndex = 13
        Me.applist0.TabStop = False
        Me.applist0.Visible = False
        '
        'dekorPanelBottom2
        '
        Me.dekorPanelBottom2.BackColor = System.Drawing.Color.Black
        Me.dekorPanelBottom2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.dekorPanelBottom2.Location = New System.Drawing.Point(0, 535)
        Me.dekorPanelBottom2.Name = "dekorPanelBottom2"
        Me.dekorPanelBottom2.Padding = New System.Windows.Forms.Padding(1, 2, 1, 0)
        Me.dekorPanelBottom2.Size = New System.Drawing.Size(914, 3)
        Me.dekorPanelBottom2.TabIndex = 55
        '
        'dekorPanelBottom
        '
        Me.dekorPanelBottom.BackColor = System.Drawing.Color.DimGray
        Me.dekorPanelBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.dekorPanelBottom.Location = New System.Drawing.Point(0, 538)
        Me.dekorPanelBottom.Name = "dekorPanelBottom"
        Me.dekorPanelBottom.Size = New System.Drawing.Size(914, 1)
        Me.dekorPanelBottom.TabIndex = 56
        '
        'Form36
        '
        Me.AcceptButton = Me.Button2
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Button3
        Me.ClientSize = New System.Drawing.Size(914, 539)
        Me.Controls.Add(Me.applist0)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.cacheField)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.dekorPanelBottom2)
        Me.Controls.Add(Me.dekorPanelBottom)
        Me.DoubleBuffered = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "Form36"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Suche"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.Lupe, System.ComponentModel.ISupportInitialize).EndInit()
        Me.indexPanel.ResumeLayout(False)
        Me.indexPanel.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.searchBackground, System.ComponentModel.ISupportInitialize).EndInit()
        Me.infoPanel.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.applist0, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
