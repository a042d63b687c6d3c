<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ModFactura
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextBoxmfnum = New System.Windows.Forms.TextBox()
        Me.PictureBoxmfbus = New System.Windows.Forms.PictureBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Labelmftotal = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TextBoxmfefe = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TextBoxmftar = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TextBoxmftra = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TextBoxmfbiz = New System.Windows.Forms.TextBox()
        Me.PictureBoxmfgua = New System.Windows.Forms.PictureBox()
        Me.PictureBoxmfsal = New System.Windows.Forms.PictureBox()
        Me.Panel4.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxmfbus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxmfgua, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxmfsal, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.PictureBox3)
        Me.Panel4.Controls.Add(Me.Label9)
        Me.Panel4.BackColor = System.Drawing.Color.LightGray
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(440, 60)
        Me.Panel4.TabIndex = 0
        '
        'PictureBox3
        '
        Me.PictureBox3.BackgroundImage = My.Resources.Resources.logocruzg2
        Me.PictureBox3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox3.Location = New System.Drawing.Point(12, 7)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(41, 46)
        Me.PictureBox3.TabIndex = 1
        Me.PictureBox3.TabStop = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Noto Sans", 18.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(70, 12)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(260, 33)
        Me.Label9.TabIndex = 2
        Me.Label9.Text = "Forma de pago"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(15, 78)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(80, 16)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Factura nº"
        '
        'TextBoxmfnum
        '
        Me.TextBoxmfnum.Location = New System.Drawing.Point(150, 76)
        Me.TextBoxmfnum.Name = "TextBoxmfnum"
        Me.TextBoxmfnum.Size = New System.Drawing.Size(120, 20)
        Me.TextBoxmfnum.TabIndex = 4
        '
        'PictureBoxmfbus
        '
        Me.PictureBoxmfbus.BackgroundImage = My.Resources.Resources.BTNNEGROBuscar
        Me.PictureBoxmfbus.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBoxmfbus.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBoxmfbus.Location = New System.Drawing.Point(285, 68)
        Me.PictureBoxmfbus.Name = "PictureBoxmfbus"
        Me.PictureBoxmfbus.Size = New System.Drawing.Size(110, 34)
        Me.PictureBoxmfbus.TabIndex = 5
        Me.PictureBoxmfbus.TabStop = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(15, 110)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(104, 16)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Total factura"
        '
        'Labelmftotal
        '
        Me.Labelmftotal.AutoSize = True
        Me.Labelmftotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Labelmftotal.Location = New System.Drawing.Point(150, 110)
        Me.Labelmftotal.Name = "Labelmftotal"
        Me.Labelmftotal.Size = New System.Drawing.Size(8, 16)
        Me.Labelmftotal.TabIndex = 7
        Me.Labelmftotal.Text = "0"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(15, 145)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(64, 16)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Efectivo"
        '
        'TextBoxmfefe
        '
        Me.TextBoxmfefe.Location = New System.Drawing.Point(150, 143)
        Me.TextBoxmfefe.Name = "TextBoxmfefe"
        Me.TextBoxmfefe.Size = New System.Drawing.Size(120, 20)
        Me.TextBoxmfefe.TabIndex = 9
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(15, 175)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(56, 16)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "Tarjeta"
        '
        'TextBoxmftar
        '
        Me.TextBoxmftar.Location = New System.Drawing.Point(150, 173)
        Me.TextBoxmftar.Name = "TextBoxmftar"
        Me.TextBoxmftar.Size = New System.Drawing.Size(120, 20)
        Me.TextBoxmftar.TabIndex = 11
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(15, 205)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(104, 16)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "Transferencia"
        '
        'TextBoxmftra
        '
        Me.TextBoxmftra.Location = New System.Drawing.Point(150, 203)
        Me.TextBoxmftra.Name = "TextBoxmftra"
        Me.TextBoxmftra.Size = New System.Drawing.Size(120, 20)
        Me.TextBoxmftra.TabIndex = 13
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(15, 235)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(40, 16)
        Me.Label6.TabIndex = 14
        Me.Label6.Text = "Bizum"
        '
        'TextBoxmfbiz
        '
        Me.TextBoxmfbiz.Location = New System.Drawing.Point(150, 233)
        Me.TextBoxmfbiz.Name = "TextBoxmfbiz"
        Me.TextBoxmfbiz.Size = New System.Drawing.Size(120, 20)
        Me.TextBoxmfbiz.TabIndex = 15
        '
        'PictureBoxmfgua
        '
        Me.PictureBoxmfgua.BackgroundImage = My.Resources.Resources.BTNNEGROGuarda
        Me.PictureBoxmfgua.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBoxmfgua.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBoxmfgua.Location = New System.Drawing.Point(190, 280)
        Me.PictureBoxmfgua.Name = "PictureBoxmfgua"
        Me.PictureBoxmfgua.Size = New System.Drawing.Size(110, 34)
        Me.PictureBoxmfgua.TabIndex = 16
        Me.PictureBoxmfgua.TabStop = False
        '
        'PictureBoxmfsal
        '
        Me.PictureBoxmfsal.BackgroundImage = My.Resources.Resources.BTNNEGROsalir
        Me.PictureBoxmfsal.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBoxmfsal.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBoxmfsal.Location = New System.Drawing.Point(310, 280)
        Me.PictureBoxmfsal.Name = "PictureBoxmfsal"
        Me.PictureBoxmfsal.Size = New System.Drawing.Size(110, 34)
        Me.PictureBoxmfsal.TabIndex = 17
        Me.PictureBoxmfsal.TabStop = False
        '
        'ModFactura
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(440, 330)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TextBoxmfnum)
        Me.Controls.Add(Me.PictureBoxmfbus)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Labelmftotal)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TextBoxmfefe)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TextBoxmftar)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.TextBoxmftra)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.TextBoxmfbiz)
        Me.Controls.Add(Me.PictureBoxmfgua)
        Me.Controls.Add(Me.PictureBoxmfsal)
        Me.Controls.Add(Me.Panel4)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ModFactura"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cambiar forma de pago"
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxmfbus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxmfgua, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxmfsal, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Panel4 As Panel
    Friend WithEvents PictureBox3 As PictureBox
    Friend WithEvents Label9 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents TextBoxmfnum As TextBox
    Friend WithEvents PictureBoxmfbus As PictureBox
    Friend WithEvents Label2 As Label
    Friend WithEvents Labelmftotal As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents TextBoxmfefe As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents TextBoxmftar As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents TextBoxmftra As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents TextBoxmfbiz As TextBox
    Friend WithEvents PictureBoxmfgua As PictureBox
    Friend WithEvents PictureBoxmfsal As PictureBox
End Class
