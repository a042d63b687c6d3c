' Fills the room-change form's four grids for a date range and the current reservation, all over
' one SQL Server connection. Checkbox states become SQL filter fragments, and each day of the
' range becomes a ddMMyyyy key that drives PIVOT columns. Two availability queries (price per day
' and rooms left per day) feed the first two grids. Two queries on the reservation's detail lines
' feed the other two. Date column names are decoded back into dates to paint weekends, and NULL
' cells are painted red; connection data, dates and the reservation id come from LasVariables.
Imports System.Data.SqlClient

Partial Public Class CambioHabitaciones
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs four queries in a fixed order. If any fill fails, it shows a message and returns, so
    ''' grids filled earlier show new data while later ones keep their old contents. The Finally
    ''' block closes the connection and resets the cursor on every exit path.
    ''' </summary>
    Private Sub rellenaMod()
        Dim cad As String = ""
        Dim cadsup As String = ""
        Dim cadsupgroup As String = ""
        Dim cadbaño As String = ""
        Dim cadsilla As String = ""
        Dim cadsilla2 As String = ""
        Dim cadviscruz As String = ""
        Dim cadviscruz2 As String = ""
        ' Each filter fragment starts with " and " so it can be appended straight after the fixed
        ' WHERE conditions; an unchecked box contributes an empty string.
        If CheckBoxresreformaMR.Checked = True Then
            cad = " and HAREFORMADO = 'S'"
        Else
            cad = ""
        End If
        If CheckBoxwcextMR.Checked = True Then
            cadbaño = " and HAWC = 'N'"
        Else
            cadbaño = ""
        End If
        ' This runs after the external-WC check, so when both boxes are ticked this assignment
        ' replaces the HAWC = 'N' fragment and only the full-bathroom condition remains.
        If CheckBoxbañcompMR.Checked = True Then
            cadbaño = " and HAWC = 'S' and HALAVABO = 'S'"
        End If

        Dim cadsup2 As String = ""
        ' Each optional feature yields three fragments. One is a WHERE filter. One is a condition
        ' against the outer alias ha inside the correlated room-count subqueries. One is a
        ' leading-comma column for the GROUP BY lists, so counts are also split by that feature's
        ' value.
        If CheckBoxconsupMR.Checked = True Then
            cadsup = " and HASISUPLETORIA = 'S'"
            cadsup2 = "  and HASISUPLETORIA = ha.HASISUPLETORIA"
            cadsupgroup = ",HASISUPLETORIA"
        Else
            cadsup = ""
        End If
        Dim cadsillagroup As String = ""
        If CheckBoxsillaMR.Checked = True Then
            cadsilla = " and HASILLARUEDAS = 'S'"
            cadsilla2 = "  and HASILLARUEDAS = ha.HASILLARUEDAS"
            cadsillagroup = ",HASILLARUEDAS"
        Else
            cadsilla = ""
        End If
        Dim cadviscruggroup As String = ""
        If CheckBoxviscrzMR.Checked = True Then
            cadviscruz = " and HAVISTACRUZ = 'S'"
            cadviscruz2 = "  and HAVISTACRUZ = ha.HAVISTACRUZ"
            cadviscruggroup = ",HAVISTACRUZ"
        Else
            cadviscruz = ""
        End If

        Dim dateHasta As Date
        ' dateHasta is concatenated into the queries as a Date, so its text follows the current
        ' culture, while the start bound uses the first ten characters of ca3fechaini.
        dateHasta = LasVariables.ca3hfechafin2
        Dim cada As String = ""
        ' dife counts whole days and the loop runs 0 to dife inclusive, so an end two days after
        ' the start gives three keys; a negative dife produces none. The count uses ca3fechaini
        ' while the keys are built from ca3fechainih, so both must hold the same start day for the
        ' columns to match the SQL range.
        Dim dife As Long = DateDiff(DateInterval.Day, LasVariables.ca3fechaini, dateHasta)
        Dim cadfechasinc As String = ""
        'Cadena de fechas años
        Dim cadfechasinc2 As String = ""
        For f As Long = 0 To dife
            Dim fecho As String = ""  'fechaentrada
            Dim fecha As String = ""
            Dim fechaa As String = ""
            ' Each key is ddMMyyyy, the same text the SQL builds for its dia column with CONCAT
            ' and format, so PIVOT can match rows to these columns.
            fecho = ca3fechainih.AddDays(f).ToString("dd")
            fecha = ca3fechainih.AddDays(f).ToString("MM")
            fechaa = ca3fechainih.AddDays(f).ToString("yyyy")
            Dim suma As String
            suma = fecho + fecha + fechaa
            ' cadfechasinc becomes the bracketed PIVOT IN list; only the first key goes in without
            ' a leading comma.
            If f = 0 Then
                cadfechasinc = "[" + suma + "]"
            Else
                cadfechasinc = cadfechasinc + ",[" + suma + "]"
            End If

            ' cadfechasinc2 becomes the SELECT list of pivoted columns. Each entry has a leading
            ' comma so it follows Tipo_habitación, and each is aliased D plus the key, so grid
            ' column names read D followed by ddMMyyyy.
            cadfechasinc2 = cadfechasinc2 + ",[" + suma + "] as D" + suma

        Next

        Dim l_sqlconexion As New SqlConnection(LasVariables.CadenaConexionPrivaviaH)
        Try
        l_sqlconexion.Open()

        ' On a connection that is not open, the user is told and the method returns; Finally still
        ' runs.
        If l_sqlconexion.State = ConnectionState.Open Then
        Else
            MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        ' The previous table's rows are cleared and the grid unbound before refilling; DataSource
        ' is Nothing on the first call, which the check allows for.
        dtLimpia = DataGridViewNRdisp.DataSource
        If dtLimpia Is Nothing = False Then dtLimpia.Rows.Clear()
        DataGridViewNRdisp.DataSource = Nothing

        Dim SQLString As String
        ' Returns one row per room type, bed type and capacity, holding each day's price. codigo
        ' zero-pads type and bed to two digits and appends capacity: type 3, bed 12, capacity 2
        ' gives "03" + "12" + "2" = "03122". HAVING keeps a day only if rooms of that kind with
        ' HAESTADO <= 2 outnumber that day's reservation lines for the type and bed. PIVOT with
        ' max places the price under each day, leaving NULL where no row qualified.
        SQLString = "SELECT  case CAST(HATIPOHABITACION AS varchar)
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
        end + CAST(HACAPACIDAD AS varchar) as codigo,CHNOMBRE + ' - ' + TCNOMBRECAMA + ' - Pax ' + CAST(HACAPACIDAD AS varchar)  as Tipo_habitación " + cadfechasinc2 + "
        FROM (SELECT CHNOMBRE ,TCNOMBRECAMA ,HACAPACIDAD, FPPRECIO,CONCAT(format(day(FPFECHA),'00'), format(month(FPFECHA),'00'), CAST(year(FPFECHA) AS VARCHAR)) as dia ,HATIPOHABITACION,HAIDCAMA
        FROM FECHASCONPRECIO 
        right join HABITACIONES ha on HANUMEROHAB = FPNUMHABIT  
        right join TIPOHABITACION on CHID = HATIPOHABITACION  
        right join TIPOCAMA on TCID = HAIDCAMA 
        where (FPFECHA >= '" & Mid(LasVariables.ca3fechaini, 1, 10) & "' and FPFECHA <= '" & dateHasta & "') and FPBLOQUEADA = 0 AND HABLOQUEADA = 0
        " & cad & cadbaño & cadsup & cadsilla & " " & cadviscruz & " 
        group by TCNOMBRECAMA,HATIPOHABITACION,HAIDCAMA,HACAPACIDAD,FPFECHA,CHNOMBRE,FPPRECIO  " & cadviscruggroup & " " & cadsupgroup & " " & cadsillagroup & "
        having (select COUNT (*)  FROM SHERCOGESTIONHOTEL.dbo.HABITACIONES 
  where HAESTADO <= 2 and HACAPACIDAD = ha.HACAPACIDAD and HATIPOHABITACION = ha.HATIPOHABITACION and HAIDCAMA = ha.HAIDCAMA  " & cadviscruz2 & " " & cadsup2 & " " & cadsilla2 & "
  group by HATIPOHABITACION,HAIDCAMA,HACAPACIDAD)
   - isnull((SELECT    COUNT(DRESFECHA)
  FROM SHERCOGESTIONHOTEL.dbo.DETALLERESERVAS
  where  ha.HATIPOHABITACION = DRESTIPOHAB and ha.HAIDCAMA = DRESTIPOCAMA
  and DRESFECHA = FPFECHA
  group by DRESFECHA,DRESTIPOHAB,DRESTIPOCAMA),0)  > 0) AS Origen  
        PIVOT ( max(FPPRECIO) FOR dia IN (" & cadfechasinc & ")) AS Pivotdia  
        order by Tipo_habitación"

        ' The adapter fills using the already open connection and leaves it open for the next
        ' queries.
        Dim l_sqlcomando As New SqlCommand(SQLString, l_sqlconexion)
        Dim l_da As New SqlDataAdapter(l_sqlcomando)
        Dim l_dt As New DataTable
        Try
            l_da.Fill(l_dt)
        Catch ex As Exception
            MsgBox("No se ha podido recuperar los tipo de habitación con el filtro", MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            l_sqlconexion.Close()
            Exit Sub
        End Try

        ' The code and label columns are frozen so the day columns scroll beside them.
        DataGridViewNRdisp.DataSource = l_dt
        DataGridViewNRdisp.Columns(0).Frozen = True
        DataGridViewNRdisp.Columns(1).Frozen = True
        For iente2 = 2 To DataGridViewNRdisp.ColumnCount - 1
            Dim nombrecolu As String
            nombrecolu = DataGridViewNRdisp.Columns(iente2).Name
            Dim nombrecolu2 As String
            ' The name D + ddMMyyyy is sliced into dd/MM/yyyy: characters 2–3 give the day, 4–5
            ' the month and 6–9 the year.
            nombrecolu2 = Mid(nombrecolu, 2, 2) & "/" & Mid(nombrecolu, 4, 2) & "/" & Mid(nombrecolu, 6, 4)
            ' With Sunday as the first day, Weekday returns 1 for Sunday and 7 for Saturday, so
            ' only weekend columns get colour. The string is converted to a Date implicitly, which
            ' relies on the current culture reading the day first.
            Dim dateIsFestive As Integer = Weekday(nombrecolu2, 1)
            For Each row As DataGridViewRow In DataGridViewNRdisp.Rows
                Select Case dateIsFestive
                    Case "7"
                        row.Cells(nombrecolu).Style.BackColor = Color.LightSeaGreen
                    Case "1"
                        row.Cells(nombrecolu).Style.BackColor = Color.LightSeaGreen
                End Select
            Next
            ' This scan sits inside the column loop, so the whole grid is rechecked once per date
            ' column; a DBNull cell ends up red, overriding the weekend colour.
            For ic As Integer = 0 To DataGridViewNRdisp.Rows.Count - 1
                For x As Integer = 0 To DataGridViewNRdisp.Columns.Count - 1
                    If DataGridViewNRdisp.Rows(ic).Cells(x).Value Is DBNull.Value Then
                        DataGridViewNRdisp.Rows(ic).Cells(x).Style.BackColor = Color.Red
                    End If
                Next
            Next

        Next


        Dim SQLStrint1 As String
        ' Same rows, code, label and day columns as the first query, but each day cell holds the
        ' remaining count (qualifying rooms minus that day's reservation lines) instead of the
        ' price. Inner joins drop rooms lacking a type, bed or dated price row, and the feature
        ' columns are also added to the GROUP BY of the HAVING subquery.
        SQLStrint1 = "SELECT  case CAST(HATIPOHABITACION AS varchar)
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
        end + CAST(HACAPACIDAD AS varchar) as codigo,CHNOMBRE + ' - ' + TCNOMBRECAMA + ' - Pax ' + CAST(HACAPACIDAD AS varchar)  as Tipo_habitación " + cadfechasinc2 + "
        FROM (
		 select 
  (select COUNT (*)  FROM SHERCOGESTIONHOTEL.dbo.HABITACIONES 
  where HAESTADO <= 2 and HACAPACIDAD = ha.HACAPACIDAD and HATIPOHABITACION = ha.HATIPOHABITACION and HAIDCAMA = ha.HAIDCAMA " & cadviscruz2 & " " & cadsup2 & " " & cadsilla2 & "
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
  where HAESTADO <= 2 and (FPFECHA >= '" & Mid(LasVariables.ca3fechaini, 1, 10) & "' and FPFECHA <= '" & dateHasta & "') and FPBLOQUEADA = 0  AND HABLOQUEADA = 0
  " & cad & cadbaño & cadsup & cadsilla & cadviscruz & "
  group by TCNOMBRECAMA,HATIPOHABITACION,HAIDCAMA,HACAPACIDAD,FPFECHA,CHNOMBRE,FPPRECIO " & cadviscruggroup & " " & cadsupgroup & " " & cadsillagroup & "
  having (select COUNT (*)  FROM SHERCOGESTIONHOTEL.dbo.HABITACIONES 
  where HAESTADO <= 2 and HACAPACIDAD = ha.HACAPACIDAD and HATIPOHABITACION = ha.HATIPOHABITACION and HAIDCAMA = ha.HAIDCAMA " & cadviscruz2 & " " & cadsup2 & " " & cadsilla2 & "
  group by HATIPOHABITACION,HAIDCAMA,HACAPACIDAD" & cadviscruggroup & " " & cadsupgroup & " " & cadsillagroup & ")
   - isnull((SELECT    COUNT(DRESFECHA)
  FROM SHERCOGESTIONHOTEL.dbo.DETALLERESERVAS
  where   ha.HATIPOHABITACION = DRESTIPOHAB and ha.HAIDCAMA = DRESTIPOCAMA
  and DRESFECHA = FPFECHA
  group by DRESFECHA, DRESTIPOHAB,DRESTIPOCAMA),0)  > 0) AS Origen  
        PIVOT ( max(total) FOR dia IN (" & cadfechasinc & ")) AS Pivotdia  
        order by Tipo_habitación"
        Dim l_sqlcomando1 As New SqlCommand(SQLStrint1, l_sqlconexion)
        Dim l_da1 As New SqlDataAdapter(l_sqlcomando1)
        Dim l_dt1 As New DataTable
        Try
            l_da1.Fill(l_dt1)
        Catch ex As Exception
            MsgBox("No se ha podido recuperar los tipo de habitación con filtro", MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            l_sqlconexion.Close()
            Exit Sub
        End Try

        ' Same freezing, weekend colouring and NULL painting as the first grid, applied to the
        ' remaining counts.
        DataGridViewnrdisp2.DataSource = l_dt1
        DataGridViewnrdisp2.Columns(0).Frozen = True
        DataGridViewnrdisp2.Columns(1).Frozen = True
        For iente3 = 2 To DataGridViewnrdisp2.ColumnCount - 1
            Dim nombrecolu3 As String
            nombrecolu3 = DataGridViewnrdisp2.Columns(iente3).Name
            Dim nombrecolu4 As String
            nombrecolu4 = Mid(nombrecolu3, 2, 2) & "/" & Mid(nombrecolu3, 4, 2) & "/" & Mid(nombrecolu3, 6, 4)
            Dim dateIsFestive4 As Integer = Weekday(nombrecolu4, 1)
            For Each row As DataGridViewRow In DataGridViewnrdisp2.Rows
                Select Case dateIsFestive4
                    Case "7"
                        row.Cells(nombrecolu3).Style.BackColor = Color.LightSeaGreen
                    Case "1"
                        row.Cells(nombrecolu3).Style.BackColor = Color.LightSeaGreen
                End Select
            Next
            For ic As Integer = 0 To DataGridViewnrdisp2.Rows.Count - 1
                For x As Integer = 0 To DataGridViewnrdisp2.Columns.Count - 1
                    If DataGridViewnrdisp2.Rows(ic).Cells(x).Value Is DBNull.Value Then
                        DataGridViewnrdisp2.Rows(ic).Cells(x).Style.BackColor = Color.Red
                    End If
                Next
            Next
        Next

        Dim SQLStrintRESERVAS As Object
        ' Lists the current reservation's detail lines, one row per distinct type, bed, flag set
        ' and price, with a code of type and bed only (no capacity). The flags are aliased SP, CU,
        ' CZ, SLL, UR, IV. PIVOT with count(chk) puts the number of that group's lines on each
        ' date under the day column; chk is wrapped in isnull, so every line is counted.
        SQLStrintRESERVAS = "SELECT  case CAST(DRESTIPOHAB AS varchar)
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
		,DRUSOREDUCIDO as UR,DRESINVITADO as IV,DRESPRECIO as Precio  " & cadfechasinc2 & "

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
        PIVOT ( count(chk) FOR dia IN (" & cadfechasinc & ")) AS Pivotdia  
        order by Tipo_habitación"

        Dim l_sqlcomandoRESERVAS As New SqlCommand(SQLStrintRESERVAS, l_sqlconexion)
        ' If substitutes an empty string when ca3idreserva is Nothing, so the parameter always
        ' carries a value; the last query does the same.
        l_sqlcomandoRESERVAS.Parameters.AddWithValue("@idreserva", If(LasVariables.ca3idreserva, ""))
        Dim l_daRESERVAS As New SqlDataAdapter(l_sqlcomandoRESERVAS)
        Dim l_dtRESERVAS As New DataTable
        Try
            l_daRESERVAS.Fill(l_dtRESERVAS)
        Catch ex As Exception
            MsgBox("No se ha podido recuperar los tipo de habitación", MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            l_sqlconexion.Close()
            Exit Sub
        End Try

        ' Columns 0–7 (code, label and the SP, CU, CZ, SLL, UR and IV flags) stay fixed, while
        ' Precio and the day columns scroll.
        DataGridViewreservas.DataSource = l_dtRESERVAS
        DataGridViewreservas.Columns(0).Frozen = True
        DataGridViewreservas.Columns(1).Frozen = True
        DataGridViewreservas.Columns(2).Frozen = True
        DataGridViewreservas.Columns(3).Frozen = True
        DataGridViewreservas.Columns(4).Frozen = True
        DataGridViewreservas.Columns(5).Frozen = True
        DataGridViewreservas.Columns(6).Frozen = True
        DataGridViewreservas.Columns(7).Frozen = True

        ' Both boxes are reset on every refill; nothing later in this method sets them again.
        CheckBoxusoredMR.Checked = False
        CheckBoxcunaMR.Checked = False
        For Each row1 As DataGridViewRow In DataGridViewreservas.Rows
            ' Unset flags are blanked so that only set flags show, and those are highlighted. These
            ' writes change only the bound in-memory table.
            If row1.Cells("Sp").Value = "0" Then
                row1.Cells("Sp").Value = DBNull.Value
            Else
                row1.Cells("Sp").Style.BackColor = Color.LightYellow
            End If
            If row1.Cells("UR").Value = "0" Then
                row1.Cells("UR").Value = DBNull.Value
            Else
                row1.Cells("UR").Style.BackColor = Color.LightYellow
            End If
            If row1.Cells("IV").Value = "0" Then
                row1.Cells("IV").Value = DBNull.Value
            Else
                row1.Cells("IV").Style.BackColor = Color.LightYellow
            End If
            If row1.Cells("SLL").Value = "0" Then
                row1.Cells("SLL").Value = DBNull.Value
            Else
                row1.Cells("SLL").Style.BackColor = Color.LightYellow
            End If

            If row1.Cells("CU").Value = "0" Then
                row1.Cells("CU").Value = DBNull.Value
            Else
                row1.Cells("CU").Style.BackColor = Color.LightYellow
            End If
        Next

        Dim SQLStrintRESERVAS2 As Object
        ' Counts the reservation's detail lines per date, type, bed and real pax in three groups
        ' tagged in Ckin. X marks a room that is assigned and listed in the reservation's
        ' occupation records. A marks a room that is assigned but not listed there. P marks a line
        ' with no room yet. The final ORDER BY sorts the whole union.
        SQLStrintRESERVAS2 = "SELECT 'X' as Ckin,   COUNT(DRESFECHA)  as total,DRESFECHA, CHNOMBRE ,TCNOMBRECAMA ,DRESPAXREAL,DRESTIPOHAB,DRESTIPOCAMA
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

        Dim l_sqlcomandoRESERVAS2 As New SqlCommand(SQLStrintRESERVAS2, l_sqlconexion)
        l_sqlcomandoRESERVAS2.Parameters.AddWithValue("@idreserva", If(LasVariables.ca3idreserva, ""))
        Dim l_daRESERVAS2 As New SqlDataAdapter(l_sqlcomandoRESERVAS2)
        Dim l_dtRESERVAS2 As New DataTable
        Try
            l_daRESERVAS2.Fill(l_dtRESERVAS2)
        Catch ex As Exception
            MsgBox("No se ha podido recuperar los tipo de habitación", MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            l_sqlconexion.Close()
            Exit Sub
        End Try

        ' Columns are set by position, so the SELECT column order of the query above must stay as
        ' written.
        DataGridViewreservas2.DataSource = l_dtRESERVAS2
        DataGridViewreservas2.Columns(0).HeaderText = "Ckin"
        DataGridViewreservas2.Columns(0).Width = 35
        DataGridViewreservas2.Columns(1).HeaderText = "Total"
        DataGridViewreservas2.Columns(1).Width = 60
        DataGridViewreservas2.Columns(2).HeaderText = "Fecha"
        DataGridViewreservas2.Columns(2).Width = 80
        DataGridViewreservas2.Columns(3).HeaderText = "Tipo habitación"
        DataGridViewreservas2.Columns(3).Width = 150
        DataGridViewreservas2.Columns(4).HeaderText = "Tipo Cama"
        DataGridViewreservas2.Columns(4).Width = 120
        DataGridViewreservas2.Columns(5).HeaderText = "Pax"
        DataGridViewreservas2.Columns(5).Width = 45
        ' The type and bed ids stay in the bound table but are not shown.
        DataGridViewreservas2.Columns(6).Visible = False
        DataGridViewreservas2.Columns(7).Visible = False
        ' Closing here and again in Finally is harmless, since Close on a closed SqlConnection
        ' does nothing.
        l_sqlconexion.Close()
        Me.Cursor = Cursors.Default
        Finally
            ' Also runs when an exception escapes, for example from Open, because the outer Try
            ' has no Catch and the exception then goes on to the caller.
            l_sqlconexion.Close()
            Me.Cursor = Cursors.Default
        End Try
    End Sub

End Class
