<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FacturaManual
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
        Me.Label9 = New System.Windows.Forms.Label()
        Me.PictureBoxfmgen = New System.Windows.Forms.PictureBox()
        Me.Panel17 = New System.Windows.Forms.Panel()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ListBoxfmcli = New System.Windows.Forms.ListBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextBoxfmcli = New System.Windows.Forms.TextBox()
        Me.Labelfmcli = New System.Windows.Forms.Label()
        Me.CheckBoxfmsimp = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ComboBoxfmiva = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TextBoxfmefe = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TextBoxfmtar = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TextBoxfmtra = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TextBoxfmbiz = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TextBoxfmobs = New System.Windows.Forms.TextBox()
        Me.DataGridViewfmlin = New System.Windows.Forms.DataGridView()
        Me.Cant = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Concepto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Precio = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FolderBrowserDialogfm = New System.Windows.Forms.FolderBrowserDialog()
        Me.Panel4.SuspendLayout()
        CType(Me.PictureBoxfmgen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel17.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.DataGridViewfmlin, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.LightGray
        Me.Panel4.Controls.Add(Me.Panel17)
        Me.Panel4.Controls.Add(Me.PictureBoxfmgen)
        Me.Panel4.Controls.Add(Me.Label9)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(1100, 70)
        Me.Panel4.TabIndex = 0
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Noto Sans", 18.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(12, 9)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(190, 33)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "Factura manual"
        '
        'PictureBoxfmgen
        '
        Me.PictureBoxfmgen.BackgroundImage = My.Resources.Resources.BTNLARGOgenfac
        Me.PictureBoxfmgen.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBoxfmgen.Location = New System.Drawing.Point(400, 15)
        Me.PictureBoxfmgen.Name = "PictureBoxfmgen"
        Me.PictureBoxfmgen.Size = New System.Drawing.Size(196, 32)
        Me.PictureBoxfmgen.TabIndex = 1
        Me.PictureBoxfmgen.TabStop = False
        '
        'Panel17
        '
        Me.Panel17.Controls.Add(Me.PictureBox4)
        Me.Panel17.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel17.Location = New System.Drawing.Point(1031, 0)
        Me.Panel17.Name = "Panel17"
        Me.Panel17.Size = New System.Drawing.Size(69, 70)
        Me.Panel17.TabIndex = 2
        '
        'PictureBox4
        '
        Me.PictureBox4.BackgroundImage = My.Resources.Resources.door_windows
        Me.PictureBox4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox4.Location = New System.Drawing.Point(12, 3)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(54, 55)
        Me.PictureBox4.TabIndex = 0
        Me.PictureBox4.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.ListBoxfmcli)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.TextBoxfmcli)
        Me.Panel1.Controls.Add(Me.Labelfmcli)
        Me.Panel1.Controls.Add(Me.CheckBoxfmsimp)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.ComboBoxfmiva)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.TextBoxfmefe)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.TextBoxfmtar)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.TextBoxfmtra)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.TextBoxfmbiz)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.TextBoxfmobs)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 70)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1100, 130)
        Me.Panel1.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Cliente"
        '
        'TextBoxfmcli
        '
        Me.TextBoxfmcli.Location = New System.Drawing.Point(80, 9)
        Me.TextBoxfmcli.Name = "TextBoxfmcli"
        Me.TextBoxfmcli.Size = New System.Drawing.Size(300, 20)
        Me.TextBoxfmcli.TabIndex = 0
        '
        'ListBoxfmcli
        '
        Me.ListBoxfmcli.Location = New System.Drawing.Point(80, 32)
        Me.ListBoxfmcli.Name = "ListBoxfmcli"
        Me.ListBoxfmcli.Size = New System.Drawing.Size(300, 95)
        Me.ListBoxfmcli.Visible = False
        '
        'Labelfmcli
        '
        Me.Labelfmcli.AutoSize = True
        Me.Labelfmcli.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Labelfmcli.Location = New System.Drawing.Point(395, 11)
        Me.Labelfmcli.Name = "Labelfmcli"
        '
        'CheckBoxfmsimp
        '
        Me.CheckBoxfmsimp.AutoSize = True
        Me.CheckBoxfmsimp.Location = New System.Drawing.Point(395, 45)
        Me.CheckBoxfmsimp.Name = "CheckBoxfmsimp"
        Me.CheckBoxfmsimp.Text = "Factura simplificada"
        Me.CheckBoxfmsimp.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(395, 80)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "IVA %"
        '
        'ComboBoxfmiva
        '
        Me.ComboBoxfmiva.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxfmiva.Items.AddRange(New Object() {"10", "21", "0"})
        Me.ComboBoxfmiva.Location = New System.Drawing.Point(445, 77)
        Me.ComboBoxfmiva.Name = "ComboBoxfmiva"
        Me.ComboBoxfmiva.Size = New System.Drawing.Size(60, 21)
        Me.ComboBoxfmiva.SelectedIndex = 0
        Me.ComboBoxfmiva.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(620, 12)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "Efectivo"
        '
        'TextBoxfmefe
        '
        Me.TextBoxfmefe.Location = New System.Drawing.Point(710, 9)
        Me.TextBoxfmefe.Name = "TextBoxfmefe"
        Me.TextBoxfmefe.Size = New System.Drawing.Size(80, 20)
        Me.TextBoxfmefe.TabIndex = 3
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(620, 40)
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "Tarjeta"
        '
        'TextBoxfmtar
        '
        Me.TextBoxfmtar.Location = New System.Drawing.Point(710, 37)
        Me.TextBoxfmtar.Name = "TextBoxfmtar"
        Me.TextBoxfmtar.Size = New System.Drawing.Size(80, 20)
        Me.TextBoxfmtar.TabIndex = 4
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(620, 68)
        Me.Label5.Name = "Label5"
        Me.Label5.Text = "Transferencia"
        '
        'TextBoxfmtra
        '
        Me.TextBoxfmtra.Location = New System.Drawing.Point(710, 65)
        Me.TextBoxfmtra.Name = "TextBoxfmtra"
        Me.TextBoxfmtra.Size = New System.Drawing.Size(80, 20)
        Me.TextBoxfmtra.TabIndex = 5
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(620, 96)
        Me.Label6.Name = "Label6"
        Me.Label6.Text = "Bizum"
        '
        'TextBoxfmbiz
        '
        Me.TextBoxfmbiz.Location = New System.Drawing.Point(710, 93)
        Me.TextBoxfmbiz.Name = "TextBoxfmbiz"
        Me.TextBoxfmbiz.Size = New System.Drawing.Size(80, 20)
        Me.TextBoxfmbiz.TabIndex = 6
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(820, 12)
        Me.Label7.Name = "Label7"
        Me.Label7.Text = "Observación"
        '
        'TextBoxfmobs
        '
        Me.TextBoxfmobs.Location = New System.Drawing.Point(820, 32)
        Me.TextBoxfmobs.Multiline = True
        Me.TextBoxfmobs.Name = "TextBoxfmobs"
        Me.TextBoxfmobs.Size = New System.Drawing.Size(260, 80)
        Me.TextBoxfmobs.TabIndex = 7
        '
        'DataGridViewfmlin
        '
        Me.DataGridViewfmlin.BackgroundColor = System.Drawing.Color.White
        Me.DataGridViewfmlin.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViewfmlin.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Cant, Me.Concepto, Me.Precio})
        Me.DataGridViewfmlin.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridViewfmlin.Location = New System.Drawing.Point(0, 200)
        Me.DataGridViewfmlin.Name = "DataGridViewfmlin"
        Me.DataGridViewfmlin.Size = New System.Drawing.Size(1100, 400)
        Me.DataGridViewfmlin.TabIndex = 2
        '
        'Cant
        '
        Me.Cant.HeaderText = "Cantidad"
        Me.Cant.Name = "Cant"
        Me.Cant.Width = 70
        '
        'Concepto
        '
        Me.Concepto.HeaderText = "Concepto"
        Me.Concepto.MaxInputLength = 200
        Me.Concepto.Name = "Concepto"
        Me.Concepto.Width = 500
        '
        'Precio
        '
        Me.Precio.HeaderText = "Precio sin IVA"
        Me.Precio.Name = "Precio"
        Me.Precio.Width = 100
        '
        'FacturaManual
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1100, 600)
        Me.Controls.Add(Me.DataGridViewfmlin)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel4)
        Me.Name = "FacturaManual"
        Me.Text = "Factura manual"
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        CType(Me.PictureBoxfmgen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel17.ResumeLayout(False)
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.DataGridViewfmlin, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel4 As Panel
    Friend WithEvents Label9 As Label
    Friend WithEvents PictureBoxfmgen As PictureBox
    Friend WithEvents Panel17 As Panel
    Friend WithEvents PictureBox4 As PictureBox
    Friend WithEvents Panel1 As Panel
    Friend WithEvents ListBoxfmcli As ListBox
    Friend WithEvents Label1 As Label
    Friend WithEvents TextBoxfmcli As TextBox
    Friend WithEvents Labelfmcli As Label
    Friend WithEvents CheckBoxfmsimp As CheckBox
    Friend WithEvents Label2 As Label
    Friend WithEvents ComboBoxfmiva As ComboBox
    Friend WithEvents Label3 As Label
    Friend WithEvents TextBoxfmefe As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents TextBoxfmtar As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents TextBoxfmtra As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents TextBoxfmbiz As TextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents TextBoxfmobs As TextBox
    Friend WithEvents DataGridViewfmlin As DataGridView
    Friend WithEvents Cant As DataGridViewTextBoxColumn
    Friend WithEvents Concepto As DataGridViewTextBoxColumn
    Friend WithEvents Precio As DataGridViewTextBoxColumn
    Friend WithEvents FolderBrowserDialogfm As FolderBrowserDialog
End Class
