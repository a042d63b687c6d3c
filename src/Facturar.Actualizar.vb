' Fills the invoicing form's three grids and their totals for the reservations and rooms typed as
' comma-separated lists. The click handler opens one connection and turns each list into IN-clause
' placeholders through ListaParametros. It builds WHERE fragments for the three source tables,
' then runs three queries in order, each through its own SqlCommand, whose values AnadirParametros
' binds under the same placeholder names. After each of the two summed grids is bound, its rows
' are rounded and added into a net and a gross total, and the VAT shown is their difference. The
' two helpers must split, skip blanks and number items alike, or the placeholders and the
' parameters stop matching.
Imports System.Data.SqlClient
Imports System.Drawing.Drawing2D
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports Font = iTextSharp.text.Font

Partial Public Class Facturar
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads the reservation and room boxes and fills three grids from three queries run in order.
    ''' Lines not yet pre-invoiced (DRESPREFACTURADA or ARPREFACTURADA = 0) go to DataGridPendFact.
    ''' Pre-invoiced lines grouped per room go to DataGridVParaFacturar2. Pre-invoiced lines with
    ''' each extra's own VAT rate go to DataGridVParaFacturar. A failed query shows a message,
    ''' resets the cursor, closes the connection and returns, and grids bound before the failure
    ''' keep their new data.
    ''' </summary>
    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click
        Dim cnx As New SqlClient.SqlConnection(CadenaConexionPrivaviaH)
        Dim sqlquery As String = ""
        Dim sqlquery1 As String = ""
        Dim sqlqueryg As String = ""
        Dim sqlqueryg1 As String = ""
        Dim sqlqueryp As String = ""
        Dim sqlqueryp1 As String = ""
        cnx.Open()
        If cnx.State = ConnectionState.Open Then
        Else
            MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical)
            Return
        End If

        Dim cmddatosgda As SqlCommand
        Dim adaptadorgda As SqlDataAdapter
        Dim dtsdatosplangda As DataTable


        ' The connection is already open at this point, so this early exit closes it. Either box
        ' alone is enough to filter.
        If TextBoxnumres.Text.Trim = "" And TextBoxhabcd.Text.Trim = "" Then
            MsgBox("no hay reserva ni habitación. Es necesario poner uno de esos dos campos", MsgBoxStyle.Critical)
            cnx.Close()
            Return
        End If

        Me.Cursor = Cursors.WaitCursor

        ' The trimmed texts are kept so that the placeholder lists built here and the values bound
        ' later by AnadirParametros come from the same strings; "12,15" yields "@res0,@res1".
        Dim textores As String = TextBoxnumres.Text.Trim
        Dim textohab As String = TextBoxhabcd.Text.Trim
        Dim listares As String = ListaParametros(textores, "@res")
        Dim listahab As String = ListaParametros(textohab, "@hab")

        ' Each field gives three fragments, one per table's column names: the g variables for
        ' DETALLEOCUPACION (DO...), the plain ones for EXTRASRESERVA (AR...) and the 1 variables
        ' for DETALLERESERVAS (DRES...).
        If (TextBoxnumres.Text.Trim <> "") Then
            'Recuperacion de las reservas
            sqlqueryg = " DOIDRESERVA in (" + listares + ")"

            sqlquery = " ARRESERVA in (" + listares + ")"

            sqlquery1 = " DRESIDRESERVA in (" + listares + ")"

        End If

        If (TextBoxhabcd.Text.Trim <> "") Then
            sqlqueryg1 = " DONUMHABIACION in (" + listahab + ")"

            sqlqueryp = " ARHABITACION in (" + listahab + ")"

            sqlqueryp1 = " DRESHABITACION in (" + listahab + ")"
        End If

        ' With both fields filled, each table is filtered by reservation and room together, so a
        ' listed room that belongs to none of the listed reservations gives no rows.
        If (TextBoxnumres.Text.Trim <> "" And TextBoxhabcd.Text.Trim <> "") Then
            sqlqueryg = sqlqueryg + " and " + sqlqueryg1

            sqlquery = sqlquery + " and " + sqlqueryp

            sqlquery1 = sqlquery1 + " and " + sqlqueryp1
        End If


        ' With only the room field filled, the room fragments replace the empty reservation ones.
        ' With only the reservation field filled, neither block runs and the reservation fragments
        ' stand alone.
        If (TextBoxnumres.Text.Trim = "" And TextBoxhabcd.Text.Trim <> "") Then
            sqlqueryg = sqlqueryg1

            sqlquery = sqlqueryp

            sqlquery1 = sqlqueryp1
        End If

        Dim agrupagdf As String = ""
        Dim cmdagrupagdf As String = ""

        ' When checked, lodging lines of the first query are also grouped by DRESFECHA, so each
        ' night is its own row with CANTIDAD 1. When unchecked, Fecha is the literal '' and 3
        ' nights at the same price in one room collapse into one row with CANTIDAD 3.
        If CheckBoxsepfech.Checked = True Then
            agrupagdf = "DRESFECHA"
            cmdagrupagdf = ",DRESFECHA"
        Else
            agrupagdf = "''"
            cmdagrupagdf = ""
        End If


        ' Pending lines. Lodging takes its net price as DRESPRECIO / 1.1, a fixed 10% VAT, so
        ' 55,00 gives 50,00. Extras divide ARPRECIO by 1 + ARIVA/100, so 12,10 at 21 gives 10,00.
        ' In both parts total is the net amount and total2 the gross. Extras are kept only when
        ' they have a room and either a price above zero or product 359. The order of the union's
        ' columns fixes the grid indexes used below.
        Dim sqlquerygd As String = ""
        'copys
        sqlquerygd = "select distinct DOIDRESERVA, DONUMHABIACION, CHNOMBRE AS PRODUCTO," + agrupagdf + " as Fecha,  COUNT(distinct DRESFECHA) as CANTIDAD
            ,round((DRESPRECIO / 1.1) ,2) as Precio
            ,(COUNT(distinct DRESFECHA)) * round((DRESPRECIO / 1.1),2) as total,DRESPRECIO as precio2, 0 as ARTIPOPRODICTO
            ,(COUNT(distinct DRESFECHA)) * round(DRESPRECIO ,2) as total2, '10' as ELIVA
            from DETALLEOCUPACION 
            inner JOIN HABITACIONES ON HANUMEROHAB = DONUMHABIACION
            inner JOIN TIPOHABITACION ON HATIPOHABITACION = CHID
            inner join DETALLERESERVAS on DOIDRESERVA = DRESIDRESERVA and DRESHABITACION = DONUMHABIACION
            where " + sqlqueryg + " and DOIDCLIENTE > 0 AND DRESPREFACTURADA = 0
            group by DOIDRESERVA,DONUMHABIACION,CHNOMBRE ,DRESPRECIO " + cmdagrupagdf + "
		union all

		select ARRESERVA, ARHABITACION as DONUMHABIACION,Nombre + ' (' + trim(cast(ARFECHA as char)) + ')' as PRODUCTO,FORMAT(ARFECHA, 'dd/MM/yyyy') as Fecha,sum(ARCANTIDAD) AS CANTIDAD,
        round((ARPRECIO / (1 + ( CAST(ARIVA AS DECIMAL(10,1)) / 100))) ,2) as Precio,round( (sum(ARCANTIDAD)  * (ARPRECIO / (1 + ( CAST(ARIVA AS DECIMAL(10,1)) / 100)))) ,2) AS TOTAL,
		ARPRECIO as precio2 ,ARTIPOPRODICTO,round( (sum(ARCANTIDAD)  * ARPRECIO ) ,2) AS TOTAL2 , '10' as ELIVA    
        FROM SHERCOGESTIONHOTEL.dbo.EXTRASRESERVA
        inner join TPVHOSPEDERIA.dbo.Productos on ARTIPOPRODICTO = IDProducto
        --inner join DETALLEOCUPACION on DOIDRESERVA = ARRESERVA and DONUMHABIACION = ARHABITACION
        where " + sqlquery + " AND ARPREFACTURADA = 0 and (ARPRECIO > 0 or ARTIPOPRODICTO = 359) and ARHABITACION is not null
        group by ARRESERVA, ARHABITACION,Nombre,ARFECHA,ARCANTIDAD,ARPRECIO,ARIVA,ARTIPOPRODICTO
        order by DONUMHABIACION,PRODUCTO"

        ' Parameters are added to each command separately, because a SqlParameter can belong to
        ' only one command's collection. The names match the placeholders only because both
        ' helpers number the items the same way.
        cmddatosgda = New SqlClient.SqlCommand(sqlquerygd, cnx)
        AnadirParametros(cmddatosgda, textores, "@res")
        AnadirParametros(cmddatosgda, textohab, "@hab")
        adaptadorgda = New SqlClient.SqlDataAdapter(cmddatosgda)
        dtsdatosplangda = New DataTable

        ' Seconds, above the 30-second default of SqlCommand.
        cmddatosgda.CommandTimeout = 100
        Try
            adaptadorgda.Fill(dtsdatosplangda)
        Catch ex As Exception
            MsgBox("No se ha podido obtener los datos de la factura de la reserva" & vbLf & ex.Message, MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            cnx.Close()
            Return
        End Try

        Try
            ' The grid takes its columns from the DataTable in the order of the first SELECT: 7
            ' precio2, 8 ARTIPOPRODICTO and 10 ELIVA are hidden. The setup sits inside the Try
            ' because an index past the column count throws.
            DataGridPendFact.DataSource = dtsdatosplangda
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
            MsgBox("No se ha podido obtener los datos de la factura de la reserva" & vbLf & ex.Message, MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            cnx.Close()
            Return
        End Try

        DataGridPendFact.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter   'resv
        DataGridPendFact.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter   'habit
        DataGridPendFact.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter   'CANTIDAD
        DataGridPendFact.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight    'precio
        DataGridPendFact.Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight    'total
        DataGridPendFact.Columns(9).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight    'total iva

        ' sumagd gathers the gross total2 values and sumanetgd the net total values of the pending
        ' lines; together they feed the three pending labels.
        Dim sumagd As Decimal = 0 'suma de todo


        Dim importesg As Decimal = 0
        Dim importesg1 As Decimal = 0
        Dim sumanetgd As Decimal = 0 'suma sin iva

        Dim contaf As Integer = DataGridPendFact.Rows.Count


        PictureBox1.Enabled = False
        ' Each row's Precio, total and total2 are rounded to 2 decimals in the grid before being
        ' summed, so the labels add exactly the amounts shown. Cells are reached by the aliases of
        ' the first SELECT.
        For Each fila As DataGridViewRow In DataGridPendFact.Rows
            fila.Cells("PRECIO").Value = Math.Round(fila.Cells("PRECIO").Value, 2)
            fila.Cells("total2").Value = Math.Round(fila.Cells("total2").Value, 2)
            fila.Cells("total").Value = Math.Round(fila.Cells("total").Value, 2)
            sumagd = sumagd + fila.Cells("total2").Value
            sumanetgd = sumanetgd + fila.Cells("total").Value
            ' Lets pending window messages run while the loop lasts. Other events on this form
            ' can therefore run before the totals are set; the button stays disabled meanwhile.
            My.Application.DoEvents()

        Next
        PictureBox1.Enabled = True

        ' The net adds each line's net total at its own rate (the ELIVA of pending extras is always
        ' '10'), and the VAT is the rest of the gross: 110,00 at 10% gives 100,00 and 10,00.
        importesg = sumanetgd  'isuma sjuste
        importesg1 = sumagd - importesg 'ivasuma

        Labeltotp.Text = sumagd
        Labelsubpd.Text = String.Format("{0:N2}", importesg)
        Labelivapd.Text = String.Format("{0:N2}", importesg1)

        ' Pre-invoiced lines for DataGridVParaFacturar2. Lodging is grouped per room, type and
        ' price without a date, and Fecha is the last night (max DRESFECHA). CANTIDAD multiplies
        ' distinct rooms by distinct nights, and since DONUMHABIACION is in the GROUP BY the room
        ' count is 1, so 4 nights give 4. Extras need a DETALLEOCUPACION row for the same
        ' reservation and room, and have no price filter here.
        Dim sqlquerygdf As String = ""
        'copys
        sqlquerygdf = "select distinct DOIDRESERVA, DONUMHABIACION, CHNOMBRE AS PRODUCTO,max(DRESFECHA) as Fecha,  COUNT(distinct DONUMHABIACION) * COUNT(distinct DRESFECHA) as CANTIDAD
            ,round((DRESPRECIO / 1.1) ,2) as Precio
            ,(COUNT(distinct DRESFECHA) * COUNT(distinct DONUMHABIACION)) * round((DRESPRECIO / 1.1),2) as total,DRESPRECIO as precio2, 0 as ARTIPOPRODICTO
            ,(COUNT(distinct DRESFECHA) * COUNT(distinct DONUMHABIACION)) * round(DRESPRECIO ,2) as total2, '10' as ELIVA   
            from DETALLEOCUPACION 
            inner JOIN HABITACIONES ON HANUMEROHAB = DONUMHABIACION
            inner JOIN TIPOHABITACION ON HATIPOHABITACION = CHID
            inner join DETALLERESERVAS on DOIDRESERVA = DRESIDRESERVA and DRESHABITACION = DONUMHABIACION
            where " + sqlqueryg + " and DOIDCLIENTE > 0 AND DRESPREFACTURADA = 1
            group by DOIDRESERVA,DONUMHABIACION,CHNOMBRE ,DRESPRECIO
		union all

		select ARRESERVA, ARHABITACION as DONUMHABIACION,Nombre + ' (' + trim(cast(ARFECHA as char)) + ')' as PRODUCTO,FORMAT(ARFECHA, 'dd/MM/yyyy') as Fecha,sum(ARCANTIDAD) AS CANTIDAD,
        round((ARPRECIO / (1 + ( CAST(ARIVA AS DECIMAL(10,1)) / 100))) ,2) as Precio,round( (sum(ARCANTIDAD)  * (ARPRECIO / (1 + ( CAST(ARIVA AS DECIMAL(10,1)) / 100)))) ,2) AS TOTAL,
		ARPRECIO as precio2 ,ARTIPOPRODICTO,round( (sum(ARCANTIDAD)  * ARPRECIO ) ,2) AS TOTAL2 , '10' as ELIVA       
        FROM SHERCOGESTIONHOTEL.dbo.EXTRASRESERVA
        inner join TPVHOSPEDERIA.dbo.Productos on ARTIPOPRODICTO = IDProducto
        where " + sqlquery + " AND ARPREFACTURADA = 1
        and exists (select 1 from DETALLEOCUPACION where DOIDRESERVA = ARRESERVA and DONUMHABIACION = ARHABITACION)
        group by ARRESERVA, ARHABITACION,Nombre,ARFECHA,ARCANTIDAD,ARPRECIO,ARIVA,ARTIPOPRODICTO
        order by DONUMHABIACION,PRODUCTO"

        ' This command gets its own set of @res and @hab parameters, built from the same texts as
        ' the first one.
        Dim cmddatosf As SqlCommand
        cmddatosf = New SqlClient.SqlCommand(sqlquerygdf, cnx)
        AnadirParametros(cmddatosf, textores, "@res")
        AnadirParametros(cmddatosf, textohab, "@hab")
        Dim adaptadorf As SqlDataAdapter
        adaptadorf = New SqlClient.SqlDataAdapter(cmddatosf)
        Dim dtsdatosf As DataTable
        dtsdatosf = New DataTable

        cmddatosf.CommandTimeout = 100
        Try
            adaptadorf.Fill(dtsdatosf)
        Catch ex As Exception
            MsgBox("No se ha podido obtener los datos de la prefactura de la reserva" & vbLf & ex.Message, MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            cnx.Close()
            Return
        End Try

        ' This grid keeps its default headers and adds to no total.
        DataGridVParaFacturar2.DataSource = dtsdatosf

        ' Pre-invoiced lines for DataGridVParaFacturar. Extras carry their own ARIVA as ELIVA
        ' instead of a fixed '10'. Lodging comes from DETALLERESERVAS joined to room type and bed
        ' type, so lines without a matching TIPOCAMA row are left out. Lodging is grouped per
        ' night, so each row has CANTIDAD 1 and a net price of DRESPRECIO / 1.1. HATIPOHABITACION
        ' is '0' for extras and the room type for lodging. Column names come from the extras
        ' SELECT, which comes first.
        Dim sqlquerygdf2 As String = ""
        'copys
        sqlquerygdf2 = "		select ARRESERVA as DRESIDRESERVA, ARHABITACION as DONUMHABIACION,Nombre + ' (' + trim(cast(ARFECHA as char)) + ')' as PRODUCTO,FORMAT(ARFECHA, 'dd/MM/yyyy') as Fecha,sum(ARCANTIDAD) AS CANTIDAD,
        round((ARPRECIO / (1 + ( CAST(ARIVA AS DECIMAL(10,1)) / 100))) ,2) as Precio,round( (sum(ARCANTIDAD)  * (ARPRECIO / (1 + ( CAST(ARIVA AS DECIMAL(10,1)) / 100)))) ,2) AS TOTAL,
		ARPRECIO as precio2 ,ARTIPOPRODICTO,round( (sum(ARCANTIDAD)  * ARPRECIO ) ,2) AS TOTAL2 , ARIVA as ELIVA,'0' as HATIPOHABITACION    
        FROM SHERCOGESTIONHOTEL.dbo.EXTRASRESERVA
        inner join TPVHOSPEDERIA.dbo.Productos on ARTIPOPRODICTO = IDProducto
        --inner join DETALLEOCUPACION on DOIDRESERVA = ARRESERVA and DONUMHABIACION = ARHABITACION
        where " + sqlquery + " AND ARPREFACTURADA = 1 and (ARPRECIO > 0 or ARTIPOPRODICTO = 359)
        group by ARRESERVA, ARHABITACION,Nombre,ARFECHA,ARCANTIDAD,ARPRECIO,ARIVA,ARTIPOPRODICTO

		union all

		select distinct DRESIDRESERVA, DRESHABITACION as DONUMHABIACION, CHNOMBRE AS PRODUCTO,DRESFECHA as Fecha,  COUNT(distinct DRESFECHA) as CANTIDAD
            ,round((DRESPRECIO / 1.1) ,2) as Precio
            ,( COUNT(distinct DRESFECHA)) * round((DRESPRECIO / 1.1),2) as total,DRESPRECIO as precio2, 0 as ARTIPOPRODICTO
            ,( COUNT(distinct DRESFECHA)) * round(DRESPRECIO ,2) as total2, '10' as ELIVA,DRESTIPOHAB as HATIPOHABITACION
            from DETALLERESERVAS 
            inner JOIN TIPOHABITACION ON DRESTIPOHAB = CHID
            inner join TIPOCAMA on DRESTIPOCAMA = TCID
            where " + sqlquery1 + "  AND DRESPREFACTURADA = 1
            group by DRESIDRESERVA,CHNOMBRE ,TCNOMBRECAMA,DRESPRECIO,DRESHABITACION,DRESTIPOHAB,DRESFECHA

        order by DONUMHABIACION,PRODUCTO"


        Dim cmddatosff As SqlCommand
        cmddatosff = New SqlClient.SqlCommand(sqlquerygdf2, cnx)
        AnadirParametros(cmddatosff, textores, "@res")
        AnadirParametros(cmddatosff, textohab, "@hab")
        Dim adaptadorff As SqlDataAdapter
        adaptadorff = New SqlClient.SqlDataAdapter(cmddatosff)
        Dim dtsdatosff As DataTable
        dtsdatosff = New DataTable

        cmddatosff.CommandTimeout = 100
        Try
            adaptadorff.Fill(dtsdatosff)
        Catch ex As Exception
            MsgBox("No se ha podido obtener los datos de la prefactura de la reserva" & vbLf & ex.Message, MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            cnx.Close()
            Return
        End Try

        ' Unlike the pending grid, this list has 12 columns: column 10 (ELIVA) is shown as the VAT
        ' rate and column 11 (HATIPOHABITACION) is hidden.
        DataGridVParaFacturar.DataSource = dtsdatosff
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

        DataGridVParaFacturar.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter   'resv
        DataGridVParaFacturar.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter   'habit
        DataGridVParaFacturar.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter   'CANTIDAD
        DataGridVParaFacturar.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight    'precio
        DataGridVParaFacturar.Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight    'total
        DataGridVParaFacturar.Columns(9).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight    'total iva
        DataGridVParaFacturar.Columns(10).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter    'tipo iva

        ' sumafr gathers the gross total2 values and sumanetfr the net total values of the
        ' pre-invoiced lines, with the same per-row rounding as the pending grid.
        Dim sumafr As Decimal = 0 'suma de todo


        Dim importesgfr As Decimal = 0
        Dim importesg1fr As Decimal = 0
        Dim sumanetfr As Decimal = 0 'suma sin iva

        PictureBox1.Enabled = False
        For Each fila As DataGridViewRow In DataGridVParaFacturar.Rows
            fila.Cells("PRECIO").Value = Math.Round(fila.Cells("PRECIO").Value, 2)
            fila.Cells("total2").Value = Math.Round(fila.Cells("total2").Value, 2)
            fila.Cells("total").Value = Math.Round(fila.Cells("total").Value, 2)
            sumafr = sumafr + fila.Cells("total2").Value
            sumanetfr = sumanetfr + fila.Cells("total").Value
            My.Application.DoEvents()

        Next
        PictureBox1.Enabled = True

        ' Net is the sum of the per-line Total column, so each line keeps its own VAT rate, for
        ' the pre-invoiced lines shown in DataGridVParaFacturar.
        importesgfr = sumanetfr  'isuma sjuste
        importesg1fr = sumafr - importesgfr 'ivasuma

        Labeltotfacf.Text = sumafr
        Labelsubfr.Text = String.Format("{0:N2}", importesgfr)
        Labelivafr.Text = String.Format("{0:N2}", importesg1fr)

        ' Closed here on the success path; each failure branch above closes it before returning.
        cnx.Close()

        Me.Cursor = Cursors.Default

    End Sub

    Private Function ListaParametros(ByVal valores As String, ByVal prefijo As String) As String
        Dim nombres As New List(Of String)
        Dim i As Integer = 0
        For Each valor As String In valores.Split(","c)
            If valor.Trim <> "" Then
                nombres.Add(prefijo & i)
                i += 1
            End If
        Next
        Return String.Join(",", nombres)
    End Function

    Private Sub AnadirParametros(ByVal cmd As SqlCommand, ByVal valores As String, ByVal prefijo As String)
        Dim i As Integer = 0
        For Each valor As String In valores.Split(","c)
            If valor.Trim <> "" Then
                cmd.Parameters.AddWithValue(prefijo & i, valor.Trim)
                i += 1
            End If
        Next
    End Sub

End Class
