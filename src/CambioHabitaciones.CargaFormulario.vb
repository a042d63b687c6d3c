' Fills the room-change form when it loads. It shows the reservation's dates, number and guests,
' then runs four SQL Server queries over one connection and binds each result to a grid. The first
' two queries set room kinds against each day from the start date to ca3hfechafin2: one gives that
' day's price and the other the count of free rooms, both narrowed by the feature check boxes. The
' third spreads the reservation's own detail lines across the same days, and the fourth lists them
' by check-in state. The day list built before the first query names the pivot columns, and the
' grid colouring reads dates back out of those names; a failed query shows a message, closes the
' connection and stops, leaving the later grids unfilled.
Imports System.Data.SqlClient
Partial Public Class CambioHabitaciones
    Inherits Form


    ''' <summary>
    ''' Depends on ca3fechaini, ca3fechafin, ca3hfechafin2, ca3idreserva and ca3PAX holding the
    ''' reservation before the form loads. ca3fechaini is read both as a date and, through Mid, as
    ''' text.
    ''' </summary>
    Private Sub CambioHabitaciones_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Labelresdesde2MR.Text = ca3fechaini
        Labelreshasta2MR.Text = ca3fechafin
        Labelnumres2MR.Text = ca3idreserva
        Labelrespax2MR.Text = ca3PAX
        ' ca3fechainih is the Date the day loops step from with AddDays, so the first pivot column
        ' is always the reservation's start day.
        ca3fechainih = ca3fechaini
        nrfechafinh = ca3fechafin
        Dim CONEXIONshercoh As New SqlConnection(CadenaConexionPrivaviaH)

        ' One connection serves all four queries. Each early Exit Sub after the queries start
        ' closes it, as does the end of the method.
        CONEXIONshercoh.Open()
        If CONEXIONshercoh.State <> ConnectionState.Open Then
            MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical)
            ' Returning here leaves every grid unbound and the labels already filled.
            Exit Sub
        End If

        'habitaciones disponibles
        Dim ca3fechafin2 As Date = ca3hfechafin2
        Dim ndias As String = ""
        ' nr counts whole days between the start and ca3hfechafin2, not ca3fechafin. The loop
        ' below runs from 0 to nr inclusive, so a 3-day gap gives 4 date columns.
        Dim nr As Long = DateDiff(DateInterval.Day, ca3fechaini, ca3fechafin2)

        Dim resultado As String = ""


        Dim sql As String
        Dim comando As SqlCommand
        Dim adaptador As SqlDataAdapter
        Dim dt As DataTable

        Dim x As String
        Dim ws As String
        Dim sp As String
        Dim ur As String
        Dim zz As String
        Dim ca3ndias As Integer
        Dim fechaconcatenada As String


        ' Builds two strings from the same days: ndias for the PIVOT IN list, and resultado for
        ' the select list.
        For k As Long = 0 To nr

            Dim dia As String = "" : Dim mess As String = "" : Dim ayo As String = ""
            dia = ca3fechainih.AddDays(k).ToString("dd")
            mess = ca3fechainih.AddDays(k).ToString("MM")
            ayo = ca3fechainih.AddDays(k).ToString("yyyy")
            ' The ddMMyyyy text matches the dia value the SQL builds with format(day,'00'),
            ' format(month,'00') and year, so each IN name equals a real dia value.
            Dim fechaconcatenada2 As String = dia + mess + ayo

            ' The first day gets no leading comma, so for two days ndias reads [d1],[d2].
            If k = 0 Then
                ndias = "[" + fechaconcatenada2 + "]"
            Else
                ndias = ndias + ",[" + fechaconcatenada2 + "]"
            End If
            ' resultado starts with a comma because it follows the Tipo_habitación column. Each
            ' alias adds a D so the column name starts with a letter, and the colouring code later
            ' skips that D with Mid(…, 2, …).
            resultado = resultado + ",[" + fechaconcatenada2 + "] as D" + fechaconcatenada2

        Next

        ' Each filter below starts with " and " because it is appended straight after the WHERE
        ' conditions.
        x = ""
        ws = ""
        sp = ""
        ur = ""
        zz = ""
        If CheckBoxresreformaMR.Checked = True Then
            x = " and HAREFORMADO = 'S'"
        Else
            x = ""
        End If

        If CheckBoxwcextMR.Checked = True Then
            ws = " and HAWC = 'N'"
        Else
            ws = ""
        End If
        ' When both boxes are ticked, this assignment replaces the external-WC filter, so only the
        ' full-bathroom condition reaches the query.
        If CheckBoxbañcompMR.Checked = True Then
            ws = " and HAWC = 'S' and HALAVABO = 'S'"
        End If
        Dim zz2 As String = ""
        Dim INZZ As String = ""
        ' sp filters the listed rooms. zz2 applies the same match inside the HAVING room-count
        ' subquery against the outer ha row. INZZ adds the column to GROUP BY, which lets HAVING
        ' refer to it.
        If CheckBoxconsupMR.Checked = True Then
            sp = " and HASISUPLETORIA = 'S'"
            zz2 = "  and HASISUPLETORIA = ha.HASISUPLETORIA"
            INZZ = ",HASISUPLETORIA"
        Else
            sp = ""
        End If
        Dim zz3 As String = ""
        Dim INZZ2 As String = ""
        ' Same three-part pattern as the extra-bed filter, for HASILLARUEDAS.
        If CheckBoxsillaMR.Checked = True Then
            ur = " and HASILLARUEDAS = 'S'"
            zz3 = "  and HASILLARUEDAS = ha.HASILLARUEDAS"
            INZZ2 = ",HASILLARUEDAS"
        Else
            ur = ""
        End If
        Dim zz4 As String = ""
        Dim INZZ4 As String = ""
        ' Same pattern for HAVISTACRUZ; zz is the WHERE filter, and zz4 and INZZ4 go into the
        ' count and the grouping.
        If CheckBoxviscrzMR.Checked = True Then
            zz = " and HAVISTACRUZ = 'S'"
            zz4 = "  and HAVISTACRUZ = ha.HAVISTACRUZ"
            INZZ4 = ",HAVISTACRUZ"
        Else
            zz = ""
        End If

        ' codigo pads the type and bed ids to two digits and appends the capacity, so type 3, bed
        ' 12, capacity 2 gives 03122. HAVING keeps a kind and date only while the rooms of that
        ' kind with HAESTADO 2 or lower outnumber that date's DETALLERESERVAS lines for the kind;
        ' isnull counts no bookings as 0. The pivot puts max(FPPRECIO) under each day, leaving
        ' null where the kind has no qualifying row for that day.
        sql = "SELECT  case CAST(HATIPOHABITACION AS varchar)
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
        end + CAST(HACAPACIDAD AS varchar) as codigo,CHNOMBRE + ' - ' + TCNOMBRECAMA + ' - Pax ' + CAST(HACAPACIDAD AS varchar)  as Tipo_habitación " & resultado & "
        FROM (SELECT CHNOMBRE ,TCNOMBRECAMA ,HACAPACIDAD, FPPRECIO,CONCAT(format(day(FPFECHA),'00'), format(month(FPFECHA),'00'), CAST(year(FPFECHA) AS VARCHAR)) as dia ,HATIPOHABITACION,HAIDCAMA
        FROM FECHASCONPRECIO 
        right join HABITACIONES ha on HANUMEROHAB = FPNUMHABIT  
        right join TIPOHABITACION on CHID = HATIPOHABITACION  
        right join TIPOCAMA on TCID = HAIDCAMA 
        where (FPFECHA >= @fechaini and FPFECHA <= @fechafin) and FPBLOQUEADA = 0 AND HABLOQUEADA = 0
        " & x & ws & sp & ur & " " & zz & " 
        group by TCNOMBRECAMA,HATIPOHABITACION,HAIDCAMA,HACAPACIDAD,FPFECHA,CHNOMBRE,FPPRECIO  " & INZZ4 & " " & INZZ & " " & INZZ2 & "
        having (select COUNT (*)  FROM SHERCOGESTIONHOTEL.dbo.HABITACIONES 
  where HAESTADO <= 2 and HACAPACIDAD = ha.HACAPACIDAD and HATIPOHABITACION = ha.HATIPOHABITACION and HAIDCAMA = ha.HAIDCAMA  " & zz4 & " " & zz2 & " " & zz3 & "
  group by HATIPOHABITACION,HAIDCAMA,HACAPACIDAD)
   - isnull((SELECT    COUNT(DRESFECHA)
  FROM SHERCOGESTIONHOTEL.dbo.DETALLERESERVAS
  where  ha.HATIPOHABITACION = DRESTIPOHAB and ha.HAIDCAMA = DRESTIPOCAMA
  and DRESFECHA = FPFECHA
  group by DRESFECHA,DRESTIPOHAB,DRESTIPOCAMA),0)  > 0) AS Origen  
        PIVOT ( max(FPPRECIO) FOR dia IN (" & ndias & ")) AS Pivotdia  
        order by Tipo_habitación"


        comando = New SqlCommand(sql, CONEXIONshercoh)
        ' @fechaini gets the first 10 characters of ca3fechaini's text, which drops any time part
        ' after the date. @fechafin gets the whole text of the end date.
        comando.Parameters.AddWithValue("@fechaini", Mid(ca3fechaini, 1, 10))
        comando.Parameters.AddWithValue("@fechafin", CStr(ca3fechafin2))
        adaptador = New SqlDataAdapter(comando)
        dt = New DataTable()

        Try
            ' Any error from the query, such as one from the concatenated filters or day list, is
            ' caught here and ends the load.
            adaptador.Fill(dt)
        Catch ex As Exception
            MsgBox("No se ha podido recuperar los tipo de habitación", MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            CONEXIONshercoh.Close()
            Exit Sub
        End Try


        ' Columns 0 and 1 are codigo and Tipo_habitación. They are frozen so the room kind stays
        ' in view while scrolling through the days.
        DataGridViewNRdisp.DataSource = dt
        DataGridViewNRdisp.Columns(0).Frozen = True
        DataGridViewNRdisp.Columns(1).Frozen = True
        Dim col As Integer = Me.DataGridViewNRdisp.ColumnCount
        ' Every column from index 2 on is a day column produced by resultado.
        For columna As Integer = 2 To col - 1
            Dim nombre_columna As String = Me.DataGridViewNRdisp.Columns(columna).Name

            ' A name such as D followed by ddMMyyyy gives dd from position 2, MM from 4 and yyyy
            ' from 6, rebuilt as dd/MM/yyyy.
            fechaconcatenada = Mid(nombre_columna, 2, 2) & "/" & Mid(nombre_columna, 4, 2) & "/" & Mid(nombre_columna, 6, 4)
            ' Weekday uses Sunday as the first day by default, so it returns 1 for Sunday and 7
            ' for Saturday. Select Case converts the strings "7" and "1" to compare them with this
            ' integer, so weekend columns turn green.
            ca3ndias = Weekday(fechaconcatenada)
            For Each filah As DataGridViewRow In Me.DataGridViewNRdisp.Rows
                Select Case ca3ndias
                    Case "7"
                        filah.Cells(nombre_columna).Style.BackColor = Color.LightSeaGreen
                    Case "1"
                        filah.Cells(nombre_columna).Style.BackColor = Color.LightSeaGreen
                End Select
            Next


            ' This runs once for each date column and scans every cell. A null cell painted green
            ' for a weekend is therefore turned red in the same pass, and red is the final colour.
            For filaindice As Integer = 0 To DataGridViewNRdisp.Rows.Count - 1
                For columnaindice As Integer = 0 To Me.DataGridViewNRdisp.Columns.Count - 1
                    If Me.DataGridViewNRdisp.Rows(filaindice).Cells(columnaindice).Value Is DBNull.Value Then
                        Me.DataGridViewNRdisp.Rows(filaindice).Cells(columnaindice).Style.BackColor = Color.Red
                    End If
                Next
            Next filaindice

        Next columna

        ' Same shape and filters as the first query, but the inner select computes total as rooms
        ' of the kind minus that date's bookings. The pivot shows max(total), the free-room count
        ' per day, so the second grid lines up with the price grid.
        Dim sql2 As Object = "SELECT  case CAST(HATIPOHABITACION AS varchar)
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
        end + CAST(HACAPACIDAD AS varchar) as codigo,CHNOMBRE + ' - ' + TCNOMBRECAMA + ' - Pax ' + CAST(HACAPACIDAD AS varchar)  as Tipo_habitación " & resultado & "
        FROM (
		 select 
  (select COUNT (*)  FROM SHERCOGESTIONHOTEL.dbo.HABITACIONES 
  where HAESTADO <= 2 and HACAPACIDAD = ha.HACAPACIDAD and HATIPOHABITACION = ha.HATIPOHABITACION and HAIDCAMA = ha.HAIDCAMA " & zz4 & " " & zz2 & " " & zz3 & "
  group by HATIPOHABITACION,HAIDCAMA,HACAPACIDAD)
   - isnull((SELECT    COUNT(DRESFECHA)
  FROM SHERCOGESTIONHOTEL.dbo.DETALLERESERVAS
  where ha.HATIPOHABITACION = DRESTIPOHAB and ha.HAIDCAMA = DRESTIPOCAMA
  and DRESFECHA = FPFECHA
  group by DRESFECHA,DRESTIPOHAB,DRESTIPOCAMA),0)
  as total, CHNOMBRE ,TCNOMBRECAMA,HATIPOHABITACION,HAIDCAMA,CONCAT(format(day(FPFECHA),'00'), format(month(FPFECHA),'00'), CAST(year(FPFECHA) AS VARCHAR)) as dia,HACAPACIDAD
  FROM FECHASCONPRECIO 
  inner join SHERCOGESTIONHOTEL.dbo.HABITACIONES ha on HANUMEROHAB = FPNUMHABIT
  inner join TIPOCAMA on HAIDCAMA = TCID
  inner join TIPOHABITACION on HATIPOHABITACION = CHID
  where HAESTADO <= 2 and (FPFECHA >= @fechaini and FPFECHA <= @fechafin) and FPBLOQUEADA = 0 AND HABLOQUEADA = 0
  " & x & "" & ws & "" & sp & "" & ur & "" & zz & "
  group by TCNOMBRECAMA,HATIPOHABITACION,HAIDCAMA,HACAPACIDAD,FPFECHA,CHNOMBRE,FPPRECIO " & INZZ4 & " " & INZZ & " " & INZZ2 & "
  having (select COUNT (*)  FROM SHERCOGESTIONHOTEL.dbo.HABITACIONES 
  where HAESTADO <= 2 and HACAPACIDAD = ha.HACAPACIDAD and HATIPOHABITACION = ha.HATIPOHABITACION and HAIDCAMA = ha.HAIDCAMA " & zz4 & " " & zz2 & " " & zz3 & "
  group by HATIPOHABITACION,HAIDCAMA,HACAPACIDAD" & INZZ4 & " " & INZZ & " " & INZZ2 & ")
   - isnull((SELECT    COUNT(DRESFECHA)
  FROM SHERCOGESTIONHOTEL.dbo.DETALLERESERVAS
  where  ha.HATIPOHABITACION = DRESTIPOHAB and ha.HAIDCAMA = DRESTIPOCAMA
  and DRESFECHA = FPFECHA
  group by DRESFECHA,DRESTIPOHAB,DRESTIPOCAMA),0)  > 0) AS Origen  
        PIVOT ( max(total) FOR dia IN (" & ndias & ")) AS Pivotdia  
        order by Tipo_habitación"


        comando = New SqlCommand(sql2, CONEXIONshercoh)
        ' The start date here goes in as its full text, unlike the first query, which trims it to
        ' 10 characters.
        comando.Parameters.AddWithValue("@fechaini", If(CStr(ca3fechaini), ""))
        comando.Parameters.AddWithValue("@fechafin", CStr(ca3fechafin2))
        adaptador = New SqlDataAdapter(comando)
        dt = New DataTable()

        Try
            adaptador.Fill(dt)
        Catch ex As Exception
            MsgBox("No se ha podido recuperar los tipo de habitación", MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            CONEXIONshercoh.Close()
            Exit Sub
        End Try

        DataGridViewnrdisp2.DataSource = dt
        ' Freezes codigo and Tipo_habitación as in the price grid.
        DataGridViewnrdisp2.Columns(0).Frozen = True
        DataGridViewnrdisp2.Columns(1).Frozen = True
        Dim col2 As Integer = Me.DataGridViewnrdisp2.ColumnCount
        For columna As Integer = 2 To col2 - 1
            ' The name is read from the first grid. Both queries emit codigo, Tipo_habitación and
            ' then the same resultado columns, so the names match index by index.
            Dim nombre_columna As String = Me.DataGridViewNRdisp.Columns(columna).Name

            fechaconcatenada = Mid(nombre_columna, 2, 2) & "/" & Mid(nombre_columna, 4, 2) & "/" & Mid(nombre_columna, 6, 4)
            ca3ndias = Weekday(fechaconcatenada)
            For Each filah As DataGridViewRow In Me.DataGridViewnrdisp2.Rows
                Select Case ca3ndias
                    Case "7"
                        filah.Cells(nombre_columna).Style.BackColor = Color.LightSeaGreen
                    Case "1"
                        filah.Cells(nombre_columna).Style.BackColor = Color.LightSeaGreen
                End Select
            Next

            For filaindice As Integer = 0 To DataGridViewnrdisp2.Rows.Count - 1
                For columnaindice As Integer = 0 To Me.DataGridViewnrdisp2.Columns.Count - 1
                    If Me.DataGridViewnrdisp2.Rows(filaindice).Cells(columnaindice).Value Is DBNull.Value Then
                        Me.DataGridViewnrdisp2.Rows(filaindice).Cells(columnaindice).Style.BackColor = Color.Red
                    End If
                Next
            Next filaindice

        Next columna


        'nueva
        ca3fechafin2 = ca3hfechafin2
        ' Rebuilds ndias and resultado from the same start date and ca3hfechafin2, giving the same
        ' day columns as the two grids above.
        ndias = ""
        nr = DateDiff(DateInterval.Day, ca3fechaini, ca3fechafin2)

        resultado = ""

        For k As Long = 0 To nr
            Dim dia As String = "" : Dim mess As String = "" : Dim ayo As String = ""
            dia = ca3fechainih.AddDays(k).ToString("dd")
            mess = ca3fechainih.AddDays(k).ToString("MM")
            ayo = ca3fechainih.AddDays(k).ToString("yyyy")
            Dim fechaconcatenada2 As String = dia + mess + ayo

            If k = 0 Then
                ndias = "[" + fechaconcatenada2 + "]"
            Else
                ndias = ndias + ",[" + fechaconcatenada2 + "]"
            End If
            resultado = resultado + ",[" + fechaconcatenada2 + "] as D" + fechaconcatenada2
        Next

        ' Lists this reservation's detail lines with a two-digit type-and-bed codigo that leaves
        ' out the capacity. The pivot groups by every non-pivoted column, so lines that differ in
        ' extras, guest flag or DRESPRECIO fall on separate rows. Each day cell counts chk for
        ' that group.
        Dim sql3 As Object = "SELECT  case CAST(DRESTIPOHAB AS varchar)
        when '1' then '0' + '1'
        when '2' then '0' + '2'
        when '3' then '0' + '3'
        when '4' then '0' + '4'
        when '5' then '0' + '5'
        when '6' then '0' + '6'
        when '7' then '0' + '7'
        when '8' then '0' + '8'
        when '9' then '0' + '9'
        else CAST(DRESTIPOHAB AS varchar)
        end + case CAST(DRESTIPOCAMA AS varchar)
        when '1' then '0' + '1'
        when '2' then '0' + '2'
        when '3' then '0' + '3'
        when '4' then '0' + '4'
        when '5' then '0' + '5'
        when '6' then '0' + '6'
        when '7' then '0' + '7'
        when '8' then '0' + '8'
        when '9' then '0' + '9'
        else CAST(DRESTIPOCAMA AS varchar)
        end  as codigo,CHNOMBRE + ' - ' + TCNOMBRECAMA   as Tipo_habitación ,DRESSUPLETORIA AS SP,DRESCUNA AS CU,DRES2VERCRUZ AS CZ,dressilla as SLL
		,DRUSOREDUCIDO as UR,DRESINVITADO as IV,DRESPRECIO as Precio " & resultado & "

        FROM (SELECT CHNOMBRE ,TCNOMBRECAMA ,CONCAT(format(day(DRESFECHA),'00'), format(month(DRESFECHA),'00'), CAST(year(DRESFECHA) AS VARCHAR)) as dia
        ,DRESTIPOHAB,DRESTIPOCAMA,DRESSUPLETORIA,DRESCUNA,DRES2VERCRUZ,DRESSUPCRUZ,DRUSOREDUCIDO,DRESINVITADO,dressilla
		,DRESPRECIO
		, isnull((SELECT COUNT(CONCAT(format(day(DRESFECHA),'00'), format(month(DRESFECHA),'00'), CAST(year(DRESFECHA) AS VARCHAR))) 
        FROM SHERCOGESTIONHOTEL.dbo.DETALLERESERVAS 
        where DRESIDRESERVA = @idreserva 
		and DRESTIPOCAMA = DRESTIPOCAMA
        and DRESTIPOHAB = DRESTIPOHAB 
		AND DRESSUPLETORIA = DRESSUPLETORIA
		AND DRESCUNA = DRESCUNA
		AND DRES2VERCRUZ = DRES2VERCRUZ
		--AND DRESPRECIO = d2.DRESPRECIO
		and DRESFECHA = DRESFECHA),0) as chk
		FROM DETALLERESERVAS d2
        right join TIPOHABITACION on CHID = DRESTIPOHAB  
        right join TIPOCAMA on TCID = DRESTIPOCAMA 
        where  DRESIDRESERVA = @idreserva) AS Origen  
        PIVOT ( count(chk) FOR dia IN (" & ndias & ")) AS Pivotdia  
        order by Tipo_habitación"
        comando = New SqlCommand(sql3, CONEXIONshercoh)
        ' @idreserva is the only parameter; the day names come from the concatenated ndias and
        ' resultado.
        comando.Parameters.AddWithValue("@idreserva", If(CStr(ca3idreserva), ""))
        adaptador = New SqlDataAdapter(comando)
        dt = New DataTable()

        Try
            adaptador.Fill(dt)
        Catch ex As Exception
            MsgBox("No se ha podido recuperar LA HABITACIONES RESERVADAS", MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            CONEXIONshercoh.Close()
            Exit Sub
        End Try

        DataGridViewreservas.DataSource = dt


        ' Freezes the eight descriptive columns from codigo to IV, so Precio at index 8 scrolls
        ' with the days.
        DataGridViewreservas.Columns.Item(0).Frozen = True
        DataGridViewreservas.Columns.Item(1).Frozen = True
        DataGridViewreservas.Columns.Item(2).Frozen = True
        DataGridViewreservas.Columns.Item(3).Frozen = True
        DataGridViewreservas.Columns.Item(4).Frozen = True
        DataGridViewreservas.Columns.Item(5).Frozen = True
        DataGridViewreservas.Columns.Item(6).Frozen = True
        DataGridViewreservas.Columns.Item(7).Frozen = True

        ' CheckBoxusoredMR and CheckBoxcunaMR start unticked each time the form loads, whatever
        ' the reservation holds.
        CheckBoxusoredMR.Checked = False
        CheckBoxcunaMR.Checked = False

        ' A flag of 0 is blanked and any other value is highlighted.
        For Each fila As DataGridViewRow In DataGridViewreservas.Rows
            ' Values are compared with the string "0" through late-bound Object comparison. The CZ
            ' column is not handled in this loop and keeps its raw value.
            If fila.Cells.Item("Sp").Value = "0" Then
                fila.Cells.Item("Sp").Value = DBNull.Value
            Else
                fila.Cells.Item("Sp").Style.BackColor = Color.LightYellow
            End If
            If fila.Cells.Item("UR").Value = "0" Then
                fila.Cells.Item("UR").Value = DBNull.Value
            Else
                fila.Cells.Item("UR").Style.BackColor = Color.LightYellow
            End If
            If fila.Cells.Item("IV").Value = "0" Then
                fila.Cells.Item("IV").Value = DBNull.Value
            Else
                fila.Cells.Item("IV").Style.BackColor = Color.LightYellow
            End If
            If fila.Cells.Item("SLL").Value = "0" Then
                fila.Cells.Item("SLL").Value = DBNull.Value
            Else
                fila.Cells.Item("SLL").Style.BackColor = Color.LightYellow
            End If
            If fila.Cells.Item("CU").Value = "0" Then
                fila.Cells.Item("CU").Value = DBNull.Value
            Else
                fila.Cells.Item("CU").Style.BackColor = Color.LightYellow
            End If
        Next

        ' Groups the reservation's lines by date, room kind and real guests. X rows have a room
        ' that appears in DETALLEOCUPACION for the reservation, A rows have a room that does not,
        ' and P rows have no room yet. The final ORDER BY sorts the combined union.
        Dim sqlckin As Object = "SELECT 'X' as Ckin,   COUNT(DRESFECHA)  as total,DRESFECHA, CHNOMBRE ,TCNOMBRECAMA ,DRESPAXREAL,DRESTIPOHAB,DRESTIPOCAMA
        FROM SHERCOGESTIONHOTEL.dbo.DETALLERESERVAS d2
        inner join TIPOCAMA on DRESTIPOCAMA = TCID
        inner join TIPOHABITACION on DRESTIPOHAB = CHID
		where DRESIDRESERVA = @idreserva and DRESHABITACION is not null
		and DRESHABITACION in ( select DONUMHABIACION from DETALLEOCUPACION where DOIDRESERVA = @idreserva)
		group by DRESFECHA,CHNOMBRE ,TCNOMBRECAMA ,DRESPAXREAL,DRESTIPOHAB,DRESTIPOCAMA

	    union all

	    SELECT 'A' as Ckin,    COUNT(DRESFECHA)  as total,DRESFECHA, CHNOMBRE ,TCNOMBRECAMA ,DRESPAXREAL,DRESTIPOHAB,DRESTIPOCAMA
        FROM SHERCOGESTIONHOTEL.dbo.DETALLERESERVAS d2
        inner join TIPOCAMA on DRESTIPOCAMA = TCID
        inner join TIPOHABITACION on DRESTIPOHAB = CHID
        where DRESIDRESERVA = @idreserva and DRESHABITACION is not null
		and DRESHABITACION not in ( select isnull(DONUMHABIACION,'') from DETALLEOCUPACION where DOIDRESERVA = @idreserva)
		group by DRESFECHA,CHNOMBRE ,TCNOMBRECAMA ,DRESPAXREAL,DRESTIPOHAB,DRESTIPOCAMA

        union all

	    SELECT 'P' as Ckin,    COUNT(DRESFECHA)  as total,DRESFECHA, CHNOMBRE ,TCNOMBRECAMA ,DRESPAXREAL,DRESTIPOHAB,DRESTIPOCAMA
        FROM SHERCOGESTIONHOTEL.dbo.DETALLERESERVAS d2
        inner join TIPOCAMA on DRESTIPOCAMA = TCID
        inner join TIPOHABITACION on DRESTIPOHAB = CHID
        where DRESIDRESERVA = @idreserva  and DRESHABITACION is  null
		group by DRESFECHA,CHNOMBRE ,TCNOMBRECAMA ,DRESPAXREAL,DRESTIPOHAB,DRESTIPOCAMA

		order by DRESFECHA,CHNOMBRE ,TCNOMBRECAMA ,DRESPAXREAL"
        comando = New SqlCommand(sqlckin, CONEXIONshercoh)
        comando.Parameters.AddWithValue("@idreserva", If(CStr(ca3idreserva), ""))
        adaptador = New SqlDataAdapter(comando)
        dt = New DataTable()

        Try
            adaptador.Fill(dt)
        Catch ex As Exception
            MsgBox("No se ha podido recuperar los tipo de habitación", MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            CONEXIONshercoh.Close()
            Exit Sub
        End Try

        DataGridViewreservas2.DataSource = dt
        ' Columns are addressed by position, so the order of the SELECT list above sets which
        ' header and width each column gets.
        DataGridViewreservas2.Columns.Item(0).HeaderText = "Ckin"
        DataGridViewreservas2.Columns.Item(0).Width = 35

        DataGridViewreservas2.Columns.Item(1).HeaderText = "Total"
        DataGridViewreservas2.Columns.Item(1).Width = 60

        DataGridViewreservas2.Columns.Item(2).HeaderText = "Fecha"
        DataGridViewreservas2.Columns.Item(2).Width = 80

        DataGridViewreservas2.Columns.Item(3).HeaderText = "Tipo habitación"
        DataGridViewreservas2.Columns.Item(3).Width = 150

        DataGridViewreservas2.Columns.Item(4).HeaderText = "Tipo Cama"
        DataGridViewreservas2.Columns.Item(4).Width = 120

        DataGridViewreservas2.Columns.Item(5).HeaderText = "Pax"
        DataGridViewreservas2.Columns.Item(5).Width = 45

        ' DRESTIPOHAB and DRESTIPOCAMA stay in the bound table but are hidden from view.
        DataGridViewreservas2.Columns.Item(6).Visible = False
        DataGridViewreservas2.Columns.Item(7).Visible = False

        ' Restores the default cursor, as each error branch does.
        Me.Cursor = Cursors.Default


        CONEXIONshercoh.Close()

    End Sub


End Class
