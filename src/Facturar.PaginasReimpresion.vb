' Two iText page-event handlers nested in Facturar draw the fixed parts of invoice PDFs: one for a
' full invoice with a bill-to block, and one for a simplified invoice without it. When a handler
' is registered on a PdfWriter, iText calls its OnStartPage as each page opens. The handler then
' writes straight onto the page's direct content: header text, invoice number and date, payment
' methods, remarks, a data-protection footer, the page number and a logo. All variable text comes
' from shared fields in LasVariables, which the caller must fill before the page starts. Customer
' fields and the document number are blanked once drawn, so they only show on the page that used
' them unless the caller sets them again.
Imports System.Data.SqlClient

Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports iTextSharp.text.html

Imports System.Math

Imports System.Drawing.Imaging

Partial Public Class Facturar
    Inherits System.Windows.Forms.Form

    Partial Public Class CClassPDFPagefacimpf
        Inherits PdfPageEventHelper

        ''' <summary>
        ''' Runs once for every page as it opens. All text is placed at absolute points with the PDF
        ''' origin at the bottom-left, so larger y values are higher on the page: the header runs
        ''' from y 780 down and the footer ends at y 25.
        ''' </summary>
        Public Overrides Sub OnStartPage(ByVal writer As PdfWriter, _
                                         ByVal document As Document)

            Dim footfont As BaseColor = New BaseColor(0, 74, 75)
            Dim NFont As Font = FontFactory.GetFont("Helvetica", 8, iTextSharp.text.Font.NORMAL, footfont)

            Dim fecha As String = Mid(Date.Now, 1, 10)
            Dim cb As PdfContentByte

            ' Text operators must sit between BeginText and EndText, so the header and footer each
            ' open and close their own text block on the same direct content.
            cb = writer.DirectContent
            With cb
                .BeginText()
                ' Only the BaseFont is taken from the Font that FontFactory returns, so the 12
                ' given to GetFont has no effect. The second argument of SetFontAndSize, here 10,
                ' is the size actually drawn, and the same pattern gives the 8, 24, 20, 6 and 12
                ' point text below.
                .SetFontAndSize(FontFactory.GetFont("Helvetica-Bold", 12, 0).BaseFont, 10)
                ' Fill colour is graphics state that carries over into the footer block on this
                ' content byte, so footer text also starts out black.
                .SetColorFill(BaseColor.BLACK)

                .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Casa de Huéspedes El Roble", _
                                 130, 780, 0)

                .SetFontAndSize(FontFactory.GetFont("Helvetica-Bold", 12, 0).BaseFont, 8)

                ' Header lines step down 10 points each, from y 780 to y 740, all at x 130 so they
                ' clear the logo placed at x 24.
                .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "CIF B00000000", _
                                 130, 770, 0)

                .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Calle Ejemplo 1", _
                               130, 760, 0)

                .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "00000 Villaejemplo (Provincia)", _
                                130, 750, 0)

                .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Telf. 900000000 - 600000000", _
                                130, 740, 0)

                .SetFontAndSize(FontFactory.GetFont("Helvetica-Bold", 12, 0).BaseFont, 24)

                ' The leading spaces push the 24 point title further right of x 250 than the word
                ' alone would sit.
                .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "   Factura", _
                                250, 695, 0)


                .SetFontAndSize(FontFactory.GetFont("Helvetica-Bold", 12, 0).BaseFont, 10)

                ' The invoice number and date are read on every page and never cleared here, so
                ' every page shows the same values while the caller leaves them set.
                .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Factura nº " & LasVariables.numfac1, _
                                475, 720, 0)
                ' Mid keeps the first ten characters, so text shaped like dd/MM/yyyy HH:mm:ss
                ' prints only its date part; shorter text prints whole.
                .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Fecha " & Mid(LasVariables.fechafac1, 1, 10), _
                                475, 700, 0)

                .SetFontAndSize(FontFactory.GetFont("Helvetica-Bold", 12, 0).BaseFont, 8)
                ' The label sits at x 30 and the customer lines at x 90 on the same baseline 680,
                ' then step down 10 points each; an empty value leaves a blank line in the block.
                .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Facturar a ", _
                                30, 680, 0)


                .SetFontAndSize(FontFactory.GetFont("Helvetica-Bold", 12, 0).BaseFont, 8)
                .ShowTextAligned(PdfContentByte.ALIGN_LEFT, LasVariables.NomcliPDF, _
                                90, 680, 0)
                .ShowTextAligned(PdfContentByte.ALIGN_LEFT, LasVariables.DNIPDF, _
                                90, 670, 0)
                .ShowTextAligned(PdfContentByte.ALIGN_LEFT, LasVariables.direccionPDF, _
                                90, 660, 0)
                .ShowTextAligned(PdfContentByte.ALIGN_LEFT, LasVariables.LocPDF, _
                                90, 650, 0)
                .SetFontAndSize(FontFactory.GetFont("Times-Italic", 12, 0).BaseFont, 20)

                .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "¡¡ Gracias por su visita !!", _
                                190, 170, 0)


                ' The fields are cleared after drawing, so a following page, which runs this
                ' method again, prints these four lines empty unless the caller refills them in
                ' between.
                LasVariables.NomcliPDF = ""
                LasVariables.DNIPDF = ""
                LasVariables.direccionPDF = ""
                LasVariables.LocPDF = ""

                .EndText()
            End With
            ' Reading DirectContent again returns the same content byte, so settings from the
            ' header block, such as the black fill, are still in force.
            cb = writer.DirectContent
            With cb
                .BeginText()
                ' Footer text is 6 point italic Helvetica; its colour comes from the current fill
                ' colour, not from the colour passed to GetFont.
                .SetFontAndSize(FontFactory.GetFont("Helvetica", 12, iTextSharp.text.Font.ITALIC, footfont).BaseFont, 6)
                ' ShowTextAligned does not wrap, so each legal line is its own call, stepping down
                ' 8 points from y 95 to y 29; a line too long for the page runs past the right
                ' edge instead of breaking.
                .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Según lo dispuesto en la normativa de protección de datos de carácter personal, se le informa de que sus datos serán tratados e incorporados en una actividad de tratamiento, cuya finalidad es gestionar", _
                                32, 95, 0)

                .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "la relación contractual. La legitimación para el tratamiento de sus datos es la ejecución de un contrato o medidas precontractuales.", _
                                32, 87, 0)
                .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Los datos proporcionados se conservarán durante el tiempo necesario para cumplir con las exigencias legales y para determinar las posibles responsabilidades que se pudieran derivar de dicha  finalidad", _
                                32, 79, 0)


                .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "y del tratamiento de los datos. No se cederán datos a terceros, salvo obligación legal, y usted tiene derecho a presentar una reclamación ante la Agencia Española de Protección de Datos (www.aepd.es).", _
                                32, 71, 0)


                .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Para el ejercicio de sus derechos de acceso, rectificación o supresión, limitación de su tratamiento, portabilidad y/u oposición podrá dirigirse al responsable del tratamiento:CASA DE HUÉSPEDES", _
                                32, 63, 0)

                .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "EL ROBLE, Calle Ejemplo 1, 00000 Villaejemplo (Provincia) o contacto@elroble.example. Delegado de protección de datos: dpd@consultora.example", _
                                32, 55, 0)

                .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Documento gestionado automáticamente por Gestión-Hospedería(" & LasVariables.VERSIONsght & ")", _
                                32, 45, 0)
                ' PDFPorrah is printed here and emptied once the block ends, so only the first
                ' page drawn after the caller sets it shows the number.
                .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Número de documento: " & LasVariables.PDFPorrah, _
                               32, 37, 0)

                .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Casa de Huéspedes El Roble", _
                                32, 29, 0)

                .SetFontAndSize(FontFactory.GetFont("Helvetica", 12, 0).BaseFont, 8)
                .SetColorFill(BaseColor.BLACK)
                ' ALIGN_CENTER centres the label on x 550 rather than starting it there;
                ' writer.PageNumber is the number of the page now opening.
                .ShowTextAligned(PdfContentByte.ALIGN_CENTER, "Página: " & writer.PageNumber, _
                                 550, 25, 0)

                ' Only positive amounts list a method, and the first one found starts the text
                ' while later ones append a comma. For example, Efectivofac 20 and Bizumfac 5 give
                ' "Efectivo , Bizum ", and if no amount is positive the line shows only the label.
                Dim FPagos As String = ""

                If LasVariables.Efectivofac > 0 Then FPagos = "Efectivo "
                If LasVariables.Tarjetafac > 0 Then
                    If FPagos = "" Then FPagos = "Tarjeta " Else FPagos += ", Tarjeta "
                End If

                If LasVariables.Bizumfac > 0 Then
                    If FPagos = "" Then FPagos = "Bizum " Else FPagos += ", Bizum "
                End If
                If LasVariables.Transffac > 0 Then
                    If FPagos = "" Then FPagos = "Transferencia " Else FPagos += ", Transferencia "
                End If
                .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Forma de pago: " & FPagos, _
                               32, 150, 0)
                ' Remarks print at 12 points as a single line at y 133, just below the payment
                ' line at y 150, with no wrapping.
                .SetFontAndSize(FontFactory.GetFont("Helvetica", 12, 0).BaseFont, 12)
                .ShowTextAligned(PdfContentByte.ALIGN_LEFT, LasVariables.Facobserva, _
                                32, 133, 0)


                .EndText()
            End With
            ' The document number is cleared only after the footer has used it, so a page that
            ' opens later has no number to print.
            LasVariables.PDFPorrah = ""

            ' The logo resource goes through ImagenEnBytes with the PNG format, and iText loads
            ' the image from that result; this is rebuilt on every page.
            Dim image As iTextSharp.text.Image = iTextSharp.text.Image.GetInstance _
           (ImagenEnBytes(My.Resources.logocruzg2, System.Drawing.Imaging.ImageFormat.Png))

            ' An absolute position puts the image's lower-left corner at (24, 710), so
            ' document.Add draws it there regardless of the text flow, and ScalePercent(40) draws
            ' it at 40 percent of its native size.
            image.SetAbsolutePosition(24, 710)

            image.ScalePercent(40)

            document.Add(image)

        End Sub
    End Class
    ''' <summary>
    ''' Page handler for the simplified invoice: the same header, footer, payment line, remarks and
    ''' logo as the full invoice, with another title and no bill-to block.
    ''' </summary>
    Class CClassPDFPagefacSimpf
        Inherits PdfPageEventHelper

        Public Overrides Sub OnStartPage(ByVal writer As PdfWriter, _
                                         ByVal document As Document)

            Dim footfont As BaseColor = New BaseColor(0, 74, 75)
            Dim NFont As Font = FontFactory.GetFont("Helvetica", 8, iTextSharp.text.Font.NORMAL, footfont)

            Dim fecha As String = Mid(Date.Now, 1, 10)
            Dim cb As PdfContentByte

            cb = writer.DirectContent
            With cb
                .BeginText()
                .SetFontAndSize(FontFactory.GetFont("Helvetica-Bold", 12, 0).BaseFont, 10)
                .SetColorFill(BaseColor.BLACK)

                .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Casa de Huéspedes El Roble", _
                                 130, 780, 0)

                .SetFontAndSize(FontFactory.GetFont("Helvetica-Bold", 12, 0).BaseFont, 8)

                .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "CIF B00000000", _
                                 130, 770, 0)

                .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Calle Ejemplo 1", _
                               130, 760, 0)

                .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "00000 Villaejemplo (Provincia)", _
                                130, 750, 0)

                .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Telf. 900000000 - 600000000", _
                                130, 740, 0)

                .SetFontAndSize(FontFactory.GetFont("Helvetica-Bold", 12, 0).BaseFont, 24)

                ' The longer title starts further left, at x 150, and lower, at y 680, the
                ' baseline the full invoice uses for its bill-to label.
                .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Factura Simplificada", _
                                150, 680, 0)


                .SetFontAndSize(FontFactory.GetFont("Helvetica-Bold", 12, 0).BaseFont, 10)

                .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Factura nº " & LasVariables.numfac1, _
                                475, 720, 0)
                .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Fecha " & Mid(LasVariables.fechafac1, 1, 10), _
                                475, 700, 0)

                .SetFontAndSize(FontFactory.GetFont("Helvetica-Bold", 12, 0).BaseFont, 8)

                .SetFontAndSize(FontFactory.GetFont("Times-Italic", 12, 0).BaseFont, 20)

                .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "¡¡ Gracias por su visita !!", _
                                190, 170, 0)


                ' These customer fields are not printed by this handler, yet they are still
                ' emptied, so running it discards whatever the caller had stored there.
                LasVariables.NomcliPDF = ""
                LasVariables.DNIPDF = ""
                LasVariables.direccionPDF = ""
                LasVariables.LocPDF = ""

                .EndText()
            End With
            cb = writer.DirectContent
            With cb
                .BeginText()
                .SetFontAndSize(FontFactory.GetFont("Helvetica", 12, iTextSharp.text.Font.ITALIC, footfont).BaseFont, 6)
                .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Según lo dispuesto en la normativa de protección de datos de carácter personal, se le informa de que sus datos serán tratados e incorporados en una actividad de tratamiento, cuya finalidad es gestionar", _
                                32, 95, 0)

                .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "la relación contractual. La legitimación para el tratamiento de sus datos es la ejecución de un contrato o medidas precontractuales.", _
                                32, 87, 0)
                .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Los datos proporcionados se conservarán durante el tiempo necesario para cumplir con las exigencias legales y para determinar las posibles responsabilidades que se pudieran derivar de dicha  finalidad", _
                                32, 79, 0)


                .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "y del tratamiento de los datos. No se cederán datos a terceros, salvo obligación legal, y usted tiene derecho a presentar una reclamación ante la Agencia Española de Protección de Datos (www.aepd.es).", _
                                32, 71, 0)


                .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Para el ejercicio de sus derechos de acceso, rectificación o supresión, limitación de su tratamiento, portabilidad y/u oposición podrá dirigirse al responsable del tratamiento:CASA DE HUÉSPEDES", _
                                32, 63, 0)

                .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "EL ROBLE, Calle Ejemplo 1, 00000 Villaejemplo (Provincia) o contacto@elroble.example. Delegado de protección de datos: dpd@consultora.example", _
                                32, 55, 0)

                .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Documento gestionado automáticamente por Gestión-Hospedería(" & LasVariables.VERSIONsght & ")", _
                                32, 45, 0)
                ' As in the full invoice, the number appears only on the first page drawn after
                ' the caller sets it, because it is cleared once the footer ends.
                .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Número de documento: " & LasVariables.PDFPorrah, _
                               32, 37, 0)

                .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Casa de Huéspedes El Roble", _
                                32, 29, 0)

                .SetFontAndSize(FontFactory.GetFont("Helvetica", 12, 0).BaseFont, 8)
                .SetColorFill(BaseColor.BLACK)
                .ShowTextAligned(PdfContentByte.ALIGN_CENTER, "Página: " & writer.PageNumber, _
                                 550, 25, 0)

                Dim FPagos As String = ""

                ' Same payment-method rule as the full invoice: positive amounts only,
                ' comma-joined in the fixed order Efectivo, Tarjeta, Bizum, Transferencia.
                If LasVariables.Efectivofac > 0 Then FPagos = "Efectivo "
                If LasVariables.Tarjetafac > 0 Then
                    If FPagos = "" Then FPagos = "Tarjeta " Else FPagos += ", Tarjeta "
                End If

                If LasVariables.Bizumfac > 0 Then
                    If FPagos = "" Then FPagos = "Bizum " Else FPagos += ", Bizum "
                End If
                If LasVariables.Transffac > 0 Then
                    If FPagos = "" Then FPagos = "Transferencia " Else FPagos += ", Transferencia "
                End If
                .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Forma de pago: " & FPagos, _
                               32, 150, 0)
                .SetFontAndSize(FontFactory.GetFont("Helvetica", 12, 0).BaseFont, 12)
                .ShowTextAligned(PdfContentByte.ALIGN_LEFT, LasVariables.Facobserva, _
                                32, 133, 0)


                .EndText()
            End With
            LasVariables.PDFPorrah = ""

            ' The logo is loaded and placed exactly as for the full invoice, at (24, 710) and 40
            ' percent scale, on every page.
            Dim image As iTextSharp.text.Image = iTextSharp.text.Image.GetInstance _
           (ImagenEnBytes(My.Resources.logocruzg2, System.Drawing.Imaging.ImageFormat.Png))

            image.SetAbsolutePosition(24, 710)

            image.ScalePercent(40)

            document.Add(image)

        End Sub
    End Class
End Class
