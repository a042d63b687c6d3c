Imports iTextSharp.text
Imports iTextSharp.text.pdf

''' <summary>
''' Page event of the ControlFacturas invoices, full and simplified: the totals by VAT rate (21%,
''' 10% and 0%) from fibase21c … fitotal00c and their sum, drawn in the right part of the 190 pt
''' bottom margin, beside the payment line of the page class. The invoice attaches it after Open,
''' so it draws when each page ends.
''' </summary>
Public Class CClassPDFPagebajo2
    Inherits PdfPageEventHelper

    Public Overrides Sub OnEndPage(writer As PdfWriter, document As Document)

        Dim colorEncabeza As New BaseColor(0, 74, 75)
        Dim letrita As Font = FontFactory.GetFont("Helvetica-Bold", 8, Font.NORMAL, colorEncabeza)
        Dim callimp As Font = FontFactory.GetFont("Helvetica-Bold", 8, Font.NORMAL, BaseColor.BLACK)
        Dim normalfac As Font = FontFactory.GetFont("Helvetica-Bold", 10, Font.NORMAL, BaseColor.BLACK)

        Dim tabla As New PdfPTable(4)
        tabla.TotalWidth = 236
        tabla.LockedWidth = True
        For Each titulo As String In {"IVA", "Base", "Cuota", "Total"}
            Dim cabecera As PdfPCell = Celda(titulo, letrita)
            cabecera.BackgroundColor = BaseColor.LightGray
            tabla.AddCell(cabecera)
        Next

        Dim tipos As String(,) = {{"21%", fibase21c, fiiva21c, fitotal21c},
                                  {"10%", fibase10c, fiiva10c, fitotal10c},
                                  {"0%", fibase00c, fiiva00c, fitotal00c}}
        Dim total As Decimal = 0
        For i As Integer = 0 To 2
            tabla.AddCell(Celda(tipos(i, 0), callimp))
            For j As Integer = 1 To 3
                tabla.AddCell(Celda(Importe(tipos(i, j)).ToString("N2") & " €", callimp))
            Next
            total = total + Importe(tipos(i, 3))
        Next
        Dim etiqueta As PdfPCell = Celda("TOTAL", normalfac)
        etiqueta.Colspan = 3
        tabla.AddCell(etiqueta)
        tabla.AddCell(Celda(total.ToString("N2") & " €", normalfac))

        ' Top edge at 188, just under the body that ends at the bottom margin (190).
        tabla.WriteSelectedRows(0, -1, 330.5F, 188, writer.DirectContent)

    End Sub

    ''' <summary>A borderless cell, right-aligned as the amounts of the item table.</summary>
    Private Shared Function Celda(texto As String, letra As Font) As PdfPCell
        Dim c As New PdfPCell(New Phrase(texto, letra))
        c.HorizontalAlignment = Element.ALIGN_RIGHT
        c.Border = 0
        Return c
    End Function

    ''' <summary>The amounts come as text from the invoice row; a NULL column arrives as "".</summary>
    Private Shared Function Importe(texto As String) As Decimal
        If IsNumeric(texto) Then Return CDec(texto)
        Return 0
    End Function

End Class
