<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GestionSalones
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(GestionSalones))
        Me.CheckBoxSalcancel = New System.Windows.Forms.CheckBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TextBoxgrresbusS = New System.Windows.Forms.TextBox()
        Me.TextBoxNomBus = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.FolderBrowserDialogfac = New System.Windows.Forms.FolderBrowserDialog()
        Me.Panel14 = New System.Windows.Forms.Panel()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.DataGridViewgrreservasSal = New System.Windows.Forms.DataGridView()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Panel12 = New System.Windows.Forms.Panel()
        Me.DateTimesalfecha = New System.Windows.Forms.DateTimePicker()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ComboBoxSalonGS = New System.Windows.Forms.ComboBox()
        Me.PictureBox7 = New System.Windows.Forms.PictureBox()
        Me.PictureBoxgract = New System.Windows.Forms.PictureBox()
        Me.ComboBoxrtcontSal = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.PictureBox8 = New System.Windows.Forms.PictureBox()
        Me.PictureBoxmodres = New System.Windows.Forms.PictureBox()
        Me.PictureBoxgreli = New System.Windows.Forms.PictureBox()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PrintDocumentpase = New System.Drawing.Printing.PrintDocument()
        Me.CheckBoxSinSalon = New System.Windows.Forms.CheckBox()
        Me.Panel14.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel5.SuspendLayout()
        CType(Me.DataGridViewgrreservasSal, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel6.SuspendLayout()
        Me.Panel12.SuspendLayout()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxgract, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxmodres, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxgreli, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CheckBoxSalcancel
        '
        Me.CheckBoxSalcancel.AutoSize = True
        Me.CheckBoxSalcancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxSalcancel.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxSalcancel.Location = New System.Drawing.Point(677, 3)
        Me.CheckBoxSalcancel.Name = "CheckBoxSalcancel"
        Me.CheckBoxSalcancel.Size = New System.Drawing.Size(141, 17)
        Me.CheckBoxSalcancel.TabIndex = 294
        Me.CheckBoxSalcancel.Text = "Ver solo canceladas"
        Me.CheckBoxSalcancel.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(587, 40)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(66, 21)
        Me.Button1.TabIndex = 68
        Me.Button1.Text = "Limpiar"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.Location = New System.Drawing.Point(209, 20)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(60, 16)
        Me.Label16.TabIndex = 67
        Me.Label16.Text = "Reserva"
        '
        'TextBoxgrresbusS
        '
        Me.TextBoxgrresbusS.Location = New System.Drawing.Point(212, 41)
        Me.TextBoxgrresbusS.Name = "TextBoxgrresbusS"
        Me.TextBoxgrresbusS.Size = New System.Drawing.Size(51, 20)
        Me.TextBoxgrresbusS.TabIndex = 0
        '
        'TextBoxNomBus
        '
        Me.TextBoxNomBus.Location = New System.Drawing.Point(269, 41)
        Me.TextBoxNomBus.Name = "TextBoxNomBus"
        Me.TextBoxNomBus.Size = New System.Drawing.Size(174, 20)
        Me.TextBoxNomBus.TabIndex = 1
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(266, 20)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(57, 16)
        Me.Label13.TabIndex = 63
        Me.Label13.Text = "Nombre"
        '
        'Panel14
        '
        Me.Panel14.Controls.Add(Me.PictureBox2)
        Me.Panel14.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel14.Location = New System.Drawing.Point(1604, 0)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(84, 68)
        Me.Panel14.TabIndex = 68
        '
        'PictureBox2
        '
        Me.PictureBox2.BackgroundImage = Global.SelbeVel.My.Resources.Resources.door_windows
        Me.PictureBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox2.Location = New System.Drawing.Point(20, 7)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(54, 55)
        Me.PictureBox2.TabIndex = 137
        Me.PictureBox2.TabStop = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(73, 22)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(494, 37)
        Me.Label9.TabIndex = 48
        Me.Label9.Text = "Gestión de reservas de salones"
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.DataGridViewgrreservasSal)
        Me.Panel5.Controls.Add(Me.Panel6)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel5.Location = New System.Drawing.Point(10, 68)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(1678, 698)
        Me.Panel5.TabIndex = 17
        '
        'DataGridViewgrreservasSal
        '
        Me.DataGridViewgrreservasSal.AllowUserToAddRows = False
        Me.DataGridViewgrreservasSal.AllowUserToDeleteRows = False
        Me.DataGridViewgrreservasSal.AllowUserToOrderColumns = True
        Me.DataGridViewgrreservasSal.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DataGridViewgrreservasSal.BackgroundColor = System.Drawing.Color.DarkGray
        Me.DataGridViewgrreservasSal.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DataGridViewgrreservasSal.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewgrreservasSal.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridViewgrreservasSal.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewgrreservasSal.DefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridViewgrreservasSal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridViewgrreservasSal.EnableHeadersVisualStyles = False
        Me.DataGridViewgrreservasSal.Location = New System.Drawing.Point(0, 71)
        Me.DataGridViewgrreservasSal.Name = "DataGridViewgrreservasSal"
        Me.DataGridViewgrreservasSal.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewgrreservasSal.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridViewgrreservasSal.RowHeadersWidth = 20
        Me.DataGridViewgrreservasSal.Size = New System.Drawing.Size(1678, 627)
        Me.DataGridViewgrreservasSal.TabIndex = 6
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.Panel12)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel6.Location = New System.Drawing.Point(0, 0)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(1678, 71)
        Me.Panel6.TabIndex = 0
        '
        'Panel12
        '
        Me.Panel12.BackColor = System.Drawing.Color.Silver
        Me.Panel12.Controls.Add(Me.CheckBoxSinSalon)
        Me.Panel12.Controls.Add(Me.DateTimesalfecha)
        Me.Panel12.Controls.Add(Me.Label6)
        Me.Panel12.Controls.Add(Me.ComboBoxSalonGS)
        Me.Panel12.Controls.Add(Me.PictureBox7)
        Me.Panel12.Controls.Add(Me.CheckBoxSalcancel)
        Me.Panel12.Controls.Add(Me.Button1)
        Me.Panel12.Controls.Add(Me.Label16)
        Me.Panel12.Controls.Add(Me.TextBoxgrresbusS)
        Me.Panel12.Controls.Add(Me.PictureBoxgract)
        Me.Panel12.Controls.Add(Me.TextBoxNomBus)
        Me.Panel12.Controls.Add(Me.Label13)
        Me.Panel12.Controls.Add(Me.ComboBoxrtcontSal)
        Me.Panel12.Controls.Add(Me.Label7)
        Me.Panel12.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel12.Location = New System.Drawing.Point(0, 0)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(868, 71)
        Me.Panel12.TabIndex = 66
        '
        'DateTimesalfecha
        '
        Me.DateTimesalfecha.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimesalfecha.Location = New System.Drawing.Point(495, 41)
        Me.DateTimesalfecha.Name = "DateTimesalfecha"
        Me.DateTimesalfecha.Size = New System.Drawing.Size(86, 20)
        Me.DateTimesalfecha.TabIndex = 298
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(3, 19)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(58, 16)
        Me.Label6.TabIndex = 297
        Me.Label6.Text = "SALÖN"
        '
        'ComboBoxSalonGS
        '
        Me.ComboBoxSalonGS.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.ComboBoxSalonGS.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxSalonGS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxSalonGS.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.ComboBoxSalonGS.FormattingEnabled = True
        Me.ComboBoxSalonGS.Location = New System.Drawing.Point(6, 39)
        Me.ComboBoxSalonGS.Name = "ComboBoxSalonGS"
        Me.ComboBoxSalonGS.Size = New System.Drawing.Size(200, 24)
        Me.ComboBoxSalonGS.TabIndex = 296
        '
        'PictureBox7
        '
        Me.PictureBox7.BackgroundImage = Global.SelbeVel.My.Resources.Resources.excelgris2
        Me.PictureBox7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox7.Location = New System.Drawing.Point(821, 29)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(32, 30)
        Me.PictureBox7.TabIndex = 295
        Me.PictureBox7.TabStop = False
        '
        'PictureBoxgract
        '
        Me.PictureBoxgract.BackgroundImage = Global.SelbeVel.My.Resources.Resources.blarActualizar
        Me.PictureBoxgract.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBoxgract.Location = New System.Drawing.Point(677, 22)
        Me.PictureBoxgract.Name = "PictureBoxgract"
        Me.PictureBoxgract.Size = New System.Drawing.Size(121, 39)
        Me.PictureBoxgract.TabIndex = 52
        Me.PictureBoxgract.TabStop = False
        '
        'ComboBoxrtcontSal
        '
        Me.ComboBoxrtcontSal.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxrtcontSal.FormattingEnabled = True
        Me.ComboBoxrtcontSal.Items.AddRange(New Object() {"=", ">=", ">", "<=", "<", "<>"})
        Me.ComboBoxrtcontSal.Location = New System.Drawing.Point(450, 40)
        Me.ComboBoxrtcontSal.Name = "ComboBoxrtcontSal"
        Me.ComboBoxrtcontSal.Size = New System.Drawing.Size(39, 20)
        Me.ComboBoxrtcontSal.TabIndex = 2
        Me.ComboBoxrtcontSal.Text = "="
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(492, 20)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(55, 16)
        Me.Label7.TabIndex = 60
        Me.Label7.Text = "Entrada"
        '
        'Panel3
        '
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel3.Location = New System.Drawing.Point(10, 766)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1678, 49)
        Me.Panel3.TabIndex = 15
        '
        'Panel2
        '
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel2.Location = New System.Drawing.Point(0, 68)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(10, 747)
        Me.Panel2.TabIndex = 14
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.PictureBox8)
        Me.Panel1.Controls.Add(Me.Panel14)
        Me.Panel1.Controls.Add(Me.PictureBoxmodres)
        Me.Panel1.Controls.Add(Me.PictureBoxgreli)
        Me.Panel1.Controls.Add(Me.PictureBox4)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1688, 68)
        Me.Panel1.TabIndex = 13
        '
        'PictureBox8
        '
        Me.PictureBox8.BackgroundImage = Global.SelbeVel.My.Resources.Resources.blarhoreservarsalon
        Me.PictureBox8.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox8.Location = New System.Drawing.Point(593, 22)
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.Size = New System.Drawing.Size(177, 37)
        Me.PictureBox8.TabIndex = 284
        Me.PictureBox8.TabStop = False
        '
        'PictureBoxmodres
        '
        Me.PictureBoxmodres.BackgroundImage = Global.SelbeVel.My.Resources.Resources.BTNLARGOmodres
        Me.PictureBoxmodres.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBoxmodres.Location = New System.Drawing.Point(1228, 19)
        Me.PictureBoxmodres.Name = "PictureBoxmodres"
        Me.PictureBoxmodres.Size = New System.Drawing.Size(188, 40)
        Me.PictureBoxmodres.TabIndex = 54
        Me.PictureBoxmodres.TabStop = False
        Me.PictureBoxmodres.Visible = False
        '
        'PictureBoxgreli
        '
        Me.PictureBoxgreli.BackgroundImage = Global.SelbeVel.My.Resources.Resources.BTNROJOcanreserva
        Me.PictureBoxgreli.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBoxgreli.Location = New System.Drawing.Point(831, 22)
        Me.PictureBoxgreli.Name = "PictureBoxgreli"
        Me.PictureBoxgreli.Size = New System.Drawing.Size(111, 37)
        Me.PictureBoxgreli.TabIndex = 53
        Me.PictureBoxgreli.TabStop = False
        '
        'PictureBox4
        '
        Me.PictureBox4.BackgroundImage = Global.SelbeVel.My.Resources.Resources.logocruzg2
        Me.PictureBox4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox4.Location = New System.Drawing.Point(10, 6)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(57, 59)
        Me.PictureBox4.TabIndex = 56
        Me.PictureBox4.TabStop = False
        '
        'PrintDocumentpase
        '
        '
        'CheckBoxSinSalon
        '
        Me.CheckBoxSinSalon.AutoSize = True
        Me.CheckBoxSinSalon.Checked = True
        Me.CheckBoxSinSalon.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxSinSalon.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxSinSalon.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxSinSalon.Location = New System.Drawing.Point(67, 18)
        Me.CheckBoxSinSalon.Name = "CheckBoxSinSalon"
        Me.CheckBoxSinSalon.Size = New System.Drawing.Size(100, 17)
        Me.CheckBoxSinSalon.TabIndex = 299
        Me.CheckBoxSinSalon.Text = "Ignorar salón"
        Me.CheckBoxSinSalon.UseVisualStyleBackColor = True
        '
        'GestionSalones
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightGray
        Me.ClientSize = New System.Drawing.Size(1688, 815)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "GestionSalones"
        Me.Text = "Gestion Salones"
        Me.Panel14.ResumeLayout(False)
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel5.ResumeLayout(False)
        CType(Me.DataGridViewgrreservasSal, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel6.ResumeLayout(False)
        Me.Panel12.ResumeLayout(False)
        Me.Panel12.PerformLayout()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxgract, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxmodres, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxgreli, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PictureBox7 As PictureBox
    Friend WithEvents CheckBoxSalcancel As CheckBox
    Friend WithEvents Button1 As Button
    Friend WithEvents Label16 As Label
    Friend WithEvents TextBoxgrresbusS As TextBox
    Friend WithEvents PictureBoxgract As PictureBox
    Friend WithEvents TextBoxNomBus As TextBox
    Friend WithEvents Label13 As Label
    Friend WithEvents FolderBrowserDialogfac As FolderBrowserDialog
    Friend WithEvents Panel14 As Panel
    Friend WithEvents PictureBox2 As PictureBox
    Friend WithEvents PictureBoxmodres As PictureBox
    Friend WithEvents PictureBoxgreli As PictureBox
    Friend WithEvents PictureBox4 As PictureBox
    Friend WithEvents Label9 As Label
    Friend WithEvents Panel5 As Panel
    Friend WithEvents DataGridViewgrreservasSal As DataGridView
    Friend WithEvents Panel6 As Panel
    Friend WithEvents Panel12 As Panel
    Friend WithEvents ComboBoxrtcontSal As ComboBox
    Friend WithEvents Label7 As Label
    Friend WithEvents Panel3 As Panel
    Friend WithEvents Panel2 As Panel
    Friend WithEvents Panel1 As Panel
    Friend WithEvents PrintDocumentpase As Printing.PrintDocument
    Friend WithEvents PictureBox8 As PictureBox
    Friend WithEvents Label6 As Label
    Friend WithEvents ComboBoxSalonGS As ComboBox
    Friend WithEvents DateTimesalfecha As DateTimePicker
    Friend WithEvents CheckBoxSinSalon As CheckBox
End Class
