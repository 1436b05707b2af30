<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form56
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form56))
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.HilfeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.border_r = New System.Windows.Forms.PictureBox()
        Me.border_l = New System.Windows.Forms.PictureBox()
        Me.border_t = New System.Windows.Forms.PictureBox()
        Me.border_b = New System.Windows.Forms.PictureBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.MenuStrip1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.border_r, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.border_l, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.border_t, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.border_b, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button1.Location = New System.Drawing.Point(-269, -250)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(49, 27)
        Me.Button1.TabIndex = 71
        Me.Button1.TabStop = False
        Me.Button1.Text = "ESC"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(14, 17)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(75, 22)
        Me.Label1.TabIndex = 70
        Me.Label1.Text = "Hinweis"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem2})
        Me.MenuStrip1.Location = New System.Drawing.Point(-500, -500)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(202, 24)
        Me.MenuStrip1.TabIndex = 72
        Me.MenuStrip1.Text = "MenuStrip1"
        Me.MenuStrip1.Visible = False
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
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(296, 9)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(22, 22)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 77
        Me.PictureBox1.TabStop = False
        '
        'border_r
        '
        Me.border_r.BackColor = System.Drawing.Color.FromArgb(CType(CType(122, Byte), Integer), CType(CType(123, Byte), Integer), CType(CType(124, Byte), Integer))
        Me.border_r.Dock = System.Windows.Forms.DockStyle.Right
        Me.border_r.Location = New System.Drawing.Point(326, 2)
        Me.border_r.Name = "border_r"
        Me.border_r.Size = New System.Drawing.Size(2, 128)
        Me.border_r.TabIndex = 76
        Me.border_r.TabStop = False
        '
        'border_l
        '
        Me.border_l.BackColor = System.Drawing.Color.FromArgb(CType(CType(122, Byte), Integer), CType(CType(123, Byte), Integer), CType(CType(124, Byte), Integer))
        Me.border_l.Dock = System.Windows.Forms.DockStyle.Left
        Me.border_l.Location = New System.Drawing.Point(0, 2)
        Me.border_l.Name = "border_l"
        Me.border_l.Size = New System.Drawing.Size(2, 128)
        Me.border_l.TabIndex = 75
        Me.border_l.TabStop = False
        '
        'border_t
        '
        Me.border_t.BackColor = System.Drawing.Color.FromArgb(CType(CType(122, Byte), Integer), CType(CType(123, Byte), Integer), CType(CType(124, Byte), Integer))
        Me.border_t.Dock = System.Windows.Forms.DockStyle.Top
        Me.border_t.Location = New System.Drawing.Point(0, 0)
        Me.border_t.Name = "border_t"
        Me.border_t.Size = New System.Drawing.Size(328, 2)
        Me.border_t.TabIndex = 74
        Me.border_t.TabStop = False
        '
        'border_b
        '
        Me.border_b.BackColor = System.Drawing.Color.FromArgb(CType(CType(122, Byte), Integer), CType(CType(123, Byte), Integer), CType(CType(124, Byte), Integer))
        Me.border_b.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.border_b.Location = New System.Drawing.Point(0, 130)
        Me.border_b.Name = "border_b"
        Me.border_b.Size = New System.Drawing.Size(328, 2)
        Me.border_b.TabIndex = 73
        Me.border_b.TabStop = False
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(16, 51)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(277, 41)
        Me.Label2.TabIndex = 78
        Me.Label2.Text = "Mit dieser Geste optimieren Sie die Größe des Programmfensters."
        '
        'LinkLabel1
        '
        Me.LinkLabel1.ActiveLinkColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel1.LinkColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LinkLabel1.Location = New System.Drawing.Point(16, 96)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(261, 15)
        Me.LinkLabel1.TabIndex = 79
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Stattdessen auf den zweiten Bildschirm ziehen"
        Me.LinkLabel1.VisitedLinkColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        'Timer2
        '
        Me.Timer2.Interval = 3000
        '
        'Form56
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(101, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.CancelButton = Me.Button1
        Me.ClientSize = New System.Drawing.Size(328, 132)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.border_r)
        Me.Controls.Add(Me.border_l)
        Me.Controls.Add(Me.border_t)
        Me.Controls.Add(Me.border_b)
        Me.Controls.Add(Me.MenuStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "Form56"
        Me.Opacity = 0.98R
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Form56"
        Me.TopMost = True
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.border_r, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.border_l, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.border_t, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.border_b, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button1 As Button
    Friend WithEvents Label1 As Label
    Friend WithEvents Timer1 As Timer
    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents ToolStripMenuItem2 As ToolStripMenuItem
    Friend WithEvents HilfeToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents border_r As PictureBox
    Friend WithEvents border_l As PictureBox
    Friend WithEvents border_t As PictureBox
    Friend WithEvents border_b As PictureBox
    Friend WithEvents Label2 As Label
    Friend WithEvents LinkLabel1 As LinkLabel
    Friend WithEvents Timer2 As Timer
End Class
