Imports System.Data.SqlClient
Imports System.Text.RegularExpressions
''' <summary>
''' Edits the restaurant booking picked in GestionReservasRest, which hands it over in the mr*r
''' globals (mridreservar is the RESRID). Saving updates RESERVASREST and writes a trace with
''' TZDONDE = 1, as ReservaRest does for a new booking; "Ver trazas" opens TrazasReserva for the
''' booking's history (VerTrazasRt).
''' </summary>
Public Class ModificarResRest

    ' The booking as it was opened, to tell in the trace what has changed.
    Dim fechaant, horaant, paxant, servicioant, comedorant, nombreant, telefant, correoant, obserant As String

    ''' <summary>
    ''' Load runs three steps in an order that matters. It fills the controls from the mr*r globals,
    ''' then binds the dining-room combo and picks its row, and only then copies every control into
    ''' the ...ant fields. comedorant reads ComboBoxmrrcom.Text, which shows the stored room only
    ''' after binding and selection, so an earlier snapshot would make every save report a
    ''' dining-room change.
    ''' </summary>
    Private Sub ModificarResRest_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Labelmrrnum.Text = mridreservar
        ' When mrfechar is not a date, the picker keeps the value it already shows. fechaant is
        ' read from the picker, not from mrfechar, so leaving the date untouched still counts as
        ' no change.
        If IsDate(mrfechar) Then
            DateTimePickermrr.Value = CDate(mrfechar)
        End If
        ' If(x, "") turns a Nothing global into an empty string, so the boxes and the later Trim
        ' comparisons always work on a string.
        MaskedTextBoxmrrhora.Text = If(mrhorar, "")
        TextBoxmrrpax.Text = If(mrPAXr, "")
        ' FindStringExact gives -1 when the stored service name is not among the items, which
        ' leaves the combo blank; the save then refuses until a service is chosen.
        ComboBoxmrrserv.SelectedIndex = ComboBoxmrrserv.FindStringExact(If(mrservicior, ""))
        TextBoxmrrnom.Text = If(mrnombrer, "")
        TextBoxmrrtel.Text = If(mrtelefr, "")
        TextBoxmrremail.Text = If(mrcorreor, "")
        TextBoxmrrobs.Text = If(mrobservar, "")

        Dim conex As New SqlConnection(CadenaConexionPrivaviaH)
        conex.Open()
        If conex.State = ConnectionState.Open Then
        Else
            MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' The same dining rooms that ReservaRest offers.
        Dim cmdcom As New SqlCommand("SELECT COMID,COMNOMBRE
        FROM SHERCOGESTIONHOTEL.dbo.COMEDORES
        where comid <> 5
        order by COMNOMBRE", conex)
        Dim adapcom As New SqlDataAdapter(cmdcom)
        Dim tablacom As New DataTable
        Try
            adapcom.Fill(tablacom)
        Catch ex As Exception
            MsgBox("No se ha podido obtener los comedores" & vbLf & ex.Message, MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try
        conex.Close()
        ' The combo is bound after the connection is closed; the filled DataTable holds the rows,
        ' so the binding needs no open connection.
        With ComboBoxmrrcom
            .DataSource = tablacom
            .DisplayMember = "COMNOMBRE"
            .ValueMember = "COMID"
        End With
        ' The match is on the displayed COMNOMBRE, because mrcomedor holds the room name rather
        ' than its COMID. An unknown name gives index -1, and the save then asks for a dining
        ' room.
        ComboBoxmrrcom.SelectedIndex = ComboBoxmrrcom.FindStringExact(If(mrcomedor, ""))

        ' The date is kept as dd/MM/yyyy text in the invariant culture, the same form fechanueva
        ' takes at save. The time of day is therefore ignored, and only a different day counts as
        ' a change.
        fechaant = DateTimePickermrr.Value.ToString("dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture)
        horaant = MaskedTextBoxmrrhora.Text
        ' Text values are trimmed here just as at save time, so spaces added or removed at the
        ' ends are not reported as changes.
        paxant = TextBoxmrrpax.Text.Trim
        servicioant = ComboBoxmrrserv.Text
        comedorant = ComboBoxmrrcom.Text
        nombreant = TextBoxmrrnom.Text.Trim
        telefant = TextBoxmrrtel.Text.Trim
        correoant = TextBoxmrremail.Text.Trim
        obserant = TextBoxmrrobs.Text.Trim
    End Sub

    ''' <summary>
    ''' Save runs validation, the service id, the change list, the closure check (only when the day
    ''' moved), the update and then the trace, stopping at the first step that fails. The update and
    ''' the trace are separate commands, so a failed trace leaves the update already written.
    ''' </summary>
    Private Sub PictureBoxmrrgua_Click(sender As Object, e As EventArgs) Handles PictureBoxmrrgua.Click
        ' Read as (empty Or not numeric) OrElse CInt(...) <= 0, so CInt is reached only for
        ' numeric text; "0" and negative numbers fail the last test.
        If TextBoxmrrpax.Text.Trim = "" Or Not IsNumeric(TextBoxmrrpax.Text.Trim) OrElse CInt(TextBoxmrrpax.Text.Trim) <= 0 Then
            MsgBox("No se ha puesto el pax", MsgBoxStyle.Critical)
            Exit Sub
        ElseIf TextBoxmrrnom.Text.Trim = "" Then
            MsgBox("No se ha puesto el nombre completo", MsgBoxStyle.Critical)
            Exit Sub
        ElseIf TextBoxmrrtel.Text.Trim = "" Then
            MsgBox("No se ha puesto el teléfono", MsgBoxStyle.Critical)
            Exit Sub
        ElseIf ComboBoxmrrserv.Text = "" Then
            MsgBox("No se ha puesto el tipo de servicio", MsgBoxStyle.Critical)
            Exit Sub
        ElseIf ComboBoxmrrcom.SelectedIndex < 0 Then
            MsgBox("No se ha puesto el comedor", MsgBoxStyle.Critical)
            Exit Sub
        ElseIf Len(MaskedTextBoxmrrhora.Text.Trim) < 5 Then
            MsgBox("LA HORA DEBE TENER 4 CIFRAS")
            Exit Sub
        End If
        ' The address is optional: an empty box skips the pattern test. Any non-empty text must
        ' have a name, an @, a domain, and a dot followed by at least two letters.
        If TextBoxmrremail.Text.Trim <> "" And Not Regex.IsMatch(TextBoxmrremail.Text.Trim, "^[a-zA-Z0-9._%+-]+@[a-zA-Z0-9.-]+\.[a-zA-Z]{2,}$") Then
            MsgBox("Correo mal puesto")
            Exit Sub
        End If

        ' Service name to RESRTIPOCOMIDA, the same ids ReservaRest stores.
        Dim tipocomidaid As String = "11"
        ' A service name outside the four cases keeps the default "11".
        Select Case ComboBoxmrrserv.Text
            Case "Desayuno"
                tipocomidaid = "1"
            Case "Comida"
                tipocomidaid = "11"
            Case "Cena"
                tipocomidaid = "12"
            Case "Merienda"
                tipocomidaid = "10"
        End Select
        ' Uppercasing happens before the comparison, and the name and observation tests compare
        ' against the uppercased snapshots, so a change only of letter case is not a change. For
        ' example, a stored "Garcia" shows as "GARCIA" and matches nombreant.ToUpper.
        TextBoxmrrnom.Text = TextBoxmrrnom.Text.ToUpper
        TextBoxmrrobs.Text = TextBoxmrrobs.Text.ToUpper
        Dim fechanueva As String = DateTimePickermrr.Value.ToString("dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture)

        ' What has changed, for the trace.
        Dim cambios As String = ""
        ' Each changed field adds " field old -> new;" to cambios. For example, pax 2 to 4 and
        ' time 13:30 to 14:00 give " pax 2 -> 4; hora 13:30 -> 14:00;".
        If fechanueva <> fechaant Then cambios &= " fecha " & fechaant & " -> " & fechanueva & ";"
        If MaskedTextBoxmrrhora.Text <> horaant Then cambios &= " hora " & horaant & " -> " & MaskedTextBoxmrrhora.Text & ";"
        If TextBoxmrrpax.Text.Trim <> paxant Then cambios &= " pax " & paxant & " -> " & TextBoxmrrpax.Text.Trim & ";"
        If ComboBoxmrrserv.Text <> servicioant Then cambios &= " servicio " & servicioant & " -> " & ComboBoxmrrserv.Text & ";"
        If ComboBoxmrrcom.Text <> comedorant Then cambios &= " comedor " & comedorant & " -> " & ComboBoxmrrcom.Text & ";"
        If TextBoxmrrnom.Text.Trim <> nombreant.ToUpper Then cambios &= " nombre " & nombreant & " -> " & TextBoxmrrnom.Text.Trim & ";"
        If TextBoxmrrtel.Text.Trim <> telefant Then cambios &= " teléfono " & telefant & " -> " & TextBoxmrrtel.Text.Trim & ";"
        If TextBoxmrremail.Text.Trim <> correoant Then cambios &= " email " & correoant & " -> " & TextBoxmrremail.Text.Trim & ";"
        ' The observation text itself is not copied into the trace; only the word "observación"
        ' marks that it changed.
        If TextBoxmrrobs.Text.Trim <> obserant.ToUpper Then cambios &= " observación;"
        ' An empty list means nothing differs from the snapshot, and the form stays open without
        ' touching the database.
        If cambios = "" Then
            MsgBox("No se ha cambiado nada")
            Exit Sub
        End If

        Dim conex As New SqlConnection(CadenaConexionPrivaviaH)
        conex.Open()
        If conex.State = ConnectionState.Open Then
        Else
            MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' A booking is not moved to a day on which the restaurant is closed, as in ReservaRest.
        If fechanueva <> fechaant Then
            ' The check runs only when the day changed, so a booking already on a closed day can
            ' still have its other fields edited.
            Dim cmdcierre As New SqlCommand("SELECT * FROM [SHERCOGESTIONHOTEL].[dbo].[CIERRESRESTAURANTE] where crfecha = @fecha", conex)
            cmdcierre.Parameters.AddWithValue("@fecha", fechanueva)
            Dim adapcierre As New SqlDataAdapter(cmdcierre)
            Dim tablacierre As New DataTable
            cmdcierre.CommandTimeout = 100
            Try
                adapcierre.Fill(tablacierre)
            Catch ex As Exception
                MsgBox("No se ha podido comprobar si esta cerrado el restaurante" & vbLf & ex.Message, MsgBoxStyle.Critical)
                Me.Cursor = Cursors.Default
                conex.Close()
                Exit Sub
            End Try
            ' Any row in CIERRESRESTAURANTE for that day blocks the move, whatever else the row
            ' holds.
            If tablacierre.Rows.Count > 0 Then
                MsgBox("El restaurante está cerrado ese día. No se permiten más reservas.")
                conex.Close()
                Exit Sub
            End If
        End If

        ' All columns are written each time, not only the changed ones; RESRID limits the update
        ' to the booking that was opened.
        Dim cmdmod As New SqlCommand("update SHERCOGESTIONHOTEL.dbo.RESERVASREST set RESRFECHARES = @fechares,RESRHORA = @hora,RESRPAX = @pax,
        RESRTIPOCOMIDA = @tipocomida,RESRTIDCOMEDOR = @comedor,RESRNOMBRECOMPLETO = @nombre,RESRTELEFONO = @telefono,
        RESREMAIL = @email,RESROBSERVACION = @observacion
        where RESRID = @resrid", conex)
        cmdmod.Parameters.AddWithValue("@fechares", fechanueva)
        cmdmod.Parameters.AddWithValue("@hora", MaskedTextBoxmrrhora.Text)
        cmdmod.Parameters.AddWithValue("@pax", TextBoxmrrpax.Text.Trim)
        cmdmod.Parameters.AddWithValue("@tipocomida", tipocomidaid)
        ' SelectedValue is the COMID of the chosen row, because ValueMember is COMID.
        cmdmod.Parameters.AddWithValue("@comedor", Convert.ToString(ComboBoxmrrcom.SelectedValue))
        cmdmod.Parameters.AddWithValue("@nombre", TextBoxmrrnom.Text.Trim)
        cmdmod.Parameters.AddWithValue("@telefono", TextBoxmrrtel.Text.Trim)
        cmdmod.Parameters.AddWithValue("@email", TextBoxmrremail.Text.Trim)
        cmdmod.Parameters.AddWithValue("@observacion", TextBoxmrrobs.Text.Trim)
        cmdmod.Parameters.AddWithValue("@resrid", If(mridreservar, ""))
        Dim adapmod As New SqlDataAdapter(cmdmod)
        Dim tablamod As New DataTable
        cmdmod.CommandTimeout = 100
        Try
            ' Fill only runs the update.
            adapmod.Fill(tablamod)
        Catch ex As Exception
            MsgBox("No se ha podido modificar la reserva de restaurante" & vbLf & ex.Message, MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try

        ' Action 5 is the booking change; TZDONDE = 1 keeps it with the restaurant traces.
        Dim cmdtz As New SqlCommand("insert into trazas (TZFECHA,TZEMPLEADO,TZRESERVA,TZIDACCION,TZOBSERVACION,TZDONDE)
                        values (@fecha,@empleado,@reserva,5,
                        'Modificada reserva de restaurante:' + @cambios,1)", conex)
        ' CStr(Date.Now) gives the date and time as text in the current culture.
        cmdtz.Parameters.AddWithValue("@fecha", CStr(Date.Now))
        cmdtz.Parameters.AddWithValue("@empleado", Convert.ToString(UsuarioActivo))
        cmdtz.Parameters.AddWithValue("@reserva", If(mridreservar, ""))
        cmdtz.Parameters.AddWithValue("@cambios", cambios)
        Dim adaptz As New SqlDataAdapter(cmdtz)
        Dim tablatz As New DataTable
        cmdtz.CommandTimeout = 100
        Try
            adaptz.Fill(tablatz)
        Catch ex As Exception
            MsgBox("No se ha podido añadir la traza" & vbLf & ex.Message, MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try
        ' The connection is closed only after both the update and the trace succeed; Me.Close then
        ' runs ModificarResRest_Closing.
        conex.Close()
        MsgBox("Reserva modificada con éxito")
        Me.Close()
    End Sub

    Private Sub PictureBoxmrrtz_Click(sender As Object, e As EventArgs) Handles PictureBoxmrrtz.Click
        ' TrazasReserva lists the traces of booking VerTrazasRt, set by GestionReservasRest.
        VerTrazasRt = mridreservar
        ' ShowDialog blocks this form until the trace window is closed.
        TrazasReserva.ShowDialog()
    End Sub

    Private Sub PictureBoxmrrsal_Click(sender As Object, e As EventArgs) Handles PictureBoxmrrsal.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Disposing in Closing means the next use of the form creates a fresh instance, so Load runs
    ''' again with whatever the globals hold then.
    ''' </summary>
    Private Sub ModificarResRest_Closing(sender As Object, e As ComponentModel.CancelEventArgs) Handles Me.Closing
        ' Cerrar FORMULARIO
        Me.Dispose()
    End Sub
End Class
