<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form15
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = False
        Me.Label1.Location = New System.Drawing.Point(11, 8)
        Me.Label1.Size = New System.Drawing.Size(198, 13)
        Me.Label1.Text = "Neu erstellen:"
        Me.Label1.Name = "Label1"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(14, 26)
        Me.Button1.Margin = New System.Windows.Forms.Padding(2)
        Me.Button1.Size = New System.Drawing.Size(192, 26)
        Me.Button1.Text = "&Ordner"
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Name = "Button1"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(14, 54)
        Me.Button2.Margin = New System.Windows.Forms.Padding(2)
        Me.Button2.Size = New System.Drawing.Size(192, 26)
        Me.Button2.Text = "Datei mit &Editor"
        Me.Button2.UseVisualStyleBackColor = True
        Me.Button2.Name = "Button2"
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(14, 82)
        Me.Button3.Margin = New System.Windows.Forms.Padding(2)
        Me.Button3.Size = New System.Drawing.Size(192, 26)
        Me.Button3.Text = "Datei aus &Zwischenablage"
        Me.Button3.UseVisualStyleBackColor = True
        Me.Button3.Name = "Button3"
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(14, 110)
        Me.Button4.Margin = New System.Windows.Forms.Padding(2)
        Me.Button4.Size = New System.Drawing.Size(192, 26)
        Me.Button4.Text = "&Verknüpfung"
        Me.Button4.UseVisualStyleBackColor = True
        Me.Button4.Name = "Button4"
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(14, 138)
        Me.Button5.Margin = New System.Windows.Forms.Padding(2)
        Me.Button5.Size = New System.Drawing.Size(192, 26)
        Me.Button5.Text = "ZIP-&Archiv"
        Me.Button5.UseVisualStyleBackColor = True
        Me.Button5.Name = "Button5"
        '
        'Form15
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(249, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.KeyPreview = True
        Me.ClientSize = New System.Drawing.Size(220, 176)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label1)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "Form15"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Neu"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As Label
    Friend WithEvents Button1 As Button
    Friend WithEvents Button2 As Button
    Friend WithEvents Button3 As Button
    Friend WithEvents Button4 As Button
    Friend WithEvents Button5 As Button
End Class
