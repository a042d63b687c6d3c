Imports System.Data.SqlClient
Imports System.Math
Partial Public Class ReservarHabitaciones2
    Inherits Form

    ''' <summary>
    ''' Runs on a row-header click and fills the floor plan for the one selected reservation line.
    ''' It reads that line's type codes, dates and extras and copies them into the form-level
    ''' selection variables. It then builds a room query from them and from the refurbishment and
    ''' bathroom boxes, colours the buttons of the rooms returned and enables their checkboxes. The
    ''' event argument e is never read, so the grid's current selection decides which line is used,
    ''' not the row whose header was clicked.
    ''' </summary>
    Private Sub DataGridViewtotales1_RowHeaderMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DataGridViewtotales1.RowHeaderMouseClick

        ' The lookup works from exactly one reservation line. No selection or several selected
        ' rows stop here with a message.
        Dim selectedRowCount = 0
        For Each row As DataGridViewRow In DataGridViewtotales1.SelectedRows
            selectedRowCount += 1
        Next
        If selectedRowCount <> 1 Then
            MsgBox("Selecciona una linea")
            Exit Sub
        End If


        'Muestra las habitaciones libres
        Dim cantidadhabit As Integer = 0
        ' These defaults never reach the query. The count check above guarantees the loop body
        ' runs, and that body assigns every value the query and filters use before they are read.
        Dim tipohab As Integer = 0
        Dim tipocama As Integer = 0
        Dim suple As Integer = 0
        Dim cuna As Integer = 0
        Dim reduc As Integer = 0
        Dim ducha As String = "N"
        Dim precio1 As Double = 0
        Dim refor As String = "N"
        Dim fecha1 As String = "N"
        Dim fecha2 As String = "N"
        Dim dresvercruz As String = "N"
        ' The connection is opened once for the whole handler. Each exit after a successful open,
        ' including the checks inside the loop, closes it before leaving.
        Dim SERVIDOROrh As New SqlConnection(CadenaConexionPrivaviaH)
        ' Any exception from Open is discarded, so the State test below is the only place that
        ' decides whether the handler continues.
        Try
            SERVIDOROrh.Open()
        Catch ex As Exception
        End Try
        If SERVIDOROrh.State = ConnectionState.Open Then

        Else
            ' The open failed, so this exit has no connection to close, and the cursor was never
            ' changed.
            MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' Runs exactly once, because the count above guarantees a single selected row.
        For Each row As DataGridViewRow In DataGridViewtotales1.SelectedRows
            cantidadhabit = row.Cells("Cantidad").Value
            ' The first two characters of codigo are the room type and the next two are the bed
            ' type. For example, "0312" gives tipohab 3 and tipocama 12 once the text is converted
            ' to Integer.
            tipohab = Mid(row.Cells("codigo").Value, 1, 2)
            tipocama = Mid(row.Cells("codigo").Value, 3, 2)
            ' suple, cuna and reduc are Integers, so these cells must hold numbers or numeric
            ' text; the implicit conversion throws on DBNull or on other text.
            suple = row.Cells("DRESSUPLETORIA").Value
            cuna = row.Cells("DRESCUNA").Value
            reduc = row.Cells("DRUSOREDUCIDO").Value
            Try
                ' A DBNull cell does not convert to String and a missing column has no cell, so
                ' either case lands in the Catch. The empty string it leaves asks for no view
                ' condition.
                dresvercruz = row.Cells("DRES2VERCRUZ").Value
            Catch ex As Exception
                dresvercruz = ""
            End Try


            refor = row.Cells("DRESINVITADO").Value
            ' Keeps the first 10 characters of the value's text form, which drops any time of day
            ' that follows a 10-character date.
            fecha1 = Mid(row.Cells("RESFECHAINI").Value, 1, 10)
            fecha2 = Mid(row.Cells("RESFECHAFIN2").Value, 1, 10)
            ' These values are stored in variables declared outside this method, so they remain
            ' after the handler ends.
            seleccodcama = Mid(row.Cells("codigo").Value, 3, 2)
            seleccodhab = Mid(row.Cells("codigo").Value, 1, 2)
            selecsupletoria = row.Cells("DRESSUPLETORIA").Value
            seleccuna = row.Cells("DRESCUNA").Value
            selecinvitado = row.Cells("DRESINVITADO").Value
            seleccruz = row.Cells("DRES2VERCRUZ").Value
            ' The selection variables are filled before the option checks below, so they hold this
            ' line's values even when the handler then stops with a message.
            selecprecio = row.Cells("DRESPRECIO").Value
            selecPAX = row.Cells("DRESPAXREAL").Value
            selecusoreducido = row.Cells("DRUSOREDUCIDO").Value
            ' At least one refurbishment option must be ticked, or there is nothing to filter on.
            If CheckBoxresreforma.Checked = False And CheckBoxressinrefor.Checked = False And CheckBoxresignoraref.Checked = False Then
                MsgBox("Selecciona que tipo de reforma quieres ver")
                SERVIDOROrh.Close()
                Exit Sub
            End If
            ' Ticking both refurbished and not refurbished means no preference, so the boxes are
            ' rewritten to "ignore" before the filter is built.
            If CheckBoxresreforma.Checked = True And CheckBoxressinrefor.Checked = True Then
                ' The boxes are rewritten on screen, so after this handler the form shows ignore
                ' ticked and both refurbishment boxes cleared, and the next lookup starts from
                ' that state.
                CheckBoxresreforma.Checked = False
                CheckBoxressinrefor.Checked = False
                CheckBoxresignoraref.Checked = True
            End If
            'Si todasn ignorar reforma o quiere ver todas
            Dim reforma As String = ""
            ' Only one of the two refurbishment boxes can still be ticked here, since both
            ' together were turned into ignore above. For example, refurbished alone gives the
            ' fragment " And HAREFORMADO = 'S'".
            If CheckBoxresignoraref.Checked = False Then
                If CheckBoxresreforma.Checked = True Then
                    reforma = " And HAREFORMADO = 'S'"
                Else
                    ' Reaching this branch means the not-refurbished box is the ticked one,
                    ' because some option was required above and ignore is unticked.
                    reforma = " and HAREFORMADO = 'N'"
                End If
            End If


            'Miramos el baño por separado
            If CheckBoxresbañera.Checked = False And CheckBoxresducha.Checked = False And CheckBoxreslavabo.Checked = False And CheckBoxresWC.Checked = False And CheckBoxresignorabaño.Checked = False And CheckBoxressolosinbaño.Checked = False Then
                ' Any one of the six bathroom boxes is enough to pass, in any combination.
                MsgBox("Selecciona que tipo de baños quieres ver")
                SERVIDOROrh.Close()
                Exit Sub
            End If
            If CheckBoxresbañera.Checked = True And CheckBoxresducha.Checked = True And CheckBoxreslavabo.Checked = True And CheckBoxresWC.Checked = True Then
                ' Ticking all four fixtures is read as no bathroom preference. The
                ' without-bathroom box is cleared as well, so it cannot override the ignore choice
                ' further down.
                CheckBoxresbañera.Checked = False
                CheckBoxresducha.Checked = False
                CheckBoxreslavabo.Checked = False
                CheckBoxresWC.Checked = False
                CheckBoxresignorabaño.Checked = True
                CheckBoxressolosinbaño.Checked = False
            End If
            Dim banera As String = ""
            Dim lavabo As String = ""
            Dim duchoooo As String = ""
            Dim wc As String = ""
            Dim plantahabita As Integer = 0
            ' Each ticked fixture adds a required 'S' condition. An unticked fixture adds no
            ' condition at all, so rooms that have it are still listed.
            If CheckBoxresignorabaño.Checked = False And CheckBoxressolosinbaño.Checked = False Then
                ' For example, bathtub and WC ticked give " and HABANO = 'S'" and " and HAWC =
                ' 'S'". The shower and basin fragments stay empty, so rooms with or without a
                ' shower both qualify.
                If CheckBoxresbañera.Checked = True Then
                    banera = " and HABANO = 'S'"
                Else
                    banera = ""
                End If
                If CheckBoxresducha.Checked = True Then
                    duchoooo = " and HADUCHA = 'S'"
                Else
                    duchoooo = ""
                End If
                If CheckBoxreslavabo.Checked = True Then
                    lavabo = " and HALAVABO = 'S'"
                Else
                    lavabo = ""
                End If
                If CheckBoxresWC.Checked = True Then
                    wc = " and HAWC = 'S'"
                Else
                    wc = ""
                End If
            End If
            ' Ignore clears any fixture conditions set above.
            If CheckBoxresignorabaño.Checked = True Then

                banera = ""
                lavabo = ""
                duchoooo = ""
                wc = ""
            End If
            If CheckBoxressolosinbaño.Checked = True Then
                ' Without bathroom is handled last, so it wins over ignore and over any ticked
                ' fixtures, and it requires 'N' in all four fixture columns.
                banera = " and HABANO = 'N'"
                duchoooo = " and HADUCHA = 'N'"
                lavabo = " and HALAVABO = 'N'"
                wc = " and HAWC = 'N'"
            End If

            Dim varcuna As String = ""

            ' These reads repeat the ones at the top of the loop on the same cells, so they give
            ' the same values; only dresvercruz is read a different way.
            cantidadhabit = row.Cells("Cantidad").Value
            tipohab = Mid(row.Cells("codigo").Value, 1, 2)
            tipocama = Mid(row.Cells("codigo").Value, 3, 2)
            suple = row.Cells("DRESSUPLETORIA").Value
            cuna = row.Cells("DRESCUNA").Value
            reduc = row.Cells("DRUSOREDUCIDO").Value
            ' Convert.ToString turns DBNull into an empty string, so this read does not throw on
            ' an empty cell, and it replaces whatever the Try above stored.
            dresvercruz = Convert.ToString(row.Cells("DRES2VERCRUZ").Value)
            refor = row.Cells("DRESINVITADO").Value
            fecha1 = Mid(row.Cells("RESFECHAINI").Value, 1, 10)
            fecha2 = Mid(row.Cells("RESFECHAFIN2").Value, 1, 10)
            ' dressilla is typed Object, so the test below is a late-bound comparison with the
            ' text "S".
            Dim dressilla = row.Cells("dressilla").Value

            Dim condiciondesilla As String = ""
            ' A reservation line that asks for a wheelchair keeps only rooms marked HASILLARUEDAS
            ' = 'S'.
            If dressilla = "S" Then condiciondesilla = " and HASILLARUEDAS = 'S'"
            Dim condicionvercruz = ""
            ' A line that asks for the view keeps only rooms marked HAVISTACRUZ = 'S'.
            If dresvercruz = "S" Then condicionvercruz = " and HAVISTACRUZ = 'S'"
            Dim condicionsupletoria = ""
            ' suple is an Integer compared with the text "1", so only a value of exactly 1
            ' requires a room that allows a supplementary bed. A value of 2 adds no condition.
            If suple = "1" Then condicionsupletoria = " and HASISUPLETORIA = 'S'"


            ' Lists every room of the selected room and bed type with its number, its status and
            ' an Ocupada value. Ocupada is the room number when the room has any DETALLEOCUPACION
            ' row whose date falls between the two dates, both ends included, and 0 otherwise.
            ' Only rooms with HAESTADO up to 2 and HATIPOESTACIA = 1 are kept, and every filter
            ' built above is appended here. A room is dropped when another reservation holds it on
            ' any of those dates. The isnull inside the NOT IN matters: a single NULL in a NOT IN
            ' list makes the test unknown for every room, and the query would then return no rooms
            ' at all.
            Dim query As String = "SELECT HANUMEROHAB,HAESTADO ,ISNULL((select distinct DONUMHABIACION from DETALLEOCUPACION where DONUMHABIACION = HANUMEROHAB
            and (DOFECHA >= @fecha1 and DOFECHA <= @fecha2)),0) as Ocupada        
            FROM HABITACIONES ha 
            inner join TIPOCAMA on HAIDCAMA = TCID
            inner join TIPOHABITACION on HATIPOHABITACION = CHID
            where HAESTADO <= 2 and HATIPOESTACIA = 1 " & reforma & " " & banera & " " & lavabo & " " & wc & " " & duchoooo & " " & condicionvercruz & " " & condicionsupletoria & " " & condiciondesilla & "
            and HATIPOHABITACION = " & tipohab & " and HAIDCAMA = " & tipocama & "
            and HANUMEROHAB not in (select isnull(DRESHABITACION,'') from DETALLERESERVAS where (DRESFECHA >= @fecha1 and DRESFECHA <= @fecha2)
            and DRESIDRESERVA <> @idreserva and DRESTIPOHAB = " & tipohab & " and DRESTIPOCAMA = " & tipocama & ")
            order by HANUMEROHAB"
            ' tipohab and tipocama are Integers, so they enter the SQL text as digits, and every
            ' filter fragment is one of the fixed strings chosen above. Only the dates and the
            ' reservation id travel as parameters. For example, codigo "0312" places 3 and 12 both
            ' in the room filter and in the clash subquery.
            Dim cmd2 As New SqlCommand(query, SERVIDOROrh)
            ' The dates are passed as text, so the range test depends on how the server compares
            ' that text with DOFECHA and DRESFECHA.
            cmd2.Parameters.AddWithValue("@fecha1", fecha1)
            cmd2.Parameters.AddWithValue("@fecha2", fecha2)
            ' Lines of the reservation shown in Labelresid are left out of the clash check, so
            ' rooms already given to that reservation still appear as candidates.
            cmd2.Parameters.AddWithValue("@idreserva", Labelresid.Text)
            ' The adapter is given a connection that is already open, and Fill leaves an open
            ' connection open, so the Close calls on each exit below are still needed.
            Dim da2 As New SqlDataAdapter(cmd2)
            Dim dt2 As New DataTable
            ' The limit is 100 seconds, well above the default of 30.
            cmd2.CommandTimeout = 100
            ' A failed Fill reaches the Catch before any checkbox is disabled, so the floor plan
            ' keeps its previous colours and Enabled states.
            Try
                da2.Fill(dt2)
            Catch ex As Exception
                MsgBox("No se ha podido obtener el filtro de las habitaciones" & vbLf & ex.Message, MsgBoxStyle.Critical)
                ' Restores the default cursor before leaving, so the form does not stay in a busy
                ' state after the error message.
                Me.Cursor = Cursors.Default
                SERVIDOROrh.Close()
                Exit Sub
            End Try

            Dim libres As Integer = dt2.Rows.Count
            ' ch is shared by every loop below and only holds the checkbox being changed at that
            ' moment.
            Dim ch As CheckBox
            ' Every checkbox is disabled first. Only checkboxes of rooms returned by the query are
            ' enabled again by the loops below, so only those rooms can be ticked.
            For Each ctrl As Control In Panel1Planta1.Controls
                ' Only direct children of Panel1Planta1 are visited, so a CheckBox inside a nested
                ' container keeps its Enabled state. Checked is never touched here, so a room
                ' ticked earlier stays ticked even while it is disabled.
                If TypeOf ctrl Is CheckBox Then
                    ch = CType(ctrl, CheckBox)
                    ch.Enabled = False
                End If
            Next
            ' The per-panel loops below run after this call, so their colours replace whatever it
            ' sets on the rooms the query returned.
            TodoAGris()

            ' Rooms in DataGridViewrhhabitas are marked according to its ocupada column, where 0
            ' goes to PonAmarillo and anything else to PonNavajo. Returned rooms are recoloured
            ' again by the panel loops.
            For i = 0 To DataGridViewrhhabitas.Rows.Count - 1
                If DataGridViewrhhabitas.Rows(i).Cells("ocupada").Value = 0 Then
                    PonAmarillo(DataGridViewrhhabitas.Rows(i).Cells("DRESHABITACION").Value)
                Else
                    PonNavajo(DataGridViewrhhabitas.Rows(i).Cells("DRESHABITACION").Value)
                End If
            Next


            ' The outer loop walks the query rows and the inner one walks this panel's buttons, so
            ' the panel is scanned once per returned room. With no rooms returned, none of the
            ' panel loops does anything, and the checkboxes of Panel1Planta1 all stay disabled.
            For i = 0 To dt2.Rows.Count - 1
                Dim textoboton As String
                Dim textooculpada As String
                ' Every control in each floor-plan panel must be a Button. The For Each casts each
                ' one, and any other control type would raise an InvalidCastException. The same
                ' block is repeated below for each panel, so a change here has to be copied into
                ' every one of them.
                For Each btn As Button In Panel1arriba1.Controls

                    ' The room number and Ocupada are trimmed before comparison, so padding from
                    ' the database does not stop a match.
                    textoboton = Convert.ToString(dt2.Rows(i).Item("HANUMEROHAB")).Trim
                    ' The column is named Ocupada in the query. The DataTable still finds it under
                    ' "ocupada" because a column lookup by name falls back to a case-insensitive
                    ' match.
                    textooculpada = Convert.ToString(dt2.Rows(i).Item("ocupada")).Trim
                    ' Characters 8 to 10 of the button name must equal the trimmed room number as
                    ' text. For example, a button named "ButtonX105" matches room "105". A room
                    ' stored as "12" never matches a name ending in "012".
                    Dim tituloboton As String = Mid(btn.Name, 8, 3)
                    ' Mid returns fewer characters, or none, for a name shorter than ten, so a
                    ' short name is compared as it is instead of raising. For example, "Buttonh12"
                    ' yields "12" and matches room 12.
                    If tituloboton = textoboton Then
                        ' The query only returns HAESTADO values up to 2, so status 1 shows green
                        ' and every other returned status shows violet.
                        If Convert.ToString(dt2.Rows(i).Item("HAESTADO")).Trim = "1" Then
                            btn.BackColor = Color.LimeGreen
                        Else
                            btn.BackColor = Color.Violet
                        End If
                        ' Room checkboxes are always looked up in Panel1Planta1, whatever panel
                        ' the button sits in. A control with a name of the form CheckBoxh + number
                        ' or CheckBoxB + number must be a CheckBox, or the CType fails.
                        For Each chh As Control In Panel1Planta1.Controls
                            ' Or evaluates both name tests, and either prefix is accepted. For
                            ' room 205 the names sought are "CheckBoxh205" and "CheckBoxB205".
                            If chh.Name = "CheckBoxh" + textoboton.Trim Or chh.Name = "CheckBoxB" + textoboton.Trim Then
                                ch = CType(chh, CheckBox)
                                ' Enabling is what lets the user tick this room. A returned room
                                ' with no checkbox of either name still gets its status colour
                                ' here but cannot be ticked.
                                ch.Enabled = True
                                ' A ticked room overrides the status colour: yellow when Ocupada
                                ' is "0", NavajoWhite when the room has occupation rows in the
                                ' range.
                                If ch.Checked Then
                                    If textooculpada = "0" Then
                                        btn.BackColor = Color.Yellow
                                    Else
                                        btn.BackColor = Color.NavajoWhite
                                    End If

                                Else


                                End If


                                ' Only the first checkbox matching this room is enabled and used
                                ' for the colour.
                                Exit For

                            End If

                        Next
                        ' A room number is coloured on at most one button per panel. Later buttons
                        ' with the same number in this panel are never reached.
                        Exit For
                    End If
                Next
            Next

            ' Panel1arriba2 gets the same treatment. Each panel is searched on its own, so a room
            ' number that has buttons in two panels is coloured in both.
            For i = 0 To dt2.Rows.Count - 1
                Dim textoboton As String
                Dim textooculpada As String
                For Each btn As Button In Panel1arriba2.Controls

                    ' textoboton and textooculpada depend only on i, so every button of the panel
                    ' is compared with the same room number and Ocupada value.
                    textoboton = Convert.ToString(dt2.Rows(i).Item("HANUMEROHAB")).Trim
                    textooculpada = Convert.ToString(dt2.Rows(i).Item("ocupada")).Trim
                    Dim tituloboton As String = Mid(btn.Name, 8, 3)
                    If tituloboton = textoboton Then
                        ' Status is compared as trimmed text. A returned HAESTADO of 2 becomes "2"
                        ' and shows Violet, while 1 becomes "1" and shows LimeGreen.
                        If Convert.ToString(dt2.Rows(i).Item("HAESTADO")).Trim = "1" Then
                            btn.BackColor = Color.LimeGreen
                        Else
                            btn.BackColor = Color.Violet
                        End If
                        For Each chh As Control In Panel1Planta1.Controls
                            If chh.Name = "CheckBoxh" + textoboton.Trim Or chh.Name = "CheckBoxB" + textoboton.Trim Then

                                ch = CType(chh, CheckBox)
                                ch.Enabled = True
                                ' A returned room shows LimeGreen or Violet when its box is
                                ' unticked. It shows Yellow when ticked with Ocupada "0", and
                                ' NavajoWhite when ticked with occupation rows in the range.
                                If ch.Checked Then

                                    If textooculpada = "0" Then
                                        btn.BackColor = Color.Yellow
                                    Else
                                        btn.BackColor = Color.NavajoWhite
                                    End If

                                Else


                                End If


                                ' This Exit For leaves only the checkbox search. The Exit For
                                ' after Next then ends the button search, and control moves on to
                                ' the next query row.
                                Exit For

                            End If

                        Next
                        Exit For
                    End If
                Next
            Next


            ' Worked case for Panel1dchlat: room 205 returned with HAESTADO 1 and Ocupada 0, its
            ' box unticked, ends LimeGreen. Had the box been ticked before this run, the same pass
            ' would end Yellow.
            For i = 0 To dt2.Rows.Count - 1
                Dim textoboton As String
                Dim textooculpada As String
                For Each btn As Button In Panel1dchlat.Controls

                    textoboton = Convert.ToString(dt2.Rows(i).Item("HANUMEROHAB")).Trim
                    textooculpada = Convert.ToString(dt2.Rows(i).Item("ocupada")).Trim
                    Dim tituloboton As String = Mid(btn.Name, 8, 3)
                    If tituloboton = textoboton Then
                        If Convert.ToString(dt2.Rows(i).Item("HAESTADO")).Trim = "1" Then
                            btn.BackColor = Color.LimeGreen
                        Else
                            btn.BackColor = Color.Violet
                        End If
                        For Each chh As Control In Panel1Planta1.Controls
                            If chh.Name = "CheckBoxh" + textoboton.Trim Or chh.Name = "CheckBoxB" + textoboton.Trim Then
                                ch = CType(chh, CheckBox)
                                ' A room found in several panels enables the same checkbox again,
                                ' which changes nothing, so the final Enabled state does not
                                ' depend on how many panels hold the room.
                                ch.Enabled = True
                                If ch.Checked Then

                                    If textooculpada = "0" Then
                                        btn.BackColor = Color.Yellow
                                    Else
                                        btn.BackColor = Color.NavajoWhite
                                    End If

                                Else
                                End If
                                Exit For
                            End If


                        Next
                        Exit For
                    End If
                Next
            Next

            For i = 0 To dt2.Rows.Count - 1
                Dim textoboton As String
                Dim textooculpada As String
                For Each btn As Button In Panel1dchabaj2.Controls

                    textoboton = Convert.ToString(dt2.Rows(i).Item("HANUMEROHAB")).Trim
                    textooculpada = Convert.ToString(dt2.Rows(i).Item("ocupada")).Trim
                    Dim tituloboton As String = Mid(btn.Name, 8, 3)
                    If tituloboton = textoboton Then
                        If Convert.ToString(dt2.Rows(i).Item("HAESTADO")).Trim = "1" Then
                            btn.BackColor = Color.LimeGreen
                        Else
                            btn.BackColor = Color.Violet
                        End If

                        For Each chh As Control In Panel1Planta1.Controls
                            If chh.Name = "CheckBoxh" + textoboton.Trim Or chh.Name = "CheckBoxB" + textoboton.Trim Then
                                ch = CType(chh, CheckBox)
                                ch.Enabled = True
                                If ch.Checked Then
                                    ' Ocupada holds the room number when occupation rows exist, so
                                    ' room 205 ticked with Ocupada "205" fails the "0" test and
                                    ' ends NavajoWhite.
                                    If textooculpada = "0" Then
                                        btn.BackColor = Color.Yellow
                                    Else
                                        btn.BackColor = Color.NavajoWhite
                                    End If

                                Else
                                End If
                                Exit For
                            End If
                        Next
                        Exit For
                    End If
                Next
            Next

            ' A button belongs to a single panel, so only that panel's loop can recolour it, and
            ' the order of these panel blocks does not change any button's final colour.
            For i = 0 To dt2.Rows.Count - 1
                Dim textoboton As String
                Dim textooculpada As String
                For Each btn As Button In Panel1dchabaj.Controls

                    textoboton = Convert.ToString(dt2.Rows(i).Item("HANUMEROHAB")).Trim
                    textooculpada = Convert.ToString(dt2.Rows(i).Item("ocupada")).Trim
                    Dim tituloboton As String = Mid(btn.Name, 8, 3)
                    If tituloboton = textoboton Then
                        If Convert.ToString(dt2.Rows(i).Item("HAESTADO")).Trim = "1" Then
                            btn.BackColor = Color.LimeGreen
                        Else
                            btn.BackColor = Color.Violet
                        End If
                        For Each chh As Control In Panel1Planta1.Controls
                            If chh.Name = "CheckBoxh" + textoboton.Trim Or chh.Name = "CheckBoxB" + textoboton.Trim Then
                                ch = CType(chh, CheckBox)
                                ch.Enabled = True
                                If ch.Checked Then
                                    If textooculpada = "0" Then
                                        btn.BackColor = Color.Yellow
                                    Else
                                        btn.BackColor = Color.NavajoWhite
                                    End If

                                Else
                                End If
                                Exit For
                            End If

                        Next
                        Exit For
                    End If
                Next
            Next

            ' Each returned room costs one pass over this panel's buttons and, on a match, one
            ' more pass over Panel1Planta1's controls.
            For i = 0 To dt2.Rows.Count - 1
                Dim textoboton As String
                Dim textooculpada As String
                For Each btn As Button In Panel1izqlat.Controls

                    textoboton = Convert.ToString(dt2.Rows(i).Item("HANUMEROHAB")).Trim
                    textooculpada = Convert.ToString(dt2.Rows(i).Item("ocupada")).Trim
                    Dim tituloboton As String = Mid(btn.Name, 8, 3)
                    If tituloboton = textoboton Then
                        If Convert.ToString(dt2.Rows(i).Item("HAESTADO")).Trim = "1" Then
                            btn.BackColor = Color.LimeGreen
                        Else
                            btn.BackColor = Color.Violet
                        End If
                        For Each chh As Control In Panel1Planta1.Controls
                            If chh.Name = "CheckBoxh" + textoboton.Trim Or chh.Name = "CheckBoxB" + textoboton.Trim Then
                                ch = CType(chh, CheckBox)
                                ch.Enabled = True
                                If ch.Checked Then
                                    If textooculpada = "0" Then
                                        btn.BackColor = Color.Yellow
                                    Else
                                        btn.BackColor = Color.NavajoWhite
                                    End If

                                Else
                                End If
                                Exit For
                            End If
                        Next
                        Exit For
                    End If
                Next
            Next

            For i = 0 To dt2.Rows.Count - 1
                Dim textoboton As String
                Dim textooculpada As String
                ' A room with HAESTADO 0 also passes the query's "<= 2" test and, not being "1",
                ' shows Violet.
                For Each btn As Button In Panel1iqzabaj.Controls

                    textoboton = Convert.ToString(dt2.Rows(i).Item("HANUMEROHAB")).Trim
                    textooculpada = Convert.ToString(dt2.Rows(i).Item("ocupada")).Trim
                    Dim tituloboton As String = Mid(btn.Name, 8, 3)
                    If tituloboton = textoboton Then
                        If Convert.ToString(dt2.Rows(i).Item("HAESTADO")).Trim = "1" Then
                            btn.BackColor = Color.LimeGreen
                        Else
                            btn.BackColor = Color.Violet
                        End If
                        For Each chh As Control In Panel1Planta1.Controls
                            If chh.Name = "CheckBoxh" + textoboton.Trim Or chh.Name = "CheckBoxB" + textoboton.Trim Then
                                ch = CType(chh, CheckBox)
                                ch.Enabled = True
                                If ch.Checked Then
                                    If textooculpada = "0" Then
                                        btn.BackColor = Color.Yellow
                                    Else
                                        btn.BackColor = Color.NavajoWhite
                                    End If

                                Else
                                End If
                                Exit For
                            End If
                        Next
                        Exit For
                    End If
                Next
            Next


            For i = 0 To dt2.Rows.Count - 1
                Dim textoboton As String
                Dim textooculpada As String
                ' A checkbox is enabled only when its room's button is found in some panel, so a
                ' returned room that has a checkbox but no button anywhere stays disabled.
                For Each btn As Button In Panel1iqzabaj2.Controls

                    textoboton = Convert.ToString(dt2.Rows(i).Item("HANUMEROHAB")).Trim
                    textooculpada = Convert.ToString(dt2.Rows(i).Item("ocupada")).Trim
                    Dim tituloboton As String = Mid(btn.Name, 8, 3)
                    If tituloboton = textoboton Then
                        If Convert.ToString(dt2.Rows(i).Item("HAESTADO")).Trim = "1" Then
                            btn.BackColor = Color.LimeGreen
                        Else
                            btn.BackColor = Color.Violet
                        End If
                        For Each chh As Control In Panel1Planta1.Controls
                            If chh.Name = "CheckBoxh" + textoboton.Trim Or chh.Name = "CheckBoxB" + textoboton.Trim Then
                                ch = CType(chh, CheckBox)
                                ch.Enabled = True
                                If ch.Checked Then
                                    If textooculpada = "0" Then
                                        btn.BackColor = Color.Yellow
                                    Else
                                        btn.BackColor = Color.NavajoWhite
                                    End If

                                Else
                                End If
                                Exit For
                            End If
                        Next
                        Exit For
                    End If
                Next
            Next

            For i = 0 To dt2.Rows.Count - 1
                Dim textoboton As String
                Dim textooculpada As String
                ' Panel2arriba1 and the later Panel2 and Panelbarco blocks use the same matching
                ' rule and colours as the Panel1 blocks; only the panel whose buttons are read
                ' differs.
                For Each btn As Button In Panel2arriba1.Controls

                    textoboton = Convert.ToString(dt2.Rows(i).Item("HANUMEROHAB")).Trim
                    textooculpada = Convert.ToString(dt2.Rows(i).Item("ocupada")).Trim
                    Dim tituloboton As String = Mid(btn.Name, 8, 3)
                    If tituloboton = textoboton Then
                        If Convert.ToString(dt2.Rows(i).Item("HAESTADO")).Trim = "1" Then
                            btn.BackColor = Color.LimeGreen
                        Else
                            btn.BackColor = Color.Violet
                        End If
                        For Each chh As Control In Panel1Planta1.Controls
                            If chh.Name = "CheckBoxh" + textoboton.Trim Or chh.Name = "CheckBoxB" + textoboton.Trim Then
                                ch = CType(chh, CheckBox)
                                ch.Enabled = True
                                If ch.Checked Then
                                    If textooculpada = "0" Then
                                        btn.BackColor = Color.Yellow
                                    Else
                                        btn.BackColor = Color.NavajoWhite
                                    End If

                                Else
                                End If
                                Exit For
                            End If

                        Next
                        Exit For
                    End If
                Next
            Next

            For i = 0 To dt2.Rows.Count - 1
                Dim textoboton As String
                Dim textooculpada As String
                ' A room with no occupation rows gets 0 from ISNULL, which Convert.ToString
                ' renders as "0", the value the Yellow test looks for.
                For Each btn As Button In Panel2arriba2.Controls

                    textoboton = Convert.ToString(dt2.Rows(i).Item("HANUMEROHAB")).Trim
                    textooculpada = Convert.ToString(dt2.Rows(i).Item("ocupada")).Trim
                    Dim tituloboton As String = Mid(btn.Name, 8, 3)
                    If tituloboton = textoboton Then
                        If Convert.ToString(dt2.Rows(i).Item("HAESTADO")).Trim = "1" Then
                            btn.BackColor = Color.LimeGreen
                        Else
                            btn.BackColor = Color.Violet
                        End If
                        For Each chh As Control In Panel1Planta1.Controls
                            If chh.Name = "CheckBoxh" + textoboton.Trim Or chh.Name = "CheckBoxB" + textoboton.Trim Then
                                ch = CType(chh, CheckBox)
                                ch.Enabled = True
                                If ch.Checked Then
                                    If textooculpada = "0" Then
                                        btn.BackColor = Color.Yellow
                                    Else
                                        btn.BackColor = Color.NavajoWhite
                                    End If

                                Else
                                End If
                                Exit For
                            End If
                        Next
                        Exit For
                    End If
                Next
            Next


            For i = 0 To dt2.Rows.Count - 1
                Dim textoboton As String
                Dim textooculpada As String
                ' Buttons are coloured whether or not they are visible or enabled, because the
                ' loops test only their names.
                For Each btn As Button In Panel2dchlat.Controls

                    textoboton = Convert.ToString(dt2.Rows(i).Item("HANUMEROHAB")).Trim
                    textooculpada = Convert.ToString(dt2.Rows(i).Item("ocupada")).Trim
                    Dim tituloboton As String = Mid(btn.Name, 8, 3)
                    If tituloboton = textoboton Then
                        If Convert.ToString(dt2.Rows(i).Item("HAESTADO")).Trim = "1" Then
                            btn.BackColor = Color.LimeGreen
                        Else
                            btn.BackColor = Color.Violet
                        End If
                        For Each chh As Control In Panel1Planta1.Controls
                            If chh.Name = "CheckBoxh" + textoboton.Trim Or chh.Name = "CheckBoxB" + textoboton.Trim Then
                                ch = CType(chh, CheckBox)
                                ch.Enabled = True
                                If ch.Checked Then
                                    If textooculpada = "0" Then
                                        btn.BackColor = Color.Yellow
                                    Else
                                        btn.BackColor = Color.NavajoWhite
                                    End If

                                Else
                                End If
                                Exit For
                            End If
                        Next
                        Exit For
                    End If
                Next
            Next

            For i = 0 To dt2.Rows.Count - 1
                Dim textoboton As String
                Dim textooculpada As String
                ' After the loops, ch still points at the last checkbox changed, and nothing below
                ' reads it.
                For Each btn As Button In Panel2dchabaj.Controls

                    textoboton = Convert.ToString(dt2.Rows(i).Item("HANUMEROHAB")).Trim
                    textooculpada = Convert.ToString(dt2.Rows(i).Item("ocupada")).Trim
                    Dim tituloboton As String = Mid(btn.Name, 8, 3)
                    If tituloboton = textoboton Then
                        If Convert.ToString(dt2.Rows(i).Item("HAESTADO")).Trim = "1" Then
                            btn.BackColor = Color.LimeGreen
                        Else
                            btn.BackColor = Color.Violet
                        End If
                        For Each chh As Control In Panel1Planta1.Controls
                            If chh.Name = "CheckBoxh" + textoboton.Trim Or chh.Name = "CheckBoxB" + textoboton.Trim Then
                                ch = CType(chh, CheckBox)
                                ch.Enabled = True
                                If ch.Checked Then
                                    If textooculpada = "0" Then
                                        btn.BackColor = Color.Yellow
                                    Else
                                        btn.BackColor = Color.NavajoWhite
                                    End If

                                Else
                                End If
                                Exit For
                            End If
                        Next
                        Exit For
                    End If

                Next
            Next


            For i = 0 To dt2.Rows.Count - 1
                Dim textoboton As String
                Dim textooculpada As String
                ' A control in Panelbarco1 that is not a Button stops the whole handler with an
                ' InvalidCastException, so the panels after it are left uncoloured.
                For Each btn As Button In Panelbarco1.Controls

                    textoboton = Convert.ToString(dt2.Rows(i).Item("HANUMEROHAB")).Trim
                    textooculpada = Convert.ToString(dt2.Rows(i).Item("ocupada")).Trim
                    Dim tituloboton As String = Mid(btn.Name, 8, 3)
                    If tituloboton = textoboton Then
                        If Convert.ToString(dt2.Rows(i).Item("HAESTADO")).Trim = "1" Then
                            btn.BackColor = Color.LimeGreen
                        Else
                            btn.BackColor = Color.Violet
                        End If
                        For Each chh As Control In Panel1Planta1.Controls
                            If chh.Name = "CheckBoxh" + textoboton.Trim Or chh.Name = "CheckBoxB" + textoboton.Trim Then
                                ch = CType(chh, CheckBox)
                                ch.Enabled = True
                                If ch.Checked Then
                                    If textooculpada = "0" Then
                                        btn.BackColor = Color.Yellow
                                    Else
                                        btn.BackColor = Color.NavajoWhite
                                    End If

                                Else
                                End If
                                Exit For
                            End If
                        Next
                        Exit For
                    End If
                Next
            Next

            For i = 0 To dt2.Rows.Count - 1
                Dim textoboton As String
                Dim textooculpada As String
                ' Only the button's Name is used for matching, so its Text can show anything
                ' without affecting the lookup.
                For Each btn As Button In Panel2izqlat.Controls

                    textoboton = Convert.ToString(dt2.Rows(i).Item("HANUMEROHAB")).Trim
                    textooculpada = Convert.ToString(dt2.Rows(i).Item("ocupada")).Trim
                    Dim tituloboton As String = Mid(btn.Name, 8, 3)
                    If tituloboton = textoboton Then
                        If Convert.ToString(dt2.Rows(i).Item("HAESTADO")).Trim = "1" Then
                            btn.BackColor = Color.LimeGreen
                        Else
                            btn.BackColor = Color.Violet
                        End If
                        For Each chh As Control In Panel1Planta1.Controls
                            If chh.Name = "CheckBoxh" + textoboton.Trim Or chh.Name = "CheckBoxB" + textoboton.Trim Then
                                ch = CType(chh, CheckBox)
                                ch.Enabled = True
                                If ch.Checked Then
                                    If textooculpada = "0" Then
                                        btn.BackColor = Color.Yellow
                                    Else
                                        btn.BackColor = Color.NavajoWhite
                                    End If

                                Else
                                End If
                                Exit For
                            End If
                        Next
                        Exit For
                    End If
                Next
            Next

            For i = 0 To dt2.Rows.Count - 1
                Dim textoboton As String
                Dim textooculpada As String
                ' An unticked returned room is coloured by status alone, so a room with occupation
                ' rows in the range and a free one look the same until ticked.
                For Each btn As Button In Panel2iqzabaj.Controls

                    textoboton = Convert.ToString(dt2.Rows(i).Item("HANUMEROHAB")).Trim
                    textooculpada = Convert.ToString(dt2.Rows(i).Item("ocupada")).Trim
                    Dim tituloboton As String = Mid(btn.Name, 8, 3)
                    If tituloboton = textoboton Then
                        If Convert.ToString(dt2.Rows(i).Item("HAESTADO")).Trim = "1" Then
                            btn.BackColor = Color.LimeGreen
                        Else
                            btn.BackColor = Color.Violet
                        End If
                        For Each chh As Control In Panel1Planta1.Controls
                            If chh.Name = "CheckBoxh" + textoboton.Trim Or chh.Name = "CheckBoxB" + textoboton.Trim Then
                                ch = CType(chh, CheckBox)
                                ch.Enabled = True
                                If ch.Checked Then
                                    If textooculpada = "0" Then
                                        btn.BackColor = Color.Yellow
                                    Else
                                        btn.BackColor = Color.NavajoWhite
                                    End If

                                Else
                                End If
                                Exit For
                            End If
                        Next
                        Exit For
                    End If
                Next
            Next

            For i = 0 To dt2.Rows.Count - 1
                Dim textoboton As String
                Dim textooculpada As String
                ' A returned room has already passed the clash check against other reservations'
                ' lines, so a NavajoWhite result comes from its DETALLEOCUPACION rows in the
                ' range.
                For Each btn As Button In Panelbarco2.Controls

                    textoboton = Convert.ToString(dt2.Rows(i).Item("HANUMEROHAB")).Trim
                    textooculpada = Convert.ToString(dt2.Rows(i).Item("ocupada")).Trim
                    Dim tituloboton As String = Mid(btn.Name, 8, 3)
                    If tituloboton = textoboton Then
                        If Convert.ToString(dt2.Rows(i).Item("HAESTADO")).Trim = "1" Then
                            btn.BackColor = Color.LimeGreen
                        Else
                            btn.BackColor = Color.Violet
                        End If
                        For Each chh As Control In Panel1Planta1.Controls
                            If chh.Name = "CheckBoxh" + textoboton.Trim Or chh.Name = "CheckBoxB" + textoboton.Trim Then
                                ch = CType(chh, CheckBox)
                                ch.Enabled = True
                                If ch.Checked Then
                                    If textooculpada = "0" Then
                                        btn.BackColor = Color.Yellow
                                    Else
                                        btn.BackColor = Color.NavajoWhite
                                    End If

                                Else
                                End If
                                Exit For
                            End If
                        Next
                        Exit For
                    End If
                Next
            Next

            For i = 0 To dt2.Rows.Count - 1
                Dim textoboton As String
                Dim textooculpada As String
                ' The tick state is read only while this handler runs; this handler does not react
                ' to later ticks.
                For Each btn As Button In Panelbarco3.Controls

                    textoboton = Convert.ToString(dt2.Rows(i).Item("HANUMEROHAB")).Trim
                    textooculpada = Convert.ToString(dt2.Rows(i).Item("ocupada")).Trim
                    Dim tituloboton As String = Mid(btn.Name, 8, 3)
                    If tituloboton = textoboton Then
                        If Convert.ToString(dt2.Rows(i).Item("HAESTADO")).Trim = "1" Then
                            btn.BackColor = Color.LimeGreen
                        Else
                            btn.BackColor = Color.Violet
                        End If
                        For Each chh As Control In Panel1Planta1.Controls
                            If chh.Name = "CheckBoxh" + textoboton.Trim Or chh.Name = "CheckBoxB" + textoboton.Trim Then
                                ch = CType(chh, CheckBox)
                                ch.Enabled = True
                                If ch.Checked Then
                                    If textooculpada = "0" Then
                                        btn.BackColor = Color.Yellow
                                    Else
                                        btn.BackColor = Color.NavajoWhite
                                    End If

                                Else
                                End If
                                Exit For
                            End If
                        Next
                        Exit For
                    End If
                Next
            Next
            For i = 0 To dt2.Rows.Count - 1
                Dim textoboton As String
                Dim textooculpada As String
                ' Panelbarco4 is the last panel. After it, the single pass of the row loop ends
                ' and the connection is closed.
                For Each btn As Button In Panelbarco4.Controls

                    textoboton = Convert.ToString(dt2.Rows(i).Item("HANUMEROHAB")).Trim
                    textooculpada = Convert.ToString(dt2.Rows(i).Item("ocupada")).Trim
                    Dim tituloboton As String = Mid(btn.Name, 8, 3)
                    If tituloboton = textoboton Then
                        If Convert.ToString(dt2.Rows(i).Item("HAESTADO")).Trim = "1" Then
                            btn.BackColor = Color.LimeGreen
                        Else
                            btn.BackColor = Color.Violet
                        End If
                        For Each chh As Control In Panel1Planta1.Controls
                            If chh.Name = "CheckBoxh" + textoboton.Trim Or chh.Name = "CheckBoxB" + textoboton.Trim Then
                                ch = CType(chh, CheckBox)
                                ch.Enabled = True
                                If ch.Checked Then
                                    If textooculpada = "0" Then
                                        btn.BackColor = Color.Yellow
                                    Else
                                        btn.BackColor = Color.NavajoWhite
                                    End If

                                Else
                                End If
                                Exit For
                            End If
                        Next
                        Exit For
                    End If
                Next
            Next
        Next
        ' The connection is closed only after every panel has been coloured.
        SERVIDOROrh.Close()

    End Sub

End Class
