<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ListadoHospedadosDia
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ListadoHospedadosDia))
        Me.Panel14 = New System.Windows.Forms.Panel()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.PictureBox1CCLI = New System.Windows.Forms.PictureBox()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.FolderBrowserDialogenv = New System.Windows.Forms.FolderBrowserDialog()
        Me.PictureBoxgract = New System.Windows.Forms.PictureBox()
        Me.Labelfgcpend = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.DateTimePickeegc = New System.Windows.Forms.DateTimePicker()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.DateTimePickerDHasta = New System.Windows.Forms.DateTimePicker()
        Me.DataGridViewcligc = New System.Windows.Forms.DataGridView()
        Me.Panel14.SuspendLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1CCLI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxgract, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.DataGridViewcligc, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel14
        '
        Me.Panel14.Controls.Add(Me.PictureBox5)
        Me.Panel14.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel14.Location = New System.Drawing.Point(1042, 0)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(81, 130)
        Me.Panel14.TabIndex = 285
        '
        'PictureBox5
        '
        Me.PictureBox5.BackgroundImage = My.Resources.Resources.door_windows
        Me.PictureBox5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox5.Location = New System.Drawing.Point(20, 7)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(54, 55)
        Me.PictureBox5.TabIndex = 137
        Me.PictureBox5.TabStop = False
        '
        'Panel4
        '
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel4.Location = New System.Drawing.Point(10, 615)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(1103, 22)
        Me.Panel4.TabIndex = 8
        '
        'PictureBox1CCLI
        '
        Me.PictureBox1CCLI.BackgroundImage = My.Resources.Resources.excelgris2
        Me.PictureBox1CCLI.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox1CCLI.Location = New System.Drawing.Point(306, 95)
        Me.PictureBox1CCLI.Name = "PictureBox1CCLI"
        Me.PictureBox1CCLI.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox1CCLI.TabIndex = 282
        Me.PictureBox1CCLI.TabStop = False
        '
        'Panel5
        '
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel5.Location = New System.Drawing.Point(0, 130)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(10, 507)
        Me.Panel5.TabIndex = 11
        '
        'Panel3
        '
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel3.Location = New System.Drawing.Point(1113, 130)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(10, 507)
        Me.Panel3.TabIndex = 9
        '
        'PictureBoxgract
        '
        Me.PictureBoxgract.BackgroundImage = My.Resources.Resources.blarActualizar
        Me.PictureBoxgract.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBoxgract.Location = New System.Drawing.Point(248, 46)
        Me.PictureBoxgract.Name = "PictureBoxgract"
        Me.PictureBoxgract.Size = New System.Drawing.Size(90, 29)
        Me.PictureBoxgract.TabIndex = 79
        Me.PictureBoxgract.TabStop = False
        '
        'Labelfgcpend
        '
        Me.Labelfgcpend.AutoSize = True
        Me.Labelfgcpend.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Labelfgcpend.ForeColor = System.Drawing.Color.Black
        Me.Labelfgcpend.Location = New System.Drawing.Point(233, 108)
        Me.Labelfgcpend.Name = "Labelfgcpend"
        Me.Labelfgcpend.Size = New System.Drawing.Size(16, 16)
        Me.Labelfgcpend.TabIndex = 56
        Me.Labelfgcpend.Text = "0"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.Location = New System.Drawing.Point(13, 53)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(99, 16)
        Me.Label18.TabIndex = 55
        Me.Label18.Text = "Fecha desde"
        '
        'DateTimePickeegc
        '
        Me.DateTimePickeegc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateTimePickeegc.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePickeegc.Location = New System.Drawing.Point(121, 50)
        Me.DateTimePickeegc.Name = "DateTimePickeegc"
        Me.DateTimePickeegc.Size = New System.Drawing.Size(107, 21)
        Me.DateTimePickeegc.TabIndex = 54
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Black
        Me.Label24.Location = New System.Drawing.Point(12, 9)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(263, 25)
        Me.Label24.TabIndex = 53
        Me.Label24.Text = "Listado hospedados dia"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(7, 105)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(203, 20)
        Me.Label1.TabIndex = 56
        Me.Label1.Text = "Huespedes hospedados"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.DateTimePickerDHasta)
        Me.Panel1.Controls.Add(Me.Panel14)
        Me.Panel1.Controls.Add(Me.PictureBox1CCLI)
        Me.Panel1.Controls.Add(Me.PictureBoxgract)
        Me.Panel1.Controls.Add(Me.Labelfgcpend)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.Label18)
        Me.Panel1.Controls.Add(Me.DateTimePickeegc)
        Me.Panel1.Controls.Add(Me.Label24)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1123, 130)
        Me.Panel1.TabIndex = 6
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(14, 77)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(93, 16)
        Me.Label7.TabIndex = 288
        Me.Label7.Text = "Fecha hasta"
        '
        'DateTimePickerDHasta
        '
        Me.DateTimePickerDHasta.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateTimePickerDHasta.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePickerDHasta.Location = New System.Drawing.Point(122, 74)
        Me.DateTimePickerDHasta.Name = "DateTimePickerDHasta"
        Me.DateTimePickerDHasta.Size = New System.Drawing.Size(107, 21)
        Me.DateTimePickerDHasta.TabIndex = 287
        '
        'DataGridViewcligc
        '
        Me.DataGridViewcligc.AllowUserToAddRows = False
        Me.DataGridViewcligc.AllowUserToDeleteRows = False
        Me.DataGridViewcligc.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DataGridViewcligc.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViewcligc.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridViewcligc.Location = New System.Drawing.Point(10, 130)
        Me.DataGridViewcligc.Name = "DataGridViewcligc"
        Me.DataGridViewcligc.RowHeadersVisible = False
        Me.DataGridViewcligc.Size = New System.Drawing.Size(1103, 485)
        Me.DataGridViewcligc.TabIndex = 12
        '
        'ListadoHospedadosDia
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1123, 637)
        Me.Controls.Add(Me.DataGridViewcligc)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "ListadoHospedadosDia"
        Me.Text = "Listado Hospedados Dia"
        Me.Panel14.ResumeLayout(False)
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1CCLI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxgract, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.DataGridViewcligc, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel14 As Panel
    Friend WithEvents PictureBox5 As PictureBox
    Friend WithEvents Panel4 As Panel
    Friend WithEvents PictureBox1CCLI As PictureBox
    Friend WithEvents Panel5 As Panel
    Friend WithEvents Panel3 As Panel
    Friend WithEvents FolderBrowserDialogenv As FolderBrowserDialog
    Friend WithEvents PictureBoxgract As PictureBox
    Friend WithEvents Labelfgcpend As Label
    Friend WithEvents Label18 As Label
    Friend WithEvents DateTimePickeegc As DateTimePicker
    Friend WithEvents Label24 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Label7 As Label
    Friend WithEvents DateTimePickerDHasta As DateTimePicker
    Friend WithEvents DataGridViewcligc As DataGridView
End Class
