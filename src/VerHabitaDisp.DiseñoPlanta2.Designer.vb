Partial Class VerHabitaDisp
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()
        Me.PanelPlanta2r.Controls.Add(Me.CheckBoxB1)
        Me.PanelPlanta2r.Controls.Add(Me.Label14)
        Me.PanelPlanta2r.Controls.Add(Me.Panel2izqlat)
        Me.PanelPlanta2r.Controls.Add(Me.CheckBoxh251)
        Me.PanelPlanta2r.Controls.Add(Me.Panel2arriba1)
        Me.PanelPlanta2r.Controls.Add(Me.CheckBoxh261)
        Me.PanelPlanta2r.Controls.Add(Me.CheckBoxh260)
        Me.PanelPlanta2r.Controls.Add(Me.CheckBoxh259)
        Me.PanelPlanta2r.Controls.Add(Me.Panel2iqzabaj)
        Me.PanelPlanta2r.Controls.Add(Me.CheckBoxh258)
        Me.PanelPlanta2r.Controls.Add(Me.CheckBoxh210)
        Me.PanelPlanta2r.Controls.Add(Me.CheckBoxh257)
        Me.PanelPlanta2r.Controls.Add(Me.CheckBoxh212)
        Me.PanelPlanta2r.Controls.Add(Me.CheckBoxh256)
        Me.PanelPlanta2r.Controls.Add(Me.CheckBoxh214)
        Me.PanelPlanta2r.Controls.Add(Me.Panel2dchlat)
        Me.PanelPlanta2r.Controls.Add(Me.Panel2dchabaj)
        Me.PanelPlanta2r.Controls.Add(Me.CheckBoxh254)
        Me.PanelPlanta2r.Controls.Add(Me.CheckBoxh253)
        Me.PanelPlanta2r.Controls.Add(Me.CheckBoxh218)
        Me.PanelPlanta2r.Controls.Add(Me.CheckBoxh252)
        Me.PanelPlanta2r.Controls.Add(Me.CheckBoxh220)
        Me.PanelPlanta2r.Controls.Add(Me.CheckBoxh222)
        Me.PanelPlanta2r.Controls.Add(Me.CheckBoxh224)
        Me.PanelPlanta2r.Controls.Add(Me.CheckBoxh226)
        Me.PanelPlanta2r.Controls.Add(Me.CheckBoxh228)
        Me.PanelPlanta2r.Controls.Add(Me.CheckBoxh234)
        Me.PanelPlanta2r.Controls.Add(Me.CheckBoxh209)
        Me.PanelPlanta2r.Controls.Add(Me.CheckBoxh230)
        Me.PanelPlanta2r.Controls.Add(Me.CheckBoxH208)
        Me.PanelPlanta2r.Controls.Add(Me.CheckBoxh236)
        Me.PanelPlanta2r.Controls.Add(Me.CheckBoxh238)
        Me.PanelPlanta2r.Controls.Add(Me.CheckBoxh240)
        Me.PanelPlanta2r.Controls.Add(Me.CheckBoxh242)
        Me.PanelPlanta2r.Controls.Add(Me.CheckBoxh244)
        Me.PanelPlanta2r.Controls.Add(Me.CheckBoxh246)
        Me.PanelPlanta2r.Controls.Add(Me.CheckBoxh248)
        Me.PanelPlanta2r.Controls.Add(Me.CheckBoxh205)
        Me.PanelPlanta2r.Controls.Add(Me.CheckBoxh250)
        Me.PanelPlanta2r.Controls.Add(Me.CheckBoxh204)
        Me.PanelPlanta2r.Controls.Add(Me.CheckBoxh213)
        Me.PanelPlanta2r.Controls.Add(Me.CheckBoxh203)
        Me.PanelPlanta2r.Controls.Add(Me.CheckBoxh215)
        Me.PanelPlanta2r.Controls.Add(Me.CheckBoxh202)
        Me.PanelPlanta2r.Controls.Add(Me.CheckBoxh217)
        Me.PanelPlanta2r.Controls.Add(Me.CheckBoxh201)
        Me.PanelPlanta2r.Controls.Add(Me.CheckBoxh219)
        Me.PanelPlanta2r.Controls.Add(Me.CheckBoxh221)
        Me.PanelPlanta2r.Controls.Add(Me.CheckBoxh249)
        Me.PanelPlanta2r.Controls.Add(Me.CheckBoxh223)
        Me.PanelPlanta2r.Controls.Add(Me.CheckBoxh247)
        Me.PanelPlanta2r.Controls.Add(Me.CheckBoxh245)
        Me.PanelPlanta2r.Controls.Add(Me.CheckBoxh227)
        Me.PanelPlanta2r.Controls.Add(Me.CheckBoxh243)
        Me.PanelPlanta2r.Controls.Add(Me.CheckBoxh231)
        Me.PanelPlanta2r.Controls.Add(Me.CheckBoxh241)
        Me.PanelPlanta2r.Controls.Add(Me.CheckBoxh235)
        Me.PanelPlanta2r.Controls.Add(Me.CheckBoxh239)
        Me.PanelPlanta2r.Controls.Add(Me.CheckBoxh237)
        Me.PanelPlanta2r.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelPlanta2r.Location = New System.Drawing.Point(10, 625)
        Me.PanelPlanta2r.Name = "PanelPlanta2r"
        Me.PanelPlanta2r.Size = New System.Drawing.Size(1416, 447)
        Me.PanelPlanta2r.TabIndex = 145
        Me.PanelPlanta2r.Visible = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Noto Sans", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(1221, 91)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(66, 17)
        Me.Label10.TabIndex = 154
        Me.Label10.Text = "Bloqueada"
        '
        'Buttonleyenda23
        '
        Me.Buttonleyenda23.BackColor = System.Drawing.Color.Orange
        Me.Buttonleyenda23.Location = New System.Drawing.Point(1183, 90)
        Me.Buttonleyenda23.Name = "Buttonleyenda23"
        Me.Buttonleyenda23.Size = New System.Drawing.Size(32, 20)
        Me.Buttonleyenda23.TabIndex = 153
        Me.Buttonleyenda23.Text = "00"
        Me.Buttonleyenda23.UseVisualStyleBackColor = False
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Noto Sans", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Black
        Me.Label20.Location = New System.Drawing.Point(1221, 65)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(57, 17)
        Me.Label20.TabIndex = 152
        Me.Label20.Text = "Ocupada"
        '
        'Buttonleyenda22
        '
        Me.Buttonleyenda22.BackColor = System.Drawing.Color.Red
        Me.Buttonleyenda22.Location = New System.Drawing.Point(1183, 64)
        Me.Buttonleyenda22.Name = "Buttonleyenda22"
        Me.Buttonleyenda22.Size = New System.Drawing.Size(32, 20)
        Me.Buttonleyenda22.TabIndex = 151
        Me.Buttonleyenda22.Text = "00"
        Me.Buttonleyenda22.UseVisualStyleBackColor = False
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Noto Sans", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Black
        Me.Label21.Location = New System.Drawing.Point(1221, 39)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(35, 17)
        Me.Label21.TabIndex = 150
        Me.Label21.Text = "Libre"
        '
        'Buttonleyenda21
        '
        Me.Buttonleyenda21.BackColor = System.Drawing.Color.LimeGreen
        Me.Buttonleyenda21.Location = New System.Drawing.Point(1183, 38)
        Me.Buttonleyenda21.Name = "Buttonleyenda21"
        Me.Buttonleyenda21.Size = New System.Drawing.Size(32, 20)
        Me.Buttonleyenda21.TabIndex = 149
        Me.Buttonleyenda21.Text = "00"
        Me.Buttonleyenda21.UseVisualStyleBackColor = False
        '
        'CheckBoxh232
        '
        Me.CheckBoxh232.AutoSize = True
        Me.CheckBoxh232.Location = New System.Drawing.Point(658, 107)
        Me.CheckBoxh232.Name = "CheckBoxh232"
        Me.CheckBoxh232.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh232.TabIndex = 148
        Me.CheckBoxh232.UseVisualStyleBackColor = True
        Me.CheckBoxh232.Visible = False
        '
        'CheckBoxh233
        '
        Me.CheckBoxh233.AutoSize = True
        Me.CheckBoxh233.Location = New System.Drawing.Point(663, 6)
        Me.CheckBoxh233.Name = "CheckBoxh233"
        Me.CheckBoxh233.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh233.TabIndex = 147
        Me.CheckBoxh233.UseVisualStyleBackColor = True
        Me.CheckBoxh233.Visible = False
        '
        'CheckBoxh229
        '
        Me.CheckBoxh229.AutoSize = True
        Me.CheckBoxh229.Location = New System.Drawing.Point(584, 7)
        Me.CheckBoxh229.Name = "CheckBoxh229"
        Me.CheckBoxh229.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh229.TabIndex = 146
        Me.CheckBoxh229.UseVisualStyleBackColor = True
        Me.CheckBoxh229.Visible = False
        '
        'Panel2arriba2
        '
        Me.Panel2arriba2.Controls.Add(Me.Buttonh250)
        Me.Panel2arriba2.Controls.Add(Me.Buttonh248)
        Me.Panel2arriba2.Controls.Add(Me.Buttonh246)
        Me.Panel2arriba2.Controls.Add(Me.Buttonh244)
        Me.Panel2arriba2.Controls.Add(Me.Buttonbaño8)
        Me.Panel2arriba2.Controls.Add(Me.Buttonh242)
        Me.Panel2arriba2.Controls.Add(Me.Buttonh240)
        Me.Panel2arriba2.Controls.Add(Me.Buttonh238)
        Me.Panel2arriba2.Controls.Add(Me.Buttonh236)
        Me.Panel2arriba2.Controls.Add(Me.Buttonh234)
        Me.Panel2arriba2.Controls.Add(Me.Buttonh232)
        Me.Panel2arriba2.Controls.Add(Me.Buttonh230)
        Me.Panel2arriba2.Controls.Add(Me.Buttonh228)
        Me.Panel2arriba2.Controls.Add(Me.Buttonh226)
        Me.Panel2arriba2.Controls.Add(Me.Buttonh224)
        Me.Panel2arriba2.Controls.Add(Me.Buttonh222)
        Me.Panel2arriba2.Controls.Add(Me.Buttonh220)
        Me.Panel2arriba2.Controls.Add(Me.Buttonh218)
        Me.Panel2arriba2.Controls.Add(Me.Buttonbaño6)
        Me.Panel2arriba2.Controls.Add(Me.Buttonh214)
        Me.Panel2arriba2.Controls.Add(Me.Buttonh212)
        Me.Panel2arriba2.Controls.Add(Me.Buttonh210)
        Me.Panel2arriba2.Location = New System.Drawing.Point(231, 70)
        Me.Panel2arriba2.Name = "Panel2arriba2"
        Me.Panel2arriba2.Size = New System.Drawing.Size(839, 31)
        Me.Panel2arriba2.TabIndex = 145
        '
        'Buttonh250
        '
        Me.Buttonh250.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh250.FlatAppearance.BorderSize = 0
        Me.Buttonh250.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Buttonh250.Location = New System.Drawing.Point(796, 0)
        Me.Buttonh250.Name = "Buttonh250"
        Me.Buttonh250.Size = New System.Drawing.Size(40, 31)
        Me.Buttonh250.TabIndex = 147
        Me.Buttonh250.Text = "250"
        Me.Buttonh250.UseVisualStyleBackColor = True
        '
        'Buttonh248
        '
        Me.Buttonh248.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh248.FlatAppearance.BorderSize = 0
        Me.Buttonh248.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Buttonh248.Location = New System.Drawing.Point(756, 0)
        Me.Buttonh248.Name = "Buttonh248"
        Me.Buttonh248.Size = New System.Drawing.Size(40, 31)
        Me.Buttonh248.TabIndex = 146
        Me.Buttonh248.Text = "248"
        Me.Buttonh248.UseVisualStyleBackColor = True
        '
        'Buttonh246
        '
        Me.Buttonh246.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh246.FlatAppearance.BorderSize = 0
        Me.Buttonh246.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Buttonh246.Location = New System.Drawing.Point(716, 0)
        Me.Buttonh246.Name = "Buttonh246"
        Me.Buttonh246.Size = New System.Drawing.Size(40, 31)
        Me.Buttonh246.TabIndex = 145
        Me.Buttonh246.Text = "246"
        Me.Buttonh246.UseVisualStyleBackColor = True
        '
        'Buttonh244
        '
        Me.Buttonh244.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh244.FlatAppearance.BorderSize = 0
        Me.Buttonh244.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Buttonh244.Location = New System.Drawing.Point(676, 0)
        Me.Buttonh244.Name = "Buttonh244"
        Me.Buttonh244.Size = New System.Drawing.Size(40, 31)
        Me.Buttonh244.TabIndex = 144
        Me.Buttonh244.Text = "244"
        Me.Buttonh244.UseVisualStyleBackColor = True
        '
        'Buttonbaño8
        '
        Me.Buttonbaño8.BackColor = System.Drawing.Color.Yellow
        Me.Buttonbaño8.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonbaño8.Enabled = False
        Me.Buttonbaño8.Location = New System.Drawing.Point(658, 0)
        Me.Buttonbaño8.Name = "Buttonbaño8"
        Me.Buttonbaño8.Size = New System.Drawing.Size(18, 31)
        Me.Buttonbaño8.TabIndex = 143
        Me.Buttonbaño8.UseVisualStyleBackColor = False
        '
        'Buttonh242
        '
        Me.Buttonh242.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh242.FlatAppearance.BorderSize = 0
        Me.Buttonh242.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Buttonh242.Location = New System.Drawing.Point(618, 0)
        Me.Buttonh242.Name = "Buttonh242"
        Me.Buttonh242.Size = New System.Drawing.Size(40, 31)
        Me.Buttonh242.TabIndex = 142
        Me.Buttonh242.Text = "242"
        Me.Buttonh242.UseVisualStyleBackColor = True
        '
        'Buttonh240
        '
        Me.Buttonh240.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh240.FlatAppearance.BorderSize = 0
        Me.Buttonh240.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Buttonh240.Location = New System.Drawing.Point(578, 0)
        Me.Buttonh240.Name = "Buttonh240"
        Me.Buttonh240.Size = New System.Drawing.Size(40, 31)
        Me.Buttonh240.TabIndex = 141
        Me.Buttonh240.Text = "240"
        Me.Buttonh240.UseVisualStyleBackColor = True
        '
        'Buttonh238
        '
        Me.Buttonh238.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh238.FlatAppearance.BorderSize = 0
        Me.Buttonh238.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Buttonh238.Location = New System.Drawing.Point(538, 0)
        Me.Buttonh238.Name = "Buttonh238"
        Me.Buttonh238.Size = New System.Drawing.Size(40, 31)
        Me.Buttonh238.TabIndex = 140
        Me.Buttonh238.Text = "238"
        Me.Buttonh238.UseVisualStyleBackColor = True
        '
        'Buttonh236
        '
        Me.Buttonh236.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh236.FlatAppearance.BorderSize = 0
        Me.Buttonh236.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Buttonh236.Location = New System.Drawing.Point(498, 0)
        Me.Buttonh236.Name = "Buttonh236"
        Me.Buttonh236.Size = New System.Drawing.Size(40, 31)
        Me.Buttonh236.TabIndex = 139
        Me.Buttonh236.Text = "236"
        Me.Buttonh236.UseVisualStyleBackColor = True
        '
        'Buttonh234
        '
        Me.Buttonh234.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh234.FlatAppearance.BorderSize = 0
        Me.Buttonh234.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Buttonh234.Location = New System.Drawing.Point(458, 0)
        Me.Buttonh234.Name = "Buttonh234"
        Me.Buttonh234.Size = New System.Drawing.Size(40, 31)
        Me.Buttonh234.TabIndex = 138
        Me.Buttonh234.Text = "234"
        Me.Buttonh234.UseVisualStyleBackColor = True
        '
        'Buttonh232
        '
        Me.Buttonh232.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh232.FlatAppearance.BorderSize = 0
        Me.Buttonh232.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Buttonh232.Location = New System.Drawing.Point(418, 0)
        Me.Buttonh232.Name = "Buttonh232"
        Me.Buttonh232.Size = New System.Drawing.Size(40, 31)
        Me.Buttonh232.TabIndex = 136
        Me.Buttonh232.Text = "232"
        Me.Buttonh232.UseVisualStyleBackColor = True
        '
        'Buttonh230
        '
        Me.Buttonh230.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh230.FlatAppearance.BorderSize = 0
        Me.Buttonh230.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Buttonh230.Location = New System.Drawing.Point(378, 0)
        Me.Buttonh230.Name = "Buttonh230"
        Me.Buttonh230.Size = New System.Drawing.Size(40, 31)
        Me.Buttonh230.TabIndex = 135
        Me.Buttonh230.Text = "230"
        Me.Buttonh230.UseVisualStyleBackColor = True
        '
        'Buttonh228
        '
        Me.Buttonh228.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh228.FlatAppearance.BorderSize = 0
        Me.Buttonh228.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Buttonh228.Location = New System.Drawing.Point(338, 0)
        Me.Buttonh228.Name = "Buttonh228"
        Me.Buttonh228.Size = New System.Drawing.Size(40, 31)
        Me.Buttonh228.TabIndex = 134
        Me.Buttonh228.Text = "228"
        Me.Buttonh228.UseVisualStyleBackColor = True
        '
        'Buttonh226
        '
        Me.Buttonh226.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh226.FlatAppearance.BorderSize = 0
        Me.Buttonh226.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Buttonh226.Location = New System.Drawing.Point(298, 0)
        Me.Buttonh226.Name = "Buttonh226"
        Me.Buttonh226.Size = New System.Drawing.Size(40, 31)
        Me.Buttonh226.TabIndex = 133
        Me.Buttonh226.Text = "226"
        Me.Buttonh226.UseVisualStyleBackColor = True
        '
        'Buttonh224
        '
        Me.Buttonh224.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh224.FlatAppearance.BorderSize = 0
        Me.Buttonh224.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Buttonh224.Location = New System.Drawing.Point(258, 0)
        Me.Buttonh224.Name = "Buttonh224"
        Me.Buttonh224.Size = New System.Drawing.Size(40, 31)
        Me.Buttonh224.TabIndex = 131
        Me.Buttonh224.Text = "224"
        Me.Buttonh224.UseVisualStyleBackColor = True
        '
        'Buttonh222
        '
        Me.Buttonh222.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh222.FlatAppearance.BorderSize = 0
        Me.Buttonh222.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Buttonh222.Location = New System.Drawing.Point(218, 0)
        Me.Buttonh222.Name = "Buttonh222"
        Me.Buttonh222.Size = New System.Drawing.Size(40, 31)
        Me.Buttonh222.TabIndex = 130
        Me.Buttonh222.Text = "222"
        Me.Buttonh222.UseVisualStyleBackColor = True
        '
        'Buttonh220
        '
        Me.Buttonh220.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh220.FlatAppearance.BorderSize = 0
        Me.Buttonh220.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Buttonh220.Location = New System.Drawing.Point(178, 0)
        Me.Buttonh220.Name = "Buttonh220"
        Me.Buttonh220.Size = New System.Drawing.Size(40, 31)
        Me.Buttonh220.TabIndex = 129
        Me.Buttonh220.Text = "220"
        Me.Buttonh220.UseVisualStyleBackColor = True
        '
        'Buttonh218
        '
        Me.Buttonh218.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh218.FlatAppearance.BorderSize = 0
        Me.Buttonh218.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Buttonh218.Location = New System.Drawing.Point(138, 0)
        Me.Buttonh218.Name = "Buttonh218"
        Me.Buttonh218.Size = New System.Drawing.Size(40, 31)
        Me.Buttonh218.TabIndex = 128
        Me.Buttonh218.Text = "218"
        Me.Buttonh218.UseVisualStyleBackColor = True
        '
        'Buttonbaño6
        '
        Me.Buttonbaño6.BackColor = System.Drawing.Color.Yellow
        Me.Buttonbaño6.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonbaño6.Enabled = False
        Me.Buttonbaño6.Location = New System.Drawing.Point(120, 0)
        Me.Buttonbaño6.Name = "Buttonbaño6"
        Me.Buttonbaño6.Size = New System.Drawing.Size(18, 31)
        Me.Buttonbaño6.TabIndex = 39
        Me.Buttonbaño6.UseVisualStyleBackColor = False
        '
        'Buttonh214
        '
        Me.Buttonh214.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh214.FlatAppearance.BorderSize = 0
        Me.Buttonh214.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Buttonh214.Location = New System.Drawing.Point(80, 0)
        Me.Buttonh214.Name = "Buttonh214"
        Me.Buttonh214.Size = New System.Drawing.Size(40, 31)
        Me.Buttonh214.TabIndex = 3
        Me.Buttonh214.Text = "214"
        Me.Buttonh214.UseVisualStyleBackColor = True
        '
        'Buttonh212
        '
        Me.Buttonh212.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh212.FlatAppearance.BorderSize = 0
        Me.Buttonh212.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Buttonh212.Location = New System.Drawing.Point(40, 0)
        Me.Buttonh212.Name = "Buttonh212"
        Me.Buttonh212.Size = New System.Drawing.Size(40, 31)
        Me.Buttonh212.TabIndex = 2
        Me.Buttonh212.Text = "212"
        Me.Buttonh212.UseVisualStyleBackColor = True
        '
        'Buttonh210
        '
        Me.Buttonh210.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh210.FlatAppearance.BorderSize = 0
        Me.Buttonh210.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Buttonh210.Location = New System.Drawing.Point(0, 0)
        Me.Buttonh210.Name = "Buttonh210"
        Me.Buttonh210.Size = New System.Drawing.Size(40, 31)
        Me.Buttonh210.TabIndex = 1
        Me.Buttonh210.Text = "210"
        Me.Buttonh210.UseVisualStyleBackColor = True
        '
        'Panel2abajoextradch
        '
        Me.Panel2abajoextradch.Controls.Add(Me.Buttonh255)
        Me.Panel2abajoextradch.Location = New System.Drawing.Point(1030, 336)
        Me.Panel2abajoextradch.Name = "Panel2abajoextradch"
        Me.Panel2abajoextradch.Size = New System.Drawing.Size(49, 45)
        Me.Panel2abajoextradch.TabIndex = 143
        '
        'Buttonh255
        '
        Me.Buttonh255.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Buttonh255.FlatAppearance.BorderSize = 0
        Me.Buttonh255.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Buttonh255.Location = New System.Drawing.Point(0, 0)
        Me.Buttonh255.Name = "Buttonh255"
        Me.Buttonh255.Size = New System.Drawing.Size(49, 45)
        Me.Buttonh255.TabIndex = 19
        Me.Buttonh255.Text = "255"
        Me.Buttonh255.UseVisualStyleBackColor = True
        '
        'CheckBoxh255
        '
        Me.CheckBoxh255.AutoSize = True
        Me.CheckBoxh255.Location = New System.Drawing.Point(1048, 387)
        Me.CheckBoxh255.Name = "CheckBoxh255"
        Me.CheckBoxh255.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh255.TabIndex = 144
        Me.CheckBoxh255.UseVisualStyleBackColor = True
        Me.CheckBoxh255.Visible = False
        '
        'CheckBoxB20
        '
        Me.CheckBoxB20.AutoSize = True
        Me.CheckBoxB20.Location = New System.Drawing.Point(1138, 303)
        Me.CheckBoxB20.Name = "CheckBoxB20"
        Me.CheckBoxB20.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxB20.TabIndex = 142
        Me.CheckBoxB20.UseVisualStyleBackColor = True
        Me.CheckBoxB20.Visible = False
        '
        'CheckBoxB18
        '
        Me.CheckBoxB18.AutoSize = True
        Me.CheckBoxB18.Location = New System.Drawing.Point(1138, 273)
        Me.CheckBoxB18.Name = "CheckBoxB18"
        Me.CheckBoxB18.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxB18.TabIndex = 141
        Me.CheckBoxB18.UseVisualStyleBackColor = True
        Me.CheckBoxB18.Visible = False
        '
        'CheckBoxB16
        '
        Me.CheckBoxB16.AutoSize = True
        Me.CheckBoxB16.Location = New System.Drawing.Point(1138, 245)
        Me.CheckBoxB16.Name = "CheckBoxB16"
        Me.CheckBoxB16.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxB16.TabIndex = 140
        Me.CheckBoxB16.UseVisualStyleBackColor = True
        Me.CheckBoxB16.Visible = False
        '
        'CheckBoxB14
        '
        Me.CheckBoxB14.AutoSize = True
        Me.CheckBoxB14.Location = New System.Drawing.Point(1138, 216)
        Me.CheckBoxB14.Name = "CheckBoxB14"
        Me.CheckBoxB14.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxB14.TabIndex = 139
        Me.CheckBoxB14.UseVisualStyleBackColor = True
        Me.CheckBoxB14.Visible = False
        '
        'CheckBoxB12
        '
        Me.CheckBoxB12.AutoSize = True
        Me.CheckBoxB12.Location = New System.Drawing.Point(1138, 188)
        Me.CheckBoxB12.Name = "CheckBoxB12"
        Me.CheckBoxB12.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxB12.TabIndex = 138
        Me.CheckBoxB12.UseVisualStyleBackColor = True
        Me.CheckBoxB12.Visible = False
        '
        'Panelbarco4
        '
        Me.Panelbarco4.Controls.Add(Me.ButtonB20)
        Me.Panelbarco4.Controls.Add(Me.ButtonB18)
        Me.Panelbarco4.Controls.Add(Me.ButtonB16)
        Me.Panelbarco4.Controls.Add(Me.ButtonB14)
        Me.Panelbarco4.Controls.Add(Me.ButtonB12)
        Me.Panelbarco4.Location = New System.Drawing.Point(1090, 179)
        Me.Panelbarco4.Name = "Panelbarco4"
        Me.Panelbarco4.Size = New System.Drawing.Size(40, 146)
        Me.Panelbarco4.TabIndex = 132
        '
        'ButtonB20
        '
        Me.ButtonB20.Dock = System.Windows.Forms.DockStyle.Top
        Me.ButtonB20.FlatAppearance.BorderSize = 0
        Me.ButtonB20.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ButtonB20.Location = New System.Drawing.Point(0, 116)
        Me.ButtonB20.Name = "ButtonB20"
        Me.ButtonB20.Size = New System.Drawing.Size(40, 29)
        Me.ButtonB20.TabIndex = 26
        Me.ButtonB20.Text = "B20"
        Me.ButtonB20.UseVisualStyleBackColor = True
        '
        'ButtonB18
        '
        Me.ButtonB18.Dock = System.Windows.Forms.DockStyle.Top
        Me.ButtonB18.FlatAppearance.BorderSize = 0
        Me.ButtonB18.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ButtonB18.Location = New System.Drawing.Point(0, 87)
        Me.ButtonB18.Name = "ButtonB18"
        Me.ButtonB18.Size = New System.Drawing.Size(40, 29)
        Me.ButtonB18.TabIndex = 25
        Me.ButtonB18.Text = "B18"
        Me.ButtonB18.UseVisualStyleBackColor = True
        '
        'ButtonB16
        '
        Me.ButtonB16.Dock = System.Windows.Forms.DockStyle.Top
        Me.ButtonB16.FlatAppearance.BorderSize = 0
        Me.ButtonB16.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ButtonB16.Location = New System.Drawing.Point(0, 58)
        Me.ButtonB16.Name = "ButtonB16"
        Me.ButtonB16.Size = New System.Drawing.Size(40, 29)
        Me.ButtonB16.TabIndex = 24
        Me.ButtonB16.Text = "B16"
        Me.ButtonB16.UseVisualStyleBackColor = True
        '
        'ButtonB14
        '
        Me.ButtonB14.Dock = System.Windows.Forms.DockStyle.Top
        Me.ButtonB14.FlatAppearance.BorderSize = 0
        Me.ButtonB14.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ButtonB14.Location = New System.Drawing.Point(0, 29)
        Me.ButtonB14.Name = "ButtonB14"
        Me.ButtonB14.Size = New System.Drawing.Size(40, 29)
        Me.ButtonB14.TabIndex = 23
        Me.ButtonB14.Text = "B14"
        Me.ButtonB14.UseVisualStyleBackColor = True
        '
        'ButtonB12
        '
        Me.ButtonB12.Dock = System.Windows.Forms.DockStyle.Top
        Me.ButtonB12.FlatAppearance.BorderSize = 0
        Me.ButtonB12.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ButtonB12.Location = New System.Drawing.Point(0, 0)
        Me.ButtonB12.Name = "ButtonB12"
        Me.ButtonB12.Size = New System.Drawing.Size(40, 29)
        Me.ButtonB12.TabIndex = 22
        Me.ButtonB12.Text = "B12"
        Me.ButtonB12.UseVisualStyleBackColor = True
        '
        'Panelbarco3
        '
        Me.Panelbarco3.Controls.Add(Me.ButtonB19)
        Me.Panelbarco3.Controls.Add(Me.ButtonB17)
        Me.Panelbarco3.Controls.Add(Me.ButtonB15)
        Me.Panelbarco3.Controls.Add(Me.ButtonB13)
        Me.Panelbarco3.Controls.Add(Me.ButtonB11)
        Me.Panelbarco3.Location = New System.Drawing.Point(1030, 180)
        Me.Panelbarco3.Name = "Panelbarco3"
        Me.Panelbarco3.Size = New System.Drawing.Size(40, 146)
        Me.Panelbarco3.TabIndex = 131
        '
        'ButtonB19
        '
        Me.ButtonB19.Dock = System.Windows.Forms.DockStyle.Top
        Me.ButtonB19.FlatAppearance.BorderSize = 0
        Me.ButtonB19.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ButtonB19.Location = New System.Drawing.Point(0, 116)
        Me.ButtonB19.Name = "ButtonB19"
        Me.ButtonB19.Size = New System.Drawing.Size(40, 29)
        Me.ButtonB19.TabIndex = 26
        Me.ButtonB19.Text = "B19"
        Me.ButtonB19.UseVisualStyleBackColor = True
        '
        'ButtonB17
        '
        Me.ButtonB17.Dock = System.Windows.Forms.DockStyle.Top
        Me.ButtonB17.FlatAppearance.BorderSize = 0
        Me.ButtonB17.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ButtonB17.Location = New System.Drawing.Point(0, 87)
        Me.ButtonB17.Name = "ButtonB17"
        Me.ButtonB17.Size = New System.Drawing.Size(40, 29)
        Me.ButtonB17.TabIndex = 25
        Me.ButtonB17.Text = "B17"
        Me.ButtonB17.UseVisualStyleBackColor = True
        '
        'ButtonB15
        '
        Me.ButtonB15.Dock = System.Windows.Forms.DockStyle.Top
        Me.ButtonB15.FlatAppearance.BorderSize = 0
        Me.ButtonB15.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ButtonB15.Location = New System.Drawing.Point(0, 58)
        Me.ButtonB15.Name = "ButtonB15"
        Me.ButtonB15.Size = New System.Drawing.Size(40, 29)
        Me.ButtonB15.TabIndex = 24
        Me.ButtonB15.Text = "B15"
        Me.ButtonB15.UseVisualStyleBackColor = True
        '
        'ButtonB13
        '
        Me.ButtonB13.Dock = System.Windows.Forms.DockStyle.Top
        Me.ButtonB13.FlatAppearance.BorderSize = 0
        Me.ButtonB13.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ButtonB13.Location = New System.Drawing.Point(0, 29)
        Me.ButtonB13.Name = "ButtonB13"
        Me.ButtonB13.Size = New System.Drawing.Size(40, 29)
        Me.ButtonB13.TabIndex = 23
        Me.ButtonB13.Text = "B13"
        Me.ButtonB13.UseVisualStyleBackColor = True
        '
        'ButtonB11
        '
        Me.ButtonB11.Dock = System.Windows.Forms.DockStyle.Top
        Me.ButtonB11.FlatAppearance.BorderSize = 0
        Me.ButtonB11.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ButtonB11.Location = New System.Drawing.Point(0, 0)
        Me.ButtonB11.Name = "ButtonB11"
        Me.ButtonB11.Size = New System.Drawing.Size(40, 29)
        Me.ButtonB11.TabIndex = 22
        Me.ButtonB11.Text = "B11"
        Me.ButtonB11.UseVisualStyleBackColor = True
        '
        'CheckBoxB19
        '
        Me.CheckBoxB19.AutoSize = True
        Me.CheckBoxB19.Location = New System.Drawing.Point(1009, 304)
        Me.CheckBoxB19.Name = "CheckBoxB19"
        Me.CheckBoxB19.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxB19.TabIndex = 137
        Me.CheckBoxB19.UseVisualStyleBackColor = True
        Me.CheckBoxB19.Visible = False
        '
        'CheckBoxB17
        '
        Me.CheckBoxB17.AutoSize = True
        Me.CheckBoxB17.Location = New System.Drawing.Point(1009, 274)
        Me.CheckBoxB17.Name = "CheckBoxB17"
        Me.CheckBoxB17.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxB17.TabIndex = 136
        Me.CheckBoxB17.UseVisualStyleBackColor = True
        Me.CheckBoxB17.Visible = False
        '
        'CheckBoxB15
        '
        Me.CheckBoxB15.AutoSize = True
        Me.CheckBoxB15.Location = New System.Drawing.Point(1009, 246)
        Me.CheckBoxB15.Name = "CheckBoxB15"
        Me.CheckBoxB15.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxB15.TabIndex = 135
        Me.CheckBoxB15.UseVisualStyleBackColor = True
        Me.CheckBoxB15.Visible = False
        '
        'CheckBoxB13
        '
        Me.CheckBoxB13.AutoSize = True
        Me.CheckBoxB13.Location = New System.Drawing.Point(1009, 217)
        Me.CheckBoxB13.Name = "CheckBoxB13"
        Me.CheckBoxB13.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxB13.TabIndex = 134
        Me.CheckBoxB13.UseVisualStyleBackColor = True
        Me.CheckBoxB13.Visible = False
        '
        'CheckBoxB11
        '
        Me.CheckBoxB11.AutoSize = True
        Me.CheckBoxB11.Location = New System.Drawing.Point(1009, 189)
        Me.CheckBoxB11.Name = "CheckBoxB11"
        Me.CheckBoxB11.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxB11.TabIndex = 133
        Me.CheckBoxB11.UseVisualStyleBackColor = True
        Me.CheckBoxB11.Visible = False
        '
        'Panel2abajoextraiqz
        '
        Me.Panel2abajoextraiqz.Controls.Add(Me.Buttonh206)
        Me.Panel2abajoextraiqz.Location = New System.Drawing.Point(229, 336)
        Me.Panel2abajoextraiqz.Name = "Panel2abajoextraiqz"
        Me.Panel2abajoextraiqz.Size = New System.Drawing.Size(49, 45)
        Me.Panel2abajoextraiqz.TabIndex = 83
        '
        'Buttonh206
        '
        Me.Buttonh206.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Buttonh206.FlatAppearance.BorderSize = 0
        Me.Buttonh206.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Buttonh206.Location = New System.Drawing.Point(0, 0)
        Me.Buttonh206.Name = "Buttonh206"
        Me.Buttonh206.Size = New System.Drawing.Size(49, 45)
        Me.Buttonh206.TabIndex = 19
        Me.Buttonh206.Text = "206"
        Me.Buttonh206.UseVisualStyleBackColor = True
        '
        'CheckBoxh206
        '
        Me.CheckBoxh206.AutoSize = True
        Me.CheckBoxh206.Location = New System.Drawing.Point(247, 387)
        Me.CheckBoxh206.Name = "CheckBoxh206"
        Me.CheckBoxh206.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh206.TabIndex = 84
        Me.CheckBoxh206.UseVisualStyleBackColor = True
        Me.CheckBoxh206.Visible = False
        '
        'CheckBoxB10
        '
        Me.CheckBoxB10.AutoSize = True
        Me.CheckBoxB10.Location = New System.Drawing.Point(282, 295)
        Me.CheckBoxB10.Name = "CheckBoxB10"
        Me.CheckBoxB10.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxB10.TabIndex = 129
        Me.CheckBoxB10.UseVisualStyleBackColor = True
        Me.CheckBoxB10.Visible = False
        '
        'CheckBoxB8
        '
        Me.CheckBoxB8.AutoSize = True
        Me.CheckBoxB8.Location = New System.Drawing.Point(282, 265)
        Me.CheckBoxB8.Name = "CheckBoxB8"
        Me.CheckBoxB8.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxB8.TabIndex = 128
        Me.CheckBoxB8.UseVisualStyleBackColor = True
        Me.CheckBoxB8.Visible = False
        '
        'CheckBoxB6
        '
        Me.CheckBoxB6.AutoSize = True
        Me.CheckBoxB6.Location = New System.Drawing.Point(282, 237)
        Me.CheckBoxB6.Name = "CheckBoxB6"
        Me.CheckBoxB6.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxB6.TabIndex = 127
        Me.CheckBoxB6.UseVisualStyleBackColor = True
        Me.CheckBoxB6.Visible = False
        '
        'CheckBoxB4
        '
        Me.CheckBoxB4.AutoSize = True
        Me.CheckBoxB4.Location = New System.Drawing.Point(282, 208)
        Me.CheckBoxB4.Name = "CheckBoxB4"
        Me.CheckBoxB4.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxB4.TabIndex = 126
        Me.CheckBoxB4.UseVisualStyleBackColor = True
        Me.CheckBoxB4.Visible = False
        '
        'CheckBoxB2
        '
        Me.CheckBoxB2.AutoSize = True
        Me.CheckBoxB2.Location = New System.Drawing.Point(282, 180)
        Me.CheckBoxB2.Name = "CheckBoxB2"
        Me.CheckBoxB2.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxB2.TabIndex = 125
        Me.CheckBoxB2.UseVisualStyleBackColor = True
        Me.CheckBoxB2.Visible = False
        '
        'Panelbarco2
        '
        Me.Panelbarco2.Controls.Add(Me.ButtonB10)
        Me.Panelbarco2.Controls.Add(Me.ButtonB8)
        Me.Panelbarco2.Controls.Add(Me.ButtonB6)
        Me.Panelbarco2.Controls.Add(Me.ButtonB4)
        Me.Panelbarco2.Controls.Add(Me.ButtonB2)
        Me.Panelbarco2.Location = New System.Drawing.Point(235, 172)
        Me.Panelbarco2.Name = "Panelbarco2"
        Me.Panelbarco2.Size = New System.Drawing.Size(40, 146)
        Me.Panelbarco2.TabIndex = 118
        '
        'ButtonB10
        '
        Me.ButtonB10.Dock = System.Windows.Forms.DockStyle.Top
        Me.ButtonB10.FlatAppearance.BorderSize = 0
        Me.ButtonB10.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ButtonB10.Location = New System.Drawing.Point(0, 116)
        Me.ButtonB10.Name = "ButtonB10"
        Me.ButtonB10.Size = New System.Drawing.Size(40, 29)
        Me.ButtonB10.TabIndex = 26
        Me.ButtonB10.Text = "B10"
        Me.ButtonB10.UseVisualStyleBackColor = True
        '
        'ButtonB8
        '
        Me.ButtonB8.Dock = System.Windows.Forms.DockStyle.Top
        Me.ButtonB8.FlatAppearance.BorderSize = 0
        Me.ButtonB8.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ButtonB8.Location = New System.Drawing.Point(0, 87)
        Me.ButtonB8.Name = "ButtonB8"
        Me.ButtonB8.Size = New System.Drawing.Size(40, 29)
        Me.ButtonB8.TabIndex = 25
        Me.ButtonB8.Text = "B8"
        Me.ButtonB8.UseVisualStyleBackColor = True
        '
        'ButtonB6
        '
        Me.ButtonB6.Dock = System.Windows.Forms.DockStyle.Top
        Me.ButtonB6.FlatAppearance.BorderSize = 0
        Me.ButtonB6.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ButtonB6.Location = New System.Drawing.Point(0, 58)
        Me.ButtonB6.Name = "ButtonB6"
        Me.ButtonB6.Size = New System.Drawing.Size(40, 29)
        Me.ButtonB6.TabIndex = 24
        Me.ButtonB6.Text = "B6"
        Me.ButtonB6.UseVisualStyleBackColor = True
        '
        'ButtonB4
        '
        Me.ButtonB4.Dock = System.Windows.Forms.DockStyle.Top
        Me.ButtonB4.FlatAppearance.BorderSize = 0
        Me.ButtonB4.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ButtonB4.Location = New System.Drawing.Point(0, 29)
        Me.ButtonB4.Name = "ButtonB4"
        Me.ButtonB4.Size = New System.Drawing.Size(40, 29)
        Me.ButtonB4.TabIndex = 23
        Me.ButtonB4.Text = "B4"
        Me.ButtonB4.UseVisualStyleBackColor = True
        '
        'ButtonB2
        '
        Me.ButtonB2.Dock = System.Windows.Forms.DockStyle.Top
        Me.ButtonB2.FlatAppearance.BorderSize = 0
        Me.ButtonB2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ButtonB2.Location = New System.Drawing.Point(0, 0)
        Me.ButtonB2.Name = "ButtonB2"
        Me.ButtonB2.Size = New System.Drawing.Size(40, 29)
        Me.ButtonB2.TabIndex = 22
        Me.ButtonB2.Text = "B2"
        Me.ButtonB2.UseVisualStyleBackColor = True
        '
        'Panelbarco1
        '
        Me.Panelbarco1.Controls.Add(Me.ButtonB9)
        Me.Panelbarco1.Controls.Add(Me.ButtonB7)
        Me.Panelbarco1.Controls.Add(Me.ButtonB5)
        Me.Panelbarco1.Controls.Add(Me.ButtonB3)
        Me.Panelbarco1.Controls.Add(Me.ButtonB1)
        Me.Panelbarco1.Location = New System.Drawing.Point(165, 171)
        Me.Panelbarco1.Name = "Panelbarco1"
        Me.Panelbarco1.Size = New System.Drawing.Size(40, 146)
        Me.Panelbarco1.TabIndex = 117
        '
        'ButtonB9
        '
        Me.ButtonB9.Dock = System.Windows.Forms.DockStyle.Top
        Me.ButtonB9.FlatAppearance.BorderSize = 0
        Me.ButtonB9.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ButtonB9.Location = New System.Drawing.Point(0, 116)
        Me.ButtonB9.Name = "ButtonB9"
        Me.ButtonB9.Size = New System.Drawing.Size(40, 29)
        Me.ButtonB9.TabIndex = 26
        Me.ButtonB9.Text = "B9"
        Me.ButtonB9.UseVisualStyleBackColor = True
        '
        'ButtonB7
        '
        Me.ButtonB7.Dock = System.Windows.Forms.DockStyle.Top
        Me.ButtonB7.FlatAppearance.BorderSize = 0
        Me.ButtonB7.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ButtonB7.Location = New System.Drawing.Point(0, 87)
        Me.ButtonB7.Name = "ButtonB7"
        Me.ButtonB7.Size = New System.Drawing.Size(40, 29)
        Me.ButtonB7.TabIndex = 25
        Me.ButtonB7.Text = "B7"
        Me.ButtonB7.UseVisualStyleBackColor = True
        '
        'ButtonB5
        '
        Me.ButtonB5.Dock = System.Windows.Forms.DockStyle.Top
        Me.ButtonB5.FlatAppearance.BorderSize = 0
        Me.ButtonB5.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ButtonB5.Location = New System.Drawing.Point(0, 58)
        Me.ButtonB5.Name = "ButtonB5"
        Me.ButtonB5.Size = New System.Drawing.Size(40, 29)
        Me.ButtonB5.TabIndex = 24
        Me.ButtonB5.Text = "B5"
        Me.ButtonB5.UseVisualStyleBackColor = True
        '
        'ButtonB3
        '
        Me.ButtonB3.Dock = System.Windows.Forms.DockStyle.Top
        Me.ButtonB3.FlatAppearance.BorderSize = 0
        Me.ButtonB3.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ButtonB3.Location = New System.Drawing.Point(0, 29)
        Me.ButtonB3.Name = "ButtonB3"
        Me.ButtonB3.Size = New System.Drawing.Size(40, 29)
        Me.ButtonB3.TabIndex = 23
        Me.ButtonB3.Text = "B3"
        Me.ButtonB3.UseVisualStyleBackColor = True
        '
        'ButtonB1
        '
        Me.ButtonB1.Dock = System.Windows.Forms.DockStyle.Top
        Me.ButtonB1.FlatAppearance.BorderSize = 0
        Me.ButtonB1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ButtonB1.Location = New System.Drawing.Point(0, 0)
        Me.ButtonB1.Name = "ButtonB1"
        Me.ButtonB1.Size = New System.Drawing.Size(40, 29)
        Me.ButtonB1.TabIndex = 22
        Me.ButtonB1.Text = "B1"
        Me.ButtonB1.UseVisualStyleBackColor = True
        '
        'CheckBoxB9
        '
        Me.CheckBoxB9.AutoSize = True
        Me.CheckBoxB9.Location = New System.Drawing.Point(144, 295)
        Me.CheckBoxB9.Name = "CheckBoxB9"
        Me.CheckBoxB9.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxB9.TabIndex = 122
        Me.CheckBoxB9.UseVisualStyleBackColor = True
        Me.CheckBoxB9.Visible = False
        '
        'CheckBoxB7
        '
        Me.CheckBoxB7.AutoSize = True
        Me.CheckBoxB7.Location = New System.Drawing.Point(144, 265)
        Me.CheckBoxB7.Name = "CheckBoxB7"
        Me.CheckBoxB7.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxB7.TabIndex = 121
        Me.CheckBoxB7.UseVisualStyleBackColor = True
        Me.CheckBoxB7.Visible = False
        '
        'CheckBoxB5
        '
        Me.CheckBoxB5.AutoSize = True
        Me.CheckBoxB5.Location = New System.Drawing.Point(144, 237)
        Me.CheckBoxB5.Name = "CheckBoxB5"
        Me.CheckBoxB5.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxB5.TabIndex = 120
        Me.CheckBoxB5.UseVisualStyleBackColor = True
        Me.CheckBoxB5.Visible = False
        '
        'CheckBoxB3
        '
        Me.CheckBoxB3.AutoSize = True
        Me.CheckBoxB3.Location = New System.Drawing.Point(144, 208)
        Me.CheckBoxB3.Name = "CheckBoxB3"
        Me.CheckBoxB3.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxB3.TabIndex = 119
        Me.CheckBoxB3.UseVisualStyleBackColor = True
        Me.CheckBoxB3.Visible = False
        '
        'CheckBoxB1
        '
        Me.CheckBoxB1.AutoSize = True
        Me.CheckBoxB1.Location = New System.Drawing.Point(144, 180)
        Me.CheckBoxB1.Name = "CheckBoxB1"
        Me.CheckBoxB1.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxB1.TabIndex = 118
        Me.CheckBoxB1.UseVisualStyleBackColor = True
        Me.CheckBoxB1.Visible = False
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("MV Boli", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(476, 200)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(253, 63)
        Me.Label14.TabIndex = 116
        Me.Label14.Text = "2º Planta"
        '
        'Panel2izqlat
        '
        Me.Panel2izqlat.Controls.Add(Me.Button3xxxxx)
        Me.Panel2izqlat.Controls.Add(Me.Buttonh209)
        Me.Panel2izqlat.Controls.Add(Me.Buttonh208)
        Me.Panel2izqlat.Location = New System.Drawing.Point(165, 21)
        Me.Panel2izqlat.Name = "Panel2izqlat"
        Me.Panel2izqlat.Size = New System.Drawing.Size(40, 89)
        Me.Panel2izqlat.TabIndex = 23
        '
        'Button3xxxxx
        '
        Me.Button3xxxxx.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Button3xxxxx.Dock = System.Windows.Forms.DockStyle.Top
        Me.Button3xxxxx.Enabled = False
        Me.Button3xxxxx.FlatAppearance.BorderSize = 0
        Me.Button3xxxxx.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button3xxxxx.Location = New System.Drawing.Point(0, 58)
        Me.Button3xxxxx.Name = "Button3xxxxx"
        Me.Button3xxxxx.Size = New System.Drawing.Size(40, 29)
        Me.Button3xxxxx.TabIndex = 24
        Me.Button3xxxxx.Text = "XX"
        Me.Button3xxxxx.UseVisualStyleBackColor = False
        '
        'Buttonh209
        '
        Me.Buttonh209.Dock = System.Windows.Forms.DockStyle.Top
        Me.Buttonh209.FlatAppearance.BorderSize = 0
        Me.Buttonh209.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Buttonh209.Location = New System.Drawing.Point(0, 29)
        Me.Buttonh209.Name = "Buttonh209"
        Me.Buttonh209.Size = New System.Drawing.Size(40, 29)
        Me.Buttonh209.TabIndex = 23
        Me.Buttonh209.Text = "209"
        Me.Buttonh209.UseVisualStyleBackColor = True
        '
        'Buttonh208
        '
        Me.Buttonh208.Dock = System.Windows.Forms.DockStyle.Top
        Me.Buttonh208.FlatAppearance.BorderSize = 0
        Me.Buttonh208.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Buttonh208.Location = New System.Drawing.Point(0, 0)
        Me.Buttonh208.Name = "Buttonh208"
        Me.Buttonh208.Size = New System.Drawing.Size(40, 29)
        Me.Buttonh208.TabIndex = 22
        Me.Buttonh208.Text = "208"
        Me.Buttonh208.UseVisualStyleBackColor = True
        '
        'CheckBoxh251
        '
        Me.CheckBoxh251.AutoSize = True
        Me.CheckBoxh251.Location = New System.Drawing.Point(1042, 7)
        Me.CheckBoxh251.Name = "CheckBoxh251"
        Me.CheckBoxh251.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh251.TabIndex = 115
        Me.CheckBoxh251.UseVisualStyleBackColor = True
        Me.CheckBoxh251.Visible = False
        '
        'Panel2arriba1
        '
        Me.Panel2arriba1.Controls.Add(Me.Buttonh251)
        Me.Panel2arriba1.Controls.Add(Me.Buttonh249)
        Me.Panel2arriba1.Controls.Add(Me.Buttonh247)
        Me.Panel2arriba1.Controls.Add(Me.Buttonh245)
        Me.Panel2arriba1.Controls.Add(Me.Buttonbaño7)
        Me.Panel2arriba1.Controls.Add(Me.Buttonh243)
        Me.Panel2arriba1.Controls.Add(Me.Buttonh241)
        Me.Panel2arriba1.Controls.Add(Me.Buttonh239)
        Me.Panel2arriba1.Controls.Add(Me.Buttonh237)
        Me.Panel2arriba1.Controls.Add(Me.Buttonh235)
        Me.Panel2arriba1.Controls.Add(Me.Buttonh233)
        Me.Panel2arriba1.Controls.Add(Me.Buttonh231)
        Me.Panel2arriba1.Controls.Add(Me.Buttonh229)
        Me.Panel2arriba1.Controls.Add(Me.Buttonh227)
        Me.Panel2arriba1.Controls.Add(Me.Button2xxxxx)
        Me.Panel2arriba1.Controls.Add(Me.Buttonh223)
        Me.Panel2arriba1.Controls.Add(Me.Buttonh221)
        Me.Panel2arriba1.Controls.Add(Me.Buttonh219)
        Me.Panel2arriba1.Controls.Add(Me.Buttonbaño5)
        Me.Panel2arriba1.Controls.Add(Me.Buttonh217)
        Me.Panel2arriba1.Controls.Add(Me.Buttonh215)
        Me.Panel2arriba1.Controls.Add(Me.Buttonh213)
        Me.Panel2arriba1.Location = New System.Drawing.Point(231, 27)
        Me.Panel2arriba1.Name = "Panel2arriba1"
        Me.Panel2arriba1.Size = New System.Drawing.Size(839, 31)
        Me.Panel2arriba1.TabIndex = 0
        '
        'Buttonh251
        '
        Me.Buttonh251.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh251.FlatAppearance.BorderSize = 0
        Me.Buttonh251.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Buttonh251.Location = New System.Drawing.Point(796, 0)
        Me.Buttonh251.Name = "Buttonh251"
        Me.Buttonh251.Size = New System.Drawing.Size(43, 31)
        Me.Buttonh251.TabIndex = 147
        Me.Buttonh251.Text = "251"
        Me.Buttonh251.UseVisualStyleBackColor = True
        '
        'Buttonh249
        '
        Me.Buttonh249.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh249.FlatAppearance.BorderSize = 0
        Me.Buttonh249.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Buttonh249.Location = New System.Drawing.Point(756, 0)
        Me.Buttonh249.Name = "Buttonh249"
        Me.Buttonh249.Size = New System.Drawing.Size(40, 31)
        Me.Buttonh249.TabIndex = 146
        Me.Buttonh249.Text = "249"
        Me.Buttonh249.UseVisualStyleBackColor = True
        '
        'Buttonh247
        '
        Me.Buttonh247.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh247.FlatAppearance.BorderSize = 0
        Me.Buttonh247.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Buttonh247.Location = New System.Drawing.Point(716, 0)
        Me.Buttonh247.Name = "Buttonh247"
        Me.Buttonh247.Size = New System.Drawing.Size(40, 31)
        Me.Buttonh247.TabIndex = 145
        Me.Buttonh247.Text = "247"
        Me.Buttonh247.UseVisualStyleBackColor = True
        '
        'Buttonh245
        '
        Me.Buttonh245.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh245.FlatAppearance.BorderSize = 0
        Me.Buttonh245.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Buttonh245.Location = New System.Drawing.Point(676, 0)
        Me.Buttonh245.Name = "Buttonh245"
        Me.Buttonh245.Size = New System.Drawing.Size(40, 31)
        Me.Buttonh245.TabIndex = 144
        Me.Buttonh245.Text = "245"
        Me.Buttonh245.UseVisualStyleBackColor = True
        '
        'Buttonbaño7
        '
        Me.Buttonbaño7.BackColor = System.Drawing.Color.Black
        Me.Buttonbaño7.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonbaño7.Enabled = False
        Me.Buttonbaño7.Location = New System.Drawing.Point(658, 0)
        Me.Buttonbaño7.Name = "Buttonbaño7"
        Me.Buttonbaño7.Size = New System.Drawing.Size(18, 31)
        Me.Buttonbaño7.TabIndex = 143
        Me.Buttonbaño7.UseVisualStyleBackColor = False
        '
        'Buttonh243
        '
        Me.Buttonh243.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh243.FlatAppearance.BorderSize = 0
        Me.Buttonh243.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Buttonh243.Location = New System.Drawing.Point(618, 0)
        Me.Buttonh243.Name = "Buttonh243"
        Me.Buttonh243.Size = New System.Drawing.Size(40, 31)
        Me.Buttonh243.TabIndex = 142
        Me.Buttonh243.Text = "243"
        Me.Buttonh243.UseVisualStyleBackColor = True
        '
        'Buttonh241
        '
        Me.Buttonh241.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh241.FlatAppearance.BorderSize = 0
        Me.Buttonh241.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Buttonh241.Location = New System.Drawing.Point(578, 0)
        Me.Buttonh241.Name = "Buttonh241"
        Me.Buttonh241.Size = New System.Drawing.Size(40, 31)
        Me.Buttonh241.TabIndex = 141
        Me.Buttonh241.Text = "241"
        Me.Buttonh241.UseVisualStyleBackColor = True
        '
        'Buttonh239
        '
        Me.Buttonh239.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh239.FlatAppearance.BorderSize = 0
        Me.Buttonh239.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Buttonh239.Location = New System.Drawing.Point(538, 0)
        Me.Buttonh239.Name = "Buttonh239"
        Me.Buttonh239.Size = New System.Drawing.Size(40, 31)
        Me.Buttonh239.TabIndex = 140
        Me.Buttonh239.Text = "239"
        Me.Buttonh239.UseVisualStyleBackColor = True
        '
        'Buttonh237
        '
        Me.Buttonh237.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh237.FlatAppearance.BorderSize = 0
        Me.Buttonh237.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Buttonh237.Location = New System.Drawing.Point(498, 0)
        Me.Buttonh237.Name = "Buttonh237"
        Me.Buttonh237.Size = New System.Drawing.Size(40, 31)
        Me.Buttonh237.TabIndex = 139
        Me.Buttonh237.Text = "237"
        Me.Buttonh237.UseVisualStyleBackColor = True
        '
        'Buttonh235
        '
        Me.Buttonh235.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh235.FlatAppearance.BorderSize = 0
        Me.Buttonh235.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Buttonh235.Location = New System.Drawing.Point(458, 0)
        Me.Buttonh235.Name = "Buttonh235"
        Me.Buttonh235.Size = New System.Drawing.Size(40, 31)
        Me.Buttonh235.TabIndex = 138
        Me.Buttonh235.Text = "235"
        Me.Buttonh235.UseVisualStyleBackColor = True
        '
        'Buttonh233
        '
        Me.Buttonh233.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh233.FlatAppearance.BorderSize = 0
        Me.Buttonh233.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Buttonh233.Location = New System.Drawing.Point(418, 0)
        Me.Buttonh233.Name = "Buttonh233"
        Me.Buttonh233.Size = New System.Drawing.Size(40, 31)
        Me.Buttonh233.TabIndex = 136
        Me.Buttonh233.Text = "233"
        Me.Buttonh233.UseVisualStyleBackColor = True
        '
        'Buttonh231
        '
        Me.Buttonh231.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh231.FlatAppearance.BorderSize = 0
        Me.Buttonh231.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Buttonh231.Location = New System.Drawing.Point(378, 0)
        Me.Buttonh231.Name = "Buttonh231"
        Me.Buttonh231.Size = New System.Drawing.Size(40, 31)
        Me.Buttonh231.TabIndex = 135
        Me.Buttonh231.Text = "231"
        Me.Buttonh231.UseVisualStyleBackColor = True
        '
        'Buttonh229
        '
        Me.Buttonh229.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh229.FlatAppearance.BorderSize = 0
        Me.Buttonh229.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Buttonh229.Location = New System.Drawing.Point(338, 0)
        Me.Buttonh229.Name = "Buttonh229"
        Me.Buttonh229.Size = New System.Drawing.Size(40, 31)
        Me.Buttonh229.TabIndex = 134
        Me.Buttonh229.Text = "229"
        Me.Buttonh229.UseVisualStyleBackColor = True
        '
        'Buttonh227
        '
        Me.Buttonh227.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh227.FlatAppearance.BorderSize = 0
        Me.Buttonh227.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Buttonh227.Location = New System.Drawing.Point(298, 0)
        Me.Buttonh227.Name = "Buttonh227"
        Me.Buttonh227.Size = New System.Drawing.Size(40, 31)
        Me.Buttonh227.TabIndex = 133
        Me.Buttonh227.Text = "227"
        Me.Buttonh227.UseVisualStyleBackColor = True
        '
        'Button2xxxxx
        '
        Me.Button2xxxxx.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Button2xxxxx.Dock = System.Windows.Forms.DockStyle.Left
        Me.Button2xxxxx.Enabled = False
        Me.Button2xxxxx.FlatAppearance.BorderSize = 0
        Me.Button2xxxxx.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button2xxxxx.Location = New System.Drawing.Point(258, 0)
        Me.Button2xxxxx.Name = "Button2xxxxx"
        Me.Button2xxxxx.Size = New System.Drawing.Size(40, 31)
        Me.Button2xxxxx.TabIndex = 131
        Me.Button2xxxxx.Text = "XX"
        Me.Button2xxxxx.UseVisualStyleBackColor = False
        '
        'Buttonh223
        '
        Me.Buttonh223.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh223.FlatAppearance.BorderSize = 0
        Me.Buttonh223.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Buttonh223.Location = New System.Drawing.Point(218, 0)
        Me.Buttonh223.Name = "Buttonh223"
        Me.Buttonh223.Size = New System.Drawing.Size(40, 31)
        Me.Buttonh223.TabIndex = 130
        Me.Buttonh223.Text = "223"
        Me.Buttonh223.UseVisualStyleBackColor = True
        '
        'Buttonh221
        '
        Me.Buttonh221.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh221.FlatAppearance.BorderSize = 0
        Me.Buttonh221.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Buttonh221.Location = New System.Drawing.Point(178, 0)
        Me.Buttonh221.Name = "Buttonh221"
        Me.Buttonh221.Size = New System.Drawing.Size(40, 31)
        Me.Buttonh221.TabIndex = 129
        Me.Buttonh221.Text = "221"
        Me.Buttonh221.UseVisualStyleBackColor = True
        '
        'Buttonh219
        '
        Me.Buttonh219.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh219.FlatAppearance.BorderSize = 0
        Me.Buttonh219.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Buttonh219.Location = New System.Drawing.Point(138, 0)
        Me.Buttonh219.Name = "Buttonh219"
        Me.Buttonh219.Size = New System.Drawing.Size(40, 31)
        Me.Buttonh219.TabIndex = 128
        Me.Buttonh219.Text = "219"
        Me.Buttonh219.UseVisualStyleBackColor = True
        '
        'Buttonbaño5
        '
        Me.Buttonbaño5.BackColor = System.Drawing.Color.Black
        Me.Buttonbaño5.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonbaño5.Enabled = False
        Me.Buttonbaño5.Location = New System.Drawing.Point(120, 0)
        Me.Buttonbaño5.Name = "Buttonbaño5"
        Me.Buttonbaño5.Size = New System.Drawing.Size(18, 31)
        Me.Buttonbaño5.TabIndex = 39
        Me.Buttonbaño5.UseVisualStyleBackColor = False
        '
        'Buttonh217
        '
        Me.Buttonh217.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh217.FlatAppearance.BorderSize = 0
        Me.Buttonh217.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Buttonh217.Location = New System.Drawing.Point(80, 0)
        Me.Buttonh217.Name = "Buttonh217"
        Me.Buttonh217.Size = New System.Drawing.Size(40, 31)
        Me.Buttonh217.TabIndex = 3
        Me.Buttonh217.Text = "217"
        Me.Buttonh217.UseVisualStyleBackColor = True
        '
        'Buttonh215
        '
        Me.Buttonh215.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh215.FlatAppearance.BorderSize = 0
        Me.Buttonh215.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Buttonh215.Location = New System.Drawing.Point(40, 0)
        Me.Buttonh215.Name = "Buttonh215"
        Me.Buttonh215.Size = New System.Drawing.Size(40, 31)
        Me.Buttonh215.TabIndex = 2
        Me.Buttonh215.Text = "215"
        Me.Buttonh215.UseVisualStyleBackColor = True
        '
        'Buttonh213
        '
        Me.Buttonh213.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh213.FlatAppearance.BorderSize = 0
        Me.Buttonh213.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Buttonh213.Location = New System.Drawing.Point(0, 0)
        Me.Buttonh213.Name = "Buttonh213"
        Me.Buttonh213.Size = New System.Drawing.Size(40, 31)
        Me.Buttonh213.TabIndex = 1
        Me.Buttonh213.Text = "213"
        Me.Buttonh213.UseVisualStyleBackColor = True
        '
        'CheckBoxh261
        '
        Me.CheckBoxh261.AutoSize = True
        Me.CheckBoxh261.Location = New System.Drawing.Point(1302, 387)
        Me.CheckBoxh261.Name = "CheckBoxh261"
        Me.CheckBoxh261.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh261.TabIndex = 112
        Me.CheckBoxh261.UseVisualStyleBackColor = True
        Me.CheckBoxh261.Visible = False
        '
        'CheckBoxh260
        '
        Me.CheckBoxh260.AutoSize = True
        Me.CheckBoxh260.Location = New System.Drawing.Point(1263, 387)
        Me.CheckBoxh260.Name = "CheckBoxh260"
        Me.CheckBoxh260.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh260.TabIndex = 111
        Me.CheckBoxh260.UseVisualStyleBackColor = True
        Me.CheckBoxh260.Visible = False
        '
        'CheckBoxh259
        '
        Me.CheckBoxh259.AutoSize = True
        Me.CheckBoxh259.Location = New System.Drawing.Point(1225, 387)
        Me.CheckBoxh259.Name = "CheckBoxh259"
        Me.CheckBoxh259.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh259.TabIndex = 110
        Me.CheckBoxh259.UseVisualStyleBackColor = True
        Me.CheckBoxh259.Visible = False
        '
        'Panel2iqzabaj
        '
        Me.Panel2iqzabaj.Controls.Add(Me.Buttonh205)
        Me.Panel2iqzabaj.Controls.Add(Me.Buttonh204)
        Me.Panel2iqzabaj.Controls.Add(Me.Buttonh203)
        Me.Panel2iqzabaj.Controls.Add(Me.Buttonh202)
    End Sub

End Class
