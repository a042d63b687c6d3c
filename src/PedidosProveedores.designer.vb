<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PedidosProveedores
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PedidosProveedores))
        Me.DataGridViewnprod = New System.Windows.Forms.DataGridView()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.DataGridViewtotped = New System.Windows.Forms.DataGridView()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Panelpres = New System.Windows.Forms.Panel()
        Me.TextBoxbpres2 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Panelprod = New System.Windows.Forms.Panel()
        Me.TextBoxbprod2 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextBoxalbaran = New System.Windows.Forms.TextBox()
        Me.DateTimePickerahnap = New System.Windows.Forms.DateTimePicker()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.ComboBoxprov = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBoxguapro = New System.Windows.Forms.PictureBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TextBoxdto = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.TextBoxpdcant = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.PictureBoxañel = New System.Windows.Forms.PictureBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.PictureBoxañañ = New System.Windows.Forms.PictureBox()
        Me.TextBoxprecio = New System.Windows.Forms.TextBox()
        Me.DataGridViewañaped = New System.Windows.Forms.DataGridView()
        CType(Me.DataGridViewnprod, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.DataGridViewtotped, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel6.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel9.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.Panelpres.SuspendLayout()
        Me.Panelprod.SuspendLayout()
        Me.Panel8.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxguapro, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel5.SuspendLayout()
        CType(Me.PictureBoxañel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxañañ, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridViewañaped, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DataGridViewnprod
        '
        Me.DataGridViewnprod.AllowUserToAddRows = False
        Me.DataGridViewnprod.AllowUserToDeleteRows = False
        Me.DataGridViewnprod.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DataGridViewnprod.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DataGridViewnprod.BackgroundColor = System.Drawing.Color.White
        Me.DataGridViewnprod.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViewnprod.Dock = System.Windows.Forms.DockStyle.Left
        Me.DataGridViewnprod.EnableHeadersVisualStyles = False
        Me.DataGridViewnprod.GridColor = System.Drawing.Color.White
        Me.DataGridViewnprod.Location = New System.Drawing.Point(10, 108)
        Me.DataGridViewnprod.Name = "DataGridViewnprod"
        Me.DataGridViewnprod.RowHeadersWidth = 30
        Me.DataGridViewnprod.Size = New System.Drawing.Size(838, 409)
        Me.DataGridViewnprod.TabIndex = 28
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.LightGray
        Me.Panel1.Controls.Add(Me.DataGridViewtotped)
        Me.Panel1.Controls.Add(Me.Panel7)
        Me.Panel1.Controls.Add(Me.Panel6)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(10, 517)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1596, 341)
        Me.Panel1.TabIndex = 24
        '
        'DataGridViewtotped
        '
        Me.DataGridViewtotped.AllowUserToAddRows = False
        Me.DataGridViewtotped.AllowUserToDeleteRows = False
        Me.DataGridViewtotped.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DataGridViewtotped.BackgroundColor = System.Drawing.Color.White
        Me.DataGridViewtotped.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViewtotped.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridViewtotped.EnableHeadersVisualStyles = False
        Me.DataGridViewtotped.GridColor = System.Drawing.Color.White
        Me.DataGridViewtotped.Location = New System.Drawing.Point(0, 47)
        Me.DataGridViewtotped.Name = "DataGridViewtotped"
        Me.DataGridViewtotped.RowHeadersWidth = 30
        Me.DataGridViewtotped.Size = New System.Drawing.Size(1596, 277)
        Me.DataGridViewtotped.TabIndex = 29
        '
        'Panel7
        '
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel7.Location = New System.Drawing.Point(0, 324)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(1596, 17)
        Me.Panel7.TabIndex = 1
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.Label8)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel6.Location = New System.Drawing.Point(0, 0)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(1596, 47)
        Me.Panel6.TabIndex = 0
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(0, 6)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(285, 29)
        Me.Label8.TabIndex = 47
        Me.Label8.Text = "Albaranes proveedores"
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.LightGray
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel3.Location = New System.Drawing.Point(1606, 108)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(10, 750)
        Me.Panel3.TabIndex = 26
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.LightGray
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel2.Font = New System.Drawing.Font("MV Boli", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel2.ForeColor = System.Drawing.Color.Black
        Me.Panel2.Location = New System.Drawing.Point(0, 108)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(10, 750)
        Me.Panel2.TabIndex = 25
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.LightGray
        Me.Panel4.Controls.Add(Me.PictureBox1)
        Me.Panel4.Controls.Add(Me.Button1)
        Me.Panel4.Controls.Add(Me.Panel9)
        Me.Panel4.Controls.Add(Me.Panel8)
        Me.Panel4.Controls.Add(Me.Label1)
        Me.Panel4.Controls.Add(Me.TextBoxalbaran)
        Me.Panel4.Controls.Add(Me.DateTimePickerahnap)
        Me.Panel4.Controls.Add(Me.Label18)
        Me.Panel4.Controls.Add(Me.ComboBoxprov)
        Me.Panel4.Controls.Add(Me.Label9)
        Me.Panel4.Controls.Add(Me.PictureBox3)
        Me.Panel4.Controls.Add(Me.PictureBoxguapro)
        Me.Panel4.Controls.Add(Me.Label3)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(1616, 108)
        Me.Panel4.TabIndex = 27
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImage = My.Resources.Resources.BTNLARGOprod
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox1.Location = New System.Drawing.Point(638, 64)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(164, 31)
        Me.PictureBox1.TabIndex = 304
        Me.PictureBox1.TabStop = False
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(521, 64)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(101, 21)
        Me.Button1.TabIndex = 303
        Me.Button1.Text = "Limpiar"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Panel9
        '
        Me.Panel9.AutoSize = True
        Me.Panel9.BackColor = System.Drawing.Color.Silver
        Me.Panel9.Controls.Add(Me.Panel10)
        Me.Panel9.Controls.Add(Me.Panelpres)
        Me.Panel9.Controls.Add(Me.Panelprod)
        Me.Panel9.Location = New System.Drawing.Point(142, 69)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(290, 39)
        Me.Panel9.TabIndex = 302
        '
        'Panel10
        '
        Me.Panel10.Controls.Add(Me.Button2)
        Me.Panel10.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel10.Location = New System.Drawing.Point(208, 0)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(81, 39)
        Me.Panel10.TabIndex = 315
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
        Me.Panelpres.Controls.Add(Me.TextBoxbpres2)
        Me.Panelpres.Controls.Add(Me.Label4)
        Me.Panelpres.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panelpres.Location = New System.Drawing.Point(103, 0)
        Me.Panelpres.Name = "Panelpres"
        Me.Panelpres.Size = New System.Drawing.Size(105, 39)
        Me.Panelpres.TabIndex = 314
        '
        'TextBoxbpres2
        '
        Me.TextBoxbpres2.Location = New System.Drawing.Point(6, 16)
        Me.TextBoxbpres2.Name = "TextBoxbpres2"
        Me.TextBoxbpres2.Size = New System.Drawing.Size(82, 20)
        Me.TextBoxbpres2.TabIndex = 309
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(6, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(69, 13)
        Me.Label4.TabIndex = 308
        Me.Label4.Text = "Presentación"
        '
        'Panelprod
        '
        Me.Panelprod.Controls.Add(Me.TextBoxbprod2)
        Me.Panelprod.Controls.Add(Me.Label5)
        Me.Panelprod.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panelprod.Location = New System.Drawing.Point(0, 0)
        Me.Panelprod.Name = "Panelprod"
        Me.Panelprod.Size = New System.Drawing.Size(103, 39)
        Me.Panelprod.TabIndex = 313
        '
        'TextBoxbprod2
        '
        Me.TextBoxbprod2.Location = New System.Drawing.Point(6, 16)
        Me.TextBoxbprod2.Name = "TextBoxbprod2"
        Me.TextBoxbprod2.Size = New System.Drawing.Size(82, 20)
        Me.TextBoxbprod2.TabIndex = 307
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(6, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(55, 13)
        Me.Label5.TabIndex = 306
        Me.Label5.Text = "Productos"
        '
        'Panel8
        '
        Me.Panel8.Controls.Add(Me.PictureBox2)
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel8.Location = New System.Drawing.Point(1517, 0)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(99, 108)
        Me.Panel8.TabIndex = 286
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
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(513, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(62, 16)
        Me.Label1.TabIndex = 138
        Me.Label1.Text = "Albarán"
        '
        'TextBoxalbaran
        '
        Me.TextBoxalbaran.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.TextBoxalbaran.Location = New System.Drawing.Point(516, 29)
        Me.TextBoxalbaran.MaxLength = 20
        Me.TextBoxalbaran.Name = "TextBoxalbaran"
        Me.TextBoxalbaran.Size = New System.Drawing.Size(107, 22)
        Me.TextBoxalbaran.TabIndex = 2
        '
        'DateTimePickerahnap
        '
        Me.DateTimePickerahnap.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.DateTimePickerahnap.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePickerahnap.Location = New System.Drawing.Point(387, 29)
        Me.DateTimePickerahnap.Name = "DateTimePickerahnap"
        Me.DateTimePickerahnap.Size = New System.Drawing.Size(123, 21)
        Me.DateTimePickerahnap.TabIndex = 1
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.Location = New System.Drawing.Point(384, 7)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(124, 16)
        Me.Label18.TabIndex = 128
        Me.Label18.Text = "Fecha recepción"
        '
        'ComboBoxprov
        '
        Me.ComboBoxprov.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.ComboBoxprov.FormattingEnabled = True
        Me.ComboBoxprov.Items.AddRange(New Object() {"Mensual", "Bimensual", "Trimestral "})
        Me.ComboBoxprov.Location = New System.Drawing.Point(71, 28)
        Me.ComboBoxprov.Name = "ComboBoxprov"
        Me.ComboBoxprov.Size = New System.Drawing.Size(310, 24)
        Me.ComboBoxprov.TabIndex = 0
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(12, 75)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(131, 29)
        Me.Label9.TabIndex = 46
        Me.Label9.Text = "Productos"
        '
        'PictureBox3
        '
        Me.PictureBox3.BackgroundImage = My.Resources.Resources.logocruzg2
        Me.PictureBox3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox3.Location = New System.Drawing.Point(16, 8)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(41, 46)
        Me.PictureBox3.TabIndex = 56
        Me.PictureBox3.TabStop = False
        '
        'PictureBoxguapro
        '
        Me.PictureBoxguapro.BackgroundImage = My.Resources.Resources.blarActualizar
        Me.PictureBoxguapro.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBoxguapro.Location = New System.Drawing.Point(638, 19)
        Me.PictureBoxguapro.Name = "PictureBoxguapro"
        Me.PictureBoxguapro.Size = New System.Drawing.Size(110, 34)
        Me.PictureBoxguapro.TabIndex = 34
        Me.PictureBoxguapro.TabStop = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(69, 8)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(139, 16)
        Me.Label3.TabIndex = 69
        Me.Label3.Text = "Nombre proveedor"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(952, 75)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(245, 29)
        Me.Label7.TabIndex = 134
        Me.Label7.Text = "Productos añadidos"
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.Label2)
        Me.Panel5.Controls.Add(Me.Label16)
        Me.Panel5.Controls.Add(Me.Label14)
        Me.Panel5.Controls.Add(Me.TextBoxdto)
        Me.Panel5.Controls.Add(Me.Label15)
        Me.Panel5.Controls.Add(Me.TextBoxpdcant)
        Me.Panel5.Controls.Add(Me.Label11)
        Me.Panel5.Controls.Add(Me.PictureBoxañel)
        Me.Panel5.Controls.Add(Me.Label12)
        Me.Panel5.Controls.Add(Me.PictureBoxañañ)
        Me.Panel5.Controls.Add(Me.TextBoxprecio)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel5.Location = New System.Drawing.Point(848, 108)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(110, 409)
        Me.Panel5.TabIndex = 29
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(13, 152)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(52, 12)
        Me.Label2.TabIndex = 149
        Me.Label2.Text = "(Sin IVA)"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.Location = New System.Drawing.Point(80, 200)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(21, 16)
        Me.Label16.TabIndex = 146
        Me.Label16.Text = "%"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(8, 177)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(82, 16)
        Me.Label14.TabIndex = 145
        Me.Label14.Text = "Descuento"
        '
        'TextBoxdto
        '
        Me.TextBoxdto.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.TextBoxdto.Location = New System.Drawing.Point(11, 197)
        Me.TextBoxdto.MaxLength = 100
        Me.TextBoxdto.Name = "TextBoxdto"
        Me.TextBoxdto.Size = New System.Drawing.Size(69, 22)
        Me.TextBoxdto.TabIndex = 6
        Me.TextBoxdto.Text = "0"
        Me.TextBoxdto.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(8, 55)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(70, 16)
        Me.Label15.TabIndex = 143
        Me.Label15.Text = "Cantidad"
        '
        'TextBoxpdcant
        '
        Me.TextBoxpdcant.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.TextBoxpdcant.Location = New System.Drawing.Point(11, 75)
        Me.TextBoxpdcant.MaxLength = 100
        Me.TextBoxpdcant.Name = "TextBoxpdcant"
        Me.TextBoxpdcant.Size = New System.Drawing.Size(69, 22)
        Me.TextBoxpdcant.TabIndex = 3
        Me.TextBoxpdcant.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(80, 155)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(16, 16)
        Me.Label11.TabIndex = 137
        Me.Label11.Text = "€"
        '
        'PictureBoxañel
        '
        Me.PictureBoxañel.BackgroundImage = My.Resources.Resources.pasarrojo
        Me.PictureBoxañel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBoxañel.Location = New System.Drawing.Point(6, 228)
        Me.PictureBoxañel.Name = "PictureBoxañel"
        Me.PictureBoxañel.Size = New System.Drawing.Size(94, 34)
        Me.PictureBoxañel.TabIndex = 141
        Me.PictureBoxañel.TabStop = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(8, 103)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(108, 16)
        Me.Label12.TabIndex = 136
        Me.Label12.Text = "Precio unitario"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PictureBoxañañ
        '
        Me.PictureBoxañañ.BackgroundImage = My.Resources.Resources.pasarverde
        Me.PictureBoxañañ.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBoxañañ.Location = New System.Drawing.Point(5, 20)
        Me.PictureBoxañañ.Name = "PictureBoxañañ"
        Me.PictureBoxañañ.Size = New System.Drawing.Size(94, 34)
        Me.PictureBoxañañ.TabIndex = 140
        Me.PictureBoxañañ.TabStop = False
        '
        'TextBoxprecio
        '
        Me.TextBoxprecio.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.TextBoxprecio.Location = New System.Drawing.Point(11, 124)
        Me.TextBoxprecio.MaxLength = 100
        Me.TextBoxprecio.Name = "TextBoxprecio"
        Me.TextBoxprecio.Size = New System.Drawing.Size(69, 22)
        Me.TextBoxprecio.TabIndex = 4
        '
        'DataGridViewañaped
        '
        Me.DataGridViewañaped.AllowUserToAddRows = False
        Me.DataGridViewañaped.AllowUserToDeleteRows = False
        Me.DataGridViewañaped.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DataGridViewañaped.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DataGridViewañaped.BackgroundColor = System.Drawing.Color.White
        Me.DataGridViewañaped.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViewañaped.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridViewañaped.EnableHeadersVisualStyles = False
        Me.DataGridViewañaped.GridColor = System.Drawing.Color.White
        Me.DataGridViewañaped.Location = New System.Drawing.Point(958, 108)
        Me.DataGridViewañaped.Name = "DataGridViewañaped"
        Me.DataGridViewañaped.RowHeadersWidth = 30
        Me.DataGridViewañaped.Size = New System.Drawing.Size(648, 409)
        Me.DataGridViewañaped.TabIndex = 30
        '
        'PedidosProveedores
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightGray
        Me.ClientSize = New System.Drawing.Size(1616, 858)
        Me.Controls.Add(Me.DataGridViewañaped)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.DataGridViewnprod)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel4)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "PedidosProveedores"
        Me.Text = "Albaranes de proveedores"
        CType(Me.DataGridViewnprod, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        CType(Me.DataGridViewtotped, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel9.ResumeLayout(False)
        Me.Panel10.ResumeLayout(False)
        Me.Panelpres.ResumeLayout(False)
        Me.Panelpres.PerformLayout()
        Me.Panelprod.ResumeLayout(False)
        Me.Panelprod.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxguapro, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        CType(Me.PictureBoxañel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxañañ, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridViewañaped, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DataGridViewnprod As DataGridView
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Panel3 As Panel
    Friend WithEvents Panel2 As Panel
    Friend WithEvents Panel4 As Panel
    Friend WithEvents ComboBoxprov As ComboBox
    Friend WithEvents Label9 As Label
    Friend WithEvents PictureBox3 As PictureBox
    Friend WithEvents PictureBoxguapro As PictureBox
    Friend WithEvents Label3 As Label
    Friend WithEvents DateTimePickerahnap As DateTimePicker
    Friend WithEvents Label18 As Label
    Friend WithEvents Panel5 As Panel
    Friend WithEvents DataGridViewañaped As DataGridView
    Friend WithEvents Label7 As Label
    Friend WithEvents DataGridViewtotped As DataGridView
    Friend WithEvents Panel7 As Panel
    Friend WithEvents Panel6 As Panel
    Friend WithEvents Label8 As Label
    Friend WithEvents PictureBoxañañ As PictureBox
    Friend WithEvents Label16 As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents TextBoxdto As TextBox
    Friend WithEvents Label15 As Label
    Friend WithEvents TextBoxpdcant As TextBox
    Friend WithEvents Label11 As Label
    Friend WithEvents PictureBoxañel As PictureBox
    Friend WithEvents Label12 As Label
    Friend WithEvents TextBoxprecio As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents TextBoxalbaran As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents Panel8 As Panel
    Friend WithEvents PictureBox2 As PictureBox
    Friend WithEvents Panel9 As Panel
    Friend WithEvents Panel10 As Panel
    Friend WithEvents Button2 As Button
    Friend WithEvents Panelpres As Panel
    Friend WithEvents TextBoxbpres2 As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents Panelprod As Panel
    Friend WithEvents TextBoxbprod2 As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents Button1 As Button
    Friend WithEvents PictureBox1 As PictureBox
End Class
