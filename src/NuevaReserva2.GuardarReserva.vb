Imports System.Data.SqlClient
Imports System.Text.RegularExpressions
Imports IbanNet

Partial Public Class NuevaReserva2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saves the reservation whose number is shown in Labelnumres2NR, then prepares the form for
    ''' the next one. It makes sure a RESERVAS row with that number exists, checks the form, finds
    ''' or inserts the client, fills the reservation row, logs a trace and adds one meal extra per
    ''' night. It then clears the form, takes a fresh placeholder number and reloads the
    ''' availability and reserved grids for it. Each step reads the number from the label, so their
    ''' order matters. A failed step shows a message and leaves the method, keeping whatever earlier
    ''' steps already wrote.
    ''' </summary>
    Private Sub PictureBoxGuardaRes_Click(sender As Object, e As EventArgs) Handles PictureBoxGuardaRes.Click
        ' cdinv becomes 1 only after both invitation fields pass the checks further down. A value
        ' of 1 makes the save mark every detail row of the reservation as invited.
        Dim cdinv As Integer = 0
        Dim quieninv As String = ""
        Dim dondeinv As String = ""

        ' The Using block closes and disposes the connection on each Exit Sub below as well as at
        ' the end, so no path leaves it open.
        Using sqlconection3 As New SqlConnection(CadenaConexionPrivaviaH)
        ' An open failure is swallowed here. The State check that follows decides whether to
        ' continue.
        Try
            sqlconection3.Open()
        Catch ex As Exception
        End Try
        If sqlconection3.State = ConnectionState.Open Then
        Else
            MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical)
            Exit Sub
        End If

        Dim consultanumres As String
        ' The label text goes into the SQL as a bare number, so a label that is not numeric makes
        ' this query fail and the save stops with the message below.
        consultanumres = "select resid from reservas where resid = " & Labelnumres2NR.Text.Trim & " "

        Dim comandonumres As New SqlCommand(consultanumres, sqlconection3)
        Dim adaptadornumres As New SqlDataAdapter(comandonumres)
        Dim DTnumres As New DataTable
        ' CommandTimeout is in seconds, so each command here may run for up to 100 seconds before
        ' it fails into its Catch.
        comandonumres.CommandTimeout = 100
        Try
            adaptadornumres.Fill(DTnumres)
        Catch ex As Exception
            MsgBox("No se ha podido comprobar el nº de reserva" & vbLf & ex.Message, MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try
        ' No row with that number means the form has no placeholder yet. A RESERVAS row marked
        ' with a fixed observation text plus the employee id is inserted. Its id is read back next
        ' and becomes the reservation number.
        If DTnumres.Rows.Count = 0 Then
            Dim Comando21 As New SqlCommand("insert into RESERVAS (RESOBSERVACION) values ('" & "Reservada##sistema " & LasVariables.IDEmpleado & "')", sqlconection3)
            Dim Adaptador21 As New SqlDataAdapter(Comando21)
            Dim DT21 As New DataTable
            Comando21.CommandTimeout = 100
            Try
                Adaptador21.Fill(DT21)
            Catch ex As Exception
                MsgBox("No se ha podido reservar el nº de reserva" & vbLf & ex.Message, MsgBoxStyle.Critical)
                Me.Cursor = Cursors.Default
                Exit Sub
            End Try
            ' Taking the highest id with this marker and a null RESFECHAINI picks the newest
            ' placeholder of this employee. Saved reservations get RESFECHAINI set further down,
            ' so they never match this lookup again.
            Dim Comando22 As New SqlCommand("SELECT max(resid) as resid FROM RESERVAS where RESOBSERVACION = '" & "Reservada##sistema " & LasVariables.IDEmpleado & "' and RESFECHAINI is null ", sqlconection3)
            Dim Adaptador22 As New SqlDataAdapter(Comando22)
            Dim DT22 As New DataTable
            Comando22.CommandTimeout = 100
            Try
                Adaptador22.Fill(DT22)
            Catch ex As Exception
                MsgBox("No se ha podido obtener un nuevo nº de reserva" & vbLf & ex.Message, MsgBoxStyle.Critical)
                Me.Cursor = Cursors.Default
                Exit Sub
            End Try
            ' Both the label and LasVariables.nridreserva receive the new id, and the queries
            ' below read the label.
            Labelnumres2NR.Text = Convert.ToInt32(DT22.Rows(0)("resid"))
            LasVariables.nridreserva = Convert.ToInt32(DT22.Rows(0)("resid"))
        End If

        ' Extras of product type 359 already attached to this reservation count as something
        ' booked. A reservation with such an extra but no room rows can therefore still be saved.
        Dim comando3 As New SqlCommand("select * from EXTRASRESERVA where ARRESERVA = '" & Labelnumres2NR.Text & "' and ARTIPOPRODICTO = 359", sqlconection3)
        Dim Adaptador3 As New SqlDataAdapter(comando3)
        Dim DT3 As New DataTable
        comando3.CommandTimeout = 100
        Try
            Adaptador3.Fill(DT3)
        Catch ex As Exception
            MsgBox("No se ha podido comprobar el nuevo cliente" & vbLf & ex.Message, MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try

        ' Assigning Nothing to a Decimal gives 0. When a row exists its ARPRECIO is taken, and a
        ' value that cannot be converted is ignored and leaves 0.
        Dim PrecioLimpiezaFinal As Decimal
        PrecioLimpiezaFinal = Nothing
        If DT3.Rows.Count > 0 Then
            Try
                PrecioLimpiezaFinal = Convert.ToString(DT3.Rows(0)("ARPRECIO"))
            Catch
            End Try
        End If

        ' regis counts the rows of the reserved-rooms grid. The save stops only when it is zero
        ' and there is also no extras row.
        Dim regis As Integer = 0
        For Each fila1 As DataGridViewRow In Me.DataGridViewreservas.Rows
            regis = regis + 1
        Next
        If DT3.Rows.Count = 0 And regis = 0 Then
            MsgBox("No se ha seleccionado habitaciones o salones. No se puede hacer una reserva vacia", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' When the invitation box is ticked, both the place and the person are required before
        ' anything is written.
        If CheckBoxcdinvitacion2.Checked = True Then
            If ComboBoxcddondeinv2.Text.Trim = "" Then
                MsgBox("No se ha seleccionado desde donde se invita", MsgBoxStyle.Critical)
                Exit Sub
            End If
            If TextBoxquieninv2.Text.Trim = "" Then
                MsgBox("No se ha escrito quien invita", MsgBoxStyle.Critical)
                Exit Sub
            End If
            cdinv = 1
            quieninv = TextBoxquieninv2.Text.Trim
            dondeinv = ComboBoxcddondeinv2.Text.Trim
        End If


        ' The price text only has to be non-blank here. It is converted to Decimal further down,
        ' after the client has already been written.
        If TextBoxprecionr2.Text.Trim = "" Then
            MsgBox("No se ha puesto el precio del tipo regimen", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' This repeats the emptiness check above with the same two conditions, so it passes
        ' whenever that one did.
        If regis = 0 And DT3.Rows.Count = 0 Then
            MsgBox("No se han reservado ningún tipo de habitación ni salón", MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' Spaces are stripped from the card number and slashes from the expiry. An expiry of month
        ' 05 and year 27 typed with a slash becomes "0527", which gives mesc 5 and Yearc "27".
        Dim numerotarjeta As String = Replace(MaskedTextBox2.Text, " ", "")
        Dim caducidad As String = Replace(MaskedTextBox1.Text, "/", "")
        ' Card and expiry checks run only when a card number was typed. Otherwise the save
        ' continues without them.
        If Len(numerotarjeta) > 0 Then
            If (ControlTarjetas.ValidarTarjetaCredito(numerotarjeta)) Then
            Else
                MsgBox("La tarjeta de crédito no es válida.")
                Exit Sub
            End If
            Dim mesc As Integer
            mesc = CType(Mid(caducidad, 1, 2), Integer)
            Dim Yearc As String = Mid(caducidad, 3, 2)
            ' Both years are two-character strings, the expiry's "27" against the last two digits
            ' of the current year, so the string comparison follows numeric order. A past year, or
            ' a month outside 1 to 12, is rejected and the card number box is cleared.
            If (Yearc < Mid(Year(Date.Now), 3, 2)) Or mesc < 1 Or mesc > 12 Then
                MsgBox("Fecha caducidad de la tarjeta no valida")
                MaskedTextBox2.Text = ""
                Exit Sub
            ElseIf (Yearc = Mid(Year(Date.Now), 3, 2)) Then
                If (mesc < Mid(Month(Date.Now), 1, 2)) Then
                    MsgBox("Fecha caducidad de la tarjeta no valida")
                    MaskedTextBox2.Text = ""
                    Exit Sub
                End If
            End If
        End If
        If CheckBoxNRTrans.Checked = True Then
            ' A bank transfer needs exactly 24 characters in the bank box, and a blank box fails
            ' the same test.
            If TextBoxnrbANCO.Text.Trim = "" Or Len(TextBoxnrbANCO.Text) <> 24 Then
                MsgBox("No se ha puesto los datos del banco corretamente", MsgBoxStyle.Critical)
                Exit Sub
            End If
        End If
        ' At least one of the six meal plan boxes must be ticked. This guarantees that
        ' codigpension below always gets one of their codes.
        If CheckBoxnrsolo.Checked = False And CheckBoxnrdey.Checked = False And CheckBoxnrMPce.Checked = False And CheckBoxnrPCco.Checked = False _
            And CheckBoxnrPCCe.Checked = False And CheckBoxMPAlmuerzo.Checked = False Then
            MsgBox("Falta por poner el regimen de comida y alojamiento", MsgBoxStyle.Critical)
            Exit Sub
        End If
        Dim cuentaregistros As Integer
        cuentaregistros = 0
        ' This is the same emptiness rule a third time, now using Rows.Count directly.
        If DataGridViewreservas.Rows.Count = 0 And DT3.Rows.Count = 0 Then
            MsgBox("Hay que reservar las habitaciones o los salones antes de guardar", MsgBoxStyle.Critical)
            Exit Sub
        End If
        If ComboBoxnrproced.Text.Trim = "" Then
            MsgBox("Hay que seleccionar la procedencia antes de guardar", MsgBoxStyle.Critical)
            Exit Sub
        End If
        Dim proced As String
        ' "Hospedería" maps to "1", and any other procedencia uses the combo's SelectedValue.
        proced = "1"  'HOSPEDERIA
        If ComboBoxnrproced.Text <> "Hospedería" Then
            proced = ComboBoxnrproced.SelectedValue
        End If

        ' Names are upper-cased, and the email is lower-cased and trimmed, in the boxes themselves
        ' before validation. The client lookups and inserts below therefore use these normalised
        ' values.
        TextBoxNRNOM.Text = TextBoxNRNOM.Text.ToUpper
        TextBoxNR1APE.Text = TextBoxNR1APE.Text.ToUpper
        TextBoxNR2APE.Text = TextBoxNR2APE.Text.ToUpper
        TextBoxnrgrupobus.Text = TextBoxnrgrupobus.Text.ToUpper
        TextBoxNREMPR.Text = TextBoxNREMPR.Text.ToUpper
        TextBoxNREMAIL.Text = LCase(TextBoxNREMAIL.Text).Trim
        ' esgrupo turns "S" only when the group box is ticked. conpreciogrupo is written as "N" on
        ' every save from this method.
        Dim esgrupo As String = "N"
        Dim conpreciogrupo As String = "N"
        ListBoxnrgrupo.Visible = False

        ' PAX must be neither blank nor "0". The number of minors only has to be non-blank, so "0"
        ' is accepted.
        If TextBoxNRPAX.Text.Trim = "" Or TextBoxNRPAX.Text.Trim = "0" Then
            MsgBox("Falta poner el PAX")
            Exit Sub
        End If
        If TextBoxnummenores.Text.Trim = "" Then
            MsgBox("Falta poner el nº de menores")
            Exit Sub
        End If
        If TextBoxNRNOM.Text.Trim = "" Then
            MsgBox("Falta poner el Nombre")
            Exit Sub
        End If
        If TextBoxNREMAIL.Text.Trim = "" Then
            MsgBox("Falta poner el Email (necesario para el envio de facturas y check-in)")
            Exit Sub
        End If
        Dim correcto As Boolean
        ' IsValidEmail decides the format check. A False result stops the save before anything
        ' about the client is written.
        correcto = IsValidEmail(TextBoxNREMAIL.Text.Trim)
        If Not correcto Then
            MsgBox("Correo mal puesto")
            Exit Sub
        End If
        If TextBoxNR1APE.Text.Trim = "" Then
            MsgBox("Falta poner el 1º Apellido")
            Exit Sub
        End If
        If TextBoxNRTELEF.Text.Trim = "" Then
            MsgBox("Falta poner el Teléfono")
            Exit Sub
        End If
        If TextBoxnrbANCO.Text.Trim = "" And CheckBoxNRTrans.Checked = True Then
            MsgBox("Falta poner los datos del banco")
            Exit Sub
        End If

        ' Spaces are removed from the phone so the stored value and the later read-back match on
        ' the same text. For example, "12 34 56" becomes "123456".
        TextBoxNRTELEF.Text = Replace(TextBoxNRTELEF.Text.Trim, " ", "")
        'actualizamos clientes      
        Dim Comando5 As New SqlCommand("select * from CLIENTESRESERVA where USNOMBRE = @nombre and usreserva = '" & Labelnumres2NR.Text & "'
            AND USAPELLIDO1 =  @apellido1", sqlconection3)
        ' A client is looked up only by name and first surname within this reservation number.
        ' When one is found, no insert happens and its other fields stay as they were.
        Comando5.Parameters.AddWithValue("@nombre", TextBoxNRNOM.Text.Trim)
        Comando5.Parameters.AddWithValue("@apellido1", TextBoxNR1APE.Text.Trim)
        Dim Adaptador5 As New SqlDataAdapter(Comando5)
        Dim DT5 As New DataTable
        Comando5.CommandTimeout = 100
        Try
            Adaptador5.Fill(DT5)
        Catch ex As Exception
            MsgBox("No se ha podido comprobar el nuevo cliente" & vbLf & ex.Message, MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try

        If DT5.Rows.Count = 0 Then

            Dim consulta6 As String
            ' The reservation number ties the new client row to this reservation, and all other
            ' values go in as parameters.
            consulta6 = "insert into CLIENTESRESERVA (USNOMBRE,USAPELLIDO1,USAPELLIDO2,USEMPRESA,USTELEFONOMOVIL,USEMAIL,USOBSERVACION,USGRUPO,USTARJETA,USCADUCIDAD,USCVC,USRESERVA)
            values (@nombre,@apellido1,@apellido2,
            @empresa,@telefono
            ,@email,@observacion,@grupo,@tarjeta ,@caducidad,
            @cvc,'" & Labelnumres2NR.Text.Trim & "')"
            Dim comando6 As New SqlCommand(consulta6, sqlconection3)
            Dim Adaptador6 As New SqlDataAdapter(comando6)
            Dim DT6 As New DataTable
            comando6.CommandTimeout = 100
            comando6.Parameters.AddWithValue("@nombre", TextBoxNRNOM.Text.Trim)
            comando6.Parameters.AddWithValue("@apellido1", TextBoxNR1APE.Text.Trim)
            comando6.Parameters.AddWithValue("@apellido2", TextBoxNR2APE.Text.Trim)
            comando6.Parameters.AddWithValue("@empresa", TextBoxNREMPR.Text.Trim)
            comando6.Parameters.AddWithValue("@telefono", TextBoxNRTELEF.Text.Trim)
            comando6.Parameters.AddWithValue("@email", TextBoxNREMAIL.Text.Trim)
            comando6.Parameters.AddWithValue("@observacion", TextBoxnrobserv.Text.Trim)
            comando6.Parameters.AddWithValue("@grupo", TextBoxnrgrupobus.Text.Trim)
            comando6.Parameters.AddWithValue("@tarjeta", numerotarjeta)
            comando6.Parameters.AddWithValue("@caducidad", caducidad)
            comando6.Parameters.AddWithValue("@cvc", TextBoxCVC.Text.Trim)
            Try
                Adaptador6.Fill(DT6)
            Catch ex As Exception
                MsgBox("No se ha podido añadir el nuevo cliente" & vbLf & ex.Message, MsgBoxStyle.Critical)
                Me.Cursor = Cursors.Default
                Exit Sub
            End Try
        End If
        ' The client is read back with phone and email added to the match. The line starting with
        ' two dashes is an SQL comment, so that condition is not applied.
        Dim Comando52 As New SqlCommand("select * from CLIENTESRESERVA where USNOMBRE = @nombre and usreserva = '" & Labelnumres2NR.Text & "'
                AND USAPELLIDO1 =  @apellido1 and USTELEFONOMOVIL = @telefono and USEMAIL = @email
                --and USESHUESPED = 0", sqlconection3)
        Comando52.Parameters.AddWithValue("@nombre", TextBoxNRNOM.Text.Trim)
        Comando52.Parameters.AddWithValue("@apellido1", TextBoxNR1APE.Text.Trim)
        Comando52.Parameters.AddWithValue("@telefono", TextBoxNRTELEF.Text.Trim)
        Comando52.Parameters.AddWithValue("@email", TextBoxNREMAIL.Text.Trim)
        Dim Adaptador52 As New SqlDataAdapter(Comando52)
        Dim DT52 As New DataTable
        Try
            Adaptador52.Fill(DT52)
        Catch ex As Exception
            MsgBox("No se ha podido comprobar el nuevo cliente de reserva" & vbLf & ex.Message, MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try
        ' No match happens when an existing client with the same names has a different phone or
        ' email. In that case only this message is shown, everything in the Else branch is
        ' skipped, and the reservation row stays unfilled.
        If DT52.Rows.Count = 0 Then
            MsgBox("No se ha podido obtener el ID del cliente existente")
            Me.Cursor = Cursors.Default
        Else
            ' ElIDCliente is a form-level field. It is written into the reservation row and the
            ' trace below.
            ElIDCliente = Convert.ToString(DT52.Rows(0)("usid"))
            Labelnridcliente.Text = Convert.ToString(DT52.Rows(0)("usid"))
            ' This group check runs after the client row may already have been inserted, so
            ' stopping here leaves that row in place.
            If CheckBoxnrEsGrupo.Checked = True Then
                If TextBoxnrgrupobus.Text.Trim = "" Then
                    MsgBox("Falta poner el nombre del grupo")
                    Exit Sub
                End If
                esgrupo = "S"
            End If
            ' The boxes are read in this order and a later tick overwrites an earlier one. With
            ' CheckBoxnrPCco and CheckBoxnrdey both ticked, the code is "8". picnic is always
            ' written as "N".
            Dim codigpension As String = "1"
            Dim picnic As String = "N"
            If CheckBoxnrsolo.Checked = True Then codigpension = "9"
            If CheckBoxnrMPce.Checked = True Then codigpension = "7"
            If CheckBoxnrPCco.Checked = True Then codigpension = "13"
            If CheckBoxnrdey.Checked = True Then codigpension = "8"
            If CheckBoxnrPCCe.Checked = True Then codigpension = "14"
            If CheckBoxMPAlmuerzo.Checked = True Then codigpension = "15"
            ' Payment type follows the same rule: CheckBoxNREfect gives "2", CheckBoxNRTarj "3"
            ' and CheckBoxNRTrans "4". The last ticked box in that order wins, and with none
            ' ticked it stays "1".
            Dim tipopago As String = "1"

            If CheckBoxNREfect.Checked = True Then tipopago = "2"
            If CheckBoxNRTarj.Checked = True Then tipopago = "3"
            If CheckBoxNRTrans.Checked = True Then tipopago = "4"
            ' Dots in that box become commas, so "12.50" becomes "12,50".
            TextBoxnrprecerr.Text = Replace(TextBoxnrprecerr.Text.Trim, ".", ",")
            Dim proc As Integer = 0
            ' CType reads the price with the current culture. The result goes into the reservation
            ' update as the @param4 decimal parameter.
            Dim preciotest As Decimal = CType(TextBoxprecionr2.Text.Trim, Decimal)
            Dim numpax As Integer = CType(TextBoxNRPAX.Text.Trim + TextBoxnummenores.Text.Trim, Integer)
            If cdinv = 1 Then
                ' The invitation flag, who and where are set on every detail row of this
                ' reservation number at once. Rooms added after this save are not marked by this
                ' step.
                Dim comando5z As New SqlCommand("update DETALLERESERVAS set DRESINVITADO = '1', DRESQUIENINVITA = @quieninvita, DRESDONDEINVITA = @dondeinvita
                    where DRESIDRESERVA = " & Labelnumres2NR.Text.Trim & "", sqlconection3)
                comando5z.Parameters.AddWithValue("@quieninvita", TextBoxquieninv2.Text.Trim)
                comando5z.Parameters.AddWithValue("@dondeinvita", ComboBoxcddondeinv2.Text.Trim)
                Dim Adaptador5z As New SqlDataAdapter(comando5z)
                Dim DT5z As New DataTable
                comando5z.CommandTimeout = 100
                Try
                    Adaptador5z.Fill(DT5z)
                Catch ex As Exception
                    MsgBox("No se ha podido actualizar tabla detalle reservas con la invitación" & vbLf & ex.Message, MsgBoxStyle.Critical)
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End Try
            End If

            ' Dates are the first ten characters of each picker's text. RESFECHAFIN2 is the day
            ' before the end date, the last night, so a stay ending on day 13 stores day 12.
            ' Setting RESFECHAINI here also removes this row from the placeholder lookup used for
            ' new numbers.
            Dim consulta15 = "update reservas set RESFECHAINI = '" & Mid(DateTimePickerNRININR.Value, 1, 10) & "',RESFECHAFIN = '" & Mid(DateTimePickerNRFINNR.Value, 1, 10) & "',
        RESEMPLEADO = '" & LasVariables.IDEmpleado & "',RESFECHARESERVA = '" & Mid(Date.Now, 1, 10) & "',RESIDCLIENTE = '" & ElIDCliente & "',RESIDTIPOCOMIDA = '" & codigpension & "',
        RESPICNIC = '" & picnic & "',RESPAX = @pax,
        RESGRUPO = @grupo,RESESGRUPO = '" & esgrupo & "',
        RESCONPRECIOGRUPO = '" & conpreciogrupo & "',RESFECHAFIN2 = '" & Mid(DateAdd("d", -1, (DateTimePickerNRFINNR.Value)), 1, 10) & "',
        RESOBSERVACION = @observacion, RESPROCEDENCIA = '" & proced & "' ,RESTARJETA = @tarjeta ,RESCADUCUDAD = @caducidad
        ,RESCVC = @cvc ,RESOBSERVAREST = @obrest,RESOBSERVACOCINA = @obcocina
        ,RESOBSERVAPISOS = @obpisos,RESOBSERVAMANT = @obmant,RESPRECIOPENSION = @param4,RESTIPOPAGO = '" & tipopago & "',RESMENORES = @menores
        where resid = " & Labelnumres2NR.Text.Trim & " "


            Dim comando15 As New SqlCommand(consulta15, sqlconection3)
            Dim Adaptador15 As New SqlDataAdapter(comando15)
            Dim DT15 As New DataTable
            comando15.CommandTimeout = 100
            Try
                ' The parameters are added inside the Try, so a failure while adding them is
                ' reported with the same message.
                comando15.Parameters.AddWithValue("@param4", preciotest)
                comando15.Parameters.AddWithValue("@pax", TextBoxNRPAX.Text.Trim)
                comando15.Parameters.AddWithValue("@grupo", TextBoxnrgrupobus.Text.Trim)
                comando15.Parameters.AddWithValue("@observacion", TextBoxnrobserv.Text.Trim)
                comando15.Parameters.AddWithValue("@tarjeta", numerotarjeta)
                comando15.Parameters.AddWithValue("@caducidad", caducidad)
                comando15.Parameters.AddWithValue("@cvc", TextBoxCVC.Text.Trim)
                comando15.Parameters.AddWithValue("@obrest", TextBoxobrest.Text.Trim)
                comando15.Parameters.AddWithValue("@obcocina", TextBoxobcocina.Text.Trim)
                comando15.Parameters.AddWithValue("@obpisos", TextBoxobpisos.Text.Trim)
                comando15.Parameters.AddWithValue("@obmant", TextBoxobmant.Text.Trim)
                comando15.Parameters.AddWithValue("@menores", TextBoxnummenores.Text.Trim)
                Adaptador15.Fill(DT15)
            Catch ex As Exception
                MsgBox("No se ha podido añadir la reseva" & vbLf & ex.Message, MsgBoxStyle.Critical)
                Me.Cursor = Cursors.Default
                Exit Sub
            End Try
            ' The trace records action 1 with the current time, the active user, this reservation
            ' and the client id.
            Dim Comando16 As New SqlCommand("insert into trazas (TZFECHA,TZEMPLEADO,TZRESERVA,TZIDACCION,TZOBSERVACION)
                        values ('" & Date.Now & "','" & UsuarioActivo & "','" & Labelnumres2NR.Text.Trim & "',1,
                        'Creada reserva con el cliente: ' + '" & ElIDCliente & "')", sqlconection3)
            Dim adaptador16 As New SqlDataAdapter(Comando16)
            Dim DT16 As New DataTable
            Comando16.CommandTimeout = 100
            Try
                adaptador16.Fill(DT16)
            Catch ex As Exception
                MsgBox("No se ha podido añadir la traza" & vbLf & ex.Message, MsgBoxStyle.Critical)
                Me.Cursor = Cursors.Default
                Exit Sub
            End Try

            'insertamos los extras
            If codigpension = "2" Or codigpension = "9" Then

            Else
                ' Each meal code picks one product id for the nightly extra. Codes 7 and 15 share
                ' one, 13 and 14 share another, and 8 uses a third. Code 9 never reaches this
                ' branch, so one of these cases always applies.
                Dim txt As String = ""
                Dim txt2 As String = ""
                If codigpension = "7" Then
                    txt = "where IDProducto in (363)"
                    txt2 = "363"
                ElseIf codigpension = "15" Then
                    txt = "where IDProducto in (363)"
                    txt2 = "363"
                ElseIf codigpension = "13" Then
                    txt = "where IDProducto in (356)"
                    txt2 = "356"
                ElseIf codigpension = "14" Then
                    txt = "where IDProducto in (356)"
                    txt2 = "356"
                ElseIf codigpension = "8" OrElse codigpension = "1" Then
                    txt = "where IDProducto in (339)"
                    txt2 = "339"
                End If
                ' hasta is the day before departure, the last night. fechaactur starts a day
                ' before arrival and moves forward one day at the top of each pass. A stay from
                ' day 10 to day 13, with equal times on both pickers, gives cuantoespanext 2 and
                ' extras for days 10, 11 and 12.
                Dim hasta As Date
                hasta = DateAdd("d", -1, (DateTimePickerNRFINNR.Value))
                Dim cuantoespanext As Long
                cuantoespanext = DateDiff(DateInterval.Day, DateTimePickerNRININR.Value, hasta)
                Dim selectproductos As String
                Dim fechaactur As Date
                fechaactur = DateAdd("d", -1, (DateTimePickerNRININR.Value))
                For i As Long = 0 To cuantoespanext
                    fechaactur = DateAdd("d", 1, (fechaactur))
                    ' The product query is the same on every pass, and only its first row is used.
                    selectproductos = "SELECT IDProducto,Nombre,Precio,FinDeSemana FROM TPVHOSPEDERIA.dbo.Productos " & txt & " order by Nombre"
                    Dim comandproductos = New SqlCommand(selectproductos, sqlconection3)
                    Dim AdaptadorProductos = New SqlDataAdapter(comandproductos)
                    Dim DTproductos As New DataTable
                    comandproductos.CommandTimeout = 100
                    Try
                        AdaptadorProductos.Fill(DTproductos)
                    Catch ex As Exception
                        MsgBox("No se ha podido obtener los precios del menu" & vbLf & ex.Message, MsgBoxStyle.Critical)
                        Me.Cursor = Cursors.Default
                        Exit Sub
                    End Try
                    ' A missing product stops the save here. By then the reservation row and trace
                    ' are already written, and the extras of earlier nights are kept.
                    If DTproductos.Rows.Count = 0 Then
                        MsgBox("No se ha podido obtener los precios del menu", MsgBoxStyle.Critical)
                        Me.Cursor = Cursors.Default
                        Exit Sub
                    End If
                    Dim cday As Integer
                    ' Weekday counts from Sunday by default, so 7 is Saturday and 1 is Sunday.
                    ' Those nights take the FinDeSemana price and all other nights take Precio.
                    cday = Weekday(CDate(Mid(fechaactur, 1, 10)))
                    Dim preciofindes As Decimal
                    preciofindes = Nothing
                    If codigpension <> "0" Then
                        Select Case cday
                            Case "7"
                                preciofindes = Convert.ToString(DTproductos.Rows(0)("FinDeSemana"))
                            Case "1"
                                preciofindes = Convert.ToString(DTproductos.Rows(0)("FinDeSemana"))
                            Case Else

                                preciofindes = Convert.ToString(DTproductos.Rows(0)("Precio"))
                        End Select
                    End If
                    ' One extras row is written per night. The quantity is the PAX text, so minors
                    ' are not counted. ARIVA is fixed at '10', ARLISTADO at 1, and the price goes
                    ' in as @param4.
                    Dim Comando17 = New SqlCommand("insert into SHERCOGESTIONHOTEL.dbo.EXTRASRESERVA (ARRESERVA ,ARTIPOPRODICTO ,ARCANTIDAD ,ARFECHA ,AREMPLEADO ,ARFECHAACCION ,ARIVA,ARPRECIO,ARLISTADO) 
                values ('" & Labelnumres2NR.Text.Trim & "','" & txt2 & "',@cantidad,'" & Mid(fechaactur, 1, 10) & "','" & LasVariables.IDEmpleado & "','" & Date.Now & "','10',@param4,1)", sqlconection3)

                    Dim Adaptador17 As New SqlDataAdapter(Comando17)
                    Dim DT17 As New DataTable
                    Comando17.CommandTimeout = 100
                    Try
                        Comando17.Parameters.AddWithValue("@param4", preciofindes)
                        Comando17.Parameters.AddWithValue("@cantidad", TextBoxNRPAX.Text)
                        Adaptador17.Fill(DT17)
                    Catch ex As Exception
                        MsgBox("No se ha podido añadir los extras" & vbLf & ex.Message, MsgBoxStyle.Critical)
                        Me.Cursor = Cursors.Default
                        Exit Sub
                    End Try
                Next
            End If

            ' From here the form is reset for a new booking. TextBoxNRPAX is first cleared and
            ' then set to "1", so it ends at "1".
            MsgBox("Reserva guardada con exito")
            TextBoxNRPAX.Text = ""
            TextBoxNRNOM.Text = ""
            TextBoxNR1APE.Text = ""
            TextBoxNR2APE.Text = ""
            TextBoxNRTELEF.Text = ""
            TextBoxNREMPR.Text = ""
            TextBoxNREMAIL.Text = ""
            TextBoxNRPAX.Text = "1"
            TextBoxobrest.Text = ""
            TextBoxobcocina.Text = ""
            TextBoxobpisos.Text = ""
            TextBoxobmant.Text = ""
            MaskedTextBox2.Text = ""
            MaskedTextBox1.Text = ""
            TextBoxnrobserv.Text = ""
            TextBoxCVC.Text = "0"
            TextBoxbn.Text = ""
            ListBoxbn.Visible = False
            TextBoxnrgrupobus.Text = ""
            Labelnridcliente.Text = "0"
            CheckBoxcdinvitacion2.Checked = False
            ComboBoxcddondeinv2.Text = ""
            ComboBoxnrproced.Text = ""
            TextBoxquieninv2.Text = ""
            CheckBoxnrEsGrupo.Checked = False
            CheckBoxnrprecerr.Checked = False
            CheckBoxnrdey.Checked = False
            CheckBoxnrPCco.Checked = False
            CheckBoxnrPCCe.Checked = False
            CheckBoxnrMPce.Checked = False
            CheckBoxnrsolo.Checked = False
            CheckBoxMPAlmuerzo.Checked = False
            DateTimePickerNRININR.Value = Date.Now.ToString("dd/MM/yyyy")
            ' Each assignment to the end picker raises DateTimePickerNRFIN_ValueChanged, which
            ' reloads both availability grids with the filter boxes as they stand. Setting it to
            ' now first makes that handler push it to the day after the start, and the next line
            ' sets the same day again.
            DateTimePickerNRFINNR.Value = Date.Now
            DateTimePickerNRFINNR.Value = DateTimePickerNRFINNR.Value.AddDays(1).ToString("dd/MM/yyyy")
            ' CheckBoxconsup is unticked only after the availability reload further down, so that
            ' reload still applies the supplementary bed filter the user chose.
            CheckBoxSinFac.Visible = False
            CheckBoxSinDNI.Checked = False
            'borramos la tabla detallereservas temporal
            dtLimpia = DataGridViewreservas.DataSource
            ' The reserved-rooms grid's table is emptied and the grid unbound before a new table
            ' is bound for the new number.
            If dtLimpia IsNot Nothing Then
                dtLimpia.Rows.Clear()
            End If
            DataGridViewreservas.DataSource = Nothing

            ' A fresh placeholder number is taken for the next booking, in the same way as at the
            ' start of this method. The reservation just saved already has RESFECHAINI set, so the
            ' max lookup cannot return it.
            Dim Comando29 As New SqlCommand("insert into RESERVAS (RESOBSERVACION) values ('" & "Reservada##sistema " & LasVariables.IDEmpleado & "')", sqlconection3)
            Dim Adaptador29 As New SqlDataAdapter(Comando29)
            Dim DT29 As New DataTable
            Comando29.CommandTimeout = 100
            Try
                Adaptador29.Fill(DT29)
            Catch ex As Exception
                MsgBox("No se ha podido reservar el nº de reserva" & vbLf & ex.Message, MsgBoxStyle.Critical)
                Me.Cursor = Cursors.Default
                Exit Sub
            End Try
            Dim Comando30 As New SqlCommand("SELECT max(resid) as resid FROM RESERVAS where RESOBSERVACION = '" & "Reservada##sistema " & LasVariables.IDEmpleado & "' and RESFECHAINI is null ", sqlconection3)
            Dim Adaptador30 As New SqlDataAdapter(Comando30)
            Dim DT30 As New DataTable
            Comando30.CommandTimeout = 100
            Try
                Adaptador30.Fill(DT30)
            Catch ex As Exception
                MsgBox("No se ha podido obtener un nuevo nº de reserva" & vbLf & ex.Message, MsgBoxStyle.Critical)
                Me.Cursor = Cursors.Default
                Exit Sub
            End Try
            Labelnumres2NR.Text = Convert.ToInt32(DT30.Rows(0)("resid"))
            LasVariables.nridreserva = Convert.ToInt32(DT30.Rows(0)("resid"))
            'borramos la tabla detallereservas
            Dim Comando13 As New SqlCommand("Delete FROM DETALLERESERVAS where DRESIDRESERVA =  '" & Labelnumres2NR.Text.Trim & "' ", sqlconection3)
            ' Any detail rows already under the new number are deleted, so the next booking starts
            ' with no rooms.
            Dim Adaptador13 As New SqlDataAdapter(Comando13)
            Dim DT13 As New DataTable
            Comando13.CommandTimeout = 100
            Try
                Adaptador13.Fill(DT13)
            Catch ex As Exception
                MsgBox("No se ha podido borrar las hobitaciones de esta reserva" & vbLf & ex.Message, MsgBoxStyle.Critical)
                Me.Cursor = Cursors.Default
                Exit Sub
            End Try
            'BORRAMOS LOS EXTRAS DE LA TABLA DE TEMPORAL
            Dim consultaextras As String
            ' Extras under the new number are also deleted. A failure here is ignored and the
            ' reload continues.
            consultaextras = "delete FROM SHERCOGESTIONHOTEL.dbo.EXTRASRESERVA where ARRESERVA = '" & Labelnumres2NR.Text.Trim & "'"
            Dim comandextras As New SqlCommand(consultaextras, sqlconection3)
            Dim AdaptadorExt As New SqlDataAdapter(comandextras)
            Dim DTExt As New DataTable
            comandextras.CommandTimeout = 100
            Try
                AdaptadorExt.Fill(DTExt)
            Catch ex As Exception

            End Try

            ' These filters are built exactly like the ones in DateTimePickerNRFIN_ValueChanged.
            ' The complete bathroom condition overrides the exterior WC one when both are ticked.
            ' Supplementary bed, wheelchair and view also add a condition to the correlated room
            ' count and a grouping column.
            Dim extra1res As String = ""
            Dim extra2res As String = ""
            Dim extra3res As String = ""
            Dim extra4res As String = ""
            Dim extra5res As String = ""
            If CheckBoxresreforma.Checked = True Then
                extra1res = " and HAREFORMADO = 'S'"
            Else
                extra1res = ""
            End If
            If CheckBoxwcext.Checked = True Then
                extra2res = " and HAWC = 'N'"
            Else
                extra2res = ""
            End If
            If CheckBoxbañcomp.Checked = True Then
                extra2res = " and HAWC = 'S' and HALAVABO = 'S'"
            End If

            Dim extra6res As String = ""
            Dim extra7res As String = ""
            If CheckBoxconsup.Checked = True Then
                extra3res = " and HASISUPLETORIA = 'S'"
                extra6res = "  and HASISUPLETORIA = ha.HASISUPLETORIA"
                extra7res = ",HASISUPLETORIA"
            Else
                extra3res = ""
            End If

            Dim extra8res As String = ""
            Dim extra9res As String = ""
            If CheckBoxsilla.Checked = True Then
                extra4res = " and HASILLARUEDAS = 'S'"
                extra8res = "  and HASILLARUEDAS = ha.HASILLARUEDAS"
                extra9res = ",HASILLARUEDAS"
            Else
                extra4res = ""
            End If
            Dim extra10res As String = ""
            Dim extra11res As String = ""
            If CheckBoxviscrz.Checked = True Then
                extra5res = " and HAVISTACRUZ = 'S'"
                extra10res = "  and HAVISTACRUZ = ha.HAVISTACRUZ"
                extra11res = ",HAVISTACRUZ"
            Else
                extra5res = ""
            End If
            ' The night columns are built as in the date handler. HASTA1 is the day before
            ' departure, and each night adds a ddMMyyyy PIVOT key and a select item prefixed with
            ' "D", so three nights give three day columns.
            Dim HASTA1 As Date
            HASTA1 = DateAdd("d", -1, Mid(DateTimePickerNRFINNR.Value, 1, 10))
            Dim desdecompara As Date = Mid(DateTimePickerNRININR.Value, 1, 10)
            Dim dialiss As String = ""
            Dim cuantoespan As Long
            cuantoespan = DateDiff(DateInterval.Day, desdecompara, HASTA1)
            Dim cadenahoras1 As String
            cadenahoras1 = ""
            For i As Long = 0 To cuantoespan
                Dim dia1 As String = ""
                Dim mes1 As String = ""
                Dim ano1 As String = ""
                Dim campo1 As String
                dia1 = DateTimePickerNRININR.Value.AddDays(i).ToString("dd")
                mes1 = DateTimePickerNRININR.Value.AddDays(i).ToString("MM")
                ano1 = DateTimePickerNRININR.Value.AddDays(i).ToString("yyyy")
                campo1 = dia1 & mes1 & ano1
                If i = 0 Then
                    dialiss = "[" & campo1 & "]"
                Else
                    dialiss = dialiss & ",[" & campo1 & "]"
                End If
                cadenahoras1 = cadenahoras1 & ",[" & campo1 & "] as D" & campo1
            Next

            ' The availability grid is unbound first because its column set depends on the length
            ' of the stay.
            dtLimpia = DataGridViewNRdisp.DataSource
            If dtLimpia IsNot Nothing Then
                dtLimpia.Rows.Clear()
            End If
            DataGridViewNRdisp.DataSource = Nothing

            ' This price query is the same text as the one in the date handler. A change to either
            ' must be made in both, or the grid will differ depending on which path loaded it.
            Dim sql6 As String = "SELECT  case CAST(HATIPOHABITACION AS varchar)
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
        end + CAST(HACAPACIDAD AS varchar) as codigo,CHNOMBRE + ' - ' + TCNOMBRECAMA + ' - Pax ' + CAST(HACAPACIDAD AS varchar)  as Tipo_habitación " & cadenahoras1 & "
        FROM (SELECT CHNOMBRE ,TCNOMBRECAMA ,HACAPACIDAD, FPPRECIO,CONCAT(format(day(FPFECHA),'00'), format(month(FPFECHA),'00'), CAST(year(FPFECHA) AS VARCHAR)) as dia ,HATIPOHABITACION,HAIDCAMA
        FROM FECHASCONPRECIO 
        right join HABITACIONES ha on HANUMEROHAB = FPNUMHABIT  
        right join TIPOHABITACION on CHID = HATIPOHABITACION  
        right join TIPOCAMA on TCID = HAIDCAMA 
        where (FPFECHA >= '" & Mid(DateTimePickerNRININR.Value, 1, 10) & "' and FPFECHA <= '" & HASTA1 & "') and FPBLOQUEADA = 0 AND HABLOQUEADA = 0
        " & extra1res & extra2res & extra3res & extra4res & " " & extra5res & " 
        group by TCNOMBRECAMA,HATIPOHABITACION,HAIDCAMA,HACAPACIDAD,FPFECHA,CHNOMBRE,FPPRECIO  " & extra11res & " " & extra7res & " " & extra9res & "
        having (select COUNT (*)  FROM SHERCOGESTIONHOTEL.dbo.HABITACIONES 
  where HAESTADO <= 2 and HACAPACIDAD = ha.HACAPACIDAD and HATIPOHABITACION = ha.HATIPOHABITACION and HAIDCAMA = ha.HAIDCAMA  " & extra10res & " " & extra6res & " " & extra8res & "
  group by HATIPOHABITACION,HAIDCAMA,HACAPACIDAD)
   - isnull((SELECT    COUNT(DRESFECHA)
  FROM SHERCOGESTIONHOTEL.dbo.DETALLERESERVAS
  where   ha.HATIPOHABITACION = DRESTIPOHAB and ha.HAIDCAMA = DRESTIPOCAMA
  and DRESFECHA = FPFECHA
  group by DRESFECHA, DRESTIPOHAB,DRESTIPOCAMA),0)  > 0) AS Origen  
        PIVOT ( max(FPPRECIO) FOR dia IN (" & dialiss & ")) AS Pivotdia  
        order by Tipo_habitación"

            Dim comandouno6 As New SqlCommand(sql6, sqlconection3)
            Dim adaptadoruno6 As New SqlDataAdapter(comandouno6)
            Dim DTuno6 As New DataTable
            Try
                adaptadoruno6.Fill(DTuno6)
            Catch ex As Exception
                MsgBox("NO SE HA PODIDO RECUPERAR LAS HABITACIONES DISPONIBLES POR PRECIO", MsgBoxStyle.Critical)
                Me.Cursor = Cursors.Default
                Exit Sub
            End Try
            ' The code and type columns stay frozen while the user scrolls through the nights.
            DataGridViewNRdisp.DataSource = DTuno6
            DataGridViewNRdisp.Columns(0).Frozen = True
            DataGridViewNRdisp.Columns(1).Frozen = True

            Dim cuentacolum As Integer
            cuentacolum = DataGridViewNRdisp.ColumnCount
            For ii As Integer = 2 To cuentacolum - 1
                Dim a As String = DataGridViewNRdisp.Columns(ii).Name
                ' The "D" plus ddMMyyyy alias is cut back into day, month and year. CDate reads
                ' the result with the current culture, so it needs a culture that puts the day
                ' first.
                Dim d As String = Mid(a, 2, 2) & "/" & Mid(a, 4, 2) & "/" & Mid(a, 6, 4)
                Dim t As Integer = Weekday(CDate(d), FirstDayOfWeek.Sunday)
                For Each fila1 As DataGridViewRow In Me.DataGridViewNRdisp.Rows
                    Select Case t
                        Case "7"
                            fila1.Cells(a).Style.BackColor = Color.LightSeaGreen
                        Case "1"
                            fila1.Cells(a).Style.BackColor = Color.LightSeaGreen
                    End Select
                Next
                ' NULL cells mean no free room that night and turn red. This runs after the
                ' weekend shading, so red wins on weekends.
                For vi As Integer = 0 To DataGridViewNRdisp.Rows.Count - 1
                    For vj As Integer = 0 To DataGridViewNRdisp.Columns.Count - 1
                        If DataGridViewNRdisp.Rows(vi).Cells(vj).Value Is DBNull.Value Then
                            DataGridViewNRdisp.Rows(vi).Cells(vj).Style.BackColor = Color.Red
                        End If
                    Next
                Next

            Next

            ' This matches the quantity query in the date handler, so the pivot holds the number
            ' of free rooms per night instead of the price.
            Dim sql7 As String = "SELECT  case CAST(HATIPOHABITACION AS varchar)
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
        end + CAST(HACAPACIDAD AS varchar) as codigo,CHNOMBRE + ' - ' + TCNOMBRECAMA + ' - Pax ' + CAST(HACAPACIDAD AS varchar)  as Tipo_habitación " & cadenahoras1 & "
        FROM (
		 select 
  (select COUNT (*)  FROM SHERCOGESTIONHOTEL.dbo.HABITACIONES 
  where HAESTADO <= 2 and HACAPACIDAD = ha.HACAPACIDAD and HATIPOHABITACION = ha.HATIPOHABITACION and HAIDCAMA = ha.HAIDCAMA " & extra10res & " " & extra6res & " " & extra8res & "
  group by HATIPOHABITACION,HAIDCAMA,HACAPACIDAD)
   - isnull((SELECT    COUNT(DRESFECHA)
  FROM SHERCOGESTIONHOTEL.dbo.DETALLERESERVAS
  where  ha.HATIPOHABITACION = DRESTIPOHAB and ha.HAIDCAMA = DRESTIPOCAMA
  and DRESFECHA = FPFECHA
  group by DRESFECHA, DRESTIPOHAB,DRESTIPOCAMA),0)
  as total, CHNOMBRE ,TCNOMBRECAMA,HATIPOHABITACION,HAIDCAMA,CONCAT(format(day(FPFECHA),'00'), format(month(FPFECHA),'00'), CAST(year(FPFECHA) AS VARCHAR)) as dia,HACAPACIDAD
  FROM FECHASCONPRECIO 
  inner join SHERCOGESTIONHOTEL.dbo.HABITACIONES ha on HANUMEROHAB = FPNUMHABIT
  inner join TIPOCAMA on HAIDCAMA = TCID
  inner join TIPOHABITACION on HATIPOHABITACION = CHID
  where HAESTADO <= 2 and (FPFECHA >= '" & Mid(DateTimePickerNRININR.Value, 1, 10) & "' and FPFECHA <= '" & HASTA1 & "') and FPBLOQUEADA = 0 AND HABLOQUEADA = 0
  " & extra1res & extra2res & extra3res & extra4res & extra5res & "
  group by TCNOMBRECAMA,HATIPOHABITACION,HAIDCAMA,HACAPACIDAD,FPFECHA,CHNOMBRE,FPPRECIO " & extra11res & " " & extra7res & " " & extra9res & "
  having (select COUNT (*)  FROM SHERCOGESTIONHOTEL.dbo.HABITACIONES 
  where HAESTADO <= 2 and HACAPACIDAD = ha.HACAPACIDAD and HATIPOHABITACION = ha.HATIPOHABITACION and HAIDCAMA = ha.HAIDCAMA " & extra10res & " " & extra6res & " " & extra8res & "
  group by HATIPOHABITACION,HAIDCAMA,HACAPACIDAD" & extra11res & " " & extra7res & " " & extra9res & ")
   - isnull((SELECT    COUNT(DRESFECHA)
  FROM SHERCOGESTIONHOTEL.dbo.DETALLERESERVAS
  where   ha.HATIPOHABITACION = DRESTIPOHAB and ha.HAIDCAMA = DRESTIPOCAMA
  and DRESFECHA = FPFECHA
  group by DRESFECHA, DRESTIPOHAB,DRESTIPOCAMA),0)  > 0) AS Origen  
        PIVOT ( max(total) FOR dia IN (" & dialiss & ")) AS Pivotdia  
        order by Tipo_habitación"

            Dim comandouno7 As New SqlCommand(sql7, sqlconection3)
            Dim adaptador7 As New SqlDataAdapter(comandouno7)
            Dim DTuno7 As New DataTable
            Try
                adaptador7.Fill(DTuno7)
            Catch ex As Exception
                MsgBox("NO SE HA PODIDO RECUPERAR LAS HABITACIONES DISPONIBLES POR CANTIDAD", MsgBoxStyle.Critical)
                Me.Cursor = Cursors.Default
                Exit Sub
            End Try
            ' The quantity grid gets the same frozen columns and the same weekend and NULL shading
            ' as the price grid.
            DataGridViewnrdisp2.DataSource = DTuno7
            DataGridViewnrdisp2.Columns(0).Frozen = True
            DataGridViewnrdisp2.Columns(1).Frozen = True

            cuentacolum = DataGridViewnrdisp2.ColumnCount
            For ii As Integer = 2 To cuentacolum - 1
                Dim a As String = DataGridViewnrdisp2.Columns(ii).Name
                Dim d As String = Mid(a, 2, 2) & "/" & Mid(a, 4, 2) & "/" & Mid(a, 6, 4)
                Dim t As Integer = Weekday(CDate(d), FirstDayOfWeek.Sunday)
                For Each fila1 As DataGridViewRow In Me.DataGridViewnrdisp2.Rows
                    Select Case t
                        Case "7"
                            fila1.Cells(a).Style.BackColor = Color.LightSeaGreen
                        Case "1"
                            fila1.Cells(a).Style.BackColor = Color.LightSeaGreen
                    End Select
                Next
                For vi As Integer = 0 To DataGridViewnrdisp2.Rows.Count - 1
                    For vj As Integer = 0 To DataGridViewnrdisp2.Columns.Count - 1
                        If DataGridViewnrdisp2.Rows(vi).Cells(vj).Value Is DBNull.Value Then
                            DataGridViewnrdisp2.Rows(vi).Cells(vj).Style.BackColor = Color.Red
                        End If
                    Next
                Next

            Next

            '//////////////////////////////PASAMOS LAS RESERVAS A LA DATAGRID/////////////////////////////////////////////
            HASTA1 = DateAdd("d", -1, (DateTimePickerNRFINNR.Value))
            ' The night lists are rebuilt here from the picker values, including their time of
            ' day, for the reserved-rooms query below.
            dialiss = ""

            cuantoespan = DateDiff(DateInterval.Day, DateTimePickerNRININR.Value, HASTA1)
            cadenahoras1 = ""
            For i As Long = 0 To cuantoespan
                Dim dia1 As String = ""
                Dim mes1 As String = ""
                Dim ano1 As String = ""
                Dim campo1 As String
                dia1 = DateTimePickerNRININR.Value.AddDays(i).ToString("dd")
                mes1 = DateTimePickerNRININR.Value.AddDays(i).ToString("MM")
                ano1 = DateTimePickerNRININR.Value.AddDays(i).ToString("yyyy")
                campo1 = dia1 & mes1 & ano1
                If i = 0 Then
                    dialiss = "[" & campo1 & "]"
                Else
                    dialiss = dialiss & ",[" & campo1 & "]"
                End If
                cadenahoras1 = cadenahoras1 & ",[" & campo1 & "] as D" & campo1
            Next
            Dim sqlhabre As String
            ' Detail rows for the new number are pivoted by night, and count(chk) gives how many
            ' rows of each room type, bed and flag combination fall on that night. The details of
            ' this number were deleted above, so this normally binds a grid with the columns but
            ' no rows. The columns are codigo, Tipo_habitación, SP, CU, CZ, SLL, UR, IV and
            ' Precio, then one per night.
            sqlhabre = "SELECT  case CAST(DRESTIPOHAB AS varchar)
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
		,DRUSOREDUCIDO as UR,DRESINVITADO as IV,DRESPRECIO as Precio " & cadenahoras1 & "
		
        FROM (SELECT CHNOMBRE ,TCNOMBRECAMA ,CONCAT(format(day(DRESFECHA),'00'), format(month(DRESFECHA),'00'), CAST(year(DRESFECHA) AS VARCHAR)) as dia 
        ,DRESTIPOHAB,DRESTIPOCAMA,DRESSUPLETORIA,DRESCUNA,DRES2VERCRUZ,DRESSUPCRUZ,DRUSOREDUCIDO,DRESINVITADO,dressilla
		,DRESPRECIO
		, isnull((SELECT COUNT(CONCAT(format(day(DRESFECHA),'00'), format(month(DRESFECHA),'00'), CAST(year(DRESFECHA) AS VARCHAR))) 
        FROM SHERCOGESTIONHOTEL.dbo.DETALLERESERVAS 
        where DRESIDRESERVA = '" & Labelnumres2NR.Text.Trim & "' 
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
        where  DRESIDRESERVA = '" & Labelnumres2NR.Text.Trim & "') AS Origen  
        PIVOT ( count(chk) FOR dia IN (" & dialiss & ")) AS Pivotdia  
        order by Tipo_habitación"


            Dim comandsha = New SqlCommand(sqlhabre, sqlconection3)
            Dim adaptadhabre = New SqlDataAdapter(comandsha)
            Dim DThabre As New DataTable
            Try
                adaptadhabre.Fill(DThabre)
            Catch ex As Exception
                MsgBox("No se ha podido recuperar LA HABITACIONES RESERVADAS", MsgBoxStyle.Critical)
                Me.Cursor = Cursors.Default
                Exit Sub
            End Try

            DataGridViewreservas.DataSource = DThabre
            ' The first eight columns, codigo through IV, are frozen, while Precio and the night
            ' columns scroll.
            DataGridViewreservas.Columns(0).Frozen = True
            DataGridViewreservas.Columns(1).Frozen = True
            DataGridViewreservas.Columns(2).Frozen = True
            DataGridViewreservas.Columns(3).Frozen = True
            DataGridViewreservas.Columns(4).Frozen = True
            DataGridViewreservas.Columns(5).Frozen = True
            DataGridViewreservas.Columns(6).Frozen = True
            DataGridViewreservas.Columns(7).Frozen = True
            ' These feature boxes are unticked only now, after both availability queries have used
            ' them.
            CheckBoxusored.Checked = False
            CheckBoxconsup.Checked = False
            CheckBoxcuna.Checked = False
            For Each fila1 As DataGridViewRow In Me.DataGridViewreservas.Rows
                ' Flags stored as "0" are shown blank and any other value is highlighted, so only
                ' the set flags stand out.
                If fila1.Cells("Sp").Value = "0" Then
                    fila1.Cells("Sp").Value = DBNull.Value
                Else
                    fila1.Cells("Sp").Style.BackColor = Color.LightYellow
                End If
                If fila1.Cells("UR").Value = "0" Then
                    fila1.Cells("UR").Value = DBNull.Value
                Else
                    fila1.Cells("UR").Style.BackColor = Color.LightYellow
                End If
                If fila1.Cells("IV").Value = "0" Then
                    fila1.Cells("IV").Value = DBNull.Value
                Else
                    fila1.Cells("IV").Style.BackColor = Color.LightYellow
                End If
                If fila1.Cells("SLL").Value = "0" Then
                    fila1.Cells("SLL").Value = DBNull.Value
                Else
                    fila1.Cells("SLL").Style.BackColor = Color.LightYellow
                End If
                If fila1.Cells("CU").Value = "0" Then
                    fila1.Cells("CU").Value = DBNull.Value
                Else
                    fila1.Cells("CU").Style.BackColor = Color.LightYellow
                End If

            Next

            Dim SQL275 As String
            ' Booked nights of this reservation are split into three kinds. 'X' marks rows whose
            ' room also appears in this reservation's occupancy detail, 'A' rows whose room does
            ' not, and 'P' rows with no room assigned. The isnull inside the NOT IN list matters,
            ' because a single NULL in that list would make NOT IN return no rows.
            SQL275 = "SELECT 'X' as Ckin,   COUNT(DRESFECHA)  as total,DRESFECHA, CHNOMBRE ,TCNOMBRECAMA ,DRESPAXREAL,DRESTIPOHAB,DRESTIPOCAMA
        FROM SHERCOGESTIONHOTEL.dbo.DETALLERESERVAS d2
        inner join TIPOCAMA on DRESTIPOCAMA = TCID
        inner join TIPOHABITACION on DRESTIPOHAB = CHID
		where DRESIDRESERVA = '" & Labelnumres2NR.Text.Trim & "' and DRESHABITACION is not null
		and DRESHABITACION in ( select DONUMHABIACION from DETALLEOCUPACION where DOIDRESERVA = '" & Labelnumres2NR.Text.Trim & "')
		group by DRESFECHA,CHNOMBRE ,TCNOMBRECAMA ,DRESPAXREAL,DRESTIPOHAB,DRESTIPOCAMA
        
	union all

	SELECT 'A' as Ckin,    COUNT(DRESFECHA)  as total,DRESFECHA, CHNOMBRE ,TCNOMBRECAMA ,DRESPAXREAL,DRESTIPOHAB,DRESTIPOCAMA
        FROM SHERCOGESTIONHOTEL.dbo.DETALLERESERVAS d2
        inner join TIPOCAMA on DRESTIPOCAMA = TCID
        inner join TIPOHABITACION on DRESTIPOHAB = CHID
        where DRESIDRESERVA = '" & Labelnumres2NR.Text.Trim & "' and DRESHABITACION is not null
		and DRESHABITACION not in ( select isnull(DONUMHABIACION,'') from DETALLEOCUPACION where DOIDRESERVA = '" & Labelnumres2NR.Text.Trim & "')
		group by DRESFECHA,CHNOMBRE ,TCNOMBRECAMA ,DRESPAXREAL,DRESTIPOHAB,DRESTIPOCAMA

union all

	SELECT 'P' as Ckin,    COUNT(DRESFECHA)  as total,DRESFECHA, CHNOMBRE ,TCNOMBRECAMA ,DRESPAXREAL,DRESTIPOHAB,DRESTIPOCAMA
        FROM SHERCOGESTIONHOTEL.dbo.DETALLERESERVAS d2
        inner join TIPOCAMA on DRESTIPOCAMA = TCID
        inner join TIPOHABITACION on DRESTIPOHAB = CHID
        where DRESIDRESERVA = '" & Labelnumres2NR.Text.Trim & "'  and DRESHABITACION is  null
		group by DRESFECHA,CHNOMBRE ,TCNOMBRECAMA ,DRESPAXREAL,DRESTIPOHAB,DRESTIPOCAMA
		
		order by DRESFECHA,CHNOMBRE ,TCNOMBRECAMA ,DRESPAXREAL"

            Dim comandos275 = New SqlCommand(SQL275, sqlconection3)
            Dim adaptadors275 As New SqlDataAdapter(comandos275)
            Dim DTs275 As New DataTable
            Try
                adaptadors275.Fill(DTs275)
            Catch ex As Exception
                MsgBox("No se ha podido recuperar los tipo de habitación", MsgBoxStyle.Critical)
                Me.Cursor = Cursors.Default
                Exit Sub
            End Try
            ' Headers and widths are set by position, so the union query's column order must stay
            ' as written. Columns 6 and 7 hold the type ids and are hidden.
            DataGridViewreservas2.DataSource = DTs275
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
            'hay algunos que tienen la fecha inicio mayor a la fecha fin por lo que no nos dejaria pasarla a car
            Dim Comando4444 As New SqlCommand("update d1 set dresfechaini = resfechaini,dresfechafin = resfechafin2,DRESFECHAFIN2 = RESFECHAFIN2
        from DETALLERESERVAS d1 inner join RESERVAS on RESID = DRESIDRESERVA where DRESFECHAINI >= DRESFECHAFIN", sqlconection3)
            ' This update is not limited to the current reservation. It touches every detail row
            ' whose start is on or after its end, copying the dates from its parent reservation,
            ' and its errors are ignored.
            Dim Adaptador4444 As New SqlDataAdapter(Comando4444)
            Dim DT4444 As New DataTable
            Comando4444.CommandTimeout = 100
            Try
                Adaptador4444.Fill(DT4444)
            Catch ex As Exception

            End Try
            ' The procedencia is cleared last, and the connection is closed here before the Using
            ' block disposes it.
            ComboBoxnrproced.Text = ""
            Me.Cursor = Cursors.Default
            sqlconection3.Close()

        End If
        End Using

    End Sub

End Class
