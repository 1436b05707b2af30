<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form70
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form70))
        Me.Videozeilen = New System.Windows.Forms.PictureBox()
        CType(Me.Videozeilen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Videozeilen
        '
        Me.Videozeilen.Image = CType(resources.GetObject("Videozeilen.Image"), System.Drawing.Image)
        Me.Videozeilen.Location = New System.Drawing.Point(12, 12)
        Me.Videozeilen.Name = "Videozeilen"
        Me.Videozeilen.Size = New System.Drawing.Size(252, 237)
        Me.Videozeilen.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Videozeilen.TabIndex = 562
        Me.Videozeilen.TabStop = False
        '
        'Form70
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 450)
        Me.Controls.Add(Me.Videozeilen)
        Me.Name = "Form70"
        Me.Text = "/peditor res"
        CType(Me.Videozeilen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Videozeilen As PictureBox
End Class
