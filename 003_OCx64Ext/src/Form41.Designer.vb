<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Form41
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox()
        Me.listBlocked = New System.Windows.Forms.ListBox()
        Me.listDone = New System.Windows.Forms.ListBox()
        Me.listHTML = New System.Windows.Forms.ListBox()
        Me.listAll = New System.Windows.Forms.ListBox()
        Me.SuspendLayout()
        '
        'RichTextBox1
        '
        Me.RichTextBox1.Location = New System.Drawing.Point(12, 12)
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.Size = New System.Drawing.Size(200, 120)
        Me.RichTextBox1.TabIndex = 0
        Me.RichTextBox1.Text = ""
        '
        'listBlocked
        '
        Me.listBlocked.Location = New System.Drawing.Point(218, 12)
        Me.listBlocked.Name = "listBlocked"
        Me.listBlocked.Size = New System.Drawing.Size(120, 120)
        Me.listBlocked.TabIndex = 1
        '
        'listDone
        '
        Me.listDone.Location = New System.Drawing.Point(344, 12)
        Me.listDone.Name = "listDone"
        Me.listDone.Size = New System.Drawing.Size(120, 120)
        Me.listDone.TabIndex = 2
        '
        'listHTML
        '
        Me.listHTML.Location = New System.Drawing.Point(12, 138)
        Me.listHTML.Name = "listHTML"
        Me.listHTML.Size = New System.Drawing.Size(200, 120)
        Me.listHTML.TabIndex = 3
        '
        'listAll
        '
        Me.listAll.Location = New System.Drawing.Point(218, 138)
        Me.listAll.Name = "listAll"
        Me.listAll.Size = New System.Drawing.Size(246, 120)
        Me.listAll.TabIndex = 4
        '
        'Form41
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(476, 270)
        Me.Controls.Add(Me.RichTextBox1)
        Me.Controls.Add(Me.listBlocked)
        Me.Controls.Add(Me.listDone)
        Me.Controls.Add(Me.listHTML)
        Me.Controls.Add(Me.listAll)
        Me.Name = "Form41"
        Me.ShowInTaskbar = False
        Me.Text = "Form41"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents RichTextBox1 As RichTextBox
    Friend WithEvents listBlocked As ListBox
    Friend WithEvents listDone As ListBox
    Friend WithEvents listHTML As ListBox
    Friend WithEvents listAll As ListBox
End Class
