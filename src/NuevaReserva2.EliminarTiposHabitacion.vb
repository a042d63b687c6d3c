' Deletes the room-type lines a user selects in the booking's room grid, then reloads the
' booking's grids from the database. For each selected line, the click handler reads the room and
' bed names of the matching per-day detail rows, deletes those rows, and writes a trace entry that
' names what was removed. All of this runs over one connection opened after the confirmation, and
' that connection is closed on every later exit. The handler then rebuilds the per-night view.
' Date column names built from the two date pickers feed a PIVOT query that refills the room-type
' grid, and a grouped query refills the second grid by date with a check-in status. A right-click
' on the second grid opens its context menu.
Imports System.Data.SqlClient

Partial Public Class NuevaReserva2
    Inherits System.Windows.Forms.Form

#Region "Alerta elimnar reserva con nochecheck"
    ''' <summary>
    ''' The confirmation, the per-line delete and the reload all share the single connection opened
    ''' below.
    ''' </summary>
    Private Sub ToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem2.Click
        Dim consultasp2 As String = ""
        Dim consultacuna2 As String = ""
        Dim caso As Integer = 0
        Dim habitaciones As String = ""
        Dim opcion As MsgBoxResult
        Dim elimina As Integer = 0
        ' Only whole selected rows are counted, so cells selected without their row give zero and
        ' reach the message below.
        For Each fila As DataGridViewRow In DataGridViewreservas.SelectedRows
            elimina = elimina + 1
        Next

        If elimina = 0 Then
            MsgBox("Selecciona al menos una linea para eliminar")
        Else
            opcion = MsgBox("¿Seguro que quiere eliminar " & elimina & " registros?", vbYesNo, "¿Eliminar?")
            ' Any other answer goes on to delete.
            If opcion = MsgBoxResult.No Then
                Exit Sub 'Pulso no
            End If

            ' An open failure is swallowed here and caught through the connection state on the
            ' next lines, so any exception ends in the same can't-connect message.
            Dim connection As SqlConnection = New SqlConnection(CadenaConexionPrivaviaH)
            Try
                connection.Open()
            Catch ex As Exception
            End Try
            Dim state As ConnectionState = connection.State
            If state = ConnectionState.Open Then
            Else
                MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical, Nothing)
                Exit Sub
            End If

            ' Each selected line is handled on its own: its names are looked up, its rows are
            ' deleted and a trace is written before the next line starts. Exiting on an error
            ' skips the reload further down, so lines handled before the failure are gone from the
            ' database while the grids still show them.
            For Each fila As DataGridViewRow In DataGridViewreservas.SelectedRows
                Dim codigo = fila.Cells("codigo").Value
                ' Rows are matched by rebuilding the line's code in SQL. Room type and bed type
                ' are each cast to text, values 1 to 9 get a leading zero, and the two are joined.
                ' Room type 3 with bed type 12 gives '03' + '12' = '0312', and room type 12 with
                ' bed type 5 gives '1205'. The inner joins return names only for rows whose type
                ' IDs exist in both catalogs.
                Dim nochk As String = "select CHNOMBRE,TCNOMBRECAMA from DETALLERESERVAS
                inner join TIPOHABITACION on CHID = DRESTIPOHAB
                inner join TIPOCAMA on TCID = DRESTIPOCAMA
                where case CAST([DRESTIPOHAB] AS varchar)
        when '1' then '0' + '1'
        when '2' then '0' + '2'
        when '3' then '0' + '3'
        when '4' then '0' + '4'
        when '5' then '0' + '5'
        when '6' then '0' + '6'
        when '7' then '0' + '7'
        when '8' then '0' + '8'
        when '9' then '0' + '9'
        else CAST([DRESTIPOHAB] AS varchar)
        end + case CAST([DRESTIPOCAMA] AS varchar)
        when '1' then '0' + '1'
        when '2' then '0' + '2'
        when '3' then '0' + '3'
        when '4' then '0' + '4'
        when '5' then '0' + '5'
        when '6' then '0' + '6'
        when '7' then '0' + '7'
        when '8' then '0' + '8'
        when '9' then '0' + '9'
        else CAST([DRESTIPOCAMA] AS varchar)
        end  = @codigo and DRESIDRESERVA = @reserva and DRESSUPLETORIA = isnull(@sp,0) and DRESCUNA = isnull(@cu,0)
        and DRUSOREDUCIDO = isnull(@ur,0) and DRES2VERCRUZ = @cz and dressilla = @sll"
                Dim SQLChk As New SqlCommand(nochk, connection)
                ' Convert.ToString turns an empty code cell into an empty string, which matches no
                ' code and leads to the skip below.
                SQLChk.Parameters.AddWithValue("@codigo", Convert.ToString(codigo))
                SQLChk.Parameters.AddWithValue("@reserva", Labelnumres2NR.Text.Trim)
                SQLChk.Parameters.AddWithValue("@sp", fila.Cells("SP").Value)
                SQLChk.Parameters.AddWithValue("@cu", fila.Cells("CU").Value)
                SQLChk.Parameters.AddWithValue("@ur", fila.Cells("UR").Value)
                SQLChk.Parameters.AddWithValue("@cz", fila.Cells("CZ").Value)
                SQLChk.Parameters.AddWithValue("@sll", fila.Cells("SLL").Value)
                Dim idadapterchk As New SqlDataAdapter(SQLChk)
                Dim datatablechk As New DataTable
                ' The timeout, in seconds, is read when Fill runs, so setting it after the adapter
                ' is built still applies.
                SQLChk.CommandTimeout = 100
                Try
                    idadapterchk.Fill(datatablechk)
                Catch ex As Exception
                    MsgBox("No se ha podido ver los nombres de las habitaciones" & vbLf & ex.Message, MsgBoxStyle.Critical, Nothing)
                    Cursor = Cursors.Default
                    connection.Close()
                    Exit Sub
                End Try
                ' A line with no matching detail row is skipped entirely: nothing is deleted and
                ' no trace is written for it. Only the first row's names are read, since every row
                ' matched by one code shares the same room and bed type.
                If datatablechk.Rows.Count = 0 Then Continue For
                Dim nombrehabitacion As String = Convert.ToString(datatablechk.Rows(0)("CHNOMBRE"))
                Dim nombrecama As String = Convert.ToString(datatablechk.Rows(0)("TCNOMBRECAMA"))

                ' This removes every per-day row of that room and bed combination in the booking
                ' with the line's extra bed, cot, reduced use, view and wheelchair values, for all
                ' dates, not just one night. A blank flag cell stands for 0.
                Dim eliminachk As String = "delete FROM SHERCOGESTIONHOTEL.dbo.DETALLERESERVAS where case CAST([DRESTIPOHAB] AS varchar)
        when '1' then '0' + '1'
        when '2' then '0' + '2'
        when '3' then '0' + '3'
        when '4' then '0' + '4'
        when '5' then '0' + '5'
        when '6' then '0' + '6'
        when '7' then '0' + '7'
        when '8' then '0' + '8'
        when '9' then '0' + '9'
        else CAST([DRESTIPOHAB] AS varchar)
        end + case CAST([DRESTIPOCAMA] AS varchar)
        when '1' then '0' + '1'
        when '2' then '0' + '2'
        when '3' then '0' + '3'
        when '4' then '0' + '4'
        when '5' then '0' + '5'
        when '6' then '0' + '6'
        when '7' then '0' + '7'
        when '8' then '0' + '8'
        when '9' then '0' + '9'
        else CAST([DRESTIPOCAMA] AS varchar)
        end  = @codigo and DRESIDRESERVA = @reserva and DRESSUPLETORIA = isnull(@sp,0) and DRESCUNA = isnull(@cu,0)
        and DRUSOREDUCIDO = isnull(@ur,0) and DRES2VERCRUZ = @cz and dressilla = @sll"
                ' The delete takes the same code, booking and flag parameters as the lookup, so it
                ' removes the same rows whose names were just read.
                Dim sqlelicakculo As New SqlCommand(eliminachk, connection)
                sqlelicakculo.Parameters.AddWithValue("@codigo", Convert.ToString(codigo))
                sqlelicakculo.Parameters.AddWithValue("@reserva", Labelnumres2NR.Text.Trim)
                sqlelicakculo.Parameters.AddWithValue("@sp", fila.Cells("SP").Value)
                sqlelicakculo.Parameters.AddWithValue("@cu", fila.Cells("CU").Value)
                sqlelicakculo.Parameters.AddWithValue("@ur", fila.Cells("UR").Value)
                sqlelicakculo.Parameters.AddWithValue("@cz", fila.Cells("CZ").Value)
                sqlelicakculo.Parameters.AddWithValue("@sll", fila.Cells("SLL").Value)
                Dim idelicalculo As New SqlDataAdapter(sqlelicakculo)
                Dim delicalculo As New DataTable
                sqlelicakculo.CommandTimeout = 100
                Try
                    ' Fill is used only to run the statement. A delete returns no result set, so
                    ' delicalculo stays empty.
                    idelicalculo.Fill(delicalculo)
                Catch ex As Exception
                    MsgBox("No se ha podido eliminar" & vbLf & ex.Message, MsgBoxStyle.Critical, Nothing)
                    Cursor = Cursors.Default
                    connection.Close()
                    Exit Sub
                End Try
                'grabamos traza
                Dim grabatraza As New SqlCommand("insert into trazas (TZFECHA,TZEMPLEADO,TZRESERVA,TZIDACCION,TZOBSERVACION)
                        values (@fecha,@empleado,@reserva,18,
                        @observacion)", connection)
                ' The timestamp is sent as text formatted by the current culture, not as a date
                ' parameter.
                grabatraza.Parameters.AddWithValue("@fecha", CStr(Date.Now))
                grabatraza.Parameters.AddWithValue("@empleado", Convert.ToString(UsuarioActivo))
                grabatraza.Parameters.AddWithValue("@reserva", Labelnumres2NR.Text.Trim)
                ' The observation names the removed line as the room name, a hyphen, then the bed
                ' name from the lookup above.
                grabatraza.Parameters.AddWithValue("@observacion", "Eliminado tipo de habitación " & nombrehabitacion & "-" & nombrecama)
                Dim grabatrazaadap As New SqlDataAdapter(grabatraza)
                Dim grabatrazadb As New DataTable
                grabatraza.CommandTimeout = 100
                Try
                    grabatrazaadap.Fill(grabatrazadb)
                Catch ex As Exception
                    MsgBox("No se ha podido añadir la traza" & vbLf & ex.Message, MsgBoxStyle.Critical, Nothing)
                    Cursor = Cursors.Default
                    connection.Close()
                    Exit Sub
                End Try
            Next
            '----------------------------------------
            'fechas encabezados
            Dim fechafin As Date = DateAdd("d", -1, Mid(DateTimePickerNRFINNR.Value, 1, 10))
            ' Turning the picker value into text, keeping its first ten characters and converting
            ' back to Date drops the time of day. fechafin does the same to the departure picker
            ' and then steps back one day, so the range covers nights rather than the departure
            ' day.
            Dim fechaini As Date = Mid(DateTimePickerNRININR.Value, 1, 10)
            Dim encabezado As String = ""
            ' With departure three days after arrival, fechafin is arrival plus two and dias is 2,
            ' so the loop below makes three day columns. If departure is not after arrival, dias
            ' is negative and the loop does nothing. encabezado then stays empty, the pivot query
            ' gets an empty IN list, and its Fill goes to the error branch.
            Dim dias As Long = DateDiff(DateInterval.Day, fechaini, fechafin)
            Dim consultadia As String = ""
            'crear los selects de los encabezados
            For a As Long = 0 To dias
                Dim seldia As String = ""
                Dim selmes As String = ""
                Dim selano As String = ""

                ' Each day is written as ddMMyyyy. The pivot query builds its dia column with the
                ' same day, month and year pattern, and the two texts must match exactly or the
                ' day columns count nothing.
                seldia = (DateTimePickerNRININR.Value.AddDays(a)).Date.ToString("dd") 'select de folio
                selmes = (DateTimePickerNRININR.Value.AddDays(a)).Date.ToString("MM") 'select de folio 
                selano = (DateTimePickerNRININR.Value.AddDays(a)).Date.ToString("yyyy") 'select de folio
                Dim diacompleto As String = ""
                diacompleto = seldia & selmes & selano
                'insertamos la cabecera para el primer registro y despues como hay que separarlo por comas
                'añadimos la coma y ya, no va separado por uniones
                If a = 0 Then
                    ' encabezado becomes the bracketed, comma-separated list for the PIVOT IN
                    ' clause. consultadia gets a leading comma for each day because it is appended
                    ' straight after the Precio column, and each day column is aliased as D plus
                    ' the date text.
                    encabezado = "[" & diacompleto & "]"
                Else
                    encabezado = encabezado & ",[" & diacompleto & "]"
                End If
                'creamos la consulta para cada día
                consultadia = consultadia & ",[" & diacompleto & "] as D" & diacompleto

            Next

            '----------------------------------------

            dtLimpia = CType(DataGridViewnrdisp2.DataSource, DataTable)
            ' Only the rows of the tables bound to DataGridViewnrdisp2 and DataGridViewNRdisp are
            ' cleared, so their columns stay. A grid with no bound table is passed over.
            If dtLimpia IsNot Nothing Then dtLimpia.Rows.Clear()
            dtLimpia = CType(DataGridViewNRdisp.DataSource, DataTable)
            If dtLimpia IsNot Nothing Then dtLimpia.Rows.Clear()
            'Peticion de los tipos de habitacion de la reserva de antes
            Dim consultathabitaciones As String = "SELECT  case CAST(DRESTIPOHAB AS varchar)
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
		,DRUSOREDUCIDO as UR,DRESINVITADO as IV,DRESPRECIO as Precio  " & consultadia & "
		
        FROM (SELECT CHNOMBRE ,TCNOMBRECAMA ,CONCAT(format(day(DRESFECHA),'00'), format(month(DRESFECHA),'00'), CAST(year(DRESFECHA) AS VARCHAR)) as dia 
        ,DRESTIPOHAB,DRESTIPOCAMA,DRESSUPLETORIA,DRESCUNA,DRES2VERCRUZ,DRESSUPCRUZ,DRUSOREDUCIDO,DRESINVITADO,dressilla
		,DRESPRECIO
		, isnull((SELECT COUNT(CONCAT(format(day(DRESFECHA),'00'), format(month(DRESFECHA),'00'), CAST(year(DRESFECHA) AS VARCHAR))) 
        FROM SHERCOGESTIONHOTEL.dbo.DETALLERESERVAS 
        where DRESIDRESERVA = @reserva 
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
        where  DRESIDRESERVA = @reserva) AS Origen  
        PIVOT ( count(chk) FOR dia IN (" & encabezado & ")) AS Pivotdia  
        order by Tipo_habitación"
            ' PIVOT groups the booking's detail rows by every non-pivoted column of Origen, which
            ' are the names, type IDs, flags and price. Each result row is therefore one
            ' combination, and each day column holds how many detail rows of that combination fall
            ' on that night. chk is never null because of its isnull, so count(chk) counts every
            ' row.
            Dim SQL1 As New SqlCommand(consultathabitaciones, connection)
            SQL1.Parameters.AddWithValue("@reserva", Labelnumres2NR.Text.Trim)
            Dim idadapter1 As New SqlDataAdapter(SQL1)
            Dim datatable1 As New DataTable
            Try
                ' On failure the connection is closed and the method exits, leaving the grids that
                ' were emptied above still empty.
                idadapter1.Fill(datatable1)
            Catch ex As Exception
                MsgBox("No se ha podido recuperar los tipo de habitación", MsgBoxStyle.Critical, Nothing)
                Cursor = Cursors.Default
                connection.Close()
                Exit Sub
            End Try

            ' Binding the new table regenerates the grid's columns from the query, including the
            ' day columns for the current date range.
            DataGridViewreservas.DataSource = datatable1

            ' The first eight columns, code through IV, stay fixed while the price and day columns
            ' scroll sideways.
            DataGridViewreservas.Columns(0).Frozen = True
            DataGridViewreservas.Columns(1).Frozen = True
            DataGridViewreservas.Columns(2).Frozen = True
            DataGridViewreservas.Columns(3).Frozen = True
            DataGridViewreservas.Columns(4).Frozen = True
            DataGridViewreservas.Columns(5).Frozen = True
            DataGridViewreservas.Columns(6).Frozen = True
            DataGridViewreservas.Columns(7).Frozen = True

            CheckBoxusored.Checked = False
            CheckBoxconsup.Checked = False
            CheckBoxcuna.Checked = False

            ' Flag cells holding their default value are blanked, and all others are highlighted.
            For Each Row As DataGridViewRow In DataGridViewreservas.Rows ' recorremos el datagrid column por column mientras row filter no sea cero.
                ' Assigning DBNull writes into the bound table, so a later delete of this line
                ' sends nulls for these flags. CZ is neither blanked nor highlighted.
                If Row.Cells("Sp").Value = "0" Then
                    Row.Cells("Sp").Value = DBNull.Value
                Else
                    Row.Cells("Sp").Style.BackColor = Color.LightYellow
                End If
                If Row.Cells("UR").Value = "0" Then
                    Row.Cells("UR").Value = DBNull.Value
                Else
                    Row.Cells("UR").Style.BackColor = Color.LightYellow
                End If
                If Row.Cells("IV").Value = "0" Then
                    Row.Cells("IV").Value = DBNull.Value
                Else
                    Row.Cells("IV").Style.BackColor = Color.LightYellow
                End If
                If Row.Cells("SLL").Value = "0" Then
                    Row.Cells("SLL").Value = DBNull.Value
                Else
                    Row.Cells("SLL").Style.BackColor = Color.LightYellow
                End If
                If Row.Cells("CU").Value = "0" Then
                    Row.Cells("CU").Value = DBNull.Value
                Else
                    Row.Cells("CU").Style.BackColor = Color.LightYellow
                End If
            Next
            'DataGridviewreservas2
            Dim consultahabitaciones2 As String = "SELECT 'X' as Ckin,   COUNT(DRESFECHA)  as total,DRESFECHA, CHNOMBRE ,TCNOMBRECAMA ,DRESPAXREAL,DRESTIPOHAB,DRESTIPOCAMA
        FROM SHERCOGESTIONHOTEL.dbo.DETALLERESERVAS d2
        inner join TIPOCAMA on DRESTIPOCAMA = TCID
        inner join TIPOHABITACION on DRESTIPOHAB = CHID
		where DRESIDRESERVA = @reserva and DRESHABITACION is not null
		and DRESHABITACION in ( select DONUMHABIACION from DETALLEOCUPACION where DOIDRESERVA = @reserva)
		group by DRESFECHA,CHNOMBRE ,TCNOMBRECAMA ,DRESPAXREAL,DRESTIPOHAB,DRESTIPOCAMA
        
	union all

	SELECT 'A' as Ckin,    COUNT(DRESFECHA)  as total,DRESFECHA, CHNOMBRE ,TCNOMBRECAMA ,DRESPAXREAL,DRESTIPOHAB,DRESTIPOCAMA
        FROM SHERCOGESTIONHOTEL.dbo.DETALLERESERVAS d2
        inner join TIPOCAMA on DRESTIPOCAMA = TCID
        inner join TIPOHABITACION on DRESTIPOHAB = CHID
        where DRESIDRESERVA = @reserva and DRESHABITACION is not null
		and DRESHABITACION not in ( select isnull(DONUMHABIACION,'') from DETALLEOCUPACION where DOIDRESERVA = @reserva)
		group by DRESFECHA,CHNOMBRE ,TCNOMBRECAMA ,DRESPAXREAL,DRESTIPOHAB,DRESTIPOCAMA

union all

	SELECT 'P' as Ckin,    COUNT(DRESFECHA)  as total,DRESFECHA, CHNOMBRE ,TCNOMBRECAMA ,DRESPAXREAL,DRESTIPOHAB,DRESTIPOCAMA
        FROM SHERCOGESTIONHOTEL.dbo.DETALLERESERVAS d2
        inner join TIPOCAMA on DRESTIPOCAMA = TCID
        inner join TIPOHABITACION on DRESTIPOHAB = CHID
        where DRESIDRESERVA = @reserva  and DRESHABITACION is  null
		group by DRESFECHA,CHNOMBRE ,TCNOMBRECAMA ,DRESPAXREAL,DRESTIPOHAB,DRESTIPOCAMA
		
		order by DRESFECHA,CHNOMBRE ,TCNOMBRECAMA ,DRESPAXREAL"
            ' Each date's detail rows fall into three groups by Ckin. 'X' means a room number is
            ' set and appears in DETALLEOCUPACION for the booking, 'A' means a room number is set
            ' but does not appear there, and 'P' means no room number is set. The isnull in the
            ' 'A' subquery stops a null occupancy number from making NOT IN unknown, which would
            ' drop every row. The final order by sorts the combined result.
            Dim SQL12 As New SqlCommand(consultahabitaciones2, connection)
            SQL12.Parameters.AddWithValue("@reserva", Labelnumres2NR.Text.Trim)
            Dim idadapter12 As New SqlDataAdapter(SQL12)
            Dim datatable12 As New DataTable
            'datagriview2
            Try
                idadapter12.Fill(datatable12)
            Catch ex As Exception
                MsgBox("No se ha podido recuperar los tipo de habitación", MsgBoxStyle.Critical, Nothing)
                Cursor = Cursors.Default
                connection.Close()
                Exit Sub
            End Try
            DataGridViewreservas2.DataSource = datatable12

            '---------- cabeceras1
            DataGridViewreservas2.Columns(0).HeaderText = "Ckin"
            ' Columns are addressed by position in the select order: Ckin, total, DRESFECHA,
            ' CHNOMBRE, TCNOMBRECAMA and DRESPAXREAL.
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
            ' Positions 6 and 7 hold the room and bed type IDs, which stay in the table but are
            ' hidden.
            DataGridViewreservas2.Columns(6).Visible = False
            DataGridViewreservas2.Columns(7).Visible = False
            'Se pasaria la consulta a la grid primera y a la segunda
            'GRID 1 consulta 1 igual que la primera consulta (reserva) y grid 2 consulta 2 lo del detalle reserva
            'Habitaciones encabezado de columnas

            ''Consultashabs
            Dim consultareforma As String = ""
            Dim consultawc As String = ""
            Dim consultasuplemntaria As String = ""
            Dim consultasillaruedas As String = ""
            Dim consultavcruz As String = ""
            'CheckBoxresreforma,CheckBoxwcext,CheckBoxconsup,CheckBoxsilla,CheckBoxviscrz
            If CheckBoxresreforma.Checked = True Then
                consultareforma = " and HAREFORMADO = 'S'"
            Else
                consultareforma = ""
            End If

            If CheckBoxwcext.Checked = True Then
                consultawc = " and HAWC = 'N'"
            Else
                consultawc = ""
            End If
            If CheckBoxbañcomp.Checked Then
                consultawc = " and HAWC = 'S' and HALAVABO = 'S'"
            End If

            Dim selecthasisupletoria As String = ""
            Dim groupbyhasisupletoria As String = ""

            'Todoas las habitaciones pueden que sean supletorias y que hayan 2 filas iguales y haya que meter una cama mas
            If CheckBoxconsup.Checked = True Then
                consultasuplemntaria = " and HASISUPLETORIA = 'S'"
                selecthasisupletoria = "  and HASISUPLETORIA = ha.HASISUPLETORIA"
                groupbyhasisupletoria = ",HASISUPLETORIA"
            Else
                consultasuplemntaria = ""
            End If

            Dim selecthassillaruedas As String = ""
            Dim groupbyhassillaruedas As String = ""
            If CheckBoxsilla.Checked = True Then
                consultasillaruedas = " and HASILLARUEDAS = 'S'"
                selecthassillaruedas = "  and HASILLARUEDAS = ha.HASILLARUEDAS"
                groupbyhassillaruedas = ",HASILLARUEDAS"
            Else
                consultasillaruedas = ""
            End If
            Dim selecthasvistacrz As String = ""
            Dim groupbyhasvistacruz As String = ""
            If CheckBoxviscrz.Checked = True Then
                consultavcruz = " and HAVISTACRUZ = 'S'"
                selecthasvistacrz = "  and HAVISTACRUZ = ha.HAVISTACRUZ"
                groupbyhasvistacruz = ",HAVISTACRUZ"
            Else
                consultavcruz = ""
            End If

            '----------------------------------------
            'fechas encabezados
            Dim fechafin2 As Date = DateAdd("d", -1, DateTimePickerNRFINNR.Value)
            Dim encabezado2 As String = ""
            Dim dias2 As Long = DateDiff(DateInterval.Day, DateTimePickerNRININR.Value, fechafin2)
            Dim consultadia2 As String = ""
            'crear los selects de los encabezados
            For a As Long = 0 To dias
                Dim seldia2 As String = ""
                Dim selmes2 As String = ""
                Dim selano2 As String = ""

                seldia2 = (DateTimePickerNRININR.Value.AddDays(a)).Date.ToString("dd") 'select de folio
                selmes2 = (DateTimePickerNRININR.Value.AddDays(a)).Date.ToString("MM") 'select de folio 
                selano2 = (DateTimePickerNRININR.Value.AddDays(a)).Date.ToString("yyyy") 'select de folio
                Dim diacompleto2 As String = ""
                diacompleto2 = seldia2 & selmes2 & selano2
                'insertamos la cabecera para el primer registro y despues como hay que separarlo por comas
                'añadimos la coma y ya, no va separado por uniones
                If a = 0 Then
                    encabezado = "[" & diacompleto2 & "]"
                Else
                    encabezado = encabezado & ",[" & diacompleto2 & "]"
                End If
                'creamos la consulta para cada día
                consultadia = consultadia & ",[" & diacompleto2 & "] as D" & diacompleto2

            Next

            ' This close ends the normal path. Each earlier exit taken after the open closes the
            ' connection itself.
            connection.Close()

        End If
    End Sub

#End Region

    ''' <summary>
    ''' A right-click anywhere in the second grid opens ContextMenueliminar2 at the pointer, whether
    ''' or not a row is under it. The selection is not changed here.
    ''' </summary>
    Private Sub DataGridViewreservas2_MouseDown(sender As Object, e As MouseEventArgs) Handles DataGridViewreservas2.MouseDown
        If e.Button = MouseButtons.Right Then
            ' Cursor.Position is the pointer's position on screen.
            ContextMenueliminar2.Show(Cursor.Position)
        End If
    End Sub

End Class
