Partial Class Panta1Habitaciones
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        '
        'Buttonh105
        '
        Me.Buttonh105.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh105.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Buttonh105.Location = New System.Drawing.Point(80, 0)
        Me.Buttonh105.Name = "Buttonh105"
        Me.Buttonh105.Size = New System.Drawing.Size(40, 29)
        Me.Buttonh105.TabIndex = 20
        Me.Buttonh105.Text = "105"
        Me.Buttonh105.UseVisualStyleBackColor = True
        '
        'Buttonh103
        '
        Me.Buttonh103.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh103.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Buttonh103.Location = New System.Drawing.Point(40, 0)
        Me.Buttonh103.Name = "Buttonh103"
        Me.Buttonh103.Size = New System.Drawing.Size(40, 29)
        Me.Buttonh103.TabIndex = 19
        Me.Buttonh103.Text = "103"
        Me.Buttonh103.UseVisualStyleBackColor = True
        '
        'Buttonh101
        '
        Me.Buttonh101.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh101.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Buttonh101.Location = New System.Drawing.Point(0, 0)
        Me.Buttonh101.Name = "Buttonh101"
        Me.Buttonh101.Size = New System.Drawing.Size(40, 29)
        Me.Buttonh101.TabIndex = 18
        Me.Buttonh101.Text = "101"
        Me.Buttonh101.UseVisualStyleBackColor = True
        '
        'CheckBoxh162
        '
        Me.CheckBoxh162.AutoSize = True
        Me.CheckBoxh162.Location = New System.Drawing.Point(1242, 366)
        Me.CheckBoxh162.Name = "CheckBoxh162"
        Me.CheckBoxh162.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh162.TabIndex = 110
        Me.CheckBoxh162.UseVisualStyleBackColor = True
        Me.CheckBoxh162.Visible = False
        '
        'Panel1iqzabaj2
        '
        Me.Panel1iqzabaj2.Controls.Add(Me.Buttonh108)
        Me.Panel1iqzabaj2.Controls.Add(Me.Buttonh106)
        Me.Panel1iqzabaj2.Controls.Add(Me.Buttonh104)
        Me.Panel1iqzabaj2.Controls.Add(Me.Buttonh102)
        Me.Panel1iqzabaj2.Location = New System.Drawing.Point(19, 331)
        Me.Panel1iqzabaj2.Name = "Panel1iqzabaj2"
        Me.Panel1iqzabaj2.Size = New System.Drawing.Size(163, 29)
        Me.Panel1iqzabaj2.TabIndex = 25
        '
        'Buttonh108
        '
        Me.Buttonh108.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh108.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Buttonh108.Location = New System.Drawing.Point(120, 0)
        Me.Buttonh108.Name = "Buttonh108"
        Me.Buttonh108.Size = New System.Drawing.Size(40, 29)
        Me.Buttonh108.TabIndex = 21
        Me.Buttonh108.Text = "108"
        Me.Buttonh108.UseVisualStyleBackColor = True
        '
        'Buttonh106
        '
        Me.Buttonh106.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh106.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Buttonh106.Location = New System.Drawing.Point(80, 0)
        Me.Buttonh106.Name = "Buttonh106"
        Me.Buttonh106.Size = New System.Drawing.Size(40, 29)
        Me.Buttonh106.TabIndex = 20
        Me.Buttonh106.Text = "106"
        Me.Buttonh106.UseVisualStyleBackColor = True
        '
        'Buttonh104
        '
        Me.Buttonh104.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh104.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Buttonh104.Location = New System.Drawing.Point(40, 0)
        Me.Buttonh104.Name = "Buttonh104"
        Me.Buttonh104.Size = New System.Drawing.Size(40, 29)
        Me.Buttonh104.TabIndex = 19
        Me.Buttonh104.Text = "104"
        Me.Buttonh104.UseVisualStyleBackColor = True
        '
        'Buttonh102
        '
        Me.Buttonh102.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh102.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Buttonh102.Location = New System.Drawing.Point(0, 0)
        Me.Buttonh102.Name = "Buttonh102"
        Me.Buttonh102.Size = New System.Drawing.Size(40, 29)
        Me.Buttonh102.TabIndex = 18
        Me.Buttonh102.Text = "102"
        Me.Buttonh102.UseVisualStyleBackColor = True
        '
        'CheckBoxh160
        '
        Me.CheckBoxh160.AutoSize = True
        Me.CheckBoxh160.Location = New System.Drawing.Point(1204, 366)
        Me.CheckBoxh160.Name = "CheckBoxh160"
        Me.CheckBoxh160.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh160.TabIndex = 109
        Me.CheckBoxh160.UseVisualStyleBackColor = True
        Me.CheckBoxh160.Visible = False
        '
        'CheckBoxh116
        '
        Me.CheckBoxh116.AutoSize = True
        Me.CheckBoxh116.Location = New System.Drawing.Point(212, 115)
        Me.CheckBoxh116.Name = "CheckBoxh116"
        Me.CheckBoxh116.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh116.TabIndex = 27
        Me.CheckBoxh116.UseVisualStyleBackColor = True
        Me.CheckBoxh116.Visible = False
        '
        'CheckBoxh158
        '
        Me.CheckBoxh158.AutoSize = True
        Me.CheckBoxh158.Location = New System.Drawing.Point(1160, 366)
        Me.CheckBoxh158.Name = "CheckBoxh158"
        Me.CheckBoxh158.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh158.TabIndex = 108
        Me.CheckBoxh158.UseVisualStyleBackColor = True
        Me.CheckBoxh158.Visible = False
        '
        'CheckBoxh118
        '
        Me.CheckBoxh118.AutoSize = True
        Me.CheckBoxh118.Location = New System.Drawing.Point(247, 117)
        Me.CheckBoxh118.Name = "CheckBoxh118"
        Me.CheckBoxh118.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh118.TabIndex = 28
        Me.CheckBoxh118.UseVisualStyleBackColor = True
        Me.CheckBoxh118.Visible = False
        '
        'CheckBoxh156
        '
        Me.CheckBoxh156.AutoSize = True
        Me.CheckBoxh156.Location = New System.Drawing.Point(1119, 366)
        Me.CheckBoxh156.Name = "CheckBoxh156"
        Me.CheckBoxh156.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh156.TabIndex = 107
        Me.CheckBoxh156.UseVisualStyleBackColor = True
        Me.CheckBoxh156.Visible = False
        '
        'CheckBoxh120
        '
        Me.CheckBoxh120.AutoSize = True
        Me.CheckBoxh120.Location = New System.Drawing.Point(287, 115)
        Me.CheckBoxh120.Name = "CheckBoxh120"
        Me.CheckBoxh120.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh120.TabIndex = 29
        Me.CheckBoxh120.UseVisualStyleBackColor = True
        Me.CheckBoxh120.Visible = False
        '
        'CheckBoxh165
        '
        Me.CheckBoxh165.AutoSize = True
        Me.CheckBoxh165.Location = New System.Drawing.Point(1279, 262)
        Me.CheckBoxh165.Name = "CheckBoxh165"
        Me.CheckBoxh165.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh165.TabIndex = 106
        Me.CheckBoxh165.UseVisualStyleBackColor = True
        Me.CheckBoxh165.Visible = False
        '
        'Panel1dchlat
        '
        Me.Panel1dchlat.Controls.Add(Me.Buttonh155)
        Me.Panel1dchlat.Controls.Add(Me.Buttonh154)
        Me.Panel1dchlat.Controls.Add(Me.Buttonh153)
        Me.Panel1dchlat.Controls.Add(Me.Buttonh152)
        Me.Panel1dchlat.Controls.Add(Me.Buttons1)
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
        'Buttons1
        '
        Me.Buttons1.BackColor = System.Drawing.Color.DarkGray
        Me.Buttons1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Buttons1.Location = New System.Drawing.Point(0, 60)
        Me.Buttons1.Name = "Buttons1"
        Me.Buttons1.Size = New System.Drawing.Size(40, 58)
        Me.Buttons1.TabIndex = 24
        Me.Buttons1.Text = "S1"
        Me.Buttons1.UseVisualStyleBackColor = False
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
        'Panel22
        '
        Me.Panel22.Controls.Add(Me.Buttons3)
        Me.Panel22.Location = New System.Drawing.Point(200, 298)
        Me.Panel22.Name = "Panel22"
        Me.Panel22.Size = New System.Drawing.Size(49, 45)
        Me.Panel22.TabIndex = 34
        '
        'Buttons3
        '
        Me.Buttons3.BackColor = System.Drawing.Color.DarkGray
        Me.Buttons3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Buttons3.Location = New System.Drawing.Point(0, 0)
        Me.Buttons3.Name = "Buttons3"
        Me.Buttons3.Size = New System.Drawing.Size(49, 45)
        Me.Buttons3.TabIndex = 19
        Me.Buttons3.Text = "S3"
        Me.Buttons3.UseVisualStyleBackColor = False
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
        'Panel23
        '
        Me.Panel23.Controls.Add(Me.Buttons2)
        Me.Panel23.Location = New System.Drawing.Point(1050, 298)
        Me.Panel23.Name = "Panel23"
        Me.Panel23.Size = New System.Drawing.Size(49, 45)
        Me.Panel23.TabIndex = 35
        '
        'Buttons2
        '
        Me.Buttons2.BackColor = System.Drawing.Color.DarkGray
        Me.Buttons2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Buttons2.Location = New System.Drawing.Point(0, 0)
        Me.Buttons2.Name = "Buttons2"
        Me.Buttons2.Size = New System.Drawing.Size(49, 45)
        Me.Buttons2.TabIndex = 18
        Me.Buttons2.Text = "S2"
        Me.Buttons2.UseVisualStyleBackColor = False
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
        'Panel8
        '
        Me.Panel8.BackColor = System.Drawing.Color.Red
        Me.Panel8.Location = New System.Drawing.Point(200, 67)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(393, 10)
        Me.Panel8.TabIndex = 21
        '
        'Panel9
        '
        Me.Panel9.BackColor = System.Drawing.Color.Red
        Me.Panel9.Location = New System.Drawing.Point(601, 67)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(423, 10)
        Me.Panel9.TabIndex = 22
        '
        'Panel13
        '
        Me.Panel13.BackColor = System.Drawing.Color.Red
        Me.Panel13.Location = New System.Drawing.Point(180, 35)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(10, 56)
        Me.Panel13.TabIndex = 22
        '
        'Panel15
        '
        Me.Panel15.BackColor = System.Drawing.Color.Red
        Me.Panel15.Location = New System.Drawing.Point(1030, 34)
        Me.Panel15.Name = "Panel15"
        Me.Panel15.Size = New System.Drawing.Size(10, 116)
        Me.Panel15.TabIndex = 35
        '
        'Panel14
        '
        Me.Panel14.BackColor = System.Drawing.Color.Red
        Me.Panel14.Location = New System.Drawing.Point(180, 93)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(10, 147)
        Me.Panel14.TabIndex = 23
        '
        'Panel19
        '
        Me.Panel19.BackColor = System.Drawing.Color.Red
        Me.Panel19.Location = New System.Drawing.Point(1030, 151)
        Me.Panel19.Name = "Panel19"
        Me.Panel19.Size = New System.Drawing.Size(10, 117)
        Me.Panel19.TabIndex = 36
        '
        'Panel20
        '
        Me.Panel20.BackColor = System.Drawing.Color.Red
        Me.Panel20.Location = New System.Drawing.Point(28, 315)
        Me.Panel20.Name = "Panel20"
        Me.Panel20.Size = New System.Drawing.Size(148, 10)
        Me.Panel20.TabIndex = 33
        '
        'Panel21
        '
        Me.Panel21.BackColor = System.Drawing.Color.Red
        Me.Panel21.Location = New System.Drawing.Point(1119, 314)
        Me.Panel21.Name = "Panel21"
        Me.Panel21.Size = New System.Drawing.Size(219, 10)
        Me.Panel21.TabIndex = 40
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Noto Sans", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(1186, 151)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(66, 17)
        Me.Label14.TabIndex = 121
        Me.Label14.Text = "Estado 7"
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Button5.Location = New System.Drawing.Point(1148, 150)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(32, 20)
        Me.Button5.TabIndex = 120
        Me.Button5.Text = "00"
        Me.Button5.UseVisualStyleBackColor = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Noto Sans", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(1186, 125)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(66, 17)
        Me.Label10.TabIndex = 121
        Me.Label10.Text = "Estado 6"
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.Pink
        Me.Button4.Location = New System.Drawing.Point(1148, 124)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(32, 20)
        Me.Button4.TabIndex = 120
        Me.Button4.Text = "00"
        Me.Button4.UseVisualStyleBackColor = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Noto Sans", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(1186, 99)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(66, 17)
        Me.Label8.TabIndex = 121
        Me.Label8.Text = "Bloqueada"
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.Orange
        Me.Button3.Location = New System.Drawing.Point(1148, 98)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(32, 20)
        Me.Button3.TabIndex = 120
        Me.Button3.Text = "00"
        Me.Button3.UseVisualStyleBackColor = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.LightGray
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.ComboBoxHBQ)
        Me.Panel1.Controls.Add(Me.CheckBoxverpla2)
        Me.Panel1.Controls.Add(Me.CheckBoxverpla1)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.Panel50)
        Me.Panel1.Controls.Add(Me.CheckBox9)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.CheckBox8)
        Me.Panel1.Controls.Add(Me.CheckBoxhbaño)
        Me.Panel1.Controls.Add(Me.Panel49)
        Me.Panel1.Controls.Add(Me.Panel48)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.ComboBoxHTH)
        Me.Panel1.Controls.Add(Me.Label13)
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Controls.Add(Me.ComboBoxHTC)
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(10, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1416, 232)
        Me.Panel1.TabIndex = 143
    End Sub

End Class
