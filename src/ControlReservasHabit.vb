Imports System.Data.SqlClient
''' <summary>
''' The room-reservation twin of ControlReservas: the same screen and filters over the traces of the
''' room reservations (TRAZAS without TZDONDE = 1), named after the reservation's client.
''' </summary>
Public Class ControlReservasHabit
    Inherits ControlReservas

    Private Const NombreCliente As String = "rtrim(rtrim(isnull(USNOMBRE,'')) + ' ' + rtrim(isnull(USAPELLIDO1,'')) + ' ' + isnull(USAPELLIDO2,''))"

    Public Sub New()
        Name = "ControlReservasHabit"
        Text = "Control Acciones Reservas Habitaciones"
        Label9.Text = Text
    End Sub

    Protected Overrides Function SQLNombres() As String
        Return "SELECT DISTINCT " & NombreCliente & " as nombre
            FROM SHERCOGESTIONHOTEL.dbo.RESERVAS
            inner join CLIENTESRESERVA on USID = RESIDCLIENTE
            where " & NombreCliente & " like '%' + @nombre + '%'
            ORDER BY nombre"
    End Function

    Protected Overrides Function SQLNombre() As String
        Return "SELECT DISTINCT " & NombreCliente & " as nombre
            FROM SHERCOGESTIONHOTEL.dbo.RESERVAS
            inner join CLIENTESRESERVA on USID = RESIDCLIENTE
            where " & NombreCliente & " = @nombre"
    End Function

    ''' <summary>
    ''' Arrival date, arrival time and meal plan take the places of the booking's date, time and
    ''' service. RESRTIPOCOMIDA stays null, so the restaurant service labels are not applied.
    ''' </summary>
    Protected Overrides Function ComandoTrazas(Operador As String, Res As String, cnn As SqlConnection) As SqlCommand
        Dim cmd As New SqlCommand("SELECT * FROM (SELECT RESID as RESRID,RESPAX as RESRPAX," & NombreCliente & " as RESRNOMBRECOMPLETO,
        RESFECHAINI as RESRFECHARES,RESHORAINI as RESRHORA,TCONOMBRE,'' as COMNOMBRE
        ,RESESTADO as RESRTESTADO,TZFECHA,TTZACCION,TZOBSERVACION,EMUSUARIO,NULL as RESRTIPOCOMIDA
        FROM trazas
        inner join SHERCOGESTIONHOTEL.dbo.RESERVAS on RESID = TZRESERVA
        left join CLIENTESRESERVA on USID = RESIDCLIENTE
        inner join TIPOTRAZA on TZIDACCION = TTZID
        left join TIPOCOMIDA on RESIDTIPOCOMIDA = TCOID
        inner join EMPLEADOS on EMID = TZEMPLEADO
        where isnull(TZDONDE,0) <> 1) T
        where RESRFECHARES " & Operador & " @fecha " & Res, cnn)
        cmd.Parameters.Add("@fecha", SqlDbType.Date).Value = DateTimePickergrrtacrt.Value.Date
        Return cmd
    End Function
End Class
