<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ControlAlbaranes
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ControlAlbaranes))
        Me.DataGridViconalb = New System.Windows.Forms.DataGridView()
        Me.FolderBrowserDialogch = New System.Windows.Forms.FolderBrowserDialog()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Panelpres = New System.Windows.Forms.Panel()
        Me.TextBoxbpres = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Panelprod = New System.Windows.Forms.Panel()
        Me.TextBoxbprod = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Panelprov = New System.Windows.Forms.Panel()
        Me.TextBoxbprov = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Panelalb = New System.Windows.Forms.Panel()
        Me.TextBoxalba = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.CheckBoxagrupalba = New System.Windows.Forms.CheckBox()
        Me.ComboBoxalbprod = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TextBoxalbaranc = New System.Windows.Forms.TextBox()
        Me.ComboBoxprovc = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.DateTimePickeralbhas = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePickeralbdes = New System.Windows.Forms.DateTimePicker()
        Me.PictureBox1CCLI = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        CType(Me.DataGridViconalb, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel8.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.Panelpres.SuspendLayout()
        Me.Panelprod.SuspendLayout()
        Me.Panelprov.SuspendLayout()
        Me.Panelalb.SuspendLayout()
        CType(Me.PictureBox1CCLI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DataGridViconalb
        '
        Me.DataGridViconalb.AllowUserToAddRows = False
        Me.DataGridViconalb.AllowUserToDeleteRows = False
        Me.DataGridViconalb.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DataGridViconalb.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DataGridViconalb.BackgroundColor = System.Drawing.Color.White
        Me.DataGridViconalb.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViconalb.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridViconalb.GridColor = System.Drawing.Color.White
        Me.DataGridViconalb.Location = New System.Drawing.Point(13, 223)
        Me.DataGridViconalb.Name = "DataGridViconalb"
        Me.DataGridViconalb.ReadOnly = True
        Me.DataGridViconalb.RowHeadersWidth = 35
        Me.DataGridViconalb.Size = New System.Drawing.Size(1288, 476)
        Me.DataGridViconalb.TabIndex = 61
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.LightGray
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel3.Location = New System.Drawing.Point(1301, 223)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(10, 476)
        Me.Panel3.TabIndex = 59
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(348, 68)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 291
        Me.Button1.Text = "Limpiar"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Panel8
        '
        Me.Panel8.Controls.Add(Me.PictureBox2)
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel8.Location = New System.Drawing.Point(1212, 0)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(99, 223)
        Me.Panel8.TabIndex = 285
        '
        'PictureBox2
        '
        Me.PictureBox2.BackgroundImage = My.Resources.Resources.door_windows
        Me.PictureBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox2.Location = New System.Drawing.Point(39, 9)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(54, 55)
        Me.PictureBox2.TabIndex = 284
        Me.PictureBox2.TabStop = False
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.LightGray
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel2.Font = New System.Drawing.Font("MV Boli", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel2.ForeColor = System.Drawing.Color.Black
        Me.Panel2.Location = New System.Drawing.Point(0, 223)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(13, 476)
        Me.Panel2.TabIndex = 58
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.LightGray
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 699)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1311, 27)
        Me.Panel1.TabIndex = 57
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.LightGray
        Me.Panel4.Controls.Add(Me.Panel5)
        Me.Panel4.Controls.Add(Me.CheckBoxagrupalba)
        Me.Panel4.Controls.Add(Me.ComboBoxalbprod)
        Me.Panel4.Controls.Add(Me.Label13)
        Me.Panel4.Controls.Add(Me.Label5)
        Me.Panel4.Controls.Add(Me.TextBoxalbaranc)
        Me.Panel4.Controls.Add(Me.ComboBoxprovc)
        Me.Panel4.Controls.Add(Me.Label3)
        Me.Panel4.Controls.Add(Me.DateTimePickeralbhas)
        Me.Panel4.Controls.Add(Me.DateTimePickeralbdes)
        Me.Panel4.Controls.Add(Me.Button1)
        Me.Panel4.Controls.Add(Me.Panel8)
        Me.Panel4.Controls.Add(Me.PictureBox1CCLI)
        Me.Panel4.Controls.Add(Me.Label1)
        Me.Panel4.Controls.Add(Me.PictureBox4)
        Me.Panel4.Controls.Add(Me.Label2)
        Me.Panel4.Controls.Add(Me.PictureBox1)
        Me.Panel4.Controls.Add(Me.Label18)
        Me.Panel4.Controls.Add(Me.Label9)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(1311, 223)
        Me.Panel4.TabIndex = 60
        '
        'Panel5
        '
        Me.Panel5.AutoSize = True
        Me.Panel5.BackColor = System.Drawing.Color.Silver
        Me.Panel5.Controls.Add(Me.Panel9)
        Me.Panel5.Controls.Add(Me.Panelpres)
        Me.Panel5.Controls.Add(Me.Panelprod)
        Me.Panel5.Controls.Add(Me.Panelprov)
        Me.Panel5.Controls.Add(Me.Panelalb)
        Me.Panel5.Location = New System.Drawing.Point(92, 181)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(481, 39)
        Me.Panel5.TabIndex = 301
        '
        'Panel9
        '
        Me.Panel9.Controls.Add(Me.Button2)
        Me.Panel9.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel9.Location = New System.Drawing.Point(400, 0)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(81, 39)
        Me.Panel9.TabIndex = 315
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(3, 12)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 23)
        Me.Button2.TabIndex = 310
        Me.Button2.Text = "Limpiar"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Panelpres
        '
        Me.Panelpres.Controls.Add(Me.TextBoxbpres)
        Me.Panelpres.Controls.Add(Me.Label8)
        Me.Panelpres.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panelpres.Location = New System.Drawing.Point(295, 0)
        Me.Panelpres.Name = "Panelpres"
        Me.Panelpres.Size = New System.Drawing.Size(105, 39)
        Me.Panelpres.TabIndex = 314
        '
        'TextBoxbpres
        '
        Me.TextBoxbpres.Location = New System.Drawing.Point(6, 16)
        Me.TextBoxbpres.Name = "TextBoxbpres"
        Me.TextBoxbpres.Size = New System.Drawing.Size(82, 20)
        Me.TextBoxbpres.TabIndex = 309
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(6, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(69, 13)
        Me.Label8.TabIndex = 308
        Me.Label8.Text = "Presentación"
        '
        'Panelprod
        '
        Me.Panelprod.Controls.Add(Me.TextBoxbprod)
        Me.Panelprod.Controls.Add(Me.Label7)
        Me.Panelprod.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panelprod.Location = New System.Drawing.Point(192, 0)
        Me.Panelprod.Name = "Panelprod"
        Me.Panelprod.Size = New System.Drawing.Size(103, 39)
        Me.Panelprod.TabIndex = 313
        '
        'TextBoxbprod
        '
        Me.TextBoxbprod.Location = New System.Drawing.Point(6, 16)
        Me.TextBoxbprod.Name = "TextBoxbprod"
        Me.TextBoxbprod.Size = New System.Drawing.Size(82, 20)
        Me.TextBoxbprod.TabIndex = 307
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(6, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(55, 13)
        Me.Label7.TabIndex = 306
        Me.Label7.Text = "Productos"
        '
        'Panelprov
        '
        Me.Panelprov.Controls.Add(Me.TextBoxbprov)
        Me.Panelprov.Controls.Add(Me.Label6)
        Me.Panelprov.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panelprov.Location = New System.Drawing.Point(95, 0)
        Me.Panelprov.Name = "Panelprov"
        Me.Panelprov.Size = New System.Drawing.Size(97, 39)
        Me.Panelprov.TabIndex = 312
        '
        'TextBoxbprov
        '
        Me.TextBoxbprov.Location = New System.Drawing.Point(3, 16)
        Me.TextBoxbprov.Name = "TextBoxbprov"
        Me.TextBoxbprov.Size = New System.Drawing.Size(82, 20)
        Me.TextBoxbprov.TabIndex = 305
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(3, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(67, 13)
        Me.Label6.TabIndex = 304
        Me.Label6.Text = "Proveedores"
        '
        'Panelalb
        '
        Me.Panelalb.Controls.Add(Me.TextBoxalba)
        Me.Panelalb.Controls.Add(Me.Label4)
        Me.Panelalb.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panelalb.Location = New System.Drawing.Point(0, 0)
        Me.Panelalb.Name = "Panelalb"
        Me.Panelalb.Size = New System.Drawing.Size(95, 39)
        Me.Panelalb.TabIndex = 311
        '
        'TextBoxalba
        '
        Me.TextBoxalba.Location = New System.Drawing.Point(3, 16)
        Me.TextBoxalba.Name = "TextBoxalba"
        Me.TextBoxalba.Size = New System.Drawing.Size(82, 20)
        Me.TextBoxalba.TabIndex = 303
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(3, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(54, 13)
        Me.Label4.TabIndex = 302
        Me.Label4.Text = "Albaranes"
        '
        'CheckBoxagrupalba
        '
        Me.CheckBoxagrupalba.AutoSize = True
        Me.CheckBoxagrupalba.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxagrupalba.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxagrupalba.Location = New System.Drawing.Point(348, 142)
        Me.CheckBoxagrupalba.Name = "CheckBoxagrupalba"
        Me.CheckBoxagrupalba.Size = New System.Drawing.Size(183, 20)
        Me.CheckBoxagrupalba.TabIndex = 300
        Me.CheckBoxagrupalba.Text = "Agrupar por albaranes"
        Me.CheckBoxagrupalba.UseVisualStyleBackColor = True
        '
        'ComboBoxalbprod
        '
        Me.ComboBoxalbprod.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.ComboBoxalbprod.FormattingEnabled = True
        Me.ComboBoxalbprod.Location = New System.Drawing.Point(348, 110)
        Me.ComboBoxalbprod.Name = "ComboBoxalbprod"
        Me.ComboBoxalbprod.Size = New System.Drawing.Size(523, 24)
        Me.ComboBoxalbprod.TabIndex = 298
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(348, 94)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(70, 16)
        Me.Label13.TabIndex = 299
        Me.Label13.Text = "Producto"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(231, 44)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(62, 16)
        Me.Label5.TabIndex = 297
        Me.Label5.Text = "Albarán"
        '
        'TextBoxalbaranc
        '
        Me.TextBoxalbaranc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.TextBoxalbaranc.Location = New System.Drawing.Point(235, 68)
        Me.TextBoxalbaranc.MaxLength = 20
        Me.TextBoxalbaranc.Name = "TextBoxalbaranc"
        Me.TextBoxalbaranc.Size = New System.Drawing.Size(107, 22)
        Me.TextBoxalbaranc.TabIndex = 296
        '
        'ComboBoxprovc
        '
        Me.ComboBoxprovc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.ComboBoxprovc.FormattingEnabled = True
        Me.ComboBoxprovc.Location = New System.Drawing.Point(32, 110)
        Me.ComboBoxprovc.Name = "ComboBoxprovc"
        Me.ComboBoxprovc.Size = New System.Drawing.Size(310, 24)
        Me.ComboBoxprovc.TabIndex = 294
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(29, 94)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(139, 16)
        Me.Label3.TabIndex = 295
        Me.Label3.Text = "Nombre proveedor"
        '
        'DateTimePickeralbhas
        '
        Me.DateTimePickeralbhas.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.DateTimePickeralbhas.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePickeralbhas.Location = New System.Drawing.Point(133, 68)
        Me.DateTimePickeralbhas.Name = "DateTimePickeralbhas"
        Me.DateTimePickeralbhas.Size = New System.Drawing.Size(95, 21)
        Me.DateTimePickeralbhas.TabIndex = 293
        '
        'DateTimePickeralbdes
        '
        Me.DateTimePickeralbdes.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.DateTimePickeralbdes.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePickeralbdes.Location = New System.Drawing.Point(32, 68)
        Me.DateTimePickeralbdes.Name = "DateTimePickeralbdes"
        Me.DateTimePickeralbdes.Size = New System.Drawing.Size(95, 21)
        Me.DateTimePickeralbdes.TabIndex = 292
        '
        'PictureBox1CCLI
        '
        Me.PictureBox1CCLI.BackgroundImage = My.Resources.Resources.excelgris2
        Me.PictureBox1CCLI.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox1CCLI.Location = New System.Drawing.Point(926, 96)
        Me.PictureBox1CCLI.Name = "PictureBox1CCLI"
        Me.PictureBox1CCLI.Size = New System.Drawing.Size(48, 40)
        Me.PictureBox1CCLI.TabIndex = 280
        Me.PictureBox1CCLI.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(12, 202)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(79, 16)
        Me.Label1.TabIndex = 68
        Me.Label1.Text = "Albaranes"
        '
        'PictureBox4
        '
        Me.PictureBox4.BackgroundImage = My.Resources.Resources.logocruzg2
        Me.PictureBox4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox4.Location = New System.Drawing.Point(14, 9)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(37, 42)
        Me.PictureBox4.TabIndex = 67
        Me.PictureBox4.TabStop = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(60, 47)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(54, 16)
        Me.Label2.TabIndex = 53
        Me.Label2.Text = "Desde"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImage = My.Resources.Resources.BTNNEGROBuscar
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox1.Location = New System.Drawing.Point(430, 55)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(109, 32)
        Me.PictureBox1.TabIndex = 34
        Me.PictureBox1.TabStop = False
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.Location = New System.Drawing.Point(157, 46)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(49, 16)
        Me.Label18.TabIndex = 48
        Me.Label18.Text = "Hasta"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(57, 9)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(220, 29)
        Me.Label9.TabIndex = 46
        Me.Label9.Text = "Control albaranes"
        '
        'ControlAlbaranes
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1311, 726)
        Me.Controls.Add(Me.DataGridViconalb)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel4)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "ControlAlbaranes"
        Me.Text = "Control Albaranes"
        CType(Me.DataGridViconalb, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel8.ResumeLayout(False)
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel9.ResumeLayout(False)
        Me.Panelpres.ResumeLayout(False)
        Me.Panelpres.PerformLayout()
        Me.Panelprod.ResumeLayout(False)
        Me.Panelprod.PerformLayout()
        Me.Panelprov.ResumeLayout(False)
        Me.Panelprov.PerformLayout()
        Me.Panelalb.ResumeLayout(False)
        Me.Panelalb.PerformLayout()
        CType(Me.PictureBox1CCLI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DataGridViconalb As DataGridView
    Friend WithEvents FolderBrowserDialogch As FolderBrowserDialog
    Friend WithEvents Panel3 As Panel
    Friend WithEvents PictureBox2 As PictureBox
    Friend WithEvents Button1 As Button
    Friend WithEvents Panel8 As Panel
    Friend WithEvents PictureBox1CCLI As PictureBox
    Friend WithEvents Panel2 As Panel
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Panel4 As Panel
    Friend WithEvents Label1 As Label
    Friend WithEvents PictureBox4 As PictureBox
    Friend WithEvents Label2 As Label
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents Label18 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents DateTimePickeralbhas As DateTimePicker
    Friend WithEvents DateTimePickeralbdes As DateTimePicker
    Friend WithEvents ComboBoxprovc As ComboBox
    Friend WithEvents Label3 As Label
    Friend WithEvents ComboBoxalbprod As ComboBox
    Friend WithEvents Label13 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents TextBoxalbaranc As TextBox
    Friend WithEvents CheckBoxagrupalba As CheckBox
    Friend WithEvents Panel5 As Panel
    Friend WithEvents TextBoxbpres As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents TextBoxbprod As TextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents TextBoxbprov As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents TextBoxalba As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents Button2 As Button
    Friend WithEvents Panel9 As Panel
    Friend WithEvents Panelpres As Panel
    Friend WithEvents Panelprod As Panel
    Friend WithEvents Panelprov As Panel
    Friend WithEvents Panelalb As Panel
End Class
