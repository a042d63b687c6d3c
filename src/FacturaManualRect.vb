Imports System.Data.SqlClient
''' <summary>
''' A corrective invoice made by hand, for an invoice the program does not hold: a row of
''' FACTURASRECTIFICATIVAS with FACRNUMFAC = 0, the client, concept and reason, and the amount
''' returned with the negative sign, as Control Facturas lists and reprints it.
''' </summary>
Public Class FacturaManualRect

    ' The client picked in the list.
    Private Cliente As DataRow

    Private Sub TextBoxfrcli_TextChanged(sender As Object, e As EventArgs) Handles TextBoxfrcli.TextChanged
        FacturaManual.BuscarClientes(TextBoxfrcli.Text, ListBoxfrcli)
    End Sub

    Private Sub ListBoxfrcli_Click(sender As Object, e As EventArgs) Handles ListBoxfrcli.Click
        Cliente = FacturaManual.ElegirCliente(ListBoxfrcli, Labelfrcli)
    End Sub

    Private Sub PictureBoxfrgen_Click(sender As Object, e As EventArgs) Handles PictureBoxfrgen.Click
        If Cliente Is Nothing Then
            MsgBox("Selecciona el cliente de la factura", MsgBoxStyle.Critical)
            Exit Sub
        End If
        If TextBoxfrconcepto.Text.Trim = "" Then
            MsgBox("Falta poner el concepto", MsgBoxStyle.Critical)
            Exit Sub
        End If
        If Not IsNumeric(TextBoxfrimporte.Text.Trim) OrElse CDec(TextBoxfrimporte.Text.Trim) <= 0 Then
            MsgBox("El importe a devolver tiene que ser un número mayor que 0", MsgBoxStyle.Critical)
            Exit Sub
        End If
        If Len(TextBoxfrporque.Text.Trim) < 5 Then
            MsgBox("Escribe porqué se rectifica la factura. No has puesto el porqué", MsgBoxStyle.Critical)
            Exit Sub
        End If
        Dim subtotal As Decimal = -CDec(TextBoxfrimporte.Text.Trim)
        Dim iva As Decimal = Math.Round(subtotal * CInt(ComboBoxfriva.Text) / 100, 2)

        Dim conex As New SqlConnection(CadenaConexionPrivaviaH)
        conex.Open()
        If conex.State = ConnectionState.Open Then
        Else
            MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical)
            Exit Sub
        End If
        Dim cmdnum As New SqlCommand("SELECT isnull(max(FACRNUM),0) + 1 as numero FROM SHERCOGESTIONHOTEL.dbo.FACTURASRECTIFICATIVAS", conex)
        Dim danum As New SqlDataAdapter(cmdnum)
        Dim dtnum As New DataTable
        Try
            danum.Fill(dtnum)
        Catch ex As Exception
            MsgBox("No se ha podido obtener el nº de factura rectificativa" & vbLf & ex.Message, MsgBoxStyle.Critical)
            Exit Sub
        End Try
        Dim numero As String = Convert.ToString(dtnum.Rows(0)("numero"))

        Dim cmd As New SqlCommand("insert into SHERCOGESTIONHOTEL.dbo.FACTURASRECTIFICATIVAS
        (FACRNUM,FACRNUMFAC,FACRIDRESERVA,FACRIDCLIENTE,FACRFECHA,FACRSUBTOTAL,FACRIVA,FACRTOTAL,FACRSIMPIFICADA,FACRFECHAACCION,FACREMPLEADO,FACRPORQUE,FACRCONCEPTO)
        values (@num,0,0,@cliente,@fecha,@subtotal,@iva,@total,@simplificada,@fechaaccion,@empleado,@porque,@concepto)", conex)
        cmd.Parameters.AddWithValue("@num", numero)
        cmd.Parameters.AddWithValue("@cliente", Cliente("USID"))
        cmd.Parameters.Add("@fecha", SqlDbType.Date).Value = Date.Today
        cmd.Parameters.AddWithValue("@subtotal", subtotal)
        cmd.Parameters.AddWithValue("@iva", iva)
        cmd.Parameters.AddWithValue("@total", subtotal + iva)
        cmd.Parameters.AddWithValue("@simplificada", If(CheckBoxfrsimp.Checked, 3, 2))
        cmd.Parameters.AddWithValue("@fechaaccion", Date.Now)
        cmd.Parameters.AddWithValue("@empleado", Convert.ToString(IDEmpleado))
        cmd.Parameters.AddWithValue("@porque", TextBoxfrporque.Text.Trim)
        cmd.Parameters.AddWithValue("@concepto", TextBoxfrconcepto.Text.Trim)
        Dim da As New SqlDataAdapter(cmd)
        Dim dt As New DataTable
        Try
            ' Fill only runs the insert.
            da.Fill(dt)
        Catch ex As Exception
            MsgBox("No se ha podido crear la factura rectificativa" & vbLf & ex.Message, MsgBoxStyle.Critical)
            Exit Sub
        End Try
        conex.Close()
        MsgBox("Creada la factura rectificativa nº " & numero)
        Cliente = Nothing
        Labelfrcli.Text = ""
        TextBoxfrcli.Text = ""
        TextBoxfrconcepto.Text = ""
        TextBoxfrimporte.Text = ""
        TextBoxfrporque.Text = ""
    End Sub

    Private Sub PictureBox4_Click(sender As Object, e As EventArgs) Handles PictureBox4.Click
        For Each elcontrol As Control In Principal.FlowLayoutBotones.Controls
            If elcontrol.Text = Text Then
                elcontrol.Dispose()
            End If
        Next
        MyBase.Dispose()
        Me.Close()
    End Sub
End Class
