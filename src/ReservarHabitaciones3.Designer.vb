<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class ReservarHabitaciones3
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ReservarHabitaciones3))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Panel12 = New System.Windows.Forms.Panel()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.LabelresPAX = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.LabelresPAXrest = New System.Windows.Forms.Label()
        Me.Labelreshasta = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Labelresdesde = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Panel50 = New System.Windows.Forms.Panel()
        Me.CheckBoxresreforma = New System.Windows.Forms.CheckBox()
        Me.CheckBoxressinrefor = New System.Windows.Forms.CheckBox()
        Me.CheckBoxresignoraref = New System.Windows.Forms.CheckBox()
        Me.CheckBoxressolosinbaño = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.CheckBoxresignorabaño = New System.Windows.Forms.CheckBox()
        Me.Panel49 = New System.Windows.Forms.Panel()
        Me.CheckBoxreslavabo = New System.Windows.Forms.CheckBox()
        Me.CheckBoxresbañera = New System.Windows.Forms.CheckBox()
        Me.CheckBoxresducha = New System.Windows.Forms.CheckBox()
        Me.CheckBoxresWC = New System.Windows.Forms.CheckBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.DataGridViewtotales3 = New System.Windows.Forms.DataGridView()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.DataGridViewhabdisp3 = New System.Windows.Forms.DataGridView()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.PictureBoxañahab = New System.Windows.Forms.PictureBox()
        Me.PictureBoxelihab = New System.Windows.Forms.PictureBox()
        Me.DataGridViewhabañad3 = New System.Windows.Forms.DataGridView()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.Panel1.SuspendLayout()
        Me.Panel12.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel6.SuspendLayout()
        Me.Panel50.SuspendLayout()
        Me.Panel49.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridViewtotales3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridViewhabdisp3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel7.SuspendLayout()
        CType(Me.PictureBoxañahab, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxelihab, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridViewhabañad3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.LightGray
        Me.Panel1.Controls.Add(Me.Label27)
        Me.Panel1.Controls.Add(Me.Label25)
        Me.Panel1.Controls.Add(Me.Panel12)
        Me.Panel1.Controls.Add(Me.PictureBox3)
        Me.Panel1.Controls.Add(Me.Panel6)
        Me.Panel1.Controls.Add(Me.Labelreshasta)
        Me.Panel1.Controls.Add(Me.Label16)
        Me.Panel1.Controls.Add(Me.Labelresdesde)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.Panel50)
        Me.Panel1.Controls.Add(Me.CheckBoxressolosinbaño)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.CheckBoxresignorabaño)
        Me.Panel1.Controls.Add(Me.Panel49)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1451, 208)
        Me.Panel1.TabIndex = 128
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.Black
        Me.Label27.Location = New System.Drawing.Point(3, 187)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(276, 18)
        Me.Label27.TabIndex = 134
        Me.Label27.Text = "HABITACIONES PENDIENTES DE ASIGNAR"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Noto Sans", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.Black
        Me.Label25.Location = New System.Drawing.Point(363, 115)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(53, 17)
        Me.Label25.TabIndex = 136
        Me.Label25.Text = "Leyenda"
        '
        'Panel12
        '
        Me.Panel12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel12.Controls.Add(Me.Label42)
        Me.Panel12.Controls.Add(Me.Label41)
        Me.Panel12.Controls.Add(Me.Label40)
        Me.Panel12.Controls.Add(Me.Label39)
        Me.Panel12.Controls.Add(Me.Label38)
        Me.Panel12.Controls.Add(Me.Label31)
        Me.Panel12.Location = New System.Drawing.Point(363, 135)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(377, 67)
        Me.Panel12.TabIndex = 135
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Noto Sans", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.ForeColor = System.Drawing.Color.Black
        Me.Label42.Location = New System.Drawing.Point(189, 41)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(159, 17)
        Me.Label42.TabIndex = 142
        Me.Label42.Text = "Scz = Suplemento vistas cruz"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Noto Sans", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.ForeColor = System.Drawing.Color.Black
        Me.Label41.Location = New System.Drawing.Point(189, 23)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(87, 17)
        Me.Label41.TabIndex = 141
        Me.Label41.Text = "Cf = Calefactor"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Noto Sans", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.ForeColor = System.Drawing.Color.Black
        Me.Label40.Location = New System.Drawing.Point(189, 5)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(63, 17)
        Me.Label40.TabIndex = 140
        Me.Label40.Text = "Cu = Cuna"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Noto Sans", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.ForeColor = System.Drawing.Color.Black
        Me.Label39.Location = New System.Drawing.Point(3, 41)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(123, 17)
        Me.Label39.TabIndex = 139
        Me.Label39.Text = "Sp = Cama supletoria"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Noto Sans", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.ForeColor = System.Drawing.Color.Black
        Me.Label38.Location = New System.Drawing.Point(3, 23)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(124, 17)
        Me.Label38.TabIndex = 138
        Me.Label38.Text = "Dto = Descuento en %"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Noto Sans", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.Black
        Me.Label31.Location = New System.Drawing.Point(3, 5)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(180, 17)
        Me.Label31.TabIndex = 137
        Me.Label31.Text = "PX = Capacidad de la habitación"
        '
        'PictureBox3
        '
        Me.PictureBox3.BackgroundImage = My.Resources.Resources.logocruzg2
        Me.PictureBox3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox3.Location = New System.Drawing.Point(179, 12)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(57, 59)
        Me.PictureBox3.TabIndex = 127
        Me.PictureBox3.TabStop = False
        '
        'Panel6
        '
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel6.Controls.Add(Me.Label18)
        Me.Panel6.Controls.Add(Me.LabelresPAX)
        Me.Panel6.Controls.Add(Me.Label23)
        Me.Panel6.Controls.Add(Me.LabelresPAXrest)
        Me.Panel6.Location = New System.Drawing.Point(16, 126)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(315, 38)
        Me.Panel6.TabIndex = 122
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.Location = New System.Drawing.Point(4, 7)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(69, 18)
        Me.Label18.TabIndex = 70
        Me.Label18.Text = "PAX Total"
        '
        'LabelresPAX
        '
        Me.LabelresPAX.AutoSize = True
        Me.LabelresPAX.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelresPAX.ForeColor = System.Drawing.Color.Black
        Me.LabelresPAX.Location = New System.Drawing.Point(94, 7)
        Me.LabelresPAX.Name = "LabelresPAX"
        Me.LabelresPAX.Size = New System.Drawing.Size(16, 18)
        Me.LabelresPAX.TabIndex = 71
        Me.LabelresPAX.Text = "0"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Black
        Me.Label23.Location = New System.Drawing.Point(136, 7)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(105, 18)
        Me.Label23.TabIndex = 72
        Me.Label23.Text = "PAX asignados"
        '
        'LabelresPAXrest
        '
        Me.LabelresPAXrest.AutoSize = True
        Me.LabelresPAXrest.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelresPAXrest.ForeColor = System.Drawing.Color.Black
        Me.LabelresPAXrest.Location = New System.Drawing.Point(274, 7)
        Me.LabelresPAXrest.Name = "LabelresPAXrest"
        Me.LabelresPAXrest.Size = New System.Drawing.Size(16, 18)
        Me.LabelresPAXrest.TabIndex = 73
        Me.LabelresPAXrest.Text = "0"
        '
        'Labelreshasta
        '
        Me.Labelreshasta.AutoSize = True
        Me.Labelreshasta.Font = New System.Drawing.Font("Noto Sans", 14.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Labelreshasta.ForeColor = System.Drawing.Color.Black
        Me.Labelreshasta.Location = New System.Drawing.Point(11, 85)
        Me.Labelreshasta.Name = "Labelreshasta"
        Me.Labelreshasta.Size = New System.Drawing.Size(116, 26)
        Me.Labelreshasta.TabIndex = 69
        Me.Labelreshasta.Text = "00/00/0000"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Noto Sans", 14.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.Location = New System.Drawing.Point(11, 59)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(129, 26)
        Me.Label16.TabIndex = 68
        Me.Label16.Text = "Fecha salida"
        '
        'Labelresdesde
        '
        Me.Labelresdesde.AutoSize = True
        Me.Labelresdesde.Font = New System.Drawing.Font("Noto Sans", 14.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Labelresdesde.ForeColor = System.Drawing.Color.Black
        Me.Labelresdesde.Location = New System.Drawing.Point(11, 32)
        Me.Labelresdesde.Name = "Labelresdesde"
        Me.Labelresdesde.Size = New System.Drawing.Size(116, 26)
        Me.Labelresdesde.TabIndex = 67
        Me.Labelresdesde.Text = "00/00/0000"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Noto Sans", 14.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(11, 6)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(152, 26)
        Me.Label10.TabIndex = 66
        Me.Label10.Text = "Fecha entrada "
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(249, 6)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(86, 18)
        Me.Label5.TabIndex = 61
        Me.Label5.Text = "Reformadas"
        '
        'Panel50
        '
        Me.Panel50.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel50.Controls.Add(Me.CheckBoxresreforma)
        Me.Panel50.Controls.Add(Me.CheckBoxressinrefor)
        Me.Panel50.Controls.Add(Me.CheckBoxresignoraref)
        Me.Panel50.Location = New System.Drawing.Point(246, 27)
        Me.Panel50.Name = "Panel50"
        Me.Panel50.Size = New System.Drawing.Size(217, 74)
        Me.Panel50.TabIndex = 60
        '
        'CheckBoxresreforma
        '
        Me.CheckBoxresreforma.AutoSize = True
        Me.CheckBoxresreforma.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxresreforma.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxresreforma.Location = New System.Drawing.Point(9, 3)
        Me.CheckBoxresreforma.Name = "CheckBoxresreforma"
        Me.CheckBoxresreforma.Size = New System.Drawing.Size(159, 22)
        Me.CheckBoxresreforma.TabIndex = 26
        Me.CheckBoxresreforma.Text = "Ver solo reformadas"
        Me.CheckBoxresreforma.UseVisualStyleBackColor = True
        '
        'CheckBoxressinrefor
        '
        Me.CheckBoxressinrefor.AutoSize = True
        Me.CheckBoxressinrefor.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxressinrefor.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxressinrefor.Location = New System.Drawing.Point(9, 25)
        Me.CheckBoxressinrefor.Name = "CheckBoxressinrefor"
        Me.CheckBoxressinrefor.Size = New System.Drawing.Size(134, 22)
        Me.CheckBoxressinrefor.TabIndex = 25
        Me.CheckBoxressinrefor.Text = "Ver sin reformar"
        Me.CheckBoxressinrefor.UseVisualStyleBackColor = True
        '
        'CheckBoxresignoraref
        '
        Me.CheckBoxresignoraref.AutoSize = True
        Me.CheckBoxresignoraref.Checked = True
        Me.CheckBoxresignoraref.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxresignoraref.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxresignoraref.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxresignoraref.Location = New System.Drawing.Point(10, 47)
        Me.CheckBoxresignoraref.Name = "CheckBoxresignoraref"
        Me.CheckBoxresignoraref.Size = New System.Drawing.Size(96, 22)
        Me.CheckBoxresignoraref.TabIndex = 24
        Me.CheckBoxresignoraref.Text = "Ver ambas"
        Me.CheckBoxresignoraref.UseVisualStyleBackColor = True
        '
        'CheckBoxressolosinbaño
        '
        Me.CheckBoxressolosinbaño.AutoSize = True
        Me.CheckBoxressolosinbaño.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxressolosinbaño.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxressolosinbaño.Location = New System.Drawing.Point(484, 79)
        Me.CheckBoxressolosinbaño.Name = "CheckBoxressolosinbaño"
        Me.CheckBoxressolosinbaño.Size = New System.Drawing.Size(141, 22)
        Me.CheckBoxressolosinbaño.TabIndex = 59
        Me.CheckBoxressolosinbaño.Text = "Ver solo sin baño"
        Me.CheckBoxressolosinbaño.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(474, 7)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(136, 18)
        Me.Label4.TabIndex = 58
        Me.Label4.Text = "Componentes baño"
        '
        'CheckBoxresignorabaño
        '
        Me.CheckBoxresignorabaño.AutoSize = True
        Me.CheckBoxresignorabaño.Checked = True
        Me.CheckBoxresignorabaño.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxresignorabaño.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxresignorabaño.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxresignorabaño.Location = New System.Drawing.Point(484, 100)
        Me.CheckBoxresignorabaño.Name = "CheckBoxresignorabaño"
        Me.CheckBoxresignorabaño.Size = New System.Drawing.Size(266, 22)
        Me.CheckBoxresignorabaño.TabIndex = 28
        Me.CheckBoxresignorabaño.Text = "Ver todos los componentes del baño"
        Me.CheckBoxresignorabaño.UseVisualStyleBackColor = True
        '
        'Panel49
        '
        Me.Panel49.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel49.Controls.Add(Me.CheckBoxreslavabo)
        Me.Panel49.Controls.Add(Me.CheckBoxresbañera)
        Me.Panel49.Controls.Add(Me.CheckBoxresducha)
        Me.Panel49.Controls.Add(Me.CheckBoxresWC)
        Me.Panel49.Location = New System.Drawing.Point(472, 27)
        Me.Panel49.Name = "Panel49"
        Me.Panel49.Size = New System.Drawing.Size(204, 50)
        Me.Panel49.TabIndex = 55
        '
        'CheckBoxreslavabo
        '
        Me.CheckBoxreslavabo.AutoSize = True
        Me.CheckBoxreslavabo.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxreslavabo.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxreslavabo.Location = New System.Drawing.Point(91, 3)
        Me.CheckBoxreslavabo.Name = "CheckBoxreslavabo"
        Me.CheckBoxreslavabo.Size = New System.Drawing.Size(74, 22)
        Me.CheckBoxreslavabo.TabIndex = 27
        Me.CheckBoxreslavabo.Text = "Lavabo"
        Me.CheckBoxreslavabo.UseVisualStyleBackColor = True
        '
        'CheckBoxresbañera
        '
        Me.CheckBoxresbañera.AutoSize = True
        Me.CheckBoxresbañera.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxresbañera.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxresbañera.Location = New System.Drawing.Point(9, 3)
        Me.CheckBoxresbañera.Name = "CheckBoxresbañera"
        Me.CheckBoxresbañera.Size = New System.Drawing.Size(74, 22)
        Me.CheckBoxresbañera.TabIndex = 26
        Me.CheckBoxresbañera.Text = "Bañera"
        Me.CheckBoxresbañera.UseVisualStyleBackColor = True
        '
        'CheckBoxresducha
        '
        Me.CheckBoxresducha.AutoSize = True
        Me.CheckBoxresducha.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxresducha.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxresducha.Location = New System.Drawing.Point(9, 26)
        Me.CheckBoxresducha.Name = "CheckBoxresducha"
        Me.CheckBoxresducha.Size = New System.Drawing.Size(70, 22)
        Me.CheckBoxresducha.TabIndex = 25
        Me.CheckBoxresducha.Text = "Ducha"
        Me.CheckBoxresducha.UseVisualStyleBackColor = True
        '
        'CheckBoxresWC
        '
        Me.CheckBoxresWC.AutoSize = True
        Me.CheckBoxresWC.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxresWC.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxresWC.Location = New System.Drawing.Point(91, 26)
        Me.CheckBoxresWC.Name = "CheckBoxresWC"
        Me.CheckBoxresWC.Size = New System.Drawing.Size(48, 22)
        Me.CheckBoxresWC.TabIndex = 24
        Me.CheckBoxresWC.Text = "WC"
        Me.CheckBoxresWC.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Noto Sans", 18.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(682, 9)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(261, 33)
        Me.Label9.TabIndex = 47
        Me.Label9.Text = "Asignar Habitaciones"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImage = My.Resources.Resources.BTNNEGROmostrar
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox1.Location = New System.Drawing.Point(680, 48)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(99, 28)
        Me.PictureBox1.TabIndex = 35
        Me.PictureBox1.TabStop = False
        '
        'DataGridViewtotales3
        '
        Me.DataGridViewtotales3.AllowUserToAddRows = False
        Me.DataGridViewtotales3.AllowUserToDeleteRows = False
        Me.DataGridViewtotales3.BackgroundColor = System.Drawing.Color.LightGray
        Me.DataGridViewtotales3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DataGridViewtotales3.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViewtotales3.Dock = System.Windows.Forms.DockStyle.Top
        Me.DataGridViewtotales3.EnableHeadersVisualStyles = False
        Me.DataGridViewtotales3.Location = New System.Drawing.Point(0, 208)
        Me.DataGridViewtotales3.Name = "DataGridViewtotales3"
        Me.DataGridViewtotales3.ReadOnly = True
        Me.DataGridViewtotales3.RowHeadersWidth = 25
        Me.DataGridViewtotales3.Size = New System.Drawing.Size(1451, 156)
        Me.DataGridViewtotales3.TabIndex = 133
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.LightGray
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel2.Location = New System.Drawing.Point(0, 364)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(10, 466)
        Me.Panel2.TabIndex = 134
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.LightGray
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel3.Location = New System.Drawing.Point(10, 816)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1441, 14)
        Me.Panel3.TabIndex = 135
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.LightGray
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel4.Location = New System.Drawing.Point(10, 364)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(1441, 34)
        Me.Panel4.TabIndex = 135
        '
        'DataGridViewhabdisp3
        '
        Me.DataGridViewhabdisp3.AllowUserToAddRows = False
        Me.DataGridViewhabdisp3.AllowUserToDeleteRows = False
        Me.DataGridViewhabdisp3.BackgroundColor = System.Drawing.Color.LightGray
        Me.DataGridViewhabdisp3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DataGridViewhabdisp3.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViewhabdisp3.Dock = System.Windows.Forms.DockStyle.Left
        Me.DataGridViewhabdisp3.EnableHeadersVisualStyles = False
        Me.DataGridViewhabdisp3.Location = New System.Drawing.Point(10, 398)
        Me.DataGridViewhabdisp3.Name = "DataGridViewhabdisp3"
        Me.DataGridViewhabdisp3.ReadOnly = True
        Me.DataGridViewhabdisp3.RowHeadersWidth = 25
        Me.DataGridViewhabdisp3.Size = New System.Drawing.Size(515, 418)
        Me.DataGridViewhabdisp3.TabIndex = 136
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.LightGray
        Me.Panel7.Controls.Add(Me.PictureBoxañahab)
        Me.Panel7.Controls.Add(Me.PictureBoxelihab)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel7.Location = New System.Drawing.Point(525, 398)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(123, 418)
        Me.Panel7.TabIndex = 136
        '
        'PictureBoxañahab
        '
        Me.PictureBoxañahab.BackgroundImage = My.Resources.Resources.pasarverde
        Me.PictureBoxañahab.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBoxañahab.Location = New System.Drawing.Point(15, 79)
        Me.PictureBoxañahab.Name = "PictureBoxañahab"
        Me.PictureBoxañahab.Size = New System.Drawing.Size(94, 34)
        Me.PictureBoxañahab.TabIndex = 151
        Me.PictureBoxañahab.TabStop = False
        '
        'PictureBoxelihab
        '
        Me.PictureBoxelihab.BackgroundImage = My.Resources.Resources.pasarrojo
        Me.PictureBoxelihab.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBoxelihab.Location = New System.Drawing.Point(15, 186)
        Me.PictureBoxelihab.Name = "PictureBoxelihab"
        Me.PictureBoxelihab.Size = New System.Drawing.Size(94, 34)
        Me.PictureBoxelihab.TabIndex = 150
        Me.PictureBoxelihab.TabStop = False
        '
        'DataGridViewhabañad3
        '
        Me.DataGridViewhabañad3.AllowUserToAddRows = False
        Me.DataGridViewhabañad3.AllowUserToDeleteRows = False
        Me.DataGridViewhabañad3.BackgroundColor = System.Drawing.Color.LightGray
        Me.DataGridViewhabañad3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DataGridViewhabañad3.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViewhabañad3.Dock = System.Windows.Forms.DockStyle.Left
        Me.DataGridViewhabañad3.EnableHeadersVisualStyles = False
        Me.DataGridViewhabañad3.Location = New System.Drawing.Point(648, 398)
        Me.DataGridViewhabañad3.Name = "DataGridViewhabañad3"
        Me.DataGridViewhabañad3.ReadOnly = True
        Me.DataGridViewhabañad3.RowHeadersWidth = 25
        Me.DataGridViewhabañad3.Size = New System.Drawing.Size(777, 418)
        Me.DataGridViewhabañad3.TabIndex = 137
        '
        'Panel8
        '
        Me.Panel8.BackColor = System.Drawing.Color.LightGray
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel8.Location = New System.Drawing.Point(1431, 398)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(20, 418)
        Me.Panel8.TabIndex = 139
        '
        'ReservarHabitaciones3
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightGray
        Me.ClientSize = New System.Drawing.Size(1451, 830)
        Me.Controls.Add(Me.Panel8)
        Me.Controls.Add(Me.DataGridViewhabañad3)
        Me.Controls.Add(Me.Panel7)
        Me.Controls.Add(Me.DataGridViewhabdisp3)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.DataGridViewtotales3)
        Me.Controls.Add(Me.Panel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "ReservarHabitaciones3"
        Me.Text = "Reservar Habitaciones"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel12.ResumeLayout(False)
        Me.Panel12.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.Panel50.ResumeLayout(False)
        Me.Panel50.PerformLayout()
        Me.Panel49.ResumeLayout(False)
        Me.Panel49.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridViewtotales3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridViewhabdisp3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel7.ResumeLayout(False)
        CType(Me.PictureBoxañahab, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxelihab, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridViewhabañad3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Label25 As Label
    Friend WithEvents Panel12 As Panel
    Friend WithEvents Label42 As Label
    Friend WithEvents Label41 As Label
    Friend WithEvents Label40 As Label
    Friend WithEvents Label39 As Label
    Friend WithEvents Label38 As Label
    Friend WithEvents Label31 As Label
    Friend WithEvents PictureBox3 As PictureBox
    Friend WithEvents Panel6 As Panel
    Friend WithEvents Label18 As Label
    Friend WithEvents LabelresPAX As Label
    Friend WithEvents Label23 As Label
    Friend WithEvents LabelresPAXrest As Label
    Friend WithEvents Labelreshasta As Label
    Friend WithEvents Label16 As Label
    Friend WithEvents Labelresdesde As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Panel50 As Panel
    Friend WithEvents CheckBoxresreforma As CheckBox
    Friend WithEvents CheckBoxressinrefor As CheckBox
    Friend WithEvents CheckBoxresignoraref As CheckBox
    Friend WithEvents CheckBoxressolosinbaño As CheckBox
    Friend WithEvents Label4 As Label
    Friend WithEvents CheckBoxresignorabaño As CheckBox
    Friend WithEvents Panel49 As Panel
    Friend WithEvents CheckBoxreslavabo As CheckBox
    Friend WithEvents CheckBoxresbañera As CheckBox
    Friend WithEvents CheckBoxresducha As CheckBox
    Friend WithEvents CheckBoxresWC As CheckBox
    Friend WithEvents Label9 As Label
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents Label27 As Label
    Friend WithEvents DataGridViewtotales3 As DataGridView
    Friend WithEvents Panel2 As Panel
    Friend WithEvents Panel3 As Panel
    Friend WithEvents Panel4 As Panel
    Friend WithEvents DataGridViewhabdisp3 As DataGridView
    Friend WithEvents Panel7 As Panel
    Friend WithEvents DataGridViewhabañad3 As DataGridView
    Friend WithEvents PictureBoxañahab As PictureBox
    Friend WithEvents PictureBoxelihab As PictureBox
    Friend WithEvents Panel8 As Panel
End Class
