Partial Class CambioHabitaciones
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle31 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle32 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CambioHabitaciones))
        Me.ComboBoxUSORED = New System.Windows.Forms.ComboBox()
        Me.ComboBoxsup = New System.Windows.Forms.ComboBox()
        Me.ComboBoxcuna = New System.Windows.Forms.ComboBox()
        Me.CheckBoxcunaMR = New System.Windows.Forms.CheckBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.DataGridViewNRdisp = New System.Windows.Forms.DataGridView()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.CheckBoxinvitacionMR = New System.Windows.Forms.CheckBox()
        Me.PictureBoxNRBOTHABITA = New System.Windows.Forms.PictureBox()
        Me.TextBoxcantcruz = New System.Windows.Forms.TextBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.CheckBoxVdipMR = New System.Windows.Forms.CheckBox()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.CheckBoxVpreciosMR = New System.Windows.Forms.CheckBox()
        Me.CheckBoxresreformaMR = New System.Windows.Forms.CheckBox()
        Me.CheckBox4MR = New System.Windows.Forms.CheckBox()
        Me.CheckBoxusoredMR = New System.Windows.Forms.CheckBox()
        Me.CheckBoxwcextMR = New System.Windows.Forms.CheckBox()
        Me.CheckBoxbañcompMR = New System.Windows.Forms.CheckBox()
        Me.CheckBoxconsupMR = New System.Windows.Forms.CheckBox()
        Me.CheckBoxsillaMR = New System.Windows.Forms.CheckBox()
        Me.CheckBoxviscrzMR = New System.Windows.Forms.CheckBox()
        Me.DataGridViewnrdisp2 = New System.Windows.Forms.DataGridView()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenuañadir = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.DataGridViewreservas2 = New System.Windows.Forms.DataGridView()
        Me.DataGridViewreservas = New System.Windows.Forms.DataGridView()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Labelley = New System.Windows.Forms.Label()
        Me.CheckBoxvistresMR = New System.Windows.Forms.CheckBox()
        Me.CheckBoxvistdetMR = New System.Windows.Forms.CheckBox()
        Me.Panel14 = New System.Windows.Forms.Panel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Labelnumres2MR = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Labelrespax2MR = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Labelreshasta2MR = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Labelresdesde2MR = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.ContextMenuAñadir2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ContextMenueliminar2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        CType(Me.DataGridViewNRdisp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel6.SuspendLayout()
        CType(Me.PictureBoxNRBOTHABITA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridViewnrdisp2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel9.SuspendLayout()
        Me.ContextMenuañadir.SuspendLayout()
        Me.Panel5.SuspendLayout()
        CType(Me.DataGridViewreservas2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridViewreservas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel8.SuspendLayout()
        Me.Panel14.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuAñadir2.SuspendLayout()
        Me.SuspendLayout()
        '
        'ComboBoxUSORED
        '
        Me.ComboBoxUSORED.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxUSORED.FormattingEnabled = True
        Me.ComboBoxUSORED.Items.AddRange(New Object() {"1", "2", "3", "4"})
        Me.ComboBoxUSORED.Location = New System.Drawing.Point(133, 30)
        Me.ComboBoxUSORED.Name = "ComboBoxUSORED"
        Me.ComboBoxUSORED.Size = New System.Drawing.Size(36, 21)
        Me.ComboBoxUSORED.TabIndex = 105
        Me.ComboBoxUSORED.Visible = False
        '
        'ComboBoxsup
        '
        Me.ComboBoxsup.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxsup.FormattingEnabled = True
        Me.ComboBoxsup.Items.AddRange(New Object() {"1"})
        Me.ComboBoxsup.Location = New System.Drawing.Point(133, 51)
        Me.ComboBoxsup.Name = "ComboBoxsup"
        Me.ComboBoxsup.Size = New System.Drawing.Size(36, 21)
        Me.ComboBoxsup.TabIndex = 104
        Me.ComboBoxsup.Visible = False
        '
        'ComboBoxcuna
        '
        Me.ComboBoxcuna.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxcuna.FormattingEnabled = True
        Me.ComboBoxcuna.Items.AddRange(New Object() {"1", "2", "3"})
        Me.ComboBoxcuna.Location = New System.Drawing.Point(133, 73)
        Me.ComboBoxcuna.Name = "ComboBoxcuna"
        Me.ComboBoxcuna.Size = New System.Drawing.Size(36, 21)
        Me.ComboBoxcuna.TabIndex = 103
        Me.ComboBoxcuna.Visible = False
        '
        'CheckBoxcunaMR
        '
        Me.CheckBoxcunaMR.AutoSize = True
        Me.CheckBoxcunaMR.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxcunaMR.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxcunaMR.Location = New System.Drawing.Point(3, 72)
        Me.CheckBoxcunaMR.Name = "CheckBoxcunaMR"
        Me.CheckBoxcunaMR.Size = New System.Drawing.Size(105, 20)
        Me.CheckBoxcunaMR.TabIndex = 100
        Me.CheckBoxcunaMR.Text = "Poner cuna"
        Me.CheckBoxcunaMR.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(108, 7)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(81, 16)
        Me.Label10.TabIndex = 98
        Me.Label10.Text = "(Sup. cruz)"
        '
        'DataGridViewNRdisp
        '
        Me.DataGridViewNRdisp.AllowUserToAddRows = False
        Me.DataGridViewNRdisp.AllowUserToDeleteRows = False
        Me.DataGridViewNRdisp.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DataGridViewNRdisp.BackgroundColor = System.Drawing.Color.Silver
        Me.DataGridViewNRdisp.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DataGridViewNRdisp.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.DataGridViewNRdisp.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViewNRdisp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridViewNRdisp.EnableHeadersVisualStyles = False
        Me.DataGridViewNRdisp.Location = New System.Drawing.Point(0, 97)
        Me.DataGridViewNRdisp.Name = "DataGridViewNRdisp"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewNRdisp.RowHeadersDefaultCellStyle = DataGridViewCellStyle11
        Me.DataGridViewNRdisp.RowHeadersWidth = 25
        Me.DataGridViewNRdisp.Size = New System.Drawing.Size(883, 307)
        Me.DataGridViewNRdisp.TabIndex = 3
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.CheckBoxinvitacionMR)
        Me.Panel6.Controls.Add(Me.PictureBoxNRBOTHABITA)
        Me.Panel6.Controls.Add(Me.ComboBoxUSORED)
        Me.Panel6.Controls.Add(Me.ComboBoxsup)
        Me.Panel6.Controls.Add(Me.ComboBoxcuna)
        Me.Panel6.Controls.Add(Me.CheckBoxcunaMR)
        Me.Panel6.Controls.Add(Me.TextBoxcantcruz)
        Me.Panel6.Controls.Add(Me.Label10)
        Me.Panel6.Controls.Add(Me.TextBox1)
        Me.Panel6.Controls.Add(Me.CheckBoxVdipMR)
        Me.Panel6.Controls.Add(Me.PictureBox5)
        Me.Panel6.Controls.Add(Me.CheckBoxVpreciosMR)
        Me.Panel6.Controls.Add(Me.CheckBoxresreformaMR)
        Me.Panel6.Controls.Add(Me.CheckBox4MR)
        Me.Panel6.Controls.Add(Me.CheckBoxusoredMR)
        Me.Panel6.Controls.Add(Me.CheckBoxwcextMR)
        Me.Panel6.Controls.Add(Me.CheckBoxbañcompMR)
        Me.Panel6.Controls.Add(Me.CheckBoxconsupMR)
        Me.Panel6.Controls.Add(Me.CheckBoxsillaMR)
        Me.Panel6.Controls.Add(Me.CheckBoxviscrzMR)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel6.Location = New System.Drawing.Point(0, 0)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(883, 97)
        Me.Panel6.TabIndex = 2
        '
        'CheckBoxinvitacionMR
        '
        Me.CheckBoxinvitacionMR.AutoSize = True
        Me.CheckBoxinvitacionMR.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxinvitacionMR.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxinvitacionMR.Location = New System.Drawing.Point(424, 29)
        Me.CheckBoxinvitacionMR.Name = "CheckBoxinvitacionMR"
        Me.CheckBoxinvitacionMR.Size = New System.Drawing.Size(93, 20)
        Me.CheckBoxinvitacionMR.TabIndex = 107
        Me.CheckBoxinvitacionMR.Text = "Invitación"
        Me.CheckBoxinvitacionMR.UseVisualStyleBackColor = True
        '
        'PictureBoxNRBOTHABITA
        '
        Me.PictureBoxNRBOTHABITA.BackgroundImage = My.Resources.Resources.BTNLARGOaighab
        Me.PictureBoxNRBOTHABITA.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBoxNRBOTHABITA.Location = New System.Drawing.Point(688, 7)
        Me.PictureBoxNRBOTHABITA.Name = "PictureBoxNRBOTHABITA"
        Me.PictureBoxNRBOTHABITA.Size = New System.Drawing.Size(188, 32)
        Me.PictureBoxNRBOTHABITA.TabIndex = 35
        Me.PictureBoxNRBOTHABITA.TabStop = False
        '
        'TextBoxcantcruz
        '
        Me.TextBoxcantcruz.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.TextBoxcantcruz.Location = New System.Drawing.Point(195, 4)
        Me.TextBoxcantcruz.Name = "TextBoxcantcruz"
        Me.TextBoxcantcruz.Size = New System.Drawing.Size(38, 22)
        Me.TextBoxcantcruz.TabIndex = 99
        Me.TextBoxcantcruz.Text = "0"
        Me.TextBoxcantcruz.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox1
        '
        Me.TextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.TextBox1.Location = New System.Drawing.Point(552, 4)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(38, 22)
        Me.TextBox1.TabIndex = 97
        Me.TextBox1.Text = "0"
        Me.TextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CheckBoxVdipMR
        '
        Me.CheckBoxVdipMR.AutoSize = True
        Me.CheckBoxVdipMR.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxVdipMR.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxVdipMR.Location = New System.Drawing.Point(538, 69)
        Me.CheckBoxVdipMR.Name = "CheckBoxVdipMR"
        Me.CheckBoxVdipMR.Size = New System.Drawing.Size(154, 20)
        Me.CheckBoxVdipMR.TabIndex = 96
        Me.CheckBoxVdipMR.Text = "Ver disponibilidad"
        Me.CheckBoxVdipMR.UseVisualStyleBackColor = True
        '
        'PictureBox5
        '
        Me.PictureBox5.BackgroundImage = My.Resources.Resources.blarActualizar
        Me.PictureBox5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox5.Location = New System.Drawing.Point(727, 43)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(117, 46)
        Me.PictureBox5.TabIndex = 35
        Me.PictureBox5.TabStop = False
        '
        'CheckBoxVpreciosMR
        '
        Me.CheckBoxVpreciosMR.AutoSize = True
        Me.CheckBoxVpreciosMR.Checked = True
        Me.CheckBoxVpreciosMR.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxVpreciosMR.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxVpreciosMR.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxVpreciosMR.Location = New System.Drawing.Point(424, 69)
        Me.CheckBoxVpreciosMR.Name = "CheckBoxVpreciosMR"
        Me.CheckBoxVpreciosMR.Size = New System.Drawing.Size(108, 20)
        Me.CheckBoxVpreciosMR.TabIndex = 95
        Me.CheckBoxVpreciosMR.Text = "Ver Precios"
        Me.CheckBoxVpreciosMR.UseVisualStyleBackColor = True
        '
        'CheckBoxresreformaMR
        '
        Me.CheckBoxresreformaMR.AutoSize = True
        Me.CheckBoxresreformaMR.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxresreformaMR.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxresreformaMR.Location = New System.Drawing.Point(254, 71)
        Me.CheckBoxresreformaMR.Name = "CheckBoxresreformaMR"
        Me.CheckBoxresreformaMR.Size = New System.Drawing.Size(168, 20)
        Me.CheckBoxresreformaMR.TabIndex = 89
        Me.CheckBoxresreformaMR.Text = "Ver solo reformadas"
        Me.CheckBoxresreformaMR.UseVisualStyleBackColor = True
        '
        'CheckBox4MR
        '
        Me.CheckBox4MR.AutoSize = True
        Me.CheckBox4MR.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox4MR.ForeColor = System.Drawing.Color.Black
        Me.CheckBox4MR.Location = New System.Drawing.Point(424, 7)
        Me.CheckBox4MR.Name = "CheckBox4MR"
        Me.CheckBox4MR.Size = New System.Drawing.Size(128, 20)
        Me.CheckBox4MR.TabIndex = 93
        Me.CheckBox4MR.Text = "Late check-out"
        Me.CheckBox4MR.UseVisualStyleBackColor = True
        '
        'CheckBoxusoredMR
        '
        Me.CheckBoxusoredMR.AutoSize = True
        Me.CheckBoxusoredMR.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxusoredMR.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxusoredMR.Location = New System.Drawing.Point(3, 30)
        Me.CheckBoxusoredMR.Name = "CheckBoxusoredMR"
        Me.CheckBoxusoredMR.Size = New System.Drawing.Size(120, 20)
        Me.CheckBoxusoredMR.TabIndex = 92
        Me.CheckBoxusoredMR.Text = "Uso reducido"
        Me.CheckBoxusoredMR.UseVisualStyleBackColor = True
        '
        'CheckBoxwcextMR
        '
        Me.CheckBoxwcextMR.AutoSize = True
        Me.CheckBoxwcextMR.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxwcextMR.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxwcextMR.Location = New System.Drawing.Point(254, 29)
        Me.CheckBoxwcextMR.Name = "CheckBoxwcextMR"
        Me.CheckBoxwcextMR.Size = New System.Drawing.Size(108, 20)
        Me.CheckBoxwcextMR.TabIndex = 91
        Me.CheckBoxwcextMR.Text = "WC Exterior"
        Me.CheckBoxwcextMR.UseVisualStyleBackColor = True
        '
        'CheckBoxbañcompMR
        '
        Me.CheckBoxbañcompMR.AutoSize = True
        Me.CheckBoxbañcompMR.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxbañcompMR.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxbañcompMR.Location = New System.Drawing.Point(254, 7)
        Me.CheckBoxbañcompMR.Name = "CheckBoxbañcompMR"
        Me.CheckBoxbañcompMR.Size = New System.Drawing.Size(131, 20)
        Me.CheckBoxbañcompMR.TabIndex = 90
        Me.CheckBoxbañcompMR.Text = "Baño completo"
        Me.CheckBoxbañcompMR.UseVisualStyleBackColor = True
        '
        'CheckBoxconsupMR
        '
        Me.CheckBoxconsupMR.AutoSize = True
        Me.CheckBoxconsupMR.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxconsupMR.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxconsupMR.Location = New System.Drawing.Point(3, 51)
        Me.CheckBoxconsupMR.Name = "CheckBoxconsupMR"
        Me.CheckBoxconsupMR.Size = New System.Drawing.Size(127, 20)
        Me.CheckBoxconsupMR.TabIndex = 88
        Me.CheckBoxconsupMR.Text = "Con supletoria"
        Me.CheckBoxconsupMR.UseVisualStyleBackColor = True
        '
        'CheckBoxsillaMR
        '
        Me.CheckBoxsillaMR.AutoSize = True
        Me.CheckBoxsillaMR.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxsillaMR.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxsillaMR.Location = New System.Drawing.Point(254, 50)
        Me.CheckBoxsillaMR.Name = "CheckBoxsillaMR"
        Me.CheckBoxsillaMR.Size = New System.Drawing.Size(164, 20)
        Me.CheckBoxsillaMR.TabIndex = 87
        Me.CheckBoxsillaMR.Text = "Acceso silla ruedas"
        Me.CheckBoxsillaMR.UseVisualStyleBackColor = True
        '
        'CheckBoxviscrzMR
        '
        Me.CheckBoxviscrzMR.AutoSize = True
        Me.CheckBoxviscrzMR.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxviscrzMR.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxviscrzMR.Location = New System.Drawing.Point(3, 7)
        Me.CheckBoxviscrzMR.Name = "CheckBoxviscrzMR"
        Me.CheckBoxviscrzMR.Size = New System.Drawing.Size(102, 20)
        Me.CheckBoxviscrzMR.TabIndex = 86
        Me.CheckBoxviscrzMR.Text = "Vistas cruz"
        Me.CheckBoxviscrzMR.UseVisualStyleBackColor = True
        '
        'DataGridViewnrdisp2
        '
        Me.DataGridViewnrdisp2.AllowUserToAddRows = False
        Me.DataGridViewnrdisp2.AllowUserToDeleteRows = False
        Me.DataGridViewnrdisp2.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DataGridViewnrdisp2.BackgroundColor = System.Drawing.Color.Silver
        Me.DataGridViewnrdisp2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DataGridViewnrdisp2.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.DataGridViewnrdisp2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViewnrdisp2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridViewnrdisp2.EnableHeadersVisualStyles = False
        Me.DataGridViewnrdisp2.Location = New System.Drawing.Point(0, 97)
        Me.DataGridViewnrdisp2.Name = "DataGridViewnrdisp2"
        Me.DataGridViewnrdisp2.ReadOnly = True
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewnrdisp2.RowHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridViewnrdisp2.RowHeadersWidth = 25
        Me.DataGridViewnrdisp2.Size = New System.Drawing.Size(883, 307)
        Me.DataGridViewnrdisp2.TabIndex = 4
        Me.DataGridViewnrdisp2.Visible = False
        '
        'Panel9
        '
        Me.Panel9.Controls.Add(Me.DataGridViewnrdisp2)
        Me.Panel9.Controls.Add(Me.DataGridViewNRdisp)
        Me.Panel9.Controls.Add(Me.Panel6)
        Me.Panel9.Location = New System.Drawing.Point(6, 6)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(883, 404)
        Me.Panel9.TabIndex = 46
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(170, 22)
        Me.ToolStripMenuItem4.Text = "Añadir a la reserva"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(170, 22)
        Me.ToolStripMenuItem1.Text = "Añadir a la reserva"
        '
        'ContextMenuañadir
        '
        Me.ContextMenuañadir.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1})
        Me.ContextMenuañadir.Name = "ContextMenuStrip1"
        Me.ContextMenuañadir.Size = New System.Drawing.Size(171, 26)
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.DataGridViewreservas2)
        Me.Panel5.Controls.Add(Me.DataGridViewreservas)
        Me.Panel5.Location = New System.Drawing.Point(6, 434)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(883, 336)
        Me.Panel5.TabIndex = 103
        '
        'DataGridViewreservas2
        '
        Me.DataGridViewreservas2.AllowUserToAddRows = False
        Me.DataGridViewreservas2.AllowUserToDeleteRows = False
        Me.DataGridViewreservas2.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DataGridViewreservas2.BackgroundColor = System.Drawing.Color.Silver
        Me.DataGridViewreservas2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DataGridViewreservas2.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.DataGridViewreservas2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViewreservas2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridViewreservas2.EnableHeadersVisualStyles = False
        Me.DataGridViewreservas2.Location = New System.Drawing.Point(0, 0)
        Me.DataGridViewreservas2.Name = "DataGridViewreservas2"
        DataGridViewCellStyle31.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle31.BackColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle31.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle31.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle31.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle31.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewreservas2.RowHeadersDefaultCellStyle = DataGridViewCellStyle31
        Me.DataGridViewreservas2.RowHeadersWidth = 25
        Me.DataGridViewreservas2.Size = New System.Drawing.Size(883, 336)
        Me.DataGridViewreservas2.TabIndex = 2
        '
        'DataGridViewreservas
        '
        Me.DataGridViewreservas.AllowUserToAddRows = False
        Me.DataGridViewreservas.AllowUserToDeleteRows = False
        Me.DataGridViewreservas.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DataGridViewreservas.BackgroundColor = System.Drawing.Color.Silver
        Me.DataGridViewreservas.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DataGridViewreservas.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.DataGridViewreservas.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViewreservas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridViewreservas.EnableHeadersVisualStyles = False
        Me.DataGridViewreservas.Location = New System.Drawing.Point(0, 0)
        Me.DataGridViewreservas.Name = "DataGridViewreservas"
        DataGridViewCellStyle32.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle32.BackColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle32.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle32.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle32.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle32.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewreservas.RowHeadersDefaultCellStyle = DataGridViewCellStyle32
        Me.DataGridViewreservas.RowHeadersWidth = 25
        Me.DataGridViewreservas.Size = New System.Drawing.Size(883, 336)
        Me.DataGridViewreservas.TabIndex = 1
        '
        'Panel8
        '
        Me.Panel8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel8.Controls.Add(Me.Label27)
        Me.Panel8.Controls.Add(Me.Label26)
        Me.Panel8.Controls.Add(Me.Label25)
        Me.Panel8.Controls.Add(Me.Label24)
        Me.Panel8.Controls.Add(Me.Label16)
        Me.Panel8.Location = New System.Drawing.Point(483, 7)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(334, 53)
        Me.Panel8.TabIndex = 70
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.Black
        Me.Label27.Location = New System.Drawing.Point(182, 16)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(141, 13)
        Me.Label27.TabIndex = 44
        Me.Label27.Text = "SPCZ = Suplemento cruz (€)"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.Black
        Me.Label26.Location = New System.Drawing.Point(182, 1)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(76, 13)
        Me.Label26.TabIndex = 43
        Me.Label26.Text = "IN = Invitación"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.Black
        Me.Label25.Location = New System.Drawing.Point(3, 31)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(98, 13)
        Me.Label25.TabIndex = 42
        Me.Label25.Text = "UR = Uso reducido"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Black
        Me.Label24.Location = New System.Drawing.Point(3, 16)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(91, 13)
        Me.Label24.TabIndex = 41
        Me.Label24.Text = "CU = Añadir cuna"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.Location = New System.Drawing.Point(3, 1)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(140, 13)
        Me.Label16.TabIndex = 40
        Me.Label16.Text = "SP = Añadir cama supletoria"
        '
        'Labelley
        '
        Me.Labelley.AutoSize = True
        Me.Labelley.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Labelley.ForeColor = System.Drawing.Color.Black
        Me.Labelley.Location = New System.Drawing.Point(6, 418)
        Me.Labelley.Name = "Labelley"
        Me.Labelley.Size = New System.Drawing.Size(428, 13)
        Me.Labelley.TabIndex = 109
        Me.Labelley.Text = "Ckin (X = Hab con Check-in, A = Hab asignada sin Check-in y P = Sin asignar habit" &
    "ación)"
        '
        'CheckBoxvistresMR
        '
        Me.CheckBoxvistresMR.AutoSize = True
        Me.CheckBoxvistresMR.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxvistresMR.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxvistresMR.Location = New System.Drawing.Point(767, 411)
        Me.CheckBoxvistresMR.Name = "CheckBoxvistresMR"
        Me.CheckBoxvistresMR.Size = New System.Drawing.Size(130, 20)
        Me.CheckBoxvistresMR.TabIndex = 107
        Me.CheckBoxvistresMR.Text = "Vista resumido"
        Me.CheckBoxvistresMR.UseVisualStyleBackColor = True
        '
        'CheckBoxvistdetMR
        '
        Me.CheckBoxvistdetMR.AutoSize = True
        Me.CheckBoxvistdetMR.Checked = True
        Me.CheckBoxvistdetMR.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxvistdetMR.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxvistdetMR.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxvistdetMR.Location = New System.Drawing.Point(649, 411)
        Me.CheckBoxvistdetMR.Name = "CheckBoxvistdetMR"
        Me.CheckBoxvistdetMR.Size = New System.Drawing.Size(114, 20)
        Me.CheckBoxvistdetMR.TabIndex = 106
        Me.CheckBoxvistdetMR.Text = "Vista detalle"
        Me.CheckBoxvistdetMR.UseVisualStyleBackColor = True
        '
        'Panel14
        '
        Me.Panel14.Controls.Add(Me.PictureBox1)
        Me.Panel14.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel14.Location = New System.Drawing.Point(839, 0)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(65, 80)
        Me.Panel14.TabIndex = 69
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImage = My.Resources.Resources.door_windows
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox1.Location = New System.Drawing.Point(3, 7)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(54, 55)
        Me.PictureBox1.TabIndex = 137
        Me.PictureBox1.TabStop = False
        '
        'Labelnumres2MR
        '
        Me.Labelnumres2MR.AutoSize = True
        Me.Labelnumres2MR.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Labelnumres2MR.ForeColor = System.Drawing.Color.Black
        Me.Labelnumres2MR.Location = New System.Drawing.Point(189, 39)
        Me.Labelnumres2MR.Name = "Labelnumres2MR"
        Me.Labelnumres2MR.Size = New System.Drawing.Size(16, 16)
        Me.Labelnumres2MR.TabIndex = 52
        Me.Labelnumres2MR.Text = "0"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Black
        Me.Label21.Location = New System.Drawing.Point(77, 39)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(110, 16)
        Me.Label21.TabIndex = 51
        Me.Label21.Text = "Nº de Reserva"
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.LightGray
        Me.Panel3.Controls.Add(Me.Labelley)
        Me.Panel3.Controls.Add(Me.CheckBoxvistresMR)
        Me.Panel3.Controls.Add(Me.CheckBoxvistdetMR)
        Me.Panel3.Controls.Add(Me.Panel5)
        Me.Panel3.Controls.Add(Me.Panel9)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(10, 80)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(894, 763)
        Me.Panel3.TabIndex = 9
        '
        'Panel4
        '
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel4.Location = New System.Drawing.Point(0, 80)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(10, 763)
        Me.Panel4.TabIndex = 8
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Panel7)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 843)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(904, 13)
        Me.Panel2.TabIndex = 7
        '
        'Panel7
        '
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel7.Location = New System.Drawing.Point(634, 0)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(270, 13)
        Me.Panel7.TabIndex = 15
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(75, 3)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(253, 29)
        Me.Label9.TabIndex = 48
        Me.Label9.Text = "Control habitaciones"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Labelrespax2MR)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Labelreshasta2MR)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.Labelresdesde2MR)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Panel8)
        Me.Panel1.Controls.Add(Me.Panel14)
        Me.Panel1.Controls.Add(Me.PictureBox3)
        Me.Panel1.Controls.Add(Me.Labelnumres2MR)
        Me.Panel1.Controls.Add(Me.Label21)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(904, 80)
        Me.Panel1.TabIndex = 6
        '
        'Labelrespax2MR
        '
        Me.Labelrespax2MR.AutoSize = True
        Me.Labelrespax2MR.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Labelrespax2MR.ForeColor = System.Drawing.Color.Black
        Me.Labelrespax2MR.Location = New System.Drawing.Point(189, 58)
        Me.Labelrespax2MR.Name = "Labelrespax2MR"
        Me.Labelrespax2MR.Size = New System.Drawing.Size(16, 16)
        Me.Labelrespax2MR.TabIndex = 76
        Me.Labelrespax2MR.Text = "0"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(78, 58)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(77, 16)
        Me.Label4.TabIndex = 75
        Me.Label4.Text = "Nº de Pax"
        '
        'Labelreshasta2MR
        '
        Me.Labelreshasta2MR.AutoSize = True
        Me.Labelreshasta2MR.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Labelreshasta2MR.ForeColor = System.Drawing.Color.Black
        Me.Labelreshasta2MR.Location = New System.Drawing.Point(340, 58)
        Me.Labelreshasta2MR.Name = "Labelreshasta2MR"
        Me.Labelreshasta2MR.Size = New System.Drawing.Size(82, 16)
        Me.Labelreshasta2MR.TabIndex = 74
        Me.Labelreshasta2MR.Text = "00/00/0000"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(340, 40)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(98, 16)
        Me.Label1.TabIndex = 73
        Me.Label1.Text = "Fecha salida"
        '
        'Labelresdesde2MR
        '
        Me.Labelresdesde2MR.AutoSize = True
        Me.Labelresdesde2MR.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Labelresdesde2MR.ForeColor = System.Drawing.Color.Black
        Me.Labelresdesde2MR.Location = New System.Drawing.Point(340, 22)
        Me.Labelresdesde2MR.Name = "Labelresdesde2MR"
        Me.Labelresdesde2MR.Size = New System.Drawing.Size(82, 16)
        Me.Labelresdesde2MR.TabIndex = 72
        Me.Labelresdesde2MR.Text = "00/00/0000"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(340, 5)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(112, 16)
        Me.Label2.TabIndex = 71
        Me.Label2.Text = "Fecha entrada "
        '
        'PictureBox3
        '
        Me.PictureBox3.BackgroundImage = My.Resources.Resources.logocruzg2
        Me.PictureBox3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox3.Location = New System.Drawing.Point(12, 3)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(57, 59)
        Me.PictureBox3.TabIndex = 55
        Me.PictureBox3.TabStop = False
        '
        'ContextMenuAñadir2
        '
        Me.ContextMenuAñadir2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem4})
        Me.ContextMenuAñadir2.Name = "ContextMenuAñadir2"
        Me.ContextMenuAñadir2.Size = New System.Drawing.Size(171, 26)
        '
        'ContextMenueliminar2
        '
        Me.ContextMenueliminar2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem3})
        Me.ContextMenueliminar2.Name = "ContextMenueliminar2"
        Me.ContextMenueliminar2.Size = New System.Drawing.Size(186, 26)
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(185, 22)
        Me.ToolStripMenuItem3.Text = "Eliminar de la reserva"
        '
        'CambioHabitaciones
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightGray
        Me.ClientSize = New System.Drawing.Size(904, 856)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "CambioHabitaciones"
        Me.Text = "Cambio Habitaciones"
        CType(Me.DataGridViewNRdisp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        CType(Me.PictureBoxNRBOTHABITA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridViewnrdisp2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel9.ResumeLayout(False)
        Me.ContextMenuañadir.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        CType(Me.DataGridViewreservas2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridViewreservas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.Panel14.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuAñadir2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
