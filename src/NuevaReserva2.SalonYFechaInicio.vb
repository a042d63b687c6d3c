' Handles two actions on the new-reservation form. A button click makes sure the reservation
' number on the form exists, creating a placeholder row in RESERVAS when it does not. It then
' copies the guest's name, phone and that number into the shared Salon* values, opens
' ReservarSalon modally and clears those values when it closes. A change of the start date
' rebuilds two grids from pivot queries, one of daily prices and one of free-room counts, grouped
' by room type, bed type and capacity, with optional room-feature filters taken from checkboxes.
' Both queries and the grid colouring rely on the same ddMMyyyy day names, which are built once in
' the loop and reused everywhere.
Imports System.Data.SqlClient

Partial Public Class NuevaReserva2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reuses the number shown in Labelnumres2NR if a RESERVAS row has it, otherwise reserves a new
    ''' one, then hands the guest data to ReservarSalon through SalonID, SalonNombre, SalonReserva
    ''' and SalonTelefono.
    ''' </summary>
    Private Sub PictureBoxNRBOTHABITA_Click(sender As Object, e As EventArgs) Handles PictureBoxNRBOTHABITA.Click
        Dim conectBD As New SqlConnection(CadenaConexionPrivaviaH)
        ' Open errors are swallowed here, and the State check below decides whether to go on, so
        ' any failure ends with the message and an exit.
        Try
            conectBD.Open()
        Catch ex As Exception
        End Try
        If conectBD.State = ConnectionState.Open Then
        Else
            MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical)
            Exit Sub
        End If

        'cheuqeamos si el numero de reserva ya esta pillado o existe. 
        Dim Sqll As String = "select resid from reservas where resid = @resid "
        Dim cmd As SqlCommand = New SqlCommand(Sqll, conectBD)
        ' The label text goes in as typed, so an empty or unknown number gives zero rows and leads
        ' to a new placeholder reservation.
        cmd.Parameters.AddWithValue("@resid", Labelnumres2NR.Text.Trim)
        Dim da As SqlDataAdapter = New SqlDataAdapter(cmd)
        Dim dt As DataTable = New DataTable
        cmd.CommandTimeout = 100
        Try
            da.Fill(dt)
        Catch ex As Exception
            MsgBox("No se ha podido comprobar el nº de reserva" & vbLf & ex.Message, MsgBoxStyle.Critical)
            conectBD.Close()
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try

        ' A new placeholder is created only when no row matches. An existing number is reused
        ' unchanged.
        If dt.Rows.Count = 0 Then
            Dim Sqll_1 = "insert into RESERVAS (RESOBSERVACION) values (@obs)"
            Dim cmd_1 As SqlCommand = New SqlCommand(Sqll_1, conectBD)
            ' The placeholder holds only this observation text, a system marker plus the employee
            ' id. The lookup below finds the row by this same text, so the two strings must stay
            ' identical.
            cmd_1.Parameters.AddWithValue("@obs", "Reservada##sistema " & IDEmpleado)
            Dim da_1 As SqlDataAdapter = New SqlDataAdapter(cmd_1)
            Dim dt_1 As DataTable = New DataTable
            cmd_1.CommandTimeout = 100

            Try
                ' Fill runs the INSERT. It returns no rows, so dt_1 stays empty and serves only to
                ' execute the statement.
                da_1.Fill(dt_1)
            Catch ex As Exception
                MsgBox("No se ha podido reservar el nº de reserva" & vbLf & ex.Message, MsgBoxStyle.Critical)
                conectBD.Close()
                Me.Cursor = Cursors.Default
                Exit Sub
            End Try

            'una vez creada una reserva vafcía cogemos su numero de reserva y la actualizamos con los datos.
            Dim consulta_nueva_reserva As String = "SELECT max(resid) as resid FROM RESERVAS where RESOBSERVACION = @obs and RESFECHAINI is null "

            ' Takes the highest resid among rows with this employee's marker and no start date
            ' yet, which picks the newest such placeholder.
            Dim Com_npreserva As New SqlCommand(consulta_nueva_reserva, conectBD)
            Com_npreserva.Parameters.AddWithValue("@obs", "Reservada##sistema " & IDEmpleado)
            Dim Ada_npreserva As New SqlDataAdapter(Com_npreserva)
            Dim tabla_npreserva As New DataTable
            Com_npreserva.CommandTimeout = 100

            Try
                Ada_npreserva.Fill(tabla_npreserva)
            Catch ex As Exception
                MsgBox("No se ha podido obtener un nuevo nº de reserva" & vbLf & ex.Message, MsgBoxStyle.Critical)
                conectBD.Close()
                Me.Cursor = Cursors.Default
                Exit Sub
            End Try

            ' The new number is written to the label, from which SalonReserva is later copied, and
            ' to nridreserva.
            Labelnumres2NR.Text = Convert.ToInt32(tabla_npreserva.Rows(0).Item("resid"))
            nridreserva = Convert.ToInt32(tabla_npreserva.Rows(0).Item("resid"))

        End If
        ' The connection closes before the name and phone checks, so the placeholder row stays
        ' even when those checks fail.
        conectBD.Close()
        SalonID = 0
        ' The name is stored as "name, surname" with both parts trimmed. The checks below run
        ' after these assignments, so on failure the Salon* values keep what was just set.
        SalonNombre = TextBoxNRNOM.Text.Trim & ", " & TextBoxNR1APE.Text.Trim
        SalonReserva = Labelnumres2NR.Text
        SalonTelefono = TextBoxNRTELEF.Text.Trim
        If TextBoxNRNOM.Text.Trim = "" Or TextBoxNR1APE.Text.Trim = "" Then
            MsgBox("No se ha puesto el nombre y/o apellido")
        Else
            If TextBoxNRTELEF.Text.Trim = "" Then
                MsgBox("Falta poner el teléfono")
            Else
                ' ReservarSalon is modal, so the reset below runs only after it closes, and the
                ' next opening starts with empty Salon* values.
                ReservarSalon.ShowDialog()
                SalonID = 0
                SalonNombre = ""
                SalonReserva = 0
                SalonTelefono = ""
            End If
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds both availability grids whenever the start date changes. It sets the end date,
    ''' builds the day column lists and the feature filters, runs a price query and a room-count
    ''' query, then colours the cells.
    ''' </summary>
    Private Sub DateTimePickerNRINI_ValueChanged(sender As Object, e As EventArgs) Handles DateTimePickerNRININR.ValueChanged

        ' The end date becomes the day after the start. The formatted string is converted back to
        ' Date implicitly, which drops the time of day.
        DateTimePickerNRFINNR.Value = DateTimePickerNRININR.Value.AddDays(1).ToString("dd/MM/yyyy")

        Dim fechafin As Date
        ' Mid keeps the first 10 characters of the date's text, so this relies on a short date
        ' format such as dd/MM/yyyy. fechafin becomes one day before the end picker, that is, the
        ' start day itself.
        fechafin = DateAdd("d", -1, Mid(DateTimePickerNRFINNR.Value, 1, 10))
        Dim fechaini As Date
        fechaini = Mid(DateTimePickerNRININR.Value, 1, 10)

        Dim fecha As String
        fecha = ""

        Dim numerodias As Long
        ' With the end set just above, fechafin equals fechaini and numerodias is 0, so the loop
        ' runs once and builds a single day column. Each further day in the range would add one
        ' more column.
        numerodias = DateDiff(DateInterval.Day, fechaini, fechafin)
        Dim sentencia As String
        sentencia = ""
        For i As Long = 0 To numerodias
            Dim DiaDati As String
            DiaDati = ""
            Dim mesDati As String
            mesDati = ""
            Dim anyoDati As String
            anyoDati = ""
            ' Day, month and year are joined as ddMMyyyy, the same form the SQL builds for its dia
            ' column with format '00' and CONCAT, so the pivot values and the IN list match.
            DiaDati = DateTimePickerNRININR.Value.AddDays(i).ToString("dd")
            mesDati = DateTimePickerNRININR.Value.AddDays(i).ToString("MM")
            anyoDati = DateTimePickerNRININR.Value.AddDays(i).ToString("yyyy")
            Dim fechaDati As String
            fechaDati = DiaDati & mesDati & anyoDati
            ' fecha feeds the PIVOT IN clause, for example "[ddMMyyyy],[ddMMyyyy]". It has no
            ' leading comma because it sits directly inside the parentheses.
            If i = 0 Then
                fecha = "[" & fechaDati & "]"
            Else
                fecha = fecha & ",[" & fechaDati & "]"
            End If
            ' sentencia starts with a comma because it is appended after Tipo_habitación in the
            ' select list. Each alias is D plus ddMMyyyy, and the grid code later reads the date
            ' back from characters 2 to 9 of that alias.
            sentencia = sentencia & ",[" & fechaDati & "]" & " as D" & fechaDati

        Next
        Dim resreforma As String = ""
        Dim wcext As String = ""
        Dim consup As String = ""
        Dim sillar As String = ""
        Dim viscrz As String = ""

        ' Each checkbox adds a condition to the outer WHERE. Those with "tot" strings also tie the
        ' room-count subquery to the outer room ha and extend the GROUP BY to match.
        If CheckBoxresreforma.Checked = True Then
            resreforma = " and HAREFORMADO = 'S'"
        Else
            resreforma = ""
        End If

        If CheckBoxwcext.Checked = True Then
            wcext = " and HAWC = 'N'" 'solo habitaciones con baño exterior
        Else
            wcext = ""
        End If
        ' This is tested after CheckBoxwcext and overwrites wcext, so when both boxes are checked
        ' only this condition applies.
        If CheckBoxbañcomp.Checked Then
            wcext = " and HAWC = 'S' and HALAVABO = 'S'"
            'habitaciones con sólo wc y lavabo
        Else
        End If

        Dim consuptot As String = ""
        Dim consup2tot As String = ""
        ' Each feature sets three strings: consup for the WHERE, consuptot for the count
        ' subquery's correlation, and consup2tot for the GROUP BY. The GROUP BY part is needed
        ' because the correlation refers to ha.HASISUPLETORIA inside a grouped query.
        If CheckBoxconsup.Checked = True Then
            consup = " and HASISUPLETORIA = 'S'"
            consuptot = "  and HASISUPLETORIA = ha.HASISUPLETORIA"
            consup2tot = ",HASISUPLETORIA"
        Else
            consup = ""
        End If

        Dim sillartot2 As String = ""
        Dim sillartot As String = ""
        If CheckBoxsilla.Checked = True Then
            sillar = " and HASILLARUEDAS = 'S'"
            sillartot2 = "  and HASILLARUEDAS = ha.HASILLARUEDAS"
            sillartot = ",HASILLARUEDAS"
        Else
            sillar = ""
        End If

        Dim viscrztot As String = ""
        Dim viscrztot2 As String = ""
        If CheckBoxviscrz.Checked = True Then
            viscrz = " and HAVISTACRUZ = 'S'"
            viscrztot = "  and HAVISTACRUZ = ha.HAVISTACRUZ"
            viscrztot2 = ",HAVISTACRUZ"
        Else
            viscrz = ""
        End If
        Dim conectBD As New SqlConnection(CadenaConexionPrivaviaH)
        Try
            conectBD.Open()
        Catch ex As Exception
        End Try
        If conectBD.State = ConnectionState.Open Then
        Else
            MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' dtLimpia takes the table bound so far and empties it before the grid is unbound. On the
        ' first run there is no source and nothing is cleared.
        dtLimpia = DataGridViewNRdisp.DataSource
        If Not dtLimpia Is Nothing Then
            dtLimpia.Rows.Clear()
        End If

        DataGridViewNRdisp.DataSource = Nothing

        ' codigo pads type and bed ids below 10 with a zero and appends capacity, so type 3, bed
        ' 12 and capacity 2 give "03122". HAVING keeps a type/bed/capacity row for a date only
        ' when rooms with HAESTADO <= 2 outnumber the DETALLERESERVAS rows for that type, bed and
        ' date, with ISNULL counting no bookings as 0. PIVOT then puts each day's max price in its
        ' own column, leaving NULL where a row was dropped.
        Dim sql As String = "SELECT  case CAST(HATIPOHABITACION AS varchar)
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
        end + CAST(HACAPACIDAD AS varchar) as codigo,CHNOMBRE + ' - ' + TCNOMBRECAMA + ' - Pax ' + CAST(HACAPACIDAD AS varchar)  as Tipo_habitación " & sentencia & "
        FROM (SELECT CHNOMBRE ,TCNOMBRECAMA ,HACAPACIDAD, FPPRECIO,CONCAT(format(day(FPFECHA),'00'), format(month(FPFECHA),'00'), CAST(year(FPFECHA) AS VARCHAR)) as dia ,HATIPOHABITACION,HAIDCAMA
        FROM FECHASCONPRECIO 
        right join HABITACIONES ha on HANUMEROHAB = FPNUMHABIT  
        right join TIPOHABITACION on CHID = HATIPOHABITACION  
        right join TIPOCAMA on TCID = HAIDCAMA 
        where (FPFECHA >= @fechaini and FPFECHA <= @fechafin) and FPBLOQUEADA = 0 AND HABLOQUEADA = 0
        " & resreforma & wcext & consup & sillar & " " & viscrz & " 
        group by TCNOMBRECAMA,HATIPOHABITACION,HAIDCAMA,HACAPACIDAD,FPFECHA,CHNOMBRE,FPPRECIO  " & viscrztot2 & " " & consup2tot & " " & sillartot & "
        having (select COUNT (*)  FROM SHERCOGESTIONHOTEL.dbo.HABITACIONES 
  where HAESTADO <= 2 and HACAPACIDAD = ha.HACAPACIDAD and HATIPOHABITACION = ha.HATIPOHABITACION and HAIDCAMA = ha.HAIDCAMA " & viscrztot & " " & consuptot & " " & sillartot2 & "
  group by HATIPOHABITACION,HAIDCAMA,HACAPACIDAD)
   - isnull((SELECT    COUNT(DRESFECHA)
  FROM SHERCOGESTIONHOTEL.dbo.DETALLERESERVAS
  where   ha.HATIPOHABITACION = DRESTIPOHAB and ha.HAIDCAMA = DRESTIPOCAMA
  and DRESFECHA = FPFECHA
  group by DRESFECHA, DRESTIPOHAB,DRESTIPOCAMA),0)  > 0) AS Origen  
        PIVOT ( max(FPPRECIO) FOR dia IN (" & fecha & ")) AS Pivotdia  
        order by Tipo_habitación"

        Dim cmd As SqlCommand = New SqlCommand(sql, conectBD)
        ' The Date values go in as datetime parameters, so the range fechaini to fechafin
        ' inclusive is compared as dates, not text.
        cmd.Parameters.AddWithValue("@fechaini", fechaini)
        cmd.Parameters.AddWithValue("@fechafin", fechafin)
        Dim da As SqlDataAdapter = New SqlDataAdapter(cmd)
        Dim dt As DataTable = New DataTable
        Try
            da.Fill(dt)
        Catch ex As Exception
            MsgBox("NO SE HA PODIDO RECUPERAR LAS HABITACIONES DISPONIBLES POR PRECIO", MsgBoxStyle.Critical)
            conectBD.Close()
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try

        ' The second query still runs after this Close, because SqlDataAdapter.Fill opens a closed
        ' connection and closes it again afterwards.
        conectBD.Close()
        DataGridViewNRdisp.DataSource = dt

        ' Freezing codigo and Tipo_habitación keeps them in view while scrolling through the day
        ' columns.
        DataGridViewNRdisp.Columns(0).Frozen = True
        DataGridViewNRdisp.Columns(1).Frozen = True

        Dim TOTalColumnas As Integer
        TOTalColumnas = DataGridViewNRdisp.ColumnCount
        ' Columns from index 2 on are day columns named D plus ddMMyyyy. Characters 2–3, 4–5 and
        ' 6–9 rebuild "dd/MM/yyyy" for Weekday, which with Sunday as day 1 makes 1 and 7 Sunday
        ' and Saturday.
        For iCol As Integer = 2 To TOTalColumnas - 1
            Dim nombrecolumnagrid As String
            nombrecolumnagrid = DataGridViewNRdisp.Columns(iCol).Name
            Dim sfecha As String
            sfecha = Mid(nombrecolumnagrid, 2, 2) & "/" & Mid(nombrecolumnagrid, 4, 2) & "/" & Mid(nombrecolumnagrid, 6, 4)
            Dim diasemana As Integer
            diasemana = Weekday(sfecha, FirstDayOfWeek.Sunday)
            For Each opInfoRow As DataGridViewRow In DataGridViewNRdisp.Rows
                Select Case diasemana
                    Case "7"
                        opInfoRow.Cells(nombrecolumnagrid).Style.BackColor = Drawing.Color.LightSeaGreen
                    Case "1"
                        opInfoRow.Cells(nombrecolumnagrid).Style.BackColor = Drawing.Color.LightSeaGreen
                End Select
            Next

            For myCount As Integer = 0 To DataGridViewNRdisp.Rows.Count - 1
                For myCount2 As Integer = 0 To DataGridViewNRdisp.Columns.Count - 1
                    ' Every NULL cell, meaning a day with no price row or no free room, is painted
                    ' red. This runs after the weekend colouring, so red wins on weekend cells.
                    If (DataGridViewNRdisp.Rows(myCount).Cells(myCount2).Value Is DBNull.Value) Then
                        DataGridViewNRdisp.Rows(myCount).Cells(myCount2).Style.BackColor = Drawing.Color.Red

                    End If
                Next
            Next

        Next


        ' Same codigo, title and day columns as the first query, but the pivoted value is total,
        ' the free-room count for that date. The second grid therefore shows quantities where the
        ' first shows prices. Here inner joins are used, and HAESTADO <= 2 is also applied to the
        ' outer rows.
        Dim sql2 As String = "SELECT  case CAST(HATIPOHABITACION AS varchar)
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
        end + CAST(HACAPACIDAD AS varchar) as codigo,CHNOMBRE + ' - ' + TCNOMBRECAMA + ' - Pax ' + CAST(HACAPACIDAD AS varchar)  as Tipo_habitación " & sentencia & "
        FROM (
		 select 
  (select COUNT (*)  FROM SHERCOGESTIONHOTEL.dbo.HABITACIONES 
  where HAESTADO <= 2 and HACAPACIDAD = ha.HACAPACIDAD and HATIPOHABITACION = ha.HATIPOHABITACION and HAIDCAMA = ha.HAIDCAMA " & viscrztot & " " & consuptot & " " & sillartot2 & "
  group by HATIPOHABITACION,HAIDCAMA,HACAPACIDAD)
   - isnull((SELECT    COUNT(DRESFECHA)
  FROM SHERCOGESTIONHOTEL.dbo.DETALLERESERVAS
  where  ha.HATIPOHABITACION = DRESTIPOHAB and ha.HAIDCAMA = DRESTIPOCAMA
  and DRESFECHA = FPFECHA
  group by DRESFECHA, DRESTIPOHAB,DRESTIPOCAMA),0)
  as total, CHNOMBRE ,TCNOMBRECAMA,HATIPOHABITACION,HAIDCAMA,CONCAT(format(day(FPFECHA),'00'), format(month(FPFECHA),'00'), CAST(year(FPFECHA) AS VARCHAR)) as dia,HACAPACIDAD
  FROM FECHASCONPRECIO 
  inner join SHERCOGESTIONHOTEL.dbo.HABITACIONES ha on HANUMEROHAB = FPNUMHABIT
  inner join TIPOCAMA on HAIDCAMA = TCID
  inner join TIPOHABITACION on HATIPOHABITACION = CHID
  where HAESTADO <= 2 and (FPFECHA >= @fechaini and FPFECHA <= @fechafin) and FPBLOQUEADA = 0 AND HABLOQUEADA = 0
  " & resreforma & wcext & consup & sillar & viscrz & "
  group by TCNOMBRECAMA,HATIPOHABITACION,HAIDCAMA,HACAPACIDAD,FPFECHA,CHNOMBRE,FPPRECIO " & viscrztot2 & " " & consup2tot & " " & sillartot & "
  having (select COUNT (*)  FROM SHERCOGESTIONHOTEL.dbo.HABITACIONES 
  where HAESTADO <= 2 and HACAPACIDAD = ha.HACAPACIDAD and HATIPOHABITACION = ha.HATIPOHABITACION and HAIDCAMA = ha.HAIDCAMA " & viscrztot & " " & consuptot & " " & sillartot2 & "
  group by HATIPOHABITACION,HAIDCAMA,HACAPACIDAD" & viscrztot2 & " " & consup2tot & " " & sillartot & ")
   - isnull((SELECT    COUNT(DRESFECHA)
  FROM SHERCOGESTIONHOTEL.dbo.DETALLERESERVAS
  where   ha.HATIPOHABITACION = DRESTIPOHAB and ha.HAIDCAMA = DRESTIPOCAMA
  and DRESFECHA = FPFECHA
  group by DRESFECHA, DRESTIPOHAB,DRESTIPOCAMA),0)  > 0) AS Origen  
        PIVOT ( max(total) FOR dia IN (" & fecha & ")) AS Pivotdia  
        order by Tipo_habitación"

        ' The same fechaini and fechafin are used, so both grids cover the same days.
        Dim comando As SqlCommand = New SqlCommand(sql2, conectBD)
        comando.Parameters.AddWithValue("@fechaini", fechaini)
        comando.Parameters.AddWithValue("@fechafin", fechafin)
        Dim adaptador2 As SqlDataAdapter = New SqlDataAdapter(comando)
        Dim dt2 As DataTable = New DataTable
        Try
            adaptador2.Fill(dt2)
        Catch ex As Exception
            MsgBox("NO SE HA PODIDO RECUPERAR LAS HABITACIONES DISPONIBLES POR CANTIDAD", MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try
        DataGridViewnrdisp2.DataSource = dt2
        DataGridViewnrdisp2.Columns(0).Frozen = True
        DataGridViewnrdisp2.Columns(1).Frozen = True

        Dim TOTalColumnas2 As Integer
        TOTalColumnas2 = DataGridViewnrdisp2.ColumnCount
        For iCol As Integer = 2 To TOTalColumnas2 - 1
            Dim nombrecolumnagrid As String
            ' The column names are read from the first grid. This works because both queries take
            ' their day columns from the same sentencia, so the names at each index match.
            nombrecolumnagrid = DataGridViewNRdisp.Columns(iCol).Name
            Dim sfecha As String
            sfecha = Mid(nombrecolumnagrid, 2, 2) & "/" & Mid(nombrecolumnagrid, 4, 2) & "/" & Mid(nombrecolumnagrid, 6, 4)
            Dim diasemana As Integer
            diasemana = Weekday(sfecha, FirstDayOfWeek.Sunday)
            For Each opInfoRow As DataGridViewRow In DataGridViewnrdisp2.Rows
                Select Case diasemana
                    Case "7"
                        opInfoRow.Cells(nombrecolumnagrid).Style.BackColor = Drawing.Color.LightSeaGreen
                    Case "1"
                        opInfoRow.Cells(nombrecolumnagrid).Style.BackColor = Drawing.Color.LightSeaGreen
                End Select
            Next

            For myCount As Integer = 0 To DataGridViewnrdisp2.Rows.Count - 1
                For myCount2 As Integer = 0 To DataGridViewnrdisp2.Columns.Count - 1
                    If (DataGridViewnrdisp2.Rows(myCount).Cells(myCount2).Value Is DBNull.Value) Then
                        DataGridViewnrdisp2.Rows(myCount).Cells(myCount2).Style.BackColor = Drawing.Color.Red

                    End If
                Next
            Next
        Next
        Me.Cursor = Cursors.Default

        ' Fill has already closed the connection, and Close on a closed SqlConnection does
        ' nothing.
        conectBD.Close()
    End Sub
End Class
