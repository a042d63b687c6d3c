' Handles a click on a room check box of the floor plan. Checking assigns that physical room to
' the reservation's next unassigned sub-reservation of the selected room and bed type, and
' unchecking releases the room and, if asked, its guests. Every write goes through one
' SqlConnection to DETALLERESERVAS, DETALLEOCUPACION, EXTRASRESERVA and trazas. Afterwards both
' summary grids, the per-night room grid, the guest counter label and the colors of the room
' buttons are rebuilt. LasVariables supplies the room, reservation and dates. melosllevo,
' melosllevoHab, Clienteparaañadir and CuantosClientes carry a guest move from one unchecked room
' to the next room checked, so the uncheck must come first.
Imports System.Data.SqlClient
Partial Public Class ReservarHabitaciones2
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' sender is typed Object, so sender.name and sender.checked are resolved by late binding at
    ''' run time. The handler expects a CheckBox whose Checked value the click has already toggled:
    ''' True means the room is being assigned and False means it is being released. Failures end the
    ''' handler early with a message box, and most failures on the assign side also uncheck the box
    ''' so the plan keeps matching what was written.
    ''' </summary>
    Private Sub CheckBoxPlanta2_Click(sender As Object, e As EventArgs)
        ' Characters 10 to 12 of the control name give the room number. For CheckBoxh105, the
        ' prefix CheckBoxh takes nine characters, so Mid returns 105. Only three characters are
        ' taken. The same value later builds the names Buttonh105 and ButtonB105, and the reload
        ' builds CheckBoxh names from it.
        LasVariables.VerHabitaNum = Mid(sender.name, 10, 3)

        'ahora vamos con el tema de las traslacioes

        Dim con As New SqlConnection(LasVariables.CadenaConexionPrivaviaH)
        ' cmd, adapter and dt are rebuilt for each statement. Inserts, updates and deletes also
        ' run through adapter.Fill, which executes the command and leaves the new DataTable empty
        ' when the statement returns no rows.
        Dim cmd As SqlCommand
        Dim adapter As SqlDataAdapter
        Dim dt As DataTable
        Dim sql As String
        Dim traer As String

        ' An open failure is swallowed here and caught by the State test that follows, so any
        ' connection error ends in a single message and no query is attempted.
        Try
            con.Open()
        Catch ex As Exception
        End Try

        If con.State = ConnectionState.Open Then

        Else
            MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical)
            Exit Sub
        End If


        ' Assign branch, taken when the click has just ticked the box.
        If sender.checked = True Then

            Dim losdias As Decimal = 0
            Dim pesonaesta As Integer = 0
            Dim estasolo As String = "N"

            ' Linear search of LasVariables.miArrayHabitaciones, matching column 1 against the
            ' room number. From the matching row, column 20 becomes the guest count later
            ' subtracted from the counter label, and column 6 goes into the form field ElEstado,
            ' which decides the color restored when a room is released. With no match, the
            ' defaults 0 and N stay, and ElEstado keeps whatever it held before.
            For i As Object = 0 To cuantashabitaciones - 1
                If LasVariables.VerHabitaNum = LasVariables.miArrayHabitaciones(i, 1) Then
                    losdias = LasVariables.miArrayHabitaciones(i, 14)
                    pesonaesta = LasVariables.miArrayHabitaciones(i, 20)
                    estasolo = LasVariables.miArrayHabitaciones(i, 23)
                    ElEstado = LasVariables.miArrayHabitaciones(i, 6)
                    'comprobar que no estan ocupadas
                    Exit For
                End If
            Next

            'vemos si ya hay gente
            traer = " WITH NumerosConRango AS (
            SELECT DRES2SUBRES, DENSE_RANK() OVER (ORDER BY DRES2SUBRES) AS rango
            FROM DETALLERESERVAS
	        where DRESIDRESERVA = @reserva and DRESTIPOCAMA = @cama and DRESTIPOHAB = @tipohab and DRESHABITACION is null
            and (DRESFECHA >= @fechaini and  DRESFECHA <= @fechafin)
            group by DRES2SUBRES
            having min(DRES2SUBRES) = min(DRES2SUBRES))
            SELECT top 1 DRES2SUBRES
            FROM NumerosConRango"

            ' The query searches this reservation's nights that still have no room (DRESHABITACION
            ' is null), with bed code seleccodcama and room code seleccodhab, dated from
            ' ca3fechaini to ca3hfechafin2. Through TOP 1 it returns a single DRES2SUBRES among
            ' them, so the result has zero rows or one.
            cmd = New SqlCommand(traer, con)
            cmd.Parameters.AddWithValue("@reserva", LasVariables.ca3idreserva)
            cmd.Parameters.AddWithValue("@cama", seleccodcama)
            cmd.Parameters.AddWithValue("@tipohab", seleccodhab)
            cmd.Parameters.AddWithValue("@fechaini", LasVariables.ca3fechaini)
            cmd.Parameters.AddWithValue("@fechafin", LasVariables.ca3hfechafin2)
            adapter = New SqlDataAdapter(cmd)
            dt = New DataTable
            ' CommandTimeout is set after the adapter is built and still applies, because the
            ' adapter runs this same command object.
            cmd.CommandTimeout = 100
            Try
                adapter.Fill(dt)
            Catch ex As Exception
                ' A failed lookup unchecks the box again, so the plan does not show a room that
                ' was never written.
                MsgBox("No se ha podido obtener las habitaciones reservadas" & vbLf & ex.Message, MsgBoxStyle.Critical)
                Me.Cursor = Cursors.Default
                sender.checked = False
                Exit Sub
            End Try

            ' Any count but one means no sub-reservation of the selected type is waiting for a
            ' room. For example, if two doubles were booked and both already hold rooms, the query
            ' returns nothing and the box is unticked before any write.
            If dt.Rows.Count <> 1 Then
                MsgBox("HAS SELECCIONADO MAS HABITACIONES DE LAS QUE HAS RESERVADO", MsgBoxStyle.Critical)
                Me.Cursor = Cursors.Default
                sender.checked = False
                Exit Sub
            End If

            ' sub2 is the sub-reservation that receives the room. Every later DETALLERESERVAS
            ' update in this branch filters on it without a date condition, so the room is written
            ' to all of its nights with the selected types, not only the dated range used to find
            ' it.
            Dim sub2 As String = Convert.ToString(dt.Rows(0)("DRES2SUBRES")) ' casting directo búsqueda sentencia where que retorne un único resultado
            Dim dirForzada As Integer = 0

            If dt.Rows.Count > 0 Then

                'miramos que no este repetidas las  habitacion apra esta reserva'

                traer = "select * from DETALLEOCUPACION where DOIDRESERVA = @reserva and DONUMHABIACION = @habitacion"

                ' DETALLEOCUPACION rows for this reservation and room mean guests are already
                ' registered there. The table left in dt decides below whether the room may take a
                ' plain assignment or the guests being moved.
                cmd = New SqlCommand(traer, con)
                cmd.Parameters.AddWithValue("@reserva", LasVariables.ca3idreserva)
                cmd.Parameters.AddWithValue("@habitacion", LasVariables.VerHabitaNum)
                adapter = New SqlDataAdapter(cmd)
                dt = New DataTable
                cmd.CommandTimeout = 100
                Try
                    adapter.Fill(dt)
                Catch ex As Exception
                    MsgBox("No se ha podido comprobar si esta aocupada" & vbLf & ex.Message, MsgBoxStyle.Critical)
                    Me.Cursor = Cursors.Default
                    sender.checked = False
                    Exit Sub
                End Try

                'comprobamos si el usuario ha marcado extras
                Dim extras As String = ""
                ' extras, extras2 and CunaSupletoria each hold either nothing or a SET fragment
                ' starting with a comma. They are appended after DRESOBSERVAPISOS in the UPDATE
                ' statements below, so an unticked extra leaves its column as it was.
                Dim extras2 As String = ""
                Dim CunaSupletoria As String = ""

                If CheckBoxConUsoRed.Checked Then
                    ' The combo text is converted to a number for the comparison, and accepted
                    ' values are 1 to 4; empty or other text gets the message. The same value is
                    ' written to both DRUSOREDUCIDO and DRESPAXREAL, so it replaces the room's
                    ' guest count.
                    If IsNumeric(ComboBoxUsoReducido.Text) AndAlso (ComboBoxUsoReducido.Text > 0 And ComboBoxUsoReducido.Text < 5) Then
                        extras = ",DRUSOREDUCIDO = @usoreducido,DRESPAXREAL = @usoreducido"
                    Else
                        MsgBox("No se ha puesto la cantidad correcta en uso reducido", MsgBoxStyle.Critical)
                        Me.Cursor = Cursors.Default
                        sender.checked = False
                        Exit Sub
                    End If
                End If

                ' Supplementary beds: the combo text is compared with numbers through late-bound
                ' conversion, and only values above 0 and below 3, that is 1 or 2, pass. Anything
                ' else shows the message and unticks the room before any row is written.
                If CheckBoxconsup.Checked Then
                    If ComboBoxsup.Text > 0 And ComboBoxsup.Text < 3 Then
                        extras2 = ",DRESSUPLETORIA = @supletoria"
                    Else
                        MsgBox("No se ha puesto la cantidad correcta en cama supletoria", MsgBoxStyle.Critical)
                        Me.Cursor = Cursors.Default
                        sender.checked = False
                        Exit Sub
                    End If

                End If

                ' Cots follow the same rule as supplementary beds and accept 1 or 2, checked
                ' before anything is written.
                If CheckBoxConCuna.Checked Then
                    If ComboBoxcuna.Text > 0 And ComboBoxcuna.Text < 3 Then
                        CunaSupletoria = ",DRESCUNA = @cuna"

                    Else
                        MsgBox("No se ha puesto la cantidad correcta de cunas", MsgBoxStyle.Critical)
                        Me.Cursor = Cursors.Default
                        sender.checked = False
                        Exit Sub
                    End If

                End If

                ' melosllevo equal to 1 means a room was released earlier with its guest ids kept
                ' in Clienteparaañadir. This check then moves those guests here instead of making
                ' a plain assignment.
                If melosllevo = 1 Then
                    ' Guests can only move into a room that has no DETALLEOCUPACION rows of its
                    ' own for this reservation. Otherwise the Else below refuses and the move
                    ' stays pending.
                    If dt.Rows.Count = 0 Then
                        Dim traigo As Object

                        ' CuantosClientes holds the last index, not a count, so the inclusive loop
                        ' visits every stored guest: three guests give CuantosClientes = 2 and
                        ' indices 0, 1 and 2. Every statement inside runs once per guest,
                        ' including the reservation update, AñadeExtras2 and the extras move.
                        For ii As Object = 0 To CuantosClientes

                            traigo = Clienteparaañadir(ii)
                            ' DODIAS is the whole-day difference between ca3fechaini and
                            ' ca3fechafin, turned into text and cut to ten characters by Mid. A
                            ' stay ending three days after it starts gives 3.
                            Dim diaslosdias = Mid(DateDiff("d", LasVariables.ca3fechaini, LasVariables.ca3fechafin), 1, 10)
                            ' One occupation row per guest for the new room, stamped with
                            ' LasVariables.IDEmpleado and the current time.
                            cmd = New SqlCommand("insert into DETALLEOCUPACION (DOIDCLIENTE,DONUMHABIACION,DOIDRESERVA,DOFECHA,DODIAS,DOEMPLEADO,DOFECHAEMP)
                            values (@cliente,@habitacion,@reserva,
                            @fechaini,@dias,@empleado,@fecha)", con)
                            cmd.Parameters.AddWithValue("@cliente", traigo)
                            cmd.Parameters.AddWithValue("@habitacion", LasVariables.VerHabitaNum)
                            cmd.Parameters.AddWithValue("@reserva", LasVariables.ca3idreserva)
                            cmd.Parameters.AddWithValue("@fechaini", LasVariables.ca3fechaini)
                            cmd.Parameters.AddWithValue("@dias", diaslosdias)
                            cmd.Parameters.AddWithValue("@empleado", LasVariables.IDEmpleado)
                            cmd.Parameters.AddWithValue("@fecha", Date.Now)
                            adapter = New SqlDataAdapter(cmd)
                            dt = New DataTable
                            cmd.CommandTimeout = 100
                            Try
                                adapter.Fill(dt)
                            Catch ex As Exception
                                ' A failed guest insert closes the connection before leaving, so
                                ' none of the later statements for this guest run.
                                MsgBox("No se ha podido insertar la el registro de detalle de ocupacion" & vbLf & ex.Message, MsgBoxStyle.Critical)
                                Me.Cursor = Cursors.Default
                                con.Close()
                                Exit Sub
                            End Try

                            ' The same update as the plain assignment path. The room and the
                            ' trimmed floor observation go to every row of sub2 with the selected
                            ' types, plus whichever extras fragments were built above.
                            traer = "update DETALLERESERVAS set DRESHABITACION = @habitacion,DRESOBSERVAPISOS = @observapisos
                            " & extras & "" & extras2 & "" & CunaSupletoria & "
                            where DRESIDRESERVA = @reserva and DRESTIPOCAMA = @cama and DRESTIPOHAB = @tipohab
                            and DRES2SUBRES = @subres"

                            cmd = New SqlCommand(traer, con)
                            cmd.Parameters.AddWithValue("@habitacion", LasVariables.VerHabitaNum)
                            cmd.Parameters.AddWithValue("@observapisos", TextBoxObservaPis.Text.Trim)
                            ' All three extras parameters are always added. Only those whose
                            ' fragment was appended are referenced by the statement text.
                            cmd.Parameters.AddWithValue("@usoreducido", ComboBoxUsoReducido.Text)
                            cmd.Parameters.AddWithValue("@supletoria", ComboBoxsup.Text)
                            cmd.Parameters.AddWithValue("@cuna", ComboBoxcuna.Text)
                            cmd.Parameters.AddWithValue("@reserva", LasVariables.ca3idreserva)
                            cmd.Parameters.AddWithValue("@cama", seleccodcama)
                            cmd.Parameters.AddWithValue("@tipohab", seleccodhab)
                            cmd.Parameters.AddWithValue("@subres", sub2)
                            adapter = New SqlDataAdapter(cmd)
                            dt = New DataTable
                            cmd.CommandTimeout = 100
                            Try
                                adapter.Fill(dt)
                            Catch ex As Exception
                                MsgBox("No se ha podido añadir las habitaciones reservadas" & vbLf & ex.Message, MsgBoxStyle.Critical)
                                Me.Cursor = Cursors.Default
                                sender.checked = False
                                Exit Sub
                            End Try


                            'Actualizamos EK HABITACION de los extras si es que hay
                            'solo movemos media ki comida ke cena mañana . metemos antes de isert la comida ke seleccionen
                            Dim Extraslosque As String = ""

                            ' Maps the reservation's meal type to a product code: 6, 4 and 13 give
                            ' 356, 7 gives 363, and 8 and 1 give 339. Any other meal type leaves
                            ' Extraslosque empty. The code only selects which extras rows are
                            ' moved from the old room below.
                            If LasVariables.rrtipocomida = 6 Or LasVariables.rrtipocomida = 4 Or LasVariables.rrtipocomida = 13 Then Extraslosque = "356"
                            If LasVariables.rrtipocomida = 7 Then Extraslosque = "363"
                            If LasVariables.rrtipocomida = 8 Or LasVariables.rrtipocomida = 1 Then Extraslosque = "339"
                            ' AñadeExtras2 receives the reservation, the new room, sub2 and the
                            ' meal type, and runs before the old room's extras are re-pointed.
                            Call AñadeExtras2(LasVariables.ca3idreserva, LasVariables.VerHabitaNum, sub2, LasVariables.rrtipocomida)

                            ' Extras rows of the product type chosen above are moved from the
                            ' released room melosllevoHab to the new room, within this reservation
                            ' only.
                            traer = "update EXTRASRESERVA set arhabitacion = @habitacion 
                            where ARRESERVA = @reserva and ARHABITACION = @habanterior  and ARTIPOPRODICTO = @tipoproducto"

                            cmd = New SqlCommand(traer, con)
                            cmd.Parameters.AddWithValue("@habitacion", LasVariables.VerHabitaNum)
                            cmd.Parameters.AddWithValue("@reserva", LasVariables.ca3idreserva)
                            cmd.Parameters.AddWithValue("@habanterior", melosllevoHab)
                            cmd.Parameters.AddWithValue("@tipoproducto", Extraslosque)
                            adapter = New SqlDataAdapter(cmd)
                            dt = New DataTable
                            cmd.CommandTimeout = 100
                            Try
                                adapter.Fill(dt)
                            Catch ex As Exception
                                MsgBox("No se ha podido actualizar los extras" & vbLf & ex.Message, MsgBoxStyle.Critical)
                                Me.Cursor = Cursors.Default
                                sender.checked = False
                                Exit Sub
                            End Try


                        Next
                        ' Clearing melosllevo makes the next checked room a plain assignment
                        ' again. The success message only appears after every guest has passed the
                        ' loop.
                        melosllevo = 0
                        MsgBox("Huspedes cambiados con éxito")

                    Else
                        ' The target already has guests for this reservation, so nothing is
                        ' written and melosllevo stays 1. The kept guest list then waits for
                        ' another room to be checked.
                        MsgBox("Esta habitacion ya esta ocupada", MsgBoxStyle.Critical)
                        Me.Cursor = Cursors.Default
                        sender.checked = False
                        Exit Sub

                    End If
                Else

                    ' A plain assignment needs the room to have no occupation rows for this
                    ' reservation. If it has some, this branch writes nothing.
                    If dt.Rows.Count = 0 Then

                        ' Writes the room to every night of sub2 with the selected bed and room
                        ' types, together with the floor observation and any extras fragments.
                        traer = "update DETALLERESERVAS set DRESHABITACION = @habitacion,DRESOBSERVAPISOS = @observapisos
                    " & extras & "" & extras2 & "" & CunaSupletoria & "
                    where DRESIDRESERVA = @reserva and DRESTIPOCAMA = @cama and DRESTIPOHAB = @tipohab
                    and DRES2SUBRES = @subres"

                        cmd = New SqlCommand(traer, con)
                        cmd.Parameters.AddWithValue("@habitacion", LasVariables.VerHabitaNum)
                        cmd.Parameters.AddWithValue("@observapisos", TextBoxObservaPis.Text.Trim)
                        cmd.Parameters.AddWithValue("@usoreducido", ComboBoxUsoReducido.Text)
                        cmd.Parameters.AddWithValue("@supletoria", ComboBoxsup.Text)
                        cmd.Parameters.AddWithValue("@cuna", ComboBoxcuna.Text)
                        cmd.Parameters.AddWithValue("@reserva", LasVariables.ca3idreserva)
                        cmd.Parameters.AddWithValue("@cama", seleccodcama)
                        cmd.Parameters.AddWithValue("@tipohab", seleccodhab)
                        cmd.Parameters.AddWithValue("@subres", sub2)
                        adapter = New SqlDataAdapter(cmd)
                        dt = New DataTable
                        cmd.CommandTimeout = 100
                        Try
                            adapter.Fill(dt)
                        Catch ex As Exception
                            MsgBox("No se ha podido añadir las habitaciones reservadas" & vbLf & ex.Message, MsgBoxStyle.Critical)
                            Me.Cursor = Cursors.Default
                            sender.checked = False
                            Exit Sub
                        End Try


                        traer = "select dresfecha,DRESPAXREAL,RESPRECIOPENSION 
                    from  DETALLERESERVAS inner join reservas on resid = DRESIDRESERVA where  DRESIDRESERVA = @reserva and DRESTIPOCAMA = @cama and DRESTIPOHAB = @tipohab
                        and DRES2SUBRES = @subres"

                        cmd = New SqlCommand(traer, con)
                        cmd.Parameters.AddWithValue("@reserva", LasVariables.ca3idreserva)
                        cmd.Parameters.AddWithValue("@cama", seleccodcama)
                        cmd.Parameters.AddWithValue("@tipohab", seleccodhab)
                        cmd.Parameters.AddWithValue("@subres", sub2)
                        adapter = New SqlDataAdapter(cmd)
                        dt = New DataTable
                        cmd.CommandTimeout = 100
                        Try
                            adapter.Fill(dt)
                        Catch ex As Exception
                            MsgBox("No se ha podido buscar la sub" & vbLf & ex.Message, MsgBoxStyle.Critical)
                            Me.Cursor = Cursors.Default

                            Exit Sub
                        End Try

                        ' Action 32 in trazas records the room being added. TZEMPLEADO takes
                        ' LasVariables.UsuarioActivo, and the observation text embeds the room and
                        ' reservation numbers.
                        cmd = New SqlCommand("insert into trazas (TZFECHA,TZEMPLEADO,TZRESERVA,TZIDACCION,TZOBSERVACION,TZHABITACION)
                        values (@fecha,@usuario,@reserva,32,
                        @observacion,@habitacion)", con)
                        cmd.Parameters.AddWithValue("@fecha", Date.Now)
                        cmd.Parameters.AddWithValue("@usuario", LasVariables.UsuarioActivo)
                        cmd.Parameters.AddWithValue("@reserva", LasVariables.ca3idreserva)
                        cmd.Parameters.AddWithValue("@observacion", "Añadida habitación " & LasVariables.VerHabitaNum & " a la reserva " & LasVariables.ca3idreserva)
                        cmd.Parameters.AddWithValue("@habitacion", LasVariables.VerHabitaNum)
                        adapter = New SqlDataAdapter(cmd)
                        dt = New DataTable
                        cmd.CommandTimeout = 100
                        Try
                            adapter.Fill(dt)
                        Catch ex As Exception
                            MsgBox("No se ha podido añadir la traza" & vbLf & ex.Message, MsgBoxStyle.Critical)
                            Me.Cursor = Cursors.Default

                            Exit Sub
                        End Try
                        ' Extras for the newly assigned room are added only after the room and its
                        ' trace are written.
                        Call AñadeExtras2(LasVariables.ca3idreserva, LasVariables.VerHabitaNum, sub2, LasVariables.rrtipocomida)
                    End If
                End If
                Dim habitacionasignada As Object = LasVariables.VerHabitaNum
            Else
                LimpiaOpciones()

            End If
            'aqui añado solo habitación

            'borramos de la cabecera superior el precio y las personas
            'controles que hay que borrar LabelresPAX;LabelresPAXrest

            Dim indice As Integer = 0
            ' indice counts the per-night rows of the room grid that already show this room. The
            ' grid still holds its state from before this click, so zero means the room was not
            ' listed yet.
            For Each dgvr As DataGridViewRow In DataGridViewrhhabitas.Rows

                If dgvr.Cells("DRESHABITACION").Value = LasVariables.VerHabitaNum Then
                    indice = indice + 1

                End If
            Next

            ' Only a room new to the grid changes the counter. pesonaesta, from column 20 of the
            ' room table, is subtracted from LabelresPAXrest through late-bound text arithmetic,
            ' so 8 with a room of 2 becomes 6. The reload at the end replaces this label whenever
            ' the reservation has assigned rows.
            If indice = 0 Then
                LabelresPAXrest.Text = LabelresPAXrest.Text - pesonaesta

                If LabelresPAXrest.Text < "0" Then
                    LabelresPAXrest.BackColor = Color.LightGray

                Else

                    LabelresPAXrest.BackColor = Color.LightGray

                End If


            End If


            ' The room's button is looked up by name and painted yellow. The prefix is Buttonh in
            ' the plan panels and ButtonB in the Panelbarco panels. Yellow is also the color the
            ' reload gives an assigned room without guests. Each loop stops at its first match,
            ' and a panel without that button is left as it is.
            For Each ctr As Control In Panel1arriba1.Controls
                If ctr.Name = "Buttonh" & LasVariables.VerHabitaNum Then
                    Dim micontrol As Button = DirectCast(ctr, Button)
                    micontrol.BackColor = Color.Yellow
                    Exit For
                End If
            Next

            For Each ctr As Control In Panel1arriba2.Controls
                If ctr.Name = "Buttonh" & LasVariables.VerHabitaNum Then
                    Dim micontrol As Button = DirectCast(ctr, Button)
                    micontrol.BackColor = Color.Yellow
                    Exit For
                End If
            Next

            For Each ctr As Control In Panel2arriba1.Controls
                If ctr.Name = "Buttonh" & LasVariables.VerHabitaNum Then
                    Dim micontrol As Button = DirectCast(ctr, Button)
                    micontrol.BackColor = Color.Yellow
                    Exit For
                End If
            Next

            For Each ctr As Control In Panel2arriba2.Controls
                If ctr.Name = "Buttonh" & LasVariables.VerHabitaNum Then
                    Dim micontrol As Button = DirectCast(ctr, Button)
                    micontrol.BackColor = Color.Yellow
                    Exit For
                End If
            Next

            For Each ctr As Control In Panel2izqlat.Controls
                If ctr.Name = "Buttonh" & LasVariables.VerHabitaNum Then
                    Dim micontrol As Button = DirectCast(ctr, Button)
                    micontrol.BackColor = Color.Yellow
                    Exit For
                End If
            Next

            For Each ctr As Control In Panel2dchlat.Controls
                If ctr.Name = "Buttonh" & LasVariables.VerHabitaNum Then
                    Dim micontrol As Button = DirectCast(ctr, Button)
                    micontrol.BackColor = Color.Yellow
                    Exit For
                End If
            Next

            For Each ctr As Control In Panel2iqzabaj.Controls
                If ctr.Name = "Buttonh" & LasVariables.VerHabitaNum Then
                    Dim micontrol As Button = DirectCast(ctr, Button)
                    micontrol.BackColor = Color.Yellow
                    Exit For
                End If
            Next

            For Each ctr As Control In Panel2dchabaj.Controls
                If ctr.Name = "Buttonh" & LasVariables.VerHabitaNum Then
                    Dim micontrol As Button = DirectCast(ctr, Button)
                    micontrol.BackColor = Color.Yellow
                    Exit For
                End If
            Next

            ' Panelbarco panels name their buttons with the ButtonB prefix instead of Buttonh.
            For Each ctr As Control In Panelbarco1.Controls
                If ctr.Name = "ButtonB" & LasVariables.VerHabitaNum Then
                    Dim micontrol As Button = DirectCast(ctr, Button)
                    micontrol.BackColor = Color.Yellow
                    Exit For
                End If
            Next

            For Each ctr As Control In Panelbarco2.Controls
                If ctr.Name = "ButtonB" & LasVariables.VerHabitaNum Then
                    Dim micontrol As Button = DirectCast(ctr, Button)
                    micontrol.BackColor = Color.Yellow
                    Exit For
                End If
            Next

            For Each ctr As Control In Panelbarco3.Controls
                If ctr.Name = "ButtonB" & LasVariables.VerHabitaNum Then
                    Dim micontrol As Button = DirectCast(ctr, Button)
                    micontrol.BackColor = Color.Yellow
                    Exit For
                End If
            Next

            For Each ctr As Control In Panelbarco4.Controls
                If ctr.Name = "ButtonB" & LasVariables.VerHabitaNum Then
                    Dim micontrol As Button = DirectCast(ctr, Button)
                    micontrol.BackColor = Color.Yellow
                    Exit For
                End If
            Next

            For Each ctr As Control In Panel1iqzabaj2.Controls
                If ctr.Name = "Buttonh" & LasVariables.VerHabitaNum Then
                    Dim micontrol As Button = DirectCast(ctr, Button)
                    micontrol.BackColor = Color.Yellow
                    Exit For
                End If
            Next

            For Each ctr As Control In Panel1iqzabaj.Controls
                If ctr.Name = "Buttonh" & LasVariables.VerHabitaNum Then
                    Dim micontrol As Button = DirectCast(ctr, Button)
                    micontrol.BackColor = Color.Yellow
                    Exit For
                End If
            Next

            For Each ctr As Control In Panel1izqlat.Controls
                If ctr.Name = "Buttonh" & LasVariables.VerHabitaNum Then
                    Dim micontrol As Button = DirectCast(ctr, Button)
                    micontrol.BackColor = Color.Yellow
                    Exit For
                End If
            Next

            For Each ctr As Control In Panel1dchlat.Controls
                If ctr.Name = "Buttonh" & LasVariables.VerHabitaNum Then
                    Dim micontrol As Button = DirectCast(ctr, Button)
                    micontrol.BackColor = Color.Yellow
                    Exit For
                End If
            Next

            For Each ctr As Control In Panel1dchabaj2.Controls
                If ctr.Name = "Buttonh" & LasVariables.VerHabitaNum Then
                    Dim micontrol As Button = DirectCast(ctr, Button)
                    micontrol.BackColor = Color.Yellow
                    Exit For
                End If
            Next

            For Each ctr As Control In Panel1dchabaj.Controls
                If ctr.Name = "Buttonh" & LasVariables.VerHabitaNum Then
                    Dim micontrol As Button = DirectCast(ctr, Button)
                    micontrol.BackColor = Color.Yellow
                    Exit For
                End If
            Next

        Else

            ' Release branch. The room's occupation rows for this reservation are read first, and
            ' their presence decides whether the user is offered a guest move.
            traer = "select * from DETALLEOCUPACION where DOIDRESERVA = @reserva and DONUMHABIACION = @habitacion"

            cmd = New SqlCommand(traer, con)
            cmd.Parameters.AddWithValue("@reserva", LasVariables.ca3idreserva)
            cmd.Parameters.AddWithValue("@habitacion", LasVariables.VerHabitaNum)
            adapter = New SqlDataAdapter(cmd)
            dt = New DataTable
            cmd.CommandTimeout = 100
            Try
                adapter.Fill(dt)
            Catch ex As Exception
                MsgBox("No se ha podido comprobar si esta aocupada" & vbLf & ex.Message, MsgBoxStyle.Critical)
                Me.Cursor = Cursors.Default
                sender.checked = False
                Exit Sub
            End Try

            Dim talleresid As String
            Dim dtdetalle As DataTable
            ' dtdetalle holds the reservation rows currently on this room. The first row's
            ' DRESPAXREAL is kept in talleresid, or 0 when the room has none.
            traer = "select * from DETALLERESERVAS where DRESIDRESERVA = @reserva and DRESHABITACION = @habitacion"

            cmd = New SqlCommand(traer, con)
            cmd.Parameters.AddWithValue("@reserva", LasVariables.ca3idreserva)
            cmd.Parameters.AddWithValue("@habitacion", LasVariables.VerHabitaNum)
            adapter = New SqlDataAdapter(cmd)
            dtdetalle = New DataTable
            cmd.CommandTimeout = 100
            Try
                adapter.Fill(dtdetalle)
            Catch ex As Exception
                MsgBox("No se ha podido comprobar si esta aocupada" & vbLf & ex.Message, MsgBoxStyle.Critical)
                Me.Cursor = Cursors.Default
                sender.checked = False
                Exit Sub
            End Try

            If dtdetalle.Rows.Count > 0 Then
                talleresid = Convert.ToString(dtdetalle.Rows(0)("drespaxreal"))
            Else
                talleresid = "0"
            End If

            'revisamos si esta ocupada esta habitacion 
            If dt.Rows.Count = 0 Then
                'vaos a eliminar el resto de huespedes de la misma habitacion
                traer = "update DETALLERESERVAS set  DRESHABITACION = NULL
                where DRESIDRESERVA = @reserva and DRESHABITACION = @habitacion"

                ' Without guests, releasing only clears DRESHABITACION on every night of this room
                ' in the reservation. That puts those rows back among the unassigned ones that the
                ' assign query searches.
                cmd = New SqlCommand(traer, con)
                cmd.Parameters.AddWithValue("@reserva", LasVariables.ca3idreserva)
                cmd.Parameters.AddWithValue("@habitacion", LasVariables.VerHabitaNum)
                adapter = New SqlDataAdapter(cmd)
                dt = New DataTable
                cmd.CommandTimeout = 100
                Try
                    adapter.Fill(dt)
                Catch ex As Exception
                    MsgBox("No se ha podido eliminar las habitaciones reservadas" & vbLf & ex.Message, MsgBoxStyle.Critical)
                    Me.Cursor = Cursors.Default

                    Exit Sub
                End Try

                ' There are no guests to carry over, so any pending move is dropped.
                melosllevo = 0
            Else
                ' With guests registered, the user decides whether they follow to the next room
                ' checked; the default button is No. Both answers go on to the delete below, so
                ' the room is released and its occupation rows are removed either way. The answer
                ' only decides whether the guest ids are kept.
                If vbYes = MsgBox("Los huepedes de esta habitación se llevarán a la próxima habitación que selecciones. ¿Esta seguro?", vbYesNo + vbCritical + vbDefaultButton2) Then

                    melosllevo = 1

                    'cogemos el numero de persnas que tiene esta habtacion y seleccionadola
                    'nos guardamos el id del client para ponerselo a la ke kiera

                    melosllevoHab = LasVariables.VerHabitaNum

                    ' The previous guest list is wiped before this room's ids are stored from
                    ' index 0 upward.
                    Array.Clear(Clienteparaañadir, 0, Clienteparaañadir.Length)

                    ' Recorrer el DataTable y llenar el array
                    If dt.Rows.Count > 1 Then


                        ' Both branches leave the same state: ids at indices 0 to n-1 and
                        ' CuantosClientes = n-1. For example, one guest gives index 0 and
                        ' CuantosClientes 0, which the assign loop reads as its inclusive upper
                        ' bound.
                        For i As Integer = 0 To dt.Rows.Count - 1
                            Clienteparaañadir(i) = Convert.ToString(dt.Rows(i)("DOIDCLIENTE"))
                        Next
                        CuantosClientes = dt.Rows.Count - 1
                    Else
                        Clienteparaañadir(0) = Convert.ToString(dt.Rows(0)("DOIDCLIENTE"))
                        CuantosClientes = 0
                    End If

                    'NOS GUARDAMOS EL NÚMERO DE HABITACIÓN A CAMBIAR POR EL ARRAY DE CLIENTES DE MANERA FLASH

                Else
                    ' Declining resets the whole move state, including melosllevoHab to 0, so no
                    ' earlier pending move survives.
                    melosllevo = 0
                    melosllevoHab = "0"
                    CuantosClientes = 0
                    Array.Clear(Clienteparaañadir, 0, Clienteparaañadir.Length)

                End If

                ' Occupation rows are deleted first, and then the room is cleared from the
                ' reservation rows. After both steps the room no longer shows as occupied or
                ' assigned for this reservation.
                traer = "delete from DETALLEOCUPACION where DOIDRESERVA = @reserva and DONUMHABIACION = @habitacion"
                cmd = New SqlCommand(traer, con)
                cmd.Parameters.AddWithValue("@reserva", LasVariables.ca3idreserva)
                cmd.Parameters.AddWithValue("@habitacion", LasVariables.VerHabitaNum)
                adapter = New SqlDataAdapter(cmd)
                dt = New DataTable
                cmd.CommandTimeout = 100
                Try
                    adapter.Fill(dt)
                Catch ex As Exception
                    MsgBox("No se ha podido eliminar la habitacion de detalle de ocupacion" & vbLf & ex.Message, MsgBoxStyle.Critical)
                    Me.Cursor = Cursors.Default
                    sender.checked = False
                    Exit Sub
                End Try

                traer = "update DETALLERESERVAS set  DRESHABITACION = NULL
                where DRESIDRESERVA = @reserva and DRESHABITACION = @habitacion"

                cmd = New SqlCommand(traer, con)
                cmd.Parameters.AddWithValue("@reserva", LasVariables.ca3idreserva)
                cmd.Parameters.AddWithValue("@habitacion", LasVariables.VerHabitaNum)
                adapter = New SqlDataAdapter(cmd)
                dt = New DataTable
                cmd.CommandTimeout = 100
                Try
                    adapter.Fill(dt)
                Catch ex As Exception
                    MsgBox("No se ha podido eliminar las habitaciones reservadas" & vbLf & ex.Message, MsgBoxStyle.Critical)
                    Me.Cursor = Cursors.Default

                    Exit Sub
                End Try

            End If

            'Eliminamos las comidas asociadas a la habitación a la que le quitan la tippi
            Call EliminarExtrasporHabitacion(LasVariables.ca3idreserva, LasVariables.VerHabitaNum)

            ' Action 33 records the release. It runs on every release path, after
            ' EliminarExtrasporHabitacion has removed the room's extras.
            cmd = New SqlCommand("insert into trazas (TZFECHA,TZEMPLEADO,TZRESERVA,TZIDACCION,TZOBSERVACION,TZHABITACION)
                        values (@fecha,@usuario,@reserva,33,
                        @observacion,@habitacion)", con)
            cmd.Parameters.AddWithValue("@fecha", Date.Now)
            cmd.Parameters.AddWithValue("@usuario", LasVariables.UsuarioActivo)
            cmd.Parameters.AddWithValue("@reserva", LasVariables.ca3idreserva)
            cmd.Parameters.AddWithValue("@observacion", "Eliminada habitación " & LasVariables.VerHabitaNum & " de la reserva " & LasVariables.ca3idreserva)
            cmd.Parameters.AddWithValue("@habitacion", LasVariables.VerHabitaNum)
            adapter = New SqlDataAdapter(cmd)
            dt = New DataTable
            cmd.CommandTimeout = 100
            Try
                adapter.Fill(dt)
            Catch ex As Exception
                MsgBox("No se ha podido añadir la traza" & vbLf & ex.Message, MsgBoxStyle.Critical)
                Me.Cursor = Cursors.Default

                Exit Sub
            End Try


            'borramos de la cabecera superior el precio y las personas
            'controles que hay que borrar LabelresPAX;LabelresPAXrest

            ' A copy of the rows is walked, as rows are removed on the way.
            Dim habAnteriorPAX As String = ""
            For Each dgvr As DataGridViewRow In DataGridViewrhhabitas.Rows.Cast(Of DataGridViewRow).ToList()
                ' Before this room's rows (one per night) are removed from the grid, its DRESPAXREAL
                ' is taken off the assigned guests (LabelresPAXrest) once, on its first row, so "10"
                ' less a room of 2 gives 8. The reload below replaces this value while any room is left.
                If dgvr.Cells("DRESHABITACION").Value = LasVariables.VerHabitaNum Then

                    If Convert.ToString(dgvr.Cells("DRESHABITACION").Value) <> habAnteriorPAX Then
                        LabelresPAXrest.Text = LabelresPAXrest.Text - dgvr.Cells("DRESPAXREAL").Value
                    End If
                    habAnteriorPAX = Convert.ToString(dgvr.Cells("DRESHABITACION").Value)

                    ' After each subtraction the counter turns red while it differs from
                    ' LabelresPAX, compared numerically through Val, and light gray when the two
                    ' match.
                    If Val(LabelresPAX.Text) <> Val(LabelresPAXrest.Text) Then
                        LabelresPAXrest.BackColor = Color.Red

                    Else

                        LabelresPAXrest.BackColor = Color.LightGray

                    End If
                    DataGridViewrhhabitas.Rows.Remove(dgvr)
                End If
            Next



            ' The released room's buttons get their status color back from ElEstado: 1 gives
            ' LimeGreen, 2 gives Violet, and any other value leaves the current color. ElEstado is
            ' only set by the assign branch's lookup, so here it holds the status read on an
            ' earlier check.
            For Each ctr As Control In Panel1arriba1.Controls
                If ctr.Name = "Buttonh" & LasVariables.VerHabitaNum Then
                    Dim micontrol As Button = DirectCast(ctr, Button)
                    If ElEstado = "1" Then
                        micontrol.BackColor = Color.LimeGreen
                    End If
                    If ElEstado = "2" Then
                        micontrol.BackColor = Color.Violet
                    End If
                    Exit For
                End If
            Next

            For Each ctr As Control In Panel1arriba2.Controls
                If ctr.Name = "Buttonh" & LasVariables.VerHabitaNum Then
                    Dim micontrol As Button = DirectCast(ctr, Button)
                    If ElEstado = "1" Then
                        micontrol.BackColor = Color.LimeGreen
                    End If
                    If ElEstado = "2" Then
                        micontrol.BackColor = Color.Violet
                    End If
                    Exit For
                End If
            Next

            For Each ctr As Control In Panel2arriba1.Controls
                If ctr.Name = "Buttonh" & LasVariables.VerHabitaNum Then
                    Dim micontrol As Button = DirectCast(ctr, Button)
                    If ElEstado = "1" Then
                        micontrol.BackColor = Color.LimeGreen
                    End If
                    If ElEstado = "2" Then
                        micontrol.BackColor = Color.Violet
                    End If
                    Exit For
                End If
            Next

            For Each ctr As Control In Panel2arriba2.Controls
                If ctr.Name = "Buttonh" & LasVariables.VerHabitaNum Then
                    Dim micontrol As Button = DirectCast(ctr, Button)
                    If ElEstado = "1" Then
                        micontrol.BackColor = Color.LimeGreen
                    End If
                    If ElEstado = "2" Then
                        micontrol.BackColor = Color.Violet
                    End If
                    Exit For
                End If
            Next

            For Each ctr As Control In Panel2izqlat.Controls
                If ctr.Name = "Buttonh" & LasVariables.VerHabitaNum Then
                    Dim micontrol As Button = DirectCast(ctr, Button)
                    If ElEstado = "1" Then
                        micontrol.BackColor = Color.LimeGreen
                    End If
                    If ElEstado = "2" Then
                        micontrol.BackColor = Color.Violet
                    End If
                    Exit For
                End If
            Next

            For Each ctr As Control In Panel2dchlat.Controls
                If ctr.Name = "Buttonh" & LasVariables.VerHabitaNum Then
                    Dim micontrol As Button = DirectCast(ctr, Button)
                    If ElEstado = "1" Then
                        micontrol.BackColor = Color.LimeGreen
                    End If
                    If ElEstado = "2" Then
                        micontrol.BackColor = Color.Violet
                    End If
                    Exit For
                End If
            Next

            For Each ctr As Control In Panel2iqzabaj.Controls
                If ctr.Name = "Buttonh" & LasVariables.VerHabitaNum Then
                    Dim micontrol As Button = DirectCast(ctr, Button)
                    If ElEstado = "1" Then
                        micontrol.BackColor = Color.LimeGreen
                    End If
                    If ElEstado = "2" Then
                        micontrol.BackColor = Color.Violet
                    End If
                    Exit For
                End If
            Next


            For Each ctr As Control In Panel2dchabaj.Controls
                If ctr.Name = "Buttonh" & LasVariables.VerHabitaNum Then
                    Dim micontrol As Button = DirectCast(ctr, Button)
                    If ElEstado = "1" Then
                        micontrol.BackColor = Color.LimeGreen
                    End If
                    If ElEstado = "2" Then
                        micontrol.BackColor = Color.Violet
                    End If
                    Exit For
                End If
            Next

            For Each ctr As Control In Panelbarco1.Controls
                If ctr.Name = "ButtonB" & LasVariables.VerHabitaNum Then
                    Dim micontrol As Button = DirectCast(ctr, Button)
                    If ElEstado = "1" Then
                        micontrol.BackColor = Color.LimeGreen
                    End If
                    If ElEstado = "2" Then
                        micontrol.BackColor = Color.Violet
                    End If
                    Exit For
                End If
            Next

            For Each ctr As Control In Panelbarco2.Controls
                If ctr.Name = "ButtonB" & LasVariables.VerHabitaNum Then
                    Dim micontrol As Button = DirectCast(ctr, Button)
                    If ElEstado = "1" Then
                        micontrol.BackColor = Color.LimeGreen
                    End If
                    If ElEstado = "2" Then
                        micontrol.BackColor = Color.Violet
                    End If
                    Exit For
                End If
            Next

            For Each ctr As Control In Panelbarco3.Controls
                If ctr.Name = "ButtonB" & LasVariables.VerHabitaNum Then
                    Dim micontrol As Button = DirectCast(ctr, Button)
                    If ElEstado = "1" Then
                        micontrol.BackColor = Color.LimeGreen
                    End If
                    If ElEstado = "2" Then
                        micontrol.BackColor = Color.Violet
                    End If
                    Exit For
                End If
            Next

            For Each ctr As Control In Panelbarco4.Controls
                If ctr.Name = "ButtonB" & LasVariables.VerHabitaNum Then
                    Dim micontrol As Button = DirectCast(ctr, Button)
                    If ElEstado = "1" Then
                        micontrol.BackColor = Color.LimeGreen
                    End If
                    If ElEstado = "2" Then
                        micontrol.BackColor = Color.Violet
                    End If
                    Exit For
                End If
            Next

            For Each ctr As Control In Panel1izqlat.Controls
                If ctr.Name = "Buttonh" & LasVariables.VerHabitaNum Then
                    Dim micontrol As Button = DirectCast(ctr, Button)
                    If ElEstado = "1" Then
                        micontrol.BackColor = Color.LimeGreen
                    End If
                    If ElEstado = "2" Then
                        micontrol.BackColor = Color.Violet
                    End If
                    Exit For
                End If
            Next

            For Each ctr As Control In Panel1iqzabaj.Controls
                If ctr.Name = "Buttonh" & LasVariables.VerHabitaNum Then
                    Dim micontrol As Button = DirectCast(ctr, Button)
                    If ElEstado = "1" Then
                        micontrol.BackColor = Color.LimeGreen
                    End If
                    If ElEstado = "2" Then
                        micontrol.BackColor = Color.Violet
                    End If
                    Exit For
                End If
            Next

            For Each ctr As Control In Panel1iqzabaj2.Controls
                If ctr.Name = "Buttonh" & LasVariables.VerHabitaNum Then
                    Dim micontrol As Button = DirectCast(ctr, Button)
                    If ElEstado = "1" Then
                        micontrol.BackColor = Color.LimeGreen
                    End If
                    If ElEstado = "2" Then
                        micontrol.BackColor = Color.Violet
                    End If
                    Exit For

                End If
            Next

            For Each ctr As Control In Panel1dchlat.Controls
                If ctr.Name = "Buttonh" & LasVariables.VerHabitaNum Then
                    Dim micontrol As Button = DirectCast(ctr, Button)
                    If ElEstado = "1" Then
                        micontrol.BackColor = Color.LimeGreen
                    End If
                    If ElEstado = "2" Then
                        micontrol.BackColor = Color.Violet
                    End If
                    Exit For
                End If
            Next

            For Each ctr As Control In Panel1dchabaj2.Controls
                If ctr.Name = "Buttonh" & LasVariables.VerHabitaNum Then
                    Dim micontrol As Button = DirectCast(ctr, Button)
                    If ElEstado = "1" Then
                        micontrol.BackColor = Color.LimeGreen
                    End If
                    If ElEstado = "2" Then
                        micontrol.BackColor = Color.Violet
                    End If
                    Exit For
                End If
            Next

            ' In Panel1dchabaj the button turns LimeGreen whatever ElEstado holds.
            For Each ctr As Control In Panel1dchabaj.Controls
                If ctr.Name = "Buttonh" & LasVariables.VerHabitaNum Then
                    Dim micontrol As Button = DirectCast(ctr, Button)
                    micontrol.BackColor = Color.LimeGreen
                    Exit For
                End If
            Next

        End If

        ' ultimahabitacion keeps the room just handled, whether it was assigned or released.
        ultimahabitacion = LasVariables.VerHabitaNum
        ' The old summary table's rows are dropped and the grid is unbound before the new query
        ' result is bound to it.
        dtLimpia = DataGridViewtotales1.DataSource
        If Not dtLimpia Is Nothing Then

            dtLimpia.Rows.Clear()

        End If
        DataGridViewtotales1.DataSource = Nothing

        ' The summary of rows still without a room has two halves joined by UNION ALL.
        ' Sub-reservations whose unassigned nights carry more than one distinct DRESPRECIO are
        ' listed one per sub-reservation, with the type name prefixed by DRES2SUBRES and a dash.
        ' Those with a single price are grouped without DRES2SUBRES, so equal ones merge and
        ' cantidad counts them. codigo pads room type and bed type to two digits each, so type 3
        ' with bed 12 gives 0312.
        sql = "SELECT COUNT(DISTINCT DRES2SUBRES) as cantidad,  CONCAT(DRES2SUBRES, '-', CHNOMBRE) AS CHNOMBRE ,TCNOMBRECAMA,MAX(RESFECHAINI) as RESFECHAINI,MAX(RESFECHAFIN2) as RESFECHAFIN2, DRESSUPLETORIA, DRESCUNA,DRESINVITADO,
        DRUSOREDUCIDO, DRES2VERCRUZ,dressilla, DRESPRECIO,
        case CAST(DRESTIPOHAB AS varchar)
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
        end  as codigo,DRESPAXREAL,RESIDTIPOCOMIDA,DRESOBSERVAPISOS
        FROM SHERCOGESTIONHOTEL.dbo.DETALLERESERVAS 
        right join TIPOHABITACION on CHID = DRESTIPOHAB  
        right join TIPOCAMA on TCID = DRESTIPOCAMA 
        right join RESERVAS on RESID = DRESIDRESERVA
        where DRESIDRESERVA = @resid AND DRESHABITACION IS NULL 
		AND DRES2SUBRES IN (
		SELECT DRES2SUBRES
		FROM SHERCOGESTIONHOTEL.dbo.DETALLERESERVAS
		WHERE DRESIDRESERVA = @resid
		AND DRESHABITACION IS NULL
		GROUP BY DRES2SUBRES
		HAVING COUNT(DISTINCT DRESPRECIO) > 1)
        group by CHNOMBRE ,TCNOMBRECAMA, DRESSUPLETORIA, DRESCUNA,DRESINVITADO, DRES2VERCRUZ,  DRUSOREDUCIDO,DRESTIPOHAB,DRESTIPOCAMA,DRESPRECIO,DRESPAXREAL,dressilla,RESIDTIPOCOMIDA,DRES2SUBRES,DRESOBSERVAPISOS
        
		union all 
		
		SELECT COUNT(DISTINCT DRES2SUBRES) as cantidad, CHNOMBRE ,TCNOMBRECAMA,MAX(RESFECHAINI) as RESFECHAINI,MAX(RESFECHAFIN2) as RESFECHAFIN2, DRESSUPLETORIA, DRESCUNA,DRESINVITADO,
        DRUSOREDUCIDO, DRES2VERCRUZ,dressilla, DRESPRECIO,
        case CAST(DRESTIPOHAB AS varchar)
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
        end  as codigo,DRESPAXREAL,RESIDTIPOCOMIDA,DRESOBSERVAPISOS
        FROM SHERCOGESTIONHOTEL.dbo.DETALLERESERVAS 
        right join TIPOHABITACION on CHID = DRESTIPOHAB  
        right join TIPOCAMA on TCID = DRESTIPOCAMA 
        right join RESERVAS on RESID = DRESIDRESERVA
        where DRESIDRESERVA = @resid AND DRESHABITACION IS NULL 
		AND DRES2SUBRES IN (
		SELECT DRES2SUBRES
		FROM SHERCOGESTIONHOTEL.dbo.DETALLERESERVAS
		WHERE DRESIDRESERVA = @resid
		AND DRESHABITACION IS NULL
		GROUP BY DRES2SUBRES
		HAVING COUNT(DISTINCT DRESPRECIO) = 1)
        group by CHNOMBRE ,TCNOMBRECAMA, DRESSUPLETORIA, DRESCUNA,DRESINVITADO, DRES2VERCRUZ,  DRUSOREDUCIDO,DRESTIPOHAB,DRESTIPOCAMA,DRESPRECIO,DRESPAXREAL,dressilla,RESIDTIPOCOMIDA,DRESOBSERVAPISOS
		
		ORDER BY CHNOMBRE ,TCNOMBRECAMA"

        cmd = New SqlCommand(sql, con)
        ' This query is keyed by the text of Labelresid, while the writes above use
        ' LasVariables.ca3idreserva, so both must name the same reservation.
        cmd.Parameters.AddWithValue("@resid", Labelresid.Text)
        adapter = New SqlDataAdapter(cmd)
        dt = New DataTable
        Try
            adapter.Fill(dt)
        Catch ex As Exception
            MsgBox("No se ha podido recuperar los tipo de habitación", MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default

            Exit Sub
        End Try

        ' Column indexes follow the SELECT order. Index 8 is DRUSOREDUCIDO, shown under PAX, and
        ' 12 to 14 (codigo, DRESPAXREAL, RESIDTIPOCOMIDA) are hidden. Reordering the select list
        ' would move these headers onto other columns.
        DataGridViewtotales1.DataSource = dt
        DataGridViewtotales1.Columns(0).HeaderText = "Cant"
        DataGridViewtotales1.Columns(0).Width = 35
        DataGridViewtotales1.Columns(1).HeaderText = "Tipo"
        DataGridViewtotales1.Columns(1).Width = 180
        DataGridViewtotales1.Columns(2).HeaderText = "Cama"
        DataGridViewtotales1.Columns(2).Width = 100
        DataGridViewtotales1.Columns(3).HeaderText = "Inicio"
        DataGridViewtotales1.Columns(3).Width = 80
        DataGridViewtotales1.Columns(4).HeaderText = "Fin"
        DataGridViewtotales1.Columns(4).Width = 80
        DataGridViewtotales1.Columns(5).HeaderText = "SP"
        DataGridViewtotales1.Columns(5).Width = 30
        DataGridViewtotales1.Columns(6).HeaderText = "CU"
        DataGridViewtotales1.Columns(6).Width = 30
        DataGridViewtotales1.Columns(7).HeaderText = "IV"
        DataGridViewtotales1.Columns(7).Width = 30
        DataGridViewtotales1.Columns(8).HeaderText = "PAX"
        DataGridViewtotales1.Columns(8).Width = 30
        DataGridViewtotales1.Columns(9).HeaderText = "CZ"
        DataGridViewtotales1.Columns(9).Width = 30
        DataGridViewtotales1.Columns(10).HeaderText = "SLL"
        DataGridViewtotales1.Columns(10).Width = 30
        DataGridViewtotales1.Columns(11).HeaderText = "Precio"
        DataGridViewtotales1.Columns(11).Width = 80
        DataGridViewtotales1.Columns(12).Visible = False
        DataGridViewtotales1.Columns(13).Visible = False
        DataGridViewtotales1.Columns(14).Visible = False
        DataGridViewtotales1.Columns(15).HeaderText = "Observación pisos"
        DataGridViewtotales1.Columns(15).Width = 150


        Dim trae2 As String
        Dim dt2 As DataTable

        ' The same columns for rows that already have a room, without the per-sub-reservation
        ' split, so grouping merges equal assigned rows and cantidad counts their
        ' sub-reservations.
        trae2 = "SELECT COUNT(DISTINCT DRES2SUBRES) as cantidad,  CHNOMBRE ,TCNOMBRECAMA,MAX(RESFECHAINI) as RESFECHAINI,MAX(RESFECHAFIN2) as RESFECHAFIN2, DRESSUPLETORIA, DRESCUNA,DRESINVITADO,
        DRUSOREDUCIDO, DRES2VERCRUZ,dressilla, DRESPRECIO,
        case CAST(DRESTIPOHAB AS varchar)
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
        end  as codigo,DRESPAXREAL,RESIDTIPOCOMIDA,DRESOBSERVAPISOS
        FROM SHERCOGESTIONHOTEL.dbo.DETALLERESERVAS 
        right join TIPOHABITACION on CHID = DRESTIPOHAB  
        right join TIPOCAMA on TCID = DRESTIPOCAMA 
        right join RESERVAS on RESID = DRESIDRESERVA
        where DRESIDRESERVA = @resid AND DRESHABITACION IS not NULL
        group by CHNOMBRE ,TCNOMBRECAMA, DRESSUPLETORIA, DRESCUNA,DRESINVITADO, DRES2VERCRUZ,  DRUSOREDUCIDO,DRESTIPOHAB,DRESTIPOCAMA,DRESPRECIO,DRESPAXREAL,dressilla,RESIDTIPOCOMIDA,DRESOBSERVAPISOS
        ORDER BY CHNOMBRE ,TCNOMBRECAMA"

        cmd = New SqlCommand(trae2, con)
        cmd.Parameters.AddWithValue("@resid", Labelresid.Text)
        adapter = New SqlDataAdapter(cmd)
        dt2 = New DataTable
        Try
            adapter.Fill(dt2)
        Catch ex As Exception
            MsgBox("No se ha podido recuperar los asignados ya a la reserva", MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default

            Exit Sub
        End Try

        DataGridViewtotales2.DataSource = dt2
        DataGridViewtotales2.Columns(0).HeaderText = "Cant"
        DataGridViewtotales2.Columns(0).Width = 35
        DataGridViewtotales2.Columns(1).HeaderText = "Tipo"
        DataGridViewtotales2.Columns(1).Width = 180
        DataGridViewtotales2.Columns(2).HeaderText = "Cama"
        DataGridViewtotales2.Columns(2).Width = 100
        DataGridViewtotales2.Columns(3).HeaderText = "Inicio"
        DataGridViewtotales2.Columns(3).Width = 80
        DataGridViewtotales2.Columns(4).HeaderText = "Fin"
        DataGridViewtotales2.Columns(4).Width = 80
        DataGridViewtotales2.Columns(5).HeaderText = "SP"
        DataGridViewtotales2.Columns(5).Width = 30
        DataGridViewtotales2.Columns(6).HeaderText = "CU"
        DataGridViewtotales2.Columns(6).Width = 30
        DataGridViewtotales2.Columns(7).HeaderText = "IV"
        DataGridViewtotales2.Columns(7).Width = 30
        DataGridViewtotales2.Columns(8).HeaderText = "PAX"
        DataGridViewtotales2.Columns(8).Width = 30
        DataGridViewtotales2.Columns(9).HeaderText = "CZ"
        DataGridViewtotales2.Columns(9).Width = 30
        DataGridViewtotales2.Columns(10).HeaderText = "SLL"
        DataGridViewtotales2.Columns(10).Width = 30
        DataGridViewtotales2.Columns(11).HeaderText = "Precio"
        DataGridViewtotales2.Columns(11).Width = 80
        DataGridViewtotales2.Columns(12).Visible = False
        DataGridViewtotales2.Columns(13).Visible = False
        DataGridViewtotales2.Columns(14).Visible = False
        DataGridViewtotales2.Columns(15).HeaderText = "Obsevación"
        DataGridViewtotales2.Columns(15).Width = 150

        ' Both loops assume sixteen columns, indexes 0 to 15, which both summary queries return.
        For i As Integer = 0 To 15
            DataGridViewtotales1.Columns(i).HeaderCell.Style.BackColor = Color.LightBlue
        Next
        For i As Integer = 0 To 15
            DataGridViewtotales2.Columns(i).HeaderCell.Style.BackColor = Color.LightBlue
        Next

        'aqui hacemos toda la asignacion de habitaciones a las planas.

        If dt.Rows.Count = 0 Then

            ' dt still holds the unassigned summary here, so this block runs only when every row
            ' of the reservation has a room.
            Dim trae3 As String

            ' Rows are joined to HABITACIONES through DRESHABITACION, so only nights with a room
            ' come back. Ocupada is the room number when DETALLEOCUPACION has a row for that
            ' reservation and room, and 0 otherwise.
            trae3 = "SELECT DRESIDRESERVA,DRESHABITACION,DRESPRECIO,DRESFECHA,RESFECHAINI, RESFECHAFIN2, DRESPAXREAL,DRESID
        ,DRESSUPLETORIA,DRESCUNA,DRESINVITADO,DRESQUIENINVITA,DRESSUPCRUZ,HAESTADO
        ,ISNULL((select distinct DONUMHABIACION from DETALLEOCUPACION where DOIDRESERVA = DRESIDRESERVA and DONUMHABIACION = DRESHABITACION),0) as Ocupada
        FROM DETALLERESERVAS inner join HABITACIONES on HANUMEROHAB = DRESHABITACION inner join reservas on DRESIDRESERVA = RESID WHERE DRESIDRESERVA = @reserva order by DRESHABITACION,DRESFECHA"
            cmd = New SqlCommand(trae3, con)
            cmd.Parameters.AddWithValue("@reserva", LasVariables.ca3idreserva)
            adapter = New SqlDataAdapter(cmd)
            dt = New DataTable
            cmd.CommandTimeout = 100
            Try
                adapter.Fill(dt)
            Catch ex As Exception
                MsgBox("No se ha podido obtener las habitaciones disponibles" & vbLf & ex.Message, MsgBoxStyle.Critical)
                Me.Cursor = Cursors.Default
                Exit Sub
            End Try

            ' Rows repeat once per night, so each room's controls are visited once per night with
            ' the same result.
            For i As Integer = 0 To dt.Rows.Count - 1
                'marcamos las habitaciones que ya estan ocupadas.
                Dim ocupada As String = Convert.ToString(dt.Rows(i)("Ocupada"))
                ' Trim keeps surrounding spaces of the stored room number out of the control names
                ' built from it.
                Dim habi As String = Convert.ToString(dt.Rows(i)("DRESHABITACION"))
                ' Setting Checked from code raises CheckedChanged, not Click, when the plan's
                ' check box for an assigned room is ticked and enabled here.
                For Each ctr As Control In Panel1Planta1.Controls
                    If ctr.Name = "CheckBoxh" & habi.Trim Then
                        Dim micontrol As CheckBox = DirectCast(ctr, CheckBox)
                        micontrol.Checked = True
                        micontrol.Enabled = True
                        Exit For
                    End If
                Next

                ' Ocupada compared with 0 picks the color: yellow for a room assigned without
                ' guests, and NavajoWhite for one with occupation rows. For example, room 105 with
                ' guests returns 105 and gets NavajoWhite.
                For Each ctr As Control In Panel1arriba1.Controls

                    If ctr.Name = "Buttonh" & habi.Trim Then
                        Dim micontrol As Button = DirectCast(ctr, Button)
                        If ocupada = "0" Then
                            micontrol.BackColor = Color.Yellow

                        Else
                            micontrol.BackColor = Color.NavajoWhite

                        End If
                        Exit For
                    End If
                Next

                For Each ctr As Control In Panel1arriba2.Controls

                    If ctr.Name = "Buttonh" & habi.Trim Then
                        Dim micontrol As Button = DirectCast(ctr, Button)
                        If ocupada = "0" Then
                            micontrol.BackColor = Color.Yellow
                        Else
                            micontrol.BackColor = Color.NavajoWhite
                        End If
                        Exit For
                    End If
                Next

                For Each ctr As Control In Panel1dchlat.Controls

                    If ctr.Name = "Buttonh" & habi.Trim Then
                        Dim micontrol As Button = DirectCast(ctr, Button)
                        If ocupada = "0" Then
                            micontrol.BackColor = Color.Yellow
                        Else
                            micontrol.BackColor = Color.NavajoWhite
                        End If
                        Exit For
                    End If
                Next

                For Each ctr As Control In Panel1izqlat.Controls

                    If ctr.Name = "Buttonh" & habi.Trim Then
                        Dim micontrol As Button = DirectCast(ctr, Button)
                        If ocupada = "0" Then
                            micontrol.BackColor = Color.Yellow
                        Else
                            micontrol.BackColor = Color.NavajoWhite
                        End If
                        Exit For
                    End If
                Next


                For Each ctr As Control In Panel1iqzabaj.Controls

                    If ctr.Name = "Buttonh" & habi.Trim Then
                        Dim micontrol As Button = DirectCast(ctr, Button)
                        If ocupada = "0" Then
                            micontrol.BackColor = Color.Yellow

                        Else
                            micontrol.BackColor = Color.NavajoWhite

                        End If
                        Exit For
                    End If
                Next

                For Each ctr As Control In Panel1iqzabaj2.Controls

                    If ctr.Name = "Buttonh" & habi.Trim Then
                        Dim micontrol As Button = DirectCast(ctr, Button)
                        If ocupada = "0" Then
                            micontrol.BackColor = Color.Yellow

                        Else
                            micontrol.BackColor = Color.NavajoWhite

                        End If
                        Exit For
                    End If
                Next


                For Each ctr As Control In Panel1dchabaj2.Controls

                    If ctr.Name = "Buttonh" & habi.Trim Then
                        Dim micontrol As Button = DirectCast(ctr, Button)
                        If ocupada = "0" Then
                            micontrol.BackColor = Color.Yellow
                        Else
                            micontrol.BackColor = Color.NavajoWhite

                        End If
                        Exit For
                    End If
                Next

                For Each ctr As Control In Panel1dchabaj.Controls

                    If ctr.Name = "Buttonh" & habi.Trim Then
                        Dim micontrol As Button = DirectCast(ctr, Button)
                        If ocupada = "0" Then
                            micontrol.BackColor = Color.Yellow
                        Else
                            micontrol.BackColor = Color.NavajoWhite

                        End If
                        Exit For
                    End If
                Next

                For Each ctr As Control In Panel2arriba1.Controls

                    If ctr.Name = "Buttonh" & habi.Trim Then
                        Dim micontrol As Button = DirectCast(ctr, Button)
                        If ocupada = "0" Then
                            micontrol.BackColor = Color.Yellow
                        Else
                            micontrol.BackColor = Color.NavajoWhite

                        End If
                        Exit For
                    End If
                Next

                For Each ctr As Control In Panel2arriba2.Controls

                    If ctr.Name = "Buttonh" & habi.Trim Then
                        Dim micontrol As Button = DirectCast(ctr, Button)
                        If ocupada = "0" Then
                            micontrol.BackColor = Color.Yellow
                        Else
                            micontrol.BackColor = Color.NavajoWhite

                        End If
                        Exit For
                    End If
                Next

                For Each ctr As Control In Panel2dchlat.Controls

                    If ctr.Name = "Buttonh" & habi.Trim Then
                        Dim micontrol As Button = DirectCast(ctr, Button)
                        If ocupada = "0" Then
                            micontrol.BackColor = Color.Yellow
                        Else
                            micontrol.BackColor = Color.NavajoWhite

                        End If
                        Exit For
                    End If
                Next

                For Each ctr As Control In Panel2izqlat.Controls

                    If ctr.Name = "Buttonh" & habi.Trim Then
                        Dim micontrol As Button = DirectCast(ctr, Button)
                        If ocupada = "0" Then
                            micontrol.BackColor = Color.Yellow

                        Else
                            micontrol.BackColor = Color.NavajoWhite

                        End If
                        Exit For
                    End If
                Next

                For Each ctr As Control In Panel2iqzabaj.Controls

                    If ctr.Name = "Buttonh" & habi.Trim Then
                        Dim micontrol As Button = DirectCast(ctr, Button)
                        If ocupada = "0" Then
                            micontrol.BackColor = Color.Yellow

                        Else
                            micontrol.BackColor = Color.NavajoWhite

                        End If
                        Exit For
                    End If
                Next


                'Panelbarco

                For Each ctr As Control In Panelbarco1.Controls

                    If ctr.Name = "ButtonB" & habi.Trim Then
                        Dim micontrol As Button = DirectCast(ctr, Button)
                        If ocupada = "0" Then
                            micontrol.BackColor = Color.Yellow

                        Else
                            micontrol.BackColor = Color.NavajoWhite

                        End If
                        Exit For
                    End If
                Next

                For Each ctr As Control In Panelbarco2.Controls

                    If ctr.Name = "ButtonB" & habi.Trim Then
                        Dim micontrol As Button = DirectCast(ctr, Button)
                        If ocupada = "0" Then
                            micontrol.BackColor = Color.Yellow

                        Else
                            micontrol.BackColor = Color.NavajoWhite

                        End If
                        Exit For
                    End If
                Next


                For Each ctr As Control In Panelbarco3.Controls

                    If ctr.Name = "ButtonB" & habi.Trim Then
                        Dim micontrol As Button = DirectCast(ctr, Button)
                        If ocupada = "0" Then
                            micontrol.BackColor = Color.Yellow

                        Else
                            micontrol.BackColor = Color.NavajoWhite

                        End If
                        Exit For
                    End If
                Next

                For Each ctr As Control In Panelbarco4.Controls

                    If ctr.Name = "ButtonB" & habi.Trim Then
                        Dim micontrol As Button = DirectCast(ctr, Button)
                        If ocupada = "0" Then
                            micontrol.BackColor = Color.Yellow

                        Else
                            micontrol.BackColor = Color.NavajoWhite

                        End If
                        Exit For
                    End If
                Next


                For Each ctr As Control In Panel2dchabaj.Controls

                    If ctr.Name = "Buttonh" & habi.Trim Then
                        Dim micontrol As Button = DirectCast(ctr, Button)
                        If ocupada = "0" Then
                            micontrol.BackColor = Color.Yellow
                        Else
                            micontrol.BackColor = Color.NavajoWhite

                        End If
                        Exit For
                    End If
                Next


            Next


        End If

        ' Obtiene el DataTable asociado al DataGridView
        dtLimpia = DataGridViewrhhabitas.DataSource
        ' Verifica que el DataTable no sea nulo antes de limpiarlo
        If Not dtLimpia Is Nothing Then
            ' Limpia el DataTable
            dtLimpia.Rows.Clear()
        End If
        ' Desasocia el DataTable del DataGridView
        DataGridViewrhhabitas.DataSource = Nothing

        Dim trae As String

        ' Returns the per-night rows of every assigned room, ordered by room and then date. The
        ' first-row-per-room totals below and the removal loop in the release branch rely on that
        ' order. Type names come from the physical room through HAIDCAMA and HATIPOHABITACION, not
        ' from the types stored on the reservation row.
        trae = "SELECT DRESIDRESERVA,DRESHABITACION,DRESPRECIO,DRESFECHA,RESFECHAINI, RESFECHAFIN2, DRESPAXREAL,DRESID
        ,DRESSUPLETORIA,DRESCUNA,DRESINVITADO,DRESQUIENINVITA,DRES2VERCRUZ,HAESTADO,CHNOMBRE,TCNOMBRECAMA
        ,ISNULL((select distinct DONUMHABIACION from DETALLEOCUPACION where DOIDRESERVA = DRESIDRESERVA and DONUMHABIACION = DRESHABITACION),0) as Ocupada,DRESOBSERVAPISOS
        FROM DETALLERESERVAS inner join HABITACIONES on HANUMEROHAB = DRESHABITACION inner join TIPOCAMA on HAIDCAMA = TCID
        inner join TIPOHABITACION on HATIPOHABITACION = CHID inner join reservas on DRESIDRESERVA = RESID WHERE DRESIDRESERVA = @reserva order by DRESHABITACION,DRESFECHA"
        cmd = New SqlCommand(trae, con)
        cmd.Parameters.AddWithValue("@reserva", LasVariables.ca3idreserva)
        adapter = New SqlDataAdapter(cmd)
        dt = New DataTable
        cmd.CommandTimeout = 100
        Try
            adapter.Fill(dt)
        Catch ex As Exception
            MsgBox("No se ha podido obtener las habitaciones disponibles" & vbLf & ex.Message, MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try

        ' Indexes follow the select list: 1 room, 2 price, 3 night, 6 DRESPAXREAL, 12
        ' DRES2VERCRUZ, 14 and 15 type names, and 17 floor observation. Index 16, Ocupada, is
        ' hidden.
        DataGridViewrhhabitas.DataSource = dt
        DataGridViewrhhabitas.Columns(0).Visible = False
        DataGridViewrhhabitas.Columns(1).HeaderText = "Habt"
        DataGridViewrhhabitas.Columns(1).Width = 40
        DataGridViewrhhabitas.Columns(2).HeaderText = "Precio"
        DataGridViewrhhabitas.Columns(2).Width = 50
        DataGridViewrhhabitas.Columns(3).HeaderText = "Fecha"
        DataGridViewrhhabitas.Columns(3).Width = 80
        DataGridViewrhhabitas.Columns(4).Visible = False 'Entrada original'
        DataGridViewrhhabitas.Columns(5).Visible = False 'Salida original'
        DataGridViewrhhabitas.Columns(6).HeaderText = "PX"
        DataGridViewrhhabitas.Columns(6).Width = 25
        DataGridViewrhhabitas.Columns(7).Visible = False
        DataGridViewrhhabitas.Columns(8).HeaderText = "Sp"
        DataGridViewrhhabitas.Columns(8).Width = 25
        DataGridViewrhhabitas.Columns(9).HeaderText = "Cu"
        DataGridViewrhhabitas.Columns(9).Width = 25
        DataGridViewrhhabitas.Columns(10).Visible = False
        DataGridViewrhhabitas.Columns(11).Visible = False
        DataGridViewrhhabitas.Columns(12).HeaderText = "Scz"
        DataGridViewrhhabitas.Columns(12).Width = 35
        DataGridViewrhhabitas.Columns(13).Visible = False
        DataGridViewrhhabitas.Columns(14).HeaderText = "Tipo"
        DataGridViewrhhabitas.Columns(14).Width = 130
        DataGridViewrhhabitas.Columns(15).HeaderText = "Cama"
        DataGridViewrhhabitas.Columns(15).Width = 100
        DataGridViewrhhabitas.Columns(16).Visible = False
        DataGridViewrhhabitas.Columns(17).HeaderText = "Observación"
        DataGridViewrhhabitas.Columns(17).Width = 150

        ' An empty reload leaves LabelresPAXrest as it was adjusted earlier in this click.
        If dt.Rows.Count > 0 Then
            Dim paxtotal As Integer = 0
            Dim habAnteriorPAX As String = ""

            For Each dgvr As DataGridViewRow In DataGridViewrhhabitas.Rows
                ' Prices are rewritten through the pattern #.#0, so 85.5 shows as 85.50.
                dgvr.Cells("DRESPRECIO").Value = Format(dgvr.Cells("DRESPRECIO").Value, "#.#0")
                ' Rows come one per night ordered by room, so each room adds its DRESPAXREAL only on
                ' its first row: two guests over three nights count 2.
                If Convert.ToString(dgvr.Cells("DRESHABITACION").Value) <> habAnteriorPAX Then
                    paxtotal = paxtotal + dgvr.Cells("DRESPAXREAL").Value
                End If
                habAnteriorPAX = Convert.ToString(dgvr.Cells("DRESHABITACION").Value)

            Next
            ' The recomputed total replaces the counter, which is red while it differs from
            ' LabelresPAX, for example 4 assigned guests against 6 booked.
            LabelresPAXrest.Text = paxtotal
            If Val(LabelresPAX.Text) <> Val(LabelresPAXrest.Text) Then
                LabelresPAXrest.BackColor = Color.Red

            Else

                LabelresPAXrest.BackColor = Color.LightGray

            End If
        End If

        ' Closing here ends the single connection used by every query of this click on the full
        ' path.
        con.Close()


    End Sub

End Class
