<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form64
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.isOn = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'isOn
        '
        Me.isOn.AutoSize = True
        Me.isOn.Location = New System.Drawing.Point(12, 9)
        Me.isOn.Name = "isOn"
        Me.isOn.Size = New System.Drawing.Size(13, 13)
        Me.isOn.TabIndex = 0
        Me.isOn.Text = "0"
        '
        'Form64
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(196, 89)
        Me.Controls.Add(Me.isOn)
        Me.Name = "Form64"
        Me.Text = "contrastRecn"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents isOn As System.Windows.Forms.Label
End Class
