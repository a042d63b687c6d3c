' Handles the reservation-detail grid where staff mark whether a room's key has been handed over,
' plus a few small handlers of the same form. A row-header double-click checks each selected room,
' flips its DRESLLAVEENTREGADA flag between "N" and "S", writes a trace row and changes
' HABITACIONES.HAESTADO. It then reloads the grid for the reservation of the last selected row and
' recolours it. The colouring rule is repeated in the column-header click handler, so both copies
' must change together. The other handlers reset search fields, require a single selected row
' before opening other dialogs, and close the form.
Imports System.Data.SqlClient

Partial Public Class GestionReservas
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Everything runs on one connection opened here. If opening throws, the exception is
    ''' swallowed, and the State test below is what reports the failure and stops.
    ''' </summary>
    Private Sub DataGridViewgrdetalle_RowHeaderMouseDoubleClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DataGridViewgrdetalle.RowHeaderMouseDoubleClick
        Using conn As New SqlConnection(CadenaConexionPrivaviaH)
        Try
            conn.Open()
        Catch ex As Exception
        End Try
        If conn.State = ConnectionState.Open Then
        Else
            MsgBox("No se ha podido conectar al servidor", vbCritical)
            Exit Sub
        End If

        ' Holds the reservation id of the last processed selected row. The reload after the loop
        ' uses it, so with several rows selected, only that reservation is shown afterwards.
        Dim resid = ""

        Dim consulta As SqlCommand
        Dim da As SqlDataAdapter
        Dim dt As DataTable

        For Each row As DataGridViewRow In Me.DataGridViewgrdetalle.SelectedRows

            Dim habi = row.Cells("DONUMHABIACION").Value
            resid = row.Cells("DOIDRESERVA").Value
            Dim llave = row.Cells("DRESLLAVEENTREGADA").Value
            Dim nomcli = row.Cells("nombre").Value

            ' Rows from the second half of the reload query have an empty nombre, meaning the room
            ' is reserved but has no occupation row. A key can therefore only be handed over for a
            ' room with a registered guest.
            If nomcli = "" Then
                MsgBox("No se puede entrgar llaves si no hay huesped", vbCritical)
                Exit Sub
            End If
            ' The flag works as a toggle. "N" runs the delivery checks and becomes "S"; any other
            ' value becomes "N" with no checks. After a reload, the loop at the end turns DBNull
            ' cells into "N", so those rows take the delivery path.
            If llave = "N" Then

                ' Finds the most recent occupation of the same room by a different reservation,
                ' dated today or earlier. If that stay has DOCHECKOUT = "N", the previous guest
                ' has not checked out and delivery is refused.
                Dim sqlte = "SELECT TOP 1  DOIDRESERVA AS reserva, DOCHECKOUT
                FROM [SHERCOGESTIONHOTEL].[dbo].[DETALLEOCUPACION]
                WHERE DONUMHABIACION = @habi
                AND DOIDRESERVA <> @resid and DOFECHA <= @fecha
                ORDER BY DOFECHA DESC;"

                consulta = New SqlCommand(sqlte, conn)
                consulta.Parameters.AddWithValue("@habi", Convert.ToString(habi))
                consulta.Parameters.AddWithValue("@resid", resid)
                ' @fecha is the first ten characters of the current date converted to a string, so
                ' its format follows the machine's culture. For a dd/MM/yyyy culture it is the
                ' date without the time, and the server must read it in that form.
                consulta.Parameters.AddWithValue("@fecha", Mid(Date.Now, 1, 10))
                da = New SqlDataAdapter(consulta)

                dt = New DataTable()

                ' Each command in this handler gets a 100-second timeout instead of the default.
                consulta.CommandTimeout = 100

                Try
                    da.Fill(dt)
                Catch ex As Exception
                    MsgBox("No se ha podido comprobar si la habitación tiene check out" & vbLf & ex.Message, vbCritical)
                    Cursor = Cursors.Default
                    Exit Sub
                End Try

                ' An empty result, meaning no earlier occupation by another reservation, lets
                ' delivery go ahead.
                If dt.Rows.Count > 0 Then
                    Dim cko As String = Convert.ToString(dt.Rows(0)("DOCHECKOUT"))
                    Dim resan As String = Convert.ToString(dt.Rows(0)("reserva"))
                    If cko = "N" Then
                        MsgBox("No se puede entrgar llaves no tiene el Check OUT de la reserva anterior " & resan, vbCritical)
                        Exit Sub
                    End If
                End If

                ' Set before the room-state check. If that check refuses, the handler exits before
                ' anything is written, so the new value is never saved.
                llave = "S"

                ' Blocks delivery when the room has HATIPOESTACIA = 1 and HAESTADO above 1.
                ' Delivering a key sets HAESTADO to '2' below, so such a room stays blocked (2 >
                ' 1) until its state goes back to 1, for example by undoing the delivery here.
                sqlte = "SELECT HANUMEROHAB
                FROM SHERCOGESTIONHOTEL.dbo.HABITACIONES
                where HATIPOESTACIA = 1  and HAESTADO > 1 and HANUMEROHAB = @habi"


                consulta = New SqlCommand(sqlte, conn)
                consulta.Parameters.AddWithValue("@habi", Convert.ToString(habi))
                da = New SqlDataAdapter(consulta)

                dt = New DataTable()

                consulta.CommandTimeout = 100

                Try
                    da.Fill(dt)
                Catch ex As Exception
                    MsgBox("No se ha podido obtener el control de las habitaciones" & vbLf & ex.Message, vbCritical)
                    Cursor = Cursors.Default
                    Exit Sub
                End Try

                ' Any returned row means the room is blocked. No row means delivery goes ahead
                ' after the reminder.
                If dt.Rows.Count > 0 Then
                    MsgBox("No se puede entrgar llaves porqué la habitación esta sucia, tienes que liberarla primero si ya la han limpiado", vbCritical)
                    Exit Sub
                Else
                    MsgBox("Acuerdate de dar el pase de puerta", vbOKOnly)
                End If
            Else
                llave = "N"
            End If


            ' Stores the new flag for this reservation and room. Fill is used to run the statement
            ' and returns no rows. A failure here stops the handler, leaving rows already
            ' processed in this loop saved and the rest unchanged.
            Dim consulta2 As New SqlCommand("update DETALLERESERVAS set DRESLLAVEENTREGADA = @llave where DRESIDRESERVA = @resid and DRESHABITACION = @habi", conn)
            consulta2.Parameters.AddWithValue("@llave", llave)
            consulta2.Parameters.AddWithValue("@resid", resid)
            consulta2.Parameters.AddWithValue("@habi", Convert.ToString(habi))
            Dim da2 As New SqlDataAdapter(consulta2)

            Dim dt2 As New DataTable()

            consulta2.CommandTimeout = 100

            Try
                da2.Fill(dt2)
            Catch ex As Exception
                MsgBox("No se ha podido comprobar si esta asignada" & vbLf & ex.Message, vbCritical)
                Cursor = Cursors.Default
                Exit Sub
            End Try


            ' Delivery path: the trace with action 13 and an "entregada" note is written first,
            ' then HAESTADO is set to '2'. Both paths use action 13 and differ only in the note
            ' text, the room state and the order of the two writes.
            If llave = "S" Then
                Dim consulta6 As New SqlCommand("insert into trazas (TZFECHA,TZEMPLEADO,TZRESERVA,TZIDACCION,TZOBSERVACION,TZHABITACION)
                        values (@fecha,@empleado,@resid,13,
                        @observacion,@habi)", conn)
                ' The trace date is sent as the current date-time formatted as a string by the
                ' machine's culture.
                consulta6.Parameters.AddWithValue("@fecha", CStr(Date.Now))
                consulta6.Parameters.AddWithValue("@empleado", UsuarioActivo & "")
                consulta6.Parameters.AddWithValue("@resid", resid)
                consulta6.Parameters.AddWithValue("@observacion", "Llave entregada de la habitación " & Convert.ToString(habi) & " de la reserva: " & resid)
                consulta6.Parameters.AddWithValue("@habi", Convert.ToString(habi))
                Dim da6 As New SqlDataAdapter(consulta6)

                Dim dt6 As New DataTable()

                consulta6.CommandTimeout = 100

                Try
                    da6.Fill(dt6)
                Catch ex As Exception
                    MsgBox("No se ha podido añadir la traza" & vbLf & ex.Message, vbCritical)
                    Cursor = Cursors.Default
                    Exit Sub
                End Try

                ' HAESTADO '2' is the value the delivery check above treats as blocked for rooms
                ' with HATIPOESTACIA = 1.
                Dim consulta9 As New SqlCommand("update habitaciones set haestado = '2' where HANUMEROHAB = @habi", conn)
                consulta9.Parameters.AddWithValue("@habi", Convert.ToString(habi))
                Dim da9 As New SqlDataAdapter(consulta9)

                Dim dt9 As New DataTable()

                consulta9.CommandTimeout = 100

                Try
                    da9.Fill(dt9)
                Catch ex As Exception
                    MsgBox("No se ha podido poner en sucia" & vbLf & ex.Message, vbCritical)
                    Cursor = Cursors.Default
                    Exit Sub
                End Try

            Else
                ' Undo path: HAESTADO goes back to '1' before the trace is written. If the trace
                ' insert then fails, the room is already at state 1 and the flag at "N", with no
                ' trace row.
                Dim consulta9 As New SqlCommand("update habitaciones set haestado = '1' where HANUMEROHAB = @habi", conn)
                consulta9.Parameters.AddWithValue("@habi", Convert.ToString(habi))
                Dim da9 As New SqlDataAdapter(consulta9)

                Dim dt9 As New DataTable()

                consulta9.CommandTimeout = 100

                Try
                    da9.Fill(dt9)
                Catch ex As Exception
                    MsgBox("No se ha podido poner en sucia" & vbLf & ex.Message, vbCritical)
                    Cursor = Cursors.Default
                    Exit Sub
                End Try

                Dim consulta6 As New SqlCommand("insert into trazas (TZFECHA,TZEMPLEADO,TZRESERVA,TZIDACCION,TZOBSERVACION,TZHABITACION)
                        values (@fecha,@empleado,@resid,13,
                        @observacion,@habi)", conn)
                consulta6.Parameters.AddWithValue("@fecha", CStr(Date.Now))
                consulta6.Parameters.AddWithValue("@empleado", UsuarioActivo & "")
                consulta6.Parameters.AddWithValue("@resid", resid)
                consulta6.Parameters.AddWithValue("@observacion", "Llave desentregada de la habitación " & Convert.ToString(habi) & " de la reserva: " & resid)
                consulta6.Parameters.AddWithValue("@habi", Convert.ToString(habi))
                Dim da6 As New SqlDataAdapter(consulta6)

                Dim dt6 As New DataTable()

                consulta6.CommandTimeout = 100

                Try
                    da6.Fill(dt6)
                Catch ex As Exception
                    MsgBox("No se ha podido añadir la traza" & vbLf & ex.Message, vbCritical)
                    Cursor = Cursors.Default
                    Exit Sub
                End Try


            End If

        Next

        ' Reloads the grid for the reservation. The first SELECT lists rooms that have an
        ' occupation row, with their guest. The second adds rooms reserved in DETALLERESERVAS with
        ' no occupation row, blank guest fields and the flag defaulted to "N" by ISNULL. Both
        ' halves must keep the same eleven columns in the same order, because the formatting below
        ' addresses columns by index.
        Dim cons = New SqlCommand("SELECT distinct  DOIDCLIENTE,DRESLLAVEENTREGADA ,try_CAST(DONUMHABIACION AS INT) as DONUMHABIACION ,usdni,(rtrim(USNOMBRE) + ' ' + rtrim(USAPELLIDO1) + ' ' + rtrim(USAPELLIDO2)) as nombre
       ,CHNOMBRE,DOIDRESERVA,DOID,DOFECHA,DODIAS,DRESPRECIO  
        FROM SHERCOGESTIONHOTEL.dbo.DETALLEOCUPACION
        inner join CLIENTES on DOIDCLIENTE = USID
        inner join HABITACIONES on DONUMHABIACION = HANUMEROHAB
        inner join dbo.TIPOHABITACION on HATIPOHABITACION = CHID
        left join DETALLERESERVAS on DOIDRESERVA = DRESIDRESERVA and DONUMHABIACION = DRESHABITACION
        where DOIDRESERVA = @resid
        --group by DONUMHABIACION,CHNOMBRE,DOIDRESERVA,DOID,DOFECHA,DODIAS,DOIDCLIENTE,USNOMBRE,USAPELLIDO1,USAPELLIDO2,usdni
		union all

		SELECT distinct  '' as DOIDCLIENTE,max(isnull(DRESLLAVEENTREGADA,'N')) as DRESLLAVEENTREGADA,try_CAST(DRESHABITACION AS INT) as DONUMHABIACION ,'' as usdni,'' as nombre
        , CHNOMBRE,DRESIDRESERVA,'' as DOID,'' as DOFECHA,'' as DODIAS,DRESPRECIO
        FROM SHERCOGESTIONHOTEL.dbo.DETALLERESERVAS
        inner join HABITACIONES on DRESHABITACION = HANUMEROHAB
        inner join dbo.TIPOHABITACION on HATIPOHABITACION = CHID
        where DRESIDRESERVA = @resid
        and DRESHABITACION not in (select DONUMHABIACION     
        FROM SHERCOGESTIONHOTEL.dbo.DETALLEOCUPACION      
        inner join CLIENTES on DOIDCLIENTE = USID       
        inner join HABITACIONES on DONUMHABIACION = HANUMEROHAB    
        inner join dbo.TIPOHABITACION on HATIPOHABITACION = CHID   
        where DOIDRESERVA = @resid)
        group by DRESHABITACION, CHNOMBRE,DRESIDRESERVA,DRESPRECIO
        order by DONUMHABIACION", conn)
        cons.Parameters.AddWithValue("@resid", resid)
        Dim adapter = New SqlDataAdapter(cons)

        Dim tabla = New DataTable

        cons.CommandTimeout = 100

        Try
            adapter.Fill(tabla)
        Catch ex As Exception
            MsgBox("No se ha podido obtener los huéspedes con habitación por reserva" & vbLf & ex.Message, vbCritical)
            Cursor = Cursors.Default
            Exit Sub
        End Try

        Try
            DataGridViewgrdetalle.DataSource = tabla

            ' Indexes follow the SELECT order: 0 client id (hidden), 1 key flag, 2 room, 3 DNI, 4
            ' guest name, 5 room type, 6 to 9 reservation id, occupation id, date and days
            ' (hidden), 10 price.
            DataGridViewgrdetalle.Columns(0).Visible = False

            DataGridViewgrdetalle.Columns(1).HeaderText = "LL"
            DataGridViewgrdetalle.Columns(1).Width = 30
            DataGridViewgrdetalle.Columns(2).HeaderText = "Habit"
            DataGridViewgrdetalle.Columns(2).Width = 50
            DataGridViewgrdetalle.Columns(3).HeaderText = "DNI"
            DataGridViewgrdetalle.Columns(3).Width = 85
            DataGridViewgrdetalle.Columns(4).HeaderText = "Huésped"
            DataGridViewgrdetalle.Columns(4).Width = 200
            DataGridViewgrdetalle.Columns(5).HeaderText = "Tipo"
            DataGridViewgrdetalle.Columns(5).Width = 240
            DataGridViewgrdetalle.Columns(6).Visible = False
            DataGridViewgrdetalle.Columns(7).Visible = False
            DataGridViewgrdetalle.Columns(8).Visible = False
            DataGridViewgrdetalle.Columns(9).Visible = False
            DataGridViewgrdetalle.Columns(10).HeaderText = "Precio"
            DataGridViewgrdetalle.Columns(10).Width = 70

        Catch ex As Exception
            MsgBox("No se ha podido obtener los huéspedes con habitación" & vbLf & ex.Message, vbCritical)
            Cursor = Cursors.Default
            Exit Sub
        End Try

        conn.Close()

        ' Turns NULL flags, which come from the left join in the first query half, into "N". Flag,
        ' room, DNI and guest cells are coloured green for "S" and grey otherwise.
        For Each row As DataGridViewRow In DataGridViewgrdetalle.Rows
            If row.Cells("DRESLLAVEENTREGADA").Value Is DBNull.Value Then
                row.Cells("DRESLLAVEENTREGADA").Value = "N"
            End If

            If row.Cells("DRESLLAVEENTREGADA").Value = "S" Then
                row.Cells("DRESLLAVEENTREGADA").Style.BackColor = Color.LightGreen
                row.Cells("DONUMHABIACION").Style.BackColor = Color.LightGreen
                row.Cells("nombre").Style.BackColor = Color.LightGreen
                row.Cells("usdni").Style.BackColor = Color.LightGreen
            Else
                row.Cells("DRESLLAVEENTREGADA").Style.BackColor = Color.LightGray
                row.Cells("DONUMHABIACION").Style.BackColor = Color.LightGray
                row.Cells("nombre").Style.BackColor = Color.LightGray
                row.Cells("usdni").Style.BackColor = Color.LightGray
            End If
        Next

        End Using
    End Sub

    ''' <summary>
    ''' Re-applies the same NULL-to-"N" rule and green/grey colouring used at the end of the
    ''' double-click handler whenever a column header is clicked. The two copies must stay
    ''' identical.
    ''' </summary>
    Private Sub DataGridViewgrdetalle_ColumnHeaderMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DataGridViewgrdetalle.ColumnHeaderMouseClick

        For Each row As DataGridViewRow In DataGridViewgrdetalle.Rows
            If row.Cells("DRESLLAVEENTREGADA").Value Is DBNull.Value Then
                row.Cells("DRESLLAVEENTREGADA").Value = "N"
            End If

            If row.Cells("DRESLLAVEENTREGADA").Value = "S" Then
                row.Cells("DRESLLAVEENTREGADA").Style.BackColor = Color.LightGreen
                row.Cells("DONUMHABIACION").Style.BackColor = Color.LightGreen
                row.Cells("nombre").Style.BackColor = Color.LightGreen
                row.Cells("usdni").Style.BackColor = Color.LightGreen
            Else
                row.Cells("DRESLLAVEENTREGADA").Style.BackColor = Color.LightGray
                row.Cells("DONUMHABIACION").Style.BackColor = Color.LightGray
                row.Cells("nombre").Style.BackColor = Color.LightGray
                row.Cells("usdni").Style.BackColor = Color.LightGray
            End If
        Next
    End Sub

    ''' <summary>
    ''' Puts the caret at the first mask position so typing fills the mask from its start. The same
    ''' pair of handlers is repeated for the other two masked boxes.
    ''' </summary>
    Private Sub MaskedTextBoxinibus_GotFocus(sender As Object, e As EventArgs) Handles MaskedTextBoxinibus.GotFocus
        MaskedTextBoxinibus.SelectionStart = 0
    End Sub

    Private Sub MaskedTextBoxinibus_Click(sender As Object, e As EventArgs) Handles MaskedTextBoxinibus.Click
        MaskedTextBoxinibus.SelectionStart = 0
    End Sub

    Private Sub MaskedTextBoxfinbus_GotFocus(sender As Object, e As EventArgs) Handles MaskedTextBoxfinbus.GotFocus
        MaskedTextBoxfinbus.SelectionStart = 0
    End Sub

    Private Sub MaskedTextBoxfinbus_Click(sender As Object, e As EventArgs) Handles MaskedTextBoxfinbus.Click
        MaskedTextBoxfinbus.SelectionStart = 0
    End Sub

    Private Sub MaskedTextBoxCont_Click(sender As Object, e As EventArgs) Handles MaskedTextBoxCont.Click
        MaskedTextBoxCont.SelectionStart = 0
    End Sub

    Private Sub MaskedTextBoxCont_GotFocus(sender As Object, e As EventArgs) Handles MaskedTextBoxCont.GotFocus
        MaskedTextBoxCont.SelectionStart = 0
    End Sub

    ''' <summary>
    ''' Removes the button captioned "Gestión de Reservas" from the main form's button panel before
    ''' disposing this form. The match is on the exact caption text.
    ''' </summary>
    Private Sub PictureBox2_Click(sender As Object, e As EventArgs) Handles PictureBox2.Click
        For Each ctrl As Control In Principal.FlowLayoutBotones.Controls
            If ctrl.Text = "Gestión de Reservas" Then
                ctrl.Dispose()
            End If
        Next

        Me.Dispose()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Counts the selected reservation rows and keeps the values of the last one. Only exactly one
    ''' selected row lets the handler continue.
    ''' </summary>
    Private Sub PictureBox3_Click_1(sender As Object, e As EventArgs) Handles PictureBox3.Click
        Dim inc = 0
        Dim cko = "N"
        For Each row As DataGridViewRow In DataGridViewgrreservas.SelectedRows
            añreserva = Trim(row.Cells("resid").Value)
            cko = Trim(row.Cells("RESCHECKOUT").Value)
            inc += 1
        Next
        If inc = 1 Then
            ' A checked-out reservation can still be changed if the typed code equals
            ' My.Settings.CodigoModificacion. Any other input exits.
            If cko = "S" Then
                MsgBox("Reserva ya con check out, no se puede añadir nada")
                Dim ped = InputBox("Escribe el codigo de modificación")
                If ped = My.Settings.CodigoModificacion Then
                Else
                    Exit Sub
                End If
            End If
            AñadirExtras.ShowDialog()

            ' After the extras dialog closes, the detail grid's bound table is emptied and the
            ' total and search boxes are cleared, so the grid no longer shows data from before the
            ' change.
            dtLimpia = DataGridViewgrdetalle.DataSource

            If dtLimpia IsNot Nothing Then
                ' Vacías la tabla
                dtLimpia.Rows.Clear()
            End If
            Labeldrtotal.Text = "0"
            TextBoxNomBus.Text = ""
            TextBoxgrresbus.Text = ""

        Else
            MsgBox("Seleccione una reserva (solo una)")
        End If
    End Sub

    ''' <summary>
    ''' Uses the same single-selection rule. A reservation with RESPAGADO = "S" is refused;
    ''' otherwise its id is passed through ITreserva to the dialog, which is shown modally.
    ''' </summary>
    Private Sub PictureBox1_Click_1(sender As Object, e As EventArgs) Handles PictureBox1.Click
        Dim inc = 0
        Dim pag = "N"
        For Each row As DataGridViewRow In DataGridViewgrreservas.SelectedRows
            itnombre = Trim(row.Cells("nombre").Value)
            rridreserva = Trim(row.Cells("resid").Value)
            pag = Trim(row.Cells("RESPAGADO").Value)
            inc += 1
        Next
        If inc = 1 Then
            If pag = "S" Then
                MsgBox("Reserva ya facturada, no se puede hacer nada")
            Else
                ITreserva = rridreserva
                imprimirtickets.ShowDialog()
            End If
        Else
            MsgBox("Seleccione una reserva (solo una)")
        End If
    End Sub

    ''' <summary>
    ''' Clears every search field and sets both comparison combo boxes back to "=".
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        TextBoxgrresbus.Text = ""
        TextBoxNomBus.Text = ""
        MaskedTextBoxinibus.Text = ""
        MaskedTextBoxfinbus.Text = ""
        MaskedTextBoxCont.Text = ""
        TextBoxbushab.Text = ""
        ComboBoxrtcontrolgr.Text = "="
        ComboBoxrtcontrolgrs.Text = "="
    End Sub
End Class
