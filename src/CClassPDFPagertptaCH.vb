' Draws a fixed header, footer and logo on each page of an iTextSharp PDF as the page opens, using
' shared values such as cuantosmañana, VERSIONsght and PDFPorrah set outside this class. It
' empties PDFPorrah and the client fields after use.
Imports iTextSharp.text
Imports iTextSharp.text.pdf

Public Class CClassPDFPagertptaCH
    Inherits iTextSharp.text.pdf.PdfPageEventHelper

    Public Sub New()
    End Sub

    Public Overrides Sub OnStartPage(writer As PdfWriter, document As Document)


        Dim NegroTexto As New BaseColor(0, 74, 75)
        Dim fontcabezera As iTextSharp.text.Font = iTextSharp.text.FontFactory.GetFont("Helvetica", 8, iTextSharp.text.Font.NORMAL, NegroTexto)


        Dim CABPDF As PdfContentByte
        CABPDF = writer.DirectContent
        With CABPDF
            .BeginText()
            ' GetFont's size only picks the base font; the drawn size is the second argument, here
            ' 18 points.
            .SetFontAndSize(iTextSharp.text.FontFactory.GetFont("Helvetica-Bold", 12, iTextSharp.text.Font.NORMAL).BaseFont, 18)
            .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Listado limpieza de habitaciones", 150, 560, 0)
            .SetFontAndSize(iTextSharp.text.FontFactory.GetFont("Helvetica-Bold", 12, iTextSharp.text.Font.NORMAL).BaseFont, 10)
            ' Coordinates are points from the page's bottom-left corner, so the date sits 20
            ' points below the forecast at y 565.
            .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Fecha " & System.DateTime.Now, 640, 545, 0)
            .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Prevision para mañana " & cuantosmañana, 640, 565, 0)
            NomcliPDF = ""
            DNIPDF = ""
            direccionPDF = ""
            LocPDF = ""

            .EndText()
        End With


        Dim DERECHO As PdfContentByte

        DERECHO = writer.DirectContent
        With DERECHO


            .BeginText()
            .SetFontAndSize(iTextSharp.text.FontFactory.GetFont("Helvetica", 12, iTextSharp.text.Font.ITALIC, NegroTexto).BaseFont, 6)
            .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Documento gestionado automáticamente por Gestión-Hospedería(" & VERSIONsght & ")", 32, 45, 0)
            .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Número de documento: " & PDFPorrah, 32, 37, 0)
            .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Albergue Monte Claro", 32, 29, 0)
            .SetFontAndSize(iTextSharp.text.FontFactory.GetFont("Helvetica", 12, iTextSharp.text.Font.NORMAL).BaseFont, 8)
            ' Black fill is set just before the page number and stays in effect on the direct
            ' content afterwards.
            .SetColorFill(BaseColor.BLACK)
            .ShowTextAligned(PdfContentByte.ALIGN_CENTER, "Página: " & writer.PageNumber, 750, 25, 0)

            .EndText()
        End With

        ' Emptied here, so later pages show a blank document number unless it is reassigned first.
        PDFPorrah = ""
        Dim foto As iTextSharp.text.Image
        ' The logo resource is converted to PNG bytes again for every page.
        foto = iTextSharp.text.Image.GetInstance(ImagenEnBytes(My.Resources.logocruzg2, System.Drawing.Imaging.ImageFormat.Png))
        foto.SetAbsolutePosition(24, 550)
        foto.ScalePercent(13)
        document.Add(foto)

    End Sub


End Class
