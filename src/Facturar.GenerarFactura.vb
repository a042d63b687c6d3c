Imports System.Data.SqlClient
Imports System.IO
Imports iTextSharp.text
Imports iTextSharp.text.pdf

Partial Public Class Facturar
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Generar factura: invoices the lines on the draft with the billing data of datosfactura2, the
    ''' payment split and the simplified / detailed choices, then reloads the three grids.
    ''' </summary>
    Private Sub PictureBox7_Click(sender As Object, e As EventArgs) Handles PictureBox7.Click
        If CheckBoxgrsimplificada.Checked Then Simplificada = "S" Else Simplificada = "N"
        NuevNumFac = GenerarFactura(DataGridVParaFacturar, Simplificada, CheckBoxfdet.Checked,
                                    {CheckBoxgrefectivo, CheckBoxgrtarjeta, CheckBoxgrtrans, CheckBoxpagbizum},
                                    {TextBoxgrpagefec, TextBoxgrpagtraj, TextBoxgrpagtrans, TextBoxbizum},
                                    TextBoxfobserva, FolderBrowserDialogfac,
                                    New CClassPDFPagefacf, New CClassPDFPagefacfS, New CClassPDFPagefacSfPartida)
        If NuevNumFac <> "" Then
            For Each etiqueta As Label In {Labelfacnif, Labelfacnom, Labelfacdir, Labelfacdir2, Labelfacprov}
                etiqueta.Text = "-"
            Next
            PictureBox1_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Writes the invoice of the draft grid and its PDF; FacturarSalones generates its invoices here
    ''' too. The grid has the columns of the pre-invoiced query: DRESIDRESERVA, DONUMHABIACION,
    ''' PRODUCTO, Fecha, CANTIDAD, Precio (net unit price), TOTAL, precio2, ARTIPOPRODICTO (0 for a
    ''' night), TOTAL2 (gross line total) and ELIVA (VAT rate). Payment boxes and check boxes come in
    ''' the order cash, card, transfer, Bizum. Returns the new invoice number, or "" when nothing was
    ''' invoiced.
    ''' </summary>
    Friend Shared Function GenerarFactura(grid As DataGridView, simplificada As String, detallada As Boolean,
                                          formasPago() As CheckBox, importes() As TextBox, observacion As TextBox,
                                          carpeta As FolderBrowserDialog, paginaNormal As PdfPageEventHelper,
                                          paginaSimplificada As PdfPageEventHelper, paginaPartida As PdfPageEventHelper) As String
        If grid.Rows.Count = 0 Then
            MsgBox("No hay nada para facturar", 0 + vbCritical)
            Return ""
        End If
        ' A normal invoice carries the customer block, so it needs the billing data first.
        If simplificada <> "S" And (Trim(Dato1) = "" Or Trim(Dato2) = "") Then
            MsgBox("Faltan los datos de facturación. Ponlos con cambiar datos de facturación o marca factura simplificada", MsgBoxStyle.Critical)
            Return ""
        End If

        ' Gross totals by VAT rate; the net amount of each rate is worked out from its gross total.
        Dim totalPorIva As New Dictionary(Of Integer, Decimal)
        Dim reservas As New List(Of String)
        Dim conceptos As New List(Of String)
        Dim cantidades As New List(Of Decimal)
        Dim precios As New List(Of Decimal)
        Dim total As Decimal = 0
        For Each fila As DataGridViewRow In grid.Rows
            Dim reserva As String = Trim(fila.Cells("DRESIDRESERVA").Value)
            Dim iva As Integer = Val(Convert.ToString(fila.Cells("ELIVA").Value))
            Dim cantidad As Decimal = fila.Cells("CANTIDAD").Value
            Dim precio As Decimal = fila.Cells("Precio").Value
            Dim concepto As String = Trim(fila.Cells("PRODUCTO").Value)
            If Not reservas.Contains(reserva) Then reservas.Add(reserva)
            If Not totalPorIva.ContainsKey(iva) Then totalPorIva(iva) = 0
            totalPorIva(iva) += fila.Cells("total2").Value
            total += fila.Cells("total2").Value
            ' Detailed: one line per draft line with its room (and night); summary: equal concept,
            ' price and rate add up their quantities.
            If detallada Then
                concepto = "Hab. " & Trim(fila.Cells("DONUMHABIACION").Value) & " - " & concepto
                If Val(fila.Cells("ARTIPOPRODICTO").Value) = 0 Then concepto = concepto & " (" & Mid(Trim(fila.Cells("Fecha").Value), 1, 10) & ")"
            End If
            Dim clave As Integer = -1
            If Not detallada Then
                For i As Integer = 0 To conceptos.Count - 1
                    If conceptos(i) = concepto And precios(i) = precio Then clave = i
                Next
            End If
            If clave = -1 Then
                conceptos.Add(concepto)
                cantidades.Add(cantidad)
                precios.Add(precio)
            Else
                cantidades(clave) += cantidad
            End If
        Next

        Dim nombresPago() As String = {"Efectivo", "Tarjeta", "Transferencia", "Bizum"}
        Dim pagos(3) As Decimal
        Dim sinImporte As New List(Of Integer)
        For i As Integer = 0 To 3
            If importes(i).Text.Trim <> "" Then
                If Not IsNumeric(importes(i).Text.Trim) Then
                    MsgBox("El importe de " & nombresPago(i) & " no es válido", MsgBoxStyle.Critical)
                    Return ""
                End If
                pagos(i) = Math.Round(CDec(importes(i).Text.Trim), 2)
            ElseIf formasPago(i).Checked Then
                sinImporte.Add(i)
            End If
        Next
        ' A ticked method without an amount takes what the amounts typed leave of the total.
        If sinImporte.Count > 1 Then
            MsgBox("Pon el importe de cada forma de pago marcada", MsgBoxStyle.Critical)
            Return ""
        End If
        If sinImporte.Count = 1 Then pagos(sinImporte(0)) = total - pagos.Sum()
        If sinImporte.Count = 0 And pagos.Sum() = 0 And total <> 0 Then
            MsgBox("Marca la forma de pago", MsgBoxStyle.Critical)
            Return ""
        End If
        If pagos.Sum() <> total Or pagos.Min() < 0 Then
            MsgBox("Las formas de pago suman " & pagos.Where(Function(p) p > 0).Sum().ToString("N2") & " € y la factura " & total.ToString("N2") & " €", MsgBoxStyle.Critical)
            Return ""
        End If

        If MsgBox("¿Generar la factura" & If(simplificada = "S", " simplificada", "") & " de " & total.ToString("N2") & " €?", MsgBoxStyle.YesNo, "¿Facturar?") = MsgBoxResult.No Then
            Return ""
        End If

        carpeta.RootFolder = Environment.SpecialFolder.MyComputer
        carpeta.ShowNewFolderButton = True
        If carpeta.ShowDialog() = System.Windows.Forms.DialogResult.Cancel Then
            Return ""
        End If

        ' Bases and VAT by rate as the list and the reprint read them: 10 %, 21 %, and any other rate
        ' (0 %) in the X columns.
        Dim base10, iva10, total10, base21, iva21, total21, baseX, ivaX, totalX As Decimal
        ' FACTIPOIVA keeps the rate of the largest share.
        Dim tipoIva As Integer = totalPorIva.OrderByDescending(Function(par) par.Value).First().Key
        For Each par As KeyValuePair(Of Integer, Decimal) In totalPorIva
            Dim baseTipo As Decimal = Math.Round(par.Value / (1 + par.Key / 100D), 2, MidpointRounding.AwayFromZero)
            If par.Key = 10 Then
                base10 += baseTipo : iva10 += par.Value - baseTipo : total10 += par.Value
            ElseIf par.Key = 21 Then
                base21 += baseTipo : iva21 += par.Value - baseTipo : total21 += par.Value
            Else
                baseX += baseTipo : ivaX += par.Value - baseTipo : totalX += par.Value
            End If
        Next

        Dim conex As New SqlConnection(CadenaConexionPrivaviaH)
        conex.Open()
        If conex.State = ConnectionState.Open Then
        Else
            MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical)
            Return ""
        End If

        ' The billing customer: the client whose data, as datosfactura2 shows them, are the billing
        ' data; when none is, they are stored as a new client with the invoice (below). A simplified
        ' invoice without data has none (0).
        Dim idCliente As Object = 0
        If Trim(Dato1) <> "" Then
            Dim cmdcli As New SqlCommand("SELECT USID,USDNI,USNOMBRE,USAPELLIDO1,USAPELLIDO2,USEMPRESA,USDIRECCION,USCP,USMUNICIPIO,USPROVINCIA FROM SHERCOGESTIONHOTEL.dbo.CLIENTES WHERE USDNI = @nif ORDER BY USID DESC", conex)
            cmdcli.Parameters.AddWithValue("@nif", Trim(Dato1))
            Dim dtcli As New DataTable
            Dim dacli As New SqlDataAdapter(cmdcli)
            dacli.Fill(dtcli)
            idCliente = dtcli.Rows.Cast(Of DataRow).Where(Function(cli) datosfactura2.DatosCliente(cli).SequenceEqual({Trim(Dato1), Trim(Dato2), Trim(Dato3), Trim(Dato4), Trim(Dato5)})).Select(Function(cli) cli("USID")).FirstOrDefault()
        End If

        Dim numfac As String = ""
        Dim PDF As String = ""
        Dim tran As SqlTransaction = conex.BeginTransaction()
        Try
            Dim cmdnum As New SqlCommand("SELECT ISNULL(MAX(FACNUM),0) + 1 FROM SHERCOGESTIONHOTEL.dbo.FACTURAS", conex, tran)
            numfac = Convert.ToString(cmdnum.ExecuteScalar())

            ' Billing data no client has: a new client, named as the company and as the person so that
            ' the lists and the reprints of Control Facturas and of the gestoría name it; existing
            ' clients are left as they are for their earlier invoices.
            If idCliente Is Nothing Then
                Dim cmdnuevo As New SqlCommand("insert into SHERCOGESTIONHOTEL.dbo.CLIENTES (USDNI,USEMPRESA,USNOMBRE,USAPELLIDO1,USAPELLIDO2,USDIRECCION,USCP,USMUNICIPIO,USPROVINCIA)
                values (@nif,@nombre,@nombre,'','',@direccion,'',@municipio,@provincia); select SCOPE_IDENTITY()", conex, tran)
                cmdnuevo.Parameters.AddWithValue("@nif", Trim(Dato1))
                cmdnuevo.Parameters.AddWithValue("@nombre", Trim(Dato2))
                cmdnuevo.Parameters.AddWithValue("@direccion", Trim(Dato3))
                cmdnuevo.Parameters.AddWithValue("@municipio", Trim(Dato4))
                cmdnuevo.Parameters.AddWithValue("@provincia", Trim(Dato5))
                idCliente = CInt(cmdnuevo.ExecuteScalar())
            End If

            Dim cmdfac As New SqlCommand("insert into SHERCOGESTIONHOTEL.dbo.FACTURAS (FACNUM,FACIDRESERVA,FACIDCLIENTE,FACFECHA,FACSUBTOTAL,FACIVA,FACTOTAL,FACSIMPIFICADA,
            FACEFECTIVO,FACTARJETA,FACTRANSFERENCIA,FACBIZUM,FACPAGADA,FACFECHAACCION,FACEMPLEADO,FACCAMBIADODATOS,FACQUIENCAMBIADATOS,FACOBSERVACION,
            FACSUBTOTAL10,FACIVA10,FACTOTAL10,FACSUBTOTAL21,FACIVA21,FACTOTAL21,FACSUBTOTALX,FACIVAX,FACTOTALX,FACCERRADA,FACTIPOIVA)
            values (@numfac,@reserva,@cliente,@fecha,@subtotal,@iva,@total,@simplificada,@efectivo,@tarjeta,@transferencia,@bizum,'S',@fechaaccion,@empleado,'N','',@observacion,
            @subtotal10,@iva10,@total10,@subtotal21,@iva21,@total21,@subtotalx,@ivax,@totalx,0,@tipoiva)", conex, tran)
            cmdfac.Parameters.AddWithValue("@numfac", numfac)
            cmdfac.Parameters.AddWithValue("@reserva", reservas(0))
            cmdfac.Parameters.AddWithValue("@cliente", idCliente)
            cmdfac.Parameters.AddWithValue("@fecha", Date.Today.ToString("dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture))
            cmdfac.Parameters.AddWithValue("@subtotal", base10 + base21 + baseX)
            cmdfac.Parameters.AddWithValue("@iva", iva10 + iva21 + ivaX)
            cmdfac.Parameters.AddWithValue("@total", total)
            cmdfac.Parameters.AddWithValue("@simplificada", If(simplificada = "S", 1, 0))
            cmdfac.Parameters.AddWithValue("@efectivo", pagos(0))
            cmdfac.Parameters.AddWithValue("@tarjeta", pagos(1))
            cmdfac.Parameters.AddWithValue("@transferencia", pagos(2))
            cmdfac.Parameters.AddWithValue("@bizum", pagos(3))
            cmdfac.Parameters.AddWithValue("@fechaaccion", CStr(Date.Now))
            cmdfac.Parameters.AddWithValue("@empleado", Convert.ToString(UsuarioActivo))
            cmdfac.Parameters.AddWithValue("@observacion", observacion.Text.Trim)
            cmdfac.Parameters.AddWithValue("@subtotal10", base10)
            cmdfac.Parameters.AddWithValue("@iva10", iva10)
            cmdfac.Parameters.AddWithValue("@total10", total10)
            cmdfac.Parameters.AddWithValue("@subtotal21", base21)
            cmdfac.Parameters.AddWithValue("@iva21", iva21)
            cmdfac.Parameters.AddWithValue("@total21", total21)
            cmdfac.Parameters.AddWithValue("@subtotalx", baseX)
            cmdfac.Parameters.AddWithValue("@ivax", ivaX)
            cmdfac.Parameters.AddWithValue("@totalx", totalX)
            cmdfac.Parameters.AddWithValue("@tipoiva", tipoIva)
            cmdfac.ExecuteNonQuery()

            For i As Integer = 0 To conceptos.Count - 1
                Dim cmddet As New SqlCommand("insert into SHERCOGESTIONHOTEL.dbo.DETALLEFACTURAS (DFACFACNUM,DFACCANTIDAD,DFACPRECIO,DFACCONCEPTO)
                values (@numfac,@cantidad,@precio,@concepto)", conex, tran)
                cmddet.Parameters.AddWithValue("@numfac", numfac)
                cmddet.Parameters.AddWithValue("@cantidad", cantidades(i))
                cmddet.Parameters.AddWithValue("@precio", precios(i))
                cmddet.Parameters.AddWithValue("@concepto", conceptos(i))
                cmddet.ExecuteNonQuery()
            Next

            ' The invoiced lines leave the draft (1) as closed (3), the state the reservation lists
            ' and the check-out treat as settled; a room whose nights are all invoiced is settled
            ' in DETALLEOCUPACION too.
            Dim habitaciones As New List(Of String())
            For Each fila As DataGridViewRow In grid.Rows
                Dim sentencia As String
                If Val(fila.Cells("ARTIPOPRODICTO").Value) = 0 Then
                    sentencia = "update DETALLERESERVAS set DRESPREFACTURADA = 3 where DRESIDRESERVA = @reserva and DRESHABITACION = @habitacion and DRESFECHA = @fecha and DRESPREFACTURADA = 1"
                    habitaciones.Add({Trim(fila.Cells("DRESIDRESERVA").Value), Trim(fila.Cells("DONUMHABIACION").Value)})
                Else
                    sentencia = "update EXTRASRESERVA set ARPREFACTURADA = 3 where ARRESERVA = @reserva and ARHABITACION = @habitacion and ARFECHA = @fecha and ARTIPOPRODICTO = @producto and ARPREFACTURADA = 1"
                End If
                Dim cmdmarca As New SqlCommand(sentencia, conex, tran)
                cmdmarca.Parameters.AddWithValue("@reserva", Trim(fila.Cells("DRESIDRESERVA").Value))
                cmdmarca.Parameters.AddWithValue("@habitacion", Trim(fila.Cells("DONUMHABIACION").Value))
                cmdmarca.Parameters.AddWithValue("@fecha", Trim(fila.Cells("Fecha").Value))
                cmdmarca.Parameters.AddWithValue("@producto", Trim(fila.Cells("ARTIPOPRODICTO").Value))
                cmdmarca.ExecuteNonQuery()
            Next
            For Each habitacion As String() In habitaciones
                Dim cmdocu As New SqlCommand("update DETALLEOCUPACION set DOPPREFACTURADA = 3 where DOIDRESERVA = @reserva and DONUMHABIACION = @habitacion
                and DOIDRESERVA not in (select DRESIDRESERVA from DETALLERESERVAS where DRESIDRESERVA = @reserva and DRESHABITACION = @habitacion and DRESPREFACTURADA <> 3)", conex, tran)
                cmdocu.Parameters.AddWithValue("@reserva", habitacion(0))
                cmdocu.Parameters.AddWithValue("@habitacion", habitacion(1))
                cmdocu.ExecuteNonQuery()
            Next

            For Each reserva As String In reservas
                Dim cmdtraza As New SqlCommand("insert into trazas (TZFECHA,TZEMPLEADO,TZRESERVA,TZIDACCION,TZOBSERVACION)
                values (@fecha,@empleado,@reserva,20,@observacion)", conex, tran)
                cmdtraza.Parameters.AddWithValue("@fecha", CStr(Date.Now))
                cmdtraza.Parameters.AddWithValue("@empleado", Convert.ToString(UsuarioActivo))
                cmdtraza.Parameters.AddWithValue("@reserva", reserva)
                cmdtraza.Parameters.AddWithValue("@observacion", "Factura" & If(simplificada = "S", " simplificada", "") & " nº " & numfac & " de " & total.ToString("N2") & " €")
                cmdtraza.ExecuteNonQuery()
            Next

            ' What the page classes print.
            NumFacPDF = numfac
            NomcliPDF = Trim(Dato2)
            DNIPDF = Trim(Dato1)
            direccionPDF = Trim(Dato3)
            LocPDF = Trim(Trim(Dato4) & " " & Trim(Dato5))
            Efectivofac = pagos(0)
            Tarjetafac = pagos(1)
            Transffac = pagos(2)
            Bizumfac = pagos(3)
            Facobserva = observacion.Text.Trim
            imppartida = String.Join(" - ", Enumerable.Range(0, 4).Where(Function(i) pagos(i) > 0).Select(Function(i) nombresPago(i) & " " & pagos(i).ToString("N2") & " €"))
            fibase10c = base10 : fiiva10c = iva10 : fitotal10c = total10
            fibase21c = base21 : fiiva21c = iva21 : fitotal21c = total21
            fibase00c = baseX : fiiva00c = ivaX : fitotal00c = totalX
            ' Named like the reprints of Control Facturas, with today's date and the seconds.
            PDFPorrah = Mid(Date.Now, 1, 2) & Mid(Date.Now, 7, 4) & Mid(Date.Now, 4, 2) & If(simplificada = "S", "FacturaSimplificada", "Factura") & numfac & "_" & Format(TimeOfDay.Second, "00")
            PDF = Path.Combine(carpeta.SelectedPath, PDFPorrah & ".pdf")

            Dim pagina As PdfPageEventHelper = paginaNormal
            If simplificada = "S" Then
                If pagos.Where(Function(p) p > 0).Count() > 1 Then pagina = paginaPartida Else pagina = paginaSimplificada
            End If
            EscribirPDFFactura(PDF, pagina, conceptos, cantidades, precios)

            tran.Commit()
        Catch ex As Exception
            tran.Rollback()
            conex.Close()
            MsgBox("No se ha podido generar la factura" & vbLf & ex.Message, MsgBoxStyle.Critical)
            Return ""
        End Try
        conex.Close()

        Dato1 = ""
        Dato2 = ""
        Dato3 = ""
        Dato4 = ""
        Dato5 = ""
        For Each caja As TextBox In importes
            caja.Text = ""
        Next
        observacion.Text = ""

        System.Diagnostics.Process.Start(PDF)
        MsgBox("Factura nº " & numfac & " generada con exito", MsgBoxStyle.OkOnly)
        Return numfac
    End Function

    ''' <summary>
    ''' The invoice PDF: the page class draws header, customer, payment and footer on each page, the
    ''' body is the table of lines (as in the reprint of Control Facturas), and CClassPDFPagebajo2 draws
    ''' the totals by VAT rate under it.
    ''' </summary>
    Private Shared Sub EscribirPDFFactura(PDF As String, pagina As PdfPageEventHelper, conceptos As List(Of String),
                                          cantidades As List(Of Decimal), precios As List(Of Decimal))
        Dim pdfDoc As New Document(PageSize.A4)
        ' Closed here too, so the file is free for the viewer as soon as the document is written.
        Using fichero As New FileStream(PDF, FileMode.Create, FileAccess.Write, FileShare.None)
            Dim pdfWrite As PdfWriter = PdfWriter.GetInstance(pdfDoc, fichero)
            pdfDoc.AddTitle("Facturas")
            pdfDoc.AddCreationDate()
            pdfDoc.AddSubject("Facturas")
            EscribirLineasPDF(pdfDoc, pdfWrite, pagina, Enumerable.Range(0, conceptos.Count).Select(Function(i) New String() {cantidades(i).ToString("0.##"), conceptos(i), precios(i).ToString("N2") & " €", (cantidades(i) * precios(i)).ToString("N2") & " €"}), True)
        End Using
    End Sub

End Class
