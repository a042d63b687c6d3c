' Opens the corrective-invoice dialog for the invoice selected in the grid, then reloads that grid
' with normal and corrective invoices. The click handler copies the selected invoice's number and
' total into shared fields before showing the dialog. It then builds a filtered query from the
' search controls, using OperadorFecha to limit the comparison operators taken from the combo
' boxes. Rows are told apart by an F or R prefix on the invoice number, and both handlers use that
' prefix to colour the number cell.
Imports System.Data.SqlClient
Partial Public Class ControlFacturas
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only an exact match from the list ever reaches the SQL text. The trimmed combo text is kept
    ''' if it is one of the listed operators, otherwise "=" is used. For example " &gt;= " gives
    ''' "&gt;=", while "=&gt;" or an empty box gives "=".
    ''' </summary>
    Private Function OperadorFecha(texto As String) As String
        Dim operadores() As String = {"=", "<", ">", "<=", ">=", "<>", "!="}
        Dim operador As String = Trim(texto)
        If Array.IndexOf(operadores, operador) < 0 Then
            operador = "="
        End If
        Return operador
    End Function

    Private Sub PictureBoxgenfacref_Click(sender As Object, e As EventArgs) Handles PictureBoxgenfacref.Click

        ' Counts the selected rows so that a click with nothing selected can be refused below.
        Dim Filasele As Integer = 0
        elnumfacrec = 0
        For Each row As DataGridViewRow In DataGridViconfac.SelectedRows
            ' Strips the one-letter F or R prefix that the query adds to the number, so "F1234"
            ' leaves "1234". With several rows selected, the loop keeps the values of the last row
            ' it visits.
            elnumfacrec = Mid(Trim(row.Cells("Nº Factura").Value), 2, 10)
            elprecfacrec = Trim(row.Cells("Total").Value)
            Filasele = Filasele + 1

        Next
        If Filasele = 0 Then
            MsgBox("Selecciona una factura")
            Exit Sub
        End If
        ' The dialog is modal, so the reload below runs only after it has closed.
        FacturaRectificativa.ShowDialog()

        'añadido para filtros 31/10
        Dim buscnom As String = ""
        Dim buscrespag As String = ""
        Dim buscnumfactu As String = ""
        Dim buscfecha As String = ""
        Dim buscpor As String = ""
        Dim buscnumfac As String = ""
        'hay duplicidad al hace dos selects
        Dim buscfech As String = " FACFECHA >= '" & Mid(Date.Now, 1, 10) & "'"
        Dim buscnom2 As String = ""
        Dim buscrespag2 As String = ""
        Dim buscnumfactu2 As String = ""
        Dim buscfecha2 As String = ""
        Dim buscpor2 As String = ""
        Dim buscnumfac2 As String = ""
        'hay duplicidad al hace dos selects
        Dim buscfech2 As String = " FACRFECHA >= '" & Mid(Date.Now, 1, 10) & "'"
        ' Fragments come in pairs. The unsuffixed ones go into the two FACTURAS selects and the
        ' "2" ones into the three FACTURASRECTIFICATIVAS selects, with the same meaning on the
        ' matching column. A start date longer than four characters replaces the today default, so
        ' it becomes the first condition and has no leading "and".
        If Len(Me.MaskedTextBoxinibuscf.Text.Trim) > 4 Then
            buscfecha = " FACFECHA " & OperadorFecha(ComboBoxrtcontrolgr.Text) & " @fechaini"
            buscfech = ""
            'hay duplicidad al hace dos selects
            buscfecha2 = " FACRFECHA " & OperadorFecha(ComboBoxrtcontrolgr.Text) & " @fechaini"
            buscfech2 = ""
        End If

        ' Exactly one of buscfech, buscfecha or buscrespag opens each WHERE clause without "and",
        ' and every other fragment starts with "and". With a start date, the end date is appended
        ' as "and FACFECHA op @fechafin"; without one, it replaces the today default. For example,
        ' both dates filled with ">=" and "<=" give "FACFECHA >= @fechaini and FACFECHA <=
        ' @fechafin".
        If Len(Me.MaskedTextBoxfinbuscf.Text.Trim) > 4 Then
            If buscfech = "" Then
                If buscfecha = "" Then
                    buscrespag = " FACFECHA " & OperadorFecha(ComboBoxrtcontrolgrs.Text) & " @fechafin"
                Else
                    buscrespag = " and FACFECHA " & OperadorFecha(ComboBoxrtcontrolgrs.Text) & " @fechafin"
                End If

            Else
                buscrespag = " FACFECHA " & OperadorFecha(ComboBoxrtcontrolgrs.Text) & " @fechafin"
                buscfech = ""
            End If
            'hay duplicidad al hace dos selects

            If buscfech2 = "" Then
                If buscfecha2 = "" Then
                    buscrespag2 = " FACRFECHA " & OperadorFecha(ComboBoxrtcontrolgrs.Text) & " @fechafin"
                Else
                    buscrespag2 = " and FACRFECHA " & OperadorFecha(ComboBoxrtcontrolgrs.Text) & " @fechafin"
                End If

            Else
                buscrespag2 = " FACRFECHA " & OperadorFecha(ComboBoxrtcontrolgrs.Text) & " @fechafin"
                buscfech2 = ""
            End If
        End If
        ' The name filter matches anywhere in the name plus both surnames, and only in the selects
        ' joined to CLIENTES. The buscpor fragments go to the client-less selects, whose WHERE
        ' also requires client id 0, so those selects return nothing while a name is being
        ' searched.
        If Me.TextBoxNomBuscf.Text.Trim <> "" Then
            buscnom = " and rtrim(USNOMBRE) + ' ' + rtrim(USAPELLIDO1) + ' ' + rtrim(USAPELLIDO2) like '%' + @nombre + '%'"
            buscpor = " and FACIDCLIENTE <> 0"
            'hay duplicidad al hace dos selects
            buscnom2 = " and rtrim(USNOMBRE) + ' ' + rtrim(USAPELLIDO1) + ' ' + rtrim(USAPELLIDO2) like '%' + @nombre + '%'"
            buscpor2 = " and FACRIDCLIENTE <> 0"
        End If
        ' The reservation filter, like the invoice-number filter below, applies only when more
        ' than one character is typed; a single character is ignored.
        If Len(Me.TextBoxnumres.Text.Trim) > 1 Then
            buscnumfac = " and FACIDRESERVA = @numres"
            'hay duplicidad al hace dos selects
            buscnumfac2 = " and FACRIDRESERVA = @numres"

        End If

        If Len(Me.TextBoxbusnfac.Text.Trim) > 1 Then
            buscnumfactu = " and FACNUM = @numfac"
            'hay duplicidad al hace dos selects
            buscnumfactu2 = " and FACRNUM = @numfac"
        End If

        ' A failure to open is swallowed here and detected through the connection state just
        ' below.
        Dim conex = New SqlConnection(CadenaConexionPrivaviaH)
        Try
            conex.Open()
        Catch ex As Exception
        End Try
        If conex.State = ConnectionState.Open Then
        Else
            MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' Five UNION ALL selects are combined: invoices with a client, invoices with client 0
        ' (blank NIF and name), corrective invoices with a client, corrective invoices with client
        ' 0, and corrective invoices with a client whose linked invoice number is '0' (reservation
        ' 0, with FACRPORQUE as Porque). All five must keep the same columns in the same order.
        ' Corrective rows fill the payment and tax-breakdown columns with 0 and Pagada with 'S'.
        ' Ordering is on the prefixed text, so F rows come before R rows and numbers sort as
        ' strings.
        Dim sql As String = "SELECT 'F' + trim(CAST(FACNUM AS char)) as 'Nº Factura',USDNI AS 'NIF',CASE WHEN usempresa IS NULL OR usempresa = '' THEN rtrim(USNOMBRE) + ' ' + rtrim(USAPELLIDO1) + ' ' + rtrim(USAPELLIDO2) ELSE usempresa END AS nombre,FACIDRESERVA as Reserva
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
         WHERE " & buscfech & " " & buscfecha & " " & buscrespag & " " & buscnumfactu & " " & buscnom & " " & buscnumfac & "    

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
          WHERE " & buscfech & " " & buscfecha & " " & buscrespag & " " & buscnumfactu & " " & buscpor & " " & buscnumfac & " and FACIDCLIENTE = 0

        UNION ALL

        SELECT  'R' + trim(trim(CAST(FACRNUM AS char))) as 'Nº Factura',USDNI AS 'NIF',CASE WHEN usempresa IS NULL OR usempresa = '' THEN rtrim(USNOMBRE) + ' ' + rtrim(USAPELLIDO1) + ' ' + rtrim(USAPELLIDO2) ELSE usempresa END AS nombre,FACRIDRESERVA as Reserva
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
		  
          ,0 as Efectivo
          ,0 as Tarjeta
          ,0 as Transferencia
          ,0 Bizum,'S' as Pagada
	      ,FACRFECHAACCION as 'Fecha acción'
	      ,EMNOMBRE as 'Realizada por', FACRNUMFAC as Factura_asociada,FACRIDCLIENTE as IDCliente,'N' AS CD,'' as QuienCD,'' as Porque,'' as FACOBSERVACION
          ,0 as FACSUBTOTAL10,0 as FACIVA10,0 as FACTOTAL10,0 as FACSUBTOTAL21,0 as FACIVA21,0 as FACTOTAL21,0 as FACSUBTOTALX,0 as FACIVAX,0 as FACTOTALX
        FROM SHERCOGESTIONHOTEL.dbo.FACTURASRECTIFICATIVAS
        inner join CLIENTES on USID = FACRIDCLIENTE
        inner join EMPLEADOS on FACREMPLEADO = EMID
		left join RESERVAS on RESID = FACRIDRESERVA
         left join FACTURAS on FACRNUMFAC = FACNUM 
         WHERE " & buscfech2 & " " & buscfecha2 & " " & buscrespag2 & " " & buscnumfactu2 & " " & buscnom2 & " " & buscnumfac2 & "         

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
		   
          ,0 as Efectivo
          ,0 as Tarjeta
          ,0 as Transferencia
          ,0 as Bizum,'S' as Pagada
	      ,FACRFECHAACCION as 'Fecha acción'
	      ,EMNOMBRE as 'Realizada por', FACRNUMFAC as Factura_asociada,FACRIDCLIENTE as IDCliente,'N' AS CD,'' as QuienCD,'' as Porque,'' as FACOBSERVACION
         ,0 as FACSUBTOTAL10,0 as FACIVA10,0 as FACTOTAL10,0 as FACSUBTOTAL21,0 as FACIVA21,0 as FACTOTAL21,0 as FACSUBTOTALX,0 as FACIVAX,0 as FACTOTALX
        FROM SHERCOGESTIONHOTEL.dbo.FACTURASRECTIFICATIVAS
        inner join EMPLEADOS on FACREMPLEADO = EMID
		left join RESERVAS on RESID = FACRIDRESERVA
         left join FACTURAS on FACRNUMFAC = FACNUM
          WHERE " & buscfech2 & " " & buscfecha2 & " " & buscrespag2 & " " & buscnumfactu2 & " " & buscpor2 & " " & buscnumfac2 & " and FACRIDCLIENTE = 0
        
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
		WHERE  " & buscfech2 & " " & buscfecha2 & " " & buscrespag2 & " " & buscnumfactu2 & " " & buscnom2 & " " & buscnumfac2 & " and FACRNUMFAC = '0' 
        order by 'Nº Factura'"

        ' All five parameters are added every time, even when their fragment is absent from the
        ' SQL. The typed values travel only as parameters; only the whitelisted operators are
        ' concatenated into the text.
        Dim cm As New SqlCommand(sql, conex)
        cm.Parameters.AddWithValue("@fechaini", Me.MaskedTextBoxinibuscf.Text.Trim)
        cm.Parameters.AddWithValue("@fechafin", Me.MaskedTextBoxfinbuscf.Text.Trim)
        cm.Parameters.AddWithValue("@nombre", Me.TextBoxNomBuscf.Text.Trim)
        cm.Parameters.AddWithValue("@numres", Me.TextBoxnumres.Text.Trim)
        cm.Parameters.AddWithValue("@numfac", Me.TextBoxbusnfac.Text.Trim)
        Dim da As New SqlDataAdapter(cm)
        Dim ds As New DataTable

        ' Allows up to 100 seconds for the five-part query.
        cm.CommandTimeout = 100
        Try
            da.Fill(ds)
        Catch ex As Exception
            ' On failure the grid keeps its previous data source; the cursor is reset and the
            ' connection closed before leaving.
            MsgBox("No se ha podido obtenerlas reservas" &
                   vbLf & ex.Message,
                   MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            conex.Close()
            Exit Sub
        End Try
        ' Sets wrapping and alternating grey and white row backgrounds before binding the new
        ' table.
        Me.DataGridViconfac.DefaultCellStyle.WrapMode = DataGridViewTriState.True
        DataGridViconfac.RowsDefaultCellStyle.BackColor = Color.LightGray
        DataGridViconfac.AlternatingRowsDefaultCellStyle.BackColor = Color.White
        Me.DataGridViconfac.DataSource = ds
        ' Corrective rows (prefix R) get an orange number cell; all others get green with white
        ' text.
        For Each row As DataGridViewRow In DataGridViconfac.Rows
            If Mid(row.Cells("Nº Factura").Value, 1, 1) = "R" Then
                row.Cells("Nº Factura").Style.BackColor = Color.Orange
            Else
                row.Cells("Nº Factura").Style.BackColor = Color.ForestGreen
                row.Cells("Nº Factura").Style.ForeColor = Color.White
            End If
        Next
        conex.Close()
    End Sub
    ''' <summary>
    ''' Reapplies the same R/other colouring after a column header click, so any change to this rule
    ''' should be made in both loops.
    ''' </summary>
    Private Sub DataGridViconfac_ColumnHeaderMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DataGridViconfac.ColumnHeaderMouseClick
        For Each row As DataGridViewRow In DataGridViconfac.Rows
            If Mid(row.Cells("Nº Factura").Value, 1, 1) = "R" Then
                row.Cells("Nº Factura").Style.BackColor = Color.Orange
            Else
                row.Cells("Nº Factura").Style.BackColor = Color.ForestGreen
                row.Cells("Nº Factura").Style.ForeColor = Color.White
            End If
        Next
    End Sub
End Class
