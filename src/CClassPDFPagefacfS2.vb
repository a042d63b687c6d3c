' Draws a fixed simplified-invoice layout on each page of a PDF built with iTextSharp, by handling
' the writer's page-start event. The handler writes the business header lines, the invoice number
' and date, a closing greeting, a data-protection footer, document data, the page number, the
' payment methods and the observations straight onto the page's direct content, then adds a logo.
' All variable text is read from shared fields in LasVariables at the moment each page starts, so
' those fields must be set before the page begins.
Imports iTextSharp.text
Imports iTextSharp.text.pdf
''' <summary>
''' Registered as the page event of a PdfWriter, so iText calls its overrides as pages are produced.
''' </summary>
Public Class CClassPDFPagefacfS2
    Inherits PdfPageEventHelper

    ''' <summary>
    ''' Runs once per new page, so everything drawn here repeats on every page. Coordinates are in
    ''' points from the page's lower-left corner.
    ''' </summary>
    Public Overrides Sub OnStartPage(ByVal writer As PdfWriter, ByVal document As Document)
        Dim base As PdfContentByte
        'Creo el objeto fuente que voy a utilizar más adelante.
        Dim FuenteTextoEncabezado As BaseColor = New BaseColor(0, 74, 75)
        Dim textFont As Font = FontFactory.GetFont(FontFactory.HELVETICA, 8, Font.NORMAL, FuenteTextoEncabezado)
        Dim logo As Image
        ' Keeps the first ten characters of the current date and time, converted to text under the
        ' current culture.
        Dim FormatoHoraVista As String = Mid(Date.Now, 1, 10)

        base = writer.DirectContent
        ' Every ShowTextAligned call must sit between BeginText and EndText.
        base.BeginText()

        ' Only the BaseFont is taken from the font, and the size applied is the second argument,
        ' so this text is written at 10, not 12.
        base.SetFontAndSize(FontFactory.GetFont(FontFactory.HELVETICA_BOLD, 12, Font.NORMAL).BaseFont, 10)
        base.SetColorFill(BaseColor.BLACK)

        base.ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Alojamiento Los Pinos", 130, 780, 0)
        base.SetFontAndSize(FontFactory.GetFont(FontFactory.HELVETICA_BOLD, 12, Font.NORMAL).BaseFont, 8)
        base.ShowTextAligned(PdfContentByte.ALIGN_LEFT, "CIF R0000000X", 130, 770, 0)
        base.ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Calle Ejemplo 1", 130, 760, 0)
        base.ShowTextAligned(PdfContentByte.ALIGN_LEFT, "00000 Villaejemplo (Provincia)", 130, 750, 0)
        base.ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Telf. 900000000 - 600000000", 130, 740, 0)
        base.SetFontAndSize(FontFactory.GetFont(FontFactory.HELVETICA_BOLD, 12, Font.NORMAL).BaseFont, 24)
        base.ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Factura Simplificada", 150, 680, 0)

        base.SetFontAndSize(FontFactory.GetFont(FontFactory.HELVETICA_BOLD, 12, Font.NORMAL).BaseFont, 10)
        ' The invoice number and date go in a right-hand column starting at x 475.
        base.ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Factura nº " & LasVariables.NumFacPDF, 475, 720, 0)
        base.ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Fecha " & FormatoHoraVista, 475, 700, 0)

        base.SetFontAndSize(FontFactory.GetFont(FontFactory.HELVETICA_BOLD, 12, Font.NORMAL).BaseFont, 8)

        'TEXTO PIE Y CABECERA IZQUIERDO
        'cabecera derecha
        base.SetFontAndSize(FontFactory.GetFont(FontFactory.TIMES_ITALIC, 12, Font.NORMAL).BaseFont, 20)
        base.ShowTextAligned(PdfContentByte.ALIGN_LEFT, "¡¡ Gracias por su visita !!", 30, 170, 0)

        base.EndText()
        'texto pie izquierda
        base = writer.DirectContent
        ' Opens a second text block on the same direct content for the footer.
        base.BeginText()
        base.SetFontAndSize(FontFactory.GetFont(FontFactory.HELVETICA, 12, Font.ITALIC, FuenteTextoEncabezado).BaseFont, 6)

        base.ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Según lo dispuesto en la normativa de protección de datos de carácter personal, se le informa de que sus datos serán tratados e incorporados en una actividad de tratamiento, cuya finalidad es gestionar", 32, 95, 0)
        base.ShowTextAligned(PdfContentByte.ALIGN_LEFT, "la relación contractual. La legitimación para el tratamiento de sus datos es la ejecución de un contrato o medidas precontractuales.", 32, 87, 0)
        base.ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Los datos proporcionados se conservarán durante el tiempo necesario para cumplir con las exigencias legales y para determinar las posibles responsabilidades que se pudieran derivar de dicha  finalidad", 32, 79, 0)
        base.ShowTextAligned(PdfContentByte.ALIGN_LEFT, "y del tratamiento de los datos. No se cederán datos a terceros, salvo obligación legal, y usted tiene derecho a presentar una reclamación ante la Agencia Española de Protección de Datos (www.aepd.es).", 32, 71, 0)
        base.ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Para el ejercicio de sus derechos de acceso, rectificación o supresión, limitación de su tratamiento, portabilidad y/u oposición podrá dirigirse al responsable del tratamiento:ALOJAMIENTO LOS PINOS,", 32, 63, 0)
        base.ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Calle Ejemplo 1, 00000 Villaejemplo (Provincia) o contacto@alojamiento.example. Delegado de protección de datos: dpd@proteccion.example", 32, 55, 0)


        base.ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Documento gestionado automáticamente por Gestión-Hospedería(" & LasVariables.VERSIONsght & ")", 32, 45, 0)
        ' PDFPorrah is cleared after this page is drawn, so later pages show this label with no
        ' number.
        base.ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Número de documento: " & LasVariables.PDFPorrah, 32, 37, 0)
        base.ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Alojamiento Los Pinos", 32, 29, 0)

        'paginador
        base.SetFontAndSize(FontFactory.GetFont(FontFactory.HELVETICA, 12, Font.NORMAL).BaseFont, 8)
        base.SetColorFill(BaseColor.BLACK)
        ' Centred on x 550, using the writer's current page number, so the value changes on each
        ' page.
        base.ShowTextAligned(PdfContentByte.ALIGN_CENTER, "Página: " & writer.PageNumber, 550, 25, 0)

        ' Collects each payment kind whose amount is above zero, in fixed order, joined by ", ".
        ' For example, cash and Bizum above zero with the rest at zero give "Efectivo , Bizum ",
        ' and none above zero leaves the label followed by nothing.
        Dim Ctpago As String = ""
        If LasVariables.Efectivofac > 0 Then
            Ctpago = "Efectivo "
        End If
        If LasVariables.Tarjetafac > 0 Then
            If Ctpago = "" Then
                Ctpago = "Tarjeta "
            Else
                Ctpago = Ctpago & ", " & "Tarjeta "
            End If
        End If
        If LasVariables.Bizumfac > 0 Then
            If Ctpago = "" Then
                Ctpago = "Bizum "
            Else
                Ctpago = Ctpago & ", " & "Bizum "
            End If
        End If
        If LasVariables.Transffac > 0 Then
            If Ctpago = "" Then
                Ctpago = "Transferencia "
            Else
                Ctpago = Ctpago & ", " & "Transferencia "
            End If
        End If
        ' Still drawn at size 8, the size set for the paginator.
        base.ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Forma de pago: " & Ctpago, 32, 120, 0)
        base.SetFontAndSize(FontFactory.GetFont(FontFactory.HELVETICA, 12, Font.NORMAL).BaseFont, 12)
        ' The observations sit at y 133, just above the payment line at 120, and are drawn at size
        ' 12.
        base.ShowTextAligned(PdfContentByte.ALIGN_LEFT, LasVariables.Facobserva, 32, 133, 0)

        base.EndText()
        ' Cleared here so the document number prints only on the first page started after it was
        ' set.
        LasVariables.PDFPorrah = ""

        'Logotipo
        logo = Image.GetInstance(ImagenEnBytes(My.Resources.Resources.Logo, System.Drawing.Imaging.ImageFormat.Png))
        logo.SetAbsolutePosition(24, 730)
        ' Scales the logo to 15% of its natural size. Because an absolute position is set, Add
        ' places it at (24, 730) rather than in the text flow.
        logo.ScalePercent(15)
        document.Add(logo)
    End Sub

End Class
