<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form8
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
		components = New System.ComponentModel.Container()
		Label1 = New System.Windows.Forms.Label()
		Button1 = New System.Windows.Forms.Button()
		Button2 = New System.Windows.Forms.Button()
		Button3 = New System.Windows.Forms.Button()
		Label2 = New System.Windows.Forms.Label()
		Label3 = New System.Windows.Forms.Label()
		Timer1 = New System.Windows.Forms.Timer(components)
		MenuStrip1 = New System.Windows.Forms.MenuStrip()
		ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
		HilfeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Button4 = New System.Windows.Forms.Button()
		MenuStrip1.SuspendLayout()
		SuspendLayout()
		' 
		' Label1
		' 
		Label1.AutoSize = True
		Label1.Location = New System.Drawing.Point(14, 14)
		Label1.Name = "Label1"
		Label1.Size = New System.Drawing.Size(215, 13)
		Label1.TabIndex = 0
		Label1.Text = "Dieses Wort ist offenbar falsch geschrieben."
		' 
		' Button1
		' 
		Button1.DialogResult = System.Windows.Forms.DialogResult.OK
		Button1.Location = New System.Drawing.Point(17, 75)
		Button1.Name = "Button1"
		Button1.Size = New System.Drawing.Size(80, 26)
		Button1.TabIndex = 10
		Button1.Text = "&Ersetzen"
		Button1.UseVisualStyleBackColor = True
		' 
		' Button2
		' 
		Button2.DialogResult = System.Windows.Forms.DialogResult.OK
		Button2.Location = New System.Drawing.Point(103, 75)
		Button2.Name = "Button2"
		Button2.Size = New System.Drawing.Size(104, 26)
		Button2.TabIndex = 11
		Button2.Text = "&Nicht ersetzen"
		Button2.UseVisualStyleBackColor = True
		' 
		' Button3
		' 
		Button3.DialogResult = System.Windows.Forms.DialogResult.OK
		Button3.Location = New System.Drawing.Point(380, 75)
		Button3.Name = "Button3"
		Button3.Size = New System.Drawing.Size(80, 26)
		Button3.TabIndex = 13
		Button3.Text = "Abbrechen"
		Button3.UseVisualStyleBackColor = True
		' 
		' Label2
		' 
		Label2.AutoSize = True
		Label2.Location = New System.Drawing.Point(14, 35)
		Label2.Name = "Label2"
		Label2.Size = New System.Drawing.Size(183, 13)
		Label2.TabIndex = 13
		Label2.Text = "Korrekturvorschlag des Wörterbuchs:"
		' 
		' Label3
		' 
		Label3.AutoSize = True
		Label3.Location = New System.Drawing.Point(14, 52)
		Label3.Name = "Label3"
		Label3.Size = New System.Drawing.Size(14, 13)
		Label3.TabIndex = 14
		Label3.Text = "#"
		' 
		' Timer1
		' 
		' 
		' MenuStrip1
		' 
		MenuStrip1.Dock = System.Windows.Forms.DockStyle.None
		MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {ToolStripMenuItem2})
		MenuStrip1.Location = New System.Drawing.Point(-498, -496)
		MenuStrip1.Name = "MenuStrip1"
		MenuStrip1.Size = New System.Drawing.Size(202, 24)
		MenuStrip1.TabIndex = 27
		MenuStrip1.Text = "MenuStrip1"
		' 
		' ToolStripMenuItem2
		' 
		ToolStripMenuItem2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {HilfeToolStripMenuItem})
		ToolStripMenuItem2.Name = "ToolStripMenuItem2"
		ToolStripMenuItem2.Size = New System.Drawing.Size(22, 20)
		ToolStripMenuItem2.Text = " "
		ToolStripMenuItem2.Visible = False
		' 
		' HilfeToolStripMenuItem
		' 
		HilfeToolStripMenuItem.Name = "HilfeToolStripMenuItem"
		HilfeToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F1
		HilfeToolStripMenuItem.Size = New System.Drawing.Size(118, 22)
		HilfeToolStripMenuItem.Text = "&Hilfe"
		' 
		' Button4
		' 
		Button4.DialogResult = System.Windows.Forms.DialogResult.OK
		Button4.Location = New System.Drawing.Point(221, 75)
		Button4.Name = "Button4"
		Button4.Size = New System.Drawing.Size(104, 26)
		Button4.TabIndex = 12
		Button4.Text = "Wort &ignorieren"
		Button4.UseVisualStyleBackColor = True
		' 
		' Form8
		' 
		AutoScaleDimensions = New System.Drawing.SizeF(6F, 13F)
		AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		BackColor = System.Drawing.Color.FromArgb(CInt(CByte(249)), CInt(CByte(249)), CInt(CByte(249)))
		CancelButton = Button3
		ClientSize = New System.Drawing.Size(477, 115)
		Controls.Add(Button4)
		Controls.Add(MenuStrip1)
		Controls.Add(Label3)
		Controls.Add(Label2)
		Controls.Add(Button3)
		Controls.Add(Button2)
		Controls.Add(Button1)
		Controls.Add(Label1)
		DoubleBuffered = True
		FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		MaximizeBox = False
		MinimizeBox = False
		Name = "Form8"
		ShowInTaskbar = False
		StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Text = "Häufige Rechtschreibfehler korrigieren"
		MenuStrip1.ResumeLayout(False)
		MenuStrip1.PerformLayout()
		ResumeLayout(False)
		PerformLayout()
	End Sub

	Friend WithEvents Label1 As Windows.Forms.Label
    Friend WithEvents Button1 As Windows.Forms.Button
    Friend WithEvents Button2 As Windows.Forms.Button
    Friend WithEvents Button3 As Windows.Forms.Button
    Friend WithEvents Label2 As Windows.Forms.Label
    Friend WithEvents Label3 As Windows.Forms.Label
    Friend WithEvents Timer1 As Windows.Forms.Timer
    Friend WithEvents MenuStrip1 As Windows.Forms.MenuStrip
    Friend WithEvents ToolStripMenuItem2 As Windows.Forms.ToolStripMenuItem
    Friend WithEvents HilfeToolStripMenuItem As Windows.Forms.ToolStripMenuItem
    Friend WithEvents Button4 As Windows.Forms.Button
End Class
