' Lets staff adjust the selected room-night rows of a reservation grid, then leave the form after
' tidying occupancy data. The modify handler looks up each row's room in the shared
' miArrayHabitaciones array. It rebuilds the row's price from an override or the current price,
' plus extras and minus a discount, writes the extra columns, and then totals guests per distinct
' room. The invitation checkbox fills the form-level quienInvita, which that handler copies into
' rows. The exit handler deletes occupancy rows for rooms no longer in the reservation, removes
' the main window's launcher button and closes, which fires the Closing handler that disposes the
' form.
Imports System.Data.SqlClient
Imports System.Runtime


Partial Public Class ReservarHabitaciones2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs both on the exit handler's Me.Close() and on a normal window close, so either path
    ''' releases the form.
    ''' </summary>
    Private Sub ReservarHabitaciones_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Me.Dispose()
    End Sub

    Private Sub CheckBoxInvitacion_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxInvitacion.CheckedChanged
        If CheckBoxInvitacion.Checked = True Then
            ' Asked only when the box becomes checked, so unchecking it during the reset at the
            ' end of the modify handler does not prompt; the answer stays in quienInvita for later
            ' invited rows.
            quienInvita = InputBox("¿Quien autoriza esta invitación?")
        End If

    End Sub

    Private Sub PictureBoxrhmodf_Click(sender As Object, e As EventArgs) Handles PictureBoxrhmodf.Click

        ' Counts successful guest-count prompts across all selected rows, so only the first row
        ' with reduced use asks.
        Dim contUsoRed As Integer = 0
        For Each Fila As DataGridViewRow In DataGridViewrhhabitas.SelectedRows


            Dim precioActual As Decimal

            precioActual = 0
            Dim capacidadHabit As Integer
            capacidadHabit = 0
            Dim plazablefl As Object
            Dim vistasCr As String = "N"
            Dim supletorFL As String = "N"

            Dim habitOp As Object = Fila.Cells("DRESHABITACION").Value

            ' Linear search of the first cuantashabitaciones entries by the room number in column
            ' 1; if nothing matches, price and capacity stay 0 and both flags stay "N".
            For i = 0 To cuantashabitaciones - 1


                If habitOp = miArrayHabitaciones(i, 1) Then
                    precioActual = miArrayHabitaciones(i, 14)
                    capacidadHabit = miArrayHabitaciones(i, 20)
                    plazablefl = miArrayHabitaciones(i, 20)
                    vistasCr = miArrayHabitaciones(i, 23)
                    supletorFL = miArrayHabitaciones(i, 22)
                    Exit For
                End If


            Next



            ' The extra-bed check tests the flag copied from column 23, while the cross-view
            ' warning below tests the one from column 22. An "N" here stops the whole edit,
            ' leaving rows already processed in this loop changed and the form not reset.
            If CheckBoxsupletoria.Checked = True Then
                If vistasCr = "N" Then
                    MsgBox("En la habitación " & habitOp & " no cabe una cama supletoria", MsgBoxStyle.Critical)
                    Exit Sub
                End If
            End If

            ' A non-zero override price replaces the price of every selected row; otherwise the
            ' row's current price is the base, so repeated edits build on earlier adjustments.
            If TextBoxresPrecio2.Text.Trim <> "0" And TextBoxresPrecio2.Text.Trim <> "" Then

                precioActual = CDec(TextBoxresPrecio2.Text.Trim)

            Else

                precioActual = CDec(Fila.Cells("DRESPRECIO").Value)
            End If
            ' Only warns: the row is still processed, and no view charge is added anywhere in this
            ' handler.
            If CheckBoxvistcruz.Checked = True Then
                If supletorFL = "N" Then
                    MsgBox("En la habitación " & habitOp & " no hay vistas a la cruz, no se incluye el cargo", MsgBoxStyle.Critical)
                End If
            End If
            Dim precsupl As Decimal
            precsupl = 0
            If CheckBoxsupletoria.Checked = True Then

                Fila.Cells("DRESSUPLETORIA").Value = TextBoxahsupcant.Text.Trim
                precsupl = CDec(TextBoxprecamsup.Text.Trim)
                precioActual = precioActual + precsupl
            End If

            Dim descuento As Decimal
            ' The percentage applies to the price including the extra bed: base 80 plus bed 20
            ' with discount 10 gives 100 − 10 = 90, stored with two decimal places.
            If TextBoxrhdto.Text.Trim <> "0" And TextBoxrhdto.Text.Trim <> "" Then
                Dim descuento2 As Decimal
                descuento2 = TextBoxrhdto.Text.Trim / 100
                descuento = descuento2 * precioActual
            Else
            End If
            Fila.Cells("DRESPRECIO").Value = Format((precioActual - descuento), "#.#0")
            ' An invitation overrides whatever price was just computed.
            If CheckBoxInvitacion.Checked = True Then
                Fila.Cells("DRESPRECIO").Value = 0
                Fila.Cells("DRESQUIENINVITA").Value = quienInvita
            End If
            If CheckBoxUsoRed.Checked = True Then
                Dim cantuso As Integer
                ' VB does not reset a local declared without an initializer between loop
                ' iterations, so cantuso keeps its value. Once the first row is answered, later
                ' rows take that same count through Case Is > 0.
                Select Case contUsoRed
                    Case 0
                        While contUsoRed = 0
                            ' Cancel (or an empty answer) leaves the edit, as an invalid crib count does.
                            Dim respuestauso As String = InputBox("¿Cuantas personas van a esta habitación?").Trim
                            If respuestauso = "" Then Exit Sub
                            If Not Integer.TryParse(respuestauso, cantuso) Then cantuso = 0
                            ' Accepts 1 to 4 for any room, or a larger count still below the
                            ' room's capacity: capacity 6 accepts 5 but rejects 6. Invalid or
                            ' non-numeric input repeats the prompt.
                            If cantuso > 0 And (cantuso < 5 Or cantuso < capacidadHabit) Then
                                Fila.Cells("DRESPAXREAL").Value = cantuso
                                contUsoRed = contUsoRed + 1

                            Else
                                MsgBox("Cantidad no valida")
                            End If
                        End While

                    Case Is > 0
                        Fila.Cells("DRESPAXREAL").Value = cantuso

                End Select


            End If
            If CheckBoxCuna.Checked = True Then
                Dim cantcuna As Integer
                ' The cot count must parse as 0 to 3; otherwise the edit stops, as the extra-bed
                ' check does.
                If Integer.TryParse(TextBoxahcuna.Text.Trim, cantcuna) AndAlso cantcuna >= 0 AndAlso cantcuna < 4 Then
                    Fila.Cells("DRESCUNA").Value = TextBoxahcuna.Text.Trim
                Else
                    MsgBox("Cantidad no valida para la cuna")
                    Exit Sub
                End If
            End If
            If CheckBoxreCalef.Checked = True Then
                Fila.Cells("DRESCALENTADOR").Value = "1"
            End If
        Next
        DataGridViewrhhabitas.Refresh()
        ' Only the selected rows are totalled, not the whole grid, and each room once however many
        ' of its nights (one row each) are selected.
        Dim S As Integer = 0
        Dim habsSumadas As New List(Of String)
        For Each Fila As DataGridViewRow In DataGridViewrhhabitas.SelectedRows
            ' Two selected nights of room 101 with 2 guests plus one night of room 102 with 3
            ' guests give 5.
            If Not habsSumadas.Contains(Convert.ToString(Fila.Cells("DRESHABITACION").Value)) Then S = S + Fila.Cells("DRESPAXREAL").Value
            habsSumadas.Add(Convert.ToString(Fila.Cells("DRESHABITACION").Value))
        Next
        LabelresPAXrest.Text = S
        ' Puts every input back to its default so the next edit does not inherit prices, discounts
        ' or extras.
        TextBoxresPrecio2.Text = "0"
        CheckBoxsupletoria.Checked = False
        CheckBoxvistcruz.Checked = False
        CheckBoxsupletoria.Checked = False
        TextBoxrhdto.Text = "0"
        CheckBoxInvitacion.Checked = False
        CheckBoxUsoRed.Checked = False
        CheckBoxCuna.Checked = False
        TextBoxahcuna.Text = "1"
        CheckBoxreCalef.Checked = False

        MsgBox("Modificado con éxito")

    End Sub

    Private Sub PictureBox4_Click(sender As Object, e As EventArgs) Handles PictureBox4.Click
        ' Open errors are swallowed; the connection state below decides whether to continue.
        Dim sqlcon As New SqlConnection(CadenaConexionPrivaviaH)
        Try
            sqlcon.Open()
        Catch ex As Exception
        End Try
        If sqlcon.State = ConnectionState.Open Then
            Cursor = Cursors.WaitCursor
        Else
            MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' Selects this reservation's occupancy rows whose room number does not appear in the
        ' reservation's detail rows, i.e. guests whose room is no longer booked.
        Dim sqlCmd23 As New SqlCommand("select * from DETALLEOCUPACION where DONUMHABIACION not in (select DRESHABITACION from DETALLERESERVAS where dresidreserva = @idreserva) and DOIDRESERVA = @idreserva", sqlcon)
        sqlCmd23.Parameters.AddWithValue("@idreserva", Labelresid.Text.Trim)

        Dim sqldt23 As New SqlDataAdapter(sqlCmd23)
        Dim table23 As New DataTable
        sqlCmd23.CommandTimeout = 100
        Try

            sqldt23.Fill(table23)

        Catch ex As Exception
            MsgBox("No se ha podido comprobar clientes sin habitacion" & vbNewLine & ex.Message, MsgBoxStyle.Critical)
            Cursor = Cursors.Default
            sqlcon.Close()
            Exit Sub
        End Try
        Dim rowcont As Integer = 0
        For rowcont = 0 To table23.Rows.Count - 1

            ' Each row is deleted by its DOID, with Fill running the DELETE. There is no
            ' transaction, so a failure stops the loop and earlier deletions are kept.
            Dim IDDOELIMINAR As String = Convert.ToString(table23.Rows(rowcont).Item("DOID")).Trim
            Dim sqlCmdDO As New SqlCommand("delete from DETALLEOCUPACION where DOID  = @iddo", sqlcon)
            sqlCmdDO.Parameters.AddWithValue("@iddo", IDDOELIMINAR)
            Dim sqldadDO As New SqlDataAdapter(sqlCmdDO)
            Dim tableDO As New DataTable
            sqlCmdDO.CommandTimeout = 100
            Try


                sqldadDO.Fill(tableDO)

            Catch ex As Exception
                MsgBox("No se ha podido elimiar los huespedes sin habitacion" & vbNewLine & ex.Message, MsgBoxStyle.Critical)
                Cursor = Cursors.Default
                sqlcon.Close()
                Exit Sub
            End Try
        Next
        sqlcon.Close()
        ' Finds the main window's launcher button by its text and disposes it before this form
        ' closes.
        For Each it As Control In Principal.FlowLayoutBotones.Controls
            If it.Text = "Reservar Habitaciones" Then
                it.Dispose()
            End If
        Next
        ' Closing fires the Closing handler above, which disposes the form.
        Me.Close()

    End Sub
End Class
