Imports System.Data.SqlClient
Imports iTextSharp.text
Imports iTextSharp.text.pdf


Partial Public Class Facturar
    Inherits System.Windows.Forms.Form

    Partial Public Class CClassPDFPagefacfS
        Inherits PdfPageEventHelper
        ''' <summary>
        ''' Runs each time iText starts a page, so every page gets the same header and footer. Every
        ''' LasVariables value it prints must be set before that page begins. Coordinates are PDF
        ''' points measured from the bottom-left corner, so a larger y is higher on the page.
        ''' </summary>
        Public Overrides Sub OnStartPage(writer As PdfWriter, document As Document)
            Dim fuente As Font
            Dim Cb As PdfContentByte

            ' BaseColor takes red, green and blue from 0 to 255. This teal only reaches the page
            ' through fonts, and SetFontAndSize keeps nothing but their BaseFont, so text is drawn
            ' in whatever fill colour SetColorFill last set.
            Dim color As New BaseColor(0, 74, 75)
            fuente = FontFactory.GetFont("Helvetica", 8, iTextSharp.text.Font.NORMAL, color)

            Dim FechaSin As String
            ' Date.Now is turned into text using the current culture and cut to its first 10
            ' characters. With a dd/MM/yyyy culture that leaves just the date. A culture with a
            ' shorter date pattern would let part of the time through.
            FechaSin = Mid(Date.Now, 1, 10)

            Dim PIE As PdfContentByte

            ' DirectContent is drawn over the page's flowing content and takes no room from it.
            ' Overlap with the body table is avoided only by the fixed coordinates used here.
            PIE = writer.DirectContent

            Dim Efec As String

            With PIE
                ' BeginText opens a text object, and every ShowTextAligned up to the matching
                ' EndText belongs to it. A font has to be set before the first ShowTextAligned,
                ' which is why SetFontAndSize comes first.
                .BeginText()
                ' Only the BaseFont is taken from the Font. The 12 passed to GetFont has no
                ' effect; the drawn size is the second argument of SetFontAndSize.
                .SetFontAndSize(FontFactory.GetFont("Helvetica-Bold", 12, iTextSharp.text.Font.NORMAL).BaseFont, 10)
                ' Fill colour is graphics state, not text state, so this black also carries into
                ' the footer text object opened further down.
                .SetColorFill(BaseColor.BLACK)
                ' Alignment 0 means left-aligned at the given x. The final 0 is the rotation in
                ' degrees.
                .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Albergue El Mirador", 130, 780, 0)

                ' The address block steps down 10 points per line at 8 points, from y 770 to 740.
                ' Every line starts at x 130, to the right of the logo.
                .SetFontAndSize(FontFactory.GetFont("Helvetica-Bold", 12, iTextSharp.text.Font.NORMAL).BaseFont, 8)
                .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "CIF R0000000A", 130, 770, 0)
                .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Calle Ejemplo 1", 130, 760, 0)
                .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "00000 Villaejemplo (Provincia)", 130, 750, 0)
                .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Telf. 900000000 - 600000000", 130, 740, 0)

                ' The 24-point title at y 680 sits 20 points under the date line on the right and
                ' 60 under the last address line.
                .SetFontAndSize(FontFactory.GetFont("Helvetica-Bold", 12, iTextSharp.text.Font.NORMAL).BaseFont, 24)
                .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Factura Simplificada", 150, 680, 0)

                .SetFontAndSize(FontFactory.GetFont("Helvetica-Bold", 12, iTextSharp.text.Font.NORMAL).BaseFont, 10)
                ' Number and date are left-aligned at x 475, so longer values grow towards the
                ' right edge of the 595-point-wide A4 page.
                .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Factura nº " & LasVariables.NumFacPDF, 475, 720, 0)
                ' The printed date is read from the clock as each page starts. It is not taken
                ' from the invoice record.
                .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Fecha " & FechaSin, 475, 700, 0)

                .SetFontAndSize(FontFactory.GetFont("Helvetica-Bold", 12, iTextSharp.text.Font.NORMAL).BaseFont, 8)

                .SetFontAndSize(FontFactory.GetFont("Times-Italic", 12, iTextSharp.text.Font.NORMAL).BaseFont, 20)
                ' At y 160 the thank-you line is the highest of the lower block, above the notes
                ' at 133 and the payment line at 120.
                .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "¡¡ Gracias por su visita !!", 32, 160, 0)
                .EndText()
            End With




            ' Cb and PIE are the same DirectContent. A new BeginText/EndText pair starts a fresh
            ' text object, so each block stays balanced.
            Cb = writer.DirectContent
            With Cb
                .BeginText()
                ' The colour passed to GetFont is dropped together with the rest of the Font, so
                ' this 6-point italic text is drawn in the black fill already set.
                .SetFontAndSize(FontFactory.GetFont("Helvetica", 12, iTextSharp.text.Font.ITALIC, color).BaseFont, 6)
                ' The notice is six lines from y 95 down to 55, 8 points apart, each at x 32.
                ' ShowTextAligned never wraps, so the text is split by hand into separate strings.
                .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Según lo dispuesto en la normativa de protección de datos de carácter personal, se le informa de que sus datos serán tratados e incorporados en una actividad de tratamiento, cuya finalidad es gestionar", 32, 95, 0)
                .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "la relación contractual. La legitimación para el tratamiento de sus datos es la ejecución de un contrato o medidas precontractuales.", 32, 87, 0)
                .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Los datos proporcionados se conservarán durante el tiempo necesario para cumplir con las exigencias legales y para determinar las posibles responsabilidades que se pudieran derivar de dicha  finalidad", 32, 79, 0)
                .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "y del tratamiento de los datos. No se cederán datos a terceros, salvo obligación legal, y usted tiene derecho a presentar una reclamación ante la Agencia Española de Protección de Datos (www.aepd.es).", 32, 71, 0)
                .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Para el ejercicio de sus derechos de acceso, rectificación o supresión, limitación de su tratamiento, portabilidad y/u oposición podrá dirigirse al responsable del tratamiento:ENTIDAD TITULAR DEL", 32, 63, 0)
                .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "ALBERGUE EL MIRADOR, Calle Ejemplo 1, 00000 Villaejemplo (Provincia) o contacto@albergue.example. Delegado de protección de datos: dpd@consultora.example", 32, 55, 0)
                ' VERSIONsght is printed as it stands inside the parentheses. An empty value
                ' leaves them empty.
                .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Documento gestionado automáticamente por Gestión-Hospedería(" & LasVariables.VERSIONsght & ")", 32, 45, 0)
                ' PDFPorrah is cleared further down. Only the first page that starts after it is
                ' set shows the number; later pages print the label with nothing after it.
                .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Número de documento: " & LasVariables.PDFPorrah, 32, 37, 0)

                ' This line still uses the 6-point italic font. The font only changes for the page
                ' number that follows.
                .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Albergue El Mirador", 32, 29, 0)
                ' This 8-point Helvetica stays in force for the page number and the payment line,
                ' up to the 12-point switch for the notes.
                .SetFontAndSize(FontFactory.GetFont("Helvetica", 12, iTextSharp.text.Font.NORMAL).BaseFont, 8)
                .SetColorFill(BaseColor.BLACK)
                ' Alignment 1 centres the text on x 550. PageNumber is the page now starting.
                .ShowTextAligned(PdfContentByte.ALIGN_CENTER, "Página: " & writer.PageNumber, 550, 25, 0)


                ' Each method whose amount is above zero is appended in a fixed order, separated
                ' by commas, each with a trailing space. For example, cash and Bizum above zero
                ' give "Efectivo , Bizum ". With none above zero the line reads just "Forma de
                ' pago: ". Zero or negative amounts are left out.
                Efec = ""
                ' Each test is strictly greater than zero, so a method holding 0 is never named.
                If LasVariables.Efectivofac > 0 Then
                    Efec = "Efectivo "
                End If
                ' The order is card, then Bizum, then transfer. This differs from the cash, card,
                ' transfer, Bizum order of the payment boxes. For example, card 30 and transfer 20
                ' read "Tarjeta , Transferencia ", and adding Bizum puts it before transfer.
                If LasVariables.Tarjetafac > 0 Then
                    ' The empty test only decides whether a separator is needed, so the first
                    ' method above zero never gets a leading comma.
                    If Efec = "" Then
                        Efec = "Tarjeta "
                    Else
                        Efec = Efec & ", Tarjeta "
                    End If
                End If
                If LasVariables.Bizumfac > 0 Then
                    If Efec = "" Then
                        Efec = "Bizum "
                    Else
                        Efec = Efec & ", Bizum "
                    End If
                End If
                ' Transfer is tested last and therefore always ends the list when it is above
                ' zero.
                If LasVariables.Transffac > 0 Then
                    If Efec = "" Then
                        Efec = "Transferencia "
                    Else
                        Efec = Efec & ", Transferencia "
                    End If
                End If

                ' Still uses the 8-point font set above. The size only changes to 12 for the notes
                ' line that follows.
                .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Forma de pago: " & Efec, 32, 120, 0)

                .SetFontAndSize(FontFactory.GetFont("Helvetica", 12, iTextSharp.text.Font.NORMAL).BaseFont, 12)
                ' Facobserva is drawn as one unwrapped 12-point line at y 133, between the
                ' thank-you line at 160 and the payment line at 120. A long note runs off the
                ' page.
                .ShowTextAligned(PdfContentByte.ALIGN_LEFT, LasVariables.Facobserva, 32, 133, 0)

                ' This closes the second text object. The logo below goes through the document,
                ' not through this content byte.
                .EndText()
            End With

            ' Cleared after use, so the document number is printed once per value set. Set it
            ' again before any page that needs it.
            LasVariables.PDFPorrah = ""

            Dim logo As Image
            ' The resource bitmap is converted through PNG into an iText image. It is placed at a
            ' fixed absolute position, outside the text flow, and scaled to 15 % of its natural
            ' size.
            logo = Image.GetInstance(ImagenEnBytes(My.Resources.Logo, System.Drawing.Imaging.ImageFormat.Png))
            ' SetAbsolutePosition places the image's lower-left corner at (24, 730). The header
            ' text starts at x 130, which leaves the band between them for the logo.
            logo.SetAbsolutePosition(24, 730)
            ' ScalePercent(15) shrinks width and height alike, so the resource keeps its aspect
            ' ratio.
            logo.ScalePercent(15)
            ' document.Add runs on every page start, so each page gets its own copy of the logo at
            ' the same spot.
            document.Add(logo)

        End Sub

    End Class

    ''' <summary>
    ''' Same layout as CClassPDFPagefacfS with these differences: a larger thank-you line at (50,
    ''' 200), the payment line at y 150, and the logocruzg2 logo. It also clears the customer fields
    ''' when a page starts.
    ''' </summary>
    Public Class CClassPDFPagefacSf
        Inherits PdfPageEventHelper
        ''' <summary>
        ''' iText calls this as each page begins. Every shared value it prints must therefore be set
        ''' before the first page opens.
        ''' </summary>
        Public Overrides Sub OnStartPage(writer As PdfWriter, document As Document)
            Dim fuente As Font
            Dim Cb As PdfContentByte

            Dim color As New BaseColor(0, 74, 75)
            fuente = FontFactory.GetFont("Helvetica", 8, iTextSharp.text.Font.NORMAL, color)

            Dim FechaSin As String
            ' This is the same culture-dependent cut of Date.Now as in CClassPDFPagefacfS: the
            ' first ten characters of its current-culture text.
            FechaSin = Mid(Date.Now, 1, 10)

            Dim PIE As PdfContentByte

            ' The header below repeats the coordinates and sizes of CClassPDFPagefacfS.
            PIE = writer.DirectContent

            Dim Efec As String

            With PIE
                .BeginText()
                .SetFontAndSize(FontFactory.GetFont("Helvetica-Bold", 12, iTextSharp.text.Font.NORMAL).BaseFont, 10)
                .SetColorFill(BaseColor.BLACK)
                .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Albergue El Mirador", 130, 780, 0)

                .SetFontAndSize(FontFactory.GetFont("Helvetica-Bold", 12, iTextSharp.text.Font.NORMAL).BaseFont, 8)
                .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "CIF R0000000A", 130, 770, 0)
                .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Calle Ejemplo 1", 130, 760, 0)
                .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "00000 Villaejemplo (Provincia)", 130, 750, 0)
                .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Telf. 900000000 - 600000000", 130, 740, 0)

                .SetFontAndSize(FontFactory.GetFont("Helvetica-Bold", 12, iTextSharp.text.Font.NORMAL).BaseFont, 24)
                .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Factura Simplificada", 150, 680, 0)

                .SetFontAndSize(FontFactory.GetFont("Helvetica-Bold", 12, iTextSharp.text.Font.NORMAL).BaseFont, 10)
                ' The invoice number is read from LasVariables on each page start, so every page
                ' shows the value current at that moment.
                .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Factura nº " & LasVariables.NumFacPDF, 475, 720, 0)
                .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Fecha " & FechaSin, 475, 700, 0)

                .SetFontAndSize(FontFactory.GetFont("Helvetica-Bold", 12, iTextSharp.text.Font.NORMAL).BaseFont, 8)

                ' At 30 points the thank-you line is half as large again as the 20-point version
                ' in the other classes. Starting at x 50 also makes it run further right.
                .SetFontAndSize(FontFactory.GetFont("Times-Italic", 12, iTextSharp.text.Font.NORMAL).BaseFont, 30)
                ' At 30 points and y 200, this line sits above the payment line at 150 and the
                ' notes at 133.
                .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "¡¡ Gracias por su visita !!", 50, 200, 0)

                ' Cleared at the start of the first page. Anything that reads these fields after
                ' that page has begun gets empty strings.
                LasVariables.NomcliPDF = ""
                LasVariables.DNIPDF = ""
                LasVariables.direccionPDF = ""
                LasVariables.LocPDF = ""
                ' The clearing above happens inside the text object but writes nothing to the PDF.
                ' It only changes the shared fields.
                .EndText()
            End With

            Cb = writer.DirectContent
            With Cb
                .BeginText()
                ' The privacy notice uses the same strings, size and positions as in
                ' CClassPDFPagefacfS.
                .SetFontAndSize(FontFactory.GetFont("Helvetica", 12, iTextSharp.text.Font.ITALIC, color).BaseFont, 6)
                .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Según lo dispuesto en la normativa de protección de datos de carácter personal, se le informa de que sus datos serán tratados e incorporados en una actividad de tratamiento, cuya finalidad es gestionar", 32, 95, 0)
                .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "la relación contractual. La legitimación para el tratamiento de sus datos es la ejecución de un contrato o medidas precontractuales.", 32, 87, 0)
                .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Los datos proporcionados se conservarán durante el tiempo necesario para cumplir con las exigencias legales y para determinar las posibles responsabilidades que se pudieran derivar de dicha  finalidad", 32, 79, 0)
                .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "y del tratamiento de los datos. No se cederán datos a terceros, salvo obligación legal, y usted tiene derecho a presentar una reclamación ante la Agencia Española de Protección de Datos (www.aepd.es).", 32, 71, 0)
                .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Para el ejercicio de sus derechos de acceso, rectificación o supresión, limitación de su tratamiento, portabilidad y/u oposición podrá dirigirse al responsable del tratamiento:ENTIDAD TITULAR DEL", 32, 63, 0)
                .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "ALBERGUE EL MIRADOR, Calle Ejemplo 1, 00000 Villaejemplo (Provincia) o contacto@albergue.example. Delegado de protección de datos: dpd@consultora.example", 32, 55, 0)
                .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Documento gestionado automáticamente por Gestión-Hospedería(" & LasVariables.VERSIONsght & ")", 32, 45, 0)
                ' PDFPorrah is read here, before the reset further down, so only the first page
                ' after it was set shows the number.
                .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Número de documento: " & LasVariables.PDFPorrah, 32, 37, 0)

                .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Albergue El Mirador", 32, 29, 0)
                .SetFontAndSize(FontFactory.GetFont("Helvetica", 12, iTextSharp.text.Font.NORMAL).BaseFont, 8)
                .SetColorFill(BaseColor.BLACK)
                ' This is centred on x 550 like the other classes. The number comes from the
                ' writer, not from a counter kept here.
                .ShowTextAligned(PdfContentByte.ALIGN_CENTER, "Página: " & writer.PageNumber, 550, 25, 0)

                ' The payment list is built in the same order, with the same separators, as in
                ' CClassPDFPagefacfS: cash, card, Bizum, transfer.
                Efec = ""
                If LasVariables.Efectivofac > 0 Then
                    Efec = "Efectivo "
                End If
                If LasVariables.Tarjetafac > 0 Then
                    If Efec = "" Then
                        Efec = "Tarjeta "
                    Else
                        Efec = Efec & ", Tarjeta "
                    End If
                End If
                If LasVariables.Bizumfac > 0 Then
                    If Efec = "" Then
                        Efec = "Bizum "
                    Else
                        Efec = Efec & ", Bizum "
                    End If
                End If
                If LasVariables.Transffac > 0 Then
                    If Efec = "" Then
                        Efec = "Transferencia "
                    Else
                        Efec = Efec & ", Transferencia "
                    End If
                End If

                ' Placed at y 150 here, above the notes at 133, instead of the y 120 used in
                ' CClassPDFPagefacfS.
                .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Forma de pago: " & Efec, 32, 150, 0)

                ' With the payment line moved up to 150, the 12-point notes at 133 fall between it
                ' and the privacy notice, which starts at 95.
                .SetFontAndSize(FontFactory.GetFont("Helvetica", 12, iTextSharp.text.Font.NORMAL).BaseFont, 12)
                .ShowTextAligned(PdfContentByte.ALIGN_LEFT, LasVariables.Facobserva, 32, 133, 0)

                .EndText()
            End With

            ' The document number follows the same one-shot rule as in CClassPDFPagefacfS.
            LasVariables.PDFPorrah = ""

            Dim logo As Image
            ' The logo goes through the same PNG conversion as in the other classes, but from the
            ' logocruzg2 resource.
            logo = Image.GetInstance(ImagenEnBytes(My.Resources.logocruzg2, System.Drawing.Imaging.ImageFormat.Png))
            logo.SetAbsolutePosition(24, 730)
            logo.ScalePercent(15)
            ' As in CClassPDFPagefacfS, each page start adds one copy of the logo at (24, 730) and
            ' 15 %.
            document.Add(logo)

        End Sub

    End Class

    ''' <summary>
    ''' Variant of CClassPDFPagefacSf. It prints LasVariables.imppartida after the payment label
    ''' instead of building a list of payment methods. It also moves the thank-you line to (190,
    ''' 170) and the logo down to y 710.
    ''' </summary>
    Public Class CClassPDFPagefacSfPartida
        Inherits PdfPageEventHelper
        ''' <summary>
        ''' PictureBox7_Click hands GenerarFactura an instance of this class. GenerarFactura uses it
        ''' for a simplified invoice that has amounts above zero in more than one payment method.
        ''' </summary>
        Public Overrides Sub OnStartPage(writer As PdfWriter, document As Document)
            Dim fuente As Font
            Dim Cb As PdfContentByte

            Dim color As New BaseColor(0, 74, 75)
            fuente = FontFactory.GetFont("Helvetica", 8, iTextSharp.text.Font.NORMAL, color)

            Dim FechaSin As String
            ' The date is the same first ten characters of the current-culture text of Date.Now.
            FechaSin = Mid(Date.Now, 1, 10)

            Dim PIE As PdfContentByte

            PIE = writer.DirectContent

            With PIE
                .BeginText()
                ' The header, title, number and date lines repeat the coordinates of the other
                ' simplified classes.
                .SetFontAndSize(FontFactory.GetFont("Helvetica-Bold", 12, iTextSharp.text.Font.NORMAL).BaseFont, 10)
                .SetColorFill(BaseColor.BLACK)
                .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Albergue El Mirador", 130, 780, 0)

                .SetFontAndSize(FontFactory.GetFont("Helvetica-Bold", 12, iTextSharp.text.Font.NORMAL).BaseFont, 8)
                .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "CIF R0000000A", 130, 770, 0)
                .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Calle Ejemplo 1", 130, 760, 0)
                .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "00000 Villaejemplo (Provincia)", 130, 750, 0)
                .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Telf. 900000000 - 600000000", 130, 740, 0)

                .SetFontAndSize(FontFactory.GetFont("Helvetica-Bold", 12, iTextSharp.text.Font.NORMAL).BaseFont, 24)
                .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Factura Simplificada", 150, 680, 0)

                .SetFontAndSize(FontFactory.GetFont("Helvetica-Bold", 12, iTextSharp.text.Font.NORMAL).BaseFont, 10)
                .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Factura nº " & LasVariables.NumFacPDF, 475, 720, 0)
                .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Fecha " & FechaSin, 475, 700, 0)

                .SetFontAndSize(FontFactory.GetFont("Helvetica-Bold", 12, iTextSharp.text.Font.NORMAL).BaseFont, 8)

                .SetFontAndSize(FontFactory.GetFont("Times-Italic", 12, iTextSharp.text.Font.NORMAL).BaseFont, 20)
                ' At (190, 170) and 20 points, the line starts further right than in the other
                ' classes and sits 20 points above the payment line at 150.
                .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "¡¡ Gracias por su visita !!", 190, 170, 0)

                ' The customer fields are cleared as in CClassPDFPagefacSf. This runs on every
                ' page start, so the fields stay empty for anything that reads them after the
                ' first page begins.
                LasVariables.NomcliPDF = ""
                LasVariables.DNIPDF = ""
                LasVariables.direccionPDF = ""
                LasVariables.LocPDF = ""
                .EndText()
            End With

            Cb = writer.DirectContent
            With Cb
                .BeginText()
                ' The privacy notice block is identical to the one in the other page classes.
                .SetFontAndSize(FontFactory.GetFont("Helvetica", 12, iTextSharp.text.Font.ITALIC, color).BaseFont, 6)
                .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Según lo dispuesto en la normativa de protección de datos de carácter personal, se le informa de que sus datos serán tratados e incorporados en una actividad de tratamiento, cuya finalidad es gestionar", 32, 95, 0)
                .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "la relación contractual. La legitimación para el tratamiento de sus datos es la ejecución de un contrato o medidas precontractuales.", 32, 87, 0)
                .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Los datos proporcionados se conservarán durante el tiempo necesario para cumplir con las exigencias legales y para determinar las posibles responsabilidades que se pudieran derivar de dicha  finalidad", 32, 79, 0)
                .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "y del tratamiento de los datos. No se cederán datos a terceros, salvo obligación legal, y usted tiene derecho a presentar una reclamación ante la Agencia Española de Protección de Datos (www.aepd.es).", 32, 71, 0)
                .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Para el ejercicio de sus derechos de acceso, rectificación o supresión, limitación de su tratamiento, portabilidad y/u oposición podrá dirigirse al responsable del tratamiento:ENTIDAD TITULAR DEL", 32, 63, 0)
                .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "ALBERGUE EL MIRADOR, Calle Ejemplo 1, 00000 Villaejemplo (Provincia) o contacto@albergue.example. Delegado de protección de datos: dpd@consultora.example", 32, 55, 0)
                .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Documento gestionado automáticamente por Gestión-Hospedería(" & LasVariables.VERSIONsght & ")", 32, 45, 0)
                ' The document number follows the same first-page-only rule, because PDFPorrah is
                ' cleared after this block.
                .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Número de documento: " & LasVariables.PDFPorrah, 32, 37, 0)

                .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Albergue El Mirador", 32, 29, 0)
                ' This 8-point size also applies to the payment line, which is drawn without a
                ' font change of its own.
                .SetFontAndSize(FontFactory.GetFont("Helvetica", 12, iTextSharp.text.Font.NORMAL).BaseFont, 8)
                .SetColorFill(BaseColor.BLACK)
                .ShowTextAligned(PdfContentByte.ALIGN_CENTER, "Página: " & writer.PageNumber, 550, 25, 0)

                ' imppartida is printed as it stands; an empty value leaves the label on its own.
                .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Forma de pago: " & LasVariables.imppartida, 32, 150, 0)

                .SetFontAndSize(FontFactory.GetFont("Helvetica", 12, iTextSharp.text.Font.NORMAL).BaseFont, 12)
                ' The notes line is 12 points at y 133, 17 points under the payment line.
                .ShowTextAligned(PdfContentByte.ALIGN_LEFT, LasVariables.Facobserva, 32, 133, 0)

                .EndText()
            End With

            ' Clearing here means a second page prints the number label with nothing after it.
            LasVariables.PDFPorrah = ""

            Dim logo As Image
            ' This class shares the logocruzg2 resource with CClassPDFPagefacSf, not the Logo
            ' resource of CClassPDFPagefacfS.
            logo = Image.GetInstance(ImagenEnBytes(My.Resources.logocruzg2, System.Drawing.Imaging.ImageFormat.Png))
            ' The logo sits 20 points lower than in CClassPDFPagefacfS and CClassPDFPagefacSf.
            logo.SetAbsolutePosition(24, 710)
            logo.ScalePercent(15)
            ' The logo is added once per page start at the lowered position.
            document.Add(logo)

        End Sub

    End Class

    ''' <summary>
    ''' Same as CClassPDFPagefacfS: same logo resource, text positions and payment list, and the
    ''' customer fields are left untouched. The only difference is that the logo sits at y 710.
    ''' </summary>
    Public Class CClassPDFPagefacPartidaFS
        Inherits PdfPageEventHelper
        ''' <summary>
        ''' Its text is drawn by the same calls and coordinates as CClassPDFPagefacfS. Layout edits
        ''' made there are not picked up here.
        ''' </summary>
        Public Overrides Sub OnStartPage(writer As PdfWriter, document As Document)
            Dim fuente As Font
            Dim Cb As PdfContentByte

            Dim color As New BaseColor(0, 74, 75)
            fuente = FontFactory.GetFont("Helvetica", 8, iTextSharp.text.Font.NORMAL, color)

            Dim FechaSin As String
            ' The date uses the same ten-character cut of Date.Now as the other classes.
            FechaSin = Mid(Date.Now, 1, 10)

            Dim PIE As PdfContentByte

            PIE = writer.DirectContent

            Dim Efec As String

            With PIE
                .BeginText()
                .SetFontAndSize(FontFactory.GetFont("Helvetica-Bold", 12, iTextSharp.text.Font.NORMAL).BaseFont, 10)
                .SetColorFill(BaseColor.BLACK)
                .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Albergue El Mirador", 130, 780, 0)

                .SetFontAndSize(FontFactory.GetFont("Helvetica-Bold", 12, iTextSharp.text.Font.NORMAL).BaseFont, 8)
                .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "CIF R0000000A", 130, 770, 0)
                .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Calle Ejemplo 1", 130, 760, 0)
                .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "00000 Villaejemplo (Provincia)", 130, 750, 0)
                .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Telf. 900000000 - 600000000", 130, 740, 0)

                .SetFontAndSize(FontFactory.GetFont("Helvetica-Bold", 12, iTextSharp.text.Font.NORMAL).BaseFont, 24)
                .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Factura Simplificada", 150, 680, 0)

                .SetFontAndSize(FontFactory.GetFont("Helvetica-Bold", 12, iTextSharp.text.Font.NORMAL).BaseFont, 10)
                ' The invoice number and date sit at x 475, the same as in the other classes.
                .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Factura nº " & LasVariables.NumFacPDF, 475, 720, 0)
                .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Fecha " & FechaSin, 475, 700, 0)

                .SetFontAndSize(FontFactory.GetFont("Helvetica-Bold", 12, iTextSharp.text.Font.NORMAL).BaseFont, 8)

                .SetFontAndSize(FontFactory.GetFont("Times-Italic", 12, iTextSharp.text.Font.NORMAL).BaseFont, 20)
                ' The thank-you line keeps the (32, 160) position and 20-point size of
                ' CClassPDFPagefacfS.
                .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "¡¡ Gracias por su visita !!", 32, 160, 0)
                .EndText()
            End With


            Cb = writer.DirectContent
            With Cb
                .BeginText()
                .SetFontAndSize(FontFactory.GetFont("Helvetica", 12, iTextSharp.text.Font.ITALIC, color).BaseFont, 6)
                .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Según lo dispuesto en la normativa de protección de datos de carácter personal, se le informa de que sus datos serán tratados e incorporados en una actividad de tratamiento, cuya finalidad es gestionar", 32, 95, 0)
                .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "la relación contractual. La legitimación para el tratamiento de sus datos es la ejecución de un contrato o medidas precontractuales.", 32, 87, 0)
                .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Los datos proporcionados se conservarán durante el tiempo necesario para cumplir con las exigencias legales y para determinar las posibles responsabilidades que se pudieran derivar de dicha  finalidad", 32, 79, 0)
                .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "y del tratamiento de los datos. No se cederán datos a terceros, salvo obligación legal, y usted tiene derecho a presentar una reclamación ante la Agencia Española de Protección de Datos (www.aepd.es).", 32, 71, 0)
                .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Para el ejercicio de sus derechos de acceso, rectificación o supresión, limitación de su tratamiento, portabilidad y/u oposición podrá dirigirse al responsable del tratamiento:ENTIDAD TITULAR DEL", 32, 63, 0)
                .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "ALBERGUE EL MIRADOR, Calle Ejemplo 1, 00000 Villaejemplo (Provincia) o contacto@albergue.example. Delegado de protección de datos: dpd@consultora.example", 32, 55, 0)
                .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Documento gestionado automáticamente por Gestión-Hospedería(" & LasVariables.VERSIONsght & ")", 32, 45, 0)
                ' This reads PDFPorrah before it is cleared below, so the number appears only on
                ' the first page after it was set.
                .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Número de documento: " & LasVariables.PDFPorrah, 32, 37, 0)

                .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Albergue El Mirador", 32, 29, 0)
                .SetFontAndSize(FontFactory.GetFont("Helvetica", 12, iTextSharp.text.Font.NORMAL).BaseFont, 8)
                .SetColorFill(BaseColor.BLACK)
                .ShowTextAligned(PdfContentByte.ALIGN_CENTER, "Página: " & writer.PageNumber, 550, 25, 0)


                ' The payment list is built in the same order: cash, card, Bizum, transfer. With
                ' none above zero, the label stands alone.
                Efec = ""
                If LasVariables.Efectivofac > 0 Then
                    Efec = "Efectivo "
                End If
                If LasVariables.Tarjetafac > 0 Then
                    If Efec = "" Then
                        Efec = "Tarjeta "
                    Else
                        Efec = Efec & ", Tarjeta "
                    End If
                End If
                If LasVariables.Bizumfac > 0 Then
                    If Efec = "" Then
                        Efec = "Bizum "
                    Else
                        Efec = Efec & ", Bizum "
                    End If
                End If
                If LasVariables.Transffac > 0 Then
                    If Efec = "" Then
                        Efec = "Transferencia "
                    Else
                        Efec = Efec & ", Transferencia "
                    End If
                End If

                ' At y 120 the 8-point payment line sits 13 points under the notes baseline at
                ' 133.
                .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Forma de pago: " & Efec, 32, 120, 0)

                .SetFontAndSize(FontFactory.GetFont("Helvetica", 12, iTextSharp.text.Font.NORMAL).BaseFont, 12)
                ' The notes are drawn last at 12 points, in the font set just before.
                .ShowTextAligned(PdfContentByte.ALIGN_LEFT, LasVariables.Facobserva, 32, 133, 0)

                .EndText()
            End With

            ' The one-shot reset is the same as in the other classes.
            LasVariables.PDFPorrah = ""

            Dim logo As Image
            ' This uses the Logo resource, the same as CClassPDFPagefacfS.
            logo = Image.GetInstance(ImagenEnBytes(My.Resources.Logo, System.Drawing.Imaging.ImageFormat.Png))
            ' Moving from y 730 to 710 lowers the logo by 20 points, bringing its lower edge level
            ' with the date line at y 700 on the right.
            logo.SetAbsolutePosition(24, 710)
            logo.ScalePercent(15)
            ' One logo is added per page start, the same as in the other page classes.
            document.Add(logo)

        End Sub

    End Class

    Partial Public Class CClassPDFPagefacimpf
        Inherits PdfPageEventHelper
    End Class

End Class
