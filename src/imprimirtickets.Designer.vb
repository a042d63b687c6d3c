<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class imprimirtickets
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
        Me.DataGridViewit = New System.Windows.Forms.DataGridView()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Labelitres = New System.Windows.Forms.Label()
        Me.Labelitnom = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Labelitreg = New System.Windows.Forms.Label()
        Me.Labelitfechas = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.PictureBoxitimp = New System.Windows.Forms.PictureBox()
        Me.PictureBoxitsal = New System.Windows.Forms.PictureBox()
        Me.FolderBrowserDialogit = New System.Windows.Forms.FolderBrowserDialog()
        Me.Panel4.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridViewit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxitimp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxitsal, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.Label9.Size = New System.Drawing.Size(360, 33)
        Me.Label9.TabIndex = 2
        Me.Label9.Text = "Tickets de comedor"
        '
        'DataGridViewit
        '
        Me.DataGridViewit.AllowUserToAddRows = False
        Me.DataGridViewit.AllowUserToDeleteRows = False
        Me.DataGridViewit.BackgroundColor = System.Drawing.Color.White
        Me.DataGridViewit.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViewit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridViewit.Name = "DataGridViewit"
        Me.DataGridViewit.ReadOnly = True
        Me.DataGridViewit.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridViewit.TabIndex = 3
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.Labelitres)
        Me.Panel2.Controls.Add(Me.Labelitnom)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.Labelitreg)
        Me.Panel2.Controls.Add(Me.Labelitfechas)
        Me.Panel2.BackColor = System.Drawing.Color.LightGray
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(700, 60)
        Me.Panel2.TabIndex = 4
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(56, 16)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Reserva"
        '
        'Labelitres
        '
        Me.Labelitres.AutoSize = True
        Me.Labelitres.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Labelitres.Location = New System.Drawing.Point(100, 8)
        Me.Labelitres.Name = "Labelitres"
        Me.Labelitres.Size = New System.Drawing.Size(8, 16)
        Me.Labelitres.TabIndex = 6
        Me.Labelitres.Text = "0"
        '
        'Labelitnom
        '
        Me.Labelitnom.AutoSize = True
        Me.Labelitnom.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Labelitnom.Location = New System.Drawing.Point(200, 8)
        Me.Labelitnom.Name = "Labelitnom"
        Me.Labelitnom.Size = New System.Drawing.Size(8, 16)
        Me.Labelitnom.TabIndex = 7
        Me.Labelitnom.Text = "-"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(12, 34)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(56, 16)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "Régimen"
        '
        'Labelitreg
        '
        Me.Labelitreg.AutoSize = True
        Me.Labelitreg.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Labelitreg.Location = New System.Drawing.Point(100, 34)
        Me.Labelitreg.Name = "Labelitreg"
        Me.Labelitreg.Size = New System.Drawing.Size(8, 16)
        Me.Labelitreg.TabIndex = 9
        Me.Labelitreg.Text = "-"
        '
        'Labelitfechas
        '
        Me.Labelitfechas.AutoSize = True
        Me.Labelitfechas.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Labelitfechas.Location = New System.Drawing.Point(400, 34)
        Me.Labelitfechas.Name = "Labelitfechas"
        Me.Labelitfechas.Size = New System.Drawing.Size(8, 16)
        Me.Labelitfechas.TabIndex = 10
        Me.Labelitfechas.Text = "-"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.PictureBoxitimp)
        Me.Panel1.Controls.Add(Me.PictureBoxitsal)
        Me.Panel1.BackColor = System.Drawing.Color.LightGray
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(700, 50)
        Me.Panel1.TabIndex = 11
        '
        'PictureBoxitimp
        '
        Me.PictureBoxitimp.BackgroundImage = My.Resources.Resources.BTNNEGROimptik
        Me.PictureBoxitimp.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBoxitimp.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBoxitimp.Location = New System.Drawing.Point(460, 8)
        Me.PictureBoxitimp.Name = "PictureBoxitimp"
        Me.PictureBoxitimp.Size = New System.Drawing.Size(110, 34)
        Me.PictureBoxitimp.TabIndex = 12
        Me.PictureBoxitimp.TabStop = False
        '
        'PictureBoxitsal
        '
        Me.PictureBoxitsal.BackgroundImage = My.Resources.Resources.BTNNEGROsalir
        Me.PictureBoxitsal.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBoxitsal.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBoxitsal.Location = New System.Drawing.Point(580, 8)
        Me.PictureBoxitsal.Name = "PictureBoxitsal"
        Me.PictureBoxitsal.Size = New System.Drawing.Size(110, 34)
        Me.PictureBoxitsal.TabIndex = 13
        Me.PictureBoxitsal.TabStop = False
        '
        'imprimirtickets
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(700, 420)
        Me.Controls.Add(Me.DataGridViewit)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel4)
        Me.Name = "imprimirtickets"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Imprimir tickets"
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridViewit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxitimp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxitsal, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Panel4 As Panel
    Friend WithEvents PictureBox3 As PictureBox
    Friend WithEvents Label9 As Label
    Friend WithEvents DataGridViewit As DataGridView
    Friend WithEvents Panel2 As Panel
    Friend WithEvents Label1 As Label
    Friend WithEvents Labelitres As Label
    Friend WithEvents Labelitnom As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Labelitreg As Label
    Friend WithEvents Labelitfechas As Label
    Friend WithEvents Panel1 As Panel
    Friend WithEvents PictureBoxitimp As PictureBox
    Friend WithEvents PictureBoxitsal As PictureBox
    Friend WithEvents FolderBrowserDialogit As FolderBrowserDialog
End Class
