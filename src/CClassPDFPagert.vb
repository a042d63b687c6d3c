Imports iTextSharp.text
Imports iTextSharp.text.pdf

''' <summary>
''' Page event of the restaurant bookings list (GestionReservasRest, landscape A4 with a 105 pt top
''' margin): the title with the date of the list (FECHALIST) and the logo above the table, and the
''' footer with the version, the document number and the page number, as in the other landscape
''' lists (CClassPDFPagertptaCH).
''' </summary>
Public Class CClassPDFPagert
    Inherits iTextSharp.text.pdf.PdfPageEventHelper

    Public Overrides Sub OnStartPage(writer As PdfWriter, document As Document)

        Dim NegroTexto As New BaseColor(0, 74, 75)

        Dim CABPDF As PdfContentByte = writer.DirectContent
        With CABPDF
            .BeginText()
            ' Only the base font is taken from GetFont; the size given to SetFontAndSize is drawn.
            .SetFontAndSize(FontFactory.GetFont("Helvetica-Bold", 12, Font.NORMAL).BaseFont, 18)
            .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Reservas restaurante", 150, 560, 0)
            .SetFontAndSize(FontFactory.GetFont("Helvetica-Bold", 12, Font.NORMAL).BaseFont, 10)
            .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Fecha " & FECHALIST, 640, 545, 0)
            .EndText()

            .BeginText()
            .SetFontAndSize(FontFactory.GetFont("Helvetica", 12, Font.ITALIC, NegroTexto).BaseFont, 6)
            .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Documento gestionado automáticamente por Gestión-Hospedería(" & VERSIONsght & ")", 32, 45, 0)
            .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Número de documento: " & PDFPorrah, 32, 37, 0)
            .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Albergue Monte Claro", 32, 29, 0)
            .SetFontAndSize(FontFactory.GetFont("Helvetica", 12, Font.NORMAL).BaseFont, 8)
            .SetColorFill(BaseColor.BLACK)
            .ShowTextAligned(PdfContentByte.ALIGN_CENTER, "Página: " & writer.PageNumber, 750, 25, 0)
            .EndText()
        End With

        ' Cleared after the footer, so only the first page shows the document number.
        PDFPorrah = ""
        Dim foto As Image = Image.GetInstance(ImagenEnBytes(My.Resources.logocruzg2, System.Drawing.Imaging.ImageFormat.Png))
        foto.SetAbsolutePosition(24, 550)
        foto.ScalePercent(13)
        document.Add(foto)

    End Sub

End Class
