''' <summary>
''' Hidden holder for the web import (Form2): page text, found image addresses and the paths that
''' robots.txt blocks. Never shown.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Form41
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox()
        Me.listAll = New System.Windows.Forms.ListBox()
        Me.listBlocked = New System.Windows.Forms.ListBox()
        Me.SuspendLayout()
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.listAll.Name = "listAll"
        Me.listBlocked.Name = "listBlocked"
        Me.listBlocked.Location = New System.Drawing.Point(0, 120)
        Me.Controls.Add(Me.RichTextBox1)
        Me.Controls.Add(Me.listAll)
        Me.Controls.Add(Me.listBlocked)
        Me.Name = "Form41"
        Me.ShowInTaskbar = False
        Me.Text = "Form41"
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents RichTextBox1 As System.Windows.Forms.RichTextBox
    Friend WithEvents listAll As System.Windows.Forms.ListBox
    Friend WithEvents listBlocked As System.Windows.Forms.ListBox
End Class
