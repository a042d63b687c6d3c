<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class datosfactura2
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
        Me.DataGridViewdf = New System.Windows.Forms.DataGridView()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextBoxdfnif = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TextBoxdfnom = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TextBoxdfdir = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TextBoxdfdir2 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TextBoxdfprov = New System.Windows.Forms.TextBox()
        Me.PictureBoxdfacep = New System.Windows.Forms.PictureBox()
        Me.PictureBoxdfsal = New System.Windows.Forms.PictureBox()
        Me.Panel4.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridViewdf, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBoxdfacep, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxdfsal, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.LightGray
        Me.Panel4.Controls.Add(Me.PictureBox3)
        Me.Panel4.Controls.Add(Me.Label9)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(800, 60)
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
        Me.Label9.Size = New System.Drawing.Size(260, 33)
        Me.Label9.TabIndex = 1
        Me.Label9.Text = "Datos de la factura"
        '
        'DataGridViewdf
        '
        Me.DataGridViewdf.AllowUserToAddRows = False
        Me.DataGridViewdf.AllowUserToDeleteRows = False
        Me.DataGridViewdf.BackgroundColor = System.Drawing.Color.White
        Me.DataGridViewdf.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViewdf.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridViewdf.Location = New System.Drawing.Point(0, 60)
        Me.DataGridViewdf.MultiSelect = False
        Me.DataGridViewdf.Name = "DataGridViewdf"
        Me.DataGridViewdf.ReadOnly = True
        Me.DataGridViewdf.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridViewdf.Size = New System.Drawing.Size(800, 190)
        Me.DataGridViewdf.TabIndex = 1
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.LightGray
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.TextBoxdfnif)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.TextBoxdfnom)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.TextBoxdfdir)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.TextBoxdfdir2)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.TextBoxdfprov)
        Me.Panel1.Controls.Add(Me.PictureBoxdfacep)
        Me.Panel1.Controls.Add(Me.PictureBoxdfsal)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 250)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(800, 160)
        Me.Panel1.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(30, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "NIF"
        '
        'TextBoxdfnif
        '
        Me.TextBoxdfnif.Location = New System.Drawing.Point(110, 9)
        Me.TextBoxdfnif.Name = "TextBoxdfnif"
        Me.TextBoxdfnif.Size = New System.Drawing.Size(150, 20)
        Me.TextBoxdfnif.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 38)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(44, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Nombre"
        '
        'TextBoxdfnom
        '
        Me.TextBoxdfnom.Location = New System.Drawing.Point(110, 35)
        Me.TextBoxdfnom.Name = "TextBoxdfnom"
        Me.TextBoxdfnom.Size = New System.Drawing.Size(400, 20)
        Me.TextBoxdfnom.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 64)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(52, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Dirección"
        '
        'TextBoxdfdir
        '
        Me.TextBoxdfdir.Location = New System.Drawing.Point(110, 61)
        Me.TextBoxdfdir.Name = "TextBoxdfdir"
        Me.TextBoxdfdir.Size = New System.Drawing.Size(400, 20)
        Me.TextBoxdfdir.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 90)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(90, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "C.P. y municipio"
        '
        'TextBoxdfdir2
        '
        Me.TextBoxdfdir2.Location = New System.Drawing.Point(110, 87)
        Me.TextBoxdfdir2.Name = "TextBoxdfdir2"
        Me.TextBoxdfdir2.Size = New System.Drawing.Size(400, 20)
        Me.TextBoxdfdir2.TabIndex = 7
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 116)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(51, 13)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Provincia"
        '
        'TextBoxdfprov
        '
        Me.TextBoxdfprov.Location = New System.Drawing.Point(110, 113)
        Me.TextBoxdfprov.Name = "TextBoxdfprov"
        Me.TextBoxdfprov.Size = New System.Drawing.Size(250, 20)
        Me.TextBoxdfprov.TabIndex = 9
        '
        'PictureBoxdfacep
        '
        Me.PictureBoxdfacep.BackgroundImage = My.Resources.Resources.BTNNEGROconfirmar
        Me.PictureBoxdfacep.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBoxdfacep.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBoxdfacep.Location = New System.Drawing.Point(560, 99)
        Me.PictureBoxdfacep.Name = "PictureBoxdfacep"
        Me.PictureBoxdfacep.Size = New System.Drawing.Size(110, 34)
        Me.PictureBoxdfacep.TabIndex = 10
        Me.PictureBoxdfacep.TabStop = False
        '
        'PictureBoxdfsal
        '
        Me.PictureBoxdfsal.BackgroundImage = My.Resources.Resources.BTNNEGROsalir
        Me.PictureBoxdfsal.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBoxdfsal.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBoxdfsal.Location = New System.Drawing.Point(680, 99)
        Me.PictureBoxdfsal.Name = "PictureBoxdfsal"
        Me.PictureBoxdfsal.Size = New System.Drawing.Size(110, 34)
        Me.PictureBoxdfsal.TabIndex = 11
        Me.PictureBoxdfsal.TabStop = False
        '
        'datosfactura2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 410)
        Me.Controls.Add(Me.DataGridViewdf)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel4)
        Me.Name = "datosfactura2"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Datos de facturación"
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridViewdf, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBoxdfacep, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxdfsal, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Panel4 As Panel
    Friend WithEvents PictureBox3 As PictureBox
    Friend WithEvents Label9 As Label
    Friend WithEvents DataGridViewdf As DataGridView
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Label1 As Label
    Friend WithEvents TextBoxdfnif As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents TextBoxdfnom As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents TextBoxdfdir As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents TextBoxdfdir2 As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents TextBoxdfprov As TextBox
    Friend WithEvents PictureBoxdfacep As PictureBox
    Friend WithEvents PictureBoxdfsal As PictureBox
End Class
