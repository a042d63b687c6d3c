<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CuadrantePorTipo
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CuadrantePorTipo))
        Me.DataGridViewculib = New System.Windows.Forms.DataGridView()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ComboBoxcpañoo = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ComboBoxcpmeso = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.FolderBrowserDialogch = New System.Windows.Forms.FolderBrowserDialog()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.PictureBoxsalrec = New System.Windows.Forms.PictureBox()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.PictureBox1CCLI = New System.Windows.Forms.PictureBox()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PictureBoxactrec = New System.Windows.Forms.PictureBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.CheckBoxverocup = New System.Windows.Forms.CheckBox()
        Me.CheckBoxverdisp = New System.Windows.Forms.CheckBox()
        CType(Me.DataGridViewculib, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel8.SuspendLayout()
        CType(Me.PictureBoxsalrec, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        CType(Me.PictureBox1CCLI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxactrec, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DataGridViewculib
        '
        Me.DataGridViewculib.AllowUserToAddRows = False
        Me.DataGridViewculib.AllowUserToDeleteRows = False
        Me.DataGridViewculib.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DataGridViewculib.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DataGridViewculib.BackgroundColor = System.Drawing.Color.White
        Me.DataGridViewculib.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViewculib.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridViewculib.GridColor = System.Drawing.Color.White
        Me.DataGridViewculib.Location = New System.Drawing.Point(13, 103)
        Me.DataGridViewculib.Name = "DataGridViewculib"
        Me.DataGridViewculib.ReadOnly = True
        Me.DataGridViewculib.RowHeadersWidth = 35
        Me.DataGridViewculib.RowTemplate.DividerHeight = 1
        Me.DataGridViewculib.Size = New System.Drawing.Size(1630, 778)
        Me.DataGridViewculib.TabIndex = 79
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.LightGray
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel2.Font = New System.Drawing.Font("MV Boli", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel2.ForeColor = System.Drawing.Color.Black
        Me.Panel2.Location = New System.Drawing.Point(0, 103)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(13, 778)
        Me.Panel2.TabIndex = 76
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.LightGray
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 881)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1643, 10)
        Me.Panel1.TabIndex = 75
        '
        'ComboBoxcpañoo
        '
        Me.ComboBoxcpañoo.FormattingEnabled = True
        Me.ComboBoxcpañoo.Location = New System.Drawing.Point(216, 68)
        Me.ComboBoxcpañoo.Name = "ComboBoxcpañoo"
        Me.ComboBoxcpañoo.Size = New System.Drawing.Size(66, 21)
        Me.ComboBoxcpañoo.TabIndex = 289
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(179, 68)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(34, 16)
        Me.Label1.TabIndex = 288
        Me.Label1.Text = "Año"
        '
        'ComboBoxcpmeso
        '
        Me.ComboBoxcpmeso.FormattingEnabled = True
        Me.ComboBoxcpmeso.Items.AddRange(New Object() {"ENERO", "FEBRERO", "MARZO", "ABRIL", "MAYO", "JUNIO", "JULIO", "AGOSTO", "SEPTIEMBRE", "OCTUBRE", "NOVIEMBRE", "DICIEMBRE"})
        Me.ComboBoxcpmeso.Location = New System.Drawing.Point(63, 68)
        Me.ComboBoxcpmeso.Name = "ComboBoxcpmeso"
        Me.ComboBoxcpmeso.Size = New System.Drawing.Size(110, 21)
        Me.ComboBoxcpmeso.TabIndex = 287
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(23, 68)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(36, 16)
        Me.Label3.TabIndex = 286
        Me.Label3.Text = "Mes"
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.LightGray
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel3.Location = New System.Drawing.Point(1643, 103)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(10, 788)
        Me.Panel3.TabIndex = 77
        '
        'Panel8
        '
        Me.Panel8.Controls.Add(Me.PictureBoxsalrec)
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel8.Location = New System.Drawing.Point(1554, 0)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(99, 103)
        Me.Panel8.TabIndex = 285
        '
        'PictureBoxsalrec
        '
        Me.PictureBoxsalrec.BackgroundImage = My.Resources.Resources.door_windows
        Me.PictureBoxsalrec.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBoxsalrec.Location = New System.Drawing.Point(39, 9)
        Me.PictureBoxsalrec.Name = "PictureBoxsalrec"
        Me.PictureBoxsalrec.Size = New System.Drawing.Size(54, 55)
        Me.PictureBoxsalrec.TabIndex = 284
        Me.PictureBoxsalrec.TabStop = False
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.LightGray
        Me.Panel4.Controls.Add(Me.CheckBoxverocup)
        Me.Panel4.Controls.Add(Me.CheckBoxverdisp)
        Me.Panel4.Controls.Add(Me.PictureBox1CCLI)
        Me.Panel4.Controls.Add(Me.ComboBoxcpañoo)
        Me.Panel4.Controls.Add(Me.Label1)
        Me.Panel4.Controls.Add(Me.ComboBoxcpmeso)
        Me.Panel4.Controls.Add(Me.Label3)
        Me.Panel4.Controls.Add(Me.Panel8)
        Me.Panel4.Controls.Add(Me.PictureBox4)
        Me.Panel4.Controls.Add(Me.PictureBoxactrec)
        Me.Panel4.Controls.Add(Me.Label9)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(1653, 103)
        Me.Panel4.TabIndex = 78
        '
        'PictureBox1CCLI
        '
        Me.PictureBox1CCLI.BackgroundImage = My.Resources.Resources.excelgris2
        Me.PictureBox1CCLI.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox1CCLI.Location = New System.Drawing.Point(446, 53)
        Me.PictureBox1CCLI.Name = "PictureBox1CCLI"
        Me.PictureBox1CCLI.Size = New System.Drawing.Size(45, 40)
        Me.PictureBox1CCLI.TabIndex = 291
        Me.PictureBox1CCLI.TabStop = False
        '
        'PictureBox4
        '
        Me.PictureBox4.BackgroundImage = My.Resources.Resources.logocruzg2
        Me.PictureBox4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox4.Location = New System.Drawing.Point(14, 9)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(37, 42)
        Me.PictureBox4.TabIndex = 67
        Me.PictureBox4.TabStop = False
        '
        'PictureBoxactrec
        '
        Me.PictureBoxactrec.BackgroundImage = My.Resources.Resources.blarActualizar
        Me.PictureBoxactrec.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBoxactrec.Location = New System.Drawing.Point(314, 61)
        Me.PictureBoxactrec.Name = "PictureBoxactrec"
        Me.PictureBoxactrec.Size = New System.Drawing.Size(109, 32)
        Me.PictureBoxactrec.TabIndex = 34
        Me.PictureBoxactrec.TabStop = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(57, 9)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(390, 29)
        Me.Label9.TabIndex = 46
        Me.Label9.Text = "Cuadrante ocupación por meses"
        '
        'CheckBoxverocup
        '
        Me.CheckBoxverocup.AutoSize = True
        Me.CheckBoxverocup.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxverocup.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxverocup.Location = New System.Drawing.Point(531, 73)
        Me.CheckBoxverocup.Name = "CheckBoxverocup"
        Me.CheckBoxverocup.Size = New System.Drawing.Size(148, 20)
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
        Me.CheckBoxverdisp.Size = New System.Drawing.Size(160, 20)
        Me.CheckBoxverdisp.TabIndex = 296
        Me.CheckBoxverdisp.Text = "Ver las disponibles"
        Me.CheckBoxverdisp.UseVisualStyleBackColor = True
        '
        'CuadrantePorTipo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1653, 891)
        Me.Controls.Add(Me.DataGridViewculib)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel4)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "CuadrantePorTipo"
        Me.Text = "Cuadrante Por Tipo"
        CType(Me.DataGridViewculib, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel8.ResumeLayout(False)
        CType(Me.PictureBoxsalrec, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        CType(Me.PictureBox1CCLI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxactrec, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DataGridViewculib As DataGridView
    Friend WithEvents Panel2 As Panel
    Friend WithEvents Panel1 As Panel
    Friend WithEvents ComboBoxcpañoo As ComboBox
    Friend WithEvents Label1 As Label
    Friend WithEvents ComboBoxcpmeso As ComboBox
    Friend WithEvents Label3 As Label
    Friend WithEvents Panel3 As Panel
    Friend WithEvents FolderBrowserDialogch As FolderBrowserDialog
    Friend WithEvents Panel8 As Panel
    Friend WithEvents PictureBoxsalrec As PictureBox
    Friend WithEvents Panel4 As Panel
    Friend WithEvents PictureBox4 As PictureBox
    Friend WithEvents PictureBoxactrec As PictureBox
    Friend WithEvents Label9 As Label
    Friend WithEvents PrintDocument1 As Printing.PrintDocument
    Friend WithEvents PictureBox1CCLI As PictureBox
    Friend WithEvents CheckBoxverocup As CheckBox
    Friend WithEvents CheckBoxverdisp As CheckBox
End Class
