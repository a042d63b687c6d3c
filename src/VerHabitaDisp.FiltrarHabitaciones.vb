' Handles a click on PictureBox2 by turning groups of check boxes and combo boxes into an
' AND-joined WHERE clause over the habitaciones table, which is always restricted to HATIPOESTACIA
' = 1. Each group is first validated, requiring at least one ticked box or a non-blank combo, and
' then normalised, so that ticking every specific option in a group is rewritten as its ignore
' box. The query runs once through a SqlDataAdapter into a DataTable. Each listed button panel is
' then reset to a plain look, and any button whose name carries a returned HANUMEROHAB value gets
' a thick dark-blue border. A failed check or a connection or query error ends the handler with a
' message box and leaves the panels as they were.
Partial Public Class VerHabitaDisp
    Inherits Form

    ''' <summary>
    ''' Nothing is kept between clicks, so every click rebuilds the SQL from the current state of
    ''' the controls and repaints the panels from a fresh query result.
    ''' </summary>
    Private Sub PictureBox2_Click(sender As Object, e As EventArgs) Handles PictureBox2.Click
        ' Each Filtro variable ends up holding either an empty string or a fragment that begins
        ' with a space and AND. Because of that, any combination of them can be appended after the
        ' fixed HATIPOESTACIA condition without fixing up separators.
        Dim FiltroReformahabit As String
        Dim FiltroBañohabitbañera, FiltroBañohabitducha, FiltroBañohabitlavabo, FiltroBañohabitwc As String
        Dim FiltrosupletoriaHab, FiltroBañohabitruedas, FiltroBañohabitcruz As String
        Dim contadorhabitaciones As Integer
        Dim Filtrocapacidadhab, Filtrotcamahab, Filtrotipohab As String

        Dim Filtrocapaancho As String

        ' At least one of the three HAREFORMADO boxes must be ticked. With none ticked, the
        ' handler stops before it touches the database or the panels.
        If CheckBoxresreforma.Checked = False And
            CheckBoxressinrefor.Checked = False And
            CheckBoxresignoraref.Checked = False Then

            MsgBox("Selecciona que tipo de reforma quieres ver")
            Exit Sub
        End If

        ' Ticking both CheckBoxresreforma and CheckBoxressinrefor would ask for 'S' and 'N' at
        ' once, so the pair is rewritten to CheckBoxresignoraref. The rewrite shows on the form
        ' and stays even if a later check below ends the handler.
        If CheckBoxresreforma.Checked = True And CheckBoxressinrefor.Checked = True Then
            CheckBoxresreforma.Checked = False
            CheckBoxressinrefor.Checked = False
            CheckBoxresignoraref.Checked = True
        End If

        FiltroReformahabit = ""
        ' With the ignore box clear, the check and rewrite above leave exactly one of the other
        ' two boxes ticked. The Else branch therefore means CheckBoxressinrefor and yields the 'N'
        ' condition.
        If CheckBoxresignoraref.Checked = False Then

            If CheckBoxresreforma.Checked = True Then
                FiltroReformahabit = " and HAREFORMADO = 'S'"
            Else
                FiltroReformahabit = " and HAREFORMADO = 'N'"

            End If
        End If

        ' The six HABANO, HADUCHA, HALAVABO and HAWC boxes follow the same rule: with none ticked,
        ' the handler ends here. Note that the HAREFORMADO box changes above may already have been
        ' applied.
        If CheckBoxresbañera.Checked = False And
            CheckBoxresducha.Checked = False And
            CheckBoxreslavabo.Checked = False And
            CheckBoxresWC.Checked = False And
            CheckBoxresignorabaño.Checked = False And
            CheckBoxressolosinbaño.Checked = False Then

            MsgBox("Selecciona que tipo de baños quieres ver")
            Exit Sub
        End If

        ' Ticking all four column boxes is treated as no filter on those columns. They are cleared
        ' and CheckBoxresignorabaño is ticked, while CheckBoxressolosinbaño is cleared so it
        ' cannot override that choice further down.
        If CheckBoxresbañera.Checked = True And
            CheckBoxresducha.Checked = True And
            CheckBoxreslavabo.Checked = True And
            CheckBoxresWC.Checked = True Then
            CheckBoxresbañera.Checked = False
            CheckBoxresducha.Checked = False
            CheckBoxreslavabo.Checked = False
            CheckBoxresWC.Checked = False
            CheckBoxresignorabaño.Checked = True
            CheckBoxressolosinbaño.Checked = False
        End If

        FiltroBañohabitbañera = ""
        FiltroBañohabitlavabo = ""
        FiltroBañohabitducha = ""
        FiltroBañohabitwc = ""

        contadorhabitaciones = 0

        ' Each ticked column box adds its own = 'S' condition, and an unticked one adds nothing,
        ' so unticked means any value rather than 'N'. For example, ticking CheckBoxresbañera and
        ' CheckBoxresWC yields " and HABANO = 'S'" and " and HAWC = 'S'", leaving HADUCHA and
        ' HALAVABO unrestricted.
        If CheckBoxresignorabaño.Checked = False And CheckBoxressolosinbaño.Checked = False Then
            If CheckBoxresbañera.Checked = True Then
                FiltroBañohabitbañera = " and HABANO = 'S'"
            Else
                FiltroBañohabitbañera = ""
            End If
            If CheckBoxresducha.Checked = True Then
                FiltroBañohabitducha = " and HADUCHA = 'S'"
            Else
                FiltroBañohabitducha = ""
            End If
            If CheckBoxreslavabo.Checked = True Then
                FiltroBañohabitlavabo = " and HALAVABO = 'S'"
            Else
                FiltroBañohabitlavabo = ""
            End If
            If CheckBoxresWC.Checked = True Then
                FiltroBañohabitwc = " and HAWC = 'S'"
            Else
                FiltroBañohabitwc = ""
            End If
        End If


        ' These two blocks run after the per-box block and overwrite what it set. If both
        ' CheckBoxresignorabaño and CheckBoxressolosinbaño are ticked, the second block runs last
        ' and wins.
        If CheckBoxresignorabaño.Checked = True Then
            FiltroBañohabitbañera = ""
            FiltroBañohabitlavabo = ""
            FiltroBañohabitducha = ""
            FiltroBañohabitwc = ""
        End If
        ' Requiring 'N' on all four columns keeps only rows where none of them is 'S'. A row with
        ' any one of them set to 'S' is excluded.
        If CheckBoxressolosinbaño.Checked = True Then
            FiltroBañohabitbañera = " and HABANO = 'N'"
            FiltroBañohabitducha = " and HADUCHA = 'N'"
            FiltroBañohabitlavabo = " and HALAVABO = 'N'"
            FiltroBañohabitwc = " and HAWC = 'N'"
        End If


        ' At least one of the four extras boxes must be ticked, otherwise the handler stops.
        ' Changes already made to the earlier groups stay on the form.
        If CheckBoxressupletoria.Checked = False And
            CheckBoxresruedas.Checked = False And
            CheckBoxrescruz.Checked = False And
            CheckBoxignoraextras.Checked = False Then

            MsgBox("Selecciona que tipo de extras quieres ver")
            Exit Sub
        End If

        ' Ticking all three specific extras is rewritten to CheckBoxignoraextras, the same
        ' normalisation used by the other groups.
        If CheckBoxressupletoria.Checked = True And CheckBoxresruedas.Checked = True And CheckBoxrescruz.Checked = True Then
            CheckBoxressupletoria.Checked = False
            CheckBoxresruedas.Checked = False
            CheckBoxrescruz.Checked = False
            CheckBoxignoraextras.Checked = True
        End If

        FiltrosupletoriaHab = ""
        FiltroBañohabitruedas = ""
        FiltroBañohabitcruz = ""

        contadorhabitaciones = 0

        ' As with the four columns above, each ticked extra adds an AND = 'S' condition and an
        ' unticked box leaves its column free. The FiltroBañohabit prefix on the ruedas and cruz
        ' variables is only a name; the fragments they hold test HASILLARUEDAS and HAVISTACRUZ.
        If CheckBoxignoraextras.Checked = False Then
            If CheckBoxressupletoria.Checked = True Then
                FiltrosupletoriaHab = " and HASISUPLETORIA = 'S'"
            Else
                FiltrosupletoriaHab = ""
            End If
            If CheckBoxresruedas.Checked = True Then
                FiltroBañohabitruedas = " and HASILLARUEDAS = 'S'"
            Else
                FiltroBañohabitruedas = ""
            End If
            If CheckBoxrescruz.Checked = True Then
                FiltroBañohabitcruz = " and HAVISTACRUZ = 'S'"
            Else
                FiltroBañohabitcruz = ""
            End If
        End If


        If CheckBoxignoraextras.Checked = True Then
            FiltrosupletoriaHab = ""
            FiltroBañohabitruedas = ""
            FiltroBañohabitcruz = ""
        End If


        ' The four combo filters share one pattern. When the matching ignore box is clear, the
        ' combo must have non-blank text. The fragment then names a parameter instead of embedding
        ' the value, and that parameter is bound after the command is built.
        Filtrocapacidadhab = ""
        If CheckBoxsincapa.Checked = False Then
            If ComboBoxcapa.Text.Trim = "" Then
                MsgBox("Selecciona que capacidad de las habitaciones quieres ver")
                Exit Sub
            Else
                Filtrocapacidadhab = " AND HACAPACIDAD = @capacidad"
            End If
        Else
            Filtrocapacidadhab = ""

        End If

        Filtrotcamahab = ""
        If CheckBoxIgnoratipocama.Checked = False Then
            ' Only the Text of ComboBoxHTCres is tested here. The value sent later is its
            ' SelectedValue, so the check and the sent value come from different properties of the
            ' same combo.
            If ComboBoxHTCres.Text.Trim = "" Then
                MsgBox("Selecciona que tipo de cama de las habitaciones quieres ver")
                Exit Sub
            Else
                Filtrotcamahab = " AND HAIDCAMA = @tipocama"
            End If
        Else
            Filtrotcamahab = ""

        End If

        Filtrotipohab = ""
        If CheckBoxignorathabita.Checked = False Then

            ' ComboBoxHTHres works the same way: Text is tested for blank, and SelectedValue is
            ' what binds to @tipohab.
            If ComboBoxHTHres.Text.Trim = "" Then
                MsgBox("Selecciona que tipo de habitación quieres ver")
                Exit Sub
            Else
                Filtrotipohab = " AND HATIPOHABITACION = @tipohab"
            End If
        Else
            Filtrotipohab = ""

        End If

        Filtrocapaancho = ""
        If CheckBoxresigancho.Checked = False Then
            ' ComboBoxresancho is the other combo whose Text, not SelectedValue, is both checked
            ' and sent.
            If ComboBoxresancho.Text.Trim = "" Then
                MsgBox("Selecciona que tipo de ancho quieres ver")
                Exit Sub
            Else
                Filtrocapaancho = " AND HAANCHOCAMA = @anchocama"
            End If
        Else
            Filtrocapaancho = ""

        End If

        Dim conn As SqlClient.SqlConnection
        Dim comm As SqlClient.SqlCommand
        Dim da As SqlClient.SqlDataAdapter
        Dim dt As DataTable

        ' The connection string comes from LasVariables.CadenaConexionPrivaviaH. The connection is
        ' created per click and closed in the Finally after the fill.
        conn = New SqlClient.SqlConnection(LasVariables.CadenaConexionPrivaviaH)

        ' A SqlException from Open is caught without a message. It then reaches the State check
        ' below rather than ending the handler.
        Try
            conn.Open()
        Catch ex As SqlClient.SqlException
        End Try

        If conn.State <> ConnectionState.Open Then
            MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' Fragments are appended in a fixed order behind HATIPOESTACIA = 1, and blank ones only
        ' add spaces. The literal spans lines, so the SQL text holds line breaks that act as
        ' whitespace. With only CheckBoxresreforma and a capacity chosen, the clause is: where
        ' HATIPOESTACIA = 1  and HAREFORMADO = 'S' … AND HACAPACIDAD = @capacidad.
        comm = New SqlClient.SqlCommand("select * from habitaciones
            where HATIPOESTACIA = 1 " & FiltroReformahabit & " " & FiltroBañohabitbañera & " " & FiltroBañohabitlavabo & " " & FiltroBañohabitwc & " " & FiltrosupletoriaHab & " " & FiltroBañohabitruedas & FiltroBañohabitcruz & " " & FiltroBañohabitducha & "
            " & Filtrocapacidadhab & " " & Filtrotcamahab & " " & Filtrotipohab & " " & Filtrocapaancho & "", conn)

        ' Each parameter is added under the same checkbox condition that produced its fragment,
        ' and nothing changes those boxes in between. As a result, every @name in the text gets a
        ' value and no extra parameter is sent. Changing one of the two conditions without the
        ' other would leave a parameter name in the SQL with no value.
        If CheckBoxsincapa.Checked = False Then
            ' AddWithValue infers the parameter type from the .NET String, so the capacity goes to
            ' the server as text.
            comm.Parameters.AddWithValue("@capacidad", ComboBoxcapa.Text)
        End If
        If CheckBoxIgnoratipocama.Checked = False Then
            ' Convert.ToString turns a Nothing SelectedValue into an empty string, so this
            ' parameter always carries a String value.
            comm.Parameters.AddWithValue("@tipocama", Convert.ToString(ComboBoxHTCres.SelectedValue))
        End If
        If CheckBoxignorathabita.Checked = False Then
            comm.Parameters.AddWithValue("@tipohab", Convert.ToString(ComboBoxHTHres.SelectedValue))
        End If
        If CheckBoxresigancho.Checked = False Then
            comm.Parameters.AddWithValue("@anchocama", ComboBoxresancho.Text)
        End If

        da = New SqlClient.SqlDataAdapter(comm)
        dt = New DataTable

        ' CommandTimeout is in seconds, so the query can run for up to 100 seconds before Fill
        ' throws. The Catch below then reports that error.
        comm.CommandTimeout = 100
        Try
            ' Fill finds the connection already open and leaves it in that state. The Finally
            ' closes it whether Fill succeeds or throws.
            da.Fill(dt)
        Catch ex As Exception
            MsgBox("No se ha podido obtener el filtro de las habitaciones" & vbLf & ex.Message, MsgBoxStyle.Critical)
            ' The cursor is put back to Default before leaving on the error path. The Finally
            ' still runs after this Exit Sub.
            Me.Cursor = Cursors.Default
            Exit Sub
        Finally
            conn.Close()
        End Try
        Dim numerofilas = dt.Rows.Count

        ' Each panel is handled in two passes. This first pass resets every button to the
        ' unselected look: 1-pixel black border, Popup style and an 8-point font. That clears
        ' highlights from a previous click, including when the query returns no rows. Every child
        ' control is cast to Button, so the panel must hold only buttons.
        For Each bt As Button In Panel1arriba1.Controls
            bt.FlatAppearance.BorderSize = 1
            bt.FlatAppearance.BorderColor = Color.Black
            bt.FlatStyle = FlatStyle.Popup
            ' A new Font is built from the current family name and a fixed size. This keeps the
            ' family but forces the size, and a bold or italic style on the old font is not
            ' carried over.
            bt.Font = New Font(bt.Font.Name, 8)
        Next

        ' The second pass compares each returned room number with characters 8 to 10 of each
        ' button's Name, since Mid is 1-based. For example, a name with seven leading characters
        ' followed by 105 matches a row whose trimmed HANUMEROHAB is 105. A room number longer
        ' than three characters can never match.
        For i = 0 To dt.Rows.Count - 1
            For Each bt As Button In Panel1arriba1.Controls
                ' Trim removes padding such as that of a fixed-width column, which would otherwise
                ' make the equality test fail.
                Dim th As String = Convert.ToString(dt.Rows(i)("HANUMEROHAB")).Trim
                Dim tl As String = Mid(bt.Name, 8, 3)

                ' A match gets the selected look: a 3-pixel dark-blue border and a 7-point font.
                ' Flat style is set because FlatAppearance only takes effect under Flat. Exit For
                ' leaves only the button loop, so each row marks at most the first matching button
                ' in this panel before the next row is tried.
                If tl = th Then
                    bt.FlatAppearance.BorderSize = 3
                    bt.FlatAppearance.BorderColor = Color.DarkBlue
                    bt.FlatStyle = FlatStyle.Flat
                    bt.Font = New Font(bt.Font.Name, 7)
                    Exit For
                End If
            Next
        Next


        ' Panel1arriba2 repeats the same reset-then-mark pair. Panels are matched independently
        ' against the same DataTable, so buttons in two panels that share the same three name
        ' characters are both marked.
        For Each bt As Button In Panel1arriba2.Controls
            bt.FlatAppearance.BorderSize = 1
            bt.FlatAppearance.BorderColor = Color.Black
            bt.FlatStyle = FlatStyle.Popup
            bt.Font = New Font(bt.Font.Name, 8)
        Next

        ' The work per panel is rows times buttons, and the row value is converted and trimmed
        ' again for every button it is compared with.
        For i = 0 To dt.Rows.Count - 1
            For Each bt As Button In Panel1arriba2.Controls
                Dim th As String = Convert.ToString(dt.Rows(i)("HANUMEROHAB")).Trim
                Dim tl As String = Mid(bt.Name, 8, 3)

                If tl = th Then
                    bt.FlatAppearance.BorderSize = 3
                    bt.FlatAppearance.BorderColor = Color.DarkBlue
                    bt.FlatStyle = FlatStyle.Flat
                    bt.Font = New Font(bt.Font.Name, 7)
                    Exit For
                End If
            Next
        Next

        ' Panel1dchlat, like every panel here, is reset in full before any of its buttons is
        ' marked. A button whose room is no longer returned therefore loses an earlier highlight.
        For Each bt As Button In Panel1dchlat.Controls
            bt.FlatAppearance.BorderSize = 1
            bt.FlatAppearance.BorderColor = Color.Black
            bt.FlatStyle = FlatStyle.Popup
            bt.Font = New Font(bt.Font.Name, 8)
        Next

        For i = 0 To dt.Rows.Count - 1
            For Each bt As Button In Panel1dchlat.Controls
                Dim th As String = Convert.ToString(dt.Rows(i)("HANUMEROHAB")).Trim
                Dim tl As String = Mid(bt.Name, 8, 3)

                If tl = th Then
                    bt.FlatAppearance.BorderSize = 3
                    bt.FlatAppearance.BorderColor = Color.DarkBlue
                    bt.FlatStyle = FlatStyle.Flat
                    bt.Font = New Font(bt.Font.Name, 7)
                    Exit For
                End If
            Next
        Next

        ' Panel1dchabaj2 and Panel1dchabaj are processed one after the other in the same way; the
        ' panel order does not change the result.
        For Each bt As Button In Panel1dchabaj2.Controls
            bt.FlatAppearance.BorderSize = 1
            bt.FlatAppearance.BorderColor = Color.Black
            bt.FlatStyle = FlatStyle.Popup
            bt.Font = New Font(bt.Font.Name, 8)
        Next

        For i = 0 To dt.Rows.Count - 1
            For Each bt As Button In Panel1dchabaj2.Controls
                Dim th As String = Convert.ToString(dt.Rows(i)("HANUMEROHAB")).Trim
                Dim tl As String = Mid(bt.Name, 8, 3)

                If tl = th Then
                    bt.FlatAppearance.BorderSize = 3
                    bt.FlatAppearance.BorderColor = Color.DarkBlue
                    bt.FlatStyle = FlatStyle.Flat
                    bt.Font = New Font(bt.Font.Name, 7)
                    Exit For
                End If
            Next
        Next

        For Each bt As Button In Panel1dchabaj.Controls
            bt.FlatAppearance.BorderSize = 1
            bt.FlatAppearance.BorderColor = Color.Black
            bt.FlatStyle = FlatStyle.Popup
            bt.Font = New Font(bt.Font.Name, 8)
        Next

        For i = 0 To dt.Rows.Count - 1
            For Each bt As Button In Panel1dchabaj.Controls
                Dim th As String = Convert.ToString(dt.Rows(i)("HANUMEROHAB")).Trim
                Dim tl As String = Mid(bt.Name, 8, 3)

                If tl = th Then
                    bt.FlatAppearance.BorderSize = 3
                    bt.FlatAppearance.BorderColor = Color.DarkBlue
                    bt.FlatStyle = FlatStyle.Flat
                    bt.Font = New Font(bt.Font.Name, 7)
                    Exit For
                End If
            Next
        Next


        ' Panel1izqlat follows the same name-position rule, so its buttons must carry the room
        ' number at characters 8 to 10 to be marked.
        For Each bt As Button In Panel1izqlat.Controls
            bt.FlatAppearance.BorderSize = 1
            bt.FlatAppearance.BorderColor = Color.Black
            bt.FlatStyle = FlatStyle.Popup
            bt.Font = New Font(bt.Font.Name, 8)
        Next

        For i = 0 To dt.Rows.Count - 1
            For Each bt As Button In Panel1izqlat.Controls
                Dim th As String = Convert.ToString(dt.Rows(i)("HANUMEROHAB")).Trim
                Dim tl As String = Mid(bt.Name, 8, 3)

                If tl = th Then
                    bt.FlatAppearance.BorderSize = 3
                    bt.FlatAppearance.BorderColor = Color.DarkBlue
                    bt.FlatStyle = FlatStyle.Flat
                    bt.Font = New Font(bt.Font.Name, 7)
                    Exit For
                End If
            Next
        Next


        For Each bt As Button In Panel1iqzabaj.Controls
            bt.FlatAppearance.BorderSize = 1
            bt.FlatAppearance.BorderColor = Color.Black
            bt.FlatStyle = FlatStyle.Popup
            bt.Font = New Font(bt.Font.Name, 8)
        Next

        For i = 0 To dt.Rows.Count - 1
            For Each bt As Button In Panel1iqzabaj.Controls
                Dim th As String = Convert.ToString(dt.Rows(i)("HANUMEROHAB")).Trim
                Dim tl As String = Mid(bt.Name, 8, 3)

                If tl = th Then
                    bt.FlatAppearance.BorderSize = 3
                    bt.FlatAppearance.BorderColor = Color.DarkBlue
                    bt.FlatStyle = FlatStyle.Flat
                    bt.Font = New Font(bt.Font.Name, 7)
                    Exit For
                End If
            Next
        Next

        ' Panel1iqzabaj2 is the last of the Panel1 group; the query is never re-run between
        ' panels.
        For Each bt As Button In Panel1iqzabaj2.Controls
            bt.FlatAppearance.BorderSize = 1
            bt.FlatAppearance.BorderColor = Color.Black
            bt.FlatStyle = FlatStyle.Popup
            bt.Font = New Font(bt.Font.Name, 8)
        Next

        For i = 0 To dt.Rows.Count - 1
            For Each bt As Button In Panel1iqzabaj2.Controls
                Dim th As String = Convert.ToString(dt.Rows(i)("HANUMEROHAB")).Trim
                Dim tl As String = Mid(bt.Name, 8, 3)

                If tl = th Then
                    bt.FlatAppearance.BorderSize = 3
                    bt.FlatAppearance.BorderColor = Color.DarkBlue
                    bt.FlatStyle = FlatStyle.Flat
                    bt.Font = New Font(bt.Font.Name, 7)
                    Exit For
                End If
            Next
        Next

        ' The Panel2 panels that follow use the same DataTable and the same matching rule as the
        ' Panel1 group.
        For Each bt As Button In Panel2arriba1.Controls
            bt.FlatAppearance.BorderSize = 1
            bt.FlatAppearance.BorderColor = Color.Black
            bt.FlatStyle = FlatStyle.Popup
            bt.Font = New Font(bt.Font.Name, 8)
        Next

        For i = 0 To dt.Rows.Count - 1
            For Each bt As Button In Panel2arriba1.Controls
                Dim th As String = Convert.ToString(dt.Rows(i)("HANUMEROHAB")).Trim
                Dim tl As String = Mid(bt.Name, 8, 3)

                If tl = th Then
                    bt.FlatAppearance.BorderSize = 3
                    bt.FlatAppearance.BorderColor = Color.DarkBlue
                    bt.FlatStyle = FlatStyle.Flat
                    bt.Font = New Font(bt.Font.Name, 7)
                    Exit For
                End If
            Next
        Next


        For Each bt As Button In Panel2arriba2.Controls
            bt.FlatAppearance.BorderSize = 1
            bt.FlatAppearance.BorderColor = Color.Black
            bt.FlatStyle = FlatStyle.Popup
            bt.Font = New Font(bt.Font.Name, 8)
        Next

        For i = 0 To dt.Rows.Count - 1
            For Each bt As Button In Panel2arriba2.Controls
                Dim th As String = Convert.ToString(dt.Rows(i)("HANUMEROHAB")).Trim
                Dim tl As String = Mid(bt.Name, 8, 3)

                If tl = th Then
                    bt.FlatAppearance.BorderSize = 3
                    bt.FlatAppearance.BorderColor = Color.DarkBlue
                    bt.FlatStyle = FlatStyle.Flat
                    bt.Font = New Font(bt.Font.Name, 7)
                    Exit For
                End If
            Next
        Next


        For Each bt As Button In Panel2dchlat.Controls
            bt.FlatAppearance.BorderSize = 1
            bt.FlatAppearance.BorderColor = Color.Black
            bt.FlatStyle = FlatStyle.Popup
            bt.Font = New Font(bt.Font.Name, 8)
        Next

        For i = 0 To dt.Rows.Count - 1
            For Each bt As Button In Panel2dchlat.Controls
                Dim th As String = Convert.ToString(dt.Rows(i)("HANUMEROHAB")).Trim
                Dim tl As String = Mid(bt.Name, 8, 3)

                If tl = th Then
                    bt.FlatAppearance.BorderSize = 3
                    bt.FlatAppearance.BorderColor = Color.DarkBlue
                    bt.FlatStyle = FlatStyle.Flat
                    bt.Font = New Font(bt.Font.Name, 7)
                    Exit For
                End If
            Next
        Next


        For Each bt As Button In Panel2dchabaj.Controls
            bt.FlatAppearance.BorderSize = 1
            bt.FlatAppearance.BorderColor = Color.Black
            bt.FlatStyle = FlatStyle.Popup
            bt.Font = New Font(bt.Font.Name, 8)
        Next

        For i = 0 To dt.Rows.Count - 1
            For Each bt As Button In Panel2dchabaj.Controls
                Dim th As String = Convert.ToString(dt.Rows(i)("HANUMEROHAB")).Trim
                Dim tl As String = Mid(bt.Name, 8, 3)

                If tl = th Then
                    bt.FlatAppearance.BorderSize = 3
                    bt.FlatAppearance.BorderColor = Color.DarkBlue
                    bt.FlatStyle = FlatStyle.Flat
                    bt.Font = New Font(bt.Font.Name, 7)
                    Exit For
                End If
            Next
        Next

        ' Panelbarco1 through Panelbarco4 are treated like the other panels. A button outside
        ' every panel listed in this handler is never reset or marked.
        For Each bt As Button In Panelbarco1.Controls
            bt.FlatAppearance.BorderSize = 1
            bt.FlatAppearance.BorderColor = Color.Black
            bt.FlatStyle = FlatStyle.Popup
            bt.Font = New Font(bt.Font.Name, 8)
        Next

        For i = 0 To dt.Rows.Count - 1
            For Each bt As Button In Panelbarco1.Controls
                Dim th As String = Convert.ToString(dt.Rows(i)("HANUMEROHAB")).Trim
                Dim tl As String = Mid(bt.Name, 8, 3)

                If tl = th Then
                    bt.FlatAppearance.BorderSize = 3
                    bt.FlatAppearance.BorderColor = Color.DarkBlue
                    bt.FlatStyle = FlatStyle.Flat
                    bt.Font = New Font(bt.Font.Name, 7)
                    Exit For
                End If
            Next
        Next

        For Each bt As Button In Panel2izqlat.Controls
            bt.FlatAppearance.BorderSize = 1
            bt.FlatAppearance.BorderColor = Color.Black
            bt.FlatStyle = FlatStyle.Popup
            bt.Font = New Font(bt.Font.Name, 8)
        Next

        For i = 0 To dt.Rows.Count - 1
            For Each bt As Button In Panel2izqlat.Controls
                Dim th As String = Convert.ToString(dt.Rows(i)("HANUMEROHAB")).Trim
                Dim tl As String = Mid(bt.Name, 8, 3)

                If tl = th Then
                    bt.FlatAppearance.BorderSize = 3
                    bt.FlatAppearance.BorderColor = Color.DarkBlue
                    bt.FlatStyle = FlatStyle.Flat
                    bt.Font = New Font(bt.Font.Name, 7)
                    Exit For
                End If
            Next
        Next

        For Each bt As Button In Panel2iqzabaj.Controls
            bt.FlatAppearance.BorderSize = 1
            bt.FlatAppearance.BorderColor = Color.Black
            bt.FlatStyle = FlatStyle.Popup
            bt.Font = New Font(bt.Font.Name, 8)
        Next

        For i = 0 To dt.Rows.Count - 1
            For Each bt As Button In Panel2iqzabaj.Controls
                Dim th As String = Convert.ToString(dt.Rows(i)("HANUMEROHAB")).Trim
                Dim tl As String = Mid(bt.Name, 8, 3)

                If tl = th Then
                    bt.FlatAppearance.BorderSize = 3
                    bt.FlatAppearance.BorderColor = Color.DarkBlue
                    bt.FlatStyle = FlatStyle.Flat
                    bt.Font = New Font(bt.Font.Name, 7)
                    Exit For
                End If
            Next
        Next

        For Each bt As Button In Panelbarco2.Controls
            bt.FlatAppearance.BorderSize = 1
            bt.FlatAppearance.BorderColor = Color.Black
            bt.FlatStyle = FlatStyle.Popup
            bt.Font = New Font(bt.Font.Name, 8)
        Next

        For i = 0 To dt.Rows.Count - 1
            For Each bt As Button In Panelbarco2.Controls
                Dim th As String = Convert.ToString(dt.Rows(i)("HANUMEROHAB")).Trim
                Dim tl As String = Mid(bt.Name, 8, 3)

                If tl = th Then
                    bt.FlatAppearance.BorderSize = 3
                    bt.FlatAppearance.BorderColor = Color.DarkBlue
                    bt.FlatStyle = FlatStyle.Flat
                    bt.Font = New Font(bt.Font.Name, 7)
                    Exit For
                End If
            Next
        Next
        For Each bt As Button In Panelbarco3.Controls
            bt.FlatAppearance.BorderSize = 1
            bt.FlatAppearance.BorderColor = Color.Black
            bt.FlatStyle = FlatStyle.Popup
            bt.Font = New Font(bt.Font.Name, 8)
        Next

        For i = 0 To dt.Rows.Count - 1
            For Each bt As Button In Panelbarco3.Controls
                Dim th As String = Convert.ToString(dt.Rows(i)("HANUMEROHAB")).Trim
                Dim tl As String = Mid(bt.Name, 8, 3)

                If tl = th Then
                    bt.FlatAppearance.BorderSize = 3
                    bt.FlatAppearance.BorderColor = Color.DarkBlue
                    bt.FlatStyle = FlatStyle.Flat
                    bt.Font = New Font(bt.Font.Name, 7)
                    Exit For
                End If
            Next
        Next

        ' Panelbarco4 is the last panel repainted; an empty result leaves every listed panel in
        ' the unselected look.
        For Each bt As Button In Panelbarco4.Controls
            bt.FlatAppearance.BorderSize = 1
            bt.FlatAppearance.BorderColor = Color.Black
            bt.FlatStyle = FlatStyle.Popup
            bt.Font = New Font(bt.Font.Name, 8)
        Next

        For i = 0 To dt.Rows.Count - 1
            For Each bt As Button In Panelbarco4.Controls
                Dim th As String = Convert.ToString(dt.Rows(i)("HANUMEROHAB")).Trim
                Dim tl As String = Mid(bt.Name, 8, 3)

                If tl = th Then
                    bt.FlatAppearance.BorderSize = 3
                    bt.FlatAppearance.BorderColor = Color.DarkBlue
                    bt.FlatStyle = FlatStyle.Flat
                    bt.Font = New Font(bt.Font.Name, 7)
                    Exit For
                End If
            Next
        Next
        ' The connection was already closed in the Finally, and calling Close on a closed
        ' SqlConnection has no further effect.
        conn.Close()
    End Sub
End Class
