<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class VerDisponibilidadTipologia
    Inherits CuadrantePorTipo

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Los controles son los de CuadrantePorTipo; aquí solo cambian el nombre y el título.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SuspendLayout()
        '
        'VerDisponibilidadTipologia
        '
        Me.ClientSize = New System.Drawing.Size(1300, 700)
        Me.Name = "VerDisponibilidadTipologia"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Disponibilidad por tipología"
        Me.ResumeLayout(False)

    End Sub
End Class
