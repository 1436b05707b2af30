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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form3))
        Me.backCol3 = New System.Windows.Forms.Panel()
        Me.foreCol1 = New System.Windows.Forms.Panel()
        Me.backCol2 = New System.Windows.Forms.Panel()
        Me.backCol1 = New System.Windows.Forms.Panel()
        Me.editField = New System.Windows.Forms.RichTextBox()
        Me.lineCol = New System.Windows.Forms.Panel()
        Me.fontTemplate = New System.Windows.Forms.Label()
        Me.lang = New System.Windows.Forms.Label()
        Me.dpiMeasure = New System.Windows.Forms.PictureBox()
        Me.Layout_inv = New System.Windows.Forms.PictureBox()
        Me.maxWidthMeasure = New System.Windows.Forms.Panel()
        Me.TempField = New System.Windows.Forms.PictureBox()
        Me.vscrollWidthMeasure = New System.Windows.Forms.Panel()
        Me.icon0_inv = New System.Windows.Forms.PictureBox()
        Me.icon2_inv = New System.Windows.Forms.PictureBox()
        Me.insertField = New System.Windows.Forms.RichTextBox()
        Me.wordCntField = New System.Windows.Forms.RichTextBox()
        Me.duplikateListe = New System.Windows.Forms.ListBox()
        Me.profBarWidth = New System.Windows.Forms.Label()
        Me.wpanelSym2 = New System.Windows.Forms.PictureBox()
        Me.oldClipboard = New System.Windows.Forms.PictureBox()
        Me.deleteHeller = New System.Windows.Forms.PictureBox()
        Me.deleteDark = New System.Windows.Forms.PictureBox()
        Me.deleteNorm = New System.Windows.Forms.PictureBox()
        Me.toolstripLeft = New System.Windows.Forms.Panel()
        Me.maxImageWidth = New System.Windows.Forms.PictureBox()
        Me.lineMeasure = New System.Windows.Forms.PictureBox()
        Me.statusBar_Measure = New System.Windows.Forms.Panel()
        Me.bracketCheckField = New System.Windows.Forms.RichTextBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.insertImageField = New System.Windows.Forms.RichTextBox()
        Me.menuRound = New System.Windows.Forms.PictureBox()
        CType(Me.dpiMeasure, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Layout_inv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TempField, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.icon0_inv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.icon2_inv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.wpanelSym2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.oldClipboard, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.deleteHeller, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.deleteDark, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.deleteNorm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.maxImageWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lineMeasure, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.menuRound, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'backCol3
        '
        Me.backCol3.BackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(43, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.backCol3.Location = New System.Drawing.Point(130, 12)
        Me.backCol3.Name = "backCol3"
        Me.backCol3.Size = New System.Drawing.Size(53, 31)
        Me.backCol3.TabIndex = 141
        '
        'foreCol1
        '
        Me.foreCol1.BackColor = System.Drawing.Color.White
        Me.foreCol1.ForeColor = System.Drawing.Color.White
        Me.foreCol1.Location = New System.Drawing.Point(189, 12)
        Me.foreCol1.Name = "foreCol1"
        Me.foreCol1.Size = New System.Drawing.Size(53, 31)
        Me.foreCol1.TabIndex = 140
        '
        'backCol2
        '
        Me.backCol2.BackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(43, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.backCol2.Location = New System.Drawing.Point(71, 12)
        Me.backCol2.Name = "backCol2"
        Me.backCol2.Size = New System.Drawing.Size(53, 31)
        Me.backCol2.TabIndex = 139
        '
        'backCol1
        '
        Me.backCol1.BackColor = System.Drawing.Color.FromArgb(CType(CType(38, Byte), Integer), CType(CType(38, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.backCol1.Location = New System.Drawing.Point(12, 12)
        Me.backCol1.Name = "backCol1"
        Me.backCol1.Size = New System.Drawing.Size(53, 31)
        Me.backCol1.TabIndex = 138
        '
        'editField
        '
        Me.editField.Location = New System.Drawing.Point(12, 49)
        Me.editField.Name = "editField"
        Me.editField.Size = New System.Drawing.Size(167, 134)
        Me.editField.TabIndex = 142
        Me.editField.Text = ""
        '
        'lineCol
        '
        Me.lineCol.BackColor = System.Drawing.Color.White
        Me.lineCol.ForeColor = System.Drawing.Color.White
        Me.lineCol.Location = New System.Drawing.Point(189, 49)
        Me.lineCol.Name = "lineCol"
        Me.lineCol.Size = New System.Drawing.Size(53, 31)
        Me.lineCol.TabIndex = 143
        '
        'fontTemplate
        '
        Me.fontTemplate.AutoSize = True
        Me.fontTemplate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fontTemplate.Location = New System.Drawing.Point(12, 186)
        Me.fontTemplate.Name = "fontTemplate"
        Me.fontTemplate.Size = New System.Drawing.Size(86, 16)
        Me.fontTemplate.TabIndex = 144
        Me.fontTemplate.Text = "fontTemplate"
        '
        'lang
        '
        Me.lang.AutoSize = True
        Me.lang.Location = New System.Drawing.Point(87, 186)
        Me.lang.Name = "lang"
        Me.lang.Size = New System.Drawing.Size(13, 13)
        Me.lang.TabIndex = 145
        Me.lang.Text = "0"
        '
        'dpiMeasure
        '
        Me.dpiMeasure.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.dpiMeasure.Location = New System.Drawing.Point(201, 110)
        Me.dpiMeasure.Name = "dpiMeasure"
        Me.dpiMeasure.Size = New System.Drawing.Size(100, 100)
        Me.dpiMeasure.TabIndex = 146
        Me.dpiMeasure.TabStop = False
        '
        'Layout_inv
        '
        Me.Layout_inv.Image = CType(resources.GetObject("Layout_inv.Image"), System.Drawing.Image)
        Me.Layout_inv.Location = New System.Drawing.Point(15, 208)
        Me.Layout_inv.Name = "Layout_inv"
        Me.Layout_inv.Size = New System.Drawing.Size(59, 46)
        Me.Layout_inv.TabIndex = 161
        Me.Layout_inv.TabStop = False
        '
        'maxWidthMeasure
        '
        Me.maxWidthMeasure.Location = New System.Drawing.Point(15, 280)
        Me.maxWidthMeasure.Name = "maxWidthMeasure"
        Me.maxWidthMeasure.Size = New System.Drawing.Size(970, 10)
        Me.maxWidthMeasure.TabIndex = 162
        '
        'TempField
        '
        Me.TempField.Location = New System.Drawing.Point(366, 52)
        Me.TempField.Name = "TempField"
        Me.TempField.Size = New System.Drawing.Size(196, 156)
        Me.TempField.TabIndex = 163
        Me.TempField.TabStop = False
        '
        'vscrollWidthMeasure
        '
        Me.vscrollWidthMeasure.Location = New System.Drawing.Point(598, 110)
        Me.vscrollWidthMeasure.Name = "vscrollWidthMeasure"
        Me.vscrollWidthMeasure.Size = New System.Drawing.Size(18, 80)
        Me.vscrollWidthMeasure.TabIndex = 165
        '
        'icon0_inv
        '
        Me.icon0_inv.Image = CType(resources.GetObject("icon0_inv.Image"), System.Drawing.Image)
        Me.icon0_inv.Location = New System.Drawing.Point(97, 207)
        Me.icon0_inv.Name = "icon0_inv"
        Me.icon0_inv.Size = New System.Drawing.Size(117, 64)
        Me.icon0_inv.TabIndex = 166
        Me.icon0_inv.TabStop = False
        '
        'icon2_inv
        '
        Me.icon2_inv.Image = CType(resources.GetObject("icon2_inv.Image"), System.Drawing.Image)
        Me.icon2_inv.Location = New System.Drawing.Point(273, 214)
        Me.icon2_inv.Name = "icon2_inv"
        Me.icon2_inv.Size = New System.Drawing.Size(117, 64)
        Me.icon2_inv.TabIndex = 168
        Me.icon2_inv.TabStop = False
        '
        'insertField
        '
        Me.insertField.Location = New System.Drawing.Point(585, 17)
        Me.insertField.Name = "insertField"
        Me.insertField.Size = New System.Drawing.Size(109, 62)
        Me.insertField.TabIndex = 169
        Me.insertField.Text = ""
        '
        'wordCntField
        '
        Me.wordCntField.Location = New System.Drawing.Point(622, 110)
        Me.wordCntField.Name = "wordCntField"
        Me.wordCntField.Size = New System.Drawing.Size(119, 89)
        Me.wordCntField.TabIndex = 170
        Me.wordCntField.Text = ""
        '
        'duplikateListe
        '
        Me.duplikateListe.FormattingEnabled = True
        Me.duplikateListe.Location = New System.Drawing.Point(286, 15)
        Me.duplikateListe.Name = "duplikateListe"
        Me.duplikateListe.Size = New System.Drawing.Size(147, 69)
        Me.duplikateListe.TabIndex = 171
        '
        'profBarWidth
        '
        Me.profBarWidth.AutoSize = True
        Me.profBarWidth.Location = New System.Drawing.Point(460, 14)
        Me.profBarWidth.Margin = New System.Windows.Forms.Padding(0, 8, 0, 2)
        Me.profBarWidth.Name = "profBarWidth"
        Me.profBarWidth.Size = New System.Drawing.Size(14, 13)
        Me.profBarWidth.TabIndex = 172
        Me.profBarWidth.Text = "#"
        '
        'wpanelSym2
        '
        Me.wpanelSym2.Image = CType(resources.GetObject("wpanelSym2.Image"), System.Drawing.Image)
        Me.wpanelSym2.Location = New System.Drawing.Point(466, 210)
        Me.wpanelSym2.Name = "wpanelSym2"
        Me.wpanelSym2.Size = New System.Drawing.Size(37, 34)
        Me.wpanelSym2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.wpanelSym2.TabIndex = 173
        Me.wpanelSym2.TabStop = False
        '
        'oldClipboard
        '
        Me.oldClipboard.Location = New System.Drawing.Point(580, 207)
        Me.oldClipboard.Name = "oldClipboard"
        Me.oldClipboard.Size = New System.Drawing.Size(113, 66)
        Me.oldClipboard.TabIndex = 174
        Me.oldClipboard.TabStop = False
        '
        'deleteHeller
        '
        Me.deleteHeller.Image = CType(resources.GetObject("deleteHeller.Image"), System.Drawing.Image)
        Me.deleteHeller.Location = New System.Drawing.Point(286, 12)
        Me.deleteHeller.Name = "deleteHeller"
        Me.deleteHeller.Size = New System.Drawing.Size(124, 124)
        Me.deleteHeller.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.deleteHeller.TabIndex = 183
        Me.deleteHeller.TabStop = False
        '
        'deleteDark
        '
        Me.deleteDark.Image = CType(resources.GetObject("deleteDark.Image"), System.Drawing.Image)
        Me.deleteDark.Location = New System.Drawing.Point(346, 183)
        Me.deleteDark.Name = "deleteDark"
        Me.deleteDark.Size = New System.Drawing.Size(124, 124)
        Me.deleteDark.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.deleteDark.TabIndex = 182
        Me.deleteDark.TabStop = False
        '
        'deleteNorm
        '
        Me.deleteNorm.Image = CType(resources.GetObject("deleteNorm.Image"), System.Drawing.Image)
        Me.deleteNorm.Location = New System.Drawing.Point(455, 75)
        Me.deleteNorm.Name = "deleteNorm"
        Me.deleteNorm.Size = New System.Drawing.Size(124, 124)
        Me.deleteNorm.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.deleteNorm.TabIndex = 184
        Me.deleteNorm.TabStop = False
        '
        'toolstripLeft
        '
        Me.toolstripLeft.Location = New System.Drawing.Point(261, 236)
        Me.toolstripLeft.Name = "toolstripLeft"
        Me.toolstripLeft.Size = New System.Drawing.Size(6, 10)
        Me.toolstripLeft.TabIndex = 185
        '
        'maxImageWidth
        '
        Me.maxImageWidth.Location = New System.Drawing.Point(15, 296)
        Me.maxImageWidth.Name = "maxImageWidth"
        Me.maxImageWidth.Size = New System.Drawing.Size(970, 24)
        Me.maxImageWidth.TabIndex = 186
        Me.maxImageWidth.TabStop = False
        '
        'lineMeasure
        '
        Me.lineMeasure.Location = New System.Drawing.Point(259, 48)
        Me.lineMeasure.Name = "lineMeasure"
        Me.lineMeasure.Size = New System.Drawing.Size(1, 1)
        Me.lineMeasure.TabIndex = 187
        Me.lineMeasure.TabStop = False
        '
        'statusBar_Measure
        '
        Me.statusBar_Measure.Location = New System.Drawing.Point(493, 8)
        Me.statusBar_Measure.Name = "statusBar_Measure"
        Me.statusBar_Measure.Size = New System.Drawing.Size(29, 29)
        Me.statusBar_Measure.TabIndex = 188
        '
        'bracketCheckField
        '
        Me.bracketCheckField.Location = New System.Drawing.Point(307, 149)
        Me.bracketCheckField.Name = "bracketCheckField"
        Me.bracketCheckField.Size = New System.Drawing.Size(102, 87)
        Me.bracketCheckField.TabIndex = 189
        Me.bracketCheckField.Text = ""
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(184, 421)
        Me.PictureBox1.Margin = New System.Windows.Forms.Padding(2)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(100, 100)
        Me.PictureBox1.TabIndex = 192
        Me.PictureBox1.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Location = New System.Drawing.Point(162, 325)
        Me.PictureBox2.Margin = New System.Windows.Forms.Padding(2)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(77, 46)
        Me.PictureBox2.TabIndex = 191
        Me.PictureBox2.TabStop = False
        '
        'insertImageField
        '
        Me.insertImageField.Location = New System.Drawing.Point(15, 325)
        Me.insertImageField.Margin = New System.Windows.Forms.Padding(2)
        Me.insertImageField.Name = "insertImageField"
        Me.insertImageField.Size = New System.Drawing.Size(134, 89)
        Me.insertImageField.TabIndex = 190
        Me.insertImageField.Text = ""
        '
        'menuRound
        '
        Me.menuRound.Image = CType(resources.GetObject("menuRound.Image"), System.Drawing.Image)
        Me.menuRound.Location = New System.Drawing.Point(253, 325)
        Me.menuRound.Name = "menuRound"
        Me.menuRound.Size = New System.Drawing.Size(9, 72)
        Me.menuRound.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.menuRound.TabIndex = 198
        Me.menuRound.TabStop = False
        '
        'Form3
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(756, 537)
        Me.Controls.Add(Me.menuRound)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.insertImageField)
        Me.Controls.Add(Me.bracketCheckField)
        Me.Controls.Add(Me.statusBar_Measure)
        Me.Controls.Add(Me.lineMeasure)
        Me.Controls.Add(Me.maxImageWidth)
        Me.Controls.Add(Me.toolstripLeft)
        Me.Controls.Add(Me.deleteNorm)
        Me.Controls.Add(Me.deleteHeller)
        Me.Controls.Add(Me.deleteDark)
        Me.Controls.Add(Me.oldClipboard)
        Me.Controls.Add(Me.wpanelSym2)
        Me.Controls.Add(Me.profBarWidth)
        Me.Controls.Add(Me.duplikateListe)
        Me.Controls.Add(Me.wordCntField)
        Me.Controls.Add(Me.insertField)
        Me.Controls.Add(Me.icon2_inv)
        Me.Controls.Add(Me.icon0_inv)
        Me.Controls.Add(Me.vscrollWidthMeasure)
        Me.Controls.Add(Me.TempField)
        Me.Controls.Add(Me.maxWidthMeasure)
        Me.Controls.Add(Me.Layout_inv)
        Me.Controls.Add(Me.dpiMeasure)
        Me.Controls.Add(Me.lang)
        Me.Controls.Add(Me.fontTemplate)
        Me.Controls.Add(Me.lineCol)
        Me.Controls.Add(Me.editField)
        Me.Controls.Add(Me.backCol3)
        Me.Controls.Add(Me.foreCol1)
        Me.Controls.Add(Me.backCol2)
        Me.Controls.Add(Me.backCol1)
        Me.Name = "Form3"
        Me.Text = "Ressourcen"
        CType(Me.dpiMeasure, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Layout_inv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TempField, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.icon0_inv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.icon2_inv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.wpanelSym2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.oldClipboard, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.deleteHeller, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.deleteDark, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.deleteNorm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.maxImageWidth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lineMeasure, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.menuRound, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents backCol3 As Panel
    Friend WithEvents foreCol1 As Panel
    Friend WithEvents backCol2 As Panel
    Friend WithEvents backCol1 As Panel
    Friend WithEvents editField As RichTextBox
    Friend WithEvents lineCol As Panel
    Friend WithEvents fontTemplate As Label
    Friend WithEvents lang As Label
    Friend WithEvents dpiMeasure As PictureBox
    Friend WithEvents Layout_inv As PictureBox
    Friend WithEvents maxWidthMeasure As Panel
    Friend WithEvents TempField As PictureBox
    Friend WithEvents vscrollWidthMeasure As Panel
    Friend WithEvents icon0_inv As PictureBox
    Friend WithEvents icon2_inv As PictureBox
    Friend WithEvents insertField As RichTextBox
    Friend WithEvents wordCntField As RichTextBox
    Friend WithEvents duplikateListe As ListBox
    Friend WithEvents profBarWidth As Label
    Friend WithEvents wpanelSym2 As PictureBox
    Friend WithEvents oldClipboard As PictureBox
    Friend WithEvents deleteHeller As PictureBox
    Friend WithEvents deleteDark As PictureBox
    Friend WithEvents deleteNorm As PictureBox
    Friend WithEvents toolstripLeft As Panel
    Friend WithEvents maxImageWidth As PictureBox
    Friend WithEvents lineMeasure As PictureBox
    Friend WithEvents statusBar_Measure As Panel
    Friend WithEvents bracketCheckField As RichTextBox
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents PictureBox2 As PictureBox
    Friend WithEvents insertImageField As RichTextBox
    Friend WithEvents menuRound As PictureBox
End Class
