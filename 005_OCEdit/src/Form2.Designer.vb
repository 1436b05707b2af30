Partial Class Form2
    Inherits System.Windows.Forms.Form

    'Mit dem Windows Form-Designer kann dieses Formular geändert werden. Die Codebearbeitung ist mit dem Code-Editor nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form2))
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.confirm = New System.Windows.Forms.Label()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Abstand_unten = New System.Windows.Forms.Panel()
        Me.ContextMenuStrip2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.StatusanzeigeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProfessionelleBearbeitungToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.statusLabel = New System.Windows.Forms.Label()
        Me.u8Label = New System.Windows.Forms.Panel()
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.RückgängigToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.WiederholenToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator()
        Me.AusschneidenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.KopierenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EinfügenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LöschenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripSeparator()
        Me.SuchenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ErsetzenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GeheZuToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.limiterRight = New System.Windows.Forms.Panel()
        Me.limiterLeft = New System.Windows.Forms.Panel()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.PageSetupDialog1 = New System.Windows.Forms.PageSetupDialog()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Nav = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton20 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton15 = New System.Windows.Forms.ToolStripButton()
        Me.showMenuBar = New System.Windows.Forms.Panel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ViewMenu = New System.Windows.Forms.Panel()
        Me.ToolStrip6 = New System.Windows.Forms.ToolStrip()
        Me.SeitenbreiteBegrenzenToolStripMenuItem = New System.Windows.Forms.ToolStripButton()
        Me.StatusanzeigeToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.SyntaxHervorhebungToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton11 = New System.Windows.Forms.ToolStripButton()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.FontDialog1 = New System.Windows.Forms.FontDialog()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.DateiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NeuToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ÖffnenToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SpeichernToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SpeichernunterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DruckenToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripSeparator()
        Me.EigenschaftenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripSeparator()
        Me.SchließenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BearbeitenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RückgängigToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.WiederholenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem9 = New System.Windows.Forms.ToolStripSeparator()
        Me.AusschneidenToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.KopierenToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.EinfügenToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.LöschenToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripSeparator()
        Me.OhneFormatierungToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.KopierenToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.EinfügenToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripSeparator()
        Me.AllesmarkierenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AuswahlvorÄnderungenSchützenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StrgYToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SuchenToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SuchenToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ErsetzenToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.GeheZuToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.WeitersuchenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.WeitersuchenrevToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AnsichtToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AugenschonendeFarbpaletteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LesemodusToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem10 = New System.Windows.Forms.ToolStripSeparator()
        Me.GanzerBildschirmToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExtrasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AnomalienKorrigierenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HäufigeRechtschreibfehlerKorrigierenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AufOffeneKlammernPrüfenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CodeformatierenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SortierenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ASCIICodeTabelleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SymboleUndEmojisToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ErweiterteZwischenablageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TextbausteineToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EinfügenToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AufzählungszeichenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DatumUhrzeitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BildToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ZeichenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FormatToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SchriftartToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AbsatzToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AusrichtungToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LinksbündigToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RechtsbündigToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ZentriertToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BlocksatzToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GroßUndKleinschreibungToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InKleinbuchstabenUmwandelnToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InGroßbuchstabenUmwandelnToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DenErstenBuchstabenGroßschreibenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DenErstenBuchstabenEinesSatzesGroßschreibenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.OperationCenterHilfeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LayoutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Timer4 = New System.Windows.Forms.Timer(Me.components)
        Me.Line1 = New System.Windows.Forms.Panel()
        Me.Timer5 = New System.Windows.Forms.Timer(Me.components)
        Me.professionalBar = New System.Windows.Forms.Panel()
        Me.PictureBox9 = New System.Windows.Forms.PictureBox()
        Me.Line3 = New System.Windows.Forms.Panel()
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton13 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripButton7 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton8 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton6 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton18 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton10 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton17 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton22 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton14 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton16 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton9 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton19 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton21 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripLabel3 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripButton12 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton()
        Me.Timer6 = New System.Windows.Forms.Timer(Me.components)
        Me.Button10 = New System.Windows.Forms.Button()
        Me.Timer7 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer8 = New System.Windows.Forms.Timer(Me.components)
        Me.MenuStrip0 = New System.Windows.Forms.Panel()
        Me.menuLeft = New System.Windows.Forms.PictureBox()
        Me.menuRight = New System.Windows.Forms.PictureBox()
        Me.DieseKlammernToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DieseKlammernselToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TabPage3.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Abstand_unten.SuspendLayout()
        Me.ContextMenuStrip2.SuspendLayout()
        Me.u8Label.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Nav.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.ViewMenu.SuspendLayout()
        Me.ToolStrip6.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.professionalBar.SuspendLayout()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip2.SuspendLayout()
        Me.MenuStrip0.SuspendLayout()
        CType(Me.menuLeft, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.menuRight, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.ComboBox1)
        Me.TabPage3.Controls.Add(Me.TextBox4)
        Me.TabPage3.Controls.Add(Me.Label4)
        Me.TabPage3.Controls.Add(Me.Button5)
        Me.TabPage3.Controls.Add(Me.Button6)
        Me.TabPage3.Controls.Add(Me.Label5)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(1119, 166)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Gehe zu"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'ComboBox1
        '
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(78, 9)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(99, 21)
        Me.ComboBox1.TabIndex = 12
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(78, 36)
        Me.TextBox4.MaxLength = 9
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(99, 20)
        Me.TextBox4.TabIndex = 13
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(8, 39)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(33, 13)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "Wert:"
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(97, 126)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(80, 29)
        Me.Button5.TabIndex = 15
        Me.Button5.Text = "Abbrechen"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(11, 126)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(80, 29)
        Me.Button6.TabIndex = 14
        Me.Button6.Text = "Ok"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(8, 13)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(42, 13)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Einheit:"
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Button7)
        Me.TabPage1.Controls.Add(Me.CheckBox2)
        Me.TabPage1.Controls.Add(Me.Button2)
        Me.TabPage1.Controls.Add(Me.Button1)
        Me.TabPage1.Controls.Add(Me.TextBox1)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(1119, 166)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Suchen"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(97, 126)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(140, 29)
        Me.Button7.TabIndex = 4
        Me.Button7.Text = "&Alle Vorkommen zählen"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Location = New System.Drawing.Point(11, 40)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(199, 17)
        Me.CheckBox2.TabIndex = 2
        Me.CheckBox2.Text = "&Groß- und Kleinschreibung beachten"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(255, 126)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(80, 29)
        Me.Button2.TabIndex = 5
        Me.Button2.Text = "Abbrechen"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(11, 126)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(80, 29)
        Me.Button1.TabIndex = 3
        Me.Button1.Text = "Ok"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(78, 10)
        Me.TextBox1.MaxLength = 256
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(251, 20)
        Me.TextBox1.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(64, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Suchbegriff:"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1127, 192)
        Me.TabControl1.TabIndex = 16
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.confirm)
        Me.TabPage2.Controls.Add(Me.LinkLabel1)
        Me.TabPage2.Controls.Add(Me.TextBox3)
        Me.TabPage2.Controls.Add(Me.Label3)
        Me.TabPage2.Controls.Add(Me.Button4)
        Me.TabPage2.Controls.Add(Me.CheckBox1)
        Me.TabPage2.Controls.Add(Me.Button8)
        Me.TabPage2.Controls.Add(Me.Button9)
        Me.TabPage2.Controls.Add(Me.TextBox2)
        Me.TabPage2.Controls.Add(Me.Label2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(1119, 166)
        Me.TabPage2.TabIndex = 3
        Me.TabPage2.Text = "Ersetzen"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'confirm
        '
        Me.confirm.AutoSize = True
        Me.confirm.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.confirm.ForeColor = System.Drawing.Color.Gray
        Me.confirm.Location = New System.Drawing.Point(477, 11)
        Me.confirm.Name = "confirm"
        Me.confirm.Size = New System.Drawing.Size(22, 15)
        Me.confirm.TabIndex = 15
        Me.confirm.Text = "✔"
        Me.confirm.Visible = False
        '
        'LinkLabel1
        '
        Me.LinkLabel1.ActiveLinkColor = System.Drawing.Color.FromArgb(CType(CType(21, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel1.LinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(12, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.LinkLabel1.Location = New System.Drawing.Point(337, 13)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(134, 13)
        Me.LinkLabel1.TabIndex = 13
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Beide Eingabefelder leeren"
        Me.LinkLabel1.VisitedLinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(12, Byte), Integer), CType(CType(196, Byte), Integer))
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(78, 36)
        Me.TextBox3.MaxLength = 256
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(251, 20)
        Me.TextBox3.TabIndex = 7
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(8, 39)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(67, 13)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "Ersetzen mit:"
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(97, 126)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(90, 29)
        Me.Button4.TabIndex = 10
        Me.Button4.Text = "&Alle ersetzen"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(11, 66)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(199, 17)
        Me.CheckBox1.TabIndex = 8
        Me.CheckBox1.Text = "&Groß- und Kleinschreibung beachten"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(205, 126)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(80, 29)
        Me.Button8.TabIndex = 11
        Me.Button8.Text = "Abbrechen"
        Me.Button8.UseVisualStyleBackColor = True
        '
        'Button9
        '
        Me.Button9.Location = New System.Drawing.Point(11, 126)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(80, 29)
        Me.Button9.TabIndex = 9
        Me.Button9.Text = "&Ersetzen"
        Me.Button9.UseVisualStyleBackColor = True
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(78, 10)
        Me.TextBox2.MaxLength = 256
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(251, 20)
        Me.TextBox2.TabIndex = 6
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(8, 13)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(64, 13)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Suchbegriff:"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.Abstand_unten)
        Me.Panel1.Controls.Add(Me.u8Label)
        Me.Panel1.Controls.Add(Me.DataGridView1)
        Me.Panel1.Controls.Add(Me.RichTextBox1)
        Me.Panel1.Controls.Add(Me.Button3)
        Me.Panel1.Controls.Add(Me.limiterRight)
        Me.Panel1.Controls.Add(Me.limiterLeft)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(280, 75)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(847, 329)
        Me.Panel1.TabIndex = 5
        '
        'Abstand_unten
        '
        Me.Abstand_unten.BackColor = System.Drawing.Color.White
        Me.Abstand_unten.ContextMenuStrip = Me.ContextMenuStrip2
        Me.Abstand_unten.Controls.Add(Me.statusLabel)
        Me.Abstand_unten.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Abstand_unten.Location = New System.Drawing.Point(0, 276)
        Me.Abstand_unten.Name = "Abstand_unten"
        Me.Abstand_unten.Padding = New System.Windows.Forms.Padding(0, 1, 8, 0)
        Me.Abstand_unten.Size = New System.Drawing.Size(847, 29)
        Me.Abstand_unten.TabIndex = 48
        '
        'ContextMenuStrip2
        '
        Me.ContextMenuStrip2.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ContextMenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StatusanzeigeToolStripMenuItem, Me.ProfessionelleBearbeitungToolStripMenuItem})
        Me.ContextMenuStrip2.Name = "ContextMenuStrip2"
        Me.ContextMenuStrip2.Size = New System.Drawing.Size(215, 55)
        '
        'StatusanzeigeToolStripMenuItem
        '
        Me.StatusanzeigeToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 2, 0, 2)
        Me.StatusanzeigeToolStripMenuItem.Name = "StatusanzeigeToolStripMenuItem"
        Me.StatusanzeigeToolStripMenuItem.Size = New System.Drawing.Size(214, 22)
        Me.StatusanzeigeToolStripMenuItem.Text = "&Statusanzeige"
        '
        'ProfessionelleBearbeitungToolStripMenuItem
        '
        Me.ProfessionelleBearbeitungToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 1, 0, 2)
        Me.ProfessionelleBearbeitungToolStripMenuItem.Name = "ProfessionelleBearbeitungToolStripMenuItem"
        Me.ProfessionelleBearbeitungToolStripMenuItem.Size = New System.Drawing.Size(214, 22)
        Me.ProfessionelleBearbeitungToolStripMenuItem.Text = "&Professionelle Bearbeitung"
        '
        'statusLabel
        '
        Me.statusLabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.statusLabel.Location = New System.Drawing.Point(0, 1)
        Me.statusLabel.Name = "statusLabel"
        Me.statusLabel.Size = New System.Drawing.Size(839, 28)
        Me.statusLabel.TabIndex = 0
        Me.statusLabel.Text = "#"
        Me.statusLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'u8Label
        '
        Me.u8Label.BackColor = System.Drawing.SystemColors.Info
        Me.u8Label.Controls.Add(Me.LinkLabel2)
        Me.u8Label.Controls.Add(Me.Label14)
        Me.u8Label.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.u8Label.Location = New System.Drawing.Point(0, 305)
        Me.u8Label.Name = "u8Label"
        Me.u8Label.Size = New System.Drawing.Size(847, 24)
        Me.u8Label.TabIndex = 50
        Me.u8Label.Visible = False
        '
        'LinkLabel2
        '
        Me.LinkLabel2.ActiveLinkColor = System.Drawing.Color.FromArgb(CType(CType(21, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.LinkLabel2.AutoSize = True
        Me.LinkLabel2.LinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(12, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.LinkLabel2.Location = New System.Drawing.Point(511, 6)
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.Size = New System.Drawing.Size(166, 13)
        Me.LinkLabel2.TabIndex = 51
        Me.LinkLabel2.TabStop = True
        Me.LinkLabel2.Text = "Diese Datei jetzt mit UTF-8 öffnen"
        Me.LinkLabel2.VisitedLinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(12, Byte), Integer), CType(CType(196, Byte), Integer))
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(5, 6)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(471, 13)
        Me.Label14.TabIndex = 50
        Me.Label14.Text = "Offenbar ist diese Datei UTF-8-kodiert, was bei Sonderzeichen zu Darstellungsfehl" &
    "ern führen kann."
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DataGridView1
        '
        Me.DataGridView1.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.DataGridView1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2})
        Me.DataGridView1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.DataGridView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView1.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DataGridView1.Location = New System.Drawing.Point(0, 0)
        Me.DataGridView1.MultiSelect = False
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.RowHeadersWidth = 51
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DataGridView1.Size = New System.Drawing.Size(847, 329)
        Me.DataGridView1.TabIndex = 5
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
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RückgängigToolStripMenuItem, Me.WiederholenToolStripMenuItem1, Me.ToolStripMenuItem3, Me.AusschneidenToolStripMenuItem, Me.KopierenToolStripMenuItem, Me.EinfügenToolStripMenuItem, Me.LöschenToolStripMenuItem, Me.ToolStripMenuItem4, Me.SuchenToolStripMenuItem, Me.ErsetzenToolStripMenuItem, Me.GeheZuToolStripMenuItem})
        Me.ContextMenuStrip1.Margin = New System.Windows.Forms.Padding(0, 1, 0, 3)
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(149, 250)
        '
        'RückgängigToolStripMenuItem
        '
        Me.RückgängigToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 2, 0, 2)
        Me.RückgängigToolStripMenuItem.Name = "RückgängigToolStripMenuItem"
        Me.RückgängigToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.RückgängigToolStripMenuItem.Text = "&Rückgängig"
        '
        'WiederholenToolStripMenuItem1
        '
        Me.WiederholenToolStripMenuItem1.Margin = New System.Windows.Forms.Padding(0, 1, 0, 2)
        Me.WiederholenToolStripMenuItem1.Name = "WiederholenToolStripMenuItem1"
        Me.WiederholenToolStripMenuItem1.Size = New System.Drawing.Size(148, 22)
        Me.WiederholenToolStripMenuItem1.Text = "&Wiederholen"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Margin = New System.Windows.Forms.Padding(0, 1, 0, 3)
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(145, 6)
        '
        'AusschneidenToolStripMenuItem
        '
        Me.AusschneidenToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 1, 0, 2)
        Me.AusschneidenToolStripMenuItem.Name = "AusschneidenToolStripMenuItem"
        Me.AusschneidenToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.AusschneidenToolStripMenuItem.Text = "&Ausschneiden"
        '
        'KopierenToolStripMenuItem
        '
        Me.KopierenToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 1, 0, 2)
        Me.KopierenToolStripMenuItem.Name = "KopierenToolStripMenuItem"
        Me.KopierenToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.KopierenToolStripMenuItem.Text = "&Kopieren"
        '
        'EinfügenToolStripMenuItem
        '
        Me.EinfügenToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 1, 0, 2)
        Me.EinfügenToolStripMenuItem.Name = "EinfügenToolStripMenuItem"
        Me.EinfügenToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.EinfügenToolStripMenuItem.Text = "&Einfügen"
        '
        'LöschenToolStripMenuItem
        '
        Me.LöschenToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 1, 0, 2)
        Me.LöschenToolStripMenuItem.Name = "LöschenToolStripMenuItem"
        Me.LöschenToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.LöschenToolStripMenuItem.Text = "&Löschen"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Margin = New System.Windows.Forms.Padding(0, 1, 0, 3)
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(145, 6)
        '
        'SuchenToolStripMenuItem
        '
        Me.SuchenToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 1, 0, 2)
        Me.SuchenToolStripMenuItem.Name = "SuchenToolStripMenuItem"
        Me.SuchenToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.SuchenToolStripMenuItem.Text = "&Suchen..."
        '
        'ErsetzenToolStripMenuItem
        '
        Me.ErsetzenToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 1, 0, 2)
        Me.ErsetzenToolStripMenuItem.Name = "ErsetzenToolStripMenuItem"
        Me.ErsetzenToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.ErsetzenToolStripMenuItem.Text = "E&rsetzen..."
        '
        'GeheZuToolStripMenuItem
        '
        Me.GeheZuToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 1, 0, 2)
        Me.GeheZuToolStripMenuItem.Name = "GeheZuToolStripMenuItem"
        Me.GeheZuToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.GeheZuToolStripMenuItem.Text = "&Gehe zu..."
        '
        'RichTextBox1
        '
        Me.RichTextBox1.AcceptsTab = True
        Me.RichTextBox1.BackColor = System.Drawing.Color.White
        Me.RichTextBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.RichTextBox1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.RichTextBox1.HideSelection = False
        Me.RichTextBox1.Location = New System.Drawing.Point(165, 0)
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.Size = New System.Drawing.Size(863, 514)
        Me.RichTextBox1.TabIndex = 0
        Me.RichTextBox1.Text = ""
        '
        'Button3
        '
        Me.Button3.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button3.Location = New System.Drawing.Point(-200, -200)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(63, 26)
        Me.Button3.TabIndex = 0
        Me.Button3.UseVisualStyleBackColor = True
        '
        'limiterRight
        '
        Me.limiterRight.BackColor = System.Drawing.Color.Gainsboro
        Me.limiterRight.Location = New System.Drawing.Point(800, 0)
        Me.limiterRight.Name = "limiterRight"
        Me.limiterRight.Size = New System.Drawing.Size(1, 9900)
        Me.limiterRight.TabIndex = 7
        '
        'limiterLeft
        '
        Me.limiterLeft.BackColor = System.Drawing.Color.Gainsboro
        Me.limiterLeft.Location = New System.Drawing.Point(0, 0)
        Me.limiterLeft.Name = "limiterLeft"
        Me.limiterLeft.Size = New System.Drawing.Size(1, 9900)
        Me.limiterLeft.TabIndex = 6
        '
        'Timer1
        '
        Me.Timer1.Interval = 1
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.SystemColors.Control
        Me.Panel2.Controls.Add(Me.TabControl1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 404)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1127, 192)
        Me.Panel2.TabIndex = 42
        Me.Panel2.Visible = False
        '
        'Nav
        '
        Me.Nav.BackColor = System.Drawing.SystemColors.Control
        Me.Nav.ContextMenuStrip = Me.ContextMenuStrip2
        Me.Nav.Controls.Add(Me.Panel3)
        Me.Nav.Controls.Add(Me.showMenuBar)
        Me.Nav.Controls.Add(Me.Label6)
        Me.Nav.Dock = System.Windows.Forms.DockStyle.Top
        Me.Nav.Location = New System.Drawing.Point(0, 31)
        Me.Nav.Margin = New System.Windows.Forms.Padding(2)
        Me.Nav.Name = "Nav"
        Me.Nav.Size = New System.Drawing.Size(1127, 43)
        Me.Nav.TabIndex = 43
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.ToolStrip1)
        Me.Panel3.Location = New System.Drawing.Point(6, -1)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1073, 62)
        Me.Panel3.TabIndex = 63
        '
        'ToolStrip1
        '
        Me.ToolStrip1.AutoSize = False
        Me.ToolStrip1.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton4, Me.ToolStripSeparator1, Me.ToolStripButton1, Me.ToolStripButton20, Me.ToolStripButton3, Me.ToolStripSeparator2, Me.ToolStripButton2, Me.ToolStripButton15})
        Me.ToolStrip1.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.ToolStrip1.Location = New System.Drawing.Point(0, -1)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Padding = New System.Windows.Forms.Padding(9, 4, 1, 4)
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip1.Size = New System.Drawing.Size(10000, 48)
        Me.ToolStrip1.TabIndex = 0
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripButton4
        '
        Me.ToolStripButton4.AccessibleDescription = "Speichern"
        Me.ToolStripButton4.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton4.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripButton4.ForeColor = System.Drawing.Color.Black
        Me.ToolStripButton4.Image = CType(resources.GetObject("ToolStripButton4.Image"), System.Drawing.Image)
        Me.ToolStripButton4.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton4.Margin = New System.Windows.Forms.Padding(0, 2, 8, 2)
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Padding = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.ToolStripButton4.Size = New System.Drawing.Size(159, 36)
        Me.ToolStripButton4.ToolTipText = "Speichern"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 40)
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.AccessibleDescription = "Kopieren"
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripButton1.ForeColor = System.Drawing.Color.Black
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Margin = New System.Windows.Forms.Padding(8, 2, 0, 2)
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Padding = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.ToolStripButton1.Size = New System.Drawing.Size(66, 36)
        Me.ToolStripButton1.ToolTipText = "Kopieren"
        '
        'ToolStripButton20
        '
        Me.ToolStripButton20.AccessibleDescription = "Einfügen"
        Me.ToolStripButton20.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton20.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripButton20.ForeColor = System.Drawing.Color.Black
        Me.ToolStripButton20.Image = CType(resources.GetObject("ToolStripButton20.Image"), System.Drawing.Image)
        Me.ToolStripButton20.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton20.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton20.Margin = New System.Windows.Forms.Padding(0, 2, 8, 2)
        Me.ToolStripButton20.Name = "ToolStripButton20"
        Me.ToolStripButton20.Padding = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.ToolStripButton20.Size = New System.Drawing.Size(138, 36)
        Me.ToolStripButton20.ToolTipText = "Einfügen"
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton3.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripButton3.ForeColor = System.Drawing.Color.Black
        Me.ToolStripButton3.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton3.Margin = New System.Windows.Forms.Padding(0, 2, 0, 2)
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Padding = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.ToolStripButton3.Size = New System.Drawing.Size(23, 36)
        Me.ToolStripButton3.ToolTipText = "Löschen"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 40)
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.AccessibleDescription = "Suchen"
        Me.ToolStripButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripButton2.ForeColor = System.Drawing.Color.Black
        Me.ToolStripButton2.Image = CType(resources.GetObject("ToolStripButton2.Image"), System.Drawing.Image)
        Me.ToolStripButton2.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Margin = New System.Windows.Forms.Padding(8, 2, 8, 2)
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Padding = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.ToolStripButton2.Size = New System.Drawing.Size(138, 36)
        Me.ToolStripButton2.ToolTipText = "Suchen"
        '
        'ToolStripButton15
        '
        Me.ToolStripButton15.AccessibleDescription = "Layout"
        Me.ToolStripButton15.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.ToolStripButton15.ForeColor = System.Drawing.Color.White
        Me.ToolStripButton15.Image = CType(resources.GetObject("ToolStripButton15.Image"), System.Drawing.Image)
        Me.ToolStripButton15.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton15.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton15.Margin = New System.Windows.Forms.Padding(0, 2, 0, 2)
        Me.ToolStripButton15.Name = "ToolStripButton15"
        Me.ToolStripButton15.Padding = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.ToolStripButton15.Size = New System.Drawing.Size(104, 36)
        Me.ToolStripButton15.Text = "&Layout"
        Me.ToolStripButton15.ToolTipText = "Layout"
        '
        'showMenuBar
        '
        Me.showMenuBar.Dock = System.Windows.Forms.DockStyle.Left
        Me.showMenuBar.Location = New System.Drawing.Point(1, 0)
        Me.showMenuBar.Name = "showMenuBar"
        Me.showMenuBar.Size = New System.Drawing.Size(12, 43)
        Me.showMenuBar.TabIndex = 62
        '
        'Label6
        '
        Me.Label6.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(0, 0)
        Me.Label6.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(1, 43)
        Me.Label6.TabIndex = 17
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ViewMenu
        '
        Me.ViewMenu.BackColor = System.Drawing.SystemColors.Control
        Me.ViewMenu.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ViewMenu.Controls.Add(Me.ToolStrip6)
        Me.ViewMenu.Location = New System.Drawing.Point(365, 132)
        Me.ViewMenu.Name = "ViewMenu"
        Me.ViewMenu.Size = New System.Drawing.Size(188, 107)
        Me.ViewMenu.TabIndex = 45
        Me.ViewMenu.Visible = False
        '
        'ToolStrip6
        '
        Me.ToolStrip6.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStrip6.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip6.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ToolStrip6.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SeitenbreiteBegrenzenToolStripMenuItem, Me.StatusanzeigeToolStripButton, Me.SyntaxHervorhebungToolStripButton, Me.ToolStripButton11})
        Me.ToolStrip6.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.VerticalStackWithOverflow
        Me.ToolStrip6.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip6.Name = "ToolStrip6"
        Me.ToolStrip6.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip6.Size = New System.Drawing.Size(186, 110)
        Me.ToolStrip6.TabIndex = 4
        Me.ToolStrip6.Text = "ToolStrip6"
        '
        'SeitenbreiteBegrenzenToolStripMenuItem
        '
        Me.SeitenbreiteBegrenzenToolStripMenuItem.Checked = True
        Me.SeitenbreiteBegrenzenToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.SeitenbreiteBegrenzenToolStripMenuItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.SeitenbreiteBegrenzenToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.SeitenbreiteBegrenzenToolStripMenuItem.Image = CType(resources.GetObject("SeitenbreiteBegrenzenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SeitenbreiteBegrenzenToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SeitenbreiteBegrenzenToolStripMenuItem.Name = "SeitenbreiteBegrenzenToolStripMenuItem"
        Me.SeitenbreiteBegrenzenToolStripMenuItem.Size = New System.Drawing.Size(184, 19)
        Me.SeitenbreiteBegrenzenToolStripMenuItem.Text = "&Seitenbreite begrenzen"
        Me.SeitenbreiteBegrenzenToolStripMenuItem.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'StatusanzeigeToolStripButton
        '
        Me.StatusanzeigeToolStripButton.Checked = True
        Me.StatusanzeigeToolStripButton.CheckState = System.Windows.Forms.CheckState.Checked
        Me.StatusanzeigeToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.StatusanzeigeToolStripButton.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.StatusanzeigeToolStripButton.Image = CType(resources.GetObject("StatusanzeigeToolStripButton.Image"), System.Drawing.Image)
        Me.StatusanzeigeToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.StatusanzeigeToolStripButton.Name = "StatusanzeigeToolStripButton"
        Me.StatusanzeigeToolStripButton.Size = New System.Drawing.Size(184, 19)
        Me.StatusanzeigeToolStripButton.Text = "S&tatusanzeige"
        Me.StatusanzeigeToolStripButton.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SyntaxHervorhebungToolStripButton
        '
        Me.SyntaxHervorhebungToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.SyntaxHervorhebungToolStripButton.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.SyntaxHervorhebungToolStripButton.Image = CType(resources.GetObject("SyntaxHervorhebungToolStripButton.Image"), System.Drawing.Image)
        Me.SyntaxHervorhebungToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SyntaxHervorhebungToolStripButton.Margin = New System.Windows.Forms.Padding(0, 1, 0, 12)
        Me.SyntaxHervorhebungToolStripButton.Name = "SyntaxHervorhebungToolStripButton"
        Me.SyntaxHervorhebungToolStripButton.Size = New System.Drawing.Size(184, 19)
        Me.SyntaxHervorhebungToolStripButton.Text = "Syntax&hervorhebung"
        Me.SyntaxHervorhebungToolStripButton.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripButton11
        '
        Me.ToolStripButton11.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton11.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.ToolStripButton11.Image = CType(resources.GetObject("ToolStripButton11.Image"), System.Drawing.Image)
        Me.ToolStripButton11.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton11.Margin = New System.Windows.Forms.Padding(0, 1, 0, 12)
        Me.ToolStripButton11.Name = "ToolStripButton11"
        Me.ToolStripButton11.Size = New System.Drawing.Size(184, 19)
        Me.ToolStripButton11.Text = "&Professionelle Bearbeitung"
        Me.ToolStripButton11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Timer2
        '
        Me.Timer2.Interval = 1500
        '
        'Timer3
        '
        Me.Timer3.Interval = 1
        '
        'FontDialog1
        '
        Me.FontDialog1.ShowColor = True
        '
        'MenuStrip1
        '
        Me.MenuStrip1.ContextMenuStrip = Me.ContextMenuStrip2
        Me.MenuStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.MenuStrip1.ImageScalingSize = New System.Drawing.Size(28, 28)
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DateiToolStripMenuItem, Me.BearbeitenToolStripMenuItem, Me.SuchenToolStripMenuItem1, Me.AnsichtToolStripMenuItem, Me.ExtrasToolStripMenuItem, Me.EinfügenToolStripMenuItem1, Me.FormatToolStripMenuItem, Me.ToolStripMenuItem2, Me.LayoutToolStripMenuItem, Me.MenuToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(6, 1)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Padding = New System.Windows.Forms.Padding(9, 3, 11, 3)
        Me.MenuStrip1.Size = New System.Drawing.Size(654, 27)
        Me.MenuStrip1.TabIndex = 49
        Me.MenuStrip1.Text = "MenuStrip2"
        '
        'DateiToolStripMenuItem
        '
        Me.DateiToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NeuToolStripMenuItem1, Me.ÖffnenToolStripMenuItem1, Me.SpeichernToolStripMenuItem1, Me.SpeichernunterToolStripMenuItem, Me.DruckenToolStripMenuItem1, Me.ToolStripMenuItem5, Me.EigenschaftenToolStripMenuItem, Me.ToolStripMenuItem6, Me.SchließenToolStripMenuItem})
        Me.DateiToolStripMenuItem.Name = "DateiToolStripMenuItem"
        Me.DateiToolStripMenuItem.Padding = New System.Windows.Forms.Padding(4, 1, 4, 1)
        Me.DateiToolStripMenuItem.Size = New System.Drawing.Size(46, 21)
        Me.DateiToolStripMenuItem.Text = "&Datei"
        '
        'NeuToolStripMenuItem1
        '
        Me.NeuToolStripMenuItem1.Margin = New System.Windows.Forms.Padding(0, 2, 0, 2)
        Me.NeuToolStripMenuItem1.Name = "NeuToolStripMenuItem1"
        Me.NeuToolStripMenuItem1.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.NeuToolStripMenuItem1.Size = New System.Drawing.Size(170, 22)
        Me.NeuToolStripMenuItem1.Text = "&Neu"
        '
        'ÖffnenToolStripMenuItem1
        '
        Me.ÖffnenToolStripMenuItem1.Margin = New System.Windows.Forms.Padding(0, 1, 0, 2)
        Me.ÖffnenToolStripMenuItem1.Name = "ÖffnenToolStripMenuItem1"
        Me.ÖffnenToolStripMenuItem1.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.ÖffnenToolStripMenuItem1.Size = New System.Drawing.Size(170, 22)
        Me.ÖffnenToolStripMenuItem1.Text = "Ö&ffnen..."
        '
        'SpeichernToolStripMenuItem1
        '
        Me.SpeichernToolStripMenuItem1.Margin = New System.Windows.Forms.Padding(0, 1, 0, 2)
        Me.SpeichernToolStripMenuItem1.Name = "SpeichernToolStripMenuItem1"
        Me.SpeichernToolStripMenuItem1.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.SpeichernToolStripMenuItem1.Size = New System.Drawing.Size(170, 22)
        Me.SpeichernToolStripMenuItem1.Text = "&Speichern"
        '
        'SpeichernunterToolStripMenuItem
        '
        Me.SpeichernunterToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 1, 0, 2)
        Me.SpeichernunterToolStripMenuItem.Name = "SpeichernunterToolStripMenuItem"
        Me.SpeichernunterToolStripMenuItem.Size = New System.Drawing.Size(170, 22)
        Me.SpeichernunterToolStripMenuItem.Text = "Speichern &unter..."
        '
        'DruckenToolStripMenuItem1
        '
        Me.DruckenToolStripMenuItem1.Margin = New System.Windows.Forms.Padding(0, 1, 0, 2)
        Me.DruckenToolStripMenuItem1.Name = "DruckenToolStripMenuItem1"
        Me.DruckenToolStripMenuItem1.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.DruckenToolStripMenuItem1.Size = New System.Drawing.Size(170, 22)
        Me.DruckenToolStripMenuItem1.Text = "&Drucken..."
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Margin = New System.Windows.Forms.Padding(0, 1, 0, 3)
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(167, 6)
        '
        'EigenschaftenToolStripMenuItem
        '
        Me.EigenschaftenToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 1, 0, 2)
        Me.EigenschaftenToolStripMenuItem.Name = "EigenschaftenToolStripMenuItem"
        Me.EigenschaftenToolStripMenuItem.Size = New System.Drawing.Size(170, 22)
        Me.EigenschaftenToolStripMenuItem.Text = "&Eigenschaften"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Margin = New System.Windows.Forms.Padding(0, 1, 0, 3)
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(167, 6)
        '
        'SchließenToolStripMenuItem
        '
        Me.SchließenToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 1, 0, 2)
        Me.SchließenToolStripMenuItem.Name = "SchließenToolStripMenuItem"
        Me.SchließenToolStripMenuItem.Size = New System.Drawing.Size(170, 22)
        Me.SchließenToolStripMenuItem.Text = "S&chließen"
        '
        'BearbeitenToolStripMenuItem
        '
        Me.BearbeitenToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RückgängigToolStripMenuItem1, Me.WiederholenToolStripMenuItem, Me.ToolStripMenuItem9, Me.AusschneidenToolStripMenuItem1, Me.KopierenToolStripMenuItem1, Me.EinfügenToolStripMenuItem2, Me.LöschenToolStripMenuItem1, Me.ToolStripMenuItem7, Me.OhneFormatierungToolStripMenuItem, Me.ToolStripMenuItem8, Me.AllesmarkierenToolStripMenuItem, Me.AuswahlvorÄnderungenSchützenToolStripMenuItem, Me.StrgYToolStripMenuItem})
        Me.BearbeitenToolStripMenuItem.Name = "BearbeitenToolStripMenuItem"
        Me.BearbeitenToolStripMenuItem.Padding = New System.Windows.Forms.Padding(4, 1, 4, 1)
        Me.BearbeitenToolStripMenuItem.Size = New System.Drawing.Size(75, 21)
        Me.BearbeitenToolStripMenuItem.Text = "&Bearbeiten"
        '
        'RückgängigToolStripMenuItem1
        '
        Me.RückgängigToolStripMenuItem1.Margin = New System.Windows.Forms.Padding(0, 2, 0, 2)
        Me.RückgängigToolStripMenuItem1.Name = "RückgängigToolStripMenuItem1"
        Me.RückgängigToolStripMenuItem1.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Z), System.Windows.Forms.Keys)
        Me.RückgängigToolStripMenuItem1.Size = New System.Drawing.Size(258, 22)
        Me.RückgängigToolStripMenuItem1.Text = "&Rückgängig"
        '
        'WiederholenToolStripMenuItem
        '
        Me.WiederholenToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 1, 0, 2)
        Me.WiederholenToolStripMenuItem.Name = "WiederholenToolStripMenuItem"
        Me.WiederholenToolStripMenuItem.Size = New System.Drawing.Size(258, 22)
        Me.WiederholenToolStripMenuItem.Text = "&Wiederholen"
        '
        'ToolStripMenuItem9
        '
        Me.ToolStripMenuItem9.Margin = New System.Windows.Forms.Padding(0, 1, 0, 3)
        Me.ToolStripMenuItem9.Name = "ToolStripMenuItem9"
        Me.ToolStripMenuItem9.Size = New System.Drawing.Size(255, 6)
        '
        'AusschneidenToolStripMenuItem1
        '
        Me.AusschneidenToolStripMenuItem1.Margin = New System.Windows.Forms.Padding(0, 1, 0, 2)
        Me.AusschneidenToolStripMenuItem1.Name = "AusschneidenToolStripMenuItem1"
        Me.AusschneidenToolStripMenuItem1.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.X), System.Windows.Forms.Keys)
        Me.AusschneidenToolStripMenuItem1.Size = New System.Drawing.Size(258, 22)
        Me.AusschneidenToolStripMenuItem1.Text = "&Ausschneiden"
        '
        'KopierenToolStripMenuItem1
        '
        Me.KopierenToolStripMenuItem1.Margin = New System.Windows.Forms.Padding(0, 1, 0, 2)
        Me.KopierenToolStripMenuItem1.Name = "KopierenToolStripMenuItem1"
        Me.KopierenToolStripMenuItem1.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.KopierenToolStripMenuItem1.Size = New System.Drawing.Size(258, 22)
        Me.KopierenToolStripMenuItem1.Text = "&Kopieren"
        '
        'EinfügenToolStripMenuItem2
        '
        Me.EinfügenToolStripMenuItem2.Margin = New System.Windows.Forms.Padding(0, 1, 0, 2)
        Me.EinfügenToolStripMenuItem2.Name = "EinfügenToolStripMenuItem2"
        Me.EinfügenToolStripMenuItem2.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.V), System.Windows.Forms.Keys)
        Me.EinfügenToolStripMenuItem2.Size = New System.Drawing.Size(258, 22)
        Me.EinfügenToolStripMenuItem2.Text = "&Einfügen"
        '
        'LöschenToolStripMenuItem1
        '
        Me.LöschenToolStripMenuItem1.Margin = New System.Windows.Forms.Padding(0, 1, 0, 2)
        Me.LöschenToolStripMenuItem1.Name = "LöschenToolStripMenuItem1"
        Me.LöschenToolStripMenuItem1.ShowShortcutKeys = False
        Me.LöschenToolStripMenuItem1.Size = New System.Drawing.Size(258, 22)
        Me.LöschenToolStripMenuItem1.Text = "&Löschen"
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Margin = New System.Windows.Forms.Padding(0, 1, 0, 3)
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(255, 6)
        '
        'OhneFormatierungToolStripMenuItem
        '
        Me.OhneFormatierungToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.KopierenToolStripMenuItem2, Me.EinfügenToolStripMenuItem3})
        Me.OhneFormatierungToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.OhneFormatierungToolStripMenuItem.Name = "OhneFormatierungToolStripMenuItem"
        Me.OhneFormatierungToolStripMenuItem.Size = New System.Drawing.Size(258, 22)
        Me.OhneFormatierungToolStripMenuItem.Text = "&Ohne Formatierung"
        '
        'KopierenToolStripMenuItem2
        '
        Me.KopierenToolStripMenuItem2.Margin = New System.Windows.Forms.Padding(0, 2, 0, 2)
        Me.KopierenToolStripMenuItem2.Name = "KopierenToolStripMenuItem2"
        Me.KopierenToolStripMenuItem2.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.KopierenToolStripMenuItem2.ShowShortcutKeys = False
        Me.KopierenToolStripMenuItem2.Size = New System.Drawing.Size(114, 22)
        Me.KopierenToolStripMenuItem2.Text = "&Kopieren"
        '
        'EinfügenToolStripMenuItem3
        '
        Me.EinfügenToolStripMenuItem3.Margin = New System.Windows.Forms.Padding(0, 1, 0, 2)
        Me.EinfügenToolStripMenuItem3.Name = "EinfügenToolStripMenuItem3"
        Me.EinfügenToolStripMenuItem3.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.V), System.Windows.Forms.Keys)
        Me.EinfügenToolStripMenuItem3.ShowShortcutKeys = False
        Me.EinfügenToolStripMenuItem3.Size = New System.Drawing.Size(114, 22)
        Me.EinfügenToolStripMenuItem3.Text = "&Einfügen"
        '
        'ToolStripMenuItem8
        '
        Me.ToolStripMenuItem8.Margin = New System.Windows.Forms.Padding(0, 1, 0, 3)
        Me.ToolStripMenuItem8.Name = "ToolStripMenuItem8"
        Me.ToolStripMenuItem8.Size = New System.Drawing.Size(255, 6)
        '
        'AllesmarkierenToolStripMenuItem
        '
        Me.AllesmarkierenToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 1, 0, 2)
        Me.AllesmarkierenToolStripMenuItem.Name = "AllesmarkierenToolStripMenuItem"
        Me.AllesmarkierenToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.AllesmarkierenToolStripMenuItem.Size = New System.Drawing.Size(258, 22)
        Me.AllesmarkierenToolStripMenuItem.Text = "Alles &markieren"
        '
        'AuswahlvorÄnderungenSchützenToolStripMenuItem
        '
        Me.AuswahlvorÄnderungenSchützenToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 1, 0, 2)
        Me.AuswahlvorÄnderungenSchützenToolStripMenuItem.Name = "AuswahlvorÄnderungenSchützenToolStripMenuItem"
        Me.AuswahlvorÄnderungenSchützenToolStripMenuItem.Size = New System.Drawing.Size(258, 22)
        Me.AuswahlvorÄnderungenSchützenToolStripMenuItem.Text = "Auswahl &vor Änderungen schützen"
        '
        'StrgYToolStripMenuItem
        '
        Me.StrgYToolStripMenuItem.Name = "StrgYToolStripMenuItem"
        Me.StrgYToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Y), System.Windows.Forms.Keys)
        Me.StrgYToolStripMenuItem.Size = New System.Drawing.Size(258, 22)
        Me.StrgYToolStripMenuItem.Text = "Strg+Y"
        Me.StrgYToolStripMenuItem.Visible = False
        '
        'SuchenToolStripMenuItem1
        '
        Me.SuchenToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SuchenToolStripMenuItem2, Me.ErsetzenToolStripMenuItem1, Me.GeheZuToolStripMenuItem1, Me.WeitersuchenToolStripMenuItem, Me.WeitersuchenrevToolStripMenuItem, Me.DieseKlammernToolStripMenuItem, Me.DieseKlammernselToolStripMenuItem})
        Me.SuchenToolStripMenuItem1.Name = "SuchenToolStripMenuItem1"
        Me.SuchenToolStripMenuItem1.Padding = New System.Windows.Forms.Padding(4, 1, 4, 1)
        Me.SuchenToolStripMenuItem1.Size = New System.Drawing.Size(58, 21)
        Me.SuchenToolStripMenuItem1.Text = "&Suchen"
        '
        'SuchenToolStripMenuItem2
        '
        Me.SuchenToolStripMenuItem2.Margin = New System.Windows.Forms.Padding(0, 2, 0, 2)
        Me.SuchenToolStripMenuItem2.Name = "SuchenToolStripMenuItem2"
        Me.SuchenToolStripMenuItem2.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.SuchenToolStripMenuItem2.Size = New System.Drawing.Size(323, 22)
        Me.SuchenToolStripMenuItem2.Text = "&Suchen..."
        '
        'ErsetzenToolStripMenuItem1
        '
        Me.ErsetzenToolStripMenuItem1.Margin = New System.Windows.Forms.Padding(0, 1, 0, 2)
        Me.ErsetzenToolStripMenuItem1.Name = "ErsetzenToolStripMenuItem1"
        Me.ErsetzenToolStripMenuItem1.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.H), System.Windows.Forms.Keys)
        Me.ErsetzenToolStripMenuItem1.Size = New System.Drawing.Size(323, 22)
        Me.ErsetzenToolStripMenuItem1.Text = "&Ersetzen..."
        '
        'GeheZuToolStripMenuItem1
        '
        Me.GeheZuToolStripMenuItem1.Margin = New System.Windows.Forms.Padding(0, 1, 0, 2)
        Me.GeheZuToolStripMenuItem1.Name = "GeheZuToolStripMenuItem1"
        Me.GeheZuToolStripMenuItem1.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.G), System.Windows.Forms.Keys)
        Me.GeheZuToolStripMenuItem1.Size = New System.Drawing.Size(323, 22)
        Me.GeheZuToolStripMenuItem1.Text = "&Gehe zu..."
        '
        'WeitersuchenToolStripMenuItem
        '
        Me.WeitersuchenToolStripMenuItem.Name = "WeitersuchenToolStripMenuItem"
        Me.WeitersuchenToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F3
        Me.WeitersuchenToolStripMenuItem.Size = New System.Drawing.Size(323, 22)
        Me.WeitersuchenToolStripMenuItem.Text = "Weitersuchen"
        Me.WeitersuchenToolStripMenuItem.Visible = False
        '
        'WeitersuchenrevToolStripMenuItem
        '
        Me.WeitersuchenrevToolStripMenuItem.Name = "WeitersuchenrevToolStripMenuItem"
        Me.WeitersuchenrevToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.F3), System.Windows.Forms.Keys)
        Me.WeitersuchenrevToolStripMenuItem.Size = New System.Drawing.Size(323, 22)
        Me.WeitersuchenrevToolStripMenuItem.Text = "Weitersuchen_rev"
        Me.WeitersuchenrevToolStripMenuItem.Visible = False
        '
        'AnsichtToolStripMenuItem
        '
        Me.AnsichtToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AugenschonendeFarbpaletteToolStripMenuItem, Me.LesemodusToolStripMenuItem, Me.ToolStripMenuItem10, Me.GanzerBildschirmToolStripMenuItem})
        Me.AnsichtToolStripMenuItem.Name = "AnsichtToolStripMenuItem"
        Me.AnsichtToolStripMenuItem.Padding = New System.Windows.Forms.Padding(4, 1, 4, 1)
        Me.AnsichtToolStripMenuItem.Size = New System.Drawing.Size(59, 21)
        Me.AnsichtToolStripMenuItem.Text = "&Ansicht"
        '
        'AugenschonendeFarbpaletteToolStripMenuItem
        '
        Me.AugenschonendeFarbpaletteToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 2, 0, 2)
        Me.AugenschonendeFarbpaletteToolStripMenuItem.Name = "AugenschonendeFarbpaletteToolStripMenuItem"
        Me.AugenschonendeFarbpaletteToolStripMenuItem.Size = New System.Drawing.Size(229, 22)
        Me.AugenschonendeFarbpaletteToolStripMenuItem.Text = "&Augenschonende Farbpalette"
        '
        'LesemodusToolStripMenuItem
        '
        Me.LesemodusToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 1, 0, 2)
        Me.LesemodusToolStripMenuItem.Name = "LesemodusToolStripMenuItem"
        Me.LesemodusToolStripMenuItem.Size = New System.Drawing.Size(229, 22)
        Me.LesemodusToolStripMenuItem.Text = "&Lesemodus"
        '
        'ToolStripMenuItem10
        '
        Me.ToolStripMenuItem10.Margin = New System.Windows.Forms.Padding(0, 1, 0, 3)
        Me.ToolStripMenuItem10.Name = "ToolStripMenuItem10"
        Me.ToolStripMenuItem10.Size = New System.Drawing.Size(226, 6)
        '
        'GanzerBildschirmToolStripMenuItem
        '
        Me.GanzerBildschirmToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 1, 0, 2)
        Me.GanzerBildschirmToolStripMenuItem.Name = "GanzerBildschirmToolStripMenuItem"
        Me.GanzerBildschirmToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F11
        Me.GanzerBildschirmToolStripMenuItem.ShowShortcutKeys = False
        Me.GanzerBildschirmToolStripMenuItem.Size = New System.Drawing.Size(229, 22)
        Me.GanzerBildschirmToolStripMenuItem.Text = "&Ganzseitenansicht"
        '
        'ExtrasToolStripMenuItem
        '
        Me.ExtrasToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AnomalienKorrigierenToolStripMenuItem, Me.HäufigeRechtschreibfehlerKorrigierenToolStripMenuItem, Me.AufOffeneKlammernPrüfenToolStripMenuItem, Me.CodeformatierenToolStripMenuItem, Me.SortierenToolStripMenuItem, Me.ToolStripMenuItem1, Me.ASCIICodeTabelleToolStripMenuItem, Me.SymboleUndEmojisToolStripMenuItem, Me.ErweiterteZwischenablageToolStripMenuItem, Me.TextbausteineToolStripMenuItem})
        Me.ExtrasToolStripMenuItem.Name = "ExtrasToolStripMenuItem"
        Me.ExtrasToolStripMenuItem.Padding = New System.Windows.Forms.Padding(4, 1, 4, 1)
        Me.ExtrasToolStripMenuItem.Size = New System.Drawing.Size(49, 21)
        Me.ExtrasToolStripMenuItem.Text = "&Extras"
        '
        'AnomalienKorrigierenToolStripMenuItem
        '
        Me.AnomalienKorrigierenToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 2, 0, 2)
        Me.AnomalienKorrigierenToolStripMenuItem.Name = "AnomalienKorrigierenToolStripMenuItem"
        Me.AnomalienKorrigierenToolStripMenuItem.Size = New System.Drawing.Size(279, 22)
        Me.AnomalienKorrigierenToolStripMenuItem.Text = "&Anomalien korrigieren..."
        '
        'HäufigeRechtschreibfehlerKorrigierenToolStripMenuItem
        '
        Me.HäufigeRechtschreibfehlerKorrigierenToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 1, 0, 2)
        Me.HäufigeRechtschreibfehlerKorrigierenToolStripMenuItem.Name = "HäufigeRechtschreibfehlerKorrigierenToolStripMenuItem"
        Me.HäufigeRechtschreibfehlerKorrigierenToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F7
        Me.HäufigeRechtschreibfehlerKorrigierenToolStripMenuItem.ShowShortcutKeys = False
        Me.HäufigeRechtschreibfehlerKorrigierenToolStripMenuItem.Size = New System.Drawing.Size(279, 22)
        Me.HäufigeRechtschreibfehlerKorrigierenToolStripMenuItem.Text = "&Häufige Rechtschreibfehler korrigieren..."
        '
        'AufOffeneKlammernPrüfenToolStripMenuItem
        '
        Me.AufOffeneKlammernPrüfenToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 1, 0, 2)
        Me.AufOffeneKlammernPrüfenToolStripMenuItem.Name = "AufOffeneKlammernPrüfenToolStripMenuItem"
        Me.AufOffeneKlammernPrüfenToolStripMenuItem.Size = New System.Drawing.Size(279, 22)
        Me.AufOffeneKlammernPrüfenToolStripMenuItem.Text = "Auf offene &Klammern prüfen"
        '
        'CodeformatierenToolStripMenuItem
        '
        Me.CodeformatierenToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 1, 0, 2)
        Me.CodeformatierenToolStripMenuItem.Name = "CodeformatierenToolStripMenuItem"
        Me.CodeformatierenToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.CodeformatierenToolStripMenuItem.ShowShortcutKeys = False
        Me.CodeformatierenToolStripMenuItem.Size = New System.Drawing.Size(279, 22)
        Me.CodeformatierenToolStripMenuItem.Text = "Code &formatieren"
        '
        'SortierenToolStripMenuItem
        '
        Me.SortierenToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 1, 0, 2)
        Me.SortierenToolStripMenuItem.Name = "SortierenToolStripMenuItem"
        Me.SortierenToolStripMenuItem.Size = New System.Drawing.Size(279, 22)
        Me.SortierenToolStripMenuItem.Text = "S&ortieren..."
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Margin = New System.Windows.Forms.Padding(0, 1, 0, 3)
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(276, 6)
        '
        'ASCIICodeTabelleToolStripMenuItem
        '
        Me.ASCIICodeTabelleToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 1, 0, 2)
        Me.ASCIICodeTabelleToolStripMenuItem.Name = "ASCIICodeTabelleToolStripMenuItem"
        Me.ASCIICodeTabelleToolStripMenuItem.Size = New System.Drawing.Size(279, 22)
        Me.ASCIICodeTabelleToolStripMenuItem.Text = "&ASCII-Code-Tabelle"
        '
        'SymboleUndEmojisToolStripMenuItem
        '
        Me.SymboleUndEmojisToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 1, 0, 2)
        Me.SymboleUndEmojisToolStripMenuItem.Name = "SymboleUndEmojisToolStripMenuItem"
        Me.SymboleUndEmojisToolStripMenuItem.Size = New System.Drawing.Size(279, 22)
        Me.SymboleUndEmojisToolStripMenuItem.Text = "&Symbole und Emojis"
        '
        'ErweiterteZwischenablageToolStripMenuItem
        '
        Me.ErweiterteZwischenablageToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 1, 0, 2)
        Me.ErweiterteZwischenablageToolStripMenuItem.Name = "ErweiterteZwischenablageToolStripMenuItem"
        Me.ErweiterteZwischenablageToolStripMenuItem.Size = New System.Drawing.Size(279, 22)
        Me.ErweiterteZwischenablageToolStripMenuItem.Text = "Erweiterte &Zwischenablage"
        '
        'TextbausteineToolStripMenuItem
        '
        Me.TextbausteineToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 1, 0, 2)
        Me.TextbausteineToolStripMenuItem.Name = "TextbausteineToolStripMenuItem"
        Me.TextbausteineToolStripMenuItem.Size = New System.Drawing.Size(279, 22)
        Me.TextbausteineToolStripMenuItem.Text = "&Textbausteine"
        '
        'EinfügenToolStripMenuItem1
        '
        Me.EinfügenToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AufzählungszeichenToolStripMenuItem, Me.DatumUhrzeitToolStripMenuItem, Me.BildToolStripMenuItem, Me.ZeichenToolStripMenuItem})
        Me.EinfügenToolStripMenuItem1.Name = "EinfügenToolStripMenuItem1"
        Me.EinfügenToolStripMenuItem1.Padding = New System.Windows.Forms.Padding(4, 1, 4, 1)
        Me.EinfügenToolStripMenuItem1.Size = New System.Drawing.Size(66, 21)
        Me.EinfügenToolStripMenuItem1.Text = "Ein&fügen"
        '
        'AufzählungszeichenToolStripMenuItem
        '
        Me.AufzählungszeichenToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 2, 0, 2)
        Me.AufzählungszeichenToolStripMenuItem.Name = "AufzählungszeichenToolStripMenuItem"
        Me.AufzählungszeichenToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.AufzählungszeichenToolStripMenuItem.Text = "&Aufzählungszeichen"
        '
        'DatumUhrzeitToolStripMenuItem
        '
        Me.DatumUhrzeitToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 1, 0, 2)
        Me.DatumUhrzeitToolStripMenuItem.Name = "DatumUhrzeitToolStripMenuItem"
        Me.DatumUhrzeitToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.DatumUhrzeitToolStripMenuItem.Text = "&Datum && Uhrzeit..."
        '
        'BildToolStripMenuItem
        '
        Me.BildToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 1, 0, 2)
        Me.BildToolStripMenuItem.Name = "BildToolStripMenuItem"
        Me.BildToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.BildToolStripMenuItem.Text = "&Bild..."
        '
        'ZeichenToolStripMenuItem
        '
        Me.ZeichenToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 1, 0, 2)
        Me.ZeichenToolStripMenuItem.Name = "ZeichenToolStripMenuItem"
        Me.ZeichenToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.ZeichenToolStripMenuItem.Text = "&Sonderzeichen..."
        '
        'FormatToolStripMenuItem
        '
        Me.FormatToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SchriftartToolStripMenuItem, Me.AbsatzToolStripMenuItem, Me.AusrichtungToolStripMenuItem, Me.GroßUndKleinschreibungToolStripMenuItem})
        Me.FormatToolStripMenuItem.Name = "FormatToolStripMenuItem"
        Me.FormatToolStripMenuItem.Padding = New System.Windows.Forms.Padding(4, 1, 4, 1)
        Me.FormatToolStripMenuItem.Size = New System.Drawing.Size(57, 21)
        Me.FormatToolStripMenuItem.Text = "Forma&t"
        '
        'SchriftartToolStripMenuItem
        '
        Me.SchriftartToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 2, 0, 2)
        Me.SchriftartToolStripMenuItem.Name = "SchriftartToolStripMenuItem"
        Me.SchriftartToolStripMenuItem.Size = New System.Drawing.Size(217, 22)
        Me.SchriftartToolStripMenuItem.Text = "&Schriftart..."
        '
        'AbsatzToolStripMenuItem
        '
        Me.AbsatzToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 1, 0, 2)
        Me.AbsatzToolStripMenuItem.Name = "AbsatzToolStripMenuItem"
        Me.AbsatzToolStripMenuItem.Size = New System.Drawing.Size(217, 22)
        Me.AbsatzToolStripMenuItem.Text = "&Absatz..."
        '
        'AusrichtungToolStripMenuItem
        '
        Me.AusrichtungToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LinksbündigToolStripMenuItem, Me.RechtsbündigToolStripMenuItem, Me.ZentriertToolStripMenuItem, Me.BlocksatzToolStripMenuItem})
        Me.AusrichtungToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 1, 0, 2)
        Me.AusrichtungToolStripMenuItem.Name = "AusrichtungToolStripMenuItem"
        Me.AusrichtungToolStripMenuItem.Size = New System.Drawing.Size(217, 22)
        Me.AusrichtungToolStripMenuItem.Text = "Aus&richtung"
        '
        'LinksbündigToolStripMenuItem
        '
        Me.LinksbündigToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 2, 0, 2)
        Me.LinksbündigToolStripMenuItem.Name = "LinksbündigToolStripMenuItem"
        Me.LinksbündigToolStripMenuItem.Size = New System.Drawing.Size(123, 22)
        Me.LinksbündigToolStripMenuItem.Text = "&Links"
        '
        'RechtsbündigToolStripMenuItem
        '
        Me.RechtsbündigToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 1, 0, 2)
        Me.RechtsbündigToolStripMenuItem.Name = "RechtsbündigToolStripMenuItem"
        Me.RechtsbündigToolStripMenuItem.Size = New System.Drawing.Size(123, 22)
        Me.RechtsbündigToolStripMenuItem.Text = "&Rechts"
        '
        'ZentriertToolStripMenuItem
        '
        Me.ZentriertToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 1, 0, 2)
        Me.ZentriertToolStripMenuItem.Name = "ZentriertToolStripMenuItem"
        Me.ZentriertToolStripMenuItem.Size = New System.Drawing.Size(123, 22)
        Me.ZentriertToolStripMenuItem.Text = "&Zentriert"
        '
        'BlocksatzToolStripMenuItem
        '
        Me.BlocksatzToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 1, 0, 2)
        Me.BlocksatzToolStripMenuItem.Name = "BlocksatzToolStripMenuItem"
        Me.BlocksatzToolStripMenuItem.Size = New System.Drawing.Size(123, 22)
        Me.BlocksatzToolStripMenuItem.Text = "&Blocksatz"
        '
        'GroßUndKleinschreibungToolStripMenuItem
        '
        Me.GroßUndKleinschreibungToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.InKleinbuchstabenUmwandelnToolStripMenuItem, Me.InGroßbuchstabenUmwandelnToolStripMenuItem, Me.DenErstenBuchstabenGroßschreibenToolStripMenuItem, Me.DenErstenBuchstabenEinesSatzesGroßschreibenToolStripMenuItem})
        Me.GroßUndKleinschreibungToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 1, 0, 2)
        Me.GroßUndKleinschreibungToolStripMenuItem.Name = "GroßUndKleinschreibungToolStripMenuItem"
        Me.GroßUndKleinschreibungToolStripMenuItem.Size = New System.Drawing.Size(217, 22)
        Me.GroßUndKleinschreibungToolStripMenuItem.Text = "&Groß- und Kleinschreibung"
        '
        'InKleinbuchstabenUmwandelnToolStripMenuItem
        '
        Me.InKleinbuchstabenUmwandelnToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 2, 0, 2)
        Me.InKleinbuchstabenUmwandelnToolStripMenuItem.Name = "InKleinbuchstabenUmwandelnToolStripMenuItem"
        Me.InKleinbuchstabenUmwandelnToolStripMenuItem.Size = New System.Drawing.Size(344, 22)
        Me.InKleinbuchstabenUmwandelnToolStripMenuItem.Text = "In &Kleinbuchstaben umwandeln"
        '
        'InGroßbuchstabenUmwandelnToolStripMenuItem
        '
        Me.InGroßbuchstabenUmwandelnToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 1, 0, 2)
        Me.InGroßbuchstabenUmwandelnToolStripMenuItem.Name = "InGroßbuchstabenUmwandelnToolStripMenuItem"
        Me.InGroßbuchstabenUmwandelnToolStripMenuItem.Size = New System.Drawing.Size(344, 22)
        Me.InGroßbuchstabenUmwandelnToolStripMenuItem.Text = "In &Großbuchstaben umwandeln"
        '
        'DenErstenBuchstabenGroßschreibenToolStripMenuItem
        '
        Me.DenErstenBuchstabenGroßschreibenToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 1, 0, 2)
        Me.DenErstenBuchstabenGroßschreibenToolStripMenuItem.Name = "DenErstenBuchstabenGroßschreibenToolStripMenuItem"
        Me.DenErstenBuchstabenGroßschreibenToolStripMenuItem.Size = New System.Drawing.Size(344, 22)
        Me.DenErstenBuchstabenGroßschreibenToolStripMenuItem.Text = "Den ersten Buchstaben eines &Wortes großschreiben"
        '
        'DenErstenBuchstabenEinesSatzesGroßschreibenToolStripMenuItem
        '
        Me.DenErstenBuchstabenEinesSatzesGroßschreibenToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 1, 0, 2)
        Me.DenErstenBuchstabenEinesSatzesGroßschreibenToolStripMenuItem.Name = "DenErstenBuchstabenEinesSatzesGroßschreibenToolStripMenuItem"
        Me.DenErstenBuchstabenEinesSatzesGroßschreibenToolStripMenuItem.Size = New System.Drawing.Size(344, 22)
        Me.DenErstenBuchstabenEinesSatzesGroßschreibenToolStripMenuItem.Text = "Den ersten Buchstaben eines &Satzes großschreiben"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OperationCenterHilfeToolStripMenuItem})
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Padding = New System.Windows.Forms.Padding(4, 1, 4, 1)
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(24, 21)
        Me.ToolStripMenuItem2.Text = "&?"
        '
        'OperationCenterHilfeToolStripMenuItem
        '
        Me.OperationCenterHilfeToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 2, 0, 2)
        Me.OperationCenterHilfeToolStripMenuItem.Name = "OperationCenterHilfeToolStripMenuItem"
        Me.OperationCenterHilfeToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F1
        Me.OperationCenterHilfeToolStripMenuItem.Size = New System.Drawing.Size(212, 22)
        Me.OperationCenterHilfeToolStripMenuItem.Text = "Operation Center &Hilfe"
        '
        'LayoutToolStripMenuItem
        '
        Me.LayoutToolStripMenuItem.Name = "LayoutToolStripMenuItem"
        Me.LayoutToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.L), System.Windows.Forms.Keys)
        Me.LayoutToolStripMenuItem.Size = New System.Drawing.Size(28, 21)
        Me.LayoutToolStripMenuItem.Text = "L."
        Me.LayoutToolStripMenuItem.Visible = False
        '
        'MenuToolStripMenuItem
        '
        Me.MenuToolStripMenuItem.Name = "MenuToolStripMenuItem"
        Me.MenuToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F10
        Me.MenuToolStripMenuItem.Size = New System.Drawing.Size(50, 21)
        Me.MenuToolStripMenuItem.Text = "Menu"
        Me.MenuToolStripMenuItem.Visible = False
        '
        'Timer4
        '
        Me.Timer4.Interval = 1000
        '
        'Line1
        '
        Me.Line1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Line1.Location = New System.Drawing.Point(0, 74)
        Me.Line1.Name = "Line1"
        Me.Line1.Size = New System.Drawing.Size(1127, 1)
        Me.Line1.TabIndex = 51
        '
        'Timer5
        '
        Me.Timer5.Interval = 5000
        '
        'professionalBar
        '
        Me.professionalBar.Controls.Add(Me.PictureBox9)
        Me.professionalBar.Controls.Add(Me.Line3)
        Me.professionalBar.Controls.Add(Me.ToolStrip2)
        Me.professionalBar.Dock = System.Windows.Forms.DockStyle.Left
        Me.professionalBar.Location = New System.Drawing.Point(0, 75)
        Me.professionalBar.Name = "professionalBar"
        Me.professionalBar.Size = New System.Drawing.Size(280, 329)
        Me.professionalBar.TabIndex = 52
        Me.professionalBar.Visible = False
        '
        'PictureBox9
        '
        Me.PictureBox9.AccessibleDescription = "Schließen"
        Me.PictureBox9.Image = CType(resources.GetObject("PictureBox9.Image"), System.Drawing.Image)
        Me.PictureBox9.Location = New System.Drawing.Point(200, 8)
        Me.PictureBox9.Name = "PictureBox9"
        Me.PictureBox9.Size = New System.Drawing.Size(14, 12)
        Me.PictureBox9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox9.TabIndex = 4
        Me.PictureBox9.TabStop = False
        '
        'Line3
        '
        Me.Line3.BackColor = System.Drawing.Color.Gainsboro
        Me.Line3.Location = New System.Drawing.Point(0, 0)
        Me.Line3.Name = "Line3"
        Me.Line3.Size = New System.Drawing.Size(1, 20000)
        Me.Line3.TabIndex = 1
        '
        'ToolStrip2
        '
        Me.ToolStrip2.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip2.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton13, Me.ToolStripLabel2, Me.ToolStripButton7, Me.ToolStripButton8, Me.ToolStripButton6, Me.ToolStripButton18, Me.ToolStripButton10, Me.ToolStripButton17, Me.ToolStripButton22, Me.ToolStripButton14, Me.ToolStripButton16, Me.ToolStripButton9, Me.ToolStripButton19, Me.ToolStripButton21, Me.ToolStripLabel3, Me.ToolStripButton12, Me.ToolStripButton5})
        Me.ToolStrip2.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.VerticalStackWithOverflow
        Me.ToolStrip2.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip2.Size = New System.Drawing.Size(280, 20433)
        Me.ToolStrip2.TabIndex = 0
        Me.ToolStrip2.Text = "ToolStrip2"
        '
        'ToolStripButton13
        '
        Me.ToolStripButton13.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton13.Image = CType(resources.GetObject("ToolStripButton13.Image"), System.Drawing.Image)
        Me.ToolStripButton13.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton13.Margin = New System.Windows.Forms.Padding(0, 22, 0, 2)
        Me.ToolStripButton13.Name = "ToolStripButton13"
        Me.ToolStripButton13.Size = New System.Drawing.Size(278, 19)
        Me.ToolStripButton13.Text = "   Alles markieren"
        Me.ToolStripButton13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.BackColor = System.Drawing.Color.Gainsboro
        Me.ToolStripLabel2.Margin = New System.Windows.Forms.Padding(0, 8, 0, 4)
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Size = New System.Drawing.Size(278, 15)
        Me.ToolStripLabel2.Text = "   Groß- und Kleinschreibung:"
        Me.ToolStripLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripButton7
        '
        Me.ToolStripButton7.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton7.Image = CType(resources.GetObject("ToolStripButton7.Image"), System.Drawing.Image)
        Me.ToolStripButton7.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton7.Name = "ToolStripButton7"
        Me.ToolStripButton7.Size = New System.Drawing.Size(278, 19)
        Me.ToolStripButton7.Text = "   In Kleinbuchstaben umwandeln"
        Me.ToolStripButton7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripButton8
        '
        Me.ToolStripButton8.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton8.Image = CType(resources.GetObject("ToolStripButton8.Image"), System.Drawing.Image)
        Me.ToolStripButton8.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton8.Name = "ToolStripButton8"
        Me.ToolStripButton8.Size = New System.Drawing.Size(278, 19)
        Me.ToolStripButton8.Text = "   In Großbuchstaben umwandeln"
        Me.ToolStripButton8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripButton6
        '
        Me.ToolStripButton6.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton6.Image = CType(resources.GetObject("ToolStripButton6.Image"), System.Drawing.Image)
        Me.ToolStripButton6.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton6.Name = "ToolStripButton6"
        Me.ToolStripButton6.Size = New System.Drawing.Size(278, 19)
        Me.ToolStripButton6.Text = "   Den Ersten Buchstaben großschreiben"
        Me.ToolStripButton6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripButton18
        '
        Me.ToolStripButton18.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton18.Image = CType(resources.GetObject("ToolStripButton18.Image"), System.Drawing.Image)
        Me.ToolStripButton18.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton18.Margin = New System.Windows.Forms.Padding(0, 8, 0, 2)
        Me.ToolStripButton18.Name = "ToolStripButton18"
        Me.ToolStripButton18.Size = New System.Drawing.Size(278, 19)
        Me.ToolStripButton18.Text = "   Mehrfache Leerzeichen entfernen"
        Me.ToolStripButton18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripButton10
        '
        Me.ToolStripButton10.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton10.Image = CType(resources.GetObject("ToolStripButton10.Image"), System.Drawing.Image)
        Me.ToolStripButton10.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton10.Name = "ToolStripButton10"
        Me.ToolStripButton10.Size = New System.Drawing.Size(278, 19)
        Me.ToolStripButton10.Text = "   Mehrfache Leerzeilen entfernen"
        Me.ToolStripButton10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripButton17
        '
        Me.ToolStripButton17.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton17.Image = CType(resources.GetObject("ToolStripButton17.Image"), System.Drawing.Image)
        Me.ToolStripButton17.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton17.Name = "ToolStripButton17"
        Me.ToolStripButton17.Size = New System.Drawing.Size(278, 19)
        Me.ToolStripButton17.Text = "   Alle leeren Zeilen entfernen"
        Me.ToolStripButton17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripButton22
        '
        Me.ToolStripButton22.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton22.Image = CType(resources.GetObject("ToolStripButton22.Image"), System.Drawing.Image)
        Me.ToolStripButton22.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton22.Name = "ToolStripButton22"
        Me.ToolStripButton22.Size = New System.Drawing.Size(278, 19)
        Me.ToolStripButton22.Text = "   Leerzeichen an Anfang und Ende entf."
        Me.ToolStripButton22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripButton14
        '
        Me.ToolStripButton14.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton14.Image = CType(resources.GetObject("ToolStripButton14.Image"), System.Drawing.Image)
        Me.ToolStripButton14.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton14.Margin = New System.Windows.Forms.Padding(0, 8, 0, 2)
        Me.ToolStripButton14.Name = "ToolStripButton14"
        Me.ToolStripButton14.Size = New System.Drawing.Size(278, 19)
        Me.ToolStripButton14.Text = "   Zeilenumbrüche entfernen"
        Me.ToolStripButton14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripButton16
        '
        Me.ToolStripButton16.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton16.Image = CType(resources.GetObject("ToolStripButton16.Image"), System.Drawing.Image)
        Me.ToolStripButton16.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton16.Name = "ToolStripButton16"
        Me.ToolStripButton16.Size = New System.Drawing.Size(278, 19)
        Me.ToolStripButton16.Text = "   Zeilenumbrüche durch Text ersetzen..."
        Me.ToolStripButton16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripButton9
        '
        Me.ToolStripButton9.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton9.Image = CType(resources.GetObject("ToolStripButton9.Image"), System.Drawing.Image)
        Me.ToolStripButton9.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton9.Margin = New System.Windows.Forms.Padding(0, 8, 0, 2)
        Me.ToolStripButton9.Name = "ToolStripButton9"
        Me.ToolStripButton9.Size = New System.Drawing.Size(278, 19)
        Me.ToolStripButton9.Text = "   Text am Anfang jeder Zeile einfügen..."
        Me.ToolStripButton9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripButton19
        '
        Me.ToolStripButton19.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton19.Image = CType(resources.GetObject("ToolStripButton19.Image"), System.Drawing.Image)
        Me.ToolStripButton19.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton19.Name = "ToolStripButton19"
        Me.ToolStripButton19.Size = New System.Drawing.Size(278, 19)
        Me.ToolStripButton19.Text = "   Text am Ende jeder Zeile einfügen..."
        Me.ToolStripButton19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripButton21
        '
        Me.ToolStripButton21.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton21.Image = CType(resources.GetObject("ToolStripButton21.Image"), System.Drawing.Image)
        Me.ToolStripButton21.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton21.Margin = New System.Windows.Forms.Padding(0, 8, 0, 2)
        Me.ToolStripButton21.Name = "ToolStripButton21"
        Me.ToolStripButton21.Size = New System.Drawing.Size(278, 19)
        Me.ToolStripButton21.Text = "   Zeilen abschneiden..."
        Me.ToolStripButton21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripLabel3
        '
        Me.ToolStripLabel3.BackColor = System.Drawing.Color.Gainsboro
        Me.ToolStripLabel3.Margin = New System.Windows.Forms.Padding(0, 8, 0, 4)
        Me.ToolStripLabel3.Name = "ToolStripLabel3"
        Me.ToolStripLabel3.Size = New System.Drawing.Size(278, 15)
        Me.ToolStripLabel3.Text = "   Bearbeitung von Listen:"
        Me.ToolStripLabel3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripButton12
        '
        Me.ToolStripButton12.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton12.Image = CType(resources.GetObject("ToolStripButton12.Image"), System.Drawing.Image)
        Me.ToolStripButton12.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton12.Name = "ToolStripButton12"
        Me.ToolStripButton12.Size = New System.Drawing.Size(278, 19)
        Me.ToolStripButton12.Text = "   Duplikate entfernen..."
        Me.ToolStripButton12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripButton5
        '
        Me.ToolStripButton5.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton5.Image = CType(resources.GetObject("ToolStripButton5.Image"), System.Drawing.Image)
        Me.ToolStripButton5.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton5.Margin = New System.Windows.Forms.Padding(0, 1, 0, 20000)
        Me.ToolStripButton5.Name = "ToolStripButton5"
        Me.ToolStripButton5.Size = New System.Drawing.Size(278, 19)
        Me.ToolStripButton5.Text = "   Sortieren..."
        Me.ToolStripButton5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Button10
        '
        Me.Button10.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button10.Location = New System.Drawing.Point(-500, -500)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(75, 23)
        Me.Button10.TabIndex = 53
        Me.Button10.TabStop = False
        Me.Button10.Text = "ESC"
        Me.Button10.UseVisualStyleBackColor = True
        '
        'Timer8
        '
        Me.Timer8.Interval = 20
        '
        'MenuStrip0
        '
        Me.MenuStrip0.ContextMenuStrip = Me.ContextMenuStrip2
        Me.MenuStrip0.Controls.Add(Me.menuLeft)
        Me.MenuStrip0.Controls.Add(Me.menuRight)
        Me.MenuStrip0.Controls.Add(Me.MenuStrip1)
        Me.MenuStrip0.Dock = System.Windows.Forms.DockStyle.Top
        Me.MenuStrip0.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip0.Name = "MenuStrip0"
        Me.MenuStrip0.Size = New System.Drawing.Size(1127, 31)
        Me.MenuStrip0.TabIndex = 54
        '
        'menuLeft
        '
        Me.menuLeft.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.menuLeft.Location = New System.Drawing.Point(6, 1)
        Me.menuLeft.Name = "menuLeft"
        Me.menuLeft.Size = New System.Drawing.Size(3, 24)
        Me.menuLeft.TabIndex = 50
        Me.menuLeft.TabStop = False
        '
        'menuRight
        '
        Me.menuRight.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.menuRight.Location = New System.Drawing.Point(460, 1)
        Me.menuRight.Name = "menuRight"
        Me.menuRight.Size = New System.Drawing.Size(3, 24)
        Me.menuRight.TabIndex = 51
        Me.menuRight.TabStop = False
        '
        'DieseKlammernToolStripMenuItem
        '
        Me.DieseKlammernToolStripMenuItem.Name = "DieseKlammernToolStripMenuItem"
        Me.DieseKlammernToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.LButton Or System.Windows.Forms.Keys.Back) _
            Or System.Windows.Forms.Keys.Control), System.Windows.Forms.Keys)
        Me.DieseKlammernToolStripMenuItem.Size = New System.Drawing.Size(323, 22)
        Me.DieseKlammernToolStripMenuItem.Text = "Diese Klammern"
        Me.DieseKlammernToolStripMenuItem.Visible = False
        '
        'DieseKlammernselToolStripMenuItem
        '
        Me.DieseKlammernselToolStripMenuItem.Name = "DieseKlammernselToolStripMenuItem"
        Me.DieseKlammernselToolStripMenuItem.ShortcutKeys = CType((((System.Windows.Forms.Keys.LButton Or System.Windows.Forms.Keys.Back) _
            Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.Control), System.Windows.Forms.Keys)
        Me.DieseKlammernselToolStripMenuItem.Size = New System.Drawing.Size(323, 22)
        Me.DieseKlammernselToolStripMenuItem.Text = "Diese Klammern (sel)"
        Me.DieseKlammernselToolStripMenuItem.Visible = False
        '
        'Form2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.CancelButton = Me.Button10
        Me.ClientSize = New System.Drawing.Size(1127, 596)
        Me.Controls.Add(Me.ViewMenu)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Button10)
        Me.Controls.Add(Me.professionalBar)
        Me.Controls.Add(Me.Line1)
        Me.Controls.Add(Me.Nav)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.MenuStrip0)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(18, 318)
        Me.Name = "Form2"
        Me.Opacity = 0R
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Betrachten"
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Abstand_unten.ResumeLayout(False)
        Me.ContextMenuStrip2.ResumeLayout(False)
        Me.u8Label.ResumeLayout(False)
        Me.u8Label.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Nav.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ViewMenu.ResumeLayout(False)
        Me.ViewMenu.PerformLayout()
        Me.ToolStrip6.ResumeLayout(False)
        Me.ToolStrip6.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.professionalBar.ResumeLayout(False)
        Me.professionalBar.PerformLayout()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.MenuStrip0.ResumeLayout(False)
        Me.MenuStrip0.PerformLayout()
        CType(Me.menuLeft, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.menuRight, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
