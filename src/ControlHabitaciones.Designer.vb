<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class ControlHabitaciones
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ControlHabitaciones))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Panel14 = New System.Windows.Forms.Panel()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.ComboBoxFechach = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ComboBoxAsgTra = New System.Windows.Forms.ComboBox()
        Me.PictureBoxAsigTra = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.DateTimePickerconhab = New System.Windows.Forms.DateTimePicker()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.PictureBoxchpdf = New System.Windows.Forms.PictureBox()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.CheckBox5 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxNoShow = New System.Windows.Forms.CheckBox()
        Me.CheckBoxVCli = New System.Windows.Forms.CheckBox()
        Me.CheckBoxVSali = New System.Windows.Forms.CheckBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.FolderBrowserDialogch = New System.Windows.Forms.FolderBrowserDialog()
        Me.DataGridViewconhab = New System.Windows.Forms.DataGridView()
        Me.Panel4.SuspendLayout()
        Me.Panel14.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxAsigTra, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.PictureBoxchpdf, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel8.SuspendLayout()
        Me.Panel7.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridViewconhab, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.LightGray
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(170, 633)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1016, 33)
        Me.Panel1.TabIndex = 13
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.LightGray
        Me.Panel4.Controls.Add(Me.Panel14)
        Me.Panel4.Controls.Add(Me.ComboBoxFechach)
        Me.Panel4.Controls.Add(Me.Label1)
        Me.Panel4.Controls.Add(Me.ComboBoxAsgTra)
        Me.Panel4.Controls.Add(Me.PictureBoxAsigTra)
        Me.Panel4.Controls.Add(Me.PictureBox1)
        Me.Panel4.Controls.Add(Me.Label18)
        Me.Panel4.Controls.Add(Me.DateTimePickerconhab)
        Me.Panel4.Controls.Add(Me.Label9)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel4.Location = New System.Drawing.Point(170, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(1016, 85)
        Me.Panel4.TabIndex = 16
        '
        'Panel14
        '
        Me.Panel14.Controls.Add(Me.PictureBox2)
        Me.Panel14.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel14.Location = New System.Drawing.Point(932, 0)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(84, 85)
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
        'ComboBoxFechach
        '
        Me.ComboBoxFechach.Enabled = False
        Me.ComboBoxFechach.FormattingEnabled = True
        Me.ComboBoxFechach.Location = New System.Drawing.Point(63, 53)
        Me.ComboBoxFechach.Name = "ComboBoxFechach"
        Me.ComboBoxFechach.Size = New System.Drawing.Size(110, 21)
        Me.ComboBoxFechach.TabIndex = 52
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(344, 53)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(94, 18)
        Me.Label1.TabIndex = 51
        Me.Label1.Text = "Trabajador@"
        Me.Label1.Visible = False
        '
        'ComboBoxAsgTra
        '
        Me.ComboBoxAsgTra.FormattingEnabled = True
        Me.ComboBoxAsgTra.Location = New System.Drawing.Point(444, 50)
        Me.ComboBoxAsgTra.Name = "ComboBoxAsgTra"
        Me.ComboBoxAsgTra.Size = New System.Drawing.Size(142, 21)
        Me.ComboBoxAsgTra.TabIndex = 50
        Me.ComboBoxAsgTra.Visible = False
        '
        'PictureBoxAsigTra
        '
        Me.PictureBoxAsigTra.BackgroundImage = My.Resources.Resources.BTNNEGROanadir
        Me.PictureBoxAsigTra.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBoxAsigTra.Location = New System.Drawing.Point(592, 47)
        Me.PictureBoxAsigTra.Name = "PictureBoxAsigTra"
        Me.PictureBoxAsigTra.Size = New System.Drawing.Size(109, 32)
        Me.PictureBoxAsigTra.TabIndex = 49
        Me.PictureBoxAsigTra.TabStop = False
        Me.PictureBoxAsigTra.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImage = My.Resources.Resources.blarActualizar
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox1.Location = New System.Drawing.Point(179, 45)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(109, 32)
        Me.PictureBox1.TabIndex = 34
        Me.PictureBox1.TabStop = False
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.Location = New System.Drawing.Point(14, 53)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(46, 18)
        Me.Label18.TabIndex = 48
        Me.Label18.Text = "Fecha"
        '
        'DateTimePickerconhab
        '
        Me.DateTimePickerconhab.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateTimePickerconhab.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePickerconhab.Location = New System.Drawing.Point(592, 17)
        Me.DateTimePickerconhab.Name = "DateTimePickerconhab"
        Me.DateTimePickerconhab.Size = New System.Drawing.Size(107, 21)
        Me.DateTimePickerconhab.TabIndex = 47
        Me.DateTimePickerconhab.Visible = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Noto Sans", 18.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(6, 9)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(261, 33)
        Me.Label9.TabIndex = 46
        Me.Label9.Text = "Control Habitaciones"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.LightGray
        Me.Panel2.Controls.Add(Me.PictureBoxchpdf)
        Me.Panel2.Controls.Add(Me.Panel8)
        Me.Panel2.Controls.Add(Me.Panel7)
        Me.Panel2.Controls.Add(Me.PictureBox3)
        Me.Panel2.Controls.Add(Me.Panel5)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel2.Font = New System.Drawing.Font("MV Boli", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel2.ForeColor = System.Drawing.Color.Black
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(170, 666)
        Me.Panel2.TabIndex = 14
        '
        'PictureBoxchpdf
        '
        Me.PictureBoxchpdf.BackgroundImage = My.Resources.Resources.BTNNEGROPDF
        Me.PictureBoxchpdf.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBoxchpdf.Location = New System.Drawing.Point(17, 131)
        Me.PictureBoxchpdf.Name = "PictureBoxchpdf"
        Me.PictureBoxchpdf.Size = New System.Drawing.Size(141, 38)
        Me.PictureBoxchpdf.TabIndex = 50
        Me.PictureBoxchpdf.TabStop = False
        '
        'Panel8
        '
        Me.Panel8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel8.Controls.Add(Me.CheckBox3)
        Me.Panel8.Controls.Add(Me.CheckBox1)
        Me.Panel8.Controls.Add(Me.CheckBox2)
        Me.Panel8.Location = New System.Drawing.Point(12, 340)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(138, 96)
        Me.Panel8.TabIndex = 87
        Me.Panel8.Visible = False
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox3.ForeColor = System.Drawing.Color.Black
        Me.CheckBox3.Location = New System.Drawing.Point(3, 63)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(133, 22)
        Me.CheckBox3.TabIndex = 84
        Me.CheckBox3.Text = "Ver Calefactores"
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox1.ForeColor = System.Drawing.Color.Black
        Me.CheckBox1.Location = New System.Drawing.Point(3, 35)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(94, 22)
        Me.CheckBox1.TabIndex = 83
        Me.CheckBox1.Text = "Ver Cunas"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox2.ForeColor = System.Drawing.Color.Black
        Me.CheckBox2.Location = New System.Drawing.Point(3, 7)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(127, 22)
        Me.CheckBox2.TabIndex = 82
        Me.CheckBox2.Text = "Ver Supletorias"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'Panel7
        '
        Me.Panel7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel7.Controls.Add(Me.CheckBox5)
        Me.Panel7.Controls.Add(Me.CheckBoxNoShow)
        Me.Panel7.Controls.Add(Me.CheckBoxVCli)
        Me.Panel7.Controls.Add(Me.CheckBoxVSali)
        Me.Panel7.Location = New System.Drawing.Point(12, 215)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(138, 119)
        Me.Panel7.TabIndex = 86
        Me.Panel7.Visible = False
        '
        'CheckBox5
        '
        Me.CheckBox5.AutoSize = True
        Me.CheckBox5.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox5.ForeColor = System.Drawing.Color.Black
        Me.CheckBox5.Location = New System.Drawing.Point(3, 89)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(130, 22)
        Me.CheckBox5.TabIndex = 85
        Me.CheckBox5.Text = "Ver Bloqueadas"
        Me.CheckBox5.UseVisualStyleBackColor = True
        Me.CheckBox5.Visible = False
        '
        'CheckBoxNoShow
        '
        Me.CheckBoxNoShow.AutoSize = True
        Me.CheckBoxNoShow.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxNoShow.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxNoShow.Location = New System.Drawing.Point(3, 61)
        Me.CheckBoxNoShow.Name = "CheckBoxNoShow"
        Me.CheckBoxNoShow.Size = New System.Drawing.Size(108, 22)
        Me.CheckBoxNoShow.TabIndex = 84
        Me.CheckBoxNoShow.Text = "Ver No show"
        Me.CheckBoxNoShow.UseVisualStyleBackColor = True
        Me.CheckBoxNoShow.Visible = False
        '
        'CheckBoxVCli
        '
        Me.CheckBoxVCli.AutoSize = True
        Me.CheckBoxVCli.Checked = True
        Me.CheckBoxVCli.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxVCli.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxVCli.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxVCli.Location = New System.Drawing.Point(3, 35)
        Me.CheckBoxVCli.Name = "CheckBoxVCli"
        Me.CheckBoxVCli.Size = New System.Drawing.Size(104, 22)
        Me.CheckBoxVCli.TabIndex = 83
        Me.CheckBoxVCli.Text = "Ver Clientes"
        Me.CheckBoxVCli.UseVisualStyleBackColor = True
        '
        'CheckBoxVSali
        '
        Me.CheckBoxVSali.AutoSize = True
        Me.CheckBoxVSali.Checked = True
        Me.CheckBoxVSali.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxVSali.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxVSali.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxVSali.Location = New System.Drawing.Point(3, 7)
        Me.CheckBoxVSali.Name = "CheckBoxVSali"
        Me.CheckBoxVSali.Size = New System.Drawing.Size(100, 22)
        Me.CheckBoxVSali.TabIndex = 82
        Me.CheckBoxVSali.Text = "Ver Salidas"
        Me.CheckBoxVSali.UseVisualStyleBackColor = True
        '
        'PictureBox3
        '
        Me.PictureBox3.BackgroundImage = My.Resources.Resources.logocruzg2
        Me.PictureBox3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox3.Location = New System.Drawing.Point(20, 12)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(101, 113)
        Me.PictureBox3.TabIndex = 56
        Me.PictureBox3.TabStop = False
        '
        'Panel5
        '
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel5.Location = New System.Drawing.Point(0, 456)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(170, 210)
        Me.Panel5.TabIndex = 54
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.LightGray
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel3.Location = New System.Drawing.Point(1186, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(10, 666)
        Me.Panel3.TabIndex = 15
        '
        'DataGridViewconhab
        '
        Me.DataGridViewconhab.AllowUserToAddRows = False
        Me.DataGridViewconhab.AllowUserToDeleteRows = False
        Me.DataGridViewconhab.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DataGridViewconhab.BackgroundColor = System.Drawing.Color.White
        Me.DataGridViewconhab.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridViewconhab.EnableHeadersVisualStyles = False
        Me.DataGridViewconhab.GridColor = System.Drawing.Color.White
        Me.DataGridViewconhab.Location = New System.Drawing.Point(170, 85)
        Me.DataGridViewconhab.Name = "DataGridViewconhab"
        Me.DataGridViewconhab.ReadOnly = True
        Me.DataGridViewconhab.RowHeadersVisible = False
        Me.DataGridViewconhab.Size = New System.Drawing.Size(1016, 548)
        Me.DataGridViewconhab.TabIndex = 19
        '
        'ControlHabitaciones
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1196, 666)
        Me.Controls.Add(Me.DataGridViewconhab)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel3)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "ControlHabitaciones"
        Me.Text = "Control de Habitaciones"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel14.ResumeLayout(False)
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxAsigTra, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        CType(Me.PictureBoxchpdf, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridViewconhab, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Panel4 As Panel
    Friend WithEvents Panel2 As Panel
    Friend WithEvents PictureBox3 As PictureBox
    Friend WithEvents Panel5 As Panel
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents PictureBoxchpdf As PictureBox
    Friend WithEvents Label9 As Label
    Friend WithEvents Panel3 As Panel
    Friend WithEvents Panel7 As Panel
    Friend WithEvents CheckBoxVCli As CheckBox
    Friend WithEvents CheckBoxVSali As CheckBox
    Friend WithEvents Panel8 As Panel
    Friend WithEvents CheckBox3 As CheckBox
    Friend WithEvents CheckBox1 As CheckBox
    Friend WithEvents CheckBox2 As CheckBox
    Friend WithEvents Label18 As Label
    Friend WithEvents DateTimePickerconhab As DateTimePicker
    Friend WithEvents PictureBoxAsigTra As PictureBox
    Friend WithEvents CheckBoxNoShow As CheckBox
    Friend WithEvents Label1 As Label
    Friend WithEvents ComboBoxAsgTra As ComboBox
    Friend WithEvents CheckBox5 As CheckBox
    Friend WithEvents FolderBrowserDialogch As FolderBrowserDialog
    Friend WithEvents ComboBoxFechach As ComboBox
    Friend WithEvents Panel14 As Panel
    Friend WithEvents PictureBox2 As PictureBox
    Friend WithEvents DataGridViewconhab As DataGridView
End Class
