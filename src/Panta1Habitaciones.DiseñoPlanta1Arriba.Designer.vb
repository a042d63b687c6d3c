Partial Class Panta1Habitaciones
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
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
        'Panel34
        '
        Me.Panel34.BackColor = System.Drawing.Color.Red
        Me.Panel34.Location = New System.Drawing.Point(1076, 157)
        Me.Panel34.Name = "Panel34"
        Me.Panel34.Size = New System.Drawing.Size(10, 169)
        Me.Panel34.TabIndex = 130
        '
        'Panel30
        '
        Me.Panel30.BackColor = System.Drawing.Color.Red
        Me.Panel30.Location = New System.Drawing.Point(261, 59)
        Me.Panel30.Name = "Panel30"
        Me.Panel30.Size = New System.Drawing.Size(367, 10)
        Me.Panel30.TabIndex = 21
        '
        'Panel31
        '
        Me.Panel31.BackColor = System.Drawing.Color.Red
        Me.Panel31.Location = New System.Drawing.Point(636, 59)
        Me.Panel31.Name = "Panel31"
        Me.Panel31.Size = New System.Drawing.Size(400, 10)
        Me.Panel31.TabIndex = 22
        '
        'Panel36
        '
        Me.Panel36.BackColor = System.Drawing.Color.Red
        Me.Panel36.Location = New System.Drawing.Point(215, 16)
        Me.Panel36.Name = "Panel36"
        Me.Panel36.Size = New System.Drawing.Size(10, 127)
        Me.Panel36.TabIndex = 22
        '
        'Panel44
        '
        Me.Panel44.BackColor = System.Drawing.Color.Red
        Me.Panel44.Location = New System.Drawing.Point(1076, 27)
        Me.Panel44.Name = "Panel44"
        Me.Panel44.Size = New System.Drawing.Size(10, 125)
        Me.Panel44.TabIndex = 35
        '
        'Panel45
        '
        Me.Panel45.BackColor = System.Drawing.Color.Red
        Me.Panel45.Location = New System.Drawing.Point(215, 147)
        Me.Panel45.Name = "Panel45"
        Me.Panel45.Size = New System.Drawing.Size(10, 169)
        Me.Panel45.TabIndex = 23
        '
        'Panel46
        '
        Me.Panel46.BackColor = System.Drawing.Color.Red
        Me.Panel46.Location = New System.Drawing.Point(29, 335)
        Me.Panel46.Name = "Panel46"
        Me.Panel46.Size = New System.Drawing.Size(182, 10)
        Me.Panel46.TabIndex = 33
        '
        'Panel47
        '
        Me.Panel47.BackColor = System.Drawing.Color.Red
        Me.Panel47.Location = New System.Drawing.Point(1093, 336)
        Me.Panel47.Name = "Panel47"
        Me.Panel47.Size = New System.Drawing.Size(219, 10)
        Me.Panel47.TabIndex = 40
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Noto Sans", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Black
        Me.Label19.Location = New System.Drawing.Point(1221, 117)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(66, 17)
        Me.Label19.TabIndex = 154
        Me.Label19.Text = "Estado 6"
        '
        'Button10
        '
        Me.Button10.BackColor = System.Drawing.Color.Pink
        Me.Button10.Location = New System.Drawing.Point(1183, 116)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(32, 20)
        Me.Button10.TabIndex = 153
        Me.Button10.Text = "00"
        Me.Button10.UseVisualStyleBackColor = False
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Noto Sans", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Black
        Me.Label20.Location = New System.Drawing.Point(1221, 143)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(66, 17)
        Me.Label20.TabIndex = 154
        Me.Label20.Text = "Estado 7"
        '
        'Button11
        '
        Me.Button11.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Button11.Location = New System.Drawing.Point(1183, 142)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(32, 20)
        Me.Button11.TabIndex = 153
        Me.Button11.Text = "00"
        Me.Button11.UseVisualStyleBackColor = False
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Noto Sans", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Black
        Me.Label21.Location = New System.Drawing.Point(1221, 169)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(66, 17)
        Me.Label21.TabIndex = 154
        Me.Label21.Text = ""
        Me.Label21.Visible = False
        '
        'Button12
        '
        Me.Button12.BackColor = System.Drawing.Color.Orange
        Me.Button12.Location = New System.Drawing.Point(1183, 168)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(32, 20)
        Me.Button12.TabIndex = 153
        Me.Button12.Text = "00"
        Me.Button12.UseVisualStyleBackColor = False
        Me.Button12.Visible = False
        '
        'Panel1Planta1
        '
        Me.Panel1Planta1.BackColor = System.Drawing.Color.LightGray
        Me.Panel1Planta1.Controls.Add(Me.Panelcom1)
        Me.Panel1Planta1.Controls.Add(Me.Label15)
        Me.Panel1Planta1.Controls.Add(Me.Panelcom2)
        Me.Panel1Planta1.Controls.Add(Me.Button6)
        Me.Panel1Planta1.Controls.Add(Me.Panelcom3)
        Me.Panel1Planta1.Controls.Add(Me.Label7)
        Me.Panel1Planta1.Controls.Add(Me.Button2)
        Me.Panel1Planta1.Controls.Add(Me.Label6)
        Me.Panel1Planta1.Controls.Add(Me.Button1)
        Me.Panel1Planta1.Controls.Add(Me.Label11)
        Me.Panel1Planta1.Controls.Add(Me.Panel1izqlat)
        Me.Panel1Planta1.Controls.Add(Me.Panel1arriba1)
        Me.Panel1Planta1.Controls.Add(Me.CheckBoxh167)
        Me.Panel1Planta1.Controls.Add(Me.Panel1arriba2)
        Me.Panel1Planta1.Controls.Add(Me.CheckBoxhs2)
        Me.Panel1Planta1.Controls.Add(Me.CheckBoxh166)
        Me.Panel1Planta1.Controls.Add(Me.CheckBoxh164)
        Me.Panel1Planta1.Controls.Add(Me.Panel1iqzabaj)
        Me.Panel1Planta1.Controls.Add(Me.CheckBoxh162)
        Me.Panel1Planta1.Controls.Add(Me.Panel1iqzabaj2)
        Me.Panel1Planta1.Controls.Add(Me.CheckBoxh160)
        Me.Panel1Planta1.Controls.Add(Me.CheckBoxh116)
        Me.Panel1Planta1.Controls.Add(Me.CheckBoxh158)
        Me.Panel1Planta1.Controls.Add(Me.CheckBoxh118)
        Me.Panel1Planta1.Controls.Add(Me.CheckBoxh156)
        Me.Panel1Planta1.Controls.Add(Me.CheckBoxh120)
        Me.Panel1Planta1.Controls.Add(Me.CheckBoxh165)
        Me.Panel1Planta1.Controls.Add(Me.Panel1dchlat)
        Me.Panel1Planta1.Controls.Add(Me.CheckBoxh163)
        Me.Panel1Planta1.Controls.Add(Me.Panel1dchabaj2)
        Me.Panel1Planta1.Controls.Add(Me.CheckBoxh161)
        Me.Panel1Planta1.Controls.Add(Me.Panel1dchabaj)
        Me.Panel1Planta1.Controls.Add(Me.CheckBoxh159)
        Me.Panel1Planta1.Controls.Add(Me.CheckBoxh157)
        Me.Panel1Planta1.Controls.Add(Me.CheckBoxh155)
        Me.Panel1Planta1.Controls.Add(Me.CheckBoxh154)
        Me.Panel1Planta1.Controls.Add(Me.CheckBoxh153)
        Me.Panel1Planta1.Controls.Add(Me.CheckBoxh152)
        Me.Panel1Planta1.Controls.Add(Me.CheckBoxhs1)
        Me.Panel1Planta1.Controls.Add(Me.Panel22)
        Me.Panel1Planta1.Controls.Add(Me.CheckBoxh151)
        Me.Panel1Planta1.Controls.Add(Me.CheckBoxh122)
        Me.Panel1Planta1.Controls.Add(Me.CheckBoxh150)
        Me.Panel1Planta1.Controls.Add(Me.CheckBoxh124)
        Me.Panel1Planta1.Controls.Add(Me.CheckBoxh109)
        Me.Panel1Planta1.Controls.Add(Me.CheckBoxh126)
        Me.Panel1Planta1.Controls.Add(Me.CheckBoxh110)
        Me.Panel1Planta1.Controls.Add(Me.CheckBoxh128)
        Me.Panel1Planta1.Controls.Add(Me.CheckBoxh111)
        Me.Panel1Planta1.Controls.Add(Me.CheckBoxh130)
        Me.Panel1Planta1.Controls.Add(Me.CheckBoxh112)
        Me.Panel1Planta1.Controls.Add(Me.CheckBoxh132)
        Me.Panel1Planta1.Controls.Add(Me.CheckBoxh113)
        Me.Panel1Planta1.Controls.Add(Me.CheckBoxh133)
        Me.Panel1Planta1.Controls.Add(Me.CheckBoxh114)
        Me.Panel1Planta1.Controls.Add(Me.CheckBoxhss)
        Me.Panel1Planta1.Controls.Add(Me.CheckBoxh115)
        Me.Panel1Planta1.Controls.Add(Me.CheckBoxh134)
        Me.Panel1Planta1.Controls.Add(Me.CheckBoxh107)
        Me.Panel1Planta1.Controls.Add(Me.CheckBoxh136)
        Me.Panel1Planta1.Controls.Add(Me.CheckBoxh105)
        Me.Panel1Planta1.Controls.Add(Me.CheckBoxh138)
        Me.Panel1Planta1.Controls.Add(Me.CheckBoxh103)
        Me.Panel1Planta1.Controls.Add(Me.CheckBoxh140)
        Me.Panel1Planta1.Controls.Add(Me.CheckBoxh101)
        Me.Panel1Planta1.Controls.Add(Me.CheckBoxh142)
        Me.Panel1Planta1.Controls.Add(Me.CheckBoxh144)
        Me.Panel1Planta1.Controls.Add(Me.CheckBoxs3)
        Me.Panel1Planta1.Controls.Add(Me.CheckBoxh146)
        Me.Panel1Planta1.Controls.Add(Me.CheckBoxh108)
        Me.Panel1Planta1.Controls.Add(Me.CheckBoxh148)
        Me.Panel1Planta1.Controls.Add(Me.CheckBoxh106)
        Me.Panel1Planta1.Controls.Add(Me.CheckBoxh117)
        Me.Panel1Planta1.Controls.Add(Me.CheckBoxh104)
        Me.Panel1Planta1.Controls.Add(Me.CheckBoxh119)
        Me.Panel1Planta1.Controls.Add(Me.CheckBoxh102)
        Me.Panel1Planta1.Controls.Add(Me.CheckBoxh121)
        Me.Panel1Planta1.Controls.Add(Me.CheckBoxh123)
        Me.Panel1Planta1.Controls.Add(Me.Panel23)
        Me.Panel1Planta1.Controls.Add(Me.CheckBoxh125)
        Me.Panel1Planta1.Controls.Add(Me.CheckBoxh149)
        Me.Panel1Planta1.Controls.Add(Me.CheckBoxh127)
        Me.Panel1Planta1.Controls.Add(Me.CheckBoxh147)
        Me.Panel1Planta1.Controls.Add(Me.CheckBoxh129)
        Me.Panel1Planta1.Controls.Add(Me.CheckBoxh145)
        Me.Panel1Planta1.Controls.Add(Me.CheckBoxh131)
        Me.Panel1Planta1.Controls.Add(Me.CheckBoxh143)
        Me.Panel1Planta1.Controls.Add(Me.CheckBoxhdominicos)
        Me.Panel1Planta1.Controls.Add(Me.CheckBoxh141)
        Me.Panel1Planta1.Controls.Add(Me.CheckBoxh135)
        Me.Panel1Planta1.Controls.Add(Me.CheckBoxh139)
        Me.Panel1Planta1.Controls.Add(Me.CheckBoxh137)
        Me.Panel1Planta1.Controls.Add(Me.Panel8)
        Me.Panel1Planta1.Controls.Add(Me.Panel9)
        Me.Panel1Planta1.Controls.Add(Me.Panel13)
        Me.Panel1Planta1.Controls.Add(Me.Panel15)
        Me.Panel1Planta1.Controls.Add(Me.Panel14)
        Me.Panel1Planta1.Controls.Add(Me.Panel19)
        Me.Panel1Planta1.Controls.Add(Me.Panel20)
        Me.Panel1Planta1.Controls.Add(Me.Panel21)
        Me.Panel1Planta1.Controls.Add(Me.Label14)
        Me.Panel1Planta1.Controls.Add(Me.Button5)
        Me.Panel1Planta1.Controls.Add(Me.Label10)
        Me.Panel1Planta1.Controls.Add(Me.Button4)
        Me.Panel1Planta1.Controls.Add(Me.Label8)
        Me.Panel1Planta1.Controls.Add(Me.Button3)
        Me.Panel1Planta1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1Planta1.Location = New System.Drawing.Point(10, 232)
        Me.Panel1Planta1.Name = "Panel1Planta1"
        Me.Panel1Planta1.Size = New System.Drawing.Size(1416, 393)
        Me.Panel1Planta1.TabIndex = 144
        Me.Panel1Planta1.Visible = False
        '
        'Panelcom1
        '
        Me.Panelcom1.BackColor = System.Drawing.Color.Black
        Me.Panelcom1.Location = New System.Drawing.Point(619, 119)
        Me.Panelcom1.Name = "Panelcom1"
        Me.Panelcom1.Size = New System.Drawing.Size(28, 5)
        Me.Panelcom1.TabIndex = 117
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Noto Sans", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(1186, 177)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(66, 17)
        Me.Label15.TabIndex = 121
        Me.Label15.Text = ""
        Me.Label15.Visible = False
        '
        'Panelcom2
        '
        Me.Panelcom2.BackColor = System.Drawing.Color.Black
        Me.Panelcom2.Location = New System.Drawing.Point(570, 119)
        Me.Panelcom2.Name = "Panelcom2"
        Me.Panelcom2.Size = New System.Drawing.Size(28, 5)
        Me.Panelcom2.TabIndex = 117
        '
        'Button6
        '
        Me.Button6.BackColor = System.Drawing.Color.Orange
        Me.Button6.Location = New System.Drawing.Point(1148, 176)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(32, 20)
        Me.Button6.TabIndex = 120
        Me.Button6.Text = "00"
        Me.Button6.UseVisualStyleBackColor = False
        Me.Button6.Visible = False
        '
        'Panelcom3
        '
        Me.Panelcom3.BackColor = System.Drawing.Color.Black
        Me.Panelcom3.Location = New System.Drawing.Point(488, 122)
        Me.Panelcom3.Name = "Panelcom3"
        Me.Panelcom3.Size = New System.Drawing.Size(20, 5)
        Me.Panelcom3.TabIndex = 116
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
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.Red
        Me.Button2.Location = New System.Drawing.Point(1148, 72)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(32, 20)
        Me.Button2.TabIndex = 118
        Me.Button2.Text = "00"
        Me.Button2.UseVisualStyleBackColor = False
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
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.LimeGreen
        Me.Button1.Location = New System.Drawing.Point(1148, 46)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(32, 20)
        Me.Button1.TabIndex = 116
        Me.Button1.Text = "00"
        Me.Button1.UseVisualStyleBackColor = False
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
        'Panel1arriba1
        '
        Me.Panel1arriba1.Controls.Add(Me.Buttonh149)
        Me.Panel1arriba1.Controls.Add(Me.Buttonh147)
        Me.Panel1arriba1.Controls.Add(Me.Buttonh145)
        Me.Panel1arriba1.Controls.Add(Me.Buttonh143)
        Me.Panel1arriba1.Controls.Add(Me.Button78)
        Me.Panel1arriba1.Controls.Add(Me.Buttonh141)
        Me.Panel1arriba1.Controls.Add(Me.Buttonh139)
        Me.Panel1arriba1.Controls.Add(Me.Buttonh137)
        Me.Panel1arriba1.Controls.Add(Me.Buttonh135)
        Me.Panel1arriba1.Controls.Add(Me.Buttondominicos)
        Me.Panel1arriba1.Controls.Add(Me.Buttonh131)
        Me.Panel1arriba1.Controls.Add(Me.Buttonh129)
        Me.Panel1arriba1.Controls.Add(Me.Buttonh127)
        Me.Panel1arriba1.Controls.Add(Me.Buttonh125)
        Me.Panel1arriba1.Controls.Add(Me.Button77)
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
        'Button78
        '
        Me.Button78.BackColor = System.Drawing.Color.Black
        Me.Button78.Dock = System.Windows.Forms.DockStyle.Left
        Me.Button78.Enabled = False
        Me.Button78.Location = New System.Drawing.Point(644, 0)
        Me.Button78.Name = "Button78"
        Me.Button78.Size = New System.Drawing.Size(20, 31)
        Me.Button78.TabIndex = 137
        Me.Button78.UseVisualStyleBackColor = False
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
        'Button77
        '
        Me.Button77.BackColor = System.Drawing.Color.Black
        Me.Button77.Dock = System.Windows.Forms.DockStyle.Left
        Me.Button77.Enabled = False
        Me.Button77.Location = New System.Drawing.Point(160, 0)
        Me.Button77.Name = "Button77"
        Me.Button77.Size = New System.Drawing.Size(18, 31)
        Me.Button77.TabIndex = 39
        Me.Button77.UseVisualStyleBackColor = False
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
        'Panel1arriba2
        '
        Me.Panel1arriba2.Controls.Add(Me.Buttonh148)
        Me.Panel1arriba2.Controls.Add(Me.Buttonh146)
        Me.Panel1arriba2.Controls.Add(Me.Buttonh144)
        Me.Panel1arriba2.Controls.Add(Me.Buttonh142)
        Me.Panel1arriba2.Controls.Add(Me.Button76)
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
        Me.Panel1arriba2.Controls.Add(Me.Button36)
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
        'Button76
        '
        Me.Button76.BackColor = System.Drawing.Color.Yellow
        Me.Button76.Dock = System.Windows.Forms.DockStyle.Left
        Me.Button76.Enabled = False
        Me.Button76.Location = New System.Drawing.Point(645, 0)
        Me.Button76.Name = "Button76"
        Me.Button76.Size = New System.Drawing.Size(19, 31)
        Me.Button76.TabIndex = 38
        Me.Button76.UseVisualStyleBackColor = False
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
        'Button36
        '
        Me.Button36.BackColor = System.Drawing.Color.Yellow
        Me.Button36.Dock = System.Windows.Forms.DockStyle.Left
        Me.Button36.Enabled = False
        Me.Button36.Location = New System.Drawing.Point(160, 0)
        Me.Button36.Name = "Button36"
        Me.Button36.Size = New System.Drawing.Size(19, 31)
        Me.Button36.TabIndex = 26
        Me.Button36.UseVisualStyleBackColor = False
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
    End Sub

End Class
