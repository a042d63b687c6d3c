<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CuadranteOcupacion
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CuadranteOcupacion))
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PictureBoxactrec = New System.Windows.Forms.PictureBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.ComboBoxcpañoo = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ComboBoxcpmeso = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.PictureBoxsalrec = New System.Windows.Forms.PictureBox()
        Me.FolderBrowserDialogch = New System.Windows.Forms.FolderBrowserDialog()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.DataGridViewculib = New System.Windows.Forms.DataGridView()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.DataGridcuaocup = New System.Windows.Forms.DataGridView()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxactrec, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        Me.Panel8.SuspendLayout()
        CType(Me.PictureBoxsalrec, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridViewculib, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel5.SuspendLayout()
        CType(Me.DataGridcuaocup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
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
        Me.Label9.Font = New System.Drawing.Font("Noto Sans", 18.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(57, 9)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(391, 33)
        Me.Label9.TabIndex = 46
        Me.Label9.Text = "Cuadrante ocupación por meses"
        '
        'PrintDocument1
        '
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.LightGray
        Me.Panel4.Controls.Add(Me.ComboBoxcpañoo)
        Me.Panel4.Controls.Add(Me.Label1)
        Me.Panel4.Controls.Add(Me.ComboBoxcpmeso)
        Me.Panel4.Controls.Add(Me.Label3)
        Me.Panel4.Controls.Add(Me.Panel8)
        Me.Panel4.Controls.Add(Me.PictureBox4)
        Me.Panel4.Controls.Add(Me.PictureBoxactrec)
        Me.Panel4.Controls.Add(Me.Label9)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel4.Location = New System.Drawing.Point(13, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(1615, 103)
        Me.Panel4.TabIndex = 67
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
        Me.Label1.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(179, 68)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(33, 18)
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
        Me.Label3.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(23, 68)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(34, 18)
        Me.Label3.TabIndex = 286
        Me.Label3.Text = "Mes"
        '
        'Panel8
        '
        Me.Panel8.Controls.Add(Me.PictureBoxsalrec)
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel8.Location = New System.Drawing.Point(1516, 0)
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
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.LightGray
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel3.Location = New System.Drawing.Point(1628, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(10, 947)
        Me.Panel3.TabIndex = 66
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.LightGray
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel2.Font = New System.Drawing.Font("MV Boli", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel2.ForeColor = System.Drawing.Color.Black
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(13, 947)
        Me.Panel2.TabIndex = 65
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.LightGray
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 947)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1638, 10)
        Me.Panel1.TabIndex = 64
        '
        'DataGridViewculib
        '
        Me.DataGridViewculib.AllowUserToAddRows = False
        Me.DataGridViewculib.AllowUserToDeleteRows = False
        Me.DataGridViewculib.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DataGridViewculib.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DataGridViewculib.BackgroundColor = System.Drawing.Color.White
        Me.DataGridViewculib.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViewculib.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.DataGridViewculib.GridColor = System.Drawing.Color.White
        Me.DataGridViewculib.Location = New System.Drawing.Point(13, 730)
        Me.DataGridViewculib.Name = "DataGridViewculib"
        Me.DataGridViewculib.ReadOnly = True
        Me.DataGridViewculib.RowHeadersWidth = 35
        Me.DataGridViewculib.RowTemplate.DividerHeight = 1
        Me.DataGridViewculib.Size = New System.Drawing.Size(1615, 217)
        Me.DataGridViewculib.TabIndex = 72
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.LightGray
        Me.Panel5.Controls.Add(Me.Label2)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel5.Location = New System.Drawing.Point(13, 709)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(1615, 21)
        Me.Panel5.TabIndex = 73
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Noto Sans", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(416, 3)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(107, 15)
        Me.Label2.TabIndex = 289
        Me.Label2.Text = "DC = Días Completos"
        '
        'DataGridcuaocup
        '
        Me.DataGridcuaocup.AllowUserToAddRows = False
        Me.DataGridcuaocup.AllowUserToDeleteRows = False
        Me.DataGridcuaocup.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DataGridcuaocup.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DataGridcuaocup.BackgroundColor = System.Drawing.Color.White
        Me.DataGridcuaocup.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridcuaocup.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridcuaocup.EnableHeadersVisualStyles = False
        Me.DataGridcuaocup.GridColor = System.Drawing.Color.White
        Me.DataGridcuaocup.Location = New System.Drawing.Point(13, 103)
        Me.DataGridcuaocup.Name = "DataGridcuaocup"
        Me.DataGridcuaocup.ReadOnly = True
        Me.DataGridcuaocup.RowHeadersWidth = 35
        Me.DataGridcuaocup.RowTemplate.DividerHeight = 1
        Me.DataGridcuaocup.Size = New System.Drawing.Size(1615, 606)
        Me.DataGridcuaocup.TabIndex = 74
        '
        'CuadranteOcupacion
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1638, 957)
        Me.Controls.Add(Me.DataGridcuaocup)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.DataGridViewculib)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "CuadranteOcupacion"
        Me.Text = "Cuadrante Ocupación"
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxactrec, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        CType(Me.PictureBoxsalrec, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridViewculib, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        CType(Me.DataGridcuaocup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PictureBox4 As PictureBox
    Friend WithEvents PictureBoxactrec As PictureBox
    Friend WithEvents Label9 As Label
    Friend WithEvents PrintDocument1 As Printing.PrintDocument
    Friend WithEvents Panel4 As Panel
    Friend WithEvents Panel8 As Panel
    Friend WithEvents PictureBoxsalrec As PictureBox
    Friend WithEvents FolderBrowserDialogch As FolderBrowserDialog
    Friend WithEvents Panel3 As Panel
    Friend WithEvents Panel2 As Panel
    Friend WithEvents Panel1 As Panel
    Friend WithEvents ComboBoxcpañoo As ComboBox
    Friend WithEvents Label1 As Label
    Friend WithEvents ComboBoxcpmeso As ComboBox
    Friend WithEvents Label3 As Label
    Friend WithEvents DataGridViewculib As DataGridView
    Friend WithEvents Panel5 As Panel
    Friend WithEvents DataGridcuaocup As DataGridView
    Friend WithEvents Label2 As Label
End Class
