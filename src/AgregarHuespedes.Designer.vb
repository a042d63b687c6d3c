Partial Class AgregarHuespedes
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AgregarHuespedes))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel17 = New System.Windows.Forms.Panel()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.Labelahhasta = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Labelahdesde = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.LabelahPAXSinAg = New System.Windows.Forms.Label()
        Me.LabelahPAX = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Labelahidres = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.PictureBoxahsalir = New System.Windows.Forms.PictureBox()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.CheckBoxqhyas = New System.Windows.Forms.CheckBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.PictureBoxahnuevohu = New System.Windows.Forms.PictureBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextBoxahdni1 = New System.Windows.Forms.TextBox()
        Me.TextBoxahnombus = New System.Windows.Forms.TextBox()
        Me.TextBoxahgrupobus = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.DataGridViewghhuesp = New System.Windows.Forms.DataGridView()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.DataGridViewahhabdisp = New System.Windows.Forms.DataGridView()
        Me.Panel15 = New System.Windows.Forms.Panel()
        Me.CheckBoxahvercomp = New System.Windows.Forms.CheckBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Buttonleyenda3 = New System.Windows.Forms.Button()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Buttonleyenda2 = New System.Windows.Forms.Button()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Buttonleyenda1 = New System.Windows.Forms.Button()
        Me.Panel14 = New System.Windows.Forms.Panel()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.PictureBoxahasig = New System.Windows.Forms.PictureBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panelahp1 = New System.Windows.Forms.Panel()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.DataGridViewexcelres = New System.Windows.Forms.DataGridView()
        Me.Labelporog = New System.Windows.Forms.Label()
        Me.ProgressBarexcel = New System.Windows.Forms.ProgressBar()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TextBoxahobserva = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TextBoxahemail = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TextBoxahtelef = New System.Windows.Forms.TextBox()
        Me.LabelProv = New System.Windows.Forms.Label()
        Me.TextBoxahprov = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TextBoxahloc = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TextBoxahcp = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TextBoxahcalle = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TextBoxahape2 = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TextBoxahape1 = New System.Windows.Forms.TextBox()
        Me.Labelahemp = New System.Windows.Forms.Label()
        Me.TextBoxahemp = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TextBoxahdni2 = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TextBoxahnom = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Panelahp2 = New System.Windows.Forms.Panel()
        Me.PictureBoxGUACLI = New System.Windows.Forms.PictureBox()
        Me.ComboBoxahprov = New System.Windows.Forms.ComboBox()
        Me.ComboBoxahmun = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.CheckBoxMenor = New System.Windows.Forms.CheckBox()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.TextBoxIDESP = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.ComboBoxparent = New System.Windows.Forms.ComboBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.MaskedTextBoxahnac = New System.Windows.Forms.MaskedTextBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.LabelPais = New System.Windows.Forms.Label()
        Me.ComboBoxahpais = New System.Windows.Forms.ComboBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.ComboBoxahsexo = New System.Windows.Forms.ComboBox()
        Me.ListBoxahgrupo2 = New System.Windows.Forms.ListBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.ComboBoxahtipodni = New System.Windows.Forms.ComboBox()
        Me.PictureBoxahguarda = New System.Windows.Forms.PictureBox()
        Me.TextBoxahgrupo = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Panel12 = New System.Windows.Forms.Panel()
        Me.DataGridViewahhabconhuesp = New System.Windows.Forms.DataGridView()
        Me.Panel16 = New System.Windows.Forms.Panel()
        Me.PictureBoxbtnelim = New System.Windows.Forms.PictureBox()
        Me.PictureBoxahdesag = New System.Windows.Forms.PictureBox()
        Me.Panel13 = New System.Windows.Forms.Panel()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.FolderBrowserDialogasg = New System.Windows.Forms.FolderBrowserDialog()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.Panel1.SuspendLayout()
        Me.Panel17.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        Me.Panel10.SuspendLayout()
        CType(Me.PictureBoxahsalir, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel7.SuspendLayout()
        CType(Me.PictureBoxahnuevohu, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        CType(Me.DataGridViewghhuesp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel11.SuspendLayout()
        Me.Panel6.SuspendLayout()
        CType(Me.DataGridViewahhabdisp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel15.SuspendLayout()
        Me.Panel8.SuspendLayout()
        CType(Me.PictureBoxahasig, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panelahp1.SuspendLayout()
        CType(Me.DataGridViewexcelres, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panelahp2.SuspendLayout()
        CType(Me.PictureBoxGUACLI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxahguarda, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel12.SuspendLayout()
        CType(Me.DataGridViewahhabconhuesp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel16.SuspendLayout()
        CType(Me.PictureBoxbtnelim, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxahdesag, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel13.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Panel17)
        Me.Panel1.Controls.Add(Me.PictureBox3)
        Me.Panel1.Controls.Add(Me.Labelahhasta)
        Me.Panel1.Controls.Add(Me.Label23)
        Me.Panel1.Controls.Add(Me.Labelahdesde)
        Me.Panel1.Controls.Add(Me.Label25)
        Me.Panel1.Controls.Add(Me.LabelahPAXSinAg)
        Me.Panel1.Controls.Add(Me.LabelahPAX)
        Me.Panel1.Controls.Add(Me.Label21)
        Me.Panel1.Controls.Add(Me.Label24)
        Me.Panel1.Controls.Add(Me.Labelahidres)
        Me.Panel1.Controls.Add(Me.Label20)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1718, 81)
        Me.Panel1.TabIndex = 0
        '
        'Panel17
        '
        Me.Panel17.Controls.Add(Me.PictureBox4)
        Me.Panel17.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel17.Location = New System.Drawing.Point(1649, 0)
        Me.Panel17.Name = "Panel17"
        Me.Panel17.Size = New System.Drawing.Size(69, 81)
        Me.Panel17.TabIndex = 138
        '
        'PictureBox4
        '
        Me.PictureBox4.BackgroundImage = My.Resources.Resources.door_windows
        Me.PictureBox4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox4.Location = New System.Drawing.Point(12, 3)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(54, 55)
        Me.PictureBox4.TabIndex = 137
        Me.PictureBox4.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.BackgroundImage = My.Resources.Resources.logocruzg2
        Me.PictureBox3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox3.Location = New System.Drawing.Point(11, 9)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(57, 59)
        Me.PictureBox3.TabIndex = 74
        Me.PictureBox3.TabStop = False
        '
        'Labelahhasta
        '
        Me.Labelahhasta.AutoSize = True
        Me.Labelahhasta.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Labelahhasta.ForeColor = System.Drawing.Color.Black
        Me.Labelahhasta.Location = New System.Drawing.Point(1511, 43)
        Me.Labelahhasta.Name = "Labelahhasta"
        Me.Labelahhasta.Size = New System.Drawing.Size(130, 25)
        Me.Labelahhasta.TabIndex = 73
        Me.Labelahhasta.Text = "00/00/0000"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Black
        Me.Label23.Location = New System.Drawing.Point(1342, 43)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(147, 25)
        Me.Label23.TabIndex = 72
        Me.Label23.Text = "Fecha salida"
        '
        'Labelahdesde
        '
        Me.Labelahdesde.AutoSize = True
        Me.Labelahdesde.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Labelahdesde.ForeColor = System.Drawing.Color.Black
        Me.Labelahdesde.Location = New System.Drawing.Point(1511, 15)
        Me.Labelahdesde.Name = "Labelahdesde"
        Me.Labelahdesde.Size = New System.Drawing.Size(130, 25)
        Me.Labelahdesde.TabIndex = 71
        Me.Labelahdesde.Text = "00/00/0000"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.Black
        Me.Label25.Location = New System.Drawing.Point(1342, 15)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(171, 25)
        Me.Label25.TabIndex = 70
        Me.Label25.Text = "Fecha entrada "
        '
        'LabelahPAXSinAg
        '
        Me.LabelahPAXSinAg.AutoSize = True
        Me.LabelahPAXSinAg.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelahPAXSinAg.ForeColor = System.Drawing.Color.Black
        Me.LabelahPAXSinAg.Location = New System.Drawing.Point(998, 43)
        Me.LabelahPAXSinAg.Name = "LabelahPAXSinAg"
        Me.LabelahPAXSinAg.Size = New System.Drawing.Size(21, 24)
        Me.LabelahPAXSinAg.TabIndex = 53
        Me.LabelahPAXSinAg.Text = "0"
        '
        'LabelahPAX
        '
        Me.LabelahPAX.AutoSize = True
        Me.LabelahPAX.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelahPAX.ForeColor = System.Drawing.Color.Black
        Me.LabelahPAX.Location = New System.Drawing.Point(777, 43)
        Me.LabelahPAX.Name = "LabelahPAX"
        Me.LabelahPAX.Size = New System.Drawing.Size(21, 24)
        Me.LabelahPAX.TabIndex = 53
        Me.LabelahPAX.Text = "0"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Black
        Me.Label21.Location = New System.Drawing.Point(837, 42)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(159, 24)
        Me.Label21.TabIndex = 52
        Me.Label21.Text = "PAX asignados:"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Black
        Me.Label24.Location = New System.Drawing.Point(718, 42)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(58, 24)
        Me.Label24.TabIndex = 52
        Me.Label24.Text = "PAX:"
        '
        'Labelahidres
        '
        Me.Labelahidres.AutoSize = True
        Me.Labelahidres.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Labelahidres.ForeColor = System.Drawing.Color.Black
        Me.Labelahidres.Location = New System.Drawing.Point(617, 33)
        Me.Labelahidres.Name = "Labelahidres"
        Me.Labelahidres.Size = New System.Drawing.Size(30, 31)
        Me.Labelahidres.TabIndex = 51
        Me.Labelahidres.Text = "0"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Black
        Me.Label20.Location = New System.Drawing.Point(449, 33)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(172, 31)
        Me.Label20.TabIndex = 50
        Me.Label20.Text = "Reserva Nº:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(74, 28)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(360, 37)
        Me.Label9.TabIndex = 49
        Me.Label9.Text = "Gestión de Huéspedes"
        '
        'Panel2
        '
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel2.Location = New System.Drawing.Point(1708, 81)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(10, 728)
        Me.Panel2.TabIndex = 1
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.Panel10)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel4.Location = New System.Drawing.Point(0, 764)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(1708, 45)
        Me.Panel4.TabIndex = 2
        '
        'Panel10
        '
        Me.Panel10.Controls.Add(Me.PictureBoxahsalir)
        Me.Panel10.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel10.Location = New System.Drawing.Point(1516, 0)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(192, 45)
        Me.Panel10.TabIndex = 62
        '
        'PictureBoxahsalir
        '
        Me.PictureBoxahsalir.BackgroundImage = My.Resources.Resources.BTNNEGROsalir
        Me.PictureBoxahsalir.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBoxahsalir.Location = New System.Drawing.Point(68, 4)
        Me.PictureBoxahsalir.Name = "PictureBoxahsalir"
        Me.PictureBoxahsalir.Size = New System.Drawing.Size(113, 36)
        Me.PictureBoxahsalir.TabIndex = 62
        Me.PictureBoxahsalir.TabStop = False
        Me.PictureBoxahsalir.Visible = False
        '
        'Panel5
        '
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel5.Location = New System.Drawing.Point(0, 81)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(11, 683)
        Me.Panel5.TabIndex = 2
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.CheckBoxqhyas)
        Me.Panel7.Controls.Add(Me.Button1)
        Me.Panel7.Controls.Add(Me.PictureBoxahnuevohu)
        Me.Panel7.Controls.Add(Me.Label19)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel7.Location = New System.Drawing.Point(0, 0)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(563, 87)
        Me.Panel7.TabIndex = 2
        '
        'CheckBoxqhyas
        '
        Me.CheckBoxqhyas.AutoSize = True
        Me.CheckBoxqhyas.Checked = True
        Me.CheckBoxqhyas.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxqhyas.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxqhyas.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxqhyas.Location = New System.Drawing.Point(285, 61)
        Me.CheckBoxqhyas.Name = "CheckBoxqhyas"
        Me.CheckBoxqhyas.Size = New System.Drawing.Size(272, 20)
        Me.CheckBoxqhyas.TabIndex = 127
        Me.CheckBoxqhyas.Text = "Quitar los huespedes ya asignados"
        Me.CheckBoxqhyas.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.BackgroundImage = My.Resources.Resources.abajo
        Me.Button1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.Location = New System.Drawing.Point(12, 12)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(62, 41)
        Me.Button1.TabIndex = 65
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button1.UseVisualStyleBackColor = True
        '
        'PictureBoxahnuevohu
        '
        Me.PictureBoxahnuevohu.BackgroundImage = My.Resources.Resources.BTNLARGOnuevohu
        Me.PictureBoxahnuevohu.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBoxahnuevohu.Location = New System.Drawing.Point(187, 13)
        Me.PictureBoxahnuevohu.Name = "PictureBoxahnuevohu"
        Me.PictureBoxahnuevohu.Size = New System.Drawing.Size(185, 36)
        Me.PictureBoxahnuevohu.TabIndex = 61
        Me.PictureBoxahnuevohu.TabStop = False
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Black
        Me.Label19.Location = New System.Drawing.Point(9, 56)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(226, 24)
        Me.Label19.TabIndex = 52
        Me.Label19.Text = "Huéspedes registrados"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(95, -1)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(131, 16)
        Me.Label3.TabIndex = 13
        Me.Label3.Text = "Nombre completo"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(11, -1)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(62, 16)
        Me.Label1.TabIndex = 12
        Me.Label1.Text = "CIF/DNI"
        '
        'TextBoxahdni1
        '
        Me.TextBoxahdni1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.TextBoxahdni1.Location = New System.Drawing.Point(14, 20)
        Me.TextBoxahdni1.Name = "TextBoxahdni1"
        Me.TextBoxahdni1.Size = New System.Drawing.Size(78, 22)
        Me.TextBoxahdni1.TabIndex = 1
        '
        'TextBoxahnombus
        '
        Me.TextBoxahnombus.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.TextBoxahnombus.Location = New System.Drawing.Point(98, 20)
        Me.TextBoxahnombus.Name = "TextBoxahnombus"
        Me.TextBoxahnombus.Size = New System.Drawing.Size(249, 22)
        Me.TextBoxahnombus.TabIndex = 2
        '
        'TextBoxahgrupobus
        '
        Me.TextBoxahgrupobus.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.TextBoxahgrupobus.Location = New System.Drawing.Point(353, 19)
        Me.TextBoxahgrupobus.Name = "TextBoxahgrupobus"
        Me.TextBoxahgrupobus.Size = New System.Drawing.Size(204, 22)
        Me.TextBoxahgrupobus.TabIndex = 3
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.Black
        Me.Label26.Location = New System.Drawing.Point(350, -1)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(50, 16)
        Me.Label26.TabIndex = 49
        Me.Label26.Text = "Grupo"
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.DataGridViewghhuesp)
        Me.Panel3.Controls.Add(Me.Panel11)
        Me.Panel3.Controls.Add(Me.Panel7)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel3.Location = New System.Drawing.Point(11, 81)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(563, 683)
        Me.Panel3.TabIndex = 3
        '
        'DataGridViewghhuesp
        '
        Me.DataGridViewghhuesp.AllowUserToAddRows = False
        Me.DataGridViewghhuesp.AllowUserToDeleteRows = False
        Me.DataGridViewghhuesp.BackgroundColor = System.Drawing.Color.LightGray
        Me.DataGridViewghhuesp.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DataGridViewghhuesp.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.DataGridViewghhuesp.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewghhuesp.DefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridViewghhuesp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridViewghhuesp.EnableHeadersVisualStyles = False
        Me.DataGridViewghhuesp.Location = New System.Drawing.Point(0, 140)
        Me.DataGridViewghhuesp.Name = "DataGridViewghhuesp"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewghhuesp.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridViewghhuesp.RowHeadersVisible = False
        Me.DataGridViewghhuesp.RowHeadersWidth = 20
        Me.DataGridViewghhuesp.Size = New System.Drawing.Size(563, 543)
        Me.DataGridViewghhuesp.TabIndex = 15
        '
        'Panel11
        '
        Me.Panel11.Controls.Add(Me.TextBoxahgrupobus)
        Me.Panel11.Controls.Add(Me.Label26)
        Me.Panel11.Controls.Add(Me.Label1)
        Me.Panel11.Controls.Add(Me.Label3)
        Me.Panel11.Controls.Add(Me.TextBoxahdni1)
        Me.Panel11.Controls.Add(Me.TextBoxahnombus)
        Me.Panel11.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel11.Location = New System.Drawing.Point(0, 87)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(563, 53)
        Me.Panel11.TabIndex = 14
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.DataGridViewahhabdisp)
        Me.Panel6.Controls.Add(Me.Panel15)
        Me.Panel6.Controls.Add(Me.Panel14)
        Me.Panel6.Controls.Add(Me.Panel9)
        Me.Panel6.Controls.Add(Me.Panel8)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel6.Location = New System.Drawing.Point(574, 81)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(206, 683)
        Me.Panel6.TabIndex = 4
        '
        'DataGridViewahhabdisp
        '
        Me.DataGridViewahhabdisp.AllowUserToAddRows = False
        Me.DataGridViewahhabdisp.AllowUserToDeleteRows = False
        Me.DataGridViewahhabdisp.AllowUserToOrderColumns = True
        Me.DataGridViewahhabdisp.BackgroundColor = System.Drawing.Color.LightGray
        Me.DataGridViewahhabdisp.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DataGridViewahhabdisp.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.DataGridViewahhabdisp.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewahhabdisp.DefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridViewahhabdisp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridViewahhabdisp.EnableHeadersVisualStyles = False
        Me.DataGridViewahhabdisp.Location = New System.Drawing.Point(10, 73)
        Me.DataGridViewahhabdisp.Name = "DataGridViewahhabdisp"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewahhabdisp.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.DataGridViewahhabdisp.RowHeadersVisible = False
        Me.DataGridViewahhabdisp.RowHeadersWidth = 20
        Me.DataGridViewahhabdisp.Size = New System.Drawing.Size(186, 511)
        Me.DataGridViewahhabdisp.TabIndex = 16
        '
        'Panel15
        '
        Me.Panel15.Controls.Add(Me.CheckBoxahvercomp)
        Me.Panel15.Controls.Add(Me.Label29)
        Me.Panel15.Controls.Add(Me.Buttonleyenda3)
        Me.Panel15.Controls.Add(Me.Label30)
        Me.Panel15.Controls.Add(Me.Buttonleyenda2)
        Me.Panel15.Controls.Add(Me.Label31)
        Me.Panel15.Controls.Add(Me.Buttonleyenda1)
        Me.Panel15.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel15.Location = New System.Drawing.Point(10, 584)
        Me.Panel15.Name = "Panel15"
        Me.Panel15.Size = New System.Drawing.Size(186, 99)
        Me.Panel15.TabIndex = 15
        '
        'CheckBoxahvercomp
        '
        Me.CheckBoxahvercomp.AutoSize = True
        Me.CheckBoxahvercomp.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxahvercomp.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxahvercomp.Location = New System.Drawing.Point(11, 5)
        Me.CheckBoxahvercomp.Name = "CheckBoxahvercomp"
        Me.CheckBoxahvercomp.Size = New System.Drawing.Size(152, 20)
        Me.CheckBoxahvercomp.TabIndex = 128
        Me.CheckBoxahvercomp.Text = "Ocultar completas"
        Me.CheckBoxahvercomp.UseVisualStyleBackColor = True
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, CType(System.Drawing.FontStyle.Italic, System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.Black
        Me.Label29.Location = New System.Drawing.Point(45, 79)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(68, 15)
        Me.Label29.TabIndex = 127
        Me.Label29.Text = "Incompleta"
        '
        'Buttonleyenda3
        '
        Me.Buttonleyenda3.BackColor = System.Drawing.Color.Orange
        Me.Buttonleyenda3.Location = New System.Drawing.Point(7, 78)
        Me.Buttonleyenda3.Name = "Buttonleyenda3"
        Me.Buttonleyenda3.Size = New System.Drawing.Size(32, 20)
        Me.Buttonleyenda3.TabIndex = 126
        Me.Buttonleyenda3.Text = "00"
        Me.Buttonleyenda3.UseVisualStyleBackColor = False
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, CType(System.Drawing.FontStyle.Italic, System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.Black
        Me.Label30.Location = New System.Drawing.Point(45, 53)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(47, 15)
        Me.Label30.TabIndex = 125
        Me.Label30.Text = "Exceso"
        '
        'Buttonleyenda2
        '
        Me.Buttonleyenda2.BackColor = System.Drawing.Color.Red
        Me.Buttonleyenda2.Location = New System.Drawing.Point(7, 52)
        Me.Buttonleyenda2.Name = "Buttonleyenda2"
        Me.Buttonleyenda2.Size = New System.Drawing.Size(32, 20)
        Me.Buttonleyenda2.TabIndex = 124
        Me.Buttonleyenda2.Text = "00"
        Me.Buttonleyenda2.UseVisualStyleBackColor = False
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, CType(System.Drawing.FontStyle.Italic, System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.Black
        Me.Label31.Location = New System.Drawing.Point(45, 27)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(60, 15)
        Me.Label31.TabIndex = 123
        Me.Label31.Text = "Completa"
        '
        'Buttonleyenda1
        '
        Me.Buttonleyenda1.BackColor = System.Drawing.Color.LimeGreen
        Me.Buttonleyenda1.Location = New System.Drawing.Point(7, 26)
        Me.Buttonleyenda1.Name = "Buttonleyenda1"
        Me.Buttonleyenda1.Size = New System.Drawing.Size(32, 20)
        Me.Buttonleyenda1.TabIndex = 122
        Me.Buttonleyenda1.Text = "00"
        Me.Buttonleyenda1.UseVisualStyleBackColor = False
        '
        'Panel14
        '
        Me.Panel14.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel14.Location = New System.Drawing.Point(196, 73)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(10, 610)
        Me.Panel14.TabIndex = 13
        '
        'Panel9
        '
        Me.Panel9.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel9.Location = New System.Drawing.Point(0, 73)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(10, 610)
        Me.Panel9.TabIndex = 1
        Me.Panel9.Visible = False
        '
        'Panel8
        '
        Me.Panel8.Controls.Add(Me.PictureBoxahasig)
        Me.Panel8.Controls.Add(Me.Label2)
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel8.Location = New System.Drawing.Point(0, 0)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(206, 73)
        Me.Panel8.TabIndex = 0
        '
        'PictureBoxahasig
        '
        Me.PictureBoxahasig.BackgroundImage = My.Resources.Resources.BTNNEGROasignar
        Me.PictureBoxahasig.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBoxahasig.Location = New System.Drawing.Point(11, 13)
        Me.PictureBoxahasig.Name = "PictureBoxahasig"
        Me.PictureBoxahasig.Size = New System.Drawing.Size(104, 36)
        Me.PictureBoxahasig.TabIndex = 59
        Me.PictureBoxahasig.TabStop = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(7, 52)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(183, 16)
        Me.Label2.TabIndex = 50
        Me.Label2.Text = "Habitaciones reservadas"
        '
        'Panelahp1
        '
        Me.Panelahp1.Controls.Add(Me.Button4)
        Me.Panelahp1.Controls.Add(Me.DataGridViewexcelres)
        Me.Panelahp1.Controls.Add(Me.Labelporog)
        Me.Panelahp1.Controls.Add(Me.ProgressBarexcel)
        Me.Panelahp1.Controls.Add(Me.Button2)
        Me.Panelahp1.Controls.Add(Me.Label4)
        Me.Panelahp1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panelahp1.Location = New System.Drawing.Point(780, 81)
        Me.Panelahp1.Name = "Panelahp1"
        Me.Panelahp1.Size = New System.Drawing.Size(928, 53)
        Me.Panelahp1.TabIndex = 5
        Me.Panelahp1.Visible = False
        '
        'Button4
        '
        Me.Button4.BackgroundImage = My.Resources.Resources.BTNLARGOaexextra
        Me.Button4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button4.FlatAppearance.BorderSize = 0
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button4.Location = New System.Drawing.Point(254, 12)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(170, 36)
        Me.Button4.TabIndex = 56
        Me.Button4.UseVisualStyleBackColor = True
        '
        'DataGridViewexcelres
        '
        Me.DataGridViewexcelres.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViewexcelres.Location = New System.Drawing.Point(189, 13)
        Me.DataGridViewexcelres.Name = "DataGridViewexcelres"
        Me.DataGridViewexcelres.Size = New System.Drawing.Size(26, 20)
        Me.DataGridViewexcelres.TabIndex = 55
        Me.DataGridViewexcelres.Visible = False
        '
        'Labelporog
        '
        Me.Labelporog.AutoSize = True
        Me.Labelporog.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Labelporog.ForeColor = System.Drawing.Color.Black
        Me.Labelporog.Location = New System.Drawing.Point(700, 6)
        Me.Labelporog.Name = "Labelporog"
        Me.Labelporog.Size = New System.Drawing.Size(16, 16)
        Me.Labelporog.TabIndex = 54
        Me.Labelporog.Text = "0"
        Me.Labelporog.Visible = False
        '
        'ProgressBarexcel
        '
        Me.ProgressBarexcel.Location = New System.Drawing.Point(606, 27)
        Me.ProgressBarexcel.Name = "ProgressBarexcel"
        Me.ProgressBarexcel.Size = New System.Drawing.Size(308, 20)
        Me.ProgressBarexcel.TabIndex = 53
        Me.ProgressBarexcel.Visible = False
        '
        'Button2
        '
        Me.Button2.BackgroundImage = My.Resources.Resources.BTNLARGOaexnac
        Me.Button2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button2.FlatAppearance.BorderSize = 0
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Location = New System.Drawing.Point(430, 12)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(170, 36)
        Me.Button2.TabIndex = 52
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(6, 26)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(162, 24)
        Me.Label4.TabIndex = 51
        Me.Label4.Text = "Añadir Huésped"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(12, 172)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(298, 16)
        Me.Label13.TabIndex = 55
        Me.Label13.Text = "Observaciones (Generales y alimenticias)"
        '
        'TextBoxahobserva
        '
        Me.TextBoxahobserva.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.TextBoxahobserva.Location = New System.Drawing.Point(14, 193)
        Me.TextBoxahobserva.Multiline = True
        Me.TextBoxahobserva.Name = "TextBoxahobserva"
        Me.TextBoxahobserva.Size = New System.Drawing.Size(364, 58)
        Me.TextBoxahobserva.TabIndex = 22
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(109, 128)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(53, 16)
        Me.Label12.TabIndex = 53
        Me.Label12.Text = "Email*"
        '
        'TextBoxahemail
        '
        Me.TextBoxahemail.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.TextBoxahemail.Location = New System.Drawing.Point(112, 147)
        Me.TextBoxahemail.Name = "TextBoxahemail"
        Me.TextBoxahemail.Size = New System.Drawing.Size(459, 22)
        Me.TextBoxahemail.TabIndex = 16
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(11, 128)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(76, 16)
        Me.Label11.TabIndex = 51
        Me.Label11.Text = "Teléfono*"
        '
        'TextBoxahtelef
        '
        Me.TextBoxahtelef.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.TextBoxahtelef.Location = New System.Drawing.Point(14, 147)
        Me.TextBoxahtelef.Name = "TextBoxahtelef"
        Me.TextBoxahtelef.Size = New System.Drawing.Size(92, 22)
        Me.TextBoxahtelef.TabIndex = 15
        '
        'LabelProv
        '
        Me.LabelProv.AutoSize = True
        Me.LabelProv.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelProv.ForeColor = System.Drawing.Color.Black
        Me.LabelProv.Location = New System.Drawing.Point(174, 76)
        Me.LabelProv.Name = "LabelProv"
        Me.LabelProv.Size = New System.Drawing.Size(79, 16)
        Me.LabelProv.TabIndex = 49
        Me.LabelProv.Text = "Provincia*"
        '
        'TextBoxahprov
        '
        Me.TextBoxahprov.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.TextBoxahprov.Location = New System.Drawing.Point(177, 95)
        Me.TextBoxahprov.Name = "TextBoxahprov"
        Me.TextBoxahprov.Size = New System.Drawing.Size(143, 22)
        Me.TextBoxahprov.TabIndex = 14
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(323, 76)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(83, 16)
        Me.Label8.TabIndex = 47
        Me.Label8.Text = "Localidad*"
        '
        'TextBoxahloc
        '
        Me.TextBoxahloc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.TextBoxahloc.Location = New System.Drawing.Point(326, 95)
        Me.TextBoxahloc.Name = "TextBoxahloc"
        Me.TextBoxahloc.Size = New System.Drawing.Size(179, 22)
        Me.TextBoxahloc.TabIndex = 13
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(839, 79)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(34, 16)
        Me.Label7.TabIndex = 45
        Me.Label7.Text = "CP*"
        '
        'TextBoxahcp
        '
        Me.TextBoxahcp.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.TextBoxahcp.Location = New System.Drawing.Point(842, 96)
        Me.TextBoxahcp.Name = "TextBoxahcp"
        Me.TextBoxahcp.Size = New System.Drawing.Size(67, 22)
        Me.TextBoxahcp.TabIndex = 14
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(508, 77)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(80, 16)
        Me.Label6.TabIndex = 43
        Me.Label6.Text = "Dirección*"
        '
        'TextBoxahcalle
        '
        Me.TextBoxahcalle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.TextBoxahcalle.Location = New System.Drawing.Point(511, 96)
        Me.TextBoxahcalle.Name = "TextBoxahcalle"
        Me.TextBoxahcalle.Size = New System.Drawing.Size(325, 22)
        Me.TextBoxahcalle.TabIndex = 13
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(574, 2)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(90, 16)
        Me.Label5.TabIndex = 41
        Me.Label5.Text = "2º Apellido*"
        '
        'TextBoxahape2
        '
        Me.TextBoxahape2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.TextBoxahape2.Location = New System.Drawing.Point(577, 21)
        Me.TextBoxahape2.Name = "TextBoxahape2"
        Me.TextBoxahape2.Size = New System.Drawing.Size(161, 22)
        Me.TextBoxahape2.TabIndex = 8
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(407, 2)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(90, 16)
        Me.Label14.TabIndex = 39
        Me.Label14.Text = "1º Apellido*"
        '
        'TextBoxahape1
        '
        Me.TextBoxahape1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.TextBoxahape1.Location = New System.Drawing.Point(410, 21)
        Me.TextBoxahape1.Name = "TextBoxahape1"
        Me.TextBoxahape1.Size = New System.Drawing.Size(161, 22)
        Me.TextBoxahape1.TabIndex = 7
        '
        'Labelahemp
        '
        Me.Labelahemp.AutoSize = True
        Me.Labelahemp.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Labelahemp.ForeColor = System.Drawing.Color.Black
        Me.Labelahemp.Location = New System.Drawing.Point(741, 2)
        Me.Labelahemp.Name = "Labelahemp"
        Me.Labelahemp.Size = New System.Drawing.Size(70, 16)
        Me.Labelahemp.TabIndex = 37
        Me.Labelahemp.Text = "Empresa"
        Me.Labelahemp.Visible = False
        '
        'TextBoxahemp
        '
        Me.TextBoxahemp.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.TextBoxahemp.Location = New System.Drawing.Point(744, 21)
        Me.TextBoxahemp.Name = "TextBoxahemp"
        Me.TextBoxahemp.Size = New System.Drawing.Size(174, 22)
        Me.TextBoxahemp.TabIndex = 9
        Me.TextBoxahemp.Visible = False
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.Location = New System.Drawing.Point(138, 2)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(68, 16)
        Me.Label16.TabIndex = 34
        Me.Label16.Text = "CIF/DNI*"
        '
        'TextBoxahdni2
        '
        Me.TextBoxahdni2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.TextBoxahdni2.Location = New System.Drawing.Point(141, 21)
        Me.TextBoxahdni2.Name = "TextBoxahdni2"
        Me.TextBoxahdni2.Size = New System.Drawing.Size(127, 22)
        Me.TextBoxahdni2.TabIndex = 5
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Black
        Me.Label17.Location = New System.Drawing.Point(271, 2)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(69, 16)
        Me.Label17.TabIndex = 32
        Me.Label17.Text = "Nombre*"
        '
        'TextBoxahnom
        '
        Me.TextBoxahnom.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.TextBoxahnom.Location = New System.Drawing.Point(274, 21)
        Me.TextBoxahnom.Name = "TextBoxahnom"
        Me.TextBoxahnom.Size = New System.Drawing.Size(130, 22)
        Me.TextBoxahnom.TabIndex = 6
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.Location = New System.Drawing.Point(574, 129)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(136, 16)
        Me.Label18.TabIndex = 56
        Me.Label18.Text = "Fecha nacimiento*"
        '
        'Panelahp2
        '
        Me.Panelahp2.Controls.Add(Me.PictureBoxGUACLI)
        Me.Panelahp2.Controls.Add(Me.ComboBoxahprov)
        Me.Panelahp2.Controls.Add(Me.ComboBoxahmun)
        Me.Panelahp2.Controls.Add(Me.Label15)
        Me.Panelahp2.Controls.Add(Me.CheckBoxMenor)
        Me.Panelahp2.Controls.Add(Me.Button3)
        Me.Panelahp2.Controls.Add(Me.TextBoxIDESP)
        Me.Panelahp2.Controls.Add(Me.Label35)
        Me.Panelahp2.Controls.Add(Me.ComboBoxparent)
        Me.Panelahp2.Controls.Add(Me.Label34)
        Me.Panelahp2.Controls.Add(Me.MaskedTextBoxahnac)
        Me.Panelahp2.Controls.Add(Me.PictureBox1)
        Me.Panelahp2.Controls.Add(Me.LabelPais)
        Me.Panelahp2.Controls.Add(Me.ComboBoxahpais)
        Me.Panelahp2.Controls.Add(Me.TextBoxahloc)
        Me.Panelahp2.Controls.Add(Me.Label8)
        Me.Panelahp2.Controls.Add(Me.Label32)
        Me.Panelahp2.Controls.Add(Me.ComboBoxahsexo)
        Me.Panelahp2.Controls.Add(Me.ListBoxahgrupo2)
        Me.Panelahp2.Controls.Add(Me.PictureBox2)
        Me.Panelahp2.Controls.Add(Me.Label28)
        Me.Panelahp2.Controls.Add(Me.ComboBoxahtipodni)
        Me.Panelahp2.Controls.Add(Me.TextBoxahcp)
        Me.Panelahp2.Controls.Add(Me.PictureBoxahguarda)
        Me.Panelahp2.Controls.Add(Me.TextBoxahnom)
        Me.Panelahp2.Controls.Add(Me.Label18)
        Me.Panelahp2.Controls.Add(Me.Label17)
        Me.Panelahp2.Controls.Add(Me.TextBoxahdni2)
        Me.Panelahp2.Controls.Add(Me.TextBoxahgrupo)
        Me.Panelahp2.Controls.Add(Me.Label27)
        Me.Panelahp2.Controls.Add(Me.TextBoxahobserva)
        Me.Panelahp2.Controls.Add(Me.Label13)
        Me.Panelahp2.Controls.Add(Me.Label16)
        Me.Panelahp2.Controls.Add(Me.TextBoxahcalle)
        Me.Panelahp2.Controls.Add(Me.Label12)
        Me.Panelahp2.Controls.Add(Me.Label6)
        Me.Panelahp2.Controls.Add(Me.TextBoxahemail)
        Me.Panelahp2.Controls.Add(Me.Label11)
        Me.Panelahp2.Controls.Add(Me.TextBoxahtelef)
        Me.Panelahp2.Controls.Add(Me.Label7)
        Me.Panelahp2.Controls.Add(Me.LabelProv)
        Me.Panelahp2.Controls.Add(Me.TextBoxahemp)
        Me.Panelahp2.Controls.Add(Me.TextBoxahprov)
        Me.Panelahp2.Controls.Add(Me.Labelahemp)
        Me.Panelahp2.Controls.Add(Me.Label5)
        Me.Panelahp2.Controls.Add(Me.TextBoxahape1)
        Me.Panelahp2.Controls.Add(Me.TextBoxahape2)
        Me.Panelahp2.Controls.Add(Me.Label14)
        Me.Panelahp2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panelahp2.Location = New System.Drawing.Point(780, 134)
        Me.Panelahp2.Name = "Panelahp2"
        Me.Panelahp2.Size = New System.Drawing.Size(928, 272)
        Me.Panelahp2.TabIndex = 61
        Me.Panelahp2.Visible = False
        '
        'PictureBoxGUACLI
        '
        Me.PictureBoxGUACLI.BackgroundImage = My.Resources.Resources.BTNLARGOguacam
        Me.PictureBoxGUACLI.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBoxGUACLI.Location = New System.Drawing.Point(716, 230)
        Me.PictureBoxGUACLI.Name = "PictureBoxGUACLI"
        Me.PictureBoxGUACLI.Size = New System.Drawing.Size(125, 36)
        Me.PictureBoxGUACLI.TabIndex = 131
        Me.PictureBoxGUACLI.TabStop = False
        Me.PictureBoxGUACLI.Visible = False
        '
        'ComboBoxahprov
        '
        Me.ComboBoxahprov.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxahprov.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.ComboBoxahprov.FormattingEnabled = True
        Me.ComboBoxahprov.Location = New System.Drawing.Point(177, 93)
        Me.ComboBoxahprov.Name = "ComboBoxahprov"
        Me.ComboBoxahprov.Size = New System.Drawing.Size(143, 24)
        Me.ComboBoxahprov.TabIndex = 11
        '
        'ComboBoxahmun
        '
        Me.ComboBoxahmun.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxahmun.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.ComboBoxahmun.FormattingEnabled = True
        Me.ComboBoxahmun.Location = New System.Drawing.Point(326, 93)
        Me.ComboBoxahmun.Name = "ComboBoxahmun"
        Me.ComboBoxahmun.Size = New System.Drawing.Size(179, 24)
        Me.ComboBoxahmun.TabIndex = 12
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(488, 221)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(87, 16)
        Me.Label15.TabIndex = 130
        Me.Label15.Text = "Parentesco"
        '
        'CheckBoxMenor
        '
        Me.CheckBoxMenor.AutoSize = True
        Me.CheckBoxMenor.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxMenor.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxMenor.Location = New System.Drawing.Point(13, 45)
        Me.CheckBoxMenor.Name = "CheckBoxMenor"
        Me.CheckBoxMenor.Size = New System.Drawing.Size(92, 20)
        Me.CheckBoxMenor.TabIndex = 128
        Me.CheckBoxMenor.Text = "Es menor"
        Me.CheckBoxMenor.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.BackgroundImage = My.Resources.Resources.lupaag2
        Me.Button3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button3.Location = New System.Drawing.Point(621, 192)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(28, 25)
        Me.Button3.TabIndex = 88
        Me.Button3.UseVisualStyleBackColor = True
        '
        'TextBoxIDESP
        '
        Me.TextBoxIDESP.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.TextBoxIDESP.Location = New System.Drawing.Point(488, 195)
        Me.TextBoxIDESP.MaxLength = 9
        Me.TextBoxIDESP.Name = "TextBoxIDESP"
        Me.TextBoxIDESP.Size = New System.Drawing.Size(127, 22)
        Me.TextBoxIDESP.TabIndex = 19
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.Black
        Me.Label35.Location = New System.Drawing.Point(485, 176)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(59, 16)
        Me.Label35.TabIndex = 87
        Me.Label35.Text = "IDESP*"
        '
        'ComboBoxparent
        '
        Me.ComboBoxparent.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxparent.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.ComboBoxparent.FormattingEnabled = True
        Me.ComboBoxparent.Location = New System.Drawing.Point(488, 239)
        Me.ComboBoxparent.Name = "ComboBoxparent"
        Me.ComboBoxparent.Size = New System.Drawing.Size(161, 24)
        Me.ComboBoxparent.TabIndex = 20
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.Black
        Me.Label34.Location = New System.Drawing.Point(186, 128)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(293, 16)
        Me.Label34.TabIndex = 85
        Me.Label34.Text = "(Email o teléfono, mínimo uno de los dos)"
        '
        'MaskedTextBoxahnac
        '
        Me.MaskedTextBoxahnac.Location = New System.Drawing.Point(602, 148)
        Me.MaskedTextBoxahnac.Mask = "00/00/0000"
        Me.MaskedTextBoxahnac.Name = "MaskedTextBoxahnac"
        Me.MaskedTextBoxahnac.Size = New System.Drawing.Size(71, 20)
        Me.MaskedTextBoxahnac.TabIndex = 17
        Me.MaskedTextBoxahnac.ValidatingType = GetType(Date)
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImage = My.Resources.Resources.BTNNEGROlimpiar
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox1.Location = New System.Drawing.Point(386, 225)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(86, 26)
        Me.PictureBox1.TabIndex = 81
        Me.PictureBox1.TabStop = False
        '
        'LabelPais
        '
        Me.LabelPais.AutoSize = True
        Me.LabelPais.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelPais.ForeColor = System.Drawing.Color.Black
        Me.LabelPais.Location = New System.Drawing.Point(14, 75)
        Me.LabelPais.Name = "LabelPais"
        Me.LabelPais.Size = New System.Drawing.Size(122, 16)
        Me.LabelPais.TabIndex = 80
        Me.LabelPais.Text = "Pais residencia*"
        '
        'ComboBoxahpais
        '
        Me.ComboBoxahpais.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.ComboBoxahpais.FormattingEnabled = True
        Me.ComboBoxahpais.Location = New System.Drawing.Point(14, 93)
        Me.ComboBoxahpais.Name = "ComboBoxahpais"
        Me.ComboBoxahpais.Size = New System.Drawing.Size(157, 24)
        Me.ComboBoxahpais.TabIndex = 10
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.Black
        Me.Label32.Location = New System.Drawing.Point(383, 175)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(49, 16)
        Me.Label32.TabIndex = 78
        Me.Label32.Text = "Sexo*"
        '
        'ComboBoxahsexo
        '
        Me.ComboBoxahsexo.AutoCompleteCustomSource.AddRange(New String() {"Hombre", "Mujer"})
        Me.ComboBoxahsexo.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.ComboBoxahsexo.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxahsexo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.ComboBoxahsexo.FormattingEnabled = True
        Me.ComboBoxahsexo.Items.AddRange(New Object() {"Hombre", "Mujer"})
        Me.ComboBoxahsexo.Location = New System.Drawing.Point(384, 193)
        Me.ComboBoxahsexo.Name = "ComboBoxahsexo"
        Me.ComboBoxahsexo.Size = New System.Drawing.Size(88, 24)
        Me.ComboBoxahsexo.TabIndex = 18
        Me.ComboBoxahsexo.Text = "Hombre"
        '
        'ListBoxahgrupo2
        '
        Me.ListBoxahgrupo2.FormattingEnabled = True
        Me.ListBoxahgrupo2.Location = New System.Drawing.Point(714, 172)
        Me.ListBoxahgrupo2.Name = "ListBoxahgrupo2"
        Me.ListBoxahgrupo2.Size = New System.Drawing.Size(203, 56)
        Me.ListBoxahgrupo2.TabIndex = 68
        Me.ListBoxahgrupo2.Visible = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackgroundImage = My.Resources.Resources.FLECHAARRIBA
        Me.PictureBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox2.Location = New System.Drawing.Point(885, 239)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(33, 27)
        Me.PictureBox2.TabIndex = 63
        Me.PictureBox2.TabStop = False
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.Black
        Me.Label28.Location = New System.Drawing.Point(10, 3)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(126, 16)
        Me.Label28.TabIndex = 62
        Me.Label28.Text = "Tipo documento*"
        '
        'ComboBoxahtipodni
        '
        Me.ComboBoxahtipodni.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.ComboBoxahtipodni.FormattingEnabled = True
        Me.ComboBoxahtipodni.Items.AddRange(New Object() {"DNI", "NIE", "Pasaporte"})
        Me.ComboBoxahtipodni.Location = New System.Drawing.Point(11, 21)
        Me.ComboBoxahtipodni.Name = "ComboBoxahtipodni"
        Me.ComboBoxahtipodni.Size = New System.Drawing.Size(121, 24)
        Me.ComboBoxahtipodni.TabIndex = 4
        Me.ComboBoxahtipodni.Text = "DNI"
        '
        'PictureBoxahguarda
        '
        Me.PictureBoxahguarda.BackgroundImage = My.Resources.Resources.BTNNEGROGuarda
        Me.PictureBoxahguarda.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBoxahguarda.Location = New System.Drawing.Point(673, 230)
        Me.PictureBoxahguarda.Name = "PictureBoxahguarda"
        Me.PictureBoxahguarda.Size = New System.Drawing.Size(138, 39)
        Me.PictureBoxahguarda.TabIndex = 58
        Me.PictureBoxahguarda.TabStop = False
        '
        'TextBoxahgrupo
        '
        Me.TextBoxahgrupo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxahgrupo.Location = New System.Drawing.Point(716, 148)
        Me.TextBoxahgrupo.Name = "TextBoxahgrupo"
        Me.TextBoxahgrupo.Size = New System.Drawing.Size(202, 22)
        Me.TextBoxahgrupo.TabIndex = 21
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.Black
        Me.Label27.Location = New System.Drawing.Point(713, 129)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(50, 16)
        Me.Label27.TabIndex = 49
        Me.Label27.Text = "Grupo"
        '
        'Panel12
        '
        Me.Panel12.Controls.Add(Me.DataGridViewahhabconhuesp)
        Me.Panel12.Controls.Add(Me.Panel16)
        Me.Panel12.Controls.Add(Me.Panel13)
        Me.Panel12.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel12.Location = New System.Drawing.Point(780, 406)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(928, 358)
        Me.Panel12.TabIndex = 62
        '
        'DataGridViewahhabconhuesp
        '
        Me.DataGridViewahhabconhuesp.AllowUserToAddRows = False
        Me.DataGridViewahhabconhuesp.AllowUserToDeleteRows = False
        Me.DataGridViewahhabconhuesp.BackgroundColor = System.Drawing.Color.LightGray
        Me.DataGridViewahhabconhuesp.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DataGridViewahhabconhuesp.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.DataGridViewahhabconhuesp.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewahhabconhuesp.DefaultCellStyle = DataGridViewCellStyle5
        Me.DataGridViewahhabconhuesp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridViewahhabconhuesp.EnableHeadersVisualStyles = False
        Me.DataGridViewahhabconhuesp.Location = New System.Drawing.Point(0, 77)
        Me.DataGridViewahhabconhuesp.Name = "DataGridViewahhabconhuesp"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewahhabconhuesp.RowHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.DataGridViewahhabconhuesp.RowHeadersVisible = False
        Me.DataGridViewahhabconhuesp.RowHeadersWidth = 20
        Me.DataGridViewahhabconhuesp.Size = New System.Drawing.Size(928, 281)
        Me.DataGridViewahhabconhuesp.TabIndex = 17
        '
        'Panel16
        '
        Me.Panel16.Controls.Add(Me.PictureBoxbtnelim)
        Me.Panel16.Controls.Add(Me.PictureBoxahdesag)
        Me.Panel16.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel16.Location = New System.Drawing.Point(0, 30)
        Me.Panel16.Name = "Panel16"
        Me.Panel16.Size = New System.Drawing.Size(928, 47)
        Me.Panel16.TabIndex = 16
        '
        'PictureBoxbtnelim
        '
        Me.PictureBoxbtnelim.BackgroundImage = My.Resources.Resources.BTNROJOeliminar
        Me.PictureBoxbtnelim.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBoxbtnelim.Location = New System.Drawing.Point(359, 6)
        Me.PictureBoxbtnelim.Name = "PictureBoxbtnelim"
        Me.PictureBoxbtnelim.Size = New System.Drawing.Size(113, 36)
        Me.PictureBoxbtnelim.TabIndex = 61
        Me.PictureBoxbtnelim.TabStop = False
        Me.PictureBoxbtnelim.Visible = False
        '
        'PictureBoxahdesag
        '
        Me.PictureBoxahdesag.BackgroundImage = My.Resources.Resources.BTNNEGROdesasignar
        Me.PictureBoxahdesag.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBoxahdesag.Location = New System.Drawing.Point(6, 6)
        Me.PictureBoxahdesag.Name = "PictureBoxahdesag"
        Me.PictureBoxahdesag.Size = New System.Drawing.Size(113, 36)
        Me.PictureBoxahdesag.TabIndex = 60
        Me.PictureBoxahdesag.TabStop = False
        Me.PictureBoxahdesag.Visible = False
        '
        'Panel13
        '
        Me.Panel13.Controls.Add(Me.Label22)
        Me.Panel13.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel13.Location = New System.Drawing.Point(0, 0)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(928, 30)
        Me.Panel13.TabIndex = 0
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Black
        Me.Label22.Location = New System.Drawing.Point(3, 3)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(347, 20)
        Me.Label22.TabIndex = 52
        Me.Label22.Text = "Habitaciones con Huéspedes confirmados"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'AgregarHuespedes
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightGray
        Me.ClientSize = New System.Drawing.Size(1718, 809)
        Me.Controls.Add(Me.Panel12)
        Me.Controls.Add(Me.Panelahp2)
        Me.Controls.Add(Me.Panelahp1)
        Me.Controls.Add(Me.Panel6)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "AgregarHuespedes"
        Me.Text = "Gestión de Huéspedes"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel17.ResumeLayout(False)
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.Panel10.ResumeLayout(False)
        CType(Me.PictureBoxahsalir, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        CType(Me.PictureBoxahnuevohu, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        CType(Me.DataGridViewghhuesp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel11.ResumeLayout(False)
        Me.Panel11.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        CType(Me.DataGridViewahhabdisp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel15.ResumeLayout(False)
        Me.Panel15.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        CType(Me.PictureBoxahasig, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panelahp1.ResumeLayout(False)
        Me.Panelahp1.PerformLayout()
        CType(Me.DataGridViewexcelres, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panelahp2.ResumeLayout(False)
        Me.Panelahp2.PerformLayout()
        CType(Me.PictureBoxGUACLI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxahguarda, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel12.ResumeLayout(False)
        CType(Me.DataGridViewahhabconhuesp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel16.ResumeLayout(False)
        CType(Me.PictureBoxbtnelim, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxahdesag, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel13.ResumeLayout(False)
        Me.Panel13.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
