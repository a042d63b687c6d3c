Partial Class ReservarHabitaciones2
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        Label14.Name = "Label14"
        Label14.Size = New System.Drawing.Size(82, 16)
        Label14.TabIndex = 65
        Label14.Text = "Descuento"
        Label14.Visible = False
        '
        'PictureBox4
        '
        PictureBox4.BackgroundImage = My.Resources.Resources.door_windows
        PictureBox4.BackgroundImageLayout = ImageLayout.Stretch
        PictureBox4.Location = New System.Drawing.Point(349, 37)
        PictureBox4.Name = "PictureBox4"
        PictureBox4.Size = New System.Drawing.Size(68, 59)
        PictureBox4.TabIndex = 136
        PictureBox4.TabStop = False
        '
        'Labelresid
        '
        Labelresid.AutoSize = True
        Labelresid.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Labelresid.ForeColor = System.Drawing.Color.White
        Labelresid.Location = New System.Drawing.Point(153, 54)
        Labelresid.Name = "Labelresid"
        Labelresid.Size = New System.Drawing.Size(27, 29)
        Labelresid.TabIndex = 68
        Labelresid.Text = "0"
        '
        'Label15
        '
        Label15.AutoSize = True
        Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label15.ForeColor = System.Drawing.Color.White
        Label15.Location = New System.Drawing.Point(6, 54)
        Label15.Name = "Label15"
        Label15.Size = New System.Drawing.Size(139, 29)
        Label15.TabIndex = 67
        Label15.Text = "Reserva nº"
        '
        'Panel1Planta1
        '
        Panel1Planta1.BackColor = System.Drawing.Color.LightGray
        Panel1Planta1.Controls.Add(CheckBoxh211)
        Panel1Planta1.Controls.Add(CheckBoxh255)
        Panel1Planta1.Controls.Add(CheckBoxh225)
        Panel1Planta1.Controls.Add(CheckBoxh207)
        Panel1Planta1.Controls.Add(Label29)
        Panel1Planta1.Controls.Add(Panel9)
        Panel1Planta1.Controls.Add(Label20)
        Panel1Planta1.Controls.Add(Button6)
        Panel1Planta1.Controls.Add(Label25)
        Panel1Planta1.Controls.Add(DataGridViewtotales2)
        Panel1Planta1.Controls.Add(Panel12)
        Panel1Planta1.Controls.Add(CheckBoxversaignados)
        Panel1Planta1.Controls.Add(CheckBoxverpendientes)
        Panel1Planta1.Controls.Add(Label12)
        Panel1Planta1.Controls.Add(Button3)
        Panel1Planta1.Controls.Add(CheckBoxh216)
        Panel1Planta1.Controls.Add(Label3)
        Panel1Planta1.Controls.Add(Button5)
        Panel1Planta1.Controls.Add(Label21)
        Panel1Planta1.Controls.Add(Button4)
        Panel1Planta1.Controls.Add(Label2)
        Panel1Planta1.Controls.Add(Button1)
        Panel1Planta1.Controls.Add(Panel2arriba2)
        Panel1Planta1.Controls.Add(Label27)
        Panel1Planta1.Controls.Add(DataGridViewtotales1)
        Panel1Planta1.Controls.Add(Panelcom1)
        Panel1Planta1.Controls.Add(Buttonh211)
        Panel1Planta1.Controls.Add(Label8)
        Panel1Planta1.Controls.Add(Panelcom2)
        Panel1Planta1.Controls.Add(CheckBoxh232)
        Panel1Planta1.Controls.Add(Buttonleyenda3)
        Panel1Planta1.Controls.Add(CheckBoxh233)
        Panel1Planta1.Controls.Add(Panelcom3)
        Panel1Planta1.Controls.Add(CheckBoxh229)
        Panel1Planta1.Controls.Add(Label7)
        Panel1Planta1.Controls.Add(Buttonleyenda2)
        Panel1Planta1.Controls.Add(CheckBoxB20)
        Panel1Planta1.Controls.Add(Label6)
        Panel1Planta1.Controls.Add(CheckBoxB18)
        Panel1Planta1.Controls.Add(Buttonleyenda1)
        Panel1Planta1.Controls.Add(CheckBoxB16)
        Panel1Planta1.Controls.Add(Label11)
        Panel1Planta1.Controls.Add(CheckBoxB14)
        Panel1Planta1.Controls.Add(Panel1izqlat)
        Panel1Planta1.Controls.Add(CheckBoxB12)
        Panel1Planta1.Controls.Add(Panel1arriba1)
        Panel1Planta1.Controls.Add(Panelbarco4)
        Panel1Planta1.Controls.Add(CheckBoxh167)
        Panel1Planta1.Controls.Add(Panelbarco3)
        Panel1Planta1.Controls.Add(Panel1arriba2)
        Panel1Planta1.Controls.Add(CheckBoxB19)
        Panel1Planta1.Controls.Add(CheckBoxh166)
        Panel1Planta1.Controls.Add(CheckBoxB17)
        Panel1Planta1.Controls.Add(CheckBoxh164)
        Panel1Planta1.Controls.Add(CheckBoxB15)
        Panel1Planta1.Controls.Add(Panel1iqzabaj)
        Panel1Planta1.Controls.Add(CheckBoxB13)
        Panel1Planta1.Controls.Add(CheckBoxh162)
        Panel1Planta1.Controls.Add(CheckBoxB11)
        Panel1Planta1.Controls.Add(Panel1iqzabaj2)
        Panel1Planta1.Controls.Add(CheckBoxh206)
        Panel1Planta1.Controls.Add(CheckBoxh160)
        Panel1Planta1.Controls.Add(CheckBoxB10)
        Panel1Planta1.Controls.Add(CheckBoxh116)
        Panel1Planta1.Controls.Add(CheckBoxB8)
        Panel1Planta1.Controls.Add(CheckBoxh158)
        Panel1Planta1.Controls.Add(CheckBoxB6)
        Panel1Planta1.Controls.Add(CheckBoxh118)
        Panel1Planta1.Controls.Add(CheckBoxB4)
        Panel1Planta1.Controls.Add(CheckBoxh156)
        Panel1Planta1.Controls.Add(CheckBoxB2)
        Panel1Planta1.Controls.Add(CheckBoxh120)
        Panel1Planta1.Controls.Add(Panelbarco2)
        Panel1Planta1.Controls.Add(CheckBoxh165)
        Panel1Planta1.Controls.Add(Panelbarco1)
        Panel1Planta1.Controls.Add(Panel1dchlat)
        Panel1Planta1.Controls.Add(CheckBoxB9)
        Panel1Planta1.Controls.Add(CheckBoxh163)
        Panel1Planta1.Controls.Add(CheckBoxB7)
        Panel1Planta1.Controls.Add(Panel1dchabaj2)
        Panel1Planta1.Controls.Add(CheckBoxB5)
        Panel1Planta1.Controls.Add(CheckBoxh161)
        Panel1Planta1.Controls.Add(CheckBoxB3)
        Panel1Planta1.Controls.Add(Panel1dchabaj)
        Panel1Planta1.Controls.Add(CheckBoxB1)
        Panel1Planta1.Controls.Add(CheckBoxh159)
        Panel1Planta1.Controls.Add(Label1)
        Panel1Planta1.Controls.Add(CheckBoxh157)
        Panel1Planta1.Controls.Add(Panel2izqlat)
        Panel1Planta1.Controls.Add(CheckBoxh251)
        Panel1Planta1.Controls.Add(CheckBoxh155)
        Panel1Planta1.Controls.Add(Panel2arriba1)
        Panel1Planta1.Controls.Add(CheckBoxh154)
        Panel1Planta1.Controls.Add(CheckBoxh261)
        Panel1Planta1.Controls.Add(CheckBoxh153)
        Panel1Planta1.Controls.Add(CheckBoxh260)
        Panel1Planta1.Controls.Add(CheckBoxh152)
        Panel1Planta1.Controls.Add(CheckBoxh259)
        Panel1Planta1.Controls.Add(CheckBoxhs1)
        Panel1Planta1.Controls.Add(Panel2iqzabaj)
        Panel1Planta1.Controls.Add(CheckBoxh151)
        Panel1Planta1.Controls.Add(CheckBoxh258)
        Panel1Planta1.Controls.Add(CheckBoxh122)
        Panel1Planta1.Controls.Add(CheckBoxh210)
        Panel1Planta1.Controls.Add(CheckBoxh150)
        Panel1Planta1.Controls.Add(CheckBoxh257)
        Panel1Planta1.Controls.Add(CheckBoxh124)
        Panel1Planta1.Controls.Add(CheckBoxh212)
        Panel1Planta1.Controls.Add(CheckBoxh109)
        Panel1Planta1.Controls.Add(CheckBoxh256)
        Panel1Planta1.Controls.Add(CheckBoxh126)
        Panel1Planta1.Controls.Add(CheckBoxh214)
        Panel1Planta1.Controls.Add(CheckBoxh110)
        Panel1Planta1.Controls.Add(Panel2dchlat)
        Panel1Planta1.Controls.Add(CheckBoxh128)
        Panel1Planta1.Controls.Add(Panel2dchabaj)
        Panel1Planta1.Controls.Add(CheckBoxh111)
        Panel1Planta1.Controls.Add(CheckBoxh254)
        Panel1Planta1.Controls.Add(CheckBoxh130)
        Panel1Planta1.Controls.Add(CheckBoxh253)
        Panel1Planta1.Controls.Add(CheckBoxh112)
        Panel1Planta1.Controls.Add(CheckBoxh218)
        Panel1Planta1.Controls.Add(CheckBoxh132)
        Panel1Planta1.Controls.Add(CheckBoxh252)
        Panel1Planta1.Controls.Add(CheckBoxh113)
        Panel1Planta1.Controls.Add(CheckBoxh220)
        Panel1Planta1.Controls.Add(CheckBoxh133)
        Panel1Planta1.Controls.Add(CheckBoxh222)
        Panel1Planta1.Controls.Add(CheckBoxh114)
        Panel1Planta1.Controls.Add(CheckBoxh224)
        Panel1Planta1.Controls.Add(CheckBoxhss)
        Panel1Planta1.Controls.Add(CheckBoxh226)
        Panel1Planta1.Controls.Add(CheckBoxh115)
        Panel1Planta1.Controls.Add(CheckBoxh228)
        Panel1Planta1.Controls.Add(CheckBoxh134)
        Panel1Planta1.Controls.Add(CheckBoxh234)
        Panel1Planta1.Controls.Add(CheckBoxh107)
        Panel1Planta1.Controls.Add(CheckBoxh209)
        Panel1Planta1.Controls.Add(CheckBoxh136)
        Panel1Planta1.Controls.Add(CheckBoxh230)
        Panel1Planta1.Controls.Add(CheckBoxh105)
        Panel1Planta1.Controls.Add(CheckBoxh208)
        Panel1Planta1.Controls.Add(CheckBoxh138)
        Panel1Planta1.Controls.Add(CheckBoxh236)
        Panel1Planta1.Controls.Add(CheckBoxh103)
        Panel1Planta1.Controls.Add(CheckBoxh238)
        Panel1Planta1.Controls.Add(CheckBoxh140)
        Panel1Planta1.Controls.Add(CheckBoxh240)
        Panel1Planta1.Controls.Add(CheckBoxh101)
        Panel1Planta1.Controls.Add(CheckBoxh242)
        Panel1Planta1.Controls.Add(CheckBoxh142)
        Panel1Planta1.Controls.Add(CheckBoxh244)
        Panel1Planta1.Controls.Add(CheckBoxh144)
        Panel1Planta1.Controls.Add(CheckBoxh246)
        Panel1Planta1.Controls.Add(CheckBoxh146)
        Panel1Planta1.Controls.Add(CheckBoxh248)
        Panel1Planta1.Controls.Add(CheckBoxh108)
        Panel1Planta1.Controls.Add(CheckBoxh205)
        Panel1Planta1.Controls.Add(CheckBoxh148)
        Panel1Planta1.Controls.Add(CheckBoxh250)
        Panel1Planta1.Controls.Add(CheckBoxh106)
        Panel1Planta1.Controls.Add(CheckBoxh204)
        Panel1Planta1.Controls.Add(CheckBoxh117)
        Panel1Planta1.Controls.Add(CheckBoxh213)
        Panel1Planta1.Controls.Add(CheckBoxh104)
        Panel1Planta1.Controls.Add(CheckBoxh203)
        Panel1Planta1.Controls.Add(CheckBoxh119)
        Panel1Planta1.Controls.Add(CheckBoxh215)
        Panel1Planta1.Controls.Add(CheckBoxh102)
        Panel1Planta1.Controls.Add(CheckBoxh202)
        Panel1Planta1.Controls.Add(CheckBoxh121)
        Panel1Planta1.Controls.Add(CheckBoxh217)
        Panel1Planta1.Controls.Add(CheckBoxh123)
        Panel1Planta1.Controls.Add(CheckBoxh201)
        Panel1Planta1.Controls.Add(CheckBoxh125)
        Panel1Planta1.Controls.Add(CheckBoxh219)
        Panel1Planta1.Controls.Add(CheckBoxh149)
        Panel1Planta1.Controls.Add(CheckBoxh221)
        Panel1Planta1.Controls.Add(CheckBoxh127)
        Panel1Planta1.Controls.Add(CheckBoxh249)
        Panel1Planta1.Controls.Add(CheckBoxh147)
        Panel1Planta1.Controls.Add(CheckBoxh223)
        Panel1Planta1.Controls.Add(CheckBoxh129)
        Panel1Planta1.Controls.Add(CheckBoxh247)
        Panel1Planta1.Controls.Add(CheckBoxh145)
        Panel1Planta1.Controls.Add(CheckBoxh245)
        Panel1Planta1.Controls.Add(CheckBoxh131)
        Panel1Planta1.Controls.Add(CheckBoxh227)
        Panel1Planta1.Controls.Add(CheckBoxh143)
        Panel1Planta1.Controls.Add(CheckBoxh243)
        Panel1Planta1.Controls.Add(CheckBoxhdominicos)
        Panel1Planta1.Controls.Add(CheckBoxh231)
        Panel1Planta1.Controls.Add(CheckBoxh141)
        Panel1Planta1.Controls.Add(CheckBoxh241)
        Panel1Planta1.Controls.Add(CheckBoxh135)
        Panel1Planta1.Controls.Add(CheckBoxh235)
        Panel1Planta1.Controls.Add(CheckBoxh139)
        Panel1Planta1.Controls.Add(CheckBoxh239)
        Panel1Planta1.Controls.Add(CheckBoxh137)
        Panel1Planta1.Controls.Add(CheckBoxh237)
        Panel1Planta1.Dock = DockStyle.Top
        Panel1Planta1.Location = New Point(10, 124)
        Panel1Planta1.Name = "Panel1Planta1"
        Panel1Planta1.Size = New Size(1233, 705)
        Panel1Planta1.TabIndex = 131
        '
        'CheckBoxh211
        '
        CheckBoxh211.AutoSize = True
        CheckBoxh211.Enabled = False
        CheckBoxh211.Location = New Point(89, 371)
        CheckBoxh211.Name = "CheckBoxh211"
        CheckBoxh211.Size = New Size(15, 14)
        CheckBoxh211.TabIndex = 176
        CheckBoxh211.UseVisualStyleBackColor = True
        '
        'CheckBoxh255
        '
        CheckBoxh255.AutoSize = True
        CheckBoxh255.Enabled = False
        CheckBoxh255.Location = New Point(1005, 487)
        CheckBoxh255.Name = "CheckBoxh255"
        CheckBoxh255.Size = New Size(15, 14)
        CheckBoxh255.TabIndex = 175
        CheckBoxh255.UseVisualStyleBackColor = True
        '
        'CheckBoxh225
        '
        CheckBoxh225.AutoSize = True
        CheckBoxh225.Location = New Point(383, 371)
        CheckBoxh225.Name = "CheckBoxh225"
        CheckBoxh225.Size = New Size(15, 14)
        CheckBoxh225.TabIndex = 174
        CheckBoxh225.UseVisualStyleBackColor = True
        '
        'CheckBoxh207
        '
        CheckBoxh207.AutoSize = True
        CheckBoxh207.Location = New Point(9, 459)
        CheckBoxh207.Name = "CheckBoxh207"
        CheckBoxh207.Size = New Size(15, 14)
        CheckBoxh207.TabIndex = 173
        CheckBoxh207.UseVisualStyleBackColor = True
        '
        'Label29
        '
        Label29.AutoSize = True
        Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label29.ForeColor = System.Drawing.Color.Black
        Label29.Location = New System.Drawing.Point(1067, 6)
        Label29.Name = "Label29"
        Label29.Size = New System.Drawing.Size(54, 15)
        Label29.TabIndex = 172
        Label29.Text = "Leyenda"
        '
        'Panel9
        '
        Panel9.BorderStyle = BorderStyle.Fixed3D
        Panel9.Controls.Add(Label28)
        Panel9.Controls.Add(TextBoxObservaPis)
        Panel9.Controls.Add(ComboBoxsup)
        Panel9.Controls.Add(ComboBoxcuna)
        Panel9.Controls.Add(CheckBoxConCuna)
        Panel9.Controls.Add(CheckBoxconsup)
        Panel9.Controls.Add(ComboBoxUsoReducido)
        Panel9.Controls.Add(CheckBoxConUsoRed)
        Panel9.Location = New Point(206, 487)
        Panel9.Name = "Panel9"
        Panel9.Size = New Size(460, 102)
        Panel9.TabIndex = 171
        '
        'Label28
        '
        Label28.AutoSize = True
        Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label28.ForeColor = System.Drawing.Color.Black
        Label28.Location = New System.Drawing.Point(190, 7)
        Label28.Name = "Label28"
        Label28.Size = New System.Drawing.Size(138, 16)
        Label28.TabIndex = 176
        Label28.Text = "Observación pisos"
        '
        'TextBoxObservaPis
        '
        TextBoxObservaPis.Location = New Point(191, 26)
        TextBoxObservaPis.MaxLength = 250
        TextBoxObservaPis.Multiline = True
        TextBoxObservaPis.Name = "TextBoxObservaPis"
        TextBoxObservaPis.Size = New Size(243, 58)
        TextBoxObservaPis.TabIndex = 175
        '
        'ComboBoxsup
        '
        ComboBoxsup.DropDownStyle = ComboBoxStyle.DropDownList
        ComboBoxsup.FormattingEnabled = True
        ComboBoxsup.Items.AddRange(New Object() {"1", "2", "3"})
        ComboBoxsup.Location = New Point(129, 35)
        ComboBoxsup.Name = "ComboBoxsup"
        ComboBoxsup.Size = New Size(36, 21)
        ComboBoxsup.TabIndex = 174
        '
        'ComboBoxcuna
        '
        ComboBoxcuna.DropDownStyle = ComboBoxStyle.DropDownList
        ComboBoxcuna.FormattingEnabled = True
        ComboBoxcuna.Items.AddRange(New Object() {"1", "2", "3"})
        ComboBoxcuna.Location = New Point(129, 63)
        ComboBoxcuna.Name = "ComboBoxcuna"
        ComboBoxcuna.Size = New Size(36, 21)
        ComboBoxcuna.TabIndex = 173
        '
        'CheckBoxConCuna
        '
        CheckBoxConCuna.AutoSize = True
        CheckBoxConCuna.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CheckBoxConCuna.ForeColor = System.Drawing.Color.Black
        CheckBoxConCuna.Location = New Point(4, 64)
        CheckBoxConCuna.Name = "CheckBoxConCuna"
        CheckBoxConCuna.Size = New Size(105, 20)
        CheckBoxConCuna.TabIndex = 172
        CheckBoxConCuna.Text = "Poner cuna"
        CheckBoxConCuna.UseVisualStyleBackColor = True
        '
        'CheckBoxconsup
        '
        CheckBoxconsup.AutoSize = True
        CheckBoxconsup.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CheckBoxconsup.ForeColor = System.Drawing.Color.Black
        CheckBoxconsup.Location = New Point(3, 38)
        CheckBoxconsup.Name = "CheckBoxconsup"
        CheckBoxconsup.Size = New Size(127, 20)
        CheckBoxconsup.TabIndex = 171
        CheckBoxconsup.Text = "Con supletoria"
        CheckBoxconsup.UseVisualStyleBackColor = True
        '
        'ComboBoxUsoReducido
        '
        ComboBoxUsoReducido.FormattingEnabled = True
        ComboBoxUsoReducido.Items.AddRange(New Object() {"1", "2", "3", "4"})
        ComboBoxUsoReducido.Location = New Point(129, 8)
        ComboBoxUsoReducido.Name = "ComboBoxUsoReducido"
        ComboBoxUsoReducido.Size = New Size(36, 21)
        ComboBoxUsoReducido.TabIndex = 170
        '
        'CheckBoxConUsoRed
        '
        CheckBoxConUsoRed.AutoSize = True
        CheckBoxConUsoRed.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CheckBoxConUsoRed.ForeColor = System.Drawing.Color.Black
        CheckBoxConUsoRed.Location = New Point(3, 9)
        CheckBoxConUsoRed.Name = "CheckBoxConUsoRed"
        CheckBoxConUsoRed.Size = New Size(120, 20)
        CheckBoxConUsoRed.TabIndex = 169
        CheckBoxConUsoRed.Text = "Uso reducido"
        CheckBoxConUsoRed.UseVisualStyleBackColor = True
        '
        'Label20
        '
        Label20.AutoSize = True
        Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label20.ForeColor = System.Drawing.Color.Black
        Label20.Location = New System.Drawing.Point(1107, 219)
        Label20.Name = "Label20"
        Label20.Size = New System.Drawing.Size(117, 15)
        Label20.TabIndex = 168
        Label20.Text = "Habitación sugerida"
        Label20.Visible = False
        '
        'Button6
        '
        Button6.BackColor = System.Drawing.Color.DarkRed
        Button6.ForeColor = System.Drawing.Color.White
        Button6.Location = New System.Drawing.Point(1066, 217)
        Button6.Name = "Button6"
        Button6.Size = New System.Drawing.Size(32, 20)
        Button6.TabIndex = 167
        Button6.Text = "00"
        Button6.UseVisualStyleBackColor = False
        Button6.Visible = False
        '
        'Label25
        '
        Label25.AutoSize = True
        Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label25.ForeColor = System.Drawing.Color.Black
        Label25.Location = New System.Drawing.Point(1038, 376)
        Label25.Name = "Label25"
        Label25.Size = New System.Drawing.Size(54, 15)
        Label25.TabIndex = 136
        Label25.Text = "Leyenda"
        '
        'DataGridViewtotales2
        '
        DataGridViewtotales2.AllowUserToAddRows = False
        DataGridViewtotales2.AllowUserToDeleteRows = False
        DataGridViewtotales2.BackgroundColor = System.Drawing.Color.White
        DataGridViewtotales2.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewtotales2.EnableHeadersVisualStyles = False
        DataGridViewtotales2.Location = New Point(176, 171)
        DataGridViewtotales2.Name = "DataGridViewtotales2"
        DataGridViewtotales2.ReadOnly = True
        DataGridViewtotales2.RowHeadersWidth = 25
        DataGridViewtotales2.Size = New Size(737, 195)
        DataGridViewtotales2.TabIndex = 166
        DataGridViewtotales2.Visible = False
        '
        'Panel12
        '
        Panel12.BorderStyle = BorderStyle.FixedSingle
        Panel12.Controls.Add(Label13)
        Panel12.Controls.Add(Label17)
        Panel12.Controls.Add(Label42)
        Panel12.Controls.Add(Label40)
        Panel12.Controls.Add(Label39)
        Panel12.Location = New Point(1041, 394)
        Panel12.Name = "Panel12"
        Panel12.Size = New Size(169, 116)
        Panel12.TabIndex = 135
        '
        'Label13
        '
        Label13.AutoSize = True
        Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label13.ForeColor = System.Drawing.Color.Black
        Label13.Location = New System.Drawing.Point(6, 83)
        Label13.Name = "Label13"
        Label13.Size = New System.Drawing.Size(93, 15)
        Label13.TabIndex = 144
        Label13.Text = "CZ = Vistas cruz"
        '
        'Label17
        '
        Label17.AutoSize = True
        Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label17.ForeColor = System.Drawing.Color.Black
        Label17.Location = New System.Drawing.Point(6, 64)
        Label17.Name = "Label17"
        Label17.Size = New System.Drawing.Size(81, 15)
        Label17.TabIndex = 143
        Label17.Text = "IV = Invitación"
        '
        'Label42
        '
        Label42.AutoSize = True
        Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label42.ForeColor = System.Drawing.Color.Black
        Label42.Location = New System.Drawing.Point(6, 45)
        Label42.Name = "Label42"
        Label42.Size = New System.Drawing.Size(144, 15)
        Label42.TabIndex = 142
        Label42.Text = "SLL= Con silla de ruedas"
        '
        'Label40
        '
        Label40.AutoSize = True
        Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label40.ForeColor = System.Drawing.Color.Black
        Label40.Location = New System.Drawing.Point(6, 26)
        Label40.Name = "Label40"
        Label40.Size = New System.Drawing.Size(64, 15)
        Label40.TabIndex = 140
        Label40.Text = "Cu = Cuna"
        '
        'Label39
        '
        Label39.AutoSize = True
        Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label39.ForeColor = System.Drawing.Color.Black
        Label39.Location = New System.Drawing.Point(6, 7)
        Label39.Name = "Label39"
        Label39.Size = New System.Drawing.Size(125, 15)
        Label39.TabIndex = 139
        Label39.Text = "Sp = Cama supletoria"
        '
        'CheckBoxversaignados
        '
        CheckBoxversaignados.AutoSize = True
        CheckBoxversaignados.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CheckBoxversaignados.ForeColor = System.Drawing.Color.Black
        CheckBoxversaignados.Location = New Point(718, 145)
        CheckBoxversaignados.Name = "CheckBoxversaignados"
        CheckBoxversaignados.Size = New Size(149, 20)
        CheckBoxversaignados.TabIndex = 165
        CheckBoxversaignados.Text = "Ver ya asignadas"
        CheckBoxversaignados.UseVisualStyleBackColor = True
        '
        'CheckBoxverpendientes
        '
        CheckBoxverpendientes.AutoSize = True
        CheckBoxverpendientes.Checked = True
        CheckBoxverpendientes.CheckState = CheckState.Checked
        CheckBoxverpendientes.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CheckBoxverpendientes.ForeColor = System.Drawing.Color.Black
        CheckBoxverpendientes.Location = New Point(512, 145)
        CheckBoxverpendientes.Name = "CheckBoxverpendientes"
        CheckBoxverpendientes.Size = New Size(210, 20)
        CheckBoxverpendientes.TabIndex = 164
        CheckBoxverpendientes.Text = "Ver pendientes de asignar"
        CheckBoxverpendientes.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Label12.AutoSize = True
        Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label12.ForeColor = System.Drawing.Color.Black
        Label12.Location = New System.Drawing.Point(1107, 188)
        Label12.Name = "Label12"
        Label12.Size = New System.Drawing.Size(122, 15)
        Label12.TabIndex = 163
        Label12.Text = "Chkin misma reserva"
        '
        'Button3
        '
        Button3.BackColor = System.Drawing.Color.NavajoWhite
        Button3.ForeColor = System.Drawing.Color.Black
        Button3.Location = New System.Drawing.Point(1066, 186)
        Button3.Name = "Button3"
        Button3.Size = New System.Drawing.Size(32, 20)
        Button3.TabIndex = 162
        Button3.Text = "00"
        Button3.UseVisualStyleBackColor = False
        '
        'CheckBoxh216
        '
        CheckBoxh216.AutoSize = True
        CheckBoxh216.Location = New Point(206, 467)
        CheckBoxh216.Name = "CheckBoxh216"
        CheckBoxh216.Size = New Size(15, 14)
        CheckBoxh216.TabIndex = 161
        CheckBoxh216.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Label3.AutoSize = True
        Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label3.ForeColor = System.Drawing.Color.Black
        Label3.Location = New System.Drawing.Point(1107, 79)
        Label3.Name = "Label3"
        Label3.Size = New System.Drawing.Size(67, 15)
        Label3.TabIndex = 160
        Label3.Text = "Libre sucia"
        '
        'Button5
        '
        Button5.BackColor = System.Drawing.Color.Violet
        Button5.Location = New System.Drawing.Point(1066, 78)
        Button5.Name = "Button5"
        Button5.Size = New System.Drawing.Size(32, 20)
        Button5.TabIndex = 159
        Button5.Text = "00"
        Button5.UseVisualStyleBackColor = False
        '
        'Label21
        '
        Label21.AutoSize = True
        Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label21.ForeColor = System.Drawing.Color.Black
        Label21.Location = New System.Drawing.Point(1107, 107)
        Label21.Name = "Label21"
        Label21.Size = New System.Drawing.Size(96, 15)
        Label21.TabIndex = 158
        Label21.Text = "No selecionable"
        '
        'Button4
        '
        Button4.BackColor = System.Drawing.Color.LightGray
        Button4.Location = New System.Drawing.Point(1066, 105)
        Button4.Name = "Button4"
        Button4.Size = New System.Drawing.Size(32, 20)
        Button4.TabIndex = 157
        Button4.Text = "00"
        Button4.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Label2.AutoSize = True
        Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label2.ForeColor = System.Drawing.Color.Black
        Label2.Location = New System.Drawing.Point(1107, 160)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(125, 15)
        Label2.TabIndex = 134
        Label2.Text = "Selec. misma reserva"
        '
        'Button1
        '
        Button1.BackColor = System.Drawing.Color.Yellow
        Button1.ForeColor = System.Drawing.Color.Black
        Button1.Location = New System.Drawing.Point(1066, 159)
        Button1.Name = "Button1"
        Button1.Size = New System.Drawing.Size(32, 20)
        Button1.TabIndex = 133
        Button1.Text = "00"
        Button1.UseVisualStyleBackColor = False
        '
        'CheckBoxh132
        '
        CheckBoxh132.AutoSize = True
        CheckBoxh132.Location = New Point(492, 107)
        CheckBoxh132.Name = "CheckBoxh132"
        CheckBoxh132.Size = New Size(15, 14)
        CheckBoxh132.TabIndex = 47
        CheckBoxh132.UseVisualStyleBackColor = True
        '
        'CheckBoxh113
        '
        CheckBoxh113.AutoSize = True
        CheckBoxh113.Location = New Point(69, 78)
        CheckBoxh113.Name = "CheckBoxh113"
        CheckBoxh113.Size = New Size(15, 14)
        CheckBoxh113.TabIndex = 90
        CheckBoxh113.UseVisualStyleBackColor = True
        '
        'CheckBoxh133
        '
        CheckBoxh133.AutoSize = True
        CheckBoxh133.Location = New Point(595, 107)
        CheckBoxh133.Name = "CheckBoxh133"
        CheckBoxh133.Size = New Size(15, 14)
        CheckBoxh133.TabIndex = 48
        CheckBoxh133.UseVisualStyleBackColor = True
        '
        'CheckBoxh114
        '
        CheckBoxh114.AutoSize = True
        CheckBoxh114.Location = New Point(69, 49)
        CheckBoxh114.Name = "CheckBoxh114"
        CheckBoxh114.Size = New Size(15, 14)
        CheckBoxh114.TabIndex = 89
        CheckBoxh114.UseVisualStyleBackColor = True
        '
        'CheckBoxhss
        '
        CheckBoxhss.AutoSize = True
        CheckBoxhss.Location = New Point(546, 107)
        CheckBoxhss.Name = "CheckBoxhss"
        CheckBoxhss.Size = New Size(15, 14)
        CheckBoxhss.TabIndex = 49
        CheckBoxhss.UseVisualStyleBackColor = True
        CheckBoxhss.Visible = False
        '
        'CheckBoxh115
        '
        CheckBoxh115.AutoSize = True
        CheckBoxh115.Location = New Point(69, 21)
        CheckBoxh115.Name = "CheckBoxh115"
        CheckBoxh115.Size = New Size(15, 14)
        CheckBoxh115.TabIndex = 88
        CheckBoxh115.UseVisualStyleBackColor = True
        '
        'CheckBoxh134
        '
        CheckBoxh134.AutoSize = True
        CheckBoxh134.Location = New Point(638, 107)
        CheckBoxh134.Name = "CheckBoxh134"
        CheckBoxh134.Size = New Size(15, 14)
        CheckBoxh134.TabIndex = 50
        CheckBoxh134.UseVisualStyleBackColor = True
        '
        'CheckBoxh107
        '
        CheckBoxh107.AutoSize = True
        CheckBoxh107.Location = New Point(139, 221)
        CheckBoxh107.Name = "CheckBoxh107"
        CheckBoxh107.Size = New Size(15, 14)
        CheckBoxh107.TabIndex = 87
        CheckBoxh107.UseVisualStyleBackColor = True
        '
        'CheckBoxh136
        '
        CheckBoxh136.AutoSize = True
        CheckBoxh136.Location = New Point(676, 107)
        CheckBoxh136.Name = "CheckBoxh136"
        CheckBoxh136.Size = New Size(15, 14)
        CheckBoxh136.TabIndex = 51
        CheckBoxh136.UseVisualStyleBackColor = True
        '
        'CheckBoxh105
        '
        CheckBoxh105.AutoSize = True
        CheckBoxh105.Location = New Point(105, 221)
        CheckBoxh105.Name = "CheckBoxh105"
        CheckBoxh105.Size = New Size(15, 14)
        CheckBoxh105.TabIndex = 86
        CheckBoxh105.UseVisualStyleBackColor = True
        '
        'CheckBoxh138
        '
        CheckBoxh138.AutoSize = True
        CheckBoxh138.Location = New Point(713, 107)
        CheckBoxh138.Name = "CheckBoxh138"
        CheckBoxh138.Size = New Size(15, 14)
        CheckBoxh138.TabIndex = 52
        CheckBoxh138.UseVisualStyleBackColor = True
        '
        'CheckBoxh103
        '
        CheckBoxh103.AutoSize = True
        CheckBoxh103.Location = New Point(67, 221)
        CheckBoxh103.Name = "CheckBoxh103"
        CheckBoxh103.Size = New Size(15, 14)
        CheckBoxh103.TabIndex = 85
        CheckBoxh103.UseVisualStyleBackColor = True
        '
        'CheckBoxh140
        '
        CheckBoxh140.AutoSize = True
        CheckBoxh140.Location = New Point(756, 107)
        CheckBoxh140.Name = "CheckBoxh140"
        CheckBoxh140.Size = New Size(15, 14)
        CheckBoxh140.TabIndex = 53
        CheckBoxh140.UseVisualStyleBackColor = True
        '
        'CheckBoxh101
        '
        CheckBoxh101.AutoSize = True
        CheckBoxh101.Location = New Point(30, 221)
        CheckBoxh101.Name = "CheckBoxh101"
        CheckBoxh101.Size = New Size(15, 14)
        CheckBoxh101.TabIndex = 84
        CheckBoxh101.UseVisualStyleBackColor = True
        '
        'CheckBoxh142
        '
        CheckBoxh142.AutoSize = True
        CheckBoxh142.Location = New Point(814, 107)
        CheckBoxh142.Name = "CheckBoxh142"
        CheckBoxh142.Size = New Size(15, 14)
        CheckBoxh142.TabIndex = 54
        CheckBoxh142.UseVisualStyleBackColor = True
        '
        'CheckBoxh144
        '
        CheckBoxh144.AutoSize = True
        CheckBoxh144.Location = New Point(854, 107)
        CheckBoxh144.Name = "CheckBoxh144"
        CheckBoxh144.Size = New Size(15, 14)
        CheckBoxh144.TabIndex = 55
        CheckBoxh144.UseVisualStyleBackColor = True
        '
        'CheckBoxh146
        '
        CheckBoxh146.AutoSize = True
        CheckBoxh146.Location = New Point(894, 109)
        CheckBoxh146.Name = "CheckBoxh146"
        CheckBoxh146.Size = New Size(15, 14)
        CheckBoxh146.TabIndex = 56
        CheckBoxh146.UseVisualStyleBackColor = True
        '
        'CheckBoxh148
        '
        CheckBoxh148.AutoSize = True
        CheckBoxh148.Location = New Point(937, 107)
        CheckBoxh148.Name = "CheckBoxh148"
        CheckBoxh148.Size = New Size(15, 14)
        CheckBoxh148.TabIndex = 57
        CheckBoxh148.UseVisualStyleBackColor = True
        '
        'CheckBoxh106
        '
        CheckBoxh106.AutoSize = True
        CheckBoxh106.Location = New Point(105, 311)
        CheckBoxh106.Name = "CheckBoxh106"
        CheckBoxh106.Size = New Size(15, 14)
        CheckBoxh106.TabIndex = 80
        CheckBoxh106.UseVisualStyleBackColor = True
        '
        'CheckBoxh117
        '
        CheckBoxh117.AutoSize = True
        CheckBoxh117.Location = New Point(155, 15)
        CheckBoxh117.Name = "CheckBoxh117"
        CheckBoxh117.Size = New Size(15, 14)
        CheckBoxh117.TabIndex = 58
        CheckBoxh117.UseVisualStyleBackColor = True
        '
        'CheckBoxh104
        '
        CheckBoxh104.AutoSize = True
        CheckBoxh104.Location = New Point(67, 311)
        CheckBoxh104.Name = "CheckBoxh104"
        CheckBoxh104.Size = New Size(15, 14)
        CheckBoxh104.TabIndex = 79
        CheckBoxh104.UseVisualStyleBackColor = True
        '
        'CheckBoxh119
        '
        CheckBoxh119.AutoSize = True
        CheckBoxh119.Location = New Point(190, 15)
        CheckBoxh119.Name = "CheckBoxh119"
        CheckBoxh119.Size = New Size(15, 14)
        CheckBoxh119.TabIndex = 59
        CheckBoxh119.UseVisualStyleBackColor = True
        '
        'CheckBoxh102
        '
        CheckBoxh102.AutoSize = True
        CheckBoxh102.Location = New Point(30, 311)
        CheckBoxh102.Name = "CheckBoxh102"
        CheckBoxh102.Size = New Size(15, 14)
        CheckBoxh102.TabIndex = 78
        CheckBoxh102.UseVisualStyleBackColor = True
        '
        'CheckBoxh121
        '
        CheckBoxh121.AutoSize = True
        CheckBoxh121.Location = New Point(230, 15)
        CheckBoxh121.Name = "CheckBoxh121"
        CheckBoxh121.Size = New Size(15, 14)
        CheckBoxh121.TabIndex = 60
        CheckBoxh121.UseVisualStyleBackColor = True
        '
        'CheckBoxh123
        '
        CheckBoxh123.AutoSize = True
        CheckBoxh123.Location = New Point(268, 15)
        CheckBoxh123.Name = "CheckBoxh123"
        CheckBoxh123.Size = New Size(15, 14)
        CheckBoxh123.TabIndex = 61
        CheckBoxh123.UseVisualStyleBackColor = True
        '
        'CheckBoxh125
        '
        CheckBoxh125.AutoSize = True
        CheckBoxh125.Location = New Point(331, 15)
        CheckBoxh125.Name = "CheckBoxh125"
        CheckBoxh125.Size = New Size(15, 14)
        CheckBoxh125.TabIndex = 62
        CheckBoxh125.UseVisualStyleBackColor = True
        '
        'CheckBoxh149
        '
        CheckBoxh149.AutoSize = True
        CheckBoxh149.Location = New Point(938, 15)
        CheckBoxh149.Name = "CheckBoxh149"
        CheckBoxh149.Size = New Size(15, 14)
        CheckBoxh149.TabIndex = 76
        CheckBoxh149.UseVisualStyleBackColor = True
        '
        'CheckBoxh127
        '
        CheckBoxh127.AutoSize = True
        CheckBoxh127.Location = New Point(370, 15)
        CheckBoxh127.Name = "CheckBoxh127"
        CheckBoxh127.Size = New Size(15, 14)
        CheckBoxh127.TabIndex = 63
        CheckBoxh127.UseVisualStyleBackColor = True
        '
        'CheckBoxh147
        '
        CheckBoxh147.AutoSize = True
        CheckBoxh147.Location = New Point(895, 14)
        CheckBoxh147.Name = "CheckBoxh147"
        CheckBoxh147.Size = New Size(15, 14)
        CheckBoxh147.TabIndex = 75
        CheckBoxh147.UseVisualStyleBackColor = True
        '
        'CheckBoxh129
        '
        CheckBoxh129.AutoSize = True
        CheckBoxh129.Location = New Point(410, 15)
        CheckBoxh129.Name = "CheckBoxh129"
        CheckBoxh129.Size = New Size(15, 14)
        CheckBoxh129.TabIndex = 64
        CheckBoxh129.UseVisualStyleBackColor = True
        '
        'CheckBoxh145
        '
        CheckBoxh145.AutoSize = True
        CheckBoxh145.Location = New Point(855, 15)
        CheckBoxh145.Name = "CheckBoxh145"
        CheckBoxh145.Size = New Size(15, 14)
        CheckBoxh145.TabIndex = 74
        CheckBoxh145.UseVisualStyleBackColor = True
        '
        'CheckBoxh131
        '
        CheckBoxh131.AutoSize = True
        CheckBoxh131.Location = New Point(452, 15)
        CheckBoxh131.Name = "CheckBoxh131"
        CheckBoxh131.Size = New Size(15, 14)
        CheckBoxh131.TabIndex = 65
        CheckBoxh131.UseVisualStyleBackColor = True
        '
        'CheckBoxh143
        '
        CheckBoxh143.AutoSize = True
        CheckBoxh143.Location = New Point(815, 15)
        CheckBoxh143.Name = "CheckBoxh143"
        CheckBoxh143.Size = New Size(15, 14)
        CheckBoxh143.TabIndex = 73
        CheckBoxh143.UseVisualStyleBackColor = True
        '
        'CheckBoxhdominicos
        '
        CheckBoxhdominicos.AutoSize = True
        CheckBoxhdominicos.Location = New Point(547, 15)
        CheckBoxhdominicos.Name = "CheckBoxhdominicos"
        CheckBoxhdominicos.Size = New Size(15, 14)
        CheckBoxhdominicos.TabIndex = 68
        CheckBoxhdominicos.UseVisualStyleBackColor = True
        CheckBoxhdominicos.Visible = False
        '
        'CheckBoxh141
        '
        CheckBoxh141.AutoSize = True
        CheckBoxh141.Location = New Point(757, 15)
        CheckBoxh141.Name = "CheckBoxh141"
        CheckBoxh141.Size = New Size(15, 14)
        CheckBoxh141.TabIndex = 72
        CheckBoxh141.UseVisualStyleBackColor = True
        '
        'CheckBoxh135
        '
        CheckBoxh135.AutoSize = True
        CheckBoxh135.Location = New Point(639, 15)
        CheckBoxh135.Name = "CheckBoxh135"
        CheckBoxh135.Size = New Size(15, 14)
        CheckBoxh135.TabIndex = 69
        CheckBoxh135.UseVisualStyleBackColor = True
        '
        'CheckBoxh139
        '
        CheckBoxh139.AutoSize = True
        CheckBoxh139.Location = New Point(717, 15)
        CheckBoxh139.Name = "CheckBoxh139"
        CheckBoxh139.Size = New Size(15, 14)
        CheckBoxh139.TabIndex = 71
        CheckBoxh139.UseVisualStyleBackColor = True
        '
        'CheckBoxh137
        '
        CheckBoxh137.AutoSize = True
        CheckBoxh137.Location = New Point(680, 15)
        CheckBoxh137.Name = "CheckBoxh137"
        CheckBoxh137.Size = New Size(15, 14)
        CheckBoxh137.TabIndex = 70
        CheckBoxh137.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Panel3.BackColor = System.Drawing.Color.LightGray
        Panel3.Dock = DockStyle.Left
        Panel3.Location = New Point(0, 124)
        Panel3.Name = "Panel3"
        Panel3.Size = New Size(10, 714)
        Panel3.TabIndex = 129
        '
        'Panel2
        '
        Panel2.BackColor = System.Drawing.Color.LightGray
        Panel2.Dock = DockStyle.Bottom
        Panel2.Location = New Point(0, 838)
        Panel2.Name = "Panel2"
        Panel2.Size = New Size(1243, 10)
        Panel2.TabIndex = 128
        '
        'Panel4
        '
        Panel4.Controls.Add(PictureBox2)
        Panel4.Dock = DockStyle.Bottom
        Panel4.Location = New Point(0, 676)
        Panel4.Name = "Panel4"
        Panel4.Size = New Size(331, 48)
        Panel4.TabIndex = 2
        '
        'PictureBox2
        '
        PictureBox2.BackgroundImage = My.Resources.Resources.BTNLARGOactpre
        PictureBox2.BackgroundImageLayout = ImageLayout.Stretch
        PictureBox2.Location = New Point(6, 6)
        PictureBox2.Name = "PictureBox2"
        PictureBox2.Size = New Size(235, 37)
        PictureBox2.TabIndex = 66
        PictureBox2.TabStop = False
        '
        'Panelrhhabitas
        '
        Panelrhhabitas.BackColor = System.Drawing.Color.LightGray
        Panelrhhabitas.Controls.Add(DataGridViewrhhabitas)
        Panelrhhabitas.Controls.Add(Panel5)
        Panelrhhabitas.Controls.Add(Panel4)
        Panelrhhabitas.Dock = DockStyle.Right
        Panelrhhabitas.Location = New Point(1243, 124)
        Panelrhhabitas.Name = "Panelrhhabitas"
        Panelrhhabitas.Size = New Size(331, 724)
        Panelrhhabitas.TabIndex = 130
        '
        'Panel1
        '
        Panel1.BackColor = System.Drawing.Color.LightGray
        Panel1.Controls.Add(Panel8)
        Panel1.Controls.Add(PictureBox3)
        Panel1.Controls.Add(Panel6)
        Panel1.Controls.Add(Label5)
        Panel1.Controls.Add(Panel50)
        Panel1.Controls.Add(CheckBoxressolosinbaño)
        Panel1.Controls.Add(Label4)
        Panel1.Controls.Add(CheckBoxresignorabaño)
        Panel1.Controls.Add(Panel49)
        Panel1.Controls.Add(Label9)
        Panel1.Controls.Add(PictureBox1)
        Panel1.Dock = DockStyle.Top
        Panel1.Location = New Point(0, 0)
        Panel1.Name = "Panel1"
        Panel1.Size = New Size(1574, 124)
        Panel1.TabIndex = 127
        '
        'Panel8
        '
        Panel8.BackColor = System.Drawing.Color.DimGray
        Panel8.Controls.Add(Label16)
        Panel8.Controls.Add(Label10)
        Panel8.Controls.Add(Labelresdesde)
        Panel8.Controls.Add(Labelreshasta)
        Panel8.Controls.Add(PictureBox4)
        Panel8.Controls.Add(Label15)
        Panel8.Controls.Add(Labelresid)
        Panel8.Location = New Point(1135, 11)
        Panel8.Name = "Panel8"
        Panel8.Size = New Size(426, 99)
        Panel8.TabIndex = 128
        '
        'Label16
        '
        Label16.AutoSize = True
        Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label16.ForeColor = System.Drawing.Color.White
        Label16.Location = New System.Drawing.Point(3, 22)
        Label16.Name = "Label16"
        Label16.Size = New System.Drawing.Size(111, 20)
        Label16.TabIndex = 68
        Label16.Text = "Fecha salida"
        '
        'Label10
        '
        Label10.AutoSize = True
        Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label10.ForeColor = System.Drawing.Color.White
        Label10.Location = New System.Drawing.Point(3, 0)
        Label10.Name = "Label10"
        Label10.Size = New System.Drawing.Size(131, 20)
        Label10.TabIndex = 66
        Label10.Text = "Fecha entrada "
        '
        'Labelresdesde
        '
        Labelresdesde.AutoSize = True
        Labelresdesde.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Labelresdesde.ForeColor = System.Drawing.Color.White
        Labelresdesde.Location = New System.Drawing.Point(132, 0)
        Labelresdesde.Name = "Labelresdesde"
        Labelresdesde.Size = New System.Drawing.Size(99, 20)
        Labelresdesde.TabIndex = 67
        Labelresdesde.Text = "00/00/0000"
        '
        'Labelreshasta
        '
        Labelreshasta.AutoSize = True
        Labelreshasta.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Labelreshasta.ForeColor = System.Drawing.Color.White
        Labelreshasta.Location = New System.Drawing.Point(132, 22)
        Labelreshasta.Name = "Labelreshasta"
        Labelreshasta.Size = New System.Drawing.Size(99, 20)
        Labelreshasta.TabIndex = 69
        Labelreshasta.Text = "00/00/0000"
        '
        'PictureBox3
        '
        PictureBox3.BackgroundImage = My.Resources.Resources.logocruzg2
        PictureBox3.BackgroundImageLayout = ImageLayout.Stretch
        PictureBox3.Location = New System.Drawing.Point(28, 9)
        PictureBox3.Name = "PictureBox3"
        PictureBox3.Size = New System.Drawing.Size(97, 101)
        PictureBox3.TabIndex = 127
        PictureBox3.TabStop = False
        '
        'Panel6
        '
        Panel6.BorderStyle = BorderStyle.Fixed3D
        Panel6.Controls.Add(Label18)
        Panel6.Controls.Add(LabelresPAX)
    End Sub

End Class
