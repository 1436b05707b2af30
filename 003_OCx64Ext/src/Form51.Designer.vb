<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Form51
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
        Me.components = New System.ComponentModel.Container()
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader8 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader11 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader12 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader9 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader10 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader7 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ÖffnenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ÖffnenmitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.KopierenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LöschenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UmbenennenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.MD5ZeigenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SHA256ZeigenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AlleDateienMitDiesemNamenMarkierenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MD5SHA256AllerDateienZeigenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VerknüpfungAufDemDesktopErstellenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.HilfeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UmbenennenToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.BetrachtenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BearbeitenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.KopierenToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.LöschenToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.DateinameToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GrößeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TypToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ZuletztGeändertToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BeschreibungToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MD5ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SHA256ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Line1 = New System.Windows.Forms.Panel()
        Me.Line2 = New System.Windows.Forms.Panel()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.colMeasure = New System.Windows.Forms.PictureBox()
        Me.Line3 = New System.Windows.Forms.Panel()
        Me.Line4 = New System.Windows.Forms.Panel()
        Me.dekorPanelBottom = New System.Windows.Forms.Panel()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        CType(Me.colMeasure, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ListView1
        '
        Me.ListView1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader8, Me.ColumnHeader11, Me.ColumnHeader12, Me.ColumnHeader9, Me.ColumnHeader10, Me.ColumnHeader6, Me.ColumnHeader7})
        Me.ListView1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.ListView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListView1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListView1.ForeColor = System.Drawing.Color.Black
        Me.ListView1.HideSelection = False
        Me.ListView1.Location = New System.Drawing.Point(2, 12)
        Me.ListView1.MultiSelect = False
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(1095, 449)
        Me.ListView1.TabIndex = 0
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Dateiname"
        Me.ColumnHeader1.Width = 159
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Ordner"
        Me.ColumnHeader2.Width = 207
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Größe"
        Me.ColumnHeader3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader3.Width = 145
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Typ"
        Me.ColumnHeader4.Width = 139
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Zuletzt geändert"
        Me.ColumnHeader5.Width = 193
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "Beschreibung"
        Me.ColumnHeader8.Width = 0
        '
        'ColumnHeader11
        '
        Me.ColumnHeader11.DisplayIndex = 10
        Me.ColumnHeader11.Text = "MD5"
        Me.ColumnHeader11.Width = 0
        '
        'ColumnHeader12
        '
        Me.ColumnHeader12.DisplayIndex = 11
        Me.ColumnHeader12.Text = "SHA256"
        Me.ColumnHeader12.Width = 0
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.DisplayIndex = 6
        Me.ColumnHeader9.Text = ""
        Me.ColumnHeader9.Width = 0
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.DisplayIndex = 7
        Me.ColumnHeader10.Text = ""
        Me.ColumnHeader10.Width = 0
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.DisplayIndex = 8
        Me.ColumnHeader6.Text = ""
        Me.ColumnHeader6.Width = 0
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.DisplayIndex = 9
        Me.ColumnHeader7.Text = ""
        Me.ColumnHeader7.Width = 0
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ÖffnenToolStripMenuItem, Me.ÖffnenmitToolStripMenuItem, Me.ToolStripMenuItem1, Me.KopierenToolStripMenuItem, Me.LöschenToolStripMenuItem, Me.UmbenennenToolStripMenuItem, Me.ToolStripMenuItem2, Me.MD5ZeigenToolStripMenuItem, Me.SHA256ZeigenToolStripMenuItem, Me.AlleDateienMitDiesemNamenMarkierenToolStripMenuItem, Me.MD5SHA256AllerDateienZeigenToolStripMenuItem, Me.VerknüpfungAufDemDesktopErstellenToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(349, 273)
        '
        'ÖffnenToolStripMenuItem
        '
        Me.ÖffnenToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 2, 0, 2)
        Me.ÖffnenToolStripMenuItem.Name = "ÖffnenToolStripMenuItem"
        Me.ÖffnenToolStripMenuItem.Size = New System.Drawing.Size(348, 22)
        Me.ÖffnenToolStripMenuItem.Text = "Ö&ffnen"
        '
        'ÖffnenmitToolStripMenuItem
        '
        Me.ÖffnenmitToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 1, 0, 2)
        Me.ÖffnenmitToolStripMenuItem.Name = "ÖffnenmitToolStripMenuItem"
        Me.ÖffnenmitToolStripMenuItem.Size = New System.Drawing.Size(348, 22)
        Me.ÖffnenmitToolStripMenuItem.Text = "Öffnen &mit..."
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Margin = New System.Windows.Forms.Padding(0, 1, 0, 3)
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(345, 6)
        '
        'KopierenToolStripMenuItem
        '
        Me.KopierenToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 1, 0, 2)
        Me.KopierenToolStripMenuItem.Name = "KopierenToolStripMenuItem"
        Me.KopierenToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.KopierenToolStripMenuItem.ShowShortcutKeys = False
        Me.KopierenToolStripMenuItem.Size = New System.Drawing.Size(348, 22)
        Me.KopierenToolStripMenuItem.Text = "&Kopieren..."
        '
        'LöschenToolStripMenuItem
        '
        Me.LöschenToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 1, 0, 2)
        Me.LöschenToolStripMenuItem.Name = "LöschenToolStripMenuItem"
        Me.LöschenToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.Delete
        Me.LöschenToolStripMenuItem.Size = New System.Drawing.Size(348, 22)
        Me.LöschenToolStripMenuItem.Text = "&Löschen..."
        '
        'UmbenennenToolStripMenuItem
        '
        Me.UmbenennenToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 1, 0, 2)
        Me.UmbenennenToolStripMenuItem.Name = "UmbenennenToolStripMenuItem"
        Me.UmbenennenToolStripMenuItem.Size = New System.Drawing.Size(348, 22)
        Me.UmbenennenToolStripMenuItem.Text = "&Umbenennen..."
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Margin = New System.Windows.Forms.Padding(0, 1, 0, 3)
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(345, 6)
        '
        'MD5ZeigenToolStripMenuItem
        '
        Me.MD5ZeigenToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 1, 0, 2)
        Me.MD5ZeigenToolStripMenuItem.Name = "MD5ZeigenToolStripMenuItem"
        Me.MD5ZeigenToolStripMenuItem.Size = New System.Drawing.Size(348, 22)
        Me.MD5ZeigenToolStripMenuItem.Text = "MD&5 zeigen"
        '
        'SHA256ZeigenToolStripMenuItem
        '
        Me.SHA256ZeigenToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 1, 0, 2)
        Me.SHA256ZeigenToolStripMenuItem.Name = "SHA256ZeigenToolStripMenuItem"
        Me.SHA256ZeigenToolStripMenuItem.Size = New System.Drawing.Size(348, 22)
        Me.SHA256ZeigenToolStripMenuItem.Text = "SHA&256 zeigen"
        '
        'AlleDateienMitDiesemNamenMarkierenToolStripMenuItem
        '
        Me.AlleDateienMitDiesemNamenMarkierenToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 1, 0, 2)
        Me.AlleDateienMitDiesemNamenMarkierenToolStripMenuItem.Name = "AlleDateienMitDiesemNamenMarkierenToolStripMenuItem"
        Me.AlleDateienMitDiesemNamenMarkierenToolStripMenuItem.Size = New System.Drawing.Size(348, 22)
        Me.AlleDateienMitDiesemNamenMarkierenToolStripMenuItem.Text = "MD5 && SHA256 zeigen (&Dateien mit diesem &Namen)"
        '
        'MD5SHA256AllerDateienZeigenToolStripMenuItem
        '
        Me.MD5SHA256AllerDateienZeigenToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 1, 0, 2)
        Me.MD5SHA256AllerDateienZeigenToolStripMenuItem.Name = "MD5SHA256AllerDateienZeigenToolStripMenuItem"
        Me.MD5SHA256AllerDateienZeigenToolStripMenuItem.Size = New System.Drawing.Size(348, 22)
        Me.MD5SHA256AllerDateienZeigenToolStripMenuItem.Text = "MD5 && SHA25&6 zeigen (alle Dateien)"
        '
        'VerknüpfungAufDemDesktopErstellenToolStripMenuItem
        '
        Me.VerknüpfungAufDemDesktopErstellenToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.VerknüpfungAufDemDesktopErstellenToolStripMenuItem.Name = "VerknüpfungAufDemDesktopErstellenToolStripMenuItem"
        Me.VerknüpfungAufDemDesktopErstellenToolStripMenuItem.Size = New System.Drawing.Size(348, 22)
        Me.VerknüpfungAufDemDesktopErstellenToolStripMenuItem.Text = "BREITE * BREITE * BREITE * BREITE *"
        Me.VerknüpfungAufDemDesktopErstellenToolStripMenuItem.Visible = False
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem3})
        Me.MenuStrip1.Location = New System.Drawing.Point(-499, -500)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(202, 24)
        Me.MenuStrip1.TabIndex = 18
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HilfeToolStripMenuItem, Me.UmbenennenToolStripMenuItem1, Me.BetrachtenToolStripMenuItem, Me.BearbeitenToolStripMenuItem, Me.KopierenToolStripMenuItem1, Me.LöschenToolStripMenuItem1, Me.DateinameToolStripMenuItem, Me.GrößeToolStripMenuItem, Me.TypToolStripMenuItem, Me.ZuletztGeändertToolStripMenuItem, Me.BeschreibungToolStripMenuItem, Me.MD5ToolStripMenuItem, Me.SHA256ToolStripMenuItem})
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(22, 20)
        Me.ToolStripMenuItem3.Text = " "
        Me.ToolStripMenuItem3.Visible = False
        '
        'HilfeToolStripMenuItem
        '
        Me.HilfeToolStripMenuItem.Name = "HilfeToolStripMenuItem"
        Me.HilfeToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F1
        Me.HilfeToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.HilfeToolStripMenuItem.Text = "&Hilfe"
        '
        'UmbenennenToolStripMenuItem1
        '
        Me.UmbenennenToolStripMenuItem1.Name = "UmbenennenToolStripMenuItem1"
        Me.UmbenennenToolStripMenuItem1.ShortcutKeys = System.Windows.Forms.Keys.F2
        Me.UmbenennenToolStripMenuItem1.Size = New System.Drawing.Size(208, 22)
        Me.UmbenennenToolStripMenuItem1.Text = "&Umbenennen"
        '
        'BetrachtenToolStripMenuItem
        '
        Me.BetrachtenToolStripMenuItem.Name = "BetrachtenToolStripMenuItem"
        Me.BetrachtenToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F3
        Me.BetrachtenToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.BetrachtenToolStripMenuItem.Text = "Betrachten"
        '
        'BearbeitenToolStripMenuItem
        '
        Me.BearbeitenToolStripMenuItem.Name = "BearbeitenToolStripMenuItem"
        Me.BearbeitenToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F4
        Me.BearbeitenToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.BearbeitenToolStripMenuItem.Text = "Bearbeiten"
        '
        'KopierenToolStripMenuItem1
        '
        Me.KopierenToolStripMenuItem1.Name = "KopierenToolStripMenuItem1"
        Me.KopierenToolStripMenuItem1.ShortcutKeys = System.Windows.Forms.Keys.F5
        Me.KopierenToolStripMenuItem1.Size = New System.Drawing.Size(208, 22)
        Me.KopierenToolStripMenuItem1.Text = "Kopieren"
        '
        'LöschenToolStripMenuItem1
        '
        Me.LöschenToolStripMenuItem1.Name = "LöschenToolStripMenuItem1"
        Me.LöschenToolStripMenuItem1.ShortcutKeys = System.Windows.Forms.Keys.F8
        Me.LöschenToolStripMenuItem1.Size = New System.Drawing.Size(208, 22)
        Me.LöschenToolStripMenuItem1.Text = "Löschen"
        '
        'DateinameToolStripMenuItem
        '
        Me.DateinameToolStripMenuItem.Name = "DateinameToolStripMenuItem"
        Me.DateinameToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F3), System.Windows.Forms.Keys)
        Me.DateinameToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.DateinameToolStripMenuItem.Text = "Dateiname"
        '
        'GrößeToolStripMenuItem
        '
        Me.GrößeToolStripMenuItem.Name = "GrößeToolStripMenuItem"
        Me.GrößeToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F4), System.Windows.Forms.Keys)
        Me.GrößeToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.GrößeToolStripMenuItem.Text = "Größe"
        '
        'TypToolStripMenuItem
        '
        Me.TypToolStripMenuItem.Name = "TypToolStripMenuItem"
        Me.TypToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F5), System.Windows.Forms.Keys)
        Me.TypToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.TypToolStripMenuItem.Text = "Typ"
        '
        'ZuletztGeändertToolStripMenuItem
        '
        Me.ZuletztGeändertToolStripMenuItem.Name = "ZuletztGeändertToolStripMenuItem"
        Me.ZuletztGeändertToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F6), System.Windows.Forms.Keys)
        Me.ZuletztGeändertToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.ZuletztGeändertToolStripMenuItem.Text = "Zuletzt geändert"
        '
        'BeschreibungToolStripMenuItem
        '
        Me.BeschreibungToolStripMenuItem.Name = "BeschreibungToolStripMenuItem"
        Me.BeschreibungToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F7), System.Windows.Forms.Keys)
        Me.BeschreibungToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.BeschreibungToolStripMenuItem.Text = "Beschreibung"
        '
        'MD5ToolStripMenuItem
        '
        Me.MD5ToolStripMenuItem.Name = "MD5ToolStripMenuItem"
        Me.MD5ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F8), System.Windows.Forms.Keys)
        Me.MD5ToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.MD5ToolStripMenuItem.Text = "MD5"
        '
        'SHA256ToolStripMenuItem
        '
        Me.SHA256ToolStripMenuItem.Name = "SHA256ToolStripMenuItem"
        Me.SHA256ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F9), System.Windows.Forms.Keys)
        Me.SHA256ToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.SHA256ToolStripMenuItem.Text = "SHA256"
        '
        'Line1
        '
        Me.Line1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Line1.Location = New System.Drawing.Point(2, 12)
        Me.Line1.Name = "Line1"
        Me.Line1.Size = New System.Drawing.Size(1095, 1)
        Me.Line1.TabIndex = 19
        '
        'Line2
        '
        Me.Line2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Line2.Location = New System.Drawing.Point(2, 460)
        Me.Line2.Name = "Line2"
        Me.Line2.Size = New System.Drawing.Size(1095, 1)
        Me.Line2.TabIndex = 20
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'Timer2
        '
        Me.Timer2.Interval = 5000
        '
        'colMeasure
        '
        Me.colMeasure.Location = New System.Drawing.Point(-500, -500)
        Me.colMeasure.Name = "colMeasure"
        Me.colMeasure.Size = New System.Drawing.Size(295, 10)
        Me.colMeasure.TabIndex = 21
        Me.colMeasure.TabStop = False
        Me.colMeasure.Visible = False
        '
        'Line3
        '
        Me.Line3.Dock = System.Windows.Forms.DockStyle.Left
        Me.Line3.Location = New System.Drawing.Point(1, 12)
        Me.Line3.Name = "Line3"
        Me.Line3.Size = New System.Drawing.Size(1, 449)
        Me.Line3.TabIndex = 22
        '
        'Line4
        '
        Me.Line4.Dock = System.Windows.Forms.DockStyle.Right
        Me.Line4.Location = New System.Drawing.Point(1097, 12)
        Me.Line4.Name = "Line4"
        Me.Line4.Size = New System.Drawing.Size(1, 449)
        Me.Line4.TabIndex = 23
        '
        'dekorPanelBottom
        '
        Me.dekorPanelBottom.BackColor = System.Drawing.Color.DimGray
        Me.dekorPanelBottom.Location = New System.Drawing.Point(0, 0)
        Me.dekorPanelBottom.Name = "dekorPanelBottom"
        Me.dekorPanelBottom.Size = New System.Drawing.Size(100, 1)
        Me.dekorPanelBottom.TabIndex = 58
        '
        'Form51
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(249, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1099, 473)
        Me.Controls.Add(Me.dekorPanelBottom)
        Me.Controls.Add(Me.colMeasure)
        Me.Controls.Add(Me.Line2)
        Me.Controls.Add(Me.Line1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.ListView1)
        Me.Controls.Add(Me.Line3)
        Me.Controls.Add(Me.Line4)
        Me.DoubleBuffered = True
        Me.Name = "Form51"
        Me.Padding = New System.Windows.Forms.Padding(1, 12, 1, 12)
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Mehrfach vorhandene Dateien auffinden"
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        CType(Me.colMeasure, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ListView1 As ListView
    Friend WithEvents ColumnHeader1 As ColumnHeader
    Friend WithEvents ColumnHeader2 As ColumnHeader
    Friend WithEvents ColumnHeader3 As ColumnHeader
    Friend WithEvents ColumnHeader4 As ColumnHeader
    Friend WithEvents ColumnHeader5 As ColumnHeader
    Friend WithEvents ColumnHeader8 As ColumnHeader
    Friend WithEvents ColumnHeader9 As ColumnHeader
    Friend WithEvents ColumnHeader10 As ColumnHeader
    Friend WithEvents ColumnHeader6 As ColumnHeader
    Friend WithEvents ContextMenuStrip1 As ContextMenuStrip
    Friend WithEvents ÖffnenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ÖffnenmitToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As ToolStripSeparator
    Friend WithEvents KopierenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents LöschenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents UmbenennenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents ToolStripMenuItem3 As ToolStripMenuItem
    Friend WithEvents HilfeToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents KopierenToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents LöschenToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents UmbenennenToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents BetrachtenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents BearbeitenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Line1 As Panel
    Friend WithEvents Line2 As Panel
    Friend WithEvents DateinameToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents GrößeToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents TypToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ZuletztGeändertToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents BeschreibungToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Timer1 As Timer
    Friend WithEvents Timer2 As Timer
    Friend WithEvents VerknüpfungAufDemDesktopErstellenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ColumnHeader7 As ColumnHeader
    Friend WithEvents ColumnHeader11 As ColumnHeader
    Friend WithEvents ToolStripMenuItem2 As ToolStripSeparator
    Friend WithEvents MD5ZeigenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SHA256ZeigenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ColumnHeader12 As ColumnHeader
    Friend WithEvents colMeasure As PictureBox
    Friend WithEvents MD5SHA256AllerDateienZeigenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MD5ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SHA256ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Line3 As Panel
    Friend WithEvents Line4 As Panel
    Friend WithEvents dekorPanelBottom As Panel
    Friend WithEvents AlleDateienMitDiesemNamenMarkierenToolStripMenuItem As ToolStripMenuItem
End Class
