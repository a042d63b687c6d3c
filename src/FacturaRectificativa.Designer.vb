<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FacturaRectificativa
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
        Me.Labelfrnumfac = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Labelfrtotal = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TextBoxfrconcepto = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TextBoxfrporque = New System.Windows.Forms.TextBox()
        Me.PictureBoxfrgen = New System.Windows.Forms.PictureBox()
        Me.PictureBoxfrsal = New System.Windows.Forms.PictureBox()
        Me.Panel4.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxfrgen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxfrsal, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.Panel4.Size = New System.Drawing.Size(560, 60)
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
        Me.Label9.Size = New System.Drawing.Size(300, 33)
        Me.Label9.TabIndex = 1
        Me.Label9.Text = "Factura rectificativa"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 75)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(115, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Factura que se rectifica"
        '
        'Labelfrnumfac
        '
        Me.Labelfrnumfac.AutoSize = True
        Me.Labelfrnumfac.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Labelfrnumfac.Location = New System.Drawing.Point(150, 73)
        Me.Labelfrnumfac.Name = "Labelfrnumfac"
        Me.Labelfrnumfac.Size = New System.Drawing.Size(14, 16)
        Me.Labelfrnumfac.TabIndex = 2
        Me.Labelfrnumfac.Text = "0"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(300, 75)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(31, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Total"
        '
        'Labelfrtotal
        '
        Me.Labelfrtotal.AutoSize = True
        Me.Labelfrtotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Labelfrtotal.Location = New System.Drawing.Point(350, 73)
        Me.Labelfrtotal.Name = "Labelfrtotal"
        Me.Labelfrtotal.Size = New System.Drawing.Size(14, 16)
        Me.Labelfrtotal.TabIndex = 4
        Me.Labelfrtotal.Text = "0"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 105)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(53, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Concepto"
        '
        'TextBoxfrconcepto
        '
        Me.TextBoxfrconcepto.Location = New System.Drawing.Point(150, 102)
        Me.TextBoxfrconcepto.MaxLength = 200
        Me.TextBoxfrconcepto.Name = "TextBoxfrconcepto"
        Me.TextBoxfrconcepto.Size = New System.Drawing.Size(395, 20)
        Me.TextBoxfrconcepto.TabIndex = 6
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 135)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(110, 13)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Motivo de la rectificación"
        '
        'TextBoxfrporque
        '
        Me.TextBoxfrporque.Location = New System.Drawing.Point(150, 132)
        Me.TextBoxfrporque.Multiline = True
        Me.TextBoxfrporque.Name = "TextBoxfrporque"
        Me.TextBoxfrporque.Size = New System.Drawing.Size(395, 60)
        Me.TextBoxfrporque.TabIndex = 8
        '
        'PictureBoxfrgen
        '
        Me.PictureBoxfrgen.BackgroundImage = My.Resources.Resources.BTNLARGOfacref
        Me.PictureBoxfrgen.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBoxfrgen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBoxfrgen.Location = New System.Drawing.Point(245, 205)
        Me.PictureBoxfrgen.Name = "PictureBoxfrgen"
        Me.PictureBoxfrgen.Size = New System.Drawing.Size(180, 34)
        Me.PictureBoxfrgen.TabIndex = 9
        Me.PictureBoxfrgen.TabStop = False
        '
        'PictureBoxfrsal
        '
        Me.PictureBoxfrsal.BackgroundImage = My.Resources.Resources.BTNNEGROsalir
        Me.PictureBoxfrsal.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBoxfrsal.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBoxfrsal.Location = New System.Drawing.Point(435, 205)
        Me.PictureBoxfrsal.Name = "PictureBoxfrsal"
        Me.PictureBoxfrsal.Size = New System.Drawing.Size(110, 34)
        Me.PictureBoxfrsal.TabIndex = 10
        Me.PictureBoxfrsal.TabStop = False
        '
        'FacturaRectificativa
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(560, 252)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Labelfrnumfac)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Labelfrtotal)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TextBoxfrconcepto)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TextBoxfrporque)
        Me.Controls.Add(Me.PictureBoxfrgen)
        Me.Controls.Add(Me.PictureBoxfrsal)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "FacturaRectificativa"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Factura rectificativa"
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxfrgen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxfrsal, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Panel4 As Panel
    Friend WithEvents PictureBox3 As PictureBox
    Friend WithEvents Label9 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents Labelfrnumfac As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Labelfrtotal As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents TextBoxfrconcepto As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents TextBoxfrporque As TextBox
    Friend WithEvents PictureBoxfrgen As PictureBox
    Friend WithEvents PictureBoxfrsal As PictureBox
End Class
