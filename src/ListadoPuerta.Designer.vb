<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ListadoPuerta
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
        Me.Label6 = New System.Windows.Forms.Label()
        Me.DateTimePickerlispta = New System.Windows.Forms.DateTimePicker()
        Me.PictureBoxaccrt = New System.Windows.Forms.PictureBox()
        Me.PictureBoxpdf = New System.Windows.Forms.PictureBox()
        Me.Panel17 = New System.Windows.Forms.Panel()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.DataGridViewlispta = New System.Windows.Forms.DataGridView()
        Me.FolderBrowserDialogrt = New System.Windows.Forms.FolderBrowserDialog()
        Me.Panel4.SuspendLayout()
        CType(Me.PictureBoxaccrt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxpdf, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel17.SuspendLayout()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridViewlispta, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.LightGray
        Me.Panel4.Controls.Add(Me.Panel17)
        Me.Panel4.Controls.Add(Me.PictureBoxpdf)
        Me.Panel4.Controls.Add(Me.PictureBoxaccrt)
        Me.Panel4.Controls.Add(Me.DateTimePickerlispta)
        Me.Panel4.Controls.Add(Me.Label6)
        Me.Panel4.Controls.Add(Me.Label9)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(1100, 96)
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
        Me.Label9.Text = "Listado puerta"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(12, 55)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(46, 18)
        Me.Label6.TabIndex = 1
        Me.Label6.Text = "Fecha"
        '
        'DateTimePickerlispta
        '
        Me.DateTimePickerlispta.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateTimePickerlispta.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePickerlispta.Location = New System.Drawing.Point(70, 52)
        Me.DateTimePickerlispta.Name = "DateTimePickerlispta"
        Me.DateTimePickerlispta.Size = New System.Drawing.Size(107, 21)
        Me.DateTimePickerlispta.TabIndex = 2
        '
        'PictureBoxaccrt
        '
        Me.PictureBoxaccrt.BackgroundImage = My.Resources.Resources.blarActualizar
        Me.PictureBoxaccrt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBoxaccrt.Location = New System.Drawing.Point(195, 47)
        Me.PictureBoxaccrt.Name = "PictureBoxaccrt"
        Me.PictureBoxaccrt.Size = New System.Drawing.Size(109, 32)
        Me.PictureBoxaccrt.TabIndex = 3
        Me.PictureBoxaccrt.TabStop = False
        '
        'PictureBoxpdf
        '
        Me.PictureBoxpdf.BackgroundImage = My.Resources.Resources.BTNNEGROPDF
        Me.PictureBoxpdf.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBoxpdf.Location = New System.Drawing.Point(320, 47)
        Me.PictureBoxpdf.Name = "PictureBoxpdf"
        Me.PictureBoxpdf.Size = New System.Drawing.Size(109, 32)
        Me.PictureBoxpdf.TabIndex = 4
        Me.PictureBoxpdf.TabStop = False
        '
        'Panel17
        '
        Me.Panel17.Controls.Add(Me.PictureBox6)
        Me.Panel17.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel17.Location = New System.Drawing.Point(1031, 0)
        Me.Panel17.Name = "Panel17"
        Me.Panel17.Size = New System.Drawing.Size(69, 96)
        Me.Panel17.TabIndex = 5
        '
        'PictureBox6
        '
        Me.PictureBox6.BackgroundImage = My.Resources.Resources.door_windows
        Me.PictureBox6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox6.Location = New System.Drawing.Point(12, 3)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(54, 55)
        Me.PictureBox6.TabIndex = 0
        Me.PictureBox6.TabStop = False
        '
        'DataGridViewlispta
        '
        Me.DataGridViewlispta.AllowUserToAddRows = False
        Me.DataGridViewlispta.AllowUserToDeleteRows = False
        Me.DataGridViewlispta.BackgroundColor = System.Drawing.Color.White
        Me.DataGridViewlispta.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViewlispta.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridViewlispta.Location = New System.Drawing.Point(0, 96)
        Me.DataGridViewlispta.Name = "DataGridViewlispta"
        Me.DataGridViewlispta.ReadOnly = True
        Me.DataGridViewlispta.RowHeadersVisible = False
        Me.DataGridViewlispta.Size = New System.Drawing.Size(1100, 504)
        Me.DataGridViewlispta.TabIndex = 6
        '
        'ListadoPuerta
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1100, 600)
        Me.Controls.Add(Me.DataGridViewlispta)
        Me.Controls.Add(Me.Panel4)
        Me.Name = "ListadoPuerta"
        Me.Text = "Listado puerta"
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        CType(Me.PictureBoxaccrt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxpdf, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel17.ResumeLayout(False)
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridViewlispta, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel4 As Panel
    Friend WithEvents Label9 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents DateTimePickerlispta As DateTimePicker
    Friend WithEvents PictureBoxaccrt As PictureBox
    Friend WithEvents PictureBoxpdf As PictureBox
    Friend WithEvents Panel17 As Panel
    Friend WithEvents PictureBox6 As PictureBox
    Friend WithEvents DataGridViewlispta As DataGridView
    Friend WithEvents FolderBrowserDialogrt As FolderBrowserDialog
End Class
