Partial Class Facturar
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Facturar))
        Me.FolderBrowserDialogch = New System.Windows.Forms.FolderBrowserDialog()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.DataGridVParaFacturar2 = New System.Windows.Forms.DataGridView()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Labelivapd = New System.Windows.Forms.Label()
        Me.Labelsubpd = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Labeltotp = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.Labeltotfacf = New System.Windows.Forms.Label()
        Me.Labelivafr = New System.Windows.Forms.Label()
        Me.Labelsubfr = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.CheckBoxSalSinRes = New System.Windows.Forms.CheckBox()
        Me.CheckBoxsepfech = New System.Windows.Forms.CheckBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TextBoxfobserva = New System.Windows.Forms.TextBox()
        Me.CheckBoxfdet = New System.Windows.Forms.CheckBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.CheckBoxfres = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TextBoxhabcd = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TextBoxnumres = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Panel13 = New System.Windows.Forms.Panel()
        Me.Labelfacdir = New System.Windows.Forms.Label()
        Me.Labelfacprov = New System.Windows.Forms.Label()
        Me.Labelfacdir2 = New System.Windows.Forms.Label()
        Me.Labelfacnom = New System.Windows.Forms.Label()
        Me.Labelfacnif = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.DataGridPendFact = New System.Windows.Forms.DataGridView()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.PictureBoxañañ = New System.Windows.Forms.PictureBox()
        Me.PictureBoxañel = New System.Windows.Forms.PictureBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.TextBoxbizum = New System.Windows.Forms.TextBox()
        Me.CheckBoxpagbizum = New System.Windows.Forms.CheckBox()
        Me.TextBoxgrpagtrans = New System.Windows.Forms.TextBox()
        Me.TextBoxgrpagtraj = New System.Windows.Forms.TextBox()
        Me.TextBoxgrpagefec = New System.Windows.Forms.TextBox()
        Me.CheckBoxgrtrans = New System.Windows.Forms.CheckBox()
        Me.CheckBoxgrtarjeta = New System.Windows.Forms.CheckBox()
        Me.CheckBoxgrefectivo = New System.Windows.Forms.CheckBox()
        Me.CheckBoxgrsimplificada = New System.Windows.Forms.CheckBox()
        Me.DataGridVParaFacturar = New System.Windows.Forms.DataGridView()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.CheckBoxseparar = New System.Windows.Forms.CheckBox()
        Me.PictureBox7 = New System.Windows.Forms.PictureBox()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBoxcamdatfac = New System.Windows.Forms.PictureBox()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.DataGridViewFacturado = New System.Windows.Forms.DataGridView()
        Me.FolderBrowserDialogfac = New System.Windows.Forms.FolderBrowserDialog()
        Me.PrintDocumentprefac = New System.Drawing.Printing.PrintDocument()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Panel8.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridVParaFacturar2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel13.SuspendLayout()
        CType(Me.DataGridPendFact, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel6.SuspendLayout()
        CType(Me.PictureBoxañañ, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxañel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel10.SuspendLayout()
        CType(Me.DataGridVParaFacturar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel9.SuspendLayout()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxcamdatfac, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridViewFacturado, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.LightGray
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel3.Location = New System.Drawing.Point(1856, 134)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(10, 805)
        Me.Panel3.TabIndex = 59
        '
        'Panel8
        '
        Me.Panel8.Controls.Add(Me.PictureBox2)
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel8.Location = New System.Drawing.Point(1767, 0)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(99, 134)
        Me.Panel8.TabIndex = 285
        '
        'PictureBox2
        '
        Me.PictureBox2.BackgroundImage = Global.SelbeVel.My.Resources.Resources.door_windows
        Me.PictureBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox2.Location = New System.Drawing.Point(39, 9)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(54, 55)
        Me.PictureBox2.TabIndex = 284
        Me.PictureBox2.TabStop = False
        '
        'DataGridVParaFacturar2
        '
        Me.DataGridVParaFacturar2.AllowUserToAddRows = False
        Me.DataGridVParaFacturar2.AllowUserToDeleteRows = False
        Me.DataGridVParaFacturar2.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DataGridVParaFacturar2.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DataGridVParaFacturar2.BackgroundColor = System.Drawing.Color.White
        Me.DataGridVParaFacturar2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridVParaFacturar2.EnableHeadersVisualStyles = False
        Me.DataGridVParaFacturar2.GridColor = System.Drawing.Color.White
        Me.DataGridVParaFacturar2.Location = New System.Drawing.Point(812, 12)
        Me.DataGridVParaFacturar2.Name = "DataGridVParaFacturar2"
        Me.DataGridVParaFacturar2.ReadOnly = True
        Me.DataGridVParaFacturar2.RowHeadersWidth = 25
        Me.DataGridVParaFacturar2.Size = New System.Drawing.Size(560, 30)
        Me.DataGridVParaFacturar2.TabIndex = 296
        Me.DataGridVParaFacturar2.Visible = False
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.LightGray
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel2.Font = New System.Drawing.Font("MV Boli", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel2.ForeColor = System.Drawing.Color.Black
        Me.Panel2.Location = New System.Drawing.Point(0, 134)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(13, 805)
        Me.Panel2.TabIndex = 58
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.LightGray
        Me.Panel1.Controls.Add(Me.Labelivapd)
        Me.Panel1.Controls.Add(Me.Labelsubpd)
        Me.Panel1.Controls.Add(Me.Label16)
        Me.Panel1.Controls.Add(Me.Label18)
        Me.Panel1.Controls.Add(Me.Labeltotp)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.Panel5)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 939)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1866, 33)
        Me.Panel1.TabIndex = 57
        '
        'Labelivapd
        '
        Me.Labelivapd.AutoSize = True
        Me.Labelivapd.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Labelivapd.ForeColor = System.Drawing.Color.Black
        Me.Labelivapd.Location = New System.Drawing.Point(533, 7)
        Me.Labelivapd.Name = "Labelivapd"
        Me.Labelivapd.Size = New System.Drawing.Size(14, 15)
        Me.Labelivapd.TabIndex = 82
        Me.Labelivapd.Text = "0"
        Me.Labelivapd.Visible = False
        '
        'Labelsubpd
        '
        Me.Labelsubpd.AutoSize = True
        Me.Labelsubpd.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Labelsubpd.ForeColor = System.Drawing.Color.Black
        Me.Labelsubpd.Location = New System.Drawing.Point(444, 7)
        Me.Labelsubpd.Name = "Labelsubpd"
        Me.Labelsubpd.Size = New System.Drawing.Size(14, 15)
        Me.Labelsubpd.TabIndex = 81
        Me.Labelsubpd.Text = "0"
        Me.Labelsubpd.Visible = False
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.Location = New System.Drawing.Point(501, 7)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(24, 15)
        Me.Label16.TabIndex = 80
        Me.Label16.Text = "IVA"
        Me.Label16.Visible = False
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.Location = New System.Drawing.Point(368, 7)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(52, 15)
        Me.Label18.TabIndex = 79
        Me.Label18.Text = "Subtotal"
        Me.Label18.Visible = False
        '
        'Labeltotp
        '
        Me.Labeltotp.AutoSize = True
        Me.Labeltotp.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Labeltotp.ForeColor = System.Drawing.Color.Black
        Me.Labeltotp.Location = New System.Drawing.Point(649, 7)
        Me.Labeltotp.Name = "Labeltotp"
        Me.Labeltotp.Size = New System.Drawing.Size(15, 15)
        Me.Labeltotp.TabIndex = 78
        Me.Labeltotp.Text = "0"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(583, 7)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(39, 15)
        Me.Label11.TabIndex = 77
        Me.Label11.Text = "Total"
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.Panel7)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel5.Location = New System.Drawing.Point(1493, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(373, 33)
        Me.Panel5.TabIndex = 0
        '
        'Panel7
        '
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel7.Location = New System.Drawing.Point(3, 0)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(370, 33)
        Me.Panel7.TabIndex = 71
        '
        'Labeltotfacf
        '
        Me.Labeltotfacf.AutoSize = True
        Me.Labeltotfacf.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Labeltotfacf.ForeColor = System.Drawing.Color.Black
        Me.Labeltotfacf.Location = New System.Drawing.Point(741, 6)
        Me.Labeltotfacf.Name = "Labeltotfacf"
        Me.Labeltotfacf.Size = New System.Drawing.Size(15, 15)
        Me.Labeltotfacf.TabIndex = 76
        Me.Labeltotfacf.Text = "0"
        '
        'Labelivafr
        '
        Me.Labelivafr.AutoSize = True
        Me.Labelivafr.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Labelivafr.ForeColor = System.Drawing.Color.Black
        Me.Labelivafr.Location = New System.Drawing.Point(615, 6)
        Me.Labelivafr.Name = "Labelivafr"
        Me.Labelivafr.Size = New System.Drawing.Size(14, 15)
        Me.Labelivafr.TabIndex = 75
        Me.Labelivafr.Text = "0"
        Me.Labelivafr.Visible = False
        '
        'Labelsubfr
        '
        Me.Labelsubfr.AutoSize = True
        Me.Labelsubfr.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Labelsubfr.ForeColor = System.Drawing.Color.Black
        Me.Labelsubfr.Location = New System.Drawing.Point(525, 6)
        Me.Labelsubfr.Name = "Labelsubfr"
        Me.Labelsubfr.Size = New System.Drawing.Size(14, 15)
        Me.Labelsubfr.TabIndex = 73
        Me.Labelsubfr.Text = "0"
        Me.Labelsubfr.Visible = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(675, 6)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(39, 15)
        Me.Label8.TabIndex = 72
        Me.Label8.Text = "Total"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(583, 6)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(24, 15)
        Me.Label7.TabIndex = 71
        Me.Label7.Text = "IVA"
        Me.Label7.Visible = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(456, 6)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(52, 15)
        Me.Label6.TabIndex = 70
        Me.Label6.Text = "Subtotal"
        Me.Label6.Visible = False
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.LightGray
        Me.Panel4.Controls.Add(Me.Label13)
        Me.Panel4.Controls.Add(Me.CheckBoxSalSinRes)
        Me.Panel4.Controls.Add(Me.CheckBoxsepfech)
        Me.Panel4.Controls.Add(Me.DataGridVParaFacturar2)
        Me.Panel4.Controls.Add(Me.Label12)
        Me.Panel4.Controls.Add(Me.TextBoxfobserva)
        Me.Panel4.Controls.Add(Me.CheckBoxfdet)
        Me.Panel4.Controls.Add(Me.Label5)
        Me.Panel4.Controls.Add(Me.CheckBoxfres)
        Me.Panel4.Controls.Add(Me.Label2)
        Me.Panel4.Controls.Add(Me.TextBoxhabcd)
        Me.Panel4.Controls.Add(Me.Panel8)
        Me.Panel4.Controls.Add(Me.Label14)
        Me.Panel4.Controls.Add(Me.TextBoxnumres)
        Me.Panel4.Controls.Add(Me.Label3)
        Me.Panel4.Controls.Add(Me.Label1)
        Me.Panel4.Controls.Add(Me.PictureBox4)
        Me.Panel4.Controls.Add(Me.PictureBox1)
        Me.Panel4.Controls.Add(Me.Label9)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(1866, 134)
        Me.Panel4.TabIndex = 60
        '
        'CheckBoxSalSinRes
        '
        Me.CheckBoxSalSinRes.AutoSize = True
        Me.CheckBoxSalSinRes.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxSalSinRes.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxSalSinRes.Location = New System.Drawing.Point(204, 18)
        Me.CheckBoxSalSinRes.Name = "CheckBoxSalSinRes"
        Me.CheckBoxSalSinRes.Size = New System.Drawing.Size(224, 20)
        Me.CheckBoxSalSinRes.TabIndex = 299
        Me.CheckBoxSalSinRes.Text = "Facturar salones sin reserva"
        Me.CheckBoxSalSinRes.UseVisualStyleBackColor = True
        Me.CheckBoxSalSinRes.Visible = False
        '
        'CheckBoxsepfech
        '
        Me.CheckBoxsepfech.AutoSize = True
        Me.CheckBoxsepfech.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxsepfech.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxsepfech.Location = New System.Drawing.Point(296, 112)
        Me.CheckBoxsepfech.Name = "CheckBoxsepfech"
        Me.CheckBoxsepfech.Size = New System.Drawing.Size(270, 20)
        Me.CheckBoxsepfech.TabIndex = 298
        Me.CheckBoxsepfech.Text = "Separar por fecha las habitaciones"
        Me.CheckBoxsepfech.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(1244, 62)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(249, 16)
        Me.Label12.TabIndex = 297
        Me.Label12.Text = "Observación que sale en la factura"
        '
        'TextBoxfobserva
        '
        Me.TextBoxfobserva.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.TextBoxfobserva.Location = New System.Drawing.Point(1247, 83)
        Me.TextBoxfobserva.Multiline = True
        Me.TextBoxfobserva.Name = "TextBoxfobserva"
        Me.TextBoxfobserva.Size = New System.Drawing.Size(514, 45)
        Me.TextBoxfobserva.TabIndex = 296
        Me.TextBoxfobserva.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CheckBoxfdet
        '
        Me.CheckBoxfdet.AutoSize = True
        Me.CheckBoxfdet.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxfdet.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxfdet.Location = New System.Drawing.Point(654, 72)
        Me.CheckBoxfdet.Name = "CheckBoxfdet"
        Me.CheckBoxfdet.Size = New System.Drawing.Size(149, 20)
        Me.CheckBoxfdet.TabIndex = 295
        Me.CheckBoxfdet.Text = "Factura detallada"
        Me.CheckBoxfdet.UseVisualStyleBackColor = True
        Me.CheckBoxfdet.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(251, 89)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(348, 15)
        Me.Label5.TabIndex = 293
        Me.Label5.Text = "Para poner varias habitaciones separarlas por coma (101,102)"
        '
        'CheckBoxfres
        '
        Me.CheckBoxfres.AutoSize = True
        Me.CheckBoxfres.Checked = True
        Me.CheckBoxfres.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxfres.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxfres.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxfres.Location = New System.Drawing.Point(654, 52)
        Me.CheckBoxfres.Name = "CheckBoxfres"
        Me.CheckBoxfres.Size = New System.Drawing.Size(147, 20)
        Me.CheckBoxfres.TabIndex = 294
        Me.CheckBoxfres.Text = "Factura resumida"
        Me.CheckBoxfres.UseVisualStyleBackColor = True
        Me.CheckBoxfres.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(251, 67)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(83, 16)
        Me.Label2.TabIndex = 292
        Me.Label2.Text = "Habitación"
        '
        'TextBoxhabcd
        '
        Me.TextBoxhabcd.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.TextBoxhabcd.Location = New System.Drawing.Point(342, 64)
        Me.TextBoxhabcd.Name = "TextBoxhabcd"
        Me.TextBoxhabcd.Size = New System.Drawing.Size(150, 22)
        Me.TextBoxhabcd.TabIndex = 291
        Me.TextBoxhabcd.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(10, 67)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(88, 16)
        Me.Label14.TabIndex = 73
        Me.Label14.Text = "Nº Reserva"
        '
        'TextBoxnumres
        '
        Me.TextBoxnumres.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.TextBoxnumres.Location = New System.Drawing.Point(116, 64)
        Me.TextBoxnumres.Name = "TextBoxnumres"
        Me.TextBoxnumres.Size = New System.Drawing.Size(129, 22)
        Me.TextBoxnumres.TabIndex = 72
        Me.TextBoxnumres.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(769, 112)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(135, 16)
        Me.Label3.TabIndex = 69
        Me.Label3.Text = "PARA FACTURAR"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(22, 112)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(206, 16)
        Me.Label1.TabIndex = 68
        Me.Label1.Text = "PENDIENTE DE FACTURAR"
        '
        'PictureBox4
        '
        Me.PictureBox4.BackgroundImage = Global.SelbeVel.My.Resources.Resources.logocruzg2
        Me.PictureBox4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox4.Location = New System.Drawing.Point(14, 9)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(37, 42)
        Me.PictureBox4.TabIndex = 67
        Me.PictureBox4.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImage = Global.SelbeVel.My.Resources.Resources.blarActualizar
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox1.Location = New System.Drawing.Point(523, 57)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(109, 32)
        Me.PictureBox1.TabIndex = 34
        Me.PictureBox1.TabStop = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(57, 9)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(109, 29)
        Me.Label9.TabIndex = 46
        Me.Label9.Text = "Facturar"
        '
        'Panel13
        '
        Me.Panel13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel13.Controls.Add(Me.Labelfacdir)
        Me.Panel13.Controls.Add(Me.Labelfacprov)
        Me.Panel13.Controls.Add(Me.Labelfacdir2)
        Me.Panel13.Controls.Add(Me.Labelfacnom)
        Me.Panel13.Controls.Add(Me.Labelfacnif)
        Me.Panel13.Controls.Add(Me.Label30)
        Me.Panel13.Location = New System.Drawing.Point(391, 47)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(268, 128)
        Me.Panel13.TabIndex = 290
        '
        'Labelfacdir
        '
        Me.Labelfacdir.AutoSize = True
        Me.Labelfacdir.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Labelfacdir.ForeColor = System.Drawing.Color.Black
        Me.Labelfacdir.Location = New System.Drawing.Point(3, 62)
        Me.Labelfacdir.Name = "Labelfacdir"
        Me.Labelfacdir.Size = New System.Drawing.Size(12, 16)
        Me.Labelfacdir.TabIndex = 66
        Me.Labelfacdir.Text = "-"
        '
        'Labelfacprov
        '
        Me.Labelfacprov.AutoSize = True
        Me.Labelfacprov.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Labelfacprov.ForeColor = System.Drawing.Color.Black
        Me.Labelfacprov.Location = New System.Drawing.Point(3, 106)
        Me.Labelfacprov.Name = "Labelfacprov"
        Me.Labelfacprov.Size = New System.Drawing.Size(12, 16)
        Me.Labelfacprov.TabIndex = 65
        Me.Labelfacprov.Text = "-"
        '
        'Labelfacdir2
        '
        Me.Labelfacdir2.AutoSize = True
        Me.Labelfacdir2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Labelfacdir2.ForeColor = System.Drawing.Color.Black
        Me.Labelfacdir2.Location = New System.Drawing.Point(3, 84)
        Me.Labelfacdir2.Name = "Labelfacdir2"
        Me.Labelfacdir2.Size = New System.Drawing.Size(12, 16)
        Me.Labelfacdir2.TabIndex = 64
        Me.Labelfacdir2.Text = "-"
        '
        'Labelfacnom
        '
        Me.Labelfacnom.AutoSize = True
        Me.Labelfacnom.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Labelfacnom.ForeColor = System.Drawing.Color.Black
        Me.Labelfacnom.Location = New System.Drawing.Point(3, 40)
        Me.Labelfacnom.Name = "Labelfacnom"
        Me.Labelfacnom.Size = New System.Drawing.Size(12, 16)
        Me.Labelfacnom.TabIndex = 63
        Me.Labelfacnom.Text = "-"
        '
        'Labelfacnif
        '
        Me.Labelfacnif.AutoSize = True
        Me.Labelfacnif.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Labelfacnif.ForeColor = System.Drawing.Color.Black
        Me.Labelfacnif.Location = New System.Drawing.Point(3, 18)
        Me.Labelfacnif.Name = "Labelfacnif"
        Me.Labelfacnif.Size = New System.Drawing.Size(12, 16)
        Me.Labelfacnif.TabIndex = 62
        Me.Labelfacnif.Text = "-"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.Black
        Me.Label30.Location = New System.Drawing.Point(0, 0)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(129, 16)
        Me.Label30.TabIndex = 61
        Me.Label30.Text = "Datos facturación"
        '
        'DataGridPendFact
        '
        Me.DataGridPendFact.AllowUserToAddRows = False
        Me.DataGridPendFact.AllowUserToDeleteRows = False
        Me.DataGridPendFact.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DataGridPendFact.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DataGridPendFact.BackgroundColor = System.Drawing.Color.White
        Me.DataGridPendFact.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridPendFact.Dock = System.Windows.Forms.DockStyle.Left
        Me.DataGridPendFact.GridColor = System.Drawing.Color.White
        Me.DataGridPendFact.Location = New System.Drawing.Point(13, 134)
        Me.DataGridPendFact.Name = "DataGridPendFact"
        Me.DataGridPendFact.ReadOnly = True
        Me.DataGridPendFact.RowHeadersWidth = 35
        Me.DataGridPendFact.Size = New System.Drawing.Size(679, 805)
        Me.DataGridPendFact.TabIndex = 64
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.LightGray
        Me.Panel6.Controls.Add(Me.PictureBoxañañ)
        Me.Panel6.Controls.Add(Me.PictureBoxañel)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel6.Location = New System.Drawing.Point(692, 134)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(71, 805)
        Me.Panel6.TabIndex = 65
        '
        'PictureBoxañañ
        '
        Me.PictureBoxañañ.BackgroundImage = Global.SelbeVel.My.Resources.Resources.pasarverde
        Me.PictureBoxañañ.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBoxañañ.Location = New System.Drawing.Point(6, 25)
        Me.PictureBoxañañ.Name = "PictureBoxañañ"
        Me.PictureBoxañañ.Size = New System.Drawing.Size(57, 37)
        Me.PictureBoxañañ.TabIndex = 151
        Me.PictureBoxañañ.TabStop = False
        '
        'PictureBoxañel
        '
        Me.PictureBoxañel.BackgroundImage = Global.SelbeVel.My.Resources.Resources.pasarrojo
        Me.PictureBoxañel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBoxañel.Location = New System.Drawing.Point(6, 104)
        Me.PictureBoxañel.Name = "PictureBoxañel"
        Me.PictureBoxañel.Size = New System.Drawing.Size(57, 23)
        Me.PictureBoxañel.TabIndex = 150
        Me.PictureBoxañel.TabStop = False
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.Black
        Me.Label31.Location = New System.Drawing.Point(186, 32)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(114, 16)
        Me.Label31.TabIndex = 289
        Me.Label31.Text = "Forma de pago"
        '
        'Panel10
        '
        Me.Panel10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel10.Controls.Add(Me.TextBoxbizum)
        Me.Panel10.Controls.Add(Me.CheckBoxpagbizum)
        Me.Panel10.Controls.Add(Me.TextBoxgrpagtrans)
        Me.Panel10.Controls.Add(Me.TextBoxgrpagtraj)
        Me.Panel10.Controls.Add(Me.TextBoxgrpagefec)
        Me.Panel10.Controls.Add(Me.CheckBoxgrtrans)
        Me.Panel10.Controls.Add(Me.CheckBoxgrtarjeta)
        Me.Panel10.Controls.Add(Me.CheckBoxgrefectivo)
        Me.Panel10.Location = New System.Drawing.Point(172, 53)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(213, 122)
        Me.Panel10.TabIndex = 288
        '
        'TextBoxbizum
        '
        Me.TextBoxbizum.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.TextBoxbizum.Location = New System.Drawing.Point(141, 84)
        Me.TextBoxbizum.Name = "TextBoxbizum"
        Me.TextBoxbizum.Size = New System.Drawing.Size(67, 22)
        Me.TextBoxbizum.TabIndex = 61
        Me.TextBoxbizum.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CheckBoxpagbizum
        '
        Me.CheckBoxpagbizum.AutoSize = True
        Me.CheckBoxpagbizum.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxpagbizum.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxpagbizum.Location = New System.Drawing.Point(3, 87)
        Me.CheckBoxpagbizum.Name = "CheckBoxpagbizum"
        Me.CheckBoxpagbizum.Size = New System.Drawing.Size(68, 20)
        Me.CheckBoxpagbizum.TabIndex = 60
        Me.CheckBoxpagbizum.Text = "Bizum"
        Me.CheckBoxpagbizum.UseVisualStyleBackColor = True
        '
        'TextBoxgrpagtrans
        '
        Me.TextBoxgrpagtrans.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.TextBoxgrpagtrans.Location = New System.Drawing.Point(141, 56)
        Me.TextBoxgrpagtrans.Name = "TextBoxgrpagtrans"
        Me.TextBoxgrpagtrans.Size = New System.Drawing.Size(67, 22)
        Me.TextBoxgrpagtrans.TabIndex = 59
        Me.TextBoxgrpagtrans.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBoxgrpagtraj
        '
        Me.TextBoxgrpagtraj.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.TextBoxgrpagtraj.Location = New System.Drawing.Point(141, 29)
        Me.TextBoxgrpagtraj.Name = "TextBoxgrpagtraj"
        Me.TextBoxgrpagtraj.Size = New System.Drawing.Size(67, 22)
        Me.TextBoxgrpagtraj.TabIndex = 59
        Me.TextBoxgrpagtraj.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBoxgrpagefec
        '
        Me.TextBoxgrpagefec.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.TextBoxgrpagefec.Location = New System.Drawing.Point(141, 1)
        Me.TextBoxgrpagefec.Name = "TextBoxgrpagefec"
        Me.TextBoxgrpagefec.Size = New System.Drawing.Size(67, 22)
        Me.TextBoxgrpagefec.TabIndex = 59
        Me.TextBoxgrpagefec.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CheckBoxgrtrans
        '
        Me.CheckBoxgrtrans.AutoSize = True
        Me.CheckBoxgrtrans.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxgrtrans.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxgrtrans.Location = New System.Drawing.Point(3, 59)
        Me.CheckBoxgrtrans.Name = "CheckBoxgrtrans"
        Me.CheckBoxgrtrans.Size = New System.Drawing.Size(123, 20)
        Me.CheckBoxgrtrans.TabIndex = 58
        Me.CheckBoxgrtrans.Text = "Transferencia"
        Me.CheckBoxgrtrans.UseVisualStyleBackColor = True
        '
        'CheckBoxgrtarjeta
        '
        Me.CheckBoxgrtarjeta.AutoSize = True
        Me.CheckBoxgrtarjeta.Checked = True
        Me.CheckBoxgrtarjeta.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxgrtarjeta.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxgrtarjeta.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxgrtarjeta.Location = New System.Drawing.Point(3, 31)
        Me.CheckBoxgrtarjeta.Name = "CheckBoxgrtarjeta"
        Me.CheckBoxgrtarjeta.Size = New System.Drawing.Size(77, 20)
        Me.CheckBoxgrtarjeta.TabIndex = 57
        Me.CheckBoxgrtarjeta.Text = "Tarjeta"
        Me.CheckBoxgrtarjeta.UseVisualStyleBackColor = True
        '
        'CheckBoxgrefectivo
        '
        Me.CheckBoxgrefectivo.AutoSize = True
        Me.CheckBoxgrefectivo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxgrefectivo.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxgrefectivo.Location = New System.Drawing.Point(3, 3)
        Me.CheckBoxgrefectivo.Name = "CheckBoxgrefectivo"
        Me.CheckBoxgrefectivo.Size = New System.Drawing.Size(83, 20)
        Me.CheckBoxgrefectivo.TabIndex = 56
        Me.CheckBoxgrefectivo.Text = "Efectivo"
        Me.CheckBoxgrefectivo.UseVisualStyleBackColor = True
        '
        'CheckBoxgrsimplificada
        '
        Me.CheckBoxgrsimplificada.AutoSize = True
        Me.CheckBoxgrsimplificada.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxgrsimplificada.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxgrsimplificada.Location = New System.Drawing.Point(666, 165)
        Me.CheckBoxgrsimplificada.Name = "CheckBoxgrsimplificada"
        Me.CheckBoxgrsimplificada.Size = New System.Drawing.Size(167, 20)
        Me.CheckBoxgrsimplificada.TabIndex = 55
        Me.CheckBoxgrsimplificada.Text = "Factura simplificada"
        Me.CheckBoxgrsimplificada.UseVisualStyleBackColor = True
        '
        'DataGridVParaFacturar
        '
        Me.DataGridVParaFacturar.AllowUserToAddRows = False
        Me.DataGridVParaFacturar.AllowUserToDeleteRows = False
        Me.DataGridVParaFacturar.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DataGridVParaFacturar.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DataGridVParaFacturar.BackgroundColor = System.Drawing.Color.White
        Me.DataGridVParaFacturar.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridVParaFacturar.Dock = System.Windows.Forms.DockStyle.Top
        Me.DataGridVParaFacturar.EnableHeadersVisualStyles = False
        Me.DataGridVParaFacturar.GridColor = System.Drawing.Color.White
        Me.DataGridVParaFacturar.Location = New System.Drawing.Point(763, 134)
        Me.DataGridVParaFacturar.Name = "DataGridVParaFacturar"
        Me.DataGridVParaFacturar.ReadOnly = True
        Me.DataGridVParaFacturar.RowHeadersWidth = 25
        Me.DataGridVParaFacturar.Size = New System.Drawing.Size(1093, 431)
        Me.DataGridVParaFacturar.TabIndex = 66
        '
        'Panel9
        '
        Me.Panel9.BackColor = System.Drawing.Color.LightGray
        Me.Panel9.Controls.Add(Me.Label10)
        Me.Panel9.Controls.Add(Me.Label4)
        Me.Panel9.Controls.Add(Me.CheckBoxseparar)
        Me.Panel9.Controls.Add(Me.Labeltotfacf)
        Me.Panel9.Controls.Add(Me.Labelivafr)
        Me.Panel9.Controls.Add(Me.Labelsubfr)
        Me.Panel9.Controls.Add(Me.PictureBox7)
        Me.Panel9.Controls.Add(Me.Label8)
        Me.Panel9.Controls.Add(Me.PictureBox6)
        Me.Panel9.Controls.Add(Me.Label7)
        Me.Panel9.Controls.Add(Me.CheckBoxgrsimplificada)
        Me.Panel9.Controls.Add(Me.Label6)
        Me.Panel9.Controls.Add(Me.Label17)
        Me.Panel9.Controls.Add(Me.PictureBox3)
        Me.Panel9.Controls.Add(Me.Label31)
        Me.Panel9.Controls.Add(Me.Panel13)
        Me.Panel9.Controls.Add(Me.PictureBoxcamdatfac)
        Me.Panel9.Controls.Add(Me.PictureBox5)
        Me.Panel9.Controls.Add(Me.Panel10)
        Me.Panel9.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel9.Location = New System.Drawing.Point(763, 565)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(1093, 193)
        Me.Panel9.TabIndex = 67
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(9, 101)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(161, 15)
        Me.Label10.TabIndex = 296
        Me.Label10.Text = "(Solo facturas simplificadas)"
        Me.Label10.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(9, 83)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(136, 16)
        Me.Label4.TabIndex = 295
        Me.Label4.Text = "por forma de pago"
        Me.Label4.Visible = False
        '
        'CheckBoxseparar
        '
        Me.CheckBoxseparar.AutoSize = True
        Me.CheckBoxseparar.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxseparar.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxseparar.Location = New System.Drawing.Point(9, 62)
        Me.CheckBoxseparar.Name = "CheckBoxseparar"
        Me.CheckBoxseparar.Size = New System.Drawing.Size(142, 20)
        Me.CheckBoxseparar.TabIndex = 294
        Me.CheckBoxseparar.Text = "Separar facturas"
        Me.CheckBoxseparar.UseVisualStyleBackColor = True
        Me.CheckBoxseparar.Visible = False
        '
        'PictureBox7
        '
        Me.PictureBox7.BackgroundImage = Global.SelbeVel.My.Resources.Resources.BTNLARGOgenfac
        Me.PictureBox7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox7.Location = New System.Drawing.Point(665, 122)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(223, 32)
        Me.PictureBox7.TabIndex = 293
        Me.PictureBox7.TabStop = False
        '
        'PictureBox6
        '
        Me.PictureBox6.BackgroundImage = Global.SelbeVel.My.Resources.Resources.BTNNEGROpref
        Me.PictureBox6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox6.Location = New System.Drawing.Point(9, 6)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(141, 44)
        Me.PictureBox6.TabIndex = 292
        Me.PictureBox6.TabStop = False
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Black
        Me.Label17.Location = New System.Drawing.Point(6, 175)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(89, 16)
        Me.Label17.TabIndex = 154
        Me.Label17.Text = "FACTURAS"
        '
        'PictureBox3
        '
        Me.PictureBox3.BackgroundImage = Global.SelbeVel.My.Resources.Resources.pasarverde2
        Me.PictureBox3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox3.Location = New System.Drawing.Point(1001, 27)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(58, 91)
        Me.PictureBox3.TabIndex = 151
        Me.PictureBox3.TabStop = False
        Me.PictureBox3.Visible = False
        '
        'PictureBoxcamdatfac
        '
        Me.PictureBoxcamdatfac.BackgroundImage = Global.SelbeVel.My.Resources.Resources.BTNLARGOcamdatfac
        Me.PictureBoxcamdatfac.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBoxcamdatfac.Location = New System.Drawing.Point(665, 48)
        Me.PictureBoxcamdatfac.Name = "PictureBoxcamdatfac"
        Me.PictureBoxcamdatfac.Size = New System.Drawing.Size(163, 26)
        Me.PictureBoxcamdatfac.TabIndex = 291
        Me.PictureBoxcamdatfac.TabStop = False
        '
        'PictureBox5
        '
        Me.PictureBox5.BackgroundImage = Global.SelbeVel.My.Resources.Resources.pasarrojo2
        Me.PictureBox5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox5.Location = New System.Drawing.Point(939, 27)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(38, 62)
        Me.PictureBox5.TabIndex = 150
        Me.PictureBox5.TabStop = False
        Me.PictureBox5.Visible = False
        '
        'DataGridViewFacturado
        '
        Me.DataGridViewFacturado.AllowUserToAddRows = False
        Me.DataGridViewFacturado.AllowUserToDeleteRows = False
        Me.DataGridViewFacturado.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DataGridViewFacturado.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DataGridViewFacturado.BackgroundColor = System.Drawing.Color.White
        Me.DataGridViewFacturado.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViewFacturado.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridViewFacturado.EnableHeadersVisualStyles = False
        Me.DataGridViewFacturado.GridColor = System.Drawing.Color.White
        Me.DataGridViewFacturado.Location = New System.Drawing.Point(763, 758)
        Me.DataGridViewFacturado.Name = "DataGridViewFacturado"
        Me.DataGridViewFacturado.ReadOnly = True
        Me.DataGridViewFacturado.RowHeadersWidth = 25
        Me.DataGridViewFacturado.Size = New System.Drawing.Size(1093, 181)
        Me.DataGridViewFacturado.TabIndex = 68
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(129, 89)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(99, 15)
        Me.Label13.TabIndex = 300
        Me.Label13.Text = "Solo una reserva"
        '
        'Facturar
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1866, 972)
        Me.Controls.Add(Me.DataGridViewFacturado)
        Me.Controls.Add(Me.Panel9)
        Me.Controls.Add(Me.DataGridVParaFacturar)
        Me.Controls.Add(Me.Panel6)
        Me.Controls.Add(Me.DataGridPendFact)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel4)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Facturar"
        Me.Text = "Facturar"
        Me.Panel8.ResumeLayout(False)
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridVParaFacturar2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel13.ResumeLayout(False)
        Me.Panel13.PerformLayout()
        CType(Me.DataGridPendFact, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel6.ResumeLayout(False)
        CType(Me.PictureBoxañañ, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxañel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel10.ResumeLayout(False)
        Me.Panel10.PerformLayout()
        CType(Me.DataGridVParaFacturar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxcamdatfac, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridViewFacturado, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
