<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AñadirExtras
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AñadirExtras))
        Me.Panelañhab = New System.Windows.Forms.Panel()
        Me.DataGridViewgrahab = New System.Windows.Forms.DataGridView()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.LabelNRTOTAL = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Labelinfo = New System.Windows.Forms.Label()
        Me.CheckBoxnrprecerrMR = New System.Windows.Forms.CheckBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Labelnumresañ = New System.Windows.Forms.Label()
        Me.Panel14 = New System.Windows.Forms.Panel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.DataGridViewaprod = New System.Windows.Forms.DataGridView()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.Labelañfec = New System.Windows.Forms.Label()
        Me.PanelCat = New System.Windows.Forms.Panel()
        Me.FlowLayoutPanelprod = New System.Windows.Forms.FlowLayoutPanel()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.PictureBoxañañ = New System.Windows.Forms.PictureBox()
        Me.PictureBoxañel = New System.Windows.Forms.PictureBox()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.DataGridViewprodaña = New System.Windows.Forms.DataGridView()
        Me.DateTimePickerañfech = New System.Windows.Forms.DateTimePicker()
        Me.Panelañhab.SuspendLayout()
        CType(Me.DataGridViewgrahab, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel9.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel14.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel8.SuspendLayout()
        CType(Me.DataGridViewaprod, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel10.SuspendLayout()
        Me.PanelCat.SuspendLayout()
        Me.Panel6.SuspendLayout()
        CType(Me.PictureBoxañañ, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxañel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel11.SuspendLayout()
        CType(Me.DataGridViewprodaña, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panelañhab
        '
        Me.Panelañhab.Controls.Add(Me.DataGridViewgrahab)
        Me.Panelañhab.Controls.Add(Me.Panel4)
        Me.Panelañhab.Controls.Add(Me.Panel9)
        Me.Panelañhab.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panelañhab.Location = New System.Drawing.Point(0, 99)
        Me.Panelañhab.Name = "Panelañhab"
        Me.Panelañhab.Size = New System.Drawing.Size(429, 562)
        Me.Panelañhab.TabIndex = 6
        '
        'DataGridViewgrahab
        '
        Me.DataGridViewgrahab.AllowUserToAddRows = False
        Me.DataGridViewgrahab.AllowUserToDeleteRows = False
        Me.DataGridViewgrahab.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DataGridViewgrahab.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DataGridViewgrahab.BackgroundColor = System.Drawing.Color.LightGray
        Me.DataGridViewgrahab.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DataGridViewgrahab.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.DataGridViewgrahab.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.DarkSeaGreen
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewgrahab.DefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridViewgrahab.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridViewgrahab.EnableHeadersVisualStyles = False
        Me.DataGridViewgrahab.Location = New System.Drawing.Point(10, 23)
        Me.DataGridViewgrahab.Name = "DataGridViewgrahab"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewgrahab.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridViewgrahab.RowHeadersWidth = 30
        Me.DataGridViewgrahab.Size = New System.Drawing.Size(419, 539)
        Me.DataGridViewgrahab.TabIndex = 15
        '
        'Panel4
        '
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel4.Location = New System.Drawing.Point(0, 23)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(10, 539)
        Me.Panel4.TabIndex = 14
        '
        'Panel9
        '
        Me.Panel9.Controls.Add(Me.Label1)
        Me.Panel9.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel9.Location = New System.Drawing.Point(0, 0)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(429, 23)
        Me.Panel9.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(3, 3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(99, 16)
        Me.Label1.TabIndex = 70
        Me.Label1.Text = "Habitaciones"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Panel7)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 661)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1617, 47)
        Me.Panel2.TabIndex = 5
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.Label22)
        Me.Panel7.Controls.Add(Me.Label17)
        Me.Panel7.Controls.Add(Me.LabelNRTOTAL)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel7.Location = New System.Drawing.Point(1347, 0)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(270, 47)
        Me.Panel7.TabIndex = 15
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Black
        Me.Label22.Location = New System.Drawing.Point(190, 12)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(25, 25)
        Me.Label22.TabIndex = 15
        Me.Label22.Text = "€"
        Me.Label22.Visible = False
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Black
        Me.Label17.Location = New System.Drawing.Point(45, 12)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(92, 25)
        Me.Label17.TabIndex = 13
        Me.Label17.Text = "TOTAL:"
        Me.Label17.Visible = False
        '
        'LabelNRTOTAL
        '
        Me.LabelNRTOTAL.AutoSize = True
        Me.LabelNRTOTAL.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelNRTOTAL.ForeColor = System.Drawing.Color.Black
        Me.LabelNRTOTAL.Location = New System.Drawing.Point(132, 12)
        Me.LabelNRTOTAL.Name = "LabelNRTOTAL"
        Me.LabelNRTOTAL.Size = New System.Drawing.Size(25, 25)
        Me.LabelNRTOTAL.TabIndex = 14
        Me.LabelNRTOTAL.Text = "0"
        Me.LabelNRTOTAL.Visible = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.LightGray
        Me.Panel1.Controls.Add(Me.Labelinfo)
        Me.Panel1.Controls.Add(Me.CheckBoxnrprecerrMR)
        Me.Panel1.Controls.Add(Me.Label21)
        Me.Panel1.Controls.Add(Me.Labelnumresañ)
        Me.Panel1.Controls.Add(Me.Panel14)
        Me.Panel1.Controls.Add(Me.PictureBox3)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1617, 99)
        Me.Panel1.TabIndex = 4
        '
        'Labelinfo
        '
        Me.Labelinfo.AutoSize = True
        Me.Labelinfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Labelinfo.ForeColor = System.Drawing.Color.Black
        Me.Labelinfo.Location = New System.Drawing.Point(564, 55)
        Me.Labelinfo.Name = "Labelinfo"
        Me.Labelinfo.Size = New System.Drawing.Size(496, 25)
        Me.Labelinfo.TabIndex = 73
        Me.Labelinfo.Text = "Productos añadidos directamente a la reserva"
        Me.Labelinfo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CheckBoxnrprecerrMR
        '
        Me.CheckBoxnrprecerrMR.AutoSize = True
        Me.CheckBoxnrprecerrMR.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxnrprecerrMR.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxnrprecerrMR.Location = New System.Drawing.Point(146, 61)
        Me.CheckBoxnrprecerrMR.Name = "CheckBoxnrprecerrMR"
        Me.CheckBoxnrprecerrMR.Size = New System.Drawing.Size(252, 20)
        Me.CheckBoxnrprecerrMR.TabIndex = 72
        Me.CheckBoxnrprecerrMR.Text = "Añadir directamente a la reserva"
        Me.CheckBoxnrprecerrMR.UseVisualStyleBackColor = True
        Me.CheckBoxnrprecerrMR.Visible = False
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Black
        Me.Label21.Location = New System.Drawing.Point(1271, 21)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(164, 25)
        Me.Label21.TabIndex = 51
        Me.Label21.Text = "Nº de Reserva"
        '
        'Labelnumresañ
        '
        Me.Labelnumresañ.AutoSize = True
        Me.Labelnumresañ.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Labelnumresañ.ForeColor = System.Drawing.Color.Black
        Me.Labelnumresañ.Location = New System.Drawing.Point(1427, 21)
        Me.Labelnumresañ.Name = "Labelnumresañ"
        Me.Labelnumresañ.Size = New System.Drawing.Size(25, 25)
        Me.Labelnumresañ.TabIndex = 52
        Me.Labelnumresañ.Text = "0"
        '
        'Panel14
        '
        Me.Panel14.Controls.Add(Me.PictureBox1)
        Me.Panel14.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel14.Location = New System.Drawing.Point(1534, 0)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(83, 99)
        Me.Panel14.TabIndex = 69
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImage = My.Resources.Resources.door_windows
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox1.Location = New System.Drawing.Point(16, 7)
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
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(75, 21)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(437, 37)
        Me.Label9.TabIndex = 48
        Me.Label9.Text = "Añadir extras a una reserva"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(6, 3)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(77, 16)
        Me.Label2.TabIndex = 71
        Me.Label2.Text = "Productos"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.Location = New System.Drawing.Point(3, 3)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(147, 16)
        Me.Label16.TabIndex = 50
        Me.Label16.Text = "Productos Añadidos"
        '
        'Panel3
        '
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel3.Location = New System.Drawing.Point(1607, 99)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(10, 562)
        Me.Panel3.TabIndex = 7
        '
        'Panel5
        '
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel5.Location = New System.Drawing.Point(429, 99)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(10, 562)
        Me.Panel5.TabIndex = 13
        '
        'Panel8
        '
        Me.Panel8.Controls.Add(Me.DataGridViewaprod)
        Me.Panel8.Controls.Add(Me.Panel10)
        Me.Panel8.Controls.Add(Me.PanelCat)
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel8.Location = New System.Drawing.Point(439, 99)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(510, 562)
        Me.Panel8.TabIndex = 17
        '
        'DataGridViewaprod
        '
        Me.DataGridViewaprod.AllowUserToAddRows = False
        Me.DataGridViewaprod.AllowUserToDeleteRows = False
        Me.DataGridViewaprod.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DataGridViewaprod.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DataGridViewaprod.BackgroundColor = System.Drawing.Color.LightGray
        Me.DataGridViewaprod.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DataGridViewaprod.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.DataGridViewaprod.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.DarkSeaGreen
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewaprod.DefaultCellStyle = DataGridViewCellStyle4
        Me.DataGridViewaprod.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridViewaprod.EnableHeadersVisualStyles = False
        Me.DataGridViewaprod.Location = New System.Drawing.Point(0, 133)
        Me.DataGridViewaprod.Name = "DataGridViewaprod"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewaprod.RowHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.DataGridViewaprod.RowHeadersWidth = 30
        Me.DataGridViewaprod.Size = New System.Drawing.Size(510, 429)
        Me.DataGridViewaprod.TabIndex = 20
        '
        'Panel10
        '
        Me.Panel10.Controls.Add(Me.DateTimePickerañfech)
        Me.Panel10.Controls.Add(Me.Label2)
        Me.Panel10.Controls.Add(Me.Labelañfec)
        Me.Panel10.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel10.Location = New System.Drawing.Point(0, 108)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(510, 25)
        Me.Panel10.TabIndex = 19
        '
        'Labelañfec
        '
        Me.Labelañfec.AutoSize = True
        Me.Labelañfec.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Labelañfec.ForeColor = System.Drawing.Color.Black
        Me.Labelañfec.Location = New System.Drawing.Point(143, 4)
        Me.Labelañfec.Name = "Labelañfec"
        Me.Labelañfec.Size = New System.Drawing.Size(50, 16)
        Me.Labelañfec.TabIndex = 148
        Me.Labelañfec.Text = "Fecha"
        '
        'PanelCat
        '
        Me.PanelCat.AutoScroll = True
        Me.PanelCat.Controls.Add(Me.FlowLayoutPanelprod)
        Me.PanelCat.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelCat.Location = New System.Drawing.Point(0, 0)
        Me.PanelCat.Name = "PanelCat"
        Me.PanelCat.Size = New System.Drawing.Size(510, 108)
        Me.PanelCat.TabIndex = 17
        '
        'FlowLayoutPanelprod
        '
        Me.FlowLayoutPanelprod.AutoScroll = True
        Me.FlowLayoutPanelprod.AutoSize = True
        Me.FlowLayoutPanelprod.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanelprod.Location = New System.Drawing.Point(0, 0)
        Me.FlowLayoutPanelprod.Name = "FlowLayoutPanelprod"
        Me.FlowLayoutPanelprod.Size = New System.Drawing.Size(510, 108)
        Me.FlowLayoutPanelprod.TabIndex = 16
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.PictureBoxañañ)
        Me.Panel6.Controls.Add(Me.PictureBoxañel)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel6.Location = New System.Drawing.Point(949, 99)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(129, 562)
        Me.Panel6.TabIndex = 18
        '
        'PictureBoxañañ
        '
        Me.PictureBoxañañ.BackgroundImage = My.Resources.Resources.pasarverde
        Me.PictureBoxañañ.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBoxañañ.Location = New System.Drawing.Point(10, 93)
        Me.PictureBoxañañ.Name = "PictureBoxañañ"
        Me.PictureBoxañañ.Size = New System.Drawing.Size(94, 34)
        Me.PictureBoxañañ.TabIndex = 139
        Me.PictureBoxañañ.TabStop = False
        '
        'PictureBoxañel
        '
        Me.PictureBoxañel.BackgroundImage = My.Resources.Resources.pasarrojo
        Me.PictureBoxañel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBoxañel.Location = New System.Drawing.Point(10, 522)
        Me.PictureBoxañel.Name = "PictureBoxañel"
        Me.PictureBoxañel.Size = New System.Drawing.Size(94, 34)
        Me.PictureBoxañel.TabIndex = 138
        Me.PictureBoxañel.TabStop = False
        '
        'Panel11
        '
        Me.Panel11.Controls.Add(Me.Label16)
        Me.Panel11.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel11.Location = New System.Drawing.Point(1078, 99)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(529, 25)
        Me.Panel11.TabIndex = 20
        '
        'DataGridViewprodaña
        '
        Me.DataGridViewprodaña.AllowUserToAddRows = False
        Me.DataGridViewprodaña.AllowUserToDeleteRows = False
        Me.DataGridViewprodaña.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DataGridViewprodaña.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DataGridViewprodaña.BackgroundColor = System.Drawing.Color.LightGray
        Me.DataGridViewprodaña.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DataGridViewprodaña.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.DataGridViewprodaña.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.DarkSeaGreen
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewprodaña.DefaultCellStyle = DataGridViewCellStyle6
        Me.DataGridViewprodaña.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridViewprodaña.EnableHeadersVisualStyles = False
        Me.DataGridViewprodaña.Location = New System.Drawing.Point(1078, 124)
        Me.DataGridViewprodaña.Name = "DataGridViewprodaña"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewprodaña.RowHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.DataGridViewprodaña.RowHeadersWidth = 30
        Me.DataGridViewprodaña.Size = New System.Drawing.Size(529, 537)
        Me.DataGridViewprodaña.TabIndex = 21
        '
        'DateTimePickerañfech
        '
        Me.DateTimePickerañfech.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateTimePickerañfech.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePickerañfech.Location = New System.Drawing.Point(199, 1)
        Me.DateTimePickerañfech.Name = "DateTimePickerañfech"
        Me.DateTimePickerañfech.Size = New System.Drawing.Size(111, 21)
        Me.DateTimePickerañfech.TabIndex = 150
        '
        'AñadirExtras
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightGray
        Me.ClientSize = New System.Drawing.Size(1617, 708)
        Me.Controls.Add(Me.DataGridViewprodaña)
        Me.Controls.Add(Me.Panel11)
        Me.Controls.Add(Me.Panel6)
        Me.Controls.Add(Me.Panel8)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panelañhab)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "AñadirExtras"
        Me.Text = "Añadir Extras"
        Me.Panelañhab.ResumeLayout(False)
        CType(Me.DataGridViewgrahab, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel14.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel8.ResumeLayout(False)
        CType(Me.DataGridViewaprod, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel10.ResumeLayout(False)
        Me.Panel10.PerformLayout()
        Me.PanelCat.ResumeLayout(False)
        Me.PanelCat.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        CType(Me.PictureBoxañañ, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxañel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel11.ResumeLayout(False)
        Me.Panel11.PerformLayout()
        CType(Me.DataGridViewprodaña, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Panelañhab As Panel
    Friend WithEvents Panel2 As Panel
    Friend WithEvents Panel7 As Panel
    Friend WithEvents Label22 As Label
    Friend WithEvents Label17 As Label
    Friend WithEvents LabelNRTOTAL As Label
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Label2 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents Panel14 As Panel
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents Label16 As Label
    Friend WithEvents PictureBox3 As PictureBox
    Friend WithEvents Labelnumresañ As Label
    Friend WithEvents Label21 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents Panel3 As Panel
    Friend WithEvents Panel5 As Panel
    Friend WithEvents CheckBoxnrprecerrMR As CheckBox
    Friend WithEvents Panel8 As Panel
    Friend WithEvents Panel6 As Panel
    Friend WithEvents PictureBoxañañ As PictureBox
    Friend WithEvents PictureBoxañel As PictureBox
    Friend WithEvents PanelCat As Panel
    Friend WithEvents FlowLayoutPanelprod As FlowLayoutPanel
    Friend WithEvents Panel9 As Panel
    Friend WithEvents DataGridViewgrahab As DataGridView
    Friend WithEvents Panel4 As Panel
    Friend WithEvents DataGridViewaprod As DataGridView
    Friend WithEvents Panel10 As Panel
    Friend WithEvents Panel11 As Panel
    Friend WithEvents DataGridViewprodaña As DataGridView
    Friend WithEvents Labelinfo As Label
    Friend WithEvents Labelañfec As Label
    Friend WithEvents DateTimePickerañfech As DateTimePicker
End Class
