<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form29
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
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = False
        Me.Label1.Location = New System.Drawing.Point(11, 10)
        Me.Label1.Size = New System.Drawing.Size(495, 30)
        Me.Label1.Text = ""
        Me.Label1.Name = "Label1"
        '
        'ListView1
        '
        Me.ListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2})
        Me.ListView1.FullRowSelect = True
        Me.ListView1.HideSelection = False
        Me.ListView1.LabelEdit = True
        Me.ListView1.Location = New System.Drawing.Point(14, 44)
        Me.ListView1.MultiSelect = False
        Me.ListView1.Size = New System.Drawing.Size(400, 308)
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.Details
        Me.ListView1.Name = "ListView1"
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Neuer Name"
        Me.ColumnHeader1.Width = 195
        Me.ColumnHeader1.Name = "ColumnHeader1"
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Bisheriger Name"
        Me.ColumnHeader2.Width = 195
        Me.ColumnHeader2.Name = "ColumnHeader2"
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(424, 44)
        Me.Button3.Margin = New System.Windows.Forms.Padding(2)
        Me.Button3.Size = New System.Drawing.Size(80, 26)
        Me.Button3.Text = "Nach &oben"
        Me.Button3.UseVisualStyleBackColor = True
        Me.Button3.Name = "Button3"
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(424, 74)
        Me.Button4.Margin = New System.Windows.Forms.Padding(2)
        Me.Button4.Size = New System.Drawing.Size(80, 26)
        Me.Button4.Text = "Nach &unten"
        Me.Button4.UseVisualStyleBackColor = True
        Me.Button4.Name = "Button4"
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(424, 104)
        Me.Button5.Margin = New System.Windows.Forms.Padding(2)
        Me.Button5.Size = New System.Drawing.Size(80, 26)
        Me.Button5.Text = "&Erweitern"
        Me.Button5.UseVisualStyleBackColor = True
        Me.Button5.Name = "Button5"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(340, 362)
        Me.Button1.Margin = New System.Windows.Forms.Padding(2)
        Me.Button1.Size = New System.Drawing.Size(80, 26)
        Me.Button1.Text = "Ok"
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Name = "Button1"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(424, 362)
        Me.Button2.Margin = New System.Windows.Forms.Padding(2)
        Me.Button2.Size = New System.Drawing.Size(80, 26)
        Me.Button2.Text = "Abbrechen"
        Me.Button2.UseVisualStyleBackColor = True
        Me.Button2.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button2.Name = "Button2"
        '
        'Form29
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(249, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.AcceptButton = Me.Button1
        Me.CancelButton = Me.Button2
        Me.ClientSize = New System.Drawing.Size(520, 400)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.ListView1)
        Me.Controls.Add(Me.Label1)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form29"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Individuell umbenennen"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As Label
    Friend WithEvents ListView1 As ListView
    Friend WithEvents ColumnHeader1 As ColumnHeader
    Friend WithEvents ColumnHeader2 As ColumnHeader
    Friend WithEvents Button3 As Button
    Friend WithEvents Button4 As Button
    Friend WithEvents Button5 As Button
    Friend WithEvents Button1 As Button
    Friend WithEvents Button2 As Button
End Class
