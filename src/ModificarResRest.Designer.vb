<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ModificarResRest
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
        Me.Labelmrrnum = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.DateTimePickermrr = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.MaskedTextBoxmrrhora = New System.Windows.Forms.MaskedTextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TextBoxmrrpax = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ComboBoxmrrserv = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ComboBoxmrrcom = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TextBoxmrrnom = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TextBoxmrrtel = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TextBoxmrremail = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TextBoxmrrobs = New System.Windows.Forms.TextBox()
        Me.PictureBoxmrrgua = New System.Windows.Forms.PictureBox()
        Me.PictureBoxmrrtz = New System.Windows.Forms.PictureBox()
        Me.PictureBoxmrrsal = New System.Windows.Forms.PictureBox()
        Me.Panel4.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxmrrgua, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxmrrtz, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxmrrsal, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.PictureBox3)
        Me.Panel4.Controls.Add(Me.Label9)
        Me.Panel4.Controls.Add(Me.Labelmrrnum)
        Me.Panel4.BackColor = System.Drawing.Color.LightGray
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(700, 60)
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
        Me.Label9.Size = New System.Drawing.Size(580, 33)
        Me.Label9.TabIndex = 2
        Me.Label9.Text = "Modificar reserva restaurante"
        '
        'Labelmrrnum
        '
        Me.Labelmrrnum.AutoSize = True
        Me.Labelmrrnum.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Labelmrrnum.Location = New System.Drawing.Point(600, 20)
        Me.Labelmrrnum.Name = "Labelmrrnum"
        Me.Labelmrrnum.Size = New System.Drawing.Size(8, 16)
        Me.Labelmrrnum.TabIndex = 3
        Me.Labelmrrnum.Text = "0"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(15, 78)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(40, 16)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Fecha"
        '
        'DateTimePickermrr
        '
        Me.DateTimePickermrr.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePickermrr.Location = New System.Drawing.Point(120, 76)
        Me.DateTimePickermrr.Name = "DateTimePickermrr"
        Me.DateTimePickermrr.Size = New System.Drawing.Size(110, 20)
        Me.DateTimePickermrr.TabIndex = 5
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(250, 78)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(32, 16)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Hora"
        '
        'MaskedTextBoxmrrhora
        '
        Me.MaskedTextBoxmrrhora.Location = New System.Drawing.Point(300, 76)
        Me.MaskedTextBoxmrrhora.Mask = "00:00"
        Me.MaskedTextBoxmrrhora.Name = "MaskedTextBoxmrrhora"
        Me.MaskedTextBoxmrrhora.Size = New System.Drawing.Size(50, 20)
        Me.MaskedTextBoxmrrhora.TabIndex = 7
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(380, 78)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(24, 16)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Pax"
        '
        'TextBoxmrrpax
        '
        Me.TextBoxmrrpax.Location = New System.Drawing.Point(420, 76)
        Me.TextBoxmrrpax.Name = "TextBoxmrrpax"
        Me.TextBoxmrrpax.Size = New System.Drawing.Size(50, 20)
        Me.TextBoxmrrpax.TabIndex = 9
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(15, 110)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(64, 16)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "Servicio"
        '
        'ComboBoxmrrserv
        '
        Me.ComboBoxmrrserv.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxmrrserv.FormattingEnabled = True
        Me.ComboBoxmrrserv.Items.AddRange(New Object() {"Desayuno", "Comida", "Merienda", "Cena"})
        Me.ComboBoxmrrserv.Location = New System.Drawing.Point(120, 108)
        Me.ComboBoxmrrserv.Name = "ComboBoxmrrserv"
        Me.ComboBoxmrrserv.Size = New System.Drawing.Size(130, 21)
        Me.ComboBoxmrrserv.TabIndex = 11
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(270, 110)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(56, 16)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "Comedor"
        '
        'ComboBoxmrrcom
        '
        Me.ComboBoxmrrcom.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxmrrcom.FormattingEnabled = True
        Me.ComboBoxmrrcom.Location = New System.Drawing.Point(350, 108)
        Me.ComboBoxmrrcom.Name = "ComboBoxmrrcom"
        Me.ComboBoxmrrcom.Size = New System.Drawing.Size(180, 21)
        Me.ComboBoxmrrcom.TabIndex = 13
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(15, 142)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(48, 16)
        Me.Label6.TabIndex = 14
        Me.Label6.Text = "Nombre"
        '
        'TextBoxmrrnom
        '
        Me.TextBoxmrrnom.Location = New System.Drawing.Point(120, 140)
        Me.TextBoxmrrnom.Name = "TextBoxmrrnom"
        Me.TextBoxmrrnom.Size = New System.Drawing.Size(410, 20)
        Me.TextBoxmrrnom.TabIndex = 15
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(15, 174)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(64, 16)
        Me.Label7.TabIndex = 16
        Me.Label7.Text = "Teléfono"
        '
        'TextBoxmrrtel
        '
        Me.TextBoxmrrtel.Location = New System.Drawing.Point(120, 172)
        Me.TextBoxmrrtel.Name = "TextBoxmrrtel"
        Me.TextBoxmrrtel.Size = New System.Drawing.Size(130, 20)
        Me.TextBoxmrrtel.TabIndex = 17
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(270, 174)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(40, 16)
        Me.Label8.TabIndex = 18
        Me.Label8.Text = "Email"
        '
        'TextBoxmrremail
        '
        Me.TextBoxmrremail.Location = New System.Drawing.Point(330, 172)
        Me.TextBoxmrremail.Name = "TextBoxmrremail"
        Me.TextBoxmrremail.Size = New System.Drawing.Size(200, 20)
        Me.TextBoxmrremail.TabIndex = 19
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(15, 206)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(88, 16)
        Me.Label10.TabIndex = 20
        Me.Label10.Text = "Observación"
        '
        'TextBoxmrrobs
        '
        Me.TextBoxmrrobs.Location = New System.Drawing.Point(120, 204)
        Me.TextBoxmrrobs.Multiline = True
        Me.TextBoxmrrobs.Name = "TextBoxmrrobs"
        Me.TextBoxmrrobs.Size = New System.Drawing.Size(410, 80)
        Me.TextBoxmrrobs.TabIndex = 21
        '
        'PictureBoxmrrgua
        '
        Me.PictureBoxmrrgua.BackgroundImage = My.Resources.Resources.BTNNEGROGuarda
        Me.PictureBoxmrrgua.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBoxmrrgua.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBoxmrrgua.Location = New System.Drawing.Point(340, 320)
        Me.PictureBoxmrrgua.Name = "PictureBoxmrrgua"
        Me.PictureBoxmrrgua.Size = New System.Drawing.Size(110, 34)
        Me.PictureBoxmrrgua.TabIndex = 22
        Me.PictureBoxmrrgua.TabStop = False
        '
        'PictureBoxmrrtz
        '
        Me.PictureBoxmrrtz.BackgroundImage = My.Resources.Resources.BTNNEGROvertz
        Me.PictureBoxmrrtz.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBoxmrrtz.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBoxmrrtz.Location = New System.Drawing.Point(460, 320)
        Me.PictureBoxmrrtz.Name = "PictureBoxmrrtz"
        Me.PictureBoxmrrtz.Size = New System.Drawing.Size(110, 34)
        Me.PictureBoxmrrtz.TabIndex = 23
        Me.PictureBoxmrrtz.TabStop = False
        '
        'PictureBoxmrrsal
        '
        Me.PictureBoxmrrsal.BackgroundImage = My.Resources.Resources.BTNNEGROsalir
        Me.PictureBoxmrrsal.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBoxmrrsal.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBoxmrrsal.Location = New System.Drawing.Point(580, 320)
        Me.PictureBoxmrrsal.Name = "PictureBoxmrrsal"
        Me.PictureBoxmrrsal.Size = New System.Drawing.Size(110, 34)
        Me.PictureBoxmrrsal.TabIndex = 24
        Me.PictureBoxmrrsal.TabStop = False
        '
        'ModificarResRest
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(700, 380)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.DateTimePickermrr)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.MaskedTextBoxmrrhora)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TextBoxmrrpax)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.ComboBoxmrrserv)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.ComboBoxmrrcom)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.TextBoxmrrnom)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.TextBoxmrrtel)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.TextBoxmrremail)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.TextBoxmrrobs)
        Me.Controls.Add(Me.PictureBoxmrrgua)
        Me.Controls.Add(Me.PictureBoxmrrtz)
        Me.Controls.Add(Me.PictureBoxmrrsal)
        Me.Controls.Add(Me.Panel4)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ModificarResRest"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Modificar Reserva Restaurante"
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxmrrgua, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxmrrtz, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxmrrsal, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Panel4 As Panel
    Friend WithEvents PictureBox3 As PictureBox
    Friend WithEvents Label9 As Label
    Friend WithEvents Labelmrrnum As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents DateTimePickermrr As DateTimePicker
    Friend WithEvents Label2 As Label
    Friend WithEvents MaskedTextBoxmrrhora As MaskedTextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents TextBoxmrrpax As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents ComboBoxmrrserv As ComboBox
    Friend WithEvents Label5 As Label
    Friend WithEvents ComboBoxmrrcom As ComboBox
    Friend WithEvents Label6 As Label
    Friend WithEvents TextBoxmrrnom As TextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents TextBoxmrrtel As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents TextBoxmrremail As TextBox
    Friend WithEvents Label10 As Label
    Friend WithEvents TextBoxmrrobs As TextBox
    Friend WithEvents PictureBoxmrrgua As PictureBox
    Friend WithEvents PictureBoxmrrtz As PictureBox
    Friend WithEvents PictureBoxmrrsal As PictureBox
End Class
