' Removes the guests ticked in the guest grid from the current reservation, then reloads the
' reservation's room and guest grids and recolours each room by how many guests it holds. Each
' ticked guest's occupancy row is deleted, their client record is deleted and an audit row is
' written, one transaction per guest. A single connection is opened once and serves the deletes
' and both reload queries. Every exit after the connection opens closes it. Form-level state is
' shared through the reservation id, the one-time column flags, the checkbox column objects and
' dtLimpia.
Imports System.Data.SqlClient

Partial Public Class AgregarHuespedes
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on a click of the delete picture box. Nothing is touched in the database until at least
    ''' one row is ticked and the user confirms.
    ''' </summary>
    Private Sub PictureBoxbtnelim_Click(sender As Object, e As EventArgs) Handles PictureBoxbtnelim.Click
        ' Ending any checkbox edit in progress on the grid commits it, so the count below reads
        ' the committed value.
        PictureBoxahasig.Select()
        DataGridViewahhabconhuesp.EndEdit()
        Dim registro As Integer = 0
        Dim vacios As String = ""
        Dim valor1 As String = "0"
        Dim resultado As Integer = 0
        Dim numhab As String = ""
        Dim nombrecliente As String = ""
        Dim valorcel As DateTime
        Dim valordtp, valordtp1, dh1, dh2 As DateTime

        ' The label texts are converted implicitly to DateTime, which throws if either text does
        ' not parse as a date under the current culture.
        dh1 = Labelahdesde.Text.Trim
        dh2 = Labelahhasta.Text.Trim
        ' Moves the upper bound back one day. Mid keeps the first ten characters of the
        ' culture-formatted date string, and that string is converted back to a DateTime.
        dh2 = Mid(DateAdd("d", -1, dh2), 1, 10)

        Dim cnn As SqlConnection
        Dim comando As SqlCommand
        Dim adaptador As SqlDataAdapter
        Dim tabla As DataTable
        Dim comando1 As SqlCommand
        Dim adaptador1 As SqlDataAdapter
        Dim tabla1 As DataTable

        Dim resp As MsgBoxResult
        For Each row As DataGridViewRow In DataGridViewahhabconhuesp.Rows
            ' A checkbox cell whose value is Nothing converts to False, so rows never ticked are
            ' not counted.
            Dim check As Boolean = row.Cells("Selho").Value
            If check = True Then
                registro = registro + 1
            End If
        Next

        ' Exits before any connection is opened, so there is nothing to close here.
        If registro = 0 Then
            MsgBox("No hay nada seleccionado")
            Exit Sub
        End If

        ' The same open connection is reused below for every delete, the audit insert and both
        ' reload queries.
        cnn = New SqlConnection(CadenaConexionPrivaviaH)
        cnn.Open() 'Abre la conexión con SQL Server
        If cnn.State = ConnectionState.Open Then
        Else
            MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' This is always true here, because a count of zero has already exited above.
        If registro > 0 Then
            resp = MsgBox("¿Quieres eliminar de la reserva los huespedes seleccionados ( " & registro & " )?", MsgBoxStyle.YesNo, "¿Eliminar?")
            If resp = MsgBoxResult.No Then
                MsgBox("Operacion cancelada", MsgBoxStyle.Critical)
                Me.Cursor = Cursors.Default
                cnn.Close()
                Exit Sub
            End If

            ' Each selected guest's three statements run in one transaction. If one fails, that
            ' guest is rolled back, the guests already handled stay deleted and the rest are never processed.
            For Each row As DataGridViewRow In DataGridViewahhabconhuesp.Rows
                Dim check1 As Boolean = row.Cells("Selho").Value
                If check1 = True Then
                    ' The transaction belongs to the shared connection. While it is pending,
                    ' SqlClient requires each command on that connection to have its Transaction
                    ' set, which is why each of the three commands assigns it.
                    Dim trans As SqlTransaction = cnn.BeginTransaction()
                    comando1 = New SqlCommand("delete from DETALLEOCUPACION where DOID = @doid", cnn)
                    comando1.Transaction = trans
                    ' The row's DOID identifies the single occupancy record being removed. The
                    ' value is passed as a string parameter.
                    comando1.Parameters.AddWithValue("@doid", Convert.ToString(row.Cells("DOID").Value))
                    adaptador1 = New SqlDataAdapter(comando1)
                    tabla1 = New DataTable
                    comando1.CommandTimeout = 100
                    Try
                        ' Fill is used only to execute the DELETE. No rows come back and tabla1 is
                        ' discarded.
                        adaptador1.Fill(tabla1)
                    Catch ex As Exception
                        MsgBox("No se ha podido borrar la asignación" & vbLf & ex.Message, MsgBoxStyle.Critical)
                        Me.Cursor = Cursors.Default
                        trans.Rollback()
                        cnn.Close()
                        Exit Sub
                    End Try

                    ' Deletes the guest's whole client record, keyed by the row's usid, not just
                    ' its link to this reservation.
                    comando1 = New SqlCommand("delete from clientes where USID = @usid", cnn)
                    comando1.Transaction = trans
                    comando1.Parameters.AddWithValue("@usid", Convert.ToString(row.Cells("usid").Value))
                    adaptador1 = New SqlDataAdapter(comando1)
                    tabla1 = New DataTable
                    comando1.CommandTimeout = 100
                    Try
                        adaptador1.Fill(tabla1)
                    Catch ex As Exception
                        MsgBox("No se ha podido borrar de clientes" & vbLf & ex.Message, MsgBoxStyle.Critical)
                        Me.Cursor = Cursors.Default
                        trans.Rollback()
                        cnn.Close()
                        Exit Sub
                    End Try

                    ' The action id is fixed inside the SQL text. The reservation number is taken
                    ' from the label, not from ahidreserva.
                    comando1 = New SqlCommand("insert into trazas (TZFECHA,TZEMPLEADO,TZRESERVA,TZIDACCION,TZOBSERVACION)
                            values (@fecha,@empleado,@reserva,46,
                            @observacion)", cnn)
                    comando1.Transaction = trans
                    comando1.Parameters.AddWithValue("@fecha", DateTime.Now)
                    comando1.Parameters.AddWithValue("@empleado", Convert.ToString(UsuarioActivo))
                    comando1.Parameters.AddWithValue("@reserva", Labelahidres.Text.Trim)
                    ' The query below joins DOIDCLIENTE to USID, so the logged client number
                    ' equals the usid deleted above.
                    comando1.Parameters.AddWithValue("@observacion", "Eliminado el cliente nº " & Convert.ToString(row.Cells("DOIDCLIENTE").Value))
                    adaptador1 = New SqlDataAdapter(comando1)
                    tabla1 = New DataTable
                    comando1.CommandTimeout = 100
                    Try
                        adaptador1.Fill(tabla1)
                    Catch ex As Exception
                        MsgBox("No se ha podido añadir la traza" & vbLf & ex.Message, MsgBoxStyle.Critical)
                        Me.Cursor = Cursors.Default
                        trans.Rollback()
                        cnn.Close()
                        Exit Sub
                    End Try
                    ' Commits only after all three statements for this guest have succeeded.
                    trans.Commit()
                End If
            Next

        End If


        ' Empties the table bound to DataGridViewghhuesp, clearing that grid before the reload.
        dtLimpia = DataGridViewghhuesp.DataSource
        If dtLimpia IsNot Nothing Then
            dtLimpia.Rows.Clear()
        End If

        ' Returns one row per room in the reservation with its capacity. "0 as Ocupado" adds a
        ' counter column that starts at zero and is filled in by the colouring loop at the end.
        comando = New SqlCommand("SELECT DISTINCT DRESHABITACION, HACAPACIDAD,0 as Ocupado,DRESSUPLETORIA,DRESCUNA
        FROM SHERCOGESTIONHOTEL.dbo.DETALLERESERVAS
        inner join HABITACIONES on DRESHABITACION = HANUMEROHAB
        where DRESIDRESERVA = @idres
        --and DRESHABITACION not in (select DONUMHABIACION from DETALLEOCUPACION where DOIDRESERVA = @idres)
        order by DRESHABITACION ", cnn)
        comando.Parameters.AddWithValue("@idres", Convert.ToString(ahidreserva))
        adaptador = New SqlDataAdapter(comando)
        tabla = New DataTable
        comando.CommandTimeout = 100
        Try
            adaptador.Fill(tabla)
        Catch ex As Exception
            MsgBox("No se ha podido obtener los datos de las habitaciones asignadas a esta reserva" & vbLf & ex.Message, MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            cnn.Close()
            Exit Sub
        End Try

        Try
            DataGridViewahhabdisp.DataSource = tabla

            ' The flag makes sure the checkbox column is inserted only on the first load, because
            ' the same column object cannot be inserted into the grid twice. Once it sits at index
            ' 0, the query columns shift to indexes 1 to 5.
            If contaCOM2h = 0 Then
                DataGridViewahhabdisp.Columns.Insert(0, celdapch)
                contaCOM2h = 1
            End If

            ' These indexes assume the inserted column at 0: room at 1, capacity at 2, Ocupado at
            ' 3, extra bed at 4 and cot at 5.
            DataGridViewahhabdisp.Columns(1).HeaderText = "Habit"
            DataGridViewahhabdisp.Columns(1).Width = 40

            DataGridViewahhabdisp.Columns(2).HeaderText = "PAX"
            DataGridViewahhabdisp.Columns(2).Width = 30
            DataGridViewahhabdisp.Columns(3).HeaderText = "Ocp"
            DataGridViewahhabdisp.Columns(3).Width = 30
            DataGridViewahhabdisp.Columns(4).HeaderText = "Sup"
            DataGridViewahhabdisp.Columns(4).Width = 30
            DataGridViewahhabdisp.Columns(5).HeaderText = "Cun"
            DataGridViewahhabdisp.Columns(5).Width = 30
            DataGridViewahhabdisp.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            DataGridViewahhabdisp.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            DataGridViewahhabdisp.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            DataGridViewahhabdisp.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Catch ex As Exception
            MsgBox("No se ha podido obtener las habitaciones asignadas a esta reserva" & vbLf & ex.Message, MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            cnn.Close()
            Exit Sub
        End Try


        ' Returns one row per guest occupancy in the reservation, limited to clients flagged as
        ' guests. MAX(DRESPRECIO) with the GROUP BY collapses duplicates produced by the
        ' DETALLERESERVAS join. try_CAST gives a numeric room number for ordering and matching. If
        ' any name part is NULL, the concatenated nombre is NULL under SQL Server's default
        ' settings.
        comando1 = New SqlCommand("SELECT distinct DOIDCLIENTE,(rtrim(USNOMBRE) + ' ' + rtrim(USAPELLIDO1) + ' ' + rtrim(USAPELLIDO2)) as nombre
        ,try_CAST(DONUMHABIACION AS INT) as DONUMHABIACION ,CHNOMBRE,DOIDRESERVA,DOID,DOFECHA,DODIAS
		,MAX(DRESPRECIO) as DRESPRECIO,DRESTIPOCAMA,DRESTIPOHAB,usid,usdni
        FROM SHERCOGESTIONHOTEL.dbo.DETALLEOCUPACION
        inner join CLIENTES on DOIDCLIENTE = USID
        inner join HABITACIONES on DONUMHABIACION = HANUMEROHAB
        inner join dbo.TIPOHABITACION on HATIPOHABITACION = CHID
		inner join dbo.DETALLERESERVAS on DRESHABITACION = DONUMHABIACION and DOIDRESERVA = DRESIDRESERVA
        where DOIDRESERVA = @idres and USESHUESPED=1
        group by DOIDCLIENTE,(rtrim(USNOMBRE) + ' ' + rtrim(USAPELLIDO1) + ' ' + rtrim(USAPELLIDO2))      
        ,DONUMHABIACION,CHNOMBRE,DOIDRESERVA,DOID,DOFECHA,DODIAS,DRESTIPOCAMA,DRESTIPOHAB,usid,usdni
        order by DONUMHABIACION,nombre", cnn)
        ' Uses the same form-level reservation id as the room query, so both grids describe the
        ' same reservation.
        comando1.Parameters.AddWithValue("@idres", Convert.ToString(ahidreserva))
        adaptador1 = New SqlDataAdapter(comando1)
        tabla1 = New DataTable
        comando1.CommandTimeout = 100
        Try
            adaptador1.Fill(tabla1)
        Catch ex As Exception
            MsgBox("No se ha podido obtener los huéspedes con habitación SQL" & vbLf & ex.Message, MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            cnn.Close()
            Exit Sub
        End Try

        Try
            ' Rebinding also brings back the DOID, usid and DOIDCLIENTE columns that the delete
            ' loop reads on the next click.
            DataGridViewahhabconhuesp.DataSource = tabla1

            ' The same one-time insert pattern as the room grid. After it, the query columns sit
            ' at indexes 1 to 13, in the order of the SELECT.
            If contaCOM2o = 0 Then
                DataGridViewahhabconhuesp.Columns.Insert(0, celdapcho)
                contaCOM2o = 1
            End If
            ' Only the name, room, type, date and days columns stay visible. The ids, price and
            ' bed and room type codes are hidden but kept for lookups.
            DataGridViewahhabconhuesp.Columns(1).Visible = False
            DataGridViewahhabconhuesp.Columns(2).HeaderText = "Huésped"
            DataGridViewahhabconhuesp.Columns(2).Width = 200
            DataGridViewahhabconhuesp.Columns(3).HeaderText = "Habit"
            DataGridViewahhabconhuesp.Columns(3).Width = 50
            DataGridViewahhabconhuesp.Columns(4).HeaderText = "Tipo"
            DataGridViewahhabconhuesp.Columns(4).Width = 150
            DataGridViewahhabconhuesp.Columns(5).Visible = False
            DataGridViewahhabconhuesp.Columns(6).Visible = False
            DataGridViewahhabconhuesp.Columns(7).HeaderText = "Fecha"
            DataGridViewahhabconhuesp.Columns(7).Width = 75
            DataGridViewahhabconhuesp.Columns(8).HeaderText = "Días"
            DataGridViewahhabconhuesp.Columns(8).Width = 35
            DataGridViewahhabconhuesp.Columns(9).Visible = False
            DataGridViewahhabconhuesp.Columns(10).Visible = False
            DataGridViewahhabconhuesp.Columns(11).Visible = False
            DataGridViewahhabconhuesp.Columns(12).Visible = False
            DataGridViewahhabconhuesp.Columns(13).Visible = False

        Catch ex As Exception
            MsgBox("No se ha podido obtener los huéspedes con habitación" & vbLf & ex.Message, MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            cnn.Close()
            Exit Sub
        End Try

        Dim paxfila2 As Integer = 0
        ' Counts every row now in the guest grid and shows the total in LabelahPAXSinAg.
        For Each row As DataGridViewRow In DataGridViewahhabconhuesp.Rows
            paxfila2 = paxfila2 + 1
        Next
        LabelahPAXSinAg.Text = paxfila2

        Dim cuantos2 As Integer = 0
        ' For each room, every guest row is scanned and the matches are counted. Each match adds
        ' one to Ocupado, because exactly one of the three comparisons below holds. The colour
        ' from the last match wins. Example: capacity 2 and three guests goes orange (1<2), then
        ' lime green (2=2), then red (3>2), ending with Ocupado 3. Rooms with no guests keep their
        ' default colour and Ocupado stays 0.
        For Each row As DataGridViewRow In DataGridViewahhabdisp.Rows
            Dim hab As Object = row.Cells("DRESHABITACION").Value
            Dim canti As Object = row.Cells("HACAPACIDAD").Value
            For Each row1 As DataGridViewRow In DataGridViewahhabconhuesp.Rows
                ' Both sides are Object values, so the room number and the cast room number are
                ' compared through late binding.
                If row.Cells("DRESHABITACION").Value = row1.Cells("DONUMHABIACION").Value Then
                    cuantos2 = cuantos2 + 1
                    If row.Cells("HACAPACIDAD").Value = cuantos2 Then
                        row.Cells("DRESHABITACION").Style.BackColor = Color.LimeGreen
                        row.Cells("Ocupado").Value = row.Cells("Ocupado").Value + 1
                    End If
                    If row.Cells("HACAPACIDAD").Value > cuantos2 Then
                        row.Cells("DRESHABITACION").Style.BackColor = Color.Orange
                        row.Cells("Ocupado").Value = row.Cells("Ocupado").Value + 1
                    End If
                    If row.Cells("HACAPACIDAD").Value < cuantos2 Then
                        row.Cells("DRESHABITACION").Style.BackColor = Color.Red
                        row.Cells("Ocupado").Value = row.Cells("Ocupado").Value + 1
                    End If
                End If
            Next
            ' Resets the count so each room starts from zero.
            cuantos2 = 0
        Next

        resultado = 1
        ' Moves focus away from the grids.
        PictureBoxahsalir.Select()
        ' Clears the selection that the grid gives its first row on binding. The check avoids
        ' indexing an empty grid.
        If DataGridViewahhabdisp.Rows.Count > 0 Then
            DataGridViewahhabdisp.Rows(0).Selected = False
        End If
        ' Closes the connection on the normal path. Every error path above closes it before
        ' exiting.
        cnn.Close()
    End Sub


End Class
