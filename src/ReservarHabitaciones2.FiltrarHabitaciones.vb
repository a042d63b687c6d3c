' Filters the hotel room map on this form. When the picture box is clicked, the reform and
' bathroom check boxes become extra conditions on a query over the habitaciones table, and each
' room button whose name carries a returned room number gets a thick dark blue border. A single
' click handler does all the work in order: check and normalise the check boxes, build the SQL
' text, open a connection from LasVariables.CadenaConexionPrivaviaH, fill a DataTable, then
' restyle the buttons panel by panel. The panels share nothing but the DataTable. Each panel is
' reset to the plain style before its matches are highlighted, so a new filter fully replaces the
' previous one.
Imports System.Net.Mime.MediaTypeNames
Imports System.Windows.Forms
Imports System.Windows.Forms.Control

Partial Public Class ReservarHabitaciones2
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Runs the whole filter. Two message boxes stop it early when a check box group has nothing
    ''' selected. A failed connection or query also exits before any button is touched, so in all
    ''' these cases the map keeps its previous highlighting.
    ''' </summary>
    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click
        ' At least one of the three reform options must be ticked. With none ticked, the user is
        ' told and the handler ends without querying.
        If CheckBoxresreforma.Checked = False And CheckBoxressinrefor.Checked = False And CheckBoxresignoraref.Checked = False Then
            MsgBox("Selecciona que tipo de reforma quieres ver")

        Else
            ' Ticking both "reformed" and "not reformed" is read as wanting either. The two are
            ' cleared and the ignore option is ticked instead, which the user sees on the form.
            If CheckBoxresreforma.Checked = True And CheckBoxressinrefor.Checked = True Then
                CheckBoxresreforma.Checked = False
                CheckBoxressinrefor.Checked = False
                CheckBoxresignoraref.Checked = True
            End If

            Dim ConsultaReforma As String = ""
            ' Ignore wins whenever it is ticked, even together with one of the others. With ignore
            ' off, validation guarantees one of the other two is ticked, so the Else branch means
            ' "not reformed". Example: reformed ticked gives " and HAREFORMADO = 'S'"; ignore
            ' ticked leaves ConsultaReforma empty and adds no condition.
            If CheckBoxresignoraref.Checked = False Then
                If CheckBoxresreforma.Checked = True Then
                    ConsultaReforma = " and HAREFORMADO = 'S'"
                Else
                    ConsultaReforma = " and HAREFORMADO = 'N'"
                End If
            End If
            ' The bathroom group needs at least one of its six boxes: the four fixtures, ignore,
            ' or only-without-bathroom. Otherwise the user is told and nothing is queried.
            If Not CheckBoxresbañera.Checked = True And Not CheckBoxresducha.Checked = True And Not CheckBoxreslavabo.Checked = True And Not CheckBoxresWC.Checked = True And CheckBoxresignorabaño.Checked = False And CheckBoxressolosinbaño.Checked = False Then
                MsgBox("Selecciona que tipo de baños quieres ver")
            Else
                ' Ticking all four fixtures is treated as no bathroom filter. The fixtures are
                ' cleared, ignore is ticked and only-without-bathroom is cleared, so rooms are
                ' shown regardless of fixtures.
                If CheckBoxresbañera.Checked = True And CheckBoxresducha.Checked = True And CheckBoxreslavabo.Checked = True And CheckBoxresWC.Checked = True Then
                    CheckBoxresbañera.Checked = False
                    CheckBoxresducha.Checked = False
                    CheckBoxreslavabo.Checked = False
                    CheckBoxresWC.Checked = False
                    CheckBoxresignorabaño.Checked = True
                    CheckBoxressolosinbaño.Checked = False
                End If

                ' There is one fragment per fixture, each either empty or a complete " and COLUMN
                ' = value" condition, so they can be appended to the WHERE clause in any order.
                ' ConsultaBaño holds the bath, ConsultaBaño1 the washbasin, ConsultaBaño2 the
                ' shower and ConsultaBaño3 the WC.
                Dim ConsultaBaño As String = ""
                Dim ConsultaBaño1 As String = ""
                Dim ConsultaBaño2 As String = ""
                Dim ConsultaBaño3 As String = ""
                Dim CUANTOSBAÑOS As Integer = 0
                ' A ticked fixture becomes an 'S' requirement, while an unticked one adds nothing
                ' rather than requiring 'N'. Example: bath and WC ticked give " and HABANO = 'S'"
                ' and " and HAWC = 'S'", so a room that also has a shower still matches.
                If CheckBoxresignorabaño.Checked = False And CheckBoxressolosinbaño.Checked = False Then
                    If CheckBoxresbañera.Checked = True Then
                        ConsultaBaño = " and HABANO = 'S'"
                    Else
                        ConsultaBaño = ""
                    End If
                    If CheckBoxresducha.Checked = True Then
                        ConsultaBaño2 = " and HADUCHA = 'S'"
                    Else
                        ConsultaBaño2 = ""
                    End If
                    If CheckBoxreslavabo.Checked = True Then
                        ConsultaBaño1 = " and HALAVABO = 'S'"
                    Else
                        ConsultaBaño1 = ""
                    End If

                    If CheckBoxresWC.Checked = True Then
                        ConsultaBaño3 = " and HAWC = 'S'"
                    Else
                        ConsultaBaño3 = ""
                    End If
                End If

                ' Ignore clears every fixture condition. This runs before the
                ' only-without-bathroom step, so if both boxes are ticked, that later step
                ' decides.
                If CheckBoxresignorabaño.Checked = True Then
                    ConsultaBaño = ""
                    ConsultaBaño1 = ""
                    ConsultaBaño2 = ""
                    ConsultaBaño3 = ""
                End If

                ' Only-without-bathroom overrides everything above by requiring 'N' in all four
                ' fixture columns, so a room with any one fixture is excluded.
                If CheckBoxressolosinbaño.Checked = True Then
                    ConsultaBaño = " and HABANO = 'N'"
                    ConsultaBaño2 = " and HADUCHA = 'N'"
                    ConsultaBaño1 = " and HALAVABO = 'N'"
                    ConsultaBaño3 = " and HAWC = 'N'"
                End If


                ' A failure to open the connection is swallowed here. It is detected through the
                ' State check below instead of through the exception.
                Dim ConexionPrivaviaH As New SqlClient.SqlConnection(LasVariables.CadenaConexionPrivaviaH)
                Try
                    ConexionPrivaviaH.Open()
                Catch ex As Exception
                End Try
                ' Any state other than Open ends the handler with an error message, before the
                ' query is built or any button is restyled.
                If ConexionPrivaviaH.State = ConnectionState.Open Then
                Else
                    MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical)
                    Exit Sub
                End If

                ' The SQL is plain concatenation of the literal fragments chosen above, separated
                ' by spaces. Empty fragments leave only extra spaces, which SQL ignores. Example:
                ' reformed plus shower gives HATIPOESTACIA = 1, then " and HAREFORMADO = 'S'",
                ' then " and HADUCHA = 'S'".
                Dim Comando As New SqlClient.SqlCommand(
"select * from habitaciones
            where HATIPOESTACIA = 1 " & ConsultaReforma & " " & ConsultaBaño & " " & ConsultaBaño1 & " " & ConsultaBaño3 & " " & ConsultaBaño2 & "", ConexionPrivaviaH)


                Dim Adaptador As New SqlClient.SqlDataAdapter(Comando)
                Dim Datos As New DataTable
                ' The timeout is in seconds, so the query may run for up to 100 seconds before
                ' Fill throws.
                Comando.CommandTimeout = 100
                ' Fill runs the query on the connection already opened. On any failure the error
                ' text is shown, the cursor is reset and the connection is closed before leaving,
                ' and no panel is changed.
                Try
                    Adaptador.Fill(Datos)

                Catch ex As Exception
                    MsgBox("No se ha podido obtener el filtro de las habitaciones" & vbLf & ex.Message, MsgBoxStyle.Critical)
                    Me.Cursor = Cursors.Default
                    ConexionPrivaviaH.Close()
                    Exit Sub
                End Try
                Dim numeroRegistros As Integer = Datos.Rows.Count

                ' Every panel goes through the same two steps, starting with a reset of each
                ' button to the plain look: 1-pixel black border, Popup style and an 8-point font.
                ' Each child control of the panel must be a Button, because the For Each casts
                ' every one. Rebuilding the font from its name and size alone gives it the regular
                ' style.
                For Each boton As Button In Panel1arriba1.Controls
                    boton.FlatAppearance.BorderSize = 1
                    boton.FlatAppearance.BorderColor = Color.Black
                    boton.FlatStyle = FlatStyle.Popup
                    boton.Font = New Font(boton.Font.Name, 8)
                Next
                ' Next, for each returned row, the panel's buttons are scanned for the one whose
                ' name holds that room number, and only that button is marked.
                For i As Integer = 0 To Datos.Rows.Count - 1
                    For Each boton As Button In Panel1arriba1.Controls
                        Dim HABITACION As String = Convert.ToString(Datos.Rows(i).Item("HANUMEROHAB")).Trim
                        ' The room number is read from the button's Name, characters 8 to 10
                        ' counted from 1. Example: a ten-character name ending in 101 gives "101",
                        ' which matches a HANUMEROHAB of "101" or "101  " once trimmed. A room
                        ' number longer than three characters can never match here, and a name
                        ' shorter than eight characters yields an empty string.
                        Dim HABITACION1 As String = Mid(boton.Name, 8, 3)
                        ' A match gets a 3-pixel dark blue border, Flat style and a 7-point font.
                        ' This look is what the reset at the start of the next click undoes.
                        If HABITACION1 = HABITACION Then
                            boton.FlatAppearance.BorderSize = 3
                            boton.FlatAppearance.BorderColor = Color.DarkBlue
                            boton.FlatStyle = FlatStyle.Flat
                            boton.Font = New Font(boton.Font.Name, 7)
                            ' Leaving the button scan after the first match moves on to the next
                            ' row. If two buttons in one panel share the same three characters,
                            ' only the first in the panel's control order is marked.
                            Exit For
                        End If
                    Next
                Next

                ' Panel1arriba2 gets the same reset and highlight. The scan costs rows times
                ' buttons, so the work grows with both the result size and the panel size.
                For Each boton As Button In Panel1arriba2.Controls
                    boton.FlatAppearance.BorderSize = 1
                    boton.FlatAppearance.BorderColor = Color.Black
                    boton.FlatStyle = FlatStyle.Popup
                    boton.Font = New Font(boton.Font.Name, 8)
                Next
                For i As Integer = 0 To Datos.Rows.Count - 1
                    For Each boton As Button In Panel1arriba2.Controls
                        Dim HABITACION As String = Convert.ToString(Datos.Rows(i).Item("HANUMEROHAB")).Trim
                        Dim HABITACION1 As String = Mid(boton.Name, 8, 3)
                        If HABITACION1 = HABITACION Then
                            boton.FlatAppearance.BorderSize = 3
                            boton.FlatAppearance.BorderColor = Color.DarkBlue
                            boton.FlatStyle = FlatStyle.Flat
                            boton.Font = New Font(boton.Font.Name, 7)
                            Exit For
                        End If
                    Next
                Next

                ' Each panel is checked against every row on its own, so a room number that
                ' appears on buttons in several panels is highlighted in each of them.
                For Each boton As Button In Panel1dchlat.Controls
                    boton.FlatAppearance.BorderSize = 1
                    boton.FlatAppearance.BorderColor = Color.Black
                    boton.FlatStyle = FlatStyle.Popup
                    boton.Font = New Font(boton.Font.Name, 8)
                Next
                For i As Integer = 0 To Datos.Rows.Count - 1
                    For Each boton As Button In Panel1dchlat.Controls
                        Dim HABITACION As String = Convert.ToString(Datos.Rows(i).Item("HANUMEROHAB")).Trim
                        Dim HABITACION1 As String = Mid(boton.Name, 8, 3)
                        If HABITACION1 = HABITACION Then
                            boton.FlatAppearance.BorderSize = 3
                            boton.FlatAppearance.BorderColor = Color.DarkBlue
                            boton.FlatStyle = FlatStyle.Flat
                            boton.Font = New Font(boton.Font.Name, 7)
                            Exit For
                        End If
                    Next
                Next
                ' A row whose number matches no button in this panel leaves the panel in the plain
                ' style set just before.
                For Each boton As Button In Panel1dchabaj2.Controls
                    boton.FlatAppearance.BorderSize = 1
                    boton.FlatAppearance.BorderColor = Color.Black
                    boton.FlatStyle = FlatStyle.Popup
                    boton.Font = New Font(boton.Font.Name, 8)
                Next
                For i As Integer = 0 To Datos.Rows.Count - 1
                    For Each boton As Button In Panel1dchabaj2.Controls
                        Dim HABITACION As String = Convert.ToString(Datos.Rows(i).Item("HANUMEROHAB")).Trim
                        Dim HABITACION1 As String = Mid(boton.Name, 8, 3)
                        If HABITACION1 = HABITACION Then
                            boton.FlatAppearance.BorderSize = 3
                            boton.FlatAppearance.BorderColor = Color.DarkBlue
                            boton.FlatStyle = FlatStyle.Flat
                            boton.Font = New Font(boton.Font.Name, 7)
                            Exit For
                        End If
                    Next
                Next
                ' An empty result still runs the reset loop, so a filter with no matching rooms
                ' shows every button in this panel plain.
                For Each boton As Button In Panel1dchabaj.Controls
                    boton.FlatAppearance.BorderSize = 1
                    boton.FlatAppearance.BorderColor = Color.Black
                    boton.FlatStyle = FlatStyle.Popup
                    boton.Font = New Font(boton.Font.Name, 8)
                Next
                For i As Integer = 0 To Datos.Rows.Count - 1
                    For Each boton As Button In Panel1dchabaj.Controls
                        Dim HABITACION As String = Convert.ToString(Datos.Rows(i).Item("HANUMEROHAB")).Trim
                        Dim HABITACION1 As String = Mid(boton.Name, 8, 3)
                        If HABITACION1 = HABITACION Then
                            boton.FlatAppearance.BorderSize = 3
                            boton.FlatAppearance.BorderColor = Color.DarkBlue
                            boton.FlatStyle = FlatStyle.Flat
                            boton.Font = New Font(boton.Font.Name, 7)
                            Exit For
                        End If
                    Next
                Next

                ' Panel1izqlat follows the same reset-then-highlight pattern. A button keeps the
                ' highlight only if some row matches it in this pass.
                For Each boton As Button In Panel1izqlat.Controls
                    boton.FlatAppearance.BorderSize = 1
                    boton.FlatAppearance.BorderColor = Color.Black
                    boton.FlatStyle = FlatStyle.Popup
                    boton.Font = New Font(boton.Font.Name, 8)
                Next
                For i As Integer = 0 To Datos.Rows.Count - 1
                    For Each boton As Button In Panel1izqlat.Controls
                        Dim HABITACION As String = Convert.ToString(Datos.Rows(i).Item("HANUMEROHAB")).Trim
                        Dim HABITACION1 As String = Mid(boton.Name, 8, 3)
                        If HABITACION1 = HABITACION Then
                            boton.FlatAppearance.BorderSize = 3
                            boton.FlatAppearance.BorderColor = Color.DarkBlue
                            boton.FlatStyle = FlatStyle.Flat
                            boton.Font = New Font(boton.Font.Name, 7)
                            Exit For
                        End If
                    Next
                Next
                ' Panel1iqzabaj uses the same name slice and trimmed room number as every other
                ' panel.
                For Each boton As Button In Panel1iqzabaj.Controls
                    boton.FlatAppearance.BorderSize = 1
                    boton.FlatAppearance.BorderColor = Color.Black
                    boton.FlatStyle = FlatStyle.Popup
                    boton.Font = New Font(boton.Font.Name, 8)
                Next
                For i As Integer = 0 To Datos.Rows.Count - 1
                    For Each boton As Button In Panel1iqzabaj.Controls
                        Dim HABITACION As String = Convert.ToString(Datos.Rows(i).Item("HANUMEROHAB")).Trim
                        Dim HABITACION1 As String = Mid(boton.Name, 8, 3)
                        If HABITACION1 = HABITACION Then
                            boton.FlatAppearance.BorderSize = 3
                            boton.FlatAppearance.BorderColor = Color.DarkBlue
                            boton.FlatStyle = FlatStyle.Flat
                            boton.Font = New Font(boton.Font.Name, 7)
                            Exit For
                        End If
                    Next
                Next
                ' Panel1iqzabaj2 comes next. Processing order has no effect on the result, since
                ' no panel reads another panel's buttons.
                For Each boton As Button In Panel1iqzabaj2.Controls
                    boton.FlatAppearance.BorderSize = 1
                    boton.FlatAppearance.BorderColor = Color.Black
                    boton.FlatStyle = FlatStyle.Popup
                    boton.Font = New Font(boton.Font.Name, 8)
                Next
                For i As Integer = 0 To Datos.Rows.Count - 1
                    For Each boton As Button In Panel1iqzabaj2.Controls
                        Dim HABITACION As String = Convert.ToString(Datos.Rows(i).Item("HANUMEROHAB")).Trim
                        Dim HABITACION1 As String = Mid(boton.Name, 8, 3)
                        If HABITACION1 = HABITACION Then
                            boton.FlatAppearance.BorderSize = 3
                            boton.FlatAppearance.BorderColor = Color.DarkBlue
                            boton.FlatStyle = FlatStyle.Flat
                            boton.Font = New Font(boton.Font.Name, 7)
                            Exit For
                        End If
                    Next
                Next


                ' The panels whose names start with Panel2 use the identical pair of loops. The
                ' DataTable is only read, so every panel sees the same rows.
                For Each boton As Button In Panel2arriba1.Controls
                    boton.FlatAppearance.BorderSize = 1
                    boton.FlatAppearance.BorderColor = Color.Black
                    boton.FlatStyle = FlatStyle.Popup
                    boton.Font = New Font(boton.Font.Name, 8)
                Next
                For i As Integer = 0 To Datos.Rows.Count - 1
                    For Each boton As Button In Panel2arriba1.Controls
                        Dim HABITACION As String = Convert.ToString(Datos.Rows(i).Item("HANUMEROHAB")).Trim
                        Dim HABITACION1 As String = Mid(boton.Name, 8, 3)
                        If HABITACION1 = HABITACION Then
                            boton.FlatAppearance.BorderSize = 3
                            boton.FlatAppearance.BorderColor = Color.DarkBlue
                            boton.FlatStyle = FlatStyle.Flat
                            boton.Font = New Font(boton.Font.Name, 7)
                            Exit For
                        End If
                    Next
                Next

                ' For Panel2arriba2, HANUMEROHAB goes through Convert.ToString before trimming, so
                ' the column may hold text or a number and is compared as text.
                For Each boton As Button In Panel2arriba2.Controls
                    boton.FlatAppearance.BorderSize = 1
                    boton.FlatAppearance.BorderColor = Color.Black
                    boton.FlatStyle = FlatStyle.Popup
                    boton.Font = New Font(boton.Font.Name, 8)
                Next
                For i As Integer = 0 To Datos.Rows.Count - 1
                    For Each boton As Button In Panel2arriba2.Controls
                        Dim HABITACION As String = Convert.ToString(Datos.Rows(i).Item("HANUMEROHAB")).Trim
                        Dim HABITACION1 As String = Mid(boton.Name, 8, 3)
                        If HABITACION1 = HABITACION Then
                            boton.FlatAppearance.BorderSize = 3
                            boton.FlatAppearance.BorderColor = Color.DarkBlue
                            boton.FlatStyle = FlatStyle.Flat
                            boton.Font = New Font(boton.Font.Name, 7)
                            Exit For
                        End If
                    Next
                Next

                ' Panel2dchlat is reset first, so a button highlighted by an earlier click but not
                ' returned now goes back to Popup style with an 8-point font.
                For Each boton As Button In Panel2dchlat.Controls
                    boton.FlatAppearance.BorderSize = 1
                    boton.FlatAppearance.BorderColor = Color.Black
                    boton.FlatStyle = FlatStyle.Popup
                    boton.Font = New Font(boton.Font.Name, 8)
                Next
                For i As Integer = 0 To Datos.Rows.Count - 1
                    For Each boton As Button In Panel2dchlat.Controls
                        Dim HABITACION As String = Convert.ToString(Datos.Rows(i).Item("HANUMEROHAB")).Trim
                        Dim HABITACION1 As String = Mid(boton.Name, 8, 3)
                        If HABITACION1 = HABITACION Then
                            boton.FlatAppearance.BorderSize = 3
                            boton.FlatAppearance.BorderColor = Color.DarkBlue
                            boton.FlatStyle = FlatStyle.Flat
                            boton.Font = New Font(boton.Font.Name, 7)
                            Exit For
                        End If
                    Next
                Next
                ' Panel2dchabaj gets the same reset and per-row scan.
                For Each boton As Button In Panel2dchabaj.Controls
                    boton.FlatAppearance.BorderSize = 1
                    boton.FlatAppearance.BorderColor = Color.Black
                    boton.FlatStyle = FlatStyle.Popup
                    boton.Font = New Font(boton.Font.Name, 8)
                Next
                For i As Integer = 0 To Datos.Rows.Count - 1
                    For Each boton As Button In Panel2dchabaj.Controls
                        Dim HABITACION As String = Convert.ToString(Datos.Rows(i).Item("HANUMEROHAB")).Trim
                        Dim HABITACION1 As String = Mid(boton.Name, 8, 3)
                        If HABITACION1 = HABITACION Then
                            boton.FlatAppearance.BorderSize = 3
                            boton.FlatAppearance.BorderColor = Color.DarkBlue
                            boton.FlatStyle = FlatStyle.Flat
                            boton.Font = New Font(boton.Font.Name, 7)
                            Exit For
                        End If
                    Next
                Next


                ' Panelbarco1 starts the barco panels. Their buttons also need the room number at
                ' characters 8 to 10 of their names to be highlighted.
                For Each boton As Button In Panelbarco1.Controls
                    boton.FlatAppearance.BorderSize = 1
                    boton.FlatAppearance.BorderColor = Color.Black
                    boton.FlatStyle = FlatStyle.Popup
                    boton.Font = New Font(boton.Font.Name, 8)
                Next
                For i As Integer = 0 To Datos.Rows.Count - 1
                    For Each boton As Button In Panelbarco1.Controls
                        Dim HABITACION As String = Convert.ToString(Datos.Rows(i).Item("HANUMEROHAB")).Trim
                        Dim HABITACION1 As String = Mid(boton.Name, 8, 3)
                        If HABITACION1 = HABITACION Then
                            boton.FlatAppearance.BorderSize = 3
                            boton.FlatAppearance.BorderColor = Color.DarkBlue
                            boton.FlatStyle = FlatStyle.Flat
                            boton.Font = New Font(boton.Font.Name, 7)
                            Exit For
                        End If
                    Next
                Next
                ' Panel2izqlat is handled between the barco panels. The order does not matter,
                ' since each panel's pass is self-contained.
                For Each boton As Button In Panel2izqlat.Controls
                    boton.FlatAppearance.BorderSize = 1
                    boton.FlatAppearance.BorderColor = Color.Black
                    boton.FlatStyle = FlatStyle.Popup
                    boton.Font = New Font(boton.Font.Name, 8)
                Next
                For i As Integer = 0 To Datos.Rows.Count - 1
                    For Each boton As Button In Panel2izqlat.Controls
                        Dim HABITACION As String = Convert.ToString(Datos.Rows(i).Item("HANUMEROHAB")).Trim
                        Dim HABITACION1 As String = Mid(boton.Name, 8, 3)
                        If HABITACION1 = HABITACION Then
                            boton.FlatAppearance.BorderSize = 3
                            boton.FlatAppearance.BorderColor = Color.DarkBlue
                            boton.FlatStyle = FlatStyle.Flat
                            boton.Font = New Font(boton.Font.Name, 7)
                            Exit For
                        End If
                    Next
                Next

                ' For Panel2iqzabaj, the room number is recomputed for every button inside the
                ' inner loop, though it depends only on the row.
                For Each boton As Button In Panel2iqzabaj.Controls
                    boton.FlatAppearance.BorderSize = 1
                    boton.FlatAppearance.BorderColor = Color.Black
                    boton.FlatStyle = FlatStyle.Popup
                    boton.Font = New Font(boton.Font.Name, 8)
                Next
                For i As Integer = 0 To Datos.Rows.Count - 1
                    For Each boton As Button In Panel2iqzabaj.Controls
                        Dim HABITACION As String = Convert.ToString(Datos.Rows(i).Item("HANUMEROHAB")).Trim
                        Dim HABITACION1 As String = Mid(boton.Name, 8, 3)
                        If HABITACION1 = HABITACION Then
                            boton.FlatAppearance.BorderSize = 3
                            boton.FlatAppearance.BorderColor = Color.DarkBlue
                            boton.FlatStyle = FlatStyle.Flat
                            boton.Font = New Font(boton.Font.Name, 7)
                            Exit For
                        End If
                    Next
                Next


                ' Panelbarco2 repeats the same two loops against the same rows.
                For Each boton As Button In Panelbarco2.Controls
                    boton.FlatAppearance.BorderSize = 1
                    boton.FlatAppearance.BorderColor = Color.Black
                    boton.FlatStyle = FlatStyle.Popup
                    boton.Font = New Font(boton.Font.Name, 8)
                Next
                For i As Integer = 0 To Datos.Rows.Count - 1
                    For Each boton As Button In Panelbarco2.Controls
                        Dim HABITACION As String = Convert.ToString(Datos.Rows(i).Item("HANUMEROHAB")).Trim
                        Dim HABITACION1 As String = Mid(boton.Name, 8, 3)
                        If HABITACION1 = HABITACION Then
                            boton.FlatAppearance.BorderSize = 3
                            boton.FlatAppearance.BorderColor = Color.DarkBlue
                            boton.FlatStyle = FlatStyle.Flat
                            boton.Font = New Font(boton.Font.Name, 7)
                            Exit For
                        End If
                    Next
                Next
                ' Panelbarco3 likewise resets all its buttons, then marks those whose name slice
                ' equals a returned room number.
                For Each boton As Button In Panelbarco3.Controls
                    boton.FlatAppearance.BorderSize = 1
                    boton.FlatAppearance.BorderColor = Color.Black
                    boton.FlatStyle = FlatStyle.Popup
                    boton.Font = New Font(boton.Font.Name, 8)
                Next
                For i As Integer = 0 To Datos.Rows.Count - 1
                    For Each boton As Button In Panelbarco3.Controls
                        Dim HABITACION As String = Convert.ToString(Datos.Rows(i).Item("HANUMEROHAB")).Trim
                        Dim HABITACION1 As String = Mid(boton.Name, 8, 3)
                        If HABITACION1 = HABITACION Then
                            boton.FlatAppearance.BorderSize = 3
                            boton.FlatAppearance.BorderColor = Color.DarkBlue
                            boton.FlatStyle = FlatStyle.Flat
                            boton.Font = New Font(boton.Font.Name, 7)
                            Exit For
                        End If
                    Next
                Next
                ' Panelbarco4 is the last panel restyled before the connection is released.
                For Each boton As Button In Panelbarco4.Controls
                    boton.FlatAppearance.BorderSize = 1
                    boton.FlatAppearance.BorderColor = Color.Black
                    boton.FlatStyle = FlatStyle.Popup
                    boton.Font = New Font(boton.Font.Name, 8)
                Next
                For i As Integer = 0 To Datos.Rows.Count - 1
                    For Each boton As Button In Panelbarco4.Controls
                        Dim HABITACION As String = Convert.ToString(Datos.Rows(i).Item("HANUMEROHAB")).Trim
                        Dim HABITACION1 As String = Mid(boton.Name, 8, 3)
                        If HABITACION1 = HABITACION Then
                            boton.FlatAppearance.BorderSize = 3
                            boton.FlatAppearance.BorderColor = Color.DarkBlue
                            boton.FlatStyle = FlatStyle.Flat
                            boton.Font = New Font(boton.Font.Name, 7)
                            Exit For
                        End If
                    Next
                Next

                ' The connection is closed only after every panel has been restyled on this path.
                ConexionPrivaviaH.Close()


            End If
        End If
    End Sub
End Class
