' Lets the user change the billing data of one selected normal invoice through a modal dialog and
' then reloads the invoice grid, with a page event class that stamps fixed content on each page of
' an invoice PDF. The reload builds one SQL text with five UNION ALL branches: normal invoices
' with and without a client, corrective invoices with and without a client tied to a paid invoice,
' and corrective invoices with no linked invoice. WHERE fragments are picked from the date, name,
' reservation and invoice-number boxes, and values go in as parameters. The page event reads
' module-level values such as numfac1, NomcliPDF and Efectivofac, so they must be set before pages
' are written.
Imports System
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports ClosedXML.Excel
Imports System.Net.Mail
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Drawing.Text
Imports iTextSharp.text
Imports iTextSharp.text.error_messages.MessageLocalization
Imports iTextSharp.text.pdf
Imports System.IO.File
Imports System.Security.AccessControl


Partial Public Class ControlFacturas
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Puts the caret at the start of the mask on click, so typed digits fill the date from its
    ''' first position.
    ''' </summary>
    Private Sub MaskedTextBoxfinbuscf_Click(sender As Object, e As EventArgs) Handles MaskedTextBoxfinbuscf.Click
        MaskedTextBoxfinbuscf.SelectionStart = 0
    End Sub

    Private Sub MaskedTextBoxinibuscf_Click(sender As Object, e As EventArgs) Handles MaskedTextBoxinibuscf.Click
        MaskedTextBoxinibuscf.SelectionStart = 0
    End Sub

    ''' <summary>
    ''' Limits the combo box text spliced into the SQL to these nine operators, because only the
    ''' date values travel as parameters. Any other text, including an empty one, returns False and
    ''' cancels the search.
    ''' </summary>
    Private Function EsOperadorComparacion(texto As String) As Boolean
        Select Case texto
            Case "=", "<", ">", "<=", ">=", "<>", "!=", "!<", "!>"
                Return True
        End Select
        Return False
    End Function
    Private Sub ControlFacturas_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Fills the start date with the current date and time converted to text, so the first
        ' search is limited to dates from today onward.
        MaskedTextBoxinibuscf.Text = Date.Now


    End Sub

    ''' <summary>
    ''' Runs in this order: confirm, check that exactly one normal invoice is selected, open
    ''' DatosFacturaCD, then re-query the grid with the current filters so the changed data shows.
    ''' </summary>
    Private Sub PictureBoxCD_Click(sender As Object, e As EventArgs) Handles PictureBoxCD.Click
        Dim Respuesta As MsgBoxResult
        Respuesta = MsgBox("¿Seguro que quieres cambiar los datos de facturación la factura?. Para cambiarlos la factura no tiene que haber sido entregada al cliente", MsgBoxStyle.YesNo, "¿Cambiar datos?")

        If Respuesta = MsgBoxResult.No Then
            MsgBox("Cambio datos cancelado")
            Exit Sub
        End If

        Dim xxl As Integer = 0
        For Each h1 As DataGridViewRow In DataGridViconfac.SelectedRows
            xxl = xxl + 1
        Next

        Dim contada As Integer = 0
        Dim ForPagNem As String
        ForPagNem = ""
        Dim NumFac3d As String
        Dim IdCliente4d As String
        Dim Reserva4d As String

        ForPagNem = ""
        NumFac3d = ""
        IdCliente4d = ""
        Reserva4d = ""

        ' Keeps the values of the last selected row while counting the rows, so the count checks
        ' below decide whether those values are used.
        For Each x1 As DataGridViewRow In DataGridViconfac.SelectedRows
            ForPagNem = Trim(x1.Cells("Nº Factura").Value)
            NumFac3d = Trim(ForPagNem)
            SQLHABdfd = Trim(x1.Cells("IDCliente").Value)
            Dato4d = Trim(x1.Cells("Reserva").Value)
            contada = contada + 1
        Next

        If contada = 0 Then
            MsgBox("No hay factura seleccionada. Operación cancelada", MsgBoxStyle.Critical)
            Exit Sub
        End If
        If contada > 1 Then
            MsgBox("Hay mas de una factura seleccionada. Operación cancelada", MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' The grid shows numbers with an "F" or "R" prefix; for example "R45" gives "R" and is
        ' rejected, while "F123" passes.
        ForPagNem = Mid(ForPagNem, 1, 1)
        If ForPagNem = "R" Then
            MsgBox("Solo facturas normales, no rectificativas. Operación cancelada", MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' Strips the one-letter prefix, taking up to nine digits: "F123" becomes "123", which is
        ' stored in Dato1d before the dialog opens.
        NumFac3d = Mid(NumFac3d, 2, 9).Trim
        Dato1d = ""
        Dato1d = NumFac3d
        ' ShowDialog blocks, so the grid reload below runs only after the dialog closes, whatever
        ' result it returns.
        DatosFacturaCD.ShowDialog()
        Dim Anula As String
        Anula = ""
        Dim w33 As String
        Dim F11 As String
        Dim sql As String
        Dim FechaF As String
        Dim w1 As String
        Dim FechabRC As String
        Dim busnomF As String
        Dim busnomR As String
        Dim IdCliR As String
        Dim F1R As String
        Dim ConsultaR As String
        Dim NumreF As String
        Dim idresF As String
        w33 = ""
        F11 = ""
        Anula = ""
        F1R = ""


        ' Default filter for normal invoices: the first ten characters of today's date text, so
        ' only invoices from today onward show unless the date boxes replace it.
        sql = " and FACFECHA >= '" & Mid(Date.Now, 1, 10) & "'"
        w33 = ""
        F11 = ""
        w1 = ""
        FechabRC = ""
        busnomF = ""
        busnomR = ""
        IdCliR = ""
        F1R = ""
        ' Same today-onward default for the corrective-invoice branches.
        ConsultaR = " and FACRFECHA >= '" & Mid(Date.Now, 1, 10) & "'"
        NumreF = ""
        idresF = ""


        ' Only a trimmed text of more than four characters counts as a start date. When it is
        ' blank, FechaF and FechabRC stay Nothing and join into the SQL as empty text.
        If Len(MaskedTextBoxinibuscf.Text.Trim) > 4 Then
            If Not EsOperadorComparacion(ComboBoxrtcontrolgr.Text.Trim) Then
                MsgBox("Operador de comparación de fecha no válido. Operación cancelada", MsgBoxStyle.Critical)
                Exit Sub
            End If
            ' With operator ">=", this adds " and FACFECHA >= @fini", and the today default in sql
            ' is dropped.
            FechaF = " and FACFECHA " & ComboBoxrtcontrolgr.Text.Trim & " @fini"
            sql = ""
            FechabRC = " and FACRFECHA " & ComboBoxrtcontrolgr.Text.Trim & " @fini"
            ConsultaR = ""
        End If


        ' End-date filter, checked on its own operator combo box, so the two dates can use
        ' different comparisons.
        If Len(MaskedTextBoxfinbuscf.Text.Trim) > 4 Then
            If Not EsOperadorComparacion(ComboBoxrtcontrolgrs.Text.Trim) Then
                MsgBox("Operador de comparación de fecha no válido. Operación cancelada", MsgBoxStyle.Critical)
                Exit Sub
            End If

            ' The end-date filter reaches normal invoices in every case and replaces the default.
            ' Corrective invoices get F1R in every case.
            Anula = " and FACFECHA " & ComboBoxrtcontrolgrs.Text.Trim & " @ffin"
            sql = ""

            ' An empty ConsultaR means the start-date block ran. Otherwise the corrective
            ' today-onward default is removed, so with only an end date the corrective range is
            ' everything up to @ffin.
            If ConsultaR = "" Then
                If FechabRC = "" Then
                    F1R = "and  FACRFECHA " & ComboBoxrtcontrolgrs.Text.Trim & " @ffin"
                Else
                    F1R = " and FACRFECHA " & ComboBoxrtcontrolgrs.Text.Trim & " @ffin"
                End If
            Else
                F1R = " and FACRFECHA " & ComboBoxrtcontrolgrs.Text.Trim & " @ffin"
                ConsultaR = ""
            End If

        End If


        ' The name is matched against first name plus both surnames joined with spaces, as a
        ' substring through LIKE with @nom.
        If Not TextBoxNomBuscf.Text.Trim = "" Then

            busnomF = " and rtrim(USNOMBRE) + ' ' + rtrim(USAPELLIDO1) + ' ' + rtrim(USAPELLIDO2) like '%' + @nom + '%'"

            ' Combined with the "FACIDCLIENTE = 0" already in the no-client branch, this yields no
            ' rows there, so a name search returns only invoices that have a client; IdCliR does
            ' the same for corrective invoices.
            w33 = " and FACIDCLIENTE <> 0"
            busnomR = " and rtrim(USNOMBRE) + ' ' + rtrim(USAPELLIDO1) + ' ' + rtrim(USAPELLIDO2) like '%' + @nom + '%'"
            IdCliR = " and FACRIDCLIENTE <> 0"
        End If

        ' A reservation number of more than one character drops all today-onward defaults and the
        ' corrective end-date fragment. The FechaF, Anula and FechabRC date fragments still apply.
        If Len(TextBoxnumres.Text.Trim) > 1 Then
            idresF = " and FACIDRESERVA = @res"

            NumreF = " and FACRIDRESERVA = @res"
            F1R = ""
            ConsultaR = ""
            sql = ""

        End If

        ' Writes to the same variables as the reservation filter, so when both boxes are filled
        ' the invoice-number filter wins.
        If Len(TextBoxbusnfac.Text.Trim) > 1 Then
            idresF = " and FACNUM = @fac"

            NumreF = " and FACRNUM = @fac"
            F1R = ""
            ConsultaR = ""
            sql = ""

        End If

        ' If Open throws, the exception is discarded and the State check below shows the
        ' connection message instead.
        Dim conexionFA960 As SqlConnection = New SqlConnection(CadenaConexionPrivaviaH)
        Try
            conexionFA960.Open()
        Catch ex As Exception
        End Try
        If conexionFA960.State = ConnectionState.Open Then
            Cursor = Cursors.WaitCursor


            Dim consultaFA960 As String

            ' Every branch returns the same columns in the same order, as UNION ALL requires;
            ' corrective branches fill payment and tax-split columns with zeros. The third and
            ' fourth branches left join FACTURAS but require FACPAGADA = 'S', so they keep only
            ' corrective invoices tied to a paid invoice. The last branch takes corrective
            ' invoices with FACRNUMFAC = '0' and shows reservation 0. Rows sort by the prefixed
            ' number as text, so "F" rows come before "R" rows, and "F10" sorts before "F9".
            consultaFA960 = "SELECT 'F' + trim(CAST(FACNUM AS char)) as 'Nº Factura',USDNI AS 'NIF',CASE WHEN usempresa IS NULL OR usempresa = '' THEN rtrim(USNOMBRE) + ' ' + rtrim(USAPELLIDO1) + ' ' + rtrim(USAPELLIDO2) ELSE usempresa END AS nombre,FACIDRESERVA as Reserva
          ,FACFECHA as 'Fecha Factura'
          ,FACSUBTOTAL as 'Base imponible'
          ,FACIVA as IVA
          ,FACTOTAL as Total
          ,case FACSIMPIFICADA
	      when 0 then 'Normal'
	      when 1 then 'Simplificada'
          when 2 then 'Normal manual'
          when 3 then 'Simplificada manual'
	      end as Tipo_Factura
		  
          ,FACEFECTIVO as Efectivo
          ,FACTARJETA as Tarjeta
          ,FACTRANSFERENCIA as Transferencia
          ,FACBIZUM as Bizum,FACPAGADA as Pagada
	      ,FACFECHAACCION as 'Fecha acción'
	      ,EMNOMBRE as 'Realizada por', '0' as Factura_asociada,FACIDCLIENTE as IDCliente,FACCAMBIADODATOS AS CD,FACQUIENCAMBIADATOS as QuienCD,'' as Porque,FACOBSERVACION
        ,FACSUBTOTAL10,FACIVA10,FACTOTAL10,FACSUBTOTAL21,FACIVA21,FACTOTAL21,FACSUBTOTALX,FACIVAX,FACTOTALX
        FROM SHERCOGESTIONHOTEL.dbo.FACTURAS
        inner join CLIENTES on USID = FACIDCLIENTE
        inner join EMPLEADOS on FACEMPLEADO = EMID
		left join RESERVAS on RESID = FACIDRESERVA
         WHERE FACPAGADA = 'S' " & sql & " " & FechaF & " " & Anula & " " & w1 & " " & busnomF & " " & idresF & "    

        union all

        SELECT 'F' + trim(CAST(FACNUM AS char)) as 'Nº Factura','' AS 'NIF','' as nombre,FACIDRESERVA as Reserva
          ,FACFECHA as 'Fecha Factura'
          ,FACSUBTOTAL as 'Base imponible'
          ,FACIVA as IVA
          ,FACTOTAL as Total
          ,case FACSIMPIFICADA
	      when 0 then 'Normal'
	      when 1 then 'Simplificada'
          when 2 then 'Normal manual'
          when 3 then 'Simplificada manual'
	      end as Tipo_Factura
		  
          ,FACEFECTIVO as Efectivo
          ,FACTARJETA as Tarjeta
          ,FACTRANSFERENCIA as Transferencia
          ,FACBIZUM as Bizum,FACPAGADA as Pagada
	      ,FACFECHAACCION as 'Fecha acción'
	      ,EMNOMBRE as 'Realizada por', '0' as Factura_asociada,FACIDCLIENTE as IDCliente,FACCAMBIADODATOS AS CD,FACQUIENCAMBIADATOS as QuienCD,'' as Porque,FACOBSERVACION
         ,FACSUBTOTAL10,FACIVA10,FACTOTAL10,FACSUBTOTAL21,FACIVA21,FACTOTAL21,FACSUBTOTALX,FACIVAX,FACTOTALX
        FROM SHERCOGESTIONHOTEL.dbo.FACTURAS
        inner join EMPLEADOS on FACEMPLEADO = EMID
		left join RESERVAS on RESID = FACIDRESERVA
          WHERE FACPAGADA = 'S'  " & sql & " " & FechaF & " " & Anula & " " & w1 & " " & w33 & " " & idresF & " and FACIDCLIENTE = 0

        UNION ALL

        SELECT  'R' + trim(CAST(FACRNUM AS char)) as 'Nº Factura',USDNI AS 'NIF',CASE WHEN usempresa IS NULL OR usempresa = '' THEN rtrim(USNOMBRE) + ' ' + rtrim(USAPELLIDO1) + ' ' + rtrim(USAPELLIDO2) ELSE usempresa END AS nombre,FACRIDRESERVA as Reserva
          ,FACRFECHA as 'Fecha Factura'
          ,FACrSUBTOTAL as 'Base imponible'
          ,FACrIVA as IVA
          ,FACRTOTAL as Total
          ,case FACRSIMPIFICADA
	      when 0 then 'Normal'
	      when 1 then 'Simplificada'
          when 2 then 'Normal manual'
          when 3 then 'Simplificada manual'
	      end as Tipo_Factura
		  
          ,0  as Efectivo
          ,0  as Tarjeta
          ,0  as Transferencia
          ,0  as Bizum,'S' as Pagada
	      ,FACRFECHAACCION as 'Fecha acción'
	      ,EMNOMBRE as 'Realizada por', FACRNUMFAC as Factura_asociada,FACRIDCLIENTE as IDCliente,'N' AS CD,'' as QuienCD,'' as Porque,'' as FACOBSERVACION
          ,0 as FACSUBTOTAL10,0 as FACIVA10,0 as FACTOTAL10,0 as FACSUBTOTAL21,0 as FACIVA21,0 as FACTOTAL21,0 as FACSUBTOTALX,0 as FACIVAX,0 as FACTOTALX
        FROM SHERCOGESTIONHOTEL.dbo.FACTURASRECTIFICATIVAS
        inner join CLIENTES on USID = FACRIDCLIENTE
        inner join EMPLEADOS on FACREMPLEADO = EMID
		left join RESERVAS on RESID = FACRIDRESERVA
         left join FACTURAS on FACRNUMFAC = FACNUM 
         WHERE FACPAGADA = 'S'  " & ConsultaR & " " & FechabRC & " " & F1R & " " & F11 & " " & busnomR & " " & NumreF & "         

        union all

        SELECT 'R' + trim(CAST(FACRNUM AS char)) as 'Nº Factura','' AS 'NIF','' as nombre,FACRIDRESERVA as Reserva
          ,FACRFECHA as 'Fecha Factura'
          ,FACRSUBTOTAL as 'Base imponible'
          ,FACRIVA as IVA
          ,FACRTOTAL as Total
          ,case FACRSIMPIFICADA
	      when 0 then 'Normal'
	      when 1 then 'Simplificada'
          when 2 then 'Normal manual'
          when 3 then 'Simplificada manual'
	      end as Tipo_Factura
		   
          ,0  as Efectivo
          ,0  as Tarjeta
          ,0  as Transferencia
          ,0  as Bizum,'S' as Pagada
	      ,FACRFECHAACCION as 'Fecha acción'
	      ,EMNOMBRE as 'Realizada por', FACRNUMFAC as Factura_asociada,FACRIDCLIENTE as IDCliente,'N' AS CD,'' as QuienCD,'' as Porque,'' as FACOBSERVACION
         ,0 as FACSUBTOTAL10,0 as FACIVA10,0 as FACTOTAL10,0 as FACSUBTOTAL21,0 as FACIVA21,0 as FACTOTAL21,0 as FACSUBTOTALX,0 as FACIVAX,0 as FACTOTALX
        FROM SHERCOGESTIONHOTEL.dbo.FACTURASRECTIFICATIVAS
        inner join EMPLEADOS on FACREMPLEADO = EMID
		left join RESERVAS on RESID = FACRIDRESERVA
         left join FACTURAS on FACRNUMFAC = FACNUM
          WHERE FACPAGADA = 'S'  " & ConsultaR & " " & FechabRC & " " & F1R & " " & F11 & " " & IdCliR & " " & NumreF & " and FACRIDCLIENTE = 0
        
        UNION ALL

        SELECT  'R' + trim(CAST(FACRNUM AS char)) as 'Nº Factura',USDNI AS 'NIF',CASE WHEN usempresa IS NULL OR usempresa = '' THEN rtrim(USNOMBRE) + ' ' + rtrim(USAPELLIDO1) + ' ' + rtrim(USAPELLIDO2) ELSE usempresa END AS nombre,0 as Reserva
          ,FACRFECHA as 'Fecha Factura'
          ,FACrSUBTOTAL as 'Base imponible'
          ,FACrIVA as IVA
          ,FACRTOTAL as Total
          ,case FACRSIMPIFICADA
	      when 0 then 'Normal'
	      when 1 then 'Simplificada'
          when 2 then 'Normal manual'
          when 3 then 'Simplificada manual'
	      end as Tipo_Factura
		  
          ,0  as Efectivo
          ,0  as Tarjeta
          ,0  as Transferencia
          ,0  as Bizum,'S' as Pagada
	      ,FACRFECHAACCION as 'Fecha acción'
	      ,EMNOMBRE as 'Realizada por', 0 as Factura_asociada,FACRIDCLIENTE as IDCliente,'N' AS CD,'' as QuienCD,FACRPORQUE as Porque,'' as FACOBSERVACION
          ,0 as FACSUBTOTAL10,0 as FACIVA10,0 as FACTOTAL10,0 as FACSUBTOTAL21,0 as FACIVA21,0 as FACTOTAL21,0 as FACSUBTOTALX,0 as FACIVAX,0 as FACTOTALX
        FROM SHERCOGESTIONHOTEL.dbo.FACTURASRECTIFICATIVAS
        inner join CLIENTES on USID = FACRIDCLIENTE
        inner join EMPLEADOS on FACREMPLEADO = EMID
		WHERE  FACRID > 0   " & ConsultaR & " " & FechabRC & " " & F1R & " " & F11 & " " & busnomR & " " & NumreF & "   and FACRNUMFAC = '0' 
        order by 'Nº Factura'"

            ' All five parameters are added on every run, even when the chosen fragments do not
            ' use them, so any combination of fragments finds its placeholders. Each is sent as
            ' the trimmed box text.
            Dim comando As SqlCommand = New SqlCommand(consultaFA960, conexionFA960)
            comando.Parameters.AddWithValue("@fini", MaskedTextBoxinibuscf.Text.Trim)
            comando.Parameters.AddWithValue("@ffin", MaskedTextBoxfinbuscf.Text.Trim)
            comando.Parameters.AddWithValue("@nom", TextBoxNomBuscf.Text.Trim)
            comando.Parameters.AddWithValue("@res", TextBoxnumres.Text.Trim)
            comando.Parameters.AddWithValue("@fac", TextBoxbusnfac.Text.Trim)
            Dim da As SqlDataAdapter = New SqlDataAdapter(comando)
            Dim dt As DataTable = New DataTable()

            ' Allows 100 seconds for the five-branch query before Fill fails into the Catch below.
            comando.CommandTimeout = 100
            Try
                da.Fill(dt)

            Catch ex As Exception
                ' Resets the cursor and closes the connection before leaving, because the normal
                ' close at the end of this block is skipped on this path.
                MsgBox("No se ha podido obtenerlas reservas" + ControlChars.Lf + ex.Message, MsgBoxStyle.Critical)
                Me.Cursor = Cursors.Default
                conexionFA960.Close()
                Exit Sub
            End Try

            DataGridViconfac.DefaultCellStyle.WrapMode = DataGridViewTriState.[True]

            DataGridViconfac.RowsDefaultCellStyle.BackColor = Color.LightGray
            DataGridViconfac.AlternatingRowsDefaultCellStyle.BackColor = Color.White
            DataGridViconfac.DataSource = dt

            ' Colours the number cell per row after binding: orange for corrective ("R") numbers,
            ' green with white text for the rest.
            For Each x As DataGridViewRow In DataGridViconfac.Rows
                If Mid(x.Cells("Nº Factura").Value, 1, 1) = "R" Then
                    x.Cells("Nº Factura").Style.BackColor = Color.Orange
                Else
                    x.Cells("Nº Factura").Style.BackColor = Color.ForestGreen
                    x.Cells("Nº Factura").Style.ForeColor = Color.White
                End If
            Next

            Me.Cursor = Cursors.Default

            conexionFA960.Close()

        Else
            MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical)
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Only clears the filter boxes; the grid keeps its rows until the next search, which then
    ''' falls back to the today-onward defaults.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        MaskedTextBoxinibuscf.Text = ""
        MaskedTextBoxfinbuscf.Text = ""
        TextBoxNomBuscf.Text = ""
        TextBoxnumres.Text = ""
        TextBoxbusnfac.Text = ""


    End Sub
    ''' <summary>
    ''' Opens ModFactura as a modal dialog.
    ''' </summary>
    Private Sub PictureBox5_Click(sender As Object, e As EventArgs) Handles PictureBox5.Click
        ModFactura.ShowDialog()
    End Sub
End Class


''' <summary>
''' Page event for iTextSharp, attached to a PdfWriter, that draws the invoice header, client block,
''' legal footer, payment method and logo each time a page starts.
''' </summary>
Public Class CClassPDFPagefacimpco
    Inherits PdfPageEventHelper

    ''' <summary>
    ''' Coordinates are in PDF points from the bottom-left corner, so a y value of 780 is near the
    ''' top of the page and 25 near the bottom.
    ''' </summary>
    Public Overrides Sub OnStartPage(writer As PdfWriter, document As Document)

        Dim headerImage As iTextSharp.text.Image
        Dim bgColor As New BaseColor(0, 74, 75)
        Dim mainFont As Font

        mainFont = FontFactory.GetFont("Helvetica", 8, Font.NORMAL, bgColor)
        Dim fdia As String
        ' Takes the first ten characters of the current date text.
        fdia = Mid(Date.Now, 1, 10)

        Dim cb1 = writer.DirectContent
        With cb1
            .BeginText()
            .SetFontAndSize(FontFactory.GetFont("Helvetica-Bold", 12, Font.NORMAL).BaseFont, 10)
            .SetColorFill(BaseColor.BLACK)
            .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Alojamiento Los Olmos", 130.0F, 780.0F, 0.0F)
            .SetFontAndSize(FontFactory.GetFont("Helvetica-Bold", 12, Font.NORMAL).BaseFont, 8)
            .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "CIF R0000000A", 130.0F, 770.0F, 0.0F)
            .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Calle Mayor 1", 130.0F, 760.0F, 0.0F)
            .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "00000 Villaejemplo (Provincia)", 130.0F, 750.0F, 0.0F)
            .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Telf. 900000000 - 600000000", 130.0F, 740.0F, 0.0F)
            .SetFontAndSize(FontFactory.GetFont("Helvetica-Bold", 12, Font.NORMAL).BaseFont, 24)
            .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Factura", 250.0F, 695.0F, 0.0F)
            .SetFontAndSize(FontFactory.GetFont("Helvetica-Bold", 12, Font.NORMAL).BaseFont, 10)
            ' numfac1 and fechafac1 are read from shared state, so they must be set before the
            ' first page of the document is created.
            .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Factura nº " & numfac1, 475.0F, 720.0F, 0.0F)

            .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Fecha " & Mid(fechafac1, 1, 10), 475.0F, 700.0F, 0.0F)

            .SetFontAndSize(FontFactory.GetFont("Helvetica-Bold", 12, Font.NORMAL).BaseFont, 8)
            .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Facturar a ", 30.0F, 680.0F, 0.0F)
            .SetFontAndSize(FontFactory.GetFont("Helvetica-Bold", 12, Font.NORMAL).BaseFont, 8)
            .ShowTextAligned(PdfContentByte.ALIGN_LEFT, NomcliPDF, 90.0F, 680.0F, 0.0F)
            .ShowTextAligned(PdfContentByte.ALIGN_LEFT, DNIPDF, 90.0F, 670.0F, 0.0F)
            .ShowTextAligned(PdfContentByte.ALIGN_LEFT, direccionPDF, 90.0F, 660.0F, 0.0F)
            .ShowTextAligned(PdfContentByte.ALIGN_LEFT, LocPDF, 90.0F, 650.0F, 0.0F)

            .SetFontAndSize(FontFactory.GetFont("Times-Italic", 12, Font.NORMAL).BaseFont, 20)
            .ShowTextAligned(PdfContentByte.ALIGN_LEFT, "¡¡ Gracias por su visita !!", 30.0F, 170.0F, 0.0F)

            ' Clears the client fields once they are drawn, so later pages of the same document
            ' show an empty client block, and the next document must set them again.
            NomcliPDF = ""
            DNIPDF = ""
            direccionPDF = ""
            LocPDF = ""

            .EndText()
        End With

        ' Uses the same direct content layer as above, in a second text block for the footer.
        Dim cb As PdfContentByte = writer.DirectContent

        cb.BeginText()
        cb.SetFontAndSize(FontFactory.GetFont("Helvetica", 12, Font.ITALIC, bgColor).BaseFont, 6)

        cb.ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Según lo dispuesto en la normativa de protección de datos de carácter personal, se le informa de que sus datos serán tratados e incorporados en una actividad de tratamiento, cuya finalidad es gestionar", 32.0F, 95.0F, 0.0F)
        cb.ShowTextAligned(PdfContentByte.ALIGN_LEFT, "la relación contractual. La legitimación para el tratamiento de sus datos es la ejecución de un contrato o medidas precontractuales.", 32.0F, 87.0F, 0.0F)

        cb.ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Los datos proporcionados se conservarán durante el tiempo necesario para cumplir con las exigencias legales y para determinar las posibles responsabilidades que se pudieran derivar de dicha  finalidad", 32.0F, 79.0F, 0.0F)
        cb.ShowTextAligned(PdfContentByte.ALIGN_LEFT, "y del tratamiento de los datos. No se cederán datos a terceros, salvo obligación legal, y usted tiene derecho a presentar una reclamación ante la Agencia Española de Protección de Datos (www.aepd.es).", 32.0F, 71.0F, 0.0F)
        cb.ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Para el ejercicio de sus derechos de acceso, rectificación o supresión, limitación de su tratamiento, portabilidad y/u oposición podrá dirigirse al responsable del tratamiento:FUNDACIÓN", 32.0F, 63.0F, 0.0F)
        cb.ShowTextAligned(PdfContentByte.ALIGN_LEFT, "LOS OLMOS, Calle Mayor 1, 00000 Villaejemplo (Provincia) o contacto@alojamiento.example. Delegado de protección de datos: dpd@proteccion.example", 32.0F, 55.0F, 0.0F)

        cb.ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Documento gestionado automáticamente por Gestión-Hospedería(" & VERSIONsght & ")", 32.0F, 45.0F, 0.0F)

        cb.ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Número de documento: " & PDFPorrah, 32.0F, 37.0F, 0.0F)
        cb.ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Alojamiento Los Olmos", 32.0F, 29.0F, 0.0F)

        cb.SetFontAndSize(FontFactory.GetFont("Helvetica", 12, Font.NORMAL).BaseFont, 8)
        cb.SetColorFill(BaseColor.BLACK)
        ' writer.PageNumber is the number of the page just started, printed centred at the bottom
        ' right.
        cb.ShowTextAligned(PdfContentByte.ALIGN_CENTER, "Página: " & writer.PageNumber, 550.0F, 25.0F, 0.0F)


        ' Builds the list in a fixed order (cash, card, Bizum, transfer) from the amounts above
        ' zero. For example, cash 50 and card 20 give "Efectivo , Tarjeta ", and no positive
        ' amount gives an empty method.
        Dim formapago As String
        formapago = ""
        If Efectivofac > 0 Then
            formapago = "Efectivo "
        End If
        If Tarjetafac > 0 Then
            If formapago = "" Then
                formapago = "Tarjeta "
            Else
                formapago = formapago & ", " & "Tarjeta "
            End If
        End If
        If Bizumfac > 0 Then
            If formapago = "" Then
                formapago = "Bizum "
            Else
                formapago = formapago & ", " & "Bizum "
            End If
        End If

        If Transffac > 0 Then
            If formapago = "" Then
                formapago = "Transferencia "
            Else
                formapago = formapago & ", " & "Transferencia "
            End If
        End If

        ' The payment line reuses the footer's small italic font, because the font is only changed
        ' afterwards for the observation line.
        cb.ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Forma de pago: " & formapago, 32.0F, 150.0F, 0.0F)

        cb.SetFontAndSize(FontFactory.GetFont("Helvetica", 12, Font.NORMAL).BaseFont, 12)
        cb.ShowTextAligned(PdfContentByte.ALIGN_LEFT, Facobserva, 32.0F, 133.0F, 0.0F)

        cb.EndText()

        ' Clears the document number after drawing it, so any page started later shows "Número de
        ' documento: " with nothing after it unless the value is set again.
        PDFPorrah = ""


        ' Converts the embedded logo resource to PNG bytes for iTextSharp. It is placed at an
        ' absolute position near the top left at 40% scale and added again on every page start.
        headerImage = iTextSharp.text.Image.GetInstance(ImagenEnBytes(My.Resources.logocruzg2, Imaging.ImageFormat.Png))
        headerImage.SetAbsolutePosition(24, 710)
        headerImage.ScalePercent(40)
        document.Add(headerImage)
    End Sub

End Class
