<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class nuevoProveedor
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(nuevoProveedor))
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.ComboBoxproperi = New System.Windows.Forms.ComboBox()
        Me.MaskedTextBoxPROBANCO = New System.Windows.Forms.MaskedTextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TextBoxcifpro = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.ComboBoxpagopro = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TextBoxcontpro = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TextBoxfijopro = New System.Windows.Forms.TextBox()
        Me.TextBoxpropro = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TextBoxlocpro = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TextBoxdirpro = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBoxguapro = New System.Windows.Forms.PictureBox()
        Me.TextBoxemailpro = New System.Windows.Forms.TextBox()
        Me.TextBoxobsrpro = New System.Windows.Forms.TextBox()
        Me.ComboBoxCatpro = New System.Windows.Forms.ComboBox()
        Me.TextBoxcppro = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TextBoxtelefpro = New System.Windows.Forms.TextBox()
        Me.TextBoxNOMpro = New System.Windows.Forms.TextBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.DataGridViewnprov = New System.Windows.Forms.DataGridView()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.Panel4.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxguapro, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridViewnprov, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel8.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.LightGray
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel2.Font = New System.Drawing.Font("MV Boli", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel2.ForeColor = System.Drawing.Color.Black
        Me.Panel2.Location = New System.Drawing.Point(0, 285)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(10, 313)
        Me.Panel2.TabIndex = 19
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(745, 61)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(72, 18)
        Me.Label6.TabIndex = 103
        Me.Label6.Text = "Categoría"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(665, 114)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(44, 18)
        Me.Label2.TabIndex = 77
        Me.Label2.Text = "Email"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(253, 115)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(90, 18)
        Me.Label5.TabIndex = 99
        Me.Label5.Text = "Observación"
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.LightGray
        Me.Panel4.Controls.Add(Me.Panel8)
        Me.Panel4.Controls.Add(Me.PictureBox2)
        Me.Panel4.Controls.Add(Me.PictureBox1)
        Me.Panel4.Controls.Add(Me.Label16)
        Me.Panel4.Controls.Add(Me.ComboBoxproperi)
        Me.Panel4.Controls.Add(Me.MaskedTextBoxPROBANCO)
        Me.Panel4.Controls.Add(Me.Label15)
        Me.Panel4.Controls.Add(Me.Label14)
        Me.Panel4.Controls.Add(Me.TextBoxcifpro)
        Me.Panel4.Controls.Add(Me.Label13)
        Me.Panel4.Controls.Add(Me.ComboBoxpagopro)
        Me.Panel4.Controls.Add(Me.Label12)
        Me.Panel4.Controls.Add(Me.TextBoxcontpro)
        Me.Panel4.Controls.Add(Me.Label11)
        Me.Panel4.Controls.Add(Me.TextBoxfijopro)
        Me.Panel4.Controls.Add(Me.TextBoxpropro)
        Me.Panel4.Controls.Add(Me.Label10)
        Me.Panel4.Controls.Add(Me.TextBoxlocpro)
        Me.Panel4.Controls.Add(Me.Label8)
        Me.Panel4.Controls.Add(Me.Label7)
        Me.Panel4.Controls.Add(Me.TextBoxdirpro)
        Me.Panel4.Controls.Add(Me.Label9)
        Me.Panel4.Controls.Add(Me.PictureBox3)
        Me.Panel4.Controls.Add(Me.PictureBoxguapro)
        Me.Panel4.Controls.Add(Me.Label6)
        Me.Panel4.Controls.Add(Me.Label2)
        Me.Panel4.Controls.Add(Me.Label5)
        Me.Panel4.Controls.Add(Me.TextBoxemailpro)
        Me.Panel4.Controls.Add(Me.TextBoxobsrpro)
        Me.Panel4.Controls.Add(Me.ComboBoxCatpro)
        Me.Panel4.Controls.Add(Me.TextBoxcppro)
        Me.Panel4.Controls.Add(Me.Label1)
        Me.Panel4.Controls.Add(Me.Label4)
        Me.Panel4.Controls.Add(Me.Label3)
        Me.Panel4.Controls.Add(Me.TextBoxtelefpro)
        Me.Panel4.Controls.Add(Me.TextBoxNOMpro)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(1140, 285)
        Me.Panel4.TabIndex = 21
        '
        'PictureBox2
        '
        Me.PictureBox2.BackgroundImage = My.Resources.Resources.BTNNEGROlimpiar
        Me.PictureBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox2.Location = New System.Drawing.Point(861, 203)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(86, 26)
        Me.PictureBox2.TabIndex = 123
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImage = My.Resources.Resources.BTNLARGOgumod
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox1.Location = New System.Drawing.Point(528, 194)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(157, 34)
        Me.PictureBox1.TabIndex = 122
        Me.PictureBox1.TabStop = False
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.Location = New System.Drawing.Point(329, 185)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(91, 18)
        Me.Label16.TabIndex = 121
        Me.Label16.Text = "Periodicidad"
        '
        'ComboBoxproperi
        '
        Me.ComboBoxproperi.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.ComboBoxproperi.FormattingEnabled = True
        Me.ComboBoxproperi.Items.AddRange(New Object() {"Mensual", "Bimensual", "Trimestral "})
        Me.ComboBoxproperi.Location = New System.Drawing.Point(332, 203)
        Me.ComboBoxproperi.Name = "ComboBoxproperi"
        Me.ComboBoxproperi.Size = New System.Drawing.Size(178, 26)
        Me.ComboBoxproperi.TabIndex = 14
        '
        'MaskedTextBoxPROBANCO
        '
        Me.MaskedTextBoxPROBANCO.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.MaskedTextBoxPROBANCO.Location = New System.Drawing.Point(71, 203)
        Me.MaskedTextBoxPROBANCO.Mask = "ES00 0000 0000 00 0000000000"
        Me.MaskedTextBoxPROBANCO.Name = "MaskedTextBoxPROBANCO"
        Me.MaskedTextBoxPROBANCO.Size = New System.Drawing.Size(255, 25)
        Me.MaskedTextBoxPROBANCO.TabIndex = 13
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(69, 182)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(40, 18)
        Me.Label15.TabIndex = 119
        Me.Label15.Text = "IBAN"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(547, 116)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(29, 18)
        Me.Label14.TabIndex = 117
        Me.Label14.Text = "CIF"
        '
        'TextBoxcifpro
        '
        Me.TextBoxcifpro.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.TextBoxcifpro.Location = New System.Drawing.Point(550, 135)
        Me.TextBoxcifpro.MaxLength = 11
        Me.TextBoxcifpro.Name = "TextBoxcifpro"
        Me.TextBoxcifpro.Size = New System.Drawing.Size(112, 25)
        Me.TextBoxcifpro.TabIndex = 11
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(69, 117)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(107, 18)
        Me.Label13.TabIndex = 115
        Me.Label13.Text = "Forma de pago"
        '
        'ComboBoxpagopro
        '
        Me.ComboBoxpagopro.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.ComboBoxpagopro.FormattingEnabled = True
        Me.ComboBoxpagopro.Items.AddRange(New Object() {"Efectivo", "Domiciliado", "Transferencia", "Tarjeta"})
        Me.ComboBoxpagopro.Location = New System.Drawing.Point(72, 135)
        Me.ComboBoxpagopro.Name = "ComboBoxpagopro"
        Me.ComboBoxpagopro.Size = New System.Drawing.Size(178, 26)
        Me.ComboBoxpagopro.TabIndex = 9
        Me.ComboBoxpagopro.Text = "Efectivo"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(489, 61)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(142, 18)
        Me.Label12.TabIndex = 113
        Me.Label12.Text = "Persona de contacto"
        '
        'TextBoxcontpro
        '
        Me.TextBoxcontpro.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.TextBoxcontpro.Location = New System.Drawing.Point(492, 80)
        Me.TextBoxcontpro.MaxLength = 100
        Me.TextBoxcontpro.Name = "TextBoxcontpro"
        Me.TextBoxcontpro.Size = New System.Drawing.Size(250, 25)
        Me.TextBoxcontpro.TabIndex = 7
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(371, 61)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(89, 18)
        Me.Label11.TabIndex = 111
        Me.Label11.Text = "Teléfono fijo"
        '
        'TextBoxfijopro
        '
        Me.TextBoxfijopro.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.TextBoxfijopro.Location = New System.Drawing.Point(374, 80)
        Me.TextBoxfijopro.MaxLength = 10
        Me.TextBoxfijopro.Name = "TextBoxfijopro"
        Me.TextBoxfijopro.Size = New System.Drawing.Size(112, 25)
        Me.TextBoxfijopro.TabIndex = 6
        '
        'TextBoxpropro
        '
        Me.TextBoxpropro.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.TextBoxpropro.Location = New System.Drawing.Point(72, 80)
        Me.TextBoxpropro.MaxLength = 50
        Me.TextBoxpropro.Name = "TextBoxpropro"
        Me.TextBoxpropro.Size = New System.Drawing.Size(178, 25)
        Me.TextBoxpropro.TabIndex = 4
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(69, 62)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(69, 18)
        Me.Label10.TabIndex = 109
        Me.Label10.Text = "Provincia"
        '
        'TextBoxlocpro
        '
        Me.TextBoxlocpro.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.TextBoxlocpro.Location = New System.Drawing.Point(769, 29)
        Me.TextBoxlocpro.MaxLength = 50
        Me.TextBoxlocpro.Name = "TextBoxlocpro"
        Me.TextBoxlocpro.Size = New System.Drawing.Size(178, 25)
        Me.TextBoxlocpro.TabIndex = 3
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(766, 11)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(72, 18)
        Me.Label8.TabIndex = 107
        Me.Label8.Text = "Localidad"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(384, 8)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(70, 18)
        Me.Label7.TabIndex = 105
        Me.Label7.Text = "Dirección"
        '
        'TextBoxdirpro
        '
        Me.TextBoxdirpro.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.TextBoxdirpro.Location = New System.Drawing.Point(387, 29)
        Me.TextBoxdirpro.MaxLength = 100
        Me.TextBoxdirpro.Name = "TextBoxdirpro"
        Me.TextBoxdirpro.Size = New System.Drawing.Size(309, 25)
        Me.TextBoxdirpro.TabIndex = 1
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Noto Sans", 18.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(10, 249)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(161, 33)
        Me.Label9.TabIndex = 46
        Me.Label9.Text = "Proveedores"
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
        Me.PictureBoxguapro.BackgroundImage = My.Resources.Resources.BTNNEGROnuevo
        Me.PictureBoxguapro.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBoxguapro.Location = New System.Drawing.Point(962, 20)
        Me.PictureBoxguapro.Name = "PictureBoxguapro"
        Me.PictureBoxguapro.Size = New System.Drawing.Size(110, 34)
        Me.PictureBoxguapro.TabIndex = 34
        Me.PictureBoxguapro.TabStop = False
        '
        'TextBoxemailpro
        '
        Me.TextBoxemailpro.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.TextBoxemailpro.Location = New System.Drawing.Point(668, 136)
        Me.TextBoxemailpro.MaxLength = 150
        Me.TextBoxemailpro.Name = "TextBoxemailpro"
        Me.TextBoxemailpro.Size = New System.Drawing.Size(279, 25)
        Me.TextBoxemailpro.TabIndex = 12
        '
        'TextBoxobsrpro
        '
        Me.TextBoxobsrpro.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.TextBoxobsrpro.Location = New System.Drawing.Point(256, 136)
        Me.TextBoxobsrpro.Multiline = True
        Me.TextBoxobsrpro.Name = "TextBoxobsrpro"
        Me.TextBoxobsrpro.Size = New System.Drawing.Size(287, 46)
        Me.TextBoxobsrpro.TabIndex = 10
        '
        'ComboBoxCatpro
        '
        Me.ComboBoxCatpro.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.ComboBoxCatpro.FormattingEnabled = True
        Me.ComboBoxCatpro.Location = New System.Drawing.Point(748, 79)
        Me.ComboBoxCatpro.Name = "ComboBoxCatpro"
        Me.ComboBoxCatpro.Size = New System.Drawing.Size(199, 26)
        Me.ComboBoxCatpro.TabIndex = 8
        '
        'TextBoxcppro
        '
        Me.TextBoxcppro.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.TextBoxcppro.Location = New System.Drawing.Point(702, 29)
        Me.TextBoxcppro.MaxLength = 5
        Me.TextBoxcppro.Name = "TextBoxcppro"
        Me.TextBoxcppro.Size = New System.Drawing.Size(61, 25)
        Me.TextBoxcppro.TabIndex = 2
        Me.TextBoxcppro.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(699, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(25, 18)
        Me.Label1.TabIndex = 67
        Me.Label1.Text = "CP"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(253, 61)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(103, 18)
        Me.Label4.TabIndex = 79
        Me.Label4.Text = "Teléfono movil"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(69, 8)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(131, 18)
        Me.Label3.TabIndex = 69
        Me.Label3.Text = "Nombre proveedor"
        '
        'TextBoxtelefpro
        '
        Me.TextBoxtelefpro.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.TextBoxtelefpro.Location = New System.Drawing.Point(256, 80)
        Me.TextBoxtelefpro.MaxLength = 10
        Me.TextBoxtelefpro.Name = "TextBoxtelefpro"
        Me.TextBoxtelefpro.Size = New System.Drawing.Size(112, 25)
        Me.TextBoxtelefpro.TabIndex = 5
        '
        'TextBoxNOMpro
        '
        Me.TextBoxNOMpro.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.TextBoxNOMpro.Location = New System.Drawing.Point(72, 29)
        Me.TextBoxNOMpro.MaxLength = 100
        Me.TextBoxNOMpro.Name = "TextBoxNOMpro"
        Me.TextBoxNOMpro.Size = New System.Drawing.Size(309, 25)
        Me.TextBoxNOMpro.TabIndex = 0
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.LightGray
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel3.Location = New System.Drawing.Point(1140, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(10, 598)
        Me.Panel3.TabIndex = 20
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.LightGray
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 598)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1150, 10)
        Me.Panel1.TabIndex = 18
        '
        'DataGridViewnprov
        '
        Me.DataGridViewnprov.AllowUserToAddRows = False
        Me.DataGridViewnprov.AllowUserToDeleteRows = False
        Me.DataGridViewnprov.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DataGridViewnprov.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DataGridViewnprov.BackgroundColor = System.Drawing.Color.White
        Me.DataGridViewnprov.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViewnprov.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridViewnprov.EnableHeadersVisualStyles = False
        Me.DataGridViewnprov.GridColor = System.Drawing.Color.White
        Me.DataGridViewnprov.Location = New System.Drawing.Point(10, 285)
        Me.DataGridViewnprov.Name = "DataGridViewnprov"
        Me.DataGridViewnprov.RowHeadersWidth = 30
        Me.DataGridViewnprov.Size = New System.Drawing.Size(1130, 313)
        Me.DataGridViewnprov.TabIndex = 23
        '
        'Panel8
        '
        Me.Panel8.Controls.Add(Me.PictureBox4)
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel8.Location = New System.Drawing.Point(1080, 0)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(60, 285)
        Me.Panel8.TabIndex = 287
        '
        'PictureBox4
        '
        Me.PictureBox4.BackgroundImage = My.Resources.Resources.door_windows
        Me.PictureBox4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox4.Location = New System.Drawing.Point(3, 3)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(54, 55)
        Me.PictureBox4.TabIndex = 284
        Me.PictureBox4.TabStop = False
        '
        'nuevoProveedor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1150, 608)
        Me.Controls.Add(Me.DataGridViewnprov)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "nuevoProveedor"
        Me.Text = "Nuevo Proveedor"
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxguapro, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridViewnprov, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel8.ResumeLayout(False)
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxguapro As System.Windows.Forms.PictureBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TextBoxemailpro As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxobsrpro As System.Windows.Forms.TextBox
    Friend WithEvents ComboBoxCatpro As System.Windows.Forms.ComboBox
    Friend WithEvents TextBoxcppro As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TextBoxtelefpro As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxNOMpro As System.Windows.Forms.TextBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents TextBoxcontpro As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TextBoxfijopro As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxpropro As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TextBoxlocpro As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TextBoxdirpro As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxpagopro As System.Windows.Forms.ComboBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents TextBoxcifpro As System.Windows.Forms.TextBox
    Friend WithEvents DataGridViewnprov As DataGridView
    Friend WithEvents Label16 As Label
    Friend WithEvents ComboBoxproperi As ComboBox
    Friend WithEvents MaskedTextBoxPROBANCO As MaskedTextBox
    Friend WithEvents Label15 As Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
End Class
