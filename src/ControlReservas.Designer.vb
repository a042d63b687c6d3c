<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ControlReservas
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ControlReservas))
        Me.DateTimePickergrrtacrt = New System.Windows.Forms.DateTimePicker()
        Me.ComboBoxrtcontrolacrt = New System.Windows.Forms.ComboBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TextBoxresvrtacc = New System.Windows.Forms.TextBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.FolderBrowserDialogrt = New System.Windows.Forms.FolderBrowserDialog()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TextBoxahnombusacrt = New System.Windows.Forms.TextBox()
        Me.PictureBoxaccrt = New System.Windows.Forms.PictureBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.DataGridViewgrrtac = New System.Windows.Forms.DataGridView()
        Me.ListBoxahnomacrt = New System.Windows.Forms.ListBox()
        Me.Panel4.SuspendLayout()
        CType(Me.PictureBoxaccrt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridViewgrrtac, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DateTimePickergrrtacrt
        '
        Me.DateTimePickergrrtacrt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateTimePickergrrtacrt.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePickergrrtacrt.Location = New System.Drawing.Point(179, 89)
        Me.DateTimePickergrrtacrt.Name = "DateTimePickergrrtacrt"
        Me.DateTimePickergrrtacrt.Size = New System.Drawing.Size(111, 21)
        Me.DateTimePickergrrtacrt.TabIndex = 102
        '
        'ComboBoxrtcontrolacrt
        '
        Me.ComboBoxrtcontrolacrt.Font = New System.Drawing.Font("Noto Sans", 6.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxrtcontrolacrt.FormattingEnabled = True
        Me.ComboBoxrtcontrolacrt.Items.AddRange(New Object() {"=", ">=", ">", "<=", "<", "<>"})
        Me.ComboBoxrtcontrolacrt.Location = New System.Drawing.Point(134, 89)
        Me.ComboBoxrtcontrolacrt.Name = "ComboBoxrtcontrolacrt"
        Me.ComboBoxrtcontrolacrt.Size = New System.Drawing.Size(39, 21)
        Me.ComboBoxrtcontrolacrt.TabIndex = 108
        Me.ComboBoxrtcontrolacrt.Text = "="
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.LightGray
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel2.Font = New System.Drawing.Font("MV Boli", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel2.ForeColor = System.Drawing.Color.Black
        Me.Panel2.Location = New System.Drawing.Point(0, 124)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(10, 433)
        Me.Panel2.TabIndex = 31
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(317, 66)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(77, 18)
        Me.Label4.TabIndex = 79
        Me.Label4.Text = "Nº Reserva"
        '
        'TextBoxresvrtacc
        '
        Me.TextBoxresvrtacc.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.TextBoxresvrtacc.Location = New System.Drawing.Point(320, 85)
        Me.TextBoxresvrtacc.Name = "TextBoxresvrtacc"
        Me.TextBoxresvrtacc.Size = New System.Drawing.Size(74, 25)
        Me.TextBoxresvrtacc.TabIndex = 2
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.LightGray
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel3.Location = New System.Drawing.Point(1137, 124)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(10, 433)
        Me.Panel3.TabIndex = 32
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.LightGray
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 557)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1147, 10)
        Me.Panel1.TabIndex = 30
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(132, 68)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(166, 18)
        Me.Label6.TabIndex = 103
        Me.Label6.Text = "Fecha reserva a mostrar"
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.LightGray
        Me.Panel4.Controls.Add(Me.Label3)
        Me.Panel4.Controls.Add(Me.TextBoxahnombusacrt)
        Me.Panel4.Controls.Add(Me.ComboBoxrtcontrolacrt)
        Me.Panel4.Controls.Add(Me.DateTimePickergrrtacrt)
        Me.Panel4.Controls.Add(Me.Label6)
        Me.Panel4.Controls.Add(Me.PictureBoxaccrt)
        Me.Panel4.Controls.Add(Me.Label9)
        Me.Panel4.Controls.Add(Me.TextBoxresvrtacc)
        Me.Panel4.Controls.Add(Me.Label4)
        Me.Panel4.Controls.Add(Me.PictureBox3)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(1147, 124)
        Me.Panel4.TabIndex = 33
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(415, 64)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(60, 18)
        Me.Label3.TabIndex = 110
        Me.Label3.Text = "Nombre"
        '
        'TextBoxahnombusacrt
        '
        Me.TextBoxahnombusacrt.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.TextBoxahnombusacrt.Location = New System.Drawing.Point(418, 85)
        Me.TextBoxahnombusacrt.Name = "TextBoxahnombusacrt"
        Me.TextBoxahnombusacrt.Size = New System.Drawing.Size(234, 25)
        Me.TextBoxahnombusacrt.TabIndex = 109
        '
        'PictureBoxaccrt
        '
        Me.PictureBoxaccrt.BackgroundImage = My.Resources.Resources.blarActualizar
        Me.PictureBoxaccrt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBoxaccrt.Location = New System.Drawing.Point(722, 72)
        Me.PictureBoxaccrt.Name = "PictureBoxaccrt"
        Me.PictureBoxaccrt.Size = New System.Drawing.Size(100, 38)
        Me.PictureBoxaccrt.TabIndex = 34
        Me.PictureBoxaccrt.TabStop = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Noto Sans", 18.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(128, 12)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(540, 33)
        Me.Label9.TabIndex = 46
        Me.Label9.Text = "Control Modificaciones Reservas Restaurante"
        '
        'PictureBox3
        '
        Me.PictureBox3.BackgroundImage = My.Resources.Resources.logocruzg2
        Me.PictureBox3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox3.Location = New System.Drawing.Point(12, 12)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(97, 98)
        Me.PictureBox3.TabIndex = 56
        Me.PictureBox3.TabStop = False
        '
        'DataGridViewgrrtac
        '
        Me.DataGridViewgrrtac.AllowUserToAddRows = False
        Me.DataGridViewgrrtac.AllowUserToDeleteRows = False
        Me.DataGridViewgrrtac.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DataGridViewgrrtac.BackgroundColor = System.Drawing.Color.White
        Me.DataGridViewgrrtac.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViewgrrtac.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridViewgrrtac.EnableHeadersVisualStyles = False
        Me.DataGridViewgrrtac.GridColor = System.Drawing.Color.White
        Me.DataGridViewgrrtac.Location = New System.Drawing.Point(10, 124)
        Me.DataGridViewgrrtac.Name = "DataGridViewgrrtac"
        Me.DataGridViewgrrtac.Size = New System.Drawing.Size(1127, 433)
        Me.DataGridViewgrrtac.TabIndex = 113
        '
        'ListBoxahnomacrt
        '
        Me.ListBoxahnomacrt.FormattingEnabled = True
        Me.ListBoxahnomacrt.Location = New System.Drawing.Point(418, 116)
        Me.ListBoxahnomacrt.Name = "ListBoxahnomacrt"
        Me.ListBoxahnomacrt.Size = New System.Drawing.Size(234, 95)
        Me.ListBoxahnomacrt.TabIndex = 113
        Me.ListBoxahnomacrt.Visible = False
        '
        'ControlReservas
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1147, 567)
        Me.Controls.Add(Me.ListBoxahnomacrt)
        Me.Controls.Add(Me.DataGridViewgrrtac)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel4)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "ControlReservas"
        Me.Text = "Control Modificaciones Reservas Restaurante"
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        CType(Me.PictureBoxaccrt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridViewgrrtac, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DateTimePickergrrtacrt As DateTimePicker
    Friend WithEvents ComboBoxrtcontrolacrt As ComboBox
    Friend WithEvents Panel2 As Panel
    Friend WithEvents Label4 As Label
    Friend WithEvents TextBoxresvrtacc As TextBox
    Friend WithEvents PictureBox3 As PictureBox
    Friend WithEvents Panel3 As Panel
    Friend WithEvents Panel1 As Panel
    Friend WithEvents FolderBrowserDialogrt As FolderBrowserDialog
    Friend WithEvents Label6 As Label
    Friend WithEvents PictureBoxaccrt As PictureBox
    Friend WithEvents Panel4 As Panel
    Friend WithEvents Label9 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents TextBoxahnombusacrt As TextBox
    Friend WithEvents DataGridViewgrrtac As DataGridView
    Friend WithEvents ListBoxahnomacrt As ListBox
End Class
