Imports System.Data.SqlClient
Partial Public Class ModificarReserva
    Inherits Form

    ''' <summary>
    ''' Save runs a fixed sequence of independent steps on one connection: group flag, an
    ''' availability check when the departure moves later, group price, pax with its extras,
    ''' departure change, source, observations, card, client data, an always-written trace, and a
    ''' final clean-up of detail dates. Each step sends its own command without a transaction, so an
    ''' Exit Sub part-way leaves every earlier step written. Steps for unchanged fields are skipped
    ''' by comparing with the values Load kept.
    ''' </summary>
    Private Sub PictureBox1MR_Click(sender As Object, e As EventArgs) Handles PictureBox1MR.Click
        ' habdisponibles becomes nonzero when the availability check finds a room or room type
        ' taken on the new nights. The departure change then does not run, and the closing message
        ' says the date was not changed.
        Dim habdisponibles As Integer = 0
        ' preciogrupo turns "S" only when the group-price box is checked and its amount passes the
        ' check below; the group-price update depends on it.
        Dim preciogrupo As String = "N"
        Dim hayprecio As String = "N"

        ' The group list is hidden so it does not stay open over the form while the save runs.
        ListBoxnrgrupo.Visible = False

        ' One connection serves every step and is closed only at the end of a complete save.
        Dim Cn As New SqlConnection(LasVariables.CadenaConexionPrivaviaH)
        Cn.Open()
        If Cn.State = ConnectionState.Open Then
        Else
            MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical)
            Return
        End If

        ' These checks come before any write, so a refused save changes nothing in the database.
        If TextBoxNRPAXMR.Text.Trim = "" Then
            MsgBox("Falta poner el PAX")
            Exit Sub
        End If
        If TextBoxNRNOMMR.Text.Trim = "" Then
            MsgBox("Falta poner el Nombre")
            Exit Sub
        End If
        If TextBoxNR1APEMR.Text.Trim = "" Then
            MsgBox("Falta poner el 1º Apellido")
            Exit Sub
        End If

        ' Names are uppercased before the client-data comparison, while nombreant, ape1ant and
        ' empresant keep the case they were loaded with. A name stored in lower case therefore
        ' counts as changed and is rewritten in capitals; the second surname is left as typed.
        TextBoxNRNOMMR.Text = TextBoxNRNOMMR.Text.ToUpper
        TextBoxNR1APEMR.Text = TextBoxNR1APEMR.Text.ToUpper
        TextBoxnrgrupobusMR.Text = TextBoxnrgrupobusMR.Text.ToUpper
        TextBoxNREMPRMR.Text = TextBoxNREMPRMR.Text.ToUpper

        ' TextBoxnrdiasMR holds the nights the date handler computed between the two pickers; "0"
        ' would mean arrival and departure on the same day.
        If TextBoxnrdiasMR.Text.Trim = "0" Then
            MsgBox("Falta poner las fechas bien")
            Exit Sub
        End If
        If CheckBoxnrEsGrupoMR.Checked = True Then
            If TextBoxnrgrupobusMR.Text.Trim = "" Then
                MsgBox("Falta poner el nombre del grupo")
                Return
            End If
        End If
        If CheckBoxnrPrecioGrupoMR.Checked = True Then
            ' Only the exact texts "" and "0" are refused here; "0,00" passes and is turned into
            ' "0" further down.
            If TextBoxnrpreciogrupoMR.Text.Trim = "" Or TextBoxnrpreciogrupoMR.Text.Trim = "0" Then
                MsgBox("Falta poner el precio por persona del grupo")
                Return
            End If
            preciogrupo = "S"
        End If
        ' The combo text, not SelectedValue, is checked, so a source must be visible; Load leaves
        ' it blank for a reservation without a numeric source.
        If ComboBoxnrprocedMR.Text.Trim = "" Then
            MsgBox("Falta poner la procedencia")
            Exit Sub
        End If

        ' Mid on a Date first turns it into its current-culture string. The first ten characters
        ' are the date part, which is converted back to a Date at midnight, dropping the picker's
        ' time.
        Dim fecha1 As Date = Mid(DateTimePickerNRINIMR.Value, 1, 10)
        Dim fecha2 As Date = Mid(DateTimePickerNRFINMR.Value, 1, 10)
        Dim midif As Integer = 0

        ' Runs only when the stored flag mresgrupo and the checkbox disagree. Renaming the group
        ' while the flag stays the same is not written by this step, and a flag other than "S" or
        ' "N" never matches either side.
        If (LasVariables.mresgrupo = "S" And CheckBoxnrEsGrupoMR.Checked = False) _
        Or (LasVariables.mresgrupo = "N" And CheckBoxnrEsGrupoMR.Checked = True) Then
            Dim mgrup As String = "N"
            If CheckBoxnrEsGrupoMR.Checked = True Then
                mgrup = "S"
            End If
            Dim cadena As Object
            ' mgrup is one of two fixed letters placed in the text, while the group name goes as a
            ' parameter. Clearing the flag writes the box's text, which the checkbox handler has
            ' already emptied.
            cadena = "update reservas set RESESGRUPO = '" & mgrup & "',RESGRUPO = @grupo
                    where resid = @resid"
            Dim cmd1 As New SqlCommand(cadena, Cn)
            cmd1.Parameters.AddWithValue("@grupo", TextBoxnrgrupobusMR.Text.Trim)
            cmd1.Parameters.AddWithValue("@resid", LasVariables.mridreserva)
            Dim dt1 As New DataTable
            Dim da1 As New SqlDataAdapter(cmd1)
            ' Each command gets a 100-second timeout instead of the default 30.
            cmd1.CommandTimeout = 100
            Try
                da1.Fill(dt1)
            Catch ex As Exception
                MsgBox("No se ha podido actualizar si es grupo de la reservas" & Chr(10) & ex.Message, MsgBoxStyle.Critical)
                Me.Cursor = Cursors.Default
                Exit Sub
            End Try

            ' Trace with action 5 recording the flag as it was and as it is now, e.g. "de S a N".
            Dim cmd176 As New SqlCommand("insert into trazas (TZFECHA,TZEMPLEADO,TZRESERVA,TZIDACCION,TZOBSERVACION)
                        values ('" & Now & "',@empleado,@resid,5,
                        @obs)", Cn)
            cmd176.Parameters.AddWithValue("@empleado", LasVariables.IDEmpleado)
            cmd176.Parameters.AddWithValue("@resid", LasVariables.mridreserva)
            cmd176.Parameters.AddWithValue("@obs", "Modificar reserva, cambiado si es grupo de " & LasVariables.mresgrupo & " a " & mgrup)
            Dim da176 As New SqlDataAdapter(cmd176)
            Dim dt176 As New DataTable
            cmd176.CommandTimeout = 100
            Try
                da176.Fill(dt176)
            Catch ex As Exception
                MsgBox("No se ha podido añadir la traza" & Chr(10) & ex.Message, MsgBoxStyle.Critical)
                Me.Cursor = Cursors.Default
                Exit Sub
            End Try
        End If
        ' Dates are compared as ten-character strings, so only a different departure day enters.
        ' The availability check below runs only when the new departure is later than the one
        ' loaded.
        If Mid(fecha2, 1, 10) <> Mid(fechainicialfin, 1, 10) Then
            If fecha2 > fechainicialfin Then
                Dim cadena13 As Object
                ' dt13 holds each room number assigned to this reservation once, whatever its
                ' type; these are the rooms tested for the added nights.
                cadena13 = "SELECT distinct DRESHABITACION FROM [SHERCOGESTIONHOTEL].[dbo].[DETALLERESERVAS]
                where DRESIDRESERVA = @resid"
                Dim cmd13 As New SqlCommand(cadena13, Cn)
                cmd13.Parameters.AddWithValue("@resid", LasVariables.mridreserva)
                Dim dt13 As New DataTable
                Dim da13 As New SqlDataAdapter(cmd13)
                cmd13.CommandTimeout = 100
                Try
                    da13.Fill(dt13)
                Catch ex As Exception
                    MsgBox("No se ha podido obtener los tipos de habitacion y cama de la reserva" & Chr(10) & ex.Message, MsgBoxStyle.Critical)
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End Try

                Dim cadena6 As Object
                ' dt6 has one row per room-type and bed-type pair, with the number of detail rows
                ' for each; no rows means the reservation has no rooms yet.
                cadena6 = "SELECT DRESTIPOHAB,DRESTIPOCAMA,count(*) as cantidad FROM DETALLERESERVAS where DRESIDRESERVA = @resid group by DRESTIPOHAB,DRESTIPOCAMA"
                Dim cmd6 As New SqlCommand(cadena6, Cn)
                cmd6.Parameters.AddWithValue("@resid", LasVariables.mridreserva)
                Dim dt6 As New DataTable
                Dim da6 As New SqlDataAdapter(cmd6)
                cmd6.CommandTimeout = 100
                Try
                    da6.Fill(dt6)
                Catch ex As Exception
                    MsgBox("No se ha podido comprobar si hay habitaciones disponibles" & Chr(10) & ex.Message, MsgBoxStyle.Critical)
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End Try
                Dim max6 As Integer = dt6.Rows.Count
                ' With no detail rows there is nothing to check, so arrival, departure and
                ' RESFECHAFIN2 are written at once. RESFECHAFIN2 is the departure minus one day,
                ' the last night stayed: a departure on day 8 stores day 7.
                If max6 = 0 Then

                    Dim cadena4 As Object
                    cadena4 = "update reservas set RESFECHAINI = '" & Mid(DateTimePickerNRINIMR.Value, 1, 10) & "',RESFECHAFIN = '" & Mid(DateTimePickerNRFINMR.Value, 1, 10) & "',RESFECHAFIN2 = '" & Mid(DateAdd("d", -1, DateTimePickerNRFINMR.Value), 1, 10) & "'
                    where resid = @resid"
                    Dim cmd4 As New SqlCommand(cadena4, Cn)
                    cmd4.Parameters.AddWithValue("@resid", LasVariables.mridreserva)
                    Dim dt4 As New DataTable
                    Dim da4 As New SqlDataAdapter(cmd4)
                    cmd4.CommandTimeout = 100
                    Try
                        da4.Fill(dt4)
                    Catch ex As Exception
                        MsgBox("No se ha podido actualizar la fecha de la reservas" & Chr(10) & ex.Message, MsgBoxStyle.Critical)
                        Me.Cursor = Cursors.Default
                        Exit Sub
                    End Try
                Else
                    Dim cadena7 As Object
                    cadena7 = "SELECT distinct top " & max6 & " DRESFECHA,DRESTIPOHAB,DRESTIPOCAMA,count(*) as cantidad
			    FROM DETALLERESERVAS  
                where (DRESFECHA >= '" & Mid(DateTimePickerNRINIMR.Value, 1, 10) & "' and DRESFECHA <= '" & Mid(DateTimePickerNRFINMR.Value, 1, 10) & "')
                and DRESIDRESERVA = @resid
			    group by DRESFECHA,DRESTIPOHAB,DRESTIPOCAMA"
                    Dim cmd7 As New SqlCommand(cadena7, Cn)
                    cmd7.Parameters.AddWithValue("@resid", LasVariables.mridreserva)
                    Dim da7 As New SqlDataAdapter(cmd7)
                    Dim dt7 As New DataTable
                    cmd7.CommandTimeout = 100
                    Try
                        da7.Fill(dt7)
                    Catch ex As Exception
                        MsgBox("No se ha podido comprobar si hay habitaciones disponibles" & Chr(10) & ex.Message, MsgBoxStyle.Critical)
                        Me.Cursor = Cursors.Default
                        Exit Sub
                    End Try
                    Dim totales As Integer = 0
                    Dim tipohab As Integer = 0
                    Dim tipocama As Integer = 0
                    Dim listado As String = ""
                    ' For every room-type pair, all the rooms in dt13 are tested, not only those
                    ' of that type, and habdisponibles keeps counting across pairs. The first pair
                    ' that finds a taken room stops the loop.
                    For j = 0 To max6 - 1
                        ' The count and the two ids come from dt6 as text and are converted to
                        ' Integer before being used in the type query below.
                        totales = Convert.ToString(dt6.Rows(j).Item("cantidad"))
                        tipohab = Convert.ToString(dt6.Rows(j).Item("DRESTIPOHAB"))
                        tipocama = Convert.ToString(dt6.Rows(j).Item("DRESTIPOCAMA"))
                        For i = 0 To dt13.Rows.Count - 1
                            Dim mihab As String = Convert.ToString(dt13.Rows(i).Item("DRESHABITACION"))
                            Dim cadena12 As Object
                            ' The range runs from the old departure, which is the first added
                            ' night, to the new departure minus one. Going from departure day 5 to
                            ' day 8 checks nights 5, 6 and 7 against other reservations only.
                            cadena12 = "select * from DETALLERESERVAS where DRESHABITACION = @hab and DRESIDRESERVA <> @resid
                        and (DRESFECHA >= '" & Mid(LasVariables.mrfechafin, 1, 10) & "' and DRESFECHA <= '" & Mid(DateAdd("d", -1, DateTimePickerNRFINMR.Value), 1, 10) & "')"
                            Dim cmd12 As New SqlCommand(cadena12, Cn)
                            cmd12.Parameters.AddWithValue("@hab", mihab)
                            cmd12.Parameters.AddWithValue("@resid", LasVariables.mridreserva)
                            Dim dt12 As New DataTable
                            Dim da12 As New SqlDataAdapter(cmd12)
                            cmd12.CommandTimeout = 100
                            Try
                                da12.Fill(dt12)
                            Catch ex As Exception
                                MsgBox("No se ha podido comprobar si las habitaciones estan disponibles" & Chr(10) & ex.Message, MsgBoxStyle.Critical)
                                Me.Cursor = Cursors.Default
                                Exit Sub
                            End Try
                            ' Any detail row of another reservation for the same room on those
                            ' nights marks the room as taken and adds it to the comma-separated
                            ' listado.
                            If dt12.Rows.Count > 0 Then
                                habdisponibles = habdisponibles + 1
                                If listado = "" Then
                                    listado = mihab
                                Else
                                    listado = listado & "," & mihab
                                End If
                            End If
                        Next
                        ' Leaving the loop does not end the save: the following steps still run,
                        ' and habdisponibles > 0 keeps the departure unchanged later on.
                        If habdisponibles > 0 Then
                            MsgBox("No están disponibles para el cambio de fechas las habitaciones " & listado & ". El resto de modificaciones, si hubiesen, se harian corecctamente", MsgBoxStyle.Critical)
                            Exit For
                        Else
                            Dim cadena10 As Object
                            ' When every room is free, the whole type is checked. For each added
                            ' night, the query counts other reservations' rows of this room and
                            ' bed type. The HAVING keeps only nights where that count reaches the
                            ' number of rooms of the type with HAESTADO <= 2, so any returned row
                            ' means at least one night has no room of the type left.
                            cadena10 = "SELECT (SELECT count(*) as totales FROM HABITACIONES             
                    where  HATIPOHABITACION = " & tipohab & " and HAIDCAMA = " & tipocama & " and HAESTADO <= 2) 
					- count(*)  as disponibles
			        FROM DETALLERESERVAS dr 
                    where (DRESFECHA >= '" & Mid(LasVariables.mrfechafin, 1, 10) & "' and DRESFECHA <= '" & Mid(DateAdd("d", -1, DateTimePickerNRFINMR.Value), 1, 10) & "')
                    and DRESIDRESERVA <> @resid and DRESTIPOHAB = " & tipohab & " and DRESTIPOCAMA = " & tipocama & "
					group by DRESFECHA,DRESTIPOCAMA,DRESTIPOHAB
					having (SELECT count(*)  as disponibles
			        FROM DETALLERESERVAS  
                    where (DRESFECHA = dr.DRESFECHA)
                    and DRESIDRESERVA <> @resid and DRESTIPOHAB = dr.DRESTIPOHAB and DRESTIPOCAMA = dr.DRESTIPOCAMA
					group by DRESFECHA,DRESTIPOCAMA,DRESTIPOHAB) >= (SELECT count(*) as totales FROM HABITACIONES             
                    where  HATIPOHABITACION = " & tipohab & " and HAIDCAMA = " & tipocama & "and HAESTADO <= 2)"
                            Dim cmd11 As New SqlCommand(cadena10, Cn)
                            cmd11.Parameters.AddWithValue("@resid", LasVariables.mridreserva)
                            Dim da11 As New SqlDataAdapter(cmd11)
                            Dim dt11 As New DataTable
                            cmd11.CommandTimeout = 100

                            Try
                                da11.Fill(dt11)
                            Catch ex As Exception
                                MsgBox("No se ha podido comprobar si hay habitaciones disponibles" & Chr(10) & ex.Message, MsgBoxStyle.Critical)
                                Me.Cursor = Cursors.Default
                                Exit Sub
                            End Try
                            ' The type and bed names are read only to word the message;
                            ' habdisponibles = 1 then blocks the departure change the same way a
                            ' taken room does.
                            If dt11.Rows.Count <> 0 Then
                                Dim cadena8 As String
                                cadena8 = "SELECT [CHNOMBRE] FROM [SHERCOGESTIONHOTEL].[dbo].[TIPOHABITACION]  where  CHID = " & tipohab & ""
                                Dim cmd8 As New SqlCommand(cadena8, Cn)
                                Dim da8 As New SqlDataAdapter(cmd8)
                                Dim dt8 As New DataTable
                                cmd8.CommandTimeout = 100
                                Dim cadena9 As String
                                Try
                                    da8.Fill(dt8)
                                Catch ex As Exception
                                    MsgBox("No se ha podido el tipo de habitacion" & Chr(10) & ex.Message, MsgBoxStyle.Critical)
                                    Me.Cursor = Cursors.Default
                                    Exit Sub
                                End Try
                                cadena9 = "SELECT TCNOMBRECAMA FROM [SHERCOGESTIONHOTEL].[dbo].[TIPOCAMA]  where  TCID = " & tipocama & ""
                                Dim cmd9 As New SqlCommand(cadena9, Cn)
                                Dim da9 As New SqlDataAdapter(cmd9)
                                Dim dt9 As New DataTable
                                cmd8.CommandTimeout = 100
                                Try
                                    da9.Fill(dt9)
                                Catch ex As Exception
                                    MsgBox("No se ha podido el tipo de habitacion" & Chr(10) & ex.Message, MsgBoxStyle.Critical)
                                    Me.Cursor = Cursors.Default
                                    Exit Sub
                                End Try
                                Dim nombrehab As String = Convert.ToString(dt8.Rows(0).Item("CHNOMBRE"))
                                Dim nombrecama As String = Convert.ToString(dt9.Rows(0).Item("TCNOMBRECAMA"))
                                MsgBox("No hay tipo de habitación disponible para el cambio de fechas, tipo " & nombrehab & " - " & nombrecama & ". El resto de modificaciones, si hubiesen, se harian corecctamente", MsgBoxStyle.Critical)
                                habdisponibles = 1
                                Exit For
                            End If


                        End If

                    Next
                End If
            End If

        End If
        ' "0,00" is reduced to "0" before the comma is swapped for a point below.
        If TextBoxnrpreciogrupoMR.Text.Trim = "0,00" Then
            TextBoxnrpreciogrupoMR.Text = "0"
        End If
        Dim cliente As String = ""
        If procenant <> ComboBoxnrprocedMR.SelectedValue Then
            cliente = ComboBoxnrprocedMR.SelectedValue
        Else
            cliente = procenant
        End If

        ' The card is checked only when a number is typed. Spaces from the mask are removed first,
        ' and an empty box skips both the card and the expiry tests.
        Dim nrtarjeta As String = Replace(MaskedTextBox2.Text, " ", "")
        Dim nrcaducidad As String = Replace(MaskedTextBox1.Text, "/", "")
        nrcaducidad = Replace(nrcaducidad, " ", "")
        If Len(nrtarjeta) > 0 Then
            If ControlTarjetas.ValidarTarjetaCredito(nrtarjeta) Then
            Else
                MsgBox("La tarjeta de crédito no es válida.")
                Exit Sub
            End If
            ' Fewer than four digits, once "/" and spaces are removed, means the month or the year
            ' is missing.
            If Len(nrcaducidad) < 4 Then
                MsgBox("Falta la Fecha caducidad de la tarjeta")
                MaskedTextBox1.Select()
                Exit Sub
            End If
            ' Digits 1-2 are the month, kept as a number, and digits 3-4 the year, kept as text
            ' for the comparisons below.
            Dim MIMES As Integer = Mid(nrcaducidad, 1, 2)
            Dim MIANHO As String = Mid(nrcaducidad, 3, 2)

            ' The year is compared as two-digit text against the last two digits of the current
            ' year, which orders the same as the numbers; a month outside 1 to 12 is refused as
            ' well.
            If MIANHO < Mid(Year(Now), 3, 2) Or MIMES < 1 Or MIMES > 12 Then
                MsgBox("Fecha caducidad de la tarjeta no valida")
                MaskedTextBox1.Text = ""
                Exit Sub
            End If
            ' In the current year, a month before this one is expired; the current month itself is
            ' accepted.
            If MIANHO = Mid(Year(Now), 3, 2) Then
                If MIMES < Mid(Month(Now), 1, 2) Then
                    MsgBox("Fecha caducidad de la tarjeta no valida")
                    MaskedTextBox1.Text = ""
                    Exit Sub
                End If
            End If
        End If
        ' This runs whether or not the price box is checked; for example "45,50" becomes "45.50".
        TextBoxnrpreciogrupoMR.Text = Replace(TextBoxnrpreciogrupoMR.Text, ",", ".")
        ' The group price, with its point for the server, is written while it is set.
        If preciogrupo = "S" Then
            ' Only the checked case is written, so unchecking the box leaves the stored
            ' group-price values as they were.
            Dim cmdpg As New SqlCommand("update RESERVAS set RESCONPRECIOGRUPO = @conprecio, RESPRECIOGRUPO = @precio where resid = @resid", Cn)
            cmdpg.Parameters.AddWithValue("@conprecio", preciogrupo)
            cmdpg.Parameters.AddWithValue("@precio", TextBoxnrpreciogrupoMR.Text.Trim)
            cmdpg.Parameters.AddWithValue("@resid", LasVariables.mridreserva)
            Dim dapg As New SqlDataAdapter(cmdpg)
            Dim dtpg As New DataTable
            cmdpg.CommandTimeout = 100
            Try
                dapg.Fill(dtpg)
            Catch ex As Exception
                MsgBox("No se ha podido modificar el precio de grupo de la reserva" & Chr(10) & ex.Message, MsgBoxStyle.Critical)
                Me.Cursor = Cursors.Default
                Exit Sub
            End Try
        End If
        ' The pax step runs when the trimmed box differs from paxant. It writes RESPAX, shifts the
        ' booking-level extras by the difference and adds a trace.
        If TextBoxNRPAXMR.Text.Trim <> paxant Then

            Dim cadena As Object
            cadena = "update RESERVAS set RESPAX = @pax where resid = @resid"
            Dim cmd1 As New SqlCommand(cadena, Cn)
            cmd1.Parameters.AddWithValue("@pax", TextBoxNRPAXMR.Text.Trim)
            cmd1.Parameters.AddWithValue("@resid", LasVariables.mridreserva)
            Dim dt1 As New DataTable
            Dim da1 As New SqlDataAdapter(cmd1)
            cmd1.CommandTimeout = 100
            Try
                da1.Fill(dt1)
            Catch ex As Exception
                MsgBox("No se ha podido modificar el pax de la reserva" & Chr(10) & ex.Message, MsgBoxStyle.Critical)
                Me.Cursor = Cursors.Default
                Exit Sub
            End Try

            ' The two texts are subtracted as numbers: going from 2 to 4 gives 2, and from 4 to 3
            ' gives -1.
            Dim masdias As Integer = CInt(TextBoxNRPAXMR.Text - paxant)

            ' Only extras without a room, with one of the three listed product codes and a
            ' positive quantity, follow the pax; DISTINCT folds identical rows into one.
            Dim cmd100 As New SqlCommand("SELECT distinct ARRESERVA,ARTIPOPRODICTO,ARCANTIDAD, ARPRECIO, ARFECHA
                    ,AREMPLEADO,ARFECHAACCION,AROBSERVACION ,ARTIPOSERVICIO 
                    FROM SHERCOGESTIONHOTEL.dbo.EXTRASRESERVA
                    where ARRESERVA = @resid and ARHABITACION is null and ARTIPOPRODICTO in (356,363,339) and ARCANTIDAD > 0", Cn)
            cmd100.Parameters.AddWithValue("@resid", LasVariables.mridreserva)
            Dim da100 As New SqlDataAdapter(cmd100)
            Dim dt100 As New DataTable
            cmd100.CommandTimeout = 100
            Try
                da100.Fill(dt100)
            Catch ex As Exception
                MsgBox("No se ha podido encontrar registros de extras de reservas" & Chr(10) & ex.Message, MsgBoxStyle.Critical)
                Me.Cursor = Cursors.Default
                Exit Sub
            End Try
            If dt100.Rows.Count > 0 Then
                For o = 0 To dt100.Rows.Count - 1
                    Dim cod As String = Convert.ToString(dt100.Rows(o).Item("ARTIPOPRODICTO"))
                    Dim can As String = Convert.ToString(dt100.Rows(o).Item("ARCANTIDAD"))
                    Dim pre As Decimal = Convert.ToString(dt100.Rows(o).Item("ARPRECIO"))
                    Dim fech As String = Convert.ToString(dt100.Rows(o).Item("ARFECHA"))
                    ' Each quantity moves by the pax difference: a quantity of 2 with pax going
                    ' from 2 to 3 becomes 3. The update matches on reservation, date, product, old
                    ' quantity and price, so every identical row that DISTINCT folded is updated
                    ' together.
                    Dim cantotal As Double = CDbl(can) + masdias
                    Dim cadena101 As Object
                    cadena101 = "update EXTRASRESERVA SET ARCANTIDAD = '" & cantotal & "'
	                        Where ARRESERVA = @resid and ARFECHA = @fecha and ARTIPOPRODICTO = @cod
                            and ARCANTIDAD = @can and ARPRECIO = @param4"
                    Dim cmd101 As New SqlCommand(cadena101, Cn)
                    Dim da101 As New SqlDataAdapter(cmd101)
                    Dim dt101 As New DataTable
                    cmd101.CommandTimeout = 100
                    Try
                        cmd101.Parameters.AddWithValue("@resid", LasVariables.mridreserva)
                        cmd101.Parameters.AddWithValue("@fecha", Mid(fech, 1, 10))
                        cmd101.Parameters.AddWithValue("@cod", cod)
                        cmd101.Parameters.AddWithValue("@can", can)
                        cmd101.Parameters.AddWithValue("@param4", pre)
                        da101.Fill(dt101)
                    Catch ex As Exception
                        MsgBox("No se ha podido añadir los extras de mas dias de la reserva" & Chr(10) & ex.Message, MsgBoxStyle.Critical)
                        Me.Cursor = Cursors.Default
                        Exit Sub
                    End Try
                Next
            End If
            ' The pax trace is written after the extras, so it is not inserted if an extras update
            ' fails.
            Dim cmd17 As New SqlCommand("insert into trazas (TZFECHA,TZEMPLEADO,TZRESERVA,TZIDACCION,TZOBSERVACION)
                        values ('" & Now & "',@empleado,@resid,5,
                        @obs)", Cn)
            cmd17.Parameters.AddWithValue("@empleado", LasVariables.IDEmpleado)
            cmd17.Parameters.AddWithValue("@resid", LasVariables.mridreserva)
            cmd17.Parameters.AddWithValue("@obs", "Modificar reserva, cambiado pax de " & paxant & " a " & TextBoxNRPAXMR.Text.Trim)
            Dim da17 As New SqlDataAdapter(cmd17)
            Dim dt17 As New DataTable
            cmd17.CommandTimeout = 100
            Try
                da17.Fill(dt17)
            Catch ex As Exception
                MsgBox("No se ha podido añadir la traza" & Chr(10) & ex.Message, MsgBoxStyle.Critical)
                Me.Cursor = Cursors.Default
                Exit Sub
            End Try
        End If

        ' The departure step needs a different day from fechafinant and no blocked room or type. A
        ' shorter stay never sets habdisponibles, so it always reaches this step when the day
        ' differs.
        Dim fech2fin As Date = Mid(DateTimePickerNRFINMR.Value, 1, 10)
        If Mid(fech2fin, 1, 10) <> fechafinant And habdisponibles = 0 Then
            ' A departure before today is refused; Mid(Now, 1, 10) is the current-culture date
            ' text, converted for the comparison. This exit leaves the earlier steps written.
            If fech2fin < Mid(Now, 1, 10) Then
                MsgBox("La fecha es menor que el dia de hoy, no se puede hacer. Operación cancelada.", MsgBoxStyle.Critical)
                Me.Cursor = Cursors.Default
                Exit Sub
            End If
            ' Shortening: detail rows from the new departure day on are deleted, because that day
            ' is no longer a night. With the departure moved from day 8 to day 6, the rows of days
            ' 6 and 7 go.
            If fech2fin < CDate(fechafinant) Then
                Dim cadena7rs As Object
                cadena7rs = "delete from DETALLERESERVAS where DRESIDRESERVA = @resid and dresfecha >= '" & Mid(DateTimePickerNRFINMR.Value, 1, 10) & "'"
                Dim cmd7rs As New SqlCommand(cadena7rs, Cn)
                cmd7rs.Parameters.AddWithValue("@resid", LasVariables.mridreserva)
                Dim da7rs As New SqlDataAdapter(cmd7rs)
                Dim dt7rs As New DataTable
                cmd7rs.CommandTimeout = 100
                Try
                    da7rs.Fill(dt7rs)
                Catch ex As Exception
                    MsgBox("No se ha podido eliminar los dias recortados" & Chr(10) & ex.Message, MsgBoxStyle.Critical)
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End Try
                ' The trace for the shortened stay records the new departure first and then the
                ' old one.
                Dim cmd17 As New SqlCommand("insert into trazas (TZFECHA,TZEMPLEADO,TZRESERVA,TZIDACCION,TZOBSERVACION)
                        values ('" & Now & "',@empleado,@resid,5,
                        @obs)", Cn)
                cmd17.Parameters.AddWithValue("@empleado", LasVariables.IDEmpleado)
                cmd17.Parameters.AddWithValue("@resid", LasVariables.mridreserva)
                cmd17.Parameters.AddWithValue("@obs", "Modificar reserva, reducida la fecha salida a " & Mid(DateTimePickerNRFINMR.Value, 1, 10) & " de " & fechafinant)
                Dim da17 As New SqlDataAdapter(cmd17)
                Dim dt17 As New DataTable
                cmd17.CommandTimeout = 100
                Try
                    da17.Fill(dt17)
                Catch ex As Exception
                    MsgBox("No se ha podido añadir la traza" & Chr(10) & ex.Message, MsgBoxStyle.Critical)
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End Try

                ' Both calls get the new departure date and the regimen after the detail rows are
                ' gone; reservas is updated only after them.
                Funciones.EliminarExtrasporDias(LasVariables.mridreserva, Mid(DateTimePickerNRFINMR.Value, 1, 10), LasVariables.mrregimen)
                Funciones.EliminarExtrasporBLOQUES(LasVariables.mridreserva, Mid(DateTimePickerNRFINMR.Value, 1, 10), LasVariables.mrregimen)

                Dim cadena7 As Object
                cadena7 = "update reservas set RESFECHAFIN = '" & Mid(DateTimePickerNRFINMR.Value, 1, 10) & "',RESFECHAFIN2 = '" & Mid(DateAdd("d", -1, DateTimePickerNRFINMR.Value), 1, 10) & "'
                where resid = @resid"
                Dim cmd7 As New SqlCommand(cadena7, Cn)
                cmd7.Parameters.AddWithValue("@resid", LasVariables.mridreserva)
                Dim dt7 As New DataTable
                Dim da7 As New SqlDataAdapter(cmd7)
                cmd7.CommandTimeout = 100
                Try
                    da7.Fill(dt7)
                Catch ex As Exception
                    MsgBox("No se ha podido actualizar la fecha salida de la reserva" & Chr(10) & ex.Message, MsgBoxStyle.Critical)
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End Try
            Else
                ' Lengthening: the reservation's departure and last night are written first, then
                ' the new nights are added to the detail.
                Dim cmd7 As New SqlCommand("update reservas set RESFECHAFIN = '" & Mid(DateTimePickerNRFINMR.Value, 1, 10) & "',RESFECHAFIN2 = '" & Mid(DateAdd("d", -1, DateTimePickerNRFINMR.Value), 1, 10) & "'
                where resid = @resid", Cn)
                cmd7.Parameters.AddWithValue("@resid", LasVariables.mridreserva)
                Dim da7 As New SqlDataAdapter(cmd7)
                Dim dt7 As New DataTable
                cmd7.CommandTimeout = 100
                Try
                    da7.Fill(dt7)
                Catch ex As Exception
                    MsgBox("No se ha podido actualizar la fecha salida de la reserva" & Chr(10) & ex.Message, MsgBoxStyle.Critical)
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End Try
                ' The trace for the lengthened stay records the old departure first and then the
                ' new one.
                Dim cmd17 As New SqlCommand("insert into trazas (TZFECHA,TZEMPLEADO,TZRESERVA,TZIDACCION,TZOBSERVACION)
                        values ('" & Now & "',@empleado,@resid,5,
                        @obs)", Cn)
                cmd17.Parameters.AddWithValue("@empleado", LasVariables.IDEmpleado)
                cmd17.Parameters.AddWithValue("@resid", LasVariables.mridreserva)
                cmd17.Parameters.AddWithValue("@obs", "Modificar reserva, cambiada fecha salida de " & fechafinant & " a " & Mid(DateTimePickerNRFINMR.Value, 1, 10))
                Dim da17 As New SqlDataAdapter(cmd17)
                Dim dt17 As New DataTable
                cmd17.CommandTimeout = 100
                Try
                    da17.Fill(dt17)
                Catch ex As Exception
                    MsgBox("No se ha podido añadir la traza" & Chr(10) & ex.Message, MsgBoxStyle.Critical)
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End Try

                ' The loop fills the nights from the old departure to the new last night. From
                ' departure day 5 to day 8, fechafin is day 7, diferencia is 2, and the loop runs
                ' three times, for days 5, 6 and 7.
                Dim fechambaja As Date = Mid(fechafinant, 1, 10)
                Dim fechaalta As Date = Mid(DateTimePickerNRFINMR.Value, 1, 10)
                Dim fechabajaant As Date = fechambaja
                Dim fechafin As String = Mid(DateAdd("d", -1, fechaalta), 1, 10)
                Dim diferencia As Long = DateDiff("d", fechambaja, fechafin)
                For i = 0 To diferencia
                    ' Each pass reads, per room line (type, bed, reduced use, sub-reservation,
                    ' room), its latest night. The rows added on the previous pass are now the
                    ' latest, so every new night is a copy of the night before it.
                    Dim cmd4 As New SqlCommand("SELECT max(DRESFECHA) as DRESFECHA ,DRESIDRESERVA,DRESTIPOHAB,DRESTIPOCAMA,DRUSOREDUCIDO ,DRES2SUBRES, DRESHABITACION
                    FROM SHERCOGESTIONHOTEL.dbo.DETALLERESERVAS where DRESIDRESERVA = @resid
                    group by DRESIDRESERVA,DRESTIPOHAB,DRESTIPOCAMA,DRUSOREDUCIDO ,DRES2SUBRES, DRESHABITACION ORDER BY DRESFECHA", Cn)
                    cmd4.Parameters.AddWithValue("@resid", LasVariables.mridreserva)

                    Dim da4 As New SqlDataAdapter(cmd4)
                    Dim dt4 As New DataTable
                    cmd4.CommandTimeout = 100
                    Try
                        da4.Fill(dt4)
                    Catch ex As Exception
                        MsgBox("No se ha podido encontrar registros de detalle de reservas" & Chr(10) & ex.Message, MsgBoxStyle.Critical)
                        Me.Cursor = Cursors.Default
                        Exit Sub
                    End Try
                    ' An empty detail stops the save here, after RESFECHAFIN has already been
                    ' written by the update above.
                    If dt4.Rows.Count = 0 Then
                        MsgBox("No se ha podido encontrar registros de detalle de reservas que añadir, decir, no hay tipo de habitación asignada.operación cancelada", MsgBoxStyle.Critical)
                        Me.Cursor = Cursors.Default
                        Exit Sub
                    End If

                    For a = 0 To dt4.Rows.Count - 1
                        Dim mrtipohab As String = Convert.ToString(dt4.Rows(a).Item("DRESTIPOHAB"))
                        Dim mrtipocama As String = Convert.ToString(dt4.Rows(a).Item("DRESTIPOCAMA"))
                        Dim mrreducido As String = Convert.ToString(dt4.Rows(a).Item("DRUSOREDUCIDO"))
                        Dim mrsubres As String = Convert.ToString(dt4.Rows(a).Item("DRES2SUBRES"))
                        Dim mrfecha As String = Convert.ToString(dt4.Rows(a).Item("DRESFECHA"))
                        ' mrhabit holds "NULL" for a line without a room; Convert.ToString gives
                        ' "" for a database null, which is then turned into "NULL" as well.
                        Dim mrhabit As String = "NULL"
                        Try
                            mrhabit = Convert.ToString(dt4.Rows(a).Item("DRESHABITACION"))
                        Catch ex As Exception

                        End Try
                        If mrhabit = "" Then
                            mrhabit = "NULL"
                        End If

                        ' INSERT ... SELECT copies the template row column by column. It replaces
                        ' only DRESFECHA with the night being filled, DRESFECHAFIN with the new
                        ' departure, and DRESFECHAFIN2 with the new last night.
                        Dim cmdi As New SqlCommand("insert into DETALLERESERVAS (DRESIDHABITACION, DRESPRECIO, DRESDESCUENTO, DRESFECHA, DRESHORAINI, DRESHORAFIN, DRESIDHUESPED, DRESIDRESERVA, DRESFECHAINI, DRESFECHAFIN, DRESHABITACION
                        ,DRESSUPLETORIA,DRESCUNA,DRESCALENTADOR,DRESSUPCAMBHAB,DRESDIASSUP,DRESFECHAFIN2,DRESLLAVEENTREGADA,DRESFECHALLAVE,DRESPAGADO,DRESINVITADO,DRESQUIENINVITA
                        ,DRESPAXREAL,DRESSUPCRUZ,DRESFACTURADA,DRESNUMFACT,DRESTIPOHAB,DRESTIPOCAMA,DRESPREFACTURADA,DRESSILLA,DRUSOREDUCIDO,DRES2LATE,DRES2LATEHORA
                        ,DRES2LATEPRECIO,DRES2CANTIDAD,DRES2SUBRES,DRES2VERCRUZ,DRESDONDEINVITA)
	                    Select DRESIDHABITACION,DRESPRECIO,DRESDESCUENTO,'" & Mid(fechabajaant, 1, 10) & "',DRESHORAINI,DRESHORAFIN,DRESIDHUESPED,DRESIDRESERVA,DRESFECHAINI,'" & Mid(fechaalta, 1, 10) & "',DRESHABITACION
                        ,DRESSUPLETORIA,DRESCUNA,DRESCALENTADOR,DRESSUPCAMBHAB,DRESDIASSUP,'" & Mid(DateAdd("d", -1, fechaalta), 1, 10) & "',DRESLLAVEENTREGADA,DRESFECHALLAVE,DRESPAGADO,DRESINVITADO,DRESQUIENINVITA
                        ,DRESPAXREAL,DRESSUPCRUZ,DRESFACTURADA,DRESNUMFACT,DRESTIPOHAB,DRESTIPOCAMA,DRESPREFACTURADA,DRESSILLA,DRUSOREDUCIDO,DRES2LATE,DRES2LATEHORA
                        ,DRES2LATEPRECIO,DRES2CANTIDAD,DRES2SUBRES,DRES2VERCRUZ,DRESDONDEINVITA
	                    From SHERCOGESTIONHOTEL.dbo.DETALLERESERVAS
	                    Where DRESIDRESERVA = @resid and DRESFECHA = @fecha and DRESTIPOHAB = @tipohab and DRESTIPOCAMA = @tipocama
                         and DRUSOREDUCIDO = @reducido and DRES2SUBRES = @subres", Cn)
                        ' The template is found by its latest night and the same type, bed,
                        ' reduced-use and sub-reservation values; every row matching them is
                        ' copied.
                        cmdi.Parameters.AddWithValue("@resid", LasVariables.mridreserva)
                        cmdi.Parameters.AddWithValue("@fecha", Mid(mrfecha, 1, 10))
                        cmdi.Parameters.AddWithValue("@tipohab", mrtipohab)
                        cmdi.Parameters.AddWithValue("@tipocama", mrtipocama)
                        cmdi.Parameters.AddWithValue("@reducido", mrreducido)
                        cmdi.Parameters.AddWithValue("@subres", mrsubres)
                        Dim dai As New SqlDataAdapter(cmdi)
                        Dim dti As New DataTable
                        cmdi.CommandTimeout = 100
                        Try
                            dai.Fill(dti)
                        Catch ex As Exception
                            MsgBox("No se ha podido actualizar la fecha salida de la reserva" & Chr(10) & ex.Message, MsgBoxStyle.Critical)
                            Me.Cursor = Cursors.Default
                            Exit Sub
                        End Try
                        ' One trace per copied line, with action 19, giving the night, type, bed
                        ' and sub-reservation.
                        Dim cmd37 As New SqlCommand("insert into trazas (TZFECHA,TZEMPLEADO,TZRESERVA,TZIDACCION,TZOBSERVACION)
                        values ('" & Now & "',@empleado,@resid,19,
                        @obs)", Cn)
                        cmd37.Parameters.AddWithValue("@empleado", LasVariables.IDEmpleado)
                        cmd37.Parameters.AddWithValue("@resid", LasVariables.mridreserva)
                        cmd37.Parameters.AddWithValue("@obs", "Modificar reserva, añadido registro en detalle reserva  " & Mid(fechabajaant, 1, 10) & ", tipo habitacion " & mrtipohab & mrtipocama & " subres " & mrsubres)
                        Dim da37 As New SqlDataAdapter(cmd37)
                        Dim dt37 As New DataTable
                        cmd37.CommandTimeout = 100
                        Try
                            da37.Fill(dt37)
                        Catch ex As Exception
                            MsgBox("No se ha podido añadir la traza" & Chr(10) & ex.Message, MsgBoxStyle.Critical)
                            Me.Cursor = Cursors.Default
                            Exit Sub
                        End Try
                        ' Regimen 9, one of the values Load maps to the room-only box, adds no
                        ' extras. Otherwise per-room extras are added only for lines with a room,
                        ' and block extras for every line.
                        If LasVariables.mrregimen <> 9 Then
                            If mrhabit <> "NULL" Then
                                Funciones.AñadeExtrasPorDias(LasVariables.mridreserva, mrhabit, LasVariables.mrregimen, Mid(fechabajaant, 1, 10))
                            End If
                            Funciones.AñadeExtrasBloque(LasVariables.mridreserva, LasVariables.mrregimen, Mid(fechabajaant, 1, 10), mrreducido)
                        End If

                    Next

                    ' fechabajaant moves one day on after all lines of the night have been copied.
                    fechabajaant = Mid(DateAdd("d", +1, fechabajaant), 1, 10)
                Next
            End If
            Dim fech11aalta As Date = Mid(DateTimePickerNRINIMR.Value, 1, 10)
            Dim fech12afin As Date = Mid(DateTimePickerNRFINMR.Value, 1, 10)
            Dim fech11abaja As Date = fech11aalta
            Dim midiferencia As Long = DateDiff("d", fech11aalta, fech12afin)
            Dim fecha2nafin As String = Mid(DateAdd("d", -1, fech12afin), 1, 10)
        End If
        ' The source is written when SelectedValue differs from the one Load kept in procenant,
        ' followed by a trace naming the new source.
        If procenant <> ComboBoxnrprocedMR.SelectedValue Then

            Dim cadena As Object
            cadena = "update RESERVAS set RESPROCEDENCIA = @procedencia where resid = @resid"
            Dim cmd1 As New SqlCommand(cadena, Cn)
            ' SelectedValue is the PRID of the chosen row, because ValueMember is PRID.
            cmd1.Parameters.AddWithValue("@procedencia", Convert.ToString(ComboBoxnrprocedMR.SelectedValue))
            cmd1.Parameters.AddWithValue("@resid", LasVariables.mridreserva)
            Dim dt1 As New DataTable
            Dim da1 As New SqlDataAdapter(cmd1)
            cmd1.CommandTimeout = 100
            Try
                da1.Fill(dt1)
            Catch ex As Exception
                MsgBox("No se ha podido modificar la procedencia de la reserva" & Chr(10) & ex.Message, MsgBoxStyle.Critical)
                Me.Cursor = Cursors.Default
                Exit Sub
            End Try

            Dim cmd176 As New SqlCommand("insert into trazas (TZFECHA,TZEMPLEADO,TZRESERVA,TZIDACCION,TZOBSERVACION)
                        values ('" & Now & "',@empleado,@resid,5,
                        @obs)", Cn)
            cmd176.Parameters.AddWithValue("@empleado", LasVariables.IDEmpleado)
            cmd176.Parameters.AddWithValue("@resid", LasVariables.mridreserva)
            cmd176.Parameters.AddWithValue("@obs", "Modificar reserva, cambiado procedencia a " & ComboBoxnrprocedMR.Text.Trim)
            Dim da176 As New SqlDataAdapter(cmd176)
            Dim dt176 As New DataTable
            cmd176.CommandTimeout = 100
            Try
                da176.Fill(dt176)
            Catch ex As Exception
                MsgBox("No se ha podido añadir la traza" & Chr(10) & ex.Message, MsgBoxStyle.Critical)
                Me.Cursor = Cursors.Default
                Exit Sub
            End Try

        End If


        ' The main observation is compared with obserant and the other four with the mr* globals
        ' directly; if any differs, all five columns are rewritten together.
        If (obserant <> TextBoxnrobservMR.Text.Trim Or LasVariables.mrobservarest <> TextBoxobrest.Text.Trim Or LasVariables.mrobservacoci <> TextBoxobcocina.Text.Trim Or LasVariables.mrobservapis <> TextBoxobpisos.Text.Trim Or LasVariables.mrobservamant <> TextBoxobmant.Text.Trim) Then
            Dim cadena As Object
            cadena = "update RESERVAS set RESOBSERVACION = @observ
            ,RESOBSERVAREST = @obrest
            ,RESOBSERVACOCINA = @obcocina
            ,RESOBSERVAPISOS = @obpisos
            ,RESOBSERVAMANT = @obmant
            where resid = @resid"
            Dim cmd1 As New SqlCommand(cadena, Cn)
            cmd1.Parameters.AddWithValue("@resid", LasVariables.mridreserva)
            cmd1.Parameters.AddWithValue("@observ", TextBoxnrobservMR.Text.Trim)
            cmd1.Parameters.AddWithValue("@obrest", TextBoxobrest.Text.Trim)
            cmd1.Parameters.AddWithValue("@obcocina", TextBoxobcocina.Text.Trim)
            cmd1.Parameters.AddWithValue("@obpisos", TextBoxobpisos.Text.Trim)
            cmd1.Parameters.AddWithValue("@obmant", TextBoxobmant.Text.Trim)
            Dim dt1 As New DataTable
            Dim da1 As New SqlDataAdapter(cmd1)
            cmd1.CommandTimeout = 100
            Try
                da1.Fill(dt1)
            Catch ex As Exception
                MsgBox("No se ha podido modificar la observacion de la reserva" & Chr(10) & ex.Message, MsgBoxStyle.Critical)
                Me.Cursor = Cursors.Default
                Exit Sub
            End Try

            Dim cmd176 As New SqlCommand("insert into trazas (TZFECHA,TZEMPLEADO,TZRESERVA,TZIDACCION,TZOBSERVACION)
                        values ('" & Now & "',@empleado,@resid,5,
                        'Modificar reserva, cambiadas las observaciones')", Cn)
            cmd176.Parameters.AddWithValue("@empleado", LasVariables.IDEmpleado)
            cmd176.Parameters.AddWithValue("@resid", LasVariables.mridreserva)
            Dim da176 As New SqlDataAdapter(cmd176)
            Dim dt176 As New DataTable
            cmd176.CommandTimeout = 100
            Try
                da176.Fill(dt176)
            Catch ex As Exception
                MsgBox("No se ha podido añadir la traza" & Chr(10) & ex.Message, MsgBoxStyle.Critical)
                Me.Cursor = Cursors.Default
                Exit Sub
            End Try
        End If

        ' The card step runs only when the digits differ from the stored mrtarjeta. The expiry and
        ' CVC are saved only with it, so changing just those leaves them unsaved.
        If Replace(MaskedTextBox2.Text, " ", "") <> LasVariables.mrtarjeta Then
            Dim nrtarjeta1 As String = Replace(MaskedTextBox2.Text, " ", "")
            ' Only "/" is removed from the expiry here, so it is stored as the mask leaves it
            ' apart from the slash.
            Dim nrcaducidad1 As String = Replace(MaskedTextBox1.Text, "/", "")
            Dim cadena As Object
            cadena = "update RESERVAS set RESTARJETA = @tarjeta
            ,RESCADUCUDAD = @caducidad
            ,RESCVC = @cvc
             where resid = @resid"
            Dim cmd1 As New SqlCommand(cadena, Cn)
            cmd1.Parameters.AddWithValue("@resid", LasVariables.mridreserva)
            cmd1.Parameters.AddWithValue("@tarjeta", nrtarjeta1)
            cmd1.Parameters.AddWithValue("@caducidad", nrcaducidad1)
            cmd1.Parameters.AddWithValue("@cvc", TextBoxCVC.Text.Trim)
            Dim dt1 As New DataTable
            Dim da1 As New SqlDataAdapter(cmd1)
            cmd1.CommandTimeout = 100
            Try
                da1.Fill(dt1)
            Catch ex As Exception
                MsgBox("No se ha podido modificar la tarjeta de la reserva" & Chr(10) & ex.Message, MsgBoxStyle.Critical)
                Me.Cursor = Cursors.Default
                Exit Sub
            End Try

            Dim cmd176 As New SqlCommand("insert into trazas (TZFECHA,TZEMPLEADO,TZRESERVA,TZIDACCION,TZOBSERVACION)
                        values ('" & Now & "',@empleado,@resid,5,
                        'Modificar reserva, cambiada la tarjeta')", Cn)
            cmd176.Parameters.AddWithValue("@empleado", LasVariables.IDEmpleado)
            cmd176.Parameters.AddWithValue("@resid", LasVariables.mridreserva)
            Dim da176 As New SqlDataAdapter(cmd176)
            Dim dt176 As New DataTable
            cmd176.CommandTimeout = 100
            Try
                da176.Fill(dt176)
            Catch ex As Exception
                MsgBox("No se ha podido añadir la traza" & Chr(10) & ex.Message, MsgBoxStyle.Critical)
                Me.Cursor = Cursors.Default
                Exit Sub
            End Try
        End If
        ' vocal2 marks that the client row must be updated; vocal3 collects the trace text, with
        ' each part joined by " y ".
        Dim vocal2 As Integer = 0
        Dim vocal3 As String = ""

        ' Any change in name, surnames or company counts as a single change to the client data.
        If (TextBoxNRNOMMR.Text.Trim <> nombreant) Or (TextBoxNR1APEMR.Text.Trim <> ape1ant) Or (TextBoxNR2APEMR.Text.Trim <> ape2ant) Or (TextBoxNREMPRMR.Text.Trim <> empresant) Then
            If vocal3 = "" Then
                vocal3 = "Se ha cambiado los datos del cliente (nombre, apellidos o empresa)"
            Else
                vocal3 = vocal3 & " y Se ha cambiado los datos del cliente (nombre, apellidos o empresa)"
            End If
            vocal2 = 1
        End If
        If TextBoxMRTelef.Text.Trim <> telefant Then
            If vocal3 = "" Then
                vocal3 = "Teléfono cambiado a " & TextBoxMRTelef.Text.Trim
            Else
                vocal3 = vocal3 & " y Teléfono cambiado a " & TextBoxMRTelef.Text.Trim
            End If
            vocal2 = 1
        End If
        If TextBoxMRCorreo.Text.Trim <> correoant Then
            If vocal3 = "" Then
                vocal3 = "Correo cambiado a " & TextBoxMRCorreo.Text.Trim
            Else
                vocal3 = vocal3 & " y correo cambiado a " & TextBoxMRCorreo.Text.Trim
            End If
            vocal2 = 1
        End If
        ' This trace is inserted on every save that gets this far, even when vocal3 is empty. It
        ' takes UsuarioActivo, while the other traces in this method take IDEmpleado.
        Dim cmd171 As New SqlCommand("insert into trazas (TZFECHA,TZEMPLEADO,TZRESERVA,TZIDACCION,TZOBSERVACION)
                        values ('" & Now & "',@empleado,@resid,5,
                        @obs )", Cn)
        cmd171.Parameters.AddWithValue("@empleado", LasVariables.UsuarioActivo)
        cmd171.Parameters.AddWithValue("@resid", LasVariables.mridreserva)
        cmd171.Parameters.AddWithValue("@obs", vocal3)
        Dim da171 As New SqlDataAdapter(cmd171)
        Dim dt171 As New DataTable
        cmd171.CommandTimeout = 100
        Try
            da171.Fill(dt171)
        Catch ex As Exception
            MsgBox("No se ha podido añadir la traza" & Chr(10) & ex.Message, MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try
        ' All six client fields are written to the CLIENTESRESERVA row ElIDClienteMR, which Load
        ' took from mridcliente.
        If vocal2 > 0 Then
            Dim cadena12a As Object
            cadena12a = "update CLIENTESRESERVA set USNOMBRE = @nombre 
            ,USAPELLIDO1 = @ape1
            ,USAPELLIDO2 = @ape2
            ,USEMPRESA = @empresa
            ,USTELEFONOMOVIL = @telefono
            ,USEMAIL = @correo where usid = @usid"
            Dim cmd12a As New SqlCommand(cadena12a, Cn)
            cmd12a.Parameters.AddWithValue("@usid", ElIDClienteMR)
            cmd12a.Parameters.AddWithValue("@nombre", TextBoxNRNOMMR.Text.Trim)
            cmd12a.Parameters.AddWithValue("@ape1", TextBoxNR1APEMR.Text.Trim)
            cmd12a.Parameters.AddWithValue("@ape2", TextBoxNR2APEMR.Text.Trim)
            cmd12a.Parameters.AddWithValue("@empresa", TextBoxNREMPRMR.Text.Trim)
            cmd12a.Parameters.AddWithValue("@telefono", TextBoxMRTelef.Text.Trim)
            cmd12a.Parameters.AddWithValue("@correo", TextBoxMRCorreo.Text.Trim)
            Dim da12a As New SqlDataAdapter(cmd12a)
            Dim dt12a As New DataTable
            cmd12a.CommandTimeout = 100
            Try
                da12a.Fill(dt12a)
            Catch ex As Exception
                MsgBox("No se ha podido modificar los datos del cliente" & Chr(10) & ex.Message, MsgBoxStyle.Critical)
                Me.Cursor = Cursors.Default
                Exit Sub
            End Try

        End If
        vocal2 = 0

        ' The message tells whether the departure change was skipped; every other step has already
        ' been written either way.
        If habdisponibles > 0 Then
            MsgBox("Reserva modificada con éxito salvo el cambio de fecha")
        Else
            MsgBox("Reserva modificada con éxito")
        End If
        habdisponibles = 0
        ' mridreserva is cleared and the pickers are set back to the loaded dates; moving the
        ' pickers fires the date handler again.
        LasVariables.mridreserva = ""
        DateTimePickerNRINIMR.Value = LasVariables.mrfechaini
        DateTimePickerNRFINMR.Value = LasVariables.mrfechafin
        TextBoxNRPAXMR.Text = ""
        TextBoxnrgrupobusMR.Text = ""
        TextBoxnrobservMR.Text = ""
        TextBoxobrest.Text = ""
        TextBoxobcocina.Text = ""
        TextBoxobpisos.Text = ""
        TextBoxobmant.Text = ""
        valfecha = 1

        ' The ...ant fields are emptied and the two date snapshots are restored from the globals
        ' before the form closes.
        nombreant = ""
        ape1ant = ""
        ape2ant = ""
        telefant = ""
        paxant = ""
        fechainiant = Mid(LasVariables.mrfechaini, 1, 10)
        fechafinant = Mid(LasVariables.mrfechafin, 1, 10)
        correoant = ""
        precioPersonaant = ""
        PrecioCerradoant = ""
        empresant = ""
        obserant = ""

        grupoant = ""
        regimenant = ""

        ' This clean-up covers all reservations, not only this one: any detail row whose start is
        ' not before its end takes its start, end and last night from its reservation. A failure
        ' here is ignored, and the form still closes.
        Dim cmd10 As New SqlCommand("update d1 set dresfechaini = resfechaini,dresfechafin = resfechafin2,DRESFECHAFIN2 = RESFECHAFIN2
        from DETALLERESERVAS d1 inner join RESERVAS on RESID = DRESIDRESERVA where DRESFECHAINI >= DRESFECHAFIN", Cn)
        Dim da10 As New SqlDataAdapter(cmd10)
        Dim dt10 As New DataTable
        cmd10.CommandTimeout = 100
        Try
            da10.Fill(dt10)
        Catch ex As Exception
        End Try
        Cn.Close()
        ' Closing runs ModificarReserva_Closing, which clears mridreserva again and disposes the
        ' form.
        Me.Close()

    End Sub

End Class
