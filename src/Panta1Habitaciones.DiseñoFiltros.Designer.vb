Partial Class Panta1Habitaciones
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart5()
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
        'ComboBoxHBQ
        '
        Me.ComboBoxHBQ.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.ComboBoxHBQ.FormattingEnabled = True
        Me.ComboBoxHBQ.Items.AddRange(New Object() {"1", "2", "3", "4", "5"})
        Me.ComboBoxHBQ.Location = New System.Drawing.Point(361, 126)
        Me.ComboBoxHBQ.Name = "ComboBoxHBQ"
        Me.ComboBoxHBQ.Size = New System.Drawing.Size(49, 26)
        Me.ComboBoxHBQ.TabIndex = 74
        Me.ComboBoxHBQ.Text = "1"
        '
        'CheckBoxverpla2
        '
        Me.CheckBoxverpla2.AutoSize = True
        Me.CheckBoxverpla2.Font = New System.Drawing.Font("Noto Sans", 20.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxverpla2.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxverpla2.Location = New System.Drawing.Point(17, 179)
        Me.CheckBoxverpla2.Name = "CheckBoxverpla2"
        Me.CheckBoxverpla2.Size = New System.Drawing.Size(194, 41)
        Me.CheckBoxverpla2.TabIndex = 63
        Me.CheckBoxverpla2.Text = "Ver planta 2"
        Me.CheckBoxverpla2.UseVisualStyleBackColor = True
        '
        'CheckBoxverpla1
        '
        Me.CheckBoxverpla1.AutoSize = True
        Me.CheckBoxverpla1.Font = New System.Drawing.Font("Noto Sans", 20.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxverpla1.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxverpla1.Location = New System.Drawing.Point(17, 138)
        Me.CheckBoxverpla1.Name = "CheckBoxverpla1"
        Me.CheckBoxverpla1.Size = New System.Drawing.Size(194, 41)
        Me.CheckBoxverpla1.TabIndex = 62
        Me.CheckBoxverpla1.Text = "Ver planta 1"
        Me.CheckBoxverpla1.UseVisualStyleBackColor = True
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
        Me.Panel50.Controls.Add(Me.CheckBox10)
        Me.Panel50.Controls.Add(Me.CheckBox11)
        Me.Panel50.Controls.Add(Me.CheckBox12)
        Me.Panel50.Location = New System.Drawing.Point(607, 28)
        Me.Panel50.Name = "Panel50"
        Me.Panel50.Size = New System.Drawing.Size(217, 74)
        Me.Panel50.TabIndex = 60
        '
        'CheckBox10
        '
        Me.CheckBox10.AutoSize = True
        Me.CheckBox10.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox10.ForeColor = System.Drawing.Color.Black
        Me.CheckBox10.Location = New System.Drawing.Point(9, 3)
        Me.CheckBox10.Name = "CheckBox10"
        Me.CheckBox10.Size = New System.Drawing.Size(159, 22)
        Me.CheckBox10.TabIndex = 26
        Me.CheckBox10.Text = "Ver solo reformadas"
        Me.CheckBox10.UseVisualStyleBackColor = True
        '
        'CheckBox11
        '
        Me.CheckBox11.AutoSize = True
        Me.CheckBox11.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox11.ForeColor = System.Drawing.Color.Black
        Me.CheckBox11.Location = New System.Drawing.Point(9, 25)
        Me.CheckBox11.Name = "CheckBox11"
        Me.CheckBox11.Size = New System.Drawing.Size(134, 22)
        Me.CheckBox11.TabIndex = 25
        Me.CheckBox11.Text = "Ver sin reformar"
        Me.CheckBox11.UseVisualStyleBackColor = True
        '
        'CheckBox12
        '
        Me.CheckBox12.AutoSize = True
        Me.CheckBox12.Checked = True
        Me.CheckBox12.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox12.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox12.ForeColor = System.Drawing.Color.Black
        Me.CheckBox12.Location = New System.Drawing.Point(10, 47)
        Me.CheckBox12.Name = "CheckBox12"
        Me.CheckBox12.Size = New System.Drawing.Size(96, 22)
        Me.CheckBox12.TabIndex = 24
        Me.CheckBox12.Text = "Ver ambas"
        Me.CheckBox12.UseVisualStyleBackColor = True
        '
        'CheckBox9
        '
        Me.CheckBox9.AutoSize = True
        Me.CheckBox9.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox9.ForeColor = System.Drawing.Color.Black
        Me.CheckBox9.Location = New System.Drawing.Point(861, 85)
        Me.CheckBox9.Name = "CheckBox9"
        Me.CheckBox9.Size = New System.Drawing.Size(141, 22)
        Me.CheckBox9.TabIndex = 59
        Me.CheckBox9.Text = "Ver solo sin baño"
        Me.CheckBox9.UseVisualStyleBackColor = True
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
        'CheckBox8
        '
        Me.CheckBox8.AutoSize = True
        Me.CheckBox8.Checked = True
        Me.CheckBox8.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox8.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox8.ForeColor = System.Drawing.Color.Black
        Me.CheckBox8.Location = New System.Drawing.Point(618, 204)
        Me.CheckBox8.Name = "CheckBox8"
        Me.CheckBox8.Size = New System.Drawing.Size(122, 22)
        Me.CheckBox8.TabIndex = 56
        Me.CheckBox8.Text = "Ignorar extras"
        Me.CheckBox8.UseVisualStyleBackColor = True
        '
        'CheckBoxhbaño
        '
        Me.CheckBoxhbaño.AutoSize = True
        Me.CheckBoxhbaño.Checked = True
        Me.CheckBoxhbaño.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxhbaño.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxhbaño.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxhbaño.Location = New System.Drawing.Point(861, 111)
        Me.CheckBoxhbaño.Name = "CheckBoxhbaño"
        Me.CheckBoxhbaño.Size = New System.Drawing.Size(266, 22)
        Me.CheckBoxhbaño.TabIndex = 28
        Me.CheckBoxhbaño.Text = "Ver todos los componentes del baño"
        Me.CheckBoxhbaño.UseVisualStyleBackColor = True
        '
        'Panel49
        '
        Me.Panel49.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel49.Controls.Add(Me.CheckBox6)
        Me.Panel49.Controls.Add(Me.CheckBox3)
        Me.Panel49.Controls.Add(Me.CheckBox4)
        Me.Panel49.Controls.Add(Me.CheckBox5)
        Me.Panel49.Location = New System.Drawing.Point(849, 27)
        Me.Panel49.Name = "Panel49"
        Me.Panel49.Size = New System.Drawing.Size(204, 50)
        Me.Panel49.TabIndex = 55
        '
        'CheckBox6
        '
        Me.CheckBox6.AutoSize = True
        Me.CheckBox6.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox6.ForeColor = System.Drawing.Color.Black
        Me.CheckBox6.Location = New System.Drawing.Point(91, 3)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.Size = New System.Drawing.Size(74, 22)
        Me.CheckBox6.TabIndex = 27
        Me.CheckBox6.Text = "Lavabo"
        Me.CheckBox6.UseVisualStyleBackColor = True
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox3.ForeColor = System.Drawing.Color.Black
        Me.CheckBox3.Location = New System.Drawing.Point(9, 3)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(74, 22)
        Me.CheckBox3.TabIndex = 26
        Me.CheckBox3.Text = "Bañera"
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'CheckBox4
        '
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox4.ForeColor = System.Drawing.Color.Black
        Me.CheckBox4.Location = New System.Drawing.Point(9, 26)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(70, 22)
        Me.CheckBox4.TabIndex = 25
        Me.CheckBox4.Text = "Ducha"
        Me.CheckBox4.UseVisualStyleBackColor = True
        '
        'CheckBox5
        '
        Me.CheckBox5.AutoSize = True
        Me.CheckBox5.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox5.ForeColor = System.Drawing.Color.Black
        Me.CheckBox5.Location = New System.Drawing.Point(91, 26)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(48, 22)
        Me.CheckBox5.TabIndex = 24
        Me.CheckBox5.Text = "WC"
        Me.CheckBox5.UseVisualStyleBackColor = True
        '
        'Panel48
        '
        Me.Panel48.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel48.Controls.Add(Me.CheckBox2)
        Me.Panel48.Controls.Add(Me.CheckBox7)
        Me.Panel48.Controls.Add(Me.CheckBox1)
        Me.Panel48.Location = New System.Drawing.Point(607, 124)
        Me.Panel48.Name = "Panel48"
        Me.Panel48.Size = New System.Drawing.Size(217, 74)
        Me.Panel48.TabIndex = 54
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox2.ForeColor = System.Drawing.Color.Black
        Me.CheckBox2.Location = New System.Drawing.Point(9, 3)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(170, 22)
        Me.CheckBox2.TabIndex = 26
        Me.CheckBox2.Text = "Cabe cama supletoria"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'CheckBox7
        '
        Me.CheckBox7.AutoSize = True
        Me.CheckBox7.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox7.ForeColor = System.Drawing.Color.Black
        Me.CheckBox7.Location = New System.Drawing.Point(9, 26)
        Me.CheckBox7.Name = "CheckBox7"
        Me.CheckBox7.Size = New System.Drawing.Size(172, 22)
        Me.CheckBox7.TabIndex = 25
        Me.CheckBox7.Text = "Acceso silla de ruedas"
        Me.CheckBox7.UseVisualStyleBackColor = True
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox1.ForeColor = System.Drawing.Color.Black
        Me.CheckBox1.Location = New System.Drawing.Point(9, 49)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(129, 22)
        Me.CheckBox1.TabIndex = 24
        Me.CheckBox1.Text = "Vistas a la Cruz"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Noto Sans", 18.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(855, 147)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(347, 33)
        Me.Label9.TabIndex = 47
        Me.Label9.Text = "Estado de las habitaciones"
        '
        'ComboBoxHTH
        '
        Me.ComboBoxHTH.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.ComboBoxHTH.FormattingEnabled = True
        Me.ComboBoxHTH.Location = New System.Drawing.Point(249, 26)
        Me.ComboBoxHTH.Name = "ComboBoxHTH"
        Me.ComboBoxHTH.Size = New System.Drawing.Size(259, 26)
        Me.ComboBoxHTH.TabIndex = 53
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
        Me.PictureBox1.Location = New System.Drawing.Point(1227, 138)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(130, 50)
        Me.PictureBox1.TabIndex = 35
        Me.PictureBox1.TabStop = False
        '
        'ComboBoxHTC
        '
        Me.ComboBoxHTC.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.ComboBoxHTC.FormattingEnabled = True
        Me.ComboBoxHTC.Location = New System.Drawing.Point(249, 76)
        Me.ComboBoxHTC.Name = "ComboBoxHTC"
        Me.ComboBoxHTC.Size = New System.Drawing.Size(300, 26)
        Me.ComboBoxHTC.TabIndex = 49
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
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.LightGray
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(10, 1054)
        Me.Panel3.TabIndex = 141
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.LightGray
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 1054)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1426, 10)
        Me.Panel2.TabIndex = 140
        '
        'Panel4
        '
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel4.Location = New System.Drawing.Point(0, 979)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(331, 42)
        Me.Panel4.TabIndex = 2
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.Text = "NotifyIcon1"
        '
        'Panta1Habitaciones
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightGray
        Me.ClientSize = New System.Drawing.Size(1426, 1064)
        Me.Controls.Add(Me.PanelPlanta2)
        Me.Controls.Add(Me.Panel1Planta1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel4)
        Me.Name = "Panta1Habitaciones"
        Me.Text = "Estado Habitaciones"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel1Planta1.ResumeLayout(False)
        Me.Panel1Planta1.PerformLayout()
        Me.Panel1izqlat.ResumeLayout(False)
        Me.Panel1arriba1.ResumeLayout(False)
        Me.Panel1arriba2.ResumeLayout(False)
        Me.Panel1iqzabaj.ResumeLayout(False)
        Me.Panel1iqzabaj2.ResumeLayout(False)
        Me.Panel1dchlat.ResumeLayout(False)
        Me.Panel1dchabaj2.ResumeLayout(False)
        Me.Panel1dchabaj.ResumeLayout(False)
        Me.Panel22.ResumeLayout(False)
        Me.Panel23.ResumeLayout(False)
        Me.PanelPlanta2.ResumeLayout(False)
        Me.PanelPlanta2.PerformLayout()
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
        Me.Panel48.ResumeLayout(False)
        Me.Panel48.PerformLayout()
        Me.Panel50.ResumeLayout(False)
        Me.Panel50.PerformLayout()
        Me.Panel49.ResumeLayout(False)
        Me.Panel49.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
    End Sub

End Class
