Imports System.Data.SqlClient
''' <summary>
''' The earlier reservation list: search reservations and send the chosen one to ReAsignar
''' Habitaciones, which reads the rr* values that the reassign button sets (as Gestión de
''' Reservas sets them for its own reassign button).
''' </summary>
Public Class GestionReservas2
    Dim dtLimpia As New DataTable
    Dim celdapgr As New System.Windows.Forms.DataGridViewCheckBoxColumn
    Dim contaCOM2 = 0
    Dim causasinfac = ""

    ''' <summary>
    ''' Lists active reservations by number, name, room and dates (entry, exit, staying on a date,
    ''' each with its operator); with no filter, those staying today. Paid ones too when ticked.
    ''' </summary>
    Private Sub PictureBoxgract_Click(sender As Object, e As EventArgs) Handles PictureBoxgract.Click
        Dim where As String = ""
        ' Each date filter is added only when its trimmed text is longer than four characters. The
        ' comparison operator comes from the paired combo's text, so choosing ">=" gives
        ' "RESFECHAINI >= @fechaini".
        If Len(MaskedTextBoxinibus.Text.Trim) > 4 Then where &= " AND RESFECHAINI " & ComboBoxrtcontrolgr.Text.Trim & " @fechaini"
        If Len(MaskedTextBoxfinbus.Text.Trim) > 4 Then where &= " AND RESFECHAFIN " & ComboBoxrtcontrolgrs.Text.Trim & " @fechafin"
        If Len(MaskedTextBoxCont.Text.Trim) > 4 Then where &= " AND @fechacont between RESFECHAINI and RESFECHAFIN"
        ' The name is matched against the full name built from the three name columns, so any
        ' fragment such as a surname alone finds the reservation.
        If TextBoxNomBus.Text.Trim <> "" Then where &= " AND rtrim(USNOMBRE) + ' ' + rtrim(USAPELLIDO1) + ' ' + rtrim(USAPELLIDO2) like '%' + @nombre + '%'"
        If TextBoxgrresbus.Text.Trim <> "" Then where &= " AND RESID = @idreserva"
        ' Filtering rooms through a subquery keeps one row per reservation, even when the room
        ' appears in several detail lines.
        If TextBoxbushab.Text.Trim <> "" Then where &= " AND RESID in (select DRESIDRESERVA from DETALLERESERVAS where DRESHABITACION = @habitacion)"
        ' The paid check is applied after this test, so ticking it alone still counts as no
        ' filter. In that case the stay-date box is filled with the first ten characters of the
        ' current date as text, and the search lists reservations running today.
        If where = "" Then
            MaskedTextBoxCont.Text = Mid(Date.Now, 1, 10)
            where = " AND @fechacont between RESFECHAINI and RESFECHAFIN"
        End If
        ' When unticked, only reservations with RESPAGADO 'N' are listed.
        If CheckBoxgrpendpago.Checked = False Then where &= " AND RESPAGADO = 'N'"

        Dim ConBD As New SqlConnection(CadenaConexionPrivaviaH)
        ConBD.Open()
        If ConBD.State <> ConnectionState.Open Then
            MsgBox("No se ha podido conectar al servidor", vbCritical)
            Exit Sub
        End If
        Dim cmd As New SqlCommand("SELECT RESID,rtrim(USNOMBRE) + ' ' + rtrim(USAPELLIDO1) + ' ' + rtrim(USAPELLIDO2) as nombre,
        RESFECHAINI,RESFECHAFIN,RESFECHAFIN2,RESPAX,TCONOMBRE,RESIDTIPOCOMIDA,RESPAGADO,RESCHECKOUT,RESOBSERVACION
        FROM RESERVAS
        inner join CLIENTESRESERVA on USID = RESIDCLIENTE
        left join TIPOCOMIDA on RESIDTIPOCOMIDA = TCOID
        WHERE RESESTADO = 0" & where & " ORDER BY RESFECHAINI", ConBD)
        ' All six parameters are added whatever the filters are, because the where text decides
        ' which ones the query refers to.
        cmd.Parameters.AddWithValue("@fechaini", MaskedTextBoxinibus.Text)
        cmd.Parameters.AddWithValue("@fechafin", MaskedTextBoxfinbus.Text)
        cmd.Parameters.AddWithValue("@fechacont", MaskedTextBoxCont.Text)
        cmd.Parameters.AddWithValue("@nombre", TextBoxNomBus.Text.Trim)
        cmd.Parameters.AddWithValue("@idreserva", TextBoxgrresbus.Text.Trim)
        cmd.Parameters.AddWithValue("@habitacion", TextBoxbushab.Text.Trim)
        Dim dt As New DataTable
        Try
            Dim da As New SqlDataAdapter(cmd)
            da.Fill(dt)
        Catch ex As Exception
            MsgBox("No se ha podido recuperar las reservas" & vbLf & ex.Message, vbCritical)
            ' On failure the grid keeps its previous rows, and Finally closes the connection on
            ' both paths.
            Exit Sub
        Finally
            ConBD.Close()
        End Try

        ' The column names here must match the SELECT list and its alias. RESFECHAFIN2 and
        ' RESIDTIPOCOMIDA are hidden but stay in the grid, because the reassign button reads them
        ' from the row.
        DataGridViewgrreservas.DataSource = dt
        DataGridViewgrreservas.Columns("RESID").HeaderText = "Nº Res"
        DataGridViewgrreservas.Columns("nombre").HeaderText = "Nombre"
        DataGridViewgrreservas.Columns("RESFECHAINI").HeaderText = "Entrada"
        DataGridViewgrreservas.Columns("RESFECHAFIN").HeaderText = "Salida"
        DataGridViewgrreservas.Columns("RESFECHAFIN2").Visible = False
        DataGridViewgrreservas.Columns("RESPAX").HeaderText = "PAX"
        DataGridViewgrreservas.Columns("TCONOMBRE").HeaderText = "Régimen"
        DataGridViewgrreservas.Columns("RESIDTIPOCOMIDA").Visible = False
        DataGridViewgrreservas.Columns("RESPAGADO").HeaderText = "Pagado"
        DataGridViewgrreservas.Columns("RESCHECKOUT").HeaderText = "Check out"
        DataGridViewgrreservas.Columns("RESOBSERVACION").HeaderText = "Observación"
        ' Shows how many reservations the search returned.
        Labelgrres.Text = dt.Rows.Count
    End Sub

    ''' <summary>
    ''' Clears every search box, so a search right after this falls back to today's stays.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        TextBoxgrresbus.Text = ""
        TextBoxNomBus.Text = ""
        TextBoxbushab.Text = ""
        MaskedTextBoxinibus.Text = ""
        MaskedTextBoxfinbus.Text = ""
        MaskedTextBoxCont.Text = ""
    End Sub

    ''' <summary>
    ''' Opens ReAsignar Habitaciones in Principal for the one reservation chosen.
    ''' </summary>
    Private Sub PictureBoxgrreasig_Click(sender As Object, e As EventArgs) Handles PictureBoxgrreasig.Click
        ' Reassignment works on exactly one reservation; none or several selected rows stop here.
        If DataGridViewgrreservas.SelectedRows.Count <> 1 Then
            MsgBox("Selecciona una reserva (solo una)")
            Exit Sub
        End If
        Dim row As DataGridViewRow = DataGridViewgrreservas.SelectedRows(0)
        ' A checked-out reservation goes on only with the modification code, as in Gestión de Reservas.
        If Convert.ToString(row.Cells("RESCHECKOUT").Value).Trim = "S" Then
            MsgBox("Reserva ya con check out, no se puede añadir nada")
            ' A wrong code leaves the rr* values untouched and opens nothing.
            If InputBox("Escribe el codigo de modificación", "") <> My.Settings.CodigoModificacion Then Exit Sub
        End If
        ' The rr* values must be set before ReAsignar Habitaciones is opened. Mid keeps the first
        ' ten characters of each date's text, which drops the time part.
        rridreserva = Trim(row.Cells("RESID").Value)
        rrfechaini = Mid(row.Cells("RESFECHAINI").Value, 1, 10)
        rrfechafin = Mid(row.Cells("RESFECHAFIN").Value, 1, 10)
        ' RESFECHAFIN2 can be null, in which case rrfechafin2 becomes an empty string.
        rrfechafin2 = Mid(Convert.ToString(row.Cells("RESFECHAFIN2").Value), 1, 10)
        rrPAX = Trim(row.Cells("RESPAX").Value)
        rrtipocomida = Trim(row.Cells("RESIDTIPOCOMIDA").Value)
        Principal.AbrirEnPanel(New ReAsignarHabitaciones)
    End Sub

    Private Sub PictureBox2_Click(sender As Object, e As EventArgs) Handles PictureBox2.Click
        ' Removes the button labelled "Gestión Reservas2" from Principal's button bar before this
        ' form is disposed.
        For Each ctrl As Control In Principal.FlowLayoutBotones.Controls
            If ctrl.Text = "Gestión Reservas2" Then
                ctrl.Dispose()
            End If
        Next

        Me.Dispose()
        Me.Close()
    End Sub

End Class
