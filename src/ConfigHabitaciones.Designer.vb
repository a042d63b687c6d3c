<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ConfigHabitaciones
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ConfigHabitaciones))
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.TextBoxCFPAX = New System.Windows.Forms.TextBox()
        Me.DateTimePickerlimp = New System.Windows.Forms.DateTimePicker()
        Me.Buttonlimp = New System.Windows.Forms.Button()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.CheckBoxhcabecama = New System.Windows.Forms.CheckBox()
        Me.CheckBoxhsilla = New System.Windows.Forms.CheckBox()
        Me.CheckBoxhcruz = New System.Windows.Forms.CheckBox()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Label1hid = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TextBoxhprecio = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TextBoxhenf = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TextBoxhdch = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TextBoxhizq = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ComboBoxHBQ = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.ComboBoxHTC = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.ComboBoxHTH = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.ComboBoxHTE = New System.Windows.Forms.ComboBox()
        Me.CheckBoxhref = New System.Windows.Forms.CheckBox()
        Me.CheckBoxhwc = New System.Windows.Forms.CheckBox()
        Me.CheckBoxhlavabo = New System.Windows.Forms.CheckBox()
        Me.CheckBoxducha = New System.Windows.Forms.CheckBox()
        Me.CheckBoxhbaño = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TextBoxNOMHA = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextBoxNUMHAB = New System.Windows.Forms.TextBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.DataGridViewHABITA = New System.Windows.Forms.DataGridView()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.ComboBoxHBloqueada = New System.Windows.Forms.ComboBox()
        Me.Panel2.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel5.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridViewHABITA, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.LightGray
        Me.Panel2.Controls.Add(Me.Label15)
        Me.Panel2.Controls.Add(Me.ComboBoxHBloqueada)
        Me.Panel2.Controls.Add(Me.TextBoxCFPAX)
        Me.Panel2.Controls.Add(Me.DateTimePickerlimp)
        Me.Panel2.Controls.Add(Me.Buttonlimp)
        Me.Panel2.Controls.Add(Me.PictureBox3)
        Me.Panel2.Controls.Add(Me.CheckBoxhcabecama)
        Me.Panel2.Controls.Add(Me.CheckBoxhsilla)
        Me.Panel2.Controls.Add(Me.CheckBoxhcruz)
        Me.Panel2.Controls.Add(Me.Panel5)
        Me.Panel2.Controls.Add(Me.Label1hid)
        Me.Panel2.Controls.Add(Me.Label14)
        Me.Panel2.Controls.Add(Me.Label10)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.TextBoxhprecio)
        Me.Panel2.Controls.Add(Me.Label9)
        Me.Panel2.Controls.Add(Me.Label8)
        Me.Panel2.Controls.Add(Me.Label7)
        Me.Panel2.Controls.Add(Me.TextBoxhenf)
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Controls.Add(Me.TextBoxhdch)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Controls.Add(Me.TextBoxhizq)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.ComboBoxHBQ)
        Me.Panel2.Controls.Add(Me.Label13)
        Me.Panel2.Controls.Add(Me.ComboBoxHTC)
        Me.Panel2.Controls.Add(Me.Label12)
        Me.Panel2.Controls.Add(Me.ComboBoxHTH)
        Me.Panel2.Controls.Add(Me.Label11)
        Me.Panel2.Controls.Add(Me.ComboBoxHTE)
        Me.Panel2.Controls.Add(Me.CheckBoxhref)
        Me.Panel2.Controls.Add(Me.CheckBoxhwc)
        Me.Panel2.Controls.Add(Me.CheckBoxhlavabo)
        Me.Panel2.Controls.Add(Me.CheckBoxducha)
        Me.Panel2.Controls.Add(Me.CheckBoxhbaño)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.TextBoxNOMHA)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.TextBoxNUMHAB)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel2.Font = New System.Drawing.Font("MV Boli", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel2.ForeColor = System.Drawing.Color.Black
        Me.Panel2.Location = New System.Drawing.Point(0, 10)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(492, 683)
        Me.Panel2.TabIndex = 3
        '
        'TextBoxCFPAX
        '
        Me.TextBoxCFPAX.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.TextBoxCFPAX.Location = New System.Drawing.Point(59, 503)
        Me.TextBoxCFPAX.Name = "TextBoxCFPAX"
        Me.TextBoxCFPAX.Size = New System.Drawing.Size(46, 22)
        Me.TextBoxCFPAX.TabIndex = 60
        Me.TextBoxCFPAX.Text = "0"
        Me.TextBoxCFPAX.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'DateTimePickerlimp
        '
        Me.DateTimePickerlimp.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateTimePickerlimp.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePickerlimp.Location = New System.Drawing.Point(353, 147)
        Me.DateTimePickerlimp.Name = "DateTimePickerlimp"
        Me.DateTimePickerlimp.Size = New System.Drawing.Size(95, 21)
        Me.DateTimePickerlimp.TabIndex = 59
        Me.DateTimePickerlimp.Visible = False
        '
        'Buttonlimp
        '
        Me.Buttonlimp.Location = New System.Drawing.Point(272, 145)
        Me.Buttonlimp.Name = "Buttonlimp"
        Me.Buttonlimp.Size = New System.Drawing.Size(75, 23)
        Me.Buttonlimp.TabIndex = 58
        Me.Buttonlimp.Text = "Sucias"
        Me.Buttonlimp.UseVisualStyleBackColor = True
        Me.Buttonlimp.Visible = False
        '
        'PictureBox3
        '
        Me.PictureBox3.BackgroundImage = My.Resources.Resources.logocruzg2
        Me.PictureBox3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox3.Location = New System.Drawing.Point(312, 24)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(114, 115)
        Me.PictureBox3.TabIndex = 56
        Me.PictureBox3.TabStop = False
        '
        'CheckBoxhcabecama
        '
        Me.CheckBoxhcabecama.AutoSize = True
        Me.CheckBoxhcabecama.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxhcabecama.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxhcabecama.Location = New System.Drawing.Point(233, 510)
        Me.CheckBoxhcabecama.Name = "CheckBoxhcabecama"
        Me.CheckBoxhcabecama.Size = New System.Drawing.Size(179, 20)
        Me.CheckBoxhcabecama.TabIndex = 57
        Me.CheckBoxhcabecama.Text = "Cabe cama supletoria"
        Me.CheckBoxhcabecama.UseVisualStyleBackColor = True
        '
        'CheckBoxhsilla
        '
        Me.CheckBoxhsilla.AutoSize = True
        Me.CheckBoxhsilla.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxhsilla.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxhsilla.Location = New System.Drawing.Point(233, 483)
        Me.CheckBoxhsilla.Name = "CheckBoxhsilla"
        Me.CheckBoxhsilla.Size = New System.Drawing.Size(202, 20)
        Me.CheckBoxhsilla.TabIndex = 56
        Me.CheckBoxhsilla.Text = "Apta para silla de ruedas"
        Me.CheckBoxhsilla.UseVisualStyleBackColor = True
        '
        'CheckBoxhcruz
        '
        Me.CheckBoxhcruz.AutoSize = True
        Me.CheckBoxhcruz.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxhcruz.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxhcruz.Location = New System.Drawing.Point(233, 456)
        Me.CheckBoxhcruz.Name = "CheckBoxhcruz"
        Me.CheckBoxhcruz.Size = New System.Drawing.Size(132, 20)
        Me.CheckBoxhcruz.TabIndex = 55
        Me.CheckBoxhcruz.Text = "Vistas a la cruz"
        Me.CheckBoxhcruz.UseVisualStyleBackColor = True
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.PictureBox1)
        Me.Panel5.Controls.Add(Me.PictureBox2)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel5.Location = New System.Drawing.Point(0, 583)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(492, 100)
        Me.Panel5.TabIndex = 54
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImage = My.Resources.Resources.BTNNEGROanadir
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox1.Location = New System.Drawing.Point(19, 20)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(129, 36)
        Me.PictureBox1.TabIndex = 34
        Me.PictureBox1.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackgroundImage = My.Resources.Resources.BTNNEGROMod
        Me.PictureBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox2.Location = New System.Drawing.Point(333, 20)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(134, 46)
        Me.PictureBox2.TabIndex = 50
        Me.PictureBox2.TabStop = False
        '
        'Label1hid
        '
        Me.Label1hid.AutoSize = True
        Me.Label1hid.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1hid.ForeColor = System.Drawing.Color.Black
        Me.Label1hid.Location = New System.Drawing.Point(9, 534)
        Me.Label1hid.Name = "Label1hid"
        Me.Label1hid.Size = New System.Drawing.Size(16, 16)
        Me.Label1hid.TabIndex = 53
        Me.Label1hid.Text = "0"
        Me.Label1hid.Visible = False
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(12, 506)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(41, 16)
        Me.Label14.TabIndex = 51
        Me.Label14.Text = "PAX:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(396, 392)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(16, 16)
        Me.Label10.TabIndex = 49
        Me.Label10.Text = "€"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(269, 392)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(53, 16)
        Me.Label4.TabIndex = 48
        Me.Label4.Text = "Precio"
        '
        'TextBoxhprecio
        '
        Me.TextBoxhprecio.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.TextBoxhprecio.Location = New System.Drawing.Point(333, 389)
        Me.TextBoxhprecio.Name = "TextBoxhprecio"
        Me.TextBoxhprecio.Size = New System.Drawing.Size(57, 22)
        Me.TextBoxhprecio.TabIndex = 47
        Me.TextBoxhprecio.Text = "0"
        Me.TextBoxhprecio.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(13, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(257, 29)
        Me.Label9.TabIndex = 46
        Me.Label9.Text = "Control Habitaciones"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(282, 320)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(187, 16)
        Me.Label8.TabIndex = 45
        Me.Label8.Text = "(Poner 0 si no es ninguna)"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(152, 295)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(143, 16)
        Me.Label7.TabIndex = 44
        Me.Label7.Text = "Habitación enfrente"
        '
        'TextBoxhenf
        '
        Me.TextBoxhenf.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.TextBoxhenf.Location = New System.Drawing.Point(333, 289)
        Me.TextBoxhenf.Name = "TextBoxhenf"
        Me.TextBoxhenf.Size = New System.Drawing.Size(57, 22)
        Me.TextBoxhenf.TabIndex = 43
        Me.TextBoxhenf.Text = "0"
        Me.TextBoxhenf.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(152, 261)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(174, 16)
        Me.Label6.TabIndex = 42
        Me.Label6.Text = "Habitación a la derecha"
        '
        'TextBoxhdch
        '
        Me.TextBoxhdch.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.TextBoxhdch.Location = New System.Drawing.Point(333, 255)
        Me.TextBoxhdch.Name = "TextBoxhdch"
        Me.TextBoxhdch.Size = New System.Drawing.Size(57, 22)
        Me.TextBoxhdch.TabIndex = 41
        Me.TextBoxhdch.Text = "0"
        Me.TextBoxhdch.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(152, 227)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(181, 16)
        Me.Label5.TabIndex = 40
        Me.Label5.Text = "Habitación a la izquierda"
        '
        'TextBoxhizq
        '
        Me.TextBoxhizq.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.TextBoxhizq.Location = New System.Drawing.Point(333, 221)
        Me.TextBoxhizq.Name = "TextBoxhizq"
        Me.TextBoxhizq.Size = New System.Drawing.Size(57, 22)
        Me.TextBoxhizq.TabIndex = 39
        Me.TextBoxhizq.Text = "0"
        Me.TextBoxhizq.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(12, 433)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(143, 16)
        Me.Label2.TabIndex = 36
        Me.Label2.Text = "Bloque Calefacción"
        '
        'ComboBoxHBQ
        '
        Me.ComboBoxHBQ.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.ComboBoxHBQ.FormattingEnabled = True
        Me.ComboBoxHBQ.Location = New System.Drawing.Point(15, 453)
        Me.ComboBoxHBQ.Name = "ComboBoxHBQ"
        Me.ComboBoxHBQ.Size = New System.Drawing.Size(190, 24)
        Me.ComboBoxHBQ.TabIndex = 35
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(12, 369)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(104, 16)
        Me.Label13.TabIndex = 33
        Me.Label13.Text = "Tipo de cama"
        '
        'ComboBoxHTC
        '
        Me.ComboBoxHTC.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.ComboBoxHTC.FormattingEnabled = True
        Me.ComboBoxHTC.Location = New System.Drawing.Point(15, 389)
        Me.ComboBoxHTC.Name = "ComboBoxHTC"
        Me.ComboBoxHTC.Size = New System.Drawing.Size(190, 24)
        Me.ComboBoxHTC.TabIndex = 32
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(12, 93)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(116, 16)
        Me.Label12.TabIndex = 31
        Me.Label12.Text = "Tipo habitación"
        '
        'ComboBoxHTH
        '
        Me.ComboBoxHTH.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.ComboBoxHTH.FormattingEnabled = True
        Me.ComboBoxHTH.Location = New System.Drawing.Point(15, 113)
        Me.ComboBoxHTH.Name = "ComboBoxHTH"
        Me.ComboBoxHTH.Size = New System.Drawing.Size(259, 24)
        Me.ComboBoxHTH.TabIndex = 30
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(12, 37)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(104, 16)
        Me.Label11.TabIndex = 29
        Me.Label11.Text = "Tipo Estancia"
        '
        'ComboBoxHTE
        '
        Me.ComboBoxHTE.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.ComboBoxHTE.FormattingEnabled = True
        Me.ComboBoxHTE.Location = New System.Drawing.Point(15, 57)
        Me.ComboBoxHTE.Name = "ComboBoxHTE"
        Me.ComboBoxHTE.Size = New System.Drawing.Size(259, 24)
        Me.ComboBoxHTE.TabIndex = 28
        '
        'CheckBoxhref
        '
        Me.CheckBoxhref.AutoSize = True
        Me.CheckBoxhref.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxhref.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxhref.Location = New System.Drawing.Point(15, 331)
        Me.CheckBoxhref.Name = "CheckBoxhref"
        Me.CheckBoxhref.Size = New System.Drawing.Size(133, 20)
        Me.CheckBoxhref.TabIndex = 27
        Me.CheckBoxhref.Text = "Esta reformada"
        Me.CheckBoxhref.UseVisualStyleBackColor = True
        '
        'CheckBoxhwc
        '
        Me.CheckBoxhwc.AutoSize = True
        Me.CheckBoxhwc.Checked = True
        Me.CheckBoxhwc.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxhwc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxhwc.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxhwc.Location = New System.Drawing.Point(15, 304)
        Me.CheckBoxhwc.Name = "CheckBoxhwc"
        Me.CheckBoxhwc.Size = New System.Drawing.Size(51, 20)
        Me.CheckBoxhwc.TabIndex = 26
        Me.CheckBoxhwc.Text = "WC"
        Me.CheckBoxhwc.UseVisualStyleBackColor = True
        '
        'CheckBoxhlavabo
        '
        Me.CheckBoxhlavabo.AutoSize = True
        Me.CheckBoxhlavabo.Checked = True
        Me.CheckBoxhlavabo.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxhlavabo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxhlavabo.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxhlavabo.Location = New System.Drawing.Point(15, 277)
        Me.CheckBoxhlavabo.Name = "CheckBoxhlavabo"
        Me.CheckBoxhlavabo.Size = New System.Drawing.Size(79, 20)
        Me.CheckBoxhlavabo.TabIndex = 25
        Me.CheckBoxhlavabo.Text = "Lavabo"
        Me.CheckBoxhlavabo.UseVisualStyleBackColor = True
        '
        'CheckBoxducha
        '
        Me.CheckBoxducha.AutoSize = True
        Me.CheckBoxducha.Checked = True
        Me.CheckBoxducha.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxducha.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxducha.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxducha.Location = New System.Drawing.Point(15, 250)
        Me.CheckBoxducha.Name = "CheckBoxducha"
        Me.CheckBoxducha.Size = New System.Drawing.Size(71, 20)
        Me.CheckBoxducha.TabIndex = 24
        Me.CheckBoxducha.Text = "Ducha"
        Me.CheckBoxducha.UseVisualStyleBackColor = True
        '
        'CheckBoxhbaño
        '
        Me.CheckBoxhbaño.AutoSize = True
        Me.CheckBoxhbaño.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxhbaño.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxhbaño.Location = New System.Drawing.Point(15, 223)
        Me.CheckBoxhbaño.Name = "CheckBoxhbaño"
        Me.CheckBoxhbaño.Size = New System.Drawing.Size(63, 20)
        Me.CheckBoxhbaño.TabIndex = 23
        Me.CheckBoxhbaño.Text = "Baño"
        Me.CheckBoxhbaño.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(136, 156)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(63, 16)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Nombre"
        '
        'TextBoxNOMHA
        '
        Me.TextBoxNOMHA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.TextBoxNOMHA.Location = New System.Drawing.Point(139, 175)
        Me.TextBoxNOMHA.Name = "TextBoxNOMHA"
        Me.TextBoxNOMHA.Size = New System.Drawing.Size(251, 22)
        Me.TextBoxNOMHA.TabIndex = 4
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(12, 156)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(104, 16)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Nº Habitación"
        '
        'TextBoxNUMHAB
        '
        Me.TextBoxNUMHAB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.TextBoxNUMHAB.Location = New System.Drawing.Point(15, 175)
        Me.TextBoxNUMHAB.Name = "TextBoxNUMHAB"
        Me.TextBoxNUMHAB.Size = New System.Drawing.Size(101, 22)
        Me.TextBoxNUMHAB.TabIndex = 0
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.LightGray
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel3.Location = New System.Drawing.Point(1271, 10)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(10, 683)
        Me.Panel3.TabIndex = 4
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.LightGray
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(1281, 10)
        Me.Panel4.TabIndex = 5
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.LightGray
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 693)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1281, 10)
        Me.Panel1.TabIndex = 2
        '
        'DataGridViewHABITA
        '
        Me.DataGridViewHABITA.AllowUserToAddRows = False
        Me.DataGridViewHABITA.AllowUserToDeleteRows = False
        Me.DataGridViewHABITA.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DataGridViewHABITA.BackgroundColor = System.Drawing.Color.White
        Me.DataGridViewHABITA.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViewHABITA.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridViewHABITA.EnableHeadersVisualStyles = False
        Me.DataGridViewHABITA.GridColor = System.Drawing.Color.White
        Me.DataGridViewHABITA.Location = New System.Drawing.Point(492, 10)
        Me.DataGridViewHABITA.Name = "DataGridViewHABITA"
        Me.DataGridViewHABITA.Size = New System.Drawing.Size(779, 683)
        Me.DataGridViewHABITA.TabIndex = 7
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(230, 544)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(84, 16)
        Me.Label15.TabIndex = 62
        Me.Label15.Text = "Bloqueada"
        '
        'ComboBoxHBloqueada
        '
        Me.ComboBoxHBloqueada.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.ComboBoxHBloqueada.FormattingEnabled = True
        Me.ComboBoxHBloqueada.Items.AddRange(New Object() {"NO", "SI"})
        Me.ComboBoxHBloqueada.Location = New System.Drawing.Point(320, 541)
        Me.ComboBoxHBloqueada.Name = "ComboBoxHBloqueada"
        Me.ComboBoxHBloqueada.Size = New System.Drawing.Size(62, 24)
        Me.ComboBoxHBloqueada.TabIndex = 61
        Me.ComboBoxHBloqueada.Text = "NO"
        '
        'ConfigHabitaciones
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1281, 703)
        Me.Controls.Add(Me.DataGridViewHABITA)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "ConfigHabitaciones"
        Me.Text = "Configurar Habitaciones"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel5.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridViewHABITA, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TextBoxNOMHA As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBoxNUMHAB As System.Windows.Forms.TextBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxHTE As System.Windows.Forms.ComboBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents DataGridViewHABITA As System.Windows.Forms.DataGridView
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents CheckBoxhcabecama As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxhsilla As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxhcruz As System.Windows.Forms.CheckBox
    Friend WithEvents Label1hid As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TextBoxhprecio As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TextBoxhenf As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TextBoxhdch As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TextBoxhizq As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxHBQ As System.Windows.Forms.ComboBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxHTC As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxHTH As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBoxhref As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxhwc As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxhlavabo As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxducha As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxhbaño As System.Windows.Forms.CheckBox
    Friend WithEvents Buttonlimp As System.Windows.Forms.Button
    Friend WithEvents DateTimePickerlimp As System.Windows.Forms.DateTimePicker
    Friend WithEvents TextBoxCFPAX As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxHBloqueada As System.Windows.Forms.ComboBox
End Class
