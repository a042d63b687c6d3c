''' <summary>
''' Shows two monthly grids for the year and month picked in the two combo boxes: one with the
''' reservation held by each room on each day, and one with the count of free rooms per room type,
''' bed type and capacity on each day. The load handler fills the year list and preselects the
''' current month. That month must be one of the twelve uppercase Spanish names, because the refresh
''' handler matches on them to get the month number. The refresh handler runs three queries on one
''' connection: occupancy, availability, and the days whose header is coloured. The exit handler
''' removes this form's menu button from the main form and disposes the form.
''' </summary>
Public Class CuadranteOcupacion
    Dim Cadena1cpM
    Dim Cadena1cpA
    Dim Cadena1cpM1
    Dim Cadena1cpA1
    Dim Cadena1cpA2
    Dim Cadena1cpM2
    Dim elmesdichoso
    ''' <summary>
    ''' Keeps the table last bound to the occupancy grid so its rows can be emptied before the next
    ''' refresh binds a new table.
    ''' </summary>
    Private dtLimpia As DataTable = New DataTable
    Private Sub CuadranteOcupacion_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim elmes As Integer
        Dim elaño As Integer
        ' Month gives 1 to 12 and Year gives the four-digit year. Both feed the defaults shown
        ' when the form opens.
        elmes = Month(Date.Now)
        elaño = Year(Date.Now)
        ' The current year is shown as text before the list is filled. The list then offers eight
        ' years, from the year before the current one to six years after it.
        ComboBoxcpañoo.Text = elaño
        ComboBoxcpañoo.Items.Add(elaño - 1)
        ComboBoxcpañoo.Items.Add(elaño)
        ComboBoxcpañoo.Items.Add(elaño + 1)
        ComboBoxcpañoo.Items.Add(elaño + 2)
        ComboBoxcpañoo.Items.Add(elaño + 3)
        ComboBoxcpañoo.Items.Add(elaño + 4)
        ComboBoxcpañoo.Items.Add(elaño + 5)
        ComboBoxcpañoo.Items.Add(elaño + 6)



        ' The integer month is compared with string literals, so it depends on VB converting
        ' between the two types. For example, month 3 matches "3" and shows MARZO.
        Select Case elmes
            Case "1"
                ComboBoxcpmeso.Text = "ENERO"
            Case "2"
                ComboBoxcpmeso.Text = "FEBRERO"
            Case "3"
                ComboBoxcpmeso.Text = "MARZO"
            Case "4"
                ComboBoxcpmeso.Text = "ABRIL"
            Case "5"
                ComboBoxcpmeso.Text = "MAYO"
            Case "6"
                ComboBoxcpmeso.Text = "JUNIO"
            Case "7"
                ComboBoxcpmeso.Text = "JULIO"
            Case "8"
                ComboBoxcpmeso.Text = "AGOSTO"
            Case "9"
                ComboBoxcpmeso.Text = "SEPTIEMBRE"
            Case "10"
                ComboBoxcpmeso.Text = "OCTUBRE"
            Case "11"
                ComboBoxcpmeso.Text = "NOVIEMBRE"
            Case "12"
                ComboBoxcpmeso.Text = "DICIEMBRE"
        End Select
    End Sub
    ''' <summary>
    ''' Rebuilds both grids for the chosen year and month. Every early exit restores the default
    ''' cursor, and the Using block closes the connection on every path.
    ''' </summary>
    Private Sub PictureBoxactrec_Click(sender As Object, e As EventArgs) Handles PictureBoxactrec.Click
        Dim elmesnumero As String
        Me.Cursor = Cursors.WaitCursor

        Cadena1cpA1 = " YEAR(FPFECHA)='" + ComboBoxcpañoo.Text + "' "
        Cadena1cpA2 = " YEAR(DRESFECHAFIN)='" + ComboBoxcpañoo.Text + "' "

        ' January is the fallback. If the month text matches none of the names below, all the
        ' month filters use 1.
        elmesnumero = "1"
        Select Case ComboBoxcpmeso.Text
            Case "ENERO"
                elmesnumero = "1"
                Cadena1cpM1 = " AND MONTH(DRESFECHAFIN) = '1'"
                Cadena1cpM = " AND MONTH(dia) = '1'"

            Case "FEBRERO"
                elmesnumero = "2"
                Cadena1cpM1 = " AND MONTH(DRESFECHAFIN) = '2'"
                Cadena1cpM = " AND MONTH(dia) = '2'"
            Case "MARZO"
                elmesnumero = "3"
                Cadena1cpM1 = " AND MONTH(DRESFECHAFIN) = '3'"
                Cadena1cpM = " AND MONTH(dia) = '3'"
            Case "ABRIL"
                elmesnumero = "4"
                Cadena1cpM1 = " AND MONTH(DRESFECHAFIN) = '4'"
                Cadena1cpM = " AND MONTH(dia) = '4'"
            Case "MAYO"
                elmesnumero = "5"
                Cadena1cpM1 = " AND MONTH(DRESFECHAFIN) = '5'"
                Cadena1cpM = " AND MONTH(dia) = '5'"
            Case "JUNIO"
                elmesnumero = "6"
                Cadena1cpM1 = " AND MONTH(DRESFECHAFIN) = '6'"
                Cadena1cpM = " AND MONTH(dia) = '6'"
            Case "JULIO"
                elmesnumero = "7"
                Cadena1cpM1 = " AND MONTH(DRESFECHAFIN) = '7'"
                Cadena1cpM = " AND MONTH(dia) = '7'"
            Case "AGOSTO"
                elmesnumero = "8"
                Cadena1cpM1 = " AND MONTH(DRESFECHAFIN) = '8'"
                Cadena1cpM = " AND MONTH(dia) = '8'"
            Case "SEPTIEMBRE"
                elmesnumero = "9"
                Cadena1cpM1 = " AND MONTH(DRESFECHAFIN) = '9'"
                Cadena1cpM = " AND MONTH(dia) = '9'"
            Case "OCTUBRE"
                elmesnumero = "10"
                Cadena1cpM1 = " AND MONTH(DRESFECHAFIN) = '10'"
                Cadena1cpM = " AND MONTH(dia) = '10'"
            Case "NOVIEMBRE"
                elmesnumero = "11"
                Cadena1cpM1 = " AND MONTH(DRESFECHAFIN) = '11'"
                Cadena1cpM = " AND MONTH(dia) = '11'"
            Case "DICIEMBRE"
                elmesnumero = "12"
                Cadena1cpM1 = " AND MONTH(DRESFECHAFIN) = '12'"
                Cadena1cpM = " AND MONTH(dia) = '12'"

        End Select

        ' Both parenthesised halves are the same test, so the clause keeps only FPFECHA values in
        ' the @anio year and the chosen month.
        Cadena1cpM2 = " ((YEAR(FPFECHA)=@anio   AND MONTH(FPFECHA) = '" + elmesnumero + "') and (YEAR(FPFECHA)=@anio   AND MONTH(FPFECHA) = '" + elmesnumero + "'))"


        Using conn As New SqlClient.SqlConnection(LasVariables.CadenaConexionPrivaviaH)
        ' An open failure is swallowed here. The connection state test below decides whether to
        ' continue.
        Try
            conn.Open()
        Catch ex As Exception
        End Try
        If conn.State = ConnectionState.Open Then

        Else
            MsgBox("No se ha podido conectar al servidor", vbCritical)
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        ' On the first refresh the grid has no data source and nothing is cleared. After that, the
        ' previous table is emptied before the new one replaces it.
        dtLimpia = DataGridcuaocup.DataSource
        If dtLimpia IsNot Nothing Then
            dtLimpia.Rows.Clear()
        End If

        ' The inner query yields one row per reserved night, with the day of the month. PIVOT puts
        ' MAX(DRESIDRESERVA) under the matching day column, so a cell holds a reservation id or
        ' NULL. Result columns: 0 room, 1 bed, 2 type, 3 a zero placeholder for the day count, 4
        ' to 34 days 1 to 31. The ORDER BY casts the room value to INT, so every room value must
        ' be numeric.
        Dim sql = "SELECT DRESHABITACION as Servicio,TCNOMBRECAMA as Cama,chnombre as Tipo,0 as Dias,  [01] as Dia1,[02] as Dia2,[03] as Dia3,
        [04] as Dia4,[05] as Dia5,[06] as Dia6,[07] as Dia7,[08] as Dia8,[09] as Dia9,[10] as Dia10,  [11] as Dia11,[12] as Dia12,
        [13] as Dia13,  [14] as Dia14,[15] as Dia15,[16] as Dia16,[17] as Dia17,[18] as Dia18,[19] as Dia19,[20] as Dia20, 
        [21] as Dia21,[22] as Dia22,[23] as Dia23,  [24] as Dia24,[25] as Dia25,[26] as Dia26,[27] as Dia27,[28] as Dia28,[29] as Dia29,
        [30] as Dia30, [31] as Dia31

        from (SELECT  datepart(day,FPFECHA) as dia,DRESIDRESERVA,DRESHABITACION,TCNOMBRECAMA,chnombre
        FROM  DETALLERESERVAS 
		inner join FECHASCONPRECIO on FPFECHA = DRESFECHA
		inner join HABITACIONES on DRESHABITACION = HANUMEROHAB
		inner join TIPOCAMA on TCID = DRESTIPOCAMA
        inner join TIPOHABITACION on chid = DRESTIPOHAB
		where  " & Cadena1cpM2 & " and DRESHABITACION is not null) f

        PIVOT (max(DRESIDRESERVA) for DIA in ( [01], [02], [03], [04], [05], [06], [07], [08], [09], [10],
        [11], [12], [13], [14], [15], [16], [17], [18], [19], [20],
        [21], [22], [23], [24], [25], [26], [27], [28], [29], [30], [31] )) as pv2
        order by CAST(DRESHABITACION AS INT)"

        Dim cmd = New SqlClient.SqlCommand(sql, conn)
        ' The year is passed as the combo text. SQL Server converts it when comparing with
        ' YEAR(FPFECHA).
        cmd.Parameters.AddWithValue("@anio", ComboBoxcpañoo.Text)
        Dim DA = New SqlClient.SqlDataAdapter(cmd)
        Dim DT = New DataTable
        Try
            ' A failed query shows a message and leaves. The grids keep whatever they showed,
            ' after the clear above.
            DA.Fill(DT)
        Catch ex As Exception
            MsgBox("No se ha obtener la previsión", vbCritical)
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try
        DataGridcuaocup.RowsDefaultCellStyle.BackColor = Color.LightGray
        DataGridcuaocup.AlternatingRowsDefaultCellStyle.BackColor = Color.White
        ' Binding creates the columns in SELECT order. All the index-based formatting below
        ' depends on that order.
        DataGridcuaocup.DataSource = DT

        ' The first four columns are frozen, so room, bed, type and day count stay visible while
        ' scrolling across the days.
        DataGridcuaocup.Columns(0).HeaderText = "Habit"
        DataGridcuaocup.Columns(0).Width = 70
        DataGridcuaocup.Columns(0).Frozen = True
        DataGridcuaocup.Columns(1).HeaderText = "Cama"
        DataGridcuaocup.Columns(1).Width = 120
        DataGridcuaocup.Columns(1).Frozen = True
        DataGridcuaocup.Columns(2).HeaderText = "Tipo"
        DataGridcuaocup.Columns(2).Width = 120
        DataGridcuaocup.Columns(2).Frozen = True
        DataGridcuaocup.Columns(3).HeaderText = "Días"
        DataGridcuaocup.Columns(3).Width = 55
        DataGridcuaocup.Columns(3).Frozen = True

        ' Headers 1 to 31 are always set. In shorter months the columns past the last day just
        ' stay NULL.
        DataGridcuaocup.Columns(4).HeaderText = "1"
        DataGridcuaocup.Columns(5).HeaderText = "2"
        DataGridcuaocup.Columns(6).HeaderText = "3"
        DataGridcuaocup.Columns(7).HeaderText = "4"
        DataGridcuaocup.Columns(8).HeaderText = "5"
        DataGridcuaocup.Columns(9).HeaderText = "6"
        DataGridcuaocup.Columns(10).HeaderText = "7"
        DataGridcuaocup.Columns(11).HeaderText = "8"
        DataGridcuaocup.Columns(12).HeaderText = "9"
        DataGridcuaocup.Columns(13).HeaderText = "10"
        DataGridcuaocup.Columns(14).HeaderText = "11"
        DataGridcuaocup.Columns(15).HeaderText = "12"
        DataGridcuaocup.Columns(16).HeaderText = "13"
        DataGridcuaocup.Columns(17).HeaderText = "14"
        DataGridcuaocup.Columns(18).HeaderText = "15"
        DataGridcuaocup.Columns(19).HeaderText = "16"
        DataGridcuaocup.Columns(20).HeaderText = "17"
        DataGridcuaocup.Columns(21).HeaderText = "18"
        DataGridcuaocup.Columns(22).HeaderText = "19"
        DataGridcuaocup.Columns(23).HeaderText = "20"
        DataGridcuaocup.Columns(24).HeaderText = "21"
        DataGridcuaocup.Columns(25).HeaderText = "22"
        DataGridcuaocup.Columns(26).HeaderText = "23"
        DataGridcuaocup.Columns(27).HeaderText = "24"
        DataGridcuaocup.Columns(28).HeaderText = "25"
        DataGridcuaocup.Columns(29).HeaderText = "26"
        DataGridcuaocup.Columns(30).HeaderText = "27"
        DataGridcuaocup.Columns(31).HeaderText = "28"
        DataGridcuaocup.Columns(32).HeaderText = "29"
        DataGridcuaocup.Columns(33).HeaderText = "30"
        DataGridcuaocup.Columns(34).HeaderText = "31"
        DataGridcuaocup.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        For i = 4 To 34

            DataGridcuaocup.Columns(i).Width = 45
            DataGridcuaocup.Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Next
        ' For each row, the number of non-NULL day cells is the count of reserved nights, written
        ' into the placeholder column. For example, a room reserved on days 3, 4 and 5 gets 3.
        For Each FILA As DataGridViewRow In DataGridcuaocup.Rows
            Dim NºPersonas As Integer = 0
            For i = 4 To 34
                If FILA.Cells(i).Value IsNot DBNull.Value Then
                    NºPersonas = NºPersonas + 1
                End If
                ' Pads the room label. A two-character value not starting with B gets a B prefix
                ' ("12" becomes "B12"). A one-character value gets B0 ("5" becomes "B05"). The
                ' step runs once per day column but changes nothing after the first pass, because
                ' the padded value has three characters.
                If Len(FILA.Cells("Servicio").Value) = 2 And Mid(FILA.Cells("Servicio").Value, 1, 1) <> "B" Then
                    FILA.Cells("Servicio").Value = "B" & FILA.Cells("Servicio").Value
                End If

                If Len(FILA.Cells("Servicio").Value) = 1 Then
                    FILA.Cells("Servicio").Value = "B0" & FILA.Cells("Servicio").Value
                End If
            Next
            FILA.Cells("dias").Value = NºPersonas
        Next

        'INICIO CONSULTA QUE GENERA EL OTRO PIVOT QUE CONTIENDRA CANTIDAD POR TIPO DE HABITACION,TIPO DE CAMA Y PAX
        Dim elresul As String
        elresul = ""
        Dim meslit As String
        meslit = elmesnumero
        Dim año As String
        año = ComboBoxcpañoo.Text
        Dim UltimodiaMes As Integer
        ' CInt needs the year text to be numeric. The month length sets how many day columns the
        ' availability query produces.
        UltimodiaMes = DateTime.DaysInMonth(CInt(ComboBoxcpañoo.Text), CInt(elmesnumero))
        Dim fecha As String
        fecha = ""
        Dim fechaalias As String
        fechaalias = ""
        Dim fechaAli As String
        ' Builds the dynamic PIVOT list and the aliased select list. For a 28-day month, fecha
        ' becomes "[1],[2],...,[28]" and fechaalias ",[1] as D1" & month & year, and so on.
        ' fechaalias starts with a comma because it follows the label column in the SELECT.
        For intContador As Integer = 0 To UltimodiaMes - 1
            elresul = intContador + 1
            fechaAli = elresul & meslit & año
            If intContador = 0 Then
                fecha = "[" & elresul & "]"
            Else
                fecha = fecha & ",[" & elresul & "]"
            End If
            fechaalias = fechaalias & ",[" & elresul & "] as D" & fechaAli
        Next


        ' codigo joins the room type and bed type, each padded to two digits, with the capacity.
        ' For example, type 3, bed 12, capacity 2 gives "03122". For each unblocked priceable date
        ' in the month, total is the number of rooms with HAESTADO up to 2 for that type, bed and
        ' capacity, minus the reserved nights on that date for the type and bed. HAVING drops
        ' totals of zero or less, so a fully booked day shows NULL. For example, 5 rooms with 3
        ' reserved shows 2, and 5 reserved shows nothing.
        Dim sqlA = "SELECT  case CAST(HATIPOHABITACION AS varchar)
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
        end + CAST(HACAPACIDAD AS varchar) as codigo,CHNOMBRE + ' - ' + TCNOMBRECAMA + ' - Pax ' + CAST(HACAPACIDAD AS varchar)  as Tipo_habitación " & fechaalias & "
        FROM (
		 select 
  (select COUNT (*)  FROM SHERCOGESTIONHOTEL.dbo.HABITACIONES 
  where HAESTADO <= 2 and HACAPACIDAD = ha.HACAPACIDAD and HATIPOHABITACION = ha.HATIPOHABITACION and HAIDCAMA = ha.HAIDCAMA 
  group by HATIPOHABITACION,HAIDCAMA,HACAPACIDAD)
   - isnull((SELECT    COUNT(DRESFECHA)
  FROM SHERCOGESTIONHOTEL.dbo.DETALLERESERVAS
  where  ha.HATIPOHABITACION = DRESTIPOHAB and ha.HAIDCAMA = DRESTIPOCAMA
  and DRESFECHA = FPFECHA
  group by DRESFECHA, DRESTIPOHAB,DRESTIPOCAMA),0)
  as total, CHNOMBRE ,TCNOMBRECAMA,HATIPOHABITACION,HAIDCAMA,day(FPFECHA) as dia,HACAPACIDAD
  FROM FECHASCONPRECIO 
  inner join SHERCOGESTIONHOTEL.dbo.HABITACIONES ha on HATIPOHABITACION = FPTIPOHAB and FPTIPOCAMA = HAIDCAMA
  inner join TIPOCAMA on HAIDCAMA = TCID
  inner join TIPOHABITACION on HATIPOHABITACION = CHID
  where HAESTADO <= 2 and (year(FPFECHA) = @anio and MONTH(FPFECHA) = '" + meslit + "') and FPBLOQUEADA = 0
  group by TCNOMBRECAMA,HATIPOHABITACION,HAIDCAMA,HACAPACIDAD,FPFECHA,CHNOMBRE,FPPRECIO 
  having (select COUNT (*)  FROM SHERCOGESTIONHOTEL.dbo.HABITACIONES 
  where HAESTADO <= 2 and HACAPACIDAD = ha.HACAPACIDAD and HATIPOHABITACION = ha.HATIPOHABITACION and HAIDCAMA = ha.HAIDCAMA 
  group by HATIPOHABITACION,HAIDCAMA,HACAPACIDAD)
   - isnull((SELECT    COUNT(DRESFECHA)
  FROM SHERCOGESTIONHOTEL.dbo.DETALLERESERVAS
  where   ha.HATIPOHABITACION = DRESTIPOHAB and ha.HAIDCAMA = DRESTIPOCAMA
  and DRESFECHA = FPFECHA
  group by DRESFECHA, DRESTIPOHAB,DRESTIPOCAMA),0)  > 0) AS Origen  
        PIVOT ( max(total) FOR dia IN (" & fecha + ")) AS Pivotdia  
        order by Tipo_habitación"


        Dim sqlB = "SELECT 0 as nada,TCNOMBRECAMA,chnombre,0 as Dias,  [01] as Dia1,[02] as Dia2,[03] as Dia3,
        [04] as Dia4,[05] as Dia5,[06] as Dia6,[07] as Dia7,[08] as Dia8,[09] as Dia9,[10] as Dia10,  [11] as Dia11,[12] as Dia12,
        [13] as Dia13,  [14] as Dia14,[15] as Dia15,[16] as Dia16,[17] as Dia17,[18] as Dia18,[19] as Dia19,[20] as Dia20, 
        [21] as Dia21,[22] as Dia22,[23] as Dia23,  [24] as Dia24,[25] as Dia25,[26] as Dia26,[27] as Dia27,[28] as Dia28,[29] as Dia29,
        [30] as Dia30, [31] as Dia31

        from (SELECT  datepart(day,FPFECHA) as dia,TCNOMBRECAMA,chnombre,HANUMEROHAB
        FROM  HABITACIONES 
		inner join FECHASCONPRECIO on " & Cadena1cpA1 & " " & Cadena1cpM & " 
		
		inner join TIPOCAMA on TCID = HAIDCAMA
		inner join TIPOHABITACION on chid = HATIPOHABITACION
		where  HANUMEROHAB not in (SELECT  DRESHABITACION
        FROM  DETALLERESERVAS where  dia between  DRESFECHAINI and  DRESFECHAFIN )) f 

        PIVOT (count(HANUMEROHAB) for dia in ( [01], [02], [03], [04], [05], [06], [07], [08], [09], [10],
        [11], [12], [13], [14], [15], [16], [17], [18], [19], [20],
        [21], [22], [23], [24], [25], [26], [27], [28], [29], [30], [31] )) as pv2"

        ' Runs on the same open connection with the same year parameter. The result has two label
        ' columns plus one column per day of the month.
        Dim cmdA = New SqlClient.SqlCommand(sqlA, conn)
        cmdA.Parameters.AddWithValue("@anio", año)
        Dim DAA = New SqlClient.SqlDataAdapter(cmdA)
        Dim DTA = New DataTable

        Try
            DAA.Fill(DTA)
        Catch ex As Exception
            MsgBox("No se ha obtener la previsión", vbCritical)
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try

        DataGridViewculib.RowsDefaultCellStyle.BackColor = Color.LightGray
        DataGridViewculib.AlternatingRowsDefaultCellStyle.BackColor = Color.White
        DataGridViewculib.DataSource = DTA
        ' Code and label columns are frozen so they stay visible while scrolling across the days.
        DataGridViewculib.Columns(0).Frozen = True
        DataGridViewculib.Columns(1).Frozen = True

        ' Columns 2 to 29 (days 1 to 28) always exist, because every month has at least 28 days.
        DataGridViewculib.Columns(2).HeaderText = "1"
        DataGridViewculib.Columns(3).HeaderText = "2"
        DataGridViewculib.Columns(4).HeaderText = "3"
        DataGridViewculib.Columns(5).HeaderText = "4"
        DataGridViewculib.Columns(6).HeaderText = "5"
        DataGridViewculib.Columns(7).HeaderText = "6"
        DataGridViewculib.Columns(8).HeaderText = "7"
        DataGridViewculib.Columns(9).HeaderText = "8"
        DataGridViewculib.Columns(10).HeaderText = "9"
        DataGridViewculib.Columns(11).HeaderText = "10"
        DataGridViewculib.Columns(12).HeaderText = "11"
        DataGridViewculib.Columns(13).HeaderText = "12"
        DataGridViewculib.Columns(14).HeaderText = "13"
        DataGridViewculib.Columns(15).HeaderText = "14"
        DataGridViewculib.Columns(16).HeaderText = "15"
        DataGridViewculib.Columns(17).HeaderText = "16"
        DataGridViewculib.Columns(18).HeaderText = "17"
        DataGridViewculib.Columns(19).HeaderText = "18"
        DataGridViewculib.Columns(20).HeaderText = "19"
        DataGridViewculib.Columns(21).HeaderText = "20"
        DataGridViewculib.Columns(22).HeaderText = "21"
        DataGridViewculib.Columns(23).HeaderText = "22"
        DataGridViewculib.Columns(24).HeaderText = "23"
        DataGridViewculib.Columns(25).HeaderText = "24"
        DataGridViewculib.Columns(26).HeaderText = "25"
        DataGridViewculib.Columns(27).HeaderText = "26"
        DataGridViewculib.Columns(28).HeaderText = "27"
        DataGridViewculib.Columns(29).HeaderText = "28"

        ' Columns 30 to 32 exist only in 29-, 30- and 31-day months. In a 28-day month the first
        ' index raises an out-of-range exception, which is swallowed, so the remaining headers are
        ' skipped.
        Try
            DataGridViewculib.Columns(30).HeaderText = "29"
            DataGridViewculib.Columns(31).HeaderText = "30"
            DataGridViewculib.Columns(32).HeaderText = "31"
        Catch ex As Exception

        End Try

        ' Covers exactly the day columns. For example, a 30-day month gives 2 to 31.
        For i = 2 To UltimodiaMes + 1

            DataGridViewculib.Columns(i).Width = 35
            DataGridViewculib.Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Next

        ' Fetches the days of the chosen month whose semana value is 6 or 7. These days get their
        ' column headers highlighted below.
        Dim SQLc = "SELECT dia,semana FROM SHERCOGESTIONHOTEL.dbo.FECHAS
        where year(dia) = @anio and MONTH(dia) = " + elmesnumero + " and semana in (6,7)
        order by dia"

        Dim cmdB = New SqlClient.SqlCommand(SQLc, conn)
        cmdB.Parameters.AddWithValue("@anio", ComboBoxcpañoo.Text)
        Dim DAB = New SqlClient.SqlDataAdapter(cmdB)
        Dim DTB = New DataTable
        Try
            DAB.Fill(DTB)
        Catch ex As Exception
            MsgBox("No se ha obtener las fechas", vbCritical)
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try

        ' Each occupancy column is compared with every fetched day. A match colours it LightSalmon
        ' and stops the search. Each miss sets LightGray first, so a column ends gray unless some
        ' day matches it. The day number is taken from the first two characters of the date's
        ' string form, so the current culture's date format must start with a two-digit day. For
        ' example, "07/…" gives 7, which gives "Dia7". If no rows come back, headers keep their
        ' previous colours.
        For Each columna As DataGridViewColumn In DataGridcuaocup.Columns
            For i = 0 To DTB.Rows.Count - 1
                Dim fechaTB As Integer = Mid(Convert.ToString(DTB.Rows(i)("dia")), 1, 2)
                Dim columnaTB = "Dia" & fechaTB
                If columna.Name = columnaTB Then
                    columna.HeaderCell.Style.BackColor = System.Drawing.Color.LightSalmon
                    Exit For
                Else
                    columna.HeaderCell.Style.BackColor = System.Drawing.Color.LightGray

                End If
            Next
        Next
        Me.Cursor = Cursors.Default

        End Using
    End Sub

    ''' <summary>
    ''' Removes the main form's menu button whose text is "Cuadrante Ocupación", matched exactly,
    ''' then disposes this form.
    ''' </summary>
    Private Sub PictureBoxsalrec_Click(sender As Object, e As EventArgs) Handles PictureBoxsalrec.Click
        For Each ctrlormen As Control In Principal.FlowLayoutBotones.Controls
            If ctrlormen.Text = "Cuadrante Ocupación" Then
                ctrlormen.Dispose()
            End If
        Next
        Me.Dispose()
        Me.Close()

    End Sub


End Class
