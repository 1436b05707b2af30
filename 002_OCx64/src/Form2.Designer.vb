<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form2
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form2))
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.ListBox2 = New System.Windows.Forms.ListBox()
        Me.Location = New System.Windows.Forms.TextBox()
        Me.Temp = New System.Windows.Forms.TextBox()
        Me.Location_b = New System.Windows.Forms.TextBox()
        Me.DateiOps = New System.Windows.Forms.ListBox()
        Me.DateiOpsZielpfad = New System.Windows.Forms.TextBox()
        Me.Temp_List = New System.Windows.Forms.ListBox()
        Me.HomePath = New System.Windows.Forms.TextBox()
        Me.ListBox3 = New System.Windows.Forms.ListBox()
        Me.backCol1 = New System.Windows.Forms.Panel()
        Me.backCol2 = New System.Windows.Forms.Panel()
        Me.foreCol1 = New System.Windows.Forms.Panel()
        Me.Fenster = New System.Windows.Forms.Label()
        Me.WinDir = New System.Windows.Forms.Label()
        Me.TempField = New System.Windows.Forms.PictureBox()
        Me.WorkDir = New System.Windows.Forms.Label()
        Me.Hoehe = New System.Windows.Forms.Panel()
        Me.Clear = New System.Windows.Forms.PictureBox()
        Me.backCol3 = New System.Windows.Forms.Panel()
        Me.lineCol = New System.Windows.Forms.Panel()
        Me.Lesezeichen = New System.Windows.Forms.ListBox()
        Me.lang = New System.Windows.Forms.Label()
        Me.updateDateTempField = New System.Windows.Forms.Label()
        Me.SHA256_MD5 = New System.Windows.Forms.Label()
        Me.quickviewPre = New System.Windows.Forms.Label()
        Me.menuCol = New System.Windows.Forms.Panel()
        Me.HeaderTitlePre = New System.Windows.Forms.Label()
        Me.duplicateSource = New System.Windows.Forms.Label()
        Me.previewMinHeight = New System.Windows.Forms.Panel()
        Me.dpiMeasure = New System.Windows.Forms.PictureBox()
        Me.iconSizeMeasure = New System.Windows.Forms.Label()
        Me.copySym = New System.Windows.Forms.PictureBox()
        Me.moveSym = New System.Windows.Forms.PictureBox()
        Me.Webcams = New System.Windows.Forms.ListBox()
        Me.wpanelSym0 = New System.Windows.Forms.PictureBox()
        Me.wpanelSym1 = New System.Windows.Forms.PictureBox()
        Me.wpanelSym2 = New System.Windows.Forms.PictureBox()
        Me.Fenster_Copy = New System.Windows.Forms.Label()
        Me.deleteEmptyFoldersList = New System.Windows.Forms.ListBox()
        Me.printFileList = New System.Windows.Forms.RichTextBox()
        Me.Layout_inv = New System.Windows.Forms.PictureBox()
        Me.Verlauf = New System.Windows.Forms.PictureBox()
        Me.Verlauf2 = New System.Windows.Forms.PictureBox()
        Me.vscrollWidthMeasure = New System.Windows.Forms.Panel()
        Me.icon1_inv = New System.Windows.Forms.PictureBox()
        Me.icon0_inv = New System.Windows.Forms.PictureBox()
        Me.icon2_inv = New System.Windows.Forms.PictureBox()
        Me.icon3_inv = New System.Windows.Forms.PictureBox()
        Me.icon4_inv = New System.Windows.Forms.PictureBox()
        Me.icon5_inv = New System.Windows.Forms.PictureBox()
        Me.viewMenuMeasure = New System.Windows.Forms.Label()
        Me.verlaufsListe = New System.Windows.Forms.ListBox()
        Me.verlaufWidthMeasure = New System.Windows.Forms.Label()
        Me.icon6_inv = New System.Windows.Forms.PictureBox()
        Me.isOptical = New System.Windows.Forms.Label()
        Me.openFileWav = New System.Windows.Forms.Label()
        Me.backCol7 = New System.Windows.Forms.Panel()
        Me.Label3_Copy = New System.Windows.Forms.Label()
        Me.infoLastImg = New System.Windows.Forms.Label()
        Me.deleteDark = New System.Windows.Forms.PictureBox()
        Me.deleteHeller = New System.Windows.Forms.PictureBox()
        Me.deleteNorm = New System.Windows.Forms.PictureBox()
        Me.ddMenuWidth = New System.Windows.Forms.Panel()
        Me.icon7_inv = New System.Windows.Forms.PictureBox()
        Me.EXIF_Field = New System.Windows.Forms.PictureBox()
        Me.toolstripLeft = New System.Windows.Forms.Panel()
        Me.maxImageWidth = New System.Windows.Forms.PictureBox()
        Me.lineMeasure = New System.Windows.Forms.PictureBox()
        Me.icon8_inv = New System.Windows.Forms.PictureBox()
        Me.toolBarSizeNorm = New System.Windows.Forms.Panel()
        Me.toolBarSizeNorm_Panel = New System.Windows.Forms.Panel()
        Me.toolBarSizeLarge = New System.Windows.Forms.Panel()
        Me.toolBarSizeLarge_Panel = New System.Windows.Forms.Panel()
        Me.smallBookmarksWidth = New System.Windows.Forms.Panel()
        Me.arrLeft = New System.Windows.Forms.PictureBox()
        Me.arrRight = New System.Windows.Forms.PictureBox()
        Me.arrRight_inv = New System.Windows.Forms.PictureBox()
        Me.arrLeft_inv = New System.Windows.Forms.PictureBox()
        Me.menuRound = New System.Windows.Forms.PictureBox()
        Me.divider_H = New System.Windows.Forms.PictureBox()
        Me.divider_V = New System.Windows.Forms.PictureBox()
        Me.arrRight_inv_lc = New System.Windows.Forms.PictureBox()
        Me.fileOperationDone = New System.Windows.Forms.Label()
        Me.ocks = New System.Windows.Forms.Label()
        Me.wCnt = New System.Windows.Forms.Label()
        Me.Jahreszahl_measure = New System.Windows.Forms.Label()
        Me.annualLic = New System.Windows.Forms.Label()
        CType(Me.TempField, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Clear, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dpiMeasure, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.copySym, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.moveSym, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.wpanelSym0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.wpanelSym1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.wpanelSym2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Layout_inv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Verlauf, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Verlauf2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.icon1_inv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.icon0_inv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.icon2_inv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.icon3_inv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.icon4_inv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.icon5_inv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.icon6_inv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.deleteDark, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.deleteHeller, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.deleteNorm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.icon7_inv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EXIF_Field, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.maxImageWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lineMeasure, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.icon8_inv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.toolBarSizeNorm.SuspendLayout()
        Me.toolBarSizeLarge.SuspendLayout()
        CType(Me.arrLeft, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.arrRight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.arrRight_inv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.arrLeft_inv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.menuRound, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.divider_H, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.divider_V, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.arrRight_inv_lc, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ListBox1
        '
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.Location = New System.Drawing.Point(8, 8)
        Me.ListBox1.Margin = New System.Windows.Forms.Padding(2)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(179, 95)
        Me.ListBox1.Sorted = True
        Me.ListBox1.TabIndex = 0
        '
        'ListBox2
        '
        Me.ListBox2.FormattingEnabled = True
        Me.ListBox2.Location = New System.Drawing.Point(190, 8)
        Me.ListBox2.Margin = New System.Windows.Forms.Padding(2)
        Me.ListBox2.Name = "ListBox2"
        Me.ListBox2.Size = New System.Drawing.Size(179, 95)
        Me.ListBox2.Sorted = True
        Me.ListBox2.TabIndex = 1
        '
        'Location
        '
        Me.Location.Location = New System.Drawing.Point(8, 105)
        Me.Location.Margin = New System.Windows.Forms.Padding(2)
        Me.Location.Name = "Location"
        Me.Location.Size = New System.Drawing.Size(179, 20)
        Me.Location.TabIndex = 2
        Me.Location.Text = "C:\"
        '
        'Temp
        '
        Me.Temp.Location = New System.Drawing.Point(190, 105)
        Me.Temp.Margin = New System.Windows.Forms.Padding(2)
        Me.Temp.Name = "Temp"
        Me.Temp.Size = New System.Drawing.Size(179, 20)
        Me.Temp.TabIndex = 3
        '
        'Location_b
        '
        Me.Location_b.Location = New System.Drawing.Point(8, 126)
        Me.Location_b.Margin = New System.Windows.Forms.Padding(2)
        Me.Location_b.Name = "Location_b"
        Me.Location_b.Size = New System.Drawing.Size(179, 20)
        Me.Location_b.TabIndex = 4
        Me.Location_b.Text = "C:\"
        '
        'DateiOps
        '
        Me.DateiOps.FormattingEnabled = True
        Me.DateiOps.Location = New System.Drawing.Point(8, 147)
        Me.DateiOps.Margin = New System.Windows.Forms.Padding(2)
        Me.DateiOps.Name = "DateiOps"
        Me.DateiOps.Size = New System.Drawing.Size(179, 95)
        Me.DateiOps.TabIndex = 5
        '
        'DateiOpsZielpfad
        '
        Me.DateiOpsZielpfad.Location = New System.Drawing.Point(190, 126)
        Me.DateiOpsZielpfad.Margin = New System.Windows.Forms.Padding(2)
        Me.DateiOpsZielpfad.Name = "DateiOpsZielpfad"
        Me.DateiOpsZielpfad.Size = New System.Drawing.Size(179, 20)
        Me.DateiOpsZielpfad.TabIndex = 6
        '
        'Temp_List
        '
        Me.Temp_List.FormattingEnabled = True
        Me.Temp_List.Location = New System.Drawing.Point(190, 147)
        Me.Temp_List.Margin = New System.Windows.Forms.Padding(2)
        Me.Temp_List.Name = "Temp_List"
        Me.Temp_List.Size = New System.Drawing.Size(179, 95)
        Me.Temp_List.TabIndex = 7
        '
        'HomePath
        '
        Me.HomePath.Location = New System.Drawing.Point(9, 246)
        Me.HomePath.Name = "HomePath"
        Me.HomePath.Size = New System.Drawing.Size(179, 20)
        Me.HomePath.TabIndex = 126
        Me.HomePath.Text = "C:\Users\Public\"
        '
        'ListBox3
        '
        Me.ListBox3.FormattingEnabled = True
        Me.ListBox3.Location = New System.Drawing.Point(373, 8)
        Me.ListBox3.Margin = New System.Windows.Forms.Padding(2)
        Me.ListBox3.Name = "ListBox3"
        Me.ListBox3.Size = New System.Drawing.Size(179, 95)
        Me.ListBox3.Sorted = True
        Me.ListBox3.TabIndex = 127
        '
        'backCol1
        '
        Me.backCol1.BackColor = System.Drawing.Color.FromArgb(CType(CType(38, Byte), Integer), CType(CType(38, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.backCol1.Location = New System.Drawing.Point(425, 181)
        Me.backCol1.Name = "backCol1"
        Me.backCol1.Size = New System.Drawing.Size(53, 31)
        Me.backCol1.TabIndex = 128
        '
        'backCol2
        '
        Me.backCol2.BackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(43, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.backCol2.Location = New System.Drawing.Point(484, 181)
        Me.backCol2.Name = "backCol2"
        Me.backCol2.Size = New System.Drawing.Size(53, 31)
        Me.backCol2.TabIndex = 129
        '
        'foreCol1
        '
        Me.foreCol1.BackColor = System.Drawing.Color.White
        Me.foreCol1.ForeColor = System.Drawing.Color.White
        Me.foreCol1.Location = New System.Drawing.Point(602, 181)
        Me.foreCol1.Name = "foreCol1"
        Me.foreCol1.Size = New System.Drawing.Size(53, 31)
        Me.foreCol1.TabIndex = 130
        '
        'Fenster
        '
        Me.Fenster.AutoSize = True
        Me.Fenster.Location = New System.Drawing.Point(396, 125)
        Me.Fenster.Name = "Fenster"
        Me.Fenster.Size = New System.Drawing.Size(13, 13)
        Me.Fenster.TabIndex = 131
        Me.Fenster.Text = "1"
        '
        'WinDir
        '
        Me.WinDir.AutoSize = True
        Me.WinDir.Location = New System.Drawing.Point(422, 125)
        Me.WinDir.Name = "WinDir"
        Me.WinDir.Size = New System.Drawing.Size(83, 13)
        Me.WinDir.TabIndex = 132
        Me.WinDir.Text = "C:\WINDOWS\"
        '
        'TempField
        '
        Me.TempField.Location = New System.Drawing.Point(579, 22)
        Me.TempField.Name = "TempField"
        Me.TempField.Size = New System.Drawing.Size(126, 104)
        Me.TempField.TabIndex = 133
        Me.TempField.TabStop = False
        '
        'WorkDir
        '
        Me.WorkDir.AutoSize = True
        Me.WorkDir.Location = New System.Drawing.Point(422, 147)
        Me.WorkDir.Name = "WorkDir"
        Me.WorkDir.Size = New System.Drawing.Size(0, 13)
        Me.WorkDir.TabIndex = 134
        '
        'Hoehe
        '
        Me.Hoehe.Dock = System.Windows.Forms.DockStyle.Right
        Me.Hoehe.Location = New System.Drawing.Point(1182, 0)
        Me.Hoehe.Name = "Hoehe"
        Me.Hoehe.Size = New System.Drawing.Size(10, 563)
        Me.Hoehe.TabIndex = 135
        '
        'Clear
        '
        Me.Clear.Image = CType(resources.GetObject("Clear.Image"), System.Drawing.Image)
        Me.Clear.Location = New System.Drawing.Point(661, 181)
        Me.Clear.Name = "Clear"
        Me.Clear.Size = New System.Drawing.Size(26, 21)
        Me.Clear.TabIndex = 136
        Me.Clear.TabStop = False
        '
        'backCol3
        '
        Me.backCol3.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(53, Byte), Integer))
        Me.backCol3.Location = New System.Drawing.Point(543, 181)
        Me.backCol3.Name = "backCol3"
        Me.backCol3.Size = New System.Drawing.Size(53, 31)
        Me.backCol3.TabIndex = 137
        '
        'lineCol
        '
        Me.lineCol.BackColor = System.Drawing.Color.White
        Me.lineCol.ForeColor = System.Drawing.Color.White
        Me.lineCol.Location = New System.Drawing.Point(425, 218)
        Me.lineCol.Name = "lineCol"
        Me.lineCol.Size = New System.Drawing.Size(53, 31)
        Me.lineCol.TabIndex = 138
        '
        'Lesezeichen
        '
        Me.Lesezeichen.FormattingEnabled = True
        Me.Lesezeichen.Location = New System.Drawing.Point(190, 246)
        Me.Lesezeichen.Name = "Lesezeichen"
        Me.Lesezeichen.Size = New System.Drawing.Size(179, 95)
        Me.Lesezeichen.Sorted = True
        Me.Lesezeichen.TabIndex = 139
        '
        'lang
        '
        Me.lang.AutoSize = True
        Me.lang.Location = New System.Drawing.Point(396, 186)
        Me.lang.Name = "lang"
        Me.lang.Size = New System.Drawing.Size(13, 13)
        Me.lang.TabIndex = 140
        Me.lang.Text = "0"
        '
        'updateDateTempField
        '
        Me.updateDateTempField.AutoSize = True
        Me.updateDateTempField.Location = New System.Drawing.Point(396, 253)
        Me.updateDateTempField.Name = "updateDateTempField"
        Me.updateDateTempField.Size = New System.Drawing.Size(14, 13)
        Me.updateDateTempField.TabIndex = 141
        Me.updateDateTempField.Text = "#"
        '
        'SHA256_MD5
        '
        Me.SHA256_MD5.AutoSize = True
        Me.SHA256_MD5.Location = New System.Drawing.Point(396, 297)
        Me.SHA256_MD5.Name = "SHA256_MD5"
        Me.SHA256_MD5.Size = New System.Drawing.Size(14, 13)
        Me.SHA256_MD5.TabIndex = 142
        Me.SHA256_MD5.Text = "#"
        '
        'quickviewPre
        '
        Me.quickviewPre.AutoSize = True
        Me.quickviewPre.Location = New System.Drawing.Point(396, 338)
        Me.quickviewPre.Name = "quickviewPre"
        Me.quickviewPre.Size = New System.Drawing.Size(71, 13)
        Me.quickviewPre.TabIndex = 143
        Me.quickviewPre.Text = "quickviewPre"
        '
        'menuCol
        '
        Me.menuCol.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(53, Byte), Integer))
        Me.menuCol.Location = New System.Drawing.Point(484, 218)
        Me.menuCol.Name = "menuCol"
        Me.menuCol.Size = New System.Drawing.Size(53, 31)
        Me.menuCol.TabIndex = 144
        '
        'HeaderTitlePre
        '
        Me.HeaderTitlePre.AutoSize = True
        Me.HeaderTitlePre.BackColor = System.Drawing.Color.Navy
        Me.HeaderTitlePre.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.HeaderTitlePre.ForeColor = System.Drawing.Color.White
        Me.HeaderTitlePre.Location = New System.Drawing.Point(552, 330)
        Me.HeaderTitlePre.Name = "HeaderTitlePre"
        Me.HeaderTitlePre.Padding = New System.Windows.Forms.Padding(2, 4, 2, 4)
        Me.HeaderTitlePre.Size = New System.Drawing.Size(26, 21)
        Me.HeaderTitlePre.TabIndex = 145
        Me.HeaderTitlePre.Text = "C:\"
        '
        'duplicateSource
        '
        Me.duplicateSource.AutoSize = True
        Me.duplicateSource.Location = New System.Drawing.Point(422, 297)
        Me.duplicateSource.Name = "duplicateSource"
        Me.duplicateSource.Size = New System.Drawing.Size(14, 13)
        Me.duplicateSource.TabIndex = 146
        Me.duplicateSource.Text = "#"
        '
        'previewMinHeight
        '
        Me.previewMinHeight.Location = New System.Drawing.Point(719, 22)
        Me.previewMinHeight.Name = "previewMinHeight"
        Me.previewMinHeight.Size = New System.Drawing.Size(17, 320)
        Me.previewMinHeight.TabIndex = 147
        '
        'dpiMeasure
        '
        Me.dpiMeasure.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.dpiMeasure.Location = New System.Drawing.Point(543, 218)
        Me.dpiMeasure.Name = "dpiMeasure"
        Me.dpiMeasure.Size = New System.Drawing.Size(100, 100)
        Me.dpiMeasure.TabIndex = 148
        Me.dpiMeasure.TabStop = False
        '
        'iconSizeMeasure
        '
        Me.iconSizeMeasure.AutoSize = True
        Me.iconSizeMeasure.Location = New System.Drawing.Point(396, 363)
        Me.iconSizeMeasure.Name = "iconSizeMeasure"
        Me.iconSizeMeasure.Size = New System.Drawing.Size(14, 13)
        Me.iconSizeMeasure.TabIndex = 149
        Me.iconSizeMeasure.Text = "#"
        '
        'copySym
        '
        Me.copySym.Image = CType(resources.GetObject("copySym.Image"), System.Drawing.Image)
        Me.copySym.Location = New System.Drawing.Point(12, 379)
        Me.copySym.Name = "copySym"
        Me.copySym.Size = New System.Drawing.Size(156, 138)
        Me.copySym.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.copySym.TabIndex = 150
        Me.copySym.TabStop = False
        '
        'moveSym
        '
        Me.moveSym.Image = CType(resources.GetObject("moveSym.Image"), System.Drawing.Image)
        Me.moveSym.Location = New System.Drawing.Point(190, 379)
        Me.moveSym.Name = "moveSym"
        Me.moveSym.Size = New System.Drawing.Size(156, 138)
        Me.moveSym.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.moveSym.TabIndex = 151
        Me.moveSym.TabStop = False
        '
        'Webcams
        '
        Me.Webcams.FormattingEnabled = True
        Me.Webcams.Location = New System.Drawing.Point(425, 447)
        Me.Webcams.Name = "Webcams"
        Me.Webcams.Size = New System.Drawing.Size(158, 56)
        Me.Webcams.Sorted = True
        Me.Webcams.TabIndex = 152
        Me.Webcams.Visible = False
        '
        'wpanelSym0
        '
        Me.wpanelSym0.Image = CType(resources.GetObject("wpanelSym0.Image"), System.Drawing.Image)
        Me.wpanelSym0.Location = New System.Drawing.Point(398, 413)
        Me.wpanelSym0.Name = "wpanelSym0"
        Me.wpanelSym0.Size = New System.Drawing.Size(37, 34)
        Me.wpanelSym0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.wpanelSym0.TabIndex = 154
        Me.wpanelSym0.TabStop = False
        '
        'wpanelSym1
        '
        Me.wpanelSym1.Image = CType(resources.GetObject("wpanelSym1.Image"), System.Drawing.Image)
        Me.wpanelSym1.Location = New System.Drawing.Point(441, 413)
        Me.wpanelSym1.Name = "wpanelSym1"
        Me.wpanelSym1.Size = New System.Drawing.Size(37, 34)
        Me.wpanelSym1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.wpanelSym1.TabIndex = 155
        Me.wpanelSym1.TabStop = False
        '
        'wpanelSym2
        '
        Me.wpanelSym2.Image = CType(resources.GetObject("wpanelSym2.Image"), System.Drawing.Image)
        Me.wpanelSym2.Location = New System.Drawing.Point(484, 413)
        Me.wpanelSym2.Name = "wpanelSym2"
        Me.wpanelSym2.Size = New System.Drawing.Size(37, 34)
        Me.wpanelSym2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.wpanelSym2.TabIndex = 156
        Me.wpanelSym2.TabStop = False
        '
        'Fenster_Copy
        '
        Me.Fenster_Copy.AutoSize = True
        Me.Fenster_Copy.Location = New System.Drawing.Point(396, 147)
        Me.Fenster_Copy.Name = "Fenster_Copy"
        Me.Fenster_Copy.Size = New System.Drawing.Size(13, 13)
        Me.Fenster_Copy.TabIndex = 157
        Me.Fenster_Copy.Text = "1"
        '
        'deleteEmptyFoldersList
        '
        Me.deleteEmptyFoldersList.FormattingEnabled = True
        Me.deleteEmptyFoldersList.Location = New System.Drawing.Point(610, 438)
        Me.deleteEmptyFoldersList.Name = "deleteEmptyFoldersList"
        Me.deleteEmptyFoldersList.Size = New System.Drawing.Size(109, 56)
        Me.deleteEmptyFoldersList.TabIndex = 158
        '
        'printFileList
        '
        Me.printFileList.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.printFileList.Location = New System.Drawing.Point(8, 272)
        Me.printFileList.Name = "printFileList"
        Me.printFileList.Size = New System.Drawing.Size(176, 70)
        Me.printFileList.TabIndex = 159
        Me.printFileList.Text = ""
        '
        'Layout_inv
        '
        Me.Layout_inv.Image = CType(resources.GetObject("Layout_inv.Image"), System.Drawing.Image)
        Me.Layout_inv.Location = New System.Drawing.Point(584, 330)
        Me.Layout_inv.Name = "Layout_inv"
        Me.Layout_inv.Size = New System.Drawing.Size(59, 46)
        Me.Layout_inv.TabIndex = 160
        Me.Layout_inv.TabStop = False
        '
        'Verlauf
        '
        Me.Verlauf.Image = CType(resources.GetObject("Verlauf.Image"), System.Drawing.Image)
        Me.Verlauf.Location = New System.Drawing.Point(763, 22)
        Me.Verlauf.Name = "Verlauf"
        Me.Verlauf.Size = New System.Drawing.Size(161, 145)
        Me.Verlauf.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Verlauf.TabIndex = 161
        Me.Verlauf.TabStop = False
        '
        'Verlauf2
        '
        Me.Verlauf2.Image = CType(resources.GetObject("Verlauf2.Image"), System.Drawing.Image)
        Me.Verlauf2.Location = New System.Drawing.Point(763, 173)
        Me.Verlauf2.Name = "Verlauf2"
        Me.Verlauf2.Size = New System.Drawing.Size(161, 145)
        Me.Verlauf2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Verlauf2.TabIndex = 162
        Me.Verlauf2.TabStop = False
        '
        'vscrollWidthMeasure
        '
        Me.vscrollWidthMeasure.Location = New System.Drawing.Point(812, 379)
        Me.vscrollWidthMeasure.Name = "vscrollWidthMeasure"
        Me.vscrollWidthMeasure.Size = New System.Drawing.Size(18, 80)
        Me.vscrollWidthMeasure.TabIndex = 164
        '
        'icon1_inv
        '
        Me.icon1_inv.Image = CType(resources.GetObject("icon1_inv.Image"), System.Drawing.Image)
        Me.icon1_inv.Location = New System.Drawing.Point(900, 379)
        Me.icon1_inv.Name = "icon1_inv"
        Me.icon1_inv.Size = New System.Drawing.Size(47, 40)
        Me.icon1_inv.TabIndex = 166
        Me.icon1_inv.TabStop = False
        '
        'icon0_inv
        '
        Me.icon0_inv.Image = CType(resources.GetObject("icon0_inv.Image"), System.Drawing.Image)
        Me.icon0_inv.Location = New System.Drawing.Point(847, 379)
        Me.icon0_inv.Name = "icon0_inv"
        Me.icon0_inv.Size = New System.Drawing.Size(47, 40)
        Me.icon0_inv.TabIndex = 165
        Me.icon0_inv.TabStop = False
        '
        'icon2_inv
        '
        Me.icon2_inv.Image = CType(resources.GetObject("icon2_inv.Image"), System.Drawing.Image)
        Me.icon2_inv.Location = New System.Drawing.Point(953, 379)
        Me.icon2_inv.Name = "icon2_inv"
        Me.icon2_inv.Size = New System.Drawing.Size(47, 40)
        Me.icon2_inv.TabIndex = 167
        Me.icon2_inv.TabStop = False
        '
        'icon3_inv
        '
        Me.icon3_inv.Image = CType(resources.GetObject("icon3_inv.Image"), System.Drawing.Image)
        Me.icon3_inv.Location = New System.Drawing.Point(847, 425)
        Me.icon3_inv.Name = "icon3_inv"
        Me.icon3_inv.Size = New System.Drawing.Size(47, 40)
        Me.icon3_inv.TabIndex = 168
        Me.icon3_inv.TabStop = False
        '
        'icon4_inv
        '
        Me.icon4_inv.Image = CType(resources.GetObject("icon4_inv.Image"), System.Drawing.Image)
        Me.icon4_inv.Location = New System.Drawing.Point(900, 425)
        Me.icon4_inv.Name = "icon4_inv"
        Me.icon4_inv.Size = New System.Drawing.Size(47, 40)
        Me.icon4_inv.TabIndex = 169
        Me.icon4_inv.TabStop = False
        '
        'icon5_inv
        '
        Me.icon5_inv.Image = CType(resources.GetObject("icon5_inv.Image"), System.Drawing.Image)
        Me.icon5_inv.Location = New System.Drawing.Point(953, 425)
        Me.icon5_inv.Name = "icon5_inv"
        Me.icon5_inv.Size = New System.Drawing.Size(47, 40)
        Me.icon5_inv.TabIndex = 170
        Me.icon5_inv.TabStop = False
        '
        'viewMenuMeasure
        '
        Me.viewMenuMeasure.AutoSize = True
        Me.viewMenuMeasure.Location = New System.Drawing.Point(16, 350)
        Me.viewMenuMeasure.Name = "viewMenuMeasure"
        Me.viewMenuMeasure.Size = New System.Drawing.Size(250, 13)
        Me.viewMenuMeasure.TabIndex = 171
        Me.viewMenuMeasure.Text = "Zwei Dateifenster mit Vorschau rechts (Hochformat)"
        '
        'verlaufsListe
        '
        Me.verlaufsListe.FormattingEnabled = True
        Me.verlaufsListe.Location = New System.Drawing.Point(762, 332)
        Me.verlaufsListe.Name = "verlaufsListe"
        Me.verlaufsListe.Size = New System.Drawing.Size(161, 30)
        Me.verlaufsListe.TabIndex = 172
        '
        'verlaufWidthMeasure
        '
        Me.verlaufWidthMeasure.AutoSize = True
        Me.verlaufWidthMeasure.Location = New System.Drawing.Point(662, 375)
        Me.verlaufWidthMeasure.Name = "verlaufWidthMeasure"
        Me.verlaufWidthMeasure.Size = New System.Drawing.Size(14, 13)
        Me.verlaufWidthMeasure.TabIndex = 173
        Me.verlaufWidthMeasure.Text = "#"
        '
        'icon6_inv
        '
        Me.icon6_inv.Image = CType(resources.GetObject("icon6_inv.Image"), System.Drawing.Image)
        Me.icon6_inv.Location = New System.Drawing.Point(953, 471)
        Me.icon6_inv.Name = "icon6_inv"
        Me.icon6_inv.Size = New System.Drawing.Size(47, 40)
        Me.icon6_inv.TabIndex = 174
        Me.icon6_inv.TabStop = False
        '
        'isOptical
        '
        Me.isOptical.AutoSize = True
        Me.isOptical.Location = New System.Drawing.Point(662, 338)
        Me.isOptical.Name = "isOptical"
        Me.isOptical.Size = New System.Drawing.Size(13, 13)
        Me.isOptical.TabIndex = 175
        Me.isOptical.Text = "0"
        '
        'openFileWav
        '
        Me.openFileWav.AutoSize = True
        Me.openFileWav.Location = New System.Drawing.Point(396, 379)
        Me.openFileWav.Name = "openFileWav"
        Me.openFileWav.Size = New System.Drawing.Size(14, 13)
        Me.openFileWav.TabIndex = 176
        Me.openFileWav.Text = "#"
        '
        'backCol7
        '
        Me.backCol7.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(53, Byte), Integer))
        Me.backCol7.Location = New System.Drawing.Point(425, 255)
        Me.backCol7.Name = "backCol7"
        Me.backCol7.Size = New System.Drawing.Size(53, 31)
        Me.backCol7.TabIndex = 177
        '
        'Label3_Copy
        '
        Me.Label3_Copy.AutoSize = True
        Me.Label3_Copy.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3_Copy.Location = New System.Drawing.Point(16, 528)
        Me.Label3_Copy.Name = "Label3_Copy"
        Me.Label3_Copy.Padding = New System.Windows.Forms.Padding(8, 0, 0, 0)
        Me.Label3_Copy.Size = New System.Drawing.Size(756, 13)
        Me.Label3_Copy.TabIndex = 178
        Me.Label3_Copy.Text = "F1: Hilfe     F2: Umbenennen     F3: Anzeigen     F4: Bearbeiten     F5: Kopiere" &
    "n     F6: Verschieben     F7: Neuer Ordner     F8: Löschen     F9: Fotoverwaltung"
        Me.Label3_Copy.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'infoLastImg
        '
        Me.infoLastImg.AutoSize = True
        Me.infoLastImg.Location = New System.Drawing.Point(453, 297)
        Me.infoLastImg.Name = "infoLastImg"
        Me.infoLastImg.Size = New System.Drawing.Size(19, 13)
        Me.infoLastImg.TabIndex = 179
        Me.infoLastImg.Text = "99"
        '
        'deleteDark
        '
        Me.deleteDark.Image = CType(resources.GetObject("deleteDark.Image"), System.Drawing.Image)
        Me.deleteDark.Location = New System.Drawing.Point(725, 379)
        Me.deleteDark.Name = "deleteDark"
        Me.deleteDark.Size = New System.Drawing.Size(124, 124)
        Me.deleteDark.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.deleteDark.TabIndex = 180
        Me.deleteDark.TabStop = False
        '
        'deleteHeller
        '
        Me.deleteHeller.Image = CType(resources.GetObject("deleteHeller.Image"), System.Drawing.Image)
        Me.deleteHeller.Location = New System.Drawing.Point(665, 208)
        Me.deleteHeller.Name = "deleteHeller"
        Me.deleteHeller.Size = New System.Drawing.Size(124, 124)
        Me.deleteHeller.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.deleteHeller.TabIndex = 181
        Me.deleteHeller.TabStop = False
        '
        'deleteNorm
        '
        Me.deleteNorm.Image = CType(resources.GetObject("deleteNorm.Image"), System.Drawing.Image)
        Me.deleteNorm.Location = New System.Drawing.Point(527, 401)
        Me.deleteNorm.Name = "deleteNorm"
        Me.deleteNorm.Size = New System.Drawing.Size(124, 124)
        Me.deleteNorm.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.deleteNorm.TabIndex = 182
        Me.deleteNorm.TabStop = False
        '
        'ddMenuWidth
        '
        Me.ddMenuWidth.Location = New System.Drawing.Point(303, 352)
        Me.ddMenuWidth.Name = "ddMenuWidth"
        Me.ddMenuWidth.Size = New System.Drawing.Size(94, 20)
        Me.ddMenuWidth.TabIndex = 183
        '
        'icon7_inv
        '
        Me.icon7_inv.Image = CType(resources.GetObject("icon7_inv.Image"), System.Drawing.Image)
        Me.icon7_inv.Location = New System.Drawing.Point(847, 471)
        Me.icon7_inv.Name = "icon7_inv"
        Me.icon7_inv.Size = New System.Drawing.Size(47, 32)
        Me.icon7_inv.TabIndex = 184
        Me.icon7_inv.TabStop = False
        '
        'EXIF_Field
        '
        Me.EXIF_Field.Location = New System.Drawing.Point(580, 133)
        Me.EXIF_Field.Name = "EXIF_Field"
        Me.EXIF_Field.Size = New System.Drawing.Size(62, 33)
        Me.EXIF_Field.TabIndex = 185
        Me.EXIF_Field.TabStop = False
        '
        'toolstripLeft
        '
        Me.toolstripLeft.Location = New System.Drawing.Point(364, 471)
        Me.toolstripLeft.Name = "toolstripLeft"
        Me.toolstripLeft.Size = New System.Drawing.Size(6, 10)
        Me.toolstripLeft.TabIndex = 186
        '
        'maxImageWidth
        '
        Me.maxImageWidth.Location = New System.Drawing.Point(19, 544)
        Me.maxImageWidth.Name = "maxImageWidth"
        Me.maxImageWidth.Size = New System.Drawing.Size(640, 24)
        Me.maxImageWidth.TabIndex = 187
        Me.maxImageWidth.TabStop = False
        '
        'lineMeasure
        '
        Me.lineMeasure.Location = New System.Drawing.Point(378, 110)
        Me.lineMeasure.Name = "lineMeasure"
        Me.lineMeasure.Size = New System.Drawing.Size(1, 1)
        Me.lineMeasure.TabIndex = 188
        Me.lineMeasure.TabStop = False
        '
        'icon8_inv
        '
        Me.icon8_inv.Image = CType(resources.GetObject("icon8_inv.Image"), System.Drawing.Image)
        Me.icon8_inv.Location = New System.Drawing.Point(953, 336)
        Me.icon8_inv.Name = "icon8_inv"
        Me.icon8_inv.Size = New System.Drawing.Size(47, 40)
        Me.icon8_inv.TabIndex = 189
        Me.icon8_inv.TabStop = False
        '
        'toolBarSizeNorm
        '
        Me.toolBarSizeNorm.Controls.Add(Me.toolBarSizeNorm_Panel)
        Me.toolBarSizeNorm.Location = New System.Drawing.Point(953, 37)
        Me.toolBarSizeNorm.Name = "toolBarSizeNorm"
        Me.toolBarSizeNorm.Size = New System.Drawing.Size(60, 43)
        Me.toolBarSizeNorm.TabIndex = 190
        '
        'toolBarSizeNorm_Panel
        '
        Me.toolBarSizeNorm_Panel.Location = New System.Drawing.Point(0, -1)
        Me.toolBarSizeNorm_Panel.Name = "toolBarSizeNorm_Panel"
        Me.toolBarSizeNorm_Panel.Size = New System.Drawing.Size(60, 41)
        Me.toolBarSizeNorm_Panel.TabIndex = 191
        '
        'toolBarSizeLarge
        '
        Me.toolBarSizeLarge.Controls.Add(Me.toolBarSizeLarge_Panel)
        Me.toolBarSizeLarge.Location = New System.Drawing.Point(1025, 42)
        Me.toolBarSizeLarge.Name = "toolBarSizeLarge"
        Me.toolBarSizeLarge.Size = New System.Drawing.Size(60, 45)
        Me.toolBarSizeLarge.TabIndex = 191
        '
        'toolBarSizeLarge_Panel
        '
        Me.toolBarSizeLarge_Panel.Location = New System.Drawing.Point(0, 0)
        Me.toolBarSizeLarge_Panel.Name = "toolBarSizeLarge_Panel"
        Me.toolBarSizeLarge_Panel.Size = New System.Drawing.Size(60, 43)
        Me.toolBarSizeLarge_Panel.TabIndex = 191
        '
        'smallBookmarksWidth
        '
        Me.smallBookmarksWidth.Location = New System.Drawing.Point(960, 145)
        Me.smallBookmarksWidth.Name = "smallBookmarksWidth"
        Me.smallBookmarksWidth.Size = New System.Drawing.Size(26, 31)
        Me.smallBookmarksWidth.TabIndex = 192
        '
        'arrLeft
        '
        Me.arrLeft.Image = CType(resources.GetObject("arrLeft.Image"), System.Drawing.Image)
        Me.arrLeft.Location = New System.Drawing.Point(968, 215)
        Me.arrLeft.Name = "arrLeft"
        Me.arrLeft.Size = New System.Drawing.Size(22, 26)
        Me.arrLeft.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.arrLeft.TabIndex = 193
        Me.arrLeft.TabStop = False
        '
        'arrRight
        '
        Me.arrRight.Image = CType(resources.GetObject("arrRight.Image"), System.Drawing.Image)
        Me.arrRight.Location = New System.Drawing.Point(996, 215)
        Me.arrRight.Name = "arrRight"
        Me.arrRight.Size = New System.Drawing.Size(22, 26)
        Me.arrRight.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.arrRight.TabIndex = 194
        Me.arrRight.TabStop = False
        '
        'arrRight_inv
        '
        Me.arrRight_inv.Image = CType(resources.GetObject("arrRight_inv.Image"), System.Drawing.Image)
        Me.arrRight_inv.Location = New System.Drawing.Point(996, 246)
        Me.arrRight_inv.Name = "arrRight_inv"
        Me.arrRight_inv.Size = New System.Drawing.Size(22, 26)
        Me.arrRight_inv.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.arrRight_inv.TabIndex = 196
        Me.arrRight_inv.TabStop = False
        '
        'arrLeft_inv
        '
        Me.arrLeft_inv.Image = CType(resources.GetObject("arrLeft_inv.Image"), System.Drawing.Image)
        Me.arrLeft_inv.Location = New System.Drawing.Point(968, 246)
        Me.arrLeft_inv.Name = "arrLeft_inv"
        Me.arrLeft_inv.Size = New System.Drawing.Size(22, 26)
        Me.arrLeft_inv.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.arrLeft_inv.TabIndex = 195
        Me.arrLeft_inv.TabStop = False
        '
        'menuRound
        '
        Me.menuRound.Image = CType(resources.GetObject("menuRound.Image"), System.Drawing.Image)
        Me.menuRound.Location = New System.Drawing.Point(1055, 347)
        Me.menuRound.Name = "menuRound"
        Me.menuRound.Size = New System.Drawing.Size(9, 72)
        Me.menuRound.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.menuRound.TabIndex = 197
        Me.menuRound.TabStop = False
        '
        'divider_H
        '
        Me.divider_H.Image = CType(resources.GetObject("divider_H.Image"), System.Drawing.Image)
        Me.divider_H.Location = New System.Drawing.Point(1084, 147)
        Me.divider_H.Name = "divider_H"
        Me.divider_H.Size = New System.Drawing.Size(30, 188)
        Me.divider_H.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.divider_H.TabIndex = 198
        Me.divider_H.TabStop = False
        '
        'divider_V
        '
        Me.divider_V.Image = CType(resources.GetObject("divider_V.Image"), System.Drawing.Image)
        Me.divider_V.Location = New System.Drawing.Point(1025, 451)
        Me.divider_V.Name = "divider_V"
        Me.divider_V.Size = New System.Drawing.Size(188, 30)
        Me.divider_V.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.divider_V.TabIndex = 199
        Me.divider_V.TabStop = False
        '
        'arrRight_inv_lc
        '
        Me.arrRight_inv_lc.Image = CType(resources.GetObject("arrRight_inv_lc.Image"), System.Drawing.Image)
        Me.arrRight_inv_lc.Location = New System.Drawing.Point(996, 278)
        Me.arrRight_inv_lc.Name = "arrRight_inv_lc"
        Me.arrRight_inv_lc.Size = New System.Drawing.Size(22, 26)
        Me.arrRight_inv_lc.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.arrRight_inv_lc.TabIndex = 200
        Me.arrRight_inv_lc.TabStop = False
        '
        'fileOperationDone
        '
        Me.fileOperationDone.AutoSize = True
        Me.fileOperationDone.Location = New System.Drawing.Point(912, 524)
        Me.fileOperationDone.Name = "fileOperationDone"
        Me.fileOperationDone.Size = New System.Drawing.Size(13, 13)
        Me.fileOperationDone.TabIndex = 201
        Me.fileOperationDone.Text = "0"
        '
        'ocks
        '
        Me.ocks.AutoSize = True
        Me.ocks.Location = New System.Drawing.Point(819, 526)
        Me.ocks.Name = "ocks"
        Me.ocks.Size = New System.Drawing.Size(13, 13)
        Me.ocks.TabIndex = 202
        Me.ocks.Text = "0"
        '
        'wCnt
        '
        Me.wCnt.AutoSize = True
        Me.wCnt.Location = New System.Drawing.Point(993, 524)
        Me.wCnt.Name = "wCnt"
        Me.wCnt.Size = New System.Drawing.Size(13, 13)
        Me.wCnt.TabIndex = 203
        Me.wCnt.Text = "0"
        '
        'Jahreszahl_measure
        '
        Me.Jahreszahl_measure.AutoSize = True
        Me.Jahreszahl_measure.Font = New System.Drawing.Font("Segoe UI", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Jahreszahl_measure.ForeColor = System.Drawing.Color.Gray
        Me.Jahreszahl_measure.Location = New System.Drawing.Point(805, 523)
        Me.Jahreszahl_measure.Name = "Jahreszahl_measure"
        Me.Jahreszahl_measure.Size = New System.Drawing.Size(85, 40)
        Me.Jahreszahl_measure.TabIndex = 204
        Me.Jahreszahl_measure.Text = "2025"
        Me.Jahreszahl_measure.Visible = False
        '
        'annualLic
        '
        Me.annualLic.AutoSize = True
        Me.annualLic.Location = New System.Drawing.Point(448, 363)
        Me.annualLic.Name = "annualLic"
        Me.annualLic.Size = New System.Drawing.Size(13, 13)
        Me.annualLic.TabIndex = 205
        Me.annualLic.Text = "0"
        '
        'Form2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1192, 563)
        Me.Controls.Add(Me.annualLic)
        Me.Controls.Add(Me.Jahreszahl_measure)
        Me.Controls.Add(Me.wCnt)
        Me.Controls.Add(Me.ocks)
        Me.Controls.Add(Me.fileOperationDone)
        Me.Controls.Add(Me.arrRight_inv_lc)
        Me.Controls.Add(Me.divider_V)
        Me.Controls.Add(Me.divider_H)
        Me.Controls.Add(Me.menuRound)
        Me.Controls.Add(Me.arrRight_inv)
        Me.Controls.Add(Me.arrLeft_inv)
        Me.Controls.Add(Me.arrRight)
        Me.Controls.Add(Me.arrLeft)
        Me.Controls.Add(Me.smallBookmarksWidth)
        Me.Controls.Add(Me.toolBarSizeLarge)
        Me.Controls.Add(Me.toolBarSizeNorm)
        Me.Controls.Add(Me.icon8_inv)
        Me.Controls.Add(Me.lineMeasure)
        Me.Controls.Add(Me.maxImageWidth)
        Me.Controls.Add(Me.toolstripLeft)
        Me.Controls.Add(Me.EXIF_Field)
        Me.Controls.Add(Me.icon7_inv)
        Me.Controls.Add(Me.ddMenuWidth)
        Me.Controls.Add(Me.deleteNorm)
        Me.Controls.Add(Me.deleteHeller)
        Me.Controls.Add(Me.deleteDark)
        Me.Controls.Add(Me.infoLastImg)
        Me.Controls.Add(Me.Label3_Copy)
        Me.Controls.Add(Me.backCol7)
        Me.Controls.Add(Me.openFileWav)
        Me.Controls.Add(Me.isOptical)
        Me.Controls.Add(Me.icon6_inv)
        Me.Controls.Add(Me.verlaufWidthMeasure)
        Me.Controls.Add(Me.verlaufsListe)
        Me.Controls.Add(Me.viewMenuMeasure)
        Me.Controls.Add(Me.icon5_inv)
        Me.Controls.Add(Me.icon4_inv)
        Me.Controls.Add(Me.icon3_inv)
        Me.Controls.Add(Me.icon2_inv)
        Me.Controls.Add(Me.icon1_inv)
        Me.Controls.Add(Me.icon0_inv)
        Me.Controls.Add(Me.vscrollWidthMeasure)
        Me.Controls.Add(Me.Verlauf2)
        Me.Controls.Add(Me.Verlauf)
        Me.Controls.Add(Me.Layout_inv)
        Me.Controls.Add(Me.printFileList)
        Me.Controls.Add(Me.deleteEmptyFoldersList)
        Me.Controls.Add(Me.Fenster_Copy)
        Me.Controls.Add(Me.wpanelSym2)
        Me.Controls.Add(Me.wpanelSym1)
        Me.Controls.Add(Me.wpanelSym0)
        Me.Controls.Add(Me.Webcams)
        Me.Controls.Add(Me.moveSym)
        Me.Controls.Add(Me.copySym)
        Me.Controls.Add(Me.iconSizeMeasure)
        Me.Controls.Add(Me.dpiMeasure)
        Me.Controls.Add(Me.previewMinHeight)
        Me.Controls.Add(Me.duplicateSource)
        Me.Controls.Add(Me.HeaderTitlePre)
        Me.Controls.Add(Me.menuCol)
        Me.Controls.Add(Me.quickviewPre)
        Me.Controls.Add(Me.SHA256_MD5)
        Me.Controls.Add(Me.updateDateTempField)
        Me.Controls.Add(Me.lang)
        Me.Controls.Add(Me.Lesezeichen)
        Me.Controls.Add(Me.lineCol)
        Me.Controls.Add(Me.backCol3)
        Me.Controls.Add(Me.Clear)
        Me.Controls.Add(Me.Hoehe)
        Me.Controls.Add(Me.WorkDir)
        Me.Controls.Add(Me.TempField)
        Me.Controls.Add(Me.WinDir)
        Me.Controls.Add(Me.Fenster)
        Me.Controls.Add(Me.foreCol1)
        Me.Controls.Add(Me.backCol2)
        Me.Controls.Add(Me.backCol1)
        Me.Controls.Add(Me.ListBox3)
        Me.Controls.Add(Me.HomePath)
        Me.Controls.Add(Me.Temp_List)
        Me.Controls.Add(Me.DateiOpsZielpfad)
        Me.Controls.Add(Me.DateiOps)
        Me.Controls.Add(Me.Location_b)
        Me.Controls.Add(Me.Temp)
        Me.Controls.Add(Me.Location)
        Me.Controls.Add(Me.ListBox2)
        Me.Controls.Add(Me.ListBox1)
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.Name = "Form2"
        Me.Text = "Ressourcen"
        CType(Me.TempField, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Clear, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dpiMeasure, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.copySym, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.moveSym, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.wpanelSym0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.wpanelSym1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.wpanelSym2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Layout_inv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Verlauf, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Verlauf2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.icon1_inv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.icon0_inv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.icon2_inv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.icon3_inv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.icon4_inv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.icon5_inv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.icon6_inv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.deleteDark, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.deleteHeller, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.deleteNorm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.icon7_inv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EXIF_Field, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.maxImageWidth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lineMeasure, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.icon8_inv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.toolBarSizeNorm.ResumeLayout(False)
        Me.toolBarSizeLarge.ResumeLayout(False)
        CType(Me.arrLeft, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.arrRight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.arrRight_inv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.arrLeft_inv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.menuRound, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.divider_H, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.divider_V, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.arrRight_inv_lc, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents ListBox2 As System.Windows.Forms.ListBox
    Friend WithEvents Location As System.Windows.Forms.TextBox
    Friend WithEvents Temp As System.Windows.Forms.TextBox
    Friend WithEvents Location_b As System.Windows.Forms.TextBox
    Friend WithEvents DateiOps As System.Windows.Forms.ListBox
    Friend WithEvents DateiOpsZielpfad As System.Windows.Forms.TextBox
    Friend WithEvents Temp_List As System.Windows.Forms.ListBox
    Friend WithEvents HomePath As System.Windows.Forms.TextBox
    Friend WithEvents ListBox3 As System.Windows.Forms.ListBox
    Friend WithEvents backCol1 As System.Windows.Forms.Panel
    Friend WithEvents backCol2 As System.Windows.Forms.Panel
    Friend WithEvents foreCol1 As System.Windows.Forms.Panel
    Friend WithEvents Fenster As System.Windows.Forms.Label
    Friend WithEvents WinDir As System.Windows.Forms.Label
    Friend WithEvents TempField As System.Windows.Forms.PictureBox
    Friend WithEvents WorkDir As System.Windows.Forms.Label
    Friend WithEvents Hoehe As System.Windows.Forms.Panel
    Friend WithEvents Clear As System.Windows.Forms.PictureBox
    Friend WithEvents backCol3 As System.Windows.Forms.Panel
    Friend WithEvents lineCol As System.Windows.Forms.Panel
    Friend WithEvents Lesezeichen As System.Windows.Forms.ListBox
    Friend WithEvents lang As System.Windows.Forms.Label
    Friend WithEvents updateDateTempField As System.Windows.Forms.Label
    Friend WithEvents SHA256_MD5 As System.Windows.Forms.Label
    Friend WithEvents quickviewPre As System.Windows.Forms.Label
    Friend WithEvents menuCol As System.Windows.Forms.Panel
    Friend WithEvents HeaderTitlePre As System.Windows.Forms.Label
    Friend WithEvents duplicateSource As System.Windows.Forms.Label
    Friend WithEvents previewMinHeight As System.Windows.Forms.Panel
    Friend WithEvents dpiMeasure As System.Windows.Forms.PictureBox
    Friend WithEvents iconSizeMeasure As System.Windows.Forms.Label
    Friend WithEvents copySym As System.Windows.Forms.PictureBox
    Friend WithEvents moveSym As System.Windows.Forms.PictureBox
    Friend WithEvents Webcams As System.Windows.Forms.ListBox
    Friend WithEvents wpanelSym0 As System.Windows.Forms.PictureBox
    Friend WithEvents wpanelSym1 As System.Windows.Forms.PictureBox
    Friend WithEvents wpanelSym2 As System.Windows.Forms.PictureBox
    Friend WithEvents Fenster_Copy As System.Windows.Forms.Label
    Friend WithEvents deleteEmptyFoldersList As System.Windows.Forms.ListBox
    Friend WithEvents printFileList As System.Windows.Forms.RichTextBox
    Friend WithEvents Layout_inv As PictureBox
    Friend WithEvents Verlauf As PictureBox
    Friend WithEvents Verlauf2 As PictureBox
    Friend WithEvents vscrollWidthMeasure As Panel
    Friend WithEvents icon1_inv As PictureBox
    Friend WithEvents icon0_inv As PictureBox
    Friend WithEvents icon2_inv As PictureBox
    Friend WithEvents icon3_inv As PictureBox
    Friend WithEvents icon4_inv As PictureBox
    Friend WithEvents icon5_inv As PictureBox
    Friend WithEvents viewMenuMeasure As Label
    Friend WithEvents verlaufsListe As ListBox
    Friend WithEvents verlaufWidthMeasure As Label
    Friend WithEvents icon6_inv As PictureBox
    Friend WithEvents isOptical As Label
    Friend WithEvents openFileWav As Label
    Friend WithEvents backCol7 As Panel
    Friend WithEvents Label3_Copy As Label
    Friend WithEvents infoLastImg As Label
    Friend WithEvents deleteDark As PictureBox
    Friend WithEvents deleteHeller As PictureBox
    Friend WithEvents deleteNorm As PictureBox
    Friend WithEvents ddMenuWidth As Panel
    Friend WithEvents icon7_inv As PictureBox
    Friend WithEvents EXIF_Field As PictureBox
    Friend WithEvents toolstripLeft As Panel
    Friend WithEvents maxImageWidth As PictureBox
    Friend WithEvents lineMeasure As PictureBox
    Friend WithEvents icon8_inv As PictureBox
    Friend WithEvents toolBarSizeNorm As Panel
    Friend WithEvents toolBarSizeNorm_Panel As Panel
    Friend WithEvents toolBarSizeLarge As Panel
    Friend WithEvents toolBarSizeLarge_Panel As Panel
    Friend WithEvents smallBookmarksWidth As Panel
    Friend WithEvents arrLeft As PictureBox
    Friend WithEvents arrRight As PictureBox
    Friend WithEvents arrRight_inv As PictureBox
    Friend WithEvents arrLeft_inv As PictureBox
    Friend WithEvents menuRound As PictureBox
    Friend WithEvents divider_H As PictureBox
    Friend WithEvents divider_V As PictureBox
    Friend WithEvents arrRight_inv_lc As PictureBox
    Friend WithEvents fileOperationDone As Label
    Friend WithEvents ocks As Label
    Friend WithEvents wCnt As Label
    Friend WithEvents Jahreszahl_measure As Label
    Friend WithEvents annualLic As Label
End Class
