<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ReservaRest
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ReservaRest))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TextBoxtelefemprt = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TextBoxemailrt = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.ComboBoxnivaccrt = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TextBoxNOMemrt = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextBoxpaxrt = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.TextBoxbnR = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.ButtonLOMRR = New System.Windows.Forms.Button()
        Me.ListBoxbnR = New System.Windows.Forms.ListBox()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.CheckBoxrescarta = New System.Windows.Forms.CheckBox()
        Me.CheckBoxresmenu = New System.Windows.Forms.CheckBox()
        Me.CheckBoxcorreoconf = New System.Windows.Forms.CheckBox()
        Me.Panel14 = New System.Windows.Forms.Panel()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Buttonnrbustelef = New System.Windows.Forms.Button()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBoxguart = New System.Windows.Forms.PictureBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.MaskedTextBoxhorart = New System.Windows.Forms.MaskedTextBox()
        Me.TextBoxobsrt = New System.Windows.Forms.TextBox()
        Me.ComboBoxComrt = New System.Windows.Forms.ComboBox()
        Me.DateTimePickerNRINIrt = New System.Windows.Forms.DateTimePicker()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.DataGridViewresant = New System.Windows.Forms.DataGridView()
        Me.Panel4.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel14.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxguart, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridViewresant, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.LightGray
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(10, 396)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(963, 10)
        Me.Panel1.TabIndex = 13
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(414, 89)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(70, 16)
        Me.Label4.TabIndex = 79
        Me.Label4.Text = "Teléfono"
        '
        'TextBoxtelefemprt
        '
        Me.TextBoxtelefemprt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.TextBoxtelefemprt.Location = New System.Drawing.Point(417, 110)
        Me.TextBoxtelefemprt.Name = "TextBoxtelefemprt"
        Me.TextBoxtelefemprt.Size = New System.Drawing.Size(112, 22)
        Me.TextBoxtelefemprt.TabIndex = 5
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(511, 139)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(47, 16)
        Me.Label2.TabIndex = 77
        Me.Label2.Text = "Email"
        '
        'TextBoxemailrt
        '
        Me.TextBoxemailrt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.TextBoxemailrt.Location = New System.Drawing.Point(514, 160)
        Me.TextBoxemailrt.Name = "TextBoxemailrt"
        Me.TextBoxemailrt.Size = New System.Drawing.Size(367, 22)
        Me.TextBoxemailrt.TabIndex = 9
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(179, 87)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(99, 16)
        Me.Label12.TabIndex = 73
        Me.Label12.Text = "Hora entrada"
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.LightGray
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel3.Location = New System.Drawing.Point(973, 243)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(10, 163)
        Me.Panel3.TabIndex = 15
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(278, 87)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(65, 16)
        Me.Label11.TabIndex = 71
        Me.Label11.Text = "Servicio"
        '
        'ComboBoxnivaccrt
        '
        Me.ComboBoxnivaccrt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.ComboBoxnivaccrt.FormattingEnabled = True
        Me.ComboBoxnivaccrt.Items.AddRange(New Object() {"Desayuno", "Comida", "Merienda", "Cena"})
        Me.ComboBoxnivaccrt.Location = New System.Drawing.Point(281, 109)
        Me.ComboBoxnivaccrt.Name = "ComboBoxnivaccrt"
        Me.ComboBoxnivaccrt.Size = New System.Drawing.Size(130, 24)
        Me.ComboBoxnivaccrt.TabIndex = 4
        Me.ComboBoxnivaccrt.Text = "Comida"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(569, 87)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(131, 16)
        Me.Label3.TabIndex = 69
        Me.Label3.Text = "Nombre completo"
        '
        'TextBoxNOMemrt
        '
        Me.TextBoxNOMemrt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.TextBoxNOMemrt.Location = New System.Drawing.Point(572, 110)
        Me.TextBoxNOMemrt.Name = "TextBoxNOMemrt"
        Me.TextBoxNOMemrt.Size = New System.Drawing.Size(309, 22)
        Me.TextBoxNOMemrt.TabIndex = 6
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(132, 87)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(34, 16)
        Me.Label1.TabIndex = 67
        Me.Label1.Text = "Pax"
        '
        'TextBoxpaxrt
        '
        Me.TextBoxpaxrt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxpaxrt.Location = New System.Drawing.Point(135, 111)
        Me.TextBoxpaxrt.Name = "TextBoxpaxrt"
        Me.TextBoxpaxrt.Size = New System.Drawing.Size(43, 21)
        Me.TextBoxpaxrt.TabIndex = 2
        Me.TextBoxpaxrt.Text = "0"
        Me.TextBoxpaxrt.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(63, 11)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(441, 37)
        Me.Label9.TabIndex = 46
        Me.Label9.Text = "Nueva Reserva Restaurante"
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.LightGray
        Me.Panel4.Controls.Add(Me.TextBoxbnR)
        Me.Panel4.Controls.Add(Me.Label8)
        Me.Panel4.Controls.Add(Me.ButtonLOMRR)
        Me.Panel4.Controls.Add(Me.ListBoxbnR)
        Me.Panel4.Controls.Add(Me.Panel5)
        Me.Panel4.Controls.Add(Me.CheckBoxcorreoconf)
        Me.Panel4.Controls.Add(Me.Panel14)
        Me.Panel4.Controls.Add(Me.Label7)
        Me.Panel4.Controls.Add(Me.Buttonnrbustelef)
        Me.Panel4.Controls.Add(Me.Label9)
        Me.Panel4.Controls.Add(Me.PictureBox3)
        Me.Panel4.Controls.Add(Me.PictureBoxguart)
        Me.Panel4.Controls.Add(Me.Label6)
        Me.Panel4.Controls.Add(Me.Label2)
        Me.Panel4.Controls.Add(Me.Label5)
        Me.Panel4.Controls.Add(Me.TextBoxemailrt)
        Me.Panel4.Controls.Add(Me.MaskedTextBoxhorart)
        Me.Panel4.Controls.Add(Me.TextBoxobsrt)
        Me.Panel4.Controls.Add(Me.ComboBoxComrt)
        Me.Panel4.Controls.Add(Me.TextBoxpaxrt)
        Me.Panel4.Controls.Add(Me.Label1)
        Me.Panel4.Controls.Add(Me.DateTimePickerNRINIrt)
        Me.Panel4.Controls.Add(Me.Label12)
        Me.Panel4.Controls.Add(Me.Label4)
        Me.Panel4.Controls.Add(Me.Label18)
        Me.Panel4.Controls.Add(Me.Label3)
        Me.Panel4.Controls.Add(Me.TextBoxtelefemprt)
        Me.Panel4.Controls.Add(Me.TextBoxNOMemrt)
        Me.Panel4.Controls.Add(Me.ComboBoxnivaccrt)
        Me.Panel4.Controls.Add(Me.Label11)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel4.Location = New System.Drawing.Point(10, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(973, 243)
        Me.Panel4.TabIndex = 16
        '
        'TextBoxbnR
        '
        Me.TextBoxbnR.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.TextBoxbnR.Location = New System.Drawing.Point(572, 24)
        Me.TextBoxbnR.Name = "TextBoxbnR"
        Me.TextBoxbnR.Size = New System.Drawing.Size(309, 22)
        Me.TextBoxbnR.TabIndex = 120
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(572, 6)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(134, 16)
        Me.Label8.TabIndex = 119
        Me.Label8.Text = "Busqueda nombre"
        '
        'ButtonLOMRR
        '
        Me.ButtonLOMRR.Location = New System.Drawing.Point(712, 3)
        Me.ButtonLOMRR.Name = "ButtonLOMRR"
        Me.ButtonLOMRR.Size = New System.Drawing.Size(54, 22)
        Me.ButtonLOMRR.TabIndex = 118
        Me.ButtonLOMRR.Text = "Limpiar"
        Me.ButtonLOMRR.UseVisualStyleBackColor = True
        '
        'ListBoxbnR
        '
        Me.ListBoxbnR.FormattingEnabled = True
        Me.ListBoxbnR.Location = New System.Drawing.Point(572, 47)
        Me.ListBoxbnR.Name = "ListBoxbnR"
        Me.ListBoxbnR.Size = New System.Drawing.Size(309, 56)
        Me.ListBoxbnR.TabIndex = 117
        Me.ListBoxbnR.Visible = False
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.Silver
        Me.Panel5.Controls.Add(Me.CheckBoxrescarta)
        Me.Panel5.Controls.Add(Me.CheckBoxresmenu)
        Me.Panel5.Location = New System.Drawing.Point(314, 51)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(215, 25)
        Me.Panel5.TabIndex = 116
        Me.Panel5.Visible = False
        '
        'CheckBoxrescarta
        '
        Me.CheckBoxrescarta.AutoSize = True
        Me.CheckBoxrescarta.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxrescarta.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxrescarta.Location = New System.Drawing.Point(126, 3)
        Me.CheckBoxrescarta.Name = "CheckBoxrescarta"
        Me.CheckBoxrescarta.Size = New System.Drawing.Size(64, 20)
        Me.CheckBoxrescarta.TabIndex = 115
        Me.CheckBoxrescarta.Text = "Carta"
        Me.CheckBoxrescarta.UseVisualStyleBackColor = True
        '
        'CheckBoxresmenu
        '
        Me.CheckBoxresmenu.AutoSize = True
        Me.CheckBoxresmenu.Checked = True
        Me.CheckBoxresmenu.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxresmenu.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxresmenu.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxresmenu.Location = New System.Drawing.Point(15, 3)
        Me.CheckBoxresmenu.Name = "CheckBoxresmenu"
        Me.CheckBoxresmenu.Size = New System.Drawing.Size(64, 20)
        Me.CheckBoxresmenu.TabIndex = 114
        Me.CheckBoxresmenu.Text = "Menú"
        Me.CheckBoxresmenu.UseVisualStyleBackColor = True
        '
        'CheckBoxcorreoconf
        '
        Me.CheckBoxcorreoconf.AutoSize = True
        Me.CheckBoxcorreoconf.Checked = True
        Me.CheckBoxcorreoconf.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxcorreoconf.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxcorreoconf.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxcorreoconf.Location = New System.Drawing.Point(514, 185)
        Me.CheckBoxcorreoconf.Name = "CheckBoxcorreoconf"
        Me.CheckBoxcorreoconf.Size = New System.Drawing.Size(234, 20)
        Me.CheckBoxcorreoconf.TabIndex = 113
        Me.CheckBoxcorreoconf.Text = "Enviar correo de confirmación"
        Me.CheckBoxcorreoconf.UseVisualStyleBackColor = True
        '
        'Panel14
        '
        Me.Panel14.Controls.Add(Me.PictureBox2)
        Me.Panel14.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel14.Location = New System.Drawing.Point(889, 0)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(84, 243)
        Me.Panel14.TabIndex = 106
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
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(6, 214)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(170, 20)
        Me.Label7.TabIndex = 105
        Me.Label7.Text = "Reservas anteriores"
        '
        'Buttonnrbustelef
        '
        Me.Buttonnrbustelef.BackgroundImage = My.Resources.Resources.lupaag2
        Me.Buttonnrbustelef.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Buttonnrbustelef.Location = New System.Drawing.Point(535, 107)
        Me.Buttonnrbustelef.Name = "Buttonnrbustelef"
        Me.Buttonnrbustelef.Size = New System.Drawing.Size(31, 28)
        Me.Buttonnrbustelef.TabIndex = 104
        Me.Buttonnrbustelef.UseVisualStyleBackColor = True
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
        'PictureBoxguart
        '
        Me.PictureBoxguart.BackgroundImage = My.Resources.Resources.BTNNEGROGuarda
        Me.PictureBoxguart.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBoxguart.Location = New System.Drawing.Point(771, 191)
        Me.PictureBoxguart.Name = "PictureBoxguart"
        Me.PictureBoxguart.Size = New System.Drawing.Size(110, 34)
        Me.PictureBoxguart.TabIndex = 34
        Me.PictureBoxguart.TabStop = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(15, 62)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(71, 16)
        Me.Label6.TabIndex = 103
        Me.Label6.Text = "Comedor"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(15, 140)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(96, 16)
        Me.Label5.TabIndex = 99
        Me.Label5.Text = "Observación"
        '
        'MaskedTextBoxhorart
        '
        Me.MaskedTextBoxhorart.BackColor = System.Drawing.Color.White
        Me.MaskedTextBoxhorart.Location = New System.Drawing.Point(195, 112)
        Me.MaskedTextBoxhorart.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaskedTextBoxhorart.Mask = "00:00"
        Me.MaskedTextBoxhorart.Name = "MaskedTextBoxhorart"
        Me.MaskedTextBoxhorart.Size = New System.Drawing.Size(54, 20)
        Me.MaskedTextBoxhorart.TabIndex = 3
        Me.MaskedTextBoxhorart.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.MaskedTextBoxhorart.ValidatingType = GetType(Date)
        '
        'TextBoxobsrt
        '
        Me.TextBoxobsrt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.TextBoxobsrt.Location = New System.Drawing.Point(16, 159)
        Me.TextBoxobsrt.Multiline = True
        Me.TextBoxobsrt.Name = "TextBoxobsrt"
        Me.TextBoxobsrt.Size = New System.Drawing.Size(481, 46)
        Me.TextBoxobsrt.TabIndex = 8
        '
        'ComboBoxComrt
        '
        Me.ComboBoxComrt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.ComboBoxComrt.FormattingEnabled = True
        Me.ComboBoxComrt.Items.AddRange(New Object() {"Desayuno", "Comida", "Cena"})
        Me.ComboBoxComrt.Location = New System.Drawing.Point(90, 59)
        Me.ComboBoxComrt.Name = "ComboBoxComrt"
        Me.ComboBoxComrt.Size = New System.Drawing.Size(174, 24)
        Me.ComboBoxComrt.TabIndex = 7
        '
        'DateTimePickerNRINIrt
        '
        Me.DateTimePickerNRINIrt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateTimePickerNRINIrt.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePickerNRINIrt.Location = New System.Drawing.Point(18, 112)
        Me.DateTimePickerNRINIrt.Name = "DateTimePickerNRINIrt"
        Me.DateTimePickerNRINIrt.Size = New System.Drawing.Size(111, 21)
        Me.DateTimePickerNRINIrt.TabIndex = 1
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.Location = New System.Drawing.Point(13, 87)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(108, 16)
        Me.Label18.TabIndex = 101
        Me.Label18.Text = "Fecha reserva"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.LightGray
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel2.Font = New System.Drawing.Font("MV Boli", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel2.ForeColor = System.Drawing.Color.Black
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(10, 406)
        Me.Panel2.TabIndex = 14
        '
        'DataGridViewresant
        '
        Me.DataGridViewresant.AllowUserToAddRows = False
        Me.DataGridViewresant.AllowUserToDeleteRows = False
        Me.DataGridViewresant.AllowUserToOrderColumns = True
        Me.DataGridViewresant.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DataGridViewresant.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViewresant.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridViewresant.Location = New System.Drawing.Point(10, 243)
        Me.DataGridViewresant.Name = "DataGridViewresant"
        Me.DataGridViewresant.ReadOnly = True
        Me.DataGridViewresant.RowHeadersVisible = False
        Me.DataGridViewresant.Size = New System.Drawing.Size(963, 153)
        Me.DataGridViewresant.TabIndex = 17
        '
        'ReservaRest
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightGray
        Me.ClientSize = New System.Drawing.Size(983, 406)
        Me.Controls.Add(Me.DataGridViewresant)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel2)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "ReservaRest"
        Me.Text = "Reserva Restaurante"
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel14.ResumeLayout(False)
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxguart, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridViewresant, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As Panel
    Friend WithEvents PictureBoxguart As PictureBox
    Friend WithEvents Label4 As Label
    Friend WithEvents TextBoxtelefemprt As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents TextBoxemailrt As TextBox
    Friend WithEvents Label12 As Label
    Friend WithEvents Panel3 As Panel
    Friend WithEvents Label11 As Label
    Friend WithEvents ComboBoxnivaccrt As ComboBox
    Friend WithEvents Label3 As Label
    Friend WithEvents TextBoxNOMemrt As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents TextBoxpaxrt As TextBox
    Friend WithEvents PictureBox3 As PictureBox
    Friend WithEvents Label9 As Label
    Friend WithEvents Panel4 As Panel
    Friend WithEvents Panel2 As Panel
    Friend WithEvents Label5 As Label
    Friend WithEvents MaskedTextBoxhorart As MaskedTextBox
    Friend WithEvents TextBoxobsrt As TextBox
    Friend WithEvents DateTimePickerNRINIrt As DateTimePicker
    Friend WithEvents Label18 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents ComboBoxComrt As ComboBox
    Friend WithEvents Buttonnrbustelef As Button
    Friend WithEvents Label7 As Label
    Friend WithEvents DataGridViewresant As DataGridView
    Friend WithEvents Panel14 As Panel
    Friend WithEvents PictureBox2 As PictureBox
    Friend WithEvents CheckBoxcorreoconf As CheckBox
    Friend WithEvents Panel5 As Panel
    Friend WithEvents CheckBoxrescarta As CheckBox
    Friend WithEvents CheckBoxresmenu As CheckBox
    Friend WithEvents ButtonLOMRR As Button
    Friend WithEvents ListBoxbnR As ListBox
    Friend WithEvents Label8 As Label
    Friend WithEvents TextBoxbnR As TextBox
End Class
