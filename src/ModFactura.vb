Imports System.Data.SqlClient
''' <summary>
''' Changes how an invoice was paid: the split between cash, card, transfer and Bizum that
''' Cierre diario adds up. The four amounts must add up to the invoice total, and an invoice that
''' is already in a cash closing (FACCERRADA = 1) is left as it is.
''' </summary>
Public Class ModFactura

    ' The invoice found by the last search; Nothing until one is found.
    Dim FacturaMod As DataRow

    Private Sub ModFactura_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        FacturaMod = Nothing
    End Sub

    Private Sub PictureBoxmfbus_Click(sender As Object, e As EventArgs) Handles PictureBoxmfbus.Click
        FacturaMod = Nothing
        Labelmftotal.Text = "0"
        ' The list shows invoice numbers with their "F" prefix, so it is accepted here too.
        Dim numfac As String = TextBoxmfnum.Text.Trim.TrimStart("F"c, "f"c)
        If numfac = "" Or Not IsNumeric(numfac) Then
            MsgBox("Escribe el nº de factura", MsgBoxStyle.Critical)
            Exit Sub
        End If
        Dim conex As New SqlConnection(CadenaConexionPrivaviaH)
        conex.Open()
        If conex.State = ConnectionState.Open Then
        Else
            MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical)
            Exit Sub
        End If
        Dim cmd As New SqlCommand("SELECT FACNUM,FACTOTAL,FACEFECTIVO,FACTARJETA,FACTRANSFERENCIA,FACBIZUM,FACCERRADA
        FROM SHERCOGESTIONHOTEL.dbo.FACTURAS where FACNUM = @numfac", conex)
        cmd.Parameters.AddWithValue("@numfac", numfac)
        Dim da As New SqlDataAdapter(cmd)
        Dim dt As New DataTable
        cmd.CommandTimeout = 100
        Try
            da.Fill(dt)
        Catch ex As Exception
            MsgBox("No se ha podido encontrar la factura" & vbLf & ex.Message, MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try
        conex.Close()
        If dt.Rows.Count = 0 Then
            MsgBox("No existe la factura nº " & numfac, MsgBoxStyle.Critical)
            Exit Sub
        End If
        FacturaMod = dt.Rows(0)
        Labelmftotal.Text = Convert.ToString(FacturaMod("FACTOTAL"))
        TextBoxmfefe.Text = Convert.ToString(FacturaMod("FACEFECTIVO"))
        TextBoxmftar.Text = Convert.ToString(FacturaMod("FACTARJETA"))
        TextBoxmftra.Text = Convert.ToString(FacturaMod("FACTRANSFERENCIA"))
        TextBoxmfbiz.Text = Convert.ToString(FacturaMod("FACBIZUM"))
    End Sub

    ''' <summary>
    ''' The amount typed in a box; an empty box is 0 and anything that is not a number is Nothing.
    ''' A point is taken as the decimal comma, as in Cierre diario.
    ''' </summary>
    Private Function Importe(caja As TextBox) As Decimal?
        Dim texto As String = Replace(caja.Text.Trim, ".", ",")
        If texto = "" Then Return 0
        If Not IsNumeric(texto) Then Return Nothing
        Return CDec(texto)
    End Function

    Private Sub PictureBoxmfgua_Click(sender As Object, e As EventArgs) Handles PictureBoxmfgua.Click
        If FacturaMod Is Nothing Then
            MsgBox("Busca primero la factura", MsgBoxStyle.Critical)
            Exit Sub
        End If
        If Convert.ToString(FacturaMod("FACCERRADA")) = "1" Then
            MsgBox("La factura ya está en un cierre de caja. No se puede cambiar la forma de pago", MsgBoxStyle.Critical)
            Exit Sub
        End If
        Dim efectivo = Importe(TextBoxmfefe)
        Dim tarjeta = Importe(TextBoxmftar)
        Dim transferencia = Importe(TextBoxmftra)
        Dim bizum = Importe(TextBoxmfbiz)
        If Not efectivo.HasValue Or Not tarjeta.HasValue Or Not transferencia.HasValue Or Not bizum.HasValue Then
            MsgBox("Los importes tienen que ser números", MsgBoxStyle.Critical)
            Exit Sub
        End If
        Dim suma As Decimal = efectivo.Value + tarjeta.Value + transferencia.Value + bizum.Value
        Dim total As Decimal = CDec(FacturaMod("FACTOTAL"))
        If suma <> total Then
            MsgBox("La suma de las formas de pago (" & suma.ToString("N2") & ") no coincide con el total de la factura (" & total.ToString("N2") & ")", MsgBoxStyle.Critical)
            Exit Sub
        End If

        Dim conex As New SqlConnection(CadenaConexionPrivaviaH)
        conex.Open()
        If conex.State = ConnectionState.Open Then
        Else
            MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical)
            Exit Sub
        End If
        Dim cmd As New SqlCommand("update SHERCOGESTIONHOTEL.dbo.FACTURAS set FACEFECTIVO = @efectivo,FACTARJETA = @tarjeta,
        FACTRANSFERENCIA = @transferencia,FACBIZUM = @bizum where FACNUM = @numfac", conex)
        cmd.Parameters.AddWithValue("@efectivo", efectivo.Value)
        cmd.Parameters.AddWithValue("@tarjeta", tarjeta.Value)
        cmd.Parameters.AddWithValue("@transferencia", transferencia.Value)
        cmd.Parameters.AddWithValue("@bizum", bizum.Value)
        cmd.Parameters.AddWithValue("@numfac", FacturaMod("FACNUM"))
        Dim da As New SqlDataAdapter(cmd)
        Dim dt As New DataTable
        cmd.CommandTimeout = 100
        Try
            ' Fill only runs the update.
            da.Fill(dt)
        Catch ex As Exception
            MsgBox("No se ha podido cambiar la forma de pago" & vbLf & ex.Message, MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try
        conex.Close()
        MsgBox("Forma de pago de la factura nº " & Convert.ToString(FacturaMod("FACNUM")) & " cambiada")
        Me.Close()
    End Sub

    Private Sub PictureBoxmfsal_Click(sender As Object, e As EventArgs) Handles PictureBoxmfsal.Click
        Me.Close()
    End Sub

    Private Sub ModFactura_Closing(sender As Object, e As ComponentModel.CancelEventArgs) Handles Me.Closing
        ' Cerrar FORMULARIO
        Me.Dispose()
    End Sub
End Class
