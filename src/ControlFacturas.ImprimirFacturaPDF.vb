' Exports the invoice selected in DataGridViconfac to a PDF file that the user places in a folder
' of their choice. The grid row gives the invoice number, its letter prefix, date and observation.
' The prefix picks the table the header amounts come from: facturas for "F",
' FACTURASRECTIFICATIVAS otherwise. The Tipo_Factura text then splits the flow into a full-invoice
' branch, which also loads the client record, and a simplified branch. Both branches attach a page
' event chosen by prefix, write the DataGridViewdetfac lines into a four-column table and open the
' finished file. Most values are stored in form-level fields (numfac1, fechafac1, NomcliPDF, the
' fibase/fiiva/fitotal amounts and others) rather than locals, and this method reads few of them
' back.
Imports System.Data.SqlClient
Imports iTextSharp.text.pdf
Imports iTextSharp.text
Imports System.IO
Imports System.Drawing.Printing
Imports System.Data.OleDb

Partial Public Class ControlFacturas
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Click handler and the whole export: it reads the selection, queries the server, builds the
    ''' file and closes the connection at the end if no step exits early.
    ''' </summary>
    Private Sub PictureBoxAsigTra_Click(sender As Object, e As EventArgs) Handles PictureBoxAsigTra.Click
        Dim tipotarjeta As String = "N"
        Dim numfac As Integer = 0
        Dim cont As Integer = 0
        ' Every selected row overwrites the same variables, so with several rows selected the last
        ' one iterated supplies the invoice; cont only counts rows and only zero is rejected
        ' below.
        For Each row As DataGridViewRow In DataGridViconfac.SelectedRows
            ' The number cell is a type letter followed by digits; characters 2 to 10 are
            ' converted implicitly to Integer, so "F000123" yields 123, and a non-numeric
            ' remainder throws.
            numfac = Mid(row.Cells("Nº Factura").Value, 2, 9)
            tipotarjeta = row.Cells("Tipo_Factura").Value
            ' The first character of the number, "F" or another letter, selects the source table,
            ' the page-event class and the file contents further down.
            tipofac = Mid(row.Cells("Nº Factura").Value, 1, 1)
            ' Keeps the first ten characters of the grid's date text, which is the date part when
            ' the cell holds a date with time.
            FechaFacPDF = Mid(row.Cells("Fecha Factura").Value, 1, 10)
            ' A database null in the observation column would not convert to String, so it is
            ' replaced with an empty string.
            If row.Cells("FACOBSERVACION").Value IsNot DBNull.Value Then
                Facobserva = row.Cells("FACOBSERVACION").Value
            Else
                Facobserva = ""
            End If

            cont = cont + 1
        Next
        ' Stops before any connection is opened when nothing is selected.
        If cont = 0 Then
            MsgBox("Selecciona una y solo una factura")
            Exit Sub
        End If

        Dim idcli As Object
        ' An Open failure is swallowed here; the State check that follows decides whether to go
        ' on.
        Dim con1 As New SqlConnection(CadenaConexionPrivaviaH)
        Try
            con1.Open()
        Catch ex As Exception
        End Try

        If con1.State = ConnectionState.Open Then
        Else
            MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' Both simplified variants collapse to "S" and every other type to "N", so only the two
        ' listed texts reach the simplified branch.
        If tipotarjeta = "Simplificada manual" Or tipotarjeta = "Simplificada" Then tipotarjeta = "S" Else tipotarjeta = "N"

        Dim sub_t As String = ""
        Dim iva_t As String = ""
        Dim total_t As String = ""
        ' Default VAT rate, used only when the prefix is not "F"; the "F" branch overwrites it
        ' from FACTIPOIVA.
        Dim xiva As Integer = 10
        ' Full invoices ("F") and rectifying invoices store the same kind of header in different
        ' tables with "FAC" and "FACR" column prefixes.
        If tipofac = "F" Then
            Dim comando As New SqlCommand("select * from facturas where facnum = @facnum", con1)
            comando.Parameters.AddWithValue("@facnum", numfac)
            Dim da0 As New SqlDataAdapter(comando)
            Dim dt0 As New DataTable
            ' Set after the adapter is built, but the adapter holds this same command object, so
            ' the 100-second limit still applies when Fill runs.
            comando.CommandTimeout = 100
            Try
                da0.Fill(dt0)
            Catch ex As Exception
                MsgBox("No se ha podido encontrar la factura" & vbLf & ex.Message, MsgBoxStyle.Critical)
                Me.Cursor = Cursors.Default
                Exit Sub
            End Try

            ' A successful query with no matching number ends the export here, leaving all
            ' form-level fields as they were.
            If dt0.Rows.Count = 0 Then
                MsgBox("Todavía no se ha podido encontrar la factura")
                Me.Cursor = Cursors.Default
                Exit Sub
            End If
            ' Every header value is converted to trimmed text, and a database null becomes an
            ' empty string.
            idcli = Trim(Convert.ToString(dt0.Rows(0).Item("FACIDCLIENTE")))
            numfac1 = Trim(Convert.ToString(dt0.Rows(0).Item("FACNUM")))
            fechafac1 = Trim(Convert.ToString(dt0.Rows(0).Item("FACFECHA")))
            Dim fechfac As String = Mid(Trim(Convert.ToString(dt0.Rows(0).Item("FACFECHA"))), 1, 10)
            sub_t = Trim(Convert.ToString(dt0.Rows(0).Item("FACSUBTOTAL")))
            iva_t = Trim(Convert.ToString(dt0.Rows(0).Item("FACIVA")))
            total_t = Trim(Convert.ToString(dt0.Rows(0).Item("FACTOTAL")))
            ' Amounts paid by each payment method (cash, card, transfer, Bizum) are copied into
            ' form fields.
            Efectivofac = Trim(Convert.ToString(dt0.Rows(0).Item("FACEFECTIVO")))
            Tarjetafac = Trim(Convert.ToString(dt0.Rows(0).Item("FACTARJETA")))
            Transffac = Trim(Convert.ToString(dt0.Rows(0).Item("FACTRANSFERENCIA")))
            Bizumfac = Trim(Convert.ToString(dt0.Rows(0).Item("FACBIZUM")))
            ' The trimmed text is converted implicitly to Integer, so a null (empty string) or
            ' non-numeric FACTIPOIVA throws here.
            xiva = Trim(Convert.ToString(dt0.Rows(0).Item("FACTIPOIVA")))
            ' Base, VAT and total for each rate: the 21 columns, the X columns and the 10 columns
            ' feed fibase21c, fibase00c and fibase10c and their matching fields.
            fibase21c = Trim(Convert.ToString(dt0.Rows(0).Item("FACSUBTOTAL21")))
            fiiva21c = Trim(Convert.ToString(dt0.Rows(0).Item("FACIVA21")))
            fitotal21c = Trim(Convert.ToString(dt0.Rows(0).Item("FACTOTAL21")))
            fibase00c = Trim(Convert.ToString(dt0.Rows(0).Item("FACSUBTOTALX")))
            fiiva00c = Trim(Convert.ToString(dt0.Rows(0).Item("FACIVAX")))
            fitotal00c = Trim(Convert.ToString(dt0.Rows(0).Item("FACTOTALX")))
            fibase10c = Trim(Convert.ToString(dt0.Rows(0).Item("FACSUBTOTAL10")))
            fiiva10c = Trim(Convert.ToString(dt0.Rows(0).Item("FACIVA10")))
            fitotal10c = Trim(Convert.ToString(dt0.Rows(0).Item("FACTOTAL10")))
        Else

            ' Rectifying invoices are looked up by the same number taken from the grid, in their
            ' own table.
            Dim comando As New SqlCommand("select * from FACTURASRECTIFICATIVAS where FACRNUM = @facrnum", con1)
            comando.Parameters.AddWithValue("@facrnum", numfac)
            Dim da0 As New SqlDataAdapter(comando)
            Dim dt0 As New DataTable
            comando.CommandTimeout = 100
            Try
                da0.Fill(dt0)
            Catch ex As Exception
                MsgBox("No se ha podido encontrar la factura" & vbLf & ex.Message, MsgBoxStyle.Critical)
                Me.Cursor = Cursors.Default
                Exit Sub
            End Try

            If dt0.Rows.Count = 0 Then
                MsgBox("Todavía no se ha podido encontrar la factura")
                Me.Cursor = Cursors.Default
                Exit Sub
            End If
            idcli = Trim(Convert.ToString(dt0.Rows(0).Item("FACrIDCLIENTE")))
            numfac1 = Trim(Convert.ToString(dt0.Rows(0).Item("FACrNUM")))
            fechafac1 = Trim(Convert.ToString(dt0.Rows(0).Item("FACrFECHA")))
            Dim fechfac As String = Mid(Trim(Convert.ToString(dt0.Rows(0).Item("FACrFECHA"))), 1, 10)
            ' Amounts from this table are trimmed and then cut to their first ten characters.
            sub_t = Mid(Trim(Convert.ToString(dt0.Rows(0).Item("FACrSUBTOTAL"))), 1, 10)
            iva_t = Mid(Trim(Convert.ToString(dt0.Rows(0).Item("FACrIVA"))), 1, 10)
            total_t = Mid(Trim(Convert.ToString(dt0.Rows(0).Item("FACrTOTAL"))), 1, 10)

            ' The rectifying header read here has no split by payment method, so all four payment
            ' fields are set to zero.
            Efectivofac = 0.0
            Tarjetafac = 0.0
            Transffac = 0.0
            Bizumfac = 0.0
            ' Nor do they split by VAT rate: the totals under the table show their amounts in the 10 %
            ' row (xiva), rather than those of the invoice printed before.
            fibase10c = sub_t : fiiva10c = iva_t : fitotal10c = total_t
            ' The 21 % and X rates get "0" so that nothing from a previously exported invoice
            ' remains in them.
            fibase21c = "0" : fiiva21c = "0" : fitotal21c = "0"
            fibase00c = "0" : fiiva00c = "0" : fitotal00c = "0"


        End If

        Dim numdoc As Object
        ' "N" is a full invoice with client details; "S" goes to the simplified branch, which
        ' skips the client query.
        If tipotarjeta = "N" Then

            ' nombre is the company name when usempresa is null or empty, otherwise name plus both
            ' surnames; loca joins postcode, municipality and province. The table is read from
            ' another database through a three-part name on the same connection.
            Dim comandocli As New SqlCommand("select USDNI,CASE WHEN usempresa IS NULL OR usempresa = '' THEN rtrim(USNOMBRE) + ' ' + rtrim(USAPELLIDO1) + ' ' + rtrim(USAPELLIDO2) ELSE usempresa END AS nombre, 
            rtrim(USEMPRESA) as empresa,USDIRECCION,rtrim(USCP) + ' ' + rtrim(USMUNICIPIO) + ' ' + rtrim(USPROVINCIA) as loca,USTIPODOC
            FROM SHERCOGESTIONHOTEL.dbo.CLIENTES WHERE USID = @idcli", con1)
            comandocli.Parameters.AddWithValue("@idcli", idcli)
            Dim da1 As New SqlDataAdapter(comandocli)
            Dim dt1 As New DataTable
            comandocli.CommandTimeout = 100
            Try
                da1.Fill(dt1)
            Catch ex As Exception
                MsgBox("No se ha podido obtener los datos del cliente para la factura" & vbLf & ex.Message, MsgBoxStyle.Critical)
                Me.Cursor = Cursors.Default
                Exit Sub
            End Try
            ' A client id with no match still produces a PDF, with blank name, id document and
            ' address after the warning.
            If dt1.Rows.Count > 0 Then
                ' USTIPODOC "1" prints the trimmed empresa column directly; any other value uses
                ' the computed nombre, which already falls back to the personal name.
                If Convert.ToString(dt1.Rows(0).Item("USTIPODOC")) = "1" Then
                    NomcliPDF = Trim(Convert.ToString(dt1.Rows(0).Item("empresa")))
                Else
                    NomcliPDF = Trim(Convert.ToString(dt1.Rows(0).Item("nombre")))
                End If
                DNIPDF = Trim(Convert.ToString(dt1.Rows(0).Item("USDNI")))
                direccionPDF = Trim(Convert.ToString(dt1.Rows(0).Item("USDIRECCION")))
                LocPDF = Trim(Convert.ToString(dt1.Rows(0).Item("loca")))
            Else
                MsgBox("No se ha podido obtener los datos del cliente para la factura", MsgBoxStyle.Critical)
                Me.Cursor = Cursors.Default
                NomcliPDF = ""
                DNIPDF = ""
                direccionPDF = ""
                LocPDF = ""
            End If
            ' Only Cancel aborts; any other dialog result uses SelectedPath as the target folder.
            FolderBrowserDialogch.RootFolder = Environment.SpecialFolder.MyComputer
            FolderBrowserDialogch.ShowNewFolderButton = True
            Dim Resultado As DialogResult = FolderBrowserDialogch.ShowDialog()
            If Resultado = System.Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            End If

            Dim Ruta1 As String
            Ruta1 = FolderBrowserDialogch.SelectedPath


            Dim ActDir As String = My.Application.Info.DirectoryPath.ToString
            ' The slices treat fechafac1 as month/day/year text: characters 1–2 are the month, 4–5
            ' the day and 7–10 the year.
            Dim mes As String = Mid(fechafac1, 1, 2)
            Dim dia As String = Mid(fechafac1, 4, 2)
            Dim ano As String = Mid(fechafac1, 7, 4)

            Dim hora As Int16
            Dim minu As Int16
            Dim segu As Int16
            PDFPorrah = ""
            ' Only the seconds reach the file name, so two exports of the same invoice whose clock
            ' seconds match produce the same name, and the delete below replaces the earlier file.
            hora = Convert.ToInt16(TimeOfDay.Hour)
            minu = Convert.ToInt16(TimeOfDay.Minute)
            segu = Convert.ToInt16(TimeOfDay.Second)
            ' The name is month, year, day, "Factura", the invoice number, "_", numdoc, "_" and
            ' the seconds padded to two digits.
            PDFPorrah = mes & ano & dia & "Factura" & numfac1 & "_" & numdoc & "_" & Format(segu, "00")
            Dim PDF As String = Ruta1 & "\" & PDFPorrah & ".pdf"

            '------Colores--------------------------------
            Dim colorConceptos As New BaseColor(218, 141, 27)
            Dim colorEncabeza As New BaseColor(0, 74, 75)
            Dim colorTotales As New BaseColor(139, 18, 2)
            '---------------------------------------------
            Dim pdfDoc As New Document(PageSize.A4)
            ' A file with the same name is deleted first; if it cannot be deleted, for instance
            ' because it is still open in a viewer, the export stops with a message.
            If File.Exists(PDF) Then
                If pdfDoc.IsOpen Then
                    pdfDoc.Close()
                End If
                Try
                    File.Delete(PDF)
                Catch ex As Exception
                    MsgBox("Tienes el aterior PDF abierto, cierror para porder hacer el nuevo", MsgBoxStyle.Critical)
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End Try
            End If

            ' Second removal through the VB runtime; Dir returns a non-empty name only if the file
            ' is still there after the delete above.
            If Dir(PDF, vbArchive) <> "" Then
                Try
                    Kill(PDF)
                Catch ex As Exception
                    MsgBox("No se ha podido eliminar el archivo existente", MsgBoxStyle.Critical)
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End Try
            End If

            Dim pdfWrite As PdfWriter
            Dim fichero As FileStream
            Dim cb As PdfContentByte
            Dim bf As BaseFont
            Try
                ' FileShare.None locks the file against other processes until fichero.Close runs
                ' after the document is closed.
                fichero = New FileStream(PDF, FileMode.Create, FileAccess.Write, FileShare.None)
                ' Binds the writer to both the document and the stream; this must happen before
                ' pdfDoc.Open, and a failed create exits before anything is written.
                pdfWrite = PdfWriter.GetInstance(pdfDoc, fichero)
            Catch ex As Exception
                MsgBox("Aqui no se puede guardar")
                Exit Sub
            End Try
            pdfDoc.AddTitle("Facturas")
            pdfDoc.AddAuthor("Gruposherco")
            pdfDoc.AddCreationDate()
            pdfDoc.AddSubject("Facturas")
            ' Left and right margins are 28.5 pt; the large top (220) and bottom (190) margins
            ' keep the table's flow area inside a middle band of each A4 page.
            pdfDoc.SetMargins(28.5, 28.5, 220, 190)
            Dim callimp As Font
            Dim siva As Font
            Dim letrita As Font
            Dim normal As Font
            Dim normalfac As Font
            ' callimp is the 9-pt font for every line-item cell, and normal (12 pt) is used for
            ' the blank spacer cells after the lines.
            callimp = FontFactory.GetFont("Helvetica-Bold", 9, iTextSharp.text.Font.NORMAL, BaseColor.BLACK)
            siva = FontFactory.GetFont("Helvetica-Bold", 8, iTextSharp.text.Font.NORMAL, colorTotales)
            letrita = FontFactory.GetFont("Helvetica-Bold", 8, iTextSharp.text.Font.NORMAL, colorEncabeza)
            normal = FontFactory.GetFont("Helvetica-Bold", 12, iTextSharp.text.Font.NORMAL, BaseColor.BLACK)
            normalfac = FontFactory.GetFont("Helvetica-Bold", 10, iTextSharp.text.Font.NORMAL, BaseColor.BLACK)

            ' Cells fill the table left to right, four per row; iTextSharp does not draw a row
            ' left incomplete at the end unless the row is completed.
            Dim MiTablaConceptos As New PdfPTable(4)
            Dim Arreglo_objs(4) As Object
            Dim WidthPorcent As Object
            ' The page event is chosen by prefix and must be registered before Open so that it
            ' also receives the events for the first page.
            If tipofac = "F" Then
                Dim doc1 As New CClassPDFPagefacimpco
                pdfWrite.PageEvent = doc1
            Else

                Dim doc1 As New CClassPDFPagefacmrfi
                pdfWrite.PageEvent = doc1
            End If


            ' From here on the document accepts content; metadata and margins had to be set before
            ' this call.
            pdfDoc.Open()


            MiTablaConceptos.WidthPercentage = 100
            ' Relative widths 10:65:10:15 of the full width between margins: quantity, concept,
            ' unit price, line total.
            Dim Anchos_Columnas() As Single = New Single() {10, 65, 10, 15}
            MiTablaConceptos.SetWidths(Anchos_Columnas)

            Dim renglon As Integer = 0
            ' Header row: bold 8-pt labels on light gray; removing the borders below leaves the
            ' table with no grid lines.
            Dim celdaCantidad As Object = New PdfPCell(New Phrase("Cantidad", FontFactory.GetFont("Helvetica-Bold", 8, BaseColor.BLACK)))
            Dim celdaDescripcion As Object = New PdfPCell(New Phrase("Concepto", FontFactory.GetFont("Helvetica-Bold", 8, BaseColor.BLACK)))
            Dim celdaPrecio As Object = New PdfPCell(New Phrase("Precio", FontFactory.GetFont("Helvetica-Bold", 8, BaseColor.BLACK)))
            Dim celdaSubtotal As Object = New PdfPCell(New Phrase("Total", FontFactory.GetFont("Helvetica-Bold", 8, BaseColor.BLACK)))


            celdaCantidad.HorizontalAlignment = Element.ALIGN_CENTER
            celdaCantidad.VerticalAlignment = Element.ALIGN_TOP
            celdaCantidad.BackgroundColor = BaseColor.LightGray
            celdaDescripcion.HorizontalAlignment = Element.ALIGN_LEFT
            celdaDescripcion.VerticalAlignment = Element.ALIGN_TOP
            celdaDescripcion.BackgroundColor = BaseColor.LightGray
            celdaPrecio.HorizontalAlignment = Element.ALIGN_RIGHT
            celdaPrecio.VerticalAlignment = Element.ALIGN_TOP
            celdaPrecio.BackgroundColor = BaseColor.LightGray
            celdaSubtotal.HorizontalAlignment = Element.ALIGN_RIGHT
            celdaSubtotal.VerticalAlignment = Element.ALIGN_TOP
            celdaSubtotal.BackgroundColor = BaseColor.LightGray

            celdaSubtotal.Border = 0
            celdaPrecio.Border = 0
            celdaDescripcion.Border = 0
            celdaCantidad.Border = 0


            ' Added once before the lines; the loop adds the same header again after every 32
            ' lines.
            MiTablaConceptos.AddCell(celdaCantidad)
            MiTablaConceptos.AddCell(celdaDescripcion)
            MiTablaConceptos.AddCell(celdaPrecio)
            MiTablaConceptos.AddCell(celdaSubtotal)

            Dim poer As Integer = 1
            Dim frase As String = ""
            Dim alineado As Int32 = 0
            Dim preciotot As Decimal = 0
            Dim precioacc As Decimal = 0
            Dim refcon As Integer = 0
            Dim desc As Decimal = 0
            Dim pre As Decimal = 0
            Dim canti As Integer = 0
            Dim preciototun As Decimal = 0
            Dim preciotot2 As Decimal


            ' Each grid row becomes exactly four cells, so the table stays row-aligned; Cant,
            ' PRECIO and precio2 must hold values convertible to numbers, or the implicit
            ' conversions throw.
            For Each row As DataGridViewRow In DataGridViewdetfac.Rows()
                refcon = refcon + 1
                Dim concepto As String = "Ref-" & refcon
                Dim conceptop = row.Cells("Concepto").Value
                Dim dac = row.Cells("Cant").Value
                Dim prc As Decimal = row.Cells("PRECIO").Value
                Dim prc2 As Decimal = row.Cells("precio2").Value

                ' Line total is quantity times unit price, e.g. 3 × 12.50 = 37.50, printed as
                ' "37.50 €" with the current culture's separators.
                preciotot = dac * prc
                frase = dac
                Dim celdaCantcont As New PdfPCell(New Phrase(frase, callimp))
                alineado = 1
                celdaCantcont.HorizontalAlignment = alineado
                celdaCantcont.Border = 0
                MiTablaConceptos.AddCell(celdaCantcont)

                frase = conceptop
                Dim celdaConceptocont As New PdfPCell(New Phrase(frase, callimp))
                alineado = 0
                celdaConceptocont.HorizontalAlignment = alineado
                celdaConceptocont.Border = 0
                MiTablaConceptos.AddCell(celdaConceptocont)

                Dim vari As String = prc
                ' The unit price uses the default Decimal-to-text conversion rather than "N2", so
                ' its decimals follow the scale of the stored value, while the total always shows
                ' two.
                frase = prc & " €"
                Dim celdaPrecioconceptos As New PdfPCell(New Phrase(frase, callimp))
                alineado = 2
                celdaPrecioconceptos.HorizontalAlignment = alineado
                celdaPrecioconceptos.Border = 0
                MiTablaConceptos.AddCell(celdaPrecioconceptos)
                Dim variint As String = preciotot
                frase = preciotot.ToString("N2") & " €"
                Dim celdaPreciototconceptos As New PdfPCell(New Phrase(frase, callimp))
                alineado = 2
                celdaPreciototconceptos.HorizontalAlignment = alineado
                celdaPreciototconceptos.Border = 0
                MiTablaConceptos.AddCell(celdaPreciototconceptos)
                renglon = renglon + 1
                If renglon = 32 Then
                    renglon = 0
                    celdaCantidad = New PdfPCell(New Phrase("Cantidad", FontFactory.GetFont("Helvetica-Bold", 8, BaseColor.BLACK)))
                    celdaDescripcion = New PdfPCell(New Phrase("Concepto", FontFactory.GetFont("Helvetica-Bold", 8, BaseColor.BLACK)))
                    celdaPrecio = New PdfPCell(New Phrase("Precio", FontFactory.GetFont("Helvetica-Bold", 8, BaseColor.BLACK)))
                    celdaSubtotal = New PdfPCell(New Phrase("Total", FontFactory.GetFont("Helvetica-Bold", 8, BaseColor.BLACK)))
                    celdaCantidad.HorizontalAlignment = Element.ALIGN_CENTER
                    celdaCantidad.VerticalAlignment = Element.ALIGN_TOP
                    celdaCantidad.BackgroundColor = BaseColor.LightGray
                    celdaDescripcion.HorizontalAlignment = Element.ALIGN_LEFT
                    celdaDescripcion.VerticalAlignment = Element.ALIGN_TOP
                    celdaDescripcion.BackgroundColor = BaseColor.LightGray
                    celdaPrecio.HorizontalAlignment = Element.ALIGN_RIGHT
                    celdaPrecio.VerticalAlignment = Element.ALIGN_TOP
                    celdaPrecio.BackgroundColor = BaseColor.LightGray
                    celdaSubtotal.HorizontalAlignment = Element.ALIGN_RIGHT
                    celdaSubtotal.VerticalAlignment = Element.ALIGN_TOP
                    celdaSubtotal.BackgroundColor = BaseColor.LightGray

                    MiTablaConceptos.AddCell(celdaCantidad)
                    MiTablaConceptos.AddCell(celdaDescripcion)
                    MiTablaConceptos.AddCell(celdaPrecio)
                    MiTablaConceptos.AddCell(celdaSubtotal)
                End If
            Next
            ' Spacer cells in the 12-pt font add blank height after the last line; alignment 0 is
            ' left and 2 is right.
            frase = " "
            Dim celdaespcont As New PdfPCell(New Phrase(frase, normal))
            alineado = 0
            celdaespcont.HorizontalAlignment = alineado
            celdaespcont.Border = 0
            MiTablaConceptos.AddCell(celdaespcont)
            frase = ""
            Dim celdaespcont1 As New PdfPCell(New Phrase(frase, normal))
            alineado = 0
            celdaespcont1.HorizontalAlignment = alineado
            celdaespcont1.Border = 0
            MiTablaConceptos.AddCell(celdaespcont1)
            frase = ""
            Dim celdaespcont2 As New PdfPCell(New Phrase(frase, normal))
            alineado = 0
            celdaespcont2.HorizontalAlignment = alineado
            celdaespcont2.Border = 0
            MiTablaConceptos.AddCell(celdaespcont2)
            frase = ""
            Dim celdaespcont3 As New PdfPCell(New Phrase(frase, normal))
            alineado = 2
            celdaespcont3.HorizontalAlignment = alineado
            celdaespcont3.Border = 0
            MiTablaConceptos.AddCell(celdaespcont3)
            frase = " "
            Dim celdaespcont4 As New PdfPCell(New Phrase(frase, normal))
            alineado = 0
            celdaespcont4.HorizontalAlignment = alineado
            celdaespcont4.Border = 0
            MiTablaConceptos.AddCell(celdaespcont4)
            frase = ""
            Dim celdaespcont5 As New PdfPCell(New Phrase(frase, normal))
            alineado = 0
            celdaespcont5.HorizontalAlignment = alineado
            celdaespcont5.Border = 0
            MiTablaConceptos.AddCell(celdaespcont5)
            frase = ""
            Dim celdaespcont6 As New PdfPCell(New Phrase(frase, normal))
            alineado = 0
            celdaespcont2.HorizontalAlignment = alineado
            celdaespcont2.Border = 0
            MiTablaConceptos.AddCell(celdaespcont2)
            frase = ""
            Dim celdaespcont7 As New PdfPCell(New Phrase(frase, normal))
            alineado = 2
            celdaespcont7.HorizontalAlignment = alineado
            celdaespcont7.Border = 0
            MiTablaConceptos.AddCell(celdaespcont7)

            frase = ""
            Dim celdaespcont9 As New PdfPCell(New Phrase(frase, callimp))
            alineado = 0
            celdaespcont9.HorizontalAlignment = alineado
            celdaespcont9.Border = 0
            MiTablaConceptos.AddCell(celdaespcont9)
            frase = ""
            Dim celdaespcont10 As New PdfPCell(New Phrase(frase, callimp))
            alineado = 0
            celdaespcont10.HorizontalAlignment = alineado
            celdaespcont10.Border = 0
            MiTablaConceptos.AddCell(celdaespcont10)

            ' Registered after Open and before the table is added, so this handler only receives
            ' page events raised while the table is laid out and the document is closed.
            Dim doc2 As New CClassPDFPagebajo2
            pdfWrite.PageEvent = doc2
            Me.Cursor = Cursors.Default
            ' Adding the table lays it out across as many pages as it needs, breaking at the
            ' bottom margin.
            pdfDoc.Add(MiTablaConceptos)
            ' Close finishes the PDF; the writer leaves its stream open, and closing that frees the
            ' file for the viewer.
            pdfDoc.Close()
            fichero.Close()
            ' Opens the new file with whatever program the system associates with PDF files.
            System.Diagnostics.Process.Start(PDF)

            ' The confirmation is shown only in this branch; the simplified branch ends without
            ' one.
            MsgBox("Factura impresa con exito", MsgBoxStyle.OkOnly)
        Else

            ' Simplified invoices skip the client lookup, so no client fields are refreshed on
            ' this path.
            FolderBrowserDialogch.RootFolder = Environment.SpecialFolder.MyComputer
            FolderBrowserDialogch.ShowNewFolderButton = True
            Dim Resultado As DialogResult = FolderBrowserDialogch.ShowDialog()
            If Resultado = System.Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            End If

            Dim Ruta1 As String
            Ruta1 = FolderBrowserDialogch.SelectedPath
            Dim precobs As Decimal = 0
            Dim contcon As Integer = 0
            ' "{0:N2}" has no effect on a String argument, so sub_t's text passes through
            ' unchanged and is converted to Decimal using the current culture.
            precobs = String.Format("{0:N2}", sub_t)
            Dim preciolo As Double
            Dim preciobene As Double
            preciolo = String.Format("{0:N2}", total_t)
            ' Total minus subtotal, e.g. 121.00 − 100.00 = 21.
            preciobene = String.Format("{0:N2}", preciolo - precobs)
            Dim contaobs As Integer = 0
            Dim obsver As Decimal = 0
            Dim ActDir As String = My.Application.Info.DirectoryPath.ToString
            ' Unlike the full branch, the date in the name is taken from the current date's text,
            ' in the current culture's format, so it shows the export day rather than the invoice
            ' date.
            Dim mes As String = Mid(Date.Now, 1, 2)
            Dim dia As String = Mid(Date.Now, 4, 2)
            Dim ano As String = Mid(Date.Now, 7, 4)

            Dim hora As Int16
            Dim minu As Int16
            Dim segu As Int16
            PDFPorrah = ""
            hora = Convert.ToInt16(TimeOfDay.Hour)
            minu = Convert.ToInt16(TimeOfDay.Minute)
            segu = Convert.ToInt16(TimeOfDay.Second)
            ' Same pattern as the full branch, with "FacturaSimplificada" in place of "Factura".
            PDFPorrah = mes & ano & dia & "FacturaSimplificada" & numfac1 & "_" & numdoc & "_" & Format(segu, "00")
            Dim PDF As String = Ruta1 & "\" & PDFPorrah & ".pdf"

            '------Colores--------------------------------
            Dim colorConceptos As New BaseColor(218, 141, 27)
            Dim colorEncabeza As New BaseColor(0, 74, 75)
            Dim colorTotales As New BaseColor(139, 18, 2)
            '---------------------------------------------
            Dim pdfDoc As New Document(PageSize.A4)
            ' Same delete-then-retry handling of an existing file as in the full branch.
            If File.Exists(PDF) Then
                If pdfDoc.IsOpen Then
                    pdfDoc.Close()
                End If
                Try
                    File.Delete(PDF)
                Catch ex As Exception
                    MsgBox("Tienes el aterior PDF abierto, cierror para porder hacer el nuevo", MsgBoxStyle.Critical)
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End Try
            End If

            If Dir(PDF, vbArchive) <> "" Then
                Try
                    Kill(PDF)
                Catch ex As Exception
                    MsgBox("No se ha podido eliminar el archivo existente", MsgBoxStyle.Critical)
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End Try
            End If

            Dim pdfWrite As PdfWriter
            Dim fichero As FileStream
            Dim cb As PdfContentByte
            Dim bf As BaseFont
            Try
                ' Created with exclusive sharing; this stream stays open until after pdfDoc.Close.
                fichero = New FileStream(PDF, FileMode.Create, FileAccess.Write, FileShare.None)
                pdfWrite = PdfWriter.GetInstance(pdfDoc, fichero)
            Catch ex As Exception
                MsgBox("Aqui no se puede guardar")
                Exit Sub
            End Try
            pdfDoc.AddTitle("Facturas simplificadas")
            pdfDoc.AddAuthor("Gruposherco")
            pdfDoc.AddCreationDate()
            pdfDoc.AddSubject("Facturas simplificadas")
            pdfDoc.SetMargins(28.5, 28.5, 220, 190)
            Dim callimp As Font
            Dim siva As Font
            Dim letrita As Font
            Dim normal As Font
            Dim normalfac As Font
            callimp = FontFactory.GetFont("Helvetica-Bold", 9, iTextSharp.text.Font.NORMAL, BaseColor.BLACK)
            siva = FontFactory.GetFont("Helvetica-Bold", 8, iTextSharp.text.Font.NORMAL, colorTotales)
            letrita = FontFactory.GetFont("Helvetica-Bold", 8, iTextSharp.text.Font.NORMAL, colorEncabeza)
            normal = FontFactory.GetFont("Helvetica-Bold", 12, iTextSharp.text.Font.NORMAL, BaseColor.BLACK)
            normalfac = FontFactory.GetFont("Helvetica-Bold", 10, iTextSharp.text.Font.NORMAL, BaseColor.BLACK)

            Dim MiTablaConceptos As New PdfPTable(4)
            Dim Arreglo_objs(4) As Object
            Dim WidthPorcent As Object
            ' Simplified invoices use their own pair of page-event classes, again chosen by the
            ' "F" prefix.
            If tipofac = "F" Then
                Dim doc1 As New CClassPDFPagefacSimpco
                pdfWrite.PageEvent = doc1
            Else
                Dim doc1 As New CClassPDFPagefacSimpmrfi
                pdfWrite.PageEvent = doc1
            End If


            ' Open again comes after the writer and page event are attached and after the margins
            ' are set.
            pdfDoc.Open()

            MiTablaConceptos.WidthPercentage = 100
            Dim Anchos_Columnas() As Single = New Single() {10, 65, 10, 15}
            MiTablaConceptos.SetWidths(Anchos_Columnas)

            Dim renglon As Integer = 0
            Dim celdaCantidad As Object = New PdfPCell(New Phrase("Cantidad", FontFactory.GetFont("Helvetica-Bold", 8, BaseColor.BLACK)))
            Dim celdaDescripcion As Object = New PdfPCell(New Phrase("Concepto", FontFactory.GetFont("Helvetica-Bold", 8, BaseColor.BLACK)))
            Dim celdaPrecio As Object = New PdfPCell(New Phrase("Precio", FontFactory.GetFont("Helvetica-Bold", 8, BaseColor.BLACK)))
            Dim celdaSubtotal As Object = New PdfPCell(New Phrase("Total", FontFactory.GetFont("Helvetica-Bold", 8, BaseColor.BLACK)))


            celdaCantidad.HorizontalAlignment = Element.ALIGN_CENTER
            celdaCantidad.VerticalAlignment = Element.ALIGN_TOP
            celdaCantidad.BackgroundColor = BaseColor.LightGray
            celdaDescripcion.HorizontalAlignment = Element.ALIGN_LEFT
            celdaDescripcion.VerticalAlignment = Element.ALIGN_TOP
            celdaDescripcion.BackgroundColor = BaseColor.LightGray
            celdaPrecio.HorizontalAlignment = Element.ALIGN_RIGHT
            celdaPrecio.VerticalAlignment = Element.ALIGN_TOP
            celdaPrecio.BackgroundColor = BaseColor.LightGray
            celdaSubtotal.HorizontalAlignment = Element.ALIGN_RIGHT
            celdaSubtotal.VerticalAlignment = Element.ALIGN_TOP
            celdaSubtotal.BackgroundColor = BaseColor.LightGray

            celdaSubtotal.Border = 0
            celdaPrecio.Border = 0
            celdaDescripcion.Border = 0
            celdaCantidad.Border = 0


            MiTablaConceptos.AddCell(celdaCantidad)
            MiTablaConceptos.AddCell(celdaDescripcion)
            MiTablaConceptos.AddCell(celdaPrecio)
            MiTablaConceptos.AddCell(celdaSubtotal)

            Dim poer As Integer = 1

            Dim frase As String = ""
            Dim alineado As Int32 = 0
            Dim preciotot As Decimal = 0
            Dim precioacc As Decimal = 0
            Dim refcon As Integer = 0
            Dim regimacum As Decimal = 0
            Dim desc As Decimal = 0
            Dim opcionpre As Integer = 0
            Dim preciototun As Decimal = 0
            Dim preciotot2 As Decimal


            ' Same four-cells-per-line layout as the full branch, with running sums for lines
            ' whose price is not zero.
            For Each row As DataGridViewRow In DataGridViewdetfac.Rows()
                refcon = refcon + 1
                Dim concepto As String = "Ref-" & refcon
                Dim conceptop = row.Cells("Concepto").Value
                Dim dac = row.Cells("cant").Value
                Dim prc As Decimal = row.Cells("PRECIO").Value
                Dim prc2 As Decimal = row.Cells("precio2").Value

                ' Computed before the zero check so that zero-priced lines still have a total,
                ' which prints as 0.00.
                preciotot = dac * prc

                Dim preciocero As Decimal
                ' The price cell is compared with the text "0"; matching lines print a zero unit
                ' price and are left out of both running sums.
                If row.Cells("precio").Value = "0" Then
                    prc = 0.0
                    prc2 = 0.0
                    preciocero = 0.0
                Else
                    prc = row.Cells("PRECIO").Value
                    prc2 = row.Cells("precio2").Value
                    preciotot = dac * prc
                    precioacc = precioacc + dac * prc2
                    regimacum = regimacum + preciotot
                    preciotot2 = dac * prc2
                End If
                frase = dac
                Dim celdaCantcont As New PdfPCell(New Phrase(frase, callimp))
                alineado = 1
                celdaCantcont.HorizontalAlignment = alineado
                celdaCantcont.Border = 0
                MiTablaConceptos.AddCell(celdaCantcont)

                frase = conceptop
                Dim celdaConceptocont As New PdfPCell(New Phrase(frase, callimp))
                alineado = 0
                celdaConceptocont.HorizontalAlignment = alineado
                celdaConceptocont.Border = 0
                MiTablaConceptos.AddCell(celdaConceptocont)
                Dim vari As String = prc
                ' With opcionpre = 1 the price column shows dashes and the total column is blank;
                ' at its initial 0 both columns show amounts.
                If opcionpre = 1 Then
                    vari = "--------"
                    frase = vari
                Else
                    frase = prc & " €"
                End If


                Dim celdaPrecioconceptos As New PdfPCell(New Phrase(frase, callimp))
                alineado = 2
                celdaPrecioconceptos.HorizontalAlignment = alineado
                celdaPrecioconceptos.Border = 0
                MiTablaConceptos.AddCell(celdaPrecioconceptos)

                Dim variint As String = preciotot
                If opcionpre = 1 Then
                    variint = ""
                    frase = variint
                Else
                    frase = preciotot.ToString("N2") & " €"
                End If

                Dim celdaPreciototconceptos As New PdfPCell(New Phrase(frase, callimp))
                alineado = 2
                celdaPreciototconceptos.HorizontalAlignment = alineado
                celdaPreciototconceptos.Border = 0
                MiTablaConceptos.AddCell(celdaPreciototconceptos)
                renglon = renglon + 1
                ' Header repeated every 32 lines, as in the full branch.
                If renglon = 32 Then
                    renglon = 0
                    celdaCantidad = New PdfPCell(New Phrase("Cantidad", FontFactory.GetFont("Helvetica-Bold", 8, BaseColor.BLACK)))
                    celdaDescripcion = New PdfPCell(New Phrase("Concepto", FontFactory.GetFont("Helvetica-Bold", 8, BaseColor.BLACK)))
                    celdaPrecio = New PdfPCell(New Phrase("Precio", FontFactory.GetFont("Helvetica-Bold", 8, BaseColor.BLACK)))
                    celdaSubtotal = New PdfPCell(New Phrase("Total", FontFactory.GetFont("Helvetica-Bold", 8, BaseColor.BLACK)))
                    celdaCantidad.HorizontalAlignment = Element.ALIGN_CENTER
                    celdaCantidad.VerticalAlignment = Element.ALIGN_TOP
                    celdaCantidad.BackgroundColor = BaseColor.LightGray
                    celdaDescripcion.HorizontalAlignment = Element.ALIGN_LEFT
                    celdaDescripcion.VerticalAlignment = Element.ALIGN_TOP
                    celdaDescripcion.BackgroundColor = BaseColor.LightGray
                    celdaPrecio.HorizontalAlignment = Element.ALIGN_RIGHT
                    celdaPrecio.VerticalAlignment = Element.ALIGN_TOP
                    celdaPrecio.BackgroundColor = BaseColor.LightGray
                    celdaSubtotal.HorizontalAlignment = Element.ALIGN_RIGHT
                    celdaSubtotal.VerticalAlignment = Element.ALIGN_TOP
                    celdaSubtotal.BackgroundColor = BaseColor.LightGray

                    MiTablaConceptos.AddCell(celdaCantidad)
                    MiTablaConceptos.AddCell(celdaDescripcion)
                    MiTablaConceptos.AddCell(celdaPrecio)
                    MiTablaConceptos.AddCell(celdaSubtotal)
                End If
            Next
            ' Blank spacer cells, laid out the same way as in the full branch.
            frase = " "
            Dim celdaespcont As New PdfPCell(New Phrase(frase, normal))
            alineado = 0
            celdaespcont.HorizontalAlignment = alineado
            celdaespcont.Border = 0
            MiTablaConceptos.AddCell(celdaespcont)
            frase = ""
            Dim celdaespcont1 As New PdfPCell(New Phrase(frase, normal))
            alineado = 0
            celdaespcont1.HorizontalAlignment = alineado
            celdaespcont1.Border = 0
            MiTablaConceptos.AddCell(celdaespcont1)
            frase = ""
            Dim celdaespcont2 As New PdfPCell(New Phrase(frase, normal))
            alineado = 0
            celdaespcont2.HorizontalAlignment = alineado
            celdaespcont2.Border = 0
            MiTablaConceptos.AddCell(celdaespcont2)
            frase = ""
            Dim celdaespcont3 As New PdfPCell(New Phrase(frase, normal))
            alineado = 2
            celdaespcont3.HorizontalAlignment = alineado
            celdaespcont3.Border = 0
            MiTablaConceptos.AddCell(celdaespcont3)
            frase = " "
            Dim celdaespcont4 As New PdfPCell(New Phrase(frase, normal))
            alineado = 0
            celdaespcont4.HorizontalAlignment = alineado
            celdaespcont4.Border = 0
            MiTablaConceptos.AddCell(celdaespcont4)
            frase = ""
            Dim celdaespcont5 As New PdfPCell(New Phrase(frase, normal))
            alineado = 0
            celdaespcont5.HorizontalAlignment = alineado
            celdaespcont5.Border = 0
            MiTablaConceptos.AddCell(celdaespcont5)
            frase = ""
            Dim celdaespcont6 As New PdfPCell(New Phrase(frase, normal))
            alineado = 0
            celdaespcont2.HorizontalAlignment = alineado
            celdaespcont2.Border = 0
            MiTablaConceptos.AddCell(celdaespcont2)
            frase = ""
            Dim celdaespcont7 As New PdfPCell(New Phrase(frase, normal))
            alineado = 2
            celdaespcont7.HorizontalAlignment = alineado
            celdaespcont7.Border = 0
            MiTablaConceptos.AddCell(celdaespcont7)
            frase = ""
            Dim celdaespcont9 As New PdfPCell(New Phrase(frase, callimp))
            alineado = 0
            celdaespcont9.HorizontalAlignment = alineado
            celdaespcont9.Border = 0
            MiTablaConceptos.AddCell(celdaespcont9)
            frase = ""
            Dim celdaespcont10 As New PdfPCell(New Phrase(frase, callimp))
            alineado = 0
            celdaespcont10.HorizontalAlignment = alineado
            celdaespcont10.Border = 0
            MiTablaConceptos.AddCell(celdaespcont10)

            ' As in the full branch, this handler is attached only after Open.
            Dim doc2 As New CClassPDFPagebajo2
            pdfWrite.PageEvent = doc2
            Me.Cursor = Cursors.Default
            pdfDoc.Add(MiTablaConceptos)
            pdfDoc.Close()
            ' The writer leaves its stream open; closing it frees the file.
            fichero.Close()
            ' The file is opened for viewing right after its stream is released.
            System.Diagnostics.Process.Start(PDF)
        End If
        ' Reached only when a branch finishes without an early Exit Sub.
        con1.Close()

    End Sub


End Class
