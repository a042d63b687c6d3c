<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GestionReservas2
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
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(GestionReservas2))
        Me.DataGridViewgrdetalle = New System.Windows.Forms.DataGridView()
        Me.Labelgrres = New System.Windows.Forms.Label()
        Me.Labelgrfactura = New System.Windows.Forms.Label()
        Me.Labeldrtotal = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.FolderBrowserDialogfac = New System.Windows.Forms.FolderBrowserDialog()
        Me.PrintDocumentpase = New System.Drawing.Printing.PrintDocument()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.CheckBoxgrpendpago = New System.Windows.Forms.CheckBox()
        Me.Panel14 = New System.Windows.Forms.Panel()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.DataGridViewgrreservas = New System.Windows.Forms.DataGridView()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Panel12 = New System.Windows.Forms.Panel()
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePickerNRFIN2 = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePickerNRINI2 = New System.Windows.Forms.DateTimePicker()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TextBoxgrresbus = New System.Windows.Forms.TextBox()
        Me.ComboBoxrtcontrolgrs = New System.Windows.Forms.ComboBox()
        Me.PictureBoxgract = New System.Windows.Forms.PictureBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TextBoxNomBus = New System.Windows.Forms.TextBox()
        Me.TextBoxbushab = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.MaskedTextBoxfinbus = New System.Windows.Forms.MaskedTextBox()
        Me.MaskedTextBoxCont = New System.Windows.Forms.MaskedTextBox()
        Me.MaskedTextBoxinibus = New System.Windows.Forms.MaskedTextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.ComboBoxrtcontrolgr = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PictureBoxmodres = New System.Windows.Forms.PictureBox()
        Me.PictureBoxgreli = New System.Windows.Forms.PictureBox()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PictureBoxgrreasig = New System.Windows.Forms.PictureBox()
        Me.PictureBoxCrearPDF = New System.Windows.Forms.PictureBox()
        Me.PictureBoxgrasig = New System.Windows.Forms.PictureBox()
        Me.Panel8 = New System.Windows.Forms.Panel()
        CType(Me.DataGridViewgrdetalle, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel7.SuspendLayout()
        Me.Panel14.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel5.SuspendLayout()
        CType(Me.DataGridViewgrreservas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel6.SuspendLayout()
        Me.Panel12.SuspendLayout()
        CType(Me.PictureBoxgract, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxmodres, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxgreli, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxgrreasig, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxCrearPDF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxgrasig, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DataGridViewgrdetalle
        '
        Me.DataGridViewgrdetalle.AllowUserToAddRows = False
        Me.DataGridViewgrdetalle.AllowUserToDeleteRows = False
        Me.DataGridViewgrdetalle.BackgroundColor = System.Drawing.Color.LightGray
        Me.DataGridViewgrdetalle.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DataGridViewgrdetalle.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.DataGridViewgrdetalle.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle18.BackColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle18.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle18.SelectionBackColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle18.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle18.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewgrdetalle.DefaultCellStyle = DataGridViewCellStyle18
        Me.DataGridViewgrdetalle.Dock = System.Windows.Forms.DockStyle.Left
        Me.DataGridViewgrdetalle.EnableHeadersVisualStyles = False
        Me.DataGridViewgrdetalle.Location = New System.Drawing.Point(10, 550)
        Me.DataGridViewgrdetalle.Name = "DataGridViewgrdetalle"
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle19.BackColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle19.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle19.SelectionBackColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle19.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle19.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewgrdetalle.RowHeadersDefaultCellStyle = DataGridViewCellStyle19
        Me.DataGridViewgrdetalle.RowHeadersWidth = 30
        Me.DataGridViewgrdetalle.Size = New System.Drawing.Size(1059, 310)
        Me.DataGridViewgrdetalle.TabIndex = 19
        '
        'Labelgrres
        '
        Me.Labelgrres.AutoSize = True
        Me.Labelgrres.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Labelgrres.ForeColor = System.Drawing.Color.Black
        Me.Labelgrres.Location = New System.Drawing.Point(683, 42)
        Me.Labelgrres.Name = "Labelgrres"
        Me.Labelgrres.Size = New System.Drawing.Size(21, 24)
        Me.Labelgrres.TabIndex = 55
        Me.Labelgrres.Text = "0"
        Me.Labelgrres.Visible = False
        '
        'Labelgrfactura
        '
        Me.Labelgrfactura.AutoSize = True
        Me.Labelgrfactura.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Labelgrfactura.ForeColor = System.Drawing.Color.Black
        Me.Labelgrfactura.Location = New System.Drawing.Point(520, 42)
        Me.Labelgrfactura.Name = "Labelgrfactura"
        Me.Labelgrfactura.Size = New System.Drawing.Size(137, 24)
        Me.Labelgrfactura.TabIndex = 53
        Me.Labelgrfactura.Text = "Datos reserva"
        Me.Labelgrfactura.Visible = False
        '
        'Labeldrtotal
        '
        Me.Labeldrtotal.AutoSize = True
        Me.Labeldrtotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Labeldrtotal.ForeColor = System.Drawing.Color.Black
        Me.Labeldrtotal.Location = New System.Drawing.Point(842, 48)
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
        Me.Label3.Location = New System.Drawing.Point(791, 48)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(48, 16)
        Me.Label3.TabIndex = 51
        Me.Label3.Text = "Total "
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(2, 3)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(245, 25)
        Me.Label2.TabIndex = 50
        Me.Label2.Text = "Huéspedes asignados"
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.Label6)
        Me.Panel7.Controls.Add(Me.Label4)
        Me.Panel7.Controls.Add(Me.TextBox1)
        Me.Panel7.Controls.Add(Me.TextBox2)
        Me.Panel7.Controls.Add(Me.Labelgrres)
        Me.Panel7.Controls.Add(Me.Labelgrfactura)
        Me.Panel7.Controls.Add(Me.Labeldrtotal)
        Me.Panel7.Controls.Add(Me.Label3)
        Me.Panel7.Controls.Add(Me.Label2)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel7.Location = New System.Drawing.Point(10, 469)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(1737, 81)
        Me.Panel7.TabIndex = 18
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(97, 37)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(71, 16)
        Me.Label6.TabIndex = 59
        Me.Label6.Text = "Huesped"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(7, 37)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(83, 16)
        Me.Label4.TabIndex = 58
        Me.Label4.Text = "Habitación"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(23, 58)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(51, 20)
        Me.TextBox1.TabIndex = 56
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(100, 58)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(174, 20)
        Me.TextBox2.TabIndex = 57
        '
        'CheckBoxgrpendpago
        '
        Me.CheckBoxgrpendpago.AutoSize = True
        Me.CheckBoxgrpendpago.Checked = True
        Me.CheckBoxgrpendpago.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxgrpendpago.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxgrpendpago.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxgrpendpago.Location = New System.Drawing.Point(1015, 42)
        Me.CheckBoxgrpendpago.Name = "CheckBoxgrpendpago"
        Me.CheckBoxgrpendpago.Size = New System.Drawing.Size(199, 20)
        Me.CheckBoxgrpendpago.TabIndex = 50
        Me.CheckBoxgrpendpago.Text = "Incluir reservas pagadas"
        Me.CheckBoxgrpendpago.UseVisualStyleBackColor = True
        '
        'Panel14
        '
        Me.Panel14.Controls.Add(Me.PictureBox2)
        Me.Panel14.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel14.Location = New System.Drawing.Point(1673, 0)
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
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.DataGridViewgrreservas)
        Me.Panel5.Controls.Add(Me.Panel6)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel5.Location = New System.Drawing.Point(10, 68)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(1737, 401)
        Me.Panel5.TabIndex = 17
        '
        'DataGridViewgrreservas
        '
        Me.DataGridViewgrreservas.AllowUserToAddRows = False
        Me.DataGridViewgrreservas.AllowUserToDeleteRows = False
        Me.DataGridViewgrreservas.AllowUserToOrderColumns = True
        Me.DataGridViewgrreservas.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DataGridViewgrreservas.BackgroundColor = System.Drawing.Color.LightGray
        Me.DataGridViewgrreservas.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DataGridViewgrreservas.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle20.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle20.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle20.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle20.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle20.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewgrreservas.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle20
        Me.DataGridViewgrreservas.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle21.BackColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle21.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle21.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle21.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle21.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewgrreservas.DefaultCellStyle = DataGridViewCellStyle21
        Me.DataGridViewgrreservas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridViewgrreservas.EnableHeadersVisualStyles = False
        Me.DataGridViewgrreservas.Location = New System.Drawing.Point(0, 71)
        Me.DataGridViewgrreservas.Name = "DataGridViewgrreservas"
        Me.DataGridViewgrreservas.ReadOnly = True
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle22.BackColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle22.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle22.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle22.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle22.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewgrreservas.RowHeadersDefaultCellStyle = DataGridViewCellStyle22
        Me.DataGridViewgrreservas.RowHeadersWidth = 20
        Me.DataGridViewgrreservas.Size = New System.Drawing.Size(1737, 330)
        Me.DataGridViewgrreservas.TabIndex = 6
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.Panel12)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel6.Location = New System.Drawing.Point(0, 0)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(1737, 71)
        Me.Panel6.TabIndex = 0
        '
        'Panel12
        '
        Me.Panel12.BackColor = System.Drawing.Color.Silver
        Me.Panel12.Controls.Add(Me.DateTimePicker1)
        Me.Panel12.Controls.Add(Me.DateTimePickerNRFIN2)
        Me.Panel12.Controls.Add(Me.DateTimePickerNRINI2)
        Me.Panel12.Controls.Add(Me.CheckBoxgrpendpago)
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
        Me.Panel12.Size = New System.Drawing.Size(1250, 71)
        Me.Panel12.TabIndex = 66
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePicker1.Location = New System.Drawing.Point(633, 43)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Size = New System.Drawing.Size(107, 21)
        Me.DateTimePicker1.TabIndex = 71
        '
        'DateTimePickerNRFIN2
        '
        Me.DateTimePickerNRFIN2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateTimePickerNRFIN2.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePickerNRFIN2.Location = New System.Drawing.Point(460, 44)
        Me.DateTimePickerNRFIN2.Name = "DateTimePickerNRFIN2"
        Me.DateTimePickerNRFIN2.Size = New System.Drawing.Size(107, 21)
        Me.DateTimePickerNRFIN2.TabIndex = 70
        '
        'DateTimePickerNRINI2
        '
        Me.DateTimePickerNRINI2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateTimePickerNRINI2.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePickerNRINI2.Location = New System.Drawing.Point(297, 44)
        Me.DateTimePickerNRINI2.Name = "DateTimePickerNRINI2"
        Me.DateTimePickerNRINI2.Size = New System.Drawing.Size(107, 21)
        Me.DateTimePickerNRINI2.TabIndex = 69
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(803, 43)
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
        Me.TextBoxgrresbus.Location = New System.Drawing.Point(14, 45)
        Me.TextBoxgrresbus.Name = "TextBoxgrresbus"
        Me.TextBoxgrresbus.Size = New System.Drawing.Size(51, 20)
        Me.TextBoxgrresbus.TabIndex = 0
        '
        'ComboBoxrtcontrolgrs
        '
        Me.ComboBoxrtcontrolgrs.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxrtcontrolgrs.FormattingEnabled = True
        Me.ComboBoxrtcontrolgrs.Items.AddRange(New Object() {"=", ">=", ">", "<=", "<", "<>"})
        Me.ComboBoxrtcontrolgrs.Location = New System.Drawing.Point(415, 44)
        Me.ComboBoxrtcontrolgrs.Name = "ComboBoxrtcontrolgrs"
        Me.ComboBoxrtcontrolgrs.Size = New System.Drawing.Size(39, 20)
        Me.ComboBoxrtcontrolgrs.TabIndex = 4
        Me.ComboBoxrtcontrolgrs.Text = "="
        '
        'PictureBoxgract
        '
        Me.PictureBoxgract.BackgroundImage = My.Resources.Resources.blarActualizar
        Me.PictureBoxgract.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBoxgract.Location = New System.Drawing.Point(888, 27)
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
        Me.Label14.Location = New System.Drawing.Point(743, 22)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(73, 16)
        Me.Label14.TabIndex = 65
        Me.Label14.Text = "Habitación"
        '
        'TextBoxNomBus
        '
        Me.TextBoxNomBus.Location = New System.Drawing.Point(71, 45)
        Me.TextBoxNomBus.Name = "TextBoxNomBus"
        Me.TextBoxNomBus.Size = New System.Drawing.Size(174, 20)
        Me.TextBoxNomBus.TabIndex = 1
        '
        'TextBoxbushab
        '
        Me.TextBoxbushab.Location = New System.Drawing.Point(746, 43)
        Me.TextBoxbushab.Name = "TextBoxbushab"
        Me.TextBoxbushab.Size = New System.Drawing.Size(51, 20)
        Me.TextBoxbushab.TabIndex = 7
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(640, 23)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(46, 16)
        Me.Label12.TabIndex = 62
        Me.Label12.Text = "Fecha"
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
        Me.Label5.Location = New System.Drawing.Point(643, 5)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(155, 16)
        Me.Label5.TabIndex = 59
        Me.Label5.Text = "Que la reserva contenga"
        '
        'MaskedTextBoxfinbus
        '
        Me.MaskedTextBoxfinbus.Location = New System.Drawing.Point(484, 4)
        Me.MaskedTextBoxfinbus.Mask = "00/00/0000"
        Me.MaskedTextBoxfinbus.Name = "MaskedTextBoxfinbus"
        Me.MaskedTextBoxfinbus.Size = New System.Drawing.Size(71, 20)
        Me.MaskedTextBoxfinbus.TabIndex = 5
        Me.MaskedTextBoxfinbus.ValidatingType = GetType(Date)
        '
        'MaskedTextBoxCont
        '
        Me.MaskedTextBoxCont.Location = New System.Drawing.Point(1045, 6)
        Me.MaskedTextBoxCont.Mask = "00/00/0000"
        Me.MaskedTextBoxCont.Name = "MaskedTextBoxCont"
        Me.MaskedTextBoxCont.Size = New System.Drawing.Size(71, 20)
        Me.MaskedTextBoxCont.TabIndex = 6
        Me.MaskedTextBoxCont.ValidatingType = GetType(Date)
        '
        'MaskedTextBoxinibus
        '
        Me.MaskedTextBoxinibus.Location = New System.Drawing.Point(407, 5)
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
        Me.Label10.Location = New System.Drawing.Point(460, 27)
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
        Me.ComboBoxrtcontrolgr.Location = New System.Drawing.Point(252, 44)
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
        Me.Label7.Location = New System.Drawing.Point(297, 26)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(55, 16)
        Me.Label7.TabIndex = 60
        Me.Label7.Text = "Entrada"
        '
        'Panel4
        '
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel4.Location = New System.Drawing.Point(1747, 68)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(10, 792)
        Me.Panel4.TabIndex = 16
        '
        'Panel3
        '
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel3.Location = New System.Drawing.Point(10, 860)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1747, 10)
        Me.Panel3.TabIndex = 15
        '
        'Panel2
        '
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel2.Location = New System.Drawing.Point(0, 68)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(10, 802)
        Me.Panel2.TabIndex = 14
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
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.PictureBox3)
        Me.Panel1.Controls.Add(Me.Panel14)
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Controls.Add(Me.PictureBoxmodres)
        Me.Panel1.Controls.Add(Me.PictureBoxgreli)
        Me.Panel1.Controls.Add(Me.PictureBox4)
        Me.Panel1.Controls.Add(Me.PictureBoxgrreasig)
        Me.Panel1.Controls.Add(Me.PictureBoxCrearPDF)
        Me.Panel1.Controls.Add(Me.PictureBoxgrasig)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1757, 68)
        Me.Panel1.TabIndex = 13
        '
        'PictureBox3
        '
        Me.PictureBox3.BackgroundImage = My.Resources.Resources.BTNNEGROae
        Me.PictureBox3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox3.Location = New System.Drawing.Point(1251, 22)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(128, 40)
        Me.PictureBox3.TabIndex = 69
        Me.PictureBox3.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImage = My.Resources.Resources.BTNNEGROimptik
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox1.Location = New System.Drawing.Point(1132, 22)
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
        Me.PictureBoxgreli.BackgroundImage = My.Resources.Resources.BTNROJOreserva
        Me.PictureBoxgreli.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBoxgreli.Location = New System.Drawing.Point(1385, 33)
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
        Me.PictureBoxgrreasig.BackgroundImage = My.Resources.Resources.BTNLARGOreasignar
        Me.PictureBoxgrreasig.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBoxgrreasig.Location = New System.Drawing.Point(610, 22)
        Me.PictureBoxgrreasig.Name = "PictureBoxgrreasig"
        Me.PictureBoxgrreasig.Size = New System.Drawing.Size(188, 40)
        Me.PictureBoxgrreasig.TabIndex = 52
        Me.PictureBoxgrreasig.TabStop = False
        '
        'PictureBoxCrearPDF
        '
        Me.PictureBoxCrearPDF.BackgroundImage = My.Resources.Resources.BTNNEGROfacturacion
        Me.PictureBoxCrearPDF.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBoxCrearPDF.Location = New System.Drawing.Point(998, 22)
        Me.PictureBoxCrearPDF.Name = "PictureBoxCrearPDF"
        Me.PictureBoxCrearPDF.Size = New System.Drawing.Size(128, 40)
        Me.PictureBoxCrearPDF.TabIndex = 52
        Me.PictureBoxCrearPDF.TabStop = False
        '
        'PictureBoxgrasig
        '
        Me.PictureBoxgrasig.BackgroundImage = My.Resources.Resources.BTNLARGOasighuesp
        Me.PictureBoxgrasig.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBoxgrasig.Location = New System.Drawing.Point(416, 22)
        Me.PictureBoxgrasig.Name = "PictureBoxgrasig"
        Me.PictureBoxgrasig.Size = New System.Drawing.Size(188, 40)
        Me.PictureBoxgrasig.TabIndex = 51
        Me.PictureBoxgrasig.TabStop = False
        '
        'Panel8
        '
        Me.Panel8.BackColor = System.Drawing.Color.Silver
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel8.Location = New System.Drawing.Point(1069, 550)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(10, 310)
        Me.Panel8.TabIndex = 20
        '
        'GestionReservas2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightGray
        Me.ClientSize = New System.Drawing.Size(1757, 870)
        Me.Controls.Add(Me.Panel8)
        Me.Controls.Add(Me.DataGridViewgrdetalle)
        Me.Controls.Add(Me.Panel7)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "GestionReservas2"
        Me.Text = "Gestión Reservas2"
        CType(Me.DataGridViewgrdetalle, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.Panel14.ResumeLayout(False)
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel5.ResumeLayout(False)
        CType(Me.DataGridViewgrreservas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel6.ResumeLayout(False)
        Me.Panel12.ResumeLayout(False)
        Me.Panel12.PerformLayout()
        CType(Me.PictureBoxgract, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxmodres, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxgreli, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxgrreasig, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxCrearPDF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxgrasig, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents DataGridViewgrdetalle As DataGridView
    Friend WithEvents Labelgrres As Label
    Friend WithEvents Labelgrfactura As Label
    Friend WithEvents Labeldrtotal As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents FolderBrowserDialogfac As FolderBrowserDialog
    Friend WithEvents PrintDocumentpase As Printing.PrintDocument
    Friend WithEvents Panel7 As Panel
    Friend WithEvents CheckBoxgrpendpago As CheckBox
    Friend WithEvents PictureBox3 As PictureBox
    Friend WithEvents Panel14 As Panel
    Friend WithEvents PictureBox2 As PictureBox
    Friend WithEvents Panel5 As Panel
    Friend WithEvents DataGridViewgrreservas As DataGridView
    Friend WithEvents Panel6 As Panel
    Friend WithEvents Panel12 As Panel
    Friend WithEvents Button1 As Button
    Friend WithEvents Label16 As Label
    Friend WithEvents TextBoxgrresbus As TextBox
    Friend WithEvents ComboBoxrtcontrolgrs As ComboBox
    Friend WithEvents PictureBoxgract As PictureBox
    Friend WithEvents Label14 As Label
    Friend WithEvents TextBoxNomBus As TextBox
    Friend WithEvents TextBoxbushab As TextBox
    Friend WithEvents Label12 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents Label13 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents MaskedTextBoxfinbus As MaskedTextBox
    Friend WithEvents MaskedTextBoxCont As MaskedTextBox
    Friend WithEvents MaskedTextBoxinibus As MaskedTextBox
    Friend WithEvents Label10 As Label
    Friend WithEvents ComboBoxrtcontrolgr As ComboBox
    Friend WithEvents Label7 As Label
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents PictureBoxmodres As PictureBox
    Friend WithEvents PictureBoxgreli As PictureBox
    Friend WithEvents PictureBox4 As PictureBox
    Friend WithEvents PictureBoxgrreasig As PictureBox
    Friend WithEvents Panel4 As Panel
    Friend WithEvents Panel3 As Panel
    Friend WithEvents Panel2 As Panel
    Friend WithEvents PictureBoxCrearPDF As PictureBox
    Friend WithEvents PictureBoxgrasig As PictureBox
    Friend WithEvents Label9 As Label
    Friend WithEvents Panel1 As Panel
    Friend WithEvents DateTimePickerNRFIN2 As DateTimePicker
    Friend WithEvents DateTimePickerNRINI2 As DateTimePicker
    Friend WithEvents Panel8 As Panel
    Friend WithEvents Label6 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents TextBox2 As TextBox
    Friend WithEvents DateTimePicker1 As DateTimePicker
End Class
