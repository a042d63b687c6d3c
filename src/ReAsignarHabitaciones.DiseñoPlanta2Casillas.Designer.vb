Partial Class ReAsignarHabitaciones
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ReAsignarHabitaciones))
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
        'CheckBoxh254
        '
        Me.CheckBoxh254.AutoSize = True
        Me.CheckBoxh254.Location = New System.Drawing.Point(1137, 90)
        Me.CheckBoxh254.Name = "CheckBoxh254"
        Me.CheckBoxh254.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh254.TabIndex = 97
        Me.CheckBoxh254.UseVisualStyleBackColor = True
        '
        'CheckBoxh253
        '
        Me.CheckBoxh253.AutoSize = True
        Me.CheckBoxh253.Location = New System.Drawing.Point(1137, 60)
        Me.CheckBoxh253.Name = "CheckBoxh253"
        Me.CheckBoxh253.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh253.TabIndex = 96
        Me.CheckBoxh253.UseVisualStyleBackColor = True
        '
        'CheckBoxh218
        '
        Me.CheckBoxh218.AutoSize = True
        Me.CheckBoxh218.Location = New System.Drawing.Point(402, 107)
        Me.CheckBoxh218.Name = "CheckBoxh218"
        Me.CheckBoxh218.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh218.TabIndex = 42
        Me.CheckBoxh218.UseVisualStyleBackColor = True
        '
        'CheckBoxh252
        '
        Me.CheckBoxh252.AutoSize = True
        Me.CheckBoxh252.Location = New System.Drawing.Point(1137, 32)
        Me.CheckBoxh252.Name = "CheckBoxh252"
        Me.CheckBoxh252.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh252.TabIndex = 95
        Me.CheckBoxh252.UseVisualStyleBackColor = True
        '
        'CheckBoxh220
        '
        Me.CheckBoxh220.AutoSize = True
        Me.CheckBoxh220.Location = New System.Drawing.Point(441, 107)
        Me.CheckBoxh220.Name = "CheckBoxh220"
        Me.CheckBoxh220.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh220.TabIndex = 43
        Me.CheckBoxh220.UseVisualStyleBackColor = True
        '
        'CheckBoxh222
        '
        Me.CheckBoxh222.AutoSize = True
        Me.CheckBoxh222.Location = New System.Drawing.Point(479, 107)
        Me.CheckBoxh222.Name = "CheckBoxh222"
        Me.CheckBoxh222.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh222.TabIndex = 44
        Me.CheckBoxh222.UseVisualStyleBackColor = True
        '
        'CheckBoxh224
        '
        Me.CheckBoxh224.AutoSize = True
        Me.CheckBoxh224.Location = New System.Drawing.Point(518, 107)
        Me.CheckBoxh224.Name = "CheckBoxh224"
        Me.CheckBoxh224.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh224.TabIndex = 45
        Me.CheckBoxh224.UseVisualStyleBackColor = True
        '
        'CheckBoxh226
        '
        Me.CheckBoxh226.AutoSize = True
        Me.CheckBoxh226.Location = New System.Drawing.Point(563, 107)
        Me.CheckBoxh226.Name = "CheckBoxh226"
        Me.CheckBoxh226.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh226.TabIndex = 46
        Me.CheckBoxh226.UseVisualStyleBackColor = True
        '
        'CheckBoxh228
        '
        Me.CheckBoxh228.AutoSize = True
        Me.CheckBoxh228.Location = New System.Drawing.Point(601, 107)
        Me.CheckBoxh228.Name = "CheckBoxh228"
        Me.CheckBoxh228.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh228.TabIndex = 47
        Me.CheckBoxh228.UseVisualStyleBackColor = True
        '
        'CheckBoxh234
        '
        Me.CheckBoxh234.AutoSize = True
        Me.CheckBoxh234.Location = New System.Drawing.Point(719, 107)
        Me.CheckBoxh234.Name = "CheckBoxh234"
        Me.CheckBoxh234.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh234.TabIndex = 48
        Me.CheckBoxh234.UseVisualStyleBackColor = True
        '
        'CheckBoxh209
        '
        Me.CheckBoxh209.AutoSize = True
        Me.CheckBoxh209.Location = New System.Drawing.Point(144, 58)
        Me.CheckBoxh209.Name = "CheckBoxh209"
        Me.CheckBoxh209.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh209.TabIndex = 89
        Me.CheckBoxh209.UseVisualStyleBackColor = True
        '
        'CheckBoxh230
        '
        Me.CheckBoxh230.AutoSize = True
        Me.CheckBoxh230.Location = New System.Drawing.Point(638, 107)
        Me.CheckBoxh230.Name = "CheckBoxh230"
        Me.CheckBoxh230.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh230.TabIndex = 49
        Me.CheckBoxh230.UseVisualStyleBackColor = True
        '
        'CheckBoxh208
        '
        Me.CheckBoxh208.AutoSize = True
        Me.CheckBoxh208.Location = New System.Drawing.Point(144, 30)
        Me.CheckBoxh208.Name = "CheckBoxh208"
        Me.CheckBoxh208.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh208.TabIndex = 88
        Me.CheckBoxh208.UseVisualStyleBackColor = True
        '
        'CheckBoxh236
        '
        Me.CheckBoxh236.AutoSize = True
        Me.CheckBoxh236.Location = New System.Drawing.Point(760, 107)
        Me.CheckBoxh236.Name = "CheckBoxh236"
        Me.CheckBoxh236.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh236.TabIndex = 50
        Me.CheckBoxh236.UseVisualStyleBackColor = True
        '
        'CheckBoxh238
        '
        Me.CheckBoxh238.AutoSize = True
        Me.CheckBoxh238.Location = New System.Drawing.Point(800, 107)
        Me.CheckBoxh238.Name = "CheckBoxh238"
        Me.CheckBoxh238.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh238.TabIndex = 51
        Me.CheckBoxh238.UseVisualStyleBackColor = True
        '
        'CheckBoxh240
        '
        Me.CheckBoxh240.AutoSize = True
        Me.CheckBoxh240.Location = New System.Drawing.Point(840, 107)
        Me.CheckBoxh240.Name = "CheckBoxh240"
        Me.CheckBoxh240.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh240.TabIndex = 52
        Me.CheckBoxh240.UseVisualStyleBackColor = True
        '
        'CheckBoxh242
        '
        Me.CheckBoxh242.AutoSize = True
        Me.CheckBoxh242.Location = New System.Drawing.Point(885, 107)
        Me.CheckBoxh242.Name = "CheckBoxh242"
        Me.CheckBoxh242.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh242.TabIndex = 53
        Me.CheckBoxh242.UseVisualStyleBackColor = True
        '
        'CheckBoxh244
        '
        Me.CheckBoxh244.AutoSize = True
        Me.CheckBoxh244.Location = New System.Drawing.Point(920, 107)
        Me.CheckBoxh244.Name = "CheckBoxh244"
        Me.CheckBoxh244.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh244.TabIndex = 54
        Me.CheckBoxh244.UseVisualStyleBackColor = True
        '
        'CheckBoxh246
        '
        Me.CheckBoxh246.AutoSize = True
        Me.CheckBoxh246.Location = New System.Drawing.Point(960, 107)
        Me.CheckBoxh246.Name = "CheckBoxh246"
        Me.CheckBoxh246.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh246.TabIndex = 55
        Me.CheckBoxh246.UseVisualStyleBackColor = True
        '
        'CheckBoxh248
        '
        Me.CheckBoxh248.AutoSize = True
        Me.CheckBoxh248.Location = New System.Drawing.Point(1000, 107)
        Me.CheckBoxh248.Name = "CheckBoxh248"
        Me.CheckBoxh248.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh248.TabIndex = 56
        Me.CheckBoxh248.UseVisualStyleBackColor = True
        '
        'CheckBoxh205
        '
        Me.CheckBoxh205.AutoSize = True
        Me.CheckBoxh205.Location = New System.Drawing.Point(190, 387)
        Me.CheckBoxh205.Name = "CheckBoxh205"
        Me.CheckBoxh205.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh205.TabIndex = 81
        Me.CheckBoxh205.UseVisualStyleBackColor = True
        '
        'CheckBoxh250
        '
        Me.CheckBoxh250.AutoSize = True
        Me.CheckBoxh250.Location = New System.Drawing.Point(1042, 107)
        Me.CheckBoxh250.Name = "CheckBoxh250"
        Me.CheckBoxh250.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh250.TabIndex = 57
        Me.CheckBoxh250.UseVisualStyleBackColor = True
        '
        'CheckBoxh204
        '
        Me.CheckBoxh204.AutoSize = True
        Me.CheckBoxh204.Location = New System.Drawing.Point(151, 387)
        Me.CheckBoxh204.Name = "CheckBoxh204"
        Me.CheckBoxh204.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh204.TabIndex = 80
        Me.CheckBoxh204.UseVisualStyleBackColor = True
        '
        'CheckBoxh213
        '
        Me.CheckBoxh213.AutoSize = True
        Me.CheckBoxh213.Location = New System.Drawing.Point(247, 7)
        Me.CheckBoxh213.Name = "CheckBoxh213"
        Me.CheckBoxh213.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh213.TabIndex = 58
        Me.CheckBoxh213.UseVisualStyleBackColor = True
        '
        'CheckBoxh203
        '
        Me.CheckBoxh203.AutoSize = True
        Me.CheckBoxh203.Location = New System.Drawing.Point(113, 387)
        Me.CheckBoxh203.Name = "CheckBoxh203"
        Me.CheckBoxh203.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh203.TabIndex = 79
        Me.CheckBoxh203.UseVisualStyleBackColor = True
        '
        'CheckBoxh215
        '
        Me.CheckBoxh215.AutoSize = True
        Me.CheckBoxh215.Location = New System.Drawing.Point(282, 7)
        Me.CheckBoxh215.Name = "CheckBoxh215"
        Me.CheckBoxh215.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh215.TabIndex = 59
        Me.CheckBoxh215.UseVisualStyleBackColor = True
        '
        'CheckBoxh202
        '
        Me.CheckBoxh202.AutoSize = True
        Me.CheckBoxh202.Location = New System.Drawing.Point(72, 387)
        Me.CheckBoxh202.Name = "CheckBoxh202"
        Me.CheckBoxh202.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh202.TabIndex = 78
        Me.CheckBoxh202.UseVisualStyleBackColor = True
        '
        'CheckBoxh217
        '
        Me.CheckBoxh217.AutoSize = True
        Me.CheckBoxh217.Location = New System.Drawing.Point(322, 7)
        Me.CheckBoxh217.Name = "CheckBoxh217"
        Me.CheckBoxh217.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh217.TabIndex = 60
        Me.CheckBoxh217.UseVisualStyleBackColor = True
        '
        'CheckBoxh201
        '
        Me.CheckBoxh201.AutoSize = True
        Me.CheckBoxh201.Location = New System.Drawing.Point(31, 387)
        Me.CheckBoxh201.Name = "CheckBoxh201"
        Me.CheckBoxh201.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh201.TabIndex = 77
        Me.CheckBoxh201.UseVisualStyleBackColor = True
        '
        'CheckBoxh219
        '
        Me.CheckBoxh219.AutoSize = True
        Me.CheckBoxh219.Location = New System.Drawing.Point(381, 7)
        Me.CheckBoxh219.Name = "CheckBoxh219"
        Me.CheckBoxh219.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh219.TabIndex = 61
        Me.CheckBoxh219.UseVisualStyleBackColor = True
        '
        'CheckBoxh221
        '
        Me.CheckBoxh221.AutoSize = True
        Me.CheckBoxh221.Location = New System.Drawing.Point(423, 7)
        Me.CheckBoxh221.Name = "CheckBoxh221"
        Me.CheckBoxh221.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh221.TabIndex = 62
        Me.CheckBoxh221.UseVisualStyleBackColor = True
        '
        'CheckBoxh249
        '
        Me.CheckBoxh249.AutoSize = True
        Me.CheckBoxh249.Location = New System.Drawing.Point(1000, 7)
        Me.CheckBoxh249.Name = "CheckBoxh249"
        Me.CheckBoxh249.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh249.TabIndex = 76
        Me.CheckBoxh249.UseVisualStyleBackColor = True
        '
        'CheckBoxh223
        '
        Me.CheckBoxh223.AutoSize = True
        Me.CheckBoxh223.Location = New System.Drawing.Point(462, 7)
        Me.CheckBoxh223.Name = "CheckBoxh223"
        Me.CheckBoxh223.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh223.TabIndex = 63
        Me.CheckBoxh223.UseVisualStyleBackColor = True
        '
        'CheckBoxh247
        '
        Me.CheckBoxh247.AutoSize = True
        Me.CheckBoxh247.Location = New System.Drawing.Point(960, 7)
        Me.CheckBoxh247.Name = "CheckBoxh247"
        Me.CheckBoxh247.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh247.TabIndex = 75
        Me.CheckBoxh247.UseVisualStyleBackColor = True
        '
        'CheckBoxh245
        '
        Me.CheckBoxh245.AutoSize = True
        Me.CheckBoxh245.Location = New System.Drawing.Point(920, 6)
        Me.CheckBoxh245.Name = "CheckBoxh245"
        Me.CheckBoxh245.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh245.TabIndex = 74
        Me.CheckBoxh245.UseVisualStyleBackColor = True
        '
        'CheckBoxh227
        '
        Me.CheckBoxh227.AutoSize = True
        Me.CheckBoxh227.Location = New System.Drawing.Point(548, 7)
        Me.CheckBoxh227.Name = "CheckBoxh227"
        Me.CheckBoxh227.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh227.TabIndex = 65
        Me.CheckBoxh227.UseVisualStyleBackColor = True
        '
        'CheckBoxh243
        '
        Me.CheckBoxh243.AutoSize = True
        Me.CheckBoxh243.Location = New System.Drawing.Point(860, 7)
        Me.CheckBoxh243.Name = "CheckBoxh243"
        Me.CheckBoxh243.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh243.TabIndex = 73
        Me.CheckBoxh243.UseVisualStyleBackColor = True
        '
        'CheckBoxh231
        '
        Me.CheckBoxh231.AutoSize = True
        Me.CheckBoxh231.Location = New System.Drawing.Point(625, 7)
        Me.CheckBoxh231.Name = "CheckBoxh231"
        Me.CheckBoxh231.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh231.TabIndex = 68
        Me.CheckBoxh231.UseVisualStyleBackColor = True
        '
        'CheckBoxh241
        '
        Me.CheckBoxh241.AutoSize = True
        Me.CheckBoxh241.Location = New System.Drawing.Point(820, 7)
        Me.CheckBoxh241.Name = "CheckBoxh241"
        Me.CheckBoxh241.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh241.TabIndex = 72
        Me.CheckBoxh241.UseVisualStyleBackColor = True
        '
        'CheckBoxh235
        '
        Me.CheckBoxh235.AutoSize = True
        Me.CheckBoxh235.Location = New System.Drawing.Point(701, 7)
        Me.CheckBoxh235.Name = "CheckBoxh235"
        Me.CheckBoxh235.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh235.TabIndex = 69
        Me.CheckBoxh235.UseVisualStyleBackColor = True
        '
        'CheckBoxh239
        '
        Me.CheckBoxh239.AutoSize = True
        Me.CheckBoxh239.Location = New System.Drawing.Point(782, 7)
        Me.CheckBoxh239.Name = "CheckBoxh239"
        Me.CheckBoxh239.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh239.TabIndex = 71
        Me.CheckBoxh239.UseVisualStyleBackColor = True
        '
        'CheckBoxh237
        '
        Me.CheckBoxh237.AutoSize = True
        Me.CheckBoxh237.Location = New System.Drawing.Point(743, 7)
        Me.CheckBoxh237.Name = "CheckBoxh237"
        Me.CheckBoxh237.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh237.TabIndex = 70
        Me.CheckBoxh237.UseVisualStyleBackColor = True
        '
        'ReAsignarHabitaciones
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightGray
        Me.ClientSize = New System.Drawing.Size(1817, 1031)
        Me.Controls.Add(Me.PanelPlanta2r)
        Me.Controls.Add(Me.Panel1Planta1r)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panelrhhabitas)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel3)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "ReAsignarHabitaciones"
        Me.Text = "ReAsignar Habitaciones"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panelrhhabitas.ResumeLayout(False)
        CType(Me.DataGridViewrhhabitas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxrhmodfa, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel11.ResumeLayout(False)
        Me.Panel11.PerformLayout()
        Me.Panel12.ResumeLayout(False)
        Me.Panel12.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel16.ResumeLayout(False)
        Me.Panel16.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.Panel50.ResumeLayout(False)
        Me.Panel50.PerformLayout()
        Me.Panel49.ResumeLayout(False)
        Me.Panel49.PerformLayout()
        Me.Panel48.ResumeLayout(False)
        Me.Panel48.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1Planta1r.ResumeLayout(False)
        Me.Panel1Planta1r.PerformLayout()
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
        Me.ResumeLayout(False)

    End Sub
End Class
