' Handles two actions on the reservations grid: reassigning the rooms of one reservation and
' cancelling one reservation outright. Reassigning copies the selected row's values into
' form-level fields (the rr and ca3 sets and PrecioPension) before the room-change dialog opens
' modally. After that dialog closes, it deletes occupancy rows for rooms the reservation no longer
' lists. Cancelling refuses invoiced or checked-out reservations and asks for confirmation and a
' reason. It then deletes the dependent rows, marks the reservation and writes a trace row in one
' transaction, and reloads the lists only after the commit.
Imports System.Data.SqlClient
Imports System.Data.Common
Imports System.Math
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports System.Net.Mail
Imports System.Data.OleDb


Partial Public Class GestionReservas
    Inherits System.Windows.Forms.Form

    Private Sub PictureBoxgrreasig_Click(sender As Object, e As EventArgs) Handles PictureBoxgrreasig.Click

        Dim filasselecionadas As Integer = 0
        Dim filasselecionadas2 As Integer = 0
        Dim RESCHECKOUT As String = "N"
        Dim conn As SqlConnection
        Dim sqlCmd As SqlCommand
        Dim sqlDa As SqlDataAdapter
        Dim dtTable As DataTable

        ' filas seleccionadas ?
        For Each row As DataGridViewRow In DataGridViewgrreservas.SelectedRows


            ' The last selected row wins, but the count below rejects anything other than exactly
            ' one row, so these values are used only when a single row is selected.
            rridreserva = Trim(row.Cells("resid").Value)
            RESCHECKOUT = Trim(row.Cells("RESCHECKOUT").Value)
            filasselecionadas = filasselecionadas + 1

        Next
        ' una sola
        If filasselecionadas <> 1 Then
            MsgBox("Seleccione una reserva (solo una)")
        Else
            ' A checked-out reservation shows this warning first but can still go ahead. The code
            ' typed next must equal the CodigoModificacion setting, or the handler leaves without
            ' changing anything.
            If RESCHECKOUT = "S" Then MsgBox("Reserva ya con check out, no se puede añadir nada")
            Dim Codmod As String
            If RESCHECKOUT = "S" Then
                Codmod = InputBox("Escribe el codigo de modificación", "")
                If Codmod <> My.Settings.CodigoModificacion Then
                    Exit Sub
                Else

                End If

            End If

            ' filas seleccionadas 2 ?
            For Each row2 As DataGridViewRow In DataGridViewgrreservas.SelectedRows
                filasselecionadas2 = filasselecionadas2 + 1
            Next
            ' The selection is counted a second time here. Given the check above, this branch is
            ' reached with exactly one row.
            If filasselecionadas2 = 0 Or filasselecionadas2 > 1 Then
                MsgBox("Selecciona una reserva (solo una)")
            Else
                ' pillamos la fila y sus celdas y asignamos
                For Each row3 As DataGridViewRow In DataGridViewgrreservas.SelectedRows

                    rridreserva = Trim(row3.Cells("RESID").Value)
                    ' Mid keeps the first ten characters of the cell's value as text, dropping
                    ' anything after them, such as a time part. The same cut is applied to the
                    ' start, end and second end dates.
                    rrfechaini = Mid(row3.Cells("RESFECHAINI").Value, 1, 10)
                    rrfechafin = Mid(row3.Cells("RESFECHAFIN").Value, 1, 10)
                    rrfechafin2 = Mid(row3.Cells("RESFECHAFIN2").Value, 1, 10)
                    rrPAX = Trim(row3.Cells("RESPAX").Value)
                    ' DateDiff with "d" counts day boundaries between start and end. A stay ending
                    ' three days after it starts gives 3, and equal dates give 0.
                    rrLosDias = DateDiff("d", rrfechaini, rrfechafin)
                    rrtipocomida = Trim(row3.Cells("RESIDTIPOCOMIDA").Value)

                    ' The ca3 fields get the same values as the rr fields from the same row, so
                    ' both sets describe one reservation when the dialog opens.
                    ca3idreserva = Trim(row3.Cells("RESID").Value)
                    ca3fechaini = Mid(row3.Cells("RESFECHAINI").Value, 1, 10)
                    ca3fechafin = Mid(row3.Cells("RESFECHAFIN").Value, 1, 10)
                    ca3hfechafin2 = Mid(row3.Cells("RESFECHAFIN2").Value, 1, 10)
                    ca3PAX = Trim(row3.Cells("RESPAX").Value)
                    ca3LosDias = DateDiff("d", ca3fechaini, ca3fechafin)


                    rrtipocomida = Trim(row3.Cells("RESIDTIPOCOMIDA").Value)
                    PrecioPension = Trim(row3.Cells("RESPRECIOPENSION").Value)

                Next

                ' ShowDialog blocks until the room-change form closes. Only then does the cleanup
                ' below run.
                CambioHabitaciones.ShowDialog()

                conn = New SqlConnection(CadenaConexionPrivaviaH)
                conn.Open()

                If conn.State = ConnectionState.Open Then
                Else
                    MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical)
                    Exit Sub
                End If

                ' This removes occupancy rows whose room no longer appears in the reservation's
                ' detail rows. If the reservation has no detail rows at all, every occupancy row
                ' for it is deleted. If the subquery returns a NULL room, NOT IN matches nothing
                ' and no row is deleted.
                sqlCmd = New SqlCommand("delete from DETALLEOCUPACION where DOIDRESERVA = @id
        and DONUMHABIACION not in (select DRESHABITACION from DETALLERESERVAS where DRESIDRESERVA = @id)", conn)
                sqlCmd.Parameters.AddWithValue("@id", rridreserva)

                sqlDa = New SqlDataAdapter(sqlCmd)
                dtTable = New DataTable

                sqlCmd.CommandTimeout = 100

                Try
                    ' Fill is used only to run the DELETE. No rows come back, so dtTable stays
                    ' empty.
                    sqlDa.Fill(dtTable)
                Catch ex As Exception
                    MsgBox("No se ha podido eliminar las reservas de este nº de reserva" & vbLf & ex.Message, MsgBoxStyle.Critical)
                    conn.Close()
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End Try

                ' The total label and both search boxes are reset because the detail grid is
                ' emptied just below.
                Labeldrtotal.Text = "0"

                conn.Close()


                TextBoxNomBus.Text = ""
                TextBoxgrresbus.Text = ""

                ' The detail grid's data source is taken as a table so its rows can be cleared in
                ' place. When the grid has no source, the clearing is skipped.
                dtLimpia = DataGridViewgrdetalle.DataSource

                If dtLimpia IsNot Nothing Then
                    dtLimpia.Rows.Clear()
                End If

                conn.Close()

            End If

        End If

    End Sub

    Private Sub PictureBoxgreli_Click(sender As Object, e As EventArgs) Handles PictureBoxgreli.Click

        ' eliminar todo
        Dim Respuesta As MsgBoxResult
        Dim motivoborrado As String
        Dim conn As SqlConnection
        Dim sqlCmd As SqlCommand
        Dim sqlDa As SqlDataAdapter
        Dim dtTable As DataTable

        Dim sqlCmd2 As SqlCommand
        Dim sqlDa2 As SqlDataAdapter
        Dim dtTable2 As DataTable

        Dim sqlCmd3 As SqlCommand
        Dim sqlDa3 As SqlDataAdapter
        Dim dtTable3 As DataTable

        Dim sqlCmd4 As SqlCommand
        Dim sqlDa4 As SqlDataAdapter
        Dim dtTable4 As DataTable

        Dim sqlCmd5 As SqlCommand
        Dim sqlDa5 As SqlDataAdapter
        Dim dtTable5 As DataTable

        Dim sqlCmd6 As SqlCommand
        Dim sqlDa6 As SqlDataAdapter
        Dim dtTable6 As DataTable

        Dim sqlCmd7 As SqlCommand
        Dim sqlDa7 As SqlDataAdapter
        Dim dtTable7 As DataTable

        Dim rridreserva2 As Object
        Dim filasselecionadas As Integer = 0
        Dim ccresnumfac As String = "0"

        ' Each selected row is checked against the invoices table on its own connection before the
        ' selection is counted. An invoice or a check-out on any selected row stops the whole
        ' action, even when several rows are selected.
        For Each row3 As DataGridViewRow In DataGridViewgrreservas.SelectedRows

            rridreserva2 = Trim(row3.Cells("RESID").Value)


            conn = New SqlConnection(CadenaConexionPrivaviaH)
            conn.Open()

            If conn.State = ConnectionState.Open Then
            Else
                MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical)
                Exit Sub
            End If

            sqlCmd = New SqlCommand("SELECT * FROM [SHERCOGESTIONHOTEL].[dbo].[FACTURAS] where FACIDRESERVA = @id", conn)
            sqlCmd.Parameters.AddWithValue("@id", rridreserva2)

            sqlDa = New SqlDataAdapter(sqlCmd)
            dtTable = New DataTable

            sqlCmd.CommandTimeout = 100

            Try
                sqlDa.Fill(dtTable)
            Catch ex As Exception
                MsgBox("No se ha podido comprobar si tiene factura este nº de reserva" & vbLf & ex.Message, MsgBoxStyle.Critical)
                conn.Close()
                Me.Cursor = Cursors.Default
                Exit Sub
            End Try

            conn.Close()

            ' A single matching invoice row is enough to block the cancellation.
            If dtTable.Rows.Count > 0 Then
                MsgBox("Ya esta con factura y contabilizada. no se puede eliminar")
                Exit Sub
            End If

            ccresnumfac = Trim(row3.Cells("RESFACNUM").Value)
            ' The check-out flag is compared with "S", the same marker the reassign handler uses.
            If row3.Cells("RESCHECKOUT").Value = "S" Then
                MsgBox("Ya esta con check out, está facturada y contabilizada. no se puede eliminar")
                Exit Sub
            End If

            filasselecionadas = filasselecionadas + 1

        Next
        ' una sola
        If filasselecionadas <> 1 Then
            MsgBox("Seleccione una reserva (solo una)")
            Exit Sub
        Else

            ' rridreserva2 still holds the id from the loop. With exactly one row selected, it is
            ' that reservation's id.
            Respuesta = MsgBox("Seguro que quiere eliminar la reserva: " & rridreserva2 & " por completo?", vbYesNo, "¿Eliminar?")
            If Respuesta = vbNo Then
                MsgBox("Eliminación Cancelada")
                Exit Sub
            End If

            motivoborrado = InputBox("Escribe porqué se cancela la reserva", "", "")
            ' The reason must be at least five characters. Cancelling the input box returns an
            ' empty string, giving length 0, so it is rejected the same way as a short answer like
            ' "no".
            If Len(motivoborrado) < 5 Then
                MsgBox("Escribe porqué se cancela la reserva. No has puesto el porqué")
                Exit Sub
            End If

            ' desasignar
            conn = New SqlConnection(CadenaConexionPrivaviaH)
            conn.Open()
            ' All seven commands below share this transaction. SqlClient requires every command
            ' run on a connection with a pending local transaction to have its Transaction
            ' property set, which is why each command assigns it.
            Dim tran As SqlTransaction = conn.BeginTransaction()

            If conn.State = ConnectionState.Open Then
            Else
                MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical)
                Exit Sub
            End If

            ' Dependent rows are removed in this order: occupancy, room details, extras, then web
            ' logins and salons. The RESERVAS row itself is only updated, never deleted.
            sqlCmd = New SqlCommand("delete FROM SHERCOGESTIONHOTEL.dbo.DETALLEOCUPACION where DOIDRESERVA = @id
        ", conn)
            sqlCmd.Parameters.AddWithValue("@id", rridreserva2)

            sqlDa = New SqlDataAdapter(sqlCmd)
            dtTable = New DataTable

            sqlCmd.CommandTimeout = 100
            sqlCmd.Transaction = tran

            Try
                sqlDa.Fill(dtTable)
            Catch ex As Exception
                MsgBox("No se ha podido eliminar la ocupación de la reserva" & vbLf & ex.Message, MsgBoxStyle.Critical)
                conn.Close()
                Me.Cursor = Cursors.Default
                Exit Sub
            End Try

            sqlCmd2 = New SqlCommand("delete FROM SHERCOGESTIONHOTEL.dbo.DETALLERESERVAS where DRESIDRESERVA = @id", conn)
            sqlCmd2.Parameters.AddWithValue("@id", rridreserva2)

            sqlDa2 = New SqlDataAdapter(sqlCmd2)
            dtTable2 = New DataTable

            sqlCmd2.CommandTimeout = 100
            sqlCmd2.Transaction = tran

            Try
                sqlDa2.Fill(dtTable2)
            Catch ex As Exception
                MsgBox("No se ha podido eliminar los detalles de la reserva" & vbLf & ex.Message, MsgBoxStyle.Critical)
                conn.Close()
                Me.Cursor = Cursors.Default
                Exit Sub
            End Try

            sqlCmd3 = New SqlCommand("delete FROM SHERCOGESTIONHOTEL.dbo.EXTRASRESERVA where ARRESERVA = @id", conn)
            sqlCmd3.Parameters.AddWithValue("@id", rridreserva2)

            sqlDa3 = New SqlDataAdapter(sqlCmd3)
            dtTable3 = New DataTable

            sqlCmd3.CommandTimeout = 100
            sqlCmd3.Transaction = tran

            Try
                sqlDa3.Fill(dtTable3)
            Catch ex As Exception
                MsgBox("No se ha podido eliminar los extras de la reserva" & vbLf & ex.Message, MsgBoxStyle.Critical)
                conn.Close()
                Me.Cursor = Cursors.Default
                Exit Sub
            End Try

            ' Cancelling sets resestado to 1 and stamps the date, user and reason, so the
            ' reservation row stays in the table as a record of the cancellation.
            sqlCmd4 = New SqlCommand("update SHERCOGESTIONHOTEL.dbo.RESERVAS set resestado = 1," &
                                 "RESFECHHACANCEL = @fecha,RESUSUARIOCANCEL = @usuario,
        RESOBSCANCEL = @motivo  where RESID = @id", conn)
            ' The date is sent as a date, not as text in the current culture's format.
            sqlCmd4.Parameters.AddWithValue("@fecha", Date.Now)
            ' A Nothing value given to AddWithValue leaves the parameter unsent and makes the
            ' command fail. If() substitutes an empty string when UsuarioActivo is Nothing.
            sqlCmd4.Parameters.AddWithValue("@usuario", If(UsuarioActivo, ""))
            ' The reason is trimmed before storing. The length check above ran on the untrimmed
            ' text.
            sqlCmd4.Parameters.AddWithValue("@motivo", motivoborrado.Trim)
            sqlCmd4.Parameters.AddWithValue("@id", rridreserva2)

            sqlDa4 = New SqlDataAdapter(sqlCmd4)
            dtTable4 = New DataTable

            sqlCmd4.CommandTimeout = 100
            sqlCmd4.Transaction = tran

            Try
                sqlDa4.Fill(dtTable4)
            Catch ex As Exception
                MsgBox("No se ha podido eliminar la reserva" & vbLf & ex.Message, MsgBoxStyle.Critical)
                conn.Close()
                Me.Cursor = Cursors.Default
                Exit Sub
            End Try

            ' lOGINWEB
            sqlCmd5 = New SqlCommand("delete FROM SHERCOGESTIONHOTEL.dbo.LOGINWEB where LORESERVA = @id", conn)
            sqlCmd5.Parameters.AddWithValue("@id", rridreserva2)

            sqlDa5 = New SqlDataAdapter(sqlCmd5)
            dtTable5 = New DataTable

            sqlCmd5.CommandTimeout = 100
            sqlCmd5.Transaction = tran

            Try
                sqlDa5.Fill(dtTable5)
            Catch ex As Exception
                MsgBox("No se ha podido eliminar los login de la reserva" & vbLf & ex.Message, MsgBoxStyle.Critical)
                conn.Close()
                Me.Cursor = Cursors.Default
                Exit Sub
            End Try

            ' DETALLESALONES
            sqlCmd6 = New SqlCommand("delete FROM SHERCOGESTIONHOTEL.dbo.DETALLESALONES where SALIDRESERVA = @id", conn)
            sqlCmd6.Parameters.AddWithValue("@id", rridreserva2)

            sqlDa6 = New SqlDataAdapter(sqlCmd6)
            dtTable6 = New DataTable

            sqlCmd6.CommandTimeout = 100
            sqlCmd6.Transaction = tran

            Try
                sqlDa6.Fill(dtTable6)
            Catch ex As Exception
                MsgBox("No se ha podido eliminar los salones de la reserva" & vbLf & ex.Message, MsgBoxStyle.Critical)
                conn.Close()
                Me.Cursor = Cursors.Default
                Exit Sub
            End Try


            ' Action code 4 is written with an observation built in SQL by appending the id. The
            ' id is sent as text from Trim, so the string concatenation works.
            sqlCmd7 = New SqlCommand("insert into trazas (TZFECHA,TZEMPLEADO,TZRESERVA,TZIDACCION,TZOBSERVACION)
                        values (@fecha,@usuario,@id,4,
                        'Eliminada reserva: ' + @id)", conn)
            sqlCmd7.Parameters.AddWithValue("@fecha", Date.Now)
            sqlCmd7.Parameters.AddWithValue("@usuario", If(UsuarioActivo, ""))
            sqlCmd7.Parameters.AddWithValue("@id", rridreserva2)

            sqlDa7 = New SqlDataAdapter(sqlCmd7)
            dtTable7 = New DataTable

            sqlCmd7.CommandTimeout = 100
            sqlCmd7.Transaction = tran

            Try
                sqlDa7.Fill(dtTable7)
            Catch ex As Exception
                MsgBox("No se ha podido añadir la traza" & vbLf & ex.Message, MsgBoxStyle.Critical)
                conn.Close()
                Me.Cursor = Cursors.Default
                Exit Sub
            End Try

            ' The commit is reached only when all seven statements succeed. Any earlier failure
            ' leaves the handler through its Catch before this line runs.
            tran.Commit()


            ' These reload calls run only after the commit, so they read data that already
            ' includes the cancellation.
            RellenaDatos()
            PintaReservas()


            conn.Close()

            ' The success message appears after the connection is closed and the lists have been
            ' reloaded.
            MsgBox("Reserva eliminada con éxito")


        End If

    End Sub

End Class
