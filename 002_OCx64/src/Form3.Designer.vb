<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form3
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
        Me.TempField = New System.Windows.Forms.Label()
        Me.Action = New System.Windows.Forms.Label()
        Me.addFilesizes = New System.Windows.Forms.Label()
        Me.PreChecker = New System.Windows.Forms.PictureBox()
        Me.MaxSizeY = New System.Windows.Forms.TextBox()
        Me.MaxSizeX = New System.Windows.Forms.TextBox()
        Me.MinSizeY = New System.Windows.Forms.TextBox()
        Me.MinSizeX = New System.Windows.Forms.TextBox()
        Me.SelColor = New System.Windows.Forms.PictureBox()
        Me.DelCnt = New System.Windows.Forms.TextBox()
        Me.TempDirCopy = New System.Windows.Forms.Label()
        Me.GoOn = New System.Windows.Forms.Label()
        Me.CancelSearch = New System.Windows.Forms.Label()
        Me.Volltextsuchfeld = New System.Windows.Forms.RichTextBox()
        Me.ConversionField = New System.Windows.Forms.TextBox()
        Me.cmdSearch = New System.Windows.Forms.Button()
        Me.dirPath = New System.Windows.Forms.TextBox()
        Me.ListBox2 = New System.Windows.Forms.ListBox()
        Me.txtSearchSpec = New System.Windows.Forms.TextBox()
        Me.lstFoundFiles = New System.Windows.Forms.ListBox()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Breite = New System.Windows.Forms.Label()
        Me.SecurityField = New System.Windows.Forms.TextBox()
        CType(Me.PreChecker, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SelColor, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TempField
        '
        Me.TempField.AutoSize = True
        Me.TempField.Location = New System.Drawing.Point(123, 209)
        Me.TempField.Name = "TempField"
        Me.TempField.Size = New System.Drawing.Size(0, 13)
        Me.TempField.TabIndex = 82
        '
        'Action
        '
        Me.Action.AutoSize = True
        Me.Action.Location = New System.Drawing.Point(157, 211)
        Me.Action.Name = "Action"
        Me.Action.Size = New System.Drawing.Size(0, 13)
        Me.Action.TabIndex = 81
        '
        'PreChecker
        '
        Me.PreChecker.Location = New System.Drawing.Point(473, 207)
        Me.PreChecker.Name = "PreChecker"
        Me.PreChecker.Size = New System.Drawing.Size(67, 46)
        Me.PreChecker.TabIndex = 80
        Me.PreChecker.TabStop = False
        '
        'MaxSizeY
        '
        Me.MaxSizeY.Location = New System.Drawing.Point(407, 233)
        Me.MaxSizeY.MaxLength = 5
        Me.MaxSizeY.Name = "MaxSizeY"
        Me.MaxSizeY.Size = New System.Drawing.Size(60, 20)
        Me.MaxSizeY.TabIndex = 79
        '
        'MaxSizeX
        '
        Me.MaxSizeX.Location = New System.Drawing.Point(331, 233)
        Me.MaxSizeX.MaxLength = 5
        Me.MaxSizeX.Name = "MaxSizeX"
        Me.MaxSizeX.Size = New System.Drawing.Size(60, 20)
        Me.MaxSizeX.TabIndex = 78
        '
        'MinSizeY
        '
        Me.MinSizeY.Location = New System.Drawing.Point(407, 207)
        Me.MinSizeY.MaxLength = 5
        Me.MinSizeY.Name = "MinSizeY"
        Me.MinSizeY.Size = New System.Drawing.Size(60, 20)
        Me.MinSizeY.TabIndex = 77
        '
        'MinSizeX
        '
        Me.MinSizeX.Location = New System.Drawing.Point(331, 207)
        Me.MinSizeX.MaxLength = 5
        Me.MinSizeX.Name = "MinSizeX"
        Me.MinSizeX.Size = New System.Drawing.Size(60, 20)
        Me.MinSizeX.TabIndex = 76
        '
        'SelColor
        '
        Me.SelColor.Location = New System.Drawing.Point(286, 207)
        Me.SelColor.Name = "SelColor"
        Me.SelColor.Size = New System.Drawing.Size(20, 17)
        Me.SelColor.TabIndex = 75
        Me.SelColor.TabStop = False
        Me.SelColor.Visible = False
        '
        'DelCnt
        '
        Me.DelCnt.Location = New System.Drawing.Point(321, 103)
        Me.DelCnt.Name = "DelCnt"
        Me.DelCnt.Size = New System.Drawing.Size(127, 20)
        Me.DelCnt.TabIndex = 74
        '
        'TempDirCopy
        '
        Me.TempDirCopy.AutoSize = True
        Me.TempDirCopy.Location = New System.Drawing.Point(50, 211)
        Me.TempDirCopy.Name = "TempDirCopy"
        Me.TempDirCopy.Size = New System.Drawing.Size(0, 13)
        Me.TempDirCopy.TabIndex = 73
        '
        'GoOn
        '
        Me.GoOn.AutoSize = True
        Me.GoOn.Location = New System.Drawing.Point(438, 5)
        Me.GoOn.Name = "GoOn"
        Me.GoOn.Size = New System.Drawing.Size(13, 13)
        Me.GoOn.TabIndex = 72
        Me.GoOn.Text = "0"
        '
        'CancelSearch
        '
        Me.CancelSearch.AutoSize = True
        Me.CancelSearch.Location = New System.Drawing.Point(419, 5)
        Me.CancelSearch.Name = "CancelSearch"
        Me.CancelSearch.Size = New System.Drawing.Size(13, 13)
        Me.CancelSearch.TabIndex = 71
        Me.CancelSearch.Text = "0"
        '
        'Volltextsuchfeld
        '
        Me.Volltextsuchfeld.Location = New System.Drawing.Point(501, 6)
        Me.Volltextsuchfeld.Name = "Volltextsuchfeld"
        Me.Volltextsuchfeld.Size = New System.Drawing.Size(104, 90)
        Me.Volltextsuchfeld.TabIndex = 70
        Me.Volltextsuchfeld.Text = ""
        '
        'ConversionField
        '
        Me.ConversionField.Location = New System.Drawing.Point(321, 77)
        Me.ConversionField.Name = "ConversionField"
        Me.ConversionField.Size = New System.Drawing.Size(127, 20)
        Me.ConversionField.TabIndex = 69
        '
        'cmdSearch
        '
        Me.cmdSearch.Location = New System.Drawing.Point(321, 34)
        Me.cmdSearch.Name = "cmdSearch"
        Me.cmdSearch.Size = New System.Drawing.Size(146, 37)
        Me.cmdSearch.TabIndex = 68
        Me.cmdSearch.UseVisualStyleBackColor = True
        '
        'dirPath
        '
        Me.dirPath.Location = New System.Drawing.Point(317, 8)
        Me.dirPath.Name = "dirPath"
        Me.dirPath.Size = New System.Drawing.Size(84, 20)
        Me.dirPath.TabIndex = 67
        '
        'ListBox2
        '
        Me.ListBox2.FormattingEnabled = True
        Me.ListBox2.Location = New System.Drawing.Point(9, 122)
        Me.ListBox2.Name = "ListBox2"
        Me.ListBox2.Size = New System.Drawing.Size(596, 82)
        Me.ListBox2.TabIndex = 66
        '
        'txtSearchSpec
        '
        Me.txtSearchSpec.Location = New System.Drawing.Point(165, 8)
        Me.txtSearchSpec.Name = "txtSearchSpec"
        Me.txtSearchSpec.Size = New System.Drawing.Size(116, 20)
        Me.txtSearchSpec.TabIndex = 65
        '
        'lstFoundFiles
        '
        Me.lstFoundFiles.FormattingEnabled = True
        Me.lstFoundFiles.Location = New System.Drawing.Point(165, 34)
        Me.lstFoundFiles.Name = "lstFoundFiles"
        Me.lstFoundFiles.Size = New System.Drawing.Size(150, 82)
        Me.lstFoundFiles.Sorted = True
        Me.lstFoundFiles.TabIndex = 64
        '
        'ListBox1
        '
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.Location = New System.Drawing.Point(9, 34)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(150, 82)
        Me.ListBox1.TabIndex = 63
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(9, 8)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(116, 20)
        Me.TextBox1.TabIndex = 62
        '
        'Breite
        '
        Me.Breite.AutoSize = True
        Me.Breite.Location = New System.Drawing.Point(8, 261)
        Me.Breite.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Breite.MaximumSize = New System.Drawing.Size(574, 97)
        Me.Breite.Name = "Breite"
        Me.Breite.Size = New System.Drawing.Size(0, 13)
        Me.Breite.TabIndex = 83
        '
        'SecurityField
        '
        Me.SecurityField.Location = New System.Drawing.Point(9, 211)
        Me.SecurityField.Name = "SecurityField"
        Me.SecurityField.Size = New System.Drawing.Size(127, 20)
        Me.SecurityField.TabIndex = 84
        '
        'addFilesizes
        '
        Me.addFilesizes.AutoSize = True
        Me.addFilesizes.Location = New System.Drawing.Point(160, 211)
        Me.addFilesizes.Name = "addFilesizes"
        Me.addFilesizes.Size = New System.Drawing.Size(0, 13)
        Me.addFilesizes.TabIndex = 85
        '
        'Form3
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(614, 293)
        Me.Controls.Add(Me.SecurityField)
        Me.Controls.Add(Me.Breite)
        Me.Controls.Add(Me.TempField)
        Me.Controls.Add(Me.Action)
        Me.Controls.Add(Me.addFilesizes)
        Me.Controls.Add(Me.PreChecker)
        Me.Controls.Add(Me.MaxSizeY)
        Me.Controls.Add(Me.MaxSizeX)
        Me.Controls.Add(Me.MinSizeY)
        Me.Controls.Add(Me.MinSizeX)
        Me.Controls.Add(Me.SelColor)
        Me.Controls.Add(Me.DelCnt)
        Me.Controls.Add(Me.TempDirCopy)
        Me.Controls.Add(Me.GoOn)
        Me.Controls.Add(Me.CancelSearch)
        Me.Controls.Add(Me.Volltextsuchfeld)
        Me.Controls.Add(Me.ConversionField)
        Me.Controls.Add(Me.cmdSearch)
        Me.Controls.Add(Me.dirPath)
        Me.Controls.Add(Me.ListBox2)
        Me.Controls.Add(Me.txtSearchSpec)
        Me.Controls.Add(Me.lstFoundFiles)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.TextBox1)
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.Name = "Form3"
        Me.Text = "Suche"
        CType(Me.PreChecker, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SelColor, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TempField As Label
    Friend WithEvents Action As Label
    Friend WithEvents addFilesizes As Label
    Friend WithEvents PreChecker As PictureBox
    Friend WithEvents MaxSizeY As TextBox
    Friend WithEvents MaxSizeX As TextBox
    Friend WithEvents MinSizeY As TextBox
    Friend WithEvents MinSizeX As TextBox
    Friend WithEvents SelColor As PictureBox
    Friend WithEvents DelCnt As TextBox
    Friend WithEvents TempDirCopy As Label
    Friend WithEvents GoOn As Label
    Friend WithEvents CancelSearch As Label
    Friend WithEvents Volltextsuchfeld As RichTextBox
    Friend WithEvents ConversionField As TextBox
    Friend WithEvents cmdSearch As Button
    Friend WithEvents dirPath As TextBox
    Friend WithEvents ListBox2 As ListBox
    Friend WithEvents txtSearchSpec As TextBox
    Friend WithEvents lstFoundFiles As ListBox
    Friend WithEvents ListBox1 As ListBox
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents Breite As Label
    Friend WithEvents SecurityField As TextBox
End Class
