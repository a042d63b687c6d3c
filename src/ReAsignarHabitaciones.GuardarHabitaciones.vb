Partial Public Class ReAsignarHabitaciones
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saves the rooms shown in DataGridViewrhhabitas as the rooms of booking rridreserva. A
    ''' validation pass runs first and writes nothing. The method then opens one connection and
    ''' walks the detail rows already stored for the booking. A room still in the grid is rewritten
    ''' from its grid row. A room gone from the grid is either deleted or has its guests moved to a
    ''' grid room. A second pass over the grid inserts rooms not yet stored, with meal extras and a
    ''' login code, and the run ends with a new coordinator code. Any failure shows a message and
    ''' leaves the form open.
    ''' </summary>
    Private Sub PictureBox2_Click(sender As Object, e As EventArgs) Handles PictureBox2.Click

        ' This check comes before connecting, so nothing is written for an invitation that has no
        ' authoriser.
        If CheckBoxInvitacionrh.Checked = True And quienInvita = "" Then
            MsgBox("No se ha puesto quien autiriza la invitación", MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' Each row except the grid's new-row placeholder must give a number for price,
        ' DRESSUPCAMBHAB and pax before anything is written. The parsed value in valorv is thrown
        ' away; only whether parsing succeeds counts. A DBNull or empty cell becomes an empty
        ' string, which fails to parse, so the first such row stops the run and names its room in
        ' the message.
        For Each filav As DataGridViewRow In DataGridViewrhhabitas.Rows
            Dim valorv As Decimal
            ' Decimal.TryParse uses the current culture's number format, as do the implicit
            ' string-to-Decimal conversions of these same cells further down.
            If Not filav.IsNewRow AndAlso (Not Decimal.TryParse(Convert.ToString(filav.Cells("dresprecio").Value).Trim, valorv) _
                OrElse Not Decimal.TryParse(Convert.ToString(filav.Cells("DRESSUPCAMBHAB").Value).Trim, valorv) _
                OrElse Not Decimal.TryParse(Convert.ToString(filav.Cells("drespaxreal").Value).Trim, valorv)) Then
                ' Convert.ToString turns a null room cell into an empty string, so the message can
                ' end without a room number.
                MsgBox("Falta el precio, el suplemento o los pax de la habitación " & Convert.ToString(filav.Cells("DRESHABITACION").Value).Trim, MsgBoxStyle.Critical)
                Exit Sub
            End If
        Next

        ' Every command below shares this one connection, and none runs in a transaction. Each
        ' statement commits on its own, so any Exit Sub below leaves what was already written in
        ' place. That includes rooms renamed, deleted or added earlier in the same run.
        Using cone As New SqlClient.SqlConnection(CadenaConexionPrivaviaH)
        Try
            ' Any exception from Open is swallowed. The State test below decides whether the run
            ' goes on, so a failed open ends with the generic connection message and not the
            ' exception text.
            cone.Open()
        Catch ex As Exception
        End Try
        If cone.State = ConnectionState.Open Then

        Else
            MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical)
            ' Leaving from inside the Using block still disposes the connection.
            Exit Sub
        End If
        ' Counts the grid rows that match the stored room in hand. It is reset after each stored
        ' room, so 0 means that room is no longer in the grid.
        Dim encontrado As Integer = 0
        'SI ESTA YA EN LA RESERVA FUERA
        Dim CONEXION9999999 As New SqlClient.SqlCommand("select * from DETALLERESERVAS 
            where dresIDRESERVA = @idreserva", cone)
        ' This snapshot of the booking's detail rows is taken once, before any change. Rows
        ' renamed, deleted or inserted later in the run are not read again, so the first pass
        ' works only on the rooms that were stored when the button was pressed.
        Dim ADAPTADOR9999999 As New SqlClient.SqlDataAdapter(CONEXION9999999)
        Dim ds9999999 As New DataTable
        ' CommandTimeout is in seconds, and every command in this method sets the same 100.
        CONEXION9999999.CommandTimeout = 100
        ' The booking id is sent as text. Every later command passes rridreserva the same way, so
        ' SQL Server compares it against the column's own type.
        CONEXION9999999.Parameters.AddWithValue("@idreserva", CStr(rridreserva))
        Try
            ADAPTADOR9999999.Fill(ds9999999)
        Catch ex As Exception
            MsgBox("No se ha podido comprobar si ya estaba de antes" & vbLf & ex.Message, MsgBoxStyle.Critical)
            ' Every failure path in this method follows this pattern: a message, the default
            ' cursor, then Exit Sub.
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try
        ' This first pass handles every stored room of the booking. A room still in the grid is
        ' refreshed from its grid row; otherwise it is removed, or moved together with its guests.
        For z As Integer = 0 To ds9999999.Rows.Count - 1
            Dim habitacion As String = Convert.ToString(ds9999999.Rows(z).Item("DRESHABITACION")).Trim
            ' Every grid row is compared, so a room listed twice in the grid is updated twice. The
            ' values of the later row are the ones that stay stored, and encontrado ends at 2 for
            ' that room.
            For Each fila As DataGridViewRow In DataGridViewrhhabitas.Rows
                ' Both sides are trimmed, so a stored '105 ' matches a grid '105'.
                If Convert.ToString(ds9999999.Rows(z).Item("DRESHABITACION")).Trim = Trim(fila.Cells("DRESHABITACION").Value) Then
                    Dim hhab As String = Trim(fila.Cells("DRESHABITACION").Value)

                    ' The check at the top has refused an empty or non-numeric price,
                    ' DRESSUPCAMBHAB or pax cell, so these Decimal conversions do not throw.
                    Dim prec As Decimal = Trim(fila.Cells("dresprecio").Value)
                    Dim descu As String = Trim(fila.Cells("DRESDESCUENTO").Value)
                    ' idre comes from the grid's DRESIDRESERVA cell, not from rridreserva, and the
                    ' update's WHERE uses it. The row is therefore only found when the grid holds
                    ' the same booking id as the snapshot.
                    Dim idre As String = Trim(fila.Cells("DRESIDRESERVA").Value)
                    ' These are the first ten characters of the current date-time text. They hold
                    ' only the date where the culture writes a date in ten characters.
                    Dim fechaacci As String = Mid(Date.Now, 1, 10)
                    Dim suple As String = Trim(fila.Cells("DRESSUPLETORIA").Value)
                    Dim cuna As String = Trim(fila.Cells("DRESCUNA").Value)
                    Dim calentador As String = Trim(fila.Cells("DRESCALENTADOR").Value)
                    Dim suplediascan As String = Trim(fila.Cells("DRESDIASSUP").Value)
                    Dim supcamhab As Decimal = Trim(fila.Cells("DRESSUPCAMBHAB").Value)
                    Dim pax As Decimal = Trim(fila.Cells("drespaxreal").Value)
                    ' Every room gets the booking-wide rrfechaini and rrfechafin; no date is read
                    ' from the grid row.
                    Dim fechaini As Date = rrfechaini
                    Dim fechafin As Date = rrfechafin
                    Dim fechatarip As Date = fechaini
                    Dim dias As Long = DateDiff("d", fechaini, fechafin) - 1

                    ' An empty or non-numeric cell leaves invitado at 0, because the conversion
                    ' error is swallowed.
                    Dim invitado As Integer = 0
                    Try
                        invitado = Trim(fila.Cells("DRESINVITADO").Value)
                    Catch ex As Exception

                    End Try
                    ' A failed read leaves quieninvita1 as an empty string.
                    Dim quieninvita1 As String = ""
                    Try
                        quieninvita1 = Trim(fila.Cells("DRESQUIENINVITA").Value)
                    Catch ex As Exception

                    End Try


                    ' The WHERE uses the same room and booking that it sets, so the row's key
                    ' never changes. Everything else is overwritten from the grid, the dates come
                    ' from the booking-wide rrfechaini and rrfechafin, and DRESFECHA becomes
                    ' today.
                    Dim CONEXION2 As New SqlClient.SqlCommand("update DETALLERESERVAS set DRESHABITACION = @habitacion, DRESPRECIO = @param2,DRESDESCUENTO = @descuento, DRESFECHA = @fecha
                    ,DRESIDRESERVA = @idreserva,DRESFECHAINI = @fechaini, DRESFECHAFIN = @fechafin, DRESSUPLETORIA = @supletoria,DRESCUNA = @cuna
                    ,DRESCALENTADOR = @calentador,DRESSUPCAMBHAB = @param1,DRESDIASSUP = @diassup, DRESFECHAFIN2 = @fechafin2,DRESINVITADO = @invitado
                    ,DRESQUIENINVITA = @quieninvita,DRESPAXREAL = @paxreal,DRESSUPCRUZ = @supcruz where DRESHABITACION = @habitacion and DRESIDRESERVA = @idreserva", cone)
                    Dim ADAPTADOR2 As New SqlClient.SqlDataAdapter(CONEXION2)
                    Dim ds2 As New DataTable
                    CONEXION2.CommandTimeout = 100
                    Try
                        ' AddWithValue takes the SQL type from the .NET value. Price and
                        ' DRESSUPCAMBHAB therefore go as Decimal, while most other values, built
                        ' with CStr or Trim, go as text.
                        CONEXION2.Parameters.AddWithValue("@param2", prec)
                        CONEXION2.Parameters.AddWithValue("@param1", supcamhab)
                        CONEXION2.Parameters.AddWithValue("@habitacion", hhab)
                        CONEXION2.Parameters.AddWithValue("@descuento", descu)
                        CONEXION2.Parameters.AddWithValue("@fecha", fechaacci)
                        CONEXION2.Parameters.AddWithValue("@idreserva", idre)
                        ' CStr of a Date gives culture-formatted text, and Mid keeps its first ten
                        ' characters. @fechafin gets the whole CStr, which for a date with no time
                        ' part already holds only the date.
                        CONEXION2.Parameters.AddWithValue("@fechaini", Mid(fechatarip, 1, 10))
                        CONEXION2.Parameters.AddWithValue("@fechafin", CStr(fechafin))
                        CONEXION2.Parameters.AddWithValue("@supletoria", suple)
                        CONEXION2.Parameters.AddWithValue("@cuna", cuna)
                        CONEXION2.Parameters.AddWithValue("@calentador", calentador)
                        CONEXION2.Parameters.AddWithValue("@diassup", suplediascan)
                        ' This is the last night, departure minus one day, so leaving on day 10
                        ' gives day 9. The date is turned into text and its first ten characters
                        ' are kept.
                        CONEXION2.Parameters.AddWithValue("@fechafin2", Mid(DateAdd("d", -1, fechafin), 1, 10))
                        CONEXION2.Parameters.AddWithValue("@invitado", CStr(invitado))
                        CONEXION2.Parameters.AddWithValue("@quieninvita", quieninvita1)
                        CONEXION2.Parameters.AddWithValue("@paxreal", CStr(pax))
                        ' The cell's value goes in as it is, with no trimming or conversion, so
                        ' its own type sets the parameter type.
                        CONEXION2.Parameters.AddWithValue("@supcruz", fila.Cells("DRESSUPCRUZ").Value)
                        ' Fill only runs the statement here; no rows come back and the table stays
                        ' empty.
                        ADAPTADOR2.Fill(ds2)
                    Catch ex As Exception
                        MsgBox("No se ha podido añadir las habitaciones reservadas" & vbLf & ex.Message, MsgBoxStyle.Critical)
                        Me.Cursor = Cursors.Default
                        Exit Sub
                    End Try
                    encontrado = encontrado + 1
                End If
            Next

            ' A stored room missing from the grid (encontrado = 0) reaches the Else. That branch
            ' first checks whether the room has guests in this booking.
            If encontrado > 0 Then

            Else
                'comprobar si tiene algun huesped ya en detalleocupación 
                Dim CONEXION88888886 As New SqlClient.SqlCommand("select * from DETALLEOCUPACION where DOIDRESERVA = @idreserva
                and DONUMHABIACION = @habitacion", cone)
                ' Guests are looked up only for this booking and the old room number; guests of
                ' the same room in other bookings do not count.
                Dim ADAPTADOR88888886 As New SqlClient.SqlDataAdapter(CONEXION88888886)
                Dim ds88888886 As New DataTable
                CONEXION88888886.CommandTimeout = 100
                CONEXION88888886.Parameters.AddWithValue("@idreserva", CStr(rridreserva))
                CONEXION88888886.Parameters.AddWithValue("@habitacion", Convert.ToString(ds9999999.Rows(z).Item("DRESHABITACION")).Trim)
                Try
                    ADAPTADOR88888886.Fill(ds88888886)
                Catch ex As Exception
                    MsgBox("No se ha podido comprobar si no tiene huesped" & vbLf & ex.Message, MsgBoxStyle.Critical)
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End Try
                ' Guests in a dropped room force a choice between moving them to a room in the
                ' grid and deleting them.
                If ds88888886.Rows.Count > 0 Then
                    Dim boton1 As MsgBoxResult
' Answering No to moving and then No to the confirmation returns to this question. The only ways
' on are moving the guests or deleting them.
Pregunta:
                    boton1 = MsgBox("En esta Habitación (" & Convert.ToString(ds9999999.Rows(z).Item("DRESHABITACION")).Trim & ") hay " & ds88888886.Rows.Count & " huespedes. ¿Quieres pasarlos a otra habitación?", MsgBoxStyle.YesNo, "¿Cambiar habitación?")
                    If boton1 = vbNo Then
                        Dim boton2 As MsgBoxResult
                        ' A Yes here goes straight on to deleting the room's guests, its detail
                        ' row, its included meals and its login codes, in that order.
                        boton2 = MsgBox("¿Seguro que los quieres eliminar de la reserva?", MsgBoxStyle.YesNo, "¿Seguro?")
                        If boton2 = vbNo Then
                            GoTo Pregunta
                        End If

                        'Ellimina todos los huespedes de la habitacion
                        Dim CONEXION888888867 As New SqlClient.SqlCommand("delete from DETALLEOCUPACION 
                            where DONUMHABIACION = @habitacion and DOIDRESERVA = @idreserva", cone)
                        Dim ADAPTADOR888888867 As New SqlClient.SqlDataAdapter(CONEXION888888867)
                        Dim ds888888867 As New DataTable
                        CONEXION888888867.CommandTimeout = 100
                        CONEXION888888867.Parameters.AddWithValue("@habitacion", Convert.ToString(ds9999999.Rows(z).Item("DRESHABITACION")).Trim)
                        CONEXION888888867.Parameters.AddWithValue("@idreserva", CStr(rridreserva))
                        Try
                            ' Guests are deleted before the room's detail row. Both deletes match
                            ' the old room number together with rridreserva, so the same room in
                            ' other bookings is untouched.
                            ADAPTADOR888888867.Fill(ds888888867)
                        Catch ex As Exception
                            MsgBox("No se ha podido eliminar los huspedes que no esta en la lista" & vbLf & ex.Message, MsgBoxStyle.Critical)
                            Me.Cursor = Cursors.Default
                            Exit Sub
                        End Try

                        'Y borro la habitación de RESERVA

                        Dim CONEXION888888868 As New SqlClient.SqlCommand("delete from DETALLERESERVAS 
                             where DRESHABITACION = @habitacion and dresIDRESERVA = @idreserva", cone)
                        Dim ADAPTADOR888888868 As New SqlClient.SqlDataAdapter(CONEXION888888868)
                        Dim ds888888868 As New DataTable
                        CONEXION888888868.CommandTimeout = 100
                        CONEXION888888868.Parameters.AddWithValue("@habitacion", Convert.ToString(ds9999999.Rows(z).Item("DRESHABITACION")).Trim)
                        CONEXION888888868.Parameters.AddWithValue("@idreserva", CStr(rridreserva))
                        Try
                            ADAPTADOR888888868.Fill(ds888888868)
                        Catch ex As Exception
                            MsgBox("No se ha podido eliminar la habitacion que no esta en la lista" & vbLf & ex.Message, MsgBoxStyle.Critical)
                            Me.Cursor = Cursors.Default
                            Exit Sub
                        End Try

                        ' Because of the left join, an extra whose product is not found has a null
                        ' IDCategoria. The <> 10 test then drops it, so it does not appear in the
                        ' warning.
                        Dim CONEXION11888889999 As New SqlClient.SqlCommand("select * from EXTRASRESERVA 
                            left join [TPVHOSPEDERIA].[dbo].[Productos] on IDProducto = ARTIPOPRODICTO
                             where ARHABITACION = @habitacion and ARRESERVA = @idreserva
                             and IDCategoria <> 10", cone)
                        Dim ADAPTADOR11888889999 As New SqlClient.SqlDataAdapter(CONEXION11888889999)
                        Dim ds11888889999 As New DataTable
                        CONEXION11888889999.CommandTimeout = 100
                        CONEXION11888889999.Parameters.AddWithValue("@habitacion", Convert.ToString(ds9999999.Rows(z).Item("DRESHABITACION")).Trim)
                        CONEXION11888889999.Parameters.AddWithValue("@idreserva", CStr(rridreserva))
                        Try
                            ADAPTADOR11888889999.Fill(ds11888889999)
                        Catch ex As Exception
                            MsgBox("No se ha podido comprobar los extras la habitacion que no esta en la lista y no son servicios" & vbLf & ex.Message, MsgBoxStyle.Critical)
                            Me.Cursor = Cursors.Default
                            Exit Sub
                        End Try
                        ' When every remaining extra is excluded by the filter above, no box is
                        ' shown. Otherwise the loop builds one line per extra from quantity, name
                        ' and price. For example, ARCANTIDAD 2, Nombre 'Parking' and Precio 5 give
                        ' the line '2 Parking 5'.
                        If ds11888889999.Rows.Count > 0 Then
                            Dim esteaviso As String = ""
                            For y As Integer = 0 To ds11888889999.Rows.Count - 1
                                esteaviso = esteaviso & Convert.ToString(ds11888889999.Rows(y).Item("ARCANTIDAD")).Trim & " " & Convert.ToString(ds11888889999.Rows(y).Item("Nombre")).Trim & " " & Convert.ToString(ds11888889999.Rows(y).Item("Precio")) & vbLf
                            Next
                            ' The list exists only in this box and is not stored, hence the
                            ' request for a screenshot before accepting.
                            MsgBox("La habitación " & Convert.ToString(ds9999999.Rows(z).Item("DRESHABITACION")).Trim & " tiene estos extras que hay que pasar a la habitacion nueva que le vayas a poner" & vbLf & vbLf & esteaviso & vbLf & vbLf & "Haz un recorte o captura de pantalla antes de darle aceptar para no peder la información", MsgBoxStyle.Critical)
                            ' The cursor is reset but the run goes on; the warning does not stop
                            ' the deletes that follow.
                            Me.Cursor = Cursors.Default
                        End If

                        ' Only extras whose product name exactly matches one of these three are
                        ' removed. Every other extra of the room stays under the old room number;
                        ' the message above lists the non-service ones so they can be moved by
                        ' hand.
                        Dim CONEXION8888888991 As New SqlClient.SqlCommand("delete T1 from EXTRASRESERVA as T1
                            left join [TPVHOSPEDERIA].[dbo].[Productos] on IDProducto = ARTIPOPRODICTO
                             where ARHABITACION = @habitacion and ARRESERVA = @idreserva
                             and (Nombre = 'Desayuno incluido' or Nombre = 'comida incluida' or Nombre = 'Cena incluida')", cone)
                        Dim ADAPTADOR8888888991 As New SqlClient.SqlDataAdapter(CONEXION8888888991)
                        Dim ds8888888991 As New DataTable
                        CONEXION8888888991.CommandTimeout = 100
                        CONEXION8888888991.Parameters.AddWithValue("@habitacion", Convert.ToString(ds9999999.Rows(z).Item("DRESHABITACION")).Trim)
                        CONEXION8888888991.Parameters.AddWithValue("@idreserva", CStr(rridreserva))
                        Try
                            ADAPTADOR8888888991.Fill(ds8888888991)
                        Catch ex As Exception
                            MsgBox("No se ha podido eliminar los extras la habitacion que no esta en la lista" & vbLf & ex.Message, MsgBoxStyle.Critical)
                            Me.Cursor = Cursors.Default
                            Exit Sub
                        End Try

                        ' With the room gone from the booking its login codes are deleted, and
                        ' unlike the move branch no replacement code is created.
                        Dim CONEXION888811 As New SqlClient.SqlCommand("delete from LOGINWEB where LORESERVA= @idreserva 
                            and LOHABITACION = @habitacion", cone)
                        Dim ADAPTADOR888811 As New SqlClient.SqlDataAdapter(CONEXION888811)
                        Dim ds888811 As New DataTable
                        CONEXION888811.CommandTimeout = 100
                        CONEXION888811.Parameters.AddWithValue("@idreserva", CStr(rridreserva))
                        CONEXION888811.Parameters.AddWithValue("@habitacion", Convert.ToString(ds9999999.Rows(z).Item("DRESHABITACION")).Trim)
                        Try
                            ADAPTADOR888811.Fill(ds888811)
                        Catch ex As Exception
                            MsgBox("No se ha podido eliminar LOS CODIGOS AL LOGIN" & vbLf & ex.Message, MsgBoxStyle.Critical)
                            Me.Cursor = Cursors.Default
                            Exit Sub
                        End Try


                    Else
                        ' A Yes to the first question lands here. The guests, the detail row, the
                        ' extras and the login codes are all moved to a room that the user types.
                        Dim hhab As String
Aqui:
                        ' An empty answer asks again, and Cancel also returns an empty string, so
                        ' this prompt cannot be left without naming a room.
                        hhab = InputBox("Escride la habitación a donde hay que cambiarlos", "")
                        ' A reply made only of spaces has a length above zero and passes this
                        ' test. It then fails the grid check below, unless some grid row's room
                        ' trims to an empty string.
                        If Len(hhab) = 0 Then
                            MsgBox("Pon la habitación", vbOKOnly)
                            GoTo Aqui
                        End If

                        ' The target must be a room in the grid. pax comes from the last grid row
                        ' with that room and becomes the moved detail row's DRESPAXREAL.
                        Dim encontrada As Integer = 0
                        Dim pax As String = ""
                        For Each fila As DataGridViewRow In DataGridViewrhhabitas.Rows
                            If hhab.Trim = Trim(fila.Cells("DRESHABITACION").Value) Then
                                encontrada = encontrada + 1
                                pax = Trim(fila.Cells("DRESPAXREAL").Value)
                            End If
                        Next
                        ' The old room can never be chosen as the target. It was not found in the
                        ' grid, and only a grid room passes this test, so source and target always
                        ' differ.
                        If encontrada = 0 Then
                            MsgBox("La habitación no esta en habitaciones asignadas, pon una habitación que esta seleccionada", vbOKOnly)
                            GoTo Aqui
                        End If

                        ' The guests are renamed first, followed by the detail row, the extras and
                        ' the login codes. Each moves from the old room to the target for this
                        ' booking only.
                        Dim CONEXION888888886 As New SqlClient.SqlCommand("update DETALLEOCUPACION set DONUMHABIACION = @nueva
                             where DONUMHABIACION = @habitacion and DOIDRESERVA = @idreserva", cone)
                        Dim ADAPTADOR888888886 As New SqlClient.SqlDataAdapter(CONEXION888888886)
                        Dim ds888888886 As New DataTable
                        CONEXION888888886.CommandTimeout = 100
                        CONEXION888888886.Parameters.AddWithValue("@nueva", hhab)
                        CONEXION888888886.Parameters.AddWithValue("@habitacion", Convert.ToString(ds9999999.Rows(z).Item("DRESHABITACION")).Trim)
                        CONEXION888888886.Parameters.AddWithValue("@idreserva", CStr(rridreserva))
                        Try
                            ADAPTADOR888888886.Fill(ds888888886)
                        Catch ex As Exception
                            MsgBox("No se ha podido actualizar la nueva habitacion en detalle de ocupación" & vbLf & ex.Message, MsgBoxStyle.Critical)
                            Me.Cursor = Cursors.Default
                            Exit Sub
                        End Try

                        Dim habitacionantiguai1 As String = Convert.ToString(ds9999999.Rows(z).Item("DRESHABITACION")).Trim
                        ' The detail row keeps its prices and dates but takes the target room
                        ' number and its grid pax, unless the target already has a row in this
                        ' booking; then the old row is removed. DRESLLAVEENTREGADA is set back to 'N'.
                        Dim CONEXION888888887 As New SqlClient.SqlCommand("update  DETALLERESERVAS set DRESHABITACION = @nueva , DRESPAXREAL = @paxreal,DRESLLAVEENTREGADA ='N'
                             where DRESHABITACION = @habitacion and dresIDRESERVA = @idreserva
                             and not exists (select 1 from DETALLERESERVAS where DRESHABITACION = @nueva and dresIDRESERVA = @idreserva);
                             delete from DETALLERESERVAS where DRESHABITACION = @habitacion and dresIDRESERVA = @idreserva
                            ", cone)
                        ' For example, moving 101 to 105 where 105 has no stored row renames the
                        ' 101 row to 105, and the delete then finds nothing. If 105 already has a
                        ' row, the update matches nothing and the delete removes the 101 row, so
                        ' the moved guests share 105's existing row and its prices.
                        Dim ADAPTADOR888888887 As New SqlClient.SqlDataAdapter(CONEXION888888887)
                        Dim ds888888887 As New DataTable
                        CONEXION888888887.CommandTimeout = 100
                        CONEXION888888887.Parameters.AddWithValue("@nueva", hhab)
                        CONEXION888888887.Parameters.AddWithValue("@paxreal", pax)
                        CONEXION888888887.Parameters.AddWithValue("@habitacion", Convert.ToString(ds9999999.Rows(z).Item("DRESHABITACION")).Trim)
                        CONEXION888888887.Parameters.AddWithValue("@idreserva", CStr(rridreserva))
                        Try
                            ' Both statements of the batch run in this one Fill.
                            ADAPTADOR888888887.Fill(ds888888887)
                        Catch ex As Exception
                            MsgBox("No se ha podido actualizar la nueva habitacion en detalle de reserva" & vbLf & ex.Message, MsgBoxStyle.Critical)
                            Me.Cursor = Cursors.Default
                            Exit Sub
                        End Try


                        ' Unlike the delete branch, every extra of the old room moves here,
                        ' included meals and services alike.
                        Dim CONEXION888888888 As New SqlClient.SqlCommand("update EXTRASRESERVA set ARHABITACION = @nueva                           
                             where ARHABITACION = @habitacion and ARRESERVA = @idreserva", cone)
                        Dim ADAPTADOR888888888 As New SqlClient.SqlDataAdapter(CONEXION888888888)
                        Dim ds888888888 As New DataTable
                        CONEXION888888888.CommandTimeout = 100
                        CONEXION888888888.Parameters.AddWithValue("@nueva", hhab)
                        CONEXION888888888.Parameters.AddWithValue("@habitacion", Convert.ToString(ds9999999.Rows(z).Item("DRESHABITACION")).Trim)
                        CONEXION888888888.Parameters.AddWithValue("@idreserva", CStr(rridreserva))
                        Try
                            ADAPTADOR888888888.Fill(ds888888888)
                        Catch ex As Exception
                            MsgBox("No se ha podido actualizar los extras la habitacion" & vbLf & ex.Message, MsgBoxStyle.Critical)
                            Me.Cursor = Cursors.Default
                            Exit Sub
                        End Try


                        ' The old room's login codes are renamed to the target room, for this
                        ' booking only.
                        Dim CONEXION888888889 As New SqlClient.SqlCommand("update  LOGINWEB set LOHABITACION = @nueva
                             where LOHABITACION = @habitacion and LORESERVA = @idreserva", cone)
                        Dim ADAPTADOR888888889 As New SqlClient.SqlDataAdapter(CONEXION888888889)
                        Dim ds888888889 As New DataTable
                        CONEXION888888889.CommandTimeout = 100
                        CONEXION888888889.Parameters.AddWithValue("@nueva", hhab)
                        CONEXION888888889.Parameters.AddWithValue("@habitacion", Convert.ToString(ds9999999.Rows(z).Item("DRESHABITACION")).Trim)
                        CONEXION888888889.Parameters.AddWithValue("@idreserva", CStr(rridreserva))
                        Try
                            ADAPTADOR888888889.Fill(ds888888889)
                        Catch ex As Exception
                            MsgBox("No se ha podido actualizar la nueva habitacion en login de reserva" & vbLf & ex.Message, MsgBoxStyle.Critical)
                            Me.Cursor = Cursors.Default
                            Exit Sub
                        End Try

                        Dim CONEXION8888888811 As New SqlClient.SqlCommand("delete from LOGINWEB where LORESERVA= @idreserva 
                        and LOHABITACION = @habitacion", cone)
                        Dim ADAPTADOR8888888811 As New SqlClient.SqlDataAdapter(CONEXION8888888811)
                        Dim ds8888888811 As New DataTable
                        CONEXION8888888811.CommandTimeout = 100
                        CONEXION8888888811.Parameters.AddWithValue("@idreserva", CStr(rridreserva))
                        CONEXION8888888811.Parameters.AddWithValue("@habitacion", Convert.ToString(ds9999999.Rows(z).Item("DRESHABITACION")).Trim)
                        Try
                            ADAPTADOR8888888811.Fill(ds8888888811)
                        Catch ex As Exception
                            MsgBox("No se ha podido eliminar LOS CODIGOS AL LOGIN" & vbLf & ex.Message, MsgBoxStyle.Critical)
                            Me.Cursor = Cursors.Default
                            Exit Sub
                        End Try

                        ' habitaciones holds the target room as typed, and the login code below is
                        ' written for that room.
                        Dim habitaciones As String = hhab
                        Dim huespedcodigo As String = ""
                        Dim codigo As String = ""
                        ' Only the length of semillero is used. It is two characters of the
                        ' current date text, the booking id, two more characters and the room. For
                        ' booking id 1234 and room 105 that is 2 + 4 + 2 + 3 = 11, so the code is
                        ' 11 random letters.
                        Dim semillero As String = Mid(Date.Now, 1, 2) & rridreserva & Mid(Date.Now, 4, 2) & habitaciones.Trim
                        codigo = CodigoAleatorio(Len(semillero.Trim))
                        ' huespedcodigo is empty here, so the code stays as the random letters
                        ' alone.
                        codigo = codigo & huespedcodigo

                        ' A fresh code for the target room is inserted under rridreserva. The
                        ' target then holds its own earlier codes, the codes renamed from the old
                        ' room, and this new one.
                        Dim CONEXION8888888811A As New SqlClient.SqlCommand("insert into LOGINWEB (LORESERVA,LOHABITACION,LOCODIGO)
                        values (@idreserva,@habitacion,@codigo)", cone)
                        Dim ADAPTADOR8888888811A As New SqlClient.SqlDataAdapter(CONEXION8888888811A)
                        Dim ds8888888811A As New DataTable
                        CONEXION8888888811A.CommandTimeout = 100
                        CONEXION8888888811A.Parameters.AddWithValue("@idreserva", CStr(rridreserva))
                        CONEXION8888888811A.Parameters.AddWithValue("@habitacion", habitaciones)
                        CONEXION8888888811A.Parameters.AddWithValue("@codigo", codigo)
                        Try
                            ADAPTADOR8888888811A.Fill(ds8888888811A)
                        Catch ex As Exception
                            MsgBox("No se ha podido añadir LOS CODIGOS AL LOGIN" & vbLf & ex.Message, MsgBoxStyle.Critical)
                            Me.Cursor = Cursors.Default
                            Exit Sub
                        End Try

                    End If
                Else
                    'ELIMINO LA HABITACION Y SUS EXTRAS

                    Dim CONEXION888813 As New SqlClient.SqlCommand("delete from DETALLERESERVAS 
                    where DRESHABITACION = @habitacion and dresIDRESERVA = @idreserva", cone)
                    ' With no guests, the room is dropped without a question. Its detail row, its
                    ' three included meals and its login codes are removed. Any other extra stays
                    ' under the old room number and, unlike in the guest branch, is not listed to
                    ' the user.
                    Dim ADAPTADOR888813 As New SqlClient.SqlDataAdapter(CONEXION888813)
                    Dim ds888813 As New DataTable
                    CONEXION888813.CommandTimeout = 100
                    CONEXION888813.Parameters.AddWithValue("@habitacion", Convert.ToString(ds9999999.Rows(z).Item("DRESHABITACION")).Trim)
                    CONEXION888813.Parameters.AddWithValue("@idreserva", CStr(rridreserva))
                    Try
                        ADAPTADOR888813.Fill(ds888813)
                    Catch ex As Exception
                        MsgBox("No se ha podido eliminar la habitacion que no esta en la lista" & vbLf & ex.Message, MsgBoxStyle.Critical)
                        Me.Cursor = Cursors.Default
                        Exit Sub
                    End Try

                    Dim CONEXION8888888992 As New SqlClient.SqlCommand("delete T1 from EXTRASRESERVA as T1
                left join [TPVHOSPEDERIA].[dbo].[Productos] on IDProducto = ARTIPOPRODICTO
                           where ARHABITACION = @habitacion and ARRESERVA = @idreserva
                           and (Nombre = 'Desayuno incluido' or Nombre = 'comida incluida' or Nombre = 'Cena incluida')", cone)
                    Dim ADAPTADOR8888888992 As New SqlClient.SqlDataAdapter(CONEXION8888888992)
                    Dim ds8888888992 As New DataTable
                    CONEXION8888888992.CommandTimeout = 100
                    CONEXION8888888992.Parameters.AddWithValue("@habitacion", Convert.ToString(ds9999999.Rows(z).Item("DRESHABITACION")).Trim)
                    CONEXION8888888992.Parameters.AddWithValue("@idreserva", CStr(rridreserva))
                    Try
                        ADAPTADOR8888888992.Fill(ds8888888992)
                    Catch ex As Exception
                        MsgBox("No se ha podido eliminar los extras la habitacion que no esta en la lista" & vbLf & ex.Message, MsgBoxStyle.Critical)
                        Me.Cursor = Cursors.Default
                        Exit Sub
                    End Try


                    Dim CONEXION888811111 As New SqlClient.SqlCommand("delete from LOGINWEB where LORESERVA= @idreserva 
                        and LOHABITACION = @habitacion", cone)
                    Dim ADAPTADOR888811111 As New SqlClient.SqlDataAdapter(CONEXION888811111)
                    Dim ds888811111 As New DataTable
                    CONEXION888811111.CommandTimeout = 100
                    CONEXION888811111.Parameters.AddWithValue("@idreserva", CStr(rridreserva))
                    CONEXION888811111.Parameters.AddWithValue("@habitacion", Convert.ToString(ds9999999.Rows(z).Item("DRESHABITACION")).Trim)
                    Try
                        ADAPTADOR888811111.Fill(ds888811111)
                    Catch ex As Exception
                        MsgBox("No se ha podido eliminar LOS CODIGOS AL LOGIN" & vbLf & ex.Message, MsgBoxStyle.Critical)
                        Me.Cursor = Cursors.Default
                        Exit Sub
                    End Try
                End If
            End If


            ' Without this reset, a match for one stored room would carry over and make a later
            ' room that is missing from the grid look as if it were still there.
            encontrado = 0
        Next

        'AÑADO HABITACIONES SI NO ESTAN EN DETALLERESERVA
        For Each fila As DataGridViewRow In DataGridViewrhhabitas.Rows

            Dim habitacionfila As String = Trim(fila.Cells("DRESHABITACION").Value)

            'comprobar si tiene algun huesped ya en detalleocupación 
            Dim CONEXION88888886 As New SqlClient.SqlCommand("select * from DETALLEOCUPACION where DOIDRESERVA = @idreserva
            and DONUMHABIACION = @habitacion", cone)
            ' A room that already has guests in this booking counts as present even without a
            ' detail row, and it is not inserted.
            Dim ADAPTADOR88888886 As New SqlClient.SqlDataAdapter(CONEXION88888886)
            Dim ds88888886 As New DataTable
            CONEXION88888886.CommandTimeout = 100
            CONEXION88888886.Parameters.AddWithValue("@idreserva", CStr(rridreserva))
            CONEXION88888886.Parameters.AddWithValue("@habitacion", habitacionfila.Trim)
            Try
                ADAPTADOR88888886.Fill(ds88888886)
            Catch ex As Exception
                MsgBox("No se ha podido comprobar si no tiene huesped" & vbLf & ex.Message, MsgBoxStyle.Critical)
                Me.Cursor = Cursors.Default
                Exit Sub
            End Try

            'Compruebo si la habitacion esta en el detalle reserva
            'si es nueva enrea la habitacion placholder
            Dim CONEXION = New SqlClient.SqlCommand("select * from DETALLERESERVAS 
            where DRESHABITACION = @habitacion and dresIDRESERVA = @idreserva", cone)
            Dim ADAPTADOR = New SqlClient.SqlDataAdapter(CONEXION)
            Dim ds = New DataTable
            CONEXION.CommandTimeout = 100
            CONEXION.Parameters.AddWithValue("@habitacion", habitacionfila.Trim)
            CONEXION.Parameters.AddWithValue("@idreserva", CStr(rridreserva))
            Try
                ADAPTADOR.Fill(ds)
            Catch ex As Exception
                MsgBox("No se ha podido comprobar si la habitacion esta ya en la reserva" & vbLf & ex.Message, MsgBoxStyle.Critical)
                Me.Cursor = Cursors.Default
                Exit Sub
            End Try


            ' A room is added only when it has neither guests nor a detail row in this booking. A
            ' room that received moved guests and the renamed detail row in the first pass is
            ' skipped here, so it is not inserted, priced or given meal extras a second time.
            If ds88888886.Rows.Count = 0 And ds.Rows.Count = 0 Then


                ' As in the first pass, the booking id written comes from the grid's DRESIDRESERVA
                ' cell, while the two checks above used rridreserva.
                Dim idre As String = Trim(fila.Cells("DRESIDRESERVA").Value)
                Dim hhab As String = Trim(fila.Cells("DRESHABITACION").Value)
                'comprueba si ya esta reservada la habitacion
                Dim CONEXION22 = New SqlClient.SqlCommand("select DRESHABITACION, DRESFECHAINI, DRESFECHAFIN from DETALLERESERVAS 
                inner join RESERVAS on RESID = DRESIDRESERVA
                where DRESHABITACION = @habitacion and ((@fechaini between  DRESFECHAINI and DRESFECHAFIN2) 
                OR (@fechafin2 between  DRESFECHAINI and DRESFECHAFIN2)
                OR (DRESFECHAINI between @fechaini and @fechafin2))", cone)
                ' The overlap check has no booking filter. This room has no detail row in the
                ' current booking at this point, so any hit belongs to another booking, and the
                ' inner join skips detail rows without a matching RESERVAS row. Example: a new
                ' stay with @fechaini on the 10th and @fechafin2 on the 11th clashes with a stored
                ' stay from the 11th to the 13th by the second test. A stay stored as the 7th to
                ' the 9th, leaving on the 10th, does not clash, because DRESFECHAFIN2 holds the
                ' day before departure.
                Dim ADAPTADOR22 = New SqlClient.SqlDataAdapter(CONEXION22)
                Dim ds22 = New DataTable
                CONEXION22.CommandTimeout = 100
                CONEXION22.Parameters.AddWithValue("@habitacion", hhab)
                ' Both dates are booking-wide, and rrfechafin2 is compared on the same footing as
                ' the stored DRESFECHAFIN2.
                CONEXION22.Parameters.AddWithValue("@fechaini", CStr(rrfechaini))
                CONEXION22.Parameters.AddWithValue("@fechafin2", CStr(rrfechafin2))
                Try
                    ADAPTADOR22.Fill(ds22)
                Catch ex As Exception
                    MsgBox("No se ha podido obtener las habitaciones reservadas" & vbLf & ex.Message, MsgBoxStyle.Critical)
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End Try
                ' The first clash ends the whole run. The remaining grid rows are not added, while
                ' the removals and updates already made in the first pass stay.
                If ds22.Rows.Count > 0 Then
                    ' Only the first clashing row is reported. The message shows its DRESFECHAFIN
                    ' departure, although the test used DRESFECHAFIN2.
                    Dim fechaini1 As String = Convert.ToString(ds22.Rows(0).Item("DRESFECHAINI"))
                    Dim fechafin1 As String = Convert.ToString(ds22.Rows(0).Item("DRESFECHAFIN"))
                    MsgBox("La Habitación '" & hhab.Trim & "' ya esta reservada del '" & fechaini1.Trim & "' al '" & fechafin1.Trim & "'", MsgBoxStyle.Critical)
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If


                ' From here on, the row's values are read the same way as in the first pass's
                ' update, and the validation at the top keeps the Decimal conversions from
                ' throwing.
                Dim hhabplace As String = Trim(fila.Cells("DRESHABITACION").Value)
                Dim prec As Decimal = Trim(fila.Cells("dresprecio").Value)
                Dim descu As String = Trim(fila.Cells("DRESDESCUENTO").Value)

                Dim fechaacci As String = Mid(Date.Now, 1, 10)
                Dim suple As String = Trim(fila.Cells("DRESSUPLETORIA").Value)
                Dim cuna As String = Trim(fila.Cells("DRESCUNA").Value)
                Dim calentador As String = Trim(fila.Cells("DRESCALENTADOR").Value)
                Dim suplediascan As String = Trim(fila.Cells("DRESDIASSUP").Value)

                Dim supcamhab As Decimal = Trim(fila.Cells("DRESSUPCAMBHAB").Value)
                Dim pax As Decimal = Trim(fila.Cells("DRESPAXREAL").Value)
                Dim fechaini As Date = rrfechaini
                Dim fechafin As Date = rrfechafin
                Dim fechatarip As Date = fechaini
                Dim dias As Long = DateDiff("d", fechaini, fechafin) - 1
                Dim invitado As Integer = 0
                Try
                    invitado = Trim(fila.Cells("DRESINVITADO").Value)
                Catch ex As Exception

                End Try
                Dim quieninvita1 As String = ""
                Try
                    quieninvita1 = Trim(fila.Cells("DRESQUIENINVITA").Value)
                Catch ex As Exception

                End Try


                ' The insert writes the same columns as the first pass's update, and DRESFECHAFIN2
                ' is again one day before departure.
                Dim CONEXION2 = New SqlClient.SqlCommand("insert into DETALLERESERVAS (DRESHABITACION,DRESPRECIO,DRESDESCUENTO,DRESFECHA,DRESIDRESERVA
                ,DRESFECHAINI, DRESFECHAFIN, DRESSUPLETORIA,DRESCUNA,DRESCALENTADOR,DRESSUPCAMBHAB,DRESDIASSUP, DRESFECHAFIN2,DRESINVITADO,DRESQUIENINVITA,DRESPAXREAL,DRESSUPCRUZ)
                values (@habitacion,@param2,@descuento,@fecha,@idreserva,@fechaini,
                @fechafin,@supletoria,@cuna,@calentador,@param1,@diassup,
                @fechafin2,@invitado,@quieninvita,@paxreal,@supcruz)", cone)
                Dim ADAPTADOR2 = New SqlClient.SqlDataAdapter(CONEXION2)
                Dim ds2 = New DataTable
                CONEXION2.CommandTimeout = 100
                Try
                    CONEXION2.Parameters.AddWithValue("@param2", prec)
                    CONEXION2.Parameters.AddWithValue("@param1", supcamhab)
                    CONEXION2.Parameters.AddWithValue("@habitacion", hhabplace)
                    CONEXION2.Parameters.AddWithValue("@descuento", descu)
                    CONEXION2.Parameters.AddWithValue("@fecha", fechaacci)
                    CONEXION2.Parameters.AddWithValue("@idreserva", idre)
                    ' Unlike the update, the start date goes in as the whole CStr text and is not
                    ' cut to ten characters.
                    CONEXION2.Parameters.AddWithValue("@fechaini", CStr(fechatarip))
                    CONEXION2.Parameters.AddWithValue("@fechafin", CStr(fechafin))
                    CONEXION2.Parameters.AddWithValue("@supletoria", suple)
                    CONEXION2.Parameters.AddWithValue("@cuna", cuna)
                    CONEXION2.Parameters.AddWithValue("@calentador", calentador)
                    CONEXION2.Parameters.AddWithValue("@diassup", suplediascan)
                    CONEXION2.Parameters.AddWithValue("@fechafin2", Mid(DateAdd("d", -1, fechafin), 1, 10))
                    CONEXION2.Parameters.AddWithValue("@invitado", CStr(invitado))
                    CONEXION2.Parameters.AddWithValue("@quieninvita", quieninvita1)
                    CONEXION2.Parameters.AddWithValue("@paxreal", CStr(pax))
                    CONEXION2.Parameters.AddWithValue("@supcruz", fila.Cells("DRESSUPCRUZ").Value)
                    ADAPTADOR2.Fill(ds2)
                Catch ex As Exception
                    MsgBox("No se ha podido añadir las habitaciones reservadas" & vbLf & ex.Message, MsgBoxStyle.Critical)
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End Try

                'Ahora añado los servicios y las tazas y los extras
                fechatarip = fechatarip.AddDays(1).ToString("dd/MM/yyyy")

                ' Gives one row per priced date from arrival up to the day before departure.
                ' Arrival on day 1 and departure on day 4 gives days 1, 2 and 3. A date missing
                ' from FECHASCONPRECIO gets no meal extra below.
                Dim CONEXIONESTAN12 As New SqlClient.SqlCommand("SELECT distinct FPFECHA FROM FECHASCONPRECIO WHERE (FPFECHA >= @fechaini and FPFECHA < @fechafin)", cone)
                Dim ADAPTADORESTAN12 As New SqlClient.SqlDataAdapter(CONEXIONESTAN12)
                Dim DESTAN12 As New DataTable
                CONEXIONESTAN12.CommandTimeout = 100
                CONEXIONESTAN12.Parameters.AddWithValue("@fechaini", CStr(rrfechaini))
                CONEXIONESTAN12.Parameters.AddWithValue("@fechafin", CStr(rrfechafin))
                Try
                    ADAPTADORESTAN12.Fill(DESTAN12)
                Catch ex As Exception
                    MsgBox("No se ha podido obtener lel tipo de comida de la reserva" & vbLf & ex.Message, MsgBoxStyle.Critical)
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End Try

                ' rrtipocomida chooses which meal, if any, is added below. It is booking-wide, so
                ' every room inserted in this run gets the same meals.
                Dim tipodecomidaid As Integer = rrtipocomida
                Dim contarr As Integer = 0
                Dim contapmediaspen As Integer = 0
                Dim contacomp As Integer = 0
                ' Only TCOID 1, 3 and 4 are read, from TIPOCOMIDA in another database on the same
                ' server. Their prices feed the three insert branches below and are fetched again
                ' for each new room.
                Dim CONEXIONpreciosextras = New SqlClient.SqlCommand("SELECT distinct  [TCOID],[TCONOMBRE],[TCOPRECIO] FROM [SHERCOGESTIONHOTEL].[dbo].[TIPOCOMIDA] 
            WHERE TCOID in (1,4,3 )", cone)
                Dim ADAPTADORpreciosextras = New SqlClient.SqlDataAdapter(CONEXIONpreciosextras)
                Dim DSpreciosextras = New DataTable
                CONEXIONpreciosextras.CommandTimeout = 100
                Try
                    ADAPTADORpreciosextras.Fill(DSpreciosextras)
                Catch ex As Exception
                    MsgBox("No se ha podido obtener los precios de los tipo de comida" & vbLf & ex.Message, MsgBoxStyle.Critical)
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End Try

                ' A TCOID row missing from TIPOCOMIDA leaves its price at 0. The extras below are
                ' still inserted at that price.
                Dim pdesayuno As Decimal = 0
                Dim pmediapen As Decimal = 0
                Dim pcompen As Decimal = 0

                If DSpreciosextras.Rows.Count > 0 Then
                    For yi As Integer = 0 To DSpreciosextras.Rows.Count - 1
                        ' TCOID is compared as text, and each price passes through a string into
                        ' Decimal under the current culture. If a TCOID appears in more than one
                        ' row, the last row wins.
                        If Convert.ToString(DSpreciosextras.Rows(yi).Item("TCOID")) = "1" Then
                            pdesayuno = Convert.ToString(DSpreciosextras.Rows(yi).Item("TCOPRECIO"))
                        End If
                        If Convert.ToString(DSpreciosextras.Rows(yi).Item("TCOID")) = "4" Then
                            pmediapen = Convert.ToString(DSpreciosextras.Rows(yi).Item("TCOPRECIO"))
                        End If
                        If Convert.ToString(DSpreciosextras.Rows(yi).Item("TCOID")) = "3" Then
                            pcompen = Convert.ToString(DSpreciosextras.Rows(yi).Item("TCOPRECIO"))
                        End If
                    Next

                End If


                ' The three branches test different ids, so at most one of them runs, and any
                ' other rrtipocomida adds no meal extras. Each branch inserts one extra per priced
                ' date, with quantity pax and the unit price read above, and writes one trace row
                ' for each.
                If tipodecomidaid = 6 Or tipodecomidaid = 4 Or tipodecomidaid = 13 Then
                    For o As Integer = 0 To DESTAN12.Rows.Count - 1
                        ' FPFECHA is turned into text and cut to ten characters. A date-time value
                        ' therefore keeps only its date part where the culture writes a date in
                        ' ten characters.
                        Dim fechacomid As String = Mid(Convert.ToString(DESTAN12.Rows(o).Item("FPFECHA")), 1, 10)
                        Dim CONEXION12333 = New SqlClient.SqlCommand("insert into EXTRASRESERVA (ARRESERVA,ARHABITACION,ARTIPOPRODICTO,ARCANTIDAD,ARPRECIO,ARFECHA,AREMPLEADO,ARFECHAACCION,ARIVA)
                            values (@idreserva,@habitacion,356,@cantidad,@param2,@fecha,@empleado,@fechaaccion,10)", cone)
                        Dim ADAPTADOR12333 = New SqlClient.SqlDataAdapter(CONEXION12333)
                        Dim DS12333 = New DataTable
                        CONEXION12333.CommandTimeout = 100
                        CONEXION12333.Parameters.AddWithValue("@param2", pmediapen)
                        CONEXION12333.Parameters.AddWithValue("@idreserva", idre)
                        CONEXION12333.Parameters.AddWithValue("@habitacion", hhabplace)
                        ' The quantity is the room's pax as text, so pax 2 gives '2' on the row
                        ' for each priced date.
                        CONEXION12333.Parameters.AddWithValue("@cantidad", CStr(pax))
                        CONEXION12333.Parameters.AddWithValue("@fecha", fechacomid)
                        CONEXION12333.Parameters.AddWithValue("@empleado", CStr(IDEmpleado))
                        ' ARFECHAACCION, like the trace's TZFECHA, is the current date and time as
                        ' text, taken separately for each insert.
                        CONEXION12333.Parameters.AddWithValue("@fechaaccion", CStr(Date.Now))
                        Try
                            ADAPTADOR12333.Fill(DS12333)
                        Catch ex As Exception
                            MsgBox("No se ha podido añadir la comida" & vbLf & ex.Message, MsgBoxStyle.Critical)
                            Me.Cursor = Cursors.Default
                            Exit Sub
                        End Try
                        Dim fechacomid1 As String = Mid(Convert.ToString(DESTAN12.Rows(o).Item("FPFECHA")), 1, 10)

                        ' Each extra gets a trace row for the booking under IDEmpleado. If the
                        ' trace insert fails after the extra was written, the extra stays and the
                        ' run stops.
                        Dim CONEXIONd43554p2 As New SqlClient.SqlCommand("insert into trazas (TZFECHA,TZEMPLEADO,TZRESERVA,TZIDACCION,TZOBSERVACION)
                        values (@fecha,@empleado,@idreserva,17,
                        @observacion)", cone)
                        Dim ADAPTADORd43554p2 As New SqlClient.SqlDataAdapter(CONEXIONd43554p2)
                        Dim Dsd43554p2 As New DataTable
                        CONEXIONd43554p2.CommandTimeout = 100
                        CONEXIONd43554p2.Parameters.AddWithValue("@fecha", CStr(Date.Now))
                        CONEXIONd43554p2.Parameters.AddWithValue("@empleado", CStr(IDEmpleado))
                        CONEXIONd43554p2.Parameters.AddWithValue("@idreserva", idre)
                        CONEXIONd43554p2.Parameters.AddWithValue("@observacion", "Añadido extra: Pensión completa del dia " & fechacomid1)
                        Try
                            ADAPTADORd43554p2.Fill(Dsd43554p2)
                        Catch ex As Exception
                            MsgBox("No se ha podido añadir la traza" & vbLf & ex.Message, MsgBoxStyle.Critical)
                            Me.Cursor = Cursors.Default
                            Exit Sub
                        End Try
                    Next

                End If

                ' rrtipocomida 7 adds product 363 at the TCOID 3 price, and the trace text says
                ' 'Media pensión'.
                If tipodecomidaid = 7 Then
                    For o As Integer = 0 To DESTAN12.Rows.Count - 1
                        Dim fechacomid As String = Mid(Convert.ToString(DESTAN12.Rows(o).Item("FPFECHA")), 1, 10)
                        Dim CONEXION12333 = New SqlClient.SqlCommand("insert into EXTRASRESERVA (ARRESERVA,ARHABITACION,ARTIPOPRODICTO,ARCANTIDAD,ARPRECIO,ARFECHA,AREMPLEADO,ARFECHAACCION,ARIVA)
                            values (@idreserva,@habitacion,363,@cantidad,@param2,@fecha,@empleado,@fechaaccion,10)", cone)
                        Dim ADAPTADOR12333 = New SqlClient.SqlDataAdapter(CONEXION12333)
                        Dim DS12333 = New DataTable
                        CONEXION12333.CommandTimeout = 100
                        CONEXION12333.Parameters.AddWithValue("@param2", pcompen)
                        CONEXION12333.Parameters.AddWithValue("@idreserva", idre)
                        CONEXION12333.Parameters.AddWithValue("@habitacion", hhabplace)
                        CONEXION12333.Parameters.AddWithValue("@cantidad", CStr(pax))
                        CONEXION12333.Parameters.AddWithValue("@fecha", fechacomid)
                        CONEXION12333.Parameters.AddWithValue("@empleado", CStr(IDEmpleado))
                        CONEXION12333.Parameters.AddWithValue("@fechaaccion", CStr(Date.Now))
                        Try
                            ADAPTADOR12333.Fill(DS12333)
                        Catch ex As Exception
                            MsgBox("No se ha podido añadir la media pension" & vbLf & ex.Message, MsgBoxStyle.Critical)
                            Me.Cursor = Cursors.Default
                            Exit Sub
                        End Try
                        Dim fechacomid1 As String = Mid(Convert.ToString(DESTAN12.Rows(o).Item("FPFECHA")), 1, 10)

                        Dim CONEXIONd43554p2 As New SqlClient.SqlCommand("insert into trazas (TZFECHA,TZEMPLEADO,TZRESERVA,TZIDACCION,TZOBSERVACION)
                        values (@fecha,@empleado,@idreserva,17,
                        @observacion)", cone)
                        Dim ADAPTADORd43554p2 As New SqlClient.SqlDataAdapter(CONEXIONd43554p2)
                        Dim Dsd43554p2 As New DataTable
                        CONEXIONd43554p2.CommandTimeout = 100
                        CONEXIONd43554p2.Parameters.AddWithValue("@fecha", CStr(Date.Now))
                        CONEXIONd43554p2.Parameters.AddWithValue("@empleado", CStr(IDEmpleado))
                        CONEXIONd43554p2.Parameters.AddWithValue("@idreserva", idre)
                        CONEXIONd43554p2.Parameters.AddWithValue("@observacion", "Añadido extra: Media pensión del dia " & fechacomid1)
                        Try
                            ADAPTADORd43554p2.Fill(Dsd43554p2)
                        Catch ex As Exception
                            MsgBox("No se ha podido añadir la traza" & vbLf & ex.Message, MsgBoxStyle.Critical)
                            Me.Cursor = Cursors.Default
                            Exit Sub
                        End Try
                    Next

                End If

                ' rrtipocomida 8 or 1 adds product 339 at the TCOID 1 price, dated one day after
                ' each priced date.
                If tipodecomidaid = 8 Or tipodecomidaid = 1 Then
                    For o As Integer = 0 To DESTAN12.Rows.Count - 1
                        Dim fechacomid As String = Mid(Convert.ToString(DESTAN12.Rows(o).Item("FPFECHA")), 1, 10)
                        'Añado el desayuno el dia siguiente al de la fecha que tiene el grid
                        fechacomid = DateAdd("d", 1, fechacomid)
                        Dim CONEXION12333 = New SqlClient.SqlCommand("insert into EXTRASRESERVA (ARRESERVA,ARHABITACION,ARTIPOPRODICTO,ARCANTIDAD,ARPRECIO,ARFECHA,AREMPLEADO,ARFECHAACCION,ARIVA)
                            values (@idreserva,@habitacion,339,@cantidad,@param2,@fecha,@empleado,@fechaaccion,10)", cone)
                        Dim ADAPTADOR12333 = New SqlClient.SqlDataAdapter(CONEXION12333)
                        Dim DS12333 = New DataTable

                        CONEXION12333.CommandTimeout = 100
                        CONEXION12333.Parameters.AddWithValue("@param2", pdesayuno)
                        CONEXION12333.Parameters.AddWithValue("@idreserva", idre)
                        CONEXION12333.Parameters.AddWithValue("@habitacion", hhabplace)
                        CONEXION12333.Parameters.AddWithValue("@cantidad", CStr(pax))
                        CONEXION12333.Parameters.AddWithValue("@fecha", fechacomid)
                        CONEXION12333.Parameters.AddWithValue("@empleado", CStr(IDEmpleado))
                        CONEXION12333.Parameters.AddWithValue("@fechaaccion", CStr(Date.Now))
                        Try
                            ADAPTADOR12333.Fill(DS12333)
                        Catch ex As Exception
                            MsgBox("No se ha podido añadir el desayuno" & vbLf & ex.Message, MsgBoxStyle.Critical)
                            Me.Cursor = Cursors.Default
                            Exit Sub
                        End Try
                        ' The trace names the unshifted priced date, so its text reads one day
                        ' earlier than the breakfast's ARFECHA.
                        Dim fechacomid1 As String = Mid(Convert.ToString(DESTAN12.Rows(o).Item("FPFECHA")), 1, 10)

                        Dim CONEXIONd43554p2 As New SqlClient.SqlCommand("insert into trazas (TZFECHA,TZEMPLEADO,TZRESERVA,TZIDACCION,TZOBSERVACION)
                        values (@fecha,@empleado,@idreserva,17,
                        @observacion)", cone)
                        Dim ADAPTADORd43554p2 As New SqlClient.SqlDataAdapter(CONEXIONd43554p2)
                        Dim Dsd43554p2 As New DataTable
                        CONEXIONd43554p2.CommandTimeout = 100
                        CONEXIONd43554p2.Parameters.AddWithValue("@fecha", CStr(Date.Now))
                        CONEXIONd43554p2.Parameters.AddWithValue("@empleado", CStr(IDEmpleado))
                        CONEXIONd43554p2.Parameters.AddWithValue("@idreserva", idre)
                        CONEXIONd43554p2.Parameters.AddWithValue("@observacion", "Añadido extra: Desyuno incluido del dia " & fechacomid1)
                        Try
                            ADAPTADORd43554p2.Fill(Dsd43554p2)
                        Catch ex As Exception
                            MsgBox("No se ha podido añadir la traza" & vbLf & ex.Message, MsgBoxStyle.Critical)
                            Me.Cursor = Cursors.Default
                            Exit Sub
                        End Try
                    Next

                End If

                Dim habitaciones1 As String = hhabplace
                Dim huespedcodigo As String = ""
                Dim codigo As String = ""
                ' The length rule is the same as in the move branch, but with the grid's booking
                ' id in place of rridreserva. For id 1234 and room 105 the code has 11 letters.
                Dim semillero As String = Mid(Date.Now, 1, 2) & idre & Mid(Date.Now, 4, 2) & habitaciones1.Trim
                codigo = CodigoAleatorio(Len(semillero.Trim))
                codigo = codigo & huespedcodigo

                Dim CONEXION12333withold88 = New SqlClient.SqlCommand("insert into LOGINWEB (LORESERVA,LOHABITACION,LOCODIGO)
                values (@idreserva,@habitacion,@codigo)", cone)
                Dim ADAPTADOR12333withold88 = New SqlClient.SqlDataAdapter(CONEXION12333withold88)
                Dim DS12333withold88 = New DataTable
                CONEXION12333withold88.CommandTimeout = 100
                ' idre is the grid's booking id, the same value written into the detail row above.
                CONEXION12333withold88.Parameters.AddWithValue("@idreserva", idre)
                CONEXION12333withold88.Parameters.AddWithValue("@habitacion", habitaciones1)
                CONEXION12333withold88.Parameters.AddWithValue("@codigo", codigo)
                Try
                    ADAPTADOR12333withold88.Fill(DS12333withold88)
                Catch ex As Exception
                    MsgBox("No se ha podido añadir LOS CODIGOS AL LOGIN" & vbLf & ex.Message, MsgBoxStyle.Critical)
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End Try
            End If


        Next

        Dim codigox As String = ""
        ' The length is 5 + 2 + the booking id length + 2, and five is taken off before drawing.
        ' The random part therefore has 4 + the booking id length letters after the fixed prefix;
        ' for booking id 1234 that is 8 letters, 13 characters in all.
        Dim semilleroxxx As String = "56789" & Mid(Date.Now, 1, 2) & rridreserva & Mid(Date.Now, 4, 2)
        codigox = "ELOAG" & CodigoAleatorio(Len(semilleroxxx.Trim) - 5)

        ' The coordinator row has no room and LOACCESO = 1, which sets it apart from the per-room
        ' codes. A new one is inserted on every run that reaches this point.
        Dim CONEXION12333withold888 = New SqlClient.SqlCommand("insert into LOGINWEB (LORESERVA,LOCODIGO,LOACCESO)
                values (@idreserva,@codigo,1)", cone)
        Dim ADAPTADOR12333withold888 = New SqlClient.SqlDataAdapter(CONEXION12333withold888)
        Dim DS12333withold888 = New DataTable
        CONEXION12333withold888.CommandTimeout = 100
        CONEXION12333withold888.Parameters.AddWithValue("@idreserva", CStr(rridreserva))
        CONEXION12333withold888.Parameters.AddWithValue("@codigo", codigox)
        Try
            ADAPTADOR12333withold888.Fill(DS12333withold888)
        Catch ex As Exception
            MsgBox("No se ha podido añadir LOS CODIGOS AL LOGIN del coordinador" & vbLf & ex.Message, MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try

        ' Moved rooms, added rooms and the coordinator all got new codes above, so a check-in mail
        ' sent before this change does not carry them.
        MsgBox("Manda otra vez el correo para el check-in, ya que hay cambios y lo que le ha llegado no le sirve", vbOKOnly)
        cone.Close()
        ' The form is disposed and closed only on this path. Every earlier Exit Sub leaves it open
        ' with the grid as the user left it.
        MyBase.Dispose()
        Me.Close()
        End Using

    End Sub

    ''' <summary>
    ''' Returns exactly longitud letters drawn from the ten-letter set, and zero or a negative
    ''' length gives an empty string. Byte values 250 to 255 are thrown away. Since 250 is 25 times
    ''' 10, each letter then gets exactly 25 byte values and is equally likely; keeping all 256
    ''' would favour the first six letters, because 256 mod 10 is 6. Only 6 bytes in 256 are
    ''' rejected, so the loop rarely needs more than a few extra draws.
    ''' </summary>
    Private Shared Function CodigoAleatorio(longitud As Integer) As String
        ' The ten letters are all different, so index 0 is 'M' and index 9 is 'O'.
        Const letras As String = "MURCIELAGO"
        Dim resultado As New System.Text.StringBuilder()
        ' A one-byte buffer, refilled by each GetBytes call.
        Dim octeto(0) As Byte
        ' A new cryptographic generator is created for each call and disposed once the string is
        ' long enough.
        Using rng As New System.Security.Cryptography.RNGCryptoServiceProvider()
            While resultado.Length < longitud
                rng.GetBytes(octeto)
                If octeto(0) < 250 Then
                    ' Example: byte 37 gives 37 mod 10 = 7, the letter 'A', and byte 249 gives 9,
                    ' the letter 'O'. Byte 250 fails the test above, so nothing is appended and
                    ' another byte is drawn.
                    resultado.Append(letras(octeto(0) Mod letras.Length))
                End If
            End While
        End Using
        Return resultado.ToString()
    End Function

End Class
