<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DatosFacturaCD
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Labelcdfac = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextBoxcdbus = New System.Windows.Forms.TextBox()
        Me.PictureBoxcdbus = New System.Windows.Forms.PictureBox()
        Me.DataGridViewcdcli = New System.Windows.Forms.DataGridView()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.PictureBoxcdcam = New System.Windows.Forms.PictureBox()
        Me.PictureBoxcdsal = New System.Windows.Forms.PictureBox()
        Me.Panel4.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxcdbus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridViewcdcli, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBoxcdcam, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxcdsal, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.LightGray
        Me.Panel4.Controls.Add(Me.PictureBox3)
        Me.Panel4.Controls.Add(Me.Label9)
        Me.Panel4.Controls.Add(Me.Labelcdfac)
        Me.Panel4.Controls.Add(Me.Label1)
        Me.Panel4.Controls.Add(Me.TextBoxcdbus)
        Me.Panel4.Controls.Add(Me.PictureBoxcdbus)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(800, 100)
        Me.Panel4.TabIndex = 0
        '
        'PictureBox3
        '
        Me.PictureBox3.BackgroundImage = My.Resources.Resources.logocruzg2
        Me.PictureBox3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox3.Location = New System.Drawing.Point(12, 7)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(41, 46)
        Me.PictureBox3.TabIndex = 0
        Me.PictureBox3.TabStop = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Noto Sans", 18.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(70, 12)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(400, 33)
        Me.Label9.TabIndex = 1
        Me.Label9.Text = "Cambiar datos de facturación"
        '
        'Labelcdfac
        '
        Me.Labelcdfac.AutoSize = True
        Me.Labelcdfac.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Labelcdfac.Location = New System.Drawing.Point(560, 20)
        Me.Labelcdfac.Name = "Labelcdfac"
        Me.Labelcdfac.Size = New System.Drawing.Size(90, 20)
        Me.Labelcdfac.TabIndex = 2
        Me.Labelcdfac.Text = "Factura nº"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 70)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(150, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Buscar cliente (NIF o nombre)"
        '
        'TextBoxcdbus
        '
        Me.TextBoxcdbus.Location = New System.Drawing.Point(170, 67)
        Me.TextBoxcdbus.Name = "TextBoxcdbus"
        Me.TextBoxcdbus.Size = New System.Drawing.Size(250, 20)
        Me.TextBoxcdbus.TabIndex = 4
        '
        'PictureBoxcdbus
        '
        Me.PictureBoxcdbus.BackgroundImage = My.Resources.Resources.BTNNEGROBuscar
        Me.PictureBoxcdbus.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBoxcdbus.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBoxcdbus.Location = New System.Drawing.Point(430, 60)
        Me.PictureBoxcdbus.Name = "PictureBoxcdbus"
        Me.PictureBoxcdbus.Size = New System.Drawing.Size(110, 34)
        Me.PictureBoxcdbus.TabIndex = 5
        Me.PictureBoxcdbus.TabStop = False
        '
        'DataGridViewcdcli
        '
        Me.DataGridViewcdcli.AllowUserToAddRows = False
        Me.DataGridViewcdcli.AllowUserToDeleteRows = False
        Me.DataGridViewcdcli.BackgroundColor = System.Drawing.Color.White
        Me.DataGridViewcdcli.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViewcdcli.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridViewcdcli.Location = New System.Drawing.Point(0, 100)
        Me.DataGridViewcdcli.MultiSelect = False
        Me.DataGridViewcdcli.Name = "DataGridViewcdcli"
        Me.DataGridViewcdcli.ReadOnly = True
        Me.DataGridViewcdcli.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridViewcdcli.Size = New System.Drawing.Size(800, 250)
        Me.DataGridViewcdcli.TabIndex = 1
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.LightGray
        Me.Panel1.Controls.Add(Me.PictureBoxcdcam)
        Me.Panel1.Controls.Add(Me.PictureBoxcdsal)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 350)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(800, 50)
        Me.Panel1.TabIndex = 2
        '
        'PictureBoxcdcam
        '
        Me.PictureBoxcdcam.BackgroundImage = My.Resources.Resources.BTNNEGROCD
        Me.PictureBoxcdcam.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBoxcdcam.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBoxcdcam.Location = New System.Drawing.Point(560, 8)
        Me.PictureBoxcdcam.Name = "PictureBoxcdcam"
        Me.PictureBoxcdcam.Size = New System.Drawing.Size(110, 34)
        Me.PictureBoxcdcam.TabIndex = 0
        Me.PictureBoxcdcam.TabStop = False
        '
        'PictureBoxcdsal
        '
        Me.PictureBoxcdsal.BackgroundImage = My.Resources.Resources.BTNNEGROsalir
        Me.PictureBoxcdsal.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBoxcdsal.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBoxcdsal.Location = New System.Drawing.Point(680, 8)
        Me.PictureBoxcdsal.Name = "PictureBoxcdsal"
        Me.PictureBoxcdsal.Size = New System.Drawing.Size(110, 34)
        Me.PictureBoxcdsal.TabIndex = 1
        Me.PictureBoxcdsal.TabStop = False
        '
        'DatosFacturaCD
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 400)
        Me.Controls.Add(Me.DataGridViewcdcli)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel4)
        Me.Name = "DatosFacturaCD"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cambiar datos de facturación"
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxcdbus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridViewcdcli, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        CType(Me.PictureBoxcdcam, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxcdsal, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Panel4 As Panel
    Friend WithEvents PictureBox3 As PictureBox
    Friend WithEvents Label9 As Label
    Friend WithEvents Labelcdfac As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents TextBoxcdbus As TextBox
    Friend WithEvents PictureBoxcdbus As PictureBox
    Friend WithEvents DataGridViewcdcli As DataGridView
    Friend WithEvents Panel1 As Panel
    Friend WithEvents PictureBoxcdcam As PictureBox
    Friend WithEvents PictureBoxcdsal As PictureBox
End Class
