Partial Class ReservarHabitaciones2
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        '
        'Buttonh201
        '
        Me.Buttonh201.Text = "201"
        Me.Buttonh201.UseVisualStyleBackColor = True
        '
        'CheckBoxh258
        '
        Me.CheckBoxh258.AutoSize = True
        Me.CheckBoxh258.Location = New System.Drawing.Point(687, 643)
        Me.CheckBoxh258.Name = "CheckBoxh258"
        Me.CheckBoxh258.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh258.TabIndex = 109
        Me.CheckBoxh258.UseVisualStyleBackColor = True
        '
        'CheckBoxh210
        '
        Me.CheckBoxh210.AutoSize = True
        Me.CheckBoxh210.Location = New System.Drawing.Point(89, 467)
        Me.CheckBoxh210.Name = "CheckBoxh210"
        Me.CheckBoxh210.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh210.TabIndex = 27
        Me.CheckBoxh210.UseVisualStyleBackColor = True
        '
        'CheckBoxh212
        '
        Me.CheckBoxh212.AutoSize = True
        Me.CheckBoxh212.Location = New System.Drawing.Point(125, 467)
        Me.CheckBoxh212.Name = "CheckBoxh212"
        Me.CheckBoxh212.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh212.TabIndex = 28
        Me.CheckBoxh212.UseVisualStyleBackColor = True
        '
        'CheckBoxh256
        '
        Me.CheckBoxh256.AutoSize = True
        Me.CheckBoxh256.Location = New System.Drawing.Point(608, 643)
        Me.CheckBoxh256.Name = "CheckBoxh256"
        Me.CheckBoxh256.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh256.TabIndex = 107
        Me.CheckBoxh256.UseVisualStyleBackColor = True
        '
        'CheckBoxh214
        '
        Me.CheckBoxh214.AutoSize = True
        Me.CheckBoxh214.Location = New System.Drawing.Point(166, 467)
        Me.CheckBoxh214.Name = "CheckBoxh214"
        Me.CheckBoxh214.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh214.TabIndex = 29
        Me.CheckBoxh214.UseVisualStyleBackColor = True
        '
        'Panel2dchlat
        '
        Me.Panel2dchlat.Controls.Add(Me.Buttonbaño9)
        Me.Panel2dchlat.Controls.Add(Me.Buttonh255)
        Me.Panel2dchlat.Controls.Add(Me.Buttonh254)
        Me.Panel2dchlat.Controls.Add(Me.Buttonh253)
        Me.Panel2dchlat.Controls.Add(Me.Buttonh252)
        Me.Panel2dchlat.Location = New System.Drawing.Point(960, 392)
        Me.Panel2dchlat.Name = "Panel2dchlat"
        Me.Panel2dchlat.Size = New System.Drawing.Size(40, 141)
        Me.Panel2dchlat.TabIndex = 37
        '
        'Buttonbaño9
        '
        Me.Buttonbaño9.BackColor = System.Drawing.Color.Black
        Me.Buttonbaño9.Dock = System.Windows.Forms.DockStyle.Top
        Me.Buttonbaño9.Enabled = False
        Me.Buttonbaño9.Location = New System.Drawing.Point(0, 118)
        Me.Buttonbaño9.Name = "Buttonbaño9"
        Me.Buttonbaño9.Size = New System.Drawing.Size(40, 21)
        Me.Buttonbaño9.TabIndex = 138
        Me.Buttonbaño9.UseVisualStyleBackColor = False
        '
        'Buttonh255
        '
        Me.Buttonh255.BackColor = System.Drawing.Color.LightSkyBlue
        Me.Buttonh255.Dock = System.Windows.Forms.DockStyle.Top
        Me.Buttonh255.Enabled = False
        Me.Buttonh255.FlatAppearance.BorderSize = 0
        Me.Buttonh255.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Buttonh255.Location = New System.Drawing.Point(0, 88)
        Me.Buttonh255.Name = "Buttonh255"
        Me.Buttonh255.Size = New System.Drawing.Size(40, 30)
        Me.Buttonh255.TabIndex = 25
        Me.Buttonh255.Text = "255"
        Me.Buttonh255.UseVisualStyleBackColor = False
        '
        'Buttonh254
        '
        Me.Buttonh254.Dock = System.Windows.Forms.DockStyle.Top
        Me.Buttonh254.FlatAppearance.BorderSize = 0
        Me.Buttonh254.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Buttonh254.Location = New System.Drawing.Point(0, 58)
        Me.Buttonh254.Name = "Buttonh254"
        Me.Buttonh254.Size = New System.Drawing.Size(40, 30)
        Me.Buttonh254.TabIndex = 24
        Me.Buttonh254.Text = "254"
        Me.Buttonh254.UseVisualStyleBackColor = True
        '
        'Buttonh253
        '
        Me.Buttonh253.Dock = System.Windows.Forms.DockStyle.Top
        Me.Buttonh253.FlatAppearance.BorderSize = 0
        Me.Buttonh253.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Buttonh253.Location = New System.Drawing.Point(0, 29)
        Me.Buttonh253.Name = "Buttonh253"
        Me.Buttonh253.Size = New System.Drawing.Size(40, 29)
        Me.Buttonh253.TabIndex = 23
        Me.Buttonh253.Text = "253"
        Me.Buttonh253.UseVisualStyleBackColor = True
        '
        'Buttonh252
        '
        Me.Buttonh252.Dock = System.Windows.Forms.DockStyle.Top
        Me.Buttonh252.FlatAppearance.BorderSize = 0
        Me.Buttonh252.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Buttonh252.Location = New System.Drawing.Point(0, 0)
        Me.Buttonh252.Name = "Buttonh252"
        Me.Buttonh252.Size = New System.Drawing.Size(40, 29)
        Me.Buttonh252.TabIndex = 22
        Me.Buttonh252.Text = "252"
        Me.Buttonh252.UseVisualStyleBackColor = True
        '
        'Buttonh257
        '
        Me.Buttonh257.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh257.FlatAppearance.BorderSize = 0
        Me.Buttonh257.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Buttonh257.Location = New System.Drawing.Point(40, 0)
        Me.Buttonh257.Name = "Buttonh257"
        Me.Buttonh257.Size = New System.Drawing.Size(40, 29)
        Me.Buttonh257.TabIndex = 18
        Me.Buttonh257.Text = "257"
        Me.Buttonh257.UseVisualStyleBackColor = True
        '
        'CheckBoxh257
        '
        Me.CheckBoxh257.AutoSize = True
        Me.CheckBoxh257.Location = New System.Drawing.Point(648, 643)
        Me.CheckBoxh257.Name = "CheckBoxh257"
        Me.CheckBoxh257.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh257.TabIndex = 108
        Me.CheckBoxh257.UseVisualStyleBackColor = True
        '
        'Panel2dchabaj
        '
        Me.Panel2dchabaj.Controls.Add(Me.Buttonh261)
        Me.Panel2dchabaj.Controls.Add(Me.Buttonh260)
        Me.Panel2dchabaj.Controls.Add(Me.Buttonh259)
        Me.Panel2dchabaj.Controls.Add(Me.Buttonh258)
        Me.Panel2dchabaj.Controls.Add(Me.Buttonh257)
        Me.Panel2dchabaj.Controls.Add(Me.Buttonh256)
        Me.Panel2dchabaj.Location = New System.Drawing.Point(594, 608)
        Me.Panel2dchabaj.Name = "Panel2dchabaj"
        Me.Panel2dchabaj.Size = New System.Drawing.Size(241, 29)
        Me.Panel2dchabaj.TabIndex = 39
        '
        'Buttonh261
        '
        Me.Buttonh261.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh261.FlatAppearance.BorderSize = 0
        Me.Buttonh261.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Buttonh261.Location = New System.Drawing.Point(200, 0)
        Me.Buttonh261.Name = "Buttonh261"
        Me.Buttonh261.Size = New System.Drawing.Size(40, 29)
        Me.Buttonh261.TabIndex = 22
        Me.Buttonh261.Text = "261"
        Me.Buttonh261.UseVisualStyleBackColor = True
        '
        'CheckBoxh254
        '
        Me.CheckBoxh254.AutoSize = True
        Me.CheckBoxh254.Location = New System.Drawing.Point(1005, 456)
        Me.CheckBoxh254.Name = "CheckBoxh254"
        Me.CheckBoxh254.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh254.TabIndex = 97
        Me.CheckBoxh254.UseVisualStyleBackColor = True
        '
        'CheckBoxh253
        '
        Me.CheckBoxh253.AutoSize = True
        Me.CheckBoxh253.Location = New System.Drawing.Point(1005, 426)
        Me.CheckBoxh253.Name = "CheckBoxh253"
        Me.CheckBoxh253.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh253.TabIndex = 96
        Me.CheckBoxh253.UseVisualStyleBackColor = True
        '
        'CheckBoxh218
        '
        Me.CheckBoxh218.AutoSize = True
        Me.CheckBoxh218.Location = New System.Drawing.Point(265, 466)
        Me.CheckBoxh218.Name = "CheckBoxh218"
        Me.CheckBoxh218.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh218.TabIndex = 42
        Me.CheckBoxh218.UseVisualStyleBackColor = True
        '
        'CheckBoxh252
        '
        Me.CheckBoxh252.AutoSize = True
        Me.CheckBoxh252.Location = New System.Drawing.Point(1005, 398)
        Me.CheckBoxh252.Name = "CheckBoxh252"
        Me.CheckBoxh252.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh252.TabIndex = 95
        Me.CheckBoxh252.UseVisualStyleBackColor = True
        '
        'CheckBoxh220
        '
        Me.CheckBoxh220.AutoSize = True
        Me.CheckBoxh220.Location = New System.Drawing.Point(307, 466)
        Me.CheckBoxh220.Name = "CheckBoxh220"
        Me.CheckBoxh220.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh220.TabIndex = 43
        Me.CheckBoxh220.UseVisualStyleBackColor = True
        '
        'CheckBoxh222
        '
        Me.CheckBoxh222.AutoSize = True
        Me.CheckBoxh222.Location = New System.Drawing.Point(346, 466)
        Me.CheckBoxh222.Name = "CheckBoxh222"
        Me.CheckBoxh222.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh222.TabIndex = 44
        Me.CheckBoxh222.UseVisualStyleBackColor = True
        '
        'CheckBoxh224
        '
        Me.CheckBoxh224.AutoSize = True
        Me.CheckBoxh224.Location = New System.Drawing.Point(383, 466)
        Me.CheckBoxh224.Name = "CheckBoxh224"
        Me.CheckBoxh224.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh224.TabIndex = 45
        Me.CheckBoxh224.UseVisualStyleBackColor = True
        '
        'CheckBoxh226
        '
        Me.CheckBoxh226.AutoSize = True
        Me.CheckBoxh226.Location = New System.Drawing.Point(423, 466)
        Me.CheckBoxh226.Name = "CheckBoxh226"
        Me.CheckBoxh226.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh226.TabIndex = 46
        Me.CheckBoxh226.UseVisualStyleBackColor = True
        '
        'CheckBoxh228
        '
        Me.CheckBoxh228.AutoSize = True
        Me.CheckBoxh228.Location = New System.Drawing.Point(468, 466)
        Me.CheckBoxh228.Name = "CheckBoxh228"
        Me.CheckBoxh228.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh228.TabIndex = 47
        Me.CheckBoxh228.UseVisualStyleBackColor = True
        '
        'CheckBoxh234
        '
        Me.CheckBoxh234.AutoSize = True
        Me.CheckBoxh234.Location = New System.Drawing.Point(585, 466)
        Me.CheckBoxh234.Name = "CheckBoxh234"
        Me.CheckBoxh234.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh234.TabIndex = 48
        Me.CheckBoxh234.UseVisualStyleBackColor = True
        '
        'CheckBoxh209
        '
        Me.CheckBoxh209.AutoSize = True
        Me.CheckBoxh209.Location = New System.Drawing.Point(9, 401)
        Me.CheckBoxh209.Name = "CheckBoxh209"
        Me.CheckBoxh209.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh209.TabIndex = 89
        Me.CheckBoxh209.UseVisualStyleBackColor = True
        '
        'CheckBoxh230
        '
        Me.CheckBoxh230.AutoSize = True
        Me.CheckBoxh230.Location = New System.Drawing.Point(506, 466)
        Me.CheckBoxh230.Name = "CheckBoxh230"
        Me.CheckBoxh230.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh230.TabIndex = 49
        Me.CheckBoxh230.UseVisualStyleBackColor = True
        '
        'CheckBoxh208
        '
        Me.CheckBoxh208.AutoSize = True
        Me.CheckBoxh208.Location = New System.Drawing.Point(9, 429)
        Me.CheckBoxh208.Name = "CheckBoxh208"
        Me.CheckBoxh208.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh208.TabIndex = 88
        Me.CheckBoxh208.UseVisualStyleBackColor = True
        '
        'CheckBoxh236
        '
        Me.CheckBoxh236.AutoSize = True
        Me.CheckBoxh236.Location = New System.Drawing.Point(624, 466)
        Me.CheckBoxh236.Name = "CheckBoxh236"
        Me.CheckBoxh236.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh236.TabIndex = 50
        Me.CheckBoxh236.UseVisualStyleBackColor = True
        '
        'CheckBoxh238
        '
        Me.CheckBoxh238.AutoSize = True
        Me.CheckBoxh238.Location = New System.Drawing.Point(666, 466)
        Me.CheckBoxh238.Name = "CheckBoxh238"
        Me.CheckBoxh238.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh238.TabIndex = 51
        Me.CheckBoxh238.UseVisualStyleBackColor = True
        '
        'CheckBoxh240
        '
        Me.CheckBoxh240.AutoSize = True
        Me.CheckBoxh240.Location = New System.Drawing.Point(705, 466)
        Me.CheckBoxh240.Name = "CheckBoxh240"
        Me.CheckBoxh240.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh240.TabIndex = 52
        Me.CheckBoxh240.UseVisualStyleBackColor = True
        '
        'CheckBoxh242
        '
        Me.CheckBoxh242.AutoSize = True
        Me.CheckBoxh242.Location = New System.Drawing.Point(745, 466)
        Me.CheckBoxh242.Name = "CheckBoxh242"
        Me.CheckBoxh242.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh242.TabIndex = 53
        Me.CheckBoxh242.UseVisualStyleBackColor = True
        '
        'CheckBoxh244
        '
        Me.CheckBoxh244.AutoSize = True
        Me.CheckBoxh244.Location = New System.Drawing.Point(804, 466)
        Me.CheckBoxh244.Name = "CheckBoxh244"
        Me.CheckBoxh244.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh244.TabIndex = 54
        Me.CheckBoxh244.UseVisualStyleBackColor = True
        '
        'CheckBoxh246
        '
        Me.CheckBoxh246.AutoSize = True
        Me.CheckBoxh246.Location = New System.Drawing.Point(844, 466)
        Me.CheckBoxh246.Name = "CheckBoxh246"
        Me.CheckBoxh246.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh246.TabIndex = 55
        Me.CheckBoxh246.UseVisualStyleBackColor = True
        '
        'CheckBoxh248
        '
        Me.CheckBoxh248.AutoSize = True
        Me.CheckBoxh248.Location = New System.Drawing.Point(884, 466)
        Me.CheckBoxh248.Name = "CheckBoxh248"
        Me.CheckBoxh248.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh248.TabIndex = 56
        Me.CheckBoxh248.UseVisualStyleBackColor = True
        '
        'CheckBoxh205
        '
        Me.CheckBoxh205.AutoSize = True
        Me.CheckBoxh205.Location = New System.Drawing.Point(326, 643)
        Me.CheckBoxh205.Name = "CheckBoxh205"
        Me.CheckBoxh205.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh205.TabIndex = 81
        Me.CheckBoxh205.UseVisualStyleBackColor = True
        '
        'CheckBoxh250
        '
        Me.CheckBoxh250.AutoSize = True
        Me.CheckBoxh250.Location = New System.Drawing.Point(926, 466)
        Me.CheckBoxh250.Name = "CheckBoxh250"
        Me.CheckBoxh250.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh250.TabIndex = 57
        Me.CheckBoxh250.UseVisualStyleBackColor = True
        '
        'CheckBoxh204
        '
        Me.CheckBoxh204.AutoSize = True
        Me.CheckBoxh204.Location = New System.Drawing.Point(287, 643)
        Me.CheckBoxh204.Name = "CheckBoxh204"
        Me.CheckBoxh204.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh204.TabIndex = 80
        Me.CheckBoxh204.UseVisualStyleBackColor = True
        '
        'CheckBoxh213
        '
        Me.CheckBoxh213.AutoSize = True
        Me.CheckBoxh213.Location = New System.Drawing.Point(131, 371)
        Me.CheckBoxh213.Name = "CheckBoxh213"
        Me.CheckBoxh213.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh213.TabIndex = 58
        Me.CheckBoxh213.UseVisualStyleBackColor = True
        '
        'CheckBoxh203
        '
        Me.CheckBoxh203.AutoSize = True
        Me.CheckBoxh203.Location = New System.Drawing.Point(249, 643)
        Me.CheckBoxh203.Name = "CheckBoxh203"
        Me.CheckBoxh203.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh203.TabIndex = 79
        Me.CheckBoxh203.UseVisualStyleBackColor = True
        '
        'CheckBoxh215
        '
        Me.CheckBoxh215.AutoSize = True
        Me.CheckBoxh215.Location = New System.Drawing.Point(166, 371)
        Me.CheckBoxh215.Name = "CheckBoxh215"
        Me.CheckBoxh215.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh215.TabIndex = 59
        Me.CheckBoxh215.UseVisualStyleBackColor = True
        '
        'CheckBoxh202
        '
        Me.CheckBoxh202.AutoSize = True
        Me.CheckBoxh202.Location = New System.Drawing.Point(208, 643)
        Me.CheckBoxh202.Name = "CheckBoxh202"
        Me.CheckBoxh202.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh202.TabIndex = 78
        Me.CheckBoxh202.UseVisualStyleBackColor = True
        '
        'CheckBoxh217
        '
        Me.CheckBoxh217.AutoSize = True
        Me.CheckBoxh217.Location = New System.Drawing.Point(206, 371)
        Me.CheckBoxh217.Name = "CheckBoxh217"
        Me.CheckBoxh217.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh217.TabIndex = 60
        Me.CheckBoxh217.UseVisualStyleBackColor = True
        '
        'CheckBoxh201
        '
        Me.CheckBoxh201.AutoSize = True
        Me.CheckBoxh201.Location = New System.Drawing.Point(167, 643)
        Me.CheckBoxh201.Name = "CheckBoxh201"
        Me.CheckBoxh201.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh201.TabIndex = 77
        Me.CheckBoxh201.UseVisualStyleBackColor = True
        '
        'CheckBoxh219
        '
        Me.CheckBoxh219.AutoSize = True
        Me.CheckBoxh219.Location = New System.Drawing.Point(265, 371)
        Me.CheckBoxh219.Name = "CheckBoxh219"
        Me.CheckBoxh219.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh219.TabIndex = 61
        Me.CheckBoxh219.UseVisualStyleBackColor = True
        '
        'CheckBoxh221
        '
        Me.CheckBoxh221.AutoSize = True
        Me.CheckBoxh221.Location = New System.Drawing.Point(307, 371)
        Me.CheckBoxh221.Name = "CheckBoxh221"
        Me.CheckBoxh221.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh221.TabIndex = 62
        Me.CheckBoxh221.UseVisualStyleBackColor = True
        '
        'CheckBoxh249
        '
        Me.CheckBoxh249.AutoSize = True
        Me.CheckBoxh249.Location = New System.Drawing.Point(884, 371)
        Me.CheckBoxh249.Name = "CheckBoxh249"
        Me.CheckBoxh249.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh249.TabIndex = 76
        Me.CheckBoxh249.UseVisualStyleBackColor = True
        '
        'CheckBoxh223
        '
        Me.CheckBoxh223.AutoSize = True
        Me.CheckBoxh223.Location = New System.Drawing.Point(346, 371)
        Me.CheckBoxh223.Name = "CheckBoxh223"
        Me.CheckBoxh223.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh223.TabIndex = 63
        Me.CheckBoxh223.UseVisualStyleBackColor = True
        '
        'CheckBoxh247
        '
        Me.CheckBoxh247.AutoSize = True
        Me.CheckBoxh247.Location = New System.Drawing.Point(844, 371)
        Me.CheckBoxh247.Name = "CheckBoxh247"
        Me.CheckBoxh247.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh247.TabIndex = 75
        Me.CheckBoxh247.UseVisualStyleBackColor = True
        '
        'CheckBoxh245
        '
        Me.CheckBoxh245.AutoSize = True
        Me.CheckBoxh245.Location = New System.Drawing.Point(804, 371)
        Me.CheckBoxh245.Name = "CheckBoxh245"
        Me.CheckBoxh245.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh245.TabIndex = 74
        Me.CheckBoxh245.UseVisualStyleBackColor = True
        '
        'CheckBoxh227
        '
        Me.CheckBoxh227.AutoSize = True
        Me.CheckBoxh227.Location = New System.Drawing.Point(432, 371)
        Me.CheckBoxh227.Name = "CheckBoxh227"
        Me.CheckBoxh227.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh227.TabIndex = 65
        Me.CheckBoxh227.UseVisualStyleBackColor = True
        '
        'CheckBoxh243
        '
        Me.CheckBoxh243.AutoSize = True
        Me.CheckBoxh243.Location = New System.Drawing.Point(744, 371)
        Me.CheckBoxh243.Name = "CheckBoxh243"
        Me.CheckBoxh243.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh243.TabIndex = 73
        Me.CheckBoxh243.UseVisualStyleBackColor = True
        '
        'CheckBoxh231
        '
        Me.CheckBoxh231.AutoSize = True
        Me.CheckBoxh231.Location = New System.Drawing.Point(509, 371)
        Me.CheckBoxh231.Name = "CheckBoxh231"
        Me.CheckBoxh231.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh231.TabIndex = 68
        Me.CheckBoxh231.UseVisualStyleBackColor = True
        '
        'CheckBoxh241
        '
        Me.CheckBoxh241.AutoSize = True
        Me.CheckBoxh241.Location = New System.Drawing.Point(704, 371)
        Me.CheckBoxh241.Name = "CheckBoxh241"
        Me.CheckBoxh241.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh241.TabIndex = 72
        Me.CheckBoxh241.UseVisualStyleBackColor = True
        '
        'CheckBoxh235
        '
        Me.CheckBoxh235.AutoSize = True
        Me.CheckBoxh235.Location = New System.Drawing.Point(585, 371)
        Me.CheckBoxh235.Name = "CheckBoxh235"
        Me.CheckBoxh235.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh235.TabIndex = 69
        Me.CheckBoxh235.UseVisualStyleBackColor = True
        '
        'CheckBoxh237
        '
        Me.CheckBoxh237.AutoSize = True
        Me.CheckBoxh237.Location = New System.Drawing.Point(627, 371)
        Me.CheckBoxh237.Name = "CheckBoxh237"
        Me.CheckBoxh237.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh237.TabIndex = 70
        Me.CheckBoxh237.UseVisualStyleBackColor = True
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.Black
        Me.Label27.Location = New System.Drawing.Point(177, 149)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(123, 16)
        Me.Label27.TabIndex = 132
        Me.Label27.Text = "HABITACIONES "
        '
        'DataGridViewtotales1
        '
        Me.DataGridViewtotales1.AllowUserToAddRows = False
        Me.DataGridViewtotales1.AllowUserToDeleteRows = False
        Me.DataGridViewtotales1.BackgroundColor = System.Drawing.Color.White
        Me.DataGridViewtotales1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViewtotales1.EnableHeadersVisualStyles = False
        Me.DataGridViewtotales1.Location = New System.Drawing.Point(176, 170)
        Me.DataGridViewtotales1.Name = "DataGridViewtotales1"
        Me.DataGridViewtotales1.ReadOnly = True
        Me.DataGridViewtotales1.RowHeadersWidth = 25
        Me.DataGridViewtotales1.Size = New System.Drawing.Size(737, 195)
        Me.DataGridViewtotales1.TabIndex = 2
        '
        'Panelcom1
        '
        Me.Panelcom1.BackColor = System.Drawing.Color.Black
        Me.Panelcom1.Location = New System.Drawing.Point(561, 111)
        Me.Panelcom1.Name = "Panelcom1"
        Me.Panelcom1.Size = New System.Drawing.Size(28, 5)
        Me.Panelcom1.TabIndex = 117
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(1108, 26)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(67, 15)
        Me.Label8.TabIndex = 121
        Me.Label8.Text = "Bloqueada"
        '
        'Panelcom2
        '
        Me.Panelcom2.BackColor = System.Drawing.Color.Black
        Me.Panelcom2.Location = New System.Drawing.Point(512, 111)
        Me.Panelcom2.Name = "Panelcom2"
        Me.Panelcom2.Size = New System.Drawing.Size(28, 5)
        Me.Panelcom2.TabIndex = 117
        '
        'Buttonleyenda3
        '
        Me.Buttonleyenda3.BackColor = System.Drawing.Color.LightSkyBlue
        Me.Buttonleyenda3.Location = New System.Drawing.Point(1066, 24)
        Me.Buttonleyenda3.Name = "Buttonleyenda3"
        Me.Buttonleyenda3.Size = New System.Drawing.Size(32, 20)
        Me.Buttonleyenda3.TabIndex = 120
        Me.Buttonleyenda3.Text = "00"
        Me.Buttonleyenda3.UseVisualStyleBackColor = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(1107, 132)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(57, 15)
        Me.Label7.TabIndex = 119
        Me.Label7.Text = "Ocupada"
        '
        'Buttonleyenda2
        '
        Me.Buttonleyenda2.BackColor = System.Drawing.Color.Red
        Me.Buttonleyenda2.Location = New System.Drawing.Point(1066, 132)
        Me.Buttonleyenda2.Name = "Buttonleyenda2"
        Me.Buttonleyenda2.Size = New System.Drawing.Size(32, 20)
        Me.Buttonleyenda2.TabIndex = 118
        Me.Buttonleyenda2.Text = "00"
        Me.Buttonleyenda2.UseVisualStyleBackColor = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(1108, 51)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(72, 15)
        Me.Label6.TabIndex = 117
        Me.Label6.Text = "Libre limpia"
        '
        'Buttonleyenda1
        '
        Me.Buttonleyenda1.BackColor = System.Drawing.Color.LimeGreen
        Me.Buttonleyenda1.Location = New System.Drawing.Point(1066, 51)
        Me.Buttonleyenda1.Name = "Buttonleyenda1"
        Me.Buttonleyenda1.Size = New System.Drawing.Size(32, 20)
        Me.Buttonleyenda1.TabIndex = 116
        Me.Buttonleyenda1.Text = "00"
        Me.Buttonleyenda1.UseVisualStyleBackColor = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("MV Boli", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(319, 126)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(149, 39)
        Me.Label11.TabIndex = 115
        Me.Label11.Text = "1º Planta"
        '
        'Panel1izqlat
        '
        Me.Panel1izqlat.Controls.Add(Me.Buttonh109)
        Me.Panel1izqlat.Controls.Add(Me.Buttonh110)
        Me.Panel1izqlat.Controls.Add(Me.Buttonh111)
        Me.Panel1izqlat.Controls.Add(Me.Buttonh112)
        Me.Panel1izqlat.Controls.Add(Me.Buttonh113)
        Me.Panel1izqlat.Controls.Add(Me.Buttonh114)
        Me.Panel1izqlat.Controls.Add(Me.Buttonh115)
        Me.Panel1izqlat.Location = New System.Drawing.Point(90, 12)
        Me.Panel1izqlat.Name = "Panel1izqlat"
        Me.Panel1izqlat.Size = New System.Drawing.Size(40, 205)
        Me.Panel1izqlat.TabIndex = 23
        '
        'Buttonh109
        '
        Me.Buttonh109.Dock = System.Windows.Forms.DockStyle.Top
        Me.Buttonh109.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Buttonh109.Location = New System.Drawing.Point(0, 174)
        Me.Buttonh109.Name = "Buttonh109"
        Me.Buttonh109.Size = New System.Drawing.Size(40, 29)
        Me.Buttonh109.TabIndex = 28
        Me.Buttonh109.Text = "109"
        Me.Buttonh109.UseVisualStyleBackColor = True
        '
        'Buttonh110
        '
        Me.Buttonh110.Dock = System.Windows.Forms.DockStyle.Top
        Me.Buttonh110.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Buttonh110.Location = New System.Drawing.Point(0, 145)
        Me.Buttonh110.Name = "Buttonh110"
        Me.Buttonh110.Size = New System.Drawing.Size(40, 29)
        Me.Buttonh110.TabIndex = 27
        Me.Buttonh110.Text = "110"
        Me.Buttonh110.UseVisualStyleBackColor = True
        '
        'Buttonh111
        '
        Me.Buttonh111.Dock = System.Windows.Forms.DockStyle.Top
        Me.Buttonh111.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Buttonh111.Location = New System.Drawing.Point(0, 116)
        Me.Buttonh111.Name = "Buttonh111"
        Me.Buttonh111.Size = New System.Drawing.Size(40, 29)
        Me.Buttonh111.TabIndex = 26
        Me.Buttonh111.Text = "111"
        Me.Buttonh111.UseVisualStyleBackColor = True
        '
        'Buttonh112
        '
        Me.Buttonh112.Dock = System.Windows.Forms.DockStyle.Top
        Me.Buttonh112.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Buttonh112.Location = New System.Drawing.Point(0, 87)
        Me.Buttonh112.Name = "Buttonh112"
        Me.Buttonh112.Size = New System.Drawing.Size(40, 29)
        Me.Buttonh112.TabIndex = 25
        Me.Buttonh112.Text = "112"
        Me.Buttonh112.UseVisualStyleBackColor = True
        '
        'Buttonh113
        '
        Me.Buttonh113.Dock = System.Windows.Forms.DockStyle.Top
        Me.Buttonh113.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Buttonh113.Location = New System.Drawing.Point(0, 58)
        Me.Buttonh113.Name = "Buttonh113"
        Me.Buttonh113.Size = New System.Drawing.Size(40, 29)
        Me.Buttonh113.TabIndex = 24
        Me.Buttonh113.Text = "113"
        Me.Buttonh113.UseVisualStyleBackColor = True
        '
        'Buttonh114
        '
        Me.Buttonh114.Dock = System.Windows.Forms.DockStyle.Top
        Me.Buttonh114.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Buttonh114.Location = New System.Drawing.Point(0, 29)
        Me.Buttonh114.Name = "Buttonh114"
        Me.Buttonh114.Size = New System.Drawing.Size(40, 29)
        Me.Buttonh114.TabIndex = 23
        Me.Buttonh114.Text = "114"
        Me.Buttonh114.UseVisualStyleBackColor = True
        '
        'Buttonh115
        '
        Me.Buttonh115.Dock = System.Windows.Forms.DockStyle.Top
        Me.Buttonh115.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Buttonh115.Location = New System.Drawing.Point(0, 0)
        Me.Buttonh115.Name = "Buttonh115"
        Me.Buttonh115.Size = New System.Drawing.Size(40, 29)
        Me.Buttonh115.TabIndex = 22
        Me.Buttonh115.Text = "115"
        Me.Buttonh115.UseVisualStyleBackColor = True
        '
        'Panelcom3
        '
        Me.Panelcom3.BackColor = System.Drawing.Color.Black
        Me.Panelcom3.Location = New System.Drawing.Point(430, 114)
        Me.Panelcom3.Name = "Panelcom3"
        Me.Panelcom3.Size = New System.Drawing.Size(20, 5)
        Me.Panelcom3.TabIndex = 116
        '
        'Panel1arriba1
        '
        Me.Panel1arriba1.Controls.Add(Me.Buttonh149)
        Me.Panel1arriba1.Controls.Add(Me.Buttonh147)
        Me.Panel1arriba1.Controls.Add(Me.Buttonh145)
        Me.Panel1arriba1.Controls.Add(Me.Buttonh143)
        Me.Panel1arriba1.Controls.Add(Me.Buttonbaño4)
        Me.Panel1arriba1.Controls.Add(Me.Buttonh141)
        Me.Panel1arriba1.Controls.Add(Me.Buttonh139)
        Me.Panel1arriba1.Controls.Add(Me.Buttonh137)
        Me.Panel1arriba1.Controls.Add(Me.Buttonh135)
        Me.Panel1arriba1.Controls.Add(Me.Buttondominicos)
        Me.Panel1arriba1.Controls.Add(Me.Buttonh131)
        Me.Panel1arriba1.Controls.Add(Me.Buttonh129)
        Me.Panel1arriba1.Controls.Add(Me.Buttonh127)
        Me.Panel1arriba1.Controls.Add(Me.Buttonh125)
        Me.Panel1arriba1.Controls.Add(Me.Buttonbaño3)
        Me.Panel1arriba1.Controls.Add(Me.Buttonh123)
        Me.Panel1arriba1.Controls.Add(Me.Buttonh121)
        Me.Panel1arriba1.Controls.Add(Me.Buttonh119)
        Me.Panel1arriba1.Controls.Add(Me.Buttonh117)
        Me.Panel1arriba1.Location = New System.Drawing.Point(139, 35)
        Me.Panel1arriba1.Name = "Panel1arriba1"
        Me.Panel1arriba1.Size = New System.Drawing.Size(826, 31)
        Me.Panel1arriba1.TabIndex = 0
        '
        'Buttonh149
        '
        Me.Buttonh149.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh149.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Buttonh149.Location = New System.Drawing.Point(784, 0)
        Me.Buttonh149.Name = "Buttonh149"
        Me.Buttonh149.Size = New System.Drawing.Size(40, 31)
        Me.Buttonh149.TabIndex = 141
        Me.Buttonh149.Text = "149"
        Me.Buttonh149.UseVisualStyleBackColor = True
        '
        'Buttonh147
        '
        Me.Buttonh147.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh147.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Buttonh147.Location = New System.Drawing.Point(744, 0)
        Me.Buttonh147.Name = "Buttonh147"
        Me.Buttonh147.Size = New System.Drawing.Size(40, 31)
        Me.Buttonh147.TabIndex = 140
        Me.Buttonh147.Text = "147"
        Me.Buttonh147.UseVisualStyleBackColor = True
        '
        'Buttonh145
        '
        Me.Buttonh145.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh145.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Buttonh145.Location = New System.Drawing.Point(704, 0)
        Me.Buttonh145.Name = "Buttonh145"
        Me.Buttonh145.Size = New System.Drawing.Size(40, 31)
        Me.Buttonh145.TabIndex = 139
        Me.Buttonh145.Text = "145"
        Me.Buttonh145.UseVisualStyleBackColor = True
        '
        'Buttonh143
        '
        Me.Buttonh143.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh143.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Buttonh143.Location = New System.Drawing.Point(664, 0)
        Me.Buttonh143.Name = "Buttonh143"
        Me.Buttonh143.Size = New System.Drawing.Size(40, 31)
        Me.Buttonh143.TabIndex = 138
        Me.Buttonh143.Text = "143"
        Me.Buttonh143.UseVisualStyleBackColor = True
        '
        'Buttonbaño4
        '
        Me.Buttonbaño4.BackColor = System.Drawing.Color.Black
        Me.Buttonbaño4.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonbaño4.Enabled = False
        Me.Buttonbaño4.Location = New System.Drawing.Point(644, 0)
        Me.Buttonbaño4.Name = "Buttonbaño4"
        Me.Buttonbaño4.Size = New System.Drawing.Size(20, 31)
        Me.Buttonbaño4.TabIndex = 137
        Me.Buttonbaño4.UseVisualStyleBackColor = False
        '
        'Buttonh141
        '
        Me.Buttonh141.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh141.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Buttonh141.Location = New System.Drawing.Point(604, 0)
        Me.Buttonh141.Name = "Buttonh141"
        Me.Buttonh141.Size = New System.Drawing.Size(40, 31)
        Me.Buttonh141.TabIndex = 136
        Me.Buttonh141.Text = "141"
        Me.Buttonh141.UseVisualStyleBackColor = True
        '
        'Buttonh139
        '
        Me.Buttonh139.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh139.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Buttonh139.Location = New System.Drawing.Point(564, 0)
        Me.Buttonh139.Name = "Buttonh139"
        Me.Buttonh139.Size = New System.Drawing.Size(40, 31)
        Me.Buttonh139.TabIndex = 135
        Me.Buttonh139.Text = "139"
        Me.Buttonh139.UseVisualStyleBackColor = True
        '
        'Buttonh137
        '
        Me.Buttonh137.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh137.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Buttonh137.Location = New System.Drawing.Point(524, 0)
        Me.Buttonh137.Name = "Buttonh137"
        Me.Buttonh137.Size = New System.Drawing.Size(40, 31)
        Me.Buttonh137.TabIndex = 134
        Me.Buttonh137.Text = "137"
        Me.Buttonh137.UseVisualStyleBackColor = True
        '
        'Buttonh135
        '
        Me.Buttonh135.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh135.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Buttonh135.Location = New System.Drawing.Point(484, 0)
        Me.Buttonh135.Name = "Buttonh135"
        Me.Buttonh135.Size = New System.Drawing.Size(40, 31)
        Me.Buttonh135.TabIndex = 133
        Me.Buttonh135.Text = "135"
        Me.Buttonh135.UseVisualStyleBackColor = True
        '
        'Buttondominicos
        '
        Me.Buttondominicos.BackColor = System.Drawing.Color.DarkGray
        Me.Buttondominicos.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttondominicos.Location = New System.Drawing.Point(338, 0)
        Me.Buttondominicos.Name = "Buttondominicos"
        Me.Buttondominicos.Size = New System.Drawing.Size(146, 31)
        Me.Buttondominicos.TabIndex = 132
        Me.Buttondominicos.Text = "Dominicos"
        Me.Buttondominicos.UseVisualStyleBackColor = False
        '
        'Buttonh131
        '
        Me.Buttonh131.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh131.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Buttonh131.Location = New System.Drawing.Point(298, 0)
        Me.Buttonh131.Name = "Buttonh131"
        Me.Buttonh131.Size = New System.Drawing.Size(40, 31)
        Me.Buttonh131.TabIndex = 131
        Me.Buttonh131.Text = "131"
        Me.Buttonh131.UseVisualStyleBackColor = True
        '
        'Buttonh129
        '
        Me.Buttonh129.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh129.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Buttonh129.Location = New System.Drawing.Point(258, 0)
        Me.Buttonh129.Name = "Buttonh129"
        Me.Buttonh129.Size = New System.Drawing.Size(40, 31)
        Me.Buttonh129.TabIndex = 130
        Me.Buttonh129.Text = "129"
        Me.Buttonh129.UseVisualStyleBackColor = True
        '
        'Buttonh127
        '
        Me.Buttonh127.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh127.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Buttonh127.Location = New System.Drawing.Point(218, 0)
        Me.Buttonh127.Name = "Buttonh127"
        Me.Buttonh127.Size = New System.Drawing.Size(40, 31)
        Me.Buttonh127.TabIndex = 129
        Me.Buttonh127.Text = "127"
        Me.Buttonh127.UseVisualStyleBackColor = True
        '
        'Buttonh125
        '
        Me.Buttonh125.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh125.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Buttonh125.Location = New System.Drawing.Point(178, 0)
        Me.Buttonh125.Name = "Buttonh125"
        Me.Buttonh125.Size = New System.Drawing.Size(40, 31)
        Me.Buttonh125.TabIndex = 128
        Me.Buttonh125.Text = "125"
        Me.Buttonh125.UseVisualStyleBackColor = True
        '
        'Buttonbaño3
        '
        Me.Buttonbaño3.BackColor = System.Drawing.Color.Black
        Me.Buttonbaño3.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonbaño3.Enabled = False
        Me.Buttonbaño3.Location = New System.Drawing.Point(160, 0)
        Me.Buttonbaño3.Name = "Buttonbaño3"
        Me.Buttonbaño3.Size = New System.Drawing.Size(18, 31)
        Me.Buttonbaño3.TabIndex = 39
        Me.Buttonbaño3.UseVisualStyleBackColor = False
        '
        'Buttonh123
        '
        Me.Buttonh123.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh123.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Buttonh123.Location = New System.Drawing.Point(120, 0)
        Me.Buttonh123.Name = "Buttonh123"
        Me.Buttonh123.Size = New System.Drawing.Size(40, 31)
        Me.Buttonh123.TabIndex = 3
        Me.Buttonh123.Text = "123"
        Me.Buttonh123.UseVisualStyleBackColor = True
        '
        'Buttonh121
        '
        Me.Buttonh121.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh121.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Buttonh121.Location = New System.Drawing.Point(80, 0)
        Me.Buttonh121.Name = "Buttonh121"
        Me.Buttonh121.Size = New System.Drawing.Size(40, 31)
        Me.Buttonh121.TabIndex = 2
        Me.Buttonh121.Text = "121"
        Me.Buttonh121.UseVisualStyleBackColor = True
        '
        'Buttonh119
        '
        Me.Buttonh119.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh119.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Buttonh119.Location = New System.Drawing.Point(40, 0)
        Me.Buttonh119.Name = "Buttonh119"
        Me.Buttonh119.Size = New System.Drawing.Size(40, 31)
        Me.Buttonh119.TabIndex = 1
        Me.Buttonh119.Text = "119"
        Me.Buttonh119.UseVisualStyleBackColor = True
        '
        'Buttonh117
        '
        Me.Buttonh117.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh117.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Buttonh117.Location = New System.Drawing.Point(0, 0)
        Me.Buttonh117.Name = "Buttonh117"
        Me.Buttonh117.Size = New System.Drawing.Size(40, 31)
        Me.Buttonh117.TabIndex = 0
        Me.Buttonh117.Text = "117"
        Me.Buttonh117.UseVisualStyleBackColor = True
        '
        'Buttonh211
        '
        Me.Buttonh211.BackColor = System.Drawing.Color.LightSkyBlue
        Me.Buttonh211.FlatAppearance.BorderSize = 0
        Me.Buttonh211.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Buttonh211.Location = New System.Drawing.Point(75, 392)
        Me.Buttonh211.Name = "Buttonh211"
        Me.Buttonh211.Size = New System.Drawing.Size(40, 31)
        Me.Buttonh211.TabIndex = 150
        Me.Buttonh211.Text = "211"
        Me.Buttonh211.UseVisualStyleBackColor = False
        '
        'CheckBoxh239
        '
        Me.CheckBoxh239.AutoSize = True
        Me.CheckBoxh239.Location = New System.Drawing.Point(666, 371)
        Me.CheckBoxh239.Name = "CheckBoxh239"
        Me.CheckBoxh239.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh239.TabIndex = 71
        Me.CheckBoxh239.UseVisualStyleBackColor = True
        '
        'CheckBoxh112
        '
        Me.CheckBoxh112.AutoSize = True
        Me.CheckBoxh112.Location = New System.Drawing.Point(69, 106)
        Me.CheckBoxh112.Name = "CheckBoxh112"
        Me.CheckBoxh112.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh112.TabIndex = 91
        Me.CheckBoxh112.UseVisualStyleBackColor = True
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.Color.Black
        Me.Label36.Location = New System.Drawing.Point(247, 53)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(15, 15)
        Me.Label36.TabIndex = 135
        Me.Label36.Text = "€"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.Black
        Me.Label35.Location = New System.Drawing.Point(247, 29)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(15, 15)
        Me.Label35.TabIndex = 134
        Me.Label35.Text = "€"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.Black
        Me.Label34.Location = New System.Drawing.Point(150, 6)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(33, 13)
        Me.Label34.TabIndex = 133
        Me.Label34.Text = "Cant"
        '
        'TextBox4
        '
        Me.TextBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.TextBox4.Location = New System.Drawing.Point(596, 81)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(30, 22)
        Me.TextBox4.TabIndex = 132
        Me.TextBox4.Text = "5"
        Me.TextBox4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBoxpreciocruz
        '
        Me.TextBoxpreciocruz.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.TextBoxpreciocruz.Location = New System.Drawing.Point(198, 52)
        Me.TextBoxpreciocruz.Name = "TextBoxpreciocruz"
        Me.TextBoxpreciocruz.Size = New System.Drawing.Size(48, 22)
        Me.TextBoxpreciocruz.TabIndex = 132
        Me.TextBoxpreciocruz.Text = "5"
        Me.TextBoxpreciocruz.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CheckBoxvistcruz
        '
        Me.CheckBoxvistcruz.AutoSize = True
        Me.CheckBoxvistcruz.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxvistcruz.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxvistcruz.Location = New System.Drawing.Point(9, 52)
        Me.CheckBoxvistcruz.Name = "CheckBoxvistcruz"
        Me.CheckBoxvistcruz.Size = New System.Drawing.Size(134, 20)
        Me.CheckBoxvistcruz.TabIndex = 131
        Me.CheckBoxvistcruz.Text = "Vistas a la Cruz"
        Me.CheckBoxvistcruz.UseVisualStyleBackColor = True
        '
        'TextBox3
        '
        Me.TextBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.TextBox3.Location = New System.Drawing.Point(596, 56)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(30, 22)
        Me.TextBox3.TabIndex = 127
        Me.TextBox3.Text = "1"
        Me.TextBox3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.Black
        Me.Label32.Location = New System.Drawing.Point(7, 8)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(134, 15)
        Me.Label32.TabIndex = 130
        Me.Label32.Text = "CON SUPLEMENTO"
        '
        'TextBoxprecamsup
        '
        Me.TextBoxprecamsup.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.TextBoxprecamsup.Location = New System.Drawing.Point(198, 25)
        Me.TextBoxprecamsup.Name = "TextBoxprecamsup"
        Me.TextBoxprecamsup.Size = New System.Drawing.Size(48, 22)
        Me.TextBoxprecamsup.TabIndex = 127
        Me.TextBoxprecamsup.Text = "0"
        Me.TextBoxprecamsup.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.LightGreen
        Me.Panel7.Controls.Add(Me.Label36)
        Me.Panel7.Controls.Add(Me.Label35)
        Me.Panel7.Controls.Add(Me.Label34)
        Me.Panel7.Controls.Add(Me.TextBox4)
        Me.Panel7.Controls.Add(Me.Label26)
        Me.Panel7.Controls.Add(Me.TextBoxpreciocruz)
        Me.Panel7.Controls.Add(Me.CheckBoxvistcruz)
        Me.Panel7.Controls.Add(Me.TextBox3)
        Me.Panel7.Controls.Add(Me.Label32)
        Me.Panel7.Controls.Add(Me.TextBoxprecamsup)
        Me.Panel7.Controls.Add(Me.TextBoxahsupcant)
        Me.Panel7.Controls.Add(Me.CheckBoxsupletoria)
        Me.Panel7.Location = New System.Drawing.Point(22, 157)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(297, 81)
        Me.Panel7.TabIndex = 124
        Me.Panel7.Visible = False
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.Black
        Me.Label26.Location = New System.Drawing.Point(186, 6)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(68, 13)
        Me.Label26.TabIndex = 130
        Me.Label26.Text = "Precio/día"
        '
        'TextBoxahsupcant
        '
        Me.TextBoxahsupcant.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.TextBoxahsupcant.Location = New System.Drawing.Point(153, 24)
        Me.TextBoxahsupcant.Name = "TextBoxahsupcant"
        Me.TextBoxahsupcant.Size = New System.Drawing.Size(30, 22)
        Me.TextBoxahsupcant.TabIndex = 124
        Me.TextBoxahsupcant.Text = "1"
        Me.TextBoxahsupcant.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CheckBoxsupletoria
        '
        Me.CheckBoxsupletoria.AutoSize = True
        Me.CheckBoxsupletoria.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxsupletoria.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxsupletoria.Location = New System.Drawing.Point(8, 27)
        Me.CheckBoxsupletoria.Name = "CheckBoxsupletoria"
        Me.CheckBoxsupletoria.Size = New System.Drawing.Size(140, 20)
        Me.CheckBoxsupletoria.TabIndex = 123
        Me.CheckBoxsupletoria.Text = "Cama supletoria"
        Me.CheckBoxsupletoria.UseVisualStyleBackColor = True
        '
        'CheckBoxreCalef
        '
        Me.CheckBoxreCalef.AutoSize = True
        Me.CheckBoxreCalef.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxreCalef.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxreCalef.Location = New System.Drawing.Point(6, 35)
        Me.CheckBoxreCalef.Name = "CheckBoxreCalef"
        Me.CheckBoxreCalef.Size = New System.Drawing.Size(120, 20)
        Me.CheckBoxreCalef.TabIndex = 126
        Me.CheckBoxreCalef.Text = "Calefactor (1)"
        Me.CheckBoxreCalef.UseVisualStyleBackColor = True
        '
        'CheckBoxCuna
        '
        Me.CheckBoxCuna.AutoSize = True
        Me.CheckBoxCuna.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxCuna.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxCuna.Location = New System.Drawing.Point(6, 7)
        Me.CheckBoxCuna.Name = "CheckBoxCuna"
        Me.CheckBoxCuna.Size = New System.Drawing.Size(62, 20)
        Me.CheckBoxCuna.TabIndex = 123
        Me.CheckBoxCuna.Text = "Cuna"
        Me.CheckBoxCuna.UseVisualStyleBackColor = True
        '
        'TextBoxahcuna
        '
        Me.TextBoxahcuna.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.TextBoxahcuna.Location = New System.Drawing.Point(74, 7)
        Me.TextBoxahcuna.Name = "TextBoxahcuna"
        Me.TextBoxahcuna.Size = New System.Drawing.Size(30, 22)
        Me.TextBoxahcuna.TabIndex = 125
        Me.TextBoxahcuna.Text = "1"
        Me.TextBoxahcuna.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Panel10
        '
        Me.Panel10.BackColor = System.Drawing.Color.Silver
        Me.Panel10.Controls.Add(Me.CheckBoxreCalef)
        Me.Panel10.Controls.Add(Me.CheckBoxCuna)
        Me.Panel10.Controls.Add(Me.TextBoxahcuna)
        Me.Panel10.Controls.Add(Me.CheckBoxUsoRed)
        Me.Panel10.Controls.Add(Me.CheckBoxInvitacion)
        Me.Panel10.Location = New System.Drawing.Point(22, 85)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(297, 66)
        Me.Panel10.TabIndex = 130
        Me.Panel10.Visible = False
        '
        'CheckBoxUsoRed
        '
        Me.CheckBoxUsoRed.AutoSize = True
        Me.CheckBoxUsoRed.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxUsoRed.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxUsoRed.Location = New System.Drawing.Point(140, 7)
        Me.CheckBoxUsoRed.Name = "CheckBoxUsoRed"
        Me.CheckBoxUsoRed.Size = New System.Drawing.Size(120, 20)
        Me.CheckBoxUsoRed.TabIndex = 133
        Me.CheckBoxUsoRed.Text = "Uso reducido"
        Me.CheckBoxUsoRed.UseVisualStyleBackColor = True
        '
        'CheckBoxInvitacion
        '
        Me.CheckBoxInvitacion.AutoSize = True
        Me.CheckBoxInvitacion.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxInvitacion.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxInvitacion.Location = New System.Drawing.Point(140, 33)
        Me.CheckBoxInvitacion.Name = "CheckBoxInvitacion"
        Me.CheckBoxInvitacion.Size = New System.Drawing.Size(93, 20)
        Me.CheckBoxInvitacion.TabIndex = 131
        Me.CheckBoxInvitacion.Text = "Invitación"
        Me.CheckBoxInvitacion.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(682, 9)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(260, 29)
        Me.Label9.TabIndex = 47
        Me.Label9.Text = "Asignar Habitaciones"
        '
        'CheckBoxh108
        '
        Me.CheckBoxh108.AutoSize = True
        Me.CheckBoxh108.Location = New System.Drawing.Point(139, 311)
        Me.CheckBoxh108.Name = "CheckBoxh108"
        Me.CheckBoxh108.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh108.TabIndex = 81
        Me.CheckBoxh108.UseVisualStyleBackColor = True
        '
        'DataGridViewrhhabitas
        '
        Me.DataGridViewrhhabitas.AllowUserToAddRows = False
        Me.DataGridViewrhhabitas.AllowUserToDeleteRows = False
        Me.DataGridViewrhhabitas.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DataGridViewrhhabitas.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.DataGridViewrhhabitas.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViewrhhabitas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridViewrhhabitas.EnableHeadersVisualStyles = False
        Me.DataGridViewrhhabitas.Location = New System.Drawing.Point(0, 63)
        Me.DataGridViewrhhabitas.Name = "DataGridViewrhhabitas"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewrhhabitas.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridViewrhhabitas.RowHeadersWidth = 20
        Me.DataGridViewrhhabitas.Size = New System.Drawing.Size(331, 613)
        Me.DataGridViewrhhabitas.TabIndex = 5
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.Label19)
        Me.Panel5.Controls.Add(Me.PictureBox5)
        Me.Panel5.Controls.Add(Me.PictureBox1CCLI)
        Me.Panel5.Controls.Add(Me.Label24)
        Me.Panel5.Controls.Add(Me.Label37)
        Me.Panel5.Controls.Add(Me.PictureBoxrhmodf)
        Me.Panel5.Controls.Add(Me.Panel10)
        Me.Panel5.Controls.Add(Me.Panel7)
        Me.Panel5.Controls.Add(Me.TextBoxrhdto)
        Me.Panel5.Controls.Add(Me.TextBoxresPrecio2)
        Me.Panel5.Controls.Add(Me.Label22)
        Me.Panel5.Controls.Add(Me.Label14)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(331, 63)
        Me.Panel5.TabIndex = 4
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Black
        Me.Label19.Location = New System.Drawing.Point(48, 42)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(277, 16)
        Me.Label19.TabIndex = 283
        Me.Label19.Text = "¡OJO! Se descuenta del tipo habitación"
        '
        'PictureBox5
        '
        Me.PictureBox5.BackgroundImage = My.Resources.Resources.BTNLARGOqh
        Me.PictureBox5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox5.Location = New System.Drawing.Point(44, 6)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(211, 32)
        Me.PictureBox5.TabIndex = 282
        Me.PictureBox5.TabStop = False
        '
        'PictureBox1CCLI
        '
        Me.PictureBox1CCLI.BackgroundImage = My.Resources.Resources.excelgris2
        Me.PictureBox1CCLI.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox1CCLI.Location = New System.Drawing.Point(6, 28)
        Me.PictureBox1CCLI.Name = "PictureBox1CCLI"
        Me.PictureBox1CCLI.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox1CCLI.TabIndex = 281
        Me.PictureBox1CCLI.TabStop = False
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Black
        Me.Label24.Location = New System.Drawing.Point(208, 249)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(19, 15)
        Me.Label24.TabIndex = 139
        Me.Label24.Text = "%"
        Me.Label24.Visible = False
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.ForeColor = System.Drawing.Color.Black
        Me.Label37.Location = New System.Drawing.Point(208, 275)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(15, 15)
        Me.Label37.TabIndex = 135
        Me.Label37.Text = "€"
        Me.Label37.Visible = False
        '
        'PictureBoxrhmodf
        '
        Me.PictureBoxrhmodf.BackgroundImage = My.Resources.Resources.BTNNEGROGuarda
        Me.PictureBoxrhmodf.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBoxrhmodf.Location = New System.Drawing.Point(241, 267)
        Me.PictureBoxrhmodf.Name = "PictureBoxrhmodf"
        Me.PictureBoxrhmodf.Size = New System.Drawing.Size(78, 28)
        Me.PictureBoxrhmodf.TabIndex = 134
        Me.PictureBoxrhmodf.TabStop = False
        Me.PictureBoxrhmodf.Visible = False
        '
        'TextBoxrhdto
        '
        Me.TextBoxrhdto.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.TextBoxrhdto.Location = New System.Drawing.Point(154, 245)
        Me.TextBoxrhdto.Name = "TextBoxrhdto"
        Me.TextBoxrhdto.Size = New System.Drawing.Size(48, 22)
        Me.TextBoxrhdto.TabIndex = 64
        Me.TextBoxrhdto.Text = "0"
        Me.TextBoxrhdto.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TextBoxrhdto.Visible = False
        '
        'TextBoxresPrecio2
        '
        Me.TextBoxresPrecio2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.TextBoxresPrecio2.Location = New System.Drawing.Point(154, 271)
        Me.TextBoxresPrecio2.Name = "TextBoxresPrecio2"
        Me.TextBoxresPrecio2.Size = New System.Drawing.Size(48, 22)
        Me.TextBoxresPrecio2.TabIndex = 64
        Me.TextBoxresPrecio2.Text = "0"
        Me.TextBoxresPrecio2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TextBoxresPrecio2.Visible = False
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Black
        Me.Label22.Location = New System.Drawing.Point(19, 275)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(130, 16)
        Me.Label22.TabIndex = 65
        Me.Label22.Text = "Precio alternativo"
        Me.Label22.Visible = False
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(19, 252)
    End Sub

End Class
