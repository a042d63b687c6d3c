<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class ControlBloqueadas
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ControlBloqueadas))
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.TabControlag = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.CheckBoxmddesq = New System.Windows.Forms.CheckBox()
        Me.PictureBoxmguar2 = New System.Windows.Forms.PictureBox()
        Me.CheckBoxmresuelta = New System.Windows.Forms.CheckBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.LabelIMG2 = New System.Windows.Forms.Label()
        Me.ButtonIMG2 = New System.Windows.Forms.Button()
        Me.PictureBoxIMG2 = New System.Windows.Forms.PictureBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Labelagid = New System.Windows.Forms.Label()
        Me.TextBoxmacc = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ComboBoxmhab = New System.Windows.Forms.ComboBox()
        Me.CheckBoxmbloq = New System.Windows.Forms.CheckBox()
        Me.PictureBoxmimg1 = New System.Windows.Forms.PictureBox()
        Me.Labelagimagen = New System.Windows.Forms.Label()
        Me.Buttoncgimg = New System.Windows.Forms.Button()
        Me.Labelmaxat = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.PictureBoxmguar = New System.Windows.Forms.PictureBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.ComboBoxmasig = New System.Windows.Forms.ComboBox()
        Me.ComboBoxmacc = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TextBoxmdetalle = New System.Windows.Forms.TextBox()
        Me.ComboBoxmest = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.PictureBoxagbnp = New System.Windows.Forms.PictureBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.CheckBoxmFechas = New System.Windows.Forms.CheckBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.CheckBoxmproc = New System.Windows.Forms.CheckBox()
        Me.CheckBoxmnuev = New System.Windows.Forms.CheckBox()
        Me.CheckBoxmres = New System.Windows.Forms.CheckBox()
        Me.labelamcant = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.Buttonmact = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.DateTimePickermfin = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePickermini = New System.Windows.Forms.DateTimePicker()
        Me.DataGridViewmtar = New System.Windows.Forms.DataGridView()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.DataGridViewmdtar = New System.Windows.Forms.DataGridView()
        Me.Panel2.SuspendLayout()
        Me.TabControlag.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.Panel9.SuspendLayout()
        CType(Me.PictureBoxmguar2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxIMG2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.PictureBoxmimg1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxmguar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxagbnp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel6.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.DataGridViewmtar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridViewmdtar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.LightGray
        Me.Panel2.Controls.Add(Me.TabControlag)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(10, 402)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1110, 152)
        Me.Panel2.TabIndex = 274
        '
        'TabControlag
        '
        Me.TabControlag.Controls.Add(Me.TabPage1)
        Me.TabControlag.Controls.Add(Me.TabPage2)
        Me.TabControlag.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.TabControlag.Location = New System.Drawing.Point(0, 3)
        Me.TabControlag.Name = "TabControlag"
        Me.TabControlag.SelectedIndex = 0
        Me.TabControlag.Size = New System.Drawing.Size(1110, 149)
        Me.TabControlag.TabIndex = 299
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.LightGray
        Me.TabPage1.Controls.Add(Me.Panel9)
        Me.TabPage1.Controls.Add(Me.Label25)
        Me.TabPage1.Controls.Add(Me.LabelIMG2)
        Me.TabPage1.Controls.Add(Me.ButtonIMG2)
        Me.TabPage1.Controls.Add(Me.PictureBoxIMG2)
        Me.TabPage1.Controls.Add(Me.Label23)
        Me.TabPage1.Controls.Add(Me.Labelagid)
        Me.TabPage1.Controls.Add(Me.TextBoxmacc)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(1102, 123)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Seguimiento tarea            "
        '
        'Panel9
        '
        Me.Panel9.Controls.Add(Me.CheckBoxmddesq)
        Me.Panel9.Controls.Add(Me.PictureBoxmguar2)
        Me.Panel9.Controls.Add(Me.CheckBoxmresuelta)
        Me.Panel9.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel9.Location = New System.Drawing.Point(845, 3)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(254, 117)
        Me.Panel9.TabIndex = 348
        '
        'CheckBoxmddesq
        '
        Me.CheckBoxmddesq.AutoSize = True
        Me.CheckBoxmddesq.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxmddesq.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxmddesq.Location = New System.Drawing.Point(12, 29)
        Me.CheckBoxmddesq.Name = "CheckBoxmddesq"
        Me.CheckBoxmddesq.Size = New System.Drawing.Size(186, 22)
        Me.CheckBoxmddesq.TabIndex = 352
        Me.CheckBoxmddesq.Text = "Desbloquear habitación"
        Me.CheckBoxmddesq.UseVisualStyleBackColor = True
        '
        'PictureBoxmguar2
        '
        Me.PictureBoxmguar2.BackgroundImage = My.Resources.Resources.BTNNEGROGuarda
        Me.PictureBoxmguar2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBoxmguar2.Location = New System.Drawing.Point(12, 68)
        Me.PictureBoxmguar2.Name = "PictureBoxmguar2"
        Me.PictureBoxmguar2.Size = New System.Drawing.Size(115, 37)
        Me.PictureBoxmguar2.TabIndex = 298
        Me.PictureBoxmguar2.TabStop = False
        '
        'CheckBoxmresuelta
        '
        Me.CheckBoxmresuelta.AutoSize = True
        Me.CheckBoxmresuelta.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.CheckBoxmresuelta.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxmresuelta.Location = New System.Drawing.Point(12, 10)
        Me.CheckBoxmresuelta.Name = "CheckBoxmresuelta"
        Me.CheckBoxmresuelta.Size = New System.Drawing.Size(121, 22)
        Me.CheckBoxmresuelta.TabIndex = 279
        Me.CheckBoxmresuelta.Text = "Tarea resuelta"
        Me.CheckBoxmresuelta.UseVisualStyleBackColor = True
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Font = New System.Drawing.Font("Noto Sans", 14.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.Black
        Me.Label25.Location = New System.Drawing.Point(267, 9)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(236, 26)
        Me.Label25.TabIndex = 301
        Me.Label25.Text = "Seguimiento de la tarea"
        '
        'LabelIMG2
        '
        Me.LabelIMG2.AutoSize = True
        Me.LabelIMG2.BackColor = System.Drawing.Color.Transparent
        Me.LabelIMG2.Font = New System.Drawing.Font("Noto Sans", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelIMG2.ForeColor = System.Drawing.Color.Black
        Me.LabelIMG2.Location = New System.Drawing.Point(678, 28)
        Me.LabelIMG2.Name = "LabelIMG2"
        Me.LabelIMG2.Size = New System.Drawing.Size(71, 15)
        Me.LabelIMG2.TabIndex = 347
        Me.LabelIMG2.Text = "Sin imagen"
        '
        'ButtonIMG2
        '
        Me.ButtonIMG2.Location = New System.Drawing.Point(571, 25)
        Me.ButtonIMG2.Name = "ButtonIMG2"
        Me.ButtonIMG2.Size = New System.Drawing.Size(99, 23)
        Me.ButtonIMG2.TabIndex = 345
        Me.ButtonIMG2.Text = "Cargar imagen"
        Me.ButtonIMG2.UseVisualStyleBackColor = True
        '
        'PictureBoxIMG2
        '
        Me.PictureBoxIMG2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBoxIMG2.Location = New System.Drawing.Point(681, 47)
        Me.PictureBoxIMG2.Name = "PictureBoxIMG2"
        Me.PictureBoxIMG2.Size = New System.Drawing.Size(62, 61)
        Me.PictureBoxIMG2.TabIndex = 346
        Me.PictureBoxIMG2.TabStop = False
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.Label23.ForeColor = System.Drawing.Color.Black
        Me.Label23.Location = New System.Drawing.Point(4, 6)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(138, 18)
        Me.Label23.TabIndex = 299
        Me.Label23.Text = "Tarea seleccionada:"
        '
        'Labelagid
        '
        Me.Labelagid.AutoSize = True
        Me.Labelagid.BackColor = System.Drawing.Color.Transparent
        Me.Labelagid.Font = New System.Drawing.Font("Museo Sans 900", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Labelagid.ForeColor = System.Drawing.Color.DarkRed
        Me.Labelagid.Location = New System.Drawing.Point(163, 5)
        Me.Labelagid.Name = "Labelagid"
        Me.Labelagid.Size = New System.Drawing.Size(19, 19)
        Me.Labelagid.TabIndex = 276
        Me.Labelagid.Text = "0"
        '
        'TextBoxmacc
        '
        Me.TextBoxmacc.Location = New System.Drawing.Point(7, 54)
        Me.TextBoxmacc.Multiline = True
        Me.TextBoxmacc.Name = "TextBoxmacc"
        Me.TextBoxmacc.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBoxmacc.Size = New System.Drawing.Size(663, 53)
        Me.TextBoxmacc.TabIndex = 277
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(3, 32)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(208, 18)
        Me.Label1.TabIndex = 278
        Me.Label1.Text = "Nuevo seguimiento de la tarea"
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.DarkGray
        Me.TabPage2.Controls.Add(Me.Label2)
        Me.TabPage2.Controls.Add(Me.ComboBoxmhab)
        Me.TabPage2.Controls.Add(Me.CheckBoxmbloq)
        Me.TabPage2.Controls.Add(Me.PictureBoxmimg1)
        Me.TabPage2.Controls.Add(Me.Labelagimagen)
        Me.TabPage2.Controls.Add(Me.Buttoncgimg)
        Me.TabPage2.Controls.Add(Me.Labelmaxat)
        Me.TabPage2.Controls.Add(Me.Label26)
        Me.TabPage2.Controls.Add(Me.PictureBoxmguar)
        Me.TabPage2.Controls.Add(Me.Label16)
        Me.TabPage2.Controls.Add(Me.ComboBoxmasig)
        Me.TabPage2.Controls.Add(Me.ComboBoxmacc)
        Me.TabPage2.Controls.Add(Me.Label13)
        Me.TabPage2.Controls.Add(Me.Label4)
        Me.TabPage2.Controls.Add(Me.TextBoxmdetalle)
        Me.TabPage2.Controls.Add(Me.ComboBoxmest)
        Me.TabPage2.Controls.Add(Me.Label5)
        Me.TabPage2.Controls.Add(Me.PictureBoxagbnp)
        Me.TabPage2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(1102, 123)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "  Nueva tarea        "
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(159, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 18)
        Me.Label2.TabIndex = 353
        Me.Label2.Text = "Habitación"
        '
        'ComboBoxmhab
        '
        Me.ComboBoxmhab.FormattingEnabled = True
        Me.ComboBoxmhab.Location = New System.Drawing.Point(163, 28)
        Me.ComboBoxmhab.Name = "ComboBoxmhab"
        Me.ComboBoxmhab.Size = New System.Drawing.Size(108, 21)
        Me.ComboBoxmhab.TabIndex = 352
        Me.ComboBoxmhab.Text = "Selec Habitación"
        '
        'CheckBoxmbloq
        '
        Me.CheckBoxmbloq.AutoSize = True
        Me.CheckBoxmbloq.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxmbloq.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxmbloq.Location = New System.Drawing.Point(712, 10)
        Me.CheckBoxmbloq.Name = "CheckBoxmbloq"
        Me.CheckBoxmbloq.Size = New System.Drawing.Size(162, 22)
        Me.CheckBoxmbloq.TabIndex = 351
        Me.CheckBoxmbloq.Text = "Bloquear habitación"
        Me.CheckBoxmbloq.UseVisualStyleBackColor = True
        '
        'PictureBoxmimg1
        '
        Me.PictureBoxmimg1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBoxmimg1.Location = New System.Drawing.Point(606, 10)
        Me.PictureBoxmimg1.Name = "PictureBoxmimg1"
        Me.PictureBoxmimg1.Size = New System.Drawing.Size(74, 66)
        Me.PictureBoxmimg1.TabIndex = 350
        Me.PictureBoxmimg1.TabStop = False
        '
        'Labelagimagen
        '
        Me.Labelagimagen.AutoSize = True
        Me.Labelagimagen.BackColor = System.Drawing.Color.Transparent
        Me.Labelagimagen.Font = New System.Drawing.Font("Noto Sans", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Labelagimagen.ForeColor = System.Drawing.Color.Black
        Me.Labelagimagen.Location = New System.Drawing.Point(686, 82)
        Me.Labelagimagen.Name = "Labelagimagen"
        Me.Labelagimagen.Size = New System.Drawing.Size(71, 15)
        Me.Labelagimagen.TabIndex = 344
        Me.Labelagimagen.Text = "Sin imagen"
        '
        'Buttoncgimg
        '
        Me.Buttoncgimg.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Buttoncgimg.Location = New System.Drawing.Point(606, 82)
        Me.Buttoncgimg.Name = "Buttoncgimg"
        Me.Buttoncgimg.Size = New System.Drawing.Size(74, 18)
        Me.Buttoncgimg.TabIndex = 342
        Me.Buttoncgimg.Text = "Cargar imagen"
        Me.Buttoncgimg.UseVisualStyleBackColor = True
        '
        'Labelmaxat
        '
        Me.Labelmaxat.AutoSize = True
        Me.Labelmaxat.BackColor = System.Drawing.Color.Transparent
        Me.Labelmaxat.Font = New System.Drawing.Font("Museo Sans 900", 9.749999!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Labelmaxat.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Labelmaxat.Location = New System.Drawing.Point(1117, 51)
        Me.Labelmaxat.Name = "Labelmaxat"
        Me.Labelmaxat.Size = New System.Drawing.Size(16, 16)
        Me.Labelmaxat.TabIndex = 339
        Me.Labelmaxat.Text = "0"
        Me.Labelmaxat.Visible = False
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.Font = New System.Drawing.Font("Museo Sans 900", 21.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label26.Location = New System.Drawing.Point(1184, 3)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(182, 35)
        Me.Label26.TabIndex = 337
        Me.Label26.Text = "Nueva tarea"
        '
        'PictureBoxmguar
        '
        Me.PictureBoxmguar.BackgroundImage = My.Resources.Resources.BTNNEGROGuarda
        Me.PictureBoxmguar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBoxmguar.Location = New System.Drawing.Point(810, 74)
        Me.PictureBoxmguar.Name = "PictureBoxmguar"
        Me.PictureBoxmguar.Size = New System.Drawing.Size(112, 39)
        Me.PictureBoxmguar.TabIndex = 343
        Me.PictureBoxmguar.TabStop = False
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.Location = New System.Drawing.Point(273, 8)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(82, 18)
        Me.Label16.TabIndex = 310
        Me.Label16.Text = "Asignado a"
        '
        'ComboBoxmasig
        '
        Me.ComboBoxmasig.FormattingEnabled = True
        Me.ComboBoxmasig.Location = New System.Drawing.Point(277, 28)
        Me.ComboBoxmasig.Name = "ComboBoxmasig"
        Me.ComboBoxmasig.Size = New System.Drawing.Size(132, 21)
        Me.ComboBoxmasig.TabIndex = 303
        Me.ComboBoxmasig.Text = "Selecciona asignado"
        '
        'ComboBoxmacc
        '
        Me.ComboBoxmacc.FormattingEnabled = True
        Me.ComboBoxmacc.Location = New System.Drawing.Point(415, 28)
        Me.ComboBoxmacc.Name = "ComboBoxmacc"
        Me.ComboBoxmacc.Size = New System.Drawing.Size(181, 21)
        Me.ComboBoxmacc.TabIndex = 307
        Me.ComboBoxmacc.Text = "Selecciona acción"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(411, 8)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(51, 18)
        Me.Label13.TabIndex = 306
        Me.Label13.Text = "Acción"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(7, 8)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(64, 18)
        Me.Label4.TabIndex = 303
        Me.Label4.Text = "Estancia"
        '
        'TextBoxmdetalle
        '
        Me.TextBoxmdetalle.Location = New System.Drawing.Point(78, 62)
        Me.TextBoxmdetalle.Multiline = True
        Me.TextBoxmdetalle.Name = "TextBoxmdetalle"
        Me.TextBoxmdetalle.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBoxmdetalle.Size = New System.Drawing.Size(518, 51)
        Me.TextBoxmdetalle.TabIndex = 309
        '
        'ComboBoxmest
        '
        Me.ComboBoxmest.FormattingEnabled = True
        Me.ComboBoxmest.Location = New System.Drawing.Point(11, 28)
        Me.ComboBoxmest.Name = "ComboBoxmest"
        Me.ComboBoxmest.Size = New System.Drawing.Size(146, 21)
        Me.ComboBoxmest.TabIndex = 302
        Me.ComboBoxmest.Text = "Selecciona estancia"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(7, 62)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(53, 18)
        Me.Label5.TabIndex = 300
        Me.Label5.Text = "Detalle"
        '
        'PictureBoxagbnp
        '
        Me.PictureBoxagbnp.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBoxagbnp.Location = New System.Drawing.Point(1242, 51)
        Me.PictureBoxagbnp.Name = "PictureBoxagbnp"
        Me.PictureBoxagbnp.Size = New System.Drawing.Size(111, 46)
        Me.PictureBoxagbnp.TabIndex = 304
        Me.PictureBoxagbnp.TabStop = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Noto Sans", 18.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(9, 11)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(430, 33)
        Me.Label3.TabIndex = 300
        Me.Label3.Text = "Gestor de Tareas de Mantenimiento"
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.LightGray
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel4.Location = New System.Drawing.Point(1120, 128)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(10, 426)
        Me.Panel4.TabIndex = 276
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.LightGray
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel3.Location = New System.Drawing.Point(0, 128)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(10, 426)
        Me.Panel3.TabIndex = 275
        '
        'CheckBoxmFechas
        '
        Me.CheckBoxmFechas.AutoSize = True
        Me.CheckBoxmFechas.Checked = True
        Me.CheckBoxmFechas.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxmFechas.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.CheckBoxmFechas.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxmFechas.Location = New System.Drawing.Point(192, 75)
        Me.CheckBoxmFechas.Name = "CheckBoxmFechas"
        Me.CheckBoxmFechas.Size = New System.Drawing.Size(125, 22)
        Me.CheckBoxmFechas.TabIndex = 281
        Me.CheckBoxmFechas.Text = "Ignorar fechas"
        Me.CheckBoxmFechas.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Noto Sans", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(11, 104)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(63, 22)
        Me.Label9.TabIndex = 334
        Me.Label9.Text = "Tareas"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Museo Sans 900", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label8.Location = New System.Drawing.Point(10, 600)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(61, 19)
        Me.Label8.TabIndex = 333
        Me.Label8.Text = "Trazas"
        '
        'Panel6
        '
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel6.Controls.Add(Me.CheckBoxmproc)
        Me.Panel6.Controls.Add(Me.CheckBoxmnuev)
        Me.Panel6.Controls.Add(Me.CheckBoxmres)
        Me.Panel6.Location = New System.Drawing.Point(3, 3)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(218, 79)
        Me.Panel6.TabIndex = 302
        '
        'CheckBoxmproc
        '
        Me.CheckBoxmproc.AutoSize = True
        Me.CheckBoxmproc.Checked = True
        Me.CheckBoxmproc.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxmproc.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.CheckBoxmproc.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxmproc.Location = New System.Drawing.Point(3, 28)
        Me.CheckBoxmproc.Name = "CheckBoxmproc"
        Me.CheckBoxmproc.Size = New System.Drawing.Size(124, 22)
        Me.CheckBoxmproc.TabIndex = 283
        Me.CheckBoxmproc.Text = "Ver en proceso"
        Me.CheckBoxmproc.UseVisualStyleBackColor = True
        '
        'CheckBoxmnuev
        '
        Me.CheckBoxmnuev.AutoSize = True
        Me.CheckBoxmnuev.Checked = True
        Me.CheckBoxmnuev.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxmnuev.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.CheckBoxmnuev.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxmnuev.Location = New System.Drawing.Point(3, 6)
        Me.CheckBoxmnuev.Name = "CheckBoxmnuev"
        Me.CheckBoxmnuev.Size = New System.Drawing.Size(178, 22)
        Me.CheckBoxmnuev.TabIndex = 282
        Me.CheckBoxmnuev.Text = "Ver Nuevas/Pendientes"
        Me.CheckBoxmnuev.UseVisualStyleBackColor = True
        '
        'CheckBoxmres
        '
        Me.CheckBoxmres.AutoSize = True
        Me.CheckBoxmres.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.CheckBoxmres.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxmres.Location = New System.Drawing.Point(3, 48)
        Me.CheckBoxmres.Name = "CheckBoxmres"
        Me.CheckBoxmres.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxmres.TabIndex = 280
        Me.CheckBoxmres.Text = "Ver Resueltas/Cerradas"
        Me.CheckBoxmres.UseVisualStyleBackColor = True
        '
        'labelamcant
        '
        Me.labelamcant.AutoSize = True
        Me.labelamcant.BackColor = System.Drawing.Color.Transparent
        Me.labelamcant.Font = New System.Drawing.Font("Noto Sans", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelamcant.ForeColor = System.Drawing.Color.Black
        Me.labelamcant.Location = New System.Drawing.Point(298, 17)
        Me.labelamcant.Name = "labelamcant"
        Me.labelamcant.Size = New System.Drawing.Size(20, 22)
        Me.labelamcant.TabIndex = 305
        Me.labelamcant.Text = "0"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.BackColor = System.Drawing.Color.Transparent
        Me.Label29.Font = New System.Drawing.Font("Noto Sans", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.Black
        Me.Label29.Location = New System.Drawing.Point(223, 17)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(73, 22)
        Me.Label29.TabIndex = 304
        Me.Label29.Text = "Tareas: "
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.BackColor = System.Drawing.Color.Transparent
        Me.Label31.Font = New System.Drawing.Font("Noto Sans", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.Black
        Me.Label31.Location = New System.Drawing.Point(223, 40)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(220, 15)
        Me.Label31.TabIndex = 306
        Me.Label31.Text = "(Para ver las tareas pulsa Actualizar)"
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.Label31)
        Me.Panel7.Controls.Add(Me.labelamcant)
        Me.Panel7.Controls.Add(Me.Label29)
        Me.Panel7.Controls.Add(Me.Buttonmact)
        Me.Panel7.Controls.Add(Me.Panel6)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel7.Location = New System.Drawing.Point(639, 0)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(491, 128)
        Me.Panel7.TabIndex = 335
        '
        'Buttonmact
        '
        Me.Buttonmact.BackColor = System.Drawing.Color.Transparent
        Me.Buttonmact.BackgroundImage = My.Resources.Resources.blarActualizar
        Me.Buttonmact.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Buttonmact.FlatAppearance.BorderSize = 0
        Me.Buttonmact.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Buttonmact.Location = New System.Drawing.Point(227, 66)
        Me.Buttonmact.Name = "Buttonmact"
        Me.Buttonmact.Size = New System.Drawing.Size(121, 43)
        Me.Buttonmact.TabIndex = 303
        Me.Buttonmact.UseVisualStyleBackColor = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.LightGray
        Me.Panel1.Controls.Add(Me.Panel7)
        Me.Panel1.Controls.Add(Me.CheckBoxmFechas)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.DateTimePickermfin)
        Me.Panel1.Controls.Add(Me.DateTimePickermini)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1130, 128)
        Me.Panel1.TabIndex = 273
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(100, 56)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(46, 18)
        Me.Label7.TabIndex = 329
        Me.Label7.Text = "Hasta"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(12, 56)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(48, 18)
        Me.Label6.TabIndex = 299
        Me.Label6.Text = "Desde"
        '
        'DateTimePickermfin
        '
        Me.DateTimePickermfin.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePickermfin.Location = New System.Drawing.Point(103, 75)
        Me.DateTimePickermfin.Name = "DateTimePickermfin"
        Me.DateTimePickermfin.Size = New System.Drawing.Size(83, 20)
        Me.DateTimePickermfin.TabIndex = 328
        '
        'DateTimePickermini
        '
        Me.DateTimePickermini.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePickermini.Location = New System.Drawing.Point(15, 75)
        Me.DateTimePickermini.Name = "DateTimePickermini"
        Me.DateTimePickermini.Size = New System.Drawing.Size(82, 20)
        Me.DateTimePickermini.TabIndex = 327
        '
        'DataGridViewmtar
        '
        Me.DataGridViewmtar.AllowUserToAddRows = False
        Me.DataGridViewmtar.AllowUserToDeleteRows = False
        Me.DataGridViewmtar.AllowUserToOrderColumns = True
        Me.DataGridViewmtar.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DataGridViewmtar.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViewmtar.Dock = System.Windows.Forms.DockStyle.Left
        Me.DataGridViewmtar.EnableHeadersVisualStyles = False
        Me.DataGridViewmtar.Location = New System.Drawing.Point(10, 128)
        Me.DataGridViewmtar.Name = "DataGridViewmtar"
        Me.DataGridViewmtar.RowHeadersWidth = 20
        Me.DataGridViewmtar.Size = New System.Drawing.Size(734, 274)
        Me.DataGridViewmtar.TabIndex = 280
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.LightGray
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel5.Location = New System.Drawing.Point(744, 128)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(10, 274)
        Me.Panel5.TabIndex = 281
        '
        'DataGridViewmdtar
        '
        Me.DataGridViewmdtar.AllowUserToAddRows = False
        Me.DataGridViewmdtar.AllowUserToDeleteRows = False
        Me.DataGridViewmdtar.AllowUserToOrderColumns = True
        Me.DataGridViewmdtar.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DataGridViewmdtar.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViewmdtar.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridViewmdtar.EnableHeadersVisualStyles = False
        Me.DataGridViewmdtar.Location = New System.Drawing.Point(754, 128)
        Me.DataGridViewmdtar.Name = "DataGridViewmdtar"
        Me.DataGridViewmdtar.RowHeadersWidth = 15
        Me.DataGridViewmdtar.Size = New System.Drawing.Size(366, 274)
        Me.DataGridViewmdtar.TabIndex = 282
        '
        'ControlBloqueadas
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightGray
        Me.ClientSize = New System.Drawing.Size(1130, 554)
        Me.Controls.Add(Me.DataGridViewmdtar)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.DataGridViewmtar)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "ControlBloqueadas"
        Me.Text = "Control Bloqueadas"
        Me.Panel2.ResumeLayout(False)
        Me.TabControlag.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        CType(Me.PictureBoxmguar2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxIMG2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        CType(Me.PictureBoxmimg1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxmguar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxagbnp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.DataGridViewmtar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridViewmdtar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Panel2 As Panel
    Friend WithEvents TabControlag As TabControl
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents Panel9 As Panel
    Friend WithEvents PictureBoxmguar2 As PictureBox
    Friend WithEvents Label25 As Label
    Friend WithEvents CheckBoxmresuelta As CheckBox
    Friend WithEvents LabelIMG2 As Label
    Friend WithEvents ButtonIMG2 As Button
    Friend WithEvents PictureBoxIMG2 As PictureBox
    Friend WithEvents Label23 As Label
    Friend WithEvents Labelagid As Label
    Friend WithEvents TextBoxmacc As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents TabPage2 As TabPage
    Friend WithEvents Labelagimagen As Label
    Friend WithEvents Buttoncgimg As Button
    Friend WithEvents Labelmaxat As Label
    Friend WithEvents Label26 As Label
    Friend WithEvents PictureBoxmguar As PictureBox
    Friend WithEvents Label16 As Label
    Friend WithEvents ComboBoxmasig As ComboBox
    Friend WithEvents ComboBoxmacc As ComboBox
    Friend WithEvents Label13 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents TextBoxmdetalle As TextBox
    Friend WithEvents ComboBoxmest As ComboBox
    Friend WithEvents Label5 As Label
    Friend WithEvents PictureBoxagbnp As PictureBox
    Friend WithEvents Label3 As Label
    Friend WithEvents Panel4 As Panel
    Friend WithEvents Panel3 As Panel
    Friend WithEvents CheckBoxmFechas As CheckBox
    Friend WithEvents Label9 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents Panel6 As Panel
    Friend WithEvents CheckBoxmproc As CheckBox
    Friend WithEvents CheckBoxmnuev As CheckBox
    Friend WithEvents CheckBoxmres As CheckBox
    Friend WithEvents labelamcant As Label
    Friend WithEvents Label29 As Label
    Friend WithEvents Label31 As Label
    Friend WithEvents Panel7 As Panel
    Friend WithEvents Buttonmact As Button
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Label7 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents DateTimePickermfin As DateTimePicker
    Friend WithEvents DateTimePickermini As DateTimePicker
    Friend WithEvents DataGridViewmtar As DataGridView
    Friend WithEvents Panel5 As Panel
    Friend WithEvents DataGridViewmdtar As DataGridView
    Friend WithEvents PictureBoxmimg1 As PictureBox
    Friend WithEvents CheckBoxmbloq As CheckBox
    Friend WithEvents CheckBoxmddesq As CheckBox
    Friend WithEvents Label2 As Label
    Friend WithEvents ComboBoxmhab As ComboBox
End Class
