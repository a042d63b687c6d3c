Imports System.Data.SqlClient
''' <summary>
''' Books a salon: a DETALLESALONES row and its charge in EXTRASRESERVA (product 359, the one
''' NuevaReserva2 counts as a salon booking), whose ARID is kept in DSALIDEXTRA so that Gestión
''' Salones can cancel both. Opened from the menu (docked) and modal from GestionReservas,
''' GestionSalones and NuevaReserva2, which hand over SalonReserva (0 = no reservation),
''' SalonNombre and SalonTelefono.
''' </summary>
Public Class ReservarSalon

    ''' <summary>
    ''' Fills the form from the values the caller set before opening it, then loads the salon list.
    ''' SalonNombre and SalonTelefono may be Nothing, and then their boxes start empty. The date
    ''' starts at today because the save handler refuses any earlier day.
    ''' </summary>
    Private Sub ReservarSalon_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Labelrsres.Text = SalonReserva
        TextBoxrsresp.Text = If(SalonNombre, "")
        TextBoxrstel.Text = If(SalonTelefono, "")
        DateTimePickerrs.Value = Date.Today

        Dim conex As New SqlConnection(CadenaConexionPrivaviaH)
        conex.Open()
        If conex.State = ConnectionState.Open Then
        Else
            MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' Only salons in use, as in Gestión Salones.
        Dim cmd As New SqlCommand("SELECT SALID,SALNOMBRE FROM SALONES WHERE SALUSO = 0 order by SALNOMBRE", conex)
        Dim da As New SqlDataAdapter(cmd)
        Dim dt As New DataTable
        Try
            da.Fill(dt)
        Catch ex As Exception
            MsgBox("No se ha podido encontrar los salones", MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try
        conex.Close()
        ' SelectedValue then yields SALID and Text yields SALNOMBRE, and the save handler reads
        ' both: the id for the queries and the name for the observation and the message.
        With ComboBoxrssalon
            .DataSource = dt
            .DisplayMember = "SALNOMBRE"
            .ValueMember = "SALID"
        End With
        ' Binding selects the first row, so clearing the selection makes the user choose a salon,
        ' which the save handler's SelectedIndex < 0 check enforces.
        ComboBoxrssalon.SelectedIndex = -1
    End Sub

    ''' <summary>
    ''' Validates the inputs, checks for an overlapping booking, reads the VAT, then writes the
    ''' charge and finally the salon detail. The charge must be inserted first because the detail
    ''' row stores that charge's ARID, which is read back between the two inserts.
    ''' </summary>
    Private Sub PictureBoxrsgua_Click(sender As Object, e As EventArgs) Handles PictureBoxrsgua.Click
        Dim entrada As String = MaskedTextBoxrsent.Text
        Dim salida As String = MaskedTextBoxrssal.Text
        ' A price typed as 12.50 becomes 12,50 before IsNumeric and CDec parse it, matching a
        ' culture that uses the comma as its decimal separator.
        Dim precio As String = Replace(TextBoxrsprecio.Text.Trim, ".", ",")
        If ComboBoxrssalon.SelectedIndex < 0 Then
            MsgBox("No se ha seleccionado el salón", MsgBoxStyle.Critical)
            Exit Sub
        End If
        If DateTimePickerrs.Value.Date < Date.Today Then
            MsgBox("No se ha puesto la fecha bien", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' A time shorter than five characters, such as 9:30, is refused even though IsDate would
        ' accept it. This keeps both times in the HH:mm form that the ordinal comparison and the
        ' overlap query rely on. IsDate then refuses values like 25:00.
        If Len(entrada.Trim) < 5 Or Len(salida.Trim) < 5 Or Not IsDate(entrada) Or Not IsDate(salida) Then
            MsgBox("LA HORA DEBE TENER 4 CIFRAS")
            Exit Sub
        End If
        ' Both are HH:mm, so they compare as text.
        If String.CompareOrdinal(salida, entrada) <= 0 Then
            MsgBox("La hora de salida tiene que ser posterior a la de entrada", MsgBoxStyle.Critical)
            Exit Sub
        End If
        If precio = "" Or Not IsNumeric(precio) Then
            MsgBox("No se ha puesto el precio", MsgBoxStyle.Critical)
            Exit Sub
        End If
        If TextBoxrsresp.Text.Trim = "" Then
            MsgBox("No se ha puesto el responsable", MsgBoxStyle.Critical)
            Exit Sub
        End If
        If TextBoxrstel.Text.Trim = "" Then
            MsgBox("Falta poner el teléfono", MsgBoxStyle.Critical)
            Exit Sub
        End If
        Dim idsalon As String = Convert.ToString(ComboBoxrssalon.SelectedValue)
        ' The invariant culture keeps the slashes literal on any machine, so the overlap check and
        ' both inserts use the same date text.
        Dim fecha As String = DateTimePickerrs.Value.ToString("dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture)
        ' When SalonReserva is 0, the charge and the detail are both stored under reservation 0.
        Dim reserva As String = CStr(SalonReserva)

        Dim conex As New SqlConnection(CadenaConexionPrivaviaH)
        conex.Open()
        If conex.State = ConnectionState.Open Then
            Me.Cursor = Cursors.WaitCursor
        Else
            MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' A salon is not booked twice at overlapping hours; cancelled bookings (state 1) free it.
        Dim cmdlibre As New SqlCommand("SELECT DSALID,DSALRESPONSABLE,DSALHORAENT,DSALHORASAL FROM SHERCOGESTIONHOTEL.dbo.DETALLESALONES
        where DSALIDSALON = @salon and DSALFECHA = @fecha and DSALESTADO = 0 and DSALHORAENT < @salida and DSALHORASAL > @entrada", conex)
        ' The query finds rows whose stored entry is before the new exit and whose stored exit is
        ' after the new entry. With a booking from 10:00 to 12:00 and a new one from 12:00 to
        ' 13:00, 10:00 < 13:00 holds but 12:00 > 12:00 does not, so back-to-back bookings pass.
        cmdlibre.Parameters.AddWithValue("@salon", idsalon)
        cmdlibre.Parameters.AddWithValue("@fecha", fecha)
        cmdlibre.Parameters.AddWithValue("@entrada", entrada)
        cmdlibre.Parameters.AddWithValue("@salida", salida)
        Dim dalibre As New SqlDataAdapter(cmdlibre)
        Dim dtlibre As New DataTable
        cmdlibre.CommandTimeout = 100
        Try
            dalibre.Fill(dtlibre)
        Catch ex As Exception
            MsgBox("No se ha podido comprobar si el salón está libre" & vbLf & ex.Message, MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try
        ' Several bookings may overlap, but only the first row returned is shown to the user.
        If dtlibre.Rows.Count > 0 Then
            MsgBox("El salón ya está reservado ese día de " & Convert.ToString(dtlibre.Rows(0)("DSALHORAENT")) & " a " & Convert.ToString(dtlibre.Rows(0)("DSALHORASAL")) & " (" & Convert.ToString(dtlibre.Rows(0)("DSALRESPONSABLE")) & ")", MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            conex.Close()
            Exit Sub
        End If

        ' The charge takes the VAT of its product, as the extras added in AñadirExtras do.
        Dim cmdiva As New SqlCommand("SELECT IVA FROM TPVHOSPEDERIA.dbo.Productos where IDProducto = 359", conex)
        Dim daiva As New SqlDataAdapter(cmdiva)
        Dim dtiva As New DataTable
        Try
            daiva.Fill(dtiva)
        Catch ex As Exception
            MsgBox("No se ha podido obtener el producto del salón" & vbLf & ex.Message, MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try
        ' "21" is used when product 359 has no row or its IVA value is empty.
        Dim iva As String = "21"
        If dtiva.Rows.Count > 0 AndAlso Convert.ToString(dtiva.Rows(0)("IVA")) <> "" Then iva = Convert.ToString(dtiva.Rows(0)("IVA"))

        ' The charge goes on room "0", the reservation itself, so Facturar and FacturarSalones
        ' bill it with the reservation.
        Dim cmdextra As New SqlCommand("insert into EXTRASRESERVA (ARRESERVA,ARHABITACION,ARTIPOPRODICTO,ARCANTIDAD,ARPRECIO,ARFECHA,AREMPLEADO,ARFECHAACCION,AROBSERVACION,ARIVA)
        values (@reserva,'0',359,1,@precio,@fecha,@empleado,@fechaaccion,@observacion,@iva)", conex)
        cmdextra.Parameters.AddWithValue("@reserva", reserva)
        ' CDec parses the comma form built from the price box. The same value goes into DSALPRECIO
        ' below, so the charge and the detail carry the same price.
        cmdextra.Parameters.AddWithValue("@precio", CDec(precio))
        cmdextra.Parameters.AddWithValue("@fecha", fecha)
        cmdextra.Parameters.AddWithValue("@empleado", Convert.ToString(IDEmpleado))
        ' CStr formats the current time with the machine's culture, unlike the fixed dd/MM/yyyy
        ' format used for the booking date.
        cmdextra.Parameters.AddWithValue("@fechaaccion", CStr(Date.Now))
        ' The observation reads, for example, "Salón Azul 10:00-12:00", so the charge can be
        ' matched to its salon and hours.
        cmdextra.Parameters.AddWithValue("@observacion", ComboBoxrssalon.Text & " " & entrada & "-" & salida)
        cmdextra.Parameters.AddWithValue("@iva", iva)
        Dim daextra As New SqlDataAdapter(cmdextra)
        Dim dtextra As New DataTable
        cmdextra.CommandTimeout = 100
        Try
            ' Fill only runs the insert.
            daextra.Fill(dtextra)
        Catch ex As Exception
            MsgBox("No se ha podido añadir el extra del salón" & vbLf & ex.Message, MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try

        ' The new charge is the highest ARID of the salon product for this reservation.
        Dim cmdarid As New SqlCommand("SELECT max(ARID) as arid FROM EXTRASRESERVA where ARRESERVA = @reserva and ARTIPOPRODICTO = 359", conex)
        cmdarid.Parameters.AddWithValue("@reserva", reserva)
        Dim daarid As New SqlDataAdapter(cmdarid)
        Dim dtarid As New DataTable
        cmdarid.CommandTimeout = 100
        Try
            daarid.Fill(dtarid)
        Catch ex As Exception
            MsgBox("No se ha podido obtener el extra del salón" & vbLf & ex.Message, MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try
        ' An aggregate query always returns one row, and the charge inserted above gives max a
        ' value. Convert.ToString turns that value into the text stored in DSALIDEXTRA.
        Dim idextra As String = Convert.ToString(dtarid.Rows(0)("arid"))

        ' The detail row is saved unpaid (DSALPAGADO 0) and active (DSALESTADO 0). State 0 is what
        ' the overlap check counts, so this booking blocks any later overlapping request at once.
        ' The responsible's name is stored in upper case.
        Dim cmdsalon As New SqlCommand("insert into SHERCOGESTIONHOTEL.dbo.DETALLESALONES
        (DSALIDSALON,SALIDRESERVA,DSALRESPONSABLE,DSALTELEFRESP,DSALFECHA,DSALHORAENT,DSALHORASAL,DSALPRECIO,DSALOBSERVACION,DSALFECHAACCION,DSALTRABAJADOR,DSALPAGADO,DSALIDEXTRA,DSALESTADO)
        values (@salon,@reserva,@responsable,@telefono,@fecha,@entrada,@salida,@precio,@observacion,@fechaaccion,@empleado,0,@idextra,0)", conex)
        cmdsalon.Parameters.AddWithValue("@salon", idsalon)
        cmdsalon.Parameters.AddWithValue("@reserva", reserva)
        cmdsalon.Parameters.AddWithValue("@responsable", TextBoxrsresp.Text.Trim.ToUpper)
        cmdsalon.Parameters.AddWithValue("@telefono", TextBoxrstel.Text.Trim)
        cmdsalon.Parameters.AddWithValue("@fecha", fecha)
        cmdsalon.Parameters.AddWithValue("@entrada", entrada)
        cmdsalon.Parameters.AddWithValue("@salida", salida)
        cmdsalon.Parameters.AddWithValue("@precio", CDec(precio))
        cmdsalon.Parameters.AddWithValue("@observacion", TextBoxrsobs.Text.Trim)
        cmdsalon.Parameters.AddWithValue("@fechaaccion", CStr(Date.Now))
        cmdsalon.Parameters.AddWithValue("@empleado", Convert.ToString(IDEmpleado))
        cmdsalon.Parameters.AddWithValue("@idextra", idextra)
        Dim dasalon As New SqlDataAdapter(cmdsalon)
        Dim dtsalon As New DataTable
        cmdsalon.CommandTimeout = 100
        Try
            dasalon.Fill(dtsalon)
        Catch ex As Exception
            MsgBox("No se ha podido añadir la reserva del salón" & vbLf & ex.Message, MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try
        conex.Close()
        Me.Cursor = Cursors.Default
        MsgBox("Reserva del salón " & ComboBoxrssalon.Text & " del dia " & fecha & " añadida con éxito")

        ' A modal caller gets control back when the form closes. A docked form stays open and
        ' clears only the salon, the hours, the price and the observations, so the responsible,
        ' the phone and the date carry over to the next booking.
        If Me.Modal Then
            Me.Close()
        Else
            ' Docked in Principal: ready for the next booking.
            ComboBoxrssalon.SelectedIndex = -1
            MaskedTextBoxrsent.Text = ""
            MaskedTextBoxrssal.Text = ""
            TextBoxrsprecio.Text = ""
            TextBoxrsobs.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' When docked, the form removes its own tab button before closing. The button is found by
    ''' matching its Text to this form's caption, and if several buttons match, only the last one
    ''' found is disposed.
    ''' </summary>
    Private Sub PictureBoxrssal_Click(sender As Object, e As EventArgs) Handles PictureBoxrssal.Click
        If Not Me.Modal Then
            ' Docked: the tab button in Principal carries this form's caption.
            Dim boton As Control = Nothing
            For Each item As Control In Principal.FlowLayoutBotones.Controls
                If item.Text = Me.Text Then boton = item
            Next
            If boton IsNot Nothing Then boton.Dispose()
        End If
        Me.Close()
    End Sub

    Private Sub ReservarSalon_Closing(sender As Object, e As ComponentModel.CancelEventArgs) Handles Me.Closing
        ' Cerrar FORMULARIO
        Me.Dispose()
    End Sub
End Class
