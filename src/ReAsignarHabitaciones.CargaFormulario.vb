Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports System.Runtime.InteropServices


Partial Public Class ReAsignarHabitaciones
    Inherits Form

    ''' <summary>
    ''' Builds the reassignment screen for the booking in rridreserva, using one connection. It
    ''' fills the three lookup boxes and attaches the room click handlers. It loads every room into
    ''' miArrayHabitaciones and colours the plan buttons by room state. It binds the booking's own
    ''' lines to the summary grid, then ticks and reddens those rooms. Last, it disables and reddens
    ''' rooms held by overlapping bookings. The order matters because later colour writes replace
    ''' earlier ones. CheckBoxPlanta2_Click also relies on miArrayHabitaciones, cuantashabitaciones
    ''' and the grid's bound table being set here.
    ''' </summary>
    Private Sub ReAsignarHabitaciones_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' A single connection serves every query in this load, in the order shown.
        Dim conrrh As New SqlClient.SqlConnection(CadenaConexionPrivaviaH)
        ' Any exception from Open is discarded. Only the State check below decides whether the
        ' load goes on, so the message shown on failure is always the fixed text and never the
        ' exception's own text.
        Try
            ' Open is tried once, with no retry. On a slow or unreachable server, the user waits
            ' out the connect timeout in CadenaConexionPrivaviaH before the message appears.
            conrrh.Open()
        Catch ex As Exception
        End Try
        ' The Then branch is empty and the work sits in Else. Only a connection that actually
        ' reached Open passes on to the queries.
        If conrrh.State = ConnectionState.Open Then
        Else
            MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical)
            ' Returning here leaves all three combo boxes unfilled and skips every AddHandler call
            ' below. On this load, none of this form's room click handlers is attached, so no room
            ' button or room check box responds.
            Return
        End If

        ' TIPOS DE HABITACION
        Dim comandord As New SqlCommand("SELECT CHID,CHNOMBRE FROM SHERCOGESTIONHOTEL.dbo.TIPOHABITACION ORDER BY CHNOMBRE", conrrh)

        ' The adapter is given a connection that is already open. Fill leaves an open connection
        ' open, so every query in this method runs on conrrh, and only the explicit Close calls
        ' end it.
        Dim sdrhh = New SqlDataAdapter(comandord)
        Dim dtrhh = New DataTable()
        Try
            sdrhh.Fill(dtrhh)
        Catch ex As Exception
            ' A failed query stops the load. The cursor is reset, the connection is closed and the
            ' method returns, so the later combos, the handler wiring, the state colouring and the
            ' booking lines are all skipped.
            MsgBox("No se ha podido recuperar los tipo de habitación", MsgBoxStyle.Critical)
            Cursor = Cursors.Default
            conrrh.Close()
            ' Returning here leaves the form shown with empty boxes and an uncoloured plan.
            Return
        End Try
        ' The data source is cleared before Items.Clear because a bound ComboBox does not let its
        ' Items be changed and throws. Keep this order if the query or the box changes.
        ComboBoxHTHres.DataSource = Nothing
        ComboBoxHTHres.Items.Clear()
        With ComboBoxHTHres
            .DataSource = dtrhh
            ' The box lists CHNOMBRE in the name order of the query, while SelectedValue returns
            ' the matching CHID.
            .DisplayMember = "CHNOMBRE"
            .ValueMember = "CHID"
            ' Clearing the text after binding leaves the box blank, rather than showing the first
            ' bound row as if it had been chosen.
            .Text = ""
        End With

        'tipos CAMA
        Dim comandorc As New SqlCommand("SELECT TCID,TCNOMBRECAMA FROM SHERCOGESTIONHOTEL.dbo.TIPOCAMA order by TCNOMBRECAMA", conrrh)

        ' Bed types follow the same sequence as the room types: query, fill, unbind, clear, bind,
        ' blank. The list is ordered by TCNOMBRECAMA.
        Dim sdrhc = New SqlDataAdapter(comandorc)
        Dim dtrhc = New DataTable()
        Try
            sdrhc.Fill(dtrhc)
        Catch ex As Exception
            ' This takes the same stop-and-close path as the room types. A failure here leaves the
            ' room-type box filled and everything after it undone.
            MsgBox("No se ha podido recuperar los tipo de Cama", MsgBoxStyle.Critical)
            Cursor = Cursors.Default
            conrrh.Close()
            Return
        End Try
        ComboBoxHTCres.DataSource = Nothing
        ComboBoxHTCres.Items.Clear()
        With ComboBoxHTCres
            .DataSource = dtrhc
            .DisplayMember = "TCNOMBRECAMA"
            ' SelectedValue gives TCID, while the list shows TCNOMBRECAMA.
            .ValueMember = "TCID"
            .Text = ""
        End With

        'tipos ancho habitación
        Dim comandoancho As New SqlCommand("SELECT distinct HAANCHOCAMA FROM [SHERCOGESTIONHOTEL].[dbo].[HABITACIONES] ORDER BY HAANCHOCAMA", conrrh)

        ' DISTINCT returns each bed width once, however many rooms share it, in
        ' HANUMEROHAB-independent width order. Widths come from the rooms themselves rather than a
        ' lookup table, so a width appears only if some room uses it.
        Dim sdancho = New SqlDataAdapter(comandoancho)
        Dim dtancho = New DataTable()
        Try
            sdancho.Fill(dtancho)
        Catch ex As Exception
            MsgBox("No se ha podido recuperar los tipo de habitación", MsgBoxStyle.Critical)
            Cursor = Cursors.Default
            conrrh.Close()
            ' A failure here still leaves the room-type and bed-type boxes filled.
            Return
        End Try
        ComboBoxresancho.DataSource = Nothing
        ComboBoxresancho.Items.Clear()
        With ComboBoxresancho
            .DataSource = dtancho
            .DisplayMember = "HAANCHOCAMA"
            ' Bed widths have no separate id, so the same column is used as both the value and the
            ' displayed text.
            .ValueMember = "HAANCHOCAMA"
            ' The text is blanked like the other two boxes, so no width looks pre-selected until
            ' the user picks one.
            .Text = ""
        End With

        ' Each button is routed to the handler for the panel it sits in. A button added to a panel
        ' in the designer gets no click handling until it is also listed here. These handlers are
        ' attached in Load, so they are attached once for each time the form loads.
        AddHandler Buttonh117.Click, AddressOf botonHabitacionPanel1arriba1_Click
        ' Rooms 117 to 149, odd numbers only, go to one handler, except 133, which joins the next
        ' group. Every botonHabitacion handler in this form does the same thing: it stores the
        ' clicked button's Text in VerHabitaNum and opens VerHabitacion modally. The grouping
        ' picks which method runs, not a different behaviour.
        AddHandler Buttonh119.Click, AddressOf botonHabitacionPanel1arriba1_Click
        AddHandler Buttonh121.Click, AddressOf botonHabitacionPanel1arriba1_Click
        AddHandler Buttonh123.Click, AddressOf botonHabitacionPanel1arriba1_Click
        AddHandler Buttonh125.Click, AddressOf botonHabitacionPanel1arriba1_Click
        AddHandler Buttonh127.Click, AddressOf botonHabitacionPanel1arriba1_Click
        AddHandler Buttonh129.Click, AddressOf botonHabitacionPanel1arriba1_Click
        AddHandler Buttonh131.Click, AddressOf botonHabitacionPanel1arriba1_Click
        AddHandler Buttonh135.Click, AddressOf botonHabitacionPanel1arriba1_Click
        AddHandler Buttonh137.Click, AddressOf botonHabitacionPanel1arriba1_Click
        AddHandler Buttonh139.Click, AddressOf botonHabitacionPanel1arriba1_Click
        AddHandler Buttonh141.Click, AddressOf botonHabitacionPanel1arriba1_Click
        AddHandler Buttonh143.Click, AddressOf botonHabitacionPanel1arriba1_Click
        AddHandler Buttonh145.Click, AddressOf botonHabitacionPanel1arriba1_Click
        AddHandler Buttonh147.Click, AddressOf botonHabitacionPanel1arriba1_Click
        AddHandler Buttonh149.Click, AddressOf botonHabitacionPanel1arriba1_Click

        ' The even rooms 116 to 148 share this handler, together with room 133.
        AddHandler Buttonh116.Click, AddressOf botonHabitacionPanel1arriba2_Click
        AddHandler Buttonh118.Click, AddressOf botonHabitacionPanel1arriba2_Click
        AddHandler Buttonh120.Click, AddressOf botonHabitacionPanel1arriba2_Click
        AddHandler Buttonh122.Click, AddressOf botonHabitacionPanel1arriba2_Click
        AddHandler Buttonh124.Click, AddressOf botonHabitacionPanel1arriba2_Click
        AddHandler Buttonh126.Click, AddressOf botonHabitacionPanel1arriba2_Click
        AddHandler Buttonh128.Click, AddressOf botonHabitacionPanel1arriba2_Click
        AddHandler Buttonh130.Click, AddressOf botonHabitacionPanel1arriba2_Click
        AddHandler Buttonh132.Click, AddressOf botonHabitacionPanel1arriba2_Click
        ' Buttonh133 is wired with the even-numbered arriba2 group, not with the odd-numbered
        ' rooms above.
        AddHandler Buttonh133.Click, AddressOf botonHabitacionPanel1arriba2_Click
        AddHandler Buttonh134.Click, AddressOf botonHabitacionPanel1arriba2_Click
        AddHandler Buttonh136.Click, AddressOf botonHabitacionPanel1arriba2_Click
        AddHandler Buttonh138.Click, AddressOf botonHabitacionPanel1arriba2_Click
        AddHandler Buttonh140.Click, AddressOf botonHabitacionPanel1arriba2_Click
        AddHandler Buttonh142.Click, AddressOf botonHabitacionPanel1arriba2_Click
        AddHandler Buttonh144.Click, AddressOf botonHabitacionPanel1arriba2_Click
        AddHandler Buttonh146.Click, AddressOf botonHabitacionPanel1arriba2_Click
        AddHandler Buttonh148.Click, AddressOf botonHabitacionPanel1arriba2_Click

        ' Rooms 150 to 155, numbered one after another, go to the right-side floor-1 handler.
        AddHandler Buttonh150.Click, AddressOf botonHabitacionPanel1dchlat_Click
        AddHandler Buttonh151.Click, AddressOf botonHabitacionPanel1dchlat_Click
        AddHandler Buttonh152.Click, AddressOf botonHabitacionPanel1dchlat_Click
        AddHandler Buttonh153.Click, AddressOf botonHabitacionPanel1dchlat_Click
        AddHandler Buttonh154.Click, AddressOf botonHabitacionPanel1dchlat_Click
        AddHandler Buttonh155.Click, AddressOf botonHabitacionPanel1dchlat_Click

        ' Rooms 115 down to 109 are listed in descending order. The order of these calls does not
        ' matter, because each button is given one handler here.
        AddHandler Buttonh115.Click, AddressOf botonHabitacionPanel1izqlat_Click
        AddHandler Buttonh114.Click, AddressOf botonHabitacionPanel1izqlat_Click
        AddHandler Buttonh113.Click, AddressOf botonHabitacionPanel1izqlat_Click
        AddHandler Buttonh112.Click, AddressOf botonHabitacionPanel1izqlat_Click
        AddHandler Buttonh111.Click, AddressOf botonHabitacionPanel1izqlat_Click
        AddHandler Buttonh110.Click, AddressOf botonHabitacionPanel1izqlat_Click
        AddHandler Buttonh109.Click, AddressOf botonHabitacionPanel1izqlat_Click

        ' The lower-left floor-1 rooms are split by parity. The even rooms 102 to 108 use this
        ' handler, and the odd rooms go to the next one.
        AddHandler Buttonh102.Click, AddressOf botonHabitacionPanel1iqzabaj_Click
        AddHandler Buttonh104.Click, AddressOf botonHabitacionPanel1iqzabaj_Click
        AddHandler Buttonh106.Click, AddressOf botonHabitacionPanel1iqzabaj_Click
        AddHandler Buttonh108.Click, AddressOf botonHabitacionPanel1iqzabaj_Click
        ' The odd rooms 101, 103, 105 and 107 use the second lower-left handler.
        AddHandler Buttonh101.Click, AddressOf botonHabitacionPanel1iqzabaj2_Click
        AddHandler Buttonh103.Click, AddressOf botonHabitacionPanel1iqzabaj2_Click
        AddHandler Buttonh105.Click, AddressOf botonHabitacionPanel1iqzabaj2_Click
        AddHandler Buttonh107.Click, AddressOf botonHabitacionPanel1iqzabaj2_Click

        ' The lower-right rooms are split the same way. The odd rooms 157 to 167 come first, then
        ' the even rooms 156 to 166 from the group below.
        AddHandler Buttonh157.Click, AddressOf botonHabitacionPanel1dchabaj2_Click
        AddHandler Buttonh159.Click, AddressOf botonHabitacionPanel1dchabaj2_Click
        AddHandler Buttonh161.Click, AddressOf botonHabitacionPanel1dchabaj2_Click
        AddHandler Buttonh163.Click, AddressOf botonHabitacionPanel1dchabaj2_Click
        AddHandler Buttonh165.Click, AddressOf botonHabitacionPanel1dchabaj2_Click
        AddHandler Buttonh167.Click, AddressOf botonHabitacionPanel1dchabaj2_Click

        ' The even lower-right rooms 156 to 166.
        AddHandler Buttonh156.Click, AddressOf botonHabitacionPanel1dchabaj_Click
        AddHandler Buttonh158.Click, AddressOf botonHabitacionPanel1dchabaj_Click
        AddHandler Buttonh160.Click, AddressOf botonHabitacionPanel1dchabaj_Click
        AddHandler Buttonh162.Click, AddressOf botonHabitacionPanel1dchabaj_Click
        AddHandler Buttonh164.Click, AddressOf botonHabitacionPanel1dchabaj_Click
        AddHandler Buttonh166.Click, AddressOf botonHabitacionPanel1dchabaj_Click

        'PLANTA 2

        AddHandler Buttonh213.Click, AddressOf botonHabitacionPanel2arriba1_Click
        ' Floor 2 runs 213 to 251 in steps of two, and 225 is left out of the list.
        AddHandler Buttonh215.Click, AddressOf botonHabitacionPanel2arriba1_Click
        AddHandler Buttonh217.Click, AddressOf botonHabitacionPanel2arriba1_Click
        AddHandler Buttonh219.Click, AddressOf botonHabitacionPanel2arriba1_Click
        AddHandler Buttonh221.Click, AddressOf botonHabitacionPanel2arriba1_Click
        AddHandler Buttonh223.Click, AddressOf botonHabitacionPanel2arriba1_Click
        AddHandler Buttonh227.Click, AddressOf botonHabitacionPanel2arriba1_Click
        AddHandler Buttonh229.Click, AddressOf botonHabitacionPanel2arriba1_Click
        AddHandler Buttonh231.Click, AddressOf botonHabitacionPanel2arriba1_Click
        AddHandler Buttonh233.Click, AddressOf botonHabitacionPanel2arriba1_Click
        AddHandler Buttonh235.Click, AddressOf botonHabitacionPanel2arriba1_Click
        AddHandler Buttonh237.Click, AddressOf botonHabitacionPanel2arriba1_Click
        AddHandler Buttonh239.Click, AddressOf botonHabitacionPanel2arriba1_Click
        AddHandler Buttonh241.Click, AddressOf botonHabitacionPanel2arriba1_Click
        AddHandler Buttonh243.Click, AddressOf botonHabitacionPanel2arriba1_Click
        AddHandler Buttonh245.Click, AddressOf botonHabitacionPanel2arriba1_Click
        AddHandler Buttonh247.Click, AddressOf botonHabitacionPanel2arriba1_Click
        AddHandler Buttonh249.Click, AddressOf botonHabitacionPanel2arriba1_Click
        AddHandler Buttonh251.Click, AddressOf botonHabitacionPanel2arriba1_Click

        ' No floor-2 button for 207, 211 or 225 is wired. Rooms 208 and 209 go to the left-side
        ' handler below.
        AddHandler Buttonh210.Click, AddressOf botonHabitacionPanel2arriba2_Click
        ' The even rooms 212 to 250 continue the group that starts with 210.
        AddHandler Buttonh212.Click, AddressOf botonHabitacionPanel2arriba2_Click
        AddHandler Buttonh214.Click, AddressOf botonHabitacionPanel2arriba2_Click
        AddHandler Buttonh216.Click, AddressOf botonHabitacionPanel2arriba2_Click
        AddHandler Buttonh218.Click, AddressOf botonHabitacionPanel2arriba2_Click
        AddHandler Buttonh220.Click, AddressOf botonHabitacionPanel2arriba2_Click
        AddHandler Buttonh222.Click, AddressOf botonHabitacionPanel2arriba2_Click
        AddHandler Buttonh224.Click, AddressOf botonHabitacionPanel2arriba2_Click
        AddHandler Buttonh226.Click, AddressOf botonHabitacionPanel2arriba2_Click
        AddHandler Buttonh228.Click, AddressOf botonHabitacionPanel2arriba2_Click
        AddHandler Buttonh230.Click, AddressOf botonHabitacionPanel2arriba2_Click
        AddHandler Buttonh232.Click, AddressOf botonHabitacionPanel2arriba2_Click
        AddHandler Buttonh234.Click, AddressOf botonHabitacionPanel2arriba2_Click
        AddHandler Buttonh236.Click, AddressOf botonHabitacionPanel2arriba2_Click
        AddHandler Buttonh238.Click, AddressOf botonHabitacionPanel2arriba2_Click
        AddHandler Buttonh240.Click, AddressOf botonHabitacionPanel2arriba2_Click
        AddHandler Buttonh242.Click, AddressOf botonHabitacionPanel2arriba2_Click
        AddHandler Buttonh244.Click, AddressOf botonHabitacionPanel2arriba2_Click
        AddHandler Buttonh246.Click, AddressOf botonHabitacionPanel2arriba2_Click
        AddHandler Buttonh248.Click, AddressOf botonHabitacionPanel2arriba2_Click
        AddHandler Buttonh250.Click, AddressOf botonHabitacionPanel2arriba2_Click

        ' Rooms 252, 253 and 254 go to the right-side floor-2 handler.
        AddHandler Buttonh252.Click, AddressOf botonHabitacionPanel2dchlat_Click
        AddHandler Buttonh253.Click, AddressOf botonHabitacionPanel2dchlat_Click
        AddHandler Buttonh254.Click, AddressOf botonHabitacionPanel2dchlat_Click

        ' Rooms 208 and 209 are the only rooms on the left-side floor-2 handler.
        AddHandler Buttonh208.Click, AddressOf botonHabitacionPanel2izqlat_Click
        AddHandler Buttonh209.Click, AddressOf botonHabitacionPanel2izqlat_Click


        ' Rooms 256 to 261 go to the lower-right floor-2 handler.
        AddHandler Buttonh256.Click, AddressOf botonHabitacionPanel2dchabaj_Click
        AddHandler Buttonh257.Click, AddressOf botonHabitacionPanel2dchabaj_Click
        AddHandler Buttonh258.Click, AddressOf botonHabitacionPanel2dchabaj_Click
        AddHandler Buttonh259.Click, AddressOf botonHabitacionPanel2dchabaj_Click
        AddHandler Buttonh260.Click, AddressOf botonHabitacionPanel2dchabaj_Click
        AddHandler Buttonh261.Click, AddressOf botonHabitacionPanel2dchabaj_Click

        ' Rooms 201 to 205 go to the lower-left floor-2 handler, and 206 is wired separately
        ' below.
        AddHandler Buttonh201.Click, AddressOf botonHabitacionPanel2iqzabaj_Click
        AddHandler Buttonh202.Click, AddressOf botonHabitacionPanel2iqzabaj_Click
        AddHandler Buttonh203.Click, AddressOf botonHabitacionPanel2iqzabaj_Click
        AddHandler Buttonh204.Click, AddressOf botonHabitacionPanel2iqzabaj_Click
        AddHandler Buttonh205.Click, AddressOf botonHabitacionPanel2iqzabaj_Click
        ' Room 206 has its own handler for the extra left panel, and room 255 has one for the
        ' extra right panel. They do not share the handlers of their neighbouring rooms.
        AddHandler Buttonh206.Click, AddressOf botonHabitacionPanel2abajoextraiqz_Click

        ' Room 255 is the only button on the extra right-hand floor-2 handler.
        AddHandler Buttonh255.Click, AddressOf botonHabitacionPanel2abajoextradch_Click

        ' Cabin buttons are split in groups of five, B1 to B20, with one handler for each of the
        ' four cabin panels.
        AddHandler ButtonB1.Click, AddressOf botonHabitacionPanel2barco1_Click
        ' These are ButtonB1 to ButtonB5. The handler takes the number from the caption, not the
        ' name, so a cabin button's Text must be exactly the cabin number for VerHabitacion to
        ' receive it.
        AddHandler ButtonB2.Click, AddressOf botonHabitacionPanel2barco1_Click
        AddHandler ButtonB3.Click, AddressOf botonHabitacionPanel2barco1_Click
        AddHandler ButtonB4.Click, AddressOf botonHabitacionPanel2barco1_Click
        AddHandler ButtonB5.Click, AddressOf botonHabitacionPanel2barco1_Click

        ' The barco2, barco3 and barco4 handlers only forward to barco1's handler. Every cabin
        ' button therefore ends in the same VerHabitaNum assignment and modal dialog.
        AddHandler ButtonB6.Click, AddressOf botonHabitacionPanel2barco2_Click
        AddHandler ButtonB7.Click, AddressOf botonHabitacionPanel2barco2_Click
        AddHandler ButtonB8.Click, AddressOf botonHabitacionPanel2barco2_Click
        AddHandler ButtonB9.Click, AddressOf botonHabitacionPanel2barco2_Click
        AddHandler ButtonB10.Click, AddressOf botonHabitacionPanel2barco2_Click

        AddHandler ButtonB11.Click, AddressOf botonHabitacionPanel2barco3_Click
        AddHandler ButtonB12.Click, AddressOf botonHabitacionPanel2barco3_Click
        AddHandler ButtonB13.Click, AddressOf botonHabitacionPanel2barco3_Click
        AddHandler ButtonB14.Click, AddressOf botonHabitacionPanel2barco3_Click
        AddHandler ButtonB15.Click, AddressOf botonHabitacionPanel2barco3_Click

        AddHandler ButtonB16.Click, AddressOf botonHabitacionPanel2barco4_Click
        AddHandler ButtonB17.Click, AddressOf botonHabitacionPanel2barco4_Click
        AddHandler ButtonB18.Click, AddressOf botonHabitacionPanel2barco4_Click
        AddHandler ButtonB19.Click, AddressOf botonHabitacionPanel2barco4_Click
        AddHandler ButtonB20.Click, AddressOf botonHabitacionPanel2barco4_Click

        'planta 1

        AddHandler CheckBoxh101.Click, AddressOf CheckBoxPlanta1_Click
        ' Every floor-1 check box from CheckBoxh101 to CheckBoxh167 is wired to the single
        ' CheckBoxPlanta1_Click handler.
        AddHandler CheckBoxh102.Click, AddressOf CheckBoxPlanta1_Click
        AddHandler CheckBoxh103.Click, AddressOf CheckBoxPlanta1_Click
        AddHandler CheckBoxh104.Click, AddressOf CheckBoxPlanta1_Click
        AddHandler CheckBoxh105.Click, AddressOf CheckBoxPlanta1_Click
        AddHandler CheckBoxh106.Click, AddressOf CheckBoxPlanta1_Click
        AddHandler CheckBoxh107.Click, AddressOf CheckBoxPlanta1_Click
        AddHandler CheckBoxh108.Click, AddressOf CheckBoxPlanta1_Click
        AddHandler CheckBoxh109.Click, AddressOf CheckBoxPlanta1_Click
        AddHandler CheckBoxh110.Click, AddressOf CheckBoxPlanta1_Click
        AddHandler CheckBoxh111.Click, AddressOf CheckBoxPlanta1_Click
        AddHandler CheckBoxh112.Click, AddressOf CheckBoxPlanta1_Click
        AddHandler CheckBoxh113.Click, AddressOf CheckBoxPlanta1_Click
        AddHandler CheckBoxh114.Click, AddressOf CheckBoxPlanta1_Click
        AddHandler CheckBoxh115.Click, AddressOf CheckBoxPlanta1_Click
        AddHandler CheckBoxh116.Click, AddressOf CheckBoxPlanta1_Click
        AddHandler CheckBoxh117.Click, AddressOf CheckBoxPlanta1_Click
        AddHandler CheckBoxh118.Click, AddressOf CheckBoxPlanta1_Click
        AddHandler CheckBoxh119.Click, AddressOf CheckBoxPlanta1_Click

        AddHandler CheckBoxh120.Click, AddressOf CheckBoxPlanta1_Click
        AddHandler CheckBoxh121.Click, AddressOf CheckBoxPlanta1_Click
        AddHandler CheckBoxh122.Click, AddressOf CheckBoxPlanta1_Click
        AddHandler CheckBoxh123.Click, AddressOf CheckBoxPlanta1_Click
        AddHandler CheckBoxh124.Click, AddressOf CheckBoxPlanta1_Click
        AddHandler CheckBoxh125.Click, AddressOf CheckBoxPlanta1_Click
        AddHandler CheckBoxh126.Click, AddressOf CheckBoxPlanta1_Click
        AddHandler CheckBoxh127.Click, AddressOf CheckBoxPlanta1_Click
        AddHandler CheckBoxh128.Click, AddressOf CheckBoxPlanta1_Click
        AddHandler CheckBoxh129.Click, AddressOf CheckBoxPlanta1_Click

        AddHandler CheckBoxh130.Click, AddressOf CheckBoxPlanta1_Click
        AddHandler CheckBoxh131.Click, AddressOf CheckBoxPlanta1_Click
        AddHandler CheckBoxh132.Click, AddressOf CheckBoxPlanta1_Click
        AddHandler CheckBoxh133.Click, AddressOf CheckBoxPlanta1_Click
        AddHandler CheckBoxh134.Click, AddressOf CheckBoxPlanta1_Click
        AddHandler CheckBoxh135.Click, AddressOf CheckBoxPlanta1_Click
        AddHandler CheckBoxh136.Click, AddressOf CheckBoxPlanta1_Click
        AddHandler CheckBoxh137.Click, AddressOf CheckBoxPlanta1_Click
        AddHandler CheckBoxh138.Click, AddressOf CheckBoxPlanta1_Click
        AddHandler CheckBoxh139.Click, AddressOf CheckBoxPlanta1_Click

        AddHandler CheckBoxh140.Click, AddressOf CheckBoxPlanta1_Click
        AddHandler CheckBoxh141.Click, AddressOf CheckBoxPlanta1_Click
        AddHandler CheckBoxh142.Click, AddressOf CheckBoxPlanta1_Click
        AddHandler CheckBoxh143.Click, AddressOf CheckBoxPlanta1_Click
        AddHandler CheckBoxh144.Click, AddressOf CheckBoxPlanta1_Click
        AddHandler CheckBoxh145.Click, AddressOf CheckBoxPlanta1_Click
        AddHandler CheckBoxh146.Click, AddressOf CheckBoxPlanta1_Click
        AddHandler CheckBoxh147.Click, AddressOf CheckBoxPlanta1_Click
        AddHandler CheckBoxh148.Click, AddressOf CheckBoxPlanta1_Click
        AddHandler CheckBoxh149.Click, AddressOf CheckBoxPlanta1_Click
        AddHandler CheckBoxh150.Click, AddressOf CheckBoxPlanta1_Click

        AddHandler CheckBoxh151.Click, AddressOf CheckBoxPlanta1_Click
        AddHandler CheckBoxh152.Click, AddressOf CheckBoxPlanta1_Click
        AddHandler CheckBoxh153.Click, AddressOf CheckBoxPlanta1_Click
        AddHandler CheckBoxh154.Click, AddressOf CheckBoxPlanta1_Click
        AddHandler CheckBoxh155.Click, AddressOf CheckBoxPlanta1_Click
        AddHandler CheckBoxh156.Click, AddressOf CheckBoxPlanta1_Click
        AddHandler CheckBoxh157.Click, AddressOf CheckBoxPlanta1_Click
        AddHandler CheckBoxh158.Click, AddressOf CheckBoxPlanta1_Click
        AddHandler CheckBoxh159.Click, AddressOf CheckBoxPlanta1_Click

        AddHandler CheckBoxh160.Click, AddressOf CheckBoxPlanta1_Click
        AddHandler CheckBoxh161.Click, AddressOf CheckBoxPlanta1_Click
        AddHandler CheckBoxh162.Click, AddressOf CheckBoxPlanta1_Click
        AddHandler CheckBoxh163.Click, AddressOf CheckBoxPlanta1_Click
        AddHandler CheckBoxh164.Click, AddressOf CheckBoxPlanta1_Click
        AddHandler CheckBoxh165.Click, AddressOf CheckBoxPlanta1_Click
        AddHandler CheckBoxh166.Click, AddressOf CheckBoxPlanta1_Click
        AddHandler CheckBoxh167.Click, AddressOf CheckBoxPlanta1_Click

        'PLANTA 2

        AddHandler CheckBoxh201.Click, AddressOf CheckBoxPlanta2_Click
        ' Floor-2 boxes use CheckBoxPlanta2_Click, which reads the room number from characters 10
        ' to 12 of the name. CheckBoxh201 gives "201", and that text must match column 1 of
        ' miArrayHabitaciones for the new summary row to get a price and a capacity.
        AddHandler CheckBoxh202.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler CheckBoxh203.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler CheckBoxh204.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler CheckBoxh205.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler CheckBoxh206.Click, AddressOf CheckBoxPlanta2_Click


        ' No check box for 207, 211 or 225 is wired, matching the floor-2 buttons.
        AddHandler CheckBoxh208.Click, AddressOf CheckBoxPlanta2_Click
        ' CheckBoxh208 and CheckBoxh209 follow 206 directly, because no box for 207 is wired.
        AddHandler CheckBoxh209.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler CheckBoxh210.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler CheckBoxh212.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler CheckBoxh213.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler CheckBoxh214.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler CheckBoxh215.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler CheckBoxh216.Click, AddressOf CheckBoxPlanta2_Click

        AddHandler CheckBoxh217.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler CheckBoxh218.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler CheckBoxh219.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler CheckBoxh220.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler CheckBoxh221.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler CheckBoxh222.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler CheckBoxh223.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler CheckBoxh224.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler CheckBoxh226.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler CheckBoxh227.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler CheckBoxh228.Click, AddressOf CheckBoxPlanta2_Click

        AddHandler CheckBoxh229.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler CheckBoxh230.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler CheckBoxh231.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler CheckBoxh232.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler CheckBoxh233.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler CheckBoxh234.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler CheckBoxh235.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler CheckBoxh236.Click, AddressOf CheckBoxPlanta2_Click

        AddHandler CheckBoxh237.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler CheckBoxh238.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler CheckBoxh239.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler CheckBoxh240.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler CheckBoxh241.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler CheckBoxh242.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler CheckBoxh243.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler CheckBoxh244.Click, AddressOf CheckBoxPlanta2_Click

        AddHandler CheckBoxh245.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler CheckBoxh246.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler CheckBoxh247.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler CheckBoxh248.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler CheckBoxh249.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler CheckBoxh250.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler CheckBoxh251.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler CheckBoxh252.Click, AddressOf CheckBoxPlanta2_Click

        AddHandler CheckBoxh253.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler CheckBoxh254.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler CheckBoxh255.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler CheckBoxh256.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler CheckBoxh257.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler CheckBoxh258.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler CheckBoxh259.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler CheckBoxh260.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler CheckBoxh261.Click, AddressOf CheckBoxPlanta2_Click

        'BARCOS

        AddHandler CheckBoxB1.Click, AddressOf CheckBoxPlanta2_Click
        ' Cabin check boxes, like CheckBoxB1 above, use the floor-2 handler rather than one of
        ' their own.
        AddHandler CheckBoxB2.Click, AddressOf CheckBoxPlanta2_Click
        ' For a cabin box the same slice yields a shorter number. "CheckBoxB12" has eleven
        ' characters, so Mid(name, 10, 3) returns "12". The floor-2 handler then looks that number
        ' up in miArrayHabitaciones and colours ButtonB12.
        AddHandler CheckBoxB3.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler CheckBoxB4.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler CheckBoxB5.Click, AddressOf CheckBoxPlanta2_Click

        AddHandler CheckBoxB6.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler CheckBoxB7.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler CheckBoxB8.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler CheckBoxB9.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler CheckBoxB10.Click, AddressOf CheckBoxPlanta2_Click

        AddHandler CheckBoxB11.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler CheckBoxB12.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler CheckBoxB13.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler CheckBoxB14.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler CheckBoxB15.Click, AddressOf CheckBoxPlanta2_Click

        AddHandler CheckBoxB16.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler CheckBoxB17.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler CheckBoxB18.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler CheckBoxB19.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler CheckBoxB20.Click, AddressOf CheckBoxPlanta2_Click

        ' LabelresPAX holds the booked guest count, copied from rrPAX. Every red-or-grey decision
        ' in this method and in CheckBoxPlanta2_Click compares the placed guests against this
        ' label.
        Me.LabelresPAX.Text = rrPAX
        ' At this point the grid still holds whatever was bound before this load. The booking's
        ' own lines are only bound further down, and the count is taken again at the end.
        If DataGridViewrhhabitas.Rows.Count = 0 Then
            ' Assigning 0 to Text stores "0" through Visual Basic's implicit conversion.
            Me.LabelresPAXrest.Text = 0
        Else
            Dim contador As Integer = 0
            Dim fila As DataGridViewRow
            ' This loop adds real guests and extra beds for every grid row. A room with several
            ' nightly lines is counted once per line here, unlike the final recount at the end of
            ' the method.
            For Each fila In Me.DataGridViewrhhabitas.Rows
                contador = contador + fila.Cells("drespaxreal").Value + fila.Cells("DRESSUPLETORIA").Value
            Next
            ' This figure is provisional. The grid is rebound further down and counted again.
            Me.LabelresPAXrest.Text = contador

        End If
        ' Red marks more guests placed than booked. Val turns each label's text back into a
        ' number, with an empty label reading as 0.
        If Val(LabelresPAX.Text) < Val(LabelresPAXrest.Text) Then
            LabelresPAXrest.BackColor = Color.Red
        Else
            ' The label is grey when the guests placed are equal to or fewer than the guests
            ' booked.
            LabelresPAXrest.BackColor = Color.LightGray
        End If

        ' These are inner joins, so a room with no matching bed type, room type, heating or state
        ' row is left out of dt. Its button then keeps its designer colour. Only rows from this
        ' query size the array.
        Dim comandod As New SqlCommand("SELECT HAID,HANUMEROHAB,HANOMBRE,HATIPOHABITACION,HATIPOESTACIA,HAIDCALEFACCION,HAESTADO,HAIMAGEN1,
            HAIMAGEN2,HAIMAGEN3,HAIDCAMA,HAHABIZQ,HAHABDCHA,HAHABENFRENTE,HAPRECIO,HABANO,HALAVABO,HADUCHA,HAWC,HAREFORMADO,HACAPACIDAD,
            HAANCHOCAMA,HAVISTACRUZ,HASISUPLETORIA,
            HASILLARUEDAS,HAPLANTA,TCNOMBRECAMA,CHNOMBRE,CFNOMBRE,TEHESTADO,HAPANEL
            FROM HABITACIONES 
            inner join TIPOCAMA on HAIDCAMA = TCID
            inner join TIPOHABITACION on HATIPOHABITACION = CHID
            inner join CALEFACCION on HAIDCALEFACCION = CFID
            inner join TIPOESTADO on HAESTADO = TEHID
            order by HANUMEROHAB", conrrh)

        ' The room query below reads the whole HABITACIONES table through four lookups, so it is
        ' the slowest step of the load. That is why it gets the longer timeout.
        Dim sd = New SqlDataAdapter(comandod)
        Dim dt = New DataTable()
        ' The timeout is set before Fill so that it applies to this query. 100 seconds replaces
        ' the 30-second default of SqlCommand.
        comandod.CommandTimeout = 100
        Try
            sd.Fill(dt)
        Catch ex As Exception
            MsgBox("No se ha podido obtener las habitaciones disponibles" & vbLf & ex.Message, MsgBoxStyle.Critical)
            Cursor = Cursors.Default
            conrrh.Close()
            Return
        End Try
        ' CheckBoxPlanta2_Click searches rows 0 to cuantashabitaciones - 1. It therefore sees
        ' exactly the rows filled below, and not the extra row that ReDim adds.
        cuantashabitaciones = dt.Rows.Count ' para saber el tamaño del array

        ' cuantasHabitaHay is given the same row count as cuantashabitaciones.
        cuantasHabitaHay = dt.Rows.Count

        ' ReDim takes upper bounds and drops any earlier contents. With 120 rooms this gives rows
        ' 0 to 120 and columns 0 to 30. Row 120 is never filled and keeps its defaults. The 31
        ' columns match the 31 fields copied below.
        ReDim miArrayHabitaciones(cuantashabitaciones, 30)

        ' Each query row becomes one array row, in HANUMEROHAB order, so array row i and dt row i
        ' describe the same room.
        For i = 0 To dt.Rows.Count - 1
            ' Column positions are fixed by this copy. The colouring loop below reads 1 for the
            ' room number, 6 for the state and 25 for the floor. Moving a field means changing
            ' those indexes too.
            miArrayHabitaciones(i, 0) = dt.Rows(i)("HAID")
            miArrayHabitaciones(i, 1) = dt.Rows(i)("HANUMEROHAB")   ' número habitacion
            miArrayHabitaciones(i, 2) = dt.Rows(i)("HANOMBRE")   ' sobre nombre habitación
            miArrayHabitaciones(i, 3) = dt.Rows(i)("HATIPOHABITACION")   ' TIPO HABITACION
            miArrayHabitaciones(i, 4) = dt.Rows(i)("HATIPOESTACIA")   ' TIPOESTANCIA
            miArrayHabitaciones(i, 5) = dt.Rows(i)("HAIDCALEFACCION")
            miArrayHabitaciones(i, 6) = dt.Rows(i)("HAESTADO")
            miArrayHabitaciones(i, 7) = dt.Rows(i)("HAIMAGEN1")
            miArrayHabitaciones(i, 8) = dt.Rows(i)("HAIMAGEN2")
            miArrayHabitaciones(i, 9) = dt.Rows(i)("HAIMAGEN3")
            miArrayHabitaciones(i, 10) = dt.Rows(i)("HAIDCAMA")
            miArrayHabitaciones(i, 11) = dt.Rows(i)("HAHABIZQ")
            miArrayHabitaciones(i, 12) = dt.Rows(i)("HAHABDCHA")
            miArrayHabitaciones(i, 13) = dt.Rows(i)("HAHABENFRENTE")
            ' Column 14 holds the price that CheckBoxPlanta2_Click copies into the DRESPRECIO
            ' position of a new summary row.
            miArrayHabitaciones(i, 14) = dt.Rows(i)("HAPRECIO")
            miArrayHabitaciones(i, 15) = dt.Rows(i)("HABANO")
            miArrayHabitaciones(i, 16) = dt.Rows(i)("HALAVABO")
            miArrayHabitaciones(i, 17) = dt.Rows(i)("HADUCHA")
            miArrayHabitaciones(i, 18) = dt.Rows(i)("HAWC")
            miArrayHabitaciones(i, 19) = dt.Rows(i)("HAREFORMADO")
            ' Column 20, the capacity, becomes the DRESPAXREAL value of a row added by
            ' CheckBoxPlanta2_Click. A newly ticked room is therefore counted as full.
            miArrayHabitaciones(i, 20) = dt.Rows(i)("HACAPACIDAD")
            miArrayHabitaciones(i, 21) = dt.Rows(i)("HAANCHOCAMA")
            miArrayHabitaciones(i, 22) = dt.Rows(i)("HAVISTACRUZ")
            ' Column 23 is also read by CheckBoxPlanta2_Click, into a local of its own, when it
            ' matches a room.
            miArrayHabitaciones(i, 23) = dt.Rows(i)("HASISUPLETORIA")
            miArrayHabitaciones(i, 24) = dt.Rows(i)("HASILLARUEDAS")
            miArrayHabitaciones(i, 25) = dt.Rows(i)("HAPLANTA")
            miArrayHabitaciones(i, 26) = dt.Rows(i)("TCNOMBRECAMA")
            miArrayHabitaciones(i, 27) = dt.Rows(i)("CHNOMBRE")
            miArrayHabitaciones(i, 28) = dt.Rows(i)("CFNOMBRE")
            miArrayHabitaciones(i, 29) = dt.Rows(i)("TEHESTADO")
            ' Column 30 is the last of the 31 columns. Adding a field means raising the second
            ' bound in the ReDim above.
            miArrayHabitaciones(i, 30) = dt.Rows(i)("HAPANEL")
        Next i

        ' The loop runs to cuantashabitaciones inclusive, so it also visits the one row that was
        ' left unfilled. Each room row is compared against every button of every panel.
        For i = 0 To cuantashabitaciones

            ' One Control variable serves every For Each below within each pass of i.
            Dim control As Control
            ' A room whose HAPLANTA is 2 skips the floor-1 panels. Every other value goes through
            ' them, including floor 1. The floor-2 and cabin panels below are scanned for every
            ' row, whatever its floor. Matching is by number alone, so a room number that appears
            ' on both floors colours both buttons.
            If (miArrayHabitaciones(i, 25) = 2) Then
                ' no las pinta porque no tienen planta
            Else
                For Each control In Panel1arriba1.Controls
                    ' Mid keeps the three characters after the seven-letter prefix. "Buttonh117"
                    ' gives "117" and "ButtonB12" gives "12", so only room numbers up to three
                    ' characters long can match. A longer number is compared by its first three
                    ' characters only. For a "CheckBoxh" name the slice is "xh" plus a digit, not
                    ' a room number, so this match only reaches the buttons.
                    If Mid(control.Name, 8, 3) = miArrayHabitaciones(i, 1) Then
                        ' On the floor-1 panels, states 3 and 4 paint red, state 5 paints orange,
                        ' and every other state paints lime green. That includes 6, 7 and any
                        ' unlisted value. Keep the eight floor-1 copies of this Select in step
                        ' when the rule changes.
                        Select Case miArrayHabitaciones(i, 6)
                            Case 0
                                control.BackColor = Color.LimeGreen
                            Case 1
                                control.BackColor = Color.LimeGreen
                            Case 2
                                control.BackColor = Color.LimeGreen
                            Case 3
                                control.BackColor = Color.Red
                            Case 4
                                control.BackColor = Color.Red
                            Case 5
                                control.BackColor = Color.Orange
                            Case Else
                                control.BackColor = Color.LimeGreen
                        End Select
                    End If
                Next
                ' Trace for this panel: room 118 in state 5 matches Buttonh118, because
                ' Mid("Buttonh118", 8, 3) is "118". The button turns orange. The same comparison
                ' then runs on each of the remaining floor-1 panels.
                For Each control In Panel1arriba2.Controls
                    If Mid(control.Name, 8, 3) = miArrayHabitaciones(i, 1) Then
                        Select Case miArrayHabitaciones(i, 6)
                            Case 0
                                control.BackColor = Color.LimeGreen
                            Case 1
                                control.BackColor = Color.LimeGreen
                            Case 2
                                control.BackColor = Color.LimeGreen
                            Case 3
                                control.BackColor = Color.Red
                            Case 4
                                control.BackColor = Color.Red
                            Case 5
                                control.BackColor = Color.Orange
                            Case Else
                                control.BackColor = Color.LimeGreen
                        End Select
                    End If
                Next
                For Each control In Panel1izqlat.Controls
                    If Mid(control.Name, 8, 3) = miArrayHabitaciones(i, 1) Then
                        Select Case miArrayHabitaciones(i, 6)
                            Case 0
                                control.BackColor = Color.LimeGreen
                            Case 1
                                control.BackColor = Color.LimeGreen
                            Case 2
                                control.BackColor = Color.LimeGreen
                            Case 3
                                control.BackColor = Color.Red
                            Case 4
                                control.BackColor = Color.Red
                            Case 5
                                control.BackColor = Color.Orange
                            Case Else
                                control.BackColor = Color.LimeGreen
                        End Select
                    End If
                Next

                For Each control In Panel1dchlat.Controls
                    If Mid(control.Name, 8, 3) = miArrayHabitaciones(i, 1) Then
                        Select Case miArrayHabitaciones(i, 6)
                            Case 0
                                control.BackColor = Color.LimeGreen
                            Case 1
                                control.BackColor = Color.LimeGreen
                            Case 2
                                control.BackColor = Color.LimeGreen
                            Case 3
                                control.BackColor = Color.Red
                            Case 4
                                control.BackColor = Color.Red
                            Case 5
                                control.BackColor = Color.Orange
                            Case Else
                                control.BackColor = Color.LimeGreen
                        End Select
                    End If
                Next

                For Each control In Panel1iqzabaj.Controls
                    If Mid(control.Name, 8, 3) = miArrayHabitaciones(i, 1) Then
                        Select Case miArrayHabitaciones(i, 6)
                            Case 0
                                control.BackColor = Color.LimeGreen
                            Case 1
                                control.BackColor = Color.LimeGreen
                            Case 2
                                control.BackColor = Color.LimeGreen
                            Case 3
                                control.BackColor = Color.Red
                            Case 4
                                control.BackColor = Color.Red
                            Case 5
                                control.BackColor = Color.Orange
                            Case Else
                                control.BackColor = Color.LimeGreen
                        End Select
                    End If
                Next

                For Each control In Panel1dchabaj.Controls
                    If Mid(control.Name, 8, 3) = miArrayHabitaciones(i, 1) Then
                        Select Case miArrayHabitaciones(i, 6)
                            Case 0
                                control.BackColor = Color.LimeGreen
                            Case 1
                                control.BackColor = Color.LimeGreen
                            Case 2
                                control.BackColor = Color.LimeGreen
                            Case 3
                                control.BackColor = Color.Red
                            Case 4
                                control.BackColor = Color.Red
                            Case 5
                                control.BackColor = Color.Orange
                            Case Else
                                control.BackColor = Color.LimeGreen
                        End Select
                    End If
                Next
                ' The two extra lower panels of floor 1, iqzabaj2 and dchabaj2, get the same state
                ' rule as the other floor-1 panels.
                For Each control In Panel1iqzabaj2.Controls
                    If Mid(control.Name, 8, 3) = miArrayHabitaciones(i, 1) Then
                        Select Case miArrayHabitaciones(i, 6)
                            Case 0
                                control.BackColor = Color.LimeGreen
                            Case 1
                                control.BackColor = Color.LimeGreen
                            Case 2
                                control.BackColor = Color.LimeGreen
                            Case 3
                                control.BackColor = Color.Red
                            Case 4
                                control.BackColor = Color.Red
                            Case 5
                                control.BackColor = Color.Orange
                            Case Else
                                control.BackColor = Color.LimeGreen
                        End Select
                    End If
                Next

                For Each control In Panel1dchabaj2.Controls
                    If Mid(control.Name, 8, 3) = miArrayHabitaciones(i, 1) Then
                        Select Case miArrayHabitaciones(i, 6)
                            Case 0
                                control.BackColor = Color.LimeGreen
                            Case 1
                                control.BackColor = Color.LimeGreen
                            Case 2
                                control.BackColor = Color.LimeGreen
                            Case 3
                                control.BackColor = Color.Red
                            Case 4
                                control.BackColor = Color.Red
                            Case 5
                                control.BackColor = Color.Orange
                            Case Else
                                control.BackColor = Color.LimeGreen
                        End Select
                    End If
                Next
            End If

            'planta 2
            For Each control In Panel2arriba1.Controls
                If Mid(control.Name, 8, 3) = miArrayHabitaciones(i, 1) Then
                    ' On the floor-2 and cabin panels, states 6 and 7 get their own colours, pink
                    ' and sky blue. Any state not listed leaves the button's designer colour as it
                    ' was. Keep these copies in step with each other.
                    Select Case miArrayHabitaciones(i, 6)
                        Case 0
                            control.BackColor = Color.LimeGreen
                        Case 1
                            control.BackColor = Color.LimeGreen
                        Case 2
                            control.BackColor = Color.LimeGreen
                        Case 3
                            control.BackColor = Color.Red
                        Case 4
                            control.BackColor = Color.Red
                        Case 5
                            control.BackColor = Color.Orange
                        Case 7
                            control.BackColor = Color.DeepSkyBlue
                        Case 6
                            control.BackColor = Color.Pink
                    End Select
                End If
            Next
            ' Trace for the floor-2 rule: room 230 in state 6 matches Buttonh230 and turns pink.
            ' In state 8 the button keeps whatever colour it already had, because these Selects
            ' have no Case Else.
            For Each control In Panel2arriba2.Controls
                If Mid(control.Name, 8, 3) = miArrayHabitaciones(i, 1) Then
                    Select Case miArrayHabitaciones(i, 6)
                        Case 0
                            control.BackColor = Color.LimeGreen
                        Case 1
                            control.BackColor = Color.LimeGreen
                        Case 2
                            control.BackColor = Color.LimeGreen
                        Case 3
                            control.BackColor = Color.Red
                        Case 4
                            control.BackColor = Color.Red
                        Case 5
                            control.BackColor = Color.Orange
                        Case 7
                            control.BackColor = Color.DeepSkyBlue
                        Case 6
                            control.BackColor = Color.Pink
                    End Select
                End If
            Next
            For Each control In Panel2izqlat.Controls
                If Mid(control.Name, 8, 3) = miArrayHabitaciones(i, 1) Then
                    Select Case miArrayHabitaciones(i, 6)
                        Case 0
                            control.BackColor = Color.LimeGreen
                        Case 1
                            control.BackColor = Color.LimeGreen
                        Case 2
                            control.BackColor = Color.LimeGreen
                        Case 3
                            control.BackColor = Color.Red
                        Case 4
                            control.BackColor = Color.Red
                        Case 5
                            control.BackColor = Color.Orange
                        Case 7
                            control.BackColor = Color.DeepSkyBlue
                        Case 6
                            control.BackColor = Color.Pink
                    End Select
                End If
            Next
            For Each control In Panel2dchlat.Controls
                If Mid(control.Name, 8, 3) = miArrayHabitaciones(i, 1) Then
                    Select Case miArrayHabitaciones(i, 6)
                        Case 0
                            control.BackColor = Color.LimeGreen
                        Case 1
                            control.BackColor = Color.LimeGreen
                        Case 2
                            control.BackColor = Color.LimeGreen
                        Case 3
                            control.BackColor = Color.Red
                        Case 4
                            control.BackColor = Color.Red
                        Case 5
                            control.BackColor = Color.Orange
                        Case 7
                            control.BackColor = Color.DeepSkyBlue
                        Case 6
                            control.BackColor = Color.Pink
                    End Select
                End If
            Next
            For Each control In Panel2iqzabaj.Controls
                If Mid(control.Name, 8, 3) = miArrayHabitaciones(i, 1) Then
                    Select Case miArrayHabitaciones(i, 6)
                        Case 0
                            control.BackColor = Color.LimeGreen
                        Case 1
                            control.BackColor = Color.LimeGreen
                        Case 2
                            control.BackColor = Color.LimeGreen
                        Case 3
                            control.BackColor = Color.Red
                        Case 4
                            control.BackColor = Color.Red
                        Case 5
                            control.BackColor = Color.Orange
                        Case 7
                            control.BackColor = Color.DeepSkyBlue
                        Case 6
                            control.BackColor = Color.Pink
                    End Select
                End If
            Next
            For Each control In Panel2dchabaj.Controls
                If Mid(control.Name, 8, 3) = miArrayHabitaciones(i, 1) Then
                    Select Case miArrayHabitaciones(i, 6)
                        Case 0
                            control.BackColor = Color.LimeGreen
                        Case 1
                            control.BackColor = Color.LimeGreen
                        Case 2
                            control.BackColor = Color.LimeGreen
                        Case 3
                            control.BackColor = Color.Red
                        Case 4
                            control.BackColor = Color.Red
                        Case 5
                            control.BackColor = Color.Orange
                        Case 7
                            control.BackColor = Color.DeepSkyBlue
                        Case 6
                            control.BackColor = Color.Pink
                    End Select
                End If
            Next
            ' The cabin panels use the same slice. "ButtonB7" gives "7", which is compared with
            ' column 1. A cabin is coloured only if its HANUMEROHAB holds the bare number 7.
            For Each control In Panelbarco1.Controls
                If Mid(control.Name, 8, 3) = miArrayHabitaciones(i, 1) Then
                    Select Case miArrayHabitaciones(i, 6)
                        Case 0
                            control.BackColor = Color.LimeGreen
                        Case 1
                            control.BackColor = Color.LimeGreen
                        Case 2
                            control.BackColor = Color.LimeGreen
                        Case 3
                            control.BackColor = Color.Red
                        Case 4
                            control.BackColor = Color.Red
                        Case 5
                            control.BackColor = Color.Orange
                        Case 7
                            control.BackColor = Color.DeepSkyBlue
                        Case 6
                            control.BackColor = Color.Pink
                    End Select
                End If
            Next
            For Each control In Panelbarco2.Controls
                If Mid(control.Name, 8, 3) = miArrayHabitaciones(i, 1) Then
                    Select Case miArrayHabitaciones(i, 6)
                        Case 0
                            control.BackColor = Color.LimeGreen
                        Case 1
                            control.BackColor = Color.LimeGreen
                        Case 2
                            control.BackColor = Color.LimeGreen
                        Case 3
                            control.BackColor = Color.Red
                        Case 4
                            control.BackColor = Color.Red
                        Case 5
                            control.BackColor = Color.Orange
                        Case 7
                            control.BackColor = Color.DeepSkyBlue
                        Case 6
                            control.BackColor = Color.Pink
                    End Select
                End If
            Next
            For Each control In Panelbarco3.Controls
                If Mid(control.Name, 8, 3) = miArrayHabitaciones(i, 1) Then
                    Select Case miArrayHabitaciones(i, 6)
                        Case 0
                            control.BackColor = Color.LimeGreen
                        Case 1
                            control.BackColor = Color.LimeGreen
                        Case 2
                            control.BackColor = Color.LimeGreen
                        Case 3
                            control.BackColor = Color.Red
                        Case 4
                            control.BackColor = Color.Red
                        Case 5
                            control.BackColor = Color.Orange
                        Case 7
                            control.BackColor = Color.DeepSkyBlue
                        Case 6
                            control.BackColor = Color.Pink
                    End Select
                End If
            Next
            For Each control In Panelbarco4.Controls
                If Mid(control.Name, 8, 3) = miArrayHabitaciones(i, 1) Then
                    Select Case miArrayHabitaciones(i, 6)
                        Case 0
                            control.BackColor = Color.LimeGreen
                        Case 1
                            control.BackColor = Color.LimeGreen
                        Case 2
                            control.BackColor = Color.LimeGreen
                        Case 3
                            control.BackColor = Color.Red
                        Case 4
                            control.BackColor = Color.Red
                        Case 5
                            control.BackColor = Color.Orange
                        Case 7
                            control.BackColor = Color.DeepSkyBlue
                        Case 6
                            control.BackColor = Color.Pink
                    End Select
                End If
            Next
            ' The two extra floor-2 panels are checked last, for every row, like the rest of the
            ' floor-2 group.
            For Each control In Panel2abajoextraiqz.Controls
                If Mid(control.Name, 8, 3) = miArrayHabitaciones(i, 1) Then
                    Select Case miArrayHabitaciones(i, 6)
                        Case 0
                            control.BackColor = Color.LimeGreen
                        Case 1
                            control.BackColor = Color.LimeGreen
                        Case 2
                            control.BackColor = Color.LimeGreen
                        Case 3
                            control.BackColor = Color.Red
                        Case 4
                            control.BackColor = Color.Red
                        Case 5
                            control.BackColor = Color.Orange
                        Case 7
                            control.BackColor = Color.DeepSkyBlue
                        Case 6
                            control.BackColor = Color.Pink
                    End Select
                End If
            Next
            For Each control In Panel2abajoextradch.Controls
                If Mid(control.Name, 8, 3) = miArrayHabitaciones(i, 1) Then
                    ' This is the only floor-2 panel whose Select has a Case Else: an unlisted
                    ' state paints red here, where the other floor-2 panels leave the colour
                    ' alone.
                    Select Case miArrayHabitaciones(i, 6)
                        Case 0
                            control.BackColor = Color.LimeGreen
                        Case 1
                            control.BackColor = Color.LimeGreen
                        Case 2
                            control.BackColor = Color.LimeGreen
                        Case 3
                            control.BackColor = Color.Red
                        Case 4
                            control.BackColor = Color.Red
                        Case 5
                            control.BackColor = Color.Orange
                        Case 7
                            control.BackColor = Color.DeepSkyBlue
                        Case 6
                            control.BackColor = Color.Pink
                        Case Else
                            control.BackColor = Color.Red
                    End Select
                End If
            Next
        Next
        ' The table that was bound before is emptied before the grid is unbound. Any other code
        ' holding that same table then sees it with no rows.
        dtLimpia = DataGridViewrhhabitas.DataSource
        ' dtLimpia is a class field, so it holds whatever table the grid was bound to when this
        ' load began. If the grid has no source, the Clear is skipped.
        If Not dtLimpia Is Nothing Then
            dtLimpia.Rows.Clear()
        End If
        ' The grid is bound to dtr alone from here on. The column positions set below assume its
        ' columns follow the order of the next SELECT.
        DataGridViewrhhabitas.DataSource = Nothing

        ' This SELECT's column order is also the layout CheckBoxPlanta2_Click fills by index when
        ' it adds a row. Position 0 is DRESIDRESERVA, 1 DRESHABITACION, 2 DRESDESCUENTO, 3
        ' DRESPRECIO and 7 DRESPAXREAL. Positions 9 to 14 run from DRESSUPLETORIA to DRESINVITADO
        ' and are set to "0", and 15, DRESQUIENINVITA, is set empty. The dates at 4 to 6, DRESID
        ' at 8 and DRESSUPCRUZ at 16 are left unset there.
        Dim comandor As New SqlCommand("SELECT DRESIDRESERVA,DRESHABITACION,DRESDESCUENTO,DRESPRECIO,DRESFECHA,DRESFECHAINI, DRESFECHAFIN, DRESPAXREAL,DRESID
        ,DRESSUPLETORIA,DRESCUNA,DRESCALENTADOR,DRESSUPCAMBHAB,DRESDIASSUP,DRESINVITADO,DRESQUIENINVITA,DRESSUPCRUZ
        FROM DETALLERESERVAS WHERE DRESIDRESERVA = @idreserva", conrrh)
        ' The booking id is sent as text, so the server converts it to DRESIDRESERVA's type when
        ' comparing.
        comandor.Parameters.AddWithValue("@idreserva", CStr(rridreserva))

        ' This query runs on the same connection, which is still open after the room query.
        Dim sdr = New SqlDataAdapter(comandor)
        Dim dtr = New DataTable()
        comandor.CommandTimeout = 100
        Try
            ' If this Fill fails, the grid stays unbound, because its DataSource was cleared above
            ' and dtr is never assigned.
            sdr.Fill(dtr)
        Catch ex As Exception
            MsgBox("No se ha podido obtener las habitaciones disponibles" & vbLf & ex.Message, MsgBoxStyle.Critical)
            Cursor = Cursors.Default
            conrrh.Close()
            Return
        End Try
        ' From here on the grid's DataSource is dtr. CheckBoxPlanta2_Click casts it back to a
        ' DataTable to add rows, and deletes rows through their DataRowView when a box is
        ' unticked.
        DataGridViewrhhabitas.DataSource = dtr
        ' Columns are addressed by position, in the order of the SELECT above. Column 0 is
        ' DRESIDRESERVA, 1 is the room and 8 is the hidden DRESID. Reordering the SELECT means
        ' renumbering these lines.
        With DataGridViewrhhabitas
            ' Position 0 carries the booking id. It is the same value CheckBoxPlanta2_Click writes
            ' from rridreserva into each row it adds.
            .Columns(0).HeaderText = "ID"
            .Columns(0).Width = 30
            .Columns(1).HeaderText = "Habt"
            .Columns(1).Width = 40
            .Columns(2).HeaderText = "Dto"
            .Columns(2).Width = 25
            .Columns(3).HeaderText = "Precio"
            .Columns(3).Width = 50
            ' Position 4, DRESFECHA, is hidden. The visible date is DRESFECHAINI at position 5,
            ' under the "Dia" header.
            .Columns(4).Visible = False
            .Columns(5).HeaderText = "Dia"
            .Columns(5).Width = 75
            ' Position 6, DRESFECHAFIN, is hidden as well.
            .Columns(6).Visible = False
            ' Position 7 is DRESPAXREAL, the real guest count that every recount sums.
            .Columns(7).HeaderText = "PX"
            .Columns(7).Width = 25
            .Columns(8).Visible = False
            ' Positions 9 to 12 show DRESSUPLETORIA, DRESCUNA, DRESCALENTADOR and DRESSUPCAMBHAB
            ' under short headers.
            .Columns(9).HeaderText = "Sp"
            .Columns(9).Width = 25
            .Columns(10).HeaderText = "Cu"
            .Columns(10).Width = 25
            .Columns(11).HeaderText = "Cf"
            .Columns(11).Width = 35
            .Columns(12).HeaderText = "SCH"
            .Columns(12).Width = 35
            ' Positions 13 to 16 are DRESDIASSUP, DRESINVITADO, DRESQUIENINVITA and DRESSUPCRUZ.
            ' They stay in the table and are only hidden from view.
            .Columns(13).Visible = False
            .Columns(14).Visible = False
            .Columns(15).Visible = False
            .Columns(16).Visible = False
        End With
        ' If the booking has no lines, this block is skipped, and the label keeps its earlier
        ' figure until the final recount below replaces it.
        If dtr.Rows.Count > 0 Then

            ' This count starts from zero for the booking's own lines. The earlier count near the
            ' top of the method looked at the grid's previous contents.
            Dim contador As Integer = 0
            Dim fila As DataGridViewRow
            ' The loop walks the grid rows, not dtr's rows. Writing a cell writes through to the
            ' bound DataRow, so dtr holds the adjusted prices afterwards.
            For Each fila In Me.DataGridViewrhhabitas.Rows
                ' This compares text, not numbers. A discount whose trimmed text sorts after "0"
                ' counts, such as "5", "10" or "0.5". "0", an empty value and a text starting with
                ' "-" do not.
                If Trim(fila.Cells("DRESDESCUENTO").Value) > "0" Then
                    Dim dto1 As Decimal
                    Dim dto2 As Decimal
                    ' Worked example: a price of 80 with DRESDESCUENTO 10 gives dto1 0.10, dto2 8
                    ' and a net price of 72. The discount is read as a percentage of the line
                    ' price.
                    dto1 = fila.Cells("DRESDESCUENTO").Value / 100
                    dto2 = dto1 * fila.Cells("DRESPRECIO").Value
                    ' The discounted price is written back into the bound table as formatted text.
                    ' This method sends no update to the server, so only the grid and dtr see the
                    ' change.
                    fila.Cells("DRESPRECIO").Value = Format(fila.Cells("DRESPRECIO").Value - dto2, "#.#0")

                End If

                ' Every row's price is formatted, discounted or not. A discounted row passes
                ' through Format twice, the second time on its already formatted value.
                fila.Cells("DRESPRECIO").Value = Format(fila.Cells("DRESPRECIO").Value, "#.#0")
                ' Only DRESPAXREAL is summed here, without DRESSUPLETORIA. The label set from this
                ' count is replaced by the full recount at the end of the method.
                contador = contador + fila.Cells("DRESPAXREAL").Value
            Next
            ' This interim figure leaves out extra beds and counts every nightly line. Two nights
            ' of a room with 2 guests give 4 here.
            Me.LabelresPAXrest.Text = contador

            ' This colour is provisional too. The last comparison in the method decides it.
            If Val(LabelresPAX.Text) < Val(LabelresPAXrest.Text) Then
                LabelresPAXrest.BackColor = Color.Red
            Else
                LabelresPAXrest.BackColor = Color.LightGray
            End If

        End If
        ' The booking id and dates shown here come from values set before the form loads, not from
        ' the queries above.
        Labelresid.Text = rridreserva
        Labelresdesde.Text = rrfechaini
        ' CDate throws on a value it cannot read as a date under the current culture, and nothing
        ' catches it here. A bad rrfechafin stops the load at this line.
        Dim fechfin = CDate(rrfechafin)
        ' Only the first ten characters are shown, which is the length of a day/month/year date
        ' without its time part.
        Labelreshasta.Text = Mid(rrfechafin, 1, 10)

        Dim numero As String
        ' Every booking line is visited, so a room booked for several nights is found several
        ' times. Ticking and reddening it again changes nothing.
        For i = 0 To dtr.Rows.Count - 1
            ' Convert.ToString turns a DBNull room into an empty string. The names built from it
            ' then match no control.
            numero = Convert.ToString(dtr.Rows(i)("DRESHABITACION"))
            ' Controls lists direct children only. A check box found here must sit directly in
            ' Panel1Planta1r, not in a nested container. A control with this name must be a
            ' CheckBox, or DirectCast throws.
            For Each Control As Control In Panel1Planta1r.Controls
                ' Trim removes padding, so a value of "205 " still builds the name "CheckBoxh205".
                If Control.Name = "CheckBoxh" & numero.Trim Then
                    Dim buscaboton As CheckBox = DirectCast(Control, CheckBox)
                    ' Setting Checked in code raises CheckedChanged, not Click. The Click handlers
                    ' wired above therefore do not run for the rooms ticked here.
                    buscaboton.Checked = True
                    ' Exit For ends only this panel's search. The floor-2 panel and every button
                    ' panel below are still searched for the same number.
                    Exit For
                End If
            Next
            For Each Control As Control In PanelPlanta2r.Controls
                ' Cabin check boxes are searched for only in the floor-2 panel, under either
                ' prefix. A cabin box placed in the floor-1 panel would never be ticked.
                If Control.Name = "CheckBoxh" & numero.Trim Or Control.Name = "CheckBoxB" & numero.Trim Then
                    Dim buscaboton As CheckBox = DirectCast(Control, CheckBox)
                    buscaboton.Checked = True
                    Exit For
                End If
            Next
            ' Buttons are looked up panel by panel. A room button moved to a panel not listed in
            ' this block stays uncoloured for the booking's rooms.
            For Each Control As Control In Panel1arriba1.Controls
                ' A line for room 117 builds "Buttonh117" and finds that button in this panel, if
                ' it is there.
                If Control.Name = "Buttonh" & numero.Trim Then
                    Dim buscaboton As Button = DirectCast(Control, Button)
                    ' Red is applied after the state colouring, so it overrides whatever colour
                    ' the room's state gave. Moving this block before the state loop would let the
                    ' state colour win instead.
                    buscaboton.BackColor = Color.Red
                    Exit For
                End If
            Next
            ' Each remaining floor-1 panel is searched in turn with the same name, because nothing
            ' records which panel already held the button.
            For Each Control As Control In Panel1arriba2.Controls
                If Control.Name = "Buttonh" & numero.Trim Then
                    Dim buscaboton As Button = DirectCast(Control, Button)
                    buscaboton.BackColor = Color.Red
                    Exit For
                End If
            Next
            For Each Control As Control In Panel1dchlat.Controls
                If Control.Name = "Buttonh" & numero.Trim Then
                    Dim buscaboton As Button = DirectCast(Control, Button)
                    buscaboton.BackColor = Color.Red
                    Exit For
                End If
            Next
            For Each Control As Control In Panel1izqlat.Controls
                If Control.Name = "Buttonh" & numero.Trim Then
                    Dim buscaboton As Button = DirectCast(Control, Button)
                    buscaboton.BackColor = Color.Red
                    Exit For
                End If
            Next
            For Each Control As Control In Panel1iqzabaj.Controls
                If Control.Name = "Buttonh" & numero.Trim Then
                    Dim buscaboton As Button = DirectCast(Control, Button)
                    buscaboton.BackColor = Color.Red
                    Exit For
                End If
            Next
            For Each Control As Control In Panel1iqzabaj2.Controls
                If Control.Name = "Buttonh" & numero.Trim Then
                    Dim buscaboton As Button = DirectCast(Control, Button)
                    buscaboton.BackColor = Color.Red
                    Exit For
                End If
            Next
            For Each Control As Control In Panel1dchabaj2.Controls
                If Control.Name = "Buttonh" & numero.Trim Then
                    Dim buscaboton As Button = DirectCast(Control, Button)
                    buscaboton.BackColor = Color.Red
                    Exit For
                End If
            Next
            For Each Control As Control In Panel1dchabaj.Controls
                If Control.Name = "Buttonh" & numero.Trim Then
                    Dim buscaboton As Button = DirectCast(Control, Button)
                    buscaboton.BackColor = Color.Red
                    Exit For
                End If
            Next
            ' PLANTA 2

            For Each Control As Control In Panel2arriba1.Controls
                ' The floor-2 room buttons start here. Cabin buttons are matched with the
                ' "ButtonB" prefix further down.
                If Control.Name = "Buttonh" & numero.Trim Then
                    Dim buscaboton As Button = DirectCast(Control, Button)
                    buscaboton.BackColor = Color.Red
                    Exit For
                End If
            Next
            For Each Control As Control In Panel2arriba2.Controls
                If Control.Name = "Buttonh" & numero.Trim Then
                    Dim buscaboton As Button = DirectCast(Control, Button)
                    buscaboton.BackColor = Color.Red
                    Exit For
                End If
            Next
            For Each Control As Control In Panel2dchlat.Controls
                If Control.Name = "Buttonh" & numero.Trim Then
                    Dim buscaboton As Button = DirectCast(Control, Button)
                    buscaboton.BackColor = Color.Red
                    Exit For
                End If
            Next
            For Each Control As Control In Panel2izqlat.Controls
                If Control.Name = "Buttonh" & numero.Trim Then
                    Dim buscaboton As Button = DirectCast(Control, Button)
                    buscaboton.BackColor = Color.Red
                    Exit For
                End If
            Next
            For Each Control As Control In Panel2iqzabaj.Controls
                If Control.Name = "Buttonh" & numero.Trim Then
                    Dim buscaboton As Button = DirectCast(Control, Button)
                    buscaboton.BackColor = Color.Red
                    Exit For
                End If
            Next
            ' Cabin lines match "ButtonB" plus the trimmed room number, so a line for room 12
            ' reddens ButtonB12.
            For Each Control As Control In Panelbarco1.Controls
                If Control.Name = "ButtonB" & numero.Trim Then
                    Dim buscaboton As Button = DirectCast(Control, Button)
                    buscaboton.BackColor = Color.Red
                    Exit For
                End If
            Next
            For Each Control As Control In Panelbarco2.Controls
                If Control.Name = "ButtonB" & numero.Trim Then
                    Dim buscaboton As Button = DirectCast(Control, Button)
                    buscaboton.BackColor = Color.Red
                    Exit For
                End If
            Next
            For Each Control As Control In Panelbarco3.Controls
                If Control.Name = "ButtonB" & numero.Trim Then
                    Dim buscaboton As Button = DirectCast(Control, Button)
                    buscaboton.BackColor = Color.Red
                    Exit For
                End If
            Next
            For Each Control As Control In Panelbarco4.Controls
                If Control.Name = "ButtonB" & numero.Trim Then
                    Dim buscaboton As Button = DirectCast(Control, Button)
                    buscaboton.BackColor = Color.Red
                    Exit For
                End If
            Next
            For Each Control As Control In Panel2dchabaj.Controls
                If Control.Name = "Buttonh" & numero.Trim Then
                    Dim buscaboton As Button = DirectCast(Control, Button)
                    buscaboton.BackColor = Color.Red
                    Exit For
                End If
            Next
            ' The two extra floor-2 panels are searched here. The booking loops therefore cover
            ' the same panels as the state colouring loop.
            For Each Control As Control In Panel2abajoextraiqz.Controls
                If Control.Name = "Buttonh" & numero.Trim Then
                    Dim buscaboton As Button = DirectCast(Control, Button)
                    buscaboton.BackColor = Color.Red
                    Exit For
                End If
            Next
            For Each Control As Control In Panel2abajoextradch.Controls
                If Control.Name = "Buttonh" & numero.Trim Then
                    Dim buscaboton As Button = DirectCast(Control, Button)
                    buscaboton.BackColor = Color.Red
                    Exit For
                End If
            Next
        Next

        '  le ponemos las habitaciones que no estan disponibles

        Dim comandorocu As New SqlCommand("SELECT DRESIDRESERVA,DRESHABITACION,DRESDESCUENTO,DRESPRECIO,DRESFECHA,DRESFECHAINI, DRESFECHAFIN, DRESPAXREAL
        FROM DETALLERESERVAS WHERE DRESIDRESERVA <> @idreserva and
        ((@fechaini between DRESFECHAINI and DRESFECHAfin2 ) 
        or (@fechafin2 between DRESFECHAINI and DRESFECHAfin2) or (DRESFECHAINI >= @fechaini and DRESFECHAFIN2 <= @fechafin2)) ", conrrh)
        ' The query above finds lines of other bookings whose dates overlap this one in any of
        ' three ways: our start lies in their range, our end lies in their range, or their range
        ' sits inside ours. BETWEEN includes both ends, so sharing a boundary date counts as a
        ' clash. Both dates are sent as text, so the server has to read them as dates under its
        ' own language settings.
        comandorocu.Parameters.AddWithValue("@idreserva", CStr(rridreserva))
        ' The start date is sent as text, like the booking id, and the server compares it against
        ' DRESFECHAINI and DRESFECHAfin2.
        comandorocu.Parameters.AddWithValue("@fechaini", CStr(rrfechaini))
        ' The end date sent is rrfechafin2. The "hasta" label above shows rrfechafin instead.
        comandorocu.Parameters.AddWithValue("@fechafin2", CStr(rrfechafin2))
        Dim sdrocu = New SqlDataAdapter(comandorocu)
        Dim dtrocu = New DataTable()
        comandorocu.CommandTimeout = 100
        Try
            sdrocu.Fill(dtrocu)
        Catch ex As Exception
            ' A failure here leaves this booking's rooms ticked and red, but no other booking's
            ' rooms disabled.
            MsgBox("No se ha podido obtener las habitaciones ocupadas" & vbLf & ex.Message, MsgBoxStyle.Critical)
            Cursor = Cursors.Default
            conrrh.Close()
            Return
        End Try
        ' This runs after this booking's own rooms are marked, so disabling a check box here also
        ' applies to a room the booking already ticked.
        For i = 0 To dtrocu.Rows.Count - 1
            ' A room held by more than one overlapping line appears several times. Disabling and
            ' reddening it again changes nothing.
            numero = Convert.ToString(dtrocu.Rows(i)("DRESHABITACION"))

            For Each Control As Control In Panel1Planta1r.Controls
                ' Only direct children of Panel1Planta1r are searched, as for the booking's own
                ' rooms.
                If Control.Name = "CheckBoxh" & numero.Trim Then
                    Dim buscaboton As CheckBox = DirectCast(Control, CheckBox)
                    ' A room held by another booking is disabled, not unchecked. If this booking
                    ' also holds it, it stays ticked and cannot be changed.
                    buscaboton.Enabled = False

                    Exit For
                End If
            Next
            For Each Control As Control In PanelPlanta2r.Controls
                If Control.Name = "CheckBoxh" & numero.Trim Or Control.Name = "CheckBoxB" & numero.Trim Then
                    Dim buscaboton As CheckBox = DirectCast(Control, CheckBox)
                    ' Cabin boxes held by other bookings are disabled through the "CheckBoxB"
                    ' prefix, in the same floor-2 panel.
                    buscaboton.Enabled = False

                    Exit For
                End If
            Next
            ' PLANTA 1 HABITACIONES
            For Each Control As Control In Panel1arriba1.Controls
                ' Rooms held by others are painted the same red as this booking's own rooms and as
                ' states 3 and 4. Only the check box shows which is which: ticked for this
                ' booking, disabled for others.
                If Control.Name = "Buttonh" & numero.Trim Then
                    Dim buscaboton As Button = DirectCast(Control, Button)
                    buscaboton.BackColor = Color.Red
                    Exit For
                End If
            Next
            For Each Control As Control In Panel1arriba2.Controls
                If Control.Name = "Buttonh" & numero.Trim Then
                    Dim buscaboton As Button = DirectCast(Control, Button)
                    buscaboton.BackColor = Color.Red
                    Exit For
                End If
            Next
            For Each Control As Control In Panel1dchlat.Controls
                If Control.Name = "Buttonh" & numero.Trim Then
                    Dim buscaboton As Button = DirectCast(Control, Button)
                    buscaboton.BackColor = Color.Red
                    Exit For
                End If
            Next
            For Each Control As Control In Panel1izqlat.Controls
                If Control.Name = "Buttonh" & numero.Trim Then
                    Dim buscaboton As Button = DirectCast(Control, Button)
                    buscaboton.BackColor = Color.Red
                    Exit For
                End If
            Next
            For Each Control As Control In Panel1iqzabaj.Controls
                If Control.Name = "Buttonh" & numero.Trim Then
                    Dim buscaboton As Button = DirectCast(Control, Button)
                    buscaboton.BackColor = Color.Red
                    Exit For
                End If
            Next
            For Each Control As Control In Panel1iqzabaj2.Controls
                If Control.Name = "Buttonh" & numero.Trim Then
                    Dim buscaboton As Button = DirectCast(Control, Button)
                    buscaboton.BackColor = Color.Red
                    Exit For
                End If
            Next
            For Each Control As Control In Panel1dchabaj2.Controls
                If Control.Name = "Buttonh" & numero.Trim Then
                    Dim buscaboton As Button = DirectCast(Control, Button)
                    buscaboton.BackColor = Color.Red
                    Exit For
                End If
            Next
            For Each Control As Control In Panel1dchabaj.Controls
                If Control.Name = "Buttonh" & numero.Trim Then
                    Dim buscaboton As Button = DirectCast(Control, Button)
                    buscaboton.BackColor = Color.Red
                    Exit For
                End If
            Next
            ' PLANTA 2

            For Each Control As Control In Panel2arriba1.Controls
                If Control.Name = "Buttonh" & numero.Trim Then
                    Dim buscaboton As Button = DirectCast(Control, Button)
                    buscaboton.BackColor = Color.Red
                    Exit For
                End If
            Next
            For Each Control As Control In Panel2arriba2.Controls
                If Control.Name = "Buttonh" & numero.Trim Then
                    Dim buscaboton As Button = DirectCast(Control, Button)
                    buscaboton.BackColor = Color.Red
                    Exit For
                End If
            Next
            For Each Control As Control In Panel2dchlat.Controls
                If Control.Name = "Buttonh" & numero.Trim Then
                    Dim buscaboton As Button = DirectCast(Control, Button)
                    buscaboton.BackColor = Color.Red
                    Exit For
                End If
            Next
            For Each Control As Control In Panel2izqlat.Controls
                If Control.Name = "Buttonh" & numero.Trim Then
                    Dim buscaboton As Button = DirectCast(Control, Button)
                    buscaboton.BackColor = Color.Red
                    Exit For
                End If
            Next
            For Each Control As Control In Panel2iqzabaj.Controls
                If Control.Name = "Buttonh" & numero.Trim Then
                    Dim buscaboton As Button = DirectCast(Control, Button)
                    buscaboton.BackColor = Color.Red
                    Exit For
                End If
            Next
            ' Cabin buttons on other bookings' lines turn red the same way as room buttons.
            For Each Control As Control In Panelbarco1.Controls
                If Control.Name = "ButtonB" & numero.Trim Then
                    Dim buscaboton As Button = DirectCast(Control, Button)
                    buscaboton.BackColor = Color.Red
                    Exit For
                End If
            Next
            For Each Control As Control In Panelbarco2.Controls
                If Control.Name = "ButtonB" & numero.Trim Then
                    Dim buscaboton As Button = DirectCast(Control, Button)
                    buscaboton.BackColor = Color.Red
                    Exit For
                End If
            Next
            For Each Control As Control In Panelbarco3.Controls
                If Control.Name = "ButtonB" & numero.Trim Then
                    Dim buscaboton As Button = DirectCast(Control, Button)
                    buscaboton.BackColor = Color.Red
                    Exit For
                End If
            Next
            For Each Control As Control In Panelbarco4.Controls
                If Control.Name = "ButtonB" & numero.Trim Then
                    Dim buscaboton As Button = DirectCast(Control, Button)
                    buscaboton.BackColor = Color.Red
                    Exit For
                End If
            Next
            For Each Control As Control In Panel2dchabaj.Controls
                If Control.Name = "Buttonh" & numero.Trim Then
                    Dim buscaboton As Button = DirectCast(Control, Button)
                    buscaboton.BackColor = Color.Red
                    Exit For
                End If
            Next
            For Each Control As Control In Panel2abajoextraiqz.Controls
                If Control.Name = "Buttonh" & numero.Trim Then
                    Dim buscaboton As Button = DirectCast(Control, Button)
                    buscaboton.BackColor = Color.Red
                    Exit For
                End If
            Next
            For Each Control As Control In Panel2abajoextradch.Controls
                If Control.Name = "Buttonh" & numero.Trim Then
                    Dim buscaboton As Button = DirectCast(Control, Button)
                    buscaboton.BackColor = Color.Red
                    Exit For
                End If
            Next
        Next

        ' This final count adds DRESPAXREAL and DRESSUPLETORIA once for each room of the booking,
        ' however many nights (one line each) it has, and the label keeps this value. For example,
        ' two rooms with 2 guests and 1 extra bed each give 6. An empty grid shows 0.
        If Me.DataGridViewrhhabitas.Rows.Count = 0 Then
            ' An empty grid leaves the label at "0". It stays grey unless the booked count is
            ' below zero.
            Me.LabelresPAXrest.Text = 0
        Else
            Dim contador As Integer = 0
            ' habsSumadas records every room seen, so only the first grid row of each room adds to
            ' contador. If the nights of one room carry different counts, grid order decides. Room
            ' 205 with 2+0 on its first line and 3+0 on the next adds 2.
            Dim habsSumadas As New List(Of String)
            Dim fila As DataGridViewRow
            For Each fila In Me.DataGridViewrhhabitas.Rows
                ' The same Convert.ToString is used for the check and for the Add, so the lookup
                ' compares like with like. A DBNull room becomes "" and is counted once.
                If Not habsSumadas.Contains(Convert.ToString(fila.Cells("DRESHABITACION").Value)) Then contador = contador + fila.Cells("drespaxreal").Value + fila.Cells("DRESSUPLETORIA").Value
                habsSumadas.Add(Convert.ToString(fila.Cells("DRESHABITACION").Value))
            Next
            ' This is the figure shown once loading ends. CheckBoxPlanta2_Click's own recount sums
            ' every row instead, so after a click the figure counts each nightly line.
            Me.LabelresPAXrest.Text = contador

        End If
        ' The label turns red only when more guests are placed than booked. Equal counts stay
        ' grey. Val reads an empty or non-numeric label as 0.
        If Val(LabelresPAX.Text) < Val(LabelresPAXrest.Text) Then
            LabelresPAXrest.BackColor = Color.Red
        Else
            LabelresPAXrest.BackColor = Color.LightGray
        End If
        ' This is the last control change of the load, made after every colour and count is set.
        CheckBoxverpla1r.Checked = True


        ' Closing here ends the single connection opened at the start. Each message-box failure
        ' path after a successful open also closes it before returning.
        conrrh.Close()
    End Sub
End Class
