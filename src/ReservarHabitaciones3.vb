' Runs a room-assignment screen for the reservation held in the shared a3idreserva. The upper grid
' groups the sub-reservations that still have no room, the middle grid lists free rooms that match
' the selected group and the checkbox filters, and the lower grid lists the nights already tied to
' a room. Clicking a group's row header stores its codes and dates in the selec fields and in
' a3fechaini/a3fechafin, and the add handler binds those values, so a header click (or the refresh
' at the end of add or remove) must come before adding. Adding writes a room number onto one whole
' sub-reservation and removing clears a room from the reservation's nights; both then rebuild the
' grids on one open connection.
Imports System.Data.SqlClient
Public Class ReservarHabitaciones3
    ''' <summary>
    ''' Holds whatever table was last bound to the assigned-rooms grid, so that grid's rows can be
    ''' emptied before it is unbound and rebound; load, add and remove all reuse it.
    ''' </summary>
    Dim dtLimpia As New DataTable
    Dim ElPanel As Panel
    Dim ultimahabitacion
    Dim quienInvita As Object = ""
    Dim seleccodcama, selecsupletoria, seleccuna, selecinvitado, seleccruz, selecsupcruz, seleccodhab, selecprecio, selecPAX
    ''' <summary>
    ''' Sets the shared reservation id to 0, then fills the upper grid with unassigned groups and
    ''' the lower grid with assigned nights for that id, both over one connection that is closed at
    ''' the end or at any error exit.
    ''' </summary>
    Private Sub ReservarHabitaciones3_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        a3idreserva = 0
        ' The connection stays open across both queries, and each Fill below uses it without
        ' reopening. Every exit path after this point closes it by hand.
        Dim conn As New SqlConnection(CadenaConexionPrivaviaH)
        conn.Open()
        If conn.State = ConnectionState.Open Then   'Control que me permite saber si esta conectado
        Else
            MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' Groups the unassigned detail rows (DRES2HABITACION IS NULL) by type, bed, extras, pax
        ' and price. cantidad counts distinct DRES2SUBRES per group, not nights. codigo pads the
        ' type and bed ids to two characters and appends pax: for type 3, bed 12 and pax 2 it
        ' gives "03"+"12"+"2" = "03122". Later code slices characters 1–2 and 3–4 out of it, so
        ' both ids must fit in two digits or the slices shift.
        Dim textoSQLtipohab = "SELECT COUNT(DISTINCT DRES2SUBRES) as cantidad,  CHNOMBRE ,TCNOMBRECAMA,MAX(DRES2FECHAINI) as DRES2FECHAINI,MAX(DRES2FECHAFIN) as DRES2FECHAFIN, DRES2SUPLETORIA, DRES2CUNA,DRES2INVITADO, DRUSOREDUCIDO, DRES2VERCRUZ, DRES2SUPCRUZ,
        case CAST(DRES2TIPOHAB AS varchar)
        when '1' then '0' + '1'
        when '2' then '0' + '2'
        when '3' then '0' + '3'
        when '4' then '0' + '4'
        when '5' then '0' + '5'
        when '6' then '0' + '6'
        when '7' then '0' + '7'
        when '8' then '0' + '8'
        when '9' then '0' + '9'
        else CAST(DRES2TIPOHAB AS varchar)
        end + case CAST(DRES2TIPOCAMA AS varchar)
        when '1' then '0' + '1'
        when '2' then '0' + '2'
        when '3' then '0' + '3'
        when '4' then '0' + '4'
        when '5' then '0' + '5'
        when '6' then '0' + '6'
        when '7' then '0' + '7'
        when '8' then '0' + '8'
        when '9' then '0' + '9'
        else CAST(DRES2TIPOCAMA AS varchar)
        end  + CAST(DRES2PAX AS varchar)  as codigo,DRES2PRECIO,DRES2PAXREAL
        FROM SHERCOGESTIONHOTEL.dbo.DETALLERESERVAS2 
        right join TIPOHABITACION on CHID = DRES2TIPOHAB  
        right join TIPOCAMA on TCID = DRES2TIPOCAMA 
        where DRES2RESERVA = @reserva AND DRES2HABITACION IS NULL
        group by CHNOMBRE ,TCNOMBRECAMA, DRES2SUPLETORIA, DRES2CUNA,DRES2INVITADO, DRES2VERCRUZ, DRES2SUPCRUZ, DRUSOREDUCIDO,DRES2TIPOHAB,DRES2TIPOCAMA,DRES2PAX,DRES2PRECIO,DRES2PAXREAL
        ORDER BY CHNOMBRE ,TCNOMBRECAMA"

        ' The reservation id is sent as text through CStr, and SQL Server converts it to the
        ' column's type when it compares DRES2RESERVA.
        Dim comandoSQLtipohab As New SqlCommand(textoSQLtipohab, conn)
        comandoSQLtipohab.Parameters.AddWithValue("@reserva", CStr(a3idreserva))
        Dim adapatorSQLtipohab As New SqlDataAdapter(comandoSQLtipohab)
        Dim DTtiposhab = New DataTable

        ' If this query fails, the handler shows a message, restores the cursor, closes the
        ' connection and leaves, and the lower grid is not touched.
        Try
            adapatorSQLtipohab.Fill(DTtiposhab)
        Catch ex As Exception
            MsgBox("No se ha podido recuperar los tipo de habitación", MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            conn.Close()
            Exit Sub
        End Try

        ' Headers and widths are set by position, so they depend on the SELECT column order: 0
        ' cantidad through 10 DRES2SUPCRUZ are shown, and 11 codigo, 12 DRES2PRECIO and 13
        ' DRES2PAXREAL are hidden but still read by name in the header-click handler.
        DataGridViewtotales3.DataSource = DTtiposhab

        DataGridViewtotales3.Columns(0).HeaderText = "Cant"
        DataGridViewtotales3.Columns(0).Width = 35
        DataGridViewtotales3.Columns(1).HeaderText = "Tipo"
        DataGridViewtotales3.Columns(1).Width = 220
        DataGridViewtotales3.Columns(2).HeaderText = "Cama"
        DataGridViewtotales3.Columns(2).Width = 100
        DataGridViewtotales3.Columns(3).HeaderText = "Inicio"
        DataGridViewtotales3.Columns(3).Width = 80
        DataGridViewtotales3.Columns(4).HeaderText = "Fin"
        DataGridViewtotales3.Columns(4).Width = 80
        DataGridViewtotales3.Columns(5).HeaderText = "SP"
        DataGridViewtotales3.Columns(5).Width = 30
        DataGridViewtotales3.Columns(6).HeaderText = "CU"
        DataGridViewtotales3.Columns(6).Width = 30
        DataGridViewtotales3.Columns(7).HeaderText = "IV"
        DataGridViewtotales3.Columns(7).Width = 30
        DataGridViewtotales3.Columns(8).HeaderText = "UR"
        DataGridViewtotales3.Columns(8).Width = 30
        DataGridViewtotales3.Columns(9).HeaderText = "CZ"
        DataGridViewtotales3.Columns(9).Width = 30
        DataGridViewtotales3.Columns(10).HeaderText = "SPCZ"
        DataGridViewtotales3.Columns(10).Width = 40
        DataGridViewtotales3.Columns(11).Visible = False
        DataGridViewtotales3.Columns(12).Visible = False
        DataGridViewtotales3.Columns(13).Visible = False


        ' Highlights the first group so the grid opens with a selection. Setting Selected does not
        ' raise RowHeaderMouseClick, so the middle grid stays as it was until the user clicks a
        ' header.
        If DataGridViewtotales3.Rows.Count > 0 Then DataGridViewtotales3.Rows(0).Selected = True


        ' Empties the rows of the previous table and unbinds it, so that the new DataSource below
        ' regenerates the columns from the new result.
        dtLimpia = DataGridViewhabañad3.DataSource
        If dtLimpia IsNot Nothing Then dtLimpia.Rows.Clear()
        DataGridViewhabañad3.DataSource = Nothing

        ' The inner join to HABITACIONES on DRES2HABITACION drops every row whose room is null, so
        ' this grid shows only nights that already have a room. Sorting on CAST(... AS INT) puts
        ' room 9 before room 10, which plain text order would not.
        Dim textoSQL = "SELECT DRES2RESERVA,DRES2HABITACION,DRES2DESCUENTO,DRES2PRECIO,DRES2FECHA,DRES2FECHAINI, DRES2FECHAFIN, dres2paxreal,DRES2ID
        ,DRES2SUPLETORIA,DRES2CUNA,DRES2INVITADO,DRES2QUIENINVITA,DRES2SUPCRUZ, CHNOMBRE,TCNOMBRECAMA   
        FROM DETALLERESERVAS2 inner join HABITACIONES on HANUMEROHAB = DRES2HABITACION
		inner join TIPOCAMA on HAIDCAMA = TCID
        inner join TIPOHABITACION on HATIPOHABITACION = CHID
		WHERE DRES2RESERVA = @reserva order by CAST(DRES2HABITACION AS INT),DRES2FECHA"

        Dim comandoSQL As New SqlCommand(textoSQL, conn)
        comandoSQL.Parameters.AddWithValue("@reserva", CStr(a3idreserva))
        Dim adapatorSQL As New SqlDataAdapter(comandoSQL)
        Dim DT = New DataTable
        ' Allows the query up to 100 seconds before the command times out.
        comandoSQL.CommandTimeout = 100

        Try
            ' A failure here leaves the upper grid already filled, but the lower grid stays
            ' unbound because it was cleared above.
            adapatorSQL.Fill(DT)
        Catch ex As Exception
            MsgBox("No se ha podido obtener las habitaciones disponibles" & vbLf & ex.Message, MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            conn.Close()
            Exit Sub
        End Try

        DataGridViewhabañad3.DataSource = DT

        ' Column positions follow the SELECT: 0 reservation, 1 room, 2 discount, 3 price, 4 night
        ' date, 5–6 stay dates, 7 real pax, 8 row id, 9 supletoria, 10 cuna, 11–12 invitado
        ' fields, 13 SUPCRUZ, 14 type name, 15 bed name.
        DataGridViewhabañad3.Columns(0).Visible = False
        DataGridViewhabañad3.Columns(1).HeaderText = "Habt"
        DataGridViewhabañad3.Columns(1).Width = 40
        DataGridViewhabañad3.Columns(2).HeaderText = "Dto"
        DataGridViewhabañad3.Columns(2).Width = 25
        DataGridViewhabañad3.Columns(3).HeaderText = "Precio"
        DataGridViewhabañad3.Columns(3).Width = 50
        DataGridViewhabañad3.Columns(4).HeaderText = "Fecha"
        DataGridViewhabañad3.Columns(4).Width = 80
        DataGridViewhabañad3.Columns(5).Visible = False
        DataGridViewhabañad3.Columns(6).Visible = False
        DataGridViewhabañad3.Columns(7).HeaderText = "PX"
        DataGridViewhabañad3.Columns(7).Width = 25
        DataGridViewhabañad3.Columns(8).Visible = False
        DataGridViewhabañad3.Columns(9).HeaderText = "Sp"
        DataGridViewhabañad3.Columns(9).Width = 25
        DataGridViewhabañad3.Columns(10).HeaderText = "Cu"
        DataGridViewhabañad3.Columns(10).Width = 25
        DataGridViewhabañad3.Columns(11).Visible = False
        DataGridViewhabañad3.Columns(12).Visible = False
        DataGridViewhabañad3.Columns(13).HeaderText = "Scz"
        DataGridViewhabañad3.Columns(13).Width = 35
        DataGridViewhabañad3.Columns(14).HeaderText = "Tipo"
        DataGridViewhabañad3.Columns(14).Width = 220
        DataGridViewhabañad3.Columns(15).HeaderText = "Cama"
        DataGridViewhabañad3.Columns(15).Width = 150

        ' Rewrites each listed price for display. Discounted rows get the percentage taken off,
        ' and every row is then formatted with two decimals.
        If DT.Rows.Count > 0 Then
            Dim filasA As Integer = 0

            For Each Row As DataGridViewRow In DataGridViewhabañad3.Rows
                ' This is a text comparison after Trim, not a numeric one. "10" and "5" sort after
                ' "0" and take the discount branch, "0" does not, and a value starting with "-"
                ' sorts before "0" and is skipped.
                If Trim(Row.Cells("DRES2DESCUENTO").Value) > "0" Then
                    ' DRES2DESCUENTO is a percentage. With 10 and a price of 80, al = 0.10, al2 =
                    ' 8, and the cell becomes 72 formatted as "72.00" with the culture's decimal
                    ' separator.
                    Dim al As Decimal = Row.Cells("DRES2DESCUENTO").Value / 100
                    Dim al2 As Decimal = al * Row.Cells("DRES2PRECIO").Value
                    Row.Cells("DRES2PRECIO").Value = Format(Row.Cells("DRES2PRECIO").Value - al2, "#.#0")
                End If

                ' Runs on every row, discounted or not, so both kinds end up in the same
                ' two-decimal shape. A value below 1 loses its leading digit under "#.#0", for
                ' example 0.5 shows as ".50".
                Row.Cells("DRES2PRECIO").Value = Format(Row.Cells("DRES2PRECIO").Value, "#.#0")
                filasA += Row.Cells("dres2paxreal").Value

            Next

        End If
        ' The connection is closed only at the end of the successful path; the error paths above
        ' close it themselves.
        conn.Close()
    End Sub
    ''' <summary>
    ''' Runs when a row header in the upper grid is clicked. It copies that group's codes and dates
    ''' into the locals and the shared fields, turns the checkboxes into SQL conditions, and refills
    ''' the middle grid with rooms that are free for the group's dates.
    ''' </summary>
    Private Sub DataGridViewtotales3_RowHeaderMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DataGridViewtotales3.RowHeaderMouseClick
        Dim filasS = 0
        For Each Row As DataGridViewRow In DataGridViewtotales3.SelectedRows
            filasS += 1
        Next
        ' Exactly one selected group is required; zero or several rows show a message and nothing
        ' is queried.
        If filasS <> 1 Then
            MsgBox("Selecciona una linea")
            Exit Sub
        End If


        ' These locals get their types from their initial values: tipohab and tipocama are
        ' Integer, so the two-character slices assigned later are converted, with "03" becoming 3.
        Dim cantidad = 0
        Dim tipohab = 0
        Dim tipocama = 0
        Dim inserhsupletoria = 0
        Dim insercu = 0
        Dim inserinvitado = 0
        Dim insercruz = "N"
        Dim inserscruz = 0.0
        Dim quienInvita = "N"
        Dim insertemp = "N"
        Dim inserftemp = "N"

        ' Opened after the selection check, so a wrong selection never opens a connection. Every
        ' later Exit Sub closes it first.
        Dim conn As New SqlConnection(CadenaConexionPrivaviaH)
        conn.Open()
        If conn.State = ConnectionState.Open Then   'Control que me permite saber si esta conectado
        Else
            MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' Only one row passes the check above, so this loop runs once. Each value it reads
        ' overwrites the previous selection.
        For Each Rowt As DataGridViewRow In DataGridViewtotales3.SelectedRows()
            cantidad = Rowt.Cells("Cantidad").Value
            ' Character positions 1–2 of codigo give the room type and 3–4 give the bed type. With
            ' "03122" this yields tipohab 3 and tipocama 12.
            tipohab = (Mid(Rowt.Cells("codigo").Value, 1, 2))
            tipocama = Mid(Rowt.Cells("codigo").Value, 3, 2)
            inserhsupletoria = Rowt.Cells("DRES2SUPLETORIA").Value
            insercu = Rowt.Cells("DRES2CUNA").Value
            inserinvitado = Rowt.Cells("DRUSOREDUCIDO").Value
            insercruz = Rowt.Cells("DRES2VERCRUZ").Value
            inserscruz = Rowt.Cells("DRES2SUPCRUZ").Value
            quienInvita = Rowt.Cells("DRES2INVITADO").Value
            ' Keeps the first ten characters of the date's text, which drops any time part. The
            ' same text is later sent as @fechaini/@fechafin.
            insertemp = Mid(Rowt.Cells("DRES2FECHAINI").Value, 1, 10)
            inserftemp = Mid(Rowt.Cells("DRES2FECHAFIN").Value, 1, 10)

            ' a3fechaini and a3fechafin are shared values not declared in this class. The add
            ' handler binds them as its date range, so they describe the group that was last
            ' clicked.
            a3fechaini = Mid(Rowt.Cells("DRES2FECHAINI").Value, 1, 10)
            a3fechafin = Mid(Rowt.Cells("DRES2FECHAFIN").Value, 1, 10)
            ' These fields carry the clicked group's type and bed slices to the add handler, which
            ' runs later on its own connection.
            seleccodcama = Mid(Rowt.Cells("codigo").Value, 3, 2)
            seleccodhab = Mid(Rowt.Cells("codigo").Value, 1, 2)
            selecsupletoria = Rowt.Cells("DRES2SUPLETORIA").Value
            seleccuna = Rowt.Cells("DRES2CUNA").Value
            selecinvitado = Rowt.Cells("DRES2INVITADO").Value
            seleccruz = Rowt.Cells("DRES2VERCRUZ").Value
            selecsupcruz = Rowt.Cells("DRES2SUPCRUZ").Value
            selecprecio = Rowt.Cells("DRES2PRECIO").Value
            selecPAX = Rowt.Cells("DRES2PAXREAL").Value
            ' At least one renovation option is required; with none checked the handler stops
            ' before building any query.
            If CheckBoxresreforma.Checked = False And CheckBoxressinrefor.Checked = False And CheckBoxresignoraref.Checked = False Then
                MsgBox("Selecciona que tipo de reforma quieres ver")
                conn.Close()
                Exit Sub
            End If
            ' Checking both "renovated" and "not renovated" is treated as "ignore renovation". The
            ' boxes are switched in the form itself, so the user sees the change.
            If CheckBoxresreforma.Checked = True And CheckBoxressinrefor.Checked = True Then
                CheckBoxresreforma.Checked = False
                CheckBoxressinrefor.Checked = False
                CheckBoxresignoraref.Checked = True
            End If
            ' Ignore adds no condition. With ignore unchecked, "renovated" adds HAREFORMADO = 'S'
            ' and every other case adds 'N', which covers "not renovated" checked on its own.
            Dim inserreforma As String = ""
            If CheckBoxresignoraref.Checked = False Then
                If CheckBoxresreforma.Checked = True Then
                    inserreforma = " and HAREFORMADO = 'S'"
                Else
                    inserreforma = " and HAREFORMADO = 'N'"
                End If
            End If
            ' At least one of the six bathroom options is required, otherwise the handler shows a
            ' message and stops.
            If CheckBoxresbañera.Checked = False And CheckBoxresducha.Checked = False And CheckBoxreslavabo.Checked = False And CheckBoxresWC.Checked = False And CheckBoxresignorabaño.Checked = False And CheckBoxressolosinbaño.Checked = False Then
                MsgBox("Selecciona que tipo de baños quieres ver")
                conn.Close()
                Exit Sub
            End If
            ' Ticking all four fixtures becomes "ignore bathroom" and also clears "only without
            ' bathroom", so the query below adds no fixture filter.
            If CheckBoxresbañera.Checked = True And CheckBoxresducha.Checked = True And CheckBoxreslavabo.Checked = True And CheckBoxresWC.Checked = True Then
                CheckBoxresbañera.Checked = False
                CheckBoxresducha.Checked = False
                CheckBoxreslavabo.Checked = False
                CheckBoxresWC.Checked = False
                CheckBoxresignorabaño.Checked = True
                CheckBoxressolosinbaño.Checked = False
            End If
            Dim inserbañera As String = ""
            Dim inserlavabo As String = ""
            Dim inserducha As String = ""
            Dim inserwwc As String = ""
            Dim precioTotal As Integer = 0
            ' Each ticked fixture adds its own = 'S' condition and the conditions are joined with
            ' AND. Ticking shower and WC asks for rooms that have both, not either one.
            If CheckBoxresignorabaño.Checked = False And CheckBoxressolosinbaño.Checked = False Then
                If CheckBoxresbañera.Checked = True Then
                    inserbañera = " and HABANO = 'S'"
                Else
                    inserbañera = ""
                End If
                If CheckBoxresducha.Checked = True Then
                    inserducha = " and HADUCHA = 'S'"
                Else
                    inserducha = ""
                End If
                If CheckBoxreslavabo.Checked = True Then
                    inserlavabo = " and HALAVABO = 'S'"
                Else
                    inserlavabo = ""
                End If
                If CheckBoxresWC.Checked = True Then
                    inserwwc = " and HAWC = 'S'"
                Else
                    inserwwc = ""
                End If
            End If
            ' Ignore wipes any fixture condition built above.
            If CheckBoxresignorabaño.Checked = True Then
                inserbañera = ""
                inserlavabo = ""
                inserducha = ""
                inserwwc = ""
            End If
            ' Applied last, so if both "ignore" and "only without bathroom" are ticked, the four =
            ' 'N' conditions win.
            If CheckBoxressolosinbaño.Checked = True Then
                inserbañera = " and HABANO = 'N'"
                inserducha = " and HADUCHA = 'N'"
                inserlavabo = " and HALAVABO = 'N'"
                inserwwc = " and HAWC = 'N'"
            End If
            ' Reads the row a second time. The query below uses these local values, not the
            ' fields, for type, bed and dates.
            cantidad = Rowt.Cells("Cantidad").Value
            tipohab = (Mid(Rowt.Cells("codigo").Value, 1, 2))
            tipocama = Mid(Rowt.Cells("codigo").Value, 3, 2)
            inserhsupletoria = Rowt.Cells("DRES2SUPLETORIA").Value
            insercu = Rowt.Cells("DRES2CUNA").Value
            inserinvitado = Rowt.Cells("DRUSOREDUCIDO").Value
            insercruz = Rowt.Cells("DRES2VERCRUZ").Value
            inserscruz = Rowt.Cells("DRES2SUPCRUZ").Value
            quienInvita = Rowt.Cells("DRES2INVITADO").Value
            insertemp = Mid(Rowt.Cells("DRES2FECHAINI").Value, 1, 10)
            inserftemp = Mid(Rowt.Cells("DRES2FECHAFIN").Value, 1, 10)

            ' Lists rooms with HAESTADO <= 2 and HATIPOESTACIA = 1 of the group's type and bed,
            ' after the checkbox filters, and leaves out any room that already has a booking of
            ' that type and bed whose dates overlap. The overlap test excludes touching edges: an
            ' existing stay of days 10–12 and a request for days 12–15 give 10 < 15 true but 12 >
            ' 12 false, so the room is still offered.
            Dim SQLhabsdisp As String = "SELECT HANUMEROHAB, CHNOMBRE,TCNOMBRECAMA      
            FROM HABITACIONES ha 
            inner join TIPOCAMA on HAIDCAMA = TCID
            inner join TIPOHABITACION on HATIPOHABITACION = CHID
            where HAESTADO <= 2 and HATIPOESTACIA = 1 " & inserreforma & " " & inserbañera & " " & inserlavabo & " " & inserwwc & " " & inserducha & "
            and HATIPOHABITACION = " & tipohab & " and HAIDCAMA = " & tipocama & "
            and HANUMEROHAB not in (select DRES2HABITACION from DETALLERESERVAS2 where (DRES2FECHAINI < @fechafin and DRES2FECHAFIN > @fechaini)
            and DRES2TIPOHAB = " & tipohab & " and DRES2TIPOCAMA = " & tipocama & " and DRES2HABITACION is not null)
            order by CAST(HANUMEROHAB AS INT)"

            ' Only the two dates are parameters. The type and bed ids are written into the text as
            ' the Integer values from the slices.
            Dim comandoSQLhabsdisp As New SqlCommand(SQLhabsdisp, conn)
            comandoSQLhabsdisp.Parameters.AddWithValue("@fechaini", insertemp)
            comandoSQLhabsdisp.Parameters.AddWithValue("@fechafin", inserftemp)
            Dim adapatorSQLhabsdisp As New SqlDataAdapter(comandoSQLhabsdisp)
            Dim DThabsdisp = New DataTable
            comandoSQLhabsdisp.CommandTimeout = 100
            ' A failure here leaves the middle grid showing whatever it had before the click.
            Try
                adapatorSQLhabsdisp.Fill(DThabsdisp)
            Catch ex As Exception
                MsgBox("No se ha podido obtener el filtro de las habitaciones" & vbLf & ex.Message, MsgBoxStyle.Critical)
                Me.Cursor = Cursors.Default
                conn.Close()
                Exit Sub
            End Try

            Dim nfila = DThabsdisp.Rows.Count
            ' Rebinding regenerates the three columns, so the headers and widths are set again
            ' after every refresh.
            DataGridViewhabdisp3.DataSource = DThabsdisp
            DataGridViewhabdisp3.Columns(0).HeaderText = "Habit"
            DataGridViewhabdisp3.Columns(0).Width = 50
            DataGridViewhabdisp3.Columns(1).HeaderText = "Tipo"
            DataGridViewhabdisp3.Columns(1).Width = 220
            DataGridViewhabdisp3.Columns(2).HeaderText = "Cama"
            DataGridViewhabdisp3.Columns(2).Width = 100
        Next

        ' The connection closes here on the normal path once the single selected row has been
        ' handled.
        conn.Close()
    End Sub

    ''' <summary>
    ''' Assigns the room selected in the middle grid to one unassigned sub-reservation of the group
    ''' last clicked, then reloads all three grids.
    ''' </summary>
    Private Sub PictureBoxañahab_Click(sender As Object, e As EventArgs) Handles PictureBoxañahab.Click


        Dim filas1 = 0
        ' If several rooms are selected, VerHabitaNum ends up holding the number of the last row
        ' visited.
        For Each Row As DataGridViewRow In DataGridViewhabdisp3.SelectedRows
            filas1 += 1
            VerHabitaNum = Trim(Row.Cells("HANUMEROHAB").Value)

        Next
        ' With no room selected, the handler leaves before it opens any connection.
        If filas1 = 0 Then
            MsgBox("No has seleccionado a que habitación se le va a añadir")
            Exit Sub
        End If

        Dim conn As New SqlConnection(CadenaConexionPrivaviaH)
        conn.Open()
        If conn.State = ConnectionState.Open Then   'Control que me permite saber si esta conectado
        Else
            MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' The CTE produces one row per distinct DRES2SUBRES that has unassigned nights of the
        ' chosen type and bed on dates from @fechaini to @fechafin inclusive. The HAVING compares
        ' a value with itself and so keeps every group. TOP 1 returns at most one sub-reservation.
        Dim textoSQL = " WITH NumerosConRango AS (
            SELECT DRES2SUBRES, DENSE_RANK() OVER (ORDER BY DRES2SUBRES) AS rango
            FROM DETALLERESERVAS2
	        where DRES2RESERVA = @reserva and DRES2TIPOCAMA = @tipocama and DRES2TIPOHAB = @tipohab and DRES2HABITACION is null
            and (DRES2FECHA >= @fechaini and  DRES2FECHA <= @fechafin)
            group by DRES2SUBRES
            having min(DRES2SUBRES) = min(DRES2SUBRES))
            SELECT top 1 DRES2SUBRES
            FROM NumerosConRango"


        ' Every value is taken from the shared fields set by the last header click or refresh, not
        ' from the middle grid's row.
        Dim comandoSQL As New SqlCommand(textoSQL, conn)
        comandoSQL.Parameters.AddWithValue("@reserva", CStr(a3idreserva))
        comandoSQL.Parameters.AddWithValue("@tipocama", CStr(seleccodcama))
        comandoSQL.Parameters.AddWithValue("@tipohab", CStr(seleccodhab))
        comandoSQL.Parameters.AddWithValue("@fechaini", CStr(a3fechaini))
        comandoSQL.Parameters.AddWithValue("@fechafin", CStr(a3fechafin))
        Dim adapatorSQL As New SqlDataAdapter(comandoSQL)
        Dim DT = New DataTable
        ' Gives the lookup up to 100 seconds, as with the other queries.
        comandoSQL.CommandTimeout = 100

        Try
            adapatorSQL.Fill(DT)
        Catch ex As Exception
            MsgBox("No se ha podido obtener las habitaciones reservadas" & vbLf & ex.Message, MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            conn.Close()
            Exit Sub
        End Try
        ' Anything other than exactly one row stops the add. Zero rows occur when no unassigned
        ' sub-reservation of that type and bed has a night inside the stored dates.
        If DT.Rows.Count <> 1 Then
            MsgBox("No se ha encontrado tipo habitacion y cama disponible para asignar la habitación", MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            conn.Close()
            Exit Sub
        End If
        ' Keeps the sub-reservation id as text to bind it as @subres in the update.
        Dim subres As String = Convert.ToString((DT.Rows(0)("DRES2SUBRES")))
        If DT.Rows.Count > 0 Then
            ' The update has no date filter, so every detail row of that sub-reservation, one per
            ' night, gets the same room in one statement.
            Dim textoSQLData = "update DETALLERESERVAS2 set DRES2HABITACION = @habitacion
                where DRES2RESERVA = @reserva and DRES2TIPOCAMA = @tipocama and DRES2TIPOHAB = @tipohab
                and DRES2SUBRES = @subres"

            Dim comandoSQLData As New SqlCommand(textoSQLData, conn)
            comandoSQLData.Parameters.AddWithValue("@habitacion", CStr(VerHabitaNum))
            comandoSQLData.Parameters.AddWithValue("@reserva", CStr(a3idreserva))
            comandoSQLData.Parameters.AddWithValue("@tipocama", CStr(seleccodcama))
            comandoSQLData.Parameters.AddWithValue("@tipohab", CStr(seleccodhab))
            comandoSQLData.Parameters.AddWithValue("@subres", subres)
            ' Runs the UPDATE through Fill. The statement executes, and the table stays empty
            ' because an update returns no rows.
            Dim adapatorSQLData As New SqlDataAdapter(comandoSQLData)
            Dim DTData = New DataTable
            comandoSQLData.CommandTimeout = 100

            Try
                adapatorSQLData.Fill(DTData)
            Catch ex As Exception
                MsgBox("No se ha podido añadir las habitaciones reservadas" & vbLf & ex.Message, MsgBoxStyle.Critical)
                Me.Cursor = Cursors.Default
                conn.Close()
                Exit Sub
            End Try
            Dim kk = VerHabitaNum

        Else

        End If
        ' Reloads the unassigned groups. A group whose sub-reservation just got a room drops from
        ' cantidad 3 to 2, and it disappears when it reaches 0.
        Dim SQLhab As String = "SELECT COUNT(DISTINCT DRES2SUBRES) as cantidad,  CHNOMBRE ,TCNOMBRECAMA,MAX(DRES2FECHAINI) as DRES2FECHAINI,MAX(DRES2FECHAFIN) as DRES2FECHAFIN, DRES2SUPLETORIA, DRES2CUNA,DRES2INVITADO, DRUSOREDUCIDO, DRES2VERCRUZ, DRES2SUPCRUZ,
        case CAST(DRES2TIPOHAB AS varchar)
        when '1' then '0' + '1'
        when '2' then '0' + '2'
        when '3' then '0' + '3'
        when '4' then '0' + '4'
        when '5' then '0' + '5'
        when '6' then '0' + '6'
        when '7' then '0' + '7'
        when '8' then '0' + '8'
        when '9' then '0' + '9'
        else CAST(DRES2TIPOHAB AS varchar)
        end + case CAST(DRES2TIPOCAMA AS varchar)
        when '1' then '0' + '1'
        when '2' then '0' + '2'
        when '3' then '0' + '3'
        when '4' then '0' + '4'
        when '5' then '0' + '5'
        when '6' then '0' + '6'
        when '7' then '0' + '7'
        when '8' then '0' + '8'
        when '9' then '0' + '9'
        else CAST(DRES2TIPOCAMA AS varchar)
        end  + CAST(DRES2PAX AS varchar)  as codigo,DRES2PRECIO,DRES2PAXREAL
        FROM SHERCOGESTIONHOTEL.dbo.DETALLERESERVAS2 
        right join TIPOHABITACION on CHID = DRES2TIPOHAB  
        right join TIPOCAMA on TCID = DRES2TIPOCAMA 
        where DRES2RESERVA = @reserva AND DRES2HABITACION IS NULL
        group by CHNOMBRE ,TCNOMBRECAMA, DRES2SUPLETORIA, DRES2CUNA,DRES2INVITADO, DRES2VERCRUZ, DRES2SUPCRUZ, DRUSOREDUCIDO,DRES2TIPOHAB,DRES2TIPOCAMA,DRES2PAX,DRES2PRECIO,DRES2PAXREAL
        ORDER BY CHNOMBRE ,TCNOMBRECAMA"

        Dim comandoSQLhab As New SqlCommand(SQLhab, conn)
        comandoSQLhab.Parameters.AddWithValue("@reserva", CStr(a3idreserva))
        Dim adapatorSQLhab As New SqlDataAdapter(comandoSQLhab)
        Dim DThab = New DataTable

        ' The update has already been committed at this point, so a failure here leaves the
        ' database changed while the grids still show the old data.
        Try
            adapatorSQLhab.Fill(DThab)
        Catch ex As Exception
            MsgBox("No se ha podido recuperar los tipo de habitación", MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            conn.Close()
            Exit Sub
        End Try

        ' Column setup matches load, since the query text is the same.
        DataGridViewtotales3.DataSource = DThab

        DataGridViewtotales3.Columns(0).HeaderText = "Cant"
        DataGridViewtotales3.Columns(0).Width = 35
        DataGridViewtotales3.Columns(1).HeaderText = "Tipo"
        DataGridViewtotales3.Columns(1).Width = 220
        DataGridViewtotales3.Columns(2).HeaderText = "Cama"
        DataGridViewtotales3.Columns(2).Width = 100
        DataGridViewtotales3.Columns(3).HeaderText = "Inicio"
        DataGridViewtotales3.Columns(3).Width = 80
        DataGridViewtotales3.Columns(4).HeaderText = "Fin"
        DataGridViewtotales3.Columns(4).Width = 80
        DataGridViewtotales3.Columns(5).HeaderText = "SP"
        DataGridViewtotales3.Columns(5).Width = 30
        DataGridViewtotales3.Columns(6).HeaderText = "CU"
        DataGridViewtotales3.Columns(6).Width = 30
        DataGridViewtotales3.Columns(7).HeaderText = "IV"
        DataGridViewtotales3.Columns(7).Width = 30
        DataGridViewtotales3.Columns(8).HeaderText = "UR"
        DataGridViewtotales3.Columns(8).Width = 30
        DataGridViewtotales3.Columns(9).HeaderText = "CZ"
        DataGridViewtotales3.Columns(9).Width = 30
        DataGridViewtotales3.Columns(10).HeaderText = "SPCZ"
        DataGridViewtotales3.Columns(10).Width = 40
        DataGridViewtotales3.Columns(11).Visible = False
        DataGridViewtotales3.Columns(12).Visible = False
        DataGridViewtotales3.Columns(13).Visible = False
        ' Empties and unbinds the assigned-rooms grid before it is refilled.
        dtLimpia = DataGridViewhabañad3.DataSource
        If dtLimpia IsNot Nothing Then dtLimpia.Rows.Clear()
        DataGridViewhabañad3.DataSource = Nothing

        ' Same query as in load; the nights just assigned now appear here because their room is no
        ' longer null.
        Dim SQLhabañad As String = "SELECT DRES2RESERVA,DRES2HABITACION,DRES2DESCUENTO,DRES2PRECIO,DRES2FECHA,DRES2FECHAINI, DRES2FECHAFIN, dres2paxreal,DRES2ID
        ,DRES2SUPLETORIA,DRES2CUNA,DRES2INVITADO,DRES2QUIENINVITA,DRES2SUPCRUZ, CHNOMBRE,TCNOMBRECAMA   
        FROM DETALLERESERVAS2 inner join HABITACIONES on HANUMEROHAB = DRES2HABITACION
		inner join TIPOCAMA on HAIDCAMA = TCID
        inner join TIPOHABITACION on HATIPOHABITACION = CHID
		WHERE DRES2RESERVA = @reserva order by CAST(DRES2HABITACION AS INT),DRES2FECHA"

        Dim comandoSQLa As New SqlCommand(SQLhabañad, conn)
        comandoSQLa.Parameters.AddWithValue("@reserva", CStr(a3idreserva))
        Dim adapatorSQLa As New SqlDataAdapter(comandoSQLa)
        Dim DTha = New DataTable
        comandoSQLa.CommandTimeout = 100

        Try
            ' A failure here leaves the assigned-rooms grid empty until the next successful
            ' refresh.
            adapatorSQLa.Fill(DTha)
        Catch ex As Exception
            MsgBox("No se ha podido obtener las habitaciones disponibles" & vbLf & ex.Message, MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            conn.Close()
            Exit Sub
        End Try

        ' Positions follow the same SELECT order as in load.
        DataGridViewhabañad3.DataSource = DTha

        DataGridViewhabañad3.Columns(0).Visible = False
        DataGridViewhabañad3.Columns(1).HeaderText = "Habt"
        DataGridViewhabañad3.Columns(1).Width = 40
        DataGridViewhabañad3.Columns(2).HeaderText = "Dto"
        DataGridViewhabañad3.Columns(2).Width = 25
        DataGridViewhabañad3.Columns(3).HeaderText = "Precio"
        DataGridViewhabañad3.Columns(3).Width = 50
        DataGridViewhabañad3.Columns(4).HeaderText = "Fecha"
        DataGridViewhabañad3.Columns(4).Width = 80
        DataGridViewhabañad3.Columns(5).Visible = False
        DataGridViewhabañad3.Columns(6).Visible = False
        DataGridViewhabañad3.Columns(7).HeaderText = "PX"
        DataGridViewhabañad3.Columns(7).Width = 25
        DataGridViewhabañad3.Columns(8).Visible = False
        DataGridViewhabañad3.Columns(9).HeaderText = "Sp"
        DataGridViewhabañad3.Columns(9).Width = 25
        DataGridViewhabañad3.Columns(10).HeaderText = "Cu"
        DataGridViewhabañad3.Columns(10).Width = 25
        DataGridViewhabañad3.Columns(11).Visible = False
        DataGridViewhabañad3.Columns(12).Visible = False
        DataGridViewhabañad3.Columns(13).HeaderText = "Scz"
        DataGridViewhabañad3.Columns(13).Width = 35
        DataGridViewhabañad3.Columns(14).HeaderText = "Tipo"
        DataGridViewhabañad3.Columns(14).Width = 220
        DataGridViewhabañad3.Columns(15).HeaderText = "Cama"
        DataGridViewhabañad3.Columns(15).Width = 150

        ' Same discount and formatting pass as in load: a 10 percent discount on 80 displays
        ' 72.00.
        If DTha.Rows.Count > 0 Then
            Dim filas As Integer = 0

            For Each Row As DataGridViewRow In DataGridViewhabañad3.Rows
                If Trim(Row.Cells("DRES2DESCUENTO").Value) > "0" Then
                    Dim al As Decimal = Row.Cells("DRES2DESCUENTO").Value / 100
                    Dim al2 As Decimal = al * Row.Cells("DRES2PRECIO").Value
                    Row.Cells("DRES2PRECIO").Value = Format(Row.Cells("DRES2PRECIO").Value - al2, "#.#0")
                End If

                Row.Cells("DRES2PRECIO").Value = Format(Row.Cells("DRES2PRECIO").Value, "#.#0")
                filas += Row.Cells("dres2paxreal").Value

            Next

        End If


        ' Selects the first group after the refresh. The loop below reads the selected rows, so
        ' the middle grid and the selec fields switch to that first group, which may not be the
        ' one just assigned.
        If DataGridViewtotales3.Rows.Count > 0 Then DataGridViewtotales3.Rows(0).Selected = True


        ' Typed the same way as in the header-click handler, with tipohab and tipocama Integer.
        Dim cantidad = 0
        Dim tipohab = 0
        Dim tipocama = 0
        Dim inserhsupletoria = 0
        Dim insercu = 0
        Dim inserinvitado = 0
        Dim insercruz = "N"
        Dim inserscruz = 0.0
        Dim quienInvita = "N"
        Dim insertemp = "N"
        Dim inserftemp = "N"


        ' After the selection above, this loop covers the first group only, and it overwrites the
        ' selec fields and the shared dates with that group's values.
        For Each Rowt As DataGridViewRow In DataGridViewtotales3.SelectedRows()
            cantidad = Rowt.Cells("Cantidad").Value
            tipohab = (Mid(Rowt.Cells("codigo").Value, 1, 2))
            tipocama = Mid(Rowt.Cells("codigo").Value, 3, 2)
            inserhsupletoria = Rowt.Cells("DRES2SUPLETORIA").Value
            insercu = Rowt.Cells("DRES2CUNA").Value
            inserinvitado = Rowt.Cells("DRUSOREDUCIDO").Value
            insercruz = Rowt.Cells("DRES2VERCRUZ").Value
            inserscruz = Rowt.Cells("DRES2SUPCRUZ").Value
            quienInvita = Rowt.Cells("DRES2INVITADO").Value
            insertemp = Mid(Rowt.Cells("DRES2FECHAINI").Value, 1, 10)
            inserftemp = Mid(Rowt.Cells("DRES2FECHAFIN").Value, 1, 10)

            a3fechaini = Mid(Rowt.Cells("DRES2FECHAINI").Value, 1, 10)
            a3fechafin = Mid(Rowt.Cells("DRES2FECHAFIN").Value, 1, 10)
            seleccodcama = Mid(Rowt.Cells("codigo").Value, 3, 2)
            seleccodhab = Mid(Rowt.Cells("codigo").Value, 1, 2)
            selecsupletoria = Rowt.Cells("DRES2SUPLETORIA").Value
            seleccuna = Rowt.Cells("DRES2CUNA").Value
            selecinvitado = Rowt.Cells("DRES2INVITADO").Value
            seleccruz = Rowt.Cells("DRES2VERCRUZ").Value
            selecsupcruz = Rowt.Cells("DRES2SUPCRUZ").Value
            selecprecio = Rowt.Cells("DRES2PRECIO").Value
            selecPAX = Rowt.Cells("DRES2PAXREAL").Value
            ' The same checkbox checks apply here; leaving a required set empty stops the refresh,
            ' and the middle grid keeps the previous list.
            If CheckBoxresreforma.Checked = False And CheckBoxressinrefor.Checked = False And CheckBoxresignoraref.Checked = False Then
                MsgBox("Selecciona que tipo de reforma quieres ver")
                conn.Close()
                Exit Sub
            End If
            ' Both renovation states checked are again turned into "ignore".
            If CheckBoxresreforma.Checked = True And CheckBoxressinrefor.Checked = True Then
                CheckBoxresreforma.Checked = False
                CheckBoxressinrefor.Checked = False
                CheckBoxresignoraref.Checked = True
            End If
            Dim inserreforma As String = ""
            If CheckBoxresignoraref.Checked = False Then
                If CheckBoxresreforma.Checked = True Then
                    inserreforma = " and HAREFORMADO = 'S'"
                Else
                    inserreforma = " and HAREFORMADO = 'N'"
                End If
            End If
            ' A bathroom choice is still required, or the refresh ends here with a message.
            If CheckBoxresbañera.Checked = False And CheckBoxresducha.Checked = False And CheckBoxreslavabo.Checked = False And CheckBoxresWC.Checked = False And CheckBoxresignorabaño.Checked = False And CheckBoxressolosinbaño.Checked = False Then
                MsgBox("Selecciona que tipo de baños quieres ver")
                conn.Close()
                Exit Sub
            End If
            If CheckBoxresbañera.Checked = True And CheckBoxresducha.Checked = True And CheckBoxreslavabo.Checked = True And CheckBoxresWC.Checked = True Then
                CheckBoxresbañera.Checked = False
                CheckBoxresducha.Checked = False
                CheckBoxreslavabo.Checked = False
                CheckBoxresWC.Checked = False
                CheckBoxresignorabaño.Checked = True
                CheckBoxressolosinbaño.Checked = False
            End If
            Dim inserbañera As String = ""
            Dim inserlavabo As String = ""
            Dim inserducha As String = ""
            Dim inserwwc As String = ""
            Dim precioTotal As Integer = 0
            ' Fixture conditions are joined with AND, as in the header-click handler.
            If CheckBoxresignorabaño.Checked = False And CheckBoxressolosinbaño.Checked = False Then
                If CheckBoxresbañera.Checked = True Then
                    inserbañera = " and HABANO = 'S'"
                Else
                    inserbañera = ""
                End If
                If CheckBoxresducha.Checked = True Then
                    inserducha = " and HADUCHA = 'S'"
                Else
                    inserducha = ""
                End If
                If CheckBoxreslavabo.Checked = True Then
                    inserlavabo = " and HALAVABO = 'S'"
                Else
                    inserlavabo = ""
                End If
                If CheckBoxresWC.Checked = True Then
                    inserwwc = " and HAWC = 'S'"
                Else
                    inserwwc = ""
                End If
            End If
            If CheckBoxresignorabaño.Checked = True Then
                inserbañera = ""
                inserlavabo = ""
                inserducha = ""
                inserwwc = ""
            End If
            ' "Only without bathroom" still overrides "ignore" because it is applied last.
            If CheckBoxressolosinbaño.Checked = True Then
                inserbañera = " and HABANO = 'N'"
                inserducha = " and HADUCHA = 'N'"
                inserlavabo = " and HALAVABO = 'N'"
                inserwwc = " and HAWC = 'N'"
            End If
            cantidad = Rowt.Cells("Cantidad").Value
            tipohab = (Mid(Rowt.Cells("codigo").Value, 1, 2))
            tipocama = Mid(Rowt.Cells("codigo").Value, 3, 2)
            inserhsupletoria = Rowt.Cells("DRES2SUPLETORIA").Value
            insercu = Rowt.Cells("DRES2CUNA").Value
            inserinvitado = Rowt.Cells("DRUSOREDUCIDO").Value
            insercruz = Rowt.Cells("DRES2VERCRUZ").Value
            inserscruz = Rowt.Cells("DRES2SUPCRUZ").Value
            quienInvita = Rowt.Cells("DRES2INVITADO").Value
            insertemp = Mid(Rowt.Cells("DRES2FECHAINI").Value, 1, 10)
            inserftemp = Mid(Rowt.Cells("DRES2FECHAFIN").Value, 1, 10)

            ' The room just written onto the sub-reservation now counts as a non-null booking of
            ' the same type and bed for those dates, so it no longer appears here.
            Dim SQLhabsdisp As String = "SELECT HANUMEROHAB, CHNOMBRE,TCNOMBRECAMA      
            FROM HABITACIONES ha 
            inner join TIPOCAMA on HAIDCAMA = TCID
            inner join TIPOHABITACION on HATIPOHABITACION = CHID
            where HAESTADO <= 2 and HATIPOESTACIA = 1 " & inserreforma & " " & inserbañera & " " & inserlavabo & " " & inserwwc & " " & inserducha & "
            and HATIPOHABITACION = " & tipohab & " and HAIDCAMA = " & tipocama & "
            and HANUMEROHAB not in (select DRES2HABITACION from DETALLERESERVAS2 where (DRES2FECHAINI < @fechafin and DRES2FECHAFIN > @fechaini)
            and DRES2TIPOHAB = " & tipohab & " and DRES2TIPOCAMA = " & tipocama & " and DRES2HABITACION is not null)
            order by CAST(HANUMEROHAB AS INT)"

            Dim comandoSQLhabsdisp As New SqlCommand(SQLhabsdisp, conn)
            comandoSQLhabsdisp.Parameters.AddWithValue("@fechaini", insertemp)
            comandoSQLhabsdisp.Parameters.AddWithValue("@fechafin", inserftemp)
            Dim adapatorSQLhabsdisp As New SqlDataAdapter(comandoSQLhabsdisp)
            Dim DThabsdisp = New DataTable
            comandoSQLhabsdisp.CommandTimeout = 100
            Try
                ' If this fails, the other two grids are already refreshed and only the middle one
                ' is stale.
                adapatorSQLhabsdisp.Fill(DThabsdisp)
            Catch ex As Exception
                MsgBox("No se ha podido obtener el filtro de las habitaciones" & vbLf & ex.Message, MsgBoxStyle.Critical)
                Me.Cursor = Cursors.Default
                conn.Close()
                Exit Sub
            End Try

            Dim nfila = DThabsdisp.Rows.Count
            DataGridViewhabdisp3.DataSource = DThabsdisp
            DataGridViewhabdisp3.Columns(0).HeaderText = "Habit"
            DataGridViewhabdisp3.Columns(0).Width = 50
            DataGridViewhabdisp3.Columns(1).HeaderText = "Tipo"
            DataGridViewhabdisp3.Columns(1).Width = 220
            DataGridViewhabdisp3.Columns(2).HeaderText = "Cama"
            DataGridViewhabdisp3.Columns(2).Width = 100
        Next
        ' Closes the connection that served the lookup, the update and all three reloads.
        conn.Close()
    End Sub

    ''' <summary>
    ''' Releases a room from the reservation using the room number of the selected row in the lower
    ''' grid, then reloads the lower grid, the middle grid and finally the upper grid.
    ''' </summary>
    Private Sub PictureBoxelihab_Click(sender As Object, e As EventArgs) Handles PictureBoxelihab.Click
        Dim filasse3 = 0
        For Each Row As DataGridViewRow In DataGridViewhabañad3.SelectedRows
            filasse3 += 1
            ' The value kept is the room number, not the night. With several rows selected, only
            ' the last row's room is used.
            VerHabitaNum = Trim(Row.Cells("DRES2HABITACION").Value)
        Next
        ' With nothing selected, the handler leaves before connecting.
        If filasse3 = 0 Then
            MsgBox("No has seleccionado a que habitación se le va a elimiar")
            Exit Sub
        End If

        Dim conn As New SqlConnection(CadenaConexionPrivaviaH)
        conn.Open()
        If conn.State = ConnectionState.Open Then   'Control que me permite saber si esta conectado
        Else
            MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' Clears the room on every row of this reservation that has it, so picking a single night
        ' releases the room for all of that reservation's nights.
        Dim textoSQL = "update DETALLERESERVAS2 set  DRES2HABITACION = null
                where DRES2RESERVA = @reserva and DRES2HABITACION = @habitacion"


        Dim comandoSQL As New SqlCommand(textoSQL, conn)
        comandoSQL.Parameters.AddWithValue("@reserva", CStr(a3idreserva))
        comandoSQL.Parameters.AddWithValue("@habitacion", CStr(VerHabitaNum))
        Dim adapatorSQL As New SqlDataAdapter(comandoSQL)
        Dim DT = New DataTable
        comandoSQL.CommandTimeout = 100

        Try
            ' The UPDATE runs through Fill, which leaves the DataTable empty.
            adapatorSQL.Fill(DT)
        Catch ex As Exception
            MsgBox("No se ha podido eliminar las habitaciones reservadas" & vbLf & ex.Message, MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            conn.Close()
            Exit Sub
        End Try

        ' Unbinds the lower grid so that the released nights disappear from it when it is
        ' refilled.
        dtLimpia = DataGridViewhabañad3.DataSource
        If dtLimpia IsNot Nothing Then dtLimpia.Rows.Clear()
        DataGridViewhabañad3.DataSource = Nothing

        Dim SQLhabañad As String = "SELECT DRES2RESERVA,DRES2HABITACION,DRES2DESCUENTO,DRES2PRECIO,DRES2FECHA,DRES2FECHAINI, DRES2FECHAFIN, dres2paxreal,DRES2ID
        ,DRES2SUPLETORIA,DRES2CUNA,DRES2INVITADO,DRES2QUIENINVITA,DRES2SUPCRUZ, CHNOMBRE,TCNOMBRECAMA   
        FROM DETALLERESERVAS2 inner join HABITACIONES on HANUMEROHAB = DRES2HABITACION
		inner join TIPOCAMA on HAIDCAMA = TCID
        inner join TIPOHABITACION on HATIPOHABITACION = CHID
		WHERE DRES2RESERVA = @reserva order by CAST(DRES2HABITACION AS INT),DRES2FECHA"

        Dim comandoSQLa As New SqlCommand(SQLhabañad, conn)
        comandoSQLa.Parameters.AddWithValue("@reserva", CStr(a3idreserva))
        Dim adapatorSQLa As New SqlDataAdapter(comandoSQLa)
        Dim DTha = New DataTable
        comandoSQLa.CommandTimeout = 100

        Try
            ' On failure the release has already been saved, but the lower grid stays empty.
            adapatorSQLa.Fill(DTha)
        Catch ex As Exception
            MsgBox("No se ha podido obtener las habitaciones disponibles" & vbLf & ex.Message, MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            conn.Close()
            Exit Sub
        End Try

        ' Rebinding regenerates the columns, so the headers below are reapplied.
        DataGridViewhabañad3.DataSource = DTha
        DataGridViewhabañad3.Columns(0).Visible = False
        DataGridViewhabañad3.Columns(1).HeaderText = "Habt"
        DataGridViewhabañad3.Columns(1).Width = 40
        DataGridViewhabañad3.Columns(2).HeaderText = "Dto"
        DataGridViewhabañad3.Columns(2).Width = 25
        DataGridViewhabañad3.Columns(3).HeaderText = "Precio"
        DataGridViewhabañad3.Columns(3).Width = 50
        DataGridViewhabañad3.Columns(4).HeaderText = "Fecha"
        DataGridViewhabañad3.Columns(4).Width = 80
        DataGridViewhabañad3.Columns(5).Visible = False
        DataGridViewhabañad3.Columns(6).Visible = False
        DataGridViewhabañad3.Columns(7).HeaderText = "PX"
        DataGridViewhabañad3.Columns(7).Width = 25
        DataGridViewhabañad3.Columns(8).Visible = False
        DataGridViewhabañad3.Columns(9).HeaderText = "Sp"
        DataGridViewhabañad3.Columns(9).Width = 25
        DataGridViewhabañad3.Columns(10).HeaderText = "Cu"
        DataGridViewhabañad3.Columns(10).Width = 25
        DataGridViewhabañad3.Columns(11).Visible = False
        DataGridViewhabañad3.Columns(12).Visible = False
        DataGridViewhabañad3.Columns(13).HeaderText = "Scz"
        DataGridViewhabañad3.Columns(13).Width = 35
        DataGridViewhabañad3.Columns(14).HeaderText = "Tipo"
        DataGridViewhabañad3.Columns(14).Width = 220
        DataGridViewhabañad3.Columns(15).HeaderText = "Cama"
        DataGridViewhabañad3.Columns(15).Width = 150

        ' Applies the same display discount and two-decimal formatting as after load and add.
        If DTha.Rows.Count > 0 Then
            Dim filas As Integer = 0

            For Each Row As DataGridViewRow In DataGridViewhabañad3.Rows
                If Trim(Row.Cells("DRES2DESCUENTO").Value) > "0" Then
                    Dim al As Decimal = Row.Cells("DRES2DESCUENTO").Value / 100
                    Dim al2 As Decimal = al * Row.Cells("DRES2PRECIO").Value
                    Row.Cells("DRES2PRECIO").Value = Format(Row.Cells("DRES2PRECIO").Value - al2, "#.#0")

                End If

                Row.Cells("DRES2PRECIO").Value = Format(Row.Cells("DRES2PRECIO").Value, "#.#0")
                filas += Row.Cells("dres2paxreal").Value
            Next

        End If


        ' Runs before the upper grid is reloaded, so the loop below works from the group rows
        ' shown before the release.
        If DataGridViewtotales3.Rows.Count > 0 Then DataGridViewtotales3.Rows(0).Selected = True

        Dim cantidad = 0
        Dim tipohab = 0
        Dim tipocama = 0
        Dim inserhsupletoria = 0
        Dim insercu = 0
        Dim inserinvitado = 0
        Dim insercruz = "N"
        Dim inserscruz = 0.0
        Dim quienInvita = "N"
        Dim insertemp = "N"
        Dim inserftemp = "N"


        ' This loop fills the selec fields and the shared dates from the first group of the
        ' pre-release list.
        For Each Rowt As DataGridViewRow In DataGridViewtotales3.SelectedRows()
            cantidad = Rowt.Cells("Cantidad").Value
            tipohab = (Mid(Rowt.Cells("codigo").Value, 1, 2))
            tipocama = Mid(Rowt.Cells("codigo").Value, 3, 2)
            inserhsupletoria = Rowt.Cells("DRES2SUPLETORIA").Value
            insercu = Rowt.Cells("DRES2CUNA").Value
            inserinvitado = Rowt.Cells("DRUSOREDUCIDO").Value
            insercruz = Rowt.Cells("DRES2VERCRUZ").Value
            inserscruz = Rowt.Cells("DRES2SUPCRUZ").Value
            quienInvita = Rowt.Cells("DRES2INVITADO").Value
            insertemp = Mid(Rowt.Cells("DRES2FECHAINI").Value, 1, 10)
            inserftemp = Mid(Rowt.Cells("DRES2FECHAFIN").Value, 1, 10)

            a3fechaini = Mid(Rowt.Cells("DRES2FECHAINI").Value, 1, 10)
            a3fechafin = Mid(Rowt.Cells("DRES2FECHAFIN").Value, 1, 10)
            seleccodcama = Mid(Rowt.Cells("codigo").Value, 3, 2)
            seleccodhab = Mid(Rowt.Cells("codigo").Value, 1, 2)
            selecsupletoria = Rowt.Cells("DRES2SUPLETORIA").Value
            seleccuna = Rowt.Cells("DRES2CUNA").Value
            selecinvitado = Rowt.Cells("DRES2INVITADO").Value
            seleccruz = Rowt.Cells("DRES2VERCRUZ").Value
            selecsupcruz = Rowt.Cells("DRES2SUPCRUZ").Value
            selecprecio = Rowt.Cells("DRES2PRECIO").Value
            selecPAX = Rowt.Cells("DRES2PAXREAL").Value

            ' The filter checks run again here, and a missing choice stops the handler before the
            ' upper grid is reloaded.
            If CheckBoxresreforma.Checked = False And CheckBoxressinrefor.Checked = False And CheckBoxresignoraref.Checked = False Then
                MsgBox("Selecciona que tipo de reforma quieres ver")
                conn.Close()
                Exit Sub
            End If
            If CheckBoxresreforma.Checked = True And CheckBoxressinrefor.Checked = True Then
                CheckBoxresreforma.Checked = False
                CheckBoxressinrefor.Checked = False
                CheckBoxresignoraref.Checked = True
            End If
            Dim inserreforma As String = ""
            If CheckBoxresignoraref.Checked = False Then
                If CheckBoxresreforma.Checked = True Then
                    inserreforma = " and HAREFORMADO = 'S'"
                Else
                    inserreforma = " and HAREFORMADO = 'N'"
                End If
            End If
            If CheckBoxresbañera.Checked = False And CheckBoxresducha.Checked = False And CheckBoxreslavabo.Checked = False And CheckBoxresWC.Checked = False And CheckBoxresignorabaño.Checked = False And CheckBoxressolosinbaño.Checked = False Then
                MsgBox("Selecciona que tipo de baños quieres ver")
                conn.Close()
                Exit Sub
            End If
            ' Four ticked fixtures still collapse into "ignore bathroom".
            If CheckBoxresbañera.Checked = True And CheckBoxresducha.Checked = True And CheckBoxreslavabo.Checked = True And CheckBoxresWC.Checked = True Then
                CheckBoxresbañera.Checked = False
                CheckBoxresducha.Checked = False
                CheckBoxreslavabo.Checked = False
                CheckBoxresWC.Checked = False
                CheckBoxresignorabaño.Checked = True
                CheckBoxressolosinbaño.Checked = False
            End If
            Dim inserbañera As String = ""
            Dim inserlavabo As String = ""
            Dim inserducha As String = ""
            Dim inserwwc As String = ""
            Dim precioTotal As Integer = 0
            If CheckBoxresignorabaño.Checked = False And CheckBoxressolosinbaño.Checked = False Then
                If CheckBoxresbañera.Checked = True Then
                    inserbañera = " and HABANO = 'S'"
                Else
                    inserbañera = ""
                End If
                If CheckBoxresducha.Checked = True Then
                    inserducha = " and HADUCHA = 'S'"
                Else
                    inserducha = ""
                End If
                If CheckBoxreslavabo.Checked = True Then
                    inserlavabo = " and HALAVABO = 'S'"
                Else
                    inserlavabo = ""
                End If
                If CheckBoxresWC.Checked = True Then
                    inserwwc = " and HAWC = 'S'"
                Else
                    inserwwc = ""
                End If
            End If
            If CheckBoxresignorabaño.Checked = True Then
                inserbañera = ""
                inserlavabo = ""
                inserducha = ""
                inserwwc = ""
            End If
            ' The = 'N' conditions override any others when "only without bathroom" is ticked.
            If CheckBoxressolosinbaño.Checked = True Then
                inserbañera = " and HABANO = 'N'"
                inserducha = " and HADUCHA = 'N'"
                inserlavabo = " and HALAVABO = 'N'"
                inserwwc = " and HAWC = 'N'"
            End If
            cantidad = Rowt.Cells("Cantidad").Value
            tipohab = (Mid(Rowt.Cells("codigo").Value, 1, 2))
            tipocama = Mid(Rowt.Cells("codigo").Value, 3, 2)
            inserhsupletoria = Rowt.Cells("DRES2SUPLETORIA").Value
            insercu = Rowt.Cells("DRES2CUNA").Value
            inserinvitado = Rowt.Cells("DRUSOREDUCIDO").Value
            insercruz = Rowt.Cells("DRES2VERCRUZ").Value
            inserscruz = Rowt.Cells("DRES2SUPCRUZ").Value
            quienInvita = Rowt.Cells("DRES2INVITADO").Value
            insertemp = Mid(Rowt.Cells("DRES2FECHAINI").Value, 1, 10)
            inserftemp = Mid(Rowt.Cells("DRES2FECHAFIN").Value, 1, 10)

            ' A room released above appears here again for matching dates, unless another booking
            ' of the same type and bed overlaps them.
            Dim SQLhabsdisp As String = "SELECT HANUMEROHAB, CHNOMBRE,TCNOMBRECAMA      
            FROM HABITACIONES ha 
            inner join TIPOCAMA on HAIDCAMA = TCID
            inner join TIPOHABITACION on HATIPOHABITACION = CHID
            where HAESTADO <= 2 and HATIPOESTACIA = 1 " & inserreforma & " " & inserbañera & " " & inserlavabo & " " & inserwwc & " " & inserducha & "
            and HATIPOHABITACION = " & tipohab & " and HAIDCAMA = " & tipocama & "
            and HANUMEROHAB not in (select DRES2HABITACION from DETALLERESERVAS2 where (DRES2FECHAINI < @fechafin and DRES2FECHAFIN > @fechaini)
            and DRES2TIPOHAB = " & tipohab & " and DRES2TIPOCAMA = " & tipocama & " and DRES2HABITACION is not null)
            order by CAST(HANUMEROHAB AS INT) "

            Dim comandoSQLhabsdisp As New SqlCommand(SQLhabsdisp, conn)
            comandoSQLhabsdisp.Parameters.AddWithValue("@fechaini", insertemp)
            comandoSQLhabsdisp.Parameters.AddWithValue("@fechafin", inserftemp)
            Dim adapatorSQLhabsdisp As New SqlDataAdapter(comandoSQLhabsdisp)
            Dim DThabsdisp = New DataTable
            comandoSQLhabsdisp.CommandTimeout = 100
            Try
                ' A failure here leaves the upper grid unreloaded, because that reload comes after
                ' this loop.
                adapatorSQLhabsdisp.Fill(DThabsdisp)
            Catch ex As Exception
                MsgBox("No se ha podido obtener el filtro de las habitaciones" & vbLf & ex.Message, MsgBoxStyle.Critical)
                Me.Cursor = Cursors.Default
                conn.Close()
                Exit Sub
            End Try

            Dim nfila = DThabsdisp.Rows.Count
            DataGridViewhabdisp3.DataSource = DThabsdisp
            DataGridViewhabdisp3.Columns(0).HeaderText = "Habit"
            DataGridViewhabdisp3.Columns(0).Width = 50
            DataGridViewhabdisp3.Columns(1).HeaderText = "Tipo"
            DataGridViewhabdisp3.Columns(1).Width = 220
            DataGridViewhabdisp3.Columns(2).HeaderText = "Cama"
            DataGridViewhabdisp3.Columns(2).Width = 100
        Next

            ' Reloaded last. The sub-reservation that lost its room is counted again under its
            ' group, which can make a group reappear with cantidad 1.
            Dim SQLhab As String = "SELECT COUNT(DISTINCT DRES2SUBRES) as cantidad,  CHNOMBRE ,TCNOMBRECAMA,MAX(DRES2FECHAINI) as DRES2FECHAINI,MAX(DRES2FECHAFIN) as DRES2FECHAFIN, DRES2SUPLETORIA, DRES2CUNA,DRES2INVITADO, DRUSOREDUCIDO, DRES2VERCRUZ, DRES2SUPCRUZ,
        case CAST(DRES2TIPOHAB AS varchar)
        when '1' then '0' + '1'
        when '2' then '0' + '2'
        when '3' then '0' + '3'
        when '4' then '0' + '4'
        when '5' then '0' + '5'
        when '6' then '0' + '6'
        when '7' then '0' + '7'
        when '8' then '0' + '8'
        when '9' then '0' + '9'
        else CAST(DRES2TIPOHAB AS varchar)
        end + case CAST(DRES2TIPOCAMA AS varchar)
        when '1' then '0' + '1'
        when '2' then '0' + '2'
        when '3' then '0' + '3'
        when '4' then '0' + '4'
        when '5' then '0' + '5'
        when '6' then '0' + '6'
        when '7' then '0' + '7'
        when '8' then '0' + '8'
        when '9' then '0' + '9'
        else CAST(DRES2TIPOCAMA AS varchar)
        end  + CAST(DRES2PAX AS varchar)  as codigo,DRES2PRECIO,DRES2PAXREAL
        FROM SHERCOGESTIONHOTEL.dbo.DETALLERESERVAS2 
        right join TIPOHABITACION on CHID = DRES2TIPOHAB  
        right join TIPOCAMA on TCID = DRES2TIPOCAMA 
        where DRES2RESERVA = @reserva AND DRES2HABITACION IS NULL
        group by CHNOMBRE ,TCNOMBRECAMA, DRES2SUPLETORIA, DRES2CUNA,DRES2INVITADO, DRES2VERCRUZ, DRES2SUPCRUZ, DRUSOREDUCIDO,DRES2TIPOHAB,DRES2TIPOCAMA,DRES2PAX,DRES2PRECIO,DRES2PAXREAL
        ORDER BY CHNOMBRE ,TCNOMBRECAMA"

            Dim comandoSQLhab As New SqlCommand(SQLhab, conn)
            comandoSQLhab.Parameters.AddWithValue("@reserva", CStr(a3idreserva))
            Dim adapatorSQLhab As New SqlDataAdapter(comandoSQLhab)
            Dim DThab = New DataTable

            Try
                adapatorSQLhab.Fill(DThab)
            Catch ex As Exception
                MsgBox("No se ha podido recuperar los tipo de habitación", MsgBoxStyle.Critical)
                Me.Cursor = Cursors.Default
                conn.Close()
                Exit Sub
            End Try

            ' Rebinding resets the columns, so the headers, widths and hidden positions 11–13 are
            ' applied again.
            DataGridViewtotales3.DataSource = DThab

            DataGridViewtotales3.Columns(0).HeaderText = "Cant"
            DataGridViewtotales3.Columns(0).Width = 35
            DataGridViewtotales3.Columns(1).HeaderText = "Tipo"
            DataGridViewtotales3.Columns(1).Width = 220
            DataGridViewtotales3.Columns(2).HeaderText = "Cama"
            DataGridViewtotales3.Columns(2).Width = 100
            DataGridViewtotales3.Columns(3).HeaderText = "Inicio"
            DataGridViewtotales3.Columns(3).Width = 80
            DataGridViewtotales3.Columns(4).HeaderText = "Fin"
            DataGridViewtotales3.Columns(4).Width = 80
            DataGridViewtotales3.Columns(5).HeaderText = "SP"
            DataGridViewtotales3.Columns(5).Width = 30
            DataGridViewtotales3.Columns(6).HeaderText = "CU"
            DataGridViewtotales3.Columns(6).Width = 30
            DataGridViewtotales3.Columns(7).HeaderText = "IV"
            DataGridViewtotales3.Columns(7).Width = 30
            DataGridViewtotales3.Columns(8).HeaderText = "UR"
            DataGridViewtotales3.Columns(8).Width = 30
            DataGridViewtotales3.Columns(9).HeaderText = "CZ"
            DataGridViewtotales3.Columns(9).Width = 30
            DataGridViewtotales3.Columns(10).HeaderText = "SPCZ"
            DataGridViewtotales3.Columns(10).Width = 40
            DataGridViewtotales3.Columns(11).Visible = False
            DataGridViewtotales3.Columns(12).Visible = False
            DataGridViewtotales3.Columns(13).Visible = False
            ' Closes the connection after the last query of the remove path.
            conn.Close()
    End Sub
End Class
