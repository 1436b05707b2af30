<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Form29
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form29))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.SaveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UndoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CloseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.InDieZwischenablageKopierenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.canvasFrame = New System.Windows.Forms.Panel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.focusPanel = New System.Windows.Forms.Panel()
        Me.Line4 = New System.Windows.Forms.Panel()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.Panel12 = New System.Windows.Forms.Panel()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Button16 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Line1 = New System.Windows.Forms.Panel()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel4 = New System.Windows.Forms.LinkLabel()
        Me.Line2 = New System.Windows.Forms.Panel()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TrackBar1 = New System.Windows.Forms.TrackBar()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TrackBar2 = New System.Windows.Forms.TrackBar()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.Line5 = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.dekorPanelBottom = New System.Windows.Forms.Panel()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.undoImage = New System.Windows.Forms.PictureBox()
        Me.tempField = New System.Windows.Forms.PictureBox()
        Me.Dateiname = New System.Windows.Forms.Label()
        Me.buttonSize = New System.Windows.Forms.PictureBox()
        Me.minSize = New System.Windows.Forms.Panel()
        Me.dpiMeasure = New System.Windows.Forms.Panel()
        Me.panel1DPI = New System.Windows.Forms.PictureBox()
        Me.dpiMargin = New System.Windows.Forms.PictureBox()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer4 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer5 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer6 = New System.Windows.Forms.Timer(Me.components)
        Me.MenuStrip1.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.canvasFrame.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel11.SuspendLayout()
        Me.Panel12.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBar2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.undoImage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tempField, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.buttonSize, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.panel1DPI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dpiMargin, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SaveToolStripMenuItem, Me.UndoToolStripMenuItem, Me.HelpToolStripMenuItem, Me.CloseToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(-500, -500)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(260, 24)
        Me.MenuStrip1.TabIndex = 20
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'SaveToolStripMenuItem
        '
        Me.SaveToolStripMenuItem.Name = "SaveToolStripMenuItem"
        Me.SaveToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.SaveToolStripMenuItem.Size = New System.Drawing.Size(60, 20)
        Me.SaveToolStripMenuItem.Text = "save"
        '
        'UndoToolStripMenuItem
        '
        Me.UndoToolStripMenuItem.Name = "UndoToolStripMenuItem"
        Me.UndoToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Z), System.Windows.Forms.Keys)
        Me.UndoToolStripMenuItem.Size = New System.Drawing.Size(60, 20)
        Me.UndoToolStripMenuItem.Text = "undo"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F1
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(60, 20)
        Me.HelpToolStripMenuItem.Text = "help"
        '
        'CloseToolStripMenuItem
        '
        Me.CloseToolStripMenuItem.Name = "CloseToolStripMenuItem"
        Me.CloseToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.W), System.Windows.Forms.Keys)
        Me.CloseToolStripMenuItem.Size = New System.Drawing.Size(60, 20)
        Me.CloseToolStripMenuItem.Text = "close"
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.InDieZwischenablageKopierenToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(240, 26)
        '
        'InDieZwischenablageKopierenToolStripMenuItem
        '
        Me.InDieZwischenablageKopierenToolStripMenuItem.Name = "InDieZwischenablageKopierenToolStripMenuItem"
        Me.InDieZwischenablageKopierenToolStripMenuItem.Size = New System.Drawing.Size(239, 22)
        Me.InDieZwischenablageKopierenToolStripMenuItem.Text = "In die Zwischenablage &kopieren"
        '
        'canvasFrame
        '
        Me.canvasFrame.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.canvasFrame.Controls.Add(Me.focusPanel)
        Me.canvasFrame.Controls.Add(Me.PictureBox1)
        Me.canvasFrame.Dock = System.Windows.Forms.DockStyle.Fill
        Me.canvasFrame.Location = New System.Drawing.Point(0, 0)
        Me.canvasFrame.Name = "canvasFrame"
        Me.canvasFrame.Padding = New System.Windows.Forms.Padding(12)
        Me.canvasFrame.Size = New System.Drawing.Size(729, 636)
        Me.canvasFrame.TabIndex = 0
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.PictureBox1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox1.Location = New System.Drawing.Point(12, 12)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(705, 612)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 1
        Me.PictureBox1.TabStop = False
        '
        'focusPanel
        '
        Me.focusPanel.Location = New System.Drawing.Point(0, 0)
        Me.focusPanel.Name = "focusPanel"
        Me.focusPanel.Size = New System.Drawing.Size(1, 1)
        Me.focusPanel.TabIndex = 0
        '
        'Line4
        '
        Me.Line4.Dock = System.Windows.Forms.DockStyle.Right
        Me.Line4.Location = New System.Drawing.Point(729, 0)
        Me.Line4.Name = "Line4"
        Me.Line4.Size = New System.Drawing.Size(1, 636)
        Me.Line4.TabIndex = 1
        '
        'Panel11
        '
        Me.Panel11.Controls.Add(Me.Panel10)
        Me.Panel11.Controls.Add(Me.Line5)
        Me.Panel11.Controls.Add(Me.Panel1)
        Me.Panel11.Controls.Add(Me.Line2)
        Me.Panel11.Controls.Add(Me.Panel9)
        Me.Panel11.Controls.Add(Me.Line1)
        Me.Panel11.Controls.Add(Me.Panel12)
        Me.Panel11.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel11.Location = New System.Drawing.Point(730, 0)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(270, 636)
        Me.Panel11.TabIndex = 2
        '
        'Panel12
        '
        Me.Panel12.Controls.Add(Me.Button3)
        Me.Panel12.Controls.Add(Me.Button16)
        Me.Panel12.Controls.Add(Me.Label9)
        Me.Panel12.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel12.Location = New System.Drawing.Point(0, 0)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(270, 64)
        Me.Panel12.TabIndex = 0
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(12, 14)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(0, 13)
        Me.Label9.TabIndex = 0
        '
        'Button16
        '
        Me.Button16.BackgroundImage = CType(resources.GetObject("Button16.BackgroundImage"), System.Drawing.Image)
        Me.Button16.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button16.FlatAppearance.BorderSize = 0
        Me.Button16.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button16.Location = New System.Drawing.Point(186, 12)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(40, 40)
        Me.Button16.TabIndex = 1
        Me.Button16.UseVisualStyleBackColor = False
        '
        'Button3
        '
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Location = New System.Drawing.Point(234, 6)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(28, 28)
        Me.Button3.TabIndex = 2
        Me.Button3.Text = "X"
        Me.Button3.UseVisualStyleBackColor = False
        '
        'Line1
        '
        Me.Line1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Line1.Location = New System.Drawing.Point(0, 64)
        Me.Line1.Name = "Line1"
        Me.Line1.Size = New System.Drawing.Size(270, 1)
        Me.Line1.TabIndex = 1
        '
        'Panel9
        '
        Me.Panel9.Controls.Add(Me.LinkLabel4)
        Me.Panel9.Controls.Add(Me.LinkLabel1)
        Me.Panel9.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel9.Location = New System.Drawing.Point(0, 65)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(270, 58)
        Me.Panel9.TabIndex = 2
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkLabel1.Location = New System.Drawing.Point(12, 10)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(90, 13)
        Me.LinkLabel1.TabIndex = 0
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Korrekturstempel"
        '
        'LinkLabel4
        '
        Me.LinkLabel4.AutoSize = True
        Me.LinkLabel4.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkLabel4.Location = New System.Drawing.Point(12, 32)
        Me.LinkLabel4.Name = "LinkLabel4"
        Me.LinkLabel4.Size = New System.Drawing.Size(90, 13)
        Me.LinkLabel4.TabIndex = 1
        Me.LinkLabel4.TabStop = True
        Me.LinkLabel4.Text = "Bild zuschneiden"
        '
        'Line2
        '
        Me.Line2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Line2.Location = New System.Drawing.Point(0, 123)
        Me.Line2.Name = "Line2"
        Me.Line2.Size = New System.Drawing.Size(270, 1)
        Me.Line2.TabIndex = 3
        '
        'Panel10
        '
        Me.Panel10.Controls.Add(Me.Panel2)
        Me.Panel10.Controls.Add(Me.Panel3)
        Me.Panel10.Controls.Add(Me.Button4)
        Me.Panel10.Controls.Add(Me.Button12)
        Me.Panel10.Controls.Add(Me.Button13)
        Me.Panel10.Controls.Add(Me.Button11)
        Me.Panel10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel10.Location = New System.Drawing.Point(0, 124)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(270, 391)
        Me.Panel10.TabIndex = 4
        '
        'Button4
        '
        Me.Button4.Enabled = False
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button4.Location = New System.Drawing.Point(8, 10)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(62, 28)
        Me.Button4.TabIndex = 0
        Me.Button4.Text = "Standard"
        Me.Button4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button4.UseVisualStyleBackColor = False
        '
        'Button12
        '
        Me.Button12.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button12.Location = New System.Drawing.Point(70, 10)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(62, 28)
        Me.Button12.TabIndex = 1
        Me.Button12.Text = "Farben"
        Me.Button12.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button12.UseVisualStyleBackColor = False
        '
        'Button13
        '
        Me.Button13.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button13.Location = New System.Drawing.Point(132, 10)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(62, 28)
        Me.Button13.TabIndex = 2
        Me.Button13.Text = "Effekte"
        Me.Button13.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button13.UseVisualStyleBackColor = False
        '
        'Button11
        '
        Me.Button11.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button11.Location = New System.Drawing.Point(194, 10)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(62, 28)
        Me.Button11.TabIndex = 3
        Me.Button11.Text = "Spiegeln"
        Me.Button11.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button11.UseVisualStyleBackColor = False
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.Controls.Add(Me.ListBox1)
        Me.Panel2.Location = New System.Drawing.Point(8, 38)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(248, 345)
        Me.Panel2.TabIndex = 5
        Me.Panel2.Visible = False
        '
        'ListBox1
        '
        Me.ListBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ListBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListBox1.IntegralHeight = False
        Me.ListBox1.Location = New System.Drawing.Point(0, 0)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(248, 345)
        Me.ListBox1.TabIndex = 0
        '
        'Panel3
        '
        Me.Panel3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel3.Controls.Add(Me.Button10)
        Me.Panel3.Controls.Add(Me.Button7)
        Me.Panel3.Controls.Add(Me.Button6)
        Me.Panel3.Controls.Add(Me.Label5)
        Me.Panel3.Controls.Add(Me.TrackBar2)
        Me.Panel3.Controls.Add(Me.Label2)
        Me.Panel3.Controls.Add(Me.TrackBar1)
        Me.Panel3.Controls.Add(Me.Label1)
        Me.Panel3.Location = New System.Drawing.Point(8, 38)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(248, 345)
        Me.Panel3.TabIndex = 4
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(4, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(55, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Helligkeit"
        '
        'TrackBar1
        '
        Me.TrackBar1.Location = New System.Drawing.Point(0, 28)
        Me.TrackBar1.Maximum = 50
        Me.TrackBar1.Minimum = -50
        Me.TrackBar1.Name = "TrackBar1"
        Me.TrackBar1.Size = New System.Drawing.Size(248, 45)
        Me.TrackBar1.TabIndex = 1
        Me.TrackBar1.TickFrequency = 10
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(4, 80)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(49, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Kontrast"
        '
        'TrackBar2
        '
        Me.TrackBar2.Location = New System.Drawing.Point(0, 98)
        Me.TrackBar2.Maximum = 40
        Me.TrackBar2.Minimum = -40
        Me.TrackBar2.Name = "TrackBar2"
        Me.TrackBar2.Size = New System.Drawing.Size(248, 45)
        Me.TrackBar2.TabIndex = 3
        Me.TrackBar2.TickFrequency = 10
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(4, 152)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(42, 13)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Drehen"
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(4, 172)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(76, 28)
        Me.Button6.TabIndex = 5
        Me.Button6.Text = "-90°"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(86, 172)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(76, 28)
        Me.Button7.TabIndex = 6
        Me.Button7.Text = "+90°"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Button10
        '
        Me.Button10.Location = New System.Drawing.Point(168, 172)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(76, 28)
        Me.Button10.TabIndex = 7
        Me.Button10.Text = "180°"
        Me.Button10.UseVisualStyleBackColor = True
        '
        'Line5
        '
        Me.Line5.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Line5.Location = New System.Drawing.Point(0, 515)
        Me.Line5.Name = "Line5"
        Me.Line5.Size = New System.Drawing.Size(270, 1)
        Me.Line5.TabIndex = 5
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.ProgressBar1)
        Me.Panel1.Controls.Add(Me.Button2)
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Enabled = False
        Me.Panel1.Location = New System.Drawing.Point(0, 516)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(270, 120)
        Me.Panel1.TabIndex = 6
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label7.Location = New System.Drawing.Point(12, 8)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(63, 13)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Vorschau"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(12, 26)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(246, 40)
        Me.Label6.TabIndex = 1
        Me.Label6.Text = "Dies ist eine Vorschau. ""Anwenden"" übernimmt die Änderung in hoher Qualität."
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(12, 76)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(110, 30)
        Me.Button1.TabIndex = 2
        Me.Button1.Text = "Anwenden"
        Me.Button1.UseVisualStyleBackColor = False
        Me.Button1.Visible = False
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(130, 76)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(110, 30)
        Me.Button2.TabIndex = 3
        Me.Button2.Text = "Abbrechen"
        Me.Button2.UseVisualStyleBackColor = True
        Me.Button2.Visible = False
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(12, 80)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(228, 22)
        Me.ProgressBar1.TabIndex = 4
        Me.ProgressBar1.Visible = False
        '
        'dekorPanelBottom
        '
        Me.dekorPanelBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.dekorPanelBottom.Location = New System.Drawing.Point(0, 636)
        Me.dekorPanelBottom.Name = "dekorPanelBottom"
        Me.dekorPanelBottom.Size = New System.Drawing.Size(1000, 4)
        Me.dekorPanelBottom.TabIndex = 3
        '
        'Button9
        '
        Me.Button9.Location = New System.Drawing.Point(-300, -300)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(20, 20)
        Me.Button9.TabIndex = 21
        Me.Button9.TabStop = False
        Me.Button9.UseVisualStyleBackColor = True
        '
        'PictureBox2
        '
        Me.PictureBox2.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox2.TabIndex = 22
        Me.PictureBox2.TabStop = False
        Me.PictureBox2.Visible = False
        '
        'PictureBox3
        '
        Me.PictureBox3.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox3.TabIndex = 23
        Me.PictureBox3.TabStop = False
        Me.PictureBox3.Visible = False
        '
        'undoImage
        '
        Me.undoImage.Location = New System.Drawing.Point(0, 0)
        Me.undoImage.Name = "undoImage"
        Me.undoImage.Size = New System.Drawing.Size(16, 16)
        Me.undoImage.TabIndex = 24
        Me.undoImage.TabStop = False
        Me.undoImage.Visible = False
        '
        'tempField
        '
        Me.tempField.Location = New System.Drawing.Point(0, 0)
        Me.tempField.Name = "tempField"
        Me.tempField.Size = New System.Drawing.Size(16, 16)
        Me.tempField.TabIndex = 25
        Me.tempField.TabStop = False
        Me.tempField.Visible = False
        '
        'Dateiname
        '
        Me.Dateiname.Location = New System.Drawing.Point(0, 0)
        Me.Dateiname.Name = "Dateiname"
        Me.Dateiname.Size = New System.Drawing.Size(16, 16)
        Me.Dateiname.TabIndex = 26
        Me.Dateiname.Visible = False
        '
        'buttonSize
        '
        Me.buttonSize.Location = New System.Drawing.Point(0, 0)
        Me.buttonSize.Name = "buttonSize"
        Me.buttonSize.Size = New System.Drawing.Size(96, 28)
        Me.buttonSize.TabIndex = 27
        Me.buttonSize.TabStop = False
        Me.buttonSize.Visible = False
        '
        'minSize
        '
        Me.minSize.Location = New System.Drawing.Point(0, 0)
        Me.minSize.Name = "minSize"
        Me.minSize.Size = New System.Drawing.Size(640, 460)
        Me.minSize.TabIndex = 28
        Me.minSize.Visible = False
        '
        'dpiMeasure
        '
        Me.dpiMeasure.Location = New System.Drawing.Point(0, 0)
        Me.dpiMeasure.Name = "dpiMeasure"
        Me.dpiMeasure.Size = New System.Drawing.Size(17, 17)
        Me.dpiMeasure.TabIndex = 29
        Me.dpiMeasure.Visible = False
        '
        'panel1DPI
        '
        Me.panel1DPI.Location = New System.Drawing.Point(0, 0)
        Me.panel1DPI.Name = "panel1DPI"
        Me.panel1DPI.Size = New System.Drawing.Size(440, 330)
        Me.panel1DPI.TabIndex = 30
        Me.panel1DPI.TabStop = False
        Me.panel1DPI.Visible = False
        '
        'dpiMargin
        '
        Me.dpiMargin.Location = New System.Drawing.Point(0, 0)
        Me.dpiMargin.Name = "dpiMargin"
        Me.dpiMargin.Size = New System.Drawing.Size(12, 12)
        Me.dpiMargin.TabIndex = 31
        Me.dpiMargin.TabStop = False
        Me.dpiMargin.Visible = False
        '
        'SaveFileDialog1
        '
        Me.SaveFileDialog1.Title = "Speichern unter"
        '
        'Timer1
        '
        Me.Timer1.Interval = 400
        '
        'Timer2
        '
        Me.Timer2.Interval = 10
        '
        'Timer3
        '
        Me.Timer3.Interval = 200
        '
        'Timer4
        '
        Me.Timer4.Interval = 1000
        '
        'Timer5
        '
        Me.Timer5.Interval = 100
        '
        'Timer6
        '
        Me.Timer6.Interval = 100
        '
        'Form29
        '
        Me.AcceptButton = Me.Button1
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Button9
        Me.ClientSize = New System.Drawing.Size(1000, 640)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.Button9)
        Me.Controls.Add(Me.canvasFrame)
        Me.Controls.Add(Me.Line4)
        Me.Controls.Add(Me.Panel11)
        Me.Controls.Add(Me.dekorPanelBottom)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.undoImage)
        Me.Controls.Add(Me.tempField)
        Me.Controls.Add(Me.Dateiname)
        Me.Controls.Add(Me.buttonSize)
        Me.Controls.Add(Me.minSize)
        Me.Controls.Add(Me.dpiMeasure)
        Me.Controls.Add(Me.panel1DPI)
        Me.Controls.Add(Me.dpiMargin)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MinimumSize = New System.Drawing.Size(640, 480)
        Me.Name = "Form29"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Bearbeiten"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.canvasFrame.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel11.ResumeLayout(False)
        Me.Panel12.ResumeLayout(False)
        Me.Panel12.PerformLayout()
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        Me.Panel10.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBar2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.undoImage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tempField, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.buttonSize, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.panel1DPI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dpiMargin, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Dateiname As Label
    Friend WithEvents Timer1 As Timer
    Friend WithEvents PictureBox3 As PictureBox
    Friend WithEvents Button9 As Button
    Friend WithEvents Panel3 As Panel
    Friend WithEvents Button10 As Button
    Friend WithEvents Button7 As Button
    Friend WithEvents Button6 As Button
    Friend WithEvents Label5 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents TrackBar1 As TrackBar
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Label7 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Button1 As Button
    Friend WithEvents Button2 As Button
    Friend WithEvents PictureBox2 As PictureBox
    Friend WithEvents ProgressBar1 As ProgressBar
    Friend WithEvents Panel10 As Panel
    Friend WithEvents Button11 As Button
    Friend WithEvents Button12 As Button
    Friend WithEvents Button13 As Button
    Friend WithEvents Panel12 As Panel
    Friend WithEvents LinkLabel4 As LinkLabel
    Friend WithEvents Button16 As Button
    Friend WithEvents ListBox1 As ListBox
    Friend WithEvents Panel9 As Panel
    Friend WithEvents Line1 As Panel
    Friend WithEvents Line2 As Panel
    Friend WithEvents Line5 As Panel
    Friend WithEvents LinkLabel1 As LinkLabel
    Friend WithEvents Timer2 As Timer
    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents CloseToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Panel11 As Panel
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents tempField As PictureBox
    Friend WithEvents SaveFileDialog1 As SaveFileDialog
    Friend WithEvents Label9 As Label
    Friend WithEvents Line4 As Panel
    Friend WithEvents HelpToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Button3 As Button
    Friend WithEvents focusPanel As Panel
    Friend WithEvents Timer3 As Timer
    Friend WithEvents SaveToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Label2 As Label
    Friend WithEvents TrackBar2 As TrackBar
    Friend WithEvents buttonSize As PictureBox
    Friend WithEvents minSize As Panel
    Friend WithEvents dpiMeasure As Panel
    Friend WithEvents panel1DPI As PictureBox
    Friend WithEvents dpiMargin As PictureBox
    Friend WithEvents Timer4 As Timer
    Friend WithEvents Timer5 As Timer
    Friend WithEvents Timer6 As Timer
    Friend WithEvents ContextMenuStrip1 As ContextMenuStrip
    Friend WithEvents InDieZwischenablageKopierenToolStripMenuItem As ToolStripMenuItem
End Class
