Imports System.Data.SqlClient

''' <summary>
''' The meal extras that a reservation's régimen (TIPOCOMIDA id) brings, kept in EXTRASRESERVA.
''' Per-room lines (ARHABITACION set) follow ReAsignarHabitaciones.GuardarHabitaciones.vb: one line a night with the room's PAX, 6/4/13 as
''' product 356 at TIPOCOMIDA 4's price, 7 as 363 at TIPOCOMIDA 3's, 8/1 as breakfast 339 at TIPOCOMIDA 1's dated the
''' next morning, and trace 17. Reservation lines ("bloque", no room, ARLISTADO 1) follow NuevaReserva2.GuardarReserva.vb: 7/15 as
''' 363, 13/14 as 356, 8/1 as 339 on the night's date, priced from TPVHOSPEDERIA Productos (FinDeSemana on Saturday
''' and Sunday). Any other régimen has no meal extras.
''' ReservarHabitaciones2.AsignarHabitacion.vb calls AñadeExtras2 and EliminarExtrasporHabitacion bare, the other callers write
''' Funciones.X: the class nested in this module serves both.
''' </summary>
Public Module ModuloFunciones

    Public Sub AñadeExtras2(idreserva As String, habitacion As String, subreserva As String, regimen As String)
        Funciones.AñadeExtras2(idreserva, habitacion, subreserva, regimen)
    End Sub

    Public Sub EliminarExtrasporHabitacion(idreserva As String, habitacion As String)
        Funciones.EliminarExtrasporHabitacion(idreserva, habitacion)
    End Sub

    Public NotInheritable Class Funciones

        ''' <summary>Adds the room's meal extras for every night of sub-reservation subreserva in that room.</summary>
        Public Shared Sub AñadeExtras2(idreserva As String, habitacion As String, subreserva As String, regimen As String)
            Dim producto As Integer = ProductoHabitacion(regimen)
            If producto = 0 Then Exit Sub
            Try
                Dim noches As DataTable = Consulta("select distinct DRESFECHA from DETALLERESERVAS
                    where DRESIDRESERVA = @reserva and DRESHABITACION = @habitacion and DRES2SUBRES = @subres",
                    "@reserva", idreserva, "@habitacion", habitacion, "@subres", subreserva)
                For Each noche As DataRow In noches.Rows
                    ComidaHabitacion(idreserva, habitacion, producto, Format(CDate(noche("DRESFECHA")), "dd/MM/yyyy"))
                Next
            Catch ex As Exception
                MsgBox("No se ha podido añadir la comida" & vbLf & ex.Message, MsgBoxStyle.Critical)
            End Try
        End Sub

        ''' <summary>Adds the room's meal extra for the night fecha (dd/MM/yyyy).</summary>
        Public Shared Sub AñadeExtrasPorDias(idreserva As String, habitacion As String, regimen As String, fecha As String)
            Dim producto As Integer = ProductoHabitacion(regimen)
            If producto = 0 Then Exit Sub
            Try
                ComidaHabitacion(idreserva, habitacion, producto, fecha)
            Catch ex As Exception
                MsgBox("No se ha podido añadir la comida" & vbLf & ex.Message, MsgBoxStyle.Critical)
            End Try
        End Sub

        ''' <summary>
        ''' Adds usoreducido people (DRUSOREDUCIDO of a detail row) to the reservation's meal line of the night fecha,
        ''' creating the line when the night has none yet.
        ''' </summary>
        Public Shared Sub AñadeExtrasBloque(idreserva As String, regimen As String, fecha As String, usoreducido As String)
            Dim producto As Integer = ProductoBloque(regimen)
            Dim cantidad As Integer = CInt(Val(usoreducido))
            If producto = 0 Or cantidad = 0 Then Exit Sub
            Try
                Dim linea As DataTable = Consulta("select ARID from EXTRASRESERVA where ARRESERVA = @reserva
                    and ARHABITACION is null and ARTIPOPRODICTO = @producto and ARFECHA = @fecha",
                    "@reserva", idreserva, "@producto", producto, "@fecha", fecha)
                If linea.Rows.Count > 0 Then
                    Consulta("update EXTRASRESERVA set ARCANTIDAD = ARCANTIDAD + @cantidad where ARID = @id",
                        "@cantidad", cantidad, "@id", linea.Rows(0)("ARID"))
                    Exit Sub
                End If
                Dim precios As DataTable = Consulta("SELECT Precio,FinDeSemana FROM TPVHOSPEDERIA.dbo.Productos where IDProducto = @producto",
                    "@producto", producto)
                Dim precio As Decimal = 0
                If precios.Rows.Count > 0 Then
                    Dim dia As Integer = Weekday(CDate(fecha))
                    precio = Convert.ToDecimal(precios.Rows(0)(If(dia = 7 Or dia = 1, "FinDeSemana", "Precio")))
                End If
                Consulta("insert into EXTRASRESERVA (ARRESERVA,ARTIPOPRODICTO,ARCANTIDAD,ARFECHA,AREMPLEADO,ARFECHAACCION,ARIVA,ARPRECIO,ARLISTADO)
                    values (@reserva,@producto,@cantidad,@fecha,@empleado,@fechaaccion,10,@precio,1)",
                    "@reserva", idreserva, "@producto", producto, "@cantidad", cantidad, "@fecha", fecha,
                    "@empleado", LasVariables.IDEmpleado, "@fechaaccion", CStr(Date.Now), "@precio", precio)
            Catch ex As Exception
                MsgBox("No se ha podido añadir los extras" & vbLf & ex.Message, MsgBoxStyle.Critical)
            End Try
        End Sub

        ''' <summary>
        ''' Deletes the per-room meal extras of the régimen from the night desdefecha on (the stay now ends that day).
        ''' The breakfast dated desdefecha belongs to the night before, so it stays.
        ''' </summary>
        Public Shared Sub EliminarExtrasporDias(idreserva As String, desdefecha As String, regimen As String)
            Dim producto As Integer = ProductoHabitacion(regimen)
            If producto = 0 Then Exit Sub
            Borra("delete from EXTRASRESERVA where ARRESERVA = @reserva and ARHABITACION is not null
                and ARTIPOPRODICTO = @producto and ARFECHA " & If(producto = 339, ">", ">=") & " @fecha",
                "@reserva", idreserva, "@producto", producto, "@fecha", desdefecha)
        End Sub

        ''' <summary>Deletes the reservation's meal lines (no room) of the régimen from the night desdefecha on.</summary>
        Public Shared Sub EliminarExtrasporBLOQUES(idreserva As String, desdefecha As String, regimen As String)
            Dim producto As Integer = ProductoBloque(regimen)
            If producto = 0 Then Exit Sub
            Borra("delete from EXTRASRESERVA where ARRESERVA = @reserva and ARHABITACION is null
                and ARTIPOPRODICTO = @producto and ARFECHA >= @fecha",
                "@reserva", idreserva, "@producto", producto, "@fecha", desdefecha)
        End Sub

        ''' <summary>Deletes the meal extras of a room that leaves the reservation.</summary>
        Public Shared Sub EliminarExtrasporHabitacion(idreserva As String, habitacion As String)
            Borra("delete from EXTRASRESERVA where ARRESERVA = @reserva and ARHABITACION = @habitacion
                and ARTIPOPRODICTO in (356,363,339)",
                "@reserva", idreserva, "@habitacion", habitacion)
        End Sub

        Private Shared Function ProductoHabitacion(regimen As String) As Integer
            Select Case Val(regimen)
                Case 6, 4, 13 : Return 356
                Case 7 : Return 363
                Case 8, 1 : Return 339
                Case Else : Return 0
            End Select
        End Function

        Private Shared Function ProductoBloque(regimen As String) As Integer
            Select Case Val(regimen)
                Case 7, 15 : Return 363
                Case 13, 14 : Return 356
                Case 8, 1 : Return 339
                Case Else : Return 0
            End Select
        End Function

        ''' <summary>
        ''' Sets the room's meal line of one night to the room's PAX that night: inserts it (with its trace) or, when a
        ''' line is already there, updates its quantity, so that a repeated call adds nothing twice.
        ''' </summary>
        Private Shared Sub ComidaHabitacion(idreserva As String, habitacion As String, producto As Integer, fecha As String)
            Dim plazas As DataTable = Consulta("select sum(DRESPAXREAL) as PAX from DETALLERESERVAS
                where DRESIDRESERVA = @reserva and DRESHABITACION = @habitacion and DRESFECHA = @fecha",
                "@reserva", idreserva, "@habitacion", habitacion, "@fecha", fecha)
            If plazas.Rows.Count = 0 OrElse IsDBNull(plazas.Rows(0)("PAX")) Then Exit Sub
            Dim pax As Integer = Convert.ToInt32(plazas.Rows(0)("PAX"))
            Dim fechacomida As String = fecha
            If producto = 339 Then fechacomida = Format(CDate(fecha).AddDays(1), "dd/MM/yyyy")

            Dim linea As DataTable = Consulta("select ARID from EXTRASRESERVA where ARRESERVA = @reserva
                and ARHABITACION = @habitacion and ARTIPOPRODICTO = @producto and ARFECHA = @fecha",
                "@reserva", idreserva, "@habitacion", habitacion, "@producto", producto, "@fecha", fechacomida)
            If linea.Rows.Count > 0 Then
                Consulta("update EXTRASRESERVA set ARCANTIDAD = @cantidad where ARID = @id",
                    "@cantidad", pax, "@id", linea.Rows(0)("ARID"))
                Exit Sub
            End If

            Dim tipocomida As Integer = If(producto = 356, 4, If(producto = 363, 3, 1))
            Dim precios As DataTable = Consulta("SELECT TCOPRECIO FROM TIPOCOMIDA WHERE TCOID = @tco", "@tco", tipocomida)
            Dim precio As Decimal = 0
            If precios.Rows.Count > 0 AndAlso Not IsDBNull(precios.Rows(0)("TCOPRECIO")) Then precio = precios.Rows(0)("TCOPRECIO")
            Consulta("insert into EXTRASRESERVA (ARRESERVA,ARHABITACION,ARTIPOPRODICTO,ARCANTIDAD,ARPRECIO,ARFECHA,AREMPLEADO,ARFECHAACCION,ARIVA)
                values (@idreserva,@habitacion,@producto,@cantidad,@precio,@fecha,@empleado,@fechaaccion,10)",
                "@idreserva", idreserva, "@habitacion", habitacion, "@producto", producto, "@cantidad", pax,
                "@precio", precio, "@fecha", fechacomida, "@empleado", LasVariables.IDEmpleado, "@fechaaccion", CStr(Date.Now))

            Dim nombre As String = If(producto = 356, "Pensión completa", If(producto = 363, "Media pensión", "Desayuno incluido"))
            Consulta("insert into trazas (TZFECHA,TZEMPLEADO,TZRESERVA,TZIDACCION,TZOBSERVACION)
                values (@fecha,@empleado,@idreserva,17,@observacion)",
                "@fecha", CStr(Date.Now), "@empleado", LasVariables.IDEmpleado, "@idreserva", idreserva,
                "@observacion", "Añadido extra: " & nombre & " del dia " & fecha)
        End Sub

        Private Shared Sub Borra(sql As String, ParamArray parametros() As Object)
            Try
                Consulta(sql, parametros)
            Catch ex As Exception
                MsgBox("No se ha podido borrar los extras" & vbLf & ex.Message, MsgBoxStyle.Critical)
            End Try
        End Sub

        ''' <summary>Runs one statement with its parameters given as name, value, name, value… and returns its rows.</summary>
        Private Shared Function Consulta(sql As String, ParamArray parametros() As Object) As DataTable
            Dim tabla As New DataTable
            Using cn As New SqlConnection(LasVariables.CadenaConexionPrivaviaH)
                Dim cmd As New SqlCommand(sql, cn)
                cmd.CommandTimeout = 100
                For i As Integer = 0 To parametros.Length - 2 Step 2
                    cmd.Parameters.AddWithValue(CStr(parametros(i)), If(parametros(i + 1), DBNull.Value))
                Next
                Dim adaptador As New SqlDataAdapter(cmd)
                adaptador.Fill(tabla)
            End Using
            Return tabla
        End Function

    End Class

End Module
