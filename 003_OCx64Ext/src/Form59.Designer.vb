<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form59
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

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.statusBar = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Centerbox = New System.Windows.Forms.Panel()
        Me.Leinwand = New System.Windows.Forms.PictureBox()
        Me.verticalMeasure = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Button1 = New System.Windows.Forms.Button()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.dpiMeasure3 = New System.Windows.Forms.PictureBox()
        Me.dpiMeasure2 = New System.Windows.Forms.PictureBox()
        Me.dpiMeasure = New System.Windows.Forms.PictureBox()
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.PageSetupDialog1 = New System.Windows.Forms.PageSetupDialog()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.statusBar.SuspendLayout()
        Me.Centerbox.SuspendLayout()
        CType(Me.Leinwand, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.verticalMeasure, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        CType(Me.dpiMeasure3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dpiMeasure2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dpiMeasure, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'statusBar
        '
        Me.statusBar.BackColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(249, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.statusBar.Controls.Add(Me.Label2)
        Me.statusBar.Controls.Add(Me.Label3)
        Me.statusBar.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.statusBar.Location = New System.Drawing.Point(0, 633)
        Me.statusBar.Name = "statusBar"
        Me.statusBar.Size = New System.Drawing.Size(984, 28)
        Me.statusBar.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(357, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Padding = New System.Windows.Forms.Padding(0, 0, 8, 0)
        Me.Label2.Size = New System.Drawing.Size(627, 28)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "..."
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label3.Location = New System.Drawing.Point(0, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Padding = New System.Windows.Forms.Padding(8, 0, 0, 0)
        Me.Label3.Size = New System.Drawing.Size(178, 28)
        Me.Label3.TabIndex = 15
        Me.Label3.Text = "Ohne Gewähr"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label3.Visible = False
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        '
        'Centerbox
        '
        Me.Centerbox.Controls.Add(Me.Leinwand)
        Me.Centerbox.Location = New System.Drawing.Point(73, 26)
        Me.Centerbox.Name = "Centerbox"
        Me.Centerbox.Size = New System.Drawing.Size(860, 523)
        Me.Centerbox.TabIndex = 5
        '
        'Leinwand
        '
        Me.Leinwand.AccessibleDescription = "Kalenderansicht"
        Me.Leinwand.BackColor = System.Drawing.Color.White
        Me.Leinwand.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Leinwand.Location = New System.Drawing.Point(0, 0)
        Me.Leinwand.Name = "Leinwand"
        Me.Leinwand.Size = New System.Drawing.Size(860, 523)
        Me.Leinwand.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.Leinwand.TabIndex = 2
        Me.Leinwand.TabStop = False
        '
        'verticalMeasure
        '
        Me.verticalMeasure.Dock = System.Windows.Forms.DockStyle.Right
        Me.verticalMeasure.Location = New System.Drawing.Point(983, 0)
        Me.verticalMeasure.Name = "verticalMeasure"
        Me.verticalMeasure.Size = New System.Drawing.Size(1, 633)
        Me.verticalMeasure.TabIndex = 6
        Me.verticalMeasure.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(7, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(84, 13)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "Jahr auswählen:"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.ComboBox1)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Location = New System.Drawing.Point(820, 18)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(102, 44)
        Me.Panel1.TabIndex = 8
        '
        'ComboBox1
        '
        Me.ComboBox1.BackColor = System.Drawing.Color.White
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(10, 16)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(88, 21)
        Me.ComboBox1.Sorted = True
        Me.ComboBox1.TabIndex = 0
        '
        'Timer2
        '
        Me.Timer2.Interval = 1000
        '
        'Button1
        '
        Me.Button1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button1.Location = New System.Drawing.Point(-500, -500)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(33, 22)
        Me.Button1.TabIndex = 2
        Me.Button1.TabStop = False
        Me.Button1.UseVisualStyleBackColor = True
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1})
        Me.MenuStrip1.Location = New System.Drawing.Point(-500, -500)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(30, 24)
        Me.MenuStrip1.TabIndex = 9
        Me.MenuStrip1.Text = "MenuStrip1"
        Me.MenuStrip1.Visible = False
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HelpToolStripMenuItem, Me.PrintToolStripMenuItem})
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(22, 20)
        Me.ToolStripMenuItem1.Text = " "
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F1
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(142, 22)
        Me.HelpToolStripMenuItem.Text = "&Help"
        '
        'PrintToolStripMenuItem
        '
        Me.PrintToolStripMenuItem.Name = "PrintToolStripMenuItem"
        Me.PrintToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.PrintToolStripMenuItem.Size = New System.Drawing.Size(142, 22)
        Me.PrintToolStripMenuItem.Text = "Print"
        '
        'dpiMeasure3
        '
        Me.dpiMeasure3.Location = New System.Drawing.Point(-1000, -1000)
        Me.dpiMeasure3.Name = "dpiMeasure3"
        Me.dpiMeasure3.Size = New System.Drawing.Size(35, 35)
        Me.dpiMeasure3.TabIndex = 12
        Me.dpiMeasure3.TabStop = False
        Me.dpiMeasure3.Visible = False
        '
        'dpiMeasure2
        '
        Me.dpiMeasure2.Location = New System.Drawing.Point(-1000, -1000)
        Me.dpiMeasure2.Name = "dpiMeasure2"
        Me.dpiMeasure2.Size = New System.Drawing.Size(270, 270)
        Me.dpiMeasure2.TabIndex = 11
        Me.dpiMeasure2.TabStop = False
        Me.dpiMeasure2.Visible = False
        '
        'dpiMeasure
        '
        Me.dpiMeasure.Location = New System.Drawing.Point(-1000, -1000)
        Me.dpiMeasure.Name = "dpiMeasure"
        Me.dpiMeasure.Size = New System.Drawing.Size(1240, 1160)
        Me.dpiMeasure.TabIndex = 10
        Me.dpiMeasure.TabStop = False
        Me.dpiMeasure.Visible = False
        '
        'Timer3
        '
        Me.Timer3.Interval = 1
        '
        'LinkLabel1
        '
        Me.LinkLabel1.ActiveLinkColor = System.Drawing.Color.FromArgb(CType(CType(21, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.LinkLabel1.LinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(12, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.LinkLabel1.Location = New System.Drawing.Point(925, 601)
        Me.LinkLabel1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(48, 13)
        Me.LinkLabel1.TabIndex = 1
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Drucken"
        Me.LinkLabel1.VisitedLinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(12, Byte), Integer), CType(CType(196, Byte), Integer))
        '
        'PrintDocument1
        '
        '
        'PageSetupDialog1
        '
        Me.PageSetupDialog1.AllowMargins = False
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'Form59
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.Button1
        Me.ClientSize = New System.Drawing.Size(984, 661)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.dpiMeasure3)
        Me.Controls.Add(Me.dpiMeasure2)
        Me.Controls.Add(Me.dpiMeasure)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.verticalMeasure)
        Me.Controls.Add(Me.Centerbox)
        Me.Controls.Add(Me.statusBar)
        Me.DoubleBuffered = True
        Me.MinimumSize = New System.Drawing.Size(800, 600)
        Me.Name = "Form59"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Kalender"
        Me.statusBar.ResumeLayout(False)
        Me.Centerbox.ResumeLayout(False)
        CType(Me.Leinwand, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.verticalMeasure, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        CType(Me.dpiMeasure3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dpiMeasure2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dpiMeasure, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents statusBar As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Centerbox As System.Windows.Forms.Panel
    Friend WithEvents Leinwand As System.Windows.Forms.PictureBox
    Friend WithEvents verticalMeasure As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents dpiMeasure3 As System.Windows.Forms.PictureBox
    Friend WithEvents dpiMeasure2 As System.Windows.Forms.PictureBox
    Friend WithEvents dpiMeasure As System.Windows.Forms.PictureBox
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PageSetupDialog1 As System.Windows.Forms.PageSetupDialog
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents PrintToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label3 As Label
End Class
