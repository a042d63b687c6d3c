Imports System.Data.SqlClient
''' <summary>
''' Changes the billing client of invoice Dato1d, chosen in Control Facturas. The list starts with
''' the holder and the guests of its reservation Dato4d; any other client can be searched. The
''' invoice keeps the new client in FACIDCLIENTE and is marked in FACCAMBIADODATOS /
''' FACQUIENCAMBIADATOS (the CD and QuienCD columns of the list). SQLHABdfd is its current client.
''' </summary>
Public Class DatosFacturaCD

    ''' <summary>
    ''' The first list is the reservation's people: the clients who stay in it (DETALLEOCUPACION)
    ''' and its holder (RESIDCLIENTE). A Nothing Dato4d is passed as an empty text.
    ''' </summary>
    Private Sub DatosFacturaCD_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Labelcdfac.Text = "Factura nº " & Dato1d
        TextBoxcdbus.Text = ""
        ' Both subqueries read the one @texto parameter, here the reservation number. The
        ' condition is pasted into the WHERE clause of CargaClientes.
        CargaClientes("USID in (SELECT DOIDCLIENTE FROM SHERCOGESTIONHOTEL.dbo.DETALLEOCUPACION where DOIDRESERVA = @texto)
        or USID in (SELECT RESIDCLIENTE FROM RESERVAS where RESID = @texto)", If(Dato4d, ""))
    End Sub

    Private Sub CargaClientes(condicion As String, texto As String)
        Dim conex As New SqlConnection(CadenaConexionPrivaviaH)
        conex.Open()
        If conex.State = ConnectionState.Open Then
        Else
            MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical)
            Exit Sub
        End If
        Dim cmd As New SqlCommand("SELECT USID,USDNI,USNOMBRE,USAPELLIDO1,USAPELLIDO2,USEMPRESA,USDIRECCION,USMUNICIPIO,USPROVINCIA
        FROM SHERCOGESTIONHOTEL.dbo.CLIENTES where " & condicion & " order by USNOMBRE,USAPELLIDO1", conex)
        cmd.Parameters.AddWithValue("@texto", texto)
        Dim da As New SqlDataAdapter(cmd)
        Dim dt As New DataTable
        cmd.CommandTimeout = 100
        Try
            ' When the query fails, the grid keeps the list it showed before.
            da.Fill(dt)
        Catch ex As Exception
            MsgBox("No se ha podido obtener los clientes" & vbLf & ex.Message, MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try
        conex.Close()
        DataGridViewcdcli.DataSource = dt
        ' Headers are found by the SELECT's column names. Renaming a column in the query needs the
        ' same change here, and PictureBoxcdcam_Click also reads USID by name.
        DataGridViewcdcli.Columns("USID").HeaderText = "Cliente"
        DataGridViewcdcli.Columns("USDNI").HeaderText = "NIF"
        DataGridViewcdcli.Columns("USNOMBRE").HeaderText = "Nombre"
        DataGridViewcdcli.Columns("USAPELLIDO1").HeaderText = "Apellido 1"
        DataGridViewcdcli.Columns("USAPELLIDO2").HeaderText = "Apellido 2"
        DataGridViewcdcli.Columns("USEMPRESA").HeaderText = "Empresa"
        DataGridViewcdcli.Columns("USDIRECCION").HeaderText = "Dirección"
        DataGridViewcdcli.Columns("USMUNICIPIO").HeaderText = "Municipio"
        DataGridViewcdcli.Columns("USPROVINCIA").HeaderText = "Provincia"
    End Sub

    Private Sub PictureBoxcdbus_Click(sender As Object, e As EventArgs) Handles PictureBoxcdbus.Click
        ' The limit counts characters after trimming, so "ab  " is refused.
        If Len(TextBoxcdbus.Text.Trim) < 3 Then
            MsgBox("Escribe al menos 3 letras del NIF o del nombre", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' A NIF must match whole. The name is matched as nombre, apellido 1 and apellido 2 joined
        ' by single spaces, so a text that runs from the first surname into the second can match,
        ' as can part of the company name.
        CargaClientes("USDNI = @texto or rtrim(USNOMBRE) + ' ' + rtrim(USAPELLIDO1) + ' ' + rtrim(USAPELLIDO2) like '%' + @texto + '%'
        or USEMPRESA like '%' + @texto + '%'", TextBoxcdbus.Text.Trim)
    End Sub

    Private Sub PictureBoxcdcam_Click(sender As Object, e As EventArgs) Handles PictureBoxcdcam.Click
        ' Exactly one row must be selected; with none or several, nothing is changed.
        If DataGridViewcdcli.SelectedRows.Count <> 1 Then
            MsgBox("Selecciona el cliente (solo uno)", MsgBoxStyle.Critical)
            Exit Sub
        End If
        Dim fila As DataGridViewRow = DataGridViewcdcli.SelectedRows(0)
        Dim idcliente As String = Convert.ToString(fila.Cells("USID").Value)
        ' The picked USID, as text, is compared with the invoice's current client, trimmed. The
        ' same client leaves the invoice untouched.
        If idcliente = Trim(SQLHABdfd) Then
            MsgBox("Es el mismo cliente que ya tiene la factura", MsgBoxStyle.Critical)
            Exit Sub
        End If

        Dim conex As New SqlConnection(CadenaConexionPrivaviaH)
        conex.Open()
        If conex.State = ConnectionState.Open Then
        Else
            MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' Only the client and the two change marks are written; the invoice's amounts, payments
        ' and lines keep their values.
        Dim cmd As New SqlCommand("update SHERCOGESTIONHOTEL.dbo.FACTURAS set FACIDCLIENTE = @cliente,FACCAMBIADODATOS = 'S',FACQUIENCAMBIADATOS = @quien
        where FACNUM = @numfac", conex)
        cmd.Parameters.AddWithValue("@cliente", idcliente)
        ' Records who made the change: the user's name, or the employee id as text when no name is
        ' set.
        cmd.Parameters.AddWithValue("@quien", If(UsuarioActivoNombre, Convert.ToString(IDEmpleado)))
        cmd.Parameters.AddWithValue("@numfac", If(Dato1d, ""))
        Dim da As New SqlDataAdapter(cmd)
        Dim dt As New DataTable
        cmd.CommandTimeout = 100
        Try
            ' Fill only runs the update.
            da.Fill(dt)
        Catch ex As Exception
            MsgBox("No se ha podido cambiar los datos de facturación" & vbLf & ex.Message, MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try
        conex.Close()
        MsgBox("Datos de facturación cambiados. La factura nº " & Dato1d & " es ahora del cliente " & idcliente)
        ' Closing runs DatosFacturaCD_Closing, which disposes the form.
        Me.Close()
    End Sub

    Private Sub PictureBoxcdsal_Click(sender As Object, e As EventArgs) Handles PictureBoxcdsal.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Every close, by the exit button or after a change, disposes the form, so the same instance
    ''' can't be shown again.
    ''' </summary>
    Private Sub DatosFacturaCD_Closing(sender As Object, e As ComponentModel.CancelEventArgs) Handles Me.Closing
        ' Cerrar FORMULARIO
        Me.Dispose()
    End Sub
End Class
