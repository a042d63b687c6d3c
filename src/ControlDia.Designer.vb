<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class ControlDia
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
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ControlDia))
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Panel14 = New System.Windows.Forms.Panel()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Panel12 = New System.Windows.Forms.Panel()
        Me.Panelinv = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TextBoxquieninv = New System.Windows.Forms.TextBox()
        Me.ComboBoxcddondeinv = New System.Windows.Forms.ComboBox()
        Me.CheckBoxcdinvitacion = New System.Windows.Forms.CheckBox()
        Me.PictureBoxactcomd = New System.Windows.Forms.PictureBox()
        Me.Labeltotcomidas = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.CheckBoxcerrarrest = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.CheckBoxpagsinfac = New System.Windows.Forms.CheckBox()
        Me.PictureBoxout = New System.Windows.Forms.PictureBox()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Panel50 = New System.Windows.Forms.Panel()
        Me.CheckBoxentrada = New System.Windows.Forms.CheckBox()
        Me.CheckBoxsalida = New System.Windows.Forms.CheckBox()
        Me.CheckBoxhospedados = New System.Windows.Forms.CheckBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.CheckBoxconout = New System.Windows.Forms.CheckBox()
        Me.CheckBoxsinout = New System.Windows.Forms.CheckBox()
        Me.CheckBoxigfechacan = New System.Windows.Forms.CheckBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.CheckBoxconch = New System.Windows.Forms.CheckBox()
        Me.CheckBoxsinch = New System.Windows.Forms.CheckBox()
        Me.DateTimePickerdia = New System.Windows.Forms.DateTimePicker()
        Me.PictureBox1CCLI = New System.Windows.Forms.PictureBox()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.CheckBoxpagadas = New System.Windows.Forms.CheckBox()
        Me.CheckBoxsinpagar = New System.Windows.Forms.CheckBox()
        Me.CheckBoxpagtodos = New System.Windows.Forms.CheckBox()
        Me.PictureBoxgract = New System.Windows.Forms.PictureBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.DataGridViewgrreservase = New System.Windows.Forms.DataGridView()
        Me.Panel6.SuspendLayout()
        Me.Panel14.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel12.SuspendLayout()
        Me.Panelinv.SuspendLayout()
        CType(Me.PictureBoxactcomd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxout, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel50.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1CCLI, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        CType(Me.PictureBoxgract, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridViewgrreservase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.Panel14)
        Me.Panel6.Controls.Add(Me.Panel12)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel6.Location = New System.Drawing.Point(0, 0)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(1251, 74)
        Me.Panel6.TabIndex = 1
        '
        'Panel14
        '
        Me.Panel14.Controls.Add(Me.PictureBox2)
        Me.Panel14.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel14.Location = New System.Drawing.Point(1167, 0)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(84, 74)
        Me.Panel14.TabIndex = 69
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
        'Panel12
        '
        Me.Panel12.BackColor = System.Drawing.Color.LightGray
        Me.Panel12.Controls.Add(Me.Panelinv)
        Me.Panel12.Controls.Add(Me.PictureBoxactcomd)
        Me.Panel12.Controls.Add(Me.Labeltotcomidas)
        Me.Panel12.Controls.Add(Me.Label3)
        Me.Panel12.Controls.Add(Me.CheckBoxcerrarrest)
        Me.Panel12.Controls.Add(Me.Label2)
        Me.Panel12.Controls.Add(Me.CheckBoxpagsinfac)
        Me.Panel12.Controls.Add(Me.PictureBoxout)
        Me.Panel12.Controls.Add(Me.PictureBox4)
        Me.Panel12.Controls.Add(Me.Label1)
        Me.Panel12.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel12.Location = New System.Drawing.Point(0, 0)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(1148, 74)
        Me.Panel12.TabIndex = 66
        '
        'Panelinv
        '
        Me.Panelinv.Controls.Add(Me.Label4)
        Me.Panelinv.Controls.Add(Me.TextBoxquieninv)
        Me.Panelinv.Controls.Add(Me.ComboBoxcddondeinv)
        Me.Panelinv.Controls.Add(Me.CheckBoxcdinvitacion)
        Me.Panelinv.Location = New System.Drawing.Point(910, 3)
        Me.Panelinv.Name = "Panelinv"
        Me.Panelinv.Size = New System.Drawing.Size(235, 68)
        Me.Panelinv.TabIndex = 292
        Me.Panelinv.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Noto Sans", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(0, 26)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(73, 17)
        Me.Label4.TabIndex = 293
        Me.Label4.Text = "Quien invita"
        '
        'TextBoxquieninv
        '
        Me.TextBoxquieninv.Location = New System.Drawing.Point(3, 43)
        Me.TextBoxquieninv.Name = "TextBoxquieninv"
        Me.TextBoxquieninv.Size = New System.Drawing.Size(222, 20)
        Me.TextBoxquieninv.TabIndex = 295
        '
        'ComboBoxcddondeinv
        '
        Me.ComboBoxcddondeinv.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxcddondeinv.FormattingEnabled = True
        Me.ComboBoxcddondeinv.Items.AddRange(New Object() {"Abadía", "Hospedería"})
        Me.ComboBoxcddondeinv.Location = New System.Drawing.Point(103, 3)
        Me.ComboBoxcddondeinv.Name = "ComboBoxcddondeinv"
        Me.ComboBoxcddondeinv.Size = New System.Drawing.Size(122, 21)
        Me.ComboBoxcddondeinv.TabIndex = 294
        '
        'CheckBoxcdinvitacion
        '
        Me.CheckBoxcdinvitacion.AutoSize = True
        Me.CheckBoxcdinvitacion.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxcdinvitacion.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxcdinvitacion.Location = New System.Drawing.Point(4, 4)
        Me.CheckBoxcdinvitacion.Name = "CheckBoxcdinvitacion"
        Me.CheckBoxcdinvitacion.Size = New System.Drawing.Size(93, 22)
        Me.CheckBoxcdinvitacion.TabIndex = 293
        Me.CheckBoxcdinvitacion.Text = "Invitación"
        Me.CheckBoxcdinvitacion.UseVisualStyleBackColor = True
        '
        'PictureBoxactcomd
        '
        Me.PictureBoxactcomd.BackgroundImage = My.Resources.Resources.blarActualizar
        Me.PictureBoxactcomd.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBoxactcomd.Location = New System.Drawing.Point(476, 46)
        Me.PictureBoxactcomd.Name = "PictureBoxactcomd"
        Me.PictureBoxactcomd.Size = New System.Drawing.Size(76, 22)
        Me.PictureBoxactcomd.TabIndex = 288
        Me.PictureBoxactcomd.TabStop = False
        Me.PictureBoxactcomd.Visible = False
        '
        'Labeltotcomidas
        '
        Me.Labeltotcomidas.AutoSize = True
        Me.Labeltotcomidas.Font = New System.Drawing.Font("Noto Sans", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Labeltotcomidas.ForeColor = System.Drawing.Color.Black
        Me.Labeltotcomidas.Location = New System.Drawing.Point(400, 44)
        Me.Labeltotcomidas.Name = "Labeltotcomidas"
        Me.Labeltotcomidas.Size = New System.Drawing.Size(20, 22)
        Me.Labeltotcomidas.TabIndex = 291
        Me.Labeltotcomidas.Text = "0"
        Me.Labeltotcomidas.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Noto Sans", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(273, 44)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(121, 22)
        Me.Label3.TabIndex = 290
        Me.Label3.Text = "Total comidas"
        Me.Label3.Visible = False
        '
        'CheckBoxcerrarrest
        '
        Me.CheckBoxcerrarrest.AutoSize = True
        Me.CheckBoxcerrarrest.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxcerrarrest.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxcerrarrest.Location = New System.Drawing.Point(253, 24)
        Me.CheckBoxcerrarrest.Name = "CheckBoxcerrarrest"
        Me.CheckBoxcerrarrest.Size = New System.Drawing.Size(314, 22)
        Me.CheckBoxcerrarrest.TabIndex = 289
        Me.CheckBoxcerrarrest.Text = "Cerrar reservas comedor del dia de la fecha"
        Me.CheckBoxcerrarrest.UseVisualStyleBackColor = True
        Me.CheckBoxcerrarrest.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Noto Sans", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(724, 44)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(134, 18)
        Me.Label2.TabIndex = 288
        Me.Label2.Text = "(No se genera factura)"
        '
        'CheckBoxpagsinfac
        '
        Me.CheckBoxpagsinfac.AutoSize = True
        Me.CheckBoxpagsinfac.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxpagsinfac.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxpagsinfac.Location = New System.Drawing.Point(690, 24)
        Me.CheckBoxpagsinfac.Name = "CheckBoxpagsinfac"
        Me.CheckBoxpagsinfac.Size = New System.Drawing.Size(214, 22)
        Me.CheckBoxpagsinfac.TabIndex = 288
        Me.CheckBoxpagsinfac.Text = "Contabilizarla como pagada"
        Me.CheckBoxpagsinfac.UseVisualStyleBackColor = True
        '
        'PictureBoxout
        '
        Me.PictureBoxout.BackgroundImage = My.Resources.Resources.BTNNEGROchout
        Me.PictureBoxout.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBoxout.Location = New System.Drawing.Point(589, 24)
        Me.PictureBoxout.Name = "PictureBoxout"
        Me.PictureBoxout.Size = New System.Drawing.Size(95, 30)
        Me.PictureBoxout.TabIndex = 70
        Me.PictureBoxout.TabStop = False
        Me.PictureBoxout.Visible = False
        '
        'PictureBox4
        '
        Me.PictureBox4.BackgroundImage = My.Resources.Resources.logocruzg2
        Me.PictureBox4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox4.Location = New System.Drawing.Point(12, 7)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(57, 59)
        Me.PictureBox4.TabIndex = 69
        Me.PictureBox4.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Noto Sans", 21.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(75, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(174, 39)
        Me.Label1.TabIndex = 50
        Me.Label1.Text = "Control Dia"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Noto Sans", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(8, 35)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(51, 22)
        Me.Label7.TabIndex = 60
        Me.Label7.Text = "Fecha"
        '
        'Panel50
        '
        Me.Panel50.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel50.Controls.Add(Me.CheckBoxentrada)
        Me.Panel50.Controls.Add(Me.CheckBoxsalida)
        Me.Panel50.Controls.Add(Me.CheckBoxhospedados)
        Me.Panel50.Location = New System.Drawing.Point(11, 76)
        Me.Panel50.Name = "Panel50"
        Me.Panel50.Size = New System.Drawing.Size(217, 52)
        Me.Panel50.TabIndex = 69
        '
        'CheckBoxentrada
        '
        Me.CheckBoxentrada.AutoSize = True
        Me.CheckBoxentrada.Checked = True
        Me.CheckBoxentrada.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxentrada.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxentrada.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxentrada.Location = New System.Drawing.Point(9, 3)
        Me.CheckBoxentrada.Name = "CheckBoxentrada"
        Me.CheckBoxentrada.Size = New System.Drawing.Size(80, 22)
        Me.CheckBoxentrada.TabIndex = 26
        Me.CheckBoxentrada.Text = "Entrada"
        Me.CheckBoxentrada.UseVisualStyleBackColor = True
        '
        'CheckBoxsalida
        '
        Me.CheckBoxsalida.AutoSize = True
        Me.CheckBoxsalida.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxsalida.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxsalida.Location = New System.Drawing.Point(9, 25)
        Me.CheckBoxsalida.Name = "CheckBoxsalida"
        Me.CheckBoxsalida.Size = New System.Drawing.Size(68, 22)
        Me.CheckBoxsalida.TabIndex = 25
        Me.CheckBoxsalida.Text = "Salida"
        Me.CheckBoxsalida.UseVisualStyleBackColor = True
        '
        'CheckBoxhospedados
        '
        Me.CheckBoxhospedados.AutoSize = True
        Me.CheckBoxhospedados.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxhospedados.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxhospedados.Location = New System.Drawing.Point(95, 3)
        Me.CheckBoxhospedados.Name = "CheckBoxhospedados"
        Me.CheckBoxhospedados.Size = New System.Drawing.Size(109, 22)
        Me.CheckBoxhospedados.TabIndex = 24
        Me.CheckBoxhospedados.Text = "Hospedados"
        Me.CheckBoxhospedados.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.CheckBoxconout)
        Me.Panel1.Controls.Add(Me.CheckBoxsinout)
        Me.Panel1.Controls.Add(Me.CheckBoxigfechacan)
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Controls.Add(Me.CheckBoxconch)
        Me.Panel1.Controls.Add(Me.CheckBoxsinch)
        Me.Panel1.Controls.Add(Me.DateTimePickerdia)
        Me.Panel1.Controls.Add(Me.PictureBox1CCLI)
        Me.Panel1.Controls.Add(Me.Panel4)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.CheckBoxpagtodos)
        Me.Panel1.Controls.Add(Me.PictureBoxgract)
        Me.Panel1.Controls.Add(Me.Panel50)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel1.Location = New System.Drawing.Point(0, 74)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(243, 618)
        Me.Panel1.TabIndex = 2
        '
        'CheckBoxconout
        '
        Me.CheckBoxconout.AutoSize = True
        Me.CheckBoxconout.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxconout.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxconout.Location = New System.Drawing.Point(12, 324)
        Me.CheckBoxconout.Name = "CheckBoxconout"
        Me.CheckBoxconout.Size = New System.Drawing.Size(120, 22)
        Me.CheckBoxconout.TabIndex = 287
        Me.CheckBoxconout.Text = "Con check out"
        Me.CheckBoxconout.UseVisualStyleBackColor = True
        '
        'CheckBoxsinout
        '
        Me.CheckBoxsinout.AutoSize = True
        Me.CheckBoxsinout.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxsinout.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxsinout.Location = New System.Drawing.Point(12, 303)
        Me.CheckBoxsinout.Name = "CheckBoxsinout"
        Me.CheckBoxsinout.Size = New System.Drawing.Size(115, 22)
        Me.CheckBoxsinout.TabIndex = 286
        Me.CheckBoxsinout.Text = "Sin check out"
        Me.CheckBoxsinout.UseVisualStyleBackColor = True
        '
        'CheckBoxigfechacan
        '
        Me.CheckBoxigfechacan.AutoSize = True
        Me.CheckBoxigfechacan.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxigfechacan.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxigfechacan.Location = New System.Drawing.Point(108, 471)
        Me.CheckBoxigfechacan.Name = "CheckBoxigfechacan"
        Me.CheckBoxigfechacan.Size = New System.Drawing.Size(118, 22)
        Me.CheckBoxigfechacan.TabIndex = 285
        Me.CheckBoxigfechacan.Text = "Ignorar fecha"
        Me.CheckBoxigfechacan.UseVisualStyleBackColor = True
        Me.CheckBoxigfechacan.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImage = My.Resources.Resources.BTNNEGROvercan
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox1.Location = New System.Drawing.Point(107, 426)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(121, 39)
        Me.PictureBox1.TabIndex = 284
        Me.PictureBox1.TabStop = False
        '
        'CheckBoxconch
        '
        Me.CheckBoxconch.AutoSize = True
        Me.CheckBoxconch.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxconch.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxconch.Location = New System.Drawing.Point(12, 270)
        Me.CheckBoxconch.Name = "CheckBoxconch"
        Me.CheckBoxconch.Size = New System.Drawing.Size(111, 22)
        Me.CheckBoxconch.TabIndex = 28
        Me.CheckBoxconch.Text = "Con check in"
        Me.CheckBoxconch.UseVisualStyleBackColor = True
        '
        'CheckBoxsinch
        '
        Me.CheckBoxsinch.AutoSize = True
        Me.CheckBoxsinch.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxsinch.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxsinch.Location = New System.Drawing.Point(12, 249)
        Me.CheckBoxsinch.Name = "CheckBoxsinch"
        Me.CheckBoxsinch.Size = New System.Drawing.Size(106, 22)
        Me.CheckBoxsinch.TabIndex = 27
        Me.CheckBoxsinch.Text = "Sin check in"
        Me.CheckBoxsinch.UseVisualStyleBackColor = True
        '
        'DateTimePickerdia
        '
        Me.DateTimePickerdia.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateTimePickerdia.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePickerdia.Location = New System.Drawing.Point(64, 31)
        Me.DateTimePickerdia.Name = "DateTimePickerdia"
        Me.DateTimePickerdia.Size = New System.Drawing.Size(124, 26)
        Me.DateTimePickerdia.TabIndex = 70
        '
        'PictureBox1CCLI
        '
        Me.PictureBox1CCLI.BackgroundImage = My.Resources.Resources.excelgris2
        Me.PictureBox1CCLI.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox1CCLI.Location = New System.Drawing.Point(174, 357)
        Me.PictureBox1CCLI.Name = "PictureBox1CCLI"
        Me.PictureBox1CCLI.Size = New System.Drawing.Size(43, 34)
        Me.PictureBox1CCLI.TabIndex = 282
        Me.PictureBox1CCLI.TabStop = False
        '
        'Panel4
        '
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel4.Controls.Add(Me.CheckBoxpagadas)
        Me.Panel4.Controls.Add(Me.CheckBoxsinpagar)
        Me.Panel4.Location = New System.Drawing.Point(11, 181)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(217, 55)
        Me.Panel4.TabIndex = 70
        '
        'CheckBoxpagadas
        '
        Me.CheckBoxpagadas.AutoSize = True
        Me.CheckBoxpagadas.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxpagadas.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxpagadas.Location = New System.Drawing.Point(9, 3)
        Me.CheckBoxpagadas.Name = "CheckBoxpagadas"
        Me.CheckBoxpagadas.Size = New System.Drawing.Size(84, 22)
        Me.CheckBoxpagadas.TabIndex = 26
        Me.CheckBoxpagadas.Text = "Pagadas"
        Me.CheckBoxpagadas.UseVisualStyleBackColor = True
        '
        'CheckBoxsinpagar
        '
        Me.CheckBoxsinpagar.AutoSize = True
        Me.CheckBoxsinpagar.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxsinpagar.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxsinpagar.Location = New System.Drawing.Point(9, 25)
        Me.CheckBoxsinpagar.Name = "CheckBoxsinpagar"
        Me.CheckBoxsinpagar.Size = New System.Drawing.Size(92, 22)
        Me.CheckBoxsinpagar.TabIndex = 25
        Me.CheckBoxsinpagar.Text = "Sin pagar"
        Me.CheckBoxsinpagar.UseVisualStyleBackColor = True
        '
        'CheckBoxpagtodos
        '
        Me.CheckBoxpagtodos.AutoSize = True
        Me.CheckBoxpagtodos.Checked = True
        Me.CheckBoxpagtodos.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxpagtodos.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxpagtodos.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxpagtodos.Location = New System.Drawing.Point(11, 153)
        Me.CheckBoxpagtodos.Name = "CheckBoxpagtodos"
        Me.CheckBoxpagtodos.Size = New System.Drawing.Size(89, 22)
        Me.CheckBoxpagtodos.TabIndex = 24
        Me.CheckBoxpagtodos.Text = "Ver todas"
        Me.CheckBoxpagtodos.UseVisualStyleBackColor = True
        '
        'PictureBoxgract
        '
        Me.PictureBoxgract.BackgroundImage = My.Resources.Resources.blarActualizar
        Me.PictureBoxgract.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBoxgract.Location = New System.Drawing.Point(12, 352)
        Me.PictureBoxgract.Name = "PictureBoxgract"
        Me.PictureBoxgract.Size = New System.Drawing.Size(121, 39)
        Me.PictureBoxgract.TabIndex = 52
        Me.PictureBoxgract.TabStop = False
        '
        'Panel2
        '
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(243, 649)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1008, 43)
        Me.Panel2.TabIndex = 3
        '
        'Panel3
        '
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel3.Location = New System.Drawing.Point(1228, 74)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(23, 575)
        Me.Panel3.TabIndex = 4
        '
        'DataGridViewgrreservase
        '
        Me.DataGridViewgrreservase.AllowUserToAddRows = False
        Me.DataGridViewgrreservase.AllowUserToDeleteRows = False
        Me.DataGridViewgrreservase.AllowUserToOrderColumns = True
        Me.DataGridViewgrreservase.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DataGridViewgrreservase.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DataGridViewgrreservase.BackgroundColor = System.Drawing.Color.LightGray
        Me.DataGridViewgrreservase.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DataGridViewgrreservase.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewgrreservase.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle10
        Me.DataGridViewgrreservase.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewgrreservase.DefaultCellStyle = DataGridViewCellStyle11
        Me.DataGridViewgrreservase.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridViewgrreservase.EnableHeadersVisualStyles = False
        Me.DataGridViewgrreservase.Location = New System.Drawing.Point(243, 74)
        Me.DataGridViewgrreservase.Name = "DataGridViewgrreservase"
        Me.DataGridViewgrreservase.ReadOnly = True
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.BackColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewgrreservase.RowHeadersDefaultCellStyle = DataGridViewCellStyle12
        Me.DataGridViewgrreservase.RowHeadersWidth = 20
        Me.DataGridViewgrreservase.Size = New System.Drawing.Size(985, 575)
        Me.DataGridViewgrreservase.TabIndex = 7
        '
        'ControlDia
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightGray
        Me.ClientSize = New System.Drawing.Size(1251, 692)
        Me.Controls.Add(Me.DataGridViewgrreservase)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel6)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "ControlDia"
        Me.Text = "Control Dia"
        Me.Panel6.ResumeLayout(False)
        Me.Panel14.ResumeLayout(False)
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel12.ResumeLayout(False)
        Me.Panel12.PerformLayout()
        Me.Panelinv.ResumeLayout(False)
        Me.Panelinv.PerformLayout()
        CType(Me.PictureBoxactcomd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxout, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel50.ResumeLayout(False)
        Me.Panel50.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1CCLI, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        CType(Me.PictureBoxgract, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridViewgrreservase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel6 As Panel
    Friend WithEvents Panel12 As Panel
    Friend WithEvents PictureBoxgract As PictureBox
    Friend WithEvents Label7 As Label
    Friend WithEvents Panel50 As Panel
    Friend WithEvents CheckBoxentrada As CheckBox
    Friend WithEvents CheckBoxsalida As CheckBox
    Friend WithEvents CheckBoxhospedados As CheckBox
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Panel2 As Panel
    Friend WithEvents Panel3 As Panel
    Friend WithEvents DataGridViewgrreservase As DataGridView
    Friend WithEvents Label1 As Label
    Friend WithEvents Panel4 As Panel
    Friend WithEvents CheckBoxpagadas As CheckBox
    Friend WithEvents CheckBoxsinpagar As CheckBox
    Friend WithEvents CheckBoxpagtodos As CheckBox
    Friend WithEvents Panel14 As Panel
    Friend WithEvents PictureBox2 As PictureBox
    Friend WithEvents PictureBox4 As PictureBox
    Friend WithEvents PictureBox1CCLI As PictureBox
    Friend WithEvents CheckBoxconch As CheckBox
    Friend WithEvents CheckBoxsinch As CheckBox
    Friend WithEvents DateTimePickerdia As DateTimePicker
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents CheckBoxigfechacan As CheckBox
    Friend WithEvents PictureBoxout As PictureBox
    Friend WithEvents CheckBoxconout As CheckBox
    Friend WithEvents CheckBoxsinout As CheckBox
    Friend WithEvents Label2 As Label
    Friend WithEvents CheckBoxpagsinfac As CheckBox
    Friend WithEvents Labeltotcomidas As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents CheckBoxcerrarrest As CheckBox
    Friend WithEvents PictureBoxactcomd As PictureBox
    Friend WithEvents Panelinv As Panel
    Friend WithEvents Label4 As Label
    Friend WithEvents TextBoxquieninv As TextBox
    Friend WithEvents ComboBoxcddondeinv As ComboBox
    Friend WithEvents CheckBoxcdinvitacion As CheckBox
End Class
