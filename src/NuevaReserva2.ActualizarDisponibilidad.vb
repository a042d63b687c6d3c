' Rebuilds the availability and reservation views of the new-reservation form when PictureBox5 is
' clicked. It runs four SQL queries over one connection and binds each result to its own grid. The
' first two queries share the filters built from the feature checkboxes and a list of night
' columns. They pivot per-night prices and per-night free-room counts for every room type, bed
' type and capacity that still has a free room. The last two read the reservation numbered in
' Labelnumres2NR: one pivots its detail rows per night, the other summarises them per date by
' check-in state. Any query failure shows a message, closes the connection and stops, so grids
' loaded after that point keep their previous content.
Imports System.Drawing.Printing
Imports System.Runtime.InteropServices
Imports System.Data.SqlClient
Imports System.Net.Mail
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports System.Security.Cryptography
Imports System.Web
Partial Public Class NuevaReserva2
    Inherits System.Windows.Forms.Form




    Private Sub PictureBox5_Click(sender As Object, e As EventArgs) Handles PictureBox5.Click

        ' The five where strings are SQL fragments appended to the WHERE clause of the first two
        ' queries. Each stays empty when its checkbox is unchecked, so an unchecked box means no
        ' filter on that feature rather than requiring 'N'.
        Dim where As String = ""
        Dim where2 As String = ""
        Dim where3 As String = ""
        Dim where4 As String = ""
        Dim where5 As String = ""

        ' Mid keeps the first ten characters of the picker value's text form, dropping the time
        ' part so the comparison below works by day only.
        Dim fechaentrada As Date = Mid(DateTimePickerNRININR.Value, 1, 10)

        ' A start date earlier than today ends the click before any connection is opened; 16
        ' selects the critical-error icon of MsgBox.
        If fechaentrada < Mid(Date.Now, 1, 10) Then
            MsgBox("Fecha no valida", 16 + 0)
            Exit Sub
        End If

        ' The HAREFORMADO filter goes only into the outer WHERE of the first two queries, not into
        ' their free-room count subqueries.
        If CheckBoxresreforma.Checked = True Then

            where = " and HAREFORMADO = 'S'"

        Else
            where = ""


        End If

        If CheckBoxwcext.Checked = True Then

            where2 = " and HAWC = 'N'"

        Else
            where2 = ""


        End If
        ' When both bathroom checkboxes are ticked, this assignment runs second and replaces the
        ' exterior-WC filter with the full-bathroom one.
        If CheckBoxbañcomp.Checked = True Then

            where2 = " and HAWC = 'S' and HALAVABO = 'S'"


        End If

        ' Extra bed, wheelchair and cross view each also yield a correlated condition (where8,
        ' where6, where7) for the room-count subqueries and a column (the c variants) for the
        ' GROUP BY. A free room is then only counted among rooms that share that feature's value.
        Dim where8 As String = ""
        Dim where8c As String = ""

        If CheckBoxconsup.Checked = True Then

            where3 = " and HASISUPLETORIA = 'S'"
            where8 = "  and HASISUPLETORIA = ha.HASISUPLETORIA"
            where8c = ",HASISUPLETORIA"

        Else
            where3 = ""


        End If

        Dim where6 As String = ""
        Dim where6c As String = ""
        If CheckBoxsilla.Checked = True Then

            where4 = " and HASILLARUEDAS = 'S'"
            where6 = "  and HASILLARUEDAS = ha.HASILLARUEDAS"
            where6c = ",HASILLARUEDAS"

        Else
            where4 = ""


        End If

        Dim where7 As String = ""
        Dim where7c As String = ""

        If CheckBoxviscrz.Checked = True Then

            where5 = " and HAVISTACRUZ = 'S'"
            where7 = "  and HAVISTACRUZ = ha.HAVISTACRUZ"
            where7c = ",HAVISTACRUZ"

        Else
            where5 = ""


        End If

        ' fechasalida is the last night of the stay, one day before the exit date. For entry on
        ' day 10 and exit on day 13, the last night is day 12, DateDiff gives dias = 2, and the
        ' loop runs for i = 0, 1, 2, giving one column per night.
        Dim fechasalida As Date = DateAdd("d", -1, Mid(DateTimePickerNRFINNR.Value, 1, 10))
        Dim fechaentrada2 As Date = Mid(DateTimePickerNRININR.Value, 1, 10)

        Dim SSQLLCREA2 As String = ""
        Dim dias As Long
        dias = DateDiff(DateInterval.Day, fechaentrada2, fechasalida)
        Dim SSQLLCREA3 As String = ""


        ' Builds two lists from the nights. SSQLLCREA2 is the PIVOT IN list of bracketed ddMMyyyy
        ' names, and SSQLLCREA3 re-selects each one under an alias prefixed with D, which becomes
        ' the grid column name. Day 5 of month 3 gives [0503yyyy] and alias D0503yyyy.
        For i = 0 To dias


            '========================================================================
            'CONSTRUYO FECHAS PARA COGER LOS PRECIOS DE CADA HABITACIÓN
            '========================================================================
            Dim sdia As String = ""
            Dim smes As String = ""
            Dim sagno As String = ""


            Dim sfechaentrada As String

            sdia = Me.DateTimePickerNRININR.Value.AddDays(i).ToString("dd")
            smes = Me.DateTimePickerNRININR.Value.AddDays(i).ToString("MM")
            sagno = Me.DateTimePickerNRININR.Value.AddDays(i).ToString("yyyy")


            ' This text must match the dia value the queries build with format(day), format(month)
            ' and year. A mismatch makes the PIVOT find no values, and that night's column comes
            ' back all NULL.
            sfechaentrada = sdia + smes + sagno

            '======================================================================================================
            '======================================================================================================
            If i = 0 Then
                ' The IN list must not start with a comma, so the first night is written without
                ' one. SSQLLCREA3 always starts with a comma because it follows Tipo_habitación in
                ' the SELECT.
                SSQLLCREA2 = "[" & sfechaentrada & "]"
            Else
                SSQLLCREA2 = SSQLLCREA2 & ",[" & sfechaentrada & "]"
            End If
            SSQLLCREA3 = SSQLLCREA3 & ",[" & sfechaentrada & "]" & " as " & "D" & sfechaentrada


        Next

        ' One connection serves all four queries and is closed on every exit path from here on.
        Dim Myconexion3 As New SqlConnection(LasVariables.CadenaConexionPrivaviaH)
        ' Open errors are swallowed; only the State check below decides whether to continue.
        Try
            Myconexion3.Open()
        Catch ex As Exception
        End Try
        If Myconexion3.State = ConnectionState.Open Then
        Else
            MsgBox("No se ha podido conectar al servidor", 16 + 0)
            Cursor = Cursors.Default
            Exit Sub
        End If


        ' Empties the rows of the table bound to the price grid, then unbinds it, so the grid
        ' stays blank if the price query fails. When nothing was bound, dtLimpia is Nothing and
        ' only the unbinding happens.
        dtLimpia = DataGridViewNRdisp.DataSource
        If dtLimpia IsNot Nothing Then dtLimpia.Rows.Clear()
        DataGridViewNRdisp.DataSource = Nothing

        Dim SSQLL As String

        ' Price query. codigo pads single-digit room and bed type IDs to two characters and
        ' appends the capacity: type 3, bed 12, capacity 2 give "03"+"12"+"2" = "03122". The inner
        ' query keeps a date's price row only when rooms of that type, bed and capacity with
        ' HAESTADO up to 2 outnumber the reservation detail rows for that type and bed on that
        ' date. The PIVOT then puts the highest price per night into each night column.
        SSQLL = "SELECT  case CAST(HATIPOHABITACION AS varchar)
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
        end + CAST(HACAPACIDAD AS varchar) as codigo,CHNOMBRE + ' - ' + TCNOMBRECAMA + ' - Pax ' + CAST(HACAPACIDAD AS varchar)  as Tipo_habitación " & SSQLLCREA3 & "
        FROM (SELECT CHNOMBRE ,TCNOMBRECAMA ,HACAPACIDAD, FPPRECIO,CONCAT(format(day(FPFECHA),'00'), format(month(FPFECHA),'00'), CAST(year(FPFECHA) AS VARCHAR)) as dia ,HATIPOHABITACION,HAIDCAMA
        FROM FECHASCONPRECIO 
        right join HABITACIONES ha on HANUMEROHAB = FPNUMHABIT  
        right join TIPOHABITACION on CHID = HATIPOHABITACION  
        right join TIPOCAMA on TCID = HAIDCAMA 
        where (FPFECHA >= '" & Mid(DateTimePickerNRININR.Value, 1, 10) & "' and FPFECHA <= '" & fechasalida & "') and FPBLOQUEADA = 0  AND HABLOQUEADA = 0
        " & where & where2 & where3 & where4 & " " & where5 & " 
        group by TCNOMBRECAMA,HATIPOHABITACION,HAIDCAMA,HACAPACIDAD,FPFECHA,CHNOMBRE,FPPRECIO  " & where7c & " " & where8c & " " & where6c & "
        having (select COUNT (*)  FROM SHERCOGESTIONHOTEL.dbo.HABITACIONES 
  where HAESTADO <= 2 and HACAPACIDAD = ha.HACAPACIDAD and HATIPOHABITACION = ha.HATIPOHABITACION and HAIDCAMA = ha.HAIDCAMA  " & where7 & " " & where8 & " " & where6 & "
  group by HATIPOHABITACION,HAIDCAMA,HACAPACIDAD)
   - isnull((SELECT    COUNT(DRESFECHA)
  FROM SHERCOGESTIONHOTEL.dbo.DETALLERESERVAS
  where   ha.HATIPOHABITACION = DRESTIPOHAB and ha.HAIDCAMA = DRESTIPOCAMA
  and DRESFECHA = FPFECHA
  group by DRESFECHA, DRESTIPOHAB,DRESTIPOCAMA),0)  > 0) AS Origen  
        PIVOT ( max(FPPRECIO) FOR dia IN (" & SSQLLCREA2 & ")) AS Pivotdia  
        order by Tipo_habitación"

        Dim myComando As New SqlCommand(SSQLL, Myconexion3)
        Dim adapter As New SqlDataAdapter(myComando)
        Dim mDatasetVENDETRA As New DataTable
        Try
            ' Fill runs on the already open connection and leaves it open for the following
            ' queries.
            adapter.Fill(mDatasetVENDETRA)
        Catch ex As Exception
            MsgBox("NO SE HA PODIDO RECUPERAR LAS HABITACIONES DISPONIBLES POR PRECIO", 16 + 0)
            Myconexion3.Close()
            Cursor = Cursors.Default
            Exit Sub
        End Try

        ' Columns 0 and 1 are codigo and Tipo_habitación; freezing them keeps the room identity
        ' visible while scrolling across nights.
        DataGridViewNRdisp.DataSource = mDatasetVENDETRA
        DataGridViewNRdisp.Columns(0).Frozen = True
        DataGridViewNRdisp.Columns(1).Frozen = True


        ' From index 2 onward, every column is a night alias of the form Dddmmyyyy.
        Dim numcolum As Integer = DataGridViewNRdisp.ColumnCount
        For x = 2 To numcolum - 1

            Dim SCOLUMNANAME As String
            Dim Sfechacolumaname As String
            Dim numdiasemana As Integer


            SCOLUMNANAME = DataGridViewNRdisp.Columns(x).Name
            ' Rebuilds day/month/year text from the alias by skipping the leading D, so D0503yyyy
            ' becomes 05/03/yyyy.
            Sfechacolumaname = Mid(SCOLUMNANAME, 2, 2) + "/" + Mid(SCOLUMNANAME, 4, 2) + "/" + Mid(SCOLUMNANAME, 6, 4)

            ' With Sunday as the first day, Weekday returns 1 for Sunday and 7 for Saturday, so
            ' those nights get a sea-green background on every row.
            numdiasemana = Weekday(Sfechacolumaname, FirstDayOfWeek.Sunday)
            For Each row As DataGridViewRow In DataGridViewNRdisp.Rows
                Select Case numdiasemana
                    Case Is = "7"

                        row.Cells(SCOLUMNANAME).Style.BackColor = Color.LightSeaGreen
                    Case Is = "1"
                        row.Cells(SCOLUMNANAME).Style.BackColor = Color.LightSeaGreen
                End Select
            Next
            'RECORRER LAS COLUMNAS Y RESONSA VACIA
            For Scol = 0 To DataGridViewNRdisp.Rows.Count - 1
                ' This sweep sits inside the column loop, so it repeats once per night column,
                ' always with the same result. It paints every DBNull cell red across the whole
                ' grid, marking nights with no price or no free room for that row.
                For Srow = 0 To DataGridViewNRdisp.Columns.Count - 1
                    If DataGridViewNRdisp.Rows(Scol).Cells(Srow).Value Is System.DBNull.Value Then
                        DataGridViewNRdisp.Rows(Scol).Cells(Srow).Style.BackColor = Color.Red
                    End If
                Next
            Next
        Next

        Dim SSQLL55 As String


        ' Count query with the same filters, columns and pivot as the price query. Its inner query
        ' exposes the computed free-room number as total, and the PIVOT takes its maximum per
        ' night, so each cell shows how many rooms remain instead of a price. It uses inner joins,
        ' also requires HAESTADO up to 2 on the priced room itself, and appends the feature
        ' columns to the HAVING subquery's GROUP BY.
        SSQLL55 = "SELECT  case CAST(HATIPOHABITACION AS varchar)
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
        end + CAST(HACAPACIDAD AS varchar) as codigo,CHNOMBRE + ' - ' + TCNOMBRECAMA + ' - Pax ' + CAST(HACAPACIDAD AS varchar)  as Tipo_habitación " & SSQLLCREA3 & "
        FROM (
		 select 
  (select COUNT (*)  FROM SHERCOGESTIONHOTEL.dbo.HABITACIONES 
  where HAESTADO <= 2 and HACAPACIDAD = ha.HACAPACIDAD and HATIPOHABITACION = ha.HATIPOHABITACION and HAIDCAMA = ha.HAIDCAMA " & where7 & " " & where8 & " " & where6 & "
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
  where HAESTADO <= 2 and (FPFECHA >= '" & Mid(DateTimePickerNRININR.Value, 1, 10) & "' and FPFECHA <= '" & fechasalida & "') and FPBLOQUEADA = 0  AND HABLOQUEADA = 0
  " & where & where2 & where3 & where4 & where5 & "
  group by TCNOMBRECAMA,HATIPOHABITACION,HAIDCAMA,HACAPACIDAD,FPFECHA,CHNOMBRE,FPPRECIO " & where7c & " " & where8c & " " & where6c & "
  having (select COUNT (*)  FROM SHERCOGESTIONHOTEL.dbo.HABITACIONES 
  where HAESTADO <= 2 and HACAPACIDAD = ha.HACAPACIDAD and HATIPOHABITACION = ha.HATIPOHABITACION and HAIDCAMA = ha.HAIDCAMA " & where7 & " " & where8 & " " & where6 & "
  group by HATIPOHABITACION,HAIDCAMA,HACAPACIDAD" & where7c & " " & where8c & " " & where6c & ")
   - isnull((SELECT    COUNT(DRESFECHA)
  FROM SHERCOGESTIONHOTEL.dbo.DETALLERESERVAS
  where   ha.HATIPOHABITACION = DRESTIPOHAB and ha.HAIDCAMA = DRESTIPOCAMA
  and DRESFECHA = FPFECHA
  group by DRESFECHA, DRESTIPOHAB,DRESTIPOCAMA),0)  > 0) AS Origen  
        PIVOT ( max(total) FOR dia IN (" & SSQLLCREA2 & ")) AS Pivotdia  
        order by Tipo_habitación"

        ' Runs on the same open connection; a failure here leaves the price grid loaded and the
        ' count grid with its previous data.
        Dim myComando55 As New SqlCommand(SSQLL55, Myconexion3)
        Dim adapter55 As New SqlDataAdapter(myComando55)
        Dim mDatasetVENDETRA55 As New DataTable
        Try
            adapter55.Fill(mDatasetVENDETRA55)
        Catch ex As Exception
            MsgBox("NO SE HA PODIDO RECUPERAR LAS HABITACIONES DISPONIBLES POR CANTIDAD", 16 + 0)
            Myconexion3.Close()
            Cursor = Cursors.Default
            Exit Sub
        End Try

        ' The count grid gets the same frozen identity columns and the same weekend and empty-cell
        ' colouring as the price grid.
        DataGridViewnrdisp2.DataSource = mDatasetVENDETRA55
        DataGridViewnrdisp2.Columns(0).Frozen = True
        DataGridViewnrdisp2.Columns(1).Frozen = True


        Dim numcolum2 As Integer = DataGridViewnrdisp2.ColumnCount
        For x = 2 To numcolum2 - 1

            Dim SCOLUMNANAME As String
            Dim Sfechacolumaname As String
            Dim numdiasemana As Integer


            SCOLUMNANAME = DataGridViewnrdisp2.Columns(x).Name
            Sfechacolumaname = Mid(SCOLUMNANAME, 2, 2) + "/" + Mid(SCOLUMNANAME, 4, 2) + "/" + Mid(SCOLUMNANAME, 6, 4)

            numdiasemana = Weekday(Sfechacolumaname, FirstDayOfWeek.Sunday)
            For Each row As DataGridViewRow In DataGridViewnrdisp2.Rows
                Select Case numdiasemana
                    Case Is = "7"

                        row.Cells(SCOLUMNANAME).Style.BackColor = Color.LightSeaGreen
                    Case Is = "1"
                        row.Cells(SCOLUMNANAME).Style.BackColor = Color.LightSeaGreen
                End Select
            Next
            'RECORRER LAS COLUMNAS Y RESONSA VACIA
            For Scol = 0 To DataGridViewnrdisp2.Rows.Count - 1
                For Srow = 0 To DataGridViewnrdisp2.Columns.Count - 1
                    If DataGridViewnrdisp2.Rows(Scol).Cells(Srow).Value Is System.DBNull.Value Then
                        DataGridViewnrdisp2.Rows(Scol).Cells(Srow).Style.BackColor = Color.Red
                    End If
                Next
            Next
        Next
        ' Recomputes the last night from the full picker value, time included. The .Date calls
        ' below drop the time again, so dias matches the night count used by the first two
        ' queries.
        fechasalida = DateAdd("d", -1, DateTimePickerNRFINNR.Value)
        SSQLLCREA2 = ""

        dias = DateDiff(DateInterval.Day, DateTimePickerNRININR.Value.Date, fechasalida.Date)
        SSQLLCREA3 = ""


        ' Both column lists are rebuilt from empty with the same names, because the reservation
        ' pivot covers the same nights.
        For i = 0 To dias


            '========================================================================
            'CONSTRUYO FECHAS PARA COGER LOS PRECIOS DE CADA HABITACIÓN
            '========================================================================
            Dim sdia As String = ""
            Dim smes As String = ""
            Dim sagno As String = ""


            Dim sfechaentrada As String

            sdia = Me.DateTimePickerNRININR.Value.AddDays(i).ToString("dd")
            smes = Me.DateTimePickerNRININR.Value.AddDays(i).ToString("MM")
            sagno = Me.DateTimePickerNRININR.Value.AddDays(i).ToString("yyyy")


            sfechaentrada = sdia + smes + sagno

            '======================================================================================================
            '======================================================================================================
            If i = 0 Then
                SSQLLCREA2 = "[" & sfechaentrada & "]"
            Else
                SSQLLCREA2 = SSQLLCREA2 & ",[" & sfechaentrada & "]"
            End If
            SSQLLCREA3 = SSQLLCREA3 & ",[" & sfechaentrada & "]" & " as " & "D" & sfechaentrada


        Next

        Dim SSQLL3 As String


        ' Reservation query for the number in Labelnumres2NR; here codigo holds only the padded
        ' type and bed IDs, without capacity. The PIVOT groups by every other column of the inner
        ' query, so detail rows that differ in extra bed, cot, cross view, wheelchair, reduced
        ' use, guest flag or price land on separate rows. Each night cell counts that group's
        ' detail rows for the night, since isnull keeps chk from being NULL.
        SSQLL3 = "SELECT  case CAST(DRESTIPOHAB AS varchar)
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
        end   as codigo,CHNOMBRE + ' - ' + TCNOMBRECAMA   as Tipo_habitación ,DRESSUPLETORIA AS SP,DRESCUNA AS CU,DRES2VERCRUZ AS CZ,dressilla as SLL
		,DRUSOREDUCIDO as UR,DRESINVITADO as IV,DRESPRECIO as Precio " & SSQLLCREA3 & "
		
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
        PIVOT ( count(chk) FOR dia IN (" & SSQLLCREA2 & ")) AS Pivotdia  
        order by Tipo_habitación"

        Dim myComando3 As New SqlCommand(SSQLL3, Myconexion3)
        ' The reservation number is passed trimmed as a parameter; the summary query below uses
        ' the same value.
        myComando3.Parameters.AddWithValue("@idreserva", Labelnumres2NR.Text.Trim)
        Dim adapter3 As New SqlDataAdapter(myComando3)
        Dim mDatasetVENDETRA3 As New DataTable
        Try
            adapter3.Fill(mDatasetVENDETRA3)
        Catch ex As Exception
            MsgBox("No se ha podido recuperar LA HABITACIONES RESERVADAS", 16 + 0)
            Myconexion3.Close()
            Cursor = Cursors.Default
            Exit Sub
        End Try

        ' Freezes the first eight columns, codigo through IV, so the flags stay visible while
        ' Precio and the night columns scroll.
        DataGridViewreservas.DataSource = mDatasetVENDETRA3
        DataGridViewreservas.Columns(0).Frozen = True
        DataGridViewreservas.Columns(1).Frozen = True
        DataGridViewreservas.Columns(2).Frozen = True
        DataGridViewreservas.Columns(3).Frozen = True
        DataGridViewreservas.Columns(4).Frozen = True
        DataGridViewreservas.Columns(5).Frozen = True
        DataGridViewreservas.Columns(6).Frozen = True
        DataGridViewreservas.Columns(7).Frozen = True


        ' Clears these checkboxes after loading, so the next click starts without the extra-bed
        ' filter; CheckBoxusored and CheckBoxcuna are not read elsewhere in this method.
        CheckBoxusored.Checked = False
        CheckBoxconsup.Checked = False
        CheckBoxcuna.Checked = False

        ' A flag equal to "0" is blanked so that only set flags show, highlighted in yellow. CZ is
        ' left as loaded.
        For Each row8 As DataGridViewRow In DataGridViewreservas.Rows
            If row8.Cells("Sp").Value = "0" Then
                row8.Cells("Sp").Value = System.DBNull.Value

            Else
                row8.Cells("Sp").Style.BackColor = Color.LightYellow
            End If
            If row8.Cells("UR").Value = "0" Then
                row8.Cells("UR").Value = System.DBNull.Value

            Else
                row8.Cells("UR").Style.BackColor = Color.LightYellow
            End If
            If row8.Cells("IV").Value = "0" Then
                row8.Cells("IV").Value = System.DBNull.Value

            Else
                row8.Cells("IV").Style.BackColor = Color.LightYellow
            End If
            If row8.Cells("SLL").Value = "0" Then
                row8.Cells("SLL").Value = System.DBNull.Value

            Else
                row8.Cells("SLL").Style.BackColor = Color.LightYellow
            End If
            If row8.Cells("CU").Value = "0" Then
                row8.Cells("CU").Value = System.DBNull.Value

            Else
                row8.Cells("CU").Style.BackColor = Color.LightYellow
            End If
        Next

        'NOw we load in one row a different habitation type selected by costumer

        'DataGridViewreservas2

        Dim SSQLL4 As String


        ' Summary query with one row per date, room type, bed type and real pax, each labelled by
        ' Ckin. X means the detail's room appears in the reservation's DETALLEOCUPACION, A means
        ' its room is not found there, and P means no room is assigned yet. total counts the
        ' detail rows in the group, and the final ORDER BY sorts the whole UNION ALL.
        SSQLL4 = "SELECT 'X' as Ckin,   COUNT(DRESFECHA)  as total,DRESFECHA, CHNOMBRE ,TCNOMBRECAMA ,DRESPAXREAL,DRESTIPOHAB,DRESTIPOCAMA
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

        Dim myComando4 As New SqlCommand(SSQLL4, Myconexion3)
        myComando4.Parameters.AddWithValue("@idreserva", Labelnumres2NR.Text.Trim)
        Dim adapter4 As New SqlDataAdapter(myComando4)
        Dim mDatasetVENDETRA4 As New DataTable
        Try
            adapter4.Fill(mDatasetVENDETRA4)
        Catch ex As Exception
            MsgBox("No se ha podido recuperar los tipo de habitación", 16 + 0)
            Myconexion3.Close()
            Cursor = Cursors.Default
            Exit Sub
        End Try

        ' Headers and widths are set by position, so they depend on the column order of the
        ' summary query's SELECT.
        DataGridViewreservas2.DataSource = mDatasetVENDETRA4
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
        ' Columns 6 and 7 hold the room and bed type IDs; they are hidden from view but stay in
        ' the bound rows.
        DataGridViewreservas2.Columns(6).Visible = False
        DataGridViewreservas2.Columns(7).Visible = False
        ' Closes the shared connection only after all four loads have succeeded; each earlier
        ' failure path closes it itself.
        Myconexion3.Close()


        Cursor = Cursors.Default

    End Sub


End Class
