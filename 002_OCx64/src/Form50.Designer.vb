<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form50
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form50))
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dpiMeasure = New System.Windows.Forms.Panel()
        Me.SuspendLayout()
        '
        'Timer1
        '
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Padding = New System.Windows.Forms.Padding(0, 0, 0, 2)
        Me.Label1.Size = New System.Drawing.Size(299, 231)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Schließen Sie dieses Fenster," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "um die Wiedergabe zu beenden."
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dpiMeasure
        '
        Me.dpiMeasure.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.dpiMeasure.Location = New System.Drawing.Point(40, 1231)
        Me.dpiMeasure.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.dpiMeasure.Name = "dpiMeasure"
        Me.dpiMeasure.Size = New System.Drawing.Size(133, 123)
        Me.dpiMeasure.TabIndex = 1
        Me.dpiMeasure.Visible = False
        '
        'Form50
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ClientSize = New System.Drawing.Size(299, 233)
        Me.Controls.Add(Me.dpiMeasure)
        Me.Controls.Add(Me.Label1)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.MaximizeBox = False
        Me.Name = "Form50"
        Me.Opacity = 0.97R
        Me.Padding = New System.Windows.Forms.Padding(0, 0, 0, 2)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Vorschau"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Timer1 As Windows.Forms.Timer
    Friend WithEvents Label1 As Windows.Forms.Label
    Friend WithEvents dpiMeasure As Windows.Forms.Panel
End Class
