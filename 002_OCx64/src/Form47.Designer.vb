<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form47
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
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.InDieZwischenablagekopierenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OriginalgrößeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BildfüllendToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AnBildschirmAnpassenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Size = New System.Drawing.Size(800, 600)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Controls.Add(Me.PictureBox1)
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Size = New System.Drawing.Size(800, 600)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.PictureBox1.Name = "PictureBox1"
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.InDieZwischenablagekopierenToolStripMenuItem, Me.OriginalgrößeToolStripMenuItem, Me.BildfüllendToolStripMenuItem, Me.AnBildschirmAnpassenToolStripMenuItem})
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(230, 92)
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        '
        'InDieZwischenablagekopierenToolStripMenuItem
        '
        Me.InDieZwischenablagekopierenToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.InDieZwischenablagekopierenToolStripMenuItem.Size = New System.Drawing.Size(229, 22)
        Me.InDieZwischenablagekopierenToolStripMenuItem.Text = "In die Zwischenablage &kopieren"
        Me.InDieZwischenablagekopierenToolStripMenuItem.Name = "InDieZwischenablagekopierenToolStripMenuItem"
        '
        'OriginalgrößeToolStripMenuItem
        '
        Me.OriginalgrößeToolStripMenuItem.Size = New System.Drawing.Size(229, 22)
        Me.OriginalgrößeToolStripMenuItem.Text = "&Originalgröße"
        Me.OriginalgrößeToolStripMenuItem.Name = "OriginalgrößeToolStripMenuItem"
        '
        'BildfüllendToolStripMenuItem
        '
        Me.BildfüllendToolStripMenuItem.Size = New System.Drawing.Size(229, 22)
        Me.BildfüllendToolStripMenuItem.Text = "&Bildfüllend"
        Me.BildfüllendToolStripMenuItem.Name = "BildfüllendToolStripMenuItem"
        '
        'AnBildschirmAnpassenToolStripMenuItem
        '
        Me.AnBildschirmAnpassenToolStripMenuItem.Size = New System.Drawing.Size(229, 22)
        Me.AnBildschirmAnpassenToolStripMenuItem.Text = "An Bildschirm &anpassen"
        Me.AnBildschirmAnpassenToolStripMenuItem.Name = "AnBildschirmAnpassenToolStripMenuItem"
        '
        'Form47
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ContextMenuStrip = Me.ContextMenuStrip1
        Me.KeyPreview = True
        Me.ClientSize = New System.Drawing.Size(800, 600)
        Me.Controls.Add(Me.Panel1)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Sizable
        Me.Name = "Form47"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Bild"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ContextMenuStrip1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Panel1 As Panel
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents ContextMenuStrip1 As ContextMenuStrip
    Friend WithEvents InDieZwischenablagekopierenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents OriginalgrößeToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents BildfüllendToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AnBildschirmAnpassenToolStripMenuItem As ToolStripMenuItem
End Class
