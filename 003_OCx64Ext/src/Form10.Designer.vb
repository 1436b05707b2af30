<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form10
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'Form overrides dispose to clean up the component list.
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.A001 = New System.Windows.Forms.Label()
        Me.A002 = New System.Windows.Forms.Label()
        Me.A003 = New System.Windows.Forms.Label()
        Me.A004 = New System.Windows.Forms.Label()
        Me.A005 = New System.Windows.Forms.Label()
        Me.A006 = New System.Windows.Forms.Label()
        Me.A007 = New System.Windows.Forms.Label()
        Me.A008 = New System.Windows.Forms.Label()
        Me.A009 = New System.Windows.Forms.Label()
        Me.A010 = New System.Windows.Forms.Label()
        Me.A011 = New System.Windows.Forms.Label()
        Me.A012 = New System.Windows.Forms.Label()
        Me.A013 = New System.Windows.Forms.Label()
        Me.A014 = New System.Windows.Forms.Label()
        Me.A015 = New System.Windows.Forms.Label()
        Me.A016 = New System.Windows.Forms.Label()
        Me.A017 = New System.Windows.Forms.Label()
        Me.A018 = New System.Windows.Forms.Label()
        Me.A019 = New System.Windows.Forms.Label()
        Me.A020 = New System.Windows.Forms.Label()
        Me.A021 = New System.Windows.Forms.Label()
        Me.A022 = New System.Windows.Forms.Label()
        Me.A023 = New System.Windows.Forms.Label()
        Me.A024 = New System.Windows.Forms.Label()
        Me.A025 = New System.Windows.Forms.Label()
        Me.A026 = New System.Windows.Forms.Label()
        Me.A027 = New System.Windows.Forms.Label()
        Me.A028 = New System.Windows.Forms.Label()
        Me.A029 = New System.Windows.Forms.Label()
        Me.A030 = New System.Windows.Forms.Label()
        Me.A031 = New System.Windows.Forms.Label()
        Me.A032 = New System.Windows.Forms.Label()
        Me.A033 = New System.Windows.Forms.Label()
        Me.A034 = New System.Windows.Forms.Label()
        Me.A035 = New System.Windows.Forms.Label()
        Me.A036 = New System.Windows.Forms.Label()
        Me.A037 = New System.Windows.Forms.Label()
        Me.A038 = New System.Windows.Forms.Label()
        Me.A039 = New System.Windows.Forms.Label()
        Me.A040 = New System.Windows.Forms.Label()
        Me.A041 = New System.Windows.Forms.Label()
        Me.A042 = New System.Windows.Forms.Label()
        Me.A043 = New System.Windows.Forms.Label()
        Me.A044 = New System.Windows.Forms.Label()
        Me.A045 = New System.Windows.Forms.Label()
        Me.A046 = New System.Windows.Forms.Label()
        Me.A047 = New System.Windows.Forms.Label()
        Me.A048 = New System.Windows.Forms.Label()
        Me.A049 = New System.Windows.Forms.Label()
        Me.A050 = New System.Windows.Forms.Label()
        Me.A051 = New System.Windows.Forms.Label()
        Me.A052 = New System.Windows.Forms.Label()
        Me.A053 = New System.Windows.Forms.Label()
        Me.A054 = New System.Windows.Forms.Label()
        Me.A055 = New System.Windows.Forms.Label()
        Me.A056 = New System.Windows.Forms.Label()
        Me.A057 = New System.Windows.Forms.Label()
        Me.A058 = New System.Windows.Forms.Label()
        Me.A059 = New System.Windows.Forms.Label()
        Me.A060 = New System.Windows.Forms.Label()
        Me.A061 = New System.Windows.Forms.Label()
        Me.A062 = New System.Windows.Forms.Label()
        Me.A063 = New System.Windows.Forms.Label()
        Me.A064 = New System.Windows.Forms.Label()
        Me.A065 = New System.Windows.Forms.Label()
        Me.A066 = New System.Windows.Forms.Label()
        Me.A067 = New System.Windows.Forms.Label()
        Me.A068 = New System.Windows.Forms.Label()
        Me.A069 = New System.Windows.Forms.Label()
        Me.A070 = New System.Windows.Forms.Label()
        Me.A071 = New System.Windows.Forms.Label()
        Me.A072 = New System.Windows.Forms.Label()
        Me.A073 = New System.Windows.Forms.Label()
        Me.A074 = New System.Windows.Forms.Label()
        Me.A075 = New System.Windows.Forms.Label()
        Me.A076 = New System.Windows.Forms.Label()
        Me.A077 = New System.Windows.Forms.Label()
        Me.A078 = New System.Windows.Forms.Label()
        Me.A079 = New System.Windows.Forms.Label()
        Me.A080 = New System.Windows.Forms.Label()
        Me.A081 = New System.Windows.Forms.Label()
        Me.A082 = New System.Windows.Forms.Label()
        Me.A083 = New System.Windows.Forms.Label()
        Me.A084 = New System.Windows.Forms.Label()
        Me.A085 = New System.Windows.Forms.Label()
        Me.A086 = New System.Windows.Forms.Label()
        Me.A087 = New System.Windows.Forms.Label()
        Me.A088 = New System.Windows.Forms.Label()
        Me.A089 = New System.Windows.Forms.Label()
        Me.A090 = New System.Windows.Forms.Label()
        Me.A091 = New System.Windows.Forms.Label()
        Me.A092 = New System.Windows.Forms.Label()
        Me.A093 = New System.Windows.Forms.Label()
        Me.A094 = New System.Windows.Forms.Label()
        Me.A095 = New System.Windows.Forms.Label()
        Me.A096 = New System.Windows.Forms.Label()
        Me.A097 = New System.Windows.Forms.Label()
        Me.A098 = New System.Windows.Forms.Label()
        Me.A099 = New System.Windows.Forms.Label()
        Me.A100 = New System.Windows.Forms.Label()
        Me.A101 = New System.Windows.Forms.Label()
        Me.A102 = New System.Windows.Forms.Label()
        Me.A103 = New System.Windows.Forms.Label()
        Me.A104 = New System.Windows.Forms.Label()
        Me.A105 = New System.Windows.Forms.Label()
        Me.A106 = New System.Windows.Forms.Label()
        Me.A107 = New System.Windows.Forms.Label()
        Me.A108 = New System.Windows.Forms.Label()
        Me.A109 = New System.Windows.Forms.Label()
        Me.A110 = New System.Windows.Forms.Label()
        Me.A111 = New System.Windows.Forms.Label()
        Me.A112 = New System.Windows.Forms.Label()
        Me.A113 = New System.Windows.Forms.Label()
        Me.A114 = New System.Windows.Forms.Label()
        Me.A115 = New System.Windows.Forms.Label()
        Me.A116 = New System.Windows.Forms.Label()
        Me.A117 = New System.Windows.Forms.Label()
        Me.A118 = New System.Windows.Forms.Label()
        Me.A119 = New System.Windows.Forms.Label()
        Me.A120 = New System.Windows.Forms.Label()
        Me.A121 = New System.Windows.Forms.Label()
        Me.A122 = New System.Windows.Forms.Label()
        Me.A123 = New System.Windows.Forms.Label()
        Me.A124 = New System.Windows.Forms.Label()
        Me.A125 = New System.Windows.Forms.Label()
        Me.A126 = New System.Windows.Forms.Label()
        Me.A127 = New System.Windows.Forms.Label()
        Me.A128 = New System.Windows.Forms.Label()
        Me.A129 = New System.Windows.Forms.Label()
        Me.A130 = New System.Windows.Forms.Label()
        Me.A131 = New System.Windows.Forms.Label()
        Me.A132 = New System.Windows.Forms.Label()
        Me.A133 = New System.Windows.Forms.Label()
        Me.A134 = New System.Windows.Forms.Label()
        Me.A135 = New System.Windows.Forms.Label()
        Me.A136 = New System.Windows.Forms.Label()
        Me.A137 = New System.Windows.Forms.Label()
        Me.A138 = New System.Windows.Forms.Label()
        Me.A139 = New System.Windows.Forms.Label()
        Me.A140 = New System.Windows.Forms.Label()
        Me.A141 = New System.Windows.Forms.Label()
        Me.A142 = New System.Windows.Forms.Label()
        Me.A143 = New System.Windows.Forms.Label()
        Me.A144 = New System.Windows.Forms.Label()
        Me.A145 = New System.Windows.Forms.Label()
        Me.A146 = New System.Windows.Forms.Label()
        Me.A147 = New System.Windows.Forms.Label()
        Me.A148 = New System.Windows.Forms.Label()
        Me.A149 = New System.Windows.Forms.Label()
        Me.A150 = New System.Windows.Forms.Label()
        Me.A151 = New System.Windows.Forms.Label()
        Me.A152 = New System.Windows.Forms.Label()
        Me.A153 = New System.Windows.Forms.Label()
        Me.A154 = New System.Windows.Forms.Label()
        Me.A155 = New System.Windows.Forms.Label()
        Me.A156 = New System.Windows.Forms.Label()
        Me.A157 = New System.Windows.Forms.Label()
        Me.A158 = New System.Windows.Forms.Label()
        Me.A159 = New System.Windows.Forms.Label()
        Me.A160 = New System.Windows.Forms.Label()
        Me.A161 = New System.Windows.Forms.Label()
        Me.A162 = New System.Windows.Forms.Label()
        Me.A163 = New System.Windows.Forms.Label()
        Me.A164 = New System.Windows.Forms.Label()
        Me.A165 = New System.Windows.Forms.Label()
        Me.A166 = New System.Windows.Forms.Label()
        Me.A167 = New System.Windows.Forms.Label()
        Me.A168 = New System.Windows.Forms.Label()
        Me.A169 = New System.Windows.Forms.Label()
        Me.A170 = New System.Windows.Forms.Label()
        Me.A171 = New System.Windows.Forms.Label()
        Me.A172 = New System.Windows.Forms.Label()
        Me.A173 = New System.Windows.Forms.Label()
        Me.A174 = New System.Windows.Forms.Label()
        Me.A175 = New System.Windows.Forms.Label()
        Me.A176 = New System.Windows.Forms.Label()
        Me.A177 = New System.Windows.Forms.Label()
        Me.A178 = New System.Windows.Forms.Label()
        Me.A179 = New System.Windows.Forms.Label()
        Me.A180 = New System.Windows.Forms.Label()
        Me.A181 = New System.Windows.Forms.Label()
        Me.A182 = New System.Windows.Forms.Label()
        Me.A183 = New System.Windows.Forms.Label()
        Me.A184 = New System.Windows.Forms.Label()
        Me.A185 = New System.Windows.Forms.Label()
        Me.A186 = New System.Windows.Forms.Label()
        Me.A187 = New System.Windows.Forms.Label()
        Me.A188 = New System.Windows.Forms.Label()
        Me.A189 = New System.Windows.Forms.Label()
        Me.A190 = New System.Windows.Forms.Label()
        Me.A191 = New System.Windows.Forms.Label()
        Me.A192 = New System.Windows.Forms.Label()
        Me.A193 = New System.Windows.Forms.Label()
        Me.A194 = New System.Windows.Forms.Label()
        Me.A195 = New System.Windows.Forms.Label()
        Me.A196 = New System.Windows.Forms.Label()
        Me.A197 = New System.Windows.Forms.Label()
        Me.A198 = New System.Windows.Forms.Label()
        Me.A199 = New System.Windows.Forms.Label()
        Me.A200 = New System.Windows.Forms.Label()
        Me.A201 = New System.Windows.Forms.Label()
        Me.A202 = New System.Windows.Forms.Label()
        Me.A203 = New System.Windows.Forms.Label()
        Me.A204 = New System.Windows.Forms.Label()
        Me.A205 = New System.Windows.Forms.Label()
        Me.A206 = New System.Windows.Forms.Label()
        Me.A207 = New System.Windows.Forms.Label()
        Me.A208 = New System.Windows.Forms.Label()
        Me.A209 = New System.Windows.Forms.Label()
        Me.A210 = New System.Windows.Forms.Label()
        Me.A211 = New System.Windows.Forms.Label()
        Me.A212 = New System.Windows.Forms.Label()
        Me.A213 = New System.Windows.Forms.Label()
        Me.A214 = New System.Windows.Forms.Label()
        Me.A215 = New System.Windows.Forms.Label()
        Me.A216 = New System.Windows.Forms.Label()
        Me.A217 = New System.Windows.Forms.Label()
        Me.A218 = New System.Windows.Forms.Label()
        Me.A219 = New System.Windows.Forms.Label()
        Me.A220 = New System.Windows.Forms.Label()
        Me.A221 = New System.Windows.Forms.Label()
        Me.A222 = New System.Windows.Forms.Label()
        Me.A223 = New System.Windows.Forms.Label()
        Me.A224 = New System.Windows.Forms.Label()
        Me.A225 = New System.Windows.Forms.Label()
        Me.A226 = New System.Windows.Forms.Label()
        Me.A227 = New System.Windows.Forms.Label()
        Me.A228 = New System.Windows.Forms.Label()
        Me.A229 = New System.Windows.Forms.Label()
        Me.A230 = New System.Windows.Forms.Label()
        Me.A231 = New System.Windows.Forms.Label()
        Me.A232 = New System.Windows.Forms.Label()
        Me.A233 = New System.Windows.Forms.Label()
        Me.A234 = New System.Windows.Forms.Label()
        Me.A235 = New System.Windows.Forms.Label()
        Me.A236 = New System.Windows.Forms.Label()
        Me.A237 = New System.Windows.Forms.Label()
        Me.A238 = New System.Windows.Forms.Label()
        Me.A239 = New System.Windows.Forms.Label()
        Me.A240 = New System.Windows.Forms.Label()
        Me.A241 = New System.Windows.Forms.Label()
        Me.A242 = New System.Windows.Forms.Label()
        Me.A243 = New System.Windows.Forms.Label()
        Me.A244 = New System.Windows.Forms.Label()
        Me.A245 = New System.Windows.Forms.Label()
        Me.A246 = New System.Windows.Forms.Label()
        Me.A247 = New System.Windows.Forms.Label()
        Me.A248 = New System.Windows.Forms.Label()
        Me.A249 = New System.Windows.Forms.Label()
        Me.A250 = New System.Windows.Forms.Label()
        Me.A251 = New System.Windows.Forms.Label()
        Me.A252 = New System.Windows.Forms.Label()
        Me.A253 = New System.Windows.Forms.Label()
        Me.A254 = New System.Windows.Forms.Label()
        Me.A255 = New System.Windows.Forms.Label()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.KopierenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AlsFavoritToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HiMeasure = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'A001
        '
        Me.A001.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A001.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A001.Name = "A001"
        Me.A001.Size = New System.Drawing.Size(36, 26)
        Me.A001.TabIndex = 11
        Me.A001.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A001.UseMnemonic = False
        AddHandler Me.A001.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A002
        '
        Me.A002.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A002.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A002.Name = "A002"
        Me.A002.Size = New System.Drawing.Size(36, 26)
        Me.A002.TabIndex = 12
        Me.A002.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A002.UseMnemonic = False
        AddHandler Me.A002.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A003
        '
        Me.A003.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A003.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A003.Name = "A003"
        Me.A003.Size = New System.Drawing.Size(36, 26)
        Me.A003.TabIndex = 13
        Me.A003.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A003.UseMnemonic = False
        AddHandler Me.A003.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A004
        '
        Me.A004.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A004.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A004.Name = "A004"
        Me.A004.Size = New System.Drawing.Size(36, 26)
        Me.A004.TabIndex = 14
        Me.A004.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A004.UseMnemonic = False
        AddHandler Me.A004.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A005
        '
        Me.A005.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A005.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A005.Name = "A005"
        Me.A005.Size = New System.Drawing.Size(36, 26)
        Me.A005.TabIndex = 15
        Me.A005.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A005.UseMnemonic = False
        AddHandler Me.A005.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A006
        '
        Me.A006.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A006.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A006.Name = "A006"
        Me.A006.Size = New System.Drawing.Size(36, 26)
        Me.A006.TabIndex = 16
        Me.A006.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A006.UseMnemonic = False
        AddHandler Me.A006.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A007
        '
        Me.A007.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A007.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A007.Name = "A007"
        Me.A007.Size = New System.Drawing.Size(36, 26)
        Me.A007.TabIndex = 17
        Me.A007.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A007.UseMnemonic = False
        AddHandler Me.A007.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A008
        '
        Me.A008.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A008.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A008.Name = "A008"
        Me.A008.Size = New System.Drawing.Size(36, 26)
        Me.A008.TabIndex = 18
        Me.A008.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A008.UseMnemonic = False
        AddHandler Me.A008.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A009
        '
        Me.A009.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A009.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A009.Name = "A009"
        Me.A009.Size = New System.Drawing.Size(36, 26)
        Me.A009.TabIndex = 19
        Me.A009.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A009.UseMnemonic = False
        AddHandler Me.A009.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A010
        '
        Me.A010.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A010.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A010.Name = "A010"
        Me.A010.Size = New System.Drawing.Size(36, 26)
        Me.A010.TabIndex = 20
        Me.A010.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A010.UseMnemonic = False
        AddHandler Me.A010.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A011
        '
        Me.A011.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A011.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A011.Name = "A011"
        Me.A011.Size = New System.Drawing.Size(36, 26)
        Me.A011.TabIndex = 21
        Me.A011.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A011.UseMnemonic = False
        AddHandler Me.A011.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A012
        '
        Me.A012.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A012.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A012.Name = "A012"
        Me.A012.Size = New System.Drawing.Size(36, 26)
        Me.A012.TabIndex = 22
        Me.A012.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A012.UseMnemonic = False
        AddHandler Me.A012.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A013
        '
        Me.A013.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A013.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A013.Name = "A013"
        Me.A013.Size = New System.Drawing.Size(36, 26)
        Me.A013.TabIndex = 23
        Me.A013.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A013.UseMnemonic = False
        AddHandler Me.A013.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A014
        '
        Me.A014.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A014.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A014.Name = "A014"
        Me.A014.Size = New System.Drawing.Size(36, 26)
        Me.A014.TabIndex = 24
        Me.A014.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A014.UseMnemonic = False
        AddHandler Me.A014.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A015
        '
        Me.A015.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A015.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A015.Name = "A015"
        Me.A015.Size = New System.Drawing.Size(36, 26)
        Me.A015.TabIndex = 25
        Me.A015.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A015.UseMnemonic = False
        AddHandler Me.A015.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A016
        '
        Me.A016.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A016.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A016.Name = "A016"
        Me.A016.Size = New System.Drawing.Size(36, 26)
        Me.A016.TabIndex = 26
        Me.A016.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A016.UseMnemonic = False
        AddHandler Me.A016.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A017
        '
        Me.A017.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A017.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A017.Name = "A017"
        Me.A017.Size = New System.Drawing.Size(36, 26)
        Me.A017.TabIndex = 27
        Me.A017.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A017.UseMnemonic = False
        AddHandler Me.A017.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A018
        '
        Me.A018.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A018.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A018.Name = "A018"
        Me.A018.Size = New System.Drawing.Size(36, 26)
        Me.A018.TabIndex = 28
        Me.A018.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A018.UseMnemonic = False
        AddHandler Me.A018.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A019
        '
        Me.A019.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A019.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A019.Name = "A019"
        Me.A019.Size = New System.Drawing.Size(36, 26)
        Me.A019.TabIndex = 29
        Me.A019.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A019.UseMnemonic = False
        AddHandler Me.A019.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A020
        '
        Me.A020.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A020.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A020.Name = "A020"
        Me.A020.Size = New System.Drawing.Size(36, 26)
        Me.A020.TabIndex = 30
        Me.A020.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A020.UseMnemonic = False
        AddHandler Me.A020.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A021
        '
        Me.A021.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A021.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A021.Name = "A021"
        Me.A021.Size = New System.Drawing.Size(36, 26)
        Me.A021.TabIndex = 31
        Me.A021.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A021.UseMnemonic = False
        AddHandler Me.A021.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A022
        '
        Me.A022.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A022.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A022.Name = "A022"
        Me.A022.Size = New System.Drawing.Size(36, 26)
        Me.A022.TabIndex = 32
        Me.A022.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A022.UseMnemonic = False
        AddHandler Me.A022.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A023
        '
        Me.A023.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A023.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A023.Name = "A023"
        Me.A023.Size = New System.Drawing.Size(36, 26)
        Me.A023.TabIndex = 33
        Me.A023.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A023.UseMnemonic = False
        AddHandler Me.A023.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A024
        '
        Me.A024.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A024.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A024.Name = "A024"
        Me.A024.Size = New System.Drawing.Size(36, 26)
        Me.A024.TabIndex = 34
        Me.A024.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A024.UseMnemonic = False
        AddHandler Me.A024.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A025
        '
        Me.A025.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A025.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A025.Name = "A025"
        Me.A025.Size = New System.Drawing.Size(36, 26)
        Me.A025.TabIndex = 35
        Me.A025.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A025.UseMnemonic = False
        AddHandler Me.A025.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A026
        '
        Me.A026.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A026.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A026.Name = "A026"
        Me.A026.Size = New System.Drawing.Size(36, 26)
        Me.A026.TabIndex = 36
        Me.A026.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A026.UseMnemonic = False
        AddHandler Me.A026.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A027
        '
        Me.A027.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A027.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A027.Name = "A027"
        Me.A027.Size = New System.Drawing.Size(36, 26)
        Me.A027.TabIndex = 37
        Me.A027.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A027.UseMnemonic = False
        AddHandler Me.A027.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A028
        '
        Me.A028.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A028.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A028.Name = "A028"
        Me.A028.Size = New System.Drawing.Size(36, 26)
        Me.A028.TabIndex = 38
        Me.A028.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A028.UseMnemonic = False
        AddHandler Me.A028.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A029
        '
        Me.A029.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A029.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A029.Name = "A029"
        Me.A029.Size = New System.Drawing.Size(36, 26)
        Me.A029.TabIndex = 39
        Me.A029.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A029.UseMnemonic = False
        AddHandler Me.A029.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A030
        '
        Me.A030.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A030.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A030.Name = "A030"
        Me.A030.Size = New System.Drawing.Size(36, 26)
        Me.A030.TabIndex = 40
        Me.A030.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A030.UseMnemonic = False
        AddHandler Me.A030.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A031
        '
        Me.A031.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A031.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A031.Name = "A031"
        Me.A031.Size = New System.Drawing.Size(36, 26)
        Me.A031.TabIndex = 41
        Me.A031.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A031.UseMnemonic = False
        AddHandler Me.A031.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A032
        '
        Me.A032.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A032.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A032.Name = "A032"
        Me.A032.Size = New System.Drawing.Size(36, 26)
        Me.A032.TabIndex = 42
        Me.A032.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A032.UseMnemonic = False
        AddHandler Me.A032.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A033
        '
        Me.A033.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A033.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A033.Name = "A033"
        Me.A033.Size = New System.Drawing.Size(36, 26)
        Me.A033.TabIndex = 43
        Me.A033.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A033.UseMnemonic = False
        AddHandler Me.A033.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A034
        '
        Me.A034.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A034.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A034.Name = "A034"
        Me.A034.Size = New System.Drawing.Size(36, 26)
        Me.A034.TabIndex = 44
        Me.A034.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A034.UseMnemonic = False
        AddHandler Me.A034.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A035
        '
        Me.A035.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A035.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A035.Name = "A035"
        Me.A035.Size = New System.Drawing.Size(36, 26)
        Me.A035.TabIndex = 45
        Me.A035.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A035.UseMnemonic = False
        AddHandler Me.A035.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A036
        '
        Me.A036.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A036.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A036.Name = "A036"
        Me.A036.Size = New System.Drawing.Size(36, 26)
        Me.A036.TabIndex = 46
        Me.A036.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A036.UseMnemonic = False
        AddHandler Me.A036.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A037
        '
        Me.A037.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A037.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A037.Name = "A037"
        Me.A037.Size = New System.Drawing.Size(36, 26)
        Me.A037.TabIndex = 47
        Me.A037.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A037.UseMnemonic = False
        AddHandler Me.A037.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A038
        '
        Me.A038.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A038.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A038.Name = "A038"
        Me.A038.Size = New System.Drawing.Size(36, 26)
        Me.A038.TabIndex = 48
        Me.A038.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A038.UseMnemonic = False
        AddHandler Me.A038.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A039
        '
        Me.A039.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A039.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A039.Name = "A039"
        Me.A039.Size = New System.Drawing.Size(36, 26)
        Me.A039.TabIndex = 49
        Me.A039.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A039.UseMnemonic = False
        AddHandler Me.A039.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A040
        '
        Me.A040.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A040.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A040.Name = "A040"
        Me.A040.Size = New System.Drawing.Size(36, 26)
        Me.A040.TabIndex = 50
        Me.A040.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A040.UseMnemonic = False
        AddHandler Me.A040.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A041
        '
        Me.A041.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A041.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A041.Name = "A041"
        Me.A041.Size = New System.Drawing.Size(36, 26)
        Me.A041.TabIndex = 51
        Me.A041.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A041.UseMnemonic = False
        AddHandler Me.A041.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A042
        '
        Me.A042.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A042.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A042.Name = "A042"
        Me.A042.Size = New System.Drawing.Size(36, 26)
        Me.A042.TabIndex = 52
        Me.A042.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A042.UseMnemonic = False
        AddHandler Me.A042.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A043
        '
        Me.A043.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A043.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A043.Name = "A043"
        Me.A043.Size = New System.Drawing.Size(36, 26)
        Me.A043.TabIndex = 53
        Me.A043.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A043.UseMnemonic = False
        AddHandler Me.A043.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A044
        '
        Me.A044.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A044.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A044.Name = "A044"
        Me.A044.Size = New System.Drawing.Size(36, 26)
        Me.A044.TabIndex = 54
        Me.A044.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A044.UseMnemonic = False
        AddHandler Me.A044.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A045
        '
        Me.A045.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A045.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A045.Name = "A045"
        Me.A045.Size = New System.Drawing.Size(36, 26)
        Me.A045.TabIndex = 55
        Me.A045.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A045.UseMnemonic = False
        AddHandler Me.A045.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A046
        '
        Me.A046.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A046.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A046.Name = "A046"
        Me.A046.Size = New System.Drawing.Size(36, 26)
        Me.A046.TabIndex = 56
        Me.A046.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A046.UseMnemonic = False
        AddHandler Me.A046.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A047
        '
        Me.A047.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A047.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A047.Name = "A047"
        Me.A047.Size = New System.Drawing.Size(36, 26)
        Me.A047.TabIndex = 57
        Me.A047.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A047.UseMnemonic = False
        AddHandler Me.A047.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A048
        '
        Me.A048.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A048.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A048.Name = "A048"
        Me.A048.Size = New System.Drawing.Size(36, 26)
        Me.A048.TabIndex = 58
        Me.A048.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A048.UseMnemonic = False
        AddHandler Me.A048.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A049
        '
        Me.A049.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A049.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A049.Name = "A049"
        Me.A049.Size = New System.Drawing.Size(36, 26)
        Me.A049.TabIndex = 59
        Me.A049.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A049.UseMnemonic = False
        AddHandler Me.A049.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A050
        '
        Me.A050.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A050.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A050.Name = "A050"
        Me.A050.Size = New System.Drawing.Size(36, 26)
        Me.A050.TabIndex = 60
        Me.A050.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A050.UseMnemonic = False
        AddHandler Me.A050.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A051
        '
        Me.A051.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A051.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A051.Name = "A051"
        Me.A051.Size = New System.Drawing.Size(36, 26)
        Me.A051.TabIndex = 61
        Me.A051.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A051.UseMnemonic = False
        AddHandler Me.A051.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A052
        '
        Me.A052.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A052.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A052.Name = "A052"
        Me.A052.Size = New System.Drawing.Size(36, 26)
        Me.A052.TabIndex = 62
        Me.A052.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A052.UseMnemonic = False
        AddHandler Me.A052.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A053
        '
        Me.A053.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A053.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A053.Name = "A053"
        Me.A053.Size = New System.Drawing.Size(36, 26)
        Me.A053.TabIndex = 63
        Me.A053.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A053.UseMnemonic = False
        AddHandler Me.A053.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A054
        '
        Me.A054.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A054.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A054.Name = "A054"
        Me.A054.Size = New System.Drawing.Size(36, 26)
        Me.A054.TabIndex = 64
        Me.A054.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A054.UseMnemonic = False
        AddHandler Me.A054.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A055
        '
        Me.A055.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A055.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A055.Name = "A055"
        Me.A055.Size = New System.Drawing.Size(36, 26)
        Me.A055.TabIndex = 65
        Me.A055.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A055.UseMnemonic = False
        AddHandler Me.A055.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A056
        '
        Me.A056.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A056.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A056.Name = "A056"
        Me.A056.Size = New System.Drawing.Size(36, 26)
        Me.A056.TabIndex = 66
        Me.A056.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A056.UseMnemonic = False
        AddHandler Me.A056.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A057
        '
        Me.A057.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A057.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A057.Name = "A057"
        Me.A057.Size = New System.Drawing.Size(36, 26)
        Me.A057.TabIndex = 67
        Me.A057.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A057.UseMnemonic = False
        AddHandler Me.A057.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A058
        '
        Me.A058.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A058.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A058.Name = "A058"
        Me.A058.Size = New System.Drawing.Size(36, 26)
        Me.A058.TabIndex = 68
        Me.A058.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A058.UseMnemonic = False
        AddHandler Me.A058.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A059
        '
        Me.A059.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A059.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A059.Name = "A059"
        Me.A059.Size = New System.Drawing.Size(36, 26)
        Me.A059.TabIndex = 69
        Me.A059.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A059.UseMnemonic = False
        AddHandler Me.A059.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A060
        '
        Me.A060.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A060.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A060.Name = "A060"
        Me.A060.Size = New System.Drawing.Size(36, 26)
        Me.A060.TabIndex = 70
        Me.A060.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A060.UseMnemonic = False
        AddHandler Me.A060.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A061
        '
        Me.A061.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A061.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A061.Name = "A061"
        Me.A061.Size = New System.Drawing.Size(36, 26)
        Me.A061.TabIndex = 71
        Me.A061.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A061.UseMnemonic = False
        AddHandler Me.A061.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A062
        '
        Me.A062.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A062.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A062.Name = "A062"
        Me.A062.Size = New System.Drawing.Size(36, 26)
        Me.A062.TabIndex = 72
        Me.A062.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A062.UseMnemonic = False
        AddHandler Me.A062.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A063
        '
        Me.A063.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A063.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A063.Name = "A063"
        Me.A063.Size = New System.Drawing.Size(36, 26)
        Me.A063.TabIndex = 73
        Me.A063.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A063.UseMnemonic = False
        AddHandler Me.A063.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A064
        '
        Me.A064.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A064.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A064.Name = "A064"
        Me.A064.Size = New System.Drawing.Size(36, 26)
        Me.A064.TabIndex = 74
        Me.A064.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A064.UseMnemonic = False
        AddHandler Me.A064.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A065
        '
        Me.A065.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A065.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A065.Name = "A065"
        Me.A065.Size = New System.Drawing.Size(36, 26)
        Me.A065.TabIndex = 75
        Me.A065.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A065.UseMnemonic = False
        AddHandler Me.A065.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A066
        '
        Me.A066.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A066.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A066.Name = "A066"
        Me.A066.Size = New System.Drawing.Size(36, 26)
        Me.A066.TabIndex = 76
        Me.A066.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A066.UseMnemonic = False
        AddHandler Me.A066.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A067
        '
        Me.A067.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A067.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A067.Name = "A067"
        Me.A067.Size = New System.Drawing.Size(36, 26)
        Me.A067.TabIndex = 77
        Me.A067.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A067.UseMnemonic = False
        AddHandler Me.A067.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A068
        '
        Me.A068.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A068.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A068.Name = "A068"
        Me.A068.Size = New System.Drawing.Size(36, 26)
        Me.A068.TabIndex = 78
        Me.A068.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A068.UseMnemonic = False
        AddHandler Me.A068.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A069
        '
        Me.A069.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A069.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A069.Name = "A069"
        Me.A069.Size = New System.Drawing.Size(36, 26)
        Me.A069.TabIndex = 79
        Me.A069.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A069.UseMnemonic = False
        AddHandler Me.A069.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A070
        '
        Me.A070.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A070.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A070.Name = "A070"
        Me.A070.Size = New System.Drawing.Size(36, 26)
        Me.A070.TabIndex = 80
        Me.A070.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A070.UseMnemonic = False
        AddHandler Me.A070.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A071
        '
        Me.A071.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A071.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A071.Name = "A071"
        Me.A071.Size = New System.Drawing.Size(36, 26)
        Me.A071.TabIndex = 81
        Me.A071.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A071.UseMnemonic = False
        AddHandler Me.A071.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A072
        '
        Me.A072.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A072.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A072.Name = "A072"
        Me.A072.Size = New System.Drawing.Size(36, 26)
        Me.A072.TabIndex = 82
        Me.A072.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A072.UseMnemonic = False
        AddHandler Me.A072.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A073
        '
        Me.A073.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A073.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A073.Name = "A073"
        Me.A073.Size = New System.Drawing.Size(36, 26)
        Me.A073.TabIndex = 83
        Me.A073.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A073.UseMnemonic = False
        AddHandler Me.A073.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A074
        '
        Me.A074.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A074.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A074.Name = "A074"
        Me.A074.Size = New System.Drawing.Size(36, 26)
        Me.A074.TabIndex = 84
        Me.A074.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A074.UseMnemonic = False
        AddHandler Me.A074.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A075
        '
        Me.A075.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A075.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A075.Name = "A075"
        Me.A075.Size = New System.Drawing.Size(36, 26)
        Me.A075.TabIndex = 85
        Me.A075.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A075.UseMnemonic = False
        AddHandler Me.A075.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A076
        '
        Me.A076.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A076.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A076.Name = "A076"
        Me.A076.Size = New System.Drawing.Size(36, 26)
        Me.A076.TabIndex = 86
        Me.A076.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A076.UseMnemonic = False
        AddHandler Me.A076.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A077
        '
        Me.A077.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A077.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A077.Name = "A077"
        Me.A077.Size = New System.Drawing.Size(36, 26)
        Me.A077.TabIndex = 87
        Me.A077.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A077.UseMnemonic = False
        AddHandler Me.A077.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A078
        '
        Me.A078.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A078.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A078.Name = "A078"
        Me.A078.Size = New System.Drawing.Size(36, 26)
        Me.A078.TabIndex = 88
        Me.A078.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A078.UseMnemonic = False
        AddHandler Me.A078.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A079
        '
        Me.A079.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A079.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A079.Name = "A079"
        Me.A079.Size = New System.Drawing.Size(36, 26)
        Me.A079.TabIndex = 89
        Me.A079.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A079.UseMnemonic = False
        AddHandler Me.A079.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A080
        '
        Me.A080.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A080.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A080.Name = "A080"
        Me.A080.Size = New System.Drawing.Size(36, 26)
        Me.A080.TabIndex = 90
        Me.A080.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A080.UseMnemonic = False
        AddHandler Me.A080.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A081
        '
        Me.A081.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A081.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A081.Name = "A081"
        Me.A081.Size = New System.Drawing.Size(36, 26)
        Me.A081.TabIndex = 91
        Me.A081.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A081.UseMnemonic = False
        AddHandler Me.A081.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A082
        '
        Me.A082.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A082.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A082.Name = "A082"
        Me.A082.Size = New System.Drawing.Size(36, 26)
        Me.A082.TabIndex = 92
        Me.A082.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A082.UseMnemonic = False
        AddHandler Me.A082.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A083
        '
        Me.A083.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A083.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A083.Name = "A083"
        Me.A083.Size = New System.Drawing.Size(36, 26)
        Me.A083.TabIndex = 93
        Me.A083.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A083.UseMnemonic = False
        AddHandler Me.A083.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A084
        '
        Me.A084.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A084.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A084.Name = "A084"
        Me.A084.Size = New System.Drawing.Size(36, 26)
        Me.A084.TabIndex = 94
        Me.A084.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A084.UseMnemonic = False
        AddHandler Me.A084.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A085
        '
        Me.A085.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A085.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A085.Name = "A085"
        Me.A085.Size = New System.Drawing.Size(36, 26)
        Me.A085.TabIndex = 95
        Me.A085.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A085.UseMnemonic = False
        AddHandler Me.A085.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A086
        '
        Me.A086.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A086.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A086.Name = "A086"
        Me.A086.Size = New System.Drawing.Size(36, 26)
        Me.A086.TabIndex = 96
        Me.A086.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A086.UseMnemonic = False
        AddHandler Me.A086.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A087
        '
        Me.A087.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A087.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A087.Name = "A087"
        Me.A087.Size = New System.Drawing.Size(36, 26)
        Me.A087.TabIndex = 97
        Me.A087.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A087.UseMnemonic = False
        AddHandler Me.A087.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A088
        '
        Me.A088.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A088.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A088.Name = "A088"
        Me.A088.Size = New System.Drawing.Size(36, 26)
        Me.A088.TabIndex = 98
        Me.A088.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A088.UseMnemonic = False
        AddHandler Me.A088.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A089
        '
        Me.A089.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A089.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A089.Name = "A089"
        Me.A089.Size = New System.Drawing.Size(36, 26)
        Me.A089.TabIndex = 99
        Me.A089.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A089.UseMnemonic = False
        AddHandler Me.A089.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A090
        '
        Me.A090.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A090.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A090.Name = "A090"
        Me.A090.Size = New System.Drawing.Size(36, 26)
        Me.A090.TabIndex = 100
        Me.A090.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A090.UseMnemonic = False
        AddHandler Me.A090.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A091
        '
        Me.A091.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A091.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A091.Name = "A091"
        Me.A091.Size = New System.Drawing.Size(36, 26)
        Me.A091.TabIndex = 101
        Me.A091.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A091.UseMnemonic = False
        AddHandler Me.A091.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A092
        '
        Me.A092.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A092.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A092.Name = "A092"
        Me.A092.Size = New System.Drawing.Size(36, 26)
        Me.A092.TabIndex = 102
        Me.A092.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A092.UseMnemonic = False
        AddHandler Me.A092.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A093
        '
        Me.A093.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A093.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A093.Name = "A093"
        Me.A093.Size = New System.Drawing.Size(36, 26)
        Me.A093.TabIndex = 103
        Me.A093.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A093.UseMnemonic = False
        AddHandler Me.A093.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A094
        '
        Me.A094.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A094.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A094.Name = "A094"
        Me.A094.Size = New System.Drawing.Size(36, 26)
        Me.A094.TabIndex = 104
        Me.A094.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A094.UseMnemonic = False
        AddHandler Me.A094.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A095
        '
        Me.A095.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A095.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A095.Name = "A095"
        Me.A095.Size = New System.Drawing.Size(36, 26)
        Me.A095.TabIndex = 105
        Me.A095.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A095.UseMnemonic = False
        AddHandler Me.A095.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A096
        '
        Me.A096.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A096.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A096.Name = "A096"
        Me.A096.Size = New System.Drawing.Size(36, 26)
        Me.A096.TabIndex = 106
        Me.A096.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A096.UseMnemonic = False
        AddHandler Me.A096.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A097
        '
        Me.A097.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A097.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A097.Name = "A097"
        Me.A097.Size = New System.Drawing.Size(36, 26)
        Me.A097.TabIndex = 107
        Me.A097.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A097.UseMnemonic = False
        AddHandler Me.A097.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A098
        '
        Me.A098.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A098.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A098.Name = "A098"
        Me.A098.Size = New System.Drawing.Size(36, 26)
        Me.A098.TabIndex = 108
        Me.A098.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A098.UseMnemonic = False
        AddHandler Me.A098.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A099
        '
        Me.A099.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A099.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A099.Name = "A099"
        Me.A099.Size = New System.Drawing.Size(36, 26)
        Me.A099.TabIndex = 109
        Me.A099.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A099.UseMnemonic = False
        AddHandler Me.A099.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A100
        '
        Me.A100.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A100.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A100.Name = "A100"
        Me.A100.Size = New System.Drawing.Size(36, 26)
        Me.A100.TabIndex = 110
        Me.A100.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A100.UseMnemonic = False
        AddHandler Me.A100.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A101
        '
        Me.A101.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A101.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A101.Name = "A101"
        Me.A101.Size = New System.Drawing.Size(36, 26)
        Me.A101.TabIndex = 111
        Me.A101.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A101.UseMnemonic = False
        AddHandler Me.A101.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A102
        '
        Me.A102.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A102.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A102.Name = "A102"
        Me.A102.Size = New System.Drawing.Size(36, 26)
        Me.A102.TabIndex = 112
        Me.A102.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A102.UseMnemonic = False
        AddHandler Me.A102.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A103
        '
        Me.A103.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A103.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A103.Name = "A103"
        Me.A103.Size = New System.Drawing.Size(36, 26)
        Me.A103.TabIndex = 113
        Me.A103.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A103.UseMnemonic = False
        AddHandler Me.A103.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A104
        '
        Me.A104.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A104.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A104.Name = "A104"
        Me.A104.Size = New System.Drawing.Size(36, 26)
        Me.A104.TabIndex = 114
        Me.A104.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A104.UseMnemonic = False
        AddHandler Me.A104.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A105
        '
        Me.A105.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A105.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A105.Name = "A105"
        Me.A105.Size = New System.Drawing.Size(36, 26)
        Me.A105.TabIndex = 115
        Me.A105.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A105.UseMnemonic = False
        AddHandler Me.A105.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A106
        '
        Me.A106.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A106.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A106.Name = "A106"
        Me.A106.Size = New System.Drawing.Size(36, 26)
        Me.A106.TabIndex = 116
        Me.A106.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A106.UseMnemonic = False
        AddHandler Me.A106.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A107
        '
        Me.A107.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A107.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A107.Name = "A107"
        Me.A107.Size = New System.Drawing.Size(36, 26)
        Me.A107.TabIndex = 117
        Me.A107.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A107.UseMnemonic = False
        AddHandler Me.A107.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A108
        '
        Me.A108.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A108.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A108.Name = "A108"
        Me.A108.Size = New System.Drawing.Size(36, 26)
        Me.A108.TabIndex = 118
        Me.A108.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A108.UseMnemonic = False
        AddHandler Me.A108.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A109
        '
        Me.A109.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A109.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A109.Name = "A109"
        Me.A109.Size = New System.Drawing.Size(36, 26)
        Me.A109.TabIndex = 119
        Me.A109.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A109.UseMnemonic = False
        AddHandler Me.A109.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A110
        '
        Me.A110.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A110.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A110.Name = "A110"
        Me.A110.Size = New System.Drawing.Size(36, 26)
        Me.A110.TabIndex = 120
        Me.A110.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A110.UseMnemonic = False
        AddHandler Me.A110.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A111
        '
        Me.A111.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A111.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A111.Name = "A111"
        Me.A111.Size = New System.Drawing.Size(36, 26)
        Me.A111.TabIndex = 121
        Me.A111.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A111.UseMnemonic = False
        AddHandler Me.A111.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A112
        '
        Me.A112.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A112.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A112.Name = "A112"
        Me.A112.Size = New System.Drawing.Size(36, 26)
        Me.A112.TabIndex = 122
        Me.A112.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A112.UseMnemonic = False
        AddHandler Me.A112.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A113
        '
        Me.A113.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A113.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A113.Name = "A113"
        Me.A113.Size = New System.Drawing.Size(36, 26)
        Me.A113.TabIndex = 123
        Me.A113.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A113.UseMnemonic = False
        AddHandler Me.A113.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A114
        '
        Me.A114.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A114.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A114.Name = "A114"
        Me.A114.Size = New System.Drawing.Size(36, 26)
        Me.A114.TabIndex = 124
        Me.A114.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A114.UseMnemonic = False
        AddHandler Me.A114.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A115
        '
        Me.A115.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A115.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A115.Name = "A115"
        Me.A115.Size = New System.Drawing.Size(36, 26)
        Me.A115.TabIndex = 125
        Me.A115.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A115.UseMnemonic = False
        AddHandler Me.A115.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A116
        '
        Me.A116.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A116.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A116.Name = "A116"
        Me.A116.Size = New System.Drawing.Size(36, 26)
        Me.A116.TabIndex = 126
        Me.A116.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A116.UseMnemonic = False
        AddHandler Me.A116.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A117
        '
        Me.A117.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A117.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A117.Name = "A117"
        Me.A117.Size = New System.Drawing.Size(36, 26)
        Me.A117.TabIndex = 127
        Me.A117.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A117.UseMnemonic = False
        AddHandler Me.A117.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A118
        '
        Me.A118.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A118.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A118.Name = "A118"
        Me.A118.Size = New System.Drawing.Size(36, 26)
        Me.A118.TabIndex = 128
        Me.A118.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A118.UseMnemonic = False
        AddHandler Me.A118.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A119
        '
        Me.A119.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A119.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A119.Name = "A119"
        Me.A119.Size = New System.Drawing.Size(36, 26)
        Me.A119.TabIndex = 129
        Me.A119.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A119.UseMnemonic = False
        AddHandler Me.A119.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A120
        '
        Me.A120.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A120.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A120.Name = "A120"
        Me.A120.Size = New System.Drawing.Size(36, 26)
        Me.A120.TabIndex = 130
        Me.A120.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A120.UseMnemonic = False
        AddHandler Me.A120.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A121
        '
        Me.A121.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A121.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A121.Name = "A121"
        Me.A121.Size = New System.Drawing.Size(36, 26)
        Me.A121.TabIndex = 131
        Me.A121.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A121.UseMnemonic = False
        AddHandler Me.A121.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A122
        '
        Me.A122.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A122.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A122.Name = "A122"
        Me.A122.Size = New System.Drawing.Size(36, 26)
        Me.A122.TabIndex = 132
        Me.A122.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A122.UseMnemonic = False
        AddHandler Me.A122.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A123
        '
        Me.A123.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A123.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A123.Name = "A123"
        Me.A123.Size = New System.Drawing.Size(36, 26)
        Me.A123.TabIndex = 133
        Me.A123.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A123.UseMnemonic = False
        AddHandler Me.A123.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A124
        '
        Me.A124.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A124.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A124.Name = "A124"
        Me.A124.Size = New System.Drawing.Size(36, 26)
        Me.A124.TabIndex = 134
        Me.A124.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A124.UseMnemonic = False
        AddHandler Me.A124.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A125
        '
        Me.A125.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A125.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A125.Name = "A125"
        Me.A125.Size = New System.Drawing.Size(36, 26)
        Me.A125.TabIndex = 135
        Me.A125.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A125.UseMnemonic = False
        AddHandler Me.A125.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A126
        '
        Me.A126.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A126.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A126.Name = "A126"
        Me.A126.Size = New System.Drawing.Size(36, 26)
        Me.A126.TabIndex = 136
        Me.A126.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A126.UseMnemonic = False
        AddHandler Me.A126.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A127
        '
        Me.A127.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A127.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A127.Name = "A127"
        Me.A127.Size = New System.Drawing.Size(36, 26)
        Me.A127.TabIndex = 137
        Me.A127.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A127.UseMnemonic = False
        AddHandler Me.A127.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A128
        '
        Me.A128.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A128.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A128.Name = "A128"
        Me.A128.Size = New System.Drawing.Size(36, 26)
        Me.A128.TabIndex = 138
        Me.A128.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A128.UseMnemonic = False
        AddHandler Me.A128.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A129
        '
        Me.A129.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A129.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A129.Name = "A129"
        Me.A129.Size = New System.Drawing.Size(36, 26)
        Me.A129.TabIndex = 139
        Me.A129.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A129.UseMnemonic = False
        AddHandler Me.A129.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A130
        '
        Me.A130.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A130.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A130.Name = "A130"
        Me.A130.Size = New System.Drawing.Size(36, 26)
        Me.A130.TabIndex = 140
        Me.A130.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A130.UseMnemonic = False
        AddHandler Me.A130.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A131
        '
        Me.A131.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A131.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A131.Name = "A131"
        Me.A131.Size = New System.Drawing.Size(36, 26)
        Me.A131.TabIndex = 141
        Me.A131.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A131.UseMnemonic = False
        AddHandler Me.A131.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A132
        '
        Me.A132.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A132.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A132.Name = "A132"
        Me.A132.Size = New System.Drawing.Size(36, 26)
        Me.A132.TabIndex = 142
        Me.A132.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A132.UseMnemonic = False
        AddHandler Me.A132.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A133
        '
        Me.A133.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A133.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A133.Name = "A133"
        Me.A133.Size = New System.Drawing.Size(36, 26)
        Me.A133.TabIndex = 143
        Me.A133.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A133.UseMnemonic = False
        AddHandler Me.A133.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A134
        '
        Me.A134.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A134.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A134.Name = "A134"
        Me.A134.Size = New System.Drawing.Size(36, 26)
        Me.A134.TabIndex = 144
        Me.A134.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A134.UseMnemonic = False
        AddHandler Me.A134.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A135
        '
        Me.A135.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A135.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A135.Name = "A135"
        Me.A135.Size = New System.Drawing.Size(36, 26)
        Me.A135.TabIndex = 145
        Me.A135.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A135.UseMnemonic = False
        AddHandler Me.A135.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A136
        '
        Me.A136.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A136.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A136.Name = "A136"
        Me.A136.Size = New System.Drawing.Size(36, 26)
        Me.A136.TabIndex = 146
        Me.A136.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A136.UseMnemonic = False
        AddHandler Me.A136.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A137
        '
        Me.A137.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A137.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A137.Name = "A137"
        Me.A137.Size = New System.Drawing.Size(36, 26)
        Me.A137.TabIndex = 147
        Me.A137.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A137.UseMnemonic = False
        AddHandler Me.A137.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A138
        '
        Me.A138.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A138.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A138.Name = "A138"
        Me.A138.Size = New System.Drawing.Size(36, 26)
        Me.A138.TabIndex = 148
        Me.A138.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A138.UseMnemonic = False
        AddHandler Me.A138.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A139
        '
        Me.A139.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A139.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A139.Name = "A139"
        Me.A139.Size = New System.Drawing.Size(36, 26)
        Me.A139.TabIndex = 149
        Me.A139.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A139.UseMnemonic = False
        AddHandler Me.A139.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A140
        '
        Me.A140.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A140.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A140.Name = "A140"
        Me.A140.Size = New System.Drawing.Size(36, 26)
        Me.A140.TabIndex = 150
        Me.A140.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A140.UseMnemonic = False
        AddHandler Me.A140.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A141
        '
        Me.A141.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A141.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A141.Name = "A141"
        Me.A141.Size = New System.Drawing.Size(36, 26)
        Me.A141.TabIndex = 151
        Me.A141.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A141.UseMnemonic = False
        AddHandler Me.A141.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A142
        '
        Me.A142.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A142.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A142.Name = "A142"
        Me.A142.Size = New System.Drawing.Size(36, 26)
        Me.A142.TabIndex = 152
        Me.A142.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A142.UseMnemonic = False
        AddHandler Me.A142.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A143
        '
        Me.A143.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A143.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A143.Name = "A143"
        Me.A143.Size = New System.Drawing.Size(36, 26)
        Me.A143.TabIndex = 153
        Me.A143.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A143.UseMnemonic = False
        AddHandler Me.A143.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A144
        '
        Me.A144.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A144.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A144.Name = "A144"
        Me.A144.Size = New System.Drawing.Size(36, 26)
        Me.A144.TabIndex = 154
        Me.A144.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A144.UseMnemonic = False
        AddHandler Me.A144.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A145
        '
        Me.A145.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A145.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A145.Name = "A145"
        Me.A145.Size = New System.Drawing.Size(36, 26)
        Me.A145.TabIndex = 155
        Me.A145.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A145.UseMnemonic = False
        AddHandler Me.A145.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A146
        '
        Me.A146.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A146.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A146.Name = "A146"
        Me.A146.Size = New System.Drawing.Size(36, 26)
        Me.A146.TabIndex = 156
        Me.A146.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A146.UseMnemonic = False
        AddHandler Me.A146.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A147
        '
        Me.A147.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A147.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A147.Name = "A147"
        Me.A147.Size = New System.Drawing.Size(36, 26)
        Me.A147.TabIndex = 157
        Me.A147.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A147.UseMnemonic = False
        AddHandler Me.A147.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A148
        '
        Me.A148.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A148.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A148.Name = "A148"
        Me.A148.Size = New System.Drawing.Size(36, 26)
        Me.A148.TabIndex = 158
        Me.A148.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A148.UseMnemonic = False
        AddHandler Me.A148.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A149
        '
        Me.A149.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A149.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A149.Name = "A149"
        Me.A149.Size = New System.Drawing.Size(36, 26)
        Me.A149.TabIndex = 159
        Me.A149.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A149.UseMnemonic = False
        AddHandler Me.A149.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A150
        '
        Me.A150.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A150.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A150.Name = "A150"
        Me.A150.Size = New System.Drawing.Size(36, 26)
        Me.A150.TabIndex = 160
        Me.A150.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A150.UseMnemonic = False
        AddHandler Me.A150.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A151
        '
        Me.A151.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A151.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A151.Name = "A151"
        Me.A151.Size = New System.Drawing.Size(36, 26)
        Me.A151.TabIndex = 161
        Me.A151.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A151.UseMnemonic = False
        AddHandler Me.A151.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A152
        '
        Me.A152.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A152.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A152.Name = "A152"
        Me.A152.Size = New System.Drawing.Size(36, 26)
        Me.A152.TabIndex = 162
        Me.A152.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A152.UseMnemonic = False
        AddHandler Me.A152.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A153
        '
        Me.A153.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A153.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A153.Name = "A153"
        Me.A153.Size = New System.Drawing.Size(36, 26)
        Me.A153.TabIndex = 163
        Me.A153.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A153.UseMnemonic = False
        AddHandler Me.A153.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A154
        '
        Me.A154.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A154.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A154.Name = "A154"
        Me.A154.Size = New System.Drawing.Size(36, 26)
        Me.A154.TabIndex = 164
        Me.A154.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A154.UseMnemonic = False
        AddHandler Me.A154.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A155
        '
        Me.A155.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A155.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A155.Name = "A155"
        Me.A155.Size = New System.Drawing.Size(36, 26)
        Me.A155.TabIndex = 165
        Me.A155.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A155.UseMnemonic = False
        AddHandler Me.A155.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A156
        '
        Me.A156.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A156.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A156.Name = "A156"
        Me.A156.Size = New System.Drawing.Size(36, 26)
        Me.A156.TabIndex = 166
        Me.A156.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A156.UseMnemonic = False
        AddHandler Me.A156.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A157
        '
        Me.A157.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A157.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A157.Name = "A157"
        Me.A157.Size = New System.Drawing.Size(36, 26)
        Me.A157.TabIndex = 167
        Me.A157.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A157.UseMnemonic = False
        AddHandler Me.A157.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A158
        '
        Me.A158.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A158.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A158.Name = "A158"
        Me.A158.Size = New System.Drawing.Size(36, 26)
        Me.A158.TabIndex = 168
        Me.A158.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A158.UseMnemonic = False
        AddHandler Me.A158.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A159
        '
        Me.A159.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A159.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A159.Name = "A159"
        Me.A159.Size = New System.Drawing.Size(36, 26)
        Me.A159.TabIndex = 169
        Me.A159.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A159.UseMnemonic = False
        AddHandler Me.A159.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A160
        '
        Me.A160.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A160.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A160.Name = "A160"
        Me.A160.Size = New System.Drawing.Size(36, 26)
        Me.A160.TabIndex = 170
        Me.A160.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A160.UseMnemonic = False
        AddHandler Me.A160.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A161
        '
        Me.A161.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A161.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A161.Name = "A161"
        Me.A161.Size = New System.Drawing.Size(36, 26)
        Me.A161.TabIndex = 171
        Me.A161.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A161.UseMnemonic = False
        AddHandler Me.A161.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A162
        '
        Me.A162.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A162.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A162.Name = "A162"
        Me.A162.Size = New System.Drawing.Size(36, 26)
        Me.A162.TabIndex = 172
        Me.A162.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A162.UseMnemonic = False
        AddHandler Me.A162.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A163
        '
        Me.A163.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A163.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A163.Name = "A163"
        Me.A163.Size = New System.Drawing.Size(36, 26)
        Me.A163.TabIndex = 173
        Me.A163.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A163.UseMnemonic = False
        AddHandler Me.A163.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A164
        '
        Me.A164.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A164.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A164.Name = "A164"
        Me.A164.Size = New System.Drawing.Size(36, 26)
        Me.A164.TabIndex = 174
        Me.A164.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A164.UseMnemonic = False
        AddHandler Me.A164.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A165
        '
        Me.A165.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A165.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A165.Name = "A165"
        Me.A165.Size = New System.Drawing.Size(36, 26)
        Me.A165.TabIndex = 175
        Me.A165.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A165.UseMnemonic = False
        AddHandler Me.A165.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A166
        '
        Me.A166.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A166.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A166.Name = "A166"
        Me.A166.Size = New System.Drawing.Size(36, 26)
        Me.A166.TabIndex = 176
        Me.A166.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A166.UseMnemonic = False
        AddHandler Me.A166.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A167
        '
        Me.A167.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A167.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A167.Name = "A167"
        Me.A167.Size = New System.Drawing.Size(36, 26)
        Me.A167.TabIndex = 177
        Me.A167.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A167.UseMnemonic = False
        AddHandler Me.A167.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A168
        '
        Me.A168.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A168.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A168.Name = "A168"
        Me.A168.Size = New System.Drawing.Size(36, 26)
        Me.A168.TabIndex = 178
        Me.A168.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A168.UseMnemonic = False
        AddHandler Me.A168.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A169
        '
        Me.A169.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A169.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A169.Name = "A169"
        Me.A169.Size = New System.Drawing.Size(36, 26)
        Me.A169.TabIndex = 179
        Me.A169.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A169.UseMnemonic = False
        AddHandler Me.A169.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A170
        '
        Me.A170.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A170.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A170.Name = "A170"
        Me.A170.Size = New System.Drawing.Size(36, 26)
        Me.A170.TabIndex = 180
        Me.A170.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A170.UseMnemonic = False
        AddHandler Me.A170.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A171
        '
        Me.A171.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A171.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A171.Name = "A171"
        Me.A171.Size = New System.Drawing.Size(36, 26)
        Me.A171.TabIndex = 181
        Me.A171.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A171.UseMnemonic = False
        AddHandler Me.A171.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A172
        '
        Me.A172.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A172.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A172.Name = "A172"
        Me.A172.Size = New System.Drawing.Size(36, 26)
        Me.A172.TabIndex = 182
        Me.A172.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A172.UseMnemonic = False
        AddHandler Me.A172.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A173
        '
        Me.A173.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A173.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A173.Name = "A173"
        Me.A173.Size = New System.Drawing.Size(36, 26)
        Me.A173.TabIndex = 183
        Me.A173.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A173.UseMnemonic = False
        AddHandler Me.A173.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A174
        '
        Me.A174.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A174.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A174.Name = "A174"
        Me.A174.Size = New System.Drawing.Size(36, 26)
        Me.A174.TabIndex = 184
        Me.A174.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A174.UseMnemonic = False
        AddHandler Me.A174.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A175
        '
        Me.A175.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A175.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A175.Name = "A175"
        Me.A175.Size = New System.Drawing.Size(36, 26)
        Me.A175.TabIndex = 185
        Me.A175.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A175.UseMnemonic = False
        AddHandler Me.A175.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A176
        '
        Me.A176.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A176.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A176.Name = "A176"
        Me.A176.Size = New System.Drawing.Size(36, 26)
        Me.A176.TabIndex = 186
        Me.A176.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A176.UseMnemonic = False
        AddHandler Me.A176.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A177
        '
        Me.A177.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A177.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A177.Name = "A177"
        Me.A177.Size = New System.Drawing.Size(36, 26)
        Me.A177.TabIndex = 187
        Me.A177.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A177.UseMnemonic = False
        AddHandler Me.A177.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A178
        '
        Me.A178.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A178.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A178.Name = "A178"
        Me.A178.Size = New System.Drawing.Size(36, 26)
        Me.A178.TabIndex = 188
        Me.A178.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A178.UseMnemonic = False
        AddHandler Me.A178.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A179
        '
        Me.A179.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A179.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A179.Name = "A179"
        Me.A179.Size = New System.Drawing.Size(36, 26)
        Me.A179.TabIndex = 189
        Me.A179.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A179.UseMnemonic = False
        AddHandler Me.A179.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A180
        '
        Me.A180.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A180.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A180.Name = "A180"
        Me.A180.Size = New System.Drawing.Size(36, 26)
        Me.A180.TabIndex = 190
        Me.A180.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A180.UseMnemonic = False
        AddHandler Me.A180.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A181
        '
        Me.A181.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A181.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A181.Name = "A181"
        Me.A181.Size = New System.Drawing.Size(36, 26)
        Me.A181.TabIndex = 191
        Me.A181.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A181.UseMnemonic = False
        AddHandler Me.A181.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A182
        '
        Me.A182.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A182.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A182.Name = "A182"
        Me.A182.Size = New System.Drawing.Size(36, 26)
        Me.A182.TabIndex = 192
        Me.A182.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A182.UseMnemonic = False
        AddHandler Me.A182.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A183
        '
        Me.A183.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A183.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A183.Name = "A183"
        Me.A183.Size = New System.Drawing.Size(36, 26)
        Me.A183.TabIndex = 193
        Me.A183.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A183.UseMnemonic = False
        AddHandler Me.A183.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A184
        '
        Me.A184.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A184.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A184.Name = "A184"
        Me.A184.Size = New System.Drawing.Size(36, 26)
        Me.A184.TabIndex = 194
        Me.A184.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A184.UseMnemonic = False
        AddHandler Me.A184.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A185
        '
        Me.A185.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A185.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A185.Name = "A185"
        Me.A185.Size = New System.Drawing.Size(36, 26)
        Me.A185.TabIndex = 195
        Me.A185.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A185.UseMnemonic = False
        AddHandler Me.A185.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A186
        '
        Me.A186.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A186.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A186.Name = "A186"
        Me.A186.Size = New System.Drawing.Size(36, 26)
        Me.A186.TabIndex = 196
        Me.A186.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A186.UseMnemonic = False
        AddHandler Me.A186.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A187
        '
        Me.A187.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A187.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A187.Name = "A187"
        Me.A187.Size = New System.Drawing.Size(36, 26)
        Me.A187.TabIndex = 197
        Me.A187.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A187.UseMnemonic = False
        AddHandler Me.A187.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A188
        '
        Me.A188.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A188.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A188.Name = "A188"
        Me.A188.Size = New System.Drawing.Size(36, 26)
        Me.A188.TabIndex = 198
        Me.A188.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A188.UseMnemonic = False
        AddHandler Me.A188.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A189
        '
        Me.A189.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A189.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A189.Name = "A189"
        Me.A189.Size = New System.Drawing.Size(36, 26)
        Me.A189.TabIndex = 199
        Me.A189.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A189.UseMnemonic = False
        AddHandler Me.A189.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A190
        '
        Me.A190.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A190.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A190.Name = "A190"
        Me.A190.Size = New System.Drawing.Size(36, 26)
        Me.A190.TabIndex = 200
        Me.A190.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A190.UseMnemonic = False
        AddHandler Me.A190.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A191
        '
        Me.A191.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A191.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A191.Name = "A191"
        Me.A191.Size = New System.Drawing.Size(36, 26)
        Me.A191.TabIndex = 201
        Me.A191.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A191.UseMnemonic = False
        AddHandler Me.A191.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A192
        '
        Me.A192.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A192.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A192.Name = "A192"
        Me.A192.Size = New System.Drawing.Size(36, 26)
        Me.A192.TabIndex = 202
        Me.A192.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A192.UseMnemonic = False
        AddHandler Me.A192.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A193
        '
        Me.A193.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A193.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A193.Name = "A193"
        Me.A193.Size = New System.Drawing.Size(36, 26)
        Me.A193.TabIndex = 203
        Me.A193.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A193.UseMnemonic = False
        AddHandler Me.A193.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A194
        '
        Me.A194.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A194.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A194.Name = "A194"
        Me.A194.Size = New System.Drawing.Size(36, 26)
        Me.A194.TabIndex = 204
        Me.A194.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A194.UseMnemonic = False
        AddHandler Me.A194.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A195
        '
        Me.A195.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A195.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A195.Name = "A195"
        Me.A195.Size = New System.Drawing.Size(36, 26)
        Me.A195.TabIndex = 205
        Me.A195.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A195.UseMnemonic = False
        AddHandler Me.A195.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A196
        '
        Me.A196.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A196.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A196.Name = "A196"
        Me.A196.Size = New System.Drawing.Size(36, 26)
        Me.A196.TabIndex = 206
        Me.A196.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A196.UseMnemonic = False
        AddHandler Me.A196.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A197
        '
        Me.A197.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A197.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A197.Name = "A197"
        Me.A197.Size = New System.Drawing.Size(36, 26)
        Me.A197.TabIndex = 207
        Me.A197.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A197.UseMnemonic = False
        AddHandler Me.A197.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A198
        '
        Me.A198.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A198.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A198.Name = "A198"
        Me.A198.Size = New System.Drawing.Size(36, 26)
        Me.A198.TabIndex = 208
        Me.A198.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A198.UseMnemonic = False
        AddHandler Me.A198.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A199
        '
        Me.A199.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A199.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A199.Name = "A199"
        Me.A199.Size = New System.Drawing.Size(36, 26)
        Me.A199.TabIndex = 209
        Me.A199.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A199.UseMnemonic = False
        AddHandler Me.A199.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A200
        '
        Me.A200.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A200.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A200.Name = "A200"
        Me.A200.Size = New System.Drawing.Size(36, 26)
        Me.A200.TabIndex = 210
        Me.A200.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A200.UseMnemonic = False
        AddHandler Me.A200.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A201
        '
        Me.A201.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A201.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A201.Name = "A201"
        Me.A201.Size = New System.Drawing.Size(36, 26)
        Me.A201.TabIndex = 211
        Me.A201.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A201.UseMnemonic = False
        AddHandler Me.A201.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A202
        '
        Me.A202.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A202.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A202.Name = "A202"
        Me.A202.Size = New System.Drawing.Size(36, 26)
        Me.A202.TabIndex = 212
        Me.A202.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A202.UseMnemonic = False
        AddHandler Me.A202.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A203
        '
        Me.A203.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A203.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A203.Name = "A203"
        Me.A203.Size = New System.Drawing.Size(36, 26)
        Me.A203.TabIndex = 213
        Me.A203.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A203.UseMnemonic = False
        AddHandler Me.A203.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A204
        '
        Me.A204.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A204.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A204.Name = "A204"
        Me.A204.Size = New System.Drawing.Size(36, 26)
        Me.A204.TabIndex = 214
        Me.A204.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A204.UseMnemonic = False
        AddHandler Me.A204.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A205
        '
        Me.A205.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A205.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A205.Name = "A205"
        Me.A205.Size = New System.Drawing.Size(36, 26)
        Me.A205.TabIndex = 215
        Me.A205.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A205.UseMnemonic = False
        AddHandler Me.A205.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A206
        '
        Me.A206.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A206.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A206.Name = "A206"
        Me.A206.Size = New System.Drawing.Size(36, 26)
        Me.A206.TabIndex = 216
        Me.A206.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A206.UseMnemonic = False
        AddHandler Me.A206.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A207
        '
        Me.A207.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A207.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A207.Name = "A207"
        Me.A207.Size = New System.Drawing.Size(36, 26)
        Me.A207.TabIndex = 217
        Me.A207.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A207.UseMnemonic = False
        AddHandler Me.A207.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A208
        '
        Me.A208.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A208.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A208.Name = "A208"
        Me.A208.Size = New System.Drawing.Size(36, 26)
        Me.A208.TabIndex = 218
        Me.A208.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A208.UseMnemonic = False
        AddHandler Me.A208.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A209
        '
        Me.A209.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A209.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A209.Name = "A209"
        Me.A209.Size = New System.Drawing.Size(36, 26)
        Me.A209.TabIndex = 219
        Me.A209.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A209.UseMnemonic = False
        AddHandler Me.A209.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A210
        '
        Me.A210.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A210.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A210.Name = "A210"
        Me.A210.Size = New System.Drawing.Size(36, 26)
        Me.A210.TabIndex = 220
        Me.A210.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A210.UseMnemonic = False
        AddHandler Me.A210.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A211
        '
        Me.A211.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A211.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A211.Name = "A211"
        Me.A211.Size = New System.Drawing.Size(36, 26)
        Me.A211.TabIndex = 221
        Me.A211.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A211.UseMnemonic = False
        AddHandler Me.A211.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A212
        '
        Me.A212.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A212.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A212.Name = "A212"
        Me.A212.Size = New System.Drawing.Size(36, 26)
        Me.A212.TabIndex = 222
        Me.A212.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A212.UseMnemonic = False
        AddHandler Me.A212.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A213
        '
        Me.A213.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A213.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A213.Name = "A213"
        Me.A213.Size = New System.Drawing.Size(36, 26)
        Me.A213.TabIndex = 223
        Me.A213.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A213.UseMnemonic = False
        AddHandler Me.A213.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A214
        '
        Me.A214.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A214.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A214.Name = "A214"
        Me.A214.Size = New System.Drawing.Size(36, 26)
        Me.A214.TabIndex = 224
        Me.A214.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A214.UseMnemonic = False
        AddHandler Me.A214.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A215
        '
        Me.A215.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A215.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A215.Name = "A215"
        Me.A215.Size = New System.Drawing.Size(36, 26)
        Me.A215.TabIndex = 225
        Me.A215.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A215.UseMnemonic = False
        AddHandler Me.A215.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A216
        '
        Me.A216.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A216.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A216.Name = "A216"
        Me.A216.Size = New System.Drawing.Size(36, 26)
        Me.A216.TabIndex = 226
        Me.A216.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A216.UseMnemonic = False
        AddHandler Me.A216.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A217
        '
        Me.A217.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A217.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A217.Name = "A217"
        Me.A217.Size = New System.Drawing.Size(36, 26)
        Me.A217.TabIndex = 227
        Me.A217.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A217.UseMnemonic = False
        AddHandler Me.A217.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A218
        '
        Me.A218.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A218.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A218.Name = "A218"
        Me.A218.Size = New System.Drawing.Size(36, 26)
        Me.A218.TabIndex = 228
        Me.A218.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A218.UseMnemonic = False
        AddHandler Me.A218.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A219
        '
        Me.A219.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A219.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A219.Name = "A219"
        Me.A219.Size = New System.Drawing.Size(36, 26)
        Me.A219.TabIndex = 229
        Me.A219.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A219.UseMnemonic = False
        AddHandler Me.A219.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A220
        '
        Me.A220.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A220.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A220.Name = "A220"
        Me.A220.Size = New System.Drawing.Size(36, 26)
        Me.A220.TabIndex = 230
        Me.A220.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A220.UseMnemonic = False
        AddHandler Me.A220.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A221
        '
        Me.A221.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A221.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A221.Name = "A221"
        Me.A221.Size = New System.Drawing.Size(36, 26)
        Me.A221.TabIndex = 231
        Me.A221.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A221.UseMnemonic = False
        AddHandler Me.A221.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A222
        '
        Me.A222.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A222.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A222.Name = "A222"
        Me.A222.Size = New System.Drawing.Size(36, 26)
        Me.A222.TabIndex = 232
        Me.A222.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A222.UseMnemonic = False
        AddHandler Me.A222.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A223
        '
        Me.A223.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A223.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A223.Name = "A223"
        Me.A223.Size = New System.Drawing.Size(36, 26)
        Me.A223.TabIndex = 233
        Me.A223.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A223.UseMnemonic = False
        AddHandler Me.A223.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A224
        '
        Me.A224.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A224.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A224.Name = "A224"
        Me.A224.Size = New System.Drawing.Size(36, 26)
        Me.A224.TabIndex = 234
        Me.A224.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A224.UseMnemonic = False
        AddHandler Me.A224.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A225
        '
        Me.A225.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A225.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A225.Name = "A225"
        Me.A225.Size = New System.Drawing.Size(36, 26)
        Me.A225.TabIndex = 235
        Me.A225.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A225.UseMnemonic = False
        AddHandler Me.A225.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A226
        '
        Me.A226.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A226.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A226.Name = "A226"
        Me.A226.Size = New System.Drawing.Size(36, 26)
        Me.A226.TabIndex = 236
        Me.A226.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A226.UseMnemonic = False
        AddHandler Me.A226.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A227
        '
        Me.A227.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A227.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A227.Name = "A227"
        Me.A227.Size = New System.Drawing.Size(36, 26)
        Me.A227.TabIndex = 237
        Me.A227.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A227.UseMnemonic = False
        AddHandler Me.A227.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A228
        '
        Me.A228.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A228.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A228.Name = "A228"
        Me.A228.Size = New System.Drawing.Size(36, 26)
        Me.A228.TabIndex = 238
        Me.A228.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A228.UseMnemonic = False
        AddHandler Me.A228.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A229
        '
        Me.A229.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A229.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A229.Name = "A229"
        Me.A229.Size = New System.Drawing.Size(36, 26)
        Me.A229.TabIndex = 239
        Me.A229.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A229.UseMnemonic = False
        AddHandler Me.A229.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A230
        '
        Me.A230.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A230.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A230.Name = "A230"
        Me.A230.Size = New System.Drawing.Size(36, 26)
        Me.A230.TabIndex = 240
        Me.A230.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A230.UseMnemonic = False
        AddHandler Me.A230.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A231
        '
        Me.A231.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A231.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A231.Name = "A231"
        Me.A231.Size = New System.Drawing.Size(36, 26)
        Me.A231.TabIndex = 241
        Me.A231.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A231.UseMnemonic = False
        AddHandler Me.A231.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A232
        '
        Me.A232.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A232.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A232.Name = "A232"
        Me.A232.Size = New System.Drawing.Size(36, 26)
        Me.A232.TabIndex = 242
        Me.A232.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A232.UseMnemonic = False
        AddHandler Me.A232.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A233
        '
        Me.A233.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A233.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A233.Name = "A233"
        Me.A233.Size = New System.Drawing.Size(36, 26)
        Me.A233.TabIndex = 243
        Me.A233.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A233.UseMnemonic = False
        AddHandler Me.A233.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A234
        '
        Me.A234.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A234.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A234.Name = "A234"
        Me.A234.Size = New System.Drawing.Size(36, 26)
        Me.A234.TabIndex = 244
        Me.A234.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A234.UseMnemonic = False
        AddHandler Me.A234.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A235
        '
        Me.A235.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A235.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A235.Name = "A235"
        Me.A235.Size = New System.Drawing.Size(36, 26)
        Me.A235.TabIndex = 245
        Me.A235.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A235.UseMnemonic = False
        AddHandler Me.A235.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A236
        '
        Me.A236.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A236.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A236.Name = "A236"
        Me.A236.Size = New System.Drawing.Size(36, 26)
        Me.A236.TabIndex = 246
        Me.A236.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A236.UseMnemonic = False
        AddHandler Me.A236.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A237
        '
        Me.A237.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A237.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A237.Name = "A237"
        Me.A237.Size = New System.Drawing.Size(36, 26)
        Me.A237.TabIndex = 247
        Me.A237.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A237.UseMnemonic = False
        AddHandler Me.A237.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A238
        '
        Me.A238.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A238.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A238.Name = "A238"
        Me.A238.Size = New System.Drawing.Size(36, 26)
        Me.A238.TabIndex = 248
        Me.A238.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A238.UseMnemonic = False
        AddHandler Me.A238.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A239
        '
        Me.A239.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A239.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A239.Name = "A239"
        Me.A239.Size = New System.Drawing.Size(36, 26)
        Me.A239.TabIndex = 249
        Me.A239.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A239.UseMnemonic = False
        AddHandler Me.A239.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A240
        '
        Me.A240.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A240.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A240.Name = "A240"
        Me.A240.Size = New System.Drawing.Size(36, 26)
        Me.A240.TabIndex = 250
        Me.A240.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A240.UseMnemonic = False
        AddHandler Me.A240.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A241
        '
        Me.A241.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A241.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A241.Name = "A241"
        Me.A241.Size = New System.Drawing.Size(36, 26)
        Me.A241.TabIndex = 251
        Me.A241.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A241.UseMnemonic = False
        AddHandler Me.A241.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A242
        '
        Me.A242.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A242.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A242.Name = "A242"
        Me.A242.Size = New System.Drawing.Size(36, 26)
        Me.A242.TabIndex = 252
        Me.A242.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A242.UseMnemonic = False
        AddHandler Me.A242.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A243
        '
        Me.A243.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A243.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A243.Name = "A243"
        Me.A243.Size = New System.Drawing.Size(36, 26)
        Me.A243.TabIndex = 253
        Me.A243.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A243.UseMnemonic = False
        AddHandler Me.A243.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A244
        '
        Me.A244.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A244.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A244.Name = "A244"
        Me.A244.Size = New System.Drawing.Size(36, 26)
        Me.A244.TabIndex = 254
        Me.A244.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A244.UseMnemonic = False
        AddHandler Me.A244.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A245
        '
        Me.A245.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A245.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A245.Name = "A245"
        Me.A245.Size = New System.Drawing.Size(36, 26)
        Me.A245.TabIndex = 255
        Me.A245.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A245.UseMnemonic = False
        AddHandler Me.A245.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A246
        '
        Me.A246.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A246.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A246.Name = "A246"
        Me.A246.Size = New System.Drawing.Size(36, 26)
        Me.A246.TabIndex = 256
        Me.A246.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A246.UseMnemonic = False
        AddHandler Me.A246.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A247
        '
        Me.A247.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A247.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A247.Name = "A247"
        Me.A247.Size = New System.Drawing.Size(36, 26)
        Me.A247.TabIndex = 257
        Me.A247.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A247.UseMnemonic = False
        AddHandler Me.A247.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A248
        '
        Me.A248.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A248.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A248.Name = "A248"
        Me.A248.Size = New System.Drawing.Size(36, 26)
        Me.A248.TabIndex = 258
        Me.A248.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A248.UseMnemonic = False
        AddHandler Me.A248.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A249
        '
        Me.A249.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A249.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A249.Name = "A249"
        Me.A249.Size = New System.Drawing.Size(36, 26)
        Me.A249.TabIndex = 259
        Me.A249.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A249.UseMnemonic = False
        AddHandler Me.A249.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A250
        '
        Me.A250.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A250.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A250.Name = "A250"
        Me.A250.Size = New System.Drawing.Size(36, 26)
        Me.A250.TabIndex = 260
        Me.A250.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A250.UseMnemonic = False
        AddHandler Me.A250.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A251
        '
        Me.A251.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A251.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A251.Name = "A251"
        Me.A251.Size = New System.Drawing.Size(36, 26)
        Me.A251.TabIndex = 261
        Me.A251.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A251.UseMnemonic = False
        AddHandler Me.A251.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A252
        '
        Me.A252.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A252.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A252.Name = "A252"
        Me.A252.Size = New System.Drawing.Size(36, 26)
        Me.A252.TabIndex = 262
        Me.A252.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A252.UseMnemonic = False
        AddHandler Me.A252.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A253
        '
        Me.A253.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A253.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A253.Name = "A253"
        Me.A253.Size = New System.Drawing.Size(36, 26)
        Me.A253.TabIndex = 263
        Me.A253.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A253.UseMnemonic = False
        AddHandler Me.A253.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A254
        '
        Me.A254.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A254.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A254.Name = "A254"
        Me.A254.Size = New System.Drawing.Size(36, 26)
        Me.A254.TabIndex = 264
        Me.A254.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A254.UseMnemonic = False
        AddHandler Me.A254.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'A255
        '
        Me.A255.ContextMenuStrip = Me.ContextMenuStrip1
        Me.A255.Cursor = System.Windows.Forms.Cursors.Hand
        Me.A255.Name = "A255"
        Me.A255.Size = New System.Drawing.Size(36, 26)
        Me.A255.TabIndex = 265
        Me.A255.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A255.UseMnemonic = False
        AddHandler Me.A255.DoubleClick, AddressOf Me.KopierenToolStripMenuItem_Click
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.KopierenToolStripMenuItem, Me.AlsFavoritToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(153, 48)
        '
        'KopierenToolStripMenuItem
        '
        Me.KopierenToolStripMenuItem.Name = "KopierenToolStripMenuItem"
        Me.KopierenToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.KopierenToolStripMenuItem.Text = "&Kopieren"
        '
        'AlsFavoritToolStripMenuItem
        '
        Me.AlsFavoritToolStripMenuItem.Name = "AlsFavoritToolStripMenuItem"
        Me.AlsFavoritToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.AlsFavoritToolStripMenuItem.Text = "Als &Favorit"
        '
        'HiMeasure
        '
        Me.HiMeasure.Dock = System.Windows.Forms.DockStyle.Left
        Me.HiMeasure.Location = New System.Drawing.Point(0, 0)
        Me.HiMeasure.Name = "HiMeasure"
        Me.HiMeasure.Size = New System.Drawing.Size(1, 544)
        Me.HiMeasure.TabIndex = 2
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Panel1.Location = New System.Drawing.Point(0, 544)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(420, 56)
        Me.Panel1.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label1.Location = New System.Drawing.Point(14, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(74, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "ASCII-Code:"
        '
        'Label2
        '
        Me.Label2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.ForeColor = System.Drawing.Color.DimGray
        Me.Label2.Location = New System.Drawing.Point(14, 26)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(392, 28)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Doppelklicken Sie auf ein Zeichen, um es zu kopieren – Drücken Sie eine Taste, um ihren ASCII-Code zu ermitteln"
        '
        'Timer1
        '
        Me.Timer1.Interval = 500
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(-200, -200)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(20, 20)
        Me.Button1.TabIndex = 0
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Timer2
        '
        Me.Timer2.Interval = 1000
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Panel2.ForeColor = System.Drawing.Color.Black
        Me.Panel2.Location = New System.Drawing.Point(0, 1)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(420, 55)
        Me.Panel2.TabIndex = 3
        Me.Panel2.Visible = False
        '
        'Label3
        '
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label3.Location = New System.Drawing.Point(0, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(420, 55)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "ASCII-Code der gedrückten Taste:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Timer3
        '
        Me.Timer3.Interval = 2500
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.DarkGoldenrod
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label4.Location = New System.Drawing.Point(0, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(420, 1)
        Me.Label4.TabIndex = 2
        Me.Label4.Visible = False
        '
        'Form10
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(420, 600)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.A001)
        Me.Controls.Add(Me.A002)
        Me.Controls.Add(Me.A003)
        Me.Controls.Add(Me.A004)
        Me.Controls.Add(Me.A005)
        Me.Controls.Add(Me.A006)
        Me.Controls.Add(Me.A007)
        Me.Controls.Add(Me.A008)
        Me.Controls.Add(Me.A009)
        Me.Controls.Add(Me.A010)
        Me.Controls.Add(Me.A011)
        Me.Controls.Add(Me.A012)
        Me.Controls.Add(Me.A013)
        Me.Controls.Add(Me.A014)
        Me.Controls.Add(Me.A015)
        Me.Controls.Add(Me.A016)
        Me.Controls.Add(Me.A017)
        Me.Controls.Add(Me.A018)
        Me.Controls.Add(Me.A019)
        Me.Controls.Add(Me.A020)
        Me.Controls.Add(Me.A021)
        Me.Controls.Add(Me.A022)
        Me.Controls.Add(Me.A023)
        Me.Controls.Add(Me.A024)
        Me.Controls.Add(Me.A025)
        Me.Controls.Add(Me.A026)
        Me.Controls.Add(Me.A027)
        Me.Controls.Add(Me.A028)
        Me.Controls.Add(Me.A029)
        Me.Controls.Add(Me.A030)
        Me.Controls.Add(Me.A031)
        Me.Controls.Add(Me.A032)
        Me.Controls.Add(Me.A033)
        Me.Controls.Add(Me.A034)
        Me.Controls.Add(Me.A035)
        Me.Controls.Add(Me.A036)
        Me.Controls.Add(Me.A037)
        Me.Controls.Add(Me.A038)
        Me.Controls.Add(Me.A039)
        Me.Controls.Add(Me.A040)
        Me.Controls.Add(Me.A041)
        Me.Controls.Add(Me.A042)
        Me.Controls.Add(Me.A043)
        Me.Controls.Add(Me.A044)
        Me.Controls.Add(Me.A045)
        Me.Controls.Add(Me.A046)
        Me.Controls.Add(Me.A047)
        Me.Controls.Add(Me.A048)
        Me.Controls.Add(Me.A049)
        Me.Controls.Add(Me.A050)
        Me.Controls.Add(Me.A051)
        Me.Controls.Add(Me.A052)
        Me.Controls.Add(Me.A053)
        Me.Controls.Add(Me.A054)
        Me.Controls.Add(Me.A055)
        Me.Controls.Add(Me.A056)
        Me.Controls.Add(Me.A057)
        Me.Controls.Add(Me.A058)
        Me.Controls.Add(Me.A059)
        Me.Controls.Add(Me.A060)
        Me.Controls.Add(Me.A061)
        Me.Controls.Add(Me.A062)
        Me.Controls.Add(Me.A063)
        Me.Controls.Add(Me.A064)
        Me.Controls.Add(Me.A065)
        Me.Controls.Add(Me.A066)
        Me.Controls.Add(Me.A067)
        Me.Controls.Add(Me.A068)
        Me.Controls.Add(Me.A069)
        Me.Controls.Add(Me.A070)
        Me.Controls.Add(Me.A071)
        Me.Controls.Add(Me.A072)
        Me.Controls.Add(Me.A073)
        Me.Controls.Add(Me.A074)
        Me.Controls.Add(Me.A075)
        Me.Controls.Add(Me.A076)
        Me.Controls.Add(Me.A077)
        Me.Controls.Add(Me.A078)
        Me.Controls.Add(Me.A079)
        Me.Controls.Add(Me.A080)
        Me.Controls.Add(Me.A081)
        Me.Controls.Add(Me.A082)
        Me.Controls.Add(Me.A083)
        Me.Controls.Add(Me.A084)
        Me.Controls.Add(Me.A085)
        Me.Controls.Add(Me.A086)
        Me.Controls.Add(Me.A087)
        Me.Controls.Add(Me.A088)
        Me.Controls.Add(Me.A089)
        Me.Controls.Add(Me.A090)
        Me.Controls.Add(Me.A091)
        Me.Controls.Add(Me.A092)
        Me.Controls.Add(Me.A093)
        Me.Controls.Add(Me.A094)
        Me.Controls.Add(Me.A095)
        Me.Controls.Add(Me.A096)
        Me.Controls.Add(Me.A097)
        Me.Controls.Add(Me.A098)
        Me.Controls.Add(Me.A099)
        Me.Controls.Add(Me.A100)
        Me.Controls.Add(Me.A101)
        Me.Controls.Add(Me.A102)
        Me.Controls.Add(Me.A103)
        Me.Controls.Add(Me.A104)
        Me.Controls.Add(Me.A105)
        Me.Controls.Add(Me.A106)
        Me.Controls.Add(Me.A107)
        Me.Controls.Add(Me.A108)
        Me.Controls.Add(Me.A109)
        Me.Controls.Add(Me.A110)
        Me.Controls.Add(Me.A111)
        Me.Controls.Add(Me.A112)
        Me.Controls.Add(Me.A113)
        Me.Controls.Add(Me.A114)
        Me.Controls.Add(Me.A115)
        Me.Controls.Add(Me.A116)
        Me.Controls.Add(Me.A117)
        Me.Controls.Add(Me.A118)
        Me.Controls.Add(Me.A119)
        Me.Controls.Add(Me.A120)
        Me.Controls.Add(Me.A121)
        Me.Controls.Add(Me.A122)
        Me.Controls.Add(Me.A123)
        Me.Controls.Add(Me.A124)
        Me.Controls.Add(Me.A125)
        Me.Controls.Add(Me.A126)
        Me.Controls.Add(Me.A127)
        Me.Controls.Add(Me.A128)
        Me.Controls.Add(Me.A129)
        Me.Controls.Add(Me.A130)
        Me.Controls.Add(Me.A131)
        Me.Controls.Add(Me.A132)
        Me.Controls.Add(Me.A133)
        Me.Controls.Add(Me.A134)
        Me.Controls.Add(Me.A135)
        Me.Controls.Add(Me.A136)
        Me.Controls.Add(Me.A137)
        Me.Controls.Add(Me.A138)
        Me.Controls.Add(Me.A139)
        Me.Controls.Add(Me.A140)
        Me.Controls.Add(Me.A141)
        Me.Controls.Add(Me.A142)
        Me.Controls.Add(Me.A143)
        Me.Controls.Add(Me.A144)
        Me.Controls.Add(Me.A145)
        Me.Controls.Add(Me.A146)
        Me.Controls.Add(Me.A147)
        Me.Controls.Add(Me.A148)
        Me.Controls.Add(Me.A149)
        Me.Controls.Add(Me.A150)
        Me.Controls.Add(Me.A151)
        Me.Controls.Add(Me.A152)
        Me.Controls.Add(Me.A153)
        Me.Controls.Add(Me.A154)
        Me.Controls.Add(Me.A155)
        Me.Controls.Add(Me.A156)
        Me.Controls.Add(Me.A157)
        Me.Controls.Add(Me.A158)
        Me.Controls.Add(Me.A159)
        Me.Controls.Add(Me.A160)
        Me.Controls.Add(Me.A161)
        Me.Controls.Add(Me.A162)
        Me.Controls.Add(Me.A163)
        Me.Controls.Add(Me.A164)
        Me.Controls.Add(Me.A165)
        Me.Controls.Add(Me.A166)
        Me.Controls.Add(Me.A167)
        Me.Controls.Add(Me.A168)
        Me.Controls.Add(Me.A169)
        Me.Controls.Add(Me.A170)
        Me.Controls.Add(Me.A171)
        Me.Controls.Add(Me.A172)
        Me.Controls.Add(Me.A173)
        Me.Controls.Add(Me.A174)
        Me.Controls.Add(Me.A175)
        Me.Controls.Add(Me.A176)
        Me.Controls.Add(Me.A177)
        Me.Controls.Add(Me.A178)
        Me.Controls.Add(Me.A179)
        Me.Controls.Add(Me.A180)
        Me.Controls.Add(Me.A181)
        Me.Controls.Add(Me.A182)
        Me.Controls.Add(Me.A183)
        Me.Controls.Add(Me.A184)
        Me.Controls.Add(Me.A185)
        Me.Controls.Add(Me.A186)
        Me.Controls.Add(Me.A187)
        Me.Controls.Add(Me.A188)
        Me.Controls.Add(Me.A189)
        Me.Controls.Add(Me.A190)
        Me.Controls.Add(Me.A191)
        Me.Controls.Add(Me.A192)
        Me.Controls.Add(Me.A193)
        Me.Controls.Add(Me.A194)
        Me.Controls.Add(Me.A195)
        Me.Controls.Add(Me.A196)
        Me.Controls.Add(Me.A197)
        Me.Controls.Add(Me.A198)
        Me.Controls.Add(Me.A199)
        Me.Controls.Add(Me.A200)
        Me.Controls.Add(Me.A201)
        Me.Controls.Add(Me.A202)
        Me.Controls.Add(Me.A203)
        Me.Controls.Add(Me.A204)
        Me.Controls.Add(Me.A205)
        Me.Controls.Add(Me.A206)
        Me.Controls.Add(Me.A207)
        Me.Controls.Add(Me.A208)
        Me.Controls.Add(Me.A209)
        Me.Controls.Add(Me.A210)
        Me.Controls.Add(Me.A211)
        Me.Controls.Add(Me.A212)
        Me.Controls.Add(Me.A213)
        Me.Controls.Add(Me.A214)
        Me.Controls.Add(Me.A215)
        Me.Controls.Add(Me.A216)
        Me.Controls.Add(Me.A217)
        Me.Controls.Add(Me.A218)
        Me.Controls.Add(Me.A219)
        Me.Controls.Add(Me.A220)
        Me.Controls.Add(Me.A221)
        Me.Controls.Add(Me.A222)
        Me.Controls.Add(Me.A223)
        Me.Controls.Add(Me.A224)
        Me.Controls.Add(Me.A225)
        Me.Controls.Add(Me.A226)
        Me.Controls.Add(Me.A227)
        Me.Controls.Add(Me.A228)
        Me.Controls.Add(Me.A229)
        Me.Controls.Add(Me.A230)
        Me.Controls.Add(Me.A231)
        Me.Controls.Add(Me.A232)
        Me.Controls.Add(Me.A233)
        Me.Controls.Add(Me.A234)
        Me.Controls.Add(Me.A235)
        Me.Controls.Add(Me.A236)
        Me.Controls.Add(Me.A237)
        Me.Controls.Add(Me.A238)
        Me.Controls.Add(Me.A239)
        Me.Controls.Add(Me.A240)
        Me.Controls.Add(Me.A241)
        Me.Controls.Add(Me.A242)
        Me.Controls.Add(Me.A243)
        Me.Controls.Add(Me.A244)
        Me.Controls.Add(Me.A245)
        Me.Controls.Add(Me.A246)
        Me.Controls.Add(Me.A247)
        Me.Controls.Add(Me.A248)
        Me.Controls.Add(Me.A249)
        Me.Controls.Add(Me.A250)
        Me.Controls.Add(Me.A251)
        Me.Controls.Add(Me.A252)
        Me.Controls.Add(Me.A253)
        Me.Controls.Add(Me.A254)
        Me.Controls.Add(Me.A255)
        Me.Controls.Add(Me.HiMeasure)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.MaximizeBox = False
        Me.Name = "Form10"
        Me.Opacity = 0R
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "ASCII-Code-Tabelle"
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub


    Friend WithEvents A001 As Label
    Friend WithEvents A002 As Label
    Friend WithEvents A003 As Label
    Friend WithEvents A004 As Label
    Friend WithEvents A005 As Label
    Friend WithEvents A006 As Label
    Friend WithEvents A007 As Label
    Friend WithEvents A008 As Label
    Friend WithEvents A009 As Label
    Friend WithEvents A010 As Label
    Friend WithEvents A011 As Label
    Friend WithEvents A012 As Label
    Friend WithEvents A013 As Label
    Friend WithEvents A014 As Label
    Friend WithEvents A015 As Label
    Friend WithEvents A016 As Label
    Friend WithEvents A017 As Label
    Friend WithEvents A018 As Label
    Friend WithEvents A019 As Label
    Friend WithEvents A020 As Label
    Friend WithEvents A021 As Label
    Friend WithEvents A022 As Label
    Friend WithEvents A023 As Label
    Friend WithEvents A024 As Label
    Friend WithEvents A025 As Label
    Friend WithEvents A026 As Label
    Friend WithEvents A027 As Label
    Friend WithEvents A028 As Label
    Friend WithEvents A029 As Label
    Friend WithEvents A030 As Label
    Friend WithEvents A033 As Label
    Friend WithEvents A034 As Label
    Friend WithEvents A035 As Label
    Friend WithEvents A036 As Label
    Friend WithEvents A037 As Label
    Friend WithEvents A038 As Label
    Friend WithEvents A039 As Label
    Friend WithEvents A040 As Label
    Friend WithEvents A041 As Label
    Friend WithEvents A042 As Label
    Friend WithEvents A043 As Label
    Friend WithEvents A044 As Label
    Friend WithEvents A045 As Label
    Friend WithEvents A046 As Label
    Friend WithEvents A047 As Label
    Friend WithEvents A048 As Label
    Friend WithEvents A049 As Label
    Friend WithEvents A050 As Label
    Friend WithEvents A051 As Label
    Friend WithEvents A052 As Label
    Friend WithEvents A053 As Label
    Friend WithEvents A054 As Label
    Friend WithEvents A055 As Label
    Friend WithEvents A056 As Label
    Friend WithEvents A057 As Label
    Friend WithEvents A058 As Label
    Friend WithEvents A059 As Label
    Friend WithEvents A060 As Label
    Friend WithEvents A061 As Label
    Friend WithEvents A062 As Label
    Friend WithEvents A063 As Label
    Friend WithEvents A064 As Label
    Friend WithEvents A065 As Label
    Friend WithEvents A066 As Label
    Friend WithEvents A067 As Label
    Friend WithEvents A068 As Label
    Friend WithEvents A069 As Label
    Friend WithEvents A070 As Label
    Friend WithEvents A071 As Label
    Friend WithEvents A072 As Label
    Friend WithEvents A073 As Label
    Friend WithEvents A074 As Label
    Friend WithEvents A075 As Label
    Friend WithEvents A076 As Label
    Friend WithEvents A077 As Label
    Friend WithEvents A078 As Label
    Friend WithEvents A079 As Label
    Friend WithEvents A080 As Label
    Friend WithEvents A081 As Label
    Friend WithEvents A082 As Label
    Friend WithEvents A083 As Label
    Friend WithEvents A084 As Label
    Friend WithEvents A085 As Label
    Friend WithEvents A086 As Label
    Friend WithEvents A087 As Label
    Friend WithEvents A088 As Label
    Friend WithEvents A089 As Label
    Friend WithEvents A090 As Label
    Friend WithEvents A091 As Label
    Friend WithEvents A092 As Label
    Friend WithEvents A093 As Label
    Friend WithEvents A094 As Label
    Friend WithEvents A095 As Label
    Friend WithEvents A096 As Label
    Friend WithEvents A097 As Label
    Friend WithEvents A098 As Label
    Friend WithEvents A099 As Label
    Friend WithEvents A100 As Label
    Friend WithEvents A101 As Label
    Friend WithEvents A102 As Label
    Friend WithEvents A103 As Label
    Friend WithEvents A104 As Label
    Friend WithEvents A105 As Label
    Friend WithEvents A106 As Label
    Friend WithEvents A107 As Label
    Friend WithEvents A108 As Label
    Friend WithEvents A109 As Label
    Friend WithEvents A110 As Label
    Friend WithEvents A111 As Label
    Friend WithEvents A112 As Label
    Friend WithEvents A113 As Label
    Friend WithEvents A114 As Label
    Friend WithEvents A115 As Label
    Friend WithEvents A116 As Label
    Friend WithEvents A117 As Label
    Friend WithEvents A118 As Label
    Friend WithEvents A119 As Label
    Friend WithEvents A120 As Label
    Friend WithEvents A121 As Label
    Friend WithEvents A122 As Label
    Friend WithEvents A123 As Label
    Friend WithEvents A124 As Label
    Friend WithEvents A125 As Label
    Friend WithEvents A126 As Label
    Friend WithEvents A127 As Label
    Friend WithEvents A128 As Label
    Friend WithEvents A129 As Label
    Friend WithEvents A130 As Label
    Friend WithEvents A131 As Label
    Friend WithEvents A132 As Label
    Friend WithEvents A133 As Label
    Friend WithEvents A134 As Label
    Friend WithEvents A135 As Label
    Friend WithEvents A136 As Label
    Friend WithEvents A137 As Label
    Friend WithEvents A138 As Label
    Friend WithEvents A139 As Label
    Friend WithEvents A140 As Label
    Friend WithEvents A141 As Label
    Friend WithEvents A142 As Label
    Friend WithEvents A143 As Label
    Friend WithEvents A144 As Label
    Friend WithEvents A145 As Label
    Friend WithEvents A146 As Label
    Friend WithEvents A147 As Label
    Friend WithEvents A148 As Label
    Friend WithEvents A149 As Label
    Friend WithEvents A150 As Label
    Friend WithEvents A151 As Label
    Friend WithEvents A152 As Label
    Friend WithEvents A153 As Label
    Friend WithEvents A154 As Label
    Friend WithEvents A155 As Label
    Friend WithEvents A156 As Label
    Friend WithEvents A157 As Label
    Friend WithEvents A158 As Label
    Friend WithEvents A159 As Label
    Friend WithEvents A160 As Label
    Friend WithEvents A161 As Label
    Friend WithEvents A162 As Label
    Friend WithEvents A163 As Label
    Friend WithEvents A164 As Label
    Friend WithEvents A165 As Label
    Friend WithEvents A166 As Label
    Friend WithEvents A167 As Label
    Friend WithEvents A168 As Label
    Friend WithEvents A169 As Label
    Friend WithEvents A170 As Label
    Friend WithEvents A171 As Label
    Friend WithEvents A172 As Label
    Friend WithEvents A173 As Label
    Friend WithEvents A174 As Label
    Friend WithEvents A175 As Label
    Friend WithEvents A176 As Label
    Friend WithEvents A177 As Label
    Friend WithEvents A178 As Label
    Friend WithEvents A179 As Label
    Friend WithEvents A180 As Label
    Friend WithEvents A181 As Label
    Friend WithEvents A182 As Label
    Friend WithEvents A183 As Label
    Friend WithEvents A184 As Label
    Friend WithEvents A185 As Label
    Friend WithEvents A186 As Label
    Friend WithEvents A187 As Label
    Friend WithEvents A188 As Label
    Friend WithEvents A189 As Label
    Friend WithEvents A190 As Label
    Friend WithEvents A191 As Label
    Friend WithEvents A192 As Label
    Friend WithEvents A193 As Label
    Friend WithEvents A194 As Label
    Friend WithEvents A195 As Label
    Friend WithEvents A196 As Label
    Friend WithEvents A197 As Label
    Friend WithEvents A198 As Label
    Friend WithEvents A199 As Label
    Friend WithEvents A200 As Label
    Friend WithEvents A201 As Label
    Friend WithEvents A202 As Label
    Friend WithEvents A203 As Label
    Friend WithEvents A204 As Label
    Friend WithEvents A205 As Label
    Friend WithEvents A206 As Label
    Friend WithEvents A207 As Label
    Friend WithEvents A208 As Label
    Friend WithEvents A209 As Label
    Friend WithEvents A210 As Label
    Friend WithEvents A211 As Label
    Friend WithEvents A212 As Label
    Friend WithEvents A213 As Label
    Friend WithEvents A214 As Label
    Friend WithEvents A215 As Label
    Friend WithEvents A216 As Label
    Friend WithEvents A217 As Label
    Friend WithEvents A218 As Label
    Friend WithEvents A219 As Label
    Friend WithEvents A220 As Label
    Friend WithEvents A221 As Label
    Friend WithEvents A222 As Label
    Friend WithEvents A223 As Label
    Friend WithEvents A224 As Label
    Friend WithEvents A225 As Label
    Friend WithEvents A226 As Label
    Friend WithEvents A227 As Label
    Friend WithEvents A228 As Label
    Friend WithEvents A229 As Label
    Friend WithEvents A230 As Label
    Friend WithEvents A231 As Label
    Friend WithEvents A232 As Label
    Friend WithEvents A233 As Label
    Friend WithEvents A234 As Label
    Friend WithEvents A235 As Label
    Friend WithEvents A236 As Label
    Friend WithEvents A237 As Label
    Friend WithEvents A238 As Label
    Friend WithEvents A239 As Label
    Friend WithEvents A240 As Label
    Friend WithEvents A241 As Label
    Friend WithEvents A242 As Label
    Friend WithEvents A243 As Label
    Friend WithEvents A244 As Label
    Friend WithEvents A245 As Label
    Friend WithEvents A246 As Label
    Friend WithEvents A247 As Label
    Friend WithEvents A248 As Label
    Friend WithEvents A249 As Label
    Friend WithEvents A250 As Label
    Friend WithEvents A251 As Label
    Friend WithEvents A252 As Label
    Friend WithEvents A253 As Label
    Friend WithEvents A254 As Label
    Friend WithEvents A255 As Label
    Friend WithEvents ContextMenuStrip1 As ContextMenuStrip
    Friend WithEvents KopierenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents HiMeasure As Panel
    Friend WithEvents A032 As Label
    Friend WithEvents A031 As Label
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Timer1 As Timer
    Friend WithEvents Button1 As Button
    Friend WithEvents Timer2 As Timer
    Friend WithEvents Panel2 As Panel
    Friend WithEvents Label3 As Label
    Friend WithEvents Timer3 As Timer
    Friend WithEvents AlsFavoritToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Label4 As Label

    Dim ascSel, lastTS0
    Dim lastTS As String

End Class
