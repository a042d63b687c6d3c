<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AñadirMenus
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AñadirMenus))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.Panel14 = New System.Windows.Forms.Panel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.RichTextBoxadi = New System.Windows.Forms.RichTextBox()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TextBoxcantpla = New System.Windows.Forms.TextBox()
        Me.PictureBoxNRBOTHABITA = New System.Windows.Forms.PictureBox()
        Me.ComboBoxcatpla = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TextBoxmeNOM = New System.Windows.Forms.TextBox()
        Me.Panelinf = New System.Windows.Forms.Panel()
        Me.ComboBoxmenuinf = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.ComboBoxtmenu = New System.Windows.Forms.ComboBox()
        Me.Labelañfec = New System.Windows.Forms.Label()
        Me.DateTimePickerañfech = New System.Windows.Forms.DateTimePicker()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ComboBoxtpomenuimp = New System.Windows.Forms.ComboBox()
        Me.DateTimePickerimp = New System.Windows.Forms.DateTimePicker()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.DateTimePickerbusme = New System.Windows.Forms.DateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.DataGridViewMENUS = New System.Windows.Forms.DataGridView()
        Me.FolderBrowserDialogmenu = New System.Windows.Forms.FolderBrowserDialog()
        Me.CheckBoxReserva = New System.Windows.Forms.CheckBox()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel14.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.Panel11.SuspendLayout()
        CType(Me.PictureBoxNRBOTHABITA, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panelinf.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel8.SuspendLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel7.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel6.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridViewMENUS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.PictureBox6)
        Me.Panel1.Controls.Add(Me.Panel14)
        Me.Panel1.Controls.Add(Me.PictureBox3)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1148, 70)
        Me.Panel1.TabIndex = 0
        '
        'PictureBox6
        '
        Me.PictureBox6.BackgroundImage = Global.SelbeVel.My.Resources.Resources.movil1
        Me.PictureBox6.Location = New System.Drawing.Point(431, 22)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(8, 8)
        Me.PictureBox6.TabIndex = 71
        Me.PictureBox6.TabStop = False
        '
        'Panel14
        '
        Me.Panel14.Controls.Add(Me.PictureBox1)
        Me.Panel14.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel14.Location = New System.Drawing.Point(1065, 0)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(83, 70)
        Me.Panel14.TabIndex = 70
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImage = Global.SelbeVel.My.Resources.Resources.door_windows
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox1.Location = New System.Drawing.Point(16, 7)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(54, 55)
        Me.PictureBox1.TabIndex = 137
        Me.PictureBox1.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.BackgroundImage = Global.SelbeVel.My.Resources.Resources.logocruzg2
        Me.PictureBox3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox3.Location = New System.Drawing.Point(6, 4)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(57, 59)
        Me.PictureBox3.TabIndex = 57
        Me.PictureBox3.TabStop = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(69, 22)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(228, 37)
        Me.Label9.TabIndex = 56
        Me.Label9.Text = "Añadir menús"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Label8)
        Me.Panel2.Controls.Add(Me.RichTextBoxadi)
        Me.Panel2.Controls.Add(Me.Panel11)
        Me.Panel2.Controls.Add(Me.Panelinf)
        Me.Panel2.Controls.Add(Me.Panel9)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel2.Location = New System.Drawing.Point(0, 70)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(341, 558)
        Me.Panel2.TabIndex = 1
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(12, 427)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(115, 16)
        Me.Label8.TabIndex = 163
        Me.Label8.Text = "Texto adicional"
        '
        'RichTextBoxadi
        '
        Me.RichTextBoxadi.Location = New System.Drawing.Point(12, 448)
        Me.RichTextBoxadi.Name = "RichTextBoxadi"
        Me.RichTextBoxadi.Size = New System.Drawing.Size(311, 96)
        Me.RichTextBoxadi.TabIndex = 162
        Me.RichTextBoxadi.Text = resources.GetString("RichTextBoxadi.Text")
        '
        'Panel11
        '
        Me.Panel11.Controls.Add(Me.CheckBoxReserva)
        Me.Panel11.Controls.Add(Me.Label10)
        Me.Panel11.Controls.Add(Me.Label14)
        Me.Panel11.Controls.Add(Me.TextBoxcantpla)
        Me.Panel11.Controls.Add(Me.PictureBoxNRBOTHABITA)
        Me.Panel11.Controls.Add(Me.ComboBoxcatpla)
        Me.Panel11.Controls.Add(Me.Label1)
        Me.Panel11.Controls.Add(Me.Label2)
        Me.Panel11.Controls.Add(Me.TextBoxmeNOM)
        Me.Panel11.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel11.Location = New System.Drawing.Point(0, 200)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(341, 197)
        Me.Panel11.TabIndex = 161
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(205, 127)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(127, 13)
        Me.Label10.TabIndex = 161
        Me.Label10.Text = "Raciones disponibles"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(203, 146)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(70, 16)
        Me.Label14.TabIndex = 160
        Me.Label14.Text = "Cantidad"
        '
        'TextBoxcantpla
        '
        Me.TextBoxcantpla.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.TextBoxcantpla.Location = New System.Drawing.Point(279, 143)
        Me.TextBoxcantpla.Name = "TextBoxcantpla"
        Me.TextBoxcantpla.Size = New System.Drawing.Size(53, 22)
        Me.TextBoxcantpla.TabIndex = 159
        Me.TextBoxcantpla.Text = "0"
        Me.TextBoxcantpla.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'PictureBoxNRBOTHABITA
        '
        Me.PictureBoxNRBOTHABITA.BackgroundImage = Global.SelbeVel.My.Resources.Resources.BTNNEGROanadir
        Me.PictureBoxNRBOTHABITA.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBoxNRBOTHABITA.Location = New System.Drawing.Point(15, 134)
        Me.PictureBoxNRBOTHABITA.Name = "PictureBoxNRBOTHABITA"
        Me.PictureBoxNRBOTHABITA.Size = New System.Drawing.Size(102, 41)
        Me.PictureBoxNRBOTHABITA.TabIndex = 158
        Me.PictureBoxNRBOTHABITA.TabStop = False
        '
        'ComboBoxcatpla
        '
        Me.ComboBoxcatpla.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.ComboBoxcatpla.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxcatpla.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxcatpla.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.ComboBoxcatpla.FormattingEnabled = True
        Me.ComboBoxcatpla.Location = New System.Drawing.Point(12, 33)
        Me.ComboBoxcatpla.Name = "ComboBoxcatpla"
        Me.ComboBoxcatpla.Size = New System.Drawing.Size(215, 24)
        Me.ComboBoxcatpla.Sorted = True
        Me.ComboBoxcatpla.TabIndex = 154
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(9, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(141, 16)
        Me.Label1.TabIndex = 155
        Me.Label1.Text = "Categoría del plato"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(12, 73)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(128, 16)
        Me.Label2.TabIndex = 156
        Me.Label2.Text = "Nombre del plato"
        '
        'TextBoxmeNOM
        '
        Me.TextBoxmeNOM.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.TextBoxmeNOM.Location = New System.Drawing.Point(12, 94)
        Me.TextBoxmeNOM.MaxLength = 150
        Me.TextBoxmeNOM.Name = "TextBoxmeNOM"
        Me.TextBoxmeNOM.Size = New System.Drawing.Size(320, 22)
        Me.TextBoxmeNOM.TabIndex = 157
        '
        'Panelinf
        '
        Me.Panelinf.Controls.Add(Me.ComboBoxmenuinf)
        Me.Panelinf.Controls.Add(Me.Label7)
        Me.Panelinf.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panelinf.Location = New System.Drawing.Point(0, 119)
        Me.Panelinf.Name = "Panelinf"
        Me.Panelinf.Size = New System.Drawing.Size(341, 81)
        Me.Panelinf.TabIndex = 160
        Me.Panelinf.Visible = False
        '
        'ComboBoxmenuinf
        '
        Me.ComboBoxmenuinf.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxmenuinf.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxmenuinf.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.ComboBoxmenuinf.FormattingEnabled = True
        Me.ComboBoxmenuinf.Location = New System.Drawing.Point(12, 37)
        Me.ComboBoxmenuinf.Name = "ComboBoxmenuinf"
        Me.ComboBoxmenuinf.Size = New System.Drawing.Size(215, 24)
        Me.ComboBoxmenuinf.Sorted = True
        Me.ComboBoxmenuinf.TabIndex = 154
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(12, 16)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(261, 16)
        Me.Label7.TabIndex = 155
        Me.Label7.Text = "¿A donde añadimos el menu infantil?"
        '
        'Panel9
        '
        Me.Panel9.Controls.Add(Me.ComboBoxtmenu)
        Me.Panel9.Controls.Add(Me.Labelañfec)
        Me.Panel9.Controls.Add(Me.DateTimePickerañfech)
        Me.Panel9.Controls.Add(Me.Label6)
        Me.Panel9.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel9.Location = New System.Drawing.Point(0, 0)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(341, 119)
        Me.Panel9.TabIndex = 159
        '
        'ComboBoxtmenu
        '
        Me.ComboBoxtmenu.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxtmenu.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxtmenu.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.ComboBoxtmenu.FormattingEnabled = True
        Me.ComboBoxtmenu.Location = New System.Drawing.Point(12, 81)
        Me.ComboBoxtmenu.Name = "ComboBoxtmenu"
        Me.ComboBoxtmenu.Size = New System.Drawing.Size(215, 24)
        Me.ComboBoxtmenu.Sorted = True
        Me.ComboBoxtmenu.TabIndex = 152
        '
        'Labelañfec
        '
        Me.Labelañfec.AutoSize = True
        Me.Labelañfec.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Labelañfec.ForeColor = System.Drawing.Color.Black
        Me.Labelañfec.Location = New System.Drawing.Point(12, 14)
        Me.Labelañfec.Name = "Labelañfec"
        Me.Labelañfec.Size = New System.Drawing.Size(51, 16)
        Me.Labelañfec.TabIndex = 150
        Me.Labelañfec.Text = "Fecha"
        '
        'DateTimePickerañfech
        '
        Me.DateTimePickerañfech.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateTimePickerañfech.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePickerañfech.Location = New System.Drawing.Point(12, 35)
        Me.DateTimePickerañfech.Name = "DateTimePickerañfech"
        Me.DateTimePickerañfech.Size = New System.Drawing.Size(92, 21)
        Me.DateTimePickerañfech.TabIndex = 151
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(9, 61)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(103, 16)
        Me.Label6.TabIndex = 153
        Me.Label6.Text = "Tipo de menú"
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.Panel8)
        Me.Panel3.Controls.Add(Me.Panel7)
        Me.Panel3.Controls.Add(Me.Panel6)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(341, 70)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(807, 81)
        Me.Panel3.TabIndex = 2
        '
        'Panel8
        '
        Me.Panel8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel8.Controls.Add(Me.Label5)
        Me.Panel8.Controls.Add(Me.ComboBoxtpomenuimp)
        Me.Panel8.Controls.Add(Me.DateTimePickerimp)
        Me.Panel8.Controls.Add(Me.Label4)
        Me.Panel8.Controls.Add(Me.PictureBox5)
        Me.Panel8.Location = New System.Drawing.Point(270, 0)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(389, 75)
        Me.Panel8.TabIndex = 162
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(152, 14)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(103, 16)
        Me.Label5.TabIndex = 164
        Me.Label5.Text = "Tipo de menú"
        '
        'ComboBoxtpomenuimp
        '
        Me.ComboBoxtpomenuimp.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxtpomenuimp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxtpomenuimp.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.ComboBoxtpomenuimp.FormattingEnabled = True
        Me.ComboBoxtpomenuimp.Location = New System.Drawing.Point(157, 34)
        Me.ComboBoxtpomenuimp.Name = "ComboBoxtpomenuimp"
        Me.ComboBoxtpomenuimp.Size = New System.Drawing.Size(225, 24)
        Me.ComboBoxtpomenuimp.Sorted = True
        Me.ComboBoxtpomenuimp.TabIndex = 163
        '
        'DateTimePickerimp
        '
        Me.DateTimePickerimp.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateTimePickerimp.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePickerimp.Location = New System.Drawing.Point(55, 6)
        Me.DateTimePickerimp.Name = "DateTimePickerimp"
        Me.DateTimePickerimp.Size = New System.Drawing.Size(92, 21)
        Me.DateTimePickerimp.TabIndex = 162
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(3, 6)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(51, 16)
        Me.Label4.TabIndex = 161
        Me.Label4.Text = "Fecha"
        '
        'PictureBox5
        '
        Me.PictureBox5.BackgroundImage = Global.SelbeVel.My.Resources.Resources.BTNNEGROPDF
        Me.PictureBox5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox5.Location = New System.Drawing.Point(6, 33)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(115, 35)
        Me.PictureBox5.TabIndex = 160
        Me.PictureBox5.TabStop = False
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.PictureBox2)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel7.Location = New System.Drawing.Point(679, 0)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(128, 81)
        Me.Panel7.TabIndex = 161
        '
        'PictureBox2
        '
        Me.PictureBox2.BackgroundImage = Global.SelbeVel.My.Resources.Resources.BTNROJOeliminar
        Me.PictureBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox2.Location = New System.Drawing.Point(13, 34)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(102, 41)
        Me.PictureBox2.TabIndex = 159
        Me.PictureBox2.TabStop = False
        '
        'Panel6
        '
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel6.Controls.Add(Me.PictureBox4)
        Me.Panel6.Controls.Add(Me.DateTimePickerbusme)
        Me.Panel6.Controls.Add(Me.Label3)
        Me.Panel6.Location = New System.Drawing.Point(16, 14)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(248, 61)
        Me.Panel6.TabIndex = 154
        '
        'PictureBox4
        '
        Me.PictureBox4.BackgroundImage = Global.SelbeVel.My.Resources.Resources.BTNNEGROBuscar
        Me.PictureBox4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox4.Location = New System.Drawing.Point(134, 10)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(92, 41)
        Me.PictureBox4.TabIndex = 159
        Me.PictureBox4.TabStop = False
        '
        'DateTimePickerbusme
        '
        Me.DateTimePickerbusme.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateTimePickerbusme.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePickerbusme.Location = New System.Drawing.Point(17, 30)
        Me.DateTimePickerbusme.Name = "DateTimePickerbusme"
        Me.DateTimePickerbusme.Size = New System.Drawing.Size(92, 21)
        Me.DateTimePickerbusme.TabIndex = 153
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(14, 9)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(51, 16)
        Me.Label3.TabIndex = 152
        Me.Label3.Text = "Fecha"
        '
        'Panel4
        '
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel4.Location = New System.Drawing.Point(341, 615)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(807, 13)
        Me.Panel4.TabIndex = 3
        '
        'Panel5
        '
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel5.Location = New System.Drawing.Point(1135, 151)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(13, 464)
        Me.Panel5.TabIndex = 4
        '
        'DataGridViewMENUS
        '
        Me.DataGridViewMENUS.AllowUserToAddRows = False
        Me.DataGridViewMENUS.AllowUserToDeleteRows = False
        Me.DataGridViewMENUS.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViewMENUS.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridViewMENUS.Location = New System.Drawing.Point(341, 151)
        Me.DataGridViewMENUS.Name = "DataGridViewMENUS"
        Me.DataGridViewMENUS.ReadOnly = True
        Me.DataGridViewMENUS.Size = New System.Drawing.Size(794, 464)
        Me.DataGridViewMENUS.TabIndex = 5
        '
        'CheckBoxReserva
        '
        Me.CheckBoxReserva.AutoSize = True
        Me.CheckBoxReserva.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxReserva.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxReserva.Location = New System.Drawing.Point(169, 171)
        Me.CheckBoxReserva.Name = "CheckBoxReserva"
        Me.CheckBoxReserva.Size = New System.Drawing.Size(163, 20)
        Me.CheckBoxReserva.TabIndex = 296
        Me.CheckBoxReserva.Text = "Es plato de reserva"
        Me.CheckBoxReserva.UseVisualStyleBackColor = True
        '
        'AñadirMenus
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightGray
        Me.ClientSize = New System.Drawing.Size(1148, 628)
        Me.Controls.Add(Me.DataGridViewMENUS)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "AñadirMenus"
        Me.Text = "Añadir Menus"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel14.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel11.ResumeLayout(False)
        Me.Panel11.PerformLayout()
        CType(Me.PictureBoxNRBOTHABITA, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panelinf.ResumeLayout(False)
        Me.Panelinf.PerformLayout()
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel7.ResumeLayout(False)
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridViewMENUS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As Panel
    Friend WithEvents PictureBox3 As PictureBox
    Friend WithEvents Label9 As Label
    Friend WithEvents Panel14 As Panel
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents Panel2 As Panel
    Friend WithEvents Panel3 As Panel
    Friend WithEvents Panel4 As Panel
    Friend WithEvents Panel5 As Panel
    Friend WithEvents DataGridViewMENUS As DataGridView
    Friend WithEvents DateTimePickerañfech As DateTimePicker
    Friend WithEvents Labelañfec As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents ComboBoxcatpla As ComboBox
    Friend WithEvents Label6 As Label
    Friend WithEvents ComboBoxtmenu As ComboBox
    Friend WithEvents TextBoxmeNOM As TextBox
    Friend WithEvents PictureBoxNRBOTHABITA As PictureBox
    Friend WithEvents Panel7 As Panel
    Friend WithEvents PictureBox2 As PictureBox
    Friend WithEvents PictureBox5 As PictureBox
    Friend WithEvents Panel6 As Panel
    Friend WithEvents PictureBox4 As PictureBox
    Friend WithEvents DateTimePickerbusme As DateTimePicker
    Friend WithEvents Label3 As Label
    Friend WithEvents FolderBrowserDialogmenu As FolderBrowserDialog
    Friend WithEvents Panel8 As Panel
    Friend WithEvents DateTimePickerimp As DateTimePicker
    Friend WithEvents Label4 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents ComboBoxtpomenuimp As ComboBox
    Friend WithEvents Panel11 As Panel
    Friend WithEvents Panelinf As Panel
    Friend WithEvents ComboBoxmenuinf As ComboBox
    Friend WithEvents Label7 As Label
    Friend WithEvents Panel9 As Panel
    Friend WithEvents Label8 As Label
    Friend WithEvents RichTextBoxadi As RichTextBox
    Friend WithEvents PictureBox6 As PictureBox
    Friend WithEvents Label14 As Label
    Friend WithEvents TextBoxcantpla As TextBox
    Friend WithEvents Label10 As Label
    Friend WithEvents CheckBoxReserva As CheckBox
End Class
