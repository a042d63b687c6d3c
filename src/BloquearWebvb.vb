' Shows the nightly price of each room type, bed type and capacity combination as a grid with one
' column per day of a chosen range, and writes edited prices back to FECHASCONPRECIO.
' PictureBox5_Click builds and runs a pivot query, then formats the grid. PictureBox2_Click walks
' the loaded grid, sends one UPDATE per non-null date cell, and then rebuilds the grid with the
' same query so the saved values appear. Saving only works on a grid that has already been loaded,
' because it reads the "codigo" column and the date encoded in each column name. PictureBox4_Click
' closes the form and removes its button from the main form.
Imports System.Data.SqlClient

Public Class BloquearWebvb
    ''' <summary>
    ''' Receives the table currently bound to the grid so its rows can be emptied before a fresh
    ''' result is bound in either loading path.
    ''' </summary>
    Dim dtLimpia As New DataTable

    ''' <summary>
    ''' Loads the price grid for the range set in the two date pickers.
    ''' </summary>
    Private Sub PictureBox5_Click(sender As Object, e As EventArgs) Handles PictureBox5.Click

        Dim wdesdef As Date
        Dim whastaF As Date
        Dim wcadd As String
        wcadd = ""
        ' The names are crossed: wdesdef receives the end picker and whastaF the start picker,
        ' each cut to its date part, so restafechas is the day count from start to end and the
        ' loop below runs restafechas + 1 times, including the last day.
        wdesdef = Mid(Me.DateTimePickerwhasta.Value, 1, 10)
        whastaF = Mid(Me.DateTimePickerwdesde.Value, 1, 10)
        Dim restafechas = DateDiff(DateInterval.Day, whastaF, wdesdef)
        Dim mhabitaciones As String
        mhabitaciones = ""

        ' Each day adds "[dd]" to the PIVOT value list and ",[dd] as Dddmmyy" to the select list;
        ' from 30/01/24 to 01/02/24 this gives wcadd "[30],[31],[01]" and mhabitaciones ",[30] as
        ' D300124,[31] as D310124,[01] as D010224". The pivot key is the day of month alone, so
        ' the alias is what carries month and year into the column name.
        For i = 0 To restafechas
            Dim waniof As String 'annio fecha picker columnas
            Dim wmesf As String 'mes fecha picker columnas
            Dim wdiaf As String 'dia fecha picker columnas

            wdiaf = ""
            wmesf = ""
            waniof = ""

            wdiaf = Me.DateTimePickerwdesde.Value.AddDays(i).ToString("dd")
            wmesf = Me.DateTimePickerwdesde.Value.AddDays(i).ToString("MM")
            waniof = Me.DateTimePickerwdesde.Value.AddDays(i).ToString("yy")
            Dim wcolu = wdiaf & wmesf & waniof

            If i = 0 Then
                wcadd = "[" & wdiaf & "]"
            Else
                wcadd = wcadd & ",[" & wdiaf & "]"

            End If
            mhabitaciones = mhabitaciones & ",[" & wdiaf & "] as D" & wcolu
        Next

        Dim connectionshercoh As New SqlConnection(LasVariables.CadenaConexionPrivaviaH)
        connectionshercoh.Open()
        If connectionshercoh.State = ConnectionState.Open Then
        Else
            MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical)
            Cursor = Cursors.Default
            Exit Sub
        End If

        ' Emptying and unbinding the old table lets the new result's day columns replace the old
        ' set instead of being added beside it.
        dtLimpia = DataGridViewverbloqueo.DataSource
        If Not dtLimpia Is Nothing Then
            dtLimpia.Rows.Clear()
        End If
        DataGridViewverbloqueo.DataSource = Nothing

        ' codigo is room type and bed type, each padded to two digits, followed by the capacity:
        ' type 3, bed 12, capacity 2 gives "03" + "12" + "2" = "03122", the layout the save path
        ' splits. Only unblocked dates inside the range are read, and PIVOT keeps the highest
        ' price per day, so rooms of one combination with differing prices show the largest. Days
        ' with no price come back as NULL.
        Dim consulPrincipal = "SELECT  case CAST(HATIPOHABITACION AS varchar)
        when '1' then '0' + '1'
        when '2' then '0' + '2'
        when '3' then '0' + '3'
        when '4' then '0' + '4'
        when '5' then '0' + '5'
        when '6' then '0' + '6'
        when '7' then '0' + '7'
        when '8' then '0' + '8'
        when '9' then '0' + '9'
        else CAST(HATIPOHABITACION AS varchar)
        end + case CAST(HAIDCAMA AS varchar)
        when '1' then '0' + '1'
        when '2' then '0' + '2'
        when '3' then '0' + '3'
        when '4' then '0' + '4'
        when '5' then '0' + '5'
        when '6' then '0' + '6'
        when '7' then '0' + '7'
        when '8' then '0' + '8'
        when '9' then '0' + '9'
        else CAST(HAIDCAMA AS varchar)
        end + CAST(HACAPACIDAD AS varchar) as codigo,CHNOMBRE + ' - ' + TCNOMBRECAMA + ' - Pax ' + CAST(HACAPACIDAD AS varchar)  as Tipo_habitación " & mhabitaciones & "
        FROM (SELECT CHNOMBRE ,TCNOMBRECAMA ,HACAPACIDAD, FPPRECIO,day(FPFECHA) as dia ,HATIPOHABITACION,HAIDCAMA
        FROM FECHASCONPRECIO 
        right join HABITACIONES ha on HANUMEROHAB = FPNUMHABIT  
        right join TIPOHABITACION on CHID = HATIPOHABITACION  
        right join TIPOCAMA on TCID = HAIDCAMA 
        where (FPFECHA >= @desde and FPFECHA <= @hasta) and FPBLOQUEADA = 0
        
        group by TCNOMBRECAMA,HATIPOHABITACION,HAIDCAMA,HACAPACIDAD,FPFECHA,CHNOMBRE,FPPRECIO) AS Origen  
        PIVOT ( max(FPPRECIO) FOR dia IN (" & wcadd & ")) AS Pivotdia  
        order by Tipo_habitación"

        Dim comandoPrincipal As New SqlCommand(consulPrincipal, connectionshercoh)
        ' Both bounds are sent as dates, so SQL Server's own date settings do not matter.
        comandoPrincipal.Parameters.AddWithValue("@desde", Me.DateTimePickerwdesde.Value.Date)
        ' @hasta is the end picker's date part, so the last day of the range is included.
        comandoPrincipal.Parameters.AddWithValue("@hasta", wdesdef)
        Dim adaptadorPrincipal As New SqlDataAdapter(comandoPrincipal)
        Dim dtprincipal As New DataTable
        Try
            ' On failure the grid stays unbound, the connection is closed and the method ends.
            adaptadorPrincipal.Fill(dtprincipal)
        Catch ex As Exception
            MsgBox("Error al recuperar los dias con menu y carta", MsgBoxStyle.Critical)
            Cursor = Cursors.Default
            connectionshercoh.Close()
            Exit Sub
        End Try
        DataGridViewverbloqueo.DataSource = dtprincipal
        ' Columns 0 and 1 are codigo and Tipo_habitación; freezing them keeps each row identified
        ' while scrolling through the days.
        DataGridViewverbloqueo.Columns(0).Frozen = True
        DataGridViewverbloqueo.Columns(1).Frozen = True

        Dim numerocolum As Integer
        numerocolum = DataGridViewverbloqueo.ColumnCount

        ' Every column from index 2 on is named "Dddmmyy"; characters 2 to 7 are reassembled as
        ' dd/mm/20yy, and Weekday with Sunday as first day returns 1 for Sunday and 7 for
        ' Saturday, which are shaded. Example: D060124 becomes "06/01/2024", a Saturday, so 7.
        For x = 2 To numerocolum - 1
            Dim wcolum As String
            wcolum = DataGridViewverbloqueo.Columns(x).Name
            Dim wfechaconsulta = Mid(wcolum, 2, 2) & "/" & Mid(wcolum, 4, 2) & "/20" & Mid(wcolum, 6, 2)
            Dim wdiasemana = Weekday(wfechaconsulta, FirstDayOfWeek.Sunday)
            For Each row As DataGridViewRow In DataGridViewverbloqueo.Rows

                Select Case wdiasemana
                    Case "7"
                        row.Cells(wcolum).Style.BackColor = Color.LightSeaGreen
                    Case "1"
                        row.Cells(wcolum).Style.BackColor = Color.LightSeaGreen
                End Select
            Next
        Next

        ' Day columns are narrowed to fit a price and right-aligned as numbers.
        For x = 2 To numerocolum - 1
            DataGridViewverbloqueo.Columns(x).Width = 35
            DataGridViewverbloqueo.Columns(x).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Next
        connectionshercoh.Close()
    End Sub

    ''' <summary>
    ''' Writes the prices shown in the grid to the database and reloads it.
    ''' </summary>
    Private Sub PictureBox2_Click(sender As Object, e As EventArgs) Handles PictureBox2.Click
        Me.Cursor = Cursors.WaitCursor

        Dim connectionshercoh As New SqlConnection(LasVariables.CadenaConexionPrivaviaH)
        connectionshercoh.Open()
        If connectionshercoh.State = ConnectionState.Open Then
        Else
            MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical)
            Cursor = Cursors.Default
            Exit Sub
        End If

        Dim numerocolum As Integer
        numerocolum = DataGridViewverbloqueo.ColumnCount

        Dim txtcelda As String
        Dim wnumerofila As Integer = 0
        Dim wtextocodigo As String = ""
        Dim wcodigofila As String = ""
        Dim wcodigofila2 As String = ""

        ' The update loop runs once per selected cell, so with no cell selected nothing is
        ' written; otherwise every non-null date cell of every row is written, repeated as many
        ' times as there are selected cells.
        For Each row As DataGridViewRow In DataGridViewverbloqueo.Rows 'Cambios
            wcodigofila = row.Cells("codigo").Value
            For Each celda As DataGridViewCell In DataGridViewverbloqueo.SelectedCells
                For i = 2 To DataGridViewverbloqueo.ColumnCount - 1
                    Dim wcolum As String
                    wcolum = DataGridViewverbloqueo.Columns(i).Name
                    ' The date comes from the column alias, not from the pickers, so changing the
                    ' pickers after loading does not change which dates are written.
                    Dim wfechaconsulta = Mid(wcolum, 2, 2) & "/" & Mid(wcolum, 4, 2) & "/20" & Mid(wcolum, 6, 2)

                    ' Cells without a price for that day are skipped, so no price is overwritten
                    ' with NULL.
                    If (row.Cells(wcolum).Value Is DBNull.Value) Then
                    Else
                        Dim wprecio As Decimal = row.Cells(wcolum).Value ' columna fecha actual del bucle
                        ' Splits codigo by the fixed layout built in the query: "03122" gives
                        ' tipohab "03", tipocama "12", and capacidad "2" from character 5 to the
                        ' end.
                        Dim wTHCOD As String = Mid(row.Cells("codigo").Value, 1, 2) 'y codigo tipo habitacion
                        Dim wCTCOD As String = Mid(row.Cells("codigo").Value, 3, 2) 'y codigo tipo habitacion
                        ' The key is date, room type, bed type and capacity (the rest of the code,
                        ' read from the rooms), so one grid cell sets the price for every room of
                        ' that row on that date, and rows that differ only in capacity keep their
                        ' own prices.
                        Dim consulPrincipal = "update FECHASCONPRECIO set FPPRECIO = @precio where FPFECHA = @fecha
                        and FPTIPOHAB = @tipohab and FPTIPOCAMA = @tipocama and FPNUMHABIT in (select HANUMEROHAB from HABITACIONES where HACAPACIDAD = @capacidad)"
                        ' The UPDATE is run through the adapter's Fill; it returns no rows, so
                        ' dtprincipal stays empty.
                        Dim comandoPrincipal As New SqlCommand(consulPrincipal, connectionshercoh)
                        Dim adaptadorPrincipal As New SqlDataAdapter(comandoPrincipal)
                        Dim dtprincipal As New DataTable
                        Try
                            comandoPrincipal.Parameters.AddWithValue("@precio", wprecio)
                            ' The date is rebuilt from the column name as dd/MM/yyyy and sent
                            ' to the server as a date value.
                            comandoPrincipal.Parameters.AddWithValue("@fecha", Date.ParseExact(wfechaconsulta, "dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture))
                            comandoPrincipal.Parameters.AddWithValue("@tipohab", wTHCOD)
                            comandoPrincipal.Parameters.AddWithValue("@tipocama", wCTCOD)
                            comandoPrincipal.Parameters.AddWithValue("@capacidad", Mid(row.Cells("codigo").Value, 5))

                            ' Each UPDATE takes effect on its own, with no transaction; if one
                            ' fails, the remaining cells are not written and those already sent
                            ' keep their new prices.
                            adaptadorPrincipal.Fill(dtprincipal)
                        Catch ex As Exception
                            MsgBox("NO SE HA PODIDO RECUPERAR LAS HABITACIONES DISPONIBLES POR PRECIO", MsgBoxStyle.Critical)
                            Cursor = Cursors.Default
                            connectionshercoh.Close()
                            Exit Sub
                        End Try
                    End If

                Next
                txtcelda = DataGridViewverbloqueo.Columns(celda.ColumnIndex).Name

            Next

        Next
        ' Rebuilds the same day list as the loading method so the grid shows what was just
        ' written; both copies must keep the same codigo layout and the "Dddmmyy" column names
        ' that the update loop relies on.
        Dim waniof As String 'annio fecha picker columnas
        Dim wmesf As String 'mes fecha picker columnas
        Dim wdiaf As String 'dia fecha picker columnas


        Dim wdesdef1 As Date
        Dim whastaF1 As Date
        Dim wcadd As String
        ' Same crossed naming as in the loading method: wdesdef1 is the end date and whastaF1 the
        ' start date.
        wdesdef1 = Mid(Me.DateTimePickerwhasta.Value, 1, 10)
        whastaF1 = Mid(Me.DateTimePickerwdesde.Value, 1, 10)
        wcadd = ""
        Dim restafechas1 = DateDiff(DateInterval.Day, whastaF1, wdesdef1)
        Dim mhabitaciones As String
        mhabitaciones = ""

        For i = 0 To restafechas1
            wdiaf = ""
            wmesf = ""
            waniof = ""
            wdiaf = Me.DateTimePickerwdesde.Value.AddDays(i).ToString("dd")
            wmesf = Me.DateTimePickerwdesde.Value.AddDays(i).ToString("MM")
            waniof = Me.DateTimePickerwdesde.Value.AddDays(i).ToString("yy")
            Dim wcolu = wdiaf & wmesf & waniof

            If i = 0 Then
                wcadd = "[" & wdiaf & "]"
            Else
                wcadd = wcadd & ",[" & wdiaf & "]"

            End If
            mhabitaciones = mhabitaciones & ",[" & wdiaf & "] as D" & wcolu
        Next

        ' The old table is emptied and unbound before the reloaded result is attached.
        dtLimpia = DataGridViewverbloqueo.DataSource
        If Not dtLimpia Is Nothing Then
            dtLimpia.Rows.Clear()
        End If
        DataGridViewverbloqueo.DataSource = Nothing

        Dim consulPrincipal1 = "SELECT  case CAST(HATIPOHABITACION AS varchar)
        when '1' then '0' + '1'
        when '2' then '0' + '2'
        when '3' then '0' + '3'
        when '4' then '0' + '4'
        when '5' then '0' + '5'
        when '6' then '0' + '6'
        when '7' then '0' + '7'
        when '8' then '0' + '8'
        when '9' then '0' + '9'
        else CAST(HATIPOHABITACION AS varchar)
        end + case CAST(HAIDCAMA AS varchar)
        when '1' then '0' + '1'
        when '2' then '0' + '2'
        when '3' then '0' + '3'
        when '4' then '0' + '4'
        when '5' then '0' + '5'
        when '6' then '0' + '6'
        when '7' then '0' + '7'
        when '8' then '0' + '8'
        when '9' then '0' + '9'
        else CAST(HAIDCAMA AS varchar)
        end + CAST(HACAPACIDAD AS varchar) as codigo,CHNOMBRE + ' - ' + TCNOMBRECAMA + ' - Pax ' + CAST(HACAPACIDAD AS varchar)  as Tipo_habitación " & mhabitaciones & "
        FROM (SELECT CHNOMBRE ,TCNOMBRECAMA ,HACAPACIDAD, FPPRECIO,day(FPFECHA) as dia ,HATIPOHABITACION,HAIDCAMA
        FROM FECHASCONPRECIO 
        right join HABITACIONES ha on HANUMEROHAB = FPNUMHABIT  
        right join TIPOHABITACION on CHID = HATIPOHABITACION  
        right join TIPOCAMA on TCID = HAIDCAMA 
        where (FPFECHA >= @desde and FPFECHA <= @hasta) and FPBLOQUEADA = 0
        
        group by TCNOMBRECAMA,HATIPOHABITACION,HAIDCAMA,HACAPACIDAD,FPFECHA,CHNOMBRE,FPPRECIO) AS Origen  
        PIVOT ( max(FPPRECIO) FOR dia IN (" & wcadd & ")) AS Pivotdia  
        order by Tipo_habitación"

        ' The reload uses the pickers' current values, which may differ from the range that was
        ' originally loaded.
        Dim comandoPrincipal1 As New SqlCommand(consulPrincipal1, connectionshercoh)
        comandoPrincipal1.Parameters.AddWithValue("@desde", Me.DateTimePickerwdesde.Value.Date)
        comandoPrincipal1.Parameters.AddWithValue("@hasta", wdesdef1)
        Dim adaptadorPrincipal1 As New SqlDataAdapter(comandoPrincipal1)
        Dim dtprincipal1 As New DataTable
        Try
            ' If the reload fails, the prices have already been saved but the grid stays empty.
            adaptadorPrincipal1.Fill(dtprincipal1)
        Catch ex As Exception
            MsgBox("NO SE HA PODIDO RECUPERAR LAS HABITACIONES DISPONIBLES POR PRECIO", MsgBoxStyle.Critical)
            Cursor = Cursors.Default
            connectionshercoh.Close()
            Exit Sub
        End Try
        DataGridViewverbloqueo.DataSource = dtprincipal1
        DataGridViewverbloqueo.Columns(0).Frozen = True
        DataGridViewverbloqueo.Columns(1).Frozen = True

        Dim numerocolum1 As Integer
        numerocolum1 = DataGridViewverbloqueo.ColumnCount

        ' Weekend shading as in the loading method: 1 is Sunday and 7 is Saturday.
        For x = 2 To numerocolum1 - 1
            Dim wcolum As String
            wcolum = DataGridViewverbloqueo.Columns(x).Name
            Dim wfechaconsulta = Mid(wcolum, 2, 2) & "/" & Mid(wcolum, 4, 2) & "/20" & Mid(wcolum, 6, 2)
            Dim wdiasemana = Weekday(wfechaconsulta, FirstDayOfWeek.Sunday)
            For Each row As DataGridViewRow In DataGridViewverbloqueo.Rows

                Select Case wdiasemana
                    Case "1"
                        row.Cells(wcolum).Style.BackColor = Color.LightSeaGreen
                    Case "7"
                        row.Cells(wcolum).Style.BackColor = Color.LightSeaGreen
                End Select
            Next
        Next

        For x = 2 To numerocolum1 - 1
            DataGridViewverbloqueo.Columns(x).Width = 35
            DataGridViewverbloqueo.Columns(x).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Next
        ' The success message appears only once both the updates and the reload have completed.
        Cursor = Cursors.Default
        MsgBox("Cambiados los precios con éxito!!")
        connectionshercoh.Close()

    End Sub
    ''' <summary>
    ''' Removes every control whose text is "Cambiar precio" from the main form's button panel,
    ''' matching on the visible text, and then disposes and closes this form.
    ''' </summary>
    Private Sub PictureBox4_Click(sender As Object, e As EventArgs) Handles PictureBox4.Click
        For Each ctrl As Control In My.Forms.Principal.FlowLayoutBotones.Controls
            If ctrl.Text = "Cambiar precio" Then
                ctrl.Dispose()
            End If
        Next
        Me.Dispose()
        Me.Close()
    End Sub

End Class
