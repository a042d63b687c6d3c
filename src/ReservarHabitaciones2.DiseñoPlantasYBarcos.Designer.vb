Partial Class ReservarHabitaciones2
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()
        Me.Buttonh126.Location = New System.Drawing.Point(219, 0)
        Me.Buttonh126.Name = "Buttonh126"
        Me.Buttonh126.Size = New System.Drawing.Size(40, 31)
        Me.Buttonh126.TabIndex = 28
        Me.Buttonh126.Text = "126"
        Me.Buttonh126.UseVisualStyleBackColor = True
        '
        'Buttonh124
        '
        Me.Buttonh124.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh124.FlatAppearance.BorderSize = 0
        Me.Buttonh124.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Buttonh124.Location = New System.Drawing.Point(179, 0)
        Me.Buttonh124.Name = "Buttonh124"
        Me.Buttonh124.Size = New System.Drawing.Size(40, 31)
        Me.Buttonh124.TabIndex = 27
        Me.Buttonh124.Text = "124"
        Me.Buttonh124.UseVisualStyleBackColor = True
        '
        'Buttonbaño1
        '
        Me.Buttonbaño1.BackColor = System.Drawing.Color.Black
        Me.Buttonbaño1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonbaño1.Enabled = False
        Me.Buttonbaño1.Location = New System.Drawing.Point(160, 0)
        Me.Buttonbaño1.Name = "Buttonbaño1"
        Me.Buttonbaño1.Size = New System.Drawing.Size(19, 31)
        Me.Buttonbaño1.TabIndex = 26
        Me.Buttonbaño1.UseVisualStyleBackColor = False
        '
        'Buttonh122
        '
        Me.Buttonh122.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh122.FlatAppearance.BorderSize = 0
        Me.Buttonh122.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Buttonh122.Location = New System.Drawing.Point(120, 0)
        Me.Buttonh122.Name = "Buttonh122"
        Me.Buttonh122.Size = New System.Drawing.Size(40, 31)
        Me.Buttonh122.TabIndex = 25
        Me.Buttonh122.Text = "122"
        Me.Buttonh122.UseVisualStyleBackColor = True
        '
        'Buttonh120
        '
        Me.Buttonh120.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh120.FlatAppearance.BorderSize = 0
        Me.Buttonh120.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Buttonh120.Location = New System.Drawing.Point(80, 0)
        Me.Buttonh120.Name = "Buttonh120"
        Me.Buttonh120.Size = New System.Drawing.Size(40, 31)
        Me.Buttonh120.TabIndex = 24
        Me.Buttonh120.Text = "120"
        Me.Buttonh120.UseVisualStyleBackColor = True
        '
        'Buttonh118
        '
        Me.Buttonh118.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh118.FlatAppearance.BorderSize = 0
        Me.Buttonh118.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Buttonh118.Location = New System.Drawing.Point(40, 0)
        Me.Buttonh118.Name = "Buttonh118"
        Me.Buttonh118.Size = New System.Drawing.Size(40, 31)
        Me.Buttonh118.TabIndex = 23
        Me.Buttonh118.Text = "118"
        Me.Buttonh118.UseVisualStyleBackColor = True
        '
        'Buttonh116
        '
        Me.Buttonh116.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh116.FlatAppearance.BorderSize = 0
        Me.Buttonh116.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Buttonh116.Location = New System.Drawing.Point(0, 0)
        Me.Buttonh116.Name = "Buttonh116"
        Me.Buttonh116.Size = New System.Drawing.Size(40, 31)
        Me.Buttonh116.TabIndex = 22
        Me.Buttonh116.Text = "116"
        Me.Buttonh116.UseVisualStyleBackColor = True
        '
        'CheckBoxB4
        '
        Me.CheckBoxB4.AutoSize = True
        Me.CheckBoxB4.Location = New System.Drawing.Point(122, 546)
        Me.CheckBoxB4.Name = "CheckBoxB4"
        Me.CheckBoxB4.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxB4.TabIndex = 126
        Me.CheckBoxB4.UseVisualStyleBackColor = True
        '
        'CheckBoxB2
        '
        Me.CheckBoxB2.AutoSize = True
        Me.CheckBoxB2.Location = New System.Drawing.Point(122, 518)
        Me.CheckBoxB2.Name = "CheckBoxB2"
        Me.CheckBoxB2.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxB2.TabIndex = 125
        Me.CheckBoxB2.UseVisualStyleBackColor = True
        '
        'Buttonh246
        '
        Me.Buttonh246.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh246.FlatAppearance.BorderSize = 0
        Me.Buttonh246.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Buttonh246.Location = New System.Drawing.Point(756, 0)
        Me.Buttonh246.Name = "Buttonh246"
        Me.Buttonh246.Size = New System.Drawing.Size(40, 35)
        Me.Buttonh246.TabIndex = 145
        Me.Buttonh246.Text = "246"
        Me.Buttonh246.UseVisualStyleBackColor = True
        '
        'Panelbarco2
        '
        Me.Panelbarco2.Controls.Add(Me.ButtonB10)
        Me.Panelbarco2.Controls.Add(Me.ButtonB8)
        Me.Panelbarco2.Controls.Add(Me.ButtonB6)
        Me.Panelbarco2.Controls.Add(Me.ButtonB4)
        Me.Panelbarco2.Controls.Add(Me.ButtonB2)
        Me.Panelbarco2.Location = New System.Drawing.Point(75, 510)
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
        Me.Panelbarco1.Location = New System.Drawing.Point(29, 510)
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
        'Buttonbaño8
        '
        Me.Buttonbaño8.BackColor = System.Drawing.Color.Black
        Me.Buttonbaño8.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonbaño8.Enabled = False
        Me.Buttonbaño8.Location = New System.Drawing.Point(698, 0)
        Me.Buttonbaño8.Name = "Buttonbaño8"
        Me.Buttonbaño8.Size = New System.Drawing.Size(18, 35)
        Me.Buttonbaño8.TabIndex = 143
        Me.Buttonbaño8.UseVisualStyleBackColor = False
        '
        'CheckBoxB19
        '
        Me.CheckBoxB19.AutoSize = True
        Me.CheckBoxB19.Location = New System.Drawing.Point(898, 663)
        Me.CheckBoxB19.Name = "CheckBoxB19"
        Me.CheckBoxB19.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxB19.TabIndex = 137
        Me.CheckBoxB19.UseVisualStyleBackColor = True
        '
        'CheckBoxB17
        '
        Me.CheckBoxB17.AutoSize = True
        Me.CheckBoxB17.Location = New System.Drawing.Point(898, 633)
        Me.CheckBoxB17.Name = "CheckBoxB17"
        Me.CheckBoxB17.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxB17.TabIndex = 136
        Me.CheckBoxB17.UseVisualStyleBackColor = True
        '
        'Buttonh242
        '
        Me.Buttonh242.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh242.FlatAppearance.BorderSize = 0
        Me.Buttonh242.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Buttonh242.Location = New System.Drawing.Point(658, 0)
        Me.Buttonh242.Name = "Buttonh242"
        Me.Buttonh242.Size = New System.Drawing.Size(40, 35)
        Me.Buttonh242.TabIndex = 142
        Me.Buttonh242.Text = "242"
        Me.Buttonh242.UseVisualStyleBackColor = True
        '
        'CheckBoxB20
        '
        Me.CheckBoxB20.AutoSize = True
        Me.CheckBoxB20.Location = New System.Drawing.Point(1011, 663)
        Me.CheckBoxB20.Name = "CheckBoxB20"
        Me.CheckBoxB20.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxB20.TabIndex = 142
        Me.CheckBoxB20.UseVisualStyleBackColor = True
        '
        'CheckBoxB15
        '
        Me.CheckBoxB15.AutoSize = True
        Me.CheckBoxB15.Location = New System.Drawing.Point(898, 605)
        Me.CheckBoxB15.Name = "CheckBoxB15"
        Me.CheckBoxB15.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxB15.TabIndex = 135
        Me.CheckBoxB15.UseVisualStyleBackColor = True
        '
        'CheckBoxB13
        '
        Me.CheckBoxB13.AutoSize = True
        Me.CheckBoxB13.Location = New System.Drawing.Point(898, 576)
        Me.CheckBoxB13.Name = "CheckBoxB13"
        Me.CheckBoxB13.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxB13.TabIndex = 134
        Me.CheckBoxB13.UseVisualStyleBackColor = True
        '
        'CheckBoxB11
        '
        Me.CheckBoxB11.AutoSize = True
        Me.CheckBoxB11.Location = New System.Drawing.Point(898, 548)
        Me.CheckBoxB11.Name = "CheckBoxB11"
        Me.CheckBoxB11.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxB11.TabIndex = 133
        Me.CheckBoxB11.UseVisualStyleBackColor = True
        '
        'CheckBoxh206
        '
        Me.CheckBoxh206.AutoSize = True
        Me.CheckBoxh206.Location = New System.Drawing.Point(368, 642)
        Me.CheckBoxh206.Name = "CheckBoxh206"
        Me.CheckBoxh206.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh206.TabIndex = 84
        Me.CheckBoxh206.UseVisualStyleBackColor = True
        '
        'CheckBoxB10
        '
        Me.CheckBoxB10.AutoSize = True
        Me.CheckBoxB10.Location = New System.Drawing.Point(122, 633)
        Me.CheckBoxB10.Name = "CheckBoxB10"
        Me.CheckBoxB10.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxB10.TabIndex = 129
        Me.CheckBoxB10.UseVisualStyleBackColor = True
        '
        'CheckBoxB8
        '
        Me.CheckBoxB8.AutoSize = True
        Me.CheckBoxB8.Location = New System.Drawing.Point(122, 603)
        Me.CheckBoxB8.Name = "CheckBoxB8"
        Me.CheckBoxB8.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxB8.TabIndex = 128
        Me.CheckBoxB8.UseVisualStyleBackColor = True
        '
        'CheckBoxB6
        '
        Me.CheckBoxB6.AutoSize = True
        Me.CheckBoxB6.Location = New System.Drawing.Point(122, 575)
        Me.CheckBoxB6.Name = "CheckBoxB6"
        Me.CheckBoxB6.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxB6.TabIndex = 127
        Me.CheckBoxB6.UseVisualStyleBackColor = True
        '
        'Buttonh210
        '
        Me.Buttonh210.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh210.FlatAppearance.BorderSize = 0
        Me.Buttonh210.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Buttonh210.Location = New System.Drawing.Point(0, 0)
        Me.Buttonh210.Name = "Buttonh210"
        Me.Buttonh210.Size = New System.Drawing.Size(40, 35)
        Me.Buttonh210.TabIndex = 1
        Me.Buttonh210.Text = "210"
        Me.Buttonh210.UseVisualStyleBackColor = True
        '
        'CheckBoxh232
        '
        Me.CheckBoxh232.AutoSize = True
        Me.CheckBoxh232.Location = New System.Drawing.Point(542, 466)
        Me.CheckBoxh232.Name = "CheckBoxh232"
        Me.CheckBoxh232.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh232.TabIndex = 148
        Me.CheckBoxh232.UseVisualStyleBackColor = True
        '
        'CheckBoxh233
        '
        Me.CheckBoxh233.AutoSize = True
        Me.CheckBoxh233.Location = New System.Drawing.Point(547, 371)
        Me.CheckBoxh233.Name = "CheckBoxh233"
        Me.CheckBoxh233.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh233.TabIndex = 147
        Me.CheckBoxh233.UseVisualStyleBackColor = True
        '
        'CheckBoxh229
        '
        Me.CheckBoxh229.AutoSize = True
        Me.CheckBoxh229.Location = New System.Drawing.Point(468, 371)
        Me.CheckBoxh229.Name = "CheckBoxh229"
        Me.CheckBoxh229.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh229.TabIndex = 146
        Me.CheckBoxh229.UseVisualStyleBackColor = True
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
        Me.Panel2arriba2.Controls.Add(Me.Buttonh216)
        Me.Panel2arriba2.Controls.Add(Me.Buttonh214)
        Me.Panel2arriba2.Controls.Add(Me.Buttonh212)
        Me.Panel2arriba2.Controls.Add(Me.Buttonh210)
        Me.Panel2arriba2.Location = New System.Drawing.Point(75, 426)
        Me.Panel2arriba2.Name = "Panel2arriba2"
        Me.Panel2arriba2.Size = New System.Drawing.Size(882, 35)
        Me.Panel2arriba2.TabIndex = 145
        '
        'Buttonh216
        '
        Me.Buttonh216.BackColor = System.Drawing.Color.LightGray
        Me.Buttonh216.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh216.FlatAppearance.BorderSize = 0
        Me.Buttonh216.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Buttonh216.Location = New System.Drawing.Point(120, 0)
        Me.Buttonh216.Name = "Buttonh216"
        Me.Buttonh216.Size = New System.Drawing.Size(40, 35)
        Me.Buttonh216.TabIndex = 152
        Me.Buttonh216.Text = "216"
        Me.Buttonh216.UseVisualStyleBackColor = False
        '
        'CheckBoxh116
        '
        Me.CheckBoxh116.AutoSize = True
        Me.CheckBoxh116.Location = New System.Drawing.Point(154, 107)
        Me.CheckBoxh116.Name = "CheckBoxh116"
        Me.CheckBoxh116.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh116.TabIndex = 27
        Me.CheckBoxh116.UseVisualStyleBackColor = True
        '
        'CheckBoxh158
        '
        Me.CheckBoxh158.AutoSize = True
        Me.CheckBoxh158.Location = New System.Drawing.Point(974, 347)
        Me.CheckBoxh158.Name = "CheckBoxh158"
        Me.CheckBoxh158.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh158.TabIndex = 108
        Me.CheckBoxh158.UseVisualStyleBackColor = True
        '
        'CheckBoxh118
        '
        Me.CheckBoxh118.AutoSize = True
        Me.CheckBoxh118.Location = New System.Drawing.Point(189, 109)
        Me.CheckBoxh118.Name = "CheckBoxh118"
        Me.CheckBoxh118.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh118.TabIndex = 28
        Me.CheckBoxh118.UseVisualStyleBackColor = True
        '
        'CheckBoxh163
        '
        Me.CheckBoxh163.AutoSize = True
        Me.CheckBoxh163.Location = New System.Drawing.Point(1056, 258)
        Me.CheckBoxh163.Name = "CheckBoxh163"
        Me.CheckBoxh163.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh163.TabIndex = 105
        Me.CheckBoxh163.UseVisualStyleBackColor = True
        '
        'CheckBoxh156
        '
        Me.CheckBoxh156.AutoSize = True
        Me.CheckBoxh156.Location = New System.Drawing.Point(933, 347)
        Me.CheckBoxh156.Name = "CheckBoxh156"
        Me.CheckBoxh156.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh156.TabIndex = 107
        Me.CheckBoxh156.UseVisualStyleBackColor = True
        '
        'CheckBoxh120
        '
        Me.CheckBoxh120.AutoSize = True
        Me.CheckBoxh120.Location = New System.Drawing.Point(229, 107)
        Me.CheckBoxh120.Name = "CheckBoxh120"
        Me.CheckBoxh120.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh120.TabIndex = 29
        Me.CheckBoxh120.UseVisualStyleBackColor = True
        '
        'CheckBoxh165
        '
        Me.CheckBoxh165.AutoSize = True
        Me.CheckBoxh165.Location = New System.Drawing.Point(1093, 258)
        Me.CheckBoxh165.Name = "CheckBoxh165"
        Me.CheckBoxh165.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh165.TabIndex = 106
        Me.CheckBoxh165.UseVisualStyleBackColor = True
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
        Me.Panel1dchlat.Location = New System.Drawing.Point(974, 12)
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
        Me.Buttonh150.Name = "Buttonh150"
        Me.Buttonh150.Size = New System.Drawing.Size(40, 30)
        Me.Buttonh150.TabIndex = 22
        Me.Buttonh150.Text = "150"
        Me.Buttonh150.UseVisualStyleBackColor = True
        '
        'Panel1dchabaj2
        '
        Me.Panel1dchabaj2.Controls.Add(Me.Buttonh167)
        Me.Panel1dchabaj2.Controls.Add(Me.Buttonh165)
        Me.Panel1dchabaj2.Controls.Add(Me.Buttonh163)
        Me.Panel1dchabaj2.Controls.Add(Me.Buttonh161)
        Me.Panel1dchabaj2.Controls.Add(Me.Buttonh159)
        Me.Panel1dchabaj2.Controls.Add(Me.Buttonh157)
        Me.Panel1dchabaj2.Location = New System.Drawing.Point(921, 275)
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
        'CheckBoxh161
        '
        Me.CheckBoxh161.AutoSize = True
        Me.CheckBoxh161.Location = New System.Drawing.Point(1018, 258)
        Me.CheckBoxh161.Name = "CheckBoxh161"
        Me.CheckBoxh161.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh161.TabIndex = 104
        Me.CheckBoxh161.UseVisualStyleBackColor = True
        '
        'Panel1dchabaj
        '
        Me.Panel1dchabaj.Controls.Add(Me.Buttonh166)
        Me.Panel1dchabaj.Controls.Add(Me.Buttonh164)
        Me.Panel1dchabaj.Controls.Add(Me.Buttonh162)
        Me.Panel1dchabaj.Controls.Add(Me.Buttonh160)
        Me.Panel1dchabaj.Controls.Add(Me.Buttonh158)
        Me.Panel1dchabaj.Controls.Add(Me.Buttonh156)
        Me.Panel1dchabaj.Location = New System.Drawing.Point(921, 311)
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
        'CheckBoxh159
        '
        Me.CheckBoxh159.AutoSize = True
        Me.CheckBoxh159.Location = New System.Drawing.Point(974, 258)
        Me.CheckBoxh159.Name = "CheckBoxh159"
        Me.CheckBoxh159.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh159.TabIndex = 103
        Me.CheckBoxh159.UseVisualStyleBackColor = True
        '
        'CheckBoxh157
        '
        Me.CheckBoxh157.AutoSize = True
        Me.CheckBoxh157.Location = New System.Drawing.Point(938, 258)
        Me.CheckBoxh157.Name = "CheckBoxh157"
        Me.CheckBoxh157.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh157.TabIndex = 102
        Me.CheckBoxh157.UseVisualStyleBackColor = True
        '
        'CheckBoxh155
        '
        Me.CheckBoxh155.AutoSize = True
        Me.CheckBoxh155.Location = New System.Drawing.Point(1025, 227)
        Me.CheckBoxh155.Name = "CheckBoxh155"
        Me.CheckBoxh155.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh155.TabIndex = 101
        Me.CheckBoxh155.UseVisualStyleBackColor = True
        '
        'CheckBoxh154
        '
        Me.CheckBoxh154.AutoSize = True
        Me.CheckBoxh154.Location = New System.Drawing.Point(1025, 197)
        Me.CheckBoxh154.Name = "CheckBoxh154"
        Me.CheckBoxh154.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh154.TabIndex = 100
        Me.CheckBoxh154.UseVisualStyleBackColor = True
        '
        'CheckBoxh153
        '
        Me.CheckBoxh153.AutoSize = True
        Me.CheckBoxh153.Location = New System.Drawing.Point(1025, 168)
        Me.CheckBoxh153.Name = "CheckBoxh153"
        Me.CheckBoxh153.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh153.TabIndex = 99
        Me.CheckBoxh153.UseVisualStyleBackColor = True
        '
        'CheckBoxh152
        '
        Me.CheckBoxh152.AutoSize = True
        Me.CheckBoxh152.Location = New System.Drawing.Point(1025, 139)
        Me.CheckBoxh152.Name = "CheckBoxh152"
        Me.CheckBoxh152.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh152.TabIndex = 98
        Me.CheckBoxh152.UseVisualStyleBackColor = True
        '
        'CheckBoxhs1
        '
        Me.CheckBoxhs1.AutoSize = True
        Me.CheckBoxhs1.Location = New System.Drawing.Point(1025, 96)
        Me.CheckBoxhs1.Name = "CheckBoxhs1"
        Me.CheckBoxhs1.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxhs1.TabIndex = 97
        Me.CheckBoxhs1.UseVisualStyleBackColor = True
        Me.CheckBoxhs1.Visible = False
        '
        'CheckBoxh151
        '
        Me.CheckBoxh151.AutoSize = True
        Me.CheckBoxh151.Location = New System.Drawing.Point(1025, 52)
        Me.CheckBoxh151.Name = "CheckBoxh151"
        Me.CheckBoxh151.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh151.TabIndex = 96
        Me.CheckBoxh151.UseVisualStyleBackColor = True
        '
        'CheckBoxh122
        '
        Me.CheckBoxh122.AutoSize = True
        Me.CheckBoxh122.Location = New System.Drawing.Point(261, 107)
        Me.CheckBoxh122.Name = "CheckBoxh122"
        Me.CheckBoxh122.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh122.TabIndex = 42
        Me.CheckBoxh122.UseVisualStyleBackColor = True
        '
        'CheckBoxh150
        '
        Me.CheckBoxh150.AutoSize = True
        Me.CheckBoxh150.Location = New System.Drawing.Point(1025, 24)
        Me.CheckBoxh150.Name = "CheckBoxh150"
        Me.CheckBoxh150.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh150.TabIndex = 95
        Me.CheckBoxh150.UseVisualStyleBackColor = True
        '
        'CheckBoxh124
        '
        Me.CheckBoxh124.AutoSize = True
        Me.CheckBoxh124.Location = New System.Drawing.Point(330, 107)
        Me.CheckBoxh124.Name = "CheckBoxh124"
        Me.CheckBoxh124.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh124.TabIndex = 43
        Me.CheckBoxh124.UseVisualStyleBackColor = True
        '
        'CheckBoxh109
        '
        Me.CheckBoxh109.AutoSize = True
        Me.CheckBoxh109.Location = New System.Drawing.Point(69, 194)
        Me.CheckBoxh109.Name = "CheckBoxh109"
        Me.CheckBoxh109.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh109.TabIndex = 94
        Me.CheckBoxh109.UseVisualStyleBackColor = True
        '
        'CheckBoxh126
        '
        Me.CheckBoxh126.AutoSize = True
        Me.CheckBoxh126.Location = New System.Drawing.Point(369, 109)
        Me.CheckBoxh126.Name = "CheckBoxh126"
        Me.CheckBoxh126.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh126.TabIndex = 44
        Me.CheckBoxh126.UseVisualStyleBackColor = True
        '
        'CheckBoxh110
        '
        Me.CheckBoxh110.AutoSize = True
        Me.CheckBoxh110.Location = New System.Drawing.Point(69, 164)
        Me.CheckBoxh110.Name = "CheckBoxh110"
        Me.CheckBoxh110.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh110.TabIndex = 93
        Me.CheckBoxh110.UseVisualStyleBackColor = True
        '
        'CheckBoxh128
        '
        Me.CheckBoxh128.AutoSize = True
        Me.CheckBoxh128.Location = New System.Drawing.Point(409, 107)
        Me.CheckBoxh128.Name = "CheckBoxh128"
        Me.CheckBoxh128.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh128.TabIndex = 45
        Me.CheckBoxh128.UseVisualStyleBackColor = True
        '
        'CheckBoxh111
        '
        Me.CheckBoxh111.AutoSize = True
        Me.CheckBoxh111.Location = New System.Drawing.Point(69, 136)
        Me.CheckBoxh111.Name = "CheckBoxh111"
        Me.CheckBoxh111.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh111.TabIndex = 92
        Me.CheckBoxh111.UseVisualStyleBackColor = True
        '
        'CheckBoxh130
        '
        Me.CheckBoxh130.AutoSize = True
        Me.CheckBoxh130.Location = New System.Drawing.Point(455, 107)
        Me.CheckBoxh130.Name = "CheckBoxh130"
        Me.CheckBoxh130.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh130.TabIndex = 46
        Me.CheckBoxh130.UseVisualStyleBackColor = True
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
        'CheckBoxB9
        '
        Me.CheckBoxB9.AutoSize = True
        Me.CheckBoxB9.Location = New System.Drawing.Point(8, 634)
        Me.CheckBoxB9.Name = "CheckBoxB9"
        Me.CheckBoxB9.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxB9.TabIndex = 122
        Me.CheckBoxB9.UseVisualStyleBackColor = True
        '
        'CheckBoxB7
        '
        Me.CheckBoxB7.AutoSize = True
        Me.CheckBoxB7.Location = New System.Drawing.Point(8, 604)
        Me.CheckBoxB7.Name = "CheckBoxB7"
        Me.CheckBoxB7.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxB7.TabIndex = 121
        Me.CheckBoxB7.UseVisualStyleBackColor = True
        '
        'CheckBoxB5
        '
        Me.CheckBoxB5.AutoSize = True
        Me.CheckBoxB5.Location = New System.Drawing.Point(8, 576)
        Me.CheckBoxB5.Name = "CheckBoxB5"
        Me.CheckBoxB5.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxB5.TabIndex = 120
        Me.CheckBoxB5.UseVisualStyleBackColor = True
        '
        'CheckBoxB3
        '
        Me.CheckBoxB3.AutoSize = True
        Me.CheckBoxB3.Location = New System.Drawing.Point(8, 547)
        Me.CheckBoxB3.Name = "CheckBoxB3"
        Me.CheckBoxB3.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxB3.TabIndex = 119
        Me.CheckBoxB3.UseVisualStyleBackColor = True
        '
        'CheckBoxB1
        '
        Me.CheckBoxB1.AutoSize = True
        Me.CheckBoxB1.Location = New System.Drawing.Point(8, 519)
        Me.CheckBoxB1.Name = "CheckBoxB1"
        Me.CheckBoxB1.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxB1.TabIndex = 118
        Me.CheckBoxB1.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("MV Boli", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(698, 515)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(156, 39)
        Me.Label1.TabIndex = 116
        Me.Label1.Text = "2º Planta"
        '
        'Panel2izqlat
        '
        Me.Panel2izqlat.Controls.Add(Me.Buttonh207)
        Me.Panel2izqlat.Controls.Add(Me.Buttonh208)
        Me.Panel2izqlat.Controls.Add(Me.Buttonh209)
        Me.Panel2izqlat.Location = New System.Drawing.Point(30, 392)
        Me.Panel2izqlat.Name = "Panel2izqlat"
        Me.Panel2izqlat.Size = New System.Drawing.Size(40, 89)
        Me.Panel2izqlat.TabIndex = 23
        '
        'Buttonh207
        '
        Me.Buttonh207.BackColor = System.Drawing.Color.LightGray
        Me.Buttonh207.Dock = System.Windows.Forms.DockStyle.Top
        Me.Buttonh207.FlatAppearance.BorderSize = 0
        Me.Buttonh207.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Buttonh207.Location = New System.Drawing.Point(0, 58)
        Me.Buttonh207.Name = "Buttonh207"
        Me.Buttonh207.Size = New System.Drawing.Size(40, 29)
        Me.Buttonh207.TabIndex = 24
        Me.Buttonh207.Text = "207"
        Me.Buttonh207.UseVisualStyleBackColor = False
        '
        'Buttonh208
        '
        Me.Buttonh208.Dock = System.Windows.Forms.DockStyle.Top
        Me.Buttonh208.FlatAppearance.BorderSize = 0
        Me.Buttonh208.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Buttonh208.Location = New System.Drawing.Point(0, 29)
        Me.Buttonh208.Name = "Buttonh208"
        Me.Buttonh208.Size = New System.Drawing.Size(40, 29)
        Me.Buttonh208.TabIndex = 22
        Me.Buttonh208.Text = "208"
        Me.Buttonh208.UseVisualStyleBackColor = True
        '
        'Buttonh209
        '
        Me.Buttonh209.Dock = System.Windows.Forms.DockStyle.Top
        Me.Buttonh209.FlatAppearance.BorderSize = 0
        Me.Buttonh209.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Buttonh209.Location = New System.Drawing.Point(0, 0)
        Me.Buttonh209.Name = "Buttonh209"
        Me.Buttonh209.Size = New System.Drawing.Size(40, 29)
        Me.Buttonh209.TabIndex = 23
        Me.Buttonh209.Text = "209"
        Me.Buttonh209.UseVisualStyleBackColor = True
        '
        'CheckBoxh251
        '
        Me.CheckBoxh251.AutoSize = True
        Me.CheckBoxh251.Location = New System.Drawing.Point(926, 371)
        Me.CheckBoxh251.Name = "CheckBoxh251"
        Me.CheckBoxh251.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh251.TabIndex = 115
        Me.CheckBoxh251.UseVisualStyleBackColor = True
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
        Me.Panel2arriba1.Controls.Add(Me.Buttonh225)
        Me.Panel2arriba1.Controls.Add(Me.Buttonh223)
        Me.Panel2arriba1.Controls.Add(Me.Buttonh221)
        Me.Panel2arriba1.Controls.Add(Me.Buttonh219)
        Me.Panel2arriba1.Controls.Add(Me.Buttonbaño5)
        Me.Panel2arriba1.Controls.Add(Me.Buttonh217)
        Me.Panel2arriba1.Controls.Add(Me.Buttonh215)
        Me.Panel2arriba1.Controls.Add(Me.Buttonh213)
        Me.Panel2arriba1.Location = New System.Drawing.Point(115, 392)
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
        'Buttonh225
        '
        Me.Buttonh225.BackColor = System.Drawing.Color.LightGray
        Me.Buttonh225.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh225.FlatAppearance.BorderSize = 0
        Me.Buttonh225.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Buttonh225.Location = New System.Drawing.Point(258, 0)
        Me.Buttonh225.Name = "Buttonh225"
        Me.Buttonh225.Size = New System.Drawing.Size(40, 31)
        Me.Buttonh225.TabIndex = 131
        Me.Buttonh225.Text = "225"
        Me.Buttonh225.UseVisualStyleBackColor = False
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
        'CheckBoxh261
        '
        Me.CheckBoxh261.AutoSize = True
        Me.CheckBoxh261.Location = New System.Drawing.Point(806, 643)
        Me.CheckBoxh261.Name = "CheckBoxh261"
        Me.CheckBoxh261.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh261.TabIndex = 112
        Me.CheckBoxh261.UseVisualStyleBackColor = True
        '
        'CheckBoxh260
        '
        Me.CheckBoxh260.AutoSize = True
        Me.CheckBoxh260.Location = New System.Drawing.Point(767, 643)
        Me.CheckBoxh260.Name = "CheckBoxh260"
        Me.CheckBoxh260.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh260.TabIndex = 111
        Me.CheckBoxh260.UseVisualStyleBackColor = True
        '
        'CheckBoxh259
        '
        Me.CheckBoxh259.AutoSize = True
        Me.CheckBoxh259.Location = New System.Drawing.Point(729, 643)
        Me.CheckBoxh259.Name = "CheckBoxh259"
        Me.CheckBoxh259.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh259.TabIndex = 110
        Me.CheckBoxh259.UseVisualStyleBackColor = True
        '
        'Panel2iqzabaj
        '
        Me.Panel2iqzabaj.Controls.Add(Me.Buttonh206)
        Me.Panel2iqzabaj.Controls.Add(Me.Buttonh205)
        Me.Panel2iqzabaj.Controls.Add(Me.Buttonh204)
        Me.Panel2iqzabaj.Controls.Add(Me.Buttonh203)
        Me.Panel2iqzabaj.Controls.Add(Me.Buttonh202)
        Me.Panel2iqzabaj.Controls.Add(Me.Buttonh201)
        Me.Panel2iqzabaj.Location = New System.Drawing.Point(157, 607)
        Me.Panel2iqzabaj.Name = "Panel2iqzabaj"
        Me.Panel2iqzabaj.Size = New System.Drawing.Size(239, 29)
        Me.Panel2iqzabaj.TabIndex = 25
        '
        'Buttonh206
        '
        Me.Buttonh206.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Buttonh206.FlatAppearance.BorderSize = 0
        Me.Buttonh206.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Buttonh206.Location = New System.Drawing.Point(199, 0)
        Me.Buttonh206.Name = "Buttonh206"
        Me.Buttonh206.Size = New System.Drawing.Size(40, 29)
        Me.Buttonh206.TabIndex = 22
        Me.Buttonh206.Text = "206"
        Me.Buttonh206.UseVisualStyleBackColor = True
        '
        'Buttonh205
        '
        Me.Buttonh205.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh205.FlatAppearance.BorderSize = 0
        Me.Buttonh205.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Buttonh205.Location = New System.Drawing.Point(160, 0)
        Me.Buttonh205.Name = "Buttonh205"
        Me.Buttonh205.Size = New System.Drawing.Size(39, 29)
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
    End Sub
End Class
