' Draws the fixed frame of a rectifying invoice with client details onto each new page of an
' iTextSharp PDF: seller header, title, a number with an R prefix, date, the client block, a
' thank-you line, a data-protection footer, page number, payment methods, observations and a logo.
' OnStartPage is run by the PdfWriter this helper is attached to each time a page begins. It reads
' values declared outside this class, which must be set before the first page starts. It draws
' NomcliPDF, DNIPDF, direccionPDF and LocPDF, then empties them along with PDFPorrah.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports iTextSharp.text.html
Imports System.Security.Cryptography


Public Class CClassPDFPagefacmrfi
    Inherits PdfPageEventHelper

    ''' <summary>
    ''' Coordinates are absolute points, so the page body must leave free the header, the client
    ''' block (y 650 to 680) and the area from y 170 downward.
    ''' </summary>
    Public Overrides Sub OnStartPage(ByVal writer As PdfWriter, ByVal document As Document)


        Dim color As BaseColor = New BaseColor(0, 74, 75)
        Dim fontTotales As Font = FontFactory.GetFont("Helvetica", 8, Font.NORMAL, color)

        Dim cb As PdfContentByte


        ' escribimos el encabezado en el documento

        cb = writer.DirectContent


        With cb

            .BeginText()

            ' Only the BaseFont is kept, and SetFontAndSize's second argument gives the size, 10
            ' here.
            .SetFontAndSize(FontFactory.GetFont(FontFactory.HELVETICA_BOLD, 12, Font.NORMAL).BaseFont, 10)
            .SetColorFill(BaseColor.BLACK)
            .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Albergue El Robledal", 130, 780, 0)

            .SetFontAndSize(FontFactory.GetFont(FontFactory.HELVETICA_BOLD, 12, Font.NORMAL).BaseFont, 8)
            .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "CIF R0000000A", 130, 770, 0)
            .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Camino del Ejemplo S/n", 130, 760, 0)
            .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "00000 Villaejemplo (Provincia)", 130, 750, 0)
            .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Telf. 900000000 - 600000000", 130, 740, 0)

            .SetFontAndSize(FontFactory.GetFont(FontFactory.HELVETICA_BOLD, 12, Font.NORMAL).BaseFont, 24)

            .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Factura Rectificativa", 200, 630, 0)

            .SetFontAndSize(FontFactory.GetFont(FontFactory.HELVETICA_BOLD, 12, Font.NORMAL).BaseFont, 10)
            ' The R goes in front of numfac1, so number 57 prints as 'Factura nº R57'.
            .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Factura nº R" & numfac1, 475, 720, 0)

            ' Mid keeps at most 10 characters of fechafac1's string form, so a value shaped like
            ' 'dd/mm/yyyy hh:mm:ss' prints as 'dd/mm/yyyy'.
            .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Fecha " & Mid(fechafac1, 1, 10), 475, 700, 0)

            ' This label is drawn at 10 points, and the 8-point size set next applies only to the
            ' client lines.
            .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Facturar a ", 30, 680, 0)
            .SetFontAndSize(FontFactory.GetFont(FontFactory.HELVETICA_BOLD, 12, Font.NORMAL).BaseFont, 8)
            ' Client lines go at x 90, 10 points apart, from y 680 down to y 650.
            .ShowTextAligned(PdfContentByte.ALIGN_LEFT, NomcliPDF, 90, 680, 0)

            .ShowTextAligned(PdfContentByte.ALIGN_LEFT, DNIPDF, 90, 670, 0)
            .ShowTextAligned(PdfContentByte.ALIGN_LEFT, direccionPDF, 90, 660, 0)
            .ShowTextAligned(PdfContentByte.ALIGN_LEFT, LocPDF, 90, 650, 0)


            .SetFontAndSize(FontFactory.GetFont(FontFactory.TIMES_ITALIC, 12, Font.NORMAL).BaseFont, 20)
            .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "¡¡ Gracias por su visita !!", 30, 170, 0)


            ' Clearing happens after the client lines are drawn. Unless the caller sets these
            ' again before the next page starts, that page shows 'Facturar a' with empty client
            ' lines, and code reading these values afterwards gets empty strings.
            NomcliPDF = ""
            DNIPDF = ""
            direccionPDF = ""
            LocPDF = ""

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
        ' PDFPorrah shows only on the first page, because the method empties it at its end.
        cb2.ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Número de documento: " & PDFPorrah, 32, 37, 0)

        cb2.ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Albergue El Robledal", 32, 29, 0)

        cb2.SetFontAndSize(FontFactory.GetFont(FontFactory.HELVETICA, 12, Font.NORMAL).BaseFont, 8)
        cb2.SetColorFill(BaseColor.BLACK)
        cb2.ShowTextAligned(PdfContentByte.ALIGN_CENTER, "Página: " & writer.PageNumber, 550, 25, 0)

        Dim FormPag As String
        FormPag = ""
        ' Joins the methods whose amount is above zero with commas, in a fixed order, each with a
        ' trailing space. Efectivofac 10, Tarjetafac 15 and Transffac 5 give 'Efectivo , Tarjeta ,
        ' Transferencia '.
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
        ' The payment line is at y 150, with the observations below it at y 133.
        cb2.ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Forma de pago: " & FormPag, 32, 150, 0)
        cb2.SetFontAndSize(FontFactory.GetFont(FontFactory.HELVETICA, 12, Font.NORMAL).BaseFont, 12)
        ' Drawn as one 12-point line, and long observations are not wrapped.
        cb2.ShowTextAligned(PdfContentByte.ALIGN_LEFT, Facobserva, 32, 133, 0)
        cb2.EndText()
        PDFPorrah = ""
        Dim imagen As Image

        imagen = Image.GetInstance(ImagenEnBytes(My.Resources.logocruzg2, Drawing.Imaging.ImageFormat.Png))

        ' The logo's lower-left corner goes at (24, 710), scaled to 40 %, and document.Add draws
        ' it there outside the text flow.
        imagen.SetAbsolutePosition(24, 710)
        imagen.ScalePercent(40.0F)
        document.Add(imagen)

    End Sub

End Class
