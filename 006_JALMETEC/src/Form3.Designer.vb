<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Form3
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form3))
        Me.backCol3 = New System.Windows.Forms.Panel()
        Me.foreCol1 = New System.Windows.Forms.Panel()
        Me.backCol1 = New System.Windows.Forms.Panel()
        Me.Temp = New System.Windows.Forms.TextBox()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.ListBox2 = New System.Windows.Forms.ListBox()
        Me.lineCol = New System.Windows.Forms.Panel()
        Me.Fenster = New System.Windows.Forms.Label()
        Me.locationLocal = New System.Windows.Forms.Label()
        Me.locationServer = New System.Windows.Forms.Label()
        Me.lang = New System.Windows.Forms.Label()
        Me.HeaderTitlePre = New System.Windows.Forms.Label()
        Me.dpiMeasure = New System.Windows.Forms.PictureBox()
        Me.iconSizeMeasure = New System.Windows.Forms.Label()
        Me.Fenster_Copy = New System.Windows.Forms.Label()
        Me.icon2_inv = New System.Windows.Forms.PictureBox()
        Me.icon0_inv = New System.Windows.Forms.PictureBox()
        Me.icon1_inv = New System.Windows.Forms.PictureBox()
        Me.isOptical = New System.Windows.Forms.Label()
        Me.tempField = New System.Windows.Forms.PictureBox()
        Me.lineMeasure = New System.Windows.Forms.PictureBox()
        Me.darkUpload = New System.Windows.Forms.PictureBox()
        Me.darkDownload = New System.Windows.Forms.PictureBox()
        Me.darkDelete = New System.Windows.Forms.PictureBox()
        CType(Me.dpiMeasure, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.icon2_inv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.icon0_inv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.icon1_inv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tempField, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lineMeasure, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.darkUpload, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.darkDownload, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.darkDelete, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'backCol3
        '
        Me.backCol3.BackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(43, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.backCol3.Location = New System.Drawing.Point(130, 113)
        Me.backCol3.Name = "backCol3"
        Me.backCol3.Size = New System.Drawing.Size(53, 31)
        Me.backCol3.TabIndex = 141
        '
        'foreCol1
        '
        Me.foreCol1.BackColor = System.Drawing.Color.White
        Me.foreCol1.ForeColor = System.Drawing.Color.White
        Me.foreCol1.Location = New System.Drawing.Point(189, 113)
        Me.foreCol1.Name = "foreCol1"
        Me.foreCol1.Size = New System.Drawing.Size(53, 31)
        Me.foreCol1.TabIndex = 140
        '
        'backCol1
        '
        Me.backCol1.BackColor = System.Drawing.Color.FromArgb(CType(CType(38, Byte), Integer), CType(CType(38, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.backCol1.Location = New System.Drawing.Point(12, 113)
        Me.backCol1.Name = "backCol1"
        Me.backCol1.Size = New System.Drawing.Size(53, 31)
        Me.backCol1.TabIndex = 138
        '
        'Temp
        '
        Me.Temp.Location = New System.Drawing.Point(264, 12)
        Me.Temp.Name = "Temp"
        Me.Temp.Size = New System.Drawing.Size(100, 20)
        Me.Temp.TabIndex = 143
        Me.Temp.Visible = False
        '
        'ListBox1
        '
        Me.ListBox1.Location = New System.Drawing.Point(12, 12)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(120, 95)
        Me.ListBox1.Sorted = True
        Me.ListBox1.TabIndex = 144
        '
        'ListBox2
        '
        Me.ListBox2.Location = New System.Drawing.Point(138, 12)
        Me.ListBox2.Name = "ListBox2"
        Me.ListBox2.Size = New System.Drawing.Size(120, 95)
        Me.ListBox2.Sorted = True
        Me.ListBox2.TabIndex = 145
        '
        'lineCol
        '
        Me.lineCol.BackColor = System.Drawing.Color.White
        Me.lineCol.ForeColor = System.Drawing.Color.White
        Me.lineCol.Location = New System.Drawing.Point(248, 113)
        Me.lineCol.Name = "lineCol"
        Me.lineCol.Size = New System.Drawing.Size(53, 31)
        Me.lineCol.TabIndex = 146
        '
        'Fenster
        '
        Me.Fenster.AutoSize = True
        Me.Fenster.Location = New System.Drawing.Point(264, 35)
        Me.Fenster.Name = "Fenster"
        Me.Fenster.Size = New System.Drawing.Size(13, 13)
        Me.Fenster.TabIndex = 147
        Me.Fenster.Text = "1"
        '
        'locationLocal
        '
        Me.locationLocal.AutoSize = True
        Me.locationLocal.Location = New System.Drawing.Point(12, 159)
        Me.locationLocal.Name = "locationLocal"
        Me.locationLocal.Size = New System.Drawing.Size(22, 13)
        Me.locationLocal.TabIndex = 148
        Me.locationLocal.Text = "C:\"
        '
        'locationServer
        '
        Me.locationServer.AutoSize = True
        Me.locationServer.Location = New System.Drawing.Point(12, 186)
        Me.locationServer.Name = "locationServer"
        Me.locationServer.Size = New System.Drawing.Size(12, 13)
        Me.locationServer.TabIndex = 149
        Me.locationServer.Text = "/"
        '
        'lang
        '
        Me.lang.AutoSize = True
        Me.lang.Location = New System.Drawing.Point(283, 35)
        Me.lang.Name = "lang"
        Me.lang.Size = New System.Drawing.Size(13, 13)
        Me.lang.TabIndex = 150
        Me.lang.Text = "0"
        '
        'HeaderTitlePre
        '
        Me.HeaderTitlePre.AutoSize = True
        Me.HeaderTitlePre.BackColor = System.Drawing.Color.Navy
        Me.HeaderTitlePre.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HeaderTitlePre.ForeColor = System.Drawing.Color.White
        Me.HeaderTitlePre.Location = New System.Drawing.Point(127, 198)
        Me.HeaderTitlePre.Name = "HeaderTitlePre"
        Me.HeaderTitlePre.Padding = New System.Windows.Forms.Padding(2, 4, 2, 4)
        Me.HeaderTitlePre.Size = New System.Drawing.Size(26, 21)
        Me.HeaderTitlePre.TabIndex = 151
        Me.HeaderTitlePre.Text = "C:\"
        '
        'dpiMeasure
        '
        Me.dpiMeasure.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.dpiMeasure.Location = New System.Drawing.Point(248, 150)
        Me.dpiMeasure.Name = "dpiMeasure"
        Me.dpiMeasure.Size = New System.Drawing.Size(100, 100)
        Me.dpiMeasure.TabIndex = 152
        Me.dpiMeasure.TabStop = False
        '
        'iconSizeMeasure
        '
        Me.iconSizeMeasure.AutoSize = True
        Me.iconSizeMeasure.Location = New System.Drawing.Point(20, 231)
        Me.iconSizeMeasure.Name = "iconSizeMeasure"
        Me.iconSizeMeasure.Size = New System.Drawing.Size(14, 13)
        Me.iconSizeMeasure.TabIndex = 153
        Me.iconSizeMeasure.Text = "#"
        '
        'Fenster_Copy
        '
        Me.Fenster_Copy.AutoSize = True
        Me.Fenster_Copy.Location = New System.Drawing.Point(302, 35)
        Me.Fenster_Copy.Name = "Fenster_Copy"
        Me.Fenster_Copy.Size = New System.Drawing.Size(13, 13)
        Me.Fenster_Copy.TabIndex = 154
        Me.Fenster_Copy.Text = "1"
        '
        'icon2_inv
        '
        Me.icon2_inv.Image = CType(resources.GetObject("icon2_inv.Image"), System.Drawing.Image)
        Me.icon2_inv.Location = New System.Drawing.Point(177, 150)
        Me.icon2_inv.Name = "icon2_inv"
        Me.icon2_inv.Size = New System.Drawing.Size(47, 40)
        Me.icon2_inv.TabIndex = 155
        Me.icon2_inv.TabStop = False
        '
        'icon0_inv
        '
        Me.icon0_inv.Image = CType(resources.GetObject("icon0_inv.Image"), System.Drawing.Image)
        Me.icon0_inv.Location = New System.Drawing.Point(71, 150)
        Me.icon0_inv.Name = "icon0_inv"
        Me.icon0_inv.Size = New System.Drawing.Size(47, 40)
        Me.icon0_inv.TabIndex = 156
        Me.icon0_inv.TabStop = False
        '
        'icon1_inv
        '
        Me.icon1_inv.Image = CType(resources.GetObject("icon1_inv.Image"), System.Drawing.Image)
        Me.icon1_inv.Location = New System.Drawing.Point(124, 150)
        Me.icon1_inv.Name = "icon1_inv"
        Me.icon1_inv.Size = New System.Drawing.Size(47, 40)
        Me.icon1_inv.TabIndex = 157
        Me.icon1_inv.TabStop = False
        '
        'isOptical
        '
        Me.isOptical.AutoSize = True
        Me.isOptical.Location = New System.Drawing.Point(51, 231)
        Me.isOptical.Name = "isOptical"
        Me.isOptical.Size = New System.Drawing.Size(13, 13)
        Me.isOptical.TabIndex = 158
        Me.isOptical.Text = "0"
        '
        'tempField
        '
        Me.tempField.Location = New System.Drawing.Point(316, 70)
        Me.tempField.Name = "tempField"
        Me.tempField.Size = New System.Drawing.Size(81, 73)
        Me.tempField.TabIndex = 159
        Me.tempField.TabStop = False
        '
        'lineMeasure
        '
        Me.lineMeasure.Location = New System.Drawing.Point(160, 199)
        Me.lineMeasure.Name = "lineMeasure"
        Me.lineMeasure.Size = New System.Drawing.Size(1, 1)
        Me.lineMeasure.TabIndex = 160
        Me.lineMeasure.TabStop = False
        '
        'darkUpload
        '
        Me.darkUpload.Image = CType(resources.GetObject("darkUpload.Image"), System.Drawing.Image)
        Me.darkUpload.Location = New System.Drawing.Point(15, 295)
        Me.darkUpload.Name = "darkUpload"
        Me.darkUpload.Size = New System.Drawing.Size(71, 49)
        Me.darkUpload.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.darkUpload.TabIndex = 161
        Me.darkUpload.TabStop = False
        '
        'darkDownload
        '
        Me.darkDownload.Image = CType(resources.GetObject("darkDownload.Image"), System.Drawing.Image)
        Me.darkDownload.Location = New System.Drawing.Point(92, 295)
        Me.darkDownload.Name = "darkDownload"
        Me.darkDownload.Size = New System.Drawing.Size(71, 49)
        Me.darkDownload.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.darkDownload.TabIndex = 162
        Me.darkDownload.TabStop = False
        '
        'darkDelete
        '
        Me.darkDelete.Image = CType(resources.GetObject("darkDelete.Image"), System.Drawing.Image)
        Me.darkDelete.Location = New System.Drawing.Point(169, 295)
        Me.darkDelete.Name = "darkDelete"
        Me.darkDelete.Size = New System.Drawing.Size(71, 49)
        Me.darkDelete.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.darkDelete.TabIndex = 163
        Me.darkDelete.TabStop = False
        '
        'Form3
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(409, 374)
        Me.Controls.Add(Me.darkDelete)
        Me.Controls.Add(Me.darkDownload)
        Me.Controls.Add(Me.darkUpload)
        Me.Controls.Add(Me.lineMeasure)
        Me.Controls.Add(Me.tempField)
        Me.Controls.Add(Me.isOptical)
        Me.Controls.Add(Me.icon1_inv)
        Me.Controls.Add(Me.icon0_inv)
        Me.Controls.Add(Me.icon2_inv)
        Me.Controls.Add(Me.Fenster_Copy)
        Me.Controls.Add(Me.iconSizeMeasure)
        Me.Controls.Add(Me.dpiMeasure)
        Me.Controls.Add(Me.HeaderTitlePre)
        Me.Controls.Add(Me.lang)
        Me.Controls.Add(Me.locationServer)
        Me.Controls.Add(Me.locationLocal)
        Me.Controls.Add(Me.Fenster)
        Me.Controls.Add(Me.lineCol)
        Me.Controls.Add(Me.Temp)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.ListBox2)
        Me.Controls.Add(Me.backCol3)
        Me.Controls.Add(Me.foreCol1)
        Me.Controls.Add(Me.backCol1)
        Me.Name = "Form3"
        Me.Text = "Res"
        CType(Me.dpiMeasure, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.icon2_inv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.icon0_inv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.icon1_inv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tempField, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lineMeasure, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.darkUpload, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.darkDownload, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.darkDelete, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents backCol3 As Panel
    Friend WithEvents foreCol1 As Panel
    Friend WithEvents backCol1 As Panel
    Friend WithEvents Temp As TextBox
    Friend WithEvents ListBox1 As ListBox
    Friend WithEvents ListBox2 As ListBox
    Friend WithEvents lineCol As Panel
    Friend WithEvents Fenster As Label
    Friend WithEvents locationLocal As Label
    Friend WithEvents locationServer As Label
    Friend WithEvents lang As Label
    Friend WithEvents HeaderTitlePre As Label
    Friend WithEvents dpiMeasure As PictureBox
    Friend WithEvents iconSizeMeasure As Label
    Friend WithEvents Fenster_Copy As Label
    Friend WithEvents icon2_inv As PictureBox
    Friend WithEvents icon0_inv As PictureBox
    Friend WithEvents icon1_inv As PictureBox
    Friend WithEvents isOptical As Label
    Friend WithEvents tempField As PictureBox
    Friend WithEvents lineMeasure As PictureBox
    Friend WithEvents darkUpload As PictureBox
    Friend WithEvents darkDownload As PictureBox
    Friend WithEvents darkDelete As PictureBox
End Class
