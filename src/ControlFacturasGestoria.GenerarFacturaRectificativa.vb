' Handles the invoice-control form's rectifying-invoice button and its search grid. The button
' reads the selected invoice's number and total into shared LasVariables fields and opens the
' FacturaRectificativa dialog modally. When the dialog closes, it rebuilds a four-part UNION ALL
' query of ordinary and rectifying invoices from the form's filter boxes and rebinds the grid.
' OperadorComparacion vets the date-operator combo texts before they are put into the SQL.
' Invoice-number cells are coloured by their F/R prefix after each load and again on every
' column-header click.
Imports Font = iTextSharp.text.Font
Imports System.Data.SqlClient
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports ibanNet
Imports ibanNet.Iban
Partial Public Class ControlFacturasGestoria
    Inherits System.Windows.Forms.Form

    Private Sub PictureBoxgenfacref_Click(sender As Object, e As EventArgs) Handles PictureBoxgenfacref.Click
        Dim contador As Integer
        contador = 0

        ' Cleared first so that, when no row is selected, the shared field does not keep a number
        ' from an earlier use.
        LasVariables.elnumfacrec = 0

        Dim cadena1 As String, cursofin As String, cadenaprevio As String, cadenaini As String, cadenafin As String, cadenaid As String, cadenaord As String
        Dim cursofinr As String, cadenapreviol As String, cadenacodr As String, cadenainir As String, cadenafinr As String, cadenaidr As String, cadenaordr As String

        ' When several rows are selected, each one overwrites the shared fields, so the last row
        ' visited wins. contador only tells whether any row was selected at all.
        For Each row As DataGridViewRow In DataGridViconfac.SelectedRows
            ' The cell holds 'F' or 'R' followed by the number cast to SQL char, which SQL Server
            ' pads to 30 characters. Trim drops the padding and Mid from position 2 drops the
            ' prefix, so 'R57' plus spaces gives '57'. At most 10 characters are kept.
            LasVariables.elnumfacrec = Mid(Trim(row.Cells("Nº Factura").Value), 2, 10)

            LasVariables.elprecfacrec = Trim(row.Cells("Total").Value)

            contador = contador + 1
        Next
        If contador = 0 Then
            MsgBox("Selecciona una factura")
        Else

            ' Modal, so the reload below runs only after the dialog closes, and anything saved
            ' there appears in the refreshed list.
            FacturaRectificativa.ShowDialog()


            cadenaprevio = ""
            cadena1 = ""
            cadenaini = ""
            cursofin = ""
            cadenaord = ""
            cadenaid = ""
            ' Default filter used when no start date is entered: today onward. It takes the first
            ' 10 characters of the current date's string form, which depend on the culture's date
            ' format.
            cadenafin = " FACFECHA >= '" + Mid(Date.Now, 1, 10) + "'"
            cadenapreviol = ""
            cadenacodr = ""
            cadenainir = ""
            cursofinr = ""
            cadenaordr = ""
            cadenaidr = ""
            cadenafinr = " FACRFECHA >= '" + Mid(Date.Now, 1, 10) + "'"

            ' A masked date box counts as filled only with more than 4 trimmed characters, so a
            ' box holding just the mask literals is ignored. A start date replaces the today
            ' default in both the invoice and the rectifying clauses.
            If Len(MaskedTextBoxinibuscf.Text.Trim) > 4 Then
                Dim opini As String = OperadorComparacion(ComboBoxrtcontrolgr.Text)
                If opini Is Nothing Then
                    MsgBox("Operador de fecha no válido", MsgBoxStyle.Critical)
                    Exit Sub
                End If
                cadenaini = " FACFECHA " + opini + " @fechaini"
                cadenafin = ""
                cadenainir = " FACRFECHA " + opini + " @fechaini"
                cadenafinr = ""
            End If

            If Len(MaskedTextBoxfinbuscf.Text.Trim) > 4 Then
                Dim opfin As String = OperadorComparacion(ComboBoxrtcontrolgrs.Text)
                If opfin Is Nothing Then
                    MsgBox("Operador de fecha no válido", MsgBoxStyle.Critical)
                    Exit Sub
                End If
                ' Each WHERE needs exactly one leading condition without 'and'. If the start date
                ' already cleared the default, the end condition is appended with 'and'. If the
                ' default is still there, the end condition takes its place, so entering only an
                ' end date removes the today-onward limit.
                If cadenafin = "" Then
                    If cadenaini = "" Then
                        cursofin = " FACFECHA " + opfin + " @fechafin"
                    Else
                        cursofin = " and FACFECHA " + opfin + " @fechafin"
                    End If
                Else
                    cursofin = " FACFECHA " + opfin + " @fechafin"
                    cadenafin = ""
                End If

                ' Same choice, applied to the FACR columns used by the rectifying branches.
                If cadenafinr = "" Then
                    If cadenainir = "" Then
                        cursofinr = " FACRFECHA " + opfin + " @fechafin"
                    Else
                        cursofinr = " and FACRFECHA " + opfin + " @fechafin"
                    End If
                Else
                    cursofinr = " FACRFECHA " + opfin + " @fechafin"
                    cadenafinr = ""
                End If
            End If

            ' The name filter goes only into the branches joined to CLIENTES. The client-less
            ' branches get FACIDCLIENTE <> 0 (or FACRIDCLIENTE <> 0), which clashes with their own
            ' '= 0' condition, so a name search lists only invoices that have a client.
            If (TextBoxNomBuscf.Text.Trim <> "") Then
                cadenaprevio = " and rtrim(USNOMBRE) + ' ' + rtrim(USAPELLIDO1) + ' ' + rtrim(USAPELLIDO2) like '%' + @nombre + '%'"
                cadena1 = " and FACIDCLIENTE <> 0"
                cadenapreviol = " and rtrim(USNOMBRE) + ' ' + rtrim(USAPELLIDO1) + ' ' + rtrim(USAPELLIDO2) like '%' + @nombre + '%'"
                cadenacodr = " and FACRIDCLIENTE <> 0"
            End If

            ' Entries of a single character are ignored, both here and in the invoice-number check
            ' below.
            If Len(TextBoxnumres.Text.Trim) > 1 Then
                cadenaid = " and FACIDRESERVA = @numres"
                cadenaidr = " and FACRIDRESERVA = @numres"
            End If

            ' Written to the same variables after the reservation filter, so an invoice number,
            ' when given, replaces any reservation filter.
            If Len(TextBoxbusnfac.Text.Trim) > 1 Then
                cadenaid = " and FACNUM = @numfac"
                cadenaidr = " and FACRNUM = @numfac"
            End If

            Dim conexionh As New SqlConnection(LasVariables.CadenaConexionPrivaviaH)
            ' Open errors are swallowed; the State check below alone decides whether to continue.
            Try
                conexionh.Open()
            Catch ex As Exception
            End Try
            If conexionh.State = ConnectionState.Open Then
            Else
                MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical)
                Exit Sub
            End If

            ' Four branches joined with UNION ALL: invoices with a client, invoices with
            ' FACIDCLIENTE = 0 (blank client columns), and the same two for rectifying invoices.
            ' Numbers get the 'F' or 'R' prefix that the button handler and the colouring rely on.
            ' Rectifying rows take their payment columns from the original invoice through the
            ' left join on FACRNUMFAC, always show Pagada as 'S', and expose FACRNUMFAC as
            ' Factura_asociada.
            Dim cadenasql As String = "SELECT 'F' + CAST(FACNUM AS char) as 'Nº Factura',rtrim(USNOMBRE) + ' ' + rtrim(USAPELLIDO1) + ' ' + rtrim(USAPELLIDO2) as nombre,FACIDRESERVA as Reserva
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
         WHERE " + cadenafin + " " + cadenaini + " " + cursofin + " " + cadenaord + " " + cadenaprevio + " " + cadenaid + "    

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
          WHERE " + cadenafin + " " + cadenaini + " " + cursofin + " " + cadenaord + " " + cadena1 + " " + cadenaid + " and FACIDCLIENTE = 0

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
		  
          ,FACEFECTIVO as Efectivo
          ,FACTARJETA as Tarjeta
          ,FACTRANSFERENCIA as Transferencia
          ,FACBIZUM as Bizum,'S' as Pagada
	      ,FACRFECHAACCION as 'Fecha acción'
	      ,EMNOMBRE as 'Realizada por', FACRNUMFAC as Factura_asociada,USDNI as NIF,USDIRECCION as Dirección,USCP as CP,USMUNICIPIO as Municipio,USPROVINCIA as provincia
        FROM SHERCOGESTIONHOTEL.dbo.FACTURASRECTIFICATIVAS
        inner join CLIENTES on USID = FACRIDCLIENTE
        inner join EMPLEADOS on FACREMPLEADO = EMID
		left join RESERVAS on RESID = FACRIDRESERVA
         left join FACTURAS on FACRNUMFAC = FACNUM 
         WHERE " + cadenafinr + " " + cadenainir + " " + cursofinr + " " + cadenaordr + " " + cadenapreviol + " " + cadenaidr + "         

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
		   
          ,FACEFECTIVO as Efectivo
          ,FACTARJETA as Tarjeta
          ,FACTRANSFERENCIA as Transferencia
          ,FACBIZUM as Bizum,'S' as Pagada
	      ,FACRFECHAACCION as 'Fecha acción'
	      ,EMNOMBRE as 'Realizada por', FACRNUMFAC as Factura_asociada,'' as NIF,'' as Dirección,'' as CP,'' as Municipio,'' as provincia
        FROM SHERCOGESTIONHOTEL.dbo.FACTURASRECTIFICATIVAS
        inner join EMPLEADOS on FACREMPLEADO = EMID
		left join RESERVAS on RESID = FACRIDRESERVA
         left join FACTURAS on FACRNUMFAC = FACNUM
          WHERE " + cadenafinr + " " + cadenainir + " " + cursofinr + " " + cadenaordr + " " + cadenacodr + " " + cadenaidr + " and FACRIDCLIENTE = 0
        --order by 'Nº Factura'"


            ' Every parameter is added even when its clause was not built, each carrying the
            ' trimmed box text.
            Dim micomando As New SqlCommand(cadenasql, conexionh)
            micomando.Parameters.AddWithValue("@fechaini", MaskedTextBoxinibuscf.Text.Trim)
            micomando.Parameters.AddWithValue("@fechafin", MaskedTextBoxfinbuscf.Text.Trim)
            micomando.Parameters.AddWithValue("@nombre", TextBoxNomBuscf.Text.Trim)
            micomando.Parameters.AddWithValue("@numres", TextBoxnumres.Text.Trim)
            micomando.Parameters.AddWithValue("@numfac", TextBoxbusnfac.Text.Trim)
            Dim adaptador As New SqlDataAdapter(micomando)
            Dim tablalin As New DataTable()
            ' Timeout is in seconds. If the fill fails, the connection is closed and the grid
            ' keeps its previous data.
            micomando.CommandTimeout = 100
            Try
                adaptador.Fill(tablalin)
            Catch ex As Exception
                MsgBox("No se ha podido obtenerlas reservas" + vbLf + ex.Message, MsgBoxStyle.Critical)
                Cursor = Cursors.Default
                conexionh.Close()
                Exit Sub
            End Try

            DataGridViconfac.DefaultCellStyle.WrapMode = DataGridViewTriState.True
            DataGridViconfac.RowsDefaultCellStyle.BackColor = Color.LightGray
            DataGridViconfac.AlternatingRowsDefaultCellStyle.BackColor = Color.White

            ' Binding replaces the grid's rows, so the per-cell colours have to be applied
            ' afterwards.
            DataGridViconfac.DataSource = tablalin

            ' Rectifying invoices ('R' prefix) get an orange number cell; all others get green
            ' with white text.
            For Each row As DataGridViewRow In DataGridViconfac.Rows
                If Mid(row.Cells.Item("Nº Factura").Value, 1, 1) = "R" Then
                    row.Cells.Item("Nº Factura").Style.BackColor = Color.Orange
                Else
                    row.Cells.Item("Nº Factura").Style.BackColor = Color.ForestGreen
                    row.Cells.Item("Nº Factura").Style.ForeColor = Color.White
                End If
            Next

            conexionh.Close()
        End If

    End Sub

    ''' <summary>
    ''' Returns the trimmed text when it is one of the listed SQL Server comparison operators and
    ''' Nothing otherwise, so only these exact strings are concatenated into the query. A null text
    ''' is treated as empty and so is rejected.
    ''' </summary>
    Private Shared Function OperadorComparacion(texto As String) As String
        Dim op As String = If(texto, "").Trim
        Select Case op
            Case "=", "<>", "!=", ">", "<", ">=", "<=", "!<", "!>"
                Return op
            Case Else
                Return Nothing
        End Select
    End Function

    ''' <summary>
    ''' Reapplies the same F/R colouring as after a load on every header click, so the number cells
    ''' are coloured again after the user sorts by a column.
    ''' </summary>
    Private Sub DataGridViconfac_ColumnHeaderMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DataGridViconfac.ColumnHeaderMouseClick
        For Each row As DataGridViewRow In DataGridViconfac.Rows
            If Mid(row.Cells.Item("Nº Factura").Value, 1, 1) = "R" Then
                row.Cells.Item("Nº Factura").Style.BackColor = Color.Orange
            Else
                row.Cells.Item("Nº Factura").Style.BackColor = Color.ForestGreen
                row.Cells.Item("Nº Factura").Style.ForeColor = Color.White
            End If
        Next

    End Sub

    Private Sub MaskedTextBoxbuscf_Click(sender As Object, e As EventArgs) Handles MaskedTextBoxinibuscf.Click, MaskedTextBoxfinbuscf.Click
        ' Shared by both date boxes: a click puts the caret at the first mask position, so typing
        ' fills the date from its start.
        CType(sender, MaskedTextBox).SelectionStart = 0
    End Sub

End Class
