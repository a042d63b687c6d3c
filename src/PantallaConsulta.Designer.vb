<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PantallaConsulta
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
        Dim letra As New System.Drawing.Font("Noto Sans", 9.75!, System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic)
        Me.PanelArriba = New System.Windows.Forms.Panel()
        Me.PanelFechas = New System.Windows.Forms.Panel()
        Me.LabelDesde = New System.Windows.Forms.Label()
        Me.LabelHasta = New System.Windows.Forms.Label()
        Me.LabelInfo = New System.Windows.Forms.Label()
        Me.DateTimePickerdesde = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePickerhasta = New System.Windows.Forms.DateTimePicker()
        Me.PictureBoxaccion = New System.Windows.Forms.PictureBox()
        Me.PictureBoxsalir = New System.Windows.Forms.PictureBox()
        Me.DataGridViewdatos = New System.Windows.Forms.DataGridView()
        Me.DataGridViewdatos2 = New System.Windows.Forms.DataGridView()
        CType(Me.DataGridViewdatos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridViewdatos2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelArriba.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelFechas: desde y hasta
        '
        Me.LabelDesde.Text = "Desde"
        Me.LabelDesde.Location = New System.Drawing.Point(0, 0)
        Me.LabelHasta.Text = "Hasta"
        Me.LabelHasta.Location = New System.Drawing.Point(130, 0)
        Me.LabelInfo.Location = New System.Drawing.Point(400, 40)
        Me.LabelInfo.Name = "LabelInfo"
        For Each etiqueta As System.Windows.Forms.Label In {Me.LabelDesde, Me.LabelHasta, Me.LabelInfo}
            etiqueta.AutoSize = True
            etiqueta.Font = letra
        Next
        Me.DateTimePickerdesde.Location = New System.Drawing.Point(0, 22)
        Me.DateTimePickerdesde.Name = "DateTimePickerdesde"
        Me.DateTimePickerhasta.Location = New System.Drawing.Point(130, 22)
        Me.DateTimePickerhasta.Name = "DateTimePickerhasta"
        For Each fecha As System.Windows.Forms.DateTimePicker In {Me.DateTimePickerdesde, Me.DateTimePickerhasta}
            fecha.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
            fecha.Size = New System.Drawing.Size(120, 21)
        Next
        Me.PanelFechas.Controls.AddRange(New System.Windows.Forms.Control() {Me.LabelDesde, Me.LabelHasta, Me.DateTimePickerdesde, Me.DateTimePickerhasta})
        Me.PanelFechas.Location = New System.Drawing.Point(20, 15)
        Me.PanelFechas.Name = "PanelFechas"
        Me.PanelFechas.Size = New System.Drawing.Size(255, 50)
        '
        'Botones: la acción de cada pantalla y la puerta
        '
        Me.PictureBoxaccion.Location = New System.Drawing.Point(280, 33)
        Me.PictureBoxaccion.Name = "PictureBoxaccion"
        Me.PictureBoxaccion.Size = New System.Drawing.Size(110, 34)
        Me.PictureBoxsalir.BackgroundImage = My.Resources.Resources.door_windows
        Me.PictureBoxsalir.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.PictureBoxsalir.Location = New System.Drawing.Point(1090, 3)
        Me.PictureBoxsalir.Name = "PictureBoxsalir"
        Me.PictureBoxsalir.Size = New System.Drawing.Size(54, 55)
        For Each boton As System.Windows.Forms.PictureBox In {Me.PictureBoxaccion, Me.PictureBoxsalir}
            boton.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
            boton.Cursor = System.Windows.Forms.Cursors.Hand
        Next
        Me.PanelArriba.Controls.AddRange(New System.Windows.Forms.Control() {Me.PanelFechas, Me.LabelInfo, Me.PictureBoxaccion, Me.PictureBoxsalir})
        Me.PanelArriba.BackColor = System.Drawing.Color.LightGray
        Me.PanelArriba.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelArriba.Name = "PanelArriba"
        Me.PanelArriba.Size = New System.Drawing.Size(1150, 80)
        '
        'DataGridViewdatos (toda la pantalla) y DataGridViewdatos2 (a la derecha, sólo donde se usa)
        '
        Me.DataGridViewdatos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridViewdatos.Name = "DataGridViewdatos"
        Me.DataGridViewdatos2.Dock = System.Windows.Forms.DockStyle.Right
        Me.DataGridViewdatos2.Name = "DataGridViewdatos2"
        Me.DataGridViewdatos2.Size = New System.Drawing.Size(560, 528)
        Me.DataGridViewdatos2.Visible = False
        For Each rejilla As System.Windows.Forms.DataGridView In {Me.DataGridViewdatos, Me.DataGridViewdatos2}
            rejilla.AllowUserToAddRows = False
            rejilla.AllowUserToDeleteRows = False
            rejilla.ReadOnly = True
            rejilla.BackgroundColor = System.Drawing.Color.White
            rejilla.RowHeadersWidth = 30
            rejilla.RowsDefaultCellStyle.BackColor = System.Drawing.Color.LightGray
            rejilla.AlternatingRowsDefaultCellStyle.BackColor = System.Drawing.Color.White
        Next
        '
        'PantallaConsulta
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1150, 608)
        Me.Controls.Add(Me.DataGridViewdatos)
        Me.Controls.Add(Me.DataGridViewdatos2)
        Me.Controls.Add(Me.PanelArriba)
        CType(Me.DataGridViewdatos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridViewdatos2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelArriba.ResumeLayout(False)
        Me.PanelArriba.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelArriba As System.Windows.Forms.Panel
    Friend WithEvents PanelFechas As System.Windows.Forms.Panel
    Friend WithEvents LabelDesde As System.Windows.Forms.Label
    Friend WithEvents LabelHasta As System.Windows.Forms.Label
    Friend WithEvents LabelInfo As System.Windows.Forms.Label
    Friend WithEvents DateTimePickerdesde As System.Windows.Forms.DateTimePicker
    Friend WithEvents DateTimePickerhasta As System.Windows.Forms.DateTimePicker
    Friend WithEvents PictureBoxaccion As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxsalir As System.Windows.Forms.PictureBox
    Friend WithEvents DataGridViewdatos As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewdatos2 As System.Windows.Forms.DataGridView
End Class
