Imports System.ComponentModel
Imports System.Data.SqlClient
Imports System.Drawing.Printing

Partial Public Class FacturarSalones
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Takes the selected lines back off the draft (as Facturar does: all draft nights of the room,
    ''' or the extra of that product, room and day) and reloads the three grids.
    ''' </summary>
    Private Sub PictureBoxañel_Click(sender As Object, e As EventArgs) Handles PictureBoxañel.Click
        ' Exits before a connection is opened when nothing is selected in the draft grid.
        If DataGridVParaFacturar.SelectedRows.Count = 0 Then
            MsgBox("No se ha seleccionado ningun registro para eliminar", vbCritical)
            Exit Sub
        End If
        ' The connection is closed by hand on the error exit and after the loop, so any new exit
        ' path must close it too.
        Dim Conexion As New SqlConnection(CadenaConexionPrivaviaH)
        Conexion.Open()
        If Conexion.State = ConnectionState.Open Then
        Else
            MsgBox("No se ha podido conectar al servidor", vbCritical)
            Exit Sub
        End If
        For Each row As DataGridViewRow In DataGridVParaFacturar.SelectedRows
            Dim sql As String
            ' Val gives 0 for an empty or non-numeric cell, so such rows take the room-night
            ' branch, as real room nights do, since the queries emit 0 for them.
            If Val(row.Cells("ARTIPOPRODICTO").Value) = 0 Then
                ' A room-night row unflags every draft night of that room in the reservation,
                ' whatever its date. @producto and @fecha are still added below but not referenced
                ' by this statement.
                sql = "update DETALLERESERVAS set DRESPREFACTURADA = 0
                where DRESIDRESERVA = @reserva and DRESHABITACION = @habitacion and DRESPREFACTURADA = 1"
            Else
                sql = "update EXTRASRESERVA set ARPREFACTURADA = 0
                where ARRESERVA = @reserva and ARTIPOPRODICTO = @producto and ARHABITACION = @habitacion and ARFECHA = @fecha and ARPREFACTURADA = 1"
            End If
            Dim Comando As New SqlCommand(sql, Conexion)
            ' These cell names come from the aliases in the pre-invoiced query, where the extras'
            ' reservation column is also exposed as DRESIDRESERVA. Renaming an alias there breaks
            ' these lookups.
            Comando.Parameters.AddWithValue("@reserva", Trim(row.Cells("DRESIDRESERVA").Value))
            Comando.Parameters.AddWithValue("@habitacion", Trim(row.Cells("DONUMHABIACION").Value))
            Comando.Parameters.AddWithValue("@producto", Trim(row.Cells("ARTIPOPRODICTO").Value))
            ' For extras the Fecha cell holds text made by FORMAT(ARFECHA, 'dd/MM/yyyy'), so the
            ' match on ARFECHA relies on the server reading that text back as the same date.
            Comando.Parameters.AddWithValue("@fecha", Trim(row.Cells("Fecha").Value))
            Dim DAdaptador As New SqlDataAdapter(Comando)
            Dim DTabla As New DataTable
            Comando.CommandTimeout = 100
            Try
                ' Fill only runs the update.
                DAdaptador.Fill(DTabla)
            Catch ex As Exception
                MsgBox("No se ha podido obtener los datos de la factura de la reserva" & vbLf & ex.Message, vbCritical)
                Me.Cursor = Cursors.Default
                Conexion.Close()
                Exit Sub
            End Try
        Next
        Conexion.Close()
        ' Runs only after every selected row was updated and the connection closed. An error exit
        ' above skips it and leaves the grids unchanged.
        PictureBox1_Click(sender, e)
    End Sub

    Private Sub PictureBoxcamdatfac_Click(sender As Object, e As EventArgs) Handles PictureBoxcamdatfac.Click
        ' Passes the draft grid and the five customer labels to Facturar's handler.
        Facturar.PictureBoxcamdatfac_Click(DataGridVParaFacturar, Labelfacnom, Labelfacnif, Labelfacdir, Labelfacdir2, Labelfacprov)
    End Sub

    Private Sub PictureBox6_Click(sender As Object, e As EventArgs) Handles PictureBox6.Click
        ' The page is drawn by PrintDocumentprefacS_PrintPage, which also handles the designer's
        ' PrintDocumentprefacS, so both documents print the same content.
        Dim pd As New PrintDocument()
        AddHandler pd.PrintPage, AddressOf PrintDocumentprefacS_PrintPage
        pd.PrinterSettings.PrinterName = "POS-80B"
        pd.Print()
    End Sub

    Private Sub PrintDocumentprefacS_PrintPage(sender As Object, e As PrintPageEventArgs) Handles PrintDocumentprefacS.PrintPage
        Facturar.PrintDocumentprefac_PrintPage(sender, e, DataGridVParaFacturar, TextBoxnumres, TextBoxhabcd)
    End Sub

    ''' <summary>
    ''' Generar factura, as in Facturar, with the page classes CClassPDFPagefacf2 / CClassPDFPagefacfS2.
    ''' </summary>
    Private Sub PictureBox7_Click(sender As Object, e As EventArgs) Handles PictureBox7.Click
        If CheckBoxgrsimplificada.Checked Then Simplificada = "S" Else Simplificada = "N"
        ' The two arrays pair by index: each payment check box goes with the amount box at the
        ' same position (cash, card, transfer, Bizum). An empty return means no invoice number was
        ' produced.
        NuevNumFac = Facturar.GenerarFactura(DataGridVParaFacturar, Simplificada, CheckBoxfdet.Checked,
                                             {CheckBoxgrefectivo, CheckBoxgrtarjeta, CheckBoxgrtrans, CheckBoxpagbizum},
                                             {TextBoxgrpagefec, TextBoxgrpagtraj, TextBoxgrpagtrans, TextBoxbizum},
                                             TextBoxfobserva, FolderBrowserDialogfacS,
                                             New CClassPDFPagefacf2, New CClassPDFPagefacfS2, New CClassPDFPagefacfS2)
        If NuevNumFac <> "" Then
            ' The customer labels are reset to "-" and the grids reloaded only after a number came
            ' back.
            For Each etiqueta As Label In {Labelfacnif, Labelfacnom, Labelfacdir, Labelfacdir2, Labelfacprov}
                etiqueta.Text = "-"
            Next
            PictureBox1_Click(sender, e)
        End If
    End Sub

    Private Sub PictureBox2_Click(sender As Object, e As EventArgs) Handles PictureBox2.Click
        ' Disposes the button in Principal's FlowLayoutBotones whose text is "FacturarSalones"
        ' before the form itself is disposed.
        For Each ct As Control In Principal.FlowLayoutBotones.Controls
            If ct.Text = "FacturarSalones" Then
                ct.Dispose()
            End If
        Next
        Me.Dispose()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Closing the window runs the same cleanup as the exit button, so the button is removed either
    ''' way.
    ''' </summary>
    Private Sub FacturarSalones_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing
        For Each ct As Control In Principal.FlowLayoutBotones.Controls
            If ct.Text = "FacturarSalones" Then
                ct.Dispose()
            End If
        Next
        Me.Dispose()
        Me.Close()
    End Sub

    ''' <summary>Amounts: digits, control keys and one comma.</summary>
    Private Sub TextBoxgrpagefec_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBoxgrpagefec.KeyPress, TextBoxgrpagtraj.KeyPress, TextBoxgrpagtrans.KeyPress, TextBoxbizum.KeyPress
        ' The first test drops anything other than digits, control keys and a comma. The second
        ' drops a comma when the box already has one, so "12,5" can be typed but not a second
        ' comma after it.
        If Not Char.IsDigit(e.KeyChar) AndAlso Not Char.IsControl(e.KeyChar) AndAlso Not e.KeyChar = "," Then
            e.Handled = True
        End If
        If e.KeyChar = "," AndAlso DirectCast(sender, TextBox).Text.IndexOf(","c) > -1 Then
            e.Handled = True
        End If
    End Sub

    Private Sub TextBoxhabcd_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBoxhabcd.KeyPress
        ' No comma can be typed here, so a typed room filter yields a single @hab0 parameter in
        ' the IN conditions.
        If Not Char.IsDigit(e.KeyChar) AndAlso Not Char.IsControl(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

End Class
