' Builds two room-availability grids for the stay between the start and end pickers, and checks
' Spanish identity numbers. When the end date changes, the handler makes one column per night and
' adds filters from the room-feature checkboxes. It then runs two PIVOT queries on a single
' connection: one fills DataGridViewNRdisp with nightly prices and the other fills
' DataGridViewnrdisp2 with free-room counts. Both grids get weekend and empty-cell colouring.
' CompruebaDNI and CompruebaNIF compute the check letter with a mod-23 table, and Verificar_CIF
' checks a CIF control character, calling CompruebaNIF for the X prefix.
Imports System.Data.SqlClient
Imports System.Text.RegularExpressions
Imports System.Windows.Forms.VisualStyles.VisualStyleElement

Partial Public Class NuevaReserva2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Regenerates both availability grids whenever the end picker changes, using the start picker
    ''' as the first night and the night before the end date as the last.
    ''' </summary>
    Private Sub DateTimePickerNRFIN_ValueChanged(sender As Object, e As EventArgs) Handles DateTimePickerNRFINNR.ValueChanged
        ' Converting the Date to a string and keeping the first 10 characters drops the time part,
        ' so the comparison below is by calendar day; this relies on the culture's short date
        ' being 10 characters long.
        Dim fecha2 As Date = Mid(DateTimePickerNRFINNR.Value, 1, 10)
        Dim fecha3 As Date = Mid(DateTimePickerNRININR.Value, 1, 10)


        If fecha2 <= fecha3 Then
            ' Forces at least one night; assigning Value inside its own ValueChanged handler
            ' raises the event again, so the handler runs once more with the corrected end date.
            DateTimePickerNRFINNR.Value = DateTimePickerNRININR.Value.AddDays(+1).ToString("dd/MM/yyyy")
        End If


        ' The end date is the departure day, so the last night queried is the day before it.
        Dim fecha As Date = DateAdd("d", -1, Mid(DateTimePickerNRFINNR.Value, 1, 10))
        Dim fecha1 As Date = Mid(DateTimePickerNRININR.Value, 1, 10)
        Dim fechas As String = ""
        ' This is the number of nights minus one, which suits the inclusive loop below; for a
        ' start on the 10th and an end on the 13th, fecha is the 12th, the value is 2 and three
        ' columns are built.
        Dim numerofechas As Long = DateDiff(DateInterval.Day, fecha1, fecha)

        Dim fechascampos As String = ""

        For i = 0 To numerofechas

            Dim dia, mes, ano, dianombre As String
            dia = ""
            mes = ""
            ano = ""
            ' Each night becomes a ddMMyyyy key, matching the 'dia' value the SQL builds with
            ' CONCAT, so the PIVOT can find it.
            dia = DateTimePickerNRININR.Value.AddDays(i).ToString("dd")
            mes = DateTimePickerNRININR.Value.AddDays(i).ToString("MM")
            ano = DateTimePickerNRININR.Value.AddDays(i).ToString("yyyy")
            dianombre = dia + mes + ano

            If i = 0 Then
                fechas = "[" + dianombre + "]"
            Else
                fechas += ",[" + dianombre + "]"
            End If
            ' Aliases each pivot column with a D prefix, e.g. [10032024] becomes D10032024; the
            ' colouring loops later read the date back from that name.
            fechascampos = fechascampos + ",[" + dianombre + "] as D" + dianombre
        Next

        Dim RTresrefoma, RTWC, RTsupl, RTsillas, RTvisCrz As String
        RTresrefoma = ""
        RTWC = ""
        RTsupl = ""
        RTsillas = ""
        RTvisCrz = ""

        If CheckBoxresreforma.Checked = True Then
            RTresrefoma = " and HAREFORMADO = 'S'"
        Else
            RTresrefoma = ""
        End If

        If CheckBoxwcext.Checked = True Then
            RTWC = " and HAWC = 'N'"
        Else
            RTWC = ""
        End If
        ' Runs after the outside-WC check, so when both boxes are ticked this full-bathroom filter
        ' replaces the other one.
        If CheckBoxbañcomp.Checked = True Then
            RTWC = " and HAWC = 'S' and HALAVABO = 'S'"
        End If

        Dim RTespDob As String = ""
        Dim grupopivot2 As String = ""
        ' Each of these three features also adds a correlated condition to the room-count subquery
        ' and a GROUP BY column, so free rooms are counted only among rooms that share the
        ' feature.
        If CheckBoxconsup.Checked = True Then
            RTsupl = " and HASISUPLETORIA = 'S'"
            RTespDob = "  and HASISUPLETORIA = ha.HASISUPLETORIA"
            grupopivot2 = ",HASISUPLETORIA"
        Else
            RTsupl = ""

        End If

        Dim CRsillas As String = ""
        Dim grupopivot As String = ""

        If CheckBoxsilla.Checked = True Then
            RTsillas = " and HASILLARUEDAS = 'S'"
            CRsillas = "  and HASILLARUEDAS = ha.HASILLARUEDAS"
            grupopivot = ",HASILLARUEDAS"
        Else
            RTsillas = ""

        End If

        Dim CRvista As String = ""
        Dim grupopivot3 As String = ""

        If CheckBoxviscrz.Checked = True Then
            RTvisCrz = " and HAVISTACRUZ = 'S'"
            CRvista = "  and HAVISTACRUZ = ha.HAVISTACRUZ"
            grupopivot3 = ",HAVISTACRUZ"
        Else
            RTvisCrz = ""

        End If

        Dim cn As New SqlConnection(CadenaConexionPrivaviaH)
        ' Any exception from Open is swallowed; success is judged by the connection state checked
        ' next.
        Try
            cn.Open()
        Catch ex As Exception
        End Try

        If cn.State = ConnectionState.Open Then

        Else
            MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        ' Empties the rows of the table currently bound to the price grid before unbinding it, so
        ' the old values disappear from the grid even if the new query fails.
        dtLimpia = CType(DataGridViewNRdisp.DataSource, DataTable)
        If dtLimpia IsNot Nothing Then
            dtLimpia.Rows.Clear()
        End If

        DataGridViewNRdisp.DataSource = Nothing

        ' codigo joins a two-digit room type, a two-digit bed type and the capacity, e.g. type 3,
        ' bed 12, capacity 2 gives 03122. The HAVING keeps a room-type/bed/capacity/date group
        ' only when the matching rooms with HAESTADO <= 2, minus that date's booking-detail rows,
        ' leave more than zero. The PIVOT puts the highest price per night under each night
        ' column, and nights with no kept group come back NULL.
        Dim Sentencia As String = "SELECT  case CAST(HATIPOHABITACION AS varchar)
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
        end + CAST(HACAPACIDAD AS varchar) as codigo,CHNOMBRE + ' - ' + TCNOMBRECAMA + ' - Pax ' + CAST(HACAPACIDAD AS varchar)  as Tipo_habitación " + fechascampos + "
        FROM (SELECT CHNOMBRE ,TCNOMBRECAMA ,HACAPACIDAD, FPPRECIO,CONCAT(format(day(FPFECHA),'00'), format(month(FPFECHA),'00'), CAST(year(FPFECHA) AS VARCHAR)) as dia ,HATIPOHABITACION,HAIDCAMA
        FROM FECHASCONPRECIO 
        right join HABITACIONES ha on HANUMEROHAB = FPNUMHABIT  
        right join TIPOHABITACION on CHID = HATIPOHABITACION  
        right join TIPOCAMA on TCID = HAIDCAMA 
        where (FPFECHA >= '" & Mid(DateTimePickerNRININR.Value, 1, 10) & "' and FPFECHA <= '" & fecha & "') and FPBLOQUEADA = 0 AND HABLOQUEADA = 0
        " + RTresrefoma + RTWC + RTsupl + RTsillas + " " + RTvisCrz + " 
        group by TCNOMBRECAMA,HATIPOHABITACION,HAIDCAMA,HACAPACIDAD,FPFECHA,CHNOMBRE,FPPRECIO  " + grupopivot3 + " " + grupopivot2 + " " + grupopivot + "
        having (select COUNT (*)  FROM SHERCOGESTIONHOTEL.dbo.HABITACIONES 
  where HAESTADO <= 2 and HACAPACIDAD = ha.HACAPACIDAD and HATIPOHABITACION = ha.HATIPOHABITACION and HAIDCAMA = ha.HAIDCAMA  " + CRvista + " " + RTespDob + " " + CRsillas + "
  group by HATIPOHABITACION,HAIDCAMA,HACAPACIDAD)
   - isnull((SELECT    COUNT(DRESFECHA)
  FROM SHERCOGESTIONHOTEL.dbo.DETALLERESERVAS
  where   ha.HATIPOHABITACION = DRESTIPOHAB and ha.HAIDCAMA = DRESTIPOCAMA
  and DRESFECHA = FPFECHA
  group by DRESFECHA, DRESTIPOHAB,DRESTIPOCAMA),0)  > 0) AS Origen  
        PIVOT ( max(FPPRECIO) FOR dia IN (" & fechas & ")) AS Pivotdia  
        order by Tipo_habitación"


        Dim cmd2 As New SqlCommand(Sentencia, cn)
        Dim da2 As New SqlDataAdapter(cmd2)
        Dim dt2 As New DataTable


        Try
            da2.Fill(dt2)
        Catch ex As Exception
            MsgBox("NO SE HA PODIDO RECUPERAR LAS HABITACIONES DISPONIBLES POR PRECIO", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly) 'Muestra un mensaje si da error
            Me.Cursor = Cursors.Default
            cn.Close()
            Exit Sub
        End Try

        DataGridViewNRdisp.DataSource = dt2
        ' Columns 0 and 1 are codigo and Tipo_habitación, kept visible while the night columns
        ' scroll.
        DataGridViewNRdisp.Columns(0).Frozen = True
        DataGridViewNRdisp.Columns(1).Frozen = True
        Dim counterc As Integer = DataGridViewNRdisp.ColumnCount
        For i As Integer = 2 To counterc - 1
            Dim nombrecolumna As String = DataGridViewNRdisp.Columns(i).Name
            ' Pulls dd, MM and yyyy back out of a name such as D10032024; the rebuilt dd/MM/yyyy
            ' string is parsed by Weekday in the current culture.
            Dim dia = Mid(nombrecolumna, 2, 2)
            Dim mes = Mid(nombrecolumna, 4, 2)
            Dim ano = Mid(nombrecolumna, 6, 4)
            Dim diacompleto As String = dia + "/" + mes + "/" + ano
            ' With Sunday as the first day, 1 is Sunday and 7 is Saturday, so both cases below
            ' shade weekend columns.
            Dim nombredelda As Integer = Weekday(diacompleto, FirstDayOfWeek.Sunday)
            For Each row As DataGridViewRow In DataGridViewNRdisp.Rows
                Select Case nombredelda
                    Case "7"
                        row.Cells(nombrecolumna).Style.BackColor = Color.LightSeaGreen
                    Case "1"
                        row.Cells(nombrecolumna).Style.BackColor = Color.LightSeaGreen
                End Select
            Next
            ' fin prueba colores por semana
            For j As Integer = 0 To DataGridViewNRdisp.Rows.Count - 1
                For k As Integer = 0 To DataGridViewNRdisp.Columns.Count - 1
                    ' This full-grid scan sits inside the column loop, so it repeats for every
                    ' night column; because it comes after the weekend shading, an empty weekend
                    ' cell ends up red.
                    If DataGridViewNRdisp.Rows(j).Cells(k).Value Is DBNull.Value Then
                        DataGridViewNRdisp.Rows(j).Cells(k).Style.BackColor = Color.Red
                    End If
                Next
            Next

        Next

        ' Same codigo, labels, filters and HAVING as the price query, but the inner select
        ' computes 'total' (matching rooms minus that date's bookings) with inner joins, and the
        ' PIVOT shows that count per night instead of a price.
        Sentencia = "SELECT  case CAST(HATIPOHABITACION AS varchar)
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
        end + CAST(HACAPACIDAD AS varchar) as codigo,CHNOMBRE + ' - ' + TCNOMBRECAMA + ' - Pax ' + CAST(HACAPACIDAD AS varchar)  as Tipo_habitación " + fechascampos + "
        FROM (
		 select 
  (select COUNT (*)  FROM SHERCOGESTIONHOTEL.dbo.HABITACIONES 
  where HAESTADO <= 2 and HACAPACIDAD = ha.HACAPACIDAD and HATIPOHABITACION = ha.HATIPOHABITACION and HAIDCAMA = ha.HAIDCAMA " + CRvista + " " + RTespDob + " " + CRsillas + "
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
  where HAESTADO <= 2 and (FPFECHA >= '" & Mid(DateTimePickerNRININR.Value, 1, 10) & "' and FPFECHA <= '" & fecha & "') and FPBLOQUEADA = 0 AND HABLOQUEADA = 0
  " + RTresrefoma + RTWC + RTsupl + RTsillas + RTvisCrz + "
  group by TCNOMBRECAMA,HATIPOHABITACION,HAIDCAMA,HACAPACIDAD,FPFECHA,CHNOMBRE,FPPRECIO " + grupopivot3 + " " + grupopivot2 + " " + grupopivot + "
  having (select COUNT (*)  FROM SHERCOGESTIONHOTEL.dbo.HABITACIONES 
  where HAESTADO <= 2 and HACAPACIDAD = ha.HACAPACIDAD and HATIPOHABITACION = ha.HATIPOHABITACION and HAIDCAMA = ha.HAIDCAMA " + CRvista + " " + RTespDob + " " + CRsillas + "
  group by HATIPOHABITACION,HAIDCAMA,HACAPACIDAD" + grupopivot3 + " " + grupopivot2 + " " + grupopivot + ")
   - isnull((SELECT    COUNT(DRESFECHA)
  FROM SHERCOGESTIONHOTEL.dbo.DETALLERESERVAS
  where   ha.HATIPOHABITACION = DRESTIPOHAB and ha.HAIDCAMA = DRESTIPOCAMA
  and DRESFECHA = FPFECHA
  group by DRESFECHA, DRESTIPOHAB,DRESTIPOCAMA),0)  > 0) AS Origen  
        PIVOT ( max(total) FOR dia IN (" & fechas & ")) AS Pivotdia  
        order by Tipo_habitación"

        Dim cmd21 As New SqlCommand(Sentencia, cn)
        Dim da21 As New SqlDataAdapter(cmd21)
        Dim dt21 As New DataTable


        Try
            da21.Fill(dt21)
        Catch ex As Exception
            MsgBox("NO SE HA PODIDO RECUPERAR LAS HABITACIONES DISPONIBLES POR CANTIDAD", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly) 'Muestra un mensaje si da error
            Me.Cursor = Cursors.Default
            cn.Close()
            Exit Sub
        End Try

        ' Applies the same freezing, weekend shading and empty-cell colouring as the price grid,
        ' this time to the count grid.
        DataGridViewnrdisp2.DataSource = dt21
        DataGridViewnrdisp2.Columns(0).Frozen = True
        DataGridViewnrdisp2.Columns(1).Frozen = True
        Dim counterc2 As Integer = DataGridViewnrdisp2.ColumnCount
        For i As Integer = 2 To counterc2 - 1
            Dim nombrecolumna As String = DataGridViewnrdisp2.Columns(i).Name
            Dim dia = Mid(nombrecolumna, 2, 2)
            Dim mes = Mid(nombrecolumna, 4, 2)
            Dim ano = Mid(nombrecolumna, 6, 4)
            Dim diacompleto As String = dia + "/" + mes + "/" + ano
            Dim nombredelda As Integer = Weekday(diacompleto, FirstDayOfWeek.Sunday)
            For Each row As DataGridViewRow In DataGridViewnrdisp2.Rows
                Select Case nombredelda
                    Case "7"
                        row.Cells(nombrecolumna).Style.BackColor = Color.LightSeaGreen
                    Case "1"
                        row.Cells(nombrecolumna).Style.BackColor = Color.LightSeaGreen
                End Select
            Next
            ' fin prueba colores por semana
            For j As Integer = 0 To DataGridViewnrdisp2.Rows.Count - 1
                For k As Integer = 0 To DataGridViewnrdisp2.Columns.Count - 1
                    If DataGridViewnrdisp2.Rows(j).Cells(k).Value Is DBNull.Value Then
                        DataGridViewnrdisp2.Rows(j).Cells(k).Style.BackColor = Color.Red
                    End If
                Next
            Next

        Next

        ' Both grids are filled at this point; the cursor is reset and the connection closed here,
        ' just as on each error exit above.
        Me.Cursor = Cursors.Default
        cn.Close()

    End Sub
    ''' <summary>
    ''' Returns the digits of strA followed by the DNI check letter. Every non-digit is dropped, so
    ''' a string that already ends in a letter gets it recomputed, and one with no digits yields
    ''' "T".
    ''' </summary>
    Public Function CompruebaDNI(strA As String) As String

        Dim TX As String
        TX = Trim(strA)
        ' Blank or whitespace-only input leaves the function without setting a value, so the
        ' caller gets Nothing.
        If Len(TX) = 0 Then
            Exit Function
        End If

        Dim NUMERO As Double
        Dim strLetraDNI As String
        Dim RESTO As Double
        Dim SUMA As Double
        Dim MULTI As Double

        Dim TirarCadena As String = ""
        For i = 1 To Len(strA)
            If InStr("0123456789", Mid(strA, i, 1)) Then
                TirarCadena = TirarCadena + (Mid(strA, i, 1))
            End If
        Next
        strA = TirarCadena

        SUMA = 0
        NUMERO = Val(strA)
        ' Adds up the base-24 digits of the number; since 24 leaves remainder 1 when divided by
        ' 23, that sum has the same remainder mod 23 as the number itself.
        Do
            MULTI = Int(NUMERO / 24)
            RESTO = NUMERO - (24 * MULTI)
            SUMA = SUMA + RESTO
            NUMERO = MULTI
        Loop Until MULTI = 0
        MULTI = Int(SUMA / 23)
        RESTO = SUMA - (23 * MULTI)
        ' The remainder picks a letter from the table using a 1-based index, e.g. 12345678 mod 23
        ' = 14 gives the 15th letter, Z.
        strLetraDNI = Trim(strA) + Mid("TRWAGMYFPDXBNJZSQVHLCKE", RESTO + 1, 1)

        Return strLetraDNI
    End Function

    ''' <summary>
    ''' Like CompruebaDNI, but it accepts a leading X, Y or Z and returns the first eight characters
    ''' of the trimmed input with the computed letter appended.
    ''' </summary>
    Public Function CompruebaNIF(strA As String) As String
        Dim TX As String
        TX = Trim(strA)
        If Len(TX) = 0 Then
            Exit Function
        End If

        Dim strLetra As String
        Dim NUMERO As Double
        Dim strLetraDNI As String
        Dim RESTO As Double
        Dim SUMA As Double
        Dim MULTI As Double

        Dim TirarCadena As String = ""
        ' A leading X, Y or Z is replaced by 0, 1 or 2 before the calculation; the check is
        ' case-sensitive, so any other non-digit first character, lowercase ones included, returns
        ' Nothing.
        If Not IsNumeric(Mid$(strA, 1, 1)) Then
            strLetra = Mid$(strA, 1, 1)
            Select Case strLetra
                Case "X"
                    strA = Replace(strA, "X", "0", 1, 1)
                Case "Y"
                    strA = Replace(strA, "Y", "1", 1, 1)
                Case "Z"
                    strA = Replace(strA, "Z", "2", 1, 1)
                Case Else
                    Exit Function
            End Select
        End If
        For i = 1 To Len(strA)
            If InStr("0123456789", Mid(strA, i, 1)) Then
                TirarCadena = TirarCadena + (Mid(strA, i, 1))
            End If
        Next
        strA = TirarCadena

        SUMA = 0
        NUMERO = Val(strA)
        Do
            MULTI = Int(NUMERO / 24)
            RESTO = NUMERO - (24 * MULTI)
            SUMA = SUMA + RESTO
            NUMERO = MULTI
        Loop Until MULTI = 0
        MULTI = Int(SUMA / 23)
        RESTO = SUMA - (23 * MULTI)
        ' Keeps the original prefix letter in the output, e.g. X1234567 is computed as 01234567,
        ' whose remainder 19 gives L, and the result is X1234567L.
        strLetraDNI = Mid(TX, 1, 8) + Mid("TRWAGMYFPDXBNJZSQVHLCKE", RESTO + 1, 1)
        Return strLetraDNI
    End Function
    ''' <summary>
    ''' Returns True only when a string of at least nine characters has a valid first letter,
    ''' numeric characters 2–8 and a ninth-onward tail equal to the computed control; otherwise it
    ''' returns False.
    ''' </summary>
    Public Function Verificar_CIF(ByVal valor As String) As Boolean

        Dim relacion_letra As String = "ABCDEFGHKLMPQSX"
        valor = UCase(valor)
        Dim suma As Integer

        If Len(valor) >= 9 AndAlso IsNumeric(Mid(valor, 2, 7)) Then
            Dim letra As String = Mid(valor, 1, 1)
            Dim numeros As String = Mid(valor, 2, 7)
            ' Takes everything from the ninth character on, so input longer than nine characters
            ' compares its whole tail and will not match a one-character control.
            Dim control As String = Mid(valor, 9)
            Dim calculado As String
            Dim j As Integer


            If InStr(relacion_letra, letra) = 0 Then
                Return False
                'Si no es correcta la letra inicial, no continuamos
            End If

            'Calculamos los valores de las distintas posiciones del CIF
            For j = 1 To 7
                Dim liPar As Integer
                ' Digits in even positions are added as they are; digits in odd positions are
                ' doubled and their digits summed, e.g. 1234567 gives 2+2+6+4+1+6+5 = 26, so the
                ' control digit is (10 - 6) mod 10 = 4.
                If j Mod 2 = 0 Then
                    suma = suma + CInt(Mid(numeros, j, 1))

                Else
                    liPar = CInt(Mid(numeros, j, 1)) * 2
                    suma = suma + (liPar \ 10) + (liPar Mod 10)
                End If
            Next

            'Dependiendo del valor de la variable suma, sacamos el control
            suma = (10 - (suma Mod 10)) Mod 10

            If letra <> "K" AndAlso letra <> "P" AndAlso letra <> "Q" AndAlso letra <> "S" Then

                If letra = "X" Then
                    ' CompruebaNIF on the seven digits returns those digits plus the letter, so
                    ' character 8 is the mod-23 letter of the seven-digit number.
                    calculado = Mid(CompruebaNIF(numeros), 8, 1)
                Else
                    calculado = CStr(suma)
                End If

            Else

                ' This maps 1 to A, 2 to B and so on, and 0 to J.
                calculado = Mid("JABCDEFGHI", suma + 1, 1)

            End If

            ' For 1234567 the expected control is "4" for most letters, but "D" for K, P, Q or S.
            If control = calculado Then
                Return True
            Else
                Return False
            End If

        End If

    End Function
End Class
