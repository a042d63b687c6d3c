Imports System.Data.SqlClient
Imports iTextSharp.text
Imports iTextSharp.text.pdf
''' <summary>
''' An invoice made by hand: client, lines at one VAT rate and the payment split. It is stored in
''' FACTURAS as "Normal manual" (FACSIMPIFICADA 2) or "Simplificada manual" (3), paid and not yet
''' closed, with its lines in DETALLEFACTURAS, so Control Facturas lists it and the day's closing
''' counts it; then it is printed with the invoice page templates.
''' </summary>
Public Class FacturaManual

    ' The client picked in the list; a simplified invoice may have none (client 0).
    Private Cliente As DataRow

    ''' <summary>
    ''' Fills lista with the clients whose name, company or NIF contains the text (three characters
    ''' at least), with the billing data the invoice prints. FacturaManualRect shares it.
    ''' </summary>
    Friend Shared Sub BuscarClientes(texto As String, lista As ListBox)
        ' With fewer than three characters it returns without touching lista, so the last results
        ' stay shown.
        If Len(texto.Trim) < 3 Then Exit Sub
        Dim conex As New SqlConnection(CadenaConexionPrivaviaH)
        conex.Open()
        If conex.State = ConnectionState.Open Then
        Else
            MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' Returns at most 50 rows. nombre is the company when USEMPRESA is null or empty;
        ' otherwise it is the name and both surnames joined by single spaces. loca joins postcode,
        ' municipality and province. The text may be part of that composed name, the company or
        ' the NIF. ElegirCliente and the invoice globals read these columns by name.
        Dim cmd As New SqlCommand("SELECT top 50 USID,CASE WHEN usempresa IS NULL OR usempresa = '' THEN rtrim(rtrim(isnull(USNOMBRE,'')) + ' ' + rtrim(isnull(USAPELLIDO1,'')) + ' ' + isnull(USAPELLIDO2,'')) ELSE usempresa END AS nombre,
        USDNI,USDIRECCION,rtrim(isnull(USCP,'')) + ' ' + rtrim(isnull(USMUNICIPIO,'')) + ' ' + rtrim(isnull(USPROVINCIA,'')) as loca
        FROM SHERCOGESTIONHOTEL.dbo.CLIENTES
        where rtrim(rtrim(isnull(USNOMBRE,'')) + ' ' + rtrim(isnull(USAPELLIDO1,'')) + ' ' + isnull(USAPELLIDO2,'')) like '%' + @nombre + '%'
        or USEMPRESA like '%' + @nombre + '%' or USDNI like '%' + @nombre + '%'
        ORDER BY nombre", conex)
        cmd.Parameters.AddWithValue("@nombre", texto.Trim)
        Dim da As New SqlDataAdapter(cmd)
        Dim dt As New DataTable
        Try
            da.Fill(dt)
        Catch ex As Exception
            MsgBox("Error al buscar el cliente" & vbLf & ex.Message, MsgBoxStyle.Critical)
            Exit Sub
        End Try
        conex.Close()
        ' Because the list is bound to a DataTable, each item is a DataRowView, which
        ' ElegirCliente relies on. The list shows nombre.
        lista.DataSource = dt
        lista.DisplayMember = "nombre"
        lista.Visible = True
    End Sub

    ''' <summary>The client picked in lista, shown in etiqueta; Nothing when no row is picked.</summary>
    Friend Shared Function ElegirCliente(lista As ListBox, etiqueta As Label) As DataRow
        ' Anything other than a DataRowView, including no selection, gives Nothing and leaves
        ' etiqueta as it was.
        Dim vista As DataRowView = TryCast(lista.SelectedItem, DataRowView)
        If vista Is Nothing Then Return Nothing
        ' Shows the name and NIF separated by two spaces; the list hides once a client is chosen.
        etiqueta.Text = Convert.ToString(vista("nombre")) & "  " & Convert.ToString(vista("USDNI"))
        lista.Visible = False
        Return vista.Row
    End Function

    Private Sub TextBoxfmcli_TextChanged(sender As Object, e As EventArgs) Handles TextBoxfmcli.TextChanged
        ' Each change of the text runs a new query once it has three characters.
        BuscarClientes(TextBoxfmcli.Text, ListBoxfmcli)
    End Sub

    Private Sub ListBoxfmcli_Click(sender As Object, e As EventArgs) Handles ListBoxfmcli.Click
        ' The assignment always happens, so a click that leaves no row selected clears the chosen
        ' client.
        Cliente = ElegirCliente(ListBoxfmcli, Labelfmcli)
    End Sub

    ''' <summary>
    ''' Checks the invoice, stores it with the next invoice number and prints it.
    ''' </summary>
    Private Sub PictureBoxfmgen_Click(sender As Object, e As EventArgs) Handles PictureBoxfmgen.Click
        Dim simplificada As Boolean = CheckBoxfmsimp.Checked
        ' A normal invoice needs a client; a simplified one may go without and is stored with
        ' client 0.
        If Not simplificada AndAlso Cliente Is Nothing Then
            MsgBox("Selecciona el cliente de la factura", MsgBoxStyle.Critical)
            Exit Sub
        End If
        Dim subtotal As Decimal = 0
        Dim lineas As Integer = 0
        For Each fila As DataGridViewRow In DataGridViewfmlin.Rows
            If fila.IsNewRow Then Continue For
            ' Every filled row needs a numeric quantity and price and a non-blank concept. The
            ' first failing row is named by its 1-based position, and nothing is stored.
            If Not IsNumeric(fila.Cells("Cant").Value) OrElse Not IsNumeric(fila.Cells("Precio").Value) OrElse Trim(Convert.ToString(fila.Cells("Concepto").Value)) = "" Then
                MsgBox("A la línea " & (fila.Index + 1) & " le falta la cantidad, el concepto o el precio", MsgBoxStyle.Critical)
                Exit Sub
            End If
            ' Each line is rounded to cents before it is added: 3 × 12.333 = 36.999 adds 37.00.
            subtotal = subtotal + Math.Round(CDec(fila.Cells("Cant").Value) * CDec(fila.Cells("Precio").Value), 2)
            lineas = lineas + 1
        Next
        If lineas = 0 Then
            MsgBox("No hay líneas para facturar", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' The combo holds the VAT rate as a whole percent. VAT is taken on the rounded subtotal: a
        ' subtotal of 10.05 at 21 gives 2.1105, rounded to 2.11, and a total of 12.16.
        Dim tipoiva As Integer = CInt(ComboBoxfmiva.Text)
        Dim iva As Decimal = Math.Round(subtotal * tipoiva / 100, 2)
        Dim total As Decimal = subtotal + iva
        Dim pagos As New List(Of Decimal)
        ' The boxes are read in the order cash, card, transfer, Bizum. pagos(0) to pagos(3) keep
        ' that order in the insert and in the printing globals, and a blank box counts as 0.
        For Each caja As TextBox In {TextBoxfmefe, TextBoxfmtar, TextBoxfmtra, TextBoxfmbiz}
            If caja.Text.Trim <> "" AndAlso Not IsNumeric(caja.Text.Trim) Then
                MsgBox(caja.Text & " no es un importe", MsgBoxStyle.Critical)
                Exit Sub
            End If
            pagos.Add(If(caja.Text.Trim = "", 0D, CDec(caja.Text.Trim)))
        Next
        ' The split must equal the total to the cent: for 12.16, 10 in cash and 2.16 by card pass,
        ' while 12.15 in all doesn't.
        If pagos.Sum() <> total Then
            MsgBox("Las formas de pago suman " & pagos.Sum().ToString("N2") & " € y la factura " & total.ToString("N2") & " €", MsgBoxStyle.Critical)
            Exit Sub
        End If

        Dim conex As New SqlConnection(CadenaConexionPrivaviaH)
        conex.Open()
        If conex.State = ConnectionState.Open Then
        Else
            MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' The new number is the highest FACNUM plus one, or 1 when FACTURAS is empty. The same
        ' number goes to the invoice row, its lines and the PDF.
        Dim cmdnum As New SqlCommand("SELECT isnull(max(FACNUM),0) + 1 as numero FROM SHERCOGESTIONHOTEL.dbo.FACTURAS", conex)
        Dim danum As New SqlDataAdapter(cmdnum)
        Dim dtnum As New DataTable
        Try
            danum.Fill(dtnum)
        Catch ex As Exception
            MsgBox("No se ha podido obtener el nº de factura" & vbLf & ex.Message, MsgBoxStyle.Critical)
            Exit Sub
        End Try
        Dim numero As Integer = CInt(dtnum.Rows(0)("numero"))

        ' The amounts go to the breakdown of the invoice's rate (X is 0 %) and 0 to the others.
        Dim desglose As New Dictionary(Of String, Decimal())
        ' The keys match the parameter suffixes and the columns FACSUBTOTAL10, FACSUBTOTAL21 and
        ' FACSUBTOTALX. At 21 %, for example, the 21 entry holds subtotal, VAT and total, and the
        ' 10 and X entries hold zeros.
        desglose("10") = If(tipoiva = 10, {subtotal, iva, total}, {0D, 0D, 0D})
        desglose("21") = If(tipoiva = 21, {subtotal, iva, total}, {0D, 0D, 0D})
        desglose("X") = If(tipoiva = 0, {subtotal, iva, total}, {0D, 0D, 0D})
        ' The invoice has no reservation (FACIDRESERVA 0) and its data is marked unchanged
        ' (FACCAMBIADODATOS 'N'), so the CD column of Control Facturas starts unmarked.
        Dim cmd As New SqlCommand("insert into SHERCOGESTIONHOTEL.dbo.FACTURAS
        (FACNUM,FACIDRESERVA,FACIDCLIENTE,FACFECHA,FACSUBTOTAL,FACIVA,FACTOTAL,FACSIMPIFICADA,FACEFECTIVO,FACTARJETA,FACTRANSFERENCIA,FACBIZUM,
        FACPAGADA,FACFECHAACCION,FACEMPLEADO,FACCAMBIADODATOS,FACOBSERVACION,FACSUBTOTAL10,FACIVA10,FACTOTAL10,FACSUBTOTAL21,FACIVA21,FACTOTAL21,
        FACSUBTOTALX,FACIVAX,FACTOTALX,FACCERRADA,FACTIPOIVA)
        values (@num,0,@cliente,@fecha,@subtotal,@iva,@total,@simplificada,@efectivo,@tarjeta,@transferencia,@bizum,
        'S',@fechaaccion,@empleado,'N',@observacion,@subtotal10,@iva10,@total10,@subtotal21,@iva21,@total21,
        @subtotalX,@ivaX,@totalX,0,@tipoiva)", conex)
        cmd.Parameters.AddWithValue("@num", numero)
        cmd.Parameters.AddWithValue("@cliente", If(Cliente Is Nothing, 0, Cliente("USID")))
        ' FACFECHA gets the day only, typed as Date; FACFECHAACCION gets the full time of the
        ' action.
        cmd.Parameters.Add("@fecha", SqlDbType.Date).Value = Date.Today
        cmd.Parameters.AddWithValue("@subtotal", subtotal)
        cmd.Parameters.AddWithValue("@iva", iva)
        cmd.Parameters.AddWithValue("@total", total)
        cmd.Parameters.AddWithValue("@simplificada", If(simplificada, 3, 2))
        cmd.Parameters.AddWithValue("@efectivo", pagos(0))
        cmd.Parameters.AddWithValue("@tarjeta", pagos(1))
        cmd.Parameters.AddWithValue("@transferencia", pagos(2))
        cmd.Parameters.AddWithValue("@bizum", pagos(3))
        cmd.Parameters.AddWithValue("@fechaaccion", Date.Now)
        cmd.Parameters.AddWithValue("@empleado", Convert.ToString(IDEmpleado))
        cmd.Parameters.AddWithValue("@observacion", TextBoxfmobs.Text.Trim)
        ' Builds the nine breakdown parameters from the keys, for example @subtotal10, @iva21 and
        ' @totalX, matching the names in the insert.
        For Each tipo As String In desglose.Keys
            cmd.Parameters.AddWithValue("@subtotal" & tipo, desglose(tipo)(0))
            cmd.Parameters.AddWithValue("@iva" & tipo, desglose(tipo)(1))
            cmd.Parameters.AddWithValue("@total" & tipo, desglose(tipo)(2))
        Next
        cmd.Parameters.AddWithValue("@tipoiva", tipoiva)
        Dim da As New SqlDataAdapter(cmd)
        Dim dt As New DataTable
        Try
            ' Fill only runs the insert.
            da.Fill(dt)
        Catch ex As Exception
            MsgBox("No se ha podido crear la factura" & vbLf & ex.Message, MsgBoxStyle.Critical)
            Exit Sub
        End Try
        For Each fila As DataGridViewRow In DataGridViewfmlin.Rows
            If fila.IsNewRow Then Continue For
            ' Each line stores only quantity, price and concept under the invoice number; line
            ' amounts are worked out again when printed.
            Dim cmdlin As New SqlCommand("insert into SHERCOGESTIONHOTEL.dbo.DETALLEFACTURAS (DFACFACNUM,DFACCANTIDAD,DFACPRECIO,DFACCONCEPTO)
            values (@num,@cantidad,@precio,@concepto)", conex)
            cmdlin.Parameters.AddWithValue("@num", numero)
            cmdlin.Parameters.AddWithValue("@cantidad", CDec(fila.Cells("Cant").Value))
            cmdlin.Parameters.AddWithValue("@precio", CDec(fila.Cells("Precio").Value))
            cmdlin.Parameters.AddWithValue("@concepto", Trim(Convert.ToString(fila.Cells("Concepto").Value)))
            Dim dalin As New SqlDataAdapter(cmdlin)
            Try
                dalin.Fill(New DataTable)
            Catch ex As Exception
                MsgBox("No se ha podido guardar la línea " & (fila.Index + 1) & " de la factura" & vbLf & ex.Message, MsgBoxStyle.Critical)
                Exit Sub
            End Try
        Next
        conex.Close()
        MsgBox("Creada la factura nº " & numero)

        ' The page templates and CClassPDFPagebajo2 read these globals, as in Control Facturas.
        NumFacPDF = numero
        ' Without a client, the name, NIF, address and locality print blank. nombre is the company
        ' or the composed name from the search.
        NomcliPDF = If(Cliente Is Nothing, "", Trim(Convert.ToString(Cliente("nombre"))))
        DNIPDF = If(Cliente Is Nothing, "", Trim(Convert.ToString(Cliente("USDNI"))))
        direccionPDF = If(Cliente Is Nothing, "", Trim(Convert.ToString(Cliente("USDIRECCION"))))
        LocPDF = If(Cliente Is Nothing, "", Trim(Convert.ToString(Cliente("loca"))))
        Efectivofac = pagos(0)
        Tarjetafac = pagos(1)
        Transffac = pagos(2)
        Bizumfac = pagos(3)
        Facobserva = TextBoxfmobs.Text.Trim
        fibase10c = desglose("10")(0) : fiiva10c = desglose("10")(1) : fitotal10c = desglose("10")(2)
        fibase21c = desglose("21")(0) : fiiva21c = desglose("21")(1) : fitotal21c = desglose("21")(2)
        fibase00c = desglose("X")(0) : fiiva00c = desglose("X")(1) : fitotal00c = desglose("X")(2)
        ' Printing reads the grid's rows, so it must come before the form is cleared below.
        Imprimir(simplificada)

        ' Clearing TextBoxfmcli also fires TextChanged, which returns at once because the text has
        ' fewer than three characters.
        Cliente = Nothing
        Labelfmcli.Text = ""
        TextBoxfmcli.Text = ""
        TextBoxfmobs.Text = ""
        For Each caja As TextBox In {TextBoxfmefe, TextBoxfmtar, TextBoxfmtra, TextBoxfmbiz}
            caja.Text = ""
        Next
        DataGridViewfmlin.Rows.Clear()
    End Sub

    ''' <summary>
    ''' The invoice's PDF in the chosen folder: the lines as Control Facturas prints them, under the
    ''' standard (CClassPDFPagefacf2) or simplified (CClassPDFPagefacfS2) page.
    ''' </summary>
    Private Sub Imprimir(simplificada As Boolean)
        Dim ruta As String = ""
        Dim doc As New Document(PageSize.A4)
        ' The name is the invoice type, the invoice number and a timestamp to the second, so each
        ' print makes a new file; CrearPDF also stores the name in PDFPorrah. Cancelling the
        ' folder leaves the invoice saved but unprinted.
        Dim writer As PdfWriter = CrearPDF(FolderBrowserDialogfm, doc, If(simplificada, "FacturaSimplificada", "Factura") & NumFacPDF & "_" & Format(Now, "ddMMyyyyHHmmss"), ruta)
        If writer Is Nothing Then Exit Sub
        Dim filas As New List(Of String())
        For Each fila As DataGridViewRow In DataGridViewfmlin.Rows
            If fila.IsNewRow Then Continue For
            Dim cantidad As Decimal = CDec(fila.Cells("Cant").Value)
            Dim precio As Decimal = CDec(fila.Cells("Precio").Value)
            ' Gives the texts for each column: quantity, concept, price with €, and the line total
            ' to two decimals with €.
            filas.Add({CStr(cantidad), Trim(Convert.ToString(fila.Cells("Concepto").Value)), precio & " €", (cantidad * precio).ToString("N2") & " €"})
        Next
        ' Casting one branch to PdfPageEventHelper gives If a common type for the two page
        ' classes.
        EscribirLineasPDF(doc, writer, If(simplificada, CType(New CClassPDFPagefacfS2, PdfPageEventHelper), New CClassPDFPagefacf2), filas)
        ' Opens the saved file with the program the system has for it.
        Process.Start(ruta)
    End Sub

    Private Sub PictureBox4_Click(sender As Object, e As EventArgs) Handles PictureBox4.Click
        ' Removes the tab button in Principal whose caption equals this form's, then disposes the
        ' form.
        For Each elcontrol As Control In Principal.FlowLayoutBotones.Controls
            If elcontrol.Text = Text Then
                elcontrol.Dispose()
            End If
        Next
        MyBase.Dispose()
        Me.Close()
    End Sub
End Class
