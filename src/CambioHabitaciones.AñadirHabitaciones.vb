' Adds one or more rooms of a single chosen room type to reservation ca3idreserva for the day
' columns selected in DataGridViewNRdisp, then reloads every grid on the form. The click handler
' first validates the selection and the prices, then asks how many rooms to add. It checks each
' selected day against the free-room counts in DataGridViewnrdisp2, which an earlier run of this
' same handler filled. For each requested room it reads the next sub-reservation number and
' inserts one detail row and one trace row per selected day. It then rebuilds the reservation
' summaries and the price and availability pivots, whose day columns are named D followed by
' ddMMyyyy, and finally realigns detail-row dates with their reservation.
Imports System.Data.SqlClient
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports System.Management

Partial Public Class CambioHabitaciones
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs the whole add-rooms flow on the menu click. Each validation failure shows a message and
    ''' leaves with Exit Sub, and nothing is written before the connection opens. Failures after the
    ''' inserts begin also exit, and rows already inserted stay in place because no transaction
    ''' wraps the inserts.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem1.Click
        ' tihab and nrdisp end up holding the type name (column 1) and the code (column 0) of the
        ' row the selected price cells belong to. secsp holds the name of whoever authorises a
        ' free stay, and the insert loop reuses it so the question is asked at most once.
        Dim tihab As String = ""
        Dim nrdisp As String = ""
        Dim col As Integer
        Dim fila As Integer
        ' filaant keeps the row of the previous selected cell so cells from two rows can be
        ' rejected. It starts at 0, and the test below only fires once a row above 0 has been
        ' recorded.
        Dim filaant As Integer = 0
        Dim secsp As String = ""
        Try
            Dim precio2 As Double
            Dim vervidrta As Integer = 0
            ' Cells are visited in the grid's SelectedCells order. Columns 0 and 1 hold the code
            ' and the type name, and every later column holds one day's price.
            If DataGridViewNRdisp.SelectedCells.Count > 0 Then
                For Each dataGridViewCell As DataGridViewCell In DataGridViewNRdisp.SelectedCells
                    fila = dataGridViewCell.RowIndex
                    If Not fila = filaant And filaant > 0 Then
                        MsgBox("Selecciona solo un tipo de habitación a la vez")
                        Exit Sub
                    End If
                    filaant = fila
                    col = dataGridViewCell.ColumnIndex
                    ' vervidrta records that the code cell has been seen. A selected type-name
                    ' cell is therefore tolerated only when the row's code cell came earlier in
                    ' the enumeration.
                    If col = 0 Then
                        vervidrta = 1
                    End If
                    If col = 1 And vervidrta = 0 Then
                        MsgBox("Selecciona solo los precios de los dias que quieras añadir a la reserva. Pincha en ver precios")
                        Exit Sub
                    End If
                    ' Only day columns (index 2 and up) are checked as prices. CDbl throws on text
                    ' or an empty cell, and the Catch below turns that into the bad-price message.
                    If col = 1 Or col = 0 Then
                    Else
                        precio2 = CDbl(dataGridViewCell.Value)
                        ' Accepted prices run from 0 to 999 inclusive: 120 passes and 1000 is
                        ' rejected.
                        If precio2 < 0 Or precio2 > 999 Or Len(precio2) = 0 Then
                            If col <> 0 Then
                                MsgBox("El precio está mal puesto.")
                                Exit Sub
                            End If
                        End If
                        ' A zero price with the invitation box ticked counts as a free stay and
                        ' needs an authoriser name of at least three characters. Once secsp is
                        ' filled, the question is not repeated for later zero-priced cells.
                        If precio2 = 0 And secsp = "" And CheckBoxinvitacionMR.Checked = True Then
                            secsp = InputBox("¿Quien autoriza esta invitación")
                            If Len(secsp) < 3 Then
                                MsgBox("No se ha puesto quien lo autoriza. Operación cancelada")
                                Exit Sub
                            End If
                        End If
                        ' Both values are read from the row rather than the cell, so after the
                        ' loop they describe the single row that all selected cells share.
                        tihab = DataGridViewNRdisp.Rows(fila).Cells(1).Value
                        nrdisp = DataGridViewNRdisp.Rows(fila).Cells(0).Value
                    End If
                Next
            Else
                MsgBox("No se ha seleccionado ninguna celda.")
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox("Hay una celda con el precio mal puesto.")
            Exit Sub
        End Try
        Dim cantresmodhab As Integer = 0
        Try
            ' CInt throws on non-numeric text and on a cancelled prompt, which returns an empty
            ' string; the Catch then cancels the operation.
            cantresmodhab = CInt(InputBox("¿cuantas habitaciones quieres reservar de este tipo: " & tihab))

        Catch ex As Exception
            MsgBox("Cantidad no valida. Operación cancelada")
            Exit Sub
        End Try

        ' The number of rooms must be between 1 and 50.
        If cantresmodhab < 1 Or cantresmodhab > 50 Then
            MsgBox("Cantidad no valida. Operación cancelada")
            Exit Sub
        End If
        Dim numcolumnas2grid As Integer = DataGridViewnrdisp2.ColumnCount
        Dim cantlib As Integer = 0
        Dim dataGridViewColumn2 As String = ""
        ' Availability check: for each selected day column, this finds the DataGridViewnrdisp2 row
        ' whose codigo equals nrdisp and reads that day's free-room count. If the requested
        ' quantity exceeds the count on any day, nothing is inserted; for example, asking for 3
        ' rooms stops here when a day shows 2 free.
        For Each dataGridViewCell As DataGridViewCell In DataGridViewNRdisp.SelectedCells
            Dim index3 As Integer = DataGridViewNRdisp.Columns(dataGridViewCell.ColumnIndex).Index
            If index3 < 2 Then
            Else
                dataGridViewColumn2 = DataGridViewNRdisp.Columns(dataGridViewCell.ColumnIndex).Name
                For Each Row2 As DataGridViewRow In DataGridViewnrdisp2.Rows
                    If Row2.Cells("codigo").Value = nrdisp Then

                        ' The two grids are matched by column index, so a day must sit at the same
                        ' position in both grids. The name comparison skips the check when the
                        ' layouts differ.
                        If DataGridViewNRdisp.Columns(dataGridViewCell.ColumnIndex).Name = DataGridViewnrdisp2.Columns(dataGridViewCell.ColumnIndex).Name Then
                            Try
                                ' An empty cell fails CInt and becomes 0, so any request for that
                                ' day is refused.
                                cantlib = CInt(Row2.Cells(DataGridViewnrdisp2.Columns(dataGridViewCell.ColumnIndex).Name).Value)
                            Catch ex As Exception
                                cantlib = 0
                            End Try


                            If cantresmodhab > cantlib Then
                                MsgBox("No hay suficientes habitaciones de este tipo libres para las fechas seleccionadas. Pincha en ver disponibilidad para ver las que tienes libres")
                                Exit Sub
                            End If
                        End If
                    End If
                Next
            End If
        Next
        ' invitado is stored in DRES2VERCRUZ and turns "S" when CheckBoxviscrzMR is ticked.
        ' gretira is stored in DRESINVITADO.
        Dim invitado As String = "N"
        Dim supcr As Double = 0
        Dim gretira As String = "0"
        If CheckBoxviscrzMR.Checked = True Then
            ' OrElse short-circuits, so CDbl only runs on numeric text. The supplement must lie
            ' between 0 and 99, and it is later added to the price of every inserted night.
            If Not IsNumeric(TextBoxcantcruz.Text.Trim) OrElse CDbl(TextBoxcantcruz.Text.Trim) < 0 OrElse CDbl(TextBoxcantcruz.Text.Trim) > 99 Then
                MsgBox("El suplemento de la cruz no es valido")
                Exit Sub
            End If
            supcr = TextBoxcantcruz.Text.Trim
            invitado = "S"
        End If
        Dim gcuna As Integer = 0
        If CheckBoxcunaMR.Checked = True Then
            ' The combo text is converted implicitly to Integer. gcuna, gsup and gusored stay 0
            ' when their boxes are unticked.
            gcuna = ComboBoxcuna.Text
        End If

        Dim gsup As Integer = 0
        If CheckBoxconsupMR.Checked = True Then
            gsup = ComboBoxsup.Text
        End If

        Dim gsilla As String = "N"
        If CheckBoxsillaMR.Checked = True Then
            gsilla = "S"
        End If
        ' When gusored is 0, the insert loop replaces it with the capacity taken from the room
        ' code. With CheckBoxusoredMR unticked, that capacity is stored in both DRUSOREDUCIDO and
        ' DRESPAXREAL.
        Dim gusored As Integer = 0
        If CheckBoxusoredMR.Checked = True Then
            gusored = ComboBoxUSORED.Text
        End If
        ' This one connection serves every command below, and the Using block disposes it on every
        ' exit, including each Exit Sub.
        Using conex As New SqlConnection(CadenaConexionPrivaviaH)
        conex.Open()
        ' A State value of 1 equals ConnectionState.Open.
        If conex.State = 1 Then
        Else
            MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical)
            Exit Sub
        End If

        Dim gfechareserva As String = ""
        Dim gfechacambio As String = ""
        Dim chinew As String = ""
        Dim detinew As Integer = 0
        Dim cantidinserts As Integer = 0
        For Each dataGridViewCell As DataGridViewCell In DataGridViewNRdisp.SelectedCells
            Dim index3 As Integer = DataGridViewNRdisp.Columns(dataGridViewCell.ColumnIndex).Index
            If index3 < 2 Then
            Else
                If detinew = 0 Then
                    Dim datagridcolumn = DataGridViewNRdisp.Columns(dataGridViewCell.ColumnIndex).Name

                    gfechacambio = Mid(datagridcolumn, 2, 2) & "/" & Mid(datagridcolumn, 4, 2) & "/" & Mid(datagridcolumn, 6, 4)
                    Dim fecha5 As Date = CDate(gfechacambio)

                    gfechareserva = CStr(DateAdd("d", -1, fecha5))
                    gfechareserva = Mid(gfechareserva, 1, 10)
                End If
                detinew = detinew + 1
                Dim datagridcolumn2 = DataGridViewNRdisp.Columns(dataGridViewCell.ColumnIndex).Name

                chinew = Mid(datagridcolumn2, 2, 2) & "/" & Mid(datagridcolumn2, 4, 2) & "/" & Mid(datagridcolumn2, 6, 4)
            End If
        Next

        Dim detacuante As Integer = 0
        ' Each pass adds one room: the room gets its own sub-reservation number and one detail row
        ' per selected day. For example, 2 rooms over 3 selected nights insert 6 detail rows and 6
        ' trace rows.
        For k = 1 To cantresmodhab
            ' The maximum is read again on every pass, so the second room sees the first room's
            ' rows already inserted. With existing sub-reservations up to 4, two rooms get 5 and
            ' 6.
            Dim sube4 = "select max(DRES2SUBRES) + 1 as subreserva from DETALLERESERVAS where DRESIDRESERVA = @idreserva"
            Dim abc8 As New SqlCommand(sube4, conex)
            abc8.Parameters.AddWithValue("@idreserva", CStr(ca3idreserva))
            Dim dat4 As New SqlDataAdapter(abc8)
            Dim dt4 As New DataTable
            abc8.CommandTimeout = 100
            Try
                dat4.Fill(dt4)
            Catch a As Exception
                MsgBox("No se ha podido buscar el primer numero libre de subreserva" & vbLf & a.Message, MsgBoxStyle.Critical)
                Cursor = Cursors.Default
                Exit Sub
            End Try
            Dim subre As Integer
            Try
                ' If the reservation has no detail rows, MAX returns NULL and Convert.ToString
                ' gives an empty string. The implicit conversion to Integer then throws, and subre
                ' falls back to 0.
                subre = Convert.ToString(dt4.Rows(0)("subreserva"))
            Catch ex As Exception
                subre = 0
            End Try
            For Each dataGridViewCell As DataGridViewCell In DataGridViewNRdisp.SelectedCells
                Dim index3 As Integer = DataGridViewNRdisp.Columns(dataGridViewCell.ColumnIndex).Index
                If index3 < 2 Then
                Else
                    fila = dataGridViewCell.RowIndex
                    ' The row and column checks repeat those of the first loop over the same
                    ' selection, with filaant carried over from it.
                    If Not fila = filaant And filaant > 0 Then
                        MsgBox("Selecciona solo un tipo de habitación a la vez")
                        Exit Sub
                    End If
                    filaant = fila
                    col = dataGridViewCell.ColumnIndex
                    If col < 2 Then
                        MsgBox("Selecciona solo los precios de los dias que quieras añadir a la reserva. pincha en ver precios")
                        Exit Sub
                    End If

                    Dim precio As Double
                    precio = CDbl(dataGridViewCell.Value)
                    ' Asks only if the validation loop did not already obtain a name.
                    If precio = 0 And secsp = "" And CheckBoxinvitacionMR.Checked = True Then
                        secsp = InputBox("¿Quien autoriza esta invitación")
                        If Len(secsp) < 3 Then
                            MsgBox("No se ha puesto quien lo autoriza. Operación cancelada")
                            Exit Sub
                        End If
                    End If
                    ' Once gretira is set to "1" it is not reset, so it applies to every later day
                    ' and room in this click.
                    If precio = 0 And CheckBoxinvitacionMR.Checked = True Then
                        gretira = "1"
                    End If

                    tihab = DataGridViewNRdisp.Rows(fila).Cells(1).Value
                    nrdisp = DataGridViewNRdisp.Rows(fila).Cells(0).Value
                    Dim col2 As String = dataGridViewCell.ColumnIndex
                    ' The availability code is two digits of room type, two of bed type and one of
                    ' capacity. For example, codigo 03122 gives room type 3, bed type 12 and
                    ' capacity 2.
                    Dim tihab2 As Integer = Mid(nrdisp, 1, 2)
                    Dim ticama As Integer = Mid(nrdisp, 3, 2)
                    Dim pax As Integer = Mid(nrdisp, 5, 1)
                    Dim datagridcolumn = DataGridViewNRdisp.Columns(dataGridViewCell.ColumnIndex).Name
                    ' Day column names are D followed by ddMMyyyy. Mid skips the D and rebuilds
                    ' the date as dd/mm/yyyy text, which goes to the server as a string parameter.
                    Dim gfecha As String = Mid(datagridcolumn, 2, 2) & "/" & Mid(datagridcolumn, 4, 2) & "/" & Mid(datagridcolumn, 6, 4)

                    ' The cross-view supplement is added to every night: a price of 80 with a
                    ' supplement of 10 is stored as 90.
                    precio = precio + supcr
                    ' gusored is set once, from the capacity, and then kept, because it is no
                    ' longer 0 on later passes.
                    If gusored = CDbl("0") Then
                        gusored = pax
                    End If
                    ' fechafinadd1 is the day before the reservation's end. The first 10
                    ' characters of each date string are taken as its date part.
                    Dim fechafinadd1 As Date = DateAdd("d", -1, Mid(CStr(ca3fechafin), 1, 10))
                    Dim fechaini As Date = CDate(Mid(CStr(ca3fechaini), 1, 10))
                    Dim fechafin As Date = CDate(Mid(CStr(ca3fechafin), 1, 10))
                    Dim insertadd As Object = "insert into SHERCOGESTIONHOTEL.dbo.DETALLERESERVAS (DRESIDRESERVA ,DRESFECHA,DRESTIPOHAB,DRESTIPOCAMA
                ,DRESPRECIO,DRESSUPCRUZ,DRESINVITADO,DRESQUIENINVITA,DRESCUNA,DRESSUPLETORIA,DRUSOREDUCIDO,DRES2CANTIDAD,DRESFECHAINI,DRESFECHAFIN,DRESFECHAFIN2,DRES2VERCRUZ,DRES2SUBRES,DRESPAXREAL,dressilla) 
                values (@idreserva,@fecha,@tipohab,@tipocama,@precio
                ,@supcruz,@invitado,@quieninvita,@cuna,@supletoria,@usoreducido,@cantidad,@fechaini,@fechafin
                ,@fechafin2,@vercruz,@subres,@paxreal,@silla)"
                    ' Every value is passed through CStr, so the server converts the text to each
                    ' column's type.
                    Dim abc5 As New SqlCommand(insertadd, conex)
                    abc5.Parameters.AddWithValue("@idreserva", CStr(ca3idreserva))
                    abc5.Parameters.AddWithValue("@fecha", gfecha)
                    abc5.Parameters.AddWithValue("@tipohab", CStr(tihab2))
                    abc5.Parameters.AddWithValue("@tipocama", CStr(ticama))
                    abc5.Parameters.AddWithValue("@precio", CStr(precio))
                    abc5.Parameters.AddWithValue("@supcruz", CStr(supcr))
                    abc5.Parameters.AddWithValue("@invitado", gretira)
                    abc5.Parameters.AddWithValue("@quieninvita", secsp)
                    abc5.Parameters.AddWithValue("@cuna", CStr(gcuna))
                    abc5.Parameters.AddWithValue("@supletoria", CStr(gsup))
                    abc5.Parameters.AddWithValue("@usoreducido", CStr(gusored))
                    ' Every detail row stores the total number of rooms requested in this click,
                    ' not 1.
                    abc5.Parameters.AddWithValue("@cantidad", CStr(cantresmodhab))
                    abc5.Parameters.AddWithValue("@fechaini", CStr(fechaini))
                    abc5.Parameters.AddWithValue("@fechafin", CStr(fechafin))
                    abc5.Parameters.AddWithValue("@fechafin2", CStr(fechafinadd1))
                    abc5.Parameters.AddWithValue("@vercruz", invitado)
                    ' All day rows of one room share the same subre, which groups them into one
                    ' sub-reservation.
                    abc5.Parameters.AddWithValue("@subres", CStr(subre))
                    abc5.Parameters.AddWithValue("@paxreal", CStr(gusored))
                    abc5.Parameters.AddWithValue("@silla", gsilla)
                    Dim dat5 As New SqlDataAdapter(abc5)
                    Dim dt5 As New DataTable
                    abc5.CommandTimeout = 100
                    Try
                        ' Fill is what executes the INSERT. On failure the handler exits, and the
                        ' rows of earlier days and rooms stay written.
                        dat5.Fill(dt5)
                    Catch a As Exception
                        MsgBox("No se ha podido reservar el nº de reserva" & vbLf & a.Message, MsgBoxStyle.Critical)
                        Cursor = Cursors.Default
                        Exit Sub
                    End Try
                    ' One trace row with action 19 is written for each inserted detail row, naming
                    ' the room and bed type codes.
                    Dim inserttraza As Object = "insert into trazas (TZFECHA,TZEMPLEADO,TZRESERVA,TZIDACCION,TZOBSERVACION)
                        values (@fecha,@empleado,@idreserva,19,
                        @observacion)"
                    Dim abc7 As New SqlCommand(inserttraza, conex)
                    ' The trace time is the local clock sent as text.
                    abc7.Parameters.AddWithValue("@fecha", CStr(DateTime.Now))
                    abc7.Parameters.AddWithValue("@empleado", CStr(UsuarioActivo))
                    abc7.Parameters.AddWithValue("@idreserva", CStr(ca3idreserva))
                    abc7.Parameters.AddWithValue("@observacion", "Añadido tipo de habitación " & tihab2 & "-" & ticama)
                    Dim dat7 As New SqlDataAdapter(abc7)
                    Dim dt7 As New DataTable
                    abc7.CommandTimeout = 100
                    Try
                        dat7.Fill(dt7)
                    Catch a As Exception
                        MsgBox("No se ha podido añadir la traza" & vbLf & a.Message, MsgBoxStyle.Critical)
                        Cursor = Cursors.Default
                        Exit Sub
                    End Try

                End If
            Next

            detacuante = 1
        Next
        ' Rebuilds the day-column lists for the pivots, one entry per day starting at
        ' ca3fechainih, with the count measured from ca3fechaini to ca3hfechafin2. camposunion
        ' feeds the PIVOT IN list as [ddMMyyyy], and camposunion2 selects each day as DddMMyyyy.
        ' When the difference is 2 days, i runs from 0 to 2 and each list gets three entries.
        Dim fechafinal2 As Date = ca3hfechafin2
        Dim camposunion As String = ""
        Dim numdiasreserva3 As Long = DateDiff(DateInterval.Day, ca3fechaini, fechafinal2)
        Dim camposunion2 As String = ""
        For i = 0 To numdiasreserva3
            Dim dd As String = ""
            Dim mm As String = ""
            Dim yy As String = ""
            dd = ca3fechainih.AddDays(i).ToString("dd")
            mm = ca3fechainih.AddDays(i).ToString("MM")
            yy = ca3fechainih.AddDays(i).ToString("yyyy")
            Dim tomadia As String = dd & mm & yy
            If i = 0 Then
                camposunion = "[" & tomadia & "]"
            Else
                camposunion = camposunion & ",[" & tomadia & "]"
            End If
            camposunion2 = camposunion2 & ",[" & tomadia & "]" & " as D" & tomadia
        Next
        Dim sqlconsultadiacon As Object
        ' Pivots this reservation's detail rows into one row per room type, bed type and extras
        ' combination, counting the rows for each day column. The CASE expressions zero-pad
        ' single-digit ids, so codigo keeps the two-digit layout the code above reads with Mid.
        sqlconsultadiacon = "SELECT  case CAST(DRESTIPOHAB AS varchar)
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
		,DRUSOREDUCIDO as UR,DRESINVITADO as IV,DRESPRECIO as Precio  " & camposunion2 & "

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
        PIVOT ( count(chk) FOR dia IN (" & camposunion & ")) AS Pivotdia  
        order by Tipo_habitación"

        ' The same @idreserva value serves both the outer query and the nested count.
        Dim abc As New SqlCommand(sqlconsultadiacon, conex)
        abc.Parameters.AddWithValue("@idreserva", CStr(ca3idreserva))
        Dim dat As New SqlDataAdapter(abc)
        Dim dt As New DataTable
        Try
            dat.Fill(dt)
        Catch a As Exception
            MsgBox("No se ha podido recuperar los tipo de habitación", MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try
        ' The first eight columns (the code, the type name and the extras flags) stay frozen while
        ' the day columns scroll.
        DataGridViewreservas.DataSource = dt
        DataGridViewreservas.Columns(0).Frozen = True
        DataGridViewreservas.Columns(1).Frozen = True
        DataGridViewreservas.Columns(2).Frozen = True
        DataGridViewreservas.Columns(3).Frozen = True
        DataGridViewreservas.Columns(4).Frozen = True
        DataGridViewreservas.Columns(5).Frozen = True
        DataGridViewreservas.Columns(6).Frozen = True
        DataGridViewreservas.Columns(7).Frozen = True
        ' Clears the room options so the next addition starts with none ticked.
        CheckBoxusoredMR.Checked = False
        CheckBoxconsupMR.Checked = False
        CheckBoxcunaMR.Checked = False
        CheckBoxsillaMR.Checked = False
        CheckBoxresreformaMR.Checked = False
        CheckBoxbañcompMR.Checked = False
        CheckBoxwcextMR.Checked = False
        CheckBoxviscrzMR.Checked = False

        For Each row As DataGridViewRow In DataGridViewreservas.Rows
            ' Zero flags are blanked so that only rooms with extras stand out in yellow.
            If row.Cells("Sp").Value = "0" Then
                row.Cells("Sp").Value = DBNull.Value
            Else
                row.Cells("Sp").Style.BackColor = Color.LightYellow
            End If
            If row.Cells("UR").Value = "0" Then
                row.Cells("UR").Value = DBNull.Value
            Else
                row.Cells("UR").Style.BackColor = Color.LightYellow
            End If
            If row.Cells("IV").Value = "0" Then
                row.Cells("IV").Value = DBNull.Value
            Else
                row.Cells("IV").Style.BackColor = Color.LightYellow
            End If
            If row.Cells("SLL").Value = "0" Then
                row.Cells("SLL").Value = DBNull.Value
            Else
                row.Cells("SLL").Style.BackColor = Color.LightYellow
            End If
            If row.Cells("CU").Value = "0" Then
                row.Cells("CU").Value = DBNull.Value
            Else
                row.Cells("CU").Style.BackColor = Color.LightYellow
            End If
        Next row

        Dim sqlconsultadiacon00 As Object
        ' Summarises the reservation per day and type in three groups. X covers rows whose
        ' assigned room appears in the reservation's occupancy detail, A covers assigned rooms
        ' missing from it, and P covers rows with no room assigned yet. The ORDER BY applies to
        ' the combined UNION ALL result.
        sqlconsultadiacon00 = "SELECT 'X' as Ckin,   COUNT(DRESFECHA)  as total,DRESFECHA, CHNOMBRE ,TCNOMBRECAMA ,DRESPAXREAL,DRESTIPOHAB,DRESTIPOCAMA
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
		and DRESHABITACION not in ( select  isnull(DONUMHABIACION,'')  from DETALLEOCUPACION where DOIDRESERVA = @idreserva)
		group by DRESFECHA,CHNOMBRE ,TCNOMBRECAMA ,DRESPAXREAL,DRESTIPOHAB,DRESTIPOCAMA

union all

	SELECT 'P' as Ckin,    COUNT(DRESFECHA)  as total,DRESFECHA, CHNOMBRE ,TCNOMBRECAMA ,DRESPAXREAL,DRESTIPOHAB,DRESTIPOCAMA
        FROM SHERCOGESTIONHOTEL.dbo.DETALLERESERVAS d2
        inner join TIPOCAMA on DRESTIPOCAMA = TCID
        inner join TIPOHABITACION on DRESTIPOHAB = CHID
        where DRESIDRESERVA = @idreserva  and DRESHABITACION is  null
		group by DRESFECHA,CHNOMBRE ,TCNOMBRECAMA ,DRESPAXREAL,DRESTIPOHAB,DRESTIPOCAMA

		order by DRESFECHA,CHNOMBRE ,TCNOMBRECAMA ,DRESPAXREAL"
        Dim abc00 As New SqlCommand(sqlconsultadiacon00, conex)
        abc00.Parameters.AddWithValue("@idreserva", CStr(ca3idreserva))
        Dim dat00 As New SqlDataAdapter(abc00)
        Dim dt00 As New DataTable
        Try
            dat00.Fill(dt00)
        Catch a As Exception
            MsgBox("No se ha podido recuperar los tipo de habitación", MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try
        ' Columns 6 and 7 carry the type and bed ids; they stay in the table but are hidden.
        DataGridViewreservas2.DataSource = dt00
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
        DataGridViewreservas2.Columns(6).Visible = False
        DataGridViewreservas2.Columns(7).Visible = False

        ''''''''sql de disponibilidad de habitacion
        Dim slqreforma As String = ""
        Dim sqlwc As String = ""
        Dim sqlsup As String = ""
        Dim sqlsupdispo As String = ""
        Dim sqlsupgroup As String = ""
        Dim sqlsilla As String = ""
        Dim sqlsilladispo As String = ""
        Dim sqlsillagroup As String = ""
        Dim sqlcruz As String = ""
        Dim sqlcruzdispo As String = ""
        Dim sqlcruzgroup As String = ""
        ' These fragments are appended to the WHERE filter, the correlated room count and the
        ' GROUP BY of the two availability queries. Each ticked box narrows the rooms that are
        ' counted.
        If CheckBoxresreformaMR.Checked = True Then
            slqreforma = " and HAREFORMADO = 'S'"
        Else
            slqreforma = ""
        End If
        If CheckBoxwcextMR.Checked = True Then
            sqlwc = " and HAWC = 'N'"
        Else
            sqlwc = ""
        End If
        ' This runs after the WC check above, so when both boxes are ticked this condition
        ' replaces the earlier one.
        If CheckBoxbañcompMR.Checked = True Then
            sqlwc = " and HAWC = 'S' and HALAVABO = 'S'"
        End If
        If CheckBoxconsupMR.Checked = True Then
            sqlsup = " and HASISUPLETORIA = 'S'"
            sqlsupdispo = "  and HASISUPLETORIA = ha.HASISUPLETORIA"
            sqlsupgroup = ",HASISUPLETORIA"
        Else
            sqlsup = ""
        End If
        If CheckBoxsillaMR.Checked = True Then
            sqlsilla = " and HASILLARUEDAS = 'S'"
            sqlsilladispo = "  and HASILLARUEDAS = ha.HASILLARUEDAS"
            sqlsillagroup = ",HASILLARUEDAS"
        Else
            sqlsilla = ""
        End If
        If CheckBoxviscrzMR.Checked = True Then
            sqlcruz = " and HAVISTACRUZ = 'S'"
            sqlcruzdispo = "  and HAVISTACRUZ = ha.HAVISTACRUZ"
            sqlcruzgroup = ",HAVISTACRUZ"

        Else
            sqlcruz = ""
        End If
        Dim fechafinal7 As Date = ca3hfechafin2
        Dim camposunion7 As String = ""
        Dim numdiasreserva7 As Long = DateDiff(DateInterval.Day, ca3fechaini, fechafinal7) + 1
        Dim camposunion8 As String = ""
        For i = 0 To numdiasreserva7
            Dim dd As String = ""
            Dim mm As String = ""
            Dim yy As String = ""
            dd = ca3fechainih.AddDays(i).ToString("dd")
            mm = ca3fechainih.AddDays(i).ToString("MM")
            yy = ca3fechainih.AddDays(i).ToString("yyyy")
            Dim tomadia As String = dd & mm & yy
            If i = 0 Then
                camposunion7 = "[" & tomadia & "]"
            Else
                camposunion7 = camposunion7 & ",[" & tomadia & "]"
            End If
            camposunion8 = camposunion8 & ",[" & tomadia & "]" & " as D" & tomadia
        Next

        ' dtLimpia is a class member. The old bound table's rows are cleared and the grid unbound
        ' before the new result is attached.
        dtLimpia = CType(DataGridViewNRdisp.DataSource, DataTable)
        If dtLimpia IsNot Nothing Then
            dtLimpia.Rows.Clear()
        End If
        DataGridViewNRdisp.DataSource = Nothing
        Dim sqlconsulta6 As String
        ' Builds the price grid: one row per room type, bed type and capacity, with each day's
        ' price inside the date range. A day appears only when the rooms in state 2 or lower
        ' outnumber the detail rows already booked for that type and date. For example, 5 such
        ' rooms and 5 bookings on a day leave that day's cell empty.
        sqlconsulta6 = "SELECT  case CAST(HATIPOHABITACION AS varchar)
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
        end + CAST(HACAPACIDAD AS varchar) as codigo,CHNOMBRE + ' - ' + TCNOMBRECAMA + ' - Pax ' + CAST(HACAPACIDAD AS varchar)  as Tipo_habitación " & camposunion2 & "
        FROM (SELECT CHNOMBRE ,TCNOMBRECAMA ,HACAPACIDAD, FPPRECIO,CONCAT(format(day(FPFECHA),'00'), format(month(FPFECHA),'00'), CAST(year(FPFECHA) AS VARCHAR)) as dia ,HATIPOHABITACION,HAIDCAMA
        FROM FECHASCONPRECIO 
        right join HABITACIONES ha on HANUMEROHAB = FPNUMHABIT  
        right join TIPOHABITACION on CHID = HATIPOHABITACION  
        right join TIPOCAMA on TCID = HAIDCAMA 
        where (FPFECHA >= @fechaini and FPFECHA <= @fechafin) and FPBLOQUEADA = 0 AND HABLOQUEADA = 0
        " & slqreforma & "" & sqlwc & "" & sqlsup & "" & sqlsilla & " " & sqlcruz & " 
        group by TCNOMBRECAMA,HATIPOHABITACION,HAIDCAMA,HACAPACIDAD,FPFECHA,CHNOMBRE,FPPRECIO " & sqlcruzgroup & " " & sqlsupgroup & " " & sqlsillagroup & "
        having (select COUNT (*)  FROM SHERCOGESTIONHOTEL.dbo.HABITACIONES 
  where HAESTADO <= 2 and HACAPACIDAD = ha.HACAPACIDAD and HATIPOHABITACION = ha.HATIPOHABITACION and HAIDCAMA = ha.HAIDCAMA " & sqlcruzdispo & " " & sqlsupdispo & " " & sqlsilladispo & "
  group by HATIPOHABITACION,HAIDCAMA,HACAPACIDAD)
   - isnull((SELECT    COUNT(DRESFECHA)
  FROM SHERCOGESTIONHOTEL.dbo.DETALLERESERVAS
  where ha.HATIPOHABITACION = DRESTIPOHAB and ha.HAIDCAMA = DRESTIPOCAMA
  and DRESFECHA = FPFECHA
  group by DRESFECHA,DRESTIPOHAB,DRESTIPOCAMA),0)  > 0) AS Origen  
        PIVOT ( max(FPPRECIO) FOR dia IN (" & camposunion & ")) AS Pivotdia  
        order by Tipo_habitación"
        Dim abc6 As New SqlCommand(sqlconsulta6, conex)
        ' The start date is cut to its date part, while the end date is ca3hfechafin2 as text.
        abc6.Parameters.AddWithValue("@fechaini", Mid(CStr(ca3fechaini), 1, 10))
        abc6.Parameters.AddWithValue("@fechafin", CStr(fechafinal2))
        Dim dat6 As New SqlDataAdapter(abc6)
        Dim dt6 As New DataTable
        Try
            dat6.Fill(dt6)
        Catch a As Exception
            MsgBox("No se ha podido recuperar los tipo de habitación con el filtro", MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try
        DataGridViewNRdisp.DataSource = dt6

        DataGridViewNRdisp.Columns(0).Frozen = True
        DataGridViewNRdisp.Columns(1).Frozen = True
        ' Columns from index 2 onward are day columns. Weekday with vbSunday returns 1 for Sunday
        ' and 7 for Saturday, so only weekend days are shaded.
        Dim numdcolu As Integer = DataGridViewNRdisp.ColumnCount
        For k = 2 To numdcolu - 1
            Dim datagridcolumn = DataGridViewNRdisp.Columns(k).Name
            Dim gfecha As String = Mid(datagridcolumn, 2, 2) & "/" & Mid(datagridcolumn, 4, 2) & "/" & Mid(datagridcolumn, 6, 4)

            Dim ix As Integer = Weekday(CDate(gfecha), vbSunday)
            For Each Row As DataGridViewRow In DataGridViewNRdisp.Rows

                Select Case ix
                    Case "7"
                        Row.Cells(datagridcolumn).Style.BackColor = Color.LightSeaGreen
                    Case "1"
                        Row.Cells(datagridcolumn).Style.BackColor = Color.LightSeaGreen
                End Select
            Next

        Next
        Dim sqlconsulta66 As Object
        ' Builds the free-room grid with the same filters as the price grid, but pivots the free
        ' count instead of the price. The availability check at the top of the next click reads
        ' this grid, which is why it is reloaded after the inserts.
        sqlconsulta66 = "SELECT  case CAST(HATIPOHABITACION AS varchar)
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
        end + CAST(HACAPACIDAD AS varchar) as codigo,CHNOMBRE + ' - ' + TCNOMBRECAMA + ' - Pax ' + CAST(HACAPACIDAD AS varchar)  as Tipo_habitación " & camposunion2 & "
        FROM (
		 select 
  (select COUNT (*)  FROM SHERCOGESTIONHOTEL.dbo.HABITACIONES 
  where HAESTADO <= 2 and HACAPACIDAD = ha.HACAPACIDAD and HATIPOHABITACION = ha.HATIPOHABITACION and HAIDCAMA = ha.HAIDCAMA " & sqlcruzdispo & " " & sqlsupdispo & " " & sqlsilladispo & "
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
  " & slqreforma & "" & sqlwc & "" & sqlsup & "" & sqlsilla & "" & sqlcruz & "
  group by TCNOMBRECAMA,HATIPOHABITACION,HAIDCAMA,HACAPACIDAD,FPFECHA,CHNOMBRE,FPPRECIO " & sqlcruzgroup & " " & sqlsupgroup & " " & sqlsillagroup & "
  having (select COUNT (*)  FROM SHERCOGESTIONHOTEL.dbo.HABITACIONES 
  where HAESTADO <= 2 and HACAPACIDAD = ha.HACAPACIDAD and HATIPOHABITACION = ha.HATIPOHABITACION and HAIDCAMA = ha.HAIDCAMA " & sqlcruzdispo & " " & sqlsupdispo & " " & sqlsilladispo & "
  group by HATIPOHABITACION,HAIDCAMA,HACAPACIDAD" & sqlcruzgroup & " " & sqlsupgroup & " " & sqlsillagroup & ")
   - isnull((SELECT    COUNT(DRESFECHA)
  FROM SHERCOGESTIONHOTEL.dbo.DETALLERESERVAS
  where ha.HATIPOHABITACION = DRESTIPOHAB and ha.HAIDCAMA = DRESTIPOCAMA
  and DRESFECHA = FPFECHA
  group by DRESFECHA,DRESTIPOHAB,DRESTIPOCAMA),0)  > 0) AS Origen  
        PIVOT ( max(total) FOR dia IN (" & camposunion & ")) AS Pivotdia  
        order by Tipo_habitación"
        Dim abc66 As New SqlCommand(sqlconsulta66, conex)
        ' Unlike the price query, this passes the start date without cutting it to 10 characters.
        abc66.Parameters.AddWithValue("@fechaini", CStr(ca3fechaini))
        abc66.Parameters.AddWithValue("@fechafin", CStr(fechafinal2))
        Dim dat66 As New SqlDataAdapter(abc66)
        Dim dt66 As New DataTable
        Try
            dat66.Fill(dt66)
        Catch a As Exception
            MsgBox("No se ha podido recuperar los tipo de habitación con filtro", MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try
        DataGridViewnrdisp2.DataSource = dt66

        DataGridViewnrdisp2.Columns(0).Frozen = True
        DataGridViewnrdisp2.Columns(1).Frozen = True
        Dim numdcolu2 As Integer = DataGridViewnrdisp2.ColumnCount
        ' DataGridViewnrdisp2 gets the same weekend shading as the price grid.
        For k = 2 To numdcolu2 - 1
            Dim datagridcolumn = DataGridViewnrdisp2.Columns(k).Name
            Dim gfecha As String = Mid(datagridcolumn, 2, 2) & "/" & Mid(datagridcolumn, 4, 2) & "/" & Mid(datagridcolumn, 6, 4)

            Dim ix As Integer = Weekday(CDate(gfecha), vbSunday)
            For Each Row As DataGridViewRow In DataGridViewnrdisp2.Rows

                Select Case ix
                    Case "7"
                        Row.Cells(datagridcolumn).Style.BackColor = Color.LightSeaGreen
                    Case "1"
                        Row.Cells(datagridcolumn).Style.BackColor = Color.LightSeaGreen
                End Select
            Next

        Next
        ' Every detail row whose start is on or after its end gets its start, end and second end
        ' copied from its parent reservation. The filter is not limited to the current
        ' reservation.
        Dim abc9 As New SqlCommand("update d1 set dresfechaini = resfechaini,dresfechafin = resfechafin2,DRESFECHAFIN2 = RESFECHAFIN2
        from DETALLERESERVAS d1 inner join RESERVAS on RESID = DRESIDRESERVA where DRESFECHAINI >= DRESFECHAFIN", conex)
        Dim dat9 As New SqlDataAdapter(abc9)
        Dim dt9 As New DataTable
        abc9.CommandTimeout = 100
        Try
            ' A failure of this update is ignored, and the handler still finishes.
            dat9.Fill(dt9)
        Catch a As Exception
        End Try
        ' Close runs first, and the End Using that follows disposes the connection.
        conex.Close()
        End Using

    End Sub

End Class
