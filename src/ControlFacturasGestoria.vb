' Lists invoices and corrective invoices from the hotel management database in a grid, shows the
' lines of a chosen row, exports the list to an Excel workbook and closes itself. The search
' handler builds WHERE fragments from the filter boxes, joins four SELECTs with UNION ALL and
' binds the result to DataGridViconfac. It marks each row by the F or R prefix of the 'Nº Factura'
' column. The row header handler reads that same prefix back to choose its detail query and
' invoice number, and the export copies that grid's visible columns. Each handler opens and closes
' its own connection from LasVariables.CadenaConexionPrivaviaH, so no connection state is shared
' between them.
Partial Public Class ControlFacturasGestoria
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Turns the text of a comparison combo box into an operator that is spliced into the SQL text.
    ''' Only the six listed operators pass through unchanged; anything else, including an empty box,
    ''' becomes "=". For example "&lt;=" stays "&lt;=" and "between" becomes "=".
    ''' </summary>
    Private Function OperadorSeguro(operador As String) As String
        Select Case operador
            Case "=", "<", ">", "<=", ">=", "<>"
                Return operador
            Case Else
                Return "="
        End Select
    End Function

    ''' <summary>
    ''' Builds every filter twice, once on FACTURAS columns (FAC...) and once on
    ''' FACTURASRECTIFICATIVAS columns (FACR...). This lets the two invoice branches and the two
    ''' corrective branches of the union filter the same way on their own columns.
    ''' </summary>
    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click


        ' These two are never assigned in this handler, so they only add blanks to the WHERE
        ' clauses.
        Dim solofacanuladasfech As String = ""

        Dim soloanuladas As String = ""


        Dim whrfl As String = ""
        Dim whrfechrs As String = ""


        Dim whrcli As String = ""
        Dim whrclisc As String = ""

        ' Default date condition: invoices from today on. Mid takes the first ten characters of
        ' Now converted to text in the current culture, which for a dd/MM/yyyy culture is the
        ' whole date without the time.
        Dim whrfec As String = " FACFECHA >= '" & Mid(Now, 1, 10) & "'"
        Dim whr_servsc As String = ""
        Dim whr_servs As String = ""

        Dim whr_servsrec As String = ""

        'Facturas rectificativas 
        Dim whrcli2 As String = ""
        Dim whrclisc2 As String = ""

        Dim whr_servs2rec As String = ""
        'Facturas rectificativas fin

        Dim whrfec2 As String = " FACRFECHA >= '" & Mid(Now, 1, 10) & "'"


        ' A start date is used when the trimmed box holds more than four characters. It replaces
        ' the default "today onward" condition, so each WHERE still begins with exactly one
        ' condition and no leading "and".
        If Len(MaskedTextBoxinibuscf.Text.Trim) > 4 Then
            whrfl = " FACFECHA " & OperadorSeguro(ComboBoxrtcontrolgr.Text.Trim) & " @fechaini"
            whrfec = ""

            whrfechrs = " FACRFECHA " & OperadorSeguro(ComboBoxrtcontrolgr.Text.Trim) & " @fechaini"
            whrfec2 = ""
        End If

        ' The end condition is joined with " and " when a start condition exists; otherwise it
        ' becomes the leading condition itself. With ">=" and "<=" chosen this gives " FACFECHA >=
        ' @fechaini and FACFECHA <= @fechafin". With only the end box filled it gives " FACFECHA
        ' <= @fechafin".
        If Len(MaskedTextBoxfinbuscf.Text.Trim) > 4 Then

            If whrfec = "" Then
                If whrfl = "" Then
                    whr_servs = " FACFECHA " & OperadorSeguro(ComboBoxrtcontrolgrs.Text.Trim) & " @fechafin"
                Else
                    whr_servs = " and FACFECHA " & OperadorSeguro(ComboBoxrtcontrolgrs.Text.Trim) & " @fechafin"
                End If
            Else
                whr_servs = " FACFECHA " & OperadorSeguro(ComboBoxrtcontrolgrs.Text.Trim) & " @fechafin"
                whrfec = ""
            End If

            ' Same joining rule for the corrective invoice date, kept in step with the FACFECHA
            ' block above.
            If whrfec2 = "" Then
                If whrfechrs = "" Then
                    whr_servs2rec = " FACRFECHA " & OperadorSeguro(ComboBoxrtcontrolgrs.Text.Trim) & " @fechafin"
                Else
                    whr_servs2rec = " and FACRFECHA " & OperadorSeguro(ComboBoxrtcontrolgrs.Text.Trim) & " @fechafin"
                End If
            Else
                whr_servs2rec = " FACRFECHA " & OperadorSeguro(ComboBoxrtcontrolgrs.Text.Trim) & " @fechafin"
                whrfec2 = ""
            End If

        End If

        ' Matches the text anywhere in the first name plus both surnames. whrclisc adds
        ' "FACIDCLIENTE <> 0" to the client-less branch, which already requires FACIDCLIENTE = 0,
        ' so that branch returns nothing and a name search only yields invoices tied to a client.
        If TextBoxNomBuscf.Text.Trim <> "" Then
            whrcli = " and rtrim(USNOMBRE) + ' ' + rtrim(USAPELLIDO1) + ' ' + rtrim(USAPELLIDO2) like '%' + @nombre + '%'"
            whrclisc = " and FACIDCLIENTE <> 0"

            whrcli2 = " and rtrim(USNOMBRE) + ' ' + rtrim(USAPELLIDO1) + ' ' + rtrim(USAPELLIDO2) like '%' + @nombre + '%'"
            whrclisc2 = " and FACRIDCLIENTE <> 0"
        End If

        ' A reservation number is applied only when it has more than one character.
        If Len(TextBoxnumres.Text.Trim) > 1 Then
            whr_servsc = " and FACIDRESERVA = @numres"
            whr_servsrec = " and FACRIDRESERVA = @numres"
        End If

        ' This assigns the same variables as the reservation filter. When both boxes are filled,
        ' only the invoice number ends up in the query.
        If Len(TextBoxbusnfac.Text.Trim) > 1 Then

            whr_servsc = " and FACNUM = @numfac"
            whr_servsrec = " and FACRNUM = @numfac"
        End If



        ' Errors from Open are discarded here; the State check below decides whether to go on.
        Dim conF_reserva As New SqlClient.SqlConnection(LasVariables.CadenaConexionPrivaviaH)
        Try
            conF_reserva.Open()
        Catch ex As Exception
        End Try

        If conF_reserva.State = ConnectionState.Open Then

        Else
            MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' Four branches share one column layout, because UNION ALL matches columns by position and
        ' names them from the first branch. CAST(... AS char) without a length gives a fixed
        ' 30-character value padded with spaces, which is why readers of 'Nº Factura' trim it. The
        ' corrective branches fix Pagada to 'S' and negate the payment amounts taken from the
        ' original invoice, joined through FACRNUMFAC. The client-less branches fill the name and
        ' address columns with empty strings.
        Dim verF_reserva As String = "SELECT 'F' + CAST(FACNUM AS char) as 'Nº Factura',rtrim(USNOMBRE) + ' ' + rtrim(USAPELLIDO1) + ' ' + rtrim(USAPELLIDO2) as nombre,FACIDRESERVA as Reserva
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
	      ,EMNOMBRE as 'Realizada por', '0' as Factura_asociada,USDNI as NIF,USDIRECCION as Dirección,USCP as CP,USMUNICIPIO as Municipio,USPROVINCIA as provincia
        FROM SHERCOGESTIONHOTEL.dbo.FACTURAS
        inner join CLIENTES on USID = FACIDCLIENTE
        inner join EMPLEADOS on FACEMPLEADO = EMID
		left join RESERVAS on RESID = FACIDRESERVA
         WHERE " & whrfec & " " & whrfl & " " & whr_servs & " " & soloanuladas & " " & whrcli & " " & whr_servsc & "    

        union all

        SELECT 'F' + CAST(FACNUM AS char) as 'Nº Factura','' as nombre,FACIDRESERVA as Reserva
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
	      ,EMNOMBRE as 'Realizada por', '0' as Factura_asociada,'' as NIF,'' as Dirección,'' as CP,'' as Municipio,'' as provincia
        FROM SHERCOGESTIONHOTEL.dbo.FACTURAS
        inner join EMPLEADOS on FACEMPLEADO = EMID
		left join RESERVAS on RESID = FACIDRESERVA
          WHERE " & whrfec & " " & whrfl & " " & whr_servs & " " & soloanuladas & " " & whrclisc & " " & whr_servsc & " and FACIDCLIENTE = 0

        UNION ALL

        SELECT  'R' + CAST(FACRNUM AS char) as 'Nº Factura',rtrim(USNOMBRE) + ' ' + rtrim(USAPELLIDO1) + ' ' + rtrim(USAPELLIDO2) as nombre,FACRIDRESERVA as Reserva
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
		  
          ,FACEFECTIVO * -1  as Efectivo
          ,FACTARJETA * -1  as Tarjeta
          ,FACTRANSFERENCIA * -1  as Transferencia
          ,FACBIZUM * -1  as Bizum,'S' as Pagada
	      ,FACRFECHAACCION as 'Fecha acción'
	      ,EMNOMBRE as 'Realizada por', FACRNUMFAC as Factura_asociada,USDNI as NIF,USDIRECCION as Dirección,USCP as CP,USMUNICIPIO as Municipio,USPROVINCIA as provincia
        FROM SHERCOGESTIONHOTEL.dbo.FACTURASRECTIFICATIVAS
        inner join CLIENTES on USID = FACRIDCLIENTE
        inner join EMPLEADOS on FACREMPLEADO = EMID
		left join RESERVAS on RESID = FACRIDRESERVA
         left join FACTURAS on FACRNUMFAC = FACNUM 
         WHERE " & whrfec2 & " " & whrfechrs & " " & whr_servs2rec & " " & solofacanuladasfech & " " & whrcli2 & " " & whr_servsrec & "         

        union all

        SELECT 'R' + CAST(FACRNUM AS char) as 'Nº Factura','' as nombre,FACRIDRESERVA as Reserva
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
		   
          ,FACEFECTIVO * -1  as Efectivo
          ,FACTARJETA * -1  as Tarjeta
          ,FACTRANSFERENCIA * -1  as Transferencia
          ,FACBIZUM * -1  as Bizum,'S' as Pagada
	      ,FACRFECHAACCION as 'Fecha acción'
	      ,EMNOMBRE as 'Realizada por', FACRNUMFAC as Factura_asociada,'' as NIF,'' as Dirección,'' as CP,'' as Municipio,'' as provincia
        FROM SHERCOGESTIONHOTEL.dbo.FACTURASRECTIFICATIVAS
        inner join EMPLEADOS on FACREMPLEADO = EMID
		left join RESERVAS on RESID = FACRIDRESERVA
         left join FACTURAS on FACRNUMFAC = FACNUM
          WHERE " & whrfec2 & " " & whrfechrs & " " & whr_servs2rec & " " & solofacanuladasfech & " " & whrclisc2 & " " & whr_servsrec & " and FACRIDCLIENTE = 0
        --order by 'Nº Factura'"
        ' All five parameters are always added, even when their fragment is missing from the text.
        ' AddWithValue passes them as strings, so the server converts them where they meet date or
        ' numeric columns.
        Dim dar_dato_comandoF_reserva As New SqlClient.SqlCommand(verF_reserva, conF_reserva)
        dar_dato_comandoF_reserva.Parameters.AddWithValue("@fechaini", MaskedTextBoxinibuscf.Text.Trim)
        dar_dato_comandoF_reserva.Parameters.AddWithValue("@fechafin", MaskedTextBoxfinbuscf.Text.Trim)
        dar_dato_comandoF_reserva.Parameters.AddWithValue("@nombre", TextBoxNomBuscf.Text.Trim)
        dar_dato_comandoF_reserva.Parameters.AddWithValue("@numres", TextBoxnumres.Text.Trim)
        dar_dato_comandoF_reserva.Parameters.AddWithValue("@numfac", TextBoxbusnfac.Text.Trim)
        Dim dar_datoadapF_reserva As New SqlClient.SqlDataAdapter(dar_dato_comandoF_reserva)
        Dim dtdatoF_reserva As New DataTable

        ' The timeout must be set before Fill to apply to this query.
        dar_dato_comandoF_reserva.CommandTimeout = 100
        Try
            ' On failure the user sees the server message, and the connection is closed before
            ' leaving.
            dar_datoadapF_reserva.Fill(dtdatoF_reserva)
        Catch ex As Exception
            MsgBox("No se ha podido obtenerlas reservas" & vbLf & ex.Message, MsgBoxStyle.Critical)
            conF_reserva.Close()
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try

        ' Rows alternate light gray and white; cells wrap long text such as addresses.
        DataGridViconfac.DefaultCellStyle.WrapMode = DataGridViewTriState.True

        DataGridViconfac.RowsDefaultCellStyle.BackColor = Color.LightGray

        DataGridViconfac.AlternatingRowsDefaultCellStyle.BackColor = Color.White

        DataGridViconfac.DataSource = dtdatoF_reserva

        ' Colouring has to follow the DataSource assignment, because the rows exist only after
        ' binding. Corrective rows ("R...") get orange, and all others get green with white text.
        For Each fila As DataGridViewRow In DataGridViconfac.Rows
            If Mid(fila.Cells("Nº Factura").Value, 1, 1) = "R" Then
                fila.Cells("Nº Factura").Style.BackColor = Color.Orange
            Else
                fila.Cells("Nº Factura").Style.BackColor = Color.ForestGreen
                fila.Cells("Nº Factura").Style.ForeColor = Color.White
            End If

        Next
        conF_reserva.Close()
    End Sub

    ''' <summary>
    ''' Shows the lines of the invoice behind the clicked row. num and fact keep the values from the
    ''' last row enumerated in SelectedRows. Trim removes the char padding before splitting, so
    ''' "F123" plus spaces gives fact "F" and num "123"; Mid keeps at most ten digits after the
    ''' prefix.
    ''' </summary>
    Private Sub DataGridViconfac_RowHeaderMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DataGridViconfac.RowHeaderMouseClick
        Dim fact As String = ""
        Dim num As String = ""
        For Each fila As DataGridViewRow In DataGridViconfac.SelectedRows
            num = Mid(Trim(fila.Cells("Nº Factura").Value), 2, 10)
            fact = Mid(Trim(fila.Cells("Nº Factura").Value), 1, 1)

        Next


        ' An empty selection leaves num empty, so nothing is queried.
        If num = "" Then
            MsgBox("No se ha seleccionado nunguna factura")
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        Dim conF_reserva As New SqlClient.SqlConnection(LasVariables.CadenaConexionPrivaviaH)
        Try
            conF_reserva.Open()
        Catch ex As Exception
        End Try

        If conF_reserva.State = ConnectionState.Open Then

        Else
            MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical)
            Exit Sub
        End If

        Dim det_fact As String

        ' "F" rows read their own lines from DETALLEFACTURAS. Any other prefix is treated as
        ' corrective and shown as one row: quantity '1', the subtotal as price and the corrective
        ' concept.
        If fact = "F" Then

            det_fact = "SELECT DFACCANTIDAD as Cant,DFACPRECIO as Precio,DFACCONCEPTO as Concepto
        FROM [SHERCOGESTIONHOTEL].[dbo].[DETALLEFACTURAS]
        where DFACFACNUM = @num"

            Dim dar_dato_comandoF_reserva As New SqlClient.SqlCommand(det_fact, conF_reserva)
            dar_dato_comandoF_reserva.Parameters.AddWithValue("@num", num)
            Dim dar_datoadapF_reserva As New SqlClient.SqlDataAdapter(dar_dato_comandoF_reserva)
            Dim dtdatoF_reserva As New DataTable

            dar_dato_comandoF_reserva.CommandTimeout = 100
            Try
                dar_datoadapF_reserva.Fill(dtdatoF_reserva)
            Catch ex As Exception
                MsgBox("No se ha podido obtener los datos de la factura" & vbLf & ex.Message, MsgBoxStyle.Critical)
                Me.Cursor = Cursors.Default
                Exit Sub
            End Try

            DataGridViewdetfac.DataSource = dtdatoF_reserva

        Else


            det_fact = "SELECT '1' as Cant,FACRSUBTOTAL as Precio,FACRCONCEPTO as Concepto
        FROM [SHERCOGESTIONHOTEL].[dbo].[FACTURASRECTIFICATIVAS]
        where FACRNUM = @num"

            Dim dar_dato_comandoF_reserva As New SqlClient.SqlCommand(det_fact, conF_reserva)
            dar_dato_comandoF_reserva.Parameters.AddWithValue("@num", num)
            Dim dar_datoadapF_reserva As New SqlClient.SqlDataAdapter(dar_dato_comandoF_reserva)
            Dim dtdatoF_reserva As New DataTable

            dar_dato_comandoF_reserva.CommandTimeout = 100
            Try
                dar_datoadapF_reserva.Fill(dtdatoF_reserva)
            Catch ex As Exception
                MsgBox("No se ha podido obtener los datos de la factura" & vbLf & ex.Message, MsgBoxStyle.Critical)
                Me.Cursor = Cursors.Default
                Exit Sub
            End Try

            DataGridViewdetfac.DataSource = dtdatoF_reserva

        End If


        ' Runs on whichever table was bound above. A line stored with quantity 0 is shown as 1;
        ' because the grid is bound, the new value also goes into the DataTable.
        For Each fila As DataGridViewRow In DataGridViewdetfac.Rows
            If Trim(fila.Cells("Cant").Value) = "0" Then
                fila.Cells("Cant").Value = "1"
            End If

        Next

        conF_reserva.Close()
    End Sub

    ''' <summary>
    ''' Exports the invoice grid to a new Excel workbook that is left open and unsaved for the user.
    ''' Headers go in row 7 and data starts at row 8, leaving rows 1 to 6 for the logo and the
    ''' title.
    ''' </summary>
    Private Sub PictureBox1CCLI_Click(sender As Object, e As EventArgs) Handles PictureBox1CCLI.Click
        Me.Cursor = Cursors.WaitCursor
        Dim excels As New Microsoft.Office.Interop.Excel.Application
        Dim libros_trabajo As Microsoft.Office.Interop.Excel.Workbook
        libros_trabajo = excels.Workbooks.Add

        Dim hojas_trabajo As Microsoft.Office.Interop.Excel.Worksheet
        'hacemos la hoja activa de trabajo
        hojas_trabajo = libros_trabajo.Worksheets.Add

        Dim NCol As Integer = DataGridViconfac.ColumnCount
        Dim NRow As Integer = DataGridViconfac.RowCount

        ' The sheet column index counts only visible grid columns, so hidden columns leave no
        ' gaps. If grid column 2 is hidden, grid column 3 lands in sheet column 2.
        Dim IndiceColumna As Int32 = 1

        'Anadimos los encabezados
        For col = 1 To NCol
            If DataGridViconfac.Columns(col - 1).Visible Then
                hojas_trabajo.Cells.Item(7, IndiceColumna) = DataGridViconfac.Columns(col - 1).HeaderText.ToString
                hojas_trabajo.Cells.Item(7, IndiceColumna).Interior.Color = ColorTranslator.ToOle(Color.LightSeaGreen)
                hojas_trabajo.Cells.Item(7, IndiceColumna).Font.Bold = True
                IndiceColumna += 1
            End If
        Next

        'anadimos el contenido de la grilla
        Dim IndiceFila As Int32 = 1
        ' IndiceFila is the sheet column index for each data row, restarted at 1 for every row.
        ' Grid row r goes to sheet row r + 8 so that it sits under the header row 7.
        For row = 0 To NRow - 1
            For col = 0 To NCol - 1
                If DataGridViconfac.Columns(col).Visible Then
                    hojas_trabajo.Cells.Item(row + 8, IndiceFila) = DataGridViconfac.Rows(row).Cells(col).Value
                    IndiceFila += 1
                End If
            Next
            IndiceFila = 1
        Next

        hojas_trabajo.Rows.Item(7).Font.Bold = 1
        hojas_trabajo.Rows.Item(7).HorizontalAlignment = 3

        ' AutoFit runs after the data is written, so widths follow the longest values.
        hojas_trabajo.Columns.AutoFit()

        'Formateamos el tamano del logotipo dentro de la cabecera son picturebox local
        Dim oRango1 As Object
        Dim flMediaColumna As Object
        Dim flMediaFila As Object


        oRango1 = hojas_trabajo.Cells(1, 1)
        flMediaColumna = (oRango1.Offset(0, 1).Left - oRango1.Left) / 2
        flMediaFila = (oRango1.Offset(1, 0).Top - oRango1.Top) / 2
        flMediaColumna = oRango1.Left + flMediaColumna
        flMediaFila = oRango1.Top + flMediaFila
        flMediaColumna = flMediaColumna + 120
        flMediaFila = flMediaFila + (77 / 2)
        If flMediaColumna < 1 Then flMediaColumna = 1
        If flMediaFila < 1 Then flMediaFila = 1
        'fin del formateo del logotipo de la cabecera

        hojas_trabajo.Cells(4, 4).Font.Bold = True
        ' The title goes in D4 at size 24. WrapText is off so the title stays on one line across
        ' the columns.
        hojas_trabajo.Cells(4, 4).Font.Size = 24
        hojas_trabajo.Cells(4, 4).WrapText = False 'Ajustar texto
        hojas_trabajo.Cells(4, 4).value = "Listado facturas"

        ' AddPicture needs a file path, so the embedded logo resource is first written to the
        ' program folder. Each export overwrites that file.
        Dim rutaDestino = IO.Path.Combine(Application.StartupPath, "logo.PNG")
        My.Resources.Logo.Save(rutaDestino)
        ' The logo is placed at 5,5 points from the sheet's top-left corner, 100 wide and 80 high,
        ' inside the blank rows above the header.
        hojas_trabajo.Shapes.AddPicture(rutaDestino, Microsoft.Office.Core.MsoTriState.msoCTrue, Microsoft.Office.Core.MsoTriState.msoCTrue, 5, 5, 100, 80)

        ' Excel is only shown, not closed, so the user keeps the workbook open.
        excels.Application.Visible = True

        ' Only the local references are cleared; the Excel instance keeps running because Quit is
        ' never called.
        hojas_trabajo = Nothing
        libros_trabajo = Nothing
        excels = Nothing
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Closes the screen: removes the "Control de Facturas" button from
    ''' Principal.FlowLayoutBotones, matched by its caption text, and then disposes this form.
    ''' </summary>
    Private Sub PictureBox2_Click(sender As Object, e As EventArgs) Handles PictureBox2.Click
        For Each ctrl As Control In Principal.FlowLayoutBotones.Controls
            If ctrl.Text = "Control de Facturas" Then
                ctrl.Dispose()
            End If
        Next

        Me.Dispose()
        Me.Close()


    End Sub

End Class
