Partial Class VerHabitaDisp
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Me.Panel2iqzabaj.Controls.Add(Me.Buttonh201)
        Me.Panel2iqzabaj.Location = New System.Drawing.Point(21, 351)
        Me.Panel2iqzabaj.Name = "Panel2iqzabaj"
        Me.Panel2iqzabaj.Size = New System.Drawing.Size(202, 29)
        Me.Panel2iqzabaj.TabIndex = 25
        '
        'Buttonh205
        '
        Me.Buttonh205.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh205.FlatAppearance.BorderSize = 0
        Me.Buttonh205.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Buttonh205.Location = New System.Drawing.Point(160, 0)
        Me.Buttonh205.Name = "Buttonh205"
        Me.Buttonh205.Size = New System.Drawing.Size(40, 29)
        Me.Buttonh205.TabIndex = 21
        Me.Buttonh205.Text = "205"
        Me.Buttonh205.UseVisualStyleBackColor = True
        '
        'Buttonh204
        '
        Me.Buttonh204.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh204.FlatAppearance.BorderSize = 0
        Me.Buttonh204.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Buttonh204.Location = New System.Drawing.Point(120, 0)
        Me.Buttonh204.Name = "Buttonh204"
        Me.Buttonh204.Size = New System.Drawing.Size(40, 29)
        Me.Buttonh204.TabIndex = 20
        Me.Buttonh204.Text = "204"
        Me.Buttonh204.UseVisualStyleBackColor = True
        '
        'Buttonh203
        '
        Me.Buttonh203.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh203.FlatAppearance.BorderSize = 0
        Me.Buttonh203.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Buttonh203.Location = New System.Drawing.Point(80, 0)
        Me.Buttonh203.Name = "Buttonh203"
        Me.Buttonh203.Size = New System.Drawing.Size(40, 29)
        Me.Buttonh203.TabIndex = 19
        Me.Buttonh203.Text = "203"
        Me.Buttonh203.UseVisualStyleBackColor = True
        '
        'Buttonh202
        '
        Me.Buttonh202.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh202.FlatAppearance.BorderSize = 0
        Me.Buttonh202.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Buttonh202.Location = New System.Drawing.Point(40, 0)
        Me.Buttonh202.Name = "Buttonh202"
        Me.Buttonh202.Size = New System.Drawing.Size(40, 29)
        Me.Buttonh202.TabIndex = 18
        Me.Buttonh202.Text = "202"
        Me.Buttonh202.UseVisualStyleBackColor = True
        '
        'Buttonh201
        '
        Me.Buttonh201.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh201.FlatAppearance.BorderSize = 0
        Me.Buttonh201.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Buttonh201.Location = New System.Drawing.Point(0, 0)
        Me.Buttonh201.Name = "Buttonh201"
        Me.Buttonh201.Size = New System.Drawing.Size(40, 29)
        Me.Buttonh201.TabIndex = 17
        Me.Buttonh201.Text = "201"
        Me.Buttonh201.UseVisualStyleBackColor = True
        '
        'CheckBoxh258
        '
        Me.CheckBoxh258.AutoSize = True
        Me.CheckBoxh258.Location = New System.Drawing.Point(1183, 387)
        Me.CheckBoxh258.Name = "CheckBoxh258"
        Me.CheckBoxh258.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh258.TabIndex = 109
        Me.CheckBoxh258.UseVisualStyleBackColor = True
        Me.CheckBoxh258.Visible = False
        '
        'CheckBoxh210
        '
        Me.CheckBoxh210.AutoSize = True
        Me.CheckBoxh210.Location = New System.Drawing.Point(247, 107)
        Me.CheckBoxh210.Name = "CheckBoxh210"
        Me.CheckBoxh210.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh210.TabIndex = 27
        Me.CheckBoxh210.UseVisualStyleBackColor = True
        Me.CheckBoxh210.Visible = False
        '
        'CheckBoxh257
        '
        Me.CheckBoxh257.AutoSize = True
        Me.CheckBoxh257.Location = New System.Drawing.Point(1144, 387)
        Me.CheckBoxh257.Name = "CheckBoxh257"
        Me.CheckBoxh257.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh257.TabIndex = 108
        Me.CheckBoxh257.UseVisualStyleBackColor = True
        Me.CheckBoxh257.Visible = False
        '
        'CheckBoxh212
        '
        Me.CheckBoxh212.AutoSize = True
        Me.CheckBoxh212.Location = New System.Drawing.Point(282, 107)
        Me.CheckBoxh212.Name = "CheckBoxh212"
        Me.CheckBoxh212.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh212.TabIndex = 28
        Me.CheckBoxh212.UseVisualStyleBackColor = True
        Me.CheckBoxh212.Visible = False
        '
        'CheckBoxh256
        '
        Me.CheckBoxh256.AutoSize = True
        Me.CheckBoxh256.Location = New System.Drawing.Point(1104, 387)
        Me.CheckBoxh256.Name = "CheckBoxh256"
        Me.CheckBoxh256.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh256.TabIndex = 107
        Me.CheckBoxh256.UseVisualStyleBackColor = True
        Me.CheckBoxh256.Visible = False
        '
        'CheckBoxh214
        '
        Me.CheckBoxh214.AutoSize = True
        Me.CheckBoxh214.Location = New System.Drawing.Point(322, 107)
        Me.CheckBoxh214.Name = "CheckBoxh214"
        Me.CheckBoxh214.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh214.TabIndex = 29
        Me.CheckBoxh214.UseVisualStyleBackColor = True
        Me.CheckBoxh214.Visible = False
        '
        'Panel2dchlat
        '
        Me.Panel2dchlat.Controls.Add(Me.Buttonbaño9)
        Me.Panel2dchlat.Controls.Add(Me.ButtonhXXX)
        Me.Panel2dchlat.Controls.Add(Me.Buttonh254)
        Me.Panel2dchlat.Controls.Add(Me.Buttonh253)
        Me.Panel2dchlat.Controls.Add(Me.Buttonh252)
        Me.Panel2dchlat.Location = New System.Drawing.Point(1092, 26)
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
        'ButtonhXXX
        '
        Me.ButtonhXXX.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.ButtonhXXX.Dock = System.Windows.Forms.DockStyle.Top
        Me.ButtonhXXX.Enabled = False
        Me.ButtonhXXX.FlatAppearance.BorderSize = 0
        Me.ButtonhXXX.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ButtonhXXX.Location = New System.Drawing.Point(0, 88)
        Me.ButtonhXXX.Name = "ButtonhXXX"
        Me.ButtonhXXX.Size = New System.Drawing.Size(40, 30)
        Me.ButtonhXXX.TabIndex = 25
        Me.ButtonhXXX.Text = "XX"
        Me.ButtonhXXX.UseVisualStyleBackColor = False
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
        'Panel2dchabaj
        '
        Me.Panel2dchabaj.Controls.Add(Me.Buttonh261)
        Me.Panel2dchabaj.Controls.Add(Me.Buttonh260)
        Me.Panel2dchabaj.Controls.Add(Me.Buttonh259)
        Me.Panel2dchabaj.Controls.Add(Me.Buttonh258)
        Me.Panel2dchabaj.Controls.Add(Me.Buttonh257)
        Me.Panel2dchabaj.Controls.Add(Me.Buttonh256)
        Me.Panel2dchabaj.Location = New System.Drawing.Point(1090, 352)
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
        'Buttonh260
        '
        Me.Buttonh260.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh260.FlatAppearance.BorderSize = 0
        Me.Buttonh260.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Buttonh260.Location = New System.Drawing.Point(160, 0)
        Me.Buttonh260.Name = "Buttonh260"
        Me.Buttonh260.Size = New System.Drawing.Size(40, 29)
        Me.Buttonh260.TabIndex = 21
        Me.Buttonh260.Text = "260"
        Me.Buttonh260.UseVisualStyleBackColor = True
        '
        'Buttonh259
        '
        Me.Buttonh259.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh259.FlatAppearance.BorderSize = 0
        Me.Buttonh259.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Buttonh259.Location = New System.Drawing.Point(120, 0)
        Me.Buttonh259.Name = "Buttonh259"
        Me.Buttonh259.Size = New System.Drawing.Size(40, 29)
        Me.Buttonh259.TabIndex = 20
        Me.Buttonh259.Text = "259"
        Me.Buttonh259.UseVisualStyleBackColor = True
        '
        'Buttonh258
        '
        Me.Buttonh258.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh258.FlatAppearance.BorderSize = 0
        Me.Buttonh258.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Buttonh258.Location = New System.Drawing.Point(80, 0)
        Me.Buttonh258.Name = "Buttonh258"
        Me.Buttonh258.Size = New System.Drawing.Size(40, 29)
        Me.Buttonh258.TabIndex = 19
        Me.Buttonh258.Text = "258"
        Me.Buttonh258.UseVisualStyleBackColor = True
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
        'Buttonh256
        '
        Me.Buttonh256.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh256.FlatAppearance.BorderSize = 0
        Me.Buttonh256.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Buttonh256.Location = New System.Drawing.Point(0, 0)
        Me.Buttonh256.Name = "Buttonh256"
        Me.Buttonh256.Size = New System.Drawing.Size(40, 29)
        Me.Buttonh256.TabIndex = 17
        Me.Buttonh256.Text = "256"
        Me.Buttonh256.UseVisualStyleBackColor = True
        '
        'CheckBoxh254
        '
        Me.CheckBoxh254.AutoSize = True
        Me.CheckBoxh254.Location = New System.Drawing.Point(1137, 90)
        Me.CheckBoxh254.Name = "CheckBoxh254"
        Me.CheckBoxh254.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh254.TabIndex = 97
        Me.CheckBoxh254.UseVisualStyleBackColor = True
        Me.CheckBoxh254.Visible = False
        '
        'CheckBoxh253
        '
        Me.CheckBoxh253.AutoSize = True
        Me.CheckBoxh253.Location = New System.Drawing.Point(1137, 60)
        Me.CheckBoxh253.Name = "CheckBoxh253"
        Me.CheckBoxh253.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh253.TabIndex = 96
        Me.CheckBoxh253.UseVisualStyleBackColor = True
        Me.CheckBoxh253.Visible = False
        '
        'CheckBoxh218
        '
        Me.CheckBoxh218.AutoSize = True
        Me.CheckBoxh218.Location = New System.Drawing.Point(381, 107)
        Me.CheckBoxh218.Name = "CheckBoxh218"
        Me.CheckBoxh218.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh218.TabIndex = 42
        Me.CheckBoxh218.UseVisualStyleBackColor = True
        Me.CheckBoxh218.Visible = False
        '
        'CheckBoxh252
        '
        Me.CheckBoxh252.AutoSize = True
        Me.CheckBoxh252.Location = New System.Drawing.Point(1137, 32)
        Me.CheckBoxh252.Name = "CheckBoxh252"
        Me.CheckBoxh252.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh252.TabIndex = 95
        Me.CheckBoxh252.UseVisualStyleBackColor = True
        Me.CheckBoxh252.Visible = False
        '
        'CheckBoxh220
        '
        Me.CheckBoxh220.AutoSize = True
        Me.CheckBoxh220.Location = New System.Drawing.Point(423, 107)
        Me.CheckBoxh220.Name = "CheckBoxh220"
        Me.CheckBoxh220.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh220.TabIndex = 43
        Me.CheckBoxh220.UseVisualStyleBackColor = True
        Me.CheckBoxh220.Visible = False
        '
        'CheckBoxh222
        '
        Me.CheckBoxh222.AutoSize = True
        Me.CheckBoxh222.Location = New System.Drawing.Point(462, 107)
        Me.CheckBoxh222.Name = "CheckBoxh222"
        Me.CheckBoxh222.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh222.TabIndex = 44
        Me.CheckBoxh222.UseVisualStyleBackColor = True
        Me.CheckBoxh222.Visible = False
        '
        'CheckBoxh224
        '
        Me.CheckBoxh224.AutoSize = True
        Me.CheckBoxh224.Location = New System.Drawing.Point(499, 107)
        Me.CheckBoxh224.Name = "CheckBoxh224"
        Me.CheckBoxh224.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh224.TabIndex = 45
        Me.CheckBoxh224.UseVisualStyleBackColor = True
        Me.CheckBoxh224.Visible = False
        '
        'CheckBoxh226
        '
        Me.CheckBoxh226.AutoSize = True
        Me.CheckBoxh226.Location = New System.Drawing.Point(539, 107)
        Me.CheckBoxh226.Name = "CheckBoxh226"
        Me.CheckBoxh226.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh226.TabIndex = 46
        Me.CheckBoxh226.UseVisualStyleBackColor = True
        Me.CheckBoxh226.Visible = False
        '
        'CheckBoxh228
        '
        Me.CheckBoxh228.AutoSize = True
        Me.CheckBoxh228.Location = New System.Drawing.Point(584, 107)
        Me.CheckBoxh228.Name = "CheckBoxh228"
        Me.CheckBoxh228.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh228.TabIndex = 47
        Me.CheckBoxh228.UseVisualStyleBackColor = True
        Me.CheckBoxh228.Visible = False
        '
        'CheckBoxh234
        '
        Me.CheckBoxh234.AutoSize = True
        Me.CheckBoxh234.Location = New System.Drawing.Point(701, 107)
        Me.CheckBoxh234.Name = "CheckBoxh234"
        Me.CheckBoxh234.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh234.TabIndex = 48
        Me.CheckBoxh234.UseVisualStyleBackColor = True
        Me.CheckBoxh234.Visible = False
        '
        'CheckBoxh209
        '
        Me.CheckBoxh209.AutoSize = True
        Me.CheckBoxh209.Location = New System.Drawing.Point(144, 58)
        Me.CheckBoxh209.Name = "CheckBoxh209"
        Me.CheckBoxh209.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh209.TabIndex = 89
        Me.CheckBoxh209.UseVisualStyleBackColor = True
        Me.CheckBoxh209.Visible = False
        '
        'CheckBoxh230
        '
        Me.CheckBoxh230.AutoSize = True
        Me.CheckBoxh230.Location = New System.Drawing.Point(622, 107)
        Me.CheckBoxh230.Name = "CheckBoxh230"
        Me.CheckBoxh230.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh230.TabIndex = 49
        Me.CheckBoxh230.UseVisualStyleBackColor = True
        Me.CheckBoxh230.Visible = False
        '
        'CheckBoxH208
        '
        Me.CheckBoxH208.AutoSize = True
        Me.CheckBoxH208.Location = New System.Drawing.Point(144, 30)
        Me.CheckBoxH208.Name = "CheckBoxH208"
        Me.CheckBoxH208.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxH208.TabIndex = 88
        Me.CheckBoxH208.UseVisualStyleBackColor = True
        Me.CheckBoxH208.Visible = False
        '
        'CheckBoxh236
        '
        Me.CheckBoxh236.AutoSize = True
        Me.CheckBoxh236.Location = New System.Drawing.Point(740, 107)
        Me.CheckBoxh236.Name = "CheckBoxh236"
        Me.CheckBoxh236.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh236.TabIndex = 50
        Me.CheckBoxh236.UseVisualStyleBackColor = True
        Me.CheckBoxh236.Visible = False
        '
        'CheckBoxh238
        '
        Me.CheckBoxh238.AutoSize = True
        Me.CheckBoxh238.Location = New System.Drawing.Point(782, 107)
        Me.CheckBoxh238.Name = "CheckBoxh238"
        Me.CheckBoxh238.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh238.TabIndex = 51
        Me.CheckBoxh238.UseVisualStyleBackColor = True
        Me.CheckBoxh238.Visible = False
        '
        'CheckBoxh240
        '
        Me.CheckBoxh240.AutoSize = True
        Me.CheckBoxh240.Location = New System.Drawing.Point(821, 107)
        Me.CheckBoxh240.Name = "CheckBoxh240"
        Me.CheckBoxh240.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh240.TabIndex = 52
        Me.CheckBoxh240.UseVisualStyleBackColor = True
        Me.CheckBoxh240.Visible = False
        '
        'CheckBoxh242
        '
        Me.CheckBoxh242.AutoSize = True
        Me.CheckBoxh242.Location = New System.Drawing.Point(861, 107)
        Me.CheckBoxh242.Name = "CheckBoxh242"
        Me.CheckBoxh242.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh242.TabIndex = 53
        Me.CheckBoxh242.UseVisualStyleBackColor = True
        Me.CheckBoxh242.Visible = False
        '
        'CheckBoxh244
        '
        Me.CheckBoxh244.AutoSize = True
        Me.CheckBoxh244.Location = New System.Drawing.Point(920, 107)
        Me.CheckBoxh244.Name = "CheckBoxh244"
        Me.CheckBoxh244.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh244.TabIndex = 54
        Me.CheckBoxh244.UseVisualStyleBackColor = True
        Me.CheckBoxh244.Visible = False
        '
        'CheckBoxh246
        '
        Me.CheckBoxh246.AutoSize = True
        Me.CheckBoxh246.Location = New System.Drawing.Point(960, 107)
        Me.CheckBoxh246.Name = "CheckBoxh246"
        Me.CheckBoxh246.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh246.TabIndex = 55
        Me.CheckBoxh246.UseVisualStyleBackColor = True
        Me.CheckBoxh246.Visible = False
        '
        'CheckBoxh248
        '
        Me.CheckBoxh248.AutoSize = True
        Me.CheckBoxh248.Location = New System.Drawing.Point(1000, 107)
        Me.CheckBoxh248.Name = "CheckBoxh248"
        Me.CheckBoxh248.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh248.TabIndex = 56
        Me.CheckBoxh248.UseVisualStyleBackColor = True
        Me.CheckBoxh248.Visible = False
        '
        'CheckBoxh205
        '
        Me.CheckBoxh205.AutoSize = True
        Me.CheckBoxh205.Location = New System.Drawing.Point(190, 387)
        Me.CheckBoxh205.Name = "CheckBoxh205"
        Me.CheckBoxh205.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh205.TabIndex = 81
        Me.CheckBoxh205.UseVisualStyleBackColor = True
        Me.CheckBoxh205.Visible = False
        '
        'CheckBoxh250
        '
        Me.CheckBoxh250.AutoSize = True
        Me.CheckBoxh250.Location = New System.Drawing.Point(1042, 107)
        Me.CheckBoxh250.Name = "CheckBoxh250"
        Me.CheckBoxh250.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh250.TabIndex = 57
        Me.CheckBoxh250.UseVisualStyleBackColor = True
        Me.CheckBoxh250.Visible = False
        '
        'CheckBoxh204
        '
        Me.CheckBoxh204.AutoSize = True
        Me.CheckBoxh204.Location = New System.Drawing.Point(151, 387)
        Me.CheckBoxh204.Name = "CheckBoxh204"
        Me.CheckBoxh204.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh204.TabIndex = 80
        Me.CheckBoxh204.UseVisualStyleBackColor = True
        Me.CheckBoxh204.Visible = False
        '
        'CheckBoxh213
        '
        Me.CheckBoxh213.AutoSize = True
        Me.CheckBoxh213.Location = New System.Drawing.Point(247, 7)
        Me.CheckBoxh213.Name = "CheckBoxh213"
        Me.CheckBoxh213.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh213.TabIndex = 58
        Me.CheckBoxh213.UseVisualStyleBackColor = True
        Me.CheckBoxh213.Visible = False
        '
        'CheckBoxh203
        '
        Me.CheckBoxh203.AutoSize = True
        Me.CheckBoxh203.Location = New System.Drawing.Point(113, 387)
        Me.CheckBoxh203.Name = "CheckBoxh203"
        Me.CheckBoxh203.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh203.TabIndex = 79
        Me.CheckBoxh203.UseVisualStyleBackColor = True
        Me.CheckBoxh203.Visible = False
        '
        'CheckBoxh215
        '
        Me.CheckBoxh215.AutoSize = True
        Me.CheckBoxh215.Location = New System.Drawing.Point(282, 7)
        Me.CheckBoxh215.Name = "CheckBoxh215"
        Me.CheckBoxh215.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh215.TabIndex = 59
        Me.CheckBoxh215.UseVisualStyleBackColor = True
        Me.CheckBoxh215.Visible = False
        '
        'CheckBoxh202
        '
        Me.CheckBoxh202.AutoSize = True
        Me.CheckBoxh202.Location = New System.Drawing.Point(72, 387)
        Me.CheckBoxh202.Name = "CheckBoxh202"
        Me.CheckBoxh202.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh202.TabIndex = 78
        Me.CheckBoxh202.UseVisualStyleBackColor = True
        Me.CheckBoxh202.Visible = False
        '
        'CheckBoxh217
        '
        Me.CheckBoxh217.AutoSize = True
        Me.CheckBoxh217.Location = New System.Drawing.Point(322, 7)
        Me.CheckBoxh217.Name = "CheckBoxh217"
        Me.CheckBoxh217.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh217.TabIndex = 60
        Me.CheckBoxh217.UseVisualStyleBackColor = True
        Me.CheckBoxh217.Visible = False
        '
        'CheckBoxh201
        '
        Me.CheckBoxh201.AutoSize = True
        Me.CheckBoxh201.Location = New System.Drawing.Point(31, 387)
        Me.CheckBoxh201.Name = "CheckBoxh201"
        Me.CheckBoxh201.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh201.TabIndex = 77
        Me.CheckBoxh201.UseVisualStyleBackColor = True
        Me.CheckBoxh201.Visible = False
        '
        'CheckBoxh219
        '
        Me.CheckBoxh219.AutoSize = True
        Me.CheckBoxh219.Location = New System.Drawing.Point(381, 7)
        Me.CheckBoxh219.Name = "CheckBoxh219"
        Me.CheckBoxh219.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh219.TabIndex = 61
        Me.CheckBoxh219.UseVisualStyleBackColor = True
        Me.CheckBoxh219.Visible = False
        '
        'CheckBoxh221
        '
        Me.CheckBoxh221.AutoSize = True
        Me.CheckBoxh221.Location = New System.Drawing.Point(423, 7)
        Me.CheckBoxh221.Name = "CheckBoxh221"
        Me.CheckBoxh221.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh221.TabIndex = 62
        Me.CheckBoxh221.UseVisualStyleBackColor = True
        Me.CheckBoxh221.Visible = False
        '
        'CheckBoxh249
        '
        Me.CheckBoxh249.AutoSize = True
        Me.CheckBoxh249.Location = New System.Drawing.Point(1000, 7)
        Me.CheckBoxh249.Name = "CheckBoxh249"
        Me.CheckBoxh249.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh249.TabIndex = 76
        Me.CheckBoxh249.UseVisualStyleBackColor = True
        Me.CheckBoxh249.Visible = False
        '
        'CheckBoxh223
        '
        Me.CheckBoxh223.AutoSize = True
        Me.CheckBoxh223.Location = New System.Drawing.Point(462, 7)
        Me.CheckBoxh223.Name = "CheckBoxh223"
        Me.CheckBoxh223.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh223.TabIndex = 63
        Me.CheckBoxh223.UseVisualStyleBackColor = True
        Me.CheckBoxh223.Visible = False
        '
        'CheckBoxh247
        '
        Me.CheckBoxh247.AutoSize = True
        Me.CheckBoxh247.Location = New System.Drawing.Point(960, 7)
        Me.CheckBoxh247.Name = "CheckBoxh247"
        Me.CheckBoxh247.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh247.TabIndex = 75
        Me.CheckBoxh247.UseVisualStyleBackColor = True
        Me.CheckBoxh247.Visible = False
        '
        'CheckBoxh245
        '
        Me.CheckBoxh245.AutoSize = True
        Me.CheckBoxh245.Location = New System.Drawing.Point(920, 6)
        Me.CheckBoxh245.Name = "CheckBoxh245"
        Me.CheckBoxh245.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh245.TabIndex = 74
        Me.CheckBoxh245.UseVisualStyleBackColor = True
        Me.CheckBoxh245.Visible = False
        '
        'CheckBoxh227
        '
        Me.CheckBoxh227.AutoSize = True
        Me.CheckBoxh227.Location = New System.Drawing.Point(548, 7)
        Me.CheckBoxh227.Name = "CheckBoxh227"
        Me.CheckBoxh227.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh227.TabIndex = 65
        Me.CheckBoxh227.UseVisualStyleBackColor = True
        Me.CheckBoxh227.Visible = False
        '
        'CheckBoxh243
        '
        Me.CheckBoxh243.AutoSize = True
        Me.CheckBoxh243.Location = New System.Drawing.Point(860, 7)
        Me.CheckBoxh243.Name = "CheckBoxh243"
        Me.CheckBoxh243.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh243.TabIndex = 73
        Me.CheckBoxh243.UseVisualStyleBackColor = True
        Me.CheckBoxh243.Visible = False
        '
        'CheckBoxh231
        '
        Me.CheckBoxh231.AutoSize = True
        Me.CheckBoxh231.Location = New System.Drawing.Point(625, 7)
        Me.CheckBoxh231.Name = "CheckBoxh231"
        Me.CheckBoxh231.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh231.TabIndex = 68
        Me.CheckBoxh231.UseVisualStyleBackColor = True
        Me.CheckBoxh231.Visible = False
        '
        'CheckBoxh241
        '
        Me.CheckBoxh241.AutoSize = True
        Me.CheckBoxh241.Location = New System.Drawing.Point(820, 7)
        Me.CheckBoxh241.Name = "CheckBoxh241"
        Me.CheckBoxh241.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh241.TabIndex = 72
        Me.CheckBoxh241.UseVisualStyleBackColor = True
        Me.CheckBoxh241.Visible = False
        '
        'CheckBoxh235
        '
        Me.CheckBoxh235.AutoSize = True
        Me.CheckBoxh235.Location = New System.Drawing.Point(701, 7)
        Me.CheckBoxh235.Name = "CheckBoxh235"
        Me.CheckBoxh235.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh235.TabIndex = 69
        Me.CheckBoxh235.UseVisualStyleBackColor = True
        Me.CheckBoxh235.Visible = False
        '
        'CheckBoxh239
        '
        Me.CheckBoxh239.AutoSize = True
        Me.CheckBoxh239.Location = New System.Drawing.Point(782, 7)
        Me.CheckBoxh239.Name = "CheckBoxh239"
        Me.CheckBoxh239.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh239.TabIndex = 71
        Me.CheckBoxh239.UseVisualStyleBackColor = True
        Me.CheckBoxh239.Visible = False
        '
        'CheckBoxh237
        '
        Me.CheckBoxh237.AutoSize = True
        Me.CheckBoxh237.Location = New System.Drawing.Point(743, 7)
        Me.CheckBoxh237.Name = "CheckBoxh237"
        Me.CheckBoxh237.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh237.TabIndex = 70
        Me.CheckBoxh237.UseVisualStyleBackColor = True
        Me.CheckBoxh237.Visible = False
        '
        'CheckBoxh137
        '
        Me.CheckBoxh137.AutoSize = True
        Me.CheckBoxh137.Location = New System.Drawing.Point(737, 15)
        Me.CheckBoxh137.Name = "CheckBoxh137"
        Me.CheckBoxh137.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh137.TabIndex = 70
        Me.CheckBoxh137.UseVisualStyleBackColor = True
        Me.CheckBoxh137.Visible = False
        '
        'CheckBoxh139
        '
        Me.CheckBoxh139.AutoSize = True
        Me.CheckBoxh139.Location = New System.Drawing.Point(774, 15)
        Me.CheckBoxh139.Name = "CheckBoxh139"
        Me.CheckBoxh139.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh139.TabIndex = 71
        Me.CheckBoxh139.UseVisualStyleBackColor = True
        Me.CheckBoxh139.Visible = False
        '
        'CheckBoxh135
        '
        Me.CheckBoxh135.AutoSize = True
        Me.CheckBoxh135.Location = New System.Drawing.Point(696, 15)
        Me.CheckBoxh135.Name = "CheckBoxh135"
        Me.CheckBoxh135.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh135.TabIndex = 69
        Me.CheckBoxh135.UseVisualStyleBackColor = True
        Me.CheckBoxh135.Visible = False
        '
        'CheckBoxh141
        '
        Me.CheckBoxh141.AutoSize = True
        Me.CheckBoxh141.Location = New System.Drawing.Point(814, 15)
        Me.CheckBoxh141.Name = "CheckBoxh141"
        Me.CheckBoxh141.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh141.TabIndex = 72
        Me.CheckBoxh141.UseVisualStyleBackColor = True
        Me.CheckBoxh141.Visible = False
        '
        'CheckBoxhdominicos
        '
        Me.CheckBoxhdominicos.AutoSize = True
        Me.CheckBoxhdominicos.Location = New System.Drawing.Point(604, 15)
        Me.CheckBoxhdominicos.Name = "CheckBoxhdominicos"
        Me.CheckBoxhdominicos.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxhdominicos.TabIndex = 68
        Me.CheckBoxhdominicos.UseVisualStyleBackColor = True
        Me.CheckBoxhdominicos.Visible = False
        '
        'CheckBoxh143
        '
        Me.CheckBoxh143.AutoSize = True
        Me.CheckBoxh143.Location = New System.Drawing.Point(872, 15)
        Me.CheckBoxh143.Name = "CheckBoxh143"
        Me.CheckBoxh143.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh143.TabIndex = 73
        Me.CheckBoxh143.UseVisualStyleBackColor = True
        Me.CheckBoxh143.Visible = False
        '
        'CheckBoxh131
        '
        Me.CheckBoxh131.AutoSize = True
        Me.CheckBoxh131.Location = New System.Drawing.Point(509, 15)
        Me.CheckBoxh131.Name = "CheckBoxh131"
        Me.CheckBoxh131.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh131.TabIndex = 65
        Me.CheckBoxh131.UseVisualStyleBackColor = True
        Me.CheckBoxh131.Visible = False
        '
        'CheckBoxh145
        '
        Me.CheckBoxh145.AutoSize = True
        Me.CheckBoxh145.Location = New System.Drawing.Point(912, 15)
        Me.CheckBoxh145.Name = "CheckBoxh145"
        Me.CheckBoxh145.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh145.TabIndex = 74
        Me.CheckBoxh145.UseVisualStyleBackColor = True
        Me.CheckBoxh145.Visible = False
        '
        'CheckBoxh129
        '
        Me.CheckBoxh129.AutoSize = True
        Me.CheckBoxh129.Location = New System.Drawing.Point(467, 15)
        Me.CheckBoxh129.Name = "CheckBoxh129"
        Me.CheckBoxh129.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh129.TabIndex = 64
        Me.CheckBoxh129.UseVisualStyleBackColor = True
        Me.CheckBoxh129.Visible = False
        '
        'CheckBoxh147
        '
        Me.CheckBoxh147.AutoSize = True
        Me.CheckBoxh147.Location = New System.Drawing.Point(952, 14)
        Me.CheckBoxh147.Name = "CheckBoxh147"
        Me.CheckBoxh147.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh147.TabIndex = 75
        Me.CheckBoxh147.UseVisualStyleBackColor = True
        Me.CheckBoxh147.Visible = False
        '
        'CheckBoxh127
        '
        Me.CheckBoxh127.AutoSize = True
        Me.CheckBoxh127.Location = New System.Drawing.Point(427, 15)
        Me.CheckBoxh127.Name = "CheckBoxh127"
        Me.CheckBoxh127.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh127.TabIndex = 63
        Me.CheckBoxh127.UseVisualStyleBackColor = True
        Me.CheckBoxh127.Visible = False
        '
        'CheckBoxh149
        '
        Me.CheckBoxh149.AutoSize = True
        Me.CheckBoxh149.Location = New System.Drawing.Point(995, 15)
        Me.CheckBoxh149.Name = "CheckBoxh149"
        Me.CheckBoxh149.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh149.TabIndex = 76
        Me.CheckBoxh149.UseVisualStyleBackColor = True
        Me.CheckBoxh149.Visible = False
        '
        'CheckBoxh125
        '
        Me.CheckBoxh125.AutoSize = True
        Me.CheckBoxh125.Location = New System.Drawing.Point(388, 15)
        Me.CheckBoxh125.Name = "CheckBoxh125"
        Me.CheckBoxh125.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh125.TabIndex = 62
        Me.CheckBoxh125.UseVisualStyleBackColor = True
        Me.CheckBoxh125.Visible = False
        '
        'Panel23
        '
        Me.Panel23.Controls.Add(Me.Buttonsalon2)
        Me.Panel23.Location = New System.Drawing.Point(1050, 298)
        Me.Panel23.Name = "Panel23"
        Me.Panel23.Size = New System.Drawing.Size(49, 45)
        Me.Panel23.TabIndex = 35
        '
        'Buttonsalon2
        '
        Me.Buttonsalon2.BackColor = System.Drawing.Color.DarkGray
        Me.Buttonsalon2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Buttonsalon2.Location = New System.Drawing.Point(0, 0)
        Me.Buttonsalon2.Name = "Buttonsalon2"
        Me.Buttonsalon2.Size = New System.Drawing.Size(49, 45)
        Me.Buttonsalon2.TabIndex = 18
        Me.Buttonsalon2.Text = "S2"
        Me.Buttonsalon2.UseVisualStyleBackColor = False
        '
        'CheckBoxh123
        '
        Me.CheckBoxh123.AutoSize = True
        Me.CheckBoxh123.Location = New System.Drawing.Point(325, 15)
        Me.CheckBoxh123.Name = "CheckBoxh123"
        Me.CheckBoxh123.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh123.TabIndex = 61
        Me.CheckBoxh123.UseVisualStyleBackColor = True
        Me.CheckBoxh123.Visible = False
        '
        'CheckBoxh121
        '
        Me.CheckBoxh121.AutoSize = True
        Me.CheckBoxh121.Location = New System.Drawing.Point(287, 15)
        Me.CheckBoxh121.Name = "CheckBoxh121"
        Me.CheckBoxh121.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh121.TabIndex = 60
        Me.CheckBoxh121.UseVisualStyleBackColor = True
        Me.CheckBoxh121.Visible = False
        '
        'CheckBoxh102
        '
        Me.CheckBoxh102.AutoSize = True
        Me.CheckBoxh102.Location = New System.Drawing.Point(37, 366)
        Me.CheckBoxh102.Name = "CheckBoxh102"
        Me.CheckBoxh102.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh102.TabIndex = 78
        Me.CheckBoxh102.UseVisualStyleBackColor = True
        Me.CheckBoxh102.Visible = False
        '
        'CheckBoxh119
        '
        Me.CheckBoxh119.AutoSize = True
        Me.CheckBoxh119.Location = New System.Drawing.Point(247, 15)
        Me.CheckBoxh119.Name = "CheckBoxh119"
        Me.CheckBoxh119.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh119.TabIndex = 59
        Me.CheckBoxh119.UseVisualStyleBackColor = True
        Me.CheckBoxh119.Visible = False
        '
        'CheckBoxh104
        '
        Me.CheckBoxh104.AutoSize = True
        Me.CheckBoxh104.Location = New System.Drawing.Point(74, 366)
        Me.CheckBoxh104.Name = "CheckBoxh104"
        Me.CheckBoxh104.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh104.TabIndex = 79
        Me.CheckBoxh104.UseVisualStyleBackColor = True
        Me.CheckBoxh104.Visible = False
        '
        'CheckBoxh117
        '
        Me.CheckBoxh117.AutoSize = True
        Me.CheckBoxh117.Location = New System.Drawing.Point(212, 15)
        Me.CheckBoxh117.Name = "CheckBoxh117"
        Me.CheckBoxh117.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh117.TabIndex = 58
        Me.CheckBoxh117.UseVisualStyleBackColor = True
        Me.CheckBoxh117.Visible = False
        '
        'CheckBoxh106
        '
        Me.CheckBoxh106.AutoSize = True
        Me.CheckBoxh106.Location = New System.Drawing.Point(112, 366)
        Me.CheckBoxh106.Name = "CheckBoxh106"
        Me.CheckBoxh106.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh106.TabIndex = 80
        Me.CheckBoxh106.UseVisualStyleBackColor = True
        Me.CheckBoxh106.Visible = False
        '
        'CheckBoxh148
        '
        Me.CheckBoxh148.AutoSize = True
        Me.CheckBoxh148.Location = New System.Drawing.Point(995, 115)
        Me.CheckBoxh148.Name = "CheckBoxh148"
        Me.CheckBoxh148.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh148.TabIndex = 57
        Me.CheckBoxh148.UseVisualStyleBackColor = True
        Me.CheckBoxh148.Visible = False
        '
        'CheckBoxh108
        '
        Me.CheckBoxh108.AutoSize = True
        Me.CheckBoxh108.Location = New System.Drawing.Point(146, 366)
        Me.CheckBoxh108.Name = "CheckBoxh108"
        Me.CheckBoxh108.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh108.TabIndex = 81
        Me.CheckBoxh108.UseVisualStyleBackColor = True
        Me.CheckBoxh108.Visible = False
        '
        'CheckBoxh146
        '
        Me.CheckBoxh146.AutoSize = True
        Me.CheckBoxh146.Location = New System.Drawing.Point(952, 117)
        Me.CheckBoxh146.Name = "CheckBoxh146"
        Me.CheckBoxh146.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh146.TabIndex = 56
        Me.CheckBoxh146.UseVisualStyleBackColor = True
        Me.CheckBoxh146.Visible = False
        '
        'CheckBoxs3
        '
        Me.CheckBoxs3.AutoSize = True
        Me.CheckBoxs3.Location = New System.Drawing.Point(218, 349)
        Me.CheckBoxs3.Name = "CheckBoxs3"
        Me.CheckBoxs3.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxs3.TabIndex = 82
        Me.CheckBoxs3.UseVisualStyleBackColor = True
        Me.CheckBoxs3.Visible = False
        '
        'CheckBoxh144
        '
        Me.CheckBoxh144.AutoSize = True
        Me.CheckBoxh144.Location = New System.Drawing.Point(912, 115)
        Me.CheckBoxh144.Name = "CheckBoxh144"
        Me.CheckBoxh144.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh144.TabIndex = 55
        Me.CheckBoxh144.UseVisualStyleBackColor = True
        Me.CheckBoxh144.Visible = False
        '
        'CheckBoxh142
        '
        Me.CheckBoxh142.AutoSize = True
        Me.CheckBoxh142.Location = New System.Drawing.Point(872, 115)
        Me.CheckBoxh142.Name = "CheckBoxh142"
        Me.CheckBoxh142.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh142.TabIndex = 54
        Me.CheckBoxh142.UseVisualStyleBackColor = True
        Me.CheckBoxh142.Visible = False
        '
        'CheckBoxh101
        '
        Me.CheckBoxh101.AutoSize = True
        Me.CheckBoxh101.Location = New System.Drawing.Point(37, 259)
        Me.CheckBoxh101.Name = "CheckBoxh101"
        Me.CheckBoxh101.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh101.TabIndex = 84
        Me.CheckBoxh101.UseVisualStyleBackColor = True
        Me.CheckBoxh101.Visible = False
        '
        'CheckBoxh140
        '
        Me.CheckBoxh140.AutoSize = True
        Me.CheckBoxh140.Location = New System.Drawing.Point(814, 115)
        Me.CheckBoxh140.Name = "CheckBoxh140"
        Me.CheckBoxh140.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh140.TabIndex = 53
        Me.CheckBoxh140.UseVisualStyleBackColor = True
        Me.CheckBoxh140.Visible = False
        '
        'CheckBoxh103
        '
        Me.CheckBoxh103.AutoSize = True
        Me.CheckBoxh103.Location = New System.Drawing.Point(74, 259)
        Me.CheckBoxh103.Name = "CheckBoxh103"
        Me.CheckBoxh103.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh103.TabIndex = 85
        Me.CheckBoxh103.UseVisualStyleBackColor = True
        Me.CheckBoxh103.Visible = False
        '
        'CheckBoxh138
        '
        Me.CheckBoxh138.AutoSize = True
        Me.CheckBoxh138.Location = New System.Drawing.Point(771, 115)
        Me.CheckBoxh138.Name = "CheckBoxh138"
        Me.CheckBoxh138.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh138.TabIndex = 52
        Me.CheckBoxh138.UseVisualStyleBackColor = True
        Me.CheckBoxh138.Visible = False
        '
        'CheckBoxh105
        '
        Me.CheckBoxh105.AutoSize = True
        Me.CheckBoxh105.Location = New System.Drawing.Point(112, 259)
        Me.CheckBoxh105.Name = "CheckBoxh105"
        Me.CheckBoxh105.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh105.TabIndex = 86
        Me.CheckBoxh105.UseVisualStyleBackColor = True
        Me.CheckBoxh105.Visible = False
        '
        'CheckBoxh136
        '
        Me.CheckBoxh136.AutoSize = True
        Me.CheckBoxh136.Location = New System.Drawing.Point(734, 115)
        Me.CheckBoxh136.Name = "CheckBoxh136"
        Me.CheckBoxh136.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh136.TabIndex = 51
        Me.CheckBoxh136.UseVisualStyleBackColor = True
        Me.CheckBoxh136.Visible = False
        '
        'CheckBoxh107
        '
        Me.CheckBoxh107.AutoSize = True
        Me.CheckBoxh107.Location = New System.Drawing.Point(146, 259)
        Me.CheckBoxh107.Name = "CheckBoxh107"
        Me.CheckBoxh107.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh107.TabIndex = 87
        Me.CheckBoxh107.UseVisualStyleBackColor = True
        Me.CheckBoxh107.Visible = False
        '
        'CheckBoxh134
        '
        Me.CheckBoxh134.AutoSize = True
        Me.CheckBoxh134.Location = New System.Drawing.Point(696, 115)
        Me.CheckBoxh134.Name = "CheckBoxh134"
        Me.CheckBoxh134.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh134.TabIndex = 50
        Me.CheckBoxh134.UseVisualStyleBackColor = True
        Me.CheckBoxh134.Visible = False
        '
        'CheckBoxh115
        '
        Me.CheckBoxh115.AutoSize = True
        Me.CheckBoxh115.Location = New System.Drawing.Point(112, 44)
        Me.CheckBoxh115.Name = "CheckBoxh115"
        Me.CheckBoxh115.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh115.TabIndex = 88
        Me.CheckBoxh115.UseVisualStyleBackColor = True
        Me.CheckBoxh115.Visible = False
        '
        'CheckBoxhss
        '
        Me.CheckBoxhss.AutoSize = True
        Me.CheckBoxhss.Location = New System.Drawing.Point(604, 115)
        Me.CheckBoxhss.Name = "CheckBoxhss"
        Me.CheckBoxhss.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxhss.TabIndex = 49
        Me.CheckBoxhss.UseVisualStyleBackColor = True
        Me.CheckBoxhss.Visible = False
        '
        'CheckBoxh114
        '
        Me.CheckBoxh114.AutoSize = True
        Me.CheckBoxh114.Location = New System.Drawing.Point(112, 72)
        Me.CheckBoxh114.Name = "CheckBoxh114"
        Me.CheckBoxh114.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh114.TabIndex = 89
        Me.CheckBoxh114.UseVisualStyleBackColor = True
        Me.CheckBoxh114.Visible = False
        '
        'CheckBoxh133
        '
        Me.CheckBoxh133.AutoSize = True
        Me.CheckBoxh133.Location = New System.Drawing.Point(653, 115)
        Me.CheckBoxh133.Name = "CheckBoxh133"
        Me.CheckBoxh133.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh133.TabIndex = 48
        Me.CheckBoxh133.UseVisualStyleBackColor = True
        Me.CheckBoxh133.Visible = False
        '
        'CheckBoxh113
        '
        Me.CheckBoxh113.AutoSize = True
        Me.CheckBoxh113.Location = New System.Drawing.Point(112, 101)
        Me.CheckBoxh113.Name = "CheckBoxh113"
        Me.CheckBoxh113.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh113.TabIndex = 90
        Me.CheckBoxh113.UseVisualStyleBackColor = True
        Me.CheckBoxh113.Visible = False
        '
        'CheckBoxh132
        '
        Me.CheckBoxh132.AutoSize = True
        Me.CheckBoxh132.Location = New System.Drawing.Point(550, 115)
        Me.CheckBoxh132.Name = "CheckBoxh132"
        Me.CheckBoxh132.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh132.TabIndex = 47
        Me.CheckBoxh132.UseVisualStyleBackColor = True
        Me.CheckBoxh132.Visible = False
        '
        'CheckBoxh112
        '
        Me.CheckBoxh112.AutoSize = True
        Me.CheckBoxh112.Location = New System.Drawing.Point(112, 129)
        Me.CheckBoxh112.Name = "CheckBoxh112"
        Me.CheckBoxh112.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh112.TabIndex = 91
        Me.CheckBoxh112.UseVisualStyleBackColor = True
        Me.CheckBoxh112.Visible = False
        '
        'CheckBoxh130
        '
        Me.CheckBoxh130.AutoSize = True
        Me.CheckBoxh130.Location = New System.Drawing.Point(513, 115)
        Me.CheckBoxh130.Name = "CheckBoxh130"
        Me.CheckBoxh130.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh130.TabIndex = 46
        Me.CheckBoxh130.UseVisualStyleBackColor = True
        Me.CheckBoxh130.Visible = False
        '
        'CheckBoxh111
        '
        Me.CheckBoxh111.AutoSize = True
        Me.CheckBoxh111.Location = New System.Drawing.Point(112, 159)
        Me.CheckBoxh111.Name = "CheckBoxh111"
        Me.CheckBoxh111.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh111.TabIndex = 92
        Me.CheckBoxh111.UseVisualStyleBackColor = True
        Me.CheckBoxh111.Visible = False
        '
        'CheckBoxh128
        '
        Me.CheckBoxh128.AutoSize = True
        Me.CheckBoxh128.Location = New System.Drawing.Point(467, 115)
        Me.CheckBoxh128.Name = "CheckBoxh128"
        Me.CheckBoxh128.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh128.TabIndex = 45
        Me.CheckBoxh128.UseVisualStyleBackColor = True
        Me.CheckBoxh128.Visible = False
        '
        'CheckBoxh110
        '
        Me.CheckBoxh110.AutoSize = True
        Me.CheckBoxh110.Location = New System.Drawing.Point(112, 187)
        Me.CheckBoxh110.Name = "CheckBoxh110"
        Me.CheckBoxh110.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh110.TabIndex = 93
        Me.CheckBoxh110.UseVisualStyleBackColor = True
        Me.CheckBoxh110.Visible = False
        '
        'CheckBoxh126
        '
        Me.CheckBoxh126.AutoSize = True
        Me.CheckBoxh126.Location = New System.Drawing.Point(427, 117)
        Me.CheckBoxh126.Name = "CheckBoxh126"
        Me.CheckBoxh126.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh126.TabIndex = 44
        Me.CheckBoxh126.UseVisualStyleBackColor = True
        Me.CheckBoxh126.Visible = False
        '
        'CheckBoxh109
        '
        Me.CheckBoxh109.AutoSize = True
        Me.CheckBoxh109.Location = New System.Drawing.Point(112, 217)
        Me.CheckBoxh109.Name = "CheckBoxh109"
        Me.CheckBoxh109.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh109.TabIndex = 94
        Me.CheckBoxh109.UseVisualStyleBackColor = True
        Me.CheckBoxh109.Visible = False
        '
        'CheckBoxh124
        '
        Me.CheckBoxh124.AutoSize = True
        Me.CheckBoxh124.Location = New System.Drawing.Point(388, 115)
        Me.CheckBoxh124.Name = "CheckBoxh124"
        Me.CheckBoxh124.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh124.TabIndex = 43
        Me.CheckBoxh124.UseVisualStyleBackColor = True
        Me.CheckBoxh124.Visible = False
        '
        'CheckBoxh150
        '
        Me.CheckBoxh150.AutoSize = True
        Me.CheckBoxh150.Location = New System.Drawing.Point(1101, 46)
        Me.CheckBoxh150.Name = "CheckBoxh150"
        Me.CheckBoxh150.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh150.TabIndex = 95
        Me.CheckBoxh150.UseVisualStyleBackColor = True
        Me.CheckBoxh150.Visible = False
        '
        'CheckBoxh122
        '
        Me.CheckBoxh122.AutoSize = True
        Me.CheckBoxh122.Location = New System.Drawing.Point(319, 115)
        Me.CheckBoxh122.Name = "CheckBoxh122"
        Me.CheckBoxh122.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh122.TabIndex = 42
        Me.CheckBoxh122.UseVisualStyleBackColor = True
        Me.CheckBoxh122.Visible = False
        '
        'CheckBoxh151
        '
        Me.CheckBoxh151.AutoSize = True
        Me.CheckBoxh151.Location = New System.Drawing.Point(1101, 74)
        Me.CheckBoxh151.Name = "CheckBoxh151"
        Me.CheckBoxh151.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh151.TabIndex = 96
        Me.CheckBoxh151.UseVisualStyleBackColor = True
        Me.CheckBoxh151.Visible = False
        '
        'Panel22
        '
        Me.Panel22.Controls.Add(Me.Buttonsalon3)
        Me.Panel22.Location = New System.Drawing.Point(200, 298)
        Me.Panel22.Name = "Panel22"
        Me.Panel22.Size = New System.Drawing.Size(49, 45)
        Me.Panel22.TabIndex = 34
        '
        'Buttonsalon3
        '
        Me.Buttonsalon3.BackColor = System.Drawing.Color.DarkGray
        Me.Buttonsalon3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Buttonsalon3.Location = New System.Drawing.Point(0, 0)
        Me.Buttonsalon3.Name = "Buttonsalon3"
        Me.Buttonsalon3.Size = New System.Drawing.Size(49, 45)
        Me.Buttonsalon3.TabIndex = 19
        Me.Buttonsalon3.Text = "S3"
        Me.Buttonsalon3.UseVisualStyleBackColor = False
        '
        'CheckBoxhs1
        '
        Me.CheckBoxhs1.AutoSize = True
        Me.CheckBoxhs1.Location = New System.Drawing.Point(1101, 118)
        Me.CheckBoxhs1.Name = "CheckBoxhs1"
        Me.CheckBoxhs1.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxhs1.TabIndex = 97
        Me.CheckBoxhs1.UseVisualStyleBackColor = True
        Me.CheckBoxhs1.Visible = False
        '
        'CheckBoxh152
        '
        Me.CheckBoxh152.AutoSize = True
        Me.CheckBoxh152.Location = New System.Drawing.Point(1101, 161)
        Me.CheckBoxh152.Name = "CheckBoxh152"
        Me.CheckBoxh152.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh152.TabIndex = 98
        Me.CheckBoxh152.UseVisualStyleBackColor = True
        Me.CheckBoxh152.Visible = False
        '
        'CheckBoxh153
        '
        Me.CheckBoxh153.AutoSize = True
        Me.CheckBoxh153.Location = New System.Drawing.Point(1101, 190)
        Me.CheckBoxh153.Name = "CheckBoxh153"
        Me.CheckBoxh153.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh153.TabIndex = 99
        Me.CheckBoxh153.UseVisualStyleBackColor = True
        Me.CheckBoxh153.Visible = False
        '
        'CheckBoxh154
        '
        Me.CheckBoxh154.AutoSize = True
        Me.CheckBoxh154.Location = New System.Drawing.Point(1101, 219)
        Me.CheckBoxh154.Name = "CheckBoxh154"
        Me.CheckBoxh154.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh154.TabIndex = 100
        Me.CheckBoxh154.UseVisualStyleBackColor = True
        Me.CheckBoxh154.Visible = False
        '
        'CheckBoxh155
        '
        Me.CheckBoxh155.AutoSize = True
        Me.CheckBoxh155.Location = New System.Drawing.Point(1101, 249)
        Me.CheckBoxh155.Name = "CheckBoxh155"
        Me.CheckBoxh155.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh155.TabIndex = 101
        Me.CheckBoxh155.UseVisualStyleBackColor = True
        Me.CheckBoxh155.Visible = False
        '
        'CheckBoxh157
        '
        Me.CheckBoxh157.AutoSize = True
        Me.CheckBoxh157.Location = New System.Drawing.Point(1124, 262)
        Me.CheckBoxh157.Name = "CheckBoxh157"
        Me.CheckBoxh157.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh157.TabIndex = 102
        Me.CheckBoxh157.UseVisualStyleBackColor = True
        Me.CheckBoxh157.Visible = False
        '
        'CheckBoxh159
        '
        Me.CheckBoxh159.AutoSize = True
        Me.CheckBoxh159.Location = New System.Drawing.Point(1160, 262)
        Me.CheckBoxh159.Name = "CheckBoxh159"
        Me.CheckBoxh159.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh159.TabIndex = 103
        Me.CheckBoxh159.UseVisualStyleBackColor = True
        Me.CheckBoxh159.Visible = False
        '
        'Panel1dchabaj
        '
        Me.Panel1dchabaj.Controls.Add(Me.Buttonh166)
        Me.Panel1dchabaj.Controls.Add(Me.Buttonh164)
        Me.Panel1dchabaj.Controls.Add(Me.Buttonh162)
        Me.Panel1dchabaj.Controls.Add(Me.Buttonh160)
        Me.Panel1dchabaj.Controls.Add(Me.Buttonh158)
        Me.Panel1dchabaj.Controls.Add(Me.Buttonh156)
        Me.Panel1dchabaj.Location = New System.Drawing.Point(1107, 330)
        Me.Panel1dchabaj.Name = "Panel1dchabaj"
        Me.Panel1dchabaj.Size = New System.Drawing.Size(240, 29)
        Me.Panel1dchabaj.TabIndex = 39
        '
        'Buttonh166
        '
        Me.Buttonh166.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh166.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Buttonh166.Location = New System.Drawing.Point(200, 0)
        Me.Buttonh166.Name = "Buttonh166"
        Me.Buttonh166.Size = New System.Drawing.Size(40, 29)
        Me.Buttonh166.TabIndex = 22
        Me.Buttonh166.Text = "166"
        Me.Buttonh166.UseVisualStyleBackColor = True
        '
        'Buttonh164
        '
        Me.Buttonh164.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh164.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Buttonh164.Location = New System.Drawing.Point(160, 0)
        Me.Buttonh164.Name = "Buttonh164"
        Me.Buttonh164.Size = New System.Drawing.Size(40, 29)
        Me.Buttonh164.TabIndex = 21
        Me.Buttonh164.Text = "164"
        Me.Buttonh164.UseVisualStyleBackColor = True
        '
        'Buttonh162
        '
        Me.Buttonh162.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh162.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Buttonh162.Location = New System.Drawing.Point(120, 0)
        Me.Buttonh162.Name = "Buttonh162"
        Me.Buttonh162.Size = New System.Drawing.Size(40, 29)
        Me.Buttonh162.TabIndex = 20
        Me.Buttonh162.Text = "162"
        Me.Buttonh162.UseVisualStyleBackColor = True
        '
        'Buttonh160
        '
        Me.Buttonh160.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh160.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Buttonh160.Location = New System.Drawing.Point(80, 0)
        Me.Buttonh160.Name = "Buttonh160"
        Me.Buttonh160.Size = New System.Drawing.Size(40, 29)
        Me.Buttonh160.TabIndex = 19
        Me.Buttonh160.Text = "160"
        Me.Buttonh160.UseVisualStyleBackColor = True
        '
        'Buttonh158
        '
        Me.Buttonh158.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh158.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Buttonh158.Location = New System.Drawing.Point(40, 0)
        Me.Buttonh158.Name = "Buttonh158"
        Me.Buttonh158.Size = New System.Drawing.Size(40, 29)
        Me.Buttonh158.TabIndex = 18
        Me.Buttonh158.Text = "158"
        Me.Buttonh158.UseVisualStyleBackColor = True
        '
        'Buttonh156
        '
        Me.Buttonh156.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh156.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Buttonh156.Location = New System.Drawing.Point(0, 0)
        Me.Buttonh156.Name = "Buttonh156"
        Me.Buttonh156.Size = New System.Drawing.Size(40, 29)
        Me.Buttonh156.TabIndex = 17
        Me.Buttonh156.Text = "156"
        Me.Buttonh156.UseVisualStyleBackColor = True
        '
        'CheckBoxh161
        '
        Me.CheckBoxh161.AutoSize = True
        Me.CheckBoxh161.Location = New System.Drawing.Point(1204, 262)
        Me.CheckBoxh161.Name = "CheckBoxh161"
        Me.CheckBoxh161.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh161.TabIndex = 104
        Me.CheckBoxh161.UseVisualStyleBackColor = True
        Me.CheckBoxh161.Visible = False
        '
        'Panel1dchabaj2
        '
        Me.Panel1dchabaj2.Controls.Add(Me.Buttonh167)
        Me.Panel1dchabaj2.Controls.Add(Me.Buttonh165)
        Me.Panel1dchabaj2.Controls.Add(Me.Buttonh163)
        Me.Panel1dchabaj2.Controls.Add(Me.Buttonh161)
        Me.Panel1dchabaj2.Controls.Add(Me.Buttonh159)
        Me.Panel1dchabaj2.Controls.Add(Me.Buttonh157)
        Me.Panel1dchabaj2.Location = New System.Drawing.Point(1107, 279)
        Me.Panel1dchabaj2.Name = "Panel1dchabaj2"
        Me.Panel1dchabaj2.Size = New System.Drawing.Size(240, 29)
        Me.Panel1dchabaj2.TabIndex = 38
        '
        'Buttonh167
        '
        Me.Buttonh167.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh167.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Buttonh167.Location = New System.Drawing.Point(200, 0)
        Me.Buttonh167.Name = "Buttonh167"
        Me.Buttonh167.Size = New System.Drawing.Size(40, 29)
        Me.Buttonh167.TabIndex = 23
        Me.Buttonh167.Text = "167"
        Me.Buttonh167.UseVisualStyleBackColor = True
        '
        'Buttonh165
        '
        Me.Buttonh165.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh165.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Buttonh165.Location = New System.Drawing.Point(160, 0)
        Me.Buttonh165.Name = "Buttonh165"
        Me.Buttonh165.Size = New System.Drawing.Size(40, 29)
        Me.Buttonh165.TabIndex = 21
        Me.Buttonh165.Text = "165"
        Me.Buttonh165.UseVisualStyleBackColor = True
        '
        'Buttonh163
        '
        Me.Buttonh163.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh163.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Buttonh163.Location = New System.Drawing.Point(120, 0)
        Me.Buttonh163.Name = "Buttonh163"
        Me.Buttonh163.Size = New System.Drawing.Size(40, 29)
        Me.Buttonh163.TabIndex = 20
        Me.Buttonh163.Text = "163"
        Me.Buttonh163.UseVisualStyleBackColor = True
        '
        'Buttonh161
        '
        Me.Buttonh161.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh161.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Buttonh161.Location = New System.Drawing.Point(80, 0)
        Me.Buttonh161.Name = "Buttonh161"
        Me.Buttonh161.Size = New System.Drawing.Size(40, 29)
        Me.Buttonh161.TabIndex = 19
        Me.Buttonh161.Text = "161"
        Me.Buttonh161.UseVisualStyleBackColor = True
        '
        'Buttonh159
        '
        Me.Buttonh159.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh159.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Buttonh159.Location = New System.Drawing.Point(40, 0)
        Me.Buttonh159.Name = "Buttonh159"
        Me.Buttonh159.Size = New System.Drawing.Size(40, 29)
        Me.Buttonh159.TabIndex = 18
        Me.Buttonh159.Text = "159"
        Me.Buttonh159.UseVisualStyleBackColor = True
        '
        'Buttonh157
        '
        Me.Buttonh157.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh157.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Buttonh157.Location = New System.Drawing.Point(0, 0)
        Me.Buttonh157.Name = "Buttonh157"
        Me.Buttonh157.Size = New System.Drawing.Size(40, 29)
        Me.Buttonh157.TabIndex = 17
        Me.Buttonh157.Text = "157"
        Me.Buttonh157.UseVisualStyleBackColor = True
        '
        'CheckBoxh163
        '
        Me.CheckBoxh163.AutoSize = True
        Me.CheckBoxh163.Location = New System.Drawing.Point(1242, 262)
        Me.CheckBoxh163.Name = "CheckBoxh163"
        Me.CheckBoxh163.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh163.TabIndex = 105
        Me.CheckBoxh163.UseVisualStyleBackColor = True
        Me.CheckBoxh163.Visible = False
        '
        'Panel1dchlat
        '
        Me.Panel1dchlat.Controls.Add(Me.Buttonh155)
        Me.Panel1dchlat.Controls.Add(Me.Buttonh154)
        Me.Panel1dchlat.Controls.Add(Me.Buttonh153)
        Me.Panel1dchlat.Controls.Add(Me.Buttonh152)
        Me.Panel1dchlat.Controls.Add(Me.Buttonsalon1)
        Me.Panel1dchlat.Controls.Add(Me.Buttonh151)
        Me.Panel1dchlat.Controls.Add(Me.Buttonh150)
        Me.Panel1dchlat.Location = New System.Drawing.Point(1050, 34)
        Me.Panel1dchlat.Name = "Panel1dchlat"
        Me.Panel1dchlat.Size = New System.Drawing.Size(40, 239)
        Me.Panel1dchlat.TabIndex = 37
        '
        'Buttonh155
        '
        Me.Buttonh155.Dock = System.Windows.Forms.DockStyle.Top
        Me.Buttonh155.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Buttonh155.Location = New System.Drawing.Point(0, 208)
        Me.Buttonh155.Name = "Buttonh155"
        Me.Buttonh155.Size = New System.Drawing.Size(40, 30)
        Me.Buttonh155.TabIndex = 28
        Me.Buttonh155.Text = "155"
        Me.Buttonh155.UseVisualStyleBackColor = True
        '
        'Buttonh154
        '
        Me.Buttonh154.Dock = System.Windows.Forms.DockStyle.Top
        Me.Buttonh154.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Buttonh154.Location = New System.Drawing.Point(0, 178)
        Me.Buttonh154.Name = "Buttonh154"
        Me.Buttonh154.Size = New System.Drawing.Size(40, 30)
        Me.Buttonh154.TabIndex = 27
        Me.Buttonh154.Text = "154"
        Me.Buttonh154.UseVisualStyleBackColor = True
        '
        'Buttonh153
        '
        Me.Buttonh153.Dock = System.Windows.Forms.DockStyle.Top
        Me.Buttonh153.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Buttonh153.Location = New System.Drawing.Point(0, 148)
        Me.Buttonh153.Name = "Buttonh153"
        Me.Buttonh153.Size = New System.Drawing.Size(40, 30)
        Me.Buttonh153.TabIndex = 26
        Me.Buttonh153.Text = "153"
        Me.Buttonh153.UseVisualStyleBackColor = True
        '
        'Buttonh152
        '
        Me.Buttonh152.Dock = System.Windows.Forms.DockStyle.Top
        Me.Buttonh152.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Buttonh152.Location = New System.Drawing.Point(0, 118)
        Me.Buttonh152.Name = "Buttonh152"
        Me.Buttonh152.Size = New System.Drawing.Size(40, 30)
        Me.Buttonh152.TabIndex = 25
        Me.Buttonh152.Text = "152"
        Me.Buttonh152.UseVisualStyleBackColor = True
        '
        'Buttonsalon1
        '
        Me.Buttonsalon1.BackColor = System.Drawing.Color.DarkGray
        Me.Buttonsalon1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Buttonsalon1.Location = New System.Drawing.Point(0, 60)
        Me.Buttonsalon1.Name = "Buttonsalon1"
        Me.Buttonsalon1.Size = New System.Drawing.Size(40, 58)
        Me.Buttonsalon1.TabIndex = 24
        Me.Buttonsalon1.Text = "S1"
        Me.Buttonsalon1.UseVisualStyleBackColor = False
        '
        'Buttonh151
        '
        Me.Buttonh151.Dock = System.Windows.Forms.DockStyle.Top
        Me.Buttonh151.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Buttonh151.Location = New System.Drawing.Point(0, 30)
        Me.Buttonh151.Name = "Buttonh151"
        Me.Buttonh151.Size = New System.Drawing.Size(40, 30)
        Me.Buttonh151.TabIndex = 23
        Me.Buttonh151.Text = "151"
        Me.Buttonh151.UseVisualStyleBackColor = True
        '
        'Buttonh150
        '
        Me.Buttonh150.Dock = System.Windows.Forms.DockStyle.Top
        Me.Buttonh150.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Buttonh150.Location = New System.Drawing.Point(0, 0)
    End Sub
End Class
