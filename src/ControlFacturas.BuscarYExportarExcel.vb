' Searches paid invoices and corrective invoices in the hotel database, shows them in a grid,
' shows the lines of a chosen document and exports the grid to a new Excel workbook. The search
' handler turns the form's filter fields into SQL condition fragments, joins them into a five-part
' UNION ALL query and binds the result to DataGridViconfac. Clicking a row header reads the number
' shown in that grid, whose first letter tells an invoice from a corrective invoice, and fills
' DataGridViewdetfac. The export reads whatever DataGridViconfac holds at the time, so it depends
' on a search having run first. Both database handlers open their own connection from
' CadenaConexionPrivaviaH.
Imports System.Data.SqlClient
Imports Excel = Microsoft.Office.Interop.Excel

Partial Public Class ControlFacturas
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the filter strings first, then opens a connection, runs the query and colours the
    ''' result. Each fragment starts with "and" so it can be appended after the fixed WHERE
    ''' condition of its branch, and an empty fragment adds nothing.
    ''' </summary>
    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click

        Dim cmd As SqlCommand
        Dim da As SqlDataAdapter
        Dim dt As DataTable
        Dim SQL As String
        ' BFac, BCli, BRes, BNFac, BusP and BusPF filter the invoice branches; fechas, BFRR, BPRR,
        ' BNFRR, BusPR and BusPRF filter the corrective branches.
        Dim BusP As String = ""

        Dim BusPF As String = ""
        Dim BFac As String = ""
        Dim BCli As String = ""
        Dim BRes As String = ""
        Dim BRec As String = ""
        Dim BNFac As String = ""
        Dim BusPR As String = ""
        Dim BusPRF As String = ""

        Dim BFRR As String = ""
        Dim BPRR As String = ""
        Dim BPRF As String = ""
        Dim BNFRR As String = ""
        Dim fechas As String = ""

        ' Default window: with no other date input, only documents dated from today on are listed.
        ' The date is the first ten characters of the current date's text in the machine's
        ' culture, and SQL Server must be able to read that text as a date.
        fechas = " and FACRFECHA >= '" & Mid(Date.Now, 1, 10) & "'"
        BFac = " and FACFECHA >= '" & Mid(Date.Now, 1, 10) & "'"

        ' Ticking the checkbox drops every date condition, so the start and end fields are
        ' ignored.
        If CheckBoxigfech.Checked = True Then

            fechas = ""
            BFac = ""

        Else


            ' A start date counts only when more than four characters remain after trimming, so a
            ' blank or partly typed mask is skipped. The comparison operator comes from
            ' ComboBoxrtcontrolgr and the value is bound as @fini.
            If Len(MaskedTextBoxinibuscf.Text.Trim) > 4 Then
                BCli = " and FACFECHA " & ComboBoxrtcontrolgr.Text.Trim & " @fini"
                BFac = ""
                BFRR = " and FACRFECHA " & ComboBoxrtcontrolgr.Text.Trim & " @fini"
                fechas = ""
            End If

            ' The end date takes its operator from ComboBoxrtcontrolgrs and is bound as @ffin.
            If Len(MaskedTextBoxfinbuscf.Text.Trim) > 4 Then
                ' On invoices the end date applies in every case and replaces the default of today
                ' onwards, as on corrective invoices.
                BRes = " and FACFECHA " & ComboBoxrtcontrolgrs.Text.Trim _
                & " @ffin"
                BFac = ""
                ' All three branches build the same corrective condition. When fechas still holds
                ' the default because no start date was given, that branch also clears it, so the
                ' end date alone bounds corrective invoices.
                If fechas = "" Then

                    If BFRR = "" Then
                        BPRR = "and  FACRFECHA " & ComboBoxrtcontrolgrs.Text.Trim _
                & " @ffin"
                    Else
                        BPRR = " and FACRFECHA " & ComboBoxrtcontrolgrs.Text.Trim _
                & " @ffin"
                    End If
                Else
                    BPRR = " and FACRFECHA " & ComboBoxrtcontrolgrs.Text.Trim _
                & " @ffin"
                    fechas = ""
                End If
            End If
        End If

        ' A name search matches the first name and both surnames joined with spaces, or the
        ' company, anywhere in the text. The FACIDCLIENTE <> 0 and FACRIDCLIENTE <> 0 fragments go
        ' into the branches that also require a client id of 0, so those client-less rows drop out
        ' of any name search.
        If TextBoxNomBuscf.Text.Trim <> "" Then
            BusP = " and ((rtrim(USNOMBRE) + ' ' + rtrim(USAPELLIDO1) + ' ' + rtrim(USAPELLIDO2) like '%' + @nombre + '%') or (rtrim(USEMPRESA) like '%' + @nombre + '%'))"
            BusPF = " and FACIDCLIENTE <> 0"
            BusPR = " and ((rtrim(USNOMBRE) + ' ' + rtrim(USAPELLIDO1) + ' ' + rtrim(USAPELLIDO2) like '%' + @nombre + '%') or (rtrim(USEMPRESA) like '%' + @nombre + '%'))"
            BusPRF = " and FACRIDCLIENTE <> 0"
        End If

        ' A reservation number longer than one character replaces the default today-onwards
        ' windows and the corrective end date. A start date and the invoice end date still apply
        ' if they were given.
        If Len(TextBoxnumres.Text.Trim) > 1 Then
            BNFac = " and FACIDRESERVA = @numres"
            BNFRR = " and FACRIDRESERVA = @numres"
            fechas = ""
            BPRR = ""
            BFac = ""
        End If

        ' This check runs after the reservation number, so when both fields are filled BNFac and
        ' BNFRR hold the invoice-number condition. For example, reservation 55 with invoice 120
        ' searches only number 120, which can return both F120 and R120.
        If Len(TextBoxbusnfac.Text.Trim) > 1 Then
            BNFac = " and FACNUM = @numfac"
            BNFRR = " and FACRNUM = @numfac"
            fechas = ""
            BPRR = ""
            BFac = ""
        End If

        Dim cn As New SqlConnection(CadenaConexionPrivaviaH)

        ' Errors from Open are swallowed, and the state check below decides whether to continue.
        Try
            cn.Open()
        Catch ex As Exception
        End Try
        If cn.State = ConnectionState.Open Then
            Me.Cursor = Cursors.WaitCursor
        Else
            MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' The five SELECTs joined by UNION ALL must keep the same column count and order. They
        ' return paid invoices with a client, paid invoices with client id 0 (blank NIF and name,
        ' no CLIENTES join), corrective invoices linked to a paid invoice with and without a
        ' client, and corrective invoices with FACRNUMFAC '0' that are not linked to any invoice.
        ' The F or R prefix on the number is what the row colouring and the detail handler rely
        ' on. Corrective rows show zero payments and Pagada 'S'. Sorting on that text orders
        ' numbers as text, e.g. F10 before F9.
        SQL = "SELECT 'F' + trim(CAST(FACNUM AS char)) as 'Nº Factura',USDNI AS 'NIF',CASE WHEN usempresa IS NULL OR usempresa = '' THEN rtrim(USNOMBRE) + ' ' + rtrim(USAPELLIDO1) + ' ' + rtrim(USAPELLIDO2) ELSE usempresa END AS nombre,FACIDRESERVA as Reserva
          ,FACFECHA as 'Fecha Factura'
          ,FACSUBTOTAL as 'Base imponible'
          ,FACIVA as IVA
          ,FACTOTAL as Total
          ,case FACSIMPIFICADA
	      when 0 then 'Normal'
	      when 1 then 'Simplificada'
          when 2 then 'Normal manual'
          when 3 then 'Simplificada manual'
	      end as Tipo_Factura
		  
          ,FACEFECTIVO as Efectivo
          ,FACTARJETA as Tarjeta
          ,FACTRANSFERENCIA as Transferencia
          ,FACBIZUM as Bizum,FACPAGADA as Pagada
	      ,FACFECHAACCION as 'Fecha acción'
	      ,EMNOMBRE as 'Realizada por', '0' as Factura_asociada,FACIDCLIENTE as IDCliente,FACCAMBIADODATOS AS CD,FACQUIENCAMBIADATOS as QuienCD,'' as Porque,FACOBSERVACION
        ,FACSUBTOTAL10,FACIVA10,FACTOTAL10,FACSUBTOTAL21,FACIVA21,FACTOTAL21,FACSUBTOTALX,FACIVAX,FACTOTALX
        FROM SHERCOGESTIONHOTEL.dbo.FACTURAS
        inner join CLIENTES on USID = FACIDCLIENTE
        inner join EMPLEADOS on FACEMPLEADO = EMID
		left join RESERVAS on RESID = FACIDRESERVA
         WHERE FACPAGADA = 'S' " & BFac & " " & BCli & " " & BRes & " " & BRec & " " & BusP & " " & BNFac & "    

        union all

        SELECT 'F' + trim(CAST(FACNUM AS char)) as 'Nº Factura','' AS 'NIF','' as nombre,FACIDRESERVA as Reserva
          ,FACFECHA as 'Fecha Factura'
          ,FACSUBTOTAL as 'Base imponible'
          ,FACIVA as IVA
          ,FACTOTAL as Total
          ,case FACSIMPIFICADA
	      when 0 then 'Normal'
	      when 1 then 'Simplificada'
          when 2 then 'Normal manual'
          when 3 then 'Simplificada manual'
	      end as Tipo_Factura
		  
          ,FACEFECTIVO as Efectivo
          ,FACTARJETA as Tarjeta
          ,FACTRANSFERENCIA as Transferencia
          ,FACBIZUM as Bizum,FACPAGADA as Pagada
	      ,FACFECHAACCION as 'Fecha acción'
	      ,EMNOMBRE as 'Realizada por', '0' as Factura_asociada,FACIDCLIENTE as IDCliente,FACCAMBIADODATOS AS CD,FACQUIENCAMBIADATOS as QuienCD,'' as Porque,FACOBSERVACION
          ,FACSUBTOTAL10,FACIVA10,FACTOTAL10,FACSUBTOTAL21,FACIVA21,FACTOTAL21,FACSUBTOTALX,FACIVAX,FACTOTALX
        FROM SHERCOGESTIONHOTEL.dbo.FACTURAS
        inner join EMPLEADOS on FACEMPLEADO = EMID
		left join RESERVAS on RESID = FACIDRESERVA
          WHERE FACPAGADA = 'S'  " & BFac & " " & BCli & " " & BRes & " " & BRec & " " & BusPF & " " & BNFac & " and FACIDCLIENTE = 0

        UNION ALL

        SELECT  'R' + trim(CAST(FACRNUM AS char)) as 'Nº Factura',USDNI AS 'NIF',CASE WHEN usempresa IS NULL OR usempresa = '' THEN rtrim(USNOMBRE) + ' ' + rtrim(USAPELLIDO1) + ' ' + rtrim(USAPELLIDO2) ELSE usempresa END AS nombre,FACRIDRESERVA as Reserva
          ,FACRFECHA as 'Fecha Factura'
          ,FACrSUBTOTAL as 'Base imponible'
          ,FACrIVA as IVA
          ,FACRTOTAL as Total
          ,case FACRSIMPIFICADA
	      when 0 then 'Normal'
	      when 1 then 'Simplificada'
          when 2 then 'Normal manual'
          when 3 then 'Simplificada manual'
	      end as Tipo_Factura
		  
          ,0 Efectivo
          ,0  as Tarjeta
          ,0  as Transferencia
          ,0  as Bizum,'S' as Pagada
	      ,FACRFECHAACCION as 'Fecha acción'
	      ,EMNOMBRE as 'Realizada por', FACRNUMFAC as Factura_asociada,FACRIDCLIENTE as IDCliente,'N' AS CD,'' as QuienCD,'' as Porque,'' as FACOBSERVACION
          ,0 as FACSUBTOTAL10,0 as FACIVA10,0 as FACTOTAL10,0 as FACSUBTOTAL21,0 as FACIVA21,0 as FACTOTAL21,0 as FACSUBTOTALX,0 as FACIVAX,0 as FACTOTALX
        FROM SHERCOGESTIONHOTEL.dbo.FACTURASRECTIFICATIVAS
        inner join CLIENTES on USID = FACRIDCLIENTE
        inner join EMPLEADOS on FACREMPLEADO = EMID
		left join RESERVAS on RESID = FACRIDRESERVA
         left join FACTURAS on FACRNUMFAC = FACNUM 
         WHERE FACPAGADA = 'S'  " & fechas & " " & BFRR & " " & BPRR & " " & BPRF & " " & BusPR & " " & BNFRR & "         

        union all

        SELECT 'R' + trim(CAST(FACRNUM AS char)) as 'Nº Factura','' AS 'NIF','' as nombre,FACRIDRESERVA as Reserva
          ,FACRFECHA as 'Fecha Factura'
          ,FACRSUBTOTAL as 'Base imponible'
          ,FACRIVA as IVA
          ,FACRTOTAL as Total
          ,case FACRSIMPIFICADA
	      when 0 then 'Normal'
	      when 1 then 'Simplificada'
          when 2 then 'Normal manual'
          when 3 then 'Simplificada manual'
	      end as Tipo_Factura
		   
          ,0 Efectivo
          ,0 Tarjeta
          ,0 Transferencia
          ,0 Bizum,'S' as Pagada
	      ,FACRFECHAACCION as 'Fecha acción'
	      ,EMNOMBRE as 'Realizada por', FACRNUMFAC as Factura_asociada,FACRIDCLIENTE as IDCliente,'N' AS CD,'' as QuienCD,'' as Porque,'' as FACOBSERVACION
         ,0 as FACSUBTOTAL10,0 as FACIVA10,0 as FACTOTAL10,0 as FACSUBTOTAL21,0 as FACIVA21,0 as FACTOTAL21,0 as FACSUBTOTALX,0 as FACIVAX,0 as FACTOTALX
        FROM SHERCOGESTIONHOTEL.dbo.FACTURASRECTIFICATIVAS
        inner join EMPLEADOS on FACREMPLEADO = EMID
		left join RESERVAS on RESID = FACRIDRESERVA
         left join FACTURAS on FACRNUMFAC = FACNUM
          WHERE FACPAGADA = 'S'  " & fechas & " " & BFRR & " " & BPRR & " " & BPRF & " " & BusPRF & " " & BNFRR & " and FACRIDCLIENTE = 0

        UNION ALL

        SELECT  'R' + trim(CAST(FACRNUM AS char)) as 'Nº Factura',USDNI AS 'NIF',CASE WHEN usempresa IS NULL OR usempresa = '' THEN rtrim(USNOMBRE) + ' ' + rtrim(USAPELLIDO1) + ' ' + rtrim(USAPELLIDO2) ELSE usempresa END AS nombre,0 as Reserva
          ,FACRFECHA as 'Fecha Factura'
          ,FACrSUBTOTAL as 'Base imponible'
          ,FACrIVA as IVA
          ,FACRTOTAL as Total
          ,case FACRSIMPIFICADA
	      when 0 then 'Normal'
	      when 1 then 'Simplificada'
          when 2 then 'Normal manual'
          when 3 then 'Simplificada manual'
	      end as Tipo_Factura
		  
          ,0  as Efectivo
          ,0  as Tarjeta
          ,0  as Transferencia
          ,0  as Bizum,'S' as Pagada
	      ,FACRFECHAACCION as 'Fecha acción'
	      ,EMNOMBRE as 'Realizada por', 0 as Factura_asociada,FACRIDCLIENTE as IDCliente,'N' AS CD,'' as QuienCD,FACRPORQUE as Porque,'' as FACOBSERVACION
          ,0 as FACSUBTOTAL10,0 as FACIVA10,0 as FACTOTAL10,0 as FACSUBTOTAL21,0 as FACIVA21,0 as FACTOTAL21,0 as FACSUBTOTALX,0 as FACIVAX,0 as FACTOTALX
        FROM SHERCOGESTIONHOTEL.dbo.FACTURASRECTIFICATIVAS
        inner join CLIENTES on USID = FACRIDCLIENTE
        inner join EMPLEADOS on FACREMPLEADO = EMID
		WHERE FACRNUMFAC = '0' " & fechas & " " & BFRR & " " & BPRR & " " & BPRF & " " & BusPR & " " & BNFRR & " 
        order by 'Nº Factura'"

        ' All five parameters are always added as strings, even when the built text does not use
        ' them. The date strings are converted by SQL Server, so they must be in a form the server
        ' accepts.
        cmd = New SqlCommand(SQL, cn)
        cmd.Parameters.AddWithValue("@nombre", TextBoxNomBuscf.Text.Trim)
        cmd.Parameters.AddWithValue("@fini", MaskedTextBoxinibuscf.Text.Trim)
        cmd.Parameters.AddWithValue("@ffin", MaskedTextBoxfinbuscf.Text.Trim)
        cmd.Parameters.AddWithValue("@numres", TextBoxnumres.Text.Trim)
        cmd.Parameters.AddWithValue("@numfac", TextBoxbusnfac.Text.Trim)
        da = New SqlDataAdapter(cmd)
        dt = New DataTable

        ' The timeout is in seconds and covers the whole union query.
        cmd.CommandTimeout = 100

        Try
            ' If the fill fails, the cursor is restored and the connection closed before leaving,
            ' so the grid keeps its previous data.
            da.Fill(dt)
        Catch ex As Exception
            MsgBox("No se ha podido obtenerlas reservas" & vbLf & ex.Message, MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            cn.Close()
            Exit Sub
        End Try

        DataGridViconfac.DefaultCellStyle.WrapMode = DataGridViewTriState.True
        DataGridViconfac.RowsDefaultCellStyle.BackColor = Color.LightGray
        DataGridViconfac.AlternatingRowsDefaultCellStyle.BackColor = Color.White

        DataGridViconfac.DataSource = dt


        ' Colours the number cell by its prefix: corrective invoices starting with R turn orange,
        ' and every other row is treated as an invoice and shown green with white text.
        For Each row As DataGridViewRow In DataGridViconfac.Rows


            If Mid(row.Cells("Nº Factura").Value, 1, 1) = "R" Then
                row.Cells("Nº Factura").Style.BackColor = Color.Orange

            Else
                row.Cells("Nº Factura").Style.BackColor = Color.ForestGreen
                row.Cells("Nº Factura").Style.ForeColor = Color.White
            End If
        Next

        Me.Cursor = Cursors.Default
        cn.Close()

    End Sub

    ''' <summary>
    ''' Shows the lines of the document whose row header was clicked. When several rows are
    ''' selected, the loop keeps the last one. The number is the text after the first character, up
    ''' to ten characters, and the first character chooses which table is read.
    ''' </summary>
    Private Sub DataGridViconfac_RowHeaderMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DataGridViconfac.RowHeaderMouseClick
        Dim cmd As SqlCommand
        Dim da As SqlDataAdapter
        Dim dt As DataTable
        Dim SQL As String

        Dim tfac As String = ""
        Dim numfac As String = ""
        Dim connection As SqlConnection


        For Each row As DataGridViewRow In DataGridViconfac.SelectedRows
            numfac = Mid(Trim(row.Cells("Nº Factura").Value), 2, 10)
            tfac = Mid(Trim(row.Cells("Nº Factura").Value), 1, 1)

        Next

        ' numfac stays empty only when no row is selected.
        If numfac = "" Then
            MsgBox("No se ha seleccionado nunguna factura")
            Me.Cursor = Cursors.Default
        Else
            connection = New SqlConnection(CadenaConexionPrivaviaH)
            Try
                connection.Open()
            Catch ex As Exception
            End Try
            If connection.State = ConnectionState.Open Then

            Else
                MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical)
                Exit Sub
            End If

            If tfac = "F" Then
                ' Precio2 is the price with 10 percent added and rounded to two decimals, e.g. 100
                ' becomes 110.00.
                SQL = "SELECT DFACCANTIDAD as Cant,DFACPRECIO as Precio,DFACCONCEPTO as Concepto,round((DFACPRECIO * 1.1),2) as Precio2
        FROM [SHERCOGESTIONHOTEL].[dbo].[DETALLEFACTURAS]
        where DFACFACNUM = @numfac"

                cmd = New SqlCommand(SQL, connection)
                cmd.Parameters.AddWithValue("@numfac", numfac)
                da = New SqlDataAdapter(cmd)
                dt = New DataTable

                cmd.CommandTimeout = 100

                Try
                    da.Fill(dt)
                Catch ex As Exception
                    MsgBox("No se ha podido obtener los datos de la factura" & vbLf & ex.Message, MsgBoxStyle.Critical)
                    Me.Cursor = Cursors.Default
                    connection.Close()
                    Exit Sub
                End Try

                DataGridViewdetfac.DataSource = dt
            Else

                ' A corrective invoice is read from its own table as a single line, with quantity
                ' '1', its base amount as the price and its concept.
                SQL = "SELECT '1' as Cant,FACRSUBTOTAL as Precio,FACRCONCEPTO as Concepto,round((FACRSUBTOTAL * 1.1),2) as Precio2
        FROM [SHERCOGESTIONHOTEL].[dbo].[FACTURASRECTIFICATIVAS]
        where FACRNUM = @numfac"

                cmd = New SqlCommand(SQL, connection)
                cmd.Parameters.AddWithValue("@numfac", numfac)
                da = New SqlDataAdapter(cmd)
                dt = New DataTable

                cmd.CommandTimeout = 100

                Try
                    da.Fill(dt)
                Catch ex As Exception
                    MsgBox("No se ha podido obtener los datos de la factura" & vbLf & ex.Message, MsgBoxStyle.Critical)
                    Me.Cursor = Cursors.Default
                    connection.Close()
                    Exit Sub
                End Try

                DataGridViewdetfac.DataSource = dt
            End If

            ' Quantities of 0 are shown as 1. The change is made only in the bound grid, and
            ' nothing here writes it back to the database.
            For Each row As DataGridViewRow In DataGridViewdetfac.Rows


                If Trim(row.Cells("Cant").Value) = "0" Then
                    row.Cells("Cant").Value = "1"
                End If
            Next


            connection.Close()

        End If

    End Sub

    ''' <summary>
    ''' Copies the visible columns of DataGridViconfac into a new worksheet, with a title at row 3,
    ''' the header at row 7 and the data from row 8, then shows Excel to the user.
    ''' </summary>
    Private Sub PictureBox1CCLI_Click(sender As Object, e As EventArgs) Handles PictureBox1CCLI.Click
        'Crear archivo excel 


        Me.Cursor = Cursors.WaitCursor
        Dim aplicacionE2 As Excel.Application
        Dim libroE2 As Excel.Workbook
        Dim HojaCalculoConClientes As Excel.Worksheet 'La nueva hoja de calculo

        '* Pasamos los datos del DataGridView al libro
        aplicacionE2 = New Excel.Application
        libroE2 = aplicacionE2.Workbooks.Add

        'Creamos la hoja con clientes
        HojaCalculoConClientes = libroE2.Worksheets.Add
        ' NumeroFilas is the grid's row count, so each grid row becomes one sheet row.
        Dim NumeroColumnas = DataGridViconfac.ColumnCount
        Dim NumeroFilas = DataGridViconfac.RowCount
        Dim Lista As New List(Of String)

        For Columna = 0 To NumeroColumnas - 1
            If DataGridViconfac.Columns(Columna).Visible = True Then
                Lista.Add(DataGridViconfac.Columns(Columna).HeaderText.ToString())
            End If
        Next

        ' Two-dimensional arrays are written in a single Value2 assignment instead of cell by
        ' cell. The header array is 1 by n to match its one-row range.
        Dim cabecera = New Object(0, Lista.Count - 1) {}
        For Columna = 0 To Lista.Count - 1
            cabecera(0, Columna) = (Lista.Item(Columna))
        Next

        ' 30 - 23 is row 7, which leaves rows 1 to 6 for the logo and the title.
        HojaCalculoConClientes.Range(HojaCalculoConClientes.Cells(30 - 23, 1), HojaCalculoConClientes.Cells(30 - 23, Lista.Count)).Value2 = cabecera

        HojaCalculoConClientes.Range(HojaCalculoConClientes.Cells(30 - 23, 1), HojaCalculoConClientes.Cells(30 - 23, Lista.Count)).Interior.Color = ColorTranslator.ToOle(Color.LightSeaGreen)

        HojaCalculoConClientes.Rows.Item(30 - 23).Font.Bold = True


        Dim Datos = New Object(NumeroFilas - 1, Lista.Count - 1) {}
        For NumeroDeFila = 0 To NumeroFilas - 1 Step 1
            ' NumeroDeColumna counts only visible columns, so hidden grid columns leave no gap and
            ' it always equals the sheet column minus one.
            Dim NumeroDeColumna = 0
            For Columna = 0 To NumeroColumnas - 1 Step 1
                If DataGridViconfac.Columns(Columna).Visible = True Then
                    Dim Valor = DataGridViconfac.Rows(NumeroDeFila).Cells(Columna).Value
                    ' conversión de fecha a formato string:
                    If NumeroDeColumna = 4 AndAlso TypeOf Valor Is DateTime Then
                        Dim fecha = CDate(Valor)
                        Datos(NumeroDeFila, NumeroDeColumna) = fecha.ToString("yyyy-MM-dd")
                    Else
                        Datos(NumeroDeFila, NumeroDeColumna) = Valor
                    End If
                    NumeroDeColumna = (NumeroDeColumna + 1)
                End If
            Next
        Next

        Dim primeraCelda As Excel.Range = HojaCalculoConClientes.Cells(30 - 22, 1)
        ' The data fills rows 8 to NumeroFilas + 7; for 3 grid rows, that is rows 8 to 10.
        Dim ultimaCelda As Excel.Range = HojaCalculoConClientes.Cells(NumeroFilas + (30 - 23), Lista.Count)
        Dim rango As Excel.Range = HojaCalculoConClientes.Range(primeraCelda, ultimaCelda)

        rango.Value2 = Datos

        ' Sheet columns 5 and 15 get a day-month-year format. With every column visible, they hold
        ' Fecha Factura and Fecha acción.
        Dim primeraFecha As Excel.Range = HojaCalculoConClientes.Cells(30 - 22, 5)
        Dim ultimafecha As Excel.Range = HojaCalculoConClientes.Cells(NumeroFilas + (30 - 23), 5)
        Dim Rfecha As Excel.Range = HojaCalculoConClientes.Range(primeraFecha, ultimafecha)
        Rfecha.NumberFormat = "dd-mm-yyyy"

        Dim primeraFecha1 As Excel.Range = HojaCalculoConClientes.Cells(30 - 22, 15)
        Dim ultimafecha1 As Excel.Range = HojaCalculoConClientes.Cells(NumeroFilas + (30 - 23), 15)
        Dim Rfecha1 As Excel.Range = HojaCalculoConClientes.Range(primeraFecha1, ultimafecha1)
        Rfecha1.NumberFormat = "dd-mm-yyyy"
        HojaCalculoConClientes.Range(HojaCalculoConClientes.Cells(30 - 22, 1), HojaCalculoConClientes.Cells(NumeroFilas + (30 - 23), Lista.Count)).Value2 = Datos

        ' AutoFit runs after the data is in place, so the widths follow the written values.
        HojaCalculoConClientes.Columns.AutoFit()

        ' The embedded logo is first saved as a file next to the executable, because AddPicture
        ' takes a file path.
        Dim filePath As String = System.IO.Path.Combine(Application.StartupPath, "logo.PNG")
        My.Resources.Resources.Logo.Save(filePath)

        ' The logo sits 5 points from the top and left edges and measures 100 by 50 points. It is
        ' linked to the file and also saved with the workbook.
        HojaCalculoConClientes.Shapes.AddPicture(filePath, Microsoft.Office.Core.MsoTriState.msoCTrue, Microsoft.Office.Core.MsoTriState.msoCTrue, 5, 5, 100, 50)

        HojaCalculoConClientes.Cells(3, 4).Font.Bold = True
        HojaCalculoConClientes.Cells(3, 4).Font.Size = 24
        ' The title goes in cell D3, above the header row.
        HojaCalculoConClientes.Cells(3, 4).Value = "Listado facturas"

        'Si queremos hacer visible el libro y la hoja de calculo
        aplicacionE2.Application.Visible = True
        ' Clearing these references leaves Excel open and visible for the user to work with or
        ' save the workbook.
        HojaCalculoConClientes = Nothing 'Libero el objeto de la hoja de calculo
        libroE2 = Nothing
        aplicacionE2 = Nothing
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Closes this form. It first disposes each control in Principal.FlowLayoutBotones whose Text
    ''' equals this form's title, then disposes and closes the form.
    ''' </summary>
    Private Sub PictureBox2_Click(sender As Object, e As EventArgs) Handles PictureBox2.Click
        For Each c As Control In Principal.FlowLayoutBotones.Controls

            If c.Text = Text Then c.Dispose()

        Next
        Dispose()
        Close()
    End Sub

End Class
