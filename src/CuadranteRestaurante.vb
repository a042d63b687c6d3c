' A form that shows, for each room type, bed and capacity, a value per day of the chosen month,
' and can export that grid to an Excel sheet. On load, the year and month combos are set to the
' current date. Clicking the refresh picture builds a pivot query from the combo texts and runs it
' with integer year and month parameters. The result is bound to DataGridViewculibR, the day
' columns are sized, and a second query finds the headers to colour. The two checkboxes are kept
' mutually exclusive, and CheckBoxverdisp alone decides whether the grid shows free rooms or
' booked ones.
Imports System.Data.SqlClient
Imports System.Drawing.Color
Public Class CuadranteRestaurante
    ''' <summary>
    ''' These fields hold SQL filter fragments that the refresh handler rebuilds on every click.
    ''' They have no As clause, so they are typed Object and are late bound.
    ''' </summary>
    Private Cadena1cpM
    Private Cadena1cpA
    Private Cadena1cpM1
    Private Cadena1cpA1
    Private Cadena1cpA2
    Private Cadena1cpM2
    Private elmesdichoso
    ''' <summary>
    ''' Keeps the grid's previous DataSource, cast to a DataTable, so its rows can be cleared before
    ''' the next query fills a fresh table.
    ''' </summary>
    Dim dtLimpia As New DataTable

    Private Sub CuadranteRestaurante_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The year combo gets eight entries, from the current year minus one to the current year
        ' plus six. Its Text is set to the current year, which is read by the refresh handler.
        Dim fecha As Date = DateAndTime.Now()
        Dim mesactual As Integer = DateAndTime.Month(fecha)
        Dim anoactual As Integer = DateAndTime.Year(fecha)
        ComboBoxcpañooR.Text = anoactual
        ComboBoxcpañooR.Items.Add((anoactual - 1))
        ComboBoxcpañooR.Items.Add(anoactual)
        ComboBoxcpañooR.Items.Add(anoactual + 1)
        ComboBoxcpañooR.Items.Add(anoactual + 2)
        ComboBoxcpañooR.Items.Add(anoactual + 3)
        ComboBoxcpañooR.Items.Add(anoactual + 4)
        ComboBoxcpañooR.Items.Add(anoactual + 5)
        ComboBoxcpañooR.Items.Add(anoactual + 6)
        ' mesactual is an Integer compared with string literals, so each case label is converted
        ' to a number. The month names written here must match the names tested in the refresh
        ' handler exactly.
        Select Case mesactual
            Case "1"
                ComboBoxcpmesoR.Text = "ENERO"
            Case "2"
                ComboBoxcpmesoR.Text = "FEBRERO"
            Case "3"
                ComboBoxcpmesoR.Text = "MARZO"
            Case "4"
                ComboBoxcpmesoR.Text = "ABRIL"
            Case "5"
                ComboBoxcpmesoR.Text = "MAYO"
            Case "6"
                ComboBoxcpmesoR.Text = "JUNIO"
            Case "7"
                ComboBoxcpmesoR.Text = "JULIO"
            Case "8"
                ComboBoxcpmesoR.Text = "AGOSTO"
            Case "9"
                ComboBoxcpmesoR.Text = "SEPTIEMBRE"
            Case "10"
                ComboBoxcpmesoR.Text = "OCTUBRE"
            Case "11"
                ComboBoxcpmesoR.Text = "NOVIEMBRE"
            Case "12"
                ComboBoxcpmesoR.Text = "DICIEMBRE"
        End Select
    End Sub

    Private Sub PictureBoxactrecR_Click(sender As Object, e As EventArgs) Handles PictureBoxactrecR.Click
        Me.Cursor = Cursors.WaitCursor
        ' The year fragments are built straight from the combo text.
        Cadena1cpA1 = " YEAR(dia)='" & ComboBoxcpañooR.Text & "' "
        Cadena1cpA2 = " YEAR(DRESFECHAFIN2)='" & ComboBoxcpañooR.Text & "' "
        ' Starts at "1", so a month text that no case matches runs the query for January. In that
        ' case the two Cadena1cp month fragments keep whatever the previous click left in them.
        Dim mesnumero As String = "1"


        Select Case ComboBoxcpmesoR.Text
            Case "ENERO"
                mesnumero = "1"
                Cadena1cpM1 = " AND MONTH(DRESFECHAFIN) = '1'"
                Cadena1cpM = " AND MONTH(dia) = '1'"
            Case "FEBRERO"
                mesnumero = "2"
                Cadena1cpM1 = " AND MONTH(DRESFECHAFIN) = '2'"
                Cadena1cpM = " AND MONTH(dia) = '2'"
            Case "MARZO"
                mesnumero = "3"
                Cadena1cpM1 = " AND MONTH(DRESFECHAFIN) = '3'"
                Cadena1cpM = " AND MONTH(dia) = '3'"
            Case "ABRIL"
                mesnumero = "4"
                Cadena1cpM1 = " AND MONTH(DRESFECHAFIN) = '4'"
                Cadena1cpM = " AND MONTH(dia) = '4'"
            Case "MAYO"
                mesnumero = "5"
                Cadena1cpM1 = " AND MONTH(DRESFECHAFIN) = '5'"
                Cadena1cpM = " AND MONTH(dia) = '5'"
            Case "JUNIO"
                mesnumero = "6"
                Cadena1cpM1 = " AND MONTH(DRESFECHAFIN) = '6'"
                Cadena1cpM = " AND MONTH(dia) = '6'"
            Case "JULIO"
                mesnumero = "7"
                Cadena1cpM1 = " AND MONTH(DRESFECHAFIN) = '7'"
                Cadena1cpM = " AND MONTH(dia) = '7'"
            Case "AGOSTO"
                mesnumero = "8"
                Cadena1cpM1 = " AND MONTH(DRESFECHAFIN) = '8'"
                Cadena1cpM = " AND MONTH(dia) = '8'"
            Case "SEPTIEMBRE"
                mesnumero = "9"
                Cadena1cpM1 = " AND MONTH(DRESFECHAFIN) = '9'"
                Cadena1cpM = " AND MONTH(dia) = '9'"
            Case "OCTUBRE"
                mesnumero = "10"
                Cadena1cpM1 = " AND MONTH(DRESFECHAFIN) = '10'"
                Cadena1cpM = " AND MONTH(dia) = '10'"
            Case "NOVIEMBRE"
                mesnumero = "11"
                Cadena1cpM1 = " AND MONTH(DRESFECHAFIN) = '11'"
                Cadena1cpM = " AND MONTH(dia) = '11'"
            Case "DICIEMBRE"
                mesnumero = "12"
                Cadena1cpM1 = " AND MONTH(DRESFECHAFIN) = '12'"
                Cadena1cpM = " AND MONTH(dia) = '12'"
        End Select

        Cadena1cpM2 = " ((YEAR(dia)='" & ComboBoxcpañooR.Text & "'   AND MONTH(dia) = '" & mesnumero & "') and (YEAR(dia)='" & ComboBoxcpañooR.Text & "'   AND MONTH(dia) = '" & mesnumero & "'))"
        Dim cn As SqlConnection
        ' If Open throws, the exception is swallowed, and the State check below is what reports
        ' the failure and leaves the handler.
        cn = New SqlConnection(CadenaConexionPrivaviaH)
        Try
            cn.Open()
        Catch ex As Exception
        End Try
        If cn.State = ConnectionState.Open Then
        Else
            MsgBox("No se ha podido conectar al servidor", vbCritical)
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        ' Empties the table that is currently shown, so a failed reload below does not leave stale
        ' figures in the grid. On the first click the grid has no source, the cast yields Nothing
        ' and the clear is skipped.
        dtLimpia = DataGridViewculibR.DataSource
        If Not dtLimpia Is Nothing Then
            dtLimpia.Rows.Clear()

        End If
        Dim Total As String = ""
        Dim Mespasado As String = mesnumero
        Dim Anopasado As String = ComboBoxcpañooR.Text
        Dim ultimodia As Integer
        Try
            ' Validates the year and gives the number of day columns in one step. Non-numeric text
            ' or a year outside the range Date accepts throws, and the handler closes the
            ' connection and leaves. For example, February in a leap year gives 29.
            ultimodia = Date.DaysInMonth(ComboBoxcpañooR.Text, mesnumero)
        Catch ex As Exception
            MsgBox("El año no es válido", vbCritical)
            Me.Cursor = Cursors.Default
            cn.Close()
            Exit Sub
        End Try
        Dim Consulta As String = ""
        Dim campos As String = ""
        Dim numcolumnas As String = ""
        ' Builds two lists. campos is the PIVOT IN list "[1],[2],…,[n]", and numcolumnas is the
        ' select list ",[1] as D1,…,[n] as Dn". For a 30-day month the grid therefore gets columns
        ' D1 to D30. The numbers are not zero-padded, so they match day(FPFECHA) values, and the
        ' names are what the weekend loop below looks up.
        For i = 0 To ultimodia - 1
            Total = CStr(i + 1)
            Dim campodatetime As String = Total
            If i = 0 Then
                campos = "[" & Total & "]"

            Else
                campos = campos & ",[" & Total & "]"
            End If

            numcolumnas = numcolumnas & ",[" & Total & "] as D" & campodatetime
        Next
        Dim actividades As String = ""

        If CheckBoxverdisp.Checked Then
            ' Free-room query. For each type, bed, capacity and date, total is the count of rooms
            ' with HAESTADO <= 2 in that group, minus the reservation-detail rows for that type
            ' and bed on that date (ISNULL turns no bookings into 0). HAVING keeps only positive
            ' results, so a pivoted cell is NULL when nothing is free or when the date has no
            ' priced row. codigo left-pads the type and bed ids 1–9 with a zero and appends the
            ' capacity: type 3, bed 12, capacity 2 gives "03122".
            actividades = "SELECT  case CAST(HATIPOHABITACION AS varchar)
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
        end + CAST(HACAPACIDAD AS varchar) as codigo,CHNOMBRE + ' - ' + TCNOMBRECAMA + ' - Pax ' + CAST(HACAPACIDAD AS varchar)  as Tipo_habitación " & numcolumnas & "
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
  where HAESTADO <= 2 and (year(FPFECHA) = @anio and MONTH(FPFECHA) = @mes) and FPBLOQUEADA = 0
  group by TCNOMBRECAMA,HATIPOHABITACION,HAIDCAMA,HACAPACIDAD,FPFECHA,CHNOMBRE,FPPRECIO 
  having (select COUNT (*)  FROM SHERCOGESTIONHOTEL.dbo.HABITACIONES 
  where HAESTADO <= 2 and HACAPACIDAD = ha.HACAPACIDAD and HATIPOHABITACION = ha.HATIPOHABITACION and HAIDCAMA = ha.HAIDCAMA 
  group by HATIPOHABITACION,HAIDCAMA,HACAPACIDAD)
   - isnull((SELECT    COUNT(DRESFECHA)
  FROM SHERCOGESTIONHOTEL.dbo.DETALLERESERVAS
  where   ha.HATIPOHABITACION = DRESTIPOHAB and ha.HAIDCAMA = DRESTIPOCAMA
  and DRESFECHA = FPFECHA
  group by DRESFECHA, DRESTIPOHAB,DRESTIPOCAMA),0)  > 0) AS Origen  
        PIVOT ( max(total) FOR dia IN (" & campos & ")) AS Pivotdia  
        order by Tipo_habitación"


        Else
            ' Booked-room query. It has the same shape and output columns as the free-room query,
            ' but total is the count of reservation-detail rows for that type and bed on each
            ' date. Only dates with at least one booking are kept.
            actividades = "SELECT  case CAST(HATIPOHABITACION AS varchar)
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
        end + CAST(HACAPACIDAD AS varchar) as codigo,CHNOMBRE + ' - ' + TCNOMBRECAMA + ' - Pax ' + CAST(HACAPACIDAD AS varchar)  as Tipo_habitación " & numcolumnas & "
        FROM (
		 select 
        ( isnull((SELECT    COUNT(DRESFECHA)
        FROM SHERCOGESTIONHOTEL.dbo.DETALLERESERVAS
        where  ha.HATIPOHABITACION = DRESTIPOHAB and ha.HAIDCAMA = DRESTIPOCAMA
        and DRESFECHA = FPFECHA
        group by DRESFECHA, DRESTIPOHAB,DRESTIPOCAMA),0))
        as total, CHNOMBRE ,TCNOMBRECAMA,HATIPOHABITACION,HAIDCAMA,day(FPFECHA) as dia,HACAPACIDAD
        FROM FECHASCONPRECIO 
        inner join SHERCOGESTIONHOTEL.dbo.HABITACIONES ha on HATIPOHABITACION = FPTIPOHAB and FPTIPOCAMA = HAIDCAMA
        inner join TIPOCAMA on HAIDCAMA = TCID
        inner join TIPOHABITACION on HATIPOHABITACION = CHID
        where HAESTADO <= 2 and (year(FPFECHA) = @anio and MONTH(FPFECHA) = @mes) and FPBLOQUEADA = 0
        group by TCNOMBRECAMA,HATIPOHABITACION,HAIDCAMA,HACAPACIDAD,FPFECHA,CHNOMBRE,FPPRECIO 
        having ( isnull((SELECT    COUNT(DRESFECHA)
        FROM SHERCOGESTIONHOTEL.dbo.DETALLERESERVAS
        where  ha.HATIPOHABITACION = DRESTIPOHAB and ha.HAIDCAMA = DRESTIPOCAMA
        and DRESFECHA = FPFECHA
        group by DRESFECHA, DRESTIPOHAB,DRESTIPOCAMA),0))  > 0) AS Origen  
        PIVOT ( max(total) FOR dia IN (" & campos & ")) AS Pivotdia  
        order by Tipo_habitación"
        End If

        Dim mensaje As String = "SELECT 0 as nada,TCNOMBRECAMA,chnombre,0 as Dias,  [01] as Dia1,[02] as Dia2,[03] as Dia3,
        [04] as Dia4,[05] as Dia5,[06] as Dia6,[07] as Dia7,[08] as Dia8,[09] as Dia9,[10] as Dia10,  [11] as Dia11,[12] as Dia12,
        [13] as Dia13,  [14] as Dia14,[15] as Dia15,[16] as Dia16,[17] as Dia17,[18] as Dia18,[19] as Dia19,[20] as Dia20, 
        [21] as Dia21,[22] as Dia22,[23] as Dia23,  [24] as Dia24,[25] as Dia25,[26] as Dia26,[27] as Dia27,[28] as Dia28,[29] as Dia29,
        [30] as Dia30, [31] as Dia31

        from (SELECT  datepart(day,dia) as dia,TCNOMBRECAMA,chnombre,HANUMEROHAB
        FROM  HABITACIONES 
		inner join FECHAS on " & Cadena1cpA1 & " " & Cadena1cpM & " 
		
		inner join TIPOCAMA on TCID = HAIDCAMA
		inner join TIPOHABITACION on chid = HATIPOHABITACION
		where  HANUMEROHAB not in (SELECT  DRESHABITACION
        FROM  DETALLERESERVAS where  dia between  DRESFECHAINI and  DRESFECHAFIN2 )) f 

        PIVOT (count(HANUMEROHAB) for dia in ( [01], [02], [03], [04], [05], [06], [07], [08], [09], [10],
        [11], [12], [13], [14], [15], [16], [17], [18], [19], [20],
        [21], [22], [23], [24], [25], [26], [27], [28], [29], [30], [31] )) as pv2"

        ' Only the text chosen by the checkbox is executed. Year and month are passed as integer
        ' parameters, and the year text has already been proven numeric by DaysInMonth.
        Dim cmd As New SqlCommand(actividades, cn)
        cmd.Parameters.AddWithValue("@anio", CInt(Anopasado))
        cmd.Parameters.AddWithValue("@mes", CInt(Mespasado))
        Dim da As New SqlDataAdapter(cmd)
        Dim dt As New DataTable
        Try
            da.Fill(dt)
        Catch ex As Exception
            MsgBox("No se ha obtener la previsión", vbCritical)
            Me.Cursor = Cursors.Default
            cn.Close()
            Exit Sub
        End Try
        DataGridViewculibR.RowsDefaultCellStyle.BackColor = LightGray
        DataGridViewculibR.AlternatingRowsDefaultCellStyle.BackColor = White

        DataGridViewculibR.DataSource = dt

        ' Freezes codigo and Tipo_habitación so the row labels stay visible while scrolling across
        ' the day columns.
        DataGridViewculibR.Columns(0).Frozen = True
        DataGridViewculibR.Columns(1).Frozen = True
        ' The day columns sit at indexes 2 to ultimodia+1 because the first two columns are the
        ' labels; a 31-day month covers indexes 2 to 32. PIVOT returns every column listed in
        ' campos, so these indexes exist even when a day has no data.
        For i = 2 To ultimodia + 1
            DataGridViewculibR.Columns(i).Width = 35
            DataGridViewculibR.Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Next
        ' Picks the month's dates whose semana value is 6 or 7.
        Dim finde As String = "SELECT dia,semana FROM SHERCOGESTIONHOTEL.dbo.FECHAS
        where year(dia) = @anio and MONTH(dia) = @mes and semana in (6,7)
        order by dia"

        Dim cmdfi As New SqlCommand(finde, cn)
        cmdfi.Parameters.AddWithValue("@anio", CInt(Anopasado))
        cmdfi.Parameters.AddWithValue("@mes", CInt(mesnumero))
        Dim dafi As New SqlDataAdapter(cmdfi)
        Dim dtfi As New DataTable
        Try
            dafi.Fill(dtfi)
        Catch ex As Exception
            MsgBox("No se ha obtener las fechas", vbCritical)
            Me.Cursor = Cursors.Default
            cn.Close()
            Exit Sub
        End Try

        ' For each weekend date, the grid column named "D" plus the day number gets a salmon
        ' header.
        For j = 0 To dtfi.Rows.Count - 1
            ' Takes the first two characters of the date's string form as the day number. This
            ' relies on that string beginning with a two-digit day, so "05/…" gives 5 and selects
            ' column D5.
            Dim dia As Integer = Mid(Convert.ToString(dtfi.Rows(j)("dia")), 1, 2)
            Dim diamas As String = "D" & dia
            For Each column As DataGridViewColumn In DataGridViewculibR.Columns
                If column.Name = diamas Then
                    column.HeaderCell.Style.BackColor = LightSalmon
                End If
            Next
        Next

        Me.Cursor = Cursors.Default
        cn.Close()
    End Sub
    ''' <summary>
    ''' Removes the "Cuadrante Por Tipo" button from the main form's button strip and then disposes
    ''' and closes this form, so the grid and its data are gone after exit.
    ''' </summary>
    Private Sub PictureBoxsalrec_Click(sender As Object, e As EventArgs) Handles PictureBoxsalrec.Click
        For Each ctl As Control In Principal.FlowLayoutBotones.Controls
            If ctl.Text = "Cuadrante Por Tipo" Then
                ctl.Dispose()
            End If
        Next
        Me.Dispose()
        Me.Close()
    End Sub

    Private Sub PictureBox1CCLIR_Click(sender As Object, e As EventArgs) Handles PictureBox1CCLIR.Click
        Me.Cursor = Cursors.WaitCursor
        'AHORA EXPORTAMOS A EXCEL LO EXISTENTE
        Dim ApExcel As Microsoft.Office.Interop.Excel.Application
        ' Each click starts a new Excel instance with a new workbook, and a worksheet is added to
        ' it.
        ApExcel = New Microsoft.Office.Interop.Excel.Application
        Dim libro As Microsoft.Office.Interop.Excel.Workbook
        Dim hoja As Microsoft.Office.Interop.Excel.Worksheet
        'creamos una libro
        libro = ApExcel.Workbooks.Add()
        hoja = libro.Worksheets.Add()

        'declaramos variables para recorrer el datagridview origen 
        '(lo que se recorre siempre, nunca se modifica)
        Dim NumColumnas As Integer = Me.DataGridViewculibR.ColumnCount
        Dim NumFilas As Integer = Me.DataGridViewculibR.RowCount
        'variables para recorrer el hojaExcel destino 
        Dim FilaH As Integer = 1
        'Hacemos un for para recorrer todos los registros existentes en el DataGrid 
        'y los exportamos registro a registro a la hojaExcel
        For i As Integer = 1 To NumColumnas Step 1
            'no traeremos las columnas que tengan su propiedad Visible en false del 
            'DatagridView de origen
            If DataGridViewculibR.Columns(i - 1).Visible Then
                'la cabecera se traera que ponga lo que ponga en el DatagridView de 
                'origen (no necesariamente el de la base de datos)
                hoja.Cells.Item(7, FilaH) = DataGridViewculibR.Columns(i - 1).HeaderText.ToString
                hoja.Cells.Item(7, FilaH).Interior.Color = System.Drawing.ColorTranslator.ToOle(LightSeaGreen)
                hoja.Cells.Item(7, FilaH).Font.Bold = True
                FilaH = FilaH + 1
            End If
        Next

        Dim ColH As Integer = 1

        'el corzao del programa, recoremos los registros del dataGrid y los
        'vamos llevando hacia la hojaExcel
        For i As Integer = 0 To NumFilas - 1 Step 1
            For j As Integer = 0 To NumColumnas - 1 Step 1
                If DataGridViewculibR.Columns(j).Visible Then
                    hoja.Cells.Item(i + 8, ColH) = DataGridViewculibR.Rows(i).Cells(j).Value
                    ColH = ColH + 1
                End If
            Next
            'el contador de la hojaExcel ahora lo ponemos a cero
            ColH = 1
        Next
        hoja.Rows.Item(7).Font.Bold = 1 '//1 negrita
        hoja.Rows.Item(7).HorizontalAlignment = 3 '//3 centrado
        hoja.Columns.AutoFit()

        Dim shape1 As Object = hoja.Cells(1, 1)
        Dim left As Double = shape1.Offset(0, 1).Left - shape1.Left
        Dim X As Single = shape1.Left + left / 2 - 120
        If X < 1 Then X = 1
        Dim top As Double = shape1.Offset(1, 0).Top - shape1.Top
        Dim Y As Single = shape1.Top + top / 2 - 77.5
        If Y < 1 Then Y = 1

        ' The title goes in cell D4 at 24 points. Wrapping is off, so the text spills into the
        ' cells to its right instead of widening column D.
        With hoja.Cells(4, 4)
            .Font.Bold = True
            .Font.Size = 24
            .WrapText = False
        End With
        hoja.Cells(4, 4).value = "Listado ocupación por tipo"
        ' AddPicture needs a file path, so the embedded logo resource is first saved as logo.PNG
        ' in the application's startup folder, overwriting any earlier copy. The picture is then
        ' placed 5 points from the top-left corner at 100 by 80 points, in the area above the
        ' header row.
        Dim logo As String = System.IO.Path.Combine(Application.StartupPath, "logo.PNG")
        My.Resources.Logo.Save(logo)
        hoja.Shapes.AddPicture(logo, Microsoft.Office.Core.MsoTriState.msoCTrue, Microsoft.Office.Core.MsoTriState.msoCTrue, 5, 5, 100, 80)

        ' Shows the workbook to the user and leaves it open and unsaved. Clearing the references
        ' only drops this form's hold on the Excel objects.
        ApExcel.Application.Visible = True
        hoja = Nothing
        libro = Nothing
        ApExcel = Nothing

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Sets the other checkbox to the opposite state. That fires the other handler, which sets this
    ''' box to the value it already has, so no further event is raised. After any click exactly one
    ''' of the two boxes is checked.
    ''' </summary>
    Private Sub CheckBoxverdisp_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxverdisp.CheckedChanged
        If CheckBoxverdisp.Checked() = True Then
            CheckBoxverocup.Checked = False
        Else
            CheckBoxverocup.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Mirrors the handler above, so whichever box the user changes, the other always takes the
    ''' opposite state.
    ''' </summary>
    Private Sub CheckBoxverocup_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxverocup.CheckedChanged
        If CheckBoxverocup.Checked() = True Then
            CheckBoxverdisp.Checked = False
        Else
            CheckBoxverdisp.Checked = True
        End If
    End Sub
End Class
