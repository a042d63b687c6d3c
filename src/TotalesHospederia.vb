''' <summary>
''' Control › Total disponibilidad: for each day of a range, the rooms of the house in service
''' (HATIPOESTACIA 1, HAESTADO &lt;= 2 as in the cuadrantes) and their PAX, how many are booked
''' (DETALLERESERVAS rows of that day and their DRESPAXREAL) and how many are left.
''' </summary>
Public Class TotalesHospederia
    Inherits PantallaConsulta

    Public Sub New()
        Name = "TotalesHospederia"
        Text = "Total disponibilidad"
        PictureBoxaccion.BackgroundImage = My.Resources.BTNNEGROmostrar
    End Sub

    Private Sub PictureBoxaccion_Click(sender As Object, e As EventArgs) Handles PictureBoxaccion.Click
        If Not RangoValido() Then Exit Sub
        Dim DT = Consulta("SELECT dia,
        (select count(HAID) from SHERCOGESTIONHOTEL.dbo.HABITACIONES where HATIPOESTACIA = 1 and HAESTADO <= 2) as Habitaciones,
        (select count(DRESID) from SHERCOGESTIONHOTEL.dbo.DETALLERESERVAS where DRESFECHA = dia) as Ocupadas,
        (select isnull(sum(HACAPACIDAD),0) from SHERCOGESTIONHOTEL.dbo.HABITACIONES where HATIPOESTACIA = 1 and HAESTADO <= 2) as PAX,
        (select isnull(sum(DRESPAXREAL),0) from SHERCOGESTIONHOTEL.dbo.DETALLERESERVAS where DRESFECHA = dia) as PAXOcupados
        FROM SHERCOGESTIONHOTEL.dbo.FECHAS where dia >= @desde and dia <= @hasta order by dia",
                          "No se ha podido obtener la disponibilidad", "@desde", Desde(), "@hasta", Hasta())
        If DT Is Nothing Then Exit Sub
        DT.Columns.Add("Libres", GetType(Integer), "Habitaciones - Ocupadas").SetOrdinal(3)
        DT.Columns.Add("PAXLibres", GetType(Integer), "PAX - PAXOcupados")
        MuestraTabla(DataGridViewdatos, DT, "Fecha", "Habitaciones", "Ocupadas", "Libres", "PAX", "PAX ocupados", "PAX libres")
        LabelInfo.Text = "Total del periodo: " & DT.Compute("sum(Ocupadas)", "") & " de " & DT.Compute("sum(Habitaciones)", "") &
            " habitaciones ocupadas, " & DT.Compute("sum(PAXOcupados)", "") & " de " & DT.Compute("sum(PAX)", "") & " PAX"
    End Sub
End Class
