<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form8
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
        Me.DelCnt = New System.Windows.Forms.TextBox()
        Me.TempDirCopy = New System.Windows.Forms.Label()
        Me.GoOn = New System.Windows.Forms.Label()
        Me.CancelSearch = New System.Windows.Forms.Label()
        Me.Volltextsuchfeld = New System.Windows.Forms.RichTextBox()
        Me.ConversionField = New System.Windows.Forms.TextBox()
        Me.dirPath = New System.Windows.Forms.TextBox()
        Me.ListBox2 = New System.Windows.Forms.ListBox()
        Me.txtSearchSpec = New System.Windows.Forms.TextBox()
        Me.lstFoundFiles = New System.Windows.Forms.ListBox()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.MaxSizeY = New System.Windows.Forms.TextBox()
        Me.MaxSizeX = New System.Windows.Forms.TextBox()
        Me.MinSizeY = New System.Windows.Forms.TextBox()
        Me.MinSizeX = New System.Windows.Forms.TextBox()
        Me.PreChecker = New System.Windows.Forms.PictureBox()
        Me.Action = New System.Windows.Forms.Label()
        Me.TempField = New System.Windows.Forms.Label()
        Me.SelColor = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        CType(Me.PreChecker, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DelCnt
        '
        Me.DelCnt.Location = New System.Drawing.Point(324, 111)
        Me.DelCnt.Name = "DelCnt"
        Me.DelCnt.Size = New System.Drawing.Size(127, 20)
        Me.DelCnt.TabIndex = 53
        '
        'TempDirCopy
        '
        Me.TempDirCopy.AutoSize = True
        Me.TempDirCopy.Location = New System.Drawing.Point(53, 219)
        Me.TempDirCopy.Name = "TempDirCopy"
        Me.TempDirCopy.Size = New System.Drawing.Size(0, 13)
        Me.TempDirCopy.TabIndex = 52
        '
        'GoOn
        '
        Me.GoOn.AutoSize = True
        Me.GoOn.Location = New System.Drawing.Point(441, 13)
        Me.GoOn.Name = "GoOn"
        Me.GoOn.Size = New System.Drawing.Size(13, 13)
        Me.GoOn.TabIndex = 50
        Me.GoOn.Text = "0"
        '
        'CancelSearch
        '
        Me.CancelSearch.AutoSize = True
        Me.CancelSearch.Location = New System.Drawing.Point(422, 13)
        Me.CancelSearch.Name = "CancelSearch"
        Me.CancelSearch.Size = New System.Drawing.Size(13, 13)
        Me.CancelSearch.TabIndex = 49
        Me.CancelSearch.Text = "0"
        '
        'Volltextsuchfeld
        '
        Me.Volltextsuchfeld.Location = New System.Drawing.Point(504, 14)
        Me.Volltextsuchfeld.Name = "Volltextsuchfeld"
        Me.Volltextsuchfeld.Size = New System.Drawing.Size(104, 90)
        Me.Volltextsuchfeld.TabIndex = 48
        Me.Volltextsuchfeld.Text = ""
        '
        'ConversionField
        '
        Me.ConversionField.Location = New System.Drawing.Point(324, 85)
        Me.ConversionField.Name = "ConversionField"
        Me.ConversionField.Size = New System.Drawing.Size(127, 20)
        Me.ConversionField.TabIndex = 47
        '
        'dirPath
        '
        Me.dirPath.Location = New System.Drawing.Point(320, 16)
        Me.dirPath.Name = "dirPath"
        Me.dirPath.Size = New System.Drawing.Size(84, 20)
        Me.dirPath.TabIndex = 45
        '
        'ListBox2
        '
        Me.ListBox2.FormattingEnabled = True
        Me.ListBox2.Location = New System.Drawing.Point(12, 130)
        Me.ListBox2.Name = "ListBox2"
        Me.ListBox2.Size = New System.Drawing.Size(596, 82)
        Me.ListBox2.TabIndex = 44
        '
        'txtSearchSpec
        '
        Me.txtSearchSpec.Location = New System.Drawing.Point(168, 16)
        Me.txtSearchSpec.Name = "txtSearchSpec"
        Me.txtSearchSpec.Size = New System.Drawing.Size(116, 20)
        Me.txtSearchSpec.TabIndex = 43
        '
        'lstFoundFiles
        '
        Me.lstFoundFiles.FormattingEnabled = True
        Me.lstFoundFiles.Location = New System.Drawing.Point(168, 42)
        Me.lstFoundFiles.Name = "lstFoundFiles"
        Me.lstFoundFiles.Size = New System.Drawing.Size(150, 82)
        Me.lstFoundFiles.Sorted = True
        Me.lstFoundFiles.TabIndex = 42
        '
        'ListBox1
        '
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.Location = New System.Drawing.Point(12, 42)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(150, 82)
        Me.ListBox1.Sorted = True
        Me.ListBox1.TabIndex = 41
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(12, 16)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(116, 20)
        Me.TextBox1.TabIndex = 40
        '
        'MaxSizeY
        '
        Me.MaxSizeY.Location = New System.Drawing.Point(410, 241)
        Me.MaxSizeY.MaxLength = 5
        Me.MaxSizeY.Name = "MaxSizeY"
        Me.MaxSizeY.Size = New System.Drawing.Size(60, 20)
        Me.MaxSizeY.TabIndex = 58
        '
        'MaxSizeX
        '
        Me.MaxSizeX.Location = New System.Drawing.Point(334, 241)
        Me.MaxSizeX.MaxLength = 5
        Me.MaxSizeX.Name = "MaxSizeX"
        Me.MaxSizeX.Size = New System.Drawing.Size(60, 20)
        Me.MaxSizeX.TabIndex = 57
        '
        'MinSizeY
        '
        Me.MinSizeY.Location = New System.Drawing.Point(410, 215)
        Me.MinSizeY.MaxLength = 5
        Me.MinSizeY.Name = "MinSizeY"
        Me.MinSizeY.Size = New System.Drawing.Size(60, 20)
        Me.MinSizeY.TabIndex = 56
        '
        'MinSizeX
        '
        Me.MinSizeX.Location = New System.Drawing.Point(334, 215)
        Me.MinSizeX.MaxLength = 5
        Me.MinSizeX.Name = "MinSizeX"
        Me.MinSizeX.Size = New System.Drawing.Size(60, 20)
        Me.MinSizeX.TabIndex = 55
        '
        'PreChecker
        '
        Me.PreChecker.Location = New System.Drawing.Point(476, 215)
        Me.PreChecker.Name = "PreChecker"
        Me.PreChecker.Size = New System.Drawing.Size(67, 46)
        Me.PreChecker.TabIndex = 59
        Me.PreChecker.TabStop = False
        '
        'Action
        '
        Me.Action.AutoSize = True
        Me.Action.Location = New System.Drawing.Point(161, 219)
        Me.Action.Name = "Action"
        Me.Action.Size = New System.Drawing.Size(0, 13)
        Me.Action.TabIndex = 60
        '
        'TempField
        '
        Me.TempField.AutoSize = True
        Me.TempField.Location = New System.Drawing.Point(127, 217)
        Me.TempField.Name = "TempField"
        Me.TempField.Size = New System.Drawing.Size(0, 13)
        Me.TempField.TabIndex = 61
        '
        'SelColor
        '
        Me.SelColor.AutoSize = True
        Me.SelColor.Location = New System.Drawing.Point(283, 217)
        Me.SelColor.Name = "SelColor"
        Me.SelColor.Size = New System.Drawing.Size(0, 13)
        Me.SelColor.TabIndex = 62
        '
        'Timer1
        '
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(303, 241)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox1.TabIndex = 63
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'Form8
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(623, 272)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.SelColor)
        Me.Controls.Add(Me.TempField)
        Me.Controls.Add(Me.Action)
        Me.Controls.Add(Me.PreChecker)
        Me.Controls.Add(Me.MaxSizeY)
        Me.Controls.Add(Me.MaxSizeX)
        Me.Controls.Add(Me.MinSizeY)
        Me.Controls.Add(Me.MinSizeX)
        Me.Controls.Add(Me.DelCnt)
        Me.Controls.Add(Me.TempDirCopy)
        Me.Controls.Add(Me.GoOn)
        Me.Controls.Add(Me.CancelSearch)
        Me.Controls.Add(Me.Volltextsuchfeld)
        Me.Controls.Add(Me.ConversionField)
        Me.Controls.Add(Me.dirPath)
        Me.Controls.Add(Me.ListBox2)
        Me.Controls.Add(Me.txtSearchSpec)
        Me.Controls.Add(Me.lstFoundFiles)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.TextBox1)
        Me.Name = "Form8"
        Me.Text = "Suche"
        CType(Me.PreChecker, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DelCnt As System.Windows.Forms.TextBox
    Friend WithEvents TempDirCopy As System.Windows.Forms.Label
    Friend WithEvents GoOn As System.Windows.Forms.Label
    Friend WithEvents CancelSearch As System.Windows.Forms.Label
    Friend WithEvents Volltextsuchfeld As System.Windows.Forms.RichTextBox
    Friend WithEvents ConversionField As System.Windows.Forms.TextBox
    Friend WithEvents dirPath As System.Windows.Forms.TextBox
    Friend WithEvents ListBox2 As System.Windows.Forms.ListBox
    Friend WithEvents txtSearchSpec As System.Windows.Forms.TextBox
    Friend WithEvents lstFoundFiles As System.Windows.Forms.ListBox
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents MaxSizeY As System.Windows.Forms.TextBox
    Friend WithEvents MaxSizeX As System.Windows.Forms.TextBox
    Friend WithEvents MinSizeY As System.Windows.Forms.TextBox
    Friend WithEvents MinSizeX As System.Windows.Forms.TextBox
    Friend WithEvents PreChecker As System.Windows.Forms.PictureBox
    Friend WithEvents Action As System.Windows.Forms.Label
    Friend WithEvents TempField As System.Windows.Forms.Label
    Friend WithEvents SelColor As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
End Class
