' Deletes a chosen number of booked room-nights from one reservation line, then reloads both
' reservation grids; it also handles the option checkboxes, key filters and payment-method
' checkboxes of the same form. The delete handler reads the Ckin marker (X, A or P) and the Total
' of the selected line in DataGridViewreservas2. Those values come from the status query that
' refills that grid at the end of the same handler, so each run prepares the data the next run
' checks. All SQL runs on one connection for the reservation number shown in Labelnumres2NR. The
' option checkboxes discard the availability grid through the shared dtLimpia field, and the
' payment checkboxes keep at most one method ticked.
Imports System.Data.SqlClient

Partial Public Class NuevaReserva2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Removes room-nights in four stages: it checks the selection and asks for a quantity, deletes
    ''' single rows from DETALLERESERVAS, rebuilds the day-by-day pivot grid, and rebuilds the
    ''' per-date status grid. Any failure shows a message, closes the connection and stops, so the
    ''' grids are only refreshed when every command succeeded.
    ''' </summary>
    Private Sub ToolStripMenuItem3_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem3.Click

        Dim textoIN1 As String = "", textoIN2 As String = ""
        Dim i As Integer, recibe As MsgBoxResult, cadenafin As String, cadenamesinicio As String, cadenamesfin As String, contin As Date, contfin As Date
        Dim valdouble As Double, cadenaresultadoint As String, cadenaresultado As String, valor As Long, chk As Integer
        Dim nm As String, contador As Integer, conta As Integer

        Dim qt As String, dt As DataTable, dtex As DataTable, da As SqlDataAdapter, cm As SqlCommand, cnx As SqlConnection, dia As String, mes As String, ano As String
        Dim dtch As DataTable, totrow As Integer, cantidad As Integer, fecha As String, idres As String, tipohab As Object, tipocama As Object, total As Integer
        Dim numcrm As String, CheckNRAdultosed As Integer, CheckNRAdultosadd As Integer, CheckNRMenoresed As Integer, cantidadtot2 As Integer = 0
        Dim CheckNRMenoresadd As Integer, fechaout As String, feccheck As String = "", er As Integer
        Dim qt2 As String, da2 As SqlDataAdapter, dt2 As DataTable, cm2 As SqlCommand
        Dim selectedRowCount As Integer = 0, ckin As String = "", ty As Integer

        ' Because exactly one row passes the check below, cantidadtot2 and ckin end up holding
        ' that row's Total and Ckin values.
        For Each row As DataGridViewRow In DataGridViewreservas2.SelectedRows
            cantidadtot2 = row.Cells("Total").Value()
            ckin = row.Cells("ckin").Value
            selectedRowCount = selectedRowCount + 1
        Next

        ' Both zero selected rows and several selected rows are rejected, so exactly one line is
        ' processed.
        If selectedRowCount = 0 Or selectedRowCount > 1 Then
            MsgBox("Selecciona al menos una linea para eliminar")
            Exit Sub
        End If

        ' X marks lines whose assigned room already appears in DETALLEOCUPACION, as computed by
        ' the status query at the end of this method.
        If ckin = "X" Then
            MsgBox("Ya han hecho Check-in en esa habitación, no se puede eliminar desde aqui")
            Exit Sub
        End If


        recibe = MsgBox("¿Seguro que quiere eliminar " & selectedRowCount & " registros?", MsgBoxStyle.YesNo, "¿Eliminar?")
        If recibe = MsgBoxResult.No Then
            Exit Sub
        End If

        Dim cantidadeliminar As String

        ' InputBox returns an empty string when cancelled, which fails IsNumeric, leaves cant2 at
        ' 0 and is rejected below.
        cantidadeliminar = InputBox("¿Cuantas quieres eliminar?")


        Dim cant2 As Integer = 0
        If IsNumeric(cantidadeliminar) Then cant2 = CInt(cantidadeliminar)

        ' The quantity must lie between 1 and the line's Total. For example, with Total 3, the
        ' inputs 1 to 3 pass and 0 or 4 cancel.
        If cant2 <= 0 Or cant2 > cantidadtot2 Then
            MsgBox("Cantidad no valida. Operación cancelada")
            Exit Sub
        End If

        cnx = New SqlConnection(CadenaConexionPrivaviaH)
        ' Open errors are swallowed here; the State test below is what decides whether to
        ' continue.
        Try
            cnx.Open()
        Catch ex As Exception
        End Try
        If cnx.State = ConnectionState.Open Then
        Else
            MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical)
            Exit Sub
        End If


        For Each row As DataGridViewRow In DataGridViewreservas2.SelectedRows

            'aqui hay que comprobar si tipohabitacion y tipocama y disponibilidad estan ocupadas por alguien ya en el rango de fechas elegido
            'si está no se puede quitar nada
            Dim puntero As Integer = 0

            ' Counts distinct rooms per date, room type and bed for this reservation that are
            ' linked to occupancy records, so the selected line's type and bed can be matched
            ' against them.
            qt = "SELECT  COUNT(distinct HANUMEROHAB) as cantidad, DOIDRESERVA,DOFECHA,HATIPOHABITACION,HAIDCAMA
	            FROM SHERCOGESTIONHOTEL.dbo.HABITACIONES
	            left join DETALLEOCUPACION on DONUMHABIACION = HANUMEROHAB
                where DOIDRESERVA = @reserva
                group by DOIDRESERVA,DOFECHA,HATIPOHABITACION,HAIDCAMA"

            cm = New SqlCommand(qt, cnx)
            cm.Parameters.AddWithValue("@reserva", Labelnumres2NR.Text.Trim())
            da2 = New SqlDataAdapter(cm)
            dtch = New DataTable()
            cm.CommandTimeout = 100

            Try
                da2.Fill(dtch)
            Catch ex As Exception
                MsgBox("No se ha podido comprobar si hay gente ya asignadas a las habitaciones" + vbLf + ex.Message, MsgBoxStyle.Critical)
                Me.Cursor = Cursors.Default
                cnx.Close()
                Exit Sub
            End Try

            ' cantocu stays 0 unless a grouped occupancy row matches the line's room type and bed,
            ' and only a zero value lets the deletion loop below run.
            Dim cantocu As Integer = 0, canttot As Integer = 0
            tipohab = row.Cells("DRESTIPOHAB").Value
            tipocama = row.Cells("DRESTIPOCAMA").Value

            If dtch.Rows.Count > 0 Then
                For i = 0 To dtch.Rows.Count - 1

                    If tipohab = Convert.ToInt32(dtch.Rows(i).Item("HATIPOHABITACION")) And tipocama = Convert.ToInt32(dtch.Rows(i).Item("HAIDCAMA")) Then
                        cantocu = Convert.ToInt32(dtch.Rows(i).Item("cantidad"))
                        If cant2 = cantocu Then

                        End If
                        cantocu = 1
                        If cantocu = 1 Then
                            MsgBox("No se puede eliminar, tiene ya huesped asignado", MsgBoxStyle.Critical)
                            Exit Sub
                        Else
                            'aqui se puede borrar

                            qt = "delete FROM SHERCOGESTIONHOTEL.dbo.DETALLERESERVAS where DRESID = '" & puntero & "'"

                            cm = New SqlCommand(qt, cnx)
                            da2 = New SqlDataAdapter(cm)
                            dtch = New DataTable()
                            cm.CommandTimeout = 100

                            Try
                                da2.Fill(dtch)
                            Catch ex As Exception
                                MsgBox("No se ha podido eliminar" + vbLf + ex.Message, MsgBoxStyle.Critical)
                                Me.Cursor = Cursors.Default
                                cnx.Close()
                                Exit Sub
                            End Try

                            'ahora borramos de exdtras reserva si es que hay
                            qt = "delete FROM SHERCOGESTIONHOTEL.dbo.EXTRASRESERVA where ARRESERVA = '" & puntero & "'"

                            cm = New SqlCommand(qt, cnx)
                            da2 = New SqlDataAdapter(cm)
                            dtch = New DataTable()
                            cm.CommandTimeout = 100

                            Try
                                da2.Fill(dtch)
                            Catch ex As Exception
                                MsgBox("No se ha podido eliminar de extra" + vbLf + ex.Message, MsgBoxStyle.Critical)
                                Me.Cursor = Cursors.Default
                                cnx.Close()
                                Exit Sub
                            End Try
                        End If
                    End If

                Next

            End If

            If cantocu = 0 Then

                ' Runs one single-row delete per unit requested. For example, cant2 = 2 on a line
                ' with Total 3 issues two deletes and leaves one row for that date, type and bed.
                For er = 1 To cant2

                    Dim varti = row.Cells("DRESTIPOHAB").Value
                    Dim vartcam = row.Cells("DRESTIPOCAMA").Value
                    ' Keeps the first ten characters of the cell's text, which drops any time part
                    ' when the date is shown in a ten-character form.
                    Dim vardes = Mid(row.Cells("DRESFECHA").Value, 1, 10)
                    Dim llave As String = ""

                    ckin = row.Cells("ckin").Value
                    ' For an A line, only rows whose room is set but not yet in DETALLEOCUPACION
                    ' for this reservation can be deleted, so checked-in rows of the same type and
                    ' date are untouched.
                    If ckin = "A" Then
                        llave = " and ( DRESHABITACION is not null and DRESHABITACION not In ( select isnull(DONUMHABIACION,'') from DETALLEOCUPACION where DOIDRESERVA = @reserva))"
                    End If

                    ' For a P line, only rows with no room assigned can be deleted.
                    If ckin.Trim() = "P" Then

                        llave = " and DRESHABITACION is null"

                    End If

                    ' TOP (1) limits each execution to one matching row, which makes the loop
                    ' count equal to the number of rows removed.
                    qt = "delete top (1) FROM SHERCOGESTIONHOTEL.dbo.DETALLERESERVAS where DRESTIPOHAB = @tipohab and DRESTIPOCAMA = @tipocama
                    and DRESFECHA = @fecha and DRESIDRESERVA = @reserva " & llave & ""

                    cm = New SqlCommand(qt, cnx)
                    cm.Parameters.AddWithValue("@tipohab", varti)
                    cm.Parameters.AddWithValue("@tipocama", vartcam)
                    cm.Parameters.AddWithValue("@fecha", vardes)
                    cm.Parameters.AddWithValue("@reserva", Labelnumres2NR.Text.Trim())
                    da2 = New SqlDataAdapter(cm)
                    dtch = New DataTable()
                    cm.CommandTimeout = 100

                    Try
                        da2.Fill(dtch)
                    Catch ex As Exception
                        MsgBox("No se ha podido eliminar" + vbLf + ex.Message, MsgBoxStyle.Critical)
                        Me.Cursor = Cursors.Default
                        cnx.Close()
                        Exit Sub
                    End Try
                Next

            End If


        Next

        ' contin is the end date minus one day and contfin is the start date, so the loop below
        ' covers each night from arrival to the day before departure. For example, arrival on day
        ' 10 and departure on day 13 give valor = 2 and the nights 10, 11 and 12.
        contin = DateAdd("d", -1, Mid(DateTimePickerNRFINNR.Value, 1, 10))
        contfin = Mid(DateTimePickerNRININR.Value, 1, 10)
        cadenafin = ""

        valor = DateDiff(DateInterval.Day, contfin, contin)

        cadenamesfin = ""
        ' Each night adds "[ddMMyyyy]" to cadenafin, the PIVOT IN list, and ",[ddMMyyyy] as D"
        ' plus the same eight digits to cadenamesfin, the matching select list. This makes one
        ' column per night whose name starts with a letter.
        For i = 0 To valor
            dia = ""
            mes = ""
            ano = ""

            dia = DateTimePickerNRININR.Value.AddDays(i).ToString("dd")
            mes = DateTimePickerNRININR.Value.AddDays(i).ToString("MM")
            ano = DateTimePickerNRININR.Value.AddDays(i).ToString("yyyy")
            cadenaresultado = dia & mes & ano

            If i = 0 Then
                cadenafin = "[" & cadenaresultado & "]"
            Else
                cadenafin = cadenafin & ",[" & cadenaresultado & "]"

            End If

            cadenamesfin = cadenamesfin & ",[" & cadenaresultado & "] as D" & cadenaresultado

        Next

        ' codigo pads the room type and bed ids to two digits each. For example, type 3 and bed 12
        ' give "0312", while ids of 10 or more are used unchanged. The PIVOT counts rows per night
        ' for every distinct combination of the other inner columns, so lines that differ in price
        ' or extras appear as separate rows.
        qt = "SELECT  case CAST(DRESTIPOHAB AS varchar)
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
		,DRUSOREDUCIDO as UR,DRESINVITADO as IV,DRESPRECIO as Precio  " & cadenamesfin & "
		
        FROM (SELECT CHNOMBRE ,TCNOMBRECAMA ,CONCAT(format(day(DRESFECHA),'00'), format(month(DRESFECHA),'00'), CAST(year(DRESFECHA) AS VARCHAR)) as dia
        ,DRESTIPOHAB,DRESTIPOCAMA, DRESSUPLETORIA,DRESCUNA,DRES2VERCRUZ,DRESSUPCRUZ,DRUSOREDUCIDO,DRESINVITADO,dressilla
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
        PIVOT ( count(chk) FOR dia IN (" & cadenafin & ")) AS Pivotdia  
        order by Tipo_habitación"

        cm = New SqlCommand(qt, cnx)
        cm.Parameters.AddWithValue("@reserva", Labelnumres2NR.Text.Trim())
        da = New SqlDataAdapter(cm)
        dt = New DataTable()

        Try
            da.Fill(dt)
        Catch ex As Exception
            MsgBox("No se ha podido recuperar los tipo de habitación", MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            cnx.Close()
            Exit Sub
        End Try

        ' The frozen columns are the first eight of the pivot result, from codigo to IV, so they
        ' stay visible while the day columns scroll.
        DataGridViewreservas.DataSource = dt
        DataGridViewreservas.Columns(0).Frozen = True
        DataGridViewreservas.Columns(1).Frozen = True
        DataGridViewreservas.Columns(2).Frozen = True
        DataGridViewreservas.Columns(3).Frozen = True
        DataGridViewreservas.Columns(4).Frozen = True
        DataGridViewreservas.Columns(5).Frozen = True
        DataGridViewreservas.Columns(6).Frozen = True
        DataGridViewreservas.Columns(7).Frozen = True

        ' Resets these three options after the grids change.
        CheckBoxusored.Checked = False
        CheckBoxconsup.Checked = False
        CheckBoxcuna.Checked = False

        ' A flag value of 0 is shown blank and any other value is highlighted.
        For Each fila As DataGridViewRow In DataGridViewreservas.Rows
            If fila.Cells("Sp").Value = "0" Then
                fila.Cells("Sp").Value = DBNull.Value
            Else
                fila.Cells("Sp").Style.BackColor = Color.LightYellow
            End If
            If fila.Cells("UR").Value = "0" Then
                fila.Cells("UR").Value = DBNull.Value
            Else
                fila.Cells("UR").Style.BackColor = Color.LightYellow
            End If
            If fila.Cells("IV").Value = "0" Then
                fila.Cells("IV").Value = DBNull.Value
            Else
                fila.Cells("IV").Style.BackColor = Color.LightYellow
            End If
            If fila.Cells("SLL").Value = "0" Then
                fila.Cells("SLL").Value = DBNull.Value
            Else
                fila.Cells("SLL").Style.BackColor = Color.LightYellow
            End If
            If fila.Cells("CU").Value = "0" Then
                fila.Cells("CU").Value = DBNull.Value
            Else
                fila.Cells("CU").Style.BackColor = Color.LightYellow
            End If
        Next

        'Aqui rellenamos el otro DTG de la derecha con la reserva editada
        qt = "SELECT 'X' as Ckin,   COUNT(DRESFECHA)  as total,DRESFECHA, CHNOMBRE ,TCNOMBRECAMA ,DRESPAXREAL,DRESTIPOHAB,DRESTIPOCAMA
        FROM SHERCOGESTIONHOTEL.dbo.DETALLERESERVAS d2
        inner join TIPOCAMA on DRESTIPOCAMA = TCID
        inner join TIPOHABITACION on DRESTIPOHAB = CHID
		where DRESIDRESERVA = @reserva and DRESHABITACION is not null
		and DRESHABITACION in ( select DONUMHABIACION from DETALLEOCUPACION where DOIDRESERVA = @reserva)"

        qt += "
		group by DRESFECHA,CHNOMBRE ,TCNOMBRECAMA ,DRESPAXREAL,DRESTIPOHAB,DRESTIPOCAMA
        
	union all

	SELECT 'A' as Ckin,    COUNT(DRESFECHA)  as total,DRESFECHA, CHNOMBRE ,TCNOMBRECAMA ,DRESPAXREAL,DRESTIPOHAB,DRESTIPOCAMA
        FROM SHERCOGESTIONHOTEL.dbo.DETALLERESERVAS d2
        inner join TIPOCAMA on DRESTIPOCAMA = TCID
        inner join TIPOHABITACION on DRESTIPOHAB = CHID
        where DRESIDRESERVA = @reserva and DRESHABITACION is not null
		and DRESHABITACION not in ( select isnull(DONUMHABIACION,'') from DETALLEOCUPACION where DOIDRESERVA = @reserva)"

        qt += "
		group by DRESFECHA,CHNOMBRE ,TCNOMBRECAMA ,DRESPAXREAL,DRESTIPOHAB,DRESTIPOCAMA

union all

	SELECT 'P' as Ckin,    COUNT(DRESFECHA)  as total,DRESFECHA, CHNOMBRE ,TCNOMBRECAMA ,DRESPAXREAL,DRESTIPOHAB,DRESTIPOCAMA
        FROM SHERCOGESTIONHOTEL.dbo.DETALLERESERVAS d2
        inner join TIPOCAMA on DRESTIPOCAMA = TCID
        inner join TIPOHABITACION on DRESTIPOHAB = CHID
        where DRESIDRESERVA = @reserva  and DRESHABITACION is  null
		group by DRESFECHA,CHNOMBRE ,TCNOMBRECAMA ,DRESPAXREAL,DRESTIPOHAB,DRESTIPOCAMA
		
		order by DRESFECHA,CHNOMBRE ,TCNOMBRECAMA ,DRESPAXREAL"

        cm = New SqlCommand(qt, cnx)
        cm.Parameters.AddWithValue("@reserva", Labelnumres2NR.Text.Trim())
        da = New SqlDataAdapter(cm)
        dt = New DataTable()

        Try
            da.Fill(dt)
        Catch ex As Exception
            MsgBox("No se ha podido recuperar los tipo de habitación", MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            cnx.Close()
            Exit Sub
        End Try

        ' Columns 6 and 7 hold the type and bed ids; they are hidden but stay in the row, because
        ' the delete steps read them by name.
        DataGridViewreservas2.DataSource = dt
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

        cnx.Close()

    End Sub

    ''' <summary>
    ''' Shows the quantity box only while the option is ticked and resets it to "0" in both states,
    ''' so a hidden box never keeps an old number.
    ''' </summary>
    Private Sub CheckBoxviscrz_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxviscrz.CheckedChanged

        If CheckBoxviscrz.Checked Then
            Label10.Visible = True
            TextBoxcantcruz.Visible = True
            TextBoxcantcruz.Text = "0"
        Else
            Label10.Visible = False
            TextBoxcantcruz.Visible = False
            TextBoxcantcruz.Text = "0"
        End If

        ' Empties and unbinds the availability grid because its results no longer match the
        ' changed options, so availability has to be queried again.
        dtLimpia = DataGridViewNRdisp.DataSource

        If dtLimpia IsNot Nothing Then
            dtLimpia.Rows.Clear()
        End If

        DataGridViewNRdisp.DataSource = Nothing

    End Sub

    ''' <summary>
    ''' Lets only digits and control keys such as Backspace through; any other typed key is
    ''' discarded.
    ''' </summary>
    Private Sub TextBoxcantcruz_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBoxcantcruz.KeyPress
        Dim caracter As Char = e.KeyChar
        ' Verificar si la tecla pulsada no es un digito

        If Not Char.IsDigit(caracter) AndAlso Not Char.IsControl(caracter) Then
            e.Handled = True
        End If
    End Sub

    Private Sub CheckBoxsilla_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxsilla.CheckedChanged

        ' Same reset as for the other options: a change to this checkbox invalidates any
        ' availability results already shown.
        dtLimpia = DataGridViewNRdisp.DataSource

        If dtLimpia IsNot Nothing Then
            dtLimpia.Rows.Clear()
        End If

        DataGridViewNRdisp.DataSource = Nothing

    End Sub

    Private Sub CheckBoxresreforma_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxresreforma.CheckedChanged
        dtLimpia = DataGridViewNRdisp.DataSource

        If dtLimpia IsNot Nothing Then
            dtLimpia.Rows.Clear()
        End If

        DataGridViewNRdisp.DataSource = Nothing
    End Sub

    ''' <summary>
    ''' Accepts digits, control keys and a comma as the decimal separator.
    ''' </summary>
    Private Sub TextBoxprecionr_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBoxprecionr2.KeyPress
        Dim caracter As Char = e.KeyChar

        ' Verificar si la tecla pulsada no es un digito o punto decimal
        If Not Char.IsDigit(caracter) AndAlso Not Char.IsControl(caracter) AndAlso caracter <> "," Then
            e.Handled = True
        End If

        ' Verificar si la tecla pulsada es un punto decimal y si ya hay uno en el TextBox
        If caracter = "," AndAlso CType(sender, TextBox).Text.IndexOf(",") > -1 Then
            e.Handled = True
        End If

    End Sub

    Private Sub ComboBoxcddondeinv2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxcddondeinv2.SelectedIndexChanged

    End Sub

    Private Sub PictureBox2_Click(sender As Object, e As EventArgs) Handles PictureBox2.Click
        VerDisponibilidadTipologia.ShowDialog()
    End Sub

    ''' <summary>
    ''' Only the transfer method shows the bank panel. Ticking any other method clears this box,
    ''' which runs this handler again and hides the panel.
    ''' </summary>
    Private Sub CheckBoxNRTrans_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxNRTrans.CheckedChanged
        If CheckBoxNRTrans.Checked Then
            Panel1Banco.Visible = True
            CheckBoxNRDestino.Checked = False
            CheckBoxNREfect.Checked = False
            CheckBoxNRTarj.Checked = False
        Else
            Panel1Banco.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' The payment checkboxes act as a group where at most one is ticked. Clearing the others fires
    ''' their handlers, but those only act when their box is checked, so the chain stops after one
    ''' step.
    ''' </summary>
    Private Sub CheckBoxNRDestino_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxNRDestino.CheckedChanged
        If CheckBoxNRDestino.Checked Then
            CheckBoxNREfect.Checked = False
            CheckBoxNRTarj.Checked = False
            CheckBoxNRTrans.Checked = False
        End If
    End Sub

    Private Sub CheckBoxNREfect_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxNREfect.CheckedChanged
        If CheckBoxNREfect.Checked Then
            CheckBoxNRDestino.Checked = False
            CheckBoxNRTarj.Checked = False
            CheckBoxNRTrans.Checked = False
        End If
    End Sub

    Private Sub CheckBoxNRTarj_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxNRTarj.CheckedChanged
        If CheckBoxNRTarj.Checked Then
            CheckBoxNRDestino.Checked = False
            CheckBoxNREfect.Checked = False
            CheckBoxNRTrans.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Keeps the count of minors to digits and control keys only.
    ''' </summary>
    Private Sub TextBoxnummenores_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBoxnummenores.KeyPress
        Dim caracter As Char = e.KeyChar

        ' Verificar si la tecla pulsada no es un digito
        If Not Char.IsDigit(caracter) AndAlso Not Char.IsControl(caracter) Then
            e.Handled = True
        End If
    End Sub

End Class
