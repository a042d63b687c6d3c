Partial Class ReAsignarHabitaciones
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()

        Me.Label23.Location = New System.Drawing.Point(136, 12)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(125, 22)
        Me.Label23.TabIndex = 72
        Me.Label23.Text = "PAX asignados"
        '
        'LabelresPAXrest
        '
        Me.LabelresPAXrest.AutoSize = True
        Me.LabelresPAXrest.Font = New System.Drawing.Font("Noto Sans", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelresPAXrest.ForeColor = System.Drawing.Color.Black
        Me.LabelresPAXrest.Location = New System.Drawing.Point(274, 12)
        Me.LabelresPAXrest.Name = "LabelresPAXrest"
        Me.LabelresPAXrest.Size = New System.Drawing.Size(20, 22)
        Me.LabelresPAXrest.TabIndex = 73
        Me.LabelresPAXrest.Text = "0"
        '
        'CheckBoxresigancho
        '
        Me.CheckBoxresigancho.AutoSize = True
        Me.CheckBoxresigancho.Checked = True
        Me.CheckBoxresigancho.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxresigancho.Font = New System.Drawing.Font("Noto Sans", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxresigancho.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxresigancho.Location = New System.Drawing.Point(249, 160)
        Me.CheckBoxresigancho.Name = "CheckBoxresigancho"
        Me.CheckBoxresigancho.Size = New System.Drawing.Size(102, 19)
        Me.CheckBoxresigancho.TabIndex = 81
        Me.CheckBoxresigancho.Text = "Ignora ancho"
        Me.CheckBoxresigancho.UseVisualStyleBackColor = True
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Black
        Me.Label17.Location = New System.Drawing.Point(248, 106)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(66, 18)
        Me.Label17.TabIndex = 80
        Me.Label17.Text = "Ancho C."
        '
        'ComboBoxresancho
        '
        Me.ComboBoxresancho.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.ComboBoxresancho.FormattingEnabled = True
        Me.ComboBoxresancho.Items.AddRange(New Object() {"1", "2", "3", "4", "5"})
        Me.ComboBoxresancho.Location = New System.Drawing.Point(251, 126)
        Me.ComboBoxresancho.Name = "ComboBoxresancho"
        Me.ComboBoxresancho.Size = New System.Drawing.Size(63, 26)
        Me.ComboBoxresancho.TabIndex = 79
        Me.ComboBoxresancho.Text = "1"
        '
        'CheckBoxIgnoratipocama
        '
        Me.CheckBoxIgnoratipocama.AutoSize = True
        Me.CheckBoxIgnoratipocama.Checked = True
        Me.CheckBoxIgnoratipocama.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxIgnoratipocama.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxIgnoratipocama.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxIgnoratipocama.Location = New System.Drawing.Point(372, 54)
        Me.CheckBoxIgnoratipocama.Name = "CheckBoxIgnoratipocama"
        Me.CheckBoxIgnoratipocama.Size = New System.Drawing.Size(147, 22)
        Me.CheckBoxIgnoratipocama.TabIndex = 78
        Me.CheckBoxIgnoratipocama.Text = "Ignorar tipo cama"
        Me.CheckBoxIgnoratipocama.UseVisualStyleBackColor = True
        '
        'CheckBoxignorathabita
        '
        Me.CheckBoxignorathabita.AutoSize = True
        Me.CheckBoxignorathabita.Checked = True
        Me.CheckBoxignorathabita.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxignorathabita.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxignorathabita.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxignorathabita.Location = New System.Drawing.Point(372, 5)
        Me.CheckBoxignorathabita.Name = "CheckBoxignorathabita"
        Me.CheckBoxignorathabita.Size = New System.Drawing.Size(183, 22)
        Me.CheckBoxignorathabita.TabIndex = 77
        Me.CheckBoxignorathabita.Text = "Ignorar tipo habitación"
        Me.CheckBoxignorathabita.UseVisualStyleBackColor = True
        '
        'CheckBoxsincapa
        '
        Me.CheckBoxsincapa.AutoSize = True
        Me.CheckBoxsincapa.Checked = True
        Me.CheckBoxsincapa.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxsincapa.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxsincapa.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxsincapa.Location = New System.Drawing.Point(361, 158)
        Me.CheckBoxsincapa.Name = "CheckBoxsincapa"
        Me.CheckBoxsincapa.Size = New System.Drawing.Size(165, 22)
        Me.CheckBoxsincapa.TabIndex = 76
        Me.CheckBoxsincapa.Text = "Cualquier capacidad"
        Me.CheckBoxsincapa.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(358, 106)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(79, 18)
        Me.Label2.TabIndex = 75
        Me.Label2.Text = "Capacidad"
        '
        'ComboBoxcapa
        '
        Me.ComboBoxcapa.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.ComboBoxcapa.FormattingEnabled = True
        Me.ComboBoxcapa.Items.AddRange(New Object() {"1", "2", "3", "4", "5"})
        Me.ComboBoxcapa.Location = New System.Drawing.Point(361, 126)
        Me.ComboBoxcapa.Name = "ComboBoxcapa"
        Me.ComboBoxcapa.Size = New System.Drawing.Size(49, 26)
        Me.ComboBoxcapa.TabIndex = 74
        Me.ComboBoxcapa.Text = "1"
        '
        'Labelreshasta
        '
        Me.Labelreshasta.AutoSize = True
        Me.Labelreshasta.Font = New System.Drawing.Font("Noto Sans", 15.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Labelreshasta.ForeColor = System.Drawing.Color.Black
        Me.Labelreshasta.Location = New System.Drawing.Point(16, 104)
        Me.Labelreshasta.Name = "Labelreshasta"
        Me.Labelreshasta.Size = New System.Drawing.Size(132, 28)
        Me.Labelreshasta.TabIndex = 69
        Me.Labelreshasta.Text = "00/00/0000"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Noto Sans", 15.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.Location = New System.Drawing.Point(11, 71)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(138, 28)
        Me.Label16.TabIndex = 68
        Me.Label16.Text = "Fecha salida"
        '
        'Labelresdesde
        '
        Me.Labelresdesde.AutoSize = True
        Me.Labelresdesde.Font = New System.Drawing.Font("Noto Sans", 15.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Labelresdesde.ForeColor = System.Drawing.Color.Black
        Me.Labelresdesde.Location = New System.Drawing.Point(16, 38)
        Me.Labelresdesde.Name = "Labelresdesde"
        Me.Labelresdesde.Size = New System.Drawing.Size(132, 28)
        Me.Labelresdesde.TabIndex = 67
        Me.Labelresdesde.Text = "00/00/0000"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Noto Sans", 15.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(11, 6)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(163, 28)
        Me.Label10.TabIndex = 66
        Me.Label10.Text = "Fecha entrada "
        '
        'CheckBoxverpla2r
        '
        Me.CheckBoxverpla2r.AutoSize = True
        Me.CheckBoxverpla2r.Font = New System.Drawing.Font("Noto Sans", 20.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxverpla2r.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxverpla2r.Location = New System.Drawing.Point(17, 179)
        Me.CheckBoxverpla2r.Name = "CheckBoxverpla2r"
        Me.CheckBoxverpla2r.Size = New System.Drawing.Size(194, 41)
        Me.CheckBoxverpla2r.TabIndex = 63
        Me.CheckBoxverpla2r.Text = "Ver planta 2"
        Me.CheckBoxverpla2r.UseVisualStyleBackColor = True
        '
        'CheckBoxverpla1r
        '
        Me.CheckBoxverpla1r.AutoSize = True
        Me.CheckBoxverpla1r.Font = New System.Drawing.Font("Noto Sans", 20.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxverpla1r.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxverpla1r.Location = New System.Drawing.Point(17, 138)
        Me.CheckBoxverpla1r.Name = "CheckBoxverpla1r"
        Me.CheckBoxverpla1r.Size = New System.Drawing.Size(194, 41)
        Me.CheckBoxverpla1r.TabIndex = 62
        Me.CheckBoxverpla1r.Text = "Ver planta 1"
        Me.CheckBoxverpla1r.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(610, 7)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(86, 18)
        Me.Label5.TabIndex = 61
        Me.Label5.Text = "Reformadas"
        '
        'Panel50
        '
        Me.Panel50.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel50.Controls.Add(Me.CheckBoxresreforma)
        Me.Panel50.Controls.Add(Me.CheckBoxressinrefor)
        Me.Panel50.Controls.Add(Me.CheckBoxresignoraref)
        Me.Panel50.Location = New System.Drawing.Point(607, 28)
        Me.Panel50.Name = "Panel50"
        Me.Panel50.Size = New System.Drawing.Size(217, 74)
        Me.Panel50.TabIndex = 60
        '
        'CheckBoxresreforma
        '
        Me.CheckBoxresreforma.AutoSize = True
        Me.CheckBoxresreforma.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxresreforma.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxresreforma.Location = New System.Drawing.Point(9, 3)
        Me.CheckBoxresreforma.Name = "CheckBoxresreforma"
        Me.CheckBoxresreforma.Size = New System.Drawing.Size(159, 22)
        Me.CheckBoxresreforma.TabIndex = 26
        Me.CheckBoxresreforma.Text = "Ver solo reformadas"
        Me.CheckBoxresreforma.UseVisualStyleBackColor = True
        '
        'CheckBoxressinrefor
        '
        Me.CheckBoxressinrefor.AutoSize = True
        Me.CheckBoxressinrefor.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxressinrefor.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxressinrefor.Location = New System.Drawing.Point(9, 25)
        Me.CheckBoxressinrefor.Name = "CheckBoxressinrefor"
        Me.CheckBoxressinrefor.Size = New System.Drawing.Size(134, 22)
        Me.CheckBoxressinrefor.TabIndex = 25
        Me.CheckBoxressinrefor.Text = "Ver sin reformar"
        Me.CheckBoxressinrefor.UseVisualStyleBackColor = True
        '
        'CheckBoxresignoraref
        '
        Me.CheckBoxresignoraref.AutoSize = True
        Me.CheckBoxresignoraref.Checked = True
        Me.CheckBoxresignoraref.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxresignoraref.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxresignoraref.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxresignoraref.Location = New System.Drawing.Point(10, 47)
        Me.CheckBoxresignoraref.Name = "CheckBoxresignoraref"
        Me.CheckBoxresignoraref.Size = New System.Drawing.Size(96, 22)
        Me.CheckBoxresignoraref.TabIndex = 24
        Me.CheckBoxresignoraref.Text = "Ver ambas"
        Me.CheckBoxresignoraref.UseVisualStyleBackColor = True
        '
        'CheckBoxressolosinbaño
        '
        Me.CheckBoxressolosinbaño.AutoSize = True
        Me.CheckBoxressolosinbaño.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxressolosinbaño.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxressolosinbaño.Location = New System.Drawing.Point(861, 85)
        Me.CheckBoxressolosinbaño.Name = "CheckBoxressolosinbaño"
        Me.CheckBoxressolosinbaño.Size = New System.Drawing.Size(141, 22)
        Me.CheckBoxressolosinbaño.TabIndex = 59
        Me.CheckBoxressolosinbaño.Text = "Ver solo sin baño"
        Me.CheckBoxressolosinbaño.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(851, 7)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(136, 18)
        Me.Label4.TabIndex = 58
        Me.Label4.Text = "Componentes baño"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(604, 104)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(49, 18)
        Me.Label3.TabIndex = 57
        Me.Label3.Text = "Extras"
        '
        'CheckBoxignoraextras
        '
        Me.CheckBoxignoraextras.AutoSize = True
        Me.CheckBoxignoraextras.Checked = True
        Me.CheckBoxignoraextras.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxignoraextras.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxignoraextras.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxignoraextras.Location = New System.Drawing.Point(618, 204)
        Me.CheckBoxignoraextras.Name = "CheckBoxignoraextras"
        Me.CheckBoxignoraextras.Size = New System.Drawing.Size(122, 22)
        Me.CheckBoxignoraextras.TabIndex = 56
        Me.CheckBoxignoraextras.Text = "Ignorar extras"
        Me.CheckBoxignoraextras.UseVisualStyleBackColor = True
        '
        'CheckBoxresignorabaño
        '
        Me.CheckBoxresignorabaño.AutoSize = True
        Me.CheckBoxresignorabaño.Checked = True
        Me.CheckBoxresignorabaño.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxresignorabaño.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxresignorabaño.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxresignorabaño.Location = New System.Drawing.Point(861, 111)
        Me.CheckBoxresignorabaño.Name = "CheckBoxresignorabaño"
        Me.CheckBoxresignorabaño.Size = New System.Drawing.Size(266, 22)
        Me.CheckBoxresignorabaño.TabIndex = 28
        Me.CheckBoxresignorabaño.Text = "Ver todos los componentes del baño"
        Me.CheckBoxresignorabaño.UseVisualStyleBackColor = True
        '
        'Panel49
        '
        Me.Panel49.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel49.Controls.Add(Me.CheckBoxreslavabo)
        Me.Panel49.Controls.Add(Me.CheckBoxresbañera)
        Me.Panel49.Controls.Add(Me.CheckBoxresducha)
        Me.Panel49.Controls.Add(Me.CheckBoxresWC)
        Me.Panel49.Location = New System.Drawing.Point(849, 27)
        Me.Panel49.Name = "Panel49"
        Me.Panel49.Size = New System.Drawing.Size(204, 50)
        Me.Panel49.TabIndex = 55
        '
        'CheckBoxreslavabo
        '
        Me.CheckBoxreslavabo.AutoSize = True
        Me.CheckBoxreslavabo.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxreslavabo.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxreslavabo.Location = New System.Drawing.Point(91, 3)
        Me.CheckBoxreslavabo.Name = "CheckBoxreslavabo"
        Me.CheckBoxreslavabo.Size = New System.Drawing.Size(74, 22)
        Me.CheckBoxreslavabo.TabIndex = 27
        Me.CheckBoxreslavabo.Text = "Lavabo"
        Me.CheckBoxreslavabo.UseVisualStyleBackColor = True
        '
        'CheckBoxresbañera
        '
        Me.CheckBoxresbañera.AutoSize = True
        Me.CheckBoxresbañera.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxresbañera.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxresbañera.Location = New System.Drawing.Point(9, 3)
        Me.CheckBoxresbañera.Name = "CheckBoxresbañera"
        Me.CheckBoxresbañera.Size = New System.Drawing.Size(74, 22)
        Me.CheckBoxresbañera.TabIndex = 26
        Me.CheckBoxresbañera.Text = "Bañera"
        Me.CheckBoxresbañera.UseVisualStyleBackColor = True
        '
        'CheckBoxresducha
        '
        Me.CheckBoxresducha.AutoSize = True
        Me.CheckBoxresducha.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxresducha.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxresducha.Location = New System.Drawing.Point(9, 26)
        Me.CheckBoxresducha.Name = "CheckBoxresducha"
        Me.CheckBoxresducha.Size = New System.Drawing.Size(70, 22)
        Me.CheckBoxresducha.TabIndex = 25
        Me.CheckBoxresducha.Text = "Ducha"
        Me.CheckBoxresducha.UseVisualStyleBackColor = True
        '
        'CheckBoxresWC
        '
        Me.CheckBoxresWC.AutoSize = True
        Me.CheckBoxresWC.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxresWC.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxresWC.Location = New System.Drawing.Point(91, 26)
        Me.CheckBoxresWC.Name = "CheckBoxresWC"
        Me.CheckBoxresWC.Size = New System.Drawing.Size(48, 22)
        Me.CheckBoxresWC.TabIndex = 24
        Me.CheckBoxresWC.Text = "WC"
        Me.CheckBoxresWC.UseVisualStyleBackColor = True
        '
        'Panel48
        '
        Me.Panel48.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel48.Controls.Add(Me.CheckBoxressupletoria)
        Me.Panel48.Controls.Add(Me.CheckBoxresruedas)
        Me.Panel48.Controls.Add(Me.CheckBoxrescruz)
        Me.Panel48.Location = New System.Drawing.Point(607, 124)
        Me.Panel48.Name = "Panel48"
        Me.Panel48.Size = New System.Drawing.Size(217, 74)
        Me.Panel48.TabIndex = 54
        '
        'CheckBoxressupletoria
        '
        Me.CheckBoxressupletoria.AutoSize = True
        Me.CheckBoxressupletoria.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxressupletoria.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxressupletoria.Location = New System.Drawing.Point(9, 3)
        Me.CheckBoxressupletoria.Name = "CheckBoxressupletoria"
        Me.CheckBoxressupletoria.Size = New System.Drawing.Size(170, 22)
        Me.CheckBoxressupletoria.TabIndex = 26
        Me.CheckBoxressupletoria.Text = "Cabe cama supletoria"
        Me.CheckBoxressupletoria.UseVisualStyleBackColor = True
        '
        'CheckBoxresruedas
        '
        Me.CheckBoxresruedas.AutoSize = True
        Me.CheckBoxresruedas.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxresruedas.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxresruedas.Location = New System.Drawing.Point(9, 26)
        Me.CheckBoxresruedas.Name = "CheckBoxresruedas"
        Me.CheckBoxresruedas.Size = New System.Drawing.Size(172, 22)
        Me.CheckBoxresruedas.TabIndex = 25
        Me.CheckBoxresruedas.Text = "Acceso silla de ruedas"
        Me.CheckBoxresruedas.UseVisualStyleBackColor = True
        '
        'CheckBoxrescruz
        '
        Me.CheckBoxrescruz.AutoSize = True
        Me.CheckBoxrescruz.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxrescruz.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxrescruz.Location = New System.Drawing.Point(9, 49)
        Me.CheckBoxrescruz.Name = "CheckBoxrescruz"
        Me.CheckBoxrescruz.Size = New System.Drawing.Size(129, 22)
        Me.CheckBoxrescruz.TabIndex = 24
        Me.CheckBoxrescruz.Text = "Vistas a la Cruz"
        Me.CheckBoxrescruz.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Noto Sans", 18.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(1084, 17)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(290, 33)
        Me.Label9.TabIndex = 47
        Me.Label9.Text = "Reasignar Habitaciones"
        '
        'ComboBoxHTHres
        '
        Me.ComboBoxHTHres.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.ComboBoxHTHres.FormattingEnabled = True
        Me.ComboBoxHTHres.Location = New System.Drawing.Point(249, 26)
        Me.ComboBoxHTHres.Name = "ComboBoxHTHres"
        Me.ComboBoxHTHres.Size = New System.Drawing.Size(259, 26)
        Me.ComboBoxHTHres.TabIndex = 53
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(248, 55)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(96, 18)
        Me.Label13.TabIndex = 50
        Me.Label13.Text = "Tipo de cama"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImage = My.Resources.Resources.BTNNEGROmostrar
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox1.Location = New System.Drawing.Point(1092, 52)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(130, 37)
        Me.PictureBox1.TabIndex = 35
        Me.PictureBox1.TabStop = False
        '
        'ComboBoxHTCres
        '
        Me.ComboBoxHTCres.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.ComboBoxHTCres.FormattingEnabled = True
        Me.ComboBoxHTCres.Location = New System.Drawing.Point(249, 76)
        Me.ComboBoxHTCres.Name = "ComboBoxHTCres"
        Me.ComboBoxHTCres.Size = New System.Drawing.Size(300, 26)
        Me.ComboBoxHTCres.TabIndex = 49
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(248, 5)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(112, 18)
        Me.Label12.TabIndex = 48
        Me.Label12.Text = "Tipo habitación"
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
        Me.Panel1Planta1r.Controls.Add(Me.Panel8)
        Me.Panel1Planta1r.Controls.Add(Me.CheckBoxh166)
        Me.Panel1Planta1r.Controls.Add(Me.Panel9)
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
        Me.Panel1Planta1r.Controls.Add(Me.Panel13)
        Me.Panel1Planta1r.Controls.Add(Me.CheckBoxh157)
        Me.Panel1Planta1r.Controls.Add(Me.Panel15)
        Me.Panel1Planta1r.Controls.Add(Me.CheckBoxh155)
        Me.Panel1Planta1r.Controls.Add(Me.Panel14)
        Me.Panel1Planta1r.Controls.Add(Me.CheckBoxh154)
        Me.Panel1Planta1r.Controls.Add(Me.Panel19)
        Me.Panel1Planta1r.Controls.Add(Me.CheckBoxh153)
        Me.Panel1Planta1r.Controls.Add(Me.Panel20)
        Me.Panel1Planta1r.Controls.Add(Me.CheckBoxh152)
        Me.Panel1Planta1r.Controls.Add(Me.Panel21)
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
        Me.Panel1Planta1r.Size = New System.Drawing.Size(1476, 393)
        Me.Panel1Planta1r.TabIndex = 138
        Me.Panel1Planta1r.Visible = False
        '
        'Panelcom1
        '
        Me.Panelcom1.BackColor = System.Drawing.Color.Black
        Me.Panelcom1.Location = New System.Drawing.Point(619, 119)
        Me.Panelcom1.Name = "Panelcom1"
        Me.Panelcom1.Size = New System.Drawing.Size(28, 5)
        Me.Panelcom1.TabIndex = 117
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
        'Panelcom2
        '
        Me.Panelcom2.BackColor = System.Drawing.Color.Black
        Me.Panelcom2.Location = New System.Drawing.Point(570, 119)
        Me.Panelcom2.Name = "Panelcom2"
        Me.Panelcom2.Size = New System.Drawing.Size(28, 5)
        Me.Panelcom2.TabIndex = 117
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
        'CheckBoxh167
        '
        Me.CheckBoxh167.AutoSize = True
        Me.CheckBoxh167.Location = New System.Drawing.Point(1323, 262)
        Me.CheckBoxh167.Name = "CheckBoxh167"
        Me.CheckBoxh167.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh167.TabIndex = 114
        Me.CheckBoxh167.UseVisualStyleBackColor = True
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
    End Sub

End Class
