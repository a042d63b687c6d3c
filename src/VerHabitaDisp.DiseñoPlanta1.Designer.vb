Partial Class VerHabitaDisp
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(VerHabitaDisp))
        Me.Buttonh150.Name = "Buttonh150"
        Me.Buttonh150.Size = New System.Drawing.Size(40, 30)
        Me.Buttonh150.TabIndex = 22
        Me.Buttonh150.Text = "150"
        Me.Buttonh150.UseVisualStyleBackColor = True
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
        'CheckBoxh164
        '
        Me.CheckBoxh164.AutoSize = True
        Me.CheckBoxh164.Location = New System.Drawing.Point(1279, 366)
        Me.CheckBoxh164.Name = "CheckBoxh164"
        Me.CheckBoxh164.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh164.TabIndex = 111
        Me.CheckBoxh164.UseVisualStyleBackColor = True
        Me.CheckBoxh164.Visible = False
        '
        'CheckBoxh166
        '
        Me.CheckBoxh166.AutoSize = True
        Me.CheckBoxh166.Location = New System.Drawing.Point(1323, 366)
        Me.CheckBoxh166.Name = "CheckBoxh166"
        Me.CheckBoxh166.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh166.TabIndex = 112
        Me.CheckBoxh166.UseVisualStyleBackColor = True
        Me.CheckBoxh166.Visible = False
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
        'Panel1arriba2
        '
        Me.Panel1arriba2.Controls.Add(Me.Buttonh148)
        Me.Panel1arriba2.Controls.Add(Me.Buttonh146)
        Me.Panel1arriba2.Controls.Add(Me.Buttonh144)
        Me.Panel1arriba2.Controls.Add(Me.Buttonh142)
        Me.Panel1arriba2.Controls.Add(Me.Buttonbaño2)
        Me.Panel1arriba2.Controls.Add(Me.Buttonh140)
        Me.Panel1arriba2.Controls.Add(Me.Buttonh138)
        Me.Panel1arriba2.Controls.Add(Me.Buttonh136)
        Me.Panel1arriba2.Controls.Add(Me.Buttonh134)
        Me.Panel1arriba2.Controls.Add(Me.Buttonh133)
        Me.Panel1arriba2.Controls.Add(Me.Buttonhss)
        Me.Panel1arriba2.Controls.Add(Me.Buttonh132)
        Me.Panel1arriba2.Controls.Add(Me.Buttonh130)
        Me.Panel1arriba2.Controls.Add(Me.Buttonh128)
        Me.Panel1arriba2.Controls.Add(Me.Buttonh126)
        Me.Panel1arriba2.Controls.Add(Me.Buttonh124)
        Me.Panel1arriba2.Controls.Add(Me.Buttonbaño1)
        Me.Panel1arriba2.Controls.Add(Me.Buttonh122)
        Me.Panel1arriba2.Controls.Add(Me.Buttonh120)
        Me.Panel1arriba2.Controls.Add(Me.Buttonh118)
        Me.Panel1arriba2.Controls.Add(Me.Buttonh116)
        Me.Panel1arriba2.Location = New System.Drawing.Point(196, 80)
        Me.Panel1arriba2.Name = "Panel1arriba2"
        Me.Panel1arriba2.Size = New System.Drawing.Size(826, 31)
        Me.Panel1arriba2.TabIndex = 20
        '
        'Buttonh148
        '
        Me.Buttonh148.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh148.FlatAppearance.BorderSize = 0
        Me.Buttonh148.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Buttonh148.Location = New System.Drawing.Point(784, 0)
        Me.Buttonh148.Name = "Buttonh148"
        Me.Buttonh148.Size = New System.Drawing.Size(40, 31)
        Me.Buttonh148.TabIndex = 42
        Me.Buttonh148.Text = "148"
        Me.Buttonh148.UseVisualStyleBackColor = True
        '
        'Buttonh146
        '
        Me.Buttonh146.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh146.FlatAppearance.BorderSize = 0
        Me.Buttonh146.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Buttonh146.Location = New System.Drawing.Point(744, 0)
        Me.Buttonh146.Name = "Buttonh146"
        Me.Buttonh146.Size = New System.Drawing.Size(40, 31)
        Me.Buttonh146.TabIndex = 41
        Me.Buttonh146.Text = "146"
        Me.Buttonh146.UseVisualStyleBackColor = True
        '
        'Buttonh144
        '
        Me.Buttonh144.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh144.FlatAppearance.BorderSize = 0
        Me.Buttonh144.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Buttonh144.Location = New System.Drawing.Point(704, 0)
        Me.Buttonh144.Name = "Buttonh144"
        Me.Buttonh144.Size = New System.Drawing.Size(40, 31)
        Me.Buttonh144.TabIndex = 40
        Me.Buttonh144.Text = "144"
        Me.Buttonh144.UseVisualStyleBackColor = True
        '
        'Buttonh142
        '
        Me.Buttonh142.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh142.FlatAppearance.BorderSize = 0
        Me.Buttonh142.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Buttonh142.Location = New System.Drawing.Point(664, 0)
        Me.Buttonh142.Name = "Buttonh142"
        Me.Buttonh142.Size = New System.Drawing.Size(40, 31)
        Me.Buttonh142.TabIndex = 39
        Me.Buttonh142.Text = "142"
        Me.Buttonh142.UseVisualStyleBackColor = True
        '
        'Buttonbaño2
        '
        Me.Buttonbaño2.BackColor = System.Drawing.Color.Yellow
        Me.Buttonbaño2.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonbaño2.Enabled = False
        Me.Buttonbaño2.Location = New System.Drawing.Point(645, 0)
        Me.Buttonbaño2.Name = "Buttonbaño2"
        Me.Buttonbaño2.Size = New System.Drawing.Size(19, 31)
        Me.Buttonbaño2.TabIndex = 38
        Me.Buttonbaño2.UseVisualStyleBackColor = False
        '
        'Buttonh140
        '
        Me.Buttonh140.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh140.FlatAppearance.BorderSize = 0
        Me.Buttonh140.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Buttonh140.Location = New System.Drawing.Point(605, 0)
        Me.Buttonh140.Name = "Buttonh140"
        Me.Buttonh140.Size = New System.Drawing.Size(40, 31)
        Me.Buttonh140.TabIndex = 37
        Me.Buttonh140.Text = "140"
        Me.Buttonh140.UseVisualStyleBackColor = True
        '
        'Buttonh138
        '
        Me.Buttonh138.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh138.FlatAppearance.BorderSize = 0
        Me.Buttonh138.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Buttonh138.Location = New System.Drawing.Point(565, 0)
        Me.Buttonh138.Name = "Buttonh138"
        Me.Buttonh138.Size = New System.Drawing.Size(40, 31)
        Me.Buttonh138.TabIndex = 36
        Me.Buttonh138.Text = "138"
        Me.Buttonh138.UseVisualStyleBackColor = True
        '
        'Buttonh136
        '
        Me.Buttonh136.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh136.FlatAppearance.BorderSize = 0
        Me.Buttonh136.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Buttonh136.Location = New System.Drawing.Point(525, 0)
        Me.Buttonh136.Name = "Buttonh136"
        Me.Buttonh136.Size = New System.Drawing.Size(40, 31)
        Me.Buttonh136.TabIndex = 35
        Me.Buttonh136.Text = "136"
        Me.Buttonh136.UseVisualStyleBackColor = True
        '
        'Buttonh134
        '
        Me.Buttonh134.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh134.FlatAppearance.BorderSize = 0
        Me.Buttonh134.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Buttonh134.Location = New System.Drawing.Point(485, 0)
        Me.Buttonh134.Name = "Buttonh134"
        Me.Buttonh134.Size = New System.Drawing.Size(40, 31)
        Me.Buttonh134.TabIndex = 34
        Me.Buttonh134.Text = "134"
        Me.Buttonh134.UseVisualStyleBackColor = True
        '
        'Buttonh133
        '
        Me.Buttonh133.BackColor = System.Drawing.Color.Chocolate
        Me.Buttonh133.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh133.FlatAppearance.BorderColor = System.Drawing.Color.Blue
        Me.Buttonh133.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Buttonh133.Location = New System.Drawing.Point(432, 0)
        Me.Buttonh133.Name = "Buttonh133"
        Me.Buttonh133.Size = New System.Drawing.Size(53, 31)
        Me.Buttonh133.TabIndex = 33
        Me.Buttonh133.Text = "133"
        Me.Buttonh133.UseVisualStyleBackColor = False
        '
        'Buttonhss
        '
        Me.Buttonhss.BackColor = System.Drawing.Color.LimeGreen
        Me.Buttonhss.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonhss.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Buttonhss.Location = New System.Drawing.Point(391, 0)
        Me.Buttonhss.Name = "Buttonhss"
        Me.Buttonhss.Size = New System.Drawing.Size(41, 31)
        Me.Buttonhss.TabIndex = 32
        Me.Buttonhss.Text = "SS"
        Me.Buttonhss.UseVisualStyleBackColor = False
        '
        'Buttonh132
        '
        Me.Buttonh132.BackColor = System.Drawing.Color.Red
        Me.Buttonh132.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh132.FlatAppearance.BorderSize = 0
        Me.Buttonh132.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Buttonh132.Location = New System.Drawing.Point(339, 0)
        Me.Buttonh132.Name = "Buttonh132"
        Me.Buttonh132.Size = New System.Drawing.Size(52, 31)
        Me.Buttonh132.TabIndex = 31
        Me.Buttonh132.Text = "132"
        Me.Buttonh132.UseVisualStyleBackColor = False
        '
        'Buttonh130
        '
        Me.Buttonh130.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Buttonh130.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh130.FlatAppearance.BorderSize = 0
        Me.Buttonh130.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Buttonh130.Location = New System.Drawing.Point(299, 0)
        Me.Buttonh130.Name = "Buttonh130"
        Me.Buttonh130.Size = New System.Drawing.Size(40, 31)
        Me.Buttonh130.TabIndex = 30
        Me.Buttonh130.Text = "130"
        Me.Buttonh130.UseVisualStyleBackColor = False
        '
        'Buttonh128
        '
        Me.Buttonh128.BackColor = System.Drawing.Color.Orange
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
        'CheckBoxh167
        '
        Me.CheckBoxh167.AutoSize = True
        Me.CheckBoxh167.Location = New System.Drawing.Point(1323, 262)
        Me.CheckBoxh167.Name = "CheckBoxh167"
        Me.CheckBoxh167.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh167.TabIndex = 114
        Me.CheckBoxh167.UseVisualStyleBackColor = True
        Me.CheckBoxh167.Visible = False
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
        Me.Panel1arriba1.Location = New System.Drawing.Point(196, 35)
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
        'Panel1izqlat
        '
        Me.Panel1izqlat.Controls.Add(Me.Buttonh109)
        Me.Panel1izqlat.Controls.Add(Me.Buttonh110)
        Me.Panel1izqlat.Controls.Add(Me.Buttonh111)
        Me.Panel1izqlat.Controls.Add(Me.Buttonh112)
        Me.Panel1izqlat.Controls.Add(Me.Buttonh113)
        Me.Panel1izqlat.Controls.Add(Me.Buttonh114)
        Me.Panel1izqlat.Controls.Add(Me.Buttonh115)
        Me.Panel1izqlat.Location = New System.Drawing.Point(133, 35)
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
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("MV Boli", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(483, 196)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(240, 63)
        Me.Label11.TabIndex = 115
        Me.Label11.Text = "1º Planta"
        '
        'Buttonleyenda1
        '
        Me.Buttonleyenda1.BackColor = System.Drawing.Color.LimeGreen
        Me.Buttonleyenda1.Location = New System.Drawing.Point(1148, 46)
        Me.Buttonleyenda1.Name = "Buttonleyenda1"
        Me.Buttonleyenda1.Size = New System.Drawing.Size(32, 20)
        Me.Buttonleyenda1.TabIndex = 116
        Me.Buttonleyenda1.Text = "00"
        Me.Buttonleyenda1.UseVisualStyleBackColor = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Noto Sans", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(1186, 47)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(35, 17)
        Me.Label6.TabIndex = 117
        Me.Label6.Text = "Libre"
        '
        'Buttonleyenda2
        '
        Me.Buttonleyenda2.BackColor = System.Drawing.Color.Red
        Me.Buttonleyenda2.Location = New System.Drawing.Point(1148, 72)
        Me.Buttonleyenda2.Name = "Buttonleyenda2"
        Me.Buttonleyenda2.Size = New System.Drawing.Size(32, 20)
        Me.Buttonleyenda2.TabIndex = 118
        Me.Buttonleyenda2.Text = "00"
        Me.Buttonleyenda2.UseVisualStyleBackColor = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Noto Sans", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(1186, 73)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(57, 17)
        Me.Label7.TabIndex = 119
        Me.Label7.Text = "Ocupada"
        '
        'Panelcom3
        '
        Me.Panelcom3.BackColor = System.Drawing.Color.Black
        Me.Panelcom3.Location = New System.Drawing.Point(488, 122)
        Me.Panelcom3.Name = "Panelcom3"
        Me.Panelcom3.Size = New System.Drawing.Size(20, 5)
        Me.Panelcom3.TabIndex = 116
        '
        'Buttonleyenda3
        '
        Me.Buttonleyenda3.BackColor = System.Drawing.Color.Orange
        Me.Buttonleyenda3.Location = New System.Drawing.Point(1148, 98)
        Me.Buttonleyenda3.Name = "Buttonleyenda3"
        Me.Buttonleyenda3.Size = New System.Drawing.Size(32, 20)
        Me.Buttonleyenda3.TabIndex = 120
        Me.Buttonleyenda3.Text = "00"
        Me.Buttonleyenda3.UseVisualStyleBackColor = False
        '
        'Panelcom2
        '
        Me.Panelcom2.BackColor = System.Drawing.Color.Black
        Me.Panelcom2.Location = New System.Drawing.Point(570, 119)
        Me.Panelcom2.Name = "Panelcom2"
        Me.Panelcom2.Size = New System.Drawing.Size(28, 5)
        Me.Panelcom2.TabIndex = 117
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
        'Panelcom1
        '
        Me.Panelcom1.BackColor = System.Drawing.Color.Black
        Me.Panelcom1.Location = New System.Drawing.Point(619, 119)
        Me.Panelcom1.Name = "Panelcom1"
        Me.Panelcom1.Size = New System.Drawing.Size(28, 5)
        Me.Panelcom1.TabIndex = 117
        '
        'Panel1Planta1r
        '
        Me.Panel1Planta1r.BackColor = System.Drawing.Color.LightGray
        Me.Panel1Planta1r.Controls.Add(Me.Panelcom1)
        Me.Panel1Planta1r.Controls.Add(Me.Label8)
        Me.Panel1Planta1r.Controls.Add(Me.Panelcom2)
        Me.Panel1Planta1r.Controls.Add(Me.Buttonleyenda3)
        Me.Panel1Planta1r.Controls.Add(Me.Panelcom3)
        Me.Panel1Planta1r.Controls.Add(Me.Label7)
        Me.Panel1Planta1r.Controls.Add(Me.Buttonleyenda2)
        Me.Panel1Planta1r.Controls.Add(Me.Label6)
        Me.Panel1Planta1r.Controls.Add(Me.Buttonleyenda1)
        Me.Panel1Planta1r.Controls.Add(Me.Label11)
        Me.Panel1Planta1r.Controls.Add(Me.Panel1izqlat)
        Me.Panel1Planta1r.Controls.Add(Me.Panel1arriba1)
        Me.Panel1Planta1r.Controls.Add(Me.CheckBoxh167)
        Me.Panel1Planta1r.Controls.Add(Me.Panel1arriba2)
        Me.Panel1Planta1r.Controls.Add(Me.CheckBoxhs2)
        Me.Panel1Planta1r.Controls.Add(Me.CheckBoxh166)
        Me.Panel1Planta1r.Controls.Add(Me.CheckBoxh164)
        Me.Panel1Planta1r.Controls.Add(Me.Panel1iqzabaj)
        Me.Panel1Planta1r.Controls.Add(Me.CheckBoxh162)
        Me.Panel1Planta1r.Controls.Add(Me.Panel1iqzabaj2)
        Me.Panel1Planta1r.Controls.Add(Me.CheckBoxh160)
        Me.Panel1Planta1r.Controls.Add(Me.CheckBoxh116)
        Me.Panel1Planta1r.Controls.Add(Me.CheckBoxh158)
        Me.Panel1Planta1r.Controls.Add(Me.CheckBoxh118)
        Me.Panel1Planta1r.Controls.Add(Me.CheckBoxh156)
        Me.Panel1Planta1r.Controls.Add(Me.CheckBoxh120)
        Me.Panel1Planta1r.Controls.Add(Me.CheckBoxh165)
        Me.Panel1Planta1r.Controls.Add(Me.Panel1dchlat)
        Me.Panel1Planta1r.Controls.Add(Me.CheckBoxh163)
        Me.Panel1Planta1r.Controls.Add(Me.Panel1dchabaj2)
        Me.Panel1Planta1r.Controls.Add(Me.CheckBoxh161)
        Me.Panel1Planta1r.Controls.Add(Me.Panel1dchabaj)
        Me.Panel1Planta1r.Controls.Add(Me.CheckBoxh159)
        Me.Panel1Planta1r.Controls.Add(Me.CheckBoxh157)
        Me.Panel1Planta1r.Controls.Add(Me.CheckBoxh155)
        Me.Panel1Planta1r.Controls.Add(Me.CheckBoxh154)
        Me.Panel1Planta1r.Controls.Add(Me.CheckBoxh153)
        Me.Panel1Planta1r.Controls.Add(Me.CheckBoxh152)
        Me.Panel1Planta1r.Controls.Add(Me.CheckBoxhs1)
        Me.Panel1Planta1r.Controls.Add(Me.Panel22)
        Me.Panel1Planta1r.Controls.Add(Me.CheckBoxh151)
        Me.Panel1Planta1r.Controls.Add(Me.CheckBoxh122)
        Me.Panel1Planta1r.Controls.Add(Me.CheckBoxh150)
        Me.Panel1Planta1r.Controls.Add(Me.CheckBoxh124)
        Me.Panel1Planta1r.Controls.Add(Me.CheckBoxh109)
        Me.Panel1Planta1r.Controls.Add(Me.CheckBoxh126)
        Me.Panel1Planta1r.Controls.Add(Me.CheckBoxh110)
        Me.Panel1Planta1r.Controls.Add(Me.CheckBoxh128)
        Me.Panel1Planta1r.Controls.Add(Me.CheckBoxh111)
        Me.Panel1Planta1r.Controls.Add(Me.CheckBoxh130)
        Me.Panel1Planta1r.Controls.Add(Me.CheckBoxh112)
        Me.Panel1Planta1r.Controls.Add(Me.CheckBoxh132)
        Me.Panel1Planta1r.Controls.Add(Me.CheckBoxh113)
        Me.Panel1Planta1r.Controls.Add(Me.CheckBoxh133)
        Me.Panel1Planta1r.Controls.Add(Me.CheckBoxh114)
        Me.Panel1Planta1r.Controls.Add(Me.CheckBoxhss)
        Me.Panel1Planta1r.Controls.Add(Me.CheckBoxh115)
        Me.Panel1Planta1r.Controls.Add(Me.CheckBoxh134)
        Me.Panel1Planta1r.Controls.Add(Me.CheckBoxh107)
        Me.Panel1Planta1r.Controls.Add(Me.CheckBoxh136)
        Me.Panel1Planta1r.Controls.Add(Me.CheckBoxh105)
        Me.Panel1Planta1r.Controls.Add(Me.CheckBoxh138)
        Me.Panel1Planta1r.Controls.Add(Me.CheckBoxh103)
        Me.Panel1Planta1r.Controls.Add(Me.CheckBoxh140)
        Me.Panel1Planta1r.Controls.Add(Me.CheckBoxh101)
        Me.Panel1Planta1r.Controls.Add(Me.CheckBoxh142)
        Me.Panel1Planta1r.Controls.Add(Me.CheckBoxh144)
        Me.Panel1Planta1r.Controls.Add(Me.CheckBoxs3)
        Me.Panel1Planta1r.Controls.Add(Me.CheckBoxh146)
        Me.Panel1Planta1r.Controls.Add(Me.CheckBoxh108)
        Me.Panel1Planta1r.Controls.Add(Me.CheckBoxh148)
        Me.Panel1Planta1r.Controls.Add(Me.CheckBoxh106)
        Me.Panel1Planta1r.Controls.Add(Me.CheckBoxh117)
        Me.Panel1Planta1r.Controls.Add(Me.CheckBoxh104)
        Me.Panel1Planta1r.Controls.Add(Me.CheckBoxh119)
        Me.Panel1Planta1r.Controls.Add(Me.CheckBoxh102)
        Me.Panel1Planta1r.Controls.Add(Me.CheckBoxh121)
        Me.Panel1Planta1r.Controls.Add(Me.CheckBoxh123)
        Me.Panel1Planta1r.Controls.Add(Me.Panel23)
        Me.Panel1Planta1r.Controls.Add(Me.CheckBoxh125)
        Me.Panel1Planta1r.Controls.Add(Me.CheckBoxh149)
        Me.Panel1Planta1r.Controls.Add(Me.CheckBoxh127)
        Me.Panel1Planta1r.Controls.Add(Me.CheckBoxh147)
        Me.Panel1Planta1r.Controls.Add(Me.CheckBoxh129)
        Me.Panel1Planta1r.Controls.Add(Me.CheckBoxh145)
        Me.Panel1Planta1r.Controls.Add(Me.CheckBoxh131)
        Me.Panel1Planta1r.Controls.Add(Me.CheckBoxh143)
        Me.Panel1Planta1r.Controls.Add(Me.CheckBoxhdominicos)
        Me.Panel1Planta1r.Controls.Add(Me.CheckBoxh141)
        Me.Panel1Planta1r.Controls.Add(Me.CheckBoxh135)
        Me.Panel1Planta1r.Controls.Add(Me.CheckBoxh139)
        Me.Panel1Planta1r.Controls.Add(Me.CheckBoxh137)
        Me.Panel1Planta1r.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1Planta1r.Location = New System.Drawing.Point(10, 232)
        Me.Panel1Planta1r.Name = "Panel1Planta1r"
        Me.Panel1Planta1r.Size = New System.Drawing.Size(1416, 393)
        Me.Panel1Planta1r.TabIndex = 144
        Me.Panel1Planta1r.Visible = False
        '
        'VerHabitaDisp
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightGray
        Me.ClientSize = New System.Drawing.Size(1426, 1064)
        Me.Controls.Add(Me.PanelPlanta2r)
        Me.Controls.Add(Me.Panel1Planta1r)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "VerHabitaDisp"
        Me.Text = "Ver Habitaciones Disponibles"
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel50.ResumeLayout(False)
        Me.Panel50.PerformLayout()
        Me.Panel49.ResumeLayout(False)
        Me.Panel49.PerformLayout()
        Me.Panel48.ResumeLayout(False)
        Me.Panel48.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelPlanta2r.ResumeLayout(False)
        Me.PanelPlanta2r.PerformLayout()
        Me.Panel2arriba2.ResumeLayout(False)
        Me.Panel2abajoextradch.ResumeLayout(False)
        Me.Panelbarco4.ResumeLayout(False)
        Me.Panelbarco3.ResumeLayout(False)
        Me.Panel2abajoextraiqz.ResumeLayout(False)
        Me.Panelbarco2.ResumeLayout(False)
        Me.Panelbarco1.ResumeLayout(False)
        Me.Panel2izqlat.ResumeLayout(False)
        Me.Panel2arriba1.ResumeLayout(False)
        Me.Panel2iqzabaj.ResumeLayout(False)
        Me.Panel2dchlat.ResumeLayout(False)
        Me.Panel2dchabaj.ResumeLayout(False)
        Me.Panel23.ResumeLayout(False)
        Me.Panel22.ResumeLayout(False)
        Me.Panel1dchabaj.ResumeLayout(False)
        Me.Panel1dchabaj2.ResumeLayout(False)
        Me.Panel1dchlat.ResumeLayout(False)
        Me.Panel1iqzabaj2.ResumeLayout(False)
        Me.Panel1iqzabaj.ResumeLayout(False)
        Me.Panel1arriba2.ResumeLayout(False)
        Me.Panel1arriba1.ResumeLayout(False)
        Me.Panel1izqlat.ResumeLayout(False)
        Me.Panel1Planta1r.ResumeLayout(False)
        Me.Panel1Planta1r.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
