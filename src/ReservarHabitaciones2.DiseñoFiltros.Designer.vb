Partial Class ReservarHabitaciones2
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ReservarHabitaciones2))
        Panel6.Controls.Add(Label23)
        Panel6.Controls.Add(LabelresPAXrest)
        Panel6.Location = New System.Drawing.Point(792, 48)
        Panel6.Name = "Panel6"
        Panel6.Size = New System.Drawing.Size(315, 38)
        Panel6.TabIndex = 122
        '
        'Label18
        '
        Label18.AutoSize = True
        Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label18.ForeColor = System.Drawing.Color.Black
        Label18.Location = New System.Drawing.Point(4, 7)
        Label18.Name = "Label18"
        Label18.Size = New System.Drawing.Size(77, 16)
        Label18.TabIndex = 70
        Label18.Text = "PAX Total"
        '
        'LabelresPAX
        '
        LabelresPAX.AutoSize = True
        LabelresPAX.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelresPAX.ForeColor = System.Drawing.Color.Black
        LabelresPAX.Location = New System.Drawing.Point(94, 7)
        LabelresPAX.Name = "LabelresPAX"
        LabelresPAX.Size = New System.Drawing.Size(16, 16)
        LabelresPAX.TabIndex = 71
        LabelresPAX.Text = "0"
        '
        'Label23
        '
        Label23.AutoSize = True
        Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label23.ForeColor = System.Drawing.Color.Black
        Label23.Location = New System.Drawing.Point(136, 7)
        Label23.Name = "Label23"
        Label23.Size = New System.Drawing.Size(114, 16)
        Label23.TabIndex = 72
        Label23.Text = "PAX asignados"
        '
        'LabelresPAXrest
        '
        LabelresPAXrest.AutoSize = True
        LabelresPAXrest.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelresPAXrest.ForeColor = System.Drawing.Color.Black
        LabelresPAXrest.Location = New System.Drawing.Point(274, 7)
        LabelresPAXrest.Name = "LabelresPAXrest"
        LabelresPAXrest.Size = New System.Drawing.Size(16, 16)
        LabelresPAXrest.TabIndex = 73
        LabelresPAXrest.Text = "0"
        '
        'Label5
        '
        Label5.AutoSize = True
        Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label5.ForeColor = System.Drawing.Color.Black
        Label5.Location = New System.Drawing.Point(249, 6)
        Label5.Name = "Label5"
        Label5.Size = New System.Drawing.Size(93, 16)
        Label5.TabIndex = 61
        Label5.Text = "Reformadas"
        '
        'Panel50
        '
        Panel50.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Panel50.Controls.Add(CheckBoxresreforma)
        Panel50.Controls.Add(CheckBoxressinrefor)
        Panel50.Controls.Add(CheckBoxresignoraref)
        Panel50.Location = New System.Drawing.Point(246, 27)
        Panel50.Name = "Panel50"
        Panel50.Size = New System.Drawing.Size(217, 74)
        Panel50.TabIndex = 60
        '
        'CheckBoxresreforma
        '
        CheckBoxresreforma.AutoSize = True
        CheckBoxresreforma.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CheckBoxresreforma.ForeColor = System.Drawing.Color.Black
        CheckBoxresreforma.Location = New System.Drawing.Point(9, 3)
        CheckBoxresreforma.Name = "CheckBoxresreforma"
        CheckBoxresreforma.Size = New System.Drawing.Size(168, 20)
        CheckBoxresreforma.TabIndex = 26
        CheckBoxresreforma.Text = "Ver solo reformadas"
        CheckBoxresreforma.UseVisualStyleBackColor = True
        '
        'CheckBoxressinrefor
        '
        CheckBoxressinrefor.AutoSize = True
        CheckBoxressinrefor.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CheckBoxressinrefor.ForeColor = System.Drawing.Color.Black
        CheckBoxressinrefor.Location = New System.Drawing.Point(9, 25)
        CheckBoxressinrefor.Name = "CheckBoxressinrefor"
        CheckBoxressinrefor.Size = New System.Drawing.Size(137, 20)
        CheckBoxressinrefor.TabIndex = 25
        CheckBoxressinrefor.Text = "Ver sin reformar"
        CheckBoxressinrefor.UseVisualStyleBackColor = True
        '
        'CheckBoxresignoraref
        '
        CheckBoxresignoraref.AutoSize = True
        CheckBoxresignoraref.Checked = True
        CheckBoxresignoraref.CheckState = System.Windows.Forms.CheckState.Checked
        CheckBoxresignoraref.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CheckBoxresignoraref.ForeColor = System.Drawing.Color.Black
        CheckBoxresignoraref.Location = New System.Drawing.Point(10, 47)
        CheckBoxresignoraref.Name = "CheckBoxresignoraref"
        CheckBoxresignoraref.Size = New System.Drawing.Size(102, 20)
        CheckBoxresignoraref.TabIndex = 24
        CheckBoxresignoraref.Text = "Ver ambas"
        CheckBoxresignoraref.UseVisualStyleBackColor = True
        '
        'CheckBoxressolosinbaño
        '
        CheckBoxressolosinbaño.AutoSize = True
        CheckBoxressolosinbaño.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CheckBoxressolosinbaño.ForeColor = System.Drawing.Color.Black
        CheckBoxressolosinbaño.Location = New System.Drawing.Point(484, 79)
        CheckBoxressolosinbaño.Name = "CheckBoxressolosinbaño"
        CheckBoxressolosinbaño.Size = New System.Drawing.Size(148, 20)
        CheckBoxressolosinbaño.TabIndex = 59
        CheckBoxressolosinbaño.Text = "Ver solo sin baño"
        CheckBoxressolosinbaño.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Label4.AutoSize = True
        Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label4.ForeColor = System.Drawing.Color.Black
        Label4.Location = New System.Drawing.Point(474, 7)
        Label4.Name = "Label4"
        Label4.Size = New System.Drawing.Size(142, 16)
        Label4.TabIndex = 58
        Label4.Text = "Componentes baño"
        '
        'CheckBoxresignorabaño
        '
        CheckBoxresignorabaño.AutoSize = True
        CheckBoxresignorabaño.Checked = True
        CheckBoxresignorabaño.CheckState = System.Windows.Forms.CheckState.Checked
        CheckBoxresignorabaño.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CheckBoxresignorabaño.ForeColor = System.Drawing.Color.Black
        CheckBoxresignorabaño.Location = New System.Drawing.Point(484, 100)
        CheckBoxresignorabaño.Name = "CheckBoxresignorabaño"
        CheckBoxresignorabaño.Size = New System.Drawing.Size(281, 20)
        CheckBoxresignorabaño.TabIndex = 28
        CheckBoxresignorabaño.Text = "Ver todos los componentes del baño"
        CheckBoxresignorabaño.UseVisualStyleBackColor = True
        '
        'Panel49
        '
        Panel49.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Panel49.Controls.Add(CheckBoxreslavabo)
        Panel49.Controls.Add(CheckBoxresbañera)
        Panel49.Controls.Add(CheckBoxresducha)
        Panel49.Controls.Add(CheckBoxresWC)
        Panel49.Location = New System.Drawing.Point(472, 27)
        Panel49.Name = "Panel49"
        Panel49.Size = New System.Drawing.Size(204, 50)
        Panel49.TabIndex = 55
        '
        'CheckBoxreslavabo
        '
        CheckBoxreslavabo.AutoSize = True
        CheckBoxreslavabo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CheckBoxreslavabo.ForeColor = System.Drawing.Color.Black
        CheckBoxreslavabo.Location = New System.Drawing.Point(91, 3)
        CheckBoxreslavabo.Name = "CheckBoxreslavabo"
        CheckBoxreslavabo.Size = New System.Drawing.Size(79, 20)
        CheckBoxreslavabo.TabIndex = 27
        CheckBoxreslavabo.Text = "Lavabo"
        CheckBoxreslavabo.UseVisualStyleBackColor = True
        '
        'CheckBoxresbañera
        '
        CheckBoxresbañera.AutoSize = True
        CheckBoxresbañera.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CheckBoxresbañera.ForeColor = System.Drawing.Color.Black
        CheckBoxresbañera.Location = New System.Drawing.Point(9, 3)
        CheckBoxresbañera.Name = "CheckBoxresbañera"
        CheckBoxresbañera.Size = New System.Drawing.Size(77, 20)
        CheckBoxresbañera.TabIndex = 26
        CheckBoxresbañera.Text = "Bañera"
        CheckBoxresbañera.UseVisualStyleBackColor = True
        '
        'CheckBoxresducha
        '
        CheckBoxresducha.AutoSize = True
        CheckBoxresducha.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CheckBoxresducha.ForeColor = System.Drawing.Color.Black
        CheckBoxresducha.Location = New System.Drawing.Point(9, 26)
        CheckBoxresducha.Name = "CheckBoxresducha"
        CheckBoxresducha.Size = New System.Drawing.Size(71, 20)
        CheckBoxresducha.TabIndex = 25
        CheckBoxresducha.Text = "Ducha"
        CheckBoxresducha.UseVisualStyleBackColor = True
        '
        'CheckBoxresWC
        '
        CheckBoxresWC.AutoSize = True
        CheckBoxresWC.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CheckBoxresWC.ForeColor = System.Drawing.Color.Black
        CheckBoxresWC.Location = New System.Drawing.Point(91, 26)
        CheckBoxresWC.Name = "CheckBoxresWC"
        CheckBoxresWC.Size = New System.Drawing.Size(51, 20)
        CheckBoxresWC.TabIndex = 24
        CheckBoxresWC.Text = "WC"
        CheckBoxresWC.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        PictureBox1.BackgroundImage = My.Resources.Resources.BTNNEGROmostrar

        PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        PictureBox1.Location = New System.Drawing.Point(680, 48)
        PictureBox1.Name = "PictureBox1"
        PictureBox1.Size = New System.Drawing.Size(99, 28)
        PictureBox1.TabIndex = 35
        PictureBox1.TabStop = False
        '
        'NotifyIcon1
        '
        NotifyIcon1.Text = "NotifyIcon1"
        NotifyIcon1.Visible = True
        '
        'ReservarHabitaciones2
        '
        AutoScaleDimensions = New SizeF(6F, 13F)
        AutoScaleMode = AutoScaleMode.Font
        BackColor = System.Drawing.Color.LightGray
        ClientSize = New System.Drawing.Size(1574, 848)
        Controls.Add(Panel1Planta1)
        Controls.Add(Panel3)
        Controls.Add(Panel2)
        Controls.Add(Panelrhhabitas)
        Controls.Add(Panel1)
        Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Name = "ReservarHabitaciones2"
        Text = "Reservar Habitaciones2"
        Panelbarco3.ResumeLayout(False)
        Panel1iqzabaj2.ResumeLayout(False)
        Panelbarco4.ResumeLayout(False)
        Panel1iqzabaj.ResumeLayout(False)
        Panel1arriba2.ResumeLayout(False)
        Panelbarco2.ResumeLayout(False)
        Panelbarco1.ResumeLayout(False)
        Panel2arriba2.ResumeLayout(False)
        Panel1dchlat.ResumeLayout(False)
        Panel1dchabaj2.ResumeLayout(False)
        Panel1dchabaj.ResumeLayout(False)
        Panel2izqlat.ResumeLayout(False)
        Panel2arriba1.ResumeLayout(False)
        Panel2iqzabaj.ResumeLayout(False)
        Panel2dchlat.ResumeLayout(False)
        Panel2dchabaj.ResumeLayout(False)
        CType(DataGridViewtotales1, ComponentModel.ISupportInitialize).EndInit()
        Panel1izqlat.ResumeLayout(False)
        Panel1arriba1.ResumeLayout(False)
        Panel7.ResumeLayout(False)
        Panel7.PerformLayout()
        Panel10.ResumeLayout(False)
        Panel10.PerformLayout()
        CType(DataGridViewrhhabitas, ComponentModel.ISupportInitialize).EndInit()
        Panel5.ResumeLayout(False)
        Panel5.PerformLayout()
        CType(PictureBox5, ComponentModel.ISupportInitialize).EndInit()
        CType(PictureBox1CCLI, ComponentModel.ISupportInitialize).EndInit()
        CType(PictureBoxrhmodf, ComponentModel.ISupportInitialize).EndInit()
        CType(PictureBox4, ComponentModel.ISupportInitialize).EndInit()
        Panel1Planta1.ResumeLayout(False)
        Panel1Planta1.PerformLayout()
        Panel9.ResumeLayout(False)
        Panel9.PerformLayout()
        CType(DataGridViewtotales2, ComponentModel.ISupportInitialize).EndInit()
        Panel12.ResumeLayout(False)
        Panel12.PerformLayout()
        Panel4.ResumeLayout(False)
        CType(PictureBox2, ComponentModel.ISupportInitialize).EndInit()
        Panelrhhabitas.ResumeLayout(False)
        Panel1.ResumeLayout(False)
        Panel1.PerformLayout()
        Panel8.ResumeLayout(False)
        Panel8.PerformLayout()
        CType(PictureBox3, ComponentModel.ISupportInitialize).EndInit()
        Panel6.ResumeLayout(False)
        Panel6.PerformLayout()
        Panel50.ResumeLayout(False)
        Panel50.PerformLayout()
        Panel49.ResumeLayout(False)
        Panel49.PerformLayout()
        CType(PictureBox1, ComponentModel.ISupportInitialize).EndInit()
        ResumeLayout(False)

    End Sub

End Class
