' Builds a month grid of room availability or occupancy, grouped by room type, bed type and
' capacity, from the hotel database, and can export that grid to a new Excel workbook. The year
' and month picked on load drive a click handler. It builds one pivot column per day of the month,
' runs one of two SQL queries depending on the checkbox pair, binds the result to
' DataGridViewculib and then colours the headers of certain days. The Excel export only reads what
' the grid currently shows, so it reflects the last refresh.
Imports System.Data.SqlClient
Imports System.Management


Imports System.IO
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports iTextSharp.text.html
Imports Excel = Microsoft.Office.Interop.Excel
Public Class CuadrantePorTipo
    ''' <summary>
    ''' Sets the defaults the refresh handler reads: the current year as text and the current month
    ''' as its upper-case Spanish name.
    ''' </summary>
    Private Sub CuadrantePorTipo_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim messemana As Integer = Month(DateTime.Now)
        Dim messemana2 As Integer = Year(DateTime.Now)

        ' The year list runs from last year to six years ahead, eight entries in all; for 2024 it
        ' holds 2023 through 2030.
        ComboBoxcpañoo.Text = messemana2
        ComboBoxcpañoo.Items.Add(messemana2 - 1)
        ComboBoxcpañoo.Items.Add(messemana2)
        ComboBoxcpañoo.Items.Add(messemana2 + 1)
        ComboBoxcpañoo.Items.Add(messemana2 + 2)
        ComboBoxcpañoo.Items.Add(messemana2 + 3)
        ComboBoxcpañoo.Items.Add(messemana2 + 4)
        ComboBoxcpañoo.Items.Add(messemana2 + 5)
        ComboBoxcpañoo.Items.Add(messemana2 + 6)
        ' The Integer month is compared with string literals through implicit conversion, so month
        ' 3 matches Case "3" and selects MARZO.
        Select Case messemana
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
    Dim Cadena1cpM, Cadena1cpA, Cadena1cpM1, Cadena1cpA1, Cadena1cpA2, Cadena1cpM2, elmesdichoso As Object
    ''' <summary>
    ''' Keeps a reference to the table that was last bound to the grid, so its rows can be emptied
    ''' before a new result replaces it.
    ''' </summary>
    Dim dtLimpia As New DataTable
    ''' <summary>
    ''' Refreshes the grid for the chosen year and month. The steps run in order: open the
    ''' connection, size the day columns, fill the pivot, format the grid, then colour the day
    ''' headers.
    ''' </summary>
    Private Sub PictureBoxactrec_Click(sender As Object, e As EventArgs) Handles PictureBoxactrec.Click
        Cursor = Cursors.WaitCursor

        Cadena1cpA1 = " YEAR(dia)='" & ComboBoxcpañoo.Text & "' "
        ' Defaults to January; any month text not in the list below leaves it at "1".
        Dim NumeroMes As String = "1"
        Cadena1cpA2 = " YEAR(DRESFECHAFIN2)='" & ComboBoxcpañoo.Text & "' "


        Select Case ComboBoxcpmeso.Text
            Case "ENERO"
                NumeroMes = "1"
                Cadena1cpM1 = " AND MONTH(DRESFECHAFIN) = '1'"
                Cadena1cpM = " AND MONTH(dia) = '1'"
            Case "FEBRERO"
                NumeroMes = "2"
                Cadena1cpM1 = " AND MONTH(DRESFECHAFIN) = '2'"
                Cadena1cpM = " AND MONTH(dia) = '2'"
            Case "MARZO"
                NumeroMes = "3"
                Cadena1cpM1 = " AND MONTH(DRESFECHAFIN) = '3'"
                Cadena1cpM = " AND MONTH(dia) = '3'"
            Case "ABRIL"
                NumeroMes = "4"
                Cadena1cpM1 = " AND MONTH(DRESFECHAFIN) = '4'"
                Cadena1cpM = " AND MONTH(dia) = '4'"
            Case "MAYO"
                NumeroMes = "5"
                Cadena1cpM1 = " AND MONTH(DRESFECHAFIN) = '5'"
                Cadena1cpM = " AND MONTH(dia) = '5'"
            Case "JUNIO"
                NumeroMes = "6"
                Cadena1cpM1 = " AND MONTH(DRESFECHAFIN) = '6'"
                Cadena1cpM = " AND MONTH(dia) = '6'"
            Case "JULIO"
                NumeroMes = "7"
                Cadena1cpM1 = " AND MONTH(DRESFECHAFIN) = '7'"
                Cadena1cpM = " AND MONTH(dia) = '7'"
            Case "AGOSTO"
                NumeroMes = "8"
                Cadena1cpM1 = " AND MONTH(DRESFECHAFIN) = '8'"
                Cadena1cpM = " AND MONTH(dia) = '8'"
            Case "SEPTIEMBRE"
                NumeroMes = "9"
                Cadena1cpM1 = " AND MONTH(DRESFECHAFIN) = '9'"
                Cadena1cpM = " AND MONTH(dia) = '9'"
            Case "OCTUBRE"
                NumeroMes = "10"
                Cadena1cpM1 = " AND MONTH(DRESFECHAFIN) = '10'"
                Cadena1cpM = " AND MONTH(dia) = '10'"
            Case "NOVIEMBRE"
                NumeroMes = "11"
                Cadena1cpM1 = " AND MONTH(DRESFECHAFIN) = '11'"
                Cadena1cpM = " AND MONTH(dia) = '11'"
            Case "DICIEMBRE"
                NumeroMes = "12"
                Cadena1cpM1 = " AND MONTH(DRESFECHAFIN) = '12'"
                Cadena1cpM = " AND MONTH(dia) = '12'"
        End Select

        Cadena1cpM2 = " ((YEAR(dia)='" & ComboBoxcpañoo.Text & "'   AND MONTH(dia) = '" & NumeroMes & "') and (YEAR(dia)='" & ComboBoxcpañoo.Text & "'   AND MONTH(dia) = '" & NumeroMes & "'))"
        ' A failed Open is swallowed here and detected through the connection state just below.
        ' That check is what stops the handler before any query runs.
        Dim cn As New SqlConnection(LasVariables.CadenaConexionPrivaviaH)
        Try
            cn.Open()
        Catch ex As Exception
        End Try
        If cn.State = ConnectionState.Open Then

        Else
            MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        ' Every Exit Sub inside this block still goes through Finally, so the connection is closed
        ' on each early return.
        Try
        ' DataSource is Nothing on the first refresh, hence the guard before clearing rows.
        dtLimpia = DataGridViewculib.DataSource
        If dtLimpia IsNot Nothing Then dtLimpia.Rows.Clear()
        Dim CorS As String = ""
        Dim MesAcalcular As String = NumeroMes
        Dim AñoAcalcular As String = ComboBoxcpañoo.Text
        Dim DiasDelMes As Integer
        Try
            ' The year text is implicitly converted to Integer. Non-numeric or out-of-range text
            ' throws, and the handler stops with a message. For example, year 2024 and month 2
            ' give 29.
            DiasDelMes = DateTime.DaysInMonth(ComboBoxcpañoo.Text, NumeroMes)
        Catch ex As Exception
            MsgBox("El año no es válido", MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try
        ' COLUMNAS becomes the PIVOT IN list and COLUMNAS2 the SELECT list. For a 3-day month they
        ' are "[1],[2],[3]" and ",[1] as D1,[2] as D2,[3] as D3". The leading comma in COLUMNAS2
        ' joins it after Tipo_habitación. The D aliases are the column names searched for later
        ' when colouring headers.
        Dim COLUMNAS As String = ""
        Dim COLUMNAS2 As String = ""
        For Numdia As Integer = 0 To (DiasDelMes - 1)
            CorS = Numdia + 1
            Dim h As String = CorS
            If Numdia = 0 Then
                COLUMNAS = "[" & CorS & "]"
            Else
                COLUMNAS = COLUMNAS & ",[" & CorS & "]"
            End If
            COLUMNAS2 = COLUMNAS2 & ",[" & CorS & "] " & "as D" & h

        Next


        Dim Cadenaselect As String = ""
        ' Availability mode. For each priced, unblocked date, total is the count of rooms with
        ' HAESTADO <= 2 and the same type, bed and capacity, minus the reservation lines for that
        ' date, type and bed (0 when there are none). HAVING keeps only totals above zero, so a
        ' day with none left shows an empty cell after the pivot. codigo pads one-digit type and
        ' bed ids with a leading zero and appends capacity. For example, type 3, bed 12 and
        ' capacity 2 give "03122".
        If CheckBoxverdisp.Checked = True Then
            Cadenaselect = "SELECT  case CAST(HATIPOHABITACION AS varchar)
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
        end + CAST(HACAPACIDAD AS varchar) as codigo,CHNOMBRE + ' - ' + TCNOMBRECAMA + ' - Pax ' + CAST(HACAPACIDAD AS varchar)  as Tipo_habitación " & COLUMNAS2 & "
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
        PIVOT ( max(total) FOR dia IN (" & COLUMNAS & ")) AS Pivotdia  
        order by Tipo_habitación"
        Else
            ' Occupancy mode. total is the count of reservation lines for the date, type and bed.
            ' Only days with at least one such line are kept, and the rest show empty after the
            ' pivot.
            Cadenaselect = "SELECT  case CAST(HATIPOHABITACION AS varchar)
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
        end + CAST(HACAPACIDAD AS varchar) as codigo,CHNOMBRE + ' - ' + TCNOMBRECAMA + ' - Pax ' + CAST(HACAPACIDAD AS varchar)  as Tipo_habitación " & COLUMNAS2 & "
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
        PIVOT ( max(total) FOR dia IN (" & COLUMNAS & ")) AS Pivotdia  
        order by Tipo_habitación"
        End If

        Dim cmds = New SqlCommand(Cadenaselect, cn)
        ' The year and month are passed as parameters. Only the column lists come from string
        ' building, and those are pure day numbers.
        cmds.Parameters.AddWithValue("@anio", CInt(AñoAcalcular))
        cmds.Parameters.AddWithValue("@mes", CInt(MesAcalcular))
        Dim dtas = New SqlDataAdapter(cmds)
        Dim dts As New DataTable
        Try
            dtas.Fill(dts)
        Catch ex As Exception
            MsgBox("No se ha obtener la previsión", MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try
        ' Rows alternate light grey and white.
        DataGridViewculib.RowsDefaultCellStyle.BackColor = Color.LightGray
        DataGridViewculib.AlternatingRowsDefaultCellStyle.BackColor = Color.White
        DataGridViewculib.DataSource = dts
        ' Columns 0 and 1 (codigo and Tipo_habitación) stay in place when scrolling sideways. The
        ' day columns start at index 2. The PIVOT IN list always produces every day of the month,
        ' so indices 2 to DiasDelMes+1 exist even when a day has no data.
        DataGridViewculib.Columns(0).Frozen = True
        DataGridViewculib.Columns(1).Frozen = True
        For numdia As Integer = 2 To DiasDelMes + 1
            DataGridViewculib.Columns(numdia).Width = 35
            DataGridViewculib.Columns(numdia).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Next

        ' Fetches the days of the month whose semana value is 6 or 7, the days whose headers are
        ' highlighted below.
        Dim cmdpeti = "SELECT dia,semana FROM SHERCOGESTIONHOTEL.dbo.FECHAS
        where year(dia) = @anio and MONTH(dia) = @mes and semana in (6,7)
        order by dia"


        Dim cmdpet = New SqlCommand(cmdpeti, cn)
        cmdpet.Parameters.AddWithValue("@anio", CInt(ComboBoxcpañoo.Text))
        cmdpet.Parameters.AddWithValue("@mes", CInt(NumeroMes))
        Dim dtapt = New SqlDataAdapter(cmdpet)
        Dim dtpt As New DataTable
        Try
            dtapt.Fill(dtpt)
        Catch ex As Exception
            MsgBox("No se ha obtener las fechas", MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try
        For i As Integer = 0 To dtpt.Rows.Count - 1
            ' Takes the first two characters of the date's text form as the day number. This
            ' assumes the text begins with a two-digit day, as in "07/03/2024 0:00:00", which
            ' yields 7 and header D7.
            Dim Dianumero As Integer = CInt(Mid(Convert.ToString(dtpt.Rows(i)("dia")), 1, 2))
            Dim diamas As String = "D" & Dianumero
            ' Only the header cell's style changes; the data cells of that day keep the row
            ' colours.
            For Each column As DataGridViewColumn In DataGridViewculib.Columns
                If column.Name = diamas Then
                    column.HeaderCell.Style.BackColor = Color.LightSalmon
                End If
            Next

        Next

        Me.Cursor = Cursors.Default
        Finally
            cn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Removes the button captioned "Cuadrante Por Tipo" from the main form's button panel, then
    ''' disposes and closes this form.
    ''' </summary>
    Private Sub PictureBoxsalrec_Click(sender As Object, e As EventArgs) Handles PictureBoxsalrec.Click
        For Each ctrl As Windows.Forms.Control In Principal.FlowLayoutBotones.Controls
            If ctrl.Text = "Cuadrante Por Tipo" Then
                ctrl.Dispose()
            End If
        Next
        Dispose()
        Close()
    End Sub

    ''' <summary>
    ''' Copies the visible grid into a new Excel worksheet and hands the open workbook to the user
    ''' without saving it.
    ''' </summary>
    Private Sub PictureBox1CCLI_Click(sender As Object, e As EventArgs) Handles PictureBox1CCLI.Click
        Cursor = Cursors.WaitCursor

        Dim aplicacion As Microsoft.Office.Interop.Excel.Application
        Dim libros_trabajo As Microsoft.Office.Interop.Excel.Workbook
        Dim hoja_trabajo As Microsoft.Office.Interop.Excel.Worksheet
        'Creamos el objeto  
        aplicacion = New Microsoft.Office.Interop.Excel.Application
        libros_trabajo = aplicacion.Workbooks.Add
        'Añadimos el libro  
        hoja_trabajo = libros_trabajo.Worksheets.Add()
        'Añadimos la hoja de trabajo   
        Dim fila, columna As Integer
        Dim NumeroColumnas As Integer
        Dim NumeroFilas As Integer
        'Almacenaremos el numero de columnas   
        NumeroColumnas = DataGridViewculib.ColumnCount
        'Almacenaremos el numero de filas   
        NumeroFilas = DataGridViewculib.RowCount
        'Cargamos los titulos (información de las cabeceras)   

        columna = 1
        ' Headers go on row 7 and only visible columns are written, so Excel columns stay
        ' contiguous when a grid column is hidden.
        For i = 1 To NumeroColumnas
            If DataGridViewculib.Columns(i - 1).Visible = True Then
                hoja_trabajo.Cells(7, columna) = DataGridViewculib.Columns(i - 1).HeaderText.ToString
                hoja_trabajo.Cells(7, columna).Interior.Color = ColorTranslator.ToOle(Color.LightSeaGreen)
                hoja_trabajo.Cells(7, columna).Font.Bold = True
                columna = columna + 1

            End If
        Next

        'Almacenamos la información ordenada   
        fila = 1

        ' Data rows start at sheet row 8, directly under the headers. Despite its name, fila is
        ' the Excel column counter and is reset to 1 for each grid row. Cell values are written as
        ' they are, so empty pivot cells stay blank.
        For m = 0 To NumeroFilas - 1
            For o = 0 To NumeroColumnas - 1
                If DataGridViewculib.Columns(o).Visible = True Then
                    hoja_trabajo.Cells(m + 8, fila) = DataGridViewculib.Rows(m).Cells(o).Value
                    fila = fila + 1
                    'empezamos a cargar las columnas en las celdas posteriormente   
                End If
            Next o
            fila = 1
            'reiniciamos el valor de las fila a 1, para que cargue nuevamente el ciclo for  
        Next m
        ' AutoFit runs after all values are written, so widths account for the data as well as the
        ' headers.
        hoja_trabajo.Rows.Item(7).Font.Bold = 1
        hoja_trabajo.Rows.Item(7).HorizontalAlignment = 3
        hoja_trabajo.Columns.AutoFit()
        Dim EntroAQUI As Object = hoja_trabajo.Cells(1, 1)
        Dim AnchodelaLCelda As Double = EntroAQUI.Offset(0, 1).Left - EntroAQUI.Left
        Dim ListadoAncho As Single = EntroAQUI.Left + (AnchodelaLCelda / 2) + 120
        If ListadoAncho < 1 Then ListadoAncho = 1
        Dim AltodelaLCelda As Double = EntroAQUI.Offset(1, 0).Top - EntroAQUI.Top
        Dim ListadoAlto As Single = EntroAQUI.Top + (AltodelaLCelda / 2) + 77.5
        If ListadoAlto < 1 Then ListadoAlto = 1
        ' The title goes in cell D4, clear of the logo placed at the top-left corner.
        With hoja_trabajo.Cells(4, 4)
            .Font.Bold = True
            .Font.Size = 24
            .WrapText = False
        End With
        hoja_trabajo.Cells(4, 4).value = "Listado ocupación por tipo"
        Dim ruta As String = IO.Path.Combine(Application.StartupPath, "logo.PNG")
        ' The embedded logo resource is written to the application folder, overwriting any
        ' existing logo.PNG, because AddPicture needs a file path.
        My.Resources.Logo.Save(ruta)
        ' The picture is linked and saved with the document, placed 5 points from the sheet's
        ' top-left corner and sized 100 by 80 points.
        hoja_trabajo.Shapes.AddPicture(ruta, Microsoft.Office.Core.MsoTriState.msoCTrue, Microsoft.Office.Core.MsoTriState.msoCTrue, 5, 5, 100, 80)
        ' Excel is shown only after everything is filled in. The local references are then
        ' dropped, and the workbook remains open in Excel for the user to save.
        aplicacion.Application.Visible = True
        hoja_trabajo = Nothing
        libros_trabajo = Nothing
        aplicacion = Nothing
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Keeps the two checkboxes opposite each other. Setting the other box raises its handler,
    ''' which assigns this box the value it already has, so no further event fires and the exchange
    ''' stops. Only CheckBoxverdisp is read when choosing the query.
    ''' </summary>
    Private Sub CheckBoxverdisp_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxverdisp.CheckedChanged
        If CheckBoxverdisp.Checked = True Then
            CheckBoxverocup.Checked = False

        Else
            CheckBoxverocup.Checked = True

        End If
    End Sub

    ''' <summary>
    ''' Mirror of the handler above. Unchecking occupancy turns availability on, and checking it
    ''' turns availability off.
    ''' </summary>
    Private Sub CheckBoxverocup_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxverocup.CheckedChanged
        If CheckBoxverocup.Checked = True Then
            CheckBoxverdisp.Checked = False

        Else
            CheckBoxverdisp.Checked = True

        End If
    End Sub
End Class
