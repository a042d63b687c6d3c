<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ReservarSalon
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
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Labelrsres = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ComboBoxrssalon = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.DateTimePickerrs = New System.Windows.Forms.DateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.MaskedTextBoxrsent = New System.Windows.Forms.MaskedTextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.MaskedTextBoxrssal = New System.Windows.Forms.MaskedTextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TextBoxrsprecio = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TextBoxrsresp = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TextBoxrstel = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TextBoxrsobs = New System.Windows.Forms.TextBox()
        Me.PictureBoxrsgua = New System.Windows.Forms.PictureBox()
        Me.PictureBoxrssal = New System.Windows.Forms.PictureBox()
        Me.Panel4.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxrsgua, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxrssal, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.PictureBox3)
        Me.Panel4.Controls.Add(Me.Label9)
        Me.Panel4.Controls.Add(Me.Label10)
        Me.Panel4.Controls.Add(Me.Labelrsres)
        Me.Panel4.BackColor = System.Drawing.Color.LightGray
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(620, 60)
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
        Me.Label9.Size = New System.Drawing.Size(280, 33)
        Me.Label9.TabIndex = 2
        Me.Label9.Text = "Reservar salón"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(380, 20)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(56, 16)
        Me.Label10.TabIndex = 3
        Me.Label10.Text = "Reserva"
        '
        'Labelrsres
        '
        Me.Labelrsres.AutoSize = True
        Me.Labelrsres.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Labelrsres.Location = New System.Drawing.Point(460, 20)
        Me.Labelrsres.Name = "Labelrsres"
        Me.Labelrsres.Size = New System.Drawing.Size(8, 16)
        Me.Labelrsres.TabIndex = 4
        Me.Labelrsres.Text = "0"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(15, 78)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(40, 16)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Salón"
        '
        'ComboBoxrssalon
        '
        Me.ComboBoxrssalon.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxrssalon.FormattingEnabled = True
        Me.ComboBoxrssalon.Location = New System.Drawing.Point(130, 76)
        Me.ComboBoxrssalon.Name = "ComboBoxrssalon"
        Me.ComboBoxrssalon.Size = New System.Drawing.Size(200, 21)
        Me.ComboBoxrssalon.TabIndex = 6
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(350, 78)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(40, 16)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "Fecha"
        '
        'DateTimePickerrs
        '
        Me.DateTimePickerrs.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePickerrs.Location = New System.Drawing.Point(410, 76)
        Me.DateTimePickerrs.Name = "DateTimePickerrs"
        Me.DateTimePickerrs.Size = New System.Drawing.Size(110, 20)
        Me.DateTimePickerrs.TabIndex = 8
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(15, 110)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(96, 16)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "Hora entrada"
        '
        'MaskedTextBoxrsent
        '
        Me.MaskedTextBoxrsent.Location = New System.Drawing.Point(130, 108)
        Me.MaskedTextBoxrsent.Mask = "00:00"
        Me.MaskedTextBoxrsent.Name = "MaskedTextBoxrsent"
        Me.MaskedTextBoxrsent.Size = New System.Drawing.Size(50, 20)
        Me.MaskedTextBoxrsent.TabIndex = 10
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(200, 110)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(88, 16)
        Me.Label4.TabIndex = 11
        Me.Label4.Text = "Hora salida"
        '
        'MaskedTextBoxrssal
        '
        Me.MaskedTextBoxrssal.Location = New System.Drawing.Point(300, 108)
        Me.MaskedTextBoxrssal.Mask = "00:00"
        Me.MaskedTextBoxrssal.Name = "MaskedTextBoxrssal"
        Me.MaskedTextBoxrssal.Size = New System.Drawing.Size(50, 20)
        Me.MaskedTextBoxrssal.TabIndex = 12
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(370, 110)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(48, 16)
        Me.Label5.TabIndex = 13
        Me.Label5.Text = "Precio"
        '
        'TextBoxrsprecio
        '
        Me.TextBoxrsprecio.Location = New System.Drawing.Point(430, 108)
        Me.TextBoxrsprecio.Name = "TextBoxrsprecio"
        Me.TextBoxrsprecio.Size = New System.Drawing.Size(90, 20)
        Me.TextBoxrsprecio.TabIndex = 14
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(15, 142)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(88, 16)
        Me.Label6.TabIndex = 15
        Me.Label6.Text = "Responsable"
        '
        'TextBoxrsresp
        '
        Me.TextBoxrsresp.Location = New System.Drawing.Point(130, 140)
        Me.TextBoxrsresp.Name = "TextBoxrsresp"
        Me.TextBoxrsresp.Size = New System.Drawing.Size(390, 20)
        Me.TextBoxrsresp.TabIndex = 16
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(15, 174)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(64, 16)
        Me.Label7.TabIndex = 17
        Me.Label7.Text = "Teléfono"
        '
        'TextBoxrstel
        '
        Me.TextBoxrstel.Location = New System.Drawing.Point(130, 172)
        Me.TextBoxrstel.Name = "TextBoxrstel"
        Me.TextBoxrstel.Size = New System.Drawing.Size(150, 20)
        Me.TextBoxrstel.TabIndex = 18
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(15, 206)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(88, 16)
        Me.Label8.TabIndex = 19
        Me.Label8.Text = "Observación"
        '
        'TextBoxrsobs
        '
        Me.TextBoxrsobs.Location = New System.Drawing.Point(130, 204)
        Me.TextBoxrsobs.Multiline = True
        Me.TextBoxrsobs.Name = "TextBoxrsobs"
        Me.TextBoxrsobs.Size = New System.Drawing.Size(390, 80)
        Me.TextBoxrsobs.TabIndex = 20
        '
        'PictureBoxrsgua
        '
        Me.PictureBoxrsgua.BackgroundImage = My.Resources.Resources.BTNNEGROGuarda
        Me.PictureBoxrsgua.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBoxrsgua.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBoxrsgua.Location = New System.Drawing.Point(380, 305)
        Me.PictureBoxrsgua.Name = "PictureBoxrsgua"
        Me.PictureBoxrsgua.Size = New System.Drawing.Size(110, 34)
        Me.PictureBoxrsgua.TabIndex = 21
        Me.PictureBoxrsgua.TabStop = False
        '
        'PictureBoxrssal
        '
        Me.PictureBoxrssal.BackgroundImage = My.Resources.Resources.BTNNEGROsalir
        Me.PictureBoxrssal.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBoxrssal.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBoxrssal.Location = New System.Drawing.Point(500, 305)
        Me.PictureBoxrssal.Name = "PictureBoxrssal"
        Me.PictureBoxrssal.Size = New System.Drawing.Size(110, 34)
        Me.PictureBoxrssal.TabIndex = 22
        Me.PictureBoxrssal.TabStop = False
        '
        'ReservarSalon
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(620, 360)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ComboBoxrssalon)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.DateTimePickerrs)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.MaskedTextBoxrsent)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.MaskedTextBoxrssal)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.TextBoxrsprecio)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.TextBoxrsresp)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.TextBoxrstel)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.TextBoxrsobs)
        Me.Controls.Add(Me.PictureBoxrsgua)
        Me.Controls.Add(Me.PictureBoxrssal)
        Me.Controls.Add(Me.Panel4)
        Me.Name = "ReservarSalon"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Reservar salón"
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxrsgua, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxrssal, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Panel4 As Panel
    Friend WithEvents PictureBox3 As PictureBox
    Friend WithEvents Label9 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents Labelrsres As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents ComboBoxrssalon As ComboBox
    Friend WithEvents Label2 As Label
    Friend WithEvents DateTimePickerrs As DateTimePicker
    Friend WithEvents Label3 As Label
    Friend WithEvents MaskedTextBoxrsent As MaskedTextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents MaskedTextBoxrssal As MaskedTextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents TextBoxrsprecio As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents TextBoxrsresp As TextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents TextBoxrstel As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents TextBoxrsobs As TextBox
    Friend WithEvents PictureBoxrsgua As PictureBox
    Friend WithEvents PictureBoxrssal As PictureBox
End Class
