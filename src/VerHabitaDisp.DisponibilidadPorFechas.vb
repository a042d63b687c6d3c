Imports System.Data.SqlClient
Partial Public Class VerHabitaDisp
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads every room and colours its button on the floor plan by state. It then marks the rooms
    ''' booked in the chosen range in red, disables their check boxes, and shows the guest capacity
    ''' taken and still free.
    ''' </summary>
    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click
        ' FechaFinal is computed once and then bound as @FechaFinal to both the booking-detail
        ' query and the PAX query, so both see exactly the same upper bound. If the end picker
        ' shows the same day as the start picker, FechaFinal falls one day before Periodoinicial.
        ' The third between test, which uses the range as its bounds, then matches nothing, and
        ' only details spanning one of those two days are found.
        Dim FechaFinal As String
        ' Periodoinicial is the first day of the range and is included in the tests. It is bound
        ' as @PeriodoInicial to the same two queries as FechaFinal.
        Dim Periodoinicial As String

        ' The end picker's date minus one day is used, so the range tested runs from the start day
        ' up to the day before the end day. Both dates are written as yyyyMMdd text holding the
        ' date part only, whatever the current culture.
        FechaFinal = DateAdd("d", -1, DateTimePickerNRFINhd.Value).ToString("yyyyMMdd", System.Globalization.CultureInfo.InvariantCulture)
        Periodoinicial = DateTimePickerNRINIhd.Value.ToString("yyyyMMdd", System.Globalization.CultureInfo.InvariantCulture)

        ' One connection serves all three queries and is closed at the end on the normal path.
        Dim ConexionHotel As New SqlConnection(CadenaConexionPrivaviaH)
        ' Only SqlException is caught around Open. Any other exception type raised by Open leaves
        ' the handler at once, without the message box below.
        Try
            ConexionHotel.Open()
        Catch ex As SqlException
        End Try
        ' The connection state, not the caught exception, decides whether to go on. When Open
        ' failed, the handler returns before any query runs. The floor plan colours, the check
        ' boxes and the PAX labels then keep whatever an earlier click left on them.
        If ConexionHotel.State = ConnectionState.Open Then
        Else
            MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' These three variables serve only the room-list query. The booking details later get
        ' their own command, adapter and table, so each result set keeps its own rows.
        Dim SqlCommand3 As SqlCommand
        Dim SqlDataAdapter3 As SqlDataAdapter
        Dim DataTable3 As DataTable

        ' The inner joins leave out any room whose bed type, room type, heating or state has no
        ' matching lookup row. Such rooms get no colour. Rows are ordered by room number.
        SqlCommand3 = New SqlCommand("SELECT HAID,HANUMEROHAB,HANOMBRE,HATIPOHABITACION,HATIPOESTACIA,HAIDCALEFACCION,HAESTADO,HAIMAGEN1,
            HAIMAGEN2,HAIMAGEN3,HAIDCAMA,HAHABIZQ,HAHABDCHA,HAHABENFRENTE,HAPRECIO,HABANO,HALAVABO,HADUCHA,HAWC,HAREFORMADO,HACAPACIDAD,
            HAANCHOCAMA,HAVISTACRUZ,HASISUPLETORIA,
            HASILLARUEDAS,HAPLANTA,TCNOMBRECAMA,CHNOMBRE,CFNOMBRE,TEHESTADO,HAPANEL
            FROM HABITACIONES 
            inner join TIPOCAMA on HAIDCAMA = TCID
            inner join TIPOHABITACION on HATIPOHABITACION = CHID
            inner join CALEFACCION on HAIDCALEFACCION = CFID
            inner join TIPOESTADO on HAESTADO = TEHID
            order by HANUMEROHAB", ConexionHotel)


        ' The connection is already open, so Fill leaves it open for the next two queries.
        SqlDataAdapter3 = New SqlDataAdapter(SqlCommand3)
        ' A new DataTable on each click means rows from an earlier click are never mixed in. The
        ' array and both counters below are rebuilt from this table alone.
        DataTable3 = New DataTable
        ' CommandTimeout is in seconds and applies to the Fill below. It raises the SqlClient
        ' default of 30 seconds to 100 for this query.
        SqlCommand3.CommandTimeout = 100

        Try
            ' The adapter adds one row per room that passes the joins, in room-number order, so
            ' array row l below is the l-th room in that order.
            SqlDataAdapter3.Fill(DataTable3)
        Catch ex As Exception
            ' On failure nothing is coloured and the handler leaves at once.
            MsgBox("No se ha podido obtener las habitaciones disponibles" + vbLf + ex.Message, MsgBoxStyle.Critical)
            ' The connection is closed here because Exit Sub skips the Close at the end of the
            ' handler. The same close, cursor reset and exit are repeated in the two later failure
            ' branches.
            ConexionHotel.Close()
            ' Resetting the cursor leaves the form with the default pointer once the error message
            ' has been dismissed.
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try
        ' Both counters hold the number of rooms loaded by this query.
        cuantashabitaciones = DataTable3.Rows.Count
        ' With no rooms returned, both counters are 0. The ReDim below still makes a single row,
        ' and the copy loop runs zero times.
        cuantasHabitaHay = DataTable3.Rows.Count
        ' VB array bounds are inclusive upper bounds, so this gives one row more than there are
        ' rooms and 31 columns. For example, 40 rooms give rows 0 to 40. Column indexes follow the
        ' order of the SELECT list.
        ReDim miArrayHabitaciones(cuantashabitaciones, 30)
        ' Only columns 1, 6 and 25 are read in this handler. The rest are copied so that the array
        ' mirrors the query row.
        For l = 0 To DataTable3.Rows.Count - 1
            ' Each cell stores the Object returned by Item, so a NULL column is kept as
            ' DBNull.Value rather than converted. Item looks columns up by name and throws if a
            ' name is not in the SELECT list, so a column renamed in the query must be renamed
            ' here too.
            miArrayHabitaciones(l, 0) = DataTable3.Rows(l).Item("HAID")
            ' Column 1 is the value every button name is matched against in the colouring pass.
            ' For example, a room with HANUMEROHAB 105 is found by a button named Buttonh105.
            miArrayHabitaciones(l, 1) = DataTable3.Rows(l).Item("HANUMEROHAB")
            miArrayHabitaciones(l, 2) = DataTable3.Rows(l).Item("HANOMBRE")
            miArrayHabitaciones(l, 3) = DataTable3.Rows(l).Item("HATIPOHABITACION")
            miArrayHabitaciones(l, 4) = DataTable3.Rows(l).Item("HATIPOESTACIA")
            miArrayHabitaciones(l, 5) = DataTable3.Rows(l).Item("HAIDCALEFACCION")
            miArrayHabitaciones(l, 6) = DataTable3.Rows(l).Item("HAESTADO")
            miArrayHabitaciones(l, 7) = DataTable3.Rows(l).Item("HAIMAGEN1")
            miArrayHabitaciones(l, 8) = DataTable3.Rows(l).Item("HAIMAGEN2")
            miArrayHabitaciones(l, 9) = DataTable3.Rows(l).Item("HAIMAGEN3")
            miArrayHabitaciones(l, 10) = DataTable3.Rows(l).Item("HAIDCAMA")
            miArrayHabitaciones(l, 11) = DataTable3.Rows(l).Item("HAHABIZQ")
            miArrayHabitaciones(l, 12) = DataTable3.Rows(l).Item("HAHABDCHA")
            miArrayHabitaciones(l, 13) = DataTable3.Rows(l).Item("HAHABENFRENTE")
            miArrayHabitaciones(l, 14) = DataTable3.Rows(l).Item("HAPRECIO")
            miArrayHabitaciones(l, 15) = DataTable3.Rows(l).Item("HABANO")
            miArrayHabitaciones(l, 16) = DataTable3.Rows(l).Item("HALAVABO")
            miArrayHabitaciones(l, 17) = DataTable3.Rows(l).Item("HADUCHA")
            miArrayHabitaciones(l, 18) = DataTable3.Rows(l).Item("HAWC")
            miArrayHabitaciones(l, 19) = DataTable3.Rows(l).Item("HAREFORMADO")
            miArrayHabitaciones(l, 20) = DataTable3.Rows(l).Item("HACAPACIDAD")
            miArrayHabitaciones(l, 21) = DataTable3.Rows(l).Item("HAANCHOCAMA")
            miArrayHabitaciones(l, 22) = DataTable3.Rows(l).Item("HAVISTACRUZ")
            miArrayHabitaciones(l, 23) = DataTable3.Rows(l).Item("HASISUPLETORIA")
            miArrayHabitaciones(l, 24) = DataTable3.Rows(l).Item("HASILLARUEDAS")
            miArrayHabitaciones(l, 25) = DataTable3.Rows(l).Item("HAPLANTA")
            miArrayHabitaciones(l, 26) = DataTable3.Rows(l).Item("TCNOMBRECAMA")
            miArrayHabitaciones(l, 27) = DataTable3.Rows(l).Item("CHNOMBRE")
            miArrayHabitaciones(l, 28) = DataTable3.Rows(l).Item("CFNOMBRE")
            miArrayHabitaciones(l, 29) = DataTable3.Rows(l).Item("TEHESTADO")
            ' Index 30 is the last column the ReDim above allows. Adding a field to the SELECT and
            ' copying it here also needs that upper bound raised, or the assignment throws
            ' IndexOutOfRangeException.
            miArrayHabitaciones(l, 30) = DataTable3.Rows(l).Item("HAPANEL")

        Next
        ' The loop runs to cuantashabitaciones inclusive, so its last pass reads the extra row
        ' that the ReDim leaves unfilled.
        For indice = 0 To cuantashabitaciones
            ' Column 25 is HAPLANTA. Rooms with value 2 skip the Panel1 panels and are only
            ' searched in the Panel2 and Panelbarco panels.
            If miArrayHabitaciones(indice, 25) = 2 Then
                'No se hace nada
            Else
                ' First group: the Panel1 panels, searched in this fixed order.
                For Each c As Control In Panel1arriba1.Controls
                    ' Room buttons are named "Buttonh" plus the room number, so characters 8 to 10
                    ' hold the number. For example, "Buttonh105" gives "105". Only those three
                    ' characters are compared with column 1 (HANUMEROHAB).
                    If Mid(c.Name, 8, 3) = miArrayHabitaciones(indice, 1) Then
                        ' Column 6 is HAESTADO. States 0 and 1 give green, 2 to 4 red and 5
                        ' orange. In this first group every other value, including 6 and 7, falls
                        ' to Case Else and also gives green.
                        Select Case miArrayHabitaciones(indice, 6)
                            ' Select Case compares the Object from column 6 with each Integer case
                            ' through late binding, so a state stored as any numeric type matches.
                            ' For example, HAESTADO 3 reaches the Case 3 branch and turns the
                            ' button red.
                            Case 0
                                c.BackColor = Color.LimeGreen
                            Case 1
                                c.BackColor = Color.LimeGreen
                            Case 2
                                c.BackColor = Color.Red
                            Case 3
                                c.BackColor = Color.Red
                            Case 4
                                c.BackColor = Color.Red
                            Case 5
                                c.BackColor = Color.Orange
                            Case Else
                                c.BackColor = Color.LimeGreen
                        End Select
                        ' The first matching button wins. The jump ends the search for this room
                        ' and moves on to the next one.
                        GoTo SiguienteHabitacion
                    End If
                Next
                ' Each later panel is searched only when no earlier one held a matching button. If
                ' the same three-character number appeared in two Panel1 panels, only the button
                ' in the earlier panel would be coloured.
                For Each c As Control In Panel1arriba2.Controls
                    If Mid(c.Name, 8, 3) = miArrayHabitaciones(indice, 1) Then
                        Select Case miArrayHabitaciones(indice, 6)
                            Case 0
                                c.BackColor = Color.LimeGreen
                            Case 1
                                c.BackColor = Color.LimeGreen
                            Case 2
                                c.BackColor = Color.Red
                            Case 3
                                c.BackColor = Color.Red
                            Case 4
                                c.BackColor = Color.Red
                            Case 5
                                c.BackColor = Color.Orange
                            Case Else
                                c.BackColor = Color.LimeGreen
                        End Select
                        GoTo SiguienteHabitacion
                    End If
                Next

                ' Only the three characters after the seven-character prefix are compared, so room
                ' numbers must be three characters long for the match to be exact. A button named
                ' Buttonh1050 gives "105" and would match room 105.
                For Each c As Control In Panel1izqlat.Controls
                    If Mid(c.Name, 8, 3) = miArrayHabitaciones(indice, 1) Then
                        Select Case miArrayHabitaciones(indice, 6)
                            Case 0
                                c.BackColor = Color.LimeGreen
                            Case 1
                                c.BackColor = Color.LimeGreen
                            Case 2
                                c.BackColor = Color.Red
                            Case 3
                                c.BackColor = Color.Red
                            Case 4
                                c.BackColor = Color.Red
                            Case 5
                                c.BackColor = Color.Orange
                            Case Else
                                c.BackColor = Color.LimeGreen
                        End Select
                        GoTo SiguienteHabitacion
                    End If
                Next
                For Each c As Control In Panel1dchlat.Controls
                    If Mid(c.Name, 8, 3) = miArrayHabitaciones(indice, 1) Then
                        Select Case miArrayHabitaciones(indice, 6)
                            Case 0
                                c.BackColor = Color.LimeGreen
                            Case 1
                                c.BackColor = Color.LimeGreen
                            Case 2
                                c.BackColor = Color.Red
                            Case 3
                                c.BackColor = Color.Red
                            Case 4
                                c.BackColor = Color.Red
                            Case 5
                                c.BackColor = Color.Orange
                            Case Else
                                c.BackColor = Color.LimeGreen
                        End Select
                        GoTo SiguienteHabitacion
                    End If
                Next
                For Each c As Control In Panel1iqzabaj.Controls
                    If Mid(c.Name, 8, 3) = miArrayHabitaciones(indice, 1) Then
                        Select Case miArrayHabitaciones(indice, 6)
                            Case 0
                                c.BackColor = Color.LimeGreen
                            Case 1
                                c.BackColor = Color.LimeGreen
                            Case 2
                                c.BackColor = Color.Red
                            Case 3
                                c.BackColor = Color.Red
                            Case 4
                                c.BackColor = Color.Red
                            Case 5
                                c.BackColor = Color.Orange
                            Case Else
                                c.BackColor = Color.LimeGreen
                        End Select
                        GoTo SiguienteHabitacion
                    End If
                Next
                For Each c As Control In Panel1dchabaj.Controls
                    If Mid(c.Name, 8, 3) = miArrayHabitaciones(indice, 1) Then
                        Select Case miArrayHabitaciones(indice, 6)
                            Case 0
                                c.BackColor = Color.LimeGreen
                            Case 1
                                c.BackColor = Color.LimeGreen
                            Case 2
                                c.BackColor = Color.Red
                            Case 3
                                c.BackColor = Color.Red
                            Case 4
                                c.BackColor = Color.Red
                            Case 5
                                c.BackColor = Color.Orange
                            Case Else
                                c.BackColor = Color.LimeGreen
                        End Select
                        GoTo SiguienteHabitacion
                    End If
                Next
                ' Panel1iqzabaj2 and the Panel1dchabaj2 block after it close the first group. A
                ' room not found by then is not skipped but goes on into the second group below.
                For Each c As Control In Panel1iqzabaj2.Controls
                    If Mid(c.Name, 8, 3) = miArrayHabitaciones(indice, 1) Then
                        Select Case miArrayHabitaciones(indice, 6)
                            Case 0
                                c.BackColor = Color.LimeGreen
                            Case 1
                                c.BackColor = Color.LimeGreen
                            Case 2
                                c.BackColor = Color.Red
                            Case 3
                                c.BackColor = Color.Red
                            Case 4
                                c.BackColor = Color.Red
                            Case 5
                                c.BackColor = Color.Orange
                            Case Else
                                c.BackColor = Color.LimeGreen
                        End Select
                        GoTo SiguienteHabitacion
                    End If
                Next
                For Each c As Control In Panel1dchabaj2.Controls
                    If Mid(c.Name, 8, 3) = miArrayHabitaciones(indice, 1) Then
                        Select Case miArrayHabitaciones(indice, 6)
                            Case 0
                                c.BackColor = Color.LimeGreen
                            Case 1
                                c.BackColor = Color.LimeGreen
                            Case 2
                                c.BackColor = Color.Red
                            Case 3
                                c.BackColor = Color.Red
                            Case 4
                                c.BackColor = Color.Red
                            Case 5
                                c.BackColor = Color.Orange
                            Case Else
                                c.BackColor = Color.LimeGreen
                        End Select
                        GoTo SiguienteHabitacion
                    End If
                Next
            End If
            ' This group is reached for rooms with HAPLANTA 2, and for any other room whose button
            ' was not found in the Panel1 panels. Unlike the first group, states 6 and 7 get their
            ' own colours here. The GoTo sits inside each Case, so a matching button whose state
            ' is outside 0 to 7 keeps its colour and the search goes on through the remaining
            ' panels.
            For Each c As Control In Panel2arriba1.Controls
                If Mid(c.Name, 8, 3) = miArrayHabitaciones(indice, 1) Then
                    Select Case miArrayHabitaciones(indice, 6)
                        Case 0
                            c.BackColor = Color.LimeGreen
                            GoTo SiguienteHabitacion
                        Case 1
                            c.BackColor = Color.LimeGreen
                            GoTo SiguienteHabitacion
                        Case 2
                            c.BackColor = Color.Red
                            GoTo SiguienteHabitacion
                        Case 3
                            c.BackColor = Color.Red
                            GoTo SiguienteHabitacion
                        Case 4
                            c.BackColor = Color.Red
                            GoTo SiguienteHabitacion
                        Case 5
                            c.BackColor = Color.Orange
                            GoTo SiguienteHabitacion
                        ' Case 7 gives DeepSkyBlue and Case 6 gives Pink. Listing 7 before 6
                        ' changes nothing, because each case tests a single distinct value.
                        Case 7
                            c.BackColor = Color.DeepSkyBlue
                            GoTo SiguienteHabitacion
                        Case 6
                            c.BackColor = Color.Pink
                            GoTo SiguienteHabitacion
                    End Select
                End If
            Next
            ' The Panel2 panels are visited in this order: upper panels first, then the side
            ' panels, then the lower ones, and finally the boat and extra panels. The first panel
            ' holding a match with a state from 0 to 7 ends the search for that room.
            For Each c As Control In Panel2arriba2.Controls
                If Mid(c.Name, 8, 3) = miArrayHabitaciones(indice, 1) Then
                    Select Case miArrayHabitaciones(indice, 6)
                        Case 0
                            c.BackColor = Color.LimeGreen
                            GoTo SiguienteHabitacion
                        Case 1
                            c.BackColor = Color.LimeGreen
                            GoTo SiguienteHabitacion
                        Case 2
                            c.BackColor = Color.Red
                            GoTo SiguienteHabitacion
                        Case 3
                            c.BackColor = Color.Red
                            GoTo SiguienteHabitacion
                        Case 4
                            c.BackColor = Color.Red
                            GoTo SiguienteHabitacion
                        Case 5
                            c.BackColor = Color.Orange
                            GoTo SiguienteHabitacion
                        Case 7
                            c.BackColor = Color.DeepSkyBlue
                            GoTo SiguienteHabitacion
                        Case 6
                            c.BackColor = Color.Pink
                            GoTo SiguienteHabitacion
                    End Select
                End If
            Next
            For Each c As Control In Panel2izqlat.Controls
                If Mid(c.Name, 8, 3) = miArrayHabitaciones(indice, 1) Then
                    Select Case miArrayHabitaciones(indice, 6)
                        Case 0
                            c.BackColor = Color.LimeGreen
                            GoTo SiguienteHabitacion
                        Case 1
                            c.BackColor = Color.LimeGreen
                            GoTo SiguienteHabitacion
                        Case 2
                            c.BackColor = Color.Red
                            GoTo SiguienteHabitacion
                        Case 3
                            c.BackColor = Color.Red
                            GoTo SiguienteHabitacion
                        Case 4
                            c.BackColor = Color.Red
                            GoTo SiguienteHabitacion
                        Case 5
                            c.BackColor = Color.Orange
                            GoTo SiguienteHabitacion
                        Case 7
                            c.BackColor = Color.DeepSkyBlue
                            GoTo SiguienteHabitacion
                        Case 6
                            c.BackColor = Color.Pink
                            GoTo SiguienteHabitacion
                    End Select
                End If
            Next
            For Each c As Control In Panel2dchlat.Controls
                If Mid(c.Name, 8, 3) = miArrayHabitaciones(indice, 1) Then
                    Select Case miArrayHabitaciones(indice, 6)
                        Case 0
                            c.BackColor = Color.LimeGreen
                            GoTo SiguienteHabitacion
                        Case 1
                            c.BackColor = Color.LimeGreen
                            GoTo SiguienteHabitacion
                        Case 2
                            c.BackColor = Color.Red
                            GoTo SiguienteHabitacion
                        Case 3
                            c.BackColor = Color.Red
                            GoTo SiguienteHabitacion
                        Case 4
                            c.BackColor = Color.Red
                            GoTo SiguienteHabitacion
                        Case 5
                            c.BackColor = Color.Orange
                            GoTo SiguienteHabitacion
                        Case 7
                            c.BackColor = Color.DeepSkyBlue
                            GoTo SiguienteHabitacion
                        Case 6
                            c.BackColor = Color.Pink
                            GoTo SiguienteHabitacion
                    End Select
                End If
            Next
            For Each c As Control In Panel2iqzabaj.Controls
                If Mid(c.Name, 8, 3) = miArrayHabitaciones(indice, 1) Then
                    Select Case miArrayHabitaciones(indice, 6)
                        Case 0
                            c.BackColor = Color.LimeGreen
                            GoTo SiguienteHabitacion
                        Case 1
                            c.BackColor = Color.LimeGreen
                            GoTo SiguienteHabitacion
                        Case 2
                            c.BackColor = Color.Red
                            GoTo SiguienteHabitacion
                        Case 3
                            c.BackColor = Color.Red
                            GoTo SiguienteHabitacion
                        Case 4
                            c.BackColor = Color.Red
                            GoTo SiguienteHabitacion
                        Case 5
                            c.BackColor = Color.Orange
                            GoTo SiguienteHabitacion
                        Case 7
                            c.BackColor = Color.DeepSkyBlue
                            GoTo SiguienteHabitacion
                        Case 6
                            c.BackColor = Color.Pink
                            GoTo SiguienteHabitacion
                    End Select
                End If
            Next
            For Each c As Control In Panel2dchabaj.Controls
                If Mid(c.Name, 8, 3) = miArrayHabitaciones(indice, 1) Then
                    Select Case miArrayHabitaciones(indice, 6)
                        Case 0
                            c.BackColor = Color.LimeGreen
                            GoTo SiguienteHabitacion
                        Case 1
                            c.BackColor = Color.LimeGreen
                            GoTo SiguienteHabitacion
                        Case 2
                            c.BackColor = Color.Red
                            GoTo SiguienteHabitacion
                        Case 3
                            c.BackColor = Color.Red
                            GoTo SiguienteHabitacion
                        Case 4
                            c.BackColor = Color.Red
                            GoTo SiguienteHabitacion
                        Case 5
                            c.BackColor = Color.Orange
                            GoTo SiguienteHabitacion
                        Case 7
                            c.BackColor = Color.DeepSkyBlue
                            GoTo SiguienteHabitacion
                        Case 6
                            c.BackColor = Color.Pink
                            GoTo SiguienteHabitacion
                    End Select
                End If
            Next

            ' Boat buttons use the prefix ButtonB, which is also seven characters long, so the
            ' same Mid(c.Name, 8, 3) slice works: ButtonB105 gives "105". A boat room whose
            ' HAPLANTA is not 2 is first searched for in the Panel1 panels before reaching these.
            For Each c As Control In Panelbarco1.Controls
                If Mid(c.Name, 8, 3) = miArrayHabitaciones(indice, 1) Then
                    Select Case miArrayHabitaciones(indice, 6)
                        Case 0
                            c.BackColor = Color.LimeGreen
                            GoTo SiguienteHabitacion
                        Case 1
                            c.BackColor = Color.LimeGreen
                            GoTo SiguienteHabitacion
                        Case 2
                            c.BackColor = Color.Red
                            GoTo SiguienteHabitacion
                        Case 3
                            c.BackColor = Color.Red
                            GoTo SiguienteHabitacion
                        Case 4
                            c.BackColor = Color.Red
                            GoTo SiguienteHabitacion
                        Case 5
                            c.BackColor = Color.Orange
                            GoTo SiguienteHabitacion
                        Case 7
                            c.BackColor = Color.DeepSkyBlue
                            GoTo SiguienteHabitacion
                        Case 6
                            c.BackColor = Color.Pink
                            GoTo SiguienteHabitacion
                    End Select
                End If
            Next
            For Each c As Control In Panelbarco2.Controls
                If Mid(c.Name, 8, 3) = miArrayHabitaciones(indice, 1) Then
                    Select Case miArrayHabitaciones(indice, 6)
                        Case 0
                            c.BackColor = Color.LimeGreen
                            GoTo SiguienteHabitacion
                        Case 1
                            c.BackColor = Color.LimeGreen
                            GoTo SiguienteHabitacion
                        Case 2
                            c.BackColor = Color.Red
                            GoTo SiguienteHabitacion
                        Case 3
                            c.BackColor = Color.Red
                            GoTo SiguienteHabitacion
                        Case 4
                            c.BackColor = Color.Red
                            GoTo SiguienteHabitacion
                        Case 5
                            c.BackColor = Color.Orange
                            GoTo SiguienteHabitacion
                        Case 7
                            c.BackColor = Color.DeepSkyBlue
                            GoTo SiguienteHabitacion
                        Case 6
                            c.BackColor = Color.Pink
                            GoTo SiguienteHabitacion
                    End Select
                End If
            Next
            For Each c As Control In Panelbarco3.Controls
                If Mid(c.Name, 8, 3) = miArrayHabitaciones(indice, 1) Then
                    Select Case miArrayHabitaciones(indice, 6)
                        Case 0
                            c.BackColor = Color.LimeGreen
                            GoTo SiguienteHabitacion
                        Case 1
                            c.BackColor = Color.LimeGreen
                            GoTo SiguienteHabitacion
                        Case 2
                            c.BackColor = Color.Red
                            GoTo SiguienteHabitacion
                        Case 3
                            c.BackColor = Color.Red
                            GoTo SiguienteHabitacion
                        Case 4
                            c.BackColor = Color.Red
                            GoTo SiguienteHabitacion
                        Case 5
                            c.BackColor = Color.Orange
                            GoTo SiguienteHabitacion
                        Case 7
                            c.BackColor = Color.DeepSkyBlue
                            GoTo SiguienteHabitacion
                        Case 6
                            c.BackColor = Color.Pink
                            GoTo SiguienteHabitacion
                    End Select
                End If
            Next
            For Each c As Control In Panelbarco4.Controls
                If Mid(c.Name, 8, 3) = miArrayHabitaciones(indice, 1) Then
                    Select Case miArrayHabitaciones(indice, 6)
                        Case 0
                            c.BackColor = Color.LimeGreen
                            GoTo SiguienteHabitacion
                        Case 1
                            c.BackColor = Color.LimeGreen
                            GoTo SiguienteHabitacion
                        Case 2
                            c.BackColor = Color.Red
                            GoTo SiguienteHabitacion
                        Case 3
                            c.BackColor = Color.Red
                            GoTo SiguienteHabitacion
                        Case 4
                            c.BackColor = Color.Red
                            GoTo SiguienteHabitacion
                        Case 5
                            c.BackColor = Color.Orange
                            GoTo SiguienteHabitacion
                        Case 7
                            c.BackColor = Color.DeepSkyBlue
                            GoTo SiguienteHabitacion
                        Case 6
                            c.BackColor = Color.Pink
                            GoTo SiguienteHabitacion
                    End Select
                End If
            Next
            ' The two extra lower panels are searched last. A room whose button is in none of the
            ' listed panels leaves this group without a jump and simply reaches the label, so
            ' nothing is coloured for it and no message is shown.
            For Each c As Control In Panel2abajoextraiqz.Controls
                If Mid(c.Name, 8, 3) = miArrayHabitaciones(indice, 1) Then
                    Select Case miArrayHabitaciones(indice, 6)
                        Case 0
                            c.BackColor = Color.LimeGreen
                            GoTo SiguienteHabitacion
                        Case 1
                            c.BackColor = Color.LimeGreen
                            GoTo SiguienteHabitacion
                        Case 2
                            c.BackColor = Color.Red
                            GoTo SiguienteHabitacion
                        Case 3
                            c.BackColor = Color.Red
                            GoTo SiguienteHabitacion
                        Case 4
                            c.BackColor = Color.Red
                            GoTo SiguienteHabitacion
                        Case 5
                            c.BackColor = Color.Orange
                            GoTo SiguienteHabitacion
                        Case 7
                            c.BackColor = Color.DeepSkyBlue
                            GoTo SiguienteHabitacion
                        Case 6
                            c.BackColor = Color.Pink
                            GoTo SiguienteHabitacion
                    End Select
                End If
            Next
            For Each c As Control In Panel2abajoextradch.Controls
                If Mid(c.Name, 8, 3) = miArrayHabitaciones(indice, 1) Then
                    Select Case miArrayHabitaciones(indice, 6)
                        Case 0
                            c.BackColor = Color.LimeGreen
                            GoTo SiguienteHabitacion
                        Case 1
                            c.BackColor = Color.LimeGreen
                            GoTo SiguienteHabitacion
                        Case 2
                            c.BackColor = Color.Red
                            GoTo SiguienteHabitacion
                        Case 3
                            c.BackColor = Color.Red
                            GoTo SiguienteHabitacion
                        Case 4
                            c.BackColor = Color.Red
                            GoTo SiguienteHabitacion
                        Case 5
                            c.BackColor = Color.Orange
                            GoTo SiguienteHabitacion
                        Case 7
                            c.BackColor = Color.DeepSkyBlue
                            GoTo SiguienteHabitacion
                        Case 6
                            c.BackColor = Color.Pink
                            GoTo SiguienteHabitacion
                    End Select
                End If

            Next

' The label sits just before Next, so every GoTo above advances to the next room.
SiguienteHabitacion:
        Next

        ' These three variables serve the booking-detail query. Its rows drive the red marks and
        ' the disabled check boxes further down.
        Dim SqlCommand5 As SqlCommand
        Dim SqlDataAdapter5 As SqlDataAdapter
        Dim DataTable5 As DataTable

        ' A detail row is returned when the range's first day or its last day lies between
        ' DRESFECHAINI and DRESFECHAfin2, or when DRESFECHAINI lies inside the range, with both
        ' ends included. The filter uses DRESFECHAfin2,
        ' not the DRESFECHAFIN column in the select list. Detail rows are joined to rooms by room
        ' number (HANUMEROHAB), not by HAID.
        SqlCommand5 = New SqlCommand("SELECT DRESIDRESERVA,DRESHABITACION,DRESDESCUENTO,DRESPRECIO,DRESFECHA,DRESFECHAINI, DRESFECHAFIN, HACAPACIDAD
        FROM DETALLERESERVAS inner join HABITACIONES on HANUMEROHAB = DRESHABITACION WHERE ((@PeriodoInicial between [DRESFECHAINI] and [DRESFECHAfin2] ) 
        or (@FechaFinal between [DRESFECHAINI] and [DRESFECHAfin2]) or ([DRESFECHAINI] between @PeriodoInicial and @FechaFinal))", ConexionHotel)
        ' AddWithValue with a String sends the dates as text. The yyyyMMdd form is read the same
        ' way by the server whatever its date settings.
        SqlCommand5.Parameters.AddWithValue("@PeriodoInicial", Periodoinicial)
        ' Say the start picker is day 5 and the end picker day 10, so the range is day 5 to day 9.
        ' A detail from day 2 to day 6 matches by the first test, because 5 lies inside it. One
        ' from day 8 to day 12 matches by the second, because 9 lies inside it. One from day 6 to
        ' day 7 matches by the third. A detail from day 10 to day 12 matches none, so it is not
        ' marked.
        SqlCommand5.Parameters.AddWithValue("@FechaFinal", FechaFinal)

        ' The adapter uses the same open connection, so Fill again leaves it open for the capacity
        ' scalar and the PAX query that follow.
        SqlDataAdapter5 = New SqlDataAdapter(SqlCommand5)
        DataTable5 = New DataTable
        SqlCommand5.CommandTimeout = 100
        Try
            SqlDataAdapter5.Fill(DataTable5)
        Catch ex As Exception
            ' If this query fails, the state colours from the first pass are already on the
            ' buttons. No booked room is marked, and the PAX labels keep their old text.
            MsgBox("No se ha podido obtener las habitaciones ocupadas" + vbLf + ex.Message, MsgBoxStyle.Critical)
            ConexionHotel.Close()
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try
        ' The hotel's capacity in PAX, which nothing else sets.
        CapacidadActual = CInt(New SqlCommand("select isnull(sum(HACAPACIDAD), 0) from HABITACIONES", ConexionHotel).ExecuteScalar())
        ' CapacidadActual is written into the SQL text, so its string form must be a plain number.
        ' Dipsponibles is CapacidadActual minus the summed HACAPACIDAD of every matching detail
        ' row. For example, with CapacidadActual 60 and matches of capacity 4, 2 and 2, ocupadas
        ' is 8 and Dipsponibles is 52. A room that appears in several matching detail rows is
        ' counted once per row.
        Dim SqlCommandPaxdisponible As New SqlCommand("SELECT ISNULL(SUM(hacapacidad), 0) as ocupadas  , " & CapacidadActual _
                & " -  ISNULL(SUM(hacapacidad), 0) as Dipsponibles
                FROM DETALLERESERVAS inner join HABITACIONES on HANUMEROHAB = DRESHABITACION
        WHERE ((@PeriodoInicial between [DRESFECHAINI] and [DRESFECHAfin2] )     
        or (@FechaFinal  between [DRESFECHAINI] and [DRESFECHAfin2]) or ([DRESFECHAINI] between @PeriodoInicial and @FechaFinal))", ConexionHotel)
        ' AddWithValue creates fresh parameter objects for this command. The ones on SqlCommand5
        ' cannot be reused, since a SqlParameter may belong to only one collection. The names and
        ' values must match those of SqlCommand5 so that the PAX figures and the red marks come
        ' from the same set of detail rows.
        SqlCommandPaxdisponible.Parameters.AddWithValue("@PeriodoInicial", Periodoinicial)
        SqlCommandPaxdisponible.Parameters.AddWithValue("@FechaFinal", FechaFinal)
        Dim SqlDataAdapterPaxdisponible As New SqlDataAdapter(SqlCommandPaxdisponible)
        Dim pudisponible As DataTable = New DataTable
        SqlCommandPaxdisponible.CommandTimeout = 100
        Try
            SqlDataAdapterPaxdisponible.Fill(pudisponible)
        Catch ex As Exception
            ' A failure here happens after the state colouring and before any booked room is
            ' marked. The plan then shows state colours only, and both labels keep their earlier
            ' values.
            MsgBox("No se ha podido obtener el PAX disponible" + vbLf + ex.Message, MsgBoxStyle.Critical)
            ConexionHotel.Close()
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try
        ' An aggregate with no GROUP BY always returns exactly one row, so Rows(0) exists. When
        ' nothing matches, ISNULL turns the NULL sum into 0, so the labels show 0 occupied and the
        ' full capacity free. The alias
        ' Dipsponibles must be spelt the same here and in the query.
        LabelresPAXhd.Text = Convert.ToString(pudisponible.Rows(0).Item("Dipsponibles"))
        ' Both labels are filled from the single result row before the marking loop starts, so
        ' they are already updated even if a cast in that loop later throws.
        LabelPaxocuphd.Text = Convert.ToString(pudisponible.Rows(0).Item("ocupadas"))

        Dim total As Integer

        total = DataTable5.Rows.Count
        ' Each detail row marks one room. A room that is booked in several overlapping rows is
        ' simply marked again.
        For p = 0 To DataTable5.Rows.Count - 1

            ' Trim removes any surrounding spaces from the room number so that it matches the
            ' control names built below.
            Dim casasocupadas As String = Convert.ToString(DataTable5.Rows(p).Item("DRESHABITACION"))
            ' Booked rooms have their check box disabled so they cannot be picked. The check boxes
            ' are named "CheckBoxh" (boat ones "CheckBoxB") plus the room number. Exit For stops at
            ' the first match in each panel, but every panel is still searched.
            For Each c As Control In Panel1Planta1r.Controls
                ' Convert.ToString gives the room number as text, so room 105 is looked for as
                ' CheckBoxh105. In this panel only the h prefix is accepted, while the floor-two
                ' panel below also accepts the boat prefix.
                If c.Name = "CheckBoxh" + casasocupadas.Trim Then
                    ' CType throws if a control with this name is not a CheckBox, so the name
                    ' prefix and the control type must stay paired.
                    Dim elcheck As CheckBox = CType(c, CheckBox)
                    ' Setting Enabled to False does not clear Checked, so a box ticked before the
                    ' click stays ticked. This handler never sets Enabled back to True, so a box
                    ' disabled on an earlier click stays disabled when a later range no longer
                    ' books that room.
                    elcheck.Enabled = False
                    Exit For
                End If
            Next
            For Each c As Control In PanelPlanta2r.Controls
                ' Here either prefix is accepted, so floor-two check boxes and boat check boxes
                ' share one search. Or evaluates both comparisons, which has no side effects here.
                If c.Name = "CheckBoxh" + casasocupadas.Trim Or c.Name = "CheckBoxB" + casasocupadas.Trim Then
                    Dim elcheck As CheckBox = CType(c, CheckBox)
                    elcheck.Enabled = False
                    Exit For
                End If
            Next
            ' This red pass must run after the state colouring above. Otherwise the state colours
            ' would overwrite the booked marks. Here the whole name must equal "Buttonh" ("ButtonB" on
            ' the boat) plus the trimmed room number, unlike the three-character match used in the state pass.
            For Each c As Control In Panel1arriba1.Controls
                ' The booked mark overrides any state colour. For example, a room in state 5 that
                ' the first pass showed orange turns red when it has a detail row in the range,
                ' and so does a green, pink or blue one.
                If c.Name = "Buttonh" + casasocupadas.Trim Then
                    ' CType throws if the matching control is not a Button, so any control named
                    ' with this prefix must be a Button.
                    Dim elboton As Button = CType(c, Button)
                    elboton.BackColor = Color.Red
                    Exit For
                End If
            Next
            For Each c As Control In Panel1arriba2.Controls
                If c.Name = "Buttonh" + casasocupadas.Trim Then
                    Dim elboton As Button = CType(c, Button)
                    elboton.BackColor = Color.Red
                    Exit For
                End If
            Next
            ' Panel order does not matter in this pass. Nothing jumps out of the room's search, so
            ' every panel is checked and each matching button is turned red, with Exit For
            ' stopping only the current panel.
            For Each c As Control In Panel1dchlat.Controls
                If c.Name = "Buttonh" + casasocupadas.Trim Then
                    Dim elboton As Button = CType(c, Button)
                    elboton.BackColor = Color.Red
                    Exit For
                End If
            Next
            For Each c As Control In Panel1izqlat.Controls
                If c.Name = "Buttonh" + casasocupadas.Trim Then
                    Dim elboton As Button = CType(c, Button)
                    elboton.BackColor = Color.Red
                    Exit For
                End If
            Next
            For Each c As Control In Panel1iqzabaj.Controls
                If c.Name = "Buttonh" + casasocupadas.Trim Then
                    Dim elboton As Button = CType(c, Button)
                    elboton.BackColor = Color.Red
                    Exit For
                End If
            Next
            For Each c As Control In Panel1iqzabaj2.Controls
                If c.Name = "Buttonh" + casasocupadas.Trim Then
                    Dim elboton As Button = CType(c, Button)
                    elboton.BackColor = Color.Red
                    Exit For
                End If
            Next
            For Each c As Control In Panel1dchabaj2.Controls
                If c.Name = "Buttonh" + casasocupadas.Trim Then
                    Dim elboton As Button = CType(c, Button)
                    elboton.BackColor = Color.Red
                    Exit For
                End If
            Next
            For Each c As Control In Panel1dchabaj.Controls
                If c.Name = "Buttonh" + casasocupadas.Trim Then
                    Dim elboton As Button = CType(c, Button)
                    elboton.BackColor = Color.Red
                    Exit For
                End If
            Next
            ' The Panel2 panels use the same Buttonh prefix as the Panel1 panels. A room number
            ' present on both floors would therefore turn red on both.
            For Each c As Control In Panel2arriba1.Controls
                If c.Name = "Buttonh" + casasocupadas.Trim Then
                    Dim elboton As Button = CType(c, Button)
                    elboton.BackColor = Color.Red
                    Exit For
                End If
            Next
            For Each c As Control In Panel2arriba2.Controls
                If c.Name = "Buttonh" + casasocupadas.Trim Then
                    Dim elboton As Button = CType(c, Button)
                    elboton.BackColor = Color.Red
                    Exit For
                End If
            Next
            For Each c As Control In Panel2dchlat.Controls
                If c.Name = "Buttonh" + casasocupadas.Trim Then
                    Dim elboton As Button = CType(c, Button)
                    elboton.BackColor = Color.Red
                    Exit For
                End If
            Next
            For Each c As Control In Panel2izqlat.Controls
                If c.Name = "Buttonh" + casasocupadas.Trim Then
                    Dim elboton As Button = CType(c, Button)
                    elboton.BackColor = Color.Red
                    Exit For
                End If
            Next
            For Each c As Control In Panel2iqzabaj.Controls
                If c.Name = "Buttonh" + casasocupadas.Trim Then
                    Dim elboton As Button = CType(c, Button)
                    elboton.BackColor = Color.Red
                    Exit For
                End If
            Next
            ' The boat panels are matched only with the ButtonB prefix, and the other panels only
            ' with Buttonh. A booked room number of 105 is looked for as ButtonB105 here and as
            ' Buttonh105 everywhere else.
            For Each c As Control In Panelbarco1.Controls
                If c.Name = "ButtonB" + casasocupadas.Trim Then
                    Dim elboton As Button = CType(c, Button)
                    elboton.BackColor = Color.Red
                    Exit For
                End If
            Next
            For Each c As Control In Panelbarco2.Controls
                If c.Name = "ButtonB" + casasocupadas.Trim Then
                    Dim elboton As Button = CType(c, Button)
                    elboton.BackColor = Color.Red
                    Exit For
                End If
            Next
            For Each c As Control In Panelbarco3.Controls
                If c.Name = "ButtonB" + casasocupadas.Trim Then
                    Dim elboton As Button = CType(c, Button)
                    elboton.BackColor = Color.Red
                    Exit For
                End If
            Next
            For Each c As Control In Panelbarco4.Controls
                If c.Name = "ButtonB" + casasocupadas.Trim Then
                    Dim elboton As Button = CType(c, Button)
                    elboton.BackColor = Color.Red
                    Exit For
                End If
            Next
            ' The two extra lower panels are matched with Buttonh, like the other Panel2 panels.
            For Each c As Control In Panel2abajoextraiqz.Controls
                If c.Name = "Buttonh" + casasocupadas.Trim Then
                    Dim elboton As Button = CType(c, Button)
                    elboton.BackColor = Color.Red
                    Exit For
                End If
            Next
            For Each c As Control In Panel2abajoextradch.Controls
                If c.Name = "Buttonh" + casasocupadas.Trim Then
                    Dim elboton As Button = CType(c, Button)
                    elboton.BackColor = Color.Red
                    Exit For
                End If
            Next
            ' Panel2dchabaj is searched last here, although the colouring pass visited it before
            ' the boat panels. Since no panel search ends the room's search, the order has no
            ' effect on which buttons turn red.
            For Each c As Control In Panel2dchabaj.Controls
                If c.Name = "Buttonh" + casasocupadas.Trim Then
                    Dim elboton As Button = CType(c, Button)
                    elboton.BackColor = Color.Red
                    Exit For
                End If
            Next


        Next
        ' Close is reached only on the path where all three queries succeeded and every detail row
        ' was processed. It returns the connection to the SqlClient pool, which is on by default.
        ConexionHotel.Close()
    End Sub

End Class
