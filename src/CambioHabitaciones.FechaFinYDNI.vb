' Fills two availability grids for a date range and provides Spanish identity-number check
' routines, plus handlers that close the form and open grid context menus. The date handler turns
' the range held in the form's date fields into one pivot column per day and builds optional
' room-feature conditions from the check boxes. It then runs two SQL Server queries over one
' connection: the first pivots nightly prices into DataGridViewNRdisp, and the second pivots
' free-room counts into DataGridViewnrdisp2. Both grids then get weekend columns shaded and null
' cells painted red. CompruebaDNI and CompruebaNIF append the mod-23 control letter, and
' Verificar_CIF reuses CompruebaNIF when the first letter is X.
Imports System.ComponentModel
Imports System.Data.SqlClient

Partial Public Class CambioHabitaciones
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds both grids from the class fields ca3fechaini, ca3fechainih and ca3hfechafin2. Each
    ''' of them goes through CDate or a Date assignment, so they must hold parseable dates before
    ''' this runs.
    ''' </summary>
    Private Sub DateTimePickerNRFIN_ValueChanged(sender As Object, e As EventArgs)

        Dim ca3h As String = ""
        Dim ca3m As String = ""
        Dim ca3s As String = "00"
        Dim ca3fechafin22 As Date
        Dim ca3dias As String = ""
        ca3dias = ""

        ' When the end is not after the start, the end field is reset to the day after the start,
        ' written as dd/MM/yyyy text.
        If ca3fechafin <= ca3fechaini Then
            ca3fechafin = ca3fechainih.AddDays(1).ToString("dd/MM/yyyy")
        Else
        End If
        ' The end used for the day count and for both @fechafin parameters comes from
        ' ca3hfechafin2, not from the ca3fechafin value adjusted above.
        ca3fechafin22 = ca3hfechafin2

        Dim ca3columnas As String = ""
        Dim ca3fechas2 As String = ""
        Dim ca3dia1 As String
        Dim ca3mes1 As String
        Dim ca3ano1 As String
        Dim ca3dia2 As String
        Dim ca3mes2 As String
        Dim ca3ano2 As String
        Dim ca3fechac1 As String
        Dim ca3fechac2 As String
        Dim ca3dif As Long
        ' The loop runs from 0 to this difference inclusive, so a start on day 1 and an end on day
        ' 3 give a difference of 2 and three day columns.
        ca3dif = DateDiff(DateInterval.Day, CDate(ca3fechaini), ca3fechafin22)
        Dim i3 As Long
        Dim ca3total As String = ""
        For i3 = 0 To ca3dif
            ca3dia1 = ""
            ca3mes1 = ""
            ca3ano1 = ""
            ca3fechac2 = ""
            ca3dia1 = CDate(ca3fechainih).AddDays(i3).ToString("dd")
            ca3mes1 = CDate(ca3fechainih).AddDays(i3).ToString("MM")
            ca3ano1 = CDate(ca3fechainih).AddDays(i3).ToString("yyyy")
            ' The key is the day as ddMMyyyy, which matches the dia value the SQL builds with
            ' CONCAT and two-digit FORMAT, so each key names a real pivot column.
            ca3fechac2 = ca3dia1 & ca3mes1 & ca3ano1

            ' ca3columnas is the bracketed, comma-separated list for PIVOT ... IN; only the first
            ' key has no leading comma.
            If i3 = 0 Then
                ca3columnas = "[" & ca3fechac2 & "]"
            Else
                ca3columnas = ca3columnas & ",[" & ca3fechac2 & "]"
            End If
            ' ca3fechas2 begins with a comma because it follows Tipo_habitación in the SELECT
            ' list. Each pivot column is renamed with a D prefix, which the colouring code later
            ' skips by reading from the second character.
            ca3fechas2 = ca3fechas2 & ",[" & ca3fechac2 & "]" & " as D" & ca3fechac2
        Next
        Dim Ca3sqlHistorial As String = ""
        'STRING EN BUSQUEDA DE DISPONIBILIDAD****************************************************************************
        Dim StringReserfor As String = ""
        Dim StringBonos As String = ""
        Dim StringStandar As String = ""
        Dim StringWcext As String = ""
        Dim StringBañcomp As String = ""
        Dim StringSilla As String = ""
        Dim StringNPAx As String = ""
        Dim StringSup As String = ""
        Dim StringVSC As String = ""
        'Reservas___________________________________________________________________________________________________________________________
        If CheckBoxresreformaMR.Checked = True Then
            StringReserfor = " and HAREFORMADO = 'S'"
        Else
            StringReserfor = ""
        End If

        If CheckBoxwcextMR.Checked = True Then
            StringWcext = " and HAWC = 'N'"
        Else
            StringWcext = ""
        End If
        ' This overwrites StringWcext, so when both WC boxes are checked only the HAWC = 'S' and
        ' HALAVABO = 'S' condition is applied.
        If CheckBoxbañcompMR.Checked = True Then
            StringWcext = " and HAWC = 'S' and HALAVABO = 'S'"
        End If
        'STRING PARA SUPLETORIA
        Dim StringSupx As String = ""
        Dim StringSupy As String = ""
        ' Supletoria, wheelchair and view each yield three pieces: a WHERE filter, a clause (x)
        ' that limits the room-count subquery to rooms with the same flag as the outer row, and a
        ' GROUP BY column (y), which SQL Server needs before that column can be referenced in
        ' HAVING.
        If CheckBoxconsupMR.Checked = True Then
            StringSup = " and HASISUPLETORIA = 'S'"
            StringSupx = "  and HASISUPLETORIA = ha.HASISUPLETORIA"
            StringSupy = ",HASISUPLETORIA"
        Else
            StringSup = ""
        End If
        'STRING PARA SILLA RUEDAS
        Dim StringSillax As String = ""
        Dim StringSillay As String = ""
        If CheckBoxsillaMR.Checked = True Then
            StringSilla = " and HASILLARUEDAS = 'S'"
            StringSillax = "  and HASILLARUEDAS = ha.HASILLARUEDAS"
            StringSillay = ",HASILLARUEDAS"
        Else
            StringSilla = ""
        End If
        'STRING PARA VSC
        Dim StringVSCx As String = ""
        Dim StringVSCy As String = ""
        If CheckBoxviscrzMR.Checked = True Then
            StringVSC = " and HAVISTACRUZ = 'S'"
            StringVSCx = "  and HAVISTACRUZ = ha.HAVISTACRUZ"
            StringVSCy = ",HAVISTACRUZ"
        Else
            StringVSC = ""
        End If

        ' This one connection serves both queries and is closed either at the end or on either
        ' fill failure.
        Dim sqlconH3 As New SqlClient.SqlConnection(CadenaConexionPrivaviaH)
        sqlconH3.Open()
        If sqlconH3.State = ConnectionState.Open Then
        Else
            MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' The previous result's rows are cleared and the grid is unbound before the new table is
        ' bound.
        dtLimpia = DataGridViewNRdisp.DataSource
        If Not (dtLimpia Is Nothing) Then
            dtLimpia.Rows.Clear()
        End If
        DataGridViewNRdisp.DataSource = Nothing

        'Permutaciones--------------------------------------------------
        Dim ca3sqlPERMUTACIONES As String = ""
        ' Inside the price query, each row of room type, bed type, capacity and date comes from
        ' unblocked prices that pass the feature filters. HAVING keeps a row only if rooms of that
        ' kind in state 2 or lower, minus booking lines for that type, bed and date, is above
        ' zero. PIVOT spreads max(FPPRECIO) over the day columns. Because codigo zero-pads type
        ' and bed ids 1 to 9, type 3, bed 12 and capacity 2 give 03122.
        ca3sqlPERMUTACIONES = ("SELECT  case CAST(HATIPOHABITACION AS varchar)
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
        end + CAST(HACAPACIDAD AS varchar) as codigo,CHNOMBRE + ' - ' + TCNOMBRECAMA + ' - Pax ' + CAST(HACAPACIDAD AS varchar)  as Tipo_habitación " & ca3fechas2 & "
        FROM (SELECT CHNOMBRE ,TCNOMBRECAMA ,HACAPACIDAD, FPPRECIO,CONCAT(format(day(FPFECHA),'00'), format(month(FPFECHA),'00'), CAST(year(FPFECHA) AS VARCHAR)) as dia ,HATIPOHABITACION,HAIDCAMA
        FROM FECHASCONPRECIO 
        right join HABITACIONES ha on HANUMEROHAB = FPNUMHABIT  
        right join TIPOHABITACION on CHID = HATIPOHABITACION  
        right join TIPOCAMA on TCID = HAIDCAMA 
        where (FPFECHA >= @fechaini and FPFECHA <= @fechafin) and FPBLOQUEADA = 0 AND HABLOQUEADA = 0
        " & StringReserfor & StringWcext & StringSup & StringSilla & " " & StringVSC & " 
        group by TCNOMBRECAMA,HATIPOHABITACION,HAIDCAMA,HACAPACIDAD,FPFECHA,CHNOMBRE,FPPRECIO  " & StringVSCy & " " & StringSupy & " " & StringSillay & "
        having (select COUNT (*)  FROM SHERCOGESTIONHOTEL.dbo.HABITACIONES 
  where HAESTADO <= 2 and HACAPACIDAD = ha.HACAPACIDAD and HATIPOHABITACION = ha.HATIPOHABITACION and HAIDCAMA = ha.HAIDCAMA  " & StringVSCx & " " & StringSupx & " " & StringSillax & "
  group by HATIPOHABITACION,HAIDCAMA,HACAPACIDAD)
   - isnull((SELECT    COUNT(DRESFECHA)
  FROM SHERCOGESTIONHOTEL.dbo.DETALLERESERVAS
  where  ha.HATIPOHABITACION = DRESTIPOHAB and ha.HAIDCAMA = DRESTIPOCAMA
  and DRESFECHA = FPFECHA
  group by DRESFECHA,DRESTIPOHAB,DRESTIPOCAMA),0)  > 0) AS Origen  
        PIVOT ( max(FPPRECIO) FOR dia IN (" & ca3columnas & ")) AS Pivotdia  
        order by Tipo_habitación")

        Dim selectTH242 As New SqlClient.SqlCommand(ca3sqlPERMUTACIONES, sqlconH3)
        ' Only the first 10 characters of the start are sent, so any text after the tenth
        ' character, such as a time part, is dropped; the totals query sends the whole string.
        selectTH242.Parameters.AddWithValue("@fechaini", Mid(ca3fechaini, 1, 10))
        selectTH242.Parameters.AddWithValue("@fechafin", CStr(ca3fechafin22))
        Dim DAtipo242 As New SqlClient.SqlDataAdapter(selectTH242)
        Dim DTtipo242 As New DataTable
        Try
            ' On failure the cursor is reset, the connection is closed and the method ends, which
            ' leaves the price grid unbound and the totals grid unchanged.
            DAtipo242.Fill(DTtipo242)
        Catch ex As Exception
            MsgBox("No se ha podido recuperar los tipo de habitación", MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            sqlconH3.Close()
            Exit Sub
        End Try

        DataGridViewNRdisp.DataSource = (DTtipo242)
        ' Columns 0 and 1 are codigo and Tipo_habitación; freezing them keeps them visible while
        ' the day columns scroll.
        DataGridViewNRdisp.Columns(0).Frozen = True
        DataGridViewNRdisp.Columns(1).Frozen = True
        'soluciono con esto
        Dim iColCount As Integer
        iColCount = DataGridViewNRdisp.ColumnCount

        For i As Integer = 2 To iColCount - 1 Step 1
            Dim DiaColumna As String = DataGridViewNRdisp.Columns(i).Name
            ' Column names have the form D plus ddMMyyyy, so characters 2-3, 4-5 and 6-9 are the
            ' day, month and year, which are rebuilt as dd/MM/yyyy for Weekday.
            Dim DiaColumna2 As String = Mid$(DiaColumna, 2, 2) + "/" + Mid$(DiaColumna, 4, 2) + "/" + Mid$(DiaColumna, 6, 4)
            Dim resultDia As Integer

            ' With vbSunday as the first day, 1 is Sunday and 7 is Saturday, so both weekend days
            ' are shaded LightSeaGreen.
            resultDia = Weekday(DiaColumna2, vbSunday)
            For Each fila As DataGridViewRow In DataGridViewNRdisp.Rows
                Select Case resultDia
                    Case "7"
                        fila.Cells(DiaColumna).Style.BackColor = Color.LightSeaGreen
                    Case "1"
                        fila.Cells(DiaColumna).Style.BackColor = Color.LightSeaGreen
                End Select
            Next

            ' This pass over the whole grid repeats for every day column and runs after that
            ' column's shading. A null cell, where no row passed the filters and availability
            ' check for that kind of room and day, therefore ends up red even in a weekend column.
            For r = 0 To DataGridViewNRdisp.Rows.Count - 1
                For c = 0 To DataGridViewNRdisp.Columns.Count - 1
                    If DataGridViewNRdisp.Rows(r).Cells(c).Value Is System.DBNull.Value Then
                        DataGridViewNRdisp.Rows(r).Cells(c).Style.BackColor = Color.Red

                    End If
                Next
            Next
        Next
        'Total---------------------------------


        Dim consultatotal As Object = "SELECT  case CAST(HATIPOHABITACION AS varchar)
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
        end + CAST(HACAPACIDAD AS varchar) as codigo,CHNOMBRE + ' - ' + TCNOMBRECAMA + ' - Pax ' + CAST(HACAPACIDAD AS varchar)  as Tipo_habitación " & ca3fechas2 & "
        FROM (
		 select 
  (select COUNT (*)  FROM SHERCOGESTIONHOTEL.dbo.HABITACIONES 
  where HAESTADO <= 2 and HACAPACIDAD = ha.HACAPACIDAD and HATIPOHABITACION = ha.HATIPOHABITACION and HAIDCAMA = ha.HAIDCAMA " & StringVSCx & " " & StringSupx & " " & StringSillax & "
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
  " & StringReserfor & "" & StringWcext & "" & StringSup & "" & StringSilla & "" & StringVSC & "
  group by TCNOMBRECAMA,HATIPOHABITACION,HAIDCAMA,HACAPACIDAD,FPFECHA,CHNOMBRE,FPPRECIO " & StringVSCy & " " & StringSupy & " " & StringSillay & "
  having (select COUNT (*)  FROM SHERCOGESTIONHOTEL.dbo.HABITACIONES 
  where HAESTADO <= 2 and HACAPACIDAD = ha.HACAPACIDAD and HATIPOHABITACION = ha.HATIPOHABITACION and HAIDCAMA = ha.HAIDCAMA " & StringVSCx & " " & StringSupx & " " & StringSillax & "
  group by HATIPOHABITACION,HAIDCAMA,HACAPACIDAD" & StringVSCy & " " & StringSupy & " " & StringSillay & ")
   - isnull((SELECT    COUNT(DRESFECHA)
  FROM SHERCOGESTIONHOTEL.dbo.DETALLERESERVAS
  where  ha.HATIPOHABITACION = DRESTIPOHAB and ha.HAIDCAMA = DRESTIPOCAMA
  and DRESFECHA = FPFECHA
  group by DRESFECHA,DRESTIPOHAB,DRESTIPOCAMA),0)  > 0) AS Origen  
        PIVOT ( max(total) FOR dia IN (" & ca3columnas & ")) AS Pivotdia  
        order by Tipo_habitación"


        ' The totals query above keeps the same filters and HAVING but uses inner joins and an
        ' extra HAESTADO <= 2 condition. It pivots the free count itself, so with 5 matching rooms
        ' and 3 booking lines on a date, the cell shows 2.
        Dim selectTH24X As New SqlClient.SqlCommand(consultatotal, sqlconH3)
        selectTH24X.Parameters.AddWithValue("@fechaini", CStr(ca3fechaini))
        selectTH24X.Parameters.AddWithValue("@fechafin", CStr(ca3fechafin22))
        Dim DAtipo24X As New SqlClient.SqlDataAdapter(selectTH24X)
        Dim DTtipo24X As New DataTable
        Try
            DAtipo24X.Fill(DTtipo24X)
        Catch ex As Exception
            MsgBox("No se ha podido recuperar los tipo de habitación", MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            sqlconH3.Close()
            Exit Sub
        End Try

        ' The second grid gets the same freezing, weekend shading and red null cells as the price
        ' grid, through the loop below.
        DataGridViewnrdisp2.DataSource = (DTtipo24X)
        DataGridViewnrdisp2.Columns(0).Frozen = True
        DataGridViewnrdisp2.Columns(1).Frozen = True

        'soluciono con esto
        Dim iColCount2 As Integer
        iColCount2 = DataGridViewnrdisp2.ColumnCount
        For i As Integer = 2 To iColCount2 - 1 Step 1
            Dim DiaColumna As String = DataGridViewnrdisp2.Columns(i).Name
            Dim DiaColumna2 As String = Mid$(DiaColumna, 2, 2) + "/" + Mid$(DiaColumna, 4, 2) + "/" + Mid$(DiaColumna, 6, 4)
            Dim resultDia As Integer

            resultDia = Weekday(DiaColumna2, vbSunday)
            For Each fila As DataGridViewRow In DataGridViewnrdisp2.Rows
                Select Case resultDia
                    Case "7"
                        fila.Cells(DiaColumna).Style.BackColor = Color.LightSeaGreen
                    Case "1"
                        fila.Cells(DiaColumna).Style.BackColor = Color.LightSeaGreen
                End Select
            Next

            For r = 0 To DataGridViewnrdisp2.Rows.Count - 1
                For c = 0 To DataGridViewnrdisp2.Columns.Count - 1
                    If DataGridViewnrdisp2.Rows(r).Cells(c).Value Is System.DBNull.Value Then
                        DataGridViewnrdisp2.Rows(r).Cells(c).Style.BackColor = Color.Red

                    End If
                Next
            Next


        Next

        ' This point is reached only when both fills succeed.
        Me.Cursor = Cursors.Default
        sqlconH3.Close()

    End Sub

    ''' <summary>
    ''' Keeps only the digits of strA and appends the control letter chosen by that number modulo
    ''' 23. Empty or whitespace-only input returns Nothing, and input without digits is read by Val
    ''' as 0, which yields just T.
    ''' </summary>
    Public Function CompruebaDNI(ByVal strA As String) As String
        Dim intRC As Integer
        Dim intPos As Integer
        Dim strDato As String
        Dim strCadena As String
        Dim strLetra As String

        strDato = Trim(strA)
        If Len(strDato) = 0 Then
            Exit Function
        End If

        strCadena = ""
        For intPos = 1 To Len(strA)
            If InStr("0123456789", Mid$(strA, intPos, 1)) Then
                strCadena = strCadena + Mid$(strA, intPos, 1)
            End If
        Next intPos
        strA = strCadena
        ' calculo del digito de desplazamiento
        Dim wSuma As Double = 0
        Dim wX As Double
        Dim wY As Double
        Dim wDato As Double

        Dim numero As Double = Val(strA)
        ' Because 24 leaves remainder 1 when divided by 23, the sum of the number's base-24 digits
        ' has the same remainder mod 23 as the number; the two lines after the loop reduce it to 0
        ' to 22.
        Do
            wX = Int(numero / 24)
            wY = numero - 24 * wX
            wSuma = wSuma + wY
            numero = wX
        Loop Until wX = 0
        wX = Int(wSuma / 23)
        wY = wSuma - 23 * wX
        ' The remainder plus one is the 1-based position in the letter table: 12345678 leaves 14,
        ' so position 15 gives Z and the result is 12345678Z.
        Return Trim(strA) + Mid("TRWAGMYFPDXBNJZSQVHLCKE", wY + 1, 1)
    End Function

    ''' <summary>
    ''' Uses the same letter calculation as CompruebaDNI, but a leading X, Y or Z counts as 0, 1 or
    ''' 2, and any other non-digit first character returns Nothing.
    ''' </summary>
    Public Function CompruebaNIF(ByVal strA As String) As String
        Dim intRC As Integer
        Dim intPos As Integer
        Dim strDato As String
        Dim strCadena As String
        Dim strLetra As String

        strDato = Trim(strA)
        If Len(strDato) = 0 Then
            Exit Function
        End If

        strCadena = ""
        If IsNumeric(Mid$(strA, 1, 1)) = False Then
            Select Case Mid$(strA, 1, 1)
                Case "X"
                    ' Replace with start 1 and count 1 changes only the first occurrence, which is
                    ' the leading letter, so X1234567 is read as 01234567, leaves 19 and gets L.
                    strA = Replace(strA, "X", "0", 1, 1)
                Case "Y"
                    strA = Replace(strA, "Y", "1", 1, 1)
                Case "Z"
                    strA = Replace(strA, "Z", "2", 1, 1)
                Case Else
                    Exit Function
            End Select

        End If
        For intPos = 1 To Len(strA)
            If InStr("0123456789", Mid$(strA, intPos, 1)) Then
                strCadena = strCadena + Mid$(strA, intPos, 1)
            End If
        Next intPos
        strA = strCadena
        ' calculo del digito de desplazamiento
        Dim wSuma As Double = 0
        Dim wX As Double
        Dim wY As Double
        Dim wDato As Double

        Dim numero As Double = Val(strA)
        Do
            wX = Int(numero / 24)
            wY = numero - 24 * wX
            wSuma = wSuma + wY
            numero = wX
        Loop Until wX = 0
        wX = Int(wSuma / 23)
        wY = wSuma - 23 * wX

        ' This takes the first 8 characters of the trimmed input rather than the digit string, so
        ' X1234567 returns X1234567L, and a 9-character input has its ninth character replaced by
        ' the computed letter.
        Return Mid$(strDato, 1, 8) + Mid("TRWAGMYFPDXBNJZSQVHLCKE", wY + 1, 1)
    End Function

    ''' <summary>
    ''' Checks for one letter from cadena, seven digits, and a control part taken from position 9 to
    ''' the end, which must equal the computed digit or letter exactly.
    ''' </summary>
    Public Function Verificar_CIF(ByVal valor As String) As Boolean

        Dim suma As Integer
        Dim primerdigito, regular, control1, control2 As String
        Dim cadena As String = "ABCDEFGHKLMPQSX"

        'Paso a mayúsculas
        valor = UCase(valor)

        'Validamos el formato
        If Len(valor) < 9 Then Return False
        ' A length below 9 or non-numeric positions 2 to 8 return False before any digit is
        ' converted.
        If Not IsNumeric(Mid(valor, 2, 7)) Then Return False

        ' Validamos y guardamos el primer dígito
        primerdigito = Mid(valor, 1, 1)
        ' Aislamos los dígitos intermedios
        regular = Mid(valor, 2, 7)
        ' Aislamos el carácter de control
        control1 = Mid(valor, 9)

        ' Validamos el primer dígito
        If InStr(cadena, primerdigito) = 0 Then Return False

        ' Calculamos la suma de los dígitos pares
        For i = 1 To 7
            ' Even positions add their digit, and odd positions double it and add the two digits
            ' of the product. For 5881850 this gives 1+8+7+1+7+5+0 = 29, and the complement is (10
            ' - 9) mod 10 = 1.
            If i Mod 2 = 0 Then
                suma += CInt(Mid(regular, i, 1))
            Else
                Dim temp As Integer = CInt(Mid(regular, i, 1)) * 2
                suma += temp \ 10 + temp Mod 10
            End If
        Next

        ' Calculamos el complemento de la suma
        suma = (10 - (suma Mod 10)) Mod 10

        ' Formateamos el carácter de control
        Select Case primerdigito
            Case "K", "P", "Q", "S"
                suma += 64
                control2 = If(suma = 64, "J", Chr(suma))
            Case "X"
                ' CompruebaNIF receives only the seven digits, so it returns those 7 characters
                ' plus the letter, and position 8 is that letter.
                control2 = Mid(CompruebaNIF(regular), 8, 1)
            Case Else
                ' Other first letters compare against the digit as one-character text, so with
                ' digits 5881850 the ninth character must be 1.
                control2 = suma
        End Select

        ' Retornamos el resultado de la comparación
        If control1 = control2 Then Return True Else Return False

    End Function

    ''' <summary>
    ''' Runs while this form is closing and looks for controls in Principal's FlowLayoutBotones
    ''' whose Text is Cambio Habitaciones.
    ''' </summary>
    Private Sub CambioHabitaciones_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing
        For Each ctrl As Control In Principal.FlowLayoutBotones.Controls
            If ctrl.Text = "Cambio Habitaciones" Then
                ctrl.Dispose()

            End If
        Next
    End Sub

    ''' <summary>
    ''' Runs the same button scan, then closes and disposes the form; Close raises Closing, so the
    ''' handler above scans the panel again.
    ''' </summary>
    Private Sub PictureBox1_Click_1(sender As Object, e As EventArgs) Handles PictureBox1.Click
        For Each ctrl As Control In Principal.FlowLayoutBotones.Controls
            If ctrl.Text = "Cambio Habitaciones" Then
                ctrl.Dispose()

            End If
        Next
        Me.Close()
        Me.Dispose()
    End Sub


    Private Sub DataGridViewNRdisp_MouseDown(sender As Object, e As MouseEventArgs) Handles DataGridViewNRdisp.MouseDown
        ' Only the right button opens the add menu; Cursor.Position is in screen coordinates,
        ' which is what Show expects.
        If e.Button = MouseButtons.Right Then
            ContextMenuañadir.Show(Cursor.Position)

        End If
    End Sub

    ''' <summary>
    ''' The summary view's lines are removed from the booking through their own menu.
    ''' </summary>
    Private Sub DataGridViewreservas2_MouseDown(sender As Object, e As MouseEventArgs) Handles DataGridViewreservas2.MouseDown
        ' Other buttons are ignored, and the menu opens at the pointer's screen position.
        If e.Button = MouseButtons.Right Then
            ContextMenueliminar2.Show(Cursor.Position)
        End If
    End Sub

End Class
