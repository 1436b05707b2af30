<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form54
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form54))
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel()
        Me.layoutSelector = New System.Windows.Forms.Panel()
        Me.ToolStrip9 = New System.Windows.Forms.ToolStrip()
        Me.Layout0ToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.Layout1ToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.Layout2ToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.Layout3ToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.Layout4ToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.Layout5ToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.Layout9ToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.LinkLabel4 = New System.Windows.Forms.LinkLabel()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.LinkLabel3 = New System.Windows.Forms.LinkLabel()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.layoutSelector.SuspendLayout()
        Me.ToolStrip9.SuspendLayout()
        Me.SuspendLayout()
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(16, 85)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(114, 17)
        Me.CheckBox1.TabIndex = 1
        Me.CheckBox1.Text = "&Vergrößerte Schrift"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button1.Location = New System.Drawing.Point(402, 299)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(80, 26)
        Me.Button1.TabIndex = 5
        Me.Button1.Text = "Fertig"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(343, 19)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "Hallo und Willkommen bei Operation Center."
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(13, 42)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(255, 13)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "Passen Sie Operation Center an Ihre Bedürfnisse an:"
        '
        'LinkLabel2
        '
        Me.LinkLabel2.ActiveLinkColor = System.Drawing.Color.FromArgb(CType(CType(21, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.LinkLabel2.AutoSize = True
        Me.LinkLabel2.LinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(12, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.LinkLabel2.Location = New System.Drawing.Point(13, 163)
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.Size = New System.Drawing.Size(75, 13)
        Me.LinkLabel2.TabIndex = 4
        Me.LinkLabel2.TabStop = True
        Me.LinkLabel2.Text = "Layout ändern"
        Me.LinkLabel2.VisitedLinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(12, Byte), Integer), CType(CType(196, Byte), Integer))
        '
        'layoutSelector
        '
        Me.layoutSelector.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.layoutSelector.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.layoutSelector.Controls.Add(Me.ToolStrip9)
        Me.layoutSelector.Location = New System.Drawing.Point(16, 179)
        Me.layoutSelector.Name = "layoutSelector"
        Me.layoutSelector.Size = New System.Drawing.Size(290, 150)
        Me.layoutSelector.TabIndex = 12
        Me.layoutSelector.Visible = False
        '
        'ToolStrip9
        '
        Me.ToolStrip9.BackColor = System.Drawing.Color.Transparent
        Me.ToolStrip9.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip9.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ToolStrip9.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Layout0ToolStripButton, Me.Layout1ToolStripButton, Me.Layout2ToolStripButton, Me.Layout3ToolStripButton, Me.Layout4ToolStripButton, Me.Layout5ToolStripButton, Me.Layout9ToolStripButton})
        Me.ToolStrip9.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.VerticalStackWithOverflow
        Me.ToolStrip9.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip9.Name = "ToolStrip9"
        Me.ToolStrip9.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip9.Size = New System.Drawing.Size(288, 194)
        Me.ToolStrip9.TabIndex = 7
        Me.ToolStrip9.Text = "ToolStrip9"
        '
        'Layout0ToolStripButton
        '
        Me.Layout0ToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Layout0ToolStripButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Layout0ToolStripButton.Image = CType(resources.GetObject("Layout0ToolStripButton.Image"), System.Drawing.Image)
        Me.Layout0ToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Layout0ToolStripButton.Name = "Layout0ToolStripButton"
        Me.Layout0ToolStripButton.Size = New System.Drawing.Size(286, 17)
        Me.Layout0ToolStripButton.Text = "Ein Dateifenster mit Vorschau"
        Me.Layout0ToolStripButton.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Layout1ToolStripButton
        '
        Me.Layout1ToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Layout1ToolStripButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Layout1ToolStripButton.Image = CType(resources.GetObject("Layout1ToolStripButton.Image"), System.Drawing.Image)
        Me.Layout1ToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Layout1ToolStripButton.Name = "Layout1ToolStripButton"
        Me.Layout1ToolStripButton.Size = New System.Drawing.Size(286, 17)
        Me.Layout1ToolStripButton.Text = "Zwei Dateifenster ohne Vorschau"
        Me.Layout1ToolStripButton.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Layout2ToolStripButton
        '
        Me.Layout2ToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Layout2ToolStripButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Layout2ToolStripButton.Image = CType(resources.GetObject("Layout2ToolStripButton.Image"), System.Drawing.Image)
        Me.Layout2ToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Layout2ToolStripButton.Name = "Layout2ToolStripButton"
        Me.Layout2ToolStripButton.Size = New System.Drawing.Size(286, 17)
        Me.Layout2ToolStripButton.Text = "Zwei Dateifenster mit Vorschau mittig"
        Me.Layout2ToolStripButton.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Layout3ToolStripButton
        '
        Me.Layout3ToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Layout3ToolStripButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Layout3ToolStripButton.Image = CType(resources.GetObject("Layout3ToolStripButton.Image"), System.Drawing.Image)
        Me.Layout3ToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Layout3ToolStripButton.Name = "Layout3ToolStripButton"
        Me.Layout3ToolStripButton.Size = New System.Drawing.Size(286, 17)
        Me.Layout3ToolStripButton.Text = "Zwei Dateifenster mit Vorschau rechts"
        Me.Layout3ToolStripButton.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Layout4ToolStripButton
        '
        Me.Layout4ToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Layout4ToolStripButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Layout4ToolStripButton.Image = CType(resources.GetObject("Layout4ToolStripButton.Image"), System.Drawing.Image)
        Me.Layout4ToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Layout4ToolStripButton.Name = "Layout4ToolStripButton"
        Me.Layout4ToolStripButton.Size = New System.Drawing.Size(286, 17)
        Me.Layout4ToolStripButton.Text = "Zwei Dateifenster mit kleiner Vorschau rechts"
        Me.Layout4ToolStripButton.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Layout5ToolStripButton
        '
        Me.Layout5ToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Layout5ToolStripButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Layout5ToolStripButton.Image = CType(resources.GetObject("Layout5ToolStripButton.Image"), System.Drawing.Image)
        Me.Layout5ToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Layout5ToolStripButton.Margin = New System.Windows.Forms.Padding(0, 1, 0, 8)
        Me.Layout5ToolStripButton.Name = "Layout5ToolStripButton"
        Me.Layout5ToolStripButton.Size = New System.Drawing.Size(286, 17)
        Me.Layout5ToolStripButton.Text = "Zwei Dateifenster mit Vorschau rechts (&Hochformat)"
        Me.Layout5ToolStripButton.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Layout9ToolStripButton
        '
        Me.Layout9ToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Layout9ToolStripButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Layout9ToolStripButton.Image = CType(resources.GetObject("Layout9ToolStripButton.Image"), System.Drawing.Image)
        Me.Layout9ToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Layout9ToolStripButton.Margin = New System.Windows.Forms.Padding(0, 1, 0, 48)
        Me.Layout9ToolStripButton.Name = "Layout9ToolStripButton"
        Me.Layout9ToolStripButton.Size = New System.Drawing.Size(286, 17)
        Me.Layout9ToolStripButton.Text = "Lesezeichen && Anwendungen"
        Me.Layout9ToolStripButton.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LinkLabel4
        '
        Me.LinkLabel4.ActiveLinkColor = System.Drawing.Color.FromArgb(CType(CType(21, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.LinkLabel4.AutoSize = True
        Me.LinkLabel4.LinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(12, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.LinkLabel4.Location = New System.Drawing.Point(13, 312)
        Me.LinkLabel4.Name = "LinkLabel4"
        Me.LinkLabel4.Size = New System.Drawing.Size(86, 13)
        Me.LinkLabel4.TabIndex = 7
        Me.LinkLabel4.TabStop = True
        Me.LinkLabel4.Text = "Später fortfahren"
        Me.LinkLabel4.VisitedLinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(12, Byte), Integer), CType(CType(196, Byte), Integer))
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Checked = True
        Me.CheckBox2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox2.Location = New System.Drawing.Point(16, 62)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(161, 17)
        Me.CheckBox2.TabIndex = 0
        Me.CheckBox2.Text = "&Menuleiste nicht ausblenden"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'LinkLabel3
        '
        Me.LinkLabel3.ActiveLinkColor = System.Drawing.Color.FromArgb(CType(CType(21, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.LinkLabel3.AutoSize = True
        Me.LinkLabel3.LinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(12, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.LinkLabel3.Location = New System.Drawing.Point(13, 136)
        Me.LinkLabel3.Name = "LinkLabel3"
        Me.LinkLabel3.Size = New System.Drawing.Size(246, 13)
        Me.LinkLabel3.TabIndex = 3
        Me.LinkLabel3.TabStop = True
        Me.LinkLabel3.Text = "Optimale Einstellungen für Touch-Bedienung laden" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.LinkLabel3.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.LinkLabel3.VisitedLinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(12, Byte), Integer), CType(CType(196, Byte), Integer))
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.Location = New System.Drawing.Point(16, 108)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(228, 17)
        Me.CheckBox3.TabIndex = 2
        Me.CheckBox3.Text = "&Unterstützung für Nutzer mit Sehschwäche"
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'Form54
        '
        Me.AcceptButton = Me.Button1
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(249, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.CancelButton = Me.Button1
        Me.ClientSize = New System.Drawing.Size(494, 337)
        Me.Controls.Add(Me.layoutSelector)
        Me.Controls.Add(Me.CheckBox3)
        Me.Controls.Add(Me.LinkLabel3)
        Me.Controls.Add(Me.CheckBox2)
        Me.Controls.Add(Me.LinkLabel4)
        Me.Controls.Add(Me.LinkLabel2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.CheckBox1)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form54"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Willkommen bei Operation Center"
        Me.layoutSelector.ResumeLayout(False)
        Me.layoutSelector.PerformLayout()
        Me.ToolStrip9.ResumeLayout(False)
        Me.ToolStrip9.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CheckBox1 As CheckBox
    Friend WithEvents Button1 As Button
    Friend WithEvents Label1 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents LinkLabel2 As LinkLabel
    Friend WithEvents layoutSelector As Panel
    Friend WithEvents ToolStrip9 As ToolStrip
    Friend WithEvents Layout0ToolStripButton As ToolStripButton
    Friend WithEvents Layout1ToolStripButton As ToolStripButton
    Friend WithEvents Layout2ToolStripButton As ToolStripButton
    Friend WithEvents Layout3ToolStripButton As ToolStripButton
    Friend WithEvents Layout4ToolStripButton As ToolStripButton
    Friend WithEvents LinkLabel4 As LinkLabel
    Friend WithEvents CheckBox2 As CheckBox
    Friend WithEvents Layout9ToolStripButton As ToolStripButton
    Friend WithEvents Layout5ToolStripButton As ToolStripButton
    Friend WithEvents LinkLabel3 As LinkLabel
    Friend WithEvents CheckBox3 As CheckBox
End Class
