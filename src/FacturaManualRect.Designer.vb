<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FacturaManualRect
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
        Me.PictureBoxfrgen = New System.Windows.Forms.PictureBox()
        Me.Panel17 = New System.Windows.Forms.Panel()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ListBoxfrcli = New System.Windows.Forms.ListBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextBoxfrcli = New System.Windows.Forms.TextBox()
        Me.Labelfrcli = New System.Windows.Forms.Label()
        Me.CheckBoxfrsimp = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TextBoxfrconcepto = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TextBoxfrimporte = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ComboBoxfriva = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TextBoxfrporque = New System.Windows.Forms.TextBox()
        Me.Panel4.SuspendLayout()
        CType(Me.PictureBoxfrgen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel17.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.Label9)
        Me.Panel4.Controls.Add(Me.PictureBoxfrgen)
        Me.Panel4.Controls.Add(Me.Panel17)
        Me.Panel4.BackColor = System.Drawing.Color.LightGray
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
        Me.Label9.Size = New System.Drawing.Size(360, 33)
        Me.Label9.Text = "Factura manual rectificativa"
        '
        'PictureBoxfrgen
        '
        Me.PictureBoxfrgen.BackgroundImage = My.Resources.Resources.BTNLARGOfacref
        Me.PictureBoxfrgen.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBoxfrgen.Location = New System.Drawing.Point(450, 15)
        Me.PictureBoxfrgen.Name = "PictureBoxfrgen"
        Me.PictureBoxfrgen.Size = New System.Drawing.Size(196, 32)
        Me.PictureBoxfrgen.TabStop = False
        '
        'Panel17
        '
        Me.Panel17.Controls.Add(Me.PictureBox4)
        Me.Panel17.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel17.Location = New System.Drawing.Point(1031, 0)
        Me.Panel17.Name = "Panel17"
        Me.Panel17.Size = New System.Drawing.Size(69, 70)
        '
        'PictureBox4
        '
        Me.PictureBox4.BackgroundImage = My.Resources.Resources.door_windows
        Me.PictureBox4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox4.Location = New System.Drawing.Point(12, 3)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(54, 55)
        Me.PictureBox4.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.ListBoxfrcli)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.TextBoxfrcli)
        Me.Panel1.Controls.Add(Me.Labelfrcli)
        Me.Panel1.Controls.Add(Me.CheckBoxfrsimp)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.TextBoxfrconcepto)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.TextBoxfrimporte)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.ComboBoxfriva)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.TextBoxfrporque)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 70)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1100, 530)
        Me.Panel1.TabIndex = 1
        '
        'ListBoxfrcli
        '
        Me.ListBoxfrcli.Location = New System.Drawing.Point(520, 35)
        Me.ListBoxfrcli.Name = "ListBoxfrcli"
        Me.ListBoxfrcli.Size = New System.Drawing.Size(300, 95)
        Me.ListBoxfrcli.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Cliente"
        '
        'TextBoxfrcli
        '
        Me.TextBoxfrcli.Location = New System.Drawing.Point(200, 9)
        Me.TextBoxfrcli.Name = "TextBoxfrcli"
        Me.TextBoxfrcli.Size = New System.Drawing.Size(300, 20)
        Me.TextBoxfrcli.TabIndex = 0
        '
        'Labelfrcli
        '
        Me.Labelfrcli.AutoSize = True
        Me.Labelfrcli.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Labelfrcli.Location = New System.Drawing.Point(520, 11)
        Me.Labelfrcli.Name = "Labelfrcli"
        '
        'CheckBoxfrsimp
        '
        Me.CheckBoxfrsimp.AutoSize = True
        Me.CheckBoxfrsimp.Location = New System.Drawing.Point(200, 45)
        Me.CheckBoxfrsimp.Name = "CheckBoxfrsimp"
        Me.CheckBoxfrsimp.Text = "Factura simplificada"
        Me.CheckBoxfrsimp.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 78)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Concepto"
        '
        'TextBoxfrconcepto
        '
        Me.TextBoxfrconcepto.Location = New System.Drawing.Point(200, 75)
        Me.TextBoxfrconcepto.MaxLength = 200
        Me.TextBoxfrconcepto.Name = "TextBoxfrconcepto"
        Me.TextBoxfrconcepto.Size = New System.Drawing.Size(300, 20)
        Me.TextBoxfrconcepto.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 108)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "Importe a devolver sin IVA"
        '
        'TextBoxfrimporte
        '
        Me.TextBoxfrimporte.Location = New System.Drawing.Point(200, 105)
        Me.TextBoxfrimporte.Name = "TextBoxfrimporte"
        Me.TextBoxfrimporte.Size = New System.Drawing.Size(100, 20)
        Me.TextBoxfrimporte.TabIndex = 3
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(320, 108)
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "IVA %"
        '
        'ComboBoxfriva
        '
        Me.ComboBoxfriva.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxfriva.Items.AddRange(New Object() {"10", "21", "0"})
        Me.ComboBoxfriva.Location = New System.Drawing.Point(370, 105)
        Me.ComboBoxfriva.Name = "ComboBoxfriva"
        Me.ComboBoxfriva.Size = New System.Drawing.Size(60, 21)
        Me.ComboBoxfriva.SelectedIndex = 0
        Me.ComboBoxfriva.TabIndex = 4
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 138)
        Me.Label5.Name = "Label5"
        Me.Label5.Text = "Motivo de la rectificación"
        '
        'TextBoxfrporque
        '
        Me.TextBoxfrporque.Location = New System.Drawing.Point(200, 135)
        Me.TextBoxfrporque.Multiline = True
        Me.TextBoxfrporque.Name = "TextBoxfrporque"
        Me.TextBoxfrporque.Size = New System.Drawing.Size(300, 80)
        Me.TextBoxfrporque.TabIndex = 5
        '
        'FacturaManualRect
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1100, 600)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel4)
        Me.Name = "FacturaManualRect"
        Me.Text = "Factura manual rectificativa"
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        CType(Me.PictureBoxfrgen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel17.ResumeLayout(False)
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel4 As Panel
    Friend WithEvents Label9 As Label
    Friend WithEvents PictureBoxfrgen As PictureBox
    Friend WithEvents Panel17 As Panel
    Friend WithEvents PictureBox4 As PictureBox
    Friend WithEvents Panel1 As Panel
    Friend WithEvents ListBoxfrcli As ListBox
    Friend WithEvents Label1 As Label
    Friend WithEvents TextBoxfrcli As TextBox
    Friend WithEvents Labelfrcli As Label
    Friend WithEvents CheckBoxfrsimp As CheckBox
    Friend WithEvents Label2 As Label
    Friend WithEvents TextBoxfrconcepto As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents TextBoxfrimporte As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents ComboBoxfriva As ComboBox
    Friend WithEvents Label5 As Label
    Friend WithEvents TextBoxfrporque As TextBox
End Class
