Partial Class Panta1Habitaciones
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()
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
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("MV Boli", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(476, 200)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(253, 63)
        Me.Label1.TabIndex = 116
        Me.Label1.Text = "2º Planta"
        '
        'Panel2izqlat
        '
        Me.Panel2izqlat.Controls.Add(Me.Button53)
        Me.Panel2izqlat.Controls.Add(Me.Buttonh209)
        Me.Panel2izqlat.Controls.Add(Me.Buttonh208)
        Me.Panel2izqlat.Location = New System.Drawing.Point(165, 21)
        Me.Panel2izqlat.Name = "Panel2izqlat"
        Me.Panel2izqlat.Size = New System.Drawing.Size(40, 89)
        Me.Panel2izqlat.TabIndex = 23
        '
        'Button53
        '
        Me.Button53.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Button53.Dock = System.Windows.Forms.DockStyle.Top
        Me.Button53.Enabled = False
        Me.Button53.FlatAppearance.BorderSize = 0
        Me.Button53.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button53.Location = New System.Drawing.Point(0, 58)
        Me.Button53.Name = "Button53"
        Me.Button53.Size = New System.Drawing.Size(40, 29)
        Me.Button53.TabIndex = 24
        Me.Button53.Text = "XX"
        Me.Button53.UseVisualStyleBackColor = False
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
        Me.Panel2arriba1.Controls.Add(Me.Button25)
        Me.Panel2arriba1.Controls.Add(Me.Buttonh243)
        Me.Panel2arriba1.Controls.Add(Me.Buttonh241)
        Me.Panel2arriba1.Controls.Add(Me.Buttonh239)
        Me.Panel2arriba1.Controls.Add(Me.Buttonh237)
        Me.Panel2arriba1.Controls.Add(Me.Buttonh235)
        Me.Panel2arriba1.Controls.Add(Me.Buttonh233)
        Me.Panel2arriba1.Controls.Add(Me.Buttonh231)
        Me.Panel2arriba1.Controls.Add(Me.Buttonh229)
        Me.Panel2arriba1.Controls.Add(Me.Buttonh227)
        Me.Panel2arriba1.Controls.Add(Me.Button96)
        Me.Panel2arriba1.Controls.Add(Me.Buttonh223)
        Me.Panel2arriba1.Controls.Add(Me.Buttonh221)
        Me.Panel2arriba1.Controls.Add(Me.Buttonh219)
        Me.Panel2arriba1.Controls.Add(Me.Button100)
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
        'Button25
        '
        Me.Button25.BackColor = System.Drawing.Color.Black
        Me.Button25.Dock = System.Windows.Forms.DockStyle.Left
        Me.Button25.Enabled = False
        Me.Button25.Location = New System.Drawing.Point(658, 0)
        Me.Button25.Name = "Button25"
        Me.Button25.Size = New System.Drawing.Size(18, 31)
        Me.Button25.TabIndex = 143
        Me.Button25.UseVisualStyleBackColor = False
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
        'Button96
        '
        Me.Button96.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Button96.Dock = System.Windows.Forms.DockStyle.Left
        Me.Button96.Enabled = False
        Me.Button96.FlatAppearance.BorderSize = 0
        Me.Button96.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button96.Location = New System.Drawing.Point(258, 0)
        Me.Button96.Name = "Button96"
        Me.Button96.Size = New System.Drawing.Size(40, 31)
        Me.Button96.TabIndex = 131
        Me.Button96.Text = "XX"
        Me.Button96.UseVisualStyleBackColor = False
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
        'Button100
        '
        Me.Button100.BackColor = System.Drawing.Color.Black
        Me.Button100.Dock = System.Windows.Forms.DockStyle.Left
        Me.Button100.Enabled = False
        Me.Button100.Location = New System.Drawing.Point(120, 0)
        Me.Button100.Name = "Button100"
        Me.Button100.Size = New System.Drawing.Size(18, 31)
        Me.Button100.TabIndex = 39
        Me.Button100.UseVisualStyleBackColor = False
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
        Me.Panel2dchlat.Controls.Add(Me.Button24)
        Me.Panel2dchlat.Controls.Add(Me.ButtonhXXX)
        Me.Panel2dchlat.Controls.Add(Me.Buttonh254)
        Me.Panel2dchlat.Controls.Add(Me.Buttonh253)
        Me.Panel2dchlat.Controls.Add(Me.Buttonh252)
        Me.Panel2dchlat.Location = New System.Drawing.Point(1092, 26)
        Me.Panel2dchlat.Name = "Panel2dchlat"
        Me.Panel2dchlat.Size = New System.Drawing.Size(40, 141)
        Me.Panel2dchlat.TabIndex = 37
        '
        'Button24
        '
        Me.Button24.BackColor = System.Drawing.Color.Black
        Me.Button24.Dock = System.Windows.Forms.DockStyle.Top
        Me.Button24.Enabled = False
        Me.Button24.Location = New System.Drawing.Point(0, 118)
        Me.Button24.Name = "Button24"
        Me.Button24.Size = New System.Drawing.Size(40, 21)
        Me.Button24.TabIndex = 138
        Me.Button24.UseVisualStyleBackColor = False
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
    End Sub

End Class
