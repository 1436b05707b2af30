<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form2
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
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.InDieZwischenablagekopierenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.AnBildschirmAnpassenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BildfüllendToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OriginalgrößeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Dateiname = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.InDieZwischenablagekopierenToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.AccessibleDescription = "Vollbildansicht eines Fotos"
        Me.PictureBox1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Margin = New System.Windows.Forms.Padding(2)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(284, 261)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 11
        Me.PictureBox1.TabStop = False
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.InDieZwischenablagekopierenToolStripMenuItem, Me.ToolStripMenuItem1, Me.AnBildschirmAnpassenToolStripMenuItem, Me.BildfüllendToolStripMenuItem, Me.OriginalgrößeToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(234, 115)
        '
        'InDieZwischenablagekopierenToolStripMenuItem
        '
        Me.InDieZwischenablagekopierenToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 2, 0, 2)
        Me.InDieZwischenablagekopierenToolStripMenuItem.Name = "InDieZwischenablagekopierenToolStripMenuItem"
        Me.InDieZwischenablagekopierenToolStripMenuItem.ShowShortcutKeys = False
        Me.InDieZwischenablagekopierenToolStripMenuItem.Size = New System.Drawing.Size(233, 22)
        Me.InDieZwischenablagekopierenToolStripMenuItem.Text = "In die Zwischenablage &kopieren"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Margin = New System.Windows.Forms.Padding(0, 1, 0, 3)
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(230, 6)
        '
        'AnBildschirmAnpassenToolStripMenuItem
        '
        Me.AnBildschirmAnpassenToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 1, 0, 2)
        Me.AnBildschirmAnpassenToolStripMenuItem.Name = "AnBildschirmAnpassenToolStripMenuItem"
        Me.AnBildschirmAnpassenToolStripMenuItem.Size = New System.Drawing.Size(233, 22)
        Me.AnBildschirmAnpassenToolStripMenuItem.Text = "&An Bildschirm anpassen"
        '
        'BildfüllendToolStripMenuItem
        '
        Me.BildfüllendToolStripMenuItem.Checked = True
        Me.BildfüllendToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.BildfüllendToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 1, 0, 2)
        Me.BildfüllendToolStripMenuItem.Name = "BildfüllendToolStripMenuItem"
        Me.BildfüllendToolStripMenuItem.Size = New System.Drawing.Size(233, 22)
        Me.BildfüllendToolStripMenuItem.Text = "&Bildfüllend"
        '
        'OriginalgrößeToolStripMenuItem
        '
        Me.OriginalgrößeToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 1, 0, 2)
        Me.OriginalgrößeToolStripMenuItem.Name = "OriginalgrößeToolStripMenuItem"
        Me.OriginalgrößeToolStripMenuItem.Size = New System.Drawing.Size(233, 22)
        Me.OriginalgrößeToolStripMenuItem.Text = "&Originalgröße"
        '
        'Dateiname
        '
        Me.Dateiname.AutoSize = True
        Me.Dateiname.Location = New System.Drawing.Point(781, 148)
        Me.Dateiname.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Dateiname.Name = "Dateiname"
        Me.Dateiname.Size = New System.Drawing.Size(0, 13)
        Me.Dateiname.TabIndex = 12
        Me.Dateiname.Visible = False
        '
        'Timer1
        '
        Me.Timer1.Interval = 20
        '
        'Timer2
        '
        Me.Timer2.Interval = 20
        '
        'Timer3
        '
        Me.Timer3.Interval = 3500
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.MenuStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem3})
        Me.MenuStrip1.Location = New System.Drawing.Point(-500, -500)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(202, 24)
        Me.MenuStrip1.TabIndex = 13
        Me.MenuStrip1.Text = "MenuStrip1"
        Me.MenuStrip1.Visible = False
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.InDieZwischenablagekopierenToolStripMenuItem1})
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(22, 20)
        Me.ToolStripMenuItem3.Text = " "
        Me.ToolStripMenuItem3.Visible = False
        '
        'InDieZwischenablagekopierenToolStripMenuItem1
        '
        Me.InDieZwischenablagekopierenToolStripMenuItem1.Name = "InDieZwischenablagekopierenToolStripMenuItem1"
        Me.InDieZwischenablagekopierenToolStripMenuItem1.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.InDieZwischenablagekopierenToolStripMenuItem1.ShowShortcutKeys = False
        Me.InDieZwischenablagekopierenToolStripMenuItem1.Size = New System.Drawing.Size(233, 22)
        Me.InDieZwischenablagekopierenToolStripMenuItem1.Text = "In die Zwischenablage &kopieren"
        Me.InDieZwischenablagekopierenToolStripMenuItem1.Visible = False
        '
        'Form2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(284, 261)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Dateiname)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "Form2"
        Me.ShowInTaskbar = False
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents InDieZwischenablagekopierenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AnBildschirmAnpassenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BildfüllendToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OriginalgrößeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Dateiname As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InDieZwischenablagekopierenToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
End Class
