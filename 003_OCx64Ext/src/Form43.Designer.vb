<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Form43
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form43))
        Me.Clear = New System.Windows.Forms.PictureBox()
        Me.TempField = New System.Windows.Forms.PictureBox()
        Me.DateiOps = New System.Windows.Forms.ListBox()
        CType(Me.Clear, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TempField, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Clear
        '
        Me.Clear.Image = CType(resources.GetObject("Clear.Image"), System.Drawing.Image)
        Me.Clear.Location = New System.Drawing.Point(12, 122)
        Me.Clear.Name = "Clear"
        Me.Clear.Size = New System.Drawing.Size(26, 21)
        Me.Clear.TabIndex = 138
        Me.Clear.TabStop = False
        '
        'TempField
        '
        Me.TempField.Location = New System.Drawing.Point(12, 12)
        Me.TempField.Name = "TempField"
        Me.TempField.Size = New System.Drawing.Size(126, 104)
        Me.TempField.TabIndex = 137
        Me.TempField.TabStop = False
        '
        'DateiOps
        '
        Me.DateiOps.FormattingEnabled = True
        Me.DateiOps.Location = New System.Drawing.Point(158, 12)
        Me.DateiOps.Name = "DateiOps"
        Me.DateiOps.Size = New System.Drawing.Size(216, 108)
        Me.DateiOps.TabIndex = 139
        '
        'Form43
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(395, 207)
        Me.Controls.Add(Me.DateiOps)
        Me.Controls.Add(Me.Clear)
        Me.Controls.Add(Me.TempField)
        Me.Name = "Form43"
        Me.Text = "Res"
        CType(Me.Clear, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TempField, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Clear As PictureBox
    Friend WithEvents TempField As PictureBox
    Friend WithEvents DateiOps As ListBox
End Class
