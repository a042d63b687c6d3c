' Builds three availability and reservation grids from the room-change form's filters and date
' range, then reloads the grids. A single click handler turns the form's checkboxes into SQL
' fragments. It makes one set of pivot date columns and runs four queries in order on one open
' connection: priced availability, available-room counts, the current reservation's per-day
' detail, and a check-in status listing. It colours each result grid after binding. Every failing
' step shows a message, resets the cursor, closes the connection and returns, so grids filled by
' earlier steps keep their new data.
Imports System.Data.SqlClient


Partial Public Class CambioHabitaciones
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Reads the form-level values ca3fechaini, ca3fechainih, ca3hfechafin2 and ca3idreserva, which
    ''' must be set before the click, and fills DataGridViewNRdisp, DataGridViewnrdisp2,
    ''' DataGridViewreservas and DataGridViewreservas2 in that order.
    ''' </summary>
    Private Sub PictureBox5_Click(sender As Object, e As EventArgs) Handles PictureBox5.Click


        ' Each filter string is either empty or starts with " and ", so the strings can be joined
        ' straight after the fixed WHERE conditions in the first two queries.
        Dim sq3habitacionfiltro As String = ""

        Dim sq3wcexterior As String = ""

        Dim sqsuplementaria As String = ""

        Dim sqsilla As String = ""

        Dim sqviscrz As String = ""

        '----------------------------------------------------------------------------------------------tipo habitación

        If CheckBoxresreformaMR.Checked = True Then
            ' Room-type filter: only rooms flagged as renovated pass when the checkbox is ticked.
            sq3habitacionfiltro = " and HAREFORMADO = 'S'"

        Else
            sq3habitacionfiltro = ""
        End If

        '-----------------------------------------------------------------------------------------------------wc

        If CheckBoxwcextMR.Checked = True Then
            ' An exterior WC is expressed as rooms whose HAWC flag is 'N'.
            sq3wcexterior = " and HAWC = 'N'"

        Else
            sq3wcexterior = ""
        End If

        ' Checked after the exterior-WC box, so when both boxes are ticked this complete-bathroom
        ' clause replaces the exterior one instead of being added to it.
        If CheckBoxbañcompMR.Checked = True Then
            sq3wcexterior = " and HAWC = 'S' and HALAVABO = 'S'"
        End If


        '----------------------------------------------------------------------------------------------filtro supletoria

        Dim sqsuplementaria2 As String = ""

        ' Each optional feature builds three fragments: a WHERE clause on the outer rows, a
        ' correlated clause that makes the room-count subquery match the outer row's feature
        ' value, and a GROUP BY addition that keeps rooms with and without the feature in separate
        ' groups.
        Dim sqsuplementaria3 As String = ""

        If CheckBoxconsupMR.Checked = True Then
            ' The three supplementary-bed fragments stay empty when the box is unticked, so the
            ' room counts then ignore this flag.
            sqsuplementaria = " and HASISUPLETORIA = 'S'"

            sqsuplementaria2 = "  and HASISUPLETORIA = ha.HASISUPLETORIA"

            sqsuplementaria3 = ",HASISUPLETORIA"

        Else
            sqsuplementaria = ""
        End If


        '----------------------------------------------------------------------------------------------filtro silla

        Dim sqsilla2 As String = ""

        Dim sqsilla3 As String = ""

        If CheckBoxsillaMR.Checked = True Then
            ' Wheelchair filter; the same three-fragment scheme as the supplementary bed.
            sqsilla = " and HASILLARUEDAS = 'S'"

            sqsilla2 = "  and HASILLARUEDAS = ha.HASILLARUEDAS"

            sqsilla3 = ",HASILLARUEDAS"
        Else
            sqsilla = ""
        End If

        '----------------------------------------------------------------------------------------------filtro vistas al mar

        Dim sqviscrz2 As String = ""

        Dim sqviscrz3 As String = ""

        If CheckBoxviscrzMR.Checked = True Then

            ' Sea-view filter, built on the HAVISTACRUZ flag with the same three fragments.
            sqviscrz = " and HAVISTACRUZ = 'S'"

            sqviscrz2 = "  and HAVISTACRUZ = ha.HAVISTACRUZ"

            sqviscrz3 = ",HAVISTACRUZ"
        Else
            sqviscrz = ""
        End If

        '----------------------------------------------------------------------------------------------

        Dim ca3hfechafin3 As Date

        ' The end date is parsed once here and reused in both availability queries as the upper
        ' bound.
        ca3hfechafin3 = CDate(ca3hfechafin2)

        Dim sq3HABITACION1 As String = ""

        ' Counts whole days between start and end. The loop below is inclusive, so a start on the
        ' 1st and an end on the 3rd gives a difference of 2 and three date columns.
        Dim dateDifferenceca3 = DateDiff(DateInterval.Day, CDate(ca3fechaini), ca3hfechafin3)

        '//////////////////////////////////////////////
        '/////////////////////crear tabla////////////////
        '/////////////////////////////////////////////
        Dim sq3habitacionSELECT = ""

        ' Builds two lists from the same dates: the bracketed PIVOT IN list and the SELECT list
        ' that renames each pivot column with a leading D.
        For contadorca3 As Long = 0 To dateDifferenceca3

            Dim diaca3 As String = ""
            Dim mesca3 As String = ""
            Dim anoca3 As String = ""
            Dim fechadecolumnaca3 As String

            ' Columns are counted from ca3fechainih, one day per loop step.
            diaca3 = ca3fechainih.AddDays(contadorca3).ToString("dd")
            mesca3 = ca3fechainih.AddDays(contadorca3).ToString("MM")
            anoca3 = ca3fechainih.AddDays(contadorca3).ToString("yyyy")
            ' Date key in ddMMyyyy form, for example 5 March 2024 becomes 05032024, which matches
            ' the dia value the queries build with CONCAT and format.
            fechadecolumnaca3 = diaca3 & mesca3 & anoca3

            If contadorca3 = 0 Then

                ' The first date has no leading comma because this string becomes the PIVOT IN
                ' list, for example [05032024],[06032024].
                sq3HABITACION1 = "[" & fechadecolumnaca3 & "]"

            Else

                sq3HABITACION1 = sq3HABITACION1 & ",[" & fechadecolumnaca3 & "]"
            End If

            ' Always starts with a comma because it is appended after the Tipo_habitación column,
            ' giving for example ,[05032024] as D05032024.
            sq3habitacionSELECT = sq3habitacionSELECT & ",[" & fechadecolumnaca3 & "] as D" & fechadecolumnaca3

        Next

        '////////////////////////FIN Crear tabla////////////////

        Dim sq3conn As SqlConnection = New SqlConnection(CadenaConexionPrivaviaH)
        ' The same connection serves all four queries and is closed on every exit path below the
        ' check that follows.
        sq3conn.Open()

        ' When the state is not Open, the cursor is reset and the handler stops before any grid is
        ' touched.
        If sq3conn.State = ConnectionState.Open Then

        Else

            MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical)

            Me.Cursor = Cursors.Default

            Exit Sub

        End If

        ' Empties the rows of the table previously bound to the availability grid and then unbinds
        ' it, so a failing query leaves that grid empty rather than stale.
        dtLimpia = DataGridViewNRdisp.DataSource
        If (dtLimpia IsNot Nothing) Then
            dtLimpia.Rows.Clear()
        End If
        DataGridViewNRdisp.DataSource = Nothing


        '//////////////////////////////////////////////
        '/////////////////////dias disponibilidades////////////////
        '/////////////////////////////////////////////

        Dim sq3SQL = "SELECT  case CAST(HATIPOHABITACION AS varchar)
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
        end + CAST(HACAPACIDAD AS varchar) as codigo,CHNOMBRE + ' - ' + TCNOMBRECAMA + ' - Pax ' + CAST(HACAPACIDAD AS varchar)  as Tipo_habitación " & sq3habitacionSELECT & "
        FROM (SELECT CHNOMBRE ,TCNOMBRECAMA ,HACAPACIDAD, FPPRECIO,CONCAT(format(day(FPFECHA),'00'), format(month(FPFECHA),'00'), CAST(year(FPFECHA) AS VARCHAR)) as dia ,HATIPOHABITACION,HAIDCAMA
        FROM FECHASCONPRECIO 
        right join HABITACIONES ha on HANUMEROHAB = FPNUMHABIT  
        right join TIPOHABITACION on CHID = HATIPOHABITACION  
        right join TIPOCAMA on TCID = HAIDCAMA 
        where (FPFECHA >= '" & Mid(ca3fechaini, 1, 10) & "' and FPFECHA <= '" & ca3hfechafin3 & "') and FPBLOQUEADA = 0 AND HABLOQUEADA = 0
        " & sq3habitacionfiltro & sq3wcexterior & sqsuplementaria & sqsilla & " " & sqviscrz & " 
        group by TCNOMBRECAMA,HATIPOHABITACION,HAIDCAMA,HACAPACIDAD,FPFECHA,CHNOMBRE,FPPRECIO  " & sqviscrz3 & " " & sqsuplementaria3 & " " & sqsilla3 & "
        having (select COUNT (*)  FROM SHERCOGESTIONHOTEL.dbo.HABITACIONES 
  where HAESTADO <= 2 and HACAPACIDAD = ha.HACAPACIDAD and HATIPOHABITACION = ha.HATIPOHABITACION and HAIDCAMA = ha.HAIDCAMA  " & sqviscrz2 & " " & sqsuplementaria2 & " " & sqsilla2 & "
  group by HATIPOHABITACION,HAIDCAMA,HACAPACIDAD)
   - isnull((SELECT    COUNT(DRESFECHA)
  FROM SHERCOGESTIONHOTEL.dbo.DETALLERESERVAS
  where  ha.HATIPOHABITACION = DRESTIPOHAB and ha.HAIDCAMA = DRESTIPOCAMA
  and DRESFECHA = FPFECHA
  group by DRESFECHA,DRESTIPOHAB,DRESTIPOCAMA),0)  > 0) AS Origen  
        PIVOT ( max(FPPRECIO) FOR dia IN (" & sq3HABITACION1 & ")) AS Pivotdia  
        order by Tipo_habitación"

        ' The first query's codigo pads room type and bed id to two digits and appends capacity,
        ' so type 3, bed 12 and capacity 2 give 03122. HAVING keeps a day only when rooms of that
        ' type, bed and capacity with HAESTADO up to 2, minus reservation detail rows for that
        ' type and bed on that date, is above zero (5 rooms and 3 booked leaves 2, so it is kept).
        ' Each date cell shows the highest price for the day.
        Dim sq3cmd As SqlCommand = New SqlCommand(sq3SQL, sq3conn)
        Dim sq3da As SqlDataAdapter = New SqlDataAdapter(sq3cmd)

        Dim sq3dt As DataTable = New DataTable

        ' A failing fill shows a message, closes the connection and returns before the grid is
        ' rebound.
        Try
            sq3da.Fill(sq3dt)

        Catch ex As Exception
            MsgBox("No se ha podido recuperar los tipo de habitación con el filtro", MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            sq3conn.Close()
            Exit Sub
        End Try


        DataGridViewNRdisp.DataSource = sq3dt


        ' Code and description stay frozen so they remain visible while the grid scrolls across
        ' the date columns.
        DataGridViewNRdisp.Columns(0).Frozen = True

        DataGridViewNRdisp.Columns(1).Frozen = True

        Dim NumCol3 As Integer = DataGridViewNRdisp.ColumnCount

        ' Columns from index 2 on are the D-prefixed date columns produced by the SELECT list.
        For iii As Integer = 2 To NumCol3 - 1

            Dim nombre As String

            Dim fecha As String

            Dim diadelasemana3 As Integer

            nombre = DataGridViewNRdisp.Columns(iii).Name

            ' Rebuilds a date from the column name: D05032024 gives 05/03/2024, which CDate then
            ' parses under the current culture.
            fecha = Mid(nombre, 2, 2) & "/" & Mid(nombre, 4, 2) & "/" & Mid(nombre, 6, 4)

            ' With Sunday as the first day, Weekday returns 1 for Sunday and 7 for Saturday, so
            ' the Select below marks weekends.
            diadelasemana3 = Weekday(CDate(fecha), FirstDayOfWeek.Sunday)

            For Each row As DataGridViewRow In DataGridViewNRdisp.Rows
                Select Case diadelasemana3
                    Case "7"
                        row.Cells(nombre).Style.BackColor = Color.LightSeaGreen
                    Case "1"
                        row.Cells(nombre).Style.BackColor = Color.LightSeaGreen
                End Select
            Next

            ' Paints every empty cell red, meaning no price row survived the availability filter
            ' for that day. The whole grid is scanned inside each pass of the column loop.
            For filasokupadas3 = 0 To DataGridViewNRdisp.Rows.Count - 1

                For columnasokupadas = 0 To DataGridViewNRdisp.Columns.Count - 1

                    If DataGridViewNRdisp.Rows(filasokupadas3).Cells(columnasokupadas).Value Is DBNull.Value Then

                        DataGridViewNRdisp.Rows(filasokupadas3).Cells(columnasokupadas).Style.BackColor = Color.Red

                    End If

                Next

            Next

        Next

        '//////////////////////////////////////////////
        '/////////////////////total disponibilidades////////////////
        '/////////////////////////////////////////////

        Dim sqtotal = "SELECT  case CAST(HATIPOHABITACION AS varchar)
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
        end + CAST(HACAPACIDAD AS varchar) as codigo,CHNOMBRE + ' - ' + TCNOMBRECAMA + ' - Pax ' + CAST(HACAPACIDAD AS varchar)  as Tipo_habitación " & sq3habitacionSELECT & "
        FROM (
		 select 
  (select COUNT (*)  FROM SHERCOGESTIONHOTEL.dbo.HABITACIONES 
  where HAESTADO <= 2 and HACAPACIDAD = ha.HACAPACIDAD and HATIPOHABITACION = ha.HATIPOHABITACION and HAIDCAMA = ha.HAIDCAMA " & sqviscrz2 & " " & sqsuplementaria2 & " " & sqsilla2 & "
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
  where HAESTADO <= 2 and (FPFECHA >= '" & Mid(ca3fechaini, 1, 10) & "' and FPFECHA <= '" & ca3hfechafin3 & "') and FPBLOQUEADA = 0  AND HABLOQUEADA = 0
  " & sq3habitacionfiltro & sq3wcexterior & sqsuplementaria & sqsilla & sqviscrz & "
  group by TCNOMBRECAMA,HATIPOHABITACION,HAIDCAMA,HACAPACIDAD,FPFECHA,CHNOMBRE,FPPRECIO " & sqviscrz3 & " " & sqsuplementaria3 & " " & sqsilla3 & "
  having (select COUNT (*)  FROM SHERCOGESTIONHOTEL.dbo.HABITACIONES 
  where HAESTADO <= 2 and HACAPACIDAD = ha.HACAPACIDAD and HATIPOHABITACION = ha.HATIPOHABITACION and HAIDCAMA = ha.HAIDCAMA " & sqviscrz2 & " " & sqsuplementaria2 & " " & sqsilla2 & "
  group by HATIPOHABITACION,HAIDCAMA,HACAPACIDAD" & sqviscrz3 & " " & sqsuplementaria3 & " " & sqsilla3 & ")
   - isnull((SELECT    COUNT(DRESFECHA)
  FROM SHERCOGESTIONHOTEL.dbo.DETALLERESERVAS
  where   ha.HATIPOHABITACION = DRESTIPOHAB and ha.HAIDCAMA = DRESTIPOCAMA
  and DRESFECHA = FPFECHA
  group by DRESFECHA, DRESTIPOHAB,DRESTIPOCAMA),0)  > 0) AS Origen  
        PIVOT ( max(total) FOR dia IN (" & sq3HABITACION1 & ")) AS Pivotdia  
        order by Tipo_habitación"

        ' The second query keeps the same rows, codigo and date columns, but pivots the computed
        ' count of free rooms (total) instead of the price. Unlike the first query, it uses inner
        ' joins and also limits the outer rows to HAESTADO up to 2.
        Dim sq3cmd2 As SqlCommand = New SqlCommand(sqtotal, sq3conn)
        Dim sq3da2 As SqlDataAdapter = New SqlDataAdapter(sq3cmd2)

        Dim sq3dt2 As DataTable = New DataTable

        Try
            sq3da2.Fill(sq3dt2)

        Catch ex As Exception
            MsgBox("No se ha podido recuperar los tipo de habitación con filtro", MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            sq3conn.Close()
            Exit Sub
        End Try

        ' Bound to the second grid with the same frozen columns, weekend colouring and red empty
        ' cells as the price grid.
        DataGridViewnrdisp2.DataSource = sq3dt2

        DataGridViewnrdisp2.Columns(0).Frozen = True

        DataGridViewnrdisp2.Columns(1).Frozen = True

        Dim NumCol4 As Integer = DataGridViewnrdisp2.ColumnCount

        ' Same column loop as the price grid, working on the counts grid.
        For iiii As Integer = 2 To NumCol4 - 1

            Dim nombre2 As String

            Dim fecha3 As String

            Dim diadelasemana4 As Integer

            nombre2 = DataGridViewnrdisp2.Columns(iiii).Name

            fecha3 = Mid(nombre2, 2, 2) & "/" & Mid(nombre2, 4, 2) & "/" & Mid(nombre2, 6, 4)

            diadelasemana4 = Weekday(CDate(fecha3), FirstDayOfWeek.Sunday)

            For Each row2 As DataGridViewRow In DataGridViewnrdisp2.Rows
                Select Case diadelasemana4
                    Case "7"
                        row2.Cells(nombre2).Style.BackColor = Color.LightSeaGreen
                    Case "1"
                        row2.Cells(nombre2).Style.BackColor = Color.LightSeaGreen
                End Select
            Next


            For filasokupadas5 = 0 To DataGridViewnrdisp2.Rows.Count - 1

                For columnasokupadas2 = 0 To DataGridViewnrdisp2.Columns.Count - 1

                    If DataGridViewnrdisp2.Rows(filasokupadas5).Cells(columnasokupadas2).Value Is DBNull.Value Then

                        DataGridViewnrdisp2.Rows(filasokupadas5).Cells(columnasokupadas2).Style.BackColor = Color.Red

                    End If

                Next

            Next

        Next

        '//////////////////////////////////////////////
        '/////////////////////DATAGRID///////////
        '/////////////////////////////////////////////

        Dim sq3idreserva As String = ca3idreserva & ""

        Dim sqreservasNumhab As String

        ' The third query lists the current reservation's detail lines. Its codigo has only the
        ' padded type and bed, without capacity, and chk counts to 1 for each row present. For
        ' each row grouping, a date column shows how many detail rows fall on that day, and days
        ' with none show 0.
        sqreservasNumhab = "SELECT  case CAST(DRESTIPOHAB AS varchar)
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
		,DRUSOREDUCIDO as UR,DRESINVITADO as IV,DRESPRECIO as Precio  " & sq3habitacionSELECT & "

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
        PIVOT ( count(chk) FOR dia IN (" & sq3HABITACION1 & ")) AS Pivotdia  
        order by Tipo_habitación"

        Dim sq3cmd3 As SqlCommand = New SqlCommand(sqreservasNumhab, sq3conn)
        ' The reservation id is passed as a parameter and used twice in this query.
        sq3cmd3.Parameters.AddWithValue("@idreserva", sq3idreserva)

        Dim sq3da3 As SqlDataAdapter = New SqlDataAdapter(sq3cmd3)

        Dim sq3dt3 As DataTable = New DataTable

        Try
            sq3da3.Fill(sq3dt3)

        Catch ex As Exception
            MsgBox("No se ha podido recuperar los tipo de habitación", MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            sq3conn.Close()
            Exit Sub
        End Try


        DataGridViewreservas.DataSource = sq3dt3

        ' Freezes the eight leading columns, codigo through IV, so Precio and the date columns
        ' scroll behind them.
        DataGridViewreservas.Columns(0).Frozen = True

        DataGridViewreservas.Columns(1).Frozen = True

        DataGridViewreservas.Columns(2).Frozen = True

        DataGridViewreservas.Columns(3).Frozen = True

        DataGridViewreservas.Columns(4).Frozen = True

        DataGridViewreservas.Columns(5).Frozen = True

        DataGridViewreservas.Columns(6).Frozen = True

        DataGridViewreservas.Columns(7).Frozen = True
        ''////////////////Check plantilla
        CheckBoxusoredMR.Checked = False
        ' Both checkboxes are cleared each time the grids reload.
        CheckBoxcunaMR.Checked = False


        ' Flag columns holding 0 are blanked, and any other value is highlighted light yellow, so
        ' only the extras actually booked stand out.
        For Each fila1 As DataGridViewRow In DataGridViewreservas.Rows
            If fila1.Cells("Sp").Value = "0" Then
                fila1.Cells("Sp").Value = DBNull.Value
            Else
                fila1.Cells("Sp").Style.BackColor = Color.LightYellow
            End If
            If fila1.Cells("UR").Value = "0" Then
                fila1.Cells("UR").Value = DBNull.Value
            Else

                fila1.Cells("UR").Style.BackColor = Color.LightYellow
            End If
            If fila1.Cells("IV").Value = "0" Then
                fila1.Cells("IV").Value = DBNull.Value
            Else
                fila1.Cells("IV").Style.BackColor = Color.LightYellow
            End If
            'coloreamos el selector de sillas de ruedas
            If fila1.Cells("SLL").Value = "0" Then
                fila1.Cells("SLL").Value = DBNull.Value
            Else
                fila1.Cells("SLL").Style.BackColor = Color.LightYellow
            End If
            If fila1.Cells("CU").Value = "0" Then
                fila1.Cells("CU").Value = DBNull.Value
            Else
                fila1.Cells("CU").Style.BackColor = Color.LightYellow
            End If
        Next


        '//////////////////////////////////////////////
        '/////////////////////DATAGRID///////////LISTADO
        '/////////////////////////////////////////////

        Dim sqreservasNumhab2 As String

        ' The listing query tags each reservation day by room state. X means an assigned room that
        ' appears in the reservation's occupancy rows, A means an assigned room not in them, and P
        ' means no room assigned yet. Each branch counts the rows per date, type, bed and guest
        ' count, and the union is ordered by date.
        sqreservasNumhab2 = "SELECT 'X' as Ckin,   COUNT(DRESFECHA)  as total,DRESFECHA, CHNOMBRE ,TCNOMBRECAMA ,DRESPAXREAL,DRESTIPOHAB,DRESTIPOCAMA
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

        Dim sq3cmd4 As SqlCommand = New SqlCommand(sqreservasNumhab2, sq3conn)
        ' The occupancy subqueries reuse the same @idreserva parameter.
        sq3cmd4.Parameters.AddWithValue("@idreserva", sq3idreserva)

        Dim sq3da4 As SqlDataAdapter = New SqlDataAdapter(sq3cmd4)

        Dim sq3dt4 As DataTable = New DataTable

        Try
            sq3da4.Fill(sq3dt4)

        Catch ex As Exception
            MsgBox("No se ha podido recuperar los tipo de habitación", MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            sq3conn.Close()
            Exit Sub
        End Try


        ' Headers and widths are set by position, so they depend on the SELECT column order in the
        ' listing query.
        DataGridViewreservas2.DataSource = sq3dt4

        Me.DataGridViewreservas2.Columns(0).HeaderText = "Ckin" : Me.DataGridViewreservas2.Columns(0).Width = 35
        Me.DataGridViewreservas2.Columns(1).HeaderText = "Total" : Me.DataGridViewreservas2.Columns(1).Width = 60
        Me.DataGridViewreservas2.Columns(2).HeaderText = "Fecha" : Me.DataGridViewreservas2.Columns(2).Width = 80
        Me.DataGridViewreservas2.Columns(3).HeaderText = "Tipo habitación" : Me.DataGridViewreservas2.Columns(3).Width = 150
        Me.DataGridViewreservas2.Columns(4).HeaderText = "Tipo Cama" : Me.DataGridViewreservas2.Columns(4).Width = 120
        Me.DataGridViewreservas2.Columns(5).HeaderText = "Pax" : Me.DataGridViewreservas2.Columns(5).Width = 45
        ' The type and bed ids are hidden; they stay in the bound table.
        Me.DataGridViewreservas2.Columns(6).Visible = False
        Me.DataGridViewreservas2.Columns(7).Visible = False

        ' Closed only here on the success path; each failure path above closes it itself.
        sq3conn.Close()

        Me.Cursor = Cursors.Default

    End Sub


End Class
