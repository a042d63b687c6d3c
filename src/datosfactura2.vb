Imports System.Data.SqlClient
''' <summary>
''' Billing data for Facturar. Lists the guests of the reservations and rooms that Facturar puts in
''' SQLRESdf / SQLHABdf, lets the user pick one and correct the fields, and hands them back in
''' Dato1 (NIF), Dato2 (name), Dato3 (address), Dato4 (postcode and town) and Dato5 (province).
''' </summary>
Public Class datosfactura2

    Private Sub datosfactura2_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim conex As New SqlConnection(CadenaConexionPrivaviaH)
        conex.Open()
        If conex.State = ConnectionState.Open Then
        Else
            MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' SQLRESdf and SQLHABdf are WHERE fragments that Facturar builds from its own grid
        ' ("DOIDRESERVA in (...)", "AND DONUMHABIACION in (...)"), so they are joined as text.
        Dim cmd As New SqlCommand("SELECT DISTINCT USID,USDNI,USNOMBRE,USAPELLIDO1,USAPELLIDO2,USEMPRESA,USDIRECCION,USCP,USMUNICIPIO,USPROVINCIA
        FROM SHERCOGESTIONHOTEL.dbo.DETALLEOCUPACION
        inner join CLIENTES on USID = DOIDCLIENTE
        where " & SQLRESdf & " " & SQLHABdf, conex)
        Dim da As New SqlDataAdapter(cmd)
        Dim dt As New DataTable
        cmd.CommandTimeout = 100
        Try
            da.Fill(dt)
        Catch ex As Exception
            MsgBox("No se ha podido obtener los huéspedes de la reserva" & vbLf & ex.Message, MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try
        conex.Close()

        DataGridViewdf.DataSource = dt
        DataGridViewdf.Columns("USID").Visible = False
        DataGridViewdf.Columns("USDNI").HeaderText = "NIF"
        DataGridViewdf.Columns("USNOMBRE").HeaderText = "Nombre"
        DataGridViewdf.Columns("USAPELLIDO1").HeaderText = "Apellido 1"
        DataGridViewdf.Columns("USAPELLIDO2").HeaderText = "Apellido 2"
        DataGridViewdf.Columns("USEMPRESA").HeaderText = "Empresa"
        DataGridViewdf.Columns("USDIRECCION").HeaderText = "Dirección"
        DataGridViewdf.Columns("USCP").HeaderText = "C.P."
        DataGridViewdf.Columns("USMUNICIPIO").HeaderText = "Municipio"
        DataGridViewdf.Columns("USPROVINCIA").HeaderText = "Provincia"
        If dt.Rows.Count = 0 Then
            MsgBox("No hay huéspedes asignados. Escribe los datos de facturación", MsgBoxStyle.Information)
        Else
            PonDatos(dt.Rows(0))
        End If
    End Sub

    ''' <summary>
    ''' Copies a guest into the boxes.
    ''' </summary>
    Private Sub PonDatos(fila As DataRow)
        Dim datos() As String = DatosCliente(fila)
        TextBoxdfnif.Text = datos(0)
        TextBoxdfnom.Text = datos(1)
        TextBoxdfdir.Text = datos(2)
        TextBoxdfdir2.Text = datos(3)
        TextBoxdfprov.Text = datos(4)
    End Sub

    ''' <summary>
    ''' The billing data of a CLIENTES row as the boxes show them (Dato1..Dato5): NIF, name, address,
    ''' postcode and town, province. A company name, when there is one, is billed instead of the
    ''' person, as in the invoice print. GenerarFactura reuses a client only when these are its data.
    ''' </summary>
    Friend Shared Function DatosCliente(fila As DataRow) As String()
        Dim nombre As String = Trim(Convert.ToString(fila("USEMPRESA")))
        If nombre = "" Then nombre = Trim(Trim(Convert.ToString(fila("USNOMBRE"))) & " " & Trim(Convert.ToString(fila("USAPELLIDO1"))) & " " & Trim(Convert.ToString(fila("USAPELLIDO2"))))
        Return {Trim(Convert.ToString(fila("USDNI"))), nombre, Trim(Convert.ToString(fila("USDIRECCION"))),
                Trim(Trim(Convert.ToString(fila("USCP"))) & " " & Trim(Convert.ToString(fila("USMUNICIPIO")))), Trim(Convert.ToString(fila("USPROVINCIA")))}
    End Function

    Private Sub DataGridViewdf_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridViewdf.CellClick
        If e.RowIndex < 0 Then Exit Sub
        PonDatos(CType(DataGridViewdf.Rows(e.RowIndex).DataBoundItem, DataRowView).Row)
    End Sub

    Private Sub PictureBoxdfacep_Click(sender As Object, e As EventArgs) Handles PictureBoxdfacep.Click
        If TextBoxdfnif.Text.Trim = "" Or TextBoxdfnom.Text.Trim = "" Then
            MsgBox("Falta el NIF o el nombre para la factura", MsgBoxStyle.Critical)
            Exit Sub
        End If
        Dato1 = TextBoxdfnif.Text.Trim
        Dato2 = TextBoxdfnom.Text.Trim
        Dato3 = TextBoxdfdir.Text.Trim
        Dato4 = TextBoxdfdir2.Text.Trim
        Dato5 = TextBoxdfprov.Text.Trim
        Me.Close()
    End Sub

    Private Sub PictureBoxdfsal_Click(sender As Object, e As EventArgs) Handles PictureBoxdfsal.Click
        Me.Close()
    End Sub

    Private Sub datosfactura2_Closing(sender As Object, e As ComponentModel.CancelEventArgs) Handles Me.Closing
        ' Cerrar FORMULARIO
        Me.Dispose()
    End Sub
End Class
