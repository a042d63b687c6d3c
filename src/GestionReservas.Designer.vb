Partial Class GestionReservas
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(GestionReservas))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBoxgrasig = New System.Windows.Forms.PictureBox()
        Me.Panel14 = New System.Windows.Forms.Panel()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PictureBoxmodres = New System.Windows.Forms.PictureBox()
        Me.PictureBoxgreli = New System.Windows.Forms.PictureBox()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PictureBoxgrreasig = New System.Windows.Forms.PictureBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.DataGridViewgrreservas = New System.Windows.Forms.DataGridView()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Panel12 = New System.Windows.Forms.Panel()
        Me.PictureBox7 = New System.Windows.Forms.PictureBox()
        Me.CheckBoxcdinvitaccancel = New System.Windows.Forms.CheckBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TextBoxgrresbus = New System.Windows.Forms.TextBox()
        Me.ComboBoxrtcontrolgrs = New System.Windows.Forms.ComboBox()
        Me.PictureBoxgract = New System.Windows.Forms.PictureBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TextBoxNomBus = New System.Windows.Forms.TextBox()
        Me.TextBoxbushab = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.MaskedTextBoxfinbus = New System.Windows.Forms.MaskedTextBox()
        Me.MaskedTextBoxCont = New System.Windows.Forms.MaskedTextBox()
        Me.MaskedTextBoxinibus = New System.Windows.Forms.MaskedTextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.ComboBoxrtcontrolgr = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.CheckBoxgrverfac = New System.Windows.Forms.CheckBox()
        Me.CheckBoxgrpendpago = New System.Windows.Forms.CheckBox()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.PictureBox8 = New System.Windows.Forms.PictureBox()
        Me.PictureBoxNRBOTHABITA = New System.Windows.Forms.PictureBox()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.DateTimePickersinasig = New System.Windows.Forms.DateTimePicker()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.PictureBox1CCLI = New System.Windows.Forms.PictureBox()
        Me.Labeldrtotal = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.DataGridViewgrdetalle = New System.Windows.Forms.DataGridView()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.DataGridViewsinaigth = New System.Windows.Forms.DataGridView()
        Me.Labelresob = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Panel13 = New System.Windows.Forms.Panel()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.TextBoxobmant = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.TextBoxobpisos = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.TextBoxobcocina = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.TextBoxobrest = New System.Windows.Forms.TextBox()
        Me.FolderBrowserDialogfac = New System.Windows.Forms.FolderBrowserDialog()
        Me.PrintDocumentpase = New System.Drawing.Printing.PrintDocument()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxgrasig, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel14.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxmodres, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxgreli, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxgrreasig, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel5.SuspendLayout()
        CType(Me.DataGridViewgrreservas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel6.SuspendLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel12.SuspendLayout()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxgract, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel7.SuspendLayout()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxNRBOTHABITA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1CCLI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridViewgrdetalle, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel8.SuspendLayout()
        Me.Panel9.SuspendLayout()
        CType(Me.DataGridViewsinaigth, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel13.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.PictureBox3)
        Me.Panel1.Controls.Add(Me.PictureBoxgrasig)
        Me.Panel1.Controls.Add(Me.Panel14)
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Controls.Add(Me.PictureBoxmodres)
        Me.Panel1.Controls.Add(Me.PictureBoxgreli)
        Me.Panel1.Controls.Add(Me.PictureBox4)
        Me.Panel1.Controls.Add(Me.PictureBoxgrreasig)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1459, 68)
        Me.Panel1.TabIndex = 0
        '
        'PictureBox3
        '
        Me.PictureBox3.BackgroundImage = My.Resources.Resources.BTNNEGROae
        Me.PictureBox3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox3.Location = New System.Drawing.Point(1116, 22)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(128, 40)
        Me.PictureBox3.TabIndex = 69
        Me.PictureBox3.TabStop = False
        '
        'PictureBoxgrasig
        '
        Me.PictureBoxgrasig.BackgroundImage = My.Resources.Resources.BTNLARGOasighuesp
        Me.PictureBoxgrasig.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBoxgrasig.Location = New System.Drawing.Point(610, 22)
        Me.PictureBoxgrasig.Name = "PictureBoxgrasig"
        Me.PictureBoxgrasig.Size = New System.Drawing.Size(188, 40)
        Me.PictureBoxgrasig.TabIndex = 51
        Me.PictureBoxgrasig.TabStop = False
        '
        'Panel14
        '
        Me.Panel14.Controls.Add(Me.PictureBox2)
        Me.Panel14.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel14.Location = New System.Drawing.Point(1375, 0)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(84, 68)
        Me.Panel14.TabIndex = 68
        '
        'PictureBox2
        '
        Me.PictureBox2.BackgroundImage = My.Resources.Resources.door_windows
        Me.PictureBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox2.Location = New System.Drawing.Point(20, 7)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(54, 55)
        Me.PictureBox2.TabIndex = 137
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImage = My.Resources.Resources.BTNNEGROimptik
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox1.Location = New System.Drawing.Point(997, 22)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(113, 40)
        Me.PictureBox1.TabIndex = 67
        Me.PictureBox1.TabStop = False
        '
        'PictureBoxmodres
        '
        Me.PictureBoxmodres.BackgroundImage = My.Resources.Resources.BTNLARGOmodres
        Me.PictureBoxmodres.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBoxmodres.Location = New System.Drawing.Point(804, 22)
        Me.PictureBoxmodres.Name = "PictureBoxmodres"
        Me.PictureBoxmodres.Size = New System.Drawing.Size(188, 40)
        Me.PictureBoxmodres.TabIndex = 54
        Me.PictureBoxmodres.TabStop = False
        '
        'PictureBoxgreli
        '
        Me.PictureBoxgreli.BackgroundImage = My.Resources.Resources.BTNROJOcanreserva
        Me.PictureBoxgreli.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBoxgreli.Location = New System.Drawing.Point(1265, 33)
        Me.PictureBoxgreli.Name = "PictureBoxgreli"
        Me.PictureBoxgreli.Size = New System.Drawing.Size(102, 29)
        Me.PictureBoxgreli.TabIndex = 53
        Me.PictureBoxgreli.TabStop = False
        '
        'PictureBox4
        '
        Me.PictureBox4.BackgroundImage = My.Resources.Resources.logocruzg2
        Me.PictureBox4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox4.Location = New System.Drawing.Point(10, 6)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(57, 59)
        Me.PictureBox4.TabIndex = 56
        Me.PictureBox4.TabStop = False
        '
        'PictureBoxgrreasig
        '
        Me.PictureBoxgrreasig.BackgroundImage = My.Resources.Resources.BTNLARGOcontrolhab
        Me.PictureBoxgrreasig.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBoxgrreasig.Location = New System.Drawing.Point(416, 22)
        Me.PictureBoxgrreasig.Name = "PictureBoxgrreasig"
        Me.PictureBoxgrreasig.Size = New System.Drawing.Size(188, 40)
        Me.PictureBoxgrreasig.TabIndex = 52
        Me.PictureBoxgrreasig.TabStop = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(73, 22)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(320, 37)
        Me.Label9.TabIndex = 48
        Me.Label9.Text = "Gestión de reservas"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(5, 3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(171, 20)
        Me.Label1.TabIndex = 49
        Me.Label1.Text = "Reservas realizadas"
        '
        'Panel2
        '
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel2.Location = New System.Drawing.Point(0, 68)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(10, 820)
        Me.Panel2.TabIndex = 1
        '
        'Panel3
        '
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel3.Location = New System.Drawing.Point(10, 839)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1449, 49)
        Me.Panel3.TabIndex = 2
        '
        'Panel4
        '
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel4.Location = New System.Drawing.Point(1449, 68)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(10, 771)
        Me.Panel4.TabIndex = 3
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.DataGridViewgrreservas)
        Me.Panel5.Controls.Add(Me.Panel6)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel5.Location = New System.Drawing.Point(10, 68)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(1439, 401)
        Me.Panel5.TabIndex = 4
        '
        'DataGridViewgrreservas
        '
        Me.DataGridViewgrreservas.AllowUserToAddRows = False
        Me.DataGridViewgrreservas.AllowUserToDeleteRows = False
        Me.DataGridViewgrreservas.AllowUserToOrderColumns = True
        Me.DataGridViewgrreservas.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DataGridViewgrreservas.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DataGridViewgrreservas.BackgroundColor = System.Drawing.Color.LightGray
        Me.DataGridViewgrreservas.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DataGridViewgrreservas.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle16.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle16.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle16.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewgrreservas.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle16
        Me.DataGridViewgrreservas.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle17.BackColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle17.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle17.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle17.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewgrreservas.DefaultCellStyle = DataGridViewCellStyle17
        Me.DataGridViewgrreservas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridViewgrreservas.EnableHeadersVisualStyles = False
        Me.DataGridViewgrreservas.Location = New System.Drawing.Point(0, 71)
        Me.DataGridViewgrreservas.Name = "DataGridViewgrreservas"
        Me.DataGridViewgrreservas.ReadOnly = True
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle18.BackColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle18.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle18.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle18.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle18.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewgrreservas.RowHeadersDefaultCellStyle = DataGridViewCellStyle18
        Me.DataGridViewgrreservas.RowHeadersWidth = 20
        Me.DataGridViewgrreservas.Size = New System.Drawing.Size(1439, 330)
        Me.DataGridViewgrreservas.TabIndex = 6
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.Label4)
        Me.Panel6.Controls.Add(Me.PictureBox5)
        Me.Panel6.Controls.Add(Me.Label17)
        Me.Panel6.Controls.Add(Me.Panel12)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel6.Location = New System.Drawing.Point(0, 0)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(1439, 71)
        Me.Panel6.TabIndex = 0
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(967, 26)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(171, 16)
        Me.Label4.TabIndex = 69
        Me.Label4.Text = "= Algo pendiente por pagar"
        '
        'PictureBox5
        '
        Me.PictureBox5.BackgroundImage = My.Resources.Resources.PENDIENTE
        Me.PictureBox5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox5.Location = New System.Drawing.Point(932, 17)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(29, 27)
        Me.PictureBox5.TabIndex = 68
        Me.PictureBox5.TabStop = False
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Black
        Me.Label17.Location = New System.Drawing.Point(930, 45)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(448, 16)
        Me.Label17.TabIndex = 67
        Me.Label17.Text = "Rs = Pax / Ch = Check-in / Rl = Resrvados / Hb = Habitaciones reservadas"
        '
        'Panel12
        '
        Me.Panel12.BackColor = System.Drawing.Color.Silver
        Me.Panel12.Controls.Add(Me.PictureBox7)
        Me.Panel12.Controls.Add(Me.CheckBoxcdinvitaccancel)
        Me.Panel12.Controls.Add(Me.Button1)
        Me.Panel12.Controls.Add(Me.Label16)
        Me.Panel12.Controls.Add(Me.TextBoxgrresbus)
        Me.Panel12.Controls.Add(Me.ComboBoxrtcontrolgrs)
        Me.Panel12.Controls.Add(Me.PictureBoxgract)
        Me.Panel12.Controls.Add(Me.Label14)
        Me.Panel12.Controls.Add(Me.TextBoxNomBus)
        Me.Panel12.Controls.Add(Me.TextBoxbushab)
        Me.Panel12.Controls.Add(Me.Label12)
        Me.Panel12.Controls.Add(Me.Label1)
        Me.Panel12.Controls.Add(Me.Label13)
        Me.Panel12.Controls.Add(Me.Label5)
        Me.Panel12.Controls.Add(Me.MaskedTextBoxfinbus)
        Me.Panel12.Controls.Add(Me.MaskedTextBoxCont)
        Me.Panel12.Controls.Add(Me.MaskedTextBoxinibus)
        Me.Panel12.Controls.Add(Me.Label10)
        Me.Panel12.Controls.Add(Me.ComboBoxrtcontrolgr)
        Me.Panel12.Controls.Add(Me.Label7)
        Me.Panel12.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel12.Location = New System.Drawing.Point(0, 0)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(927, 71)
        Me.Panel12.TabIndex = 66
        '
        'PictureBox7
        '
        Me.PictureBox7.BackgroundImage = My.Resources.Resources.excelgris2
        Me.PictureBox7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox7.Location = New System.Drawing.Point(182, 0)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(32, 30)
        Me.PictureBox7.TabIndex = 295
        Me.PictureBox7.TabStop = False
        '
        'CheckBoxcdinvitaccancel
        '
        Me.CheckBoxcdinvitaccancel.AutoSize = True
        Me.CheckBoxcdinvitaccancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxcdinvitaccancel.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxcdinvitaccancel.Location = New System.Drawing.Point(782, 6)
        Me.CheckBoxcdinvitaccancel.Name = "CheckBoxcdinvitaccancel"
        Me.CheckBoxcdinvitaccancel.Size = New System.Drawing.Size(141, 17)
        Me.CheckBoxcdinvitaccancel.TabIndex = 294
        Me.CheckBoxcdinvitaccancel.Text = "Ver solo canceladas"
        Me.CheckBoxcdinvitaccancel.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(696, 46)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(66, 21)
        Me.Button1.TabIndex = 68
        Me.Button1.Text = "Limpiar"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.Location = New System.Drawing.Point(11, 26)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(60, 16)
        Me.Label16.TabIndex = 67
        Me.Label16.Text = "Reserva"
        '
        'TextBoxgrresbus
        '
        Me.TextBoxgrresbus.Location = New System.Drawing.Point(14, 47)
        Me.TextBoxgrresbus.Name = "TextBoxgrresbus"
        Me.TextBoxgrresbus.Size = New System.Drawing.Size(51, 20)
        Me.TextBoxgrresbus.TabIndex = 0
        '
        'ComboBoxrtcontrolgrs
        '
        Me.ComboBoxrtcontrolgrs.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxrtcontrolgrs.FormattingEnabled = True
        Me.ComboBoxrtcontrolgrs.Items.AddRange(New Object() {"=", ">=", ">", "<=", "<", "<>"})
        Me.ComboBoxrtcontrolgrs.Location = New System.Drawing.Point(376, 46)
        Me.ComboBoxrtcontrolgrs.Name = "ComboBoxrtcontrolgrs"
        Me.ComboBoxrtcontrolgrs.Size = New System.Drawing.Size(39, 20)
        Me.ComboBoxrtcontrolgrs.TabIndex = 4
        Me.ComboBoxrtcontrolgrs.Text = "="
        '
        'PictureBoxgract
        '
        Me.PictureBoxgract.BackgroundImage = My.Resources.Resources.blarActualizar
        Me.PictureBoxgract.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBoxgract.Location = New System.Drawing.Point(782, 26)
        Me.PictureBoxgract.Name = "PictureBoxgract"
        Me.PictureBoxgract.Size = New System.Drawing.Size(121, 39)
        Me.PictureBoxgract.TabIndex = 52
        Me.PictureBoxgract.TabStop = False
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(618, 26)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(73, 16)
        Me.Label14.TabIndex = 65
        Me.Label14.Text = "Habitación"
        '
        'TextBoxNomBus
        '
        Me.TextBoxNomBus.Location = New System.Drawing.Point(71, 47)
        Me.TextBoxNomBus.Name = "TextBoxNomBus"
        Me.TextBoxNomBus.Size = New System.Drawing.Size(174, 20)
        Me.TextBoxNomBus.TabIndex = 1
        '
        'TextBoxbushab
        '
        Me.TextBoxbushab.Location = New System.Drawing.Point(626, 47)
        Me.TextBoxbushab.Name = "TextBoxbushab"
        Me.TextBoxbushab.Size = New System.Drawing.Size(51, 20)
        Me.TextBoxbushab.TabIndex = 7
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(540, 26)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(46, 16)
        Me.Label12.TabIndex = 62
        Me.Label12.Text = "Fecha"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(68, 26)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(57, 16)
        Me.Label13.TabIndex = 63
        Me.Label13.Text = "Nombre"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(543, 8)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(155, 16)
        Me.Label5.TabIndex = 59
        Me.Label5.Text = "Que la reserva contenga"
        '
        'MaskedTextBoxfinbus
        '
        Me.MaskedTextBoxfinbus.Location = New System.Drawing.Point(421, 47)
        Me.MaskedTextBoxfinbus.Mask = "00/00/0000"
        Me.MaskedTextBoxfinbus.Name = "MaskedTextBoxfinbus"
        Me.MaskedTextBoxfinbus.Size = New System.Drawing.Size(71, 20)
        Me.MaskedTextBoxfinbus.TabIndex = 5
        Me.MaskedTextBoxfinbus.ValidatingType = GetType(Date)
        '
        'MaskedTextBoxCont
        '
        Me.MaskedTextBoxCont.Location = New System.Drawing.Point(539, 47)
        Me.MaskedTextBoxCont.Mask = "00/00/0000"
        Me.MaskedTextBoxCont.Name = "MaskedTextBoxCont"
        Me.MaskedTextBoxCont.Size = New System.Drawing.Size(71, 20)
        Me.MaskedTextBoxCont.TabIndex = 6
        Me.MaskedTextBoxCont.ValidatingType = GetType(Date)
        '
        'MaskedTextBoxinibus
        '
        Me.MaskedTextBoxinibus.Location = New System.Drawing.Point(297, 47)
        Me.MaskedTextBoxinibus.Mask = "00/00/0000"
        Me.MaskedTextBoxinibus.Name = "MaskedTextBoxinibus"
        Me.MaskedTextBoxinibus.Size = New System.Drawing.Size(71, 20)
        Me.MaskedTextBoxinibus.TabIndex = 3
        Me.MaskedTextBoxinibus.ValidatingType = GetType(Date)
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(421, 26)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(47, 16)
        Me.Label10.TabIndex = 61
        Me.Label10.Text = "Salida"
        '
        'ComboBoxrtcontrolgr
        '
        Me.ComboBoxrtcontrolgr.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxrtcontrolgr.FormattingEnabled = True
        Me.ComboBoxrtcontrolgr.Items.AddRange(New Object() {"=", ">=", ">", "<=", "<", "<>"})
        Me.ComboBoxrtcontrolgr.Location = New System.Drawing.Point(252, 46)
        Me.ComboBoxrtcontrolgr.Name = "ComboBoxrtcontrolgr"
        Me.ComboBoxrtcontrolgr.Size = New System.Drawing.Size(39, 20)
        Me.ComboBoxrtcontrolgr.TabIndex = 2
        Me.ComboBoxrtcontrolgr.Text = "="
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(294, 26)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(55, 16)
        Me.Label7.TabIndex = 60
        Me.Label7.Text = "Entrada"
        '
        'CheckBoxgrverfac
        '
        Me.CheckBoxgrverfac.AutoSize = True
        Me.CheckBoxgrverfac.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxgrverfac.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxgrverfac.Location = New System.Drawing.Point(124, 6)
        Me.CheckBoxgrverfac.Name = "CheckBoxgrverfac"
        Me.CheckBoxgrverfac.Size = New System.Drawing.Size(145, 20)
        Me.CheckBoxgrverfac.TabIndex = 54
        Me.CheckBoxgrverfac.Text = "Ver datos factura"
        Me.CheckBoxgrverfac.UseVisualStyleBackColor = True
        Me.CheckBoxgrverfac.Visible = False
        '
        'CheckBoxgrpendpago
        '
        Me.CheckBoxgrpendpago.AutoSize = True
        Me.CheckBoxgrpendpago.Checked = True
        Me.CheckBoxgrpendpago.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxgrpendpago.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxgrpendpago.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxgrpendpago.Location = New System.Drawing.Point(10, 6)
        Me.CheckBoxgrpendpago.Name = "CheckBoxgrpendpago"
        Me.CheckBoxgrpendpago.Size = New System.Drawing.Size(94, 20)
        Me.CheckBoxgrpendpago.TabIndex = 50
        Me.CheckBoxgrpendpago.Text = "Ver todas"
        Me.CheckBoxgrpendpago.UseVisualStyleBackColor = True
        Me.CheckBoxgrpendpago.Visible = False
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.PictureBox8)
        Me.Panel7.Controls.Add(Me.PictureBoxNRBOTHABITA)
        Me.Panel7.Controls.Add(Me.PictureBox6)
        Me.Panel7.Controls.Add(Me.DateTimePickersinasig)
        Me.Panel7.Controls.Add(Me.Label6)
        Me.Panel7.Controls.Add(Me.PictureBox1CCLI)
        Me.Panel7.Controls.Add(Me.CheckBoxgrverfac)
        Me.Panel7.Controls.Add(Me.CheckBoxgrpendpago)
        Me.Panel7.Controls.Add(Me.Labeldrtotal)
        Me.Panel7.Controls.Add(Me.Label3)
        Me.Panel7.Controls.Add(Me.Label2)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel7.Location = New System.Drawing.Point(10, 469)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(1439, 71)
        Me.Panel7.TabIndex = 5
        '
        'PictureBox8
        '
        Me.PictureBox8.BackgroundImage = My.Resources.Resources.BTNLARGONRMD
        Me.PictureBox8.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox8.Location = New System.Drawing.Point(685, 25)
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.Size = New System.Drawing.Size(218, 37)
        Me.PictureBox8.TabIndex = 284
        Me.PictureBox8.TabStop = False
        '
        'PictureBoxNRBOTHABITA
        '
        Me.PictureBoxNRBOTHABITA.BackgroundImage = My.Resources.Resources.blarhoreservarsalon
        Me.PictureBoxNRBOTHABITA.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBoxNRBOTHABITA.Location = New System.Drawing.Point(462, 28)
        Me.PictureBoxNRBOTHABITA.Name = "PictureBoxNRBOTHABITA"
        Me.PictureBoxNRBOTHABITA.Size = New System.Drawing.Size(203, 34)
        Me.PictureBoxNRBOTHABITA.TabIndex = 283
        Me.PictureBoxNRBOTHABITA.TabStop = False
        '
        'PictureBox6
        '
        Me.PictureBox6.BackgroundImage = My.Resources.Resources.BTNNEGROBuscar
        Me.PictureBox6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox6.Location = New System.Drawing.Point(1346, 36)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(80, 26)
        Me.PictureBox6.TabIndex = 282
        Me.PictureBox6.TabStop = False
        '
        'DateTimePickersinasig
        '
        Me.DateTimePickersinasig.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateTimePickersinasig.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePickersinasig.Location = New System.Drawing.Point(1135, 47)
        Me.DateTimePickersinasig.Name = "DateTimePickersinasig"
        Me.DateTimePickersinasig.Size = New System.Drawing.Size(111, 21)
        Me.DateTimePickersinasig.TabIndex = 26
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(1132, 29)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(208, 15)
        Me.Label6.TabIndex = 25
        Me.Label6.Text = "Tipos de habitación sin asignar"
        '
        'PictureBox1CCLI
        '
        Me.PictureBox1CCLI.BackgroundImage = My.Resources.Resources.excelgris2
        Me.PictureBox1CCLI.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox1CCLI.Location = New System.Drawing.Point(392, 30)
        Me.PictureBox1CCLI.Name = "PictureBox1CCLI"
        Me.PictureBox1CCLI.Size = New System.Drawing.Size(40, 35)
        Me.PictureBox1CCLI.TabIndex = 281
        Me.PictureBox1CCLI.TabStop = False
        '
        'Labeldrtotal
        '
        Me.Labeldrtotal.AutoSize = True
        Me.Labeldrtotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Labeldrtotal.ForeColor = System.Drawing.Color.Black
        Me.Labeldrtotal.Location = New System.Drawing.Point(355, 46)
        Me.Labeldrtotal.Name = "Labeldrtotal"
        Me.Labeldrtotal.Size = New System.Drawing.Size(16, 16)
        Me.Labeldrtotal.TabIndex = 52
        Me.Labeldrtotal.Text = "0"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(304, 46)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(48, 16)
        Me.Label3.TabIndex = 51
        Me.Label3.Text = "Total "
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(2, 31)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(302, 31)
        Me.Label2.TabIndex = 50
        Me.Label2.Text = "Huéspedes asignados"
        '
        'DataGridViewgrdetalle
        '
        Me.DataGridViewgrdetalle.AllowUserToAddRows = False
        Me.DataGridViewgrdetalle.AllowUserToDeleteRows = False
        Me.DataGridViewgrdetalle.BackgroundColor = System.Drawing.Color.LightGray
        Me.DataGridViewgrdetalle.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DataGridViewgrdetalle.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.DataGridViewgrdetalle.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle19.BackColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle19.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle19.SelectionBackColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle19.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle19.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewgrdetalle.DefaultCellStyle = DataGridViewCellStyle19
        Me.DataGridViewgrdetalle.Dock = System.Windows.Forms.DockStyle.Left
        Me.DataGridViewgrdetalle.EnableHeadersVisualStyles = False
        Me.DataGridViewgrdetalle.Location = New System.Drawing.Point(10, 540)
        Me.DataGridViewgrdetalle.Name = "DataGridViewgrdetalle"
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle26.BackColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle26.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle26.SelectionBackColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle26.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle26.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewgrdetalle.RowHeadersDefaultCellStyle = DataGridViewCellStyle26
        Me.DataGridViewgrdetalle.RowHeadersWidth = 30
        Me.DataGridViewgrdetalle.Size = New System.Drawing.Size(647, 299)
        Me.DataGridViewgrdetalle.TabIndex = 11
        '
        'Panel8
        '
        Me.Panel8.Controls.Add(Me.Panel9)
        Me.Panel8.Controls.Add(Me.Labelresob)
        Me.Panel8.Controls.Add(Me.Label35)
        Me.Panel8.Controls.Add(Me.Panel13)
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel8.Location = New System.Drawing.Point(657, 540)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(792, 299)
        Me.Panel8.TabIndex = 12
        '
        'Panel9
        '
        Me.Panel9.Controls.Add(Me.DataGridViewsinaigth)
        Me.Panel9.Location = New System.Drawing.Point(503, 0)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(326, 299)
        Me.Panel9.TabIndex = 116
        '
        'DataGridViewsinaigth
        '
        Me.DataGridViewsinaigth.AllowUserToAddRows = False
        Me.DataGridViewsinaigth.AllowUserToDeleteRows = False
        Me.DataGridViewsinaigth.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DataGridViewsinaigth.BackgroundColor = System.Drawing.Color.LightGray
        Me.DataGridViewsinaigth.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DataGridViewsinaigth.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.DataGridViewsinaigth.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle27.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle27.BackColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle27.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle27.SelectionBackColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle27.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle27.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewsinaigth.DefaultCellStyle = DataGridViewCellStyle27
        Me.DataGridViewsinaigth.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridViewsinaigth.EnableHeadersVisualStyles = False
        Me.DataGridViewsinaigth.Location = New System.Drawing.Point(0, 0)
        Me.DataGridViewsinaigth.Name = "DataGridViewsinaigth"
        DataGridViewCellStyle28.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle28.BackColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle28.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle28.SelectionBackColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle28.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle28.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewsinaigth.RowHeadersDefaultCellStyle = DataGridViewCellStyle28
        Me.DataGridViewsinaigth.RowHeadersWidth = 30
        Me.DataGridViewsinaigth.Size = New System.Drawing.Size(326, 299)
        Me.DataGridViewsinaigth.TabIndex = 12
        '
        'Labelresob
        '
        Me.Labelresob.AutoSize = True
        Me.Labelresob.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Labelresob.ForeColor = System.Drawing.Color.Black
        Me.Labelresob.Location = New System.Drawing.Point(202, 12)
        Me.Labelresob.Name = "Labelresob"
        Me.Labelresob.Size = New System.Drawing.Size(15, 15)
        Me.Labelresob.TabIndex = 115
        Me.Labelresob.Text = "0"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.Black
        Me.Label35.Location = New System.Drawing.Point(14, 12)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(173, 15)
        Me.Label35.TabIndex = 114
        Me.Label35.Text = "Observaciones nº reserva:"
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
        Me.Panel13.Location = New System.Drawing.Point(6, 30)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(480, 173)
        Me.Panel13.TabIndex = 113
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.Black
        Me.Label34.Location = New System.Drawing.Point(5, 129)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(103, 15)
        Me.Label34.TabIndex = 24
        Me.Label34.Text = "Mantenimiento"
        '
        'TextBoxobmant
        '
        Me.TextBoxobmant.Enabled = False
        Me.TextBoxobmant.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxobmant.Location = New System.Drawing.Point(114, 129)
        Me.TextBoxobmant.MaxLength = 150
        Me.TextBoxobmant.Multiline = True
        Me.TextBoxobmant.Name = "TextBoxobmant"
        Me.TextBoxobmant.Size = New System.Drawing.Size(358, 34)
        Me.TextBoxobmant.TabIndex = 14
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.Black
        Me.Label33.Location = New System.Drawing.Point(5, 90)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(42, 15)
        Me.Label33.TabIndex = 22
        Me.Label33.Text = "Pisos"
        '
        'TextBoxobpisos
        '
        Me.TextBoxobpisos.Enabled = False
        Me.TextBoxobpisos.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxobpisos.Location = New System.Drawing.Point(114, 87)
        Me.TextBoxobpisos.MaxLength = 150
        Me.TextBoxobpisos.Multiline = True
        Me.TextBoxobpisos.Name = "TextBoxobpisos"
        Me.TextBoxobpisos.Size = New System.Drawing.Size(358, 34)
        Me.TextBoxobpisos.TabIndex = 13
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.Black
        Me.Label32.Location = New System.Drawing.Point(5, 48)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(51, 15)
        Me.Label32.TabIndex = 20
        Me.Label32.Text = "Cocina"
        '
        'TextBoxobcocina
        '
        Me.TextBoxobcocina.Enabled = False
        Me.TextBoxobcocina.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxobcocina.Location = New System.Drawing.Point(114, 45)
        Me.TextBoxobcocina.MaxLength = 150
        Me.TextBoxobcocina.Multiline = True
        Me.TextBoxobcocina.Name = "TextBoxobcocina"
        Me.TextBoxobcocina.Size = New System.Drawing.Size(358, 34)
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
        Me.TextBoxobrest.Enabled = False
        Me.TextBoxobrest.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxobrest.Location = New System.Drawing.Point(114, 3)
        Me.TextBoxobrest.MaxLength = 150
        Me.TextBoxobrest.Multiline = True
        Me.TextBoxobrest.Name = "TextBoxobrest"
        Me.TextBoxobrest.Size = New System.Drawing.Size(358, 34)
        Me.TextBoxobrest.TabIndex = 11
        '
        'GestionReservas
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightGray
        Me.ClientSize = New System.Drawing.Size(1459, 888)
        Me.Controls.Add(Me.Panel8)
        Me.Controls.Add(Me.DataGridViewgrdetalle)
        Me.Controls.Add(Me.Panel7)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "GestionReservas"
        Me.Text = "Gestión de Reservas"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxgrasig, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel14.ResumeLayout(False)
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxmodres, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxgreli, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxgrreasig, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel5.ResumeLayout(False)
        CType(Me.DataGridViewgrreservas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel12.ResumeLayout(False)
        Me.Panel12.PerformLayout()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxgract, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxNRBOTHABITA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1CCLI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridViewgrdetalle, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.Panel9.ResumeLayout(False)
        CType(Me.DataGridViewsinaigth, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel13.ResumeLayout(False)
        Me.Panel13.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
