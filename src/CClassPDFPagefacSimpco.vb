' Draws the fixed frame of a simplified invoice onto each new page of an iTextSharp PDF: seller
' header, title, number, date, a thank-you line, a data-protection footer, page number, payment
' methods, observations and a logo. OnStartPage is run by the PdfWriter this helper is attached to
' whenever a page begins. It reads values declared outside this class, such as numfac1, fechafac1,
' the four payment amounts, Facobserva and PDFPorrah, so they must be set before the first page
' starts. It also empties NomcliPDF, DNIPDF, direccionPDF, LocPDF and PDFPorrah.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports iTextSharp.text.html
Imports System.Security.Cryptography


''' <summary>
''' Inheriting PdfPageEventHelper leaves every other page event as an empty default, so only the
''' start-of-page hook below does any work.
''' </summary>
Public Class CClassPDFPagefacSimpco
    Inherits PdfPageEventHelper

    ''' <summary>
    ''' Runs as a page begins, before the caller's body content, and draws at absolute point
    ''' coordinates, so the body must keep clear of the header area from y 680 up and of the block
    ''' from y 170 down.
    ''' </summary>
    Public Overrides Sub OnStartPage(ByVal writer As PdfWriter, ByVal document As Document)


        Dim color As BaseColor = New BaseColor(0, 74, 75)
        Dim fontTotales As Font = FontFactory.GetFont("Helvetica", 8, Font.NORMAL, color)

        Dim Fecha2 As String = Mid(Date.Now, 1, 10)

        Dim cb As PdfContentByte


        ' escribimos el encabezado en el documento

        cb = writer.DirectContent


        ' Each SetFontAndSize applies to every ShowTextAligned after it until the next one, and
        ' all of them must sit between BeginText and EndText.
        With cb

            .BeginText()

            ' Only the BaseFont of this Font is kept, so the size that applies is the 10 given
            ' here, not the 12 passed to GetFont.
            .SetFontAndSize(FontFactory.GetFont(FontFactory.HELVETICA_BOLD, 12, Font.NORMAL).BaseFont, 10)
            .SetColorFill(BaseColor.BLACK)
            .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Albergue El Robledal", 130, 780, 0)

            .SetFontAndSize(FontFactory.GetFont(FontFactory.HELVETICA_BOLD, 12, Font.NORMAL).BaseFont, 8)
            .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "CIF R0000000A", 130, 770, 0)
            .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Camino del Ejemplo S/n", 130, 760, 0)
            .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "00000 Villaejemplo (Provincia)", 130, 750, 0)
            .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Telf. 900000000 - 600000000", 130, 740, 0)


            .SetFontAndSize(FontFactory.GetFont(FontFactory.HELVETICA_BOLD, 12, Font.NORMAL).BaseFont, 24)
            .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Factura Simplificada", 150, 680, 0)

            .SetFontAndSize(FontFactory.GetFont(FontFactory.HELVETICA_BOLD, 12, Font.NORMAL).BaseFont, 10)
            .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Factura nº " & numfac1, 475, 720, 0)

            ' Mid keeps at most the first 10 characters of fechafac1's string form, so a value
            ' shaped like 'dd/mm/yyyy hh:mm:ss' prints as 'dd/mm/yyyy', and a shorter value prints
            ' whole.
            .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Fecha " & Mid(fechafac1, 1, 10), 475, 700, 0)

            .SetFontAndSize(FontFactory.GetFont(FontFactory.HELVETICA_BOLD, 12, Font.NORMAL).BaseFont, 8)

            .SetFontAndSize(FontFactory.GetFont(FontFactory.TIMES_ITALIC, 12, Font.NORMAL).BaseFont, 20)
            .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "¡¡ Gracias por su visita !!", 30, 170, 0)


            ' These four are cleared on every page start even though this layout never draws them.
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
        ' PDFPorrah is emptied at the end of this method, so only the first page shows its value
        ' here and later pages print the label alone.
        cb2.ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Número de documento: " & PDFPorrah, 32, 37, 0)

        cb2.ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Albergue El Robledal", 32, 29, 0)

        cb2.SetFontAndSize(FontFactory.GetFont(FontFactory.HELVETICA, 12, Font.NORMAL).BaseFont, 8)
        cb2.SetColorFill(BaseColor.BLACK)
        ' writer.PageNumber is the page now starting, centred on x 550 in 8-point black.
        cb2.ShowTextAligned(PdfContentByte.ALIGN_CENTER, "Página: " & writer.PageNumber, 550, 25, 0)

        ' Lists the payment methods whose amount is above zero, always in the order Efectivo,
        ' Tarjeta, Bizum, Transferencia, with commas between them. Each entry keeps its trailing
        ' space, so Efectivofac 20 and Bizumfac 5 give 'Efectivo , Bizum '. If no amount is
        ' positive, the label is followed by nothing.
        Dim FormPag As String
        FormPag = ""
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
        cb2.ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Forma de pago: " & FormPag, 32, 150, 0)
        cb2.SetFontAndSize(FontFactory.GetFont(FontFactory.HELVETICA, 12, Font.NORMAL).BaseFont, 12)
        ' Facobserva is drawn as a single 12-point line, and ShowTextAligned does not wrap, so
        ' long text runs off to the right.
        cb2.ShowTextAligned(PdfContentByte.ALIGN_LEFT, Facobserva, 32, 133, 0)
        cb2.EndText()
        PDFPorrah = ""
        Dim imagen As Image

        imagen = Image.GetInstance(ImagenEnBytes(My.Resources.logocruzg2, Drawing.Imaging.ImageFormat.Png))

        ' With an absolute position, (24, 710) is the image's lower-left corner, and document.Add
        ' draws it there at 40 % scale rather than in the text flow.
        imagen.SetAbsolutePosition(24, 710)
        imagen.ScalePercent(40.0F)
        document.Add(imagen)

    End Sub

End Class
