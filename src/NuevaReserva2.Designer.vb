Partial Class NuevaReserva2
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle30 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle31 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle32 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(NuevaReserva2))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Panel14 = New System.Windows.Forms.Panel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.Labelnridcliente = New System.Windows.Forms.Label()
        Me.Labelnumres2NR = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel1Banco = New System.Windows.Forms.Panel()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.TextBoxnrbANCO = New System.Windows.Forms.TextBox()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.CheckBoxNRDestino = New System.Windows.Forms.CheckBox()
        Me.CheckBoxNRTrans = New System.Windows.Forms.CheckBox()
        Me.CheckBoxNRTarj = New System.Windows.Forms.CheckBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.CheckBoxNREfect = New System.Windows.Forms.CheckBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.TextBoxprecionr2 = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.TextBoxCVC = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.CheckBoxvistres = New System.Windows.Forms.CheckBox()
        Me.CheckBoxvistdet = New System.Windows.Forms.CheckBox()
        Me.PictureBoxtno = New System.Windows.Forms.PictureBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.DataGridViewreservas2 = New System.Windows.Forms.DataGridView()
        Me.DataGridViewreservas = New System.Windows.Forms.DataGridView()
        Me.PictureBoxtok = New System.Windows.Forms.PictureBox()
        Me.PictureBoxGuardaRes = New System.Windows.Forms.PictureBox()
        Me.MaskedTextBox2 = New System.Windows.Forms.MaskedTextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.MaskedTextBox1 = New System.Windows.Forms.MaskedTextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.ListBoxbn = New System.Windows.Forms.ListBox()
        Me.TextBoxbn = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ComboBoxnrproced = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel17 = New System.Windows.Forms.Panel()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.TextBoxnummenores = New System.Windows.Forms.TextBox()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.TextBoxquieninv2 = New System.Windows.Forms.TextBox()
        Me.ComboBoxcddondeinv2 = New System.Windows.Forms.ComboBox()
        Me.CheckBoxcdinvitacion2 = New System.Windows.Forms.CheckBox()
        Me.PictureBoxNRBOTHABITA = New System.Windows.Forms.PictureBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.TextBoxNRPAX = New System.Windows.Forms.TextBox()
        Me.DateTimePickerNRININR = New System.Windows.Forms.DateTimePicker()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.DateTimePickerNRFINNR = New System.Windows.Forms.DateTimePicker()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Panel48 = New System.Windows.Forms.Panel()
        Me.CheckBoxMPAlmuerzo = New System.Windows.Forms.CheckBox()
        Me.CheckBoxnrPCCe = New System.Windows.Forms.CheckBox()
        Me.CheckBoxnrPCco = New System.Windows.Forms.CheckBox()
        Me.CheckBoxnrsolo = New System.Windows.Forms.CheckBox()
        Me.CheckBoxnrdey = New System.Windows.Forms.CheckBox()
        Me.CheckBoxnrMPce = New System.Windows.Forms.CheckBox()
        Me.Panel13 = New System.Windows.Forms.Panel()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.TextBoxobmant = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.TextBoxobpisos = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.TextBoxobcocina = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.TextBoxobrest = New System.Windows.Forms.TextBox()
        Me.TextBoxnrobserv = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.CheckBoxSinFac = New System.Windows.Forms.CheckBox()
        Me.CheckBoxSinDNI = New System.Windows.Forms.CheckBox()
        Me.Buttonnrbustelef = New System.Windows.Forms.Button()
        Me.ButtonNRBUSNOM = New System.Windows.Forms.Button()
        Me.ListBoxnrgrupo = New System.Windows.Forms.ListBox()
        Me.TextBoxnrgrupobus = New System.Windows.Forms.TextBox()
        Me.Labelnrgx = New System.Windows.Forms.Label()
        Me.CheckBoxnrEsGrupo = New System.Windows.Forms.CheckBox()
        Me.CheckBoxnrprecerr = New System.Windows.Forms.CheckBox()
        Me.Labelnrprecerr = New System.Windows.Forms.Label()
        Me.TextBoxnrprecerr = New System.Windows.Forms.TextBox()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.DataGridViewnrdisp2 = New System.Windows.Forms.DataGridView()
        Me.DataGridViewNRdisp = New System.Windows.Forms.DataGridView()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.CheckBoxinvitacion = New System.Windows.Forms.CheckBox()
        Me.ComboBoxUSORED = New System.Windows.Forms.ComboBox()
        Me.ComboBoxsup = New System.Windows.Forms.ComboBox()
        Me.ComboBoxcuna = New System.Windows.Forms.ComboBox()
        Me.CheckBoxcuna = New System.Windows.Forms.CheckBox()
        Me.TextBoxcantcruz = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.CheckBoxVdip = New System.Windows.Forms.CheckBox()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.CheckBoxVprecios = New System.Windows.Forms.CheckBox()
        Me.CheckBoxresreforma = New System.Windows.Forms.CheckBox()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxusored = New System.Windows.Forms.CheckBox()
        Me.CheckBoxwcext = New System.Windows.Forms.CheckBox()
        Me.CheckBoxbañcomp = New System.Windows.Forms.CheckBox()
        Me.CheckBoxconsup = New System.Windows.Forms.CheckBox()
        Me.CheckBoxsilla = New System.Windows.Forms.CheckBox()
        Me.CheckBoxviscrz = New System.Windows.Forms.CheckBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TextBoxNREMAIL = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TextBoxNRTELEF = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TextBoxNR2APE = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TextBoxNR1APE = New System.Windows.Forms.TextBox()
        Me.Labelnremp = New System.Windows.Forms.Label()
        Me.TextBoxNREMPR = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TextBoxNRNOM = New System.Windows.Forms.TextBox()
        Me.ContextMenuañadir = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenueliminar = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenueliminar2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenuAñadir2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Panel1.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.Panel14.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel1Banco.SuspendLayout()
        Me.Panel11.SuspendLayout()
        CType(Me.PictureBoxtno, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel5.SuspendLayout()
        CType(Me.DataGridViewreservas2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridViewreservas, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxtok, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxGuardaRes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel17.SuspendLayout()
        Me.Panel10.SuspendLayout()
        CType(Me.PictureBoxNRBOTHABITA, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel48.SuspendLayout()
        Me.Panel13.SuspendLayout()
        Me.Panel9.SuspendLayout()
        CType(Me.DataGridViewnrdisp2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridViewNRdisp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel6.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuañadir.SuspendLayout()
        Me.ContextMenueliminar.SuspendLayout()
        Me.ContextMenueliminar2.SuspendLayout()
        Me.ContextMenuAñadir2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Panel8)
        Me.Panel1.Controls.Add(Me.Panel14)
        Me.Panel1.Controls.Add(Me.PictureBox3)
        Me.Panel1.Controls.Add(Me.Labelnridcliente)
        Me.Panel1.Controls.Add(Me.Labelnumres2NR)
        Me.Panel1.Controls.Add(Me.Label21)
        Me.Panel1.Controls.Add(Me.Label23)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1532, 68)
        Me.Panel1.TabIndex = 0
        '
        'Panel8
        '
        Me.Panel8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel8.Controls.Add(Me.Label27)
        Me.Panel8.Controls.Add(Me.Label26)
        Me.Panel8.Controls.Add(Me.Label25)
        Me.Panel8.Controls.Add(Me.Label24)
        Me.Panel8.Controls.Add(Me.Label16)
        Me.Panel8.Location = New System.Drawing.Point(1038, 8)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(352, 53)
        Me.Panel8.TabIndex = 70
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.Black
        Me.Label27.Location = New System.Drawing.Point(182, 16)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(141, 13)
        Me.Label27.TabIndex = 44
        Me.Label27.Text = "SPCZ = Suplemento cruz (€)"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.Black
        Me.Label26.Location = New System.Drawing.Point(182, 1)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(76, 13)
        Me.Label26.TabIndex = 43
        Me.Label26.Text = "IN = Invitación"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.Black
        Me.Label25.Location = New System.Drawing.Point(3, 31)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(98, 13)
        Me.Label25.TabIndex = 42
        Me.Label25.Text = "UR = Uso reducido"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Black
        Me.Label24.Location = New System.Drawing.Point(3, 16)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(91, 13)
        Me.Label24.TabIndex = 41
        Me.Label24.Text = "CU = Añadir cuna"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.Location = New System.Drawing.Point(3, 1)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(140, 13)
        Me.Label16.TabIndex = 40
        Me.Label16.Text = "SP = Añadir cama supletoria"
        '
        'Panel14
        '
        Me.Panel14.Controls.Add(Me.PictureBox1)
        Me.Panel14.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel14.Location = New System.Drawing.Point(1448, 0)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(84, 68)
        Me.Panel14.TabIndex = 69
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImage = My.Resources.Resources.door_windows
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox1.Location = New System.Drawing.Point(20, 7)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(54, 55)
        Me.PictureBox1.TabIndex = 137
        Me.PictureBox1.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.BackgroundImage = My.Resources.Resources.logocruzg2
        Me.PictureBox3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox3.Location = New System.Drawing.Point(12, 3)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(57, 59)
        Me.PictureBox3.TabIndex = 55
        Me.PictureBox3.TabStop = False
        '
        'Labelnridcliente
        '
        Me.Labelnridcliente.AutoSize = True
        Me.Labelnridcliente.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Labelnridcliente.ForeColor = System.Drawing.Color.Black
        Me.Labelnridcliente.Location = New System.Drawing.Point(890, 9)
        Me.Labelnridcliente.Name = "Labelnridcliente"
        Me.Labelnridcliente.Size = New System.Drawing.Size(16, 16)
        Me.Labelnridcliente.TabIndex = 54
        Me.Labelnridcliente.Text = "0"
        Me.Labelnridcliente.Visible = False
        '
        'Labelnumres2NR
        '
        Me.Labelnumres2NR.AutoSize = True
        Me.Labelnumres2NR.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Labelnumres2NR.ForeColor = System.Drawing.Color.Black
        Me.Labelnumres2NR.Location = New System.Drawing.Point(510, 33)
        Me.Labelnumres2NR.Name = "Labelnumres2NR"
        Me.Labelnumres2NR.Size = New System.Drawing.Size(25, 25)
        Me.Labelnumres2NR.TabIndex = 52
        Me.Labelnumres2NR.Text = "0"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Black
        Me.Label21.Location = New System.Drawing.Point(345, 33)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(164, 25)
        Me.Label21.TabIndex = 51
        Me.Label21.Text = "Nº de Reserva"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Black
        Me.Label23.Location = New System.Drawing.Point(812, 9)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(75, 16)
        Me.Label23.TabIndex = 53
        Me.Label23.Text = "ID Cliente"
        Me.Label23.Visible = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(75, 21)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(247, 37)
        Me.Label9.TabIndex = 48
        Me.Label9.Text = "Nueva Reserva"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Panel7)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 845)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1532, 13)
        Me.Panel2.TabIndex = 1
        '
        'Panel7
        '
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel7.Location = New System.Drawing.Point(1262, 0)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(270, 13)
        Me.Panel7.TabIndex = 15
        '
        'Panel4
        '
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel4.Location = New System.Drawing.Point(0, 68)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(10, 777)
        Me.Panel4.TabIndex = 3
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.LightGray
        Me.Panel3.Controls.Add(Me.Panel1Banco)
        Me.Panel3.Controls.Add(Me.Panel11)
        Me.Panel3.Controls.Add(Me.Label30)
        Me.Panel3.Controls.Add(Me.Label35)
        Me.Panel3.Controls.Add(Me.TextBoxprecionr2)
        Me.Panel3.Controls.Add(Me.Label29)
        Me.Panel3.Controls.Add(Me.TextBoxCVC)
        Me.Panel3.Controls.Add(Me.Label28)
        Me.Panel3.Controls.Add(Me.Button1)
        Me.Panel3.Controls.Add(Me.CheckBoxvistres)
        Me.Panel3.Controls.Add(Me.CheckBoxvistdet)
        Me.Panel3.Controls.Add(Me.PictureBoxtno)
        Me.Panel3.Controls.Add(Me.Button2)
        Me.Panel3.Controls.Add(Me.Panel5)
        Me.Panel3.Controls.Add(Me.PictureBoxtok)
        Me.Panel3.Controls.Add(Me.PictureBoxGuardaRes)
        Me.Panel3.Controls.Add(Me.MaskedTextBox2)
        Me.Panel3.Controls.Add(Me.Label14)
        Me.Panel3.Controls.Add(Me.MaskedTextBox1)
        Me.Panel3.Controls.Add(Me.Label13)
        Me.Panel3.Controls.Add(Me.Label8)
        Me.Panel3.Controls.Add(Me.ListBoxbn)
        Me.Panel3.Controls.Add(Me.TextBoxbn)
        Me.Panel3.Controls.Add(Me.Label7)
        Me.Panel3.Controls.Add(Me.Label6)
        Me.Panel3.Controls.Add(Me.ComboBoxnrproced)
        Me.Panel3.Controls.Add(Me.Label1)
        Me.Panel3.Controls.Add(Me.Panel17)
        Me.Panel3.Controls.Add(Me.Panel48)
        Me.Panel3.Controls.Add(Me.Panel13)
        Me.Panel3.Controls.Add(Me.TextBoxnrobserv)
        Me.Panel3.Controls.Add(Me.Label2)
        Me.Panel3.Controls.Add(Me.CheckBoxSinFac)
        Me.Panel3.Controls.Add(Me.CheckBoxSinDNI)
        Me.Panel3.Controls.Add(Me.Buttonnrbustelef)
        Me.Panel3.Controls.Add(Me.ButtonNRBUSNOM)
        Me.Panel3.Controls.Add(Me.ListBoxnrgrupo)
        Me.Panel3.Controls.Add(Me.TextBoxnrgrupobus)
        Me.Panel3.Controls.Add(Me.Labelnrgx)
        Me.Panel3.Controls.Add(Me.CheckBoxnrEsGrupo)
        Me.Panel3.Controls.Add(Me.CheckBoxnrprecerr)
        Me.Panel3.Controls.Add(Me.Labelnrprecerr)
        Me.Panel3.Controls.Add(Me.TextBoxnrprecerr)
        Me.Panel3.Controls.Add(Me.Panel9)
        Me.Panel3.Controls.Add(Me.Label12)
        Me.Panel3.Controls.Add(Me.TextBoxNREMAIL)
        Me.Panel3.Controls.Add(Me.Label11)
        Me.Panel3.Controls.Add(Me.TextBoxNRTELEF)
        Me.Panel3.Controls.Add(Me.Label5)
        Me.Panel3.Controls.Add(Me.TextBoxNR2APE)
        Me.Panel3.Controls.Add(Me.Label4)
        Me.Panel3.Controls.Add(Me.TextBoxNR1APE)
        Me.Panel3.Controls.Add(Me.Labelnremp)
        Me.Panel3.Controls.Add(Me.TextBoxNREMPR)
        Me.Panel3.Controls.Add(Me.Label3)
        Me.Panel3.Controls.Add(Me.TextBoxNRNOM)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(10, 68)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1522, 777)
        Me.Panel3.TabIndex = 5
        '
        'Panel1Banco
        '
        Me.Panel1Banco.Controls.Add(Me.Label37)
        Me.Panel1Banco.Controls.Add(Me.TextBoxnrbANCO)
        Me.Panel1Banco.Location = New System.Drawing.Point(343, 472)
        Me.Panel1Banco.Name = "Panel1Banco"
        Me.Panel1Banco.Size = New System.Drawing.Size(265, 48)
        Me.Panel1Banco.TabIndex = 115
        Me.Panel1Banco.Visible = False
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.ForeColor = System.Drawing.Color.Black
        Me.Label37.Location = New System.Drawing.Point(3, 1)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(87, 15)
        Me.Label37.TabIndex = 26
        Me.Label37.Text = "Datos banco"
        '
        'TextBoxnrbANCO
        '
        Me.TextBoxnrbANCO.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxnrbANCO.Location = New System.Drawing.Point(3, 24)
        Me.TextBoxnrbANCO.MaxLength = 24
        Me.TextBoxnrbANCO.Name = "TextBoxnrbANCO"
        Me.TextBoxnrbANCO.Size = New System.Drawing.Size(256, 21)
        Me.TextBoxnrbANCO.TabIndex = 12
        '
        'Panel11
        '
        Me.Panel11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel11.Controls.Add(Me.CheckBoxNRDestino)
        Me.Panel11.Controls.Add(Me.CheckBoxNRTrans)
        Me.Panel11.Controls.Add(Me.CheckBoxNRTarj)
        Me.Panel11.Controls.Add(Me.Label36)
        Me.Panel11.Controls.Add(Me.CheckBoxNREfect)
        Me.Panel11.Location = New System.Drawing.Point(16, 472)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(321, 66)
        Me.Panel11.TabIndex = 114
        '
        'CheckBoxNRDestino
        '
        Me.CheckBoxNRDestino.AutoSize = True
        Me.CheckBoxNRDestino.Checked = True
        Me.CheckBoxNRDestino.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxNRDestino.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxNRDestino.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxNRDestino.Location = New System.Drawing.Point(12, 18)
        Me.CheckBoxNRDestino.Name = "CheckBoxNRDestino"
        Me.CheckBoxNRDestino.Size = New System.Drawing.Size(140, 20)
        Me.CheckBoxNRDestino.TabIndex = 116
        Me.CheckBoxNRDestino.Text = "Pago en destino"
        Me.CheckBoxNRDestino.UseVisualStyleBackColor = True
        '
        'CheckBoxNRTrans
        '
        Me.CheckBoxNRTrans.AutoSize = True
        Me.CheckBoxNRTrans.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxNRTrans.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxNRTrans.Location = New System.Drawing.Point(189, 41)
        Me.CheckBoxNRTrans.Name = "CheckBoxNRTrans"
        Me.CheckBoxNRTrans.Size = New System.Drawing.Size(115, 20)
        Me.CheckBoxNRTrans.TabIndex = 115
        Me.CheckBoxNRTrans.Text = "Tranferencia"
        Me.CheckBoxNRTrans.UseVisualStyleBackColor = True
        '
        'CheckBoxNRTarj
        '
        Me.CheckBoxNRTarj.AutoSize = True
        Me.CheckBoxNRTarj.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxNRTarj.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxNRTarj.Location = New System.Drawing.Point(101, 41)
        Me.CheckBoxNRTarj.Name = "CheckBoxNRTarj"
        Me.CheckBoxNRTarj.Size = New System.Drawing.Size(77, 20)
        Me.CheckBoxNRTarj.TabIndex = 114
        Me.CheckBoxNRTarj.Text = "Tarjeta"
        Me.CheckBoxNRTarj.UseVisualStyleBackColor = True
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.Color.Black
        Me.Label36.Location = New System.Drawing.Point(3, 0)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(158, 15)
        Me.Label36.TabIndex = 25
        Me.Label36.Text = "Forma de pago prevista"
        '
        'CheckBoxNREfect
        '
        Me.CheckBoxNREfect.AutoSize = True
        Me.CheckBoxNREfect.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxNREfect.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxNREfect.Location = New System.Drawing.Point(12, 41)
        Me.CheckBoxNREfect.Name = "CheckBoxNREfect"
        Me.CheckBoxNREfect.Size = New System.Drawing.Size(83, 20)
        Me.CheckBoxNREfect.TabIndex = 113
        Me.CheckBoxNREfect.Text = "Efectivo"
        Me.CheckBoxNREfect.UseVisualStyleBackColor = True
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.Black
        Me.Label30.Location = New System.Drawing.Point(183, 745)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(53, 16)
        Me.Label30.TabIndex = 55
        Me.Label30.Text = "Precio"
        Me.Label30.Visible = False
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.Black
        Me.Label35.Location = New System.Drawing.Point(226, 552)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(101, 15)
        Me.Label35.TabIndex = 112
        Me.Label35.Text = "Observaciones"
        '
        'TextBoxprecionr2
        '
        Me.TextBoxprecionr2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.TextBoxprecionr2.Location = New System.Drawing.Point(238, 742)
        Me.TextBoxprecionr2.Name = "TextBoxprecionr2"
        Me.TextBoxprecionr2.Size = New System.Drawing.Size(50, 22)
        Me.TextBoxprecionr2.TabIndex = 54
        Me.TextBoxprecionr2.Text = "0"
        Me.TextBoxprecionr2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TextBoxprecionr2.Visible = False
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.Black
        Me.Label29.Location = New System.Drawing.Point(451, 678)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(38, 16)
        Me.Label29.TabIndex = 111
        Me.Label29.Text = "CVC"
        '
        'TextBoxCVC
        '
        Me.TextBoxCVC.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.TextBoxCVC.Location = New System.Drawing.Point(447, 697)
        Me.TextBoxCVC.MaxLength = 3
        Me.TextBoxCVC.Name = "TextBoxCVC"
        Me.TextBoxCVC.Size = New System.Drawing.Size(43, 22)
        Me.TextBoxCVC.TabIndex = 17
        Me.TextBoxCVC.Text = "0"
        Me.TextBoxCVC.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.Black
        Me.Label28.Location = New System.Drawing.Point(629, 412)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(473, 13)
        Me.Label28.TabIndex = 109
        Me.Label28.Text = "Ckin (X = Hab con Check-in, A = Hab asignada sin Check-in, P = pendiente de asigna" & _
    "r habitación) "
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(92, 256)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(54, 22)
        Me.Button1.TabIndex = 108
        Me.Button1.Text = "Limpiar"
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Visible = False
        '
        'CheckBoxvistres
        '
        Me.CheckBoxvistres.AutoSize = True
        Me.CheckBoxvistres.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxvistres.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxvistres.Location = New System.Drawing.Point(1246, 404)
        Me.CheckBoxvistres.Name = "CheckBoxvistres"
        Me.CheckBoxvistres.Size = New System.Drawing.Size(130, 20)
        Me.CheckBoxvistres.TabIndex = 107
        Me.CheckBoxvistres.Text = "Vista resumido"
        Me.CheckBoxvistres.UseVisualStyleBackColor = True
        '
        'CheckBoxvistdet
        '
        Me.CheckBoxvistdet.AutoSize = True
        Me.CheckBoxvistdet.Checked = True
        Me.CheckBoxvistdet.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxvistdet.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxvistdet.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxvistdet.Location = New System.Drawing.Point(1126, 404)
        Me.CheckBoxvistdet.Name = "CheckBoxvistdet"
        Me.CheckBoxvistdet.Size = New System.Drawing.Size(114, 20)
        Me.CheckBoxvistdet.TabIndex = 106
        Me.CheckBoxvistdet.Text = "Vista detalle"
        Me.CheckBoxvistdet.UseVisualStyleBackColor = True
        '
        'PictureBoxtno
        '
        Me.PictureBoxtno.BackgroundImage = My.Resources.Resources.cancelar
        Me.PictureBoxtno.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBoxtno.Location = New System.Drawing.Point(497, 700)
        Me.PictureBoxtno.Name = "PictureBoxtno"
        Me.PictureBoxtno.Size = New System.Drawing.Size(27, 22)
        Me.PictureBoxtno.TabIndex = 105
        Me.PictureBoxtno.TabStop = False
        Me.PictureBoxtno.Visible = False
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(530, 699)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(93, 23)
        Me.Button2.TabIndex = 104
        Me.Button2.Text = "Verificar tarjeta"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.DataGridViewreservas2)
        Me.Panel5.Controls.Add(Me.DataGridViewreservas)
        Me.Panel5.Location = New System.Drawing.Point(629, 428)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(883, 336)
        Me.Panel5.TabIndex = 103
        '
        'DataGridViewreservas2
        '
        Me.DataGridViewreservas2.AllowUserToAddRows = False
        Me.DataGridViewreservas2.AllowUserToDeleteRows = False
        Me.DataGridViewreservas2.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DataGridViewreservas2.BackgroundColor = System.Drawing.Color.Silver
        Me.DataGridViewreservas2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DataGridViewreservas2.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.DataGridViewreservas2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViewreservas2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridViewreservas2.EnableHeadersVisualStyles = False
        Me.DataGridViewreservas2.Location = New System.Drawing.Point(0, 0)
        Me.DataGridViewreservas2.Name = "DataGridViewreservas2"
        DataGridViewCellStyle29.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle29.BackColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle29.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle29.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle29.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle29.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewreservas2.RowHeadersDefaultCellStyle = DataGridViewCellStyle29
        Me.DataGridViewreservas2.RowHeadersWidth = 25
        Me.DataGridViewreservas2.Size = New System.Drawing.Size(883, 336)
        Me.DataGridViewreservas2.TabIndex = 2
        '
        'DataGridViewreservas
        '
        Me.DataGridViewreservas.AllowUserToAddRows = False
        Me.DataGridViewreservas.AllowUserToDeleteRows = False
        Me.DataGridViewreservas.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DataGridViewreservas.BackgroundColor = System.Drawing.Color.Silver
        Me.DataGridViewreservas.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DataGridViewreservas.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.DataGridViewreservas.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViewreservas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridViewreservas.EnableHeadersVisualStyles = False
        Me.DataGridViewreservas.Location = New System.Drawing.Point(0, 0)
        Me.DataGridViewreservas.Name = "DataGridViewreservas"
        DataGridViewCellStyle30.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle30.BackColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle30.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle30.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle30.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle30.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewreservas.RowHeadersDefaultCellStyle = DataGridViewCellStyle30
        Me.DataGridViewreservas.RowHeadersWidth = 25
        Me.DataGridViewreservas.Size = New System.Drawing.Size(883, 336)
        Me.DataGridViewreservas.TabIndex = 1
        '
        'PictureBoxtok
        '
        Me.PictureBoxtok.BackgroundImage = My.Resources.Resources.OK
        Me.PictureBoxtok.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBoxtok.Location = New System.Drawing.Point(497, 700)
        Me.PictureBoxtok.Name = "PictureBoxtok"
        Me.PictureBoxtok.Size = New System.Drawing.Size(27, 22)
        Me.PictureBoxtok.TabIndex = 102
        Me.PictureBoxtok.TabStop = False
        Me.PictureBoxtok.Visible = False
        '
        'PictureBoxGuardaRes
        '
        Me.PictureBoxGuardaRes.BackgroundImage = My.Resources.Resources.blarhoreservarguardar
        Me.PictureBoxGuardaRes.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBoxGuardaRes.Location = New System.Drawing.Point(17, 725)
        Me.PictureBoxGuardaRes.Name = "PictureBoxGuardaRes"
        Me.PictureBoxGuardaRes.Size = New System.Drawing.Size(159, 36)
        Me.PictureBoxGuardaRes.TabIndex = 44
        Me.PictureBoxGuardaRes.TabStop = False
        '
        'MaskedTextBox2
        '
        Me.MaskedTextBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.MaskedTextBox2.Location = New System.Drawing.Point(229, 697)
        Me.MaskedTextBox2.Mask = "9999 9999 9999 9999"
        Me.MaskedTextBox2.Name = "MaskedTextBox2"
        Me.MaskedTextBox2.Size = New System.Drawing.Size(149, 22)
        Me.MaskedTextBox2.TabIndex = 15
        Me.MaskedTextBox2.ValidatingType = GetType(Integer)
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(392, 725)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(52, 16)
        Me.Label14.TabIndex = 100
        Me.Label14.Text = "MMYY"
        '
        'MaskedTextBox1
        '
        Me.MaskedTextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.MaskedTextBox1.Location = New System.Drawing.Point(384, 697)
        Me.MaskedTextBox1.Mask = "00/00"
        Me.MaskedTextBox1.Name = "MaskedTextBox1"
        Me.MaskedTextBox1.Size = New System.Drawing.Size(57, 22)
        Me.MaskedTextBox1.TabIndex = 16
        Me.MaskedTextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.MaskedTextBox1.ValidatingType = GetType(Date)
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(392, 678)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(36, 16)
        Me.Label13.TabIndex = 98
        Me.Label13.Text = "Cad"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(226, 678)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(58, 16)
        Me.Label8.TabIndex = 94
        Me.Label8.Text = "Tarjeta"
        '
        'ListBoxbn
        '
        Me.ListBoxbn.FormattingEnabled = True
        Me.ListBoxbn.Location = New System.Drawing.Point(153, 259)
        Me.ListBoxbn.Name = "ListBoxbn"
        Me.ListBoxbn.Size = New System.Drawing.Size(426, 56)
        Me.ListBoxbn.TabIndex = 92
        Me.ListBoxbn.Visible = False
        '
        'TextBoxbn
        '
        Me.TextBoxbn.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.TextBoxbn.Location = New System.Drawing.Point(154, 235)
        Me.TextBoxbn.Name = "TextBoxbn"
        Me.TextBoxbn.Size = New System.Drawing.Size(426, 22)
        Me.TextBoxbn.TabIndex = 90
        Me.TextBoxbn.Visible = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(16, 235)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(134, 16)
        Me.Label7.TabIndex = 91
        Me.Label7.Text = "Busqueda nombre"
        Me.Label7.Visible = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(302, 367)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(96, 16)
        Me.Label6.TabIndex = 89
        Me.Label6.Text = "Procedencia"
        '
        'ComboBoxnrproced
        '
        Me.ComboBoxnrproced.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.ComboBoxnrproced.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxnrproced.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxnrproced.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.ComboBoxnrproced.FormattingEnabled = True
        Me.ComboBoxnrproced.Location = New System.Drawing.Point(305, 387)
        Me.ComboBoxnrproced.Name = "ComboBoxnrproced"
        Me.ComboBoxnrproced.Size = New System.Drawing.Size(135, 24)
        Me.ComboBoxnrproced.TabIndex = 9
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(7, 7)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(349, 16)
        Me.Label1.TabIndex = 87
        Me.Label1.Text = "Datos necesarios antes de reservar habitaciones"
        '
        'Panel17
        '
        Me.Panel17.BackColor = System.Drawing.Color.Silver
        Me.Panel17.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel17.Controls.Add(Me.Label38)
        Me.Panel17.Controls.Add(Me.TextBoxnummenores)
        Me.Panel17.Controls.Add(Me.Panel10)
        Me.Panel17.Controls.Add(Me.PictureBoxNRBOTHABITA)
        Me.Panel17.Controls.Add(Me.Label15)
        Me.Panel17.Controls.Add(Me.TextBoxNRPAX)
        Me.Panel17.Controls.Add(Me.DateTimePickerNRININR)
        Me.Panel17.Controls.Add(Me.Label18)
        Me.Panel17.Controls.Add(Me.DateTimePickerNRFINNR)
        Me.Panel17.Controls.Add(Me.Label19)
        Me.Panel17.Location = New System.Drawing.Point(6, 28)
        Me.Panel17.Name = "Panel17"
        Me.Panel17.Size = New System.Drawing.Size(584, 118)
        Me.Panel17.TabIndex = 86
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.ForeColor = System.Drawing.Color.Black
        Me.Label38.Location = New System.Drawing.Point(101, 46)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(101, 16)
        Me.Label38.TabIndex = 295
        Me.Label38.Text = "+ Nº menores"
        '
        'TextBoxnummenores
        '
        Me.TextBoxnummenores.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.TextBoxnummenores.Location = New System.Drawing.Point(208, 43)
        Me.TextBoxnummenores.Name = "TextBoxnummenores"
        Me.TextBoxnummenores.Size = New System.Drawing.Size(40, 22)
        Me.TextBoxnummenores.TabIndex = 294
        Me.TextBoxnummenores.Text = "0"
        Me.TextBoxnummenores.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Panel10
        '
        Me.Panel10.Controls.Add(Me.Label31)
        Me.Panel10.Controls.Add(Me.TextBoxquieninv2)
        Me.Panel10.Controls.Add(Me.ComboBoxcddondeinv2)
        Me.Panel10.Controls.Add(Me.CheckBoxcdinvitacion2)
        Me.Panel10.Location = New System.Drawing.Point(321, 45)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(244, 68)
        Me.Panel10.TabIndex = 293
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.Black
        Me.Label31.Location = New System.Drawing.Point(8, 25)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(71, 15)
        Me.Label31.TabIndex = 293
        Me.Label31.Text = "Quien invita"
        '
        'TextBoxquieninv2
        '
        Me.TextBoxquieninv2.Location = New System.Drawing.Point(11, 42)
        Me.TextBoxquieninv2.Name = "TextBoxquieninv2"
        Me.TextBoxquieninv2.Size = New System.Drawing.Size(222, 20)
        Me.TextBoxquieninv2.TabIndex = 295
        '
        'ComboBoxcddondeinv2
        '
        Me.ComboBoxcddondeinv2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxcddondeinv2.FormattingEnabled = True
        Me.ComboBoxcddondeinv2.Items.AddRange(New Object() {"Abadía", "Hospedería"})
        Me.ComboBoxcddondeinv2.Location = New System.Drawing.Point(111, 2)
        Me.ComboBoxcddondeinv2.Name = "ComboBoxcddondeinv2"
        Me.ComboBoxcddondeinv2.Size = New System.Drawing.Size(122, 21)
        Me.ComboBoxcddondeinv2.TabIndex = 294
        '
        'CheckBoxcdinvitacion2
        '
        Me.CheckBoxcdinvitacion2.AutoSize = True
        Me.CheckBoxcdinvitacion2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxcdinvitacion2.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxcdinvitacion2.Location = New System.Drawing.Point(12, 3)
        Me.CheckBoxcdinvitacion2.Name = "CheckBoxcdinvitacion2"
        Me.CheckBoxcdinvitacion2.Size = New System.Drawing.Size(93, 20)
        Me.CheckBoxcdinvitacion2.TabIndex = 293
        Me.CheckBoxcdinvitacion2.Text = "Invitación"
        Me.CheckBoxcdinvitacion2.UseVisualStyleBackColor = True
        '
        'PictureBoxNRBOTHABITA
        '
        Me.PictureBoxNRBOTHABITA.BackgroundImage = My.Resources.Resources.blarhoreservarsalon
        Me.PictureBoxNRBOTHABITA.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBoxNRBOTHABITA.Location = New System.Drawing.Point(8, 73)
        Me.PictureBoxNRBOTHABITA.Name = "PictureBoxNRBOTHABITA"
        Me.PictureBoxNRBOTHABITA.Size = New System.Drawing.Size(203, 34)
        Me.PictureBoxNRBOTHABITA.TabIndex = 35
        Me.PictureBoxNRBOTHABITA.TabStop = False
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(5, 45)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(47, 16)
        Me.Label15.TabIndex = 34
        Me.Label15.Text = "PAX *"
        '
        'TextBoxNRPAX
        '
        Me.TextBoxNRPAX.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.TextBoxNRPAX.Location = New System.Drawing.Point(55, 42)
        Me.TextBoxNRPAX.Name = "TextBoxNRPAX"
        Me.TextBoxNRPAX.Size = New System.Drawing.Size(40, 22)
        Me.TextBoxNRPAX.TabIndex = 2
        Me.TextBoxNRPAX.Text = "1"
        Me.TextBoxNRPAX.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'DateTimePickerNRININR
        '
        Me.DateTimePickerNRININR.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateTimePickerNRININR.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePickerNRININR.Location = New System.Drawing.Point(125, 13)
        Me.DateTimePickerNRININR.Name = "DateTimePickerNRININR"
        Me.DateTimePickerNRININR.Size = New System.Drawing.Size(107, 21)
        Me.DateTimePickerNRININR.TabIndex = 0
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.Location = New System.Drawing.Point(7, 13)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(114, 16)
        Me.Label18.TabIndex = 39
        Me.Label18.Text = "Fecha entrada*"
        '
        'DateTimePickerNRFINNR
        '
        Me.DateTimePickerNRFINNR.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateTimePickerNRFINNR.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePickerNRFINNR.Location = New System.Drawing.Point(348, 13)
        Me.DateTimePickerNRFINNR.Name = "DateTimePickerNRFINNR"
        Me.DateTimePickerNRFINNR.Size = New System.Drawing.Size(98, 21)
        Me.DateTimePickerNRFINNR.TabIndex = 1
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Black
        Me.Label19.Location = New System.Drawing.Point(239, 13)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(104, 16)
        Me.Label19.TabIndex = 41
        Me.Label19.Text = "Fecha salida*"
        '
        'Panel48
        '
        Me.Panel48.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel48.Controls.Add(Me.CheckBoxMPAlmuerzo)
        Me.Panel48.Controls.Add(Me.CheckBoxnrPCCe)
        Me.Panel48.Controls.Add(Me.CheckBoxnrPCco)
        Me.Panel48.Controls.Add(Me.CheckBoxnrsolo)
        Me.Panel48.Controls.Add(Me.CheckBoxnrdey)
        Me.Panel48.Controls.Add(Me.CheckBoxnrMPce)
        Me.Panel48.Location = New System.Drawing.Point(6, 152)
        Me.Panel48.Name = "Panel48"
        Me.Panel48.Size = New System.Drawing.Size(584, 80)
        Me.Panel48.TabIndex = 56
        '
        'CheckBoxMPAlmuerzo
        '
        Me.CheckBoxMPAlmuerzo.AutoSize = True
        Me.CheckBoxMPAlmuerzo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxMPAlmuerzo.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxMPAlmuerzo.Location = New System.Drawing.Point(264, 3)
        Me.CheckBoxMPAlmuerzo.Name = "CheckBoxMPAlmuerzo"
        Me.CheckBoxMPAlmuerzo.Size = New System.Drawing.Size(233, 20)
        Me.CheckBoxMPAlmuerzo.TabIndex = 28
        Me.CheckBoxMPAlmuerzo.Text = "Media pensión (MP Almuerzo)"
        Me.CheckBoxMPAlmuerzo.UseVisualStyleBackColor = True
        '
        'CheckBoxnrPCCe
        '
        Me.CheckBoxnrPCCe.AutoSize = True
        Me.CheckBoxnrPCCe.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxnrPCCe.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxnrPCCe.Location = New System.Drawing.Point(264, 49)
        Me.CheckBoxnrPCCe.Name = "CheckBoxnrPCCe"
        Me.CheckBoxnrPCCe.Size = New System.Drawing.Size(276, 20)
        Me.CheckBoxnrPCCe.TabIndex = 27
        Me.CheckBoxnrPCCe.Text = "Pensión completa (Entran con cena)"
        Me.CheckBoxnrPCCe.UseVisualStyleBackColor = True
        '
        'CheckBoxnrPCco
        '
        Me.CheckBoxnrPCco.AutoSize = True
        Me.CheckBoxnrPCco.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxnrPCco.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxnrPCco.Location = New System.Drawing.Point(264, 26)
        Me.CheckBoxnrPCco.Name = "CheckBoxnrPCco"
        Me.CheckBoxnrPCco.Size = New System.Drawing.Size(305, 20)
        Me.CheckBoxnrPCco.TabIndex = 26
        Me.CheckBoxnrPCco.Text = "Pensión completa (Entran con almuerzo)"
        Me.CheckBoxnrPCco.UseVisualStyleBackColor = True
        '
        'CheckBoxnrsolo
        '
        Me.CheckBoxnrsolo.AutoSize = True
        Me.CheckBoxnrsolo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxnrsolo.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxnrsolo.Location = New System.Drawing.Point(9, 3)
        Me.CheckBoxnrsolo.Name = "CheckBoxnrsolo"
        Me.CheckBoxnrsolo.Size = New System.Drawing.Size(178, 20)
        Me.CheckBoxnrsolo.TabIndex = 26
        Me.CheckBoxnrsolo.Text = "Solo alojamiento (SA)"
        Me.CheckBoxnrsolo.UseVisualStyleBackColor = True
        '
        'CheckBoxnrdey
        '
        Me.CheckBoxnrdey.AutoSize = True
        Me.CheckBoxnrdey.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxnrdey.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxnrdey.Location = New System.Drawing.Point(9, 26)
        Me.CheckBoxnrdey.Name = "CheckBoxnrdey"
        Me.CheckBoxnrdey.Size = New System.Drawing.Size(228, 20)
        Me.CheckBoxnrdey.TabIndex = 25
        Me.CheckBoxnrdey.Text = "Alojamiento y desayuno (AD)"
        Me.CheckBoxnrdey.UseVisualStyleBackColor = True
        '
        'CheckBoxnrMPce
        '
        Me.CheckBoxnrMPce.AutoSize = True
        Me.CheckBoxnrMPce.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxnrMPce.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxnrMPce.Location = New System.Drawing.Point(9, 49)
        Me.CheckBoxnrMPce.Name = "CheckBoxnrMPce"
        Me.CheckBoxnrMPce.Size = New System.Drawing.Size(205, 20)
        Me.CheckBoxnrMPce.TabIndex = 24
        Me.CheckBoxnrMPce.Text = "Media pensión (MP Cena)"
        Me.CheckBoxnrMPce.UseVisualStyleBackColor = True
        '
        'Panel13
        '
        Me.Panel13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel13.Controls.Add(Me.Label34)
        Me.Panel13.Controls.Add(Me.TextBoxobmant)
        Me.Panel13.Controls.Add(Me.Label33)
        Me.Panel13.Controls.Add(Me.TextBoxobpisos)
        Me.Panel13.Controls.Add(Me.Label32)
        Me.Panel13.Controls.Add(Me.TextBoxobcocina)
        Me.Panel13.Controls.Add(Me.Label20)
        Me.Panel13.Controls.Add(Me.TextBoxobrest)
        Me.Panel13.Location = New System.Drawing.Point(229, 570)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(379, 105)
        Me.Panel13.TabIndex = 57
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
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Black
        Me.Label20.Location = New System.Drawing.Point(5, 6)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(85, 15)
        Me.Label20.TabIndex = 18
        Me.Label20.Text = "Restaurante"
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
        'TextBoxnrobserv
        '
        Me.TextBoxnrobserv.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.TextBoxnrobserv.Location = New System.Drawing.Point(16, 436)
        Me.TextBoxnrobserv.Multiline = True
        Me.TextBoxnrobserv.Name = "TextBoxnrobserv"
        Me.TextBoxnrobserv.Size = New System.Drawing.Size(563, 30)
        Me.TextBoxnrobserv.TabIndex = 10
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(15, 415)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(209, 16)
        Me.Label2.TabIndex = 59
        Me.Label2.Text = "Observaciones de la reserva"
        '
        'CheckBoxSinFac
        '
        Me.CheckBoxSinFac.AutoSize = True
        Me.CheckBoxSinFac.Enabled = False
        Me.CheckBoxSinFac.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxSinFac.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxSinFac.Location = New System.Drawing.Point(365, 550)
        Me.CheckBoxSinFac.Name = "CheckBoxSinFac"
        Me.CheckBoxSinFac.Size = New System.Drawing.Size(100, 20)
        Me.CheckBoxSinFac.TabIndex = 85
        Me.CheckBoxSinFac.Text = "Sin factura"
        Me.CheckBoxSinFac.UseVisualStyleBackColor = True
        Me.CheckBoxSinFac.Visible = False
        '
        'CheckBoxSinDNI
        '
        Me.CheckBoxSinDNI.AutoSize = True
        Me.CheckBoxSinDNI.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxSinDNI.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxSinDNI.Location = New System.Drawing.Point(364, 529)
        Me.CheckBoxSinDNI.Name = "CheckBoxSinDNI"
        Me.CheckBoxSinDNI.Size = New System.Drawing.Size(258, 20)
        Me.CheckBoxSinDNI.TabIndex = 72
        Me.CheckBoxSinDNI.Text = "Viene de agencia externa sin DNI"
        Me.CheckBoxSinDNI.UseVisualStyleBackColor = True
        Me.CheckBoxSinDNI.Visible = False
        '
        'Buttonnrbustelef
        '
        Me.Buttonnrbustelef.BackgroundImage = My.Resources.Resources.lupaag2
        Me.Buttonnrbustelef.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Buttonnrbustelef.Location = New System.Drawing.Point(521, 387)
        Me.Buttonnrbustelef.Name = "Buttonnrbustelef"
        Me.Buttonnrbustelef.Size = New System.Drawing.Size(27, 25)
        Me.Buttonnrbustelef.TabIndex = 71
        Me.Buttonnrbustelef.UseVisualStyleBackColor = True
        Me.Buttonnrbustelef.Visible = False
        '
        'ButtonNRBUSNOM
        '
        Me.ButtonNRBUSNOM.BackgroundImage = My.Resources.Resources.lupaag2
        Me.ButtonNRBUSNOM.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ButtonNRBUSNOM.Location = New System.Drawing.Point(488, 387)
        Me.ButtonNRBUSNOM.Name = "ButtonNRBUSNOM"
        Me.ButtonNRBUSNOM.Size = New System.Drawing.Size(27, 25)
        Me.ButtonNRBUSNOM.TabIndex = 70
        Me.ButtonNRBUSNOM.UseVisualStyleBackColor = True
        Me.ButtonNRBUSNOM.Visible = False
        '
        'ListBoxnrgrupo
        '
        Me.ListBoxnrgrupo.FormattingEnabled = True
        Me.ListBoxnrgrupo.Location = New System.Drawing.Point(16, 627)
        Me.ListBoxnrgrupo.Name = "ListBoxnrgrupo"
        Me.ListBoxnrgrupo.Size = New System.Drawing.Size(203, 95)
        Me.ListBoxnrgrupo.TabIndex = 67
        Me.ListBoxnrgrupo.Visible = False
        '
        'TextBoxnrgrupobus
        '
        Me.TextBoxnrgrupobus.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.TextBoxnrgrupobus.Location = New System.Drawing.Point(16, 600)
        Me.TextBoxnrgrupobus.Name = "TextBoxnrgrupobus"
        Me.TextBoxnrgrupobus.Size = New System.Drawing.Size(203, 22)
        Me.TextBoxnrgrupobus.TabIndex = 19
        Me.TextBoxnrgrupobus.Visible = False
        '
        'Labelnrgx
        '
        Me.Labelnrgx.AutoSize = True
        Me.Labelnrgx.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Labelnrgx.ForeColor = System.Drawing.Color.Black
        Me.Labelnrgx.Location = New System.Drawing.Point(15, 582)
        Me.Labelnrgx.Name = "Labelnrgx"
        Me.Labelnrgx.Size = New System.Drawing.Size(50, 16)
        Me.Labelnrgx.TabIndex = 66
        Me.Labelnrgx.Text = "Grupo"
        Me.Labelnrgx.Visible = False
        '
        'CheckBoxnrEsGrupo
        '
        Me.CheckBoxnrEsGrupo.AutoSize = True
        Me.CheckBoxnrEsGrupo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxnrEsGrupo.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxnrEsGrupo.Location = New System.Drawing.Point(16, 557)
        Me.CheckBoxnrEsGrupo.Name = "CheckBoxnrEsGrupo"
        Me.CheckBoxnrEsGrupo.Size = New System.Drawing.Size(109, 20)
        Me.CheckBoxnrEsGrupo.TabIndex = 18
        Me.CheckBoxnrEsGrupo.Text = "Es un grupo"
        Me.CheckBoxnrEsGrupo.UseVisualStyleBackColor = True
        '
        'CheckBoxnrprecerr
        '
        Me.CheckBoxnrprecerr.AutoSize = True
        Me.CheckBoxnrprecerr.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxnrprecerr.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxnrprecerr.Location = New System.Drawing.Point(310, 751)
        Me.CheckBoxnrprecerr.Name = "CheckBoxnrprecerr"
        Me.CheckBoxnrprecerr.Size = New System.Drawing.Size(130, 20)
        Me.CheckBoxnrprecerr.TabIndex = 17
        Me.CheckBoxnrprecerr.Text = "Precio cerrado"
        Me.CheckBoxnrprecerr.UseVisualStyleBackColor = True
        Me.CheckBoxnrprecerr.Visible = False
        '
        'Labelnrprecerr
        '
        Me.Labelnrprecerr.AutoSize = True
        Me.Labelnrprecerr.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Labelnrprecerr.ForeColor = System.Drawing.Color.Black
        Me.Labelnrprecerr.Location = New System.Drawing.Point(446, 742)
        Me.Labelnrprecerr.Name = "Labelnrprecerr"
        Me.Labelnrprecerr.Size = New System.Drawing.Size(111, 16)
        Me.Labelnrprecerr.TabIndex = 49
        Me.Labelnrprecerr.Text = "Precio cerrado"
        Me.Labelnrprecerr.Visible = False
        '
        'TextBoxnrprecerr
        '
        Me.TextBoxnrprecerr.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.TextBoxnrprecerr.Location = New System.Drawing.Point(555, 739)
        Me.TextBoxnrprecerr.Name = "TextBoxnrprecerr"
        Me.TextBoxnrprecerr.Size = New System.Drawing.Size(67, 22)
        Me.TextBoxnrprecerr.TabIndex = 48
        Me.TextBoxnrprecerr.Text = "0"
        Me.TextBoxnrprecerr.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TextBoxnrprecerr.Visible = False
        '
        'Panel9
        '
        Me.Panel9.Controls.Add(Me.DataGridViewnrdisp2)
        Me.Panel9.Controls.Add(Me.DataGridViewNRdisp)
        Me.Panel9.Controls.Add(Me.Panel6)
        Me.Panel9.Location = New System.Drawing.Point(629, 0)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(883, 404)
        Me.Panel9.TabIndex = 46
        '
        'DataGridViewnrdisp2
        '
        Me.DataGridViewnrdisp2.AllowUserToAddRows = False
        Me.DataGridViewnrdisp2.AllowUserToDeleteRows = False
        Me.DataGridViewnrdisp2.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DataGridViewnrdisp2.BackgroundColor = System.Drawing.Color.Silver
        Me.DataGridViewnrdisp2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DataGridViewnrdisp2.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.DataGridViewnrdisp2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViewnrdisp2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridViewnrdisp2.EnableHeadersVisualStyles = False
        Me.DataGridViewnrdisp2.Location = New System.Drawing.Point(0, 97)
        Me.DataGridViewnrdisp2.Name = "DataGridViewnrdisp2"
        Me.DataGridViewnrdisp2.ReadOnly = True
        DataGridViewCellStyle31.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle31.BackColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle31.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle31.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle31.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle31.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewnrdisp2.RowHeadersDefaultCellStyle = DataGridViewCellStyle31
        Me.DataGridViewnrdisp2.RowHeadersWidth = 25
        Me.DataGridViewnrdisp2.Size = New System.Drawing.Size(883, 307)
        Me.DataGridViewnrdisp2.TabIndex = 4
        Me.DataGridViewnrdisp2.Visible = False
        '
        'DataGridViewNRdisp
        '
        Me.DataGridViewNRdisp.AllowUserToAddRows = False
        Me.DataGridViewNRdisp.AllowUserToDeleteRows = False
        Me.DataGridViewNRdisp.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DataGridViewNRdisp.BackgroundColor = System.Drawing.Color.Silver
        Me.DataGridViewNRdisp.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DataGridViewNRdisp.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.DataGridViewNRdisp.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViewNRdisp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridViewNRdisp.EnableHeadersVisualStyles = False
        Me.DataGridViewNRdisp.Location = New System.Drawing.Point(0, 97)
        Me.DataGridViewNRdisp.Name = "DataGridViewNRdisp"
        DataGridViewCellStyle32.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle32.BackColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle32.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle32.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle32.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle32.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewNRdisp.RowHeadersDefaultCellStyle = DataGridViewCellStyle32
        Me.DataGridViewNRdisp.RowHeadersWidth = 25
        Me.DataGridViewNRdisp.Size = New System.Drawing.Size(883, 307)
        Me.DataGridViewNRdisp.TabIndex = 3
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.PictureBox2)
        Me.Panel6.Controls.Add(Me.CheckBoxinvitacion)
        Me.Panel6.Controls.Add(Me.ComboBoxUSORED)
        Me.Panel6.Controls.Add(Me.ComboBoxsup)
        Me.Panel6.Controls.Add(Me.ComboBoxcuna)
        Me.Panel6.Controls.Add(Me.CheckBoxcuna)
        Me.Panel6.Controls.Add(Me.TextBoxcantcruz)
        Me.Panel6.Controls.Add(Me.Label10)
        Me.Panel6.Controls.Add(Me.TextBox1)
        Me.Panel6.Controls.Add(Me.CheckBoxVdip)
        Me.Panel6.Controls.Add(Me.PictureBox5)
        Me.Panel6.Controls.Add(Me.CheckBoxVprecios)
        Me.Panel6.Controls.Add(Me.CheckBoxresreforma)
        Me.Panel6.Controls.Add(Me.CheckBox4)
        Me.Panel6.Controls.Add(Me.CheckBoxusored)
        Me.Panel6.Controls.Add(Me.CheckBoxwcext)
        Me.Panel6.Controls.Add(Me.CheckBoxbañcomp)
        Me.Panel6.Controls.Add(Me.CheckBoxconsup)
        Me.Panel6.Controls.Add(Me.CheckBoxsilla)
        Me.Panel6.Controls.Add(Me.CheckBoxviscrz)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel6.Location = New System.Drawing.Point(0, 0)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(883, 97)
        Me.Panel6.TabIndex = 2
        '
        'PictureBox2
        '
        Me.PictureBox2.BackgroundImage = My.Resources.Resources.BTNLARGOdt
        Me.PictureBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox2.Location = New System.Drawing.Point(617, 3)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(201, 34)
        Me.PictureBox2.TabIndex = 107
        Me.PictureBox2.TabStop = False
        '
        'CheckBoxinvitacion
        '
        Me.CheckBoxinvitacion.AutoSize = True
        Me.CheckBoxinvitacion.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxinvitacion.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxinvitacion.Location = New System.Drawing.Point(424, 30)
        Me.CheckBoxinvitacion.Name = "CheckBoxinvitacion"
        Me.CheckBoxinvitacion.Size = New System.Drawing.Size(93, 20)
        Me.CheckBoxinvitacion.TabIndex = 106
        Me.CheckBoxinvitacion.Text = "Invitación"
        Me.CheckBoxinvitacion.UseVisualStyleBackColor = True
        Me.CheckBoxinvitacion.Visible = False
        '
        'ComboBoxUSORED
        '
        Me.ComboBoxUSORED.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxUSORED.FormattingEnabled = True
        Me.ComboBoxUSORED.Items.AddRange(New Object() {"1", "2", "3", "4"})
        Me.ComboBoxUSORED.Location = New System.Drawing.Point(133, 30)
        Me.ComboBoxUSORED.Name = "ComboBoxUSORED"
        Me.ComboBoxUSORED.Size = New System.Drawing.Size(36, 21)
        Me.ComboBoxUSORED.TabIndex = 105
        Me.ComboBoxUSORED.Visible = False
        '
        'ComboBoxsup
        '
        Me.ComboBoxsup.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxsup.FormattingEnabled = True
        Me.ComboBoxsup.Items.AddRange(New Object() {"1"})
        Me.ComboBoxsup.Location = New System.Drawing.Point(133, 51)
        Me.ComboBoxsup.Name = "ComboBoxsup"
        Me.ComboBoxsup.Size = New System.Drawing.Size(36, 21)
        Me.ComboBoxsup.TabIndex = 104
        Me.ComboBoxsup.Visible = False
        '
        'ComboBoxcuna
        '
        Me.ComboBoxcuna.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxcuna.FormattingEnabled = True
        Me.ComboBoxcuna.Items.AddRange(New Object() {"1", "2", "3"})
        Me.ComboBoxcuna.Location = New System.Drawing.Point(133, 73)
        Me.ComboBoxcuna.Name = "ComboBoxcuna"
        Me.ComboBoxcuna.Size = New System.Drawing.Size(36, 21)
        Me.ComboBoxcuna.TabIndex = 103
        Me.ComboBoxcuna.Visible = False
        '
        'CheckBoxcuna
        '
        Me.CheckBoxcuna.AutoSize = True
        Me.CheckBoxcuna.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxcuna.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxcuna.Location = New System.Drawing.Point(3, 72)
        Me.CheckBoxcuna.Name = "CheckBoxcuna"
        Me.CheckBoxcuna.Size = New System.Drawing.Size(105, 20)
        Me.CheckBoxcuna.TabIndex = 100
        Me.CheckBoxcuna.Text = "Poner cuna"
        Me.CheckBoxcuna.UseVisualStyleBackColor = True
        '
        'TextBoxcantcruz
        '
        Me.TextBoxcantcruz.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.TextBoxcantcruz.Location = New System.Drawing.Point(195, 4)
        Me.TextBoxcantcruz.Name = "TextBoxcantcruz"
        Me.TextBoxcantcruz.Size = New System.Drawing.Size(38, 22)
        Me.TextBoxcantcruz.TabIndex = 99
        Me.TextBoxcantcruz.Text = "0"
        Me.TextBoxcantcruz.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TextBoxcantcruz.Visible = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(108, 7)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(81, 16)
        Me.Label10.TabIndex = 98
        Me.Label10.Text = "(Sup. cruz)"
        Me.Label10.Visible = False
        '
        'TextBox1
        '
        Me.TextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.TextBox1.Location = New System.Drawing.Point(552, 4)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(38, 22)
        Me.TextBox1.TabIndex = 97
        Me.TextBox1.Text = "0"
        Me.TextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CheckBoxVdip
        '
        Me.CheckBoxVdip.AutoSize = True
        Me.CheckBoxVdip.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxVdip.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxVdip.Location = New System.Drawing.Point(617, 46)
        Me.CheckBoxVdip.Name = "CheckBoxVdip"
        Me.CheckBoxVdip.Size = New System.Drawing.Size(154, 20)
        Me.CheckBoxVdip.TabIndex = 96
        Me.CheckBoxVdip.Text = "Ver disponibilidad"
        Me.CheckBoxVdip.UseVisualStyleBackColor = True
        '
        'PictureBox5
        '
        Me.PictureBox5.BackgroundImage = My.Resources.Resources.blarActualizar
        Me.PictureBox5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox5.Location = New System.Drawing.Point(497, 57)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(93, 34)
        Me.PictureBox5.TabIndex = 35
        Me.PictureBox5.TabStop = False
        '
        'CheckBoxVprecios
        '
        Me.CheckBoxVprecios.AutoSize = True
        Me.CheckBoxVprecios.Checked = True
        Me.CheckBoxVprecios.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxVprecios.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxVprecios.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxVprecios.Location = New System.Drawing.Point(617, 69)
        Me.CheckBoxVprecios.Name = "CheckBoxVprecios"
        Me.CheckBoxVprecios.Size = New System.Drawing.Size(108, 20)
        Me.CheckBoxVprecios.TabIndex = 95
        Me.CheckBoxVprecios.Text = "Ver Precios"
        Me.CheckBoxVprecios.UseVisualStyleBackColor = True
        '
        'CheckBoxresreforma
        '
        Me.CheckBoxresreforma.AutoSize = True
        Me.CheckBoxresreforma.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxresreforma.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxresreforma.Location = New System.Drawing.Point(254, 71)
        Me.CheckBoxresreforma.Name = "CheckBoxresreforma"
        Me.CheckBoxresreforma.Size = New System.Drawing.Size(168, 20)
        Me.CheckBoxresreforma.TabIndex = 89
        Me.CheckBoxresreforma.Text = "Ver solo reformadas"
        Me.CheckBoxresreforma.UseVisualStyleBackColor = True
        '
        'CheckBox4
        '
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox4.ForeColor = System.Drawing.Color.Black
        Me.CheckBox4.Location = New System.Drawing.Point(424, 7)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(128, 20)
        Me.CheckBox4.TabIndex = 93
        Me.CheckBox4.Text = "Late check-out"
        Me.CheckBox4.UseVisualStyleBackColor = True
        '
        'CheckBoxusored
        '
        Me.CheckBoxusored.AutoSize = True
        Me.CheckBoxusored.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxusored.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxusored.Location = New System.Drawing.Point(3, 30)
        Me.CheckBoxusored.Name = "CheckBoxusored"
        Me.CheckBoxusored.Size = New System.Drawing.Size(120, 20)
        Me.CheckBoxusored.TabIndex = 92
        Me.CheckBoxusored.Text = "Uso reducido"
        Me.CheckBoxusored.UseVisualStyleBackColor = True
        '
        'CheckBoxwcext
        '
        Me.CheckBoxwcext.AutoSize = True
        Me.CheckBoxwcext.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxwcext.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxwcext.Location = New System.Drawing.Point(254, 29)
        Me.CheckBoxwcext.Name = "CheckBoxwcext"
        Me.CheckBoxwcext.Size = New System.Drawing.Size(108, 20)
        Me.CheckBoxwcext.TabIndex = 91
        Me.CheckBoxwcext.Text = "WC Exterior"
        Me.CheckBoxwcext.UseVisualStyleBackColor = True
        '
        'CheckBoxbañcomp
        '
        Me.CheckBoxbañcomp.AutoSize = True
        Me.CheckBoxbañcomp.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxbañcomp.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxbañcomp.Location = New System.Drawing.Point(254, 7)
        Me.CheckBoxbañcomp.Name = "CheckBoxbañcomp"
        Me.CheckBoxbañcomp.Size = New System.Drawing.Size(131, 20)
        Me.CheckBoxbañcomp.TabIndex = 90
        Me.CheckBoxbañcomp.Text = "Baño completo"
        Me.CheckBoxbañcomp.UseVisualStyleBackColor = True
        '
        'CheckBoxconsup
        '
        Me.CheckBoxconsup.AutoSize = True
        Me.CheckBoxconsup.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxconsup.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxconsup.Location = New System.Drawing.Point(3, 51)
        Me.CheckBoxconsup.Name = "CheckBoxconsup"
        Me.CheckBoxconsup.Size = New System.Drawing.Size(127, 20)
        Me.CheckBoxconsup.TabIndex = 88
        Me.CheckBoxconsup.Text = "Con supletoria"
        Me.CheckBoxconsup.UseVisualStyleBackColor = True
        '
        'CheckBoxsilla
        '
        Me.CheckBoxsilla.AutoSize = True
        Me.CheckBoxsilla.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxsilla.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxsilla.Location = New System.Drawing.Point(254, 50)
        Me.CheckBoxsilla.Name = "CheckBoxsilla"
        Me.CheckBoxsilla.Size = New System.Drawing.Size(164, 20)
        Me.CheckBoxsilla.TabIndex = 87
        Me.CheckBoxsilla.Text = "Acceso silla ruedas"
        Me.CheckBoxsilla.UseVisualStyleBackColor = True
        '
        'CheckBoxviscrz
        '
        Me.CheckBoxviscrz.AutoSize = True
        Me.CheckBoxviscrz.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxviscrz.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxviscrz.Location = New System.Drawing.Point(3, 7)
        Me.CheckBoxviscrz.Name = "CheckBoxviscrz"
        Me.CheckBoxviscrz.Size = New System.Drawing.Size(102, 20)
        Me.CheckBoxviscrz.TabIndex = 86
        Me.CheckBoxviscrz.Text = "Vistas cruz"
        Me.CheckBoxviscrz.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(124, 319)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(53, 16)
        Me.Label12.TabIndex = 28
        Me.Label12.Text = "Email*"
        '
        'TextBoxNREMAIL
        '
        Me.TextBoxNREMAIL.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.TextBoxNREMAIL.Location = New System.Drawing.Point(124, 338)
        Me.TextBoxNREMAIL.Name = "TextBoxNREMAIL"
        Me.TextBoxNREMAIL.Size = New System.Drawing.Size(455, 22)
        Me.TextBoxNREMAIL.TabIndex = 7
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(14, 319)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(76, 16)
        Me.Label11.TabIndex = 26
        Me.Label11.Text = "Teléfono*"
        '
        'TextBoxNRTELEF
        '
        Me.TextBoxNRTELEF.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.TextBoxNRTELEF.Location = New System.Drawing.Point(17, 338)
        Me.TextBoxNRTELEF.Name = "TextBoxNRTELEF"
        Me.TextBoxNRTELEF.Size = New System.Drawing.Size(101, 22)
        Me.TextBoxNRTELEF.TabIndex = 6
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(348, 272)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(84, 16)
        Me.Label5.TabIndex = 16
        Me.Label5.Text = "2º Apellido"
        '
        'TextBoxNR2APE
        '
        Me.TextBoxNR2APE.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.TextBoxNR2APE.Location = New System.Drawing.Point(343, 293)
        Me.TextBoxNR2APE.Name = "TextBoxNR2APE"
        Me.TextBoxNR2APE.Size = New System.Drawing.Size(235, 22)
        Me.TextBoxNR2APE.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(149, 274)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(90, 16)
        Me.Label4.TabIndex = 14
        Me.Label4.Text = "1º Apellido*"
        '
        'TextBoxNR1APE
        '
        Me.TextBoxNR1APE.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.TextBoxNR1APE.Location = New System.Drawing.Point(152, 293)
        Me.TextBoxNR1APE.Name = "TextBoxNR1APE"
        Me.TextBoxNR1APE.Size = New System.Drawing.Size(185, 22)
        Me.TextBoxNR1APE.TabIndex = 4
        '
        'Labelnremp
        '
        Me.Labelnremp.AutoSize = True
        Me.Labelnremp.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Labelnremp.ForeColor = System.Drawing.Color.Black
        Me.Labelnremp.Location = New System.Drawing.Point(13, 369)
        Me.Labelnremp.Name = "Labelnremp"
        Me.Labelnremp.Size = New System.Drawing.Size(70, 16)
        Me.Labelnremp.TabIndex = 12
        Me.Labelnremp.Text = "Empresa"
        '
        'TextBoxNREMPR
        '
        Me.TextBoxNREMPR.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.TextBoxNREMPR.Location = New System.Drawing.Point(16, 388)
        Me.TextBoxNREMPR.Name = "TextBoxNREMPR"
        Me.TextBoxNREMPR.Size = New System.Drawing.Size(278, 22)
        Me.TextBoxNREMPR.TabIndex = 8
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(13, 274)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(69, 16)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "Nombre*"
        '
        'TextBoxNRNOM
        '
        Me.TextBoxNRNOM.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.TextBoxNRNOM.Location = New System.Drawing.Point(16, 293)
        Me.TextBoxNRNOM.Name = "TextBoxNRNOM"
        Me.TextBoxNRNOM.Size = New System.Drawing.Size(130, 22)
        Me.TextBoxNRNOM.TabIndex = 3
        '
        'ContextMenuañadir
        '
        Me.ContextMenuañadir.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1})
        Me.ContextMenuañadir.Name = "ContextMenuStrip1"
        Me.ContextMenuañadir.Size = New System.Drawing.Size(171, 26)
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(170, 22)
        Me.ToolStripMenuItem1.Text = "Añadir a la reserva"
        '
        'ContextMenueliminar
        '
        Me.ContextMenueliminar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem2})
        Me.ContextMenueliminar.Name = "ContextMenuStrip1"
        Me.ContextMenueliminar.Size = New System.Drawing.Size(186, 26)
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(185, 22)
        Me.ToolStripMenuItem2.Text = "Eliminar de la reserva"
        '
        'ContextMenueliminar2
        '
        Me.ContextMenueliminar2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem3})
        Me.ContextMenueliminar2.Name = "ContextMenueliminar2"
        Me.ContextMenueliminar2.Size = New System.Drawing.Size(186, 26)
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(185, 22)
        Me.ToolStripMenuItem3.Text = "Eliminar de la reserva"
        '
        'ContextMenuAñadir2
        '
        Me.ContextMenuAñadir2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem4})
        Me.ContextMenuAñadir2.Name = "ContextMenuAñadir2"
        Me.ContextMenuAñadir2.Size = New System.Drawing.Size(171, 26)
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(170, 22)
        Me.ToolStripMenuItem4.Text = "Añadir a la reserva"
        '
        'NuevaReserva2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightGray
        Me.ClientSize = New System.Drawing.Size(1532, 858)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "NuevaReserva2"
        Me.Text = "Nueva Reserva"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.Panel14.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel1Banco.ResumeLayout(False)
        Me.Panel1Banco.PerformLayout()
        Me.Panel11.ResumeLayout(False)
        Me.Panel11.PerformLayout()
        CType(Me.PictureBoxtno, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel5.ResumeLayout(False)
        CType(Me.DataGridViewreservas2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridViewreservas, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxtok, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxGuardaRes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel17.ResumeLayout(False)
        Me.Panel17.PerformLayout()
        Me.Panel10.ResumeLayout(False)
        Me.Panel10.PerformLayout()
        CType(Me.PictureBoxNRBOTHABITA, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel48.ResumeLayout(False)
        Me.Panel48.PerformLayout()
        Me.Panel13.ResumeLayout(False)
        Me.Panel13.PerformLayout()
        Me.Panel9.ResumeLayout(False)
        CType(Me.DataGridViewnrdisp2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridViewNRdisp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuañadir.ResumeLayout(False)
        Me.ContextMenueliminar.ResumeLayout(False)
        Me.ContextMenueliminar2.ResumeLayout(False)
        Me.ContextMenuAñadir2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
