<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CuadranteRestaurante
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CuadranteRestaurante))
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.CheckBoxverocup = New System.Windows.Forms.CheckBox()
        Me.CheckBoxverdisp = New System.Windows.Forms.CheckBox()
        Me.PictureBox1CCLIR = New System.Windows.Forms.PictureBox()
        Me.ComboBoxcpañooR = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ComboBoxcpmesoR = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.PictureBoxsalrec = New System.Windows.Forms.PictureBox()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PictureBoxactrecR = New System.Windows.Forms.PictureBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.FolderBrowserDialogch = New System.Windows.Forms.FolderBrowserDialog()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.DataGridViewculibR = New System.Windows.Forms.DataGridView()
        CType(Me.PictureBox1CCLIR, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        Me.Panel8.SuspendLayout()
        CType(Me.PictureBoxsalrec, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxactrecR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridViewculibR, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CheckBoxverocup
        '
        Me.CheckBoxverocup.AutoSize = True
        Me.CheckBoxverocup.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxverocup.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxverocup.Location = New System.Drawing.Point(531, 73)
        Me.CheckBoxverocup.Name = "CheckBoxverocup"
        Me.CheckBoxverocup.Size = New System.Drawing.Size(149, 20)
        Me.CheckBoxverocup.TabIndex = 297
        Me.CheckBoxverocup.Text = "Ver las ocupadas"
        Me.CheckBoxverocup.UseVisualStyleBackColor = True
        '
        'CheckBoxverdisp
        '
        Me.CheckBoxverdisp.AutoSize = True
        Me.CheckBoxverdisp.Checked = True
        Me.CheckBoxverdisp.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxverdisp.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxverdisp.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxverdisp.Location = New System.Drawing.Point(531, 53)
        Me.CheckBoxverdisp.Name = "CheckBoxverdisp"
        Me.CheckBoxverdisp.Size = New System.Drawing.Size(161, 20)
        Me.CheckBoxverdisp.TabIndex = 296
        Me.CheckBoxverdisp.Text = "Ver las disponibles"
        Me.CheckBoxverdisp.UseVisualStyleBackColor = True
        '
        'PictureBox1CCLIR
        '
        Me.PictureBox1CCLIR.BackgroundImage = Global.SelbeVel.My.Resources.Resources.excelgris2
        Me.PictureBox1CCLIR.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox1CCLIR.Location = New System.Drawing.Point(446, 53)
        Me.PictureBox1CCLIR.Name = "PictureBox1CCLIR"
        Me.PictureBox1CCLIR.Size = New System.Drawing.Size(45, 40)
        Me.PictureBox1CCLIR.TabIndex = 291
        Me.PictureBox1CCLIR.TabStop = False
        '
        'ComboBoxcpañooR
        '
        Me.ComboBoxcpañooR.FormattingEnabled = True
        Me.ComboBoxcpañooR.Location = New System.Drawing.Point(216, 68)
        Me.ComboBoxcpañooR.Name = "ComboBoxcpañooR"
        Me.ComboBoxcpañooR.Size = New System.Drawing.Size(66, 21)
        Me.ComboBoxcpañooR.TabIndex = 289
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(179, 68)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(35, 16)
        Me.Label1.TabIndex = 288
        Me.Label1.Text = "Año"
        '
        'ComboBoxcpmesoR
        '
        Me.ComboBoxcpmesoR.FormattingEnabled = True
        Me.ComboBoxcpmesoR.Items.AddRange(New Object() {"ENERO", "FEBRERO", "MARZO", "ABRIL", "MAYO", "JUNIO", "JULIO", "AGOSTO", "SEPTIEMBRE", "OCTUBRE", "NOVIEMBRE", "DICIEMBRE"})
        Me.ComboBoxcpmesoR.Location = New System.Drawing.Point(63, 68)
        Me.ComboBoxcpmesoR.Name = "ComboBoxcpmesoR"
        Me.ComboBoxcpmesoR.Size = New System.Drawing.Size(110, 21)
        Me.ComboBoxcpmesoR.TabIndex = 287
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(23, 68)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(37, 16)
        Me.Label3.TabIndex = 286
        Me.Label3.Text = "Mes"
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.LightGray
        Me.Panel4.Controls.Add(Me.CheckBoxverocup)
        Me.Panel4.Controls.Add(Me.CheckBoxverdisp)
        Me.Panel4.Controls.Add(Me.PictureBox1CCLIR)
        Me.Panel4.Controls.Add(Me.ComboBoxcpañooR)
        Me.Panel4.Controls.Add(Me.Label1)
        Me.Panel4.Controls.Add(Me.ComboBoxcpmesoR)
        Me.Panel4.Controls.Add(Me.Label3)
        Me.Panel4.Controls.Add(Me.Panel8)
        Me.Panel4.Controls.Add(Me.PictureBox4)
        Me.Panel4.Controls.Add(Me.PictureBoxactrecR)
        Me.Panel4.Controls.Add(Me.Label9)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel4.Location = New System.Drawing.Point(13, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(1581, 103)
        Me.Panel4.TabIndex = 83
        '
        'Panel8
        '
        Me.Panel8.Controls.Add(Me.PictureBoxsalrec)
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel8.Location = New System.Drawing.Point(1482, 0)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(99, 103)
        Me.Panel8.TabIndex = 285
        '
        'PictureBoxsalrec
        '
        Me.PictureBoxsalrec.BackgroundImage = Global.SelbeVel.My.Resources.Resources.door_windows
        Me.PictureBoxsalrec.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBoxsalrec.Location = New System.Drawing.Point(39, 9)
        Me.PictureBoxsalrec.Name = "PictureBoxsalrec"
        Me.PictureBoxsalrec.Size = New System.Drawing.Size(54, 55)
        Me.PictureBoxsalrec.TabIndex = 284
        Me.PictureBoxsalrec.TabStop = False
        '
        'PictureBox4
        '
        Me.PictureBox4.BackgroundImage = Global.SelbeVel.My.Resources.Resources.logocruzg2
        Me.PictureBox4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox4.Location = New System.Drawing.Point(14, 9)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(37, 42)
        Me.PictureBox4.TabIndex = 67
        Me.PictureBox4.TabStop = False
        '
        'PictureBoxactrecR
        '
        Me.PictureBoxactrecR.BackgroundImage = Global.SelbeVel.My.Resources.Resources.blarActualizar
        Me.PictureBoxactrecR.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBoxactrecR.Location = New System.Drawing.Point(314, 61)
        Me.PictureBoxactrecR.Name = "PictureBoxactrecR"
        Me.PictureBoxactrecR.Size = New System.Drawing.Size(109, 32)
        Me.PictureBoxactrecR.TabIndex = 34
        Me.PictureBoxactrecR.TabStop = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(57, 9)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(401, 29)
        Me.Label9.TabIndex = 46
        Me.Label9.Text = "Cuadrante restaurante por meses"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.LightGray
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel2.Font = New System.Drawing.Font("MV Boli", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel2.ForeColor = System.Drawing.Color.Black
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(13, 808)
        Me.Panel2.TabIndex = 81
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.LightGray
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 808)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1594, 10)
        Me.Panel1.TabIndex = 80
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.LightGray
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel3.Location = New System.Drawing.Point(1594, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(10, 818)
        Me.Panel3.TabIndex = 82
        '
        'DataGridViewculibR
        '
        Me.DataGridViewculibR.AllowUserToAddRows = False
        Me.DataGridViewculibR.AllowUserToDeleteRows = False
        Me.DataGridViewculibR.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DataGridViewculibR.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DataGridViewculibR.BackgroundColor = System.Drawing.Color.White
        Me.DataGridViewculibR.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViewculibR.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridViewculibR.GridColor = System.Drawing.Color.White
        Me.DataGridViewculibR.Location = New System.Drawing.Point(13, 103)
        Me.DataGridViewculibR.Name = "DataGridViewculibR"
        Me.DataGridViewculibR.ReadOnly = True
        Me.DataGridViewculibR.RowHeadersWidth = 35
        Me.DataGridViewculibR.RowTemplate.DividerHeight = 1
        Me.DataGridViewculibR.Size = New System.Drawing.Size(1581, 705)
        Me.DataGridViewculibR.TabIndex = 85
        '
        'CuadranteRestaurante
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1604, 818)
        Me.Controls.Add(Me.DataGridViewculibR)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel3)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "CuadranteRestaurante"
        Me.Text = "Cuadrante Restaurante"
        CType(Me.PictureBox1CCLIR, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        CType(Me.PictureBoxsalrec, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxactrecR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridViewculibR, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents PrintDocument1 As Printing.PrintDocument
    Friend WithEvents CheckBoxverocup As CheckBox
    Friend WithEvents CheckBoxverdisp As CheckBox
    Friend WithEvents PictureBox1CCLIR As PictureBox
    Friend WithEvents ComboBoxcpañooR As ComboBox
    Friend WithEvents Label1 As Label
    Friend WithEvents ComboBoxcpmesoR As ComboBox
    Friend WithEvents Label3 As Label
    Friend WithEvents Panel4 As Panel
    Friend WithEvents Panel8 As Panel
    Friend WithEvents PictureBoxsalrec As PictureBox
    Friend WithEvents PictureBox4 As PictureBox
    Friend WithEvents PictureBoxactrecR As PictureBox
    Friend WithEvents Label9 As Label
    Friend WithEvents FolderBrowserDialogch As FolderBrowserDialog
    Friend WithEvents Panel2 As Panel
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Panel3 As Panel
    Friend WithEvents DataGridViewculibR As DataGridView
End Class
