' Moves selected pending charges of a hotel reservation onto its pre-invoice, then reloads three
' grids from the database. The click handler flags each selected pending row as pre-invoiced. Room
' nights are flagged in DETALLERESERVAS and extras in EXTRASRESERVA. It then rebuilds the filter
' from the reservation and room text boxes and runs three union queries over one open connection:
' pre-invoiced lines, still-pending lines, and the pre-invoiced account. CondicionInParametros
' writes IN clauses with numbered placeholders and AñadirParametrosIn binds values to those same
' names, so both must get the same text and prefix. The shared Sumando flag blocks re-entry while
' totals are summed.
Imports System.Data.SqlClient
Imports System.Drawing.Text
Imports System.Runtime.InteropServices
Imports System.Windows.Forms.DataVisualization.Charting
Imports iTextSharp.text
Imports iTextSharp.text.pdf

Partial Public Class FacturarSalones
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Click handler that flags the selected pending rows and then refreshes the pre-invoice,
    ''' pending and account grids, plus the totals labels for the first two.
    ''' </summary>
    Private Sub PictureBoxañañ_Click(sender As Object, e As EventArgs) Handles PictureBoxañañ.Click
        ' Sumando is True only while the total loops below run. Those loops call DoEvents, so a
        ' click handled during them returns here without touching any data.
        If Sumando Then Exit Sub
        Dim reserva As Integer = 0
        Dim habit As String = ""
        Dim concepto As String = ""
        Dim Fecha As String = ""
        Dim cant As Integer = 0

        Dim precio As Decimal = 0.0
        Dim producto As Integer = 0
        Dim total As Decimal = 0.0


        ' At least one filter is required. With both boxes empty, the WHERE clauses built below
        ' would start directly with AND.
        If TextBoxnumres.Text.Trim = "" And TextBoxhabcd.Text.Trim = "" Then
            MsgBox("no hay reserva ni habitación. Es necesario poner uno de esos dos campos", vbCritical)
            Exit Sub
        End If

        ' One connection serves the flagging updates and all three queries, and every early exit
        ' leaves through Using, which closes it.
        Using sqlcon As New SqlConnection(CadenaConexionPrivaviaH)
        sqlcon.Open()
        If sqlcon.State = ConnectionState.Open Then
        Else
            MsgBox("No se ha podido conectar al servidor", vbCritical)
            Exit Sub
        End If

        ' Each selected pending row is flagged in the database. Cell values are trimmed to text
        ' and converted into the typed locals above.
        For Each row As DataGridViewRow In DataGridPendFact.SelectedRows
            reserva = Trim(row.Cells("DOIDRESERVA").Value)
            habit = Trim(row.Cells("DONUMHABIACION").Value)
            concepto = Trim(row.Cells("PRODUCTO").Value)
            cant = Trim(row.Cells("CANTIDAD").Value)
            precio = Trim(row.Cells("Precio").Value)
            total = Trim(row.Cells("TOTAL").Value)
            Fecha = Trim(row.Cells("fecha").Value)
            producto = Trim(row.Cells("ARTIPOPRODICTO").Value)
            Dim sqltext As String = ""
            ' ARTIPOPRODICTO is 0 on night rows, because the pending query emits 0 for them, and
            ' holds a product id on extra rows. This choice picks which table gets flagged.
            If producto = 0 Then
                ' When checked, only the night on the row's date is marked. Otherwise every pending night
                ' of that room in the reservation is marked at once.
                If CheckBoxsepfech.Checked = True Then
                    sqltext = "update DETALLERESERVAS set DRESPREFACTURADA = 1 where DRESIDRESERVA = @reserva and DRESHABITACION = @habit and dresfecha = @fecha"
                Else
                    sqltext = "update DETALLERESERVAS set DRESPREFACTURADA = 1 where DRESIDRESERVA = @reserva and DRESHABITACION = @habit and DRESPREFACTURADA = 0"
                End If
            Else
                ' An extra is matched by reservation, room, date and product, so every matching
                ' line for that day and product is flagged together.
                sqltext = "update EXTRASRESERVA set ARPREFACTURADA = 1
            where ARRESERVA = @reserva and ARHABITACION = @habit and ARFECHA = @fecha and ARTIPOPRODICTO = @producto"
            End If
            ' All four parameters are added to whichever statement was chosen; those the text does
            ' not name go unused.
            Dim sqlcom As New SqlCommand(sqltext, sqlcon)
            sqlcom.Parameters.AddWithValue("@reserva", reserva)
            sqlcom.Parameters.AddWithValue("@habit", habit)
            sqlcom.Parameters.AddWithValue("@fecha", Fecha)
            sqlcom.Parameters.AddWithValue("@producto", producto)
            ' Fill executes the UPDATE; no result set comes back, so sqltab stays empty. If a
            ' later row fails, rows flagged in earlier iterations stay flagged.
            Dim sqlada As New SqlDataAdapter(sqlcom)
            Dim sqltab As New DataTable
            sqlcom.CommandTimeout = 100
            Try
                sqlada.Fill(sqltab)
            Catch ex As Exception
                MsgBox("No se ha podido obtener los datos de la factura de la reserva" & vbLf & ex.Message, vbCritical)
                Me.Cursor = Cursors.Default
                Exit Sub
            End Try
        Next
        ' The handled rows come off the pending grid on screen; that grid is rebound from the
        ' database further down.
        For Each OBJE As DataGridViewRow In DataGridPendFact.SelectedRows
            DataGridPendFact.Rows.Remove(DataGridPendFact.SelectedRows(0))
        Next

        Dim PRIMERACONDI As String = ""
        Dim PRIMERACONDIDetReserv As String = ""

        Dim SEGUNDACONDIextraReservas As String = ""

        Dim SEGUNDACONDIDetReserv As String = ""
        ' tercialid and tercialid2 hold the room condition written for the occupancy column and
        ' the extras column respectively.
        Dim tercialid As String = ""
        Dim tercialid2 As String = ""

        If TextBoxnumres.Text.Trim = "" And TextBoxhabcd.Text.Trim = "" Then
            MsgBox("no hay reserva ni habitación. Es necesario poner uno de esos dos campos", vbCritical)
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor

        ' Each box may hold a comma list. The same condition is built once per column name the
        ' queries use. Example: reservation text 12,15 gives DOIDRESERVA in (@res0,@res1).
        If TextBoxnumres.Text.Trim <> "" Then
            PRIMERACONDI = CondicionInParametros("DOIDRESERVA", TextBoxnumres.Text.Trim, "res")
            SEGUNDACONDIextraReservas = CondicionInParametros("ARRESERVA", TextBoxnumres.Text.Trim, "res")
            PRIMERACONDIDetReserv = CondicionInParametros("DRESIDRESERVA", TextBoxnumres.Text.Trim, "res")
        End If
        If TextBoxhabcd.Text.Trim <> "" Then
            tercialid = CondicionInParametros("DONUMHABIACION", TextBoxhabcd.Text.Trim, "hab")
            tercialid2 = CondicionInParametros("ARHABITACION", TextBoxhabcd.Text.Trim, "hab")
            SEGUNDACONDIDetReserv = CondicionInParametros("DRESHABITACION", TextBoxhabcd.Text.Trim, "hab")
        End If
        ' With both boxes filled, the reservation and room conditions are joined with and, so a
        ' line must match both.
        If TextBoxnumres.Text.Trim <> "" And TextBoxhabcd.Text.Trim <> "" Then
            PRIMERACONDI = PRIMERACONDI & " and " & tercialid
            SEGUNDACONDIextraReservas = SEGUNDACONDIextraReservas & " and " & tercialid2
            PRIMERACONDIDetReserv = PRIMERACONDIDetReserv & " and " & SEGUNDACONDIDetReserv
        End If
        ' With only the room box filled, the room condition takes the place of the reservation one
        ' in all three variables.
        If TextBoxnumres.Text.Trim = "" And TextBoxhabcd.Text.Trim <> "" Then
            PRIMERACONDI = tercialid
            SEGUNDACONDIextraReservas = tercialid2
            PRIMERACONDIDetReserv = SEGUNDACONDIDetReserv
        End If

        Dim tot As String = ""

        ' Pre-invoiced lines. Extras get their net price by dividing the gross by 1 plus ARIVA
        ' percent, e.g. 12.10 at 21 gives 10.00. Nights divide by 1.1, matching their fixed ELIVA
        ' of 10, e.g. 110.00 gives 100.00. The grid setup below addresses columns by position, so
        ' the SELECT order (reservation first, room type twelfth) must stay as is.
        tot = "		select ARRESERVA as DRESIDRESERVA, ARHABITACION as DONUMHABIACION,Nombre + ' (' + trim(cast(ARFECHA as char)) + ')' as PRODUCTO,FORMAT(ARFECHA, 'dd/MM/yyyy') as Fecha,sum(ARCANTIDAD) AS CANTIDAD,
        round((ARPRECIO / (1 + ( CAST(ARIVA AS DECIMAL(10,1)) / 100))) ,2) as Precio,round( (sum(ARCANTIDAD)  * (ARPRECIO / (1 + ( CAST(ARIVA AS DECIMAL(10,1)) / 100)))) ,2) AS TOTAL,
		ARPRECIO as precio2 ,ARTIPOPRODICTO,round( (sum(ARCANTIDAD)  * ARPRECIO ) ,2) AS TOTAL2 , ARIVA as ELIVA ,'0' as HATIPOHABITACION   
        FROM SHERCOGESTIONHOTEL.dbo.EXTRASRESERVA
        inner join TPVHOSPEDERIA.dbo.Productos on ARTIPOPRODICTO = IDProducto
        where " & SEGUNDACONDIextraReservas & " AND ARPREFACTURADA = 1 and ARPRECIO > 0
        group by ARRESERVA, ARHABITACION,Nombre,ARFECHA,ARCANTIDAD,ARPRECIO,ARIVA,ARTIPOPRODICTO

		union all

		select distinct DRESIDRESERVA, DRESHABITACION as DONUMHABIACION, CHNOMBRE AS PRODUCTO,DRESFECHA as Fecha,  COUNT(distinct DRESFECHA) as CANTIDAD
            ,round((DRESPRECIO / 1.1) ,2) as Precio
            ,( COUNT(distinct DRESFECHA)) * round((DRESPRECIO / 1.1),2) as total,DRESPRECIO as precio2, 0 as ARTIPOPRODICTO
            ,( COUNT(distinct DRESFECHA)) * round(DRESPRECIO ,2) as total2, '10' as ELIVA,DRESTIPOHAB as HATIPOHABITACION
            from DETALLERESERVAS 
            inner JOIN TIPOHABITACION ON DRESTIPOHAB = CHID
            inner join TIPOCAMA on DRESTIPOCAMA = TCID
            where " & PRIMERACONDIDetReserv & "  AND DRESPREFACTURADA = 1 
            group by DRESIDRESERVA,CHNOMBRE ,TCNOMBRECAMA,DRESPRECIO,DRESHABITACION,DRESTIPOHAB,DRESFECHA

        order by DONUMHABIACION,PRODUCTO"
        Dim sqlcomPreFact As New SqlCommand(tot, sqlcon)
        ' Both lists bind onto the same command. An empty box adds no parameters, which matches
        ' its condition having been left out of the text.
        AñadirParametrosIn(sqlcomPreFact, TextBoxnumres.Text.Trim, "res")
        AñadirParametrosIn(sqlcomPreFact, TextBoxhabcd.Text.Trim, "hab")
        Dim sqladaPreFact As New SqlDataAdapter(sqlcomPreFact)
        Dim sqltabPreFact As New DataTable
        sqlcomPreFact.CommandTimeout = 100
        Try
            sqladaPreFact.Fill(sqltabPreFact)
        Catch ex As Exception
            MsgBox("No se ha podido obtener los datos de la prefactura de la reserva" & vbLf & ex.Message, vbCritical)
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try


        ' Indexes follow the SELECT order: 7 is the gross unit price and 8 the product type, both
        ' hidden; 9 is the gross total, 10 the VAT rate and 11 the room type.
        DataGridVParaFacturar.DataSource = sqltabPreFact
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
        DataGridVParaFacturar.Columns(0).DefaultCellStyle.Alignment =
                        DataGridViewContentAlignment.
                            MiddleCenter
        DataGridVParaFacturar.Columns(1).DefaultCellStyle.Alignment =
                        DataGridViewContentAlignment.
                            MiddleCenter
        DataGridVParaFacturar.Columns(4).DefaultCellStyle.Alignment =
                       DataGridViewContentAlignment.
                           MiddleCenter
        DataGridVParaFacturar.Columns(5).DefaultCellStyle.Alignment =
                       DataGridViewContentAlignment.
                           MiddleRight
        DataGridVParaFacturar.Columns(6).DefaultCellStyle.Alignment =
                       DataGridViewContentAlignment.
                           MiddleRight
        DataGridVParaFacturar.Columns(9).DefaultCellStyle.Alignment =
                     DataGridViewContentAlignment.
                           MiddleRight
        DataGridVParaFacturar.Columns(10).DefaultCellStyle.Alignment =
                     DataGridViewContentAlignment.
                           MiddleCenter

        Dim sumhotel As Decimal = 0.0
        Dim sumbase As Decimal = 0.0
        Dim sumiva As Decimal = 0.0
        ' Set before the loop so that DoEvents cannot let another click re-enter this handler
        ' mid-sum.
        Sumando = True
        For Each row As DataGridViewRow In DataGridVParaFacturar.Rows
            ' Rounding is applied to the bound table's cells before summing. TOTAL2, the gross
            ' amount, and TOTAL, the net amount, are what get added up.
            row.Cells("PRECIO").Value =
