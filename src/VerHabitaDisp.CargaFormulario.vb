Partial Public Class VerHabitaDisp
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Load works in one pass over a single connection. It fills the three filter combos,
    ''' attaches the click handlers, reads every room into LasVariables.miArrayHabitaciones and
    ''' colours the buttons by stored state. It then disables the checkboxes and reddens the
    ''' buttons of rooms that have a reservation detail in the chosen range. Each query that
    ''' fails shows a message and leaves Load, so the later steps don't run. A combo failure
    ''' stops before any handler is attached, and a room-list failure leaves the handlers
    ''' attached but nothing coloured.
    ''' </summary>
    Private Sub VerHabitaDisp_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        'dia mas
        Dim dia As DateTime
        dia = Me.DateTimePickerNRINIhd.Value
        ' AddDays rolls over month and year ends, so 31/12 becomes 01/01 of the following
        ' year.
        dia = dia.AddDays(1)
        ' The end picker is set one day after the start picker. Value takes the date part
        ' directly, so no text is parsed. The time of
        ' day from the start picker is not carried over, so the end lands at midnight.
        Me.DateTimePickerNRFINhd.Value = dia.Date


        ' Create the database connection
        Dim cn As SqlClient.SqlConnection = New SqlClient.SqlConnection(LasVariables.CadenaConexionPrivaviaH)
        ' Open the database connection
        Try
            cn.Open()
        Catch ex As SqlClient.SqlException
        End Try
        ' Check that you got an open connection
        If cn.State = ConnectionState.Open Then
        Else
            MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical)
            Exit Sub
        End If
        Try

        ' Create a command to populate the ComboBox
        Dim cmHabiTipos As New SqlClient.SqlCommand("SELECT CHID,CHNOMBRE FROM SHERCOGESTIONHOTEL.dbo.TIPOHABITACION ORDER BY CHNOMBRE", cn)

        ' Create a data adapter
        Dim daHabiTipos As New SqlClient.SqlDataAdapter(cmHabiTipos)
        ' Create a data table to hold the data
        Dim dtHabiTipos As New DataTable

        ' A failed fill ends Load here, so nothing after this block is set up: no further
        ' combos, no click handlers and no colours.
        Try
            ' Fill the data table with the data from the database
            daHabiTipos.Fill(dtHabiTipos)
        Catch ex As Exception
            MsgBox("No se ha podido recuperar los tipo de habitación", MsgBoxStyle.Critical)
            Me.Cursor = System.Windows.Forms.Cursors.Default
            Exit Sub
        End Try

        ' Set the comboBox data source
        With Me.ComboBoxHTHres
            ' DataSource is cleared before Items.Clear because Windows Forms throws if Items
            ' is changed while a DataSource is bound.
            .DataSource = Nothing
            .Items.Clear()
            ' Specify the DataSource property as the Data Table instance populated above
            .DataSource = dtHabiTipos
            ' Specify the DisplayMember property with the name of the column which holds the data to be presented in the combo box
            .DisplayMember = "CHNOMBRE"
            ' Specify the ValueMember property with the name of the column which holds the unique ID of each row
            .ValueMember = "CHID"
            ' Leave the ComboBox text property empty
            .Text = String.Empty
        End With


        ' Create a command to populate the ComboBox
        Dim cmCamaTipos As New SqlClient.SqlCommand("SELECT TCID,TCNOMBRECAMA FROM SHERCOGESTIONHOTEL.dbo.TIPOCAMA order by TCNOMBRECAMA", cn)

        ' Create a data adapter
        Dim daCamaTipos As New SqlClient.SqlDataAdapter(cmCamaTipos)
        ' Create a data table to hold the data
        Dim dtCamaTipos As New DataTable

        ' A failure here leaves the room-type combo filled but everything below undone.
        Try
            ' Fill the data table with the data from the database
            daCamaTipos.Fill(dtCamaTipos)
        Catch ex As Exception
            MsgBox("No se ha podido recuperar los tipo de Cama", MsgBoxStyle.Critical)
            Me.Cursor = System.Windows.Forms.Cursors.Default
            Exit Sub
        End Try

        ' Set the comboBox data source
        With Me.ComboBoxHTCres
            .DataSource = Nothing
            .Items.Clear()
            ' Specify the DataSource property as the Data Table instance populated above
            .DataSource = dtCamaTipos
            ' Specify the DisplayMember property with the name of the column which holds the data to be presented in the combo box
            .DisplayMember = "TCNOMBRECAMA"
            ' Specify the ValueMember property with the name of the column which holds the unique ID of each row
            .ValueMember = "TCID"
            ' Leave the ComboBox text property empty
            .Text = String.Empty
        End With

        ' Create a command to populate the ComboBox
        Dim cmAncho As New SqlClient.SqlCommand("SELECT distinct HAANCHOCAMA FROM [SHERCOGESTIONHOTEL].[dbo].[HABITACIONES] ORDER BY HAANCHOCAMA", cn)

        ' Create a data adapter
        Dim daAncho As New SqlClient.SqlDataAdapter(cmAncho)
        ' Create a data table to hold the data
        Dim dtAncho As New DataTable

        ' A failure here leaves both type combos filled but no handlers attached and no rooms
        ' coloured.
        Try
            ' Fill the data table with the data from the database
            daAncho.Fill(dtAncho)
        Catch ex As Exception
            MsgBox("No se ha podido recuperar los tipo de habitación", MsgBoxStyle.Critical)
            Me.Cursor = System.Windows.Forms.Cursors.Default
            Exit Sub
        End Try

        ' Set the comboBox data source
        With Me.ComboBoxresancho
            ' Widths come from a DISTINCT query with no ID column, so DisplayMember and
            ' ValueMember both point at HAANCHOCAMA, and SelectedValue is the width itself.
            .DataSource = Nothing
            .Items.Clear()
            ' Specify the DataSource property as the Data Table instance populated above
            .DataSource = dtAncho
            ' Specify the DisplayMember property with the name of the column which holds the data to be presented in the combo box
            .DisplayMember = "HAANCHOCAMA"
            ' Specify the ValueMember property with the name of the column which holds the unique ID of each row
            .ValueMember = "HAANCHOCAMA"
            ' Leave the ComboBox text property empty
            .Text = String.Empty
        End With

        ' PULSAR BOTONES
        'BOTONES PLANTA 1- CLIC
        AddHandler Buttonh117.Click, AddressOf botonHabitacionPanel1arriba1_Click
        ' The odd numbers 117 to 149, except 133, share botonHabitacionPanel1arriba1_Click. A
        ' button added to this group in the designer needs its own AddHandler line, or this
        ' handler is not attached to it.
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

        ' 133 is wired with the even numbers 116 to 148 rather than with its odd neighbours,
        ' so grouping follows the handler, not parity.
        AddHandler Buttonh116.Click, AddressOf botonHabitacionPanel1arriba2_Click
        AddHandler Buttonh118.Click, AddressOf botonHabitacionPanel1arriba2_Click
        AddHandler Buttonh120.Click, AddressOf botonHabitacionPanel1arriba2_Click
        AddHandler Buttonh122.Click, AddressOf botonHabitacionPanel1arriba2_Click
        AddHandler Buttonh124.Click, AddressOf botonHabitacionPanel1arriba2_Click
        AddHandler Buttonh126.Click, AddressOf botonHabitacionPanel1arriba2_Click
        AddHandler Buttonh128.Click, AddressOf botonHabitacionPanel1arriba2_Click
        AddHandler Buttonh130.Click, AddressOf botonHabitacionPanel1arriba2_Click
        AddHandler Buttonh132.Click, AddressOf botonHabitacionPanel1arriba2_Click
        AddHandler Buttonh133.Click, AddressOf botonHabitacionPanel1arriba2_Click
        AddHandler Buttonh134.Click, AddressOf botonHabitacionPanel1arriba2_Click
        AddHandler Buttonh136.Click, AddressOf botonHabitacionPanel1arriba2_Click
        AddHandler Buttonh138.Click, AddressOf botonHabitacionPanel1arriba2_Click
        AddHandler Buttonh140.Click, AddressOf botonHabitacionPanel1arriba2_Click
        AddHandler Buttonh142.Click, AddressOf botonHabitacionPanel1arriba2_Click
        AddHandler Buttonh144.Click, AddressOf botonHabitacionPanel1arriba2_Click
        AddHandler Buttonh146.Click, AddressOf botonHabitacionPanel1arriba2_Click
        AddHandler Buttonh148.Click, AddressOf botonHabitacionPanel1arriba2_Click

        AddHandler Buttonh150.Click, AddressOf botonHabitacionPanel1dchlat_Click
        AddHandler Buttonh151.Click, AddressOf botonHabitacionPanel1dchlat_Click
        AddHandler Buttonh152.Click, AddressOf botonHabitacionPanel1dchlat_Click
        AddHandler Buttonh153.Click, AddressOf botonHabitacionPanel1dchlat_Click
        AddHandler Buttonh154.Click, AddressOf botonHabitacionPanel1dchlat_Click
        AddHandler Buttonh155.Click, AddressOf botonHabitacionPanel1dchlat_Click

        AddHandler Buttonh115.Click, AddressOf botonHabitacionPanel1izqlat_Click
        AddHandler Buttonh114.Click, AddressOf botonHabitacionPanel1izqlat_Click
        AddHandler Buttonh113.Click, AddressOf botonHabitacionPanel1izqlat_Click
        AddHandler Buttonh112.Click, AddressOf botonHabitacionPanel1izqlat_Click
        AddHandler Buttonh111.Click, AddressOf botonHabitacionPanel1izqlat_Click
        AddHandler Buttonh110.Click, AddressOf botonHabitacionPanel1izqlat_Click
        AddHandler Buttonh109.Click, AddressOf botonHabitacionPanel1izqlat_Click
        ' The lower-left block splits by parity: the even numbers 102 to 108 go to the iqzabaj
        ' handler, and the odd numbers 101 to 107 go to iqzabaj2 below.
        AddHandler Buttonh102.Click, AddressOf botonHabitacionPanel1iqzabaj_Click
        AddHandler Buttonh104.Click, AddressOf botonHabitacionPanel1iqzabaj_Click
        AddHandler Buttonh106.Click, AddressOf botonHabitacionPanel1iqzabaj_Click
        AddHandler Buttonh108.Click, AddressOf botonHabitacionPanel1iqzabaj_Click
        AddHandler Buttonh101.Click, AddressOf botonHabitacionPanel1iqzabaj2_Click
        AddHandler Buttonh103.Click, AddressOf botonHabitacionPanel1iqzabaj2_Click
        AddHandler Buttonh105.Click, AddressOf botonHabitacionPanel1iqzabaj2_Click
        AddHandler Buttonh107.Click, AddressOf botonHabitacionPanel1iqzabaj2_Click

        ' The lower-right block splits the same way: the odd numbers 157 to 167 go to
        ' dchabaj2, and the even numbers 156 to 166 go to dchabaj below.
        AddHandler Buttonh157.Click, AddressOf botonHabitacionPanel1dchabaj2_Click
        AddHandler Buttonh159.Click, AddressOf botonHabitacionPanel1dchabaj2_Click
        AddHandler Buttonh161.Click, AddressOf botonHabitacionPanel1dchabaj2_Click
        AddHandler Buttonh163.Click, AddressOf botonHabitacionPanel1dchabaj2_Click
        AddHandler Buttonh165.Click, AddressOf botonHabitacionPanel1dchabaj2_Click
        AddHandler Buttonh167.Click, AddressOf botonHabitacionPanel1dchabaj2_Click

        AddHandler Buttonh156.Click, AddressOf botonHabitacionPanel1dchabaj_Click
        AddHandler Buttonh158.Click, AddressOf botonHabitacionPanel1dchabaj_Click
        AddHandler Buttonh160.Click, AddressOf botonHabitacionPanel1dchabaj_Click
        AddHandler Buttonh162.Click, AddressOf botonHabitacionPanel1dchabaj_Click
        AddHandler Buttonh164.Click, AddressOf botonHabitacionPanel1dchabaj_Click
        AddHandler Buttonh166.Click, AddressOf botonHabitacionPanel1dchabaj_Click

        ' BOTONES PLANTA 2 - CLIC
        AddHandler Buttonh213.Click, AddressOf botonHabitacionPanel2arriba1_Click
        ' Floor 2 has no 225 button, so this handler covers the odd numbers 213 to 251 except
        ' 225.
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

        ' This handler covers the even numbers 210 to 250 except 216, which has no button.
        AddHandler Buttonh210.Click, AddressOf botonHabitacionPanel2arriba2_Click
        AddHandler Buttonh212.Click, AddressOf botonHabitacionPanel2arriba2_Click
        AddHandler Buttonh214.Click, AddressOf botonHabitacionPanel2arriba2_Click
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

        AddHandler Buttonh252.Click, AddressOf botonHabitacionPanel2dchlat_Click
        AddHandler Buttonh253.Click, AddressOf botonHabitacionPanel2dchlat_Click
        AddHandler Buttonh254.Click, AddressOf botonHabitacionPanel2dchlat_Click

        AddHandler Buttonh208.Click, AddressOf botonHabitacionPanel2izqlat_Click
        AddHandler Buttonh209.Click, AddressOf botonHabitacionPanel2izqlat_Click

        AddHandler Buttonh256.Click, AddressOf botonHabitacionPanel2dchabaj_Click
        AddHandler Buttonh257.Click, AddressOf botonHabitacionPanel2dchabaj_Click
        AddHandler Buttonh258.Click, AddressOf botonHabitacionPanel2dchabaj_Click
        AddHandler Buttonh259.Click, AddressOf botonHabitacionPanel2dchabaj_Click
        AddHandler Buttonh260.Click, AddressOf botonHabitacionPanel2dchabaj_Click
        AddHandler Buttonh261.Click, AddressOf botonHabitacionPanel2dchabaj_Click

        AddHandler Buttonh201.Click, AddressOf botonHabitacionPanel2iqzabaj_Click
        AddHandler Buttonh202.Click, AddressOf botonHabitacionPanel2iqzabaj_Click
        AddHandler Buttonh203.Click, AddressOf botonHabitacionPanel2iqzabaj_Click
        AddHandler Buttonh204.Click, AddressOf botonHabitacionPanel2iqzabaj_Click
        AddHandler Buttonh205.Click, AddressOf botonHabitacionPanel2iqzabaj_Click


        ' 206 and 255 each have a handler of their own rather than sharing one with their
        ' neighbours.
        AddHandler Buttonh206.Click, AddressOf botonHabitacionPanel2abajoextraiqz_Click
        AddHandler Buttonh255.Click, AddressOf botonHabitacionPanel2abajoextradch_Click

        ' BOTONES PLANTA BARCO - CLIC
        AddHandler ButtonB1.Click, AddressOf botonHabitacionPanel2barco1_Click
        ' The boat buttons are ButtonB1 to ButtonB20, split across four handlers of five
        ' buttons each.
        AddHandler ButtonB2.Click, AddressOf botonHabitacionPanel2barco1_Click
        AddHandler ButtonB3.Click, AddressOf botonHabitacionPanel2barco1_Click
        AddHandler ButtonB4.Click, AddressOf botonHabitacionPanel2barco1_Click
        AddHandler ButtonB5.Click, AddressOf botonHabitacionPanel2barco1_Click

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

        ' PLANTA 1 - hacer click
        AddHandler CheckBoxh101.Click, AddressOf CheckBoxPlanta1_Click
        ' Every floor-1 checkbox from 101 to 167 shares one handler, matching the full set of
        ' floor-1 buttons wired above.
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


        ' PLANTA 2 - hacer click
        AddHandler CheckBoxh201.Click, AddressOf CheckBoxPlanta2_Click
        ' The floor-2 checkboxes skip 207, 211, 216 and 225, the same numbers that have no
        ' button above.
        AddHandler CheckBoxh202.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler CheckBoxh203.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler CheckBoxh204.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler CheckBoxh205.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler CheckBoxh206.Click, AddressOf CheckBoxPlanta2_Click
        ' CheckBoxH208 is written with a capital H. Visual Basic identifiers ignore case, so
        ' this refers to the same field however it was declared.
        AddHandler CheckBoxH208.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler CheckBoxh209.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler CheckBoxh210.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler CheckBoxh212.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler CheckBoxh213.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler CheckBoxh214.Click, AddressOf CheckBoxPlanta2_Click
        AddHandler CheckBoxh215.Click, AddressOf CheckBoxPlanta2_Click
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

        'BARCO
        AddHandler CheckBoxB1.Click, AddressOf CheckBoxPlanta2_Click
        ' The boat checkboxes B1 to B20 are attached to the floor-2 handler, not to one of
        ' their own.
        AddHandler CheckBoxB2.Click, AddressOf CheckBoxPlanta2_Click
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


        'Cargar colores CAMBIO DE COLOR PARA CUANDO CAMBIE EL ESTADO
        'PRIMERO CARGAR EL DATATABLE EN MI ARRAY. USEMOOS EL ARRAY QUE YO QUIERA
        'MIARRAYHABITACIONES (Y DESPUES LUEGO EL COLOR)
        Dim cmHabitaciones As New SqlClient.SqlCommand("SELECT HAID,HANUMEROHAB,HANOMBRE,HATIPOHABITACION,HATIPOESTACIA,HAIDCALEFACCION,HAESTADO,HAIMAGEN1,
            HAIMAGEN2,HAIMAGEN3,HAIDCAMA,HAHABIZQ,HAHABDCHA,HAHABENFRENTE,HAPRECIO,HABANO,HALAVABO,HADUCHA,HAWC,HAREFORMADO,HACAPACIDAD,
            HAANCHOCAMA,HAVISTACRUZ,HASISUPLETORIA,
            HASILLARUEDAS,HAPLANTA,TCNOMBRECAMA,CHNOMBRE,CFNOMBRE,TEHESTADO,HAPANEL
            FROM HABITACIONES 
            inner join TIPOCAMA on HAIDCAMA = TCID
            inner join TIPOHABITACION on HATIPOHABITACION = CHID
            inner join CALEFACCION on HAIDCALEFACCION = CFID
            inner join TIPOESTADO on HAESTADO = TEHID
            order by HANUMEROHAB", cn)
        ' The inner joins drop any room whose bed type, room type, heating or state has no
        ' matching row. Such a room never gets a row in the array and is not coloured by the
        ' state loops. Rows come back ordered by room number.
        Dim daHabitaciones As New SqlClient.SqlDataAdapter(cmHabitaciones)
        Dim dtHabitaciones As New DataTable
        ' The timeout is set before Fill, which is when the command runs, and allows 100
        ' seconds instead of the 30-second default.
        cmHabitaciones.CommandTimeout = 100
        Try
            daHabitaciones.Fill(dtHabitaciones)
        Catch ex As Exception
            ' The server's message is appended after a line feed, so the cause shows under the
            ' fixed text.
            MsgBox("No se ha podido obtener las habitaciones disponibles" & vbLf & ex.Message, MsgBoxStyle.Critical)
            Me.Cursor = System.Windows.Forms.Cursors.Default
            Exit Sub
        End Try
        'Un bucle por todos los regisros de la select
        cuantashabitaciones = dtHabitaciones.Rows.Count
        ' This is the number of filled rows, which is one less than the length of the array's
        ' first dimension. Loops over miArrayHabitaciones should be bounded by this count
        ' rather than by the array size.
        LasVariables.cuantasHabitaHay = dtHabitaciones.Rows.Count

        ' ReDim takes upper bounds, so the array gets cuantashabitaciones + 1 rows and 31
        ' columns. With 120 rooms that means rows 0 to 120 and columns 0 to 30. The fill loop
        ' below stops at row 119, which leaves row 120 with Nothing in every cell. There is no
        ' Preserve, so anything the array held before is discarded.
        ReDim LasVariables.miArrayHabitaciones(CInt(cuantashabitaciones), 30) ' CuatasHabitaniones es lo que m edice
        Dim i As Integer
        ' Each row is copied into fixed column positions. The loops below read column 1 (room
        ' number), 6 (state) and 25 (floor) by index, so those positions are part of how the
        ' array is used. Reordering the SELECT is harmless, because each field is read by
        ' name, but changing an index here changes what the loops read. NULL columns arrive as
        ' DBNull.Value and are stored that way.
        For i = 0 To dtHabitaciones.Rows.Count - 1
            'MIARRAYHABITACIONES ES MI ARRAY DONDE METO TODO EL DATATABLE (CUIDADO QUE SUS COLORES SON LOS QUE QUIERA CADA UNO)
            LasVariables.miArrayHabitaciones(i, 0) = dtHabitaciones.Rows(i).Item("HAID") ' Para manejarlo mejor, puedo meter del datatable las variables que me interese
            LasVariables.miArrayHabitaciones(i, 1) = dtHabitaciones.Rows(i).Item("HANUMEROHAB")
            LasVariables.miArrayHabitaciones(i, 2) = dtHabitaciones.Rows(i).Item("HANOMBRE")
            LasVariables.miArrayHabitaciones(i, 3) = dtHabitaciones.Rows(i).Item("HATIPOHABITACION")
            LasVariables.miArrayHabitaciones(i, 4) = dtHabitaciones.Rows(i).Item("HATIPOESTACIA")
            LasVariables.miArrayHabitaciones(i, 5) = dtHabitaciones.Rows(i).Item("HAIDCALEFACCION")
            LasVariables.miArrayHabitaciones(i, 6) = dtHabitaciones.Rows(i).Item("HAESTADO") ' ESTA ES LA COLUMNA DEL ESTADO, TOMO NOTA DE ECHA COLUMNA
            LasVariables.miArrayHabitaciones(i, 7) = dtHabitaciones.Rows(i).Item("HAIMAGEN1")
            LasVariables.miArrayHabitaciones(i, 8) = dtHabitaciones.Rows(i).Item("HAIMAGEN2")
            LasVariables.miArrayHabitaciones(i, 9) = dtHabitaciones.Rows(i).Item("HAIMAGEN3")
            LasVariables.miArrayHabitaciones(i, 10) = dtHabitaciones.Rows(i).Item("HAIDCAMA")
            LasVariables.miArrayHabitaciones(i, 11) = dtHabitaciones.Rows(i).Item("HAHABIZQ")
            LasVariables.miArrayHabitaciones(i, 12) = dtHabitaciones.Rows(i).Item("HAHABDCHA")
            LasVariables.miArrayHabitaciones(i, 13) = dtHabitaciones.Rows(i).Item("HAHABENFRENTE")
            LasVariables.miArrayHabitaciones(i, 14) = dtHabitaciones.Rows(i).Item("HAPRECIO")
            LasVariables.miArrayHabitaciones(i, 15) = dtHabitaciones.Rows(i).Item("HABANO")
            LasVariables.miArrayHabitaciones(i, 16) = dtHabitaciones.Rows(i).Item("HALAVABO")
            LasVariables.miArrayHabitaciones(i, 17) = dtHabitaciones.Rows(i).Item("HADUCHA")
            LasVariables.miArrayHabitaciones(i, 18) = dtHabitaciones.Rows(i).Item("HAWC")
            LasVariables.miArrayHabitaciones(i, 19) = dtHabitaciones.Rows(i).Item("HAREFORMADO")
            LasVariables.miArrayHabitaciones(i, 20) = dtHabitaciones.Rows(i).Item("HACAPACIDAD")
            LasVariables.miArrayHabitaciones(i, 21) = dtHabitaciones.Rows(i).Item("HAANCHOCAMA")
            LasVariables.miArrayHabitaciones(i, 22) = dtHabitaciones.Rows(i).Item("HAVISTACRUZ")
            LasVariables.miArrayHabitaciones(i, 23) = dtHabitaciones.Rows(i).Item("HASISUPLETORIA")
            LasVariables.miArrayHabitaciones(i, 24) = dtHabitaciones.Rows(i).Item("HASILLARUEDAS")
            LasVariables.miArrayHabitaciones(i, 25) = dtHabitaciones.Rows(i).Item("HAPLANTA")
            LasVariables.miArrayHabitaciones(i, 26) = dtHabitaciones.Rows(i).Item("TCNOMBRECAMA")
            LasVariables.miArrayHabitaciones(i, 27) = dtHabitaciones.Rows(i).Item("CHNOMBRE")
            LasVariables.miArrayHabitaciones(i, 28) = dtHabitaciones.Rows(i).Item("CFNOMBRE")
            LasVariables.miArrayHabitaciones(i, 29) = dtHabitaciones.Rows(i).Item("TEHESTADO") 'Nombre del Estado que me interesa
            LasVariables.miArrayHabitaciones(i, 30) = dtHabitaciones.Rows(i).Item("HAPANEL")

        Next

        Dim j As Object
        ' Walks every room row and paints the button whose name carries that room's number.
        ' Rows whose floor (column 25) equals 2 skip the eight floor-1 panel loops. Every row,
        ' floor-1 rows included, is then checked against the floor-2, boat and two extra
        ' panels. The bound runs to cuantashabitaciones inclusive, which reaches the spare
        ' last row of the array, whose cells are Nothing.
        For j = 0 To cuantashabitaciones

            ' QUIERO 2 CLORES SOLO , ROJO Y VERDE PERO EN EL BARCO TAMBIEN POR AHORA, SI NO HAY COLOR EN EL ESTADO, LE SACO BOTÓN
            ', Y NO PASA NADA, EMPIEZO A PROGRAMAR CON EL BARCO, QUE LA TENGO DISPONBILE YA
            ' DIBUJO LAS HAB PORQUE AL SELECCIONAR ESTADO ME GENERARA UN MSG DE ERRPR
            ' en este caso para las que tengan cliente, no le pintaremos botón.
            ' son especiales
            ' en el estado de reserva del array, y en ese caso, no se pinta el boton
            'Ahora el tema e barcos.
            If LasVariables.miArrayHabitaciones(j, 25) = 2 Then

            Else
                'el bucle estupendo del panel implica que cuando le encuentre le giro a la primera y me voy fuera del bucle
                For Each ctrl As Control In Panel1arriba1.Controls

                    'primero recupero datos del df, que sabes entonces que valor le corresponde al nombre en ensamblador, el 8,3 son los digitos que a´portan mas ifno y donde
                    If Mid(ctrl.Name, 8, 3) = LasVariables.miArrayHabitaciones(j, 1) Then
                        ' The If above matches on the name: Mid(ctrl.Name, 8, 3) takes the
                        ' three characters after "Buttonh", so Buttonh117 gives "117", and
                        ' that is compared with the room number in column 1. Checkbox names
                        ' give "xh1" at those positions and never match a room. The floor-1
                        ' map is: states 0 and 1 and any unlisted value are green, 2, 3 and 4
                        ' are red, and 5 is orange. Exit For leaves only this panel's loop,
                        ' and the other panels are still searched for the same room.
                        Select Case LasVariables.miArrayHabitaciones(j, 6)
                            Case 0 ' 0 ES DISPONIBLE, VERDE
                                ctrl.BackColor = Color.LimeGreen
                                Exit For
                            Case 1
                                ctrl.BackColor = Color.LimeGreen
                                Exit For
                            Case 2 'Ventana reserva
                                ctrl.BackColor = Color.Red
                                Exit For
                            Case 3 ' Pagado. ME DA = Red
                                ctrl.BackColor = Color.Red
                                Exit For
                            Case 4 ' NO pagado = red
                                ctrl.BackColor = Color.Red
                                Exit For
                            Case 5 ' reserva confirmación
                                ctrl.BackColor = Color.Orange
                                Exit For
                            'Deshabilitada no me afecta, creo que no se usa
                            Case Else
                                ' On floor 1, any state value other than 0 to 5 falls here and
                                ' is shown green.
                                ctrl.BackColor = Color.LimeGreen
                                Exit For


                        End Select

                    End If

                Next

                'Para el resto. Podia meter un bucle, yo lo tengo así, no lo he hehco porque había madelbot

                For Each ctrl As Control In Panel1arriba2.Controls

                    'primero recupero datos del df, que sabes entonces que valor le corresponde al nombre en ensamblador, el 8,3 son los digitos que a´portan mas ifno y donde
                    If Mid(ctrl.Name, 8, 3) = LasVariables.miArrayHabitaciones(j, 1) Then
                        Select Case LasVariables.miArrayHabitaciones(j, 6)
                            Case 0 ' 0 ES DISPONIBLE, VERDE
                                ctrl.BackColor = Color.LimeGreen
                                Exit For
                            Case 1
                                ctrl.BackColor = Color.LimeGreen
                                Exit For

                            Case 2
                                ctrl.BackColor = Color.Red
                                Exit For

                            Case 3 ' Pagado
                                ctrl.BackColor = Color.Red
                                Exit For
                            Case 4 ' NO pagado
                                ctrl.BackColor = Color.Red
                                Exit For
                            Case 5 ' reserva confirmación, 
                                ctrl.BackColor = Color.Orange
                                Exit For
                            'Deshabilitada, no me afecta
                            Case Else
                                ctrl.BackColor = Color.LimeGreen
                                Exit For
                        End Select

                    End If

                Next

                ' Same match and colour map as Panel1arriba1. The eight floor-1 loops differ
                ' only in the panel they search, so a change to the floor-1 map has to be
                ' repeated in each of them.
                For Each ctrl As Control In Panel1izqlat.Controls

                    'primero recupero datos del df, que sabes entonces que valor le corresponde al nombre en ensamblador, el 8,3 son los digitos que a´portan mas ifno y donde
                    If Mid(ctrl.Name, 8, 3) = LasVariables.miArrayHabitaciones(j, 1) Then
                        Select Case LasVariables.miArrayHabitaciones(j, 6)
                            Case 0 ' 0 ES DISPONIBLE, VERDE
                                ctrl.BackColor = Color.LimeGreen
                                Exit For
                            Case 1
                                ctrl.BackColor = Color.LimeGreen
                                Exit For
                            Case 2
                                ctrl.BackColor = Color.Red
                                Exit For
                            Case 3 ' Pagado
                                ctrl.BackColor = Color.Red
                                Exit For
                            Case 4 ' NO pagado
                                ctrl.BackColor = Color.Red
                                Exit For
                            Case 5 ' reserva confirmación, 
                                ctrl.BackColor = Color.Orange
                                Exit For
                            'Deshabilitada, no se usa o no me afecta
                            Case Else
                                ctrl.BackColor = Color.LimeGreen
                                Exit For
                        End Select

                    End If

                Next
                For Each ctrl As Control In Panel1dchlat.Controls

                    'primero recupero datos del df, que sabes entonces que valor le corresponde al nombre en ensamblador, el 8,3 son los digitos que a´portan mas ifno y donde
                    If Mid(ctrl.Name, 8, 3) = LasVariables.miArrayHabitaciones(j, 1) Then
                        Select Case LasVariables.miArrayHabitaciones(j, 6)
                            Case 0 ' 0 ES DISPONIBLE, VERDE
                                ctrl.BackColor = Color.LimeGreen
                                Exit For
                            Case 1
                                ctrl.BackColor = Color.LimeGreen
                                Exit For
                            Case 2
                                ctrl.BackColor = Color.Red
                                Exit For
                            Case 3 ' Pagado
                                ctrl.BackColor = Color.Red
                                Exit For
                            Case 4 ' NO pagado
                                ctrl.BackColor = Color.Red
                                Exit For
                            Case 5 ' reserva confirmación, 
                                ctrl.BackColor = Color.Orange
                                Exit For
                            'Deshabilitada, no me afecta o no se usa
                            Case Else
                                ctrl.BackColor = Color.LimeGreen
                                Exit For
                        End Select

                    End If

                Next
                For Each ctrl As Control In Panel1iqzabaj.Controls

                    'primero recupero datos del df, que sabes entonces que valor le corresponde al nombre en ensamblador, el 8,3 son los digitos que a´portan mas ifno y donde
                    If Mid(ctrl.Name, 8, 3) = LasVariables.miArrayHabitaciones(j, 1) Then
                        Select Case LasVariables.miArrayHabitaciones(j, 6)
                            Case 0 ' 0 ES DISPONIBLE, VERDE
                                ctrl.BackColor = Color.LimeGreen
                                Exit For
                            Case 1
                                ctrl.BackColor = Color.LimeGreen
                                Exit For
                            Case 2
                                ctrl.BackColor = Color.Red
                                Exit For
                            Case 3 ' Pagado
                                ctrl.BackColor = Color.Red
                                Exit For
                            Case 4 ' NO pagado
                                ctrl.BackColor = Color.Red
                                Exit For
                            Case 5 ' reserva confirmación, 
                                ctrl.BackColor = Color.Orange
                                Exit For
                            'Deshabilitada, no me afecta o no se usa
                            Case Else
                                ctrl.BackColor = Color.LimeGreen
                                Exit For
                        End Select

                    End If

                Next

                For Each ctrl As Control In Panel1dchabaj.Controls

                    'primero recupero datos del df, que sabes entonces que valor le corresponde al nombre en ensamblador, el 8,3 son los digitos que a´portan mas ifno y donde
                    If Mid(ctrl.Name, 8, 3) = LasVariables.miArrayHabitaciones(j, 1) Then
                        Select Case LasVariables.miArrayHabitaciones(j, 6)
                            Case 0 ' 0 ES DISPONIBLE, VERDE
                                ctrl.BackColor = Color.LimeGreen
                                Exit For
                            Case 1
                                ctrl.BackColor = Color.LimeGreen
                                Exit For
                            Case 2
                                ctrl.BackColor = Color.Red
                                Exit For
                            Case 3 ' Pagado
                                ctrl.BackColor = Color.Red
                                Exit For
                            Case 4 ' NO pagado
                                ctrl.BackColor = Color.Red
                                Exit For
                            Case 5 ' reserva confirmación, 
                                ctrl.BackColor = Color.Orange
                                Exit For
                            'Deshabilitada, no me afecta o no se usa
                            Case Else
                                ctrl.BackColor = Color.LimeGreen
                                Exit For
                        End Select

                    End If

                Next

                For Each ctrl As Control In Panel1iqzabaj2.Controls

                    'primero recupero datos del df, que sabes entonces que valor le corresponde al nombre en ensamblador, el 8,3 son los digitos que a´portan mas ifno y donde
                    If Mid(ctrl.Name, 8, 3) = LasVariables.miArrayHabitaciones(j, 1) Then
                        Select Case LasVariables.miArrayHabitaciones(j, 6)
                            Case 0 ' 0 ES DISPONIBLE, VERDE
                                ctrl.BackColor = Color.LimeGreen
                                Exit For
                            Case 1
                                ctrl.BackColor = Color.LimeGreen
                                Exit For
                            Case 2
                                ctrl.BackColor = Color.Red
                                Exit For
                            Case 3 ' Pagado
                                ctrl.BackColor = Color.Red
                                Exit For
                            Case 4 ' NO pagado
                                ctrl.BackColor = Color.Red
                                Exit For
                            Case 5 ' reserva confirmación, 
                                ctrl.BackColor = Color.Orange
                                Exit For
                            'Deshabilitada, no me afecta o no se usa
                            Case Else
                                ctrl.BackColor = Color.LimeGreen
                                Exit For
                        End Select

                    End If

                Next

                For Each ctrl As Control In Panel1dchabaj2.Controls

                    'primero recupero datos del df, que sabes entonces que valor le corresponde al nombre en ensamblador, el 8,3 son los digitos que a´portan mas ifno y donde
                    If Mid(ctrl.Name, 8, 3) = LasVariables.miArrayHabitaciones(j, 1) Then
                        Select Case LasVariables.miArrayHabitaciones(j, 6)
                            Case 0 ' 0 ES DISPONIBLE, VERDE
                                ctrl.BackColor = Color.LimeGreen
                                Exit For
                            Case 1
                                ctrl.BackColor = Color.LimeGreen
                                Exit For
                            Case 2
                                ctrl.BackColor = Color.Red
                                Exit For
                            Case 3 ' Pagado
                                ctrl.BackColor = Color.Red
                                Exit For
                            Case 4 ' NO pagado
                                ctrl.BackColor = Color.Red
                                Exit For
                            Case 5 ' reserva confirmación, 
                                ctrl.BackColor = Color.Orange
                                Exit For
                            'Deshabilitada, no me afecta o no se usa
                            Case Else
                                ctrl.BackColor = Color.LimeGreen
                                Exit For
                        End Select

                    End If

                Next

            End If

            'SEGUN TIPO 1,2,3 color vda
            'segun habitaciobn el 5 tb ver
            'separar las de barco y que no tengan color
            ' PLANTA 2
            For Each ctrl As Control In Panel2arriba1.Controls

                'primero recupero datos del df, que sabes entonces que valor le corresponde al nombre en ensamblador, el 8,3 son los digitos que a´portan mas ifno y donde
                If Mid(ctrl.Name, 8, 3) = LasVariables.miArrayHabitaciones(j, 1) Then
                    ' The floor-2, boat and extra panels use a wider map than floor 1. Here 0
                    ' and 1 are green, 2 to 4 red, 5 orange, 6 pink and 7 deep sky blue. There
                    ' is no Case Else, so a state outside 0 to 7 leaves the button with
                    ' whatever colour it already had, unlike floor 1, where unknown states
                    ' turn green.
                    Select Case LasVariables.miArrayHabitaciones(j, 6)
                        Case 0 ' 0 ES DISPONIBLE, VERDE
                            ctrl.BackColor = Color.LimeGreen
                            Exit For
                        Case 1
                            ctrl.BackColor = Color.LimeGreen
                            Exit For
                        Case 2
                            ctrl.BackColor = Color.Red
                            Exit For
                        Case 3 ' PAGADA 
                            ctrl.BackColor = Color.Red
                            Exit For
                        Case 4 ' SIN PAGAR
                            ctrl.BackColor = Color.Red
                            Exit For
                        Case 5 ' INACORDE NARANJA
                            ctrl.BackColor = Color.Orange
                            Exit For
                        Case 7
                            ctrl.BackColor = Color.DeepSkyBlue
                            Exit For
                        Case 6
                            ctrl.BackColor = Color.Pink
                            Exit For
                    End Select

                End If

            Next

            ' Same match and map as Panel2arriba1. Twelve loops share this map: six floor-2
            ' panels, four boat panels and two extra panels. They have to be kept in step when
            ' a state or colour changes.
            For Each ctrl As Control In Panel2arriba2.Controls

                'primero recupero datos del df, que sabes entonces que valor le corresponde al nombre en ensamblador, el 8,3 son los digitos que a´portan mas ifno y donde
                If Mid(ctrl.Name, 8, 3) = LasVariables.miArrayHabitaciones(j, 1) Then
                    Select Case LasVariables.miArrayHabitaciones(j, 6)
                        Case 0 ' 0 ES DISPONIBLE, VERDE
                            ctrl.BackColor = Color.LimeGreen
                            Exit For
                        Case 1
                            ctrl.BackColor = Color.LimeGreen
                            Exit For
                        Case 2
                            ctrl.BackColor = Color.Red
                            Exit For
                        Case 3 ' PAGADA 
                            ctrl.BackColor = Color.Red
                            Exit For
                        Case 4 ' SIN PAGAR
                            ctrl.BackColor = Color.Red
                            Exit For
                        Case 5 ' INACORDE NARANJA
                            ctrl.BackColor = Color.Orange
                            Exit For
                        Case 7
                            ctrl.BackColor = Color.DeepSkyBlue
                            Exit For
                        Case 6
                            ctrl.BackColor = Color.Pink
                            Exit For
                    End Select

                End If

            Next

            For Each ctrl As Control In Panel2izqlat.Controls

                'primero recupero datos del df, que sabes entonces que valor le corresponde al nombre en ensamblador, el 8,3 son los digitos que a´portan mas ifno y donde
                If Mid(ctrl.Name, 8, 3) = LasVariables.miArrayHabitaciones(j, 1) Then
                    Select Case LasVariables.miArrayHabitaciones(j, 6)
                        Case 0 ' 0 ES DISPONIBLE, VERDE
                            ctrl.BackColor = Color.LimeGreen
                            Exit For
                        Case 1
                            ctrl.BackColor = Color.LimeGreen
                            Exit For
                        Case 2
                            ctrl.BackColor = Color.Red
                            Exit For
                        Case 3 ' PAGADA 
                            ctrl.BackColor = Color.Red
                            Exit For
                        Case 4 ' SIN PAGAR
                            ctrl.BackColor = Color.Red
                            Exit For
                        Case 5 ' INACORDE NARANJA
                            ctrl.BackColor = Color.Orange
                            Exit For
                        Case 7
                            ctrl.BackColor = Color.DeepSkyBlue
                            Exit For
                        Case 6
                            ctrl.BackColor = Color.Pink
                            Exit For
                    End Select

                End If

            Next

            For Each ctrl As Control In Panel2dchlat.Controls

                'primero recupero datos del df, que sabes entonces que valor le corresponde al nombre en ensamblador, el 8,3 son los digitos que a´portan mas ifno y donde
                If Mid(ctrl.Name, 8, 3) = LasVariables.miArrayHabitaciones(j, 1) Then
                    Select Case LasVariables.miArrayHabitaciones(j, 6)
                        Case 0 ' 0 ES DISPONIBLE, VERDE
                            ctrl.BackColor = Color.LimeGreen
                            Exit For
                        Case 1
                            ctrl.BackColor = Color.LimeGreen
                            Exit For
                        Case 2
                            ctrl.BackColor = Color.Red
                            Exit For
                        Case 3 ' PAGADA 
                            ctrl.BackColor = Color.Red
                            Exit For
                        Case 4 ' SIN PAGAR
                            ctrl.BackColor = Color.Red
                            Exit For
                        Case 5 ' INACORDE NARANJA
                            ctrl.BackColor = Color.Orange
                            Exit For
                        Case 7
                            ctrl.BackColor = Color.DeepSkyBlue
                            Exit For
                        Case 6
                            ctrl.BackColor = Color.Pink
                            Exit For

                    End Select

                End If

            Next
            For Each ctrl As Control In Panel2iqzabaj.Controls

                'primero recupero datos del df, que sabes entonces que valor le corresponde al nombre en ensamblador, el 8,3 son los digitos que a´portan mas ifno y donde
                If Mid(ctrl.Name, 8, 3) = LasVariables.miArrayHabitaciones(j, 1) Then
                    Select Case LasVariables.miArrayHabitaciones(j, 6)
                        Case 0 ' 0 ES DISPONIBLE, VERDE
                            ctrl.BackColor = Color.LimeGreen
                            Exit For
                        Case 1
                            ctrl.BackColor = Color.LimeGreen
                            Exit For
                        Case 2
                            ctrl.BackColor = Color.Red
                            Exit For
                        Case 3 ' PAGADA 
                            ctrl.BackColor = Color.Red
                            Exit For
                        Case 4 ' SIN PAGAR
                            ctrl.BackColor = Color.Red
                            Exit For
                        Case 5 ' INACORDE NARANJA
                            ctrl.BackColor = Color.Orange
                            Exit For
                        Case 7
                            ctrl.BackColor = Color.DeepSkyBlue
                            Exit For
                        Case 6
                            ctrl.BackColor = Color.Pink
                            Exit For

                    End Select

                End If

            Next
            For Each ctrl As Control In Panel2dchabaj.Controls

                'primero recupero datos del df, que sabes entonces que valor le corresponde al nombre en ensamblador, el 8,3 son los digitos que a´portan mas ifno y donde
                If Mid(ctrl.Name, 8, 3) = LasVariables.miArrayHabitaciones(j, 1) Then
                    Select Case LasVariables.miArrayHabitaciones(j, 6)
                        Case 0 ' 0 ES DISPONIBLE, VERDE
                            ctrl.BackColor = Color.LimeGreen
                            Exit For
                        Case 1
                            ctrl.BackColor = Color.LimeGreen
                            Exit For
                        Case 2
                            ctrl.BackColor = Color.Red
                            Exit For
                        Case 3 ' PAGADA 
                            ctrl.BackColor = Color.Red
                            Exit For
                        Case 4 ' SIN PAGAR
                            ctrl.BackColor = Color.Red
                            Exit For
                        Case 5 ' INACORDE NARANJA
                            ctrl.BackColor = Color.Orange
                            Exit For
                        Case 7
                            ctrl.BackColor = Color.DeepSkyBlue
                            Exit For
                        Case 6
                            ctrl.BackColor = Color.Pink
                            Exit For

                    End Select

                End If

            Next

            'Planta 3 = barco
            For Each ctrl As Control In Panelbarco1.Controls

                'primero recupero datos del df, que sabes entonces que valor le corresponde al nombre en ensamblador, el 8,3 son los digitos que a´portan mas ifno y donde
                If Mid(ctrl.Name, 8, 3) = LasVariables.miArrayHabitaciones(j, 1) Then
                    Select Case LasVariables.miArrayHabitaciones(j, 6)
                        Case 0 ' 0 ES DISPONIBLE, VERDE
                            ctrl.BackColor = Color.LimeGreen
                            Exit For
                        Case 1
                            ctrl.BackColor = Color.LimeGreen
                            Exit For
                        Case 2
                            ctrl.BackColor = Color.Red
                            Exit For
                        Case 3 ' PAGADA 
                            ctrl.BackColor = Color.Red
                            Exit For
                        Case 4 ' SIN PAGAR
                            ctrl.BackColor = Color.Red
                            Exit For
                        Case 5 ' INACORDE NARANJA
                            ctrl.BackColor = Color.Orange
                            Exit For
                        Case 7
                            ctrl.BackColor = Color.DeepSkyBlue
                            Exit For
                        Case 6
                            ctrl.BackColor = Color.Pink
                            Exit For

                    End Select

                End If

            Next
            ' Boat buttons are named ButtonB plus a number with no padding, so Mid(name, 8, 3)
            ' yields just that number: ButtonB3 gives "3" and ButtonB12 gives "12". The boat
            ' buttons are therefore painted from the rows whose room number is 1 to 20.
            For Each ctrl As Control In Panelbarco2.Controls

                'primero recupero datos del df, que sabes entonces que valor le corresponde al nombre en ensamblador, el 8,3 son los digitos que a´portan mas ifno y donde
                If Mid(ctrl.Name, 8, 3) = LasVariables.miArrayHabitaciones(j, 1) Then
                    Select Case LasVariables.miArrayHabitaciones(j, 6)
                        Case 0 ' 0 ES DISPONIBLE, VERDE
                            ctrl.BackColor = Color.LimeGreen
                            Exit For
                        Case 1
                            ctrl.BackColor = Color.LimeGreen
                            Exit For
                        Case 2
                            ctrl.BackColor = Color.Red
                            Exit For
                        Case 3 ' PAGADA 
                            ctrl.BackColor = Color.Red
                            Exit For
                        Case 4 ' SIN PAGAR
                            ctrl.BackColor = Color.Red
                            Exit For
                        Case 5 ' INACORDE NARANJA
                            ctrl.BackColor = Color.Orange
                            Exit For
                        Case 7
                            ctrl.BackColor = Color.DeepSkyBlue
                            Exit For
                        Case 6
                            ctrl.BackColor = Color.Pink
                            Exit For

                    End Select

                End If

            Next
            For Each ctrl As Control In Panelbarco3.Controls

                'primero recupero datos del df, que sabes entonces que valor le corresponde al nombre en ensamblador, el 8,3 son los digitos que a´portan mas ifno y donde
                If Mid(ctrl.Name, 8, 3) = LasVariables.miArrayHabitaciones(j, 1) Then
                    Select Case LasVariables.miArrayHabitaciones(j, 6)
                        Case 0 ' 0 ES DISPONIBLE, VERDE
                            ctrl.BackColor = Color.LimeGreen
                            Exit For
                        Case 1
                            ctrl.BackColor = Color.LimeGreen
                            Exit For
                        Case 2
                            ctrl.BackColor = Color.Red
                            Exit For
                        Case 3 ' PAGADA 
                            ctrl.BackColor = Color.Red
                            Exit For
                        Case 4 ' SIN PAGAR
                            ctrl.BackColor = Color.Red
                            Exit For
                        Case 5 ' INACORDE NARANJA
                            ctrl.BackColor = Color.Orange
                            Exit For
                        Case 7
                            ctrl.BackColor = Color.DeepSkyBlue
                            Exit For
                        Case 6
                            ctrl.BackColor = Color.Pink
                            Exit For

                    End Select

                End If

            Next
            For Each ctrl As Control In Panelbarco4.Controls

                'primero recupero datos del df, que sabes entonces que valor le corresponde al nombre en ensamblador, el 8,3 son los digitos que a´portan mas ifno y donde
                If Mid(ctrl.Name, 8, 3) = LasVariables.miArrayHabitaciones(j, 1) Then
                    Select Case LasVariables.miArrayHabitaciones(j, 6)
                        Case 0 ' 0 ES DISPONIBLE, VERDE
                            ctrl.BackColor = Color.LimeGreen
                            Exit For
                        Case 1
                            ctrl.BackColor = Color.LimeGreen
                            Exit For
                        Case 2
                            ctrl.BackColor = Color.Red
                            Exit For
                        Case 3 ' PAGADA 
                            ctrl.BackColor = Color.Red
                            Exit For
                        Case 4 ' SIN PAGAR
                            ctrl.BackColor = Color.Red
                            Exit For
                        Case 5 ' INACORDE NARANJA
                            ctrl.BackColor = Color.Orange
                            Exit For
                        Case 7
                            ctrl.BackColor = Color.DeepSkyBlue
                            Exit For
                        Case 6
                            ctrl.BackColor = Color.Pink
                            Exit For

                    End Select

                End If

            Next


            ' These two extra panels use the same map as the floor-2 panels, including pink
            ' for 6 and deep sky blue for 7.
            For Each ctrl As Control In Panel2abajoextraiqz.Controls

                'primero recupero datos del df, que sabes entonces que valor le corresponde al nombre en ensamblador, el 8,3 son los digitos que a´portan mas ifno y donde
                If Mid(ctrl.Name, 8, 3) = LasVariables.miArrayHabitaciones(j, 1) Then
                    Select Case LasVariables.miArrayHabitaciones(j, 6)
                        Case 0 ' 0 ES DISPONIBLE, VERDE
                            ctrl.BackColor = Color.LimeGreen
                            Exit For
                        Case 1
                            ctrl.BackColor = Color.LimeGreen
                            Exit For
                        Case 2
                            ctrl.BackColor = Color.Red
                            Exit For
                        Case 3 ' PAGADA 
                            ctrl.BackColor = Color.Red
                            Exit For
                        Case 4 ' SIN PAGAR
                            ctrl.BackColor = Color.Red
                            Exit For
                        Case 5 ' INACORDE NARANJA
                            ctrl.BackColor = Color.Orange
                            Exit For
                        Case 7
                            ctrl.BackColor = Color.DeepSkyBlue
                            Exit For
                        Case 6
                            ctrl.BackColor = Color.Pink
                            Exit For

                    End Select

                End If

            Next

            For Each ctrl As Control In Panel2abajoextradch.Controls

                'primero recupero datos del df, que sabes entonces que valor le corresponde al nombre en ensamblador, el 8,3 son los digitos que a´portan mas ifno y donde
                If Mid(ctrl.Name, 8, 3) = LasVariables.miArrayHabitaciones(j, 1) Then
                    Select Case LasVariables.miArrayHabitaciones(j, 6)
                        Case 0 ' 0 ES DISPONIBLE, VERDE
                            ctrl.BackColor = Color.LimeGreen
                            Exit For
                        Case 1
                            ctrl.BackColor = Color.LimeGreen
                            Exit For
                        Case 2
                            ctrl.BackColor = Color.Red
                            Exit For
                        Case 3 ' PAGADA 
                            ctrl.BackColor = Color.Red
                            Exit For
                        Case 4 ' SIN PAGAR
                            ctrl.BackColor = Color.Red
                            Exit For
                        Case 5 ' INACORDE NARANJA
                            ctrl.BackColor = Color.Orange
                            Exit For
                        Case 7
                            ctrl.BackColor = Color.DeepSkyBlue
                            Exit For
                        Case 6
                            ctrl.BackColor = Color.Pink
                            Exit For

                    End Select

                End If

            Next
        Next


        ' RECORREMOS TODAS LAS QUE TIENE RESERVA DESDE HOY HASTA EL AÑO QUE QUIERAS
        'PARA SABER EL COLOR, COMO HACERLO, EN ESE Y OTRA DEL CHECKBOX, EN EL CHECKIN RECORDAR TB
        ' primero cogemos las reservas, después cogeremos el estado
        ' TECNICA 2 PARA SABER COLOR
        'QUIERO COGER LAS HABITACIONES OCUPADAS
        'Primero cargo las que no están disponibles, empiezo a pintar

        Dim cmHabituplada As New SqlClient.SqlCommand("SELECT DRESIDRESERVA,DRESHABITACION,DRESDESCUENTO,DRESPRECIO,DRESFECHA,DRESFECHAINI, DRESFECHAFIN, HACAPACIDAD
        FROM DETALLERESERVAS inner join HABITACIONES on HANUMEROHAB = DRESHABITACION WHERE ((@fechaini between [DRESFECHAINI] and [DRESFECHAfin2] ) 
        or (@fechafin between [DRESFECHAINI] and [DRESFECHAfin2]) or ([DRESFECHAINI] between @fechaini and @fechafin))", cn)
        ' A detail row is returned when the chosen start date or the chosen end date falls
        ' inside that row's DRESFECHAINI to DRESFECHAfin2, or when its DRESFECHAINI falls
        ' inside the chosen range, with both ends counted. For
        ' example, a chosen stay from the 10th to the 12th returns a detail running from the
        ' 12th to the 15th, because the 12th lies inside it.
        cmHabituplada.Parameters.AddWithValue("@fechaini", If(LasVariables.rrfechaini, DBNull.Value))
        ' The range comes from LasVariables.rrfechaini and rrfechafin, not from the two
        ' pickers set at the top of this method, so the dates shown on this form do not decide
        ' which rooms get blocked. When either value is Nothing, DBNull.Value is sent instead.
        ' A BETWEEN against NULL is never true in SQL Server, so with both dates missing the
        ' query returns no rows and no room is disabled or painted red.
        cmHabituplada.Parameters.AddWithValue("@fechafin", If(LasVariables.rrfechafin, DBNull.Value))

        ' Create a data adapter
        Dim daHabituplada As New SqlClient.SqlDataAdapter(cmHabituplada)
        ' Create a data table to hold the data
        Dim dtHabituplada As New DataTable
        ' Same 100-second allowance as the room query, set before the Fill that runs the
        ' command.
        cmHabituplada.CommandTimeout = 100
        Try
            ' Fill the data table with the data from the database
            daHabituplada.Fill(dtHabituplada)
        Catch ex As Exception
            ' As above, the server's message follows the fixed text, and Load stops with the
            ' state colours already painted but no reservations marked.
            MsgBox("No se ha podido obtener las habitaciones ocupadas" & vbLf & ex.Message, MsgBoxStyle.Critical)
            Me.Cursor = System.Windows.Forms.Cursors.Default
            Exit Sub
        End Try


        Dim cuantasreservas As Integer

        cuantasreservas = dtHabituplada.Rows.Count

        'aquí recorro las reservas para poner las que tienen reserva, no tener en cuenta el color de arriba, solo para ponerlas no disponibles
        'pintar por donde van, que quieren que salgan
        Dim m As Integer
        ' This pass runs after all the state colouring, and the order matters. A room found
        ' here ends up red whatever its stored state gave it, because its BackColor is written
        ' last. Moving this block above the state loops would let the state colours overwrite
        ' the red. A room listed in several detail rows is processed again with the same
        ' result. Nothing here re-enables a checkbox or restores a colour, so a room not
        ' returned keeps what the state loops gave it.
        For m = 0 To dtHabituplada.Rows.Count - 1
            ' supongo que el sistema cuando sale de disponibilidad se lleva ya el que esta ocupado en una tabla, o con select
            ' y este pinta las que estan y no sale luego el que paga, lo he llamado por su nombre de checkbox,
            ' pero los otros colores cuando cambien de situación, me da igual el sube la cadena de check a todas, 3000 registros en check, no se puede


            Dim cadenah As String ' ESTO ES DEL SOCIO QUE DICE QUE LA VARIABLE CADENA AL NO RECIBIR STRING
            ' Convert.ToString turns DBNull into an empty string, so a detail row without a
            ' room number builds the names "CheckBoxh" and "Buttonh", which match no control.
            ' Trim drops padding, so "117 " still matches Buttonh117.
            cadenah = Convert.ToString(dtHabituplada.Rows(m).Item("DRESHABITACION"))

            ' esto es por la aplicación, si tengo esta cerrada, me saldrá si tengo la habitación aplicada reservada
            ' LO BUENO ES QUE AQUI SOLO SE APLICA EL ESTADO DE ROJO, NO OCURRE NADA MÁS, SOLO EL COLOR
            'CUANDO SELECCIONE LA HABITACIÓN, AL ENTRAR ME DARÁ EL COLOR. ME SIRVO DE LO DE ARRIBA
            'solo relellno los valores
            For Each ctrl As Control In Panel1Planta1r.Controls
                ' Only the two checkbox panels are searched for checkboxes. The name must
                ' equal "CheckBoxh" plus the trimmed room number exactly.
                If ctrl.Name = "CheckBoxh" + cadenah.Trim Then
                    Dim elcheck As CheckBox
                    elcheck = CType(ctrl, CheckBox)

                    ' A disabled checkbox cannot be ticked by the user, so a room already
                    ' reserved in the range cannot be picked from here.
                    elcheck.Enabled = False
                    Exit For

                End If
            Next

            ' The second checkbox panel, which also holds the boat checkboxes named "CheckBoxB"
            ' plus the room number.
            For Each ctrl As Control In PanelPlanta2r.Controls
                If ctrl.Name = "CheckBoxh" + cadenah.Trim Or ctrl.Name = "CheckBoxB" + cadenah.Trim Then
                    Dim elcheck As CheckBox
                    elcheck = CType(ctrl, CheckBox)
                    elcheck.Enabled = False
                    Exit For
                End If
            Next

            'ahora poner de rojo los botones ocupados de hoy
            For Each ctrl As Control In Panel1arriba1.Controls
                ' This match uses the full name, unlike the Mid slice used for the state
                ' colours: "Buttonh" plus the trimmed room number must equal the control name
                ' exactly.
                If ctrl.Name = "Buttonh" + cadenah.Trim Then

                    'SI PONGO AQUI EL TEXTO COMO OUS SERA EL ULTIMO CAMBIO, AUN NO ME METE CON EL SAVE ES DE DONDE TOMO LAS FECHAS
                    Dim elboton = CType(ctrl, Button)
                    ' Red overwrites the state colour painted earlier. The button itself stays
                    ' enabled; only the matching checkbox is disabled.
                    elboton.BackColor = Color.Red
                    Exit For
                End If
            Next

            'Para el resto. Podia meter un bucle, yo lo tengo así, no lo he hehco porque había madelbot

            For Each ctrl As Control In Panel1arriba2.Controls
                If ctrl.Name = "Buttonh" + cadenah.Trim Then


                    Dim elboton = CType(ctrl, Button)
                    elboton.BackColor = Color.Red
                    Exit For
                End If
            Next

            ' PLANTA 1

            For Each ctrl As Control In Panel1dchlat.Controls
                If ctrl.Name = "Buttonh" + cadenah.Trim Then

                    Dim elboton = CType(ctrl, Button)
                    elboton.BackColor = Color.Red
                    Exit For
                End If
            Next
            For Each ctrl As Control In Panel1izqlat.Controls
                If ctrl.Name = "Buttonh" + cadenah.Trim Then

                    Dim elboton = CType(ctrl, Button)
                    elboton.BackColor = Color.Red
                    Exit For
                End If
            Next
            For Each ctrl As Control In Panel1iqzabaj.Controls
                If ctrl.Name = "Buttonh" + cadenah.Trim Then

                    Dim elboton = CType(ctrl, Button)
                    elboton.BackColor = Color.Red
                    Exit For
                End If
            Next
            For Each ctrl As Control In Panel1iqzabaj2.Controls
                If ctrl.Name = "Buttonh" + cadenah.Trim Then

                    Dim elboton = CType(ctrl, Button)
                    elboton.BackColor = Color.Red
                    Exit For
                End If
            Next
            For Each ctrl As Control In Panel1dchabaj2.Controls
                If ctrl.Name = "Buttonh" + cadenah.Trim Then

                    Dim elboton = CType(ctrl, Button)
                    elboton.BackColor = Color.Red
                    Exit For
                End If
            Next
            For Each ctrl As Control In Panel1dchabaj.Controls
                If ctrl.Name = "Buttonh" + cadenah.Trim Then

                    Dim elboton = CType(ctrl, Button)
                    elboton.BackColor = Color.Red
                    Exit For
                End If
            Next


            ' PLANTA 2

            For Each ctrl As Control In Panel2arriba1.Controls
                ' The floor-2 and boat button panels are searched in the same way. Each loop
                ' stops at its first match, but every panel is searched for every detail row.
                If ctrl.Name = "Buttonh" + cadenah.Trim Then

                    Dim elboton = CType(ctrl, Button)
                    elboton.BackColor = Color.Red
                    Exit For
                End If
            Next
            For Each ctrl As Control In Panel2arriba2.Controls
                If ctrl.Name = "Buttonh" + cadenah.Trim Then

                    Dim elboton = CType(ctrl, Button)
                    elboton.BackColor = Color.Red
                    Exit For
                End If
            Next
            For Each ctrl As Control In Panel2dchlat.Controls
                If ctrl.Name = "Buttonh" + cadenah.Trim Then

                    Dim elboton = CType(ctrl, Button)
                    elboton.BackColor = Color.Red
                    Exit For
                End If
            Next
            For Each ctrl As Control In Panel2izqlat.Controls
                If ctrl.Name = "Buttonh" + cadenah.Trim Then

                    Dim elboton = CType(ctrl, Button)
                    elboton.BackColor = Color.Red
                    Exit For
                End If
            Next
            For Each ctrl As Control In Panel2iqzabaj.Controls
                If ctrl.Name = "Buttonh" + cadenah.Trim Then

                    Dim elboton = CType(ctrl, Button)
                    elboton.BackColor = Color.Red
                    Exit For
                End If
            Next


            ' PLANTA 3 =Barco

            For Each ctrl As Control In Panelbarco1.Controls
                If ctrl.Name = "ButtonB" + cadenah.Trim Then

                    Dim elboton = CType(ctrl, Button)
                    elboton.BackColor = Color.Red
                    Exit For
                End If
            Next
            For Each ctrl As Control In Panelbarco2.Controls
                If ctrl.Name = "ButtonB" + cadenah.Trim Then

                    Dim elboton = CType(ctrl, Button)
                    elboton.BackColor = Color.Red
                    Exit For
                End If
            Next
            For Each ctrl As Control In Panelbarco3.Controls
                If ctrl.Name = "ButtonB" + cadenah.Trim Then

                    Dim elboton = CType(ctrl, Button)
                    elboton.BackColor = Color.Red
                    Exit For
                End If
            Next
            For Each ctrl As Control In Panelbarco4.Controls
                If ctrl.Name = "ButtonB" + cadenah.Trim Then

                    Dim elboton = CType(ctrl, Button)
                    elboton.BackColor = Color.Red
                    Exit For
                End If
            Next

            ' Panel2dchabaj and the two extra panels coloured in the state loop are the last
            ' panels searched in this reservation pass.
            For Each ctrl As Control In Panel2dchabaj.Controls
                If ctrl.Name = "Buttonh" + cadenah.Trim Then

                    Dim elboton = CType(ctrl, Button)
                    elboton.BackColor = Color.Red
                    Exit For
                End If
            Next
            For Each ctrl As Control In Panel2abajoextraiqz.Controls
                If ctrl.Name = "Buttonh" + cadenah.Trim Then

                    Dim elboton = CType(ctrl, Button)
                    elboton.BackColor = Color.Red
                    Exit For
                End If
            Next
            For Each ctrl As Control In Panel2abajoextradch.Controls
                If ctrl.Name = "Buttonh" + cadenah.Trim Then

                    Dim elboton = CType(ctrl, Button)
                    elboton.BackColor = Color.Red
                    Exit For
                End If
            Next


        Next

        Finally
            ' Closes the single connection used by all five queries above.
            cn.Close()
        End Try
    End Sub


End Class
