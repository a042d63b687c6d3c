Partial Class ModificarReserva
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ModificarReserva))
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.TextBoxobmant = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.TextBoxobpisos = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.TextBoxobcocina = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TextBoxobrest = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.TextBoxCVC = New System.Windows.Forms.TextBox()
        Me.MaskedTextBox2 = New System.Windows.Forms.MaskedTextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.MaskedTextBox1 = New System.Windows.Forms.MaskedTextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.ComboBoxnrprocedMR = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextBoxnrobservMR = New System.Windows.Forms.TextBox()
        Me.TextBoxMRCorreo = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TextBoxMRTelef = New System.Windows.Forms.TextBox()
        Me.Panel12 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.Panel13 = New System.Windows.Forms.Panel()
        Me.Labelnrppp = New System.Windows.Forms.Label()
        Me.TextBoxnrpreciogrupoMR = New System.Windows.Forms.TextBox()
        Me.CheckBoxnrPrecioGrupoMR = New System.Windows.Forms.CheckBox()
        Me.Panel48 = New System.Windows.Forms.Panel()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TextBoxpreciomr = New System.Windows.Forms.TextBox()
        Me.CheckBoxnrPCMR = New System.Windows.Forms.CheckBox()
        Me.CheckBoxnrsoloMR = New System.Windows.Forms.CheckBox()
        Me.CheckBoxnrpicnicMR = New System.Windows.Forms.CheckBox()
        Me.CheckBoxnrdeyMR = New System.Windows.Forms.CheckBox()
        Me.CheckBoxnrMPMR = New System.Windows.Forms.CheckBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Panel14 = New System.Windows.Forms.Panel()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1MR = New System.Windows.Forms.PictureBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ListBoxnrgrupo = New System.Windows.Forms.ListBox()
        Me.TextBoxnrgrupobusMR = New System.Windows.Forms.TextBox()
        Me.Labelnrgx = New System.Windows.Forms.Label()
        Me.CheckBoxnrEsGrupoMR = New System.Windows.Forms.CheckBox()
        Me.CheckBoxnrprecerrMR = New System.Windows.Forms.CheckBox()
        Me.Labelnrprecerr = New System.Windows.Forms.Label()
        Me.TextBoxnrprecerrMR = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.TextBoxnrdiasMR = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.DateTimePickerNRFINMR = New System.Windows.Forms.DateTimePicker()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.DateTimePickerNRINIMR = New System.Windows.Forms.DateTimePicker()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.TextBoxNRPAXMR = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TextBoxNR2APEMR = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TextBoxNR1APEMR = New System.Windows.Forms.TextBox()
        Me.Labelnremp = New System.Windows.Forms.Label()
        Me.TextBoxNREMPRMR = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TextBoxNRNOMMR = New System.Windows.Forms.TextBox()
        Me.Panel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel12.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel13.SuspendLayout()
        Me.Panel48.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel11.SuspendLayout()
        Me.Panel14.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1MR, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.Label35)
        Me.Panel3.Controls.Add(Me.Panel2)
        Me.Panel3.Controls.Add(Me.Button1)
        Me.Panel3.Controls.Add(Me.Label29)
        Me.Panel3.Controls.Add(Me.TextBoxCVC)
        Me.Panel3.Controls.Add(Me.MaskedTextBox2)
        Me.Panel3.Controls.Add(Me.Label14)
        Me.Panel3.Controls.Add(Me.MaskedTextBox1)
        Me.Panel3.Controls.Add(Me.Label13)
        Me.Panel3.Controls.Add(Me.Label8)
        Me.Panel3.Controls.Add(Me.Label7)
        Me.Panel3.Controls.Add(Me.ComboBoxnrprocedMR)
        Me.Panel3.Controls.Add(Me.Label2)
        Me.Panel3.Controls.Add(Me.Label1)
        Me.Panel3.Controls.Add(Me.TextBoxnrobservMR)
        Me.Panel3.Controls.Add(Me.TextBoxMRCorreo)
        Me.Panel3.Controls.Add(Me.Label6)
        Me.Panel3.Controls.Add(Me.TextBoxMRTelef)
        Me.Panel3.Controls.Add(Me.Panel12)
        Me.Panel3.Controls.Add(Me.Panel1)
        Me.Panel3.Controls.Add(Me.ListBoxnrgrupo)
        Me.Panel3.Controls.Add(Me.TextBoxnrgrupobusMR)
        Me.Panel3.Controls.Add(Me.Labelnrgx)
        Me.Panel3.Controls.Add(Me.CheckBoxnrEsGrupoMR)
        Me.Panel3.Controls.Add(Me.CheckBoxnrprecerrMR)
        Me.Panel3.Controls.Add(Me.Labelnrprecerr)
        Me.Panel3.Controls.Add(Me.TextBoxnrprecerrMR)
        Me.Panel3.Controls.Add(Me.Label20)
        Me.Panel3.Controls.Add(Me.TextBoxnrdiasMR)
        Me.Panel3.Controls.Add(Me.Label19)
        Me.Panel3.Controls.Add(Me.DateTimePickerNRFINMR)
        Me.Panel3.Controls.Add(Me.Label18)
        Me.Panel3.Controls.Add(Me.DateTimePickerNRINIMR)
        Me.Panel3.Controls.Add(Me.Label15)
        Me.Panel3.Controls.Add(Me.TextBoxNRPAXMR)
        Me.Panel3.Controls.Add(Me.Label5)
        Me.Panel3.Controls.Add(Me.TextBoxNR2APEMR)
        Me.Panel3.Controls.Add(Me.Label4)
        Me.Panel3.Controls.Add(Me.TextBoxNR1APEMR)
        Me.Panel3.Controls.Add(Me.Labelnremp)
        Me.Panel3.Controls.Add(Me.TextBoxNREMPRMR)
        Me.Panel3.Controls.Add(Me.Label3)
        Me.Panel3.Controls.Add(Me.TextBoxNRNOMMR)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(917, 531)
        Me.Panel3.TabIndex = 5
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.Black
        Me.Label35.Location = New System.Drawing.Point(10, 396)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(101, 15)
        Me.Label35.TabIndex = 114
        Me.Label35.Text = "Observaciones"
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.Label34)
        Me.Panel2.Controls.Add(Me.TextBoxobmant)
        Me.Panel2.Controls.Add(Me.Label33)
        Me.Panel2.Controls.Add(Me.TextBoxobpisos)
        Me.Panel2.Controls.Add(Me.Label32)
        Me.Panel2.Controls.Add(Me.TextBoxobcocina)
        Me.Panel2.Controls.Add(Me.Label11)
        Me.Panel2.Controls.Add(Me.TextBoxobrest)
        Me.Panel2.Location = New System.Drawing.Point(13, 414)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(379, 105)
        Me.Panel2.TabIndex = 113
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.Black
        Me.Label34.Location = New System.Drawing.Point(5, 81)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(103, 15)
        Me.Label34.TabIndex = 24
        Me.Label34.Text = "Mantenimiento"
        '
        'TextBoxobmant
        '
        Me.TextBoxobmant.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxobmant.Location = New System.Drawing.Point(114, 78)
        Me.TextBoxobmant.MaxLength = 150
        Me.TextBoxobmant.Name = "TextBoxobmant"
        Me.TextBoxobmant.Size = New System.Drawing.Size(256, 21)
        Me.TextBoxobmant.TabIndex = 14
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.Black
        Me.Label33.Location = New System.Drawing.Point(5, 56)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(42, 15)
        Me.Label33.TabIndex = 22
        Me.Label33.Text = "Pisos"
        '
        'TextBoxobpisos
        '
        Me.TextBoxobpisos.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxobpisos.Location = New System.Drawing.Point(114, 53)
        Me.TextBoxobpisos.MaxLength = 150
        Me.TextBoxobpisos.Name = "TextBoxobpisos"
        Me.TextBoxobpisos.Size = New System.Drawing.Size(256, 21)
        Me.TextBoxobpisos.TabIndex = 13
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.Black
        Me.Label32.Location = New System.Drawing.Point(5, 31)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(51, 15)
        Me.Label32.TabIndex = 20
        Me.Label32.Text = "Cocina"
        '
        'TextBoxobcocina
        '
        Me.TextBoxobcocina.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxobcocina.Location = New System.Drawing.Point(114, 28)
        Me.TextBoxobcocina.MaxLength = 150
        Me.TextBoxobcocina.Name = "TextBoxobcocina"
        Me.TextBoxobcocina.Size = New System.Drawing.Size(256, 21)
        Me.TextBoxobcocina.TabIndex = 12
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(5, 6)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(85, 15)
        Me.Label11.TabIndex = 18
        Me.Label11.Text = "Restaurante"
        '
        'TextBoxobrest
        '
        Me.TextBoxobrest.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxobrest.Location = New System.Drawing.Point(114, 3)
        Me.TextBoxobrest.MaxLength = 150
        Me.TextBoxobrest.Name = "TextBoxobrest"
        Me.TextBoxobrest.Size = New System.Drawing.Size(256, 21)
        Me.TextBoxobrest.TabIndex = 11
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(476, 376)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(36, 26)
        Me.Button1.TabIndex = 121
        Me.Button1.Text = "Ver"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.Black
        Me.Label29.Location = New System.Drawing.Point(473, 329)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(38, 16)
        Me.Label29.TabIndex = 120
        Me.Label29.Text = "CVC"
        '
        'TextBoxCVC
        '
        Me.TextBoxCVC.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.TextBoxCVC.Location = New System.Drawing.Point(469, 348)
        Me.TextBoxCVC.Name = "TextBoxCVC"
        Me.TextBoxCVC.Size = New System.Drawing.Size(43, 22)
        Me.TextBoxCVC.TabIndex = 120
        Me.TextBoxCVC.Text = "0"
        Me.TextBoxCVC.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TextBoxCVC.Visible = False
        '
        'MaskedTextBox2
        '
        Me.MaskedTextBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.MaskedTextBox2.Location = New System.Drawing.Point(251, 348)
        Me.MaskedTextBox2.Mask = "9999 9999 9999 9999"
        Me.MaskedTextBox2.Name = "MaskedTextBox2"
        Me.MaskedTextBox2.Size = New System.Drawing.Size(149, 22)
        Me.MaskedTextBox2.TabIndex = 118
        Me.MaskedTextBox2.ValidatingType = GetType(Integer)
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(414, 376)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(52, 16)
        Me.Label14.TabIndex = 117
        Me.Label14.Text = "MMYY"
        '
        'MaskedTextBox1
        '
        Me.MaskedTextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.MaskedTextBox1.Location = New System.Drawing.Point(406, 348)
        Me.MaskedTextBox1.Mask = "00/00"
        Me.MaskedTextBox1.Name = "MaskedTextBox1"
        Me.MaskedTextBox1.Size = New System.Drawing.Size(57, 22)
        Me.MaskedTextBox1.TabIndex = 119
        Me.MaskedTextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.MaskedTextBox1.ValidatingType = GetType(Date)
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(414, 329)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(36, 16)
        Me.Label13.TabIndex = 115
        Me.Label13.Text = "Cad"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(248, 329)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(58, 16)
        Me.Label8.TabIndex = 114
        Me.Label8.Text = "Tarjeta"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(403, 421)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(96, 16)
        Me.Label7.TabIndex = 91
        Me.Label7.Text = "Procedencia"
        '
        'ComboBoxnrprocedMR
        '
        Me.ComboBoxnrprocedMR.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.ComboBoxnrprocedMR.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxnrprocedMR.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxnrprocedMR.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.ComboBoxnrprocedMR.FormattingEnabled = True
        Me.ComboBoxnrprocedMR.Location = New System.Drawing.Point(406, 441)
        Me.ComboBoxnrprocedMR.Name = "ComboBoxnrprocedMR"
        Me.ComboBoxnrprocedMR.Size = New System.Drawing.Size(135, 24)
        Me.ComboBoxnrprocedMR.Sorted = True
        Me.ComboBoxnrprocedMR.TabIndex = 90
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(244, 240)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(209, 16)
        Me.Label2.TabIndex = 59
        Me.Label2.Text = "Observaciones de la reserva"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(267, 119)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(55, 16)
        Me.Label1.TabIndex = 81
        Me.Label1.Text = "Correo"
        '
        'TextBoxnrobservMR
        '
        Me.TextBoxnrobservMR.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.TextBoxnrobservMR.Location = New System.Drawing.Point(246, 261)
        Me.TextBoxnrobservMR.Multiline = True
        Me.TextBoxnrobservMR.Name = "TextBoxnrobservMR"
        Me.TextBoxnrobservMR.Size = New System.Drawing.Size(323, 56)
        Me.TextBoxnrobservMR.TabIndex = 58
        '
        'TextBoxMRCorreo
        '
        Me.TextBoxMRCorreo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.TextBoxMRCorreo.Location = New System.Drawing.Point(267, 138)
        Me.TextBoxMRCorreo.Name = "TextBoxMRCorreo"
        Me.TextBoxMRCorreo.Size = New System.Drawing.Size(302, 22)
        Me.TextBoxMRCorreo.TabIndex = 79
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(145, 119)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(70, 16)
        Me.Label6.TabIndex = 80
        Me.Label6.Text = "Teléfono"
        '
        'TextBoxMRTelef
        '
        Me.TextBoxMRTelef.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.TextBoxMRTelef.Location = New System.Drawing.Point(148, 138)
        Me.TextBoxMRTelef.Name = "TextBoxMRTelef"
        Me.TextBoxMRTelef.Size = New System.Drawing.Size(113, 22)
        Me.TextBoxMRTelef.TabIndex = 78
        '
        'Panel12
        '
        Me.Panel12.Controls.Add(Me.Panel4)
        Me.Panel12.Controls.Add(Me.Panel13)
        Me.Panel12.Controls.Add(Me.Panel48)
        Me.Panel12.Controls.Add(Me.Panel11)
        Me.Panel12.Controls.Add(Me.PictureBox1MR)
        Me.Panel12.Controls.Add(Me.Label9)
        Me.Panel12.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel12.Location = New System.Drawing.Point(587, 0)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(319, 531)
        Me.Panel12.TabIndex = 74
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.PictureBox4)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel4.Location = New System.Drawing.Point(0, 446)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(319, 85)
        Me.Panel4.TabIndex = 74
        '
        'PictureBox4
        '
        Me.PictureBox4.BackgroundImage = My.Resources.Resources.BTNLARGOCFI
        Me.PictureBox4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox4.Location = New System.Drawing.Point(40, 9)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(218, 42)
        Me.PictureBox4.TabIndex = 73
        Me.PictureBox4.TabStop = False
        '
        'Panel13
        '
        Me.Panel13.Controls.Add(Me.Labelnrppp)
        Me.Panel13.Controls.Add(Me.TextBoxnrpreciogrupoMR)
        Me.Panel13.Controls.Add(Me.CheckBoxnrPrecioGrupoMR)
        Me.Panel13.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel13.Location = New System.Drawing.Point(0, 212)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(319, 72)
        Me.Panel13.TabIndex = 57
        '
        'Labelnrppp
        '
        Me.Labelnrppp.AutoSize = True
        Me.Labelnrppp.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Labelnrppp.ForeColor = System.Drawing.Color.Black
        Me.Labelnrppp.Location = New System.Drawing.Point(6, 30)
        Me.Labelnrppp.Name = "Labelnrppp"
        Me.Labelnrppp.Size = New System.Drawing.Size(194, 16)
        Me.Labelnrppp.TabIndex = 51
        Me.Labelnrppp.Text = "Precio por día por persona"
        Me.Labelnrppp.Visible = False
        '
        'TextBoxnrpreciogrupoMR
        '
        Me.TextBoxnrpreciogrupoMR.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.TextBoxnrpreciogrupoMR.Location = New System.Drawing.Point(197, 27)
        Me.TextBoxnrpreciogrupoMR.Name = "TextBoxnrpreciogrupoMR"
        Me.TextBoxnrpreciogrupoMR.Size = New System.Drawing.Size(44, 22)
        Me.TextBoxnrpreciogrupoMR.TabIndex = 50
        Me.TextBoxnrpreciogrupoMR.Text = "0"
        Me.TextBoxnrpreciogrupoMR.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TextBoxnrpreciogrupoMR.Visible = False
        '
        'CheckBoxnrPrecioGrupoMR
        '
        Me.CheckBoxnrPrecioGrupoMR.AutoSize = True
        Me.CheckBoxnrPrecioGrupoMR.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxnrPrecioGrupoMR.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxnrPrecioGrupoMR.Location = New System.Drawing.Point(9, 3)
        Me.CheckBoxnrPrecioGrupoMR.Name = "CheckBoxnrPrecioGrupoMR"
        Me.CheckBoxnrPrecioGrupoMR.Size = New System.Drawing.Size(143, 20)
        Me.CheckBoxnrPrecioGrupoMR.TabIndex = 26
        Me.CheckBoxnrPrecioGrupoMR.Text = "Precio por grupo"
        Me.CheckBoxnrPrecioGrupoMR.UseVisualStyleBackColor = True
        Me.CheckBoxnrPrecioGrupoMR.Visible = False
        '
        'Panel48
        '
        Me.Panel48.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel48.Controls.Add(Me.Label10)
        Me.Panel48.Controls.Add(Me.TextBoxpreciomr)
        Me.Panel48.Controls.Add(Me.CheckBoxnrPCMR)
        Me.Panel48.Controls.Add(Me.CheckBoxnrsoloMR)
        Me.Panel48.Controls.Add(Me.CheckBoxnrpicnicMR)
        Me.Panel48.Controls.Add(Me.CheckBoxnrdeyMR)
        Me.Panel48.Controls.Add(Me.CheckBoxnrMPMR)
        Me.Panel48.Controls.Add(Me.PictureBox3)
        Me.Panel48.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel48.Location = New System.Drawing.Point(0, 73)
        Me.Panel48.Name = "Panel48"
        Me.Panel48.Size = New System.Drawing.Size(319, 139)
        Me.Panel48.TabIndex = 56
        Me.Panel48.Visible = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(9, 102)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(53, 16)
        Me.Label10.TabIndex = 77
        Me.Label10.Text = "Precio"
        '
        'TextBoxpreciomr
        '
        Me.TextBoxpreciomr.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.TextBoxpreciomr.Location = New System.Drawing.Point(63, 98)
        Me.TextBoxpreciomr.Name = "TextBoxpreciomr"
        Me.TextBoxpreciomr.Size = New System.Drawing.Size(62, 22)
        Me.TextBoxpreciomr.TabIndex = 76
        Me.TextBoxpreciomr.Text = "1"
        Me.TextBoxpreciomr.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CheckBoxnrPCMR
        '
        Me.CheckBoxnrPCMR.AutoSize = True
        Me.CheckBoxnrPCMR.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxnrPCMR.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxnrPCMR.Location = New System.Drawing.Point(9, 70)
        Me.CheckBoxnrPCMR.Name = "CheckBoxnrPCMR"
        Me.CheckBoxnrPCMR.Size = New System.Drawing.Size(151, 20)
        Me.CheckBoxnrPCMR.TabIndex = 26
        Me.CheckBoxnrPCMR.Text = "Pensión completa"
        Me.CheckBoxnrPCMR.UseVisualStyleBackColor = True
        '
        'CheckBoxnrsoloMR
        '
        Me.CheckBoxnrsoloMR.AutoSize = True
        Me.CheckBoxnrsoloMR.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxnrsoloMR.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxnrsoloMR.Location = New System.Drawing.Point(9, 3)
        Me.CheckBoxnrsoloMR.Name = "CheckBoxnrsoloMR"
        Me.CheckBoxnrsoloMR.Size = New System.Drawing.Size(144, 20)
        Me.CheckBoxnrsoloMR.TabIndex = 26
        Me.CheckBoxnrsoloMR.Text = "Solo alojamiento"
        Me.CheckBoxnrsoloMR.UseVisualStyleBackColor = True
        '
        'CheckBoxnrpicnicMR
        '
        Me.CheckBoxnrpicnicMR.AutoSize = True
        Me.CheckBoxnrpicnicMR.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxnrpicnicMR.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxnrpicnicMR.Location = New System.Drawing.Point(158, 117)
        Me.CheckBoxnrpicnicMR.Name = "CheckBoxnrpicnicMR"
        Me.CheckBoxnrpicnicMR.Size = New System.Drawing.Size(146, 20)
        Me.CheckBoxnrpicnicMR.TabIndex = 25
        Me.CheckBoxnrpicnicMR.Text = "Salida con picnic"
        Me.CheckBoxnrpicnicMR.UseVisualStyleBackColor = True
        Me.CheckBoxnrpicnicMR.Visible = False
        '
        'CheckBoxnrdeyMR
        '
        Me.CheckBoxnrdeyMR.AutoSize = True
        Me.CheckBoxnrdeyMR.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxnrdeyMR.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxnrdeyMR.Location = New System.Drawing.Point(9, 26)
        Me.CheckBoxnrdeyMR.Name = "CheckBoxnrdeyMR"
        Me.CheckBoxnrdeyMR.Size = New System.Drawing.Size(97, 20)
        Me.CheckBoxnrdeyMR.TabIndex = 25
        Me.CheckBoxnrdeyMR.Text = "Desayuno"
        Me.CheckBoxnrdeyMR.UseVisualStyleBackColor = True
        '
        'CheckBoxnrMPMR
        '
        Me.CheckBoxnrMPMR.AutoSize = True
        Me.CheckBoxnrMPMR.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxnrMPMR.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxnrMPMR.Location = New System.Drawing.Point(9, 49)
        Me.CheckBoxnrMPMR.Name = "CheckBoxnrMPMR"
        Me.CheckBoxnrMPMR.Size = New System.Drawing.Size(133, 20)
        Me.CheckBoxnrMPMR.TabIndex = 24
        Me.CheckBoxnrMPMR.Text = "Media pensión "
        Me.CheckBoxnrMPMR.UseVisualStyleBackColor = True
        '
        'PictureBox3
        '
        Me.PictureBox3.BackgroundImage = My.Resources.Resources.logocruzg2
        Me.PictureBox3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox3.Location = New System.Drawing.Point(195, 17)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(90, 95)
        Me.PictureBox3.TabIndex = 75
        Me.PictureBox3.TabStop = False
        '
        'Panel11
        '
        Me.Panel11.Controls.Add(Me.Button2)
        Me.Panel11.Controls.Add(Me.Panel14)
        Me.Panel11.Controls.Add(Me.Label24)
        Me.Panel11.Controls.Add(Me.PictureBox1)
        Me.Panel11.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel11.Location = New System.Drawing.Point(0, 0)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(319, 73)
        Me.Panel11.TabIndex = 0
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(87, 12)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(104, 26)
        Me.Button2.TabIndex = 122
        Me.Button2.Text = "Ver enviar correo"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Panel14
        '
        Me.Panel14.Controls.Add(Me.PictureBox2)
        Me.Panel14.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel14.Location = New System.Drawing.Point(249, 0)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(70, 73)
        Me.Panel14.TabIndex = 69
        '
        'PictureBox2
        '
        Me.PictureBox2.BackgroundImage = My.Resources.Resources.door_windows
        Me.PictureBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox2.Location = New System.Drawing.Point(20, 3)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(45, 40)
        Me.PictureBox2.TabIndex = 137
        Me.PictureBox2.TabStop = False
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Black
        Me.Label24.Location = New System.Drawing.Point(3, 42)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(244, 25)
        Me.Label24.TabIndex = 52
        Me.Label24.Text = "Régimen alimentación"
        Me.Label24.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImage = My.Resources.Resources.BTNNEGROenvcorr
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox1.Location = New System.Drawing.Point(12, 12)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(68, 26)
        Me.PictureBox1.TabIndex = 77
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Visible = False
        '
        'PictureBox1MR
        '
        Me.PictureBox1MR.BackgroundImage = My.Resources.Resources.BTNLARGOguacam1
        Me.PictureBox1MR.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox1MR.Location = New System.Drawing.Point(41, 322)
        Me.PictureBox1MR.Name = "PictureBox1MR"
        Me.PictureBox1MR.Size = New System.Drawing.Size(218, 42)
        Me.PictureBox1MR.TabIndex = 44
        Me.PictureBox1MR.TabStop = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(34, 376)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(250, 31)
        Me.Label9.TabIndex = 72
        Me.Label9.Text = "Modificar Reserva"
        '
        'Panel1
        '
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel1.Location = New System.Drawing.Point(906, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(11, 531)
        Me.Panel1.TabIndex = 73
        '
        'ListBoxnrgrupo
        '
        Me.ListBoxnrgrupo.FormattingEnabled = True
        Me.ListBoxnrgrupo.Location = New System.Drawing.Point(13, 288)
        Me.ListBoxnrgrupo.Name = "ListBoxnrgrupo"
        Me.ListBoxnrgrupo.Size = New System.Drawing.Size(203, 95)
        Me.ListBoxnrgrupo.TabIndex = 67
        Me.ListBoxnrgrupo.Visible = False
        '
        'TextBoxnrgrupobusMR
        '
        Me.TextBoxnrgrupobusMR.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.TextBoxnrgrupobusMR.Location = New System.Drawing.Point(13, 261)
        Me.TextBoxnrgrupobusMR.Name = "TextBoxnrgrupobusMR"
        Me.TextBoxnrgrupobusMR.Size = New System.Drawing.Size(203, 22)
        Me.TextBoxnrgrupobusMR.TabIndex = 19
        Me.TextBoxnrgrupobusMR.Visible = False
        '
        'Labelnrgx
        '
        Me.Labelnrgx.AutoSize = True
        Me.Labelnrgx.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Labelnrgx.ForeColor = System.Drawing.Color.Black
        Me.Labelnrgx.Location = New System.Drawing.Point(12, 243)
        Me.Labelnrgx.Name = "Labelnrgx"
        Me.Labelnrgx.Size = New System.Drawing.Size(50, 16)
        Me.Labelnrgx.TabIndex = 66
        Me.Labelnrgx.Text = "Grupo"
        Me.Labelnrgx.Visible = False
        '
        'CheckBoxnrEsGrupoMR
        '
        Me.CheckBoxnrEsGrupoMR.AutoSize = True
        Me.CheckBoxnrEsGrupoMR.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxnrEsGrupoMR.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxnrEsGrupoMR.Location = New System.Drawing.Point(13, 218)
        Me.CheckBoxnrEsGrupoMR.Name = "CheckBoxnrEsGrupoMR"
        Me.CheckBoxnrEsGrupoMR.Size = New System.Drawing.Size(109, 20)
        Me.CheckBoxnrEsGrupoMR.TabIndex = 18
        Me.CheckBoxnrEsGrupoMR.Text = "Es un grupo"
        Me.CheckBoxnrEsGrupoMR.UseVisualStyleBackColor = True
        '
        'CheckBoxnrprecerrMR
        '
        Me.CheckBoxnrprecerrMR.AutoSize = True
        Me.CheckBoxnrprecerrMR.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxnrprecerrMR.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxnrprecerrMR.Location = New System.Drawing.Point(13, 190)
        Me.CheckBoxnrprecerrMR.Name = "CheckBoxnrprecerrMR"
        Me.CheckBoxnrprecerrMR.Size = New System.Drawing.Size(130, 20)
        Me.CheckBoxnrprecerrMR.TabIndex = 17
        Me.CheckBoxnrprecerrMR.Text = "Precio cerrado"
        Me.CheckBoxnrprecerrMR.UseVisualStyleBackColor = True
        Me.CheckBoxnrprecerrMR.Visible = False
        '
        'Labelnrprecerr
        '
        Me.Labelnrprecerr.AutoSize = True
        Me.Labelnrprecerr.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Labelnrprecerr.ForeColor = System.Drawing.Color.Black
        Me.Labelnrprecerr.Location = New System.Drawing.Point(158, 190)
        Me.Labelnrprecerr.Name = "Labelnrprecerr"
        Me.Labelnrprecerr.Size = New System.Drawing.Size(111, 16)
        Me.Labelnrprecerr.TabIndex = 49
        Me.Labelnrprecerr.Text = "Precio cerrado"
        Me.Labelnrprecerr.Visible = False
        '
        'TextBoxnrprecerrMR
        '
        Me.TextBoxnrprecerrMR.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.TextBoxnrprecerrMR.Location = New System.Drawing.Point(267, 187)
        Me.TextBoxnrprecerrMR.Name = "TextBoxnrprecerrMR"
        Me.TextBoxnrprecerrMR.Size = New System.Drawing.Size(67, 22)
        Me.TextBoxnrprecerrMR.TabIndex = 48
        Me.TextBoxnrprecerrMR.Text = "0"
        Me.TextBoxnrprecerrMR.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TextBoxnrprecerrMR.Visible = False
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Black
        Me.Label20.Location = New System.Drawing.Point(454, 22)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(78, 16)
        Me.Label20.TabIndex = 43
        Me.Label20.Text = "Total días"
        '
        'TextBoxnrdiasMR
        '
        Me.TextBoxnrdiasMR.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.TextBoxnrdiasMR.Location = New System.Drawing.Point(529, 18)
        Me.TextBoxnrdiasMR.Name = "TextBoxnrdiasMR"
        Me.TextBoxnrdiasMR.Size = New System.Drawing.Size(40, 22)
        Me.TextBoxnrdiasMR.TabIndex = 42
        Me.TextBoxnrdiasMR.Text = "1"
        Me.TextBoxnrdiasMR.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Black
        Me.Label19.Location = New System.Drawing.Point(243, 22)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(98, 16)
        Me.Label19.TabIndex = 41
        Me.Label19.Text = "Fecha salida"
        '
        'DateTimePickerNRFINMR
        '
        Me.DateTimePickerNRFINMR.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateTimePickerNRFINMR.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePickerNRFINMR.Location = New System.Drawing.Point(343, 22)
        Me.DateTimePickerNRFINMR.Name = "DateTimePickerNRFINMR"
        Me.DateTimePickerNRFINMR.Size = New System.Drawing.Size(107, 21)
        Me.DateTimePickerNRFINMR.TabIndex = 16
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.Location = New System.Drawing.Point(11, 22)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(108, 16)
        Me.Label18.TabIndex = 39
        Me.Label18.Text = "Fecha entrada"
        '
        'DateTimePickerNRINIMR
        '
        Me.DateTimePickerNRINIMR.Enabled = False
        Me.DateTimePickerNRINIMR.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateTimePickerNRINIMR.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePickerNRINIMR.Location = New System.Drawing.Point(129, 22)
        Me.DateTimePickerNRINIMR.Name = "DateTimePickerNRINIMR"
        Me.DateTimePickerNRINIMR.Size = New System.Drawing.Size(107, 21)
        Me.DateTimePickerNRINIMR.TabIndex = 15
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(13, 144)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(41, 16)
        Me.Label15.TabIndex = 34
        Me.Label15.Text = "PAX "
        '
        'TextBoxNRPAXMR
        '
        Me.TextBoxNRPAXMR.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.TextBoxNRPAXMR.Location = New System.Drawing.Point(55, 138)
        Me.TextBoxNRPAXMR.Name = "TextBoxNRPAXMR"
        Me.TextBoxNRPAXMR.Size = New System.Drawing.Size(40, 22)
        Me.TextBoxNRPAXMR.TabIndex = 14
        Me.TextBoxNRPAXMR.Text = "1"
        Me.TextBoxNRPAXMR.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(334, 65)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(84, 16)
        Me.Label5.TabIndex = 16
        Me.Label5.Text = "2º Apellido"
        '
        'TextBoxNR2APEMR
        '
        Me.TextBoxNR2APEMR.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.TextBoxNR2APEMR.Location = New System.Drawing.Point(337, 84)
        Me.TextBoxNR2APEMR.Name = "TextBoxNR2APEMR"
        Me.TextBoxNR2APEMR.Size = New System.Drawing.Size(230, 22)
        Me.TextBoxNR2APEMR.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(143, 65)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(84, 16)
        Me.Label4.TabIndex = 14
        Me.Label4.Text = "1º Apellido"
        '
        'TextBoxNR1APEMR
        '
        Me.TextBoxNR1APEMR.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.TextBoxNR1APEMR.Location = New System.Drawing.Point(146, 84)
        Me.TextBoxNR1APEMR.Name = "TextBoxNR1APEMR"
        Me.TextBoxNR1APEMR.Size = New System.Drawing.Size(185, 22)
        Me.TextBoxNR1APEMR.TabIndex = 4
        '
        'Labelnremp
        '
        Me.Labelnremp.AutoSize = True
        Me.Labelnremp.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Labelnremp.ForeColor = System.Drawing.Color.Black
        Me.Labelnremp.Location = New System.Drawing.Point(340, 168)
        Me.Labelnremp.Name = "Labelnremp"
        Me.Labelnremp.Size = New System.Drawing.Size(70, 16)
        Me.Labelnremp.TabIndex = 12
        Me.Labelnremp.Text = "Empresa"
        Me.Labelnremp.Visible = False
        '
        'TextBoxNREMPRMR
        '
        Me.TextBoxNREMPRMR.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.TextBoxNREMPRMR.Location = New System.Drawing.Point(343, 187)
        Me.TextBoxNREMPRMR.Name = "TextBoxNREMPRMR"
        Me.TextBoxNREMPRMR.Size = New System.Drawing.Size(226, 22)
        Me.TextBoxNREMPRMR.TabIndex = 2
        Me.TextBoxNREMPRMR.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(7, 65)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(63, 16)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "Nombre"
        '
        'TextBoxNRNOMMR
        '
        Me.TextBoxNRNOMMR.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.TextBoxNRNOMMR.Location = New System.Drawing.Point(10, 84)
        Me.TextBoxNRNOMMR.Name = "TextBoxNRNOMMR"
        Me.TextBoxNRNOMMR.Size = New System.Drawing.Size(130, 22)
        Me.TextBoxNRNOMMR.TabIndex = 3
        '
        'ModificarReserva
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightGray
        Me.ClientSize = New System.Drawing.Size(917, 531)
        Me.Controls.Add(Me.Panel3)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "ModificarReserva"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Modificar Reserva"
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel12.ResumeLayout(False)
        Me.Panel12.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel13.ResumeLayout(False)
        Me.Panel13.PerformLayout()
        Me.Panel48.ResumeLayout(False)
        Me.Panel48.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel11.ResumeLayout(False)
        Me.Panel11.PerformLayout()
        Me.Panel14.ResumeLayout(False)
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1MR, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
