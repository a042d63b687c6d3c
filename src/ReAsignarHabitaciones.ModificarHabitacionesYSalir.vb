' Lets staff change the price, extras and guest count of the rooms selected in a reservation's
' room grid, and log each change. The apply handler finds each selected room in the shared array
' miArrayHabitaciones, matched on column 1. It works out a new price from a typed or grid price,
' adds the cross-view and extra-bed surcharges and takes off a discount, then writes the price and
' extras back into the grid cells. It also builds one text describing the changes and inserts it
' as a trace row in the database. The invitation checkbox must be ticked first so that it fills
' quienInvita, which the apply handler copies into invited rows.
Imports System.ComponentModel
Imports System.Data.SqlClient

Partial Public Class ReAsignarHabitaciones
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Disposes the form and lets the close go ahead by clearing Cancel.
    ''' </summary>
    Private Sub ReAsignarHabitaciones_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing
        Me.Dispose()
        Me.Close()
        e.Cancel = False
    End Sub
    Private Sub CheckBoxInvitacionrh_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxInvitacionrh.CheckedChanged
        If CheckBoxInvitacionrh.Checked = True Then
            ' quienInvita is a shared field, so the name typed here stays available to the apply
            ' handler when it marks rooms as invited.
            quienInvita = InputBox("¿Quien autoriza esta invitación?")
            ' An answer shorter than five characters, including an empty one from Cancel, is
            ' refused. Unchecking the box raises this event again, but the unchecked branch does
            ' nothing.
            If Len(quienInvita) < 5 Then
                MsgBox("¿Quien autoriza esta invitación?")
                CheckBoxInvitacionrh.Checked = False
            Else

            End If
        Else


        End If

    End Sub


    Private Sub PictureBox4_Click(sender As Object, e As EventArgs) Handles PictureBox4.Click

        ' The No button is the default, so pressing Enter keeps the form open.
        If MsgBox("¿Esta seguro de salir sin guardar las habitaciones?", vbCritical + vbYesNo + vbDefaultButton2) = vbYes Then
            ' Removes this form's button from the main form's button panel, found by its caption,
            ' before the form goes away.
            For Each row As Control In Principal.FlowLayoutBotones.Controls
                If row.Text = "ReAsignar Habitaciones" Then
                    row.Dispose()
                End If
            Next


            Me.Dispose()
            Me.Close()
        Else
        End If

    End Sub

    Private Sub PictureBoxrhmodfa_Click(sender As Object, e As EventArgs) Handles PictureBoxrhmodfa.Click

        Dim i As Integer = 0
        Dim j
        Dim miotrotexto As String = ""
        Dim paxNOINV As Integer = 0
        Dim habitacionesseleccionadas As Integer = 0

        ' Only the count of selected rows is needed here, to stop early when nothing is selected.
        For Each row As DataGridViewRow In DataGridViewrhhabitas.SelectedRows
            habitacionesseleccionadas += 1
        Next

        If habitacionesseleccionadas = 0 Then
            MsgBox("No hay ninguna habitación seleccionada", vbCritical)
            Return

        End If

        ' A price of "0" or an empty box means "keep the grid price", so only other non-numeric
        ' text is refused.
        If TextBoxresPrecio2.Text.Trim <> "0" And TextBoxresPrecio2.Text.Trim <> "" And Not IsNumeric(TextBoxresPrecio2.Text.Trim) Then
            MsgBox("Precio no valido", vbCritical)
            Return
        End If

        ' Checks every selected room before any row is changed, so a room without room for an
        ' extra bed stops the whole change with no row touched. A room missing from the array
        ' keeps "N" and is refused too.
        If CheckBoxsupletoria.Checked Then
            For Each row As DataGridViewRow In DataGridViewrhhabitas.SelectedRows
                Dim habicomprobar = (row.Cells("DRESHABITACION").Value)
                Dim camasupcomprobar As String = "N"
                For j = 0 To cuantashabitaciones - 1
                    If habicomprobar = miArrayHabitaciones(j, 1) Then
                        camasupcomprobar = miArrayHabitaciones(j, 23)
                        Exit For
                    End If
                Next
                If camasupcomprobar = "N" Then
                    MsgBox("En la habitación " & habicomprobar & " no cabe una cama supletoria", vbCritical)
                    Return
                End If
            Next
        End If

        For Each row As DataGridViewRow In DataGridViewrhhabitas.SelectedRows
            Dim preciochabi As Decimal = 0
            Dim tipohabita As Integer = 0
            Dim tipohabital

            Dim camasupliintro As String = "N"
            Dim vistacruintro As String = "N"

            Dim habibelegi = (row.Cells("DRESHABITACION").Value)
            ' Reads the list price, type value, extra-bed flag and cross-view flag from the
            ' matching array row. If no row matches, the flags stay "N".
            For j = 0 To cuantashabitaciones - 1
                If habibelegi = miArrayHabitaciones(j, 1) Then
                    preciochabi = miArrayHabitaciones(j, 14)
                    tipohabita = miArrayHabitaciones(j, 20)
                    tipohabital = miArrayHabitaciones(j, 20)
                    camasupliintro = miArrayHabitaciones(j, 23)
                    vistacruintro = miArrayHabitaciones(j, 22)
                    Exit For
                End If
            Next


            If CheckBoxsupletoria.Checked Then
                If camasupliintro = "N" Then
                    MsgBox("En la habitación " & habibelegi & " no cabe una cama supletoria", vbCritical)
                    Exit Sub
                End If

            End If

            If TextBoxresPrecio2.Text.Trim <> "0" And TextBoxresPrecio2.Text.Trim <> "" Then
                ' A typed price replaces the room's price. With no typed price, the current grid
                ' price is the starting point.
                preciochabi = TextBoxresPrecio2.Text.Trim
                miotrotexto = "El precio de la Habitación " & habibelegi & " a " & TextBoxresPrecio2.Text.Trim & Chr(10) & ""

            Else
                preciochabi = row.Cells("DRESPRECIO").Value

            End If

            If CheckBoxvistcruz.Checked Then

                If vistacruintro = "N" Then
                    ' A room without the view only gets a warning. The loop goes on and the row is
                    ' changed without the surcharge.
                    MsgBox("En la habitación " & habibelegi & " no hay vistas a la cruz, no se incluye el cargo", vbCritical)
                Else
                    Dim cruzvistap As Double
                    cruzvistap = CDbl(TextBoxpreciocruz.Text.Trim)
                    ' An empty surcharge cell is set to "0" so that it can be compared with the
                    ' new surcharge below.
                    If row.Cells("DRESSUPcruz").Value Is DBNull.Value Then
                        row.Cells("DRESSUPcruz").Value = "0"
                    End If
                    ' The surcharge is added to a newly typed price, or when it differs from the
                    ' stored one, so repeating the same change does not charge twice.
                    If row.Cells("DRESSUPcruz").Value <> cruzvistap Or (TextBoxresPrecio2.Text.Trim <> "0" And TextBoxresPrecio2.Text.Trim <> "") Then
                        miotrotexto = miotrotexto & "El precio de vistas a la cruz de la " & habibelegi & " a " & cruzvistap & Chr(10) & ""
                        preciochabi = preciochabi + cruzvistap
                        row.Cells("DRESSUPcruz").Value = cruzvistap

                    End If

                End If
            End If
            Dim camasup As Decimal = 0
            If CheckBoxsupletoria.Checked Then
                Dim cantsup As Integer
                ' Accepts a whole number from 0 up to, but not including, 3.
                If Integer.TryParse(TextBoxahsupcant.Text.Trim, cantsup) AndAlso cantsup >= 0 AndAlso cantsup < 3 Then
                    ' The grid price already holds the charge of the extra beds the row has, so it
                    ' is added only for another count or to a newly typed price.
                    If row.Cells("DRESSUPLETORIA").Value <> cantsup Or (TextBoxresPrecio2.Text.Trim <> "0" And TextBoxresPrecio2.Text.Trim <> "") Then camasup = CDec(TextBoxprecamsup.Text.Trim)
                    ' The count is stored even when no charge is added. For example, a row with 1
                    ' extra bed set to 1 again with no new price keeps camasup at 0, and its price
                    ' is unchanged.
                    row.Cells("DRESSUPLETORIA").Value = TextBoxahsupcant.Text.Trim
                    preciochabi = preciochabi + camasup
                    miotrotexto = miotrotexto & "Añadida supletoria de la " & habibelegi & " a " & camasup & Chr(10) & ""


                Else
                    MsgBox("Cantidad de supletorias no valida")
                    Exit Sub
                End If
            End If
            Dim coste2 As Decimal = 0
            Dim rhdto As Decimal
            If TextBoxrhdto.Text.Trim <> "0" And TextBoxrhdto.Text.Trim <> "" Then
                ' The discount must be numeric and from 0 to 100. An invalid value stops the loop,
                ' but rows already handled keep their new values.
                If Not IsNumeric(TextBoxrhdto.Text.Trim) OrElse CDbl(TextBoxrhdto.Text.Trim) < 0 OrElse CDbl(TextBoxrhdto.Text.Trim) > 100 Then
                    MsgBox("Descuento no valida")
                    Exit Sub
                Else
                    ' For example, a price of 120 with a 10 discount gives rhdto 0.1 and coste2
                    ' 12, so 108 is stored.
                    rhdto = CDbl(TextBoxrhdto.Text.Trim) / 100
                    coste2 = rhdto * preciochabi
                    miotrotexto = miotrotexto & "Modificado descuento de la " & habibelegi & " a " & TextBoxrhdto.Text.Trim & Chr(10) & ""

                End If
            Else
                ' The grid price already has the stored discount (a whole percent) taken off at
                ' load, so it is taken off again only from a newly typed price.
                If row.Cells("DRESDESCUENTO").Value <> "0" And TextBoxresPrecio2.Text.Trim <> "0" And TextBoxresPrecio2.Text.Trim <> "" Then
                    rhdto = row.Cells("DRESDESCUENTO").Value / 100
                    coste2 = rhdto * preciochabi
                End If
            End If

            ' The discounted price is stored as text rounded to two decimals.
            row.Cells("DRESPRECIO").Value = Format(preciochabi - coste2, "#.#0")

            If CheckBoxInvitacionrh.Checked Then
                ' An invited room is stored at price 0 whatever was worked out above, together
                ' with the authorizer's name.
                row.Cells("DRESPRECIO").Value = 0
                row.Cells("DRESQUIENINVITA").Value = quienInvita
                miotrotexto = miotrotexto & "Invitacion de la " & habibelegi & " de " & quienInvita & Chr(10) & ""

            End If

            If CheckBoxUsoRed.Checked = True Then
1:              If i = 0 Then
                    Dim respuestapax As String = InputBox("¿Cuantas personas van a esta habitación?")
                    ' Cancel gives an empty answer and leaves, like the other refusals below.
                    If respuestapax = "" Then Exit Sub
                    ' Text that is not a whole number leaves paxNOINV at 0, which fails the check
                    ' below and asks again.
                    Integer.TryParse(respuestapax, paxNOINV)
                    ' Accepts 1 to 4 guests, or any positive count below the room's type value
                    ' from the array.
                    If paxNOINV > 0 And (paxNOINV < 5 Or paxNOINV < tipohabita) Then

                        row.Cells("drespaxreal").Value = paxNOINV

                        i += 1

                        miotrotexto = miotrotexto & "Uso recucido de la habitacón  " & habibelegi & " a " & paxNOINV & Chr(10) & ""
                    Else
                        MsgBox("Cantidad no valida", vbOKOnly)
                        GoTo 1
                    End If
                Else
                    ' Every later selected room gets the count given for the first room.
                    row.Cells("drespaxreal").Value = paxNOINV


                End If

            End If
            If CheckBoxCuna.Checked = True Then
                ' Same whole-number range check as the extra bed, here from 0 up to, but not
                ' including, 4.
                Dim cantcuna As Integer
                If Integer.TryParse(TextBoxahcuna.Text.Trim, cantcuna) AndAlso cantcuna >= 0 AndAlso cantcuna < 4 Then
                    row.Cells("DRESCUNA").Value = TextBoxahcuna.Text.Trim

                    miotrotexto = miotrotexto & "Cuna a la habitacón  " & habibelegi & Chr(10) & ""
                Else
                    MsgBox("Cantidad no valida para la cuna")
                    Exit Sub
                End If

            End If

            If CheckBoxreCalef.Checked = True Then
                ' The heater is only switched on here; this handler never clears it.
                row.Cells("DRESCALENTADOR").Value = "1"
                miotrotexto = miotrotexto & "Calefactor a la habitacón  " & habibelegi & Chr(10) & ""
            End If

        Next

        ' Repaints the grid so the new cell values show before the trace is written.
        DataGridViewrhhabitas.Refresh()

        Dim conexionHabitacion As New SqlConnection(CadenaConexionPrivaviaH)
        ' A failed open is not reported here. The state check below turns it into a message and
        ' stops.
        Try
            conexionHabitacion.Open()
        Catch ex As Exception
        End Try
        ' If the server cannot be reached, the grid keeps its new values, but no trace is written
        ' and the form is not reset.
        If conexionHabitacion.State = ConnectionState.Open Then
        Else
            MsgBox("No se ha podido conectar al servidor", vbCritical)
            Exit Sub
        End If

        Dim strSqltraza
        ' Action id 5 is fixed in the insert, and the change text goes in as the observation.
        strSqltraza = "insert into trazas (TZFECHA,TZEMPLEADO,TZRESERVA,TZIDACCION,TZOBSERVACION)
                                    values (@fecha,@empleado,@reserva,5,
                                    @observacion)"

        Dim cmdtraza As New SqlCommand(strSqltraza, conexionHabitacion)
        ' The date is sent as text in the current culture's format, not as a date value.
        cmdtraza.Parameters.AddWithValue("@fecha", CStr(Date.Now()))
        cmdtraza.Parameters.AddWithValue("@empleado", IDEmpleado & "")
        cmdtraza.Parameters.AddWithValue("@reserva", Labelresid.Text.Trim)
        cmdtraza.Parameters.AddWithValue("@observacion", "Cambiado: " & miotrotexto)
        Dim da5traza As New SqlDataAdapter(cmdtraza)
        Dim dt5 As New DataTable
        cmdtraza.CommandTimeout = 100
        Try
            ' Fill runs the insert command. dt5 only receives what the command returns.
            da5traza.Fill(dt5)
        Catch ex As Exception
            MsgBox("No se ha podido añadir la traza" & vbLf & ex.Message, vbCritical)
            conexionHabitacion.Close()
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try

        conexionHabitacion.Close()

        Dim paxreales As Integer = 0
        ' Sums the guests and extra beds of every room in the grid, not only the selected rooms.
        ' For example, rows with 2+1 and 2+0 give 5.
        For Each row As DataGridViewRow In DataGridViewrhhabitas.Rows
            paxreales = paxreales + row.Cells("drespaxreal").Value + row.Cells("DRESSUPLETORIA").Value

        Next
        LabelresPAXrest.Text = paxreales

        ' The total turns red when it is more than the reservation's guest count. For example, a
        ' total of 5 against 4 guests shows red.
        If Val(LabelresPAX.Text) < Val(LabelresPAXrest.Text) Then
            LabelresPAXrest.BackColor = Color.Red
        Else
            LabelresPAXrest.BackColor = Color.LightGray
        End If

        ' Clears every input once the trace is written, so the next change starts from "keep the
        ' grid values". The cot count goes back to 1.
        TextBoxresPrecio2.Text = "0"
        CheckBoxsupletoria.Checked = False
        CheckBoxvistcruz.Checked = False

        CheckBoxsupletoria.Checked = False
        TextBoxrhdto.Text = "0"

        ' Unchecking raises the invitation handler, whose unchecked branch does nothing, so
        ' quienInvita keeps the last name given.
        CheckBoxInvitacionrh.Checked = False
        CheckBoxUsoRed.Checked = False

        CheckBoxCuna.Checked = False
        TextBoxahcuna.Text = "1"

        CheckBoxreCalef.Checked = False

        MsgBox("Modificado con éxito")

    End Sub

End Class
