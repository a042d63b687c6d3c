' Handles the assign click on the guest form. It first checks that exactly one room and at least
' one guest are ticked. It then records each ticked guest in that room for the reservation shown,
' writes one trace row per guest, and reloads the three grids. Every database step runs on one
' SqlConnection opened here; each failure shows a message, resets the cursor and leaves, and
' Finally disposes the connection. The room and guest grids are read through named cells, while
' the reloaded grids are laid out by column index, counting the extra column inserted at position
' 0.
Imports System.Data.SqlClient
Partial Public Class AgregarHuespedes
    Inherits System.Windows.Forms.Form

    Private Sub PictureBoxahasig_Click(sender As Object, e As EventArgs) Handles PictureBoxahasig.Click
        ' Ending any checkbox edit still in progress on the grids commits it, so the ticks are
        ' read with their current values.
        PictureBoxahasig.Select()
        DataGridViewahhabdisp.EndEdit()
        DataGridViewghhuesp.EndEdit()
        ' Counts distinct ticked rooms by counting each change of DRESHABITACION between
        ' consecutive ticked rows; the room query orders by room, so equal numbers sit together.
        ' Ticked rows 101, 101, 102 give 1, then no change, then 2, and the assignment is refused.
        Dim cuentaha As Integer = 0
        Dim ventah As String = ""
        For Each fila As DataGridViewRow In DataGridViewahhabdisp.Rows
            Dim marcadah As Boolean = CBool(fila.Cells.Item("Selha").Value)
            If marcadah = True Then
                If ventah <> fila.Cells.Item("DRESHABITACION").Value Then
                    cuentaha += 1
                End If
                ventah = fila.Cells.Item("DRESHABITACION").Value
            End If
        Next

        If cuentaha = 0 Then
            MsgBox("No hay habitación seleccionada")
            Return
        End If

        If cuentaha > 1 Then
            MsgBox("Solo se puede seleccionar una habitación por asignación")
            Return
        End If

        ' Only at least one ticked guest is required; any number of guests can go into the one
        ' room.
        Dim cuentahue As Integer = 0
        For Each fila As DataGridViewRow In DataGridViewghhuesp.Rows
            Dim marcadahu As Boolean = CBool(fila.Cells.Item("Selhu").Value)
            If marcadahu = True Then

                cuentahue += 1
            End If
        Next

        If cuentahue = 0 Then
            MsgBox("No hay Huésped seleccionado")
            Return
        End If



        ' This one connection serves every command below and is closed whenever the method leaves,
        ' by any path.
        Dim CADENASQL As New SqlClient.SqlConnection(CadenaConexionPrivaviaH)
        Try
        CADENASQL.Open()
        ' Open normally throws on failure rather than returning a closed connection; either way
        ' the method leaves before any write.
        If CADENASQL.State = ConnectionState.Open Then

        Else
            MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' The outer loop walks the ticked guests, and for each one the inner loop finds the ticked
        ' room row, so every ticked guest is written to the same room.
        For Each huehabita As DataGridViewRow In DataGridViewghhuesp.Rows
            Dim marcadahuehab As Boolean = CBool(huehabita.Cells.Item("Selhu").Value)
            If marcadahuehab = True Then
                For Each fila As DataGridViewRow In DataGridViewahhabdisp.Rows
                    Dim marcadah As Boolean = CBool(fila.Cells.Item("Selha").Value)
                    If marcadah = True Then

                        ' The stay dates are parsed from the label texts with CDate under the
                        ' current culture; text that does not parse throws and leaves the method
                        ' through Finally.
                        Dim ahisdesde As Date = CDate(Labelahdesde.Text.Trim)
                        Dim ahihasta As Date = CDate(Labelahhasta.Text.Trim)
                        Dim ahidesdefecha As Date
                        ahidesdefecha = ahisdesde
                        ' Counts calendar-day boundaries between start and end: an end three days
                        ' after the start gives 3, which is stored as text in DODIAS.
                        Dim ahidifdias = DateDiff("d", ahisdesde, ahihasta)


                        ' Looks for this guest among the occupancy rows of the same reservation;
                        ' client id 1081 is excluded from the check, so that id passes it every
                        ' time.
                        Dim SqlactuDetaOcu = New SqlClient.SqlCommand("SELECT DOIDCLIENTE FROM DETALLEOCUPACION WHERE DOIDCLIENTE = @idcliente
                        and DOIDRESERVA = @idres and DOIDCLIENTE <> 1081", CADENASQL)
                        SqlactuDetaOcu.Parameters.AddWithValue("@idcliente", Convert.ToString(huehabita.Cells.Item("USID").Value))
                        SqlactuDetaOcu.Parameters.AddWithValue("@idres", Labelahidres.Text.Trim)
                        Dim ADAactuDetaOcu As New SqlClient.SqlDataAdapter(SqlactuDetaOcu)
                        Dim dtactuDetaOcu As New DataTable
                        SqlactuDetaOcu.CommandTimeout = 100
                        Try
                            ADAactuDetaOcu.Fill(dtactuDetaOcu)
                        Catch ex As Exception
                            MsgBox("No se ha podido verificar si ya esta el huésped en esta reserva" & Chr(10) & ex.Message, MsgBoxStyle.Critical)
                            Me.Cursor = Cursors.Default
                            Exit Sub
                        End Try

                        ' Each insert below takes effect on its own, so stopping here for a later
                        ' guest leaves the rows already written for earlier ticked guests in
                        ' place.
                        If dtactuDetaOcu.Rows.Count > 0 Then
                            MsgBox("Este huésped ya esta metido en esta reserva: " & Chr(10) & huehabita.Cells.Item("nombre").Value, MsgBoxStyle.Critical)
                            Me.Cursor = Cursors.Default
                            Exit Sub
                        End If

                        ' Reads the full client row. Rows(0) requires that the USID exists;
                        ' otherwise the index error leaves the method through Finally without a
                        ' message box.
                        Dim SQLact = New SqlClient.SqlCommand("SELECT * FROM clientes WHERE usid = @idcliente", CADENASQL)
                        SQLact.Parameters.AddWithValue("@idcliente", Convert.ToString(huehabita.Cells.Item("USID").Value))
                        Dim ADAact As New SqlClient.SqlDataAdapter(SQLact)
                        Dim dtact As New DataTable
                        SQLact.CommandTimeout = 100
                        Try
                            ADAact.Fill(dtact)
                        Catch ex As Exception
                            MsgBox("No se ha podido sacar los datos del cliente" & Chr(10) & ex.Message, MsgBoxStyle.Critical)
                            Me.Cursor = Cursors.Default
                            Exit Sub
                        End Try

                        Dim ahisapellido1 As String = Convert.ToString(dtact.Rows(0).Item("USapellido1")).Trim
                        Dim ahisapellido2 As String = Convert.ToString(dtact.Rows(0).Item("USapellido2")).Trim
                        Dim ahisnombre As String = Convert.ToString(dtact.Rows(0).Item("USnombre")).Trim
                        Dim ahisdni As String = Convert.ToString(dtact.Rows(0).Item("USdni")).Trim
                        Dim ahiprovincia As String = Convert.ToString(dtact.Rows(0).Item("USsexo")).Trim
                        Dim ahispais As String = Convert.ToString(dtact.Rows(0).Item("USpais")).Trim.ToUpper
                        Dim ahicelular As String = Convert.ToString(dtact.Rows(0).Item("USTELEFONOMOVIL")).Trim
                        Dim ahitipdoc As String = Convert.ToString(dtact.Rows(0).Item("USTIPODOC")).Trim
                        Dim ahicliid As String = Convert.ToString(dtact.Rows(0).Item("usid")).Trim
                        Dim ahicliemail As String = Convert.ToString(dtact.Rows(0).Item("USEMAIL")).Trim
                        Dim ahiobserva As String = Convert.ToString(dtact.Rows(0).Item("USOBSERVACION")).Trim

                        ' Fill runs the insert. No result set comes back, so DTAPI stays empty and
                        ' only the exception path matters.
                        Dim SQLAPI = New SqlClient.SqlCommand("insert into DETALLEOCUPACION (DOIDCLIENTE,DONUMHABIACION,DOIDRESERVA,DOFECHA,DODIAS,DOEMPLEADO,DOFECHAEMP)
                        values (@idcliente,@habitacion,@idres,
                        @desde,@dias,@empleado,@fechaemp)", CADENASQL)
                        SQLAPI.Parameters.AddWithValue("@idcliente", Convert.ToString(huehabita.Cells.Item("USID").Value))
                        SQLAPI.Parameters.AddWithValue("@habitacion", Convert.ToString(fila.Cells.Item("DRESHABITACION").Value))
                        SQLAPI.Parameters.AddWithValue("@idres", Labelahidres.Text.Trim)
                        ' The start date goes to the server as the parsed Date above, not as the
                        ' label text.
                        SQLAPI.Parameters.AddWithValue("@desde", ahisdesde)
                        SQLAPI.Parameters.AddWithValue("@dias", CStr(ahidifdias))
                        SQLAPI.Parameters.AddWithValue("@empleado", Convert.ToString(IDEmpleado))
                        ' Date.Now is sent as a Date value, so the server does not parse any
                        ' culture-formatted text.
                        SQLAPI.Parameters.AddWithValue("@fechaemp", Date.Now)
                        Dim ADAAPI As New SqlClient.SqlDataAdapter(SQLAPI)
                        Dim DTAPI As New DataTable
                        SQLAPI.CommandTimeout = 100
                        Try
                            ADAAPI.Fill(DTAPI)
                        Catch ex As Exception
                            MsgBox("No se ha podido asignar la habitación" & Chr(10) & ex.Message, MsgBoxStyle.Critical)
                            Me.Cursor = Cursors.Default
                            Exit Sub
                        End Try
                        'meter traza de entrada de cliente
                        ComboBoxahpais.Text = ComboBoxahpais.Text.ToUpper
                        ' The action code 2 is a literal, and the observation text is built on the
                        ' server by joining a fixed text with the client id passed as a string.
                        Dim SQLEntraCliente = New SqlClient.SqlCommand("insert into trazas (TZFECHA,TZEMPLEADO,TZRESERVA,TZIDACCION,TZOBSERVACION,TZHABITACION)
                        values (@fecha,@empleado,@idres,2,
                        'Asignado el cliente nº ' + @idcliente,@habitacion)", CADENASQL)
                        ' Unlike @fechaemp above, the trace time is sent as text formatted by the
                        ' current culture, which the server then has to parse.
                        SQLEntraCliente.Parameters.AddWithValue("@fecha", CStr(Date.Now))
                        SQLEntraCliente.Parameters.AddWithValue("@empleado", Convert.ToString(UsuarioActivo))
                        SQLEntraCliente.Parameters.AddWithValue("@idres", Labelahidres.Text.Trim)
                        SQLEntraCliente.Parameters.AddWithValue("@idcliente", Convert.ToString(huehabita.Cells.Item("USID").Value))
                        SQLEntraCliente.Parameters.AddWithValue("@habitacion", Convert.ToString(fila.Cells.Item("DRESHABITACION").Value))
                        Dim ADAEntraCliente As New SqlClient.SqlDataAdapter(SQLEntraCliente)
                        Dim dtEntraCliente As New DataTable
                        SQLEntraCliente.CommandTimeout = 100
                        Try
                            ADAEntraCliente.Fill(dtEntraCliente)
                        Catch ex As Exception
                            MsgBox("No se ha podido añadir la traza" & Chr(10) & ex.Message, MsgBoxStyle.Critical)
                            Me.Cursor = Cursors.Default
                            Exit Sub
                        End Try

                        ' The label holds a count as text; += turns it into a number, adds one and
                        ' writes it back, so "-3" becomes "-2". The colour then follows a
                        ' comparison of that text with "0".
                        LabelahPAXSinAg.Text += 1
                        If LabelahPAXSinAg.Text < "0" Then
                            LabelahPAXSinAg.BackColor = Color.Red
                        Else
                            LabelahPAXSinAg.BackColor = Color.LightGray
                        End If
                        ' Only the first ticked room row receives the guest; the outer loop then
                        ' moves on to the next ticked guest.
                        Exit For
                    End If
                Next
            End If
        Next


        ' With a group filter, the guest grid is refilled with group members of the reservation
        ' who have no occupancy row yet, so the guests just assigned drop out. Occupancy rows of
        ' client 8 are ignored by the exclusion, so that client stays listed.
        If TextBoxahgrupobus.Text.Trim <> "" Then
            'Muestra todos los clientes con la reserva y el grupo superior hacia abajo
            Dim SqlClientesgr = New SqlClient.SqlCommand("SELECT USID,USDNI,rtrim(USNOMBRE) + ' ' + rtrim(USAPELLIDO1) + ' ' + rtrim(USAPELLIDO2) as nombre,USGRUPO,USEMPRESA,
        USDIRECCION,USCP,USMUNICIPIO,USPROVINCIA
        ,USTELEFONOMOVIL,USEMAIL,USOBSERVACION,USTIPODOC
        FROM SHERCOGESTIONHOTEL.dbo.CLIENTES
        WHERE USGRUPO = @grupo and USESHUESPED=1 and usreserva = @idres and USID not in (select DOIDCLIENTE from DETALLEOCUPACION where DOIDRESERVA = @idreserva
        and DOIDCLIENTE <> 8)
        ORDER BY rtrim(USNOMBRE) + ' ' + rtrim(USAPELLIDO1) + ' ' + rtrim(USAPELLIDO2)", CADENASQL)
            SqlClientesgr.Parameters.AddWithValue("@grupo", TextBoxahgrupobus.Text.Trim)
            SqlClientesgr.Parameters.AddWithValue("@idres", Labelahidres.Text.Trim)
            ' Two reservation values are passed: @idres comes from the label and filters CLIENTES,
            ' while @idreserva comes from ahidreserva and filters the occupancy rows.
            SqlClientesgr.Parameters.AddWithValue("@idreserva", Convert.ToString(ahidreserva))
            Dim ADAClientesgr As New SqlClient.SqlDataAdapter(SqlClientesgr)
            SqlClientesgr.CommandTimeout = 100
            ' Clearing dt62syf before Fill keeps the shared table from piling up rows from earlier
            ' fills.
            dt62syf.Clear()
            Try
                ADAClientesgr.Fill(dt62syf)
            Catch ex As Exception
                MsgBox("No se ha podido obtener los datos de los huéspedes" & Chr(10) & ex.Message, MsgBoxStyle.Critical)
                Me.Cursor = Cursors.Default
                Exit Sub
            End Try
            Try
                DataGridViewghhuesp.DataSource = dt62syf
                ' contaCOM2 records that celdapc was already inserted. An added column stays in
                ' the grid across DataSource changes, so it is inserted only once; the flag lives
                ' outside this method and must stay in step with the grid.
                If contaCOM2 = 0 Then
                    DataGridViewghhuesp.Columns.Insert(0, celdapc)
                    contaCOM2 = 1
                End If
                ' Indexes are shifted by one for the inserted column: 1 is USID, 2 USDNI, 3 the
                ' joined name and 4 USGRUPO, while 5 to 13 are the remaining query columns, all
                ' hidden.
                DataGridViewghhuesp.Columns(1).Visible = False
                DataGridViewghhuesp.Columns(2).HeaderText = "CIF/NIF"
                DataGridViewghhuesp.Columns(2).Width = 75
                DataGridViewghhuesp.Columns(3).HeaderText = "Nombre"
                DataGridViewghhuesp.Columns(3).Width = 250
                DataGridViewghhuesp.Columns(4).HeaderText = "Grupo"
                DataGridViewghhuesp.Columns(4).Width = 200
                DataGridViewghhuesp.Columns(5).Visible = False
                DataGridViewghhuesp.Columns(6).Visible = False
                DataGridViewghhuesp.Columns(7).Visible = False
                DataGridViewghhuesp.Columns(8).Visible = False
                DataGridViewghhuesp.Columns(9).Visible = False
                DataGridViewghhuesp.Columns(10).Visible = False
                DataGridViewghhuesp.Columns(11).Visible = False
                DataGridViewghhuesp.Columns(12).Visible = False
                DataGridViewghhuesp.Columns(13).Visible = False

            Catch ex As Exception
                MsgBox("No se ha podido obtener los datos de los huéspedes" & Chr(10) & ex.Message, MsgBoxStyle.Critical)
                Me.Cursor = Cursors.Default
                Exit Sub
            End Try
        Else
            ' Without a group filter, the guest grid is emptied by clearing the rows of its bound
            ' table instead of being queried again.
            dtLimpia = DataGridViewghhuesp.DataSource
            If dtLimpia IsNot Nothing Then
                dtLimpia.Rows.Clear()
            End If

        End If

        'Muestra todas las habitaciones de menor a mayor de la reserva
        Dim SqlahHabDisp = New SqlClient.SqlCommand("SELECT DISTINCT DRESHABITACION, HACAPACIDAD,0 as Ocupado,DRESSUPLETORIA,DRESCUNA
        FROM SHERCOGESTIONHOTEL.dbo.DETALLERESERVAS
        inner join HABITACIONES on DRESHABITACION = HANUMEROHAB
        where DRESIDRESERVA = @idreserva
        --and DRESHABITACION not in (select DONUMHABIACION from DETALLEOCUPACION where DOIDRESERVA = @idreserva)
        order by DRESHABITACION ", CADENASQL)
        ' Lists every room of the reservation, full or not, with Ocupado fixed at 0; the occupancy
        ' loop below fills that column by counting guests.
        SqlahHabDisp.Parameters.AddWithValue("@idreserva", Convert.ToString(ahidreserva))
        Dim ADAahHabDisp As New SqlClient.SqlDataAdapter(SqlahHabDisp)
        Dim dtahHabDisp As New DataTable
        SqlahHabDisp.CommandTimeout = 100
        Try
            ADAahHabDisp.Fill(dtahHabDisp)
        Catch ex As Exception
            MsgBox("No se ha podido obtener los datos de las habitaciones asignadas a esta reserva" & Chr(10) & ex.Message, MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try
        Try
            DataGridViewahhabdisp.DataSource = dtahHabDisp
            ' contaCOM2h plays the same once-only role for celdapch on the room grid.
            If contaCOM2h = 0 Then
                DataGridViewahhabdisp.Columns.Insert(0, celdapch)
                contaCOM2h = 1
            End If

            ' Column 1 is the room number, 2 its capacity, 3 the computed occupancy, and 4 and 5
            ' the extra-bed and cot values.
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

        'MUESTRA LOS CLIENTES CON HABITACION ASIGNADAS
        Dim SQLahHabcli = New SqlClient.SqlCommand("SELECT distinct DOIDCLIENTE,(rtrim(USNOMBRE) + ' ' + rtrim(USAPELLIDO1) + ' ' + rtrim(USAPELLIDO2)) as nombre
        ,try_CAST(DONUMHABIACION AS INT) as DONUMHABIACION ,CHNOMBRE,DOIDRESERVA,DOID,DOFECHA,DODIAS
		,MAX(DRESPRECIO) as DRESPRECIO,DRESTIPOCAMA,DRESTIPOHAB,usid,usdni
        FROM SHERCOGESTIONHOTEL.dbo.DETALLEOCUPACION
        inner join CLIENTES on DOIDCLIENTE = USID
        inner join HABITACIONES on DONUMHABIACION = HANUMEROHAB
        inner join dbo.TIPOHABITACION on HATIPOHABITACION = CHID
		inner join dbo.DETALLERESERVAS on DRESHABITACION = DONUMHABIACION and DOIDRESERVA = DRESIDRESERVA
        where DOIDRESERVA = @idreserva and USESHUESPED=1
        group by DOIDCLIENTE,(rtrim(USNOMBRE) + ' ' + rtrim(USAPELLIDO1) + ' ' + rtrim(USAPELLIDO2))      
        ,DONUMHABIACION,CHNOMBRE,DOIDRESERVA,DOID,DOFECHA,DODIAS,DRESTIPOCAMA,DRESTIPOHAB,usid,usdni
        order by DONUMHABIACION,nombre", CADENASQL)
        ' The query casts the room number to INT so rows sort numerically. It groups with
        ' MAX(DRESPRECIO) so that a room with several reservation detail rows still gives one line
        ' per occupancy row.
        SQLahHabcli.Parameters.AddWithValue("@idreserva", Convert.ToString(ahidreserva))
        Dim ADAahHabcli As New SqlClient.SqlDataAdapter(SQLahHabcli)
        Dim dtahHabicli As New DataTable
        SQLahHabcli.CommandTimeout = 100
        Try
            ADAahHabcli.Fill(dtahHabicli)
        Catch ex As Exception
            MsgBox("No se ha podido obtener los huéspedes con habitación SQL" & Chr(10) & ex.Message, MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try
        Try
            DataGridViewahhabconhuesp.DataSource = dtahHabicli
            If contaCOM2o = 0 Then
                DataGridViewahhabconhuesp.Columns.Insert(0, celdapcho)
                contaCOM2o = 1
            End If
            ' After the inserted column: 1 is the client id (hidden), 2 the name, 3 the room, 4
            ' the room type name, 7 the start date and 8 the days; the ids, price and remaining
            ' columns are hidden.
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

        '--------------------------------------------------------------------------------
        'Calcula las habitaciones disponibles
        Dim cuentaoc As Integer = 0

        ' For each room row, counts the assigned-guest rows with the same room number. Every match
        ' adds one to Ocupado and recolours the room cell, so the last colour reflects the full
        ' count. A room of capacity 2 with three guests goes orange, then green, then red, ending
        ' with Ocupado at 3.
        For Each fila As DataGridViewRow In DataGridViewahhabdisp.Rows
            Dim ventahab As Object = fila.Cells("DRESHABITACION").Value
            Dim pax As Object = fila.Cells("HACAPACIDAD").Value
            'Calcula las personas que hay en la habitación
            For Each filaho As DataGridViewRow In DataGridViewahhabconhuesp.Rows
                If fila.Cells("DRESHABITACION").Value = filaho.Cells("DONUMHABIACION").Value Then
                    cuentaoc += 1
                    If fila.Cells("HACAPACIDAD").Value = cuentaoc Then
                        fila.Cells("DRESHABITACION").Style.BackColor = Color.LimeGreen
                        fila.Cells("Ocupado").Value += 1
                    End If
                    If fila.Cells("HACAPACIDAD").Value > cuentaoc Then
                        fila.Cells("DRESHABITACION").Style.BackColor = Color.Orange
                        fila.Cells("Ocupado").Value += 1
                    End If
                    If fila.Cells("HACAPACIDAD").Value < cuentaoc Then
                        fila.Cells("DRESHABITACION").Style.BackColor = Color.Red
                        fila.Cells("Ocupado").Value += 1
                    End If


                End If
            Next
            ' Resetting the counter for each room keeps one room's guests from counting toward the
            ' next.
            cuentaoc = 0

        Next
        ' Moving focus away and unselecting row 0 leaves no room highlighted after rebinding.
        PictureBoxahsalir.Select()
        If DataGridViewahhabdisp.Rows.Count > 0 Then
            DataGridViewahhabdisp.Rows(0).Selected = False
        End If
        ' Sizes the guest grid to the header plus every row height, so all rows show without a
        ' scroll bar; with no rows only the header remains.
        Dim alturah As Integer = 0
        alturah += DataGridViewghhuesp.ColumnHeadersHeight
        For i = 0 To DataGridViewghhuesp.Rows.Count - 1
            alturah += DataGridViewghhuesp.Rows(i).Height
        Next
        DataGridViewghhuesp.Height = alturah
        PictureBoxahdesag.Visible = True
        PictureBoxbtnelim.Visible = True
        ' The assign button stays visible only while there are guests left to assign.
        If DataGridViewghhuesp.Rows.Count > 0 Then
            PictureBoxahasig.Visible = True
        Else
            PictureBoxahasig.Visible = False
        End If
        ' Applies the same height sum to the assigned-guests grid, with the height set after the
        ' connection is closed.
        Dim alturaho As Integer = 0
        alturaho += DataGridViewahhabconhuesp.ColumnHeadersHeight
        For i = 0 To DataGridViewahhabconhuesp.Rows.Count - 1
            alturaho += DataGridViewahhabconhuesp.Rows(i).Height
        Next
        CADENASQL.Close()
        DataGridViewahhabconhuesp.Height = alturaho
        Finally
            CADENASQL.Dispose()
        End Try
    End Sub


End Class
