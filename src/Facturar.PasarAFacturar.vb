' Marks the pending rows selected in one grid as pre-invoiced, then reloads three grids from the
' database for the reservation numbers and/or room numbers typed in two text boxes. Selected rows
' are read from DataGridPendFact and turned into UPDATE statements on the room-night table or the
' extras table. After that, three SELECT queries share one connection and one parameter list built
' by ListaParametros. They refill DataGridVParaFacturar with its totals, DataGridPendFact with its
' totals, and DataGridVParaFacturar2. The updates run before the reads, so marked items leave the
' pending list and show up in the pre-invoiced lists.
Imports System.Collections.Generic
Imports System.Data.SqlClient

Partial Public Class Facturar
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Click handler. It needs at least one filter text box filled, and it uses the column names of
    ''' DataGridPendFact as set by the second query below. Every exit path that follows a failed
    ''' query also restores the cursor.
    ''' </summary>
    Private Sub PictureBoxañañ_Click(sender As Object, e As EventArgs) Handles PictureBoxañañ.Click
        ' These holders are overwritten for each selected row. Each value comes from a trimmed
        ' cell string that VB converts implicitly to the declared type, so a non-numeric cell
        ' throws here.
        Dim idres As Integer = 0
        Dim Habit As String = ""
        Dim tiposp As Integer = 0
        Dim FechaPref As String = ""
        Dim conceptarear As String = ""
        Dim cant As Integer = 0
        Dim prcrear As Decimal = 0
        Dim totalar As Decimal = 0

        ' Both filters feed the WHERE clauses built below. With both empty, every WHERE would
        ' start directly with "AND" and the queries could not run.
        If TextBoxnumres.Text.Trim = "" And TextBoxhabcd.Text.Trim = "" Then
            MsgBox("no hay reserva ni habitación. Es necesario poner uno de esos dos campos", vbCritical)
            Exit Sub
        End If

        ' This one connection serves the updates and all three reads. The Using block disposes it
        ' on every exit, including the early Exit Sub calls.
        Using Conexion As New SqlConnection(LasVariables.CadenaConexionPrivaviaH)
        Conexion.Open()
        If Conexion.State = ConnectionState.Open Then

        Else
            MsgBox("No se ha podido conectar al servidor", vbCritical)
            Exit Sub
        End If

        If 1 = 1 Then
            ' The cell names read here match the aliases of the pending query (sentencia3), which
            ' last bound this grid.
            For Each Fila As DataGridViewRow In DataGridPendFact.SelectedRows
                idres = Trim(Fila.Cells("DOIDRESERVA").Value)
                Habit = Trim(Fila.Cells("DONUMHABIACION").Value)
                conceptarear = Trim(Fila.Cells("PRODUCTO").Value)
                cant = Trim(Fila.Cells("CANTIDAD").Value)
                prcrear = Trim(Fila.Cells("Precio").Value)
                totalar = Trim(Fila.Cells("TOTAL").Value)
                FechaPref = Trim(Fila.Cells("fecha").Value)
                ' The pending query returns ARTIPOPRODICTO as 0 for room nights and as the product
                ' id for extras, so this value picks which table to update.
                tiposp = Trim(Fila.Cells("ARTIPOPRODICTO").Value)

                Dim sentencia As String = ""

                If tiposp = 0 Then
                    ' When checked, only the night on the row's date is marked. Otherwise every
                    ' pending night of that room in the reservation is marked at once.
                    If CheckBoxsepfech.Checked Then
                        sentencia = "update DETALLERESERVAS set DRESPREFACTURADA = 1 where DRESIDRESERVA = " & idres & " and DRESHABITACION = @Habit and dresfecha = @FechaPref"
                    Else
                        sentencia = "update DETALLERESERVAS set DRESPREFACTURADA = 1 where DRESIDRESERVA = " & idres & " and DRESHABITACION = @Habit and DRESPREFACTURADA = 0"

                    End If

                Else
                    ' An extra is marked only when its reservation, room, date and product all
                    ' match the selected row.
                    sentencia = "update EXTRASRESERVA set ARPREFACTURADA = 1
            where ARRESERVA = " & idres & " and ARHABITACION = @Habit and ARFECHA = @FechaPref and ARTIPOPRODICTO = " & tiposp & ""
                End If

                ' @Habit and @FechaPref are always added. When the checkbox is unchecked, the
                ' room-night statement does not use @FechaPref.
                Dim SQLCommand2 As New SqlCommand(sentencia, Conexion)
                SQLCommand2.Parameters.AddWithValue("@Habit", Habit)
                SQLCommand2.Parameters.AddWithValue("@FechaPref", FechaPref)
                Dim dataadapter2 As New SqlDataAdapter(SQLCommand2)
                Dim datasert2 As New DataTable
                SQLCommand2.CommandTimeout = 100
                ' Fill runs the UPDATE, and the table stays empty because the statement returns no
                ' rows. If a row fails, the handler stops, and rows updated earlier in the loop
                ' keep their mark because no transaction wraps the loop.
                Try
                    dataadapter2.Fill(datasert2)
                Catch ex As Exception
                    MsgBox("No se ha podido obtener los datos de la factura de la reserva" + vbLf + ex.Message, vbCritical)
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End Try

            Next
        End If

        For Each Fila As DataGridViewRow In DataGridPendFact.SelectedRows
            DataGridPendFact.Rows.Remove(DataGridPendFact.SelectedRows(0))
        Next


        '---------- para añadir
        Dim filtroidre As String = ""
        ' Each filter exists in three forms because the queries name the same values differently:
        ' DO* columns on occupancy, AR* columns on extras, DRES* columns on reservation nights.
        Dim filtroidreap As String = ""
        Dim filtroHabitapz As String = ""
        Dim filtroHabitap As String = ""
        Dim filtroidrecd As String = ""
        Dim filtroHabitcd As String = ""

        Me.Cursor = Cursors.WaitCursor

        ' One list holds the parameters for all three reads, so every query declares the same
        ' names with the same values.
        Dim parametrosFiltro As New List(Of KeyValuePair(Of String, String))
        If TextBoxnumres.Text.Trim <> "" Then
            ' For example, "12, 15" returns "@numres0,@numres1" and adds the pairs (@numres0,
            ' "12") and (@numres1, "15").
            Dim listaRes As String = ListaParametros(TextBoxnumres.Text.Trim, "numres", parametrosFiltro)
            filtroidre = " DOIDRESERVA in (" & listaRes & ")"
            filtroidreap = " ARRESERVA in (" & listaRes & ")"

            filtroidrecd = " DRESIDRESERVA in (" & listaRes & ")"
        End If
        If TextBoxhabcd.Text.Trim <> "" Then
            Dim listaHab As String = ListaParametros(TextBoxhabcd.Text.Trim, "habcd", parametrosFiltro)
            filtroHabitap = " DONUMHABIACION in (" & listaHab & ")"
            filtroHabitapz = " ARHABITACION in (" & listaHab & ")"

            filtroHabitcd = " DRESHABITACION in (" & listaHab & ")"
        End If
        ' When both boxes are filled, the reservation and room conditions are ANDed. When only the
        ' reservation is filled, its condition stands alone.
        If TextBoxnumres.Text.Trim <> "" And TextBoxhabcd.Text.Trim <> "" Then
            filtroidre = filtroidre & " and " & filtroHabitap
            filtroidreap = filtroidreap & " and " & filtroHabitapz

            filtroidrecd = filtroidrecd & " and " & filtroHabitcd
        End If
        ' When only the room is filled, the room condition replaces the empty reservation
        ' condition, so no WHERE begins with "and".
        If TextBoxnumres.Text.Trim = "" And TextBoxhabcd.Text.Trim <> "" Then
            filtroidre = filtroHabitap
            filtroidreap = filtroHabitapz
            filtroidrecd = filtroHabitcd
        End If
        Dim sentencia2 As String = ""
        ' First read: the items already pre-invoiced, for DataGridVParaFacturar. An extra's net
        ' price is gross / (1 + ARIVA/100), so ARPRECIO 11 with ARIVA 10 and quantity 3 gives
        ' Precio 10.00, TOTAL 30.00 and TOTAL2 33.00. Room nights are grouped per date, so each
        ' row counts one night, and the net is DRESPRECIO / 1.1. Both halves must keep the same
        ' column order for the union.
        sentencia2 = "		select ARRESERVA as DRESIDRESERVA, ARHABITACION as DONUMHABIACION,Nombre + ' (' + trim(cast(ARFECHA as char)) + ')' as PRODUCTO,FORMAT(ARFECHA, 'dd/MM/yyyy') as Fecha,sum(ARCANTIDAD) AS CANTIDAD,
        round((ARPRECIO / (1 + ( CAST(ARIVA AS DECIMAL(10,1)) / 100))) ,2) as Precio,round( (sum(ARCANTIDAD)  * (ARPRECIO / (1 + ( CAST(ARIVA AS DECIMAL(10,1)) / 100)))) ,2) AS TOTAL,
		ARPRECIO as precio2 ,ARTIPOPRODICTO,round( (sum(ARCANTIDAD)  * ARPRECIO ) ,2) AS TOTAL2 , ARIVA as ELIVA ,'0' as HATIPOHABITACION   
        FROM SHERCOGESTIONHOTEL.dbo.EXTRASRESERVA
        inner join TPVHOSPEDERIA.dbo.Productos on ARTIPOPRODICTO = IDProducto
        where " & filtroidreap & " AND ARPREFACTURADA = 1 and (ARPRECIO > 0 or ARTIPOPRODICTO = 359)
        group by ARRESERVA, ARHABITACION,Nombre,ARFECHA,ARCANTIDAD,ARPRECIO,ARIVA,ARTIPOPRODICTO

		union all

		select distinct DRESIDRESERVA, DRESHABITACION as DONUMHABIACION, CHNOMBRE AS PRODUCTO,DRESFECHA as Fecha,  COUNT(distinct DRESFECHA) as CANTIDAD
            ,round((DRESPRECIO / 1.1) ,2) as Precio
            ,( COUNT(distinct DRESFECHA)) * round((DRESPRECIO / 1.1),2) as total,DRESPRECIO as precio2, 0 as ARTIPOPRODICTO
            ,( COUNT(distinct DRESFECHA)) * round(DRESPRECIO ,2) as total2, '10' as ELIVA,DRESTIPOHAB as HATIPOHABITACION
            from DETALLERESERVAS 
            inner JOIN TIPOHABITACION ON DRESTIPOHAB = CHID
            inner join TIPOCAMA on DRESTIPOCAMA = TCID
            where " & filtroidrecd & "  AND DRESPREFACTURADA = 1 
            group by DRESIDRESERVA,CHNOMBRE ,TCNOMBRECAMA,DRESPRECIO,DRESHABITACION,DRESTIPOHAB,DRESFECHA

        order by DONUMHABIACION,PRODUCTO"

        ' The IN lists in this query reference the names in parametrosFiltro, so all of them must
        ' be declared.
        Dim SQLCommand As New SqlCommand(sentencia2, Conexion)
        For Each p As KeyValuePair(Of String, String) In parametrosFiltro
            SQLCommand.Parameters.AddWithValue(p.Key, p.Value)
        Next
        Dim dataadapter As New SqlDataAdapter(SQLCommand)
        Dim datasert As New DataTable
        SQLCommand.CommandTimeout = 100
        Try
            dataadapter.Fill(datasert)
        Catch ex As Exception
            MsgBox("No se ha podido obtener los datos de la prefactura de la reserva" + vbLf + ex.Message, vbCritical)
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try
        ' The column indexes below follow the SELECT order: 7 is precio2, 8 is ARTIPOPRODICTO, 9
        ' is TOTAL2, 10 is ELIVA, and 11 is HATIPOHABITACION.
        DataGridVParaFacturar.DataSource = datasert

        '--diseño de las celdas del datagrid
        DataGridVParaFacturar.Columns(0).HeaderText = "Resv"
        DataGridVParaFacturar.Columns(0).Width = 40
        DataGridVParaFacturar.Columns(1).HeaderText = "Habit"
        DataGridVParaFacturar.Columns(1).Width = 40
        DataGridVParaFacturar.Columns(2).HeaderText = "Concepto"
        DataGridVParaFacturar.Columns(2).Width = 340
        DataGridVParaFacturar.Columns(3).HeaderText = "Fecha"
        DataGridVParaFacturar.Columns(3).Width = 80
        DataGridVParaFacturar.Columns(4).HeaderText = "Cant"
        DataGridVParaFacturar.Columns(4).Width = 40
        DataGridVParaFacturar.Columns(5).HeaderText = "Precio"
        DataGridVParaFacturar.Columns(5).Width = 40
        DataGridVParaFacturar.Columns(6).HeaderText = "Total"
        DataGridVParaFacturar.Columns(6).Width = 40
        DataGridVParaFacturar.Columns(7).Visible = False
        DataGridVParaFacturar.Columns(8).Visible = False
        DataGridVParaFacturar.Columns(9).HeaderText = "Total IVA"
        DataGridVParaFacturar.Columns(9).Width = 40
        DataGridVParaFacturar.Columns(10).HeaderText = "IVA"
        DataGridVParaFacturar.Columns(10).Width = 30
        DataGridVParaFacturar.Columns(11).Visible = False

        DataGridVParaFacturar.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridVParaFacturar.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridVParaFacturar.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridVParaFacturar.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridVParaFacturar.Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridVParaFacturar.Columns(9).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridVParaFacturar.Columns(10).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        '----------------------------

        Dim totfac As Decimal = 0
        Dim subfac As Decimal = 0
        Dim ivafac As Decimal = 0

        ' Each row's net and gross are rounded to two places before they are summed, so the labels
        ' add exactly the values shown in the grid. DoEvents keeps the form responsive on large
        ' results.
        For Each row As DataGridViewRow In DataGridVParaFacturar.Rows
            row.Cells("PRECIO").Value = Math.Round(row.Cells("PRECIO").Value, 2)
            row.Cells("total2").Value = Math.Round(row.Cells("total2").Value, 2)
            row.Cells("total").Value = Math.Round(row.Cells("total").Value, 2)

            totfac += row.Cells("total2").Value
            subfac += row.Cells("total").Value
            My.Application.DoEvents()

        Next

        ' The net adds each row's net total at its own rate, and the VAT is the rest of the gross.

        ivafac = totfac - subfac

        ' The gross total is shown unformatted, and net and VAT use N2. For rows with gross 33 and
        ' net 30, the labels read 33, 30.00 and 3.00.
        Labeltotfacf.Text = totfac
        Labelsubfr.Text = String.Format("{0:N2}", subfac)
        Labelivafr.Text = String.Format("{0:N2}", ivafac)


        '--segunda consulta
        Dim sentencia3 As String = ""
        ' Second read: the items still pending, for DataGridPendFact. Rooms come from occupancy
        ' rows with DOIDCLIENTE > 0, joined to their reservation nights that are not yet marked,
        ' with one row per night. Extras must be unmarked, priced (or product 359) and tied to a
        ' room. This result has no HATIPOHABITACION column, so index 10 here is ELIVA.
        sentencia3 = "select distinct DOIDRESERVA, DONUMHABIACION, CHNOMBRE AS PRODUCTO,max(DRESFECHA) as Fecha,  COUNT(distinct DONUMHABIACION) * COUNT(distinct DRESFECHA) as CANTIDAD
            ,round((DRESPRECIO / 1.1) ,2) as Precio
            ,(COUNT(distinct DRESFECHA) * COUNT(distinct DONUMHABIACION)) * round((DRESPRECIO / 1.1),2) as total,DRESPRECIO as precio2, 0 as ARTIPOPRODICTO
            ,(COUNT(distinct DRESFECHA) * COUNT(distinct DONUMHABIACION)) * round(DRESPRECIO ,2) as total2, '10' as ELIVA
            from DETALLEOCUPACION 
            inner JOIN HABITACIONES ON HANUMEROHAB = DONUMHABIACION
            inner JOIN TIPOHABITACION ON HATIPOHABITACION = CHID
            inner join DETALLERESERVAS on DOIDRESERVA = DRESIDRESERVA and DRESHABITACION = DONUMHABIACION
            where " & filtroidre & " and DOIDCLIENTE > 0 AND DRESPREFACTURADA = 0
            group by DOIDRESERVA,DONUMHABIACION,CHNOMBRE ,DRESPRECIO,DRESFECHA
		union all

		select ARRESERVA, ARHABITACION as DONUMHABIACION,Nombre + ' (' + trim(cast(ARFECHA as char)) + ')' as PRODUCTO,FORMAT(ARFECHA, 'dd/MM/yyyy') as Fecha,sum(ARCANTIDAD) AS CANTIDAD,
        round((ARPRECIO / (1 + ( CAST(ARIVA AS DECIMAL(10,1)) / 100))) ,2) as Precio,round( (sum(ARCANTIDAD)  * (ARPRECIO / (1 + ( CAST(ARIVA AS DECIMAL(10,1)) / 100)))) ,2) AS TOTAL,
		ARPRECIO as precio2 ,ARTIPOPRODICTO,round( (sum(ARCANTIDAD)  * ARPRECIO ) ,2) AS TOTAL2 , '10' as ELIVA    
        FROM SHERCOGESTIONHOTEL.dbo.EXTRASRESERVA
        inner join TPVHOSPEDERIA.dbo.Productos on ARTIPOPRODICTO = IDProducto
        --inner join DETALLEOCUPACION on DOIDRESERVA = ARRESERVA and DONUMHABIACION = ARHABITACION
        where " & filtroidreap & " AND ARPREFACTURADA = 0 and (ARPRECIO > 0 or ARTIPOPRODICTO = 359) and ARHABITACION is not null
        group by ARRESERVA, ARHABITACION,Nombre,ARFECHA,ARCANTIDAD,ARPRECIO,ARIVA,ARTIPOPRODICTO
        order by DONUMHABIACION,PRODUCTO"

        ' This query reuses the same parameter names and values as the first read.
        Dim SQLCommand3 As New SqlCommand(sentencia3, Conexion)
        For Each p As KeyValuePair(Of String, String) In parametrosFiltro
            SQLCommand3.Parameters.AddWithValue(p.Key, p.Value)
        Next
        Dim dataadapter3 As New SqlDataAdapter(SQLCommand3)
        Dim datasert3 As New DataTable
        SQLCommand3.CommandTimeout = 100
        Try
            dataadapter3.Fill(datasert3)
        Catch ex As Exception
            MsgBox("No se ha podido obtener los datos de la factura de la reserva" + vbLf + ex.Message, vbCritical)
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try

        ' Column indexing throws if the result has fewer columns than expected. The catch reports
        ' that and stops before the totals are computed.
        Try
            DataGridPendFact.DataSource = datasert3

            '--diseño de las celdas del datagrid
            DataGridPendFact.Columns(0).HeaderText = "Resv"
            DataGridPendFact.Columns(0).Width = 40
            DataGridPendFact.Columns(1).HeaderText = "Habit"
            DataGridPendFact.Columns(1).Width = 40
            DataGridPendFact.Columns(2).HeaderText = "Concepto"
            DataGridPendFact.Columns(2).Width = 340
            DataGridPendFact.Columns(3).HeaderText = "Fecha"
            DataGridPendFact.Columns(3).Width = 80
            DataGridPendFact.Columns(4).HeaderText = "Cant"
            DataGridPendFact.Columns(4).Width = 40
            DataGridPendFact.Columns(5).HeaderText = "Precio"
            DataGridPendFact.Columns(5).Width = 40
            DataGridPendFact.Columns(6).HeaderText = "Total"
            DataGridPendFact.Columns(6).Width = 40
            DataGridPendFact.Columns(7).Visible = False
            DataGridPendFact.Columns(8).Visible = False
            DataGridPendFact.Columns(9).HeaderText = "Total IVA"
            DataGridPendFact.Columns(9).Width = 40
            DataGridPendFact.Columns(10).Visible = False
        Catch ex As Exception
            MsgBox("No se ha podido obtener los datos de la factura de la reserva" + vbLf + ex.Message, vbCritical)
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try

        DataGridPendFact.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridPendFact.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridPendFact.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridPendFact.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridPendFact.Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridPendFact.Columns(9).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        '----------------------------

        Dim totfacp As Decimal = 0
        Dim subfacp As Decimal = 0
        Dim ivafacp As Decimal = 0

        ' Pending totals are built the same way as the pre-invoiced ones: round each row to two
        ' places, then sum gross and net.
        For Each row As DataGridViewRow In DataGridPendFact.Rows
            row.Cells("PRECIO").Value = Math.Round(row.Cells("PRECIO").Value, 2)
            row.Cells("total2").Value = Math.Round(row.Cells("total2").Value, 2)
            row.Cells("total").Value = Math.Round(row.Cells("total").Value, 2)


            totfacp += row.Cells("total2").Value
            subfacp += row.Cells("total").Value
            My.Application.DoEvents()

        Next

        ' The pending net adds each row's net total at its own rate.

        ivafacp = totfacp - subfacp

        ' For pending rows, VAT is the gross total minus the summed net.
        Labeltotp.Text = totfacp
        Labelsubpd.Text = String.Format("{0:N2}", subfacp)
        Labelivapd.Text = String.Format("{0:N2}", ivafacp)

        '--tercera consulta

        Dim sentencia4 As String = ""
        ' Already pre-invoiced items. Reservation details join on both reservation and room, so each
        ' occupancy row pairs only with the marked nights of its own room. Extras must
        ' have a matching occupancy row, and they have no price filter.
        sentencia4 = "select distinct DOIDRESERVA, DONUMHABIACION, CHNOMBRE AS PRODUCTO,max(DRESFECHA) as Fecha,  COUNT(distinct DONUMHABIACION) * COUNT(distinct DRESFECHA) as CANTIDAD
            ,round((DRESPRECIO / 1.1) ,2) as Precio
            ,(COUNT(distinct DRESFECHA) * COUNT(distinct DONUMHABIACION)) * round((DRESPRECIO / 1.1),2) as total,DRESPRECIO as precio2, 0 as ARTIPOPRODICTO
            ,(COUNT(distinct DRESFECHA) * COUNT(distinct DONUMHABIACION)) * round(DRESPRECIO ,2) as total2, '10' as ELIVA   
            from DETALLEOCUPACION 
            inner JOIN HABITACIONES ON HANUMEROHAB = DONUMHABIACION
            inner JOIN TIPOHABITACION ON HATIPOHABITACION = CHID
            inner join DETALLERESERVAS on DOIDRESERVA = DRESIDRESERVA and DRESHABITACION = DONUMHABIACION
            where " & filtroidre & " and DOIDCLIENTE > 0 AND DRESPREFACTURADA = 1
            group by DOIDRESERVA,DONUMHABIACION,CHNOMBRE ,DRESPRECIO,DRESFECHA
		union all

		select ARRESERVA, ARHABITACION as DONUMHABIACION,Nombre + ' (' + trim(cast(ARFECHA as char)) + ')' as PRODUCTO,FORMAT(ARFECHA, 'dd/MM/yyyy') as Fecha,sum(ARCANTIDAD) AS CANTIDAD,
        round((ARPRECIO / (1 + ( CAST(ARIVA AS DECIMAL(10,1)) / 100))) ,2) as Precio,round( (sum(ARCANTIDAD)  * (ARPRECIO / (1 + ( CAST(ARIVA AS DECIMAL(10,1)) / 100)))) ,2) AS TOTAL,
		ARPRECIO as precio2 ,ARTIPOPRODICTO,round( (sum(ARCANTIDAD)  * ARPRECIO ) ,2) AS TOTAL2 , '10' as ELIVA       
        FROM SHERCOGESTIONHOTEL.dbo.EXTRASRESERVA
        inner join TPVHOSPEDERIA.dbo.Productos on ARTIPOPRODICTO = IDProducto
        inner join (select distinct DOIDRESERVA, DONUMHABIACION from DETALLEOCUPACION) OCU on OCU.DOIDRESERVA = ARRESERVA and OCU.DONUMHABIACION = ARHABITACION
        where " & filtroidreap & " AND ARPREFACTURADA = 1
        group by ARRESERVA, ARHABITACION,Nombre,ARFECHA,ARCANTIDAD,ARPRECIO,ARIVA,ARTIPOPRODICTO
        order by DONUMHABIACION,PRODUCTO"

        ' Third read: the same filters, but only items already marked. Its grid gets no column
        ' layout and no totals.
        Dim SQLCommand4 As New SqlCommand(sentencia4, Conexion)
        For Each p As KeyValuePair(Of String, String) In parametrosFiltro
            SQLCommand4.Parameters.AddWithValue(p.Key, p.Value)
        Next
        Dim dataadapter4 As New SqlDataAdapter(SQLCommand4)
        Dim datasert4 As New DataTable
        SQLCommand4.CommandTimeout = 100
        Try
            dataadapter4.Fill(datasert4)
        Catch ex As Exception
            MsgBox("No se ha podido obtener los datos de la prefactura de la reserva" + vbLf + ex.Message, vbCritical)
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try
        ' On success the cursor is reset only here. Each failed read resets it before exiting.
        Me.Cursor = Cursors.Default

        DataGridVParaFacturar2.DataSource = datasert4

        ' Closing here releases the connection before the Using block disposes it.
        Conexion.Close()
        End Using


    End Sub

    ''' <summary>
    ''' Splits comma-separated input into one named parameter per piece and returns the names joined
    ''' for an IN list. Names are "@" plus the prefix plus the count so far, so they are unique
    ''' within one call. Two calls with different prefixes can share one list without clashing.
    ''' Values stay strings, and an empty piece such as the one after "12," becomes an empty value.
    ''' </summary>
    Private Shared Function ListaParametros(texto As String, prefijo As String, parametros As List(Of KeyValuePair(Of String, String))) As String
        Dim nombres As New List(Of String)
        For Each valor As String In texto.Split(","c)
            Dim nombre As String = "@" & prefijo & nombres.Count
            nombres.Add(nombre)
            parametros.Add(New KeyValuePair(Of String, String)(nombre, valor.Trim))
        Next
        Return String.Join(",", nombres)
    End Function

End Class
