' Deletes reservation detail lines for one room-type group of the current reservation, then
' reloads both reservation grids. It also clears the availability grid when some filters change.
' The delete handler takes its choice from the summary grid DataGridViewreservas2 and checks
' occupancy in DETALLEOCUPACION. It then deletes from DETALLERESERVAS and rebuilds the per-day
' pivot in DataGridViewreservas and the summary grid, all on one open connection. Every statement
' is filtered by ca3idreserva, so that value must hold the current reservation before the menu
' item is used. The Ckin values X, A and P produced by the summary query decide which delete path
' runs.
Imports System.Data.SqlClient

Partial Public Class CambioHabitaciones
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs when the delete menu item is clicked. It accepts exactly one selected summary row and
    ''' refuses X rows. For A rows it asks how many assigned rooms to drop; for P rows it drops
    ''' their unassigned lines in one pass. Afterwards both grids are rebuilt so the summary shows
    ''' the new counts.
    ''' </summary>
    Private Sub ToolStripMenuItem3_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem3.Click


        Dim das As String = ""
        Dim dui As String = ""
        Dim dx As Integer
        Dim DRESTIPOHAB As Integer = 0
        Dim DRESTIPOCAMA As String = ""
        Dim checkin As String = ""
        Dim lineas As Integer = 0
        ' This loop only counts the selection and keeps the last row's Total and Ckin. Because
        ' more than one row is rejected below, these are the values of the single selected row.
        For Each row1 As DataGridViewRow In DataGridViewreservas2.SelectedRows
            DRESTIPOHAB = row1.Cells("Total").Value
            checkin = row1.Cells("ckin").Value
            lineas += 1
        Next
        ' Both zero and several selected rows stop here, so the later loop over SelectedRows runs
        ' exactly once.
        If lineas = 0 Or lineas > 1 Then
            MsgBox("Selecciona al menos una linea para eliminar")
            Exit Sub
        End If

        ' X rows come from the first branch of the summary query: assigned rooms that already
        ' appear in DETALLEOCUPACION for this reservation.
        If checkin = "X" Then
            MsgBox("Ya han hecho Check-in en esa habitación, no se puede eliminar desde aqui")
            Exit Sub
        End If


        Dim resp As MsgBoxResult = MsgBox("¿Seguro que quiere eliminar " & lineas & " registros?", MsgBoxStyle.YesNo, "¿Eliminar?")
        If resp = MsgBoxResult.No Then
            Exit Sub
        End If
        Dim cuantas As Integer = 0
        Dim ctf As Integer = 0
        ' For A rows, Total is the number of assigned lines grouped on that date, room type and
        ' bed. An empty or non-numeric answer fails the conversion and becomes 0, which is then
        ' rejected. Example: with Total 3, only 1, 2 or 3 are accepted.
        If checkin = "A" Then
            Try
                cuantas = InputBox("¿Cuantas quieres eliminar?")
            Catch ex As Exception
                cuantas = 0
            End Try
            ctf = cuantas
            If ctf <= 0 Or ctf > DRESTIPOHAB Then
                MsgBox("Cantidad no valida. Operación cancelada")
                Exit Sub
            End If
        Else
            ' P rows need one pass, because their delete removes every unassigned line matching
            ' the row at once.
            ctf = 1
        End If

        Using conn As New SqlConnection(CadenaConexionPrivaviaH)
        conn.Open()
        If conn.State = ConnectionState.Open Then
        Else
            MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical)
            Exit Sub
        End If
        For Each row1 As DataGridViewRow In DataGridViewreservas2.SelectedRows
            Dim cuantosCoinciden As Integer = 0
            ' Returns one row per date, type and bed group of this reservation that has a room in
            ' DETALLEOCUPACION. The filter is on the reservation only, not on the selected date or
            ' type, so any occupied room of the reservation blocks the whole delete.
            Dim consultaCoincideCon = "SELECT  COUNT(distinct HANUMEROHAB) as cantidad, DOIDRESERVA,DOFECHA,HATIPOHABITACION,HAIDCAMA
	            FROM SHERCOGESTIONHOTEL.dbo.HABITACIONES
	            left join DETALLEOCUPACION on DONUMHABIACION = HANUMEROHAB
                where DOIDRESERVA = @idreserva
                group by DOIDRESERVA,DOFECHA,HATIPOHABITACION,HAIDCAMA"

            Dim da0 As SqlCommand = New SqlCommand(consultaCoincideCon, conn)
            da0.Parameters.AddWithValue("@idreserva", Convert.ToString(ca3idreserva))
            Dim ds0 As SqlDataAdapter = New SqlDataAdapter(da0)
            Dim dsCoincideCon As DataTable = New DataTable()
            da0.CommandTimeout = 100
            Try
                ds0.Fill(dsCoincideCon)
            Catch ex As Exception
                MsgBox("No se ha podido comprobar si hay gente ya asignadas a las habitaciones" & vbLf & ex.Message, MsgBoxStyle.Critical)
                Me.Cursor = Cursors.Default
                conn.Close()
                Exit Sub
            End Try
            If dsCoincideCon.Rows.Count > 0 Then
                MsgBox("Hay gente ya asignadas a las habitaciones. Cambialas en control habitaciones", MsgBoxStyle.Critical)
                Me.Cursor = Cursors.Default
                conn.Close()
                Exit Sub
            End If
            Dim xhab As Integer = 0
            Dim indice As Integer = 0
            Dim TIPOHABANT As Object
            Dim l As Object
            ' The hidden type and bed id columns, together with the row's date, narrow every
            ' delete below to this one group.
            TIPOHABANT = row1.Cells("DRESTIPOHAB").Value
            l = row1.Cells("DRESTIPOCAMA").Value
            ' Keeps the date part of the cell value. It is sent as a date parameter, so no text
            ' conversion decides which day it matches.
            Dim entrada As Date = Convert.ToDateTime(row1.Cells("DRESFECHA").Value).Date
            Dim pre = row1.Cells("total").Value
            ' On the "A" path each pass deletes every line of one assigned room on that date, so
            ' ctf passes remove up to ctf rooms. The lookup is filtered by reservation, date,
            ' room type and bed type.
            For p = 1 To ctf
                ' The delete returns no rows, so Fill simply executes it. All unassigned lines of
                ' the group on that date go in one statement.
                If checkin = "P" Then
                    Dim consulta2 = "delete FROM SHERCOGESTIONHOTEL.dbo.DETALLERESERVAS where DRESIDRESERVA = @idreserva and DRESTIPOHAB = @tipohab and DRESTIPOCAMA = @tipocama
                        and DRESFECHA = @fecha  and DRESHABITACION is null"

                    Dim da2 As SqlCommand = New SqlCommand(consulta2, conn)
                    da2.Parameters.AddWithValue("@idreserva", Convert.ToString(ca3idreserva))
                    da2.Parameters.AddWithValue("@tipohab", Convert.ToString(TIPOHABANT))
                    da2.Parameters.AddWithValue("@tipocama", Convert.ToString(l))
                    da2.Parameters.AddWithValue("@fecha", entrada)
                    Dim ds2 As SqlDataAdapter = New SqlDataAdapter(da2)
                    Dim dt2 As DataTable = New DataTable()
                    da2.CommandTimeout = 100
                    Try
                        ds2.Fill(dt2)
                    Catch ex As Exception
                        MsgBox("No se ha podido eliminar" & vbLf & ex.Message, MsgBoxStyle.Critical)
                        Me.Cursor = Cursors.Default
                        conn.Close()
                        Exit Sub
                    End Try
                Else

                    ' Picks one assigned room of the group on that date. If none is left (for
                    ' example, 3 were requested but only 2 exist), the loop ends early without an
                    ' error.
                    Dim consulta2 = "select top 1 DRESHABITACION FROM SHERCOGESTIONHOTEL.dbo.DETALLERESERVAS where DRESIDRESERVA = @idreserva and DRESHABITACION is not null and DRESFECHA = @fecha and DRESTIPOHAB = @tipohab and DRESTIPOCAMA = @tipocama"

                    Dim da2 As SqlCommand = New SqlCommand(consulta2, conn)
                    da2.Parameters.AddWithValue("@idreserva", Convert.ToString(ca3idreserva))
                    da2.Parameters.AddWithValue("@fecha", entrada)
                    da2.Parameters.AddWithValue("@tipohab", Convert.ToString(TIPOHABANT))
                    da2.Parameters.AddWithValue("@tipocama", Convert.ToString(l))
                    Dim ds2 As SqlDataAdapter = New SqlDataAdapter(da2)
                    Dim dt2 As DataTable = New DataTable()
                    da2.CommandTimeout = 100
                    Try
                        ds2.Fill(dt2)
                    Catch ex As Exception
                        MsgBox("No se ha podido eliminar" & vbLf & ex.Message, MsgBoxStyle.Critical)
                        Me.Cursor = Cursors.Default
                        conn.Close()
                        Exit Sub
                    End Try
                    If dt2.Rows.Count = 0 Then Exit For
                    ' The room number is read as an integer and written into the delete text as a
                    ' quoted literal. The other values stay parameters.
                    Dim ctfDestino As Integer = Convert.ToInt32(dt2.Rows(0)("DRESHABITACION"))
                    ' Removes every line of that room on that date for this reservation, whatever
                    ' its type or bed. The next pass's lookup therefore finds a different room.
                    Dim consulta2x = "delete FROM SHERCOGESTIONHOTEL.dbo.DETALLERESERVAS where DRESIDRESERVA = @idreserva and DRESHABITACION = '" & ctfDestino & "' and DRESFECHA = @fecha"

                    Dim da2x As SqlCommand = New SqlCommand(consulta2x, conn)
                    da2x.Parameters.AddWithValue("@idreserva", Convert.ToString(ca3idreserva))
                    da2x.Parameters.AddWithValue("@fecha", entrada)
                    Dim ds2x As SqlDataAdapter = New SqlDataAdapter(da2x)
                    Dim dt2x As DataTable = New DataTable()
                    da2x.CommandTimeout = 100
                    Try
                        ds2x.Fill(dt2x)
                    Catch ex As Exception
                        MsgBox("No se ha podido eliminar" & vbLf & ex.Message, MsgBoxStyle.Critical)
                        Me.Cursor = Cursors.Default
                        conn.Close()
                        Exit Sub
                    End Try
                End If
            Next

        Next
        ' Builds the pivot day columns. The span is measured between ca3fechaini and
        ' ca3hfechafin2, but the days are counted from ca3fechainih. Both ends are included, so a
        ' span of 2 days gives three columns.
        Dim f As Date = ca3hfechafin2
        Dim fa As String = ""
        Dim DateDiff As Long
        DateDiff = DateAndTime.DateDiff(DateInterval.Day, ca3fechaini, f)
        Dim LINEAS2 As String = ""
        For x As Long = 0 To DateDiff
            Dim d As String = ""
            Dim m As String = ""
            Dim a As String = ""
            d = ca3fechainih.AddDays(x).ToString("dd")
            m = ca3fechainih.AddDays(x).ToString("MM")
            a = ca3fechainih.AddDays(x).ToString("yyyy")
            ' Titles are ddMMyyyy so they match the dia string built inside the query. fa becomes
            ' the PIVOT IN list, and LINEAS2 becomes the matching select list with each column
            ' aliased with a D prefix.
            Dim ulcaminsTITULO = d & m & a
            If x = 0 Then
                fa = "[" & ulcaminsTITULO & "]"
            Else
                fa = fa & ",[" & ulcaminsTITULO & "]"
            End If
            LINEAS2 = LINEAS2 & ",[" & ulcaminsTITULO & "] as D" & ulcaminsTITULO
        Next
        ' The two CASE blocks zero-pad single-digit ids, so codigo is the type id then the bed id,
        ' two digits each. Type 3 with bed 12 gives 0312; type 10 with bed 2 gives 1002. Ids of
        ' three or more digits are left unpadded.
        Dim consulta = "SELECT  case CAST(DRESTIPOHAB AS varchar)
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
        end as codigo,CHNOMBRE + ' - ' + TCNOMBRECAMA   as Tipo_habitación ,DRESSUPLETORIA AS SP,DRESCUNA AS CU,DRES2VERCRUZ AS CZ,dressilla as SLL
		,DRUSOREDUCIDO as UR,DRESINVITADO as IV,DRESPRECIO as Precio  " & LINEAS2 & "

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
        PIVOT ( count(chk) FOR dia IN (" & fa & ")) AS Pivotdia  
        order by Tipo_habitación"

        ' Runs on the same open connection. The day columns come only from fa, so a day with no
        ' lines still gets a column with a count of 0.
        Dim da As SqlCommand = New SqlCommand(consulta, conn)
        da.Parameters.AddWithValue("@idreserva", Convert.ToString(ca3idreserva))
        Dim ds As SqlDataAdapter = New SqlDataAdapter(da)
        Dim dta As DataTable = New DataTable()

        Try
            ds.Fill(dta)
        Catch ex As Exception
            MsgBox("No se ha podido recuperar los tipo de habitación", MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            conn.Close()
            Exit Sub
        End Try

        DataGridViewreservas.DataSource = dta
        ' Freezes codigo through IV so they stay in view while the day columns scroll
        ' horizontally.
        DataGridViewreservas.Columns(0).Frozen = True
        DataGridViewreservas.Columns(1).Frozen = True
        DataGridViewreservas.Columns(2).Frozen = True
        DataGridViewreservas.Columns(3).Frozen = True
        DataGridViewreservas.Columns(4).Frozen = True
        DataGridViewreservas.Columns(5).Frozen = True
        DataGridViewreservas.Columns(6).Frozen = True
        DataGridViewreservas.Columns(7).Frozen = True
        CheckBoxusoredMR.Checked = False
        CheckBoxcunaMR.Checked = False

        ' Flag columns holding 0 are blanked and any other value is tinted light yellow, so only
        ' the set extras stand out. CZ and Precio are left as returned.
        For Each row As DataGridViewRow In DataGridViewreservas.Rows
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

        Next

        ' Rebuilds the summary grid that the delete handler reads. X covers assigned rooms found
        ' in DETALLEOCUPACION, A covers assigned rooms not found there, and P covers lines with no
        ' room. Each row counts lines per date, type, bed and pax, and that count is the Total
        ' used to bound the A quantity. The ISNULL inside NOT IN stops one null DONUMHABIACION
        ' from making the NOT IN false for every row.
        Dim consulta2v = "SELECT 'X' as Ckin,   COUNT(DRESFECHA)  as total,DRESFECHA, CHNOMBRE ,TCNOMBRECAMA ,DRESPAXREAL,DRESTIPOHAB,DRESTIPOCAMA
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

        Dim da2v As SqlCommand = New SqlCommand(consulta2v, conn)
        da2v.Parameters.AddWithValue("@idreserva", Convert.ToString(ca3idreserva))
        Dim ds2v As SqlDataAdapter = New SqlDataAdapter(da2v)
        Dim dta2v As DataTable = New DataTable()

        Try
            ds2v.Fill(dta2v)
        Catch ex As Exception
            MsgBox("No se ha podido recuperar los tipo de habitación", MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            conn.Close()
            Exit Sub
        End Try
        ' Columns 6 and 7 hold the type and bed ids. They are hidden but are still read by name
        ' when deleting.
        DataGridViewreservas2.DataSource = dta2v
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

        conn.Close()
        End Using

    End Sub

    ''' <summary>
    ''' Changing this filter clears the rows of the table bound to DataGridViewNRdisp and unbinds
    ''' the grid, so results from the old filter are not left on screen. dtLimpia is shared by all
    ''' three handlers here.
    ''' </summary>
    Private Sub CheckBoxsillaMR_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxsillaMR.CheckedChanged
        dtLimpia = DataGridViewNRdisp.DataSource
        If Not dtLimpia Is Nothing Then
            dtLimpia.Rows.Clear()
        End If
        DataGridViewNRdisp.DataSource = Nothing
    End Sub

    ''' <summary>
    ''' Same clearing as the handler above, for this checkbox.
    ''' </summary>
    Private Sub CheckBoxresreformaMR_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxresreformaMR.CheckedChanged
        dtLimpia = DataGridViewNRdisp.DataSource
        If Not dtLimpia Is Nothing Then
            dtLimpia.Rows.Clear()
        End If
        DataGridViewNRdisp.DataSource = Nothing
    End Sub

    ''' <summary>
    ''' Same clearing as the handlers above, for this checkbox.
    ''' </summary>
    Private Sub CheckBoxviscrzMR_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxviscrzMR.CheckedChanged
        dtLimpia = DataGridViewNRdisp.DataSource
        If Not dtLimpia Is Nothing Then
            dtLimpia.Rows.Clear()
        End If
        DataGridViewNRdisp.DataSource = Nothing
    End Sub

    ''' <summary>
    ''' Lets through digits, control keys such as backspace, and a comma. Setting Handled discards
    ''' any other key.
    ''' </summary>
    Private Sub TextBoxcantcruz_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBoxcantcruz.KeyPress
        Dim c As Char = e.KeyChar
        If Not Char.IsDigit(c) AndAlso Not Char.IsControl(c) AndAlso
        c <> ","c Then
            e.Handled = True
        End If
        ' A second comma is discarded when the box already holds one, so the text keeps at most
        ' one decimal separator from typing.
        If c = ","c AndAlso CType(sender, TextBox).Text.IndexOf(","c) > -1 Then
            e.Handled = True
        End If
    End Sub
End Class
