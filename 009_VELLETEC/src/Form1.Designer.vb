<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel3 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel4 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel5 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel6 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel7 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel8 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel10 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel11 = New System.Windows.Forms.LinkLabel()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Moon_3D_Model = New System.Windows.Forms.PictureBox()
        Me.fullMoon_Image = New System.Windows.Forms.PictureBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LinkLabel15 = New System.Windows.Forms.LinkLabel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.fullMoon = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.WeltzeitLAN = New System.Windows.Forms.Label()
        Me.WeltzeitPEK = New System.Windows.Forms.Label()
        Me.WeltzeitKAP = New System.Windows.Forms.Label()
        Me.WeltzeitLND = New System.Windows.Forms.Label()
        Me.WeltzeitNYC = New System.Windows.Forms.Label()
        Me.WeltzeitRIO = New System.Windows.Forms.Label()
        Me.WeltzeitMOS = New System.Windows.Forms.Label()
        Me.WeltzeitANC = New System.Windows.Forms.Label()
        Me.WeltzeitSYD = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Meldungen = New System.Windows.Forms.ListBox()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.LinkLabel12 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel13 = New System.Windows.Forms.LinkLabel()
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.LinkLabel14 = New System.Windows.Forms.LinkLabel()
        Me.mirror = New System.Windows.Forms.LinkLabel()
        Me.mirror2 = New System.Windows.Forms.Label()
        Me.Timer4 = New System.Windows.Forms.Timer(Me.components)
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Sym4 = New System.Windows.Forms.PictureBox()
        Me.LinkLabel29 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel34 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.tabBegin = New System.Windows.Forms.LinkLabel()
        Me.Sym3 = New System.Windows.Forms.PictureBox()
        Me.Sym2 = New System.Windows.Forms.PictureBox()
        Me.Sym1 = New System.Windows.Forms.PictureBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Timer5 = New System.Windows.Forms.Timer(Me.components)
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.digitalUhr = New System.Windows.Forms.Label()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.StoppuhrToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.DatumUndUhrzeitÄndernToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Uhr = New System.Windows.Forms.PictureBox()
        Me.Timer7 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer8 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer9 = New System.Windows.Forms.Timer(Me.components)
        Me.Size_Measure = New System.Windows.Forms.PictureBox()
        Me.Verlauf = New System.Windows.Forms.PictureBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Timer10 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer11 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer12 = New System.Windows.Forms.Timer(Me.components)
        Me.mirror3 = New System.Windows.Forms.Label()
        Me.mirror4 = New System.Windows.Forms.Label()
        Me.mirror5 = New System.Windows.Forms.Label()
        Me.maintenancePanel = New System.Windows.Forms.Panel()
        Me.hintPanel = New System.Windows.Forms.Panel()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.maintenanceCenterPanel = New System.Windows.Forms.Panel()
        Me.furtherPanel = New System.Windows.Forms.Panel()
        Me.LinkLabel32 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel31 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel30 = New System.Windows.Forms.LinkLabel()
        Me.troubleshootPanel = New System.Windows.Forms.Panel()
        Me.LinkLabel28 = New System.Windows.Forms.LinkLabel()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.LinkLabel24 = New System.Windows.Forms.LinkLabel()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.LinkLabel16 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel9 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel17 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel18 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel23 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel19 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel22 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel20 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel21 = New System.Windows.Forms.LinkLabel()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.heightMeasure = New System.Windows.Forms.Panel()
        Me.Timer13 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer14 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer15 = New System.Windows.Forms.Timer(Me.components)
        Me.lang = New System.Windows.Forms.Label()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VoiceInputToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SearchToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HistoryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BookmarksToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mover_B = New System.Windows.Forms.Panel()
        Me.Mover_T = New System.Windows.Forms.Panel()
        Me.Mover_L = New System.Windows.Forms.Panel()
        Me.Mover_R = New System.Windows.Forms.Panel()
        Me.Header = New System.Windows.Forms.Panel()
        Me.dekorPanelTop2 = New System.Windows.Forms.PictureBox()
        Me.dekorPanelTop = New System.Windows.Forms.PictureBox()
        Me.PictureBox10 = New System.Windows.Forms.PictureBox()
        Me.windowPanel0 = New System.Windows.Forms.Panel()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.PictureBox7 = New System.Windows.Forms.PictureBox()
        Me.ThreeD6 = New System.Windows.Forms.PictureBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Timer16 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer17 = New System.Windows.Forms.Timer(Me.components)
        Me.dekorPanelBottom = New System.Windows.Forms.Panel()
        Me.Timer6 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer18 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer19 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer20 = New System.Windows.Forms.Timer(Me.components)
        Me.Panel1.SuspendLayout()
        CType(Me.Moon_3D_Model, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fullMoon_Image, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fullMoon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.Sym4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Sym3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Sym2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Sym1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.Panel6.SuspendLayout()
        CType(Me.Uhr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Size_Measure, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Verlauf, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.maintenancePanel.SuspendLayout()
        Me.hintPanel.SuspendLayout()
        Me.maintenanceCenterPanel.SuspendLayout()
        Me.furtherPanel.SuspendLayout()
        Me.troubleshootPanel.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        Me.Header.SuspendLayout()
        CType(Me.dekorPanelTop2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dekorPanelTop, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.windowPanel0.SuspendLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ThreeD6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LinkLabel2
        '
        Me.LinkLabel2.ActiveLinkColor = System.Drawing.Color.FromArgb(CType(CType(21, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.LinkLabel2.AutoSize = True
        Me.LinkLabel2.Font = New System.Drawing.Font("Tahoma", 9.9!)
        Me.LinkLabel2.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkLabel2.LinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(12, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.LinkLabel2.Location = New System.Drawing.Point(43, 62)
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.Size = New System.Drawing.Size(44, 17)
        Me.LinkLabel2.TabIndex = 1
        Me.LinkLabel2.TabStop = True
        Me.LinkLabel2.Text = "Editor"
        Me.LinkLabel2.VisitedLinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(12, Byte), Integer), CType(CType(196, Byte), Integer))
        '
        'LinkLabel3
        '
        Me.LinkLabel3.ActiveLinkColor = System.Drawing.Color.FromArgb(CType(CType(21, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.LinkLabel3.AutoSize = True
        Me.LinkLabel3.Font = New System.Drawing.Font("Tahoma", 9.9!)
        Me.LinkLabel3.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkLabel3.LinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(12, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.LinkLabel3.Location = New System.Drawing.Point(230, 173)
        Me.LinkLabel3.Name = "LinkLabel3"
        Me.LinkLabel3.Size = New System.Drawing.Size(104, 17)
        Me.LinkLabel3.TabIndex = 12
        Me.LinkLabel3.TabStop = True
        Me.LinkLabel3.Text = "Fotoverwaltung"
        Me.LinkLabel3.VisitedLinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(12, Byte), Integer), CType(CType(196, Byte), Integer))
        '
        'LinkLabel4
        '
        Me.LinkLabel4.ActiveLinkColor = System.Drawing.Color.FromArgb(CType(CType(21, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.LinkLabel4.AutoSize = True
        Me.LinkLabel4.Font = New System.Drawing.Font("Tahoma", 9.9!)
        Me.LinkLabel4.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkLabel4.LinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(12, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.LinkLabel4.Location = New System.Drawing.Point(43, 84)
        Me.LinkLabel4.Name = "LinkLabel4"
        Me.LinkLabel4.Size = New System.Drawing.Size(124, 17)
        Me.LinkLabel4.TabIndex = 2
        Me.LinkLabel4.TabStop = True
        Me.LinkLabel4.Text = "ASCII-Code-Tabelle"
        Me.LinkLabel4.VisitedLinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(12, Byte), Integer), CType(CType(196, Byte), Integer))
        '
        'LinkLabel5
        '
        Me.LinkLabel5.ActiveLinkColor = System.Drawing.Color.FromArgb(CType(CType(21, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.LinkLabel5.AutoSize = True
        Me.LinkLabel5.Font = New System.Drawing.Font("Tahoma", 9.9!)
        Me.LinkLabel5.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkLabel5.LinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(12, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.LinkLabel5.Location = New System.Drawing.Point(43, 129)
        Me.LinkLabel5.Name = "LinkLabel5"
        Me.LinkLabel5.Size = New System.Drawing.Size(168, 17)
        Me.LinkLabel5.TabIndex = 4
        Me.LinkLabel5.TabStop = True
        Me.LinkLabel5.Text = "Erweiterte Zwischenablage"
        Me.LinkLabel5.VisitedLinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(12, Byte), Integer), CType(CType(196, Byte), Integer))
        '
        'LinkLabel6
        '
        Me.LinkLabel6.ActiveLinkColor = System.Drawing.Color.FromArgb(CType(CType(21, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.LinkLabel6.AutoSize = True
        Me.LinkLabel6.Font = New System.Drawing.Font("Tahoma", 9.9!)
        Me.LinkLabel6.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkLabel6.LinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(12, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.LinkLabel6.Location = New System.Drawing.Point(43, 173)
        Me.LinkLabel6.Name = "LinkLabel6"
        Me.LinkLabel6.Size = New System.Drawing.Size(109, 17)
        Me.LinkLabel6.TabIndex = 6
        Me.LinkLabel6.TabStop = True
        Me.LinkLabel6.Text = "Notizen && To-Do"
        Me.LinkLabel6.VisitedLinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(12, Byte), Integer), CType(CType(196, Byte), Integer))
        '
        'LinkLabel7
        '
        Me.LinkLabel7.ActiveLinkColor = System.Drawing.Color.FromArgb(CType(CType(21, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.LinkLabel7.AutoSize = True
        Me.LinkLabel7.Font = New System.Drawing.Font("Tahoma", 9.9!)
        Me.LinkLabel7.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkLabel7.LinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(12, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.LinkLabel7.Location = New System.Drawing.Point(230, 62)
        Me.LinkLabel7.Name = "LinkLabel7"
        Me.LinkLabel7.Size = New System.Drawing.Size(103, 17)
        Me.LinkLabel7.TabIndex = 8
        Me.LinkLabel7.TabStop = True
        Me.LinkLabel7.Text = "Screen Capture"
        Me.LinkLabel7.VisitedLinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(12, Byte), Integer), CType(CType(196, Byte), Integer))
        '
        'LinkLabel8
        '
        Me.LinkLabel8.ActiveLinkColor = System.Drawing.Color.FromArgb(CType(CType(21, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.LinkLabel8.AutoSize = True
        Me.LinkLabel8.Font = New System.Drawing.Font("Tahoma", 9.9!)
        Me.LinkLabel8.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkLabel8.LinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(12, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.LinkLabel8.Location = New System.Drawing.Point(230, 85)
        Me.LinkLabel8.Name = "LinkLabel8"
        Me.LinkLabel8.Size = New System.Drawing.Size(119, 17)
        Me.LinkLabel8.TabIndex = 9
        Me.LinkLabel8.TabStop = True
        Me.LinkLabel8.Text = "Farbwert ermitteln"
        Me.LinkLabel8.VisitedLinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(12, Byte), Integer), CType(CType(196, Byte), Integer))
        '
        'LinkLabel10
        '
        Me.LinkLabel10.ActiveLinkColor = System.Drawing.Color.FromArgb(CType(CType(21, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.LinkLabel10.AutoSize = True
        Me.LinkLabel10.Font = New System.Drawing.Font("Tahoma", 9.9!)
        Me.LinkLabel10.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkLabel10.LinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(12, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.LinkLabel10.Location = New System.Drawing.Point(230, 129)
        Me.LinkLabel10.Name = "LinkLabel10"
        Me.LinkLabel10.Size = New System.Drawing.Size(119, 34)
        Me.LinkLabel10.TabIndex = 11
        Me.LinkLabel10.TabStop = True
        Me.LinkLabel10.Text = "IP-Adresse und" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Standort ermitteln"
        Me.LinkLabel10.VisitedLinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(12, Byte), Integer), CType(CType(196, Byte), Integer))
        '
        'LinkLabel11
        '
        Me.LinkLabel11.ActiveLinkColor = System.Drawing.Color.FromArgb(CType(CType(21, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.LinkLabel11.AutoSize = True
        Me.LinkLabel11.Font = New System.Drawing.Font("Tahoma", 9.9!)
        Me.LinkLabel11.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkLabel11.LinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(12, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.LinkLabel11.Location = New System.Drawing.Point(230, 196)
        Me.LinkLabel11.Name = "LinkLabel11"
        Me.LinkLabel11.Size = New System.Drawing.Size(113, 17)
        Me.LinkLabel11.TabIndex = 13
        Me.LinkLabel11.TabStop = True
        Me.LinkLabel11.Text = "Operation Center"
        Me.LinkLabel11.VisitedLinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(12, Byte), Integer), CType(CType(196, Byte), Integer))
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Checked = True
        Me.CheckBox1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox1.Location = New System.Drawing.Point(100, 309)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(192, 17)
        Me.CheckBox1.TabIndex = 16
        Me.CheckBox1.Text = "Beim Start von Windows ausführen"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel1.Controls.Add(Me.Moon_3D_Model)
        Me.Panel1.Controls.Add(Me.fullMoon_Image)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.LinkLabel15)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.PictureBox6)
        Me.Panel1.Controls.Add(Me.fullMoon)
        Me.Panel1.Controls.Add(Me.PictureBox2)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.Panel4)
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(1, 33)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Padding = New System.Windows.Forms.Padding(4, 30, 4, 0)
        Me.Panel1.Size = New System.Drawing.Size(406, 256)
        Me.Panel1.TabIndex = 0
        '
        'Moon_3D_Model
        '
        Me.Moon_3D_Model.Image = CType(resources.GetObject("Moon_3D_Model.Image"), System.Drawing.Image)
        Me.Moon_3D_Model.Location = New System.Drawing.Point(232, 2)
        Me.Moon_3D_Model.Name = "Moon_3D_Model"
        Me.Moon_3D_Model.Size = New System.Drawing.Size(24, 28)
        Me.Moon_3D_Model.TabIndex = 21
        Me.Moon_3D_Model.TabStop = False
        Me.Moon_3D_Model.Visible = False
        '
        'fullMoon_Image
        '
        Me.fullMoon_Image.Image = CType(resources.GetObject("fullMoon_Image.Image"), System.Drawing.Image)
        Me.fullMoon_Image.Location = New System.Drawing.Point(184, 2)
        Me.fullMoon_Image.Name = "fullMoon_Image"
        Me.fullMoon_Image.Size = New System.Drawing.Size(39, 39)
        Me.fullMoon_Image.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.fullMoon_Image.TabIndex = 20
        Me.fullMoon_Image.TabStop = False
        Me.fullMoon_Image.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(152, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(362, 2)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(15, 11)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "(c)"
        '
        'LinkLabel15
        '
        Me.LinkLabel15.ActiveLinkColor = System.Drawing.Color.FromArgb(CType(CType(152, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.LinkLabel15.AutoSize = True
        Me.LinkLabel15.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel15.LinkColor = System.Drawing.Color.FromArgb(CType(CType(152, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.LinkLabel15.Location = New System.Drawing.Point(383, 2)
        Me.LinkLabel15.Name = "LinkLabel15"
        Me.LinkLabel15.Size = New System.Drawing.Size(21, 11)
        Me.LinkLabel15.TabIndex = 15
        Me.LinkLabel15.TabStop = True
        Me.LinkLabel15.Text = "Link"
        Me.LinkLabel15.VisitedLinkColor = System.Drawing.Color.FromArgb(CType(CType(152, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(160, Byte), Integer))
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(8, 207)
        Me.Label1.MaximumSize = New System.Drawing.Size(384, 44)
        Me.Label1.MinimumSize = New System.Drawing.Size(384, 44)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(384, 44)
        Me.Label1.TabIndex = 1
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PictureBox6
        '
        Me.PictureBox6.BackColor = System.Drawing.Color.Gray
        Me.PictureBox6.Location = New System.Drawing.Point(0, 209)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(1000, 1)
        Me.PictureBox6.TabIndex = 19
        Me.PictureBox6.TabStop = False
        '
        'fullMoon
        '
        Me.fullMoon.Location = New System.Drawing.Point(1, 2)
        Me.fullMoon.Name = "fullMoon"
        Me.fullMoon.Size = New System.Drawing.Size(39, 39)
        Me.fullMoon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.fullMoon.TabIndex = 18
        Me.fullMoon.TabStop = False
        Me.fullMoon.Visible = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.Gray
        Me.PictureBox2.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(1000, 1)
        Me.PictureBox2.TabIndex = 16
        Me.PictureBox2.TabStop = False
        '
        'Label7
        '
        Me.Label7.AutoEllipsis = True
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(152, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(428, 20)
        Me.Label7.MaximumSize = New System.Drawing.Size(340, 16)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(0, 11)
        Me.Label7.TabIndex = 5
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.Transparent
        Me.Panel4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel4.Controls.Add(Me.WeltzeitLAN)
        Me.Panel4.Controls.Add(Me.WeltzeitPEK)
        Me.Panel4.Controls.Add(Me.WeltzeitKAP)
        Me.Panel4.Controls.Add(Me.WeltzeitLND)
        Me.Panel4.Controls.Add(Me.WeltzeitNYC)
        Me.Panel4.Controls.Add(Me.WeltzeitRIO)
        Me.Panel4.Controls.Add(Me.WeltzeitMOS)
        Me.Panel4.Controls.Add(Me.WeltzeitANC)
        Me.Panel4.Controls.Add(Me.WeltzeitSYD)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel4.Location = New System.Drawing.Point(4, 30)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(398, 184)
        Me.Panel4.TabIndex = 4
        '
        'WeltzeitLAN
        '
        Me.WeltzeitLAN.AutoSize = True
        Me.WeltzeitLAN.BackColor = System.Drawing.Color.Transparent
        Me.WeltzeitLAN.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.WeltzeitLAN.ForeColor = System.Drawing.Color.White
        Me.WeltzeitLAN.Location = New System.Drawing.Point(42, 70)
        Me.WeltzeitLAN.Name = "WeltzeitLAN"
        Me.WeltzeitLAN.Size = New System.Drawing.Size(28, 12)
        Me.WeltzeitLAN.TabIndex = 8
        Me.WeltzeitLAN.Text = "00:00"
        Me.WeltzeitLAN.Visible = False
        '
        'WeltzeitPEK
        '
        Me.WeltzeitPEK.AutoSize = True
        Me.WeltzeitPEK.BackColor = System.Drawing.Color.Transparent
        Me.WeltzeitPEK.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.WeltzeitPEK.ForeColor = System.Drawing.Color.White
        Me.WeltzeitPEK.Location = New System.Drawing.Point(312, 70)
        Me.WeltzeitPEK.Name = "WeltzeitPEK"
        Me.WeltzeitPEK.Size = New System.Drawing.Size(28, 12)
        Me.WeltzeitPEK.TabIndex = 7
        Me.WeltzeitPEK.Text = "00:00"
        Me.WeltzeitPEK.Visible = False
        '
        'WeltzeitKAP
        '
        Me.WeltzeitKAP.AutoSize = True
        Me.WeltzeitKAP.BackColor = System.Drawing.Color.Transparent
        Me.WeltzeitKAP.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.WeltzeitKAP.ForeColor = System.Drawing.Color.White
        Me.WeltzeitKAP.Location = New System.Drawing.Point(197, 119)
        Me.WeltzeitKAP.Name = "WeltzeitKAP"
        Me.WeltzeitKAP.Size = New System.Drawing.Size(28, 12)
        Me.WeltzeitKAP.TabIndex = 6
        Me.WeltzeitKAP.Text = "00:00"
        Me.WeltzeitKAP.Visible = False
        '
        'WeltzeitLND
        '
        Me.WeltzeitLND.AutoSize = True
        Me.WeltzeitLND.BackColor = System.Drawing.Color.Transparent
        Me.WeltzeitLND.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.WeltzeitLND.ForeColor = System.Drawing.Color.White
        Me.WeltzeitLND.Location = New System.Drawing.Point(169, 59)
        Me.WeltzeitLND.Name = "WeltzeitLND"
        Me.WeltzeitLND.Size = New System.Drawing.Size(28, 12)
        Me.WeltzeitLND.TabIndex = 5
        Me.WeltzeitLND.Text = "00:00"
        Me.WeltzeitLND.Visible = False
        '
        'WeltzeitNYC
        '
        Me.WeltzeitNYC.AutoSize = True
        Me.WeltzeitNYC.BackColor = System.Drawing.Color.Transparent
        Me.WeltzeitNYC.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.WeltzeitNYC.ForeColor = System.Drawing.Color.White
        Me.WeltzeitNYC.Location = New System.Drawing.Point(98, 70)
        Me.WeltzeitNYC.Name = "WeltzeitNYC"
        Me.WeltzeitNYC.Size = New System.Drawing.Size(28, 12)
        Me.WeltzeitNYC.TabIndex = 4
        Me.WeltzeitNYC.Text = "00:00"
        Me.WeltzeitNYC.Visible = False
        '
        'WeltzeitRIO
        '
        Me.WeltzeitRIO.AutoSize = True
        Me.WeltzeitRIO.BackColor = System.Drawing.Color.Transparent
        Me.WeltzeitRIO.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.WeltzeitRIO.ForeColor = System.Drawing.Color.White
        Me.WeltzeitRIO.Location = New System.Drawing.Point(118, 119)
        Me.WeltzeitRIO.Name = "WeltzeitRIO"
        Me.WeltzeitRIO.Size = New System.Drawing.Size(28, 12)
        Me.WeltzeitRIO.TabIndex = 3
        Me.WeltzeitRIO.Text = "00:00"
        Me.WeltzeitRIO.Visible = False
        '
        'WeltzeitMOS
        '
        Me.WeltzeitMOS.AutoSize = True
        Me.WeltzeitMOS.BackColor = System.Drawing.Color.Transparent
        Me.WeltzeitMOS.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.WeltzeitMOS.ForeColor = System.Drawing.Color.White
        Me.WeltzeitMOS.Location = New System.Drawing.Point(212, 59)
        Me.WeltzeitMOS.Name = "WeltzeitMOS"
        Me.WeltzeitMOS.Size = New System.Drawing.Size(28, 12)
        Me.WeltzeitMOS.TabIndex = 2
        Me.WeltzeitMOS.Text = "00:00"
        Me.WeltzeitMOS.Visible = False
        '
        'WeltzeitANC
        '
        Me.WeltzeitANC.AutoSize = True
        Me.WeltzeitANC.BackColor = System.Drawing.Color.Transparent
        Me.WeltzeitANC.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.WeltzeitANC.ForeColor = System.Drawing.Color.White
        Me.WeltzeitANC.Location = New System.Drawing.Point(7, 49)
        Me.WeltzeitANC.Name = "WeltzeitANC"
        Me.WeltzeitANC.Size = New System.Drawing.Size(28, 12)
        Me.WeltzeitANC.TabIndex = 1
        Me.WeltzeitANC.Text = "00:00"
        Me.WeltzeitANC.Visible = False
        '
        'WeltzeitSYD
        '
        Me.WeltzeitSYD.AutoSize = True
        Me.WeltzeitSYD.BackColor = System.Drawing.Color.Transparent
        Me.WeltzeitSYD.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.WeltzeitSYD.ForeColor = System.Drawing.Color.White
        Me.WeltzeitSYD.Location = New System.Drawing.Point(333, 118)
        Me.WeltzeitSYD.Name = "WeltzeitSYD"
        Me.WeltzeitSYD.Size = New System.Drawing.Size(28, 12)
        Me.WeltzeitSYD.TabIndex = 0
        Me.WeltzeitSYD.Text = "00:00"
        Me.WeltzeitSYD.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(4000, 24)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(432, 203)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'Meldungen
        '
        Me.Meldungen.FormattingEnabled = True
        Me.Meldungen.Location = New System.Drawing.Point(161, 520)
        Me.Meldungen.Name = "Meldungen"
        Me.Meldungen.Size = New System.Drawing.Size(91, 43)
        Me.Meldungen.TabIndex = 13
        Me.Meldungen.Visible = False
        '
        'Timer2
        '
        Me.Timer2.Interval = 5000
        '
        'LinkLabel12
        '
        Me.LinkLabel12.ActiveLinkColor = System.Drawing.Color.FromArgb(CType(CType(21, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.LinkLabel12.AutoSize = True
        Me.LinkLabel12.Font = New System.Drawing.Font("Tahoma", 9.9!)
        Me.LinkLabel12.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkLabel12.LinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(12, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.LinkLabel12.Location = New System.Drawing.Point(43, 196)
        Me.LinkLabel12.Name = "LinkLabel12"
        Me.LinkLabel12.Size = New System.Drawing.Size(94, 17)
        Me.LinkLabel12.TabIndex = 7
        Me.LinkLabel12.TabStop = True
        Me.LinkLabel12.Text = "Textbausteine"
        Me.LinkLabel12.VisitedLinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(12, Byte), Integer), CType(CType(196, Byte), Integer))
        '
        'LinkLabel13
        '
        Me.LinkLabel13.ActiveLinkColor = System.Drawing.Color.FromArgb(CType(CType(21, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.LinkLabel13.AutoSize = True
        Me.LinkLabel13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel13.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkLabel13.LinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(12, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.LinkLabel13.Location = New System.Drawing.Point(156, 256)
        Me.LinkLabel13.Name = "LinkLabel13"
        Me.LinkLabel13.Size = New System.Drawing.Size(82, 15)
        Me.LinkLabel13.TabIndex = 14
        Me.LinkLabel13.TabStop = True
        Me.LinkLabel13.Text = "Einstellungen"
        Me.LinkLabel13.VisitedLinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(12, Byte), Integer), CType(CType(196, Byte), Integer))
        '
        'Timer3
        '
        Me.Timer3.Interval = 250
        '
        'LinkLabel14
        '
        Me.LinkLabel14.ActiveLinkColor = System.Drawing.Color.FromArgb(CType(CType(21, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.LinkLabel14.AutoSize = True
        Me.LinkLabel14.Font = New System.Drawing.Font("Tahoma", 9.9!)
        Me.LinkLabel14.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkLabel14.LinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(12, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.LinkLabel14.Location = New System.Drawing.Point(230, 107)
        Me.LinkLabel14.Name = "LinkLabel14"
        Me.LinkLabel14.Size = New System.Drawing.Size(126, 17)
        Me.LinkLabel14.TabIndex = 10
        Me.LinkLabel14.TabStop = True
        Me.LinkLabel14.Text = "Download-Manager"
        Me.LinkLabel14.VisitedLinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(12, Byte), Integer), CType(CType(196, Byte), Integer))
        '
        'mirror
        '
        Me.mirror.ActiveLinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.mirror.AutoSize = True
        Me.mirror.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mirror.LinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.mirror.Location = New System.Drawing.Point(2430, 900)
        Me.mirror.Name = "mirror"
        Me.mirror.Size = New System.Drawing.Size(46, 18)
        Me.mirror.TabIndex = 17
        Me.mirror.TabStop = True
        Me.mirror.Text = "mirror"
        Me.mirror.Visible = False
        Me.mirror.VisitedLinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(160, Byte), Integer))
        '
        'mirror2
        '
        Me.mirror2.AutoSize = True
        Me.mirror2.Font = New System.Drawing.Font("Tahoma", 12.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mirror2.Location = New System.Drawing.Point(2430, 900)
        Me.mirror2.Name = "mirror2"
        Me.mirror2.Size = New System.Drawing.Size(15, 21)
        Me.mirror2.TabIndex = 18
        Me.mirror2.Text = "."
        Me.mirror2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.mirror2.Visible = False
        '
        'Timer4
        '
        Me.Timer4.Interval = 5000
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Sym4)
        Me.Panel2.Controls.Add(Me.LinkLabel29)
        Me.Panel2.Controls.Add(Me.LinkLabel34)
        Me.Panel2.Controls.Add(Me.LinkLabel1)
        Me.Panel2.Controls.Add(Me.tabBegin)
        Me.Panel2.Controls.Add(Me.Sym3)
        Me.Panel2.Controls.Add(Me.LinkLabel2)
        Me.Panel2.Controls.Add(Me.LinkLabel3)
        Me.Panel2.Controls.Add(Me.Sym2)
        Me.Panel2.Controls.Add(Me.LinkLabel14)
        Me.Panel2.Controls.Add(Me.LinkLabel4)
        Me.Panel2.Controls.Add(Me.LinkLabel13)
        Me.Panel2.Controls.Add(Me.Sym1)
        Me.Panel2.Controls.Add(Me.LinkLabel5)
        Me.Panel2.Controls.Add(Me.LinkLabel12)
        Me.Panel2.Controls.Add(Me.LinkLabel6)
        Me.Panel2.Controls.Add(Me.LinkLabel7)
        Me.Panel2.Controls.Add(Me.LinkLabel8)
        Me.Panel2.Controls.Add(Me.CheckBox1)
        Me.Panel2.Controls.Add(Me.LinkLabel11)
        Me.Panel2.Controls.Add(Me.LinkLabel10)
        Me.Panel2.Location = New System.Drawing.Point(4, 4)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(396, 355)
        Me.Panel2.TabIndex = 19
        '
        'Sym4
        '
        Me.Sym4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Sym4.Image = CType(resources.GetObject("Sym4.Image"), System.Drawing.Image)
        Me.Sym4.Location = New System.Drawing.Point(3, 3)
        Me.Sym4.Name = "Sym4"
        Me.Sym4.Size = New System.Drawing.Size(30, 28)
        Me.Sym4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Sym4.TabIndex = 17
        Me.Sym4.TabStop = False
        '
        'LinkLabel29
        '
        Me.LinkLabel29.ActiveLinkColor = System.Drawing.Color.FromArgb(CType(CType(21, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.LinkLabel29.AutoSize = True
        Me.LinkLabel29.Font = New System.Drawing.Font("Tahoma", 9.9!)
        Me.LinkLabel29.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkLabel29.LinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(12, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.LinkLabel29.Location = New System.Drawing.Point(43, 107)
        Me.LinkLabel29.Name = "LinkLabel29"
        Me.LinkLabel29.Size = New System.Drawing.Size(133, 17)
        Me.LinkLabel29.TabIndex = 3
        Me.LinkLabel29.TabStop = True
        Me.LinkLabel29.Text = "Symbole und Emojis"
        Me.LinkLabel29.VisitedLinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(12, Byte), Integer), CType(CType(196, Byte), Integer))
        '
        'LinkLabel34
        '
        Me.LinkLabel34.ActiveLinkColor = System.Drawing.Color.FromArgb(CType(CType(21, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.LinkLabel34.AutoSize = True
        Me.LinkLabel34.Font = New System.Drawing.Font("Tahoma", 9.9!)
        Me.LinkLabel34.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkLabel34.LinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(12, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.LinkLabel34.Location = New System.Drawing.Point(43, 151)
        Me.LinkLabel34.Name = "LinkLabel34"
        Me.LinkLabel34.Size = New System.Drawing.Size(60, 17)
        Me.LinkLabel34.TabIndex = 5
        Me.LinkLabel34.TabStop = True
        Me.LinkLabel34.Text = "Kalender"
        Me.LinkLabel34.VisitedLinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(12, Byte), Integer), CType(CType(196, Byte), Integer))
        '
        'LinkLabel1
        '
        Me.LinkLabel1.ActiveLinkColor = System.Drawing.Color.FromArgb(CType(CType(21, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel1.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkLabel1.LinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(12, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.LinkLabel1.Location = New System.Drawing.Point(147, 279)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(101, 15)
        Me.LinkLabel1.TabIndex = 15
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Wartung des PCs"
        Me.LinkLabel1.VisitedLinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(12, Byte), Integer), CType(CType(196, Byte), Integer))
        '
        'tabBegin
        '
        Me.tabBegin.ActiveLinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.tabBegin.AutoSize = True
        Me.tabBegin.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabBegin.LinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.tabBegin.Location = New System.Drawing.Point(-400, -400)
        Me.tabBegin.Name = "tabBegin"
        Me.tabBegin.Size = New System.Drawing.Size(40, 16)
        Me.tabBegin.TabIndex = 0
        Me.tabBegin.TabStop = True
        Me.tabBegin.Text = "Editor"
        Me.tabBegin.VisitedLinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(160, Byte), Integer))
        '
        'Sym3
        '
        Me.Sym3.Image = CType(resources.GetObject("Sym3.Image"), System.Drawing.Image)
        Me.Sym3.Location = New System.Drawing.Point(363, 3)
        Me.Sym3.Name = "Sym3"
        Me.Sym3.Size = New System.Drawing.Size(30, 28)
        Me.Sym3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Sym3.TabIndex = 5
        Me.Sym3.TabStop = False
        '
        'Sym2
        '
        Me.Sym2.Image = CType(resources.GetObject("Sym2.Image"), System.Drawing.Image)
        Me.Sym2.Location = New System.Drawing.Point(327, 3)
        Me.Sym2.Name = "Sym2"
        Me.Sym2.Size = New System.Drawing.Size(30, 28)
        Me.Sym2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Sym2.TabIndex = 4
        Me.Sym2.TabStop = False
        '
        'Sym1
        '
        Me.Sym1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Sym1.Image = CType(resources.GetObject("Sym1.Image"), System.Drawing.Image)
        Me.Sym1.Location = New System.Drawing.Point(290, 3)
        Me.Sym1.Name = "Sym1"
        Me.Sym1.Size = New System.Drawing.Size(30, 28)
        Me.Sym1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Sym1.TabIndex = 3
        Me.Sym1.TabStop = False
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.Panel2)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel3.Location = New System.Drawing.Point(1, 361)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(406, 339)
        Me.Panel3.TabIndex = 0
        '
        'Timer5
        '
        Me.Timer5.Interval = 7000
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Panel5.Controls.Add(Me.digitalUhr)
        Me.Panel5.Controls.Add(Me.Panel6)
        Me.Panel5.Controls.Add(Me.Uhr)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel5.Location = New System.Drawing.Point(1, 289)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(406, 72)
        Me.Panel5.TabIndex = 19
        '
        'digitalUhr
        '
        Me.digitalUhr.AutoSize = True
        Me.digitalUhr.ContextMenuStrip = Me.ContextMenuStrip1
        Me.digitalUhr.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.digitalUhr.ForeColor = System.Drawing.Color.White
        Me.digitalUhr.Location = New System.Drawing.Point(39, 25)
        Me.digitalUhr.Name = "digitalUhr"
        Me.digitalUhr.Size = New System.Drawing.Size(80, 24)
        Me.digitalUhr.TabIndex = 2
        Me.digitalUhr.Text = "00:00:00"
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StoppuhrToolStripMenuItem, Me.ToolStripMenuItem2, Me.DatumUndUhrzeitÄndernToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(215, 65)
        '
        'StoppuhrToolStripMenuItem
        '
        Me.StoppuhrToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 2, 0, 2)
        Me.StoppuhrToolStripMenuItem.Name = "StoppuhrToolStripMenuItem"
        Me.StoppuhrToolStripMenuItem.Size = New System.Drawing.Size(214, 22)
        Me.StoppuhrToolStripMenuItem.Text = "&Stoppuhr && Zeitgeber"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Margin = New System.Windows.Forms.Padding(0, 1, 0, 3)
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(211, 6)
        '
        'DatumUndUhrzeitÄndernToolStripMenuItem
        '
        Me.DatumUndUhrzeitÄndernToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 1, 0, 2)
        Me.DatumUndUhrzeitÄndernToolStripMenuItem.Name = "DatumUndUhrzeitÄndernToolStripMenuItem"
        Me.DatumUndUhrzeitÄndernToolStripMenuItem.Size = New System.Drawing.Size(214, 22)
        Me.DatumUndUhrzeitÄndernToolStripMenuItem.Text = "&Datum und Uhrzeit ändern"
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.Label4)
        Me.Panel6.Controls.Add(Me.Label3)
        Me.Panel6.Location = New System.Drawing.Point(128, 12)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(233, 56)
        Me.Panel6.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(0, 30)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(233, 19)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "..."
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(0, 3)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(233, 19)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "..."
        '
        'Uhr
        '
        Me.Uhr.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Uhr.Location = New System.Drawing.Point(51, 8)
        Me.Uhr.Name = "Uhr"
        Me.Uhr.Size = New System.Drawing.Size(56, 56)
        Me.Uhr.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Uhr.TabIndex = 0
        Me.Uhr.TabStop = False
        '
        'Timer7
        '
        Me.Timer7.Interval = 1000
        '
        'Timer8
        '
        Me.Timer8.Interval = 2500
        '
        'Timer9
        '
        Me.Timer9.Interval = 10000
        '
        'Size_Measure
        '
        Me.Size_Measure.Location = New System.Drawing.Point(900, -3000)
        Me.Size_Measure.Name = "Size_Measure"
        Me.Size_Measure.Size = New System.Drawing.Size(84, 120)
        Me.Size_Measure.TabIndex = 21
        Me.Size_Measure.TabStop = False
        Me.Size_Measure.Visible = False
        '
        'Verlauf
        '
        Me.Verlauf.Image = CType(resources.GetObject("Verlauf.Image"), System.Drawing.Image)
        Me.Verlauf.Location = New System.Drawing.Point(8000, 8000)
        Me.Verlauf.Name = "Verlauf"
        Me.Verlauf.Size = New System.Drawing.Size(53, 20)
        Me.Verlauf.TabIndex = 22
        Me.Verlauf.TabStop = False
        Me.Verlauf.Visible = False
        '
        'Button1
        '
        Me.Button1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button1.Location = New System.Drawing.Point(-1000, -100)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 23
        Me.Button1.TabStop = False
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Timer10
        '
        Me.Timer10.Interval = 1800000
        '
        'Timer11
        '
        Me.Timer11.Interval = 500
        '
        'Timer12
        '
        Me.Timer12.Interval = 10000
        '
        'mirror3
        '
        Me.mirror3.AutoSize = True
        Me.mirror3.Font = New System.Drawing.Font("Arial", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mirror3.Location = New System.Drawing.Point(2430, 900)
        Me.mirror3.Name = "mirror3"
        Me.mirror3.Size = New System.Drawing.Size(23, 33)
        Me.mirror3.TabIndex = 24
        Me.mirror3.Text = "."
        Me.mirror3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.mirror3.Visible = False
        '
        'mirror4
        '
        Me.mirror4.AutoSize = True
        Me.mirror4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mirror4.Location = New System.Drawing.Point(2430, 900)
        Me.mirror4.Name = "mirror4"
        Me.mirror4.Size = New System.Drawing.Size(10, 16)
        Me.mirror4.TabIndex = 25
        Me.mirror4.Text = "."
        Me.mirror4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.mirror4.Visible = False
        '
        'mirror5
        '
        Me.mirror5.AutoSize = True
        Me.mirror5.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mirror5.Location = New System.Drawing.Point(2430, 900)
        Me.mirror5.Name = "mirror5"
        Me.mirror5.Size = New System.Drawing.Size(18, 25)
        Me.mirror5.TabIndex = 26
        Me.mirror5.Text = "."
        Me.mirror5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.mirror5.Visible = False
        '
        'maintenancePanel
        '
        Me.maintenancePanel.Controls.Add(Me.hintPanel)
        Me.maintenancePanel.Controls.Add(Me.maintenanceCenterPanel)
        Me.maintenancePanel.Controls.Add(Me.PictureBox4)
        Me.maintenancePanel.Controls.Add(Me.heightMeasure)
        Me.maintenancePanel.Location = New System.Drawing.Point(400, 40)
        Me.maintenancePanel.Name = "maintenancePanel"
        Me.maintenancePanel.Size = New System.Drawing.Size(451, 510)
        Me.maintenancePanel.TabIndex = 27
        Me.maintenancePanel.Visible = False
        '
        'hintPanel
        '
        Me.hintPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.hintPanel.Controls.Add(Me.Label11)
        Me.hintPanel.Location = New System.Drawing.Point(81, 84)
        Me.hintPanel.Name = "hintPanel"
        Me.hintPanel.Size = New System.Drawing.Size(392, 77)
        Me.hintPanel.TabIndex = 22
        Me.hintPanel.Visible = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(10, 14)
        Me.Label11.MaximumSize = New System.Drawing.Size(372, 0)
        Me.Label11.MinimumSize = New System.Drawing.Size(372, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(372, 13)
        Me.Label11.TabIndex = 24
        Me.Label11.Text = "..."
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'maintenanceCenterPanel
        '
        Me.maintenanceCenterPanel.Controls.Add(Me.furtherPanel)
        Me.maintenanceCenterPanel.Controls.Add(Me.troubleshootPanel)
        Me.maintenanceCenterPanel.Controls.Add(Me.Panel9)
        Me.maintenanceCenterPanel.Controls.Add(Me.Label8)
        Me.maintenanceCenterPanel.Controls.Add(Me.LinkLabel16)
        Me.maintenanceCenterPanel.Controls.Add(Me.LinkLabel9)
        Me.maintenanceCenterPanel.Controls.Add(Me.LinkLabel17)
        Me.maintenanceCenterPanel.Controls.Add(Me.LinkLabel18)
        Me.maintenanceCenterPanel.Controls.Add(Me.LinkLabel23)
        Me.maintenanceCenterPanel.Controls.Add(Me.LinkLabel19)
        Me.maintenanceCenterPanel.Controls.Add(Me.LinkLabel22)
        Me.maintenanceCenterPanel.Controls.Add(Me.LinkLabel20)
        Me.maintenanceCenterPanel.Controls.Add(Me.LinkLabel21)
        Me.maintenanceCenterPanel.Location = New System.Drawing.Point(36, 145)
        Me.maintenanceCenterPanel.Name = "maintenanceCenterPanel"
        Me.maintenanceCenterPanel.Size = New System.Drawing.Size(281, 370)
        Me.maintenanceCenterPanel.TabIndex = 19
        '
        'furtherPanel
        '
        Me.furtherPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.furtherPanel.Controls.Add(Me.LinkLabel32)
        Me.furtherPanel.Controls.Add(Me.LinkLabel31)
        Me.furtherPanel.Controls.Add(Me.LinkLabel30)
        Me.furtherPanel.Location = New System.Drawing.Point(100, 99)
        Me.furtherPanel.Name = "furtherPanel"
        Me.furtherPanel.Size = New System.Drawing.Size(241, 154)
        Me.furtherPanel.TabIndex = 19
        Me.furtherPanel.Visible = False
        '
        'LinkLabel32
        '
        Me.LinkLabel32.ActiveLinkColor = System.Drawing.Color.FromArgb(CType(CType(21, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.LinkLabel32.AutoSize = True
        Me.LinkLabel32.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel32.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkLabel32.LinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(12, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.LinkLabel32.Location = New System.Drawing.Point(9, 108)
        Me.LinkLabel32.MaximumSize = New System.Drawing.Size(230, 0)
        Me.LinkLabel32.Name = "LinkLabel32"
        Me.LinkLabel32.Size = New System.Drawing.Size(217, 32)
        Me.LinkLabel32.TabIndex = 29
        Me.LinkLabel32.TabStop = True
        Me.LinkLabel32.Text = "Der Bildschirminhalt ist um 90° oder 180° gedreht"
        Me.LinkLabel32.VisitedLinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(12, Byte), Integer), CType(CType(196, Byte), Integer))
        '
        'LinkLabel31
        '
        Me.LinkLabel31.ActiveLinkColor = System.Drawing.Color.FromArgb(CType(CType(21, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.LinkLabel31.AutoSize = True
        Me.LinkLabel31.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel31.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkLabel31.LinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(12, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.LinkLabel31.Location = New System.Drawing.Point(9, 50)
        Me.LinkLabel31.MaximumSize = New System.Drawing.Size(230, 0)
        Me.LinkLabel31.Name = "LinkLabel31"
        Me.LinkLabel31.Size = New System.Drawing.Size(198, 48)
        Me.LinkLabel31.TabIndex = 27
        Me.LinkLabel31.TabStop = True
        Me.LinkLabel31.Text = "Ich habe einen weiteren Desktop geöffnet. Wie gelange ich zum ursprünglichen Deskt" &
    "op zurück?"
        Me.LinkLabel31.VisitedLinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(12, Byte), Integer), CType(CType(196, Byte), Integer))
        '
        'LinkLabel30
        '
        Me.LinkLabel30.ActiveLinkColor = System.Drawing.Color.FromArgb(CType(CType(21, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.LinkLabel30.AutoSize = True
        Me.LinkLabel30.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel30.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkLabel30.LinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(12, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.LinkLabel30.Location = New System.Drawing.Point(9, 8)
        Me.LinkLabel30.MaximumSize = New System.Drawing.Size(230, 0)
        Me.LinkLabel30.Name = "LinkLabel30"
        Me.LinkLabel30.Size = New System.Drawing.Size(203, 32)
        Me.LinkLabel30.TabIndex = 26
        Me.LinkLabel30.TabStop = True
        Me.LinkLabel30.Text = "Der Bildschirminhalt wird plötzlich gelblich dargestellt"
        Me.LinkLabel30.VisitedLinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(12, Byte), Integer), CType(CType(196, Byte), Integer))
        '
        'troubleshootPanel
        '
        Me.troubleshootPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.troubleshootPanel.Controls.Add(Me.LinkLabel28)
        Me.troubleshootPanel.Controls.Add(Me.Label9)
        Me.troubleshootPanel.Controls.Add(Me.LinkLabel24)
        Me.troubleshootPanel.Location = New System.Drawing.Point(24, 99)
        Me.troubleshootPanel.Name = "troubleshootPanel"
        Me.troubleshootPanel.Size = New System.Drawing.Size(241, 81)
        Me.troubleshootPanel.TabIndex = 18
        Me.troubleshootPanel.Visible = False
        '
        'LinkLabel28
        '
        Me.LinkLabel28.ActiveLinkColor = System.Drawing.Color.FromArgb(CType(CType(21, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.LinkLabel28.AutoSize = True
        Me.LinkLabel28.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel28.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkLabel28.LinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(12, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.LinkLabel28.Location = New System.Drawing.Point(9, 53)
        Me.LinkLabel28.Name = "LinkLabel28"
        Me.LinkLabel28.Size = New System.Drawing.Size(170, 16)
        Me.LinkLabel28.TabIndex = 24
        Me.LinkLabel28.TabStop = True
        Me.LinkLabel28.Text = "Anzeige-Problembehandlung"
        Me.LinkLabel28.VisitedLinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(12, Byte), Integer), CType(CType(196, Byte), Integer))
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(9, 7)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(122, 13)
        Me.Label9.TabIndex = 22
        Me.Label9.Text = "Wählen Sie eine Option:"
        '
        'LinkLabel24
        '
        Me.LinkLabel24.ActiveLinkColor = System.Drawing.Color.FromArgb(CType(CType(21, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.LinkLabel24.AutoSize = True
        Me.LinkLabel24.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel24.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkLabel24.LinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(12, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.LinkLabel24.Location = New System.Drawing.Point(9, 29)
        Me.LinkLabel24.Name = "LinkLabel24"
        Me.LinkLabel24.Size = New System.Drawing.Size(177, 16)
        Me.LinkLabel24.TabIndex = 18
        Me.LinkLabel24.TabStop = True
        Me.LinkLabel24.Text = "Windows-Problembehandlung"
        Me.LinkLabel24.VisitedLinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(12, Byte), Integer), CType(CType(196, Byte), Integer))
        '
        'Panel9
        '
        Me.Panel9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel9.Location = New System.Drawing.Point(532, 255)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(125, 48)
        Me.Panel9.TabIndex = 19
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(30, 8)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(133, 20)
        Me.Label8.TabIndex = 16
        Me.Label8.Text = "Wartung des PCs"
        '
        'LinkLabel16
        '
        Me.LinkLabel16.ActiveLinkColor = System.Drawing.Color.FromArgb(CType(CType(21, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.LinkLabel16.AutoSize = True
        Me.LinkLabel16.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel16.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkLabel16.LinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(12, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.LinkLabel16.Location = New System.Drawing.Point(30, 46)
        Me.LinkLabel16.Name = "LinkLabel16"
        Me.LinkLabel16.Size = New System.Drawing.Size(219, 16)
        Me.LinkLabel16.TabIndex = 8
        Me.LinkLabel16.TabStop = True
        Me.LinkLabel16.Text = "Informationen zu diesem PC erhalten"
        Me.LinkLabel16.VisitedLinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(12, Byte), Integer), CType(CType(196, Byte), Integer))
        '
        'LinkLabel9
        '
        Me.LinkLabel9.ActiveLinkColor = System.Drawing.Color.FromArgb(CType(CType(21, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.LinkLabel9.AutoSize = True
        Me.LinkLabel9.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel9.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkLabel9.LinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(12, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.LinkLabel9.Location = New System.Drawing.Point(30, 78)
        Me.LinkLabel9.Name = "LinkLabel9"
        Me.LinkLabel9.Size = New System.Drawing.Size(192, 16)
        Me.LinkLabel9.TabIndex = 9
        Me.LinkLabel9.TabStop = True
        Me.LinkLabel9.Text = "Probleme mit Windows beheben"
        Me.LinkLabel9.VisitedLinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(12, Byte), Integer), CType(CType(196, Byte), Integer))
        '
        'LinkLabel17
        '
        Me.LinkLabel17.ActiveLinkColor = System.Drawing.Color.FromArgb(CType(CType(21, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.LinkLabel17.AutoSize = True
        Me.LinkLabel17.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel17.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkLabel17.LinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(12, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.LinkLabel17.Location = New System.Drawing.Point(30, 110)
        Me.LinkLabel17.Name = "LinkLabel17"
        Me.LinkLabel17.Size = New System.Drawing.Size(144, 16)
        Me.LinkLabel17.TabIndex = 10
        Me.LinkLabel17.TabStop = True
        Me.LinkLabel17.Text = "Ein Laufwerk bereinigen"
        Me.LinkLabel17.VisitedLinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(12, Byte), Integer), CType(CType(196, Byte), Integer))
        '
        'LinkLabel18
        '
        Me.LinkLabel18.ActiveLinkColor = System.Drawing.Color.FromArgb(CType(CType(21, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.LinkLabel18.AutoSize = True
        Me.LinkLabel18.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel18.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkLabel18.LinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(12, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.LinkLabel18.Location = New System.Drawing.Point(30, 134)
        Me.LinkLabel18.Name = "LinkLabel18"
        Me.LinkLabel18.Size = New System.Drawing.Size(121, 16)
        Me.LinkLabel18.TabIndex = 11
        Me.LinkLabel18.TabStop = True
        Me.LinkLabel18.Text = "Ein Laufwerk prüfen"
        Me.LinkLabel18.VisitedLinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(12, Byte), Integer), CType(CType(196, Byte), Integer))
        '
        'LinkLabel23
        '
        Me.LinkLabel23.ActiveLinkColor = System.Drawing.Color.FromArgb(CType(CType(21, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.LinkLabel23.AutoSize = True
        Me.LinkLabel23.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel23.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkLabel23.LinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(12, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.LinkLabel23.Location = New System.Drawing.Point(30, 274)
        Me.LinkLabel23.Name = "LinkLabel23"
        Me.LinkLabel23.Size = New System.Drawing.Size(45, 16)
        Me.LinkLabel23.TabIndex = 16
        Me.LinkLabel23.TabStop = True
        Me.LinkLabel23.Text = "Zurück"
        Me.LinkLabel23.VisitedLinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(12, Byte), Integer), CType(CType(196, Byte), Integer))
        '
        'LinkLabel19
        '
        Me.LinkLabel19.ActiveLinkColor = System.Drawing.Color.FromArgb(CType(CType(21, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.LinkLabel19.AutoSize = True
        Me.LinkLabel19.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel19.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkLabel19.LinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(12, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.LinkLabel19.Location = New System.Drawing.Point(30, 158)
        Me.LinkLabel19.Name = "LinkLabel19"
        Me.LinkLabel19.Size = New System.Drawing.Size(145, 16)
        Me.LinkLabel19.TabIndex = 12
        Me.LinkLabel19.TabStop = True
        Me.LinkLabel19.Text = "Ein Laufwerk optimieren"
        Me.LinkLabel19.VisitedLinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(12, Byte), Integer), CType(CType(196, Byte), Integer))
        '
        'LinkLabel22
        '
        Me.LinkLabel22.ActiveLinkColor = System.Drawing.Color.FromArgb(CType(CType(21, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.LinkLabel22.AutoSize = True
        Me.LinkLabel22.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel22.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkLabel22.LinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(12, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.LinkLabel22.Location = New System.Drawing.Point(30, 238)
        Me.LinkLabel22.Name = "LinkLabel22"
        Me.LinkLabel22.Size = New System.Drawing.Size(180, 16)
        Me.LinkLabel22.TabIndex = 15
        Me.LinkLabel22.TabStop = True
        Me.LinkLabel22.Text = "Die Systemsteuerung aufrufen"
        Me.LinkLabel22.VisitedLinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(12, Byte), Integer), CType(CType(196, Byte), Integer))
        '
        'LinkLabel20
        '
        Me.LinkLabel20.ActiveLinkColor = System.Drawing.Color.FromArgb(CType(CType(21, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.LinkLabel20.AutoSize = True
        Me.LinkLabel20.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel20.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkLabel20.LinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(12, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.LinkLabel20.Location = New System.Drawing.Point(30, 182)
        Me.LinkLabel20.Name = "LinkLabel20"
        Me.LinkLabel20.Size = New System.Drawing.Size(213, 16)
        Me.LinkLabel20.TabIndex = 13
        Me.LinkLabel20.TabStop = True
        Me.LinkLabel20.Text = "Daten von einer CD oder DVD retten"
        Me.LinkLabel20.VisitedLinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(12, Byte), Integer), CType(CType(196, Byte), Integer))
        '
        'LinkLabel21
        '
        Me.LinkLabel21.ActiveLinkColor = System.Drawing.Color.FromArgb(CType(CType(21, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.LinkLabel21.AutoSize = True
        Me.LinkLabel21.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel21.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkLabel21.LinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(12, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.LinkLabel21.Location = New System.Drawing.Point(30, 214)
        Me.LinkLabel21.Name = "LinkLabel21"
        Me.LinkLabel21.Size = New System.Drawing.Size(168, 16)
        Me.LinkLabel21.TabIndex = 14
        Me.LinkLabel21.TabStop = True
        Me.LinkLabel21.Text = "Ein Programm deinstallieren"
        Me.LinkLabel21.VisitedLinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(12, Byte), Integer), CType(CType(196, Byte), Integer))
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.Gray
        Me.PictureBox4.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox4.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(451, 1)
        Me.PictureBox4.TabIndex = 21
        Me.PictureBox4.TabStop = False
        '
        'heightMeasure
        '
        Me.heightMeasure.Location = New System.Drawing.Point(365, 56)
        Me.heightMeasure.Name = "heightMeasure"
        Me.heightMeasure.Size = New System.Drawing.Size(20, 40)
        Me.heightMeasure.TabIndex = 20
        Me.heightMeasure.Visible = False
        '
        'Timer13
        '
        Me.Timer13.Interval = 50000
        '
        'Timer14
        '
        Me.Timer14.Interval = 30
        '
        'Timer15
        '
        Me.Timer15.Interval = 30
        '
        'lang
        '
        Me.lang.AutoSize = True
        Me.lang.Location = New System.Drawing.Point(9, 405)
        Me.lang.Name = "lang"
        Me.lang.Size = New System.Drawing.Size(13, 13)
        Me.lang.TabIndex = 28
        Me.lang.Text = "0"
        Me.lang.Visible = False
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.MenuStrip1.ImageScalingSize = New System.Drawing.Size(28, 28)
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1})
        Me.MenuStrip1.Location = New System.Drawing.Point(-500, -500)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Padding = New System.Windows.Forms.Padding(4, 2, 0, 2)
        Me.MenuStrip1.Size = New System.Drawing.Size(202, 24)
        Me.MenuStrip1.TabIndex = 29
        Me.MenuStrip1.Text = "MenuStrip1"
        Me.MenuStrip1.Visible = False
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HelpToolStripMenuItem, Me.VoiceInputToolStripMenuItem, Me.SearchToolStripMenuItem, Me.HistoryToolStripMenuItem, Me.BookmarksToolStripMenuItem})
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(22, 20)
        Me.ToolStripMenuItem1.Text = " "
        Me.ToolStripMenuItem1.Visible = False
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F1
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.HelpToolStripMenuItem.Text = "Help"
        Me.HelpToolStripMenuItem.Visible = False
        '
        'VoiceInputToolStripMenuItem
        '
        Me.VoiceInputToolStripMenuItem.Name = "VoiceInputToolStripMenuItem"
        Me.VoiceInputToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.V), System.Windows.Forms.Keys)
        Me.VoiceInputToolStripMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.VoiceInputToolStripMenuItem.Text = "Voice Input"
        '
        'SearchToolStripMenuItem
        '
        Me.SearchToolStripMenuItem.Name = "SearchToolStripMenuItem"
        Me.SearchToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.SearchToolStripMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.SearchToolStripMenuItem.Text = "Search"
        '
        'HistoryToolStripMenuItem
        '
        Me.HistoryToolStripMenuItem.Name = "HistoryToolStripMenuItem"
        Me.HistoryToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.H), System.Windows.Forms.Keys)
        Me.HistoryToolStripMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.HistoryToolStripMenuItem.Text = "History"
        '
        'BookmarksToolStripMenuItem
        '
        Me.BookmarksToolStripMenuItem.Name = "BookmarksToolStripMenuItem"
        Me.BookmarksToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.B), System.Windows.Forms.Keys)
        Me.BookmarksToolStripMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.BookmarksToolStripMenuItem.Text = "Bookmarks"
        '
        'Mover_B
        '
        Me.Mover_B.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.Mover_B.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Mover_B.Location = New System.Drawing.Point(0, 686)
        Me.Mover_B.Name = "Mover_B"
        Me.Mover_B.Size = New System.Drawing.Size(1000, 1)
        Me.Mover_B.TabIndex = 56
        '
        'Mover_T
        '
        Me.Mover_T.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.Mover_T.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Mover_T.Dock = System.Windows.Forms.DockStyle.Top
        Me.Mover_T.Location = New System.Drawing.Point(1, 0)
        Me.Mover_T.Name = "Mover_T"
        Me.Mover_T.Size = New System.Drawing.Size(406, 1)
        Me.Mover_T.TabIndex = 57
        '
        'Mover_L
        '
        Me.Mover_L.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.Mover_L.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Mover_L.Dock = System.Windows.Forms.DockStyle.Left
        Me.Mover_L.Location = New System.Drawing.Point(0, 0)
        Me.Mover_L.Name = "Mover_L"
        Me.Mover_L.Size = New System.Drawing.Size(1, 700)
        Me.Mover_L.TabIndex = 58
        '
        'Mover_R
        '
        Me.Mover_R.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.Mover_R.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Mover_R.Dock = System.Windows.Forms.DockStyle.Right
        Me.Mover_R.Location = New System.Drawing.Point(407, 0)
        Me.Mover_R.Name = "Mover_R"
        Me.Mover_R.Size = New System.Drawing.Size(1, 700)
        Me.Mover_R.TabIndex = 59
        '
        'Header
        '
        Me.Header.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.Header.Controls.Add(Me.dekorPanelTop2)
        Me.Header.Controls.Add(Me.dekorPanelTop)
        Me.Header.Controls.Add(Me.PictureBox10)
        Me.Header.Controls.Add(Me.windowPanel0)
        Me.Header.Controls.Add(Me.ThreeD6)
        Me.Header.Controls.Add(Me.Label13)
        Me.Header.Dock = System.Windows.Forms.DockStyle.Top
        Me.Header.Location = New System.Drawing.Point(1, 1)
        Me.Header.Name = "Header"
        Me.Header.Padding = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.Header.Size = New System.Drawing.Size(406, 32)
        Me.Header.TabIndex = 60
        '
        'dekorPanelTop2
        '
        Me.dekorPanelTop2.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.dekorPanelTop2.Cursor = System.Windows.Forms.Cursors.Default
        Me.dekorPanelTop2.Location = New System.Drawing.Point(1, 0)
        Me.dekorPanelTop2.Name = "dekorPanelTop2"
        Me.dekorPanelTop2.Size = New System.Drawing.Size(404, 1)
        Me.dekorPanelTop2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.dekorPanelTop2.TabIndex = 67
        Me.dekorPanelTop2.TabStop = False
        '
        'dekorPanelTop
        '
        Me.dekorPanelTop.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.dekorPanelTop.Cursor = System.Windows.Forms.Cursors.Default
        Me.dekorPanelTop.Location = New System.Drawing.Point(81, 1)
        Me.dekorPanelTop.Name = "dekorPanelTop"
        Me.dekorPanelTop.Size = New System.Drawing.Size(242, 3)
        Me.dekorPanelTop.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.dekorPanelTop.TabIndex = 66
        Me.dekorPanelTop.TabStop = False
        '
        'PictureBox10
        '
        Me.PictureBox10.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox10.Image = CType(resources.GetObject("PictureBox10.Image"), System.Drawing.Image)
        Me.PictureBox10.Location = New System.Drawing.Point(6, 6)
        Me.PictureBox10.Name = "PictureBox10"
        Me.PictureBox10.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox10.TabIndex = 64
        Me.PictureBox10.TabStop = False
        '
        'windowPanel0
        '
        Me.windowPanel0.BackColor = System.Drawing.Color.Transparent
        Me.windowPanel0.Controls.Add(Me.PictureBox5)
        Me.windowPanel0.Controls.Add(Me.PictureBox7)
        Me.windowPanel0.Location = New System.Drawing.Point(351, 6)
        Me.windowPanel0.Name = "windowPanel0"
        Me.windowPanel0.Size = New System.Drawing.Size(55, 18)
        Me.windowPanel0.TabIndex = 61
        '
        'PictureBox5
        '
        Me.PictureBox5.AccessibleDescription = "Schließen"
        Me.PictureBox5.Image = CType(resources.GetObject("PictureBox5.Image"), System.Drawing.Image)
        Me.PictureBox5.Location = New System.Drawing.Point(30, 1)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(18, 16)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox5.TabIndex = 2
        Me.PictureBox5.TabStop = False
        '
        'PictureBox7
        '
        Me.PictureBox7.AccessibleDescription = "Minimieren"
        Me.PictureBox7.Image = CType(resources.GetObject("PictureBox7.Image"), System.Drawing.Image)
        Me.PictureBox7.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(18, 16)
        Me.PictureBox7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox7.TabIndex = 0
        Me.PictureBox7.TabStop = False
        '
        'ThreeD6
        '
        Me.ThreeD6.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ThreeD6.Location = New System.Drawing.Point(0, 30)
        Me.ThreeD6.Name = "ThreeD6"
        Me.ThreeD6.Size = New System.Drawing.Size(406, 1)
        Me.ThreeD6.TabIndex = 60
        Me.ThreeD6.TabStop = False
        '
        'Label13
        '
        Me.Label13.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label13.Font = New System.Drawing.Font("Segoe UI Semibold", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label13.ForeColor = System.Drawing.Color.White
        Me.Label13.Location = New System.Drawing.Point(0, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.Label13.Size = New System.Drawing.Size(406, 31)
        Me.Label13.TabIndex = 0
        Me.Label13.Text = "Operation Center Schnellzugriff"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Timer16
        '
        Me.Timer16.Interval = 1000
        '
        'Timer17
        '
        Me.Timer17.Interval = 20
        '
        'dekorPanelBottom
        '
        Me.dekorPanelBottom.BackColor = System.Drawing.Color.Black
        Me.dekorPanelBottom.Location = New System.Drawing.Point(100, 500)
        Me.dekorPanelBottom.Name = "dekorPanelBottom"
        Me.dekorPanelBottom.Size = New System.Drawing.Size(200, 1)
        Me.dekorPanelBottom.TabIndex = 61
        '
        'Timer6
        '
        Me.Timer6.Interval = 1000
        '
        'Timer18
        '
        Me.Timer18.Interval = 500
        '
        'Timer19
        '
        Me.Timer19.Interval = 1000
        '
        'Timer20
        '
        Me.Timer20.Interval = 1500
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Button1
        Me.ClientSize = New System.Drawing.Size(408, 700)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.Mover_B)
        Me.Controls.Add(Me.dekorPanelBottom)
        Me.Controls.Add(Me.maintenancePanel)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.lang)
        Me.Controls.Add(Me.mirror5)
        Me.Controls.Add(Me.mirror4)
        Me.Controls.Add(Me.mirror3)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Verlauf)
        Me.Controls.Add(Me.Size_Measure)
        Me.Controls.Add(Me.mirror2)
        Me.Controls.Add(Me.mirror)
        Me.Controls.Add(Me.Meldungen)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Header)
        Me.Controls.Add(Me.Mover_T)
        Me.Controls.Add(Me.Mover_L)
        Me.Controls.Add(Me.Mover_R)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.Name = "Form1"
        Me.Opacity = 0R
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Operation Center Schnellzugriff"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.Moon_3D_Model, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fullMoon_Image, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fullMoon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.Sym4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Sym3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Sym2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Sym1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        CType(Me.Uhr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Size_Measure, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Verlauf, System.ComponentModel.ISupportInitialize).EndInit()
        Me.maintenancePanel.ResumeLayout(False)
        Me.hintPanel.ResumeLayout(False)
        Me.hintPanel.PerformLayout()
        Me.maintenanceCenterPanel.ResumeLayout(False)
        Me.maintenanceCenterPanel.PerformLayout()
        Me.furtherPanel.ResumeLayout(False)
        Me.furtherPanel.PerformLayout()
        Me.troubleshootPanel.ResumeLayout(False)
        Me.troubleshootPanel.PerformLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.Header.ResumeLayout(False)
        CType(Me.dekorPanelTop2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dekorPanelTop, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.windowPanel0.ResumeLayout(False)
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ThreeD6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
