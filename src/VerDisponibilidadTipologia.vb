''' <summary>
''' Free rooms by type, bed and capacity for each day of a month, opened from NuevaReserva2 while
''' booking by type. It is CuadrantePorTipo in its "Ver las disponibles" mode, shown at once for
''' the current month; year and month can be changed and refreshed as there.
''' </summary>
Public Class VerDisponibilidadTipologia

    Private Sub VerDisponibilidadTipologia_Load(sender As Object, e As EventArgs) Handles Me.Load
        Label9.Text = "Disponibilidad por tipología"
        CheckBoxverdisp.Checked = True
        ' The close button of the screen removes the "Cuadrante Por Tipo" tab from Principal, so
        ' this dialog closes with its window instead.
        PictureBoxsalrec.Visible = False
        ' The base Load has already put the current year and month in the combos.
        InvokeOnClick(PictureBoxactrec, EventArgs.Empty)
    End Sub

    Private Sub VerDisponibilidadTipologia_Closing(sender As Object, e As ComponentModel.CancelEventArgs) Handles Me.Closing
        ' Cerrar FORMULARIO
        Me.Dispose()
    End Sub
End Class
