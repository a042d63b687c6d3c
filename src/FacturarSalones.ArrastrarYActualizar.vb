' Lets staff pick reservation lines for invoicing. A search by reservation and/or room numbers
' fills three grids, and a row dragged from the pending grid is moved onto the draft. The search
' builds WHERE fragments from the two text boxes and runs three queries in turn on one open
' connection. Each result is bound to a grid, and the gross column of the pending and draft grids
' is summed and split into net and VAT labels. Pending lines have the pre-invoiced flag at 0,
' while the other two grids show lines with the flag at 1. The Sumando field, shared by both
' totals loops and the search handler, blocks a second search while DoEvents lets clicks through.
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports IbanNet
Imports IbanNet.Registry
Partial Public Class FacturarSalones
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Starts a drag only for a left press on a data cell, carrying the DataGridViewRow object
    ''' itself as the payload; presses on headers or empty grid area do nothing here.
    ''' </summary>
    Private Sub DataGridPendFact_MouseDown(sender As Object, e As MouseEventArgs) Handles DataGridPendFact.MouseDown

        If e.Button = MouseButtons.Left Then
            Dim hti As DataGridView.HitTestInfo
            hti = DataGridPendFact.HitTest(e.X, e.Y)

            If hti.Type = DataGridViewHitTestType.Cell Then
                ' DoDragDrop blocks until the drop completes or is cancelled, so the drop handler
                ' below runs before this call returns.
                DataGridPendFact.DoDragDrop(DataGridPendFact.Rows(hti.RowIndex), DragDropEffects.Move)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Shows the move cursor only when the payload is a grid row; any other data leaves the effect
    ''' at None, so the drop is refused.
    ''' </summary>
    Private Sub DataGridVParaFacturar_DragEnter(sender As Object, e As DragEventArgs) Handles DataGridVParaFacturar.DragEnter
        If e.Data.GetDataPresent(GetType(DataGridViewRow)) Then
            e.Effect = DragDropEffects.Move
        End If
    End Sub

    Private Sub DataGridVParaFacturar_DragDrop(sender As Object, e As DragEventArgs) Handles DataGridVParaFacturar.DragDrop
        ' The payload is the very row object from DataGridPendFact, so setting Selected on it
        ' selects it in that grid.
        Dim r As DataGridViewRow = CType(e.Data.GetData(GetType(DataGridViewRow)), DataGridViewRow)
        ' Both grids are bound to the query results, so the dropped line goes onto the draft as the
        ' button does: marked pre-invoiced and the grids reloaded.
        DataGridPendFact.ClearSelection()
        ' Selection is cleared first so that only the dropped row is selected when the add handler
        ' runs with the drop's sender and arguments.
        r.Selected = True
        PictureBoxañañ_Click(sender, e)
    End Sub
    ' True while a totals loop lets clicks through with DoEvents; a search or an add clicked
    ' meanwhile is ignored, as it would rebind the grid being walked.
    Dim Sumando As Boolean = False
    ''' <summary>
    ''' Search handler: needs a reservation list, a room list or both, each written like "12, 15",
    ''' and refreshes all three grids and both sets of totals.
    ''' </summary>
    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click
        If Sumando Then Exit Sub

        Dim Conexion As New SqlConnection(CadenaConexionPrivaviaH)
        Conexion.Open()

        ' State 1 is ConnectionState.Open; from here on, every exit path closes this connection
        ' before returning.
        If Conexion.State = 1 Then
        Else
            MsgBox("No se ha podido conectar al servidor", vbCritical)
            Exit Sub
        End If

        Dim whereprereser As String = ""
        Dim whereprereser2 As String = ""
        Dim wherehabdr As String = ""
        Dim wherehabext As String = ""
        Dim wherehabex As String = ""
        Dim wherehabdrext As String = ""

        If TextBoxnumres.Text.Trim = "" And TextBoxhabcd.Text.Trim = "" Then
            MsgBox("no hay reserva ni habitación. Es necesario poner uno de esos dos campos", vbCritical)
            Conexion.Close()
            Exit Sub
        End If

        ' The pattern admits only digits, commas and whitespace, because the text is pasted
        ' verbatim inside SQL IN lists; an empty box also matches, which is why the check above
        ' runs first.
        If Not System.Text.RegularExpressions.Regex.IsMatch(TextBoxnumres.Text.Trim, "^[0-9,\s]*$") Or Not System.Text.RegularExpressions.Regex.IsMatch(TextBoxhabcd.Text.Trim, "^[0-9,\s]*$") Then
            MsgBox("La reserva y la habitación solo pueden contener números separados por comas", vbCritical)
            Conexion.Close()
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor

        ' Each box yields one fragment per table family, because the columns differ: DO... for
        ' occupancy detail, AR... for extras and DRES... for reservation detail.
        If Not TextBoxnumres.Text.Trim = "" Then
            whereprereser = " DOIDRESERVA in (" & TextBoxnumres.Text.Trim & ")"
            whereprereser2 = " ARRESERVA in (" & TextBoxnumres.Text.Trim & ")"
            wherehabdrext = " DRESIDRESERVA in (" & TextBoxnumres.Text.Trim & ")"
        End If
        If Not TextBoxhabcd.Text.Trim = "" Then
            wherehabdr = " DONUMHABIACION in (" & TextBoxhabcd.Text.Trim & ")"
            wherehabext = " ARHABITACION in (" & TextBoxhabcd.Text.Trim & ")"
            wherehabex = " DRESHABITACION in (" & TextBoxhabcd.Text.Trim & ")"
        End If
        ' Example: reservation "12" and room "101" give whereprereser " DOIDRESERVA in (12) and
        ' DONUMHABIACION in (101)", and likewise for the other two fragments.
        If Not TextBoxnumres.Text.Trim = "" And Not TextBoxhabcd.Text.Trim = "" Then
            whereprereser = whereprereser & " and " & wherehabdr
            whereprereser2 = whereprereser2 & " and " & wherehabext
            wherehabdrext = wherehabdrext & " and " & wherehabex
        End If
        ' With only a room given, the room fragments replace the still-empty reservation ones, so
        ' every WHERE clause still starts with a condition.
        If TextBoxnumres.Text.Trim = "" And Not TextBoxhabcd.Text.Trim = "" Then
            whereprereser = wherehabdr
            whereprereser2 = wherehabext
            wherehabdrext = wherehabex
        End If

        'tratamiento para no repetir en la factura el texto de la fecha pues ya me sale en la columna fecha
        'en el caso de facturación de estancia esta fecha en la tabla donde se factura (detallereservas) es la fecha de la ocupación
        'y se facturan noches de toda la estancia
        'en el caso de extras resrvas si la factura se hace desde una hab con ocupación esa fecha es la misma que me sale en encabezado de factura
        'y si se saca de una reserva con hospedaje ( hab 0 ) esa fecha no se vuelve a sacar en el concepto de extras
        'ya que si hay hospedaje esa fecha solo puede ser la de checkin
        'en el caso de facturas de salones y spas esa fecha no se repite pues si se pone textbox con opción de entrar fecha y hora
        Dim ponfechaclient As String = ""
        Dim ponfechaclient2 As String = ""
        ' Checked adds DRESFECHA to the select and group by, so each night becomes its own row
        ' with its date. Unchecked selects an empty literal as Fecha, so nights at the same price
        ' collapse into one row.
        If CheckBoxsepfech.Checked = True Then
            ponfechaclient = "DRESFECHA"
            ponfechaclient2 = ",DRESFECHA"
        Else
            ponfechaclient = "''"
            ponfechaclient2 = ""
        End If

        Dim Sql As String = ""

        Sql = ""
        ' Pending lines: room nights at price P count distinct dates, with net P/1.1. Example: 3
        ' nights at 110 give CANTIDAD 3, Precio 100, total 300 and total2 330. Extras take net as
        ' ARPRECIO/(1+ARIVA/100), so 12.10 at 21 gives 10.00. Both branches must keep the same 11
        ' columns in the same order.
        Sql = "select distinct DOIDRESERVA, DONUMHABIACION, CHNOMBRE AS PRODUCTO," & ponfechaclient & " as Fecha,  COUNT(distinct DRESFECHA) as CANTIDAD
            ,round((DRESPRECIO / 1.1) ,2) as Precio
            ,(COUNT(distinct DRESFECHA)) * round((DRESPRECIO / 1.1),2) as total,DRESPRECIO as precio2, 0 as ARTIPOPRODICTO
            ,(COUNT(distinct DRESFECHA)) * round(DRESPRECIO ,2) as total2, '10' as ELIVA
            from DETALLEOCUPACION 
            inner JOIN HABITACIONES ON HANUMEROHAB = DONUMHABIACION
            inner JOIN TIPOHABITACION ON HATIPOHABITACION = CHID
            inner join DETALLERESERVAS on DOIDRESERVA = DRESIDRESERVA and DRESHABITACION = DONUMHABIACION
            where " & whereprereser & " and DOIDCLIENTE > 0 AND DRESPREFACTURADA = 0
            group by DOIDRESERVA,DONUMHABIACION,CHNOMBRE ,DRESPRECIO " & ponfechaclient2 & "
		union all

		select ARRESERVA, ARHABITACION as DONUMHABIACION,Nombre + ' (' + trim(cast(ARFECHA as char)) + ')' as PRODUCTO,FORMAT(ARFECHA, 'dd/MM/yyyy') as Fecha,sum(ARCANTIDAD) AS CANTIDAD,
        round((ARPRECIO / (1 + ( CAST(ARIVA AS DECIMAL(10,1)) / 100))) ,2) as Precio,round( (sum(ARCANTIDAD)  * (ARPRECIO / (1 + ( CAST(ARIVA AS DECIMAL(10,1)) / 100)))) ,2) AS TOTAL,
		ARPRECIO as precio2 ,ARTIPOPRODICTO,round( (sum(ARCANTIDAD)  * ARPRECIO ) ,2) AS TOTAL2 , '10' as ELIVA    
        FROM SHERCOGESTIONHOTEL.dbo.EXTRASRESERVA
        inner join TPVHOSPEDERIA.dbo.Productos on ARTIPOPRODICTO = IDProducto
        --inner join DETALLEOCUPACION on DOIDRESERVA = ARRESERVA and DONUMHABIACION = ARHABITACION
        where " & whereprereser2 & " AND ARPREFACTURADA = 0 and ARPRECIO > 0 and ARHABITACION is not null
        group by ARRESERVA, ARHABITACION,Nombre,ARFECHA,ARCANTIDAD,ARPRECIO,ARIVA,ARTIPOPRODICTO
        order by DONUMHABIACION,PRODUCTO"

        ' All three commands share this connection and run one after another, each result filling
        ' its own DataTable.
        Dim Comando As New SqlCommand(Sql, Conexion)
        Dim DAdaptador As New SqlDataAdapter(Comando)
        Dim DTabla As New DataTable

        ' CommandTimeout is in seconds; the queries read across two databases and may be slower
        ' than the 30-second default.
        Comando.CommandTimeout = 100
        Try
            DAdaptador.Fill(DTabla)
        Catch ex As Exception
            MsgBox("No se ha podido obtener los datos de la factura de la reserva" & vbLf & ex.Message, vbCritical)
            Me.Cursor = Cursors.Default
            Conexion.Close()
            Exit Sub
        End Try
        Try
            'asignamos al grid
            DataGridPendFact.DataSource = DTabla

            ' 0. DOIDRESERVA
            DataGridPendFact.Columns(0).HeaderText = "Resv"
            ' Column indexes follow the SELECT order of the pending query, 0 to 10; changing that
            ' order breaks these assignments and the hidden-column choices.
            DataGridPendFact.Columns(0).Width = 40

            ' 1. DONUMHABIACION
            DataGridPendFact.Columns(1).HeaderText = "Habit"
            DataGridPendFact.Columns(1).Width = 40

            ' 2. PRODUCTO (antes CHNOMBRE)
            DataGridPendFact.Columns(2).HeaderText = "Concepto"
            DataGridPendFact.Columns(2).Width = 340

            ' 3. Fecha
            DataGridPendFact.Columns(3).HeaderText = "Fecha"
            DataGridPendFact.Columns(3).Width = 80

            ' 4. CANTIDAD
            DataGridPendFact.Columns(4).HeaderText = "Cant"
            DataGridPendFact.Columns(4).Width = 40

            ' 5. Precio
            DataGridPendFact.Columns(5).HeaderText = "Precio"
            DataGridPendFact.Columns(5).Width = 40

            ' 6. total
            DataGridPendFact.Columns(6).HeaderText = "Total"
            DataGridPendFact.Columns(6).Width = 40

            ' 7. precio2
            DataGridPendFact.Columns(7).Visible = False

            ' 8. ARTIPOPRODICTO
            DataGridPendFact.Columns(8).Visible = False

            ' 9. total2
            DataGridPendFact.Columns(9).HeaderText = "Total IVA"
            DataGridPendFact.Columns(9).Width = 40

            ' 10. ELIVA
            DataGridPendFact.Columns(10).Visible = False
        Catch ex As Exception
            MsgBox("No se ha podido obtener los datos de la factura de la reserva" & vbLf & ex.Message, vbCritical)
            Me.Cursor = Cursors.Default
            Conexion.Close()
            Exit Sub
        End Try

        'formato centrado de cabaceras
        DataGridPendFact.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridPendFact.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridPendFact.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridPendFact.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridPendFact.Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridPendFact.Columns(9).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        'calculamos los totales de la pend de facturar
        Dim Totpendesp As Decimal = 0
        Dim Subtpendesp As Decimal = 0
        Dim Ivapendesp As Decimal = 0
        Dim DRoWCountp As Integer = DataGridPendFact.Rows.Count
        ' Raised for the loop below because DoEvents can let a second search click run and rebind
        ' the grid mid-iteration.
        Sumando = True
        For Each row As DataGridViewRow In DataGridPendFact.Rows
            ' 5. Precio
            row.Cells("PRECIO").Value = Math.Round(row.Cells("PRECIO").Value, 2)
            ' 9. total2
            row.Cells("total2").Value = Math.Round(row.Cells("total2").Value, 2)
            'y lo ponemos en el campo correxto
            'cálculo de iva
            row.Cells("total").Value = Math.Round(row.Cells("total").Value, 2)
            ' total2 is the VAT-inclusive amount, so Totpendesp is the gross sum; Math.Round on
            ' the cells above uses banker's rounding at two decimals.
            Totpendesp = Totpendesp + row.Cells("total2").Value
            ' Keeps the window painting and responsive while large result sets are walked, which
            ' is why the Sumando guard exists.
            My.Application.DoEvents()
        Next
        Sumando = False
        ' VB converts the string "1,1" to Decimal under the current culture; where the comma is
        ' the decimal separator this is 1.1, the same divisor the queries apply. Example: gross
        ' 330 gives net 300 and VAT 30.
        Subtpendesp = Totpendesp / "1,1"
        Ivapendesp = Totpendesp - Subtpendesp
        ' The gross total is shown as plain Decimal text, without the N2 format used for net and VAT.
        Labeltotp.Text = Totpendesp
        Labelsubpd.Text = String.Format("{0:N2}", Subtpendesp)
        Labelivapd.Text = String.Format("{0:N2}", Ivapendesp)
        'FIN POR PERDIDAS DE TIEMPO

        'seleccionamos los datos de la REFacturación (reservas ya facturadas en parte)
        'COMOPARA facturar
        Dim SqlREF As String = ""

        SqlREF = ""

        ' Already pre-invoiced lines for the same filter. Room rows count rooms times nights, and
        ' Fecha is the latest night. Extras are limited to reservation/room pairs that have an
        ' occupancy row.
        SqlREF = "select distinct DOIDRESERVA, DONUMHABIACION, CHNOMBRE AS PRODUCTO,max(DRESFECHA) as Fecha,  COUNT(distinct DONUMHABIACION) * COUNT(distinct DRESFECHA) as CANTIDAD
            ,round((DRESPRECIO / 1.1) ,2) as Precio
            ,(COUNT(distinct DRESFECHA) * COUNT(distinct DONUMHABIACION)) * round((DRESPRECIO / 1.1),2) as total,DRESPRECIO as precio2, 0 as ARTIPOPRODICTO
            ,(COUNT(distinct DRESFECHA) * COUNT(distinct DONUMHABIACION)) * round(DRESPRECIO ,2) as total2, '10' as ELIVA   
            from DETALLEOCUPACION 
            inner JOIN HABITACIONES ON HANUMEROHAB = DONUMHABIACION
            inner JOIN TIPOHABITACION ON HATIPOHABITACION = CHID
            inner join DETALLERESERVAS on DOIDRESERVA = DRESIDRESERVA and DRESHABITACION = DONUMHABIACION
            where " & whereprereser & " and DOIDCLIENTE > 0 AND DRESPREFACTURADA = 1
            group by DOIDRESERVA,DONUMHABIACION,CHNOMBRE ,DRESPRECIO
		union all

		select ARRESERVA, ARHABITACION as DONUMHABIACION,Nombre + ' (' + trim(cast(ARFECHA as char)) + ')' as PRODUCTO,FORMAT(ARFECHA, 'dd/MM/yyyy') as Fecha,sum(ARCANTIDAD) AS CANTIDAD,
        round((ARPRECIO / (1 + ( CAST(ARIVA AS DECIMAL(10,1)) / 100))) ,2) as Precio,round( (sum(ARCANTIDAD)  * (ARPRECIO / (1 + ( CAST(ARIVA AS DECIMAL(10,1)) / 100)))) ,2) AS TOTAL,
		ARPRECIO as precio2 ,ARTIPOPRODICTO,round( (sum(ARCANTIDAD)  * ARPRECIO ) ,2) AS TOTAL2 , '10' as ELIVA       
        FROM SHERCOGESTIONHOTEL.dbo.EXTRASRESERVA
        inner join TPVHOSPEDERIA.dbo.Productos on ARTIPOPRODICTO = IDProducto
        inner join (select distinct DOIDRESERVA, DONUMHABIACION from DETALLEOCUPACION) OCU on OCU.DOIDRESERVA = ARRESERVA and OCU.DONUMHABIACION = ARHABITACION
        where " & whereprereser2 & " AND ARPREFACTURADA = 1
        group by ARRESERVA, ARHABITACION,Nombre,ARFECHA,ARCANTIDAD,ARPRECIO,ARIVA,ARTIPOPRODICTO
        order by DONUMHABIACION,PRODUCTO"

        ' This result goes to DataGridVParaFacturar2 with its default headers and widths, and no
        ' totals are taken from it.
        Dim Comando2 As New SqlCommand(SqlREF, Conexion)
        Dim DAdaptador2 As New SqlDataAdapter(Comando2)
        Dim DTabla2 As New DataTable

        Comando2.CommandTimeout = 100
        Try
            DAdaptador2.Fill(DTabla2)
        Catch ex As Exception
            MsgBox("No se ha podido obtener los datos de la prefactura de la reserva" & vbLf & ex.Message, vbCritical)
            Me.Cursor = Cursors.Default
            Conexion.Close()
            Exit Sub
        End Try
        'asignamos al grid
        DataGridVParaFacturar2.DataSource = DTabla2

        'FIN POR PERDIDAS DE TIEMPO

        'seleccionamos los datos del tpv extras de la reserva que vamos a facturar
        Dim Sqlex As String = ""

        Sqlex = ""
        ' Draft query: pre-invoiced extras with a positive price, plus pre-invoiced room nights
        ' read straight from reservation detail without the occupancy join. Grouping by DRESFECHA
        ' makes each night its own row with CANTIDAD 1. ELIVA carries ARIVA for extras and '10'
        ' for rooms. HATIPOHABITACION is '0' for extras.
        Sqlex = "		select ARRESERVA as DRESIDRESERVA, ARHABITACION as DONUMHABIACION,Nombre + ' (' + trim(cast(ARFECHA as char)) + ')' as PRODUCTO,FORMAT(ARFECHA, 'dd/MM/yyyy') as Fecha,sum(ARCANTIDAD) AS CANTIDAD,
        round((ARPRECIO / (1 + ( CAST(ARIVA AS DECIMAL(10,1)) / 100))) ,2) as Precio,round( (sum(ARCANTIDAD)  * (ARPRECIO / (1 + ( CAST(ARIVA AS DECIMAL(10,1)) / 100)))) ,2) AS TOTAL,
		ARPRECIO as precio2 ,ARTIPOPRODICTO,round( (sum(ARCANTIDAD)  * ARPRECIO ) ,2) AS TOTAL2 , ARIVA as ELIVA,'0' as HATIPOHABITACION    
        FROM SHERCOGESTIONHOTEL.dbo.EXTRASRESERVA
        inner join TPVHOSPEDERIA.dbo.Productos on ARTIPOPRODICTO = IDProducto
        --inner join DETALLEOCUPACION on DOIDRESERVA = ARRESERVA and DONUMHABIACION = ARHABITACION
        where " & whereprereser2 & " AND ARPREFACTURADA = 1 and ARPRECIO > 0
        group by ARRESERVA, ARHABITACION,Nombre,ARFECHA,ARCANTIDAD,ARPRECIO,ARIVA,ARTIPOPRODICTO

		union all

		select distinct DRESIDRESERVA, DRESHABITACION as DONUMHABIACION, CHNOMBRE AS PRODUCTO,DRESFECHA as Fecha,  COUNT(distinct DRESFECHA) as CANTIDAD
            ,round((DRESPRECIO / 1.1) ,2) as Precio
            ,( COUNT(distinct DRESFECHA)) * round((DRESPRECIO / 1.1),2) as total,DRESPRECIO as precio2, 0 as ARTIPOPRODICTO
            ,( COUNT(distinct DRESFECHA)) * round(DRESPRECIO ,2) as total2, '10' as ELIVA,DRESTIPOHAB as HATIPOHABITACION
            from DETALLERESERVAS 
            inner JOIN TIPOHABITACION ON DRESTIPOHAB = CHID
            inner join TIPOCAMA on DRESTIPOCAMA = TCID
            where " & wherehabdrext & "  AND DRESPREFACTURADA = 1
            group by DRESIDRESERVA,CHNOMBRE ,TCNOMBRECAMA,DRESPRECIO,DRESHABITACION,DRESTIPOHAB,DRESFECHA

        order by DONUMHABIACION,PRODUCTO"

        ' The room branch uses wherehabdrext and the extras branch uses whereprereser2, so both
        ' branches filter on the same reservation and room lists.
        Dim Comandoex As New SqlCommand(Sqlex, Conexion)
        Dim DAdaptadorex As New SqlDataAdapter(Comandoex)
        Dim DTablaex As New DataTable

        Comandoex.CommandTimeout = 100
        Try
            DAdaptadorex.Fill(DTablaex)
        Catch ex As Exception
            MsgBox("No se ha podido obtener los datos de la prefactura de la reserva" & vbLf & ex.Message, vbCritical)
            Me.Cursor = Cursors.Default
            Conexion.Close()
            Exit Sub
        End Try
        'asignamos al grid
        DataGridVParaFacturar.DataSource = DTablaex
        ' The draft grid has 12 columns: ELIVA is shown as a narrow IVA column, and
        ' HATIPOHABITACION at index 11 stays hidden.
        DataGridVParaFacturar.Columns(0).HeaderText = "Resv"
        DataGridVParaFacturar.Columns(0).Width = 40

        ' 1. DONUMHABIACION
        DataGridVParaFacturar.Columns(1).HeaderText = "Habit"
        DataGridVParaFacturar.Columns(1).Width = 40

        ' 2. PRODUCTO (antes CHNOMBRE)
        DataGridVParaFacturar.Columns(2).HeaderText = "Concepto"
        DataGridVParaFacturar.Columns(2).Width = 340

        ' 3. Fecha
        DataGridVParaFacturar.Columns(3).HeaderText = "Fecha"
        DataGridVParaFacturar.Columns(3).Width = 80

        ' 4. CANTIDAD
        DataGridVParaFacturar.Columns(4).HeaderText = "Cant"
        DataGridVParaFacturar.Columns(4).Width = 40

        ' 5. Precio
        DataGridVParaFacturar.Columns(5).HeaderText = "Precio"
        DataGridVParaFacturar.Columns(5).Width = 40

        ' 6. total
        DataGridVParaFacturar.Columns(6).HeaderText = "Total"
        DataGridVParaFacturar.Columns(6).Width = 40

        ' 7. precio2
        DataGridVParaFacturar.Columns(7).Visible = False

        ' 8. ARTIPOPRODICTO
        DataGridVParaFacturar.Columns(8).Visible = False

        ' 9. total2
        DataGridVParaFacturar.Columns(9).HeaderText = "Total IVA"
        DataGridVParaFacturar.Columns(9).Width = 40

        ' 10. ELIVA
        DataGridVParaFacturar.Columns(10).HeaderText = "IVA"
        DataGridVParaFacturar.Columns(10).Width = 30

        ' 11. HATIPOHABITACION
        DataGridVParaFacturar.Columns(11).Visible = False

        'formato centrado de cabaceras
        DataGridVParaFacturar.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridVParaFacturar.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridVParaFacturar.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridVParaFacturar.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridVParaFacturar.Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridVParaFacturar.Columns(9).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridVParaFacturar.Columns(10).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        'calculamos los totales de la pend de facturar
        Dim Tothospmin As Decimal = 0
        Dim Totalsmin As Decimal = 0
        Dim Totalsplmin As Decimal = 0
        ' Same guard as the pending loop, since this loop also yields to the message queue.
        Sumando = True
        For Each row As DataGridViewRow In DataGridVParaFacturar.Rows
            ' 5. Precio
            row.Cells("PRECIO").Value = Math.Round(row.Cells("PRECIO").Value, 2)
            ' 9. total2
            row.Cells("total2").Value = Math.Round(row.Cells("total2").Value, 2)
            'y lo ponemos en el campo correxto
            'cálculo de iva
            row.Cells("total").Value = Math.Round(row.Cells("total").Value, 2)

            Tothospmin = Tothospmin + row.Cells("total2").Value

            My.Application.DoEvents()
        Next
        Sumando = False

        ' Same split as the pending totals, with every line assumed to carry 10% VAT, whatever
        ' ELIVA holds per row.
        Totalsmin = Tothospmin / "1,1"
        Totalsplmin = Tothospmin - Totalsmin


        Labeltotfacf.Text = Tothospmin
        Labelsubfr.Text = String.Format("{0:N2}", Totalsmin)
        Labelivafr.Text = String.Format("{0:N2}", Totalsplmin)


        ' Reached only when all three queries succeeded; the earlier failure paths have already
        ' closed the connection and reset the cursor.
        Conexion.Close()
        Me.Cursor = Cursors.Default
    End Sub
End Class
