' Sends the selected pre-invoiced lines back to pending, then reloads the three billing grids. The
' click handler first clears the pre-invoiced flag in the database for each row selected in
' DataGridVParaFacturar. It then builds reservation and room filters from the two text boxes
' through ListaParametros, whose named parameters are shared by all three reload queries. It
' refills DataGridVParaFacturar2 and DataGridVParaFacturar with lines still flagged and
' DataGridPendFact with unflagged ones, and writes the gross, net and VAT sums of the last two
' into labels.
Imports System.Collections.Generic
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports System.Math
Imports System.Management
Imports Microsoft.VisualBasic.ApplicationServices

Partial Public Class Facturar
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The flag updates run before the three reloads. A moved line therefore drops out of the
    ''' flagged grids in this same click, and it shows up in the pending grid when it meets that
    ''' query's joins.
    ''' </summary>
    Private Sub PictureBoxañel_Click(sender As Object, e As EventArgs) Handles PictureBoxañel.Click
        Dim numreserva As Integer = 0
        Dim tipoprodu As Integer = 0
        Dim Fecharef As String = ""
        Dim codconcepto As String = ""
        Dim Fecha As String = ""
        Dim habitacion As String = ""
        Dim Cantidad As Integer = 0
        Dim precio As Decimal = 0.0
        Dim habi As String = ""
        Dim Total As Decimal = 0.0
        Dim CADENAcONX As String
        CADENAcONX = CadenaConexionPrivaviaH
        ' At least one filter is required. This check comes before the connection is opened, so
        ' leaving here needs no cleanup.
        If TextBoxnumres.Text.Trim = "" And TextBoxhabcd.Text.Trim = "" Then
            MsgBox("no hay reserva ni habitación. Es necesario poner uno de esos dos campos", vbCritical)
            Exit Sub
        End If
        Dim myConnection As SqlConnection
        myConnection = New SqlConnection(CADENAcONX)
        myConnection.Open()
        If myConnection.State = ConnectionState.Open Then
            Cursor = Cursors.WaitCursor
        Else
            MsgBox("No se ha podido conectar al servidor", vbCritical)
            Exit Sub
        End If
        ' Everything from here on is inside this Try, so each Exit Sub below still runs the
        ' Finally that restores the cursor and closes the connection.
        Try
        ' Counts the selection. With nothing selected, no update runs and the grids are not
        ' reloaded.
        Dim cont As Integer = 0
        For Each row As DataGridViewRow In DataGridVParaFacturar.SelectedRows
            cont = cont + 1
        Next
        If cont = 0 Then
            MsgBox("No se ha seleccionado ningun registro para eliminar", vbCritical)
            Cursor = Cursors.Default
            Exit Sub
        End If
        ' Each selected row gets its own command on the shared connection. No transaction wraps
        ' the loop, so if one command fails, the rows already processed stay updated and the grids
        ' are not reloaded.
        For Each row As DataGridViewRow In DataGridVParaFacturar.SelectedRows
            ' These cell names are the column aliases of the consultapdte query that is bound to
            ' this grid further down, so renaming an alias there breaks these reads. The trimmed
            ' text is converted implicitly into the Integer and Decimal locals.
            numreserva = Trim(row.Cells("DRESIDRESERVA").Value)
            habitacion = Trim(row.Cells("DONUMHABIACION").Value)
            codconcepto = Trim(row.Cells("PRODUCTO").Value)
            Cantidad = Trim(row.Cells("CANTIDAD").Value)
            precio = Trim(row.Cells("Precio").Value)
            Total = Trim(row.Cells("TOTAL").Value)

            habi = Trim(row.Cells("HATIPOHABITACION").Value)
            tipoprodu = Trim(row.Cells("ARTIPOPRODICTO").Value)
            Fecha = Trim(row.Cells("Fecha").Value)

            Dim sql As String = ""
            ' Room lines carry ARTIPOPRODICTO 0, the constant that the room branch of consultapdte
            ' emits. Zero selects the room update, and any other value selects the extras update.
            If tipoprodu = 0 Then

                sql = "update DETALLEOCUPACION 
            set DRESPREFACTURADA = 0
            from DETALLEOCUPACION 
            inner join HABITACIONES on DONUMHABIACION = HANUMEROHAB
            where DOIDRESERVA = " & numreserva & " and DONUMHABIACION = @habitacion "
                ' Clears the flag on every date of that reservation and room in DETALLERESERVAS,
                ' not only on the selected row's date. Selecting one room night therefore moves
                ' all flagged nights of that room back to pending. The reservation number is
                ' concatenated in as an Integer, while the room comes in as a parameter.
                sql = "update DETALLERESERVAS 
            set DRESPREFACTURADA = 0
            from DETALLERESERVAS 
            inner join HABITACIONES on DRESHABITACION = HANUMEROHAB
            where DRESIDRESERVA = " & numreserva & " and DRESHABITACION = @habitacion and DRESPREFACTURADA = 1"
            Else
                ' For extras the match is on reservation, product, room and date, so only that
                ' product's line for that day is cleared. @fecha receives the raw Fecha cell,
                ' which the grid query fills with FORMAT(ARFECHA, 'dd/MM/yyyy') text.
                sql = "update EXTRASRESERVA set ARPREFACTURADA = 0
            where ARRESERVA = " & numreserva & "  and ARTIPOPRODICTO = " & tipoprodu & " and ARHABITACION = @habitacion and ARFECHA = @fecha"
            End If
            Dim database As New SqlCommand(sql, myConnection)
            database.Parameters.AddWithValue("@habitacion", habitacion)
            database.Parameters.AddWithValue("@fecha", row.Cells("Fecha").Value)
            ' Fill is used only to execute the UPDATE. The UPDATE returns no result set, so table
            ' stays empty.
            Dim da As New SqlDataAdapter(database)
            'Declaramos un dataset que recibirá los datos de la consulta a enviar
            Dim table As New DataTable
            database.CommandTimeout = 100

            Try
                da.Fill(table)
            Catch ex As Exception
                MsgBox("No se ha podido obtener los datos de la factura de la reserva" & vbLf & ex.Message, vbCritical)
                Cursor = Cursors.Default

                Exit Sub
            End Try

        Next

        ' Each pass removes whichever row is first in the current selection, so the number of
        ' passes matches the number of rows selected when the loop starts. The grid is rebound to
        ' table2 below, which replaces these rows anyway.
        For Each row As DataGridViewRow In DataGridVParaFacturar.SelectedRows
            DataGridVParaFacturar.Rows.Remove(DataGridVParaFacturar.SelectedRows(0))
        Next
        Dim consultapdte As String
        Dim qq As String
        Dim Consulta As String
        Dim Consultaprefac As String
        Dim condresv As String = ""
        Dim condresc As String = ""
        Dim condresp As String = ""
        Dim condhabt As String = ""
        Dim condhabc As String = ""
        Dim condhabp As String = ""
        ' Filled by ListaParametros with @res0, @res1 and so on, then @hab0, @hab1 and so on. Each
        ' of the three reload commands gets every entry.
        Dim parametrosIn As New Dictionary(Of String, String)
        Cursor = Cursors.WaitCursor
        ' Each text box may hold a comma list. For example, 120, 121 becomes @res0,@res1 and gives
        ' DOIDRESERVA in (@res0,@res1), with matching conditions on the extras and
        ' reservation-detail columns.
        If TextBoxnumres.Text.Trim <> "" Then
            Dim listares As String = ListaParametros(TextBoxnumres.Text.Trim, "res", parametrosIn)
            condresv = " DOIDRESERVA in (" & listares & ")"
            condresc = " ARRESERVA in (" & listares & ")"
            condresp = " DRESIDRESERVA in (" & listares & ")"
        End If
        If TextBoxhabcd.Text.Trim <> "" Then
            Dim listahab As String = ListaParametros(TextBoxhabcd.Text.Trim, "hab", parametrosIn)
            condhabt = " DONUMHABIACION in (" & listahab & ")"
            condhabc = " ARHABITACION in (" & listahab & ")"
            condhabp = " DRESHABITACION in (" & listahab & ")"
        End If
        ' With both boxes filled, each condition requires both the reservation list and the room
        ' list. With only the room box filled, the room conditions stand alone. With only the
        ' reservation box filled, the conditions built above are used as they are.
        If TextBoxnumres.Text.Trim <> "" And TextBoxhabcd.Text.Trim <> "" Then
            condresv = condresv & " and " & condhabt
            condresc = condresc & " and " & condhabc
            condresp = condresp & " and " & condhabp
        End If
        If TextBoxnumres.Text.Trim = "" And TextBoxhabcd.Text.Trim <> "" Then
            condresv = condhabt
            condresc = condhabc
            condresp = condhabp
        End If

        ' Builds the pre-invoiced view. Room lines come from occupancy joined to reservation
        ' details with DRESPREFACTURADA = 1 and DOIDCLIENTE > 0, one line per reservation, room,
        ' type, price and date. Extras with ARPREFACTURADA = 1 are kept only for a reservation and
        ' room that appear in DETALLEOCUPACION.
        qq = ""

        ' DONUMHABIACION is in the GROUP BY, so COUNT(distinct DONUMHABIACION) is 1 in every group
        ' and CANTIDAD is the one night of that date, whatever the guests in the room. For extras, Precio takes the VAT
        ' out at the row's own rate. For example, 12.10 at ARIVA 21 gives 10.00.
        qq = "select distinct DOIDRESERVA, DONUMHABIACION, CHNOMBRE AS PRODUCTO,max(DRESFECHA) as Fecha,  COUNT(distinct DONUMHABIACION) * COUNT(distinct DRESFECHA) as CANTIDAD
            ,round((DRESPRECIO / 1.1) ,2) as Precio
            ,(COUNT(distinct DRESFECHA) * COUNT(distinct DONUMHABIACION)) * round((DRESPRECIO / 1.1),2) as total,DRESPRECIO as precio2, 0 as ARTIPOPRODICTO
            ,(COUNT(distinct DRESFECHA) * COUNT(distinct DONUMHABIACION)) * round(DRESPRECIO ,2) as total2, '10' as ELIVA   
            from DETALLEOCUPACION 
            inner JOIN HABITACIONES ON HANUMEROHAB = DONUMHABIACION
            inner JOIN TIPOHABITACION ON HATIPOHABITACION = CHID
            inner join DETALLERESERVAS on DOIDRESERVA = DRESIDRESERVA and DRESHABITACION = DONUMHABIACION
            where " & condresv & " and DOIDCLIENTE > 0 AND DRESPREFACTURADA = 1
            group by DOIDRESERVA,DONUMHABIACION,CHNOMBRE ,DRESPRECIO,DRESFECHA
		union all

		select ARRESERVA, ARHABITACION as DONUMHABIACION,Nombre + ' (' + trim(cast(ARFECHA as char)) + ')' as PRODUCTO,FORMAT(ARFECHA, 'dd/MM/yyyy') as Fecha,sum(ARCANTIDAD) AS CANTIDAD,
        round((ARPRECIO / (1 + ( CAST(ARIVA AS DECIMAL(10,1)) / 100))) ,2) as Precio,round( (sum(ARCANTIDAD)  * (ARPRECIO / (1 + ( CAST(ARIVA AS DECIMAL(10,1)) / 100)))) ,2) AS TOTAL,
		ARPRECIO as precio2 ,ARTIPOPRODICTO,round( (sum(ARCANTIDAD)  * ARPRECIO ) ,2) AS TOTAL2 , '10' as ELIVA       
        FROM SHERCOGESTIONHOTEL.dbo.EXTRASRESERVA
        inner join TPVHOSPEDERIA.dbo.Productos on ARTIPOPRODICTO = IDProducto
        inner join (select distinct DOIDRESERVA, DONUMHABIACION from DETALLEOCUPACION) OCU on OCU.DOIDRESERVA = ARRESERVA and OCU.DONUMHABIACION = ARHABITACION
        where " & condresc & " AND ARPREFACTURADA = 1
        group by ARRESERVA, ARHABITACION,Nombre,ARFECHA,ARCANTIDAD,ARPRECIO,ARIVA,ARTIPOPRODICTO
        order by DONUMHABIACION,PRODUCTO"
        ' The placeholders inside qq were named by ListaParametros, so their values must come from
        ' that same dictionary.
        Dim databaseaux As New SqlCommand(qq, myConnection)
        For Each p As KeyValuePair(Of String, String) In parametrosIn
            databaseaux.Parameters.AddWithValue(p.Key, p.Value)
        Next
        Dim daaux As New SqlDataAdapter(databaseaux)
        'Declaramos un dataset que recibirá los datos de la consulta a enviar
        Dim tableaux As New DataTable
        databaseaux.CommandTimeout = 100

        Try
            daaux.Fill(tableaux)
        Catch ex As Exception
            MsgBox("No se ha podido obtener los datos de la prefactura de la reserva" & vbLf & ex.Message, vbCritical)
            Cursor = Cursors.Default

            Exit Sub
        End Try

        ' This secondary grid shows the result as returned, with no header setup or totals.
        DataGridVParaFacturar2.DataSource = tableaux

        consultapdte = ""

        ' Loads the same flagged lines for DataGridVParaFacturar, the grid whose selection is read
        ' at the top. Room lines come straight from DETALLERESERVAS with no occupancy join, one
        ' per date, and extras need a price above 0 or product 359. The last column,
        ' HATIPOHABITACION, is the text 0 for extras and the room type for room lines.
        consultapdte = "		select ARRESERVA as DRESIDRESERVA, ARHABITACION as DONUMHABIACION,Nombre + ' (' + trim(cast(ARFECHA as char)) + ')' as PRODUCTO,FORMAT(ARFECHA, 'dd/MM/yyyy') as Fecha,sum(ARCANTIDAD) AS CANTIDAD,
        round((ARPRECIO / (1 + ( CAST(ARIVA AS DECIMAL(10,1)) / 100))) ,2) as Precio,round( (sum(ARCANTIDAD)  * (ARPRECIO / (1 + ( CAST(ARIVA AS DECIMAL(10,1)) / 100)))) ,2) AS TOTAL,
		ARPRECIO as precio2 ,ARTIPOPRODICTO,round( (sum(ARCANTIDAD)  * ARPRECIO ) ,2) AS TOTAL2 , ARIVA as ELIVA,'0' as HATIPOHABITACION    
        FROM SHERCOGESTIONHOTEL.dbo.EXTRASRESERVA
        inner join TPVHOSPEDERIA.dbo.Productos on ARTIPOPRODICTO = IDProducto
        --inner join DETALLEOCUPACION on DOIDRESERVA = ARRESERVA and DONUMHABIACION = ARHABITACION
        where " & condresc & " AND ARPREFACTURADA = 1 and (ARPRECIO > 0 or ARTIPOPRODICTO = 359)
        group by ARRESERVA, ARHABITACION,Nombre,ARFECHA,ARCANTIDAD,ARPRECIO,ARIVA,ARTIPOPRODICTO

		union all

		select distinct DRESIDRESERVA, DRESHABITACION as DONUMHABIACION, CHNOMBRE AS PRODUCTO,DRESFECHA as Fecha,  COUNT(distinct DRESFECHA) as CANTIDAD
            ,round((DRESPRECIO / 1.1) ,2) as Precio
            ,( COUNT(distinct DRESFECHA)) * round((DRESPRECIO / 1.1),2) as total,DRESPRECIO as precio2, 0 as ARTIPOPRODICTO
            ,( COUNT(distinct DRESFECHA)) * round(DRESPRECIO ,2) as total2, '10' as ELIVA,DRESTIPOHAB as HATIPOHABITACION
            from DETALLERESERVAS 
            inner JOIN TIPOHABITACION ON DRESTIPOHAB = CHID
            inner join TIPOCAMA on DRESTIPOCAMA = TCID
            where " & condresp & "  AND DRESPREFACTURADA = 1
            group by DRESIDRESERVA,CHNOMBRE ,TCNOMBRECAMA,DRESPRECIO,DRESHABITACION,DRESTIPOHAB,DRESFECHA

        order by DONUMHABIACION,PRODUCTO"
        Dim database2 As New SqlCommand(consultapdte, myConnection)
        For Each p As KeyValuePair(Of String, String) In parametrosIn
            database2.Parameters.AddWithValue(p.Key, p.Value)
        Next
        Dim da2 As New SqlDataAdapter(database2)
        'Declaramos un dataset que recibirá los datos de la consulta a enviar
        Dim table2 As New DataTable
        database2.CommandTimeout = 100

        Try
            da2.Fill(table2)
        Catch ex As Exception
            MsgBox("No se ha podido obtener los datos de la prefactura de la reserva" & vbLf & ex.Message, vbCritical)
            Cursor = Cursors.Default

            Exit Sub
        End Try

        DataGridVParaFacturar.DataSource = table2


        ' Column positions follow the aliases of the first SELECT in consultapdte: 7 is precio2, 8
        ' is ARTIPOPRODICTO, 9 is TOTAL2 shown as Total IVA, 10 is ELIVA and 11 is
        ' HATIPOHABITACION. Reordering that select list shifts all of these indexes.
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

        Dim importetotal As Decimal = 0.0
        Dim subtotal As Decimal = 0.0
        Dim efsubtotal As Decimal = 0.0
        Dim efivatotal As Decimal = 0.0

        ' Rounds the three money cells in place to two decimals, then adds total2 to the gross sum
        ' and total to the net sum. DoEvents lets the form repaint while long lists are processed.
        For Each row As DataGridViewRow In DataGridVParaFacturar.Rows
            row.Cells("PRECIO").Value = Math.Round(row.Cells("PRECIO").Value, 2)
            row.Cells("total2").Value = Math.Round(row.Cells("total2").Value, 2)
            row.Cells("total").Value = Math.Round(row.Cells("total").Value, 2)
            importetotal = importetotal + row.Cells("total2").Value
            subtotal = subtotal + row.Cells("total").Value
            My.Application.DoEvents()
        Next
        ' The subtotal is the sum of each line's total without VAT, at that line's own rate, and
        ' the VAT is the rest of total2. For example, 3 nights at 110 give 330, a subtotal of 300
        ' and VAT of 30.
        efivatotal = importetotal - subtotal

        ' The gross total goes to its label unformatted, while the other two labels use N2.
        Labeltotfacf.Text = importetotal
        Labelsubfr.Text = subtotal.ToString("N2")
        Labelivafr.Text = efivatotal.ToString("N2")

        Consultaprefac = ""
        Dim condsepfecha As String = ""
        Dim condsepfechalt As String = ""
        ' When checked, nights are grouped by date, giving one line per night with its date. When
        ' not checked, Fecha is an empty constant and same-priced nights of a reservation, room
        ' and type merge into one line. For example, 2 nights at 90 give one line with CANTIDAD 2
        ' and total2 180, or two lines of 1 at 90 each.
        If CheckBoxsepfech.Checked = True Then
            condsepfecha = "DRESFECHA"
            condsepfechalt = ",DRESFECHA"
        Else
            condsepfecha = "''"
            condsepfechalt = ""
        End If
        ' Builds the pending view, shaped like the pre-invoiced query but with the flags at 0.
        ' Extras here also need a room and a price above 0 or product 359. The result has eleven
        ' columns and no HATIPOHABITACION.
        Consultaprefac = "select distinct DOIDRESERVA, DONUMHABIACION, CHNOMBRE AS PRODUCTO," & condsepfecha & " as Fecha,  COUNT(distinct DRESFECHA) as CANTIDAD
            ,round((DRESPRECIO / 1.1) ,2) as Precio
            ,(COUNT(distinct DRESFECHA)) * round((DRESPRECIO / 1.1),2) as total,DRESPRECIO as precio2, 0 as ARTIPOPRODICTO
            ,(COUNT(distinct DRESFECHA)) * round(DRESPRECIO ,2) as total2, '10' as ELIVA
            from DETALLEOCUPACION 
            inner JOIN HABITACIONES ON HANUMEROHAB = DONUMHABIACION
            inner JOIN TIPOHABITACION ON HATIPOHABITACION = CHID
            inner join DETALLERESERVAS on DOIDRESERVA = DRESIDRESERVA and DRESHABITACION = DONUMHABIACION
            where " & condresv & " and DOIDCLIENTE > 0 AND DRESPREFACTURADA = 0
            group by DOIDRESERVA,DONUMHABIACION,CHNOMBRE ,DRESPRECIO " & condsepfechalt & "
		union all

		select ARRESERVA, ARHABITACION as DONUMHABIACION,Nombre + ' (' + trim(cast(ARFECHA as char)) + ')' as PRODUCTO,FORMAT(ARFECHA, 'dd/MM/yyyy') as Fecha,sum(ARCANTIDAD) AS CANTIDAD,
        round((ARPRECIO / (1 + ( CAST(ARIVA AS DECIMAL(10,1)) / 100))) ,2) as Precio,round( (sum(ARCANTIDAD)  * (ARPRECIO / (1 + ( CAST(ARIVA AS DECIMAL(10,1)) / 100)))) ,2) AS TOTAL,
		ARPRECIO as precio2 ,ARTIPOPRODICTO,round( (sum(ARCANTIDAD)  * ARPRECIO ) ,2) AS TOTAL2 , '10' as ELIVA    
        FROM SHERCOGESTIONHOTEL.dbo.EXTRASRESERVA
        inner join TPVHOSPEDERIA.dbo.Productos on ARTIPOPRODICTO = IDProducto
        --inner join DETALLEOCUPACION on DOIDRESERVA = ARRESERVA and DONUMHABIACION = ARHABITACION
        where " & condresc & " AND ARPREFACTURADA = 0 and (ARPRECIO > 0 or ARTIPOPRODICTO = 359) and ARHABITACION is not null
        group by ARRESERVA, ARHABITACION,Nombre,ARFECHA,ARCANTIDAD,ARPRECIO,ARIVA,ARTIPOPRODICTO
        order by DONUMHABIACION,PRODUCTO"
        ' Takes its parameter values from the same dictionary as the two earlier reloads.
        Dim databaseprefact As New SqlCommand(Consultaprefac, myConnection)
        For Each p As KeyValuePair(Of String, String) In parametrosIn
            databaseprefact.Parameters.AddWithValue(p.Key, p.Value)
        Next
        Dim daprefac As New SqlDataAdapter(databaseprefact)
        'Declaramos un dataset que recibirá los datos de la consulta a enviar
        Dim tableprefac As New DataTable
        databaseprefact.CommandTimeout = 100
        Try
            daprefac.Fill(tableprefac)
        Catch ex As Exception
            MsgBox("No se ha podido obtener los datos de la factura de la reserva" & vbLf & ex.Message, vbCritical)
            Cursor = Cursors.Default

            Exit Sub
        End Try

        ' The header setup has its own Try because it indexes columns by position. If the result
        ' has fewer columns, the index error ends the handler here with a message, and the Finally
        ' still runs.
        Try
            DataGridPendFact.DataSource = tableprefac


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
            Cursor = Cursors.Default

            Exit Sub
        End Try
        DataGridPendFact.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridPendFact.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridPendFact.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridPendFact.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridPendFact.Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridPendFact.Columns(9).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        Dim importetotaldesglosefect As Decimal = 0.0
        Dim subtotaldesglosefect As Decimal = 0.0
        Dim efsubtotaldesglosefect As Decimal = 0.0
        Dim efivatotaldesglosefect As Decimal = 0.0
        Dim cuentadesglosefect As Integer = DataGridPendFact.Rows.Count

        ' Applies the same rounding and summing as for DataGridVParaFacturar, this time over the
        ' pending rows.
        For Each row As DataGridViewRow In DataGridPendFact.Rows
            row.Cells("PRECIO").Value = Math.Round(row.Cells("PRECIO").Value, 2)
            row.Cells("total2").Value = Math.Round(row.Cells("total2").Value, 2)
            row.Cells("total").Value = Math.Round(row.Cells("total").Value, 2)
            importetotaldesglosefect = importetotaldesglosefect + row.Cells("total2").Value
            subtotaldesglosefect = subtotaldesglosefect + row.Cells("total").Value
            My.Application.DoEvents()
        Next
        ' The same per-line split is applied to the pending total as to the pre-invoiced one.
        efivatotaldesglosefect = importetotaldesglosefect - subtotaldesglosefect

        Labeltotp.Text = importetotaldesglosefect
        Labelsubpd.Text = subtotaldesglosefect.ToString("N2")
        Labelivapd.Text = efivatotaldesglosefect.ToString("N2")


        Finally
            ' Runs on every exit from the Try, including the Exit Sub calls in the Catch blocks,
            ' so the wait cursor is cleared and the connection closed after those errors too.
            Cursor = Cursors.Default
            myConnection.Close()
        End Try
    End Sub

    Private Shared Function ListaParametros(texto As String, prefijo As String, parametros As Dictionary(Of String, String)) As String
        Dim nombres As New List(Of String)
        For Each valor As String In texto.Split(","c)
            Dim nombre As String = "@" & prefijo & nombres.Count.ToString()
            nombres.Add(nombre)
            parametros(nombre) = valor.Trim()
        Next
        Return String.Join(",", nombres)
    End Function


End Class
