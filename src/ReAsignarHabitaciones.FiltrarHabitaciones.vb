' A click handler on this form turns the form's checkbox and combo box choices into one SQL query
' over the habitaciones table, then highlights the room buttons that match. It works through seven
' filter groups in order: reform, bathroom fixtures, extras, capacity, bed type, room type and bed
' width. Each group either stops the handler with a message box, adds nothing, or adds an " and
' ..." fragment to the WHERE clause. Yes/no flags are written into the SQL as 'S'/'N' literals,
' while combo box values travel as SqlParameters. After the query runs, every panel gets the same
' two passes: reset all its buttons to a plain style, then restyle each button whose name carries
' a returned HANUMEROHAB.
Imports System.Data.SqlClient

Partial Public Class ReAsignarHabitaciones
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Any early Exit Sub before the query leaves every button as it was, so the previous
    ''' highlighting stays on screen. Several checkboxes can also be rewritten by this handler, and
    ''' those changes persist into the next click.
    ''' </summary>
    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click

        ' Each fragment is either empty, meaning no condition, or begins with " and", so fragments
        ' can be appended one after another to the fixed HATIPOESTACIA = 1 condition in any order.
        Dim filtroref As String = ""
        Dim filtrobañera As String = ""
        Dim filtrosupletoria As String = ""
        Dim filtrolavabo As String = ""
        Dim filtrowc As String = ""
        Dim filtrodcha As String = ""
        Dim filtrocapacidad As String = ""
        Dim filtroresHATIPOHABITACION As String = ""
        Dim filtroruedas As String = ""
        Dim filtrocruz As String = ""
        Dim filtroTmano As String = ""
        Dim filtroIDCAMA As String = ""
        ' Holds only the parameters for combo-box filters that are actually in use. Each name must
        ' match the @placeholder put into its fragment, since the list is attached to the command
        ' just before it runs.
        Dim parametros As New List(Of SqlParameter)


        Dim egdcha As Integer = 0

        ' At least one reform option must be ticked, otherwise the user is prompted and nothing is
        ' queried.
        If CheckBoxresreforma.Checked = False And CheckBoxressinrefor.Checked = False And CheckBoxresignoraref.Checked = False Then
            Dim respuesta = MsgBox("Selecciona que tipo de reforma quieres ver")
            Exit Sub

        End If


        ' Asking for both reformed and unreformed rooms is the same as not filtering, so the pair
        ' is replaced on screen by the ignore option.
        If CheckBoxresreforma.Checked = True And CheckBoxressinrefor.Checked = True Then
            CheckBoxresreforma.Checked = False
            CheckBoxressinrefor.Checked = False
            CheckBoxresignoraref.Checked = True
        End If

        filtroref = ""
        ' With ignore off, only one of the two reform boxes can still be ticked here, because the
        ' both-ticked case was collapsed above. Reformed gives HAREFORMADO = 'S' and unreformed
        ' gives 'N'.
        If CheckBoxresignoraref.Checked = False Then
            If CheckBoxresreforma.Checked = True Then
                filtroref = " and HAREFORMADO = " & "'S'"
            Else
                filtroref = " and HAREFORMADO = " & "'N'"
            End If
        End If


        ' The bathroom group needs at least one of its six options ticked before the query can be
        ' built.
        If CheckBoxresbañera.Checked = False And CheckBoxresducha.Checked = False And CheckBoxreslavabo.Checked = False And CheckBoxresWC.Checked = False And CheckBoxresignorabaño.Checked = False And CheckBoxressolosinbaño.Checked = False Then
            Dim respuesta = MsgBox("Selecciona que tipo de baños quieres ver")
            Exit Sub

        End If


        ' Ticking all four fixtures is turned into "ignore bathroom" and clears the no-bathroom
        ' option. As a result no fixture condition is applied, rather than all four being
        ' required.
        If CheckBoxresbañera.Checked = True And CheckBoxresducha.Checked = True And CheckBoxreslavabo.Checked = True And CheckBoxresWC.Checked = True Then
            CheckBoxresbañera.Checked = False
            CheckBoxresducha.Checked = False
            CheckBoxreslavabo.Checked = False
            CheckBoxresWC.Checked = False
            CheckBoxresignorabaño.Checked = True
            CheckBoxressolosinbaño.Checked = False
        End If

        ' The fragments are cleared first so that any path which sets none of them leaves the
        ' bathroom unconstrained.
        filtrobañera = ""
        filtrolavabo = ""
        filtrodcha = ""
        filtrowc = ""
        egdcha = 0
        ' Each ticked fixture adds a column = 'S' requirement, and the requirements are ANDed
        ' together. An unticked fixture adds no condition at all rather than requiring 'N'. For
        ' example, bañera plus ducha ticked gives " and HABANO = 'S'" and " and HADUCHA = 'S'",
        ' and HALAVABO and HAWC are not checked.
        If CheckBoxresignorabaño.Checked = False And CheckBoxressolosinbaño.Checked = False Then
            If CheckBoxresbañera.Checked = True Then
                filtrobañera = " and HABANO = " & "'S'"
            Else
                filtrobañera = ""
            End If
            If CheckBoxresducha.Checked = True Then
                filtrodcha = " and HADUCHA = " & "'S'"
            Else
                filtrodcha = ""
            End If
            If CheckBoxreslavabo.Checked = True Then
                filtrolavabo = " and HALAVABO = " & "'S'"
            Else
                filtrolavabo = ""
            End If
            If CheckBoxresWC.Checked = True Then
                filtrowc = " and HAWC = " & "'S'"
            Else
                filtrowc = ""
            End If
        End If


        ' Ignore clears every fixture condition, even though the fixture boxes themselves stay
        ' ticked.
        If CheckBoxresignorabaño.Checked = True Then
            filtrobañera = ""
            filtrolavabo = ""
            filtrodcha = ""
            filtrowc = ""
        End If

        ' This step runs last, so if both ignore and no-bathroom are ticked, no-bathroom wins. It
        ' requires all four fixture columns to be 'N'.
        If CheckBoxressolosinbaño.Checked = True Then
            filtrobañera = " and HABANO = " & "'N'"
            filtrodcha = " and HADUCHA = " & "'N'"
            filtrolavabo = " and HALAVABO = " & "'N'"
            filtrowc = " and HAWC = " & "'N'"
        End If

        ' The extras group needs at least one of its four options ticked.
        If CheckBoxressupletoria.Checked = False And CheckBoxresruedas.Checked = False And CheckBoxrescruz.Checked = False And CheckBoxignoraextras.Checked = False Then
            Dim respuesta = MsgBox("Selecciona que tipo de extras quieres ver")
            Exit Sub

        End If

        ' All three extras ticked collapses to "ignore extras" in the same way as the bathroom
        ' group.
        If CheckBoxressupletoria.Checked = True And CheckBoxresruedas.Checked = True And CheckBoxrescruz.Checked = True Then
            CheckBoxressupletoria.Checked = False
            CheckBoxresruedas.Checked = False
            CheckBoxrescruz.Checked = False
            CheckBoxignoraextras.Checked = True
        End If


        filtrosupletoria = ""
        filtroruedas = ""
        filtrocruz = ""
        egdcha = 0
        ' Each ticked extra requires its column to be 'S', ANDed with the others. Unticked extras
        ' are not constrained.
        If CheckBoxignoraextras.Checked = False Then
            If CheckBoxressupletoria.Checked = True Then
                filtrosupletoria = " and HASISUPLETORIA = " & "'S'"
            Else
                filtrosupletoria = ""
            End If
            If CheckBoxresruedas.Checked = True Then
                filtroruedas = " and HASILLARUEDAS = " & "'S'"
            Else
                filtroruedas = ""
            End If
            If CheckBoxrescruz.Checked = True Then
                filtrocruz = " and HAVISTACRUZ = " & "'S'"
            Else
                filtrocruz = ""
            End If
        End If

        ' Ignoring extras leaves all three extras fragments empty.
        If CheckBoxignoraextras.Checked = True Then
            filtrosupletoria = ""
            filtroruedas = ""
            filtrocruz = ""
        End If

        'filtro capacidad---------------------------------------------------------------------------
        filtrocapacidad = ""
        ' Unless capacity is ignored, the combo must show non-blank text. The text shown, whether
        ' typed or selected, is sent as a string parameter compared with hacapacidad.
        If CheckBoxsincapa.Checked = False Then
            If ComboBoxcapa.Text.Trim = "" Then
                Dim respuesta = MsgBox("Selecciona que capacidad de las habitaciones quieres ver")
                Exit Sub
            Else
                Dim copcapa = ComboBoxcapa.Text
                filtrocapacidad = " AND hacapacidad = @capacidad"
                parametros.Add(New SqlParameter("@capacidad", Convert.ToString(copcapa)))
            End If
        Else
            filtrocapacidad = ""
        End If

        'filtro tipo de cama------------------------------------------------------------------------
        filtroIDCAMA = ""
        ' The blank check is done on the displayed Text, but the value sent is SelectedValue, the
        ' bound value rather than the caption. If SelectedValue is Nothing, Convert.ToString
        ' yields an empty string for the parameter.
        If CheckBoxIgnoratipocama.Checked = False Then
            If ComboBoxHTCres.Text.Trim = "" Then
                Dim respuesta = MsgBox("Selecciona que tipo de cama de las habitaciones quieres ver")
                Exit Sub
            Else
                Dim copidcama = ComboBoxHTCres.SelectedValue
                filtroIDCAMA = " AND HAIDCAMA = @idcama"
                parametros.Add(New SqlParameter("@idcama", Convert.ToString(copidcama)))
            End If
        Else
            filtroIDCAMA = ""
        End If

        'filtro tipo de habitacion-------------------------------------------------------------
        filtroresHATIPOHABITACION = ""
        ' Same rule as bed type: a displayed caption is required, and the bound SelectedValue is
        ' compared with HATIPOHABITACION.
        If CheckBoxignorathabita.Checked = False Then
            If ComboBoxHTHres.Text.Trim = "" Then
                Dim respuesta = MsgBox("Selecciona que tipo de habitación quieres ver")
                Exit Sub
            Else
                Dim copHATI = ComboBoxHTHres.SelectedValue
                filtroresHATIPOHABITACION = " AND HATIPOHABITACION = @tipohabitacion"
                parametros.Add(New SqlParameter("@tipohabitacion", Convert.ToString(copHATI)))
            End If
        Else
            filtroresHATIPOHABITACION = ""
        End If


        'filtro ancho tipo de cama-------------------------------------------------------------------
        filtroTmano = ""
        ' Bed width uses the combo's Text rather than SelectedValue, so the visible caption itself
        ' is compared with HAANCHOCAMA.
        If CheckBoxresigancho.Checked = False Then
            If ComboBoxresancho.Text.Trim = "" Then
                Dim respuesta = MsgBox("Selecciona que tipo de ancho quieres ver")
                Exit Sub
            Else
                Dim copancho = ComboBoxresancho.Text
                filtroTmano = " AND HAANCHOCAMA = @anchocama"
                parametros.Add(New SqlParameter("@anchocama", Convert.ToString(copancho)))
            End If
        Else
            filtroTmano = ""
        End If

        ' Any exception from Open is swallowed. Whether to continue is decided only by the
        ' connection state checked next.
        Dim con As New SqlConnection(LasVariables.CadenaConexionPrivaviaH)
        Try
            con.Open()
        Catch ex As Exception
        End Try
        If con.State = ConnectionState.Open Then
        Else
            MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' The final WHERE clause is the fixed HATIPOESTACIA = 1 followed by the non-empty
        ' fragments. For example, reformed only, ducha only, extras ignored and capacity "2"
        ' yields "where HATIPOESTACIA = 1 and HAREFORMADO = 'S' and HADUCHA = 'S' AND hacapacidad
        ' = @capacidad". The join between the ruedas and cruz fragments has no separating space,
        ' but that works because each fragment starts with its own space.
        Dim comando As New SqlCommand("select * from habitaciones
            where HATIPOESTACIA = 1 " & filtroref & " " & filtrobañera & " " & filtrolavabo & " " & filtrowc & " " & filtrosupletoria & " " & filtroruedas & filtrocruz & " " & filtrodcha & "
            " & filtrocapacidad & " " & filtroIDCAMA & " " & filtroresHATIPOHABITACION & " " & filtroTmano & "", con)
        ' Only the parameters collected for active combo filters are attached, matching exactly
        ' the placeholders present in the SQL text.
        comando.Parameters.AddRange(parametros.ToArray())
        Dim adaptador As New SqlDataAdapter(comando)
        Dim tablafiltro As New DataTable

        ' The timeout is set before Fill because it applies when the command executes, allowing up
        ' to 100 seconds.
        comando.CommandTimeout = 100
        ' On a query failure the error text is shown and the connection is closed. The handler
        ' then leaves before any panel is reset, so earlier highlights remain.
        Try
            adaptador.Fill(tablafiltro)
        Catch ex As Exception
            MsgBox("No se ha podido obtener el filtro de las habitaciones" & vbLf & ex.Message, MsgBoxStyle.Critical)
            Cursor = Cursors.Default
            con.Close()
            Exit Sub
        End Try

        Dim contador As Integer = tablafiltro.Rows.Count

        ' Every panel must hold only Button controls, because each child is cast to Button by the
        ' For Each. This reset pass returns every button to border 1, black, popup style and an
        ' 8-point font, so highlights from a previous filter disappear.
        For Each bot As Button In Panel1arriba1.Controls
            bot.FlatAppearance.BorderSize = 1
            bot.FlatAppearance.BorderColor = Color.Black
            bot.FlatStyle = FlatStyle.Popup
            bot.Font = New Font(bot.Font.Name, 8)
        Next

        ' For each returned row, the trimmed HANUMEROHAB is compared with characters 8 to 10 of
        ' each button's name. For example, a button whose name has "214" in those positions
        ' matches a row holding "214 ". A match gets a 3-pixel dark blue flat border and a 7-point
        ' font, and Exit For stops searching this panel once the first matching button is found.
        ' Rows for rooms placed on other panels simply find no match here. A name shorter than 10
        ' characters gives a shorter Mid result that cannot equal a three-character room number.
        For conta As Integer = 0 To tablafiltro.Rows.Count - 1
            For Each bots As Button In Panel1arriba1.Controls
                Dim hab As String = Convert.ToString(tablafiltro.Rows(conta)("HANUMEROHAB")).Trim()
                Dim nameboton As String = Mid(bots.Name, 8, 3)
                If nameboton = hab Then
                    bots.FlatAppearance.BorderSize = 3
                    bots.FlatAppearance.BorderColor = Color.DarkBlue
                    bots.FlatStyle = FlatStyle.Flat
                    bots.Font = New Font(bots.Font.Name, 7)
                    Exit For
                End If
            Next
        Next


        ' The same reset-then-highlight pair repeats for each panel, with every panel tested
        ' against the full result table.
        For Each bot As Button In Panel1arriba2.Controls
            bot.FlatAppearance.BorderSize = 1
            bot.FlatAppearance.BorderColor = Color.Black
            bot.FlatStyle = FlatStyle.Popup
            bot.Font = New Font(bot.Font.Name, 8)
        Next

        For conta As Integer = 0 To tablafiltro.Rows.Count - 1
            For Each bots As Button In Panel1arriba2.Controls
                Dim hab As String = Convert.ToString(tablafiltro.Rows(conta)("HANUMEROHAB")).Trim()
                Dim nameboton As String = Mid(bots.Name, 8, 3)
                If nameboton = hab Then
                    bots.FlatAppearance.BorderSize = 3
                    bots.FlatAppearance.BorderColor = Color.DarkBlue
                    bots.FlatStyle = FlatStyle.Flat
                    bots.Font = New Font(bots.Font.Name, 7)
                    Exit For
                End If
            Next
        Next

        ' Pass for Panel1dchlat. A room appears highlighted only if its button lives in one of the
        ' panels listed in this handler.
        For Each bot As Button In Panel1dchlat.Controls
            bot.FlatAppearance.BorderSize = 1
            bot.FlatAppearance.BorderColor = Color.Black
            bot.FlatStyle = FlatStyle.Popup
            bot.Font = New Font(bot.Font.Name, 8)
        Next

        For conta As Integer = 0 To tablafiltro.Rows.Count - 1
            For Each bots As Button In Panel1dchlat.Controls
                Dim hab As String = Convert.ToString(tablafiltro.Rows(conta)("HANUMEROHAB")).Trim()
                Dim nameboton As String = Mid(bots.Name, 8, 3)
                If nameboton = hab Then
                    bots.FlatAppearance.BorderSize = 3
                    bots.FlatAppearance.BorderColor = Color.DarkBlue
                    bots.FlatStyle = FlatStyle.Flat
                    bots.Font = New Font(bots.Font.Name, 7)
                    Exit For
                End If
            Next
        Next

        ' Pass for Panel1dchabaj2, using the same three-character name match.
        For Each bot As Button In Panel1dchabaj2.Controls
            bot.FlatAppearance.BorderSize = 1
            bot.FlatAppearance.BorderColor = Color.Black
            bot.FlatStyle = FlatStyle.Popup
            bot.Font = New Font(bot.Font.Name, 8)
        Next

        For conta As Integer = 0 To tablafiltro.Rows.Count - 1
            For Each bots As Button In Panel1dchabaj2.Controls
                Dim hab As String = Convert.ToString(tablafiltro.Rows(conta)("HANUMEROHAB")).Trim()
                Dim nameboton As String = Mid(bots.Name, 8, 3)
                If nameboton = hab Then
                    bots.FlatAppearance.BorderSize = 3
                    bots.FlatAppearance.BorderColor = Color.DarkBlue
                    bots.FlatStyle = FlatStyle.Flat
                    bots.Font = New Font(bots.Font.Name, 7)
                    Exit For
                End If
            Next
        Next

        ' Pass for Panel1dchabaj. Its reset must come before its highlight loop, or the new
        ' highlights would be wiped out.
        For Each bot As Button In Panel1dchabaj.Controls
            bot.FlatAppearance.BorderSize = 1
            bot.FlatAppearance.BorderColor = Color.Black
            bot.FlatStyle = FlatStyle.Popup
            bot.Font = New Font(bot.Font.Name, 8)
        Next

        For conta As Integer = 0 To tablafiltro.Rows.Count - 1
            For Each bots As Button In Panel1dchabaj.Controls
                Dim hab As String = Convert.ToString(tablafiltro.Rows(conta)("HANUMEROHAB")).Trim()
                Dim nameboton As String = Mid(bots.Name, 8, 3)
                If nameboton = hab Then
                    bots.FlatAppearance.BorderSize = 3
                    bots.FlatAppearance.BorderColor = Color.DarkBlue
                    bots.FlatStyle = FlatStyle.Flat
                    bots.Font = New Font(bots.Font.Name, 7)
                    Exit For
                End If
            Next
        Next

        ' Pass for Panel1izqlat.
        For Each bot As Button In Panel1izqlat.Controls
            bot.FlatAppearance.BorderSize = 1
            bot.FlatAppearance.BorderColor = Color.Black
            bot.FlatStyle = FlatStyle.Popup
            bot.Font = New Font(bot.Font.Name, 8)
        Next

        For conta As Integer = 0 To tablafiltro.Rows.Count - 1
            For Each bots As Button In Panel1izqlat.Controls
                Dim hab As String = Convert.ToString(tablafiltro.Rows(conta)("HANUMEROHAB")).Trim()
                Dim nameboton As String = Mid(bots.Name, 8, 3)
                If nameboton = hab Then
                    bots.FlatAppearance.BorderSize = 3
                    bots.FlatAppearance.BorderColor = Color.DarkBlue
                    bots.FlatStyle = FlatStyle.Flat
                    bots.Font = New Font(bots.Font.Name, 7)
                    Exit For
                End If
            Next
        Next

        ' Pass for Panel1iqzabaj.
        For Each bot As Button In Panel1iqzabaj.Controls
            bot.FlatAppearance.BorderSize = 1
            bot.FlatAppearance.BorderColor = Color.Black
            bot.FlatStyle = FlatStyle.Popup
            bot.Font = New Font(bot.Font.Name, 8)
        Next

        For conta As Integer = 0 To tablafiltro.Rows.Count - 1
            For Each bots As Button In Panel1iqzabaj.Controls
                Dim hab As String = Convert.ToString(tablafiltro.Rows(conta)("HANUMEROHAB")).Trim()
                Dim nameboton As String = Mid(bots.Name, 8, 3)
                If nameboton = hab Then
                    bots.FlatAppearance.BorderSize = 3
                    bots.FlatAppearance.BorderColor = Color.DarkBlue
                    bots.FlatStyle = FlatStyle.Flat
                    bots.Font = New Font(bots.Font.Name, 7)
                    Exit For
                End If
            Next
        Next

        ' Pass for Panel1iqzabaj2, the last first-floor panel handled here.
        For Each bot As Button In Panel1iqzabaj2.Controls
            bot.FlatAppearance.BorderSize = 1
            bot.FlatAppearance.BorderColor = Color.Black
            bot.FlatStyle = FlatStyle.Popup
            bot.Font = New Font(bot.Font.Name, 8)
        Next

        For conta As Integer = 0 To tablafiltro.Rows.Count - 1
            For Each bots As Button In Panel1iqzabaj2.Controls
                Dim hab As String = Convert.ToString(tablafiltro.Rows(conta)("HANUMEROHAB")).Trim()
                Dim nameboton As String = Mid(bots.Name, 8, 3)
                If nameboton = hab Then
                    bots.FlatAppearance.BorderSize = 3
                    bots.FlatAppearance.BorderColor = Color.DarkBlue
                    bots.FlatStyle = FlatStyle.Flat
                    bots.Font = New Font(bots.Font.Name, 7)
                    Exit For
                End If
            Next
        Next
        '---------------------------2 planta-------------------------------------------------------------
        For Each bot As Button In Panel2arriba1.Controls
            ' The second-floor panels follow the same pattern, starting with Panel2arriba1.
            bot.FlatAppearance.BorderSize = 1
            bot.FlatAppearance.BorderColor = Color.Black
            bot.FlatStyle = FlatStyle.Popup
            bot.Font = New Font(bot.Font.Name, 8)
        Next

        For conta As Integer = 0 To tablafiltro.Rows.Count - 1
            For Each bots As Button In Panel2arriba1.Controls
                Dim hab As String = Convert.ToString(tablafiltro.Rows(conta)("HANUMEROHAB")).Trim()
                Dim nameboton As String = Mid(bots.Name, 8, 3)
                If nameboton = hab Then
                    bots.FlatAppearance.BorderSize = 3
                    bots.FlatAppearance.BorderColor = Color.DarkBlue
                    bots.FlatStyle = FlatStyle.Flat
                    bots.Font = New Font(bots.Font.Name, 7)
                    Exit For
                End If
            Next
        Next

        ' Pass for Panel2arriba2.
        For Each bot As Button In Panel2arriba2.Controls
            bot.FlatAppearance.BorderSize = 1
            bot.FlatAppearance.BorderColor = Color.Black
            bot.FlatStyle = FlatStyle.Popup
            bot.Font = New Font(bot.Font.Name, 8)
        Next

        For conta As Integer = 0 To tablafiltro.Rows.Count - 1
            For Each bots As Button In Panel2arriba2.Controls
                Dim hab As String = Convert.ToString(tablafiltro.Rows(conta)("HANUMEROHAB")).Trim()
                Dim nameboton As String = Mid(bots.Name, 8, 3)
                If nameboton = hab Then
                    bots.FlatAppearance.BorderSize = 3
                    bots.FlatAppearance.BorderColor = Color.DarkBlue
                    bots.FlatStyle = FlatStyle.Flat
                    bots.Font = New Font(bots.Font.Name, 7)
                    Exit For
                End If
            Next
        Next

        ' Pass for Panel2dchlat.
        For Each bot As Button In Panel2dchlat.Controls
            bot.FlatAppearance.BorderSize = 1
            bot.FlatAppearance.BorderColor = Color.Black
            bot.FlatStyle = FlatStyle.Popup
            bot.Font = New Font(bot.Font.Name, 8)
        Next

        For conta As Integer = 0 To tablafiltro.Rows.Count - 1
            For Each bots As Button In Panel2dchlat.Controls
                Dim hab As String = Convert.ToString(tablafiltro.Rows(conta)("HANUMEROHAB")).Trim()
                Dim nameboton As String = Mid(bots.Name, 8, 3)
                If nameboton = hab Then
                    bots.FlatAppearance.BorderSize = 3
                    bots.FlatAppearance.BorderColor = Color.DarkBlue
                    bots.FlatStyle = FlatStyle.Flat
                    bots.Font = New Font(bots.Font.Name, 7)
                    Exit For
                End If
            Next
        Next

        ' Pass for Panel2dchabaj.
        For Each bot As Button In Panel2dchabaj.Controls
            bot.FlatAppearance.BorderSize = 1
            bot.FlatAppearance.BorderColor = Color.Black
            bot.FlatStyle = FlatStyle.Popup
            bot.Font = New Font(bot.Font.Name, 8)
        Next

        For conta As Integer = 0 To tablafiltro.Rows.Count - 1
            For Each bots As Button In Panel2dchabaj.Controls
                Dim hab As String = Convert.ToString(tablafiltro.Rows(conta)("HANUMEROHAB")).Trim()
                Dim nameboton As String = Mid(bots.Name, 8, 3)
                If nameboton = hab Then
                    bots.FlatAppearance.BorderSize = 3
                    bots.FlatAppearance.BorderColor = Color.DarkBlue
                    bots.FlatStyle = FlatStyle.Flat
                    bots.Font = New Font(bots.Font.Name, 7)
                    Exit For
                End If
            Next
        Next


        ' The Panelbarco panels go through the identical reset and match, so their buttons must
        ' follow the same naming rule for characters 8 to 10.
        For Each bot As Button In Panelbarco1.Controls
            bot.FlatAppearance.BorderSize = 1
            bot.FlatAppearance.BorderColor = Color.Black
            bot.FlatStyle = FlatStyle.Popup
            bot.Font = New Font(bot.Font.Name, 8)
        Next

        For conta As Integer = 0 To tablafiltro.Rows.Count - 1
            For Each bots As Button In Panelbarco1.Controls
                Dim hab As String = Convert.ToString(tablafiltro.Rows(conta)("HANUMEROHAB")).Trim()
                Dim nameboton As String = Mid(bots.Name, 8, 3)
                If nameboton = hab Then
                    bots.FlatAppearance.BorderSize = 3
                    bots.FlatAppearance.BorderColor = Color.DarkBlue
                    bots.FlatStyle = FlatStyle.Flat
                    bots.Font = New Font(bots.Font.Name, 7)
                    Exit For
                End If
            Next
        Next
        ' Pass for Panel2izqlat.
        For Each bot As Button In Panel2izqlat.Controls
            bot.FlatAppearance.BorderSize = 1
            bot.FlatAppearance.BorderColor = Color.Black
            bot.FlatStyle = FlatStyle.Popup
            bot.Font = New Font(bot.Font.Name, 8)
        Next

        For conta As Integer = 0 To tablafiltro.Rows.Count - 1
            For Each bots As Button In Panel2izqlat.Controls
                Dim hab As String = Convert.ToString(tablafiltro.Rows(conta)("HANUMEROHAB")).Trim()
                Dim nameboton As String = Mid(bots.Name, 8, 3)
                If nameboton = hab Then
                    bots.FlatAppearance.BorderSize = 3
                    bots.FlatAppearance.BorderColor = Color.DarkBlue
                    bots.FlatStyle = FlatStyle.Flat
                    bots.Font = New Font(bots.Font.Name, 7)
                    Exit For
                End If
            Next
        Next

        ' Pass for Panel2iqzabaj.
        For Each bot As Button In Panel2iqzabaj.Controls
            bot.FlatAppearance.BorderSize = 1
            bot.FlatAppearance.BorderColor = Color.Black
            bot.FlatStyle = FlatStyle.Popup
            bot.Font = New Font(bot.Font.Name, 8)
        Next

        For conta As Integer = 0 To tablafiltro.Rows.Count - 1
            For Each bots As Button In Panel2iqzabaj.Controls
                Dim hab As String = Convert.ToString(tablafiltro.Rows(conta)("HANUMEROHAB")).Trim()
                Dim nameboton As String = Mid(bots.Name, 8, 3)
                If nameboton = hab Then
                    bots.FlatAppearance.BorderSize = 3
                    bots.FlatAppearance.BorderColor = Color.DarkBlue
                    bots.FlatStyle = FlatStyle.Flat
                    bots.Font = New Font(bots.Font.Name, 7)
                    Exit For
                End If
            Next
        Next

        ' Pass for Panelbarco2.
        For Each bot As Button In Panelbarco2.Controls
            bot.FlatAppearance.BorderSize = 1
            bot.FlatAppearance.BorderColor = Color.Black
            bot.FlatStyle = FlatStyle.Popup
            bot.Font = New Font(bot.Font.Name, 8)
        Next

        For conta As Integer = 0 To tablafiltro.Rows.Count - 1
            For Each bots As Button In Panelbarco2.Controls
                Dim hab As String = Convert.ToString(tablafiltro.Rows(conta)("HANUMEROHAB")).Trim()
                Dim nameboton As String = Mid(bots.Name, 8, 3)
                If nameboton = hab Then
                    bots.FlatAppearance.BorderSize = 3
                    bots.FlatAppearance.BorderColor = Color.DarkBlue
                    bots.FlatStyle = FlatStyle.Flat
                    bots.Font = New Font(bots.Font.Name, 7)
                    Exit For
                End If
            Next
        Next

        ' Pass for Panelbarco3.
        For Each bot As Button In Panelbarco3.Controls
            bot.FlatAppearance.BorderSize = 1
            bot.FlatAppearance.BorderColor = Color.Black
            bot.FlatStyle = FlatStyle.Popup
            bot.Font = New Font(bot.Font.Name, 8)
        Next

        For conta As Integer = 0 To tablafiltro.Rows.Count - 1
            For Each bots As Button In Panelbarco3.Controls
                Dim hab As String = Convert.ToString(tablafiltro.Rows(conta)("HANUMEROHAB")).Trim()
                Dim nameboton As String = Mid(bots.Name, 8, 3)
                If nameboton = hab Then
                    bots.FlatAppearance.BorderSize = 3
                    bots.FlatAppearance.BorderColor = Color.DarkBlue
                    bots.FlatStyle = FlatStyle.Flat
                    bots.Font = New Font(bots.Font.Name, 7)
                    Exit For
                End If
            Next
        Next


        ' Pass for Panelbarco4, the last panel processed.
        For Each bot As Button In Panelbarco4.Controls
            bot.FlatAppearance.BorderSize = 1
            bot.FlatAppearance.BorderColor = Color.Black
            bot.FlatStyle = FlatStyle.Popup
            bot.Font = New Font(bot.Font.Name, 8)
        Next

        For conta As Integer = 0 To tablafiltro.Rows.Count - 1
            For Each bots As Button In Panelbarco4.Controls
                Dim hab As String = Convert.ToString(tablafiltro.Rows(conta)("HANUMEROHAB")).Trim()
                Dim nameboton As String = Mid(bots.Name, 8, 3)
                If nameboton = hab Then
                    bots.FlatAppearance.BorderSize = 3
                    bots.FlatAppearance.BorderColor = Color.DarkBlue
                    bots.FlatStyle = FlatStyle.Flat
                    bots.Font = New Font(bots.Font.Name, 7)
                    Exit For
                End If
            Next
        Next

        ' On the success path the connection stays open until every panel has been restyled, and
        ' it is closed only here.
        con.Close()


    End Sub

End Class
