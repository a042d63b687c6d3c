Imports System.Data.SqlClient
''' <summary>
''' Issues the corrective invoice of invoice elnumfacrec (total elprecfacrec), chosen in Control
''' Facturas or Control Facturas Gestoría. The row in FACTURASRECTIFICATIVAS cancels the whole
''' invoice: its amounts are those of the invoice with the opposite sign, FACRNUMFAC links it, and
''' Cierre diario leaves a rectified invoice out of the cash count.
''' </summary>
Public Class FacturaRectificativa

    ' The invoice being rectified, read on Load; Nothing when it does not exist.
    Dim FacturaOriginal As DataRow

    Private Sub FacturaRectificativa_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' FacturaOriginal is reset on every load, so a failed lookup leaves it Nothing, and the
        ' Generate button checks for that.
        FacturaOriginal = Nothing
        ' elnumfacrec and elprecfacrec are not members of this class. They must be set before the
        ' form loads.
        Labelfrnumfac.Text = elnumfacrec
        Labelfrtotal.Text = elprecfacrec
        ' This default concept can still be edited before generating.
        TextBoxfrconcepto.Text = "Rectificación de la factura nº " & elnumfacrec
        TextBoxfrporque.Text = ""

        Dim conex As New SqlConnection(CadenaConexionPrivaviaH)
        conex.Open()
        If conex.State = ConnectionState.Open Then
        Else
            MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical)
            Exit Sub
        End If
        Dim cmd As New SqlCommand("SELECT FACNUM,FACIDRESERVA,FACIDCLIENTE,FACSUBTOTAL,FACIVA,FACTOTAL,FACSIMPIFICADA
        FROM SHERCOGESTIONHOTEL.dbo.FACTURAS where FACNUM = @numfac", conex)
        ' If(..., "") ensures the parameter always has a value even when elnumfacrec is Nothing.
        cmd.Parameters.AddWithValue("@numfac", If(elnumfacrec, ""))
        Dim da As New SqlDataAdapter(cmd)
        Dim dt As New DataTable
        cmd.CommandTimeout = 100
        Try
            ' If Fill fails, FacturaOriginal stays Nothing, so every later attempt to generate is
            ' refused.
            da.Fill(dt)
        Catch ex As Exception
            MsgBox("No se ha podido encontrar la factura" & vbLf & ex.Message, MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try
        conex.Close()
        ' With no row, FacturaOriginal stays Nothing. With several rows, only the first is used.
        If dt.Rows.Count = 0 Then
            MsgBox("No se ha encontrado la factura nº " & elnumfacrec, MsgBoxStyle.Critical)
        Else
            FacturaOriginal = dt.Rows(0)
        End If
    End Sub

    Private Sub PictureBoxfrgen_Click(sender As Object, e As EventArgs) Handles PictureBoxfrgen.Click
        ' The checks run in a fixed order and stop at the first failure: the invoice, then a
        ' reason of at least 5 characters, then the concept.
        If FacturaOriginal Is Nothing Then
            MsgBox("No se ha encontrado la factura nº " & elnumfacrec, MsgBoxStyle.Critical)
            Exit Sub
        End If
        If Len(TextBoxfrporque.Text.Trim) < 5 Then
            MsgBox("Escribe porqué se rectifica la factura. No has puesto el porqué", MsgBoxStyle.Critical)
            Exit Sub
        End If
        If TextBoxfrconcepto.Text.Trim = "" Then
            MsgBox("Falta poner el concepto", MsgBoxStyle.Critical)
            Exit Sub
        End If

        Dim conex As New SqlConnection(CadenaConexionPrivaviaH)
        conex.Open()
        If conex.State = ConnectionState.Open Then
        Else
            MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' An invoice is rectified only once.
        Dim cmdya As New SqlCommand("SELECT FACRNUM FROM SHERCOGESTIONHOTEL.dbo.FACTURASRECTIFICATIVAS where FACRNUMFAC = @numfac", conex)
        ' The duplicate check uses FACNUM from the row read on Load, not the text of elnumfacrec.
        cmdya.Parameters.AddWithValue("@numfac", FacturaOriginal("FACNUM"))
        Dim daya As New SqlDataAdapter(cmdya)
        Dim dtya As New DataTable
        cmdya.CommandTimeout = 100
        Try
            daya.Fill(dtya)
        Catch ex As Exception
            MsgBox("No se ha podido comprobar si la factura ya está rectificada" & vbLf & ex.Message, MsgBoxStyle.Critical)
            Exit Sub
        End Try
        ' Only the first existing corrective invoice is named in the message.
        If dtya.Rows.Count > 0 Then
            MsgBox("La factura nº " & elnumfacrec & " ya tiene la factura rectificativa nº " & Convert.ToString(dtya.Rows(0)("FACRNUM")), MsgBoxStyle.Critical)
            conex.Close()
            Exit Sub
        End If

        ' The confirmation shows the negated total in N2 format in the current culture: a FACTOTAL
        ' of 110 shows as -110,00 or -110.00.
        Dim Respuesta As MsgBoxResult = MsgBox("¿Seguro que quieres hacer la factura rectificativa de la factura nº " & elnumfacrec & " por " & (-CDec(FacturaOriginal("FACTOTAL"))).ToString("N2") & " €?", MsgBoxStyle.YesNo, "¿Rectificar?")
        ' YesNo returns only Yes or No, so anything other than No goes on to create the invoice.
        If Respuesta = MsgBoxResult.No Then
            MsgBox("Factura rectificativa cancelada")
            conex.Close()
            Exit Sub
        End If

        ' All three amounts are negated so the row cancels the whole invoice: 100, 10 and 110
        ' become -100, -10 and -110. fecha is sent as a dd/MM/yyyy string and fechaaccion as
        ' CStr(Date.Now). FACSIMPIFICADA is copied from the invoice.
        Dim numrec As String = CrearRectificativa(conex, FacturaOriginal("FACNUM"), FacturaOriginal("FACIDRESERVA"), FacturaOriginal("FACIDCLIENTE"),
            Date.Today.ToString("dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture), -CDec(FacturaOriginal("FACSUBTOTAL")), -CDec(FacturaOriginal("FACIVA")),
            -CDec(FacturaOriginal("FACTOTAL")), FacturaOriginal("FACSIMPIFICADA"), CStr(Date.Now), TextBoxfrporque.Text.Trim, TextBoxfrconcepto.Text.Trim)
        ' An empty number means the reason has already been shown, so the form stays open.
        If numrec = "" Then Exit Sub

        MsgBox("Creada la factura rectificativa nº " & numrec)
        ' Closing also disposes the form through the Closing handler.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Numbers (the corrective invoices have their own numbering) and writes a row of
    ''' FACTURASRECTIFICATIVAS on the open conex; FacturaManualRect writes its manual ones here too.
    ''' Returns the new number, or "" after saying why it could not be written.
    ''' </summary>
    Friend Shared Function CrearRectificativa(conex As SqlConnection, numfac As Object, reserva As Object, cliente As Object, fecha As Object,
                                              subtotal As Decimal, iva As Decimal, total As Decimal, simplificada As Object, fechaaccion As Object,
                                              porque As String, concepto As String) As String
        ' The next number is the highest FACRNUM plus one, or 1 when the table is empty. Manual
        ' and invoice-based corrective invoices share this one sequence.
        Dim cmdnum As New SqlCommand("SELECT isnull(max(FACRNUM),0) + 1 as numero FROM SHERCOGESTIONHOTEL.dbo.FACTURASRECTIFICATIVAS", conex)
        Dim danum As New SqlDataAdapter(cmdnum)
        Dim dtnum As New DataTable
        cmdnum.CommandTimeout = 100
        Try
            danum.Fill(dtnum)
        Catch ex As Exception
            MsgBox("No se ha podido obtener el nº de factura rectificativa" & vbLf & ex.Message, MsgBoxStyle.Critical)
            Return ""
        End Try
        ' The number is kept as a string, and that string is what is sent as @num.
        Dim numrec As String = Convert.ToString(dtnum.Rows(0)("numero"))

        Dim cmdins As New SqlCommand("insert into SHERCOGESTIONHOTEL.dbo.FACTURASRECTIFICATIVAS
        (FACRNUM,FACRNUMFAC,FACRIDRESERVA,FACRIDCLIENTE,FACRFECHA,FACRSUBTOTAL,FACRIVA,FACRTOTAL,FACRSIMPIFICADA,FACRFECHAACCION,FACREMPLEADO,FACRPORQUE,FACRCONCEPTO)
        values (@num,@numfac,@reserva,@cliente,@fecha,@subtotal,@iva,@total,@simplificada,@fechaaccion,@empleado,@porque,@concepto)", conex)
        cmdins.Parameters.AddWithValue("@num", numrec)
        cmdins.Parameters.AddWithValue("@numfac", numfac)
        cmdins.Parameters.AddWithValue("@reserva", reserva)
        cmdins.Parameters.AddWithValue("@cliente", cliente)
        cmdins.Parameters.AddWithValue("@fecha", fecha)
        cmdins.Parameters.AddWithValue("@subtotal", subtotal)
        cmdins.Parameters.AddWithValue("@iva", iva)
        cmdins.Parameters.AddWithValue("@total", total)
        cmdins.Parameters.AddWithValue("@simplificada", simplificada)
        cmdins.Parameters.AddWithValue("@fechaaccion", fechaaccion)
        ' FACREMPLEADO records IDEmpleado, converted to a string.
        cmdins.Parameters.AddWithValue("@empleado", Convert.ToString(IDEmpleado))
        cmdins.Parameters.AddWithValue("@porque", porque)
        cmdins.Parameters.AddWithValue("@concepto", concepto)
        Dim dains As New SqlDataAdapter(cmdins)
        Dim dtins As New DataTable
        cmdins.CommandTimeout = 100
        Try
            ' Fill only runs the insert.
            dains.Fill(dtins)
        Catch ex As Exception
            MsgBox("No se ha podido crear la factura rectificativa" & vbLf & ex.Message, MsgBoxStyle.Critical)
            Return ""
        End Try
        ' conex is closed only on success, so a caller must not use it after this returns.
        conex.Close()
        Return numrec
    End Function

    Private Sub PictureBoxfrsal_Click(sender As Object, e As EventArgs) Handles PictureBoxfrsal.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Each close disposes this instance, so every opening needs a new form, and Load then rereads
    ''' the invoice.
    ''' </summary>
    Private Sub FacturaRectificativa_Closing(sender As Object, e As ComponentModel.CancelEventArgs) Handles Me.Closing
        ' Cerrar FORMULARIO
        Me.Dispose()
    End Sub
End Class
