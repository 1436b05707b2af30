Partial Class Form3
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        '
        'P64
        '
        Me.P64.Margin = New System.Windows.Forms.Padding(2)
        Me.P64.Name = "P64"
        Me.P64.Size = New System.Drawing.Size(134, 130)
        Me.P64.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P64.TabIndex = 165
        Me.P64.TabStop = False
        '
        'P65
        '
        Me.P65.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P65.Location = New System.Drawing.Point(0, 0)
        Me.P65.Margin = New System.Windows.Forms.Padding(2)
        Me.P65.Name = "P65"
        Me.P65.Size = New System.Drawing.Size(134, 130)
        Me.P65.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P65.TabIndex = 166
        Me.P65.TabStop = False
        '
        'P66
        '
        Me.P66.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P66.Location = New System.Drawing.Point(0, 0)
        Me.P66.Margin = New System.Windows.Forms.Padding(2)
        Me.P66.Name = "P66"
        Me.P66.Size = New System.Drawing.Size(134, 130)
        Me.P66.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P66.TabIndex = 167
        Me.P66.TabStop = False
        '
        'P67
        '
        Me.P67.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P67.Location = New System.Drawing.Point(0, 0)
        Me.P67.Margin = New System.Windows.Forms.Padding(2)
        Me.P67.Name = "P67"
        Me.P67.Size = New System.Drawing.Size(134, 130)
        Me.P67.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P67.TabIndex = 168
        Me.P67.TabStop = False
        '
        'P68
        '
        Me.P68.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P68.Location = New System.Drawing.Point(0, 0)
        Me.P68.Margin = New System.Windows.Forms.Padding(2)
        Me.P68.Name = "P68"
        Me.P68.Size = New System.Drawing.Size(134, 130)
        Me.P68.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P68.TabIndex = 169
        Me.P68.TabStop = False
        '
        'P69
        '
        Me.P69.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P69.Location = New System.Drawing.Point(0, 0)
        Me.P69.Margin = New System.Windows.Forms.Padding(2)
        Me.P69.Name = "P69"
        Me.P69.Size = New System.Drawing.Size(134, 130)
        Me.P69.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P69.TabIndex = 170
        Me.P69.TabStop = False
        '
        'P70
        '
        Me.P70.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P70.Location = New System.Drawing.Point(0, 0)
        Me.P70.Margin = New System.Windows.Forms.Padding(2)
        Me.P70.Name = "P70"
        Me.P70.Size = New System.Drawing.Size(134, 130)
        Me.P70.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P70.TabIndex = 171
        Me.P70.TabStop = False
        '
        'P71
        '
        Me.P71.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P71.Location = New System.Drawing.Point(0, 0)
        Me.P71.Margin = New System.Windows.Forms.Padding(2)
        Me.P71.Name = "P71"
        Me.P71.Size = New System.Drawing.Size(134, 130)
        Me.P71.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P71.TabIndex = 172
        Me.P71.TabStop = False
        '
        'P72
        '
        Me.P72.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P72.Location = New System.Drawing.Point(0, 0)
        Me.P72.Margin = New System.Windows.Forms.Padding(2)
        Me.P72.Name = "P72"
        Me.P72.Size = New System.Drawing.Size(134, 130)
        Me.P72.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P72.TabIndex = 173
        Me.P72.TabStop = False
        '
        'P73
        '
        Me.P73.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P73.Location = New System.Drawing.Point(0, 0)
        Me.P73.Margin = New System.Windows.Forms.Padding(2)
        Me.P73.Name = "P73"
        Me.P73.Size = New System.Drawing.Size(134, 130)
        Me.P73.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P73.TabIndex = 174
        Me.P73.TabStop = False
        '
        'P74
        '
        Me.P74.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P74.Location = New System.Drawing.Point(0, 0)
        Me.P74.Margin = New System.Windows.Forms.Padding(2)
        Me.P74.Name = "P74"
        Me.P74.Size = New System.Drawing.Size(134, 130)
        Me.P74.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P74.TabIndex = 175
        Me.P74.TabStop = False
        '
        'P75
        '
        Me.P75.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P75.Location = New System.Drawing.Point(0, 0)
        Me.P75.Margin = New System.Windows.Forms.Padding(2)
        Me.P75.Name = "P75"
        Me.P75.Size = New System.Drawing.Size(134, 130)
        Me.P75.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P75.TabIndex = 176
        Me.P75.TabStop = False
        '
        'P76
        '
        Me.P76.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P76.Location = New System.Drawing.Point(0, 0)
        Me.P76.Margin = New System.Windows.Forms.Padding(2)
        Me.P76.Name = "P76"
        Me.P76.Size = New System.Drawing.Size(134, 130)
        Me.P76.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P76.TabIndex = 177
        Me.P76.TabStop = False
        '
        'P77
        '
        Me.P77.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P77.Location = New System.Drawing.Point(0, 0)
        Me.P77.Margin = New System.Windows.Forms.Padding(2)
        Me.P77.Name = "P77"
        Me.P77.Size = New System.Drawing.Size(134, 130)
        Me.P77.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P77.TabIndex = 178
        Me.P77.TabStop = False
        '
        'P78
        '
        Me.P78.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P78.Location = New System.Drawing.Point(0, 0)
        Me.P78.Margin = New System.Windows.Forms.Padding(2)
        Me.P78.Name = "P78"
        Me.P78.Size = New System.Drawing.Size(134, 130)
        Me.P78.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P78.TabIndex = 179
        Me.P78.TabStop = False
        '
        'P79
        '
        Me.P79.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P79.Location = New System.Drawing.Point(0, 0)
        Me.P79.Margin = New System.Windows.Forms.Padding(2)
        Me.P79.Name = "P79"
        Me.P79.Size = New System.Drawing.Size(134, 130)
        Me.P79.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P79.TabIndex = 180
        Me.P79.TabStop = False
        '
        'P80
        '
        Me.P80.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P80.Location = New System.Drawing.Point(0, 0)
        Me.P80.Margin = New System.Windows.Forms.Padding(2)
        Me.P80.Name = "P80"
        Me.P80.Size = New System.Drawing.Size(134, 130)
        Me.P80.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P80.TabIndex = 181
        Me.P80.TabStop = False
        '
        'P81
        '
        Me.P81.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P81.Location = New System.Drawing.Point(0, 0)
        Me.P81.Margin = New System.Windows.Forms.Padding(2)
        Me.P81.Name = "P81"
        Me.P81.Size = New System.Drawing.Size(134, 130)
        Me.P81.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P81.TabIndex = 182
        Me.P81.TabStop = False
        '
        'P82
        '
        Me.P82.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P82.Location = New System.Drawing.Point(0, 0)
        Me.P82.Margin = New System.Windows.Forms.Padding(2)
        Me.P82.Name = "P82"
        Me.P82.Size = New System.Drawing.Size(134, 130)
        Me.P82.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P82.TabIndex = 183
        Me.P82.TabStop = False
        '
        'P83
        '
        Me.P83.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P83.Location = New System.Drawing.Point(0, 0)
        Me.P83.Margin = New System.Windows.Forms.Padding(2)
        Me.P83.Name = "P83"
        Me.P83.Size = New System.Drawing.Size(134, 130)
        Me.P83.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P83.TabIndex = 184
        Me.P83.TabStop = False
        '
        'P84
        '
        Me.P84.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P84.Location = New System.Drawing.Point(0, 0)
        Me.P84.Margin = New System.Windows.Forms.Padding(2)
        Me.P84.Name = "P84"
        Me.P84.Size = New System.Drawing.Size(134, 130)
        Me.P84.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P84.TabIndex = 185
        Me.P84.TabStop = False
        '
        'P85
        '
        Me.P85.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P85.Location = New System.Drawing.Point(0, 0)
        Me.P85.Margin = New System.Windows.Forms.Padding(2)
        Me.P85.Name = "P85"
        Me.P85.Size = New System.Drawing.Size(134, 130)
        Me.P85.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P85.TabIndex = 186
        Me.P85.TabStop = False
        '
        'P86
        '
        Me.P86.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P86.Location = New System.Drawing.Point(0, 0)
        Me.P86.Margin = New System.Windows.Forms.Padding(2)
        Me.P86.Name = "P86"
        Me.P86.Size = New System.Drawing.Size(134, 130)
        Me.P86.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P86.TabIndex = 187
        Me.P86.TabStop = False
        '
        'P87
        '
        Me.P87.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P87.Location = New System.Drawing.Point(0, 0)
        Me.P87.Margin = New System.Windows.Forms.Padding(2)
        Me.P87.Name = "P87"
        Me.P87.Size = New System.Drawing.Size(134, 130)
        Me.P87.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P87.TabIndex = 188
        Me.P87.TabStop = False
        '
        'P88
        '
        Me.P88.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P88.Location = New System.Drawing.Point(0, 0)
        Me.P88.Margin = New System.Windows.Forms.Padding(2)
        Me.P88.Name = "P88"
        Me.P88.Size = New System.Drawing.Size(134, 130)
        Me.P88.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P88.TabIndex = 189
        Me.P88.TabStop = False
        '
        'P89
        '
        Me.P89.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P89.Location = New System.Drawing.Point(0, 0)
        Me.P89.Margin = New System.Windows.Forms.Padding(2)
        Me.P89.Name = "P89"
        Me.P89.Size = New System.Drawing.Size(134, 130)
        Me.P89.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P89.TabIndex = 190
        Me.P89.TabStop = False
        '
        'P90
        '
        Me.P90.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P90.Location = New System.Drawing.Point(0, 0)
        Me.P90.Margin = New System.Windows.Forms.Padding(2)
        Me.P90.Name = "P90"
        Me.P90.Size = New System.Drawing.Size(134, 130)
        Me.P90.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P90.TabIndex = 191
        Me.P90.TabStop = False
        '
        'P91
        '
        Me.P91.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P91.Location = New System.Drawing.Point(0, 0)
        Me.P91.Margin = New System.Windows.Forms.Padding(2)
        Me.P91.Name = "P91"
        Me.P91.Size = New System.Drawing.Size(134, 130)
        Me.P91.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P91.TabIndex = 192
        Me.P91.TabStop = False
        '
        'P92
        '
        Me.P92.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P92.Location = New System.Drawing.Point(0, 0)
        Me.P92.Margin = New System.Windows.Forms.Padding(2)
        Me.P92.Name = "P92"
        Me.P92.Size = New System.Drawing.Size(134, 130)
        Me.P92.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P92.TabIndex = 193
        Me.P92.TabStop = False
        '
        'P93
        '
        Me.P93.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P93.Location = New System.Drawing.Point(0, 0)
        Me.P93.Margin = New System.Windows.Forms.Padding(2)
        Me.P93.Name = "P93"
        Me.P93.Size = New System.Drawing.Size(134, 130)
        Me.P93.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P93.TabIndex = 194
        Me.P93.TabStop = False
        '
        'P94
        '
        Me.P94.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P94.Location = New System.Drawing.Point(0, 0)
        Me.P94.Margin = New System.Windows.Forms.Padding(2)
        Me.P94.Name = "P94"
        Me.P94.Size = New System.Drawing.Size(134, 130)
        Me.P94.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P94.TabIndex = 195
        Me.P94.TabStop = False
        '
        'P95
        '
        Me.P95.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P95.Location = New System.Drawing.Point(0, 0)
        Me.P95.Margin = New System.Windows.Forms.Padding(2)
        Me.P95.Name = "P95"
        Me.P95.Size = New System.Drawing.Size(134, 130)
        Me.P95.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P95.TabIndex = 196
        Me.P95.TabStop = False
        '
        'P96
        '
        Me.P96.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P96.Location = New System.Drawing.Point(0, 0)
        Me.P96.Margin = New System.Windows.Forms.Padding(2)
        Me.P96.Name = "P96"
        Me.P96.Size = New System.Drawing.Size(134, 130)
        Me.P96.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P96.TabIndex = 197
        Me.P96.TabStop = False
        '
        'P97
        '
        Me.P97.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P97.Location = New System.Drawing.Point(0, 0)
        Me.P97.Margin = New System.Windows.Forms.Padding(2)
        Me.P97.Name = "P97"
        Me.P97.Size = New System.Drawing.Size(134, 130)
        Me.P97.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P97.TabIndex = 198
        Me.P97.TabStop = False
        '
        'P98
        '
        Me.P98.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P98.Location = New System.Drawing.Point(0, 0)
        Me.P98.Margin = New System.Windows.Forms.Padding(2)
        Me.P98.Name = "P98"
        Me.P98.Size = New System.Drawing.Size(134, 130)
        Me.P98.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P98.TabIndex = 199
        Me.P98.TabStop = False
        '
        'P99
        '
        Me.P99.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P99.Location = New System.Drawing.Point(0, 0)
        Me.P99.Margin = New System.Windows.Forms.Padding(2)
        Me.P99.Name = "P99"
        Me.P99.Size = New System.Drawing.Size(134, 130)
        Me.P99.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P99.TabIndex = 200
        Me.P99.TabStop = False
        '
        'P20
        '
        Me.P20.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P20.Location = New System.Drawing.Point(0, 0)
        Me.P20.Margin = New System.Windows.Forms.Padding(2)
        Me.P20.Name = "P20"
        Me.P20.Size = New System.Drawing.Size(134, 130)
        Me.P20.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P20.TabIndex = 121
        Me.P20.TabStop = False
        '
        'P100
        '
        Me.P100.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P100.Location = New System.Drawing.Point(-2, 0)
        Me.P100.Margin = New System.Windows.Forms.Padding(2)
        Me.P100.Name = "P100"
        Me.P100.Size = New System.Drawing.Size(134, 130)
        Me.P100.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P100.TabIndex = 205
        Me.P100.TabStop = False
        '
        'P101
        '
        Me.P101.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P101.Location = New System.Drawing.Point(0, 0)
        Me.P101.Margin = New System.Windows.Forms.Padding(2)
        Me.P101.Name = "P101"
        Me.P101.Size = New System.Drawing.Size(134, 130)
        Me.P101.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P101.TabIndex = 206
        Me.P101.TabStop = False
        '
        'P102
        '
        Me.P102.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P102.Location = New System.Drawing.Point(-2, 2)
        Me.P102.Margin = New System.Windows.Forms.Padding(2)
        Me.P102.Name = "P102"
        Me.P102.Size = New System.Drawing.Size(134, 130)
        Me.P102.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P102.TabIndex = 207
        Me.P102.TabStop = False
        '
        'P103
        '
        Me.P103.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P103.Location = New System.Drawing.Point(-2, 2)
        Me.P103.Margin = New System.Windows.Forms.Padding(2)
        Me.P103.Name = "P103"
        Me.P103.Size = New System.Drawing.Size(134, 130)
        Me.P103.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P103.TabIndex = 208
        Me.P103.TabStop = False
        '
        'P104
        '
        Me.P104.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P104.Location = New System.Drawing.Point(-2, 2)
        Me.P104.Margin = New System.Windows.Forms.Padding(2)
        Me.P104.Name = "P104"
        Me.P104.Size = New System.Drawing.Size(134, 130)
        Me.P104.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P104.TabIndex = 209
        Me.P104.TabStop = False
        '
        'P105
        '
        Me.P105.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P105.Location = New System.Drawing.Point(2, 2)
        Me.P105.Margin = New System.Windows.Forms.Padding(2)
        Me.P105.Name = "P105"
        Me.P105.Size = New System.Drawing.Size(134, 130)
        Me.P105.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P105.TabIndex = 210
        Me.P105.TabStop = False
        '
        'P106
        '
        Me.P106.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P106.Location = New System.Drawing.Point(2, 0)
        Me.P106.Margin = New System.Windows.Forms.Padding(2)
        Me.P106.Name = "P106"
        Me.P106.Size = New System.Drawing.Size(134, 130)
        Me.P106.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P106.TabIndex = 211
        Me.P106.TabStop = False
        '
        'P107
        '
        Me.P107.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P107.Location = New System.Drawing.Point(0, 0)
        Me.P107.Margin = New System.Windows.Forms.Padding(2)
        Me.P107.Name = "P107"
        Me.P107.Size = New System.Drawing.Size(134, 130)
        Me.P107.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P107.TabIndex = 212
        Me.P107.TabStop = False
        '
        'P108
        '
        Me.P108.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P108.Location = New System.Drawing.Point(0, 0)
        Me.P108.Margin = New System.Windows.Forms.Padding(2)
        Me.P108.Name = "P108"
        Me.P108.Size = New System.Drawing.Size(134, 130)
        Me.P108.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P108.TabIndex = 213
        Me.P108.TabStop = False
        '
        'P109
        '
        Me.P109.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P109.Location = New System.Drawing.Point(0, 0)
        Me.P109.Margin = New System.Windows.Forms.Padding(2)
        Me.P109.Name = "P109"
        Me.P109.Size = New System.Drawing.Size(134, 130)
        Me.P109.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P109.TabIndex = 214
        Me.P109.TabStop = False
        '
        'P110
        '
        Me.P110.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P110.Location = New System.Drawing.Point(0, 0)
        Me.P110.Margin = New System.Windows.Forms.Padding(2)
        Me.P110.Name = "P110"
        Me.P110.Size = New System.Drawing.Size(134, 130)
        Me.P110.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P110.TabIndex = 215
        Me.P110.TabStop = False
        '
        'P111
        '
        Me.P111.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P111.Location = New System.Drawing.Point(2, 2)
        Me.P111.Margin = New System.Windows.Forms.Padding(2)
        Me.P111.Name = "P111"
        Me.P111.Size = New System.Drawing.Size(134, 130)
        Me.P111.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P111.TabIndex = 216
        Me.P111.TabStop = False
        '
        'P112
        '
        Me.P112.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P112.Location = New System.Drawing.Point(2, 2)
        Me.P112.Margin = New System.Windows.Forms.Padding(2)
        Me.P112.Name = "P112"
        Me.P112.Size = New System.Drawing.Size(134, 130)
        Me.P112.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P112.TabIndex = 217
        Me.P112.TabStop = False
        '
        'P113
        '
        Me.P113.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P113.Location = New System.Drawing.Point(-2, 2)
        Me.P113.Margin = New System.Windows.Forms.Padding(2)
        Me.P113.Name = "P113"
        Me.P113.Size = New System.Drawing.Size(134, 130)
        Me.P113.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P113.TabIndex = 218
        Me.P113.TabStop = False
        '
        'P114
        '
        Me.P114.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P114.Location = New System.Drawing.Point(-2, 0)
        Me.P114.Margin = New System.Windows.Forms.Padding(2)
        Me.P114.Name = "P114"
        Me.P114.Size = New System.Drawing.Size(134, 130)
        Me.P114.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P114.TabIndex = 219
        Me.P114.TabStop = False
        '
        'P115
        '
        Me.P115.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P115.Location = New System.Drawing.Point(2, 6)
        Me.P115.Margin = New System.Windows.Forms.Padding(2)
        Me.P115.Name = "P115"
        Me.P115.Size = New System.Drawing.Size(134, 130)
        Me.P115.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P115.TabIndex = 220
        Me.P115.TabStop = False
        '
        'P116
        '
        Me.P116.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P116.Location = New System.Drawing.Point(0, 6)
        Me.P116.Margin = New System.Windows.Forms.Padding(2)
        Me.P116.Name = "P116"
        Me.P116.Size = New System.Drawing.Size(134, 130)
        Me.P116.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P116.TabIndex = 221
        Me.P116.TabStop = False
        '
        'P117
        '
        Me.P117.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P117.Location = New System.Drawing.Point(-2, 6)
        Me.P117.Margin = New System.Windows.Forms.Padding(2)
        Me.P117.Name = "P117"
        Me.P117.Size = New System.Drawing.Size(134, 130)
        Me.P117.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P117.TabIndex = 222
        Me.P117.TabStop = False
        '
        'P118
        '
        Me.P118.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P118.Location = New System.Drawing.Point(2, 6)
        Me.P118.Margin = New System.Windows.Forms.Padding(2)
        Me.P118.Name = "P118"
        Me.P118.Size = New System.Drawing.Size(134, 130)
        Me.P118.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P118.TabIndex = 223
        Me.P118.TabStop = False
        '
        'P119
        '
        Me.P119.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P119.Location = New System.Drawing.Point(2, 8)
        Me.P119.Margin = New System.Windows.Forms.Padding(2)
        Me.P119.Name = "P119"
        Me.P119.Size = New System.Drawing.Size(134, 130)
        Me.P119.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P119.TabIndex = 224
        Me.P119.TabStop = False
        '
        'P120
        '
        Me.P120.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P120.Location = New System.Drawing.Point(-2, 8)
        Me.P120.Margin = New System.Windows.Forms.Padding(2)
        Me.P120.Name = "P120"
        Me.P120.Size = New System.Drawing.Size(134, 130)
        Me.P120.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P120.TabIndex = 225
        Me.P120.TabStop = False
        '
        'P121
        '
        Me.P121.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P121.Location = New System.Drawing.Point(6, 15)
        Me.P121.Margin = New System.Windows.Forms.Padding(2)
        Me.P121.Name = "P121"
        Me.P121.Size = New System.Drawing.Size(134, 130)
        Me.P121.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P121.TabIndex = 226
        Me.P121.TabStop = False
        '
        'P122
        '
        Me.P122.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P122.Location = New System.Drawing.Point(2, 11)
        Me.P122.Margin = New System.Windows.Forms.Padding(2)
        Me.P122.Name = "P122"
        Me.P122.Size = New System.Drawing.Size(134, 130)
        Me.P122.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P122.TabIndex = 227
        Me.P122.TabStop = False
        '
        'P123
        '
        Me.P123.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P123.Location = New System.Drawing.Point(9, 9)
        Me.P123.Margin = New System.Windows.Forms.Padding(2)
        Me.P123.Name = "P123"
        Me.P123.Size = New System.Drawing.Size(134, 130)
        Me.P123.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P123.TabIndex = 228
        Me.P123.TabStop = False
        '
        'P124
        '
        Me.P124.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P124.Location = New System.Drawing.Point(2, 9)
        Me.P124.Margin = New System.Windows.Forms.Padding(2)
        Me.P124.Name = "P124"
        Me.P124.Size = New System.Drawing.Size(134, 130)
        Me.P124.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P124.TabIndex = 229
        Me.P124.TabStop = False
        '
        'P125
        '
        Me.P125.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P125.Location = New System.Drawing.Point(2, 9)
        Me.P125.Margin = New System.Windows.Forms.Padding(2)
        Me.P125.Name = "P125"
        Me.P125.Size = New System.Drawing.Size(134, 130)
        Me.P125.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P125.TabIndex = 230
        Me.P125.TabStop = False
        '
        'P126
        '
        Me.P126.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P126.Location = New System.Drawing.Point(2, 9)
        Me.P126.Margin = New System.Windows.Forms.Padding(2)
        Me.P126.Name = "P126"
        Me.P126.Size = New System.Drawing.Size(134, 130)
        Me.P126.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P126.TabIndex = 231
        Me.P126.TabStop = False
        '
        'P128
        '
        Me.P128.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P128.Location = New System.Drawing.Point(15, 24)
        Me.P128.Margin = New System.Windows.Forms.Padding(2)
        Me.P128.Name = "P128"
        Me.P128.Size = New System.Drawing.Size(134, 130)
        Me.P128.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P128.TabIndex = 232
        Me.P128.TabStop = False
        '
        'P129
        '
        Me.P129.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P129.Location = New System.Drawing.Point(6, 17)
        Me.P129.Margin = New System.Windows.Forms.Padding(2)
        Me.P129.Name = "P129"
        Me.P129.Size = New System.Drawing.Size(134, 130)
        Me.P129.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P129.TabIndex = 233
        Me.P129.TabStop = False
        '
        'P130
        '
        Me.P130.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P130.Location = New System.Drawing.Point(14, 17)
        Me.P130.Margin = New System.Windows.Forms.Padding(2)
        Me.P130.Name = "P130"
        Me.P130.Size = New System.Drawing.Size(134, 130)
        Me.P130.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P130.TabIndex = 234
        Me.P130.TabStop = False
        '
        'P131
        '
        Me.P131.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P131.Location = New System.Drawing.Point(12, 17)
        Me.P131.Margin = New System.Windows.Forms.Padding(2)
        Me.P131.Name = "P131"
        Me.P131.Size = New System.Drawing.Size(134, 130)
        Me.P131.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P131.TabIndex = 235
        Me.P131.TabStop = False
        '
        'P132
        '
        Me.P132.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P132.Location = New System.Drawing.Point(19, 11)
        Me.P132.Margin = New System.Windows.Forms.Padding(2)
        Me.P132.Name = "P132"
        Me.P132.Size = New System.Drawing.Size(134, 130)
        Me.P132.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P132.TabIndex = 236
        Me.P132.TabStop = False
        '
        'P133
        '
        Me.P133.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P133.Location = New System.Drawing.Point(9, 17)
        Me.P133.Margin = New System.Windows.Forms.Padding(2)
        Me.P133.Name = "P133"
        Me.P133.Size = New System.Drawing.Size(134, 130)
        Me.P133.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P133.TabIndex = 237
        Me.P133.TabStop = False
        '
        'P134
        '
        Me.P134.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P134.Location = New System.Drawing.Point(19, 17)
        Me.P134.Margin = New System.Windows.Forms.Padding(2)
        Me.P134.Name = "P134"
        Me.P134.Size = New System.Drawing.Size(134, 130)
        Me.P134.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P134.TabIndex = 238
        Me.P134.TabStop = False
        '
        'P135
        '
        Me.P135.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P135.Location = New System.Drawing.Point(19, 11)
        Me.P135.Margin = New System.Windows.Forms.Padding(2)
        Me.P135.Name = "P135"
        Me.P135.Size = New System.Drawing.Size(134, 130)
        Me.P135.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P135.TabIndex = 239
        Me.P135.TabStop = False
        '
        'P136
        '
        Me.P136.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P136.Location = New System.Drawing.Point(18, 17)
        Me.P136.Margin = New System.Windows.Forms.Padding(2)
        Me.P136.Name = "P136"
        Me.P136.Size = New System.Drawing.Size(134, 130)
        Me.P136.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P136.TabIndex = 240
        Me.P136.TabStop = False
        '
        'P137
        '
        Me.P137.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P137.Location = New System.Drawing.Point(12, 11)
        Me.P137.Margin = New System.Windows.Forms.Padding(2)
        Me.P137.Name = "P137"
        Me.P137.Size = New System.Drawing.Size(134, 130)
        Me.P137.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P137.TabIndex = 241
        Me.P137.TabStop = False
        '
        'P138
        '
        Me.P138.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P138.Location = New System.Drawing.Point(18, 17)
        Me.P138.Margin = New System.Windows.Forms.Padding(2)
        Me.P138.Name = "P138"
        Me.P138.Size = New System.Drawing.Size(134, 130)
        Me.P138.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P138.TabIndex = 242
        Me.P138.TabStop = False
        '
        'P139
        '
        Me.P139.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P139.Location = New System.Drawing.Point(14, 24)
        Me.P139.Margin = New System.Windows.Forms.Padding(2)
        Me.P139.Name = "P139"
        Me.P139.Size = New System.Drawing.Size(134, 130)
        Me.P139.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P139.TabIndex = 243
        Me.P139.TabStop = False
        '
        'P140
        '
        Me.P140.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P140.Location = New System.Drawing.Point(12, 24)
        Me.P140.Margin = New System.Windows.Forms.Padding(2)
        Me.P140.Name = "P140"
        Me.P140.Size = New System.Drawing.Size(134, 130)
        Me.P140.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P140.TabIndex = 244
        Me.P140.TabStop = False
        '
        'P141
        '
        Me.P141.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P141.Location = New System.Drawing.Point(33, 24)
        Me.P141.Margin = New System.Windows.Forms.Padding(2)
        Me.P141.Name = "P141"
        Me.P141.Size = New System.Drawing.Size(134, 130)
        Me.P141.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P141.TabIndex = 245
        Me.P141.TabStop = False
        '
        'P142
        '
        Me.P142.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P142.Location = New System.Drawing.Point(14, 24)
        Me.P142.Margin = New System.Windows.Forms.Padding(2)
        Me.P142.Name = "P142"
        Me.P142.Size = New System.Drawing.Size(134, 130)
        Me.P142.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P142.TabIndex = 246
        Me.P142.TabStop = False
        '
        'P143
        '
        Me.P143.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P143.Location = New System.Drawing.Point(33, 26)
        Me.P143.Margin = New System.Windows.Forms.Padding(2)
        Me.P143.Name = "P143"
        Me.P143.Size = New System.Drawing.Size(134, 130)
        Me.P143.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P143.TabIndex = 247
        Me.P143.TabStop = False
        '
        'P144
        '
        Me.P144.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P144.Location = New System.Drawing.Point(19, 26)
        Me.P144.Margin = New System.Windows.Forms.Padding(2)
        Me.P144.Name = "P144"
        Me.P144.Size = New System.Drawing.Size(134, 130)
        Me.P144.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P144.TabIndex = 248
        Me.P144.TabStop = False
        '
        'P145
        '
        Me.P145.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P145.Location = New System.Drawing.Point(18, 24)
        Me.P145.Margin = New System.Windows.Forms.Padding(2)
        Me.P145.Name = "P145"
        Me.P145.Size = New System.Drawing.Size(134, 130)
        Me.P145.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P145.TabIndex = 249
        Me.P145.TabStop = False
        '
        'P146
        '
        Me.P146.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P146.Location = New System.Drawing.Point(19, 24)
        Me.P146.Margin = New System.Windows.Forms.Padding(2)
        Me.P146.Name = "P146"
        Me.P146.Size = New System.Drawing.Size(134, 130)
        Me.P146.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P146.TabIndex = 250
        Me.P146.TabStop = False
        '
        'P147
        '
        Me.P147.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P147.Location = New System.Drawing.Point(9, 29)
        Me.P147.Margin = New System.Windows.Forms.Padding(2)
        Me.P147.Name = "P147"
        Me.P147.Size = New System.Drawing.Size(134, 130)
        Me.P147.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P147.TabIndex = 251
        Me.P147.TabStop = False
        '
        'P148
        '
        Me.P148.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P148.Location = New System.Drawing.Point(18, 29)
        Me.P148.Margin = New System.Windows.Forms.Padding(2)
        Me.P148.Name = "P148"
        Me.P148.Size = New System.Drawing.Size(134, 130)
        Me.P148.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P148.TabIndex = 252
        Me.P148.TabStop = False
        '
        'P149
        '
        Me.P149.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P149.Location = New System.Drawing.Point(14, 29)
        Me.P149.Margin = New System.Windows.Forms.Padding(2)
        Me.P149.Name = "P149"
        Me.P149.Size = New System.Drawing.Size(134, 130)
        Me.P149.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P149.TabIndex = 253
        Me.P149.TabStop = False
        '
        'P150
        '
        Me.P150.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P150.Location = New System.Drawing.Point(19, 24)
        Me.P150.Margin = New System.Windows.Forms.Padding(2)
        Me.P150.Name = "P150"
        Me.P150.Size = New System.Drawing.Size(134, 130)
        Me.P150.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P150.TabIndex = 254
        Me.P150.TabStop = False
        '
        'P151
        '
        Me.P151.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P151.Location = New System.Drawing.Point(33, 31)
        Me.P151.Margin = New System.Windows.Forms.Padding(2)
        Me.P151.Name = "P151"
        Me.P151.Size = New System.Drawing.Size(134, 130)
        Me.P151.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P151.TabIndex = 255
        Me.P151.TabStop = False
        '
        'P152
        '
        Me.P152.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P152.Location = New System.Drawing.Point(19, 34)
        Me.P152.Margin = New System.Windows.Forms.Padding(2)
        Me.P152.Name = "P152"
        Me.P152.Size = New System.Drawing.Size(134, 130)
        Me.P152.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P152.TabIndex = 256
        Me.P152.TabStop = False
        '
        'P153
        '
        Me.P153.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P153.Location = New System.Drawing.Point(15, 42)
        Me.P153.Margin = New System.Windows.Forms.Padding(2)
        Me.P153.Name = "P153"
        Me.P153.Size = New System.Drawing.Size(134, 130)
        Me.P153.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P153.TabIndex = 257
        Me.P153.TabStop = False
        '
        'P154
        '
        Me.P154.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P154.Location = New System.Drawing.Point(12, 42)
        Me.P154.Margin = New System.Windows.Forms.Padding(2)
        Me.P154.Name = "P154"
        Me.P154.Size = New System.Drawing.Size(134, 130)
        Me.P154.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P154.TabIndex = 258
        Me.P154.TabStop = False
        '
        'P155
        '
        Me.P155.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P155.Location = New System.Drawing.Point(14, 45)
        Me.P155.Margin = New System.Windows.Forms.Padding(2)
        Me.P155.Name = "P155"
        Me.P155.Size = New System.Drawing.Size(134, 130)
        Me.P155.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P155.TabIndex = 259
        Me.P155.TabStop = False
        '
        'P156
        '
        Me.P156.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P156.Location = New System.Drawing.Point(19, 45)
        Me.P156.Margin = New System.Windows.Forms.Padding(2)
        Me.P156.Name = "P156"
        Me.P156.Size = New System.Drawing.Size(134, 130)
        Me.P156.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P156.TabIndex = 260
        Me.P156.TabStop = False
        '
        'P157
        '
        Me.P157.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P157.Location = New System.Drawing.Point(9, 36)
        Me.P157.Margin = New System.Windows.Forms.Padding(2)
        Me.P157.Name = "P157"
        Me.P157.Size = New System.Drawing.Size(134, 130)
        Me.P157.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P157.TabIndex = 261
        Me.P157.TabStop = False
        '
        'P158
        '
        Me.P158.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P158.Location = New System.Drawing.Point(33, 44)
        Me.P158.Margin = New System.Windows.Forms.Padding(2)
        Me.P158.Name = "P158"
        Me.P158.Size = New System.Drawing.Size(134, 130)
        Me.P158.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P158.TabIndex = 262
        Me.P158.TabStop = False
        '
        'P159
        '
        Me.P159.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P159.Location = New System.Drawing.Point(15, 45)
        Me.P159.Margin = New System.Windows.Forms.Padding(2)
        Me.P159.Name = "P159"
        Me.P159.Size = New System.Drawing.Size(134, 130)
        Me.P159.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P159.TabIndex = 263
        Me.P159.TabStop = False
        '
        'P160
        '
        Me.P160.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P160.Location = New System.Drawing.Point(19, 42)
        Me.P160.Margin = New System.Windows.Forms.Padding(2)
        Me.P160.Name = "P160"
        Me.P160.Size = New System.Drawing.Size(134, 130)
        Me.P160.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P160.TabIndex = 264
        Me.P160.TabStop = False
        '
        'P161
        '
        Me.P161.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P161.Location = New System.Drawing.Point(18, 42)
        Me.P161.Margin = New System.Windows.Forms.Padding(2)
        Me.P161.Name = "P161"
        Me.P161.Size = New System.Drawing.Size(134, 130)
        Me.P161.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P161.TabIndex = 265
        Me.P161.TabStop = False
        '
        'P162
        '
        Me.P162.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P162.Location = New System.Drawing.Point(33, 45)
        Me.P162.Margin = New System.Windows.Forms.Padding(2)
        Me.P162.Name = "P162"
        Me.P162.Size = New System.Drawing.Size(134, 130)
        Me.P162.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P162.TabIndex = 266
        Me.P162.TabStop = False
        '
        'P163
        '
        Me.P163.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P163.Location = New System.Drawing.Point(14, 45)
        Me.P163.Margin = New System.Windows.Forms.Padding(2)
        Me.P163.Name = "P163"
        Me.P163.Size = New System.Drawing.Size(134, 130)
        Me.P163.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P163.TabIndex = 267
        Me.P163.TabStop = False
        '
        'P164
        '
        Me.P164.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P164.Location = New System.Drawing.Point(14, 43)
        Me.P164.Margin = New System.Windows.Forms.Padding(2)
        Me.P164.Name = "P164"
        Me.P164.Size = New System.Drawing.Size(134, 130)
        Me.P164.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P164.TabIndex = 268
        Me.P164.TabStop = False
        '
        'P165
        '
        Me.P165.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P165.Location = New System.Drawing.Point(14, 42)
        Me.P165.Margin = New System.Windows.Forms.Padding(2)
        Me.P165.Name = "P165"
        Me.P165.Size = New System.Drawing.Size(134, 130)
        Me.P165.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P165.TabIndex = 269
        Me.P165.TabStop = False
        '
        'P166
        '
        Me.P166.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P166.Location = New System.Drawing.Point(6, 36)
        Me.P166.Margin = New System.Windows.Forms.Padding(2)
        Me.P166.Name = "P166"
        Me.P166.Size = New System.Drawing.Size(134, 130)
        Me.P166.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P166.TabIndex = 270
        Me.P166.TabStop = False
        '
        'P167
        '
        Me.P167.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P167.Location = New System.Drawing.Point(14, 42)
        Me.P167.Margin = New System.Windows.Forms.Padding(2)
        Me.P167.Name = "P167"
        Me.P167.Size = New System.Drawing.Size(134, 130)
        Me.P167.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P167.TabIndex = 271
        Me.P167.TabStop = False
        '
        'P168
        '
        Me.P168.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P168.Location = New System.Drawing.Point(19, 42)
        Me.P168.Margin = New System.Windows.Forms.Padding(2)
        Me.P168.Name = "P168"
        Me.P168.Size = New System.Drawing.Size(134, 130)
        Me.P168.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P168.TabIndex = 272
        Me.P168.TabStop = False
        '
        'P169
        '
        Me.P169.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P169.Location = New System.Drawing.Point(15, 45)
        Me.P169.Margin = New System.Windows.Forms.Padding(2)
        Me.P169.Name = "P169"
        Me.P169.Size = New System.Drawing.Size(134, 130)
        Me.P169.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P169.TabIndex = 273
        Me.P169.TabStop = False
        '
        'P170
        '
        Me.P170.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P170.Location = New System.Drawing.Point(15, 42)
        Me.P170.Margin = New System.Windows.Forms.Padding(2)
        Me.P170.Name = "P170"
        Me.P170.Size = New System.Drawing.Size(134, 130)
        Me.P170.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P170.TabIndex = 274
        Me.P170.TabStop = False
        '
        'P171
        '
        Me.P171.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P171.Location = New System.Drawing.Point(19, 35)
        Me.P171.Margin = New System.Windows.Forms.Padding(2)
        Me.P171.Name = "P171"
        Me.P171.Size = New System.Drawing.Size(134, 130)
        Me.P171.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P171.TabIndex = 275
        Me.P171.TabStop = False
        '
        'P172
        '
        Me.P172.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P172.Location = New System.Drawing.Point(18, 42)
        Me.P172.Margin = New System.Windows.Forms.Padding(2)
        Me.P172.Name = "P172"
        Me.P172.Size = New System.Drawing.Size(134, 130)
        Me.P172.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P172.TabIndex = 276
        Me.P172.TabStop = False
        '
        'P173
        '
        Me.P173.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P173.Location = New System.Drawing.Point(33, 42)
        Me.P173.Margin = New System.Windows.Forms.Padding(2)
        Me.P173.Name = "P173"
        Me.P173.Size = New System.Drawing.Size(134, 130)
        Me.P173.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P173.TabIndex = 277
        Me.P173.TabStop = False
        '
        'P174
        '
        Me.P174.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P174.Location = New System.Drawing.Point(14, 42)
        Me.P174.Margin = New System.Windows.Forms.Padding(2)
        Me.P174.Name = "P174"
        Me.P174.Size = New System.Drawing.Size(134, 130)
        Me.P174.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P174.TabIndex = 278
        Me.P174.TabStop = False
        '
        'P175
        '
        Me.P175.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P175.Location = New System.Drawing.Point(15, 31)
        Me.P175.Margin = New System.Windows.Forms.Padding(2)
        Me.P175.Name = "P175"
        Me.P175.Size = New System.Drawing.Size(134, 130)
        Me.P175.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P175.TabIndex = 279
        Me.P175.TabStop = False
        '
        'P176
        '
        Me.P176.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P176.Location = New System.Drawing.Point(14, 33)
        Me.P176.Margin = New System.Windows.Forms.Padding(2)
        Me.P176.Name = "P176"
        Me.P176.Size = New System.Drawing.Size(134, 130)
        Me.P176.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P176.TabIndex = 280
        Me.P176.TabStop = False
        '
        'P177
        '
        Me.P177.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P177.Location = New System.Drawing.Point(18, 33)
        Me.P177.Margin = New System.Windows.Forms.Padding(2)
        Me.P177.Name = "P177"
        Me.P177.Size = New System.Drawing.Size(134, 130)
        Me.P177.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P177.TabIndex = 281
        Me.P177.TabStop = False
        '
        'P178
        '
        Me.P178.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P178.Location = New System.Drawing.Point(19, 45)
        Me.P178.Margin = New System.Windows.Forms.Padding(2)
        Me.P178.Name = "P178"
        Me.P178.Size = New System.Drawing.Size(134, 130)
        Me.P178.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P178.TabIndex = 282
        Me.P178.TabStop = False
        '
        'P179
        '
        Me.P179.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P179.Location = New System.Drawing.Point(19, 42)
        Me.P179.Margin = New System.Windows.Forms.Padding(2)
        Me.P179.Name = "P179"
        Me.P179.Size = New System.Drawing.Size(134, 130)
        Me.P179.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P179.TabIndex = 283
        Me.P179.TabStop = False
        '
        'P180
        '
        Me.P180.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P180.Location = New System.Drawing.Point(19, 31)
        Me.P180.Margin = New System.Windows.Forms.Padding(2)
        Me.P180.Name = "P180"
        Me.P180.Size = New System.Drawing.Size(134, 130)
        Me.P180.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P180.TabIndex = 284
        Me.P180.TabStop = False
        '
        'P181
        '
        Me.P181.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P181.Location = New System.Drawing.Point(33, 36)
        Me.P181.Margin = New System.Windows.Forms.Padding(2)
        Me.P181.Name = "P181"
        Me.P181.Size = New System.Drawing.Size(134, 130)
        Me.P181.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P181.TabIndex = 285
        Me.P181.TabStop = False
        '
        'P182
        '
        Me.P182.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P182.Location = New System.Drawing.Point(33, 36)
        Me.P182.Margin = New System.Windows.Forms.Padding(2)
        Me.P182.Name = "P182"
        Me.P182.Size = New System.Drawing.Size(134, 130)
        Me.P182.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P182.TabIndex = 286
        Me.P182.TabStop = False
        '
        'P183
        '
        Me.P183.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P183.Location = New System.Drawing.Point(19, 29)
        Me.P183.Margin = New System.Windows.Forms.Padding(2)
        Me.P183.Name = "P183"
        Me.P183.Size = New System.Drawing.Size(134, 130)
        Me.P183.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P183.TabIndex = 287
        Me.P183.TabStop = False
        '
        'P184
        '
        Me.P184.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P184.Location = New System.Drawing.Point(18, 29)
        Me.P184.Margin = New System.Windows.Forms.Padding(2)
        Me.P184.Name = "P184"
        Me.P184.Size = New System.Drawing.Size(134, 130)
        Me.P184.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P184.TabIndex = 288
        Me.P184.TabStop = False
        '
        'P185
        '
        Me.P185.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P185.Location = New System.Drawing.Point(19, 30)
        Me.P185.Margin = New System.Windows.Forms.Padding(2)
        Me.P185.Name = "P185"
        Me.P185.Size = New System.Drawing.Size(134, 130)
        Me.P185.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P185.TabIndex = 289
        Me.P185.TabStop = False
        '
        'P186
        '
        Me.P186.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P186.Location = New System.Drawing.Point(14, 11)
        Me.P186.Margin = New System.Windows.Forms.Padding(2)
        Me.P186.Name = "P186"
        Me.P186.Size = New System.Drawing.Size(134, 130)
        Me.P186.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P186.TabIndex = 290
        Me.P186.TabStop = False
        '
        'P187
        '
        Me.P187.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P187.Location = New System.Drawing.Point(14, 24)
        Me.P187.Margin = New System.Windows.Forms.Padding(2)
        Me.P187.Name = "P187"
        Me.P187.Size = New System.Drawing.Size(134, 130)
        Me.P187.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P187.TabIndex = 291
        Me.P187.TabStop = False
        '
        'P188
        '
        Me.P188.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P188.Location = New System.Drawing.Point(18, 24)
        Me.P188.Margin = New System.Windows.Forms.Padding(2)
        Me.P188.Name = "P188"
        Me.P188.Size = New System.Drawing.Size(134, 130)
        Me.P188.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P188.TabIndex = 292
        Me.P188.TabStop = False
        '
        'P189
        '
        Me.P189.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P189.Location = New System.Drawing.Point(6, 30)
        Me.P189.Margin = New System.Windows.Forms.Padding(2)
        Me.P189.Name = "P189"
        Me.P189.Size = New System.Drawing.Size(134, 130)
        Me.P189.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P189.TabIndex = 293
        Me.P189.TabStop = False
        '
        'P190
        '
        Me.P190.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P190.Location = New System.Drawing.Point(14, 26)
        Me.P190.Margin = New System.Windows.Forms.Padding(2)
        Me.P190.Name = "P190"
        Me.P190.Size = New System.Drawing.Size(134, 130)
        Me.P190.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P190.TabIndex = 294
        Me.P190.TabStop = False
        '
        'P191
        '
        Me.P191.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P191.Location = New System.Drawing.Point(9, 24)
        Me.P191.Margin = New System.Windows.Forms.Padding(2)
        Me.P191.Name = "P191"
        Me.P191.Size = New System.Drawing.Size(134, 130)
        Me.P191.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P191.TabIndex = 295
        Me.P191.TabStop = False
        '
        'P192
        '
        Me.P192.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P192.Location = New System.Drawing.Point(19, 24)
        Me.P192.Margin = New System.Windows.Forms.Padding(2)
        Me.P192.Name = "P192"
        Me.P192.Size = New System.Drawing.Size(134, 130)
        Me.P192.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P192.TabIndex = 296
        Me.P192.TabStop = False
        '
        'P193
        '
        Me.P193.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P193.Location = New System.Drawing.Point(18, 31)
        Me.P193.Margin = New System.Windows.Forms.Padding(2)
        Me.P193.Name = "P193"
        Me.P193.Size = New System.Drawing.Size(134, 130)
        Me.P193.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P193.TabIndex = 297
        Me.P193.TabStop = False
        '
        'P194
        '
        Me.P194.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P194.Location = New System.Drawing.Point(34, 32)
        Me.P194.Margin = New System.Windows.Forms.Padding(2)
        Me.P194.Name = "P194"
        Me.P194.Size = New System.Drawing.Size(134, 130)
        Me.P194.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P194.TabIndex = 298
        Me.P194.TabStop = False
        '
        'P195
        '
        Me.P195.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P195.Location = New System.Drawing.Point(14, 36)
        Me.P195.Margin = New System.Windows.Forms.Padding(2)
        Me.P195.Name = "P195"
        Me.P195.Size = New System.Drawing.Size(134, 130)
        Me.P195.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P195.TabIndex = 299
        Me.P195.TabStop = False
        '
        'P196
        '
        Me.P196.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P196.Location = New System.Drawing.Point(14, 28)
        Me.P196.Margin = New System.Windows.Forms.Padding(2)
        Me.P196.Name = "P196"
        Me.P196.Size = New System.Drawing.Size(134, 130)
        Me.P196.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P196.TabIndex = 300
        Me.P196.TabStop = False
        '
        'P197
        '
        Me.P197.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P197.Location = New System.Drawing.Point(18, 30)
        Me.P197.Margin = New System.Windows.Forms.Padding(2)
        Me.P197.Name = "P197"
        Me.P197.Size = New System.Drawing.Size(134, 130)
        Me.P197.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P197.TabIndex = 301
        Me.P197.TabStop = False
        '
        'P198
        '
        Me.P198.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P198.Location = New System.Drawing.Point(18, 35)
        Me.P198.Margin = New System.Windows.Forms.Padding(2)
        Me.P198.Name = "P198"
        Me.P198.Size = New System.Drawing.Size(134, 130)
        Me.P198.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P198.TabIndex = 302
        Me.P198.TabStop = False
        '
        'P199
        '
        Me.P199.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P199.Location = New System.Drawing.Point(33, 29)
        Me.P199.Margin = New System.Windows.Forms.Padding(2)
        Me.P199.Name = "P199"
        Me.P199.Size = New System.Drawing.Size(134, 130)
        Me.P199.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P199.TabIndex = 303
        Me.P199.TabStop = False
        '
        'P127
        '
        Me.P127.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P127.Location = New System.Drawing.Point(33, 43)
        Me.P127.Margin = New System.Windows.Forms.Padding(2)
        Me.P127.Name = "P127"
        Me.P127.Size = New System.Drawing.Size(134, 130)
        Me.P127.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P127.TabIndex = 304
        Me.P127.TabStop = False
        '
        'VScrollBar1
        '
        Me.VScrollBar1.Dock = System.Windows.Forms.DockStyle.Right
        Me.VScrollBar1.Location = New System.Drawing.Point(997, 0)
        Me.VScrollBar1.Name = "VScrollBar1"
        Me.VScrollBar1.Size = New System.Drawing.Size(16, 516)
        Me.VScrollBar1.TabIndex = 4
        Me.VScrollBar1.TabStop = True
        Me.VScrollBar1.Visible = False
        '
        'Panel9
        '
        Me.Panel9.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.Panel9.ContextMenuStrip = Me.ContextMenuStrip5
        Me.Panel9.Controls.Add(Me.VScrollBar1)
        Me.Panel9.Controls.Add(Me.P127)
        Me.Panel9.Controls.Add(Me.P199)
        Me.Panel9.Controls.Add(Me.P198)
        Me.Panel9.Controls.Add(Me.P197)
        Me.Panel9.Controls.Add(Me.P196)
        Me.Panel9.Controls.Add(Me.P195)
        Me.Panel9.Controls.Add(Me.P194)
        Me.Panel9.Controls.Add(Me.P193)
        Me.Panel9.Controls.Add(Me.P192)
        Me.Panel9.Controls.Add(Me.P191)
        Me.Panel9.Controls.Add(Me.P190)
        Me.Panel9.Controls.Add(Me.P189)
        Me.Panel9.Controls.Add(Me.P188)
        Me.Panel9.Controls.Add(Me.P187)
        Me.Panel9.Controls.Add(Me.P186)
        Me.Panel9.Controls.Add(Me.P185)
        Me.Panel9.Controls.Add(Me.P184)
        Me.Panel9.Controls.Add(Me.P183)
        Me.Panel9.Controls.Add(Me.P182)
        Me.Panel9.Controls.Add(Me.P181)
        Me.Panel9.Controls.Add(Me.P180)
        Me.Panel9.Controls.Add(Me.P179)
        Me.Panel9.Controls.Add(Me.P178)
        Me.Panel9.Controls.Add(Me.P177)
        Me.Panel9.Controls.Add(Me.P176)
        Me.Panel9.Controls.Add(Me.P175)
        Me.Panel9.Controls.Add(Me.P174)
        Me.Panel9.Controls.Add(Me.P173)
        Me.Panel9.Controls.Add(Me.P172)
        Me.Panel9.Controls.Add(Me.P171)
        Me.Panel9.Controls.Add(Me.P170)
        Me.Panel9.Controls.Add(Me.P169)
        Me.Panel9.Controls.Add(Me.P168)
        Me.Panel9.Controls.Add(Me.P167)
        Me.Panel9.Controls.Add(Me.P166)
        Me.Panel9.Controls.Add(Me.P165)
        Me.Panel9.Controls.Add(Me.P164)
        Me.Panel9.Controls.Add(Me.P163)
        Me.Panel9.Controls.Add(Me.P162)
        Me.Panel9.Controls.Add(Me.P161)
        Me.Panel9.Controls.Add(Me.P160)
        Me.Panel9.Controls.Add(Me.P159)
        Me.Panel9.Controls.Add(Me.P158)
        Me.Panel9.Controls.Add(Me.P157)
        Me.Panel9.Controls.Add(Me.P156)
        Me.Panel9.Controls.Add(Me.P155)
        Me.Panel9.Controls.Add(Me.P154)
        Me.Panel9.Controls.Add(Me.P153)
        Me.Panel9.Controls.Add(Me.P152)
        Me.Panel9.Controls.Add(Me.P151)
        Me.Panel9.Controls.Add(Me.P150)
        Me.Panel9.Controls.Add(Me.P149)
        Me.Panel9.Controls.Add(Me.P148)
        Me.Panel9.Controls.Add(Me.P147)
        Me.Panel9.Controls.Add(Me.P146)
        Me.Panel9.Controls.Add(Me.P145)
        Me.Panel9.Controls.Add(Me.P144)
        Me.Panel9.Controls.Add(Me.P143)
        Me.Panel9.Controls.Add(Me.P142)
        Me.Panel9.Controls.Add(Me.P141)
        Me.Panel9.Controls.Add(Me.P140)
        Me.Panel9.Controls.Add(Me.P139)
        Me.Panel9.Controls.Add(Me.P138)
        Me.Panel9.Controls.Add(Me.P137)
        Me.Panel9.Controls.Add(Me.P136)
        Me.Panel9.Controls.Add(Me.P135)
        Me.Panel9.Controls.Add(Me.P134)
        Me.Panel9.Controls.Add(Me.P133)
        Me.Panel9.Controls.Add(Me.P132)
        Me.Panel9.Controls.Add(Me.P131)
        Me.Panel9.Controls.Add(Me.P130)
        Me.Panel9.Controls.Add(Me.P129)
        Me.Panel9.Controls.Add(Me.P128)
        Me.Panel9.Controls.Add(Me.P126)
        Me.Panel9.Controls.Add(Me.P125)
        Me.Panel9.Controls.Add(Me.P124)
        Me.Panel9.Controls.Add(Me.P123)
        Me.Panel9.Controls.Add(Me.P122)
        Me.Panel9.Controls.Add(Me.P121)
        Me.Panel9.Controls.Add(Me.P120)
        Me.Panel9.Controls.Add(Me.P119)
        Me.Panel9.Controls.Add(Me.P118)
        Me.Panel9.Controls.Add(Me.P117)
        Me.Panel9.Controls.Add(Me.P116)
        Me.Panel9.Controls.Add(Me.P115)
        Me.Panel9.Controls.Add(Me.P114)
        Me.Panel9.Controls.Add(Me.P113)
        Me.Panel9.Controls.Add(Me.P112)
        Me.Panel9.Controls.Add(Me.P111)
        Me.Panel9.Controls.Add(Me.P110)
        Me.Panel9.Controls.Add(Me.P109)
        Me.Panel9.Controls.Add(Me.P108)
        Me.Panel9.Controls.Add(Me.P107)
        Me.Panel9.Controls.Add(Me.P106)
        Me.Panel9.Controls.Add(Me.P105)
        Me.Panel9.Controls.Add(Me.P104)
        Me.Panel9.Controls.Add(Me.P103)
        Me.Panel9.Controls.Add(Me.P102)
        Me.Panel9.Controls.Add(Me.P101)
        Me.Panel9.Controls.Add(Me.P100)
        Me.Panel9.Controls.Add(Me.P20)
        Me.Panel9.Controls.Add(Me.P99)
        Me.Panel9.Controls.Add(Me.P98)
        Me.Panel9.Controls.Add(Me.P97)
        Me.Panel9.Controls.Add(Me.P96)
        Me.Panel9.Controls.Add(Me.P95)
        Me.Panel9.Controls.Add(Me.P94)
        Me.Panel9.Controls.Add(Me.P93)
        Me.Panel9.Controls.Add(Me.P92)
        Me.Panel9.Controls.Add(Me.P91)
        Me.Panel9.Controls.Add(Me.P90)
        Me.Panel9.Controls.Add(Me.P89)
        Me.Panel9.Controls.Add(Me.P88)
        Me.Panel9.Controls.Add(Me.P87)
        Me.Panel9.Controls.Add(Me.P86)
        Me.Panel9.Controls.Add(Me.P85)
        Me.Panel9.Controls.Add(Me.P84)
        Me.Panel9.Controls.Add(Me.P83)
        Me.Panel9.Controls.Add(Me.P82)
        Me.Panel9.Controls.Add(Me.P81)
        Me.Panel9.Controls.Add(Me.P80)

    End Sub

End Class
