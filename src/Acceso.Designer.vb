<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Acceso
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Acceso))
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TextBoxaccnom = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextBoxaccpass = New System.Windows.Forms.TextBox()
        Me.LabelVserion = New System.Windows.Forms.Label()
        Me.Buttonaccent = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(82, 301)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(60, 18)
        Me.Label3.TabIndex = 78
        Me.Label3.Text = "Usuario"
        '
        'TextBoxaccnom
        '
        Me.TextBoxaccnom.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.TextBoxaccnom.Location = New System.Drawing.Point(85, 322)
        Me.TextBoxaccnom.Name = "TextBoxaccnom"
        Me.TextBoxaccnom.Size = New System.Drawing.Size(163, 25)
        Me.TextBoxaccnom.TabIndex = 77
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(292, 301)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(84, 18)
        Me.Label1.TabIndex = 80
        Me.Label1.Text = "Contraseña"
        '
        'TextBoxaccpass
        '
        Me.TextBoxaccpass.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.TextBoxaccpass.Location = New System.Drawing.Point(295, 322)
        Me.TextBoxaccpass.Name = "TextBoxaccpass"
        Me.TextBoxaccpass.Size = New System.Drawing.Size(163, 25)
        Me.TextBoxaccpass.TabIndex = 79
        Me.TextBoxaccpass.UseSystemPasswordChar = True
        '
        'LabelVserion
        '
        Me.LabelVserion.AutoSize = True
        Me.LabelVserion.BackColor = System.Drawing.Color.Transparent
        Me.LabelVserion.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelVserion.ForeColor = System.Drawing.Color.Black
        Me.LabelVserion.Location = New System.Drawing.Point(223, 403)
        Me.LabelVserion.Name = "LabelVserion"
        Me.LabelVserion.Size = New System.Drawing.Size(16, 18)
        Me.LabelVserion.TabIndex = 83
        Me.LabelVserion.Text = "0"
        '
        'Buttonaccent
        '
        Me.Buttonaccent.BackColor = System.Drawing.Color.Transparent
        Me.Buttonaccent.BackgroundImage = Global.SelbeVel.My.Resources.Resources.BTNNEGROEntrar2
        Me.Buttonaccent.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Buttonaccent.FlatAppearance.BorderSize = 0
        Me.Buttonaccent.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Buttonaccent.Location = New System.Drawing.Point(96, 353)
        Me.Buttonaccent.Name = "Buttonaccent"
        Me.Buttonaccent.Size = New System.Drawing.Size(105, 37)
        Me.Buttonaccent.TabIndex = 84
        Me.Buttonaccent.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.Transparent
        Me.Button1.BackgroundImage = Global.SelbeVel.My.Resources.Resources.BTNNEGROsalir
        Me.Button1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button1.FlatAppearance.BorderSize = 0
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Location = New System.Drawing.Point(353, 353)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(105, 37)
        Me.Button1.TabIndex = 85
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Noto Sans", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(190, 273)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(150, 22)
        Me.Label9.TabIndex = 86
        Me.Label9.Text = "Control de acceso"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Noto Sans", 15.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(148, 245)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(242, 28)
        Me.Label2.TabIndex = 87
        Me.Label2.Text = "Hospedería Los Almendros"
        '
        'Acceso
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightGray
        Me.BackgroundImage = Global.SelbeVel.My.Resources.Resources.LogoAcceso1
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(540, 443)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Buttonaccent)
        Me.Controls.Add(Me.LabelVserion)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TextBoxaccpass)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TextBoxaccnom)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Acceso"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Acceso"
        Me.TransparencyKey = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(142, Byte), Integer))
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TextBoxaccnom As TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBoxaccpass As TextBox
    Friend WithEvents LabelVserion As System.Windows.Forms.Label
    Friend WithEvents Buttonaccent As System.Windows.Forms.Button
    Friend WithEvents Button1 As Button
    Friend WithEvents Label9 As Label
    Friend WithEvents Label2 As Label
End Class
