<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form25
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'HINWEIS: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.Step1 = New System.Windows.Forms.Panel()
        Me.confirm = New System.Windows.Forms.Label()
        Me.CheckedListBox1 = New System.Windows.Forms.CheckedListBox()
        Me.LinkLabel3 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Step3 = New System.Windows.Forms.Panel()
        Me.fontPanel = New System.Windows.Forms.Panel()
        Me.closeButton = New System.Windows.Forms.PictureBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.ComboBox5 = New System.Windows.Forms.ComboBox()
        Me.confirm3 = New System.Windows.Forms.Label()
        Me.LinkLabel11 = New System.Windows.Forms.LinkLabel()
        Me.CheckBox14 = New System.Windows.Forms.CheckBox()
        Me.CheckBox12 = New System.Windows.Forms.CheckBox()
        Me.LinkLabel7 = New System.Windows.Forms.LinkLabel()
        Me.CheckBox6 = New System.Windows.Forms.CheckBox()
        Me.CheckBox5 = New System.Windows.Forms.CheckBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Step2 = New System.Windows.Forms.Panel()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.HilfeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Step4 = New System.Windows.Forms.Panel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Step5 = New System.Windows.Forms.Panel()
        Me.LinkLabel12 = New System.Windows.Forms.LinkLabel()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.ListBox2 = New System.Windows.Forms.ListBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Step6 = New System.Windows.Forms.Panel()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.ComboBox4 = New System.Windows.Forms.ComboBox()
        Me.ComboBox3 = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Step7 = New System.Windows.Forms.Panel()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.CheckBox8 = New System.Windows.Forms.CheckBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Step8 = New System.Windows.Forms.Panel()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.CheckBox7 = New System.Windows.Forms.CheckBox()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Step9 = New System.Windows.Forms.Panel()
        Me.LinkLabel6 = New System.Windows.Forms.LinkLabel()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.CheckBox11 = New System.Windows.Forms.CheckBox()
        Me.LinkLabel5 = New System.Windows.Forms.LinkLabel()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.CheckBox10 = New System.Windows.Forms.CheckBox()
        Me.LinkLabel4 = New System.Windows.Forms.LinkLabel()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.CheckBox9 = New System.Windows.Forms.CheckBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.Step10 = New System.Windows.Forms.Panel()
        Me.confirm2 = New System.Windows.Forms.Label()
        Me.LinkLabel10 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel9 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel8 = New System.Windows.Forms.LinkLabel()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Step11 = New System.Windows.Forms.Panel()
        Me.CheckBox13 = New System.Windows.Forms.CheckBox()
        Me.CheckBox16 = New System.Windows.Forms.CheckBox()
        Me.CheckBox15 = New System.Windows.Forms.CheckBox()
        Me.Step1.SuspendLayout()
        Me.Step3.SuspendLayout()
        Me.fontPanel.SuspendLayout()
        CType(Me.closeButton, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Step2.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.Step4.SuspendLayout()
        Me.Step5.SuspendLayout()
        Me.Step6.SuspendLayout()
        Me.Step7.SuspendLayout()
        Me.Step8.SuspendLayout()
        Me.Step9.SuspendLayout()
        Me.Step10.SuspendLayout()
        Me.Step11.SuspendLayout()
        Me.SuspendLayout()
        '
        'ListBox1
        '
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.Location = New System.Drawing.Point(14, 14)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(157, 342)
        Me.ListBox1.TabIndex = 0
        '
        'Step1
        '
        Me.Step1.Controls.Add(Me.confirm)
        Me.Step1.Controls.Add(Me.CheckedListBox1)
        Me.Step1.Controls.Add(Me.LinkLabel3)
        Me.Step1.Controls.Add(Me.LinkLabel1)
        Me.Step1.Location = New System.Drawing.Point(183, 14)
        Me.Step1.Name = "Step1"
        Me.Step1.Size = New System.Drawing.Size(525, 339)
        Me.Step1.TabIndex = 1
        '
        'confirm
        '
        Me.confirm.AutoSize = True
        Me.confirm.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.confirm.ForeColor = System.Drawing.Color.Gray
        Me.confirm.Location = New System.Drawing.Point(243, 283)
        Me.confirm.Name = "confirm"
        Me.confirm.Size = New System.Drawing.Size(22, 15)
        Me.confirm.TabIndex = 11
        Me.confirm.Text = "✔"
        Me.confirm.Visible = False
        '
        'CheckedListBox1
        '
        Me.CheckedListBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.CheckedListBox1.FormattingEnabled = True
        Me.CheckedListBox1.Location = New System.Drawing.Point(0, 0)
        Me.CheckedListBox1.Name = "CheckedListBox1"
        Me.CheckedListBox1.Size = New System.Drawing.Size(525, 274)
        Me.CheckedListBox1.TabIndex = 3
        '
        'LinkLabel3
        '
        Me.LinkLabel3.ActiveLinkColor = System.Drawing.Color.FromArgb(CType(CType(21, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.LinkLabel3.AutoSize = True
        Me.LinkLabel3.LinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(12, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.LinkLabel3.Location = New System.Drawing.Point(-1, 309)
        Me.LinkLabel3.Name = "LinkLabel3"
        Me.LinkLabel3.Size = New System.Drawing.Size(217, 13)
        Me.LinkLabel3.TabIndex = 5
        Me.LinkLabel3.TabStop = True
        Me.LinkLabel3.Text = "Ordner mit persönlichen Einstellungen öffnen"
        Me.LinkLabel3.VisitedLinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(12, Byte), Integer), CType(CType(196, Byte), Integer))
        '
        'LinkLabel1
        '
        Me.LinkLabel1.ActiveLinkColor = System.Drawing.Color.FromArgb(CType(CType(21, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.LinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(12, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.LinkLabel1.Location = New System.Drawing.Point(-1, 285)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(238, 13)
        Me.LinkLabel1.TabIndex = 4
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Schnellzugriff beim Start von Windows ausführen"
        Me.LinkLabel1.VisitedLinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(12, Byte), Integer), CType(CType(196, Byte), Integer))
        '
        'Button2
        '
        Me.Button2.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button2.Location = New System.Drawing.Point(535, 369)
        Me.Button2.Margin = New System.Windows.Forms.Padding(2)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(80, 26)
        Me.Button2.TabIndex = 901
        Me.Button2.Text = "Abbrechen"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(449, 369)
        Me.Button1.Margin = New System.Windows.Forms.Padding(2)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(80, 26)
        Me.Button1.TabIndex = 900
        Me.Button1.Text = "Ok"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Step3
        '
        Me.Step3.Controls.Add(Me.fontPanel)
        Me.Step3.Controls.Add(Me.confirm3)
        Me.Step3.Controls.Add(Me.LinkLabel11)
        Me.Step3.Controls.Add(Me.CheckBox14)
        Me.Step3.Controls.Add(Me.CheckBox12)
        Me.Step3.Controls.Add(Me.LinkLabel7)
        Me.Step3.Controls.Add(Me.CheckBox6)
        Me.Step3.Controls.Add(Me.CheckBox5)
        Me.Step3.Controls.Add(Me.CheckBox2)
        Me.Step3.Controls.Add(Me.CheckBox4)
        Me.Step3.Controls.Add(Me.CheckBox3)
        Me.Step3.Controls.Add(Me.Panel2)
        Me.Step3.Controls.Add(Me.ComboBox1)
        Me.Step3.Controls.Add(Me.Label1)
        Me.Step3.Location = New System.Drawing.Point(183, 14)
        Me.Step3.Name = "Step3"
        Me.Step3.Size = New System.Drawing.Size(525, 342)
        Me.Step3.TabIndex = 18
        Me.Step3.Visible = False
        '
        'fontPanel
        '
        Me.fontPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.fontPanel.Controls.Add(Me.closeButton)
        Me.fontPanel.Controls.Add(Me.Label22)
        Me.fontPanel.Controls.Add(Me.ComboBox5)
        Me.fontPanel.Location = New System.Drawing.Point(3, 242)
        Me.fontPanel.Name = "fontPanel"
        Me.fontPanel.Size = New System.Drawing.Size(250, 58)
        Me.fontPanel.TabIndex = 13
        Me.fontPanel.Visible = False
        '
        'closeButton
        '
        Me.closeButton.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.closeButton.Location = New System.Drawing.Point(226, 9)
        Me.closeButton.Name = "closeButton"
        Me.closeButton.Size = New System.Drawing.Size(14, 14)
        Me.closeButton.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.closeButton.TabIndex = 13
        Me.closeButton.TabStop = False
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(7, 10)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(215, 13)
        Me.Label22.TabIndex = 12
        Me.Label22.Text = "Diese Schriftart in Dateifenstern verwenden:"
        '
        'ComboBox5
        '
        Me.ComboBox5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox5.FormattingEnabled = True
        Me.ComboBox5.Location = New System.Drawing.Point(10, 26)
        Me.ComboBox5.Name = "ComboBox5"
        Me.ComboBox5.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox5.TabIndex = 2
        '
        'confirm3
        '
        Me.confirm3.AutoSize = True
        Me.confirm3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.confirm3.ForeColor = System.Drawing.Color.Gray
        Me.confirm3.Location = New System.Drawing.Point(252, 248)
        Me.confirm3.Name = "confirm3"
        Me.confirm3.Size = New System.Drawing.Size(22, 15)
        Me.confirm3.TabIndex = 14
        Me.confirm3.Text = "✔"
        Me.confirm3.Visible = False
        '
        'LinkLabel11
        '
        Me.LinkLabel11.ActiveLinkColor = System.Drawing.Color.FromArgb(CType(CType(21, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.LinkLabel11.AutoSize = True
        Me.LinkLabel11.LinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(12, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.LinkLabel11.Location = New System.Drawing.Point(0, 226)
        Me.LinkLabel11.Name = "LinkLabel11"
        Me.LinkLabel11.Size = New System.Drawing.Size(162, 13)
        Me.LinkLabel11.TabIndex = 10
        Me.LinkLabel11.TabStop = True
        Me.LinkLabel11.Text = "Schriftart in Dateifenstern ändern"
        Me.LinkLabel11.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.LinkLabel11.VisitedLinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(12, Byte), Integer), CType(CType(196, Byte), Integer))
        '
        'CheckBox14
        '
        Me.CheckBox14.AutoSize = True
        Me.CheckBox14.Location = New System.Drawing.Point(2, 172)
        Me.CheckBox14.Name = "CheckBox14"
        Me.CheckBox14.Size = New System.Drawing.Size(199, 17)
        Me.CheckBox14.TabIndex = 8
        Me.CheckBox14.Text = "Einblendeffekt bei P&rogrammfenstern"
        Me.CheckBox14.UseVisualStyleBackColor = True
        '
        'CheckBox12
        '
        Me.CheckBox12.AutoSize = True
        Me.CheckBox12.Location = New System.Drawing.Point(2, 195)
        Me.CheckBox12.Name = "CheckBox12"
        Me.CheckBox12.Size = New System.Drawing.Size(217, 17)
        Me.CheckBox12.TabIndex = 9
        Me.CheckBox12.Text = "&Transparenzeffekt bei Programmfenstern"
        Me.CheckBox12.UseVisualStyleBackColor = True
        '
        'LinkLabel7
        '
        Me.LinkLabel7.ActiveLinkColor = System.Drawing.Color.FromArgb(CType(CType(21, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.LinkLabel7.AutoSize = True
        Me.LinkLabel7.LinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(12, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.LinkLabel7.Location = New System.Drawing.Point(0, 250)
        Me.LinkLabel7.Name = "LinkLabel7"
        Me.LinkLabel7.Size = New System.Drawing.Size(246, 13)
        Me.LinkLabel7.TabIndex = 11
        Me.LinkLabel7.TabStop = True
        Me.LinkLabel7.Text = "Optimale Einstellungen für Touch-Bedienung laden" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.LinkLabel7.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.LinkLabel7.VisitedLinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(12, Byte), Integer), CType(CType(196, Byte), Integer))
        '
        'CheckBox6
        '
        Me.CheckBox6.AutoSize = True
        Me.CheckBox6.Location = New System.Drawing.Point(2, 57)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.Size = New System.Drawing.Size(175, 17)
        Me.CheckBox6.TabIndex = 3
        Me.CheckBox6.Text = "&Batteriestatus im Header zeigen"
        Me.CheckBox6.UseVisualStyleBackColor = True
        '
        'CheckBox5
        '
        Me.CheckBox5.AutoSize = True
        Me.CheckBox5.Location = New System.Drawing.Point(2, 80)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(161, 17)
        Me.CheckBox5.TabIndex = 4
        Me.CheckBox5.Text = "&Jahreszahl im Header zeigen"
        Me.CheckBox5.UseVisualStyleBackColor = True
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Enabled = False
        Me.CheckBox2.Location = New System.Drawing.Point(2, 149)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(193, 17)
        Me.CheckBox2.TabIndex = 7
        Me.CheckBox2.Text = "Akustisches Signal bei &Drag && Drop"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'CheckBox4
        '
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.Enabled = False
        Me.CheckBox4.Location = New System.Drawing.Point(2, 126)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(165, 17)
        Me.CheckBox4.TabIndex = 6
        Me.CheckBox4.Text = "&Erweiterte akustische Signale"
        Me.CheckBox4.UseVisualStyleBackColor = True
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.Location = New System.Drawing.Point(2, 103)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(111, 17)
        Me.CheckBox3.TabIndex = 5
        Me.CheckBox3.Text = "&Sounds aktivieren"
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.PictureBox1)
        Me.Panel2.Location = New System.Drawing.Point(145, 2)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(60, 37)
        Me.Panel2.TabIndex = 2
        '
        'PictureBox1
        '
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PictureBox1.Location = New System.Drawing.Point(0, 29)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(58, 6)
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'ComboBox1
        '
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(2, 18)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(132, 21)
        Me.ComboBox1.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(-1, 2)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(43, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Design:"
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(628, 369)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(80, 26)
        Me.Button3.TabIndex = 902
        Me.Button3.Text = "Übernehmen"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Step2
        '
        Me.Step2.Controls.Add(Me.Button4)
        Me.Step2.Controls.Add(Me.CheckBox1)
        Me.Step2.Controls.Add(Me.Label2)
        Me.Step2.Location = New System.Drawing.Point(183, 14)
        Me.Step2.Name = "Step2"
        Me.Step2.Size = New System.Drawing.Size(525, 294)
        Me.Step2.TabIndex = 21
        Me.Step2.Visible = False
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(2, 63)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(180, 29)
        Me.Button4.TabIndex = 2
        Me.Button4.Text = "Jetzt auf Aktualisierungen prüfen"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(2, 2)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(242, 17)
        Me.CheckBox1.TabIndex = 1
        Me.CheckBox1.Text = "Einmal monatlich an Aktualisierungen erinnern"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(-1, 28)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(334, 35)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Wenn Sie dieses Kontrollkästchen aktivieren, wird Operation Center Ihnen einmal i" & _
    "m Monat anbieten, nach Aktualisierungen zu suchen."
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.MenuStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem2})
        Me.MenuStrip1.Location = New System.Drawing.Point(-498, -498)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Padding = New System.Windows.Forms.Padding(4, 2, 0, 2)
        Me.MenuStrip1.Size = New System.Drawing.Size(202, 24)
        Me.MenuStrip1.TabIndex = 22
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HilfeToolStripMenuItem})
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(22, 20)
        Me.ToolStripMenuItem2.Text = " "
        Me.ToolStripMenuItem2.Visible = False
        '
        'HilfeToolStripMenuItem
        '
        Me.HilfeToolStripMenuItem.Name = "HilfeToolStripMenuItem"
        Me.HilfeToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F1
        Me.HilfeToolStripMenuItem.Size = New System.Drawing.Size(118, 22)
        Me.HilfeToolStripMenuItem.Text = "&Hilfe"
        '
        'Step4
        '
        Me.Step4.Controls.Add(Me.Label8)
        Me.Step4.Controls.Add(Me.LinkLabel2)
        Me.Step4.Controls.Add(Me.Label4)
        Me.Step4.Controls.Add(Me.ComboBox2)
        Me.Step4.Controls.Add(Me.Label3)
        Me.Step4.Location = New System.Drawing.Point(183, 14)
        Me.Step4.Name = "Step4"
        Me.Step4.Size = New System.Drawing.Size(525, 277)
        Me.Step4.TabIndex = 23
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(-1, 124)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(422, 45)
        Me.Label8.TabIndex = 6
        '
        'LinkLabel2
        '
        Me.LinkLabel2.ActiveLinkColor = System.Drawing.Color.FromArgb(CType(CType(21, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.LinkLabel2.AutoSize = True
        Me.LinkLabel2.LinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(12, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.LinkLabel2.Location = New System.Drawing.Point(-1, 101)
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.Size = New System.Drawing.Size(252, 13)
        Me.LinkLabel2.TabIndex = 5
        Me.LinkLabel2.TabStop = True
        Me.LinkLabel2.Text = "Prüfen, ob eine Verbindung mit dem Internet besteht"
        Me.LinkLabel2.VisitedLinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(12, Byte), Integer), CType(CType(196, Byte), Integer))
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(-1, 54)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(422, 45)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "#"
        '
        'ComboBox2
        '
        Me.ComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Location = New System.Drawing.Point(2, 18)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(249, 21)
        Me.ComboBox2.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(-1, 2)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(168, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Internet-Funktionen optimieren für:"
        '
        'Step5
        '
        Me.Step5.Controls.Add(Me.LinkLabel12)
        Me.Step5.Controls.Add(Me.Button7)
        Me.Step5.Controls.Add(Me.Button6)
        Me.Step5.Controls.Add(Me.Button5)
        Me.Step5.Controls.Add(Me.ListBox2)
        Me.Step5.Controls.Add(Me.Label5)
        Me.Step5.Location = New System.Drawing.Point(183, 14)
        Me.Step5.Name = "Step5"
        Me.Step5.Size = New System.Drawing.Size(525, 340)
        Me.Step5.TabIndex = 24
        Me.Step5.Visible = False
        '
        'LinkLabel12
        '
        Me.LinkLabel12.ActiveLinkColor = System.Drawing.Color.FromArgb(CType(CType(21, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.LinkLabel12.AutoSize = True
        Me.LinkLabel12.LinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(12, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.LinkLabel12.Location = New System.Drawing.Point(1, 275)
        Me.LinkLabel12.Name = "LinkLabel12"
        Me.LinkLabel12.Size = New System.Drawing.Size(113, 13)
        Me.LinkLabel12.TabIndex = 84
        Me.LinkLabel12.TabStop = True
        Me.LinkLabel12.Text = "Plug-Ins herunterladen"
        Me.LinkLabel12.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.LinkLabel12.VisitedLinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(12, Byte), Integer), CType(CType(196, Byte), Integer))
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(443, 269)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(80, 26)
        Me.Button7.TabIndex = 84
        Me.Button7.Text = "Entfernen"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(350, 269)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(80, 26)
        Me.Button6.TabIndex = 83
        Me.Button6.Text = "Deaktivieren"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(264, 269)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(80, 26)
        Me.Button5.TabIndex = 82
        Me.Button5.Text = "Aktivieren"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'ListBox2
        '
        Me.ListBox2.FormattingEnabled = True
        Me.ListBox2.Location = New System.Drawing.Point(2, 18)
        Me.ListBox2.Name = "ListBox2"
        Me.ListBox2.Size = New System.Drawing.Size(520, 238)
        Me.ListBox2.Sorted = True
        Me.ListBox2.TabIndex = 80
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(-1, 2)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(172, 13)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "Es sind folgende Plug-Ins installiert:"
        '
        'Step6
        '
        Me.Step6.Controls.Add(Me.Label21)
        Me.Step6.Controls.Add(Me.ComboBox4)
        Me.Step6.Controls.Add(Me.ComboBox3)
        Me.Step6.Controls.Add(Me.Label6)
        Me.Step6.Location = New System.Drawing.Point(183, 14)
        Me.Step6.Name = "Step6"
        Me.Step6.Size = New System.Drawing.Size(314, 187)
        Me.Step6.TabIndex = 25
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(-1, 54)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(75, 13)
        Me.Label21.TabIndex = 6
        Me.Label21.Text = "Datumsformat:"
        '
        'ComboBox4
        '
        Me.ComboBox4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox4.FormattingEnabled = True
        Me.ComboBox4.Location = New System.Drawing.Point(2, 70)
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox4.Size = New System.Drawing.Size(172, 21)
        Me.ComboBox4.TabIndex = 4
        '
        'ComboBox3
        '
        Me.ComboBox3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox3.FormattingEnabled = True
        Me.ComboBox3.Location = New System.Drawing.Point(2, 18)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(116, 21)
        Me.ComboBox3.TabIndex = 3
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(-1, 2)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(50, 13)
        Me.Label6.TabIndex = 2
        Me.Label6.Text = "Sprache:"
        '
        'Step7
        '
        Me.Step7.Controls.Add(Me.Label17)
        Me.Step7.Controls.Add(Me.CheckBox8)
        Me.Step7.Controls.Add(Me.Label7)
        Me.Step7.Controls.Add(Me.Button8)
        Me.Step7.Location = New System.Drawing.Point(183, 14)
        Me.Step7.Name = "Step7"
        Me.Step7.Size = New System.Drawing.Size(491, 194)
        Me.Step7.TabIndex = 26
        Me.Step7.Visible = False
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(2, 93)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(445, 45)
        Me.Label17.TabIndex = 2
        Me.Label17.Text = "Hinweis: Sie können den Thumbnail-Cache auch direkt in der Fotoverwaltung ein- un" & _
    "d ausschalten und leeren. Zum Leeren den Cache dort aus- und danach wieder einsc" & _
    "halten."
        '
        'CheckBox8
        '
        Me.CheckBox8.AutoSize = True
        Me.CheckBox8.Location = New System.Drawing.Point(4, 63)
        Me.CheckBox8.Name = "CheckBox8"
        Me.CheckBox8.Size = New System.Drawing.Size(165, 17)
        Me.CheckBox8.TabIndex = 1
        Me.CheckBox8.Text = "&Thumbnail-Cache verwenden"
        Me.CheckBox8.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(2, 40)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(14, 13)
        Me.Label7.TabIndex = 1
        Me.Label7.Text = "#"
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(2, 2)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(155, 29)
        Me.Button8.TabIndex = 0
        Me.Button8.Text = "Thumbnail-Cache leeren"
        Me.Button8.UseVisualStyleBackColor = True
        '
        'Timer1
        '
        Me.Timer1.Interval = 1
        '
        'Step8
        '
        Me.Step8.Controls.Add(Me.Label23)
        Me.Step8.Controls.Add(Me.CheckBox7)
        Me.Step8.Controls.Add(Me.Button9)
        Me.Step8.Controls.Add(Me.Label9)
        Me.Step8.Location = New System.Drawing.Point(183, 14)
        Me.Step8.Name = "Step8"
        Me.Step8.Size = New System.Drawing.Size(522, 161)
        Me.Step8.TabIndex = 27
        Me.Step8.Visible = False
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(-1, 114)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(14, 13)
        Me.Label23.TabIndex = 3
        Me.Label23.Text = "#"
        Me.Label23.Visible = False
        '
        'CheckBox7
        '
        Me.CheckBox7.AutoSize = True
        Me.CheckBox7.Enabled = False
        Me.CheckBox7.Location = New System.Drawing.Point(2, 73)
        Me.CheckBox7.Name = "CheckBox7"
        Me.CheckBox7.Size = New System.Drawing.Size(167, 17)
        Me.CheckBox7.TabIndex = 2
        Me.CheckBox7.Text = "&Auch die Lizenz zurücksetzen"
        Me.CheckBox7.UseVisualStyleBackColor = True
        '
        'Button9
        '
        Me.Button9.Location = New System.Drawing.Point(2, 38)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(200, 29)
        Me.Button9.TabIndex = 1
        Me.Button9.Text = "Grundeinstellungen wiederherstellen"
        Me.Button9.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(-1, 2)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(508, 32)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "Hier können Sie die Grundeinstellungen von Operation Center wiederherstellen." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Beschreibungen, Lesezeichen, FTP-Zu" & _
    "gangsdaten, Textbausteine, Notizen && To-Dos bleiben erhalten."
        '
        'Step9
        '
        Me.Step9.Controls.Add(Me.LinkLabel6)
        Me.Step9.Controls.Add(Me.TextBox3)
        Me.Step9.Controls.Add(Me.Label15)
        Me.Step9.Controls.Add(Me.Label16)
        Me.Step9.Controls.Add(Me.CheckBox11)
        Me.Step9.Controls.Add(Me.LinkLabel5)
        Me.Step9.Controls.Add(Me.TextBox2)
        Me.Step9.Controls.Add(Me.Label13)
        Me.Step9.Controls.Add(Me.Label14)
        Me.Step9.Controls.Add(Me.CheckBox10)
        Me.Step9.Controls.Add(Me.LinkLabel4)
        Me.Step9.Controls.Add(Me.TextBox1)
        Me.Step9.Controls.Add(Me.Label12)
        Me.Step9.Controls.Add(Me.Label11)
        Me.Step9.Controls.Add(Me.CheckBox9)
        Me.Step9.Controls.Add(Me.Label10)
        Me.Step9.Location = New System.Drawing.Point(183, 14)
        Me.Step9.Name = "Step9"
        Me.Step9.Size = New System.Drawing.Size(525, 322)
        Me.Step9.TabIndex = 28
        Me.Step9.Visible = False
        '
        'LinkLabel6
        '
        Me.LinkLabel6.ActiveLinkColor = System.Drawing.Color.FromArgb(CType(CType(21, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.LinkLabel6.AutoSize = True
        Me.LinkLabel6.Enabled = False
        Me.LinkLabel6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(12, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.LinkLabel6.LinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(12, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.LinkLabel6.Location = New System.Drawing.Point(377, 243)
        Me.LinkLabel6.Name = "LinkLabel6"
        Me.LinkLabel6.Size = New System.Drawing.Size(58, 13)
        Me.LinkLabel6.TabIndex = 15
        Me.LinkLabel6.TabStop = True
        Me.LinkLabel6.Text = "auswählen"
        Me.LinkLabel6.VisitedLinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(12, Byte), Integer), CType(CType(196, Byte), Integer))
        '
        'TextBox3
        '
        Me.TextBox3.Enabled = False
        Me.TextBox3.Location = New System.Drawing.Point(2, 259)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.ReadOnly = True
        Me.TextBox3.Size = New System.Drawing.Size(432, 20)
        Me.TextBox3.TabIndex = 17
        Me.TextBox3.TabStop = False
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Enabled = False
        Me.Label15.Location = New System.Drawing.Point(-1, 243)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(165, 13)
        Me.Label15.TabIndex = 16
        Me.Label15.Text = "Die folgende Anwendung nutzen:"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(-1, 203)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(30, 13)
        Me.Label16.TabIndex = 14
        Me.Label16.Text = "FTP:"
        '
        'CheckBox11
        '
        Me.CheckBox11.AutoSize = True
        Me.CheckBox11.Checked = True
        Me.CheckBox11.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox11.Location = New System.Drawing.Point(2, 221)
        Me.CheckBox11.Name = "CheckBox11"
        Me.CheckBox11.Size = New System.Drawing.Size(185, 17)
        Me.CheckBox11.TabIndex = 13
        Me.CheckBox11.Text = "Internen FTP-Klienten verwenden"
        Me.CheckBox11.UseVisualStyleBackColor = True
        '
        'LinkLabel5
        '
        Me.LinkLabel5.ActiveLinkColor = System.Drawing.Color.FromArgb(CType(CType(21, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.LinkLabel5.AutoSize = True
        Me.LinkLabel5.Enabled = False
        Me.LinkLabel5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(12, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.LinkLabel5.LinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(12, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.LinkLabel5.Location = New System.Drawing.Point(377, 153)
        Me.LinkLabel5.Name = "LinkLabel5"
        Me.LinkLabel5.Size = New System.Drawing.Size(58, 13)
        Me.LinkLabel5.TabIndex = 10
        Me.LinkLabel5.TabStop = True
        Me.LinkLabel5.Text = "auswählen"
        Me.LinkLabel5.VisitedLinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(12, Byte), Integer), CType(CType(196, Byte), Integer))
        '
        'TextBox2
        '
        Me.TextBox2.Enabled = False
        Me.TextBox2.Location = New System.Drawing.Point(2, 169)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.ReadOnly = True
        Me.TextBox2.Size = New System.Drawing.Size(432, 20)
        Me.TextBox2.TabIndex = 12
        Me.TextBox2.TabStop = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Enabled = False
        Me.Label13.Location = New System.Drawing.Point(-1, 153)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(165, 13)
        Me.Label13.TabIndex = 11
        Me.Label13.Text = "Die folgende Anwendung nutzen:"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(-1, 113)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(83, 13)
        Me.Label14.TabIndex = 9
        Me.Label14.Text = "Fotoverwaltung:"
        '
        'CheckBox10
        '
        Me.CheckBox10.AutoSize = True
        Me.CheckBox10.Checked = True
        Me.CheckBox10.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox10.Location = New System.Drawing.Point(2, 131)
        Me.CheckBox10.Name = "CheckBox10"
        Me.CheckBox10.Size = New System.Drawing.Size(191, 17)
        Me.CheckBox10.TabIndex = 8
        Me.CheckBox10.Text = "Interne Fotoverwaltung verwenden"
        Me.CheckBox10.UseVisualStyleBackColor = True
        '
        'LinkLabel4
        '
        Me.LinkLabel4.ActiveLinkColor = System.Drawing.Color.FromArgb(CType(CType(21, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.LinkLabel4.AutoSize = True
        Me.LinkLabel4.Enabled = False
        Me.LinkLabel4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(12, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.LinkLabel4.LinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(12, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.LinkLabel4.Location = New System.Drawing.Point(377, 64)
        Me.LinkLabel4.Name = "LinkLabel4"
        Me.LinkLabel4.Size = New System.Drawing.Size(58, 13)
        Me.LinkLabel4.TabIndex = 5
        Me.LinkLabel4.TabStop = True
        Me.LinkLabel4.Text = "auswählen"
        Me.LinkLabel4.VisitedLinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(12, Byte), Integer), CType(CType(196, Byte), Integer))
        '
        'TextBox1
        '
        Me.TextBox1.Enabled = False
        Me.TextBox1.Location = New System.Drawing.Point(2, 80)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(432, 20)
        Me.TextBox1.TabIndex = 7
        Me.TextBox1.TabStop = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Enabled = False
        Me.Label12.Location = New System.Drawing.Point(-1, 64)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(165, 13)
        Me.Label12.TabIndex = 6
        Me.Label12.Text = "Die folgende Anwendung nutzen:"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(-1, 24)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(37, 13)
        Me.Label11.TabIndex = 4
        Me.Label11.Text = "Editor:"
        '
        'CheckBox9
        '
        Me.CheckBox9.AutoSize = True
        Me.CheckBox9.Checked = True
        Me.CheckBox9.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox9.Location = New System.Drawing.Point(2, 42)
        Me.CheckBox9.Name = "CheckBox9"
        Me.CheckBox9.Size = New System.Drawing.Size(151, 17)
        Me.CheckBox9.TabIndex = 3
        Me.CheckBox9.Text = "Internen Editor verwenden"
        Me.CheckBox9.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(-1, 2)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(388, 13)
        Me.Label10.TabIndex = 2
        Me.Label10.Text = "Für einige Funktionen können Sie individuelle Programme als Standard festlegen:"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'Step10
        '
        Me.Step10.Controls.Add(Me.confirm2)
        Me.Step10.Controls.Add(Me.LinkLabel10)
        Me.Step10.Controls.Add(Me.LinkLabel9)
        Me.Step10.Controls.Add(Me.LinkLabel8)
        Me.Step10.Controls.Add(Me.TextBox5)
        Me.Step10.Controls.Add(Me.TextBox4)
        Me.Step10.Controls.Add(Me.Label20)
        Me.Step10.Controls.Add(Me.Label19)
        Me.Step10.Controls.Add(Me.Label18)
        Me.Step10.Location = New System.Drawing.Point(183, 14)
        Me.Step10.Name = "Step10"
        Me.Step10.Size = New System.Drawing.Size(445, 164)
        Me.Step10.TabIndex = 100
        Me.Step10.Visible = False
        '
        'confirm2
        '
        Me.confirm2.AutoSize = True
        Me.confirm2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.confirm2.ForeColor = System.Drawing.Color.Gray
        Me.confirm2.Location = New System.Drawing.Point(162, 88)
        Me.confirm2.Name = "confirm2"
        Me.confirm2.Size = New System.Drawing.Size(22, 15)
        Me.confirm2.TabIndex = 13
        Me.confirm2.Text = "✔"
        Me.confirm2.Visible = False
        '
        'LinkLabel10
        '
        Me.LinkLabel10.ActiveLinkColor = System.Drawing.Color.FromArgb(CType(CType(21, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.LinkLabel10.AutoSize = True
        Me.LinkLabel10.LinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(12, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.LinkLabel10.Location = New System.Drawing.Point(0, 90)
        Me.LinkLabel10.Name = "LinkLabel10"
        Me.LinkLabel10.Size = New System.Drawing.Size(156, 13)
        Me.LinkLabel10.TabIndex = 12
        Me.LinkLabel10.TabStop = True
        Me.LinkLabel10.Text = "Zuletzt geöffnete Pfade merken"
        Me.LinkLabel10.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.LinkLabel10.VisitedLinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(12, Byte), Integer), CType(CType(196, Byte), Integer))
        '
        'LinkLabel9
        '
        Me.LinkLabel9.ActiveLinkColor = System.Drawing.Color.FromArgb(CType(CType(21, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.LinkLabel9.AutoSize = True
        Me.LinkLabel9.LinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(12, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.LinkLabel9.Location = New System.Drawing.Point(380, 57)
        Me.LinkLabel9.Name = "LinkLabel9"
        Me.LinkLabel9.Size = New System.Drawing.Size(58, 13)
        Me.LinkLabel9.TabIndex = 11
        Me.LinkLabel9.TabStop = True
        Me.LinkLabel9.Text = "auswählen"
        Me.LinkLabel9.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.LinkLabel9.VisitedLinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(12, Byte), Integer), CType(CType(196, Byte), Integer))
        '
        'LinkLabel8
        '
        Me.LinkLabel8.ActiveLinkColor = System.Drawing.Color.FromArgb(CType(CType(21, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.LinkLabel8.AutoSize = True
        Me.LinkLabel8.LinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(12, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.LinkLabel8.Location = New System.Drawing.Point(380, 29)
        Me.LinkLabel8.Name = "LinkLabel8"
        Me.LinkLabel8.Size = New System.Drawing.Size(58, 13)
        Me.LinkLabel8.TabIndex = 10
        Me.LinkLabel8.TabStop = True
        Me.LinkLabel8.Text = "auswählen"
        Me.LinkLabel8.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.LinkLabel8.VisitedLinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(12, Byte), Integer), CType(CType(196, Byte), Integer))
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(94, 54)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.ReadOnly = True
        Me.TextBox5.Size = New System.Drawing.Size(280, 20)
        Me.TextBox5.TabIndex = 7
        Me.TextBox5.TabStop = False
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(94, 26)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.ReadOnly = True
        Me.TextBox4.Size = New System.Drawing.Size(280, 20)
        Me.TextBox4.TabIndex = 6
        Me.TextBox4.TabStop = False
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(-1, 57)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(88, 13)
        Me.Label20.TabIndex = 5
        Me.Label20.Text = "Rechtes Fenster:"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(-1, 29)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(79, 13)
        Me.Label19.TabIndex = 4
        Me.Label19.Text = "Linkes Fenster:"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(-1, 2)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(217, 13)
        Me.Label18.TabIndex = 3
        Me.Label18.Text = "Folgende Ordner beim Programmstart öffnen:"
        '
        'Timer2
        '
        Me.Timer2.Interval = 1
        '
        'Step11
        '
        Me.Step11.Controls.Add(Me.CheckBox13)
        Me.Step11.Controls.Add(Me.CheckBox16)
        Me.Step11.Controls.Add(Me.CheckBox15)
        Me.Step11.Location = New System.Drawing.Point(183, 14)
        Me.Step11.Name = "Step11"
        Me.Step11.Size = New System.Drawing.Size(387, 97)
        Me.Step11.TabIndex = 50
        Me.Step11.Visible = False
        '
        'CheckBox13
        '
        Me.CheckBox13.AutoSize = True
        Me.CheckBox13.Location = New System.Drawing.Point(2, 48)
        Me.CheckBox13.Name = "CheckBox13"
        Me.CheckBox13.Size = New System.Drawing.Size(358, 17)
        Me.CheckBox13.TabIndex = 102
        Me.CheckBox13.Text = "Beim &Einfügen eines Bildes auch ein Feld für die Beschriftung einfügen"
        Me.CheckBox13.UseVisualStyleBackColor = True
        '
        'CheckBox16
        '
        Me.CheckBox16.AutoSize = True
        Me.CheckBox16.Location = New System.Drawing.Point(2, 25)
        Me.CheckBox16.Name = "CheckBox16"
        Me.CheckBox16.Size = New System.Drawing.Size(251, 17)
        Me.CheckBox16.TabIndex = 101
        Me.CheckBox16.Text = "&Beim Speichern Sicherungsdatei erstellen (.bak)"
        Me.CheckBox16.UseVisualStyleBackColor = True
        '
        'CheckBox15
        '
        Me.CheckBox15.AutoSize = True
        Me.CheckBox15.Location = New System.Drawing.Point(2, 2)
        Me.CheckBox15.Name = "CheckBox15"
        Me.CheckBox15.Size = New System.Drawing.Size(343, 17)
        Me.CheckBox15.TabIndex = 100
        Me.CheckBox15.Text = "Textbasierte Dateien standardmäßig in &UTF-8 öffnen und speichern"
        Me.CheckBox15.UseVisualStyleBackColor = True
        '
        'Form25
        '
        Me.AcceptButton = Me.Button1
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(249, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.CancelButton = Me.Button2
        Me.ClientSize = New System.Drawing.Size(722, 409)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.Step8)
        Me.Controls.Add(Me.Step7)
        Me.Controls.Add(Me.Step10)
        Me.Controls.Add(Me.Step5)
        Me.Controls.Add(Me.Step4)
        Me.Controls.Add(Me.Step2)
        Me.Controls.Add(Me.Step9)
        Me.Controls.Add(Me.Step11)
        Me.Controls.Add(Me.Step3)
        Me.Controls.Add(Me.Step1)
        Me.Controls.Add(Me.Step6)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form25"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Optionen"
        Me.Step1.ResumeLayout(False)
        Me.Step1.PerformLayout()
        Me.Step3.ResumeLayout(False)
        Me.Step3.PerformLayout()
        Me.fontPanel.ResumeLayout(False)
        Me.fontPanel.PerformLayout()
        CType(Me.closeButton, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Step2.ResumeLayout(False)
        Me.Step2.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.Step4.ResumeLayout(False)
        Me.Step4.PerformLayout()
        Me.Step5.ResumeLayout(False)
        Me.Step5.PerformLayout()
        Me.Step6.ResumeLayout(False)
        Me.Step6.PerformLayout()
        Me.Step7.ResumeLayout(False)
        Me.Step7.PerformLayout()
        Me.Step8.ResumeLayout(False)
        Me.Step8.PerformLayout()
        Me.Step9.ResumeLayout(False)
        Me.Step9.PerformLayout()
        Me.Step10.ResumeLayout(False)
        Me.Step10.PerformLayout()
        Me.Step11.ResumeLayout(False)
        Me.Step11.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Button1 As Button
    Friend WithEvents Button2 As Button
    Friend WithEvents Button4 As Button
    Friend WithEvents Button9 As Button
    Friend WithEvents CheckBox1 As CheckBox
    Friend WithEvents CheckBox5 As CheckBox
    Friend WithEvents CheckBox6 As CheckBox
    Friend WithEvents CheckBox8 As CheckBox
    Friend WithEvents ComboBox3 As ComboBox
    Friend WithEvents HilfeToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As ToolStripMenuItem
    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents LinkLabel1 As LinkLabel
    Friend WithEvents LinkLabel2 As LinkLabel
    Friend WithEvents LinkLabel3 As LinkLabel
End Class
