Imports System.Data.SqlClient
Imports System.Math
Imports System.Net.Mail
Imports System.Data


Partial Public Class ReservarHabitaciones2
    Inherits System.Windows.Forms.Form

    Private Sub ReservarHabitaciones2_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        'Rellenar el ID de la reserva
        Labelresid.Text = ca3idreserva
        ' PAX Total: the reservation's guests, which the assigned guests (LabelresPAXrest) are compared with.
        LabelresPAX.Text = ca3PAX

        'Conexion a Base Datos
        Dim cn As New SqlConnection(CadenaConexionPrivaviaH)
        ' Any exception from Open is swallowed here. Whether the form goes on depends only on the
        ' State test that follows, so the cause of the failure is never shown to the user.
        Try
            cn.Open()
        Catch ex As Exception
        End Try
        ' The Then branch is empty on purpose. Only a connection that did not reach the Open state
        ' takes the Else branch and stops the load.
        If cn.State = ConnectionState.Open Then
        Else
            ' This is the only failure exit that does not call cn.Close. It is reached only when
            ' Open did not succeed, so nothing was opened.
            MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical)
            ' Leaving here skips the grids, the handler wiring and the colouring. The room buttons
            ' keep whatever colours and enabled states the designer gave them.
            Exit Sub
        End If

        ' The query is two SELECTs joined by UNION ALL, and both cover lines of this reservation
        ' that still have no room. The first half takes sub-reservations whose pending lines carry
        ' more than one distinct price. It keeps DRES2SUBRES in the grouping and prefixes the name
        ' with it, so each price of each such sub-reservation gets its own row. The second half
        ' takes single-price sub-reservations and leaves DRES2SUBRES out of the grouping, so
        ' identical ones merge and cantidad counts them. The WHERE on DRESIDRESERVA drops the
        ' unmatched rows the right joins could add.
        Dim queryconsul As String = "SELECT COUNT(DISTINCT DRES2SUBRES) as cantidad,  CONCAT(DRES2SUBRES, '-', CHNOMBRE) AS CHNOMBRE ,TCNOMBRECAMA,MAX(RESFECHAINI) as RESFECHAINI,MAX(RESFECHAFIN2) as RESFECHAFIN2, DRESSUPLETORIA, DRESCUNA,DRESINVITADO,
        DRUSOREDUCIDO, DRES2VERCRUZ,dressilla, DRESPRECIO,
        case CAST(DRESTIPOHAB AS varchar)
        when '1' then '0' + '1'
        when '2' then '0' + '2'
        when '3' then '0' + '3'
        when '4' then '0' + '4'
        when '5' then '0' + '5'
        when '6' then '0' + '6'
        when '7' then '0' + '7'
        when '8' then '0' + '8'
        when '9' then '0' + '9'
        else CAST(DRESTIPOHAB AS varchar)
        end + case CAST(DRESTIPOCAMA AS varchar)
        when '1' then '0' + '1'
        when '2' then '0' + '2'
        when '3' then '0' + '3'
        when '4' then '0' + '4'
        when '5' then '0' + '5'
        when '6' then '0' + '6'
        when '7' then '0' + '7'
        when '8' then '0' + '8'
        when '9' then '0' + '9'
        else CAST(DRESTIPOCAMA AS varchar)
        end  as codigo,DRESPAXREAL,RESIDTIPOCOMIDA,DRESOBSERVAPISOS
        FROM SHERCOGESTIONHOTEL.dbo.DETALLERESERVAS 
        right join TIPOHABITACION on CHID = DRESTIPOHAB  
        right join TIPOCAMA on TCID = DRESTIPOCAMA 
        right join RESERVAS on RESID = DRESIDRESERVA
        where DRESIDRESERVA = @idreserva AND DRESHABITACION IS NULL 
		AND DRES2SUBRES IN (
		SELECT DRES2SUBRES
		FROM SHERCOGESTIONHOTEL.dbo.DETALLERESERVAS
		WHERE DRESIDRESERVA = @idreserva
		AND DRESHABITACION IS NULL
		GROUP BY DRES2SUBRES
		HAVING COUNT(DISTINCT DRESPRECIO) > 1)
        group by CHNOMBRE ,TCNOMBRECAMA, DRESSUPLETORIA, DRESCUNA,DRESINVITADO, DRES2VERCRUZ,  DRUSOREDUCIDO,DRESTIPOHAB,DRESTIPOCAMA,DRESPRECIO,DRESPAXREAL,dressilla,RESIDTIPOCOMIDA,DRES2SUBRES,DRESOBSERVAPISOS
        
		union all 
		
		SELECT COUNT(DISTINCT DRES2SUBRES) as cantidad, CHNOMBRE ,TCNOMBRECAMA,MAX(RESFECHAINI) as RESFECHAINI,MAX(RESFECHAFIN2) as RESFECHAFIN2, DRESSUPLETORIA, DRESCUNA,DRESINVITADO,
        DRUSOREDUCIDO, DRES2VERCRUZ,dressilla, DRESPRECIO,
        case CAST(DRESTIPOHAB AS varchar)
        when '1' then '0' + '1'
        when '2' then '0' + '2'
        when '3' then '0' + '3'
        when '4' then '0' + '4'
        when '5' then '0' + '5'
        when '6' then '0' + '6'
        when '7' then '0' + '7'
        when '8' then '0' + '8'
        when '9' then '0' + '9'
        else CAST(DRESTIPOHAB AS varchar)
        end + case CAST(DRESTIPOCAMA AS varchar)
        when '1' then '0' + '1'
        when '2' then '0' + '2'
        when '3' then '0' + '3'
        when '4' then '0' + '4'
        when '5' then '0' + '5'
        when '6' then '0' + '6'
        when '7' then '0' + '7'
        when '8' then '0' + '8'
        when '9' then '0' + '9'
        else CAST(DRESTIPOCAMA AS varchar)
        end  as codigo,DRESPAXREAL,RESIDTIPOCOMIDA,DRESOBSERVAPISOS
        FROM SHERCOGESTIONHOTEL.dbo.DETALLERESERVAS 
        right join TIPOHABITACION on CHID = DRESTIPOHAB  
        right join TIPOCAMA on TCID = DRESTIPOCAMA 
        right join RESERVAS on RESID = DRESIDRESERVA
        where DRESIDRESERVA = @idreserva AND DRESHABITACION IS NULL 
		AND DRES2SUBRES IN (
		SELECT DRES2SUBRES
		FROM SHERCOGESTIONHOTEL.dbo.DETALLERESERVAS
		WHERE DRESIDRESERVA = @idreserva
		AND DRESHABITACION IS NULL
		GROUP BY DRES2SUBRES
		HAVING COUNT(DISTINCT DRESPRECIO) = 1)
        group by CHNOMBRE ,TCNOMBRECAMA, DRESSUPLETORIA, DRESCUNA,DRESINVITADO, DRES2VERCRUZ,  DRUSOREDUCIDO,DRESTIPOHAB,DRESTIPOCAMA,DRESPRECIO,DRESPAXREAL,dressilla,RESIDTIPOCOMIDA,DRESOBSERVAPISOS
		
		ORDER BY CHNOMBRE ,TCNOMBRECAMA"
        ' A SqlDataAdapter given an already open connection leaves it open after Fill. That is why
        ' the connection opened above serves every query in the method without reopening.
        Dim cmdconsul As New SqlCommand(queryconsul, cn)
        ' Sent as text, and the server converts it to the column's type. This relies on Labelresid
        ' having been filled at the top of the method.
        cmdconsul.Parameters.AddWithValue("@idreserva", Labelresid.Text)
        ' The adapter runs the SELECT once on Fill. It builds dtconsul's columns from the result
        ' set, so the 16 column indexes used below exist only if the query shape is unchanged.
        Dim dataconsul As New SqlDataAdapter(cmdconsul)
        Dim dtconsul As New DataTable
        ' NULL prices are not counted by COUNT(DISTINCT DRESPRECIO). A sub-reservation whose
        ' pending lines all have a NULL price has a count of 0 and appears in neither half of the
        ' union.
        Try
            ' In the first half, cantidad is always 1 per row because DRES2SUBRES is grouped.
            ' Example: sub-reservations 4 and 7, each with two prices, give four rows, each with
            ' cantidad 1 and named like "4-" or "7-" plus the type name.
            dataconsul.Fill(dtconsul)
        Catch ex As Exception
            ' Same failure pattern as every later query: show the message, reset the cursor, close
            ' the shared connection and leave before any later grid or colouring step.
            MsgBox("No se ha podido recuperar los tipo de habitación", MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            cn.Close()
            Exit Sub
        End Try
        ' Column indexes follow the SELECT order. Columns 12 to 14 are codigo, DRESPAXREAL and
        ' RESIDTIPOCOMIDA; they are hidden but remain in the bound DataTable.
        Me.DataGridViewtotales1.DataSource = dtconsul
        ' Column 0 is cantidad. In the second half of the union it counts the merged
        ' sub-reservations. Example: three single-price sub-reservations with the same type, bed,
        ' extras and price show as one row with 3.
        Me.DataGridViewtotales1.Columns(0).HeaderText = "Cant"
        Me.DataGridViewtotales1.Columns(0).Width = 35
        Me.DataGridViewtotales1.Columns(1).HeaderText = "Tipo"
        Me.DataGridViewtotales1.Columns(1).Width = 180
        Me.DataGridViewtotales1.Columns(2).HeaderText = "Cama"
        Me.DataGridViewtotales1.Columns(2).Width = 100
        ' Columns 3 and 4 are MAX of the reservation's start and end dates. All rows belong to one
        ' RESERVAS row, so MAX only satisfies GROUP BY and returns that reservation's dates.
        Me.DataGridViewtotales1.Columns(3).HeaderText = "Inicio"
        Me.DataGridViewtotales1.Columns(3).Width = 80
        Me.DataGridViewtotales1.Columns(4).HeaderText = "Fin"
        Me.DataGridViewtotales1.Columns(4).Width = 80
        Me.DataGridViewtotales1.Columns(5).HeaderText = "SP"
        Me.DataGridViewtotales1.Columns(5).Width = 30
        Me.DataGridViewtotales1.Columns(6).HeaderText = "CU"
        Me.DataGridViewtotales1.Columns(6).Width = 30
        Me.DataGridViewtotales1.Columns(7).HeaderText = "IV"
        Me.DataGridViewtotales1.Columns(7).Width = 30
        Me.DataGridViewtotales1.Columns(8).HeaderText = "PAX"
        Me.DataGridViewtotales1.Columns(8).Width = 30
        Me.DataGridViewtotales1.Columns(9).HeaderText = "CZ"
        Me.DataGridViewtotales1.Columns(9).Width = 30
        Me.DataGridViewtotales1.Columns(10).HeaderText = "SLL"
        Me.DataGridViewtotales1.Columns(10).Width = 30
        ' Column 11 is DRESPRECIO. It is part of the grouping, so two otherwise equal lines with
        ' different prices stay on separate rows.
        Me.DataGridViewtotales1.Columns(11).HeaderText = "Precio"
        Me.DataGridViewtotales1.Columns(11).Width = 80
        ' Column 12 is codigo. It pads each of the room type id and bed type id to two digits and
        ' joins them. Example: type 3 with bed 12 gives "03" + "12" = "0312". Type 10 with bed 1
        ' gives "1001". Ids of 100 or more keep all their digits.
        Me.DataGridViewtotales1.Columns(12).Visible = False
        Me.DataGridViewtotales1.Columns(13).Visible = False
        Me.DataGridViewtotales1.Columns(14).Visible = False
        ' Column 15 is DRESOBSERVAPISOS. It is also in the GROUP BY, so lines that differ only in
        ' this note are not merged.
        Me.DataGridViewtotales1.Columns(15).HeaderText = "Observación pisos"
        Me.DataGridViewtotales1.Columns(15).Width = 150

        ' Rows already assigned a room, grouped without DRES2SUBRES so identical lines merge and
        ' cantidad counts the sub-reservations among them. The column layout matches the first
        ' query, so the same index-based setup applies to both grids.
        Dim queryconsul2 As String = "SELECT COUNT(DISTINCT DRES2SUBRES) as cantidad,  CHNOMBRE ,TCNOMBRECAMA,MAX(RESFECHAINI) as RESFECHAINI,MAX(RESFECHAFIN2) as RESFECHAFIN2, DRESSUPLETORIA, DRESCUNA,DRESINVITADO,
        DRUSOREDUCIDO, DRES2VERCRUZ,dressilla, DRESPRECIO,
        case CAST(DRESTIPOHAB AS varchar)
        when '1' then '0' + '1'
        when '2' then '0' + '2'
        when '3' then '0' + '3'
        when '4' then '0' + '4'
        when '5' then '0' + '5'
        when '6' then '0' + '6'
        when '7' then '0' + '7'
        when '8' then '0' + '8'
        when '9' then '0' + '9'
        else CAST(DRESTIPOHAB AS varchar)
        end + case CAST(DRESTIPOCAMA AS varchar)
        when '1' then '0' + '1'
        when '2' then '0' + '2'
        when '3' then '0' + '3'
        when '4' then '0' + '4'
        when '5' then '0' + '5'
        when '6' then '0' + '6'
        when '7' then '0' + '7'
        when '8' then '0' + '8'
        when '9' then '0' + '9'
        else CAST(DRESTIPOCAMA AS varchar)
        end  as codigo,DRESPAXREAL,RESIDTIPOCOMIDA,DRESOBSERVAPISOS
        FROM SHERCOGESTIONHOTEL.dbo.DETALLERESERVAS 
        right join TIPOHABITACION on CHID = DRESTIPOHAB  
        right join TIPOCAMA on TCID = DRESTIPOCAMA 
        right join RESERVAS on RESID = DRESIDRESERVA
        where DRESIDRESERVA = @idreserva AND DRESHABITACION IS not NULL
        group by CHNOMBRE ,TCNOMBRECAMA, DRESSUPLETORIA, DRESCUNA,DRESINVITADO, DRES2VERCRUZ,  DRUSOREDUCIDO,DRESTIPOHAB,DRESTIPOCAMA,DRESPRECIO,DRESPAXREAL,dressilla,RESIDTIPOCOMIDA,DRESOBSERVAPISOS
        ORDER BY CHNOMBRE ,TCNOMBRECAMA"
        ' The second command shares the open connection and the same text value of Labelresid. Its
        ' DRESHABITACION IS NOT NULL filter is the exact complement of the first query's, so each
        ' line of the reservation falls in one grid or the other.
        Dim cmdconsul2 As New SqlCommand(queryconsul2, cn)
        cmdconsul2.Parameters.AddWithValue("@idreserva", Labelresid.Text)
        Dim dataconsul2 As New SqlDataAdapter(cmdconsul2)
        Dim dtconsul2 As New DataTable
        Try
            ' A reservation with no room assigned yet gives an empty table. The grid is still
            ' bound and its 16 columns still exist, so the index-based setup below does not fail.
            dataconsul2.Fill(dtconsul2)
        Catch ex As Exception
            MsgBox("No se ha podido recuperar los asignados ya a la reserva", MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            cn.Close()
            Exit Sub
        End Try
        ' Binding replaces any earlier DataSource. The grid then regenerates its columns from
        ' dtconsul2, which is why the headers and widths are set again after every bind.
        Me.DataGridViewtotales2.DataSource = dtconsul2
        Me.DataGridViewtotales2.Columns(0).HeaderText = "Cant"
        Me.DataGridViewtotales2.Columns(0).Width = 35
        Me.DataGridViewtotales2.Columns(1).HeaderText = "Tipo"
        Me.DataGridViewtotales2.Columns(1).Width = 180
        Me.DataGridViewtotales2.Columns(2).HeaderText = "Cama"
        Me.DataGridViewtotales2.Columns(2).Width = 100
        Me.DataGridViewtotales2.Columns(3).HeaderText = "Inicio"
        Me.DataGridViewtotales2.Columns(3).Width = 80
        Me.DataGridViewtotales2.Columns(4).HeaderText = "Fin"
        Me.DataGridViewtotales2.Columns(4).Width = 80
        Me.DataGridViewtotales2.Columns(5).HeaderText = "SP"
        Me.DataGridViewtotales2.Columns(5).Width = 30
        Me.DataGridViewtotales2.Columns(6).HeaderText = "CU"
        Me.DataGridViewtotales2.Columns(6).Width = 30
        Me.DataGridViewtotales2.Columns(7).HeaderText = "IV"
        Me.DataGridViewtotales2.Columns(7).Width = 30
        Me.DataGridViewtotales2.Columns(8).HeaderText = "PAX"
        Me.DataGridViewtotales2.Columns(8).Width = 30
        Me.DataGridViewtotales2.Columns(9).HeaderText = "CZ"
        Me.DataGridViewtotales2.Columns(9).Width = 30
        Me.DataGridViewtotales2.Columns(10).HeaderText = "SLL"
        Me.DataGridViewtotales2.Columns(10).Width = 30
        Me.DataGridViewtotales2.Columns(11).HeaderText = "Precio"
        Me.DataGridViewtotales2.Columns(11).Width = 80
        Me.DataGridViewtotales2.Columns(12).Visible = False
        Me.DataGridViewtotales2.Columns(13).Visible = False
        Me.DataGridViewtotales2.Columns(14).Visible = False
        Me.DataGridViewtotales2.Columns(15).HeaderText = "Obsevación"
        Me.DataGridViewtotales2.Columns(15).Width = 150

        ' Both grids must have at least 16 columns; both queries return exactly 16.
        For i = 0 To 15
            ' Header BackColor takes effect only when the grid's EnableHeadersVisualStyles is
            ' False. Otherwise the system header style is drawn and this colour is ignored.
            DataGridViewtotales1.Columns(i).HeaderCell.Style.BackColor = Color.LightBlue
            DataGridViewtotales2.Columns(i).HeaderCell.Style.BackColor = Color.LightBlue
        Next

        ' Several buttons share each handler, so the handler receives the clicked button as
        ' sender. Each AddHandler call adds one more subscription; running this block twice on the
        ' same form would make each click fire twice.
        AddHandler Me.Buttonh117.Click, AddressOf botonHabitacionPanel1arriba1_Click
        ' Floor-1 upper-row buttons share one handler. The handler receives the clicked button as
        ' sender, so it can tell rooms apart only through that argument.
        AddHandler Me.Buttonh119.Click, AddressOf botonHabitacionPanel1arriba1_Click
        AddHandler Me.Buttonh121.Click, AddressOf botonHabitacionPanel1arriba1_Click
        AddHandler Me.Buttonh123.Click, AddressOf botonHabitacionPanel1arriba1_Click
        AddHandler Me.Buttonh125.Click, AddressOf botonHabitacionPanel1arriba1_Click
        AddHandler Me.Buttonh127.Click, AddressOf botonHabitacionPanel1arriba1_Click
        AddHandler Me.Buttonh129.Click, AddressOf botonHabitacionPanel1arriba1_Click
        AddHandler Me.Buttonh131.Click, AddressOf botonHabitacionPanel1arriba1_Click
        AddHandler Me.Buttonh135.Click, AddressOf botonHabitacionPanel1arriba1_Click
        AddHandler Me.Buttonh137.Click, AddressOf botonHabitacionPanel1arriba1_Click
        AddHandler Me.Buttonh139.Click, AddressOf botonHabitacionPanel1arriba1_Click
        AddHandler Me.Buttonh141.Click, AddressOf botonHabitacionPanel1arriba1_Click
        AddHandler Me.Buttonh143.Click, AddressOf botonHabitacionPanel1arriba1_Click
        AddHandler Me.Buttonh145.Click, AddressOf botonHabitacionPanel1arriba1_Click
        AddHandler Me.Buttonh147.Click, AddressOf botonHabitacionPanel1arriba1_Click
        AddHandler Me.Buttonh149.Click, AddressOf botonHabitacionPanel1arriba1_Click

        ' Second upper row of floor 1. Buttonh133 is in this group although its neighbours 131 and
        ' 135 are wired to the first upper-row handler.
        AddHandler Me.Buttonh116.Click, AddressOf botonHabitacionPanel1arriba2_Click
        AddHandler Me.Buttonh118.Click, AddressOf botonHabitacionPanel1arriba2_Click
        AddHandler Me.Buttonh120.Click, AddressOf botonHabitacionPanel1arriba2_Click
        AddHandler Me.Buttonh122.Click, AddressOf botonHabitacionPanel1arriba2_Click
        AddHandler Me.Buttonh124.Click, AddressOf botonHabitacionPanel1arriba2_Click
        AddHandler Me.Buttonh126.Click, AddressOf botonHabitacionPanel1arriba2_Click
        AddHandler Me.Buttonh128.Click, AddressOf botonHabitacionPanel1arriba2_Click
        AddHandler Me.Buttonh130.Click, AddressOf botonHabitacionPanel1arriba2_Click
        AddHandler Me.Buttonh132.Click, AddressOf botonHabitacionPanel1arriba2_Click
        AddHandler Me.Buttonh133.Click, AddressOf botonHabitacionPanel1arriba2_Click
        AddHandler Me.Buttonh134.Click, AddressOf botonHabitacionPanel1arriba2_Click
        AddHandler Me.Buttonh136.Click, AddressOf botonHabitacionPanel1arriba2_Click
        AddHandler Me.Buttonh138.Click, AddressOf botonHabitacionPanel1arriba2_Click
        AddHandler Me.Buttonh140.Click, AddressOf botonHabitacionPanel1arriba2_Click
        AddHandler Me.Buttonh142.Click, AddressOf botonHabitacionPanel1arriba2_Click
        AddHandler Me.Buttonh144.Click, AddressOf botonHabitacionPanel1arriba2_Click
        AddHandler Me.Buttonh146.Click, AddressOf botonHabitacionPanel1arriba2_Click
        AddHandler Me.Buttonh148.Click, AddressOf botonHabitacionPanel1arriba2_Click

        ' Right-side column of floor 1, rooms 150 to 155.
        AddHandler Me.Buttonh150.Click, AddressOf botonHabitacionPanel1dchlat_Click
        AddHandler Me.Buttonh151.Click, AddressOf botonHabitacionPanel1dchlat_Click
        AddHandler Me.Buttonh152.Click, AddressOf botonHabitacionPanel1dchlat_Click
        AddHandler Me.Buttonh153.Click, AddressOf botonHabitacionPanel1dchlat_Click
        AddHandler Me.Buttonh154.Click, AddressOf botonHabitacionPanel1dchlat_Click
        AddHandler Me.Buttonh155.Click, AddressOf botonHabitacionPanel1dchlat_Click

        ' Left-side column of floor 1. These are wired in descending order, which does not affect
        ' how the events fire.
        AddHandler Me.Buttonh115.Click, AddressOf botonHabitacionPanel1izqlat_Click
        AddHandler Me.Buttonh114.Click, AddressOf botonHabitacionPanel1izqlat_Click
        AddHandler Me.Buttonh113.Click, AddressOf botonHabitacionPanel1izqlat_Click
        AddHandler Me.Buttonh112.Click, AddressOf botonHabitacionPanel1izqlat_Click
        AddHandler Me.Buttonh111.Click, AddressOf botonHabitacionPanel1izqlat_Click
        AddHandler Me.Buttonh110.Click, AddressOf botonHabitacionPanel1izqlat_Click
        AddHandler Me.Buttonh109.Click, AddressOf botonHabitacionPanel1izqlat_Click

        ' Lower-left block of floor 1 splits by even and odd numbers: 102 to 108 go to one handler
        ' and 101 to 107 to the next.
        AddHandler Me.Buttonh102.Click, AddressOf botonHabitacionPanel1iqzabaj_Click
        AddHandler Me.Buttonh104.Click, AddressOf botonHabitacionPanel1iqzabaj_Click
        AddHandler Me.Buttonh106.Click, AddressOf botonHabitacionPanel1iqzabaj_Click
        AddHandler Me.Buttonh108.Click, AddressOf botonHabitacionPanel1iqzabaj_Click

        AddHandler Me.Buttonh101.Click, AddressOf botonHabitacionPanel1iqzabaj2_Click
        AddHandler Me.Buttonh103.Click, AddressOf botonHabitacionPanel1iqzabaj2_Click
        AddHandler Me.Buttonh105.Click, AddressOf botonHabitacionPanel1iqzabaj2_Click
        AddHandler Me.Buttonh107.Click, AddressOf botonHabitacionPanel1iqzabaj2_Click

        ' Lower-right block of floor 1 splits the same way: odd 157 to 167 here, even 156 to 166
        ' in the following group.
        AddHandler Me.Buttonh157.Click, AddressOf botonHabitacionPanel1dchabaj2_Click
        AddHandler Me.Buttonh159.Click, AddressOf botonHabitacionPanel1dchabaj2_Click
        AddHandler Me.Buttonh161.Click, AddressOf botonHabitacionPanel1dchabaj2_Click
        AddHandler Me.Buttonh163.Click, AddressOf botonHabitacionPanel1dchabaj2_Click
        AddHandler Me.Buttonh165.Click, AddressOf botonHabitacionPanel1dchabaj2_Click
        AddHandler Me.Buttonh167.Click, AddressOf botonHabitacionPanel1dchabaj2_Click

        AddHandler Me.Buttonh156.Click, AddressOf botonHabitacionPanel1dchabaj_Click
        AddHandler Me.Buttonh158.Click, AddressOf botonHabitacionPanel1dchabaj_Click
        AddHandler Me.Buttonh160.Click, AddressOf botonHabitacionPanel1dchabaj_Click
        AddHandler Me.Buttonh162.Click, AddressOf botonHabitacionPanel1dchabaj_Click
        AddHandler Me.Buttonh164.Click, AddressOf botonHabitacionPanel1dchabaj_Click
        AddHandler Me.Buttonh166.Click, AddressOf botonHabitacionPanel1dchabaj_Click

        'panel 2
        AddHandler Me.Buttonh213.Click, AddressOf botonHabitacionPanel2arriba1_Click
        ' Upper row of panel 2 uses odd numbers from 213 to 251. Buttonh225 is not in this list;
        ' it is wired with the left-side group below.
        AddHandler Me.Buttonh215.Click, AddressOf botonHabitacionPanel2arriba1_Click
        AddHandler Me.Buttonh217.Click, AddressOf botonHabitacionPanel2arriba1_Click
        AddHandler Me.Buttonh219.Click, AddressOf botonHabitacionPanel2arriba1_Click
        AddHandler Me.Buttonh221.Click, AddressOf botonHabitacionPanel2arriba1_Click
        AddHandler Me.Buttonh223.Click, AddressOf botonHabitacionPanel2arriba1_Click
        AddHandler Me.Buttonh227.Click, AddressOf botonHabitacionPanel2arriba1_Click
        AddHandler Me.Buttonh229.Click, AddressOf botonHabitacionPanel2arriba1_Click
        AddHandler Me.Buttonh231.Click, AddressOf botonHabitacionPanel2arriba1_Click
        AddHandler Me.Buttonh233.Click, AddressOf botonHabitacionPanel2arriba1_Click
        AddHandler Me.Buttonh235.Click, AddressOf botonHabitacionPanel2arriba1_Click
        AddHandler Me.Buttonh237.Click, AddressOf botonHabitacionPanel2arriba1_Click
        AddHandler Me.Buttonh239.Click, AddressOf botonHabitacionPanel2arriba1_Click
        AddHandler Me.Buttonh241.Click, AddressOf botonHabitacionPanel2arriba1_Click
        AddHandler Me.Buttonh243.Click, AddressOf botonHabitacionPanel2arriba1_Click
        AddHandler Me.Buttonh245.Click, AddressOf botonHabitacionPanel2arriba1_Click
        AddHandler Me.Buttonh247.Click, AddressOf botonHabitacionPanel2arriba1_Click
        AddHandler Me.Buttonh249.Click, AddressOf botonHabitacionPanel2arriba1_Click
        AddHandler Me.Buttonh251.Click, AddressOf botonHabitacionPanel2arriba1_Click

        ' Even-numbered upper row of panel 2, rooms 210 to 250.
        AddHandler Me.Buttonh210.Click, AddressOf botonHabitacionPanel2arriba2_Click
        AddHandler Me.Buttonh212.Click, AddressOf botonHabitacionPanel2arriba2_Click
        AddHandler Me.Buttonh214.Click, AddressOf botonHabitacionPanel2arriba2_Click
        AddHandler Me.Buttonh216.Click, AddressOf botonHabitacionPanel2arriba2_Click
        AddHandler Me.Buttonh218.Click, AddressOf botonHabitacionPanel2arriba2_Click
        AddHandler Me.Buttonh220.Click, AddressOf botonHabitacionPanel2arriba2_Click
        AddHandler Me.Buttonh222.Click, AddressOf botonHabitacionPanel2arriba2_Click
        AddHandler Me.Buttonh224.Click, AddressOf botonHabitacionPanel2arriba2_Click
        AddHandler Me.Buttonh226.Click, AddressOf botonHabitacionPanel2arriba2_Click
        AddHandler Me.Buttonh228.Click, AddressOf botonHabitacionPanel2arriba2_Click
        AddHandler Me.Buttonh230.Click, AddressOf botonHabitacionPanel2arriba2_Click
        AddHandler Me.Buttonh232.Click, AddressOf botonHabitacionPanel2arriba2_Click
        AddHandler Me.Buttonh234.Click, AddressOf botonHabitacionPanel2arriba2_Click
        AddHandler Me.Buttonh236.Click, AddressOf botonHabitacionPanel2arriba2_Click
        AddHandler Me.Buttonh238.Click, AddressOf botonHabitacionPanel2arriba2_Click
        AddHandler Me.Buttonh240.Click, AddressOf botonHabitacionPanel2arriba2_Click
        AddHandler Me.Buttonh242.Click, AddressOf botonHabitacionPanel2arriba2_Click
        AddHandler Me.Buttonh244.Click, AddressOf botonHabitacionPanel2arriba2_Click
        AddHandler Me.Buttonh246.Click, AddressOf botonHabitacionPanel2arriba2_Click
        AddHandler Me.Buttonh248.Click, AddressOf botonHabitacionPanel2arriba2_Click
        AddHandler Me.Buttonh250.Click, AddressOf botonHabitacionPanel2arriba2_Click

        AddHandler Me.Buttonh252.Click, AddressOf botonHabitacionPanel2dchlat_Click
        AddHandler Me.Buttonh253.Click, AddressOf botonHabitacionPanel2dchlat_Click
        AddHandler Me.Buttonh254.Click, AddressOf botonHabitacionPanel2dchlat_Click

        ' Buttonh225 is handled as part of the left-side group with 207, 208 and 209.
        AddHandler Me.Buttonh207.Click, AddressOf botonHabitacionPanel2izqlat_Click
        AddHandler Me.Buttonh225.Click, AddressOf botonHabitacionPanel2izqlat_Click
        AddHandler Me.Buttonh208.Click, AddressOf botonHabitacionPanel2izqlat_Click
        AddHandler Me.Buttonh209.Click, AddressOf botonHabitacionPanel2izqlat_Click

        ' Lower-right block of panel 2, rooms 256 to 261.
        AddHandler Me.Buttonh256.Click, AddressOf botonHabitacionPanel2dchabaj_Click
        AddHandler Me.Buttonh257.Click, AddressOf botonHabitacionPanel2dchabaj_Click
        AddHandler Me.Buttonh258.Click, AddressOf botonHabitacionPanel2dchabaj_Click
        AddHandler Me.Buttonh259.Click, AddressOf botonHabitacionPanel2dchabaj_Click
        AddHandler Me.Buttonh260.Click, AddressOf botonHabitacionPanel2dchabaj_Click
        AddHandler Me.Buttonh261.Click, AddressOf botonHabitacionPanel2dchabaj_Click

        ' Lower-left block of panel 2, rooms 201 to 205.
        AddHandler Me.Buttonh201.Click, AddressOf botonHabitacionPanel2iqzabaj_Click
        AddHandler Me.Buttonh202.Click, AddressOf botonHabitacionPanel2iqzabaj_Click
        AddHandler Me.Buttonh203.Click, AddressOf botonHabitacionPanel2iqzabaj_Click
        AddHandler Me.Buttonh204.Click, AddressOf botonHabitacionPanel2iqzabaj_Click
        AddHandler Me.Buttonh205.Click, AddressOf botonHabitacionPanel2iqzabaj_Click
        ' Buttonh206 is wired to its own handler, apart from the rest of its row.
        AddHandler Me.Buttonh206.Click, AddressOf botonHabitacionPanel2abajoextraiqz_Click

        'barcos
        AddHandler Me.ButtonB1.Click, AddressOf botonHabitacionPanel2barco1_Click
        ' Boat buttons are named ButtonB plus a number and are split into four handlers of five
        ' buttons each: B1 to B5, B6 to B10, B11 to B15 and B16 to B20.
        AddHandler Me.ButtonB2.Click, AddressOf botonHabitacionPanel2barco1_Click
        AddHandler Me.ButtonB3.Click, AddressOf botonHabitacionPanel2barco1_Click
        AddHandler Me.ButtonB4.Click, AddressOf botonHabitacionPanel2barco1_Click
        AddHandler Me.ButtonB5.Click, AddressOf botonHabitacionPanel2barco1_Click

        AddHandler Me.ButtonB6.Click, AddressOf botonHabitacionPanel2barco2_Click
        AddHandler Me.ButtonB7.Click, AddressOf botonHabitacionPanel2barco2_Click
        AddHandler Me.ButtonB8.Click, AddressOf botonHabitacionPanel2barco2_Click
        AddHandler Me.ButtonB9.Click, AddressOf botonHabitacionPanel2barco2_Click
        AddHandler Me.ButtonB10.Click, AddressOf botonHabitacionPanel2barco2_Click

        AddHandler Me.ButtonB11.Click, AddressOf botonHabitacionPanel2barco3_Click
        AddHandler Me.ButtonB12.Click, AddressOf botonHabitacionPanel2barco3_Click
        AddHandler Me.ButtonB13.Click, AddressOf botonHabitacionPanel2barco3_Click
        AddHandler Me.ButtonB14.Click, AddressOf botonHabitacionPanel2barco3_Click
        AddHandler Me.ButtonB15.Click, AddressOf botonHabitacionPanel2barco3_Click

        AddHandler Me.ButtonB16.Click, AddressOf botonHabitacionPanel2barco4_Click
        AddHandler Me.ButtonB17.Click, AddressOf botonHabitacionPanel2barco4_Click
        AddHandler Me.ButtonB18.Click, AddressOf botonHabitacionPanel2barco4_Click
        AddHandler Me.ButtonB19.Click, AddressOf botonHabitacionPanel2barco4_Click
        AddHandler Me.ButtonB20.Click, AddressOf botonHabitacionPanel2barco4_Click


        'arrays para checkbox
        AddHandler Me.CheckBoxh101.Click, AddressOf CheckBoxPlanta2_Click
        ' Every room checkbox, on both floors and in the boats, goes to the single
        ' CheckBoxPlanta2_Click. That handler has to work out the room from the sender's name or
        ' state.
        AddHandler Me.CheckBoxh102.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler Me.CheckBoxh103.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler Me.CheckBoxh104.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler Me.CheckBoxh105.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler Me.CheckBoxh106.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler Me.CheckBoxh107.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler Me.CheckBoxh108.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler Me.CheckBoxh109.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler Me.CheckBoxh110.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler Me.CheckBoxh111.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler Me.CheckBoxh112.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler Me.CheckBoxh113.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler Me.CheckBoxh114.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler Me.CheckBoxh115.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler Me.CheckBoxh116.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler Me.CheckBoxh117.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler Me.CheckBoxh118.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler Me.CheckBoxh119.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler Me.CheckBoxh120.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler Me.CheckBoxh121.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler Me.CheckBoxh122.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler Me.CheckBoxh123.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler Me.CheckBoxh124.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler Me.CheckBoxh125.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler Me.CheckBoxh126.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler Me.CheckBoxh127.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler Me.CheckBoxh128.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler Me.CheckBoxh129.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler Me.CheckBoxh130.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler Me.CheckBoxh131.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler Me.CheckBoxh132.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler Me.CheckBoxh133.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler Me.CheckBoxh134.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler Me.CheckBoxh135.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler Me.CheckBoxh136.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler Me.CheckBoxh137.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler Me.CheckBoxh138.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler Me.CheckBoxh139.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler Me.CheckBoxh140.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler Me.CheckBoxh141.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler Me.CheckBoxh142.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler Me.CheckBoxh143.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler Me.CheckBoxh144.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler Me.CheckBoxh145.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler Me.CheckBoxh146.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler Me.CheckBoxh147.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler Me.CheckBoxh148.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler Me.CheckBoxh149.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler Me.CheckBoxh150.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler Me.CheckBoxh151.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler Me.CheckBoxh152.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler Me.CheckBoxh153.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler Me.CheckBoxh154.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler Me.CheckBoxh155.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler Me.CheckBoxh156.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler Me.CheckBoxh157.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler Me.CheckBoxh158.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler Me.CheckBoxh159.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler Me.CheckBoxh160.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler Me.CheckBoxh161.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler Me.CheckBoxh162.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler Me.CheckBoxh163.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler Me.CheckBoxh164.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler Me.CheckBoxh165.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler Me.CheckBoxh166.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler Me.CheckBoxh167.Click, AddressOf CheckBoxPlanta2_Click

        ' Checkboxes 207 and 225 sit next to each other here, matching how their buttons are
        ' grouped with the left side of panel 2.
        AddHandler Me.CheckBoxh201.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler Me.CheckBoxh202.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler Me.CheckBoxh203.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler Me.CheckBoxh204.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler Me.CheckBoxh205.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler Me.CheckBoxh206.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler Me.CheckBoxh208.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler Me.CheckBoxh207.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler Me.CheckBoxh225.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler Me.CheckBoxh209.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler Me.CheckBoxh210.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler Me.CheckBoxh212.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler Me.CheckBoxh213.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler Me.CheckBoxh214.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler Me.CheckBoxh216.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler Me.CheckBoxh215.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler Me.CheckBoxh217.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler Me.CheckBoxh218.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler Me.CheckBoxh219.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler Me.CheckBoxh220.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler Me.CheckBoxh221.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler Me.CheckBoxh222.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler Me.CheckBoxh223.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler Me.CheckBoxh224.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler Me.CheckBoxh226.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler Me.CheckBoxh227.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler Me.CheckBoxh228.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler Me.CheckBoxh229.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler Me.CheckBoxh230.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler Me.CheckBoxh231.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler Me.CheckBoxh232.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler Me.CheckBoxh233.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler Me.CheckBoxh234.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler Me.CheckBoxh235.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler Me.CheckBoxh236.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler Me.CheckBoxh237.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler Me.CheckBoxh238.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler Me.CheckBoxh239.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler Me.CheckBoxh240.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler Me.CheckBoxh241.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler Me.CheckBoxh242.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler Me.CheckBoxh243.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler Me.CheckBoxh244.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler Me.CheckBoxh245.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler Me.CheckBoxh246.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler Me.CheckBoxh247.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler Me.CheckBoxh248.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler Me.CheckBoxh249.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler Me.CheckBoxh250.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler Me.CheckBoxh251.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler Me.CheckBoxh252.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler Me.CheckBoxh253.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler Me.CheckBoxh254.Click, AddressOf CheckBoxPlanta2_Click

        AddHandler Me.CheckBoxh256.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler Me.CheckBoxh257.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler Me.CheckBoxh258.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler Me.CheckBoxh259.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler Me.CheckBoxh260.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler Me.CheckBoxh261.Click, AddressOf CheckBoxPlanta2_Click
        'barco
        AddHandler Me.CheckBoxB1.Click, AddressOf CheckBoxPlanta2_Click
        ' The boat checkboxes use the same handler as the room checkboxes, so one handler receives
        ' both the CheckBoxh and the CheckBoxB naming forms.
        AddHandler Me.CheckBoxB2.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler Me.CheckBoxB3.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler Me.CheckBoxB4.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler Me.CheckBoxB5.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler Me.CheckBoxB6.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler Me.CheckBoxB7.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler Me.CheckBoxB8.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler Me.CheckBoxB9.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler Me.CheckBoxB10.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler Me.CheckBoxB11.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler Me.CheckBoxB12.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler Me.CheckBoxB13.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler Me.CheckBoxB14.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler Me.CheckBoxB15.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler Me.CheckBoxB16.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler Me.CheckBoxB17.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler Me.CheckBoxB18.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler Me.CheckBoxB19.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler Me.CheckBoxB20.Click, AddressOf CheckBoxPlanta2_Click

        'miArrayHabitaciones

        Dim cmdhabis As New SqlCommand("SELECT HAID,HANUMEROHAB,HANOMBRE,HATIPOHABITACION,HATIPOESTACIA,HAIDCALEFACCION,HAESTADO,HAIMAGEN1,
            HAIMAGEN2,HAIMAGEN3,HAIDCAMA,HAHABIZQ,HAHABDCHA,HAHABENFRENTE,HAPRECIO,HABANO,HALAVABO,HADUCHA,HAWC,HAREFORMADO,HACAPACIDAD,
            HAANCHOCAMA,HAVISTACRUZ,HASISUPLETORIA,
            HASILLARUEDAS,HAPLANTA,TCNOMBRECAMA,CHNOMBRE,CFNOMBRE,TEHESTADO,HAPANEL,HABLOQUEADA
            FROM HABITACIONES 
            inner join TIPOCAMA on HAIDCAMA = TCID
            inner join TIPOHABITACION on HATIPOHABITACION = CHID
            inner join CALEFACCION on HAIDCALEFACCION = CFID
            inner join TIPOESTADO on HAESTADO = TEHID
            order by HANUMEROHAB", cn)
        ' The room catalogue query runs on the same connection. It is ordered by HANUMEROHAB, so
        ' array rows follow that order.
        Dim datahabis As New SqlDataAdapter(cmdhabis)
        Dim dthabis As New DataTable
        'Timeout
        cmdhabis.CommandTimeout = 100
        Try
            ' The inner joins keep only rooms with a matching bed type, room type, heating and
            ' state row. A room missing any of these is left out of both counters and the array.
            datahabis.Fill(dthabis)
        Catch ex As Exception
            ' Unlike the two summary queries, this message appends the exception text, so the
            ' server's error is visible to the user.
            MsgBox("No se ha podido obtener las habitaciones disponibles" & vbLf & ex.Message, MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            cn.Close()
            Exit Sub
        End Try
        ' Both class-level counters get the same row count. Other code that sizes or loops over
        ' miArrayHabitaciones depends on these being set before the array is read.
        cuantashabitaciones = dthabis.Rows.Count
        cuantasHabitaHay = dthabis.Rows.Count
        ' The bounds given are upper indices, so the array has cuantashabitaciones + 1 rows and 32
        ' columns. Example: 120 rooms give rows 0 to 120, and row 120 stays empty.
        ReDim miArrayHabitaciones(cuantashabitaciones, 31) '(Número de elementos, numero de colummnas - 1)
        ' Array column j matches the field order of the SELECT above. A NULL field is stored as
        ' DBNull.Value, not Nothing, so readers of the array must test for DBNull.
        For j = 0 To dthabis.Rows.Count - 1
            'miArrayHabitaciones(i,j) 'i filas j columnas
            miArrayHabitaciones(j, 0) = dthabis.Rows(j).Item("HAID")
            ' Column 1 holds HANUMEROHAB. Code that looks a room up by number has to scan column
            ' 1, because the row index is only the query's sort position.
            miArrayHabitaciones(j, 1) = dthabis.Rows(j).Item("HANUMEROHAB")
            miArrayHabitaciones(j, 2) = dthabis.Rows(j).Item("HANOMBRE")
            miArrayHabitaciones(j, 3) = dthabis.Rows(j).Item("HATIPOHABITACION")
            miArrayHabitaciones(j, 4) = dthabis.Rows(j).Item("HATIPOESTACIA")
            miArrayHabitaciones(j, 5) = dthabis.Rows(j).Item("HAIDCALEFACCION")
            miArrayHabitaciones(j, 6) = dthabis.Rows(j).Item("HAESTADO")
            miArrayHabitaciones(j, 7) = dthabis.Rows(j).Item("HAIMAGEN1")
            miArrayHabitaciones(j, 8) = dthabis.Rows(j).Item("HAIMAGEN2")
            miArrayHabitaciones(j, 9) = dthabis.Rows(j).Item("HAIMAGEN3")
            miArrayHabitaciones(j, 10) = dthabis.Rows(j).Item("HAIDCAMA")
            miArrayHabitaciones(j, 11) = dthabis.Rows(j).Item("HAHABIZQ")
            miArrayHabitaciones(j, 12) = dthabis.Rows(j).Item("HAHABDCHA")
            miArrayHabitaciones(j, 13) = dthabis.Rows(j).Item("HAHABENFRENTE")
            miArrayHabitaciones(j, 14) = dthabis.Rows(j).Item("HAPRECIO")
            miArrayHabitaciones(j, 15) = dthabis.Rows(j).Item("HABANO")
            miArrayHabitaciones(j, 16) = dthabis.Rows(j).Item("HALAVABO")
            miArrayHabitaciones(j, 17) = dthabis.Rows(j).Item("HADUCHA")
            miArrayHabitaciones(j, 18) = dthabis.Rows(j).Item("HAWC")
            miArrayHabitaciones(j, 19) = dthabis.Rows(j).Item("HAREFORMADO")
            miArrayHabitaciones(j, 20) = dthabis.Rows(j).Item("HACAPACIDAD")
            miArrayHabitaciones(j, 21) = dthabis.Rows(j).Item("HAANCHOCAMA")
            miArrayHabitaciones(j, 22) = dthabis.Rows(j).Item("HAVISTACRUZ")
            ' Columns 20 to 24 carry capacity, bed width, cross view, extra-bed and wheelchair
            ' fields, in the same order as the SELECT list.
            miArrayHabitaciones(j, 23) = dthabis.Rows(j).Item("HASISUPLETORIA")
            miArrayHabitaciones(j, 24) = dthabis.Rows(j).Item("HASILLARUEDAS")
            miArrayHabitaciones(j, 25) = dthabis.Rows(j).Item("HAPLANTA")
            miArrayHabitaciones(j, 26) = dthabis.Rows(j).Item("TCNOMBRECAMA")
            miArrayHabitaciones(j, 27) = dthabis.Rows(j).Item("CHNOMBRE")
            miArrayHabitaciones(j, 28) = dthabis.Rows(j).Item("CFNOMBRE")
            miArrayHabitaciones(j, 29) = dthabis.Rows(j).Item("TEHESTADO")
            ' Column 30 is HAPANEL and column 31 is HABLOQUEADA, the last index allowed by the
            ' ReDim bound of 31.
            miArrayHabitaciones(j, 30) = dthabis.Rows(j).Item("HAPANEL")
            miArrayHabitaciones(j, 31) = dthabis.Rows(j).Item("HABLOQUEADA")
        Next



        'dataGridView
        dtLimpia = Me.DataGridViewrhhabitas.DataSource
        ' On the first load the grid has no DataSource, so dtLimpia is Nothing and the clear is
        ' skipped. On a reload it empties the table that was bound before.
        If Not dtLimpia Is Nothing Then
            dtLimpia.Rows.Clear()
        End If
        ' Unbinding first lets the columns regenerate from dtdetalle on the next bind, so the
        ' column indexes below always match querydetalle.
        Me.DataGridViewrhhabitas.DataSource = Nothing

        ' Inner joins to HABITACIONES mean only lines with a room number appear here. Ocupada
        ' holds the room number when that room has a DETALLEOCUPACION row for this booking, and 0
        ' otherwise. The equality filter leaves at most one distinct value, which the scalar
        ' subquery needs.
        Dim querydetalle As Object = "SELECT DRESIDRESERVA,DRESHABITACION,DRESPRECIO,DRESFECHA,RESFECHAINI, RESFECHAFIN2, DRESPAXREAL,DRESID
        ,DRESSUPLETORIA,DRESCUNA,DRESINVITADO,DRESQUIENINVITA,DRES2VERCRUZ,HAESTADO,CHNOMBRE,TCNOMBRECAMA
        ,ISNULL((select distinct DONUMHABIACION from DETALLEOCUPACION where DOIDRESERVA = DRESIDRESERVA and DONUMHABIACION = DRESHABITACION),0) as Ocupada,DRESOBSERVAPISOS
        FROM DETALLERESERVAS inner join HABITACIONES on HANUMEROHAB = DRESHABITACION inner join TIPOCAMA on HAIDCAMA = TCID inner join reservas on DRESIDRESERVA = RESID
        inner join TIPOHABITACION on HATIPOHABITACION = CHID WHERE DRESIDRESERVA = @idreserva order by DRESHABITACION,DRESFECHA"
        ' querydetalle is held in an Object. It is converted to String when passed to the
        ' SqlCommand constructor.
        Dim cmdetalle As New SqlCommand(querydetalle, cn)
        ' Same value as the label parameter above, taken straight from ca3idreserva.
        cmdetalle.Parameters.AddWithValue("@idreserva", CStr(ca3idreserva))
        Dim datetalle As New SqlDataAdapter(cmdetalle)
        Dim dtdetalle As New DataTable
        'Timeout
        cmdetalle.CommandTimeout = 100
        Try
            ' A reservation with no assigned rooms returns an empty table. The grid still gets its
            ' 18 columns, and the PAX block below is skipped.
            datetalle.Fill(dtdetalle)
        Catch ex As Exception
            MsgBox("No se ha podido obtener las habitaciones disponibles" & vbLf & ex.Message, MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            cn.Close()
            Exit Sub
        End Try


        ' The grid's rows appear in the query's ORDER BY DRESHABITACION, DRESFECHA. The PAX loop
        ' below relies on that order, because it is read right after binding, before any user
        ' sort.
        DataGridViewrhhabitas.DataSource = dtdetalle

        ' Indexes follow querydetalle. 0 DRESIDRESERVA, 4-5 reservation dates, 7 DRESID, 10-11
        ' guest fields, 13 HAESTADO and 16 Ocupada are hidden, but they stay readable from the
        ' bound table.
        Me.DataGridViewrhhabitas.Columns(0).Visible = False
        ' Column 1 is the room number. Column 3 is the per-night line date, so one room shows one
        ' row per night in the stay.
        Me.DataGridViewrhhabitas.Columns(1).HeaderText = "Habt"
        Me.DataGridViewrhhabitas.Columns(1).Width = 40
        Me.DataGridViewrhhabitas.Columns(2).HeaderText = "Precio"
        Me.DataGridViewrhhabitas.Columns(2).Width = 50
        Me.DataGridViewrhhabitas.Columns(3).HeaderText = "Fecha"
        Me.DataGridViewrhhabitas.Columns(3).Width = 80
        Me.DataGridViewrhhabitas.Columns(4).Visible = False
        Me.DataGridViewrhhabitas.Columns(5).Visible = False
        Me.DataGridViewrhhabitas.Columns(6).HeaderText = "PX"
        Me.DataGridViewrhhabitas.Columns(6).Width = 25
        Me.DataGridViewrhhabitas.Columns(7).Visible = False
        Me.DataGridViewrhhabitas.Columns(8).HeaderText = "Sp"
        Me.DataGridViewrhhabitas.Columns(8).Width = 25
        Me.DataGridViewrhhabitas.Columns(9).HeaderText = "Cu"
        Me.DataGridViewrhhabitas.Columns(9).Width = 25
        Me.DataGridViewrhhabitas.Columns(10).Visible = False
        Me.DataGridViewrhhabitas.Columns(11).Visible = False
        Me.DataGridViewrhhabitas.Columns(12).HeaderText = "Cz"
        Me.DataGridViewrhhabitas.Columns(12).Width = 35
        Me.DataGridViewrhhabitas.Columns(13).Visible = False
        ' Columns 14 and 15 are the room type and bed names taken from the room's own catalogue
        ' entry through HABITACIONES. They are not taken from the line's requested type.
        Me.DataGridViewrhhabitas.Columns(14).HeaderText = "Tipo"
        Me.DataGridViewrhhabitas.Columns(14).Width = 130
        Me.DataGridViewrhhabitas.Columns(15).HeaderText = "Cama"
        Me.DataGridViewrhhabitas.Columns(15).Width = 100
        Me.DataGridViewrhhabitas.Columns(16).Visible = False
        ' Column 17 is DRESOBSERVAPISOS. It is the only free-text column visible in this grid.
        Me.DataGridViewrhhabitas.Columns(17).HeaderText = "Observación"
        Me.DataGridViewrhhabitas.Columns(17).Width = 150

        'contador de PAX
        Dim cuentaPAXreal As Integer
        ' Starting from an empty string makes the first row's room differ from it, so the first
        ' room always adds its guests.
        Dim habAnteriorPAX As String = ""
        ' Rows carry a DRESFECHA each and come ordered by room, so a room with several dated rows
        ' adds its DRESPAXREAL only on its first row. Example: 2 guests on 3 rows adds 2. Every row
        ' must hold a number in DRESPAXREAL, because the cell value is added to an Integer.
        If dtdetalle.Rows.Count > 0 Then
            ' The counter is reset only inside the If. With no detail rows, LabelresPAXrest and
            ' its colour are left as they were.
            cuentaPAXreal = 0
            ' Rows are read from the grid rather than from dtdetalle. The order is the same only
            ' because no sort has been applied yet.
            For Each fila As DataGridViewRow In DataGridViewrhhabitas.Rows
                ' With "#.#0" a value below 1 loses its leading zero. Example: 0.5 becomes ".50",
                ' and 85 becomes "85.00", using the current culture's decimal separator.
                fila.Cells("DRESPRECIO").Value = Format(fila.Cells("DRESPRECIO").Value, "#.#0")
                ' The comparison is on text, so the room values must convert the same way on every
                ' row of a room. Because rows are sorted by room, all rows of one room are
                ' adjacent.
                If Convert.ToString(fila.Cells("DRESHABITACION").Value) <> habAnteriorPAX Then
                    ' Example: room 101 with 2 guests on 3 nights and room 102 with 1 guest on 3
                    ' nights give 2 + 1 = 3, not 9.
                    cuentaPAXreal += fila.Cells("DRESPAXREAL").Value
                End If
                habAnteriorPAX = Convert.ToString(fila.Cells("DRESHABITACION").Value)
            Next
            ' The Integer total is converted to text for the label. The comparison below reads it
            ' back with Val.
            LabelresPAXrest.Text = cuentaPAXreal
            ' Both sides are read as numbers, so "9" counts as less than "10".
            If Val(LabelresPAX.Text) <> Val(LabelresPAXrest.Text) Then
                ' Example: 4 booked guests and 3 counted in rooms turns the label red. When the
                ' numbers are equal it goes back to LightGray.
                LabelresPAXrest.BackColor = Color.Red
            Else
                LabelresPAXrest.BackColor = Color.LightGray
            End If
        End If
        'detalle de la reserva que esta en carrito 30
        Labelresid.Text = ca3idreserva
        Labelresdesde.Text = ca3fechaini
        ' ca3fechafin must convert to Date, or this line throws before any room is coloured.
        Dim fechalh As Date = ca3fechafin
        ' Labelreshasta shows ca3fechafin. The other-bookings query below uses ca3hfechafin2 as
        ' its end of range instead.
        Labelreshasta.Text = ca3fechafin

        ' Runs before the colouring passes below, so whatever colours it sets are overwritten
        ' wherever those passes find a room.
        TodoAGris()

        ' Re-enables the two filter checkboxes by name.
        For Each ctrl As Control In Panel1Planta1.Controls
            ' The TypeOf check makes the cast on the next line safe to run for any child control.
            ' Only checkboxes reach it.
            If TypeOf ctrl Is System.Windows.Forms.CheckBox Then
                Dim mycheckbox2 As System.Windows.Forms.CheckBox = ctrl
                ' Or evaluates both name comparisons every time. Only these two filter checkboxes
                ' are enabled here, and all other checkboxes keep their state.
                If ctrl.Name = "CheckBoxverpendientes" Or ctrl.Name = "CheckBoxversaignados" Then
                    mycheckbox2.Enabled = True
                End If
            End If
        Next ctrl

        '----carrito 30 ya existe y tiene habitaciones reservadas-----
        For k = 0 To dtdetalle.Rows.Count - 1
            ' Convert.ToString turns DBNull into "", which matches no control name.
            Dim habitacion As String = Convert.ToString(dtdetalle.Rows(k).Item("DRESHABITACION"))
            ' Ocupada is the room number when an occupancy row exists, and 0 when none does.
            Dim ocupada As String = Convert.ToString(dtdetalle.Rows(k).Item("Ocupada"))

            ' Controls lists only direct children, so a checkbox nested inside a sub-panel of
            ' Panel1Planta1 is not found.
            For Each ctrl As Control In Panel1Planta1.Controls
                ' Controls are found only by name, built as prefix plus trimmed room number.
                ' Renaming a designer control breaks the match without any error.
                If ctrl.Name = "CheckBoxh" & habitacion.Trim Then
                    ' The cast assumes a control named CheckBoxh plus a number is a CheckBox. A
                    ' different control with that name would make this line throw.
                    Dim mycheckbox2 As System.Windows.Forms.CheckBox = ctrl
                    ' Setting Checked in code raises CheckedChanged, not Click.
                    ' CheckBoxPlanta2_Click is therefore not called for these rooms during load.
                    mycheckbox2.Checked = True
                    mycheckbox2.Enabled = True
                    ' Control names are unique within a container, so the search stops at the
                    ' first match.
                    Exit For
                End If
            Next ctrl
            'panel 1 planta 1
            For Each ctrl2 As Control In Panel1arriba1.Controls
                ' Each room is searched for in every panel; there is no early exit between panels.
                ' Once a panel is found, the remaining panels are still scanned without a match.
                If ctrl2.Name = "Buttonh" & habitacion.Trim Then
                    Dim mybutton2 As System.Windows.Forms.Button = ctrl2
                    ' Ocupada comes back as text through Convert.ToString, so only the exact
                    ' string "0" means no occupancy row.
                    If ocupada = "0" Then
                        ' Yellow marks a room assigned to this booking with no occupancy row.
                        ' NavajoWhite marks a room assigned to this booking that already has one.
                        mybutton2.BackColor = Color.Yellow
                    Else
                        mybutton2.BackColor = Color.NavajoWhite
                    End If
                    Exit For
                End If
            Next ctrl2
            ' Panel1arriba2 holds the even-numbered upper row of floor 1. The button name test is
            ' identical, so only the container searched changes.
            For Each ctrl2 As Control In Panel1arriba2.Controls
                If ctrl2.Name = "Buttonh" & habitacion.Trim Then
                    Dim mybutton2 As System.Windows.Forms.Button = ctrl2
                    If ocupada = "0" Then
                        mybutton2.BackColor = Color.Yellow
                    Else
                        mybutton2.BackColor = Color.NavajoWhite
                    End If
                    Exit For
                End If
            Next ctrl2
            For Each ctrl2 As Control In Panel1dchlat.Controls
                If ctrl2.Name = "Buttonh" & habitacion.Trim Then
                    Dim mybutton2 As System.Windows.Forms.Button = ctrl2
                    If ocupada = "0" Then
                        mybutton2.BackColor = Color.Yellow
                    Else
                        mybutton2.BackColor = Color.NavajoWhite
                    End If
                    Exit For
                End If
            Next ctrl2
            For Each ctrl2 As Control In Panel1izqlat.Controls
                If ctrl2.Name = "Buttonh" & habitacion.Trim Then
                    Dim mybutton2 As System.Windows.Forms.Button = ctrl2
                    If ocupada = "0" Then
                        mybutton2.BackColor = Color.Yellow
                    Else
                        mybutton2.BackColor = Color.NavajoWhite
                    End If
                    Exit For
                End If
            Next ctrl2
            ' This loop reuses the name ctrl, which is legal because the earlier For Each variable
            ' of that name went out of scope when its loop ended.
            For Each ctrl As Control In Panel1iqzabaj.Controls
                If ctrl.Name = "Buttonh" & habitacion.Trim Then
                    Dim mybutton2 As System.Windows.Forms.Button = ctrl
                    If ocupada = "0" Then
                        mybutton2.BackColor = Color.Yellow
                    Else
                        mybutton2.BackColor = Color.NavajoWhite
                    End If
                    Exit For
                End If
            Next ctrl
            For Each ctrl As Control In Panel1iqzabaj2.Controls
                If ctrl.Name = "Buttonh" & habitacion.Trim Then
                    Dim mybutton2 As System.Windows.Forms.Button = ctrl
                    If ocupada = "0" Then
                        mybutton2.BackColor = Color.Yellow
                    Else
                        mybutton2.BackColor = Color.NavajoWhite
                    End If
                    Exit For
                End If
            Next ctrl
            For Each ctrl As Control In Panel1dchabaj2.Controls
                If ctrl.Name = "Buttonh" & habitacion.Trim Then
                    Dim mybutton2 As System.Windows.Forms.Button = ctrl
                    If ocupada = "0" Then
                        mybutton2.BackColor = Color.Yellow
                    Else
                        mybutton2.BackColor = Color.NavajoWhite
                    End If
                    Exit For
                End If
            Next ctrl
            For Each ctrl As Control In Panel1dchabaj.Controls
                If ctrl.Name = "Buttonh" & habitacion.Trim Then
                    Dim mybutton2 As System.Windows.Forms.Button = ctrl
                    If ocupada = "0" Then
                        mybutton2.BackColor = Color.Yellow
                    Else
                        mybutton2.BackColor = Color.NavajoWhite
                    End If
                    Exit For
                End If
            Next ctrl
            'panel 2 planta 1
            For Each ctrl2 As Control In Panel2arriba1.Controls
                If ctrl2.Name = "Buttonh" & habitacion.Trim Then
                    Dim mybutton2 As System.Windows.Forms.Button = ctrl2
                    If ocupada = "0" Then
                        mybutton2.BackColor = Color.Yellow
                    Else
                        mybutton2.BackColor = Color.NavajoWhite
                    End If
                    Exit For
                End If
            Next ctrl2
            For Each ctrl2 As Control In Panel2arriba2.Controls
                If ctrl2.Name = "Buttonh" & habitacion.Trim Then
                    Dim mybutton2 As System.Windows.Forms.Button = ctrl2
                    If ocupada = "0" Then
                        mybutton2.BackColor = Color.Yellow
                    Else
                        mybutton2.BackColor = Color.NavajoWhite
                    End If
                    Exit For
                End If
            Next ctrl2
            For Each ctrl2 As Control In Panel2dchlat.Controls
                If ctrl2.Name = "Buttonh" & habitacion.Trim Then
                    Dim mybutton2 As System.Windows.Forms.Button = ctrl2
                    If ocupada = "0" Then
                        mybutton2.BackColor = Color.Yellow
                    Else
                        mybutton2.BackColor = Color.NavajoWhite
                    End If
                    Exit For
                End If
            Next ctrl2
            For Each ctrl2 As Control In Panel2izqlat.Controls
                If ctrl2.Name = "Buttonh" & habitacion.Trim Then
                    Dim mybutton2 As System.Windows.Forms.Button = ctrl2
                    If ocupada = "0" Then
                        mybutton2.BackColor = Color.Yellow
                    Else
                        mybutton2.BackColor = Color.NavajoWhite
                    End If
                    Exit For
                End If
            Next ctrl2
            For Each ctrl As Control In Panel2iqzabaj.Controls
                If ctrl.Name = "Buttonh" & habitacion.Trim Then
                    Dim mybutton2 As System.Windows.Forms.Button = ctrl
                    If ocupada = "0" Then
                        mybutton2.BackColor = Color.Yellow
                    Else
                        mybutton2.BackColor = Color.NavajoWhite
                    End If
                    Exit For
                End If
            Next ctrl
            'barcos
            For Each ctrl2 As Control In Panelbarco1.Controls
                If ctrl2.Name = "ButtonB" & habitacion.Trim Then
                    Dim mybutton2 As System.Windows.Forms.Button = ctrl2
                    If ocupada = "0" Then
                        mybutton2.BackColor = Color.Yellow
                    Else
                        mybutton2.BackColor = Color.NavajoWhite
                    End If
                    Exit For
                End If
            Next ctrl2
            For Each ctrl2 As Control In Panelbarco2.Controls
                If ctrl2.Name = "ButtonB" & habitacion.Trim Then
                    Dim mybutton2 As System.Windows.Forms.Button = ctrl2
                    If ocupada = "0" Then
                        mybutton2.BackColor = Color.Yellow
                    Else
                        mybutton2.BackColor = Color.NavajoWhite
                    End If
                    Exit For
                End If
            Next ctrl2
            For Each ctrl2 As Control In Panelbarco3.Controls
                If ctrl2.Name = "ButtonB" & habitacion.Trim Then
                    Dim mybutton2 As System.Windows.Forms.Button = ctrl2
                    If ocupada = "0" Then
                        mybutton2.BackColor = Color.Yellow
                    Else
                        mybutton2.BackColor = Color.NavajoWhite
                    End If
                    Exit For
                End If
            Next ctrl2
            For Each ctrl2 As Control In Panelbarco4.Controls
                If ctrl2.Name = "ButtonB" & habitacion.Trim Then
                    Dim mybutton2 As System.Windows.Forms.Button = ctrl2
                    If ocupada = "0" Then
                        mybutton2.BackColor = Color.Yellow
                    Else
                        mybutton2.BackColor = Color.NavajoWhite
                    End If
                    Exit For
                End If
            Next ctrl2
            ' Panel2dchabaj is searched after the boats. Its loop is separate from the other
            ' panel-2 loops, so it matches in the same way whatever its position in the sequence.
            For Each ctrl As Control In Panel2dchabaj.Controls
                If ctrl.Name = "Buttonh" & habitacion.Trim Then
                    Dim mybutton2 As System.Windows.Forms.Button = ctrl
                    If ocupada = "0" Then
                        mybutton2.BackColor = Color.Yellow
                    Else
                        mybutton2.BackColor = Color.NavajoWhite
                    End If
                    Exit For
                End If
            Next ctrl
        Next


        'Colorear en rojo las habitaciones de otras reservas
        Dim querydetalleverdeLOCO As Object = "SELECT DRESIDRESERVA,DRESHABITACION,DRESPRECIO,DRESFECHA,RESFECHAINI, RESFECHAFIN2, DRESPAXREAL,DRESSUPCRUZ
        FROM DETALLERESERVAS inner join reservas on DRESIDRESERVA = RESID WHERE DRESIDRESERVA <> @idreserva
        and (DRESFECHA >= @fechaini and DRESFECHA <= @fechafin)"
        ' Lines of every other reservation whose night falls in this stay's range. The range is
        ' inclusive at both ends. Example: with dates from the 10th to the 12th, lines dated the
        ' 10th, 11th and 12th all match.
        Dim cmdetalleverde As New SqlCommand(querydetalleverdeLOCO, cn)
        cmdetalleverde.Parameters.AddWithValue("@idreserva", CStr(ca3idreserva))
        ' CStr renders the dates in the current culture's format. The server must be able to
        ' convert that text to the DRESFECHA type, or Fill fails and the load stops.
        cmdetalleverde.Parameters.AddWithValue("@fechaini", CStr(ca3fechaini))
        ' The end of the range comes from ca3hfechafin2, which is a separate value from the
        ' ca3fechafin shown in Labelreshasta.
        cmdetalleverde.Parameters.AddWithValue("@fechafin", CStr(ca3hfechafin2))
        Dim datetalleverde As New SqlDataAdapter(cmdetalleverde)
        Dim dtdetalleverde As New DataTable
        'Timeout
        cmdetalleverde.CommandTimeout = 100
        Try
            ' A room booked on several nights by other reservations returns several rows. Each row
            ' repeats the same disabling and colouring, which gives the same result.
            datetalleverde.Fill(dtdetalleverde)
        Catch ex As Exception
            MsgBox("No se ha podido obtener las habitaciones ocupadas" & vbLf & ex.Message, MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            cn.Close()
            Exit Sub
        End Try
        Dim cantilla As Integer = dtdetalleverde.Rows.Count

        'mira que habitaciones tienen otras reservas y pone el boton en rojo
        For k = 0 To dtdetalleverde.Rows.Count - 1
            ' Another reservation's line without a room gives "", and this builds names like
            ' CheckBoxh that match no control.
            Dim mihabitacion As String = Convert.ToString(dtdetalleverde.Rows(k).Item("DRESHABITACION"))
            For Each ctrl As Control In Panel1Planta1.Controls
                ' Only direct children of Panel1Planta1 are searched, the same scope as in the
                ' own-booking pass.
                If ctrl.Name = "CheckBoxh" & mihabitacion.Trim Then
                    Dim mycheckbox As System.Windows.Forms.CheckBox = ctrl
                    ' Disabling does not uncheck. A room that is in this booking and also in
                    ' another booking in range stays checked but cannot be clicked.
                    mycheckbox.Enabled = False
                    Exit For
                End If
            Next ctrl
            ' ForeColor is set only in this pass; rooms coloured yellow keep their existing text
            ' colour.
            For Each ctrl2 As Control In Panel1arriba1.Controls
                If ctrl2.Name = "Buttonh" & mihabitacion.Trim Then
                    Dim mybutton As System.Windows.Forms.Button = ctrl2
                    ' This pass runs after the own-booking pass, so red replaces yellow or
                    ' NavajoWhite for any room that both bookings share in the date range.
                    mybutton.BackColor = Color.Red
                    mybutton.ForeColor = Color.Black
                    Exit For
                End If
            Next ctrl2
            For Each ctrl2 As Control In Panel1arriba2.Controls
                If ctrl2.Name = "Buttonh" & mihabitacion.Trim Then
                    Dim mybutton As System.Windows.Forms.Button = ctrl2
                    mybutton.BackColor = Color.Red
                    mybutton.ForeColor = Color.Black
                    Exit For
                End If
            Next ctrl2
            For Each ctrl2 As Control In Panel1dchlat.Controls
                If ctrl2.Name = "Buttonh" & mihabitacion.Trim Then
                    Dim mybutton As System.Windows.Forms.Button = ctrl2
                    mybutton.BackColor = Color.Red
                    mybutton.ForeColor = Color.Black
                    Exit For
                End If
            Next ctrl2
            For Each ctrl2 As Control In Panel1izqlat.Controls
                If ctrl2.Name = "Buttonh" & mihabitacion.Trim Then
                    Dim mybutton As System.Windows.Forms.Button = ctrl2
                    mybutton.BackColor = Color.Red
                    mybutton.ForeColor = Color.Black
                    Exit For
                End If
            Next ctrl2
            For Each ctrl As Control In Panel1iqzabaj.Controls
                If ctrl.Name = "Buttonh" & mihabitacion.Trim Then
                    Dim mybutton As System.Windows.Forms.Button = ctrl
                    mybutton.BackColor = Color.Red
                    mybutton.ForeColor = Color.Black
                    Exit For
                End If
            Next ctrl
            For Each ctrl As Control In Panel1iqzabaj2.Controls
                If ctrl.Name = "Buttonh" & mihabitacion.Trim Then
                    Dim mybutton As System.Windows.Forms.Button = ctrl
                    mybutton.BackColor = Color.Red
                    mybutton.ForeColor = Color.Black
                    Exit For
                End If
            Next ctrl
            For Each ctrl As Control In Panel1dchabaj2.Controls
                If ctrl.Name = "Buttonh" & mihabitacion.Trim Then
                    Dim mybutton As System.Windows.Forms.Button = ctrl
                    mybutton.BackColor = Color.Red
                    mybutton.ForeColor = Color.Black
                    Exit For
                End If
            Next ctrl
            For Each ctrl As Control In Panel1dchabaj.Controls
                If ctrl.Name = "Buttonh" & mihabitacion.Trim Then
                    Dim mybutton As System.Windows.Forms.Button = ctrl
                    mybutton.BackColor = Color.Red
                    mybutton.ForeColor = Color.Black
                    Exit For
                End If
            Next ctrl
            'panel 2
            For Each ctrl2 As Control In Panel2arriba1.Controls
                ' Floor-2 panels get the same red marking, searched by the same Buttonh name.
                If ctrl2.Name = "Buttonh" & mihabitacion.Trim Then
                    Dim mybutton As System.Windows.Forms.Button = ctrl2
                    mybutton.BackColor = Color.Red
                    mybutton.ForeColor = Color.Black
                    Exit For
                End If
            Next ctrl2
            For Each ctrl2 As Control In Panel2arriba2.Controls
                If ctrl2.Name = "Buttonh" & mihabitacion.Trim Then
                    Dim mybutton As System.Windows.Forms.Button = ctrl2
                    mybutton.BackColor = Color.Red
                    mybutton.ForeColor = Color.Black
                    Exit For
                End If
            Next ctrl2
            For Each ctrl2 As Control In Panel2dchlat.Controls
                If ctrl2.Name = "Buttonh" & mihabitacion.Trim Then
                    Dim mybutton As System.Windows.Forms.Button = ctrl2
                    mybutton.BackColor = Color.Red
                    mybutton.ForeColor = Color.Black
                    Exit For
                End If
            Next ctrl2
            For Each ctrl2 As Control In Panel2izqlat.Controls
                If ctrl2.Name = "Buttonh" & mihabitacion.Trim Then
                    Dim mybutton As System.Windows.Forms.Button = ctrl2
                    mybutton.BackColor = Color.Red
                    mybutton.ForeColor = Color.Black
                    Exit For
                End If
            Next ctrl2
            For Each ctrl As Control In Panel2iqzabaj.Controls
                If ctrl.Name = "Buttonh" & mihabitacion.Trim Then
                    Dim mybutton As System.Windows.Forms.Button = ctrl
                    mybutton.BackColor = Color.Red
                    mybutton.ForeColor = Color.Black
                    Exit For
                End If
            Next ctrl
            'barcos
            For Each ctrl2 As Control In Panelbarco1.Controls
                ' Boat buttons go red by the same ButtonB plus room-number rule used in the
                ' own-booking pass.
                If ctrl2.Name = "ButtonB" & mihabitacion.Trim Then
                    Dim mybutton As System.Windows.Forms.Button = ctrl2
                    mybutton.BackColor = Color.Red
                    mybutton.ForeColor = Color.Black
                    Exit For
                End If
            Next ctrl2
            For Each ctrl2 As Control In Panelbarco2.Controls
                If ctrl2.Name = "ButtonB" & mihabitacion.Trim Then
                    Dim mybutton As System.Windows.Forms.Button = ctrl2
                    mybutton.BackColor = Color.Red
                    mybutton.ForeColor = Color.Black
                    Exit For
                End If
            Next ctrl2
            For Each ctrl2 As Control In Panelbarco3.Controls
                If ctrl2.Name = "ButtonB" & mihabitacion.Trim Then
                    Dim mybutton As System.Windows.Forms.Button = ctrl2
                    mybutton.BackColor = Color.Red
                    mybutton.ForeColor = Color.Black
                    Exit For
                End If
            Next ctrl2
            For Each ctrl2 As Control In Panelbarco4.Controls
                If ctrl2.Name = "ButtonB" & mihabitacion.Trim Then
                    Dim mybutton As System.Windows.Forms.Button = ctrl2
                    mybutton.BackColor = Color.Red
                    mybutton.ForeColor = Color.Black
                    Exit For
                End If
            Next ctrl2
            ' Panel2dchabaj is painted red last within each row's pass. Because no other panel
            ' holds the same button name, its position does not change the outcome.
            For Each ctrl As Control In Panel2dchabaj.Controls
                If ctrl.Name = "Buttonh" & mihabitacion.Trim Then
                    Dim mybutton As System.Windows.Forms.Button = ctrl
                    mybutton.BackColor = Color.Red
                    mybutton.ForeColor = Color.Black
                    Exit For
                End If
            Next ctrl
        Next


        '-----COLOREAR HABITACIONES BLOQUEADAS

        PonBloqueadas()


        ' Reached only when every query succeeded; each failure branch above leaves with Exit Sub
        ' before this line.
        cn.Close()

    End Sub
End Class
