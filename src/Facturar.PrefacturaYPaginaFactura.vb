' Drives the draft-invoice part of the invoicing form. It turns the rows of the draft grid into
' reservation and room filters and collects billing details through a modal dialog. It prints a
' pre-invoice ticket of the same rows on a receipt printer, filters keystrokes in the
' payment-amount boxes, and draws the header and footer of each page of the PDF invoice. The grid
' routines are shared, so another form can pass in its own controls. Data moves through
' module-level variables rather than parameters: SQLRESdf, SQLHABdf and Dato1 to Dato5 are set
' around the dialog, and the PDF page event reads the invoice number, customer fields, payment
' amounts and observations, which must be filled before the writer starts its first page.
Imports System.ComponentModel
Imports System.Drawing.Printing
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Partial Public Class Facturar
    Inherits Form

    Private Sub PictureBoxcamdatfac_Click(sender As Object, e As EventArgs) Handles PictureBoxcamdatfac.Click
        ' Hands this form's own grid and labels to the shared routine below, which does all the
        ' work.
        PictureBoxcamdatfac_Click(DataGridVParaFacturar, Labelfacnom, Labelfacnif, Labelfacdir, Labelfacdir2, Labelfacprov)
    End Sub

    ''' <summary>
    ''' The billing data of the draft's guests, through datosfactura2; FacturarSalones asks it here too.
    ''' </summary>
    Friend Shared Sub PictureBoxcamdatfac_Click(ByVal DataGridVParaFacturar As DataGridView, ByVal Labelfacnom As Label, ByVal Labelfacnif As Label, ByVal Labelfacdir As Label, ByVal Labelfacdir2 As Label, ByVal Labelfacprov As Label)
        ' Only consecutive repeats are skipped, because each id is compared with the previous
        ' row's and not with the whole list. For reservations 5, 5, 7 and rooms 101, 102, 101 the
        ' lists become "5,7" and "101,102,101".
        Dim numreserva1 As String = ""
        Dim habittot As String = ""
        Dim numreservatot As String = ""
        Dim habittotp As String = ""
        Dim numreservatotlarga As String = ""
        Dim habittotlarga As String = ""

        For Each row As DataGridViewRow In DataGridVParaFacturar.Rows
            habittot = Trim(row.Cells("DONUMHABIACION").Value)
            numreserva1 = Trim(row.Cells("DRESIDRESERVA").Value)
            ' numreservatot starts empty, so a blank reservation on the first row counts as a
            ' repeat and is not added.
            If numreserva1 = numreservatot Then
            Else
                If numreservatotlarga = "" Then
                    numreservatotlarga = Trim(row.Cells("DRESIDRESERVA").Value)
                Else
                    numreservatotlarga = numreservatotlarga & "," & Trim(row.Cells("DRESIDRESERVA").Value)
                End If
            End If
            If habittot = habittotp Then
            Else
                If habittotlarga = "" Then
                    habittotlarga = Trim(row.Cells("DONUMHABIACION").Value)
                Else
                    habittotlarga = habittotlarga & "," & Trim(row.Cells("DONUMHABIACION").Value)
                End If
            End If
            ' The previous-row values are updated only after both checks, so the comparisons above
            ' always see the row before.
            habittotp = Trim(row.Cells("DONUMHABIACION").Value)
            numreservatot = Trim(row.Cells("DRESIDRESERVA").Value)
        Next

        ' Each cell value goes into the IN clause text unchanged. When a list is empty, its filter
        ' variable keeps whatever value it held before.
        If numreservatotlarga <> "" Then
            SQLRESdf = " DOIDRESERVA in (" & numreservatotlarga & ")"
        End If
        If habittotlarga <> "" Then
            ' The room filter starts with AND only when there is a reservation filter for it to
            ' follow, so the two strings can be joined directly.
            If numreservatotlarga <> "" Then
                SQLHABdf = " AND DONUMHABIACION in (" & habittotlarga & ")"
            Else
                SQLHABdf = " DONUMHABIACION in (" & habittotlarga & ")"
            End If
        End If

        ' With no rows at all, both lists stay empty and only the message is shown; the dialog
        ' never opens.
        If numreservatotlarga = "" And habittotlarga = "" Then
            MsgBox("No hay nada para facturar", 0 + vbCritical)
        Else

            ' The shared Dato fields are cleared first, so if the dialog closes without filling
            ' them the labels end up blank instead of showing the previous customer.
            Dato1 = ""
            Dato2 = ""
            Dato3 = ""
            Dato4 = ""
            Dato5 = ""

            ' The dialog is modal, so the labels below are read only after it closes, and the
            ' filters set above are already in place while it is open.
            datosfactura2.ShowDialog()


            ' The mapping is not in numeric order: Dato1 goes to the tax-id label and Dato2 to the
            ' name label, while Dato3 to Dato5 fill the two address lines and the province.
            Labelfacnom.Text = Dato2
            Labelfacnif.Text = Dato1
            Labelfacdir.Text = Dato3
            Labelfacdir2.Text = Dato4
            Labelfacprov.Text = Dato5
        End If
    End Sub

    Private Sub PictureBox6_Click(sender As Object, e As EventArgs) Handles PictureBox6.Click

        ' A new PrintDocument per click means the handler is attached only once per print job. The
        ' printer is chosen by its name.
        Dim pd As New PrintDocument()
        AddHandler pd.PrintPage, AddressOf PrintDocumentprefac_PrintPage
        pd.PrinterSettings.PrinterName = "POS-80B"
        pd.Print()

    End Sub

    ''' <summary>
    ''' Serves both the designer's PrintDocumentprefac and the document created in
    ''' PictureBox6_Click, passing this form's grid and its reservation and room boxes to the shared
    ''' routine.
    ''' </summary>
    Private Sub PrintDocumentprefac_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocumentprefac.PrintPage
        PrintDocumentprefac_PrintPage(sender, e, DataGridVParaFacturar, TextBoxnumres, TextBoxhabcd)
    End Sub

    ''' <summary>
    ''' The pre-invoice ticket of the draft grid; FacturarSalones prints its own draft through it too.
    ''' </summary>
    Friend Shared Sub PrintDocumentprefac_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByVal DataGridVParaFacturar As DataGridView, ByVal TextBoxnumres As TextBox, ByVal TextBoxhabcd As TextBox)
        ' Everything is drawn at x = 1 while Yposicion steps downward. After the 55-unit step
        ' below the logo, the header lines land at 75, 90 and 105, the column titles at 135, and
        ' the first row at 165.
        Dim start1 As Single = Convert.ToSingle(1)
        Dim fuentelista1 As New Drawing.Font("Arial", 8, FontStyle.Bold)
        Dim Yposicion As Single = Convert.ToSingle(20)
        Dim spaceHeight = Convert.ToSingle(15)
        Dim brushColor As Drawing.SolidBrush = New Drawing.SolidBrush(Drawing.Color.Black)
        Dim totfact As Double
        Dim flag1 As Integer = 0
        Dim flag2 As Integer = 0
        Dim flag3 As Integer = 0
        Dim flag4 As Integer = 0
        ' flagpri adds five extra spaces to wrapped labels until the first short label sets it to
        ' 0; it then stays 0 for all later rows.
        Dim flagpri As Integer = 5
        Dim flag5 As Integer = 0
        Dim Var2, Var2b As Object
        Dim Var2tot As String
        Dim Var2a As Object
        Dim Var2base, Var2iva As String

        ' The logo is drawn at the top left at 150 by 75 units, and the header text starts below
        ' it.
        e.Graphics.DrawImage(My.Resources.Logo, 5, 0, 150, 75)
        Yposicion = Yposicion + 55

        e.Graphics.DrawString("Albergue Monte Claro", New Drawing.Font("courier new", 10, FontStyle.Bold), New SolidBrush(Drawing.Color.Black), start1, Yposicion)
        Yposicion = Yposicion + spaceHeight
        e.Graphics.DrawString("00000 Villaejemplo", New Drawing.Font("courier new", 10, FontStyle.Bold), New SolidBrush(Drawing.Color.Black), start1, Yposicion)

        Yposicion = Yposicion + spaceHeight
        e.Graphics.DrawString("Telef. 900000000", New Drawing.Font("courier new", 10, FontStyle.Bold), New SolidBrush(Drawing.Color.Black), start1, Yposicion)
        Yposicion = Yposicion + spaceHeight + 15
        e.Graphics.DrawString("Cant Producto              Precio   Total", New Drawing.Font("courier new", 7, FontStyle.Bold), New SolidBrush(Drawing.Color.Black), start1, Yposicion)
        Yposicion = Yposicion + spaceHeight
        e.Graphics.DrawString("--------------------------------------------", New Drawing.Font("courier new", 7, FontStyle.Bold), New SolidBrush(Drawing.Color.Black), start1, Yposicion)
        Yposicion = Yposicion + spaceHeight
        ' This check runs after the logo and header are drawn, so the job is cancelled here and
        ' that page is not printed.
        If TextBoxnumres.Text.Trim = "" And TextBoxhabcd.Text.Trim = "" Then
            MsgBox("no hay reserva puesta", 0 + vbCritical)
            e.Cancel = True
            Exit Sub
        End If

        ' Each row becomes one line of fixed-width text in a monospaced font: the quantity padded
        ' to 3 characters, the room-product label padded up to the price column, the price
        ' right-aligned in 5 characters and the line total right-aligned in 9.
        For Each row As DataGridViewRow In DataGridVParaFacturar.Rows
            Dim HABI As String = ""
            Dim habpdf As Object
            ' The two long room-type names are replaced by short codes with an asterisk. flag1 or
            ' flag2 records that the matching legend must be printed after the total.
            If row.Cells("Producto").Value = "Habitación monástica con baño reducido" Then
                HABI = "MBR*"
                flag1 = 1
            ElseIf row.Cells("Producto").Value = "Habitación monástica sin baño" Then
                HABI = "MSB*"
                flag2 = 1
            Else
                HABI = row.Cells("Producto").Value
            End If
            habpdf = row.Cells("DONUMHABIACION").Value

            Var2a = row.Cells("cantidad").Value
            ' Converting the cell to Integer only measures the printed width; the value itself
            ' stays in Var2a.
            Dim longcant As Integer = row.Cells("cantidad").Value
            Dim rellenocant As Integer
            rellenocant = longcant.ToString.Length
            ' The loop runs rellenocant + 1 times, which pads the quantity to width 3. For
            ' example, 3 gets two spaces and 12 gets one, while 123 or wider gets none because the
            ' range 0 To -1 is empty.
            rellenocant = 2 - rellenocant
            For i = 0 To rellenocant
                Var2a = Var2a & " "
            Next


            Var2 = habpdf & "-" & HABI
            Dim longitud As Integer = Len(habpdf & "-" & HABI)
            Dim var3 As String = ""
            ' Labels longer than 20 characters are wrapped, with the first part ending in a line
            ' break. flag3 is never reset inside the loop, so this row and every later one
            ' advances by 25 instead of 15.
            If longitud > 20 Then
                flag3 = 1
                ' Above 42 characters, the label is split after character 40, and flag4 holds the
                ' length of the second line so the padding below counts it as already used.
                If longitud > 42 Then
                    var3 = Mid(Var2, 1, 40) & vbNewLine
                    var3 = var3 & Mid(Var2, 41, longitud)
                    flag4 = Len(Mid(Var2, 41, longitud))
                    flag5 = 0
                Else
                    var3 = Mid(Var2, 1, 41) & vbNewLine
                    flag4 = 0
                    flag5 = 0
                End If
            Else
                ' A short label stays on one line. Its length goes into flag4, and flag5 = 4 trims
                ' the padding so that label plus spaces total 23 characters; for example,
                ' "101-MBR*" (8 characters) gets 15 spaces.
                var3 = habpdf & "-" & HABI
                flag4 = Len(Var2)
                flagpri = 0
                flag5 = 4
            End If
            Var2 = var3

            Dim longitud2 As Integer = Len(var3)
            ' For labels of 21 to 42 characters, rellenar is negative, and the second loop then
            ' fills the wrapped line up to 27 characters. For example, a 30-character label gets
            ' no spaces from the first loop (0 To -6) and 27 from the second, while a 42-character
            ' one gets 7 plus 20.
            Dim rellenar As Integer = longitud - 41

            Dim espacios As String = ""
            For i = 0 To rellenar + flagpri
                espacios = espacios & " "
            Next
            ' nose is the width already used on the label's last line. Below 27 it is topped up
            ' with spaces; otherwise the price follows the spaces directly.
            Dim nose As Integer = flag4 + Len(espacios)
            If nose < 27 Then
                For i = 0 To (26 - nose) - flag5
                    espacios = espacios & " "
                Next

            End If


            Var2b = row.Cells("precio2").Value
            ' As with the quantity, the Integer copy only measures the width. The loop runs 5
            ' minus that width times, so 35 becomes "   35", and Var2b turns into a string.
            Dim longprec As Integer = row.Cells("precio2").Value
            Dim rellenoprec As Integer

            rellenoprec = longprec.ToString.Length
            rellenoprec = 4 - rellenoprec
            For i = 0 To rellenoprec
                Var2b = " " & Var2b
            Next
            ' Var2a and Var2b are padded strings at this point. Late-bound multiplication converts
            ' both to Double, so "3  " times "   35" gives 105, which is then formatted with two
            ' decimals in the current culture.
            Var2tot = Format((Var2a * Var2b), "0.00")
            Dim rellenoTot As Integer

            rellenoTot = Len(Format((Var2a * Var2b), "0.00"))
            ' The total is right-aligned to 9 characters; a 6-character result such as 105 with
            ' two decimals gets 3 leading spaces.
            rellenoTot = 8 - rellenoTot
            For i = 0 To rellenoTot
                Var2tot = " " & Var2tot
            Next

            ' totfact adds up the rounded line totals by converting the padded text back to Double
            ' in the current culture, so the printed total is the sum of the printed line totals.
            totfact = totfact + Var2tot
            Var2 = Var2a & Var2 & espacios & Var2b & Var2tot
            ' The font and brush for each row are disposed after drawing; the header and footer
            ' use ones created inline in each call.
            Using fuenteFila As New Drawing.Font("courier new", 7, FontStyle.Bold), brochaFila As New SolidBrush(Drawing.Color.Black)
                e.Graphics.DrawString(Var2, fuenteFila, brochaFila, start1, Yposicion)
            End Using
            Var2 = ""
            If flag3 = 0 Then
                Yposicion = Yposicion + spaceHeight
            Else
                Yposicion = Yposicion + spaceHeight + 10
            End If

        Next
        Var2base = Format(totfact / 1.1, "0.00")
        Var2iva = Format(Var2base * 0.1, "0.00")
        Yposicion = Yposicion + spaceHeight
        e.Graphics.DrawString("---------------------------------------------", New Drawing.Font("courier new", 7, FontStyle.Bold), New SolidBrush(Drawing.Color.Black), start1, Yposicion)
        Yposicion = Yposicion + spaceHeight
        ' totfact is printed with two decimals in the current culture, so 50 shows as "50,00".
        e.Graphics.DrawString("TOTAL          " & Format(totfact, "0.00") & " €", New Drawing.Font("courier new", 14, FontStyle.Bold), New SolidBrush(Drawing.Color.Black), start1, Yposicion)
        Yposicion = Yposicion + spaceHeight
        e.Graphics.DrawString("---------------------------------------------", New Drawing.Font("courier new", 7, FontStyle.Bold), New SolidBrush(Drawing.Color.Black), start1, Yposicion)
        Yposicion = Yposicion + spaceHeight + 15

        ' Date.Now is drawn in its default string form for the current culture.
        e.Graphics.DrawString(Date.Now, New Drawing.Font("courier new", 7, FontStyle.Bold), New SolidBrush(Drawing.Color.Black), start1, Yposicion)
        Yposicion = Yposicion + spaceHeight
        ' Each legend appears only if at least one row used its code.
        If flag1 = 1 Then
            e.Graphics.DrawString("*(MBR) Habitación monástica de baño reducido", New Drawing.Font("courier new", 7, FontStyle.Bold), New SolidBrush(Drawing.Color.Black), start1, Yposicion)
            Yposicion = Yposicion + 20
        End If

        If flag2 = 1 Then
            e.Graphics.DrawString("*(MSB) Habitación monástica sin baño", New Drawing.Font("courier new", 7, FontStyle.Bold), New SolidBrush(Drawing.Color.Black), start1, Yposicion)
            Yposicion = Yposicion + 20
        End If

        e.Graphics.DrawString("    ¡ Gracias por su visita !", New Drawing.Font("courier new", 9, FontStyle.Bold), New SolidBrush(Drawing.Color.Black), start1, Yposicion)


        Yposicion = Yposicion + 30

        e.Graphics.DrawString("      Albergue Monte Claro", New Drawing.Font("courier new", 9, FontStyle.Bold), New SolidBrush(Drawing.Color.Black), start1, Yposicion)
        Yposicion = Yposicion + spaceHeight
        ' HasMorePages is always False, so the whole list goes on one page however many rows there
        ' are.
        e.HasMorePages = False
        totfact = 0
        Var2base = 0
        Var2iva = 0

        ' Restores the cursor of whichever form holds the grid, so the routine works for both
        ' calling forms.
        DataGridVParaFacturar.FindForm().Cursor = Cursors.Default
    End Sub

    Private Sub PictureBox2_Click(sender As Object, e As EventArgs) Handles PictureBox2.Click

        ' Removes each button in the main window's button strip whose text is Facturar, then
        ' disposes this form.
        For Each ct As Control In Principal.FlowLayoutBotones.Controls
            If ct.Text = "Facturar" Then
                ct.Dispose()
            End If
        Next

        Me.Dispose()
        Me.Close()

    End Sub
    Private Sub Facturar_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing
        ' The same cleanup runs on every close path, including the window's close box.
        For Each ct As Control In Principal.FlowLayoutBotones.Controls
            If ct.Text = "Facturar" Then
                ct.Dispose()
            End If
        Next
        Me.Dispose()
        Me.Close()
    End Sub

    Private Sub TextBoxgrpagefec_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBoxgrpagefec.KeyPress
        Dim letrero As Char = e.KeyChar

        ' Lets through digits, control keys such as Backspace, and a comma as the decimal
        ' separator. The other amount boxes below use the same rule.
        If Not Char.IsDigit(letrero) AndAlso Not Char.IsControl(letrero) AndAlso (Not letrero = ",") Then
            e.Handled = True
        End If
        ' The check looks at the whole text, so a comma is refused even when the existing one is
        ' selected and would be replaced.
        If letrero = "," AndAlso (DirectCast(sender, TextBox).Text.IndexOf(","c) > -1) Then
            e.Handled = True
        End If
    End Sub
    Private Sub TextBoxgrpagtraj_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBoxgrpagtraj.KeyPress
        Dim letrero As Char = e.KeyChar

        If Not Char.IsDigit(letrero) AndAlso Not Char.IsControl(letrero) AndAlso (Not letrero = ",") Then
            e.Handled = True
        End If
        If letrero = "," AndAlso (DirectCast(sender, TextBox).Text.IndexOf(","c) > -1) Then
            e.Handled = True
        End If
    End Sub

    Private Sub TextBoxgrpagtrans_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBoxgrpagtrans.KeyPress
        Dim letrero As Char = e.KeyChar

        If Not Char.IsDigit(letrero) AndAlso Not Char.IsControl(letrero) AndAlso (Not letrero = ",") Then
            e.Handled = True
        End If
        If letrero = "," AndAlso (DirectCast(sender, TextBox).Text.IndexOf(","c) > -1) Then
            e.Handled = True
        End If
    End Sub
    Private Sub TextBoxbizum_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBoxbizum.KeyPress
        Dim letrero As Char = e.KeyChar

        If Not Char.IsDigit(letrero) AndAlso Not Char.IsControl(letrero) AndAlso (Not letrero = ",") Then
            e.Handled = True
        End If
        If letrero = "," AndAlso (DirectCast(sender, TextBox).Text.IndexOf(","c) > -1) Then
            e.Handled = True
        End If
    End Sub

    Private Sub TextBoxhabcd_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBoxhabcd.KeyPress
        Dim letrero As Char = e.KeyChar

        ' The room box accepts only digits and control keys, with no decimal separator.
        If Not Char.IsDigit(letrero) AndAlso Not Char.IsControl(letrero) Then
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' iText calls OnStartPage at the start of each page, so every page gets the same header,
    ''' customer block, footer and logo. OnCloseDocument runs once, when the document is closed.
    ''' </summary>
    Public Class CClassPDFPagefacf
        Inherits PdfPageEventHelper
        Public Overrides Sub OnStartPage(writer As iTextSharp.text.pdf.PdfWriter, document As iTextSharp.text.Document)
            Dim CMYKColorBLUEEDS As New iTextSharp.text.BaseColor(0, 74, 75)
            Dim MyFont As iTextSharp.text.Font = FontFactory.GetFont("Helvetica", 8, iTextSharp.text.Font.NORMAL, CMYKColorBLUEEDS)
            ' Takes the first ten characters of the current-culture date-time text, which is the
            ' date part when the culture writes dates as dd/mm/yyyy.
            Dim todaysfechatexto As String = Mid(Date.Now, 1, 10)
            Dim varlogo As iTextSharp.text.Image
            ' Text is written straight onto the page's direct content at absolute coordinates in
            ' points, measured from the bottom-left corner, so it does not move the document's
            ' flowing content.
            Dim secondcb As iTextSharp.text.pdf.PdfContentByte = writer.DirectContent

            ' Write some text in the custom location
            secondcb.BeginText()
            ' Only the BaseFont of the factory font is used, and the second argument sets the
            ' size, so the 12 passed to GetFont has no effect here.
            secondcb.SetFontAndSize(FontFactory.GetFont(FontFactory.HELVETICA_BOLD, 12, iTextSharp.text.Font.NORMAL).BaseFont, 10)
            secondcb.SetColorFill(iTextSharp.text.BaseColor.BLACK)
            secondcb.ShowTextAligned(iTextSharp.text.pdf.PdfContentByte.ALIGN_LEFT, "Albergue Monte Claro", 130, 780, 0)
            secondcb.SetFontAndSize(FontFactory.GetFont(FontFactory.HELVETICA_BOLD, 12, iTextSharp.text.Font.NORMAL).BaseFont, 8)
            secondcb.ShowTextAligned(iTextSharp.text.pdf.PdfContentByte.ALIGN_LEFT, "CIF X0000000X", 130, 770, 0)
            secondcb.ShowTextAligned(iTextSharp.text.pdf.PdfContentByte.ALIGN_LEFT, "Calle Ejemplo S/n", 130, 760, 0)
            secondcb.ShowTextAligned(iTextSharp.text.pdf.PdfContentByte.ALIGN_LEFT, "00000 Villaejemplo (Provincia)", 130, 750, 0)
            secondcb.ShowTextAligned(iTextSharp.text.pdf.PdfContentByte.ALIGN_LEFT, "Telf. 900000000 - 600000000", 130, 740, 0)
            secondcb.SetFontAndSize(FontFactory.GetFont(FontFactory.HELVETICA_BOLD, 12, iTextSharp.text.Font.NORMAL).BaseFont, 24)
            secondcb.ShowTextAligned(iTextSharp.text.pdf.PdfContentByte.ALIGN_LEFT, "  Factura", 250, 695, 0)
            secondcb.SetFontAndSize(FontFactory.GetFont(FontFactory.HELVETICA_BOLD, 12, iTextSharp.text.Font.NORMAL).BaseFont, 10)
            ' NumFacPDF and the customer fields below are read each time a page starts, so they
            ' must be set before the first page opens.
            secondcb.ShowTextAligned(iTextSharp.text.pdf.PdfContentByte.ALIGN_LEFT, "Factura nº " & NumFacPDF, 475, 720, 0)
            secondcb.ShowTextAligned(iTextSharp.text.pdf.PdfContentByte.ALIGN_LEFT, "Fecha " & todaysfechatexto, 475, 700, 0)
            secondcb.SetFontAndSize(FontFactory.GetFont(FontFactory.HELVETICA_BOLD, 12, iTextSharp.text.Font.NORMAL).BaseFont, 8)
            secondcb.ShowTextAligned(iTextSharp.text.pdf.PdfContentByte.ALIGN_LEFT, "Facturar a ", 30, 680, 0)
            secondcb.SetFontAndSize(FontFactory.GetFont(FontFactory.HELVETICA_BOLD, 12, iTextSharp.text.Font.NORMAL).BaseFont, 8)
            secondcb.ShowTextAligned(iTextSharp.text.pdf.PdfContentByte.ALIGN_LEFT, NomcliPDF, 90, 680, 0)
            secondcb.ShowTextAligned(iTextSharp.text.pdf.PdfContentByte.ALIGN_LEFT, DNIPDF, 90, 670, 0)
            secondcb.ShowTextAligned(iTextSharp.text.pdf.PdfContentByte.ALIGN_LEFT, direccionPDF, 90, 660, 0)
            secondcb.ShowTextAligned(iTextSharp.text.pdf.PdfContentByte.ALIGN_LEFT, LocPDF, 90, 650, 0)
            secondcb.SetFontAndSize(FontFactory.GetFont(FontFactory.TIMES_ITALIC, 12, iTextSharp.text.Font.NORMAL).BaseFont, 20)
            secondcb.ShowTextAligned(iTextSharp.text.pdf.PdfContentByte.ALIGN_LEFT, "¡¡ Gracias por su visita !!", 32, 160, 0)
            secondcb.EndText()


            'pie
            Dim thirsecondcb As iTextSharp.text.pdf.PdfContentByte = writer.DirectContent
            thirsecondcb.BeginText()
            thirsecondcb.SetFontAndSize(FontFactory.GetFont(FontFactory.HELVETICA, 12, iTextSharp.text.Font.ITALIC, CMYKColorBLUEEDS).BaseFont, 6)
            thirsecondcb.ShowTextAligned(iTextSharp.text.pdf.PdfContentByte.ALIGN_LEFT, "Según lo dispuesto en la normativa de protección de datos de carácter personal, se le informa de que sus datos serán tratados e incorporados en una actividad de tratamiento, cuya finalidad es gestionar",
                                                                         32, 95, 0)
            thirsecondcb.ShowTextAligned(iTextSharp.text.pdf.PdfContentByte.ALIGN_LEFT, "la relación contractual. La legitimación para el tratamiento de sus datos es la ejecución de un contrato o medidas precontractuales.",
                                                                        32, 87, 0)
            thirsecondcb.ShowTextAligned(iTextSharp.text.pdf.PdfContentByte.ALIGN_LEFT, "Los datos proporcionados se conservarán durante el tiempo necesario para cumplir con las exigencias legales y para determinar las posibles responsabilidades que se pudieran derivar de dicha " &
                                                                       " finalidad", 32, 79, 0)
            thirsecondcb.ShowTextAligned(iTextSharp.text.pdf.PdfContentByte.ALIGN_LEFT, "y del tratamiento de los datos. No se cederán datos a terceros, salvo obligación legal, y usted tiene derecho a presentar una reclamación ante la Agencia Española de Protección de Datos (www.aepd.es).",
                                                                       32, 71, 0)
            thirsecondcb.ShowTextAligned(iTextSharp.text.pdf.PdfContentByte.ALIGN_LEFT, "Para el ejercicio de sus derechos de acceso, rectificación o supresión, limitación de su tratamiento, portabilidad y/u oposición podrá dirigirse al responsable del tratamiento:ENTIDAD TITULAR DEL",
                                                                       32, 63, 0)
            thirsecondcb.ShowTextAligned(iTextSharp.text.pdf.PdfContentByte.ALIGN_LEFT, "ALBERGUE MONTE CLARO, Calle Ejemplo S/n, 00000 Villaejemplo (Provincia) o info@monteclaro.example. Delegado de protección de datos: dpd@consultora.example",
                                                                       32, 55, 0)
            ' VERSIONsght and PDFPorrah are shared values read at each page start.
            thirsecondcb.ShowTextAligned(iTextSharp.text.pdf.PdfContentByte.ALIGN_LEFT, "Documento gestionado automáticamente por Gestión-Hospedería(" & VERSIONsght & ")", 32, 45, 0)
            thirsecondcb.ShowTextAligned(iTextSharp.text.pdf.PdfContentByte.ALIGN_LEFT, "Número de documento: " & PDFPorrah, 32, 37, 0)
            thirsecondcb.ShowTextAligned(iTextSharp.text.pdf.PdfContentByte.ALIGN_LEFT, "Albergue Monte Claro", 32, 29, 0)

            thirsecondcb.SetFontAndSize(FontFactory.GetFont(FontFactory.HELVETICA, 12, iTextSharp.text.Font.NORMAL).BaseFont, 8)
            thirsecondcb.SetColorFill(iTextSharp.text.BaseColor.BLACK)
            ' writer.PageNumber is the number of the page being started, centred at x 550.
            thirsecondcb.ShowTextAligned(iTextSharp.text.pdf.PdfContentByte.ALIGN_CENTER, "Página: " & writer.PageNumber, 550, 25, 0)
            ' Lists each payment method with a positive amount in a fixed order, joined by commas;
            ' for example, cash 20 and card 30 give "Efectivo , Tarjeta ". With no positive
            ' amount, the label is followed by nothing.
            Dim tipopago As String = ""
            If LasVariables.Efectivofac > 0 Then
                tipopago = "Efectivo "
            End If

            If LasVariables.Tarjetafac > 0 Then
                If tipopago = "" Then
                    tipopago = "Tarjeta "
                Else tipopago = tipopago & ", Tarjeta "
                End If

            End If
            If LasVariables.Bizumfac > 0 Then
                If tipopago = "" Then
                    tipopago = "Bizum "
                Else tipopago = tipopago & ", Bizum "
                End If

            End If
            If LasVariables.Transffac > 0 Then
                If tipopago = "" Then
                    tipopago = "Transferencia "
                Else tipopago = tipopago & ", Transferencia "
                End If

            End If
            thirsecondcb.ShowTextAligned(iTextSharp.text.pdf.PdfContentByte.ALIGN_LEFT, "Forma de pago: " & tipopago, 32, 120, 0)
            thirsecondcb.SetFontAndSize(FontFactory.GetFont(FontFactory.HELVETICA, 12, iTextSharp.text.Font.NORMAL).BaseFont, 12)
            ' Facobserva is drawn at size 12, just above the payment line.
            thirsecondcb.ShowTextAligned(iTextSharp.text.pdf.PdfContentByte.ALIGN_LEFT, Facobserva, 32, 133, 0)
            thirsecondcb.EndText()


            ' añadir logo
            varlogo = iTextSharp.text.Image.GetInstance(ImagenEnBytes(My.Resources.Logo, System.Drawing.Imaging.ImageFormat.Png))
            varlogo.SetAbsolutePosition(24, 730)
            varlogo.ScalePercent(15)
            document.Add(varlogo)

        End Sub

        Public Overrides Sub OnCloseDocument(writer As iTextSharp.text.pdf.PdfWriter, document As iTextSharp.text.Document)
            ' This is cleared once the document is closed, so every page of it shows the document
            ' number.
            PDFPorrah = ""
        End Sub

    End Class
    Partial Public Class CClassPDFPagefacfS
        Inherits iTextSharp.text.pdf.PdfPageEventHelper

    End Class
End Class
