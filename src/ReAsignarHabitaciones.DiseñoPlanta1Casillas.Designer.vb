Partial Class ReAsignarHabitaciones
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        Me.Buttonh128.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh128.FlatAppearance.BorderSize = 0
        Me.Buttonh128.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Buttonh128.Location = New System.Drawing.Point(259, 0)
        Me.Buttonh128.Name = "Buttonh128"
        Me.Buttonh128.Size = New System.Drawing.Size(40, 31)
        Me.Buttonh128.TabIndex = 29
        Me.Buttonh128.Text = "128"
        Me.Buttonh128.UseVisualStyleBackColor = False
        '
        'Buttonh126
        '
        Me.Buttonh126.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh126.FlatAppearance.BorderSize = 0
        Me.Buttonh126.FlatStyle = System.Windows.Forms.FlatStyle.Popup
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
        Me.Buttonbaño1.BackColor = System.Drawing.Color.Yellow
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
        'CheckBoxhs2
        '
        Me.CheckBoxhs2.AutoSize = True
        Me.CheckBoxhs2.Location = New System.Drawing.Point(1068, 348)
        Me.CheckBoxhs2.Name = "CheckBoxhs2"
        Me.CheckBoxhs2.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxhs2.TabIndex = 113
        Me.CheckBoxhs2.UseVisualStyleBackColor = True
        Me.CheckBoxhs2.Visible = False
        '
        'Panel8
        '
        Me.Panel8.BackColor = System.Drawing.Color.Red
        Me.Panel8.Location = New System.Drawing.Point(200, 67)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(393, 10)
        Me.Panel8.TabIndex = 21
        '
        'CheckBoxh166
        '
        Me.CheckBoxh166.AutoSize = True
        Me.CheckBoxh166.Location = New System.Drawing.Point(1323, 366)
        Me.CheckBoxh166.Name = "CheckBoxh166"
        Me.CheckBoxh166.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh166.TabIndex = 112
        Me.CheckBoxh166.UseVisualStyleBackColor = True
        '
        'Panel9
        '
        Me.Panel9.BackColor = System.Drawing.Color.Red
        Me.Panel9.Location = New System.Drawing.Point(601, 67)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(423, 10)
        Me.Panel9.TabIndex = 22
        '
        'CheckBoxh164
        '
        Me.CheckBoxh164.AutoSize = True
        Me.CheckBoxh164.Location = New System.Drawing.Point(1279, 366)
        Me.CheckBoxh164.Name = "CheckBoxh164"
        Me.CheckBoxh164.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh164.TabIndex = 111
        Me.CheckBoxh164.UseVisualStyleBackColor = True
        '
        'Panel1iqzabaj
        '
        Me.Panel1iqzabaj.Controls.Add(Me.Buttonh107)
        Me.Panel1iqzabaj.Controls.Add(Me.Buttonh105)
        Me.Panel1iqzabaj.Controls.Add(Me.Buttonh103)
        Me.Panel1iqzabaj.Controls.Add(Me.Buttonh101)
        Me.Panel1iqzabaj.Location = New System.Drawing.Point(19, 279)
        Me.Panel1iqzabaj.Name = "Panel1iqzabaj"
        Me.Panel1iqzabaj.Size = New System.Drawing.Size(163, 29)
        Me.Panel1iqzabaj.TabIndex = 24
        '
        'Buttonh107
        '
        Me.Buttonh107.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh107.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Buttonh107.Location = New System.Drawing.Point(120, 0)
        Me.Buttonh107.Name = "Buttonh107"
        Me.Buttonh107.Size = New System.Drawing.Size(40, 29)
        Me.Buttonh107.TabIndex = 21
        Me.Buttonh107.Text = "107"
        Me.Buttonh107.UseVisualStyleBackColor = True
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
        '
        'CheckBoxh116
        '
        Me.CheckBoxh116.AutoSize = True
        Me.CheckBoxh116.Location = New System.Drawing.Point(212, 115)
        Me.CheckBoxh116.Name = "CheckBoxh116"
        Me.CheckBoxh116.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh116.TabIndex = 27
        Me.CheckBoxh116.UseVisualStyleBackColor = True
        '
        'CheckBoxh158
        '
        Me.CheckBoxh158.AutoSize = True
        Me.CheckBoxh158.Location = New System.Drawing.Point(1160, 366)
        Me.CheckBoxh158.Name = "CheckBoxh158"
        Me.CheckBoxh158.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh158.TabIndex = 108
        Me.CheckBoxh158.UseVisualStyleBackColor = True
        '
        'CheckBoxh118
        '
        Me.CheckBoxh118.AutoSize = True
        Me.CheckBoxh118.Location = New System.Drawing.Point(247, 117)
        Me.CheckBoxh118.Name = "CheckBoxh118"
        Me.CheckBoxh118.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh118.TabIndex = 28
        Me.CheckBoxh118.UseVisualStyleBackColor = True
        '
        'CheckBoxh156
        '
        Me.CheckBoxh156.AutoSize = True
        Me.CheckBoxh156.Location = New System.Drawing.Point(1119, 366)
        Me.CheckBoxh156.Name = "CheckBoxh156"
        Me.CheckBoxh156.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh156.TabIndex = 107
        Me.CheckBoxh156.UseVisualStyleBackColor = True
        '
        'CheckBoxh120
        '
        Me.CheckBoxh120.AutoSize = True
        Me.CheckBoxh120.Location = New System.Drawing.Point(287, 115)
        Me.CheckBoxh120.Name = "CheckBoxh120"
        Me.CheckBoxh120.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh120.TabIndex = 29
        Me.CheckBoxh120.UseVisualStyleBackColor = True
        '
        'CheckBoxh165
        '
        Me.CheckBoxh165.AutoSize = True
        Me.CheckBoxh165.Location = New System.Drawing.Point(1279, 262)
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
        '
        'Panel13
        '
        Me.Panel13.BackColor = System.Drawing.Color.Red
        Me.Panel13.Location = New System.Drawing.Point(180, 35)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(10, 56)
        Me.Panel13.TabIndex = 22
        '
        'CheckBoxh157
        '
        Me.CheckBoxh157.AutoSize = True
        Me.CheckBoxh157.Location = New System.Drawing.Point(1124, 262)
        Me.CheckBoxh157.Name = "CheckBoxh157"
        Me.CheckBoxh157.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh157.TabIndex = 102
        Me.CheckBoxh157.UseVisualStyleBackColor = True
        '
        'Panel15
        '
        Me.Panel15.BackColor = System.Drawing.Color.Red
        Me.Panel15.Location = New System.Drawing.Point(1030, 34)
        Me.Panel15.Name = "Panel15"
        Me.Panel15.Size = New System.Drawing.Size(10, 116)
        Me.Panel15.TabIndex = 35
        '
        'CheckBoxh155
        '
        Me.CheckBoxh155.AutoSize = True
        Me.CheckBoxh155.Location = New System.Drawing.Point(1101, 249)
        Me.CheckBoxh155.Name = "CheckBoxh155"
        Me.CheckBoxh155.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh155.TabIndex = 101
        Me.CheckBoxh155.UseVisualStyleBackColor = True
        '
        'Panel14
        '
        Me.Panel14.BackColor = System.Drawing.Color.Red
        Me.Panel14.Location = New System.Drawing.Point(180, 93)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(10, 147)
        Me.Panel14.TabIndex = 23
        '
        'CheckBoxh154
        '
        Me.CheckBoxh154.AutoSize = True
        Me.CheckBoxh154.Location = New System.Drawing.Point(1101, 219)
        Me.CheckBoxh154.Name = "CheckBoxh154"
        Me.CheckBoxh154.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh154.TabIndex = 100
        Me.CheckBoxh154.UseVisualStyleBackColor = True
        '
        'Panel19
        '
        Me.Panel19.BackColor = System.Drawing.Color.Red
        Me.Panel19.Location = New System.Drawing.Point(1030, 151)
        Me.Panel19.Name = "Panel19"
        Me.Panel19.Size = New System.Drawing.Size(10, 117)
        Me.Panel19.TabIndex = 36
        '
        'CheckBoxh153
        '
        Me.CheckBoxh153.AutoSize = True
        Me.CheckBoxh153.Location = New System.Drawing.Point(1101, 190)
        Me.CheckBoxh153.Name = "CheckBoxh153"
        Me.CheckBoxh153.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh153.TabIndex = 99
        Me.CheckBoxh153.UseVisualStyleBackColor = True
        '
        'Panel20
        '
        Me.Panel20.BackColor = System.Drawing.Color.Red
        Me.Panel20.Location = New System.Drawing.Point(28, 315)
        Me.Panel20.Name = "Panel20"
        Me.Panel20.Size = New System.Drawing.Size(148, 10)
        Me.Panel20.TabIndex = 33
        '
        'CheckBoxh152
        '
        Me.CheckBoxh152.AutoSize = True
        Me.CheckBoxh152.Location = New System.Drawing.Point(1101, 161)
        Me.CheckBoxh152.Name = "CheckBoxh152"
        Me.CheckBoxh152.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh152.TabIndex = 98
        Me.CheckBoxh152.UseVisualStyleBackColor = True
        '
        'Panel21
        '
        Me.Panel21.BackColor = System.Drawing.Color.Red
        Me.Panel21.Location = New System.Drawing.Point(1119, 314)
        Me.Panel21.Name = "Panel21"
        Me.Panel21.Size = New System.Drawing.Size(219, 10)
        Me.Panel21.TabIndex = 40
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
        'CheckBoxh151
        '
        Me.CheckBoxh151.AutoSize = True
        Me.CheckBoxh151.Location = New System.Drawing.Point(1101, 74)
        Me.CheckBoxh151.Name = "CheckBoxh151"
        Me.CheckBoxh151.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh151.TabIndex = 96
        Me.CheckBoxh151.UseVisualStyleBackColor = True
        '
        'CheckBoxh122
        '
        Me.CheckBoxh122.AutoSize = True
        Me.CheckBoxh122.Location = New System.Drawing.Point(319, 115)
        Me.CheckBoxh122.Name = "CheckBoxh122"
        Me.CheckBoxh122.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh122.TabIndex = 42
        Me.CheckBoxh122.UseVisualStyleBackColor = True
        '
        'CheckBoxh150
        '
        Me.CheckBoxh150.AutoSize = True
        Me.CheckBoxh150.Location = New System.Drawing.Point(1101, 46)
        Me.CheckBoxh150.Name = "CheckBoxh150"
        Me.CheckBoxh150.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh150.TabIndex = 95
        Me.CheckBoxh150.UseVisualStyleBackColor = True
        '
        'CheckBoxh124
        '
        Me.CheckBoxh124.AutoSize = True
        Me.CheckBoxh124.Location = New System.Drawing.Point(388, 115)
        Me.CheckBoxh124.Name = "CheckBoxh124"
        Me.CheckBoxh124.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh124.TabIndex = 43
        Me.CheckBoxh124.UseVisualStyleBackColor = True
        '
        'CheckBoxh109
        '
        Me.CheckBoxh109.AutoSize = True
        Me.CheckBoxh109.Location = New System.Drawing.Point(112, 217)
        Me.CheckBoxh109.Name = "CheckBoxh109"
        Me.CheckBoxh109.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh109.TabIndex = 94
        Me.CheckBoxh109.UseVisualStyleBackColor = True
        '
        'CheckBoxh126
        '
        Me.CheckBoxh126.AutoSize = True
        Me.CheckBoxh126.Location = New System.Drawing.Point(427, 117)
        Me.CheckBoxh126.Name = "CheckBoxh126"
        Me.CheckBoxh126.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh126.TabIndex = 44
        Me.CheckBoxh126.UseVisualStyleBackColor = True
        '
        'CheckBoxh110
        '
        Me.CheckBoxh110.AutoSize = True
        Me.CheckBoxh110.Location = New System.Drawing.Point(112, 187)
        Me.CheckBoxh110.Name = "CheckBoxh110"
        Me.CheckBoxh110.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh110.TabIndex = 93
        Me.CheckBoxh110.UseVisualStyleBackColor = True
        '
        'CheckBoxh128
        '
        Me.CheckBoxh128.AutoSize = True
        Me.CheckBoxh128.Location = New System.Drawing.Point(467, 115)
        Me.CheckBoxh128.Name = "CheckBoxh128"
        Me.CheckBoxh128.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh128.TabIndex = 45
        Me.CheckBoxh128.UseVisualStyleBackColor = True
        '
        'CheckBoxh111
        '
        Me.CheckBoxh111.AutoSize = True
        Me.CheckBoxh111.Location = New System.Drawing.Point(112, 159)
        Me.CheckBoxh111.Name = "CheckBoxh111"
        Me.CheckBoxh111.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh111.TabIndex = 92
        Me.CheckBoxh111.UseVisualStyleBackColor = True
        '
        'CheckBoxh130
        '
        Me.CheckBoxh130.AutoSize = True
        Me.CheckBoxh130.Location = New System.Drawing.Point(513, 115)
        Me.CheckBoxh130.Name = "CheckBoxh130"
        Me.CheckBoxh130.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh130.TabIndex = 46
        Me.CheckBoxh130.UseVisualStyleBackColor = True
        '
        'CheckBoxh112
        '
        Me.CheckBoxh112.AutoSize = True
        Me.CheckBoxh112.Location = New System.Drawing.Point(112, 129)
        Me.CheckBoxh112.Name = "CheckBoxh112"
        Me.CheckBoxh112.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh112.TabIndex = 91
        Me.CheckBoxh112.UseVisualStyleBackColor = True
        '
        'CheckBoxh132
        '
        Me.CheckBoxh132.AutoSize = True
        Me.CheckBoxh132.Location = New System.Drawing.Point(550, 115)
        Me.CheckBoxh132.Name = "CheckBoxh132"
        Me.CheckBoxh132.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh132.TabIndex = 47
        Me.CheckBoxh132.UseVisualStyleBackColor = True
        '
        'CheckBoxh113
        '
        Me.CheckBoxh113.AutoSize = True
        Me.CheckBoxh113.Location = New System.Drawing.Point(112, 101)
        Me.CheckBoxh113.Name = "CheckBoxh113"
        Me.CheckBoxh113.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh113.TabIndex = 90
        Me.CheckBoxh113.UseVisualStyleBackColor = True
        '
        'CheckBoxh133
        '
        Me.CheckBoxh133.AutoSize = True
        Me.CheckBoxh133.Location = New System.Drawing.Point(653, 115)
        Me.CheckBoxh133.Name = "CheckBoxh133"
        Me.CheckBoxh133.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh133.TabIndex = 48
        Me.CheckBoxh133.UseVisualStyleBackColor = True
        '
        'CheckBoxh114
        '
        Me.CheckBoxh114.AutoSize = True
        Me.CheckBoxh114.Location = New System.Drawing.Point(112, 72)
        Me.CheckBoxh114.Name = "CheckBoxh114"
        Me.CheckBoxh114.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh114.TabIndex = 89
        Me.CheckBoxh114.UseVisualStyleBackColor = True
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
        '
        'CheckBoxh134
        '
        Me.CheckBoxh134.AutoSize = True
        Me.CheckBoxh134.Location = New System.Drawing.Point(696, 115)
        Me.CheckBoxh134.Name = "CheckBoxh134"
        Me.CheckBoxh134.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh134.TabIndex = 50
        Me.CheckBoxh134.UseVisualStyleBackColor = True
        '
        'CheckBoxh107
        '
        Me.CheckBoxh107.AutoSize = True
        Me.CheckBoxh107.Location = New System.Drawing.Point(146, 259)
        Me.CheckBoxh107.Name = "CheckBoxh107"
        Me.CheckBoxh107.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh107.TabIndex = 87
        Me.CheckBoxh107.UseVisualStyleBackColor = True
        '
        'CheckBoxh136
        '
        Me.CheckBoxh136.AutoSize = True
        Me.CheckBoxh136.Location = New System.Drawing.Point(734, 115)
        Me.CheckBoxh136.Name = "CheckBoxh136"
        Me.CheckBoxh136.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh136.TabIndex = 51
        Me.CheckBoxh136.UseVisualStyleBackColor = True
        '
        'CheckBoxh105
        '
        Me.CheckBoxh105.AutoSize = True
        Me.CheckBoxh105.Location = New System.Drawing.Point(112, 259)
        Me.CheckBoxh105.Name = "CheckBoxh105"
        Me.CheckBoxh105.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh105.TabIndex = 86
        Me.CheckBoxh105.UseVisualStyleBackColor = True
        '
        'CheckBoxh138
        '
        Me.CheckBoxh138.AutoSize = True
        Me.CheckBoxh138.Location = New System.Drawing.Point(771, 115)
        Me.CheckBoxh138.Name = "CheckBoxh138"
        Me.CheckBoxh138.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh138.TabIndex = 52
        Me.CheckBoxh138.UseVisualStyleBackColor = True
        '
        'CheckBoxh103
        '
        Me.CheckBoxh103.AutoSize = True
        Me.CheckBoxh103.Location = New System.Drawing.Point(74, 259)
        Me.CheckBoxh103.Name = "CheckBoxh103"
        Me.CheckBoxh103.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh103.TabIndex = 85
        Me.CheckBoxh103.UseVisualStyleBackColor = True
        '
        'CheckBoxh140
        '
        Me.CheckBoxh140.AutoSize = True
        Me.CheckBoxh140.Location = New System.Drawing.Point(814, 115)
        Me.CheckBoxh140.Name = "CheckBoxh140"
        Me.CheckBoxh140.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh140.TabIndex = 53
        Me.CheckBoxh140.UseVisualStyleBackColor = True
        '
        'CheckBoxh101
        '
        Me.CheckBoxh101.AutoSize = True
        Me.CheckBoxh101.Location = New System.Drawing.Point(37, 259)
        Me.CheckBoxh101.Name = "CheckBoxh101"
        Me.CheckBoxh101.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh101.TabIndex = 84
        Me.CheckBoxh101.UseVisualStyleBackColor = True
        '
        'CheckBoxh142
        '
        Me.CheckBoxh142.AutoSize = True
        Me.CheckBoxh142.Location = New System.Drawing.Point(872, 115)
        Me.CheckBoxh142.Name = "CheckBoxh142"
        Me.CheckBoxh142.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh142.TabIndex = 54
        Me.CheckBoxh142.UseVisualStyleBackColor = True
        '
        'CheckBoxh144
        '
        Me.CheckBoxh144.AutoSize = True
        Me.CheckBoxh144.Location = New System.Drawing.Point(912, 115)
        Me.CheckBoxh144.Name = "CheckBoxh144"
        Me.CheckBoxh144.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh144.TabIndex = 55
        Me.CheckBoxh144.UseVisualStyleBackColor = True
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
        '
        'CheckBoxh108
        '
        Me.CheckBoxh108.AutoSize = True
        Me.CheckBoxh108.Location = New System.Drawing.Point(146, 366)
        Me.CheckBoxh108.Name = "CheckBoxh108"
        Me.CheckBoxh108.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh108.TabIndex = 81
        Me.CheckBoxh108.UseVisualStyleBackColor = True
        '
        'CheckBoxh148
        '
        Me.CheckBoxh148.AutoSize = True
        Me.CheckBoxh148.Location = New System.Drawing.Point(995, 115)
        Me.CheckBoxh148.Name = "CheckBoxh148"
        Me.CheckBoxh148.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh148.TabIndex = 57
        Me.CheckBoxh148.UseVisualStyleBackColor = True
        '
        'CheckBoxh106
        '
        Me.CheckBoxh106.AutoSize = True
        Me.CheckBoxh106.Location = New System.Drawing.Point(112, 366)
        Me.CheckBoxh106.Name = "CheckBoxh106"
        Me.CheckBoxh106.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh106.TabIndex = 80
        Me.CheckBoxh106.UseVisualStyleBackColor = True
        '
        'CheckBoxh117
        '
        Me.CheckBoxh117.AutoSize = True
        Me.CheckBoxh117.Location = New System.Drawing.Point(212, 15)
        Me.CheckBoxh117.Name = "CheckBoxh117"
        Me.CheckBoxh117.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh117.TabIndex = 58
        Me.CheckBoxh117.UseVisualStyleBackColor = True
        '
        'CheckBoxh104
        '
        Me.CheckBoxh104.AutoSize = True
        Me.CheckBoxh104.Location = New System.Drawing.Point(74, 366)
        Me.CheckBoxh104.Name = "CheckBoxh104"
        Me.CheckBoxh104.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh104.TabIndex = 79
        Me.CheckBoxh104.UseVisualStyleBackColor = True
        '
        'CheckBoxh119
        '
        Me.CheckBoxh119.AutoSize = True
        Me.CheckBoxh119.Location = New System.Drawing.Point(247, 15)
        Me.CheckBoxh119.Name = "CheckBoxh119"
        Me.CheckBoxh119.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh119.TabIndex = 59
        Me.CheckBoxh119.UseVisualStyleBackColor = True
        '
        'CheckBoxh102
        '
        Me.CheckBoxh102.AutoSize = True
        Me.CheckBoxh102.Location = New System.Drawing.Point(37, 366)
        Me.CheckBoxh102.Name = "CheckBoxh102"
        Me.CheckBoxh102.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh102.TabIndex = 78
        Me.CheckBoxh102.UseVisualStyleBackColor = True
        '
        'CheckBoxh121
        '
        Me.CheckBoxh121.AutoSize = True
        Me.CheckBoxh121.Location = New System.Drawing.Point(287, 15)
        Me.CheckBoxh121.Name = "CheckBoxh121"
        Me.CheckBoxh121.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh121.TabIndex = 60
        Me.CheckBoxh121.UseVisualStyleBackColor = True
        '
        'CheckBoxh123
        '
        Me.CheckBoxh123.AutoSize = True
        Me.CheckBoxh123.Location = New System.Drawing.Point(325, 15)
        Me.CheckBoxh123.Name = "CheckBoxh123"
        Me.CheckBoxh123.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh123.TabIndex = 61
        Me.CheckBoxh123.UseVisualStyleBackColor = True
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
        'CheckBoxh125
        '
        Me.CheckBoxh125.AutoSize = True
        Me.CheckBoxh125.Location = New System.Drawing.Point(388, 15)
        Me.CheckBoxh125.Name = "CheckBoxh125"
        Me.CheckBoxh125.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh125.TabIndex = 62
        Me.CheckBoxh125.UseVisualStyleBackColor = True
        '
        'CheckBoxh149
        '
        Me.CheckBoxh149.AutoSize = True
        Me.CheckBoxh149.Location = New System.Drawing.Point(995, 15)
        Me.CheckBoxh149.Name = "CheckBoxh149"
        Me.CheckBoxh149.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh149.TabIndex = 76
        Me.CheckBoxh149.UseVisualStyleBackColor = True
        '
        'CheckBoxh127
        '
        Me.CheckBoxh127.AutoSize = True
        Me.CheckBoxh127.Location = New System.Drawing.Point(427, 15)
        Me.CheckBoxh127.Name = "CheckBoxh127"
        Me.CheckBoxh127.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh127.TabIndex = 63
        Me.CheckBoxh127.UseVisualStyleBackColor = True
        '
        'CheckBoxh147
        '
        Me.CheckBoxh147.AutoSize = True
        Me.CheckBoxh147.Location = New System.Drawing.Point(952, 14)
        Me.CheckBoxh147.Name = "CheckBoxh147"
        Me.CheckBoxh147.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh147.TabIndex = 75
        Me.CheckBoxh147.UseVisualStyleBackColor = True
        '
        'CheckBoxh129
        '
        Me.CheckBoxh129.AutoSize = True
        Me.CheckBoxh129.Location = New System.Drawing.Point(467, 15)
        Me.CheckBoxh129.Name = "CheckBoxh129"
        Me.CheckBoxh129.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh129.TabIndex = 64
        Me.CheckBoxh129.UseVisualStyleBackColor = True
        '
        'CheckBoxh145
        '
        Me.CheckBoxh145.AutoSize = True
        Me.CheckBoxh145.Location = New System.Drawing.Point(912, 15)
        Me.CheckBoxh145.Name = "CheckBoxh145"
        Me.CheckBoxh145.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh145.TabIndex = 74
        Me.CheckBoxh145.UseVisualStyleBackColor = True
        '
        'CheckBoxh131
        '
        Me.CheckBoxh131.AutoSize = True
        Me.CheckBoxh131.Location = New System.Drawing.Point(509, 15)
        Me.CheckBoxh131.Name = "CheckBoxh131"
        Me.CheckBoxh131.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh131.TabIndex = 65
        Me.CheckBoxh131.UseVisualStyleBackColor = True
        '
        'CheckBoxh143
        '
        Me.CheckBoxh143.AutoSize = True
        Me.CheckBoxh143.Location = New System.Drawing.Point(872, 15)
        Me.CheckBoxh143.Name = "CheckBoxh143"
        Me.CheckBoxh143.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh143.TabIndex = 73
        Me.CheckBoxh143.UseVisualStyleBackColor = True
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
        '
        'CheckBoxh135
        '
        Me.CheckBoxh135.AutoSize = True
        Me.CheckBoxh135.Location = New System.Drawing.Point(696, 15)
        Me.CheckBoxh135.Name = "CheckBoxh135"
        Me.CheckBoxh135.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh135.TabIndex = 69
        Me.CheckBoxh135.UseVisualStyleBackColor = True
        '
        'CheckBoxh139
        '
        Me.CheckBoxh139.AutoSize = True
        Me.CheckBoxh139.Location = New System.Drawing.Point(774, 15)
        Me.CheckBoxh139.Name = "CheckBoxh139"
        Me.CheckBoxh139.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh139.TabIndex = 71
        Me.CheckBoxh139.UseVisualStyleBackColor = True
        '
        'CheckBoxh137
        '
        Me.CheckBoxh137.AutoSize = True
        Me.CheckBoxh137.Location = New System.Drawing.Point(737, 15)
        Me.CheckBoxh137.Name = "CheckBoxh137"
        Me.CheckBoxh137.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh137.TabIndex = 70
        Me.CheckBoxh137.UseVisualStyleBackColor = True
        '
        'PanelPlanta2r
        '
        Me.PanelPlanta2r.BackColor = System.Drawing.Color.LightGray
        Me.PanelPlanta2r.Controls.Add(Me.CheckBoxh216)
        Me.PanelPlanta2r.Controls.Add(Me.Label19)
        Me.PanelPlanta2r.Controls.Add(Me.Buttonleyenda23)
        Me.PanelPlanta2r.Controls.Add(Me.Label20)
        Me.PanelPlanta2r.Controls.Add(Me.Buttonleyenda22)
        Me.PanelPlanta2r.Controls.Add(Me.Label21)
        Me.PanelPlanta2r.Controls.Add(Me.Buttonleyenda21)
        Me.PanelPlanta2r.Controls.Add(Me.CheckBoxh232)
        Me.PanelPlanta2r.Controls.Add(Me.CheckBoxh233)
        Me.PanelPlanta2r.Controls.Add(Me.CheckBoxh229)
        Me.PanelPlanta2r.Controls.Add(Me.Panel2arriba2)
        Me.PanelPlanta2r.Controls.Add(Me.Panel2abajoextradch)
        Me.PanelPlanta2r.Controls.Add(Me.CheckBoxh255)
        Me.PanelPlanta2r.Controls.Add(Me.CheckBoxB20)
        Me.PanelPlanta2r.Controls.Add(Me.CheckBoxB18)
        Me.PanelPlanta2r.Controls.Add(Me.CheckBoxB16)
        Me.PanelPlanta2r.Controls.Add(Me.CheckBoxB14)
        Me.PanelPlanta2r.Controls.Add(Me.CheckBoxB12)
        Me.PanelPlanta2r.Controls.Add(Me.Panelbarco4)
        Me.PanelPlanta2r.Controls.Add(Me.Panelbarco3)
        Me.PanelPlanta2r.Controls.Add(Me.CheckBoxB19)
        Me.PanelPlanta2r.Controls.Add(Me.CheckBoxB17)
        Me.PanelPlanta2r.Controls.Add(Me.CheckBoxB15)
        Me.PanelPlanta2r.Controls.Add(Me.CheckBoxB13)
        Me.PanelPlanta2r.Controls.Add(Me.CheckBoxB11)
        Me.PanelPlanta2r.Controls.Add(Me.Panel34)
        Me.PanelPlanta2r.Controls.Add(Me.Panel2abajoextraiqz)
        Me.PanelPlanta2r.Controls.Add(Me.CheckBoxh206)
        Me.PanelPlanta2r.Controls.Add(Me.CheckBoxB10)
        Me.PanelPlanta2r.Controls.Add(Me.CheckBoxB8)
        Me.PanelPlanta2r.Controls.Add(Me.CheckBoxB6)
        Me.PanelPlanta2r.Controls.Add(Me.CheckBoxB4)
        Me.PanelPlanta2r.Controls.Add(Me.CheckBoxB2)
        Me.PanelPlanta2r.Controls.Add(Me.Panelbarco2)
        Me.PanelPlanta2r.Controls.Add(Me.Panelbarco1)
        Me.PanelPlanta2r.Controls.Add(Me.CheckBoxB9)
        Me.PanelPlanta2r.Controls.Add(Me.CheckBoxB7)
        Me.PanelPlanta2r.Controls.Add(Me.CheckBoxB5)
        Me.PanelPlanta2r.Controls.Add(Me.CheckBoxB3)
        Me.PanelPlanta2r.Controls.Add(Me.CheckBoxB1)
        Me.PanelPlanta2r.Controls.Add(Me.Label1)
        Me.PanelPlanta2r.Controls.Add(Me.Panel2izqlat)
        Me.PanelPlanta2r.Controls.Add(Me.CheckBoxh251)
        Me.PanelPlanta2r.Controls.Add(Me.Panel2arriba1)
        Me.PanelPlanta2r.Controls.Add(Me.Panel30)
        Me.PanelPlanta2r.Controls.Add(Me.CheckBoxh261)
        Me.PanelPlanta2r.Controls.Add(Me.Panel31)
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
        Me.PanelPlanta2r.Controls.Add(Me.Panel36)
        Me.PanelPlanta2r.Controls.Add(Me.Panel44)
        Me.PanelPlanta2r.Controls.Add(Me.Panel45)
        Me.PanelPlanta2r.Controls.Add(Me.Panel46)
        Me.PanelPlanta2r.Controls.Add(Me.Panel47)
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
        Me.PanelPlanta2r.Controls.Add(Me.CheckBoxh208)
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
        Me.PanelPlanta2r.Size = New System.Drawing.Size(1476, 447)
        Me.PanelPlanta2r.TabIndex = 139
        Me.PanelPlanta2r.Visible = False
        '
        'CheckBoxh216
        '
        Me.CheckBoxh216.AutoSize = True
        Me.CheckBoxh216.Location = New System.Drawing.Point(361, 107)
        Me.CheckBoxh216.Name = "CheckBoxh216"
        Me.CheckBoxh216.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh216.TabIndex = 155
        Me.CheckBoxh216.UseVisualStyleBackColor = True
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Noto Sans", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Black
        Me.Label19.Location = New System.Drawing.Point(1221, 91)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(66, 17)
        Me.Label19.TabIndex = 154
        Me.Label19.Text = "Bloqueada"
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
        Me.CheckBoxh232.Location = New System.Drawing.Point(680, 107)
        Me.CheckBoxh232.Name = "CheckBoxh232"
        Me.CheckBoxh232.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh232.TabIndex = 148
        Me.CheckBoxh232.UseVisualStyleBackColor = True
        '
        'CheckBoxh233
        '
        Me.CheckBoxh233.AutoSize = True
        Me.CheckBoxh233.Location = New System.Drawing.Point(663, 6)
        Me.CheckBoxh233.Name = "CheckBoxh233"
        Me.CheckBoxh233.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh233.TabIndex = 147
        Me.CheckBoxh233.UseVisualStyleBackColor = True
        '
        'CheckBoxh229
        '
        Me.CheckBoxh229.AutoSize = True
        Me.CheckBoxh229.Location = New System.Drawing.Point(584, 7)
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
        Me.Panel2arriba2.Controls.Add(Me.Buttonh216)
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
    End Sub

End Class
