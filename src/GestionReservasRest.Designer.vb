Partial Class GestionReservasRest
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(GestionReservasRest))
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Panel14 = New System.Windows.Forms.Panel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.Labelfechart = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Labelestado = New System.Windows.Forms.Label()
        Me.Labeltotcomidas = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.PictureBoxactcomd = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.CheckBoxVerTCen = New System.Windows.Forms.CheckBox()
        Me.CheckBoxVerTDes = New System.Windows.Forms.CheckBox()
        Me.CheckBoxVerTCom = New System.Windows.Forms.CheckBox()
        Me.CheckBoxVerTTodas = New System.Windows.Forms.CheckBox()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.CheckBoxVerTod = New System.Windows.Forms.CheckBox()
        Me.CheckBoxVerRest = New System.Windows.Forms.CheckBox()
        Me.CheckBoxVerHosp = New System.Windows.Forms.CheckBox()
        Me.CheckBoxrthoy = New System.Windows.Forms.CheckBox()
        Me.CheckBoxrtagpresv = New System.Windows.Forms.CheckBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.ComboBoxrtcontrol = New System.Windows.Forms.ComboBox()
        Me.Panelnumhab = New System.Windows.Forms.Panel()
        Me.CheckBoxGupCant = New System.Windows.Forms.CheckBox()
        Me.Checkporresv = New System.Windows.Forms.CheckBox()
        Me.Checkpornumhab = New System.Windows.Forms.CheckBox()
        Me.DateTimePickergrrt = New System.Windows.Forms.DateTimePicker()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.PictureBoxretact = New System.Windows.Forms.PictureBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.DataGridViewgrtgrupos = New System.Windows.Forms.DataGridView()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.PictureBoxrtpdf = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.DataGridViewgrrt = New System.Windows.Forms.DataGridView()
        Me.FolderBrowserDialogrt = New System.Windows.Forms.FolderBrowserDialog()
        Me.Panel4.SuspendLayout()
        Me.Panel14.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel7.SuspendLayout()
        CType(Me.PictureBoxactcomd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel9.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.Panelnumhab.SuspendLayout()
        CType(Me.PictureBoxretact, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.Panel10.SuspendLayout()
        CType(Me.DataGridViewgrtgrupos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel11.SuspendLayout()
        Me.Panel5.SuspendLayout()
        CType(Me.PictureBoxrtpdf, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridViewgrrt, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        'Panel4
        Me.Panel4.BackColor = System.Drawing.Color.LightGray
        Me.Panel4.Controls.Add(Me.Panel14)
        Me.Panel4.Controls.Add(Me.Label9)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel4.Location = New System.Drawing.Point(308, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(1441, 54)
        Me.Panel4.TabIndex = 21
        'Panel14
        Me.Panel14.Controls.Add(Me.PictureBox1)
        Me.Panel14.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel14.Location = New System.Drawing.Point(1357, 0)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(84, 54)
        Me.Panel14.TabIndex = 111
        'PictureBox1
        Me.PictureBox1.BackgroundImage = My.Resources.Resources.door_windows
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox1.Location = New System.Drawing.Point(31, 3)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(47, 44)
        Me.PictureBox1.TabIndex = 137
        Me.PictureBox1.TabStop = False
        'Label9
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(6, 9)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(361, 29)
        Me.Label9.TabIndex = 46
        Me.Label9.Text = "Control Reservas Restaurante"
        'Panel7
        Me.Panel7.BackColor = System.Drawing.Color.Silver
        Me.Panel7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel7.Controls.Add(Me.Labelfechart)
        Me.Panel7.Controls.Add(Me.Label14)
        Me.Panel7.Controls.Add(Me.Labelestado)
        Me.Panel7.Controls.Add(Me.Labeltotcomidas)
        Me.Panel7.Controls.Add(Me.Label13)
        Me.Panel7.Controls.Add(Me.PictureBoxactcomd)
        Me.Panel7.Location = New System.Drawing.Point(6, 560)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(287, 74)
        Me.Panel7.TabIndex = 303
        'Labelfechart
        Me.Labelfechart.AutoSize = True
        Me.Labelfechart.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Labelfechart.ForeColor = System.Drawing.Color.Black
        Me.Labelfechart.Location = New System.Drawing.Point(181, 45)
        Me.Labelfechart.Name = "Labelfechart"
        Me.Labelfechart.Size = New System.Drawing.Size(19, 20)
        Me.Labelfechart.TabIndex = 303
        Me.Labelfechart.Text = "?"
        'Label14
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(3, 30)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(120, 20)
        Me.Label14.TabIndex = 299
        Me.Label14.Text = "Total comidas"
        'Labelestado
        Me.Labelestado.AutoSize = True
        Me.Labelestado.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Labelestado.ForeColor = System.Drawing.Color.Black
        Me.Labelestado.Location = New System.Drawing.Point(134, 8)
        Me.Labelestado.Name = "Labelestado"
        Me.Labelestado.Size = New System.Drawing.Size(19, 20)
        Me.Labelestado.TabIndex = 302
        Me.Labelestado.Text = "?"
        'Labeltotcomidas
        Me.Labeltotcomidas.AutoSize = True
        Me.Labeltotcomidas.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Labeltotcomidas.ForeColor = System.Drawing.Color.Black
        Me.Labeltotcomidas.Location = New System.Drawing.Point(130, 30)
        Me.Labeltotcomidas.Name = "Labeltotcomidas"
        Me.Labeltotcomidas.Size = New System.Drawing.Size(19, 20)
        Me.Labeltotcomidas.TabIndex = 300
        Me.Labeltotcomidas.Text = "0"
        'Label13
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(3, 8)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(124, 20)
        Me.Label13.TabIndex = 301
        Me.Label13.Text = "Estado del dia"
        'PictureBoxactcomd
        Me.PictureBoxactcomd.BackgroundImage = My.Resources.Resources.blarActualizar
        Me.PictureBoxactcomd.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBoxactcomd.Location = New System.Drawing.Point(204, 6)
        Me.PictureBoxactcomd.Name = "PictureBoxactcomd"
        Me.PictureBoxactcomd.Size = New System.Drawing.Size(76, 22)
        Me.PictureBoxactcomd.TabIndex = 298
        Me.PictureBoxactcomd.TabStop = False
        'PictureBox2
        Me.PictureBox2.BackColor = System.Drawing.Color.LawnGreen
        Me.PictureBox2.BackgroundImage = My.Resources.Resources.BTNLARGOnvresrt
        Me.PictureBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox2.Location = New System.Drawing.Point(5, 511)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(284, 43)
        Me.PictureBox2.TabIndex = 108
        Me.PictureBox2.TabStop = False
        'Panel9
        Me.Panel9.BackColor = System.Drawing.Color.Gainsboro
        Me.Panel9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel9.Controls.Add(Me.CheckBoxVerTCen)
        Me.Panel9.Controls.Add(Me.CheckBoxVerTDes)
        Me.Panel9.Controls.Add(Me.CheckBoxVerTCom)
        Me.Panel9.Controls.Add(Me.CheckBoxVerTTodas)
        Me.Panel9.Location = New System.Drawing.Point(3, 179)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(290, 105)
        Me.Panel9.TabIndex = 306
        'CheckBoxVerTCen
        Me.CheckBoxVerTCen.AutoSize = True
        Me.CheckBoxVerTCen.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxVerTCen.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxVerTCen.Location = New System.Drawing.Point(4, 78)
        Me.CheckBoxVerTCen.Name = "CheckBoxVerTCen"
        Me.CheckBoxVerTCen.Size = New System.Drawing.Size(131, 20)
        Me.CheckBoxVerTCen.TabIndex = 308
        Me.CheckBoxVerTCen.Text = "Ver solo cenas"
        Me.CheckBoxVerTCen.UseVisualStyleBackColor = True
        'CheckBoxVerTDes
        Me.CheckBoxVerTDes.AutoSize = True
        Me.CheckBoxVerTDes.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxVerTDes.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxVerTDes.Location = New System.Drawing.Point(4, 30)
        Me.CheckBoxVerTDes.Name = "CheckBoxVerTDes"
        Me.CheckBoxVerTDes.Size = New System.Drawing.Size(165, 20)
        Me.CheckBoxVerTDes.TabIndex = 307
        Me.CheckBoxVerTDes.Text = "Ver solo desayunos"
        Me.CheckBoxVerTDes.UseVisualStyleBackColor = True
        'CheckBoxVerTCom
        Me.CheckBoxVerTCom.AutoSize = True
        Me.CheckBoxVerTCom.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxVerTCom.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxVerTCom.Location = New System.Drawing.Point(4, 55)
        Me.CheckBoxVerTCom.Name = "CheckBoxVerTCom"
        Me.CheckBoxVerTCom.Size = New System.Drawing.Size(148, 20)
        Me.CheckBoxVerTCom.TabIndex = 306
        Me.CheckBoxVerTCom.Text = "Ver solo comidas"
        Me.CheckBoxVerTCom.UseVisualStyleBackColor = True
        'CheckBoxVerTTodas
        Me.CheckBoxVerTTodas.AutoSize = True
        Me.CheckBoxVerTTodas.Checked = True
        Me.CheckBoxVerTTodas.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxVerTTodas.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxVerTTodas.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxVerTTodas.Location = New System.Drawing.Point(4, 4)
        Me.CheckBoxVerTTodas.Name = "CheckBoxVerTTodas"
        Me.CheckBoxVerTTodas.Size = New System.Drawing.Size(94, 20)
        Me.CheckBoxVerTTodas.TabIndex = 305
        Me.CheckBoxVerTTodas.Text = "Ver todas"
        Me.CheckBoxVerTTodas.UseVisualStyleBackColor = True
        'Panel8
        Me.Panel8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel8.Controls.Add(Me.CheckBoxVerTod)
        Me.Panel8.Controls.Add(Me.CheckBoxVerRest)
        Me.Panel8.Controls.Add(Me.CheckBoxVerHosp)
        Me.Panel8.Location = New System.Drawing.Point(3, 86)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(290, 87)
        Me.Panel8.TabIndex = 304
        'CheckBoxVerTod
        Me.CheckBoxVerTod.AutoSize = True
        Me.CheckBoxVerTod.Checked = True
        Me.CheckBoxVerTod.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxVerTod.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxVerTod.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxVerTod.Location = New System.Drawing.Point(5, 4)
        Me.CheckBoxVerTod.Name = "CheckBoxVerTod"
        Me.CheckBoxVerTod.Size = New System.Drawing.Size(94, 20)
        Me.CheckBoxVerTod.TabIndex = 117
        Me.CheckBoxVerTod.Text = "Ver todas"
        Me.CheckBoxVerTod.UseVisualStyleBackColor = True
        'CheckBoxVerRest
        Me.CheckBoxVerRest.AutoSize = True
        Me.CheckBoxVerRest.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxVerRest.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxVerRest.Location = New System.Drawing.Point(5, 53)
        Me.CheckBoxVerRest.Name = "CheckBoxVerRest"
        Me.CheckBoxVerRest.Size = New System.Drawing.Size(224, 20)
        Me.CheckBoxVerRest.TabIndex = 116
        Me.CheckBoxVerRest.Text = "Ver reservas del restaurante"
        Me.CheckBoxVerRest.UseVisualStyleBackColor = True
        'CheckBoxVerHosp
        Me.CheckBoxVerHosp.AutoSize = True
        Me.CheckBoxVerHosp.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxVerHosp.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxVerHosp.Location = New System.Drawing.Point(5, 27)
        Me.CheckBoxVerHosp.Name = "CheckBoxVerHosp"
        Me.CheckBoxVerHosp.Size = New System.Drawing.Size(238, 20)
        Me.CheckBoxVerHosp.TabIndex = 115
        Me.CheckBoxVerHosp.Text = "Ver reservas de la hospedería"
        Me.CheckBoxVerHosp.UseVisualStyleBackColor = True
        'CheckBoxrthoy
        Me.CheckBoxrthoy.AutoSize = True
        Me.CheckBoxrthoy.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxrthoy.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxrthoy.Location = New System.Drawing.Point(3, 27)
        Me.CheckBoxrthoy.Name = "CheckBoxrthoy"
        Me.CheckBoxrthoy.Size = New System.Drawing.Size(264, 20)
        Me.CheckBoxrthoy.TabIndex = 114
        Me.CheckBoxrthoy.Text = "Ver reservas para hoy hechas hoy"
        Me.CheckBoxrthoy.UseVisualStyleBackColor = True
        'CheckBoxrtagpresv
        Me.CheckBoxrtagpresv.AutoSize = True
        Me.CheckBoxrtagpresv.Checked = True
        Me.CheckBoxrtagpresv.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxrtagpresv.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxrtagpresv.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxrtagpresv.Location = New System.Drawing.Point(4, 6)
        Me.CheckBoxrtagpresv.Name = "CheckBoxrtagpresv"
        Me.CheckBoxrtagpresv.Size = New System.Drawing.Size(280, 20)
        Me.CheckBoxrtagpresv.TabIndex = 112
        Me.CheckBoxrtagpresv.Text = "Ver agrupado por reserva y check-in"
        Me.CheckBoxrtagpresv.UseVisualStyleBackColor = True
        'CheckBox1
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Checked = True
        Me.CheckBox1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox1.ForeColor = System.Drawing.Color.Black
        Me.CheckBox1.Location = New System.Drawing.Point(10, 439)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(161, 20)
        Me.CheckBox1.TabIndex = 110
        Me.CheckBox1.Text = "Ocultar cancelados"
        Me.CheckBox1.UseVisualStyleBackColor = True
        'ComboBoxrtcontrol
        Me.ComboBoxrtcontrol.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxrtcontrol.FormattingEnabled = True
        Me.ComboBoxrtcontrol.Items.AddRange(New Object() {"=", ">=", ">", "<=", "<", "<>"})
        Me.ComboBoxrtcontrol.Location = New System.Drawing.Point(115, 44)
        Me.ComboBoxrtcontrol.Name = "ComboBoxrtcontrol"
        Me.ComboBoxrtcontrol.Size = New System.Drawing.Size(39, 20)
        Me.ComboBoxrtcontrol.TabIndex = 108
        Me.ComboBoxrtcontrol.Text = "="
        'Panelnumhab
        Me.Panelnumhab.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panelnumhab.Controls.Add(Me.CheckBoxGupCant)
        Me.Panelnumhab.Controls.Add(Me.Checkporresv)
        Me.Panelnumhab.Controls.Add(Me.Checkpornumhab)
        Me.Panelnumhab.Location = New System.Drawing.Point(3, 290)
        Me.Panelnumhab.Name = "Panelnumhab"
        Me.Panelnumhab.Size = New System.Drawing.Size(290, 80)
        Me.Panelnumhab.TabIndex = 106
        'CheckBoxGupCant
        Me.CheckBoxGupCant.AutoSize = True
        Me.CheckBoxGupCant.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxGupCant.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxGupCant.Location = New System.Drawing.Point(3, 54)
        Me.CheckBoxGupCant.Name = "CheckBoxGupCant"
        Me.CheckBoxGupCant.Size = New System.Drawing.Size(194, 20)
        Me.CheckBoxGupCant.TabIndex = 107
        Me.CheckBoxGupCant.Text = "Ver grupos por cantidad"
        Me.CheckBoxGupCant.UseVisualStyleBackColor = True
        'Checkporresv
        Me.Checkporresv.AutoSize = True
        Me.Checkporresv.Checked = True
        Me.Checkporresv.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Checkporresv.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Checkporresv.ForeColor = System.Drawing.Color.Black
        Me.Checkporresv.Location = New System.Drawing.Point(3, 28)
        Me.Checkporresv.Name = "Checkporresv"
        Me.Checkporresv.Size = New System.Drawing.Size(135, 20)
        Me.Checkporresv.TabIndex = 106
        Me.Checkporresv.Text = "Ver por reserva"
        Me.Checkporresv.UseVisualStyleBackColor = True
        'Checkpornumhab
        Me.Checkpornumhab.AutoSize = True
        Me.Checkpornumhab.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Checkpornumhab.ForeColor = System.Drawing.Color.Black
        Me.Checkpornumhab.Location = New System.Drawing.Point(3, 3)
        Me.Checkpornumhab.Name = "Checkpornumhab"
        Me.Checkpornumhab.Size = New System.Drawing.Size(282, 20)
        Me.Checkpornumhab.TabIndex = 105
        Me.Checkpornumhab.Text = "Ver con nº de habitación (sin grupos)"
        Me.Checkpornumhab.UseVisualStyleBackColor = True
        'DateTimePickergrrt
        Me.DateTimePickergrrt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateTimePickergrrt.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePickergrrt.Location = New System.Drawing.Point(160, 44)
        Me.DateTimePickergrrt.Name = "DateTimePickergrrt"
        Me.DateTimePickergrrt.Size = New System.Drawing.Size(114, 21)
        Me.DateTimePickergrrt.TabIndex = 102
        'Label6
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(105, 11)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(177, 16)
        Me.Label6.TabIndex = 103
        Me.Label6.Text = "Fecha reserva a mostrar"
        'PictureBoxretact
        Me.PictureBoxretact.BackgroundImage = My.Resources.Resources.blarActualizar
        Me.PictureBoxretact.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBoxretact.Location = New System.Drawing.Point(3, 465)
        Me.PictureBoxretact.Name = "PictureBoxretact"
        Me.PictureBoxretact.Size = New System.Drawing.Size(150, 40)
        Me.PictureBoxretact.TabIndex = 34
        Me.PictureBoxretact.TabStop = False
        'Panel2
        Me.Panel2.BackColor = System.Drawing.Color.LightGray
        Me.Panel2.Controls.Add(Me.Panel10)
        Me.Panel2.Controls.Add(Me.Panel7)
        Me.Panel2.Controls.Add(Me.Panel5)
        Me.Panel2.Controls.Add(Me.PictureBox2)
        Me.Panel2.Controls.Add(Me.Panel9)
        Me.Panel2.Controls.Add(Me.CheckBox1)
        Me.Panel2.Controls.Add(Me.PictureBoxrtpdf)
        Me.Panel2.Controls.Add(Me.Panel8)
        Me.Panel2.Controls.Add(Me.PictureBox3)
        Me.Panel2.Controls.Add(Me.DateTimePickergrrt)
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Controls.Add(Me.ComboBoxrtcontrol)
        Me.Panel2.Controls.Add(Me.PictureBoxretact)
        Me.Panel2.Controls.Add(Me.Panelnumhab)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel2.Font = New System.Drawing.Font("MV Boli", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel2.ForeColor = System.Drawing.Color.Black
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(308, 898)
        Me.Panel2.TabIndex = 19
        'Panel10
        Me.Panel10.Controls.Add(Me.DataGridViewgrtgrupos)
        Me.Panel10.Controls.Add(Me.Panel11)
        Me.Panel10.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel10.Location = New System.Drawing.Point(0, 680)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(308, 218)
        Me.Panel10.TabIndex = 308
        'DataGridViewgrtgrupos
        Me.DataGridViewgrtgrupos.AllowUserToAddRows = False
        Me.DataGridViewgrtgrupos.AllowUserToDeleteRows = False
        Me.DataGridViewgrtgrupos.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DataGridViewgrtgrupos.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DataGridViewgrtgrupos.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewgrtgrupos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridViewgrtgrupos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewgrtgrupos.DefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridViewgrtgrupos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridViewgrtgrupos.Location = New System.Drawing.Point(0, 30)
        Me.DataGridViewgrtgrupos.Name = "DataGridViewgrtgrupos"
        Me.DataGridViewgrtgrupos.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewgrtgrupos.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridViewgrtgrupos.RowHeadersVisible = False
        Me.DataGridViewgrtgrupos.Size = New System.Drawing.Size(308, 188)
        Me.DataGridViewgrtgrupos.TabIndex = 1
        'Panel11
        Me.Panel11.Controls.Add(Me.Label1)
        Me.Panel11.Controls.Add(Me.Label7)
        Me.Panel11.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel11.Location = New System.Drawing.Point(0, 0)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(308, 30)
        Me.Panel11.TabIndex = 0
        'Label1
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(96, 3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(17, 24)
        Me.Label1.TabIndex = 48
        Me.Label1.Text = "-"
        'Label7
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(6, 3)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(78, 24)
        Me.Label7.TabIndex = 47
        Me.Label7.Text = "Totales"
        'Panel5
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel5.Controls.Add(Me.CheckBoxrtagpresv)
        Me.Panel5.Controls.Add(Me.CheckBoxrthoy)
        Me.Panel5.Location = New System.Drawing.Point(5, 379)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(288, 54)
        Me.Panel5.TabIndex = 307
        'PictureBoxrtpdf
        Me.PictureBoxrtpdf.BackgroundImage = My.Resources.Resources.BTNNEGROPDF
        Me.PictureBoxrtpdf.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBoxrtpdf.Location = New System.Drawing.Point(194, 465)
        Me.PictureBoxrtpdf.Name = "PictureBoxrtpdf"
        Me.PictureBoxrtpdf.Size = New System.Drawing.Size(97, 40)
        Me.PictureBoxrtpdf.TabIndex = 103
        Me.PictureBoxrtpdf.TabStop = False
        'PictureBox3
        Me.PictureBox3.BackgroundImage = My.Resources.Resources.logocruzg2
        Me.PictureBox3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox3.Location = New System.Drawing.Point(5, 5)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(71, 75)
        Me.PictureBox3.TabIndex = 56
        Me.PictureBox3.TabStop = False
        'Panel3
        Me.Panel3.BackColor = System.Drawing.Color.LightGray
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel3.Location = New System.Drawing.Point(1749, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(10, 898)
        Me.Panel3.TabIndex = 20
        'Panel1
        Me.Panel1.BackColor = System.Drawing.Color.LightGray
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 898)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1759, 10)
        Me.Panel1.TabIndex = 18
        'DataGridViewgrrt
        Me.DataGridViewgrrt.AllowUserToAddRows = False
        Me.DataGridViewgrrt.AllowUserToDeleteRows = False
        Me.DataGridViewgrrt.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DataGridViewgrrt.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DataGridViewgrrt.BackgroundColor = System.Drawing.Color.White
        Me.DataGridViewgrrt.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViewgrrt.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridViewgrrt.EnableHeadersVisualStyles = False
        Me.DataGridViewgrrt.GridColor = System.Drawing.Color.Black
        Me.DataGridViewgrrt.Location = New System.Drawing.Point(308, 54)
        Me.DataGridViewgrrt.Name = "DataGridViewgrrt"
        Me.DataGridViewgrrt.Size = New System.Drawing.Size(1441, 844)
        Me.DataGridViewgrrt.TabIndex = 29
        'GestionReservasRest
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1759, 908)
        Me.Controls.Add(Me.DataGridViewgrrt)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "GestionReservasRest"
        Me.Text = "Gestion Reservas Restaurante"
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel14.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        CType(Me.PictureBoxactcomd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.Panelnumhab.ResumeLayout(False)
        Me.Panelnumhab.PerformLayout()
        CType(Me.PictureBoxretact, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel10.ResumeLayout(False)
        CType(Me.DataGridViewgrtgrupos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel11.ResumeLayout(False)
        Me.Panel11.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        CType(Me.PictureBoxrtpdf, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridViewgrrt, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
