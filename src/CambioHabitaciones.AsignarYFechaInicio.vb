' Builds the date-by-date grids of a room-change form: one lists the nights already booked on a
' reservation, and two show availability for a date range, as price per night and as rooms left
' per night. Each handler makes one pivot column per day, starting at ca3fechainih and covering
' the span from ca3fechaini to ca3hfechafin2 with the end day included. It names each column
' ddMMyyyy and splices those names into a SQL PIVOT query, while the reservation id and the dates
' go in as parameters. Both handlers share the module-level date strings and the dtLimpia holder.
' After binding, cells are recoloured: weekends green, empty nights red and set extras yellow.
Imports System.Data.SqlClient

Partial Public Class CambioHabitaciones
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens ReservarHabitaciones2 first, then reloads DataGridViewreservas with the current
    ''' reservation's nights, one column per day of the range.
    ''' </summary>
    Private Sub PictureBoxNRBOTHABITA_Click(sender As Object, e As EventArgs) Handles PictureBoxNRBOTHABITA.Click
        Dim fechahast As Date = CDate(ca3hfechafin2)

        Dim columnadiaNrdisp2 As String = ""

        ' The day count is taken before ca3fechaini is trimmed on the next line. A start on the
        ' 1st and an end on the 4th gives 3, so the loop runs for i = 0 to 3 and makes four day
        ' columns, with the end day included.
        Dim diferencianrdisp2 As Long = DateDiff(DateInterval.Day, CDate(ca3fechaini), fechahast)
        Dim columnadiaNrdisp3 As String = ""
        ' Keeps only the first ten characters, the dd/MM/yyyy part, so any time text after the
        ' date is dropped.
        ca3fechaini = Mid(ca3fechaini, 1, 10)
        ' The dialog is modal, so the grid is reloaded only after it closes and shows whatever the
        ' dialog changed.
        ReservarHabitaciones2.ShowDialog()
        ' The bound table's rows are emptied before the grid is unbound, so no stale rows stay
        ' visible if the query below fails and exits early.
        dtLimpia = DataGridViewreservas.DataSource
        If dtLimpia IsNot Nothing Then
            dtLimpia.Rows.Clear()
        End If
        DataGridViewreservas.DataSource = Nothing
        Dim myconnection As New SqlConnection(CadenaConexionPrivaviaH)
        myconnection.Open()
        If myconnection.State = ConnectionState.Open Then

        Else
            MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' Builds two strings from the same day keys. With two days d1 and d2, columnadiaNrdisp2
        ' becomes "[d1],[d2]" for the PIVOT IN list, and columnadiaNrdisp3 becomes ",[d1] as
        ' Dd1,[d2] as Dd2". Its leading comma lets it follow the fixed select list directly.
        For i As Long = 0 To diferencianrdisp2
            Dim dia As String = ""
            Dim mes As String = ""
            Dim anio As String = ""
            dia = ca3fechainih.AddDays(i).ToString("dd")
            mes = ca3fechainih.AddDays(i).ToString("MM")
            anio = ca3fechainih.AddDays(i).ToString("yyyy")
            ' The key is ddMMyyyy, the same shape the SQL builds with CONCAT(format(day,'00'),
            ' format(month,'00'), year). Pivot values therefore match the column names exactly,
            ' and a day missing from the data yields a null cell.
            Dim diatotal As String = dia + mes + anio
            If i = 0 Then
                columnadiaNrdisp2 = "[" + diatotal + "]"
            Else
                columnadiaNrdisp2 = columnadiaNrdisp2 + ",[" + diatotal + "]"
            End If
            columnadiaNrdisp3 = columnadiaNrdisp3 + ",[" + diatotal + "] as D" + diatotal
        Next

        ' The two CASE expressions pad single-digit room type and bed type ids to two digits, so
        ' room type 3 with bed type 12 gives codigo "0312". PIVOT count(chk) fills each day column
        ' with the number of detail rows for that night that share every other column of the row,
        ' including extras and price.
        Dim consulta As String = "SELECT  case CAST(DRESTIPOHAB AS varchar)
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
		,DRUSOREDUCIDO as UR,DRESINVITADO as IV,DRESPRECIO as Precio " + columnadiaNrdisp3 + "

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
        PIVOT ( count(chk) FOR dia IN (" + columnadiaNrdisp2 + ")) AS Pivotdia  
        order by Tipo_habitación"

        Dim command As New SqlCommand(consulta, myconnection)
        ' Concatenating with an empty string sends the reservation id as a string parameter.
        command.Parameters.AddWithValue("@idreserva", "" & ca3idreserva)
        Dim adapter As New SqlDataAdapter(command)
        Dim data As New DataTable
        ' Allows 100 seconds instead of the 30-second default, because the pivot query can be
        ' slow.
        command.CommandTimeout = 100
        Try
            adapter.Fill(data)
        Catch ex As Exception
            MsgBox("No se ha podido obtener las habitaciones reservadas" + vbLf + ex.Message, MsgBoxStyle.Critical)
            Cursor = Cursors.Default
            Exit Sub
        Finally
            ' Finally closes the connection on both the success and the error path. Closing an
            ' already closed SqlConnection again on the last line does nothing.
            myconnection.Close()
        End Try

        DataGridViewreservas.DataSource = data
        ' Headers and widths are set by position, so they depend on the column order of the
        ' SELECT. Adding or moving a leading column in the query moves every label.
        DataGridViewreservas.Columns(0).HeaderText = "ID"
        DataGridViewreservas.Columns(0).Width = 40
        DataGridViewreservas.Columns(1).HeaderText = "Habt"
        DataGridViewreservas.Columns(1).Width = 50
        DataGridViewreservas.Columns(2).HeaderText = "Dto"
        DataGridViewreservas.Columns(2).Width = 30
        DataGridViewreservas.Columns(3).HeaderText = "CU"
        DataGridViewreservas.Columns(3).Width = 60
        DataGridViewreservas.Columns(4).HeaderText = "CZ"
        DataGridViewreservas.Columns(4).Width = 75
        For Each dtrow2 As DataGridViewRow In DataGridViewreservas.Rows
            ' Zero flags are blanked so only extras that are set show up, highlighted in yellow.
            If dtrow2.Cells("Sp").Value = "0" Then
                dtrow2.Cells("Sp").Value = DBNull.Value
            Else
                dtrow2.Cells("Sp").Style.BackColor = Color.LightYellow
            End If

            If dtrow2.Cells("UR").Value = "0" Then
                dtrow2.Cells("UR").Value = DBNull.Value
            Else
                dtrow2.Cells("UR").Style.BackColor = Color.LightYellow
            End If

            If dtrow2.Cells("IV").Value = "0" Then
                dtrow2.Cells("IV").Value = DBNull.Value
            Else
                dtrow2.Cells("IV").Style.BackColor = Color.LightYellow
            End If

            If dtrow2.Cells("SLL").Value = "0" Then
                dtrow2.Cells("SLL").Value = DBNull.Value
            Else
                dtrow2.Cells("SLL").Style.BackColor = Color.LightYellow
            End If

            If dtrow2.Cells("CU").Value = "0" Then
                dtrow2.Cells("CU").Value = DBNull.Value
            Else
                dtrow2.Cells("CU").Style.BackColor = Color.LightYellow
            End If

        Next
        myconnection.Close()
    End Sub

    ''' <summary>
    ''' Rebuilds both availability grids, DataGridViewNRdisp and DataGridViewnrdisp2, for the
    ''' current date range and filter check boxes, using one connection for two queries.
    ''' </summary>
    Private Sub DateTimePickerNRINI_ValueChanged(sender As Object, e As EventArgs)
        ' Keeps the end at least one day after the start by resetting ca3fechafin to the day after
        ' ca3fechainih, in dd/MM/yyyy form.
        If ca3fechafin <= ca3fechaini Then
            ca3fechafin = ca3fechainih.AddDays(1).ToString("dd/MM/yyyy")
        End If


        Dim fechahast As Date = CDate(ca3hfechafin2)

        Dim columnadiaNrdisp2 As String = ""

        ' Same day-column generation as the click handler. Both handlers must keep the ddMMyyyy
        ' key and the D alias, because the colouring loops below parse that exact name shape.
        Dim diferencianrdisp2 As Long = DateDiff(DateInterval.Day, CDate(ca3fechaini), fechahast)
        Dim columnadiaNrdisp3 As String = ""
        ca3fechaini = Mid(ca3fechaini, 1, 10)

        For i As Long = 0 To diferencianrdisp2
            Dim dia As String = ""
            Dim mes As String = ""
            Dim anio As String = ""
            dia = ca3fechainih.AddDays(i).ToString("dd")
            mes = ca3fechainih.AddDays(i).ToString("MM")
            anio = ca3fechainih.AddDays(i).ToString("yyyy")
            Dim diatotal As String = dia + mes + anio
            If i = 0 Then
                columnadiaNrdisp2 = "[" + diatotal + "]"
            Else
                columnadiaNrdisp2 = columnadiaNrdisp2 + ",[" + diatotal + "]"
            End If
            columnadiaNrdisp3 = columnadiaNrdisp3 + ",[" + diatotal + "] as D" + diatotal
        Next

        Dim whereresreforma As String = ""
        Dim wherewc As String = ""
        ' Each checked box adds an AND condition on a HABITACIONES flag column to the inner WHERE
        ' clause of both queries.
        If CheckBoxresreformaMR.Checked = True Then
            whereresreforma = " and HAREFORMADO = 'S'"
        Else
            whereresreforma = ""
        End If

        If CheckBoxwcextMR.Checked = True Then
            wherewc = " and HAWC = 'N'"
        Else
            wherewc = ""
        End If

        ' Runs after the outside-WC check and overwrites wherewc, so the complete-bathroom filter
        ' wins when both boxes are checked.
        If CheckBoxbañcompMR.Checked = True Then
            wherewc = " and HAWC = 'S' and HALAVABO = 'S'"
        End If

        Dim groupsupbuscado As String = ""
        Dim groupsupsele As String = ""
        Dim wherecon_sup As String = ""
        ' Each optional extra yields three fragments: a WHERE filter, a condition in the HAVING
        ' room-count subquery that matches the outer room's flag, and an extra GROUP BY column.
        ' Together they make the room total count only rooms with the same extra.
        If CheckBoxconsupMR.Checked = True Then
            wherecon_sup = " and HASISUPLETORIA = 'S'"
            groupsupbuscado = "  and HASISUPLETORIA = ha.HASISUPLETORIA"
            groupsupsele = ",HASISUPLETORIA"
        Else
            wherecon_sup = ""
        End If

        Dim groupsillathas As String = ""
        Dim groupsillasele As String = ""
        Dim wherecon_silla As String = ""
        If CheckBoxsillaMR.Checked = True Then
            wherecon_silla = " and HASILLARUEDAS = 'S'"
            groupsillathas = "  and HASILLARUEDAS = ha.HASILLARUEDAS"
            groupsillasele = ",HASILLARUEDAS"
        Else
            wherecon_silla = ""
        End If

        Dim groupviscr As String = ""
        Dim groupviscrsele As String = ""
        Dim wherecon_viscr As String = ""
        If CheckBoxviscrzMR.Checked = True Then
            wherecon_viscr = " and HAVISTACRUZ = 'S'"
            groupviscr = "  and HAVISTACRUZ = ha.HAVISTACRUZ"
            groupviscrsele = ",HAVISTACRUZ"
        Else
            wherecon_viscr = ""
        End If
        ' One connection serves both queries. The first query's Finally closes it, and
        ' SqlDataAdapter.Fill opens a closed connection itself and closes it again afterwards, so
        ' the second Fill still works.
        Dim myconnection As New SqlConnection(CadenaConexionPrivaviaH)
        myconnection.Open()
        If myconnection.State = ConnectionState.Open Then

        Else
            MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical)
            Exit Sub
        End If

        dtLimpia = DataGridViewNRdisp.DataSource
        If dtLimpia IsNot Nothing Then
            dtLimpia.Rows.Clear()
        End If
        DataGridViewNRdisp.DataSource = Nothing

        ' The inner select groups priced, unblocked dates in the range by type, bed, capacity,
        ' date and price. HAVING keeps a group only when the rooms of that kind with HAESTADO <=
        ' 2, minus that night's reservation details for the type and bed, is above zero. PIVOT
        ' max(FPPRECIO) then shows the highest remaining price per night, and a night with nothing
        ' free stays null. Here codigo also appends capacity, so type 3, bed 12 and capacity 2
        ' give "03122".
        Dim consulta As String = "SELECT  case CAST(HATIPOHABITACION AS varchar)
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
        end + CAST(HACAPACIDAD AS varchar) as codigo,CHNOMBRE + ' - ' + TCNOMBRECAMA + ' - Pax ' + CAST(HACAPACIDAD AS varchar)  as Tipo_habitación " + columnadiaNrdisp3 + "
        FROM (SELECT CHNOMBRE ,TCNOMBRECAMA ,HACAPACIDAD, FPPRECIO,CONCAT(format(day(FPFECHA),'00'), format(month(FPFECHA),'00'), CAST(year(FPFECHA) AS VARCHAR)) as dia ,HATIPOHABITACION,HAIDCAMA
        FROM FECHASCONPRECIO 
        right join HABITACIONES ha on HANUMEROHAB = FPNUMHABIT  
        right join TIPOHABITACION on CHID = HATIPOHABITACION  
        right join TIPOCAMA on TCID = HAIDCAMA 
        where (FPFECHA >= @fechaini and FPFECHA <= @fechafin) and FPBLOQUEADA = 0 AND HABLOQUEADA = 0
        " + whereresreforma + wherewc + wherecon_sup + wherecon_silla + " " + wherecon_viscr + " 
        group by TCNOMBRECAMA,HATIPOHABITACION,HAIDCAMA,HACAPACIDAD,FPFECHA,CHNOMBRE,FPPRECIO  " + groupviscrsele + " " + groupsupsele + " " + groupsillasele + "
        having (select COUNT (*)  FROM SHERCOGESTIONHOTEL.dbo.HABITACIONES 
  where HAESTADO <= 2 and HACAPACIDAD = ha.HACAPACIDAD and HATIPOHABITACION = ha.HATIPOHABITACION and HAIDCAMA = ha.HAIDCAMA " + groupviscr + " " + groupsupbuscado + " " + groupsillathas + "
  group by HATIPOHABITACION,HAIDCAMA,HACAPACIDAD)
   - isnull((SELECT    COUNT(DRESFECHA)
  FROM SHERCOGESTIONHOTEL.dbo.DETALLERESERVAS
  where  ha.HATIPOHABITACION = DRESTIPOHAB and ha.HAIDCAMA = DRESTIPOCAMA
  and DRESFECHA = FPFECHA
  group by DRESFECHA,DRESTIPOHAB,DRESTIPOCAMA),0)  > 0) AS Origen  
        PIVOT ( max(FPPRECIO) FOR dia IN (" + columnadiaNrdisp2 + ")) AS Pivotdia  
        order by Tipo_habitación"
        Dim command As New SqlCommand(consulta, myconnection)
        ' Dates are sent as strings, so SQL Server converts them to compare with FPFECHA under its
        ' own date format settings.
        command.Parameters.AddWithValue("@fechaini", Mid(ca3fechaini, 1, 10))
        command.Parameters.AddWithValue("@fechafin", CStr(fechahast))
        Dim adapter As New SqlDataAdapter(command)
        Dim data As New DataTable
        Try
            adapter.Fill(data)
        Catch ex As Exception
            MsgBox("No se ha podido recuperar los tipo de habitación", MsgBoxStyle.Critical)
            Cursor = Cursors.Default
            Exit Sub
        Finally
            myconnection.Close()
        End Try
        myconnection.Close()

        DataGridViewNRdisp.DataSource = data

        ' Freezing the code and name columns keeps them visible while the day columns scroll.
        DataGridViewNRdisp.Columns(0).Frozen = True
        DataGridViewNRdisp.Columns(1).Frozen = True

        Dim colcountbas = DataGridViewNRdisp.ColumnCount
        ' Day columns start at index 2 and are named D plus ddMMyyyy. Mid at positions 2, 4 and 6
        ' rebuilds dd/MM/yyyy, and CDate reads it in the current culture. Weekday with Sunday as
        ' the first day returns 1 for Sunday and 7 for Saturday, so only weekend columns turn
        ' green.
        For Z = 2 To colcountbas - 1
            Dim columnNamebas = DataGridViewNRdisp.Columns(Z).Name
            Dim Fechabas As String = Mid(columnNamebas, 2, 2) + "/" + Mid(columnNamebas, 4, 2) + "/" + Mid(columnNamebas, 6, 4)
            Dim diasemanabas As Integer = Weekday(CDate(Fechabas), FirstDayOfWeek.Sunday)
            For Each dt As DataGridViewRow In DataGridViewNRdisp.Rows
                Select Case diasemanabas 'dia de la semana
                Case "7"
                    dt.Cells(columnNamebas).Style.BackColor = Color.LightSeaGreen
                Case "1"
                    dt.Cells(columnNamebas).Style.BackColor = Color.LightSeaGreen
                End Select
            Next
            ' Runs after the green pass for the current column, so a null night is red even on a
            ' weekend. A null price means the HAVING clause found no free room of that kind that
            ' night.
            For i = 0 To DataGridViewNRdisp.Rows.Count - 1
                For j = 0 To DataGridViewNRdisp.Columns.Count - 1
                    If DataGridViewNRdisp.Rows(i).Cells(j).Value Is DBNull.Value Then
                        DataGridViewNRdisp.Rows(i).Cells(j).Style.BackColor = Color.Red
                    End If
                Next
            Next
        Next
        '------------------------------------------------------segunda parte

        Dim consultanrdisp2 = "SELECT  case CAST(HATIPOHABITACION AS varchar)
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
        end + CAST(HACAPACIDAD AS varchar) as codigo,CHNOMBRE + ' - ' + TCNOMBRECAMA + ' - Pax ' + CAST(HACAPACIDAD AS varchar)  as Tipo_habitación " + columnadiaNrdisp3 + "
        FROM (
		 select 
  (select COUNT (*)  FROM SHERCOGESTIONHOTEL.dbo.HABITACIONES 
  where HAESTADO <= 2 and HACAPACIDAD = ha.HACAPACIDAD and HATIPOHABITACION = ha.HATIPOHABITACION and HAIDCAMA = ha.HAIDCAMA " + groupviscr + " " + groupsupbuscado + " " + groupsillathas + "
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
  " + whereresreforma + "" + wherewc + "" + wherecon_sup + "" + wherecon_silla + "" + wherecon_viscr + "
  group by TCNOMBRECAMA,HATIPOHABITACION,HAIDCAMA,HACAPACIDAD,FPFECHA,CHNOMBRE,FPPRECIO " + groupviscrsele + " " + groupsupsele + " " + groupsillasele + "
  having (select COUNT (*)  FROM SHERCOGESTIONHOTEL.dbo.HABITACIONES 
  where HAESTADO <= 2 and HACAPACIDAD = ha.HACAPACIDAD and HATIPOHABITACION = ha.HATIPOHABITACION and HAIDCAMA = ha.HAIDCAMA " + groupviscr + " " + groupsupbuscado + " " + groupsillathas + "
  group by HATIPOHABITACION,HAIDCAMA,HACAPACIDAD" + groupviscrsele + " " + groupsupsele + " " + groupsillasele + ")
   - isnull((SELECT    COUNT(DRESFECHA)
  FROM SHERCOGESTIONHOTEL.dbo.DETALLERESERVAS
  where ha.HATIPOHABITACION = DRESTIPOHAB and ha.HAIDCAMA = DRESTIPOCAMA
  and DRESFECHA = FPFECHA
  group by DRESFECHA,DRESTIPOHAB,DRESTIPOCAMA),0)  > 0) AS Origen  
        PIVOT ( max(total) FOR dia IN (" + columnadiaNrdisp2 + ")) AS Pivotdia  
        order by Tipo_habitación"

        ' The second query computes total, the rooms of the kind with HAESTADO <= 2 minus that
        ' night's reservation details, and pivots max(total). Each cell is therefore the count of
        ' rooms still free, and the same HAVING > 0 leaves sold-out nights null.
        Dim command2 As New SqlCommand(consultanrdisp2, myconnection)
        ' ca3fechaini was already trimmed to ten characters above, so this sends the same start
        ' value as the first query.
        command2.Parameters.AddWithValue("@fechaini", CStr(ca3fechaini))
        command2.Parameters.AddWithValue("@fechafin", CStr(fechahast))
        Dim adapter2 As New SqlDataAdapter(command2)
        Dim data2 As New DataTable
        Try
            ' No Finally here: the connection is closed at the end of the method on success, and
            ' Fill has already closed the connection it opened itself.
            adapter2.Fill(data2)
        Catch ex As Exception
            MsgBox("No se ha podido recuperar los tipo de habitación", MsgBoxStyle.Critical)
            Cursor = Cursors.Default
            Exit Sub
        End Try
        DataGridViewnrdisp2.DataSource = data2

        DataGridViewnrdisp2.Columns(0).Frozen = True
        DataGridViewnrdisp2.Columns(1).Frozen = True

        Dim colcount = DataGridViewnrdisp2.ColumnCount
        For Z = 2 To colcount - 1
            ' Names come from DataGridViewNRdisp. Both queries select the same day columns in the
            ' same order from columnadiaNrdisp3, so index Z names the same day in both grids.
            Dim columnName = DataGridViewNRdisp.Columns(Z).Name
            Dim Fecha As String = Mid(columnName, 2, 2) + "/" + Mid(columnName, 4, 2) + "/" + Mid(columnName, 6, 4)
            Dim diasemana As Integer = Weekday(CDate(Fecha), FirstDayOfWeek.Sunday)
            For Each dt As DataGridViewRow In DataGridViewnrdisp2.Rows
                Select Case diasemana 'dia de la semana
                Case "7"
                    dt.Cells(columnName).Style.BackColor = Color.LightSeaGreen
                Case "1"
                    dt.Cells(columnName).Style.BackColor = Color.LightSeaGreen
                End Select
            Next
            For i = 0 To DataGridViewnrdisp2.Rows.Count - 1
                For j = 0 To DataGridViewnrdisp2.Columns.Count - 1
                    If DataGridViewnrdisp2.Rows(i).Cells(j).Value Is DBNull.Value Then
                        DataGridViewnrdisp2.Rows(i).Cells(j).Style.BackColor = Color.Red
                    End If
                Next
            Next
        Next
        ' Resets the cursor on the success path, matching the resets in the error branches.
        Cursor = Cursors.Default
        myconnection.Close()
    End Sub

End Class
