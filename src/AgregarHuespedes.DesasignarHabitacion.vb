' Takes the ticked guests of one room in the current reservation out of that room. Depending on
' the user's answer, it either deletes their occupancy rows or moves them to a room the user types
' in, and it can reset the booked price of that new room. Each write uses its own parameterized
' command on one shared connection and is followed by an insert into trazas. Any error shows a
' message and stops. Both grids are then reloaded, and the room grid is coloured by comparing each
' room's capacity with the number of guests now in it.
Imports System.Data.SqlClient

Partial Public Class AgregarHuespedes
    Inherits Form

    ''' <summary>
    ''' The order is fixed: commit the grid edit, validate the selection, open the connection,
    ''' confirm with the user, write the changes, then reload both grids. Every Exit Sub after the
    ''' Using line leaves the Using block, so the connection is disposed on every early exit as well
    ''' as at the end.
    ''' </summary>
    Private Sub PictureBoxahdesag_Click(sender As Object, e As EventArgs) Handles PictureBoxahdesag.Click
        ' Ending any pending cell edit on the grid commits it, so a checkbox that was just ticked
        ' reads as checked in the loops below.
        PictureBoxahasig.Select()
        DataGridViewahhabconhuesp.EndEdit()
        ' contador counts ticked rows. ahabact holds the room of the first ticked row, and "0"
        ' means no ticked row has been seen yet.
        Dim contador As Integer = 0
        Dim ahabdires As String = ""
        Dim ahabact As String = "0"
        ' cont3 stays 0 until the first moved row has been written, which limits the room and
        ' price prompts to one each per click.
        Dim cont3 As Integer = 0
        Dim respresc = ""
        Dim preciosc = ""

        Dim fecdesde As Date = Labelahdesde.Text.Trim
        Dim fechasta As Date = Labelahhasta.Text.Trim
        ' DateAdd subtracts one day and Mid keeps the first 10 characters of its string form,
        ' which is then converted back into a Date.
        fechasta = Mid(DateAdd("d", -1, fechasta), 1, 10)

        For Each fila As DataGridViewRow In Me.DataGridViewahhabconhuesp.Rows
            Dim check As Boolean = CBool(fila.Cells("Selho").Value)
            If check Then        'si la columna verificador esta en True
                ' Every ticked row must share one room. With ticked rows in rooms 101, 101 and
                ' 102, the third row triggers the message and the method exits before anything is
                ' written.
                If ahabact <> "0" And ahabact <> fila.Cells("DONUMHABIACION").Value Then
                    MsgBox("Son habitaciones distintas y no se puede, desasigna habitación por habitación")
                    Exit Sub
                End If
                ahabact = fila.Cells("DONUMHABIACION").Value
                contador = contador + 1

            End If
        Next

        ' If no row is ticked there is nothing to do, so the method exits before any connection is
        ' opened.
        If contador = 0 Then
            MsgBox("No hay nada seleccionado")
            Exit Sub
        End If

        ' The Using block spans the writes and the reload below, so both use this same connection.
        Using Conex As New SqlConnection(CadenaConexionPrivaviaH)
        Conex.Open()
        If Conex.State = ConnectionState.Open Then
        Else
            MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical)
            Exit Sub
        End If

        If contador > 0 Then
            ' The count shown is the number of ticked rows, for example "( 3 )".
            Dim resp = MsgBox("¿Quieres desasignar los registros seleccionados ( " & contador & " )?", vbYesNo, "¿Desasignar?")
            If resp = MsgBoxResult.No Then
                MsgBox("Operacion cancelada", MsgBoxStyle.Critical)
                Me.Cursor = Cursors.Default
                Exit Sub
            End If
            ' "No" deletes the occupancy rows. "Yes" keeps the guests and moves them to another
            ' room.
            Dim respphab = MsgBox("¿Quieres asignar los huspedes a otra habitación?", vbYesNo, "¿Desasignar?")
            If respphab = MsgBoxResult.No Then
                'sentencia sql entra todos los que esten seleccionados
                For Each fila As DataGridViewRow In Me.DataGridViewahhabconhuesp.Rows
                    Dim check As Boolean = CBool(fila.Cells("Selho").Value)
                    If check Then        'si la columna verificador esta en True
                        Dim strSQL As String = ""
                        ' Only the DETALLEOCUPACION row identified by DOID is removed. The room's
                        ' booking row in DETALLERESERVAS is left as it is.
                        strSQL = "delete from DETALLEOCUPACION where DOID = @doid"
                        Dim cmd As New SqlCommand(strSQL, Conex)
                        cmd.Parameters.AddWithValue("@doid", Convert.ToString(fila.Cells("DOID").Value))
                        ' Fill executes the command even though a delete returns no rows, so dtout
                        ' stays empty. CommandTimeout is set before Fill and therefore still
                        ' applies.
                        Dim da As New SqlDataAdapter(cmd)
                        Dim dtout As New DataTable
                        cmd.CommandTimeout = 100
                        ' Rows are written one at a time with no transaction. If a later row
                        ' fails, the deletions and trace rows already written for earlier rows
                        ' stay in place.
                        Try
                            da.Fill(dtout)
                        Catch ex As Exception
                            MsgBox("No se ha podido borrar la asignación" & Chr(10) & ex.Message, MsgBoxStyle.Critical)
                            Me.Cursor = Cursors.Default
                            Exit Sub
                        End Try

                        ' Action code 3 records the removal. The client number is joined to the
                        ' fixed text inside SQL, using the string parameter.
                        Dim strSQL2 As String = ""
                        strSQL2 = "insert into trazas (TZFECHA,TZEMPLEADO,TZRESERVA,TZIDACCION,TZOBSERVACION)
                            values (@fecha,@empleado,@reserva,3,
                            'Desasignado el cliente nº ' + @cliente)"
                        Dim cmd2 As New SqlCommand(strSQL2, Conex)
                        ' The timestamp is sent as text, formatted by the current culture of the
                        ' machine.
                        cmd2.Parameters.AddWithValue("@fecha", CStr(Date.Now))
                        cmd2.Parameters.AddWithValue("@empleado", Convert.ToString(UsuarioActivo))
                        cmd2.Parameters.AddWithValue("@reserva", Labelahidres.Text.Trim)
                        cmd2.Parameters.AddWithValue("@cliente", Convert.ToString(fila.Cells("DOIDCLIENTE").Value))
                        Dim da2 As New SqlDataAdapter(cmd2)
                        Dim dtout2 As New DataTable
                        cmd2.CommandTimeout = 100
                        Try
                            da2.Fill(dtout2)
                        Catch ex As Exception
                            MsgBox("No se ha podido añadir la traza" & Chr(10) & ex.Message, MsgBoxStyle.Critical)
                            Me.Cursor = Cursors.Default
                            Exit Sub
                        End Try
                    End If
                Next


            Else
                'sentencia sql entra todos los que esten seleccionados
                Dim ahabdis As String = ""
                ' preciosac is declared outside the loop, so the price settled on the first row
                ' carries into later rows.
                Dim preciosac = "0"
                For Each fila As DataGridViewRow In Me.DataGridViewahhabconhuesp.Rows
                    Dim check As Boolean = CBool(fila.Cells("Selho").Value)
                    If check Then        'si la columna verificador esta en True
                        ' DoEvents processes pending window messages so the form repaints before
                        ' the InputBox appears.
                        Application.DoEvents()
                        ' An Integer compared with Nothing is compared with 0. The test is
                        ' therefore true only until cont3 is set to 1 further down, so the room is
                        ' asked for once and ahabdis is reused for every later ticked row.
                        If cont3 = Nothing Then
                            ahabdis = InputBox("Escribe a que habitación quieres cambiar")
                            ' An empty answer, which includes cancelling the InputBox, or the same
                            ' room the guests are already in (ahabact) ends the method before
                            ' anything has been written.
                            If ahabdis.Trim = "" Or ahabact = ahabdis.Trim Then
                                MsgBox("No se ha metido ninguna hacitación o es la misma", MsgBoxStyle.Critical)
                                Exit Sub
                            End If
                        End If

                        Dim contactuh = 0
                        Dim contencuh = 0
                        Dim contactinsh = 0

                        If CBool(fila.Cells("Selho").Value) = True Then        'si la columna verificador esta en True
                            If contactuh = 0 Then
                                Dim strSQL As String = ""
                                ' Points this occupancy row at the new room.
                                strSQL = "update DETALLEOCUPACION set DONUMHABIACION = @habnueva
                                        where DOID = @doid"
                                Dim cmd As New SqlCommand(strSQL, Conex)
                                cmd.Parameters.AddWithValue("@habnueva", ahabdis.Trim)
                                cmd.Parameters.AddWithValue("@doid", Convert.ToString(fila.Cells("DOID").Value))
                                Dim da As New SqlDataAdapter(cmd)
                                Dim dtout As New DataTable
                                cmd.CommandTimeout = 100
                                Try
                                    da.Fill(dtout)
                                Catch ex As Exception
                                    MsgBox("No se ha podido cambiar la asignación en ocupación" & Chr(10) & ex.Message, MsgBoxStyle.Critical)
                                    Me.Cursor = Cursors.Default
                                    Exit Sub
                                End Try

                                'Aquí esto lo que hace es evitar que de los que esten en la misma habitación que estamos quitado en el ciclo for que son todos los huespedes pueda cambiar el precio más veces
                                Dim strpresin = "SELECT * FROM SHERCOGESTIONHOTEL.dbo.DETALLEOCUPACION
                                    where DOIDRESERVA = @reserva and DONUMHABIACION = @hab"

                                ' The room taken from the grid row is still the old one, because
                                ' the grid is only reloaded after the loop ends.
                                Dim cmdpresin As New SqlCommand(strpresin, Conex)
                                cmdpresin.Parameters.AddWithValue("@reserva", Labelahidres.Text.Trim)
                                cmdpresin.Parameters.AddWithValue("@hab", Convert.ToString(fila.Cells("DONUMHABIACION").Value))
                                Dim dapresin As New SqlDataAdapter(cmdpresin)
                                Dim dtoutpresin As New DataTable
                                cmdpresin.CommandTimeout = 100
                                Try
                                    dapresin.Fill(dtoutpresin)
                                Catch ex As Exception
                                    MsgBox("No se ha podido comprobar si hay mas en la misma habitación" & Chr(10) & ex.Message, MsgBoxStyle.Critical)
                                    Me.Cursor = Cursors.Default
                                    Exit Sub
                                End Try

                                'sql origen
                                Dim hayoa = 0
                                ' Reads the booked price of the new room under ahidreserva.
                                ' DISTINCT gives one row per different price, and only the first
                                ' row is used below.
                                Dim strpre = "SELECT distinct DRESPRECIO FROM SHERCOGESTIONHOTEL.dbo.DETALLERESERVAS where DRESIDRESERVA = @reserva and DRESHABITACION = @habnueva"
                                Dim cmdpre As New SqlCommand(strpre, Conex)
                                cmdpre.Parameters.AddWithValue("@reserva", Convert.ToString(ahidreserva))
                                cmdpre.Parameters.AddWithValue("@habnueva", ahabdis.Trim)
                                Dim dapre As New SqlDataAdapter(cmdpre)
                                Dim dtoutpre As New DataTable
                                cmdpre.CommandTimeout = 100
                                Try
                                    dapre.Fill(dtoutpre)
                                Catch ex As Exception
                                    MsgBox("No se ha podido obtener los huéspedes con habitación SQL" & Chr(10) & ex.Message, MsgBoxStyle.Critical)
                                    Me.Cursor = Cursors.Default
                                    Exit Sub
                                End Try

                                ' If the new room has no booking row in this reservation, Rows(0)
                                ' throws and the price falls back to "0".
                                Try
                                    preciosac = Convert.ToString(dtoutpre.Rows(0).Item("DRESPRECIO"))
                                Catch ex As Exception
                                    preciosac = "0"
                                End Try

                                Dim precionu = "0"
                                ' Only the first moved row prompts for a price. If the current
                                ' price is 45 and the user types "52,50", preciosac becomes
                                ' "52.50". A blank answer keeps 45.
                                If cont3 = Nothing Then
                                    Dim resprecio = MsgBox("El precio actual es de " & preciosac & "€ ¿Quieres Quieres cambiar el precio?", vbYesNo, "¿Nuevo precio?")

                                    If resprecio = MsgBoxResult.Yes Then
                                        precionu = InputBox("Escribe el nuevo precio")
                                        If precionu.Trim <> "" Then preciosac = Replace(precionu, ",", ".")
                                    End If

                                End If

                                ' From here on, later rows skip both prompts. They re-read the
                                ' price at the query above, which now holds the value just
                                ' written, so the same price is written again.
                                cont3 = 1
                                ' Updates every booking row of this reservation for the new room.
                                ' If the room is not booked in this reservation, no rows are
                                ' affected.
                                Dim sqlupre As String = "update DETALLERESERVAS set  DRESPRECIO = @param4
                                        where DRESIDRESERVA = @reserva and DRESHABITACION = @habnueva"
                                Dim cmdupre As New SqlCommand(sqlupre, Conex)
                                cmdupre.Parameters.AddWithValue("@reserva", Labelahidres.Text.Trim)
                                cmdupre.Parameters.AddWithValue("@habnueva", ahabdis.Trim)
                                Dim daupre As New SqlDataAdapter(cmdupre)
                                Dim dtoutupre As New DataTable
                                cmdupre.CommandTimeout = 100
                                Try
                                    ' The comma-to-dot replacement is applied again so that a
                                    ' price read back from the database is also normalised, for
                                    ' example "45,5" becomes "45.5". The value is passed as a
                                    ' string parameter.
                                    preciosac = Replace(preciosac, ",", ".")
                                    cmdupre.Parameters.AddWithValue("@param4", preciosac)
                                    daupre.Fill(dtoutupre)
                                Catch ex As Exception
                                    MsgBox("No se ha podido cambiar la asignación en detalle reserva" & Chr(10) & ex.Message, MsgBoxStyle.Critical)
                                    Me.Cursor = Cursors.Default
                                    Exit Sub
                                End Try

                                'Preciosac debe ser el (DRESPRECIO) sacado del where DRESIDRESERVA = (nºreserva de esta pantalla) and DRESHABITACION = (la habitación editada)

                                Dim sqlup As String = "update DETALLEOCUPACION set DONUMHABIACION = @habnueva
                                        where DOID = @doid"
                                Dim cmdup As New SqlCommand(sqlup, Conex)
                                cmdup.Parameters.AddWithValue("@habnueva", ahabdis.Trim)
                                cmdup.Parameters.AddWithValue("@doid", Convert.ToString(fila.Cells("DOID").Value))
                                Dim daup As New SqlDataAdapter(cmdup)
                                Dim dtoutup As New DataTable
                                cmdup.CommandTimeout = 100
                                Try
                                    daup.Fill(dtoutup)
                                Catch ex As Exception
                                    MsgBox("No se ha podido cambiar la asignación en detalle ocupación" & Chr(10) & ex.Message, MsgBoxStyle.Critical)
                                    Me.Cursor = Cursors.Default
                                    Exit Sub
                                End Try

                                ' Action code 11 records a room change, as distinct from code 3
                                ' for a removal.
                                Dim strSQLup3 As String = ""
                                strSQLup3 = "insert into trazas (TZFECHA,TZEMPLEADO,TZRESERVA,TZIDACCION,TZOBSERVACION)
                                    values (@fecha,@empleado,@reserva,11,
                                    @obs)"
                                Dim cmdup3 As New SqlCommand(strSQLup3, Conex)
                                cmdup3.Parameters.AddWithValue("@fecha", CStr(Date.Now))
                                cmdup3.Parameters.AddWithValue("@empleado", Convert.ToString(UsuarioActivo))
                                cmdup3.Parameters.AddWithValue("@reserva", Labelahidres.Text.Trim)
                                ' The old room comes from the grid row and the new one from
                                ' ahabdis. For example: "Cambiado el cliente nº 57 de la
                                ' habitacion 101 a la habitación 104".
                                cmdup3.Parameters.AddWithValue("@obs", "Cambiado el cliente nº " & Convert.ToString(fila.Cells("DOIDCLIENTE").Value) & " de la habitacion " & Convert.ToString(fila.Cells("DONUMHABIACION").Value) & " a la habitación " & ahabdis.Trim)
                                Dim daup3 As New SqlDataAdapter(cmdup3)
                                Dim dtoutup3 As New DataTable
                                cmdup3.CommandTimeout = 100
                                Try
                                    daup3.Fill(dtoutup3)
                                Catch ex As Exception
                                    MsgBox("No se ha podido añadir la traza" & Chr(10) & ex.Message, MsgBoxStyle.Critical)
                                    Me.Cursor = Cursors.Default
                                    Exit Sub
                                End Try
                            End If
                        End If

                    End If
                Next
            End If

        End If

        '*************************************************

        dtLimpia = DirectCast(DataGridViewghhuesp.DataSource, DataTable)
        ' DirectCast yields Nothing when DataGridViewghhuesp has no data source, hence the check.
        ' Clearing the rows of its table empties that grid.
        If dtLimpia IsNot Nothing Then
            dtLimpia.Rows.Clear()
        End If

        Dim strSQLbus As String = ""
        ' Lists each room booked in the reservation together with its capacity. The NOT IN clause
        ' is commented out, so rooms that already have guests are listed too. Ocupado starts at 0
        ' and is counted in code further down.
        strSQLbus = "SELECT DISTINCT DRESHABITACION, HACAPACIDAD,0 as Ocupado,DRESSUPLETORIA,DRESCUNA
        FROM SHERCOGESTIONHOTEL.dbo.DETALLERESERVAS
        inner join HABITACIONES on DRESHABITACION = HANUMEROHAB
        where DRESIDRESERVA = @reserva
        --and DRESHABITACION not in (select DONUMHABIACION from DETALLEOCUPACION where DOIDRESERVA = @reserva)
        order by DRESHABITACION "
        Dim cmdbus As New SqlCommand(strSQLbus, Conex)
        cmdbus.Parameters.AddWithValue("@reserva", Convert.ToString(ahidreserva))
        Dim dabus As New SqlDataAdapter(cmdbus)
        Dim dtoutbus As New DataTable
        cmdbus.CommandTimeout = 100
        Try
            dabus.Fill(dtoutbus)
        Catch ex As Exception
            MsgBox("No se ha podido obtener los datos de las habitaciones asignadas a esta reserva" & Chr(10) & ex.Message, MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try

        Try
            DataGridViewahhabdisp.DataSource = dtoutbus
            ' contaCOM2h ensures the checkbox column celdapch is inserted only once across
            ' reloads. A second insert would shift every column index used below.
            If contaCOM2h = 0 Then
                DataGridViewahhabdisp.Columns.Insert(0, celdapch)
                contaCOM2h = 1
            End If
            ' The indexes count the inserted column at position 0: 1 is DRESHABITACION, 2
            ' HACAPACIDAD, 3 Ocupado, 4 DRESSUPLETORIA and 5 DRESCUNA.
            DataGridViewahhabdisp.Columns(1).HeaderText = "Habit"
            DataGridViewahhabdisp.Columns(1).Width = 40
            DataGridViewahhabdisp.Columns(2).HeaderText = "PAX"
            DataGridViewahhabdisp.Columns(2).Width = 30
            DataGridViewahhabdisp.Columns(3).HeaderText = "Ocp"
            DataGridViewahhabdisp.Columns(3).Width = 30
            DataGridViewahhabdisp.Columns(4).HeaderText = "Sup"
            DataGridViewahhabdisp.Columns(4).Width = 30
            DataGridViewahhabdisp.Columns(5).HeaderText = "Cun"
            DataGridViewahhabdisp.Columns(5).Width = 30

            DataGridViewahhabdisp.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            DataGridViewahhabdisp.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            DataGridViewahhabdisp.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            DataGridViewahhabdisp.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Catch ex As Exception
            MsgBox("No se ha podido obtener las habitaciones asignadas a esta reserva" & Chr(10) & ex.Message, MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try

        ' Returns one row per occupancy row of a client flagged USESHUESPED=1, joined to the
        ' booking row of the same room and reservation. MAX(DRESPRECIO) with GROUP BY merges
        ' several booking rows for one room into a single row. try_CAST to INT makes room 9 sort
        ' before room 10 and yields NULL for a non-numeric room value.
        Dim strSQLbus2 As String = ""
        'DOID,DOIDCLIENTE,DONUMHABIACION,DOIDRESERVA,DOFECHA,DODIAS
        strSQLbus2 = "SELECT distinct DOIDCLIENTE,(rtrim(USNOMBRE) + ' ' + rtrim(USAPELLIDO1) + ' ' + rtrim(USAPELLIDO2)) as nombre
        ,try_CAST(DONUMHABIACION AS INT) as DONUMHABIACION ,CHNOMBRE,DOIDRESERVA,DOID,DOFECHA,DODIAS
		,MAX(DRESPRECIO) as DRESPRECIO,DRESTIPOCAMA,DRESTIPOHAB,usid,usdni
        FROM SHERCOGESTIONHOTEL.dbo.DETALLEOCUPACION
        inner join CLIENTES on DOIDCLIENTE = USID
        inner join HABITACIONES on DONUMHABIACION = HANUMEROHAB
        inner join dbo.TIPOHABITACION on HATIPOHABITACION = CHID
		inner join dbo.DETALLERESERVAS on DRESHABITACION = DONUMHABIACION and DOIDRESERVA = DRESIDRESERVA
        where DOIDRESERVA = @reserva and USESHUESPED=1
        group by DOIDCLIENTE,(rtrim(USNOMBRE) + ' ' + rtrim(USAPELLIDO1) + ' ' + rtrim(USAPELLIDO2))      
        ,DONUMHABIACION,CHNOMBRE,DOIDRESERVA,DOID,DOFECHA,DODIAS,DRESTIPOCAMA,DRESTIPOHAB,usid,usdni
        order by DONUMHABIACION,nombre"

        Dim cmdbus2 As New SqlCommand(strSQLbus2, Conex)
        cmdbus2.Parameters.AddWithValue("@reserva", Convert.ToString(ahidreserva))
        Dim dabus2 As New SqlDataAdapter(cmdbus2)
        Dim dtoutbus2 As New DataTable
        cmdbus2.CommandTimeout = 100
        Try
            dabus2.Fill(dtoutbus2)
        Catch ex As Exception
            MsgBox("No se ha podido obtener los huéspedes con habitación SQL" & Chr(10) & ex.Message, MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try
        Try
            DataGridViewahhabconhuesp.DataSource = dtoutbus2
            ' Same one-time guard as for the room grid, here using contaCOM2o and celdapcho.
            If contaCOM2o = 0 Then
                DataGridViewahhabconhuesp.Columns.Insert(0, celdapcho)

                contaCOM2o = 1
            End If

            ' After the checkbox column at 0, the indexes are: 1 DOIDCLIENTE, 2 nombre, 3
            ' DONUMHABIACION, 4 CHNOMBRE, 5 DOIDRESERVA, 6 DOID, 7 DOFECHA, 8 DODIAS, and 9 to 13
            ' DRESPRECIO, DRESTIPOCAMA, DRESTIPOHAB, usid and usdni. Changing the SELECT column
            ' order shifts all of these.
            DataGridViewahhabconhuesp.Columns(1).Visible = False
            DataGridViewahhabconhuesp.Columns(2).HeaderText = "Huésped"
            DataGridViewahhabconhuesp.Columns(2).Width = 200
            DataGridViewahhabconhuesp.Columns(3).HeaderText = "Habit"
            DataGridViewahhabconhuesp.Columns(3).Width = 50
            DataGridViewahhabconhuesp.Columns(4).HeaderText = "Tipo"
            DataGridViewahhabconhuesp.Columns(4).Width = 150
            DataGridViewahhabconhuesp.Columns(5).Visible = False
            DataGridViewahhabconhuesp.Columns(6).Visible = False
            DataGridViewahhabconhuesp.Columns(7).HeaderText = "Fecha"
            DataGridViewahhabconhuesp.Columns(7).Width = 75
            DataGridViewahhabconhuesp.Columns(8).HeaderText = "Días"
            DataGridViewahhabconhuesp.Columns(8).Width = 35
            DataGridViewahhabconhuesp.Columns(9).Visible = False
            DataGridViewahhabconhuesp.Columns(10).Visible = False
            DataGridViewahhabconhuesp.Columns(11).Visible = False
            DataGridViewahhabconhuesp.Columns(12).Visible = False
            DataGridViewahhabconhuesp.Columns(13).Visible = False


        Catch ex As Exception
            MsgBox("No se ha podido obtener los huéspedes con habitación" & Chr(10) & ex.Message, MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try

        'Contar los huéspedes totales sin agrupar por habitación
        Dim contger = 0
        ' Counts the rows of the guest grid, which are occupancy rows, so each guest counts once
        ' whatever room they are in.
        For Each fila As DataGridViewRow In Me.DataGridViewahhabconhuesp.Rows
            contger = contger + 1
        Next
        LabelahPAXSinAg.Text = contger
        '*********************************************


        'Obtenemos ahora si las que estan disponibles con capacidad 2 y una persona ya asignada por ejemplo
        Dim contsGG As Integer = 0
        Dim ahabdisGG, ahabcapGG As Object

        ' For each booked room, counts the guest rows in that room and colours the room cell. For
        ' capacity 2, the first match gives contsGG 1 and orange, the second gives 2 and lime
        ' green, and a third gives red. Ocupado rises by one on every match, so it ends equal to
        ' the number of guests in the room.
        For Each fila As DataGridViewRow In Me.DataGridViewahhabdisp.Rows
            ahabdisGG = fila.Cells("DRESHABITACION").Value
            ahabcapGG = fila.Cells("HACAPACIDAD").Value
            For Each fila2 As DataGridViewRow In Me.DataGridViewahhabconhuesp.Rows
                'buscar aquí en el que está lo que estoy buscando
                If fila.Cells("DRESHABITACION").Value = fila2.Cells("DONUMHABIACION").Value Then
                    contsGG = contsGG + 1
                    If fila.Cells("HACAPACIDAD").Value = contsGG Then
                        fila.Cells("DRESHABITACION").Style.BackColor = Color.LimeGreen
                        fila.Cells("Ocupado").Value = fila.Cells("Ocupado").Value + 1
                    End If
                    If fila.Cells("HACAPACIDAD").Value > contsGG Then
                        fila.Cells("DRESHABITACION").Style.BackColor = Color.Orange
                        fila.Cells("Ocupado").Value = fila.Cells("Ocupado").Value + 1
                    End If
                    If fila.Cells("HACAPACIDAD").Value < contsGG Then
                        fila.Cells("DRESHABITACION").Style.BackColor = Color.Red
                        fila.Cells("Ocupado").Value = fila.Cells("Ocupado").Value + 1
                    End If
                End If

            Next
            'Si no encuentro esa habitación en la que estan sin asignar pues pongo el contador a 0 para la siguiente
            contsGG = 0
        Next
        '*****************
        cont3 = 1

        ' Moves focus away from the grids after the reload.
        PictureBoxahsalir.Select()
        If DataGridViewahhabdisp.Rows.Count > 0 Then
            ' The reload leaves the first room row selected. Clearing it means no room appears
            ' picked until the user clicks one.
            DataGridViewahhabdisp.Rows(0).Selected = False
        End If
        End Using
    End Sub

End Class
