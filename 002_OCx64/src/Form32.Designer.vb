<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form32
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
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(11, 14)
        Me.Label1.Size = New System.Drawing.Size(200, 13)
        Me.Label1.Text = "USB-Gerät:"
        Me.Label1.Name = "Label1"
        '
        'ListBox1
        '
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.IntegralHeight = False
        Me.ListBox1.Location = New System.Drawing.Point(14, 30)
        Me.ListBox1.Size = New System.Drawing.Size(405, 70)
        Me.ListBox1.Name = "ListBox1"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(11, 108)
        Me.Label2.Size = New System.Drawing.Size(200, 13)
        Me.Label2.Text = "Zielordner:"
        Me.Label2.Name = "Label2"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(14, 124)
        Me.TextBox1.Size = New System.Drawing.Size(320, 20)
        Me.TextBox1.Name = "TextBox1"
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(339, 121)
        Me.Button3.Margin = New System.Windows.Forms.Padding(2)
        Me.Button3.Size = New System.Drawing.Size(80, 26)
        Me.Button3.Text = "..."
        Me.Button3.UseVisualStyleBackColor = True
        Me.Button3.Name = "Button3"
        '
        'Label3
        '
        Me.Label3.AutoSize = False
        Me.Label3.Location = New System.Drawing.Point(11, 150)
        Me.Label3.Size = New System.Drawing.Size(408, 13)
        Me.Label3.Text = ""
        Me.Label3.Name = "Label3"
        '
        'Label4
        '
        Me.Label4.AutoSize = False
        Me.Label4.Location = New System.Drawing.Point(11, 168)
        Me.Label4.Size = New System.Drawing.Size(408, 30)
        Me.Label4.Text = "Hinweis: Unter Extras - Optionen können Sie stattdessen den Windows-Explorer öffnen lassen."
        Me.Label4.Visible = False
        Me.Label4.Name = "Label4"
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(14, 200)
        Me.ProgressBar1.Size = New System.Drawing.Size(405, 10)
        Me.ProgressBar1.Name = "ProgressBar1"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(252, 216)
        Me.Button1.Margin = New System.Windows.Forms.Padding(2)
        Me.Button1.Size = New System.Drawing.Size(80, 26)
        Me.Button1.Text = "Herunterladen"
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Name = "Button1"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(336, 216)
        Me.Button2.Margin = New System.Windows.Forms.Padding(2)
        Me.Button2.Size = New System.Drawing.Size(80, 26)
        Me.Button2.Text = "Abbrechen"
        Me.Button2.UseVisualStyleBackColor = True
        Me.Button2.Name = "Button2"
        '
        'Timer1
        '
        Me.Timer1.Interval = 2000
        '
        'Form32
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(249, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.AcceptButton = Me.Button1
        Me.CancelButton = Me.Button2
        Me.ClientSize = New System.Drawing.Size(433, 250)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.Label1)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form32"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Dateien von USB-Gerät herunterladen"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As Label
    Friend WithEvents ListBox1 As ListBox
    Friend WithEvents Label2 As Label
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents Button3 As Button
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents ProgressBar1 As ProgressBar
    Friend WithEvents Button1 As Button
    Friend WithEvents Button2 As Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
End Class
