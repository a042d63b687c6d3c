<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BloqueoRestaurante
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BloqueoRestaurante))
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.DateTimePickerwdesder = New System.Windows.Forms.DateTimePicker()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.PictureBox1r = New System.Windows.Forms.PictureBox()
        Me.DateTimePickerwhastar = New System.Windows.Forms.DateTimePicker()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.PictureBox5r = New System.Windows.Forms.PictureBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.Panel17 = New System.Windows.Forms.Panel()
        Me.PictureBox4r = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.DataGridViewverbloqueoWr = New System.Windows.Forms.DataGridView()
        CType(Me.PictureBox1r, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5r, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.Panel17.SuspendLayout()
        CType(Me.PictureBox4r, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.DataGridViewverbloqueoWr, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.LightGray
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel2.Location = New System.Drawing.Point(1322, 81)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(10, 515)
        Me.Panel2.TabIndex = 14
        '
        'DateTimePickerwdesder
        '
        Me.DateTimePickerwdesder.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateTimePickerwdesder.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePickerwdesder.Location = New System.Drawing.Point(471, 37)
        Me.DateTimePickerwdesder.Name = "DateTimePickerwdesder"
        Me.DateTimePickerwdesder.Size = New System.Drawing.Size(98, 21)
        Me.DateTimePickerwdesder.TabIndex = 140
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.Location = New System.Drawing.Point(411, 42)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(54, 16)
        Me.Label18.TabIndex = 142
        Me.Label18.Text = "Desde"
        '
        'PictureBox1r
        '
        Me.PictureBox1r.BackgroundImage = My.Resources.Resources.BTNNEGROGuarda
        Me.PictureBox1r.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox1r.Location = New System.Drawing.Point(11, 3)
        Me.PictureBox1r.Name = "PictureBox1r"
        Me.PictureBox1r.Size = New System.Drawing.Size(116, 36)
        Me.PictureBox1r.TabIndex = 140
        Me.PictureBox1r.TabStop = False
        '
        'DateTimePickerwhastar
        '
        Me.DateTimePickerwhastar.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateTimePickerwhastar.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePickerwhastar.Location = New System.Drawing.Point(626, 37)
        Me.DateTimePickerwhastar.Name = "DateTimePickerwhastar"
        Me.DateTimePickerwhastar.Size = New System.Drawing.Size(98, 21)
        Me.DateTimePickerwhastar.TabIndex = 141
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Black
        Me.Label19.Location = New System.Drawing.Point(575, 42)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(49, 16)
        Me.Label19.TabIndex = 143
        Me.Label19.Text = "Hasta"
        '
        'PictureBox5r
        '
        Me.PictureBox5r.BackgroundImage = My.Resources.Resources.blarActualizar
        Me.PictureBox5r.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox5r.Location = New System.Drawing.Point(744, 34)
        Me.PictureBox5r.Name = "PictureBox5r"
        Me.PictureBox5r.Size = New System.Drawing.Size(93, 34)
        Me.PictureBox5r.TabIndex = 139
        Me.PictureBox5r.TabStop = False
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.LightGray
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel3.Location = New System.Drawing.Point(1186, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(135, 45)
        Me.Panel3.TabIndex = 63
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.LightGray
        Me.Panel4.Controls.Add(Me.Panel3)
        Me.Panel4.Controls.Add(Me.Panel10)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel4.Location = New System.Drawing.Point(11, 596)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(1321, 45)
        Me.Panel4.TabIndex = 16
        '
        'Panel10
        '
        Me.Panel10.BackColor = System.Drawing.Color.LightGray
        Me.Panel10.Controls.Add(Me.PictureBox1r)
        Me.Panel10.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel10.Location = New System.Drawing.Point(0, 0)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(135, 45)
        Me.Panel10.TabIndex = 62
        '
        'Panel17
        '
        Me.Panel17.Controls.Add(Me.PictureBox4r)
        Me.Panel17.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel17.Location = New System.Drawing.Point(1252, 0)
        Me.Panel17.Name = "Panel17"
        Me.Panel17.Size = New System.Drawing.Size(69, 81)
        Me.Panel17.TabIndex = 138
        '
        'PictureBox4r
        '
        Me.PictureBox4r.BackgroundImage = My.Resources.Resources.door_windows
        Me.PictureBox4r.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox4r.Location = New System.Drawing.Point(12, 3)
        Me.PictureBox4r.Name = "PictureBox4r"
        Me.PictureBox4r.Size = New System.Drawing.Size(54, 55)
        Me.PictureBox4r.TabIndex = 137
        Me.PictureBox4r.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.BackgroundImage = My.Resources.Resources.logocruzg2
        Me.PictureBox3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox3.Location = New System.Drawing.Point(11, 9)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(57, 59)
        Me.PictureBox3.TabIndex = 74
        Me.PictureBox3.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.LightGray
        Me.Panel1.Controls.Add(Me.DateTimePickerwdesder)
        Me.Panel1.Controls.Add(Me.Label18)
        Me.Panel1.Controls.Add(Me.DateTimePickerwhastar)
        Me.Panel1.Controls.Add(Me.Label19)
        Me.Panel1.Controls.Add(Me.PictureBox5r)
        Me.Panel1.Controls.Add(Me.Panel17)
        Me.Panel1.Controls.Add(Me.PictureBox3)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(11, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1321, 81)
        Me.Panel1.TabIndex = 13
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(74, 9)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(282, 29)
        Me.Label9.TabIndex = 49
        Me.Label9.Text = "Límite restaurante Web"
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.LightGray
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(11, 641)
        Me.Panel5.TabIndex = 15
        '
        'DataGridViewverbloqueoWr
        '
        Me.DataGridViewverbloqueoWr.AllowUserToAddRows = False
        Me.DataGridViewverbloqueoWr.AllowUserToDeleteRows = False
        Me.DataGridViewverbloqueoWr.AllowUserToOrderColumns = True
        Me.DataGridViewverbloqueoWr.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DataGridViewverbloqueoWr.BackgroundColor = System.Drawing.Color.White
        Me.DataGridViewverbloqueoWr.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DataGridViewverbloqueoWr.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewverbloqueoWr.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridViewverbloqueoWr.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewverbloqueoWr.DefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridViewverbloqueoWr.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridViewverbloqueoWr.EnableHeadersVisualStyles = False
        Me.DataGridViewverbloqueoWr.Location = New System.Drawing.Point(11, 81)
        Me.DataGridViewverbloqueoWr.Name = "DataGridViewverbloqueoWr"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewverbloqueoWr.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridViewverbloqueoWr.RowHeadersWidth = 20
        Me.DataGridViewverbloqueoWr.Size = New System.Drawing.Size(1311, 515)
        Me.DataGridViewverbloqueoWr.TabIndex = 18
        '
        'BloqueoRestaurante
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1332, 641)
        Me.Controls.Add(Me.DataGridViewverbloqueoWr)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel5)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "BloqueoRestaurante"
        Me.Text = "Bloqueo Restaurante"
        CType(Me.PictureBox1r, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5r, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.Panel10.ResumeLayout(False)
        Me.Panel17.ResumeLayout(False)
        CType(Me.PictureBox4r, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.DataGridViewverbloqueoWr, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents DateTimePickerwdesder As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1r As System.Windows.Forms.PictureBox
    Friend WithEvents DateTimePickerwhastar As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents PictureBox5r As System.Windows.Forms.PictureBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents Panel17 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox4r As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents DataGridViewverbloqueoWr As System.Windows.Forms.DataGridView
End Class
