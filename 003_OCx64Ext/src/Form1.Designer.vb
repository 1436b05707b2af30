<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Form1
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

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.lang = New System.Windows.Forms.Label()
        Me.dpiMeasure = New System.Windows.Forms.PictureBox()
        Me.iconSizeMeasure = New System.Windows.Forms.Label()
        Me.isOptical = New System.Windows.Forms.Label()
        Me.tempField = New System.Windows.Forms.PictureBox()
        Me.lineMeasure = New System.Windows.Forms.PictureBox()
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        CType(Me.dpiMeasure, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tempField, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lineMeasure, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lang
        '
        Me.lang.AutoSize = True
        Me.lang.Location = New System.Drawing.Point(12, 9)
        Me.lang.Name = "lang"
        Me.lang.Size = New System.Drawing.Size(13, 13)
        Me.lang.TabIndex = 0
        Me.lang.Text = "0"
        '
        'dpiMeasure
        '
        Me.dpiMeasure.Location = New System.Drawing.Point(120, 9)
        Me.dpiMeasure.Name = "dpiMeasure"
        Me.dpiMeasure.Size = New System.Drawing.Size(100, 100)
        Me.dpiMeasure.TabIndex = 1
        Me.dpiMeasure.TabStop = False
        '
        'iconSizeMeasure
        '
        Me.iconSizeMeasure.AutoSize = True
        Me.iconSizeMeasure.Location = New System.Drawing.Point(12, 35)
        Me.iconSizeMeasure.Name = "iconSizeMeasure"
        Me.iconSizeMeasure.Size = New System.Drawing.Size(14, 13)
        Me.iconSizeMeasure.TabIndex = 2
        Me.iconSizeMeasure.Text = "#"
        '
        'isOptical
        '
        Me.isOptical.AutoSize = True
        Me.isOptical.Location = New System.Drawing.Point(40, 9)
        Me.isOptical.Name = "isOptical"
        Me.isOptical.Size = New System.Drawing.Size(13, 13)
        Me.isOptical.TabIndex = 3
        Me.isOptical.Text = "0"
        '
        'tempField
        '
        Me.tempField.Location = New System.Drawing.Point(12, 60)
        Me.tempField.Name = "tempField"
        Me.tempField.Size = New System.Drawing.Size(81, 73)
        Me.tempField.TabIndex = 4
        Me.tempField.TabStop = False
        '
        'lineMeasure
        '
        Me.lineMeasure.Location = New System.Drawing.Point(60, 35)
        Me.lineMeasure.Name = "lineMeasure"
        Me.lineMeasure.Size = New System.Drawing.Size(1, 1)
        Me.lineMeasure.TabIndex = 5
        Me.lineMeasure.TabStop = False
        '
        'Timer3
        '
        Me.Timer3.Interval = 400
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(240, 140)
        Me.Controls.Add(Me.lang)
        Me.Controls.Add(Me.dpiMeasure)
        Me.Controls.Add(Me.iconSizeMeasure)
        Me.Controls.Add(Me.isOptical)
        Me.Controls.Add(Me.tempField)
        Me.Controls.Add(Me.lineMeasure)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(-3000, -3000)
        Me.Name = "Form1"
        Me.Opacity = 0R
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Operation Center"
        CType(Me.dpiMeasure, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tempField, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lineMeasure, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lang As Label
    Friend WithEvents dpiMeasure As PictureBox
    Friend WithEvents iconSizeMeasure As Label
    Friend WithEvents isOptical As Label
    Friend WithEvents tempField As PictureBox
    Friend WithEvents lineMeasure As PictureBox
    Friend WithEvents Timer3 As Timer
End Class
