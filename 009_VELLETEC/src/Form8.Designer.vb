<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Form8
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form8))
        Me.dpiMeasure = New System.Windows.Forms.PictureBox()
        Me.iconSizeMeasure = New System.Windows.Forms.Label()
        Me.maintenanceTopMeasure = New System.Windows.Forms.PictureBox()
        Me.icon1_inv = New System.Windows.Forms.PictureBox()
        Me.icon2_inv = New System.Windows.Forms.PictureBox()
        Me.icon4_inv = New System.Windows.Forms.PictureBox()
        CType(Me.dpiMeasure, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.maintenanceTopMeasure, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.icon1_inv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.icon2_inv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.icon4_inv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dpiMeasure
        '
        Me.dpiMeasure.Location = New System.Drawing.Point(12, 12)
        Me.dpiMeasure.Name = "dpiMeasure"
        Me.dpiMeasure.Size = New System.Drawing.Size(100, 100)
        Me.dpiMeasure.TabIndex = 0
        Me.dpiMeasure.TabStop = False
        '
        'iconSizeMeasure
        '
        Me.iconSizeMeasure.AutoSize = True
        Me.iconSizeMeasure.Location = New System.Drawing.Point(118, 12)
        Me.iconSizeMeasure.Name = "iconSizeMeasure"
        Me.iconSizeMeasure.Size = New System.Drawing.Size(14, 13)
        Me.iconSizeMeasure.TabIndex = 1
        Me.iconSizeMeasure.Text = "#"
        '
        'maintenanceTopMeasure
        '
        Me.maintenanceTopMeasure.Location = New System.Drawing.Point(118, 35)
        Me.maintenanceTopMeasure.Name = "maintenanceTopMeasure"
        Me.maintenanceTopMeasure.Size = New System.Drawing.Size(10, 10)
        Me.maintenanceTopMeasure.TabIndex = 2
        Me.maintenanceTopMeasure.TabStop = False
        '
        'icon1_inv
        '
        Me.icon1_inv.Image = CType(resources.GetObject("icon1_inv.Image"), System.Drawing.Image)
        Me.icon1_inv.Location = New System.Drawing.Point(12, 118)
        Me.icon1_inv.Name = "icon1_inv"
        Me.icon1_inv.Size = New System.Drawing.Size(47, 40)
        Me.icon1_inv.TabIndex = 3
        Me.icon1_inv.TabStop = False
        '
        'icon2_inv
        '
        Me.icon2_inv.Image = CType(resources.GetObject("icon2_inv.Image"), System.Drawing.Image)
        Me.icon2_inv.Location = New System.Drawing.Point(65, 118)
        Me.icon2_inv.Name = "icon2_inv"
        Me.icon2_inv.Size = New System.Drawing.Size(47, 40)
        Me.icon2_inv.TabIndex = 4
        Me.icon2_inv.TabStop = False
        '
        'icon4_inv
        '
        Me.icon4_inv.Image = CType(resources.GetObject("icon4_inv.Image"), System.Drawing.Image)
        Me.icon4_inv.Location = New System.Drawing.Point(118, 118)
        Me.icon4_inv.Name = "icon4_inv"
        Me.icon4_inv.Size = New System.Drawing.Size(47, 40)
        Me.icon4_inv.TabIndex = 5
        Me.icon4_inv.TabStop = False
        '
        'Form8
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(184, 170)
        Me.Controls.Add(Me.icon4_inv)
        Me.Controls.Add(Me.icon2_inv)
        Me.Controls.Add(Me.icon1_inv)
        Me.Controls.Add(Me.maintenanceTopMeasure)
        Me.Controls.Add(Me.iconSizeMeasure)
        Me.Controls.Add(Me.dpiMeasure)
        Me.Name = "Form8"
        Me.Text = "Res"
        CType(Me.dpiMeasure, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.maintenanceTopMeasure, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.icon1_inv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.icon2_inv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.icon4_inv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents dpiMeasure As PictureBox
    Friend WithEvents iconSizeMeasure As Label
    Friend WithEvents maintenanceTopMeasure As PictureBox
    Friend WithEvents icon1_inv As PictureBox
    Friend WithEvents icon2_inv As PictureBox
    Friend WithEvents icon4_inv As PictureBox
End Class