Math.Round(row.Cells("PRECIO").Value, 2)
            row.Cells("total2").Value =
Math.Round(row.Cells("total2").Value, 2)
            row.Cells("total").Value =
Math.Round(row.Cells("total").Value, 2)
            sumhotel = sumhotel + row.Cells("total2").Value
            sumbase = sumbase + row.Cells("total").Value

            My.Application.DoEvents()
        Next
        Sumando = False
        ' The base is the sum of the net totals, each row at its own VAT rate, and the VAT is the
        ' remainder. Example: 220.00 gross with 200.00 net gives VAT of 20.00.
        sumiva = sumhotel - sumbase

        ' The gross total goes to its label through default Decimal-to-text conversion, while base
        ' and VAT use N2 formatting.
        Labeltotfacf.Text = sumhotel
        Labelsubfr.Text = String.Format("{0:N2}", sumbase)
        Labelivafr.Text = String.Format("{0:N2}", sumiva)



        Dim tote As String = ""

        ' Pending lines. Nights come from occupancy rows with a client, joined to their
        ' reservation detail. They are grouped per room and date, so each row counts one room and
        ' one night, and Fecha is that night. Extras show ELIVA as 10 in every row, but their net
        ' split still uses ARIVA. The next click reads ARTIPOPRODICTO and fecha from these rows.
        tote = "select distinct DOIDRESERVA, DONUMHABIACION, CHNOMBRE AS PRODUCTO,max(DRESFECHA) as Fecha,  COUNT(distinct DONUMHABIACION) * COUNT(distinct DRESFECHA) as CANTIDAD
            ,round((DRESPRECIO / 1.1) ,2) as Precio
            ,(COUNT(distinct DRESFECHA) * COUNT(distinct DONUMHABIACION)) * round((DRESPRECIO / 1.1),2) as total,DRESPRECIO as precio2, 0 as ARTIPOPRODICTO
            ,(COUNT(distinct DRESFECHA) * COUNT(distinct DONUMHABIACION)) * round(DRESPRECIO ,2) as total2, '10' as ELIVA
            from DETALLEOCUPACION 
            inner JOIN HABITACIONES ON HANUMEROHAB = DONUMHABIACION
            inner JOIN TIPOHABITACION ON HATIPOHABITACION = CHID
            inner join DETALLERESERVAS on DOIDRESERVA = DRESIDRESERVA and DRESHABITACION = DONUMHABIACION
            where " & PRIMERACONDI & " and DOIDCLIENTE > 0 AND DRESPREFACTURADA = 0
            group by DOIDRESERVA,DONUMHABIACION,CHNOMBRE ,DRESPRECIO,DRESFECHA
		union all

		select ARRESERVA, ARHABITACION as DONUMHABIACION,Nombre + ' (' + trim(cast(ARFECHA as char)) + ')' as PRODUCTO,FORMAT(ARFECHA, 'dd/MM/yyyy') as Fecha,sum(ARCANTIDAD) AS CANTIDAD,
        round((ARPRECIO / (1 + ( CAST(ARIVA AS DECIMAL(10,1)) / 100))) ,2) as Precio,round( (sum(ARCANTIDAD)  * (ARPRECIO / (1 + ( CAST(ARIVA AS DECIMAL(10,1)) / 100)))) ,2) AS TOTAL,
		ARPRECIO as precio2 ,ARTIPOPRODICTO,round( (sum(ARCANTIDAD)  * ARPRECIO ) ,2) AS TOTAL2 , '10' as ELIVA    
        FROM SHERCOGESTIONHOTEL.dbo.EXTRASRESERVA
        inner join TPVHOSPEDERIA.dbo.Productos on ARTIPOPRODICTO = IDProducto
        --inner join DETALLEOCUPACION on DOIDRESERVA = ARRESERVA and DONUMHABIACION = ARHABITACION
        where " & SEGUNDACONDIextraReservas & " AND ARPREFACTURADA = 0 and ARPRECIO > 0 and ARHABITACION is not null
        group by ARRESERVA, ARHABITACION,Nombre,ARFECHA,ARCANTIDAD,ARPRECIO,ARIVA,ARTIPOPRODICTO
        order by DONUMHABIACION,PRODUCTO"
        Dim sqlcomCLIRES As New SqlCommand(tote, sqlcon)
        ' Same binding as the pre-invoice query, since this WHERE text is built from the same
        ' conditions and placeholder names.
        AñadirParametrosIn(sqlcomCLIRES, TextBoxnumres.Text.Trim, "res")
        AñadirParametrosIn(sqlcomCLIRES, TextBoxhabcd.Text.Trim, "hab")


        Dim sqladaCLIRES As New SqlDataAdapter(sqlcomCLIRES)
        Dim sqltabCLIRES As New DataTable
        sqlcomCLIRES.CommandTimeout = 100
        Try
            sqladaCLIRES.Fill(sqltabCLIRES)
        Catch ex As Exception
            MsgBox("No se ha podido obtener los datos de la factura de la reserva" & vbLf & ex.Message, vbCritical)
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try

        ' This result has eleven columns, one fewer than the pre-invoice, so index 10 here is
        ' ELIVA and is hidden rather than labelled.
        Try
            DataGridPendFact.DataSource = sqltabCLIRES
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
            MsgBox("No se ha podido obtener los datos de la factura de la reserva" & vbLf & ex.Message, vbCritical)
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try
        DataGridPendFact.Columns(0).DefaultCellStyle.Alignment =
                        DataGridViewContentAlignment.
                            MiddleCenter
        DataGridPendFact.Columns(1).DefaultCellStyle.Alignment =
                        DataGridViewContentAlignment.
                            MiddleCenter
        DataGridPendFact.Columns(4).DefaultCellStyle.Alignment =
                       DataGridViewContentAlignment.
                           MiddleCenter
        DataGridPendFact.Columns(5).DefaultCellStyle.Alignment =
                       DataGridViewContentAlignment.
                           MiddleRight
        DataGridPendFact.Columns(6).DefaultCellStyle.Alignment =
                       DataGridViewContentAlignment.
                           MiddleRight

        DataGridPendFact.Columns(9).DefaultCellStyle.Alignment =
                     DataGridViewContentAlignment.
                           MiddleRight
        Dim sumhotelpend As Decimal = 0.0
        Dim sumbasepend As Decimal = 0.0
        Dim sumivapend As Decimal = 0.0
        ' Same rounding and summing pass as for the pre-invoice grid, now over the pending rows,
        ' with the same re-entry guard.
        Sumando = True
        For Each row As DataGridViewRow In DataGridPendFact.Rows
            row.Cells("PRECIO").Value =
