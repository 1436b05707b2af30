<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Form17
    Inherits System.Windows.Forms.Form

    ' Benötigt Designerunterstützung 
    Private components As System.ComponentModel.IContainer
    Friend WithEvents isOn As System.Windows.Forms.Label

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

    ' HINWEIS: Die folgende Prozedur ist für den Windows Form-Designer erforderlich. 
    ' Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    ' Das Bearbeiten mit dem Code-Editor ist nicht möglich. 
    <System.Diagnostics.DebuggerStepThrough()>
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
        'Form17
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(213, 72)
        Me.Controls.Add(Me.isOn)
        Me.Name = "Form17"
        Me.Text = "contrastRecn"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
