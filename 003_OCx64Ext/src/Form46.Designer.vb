<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form46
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
        Me.Step0 = New System.Windows.Forms.Panel()
        Me.LinkLabel3 = New System.Windows.Forms.LinkLabel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.HotkeysToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Step1 = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.Step2 = New System.Windows.Forms.Panel()
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Timer4 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer5 = New System.Windows.Forms.Timer(Me.components)
        Me.confirm = New System.Windows.Forms.Label()
        Me.Step0.SuspendLayout
        Me.MenuStrip1.SuspendLayout
        Me.Step1.SuspendLayout
        Me.Step2.SuspendLayout
        Me.SuspendLayout
        '
        'Step0
        '
        Me.Step0.Controls.Add(Me.confirm)
        Me.Step0.Controls.Add(Me.LinkLabel3)
        Me.Step0.Controls.Add(Me.Label5)
        Me.Step0.Controls.Add(Me.CheckBox2)
        Me.Step0.Controls.Add(Me.CheckBox1)
        Me.Step0.Controls.Add(Me.LinkLabel1)
        Me.Step0.Controls.Add(Me.ComboBox1)
        Me.Step0.Controls.Add(Me.Label1)
        Me.Step0.Dock = System.Windows.Forms.DockStyle.Top
        Me.Step0.Location = New System.Drawing.Point(13, 14)
        Me.Step0.Margin = New System.Windows.Forms.Padding(2)
        Me.Step0.Name = "Step0"
        Me.Step0.Size = New System.Drawing.Size(574, 154)
        Me.Step0.TabIndex = 7
        '
        'LinkLabel3
        '
        Me.LinkLabel3.ActiveLinkColor = System.Drawing.Color.FromArgb(CType(CType(21,Byte),Integer), CType(CType(35,Byte),Integer), CType(CType(219,Byte),Integer))
        Me.LinkLabel3.AutoSize = true
        Me.LinkLabel3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.LinkLabel3.LinkColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(12,Byte),Integer), CType(CType(196,Byte),Integer))
        Me.LinkLabel3.Location = New System.Drawing.Point(0, 119)
        Me.LinkLabel3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LinkLabel3.Name = "LinkLabel3"
        Me.LinkLabel3.Size = New System.Drawing.Size(177, 13)
        Me.LinkLabel3.TabIndex = 4
        Me.LinkLabel3.TabStop = true
        Me.LinkLabel3.Text = "Beim nächsten Start des PCs prüfen"
        Me.LinkLabel3.VisitedLinkColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(12,Byte),Integer), CType(CType(196,Byte),Integer))
        '
        'Label5
        '
        Me.Label5.AutoSize = true
        Me.Label5.Location = New System.Drawing.Point(182, 65)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(366, 13)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Hierdurch dauert die Prüfung länger. Drücken Sie F1 für mehr Informationen."
        Me.Label5.Visible = false
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = true
        Me.CheckBox2.Location = New System.Drawing.Point(3, 64)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(163, 17)
        Me.CheckBox2.TabIndex = 2
        Me.CheckBox2.Text = "Fehlerhafte &Sektoren suchen"
        Me.CheckBox2.UseVisualStyleBackColor = true
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = true
        Me.CheckBox1.Location = New System.Drawing.Point(3, 41)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(100, 17)
        Me.CheckBox1.TabIndex = 1
        Me.CheckBox1.Text = "&Fehler beheben"
        Me.CheckBox1.UseVisualStyleBackColor = true
        '
        'LinkLabel1
        '
        Me.LinkLabel1.ActiveLinkColor = System.Drawing.Color.FromArgb(CType(CType(21,Byte),Integer), CType(CType(35,Byte),Integer), CType(CType(219,Byte),Integer))
        Me.LinkLabel1.AutoSize = true
        Me.LinkLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.LinkLabel1.LinkColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(12,Byte),Integer), CType(CType(196,Byte),Integer))
        Me.LinkLabel1.Location = New System.Drawing.Point(0, 94)
        Me.LinkLabel1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(79, 13)
        Me.LinkLabel1.TabIndex = 3
        Me.LinkLabel1.TabStop = true
        Me.LinkLabel1.Text = "Prüfung starten"
        Me.LinkLabel1.VisitedLinkColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(12,Byte),Integer), CType(CType(196,Byte),Integer))
        '
        'ComboBox1
        '
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.ComboBox1.FormattingEnabled = true
        Me.ComboBox1.Location = New System.Drawing.Point(3, 15)
        Me.ComboBox1.Margin = New System.Windows.Forms.Padding(2)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(146, 21)
        Me.ComboBox1.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = true
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(149, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Wählen Sie ein Laufwerk aus:"
        '
        'Timer1
        '
        Me.Timer1.Interval = 2500
        '
        'Timer2
        '
        Me.Timer2.Interval = 1000
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HotkeysToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(-499, -497)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(202, 24)
        Me.MenuStrip1.TabIndex = 9
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'HotkeysToolStripMenuItem
        '
        Me.HotkeysToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HelpToolStripMenuItem})
        Me.HotkeysToolStripMenuItem.Name = "HotkeysToolStripMenuItem"
        Me.HotkeysToolStripMenuItem.Size = New System.Drawing.Size(62, 20)
        Me.HotkeysToolStripMenuItem.Text = "Hotkeys"
        Me.HotkeysToolStripMenuItem.Visible = false
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F1
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(118, 22)
        Me.HelpToolStripMenuItem.Text = "Help"
        '
        'Button1
        '
        Me.Button1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button1.Location = New System.Drawing.Point(-500, -500)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(91, 32)
        Me.Button1.TabIndex = 10
        Me.Button1.TabStop = false
        Me.Button1.Text = "ESC"
        Me.Button1.UseVisualStyleBackColor = true
        '
        'Step1
        '
        Me.Step1.Controls.Add(Me.Label4)
        Me.Step1.Controls.Add(Me.ProgressBar1)
        Me.Step1.Controls.Add(Me.Label2)
        Me.Step1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Step1.Location = New System.Drawing.Point(13, 168)
        Me.Step1.Name = "Step1"
        Me.Step1.Size = New System.Drawing.Size(574, 84)
        Me.Step1.TabIndex = 11
        Me.Step1.Visible = false
        '
        'Label4
        '
        Me.Label4.AutoSize = true
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label4.Location = New System.Drawing.Point(0, 64)
        Me.Label4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(252, 13)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "Mindestens eine Datei konnte nicht gelesen werden"
        Me.Label4.Visible = false
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(0, 32)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(574, 16)
        Me.ProgressBar1.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.AutoSize = true
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label2.Location = New System.Drawing.Point(0, 0)
        Me.Label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(205, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Das optische Laufwerk X: wird überprüft..."
        '
        'Timer3
        '
        '
        'Step2
        '
        Me.Step2.Controls.Add(Me.LinkLabel2)
        Me.Step2.Controls.Add(Me.ListBox1)
        Me.Step2.Controls.Add(Me.Label3)
        Me.Step2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Step2.Location = New System.Drawing.Point(13, 252)
        Me.Step2.Name = "Step2"
        Me.Step2.Size = New System.Drawing.Size(574, 260)
        Me.Step2.TabIndex = 12
        Me.Step2.Visible = false
        '
        'LinkLabel2
        '
        Me.LinkLabel2.ActiveLinkColor = System.Drawing.Color.FromArgb(CType(CType(21,Byte),Integer), CType(CType(35,Byte),Integer), CType(CType(219,Byte),Integer))
        Me.LinkLabel2.AutoSize = true
        Me.LinkLabel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.LinkLabel2.LinkColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(12,Byte),Integer), CType(CType(196,Byte),Integer))
        Me.LinkLabel2.Location = New System.Drawing.Point(0, 24)
        Me.LinkLabel2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.Size = New System.Drawing.Size(33, 13)
        Me.LinkLabel2.TabIndex = 6
        Me.LinkLabel2.TabStop = true
        Me.LinkLabel2.Text = "Fertig"
        Me.LinkLabel2.VisitedLinkColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(12,Byte),Integer), CType(CType(196,Byte),Integer))
        '
        'ListBox1
        '
        Me.ListBox1.BackColor = System.Drawing.SystemColors.Control
        Me.ListBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ListBox1.FormattingEnabled = true
        Me.ListBox1.Location = New System.Drawing.Point(3, 18)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(574, 208)
        Me.ListBox1.Sorted = true
        Me.ListBox1.TabIndex = 5
        Me.ListBox1.Visible = false
        '
        'Label3
        '
        Me.Label3.AutoSize = true
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label3.Location = New System.Drawing.Point(0, 0)
        Me.Label3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(318, 13)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Die Prüfung ist abgeschlossen. Es wurden keine Fehler gefunden."
        '
        'Timer4
        '
        Me.Timer4.Interval = 1000
        '
        'Timer5
        '
        Me.Timer5.Interval = 5000
        '
        'confirm
        '
        Me.confirm.AutoSize = true
        Me.confirm.Font = New System.Drawing.Font("Microsoft Sans Serif", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.confirm.ForeColor = System.Drawing.Color.Gray
        Me.confirm.Location = New System.Drawing.Point(183, 117)
        Me.confirm.Name = "confirm"
        Me.confirm.Size = New System.Drawing.Size(22, 15)
        Me.confirm.TabIndex = 15
        Me.confirm.Text = "✔"
        Me.confirm.Visible = false
        '
        'Form46
        '
        Me.AcceptButton = Me.LinkLabel1
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(249,Byte),Integer), CType(CType(249,Byte),Integer), CType(CType(249,Byte),Integer))
        Me.CancelButton = Me.Button1
        Me.ClientSize = New System.Drawing.Size(600, 347)
        Me.Controls.Add(Me.Step2)
        Me.Controls.Add(Me.Step1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.Step0)
        Me.DoubleBuffered = true
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = false
        Me.MinimizeBox = false
        Me.Name = "Form46"
        Me.Opacity = 0R
        Me.Padding = New System.Windows.Forms.Padding(13, 14, 13, 14)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Laufwerk prüfen"
        Me.Step0.ResumeLayout(false)
        Me.Step0.PerformLayout
        Me.MenuStrip1.ResumeLayout(false)
        Me.MenuStrip1.PerformLayout
        Me.Step1.ResumeLayout(false)
        Me.Step1.PerformLayout
        Me.Step2.ResumeLayout(false)
        Me.Step2.PerformLayout
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub
    Friend WithEvents Step0 As System.Windows.Forms.Panel
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents HotkeysToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Step1 As System.Windows.Forms.Panel
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    Friend WithEvents Step2 As System.Windows.Forms.Panel
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Timer4 As System.Windows.Forms.Timer
    Friend WithEvents LinkLabel2 As System.Windows.Forms.LinkLabel
    Friend WithEvents Timer5 As System.Windows.Forms.Timer
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel3 As System.Windows.Forms.LinkLabel
    Friend WithEvents confirm As System.Windows.Forms.Label
End Class
