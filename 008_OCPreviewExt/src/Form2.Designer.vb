<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form2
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
        Me.dpiMeasure = New System.Windows.Forms.PictureBox()
        Me.oldClipboard = New System.Windows.Forms.PictureBox()
        Me.insertImageField = New System.Windows.Forms.RichTextBox()
        CType(Me.dpiMeasure, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.oldClipboard, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dpiMeasure
        '
        Me.dpiMeasure.Location = New System.Drawing.Point(180, 107)
        Me.dpiMeasure.Margin = New System.Windows.Forms.Padding(2)
        Me.dpiMeasure.Name = "dpiMeasure"
        Me.dpiMeasure.Size = New System.Drawing.Size(100, 100)
        Me.dpiMeasure.TabIndex = 5
        Me.dpiMeasure.TabStop = False
        '
        'oldClipboard
        '
        Me.oldClipboard.Location = New System.Drawing.Point(158, 11)
        Me.oldClipboard.Margin = New System.Windows.Forms.Padding(2)
        Me.oldClipboard.Name = "oldClipboard"
        Me.oldClipboard.Size = New System.Drawing.Size(77, 46)
        Me.oldClipboard.TabIndex = 4
        Me.oldClipboard.TabStop = False
        '
        'insertImageField
        '
        Me.insertImageField.Location = New System.Drawing.Point(11, 11)
        Me.insertImageField.Margin = New System.Windows.Forms.Padding(2)
        Me.insertImageField.Name = "insertImageField"
        Me.insertImageField.Size = New System.Drawing.Size(134, 89)
        Me.insertImageField.TabIndex = 3
        Me.insertImageField.Text = ""
        '
        'Form2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(358, 252)
        Me.Controls.Add(Me.dpiMeasure)
        Me.Controls.Add(Me.oldClipboard)
        Me.Controls.Add(Me.insertImageField)
        Me.Name = "Form2"
        Me.Text = "Res"
        CType(Me.dpiMeasure, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.oldClipboard, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents dpiMeasure As PictureBox
    Friend WithEvents oldClipboard As PictureBox
    Friend WithEvents insertImageField As RichTextBox
End Class
