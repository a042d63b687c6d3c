' Prints the invoice selected in DataGridViconfac to PDF files in a folder the user picks, and
' opens each file. The click handler reads the number and type from the selected row and loads the
' header amounts from facturas or FACTURASRECTIFICATIVAS, chosen by the number's first letter. It
' then builds one of three layouts: a standard invoice with client data, a simplified invoice
' split into several receipts once its total reaches 1000, or one simplified invoice built from
' the DataGridViewdetfac lines. Invoice number, date, client fields and the PDF name are left in
' LasVariables. Every PDF follows the same iTextSharp order: writer, metadata, margins, page
' event, open, one table, close.
Imports System.Data.SqlClient
Imports System.IO
Imports iTextSharp.text
Imports iTextSharp.text.pdf

Partial Public Class ControlFacturasGestoria
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Runs the whole print job on one click: check the selection, read the invoice header, choose
    ''' a layout, write the PDFs. The SQL connection is opened once and closed in the Finally at the
    ''' end, so each Exit Sub inside the Try still runs that Close.
    ''' </summary>
    Private Sub PictureBoxAsigTra_Click(sender As Object, e As EventArgs) Handles PictureBoxAsigTra.Click

        Dim numf As Object = Nothing
        ' Starts as "N"; the loop below overwrites it with the Tipo_Factura text of the selected
        ' row, which is later reduced to the flag "S" or "N".
        Dim tipomod As String = "N"
        Dim numfac As Integer = 0
        ' Numeric part of the invoice number. It is used as the key for both invoice tables.
        Dim Ctt As Integer = 0
        ' Anything other than exactly one selected row is rejected below.
        For Each fila As DataGridViewRow In DataGridViconfac.SelectedRows
            ' The invoice number cell holds a one-letter type prefix and then the number.
            ' Characters 2 to 10 are taken and converted implicitly to Integer, so "F123" gives
            ' Ctt = 123 and tipofac = "F". Digits beyond the tenth character are cut off.
            Ctt = Mid(fila.Cells("Nº Factura").Value, 2, 9)
            tipomod = fila.Cells("Tipo_Factura").Value
            ' tipofac is shared state: it picks the table read below and the page event class
            ' attached to each PDF.
            LasVariables.tipofac = Mid(fila.Cells("Nº Factura").Value, 1, 1)
            numfac = numfac + 1
        Next
        If numfac <> 1 Then
            MsgBox("Selecciona una y solo una factura")
        Else

            Dim Con As SqlConnection
            ' The connection string comes from the shared LasVariables module, so every query in
            ' this handler runs against that one server.
            Dim Conexionsql As String = LasVariables.CadenaConexionPrivaviaH
            Con = New SqlConnection(Conexionsql)
            Try
            Con.Open()
            ' If the connection is not open after Open, the user is told and the handler leaves;
            ' the Finally still calls Close.
            If Con.State = ConnectionState.Open Then

            Else
                MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical)
                Exit Sub
            End If

            ' Only these two type labels select the simplified layouts. Any other text, including
            ' an empty cell, falls through to the standard layout.
            If tipomod = "Simplificada manual" Or tipomod = "Simplificada" Then
                tipomod = "S"
            Else
                tipomod = "N"
            End If
            ' Client id as trimmed text. It is only used as the parameter of the client query in
            ' the standard layout.
            Dim idcli As Object
            Dim importefac1 As String = ""
            Dim ivafac1 As String = ""
            Dim totfac1 As String = ""

            ' Prefix "F" reads the facturas table. Any other letter reads FACTURASRECTIFICATIVAS,
            ' whose columns carry a FACr prefix. Both branches fill the same variables, so the
            ' code after them does not depend on which table was read.
            If LasVariables.tipofac = "F" Then
                Dim COMANDD4 As New SqlCommand("select * from facturas where facnum = @facnum", Con)
                COMANDD4.Parameters.AddWithValue("@facnum", Ctt)
                Dim dareabases4 As New SqlDataAdapter(COMANDD4)
                Dim dtabla4 As New DataTable
                ' Allows the query up to 100 seconds before SqlCommand gives up.
                COMANDD4.CommandTimeout = 100
                Try
                    ' Fill errors and an empty result both end the handler with a message and the
                    ' default cursor. No PDF is started in either case.
                    dareabases4.Fill(dtabla4)
                Catch ex As Exception
                    MsgBox("No se ha podido encontrar la factura" & vbLf & ex.Message, MsgBoxStyle.Critical)
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End Try
                ' The number is expected to be unique. If several rows come back, only the first
                ' is used.
                If dtabla4.Rows.Count = 0 Then
                    MsgBox("Todavía no se ha podido encontrar la factura")
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If

                idcli = Trim(Convert.ToString(dtabla4.Rows(0)("FACIDCLIENTE")))
                LasVariables.numfac1 = Trim(Convert.ToString(dtabla4.Rows(0)("FACNUM")))
                ' The date is kept as text. It is sliced by position further down, so its string
                ' form must start with day, month and year in "dd/MM/yyyy" order.
                LasVariables.fechafac1 = Trim(Convert.ToString(dtabla4.Rows(0)("FACFECHA")))
                Dim fecha11 As String = Mid(Trim(Convert.ToString(dtabla4.Rows(0)("FACFECHA"))), 1, 10)
                ' Only the first ten characters of each amount are kept, as strings. The standard
                ' layout prints them as they are. The simplified layout converts them to numbers,
                ' so they must parse under the current culture.
                importefac1 = Mid(Trim(Convert.ToString(dtabla4.Rows(0)("FACSUBTOTAL"))), 1, 10)
                ivafac1 = Mid(Trim(Convert.ToString(dtabla4.Rows(0)("FACIVA"))), 1, 10)
                totfac1 = Mid(Trim(Convert.ToString(dtabla4.Rows(0)("FACTOTAL"))), 1, 10)
            Else
                ' Corrective invoices use the same lookup with their own table and key column. The
                ' result fills the same fields as above.
                Dim COMANDD4 As New SqlCommand("select * from FACTURASRECTIFICATIVAS where FACRNUM = @facrnum", Con)
                COMANDD4.Parameters.AddWithValue("@facrnum", Ctt)
                Dim dareabases4 As New SqlDataAdapter(COMANDD4)
                Dim dtabla4 As New DataTable
                COMANDD4.CommandTimeout = 100
                Try
                    dareabases4.Fill(dtabla4)
                Catch ex As Exception
                    MsgBox("No se ha podido encontrar la factura" & vbLf & ex.Message, MsgBoxStyle.Critical)
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End Try
                If dtabla4.Rows.Count = 0 Then
                    MsgBox("Todavía no se ha podido encontrar la factura")
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If
                idcli = Trim(Convert.ToString(dtabla4.Rows(0)("FACrIDCLIENTE")))
                LasVariables.numfac1 = Trim(Convert.ToString(dtabla4.Rows(0)("FACrNUM")))
                LasVariables.fechafac1 = Trim(Convert.ToString(dtabla4.Rows(0)("FACrFECHA")))
                Dim fecha11 As String = Mid(Trim(Convert.ToString(dtabla4.Rows(0)("FACrFECHA"))), 1, 10)
                importefac1 = Mid(Trim(Convert.ToString(dtabla4.Rows(0)("FACrSUBTOTAL"))), 1, 10)
                ivafac1 = Mid(Trim(Convert.ToString(dtabla4.Rows(0)("FACrIVA"))), 1, 10)
                totfac1 = Mid(Trim(Convert.ToString(dtabla4.Rows(0)("FACrTOTAL"))), 1, 10)
            End If

            ' "N" is the standard layout, which needs client data. "S" skips the client query
            ' altogether.
            If tipomod = "N" Then


                ' Builds the display fields in SQL: nombre joins first name and both surnames, and
                ' loca joins postcode, municipality and province, each trimmed and separated by
                ' spaces. The table is addressed with a three-part name, so it may live in another
                ' database on the same server.
                Dim COMANDDLAN As New SqlCommand("select USDNI,rtrim(USNOMBRE) + ' ' + rtrim(USAPELLIDO1) + ' ' + rtrim(USAPELLIDO2) as nombre, 
            rtrim(USEMPRESA) as empresa,USDIRECCION,rtrim(USCP) + ' ' + rtrim(USMUNICIPIO) + ' ' + rtrim(USPROVINCIA) as loca,USTIPODOC
            FROM SHERCOGESTIONHOTEL.dbo.CLIENTES WHERE USID = @idcli ", Con)
                COMANDDLAN.Parameters.AddWithValue("@idcli", idcli)
                Dim dareabasess As New SqlDataAdapter(COMANDDLAN)
                Dim dtablablan As New DataTable
                COMANDDLAN.CommandTimeout = 100
                Try
                    dareabasess.Fill(dtablablan)
                Catch ex As Exception
                    MsgBox("No se ha podido obtener los datos del cliente para la factura" & vbLf & ex.Message, MsgBoxStyle.Critical)
                    Me.Cursor = Cursors.Default
                    Exit Sub

                End Try
                If dtablablan.Rows.Count > 0 Then
                    ' USTIPODOC "1" prints the company name. Any other value prints the person's
                    ' full name.
                    If Convert.ToString(dtablablan.Rows(0)("USTIPODOC")) = "1" Then
                        LasVariables.NomcliPDF = Trim(Convert.ToString(dtablablan.Rows(0)("empresa")))
                    Else
                        LasVariables.NomcliPDF = Trim(Convert.ToString(dtablablan.Rows(0)("nombre")))
                    End If
                    LasVariables.DNIPDF = Trim(Convert.ToString(dtablablan.Rows(0)("USDNI")))
                    LasVariables.direccionPDF = Trim(Convert.ToString(dtablablan.Rows(0)("USDIRECCION")))
                    LasVariables.LocPDF = Trim(Convert.ToString(dtablablan.Rows(0)("loca")))

                Else
                    ' A missing client shows a message but does not stop the handler. The four
                    ' client fields are cleared, and the PDF is still written with them blank.
                    MsgBox("No se ha podido obtener los datos del cliente para la factura", MsgBoxStyle.Critical)
                    Me.Cursor = Cursors.Default
                    LasVariables.NomcliPDF = ""
                    LasVariables.DNIPDF = ""
                    LasVariables.direccionPDF = ""
                    LasVariables.LocPDF = ""
                End If


                ' The user picks the output folder each time. Cancelling leaves before any file is
                ' touched.
                FolderBrowserDialogch.RootFolder = Environment.SpecialFolder.MyComputer
                FolderBrowserDialogch.ShowNewFolderButton = True
                If FolderBrowserDialogch.ShowDialog() <> DialogResult.OK Then
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If
                Dim desktopPath As String
                desktopPath = FolderBrowserDialogch.SelectedPath
                Dim nomfich As String = My.Application.Info.DirectoryPath.ToString
                ' Day, month and year are cut by position from the invoice date. The file name
                ' therefore starts with day, then year, then month.
                Dim VARdia As String = Mid(LasVariables.fechafac1, 1, 2)
                Dim ent As String = Mid(LasVariables.fechafac1, 4, 2)
                Dim ano As String = Mid(LasVariables.fechafac1, 7, 4)
                ' PDFPorrah is cleared and rebuilt, so after a successful run it holds the base
                ' name of the last PDF written.
                LasVariables.PDFPorrah = ""
                Dim porh1 As Int16 = Convert.ToInt16(TimeOfDay.Hour)
                Dim porm1 As Int16 = Convert.ToInt16(TimeOfDay.Minute)
                Dim pors1 As Int16 = Convert.ToInt16(TimeOfDay.Second)
                ' The name joins the date prefix, "Factura", the invoice number, two underscores
                ' around numf, and the current second. Format "00" pads the second to two digits,
                ' so second 7 becomes "07". Two prints of the same invoice can produce the same
                ' name, which is why an existing file is removed below.
                LasVariables.PDFPorrah = VARdia & ano & ent & "Factura" & LasVariables.numfac1 & "_" & numf & "_" & Format(pors1, "00")
                ' The path is joined with a backslash onto the folder the user chose.
                Dim nombrefichdoc As String = desktopPath & "\" & LasVariables.PDFPorrah & ".pdf"
                Dim BaseColor1 As BaseColor = New BaseColor(218, 141, 27)
                Dim BaseColor2 As BaseColor = New BaseColor(0, 74, 75)
                Dim BaseColor3 As BaseColor = New BaseColor(139, 18, 2)
                'INICIALIZAR DOCUMENTO
                Dim doc1 As Document = New Document(PageSize.A4)
                ' An older file with the same name is removed before writing. If File.Delete
                ' fails, the handler stops with a message asking the user to close the previous
                ' PDF, so nothing is overwritten.
                If File.Exists(nombrefichdoc) Then
                    If doc1.IsOpen() Then
                        doc1.Close()
                    End If
                    Try
                        File.Delete(nombrefichdoc)
                    Catch exr As Exception
                        MsgBox("Tienes el aterior PDF abierto, cierror para porder hacer el nuevo", MsgBoxStyle.Critical)
                        Me.Cursor = Cursors.Default
                        Exit Sub
                    End Try
                End If

                ' Dir with the Archive attribute returns the name while the file still exists.
                ' Kill is a second attempt to delete it, and a failure here also stops the
                ' handler.
                If Dir(nombrefichdoc, FileAttribute.Archive) <> "" Then
                    Try
                        Kill(nombrefichdoc)
                    Catch exb As Exception
                        MsgBox("No se ha podido eliminar el archivo existente", MsgBoxStyle.Critical)
                        Me.Cursor = Cursors.Default
                        Exit Sub
                    End Try
                End If
                Dim escritorpdf1 As PdfWriter
                Dim fichero As FileStream
                'metodo estático
                Try
                    'declaramos el obejto escritor pdf
                    fichero = New FileStream(nombrefichdoc, FileMode.Create, FileAccess.Write, FileShare.None)
                    ' GetInstance binds the writer to doc1 and to the stream, and it must run
                    ' before doc1.Open. FileShare.None locks the file against other programs while
                    ' it is being written. If the stream or the writer cannot be created, for
                    ' example in a folder without write access, the handler ends.
                    escritorpdf1 = PdfWriter.GetInstance(doc1, fichero)
                Catch ex As Exception
                    MsgBox("Aqui no se puede guardar")
                    Exit Sub
                End Try

                ' Title, author, creation date and subject are set while the document is still
                ' closed. iTextSharp takes metadata only before Open.
                doc1.AddTitle("Facturas")
                doc1.AddAuthor("Gruposherco")
                doc1.AddCreationDate()
                doc1.AddSubject("Facturas")
                ' The margins are left, right, top and bottom in points (1/72 inch): 28.5 on each
                ' side, 220 at the top and 57 at the bottom. Table content therefore flows only
                ' below the top 220 points of each page. They are set before Open so that the
                ' first page uses them too.
                doc1.SetMargins(28.5F, 28.5F, 220, 57)

                Dim fuentetablafinal11 As Font = FontFactory.GetFont("Helvetica-Bold", 9, iTextSharp.text.Font.NORMAL, BaseColor.BLACK)
                Dim fuentelugar As Font = FontFactory.GetFont("Helvetica-Bold", 8, iTextSharp.text.Font.NORMAL, BaseColor3)
                Dim fuentefacatura As Font = FontFactory.GetFont("Helvetica-Bold", 8, iTextSharp.text.Font.NORMAL, BaseColor2)
                Dim MormalBlack As Font = FontFactory.GetFont("Helvetica-Bold", 12, iTextSharp.text.Font.NORMAL, BaseColor.BLACK)
                Dim MormalBlack10 As Font = FontFactory.GetFont("Helvetica-Bold", 10, iTextSharp.text.Font.NORMAL, BaseColor.BLACK)
                ' A four-column table whose cells fill rows from left to right. Every block below
                ' adds cells in groups of four, so the summary rows stay aligned under the Precio
                ' and Total columns.
                Dim TablFinal1 As PdfPTable = New PdfPTable(4)
                Dim cabtabtitufinal(4) As Object
                ' The page event class is chosen by invoice type. It is assigned before doc1.Open
                ' so that it receives the events of the first page as well.
                If LasVariables.tipofac = "F" Then
                    Dim pieedit1 As CClassPDFPagefacimpcog = New CClassPDFPagefacimpcog
                    escritorpdf1.PageEvent = pieedit1
                Else
                    Dim pieedit1 As CClassPDFPagefacmrfig = New CClassPDFPagefacmrfig
                    escritorpdf1.PageEvent = pieedit1
                End If
                doc1.Open()
                TablFinal1.WidthPercentage = 100
                ' Relative column widths with the table at full page width: 10 % quantity, 65 %
                ' concept, 10 % price and 15 % line total.
                Dim anchostotal1 As Single() = New Single() {10, 65, 10, 15}
                TablFinal1.SetWidths(anchostotal1)
                Dim numeroreg5 As Integer = 0
                ' Header cells have bold 8-point text on a light grey background, no borders, and
                ' the same alignment as the data columns below them.
                Dim cabecera11 As Object = New PdfPCell(New Phrase("Cantidad", FontFactory.GetFont("Helvetica-Bold", 8, BaseColor.BLACK)))
                Dim cabecera21 As Object = New PdfPCell(New Phrase("Concepto", FontFactory.GetFont("Helvetica-Bold", 8, BaseColor.BLACK)))
                Dim cabecera31 As Object = New PdfPCell(New Phrase("Precio", FontFactory.GetFont("Helvetica-Bold", 8, BaseColor.BLACK)))
                Dim cabecera41 As Object = New PdfPCell(New Phrase("Total", FontFactory.GetFont("Helvetica-Bold", 8, BaseColor.BLACK)))
                cabecera11.HorizontalAlignment = Element.ALIGN_CENTER
                cabecera11.VerticalAlignment = Element.ALIGN_TOP
                cabecera11.BackgroundColor = BaseColor.LightGray
                cabecera21.HorizontalAlignment = Element.ALIGN_LEFT
                cabecera21.VerticalAlignment = Element.ALIGN_TOP
                cabecera21.BackgroundColor = BaseColor.LightGray
                cabecera31.HorizontalAlignment = Element.ALIGN_RIGHT
                cabecera31.VerticalAlignment = Element.ALIGN_TOP
                cabecera31.BackgroundColor = BaseColor.LightGray
                cabecera41.HorizontalAlignment = Element.ALIGN_RIGHT
                cabecera41.VerticalAlignment = Element.ALIGN_TOP
                cabecera41.BackgroundColor = BaseColor.LightGray
                cabecera41.Border = 0
                cabecera31.Border = 0
                cabecera21.Border = 0
                cabecera11.Border = 0
                TablFinal1.AddCell(cabecera11)
                TablFinal1.AddCell(cabecera21)
                TablFinal1.AddCell(cabecera31)
                TablFinal1.AddCell(cabecera41)
                Dim contare11 As Integer = 1
                Dim var1 As String = ""
                Dim cdbddd3 As Integer = 0
                Dim sumapre As Decimal = 0
                Dim sumtot As Decimal = 0
                Dim sumpre1 As Integer = 0
                Dim sumpre2 As Decimal = 0
                Dim sumtot1 As Decimal = 0
                Dim sumpre3 As Integer = 0
                Dim total1 As Decimal = 0
                Dim toti As Decimal

                ' Adds one table row per grid row: quantity, concept, unit price and line total.
                ' The line total is calculated here rather than read from the grid; for example,
                ' Cant 3 and PRECIO 12,50 give 37,50.
                For Each filateatr As DataGridViewRow In DataGridViewdetfac.Rows
                    sumpre3 = sumpre3 + 1
                    Dim referenciae1 As String = "Ref-" & (sumpre3)

                    Dim prod As Object = filateatr.Cells("Concepto").Value
                    Dim cant As Object = filateatr.Cells("Cant").Value
                    ' PRECIO is converted to Decimal. An empty or non-numeric cell raises a
                    ' conversion error that is not caught in this handler; the Finally closes the
                    ' connection and the exception leaves the click event.
                    Dim precio As Decimal = filateatr.Cells("PRECIO").Value
                    ' cant is an Object, so the multiplication is late-bound. The cell must hold
                    ' something numeric.
                    total1 = cant * precio
                    var1 = cant
                    Dim ar11 = New PdfPCell(New Phrase(var1, fuentetablafinal11))

                    '(1)ALIGN_CENTER; (0)ALIGN_LEFT; (2)ALIGN_RIGHT
                    contare11 = 1
                    ar11.HorizontalAlignment = contare11
                    ar11.Border = 0

                    TablFinal1.AddCell(ar11)

                    var1 = prod
                    Dim ar12 = New PdfPCell(New Phrase(var1, fuentetablafinal11))

                    '(1)ALIGN_CENTER; (0)ALIGN_LEFT; (2)ALIGN_RIGHT
                    contare11 = 0
                    ar12.HorizontalAlignment = contare11
                    ar12.Border = 0

                    TablFinal1.AddCell(ar12)

                    Dim textoprecio As String = precio
                    var1 = precio
                    Dim ar13 = New PdfPCell(New Phrase(var1, fuentetablafinal11))

                    '(1)ALIGN_CENTER; (0)ALIGN_LEFT; (2)ALIGN_RIGHT
                    contare11 = 2
                    ar13.HorizontalAlignment = contare11
                    ar13.Border = 0

                    TablFinal1.AddCell(ar13)

                    Dim textototal As String = total1
                    var1 = total1
                    Dim ar14 = New PdfPCell(New Phrase(var1, fuentetablafinal11))

                    '(1)ALIGN_CENTER; (0)ALIGN_LEFT; (2)ALIGN_RIGHT
                    contare11 = 2
                    ar14.HorizontalAlignment = contare11
                    ar14.Border = 0
                    TablFinal1.AddCell(ar14)

                    ' numeroreg5 counts data rows. After every 36th row a fresh set of header
                    ' cells is added as an ordinary table row, so the column titles repeat every
                    ' 36 lines. New PdfPCell objects are built for each repeat.
                    numeroreg5 = numeroreg5 + 1
                    If numeroreg5 = 36 Then
                        numeroreg5 = 0
                        cabecera11 = New PdfPCell(New Phrase("Cantidad", FontFactory.GetFont("Helvetica-Bold", 8, BaseColor.BLACK)))
                        cabecera21 = New PdfPCell(New Phrase("Concepto", FontFactory.GetFont("Helvetica-Bold", 8, BaseColor.BLACK)))
                        cabecera31 = New PdfPCell(New Phrase("Precio", FontFactory.GetFont("Helvetica-Bold", 8, BaseColor.BLACK)))
                        cabecera41 = New PdfPCell(New Phrase("Total", FontFactory.GetFont("Helvetica-Bold", 8, BaseColor.BLACK)))
                        cabecera11.HorizontalAlignment = Element.ALIGN_CENTER
                        cabecera11.VerticalAlignment = Element.ALIGN_TOP
                        cabecera11.BackgroundColor = BaseColor.LightGray
                        cabecera21.HorizontalAlignment = Element.ALIGN_LEFT
                        cabecera21.VerticalAlignment = Element.ALIGN_TOP
                        cabecera21.BackgroundColor = BaseColor.LightGray
                        cabecera31.HorizontalAlignment = Element.ALIGN_RIGHT
                        cabecera31.VerticalAlignment = Element.ALIGN_TOP
                        cabecera31.BackgroundColor = BaseColor.LightGray
                        cabecera41.HorizontalAlignment = Element.ALIGN_RIGHT
                        cabecera41.VerticalAlignment = Element.ALIGN_TOP
                        cabecera41.BackgroundColor = BaseColor.LightGray
                        TablFinal1.AddCell(cabecera11)
                        TablFinal1.AddCell(cabecera21)
                        TablFinal1.AddCell(cabecera31)
                        TablFinal1.AddCell(cabecera41)
                    End If

                Next

                ' Two spacer rows of four cells each follow the line items. The first cell of each
                ' holds a single space in the 12-point font.
                var1 = " "
                Dim ar15 = New PdfPCell(New Phrase(var1, MormalBlack))
                contare11 = 0
                ar15.HorizontalAlignment = contare11
                ar15.Border = 0
                TablFinal1.AddCell(ar15)


                var1 = ""
                Dim ar16 = New PdfPCell(New Phrase(var1, MormalBlack))
                contare11 = 0
                ar16.HorizontalAlignment = contare11
                ar16.Border = 0
                TablFinal1.AddCell(ar16)

                var1 = ""
                Dim ar17 = New PdfPCell(New Phrase(var1, MormalBlack))
                contare11 = 0
                ar17.HorizontalAlignment = contare11
                ar17.Border = 0
                TablFinal1.AddCell(ar17)

                var1 = ""
                Dim ar18 = New PdfPCell(New Phrase(var1, MormalBlack))
                contare11 = 2
                ar18.HorizontalAlignment = contare11
                ar18.Border = 0
                TablFinal1.AddCell(ar18)

                var1 = " "
                Dim ar20 = New PdfPCell(New Phrase(var1, MormalBlack))
                contare11 = 0
                ar20.HorizontalAlignment = contare11
                ar20.Border = 0
                TablFinal1.AddCell(ar20)

                var1 = ""
                Dim ar21 = New PdfPCell(New Phrase(var1, MormalBlack))
                contare11 = 0
                ar21.HorizontalAlignment = contare11
                ar21.Border = 0
                TablFinal1.AddCell(ar21)

                var1 = ""
                Dim ar22 = New PdfPCell(New Phrase(var1, MormalBlack))
                contare11 = 0
                ar17.HorizontalAlignment = contare11
                ar17.Border = 0
                TablFinal1.AddCell(ar17)

                var1 = ""
                Dim ar23 = New PdfPCell(New Phrase(var1, MormalBlack))
                contare11 = 2
                ar23.HorizontalAlignment = contare11
                ar23.Border = 0
                TablFinal1.AddCell(ar23)

                var1 = ""
                Dim ar24 = New PdfPCell(New Phrase(var1, fuentetablafinal11))
                contare11 = 0
                ar24.HorizontalAlignment = contare11
                ar24.Border = 0
                TablFinal1.AddCell(ar24)

                var1 = ""
                Dim ar25 = New PdfPCell(New Phrase(var1, fuentetablafinal11))
                contare11 = 0
                ar25.HorizontalAlignment = contare11
                ar25.Border = 0
                TablFinal1.AddCell(ar25)

                ' Summary rows have the same shape: two empty cells, then a right-aligned label in
                ' the Precio column and a right-aligned amount in the Total column.
                var1 = "Subtotal"
                Dim ar32 = New PdfPCell(New Phrase(var1, MormalBlack10))
                contare11 = 2
                ar32.HorizontalAlignment = contare11
                ar32.Border = 0
                TablFinal1.AddCell(ar32)


                ' importefac1 is already a string, so {0:N2} passes it through unchanged and the
                ' cell shows the ten characters read from the subtotal column. Assigning it to
                ' totimporte1 converts it to Double, which throws if the text is not a number in
                ' the current culture.
                var1 = String.Format("{0:N2}", importefac1)
                Dim totimporte1 As Double = var1
                Dim ar33 = New PdfPCell(New Phrase(var1, MormalBlack10))
                contare11 = 2
                ar33.HorizontalAlignment = contare11
                ar33.Border = 0
                TablFinal1.AddCell(ar33)

                var1 = ""
                Dim ar37 = New PdfPCell(New Phrase(var1, fuentetablafinal11))
                contare11 = 0
                ar37.HorizontalAlignment = contare11
                ar37.Border = 0
                TablFinal1.AddCell(ar37)

                var1 = ""
                Dim ar38 = New PdfPCell(New Phrase(var1, fuentetablafinal11))
                contare11 = 0
                ar38.HorizontalAlignment = contare11
                ar38.Border = 0
                TablFinal1.AddCell(ar38)


                ' The label is fixed text. The amount beside it is the stored VAT from the invoice
                ' header, not a value computed from the lines.
                var1 = "IVA 10% "
                Dim ar42 = New PdfPCell(New Phrase(var1, MormalBlack10))
                contare11 = 2
                ar42.HorizontalAlignment = contare11
                ar42.Border = 0
                TablFinal1.AddCell(ar42)

                var1 = String.Format("{0:N2}", ivafac1)
                Dim totiva1 As Double = var1
                Dim ar43 = New PdfPCell(New Phrase(var1, MormalBlack10))
                contare11 = 2
                ar43.HorizontalAlignment = contare11
                ar43.Border = 0
                TablFinal1.AddCell(ar43)

                var1 = ""
                Dim ar47 = New PdfPCell(New Phrase(var1, fuentetablafinal11))
                contare11 = 0
                ar47.HorizontalAlignment = contare11
                ar47.Border = 0
                TablFinal1.AddCell(ar47)

                var1 = ""
                Dim ar48 = New PdfPCell(New Phrase(var1, fuentetablafinal11))
                contare11 = 0
                ar48.HorizontalAlignment = contare11
                ar48.Border = 0
                TablFinal1.AddCell(ar48)

                var1 = "TOTAL"
                Dim ar54 = New PdfPCell(New Phrase(var1, MormalBlack))
                contare11 = 2
                ar54.HorizontalAlignment = contare11
                ar54.Border = 0
                TablFinal1.AddCell(ar54)

                ' All three footer amounts in the standard layout come from the header read at the
                ' start; the line totals above are not added up. The footer therefore always
                ' matches the database record, whatever the grid shows.
                var1 = totfac1
                Dim totfinal1 As Double = String.Format("{0:N2}", var1)
                Dim ar55 = New PdfPCell(New Phrase(var1, MormalBlack))
                contare11 = 2
                ar55.HorizontalAlignment = contare11
                ar55.Border = 0
                TablFinal1.AddCell(ar55)
                Me.Cursor = Cursors.Default

                ' The whole table is built in memory and added once. iTextSharp breaks it across
                ' pages as needed, and each page uses the margins and page event set above.
                doc1.Add(TablFinal1)
                doc1.Close()
                ' The writer leaves its stream open; closing it frees the file.
                fichero.Close()
                ' Opens the finished file with the program associated with .pdf. The success
                ' message appears afterwards, while the viewer is starting.
                Process.Start(nombrefichdoc)
                MsgBox("Factura impresa con exito")

            Else
                ' Both simplified layouts share this folder choice. Cancelling leaves before any
                ' receipt is written.
                FolderBrowserDialogch.RootFolder = Environment.SpecialFolder.MyComputer
                FolderBrowserDialogch.ShowNewFolderButton = True
                If FolderBrowserDialogch.ShowDialog() <> DialogResult.OK Then
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If
                Dim desktopPath As String
                desktopPath = FolderBrowserDialogch.SelectedPath
                Dim quienlohace1 As Decimal = 0
                Dim contme1 As Integer = 0
                ' {0:N2} leaves string arguments as they are. The subtotal and total are therefore
                ' converted from the database text straight to Decimal and Double, using the
                ' current culture.
                quienlohace1 = String.Format("{0:N2}", importefac1)
                Dim en1 As Double = String.Format("{0:N2}", totfac1)
                Dim saber1 As Double = String.Format("{0:N2}", en1 - quienlohace1)
                Dim esuni1 = 0
                Dim divi1 As Decimal = 0
                ' Invoices with a total of 1000 or more are split into several receipt PDFs.
                ' Smaller ones get one PDF built from the grid lines in the Else branch.
                If en1 >= 1000 Then

                    ' divi1 is the subtotal divided by 900, and its integer part plus one gives
                    ' the number of receipts. A subtotal of 1800 gives divi1 = 2 and three
                    ' receipts; a subtotal of 1700 gives divi1 ≈ 1.89 and two.
                    divi1 = quienlohace1 / 900

                    esuni1 = CType(contme1 / divi1, Integer)

                    esuni1 = esuni1 - 1

                    ' Every receipt except the last prints these fixed amounts as its price, VAT
                    ' and total. The literals use a comma as the decimal mark, so they convert
                    ' correctly only under a culture that reads the comma that way.
                    Dim mipre As Double = "863,84"
                    Dim mitot As Double = "950"
                    Dim aiva As Double = "86,16"

                    Dim iguras1 As Integer = 0
                    ' Running sum of the totals printed on receipts so far. The last receipt uses
                    ' it to find the remainder.
                    Dim eltotal1 As Double = 0
                    ' Int truncates toward zero, so 1.89 becomes 1. The loop then runs once more
                    ' than this count.
                    Dim unasinicio1 As Decimal = Int(divi1)
                    Dim unas1 = unasinicio1
                    Dim i1 As Decimal = 0
                    ' The bound is inclusive: i1 takes the values 0 to unas1, which gives unas1 +
                    ' 1 receipts.
                    While i1 <= unas1
                        ' On the last receipt the total is what remains of en1 after the fixed
                        ' receipts, so all receipt totals add up to the invoice total. The base is
                        ' that remainder divided by 1.1 and rounded to two decimals, and VAT is
                        ' the difference. For example, a total of 1980 after two receipts of 950
                        ' leaves a total of 80, a base of 72,73 and VAT of 7,27.
                        If i1 = unasinicio1 Then
                            Dim mitotsin As Double = en1 - eltotal1
                            mitot = String.Format("{0:N2}", mitotsin)
                            mipre = String.Format("{0:N2}", mitotsin / 1.1)
                            aiva = mitot - mipre
                            aiva = String.Format("{0:N2}", aiva)
                        End If

                        ' Adds this receipt's total, including the remainder on the last pass,
                        ' before its PDF is written.
                        eltotal1 = eltotal1 + mitot

                        Dim nomfich As String = My.Application.Info.DirectoryPath.ToString
                        Dim VARdia As String = Mid(LasVariables.fechafac1, 1, 2)
                        Dim ent As String = Mid(LasVariables.fechafac1, 4, 2)
                        Dim ano As String = Mid(LasVariables.fechafac1, 7, 4)
                        LasVariables.PDFPorrah = ""
                        Dim porh1 As Int16 = Convert.ToInt16(TimeOfDay.Hour)
                        Dim porm1 As Int16 = Convert.ToInt16(TimeOfDay.Minute)
                        Dim pors1 As Int16 = Convert.ToInt16(TimeOfDay.Second)

                        ' All receipts of one invoice use this same name pattern, with the
                        ' receipt number added at the end.
                        LasVariables.PDFPorrah = VARdia & ano & ent & "FacturaSimplificada" & LasVariables.numfac1 & "_" & numf & "_" & Format(pors1, "00") & "_" & (i1 + 1)
                        ' Each receipt gets its own file. The suffix i1 + 1 numbers the receipts
                        ' from 1.
                        Dim nombrefichdoc As String = desktopPath & "\" & LasVariables.PDFPorrah & ".pdf"

                        Dim BaseColor1 As BaseColor = New BaseColor(218, 141, 27)
                        Dim BaseColor2 As BaseColor = New BaseColor(0, 74, 75)
                        Dim BaseColor3 As BaseColor = New BaseColor(139, 18, 2)

                        'INICIALIZAR DOCUMENTO
                        Dim doc1 As Document = New Document(PageSize.A4)
                        ' This uses the same delete-before-write rule as the standard layout. An
                        ' Exit Sub here stops the remaining receipts, but those already written
                        ' stay on disk and stay open in their viewers.
                        If File.Exists(nombrefichdoc) Then
                            If doc1.IsOpen() Then
                                doc1.Close()
                            End If
                            Try
                                File.Delete(nombrefichdoc)
                            Catch exr As Exception
                                MsgBox("Tienes el aterior PDF abierto, cierror para porder hacer el nuevo", MsgBoxStyle.Critical)
                                Me.Cursor = Cursors.Default
                                Exit Sub
                            End Try
                        End If

                        If Dir(nombrefichdoc, FileAttribute.Archive) <> "" Then
                            Try
                                Kill(nombrefichdoc)
                            Catch exb As Exception
                                MsgBox("No se ha podido eliminar el archivo existente", MsgBoxStyle.Critical)
                                Me.Cursor = Cursors.Default
                                Exit Sub
                            End Try
                        End If

                        Dim escritorpdf1 As PdfWriter
                        Dim fichero As FileStream
                        'metodo estático
                        Try
                            'declaramos el obejto escritor pdf
                            fichero = New FileStream(nombrefichdoc, FileMode.Create, FileAccess.Write, FileShare.None)
                            ' A new Document, stream and writer are created for each receipt, so
                            ' each file is complete and closed before the next one starts.
                            escritorpdf1 = PdfWriter.GetInstance(doc1, fichero)
                        Catch ex As Exception
                            MsgBox("Aqui no se puede guardar")
                            Exit Sub
                        End Try

                        doc1.AddTitle("Facturas simplificadas")
                        doc1.AddAuthor("Gruposherco")
                        doc1.AddCreationDate()
                        doc1.AddSubject("Facturas simplificadas")
                        ' The margins are the same as in the standard layout, so the page event
                        ' classes lay out the same top and bottom areas.
                        doc1.SetMargins(28.5F, 28.5F, 220, 57)

                        Dim fuentetablafinal1 As Font = FontFactory.GetFont("Helvetica-Bold", 9, iTextSharp.text.Font.NORMAL, BaseColor.BLACK)
                        Dim fuentelugar As Font = FontFactory.GetFont("Helvetica-Bold", 8, iTextSharp.text.Font.NORMAL, BaseColor3)
                        Dim fuentefacatura As Font = FontFactory.GetFont("Helvetica-Bold", 8, iTextSharp.text.Font.NORMAL, BaseColor2)
                        Dim MormalBlack As Font = FontFactory.GetFont("Helvetica-Bold", 12, iTextSharp.text.Font.NORMAL, BaseColor.BLACK)
                        Dim MormalBlack10 As Font = FontFactory.GetFont("Helvetica-Bold", 10, iTextSharp.text.Font.NORMAL, BaseColor.BLACK)
                        Dim TablFinal1 As PdfPTable = New PdfPTable(4)

                        Dim cabtabtitufinal(4) As Object
                        If LasVariables.tipofac = "F" Then
                            ' The simplified layouts use their own page event classes, again
                            ' chosen by the invoice type letter and attached before Open.
                            Dim pieedit1 As CClassPDFPagefacSimpcog = New CClassPDFPagefacSimpcog
                            escritorpdf1.PageEvent = pieedit1
                        Else
                            Dim pieedit1 As CClassPDFPagefacSimpmrfig = New CClassPDFPagefacSimpmrfig
                            escritorpdf1.PageEvent = pieedit1
                        End If
                        doc1.Open()
                        'tabla del Grid
                        TablFinal1.WidthPercentage = 100
                        Dim anchostotal1 As Single() = New Single() {10, 65, 10, 15}
                        TablFinal1.SetWidths(anchostotal1)
                        Dim numeroreg3 As Integer = 0
                        Dim cabecera1 As Object = New PdfPCell(New Phrase("Cantidad", FontFactory.GetFont("Helvetica-Bold", 8, BaseColor.BLACK)))
                        Dim cabecera2 As Object = New PdfPCell(New Phrase("Concepto", FontFactory.GetFont("Helvetica-Bold", 8, BaseColor.BLACK)))
                        Dim cabecera3 As Object = New PdfPCell(New Phrase("Precio", FontFactory.GetFont("Helvetica-Bold", 8, BaseColor.BLACK)))
                        Dim cabecera4 As Object = New PdfPCell(New Phrase("Total", FontFactory.GetFont("Helvetica-Bold", 8, BaseColor.BLACK)))
                        cabecera1.HorizontalAlignment = Element.ALIGN_CENTER
                        cabecera1.VerticalAlignment = Element.ALIGN_TOP
                        cabecera1.BackgroundColor = BaseColor.LightGray
                        cabecera2.HorizontalAlignment = Element.ALIGN_LEFT
                        cabecera2.VerticalAlignment = Element.ALIGN_TOP
                        cabecera2.BackgroundColor = BaseColor.LightGray
                        cabecera3.HorizontalAlignment = Element.ALIGN_RIGHT
                        cabecera3.VerticalAlignment = Element.ALIGN_TOP
                        cabecera3.BackgroundColor = BaseColor.LightGray
                        cabecera4.HorizontalAlignment = Element.ALIGN_RIGHT
                        cabecera4.VerticalAlignment = Element.ALIGN_TOP
                        cabecera4.BackgroundColor = BaseColor.LightGray
                        cabecera4.Border = 0
                        cabecera3.Border = 0
                        cabecera2.Border = 0
                        cabecera1.Border = 0

                        TablFinal1.AddCell(cabecera1)
                        TablFinal1.AddCell(cabecera2)
                        TablFinal1.AddCell(cabecera3)
                        TablFinal1.AddCell(cabecera4)

                        Dim contare1 As Integer = 1
                        Dim var1 As String = ""
                        Dim contare As Integer = 0
                        Dim preciolinea3 As Decimal = 0
                        Dim cantidadiva3 As Decimal = 0
                        Dim numeroalbaran As Integer = 0
                        Dim totalbase As Decimal = 0
                        Dim ivaunico As Decimal = 0
                        Dim marcaunica As Integer = 0
                        Dim precionuevo1 As Decimal = 0
                        Dim preciolinea4 As Decimal

                        ' Each receipt holds exactly one line. The local counters restart for
                        ' every receipt.
                        numeroalbaran = numeroalbaran + 1
                        Dim referenciae As String = "Ref-" & (numeroalbaran)
                        Dim prod As String = ""
                        Dim cant As Integer = 1
                        Dim precio As Decimal = esuni1
                        Dim precio2 As Decimal = esuni1

                        preciolinea3 = cant * precio
                        preciolinea3 = cant * precio
                        cantidadiva3 = cantidadiva3 + (cant * precio2)
                        totalbase = totalbase + preciolinea3
                        preciolinea4 = cant * precio2

                        ' The line is fixed: quantity "1", concept "Alojamiento", and mipre, the
                        ' receipt's base amount, as both price and line total.
                        var1 = "1"
                        Dim ar1 = New PdfPCell(New Phrase(var1, fuentetablafinal1))
                        contare = 1
                        ar1.HorizontalAlignment = contare
                        ar1.Border = 0
                        TablFinal1.AddCell(ar1)

                        var1 = "Alojamiento"
                        Dim ar2 = New PdfPCell(New Phrase(var1, fuentetablafinal1))
                        contare = 0
                        ar2.HorizontalAlignment = contare
                        ar2.Border = 0
                        TablFinal1.AddCell(ar2)
                        Dim textoprecio As String = precio
                        var1 = mipre
                        Dim ar3 = New PdfPCell(New Phrase(var1, fuentetablafinal1))
                        contare = 2
                        ar3.HorizontalAlignment = contare
                        ar3.Border = 0
                        TablFinal1.AddCell(ar3)
                        Dim textototal As String = preciolinea3
                        var1 = mipre

                        Dim ar4 = New PdfPCell(New Phrase(var1, fuentetablafinal1))
                        contare = 2
                        ar4.HorizontalAlignment = contare
                        ar4.Border = 0
                        TablFinal1.AddCell(ar4)

                        numeroreg3 = numeroreg3 + 1
                        If numeroreg3 = 36 Then
                            numeroreg3 = 0
                            cabecera1 = New PdfPCell(New Phrase("Cantidad", FontFactory.GetFont("Helvetica-Bold", 8, BaseColor.BLACK)))
                            cabecera2 = New PdfPCell(New Phrase("Concepto", FontFactory.GetFont("Helvetica-Bold", 8, BaseColor.BLACK)))
                            cabecera3 = New PdfPCell(New Phrase("Precio", FontFactory.GetFont("Helvetica-Bold", 8, BaseColor.BLACK)))
                            cabecera4 = New PdfPCell(New Phrase("Total", FontFactory.GetFont("Helvetica-Bold", 8, BaseColor.BLACK)))
                            cabecera1.HorizontalAlignment = Element.ALIGN_CENTER
                            cabecera1.VerticalAlignment = Element.ALIGN_TOP
                            cabecera1.BackgroundColor = BaseColor.LightGray
                            cabecera2.HorizontalAlignment = Element.ALIGN_LEFT
                            cabecera2.VerticalAlignment = Element.ALIGN_TOP
                            cabecera2.BackgroundColor = BaseColor.LightGray
                            cabecera3.HorizontalAlignment = Element.ALIGN_RIGHT
                            cabecera3.VerticalAlignment = Element.ALIGN_TOP
                            cabecera3.BackgroundColor = BaseColor.LightGray
                            cabecera4.HorizontalAlignment = Element.ALIGN_RIGHT
                            cabecera4.VerticalAlignment = Element.ALIGN_TOP
                            cabecera4.BackgroundColor = BaseColor.LightGray
                            TablFinal1.AddCell(cabecera1)
                            TablFinal1.AddCell(cabecera2)
                            TablFinal1.AddCell(cabecera3)
                            TablFinal1.AddCell(cabecera4)
                        End If

                        ' These are the same two spacer rows as in the standard layout, keeping
                        ' the four-cell rows aligned.
                        var1 = " "
                        Dim ar5 = New PdfPCell(New Phrase(var1, MormalBlack))
                        contare = 0
                        ar5.HorizontalAlignment = contare
                        ar5.Border = 0
                        TablFinal1.AddCell(ar5)


                        var1 = ""
                        Dim ar6 = New PdfPCell(New Phrase(var1, MormalBlack))
                        contare = 0
                        ar6.HorizontalAlignment = contare
                        ar6.Border = 0
                        TablFinal1.AddCell(ar6)

                        var1 = ""
                        Dim ar7 = New PdfPCell(New Phrase(var1, MormalBlack))
                        contare = 0
                        ar7.HorizontalAlignment = contare
                        ar7.Border = 0
                        TablFinal1.AddCell(ar7)

                        var1 = ""
                        Dim ar8 = New PdfPCell(New Phrase(var1, MormalBlack))
                        contare = 2
                        ar8.HorizontalAlignment = contare
                        ar8.Border = 0
                        TablFinal1.AddCell(ar8)

                        var1 = " "
                        Dim ar10 = New PdfPCell(New Phrase(var1, MormalBlack))
                        contare = 0
                        ar10.HorizontalAlignment = contare
                        ar10.Border = 0
                        TablFinal1.AddCell(ar10)

                        var1 = ""
                        Dim ar11 = New PdfPCell(New Phrase(var1, MormalBlack))
                        contare = 0
                        ar11.HorizontalAlignment = contare
                        ar11.Border = 0
                        TablFinal1.AddCell(ar11)

                        var1 = ""
                        Dim ar12 = New PdfPCell(New Phrase(var1, MormalBlack))
                        contare = 0
                        ar7.HorizontalAlignment = contare
                        ar7.Border = 0
                        TablFinal1.AddCell(ar7)

                        var1 = ""
                        Dim ar13 = New PdfPCell(New Phrase(var1, MormalBlack))
                        contare = 2
                        ar13.HorizontalAlignment = contare
                        ar13.Border = 0
                        TablFinal1.AddCell(ar13)

                        var1 = ""
                        Dim ar14 = New PdfPCell(New Phrase(var1, fuentetablafinal1))
                        contare = 0
                        ar14.HorizontalAlignment = contare
                        ar14.Border = 0
                        TablFinal1.AddCell(ar14)

                        var1 = ""
                        Dim ar15 = New PdfPCell(New Phrase(var1, fuentetablafinal1))
                        contare = 0
                        ar15.HorizontalAlignment = contare
                        ar15.Border = 0
                        TablFinal1.AddCell(ar15)

                        var1 = "Subtotal"
                        Dim ar22 = New PdfPCell(New Phrase(var1, MormalBlack10))
                        contare = 2
                        ar22.HorizontalAlignment = contare
                        ar22.Border = 0
                        TablFinal1.AddCell(ar22)

                        ' mipre is a Double, so {0:N2} formats it with two decimals and group
                        ' separators under the current culture.
                        var1 = String.Format("{0:N2}", mipre)
                        Dim porber2 As Double = var1
                        Dim ar23 = New PdfPCell(New Phrase(var1, MormalBlack10))
                        contare = 2
                        ar23.HorizontalAlignment = contare
                        ar23.Border = 0
                        TablFinal1.AddCell(ar23)

                        var1 = ""
                        Dim ar24 = New PdfPCell(New Phrase(var1, fuentetablafinal1))
                        contare = 0
                        ar24.HorizontalAlignment = contare
                        ar24.Border = 0
                        TablFinal1.AddCell(ar24)

                        var1 = ""
                        Dim ar25 = New PdfPCell(New Phrase(var1, fuentetablafinal1))
                        contare = 0
                        ar25.HorizontalAlignment = contare
                        ar25.Border = 0
                        TablFinal1.AddCell(ar25)

                        var1 = "IVA 10% "
                        Dim ar26 = New PdfPCell(New Phrase(var1, MormalBlack10))
                        contare = 2
                        ar26.HorizontalAlignment = contare
                        ar26.Border = 0
                        TablFinal1.AddCell(ar26)

                        If marcaunica = 1 Then
                            ' The VAT cell shows aiva: the fixed amount on the earlier receipts,
                            ' or the remainder VAT on the last one.
                            var1 = String.Format("{0:N2}", aiva)
                        Else
                            var1 = String.Format("{0:N2}", aiva)
                        End If
                        Dim porber1 As Double = var1
                        Dim ar27 = New PdfPCell(New Phrase(var1, MormalBlack10))
                        contare = 2
                        ar27.HorizontalAlignment = contare
                        ar27.Border = 0
                        TablFinal1.AddCell(ar27)

                        var1 = ""
                        Dim ar28 = New PdfPCell(New Phrase(var1, fuentetablafinal1))
                        contare = 0
                        ar28.HorizontalAlignment = contare
                        ar28.Border = 0
                        TablFinal1.AddCell(ar28)

                        var1 = ""
                        Dim ar29 = New PdfPCell(New Phrase(var1, fuentetablafinal1))
                        contare = 0
                        ar29.HorizontalAlignment = contare
                        ar29.Border = 0
                        TablFinal1.AddCell(ar29)

                        var1 = "TOTAL"
                        Dim ar30 = New PdfPCell(New Phrase(var1, MormalBlack))
                        contare = 2
                        ar30.HorizontalAlignment = contare
                        ar30.Border = 0
                        TablFinal1.AddCell(ar30)

                        ' mitot becomes text through the default Double conversion rather than N2,
                        ' so 950 prints as "950" and 80 as "80".
                        var1 = mitot

                        Dim porber As Double = String.Format("{0:N2}", var1)
                        Dim ar31 = New PdfPCell(New Phrase(var1, MormalBlack))
                        contare = 2
                        ar31.HorizontalAlignment = contare
                        ar31.Border = 0
                        TablFinal1.AddCell(ar31)
                        Me.Cursor = Cursors.Default
                        doc1.Add(TablFinal1)
                        doc1.Close()
                        ' The writer leaves its stream open; closing it frees the file.
                        fichero.Close()
                        ' Each receipt is opened as soon as it is written, so a split invoice
                        ' opens one viewer window per receipt.
                        Process.Start(nombrefichdoc)

                        ' i1 moves forward only here, at the end of a full receipt. Any early exit
                        ' above leaves the loop.
                        i1 = i1 + 1
                    End While

                Else


                    Dim nomfich As String = My.Application.Info.DirectoryPath.ToString
                    ' Unlike the other two layouts, this file name takes day, month and year from
                    ' the current date's string form, not from the invoice date.
                    Dim VARdia As String = Mid(DateTime.Now, 1, 2)
                    Dim ent As String = Mid(DateTime.Now, 4, 2)
                    Dim ano As String = Mid(DateTime.Now, 7, 4)
                    LasVariables.PDFPorrah = ""
                    Dim porh1 As Int16 = Convert.ToInt16(TimeOfDay.Hour)
                    Dim porm1 As Int16 = Convert.ToInt16(TimeOfDay.Minute)
                    Dim pors1 As Int16 = Convert.ToInt16(TimeOfDay.Second)

                    ' The name follows the receipt pattern without a receipt number, because this
                    ' layout writes a single file.
                    LasVariables.PDFPorrah = VARdia & ano & ent & "FacturaSimplificada" & LasVariables.numfac1 & "_" & numf & "_" & Format(pors1, "00")
                    Dim nombrefichdoc As String = desktopPath & "\" & LasVariables.PDFPorrah & ".pdf"

                    Dim BaseColor1 As BaseColor = New BaseColor(218, 141, 27)
                    Dim BaseColor2 As BaseColor = New BaseColor(0, 74, 75)
                    Dim BaseColor3 As BaseColor = New BaseColor(139, 18, 2)

                    'INICIALIZAR DOCUMENTO
                    Dim doc1 As Document = New Document(PageSize.A4)
                    If File.Exists(nombrefichdoc) Then
                        If doc1.IsOpen() Then
                            doc1.Close()
                        End If
                        Try
                            File.Delete(nombrefichdoc)
                        Catch exr As Exception
                            MsgBox("Tienes el aterior PDF abierto, cierror para porder hacer el nuevo", MsgBoxStyle.Critical)
                            Me.Cursor = Cursors.Default
                            Exit Sub
                        End Try
                    End If

                    If Dir(nombrefichdoc, FileAttribute.Archive) <> "" Then
                        Try
                            Kill(nombrefichdoc)
                        Catch exb As Exception
                            MsgBox("No se ha podido eliminar el archivo existente", MsgBoxStyle.Critical)
                            Me.Cursor = Cursors.Default
                            Exit Sub
                        End Try
                    End If

                    Dim escritorpdf1 As PdfWriter
                    Dim fichero As FileStream
                    'metodo estático
                    Try
                        'declaramos el obejto escritor pdf
                        fichero = New FileStream(nombrefichdoc, FileMode.Create, FileAccess.Write, FileShare.None)
                        escritorpdf1 = PdfWriter.GetInstance(doc1, fichero)
                    Catch ex As Exception
                        MsgBox("Aqui no se puede guardar")
                        Exit Sub
                    End Try

                    doc1.AddTitle("Facturas simplificadas")
                    doc1.AddAuthor("Gruposherco")
                    doc1.AddCreationDate()
                    doc1.AddSubject("Facturas simplificadas")
                    doc1.SetMargins(28.5F, 28.5F, 220, 57)

                    Dim fuentetablafinal1 As Font = FontFactory.GetFont("Helvetica-Bold", 9, iTextSharp.text.Font.NORMAL, BaseColor.BLACK)
                    Dim fuentelugar As Font = FontFactory.GetFont("Helvetica-Bold", 8, iTextSharp.text.Font.NORMAL, BaseColor3)
                    Dim fuentefacatura As Font = FontFactory.GetFont("Helvetica-Bold", 8, iTextSharp.text.Font.NORMAL, BaseColor2)
                    Dim MormalBlack As Font = FontFactory.GetFont("Helvetica-Bold", 12, iTextSharp.text.Font.NORMAL, BaseColor.BLACK)
                    Dim MormalBlack10 As Font = FontFactory.GetFont("Helvetica-Bold", 10, iTextSharp.text.Font.NORMAL, BaseColor.BLACK)
                    Dim TablFinal1 As PdfPTable = New PdfPTable(4)

                    Dim cabtabtitufinal(4) As Object

                    ' Standard and corrective invoices use different page event classes.
                    If LasVariables.tipofac = "F" Then
                        Dim pieedit1 As CClassPDFPagefacSimpcog = New CClassPDFPagefacSimpcog
                        escritorpdf1.PageEvent = pieedit1
                    Else
                        Dim pieedit1 As CClassPDFPagefacSimpmrfig = New CClassPDFPagefacSimpmrfig
                        escritorpdf1.PageEvent = pieedit1
                    End If


                    doc1.Open()
                    'tabla del Grid
                    TablFinal1.WidthPercentage = 100

                    Dim anchostotal1 As Single() = New Single() {10, 65, 10, 15}
                    TablFinal1.SetWidths(anchostotal1)

                    Dim numeroreg3 As Integer = 0

                    Dim cabecera1 As Object = New PdfPCell(New Phrase("Cantidad", FontFactory.GetFont("Helvetica-Bold", 8, BaseColor.BLACK)))
                    Dim cabecera2 As Object = New PdfPCell(New Phrase("Concepto", FontFactory.GetFont("Helvetica-Bold", 8, BaseColor.BLACK)))
                    Dim cabecera3 As Object = New PdfPCell(New Phrase("Precio", FontFactory.GetFont("Helvetica-Bold", 8, BaseColor.BLACK)))
                    Dim cabecera4 As Object = New PdfPCell(New Phrase("Total", FontFactory.GetFont("Helvetica-Bold", 8, BaseColor.BLACK)))
                    cabecera1.HorizontalAlignment = Element.ALIGN_CENTER
                    cabecera1.VerticalAlignment = Element.ALIGN_TOP
                    cabecera1.BackgroundColor = BaseColor.LightGray
                    cabecera2.HorizontalAlignment = Element.ALIGN_LEFT
                    cabecera2.VerticalAlignment = Element.ALIGN_TOP
                    cabecera2.BackgroundColor = BaseColor.LightGray
                    cabecera3.HorizontalAlignment = Element.ALIGN_RIGHT
                    cabecera3.VerticalAlignment = Element.ALIGN_TOP
                    cabecera3.BackgroundColor = BaseColor.LightGray
                    cabecera4.HorizontalAlignment = Element.ALIGN_RIGHT
                    cabecera4.VerticalAlignment = Element.ALIGN_TOP
                    cabecera4.BackgroundColor = BaseColor.LightGray
                    cabecera4.Border = 0
                    cabecera3.Border = 0
                    cabecera2.Border = 0
                    cabecera1.Border = 0

                    TablFinal1.AddCell(cabecera1)
                    TablFinal1.AddCell(cabecera2)
                    TablFinal1.AddCell(cabecera3)
                    TablFinal1.AddCell(cabecera4)

                    Dim contare1 As Integer = 1
                    Dim var1 As String = ""
                    Dim contare As Integer = 0

                    'REALIZAMOS LA CONSULTA
                    Dim preciolinea3 As Decimal = 0
                    Dim cantidadiva3 As Decimal = 0
                    Dim numeroalbaran As Integer = 0
                    Dim totalbase As Decimal = 0
                    Dim ivaunico As Decimal = 0
                    Dim marcaunica As Integer = 0
                    Dim precionuevo1 As Decimal = 0
                    Dim preciolinea4 As Decimal
                    ' Adds one table row per grid line. It also builds the subtotal (totalbase)
                    ' and the VAT-inclusive total (cantidadiva3) that the footer prints.
                    For Each filateatr As DataGridViewRow In DataGridViewdetfac.Rows

                        numeroalbaran = numeroalbaran + 1
                        Dim referenciae As String = "Ref-" & (numeroalbaran)
                        ' The lines grid has Cant, Precio and Concepto, as in the standard
                        ' layout; the price with VAT is the price at 10 %, as Control Facturas
                        ' shows it (Precio2).
                        Dim prod As Object = filateatr.Cells("Concepto").Value
                        Dim cant As Object = filateatr.Cells("Cant").Value
                        Dim precio As Decimal = filateatr.Cells("PRECIO").Value
                        ' The VAT-inclusive unit price is rounded to two decimals before it is
                        ' multiplied. Math.Round on a Decimal rounds halves to even: 10 gives
                        ' 11,00, and 0,25 gives 0,275, which becomes 0,28.
                        Dim precioiva As Decimal = Math.Round(precio * 1.1D, 2)
                        Dim precio2 As Decimal = precioiva

                        preciolinea3 = cant * precio
                        ' A row whose price cell is "0" switches the invoice to single-amount
                        ' mode. marcaunica becomes 1, the totals are set from that row, and every
                        ' later row takes the empty branch, so it no longer changes them.
                        ' totalbase is assigned rather than added to, so amounts from earlier rows
                        ' drop out of the subtotal.
                        If filateatr.Cells("precio").Value = "0" Or marcaunica = 1 Then
                            If marcaunica = 1 Then
                            Else
                                precio = 0
                                precio2 = precioiva
                                ' The string "1,1" is converted to Decimal under the current
                                ' culture, in the same way as the other comma literals.
                                Dim precionuevo11 As Decimal = precioiva / "1,1"
                                preciolinea3 = 0
                                totalbase = precionuevo11
                                preciolinea4 = precio2
                                ivaunico = preciolinea4 - totalbase
                                marcaunica = 1
                                precionuevo1 = precionuevo11
                            End If

                        Else

                            precio = filateatr.Cells("PRECIO").Value
                            precio2 = precioiva

                            ' Normal rows add to both running totals. For example, Cant 2 and
                            ' PRECIO 10 give a base line of 20 and a VAT-inclusive line of 2 ×
                            ' 11,00 = 22,00.
                            preciolinea3 = cant * precio
                            cantidadiva3 = cantidadiva3 + (cant * precio2)
                            totalbase = totalbase + preciolinea3
                            preciolinea4 = cant * precio2

                        End If


                        var1 = cant
                        Dim ar1 = New PdfPCell(New Phrase(var1, fuentetablafinal1))
                        contare = 1
                        ar1.HorizontalAlignment = contare
                        ar1.Border = 0
                        TablFinal1.AddCell(ar1)

                        var1 = prod
                        Dim ar2 = New PdfPCell(New Phrase(var1, fuentetablafinal1))
                        contare = 0
                        ar2.HorizontalAlignment = contare
                        ar2.Border = 0
                        TablFinal1.AddCell(ar2)
                        Dim textoprecio As String = precio
                        ' In single-amount mode each row's price shows dashes and its total stays
                        ' empty. Only the footer carries the amount.
                        If marcaunica = 1 Then
                            textoprecio = "--------"
                            var1 = textoprecio
                        Else
                            var1 = precio
                        End If

                        Dim ar3 = New PdfPCell(New Phrase(var1, fuentetablafinal1))
                        contare = 2
                        ar3.HorizontalAlignment = contare
                        ar3.Border = 0
                        TablFinal1.AddCell(ar3)

                        Dim textototal As String = preciolinea3
                        If marcaunica = 1 Then
                            textototal = ""
                            var1 = textototal
                        Else
                            var1 = preciolinea3
                        End If

                        Dim ar4 = New PdfPCell(New Phrase(var1, fuentetablafinal1))
                        contare = 2
                        ar4.HorizontalAlignment = contare
                        ar4.Border = 0
                        TablFinal1.AddCell(ar4)
                        ' Column titles repeat every 36 data rows, the same rule the standard
                        ' layout uses.
                        numeroreg3 = numeroreg3 + 1
                        If numeroreg3 = 36 Then
                            numeroreg3 = 0
                            cabecera1 = New PdfPCell(New Phrase("Cantidad", FontFactory.GetFont("Helvetica-Bold", 8, BaseColor.BLACK)))
                            cabecera2 = New PdfPCell(New Phrase("Concepto", FontFactory.GetFont("Helvetica-Bold", 8, BaseColor.BLACK)))
                            cabecera3 = New PdfPCell(New Phrase("Precio", FontFactory.GetFont("Helvetica-Bold", 8, BaseColor.BLACK)))
                            cabecera4 = New PdfPCell(New Phrase("Total", FontFactory.GetFont("Helvetica-Bold", 8, BaseColor.BLACK)))
                            cabecera1.HorizontalAlignment = Element.ALIGN_CENTER
                            cabecera1.VerticalAlignment = Element.ALIGN_TOP
                            cabecera1.BackgroundColor = BaseColor.LightGray
                            cabecera2.HorizontalAlignment = Element.ALIGN_LEFT
                            cabecera2.VerticalAlignment = Element.ALIGN_TOP
                            cabecera2.BackgroundColor = BaseColor.LightGray
                            cabecera3.HorizontalAlignment = Element.ALIGN_RIGHT
                            cabecera3.VerticalAlignment = Element.ALIGN_TOP
                            cabecera3.BackgroundColor = BaseColor.LightGray
                            cabecera4.HorizontalAlignment = Element.ALIGN_RIGHT
                            cabecera4.VerticalAlignment = Element.ALIGN_TOP
                            cabecera4.BackgroundColor = BaseColor.LightGray
                            TablFinal1.AddCell(cabecera1)
                            TablFinal1.AddCell(cabecera2)
                            TablFinal1.AddCell(cabecera3)
                            TablFinal1.AddCell(cabecera4)
                        End If
                    Next

                    var1 = " "
                    Dim ar5 = New PdfPCell(New Phrase(var1, MormalBlack))
                    contare = 0
                    ar5.HorizontalAlignment = contare
                    ar5.Border = 0
                    TablFinal1.AddCell(ar5)


                    var1 = ""
                    Dim ar6 = New PdfPCell(New Phrase(var1, MormalBlack))
                    contare = 0
                    ar6.HorizontalAlignment = contare
                    ar6.Border = 0
                    TablFinal1.AddCell(ar6)

                    var1 = ""
                    Dim ar7 = New PdfPCell(New Phrase(var1, MormalBlack))
                    contare = 0
                    ar7.HorizontalAlignment = contare
                    ar7.Border = 0
                    TablFinal1.AddCell(ar7)

                    var1 = ""
                    Dim ar8 = New PdfPCell(New Phrase(var1, MormalBlack))
                    contare = 2
                    ar8.HorizontalAlignment = contare
                    ar8.Border = 0
                    TablFinal1.AddCell(ar8)

                    var1 = " "
                    Dim ar10 = New PdfPCell(New Phrase(var1, MormalBlack))
                    contare = 0
                    ar10.HorizontalAlignment = contare
                    ar10.Border = 0
                    TablFinal1.AddCell(ar10)

                    var1 = ""
                    Dim ar11 = New PdfPCell(New Phrase(var1, MormalBlack))
                    contare = 0
                    ar11.HorizontalAlignment = contare
                    ar11.Border = 0
                    TablFinal1.AddCell(ar11)

                    var1 = ""
                    Dim ar12 = New PdfPCell(New Phrase(var1, MormalBlack))
                    contare = 0
                    ar7.HorizontalAlignment = contare
                    ar7.Border = 0
                    TablFinal1.AddCell(ar7)

                    var1 = ""
                    Dim ar13 = New PdfPCell(New Phrase(var1, MormalBlack))
                    contare = 2
                    ar13.HorizontalAlignment = contare
                    ar13.Border = 0
                    TablFinal1.AddCell(ar13)

                    var1 = ""
                    Dim ar14 = New PdfPCell(New Phrase(var1, fuentetablafinal1))
                    contare = 0
                    ar14.HorizontalAlignment = contare
                    ar14.Border = 0
                    TablFinal1.AddCell(ar14)

                    var1 = ""
                    Dim ar15 = New PdfPCell(New Phrase(var1, fuentetablafinal1))
                    contare = 0
                    ar15.HorizontalAlignment = contare
                    ar15.Border = 0
                    TablFinal1.AddCell(ar15)

                    var1 = "Subtotal"
                    Dim ar22 = New PdfPCell(New Phrase(var1, MormalBlack10))
                    contare = 2
                    ar22.HorizontalAlignment = contare
                    ar22.Border = 0
                    TablFinal1.AddCell(ar22)

                    ' The subtotal is the sum of base line totals, or the single amount set by a
                    ' zero-price row.
                    var1 = String.Format("{0:N2}", totalbase)
                    Dim porber2 As Double = var1
                    Dim ar23 = New PdfPCell(New Phrase(var1, MormalBlack10))
                    contare = 2
                    ar23.HorizontalAlignment = contare
                    ar23.Border = 0
                    TablFinal1.AddCell(ar23)

                    var1 = ""
                    Dim ar24 = New PdfPCell(New Phrase(var1, fuentetablafinal1))
                    contare = 0
                    ar24.HorizontalAlignment = contare
                    ar24.Border = 0
                    TablFinal1.AddCell(ar24)

                    var1 = ""
                    Dim ar25 = New PdfPCell(New Phrase(var1, fuentetablafinal1))
                    contare = 0
                    ar25.HorizontalAlignment = contare
                    ar25.Border = 0
                    TablFinal1.AddCell(ar25)

                    var1 = "IVA 10% "
                    Dim ar26 = New PdfPCell(New Phrase(var1, MormalBlack10))
                    contare = 2
                    ar26.HorizontalAlignment = contare
                    ar26.Border = 0
                    TablFinal1.AddCell(ar26)

                    ' VAT is the VAT-inclusive total minus the base, so it carries the per-unit
                    ' rounding. For 3 units at 0,25, the inclusive price is 0,28, the inclusive
                    ' total 0,84 and the base 0,75, giving VAT 0,09 rather than 0,075.
                    If marcaunica = 1 Then
                        var1 = String.Format("{0:N2}", ivaunico)
                    Else
                        var1 = String.Format("{0:N2}", cantidadiva3 - totalbase)
                    End If
                    Dim porber1 As Double = var1
                    Dim ar27 = New PdfPCell(New Phrase(var1, MormalBlack10))
                    contare = 2
                    ar27.HorizontalAlignment = contare
                    ar27.Border = 0
                    TablFinal1.AddCell(ar27)

                    var1 = ""
                    Dim ar28 = New PdfPCell(New Phrase(var1, fuentetablafinal1))
                    contare = 0
                    ar28.HorizontalAlignment = contare
                    ar28.Border = 0
                    TablFinal1.AddCell(ar28)

                    var1 = ""
                    Dim ar29 = New PdfPCell(New Phrase(var1, fuentetablafinal1))
                    contare = 0
                    ar29.HorizontalAlignment = contare
                    ar29.Border = 0
                    TablFinal1.AddCell(ar29)

                    var1 = "TOTAL"
                    Dim ar30 = New PdfPCell(New Phrase(var1, MormalBlack))
                    contare = 2
                    ar30.HorizontalAlignment = contare
                    ar30.Border = 0
                    TablFinal1.AddCell(ar30)
                    ' The TOTAL cell shows the VAT-inclusive sum. In single-amount mode it shows
                    ' the inclusive amount of the zero-price row.
                    If marcaunica = 1 Then
                        var1 = preciolinea4
                    Else
                        var1 = cantidadiva3
                    End If

                    ' The conversion to Double throws if the total text is not numeric in the
                    ' current culture. That would happen after doc1 was opened and before this
                    ' file is closed.
                    Dim porber As Double = String.Format("{0:N2}", var1)
                    Dim ar31 = New PdfPCell(New Phrase(var1, MormalBlack))
                    contare = 2
                    ar31.HorizontalAlignment = contare
                    ar31.Border = 0
                    TablFinal1.AddCell(ar31)
                    Me.Cursor = Cursors.Default

                    doc1.Add(TablFinal1)
                    doc1.Close()
                    ' The writer leaves its stream open; closing it frees the file.
                    fichero.Close()
                    ' Opens the single simplified PDF with the program associated with .pdf. This
                    ' layout shows no success message.
                    Process.Start(nombrefichdoc)

                End If
            End If

            Finally
                ' Runs on every way out of the Try, whether normal completion, Exit Sub or an
                ' exception, so the connection is always closed once it was created.
                Con.Close()
            End Try
        End If


    End Sub
End Class
