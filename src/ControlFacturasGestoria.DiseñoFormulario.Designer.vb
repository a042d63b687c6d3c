Partial Class ControlFacturasGestoria
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Panel2 = New Panel()
        Panel1 = New Panel()
        Panel5 = New Panel()
        Panel7 = New Panel()
        Label11 = New Label()
        Label12 = New Label()
        Label10 = New Label()
        Label8 = New Label()
        Label7 = New Label()
        Label6 = New Label()
        Label4 = New Label()
        Panel4 = New Panel()
        Label16 = New Label()
        Label15 = New Label()
        PictureBox3 = New PictureBox()
        PictureBoxgenfacref = New PictureBox()
        Panel8 = New Panel()
        PictureBox2 = New PictureBox()
        MaskedTextBoxfinbuscf = New MaskedTextBox()
        MaskedTextBoxinibuscf = New MaskedTextBox()
        PictureBox1CCLI = New PictureBox()
        CheckBoxgrsimpcf = New CheckBox()
        Label14 = New Label()
        TextBoxnumres = New TextBox()
        Label13 = New Label()
        TextBoxbusnfac = New TextBox()
        Label3 = New Label()
        Label1 = New Label()
        PictureBox4 = New PictureBox()
        ComboBoxrtcontrolgrs = New ComboBox()
        ComboBoxrtcontrolgr = New ComboBox()
        Label5 = New Label()
        TextBoxNomBuscf = New TextBox()
        Label2 = New Label()
        PictureBoxAsigTra = New PictureBox()
        PictureBox1 = New PictureBox()
        Label18 = New Label()
        Label9 = New Label()
        Panel3 = New Panel()
        FolderBrowserDialogch = New FolderBrowserDialog()
        DataGridViconfac = New DataGridView()
        Panel6 = New Panel()
        DataGridViewdetfac = New DataGridView()
        Panel1.SuspendLayout()
        Panel5.SuspendLayout()
        Panel7.SuspendLayout()
        Panel4.SuspendLayout()
        CType(PictureBox3, ComponentModel.ISupportInitialize).BeginInit()
        CType(PictureBoxgenfacref, ComponentModel.ISupportInitialize).BeginInit()
        Panel8.SuspendLayout()
        CType(PictureBox2, ComponentModel.ISupportInitialize).BeginInit()
        CType(PictureBox1CCLI, ComponentModel.ISupportInitialize).BeginInit()
        CType(PictureBox4, ComponentModel.ISupportInitialize).BeginInit()
        CType(PictureBoxAsigTra, ComponentModel.ISupportInitialize).BeginInit()
        CType(PictureBox1, ComponentModel.ISupportInitialize).BeginInit()
        CType(DataGridViconfac, ComponentModel.ISupportInitialize).BeginInit()
        CType(DataGridViewdetfac, ComponentModel.ISupportInitialize).BeginInit()
        SuspendLayout()
        ' Panel2
        Panel2.BackColor = Color.LightGray
        Panel2.Dock = DockStyle.Left
        Panel2.Font = New Font("MV Boli", 9.75F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        Panel2.ForeColor = Color.Black
        Panel2.Location = New Point(0, 175)
        Panel2.Name = "Panel2"
        Panel2.Size = New Size(13, 423)
        Panel2.TabIndex = 25
        ' Panel1
        Panel1.BackColor = Color.LightGray
        Panel1.Controls.Add(Panel5)
        Panel1.Dock = DockStyle.Bottom
        Panel1.Location = New Point(0, 598)
        Panel1.Name = "Panel1"
        Panel1.Size = New Size(1307, 33)
        Panel1.TabIndex = 24
        ' Panel5
        Panel5.Controls.Add(Panel7)
        Panel5.Controls.Add(Label4)
        Panel5.Dock = DockStyle.Right
        Panel5.Location = New Point(934, 0)
        Panel5.Name = "Panel5"
        Panel5.Size = New Size(373, 33)
        Panel5.TabIndex = 0
        ' Panel7
        Panel7.Controls.Add(Label11)
        Panel7.Controls.Add(Label12)
        Panel7.Controls.Add(Label10)
        Panel7.Controls.Add(Label8)
        Panel7.Controls.Add(Label7)
        Panel7.Controls.Add(Label6)
        Panel7.Dock = DockStyle.Right
        Panel7.Location = New Point(0, 0)
        Panel7.Name = "Panel7"
        Panel7.Size = New Size(373, 33)
        Panel7.TabIndex = 71
        ' Label11
        Label11.AutoSize = True
        Label11.Font = New Font("Microsoft Sans Serif", 9.75F, CType(FontStyle.Bold Or FontStyle.Italic, FontStyle), GraphicsUnit.Point, CByte(0))
        Label11.ForeColor = Color.Black
        Label11.Location = New Point(290, 6)
        Label11.Name = "Label11"
        Label11.Size = New Size(16, 16)
        Label11.TabIndex = 76
        Label11.Text = "0"
        Label11.Visible = False
        ' Label12
        Label12.AutoSize = True
        Label12.Font = New Font("Microsoft Sans Serif", 9.75F, CType(FontStyle.Bold Or FontStyle.Italic, FontStyle), GraphicsUnit.Point, CByte(0))
        Label12.ForeColor = Color.Black
        Label12.Location = New Point(188, 6)
        Label12.Name = "Label12"
        Label12.Size = New Size(16, 16)
        Label12.TabIndex = 75
        Label12.Text = "0"
        Label12.Visible = False
        ' Label10
        Label10.AutoSize = True
        Label10.Font = New Font("Microsoft Sans Serif", 9.75F, CType(FontStyle.Bold Or FontStyle.Italic, FontStyle), GraphicsUnit.Point, CByte(0))
        Label10.ForeColor = Color.Black
        Label10.Location = New Point(94, 6)
        Label10.Name = "Label10"
        Label10.Size = New Size(16, 16)
        Label10.TabIndex = 73
        Label10.Text = "0"
        Label10.Visible = False
        ' Label8
        Label8.AutoSize = True
        Label8.Font = New Font("Microsoft Sans Serif", 9.75F, CType(FontStyle.Bold Or FontStyle.Italic, FontStyle), GraphicsUnit.Point, CByte(0))
        Label8.ForeColor = Color.Black
        Label8.Location = New Point(220, 6)
        Label8.Name = "Label8"
        Label8.Size = New Size(44, 16)
        Label8.TabIndex = 72
        Label8.Text = "Total"
        Label8.Visible = False
        ' Label7
        Label7.AutoSize = True
        Label7.Font = New Font("Microsoft Sans Serif", 9.75F, CType(FontStyle.Bold Or FontStyle.Italic, FontStyle), GraphicsUnit.Point, CByte(0))
        Label7.ForeColor = Color.Black
        Label7.Location = New Point(139, 6)
        Label7.Name = "Label7"
        Label7.Size = New Size(32, 16)
        Label7.TabIndex = 71
        Label7.Text = "IVA"
        Label7.Visible = False
        ' Label6
        Label6.AutoSize = True
        Label6.Font = New Font("Microsoft Sans Serif", 9.75F, CType(FontStyle.Bold Or FontStyle.Italic, FontStyle), GraphicsUnit.Point, CByte(0))
        Label6.ForeColor = Color.Black
        Label6.Location = New Point(3, 6)
        Label6.Name = "Label6"
        Label6.Size = New Size(65, 16)
        Label6.TabIndex = 70
        Label6.Text = "Subtotal"
        Label6.Visible = False
        ' Label4
        Label4.AutoSize = True
        Label4.Font = New Font("Microsoft Sans Serif", 9.75F, CType(FontStyle.Bold Or FontStyle.Italic, FontStyle), GraphicsUnit.Point, CByte(0))
        Label4.ForeColor = Color.Black
        Label4.Location = New Point(3, 6)
        Label4.Name = "Label4"
        Label4.Size = New Size(65, 16)
        Label4.TabIndex = 70
        Label4.Text = "Subtotal"
        ' Panel4
        Panel4.BackColor = Color.LightGray
        Panel4.Controls.Add(Label16)
        Panel4.Controls.Add(Label15)
        Panel4.Controls.Add(PictureBox3)
        Panel4.Controls.Add(PictureBoxgenfacref)
        Panel4.Controls.Add(Panel8)
        Panel4.Controls.Add(MaskedTextBoxfinbuscf)
        Panel4.Controls.Add(MaskedTextBoxinibuscf)
        Panel4.Controls.Add(PictureBox1CCLI)
        Panel4.Controls.Add(CheckBoxgrsimpcf)
        Panel4.Controls.Add(Label14)
        Panel4.Controls.Add(TextBoxnumres)
        Panel4.Controls.Add(Label13)
        Panel4.Controls.Add(TextBoxbusnfac)
        Panel4.Controls.Add(Label3)
        Panel4.Controls.Add(Label1)
        Panel4.Controls.Add(PictureBox4)
        Panel4.Controls.Add(ComboBoxrtcontrolgrs)
        Panel4.Controls.Add(ComboBoxrtcontrolgr)
        Panel4.Controls.Add(Label5)
        Panel4.Controls.Add(TextBoxNomBuscf)
        Panel4.Controls.Add(Label2)
        Panel4.Controls.Add(PictureBoxAsigTra)
        Panel4.Controls.Add(PictureBox1)
        Panel4.Controls.Add(Label18)
        Panel4.Controls.Add(Label9)
        Panel4.Dock = DockStyle.Top
        Panel4.Location = New Point(0, 0)
        Panel4.Name = "Panel4"
        Panel4.Size = New Size(1307, 175)
        Panel4.TabIndex = 27
        ' Label16
        Label16.AutoSize = True
        Label16.Font = New Font("Microsoft Sans Serif", 9.75F, CType(FontStyle.Bold Or FontStyle.Italic, FontStyle), GraphicsUnit.Point, CByte(0))
        Label16.ForeColor = Color.Black
        Label16.Location = New Point(861, 144)
        Label16.Name = "Label16"
        Label16.Size = New Size(164, 16)
        Label16.TabIndex = 289
        Label16.Text = "<= Factura rectificativa"
        ' Label15
        Label15.AutoSize = True
        Label15.Font = New Font("Microsoft Sans Serif", 9.75F, CType(FontStyle.Bold Or FontStyle.Italic, FontStyle), GraphicsUnit.Point, CByte(0))
        Label15.ForeColor = Color.Black
        Label15.Location = New Point(860, 119)
        Label15.Name = "Label15"
        Label15.Size = New Size(131, 16)
        Label15.TabIndex = 288
        Label15.Text = "<= Factura normal"
        ' PictureBox3
        PictureBox3.BackgroundImage = My.Resources.Resources.Captura_de_pantalla_2023_08_17_114948
        PictureBox3.BackgroundImageLayout = ImageLayout.Stretch
        PictureBox3.Location = New Point(784, 119)
        PictureBox3.Name = "PictureBox3"
        PictureBox3.Size = New Size(70, 49)
        PictureBox3.TabIndex = 287
        PictureBox3.TabStop = False
        ' PictureBoxgenfacref
        PictureBoxgenfacref.BackgroundImage = My.Resources.Resources.BTNLARGOfacref
        PictureBoxgenfacref.BackgroundImageLayout = ImageLayout.Stretch
        PictureBoxgenfacref.Location = New Point(784, 59)
        PictureBoxgenfacref.Name = "PictureBoxgenfacref"
        PictureBoxgenfacref.Size = New Size(250, 30)
        PictureBoxgenfacref.TabIndex = 286
        PictureBoxgenfacref.TabStop = False
        ' Panel8
        Panel8.Controls.Add(PictureBox2)
        Panel8.Dock = DockStyle.Right
        Panel8.Location = New Point(1208, 0)
        Panel8.Name = "Panel8"
        Panel8.Size = New Size(99, 175)
        Panel8.TabIndex = 285
        ' PictureBox2
        PictureBox2.BackgroundImage = My.Resources.Resources.door_windows
        PictureBox2.BackgroundImageLayout = ImageLayout.Stretch
        PictureBox2.Location = New Point(39, 9)
        PictureBox2.Name = "PictureBox2"
        PictureBox2.Size = New Size(54, 55)
        PictureBox2.TabIndex = 284
        PictureBox2.TabStop = False
        ' MaskedTextBoxfinbuscf
        MaskedTextBoxfinbuscf.Location = New Point(185, 66)
        MaskedTextBoxfinbuscf.Mask = "00/00/0000"
        MaskedTextBoxfinbuscf.Name = "MaskedTextBoxfinbuscf"
        MaskedTextBoxfinbuscf.Size = New Size(71, 20)
        MaskedTextBoxfinbuscf.TabIndex = 283
        MaskedTextBoxfinbuscf.ValidatingType = GetType(Date)
        ' MaskedTextBoxinibuscf
        MaskedTextBoxinibuscf.Location = New Point(63, 67)
        MaskedTextBoxinibuscf.Mask = "00/00/0000"
        MaskedTextBoxinibuscf.Name = "MaskedTextBoxinibuscf"
        MaskedTextBoxinibuscf.Size = New Size(71, 20)
        MaskedTextBoxinibuscf.TabIndex = 282
        MaskedTextBoxinibuscf.ValidatingType = GetType(Date)
        ' PictureBox1CCLI
        PictureBox1CCLI.BackgroundImage = My.Resources.Resources.excelgris2
        PictureBox1CCLI.BackgroundImageLayout = ImageLayout.Stretch
        PictureBox1CCLI.Location = New Point(607, 128)
        PictureBox1CCLI.Name = "PictureBox1CCLI"
        PictureBox1CCLI.Size = New Size(45, 40)
        PictureBox1CCLI.TabIndex = 280
        PictureBox1CCLI.TabStop = False
        ' CheckBoxgrsimpcf
        CheckBoxgrsimpcf.AutoSize = True
        CheckBoxgrsimpcf.Font = New Font("Microsoft Sans Serif", 9.75F, CType(FontStyle.Bold Or FontStyle.Italic, FontStyle), GraphicsUnit.Point, CByte(0))
        CheckBoxgrsimpcf.ForeColor = Color.Black
        CheckBoxgrsimpcf.Location = New Point(352, 118)
        CheckBoxgrsimpcf.Name = "CheckBoxgrsimpcf"
        CheckBoxgrsimpcf.Size = New Size(240, 20)
        CheckBoxgrsimpcf.TabIndex = 74
        CheckBoxgrsimpcf.Text = "Ver solo facturas simplificadas"
        CheckBoxgrsimpcf.UseVisualStyleBackColor = True
        ' Label14
        Label14.AutoSize = True
        Label14.Font = New Font("Microsoft Sans Serif", 9.75F, CType(FontStyle.Bold Or FontStyle.Italic, FontStyle), GraphicsUnit.Point, CByte(0))
        Label14.ForeColor = Color.Black
        Label14.Location = New Point(176, 118)
        Label14.Name = "Label14"
        Label14.Size = New Size(88, 16)
        Label14.TabIndex = 73
        Label14.Text = "Nº Reserva"
        ' TextBoxnumres
        TextBoxnumres.Font = New Font("Microsoft Sans Serif", 9.75F, CType(FontStyle.Bold Or FontStyle.Italic, FontStyle))
        TextBoxnumres.Location = New Point(269, 115)
        TextBoxnumres.Name = "TextBoxnumres"
        TextBoxnumres.Size = New Size(67, 22)
        TextBoxnumres.TabIndex = 72
        TextBoxnumres.TextAlign = HorizontalAlignment.Center
        ' Label13
        Label13.AutoSize = True
        Label13.Font = New Font("Microsoft Sans Serif", 9.75F, CType(FontStyle.Bold Or FontStyle.Italic, FontStyle), GraphicsUnit.Point, CByte(0))
        Label13.ForeColor = Color.Black
        Label13.Location = New Point(12, 118)
        Label13.Name = "Label13"
        Label13.Size = New Size(81, 16)
        Label13.TabIndex = 71
        Label13.Text = "Nº Factura"
        ' TextBoxbusnfac
        TextBoxbusnfac.Font = New Font("Microsoft Sans Serif", 9.75F, CType(FontStyle.Bold Or FontStyle.Italic, FontStyle))
        TextBoxbusnfac.Location = New Point(95, 115)
        TextBoxbusnfac.Name = "TextBoxbusnfac"
        TextBoxbusnfac.Size = New Size(67, 22)
        TextBoxbusnfac.TabIndex = 70
        TextBoxbusnfac.TextAlign = HorizontalAlignment.Center
        ' Label3
        Label3.AutoSize = True
        Label3.Font = New Font("Microsoft Sans Serif", 9.75F, CType(FontStyle.Bold Or FontStyle.Italic, FontStyle), GraphicsUnit.Point, CByte(0))
        Label3.ForeColor = Color.Black
        Label3.Location = New Point(1158, 154)
        Label3.Name = "Label3"
        Label3.Size = New Size(58, 16)
        Label3.TabIndex = 69
        Label3.Text = "Detalle"
        ' Label1
        Label1.AutoSize = True
        Label1.Font = New Font("Microsoft Sans Serif", 9.75F, CType(FontStyle.Bold Or FontStyle.Italic, FontStyle), GraphicsUnit.Point, CByte(0))
        Label1.ForeColor = Color.Black
        Label1.Location = New Point(10, 154)
        Label1.Name = "Label1"
        Label1.Size = New Size(68, 16)
        Label1.TabIndex = 68
        Label1.Text = "Facturas"
        ' PictureBox4
        PictureBox4.BackgroundImage = My.Resources.Resources.logocruzg2
        PictureBox4.BackgroundImageLayout = ImageLayout.Stretch
        PictureBox4.Location = New Point(14, 9)
        PictureBox4.Name = "PictureBox4"
        PictureBox4.Size = New Size(37, 42)
        PictureBox4.TabIndex = 67
        PictureBox4.TabStop = False
        ' ComboBoxrtcontrolgrs
        ComboBoxrtcontrolgrs.Font = New Font("Microsoft Sans Serif", 8.25F, CType(FontStyle.Bold Or FontStyle.Italic, FontStyle), GraphicsUnit.Point, CByte(0))
        ComboBoxrtcontrolgrs.FormattingEnabled = True
        ComboBoxrtcontrolgrs.Items.AddRange(New Object() {"=", ">=", ">", "<=", "<", "<>"})
        ComboBoxrtcontrolgrs.Location = New Point(140, 67)
        ComboBoxrtcontrolgrs.Name = "ComboBoxrtcontrolgrs"
        ComboBoxrtcontrolgrs.Size = New Size(39, 21)
        ComboBoxrtcontrolgrs.TabIndex = 66
        ComboBoxrtcontrolgrs.Text = "="
        ' ComboBoxrtcontrolgr
        ComboBoxrtcontrolgr.Font = New Font("Microsoft Sans Serif", 8.25F, CType(FontStyle.Bold Or FontStyle.Italic, FontStyle), GraphicsUnit.Point, CByte(0))
        ComboBoxrtcontrolgr.FormattingEnabled = True
        ComboBoxrtcontrolgr.Items.AddRange(New Object() {"=", ">=", ">", "<=", "<", "<>"})
        ComboBoxrtcontrolgr.Location = New Point(18, 67)
        ComboBoxrtcontrolgr.Name = "ComboBoxrtcontrolgr"
        ComboBoxrtcontrolgr.Size = New Size(39, 21)
        ComboBoxrtcontrolgr.TabIndex = 65
        ComboBoxrtcontrolgr.Text = "="
        ' Label5
        Label5.AutoSize = True
        Label5.Font = New Font("Microsoft Sans Serif", 9.75F, CType(FontStyle.Bold Or FontStyle.Italic, FontStyle), GraphicsUnit.Point, CByte(0))
        Label5.ForeColor = Color.Black
        Label5.Location = New Point(286, 68)
        Label5.Name = "Label5"
        Label5.Size = New Size(63, 16)
        Label5.TabIndex = 55
        Label5.Text = "Nombre"
        ' TextBoxNomBuscf
        TextBoxNomBuscf.Font = New Font("Microsoft Sans Serif", 9.75F, CType(FontStyle.Bold Or FontStyle.Italic, FontStyle))
        TextBoxNomBuscf.Location = New Point(352, 64)
        TextBoxNomBuscf.Name = "TextBoxNomBuscf"
        TextBoxNomBuscf.Size = New Size(291, 22)
        TextBoxNomBuscf.TabIndex = 54
        ' Label2
        Label2.AutoSize = True
        Label2.Font = New Font("Microsoft Sans Serif", 9.75F, CType(FontStyle.Bold Or FontStyle.Italic, FontStyle), GraphicsUnit.Point, CByte(0))
        Label2.ForeColor = Color.Black
        Label2.Location = New Point(60, 47)
        Label2.Name = "Label2"
        Label2.Size = New Size(54, 16)
        Label2.TabIndex = 53
        Label2.Text = "Desde"
        ' PictureBoxAsigTra
        PictureBoxAsigTra.BackgroundImage = My.Resources.Resources.BTNNEGROPDFFac
        PictureBoxAsigTra.BackgroundImageLayout = ImageLayout.Stretch
        PictureBoxAsigTra.Location = New Point(352, 12)
        PictureBoxAsigTra.Name = "PictureBoxAsigTra"
        PictureBoxAsigTra.Size = New Size(109, 32)
        PictureBoxAsigTra.TabIndex = 49
        PictureBoxAsigTra.TabStop = False
        ' PictureBox1
        PictureBox1.BackgroundImage = My.Resources.Resources.blarActualizar
        PictureBox1.BackgroundImageLayout = ImageLayout.Stretch
        PictureBox1.Location = New Point(649, 57)
        PictureBox1.Name = "PictureBox1"
        PictureBox1.Size = New Size(109, 32)
        PictureBox1.TabIndex = 34
        PictureBox1.TabStop = False
        ' Label18
        Label18.AutoSize = True
        Label18.Font = New Font("Microsoft Sans Serif", 9.75F, CType(FontStyle.Bold Or FontStyle.Italic, FontStyle), GraphicsUnit.Point, CByte(0))
        Label18.ForeColor = Color.Black
        Label18.Location = New Point(182, 46)
        Label18.Name = "Label18"
        Label18.Size = New Size(49, 16)
        Label18.TabIndex = 48
        Label18.Text = "Hasta"
        ' Label9
        Label9.AutoSize = True
        Label9.Font = New Font("Microsoft Sans Serif", 18F, CType(FontStyle.Bold Or FontStyle.Italic, FontStyle), GraphicsUnit.Point, CByte(0))
        Label9.ForeColor = Color.Black
        Label9.Location = New Point(57, 9)
        Label9.Name = "Label9"
        Label9.Size = New Size(205, 29)
        Label9.TabIndex = 46
        Label9.Text = "Control Facturas"
        ' Panel3
        Panel3.BackColor = Color.LightGray
        Panel3.Dock = DockStyle.Right
        Panel3.Location = New Point(1307, 0)
        Panel3.Name = "Panel3"
        Panel3.Size = New Size(10, 631)
        Panel3.TabIndex = 26
        ' DataGridViconfac
        DataGridViconfac.AllowUserToAddRows = False
        DataGridViconfac.AllowUserToDeleteRows = False
        DataGridViconfac.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
        DataGridViconfac.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells
        DataGridViconfac.BackgroundColor = Color.White
        DataGridViconfac.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViconfac.Dock = DockStyle.Left
        DataGridViconfac.GridColor = Color.White
        DataGridViconfac.Location = New Point(13, 175)
        DataGridViconfac.Name = "DataGridViconfac"
        DataGridViconfac.ReadOnly = True
        DataGridViconfac.RowHeadersWidth = 35
        DataGridViconfac.Size = New Size(1138, 423)
        DataGridViconfac.TabIndex = 29
        ' Panel6
        Panel6.Dock = DockStyle.Left
        Panel6.Location = New Point(1151, 175)
        Panel6.Name = "Panel6"
        Panel6.Size = New Size(10, 423)
        Panel6.TabIndex = 55
        ' DataGridViewdetfac
        DataGridViewdetfac.AllowUserToAddRows = False
        DataGridViewdetfac.AllowUserToDeleteRows = False
        DataGridViewdetfac.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
        DataGridViewdetfac.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells
        DataGridViewdetfac.BackgroundColor = Color.White
        DataGridViewdetfac.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewdetfac.Dock = DockStyle.Fill
        DataGridViewdetfac.EnableHeadersVisualStyles = False
        DataGridViewdetfac.GridColor = Color.White
        DataGridViewdetfac.Location = New Point(1161, 175)
        DataGridViewdetfac.Name = "DataGridViewdetfac"
        DataGridViewdetfac.ReadOnly = True
        DataGridViewdetfac.RowHeadersVisible = False
        DataGridViewdetfac.Size = New Size(146, 423)
        DataGridViewdetfac.TabIndex = 56
        ' ControlFacturasGestoria
        AutoScaleDimensions = New SizeF(6F, 13F)
        AutoScaleMode = AutoScaleMode.Font
        ClientSize = New Size(1317, 631)
        Controls.Add(DataGridViewdetfac)
        Controls.Add(Panel6)
        Controls.Add(DataGridViconfac)
        Controls.Add(Panel2)
        Controls.Add(Panel1)
        Controls.Add(Panel4)
        Controls.Add(Panel3)
        Name = "ControlFacturasGestoria"
        Text = "Control de Facturas"
        Panel1.ResumeLayout(False)
        Panel5.ResumeLayout(False)
        Panel5.PerformLayout()
        Panel7.ResumeLayout(False)
        Panel7.PerformLayout()
        Panel4.ResumeLayout(False)
        Panel4.PerformLayout()
        CType(PictureBox3, ComponentModel.ISupportInitialize).EndInit()
        CType(PictureBoxgenfacref, ComponentModel.ISupportInitialize).EndInit()
        Panel8.ResumeLayout(False)
        CType(PictureBox2, ComponentModel.ISupportInitialize).EndInit()
        CType(PictureBox1CCLI, ComponentModel.ISupportInitialize).EndInit()
        CType(PictureBox4, ComponentModel.ISupportInitialize).EndInit()
        CType(PictureBoxAsigTra, ComponentModel.ISupportInitialize).EndInit()
        CType(PictureBox1, ComponentModel.ISupportInitialize).EndInit()
        CType(DataGridViconfac, ComponentModel.ISupportInitialize).EndInit()
        CType(DataGridViewdetfac, ComponentModel.ISupportInitialize).EndInit()
        ResumeLayout(False)
    End Sub

End Class
