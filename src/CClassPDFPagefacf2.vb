' Draws the fixed frame of a full invoice onto each new page of an iTextSharp PDF: seller header,
' title, number, the date the page is produced, the client block, a thank-you line, a
' data-protection footer, page number, payment methods, observations and a logo. OnStartPage is
' run by the PdfWriter this helper is attached to each time a page begins. It reads values
' declared outside this class (NumFacPDF, NomcliPDF, DNIPDF, direccionPDF, LocPDF, the payment
' amounts, Facobserva, PDFPorrah), which must be set before the first page starts. The client
' fields are not cleared, so every page repeats them.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports iTextSharp.text.html
Imports System.Security.Cryptography

Public Class CClassPDFPagefacf2
    Inherits PdfPageEventHelper

    ''' <summary>
    ''' Draws at absolute point coordinates before the page body, so the body must avoid the header,
    ''' the client block down to y 650 and the area from y 170 downward.
    ''' </summary>
    Public Overrides Sub OnStartPage(ByVal writer As PdfWriter, ByVal document As Document)


        Dim color As BaseColor = New BaseColor(0, 74, 75)
        Dim fontTotales As Font = FontFactory.GetFont("Helvetica", 8, Font.NORMAL, color)

        ' The date comes from the clock when each page starts, not from a stored value. Mid keeps
        ' the first 10 characters of Date.Now's culture-formatted string, for example 'dd/mm/yyyy'
        ' from 'dd/mm/yyyy hh:mm:ss'.
        Dim Fecha2 As String = Mid(Date.Now, 1, 10)

        Dim cb As PdfContentByte


        ' escribimos el encabezado en el documento

        cb = writer.DirectContent


        With cb

            .BeginText()

            .SetFontAndSize(FontFactory.GetFont(FontFactory.HELVETICA_BOLD, 12, Font.NORMAL).BaseFont, 10)
            .SetColorFill(BaseColor.BLACK)
            .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Albergue El Robledal", 130, 780, 0)

            .SetFontAndSize(FontFactory.GetFont(FontFactory.HELVETICA_BOLD, 12, Font.NORMAL).BaseFont, 8)
            .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "CIF R0000000A", 130, 770, 0)
            .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Camino del Ejemplo S/n", 130, 760, 0)
            .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "00000 Villaejemplo (Provincia)", 130, 750, 0)
            .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Telf. 900000000 - 600000000", 130, 740, 0)

            .SetFontAndSize(FontFactory.GetFont(FontFactory.HELVETICA_BOLD, 12, Font.NORMAL).BaseFont, 24)
            ' The leading spaces push the title right of x 250.
            .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "  Factura", 250, 695, 0)

            .SetFontAndSize(FontFactory.GetFont(FontFactory.HELVETICA_BOLD, 12, Font.NORMAL).BaseFont, 10)
            ' NumFacPDF is printed with no prefix.
            .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Factura nº " & NumFacPDF, 475, 720, 0)

            .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Fecha " & Fecha2, 475, 700, 0)

            .SetFontAndSize(FontFactory.GetFont(FontFactory.HELVETICA_BOLD, 12, Font.NORMAL).BaseFont, 8)
            .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Facturar a ", 30, 680, 0)


            .SetFontAndSize(FontFactory.GetFont(FontFactory.HELVETICA_BOLD, 12, Font.NORMAL).BaseFont, 8)
            ' Client lines step down 10 points each from y 680 at x 90, beside the 'Facturar a'
            ' label, and an empty value leaves a blank line.
            .ShowTextAligned(PdfContentByte.ALIGN_LEFT, NomcliPDF, 90, 680, 0)

            .ShowTextAligned(PdfContentByte.ALIGN_LEFT, DNIPDF, 90, 670, 0)
            .ShowTextAligned(PdfContentByte.ALIGN_LEFT, direccionPDF, 90, 660, 0)
            .ShowTextAligned(PdfContentByte.ALIGN_LEFT, LocPDF, 90, 650, 0)


            .SetFontAndSize(FontFactory.GetFont(FontFactory.TIMES_ITALIC, 12, Font.NORMAL).BaseFont, 20)
            .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "¡¡ Gracias por su visita !!", 30, 170, 0)

            .EndText()

        End With


        Dim cb2 As PdfContentByte = writer.DirectContent


        ' take control of the page with a PdfContentByte

        cb2.BeginText()

        cb2.SetFontAndSize(FontFactory.GetFont(FontFactory.HELVETICA, 12, Font.ITALIC, color).BaseFont, 6)

        ' set x,y position (0,0 is at the bottom left of the page)

        cb2.ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Según lo dispuesto en la normativa de protección de datos de carácter personal, se le informa de que sus datos serán tratados e incorporados en una actividad de tratamiento, cuya finalidad es gestionar", 32, 95, 0)
        cb2.ShowTextAligned(PdfContentByte.ALIGN_LEFT, "la relación contractual. La legitimación para el tratamiento de sus datos es la ejecución de un contrato o medidas precontractuales.", 32, 87, 0)
        cb2.ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Los datos proporcionados se conservarán durante el tiempo necesario para cumplir con las exigencias legales y para determinar las posibles responsabilidades que se pudieran derivar de dicha  finalidad", 32, 79, 0)
        cb2.ShowTextAligned(PdfContentByte.ALIGN_LEFT, "y del tratamiento de los datos. No se cederán datos a terceros, salvo obligación legal, y usted tiene derecho a presentar una reclamación ante la Agencia Española de Protección de Datos (www.aepd.es).", 32, 71, 0)
        cb2.ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Para el ejercicio de sus derechos de acceso, rectificación o supresión, limitación de su tratamiento, portabilidad y/u oposición podrá dirigirse al responsable del tratamiento:ALBERGUE EL ROBLEDAL,", 32, 63, 0)
        cb2.ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Camino del Ejemplo S/n, 00000 Villaejemplo (Provincia) o info@robledal.example. Delegado de protección de datos: dpd@protecciondatos.example", 32, 55, 0)

        cb2.ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Documento gestionado automáticamente por Gestión-Hospedería(" & VERSIONsght & ")", 32, 45, 0)
        ' PDFPorrah is emptied at the end of this method, so later pages print this label alone.
        cb2.ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Número de documento: " & PDFPorrah, 32, 37, 0)

        cb2.ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Albergue El Robledal", 32, 29, 0)

        cb2.SetFontAndSize(FontFactory.GetFont(FontFactory.HELVETICA, 12, Font.NORMAL).BaseFont, 8)
        cb2.SetColorFill(BaseColor.BLACK)
        cb2.ShowTextAligned(PdfContentByte.ALIGN_CENTER, "Página: " & writer.PageNumber, 550, 25, 0)

        Dim FormPag As String
        FormPag = ""
        ' Builds a comma-separated list of the payment methods whose amount is above zero, in the
        ' order Efectivo, Tarjeta, Bizum, Transferencia, each with a trailing space. Efectivofac
        ' 30 alone gives 'Efectivo '.
        If Efectivofac > 0 Then FormPag = "Efectivo "
        If Tarjetafac > 0 Then
            If FormPag = "" Then
                FormPag = "Tarjeta "
            Else
                FormPag = FormPag & ", Tarjeta "
            End If
        End If
        If Bizumfac > 0 Then
            If FormPag = "" Then
                FormPag = "Bizum "
            Else
                FormPag = FormPag & ", Bizum "
            End If
        End If
        If Transffac > 0 Then
            If FormPag = "" Then
                FormPag = "Transferencia "
            Else
                FormPag = FormPag & ", Transferencia "
            End If
        End If
        ' In this layout the payment line is at y 120, below the observations at y 133.
        cb2.ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Forma de pago: " & FormPag, 32, 120, 0)
        cb2.SetFontAndSize(FontFactory.GetFont(FontFactory.HELVETICA, 12, Font.NORMAL).BaseFont, 12)
        ' Drawn as one 12-point line, and ShowTextAligned does not wrap.
        cb2.ShowTextAligned(PdfContentByte.ALIGN_LEFT, Facobserva, 32, 133, 0)
        cb2.EndText()
        PDFPorrah = ""
        Dim imagen As Image

        ' This layout loads the Logo resource, places its lower-left corner at (24, 730) and
        ' scales it to 15 %, outside the text flow.
        imagen = Image.GetInstance(ImagenEnBytes(My.Resources.Logo, Drawing.Imaging.ImageFormat.Png))

        imagen.SetAbsolutePosition(24, 730)
        imagen.ScalePercent(15.0F)
        document.Add(imagen)

    End Sub

End Class