Math.Round(row.Cells("PRECIO").Value, 2)
            row.Cells("total2").Value =
Math.Round(row.Cells("total2").Value, 2)
            row.Cells("total").Value =
Math.Round(row.Cells("total").Value, 2)
            sumhotelpend = sumhotelpend + row.Cells("total2").Value
            sumbasepend = sumbasepend + row.Cells("total").Value

            My.Application.DoEvents()
        Next
        Sumando = False
        ' Same split as for the pre-invoiced totals: the base is the sum of the net totals, and
        ' the VAT is the remainder.
        sumivapend = sumhotelpend - sumbasepend
        ' As above, the gross total uses default conversion while base and VAT are formatted with
        ' two decimals.
        Labeltotp.Text = sumhotelpend
        Labelsubpd.Text = String.Format("{0:N2}", sumbasepend)
        Labelivapd.Text = String.Format("{0:N2}", sumivapend)

        Dim totacta As String = ""

        ' This is the pre-invoiced account. DETALLERESERVAS is joined on reservation and room, so
        ' each flagged night is listed under its own room. Extras here
        ' also require a matching occupancy.
        totacta = "select distinct DOIDRESERVA, DONUMHABIACION, CHNOMBRE AS PRODUCTO,max(DRESFECHA) as Fecha,  COUNT(distinct DONUMHABIACION) * COUNT(distinct DRESFECHA) as CANTIDAD
            ,round((DRESPRECIO / 1.1) ,2) as Precio
            ,(COUNT(distinct DRESFECHA) * COUNT(distinct DONUMHABIACION)) * round((DRESPRECIO / 1.1),2) as total,DRESPRECIO as precio2, 0 as ARTIPOPRODICTO
            ,(COUNT(distinct DRESFECHA) * COUNT(distinct DONUMHABIACION)) * round(DRESPRECIO ,2) as total2, '10' as ELIVA   
            from DETALLEOCUPACION 
            inner JOIN HABITACIONES ON HANUMEROHAB = DONUMHABIACION
            inner JOIN TIPOHABITACION ON HATIPOHABITACION = CHID
            inner join DETALLERESERVAS on DOIDRESERVA = DRESIDRESERVA and DRESHABITACION = DONUMHABIACION
            where " & PRIMERACONDI & " and DOIDCLIENTE > 0 AND DRESPREFACTURADA = 1
            group by DOIDRESERVA,DONUMHABIACION,CHNOMBRE ,DRESPRECIO,DRESFECHA
		union all

		select ARRESERVA, ARHABITACION as DONUMHABIACION,Nombre + ' (' + trim(cast(ARFECHA as char)) + ')' as PRODUCTO,FORMAT(ARFECHA, 'dd/MM/yyyy') as Fecha,sum(ARCANTIDAD) AS CANTIDAD,
        round((ARPRECIO / (1 + ( CAST(ARIVA AS DECIMAL(10,1)) / 100))) ,2) as Precio,round( (sum(ARCANTIDAD)  * (ARPRECIO / (1 + ( CAST(ARIVA AS DECIMAL(10,1)) / 100)))) ,2) AS TOTAL,
		ARPRECIO as precio2 ,ARTIPOPRODICTO,round( (sum(ARCANTIDAD)  * ARPRECIO ) ,2) AS TOTAL2 , '10' as ELIVA       
        FROM SHERCOGESTIONHOTEL.dbo.EXTRASRESERVA
        inner join TPVHOSPEDERIA.dbo.Productos on ARTIPOPRODICTO = IDProducto
        inner join (select distinct DOIDRESERVA, DONUMHABIACION from DETALLEOCUPACION) OCU on OCU.DOIDRESERVA = ARRESERVA and OCU.DONUMHABIACION = ARHABITACION
        where " & SEGUNDACONDIextraReservas & " AND ARPREFACTURADA = 1
        group by ARRESERVA, ARHABITACION,Nombre,ARFECHA,ARCANTIDAD,ARPRECIO,ARIVA,ARTIPOPRODICTO
        order by DONUMHABIACION,PRODUCTO"
        ' Bound with the same parameter names as the other two queries, because its WHERE text
        ' reuses the same condition strings.
        Dim sqlcomCLIRESFAC As New SqlCommand(totacta, sqlcon)
        AñadirParametrosIn(sqlcomCLIRESFAC, TextBoxnumres.Text.Trim, "res")
        AñadirParametrosIn(sqlcomCLIRESFAC, TextBoxhabcd.Text.Trim, "hab")


        Dim sqladaCLIRESFAC As New SqlDataAdapter(sqlcomCLIRESFAC)
        Dim sqltabCLIRESFAC As New DataTable
        sqlcomCLIRESFAC.CommandTimeout = 100
        Try
            sqladaCLIRESFAC.Fill(sqltabCLIRESFAC)
        Catch ex As Exception
            MsgBox("No se ha podido obtener los datos de la prefactura de la reserva" & vbLf & ex.Message, vbCritical)
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try

        ' The cursor is reset before the last bind. This grid keeps its default column headers and
        ' widths.
        Me.Cursor = Cursors.Default
        DataGridVParaFacturar2.DataSource = sqltabCLIRESFAC


        ' End Using would also close the connection; this makes the close explicit on the normal
        ' path.
        sqlcon.Close()
        End Using

    End Sub

    Private Function CondicionInParametros(campo As String, valores As String, prefijo As String) As String
        Dim partes() As String = valores.Split(","c)
        Dim nombres(partes.Length - 1) As String
        For i As Integer = 0 To partes.Length - 1
            nombres(i) = "@" & prefijo & i
        Next
        Return " " & campo & " in (" & String.Join(",", nombres) & ")"
    End Function

    Private Sub AñadirParametrosIn(cmd As SqlCommand, valores As String, prefijo As String)
        If valores = "" Then Exit Sub
        Dim partes() As String = valores.Split(","c)
        For i As Integer = 0 To partes.Length - 1
            cmd.Parameters.AddWithValue("@" & prefijo & i, partes(i).Trim().Trim("'"c))
        Next
    End Sub

End Class
