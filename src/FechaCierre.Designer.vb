<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FechaCierre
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.DateTimePickerfcierre = New System.Windows.Forms.DateTimePicker()
        Me.PictureBoxacepfc = New System.Windows.Forms.PictureBox()
        Me.PictureBoxsalfc = New System.Windows.Forms.PictureBox()
        CType(Me.PictureBoxacepfc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxsalfc, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(20, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(180, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Fecha del cierre de caja"
        '
        'DateTimePickerfcierre
        '
        Me.DateTimePickerfcierre.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.DateTimePickerfcierre.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePickerfcierre.Location = New System.Drawing.Point(20, 45)
        Me.DateTimePickerfcierre.Name = "DateTimePickerfcierre"
        Me.DateTimePickerfcierre.Size = New System.Drawing.Size(130, 22)
        Me.DateTimePickerfcierre.TabIndex = 1
        '
        'PictureBoxacepfc
        '
        Me.PictureBoxacepfc.BackgroundImage = My.Resources.Resources.BTNNEGROconfirmar
        Me.PictureBoxacepfc.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBoxacepfc.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBoxacepfc.Location = New System.Drawing.Point(20, 85)
        Me.PictureBoxacepfc.Name = "PictureBoxacepfc"
        Me.PictureBoxacepfc.Size = New System.Drawing.Size(110, 34)
        Me.PictureBoxacepfc.TabIndex = 2
        Me.PictureBoxacepfc.TabStop = False
        '
        'PictureBoxsalfc
        '
        Me.PictureBoxsalfc.BackgroundImage = My.Resources.Resources.BTNNEGROsalir
        Me.PictureBoxsalfc.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBoxsalfc.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBoxsalfc.Location = New System.Drawing.Point(140, 85)
        Me.PictureBoxsalfc.Name = "PictureBoxsalfc"
        Me.PictureBoxsalfc.Size = New System.Drawing.Size(110, 34)
        Me.PictureBoxsalfc.TabIndex = 3
        Me.PictureBoxsalfc.TabStop = False
        '
        'FechaCierre
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightGray
        Me.ClientSize = New System.Drawing.Size(272, 138)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.DateTimePickerfcierre)
        Me.Controls.Add(Me.PictureBoxacepfc)
        Me.Controls.Add(Me.PictureBoxsalfc)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FechaCierre"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Fecha de cierre"
        CType(Me.PictureBoxacepfc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxsalfc, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As Label
    Friend WithEvents DateTimePickerfcierre As DateTimePicker
    Friend WithEvents PictureBoxacepfc As PictureBox
    Friend WithEvents PictureBoxsalfc As PictureBox
End Class
