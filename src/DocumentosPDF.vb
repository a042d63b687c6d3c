Imports System.IO
Imports iTextSharp.text
Imports iTextSharp.text.pdf

''' <summary>
''' Steps the door pass, the door list and the manual invoice share to write a PDF: the folder is
''' chosen in the screen's own dialog and the file takes the document number PDFPorrah as its name.
''' </summary>
Public Module DocumentosPDF

    ''' <summary>
    ''' Asks for the folder and opens a writer for doc on nombre.pdf there; ruta gets the file's path.
    ''' Returns Nothing when the user cancels or the folder can't be written.
    ''' </summary>
    Public Function CrearPDF(dialogo As FolderBrowserDialog, doc As Document, nombre As String, ByRef ruta As String) As PdfWriter
        dialogo.ShowNewFolderButton = True
        If dialogo.ShowDialog() <> DialogResult.OK Then Return Nothing
        PDFPorrah = nombre
        ruta = Path.Combine(dialogo.SelectedPath, nombre & ".pdf")
        Try
            Return PdfWriter.GetInstance(doc, New FileStream(ruta, FileMode.Create, FileAccess.Write, FileShare.None))
        Catch ex As Exception
            MsgBox("Aqui no se puede guardar" & vbLf & ex.Message, MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    ''' <summary>A borderless table cell; a header cell (gris) gets the grey background.</summary>
    Public Function CeldaPDF(texto As String, fuente As Font, alineado As Integer, Optional gris As Boolean = False) As PdfPCell
        Dim celda As New PdfPCell(New Phrase(texto, fuente))
        celda.HorizontalAlignment = alineado
        celda.Border = 0
        If gris Then celda.BackgroundColor = BaseColor.LightGray
        Return celda
    End Function

    ''' <summary>
    ''' Writes an invoice's lines on doc: the page class pagina draws header, customer, payment and
    ''' footer on each page, CClassPDFPagebajo2 the totals by VAT rate under the table. Each of filas
    ''' holds the texts of Cantidad, Concepto, Precio and Total; cabeceraFija repeats the heading
    ''' row at the top of every page the table runs onto.
    ''' </summary>
    Public Sub EscribirLineasPDF(doc As Document, writer As PdfWriter, pagina As PdfPageEventHelper, filas As IEnumerable(Of String()), Optional cabeceraFija As Boolean = False)
        doc.SetMargins(28.5, 28.5, 220, 190)
        writer.PageEvent = pagina
        doc.Open()
        writer.PageEvent = New CClassPDFPagebajo2
        Dim cabecera As Font = FontFactory.GetFont("Helvetica-Bold", 8, BaseColor.Black)
        Dim callimp As Font = FontFactory.GetFont("Helvetica-Bold", 9, Font.NORMAL, BaseColor.Black)
        Dim alineados() As Integer = {Element.ALIGN_CENTER, Element.ALIGN_LEFT, Element.ALIGN_RIGHT, Element.ALIGN_RIGHT}
        Dim tabla As New PdfPTable(4)
        tabla.WidthPercentage = 100
        tabla.SetWidths(New Single() {10, 65, 10, 15})
        If cabeceraFija Then tabla.HeaderRows = 1
        Dim titulos() As String = {"Cantidad", "Concepto", "Precio", "Total"}
        For c As Integer = 0 To 3
            tabla.AddCell(CeldaPDF(titulos(c), cabecera, alineados(c), True))
        Next
        For Each textos As String() In filas
            For c As Integer = 0 To 3
                tabla.AddCell(CeldaPDF(textos(c), callimp, alineados(c)))
            Next
        Next
        doc.Add(tabla)
        doc.Close()
    End Sub

End Module
