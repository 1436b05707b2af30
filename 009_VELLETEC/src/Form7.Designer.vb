<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form7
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form7))
        Me.Label13 = New System.Windows.Forms.Label()
        Me.PictureBox7 = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LinkLabel3 = New System.Windows.Forms.LinkLabel()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.border_r = New System.Windows.Forms.PictureBox()
        Me.border_b = New System.Windows.Forms.PictureBox()
        Me.border_l = New System.Windows.Forms.PictureBox()
        Me.border_t = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.border_r, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.border_b, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.border_l, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.border_t, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.White
        Me.Label13.Location = New System.Drawing.Point(95, 40)
        Me.Label13.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(259, 56)
        Me.Label13.TabIndex = 66
        Me.Label13.Text = "Möchten Sie dauerhaft alle Funktionen verwenden? Dann kaufen Sie jetzt einen Freis" & _
    "chaltcode!"
        '
        'PictureBox7
        '
        Me.PictureBox7.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox7.Image = CType(resources.GetObject("PictureBox7.Image"), System.Drawing.Image)
        Me.PictureBox7.Location = New System.Drawing.Point(336, 6)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(18, 18)
        Me.PictureBox7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox7.TabIndex = 65
        Me.PictureBox7.TabStop = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(2, 2)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(358, 30)
        Me.Label1.TabIndex = 68
        Me.Label1.Text = "Operation Center"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LinkLabel3
        '
        Me.LinkLabel3.ActiveLinkColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LinkLabel3.AutoSize = True
        Me.LinkLabel3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel3.LinkColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LinkLabel3.Location = New System.Drawing.Point(95, 100)
        Me.LinkLabel3.Name = "LinkLabel3"
        Me.LinkLabel3.Size = New System.Drawing.Size(139, 13)
        Me.LinkLabel3.TabIndex = 0
        Me.LinkLabel3.TabStop = True
        Me.LinkLabel3.Text = "Jetzt Freischaltcode kaufen"
        Me.LinkLabel3.VisitedLinkColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        'Timer1
        '
        Me.Timer1.Interval = 20
        '
        'Button1
        '
        Me.Button1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button1.Location = New System.Drawing.Point(-50, 11)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(42, 20)
        Me.Button1.TabIndex = 69
        Me.Button1.TabStop = False
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Timer2
        '
        Me.Timer2.Interval = 15000
        '
        'border_r
        '
        Me.border_r.BackColor = System.Drawing.Color.FromArgb(CType(CType(122, Byte), Integer), CType(CType(123, Byte), Integer), CType(CType(124, Byte), Integer))
        Me.border_r.Dock = System.Windows.Forms.DockStyle.Right
        Me.border_r.Location = New System.Drawing.Point(360, 2)
        Me.border_r.Name = "border_r"
        Me.border_r.Size = New System.Drawing.Size(2, 132)
        Me.border_r.TabIndex = 71
        Me.border_r.TabStop = False
        '
        'border_b
        '
        Me.border_b.BackColor = System.Drawing.Color.FromArgb(CType(CType(122, Byte), Integer), CType(CType(123, Byte), Integer), CType(CType(124, Byte), Integer))
        Me.border_b.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.border_b.Location = New System.Drawing.Point(2, 134)
        Me.border_b.Name = "border_b"
        Me.border_b.Size = New System.Drawing.Size(360, 2)
        Me.border_b.TabIndex = 70
        Me.border_b.TabStop = False
        '
        'border_l
        '
        Me.border_l.BackColor = System.Drawing.Color.FromArgb(CType(CType(122, Byte), Integer), CType(CType(123, Byte), Integer), CType(CType(124, Byte), Integer))
        Me.border_l.Dock = System.Windows.Forms.DockStyle.Left
        Me.border_l.Location = New System.Drawing.Point(0, 2)
        Me.border_l.Name = "border_l"
        Me.border_l.Size = New System.Drawing.Size(2, 134)
        Me.border_l.TabIndex = 73
        Me.border_l.TabStop = False
        '
        'border_t
        '
        Me.border_t.BackColor = System.Drawing.Color.FromArgb(CType(CType(122, Byte), Integer), CType(CType(123, Byte), Integer), CType(CType(124, Byte), Integer))
        Me.border_t.Dock = System.Windows.Forms.DockStyle.Top
        Me.border_t.Location = New System.Drawing.Point(0, 0)
        Me.border_t.Name = "border_t"
        Me.border_t.Size = New System.Drawing.Size(362, 2)
        Me.border_t.TabIndex = 72
        Me.border_t.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(9, 33)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(80, 80)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 74
        Me.PictureBox1.TabStop = False
        '
        'Form7
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(101, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.CancelButton = Me.Button1
        Me.ClientSize = New System.Drawing.Size(362, 136)
        Me.Controls.Add(Me.LinkLabel3)
        Me.Controls.Add(Me.PictureBox7)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.border_r)
        Me.Controls.Add(Me.border_b)
        Me.Controls.Add(Me.border_l)
        Me.Controls.Add(Me.border_t)
        Me.Controls.Add(Me.PictureBox1)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form7"
        Me.Opacity = 0.98R
        Me.ShowInTaskbar = False
        Me.TopMost = True
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.border_r, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.border_b, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.border_l, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.border_t, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents PictureBox7 As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel3 As System.Windows.Forms.LinkLabel
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    Friend WithEvents border_r As System.Windows.Forms.PictureBox
    Friend WithEvents border_b As System.Windows.Forms.PictureBox
    Friend WithEvents border_l As System.Windows.Forms.PictureBox
    Friend WithEvents border_t As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
End Class
