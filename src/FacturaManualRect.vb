Imports System.Data.SqlClient
''' <summary>
''' A corrective invoice made by hand, for an invoice the program does not hold: a row of
''' FACTURASRECTIFICATIVAS with FACRNUMFAC = 0, the client, concept and reason, and the amount
''' returned with the negative sign, as Control Facturas lists and reprints it.
''' </summary>
Public Class FacturaManualRect

    ' The client picked in the list.
    Private Cliente As DataRow

    ''' <summary>
    ''' Every change to the typed text passes the whole current text and ListBoxfrcli to
    ''' FacturaManual.BuscarClientes, so the list follows each keystroke.
    ''' </summary>
    Private Sub TextBoxfrcli_TextChanged(sender As Object, e As EventArgs) Handles TextBoxfrcli.TextChanged
        FacturaManual.BuscarClientes(TextBoxfrcli.Text, ListBoxfrcli)
    End Sub

    Private Sub ListBoxfrcli_Click(sender As Object, e As EventArgs) Handles ListBoxfrcli.Click
        ' Cliente holds whatever ElegirCliente returns. Generating is refused while it is Nothing,
        ' and its "USID" column becomes the client of the row.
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
        ' OrElse keeps CDec from running on text that is not numeric. The amount is typed as a
        ' positive number, and zero is refused.
        If Not IsNumeric(TextBoxfrimporte.Text.Trim) OrElse CDec(TextBoxfrimporte.Text.Trim) <= 0 Then
            MsgBox("El importe a devolver tiene que ser un número mayor que 0", MsgBoxStyle.Critical)
            Exit Sub
        End If
        If Len(TextBoxfrporque.Text.Trim) < 5 Then
            MsgBox("Escribe porqué se rectifica la factura. No has puesto el porqué", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' The sign is flipped here, so an amount of 100 gives a subtotal of -100.
        Dim subtotal As Decimal = -CDec(TextBoxfrimporte.Text.Trim)
        ' The VAT uses the rate chosen in ComboBoxfriva. With a subtotal of -100 at 21 it is
        ' -21.00, and the total is -121.00. Math.Round's default rounds halves to even.
        Dim iva As Decimal = Math.Round(subtotal * CInt(ComboBoxfriva.Text) / 100, 2)

        Dim conex As New SqlConnection(CadenaConexionPrivaviaH)
        conex.Open()
        If conex.State = ConnectionState.Open Then
        Else
            MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' numfac and reserva are 0 for a manual invoice. simplificada is 3 when the checkbox is
        ' checked and 2 otherwise. CrearRectificativa closes conex when it succeeds.
        Dim numero As String = FacturaRectificativa.CrearRectificativa(conex, 0, 0, Cliente("USID"), Date.Today, subtotal, iva, subtotal + iva,
            If(CheckBoxfrsimp.Checked, 3, 2), Date.Now, TextBoxfrporque.Text.Trim, TextBoxfrconcepto.Text.Trim)
        ' An empty number means CrearRectificativa has already shown why. The fields are kept so
        ' the user can try again.
        If numero = "" Then Exit Sub
        MsgBox("Creada la factura rectificativa nº " & numero)
        ' Clearing Cliente forces a new client choice before the next invoice.
        Cliente = Nothing
        Labelfrcli.Text = ""
        TextBoxfrcli.Text = ""
        TextBoxfrconcepto.Text = ""
        TextBoxfrimporte.Text = ""
        TextBoxfrporque.Text = ""
    End Sub

    Private Sub PictureBox4_Click(sender As Object, e As EventArgs) Handles PictureBox4.Click
        ' Removes from Principal.FlowLayoutBotones each button whose Text matches this form's
        ' Text.
        For Each elcontrol As Control In Principal.FlowLayoutBotones.Controls
            If elcontrol.Text = Text Then
                elcontrol.Dispose()
            End If
        Next
        MyBase.Dispose()
        Me.Close()
    End Sub
End Class
