''' <summary>
''' Previsión comedor: diners per day and service. The hotel's meal extras (EXTRASRESERVA of live
''' reservations: 339 or category 21 breakfast, 356 or 24 lunch and dinner, 363 or 23 dinner, 22
''' lunch; the reservation-level and the per-room lines together, as pax move between them) plus
''' the restaurant bookings (RESERVASREST by RESRTIPOCOMIDA, not cancelled).
''' </summary>
Public Class ControlPrevision
    Inherits PantallaConsulta

    Public Sub New()
        Name = "ControlPrevision"
        Text = "Previsión comedor"
        PictureBoxaccion.BackgroundImage = My.Resources.BTNNEGROmostrar
    End Sub

    ''' <summary>
    ''' The forecast from @desde to @hasta, one row per day that has diners.
    ''' </summary>
    Friend Shared Function Prevision(fechadesde As String, fechahasta As String) As DataTable
        Return Consulta("SELECT dia,sum(des) as Desayunos,sum(com) as Comidas,sum(mer) as Meriendas,sum(cen) as Cenas,
        sum(des + com + mer + cen) as Total
        FROM (SELECT ARFECHA as dia,
            case when ARTIPOPRODICTO = 339 or IDCategoria = 21 then isnull(ARCANTIDAD,0) else 0 end as des,
            case when ARTIPOPRODICTO = 356 or IDCategoria in (22,24) then isnull(ARCANTIDAD,0) else 0 end as com,
            0 as mer,
            case when ARTIPOPRODICTO in (356,363) or IDCategoria in (23,24) then isnull(ARCANTIDAD,0) else 0 end as cen
            FROM SHERCOGESTIONHOTEL.dbo.EXTRASRESERVA
            inner join SHERCOGESTIONHOTEL.dbo.RESERVAS on RESID = ARRESERVA
            inner join TPVHOSPEDERIA.dbo.Productos on IDProducto = ARTIPOPRODICTO
            where ARFECHA >= @desde and ARFECHA <= @hasta and RESESTADO = 0
        union all
            SELECT RESRFECHARES,
            case when RESRTIPOCOMIDA = 1 then RESRPAX else 0 end,
            case when RESRTIPOCOMIDA = 11 then RESRPAX else 0 end,
            case when RESRTIPOCOMIDA = 10 then RESRPAX else 0 end,
            case when RESRTIPOCOMIDA = 12 then RESRPAX else 0 end
            FROM SHERCOGESTIONHOTEL.dbo.RESERVASREST
            where RESRFECHARES >= @desde and RESRFECHARES <= @hasta and (RESRTESTADO <> 'A' or RESRTESTADO is null)) as comensales
        group by dia having sum(des + com + mer + cen) > 0 order by dia",
                        "No se ha podido obtener la previsión", "@desde", fechadesde, "@hasta", fechahasta)
    End Function

    ''' <summary>
    ''' Total diners (all services) of one day, dd/MM/yyyy; the housekeeping list prints the one of
    ''' the next day as cuantosmañana.
    ''' </summary>
    Friend Shared Function TotalDia(fecha As String) As String
        Dim DT = Prevision(fecha, fecha)
        If DT Is Nothing OrElse DT.Rows.Count = 0 Then Return "0"
        Return Convert.ToString(DT.Rows(0)("Total"))
    End Function

    Private Sub PictureBoxaccion_Click(sender As Object, e As EventArgs) Handles PictureBoxaccion.Click
        If Not RangoValido() Then Exit Sub
        Dim DT = Prevision(Desde(), Hasta())
        If DT IsNot Nothing Then MuestraTabla(DataGridViewdatos, DT, "Fecha", "Desayunos", "Comidas", "Meriendas", "Cenas", "Total")
    End Sub
End Class
