' Lists the hotel rooms that housekeeping must handle on the date in DateTimePickerconhab. It
' saves which employee each selected room is assigned to, and exports the list as a landscape A4
' PDF built with iTextSharp. Load fills the date combo and the employee combo; PictureBox1 fills
' DataGridViewconhab from one fixed UNION query, and PictureBoxAsigTra writes rows to
' ASIGNACIONHABITA before refilling the grid from blocks picked with three check boxes. The PDF
' handler never queries the database: it reads the grid cells by column name, so one of the two
' list handlers must fill the grid first. The selection column celdapc and the flag contaCOM2 are
' the only state held on the form, and every query receives the picker's date text as @fecha.
Imports System.IO
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports System.Data.SqlClient
Imports System.ComponentModel
Imports System.Environment

''' <summary>
''' Besides its two fields, the form uses module-level variables: CadenaConexionPrivaviaH for every
''' connection and IDEmpleado, stored as AHEMPLEADO. The export writes FECHALISTpta, PDFPorrah,
''' Trabajadorch and cuantosmañana.
''' </summary>
Public Class ControlHabitaciones
    ''' <summary>
    ''' One checkbox column shared by both list handlers. It is inserted at grid index 0, so the
    ''' query columns start at index 1, and its Name "Selhb" is what the assignment loop looks up.
    ''' </summary>
    Dim celdapc As New DataGridViewCheckBoxColumn()
    ''' <summary>
    ''' Insertion flag for celdapc: 0 until the first list fill puts the column into the grid, then
    ''' 1 for the life of the form. A DataGridViewColumn can belong to only one grid, so inserting
    ''' it a second time would throw; both list handlers test this flag before Columns.Insert.
    ''' </summary>
    Dim contaCOM2 = 0
    ''' <summary>
    ''' Offers the picker date and the next day in ComboBoxFechach, then loads the employees who can
    ''' receive rooms into ComboBoxAsgTra. If the connection or the query fails, a message is shown
    ''' and the assignment controls are not made visible here.
    ''' </summary>
    Private Sub ControlHabitaciones_Load(sender As Object, e As EventArgs) Handles Me.Load
        celdapc.Name = "Selhb"
        celdapc.HeaderText = "L"
        celdapc.Width = 25
        celdapc.ReadOnly = False

        ' Mid(...,1,10) takes the first ten characters of the Date converted to text under the
        ' current culture, so the item is the bare date only when that culture writes it as
        ' dd/MM/yyyy followed by the time.
        ComboBoxFechach.Items.Add(Mid(DateTimePickerconhab.Value, 1, 10))
        ' The next day is formatted explicitly as dd/MM/yyyy, so the two items share a layout only
        ' when the current culture uses that layout too; Mid changes nothing on a string that is
        ' already ten characters long.
        ComboBoxFechach.Items.Add(Mid(DateTimePickerconhab.Value.AddDays(1).ToString("dd/MM/yyyy"), 1, 10))
        ' Shows today as the initial choice; the picker value itself is left as it is.
        ComboBoxFechach.Text = Mid(DateTimePickerconhab.Value, 1, 10)

        Dim conellamadas As New SqlConnection(CadenaConexionPrivaviaH)
        Dim da As SqlDataAdapter
        Dim dta As DataTable
        Dim consult As SqlCommand

        ' Open failures are swallowed here and detected through State on the next test instead;
        ' every handler in this form opens its connection with the same pattern.
        Try
            conellamadas.Open()
        Catch ex As Exception
        End Try
        If conellamadas.State = ConnectionState.Open Then
        Else
            MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' Only employees with EMNIVELACCESO 6 are listed, sorted by EMNOMBRE; EMID becomes the
        ' combo's SelectedValue, which the assignment handler stores as AHEMPLEADOASIG.
        consult = New SqlCommand("SELECT EMID ,EMNOMBRE FROM EMPLEADOS WHERE EMNIVELACCESO = 6 order by EMNOMBRE ", conellamadas)
        da = New SqlDataAdapter(consult)
        dta = New DataTable
        Try
            da.Fill(dta)
        Catch ex As Exception
            MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical)
            Cursor = Cursors.Default
            Exit Sub
        End Try
        ' DataSource is cleared before Items.Clear because Items cannot be changed while the combo
        ' is bound; the combo is then rebound to the new table.
        ComboBoxAsgTra.DataSource = Nothing
        ComboBoxAsgTra.Items.Clear()
        With ComboBoxAsgTra
            .DataSource = dta
            .DisplayMember = "EMNOMBRE"
            .ValueMember = "EMID"
        End With
        ' With the cleaners listed, the assignment controls can be used.
        Label1.Visible = True
        ComboBoxAsgTra.Visible = True
        PictureBoxAsigTra.Visible = True

    End Sub

    ''' <summary>
    ''' Shows the fixed room list for the picker date: departures, stays in progress, HAESTADO 2
    ''' rooms not covered by those, and arrivals with DRESCUNA or DRESSUPLETORIA. Every block
    ''' returns the same fifteen columns in the same order, which the UNION requires and on which
    ''' the index-based column setup below depends.
    ''' </summary>
    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click

        Dim conectareadosChsq As New SqlConnection(CadenaConexionPrivaviaH)
        Dim da As SqlDataAdapter
        Dim dta As DataTable
        Dim consult As SqlCommand


        Try
            conectareadosChsq.Open()
        Catch ex As Exception
        End Try
        If conectareadosChsq.State = ConnectionState.Open Then
        Else
            MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' In this handler ConssiHay stays empty, ConssiHay3 and ConssiHay4 hold the departure and
        ' in-stay blocks, and ConssiHay2 collects the final text.
        Dim ConssiHay As String
        ConssiHay = ""

        Dim ConssiHay2 As String
        ConssiHay2 = ""

        Dim ConssiHay3 As String
        ConssiHay3 = ""

        Dim ConssiHay4 As String
        ConssiHay4 = ""

        ' Departure block: reservations whose RESFECHAFIN is @fecha, with the room also present in
        ' DETALLEOCUPACION for the same reservation. DRESLLAVEENTREGADA 'S' with HAESTADO 2 gives
        ' 'Sucia' with sheets 'SI'; 'N' gives 'No Show' with '?'. URG is 'X' when some reservation
        ' for the same room starts on @fecha, else NULL, and the GROUP BY keeps that scalar
        ' subquery to one row. The LEFT JOINs give EMNOMBRE as NULL when no assignment exists for
        ' the reservation.
        ConssiHay3 = " SELECT distinct try_CAST(HANUMEROHAB AS INT) as HANUMEROHAB,'SALIDA' as estado,HAESTADO,'Sucia' as CONDICION,'SI' as Cambio_Sabanas ,CHNOMBRE,TCNOMBRECAMA ,RESOBSERVAPISOS as RESOBSERVACION,EMNOMBRE,DRESIDRESERVA   
 ,(select 'X' from DETALLERESERVAS inner join RESERVAS on DRESIDRESERVA = resid 
where  DRESHABITACION = res.DRESHABITACION  and RESFECHAINI = @fecha  group by DRESHABITACION ) as URG,DRESCUNA,DRESSUPLETORIA,DRESCALENTADOR,DRESOBSERVAPISOS
  FROM SHERCOGESTIONHOTEL.dbo.HABITACIONES
  inner join TIPOCAMA on HAIDCAMA = TCID
  inner join TIPOHABITACION on HATIPOHABITACION = CHID
  inner join DETALLERESERVAS res on DRESHABITACION = HANUMEROHAB
  inner join DETALLEOCUPACION ocp on DONUMHABIACION = HANUMEROHAB
  left join RESERVAS on RESID = DRESIDRESERVA
  LEFT JOIN ASIGNACIONHABITA ON DRESHABITACION = AHHABITACION AND AHIDRESERVA = res.DRESIDRESERVA
  left join EMPLEADOS on AHEMPLEADOASIG = EMID
  where HATIPOESTACIA = 1 and  RESFECHAFIN = @fecha AND DRESLLAVEENTREGADA = 'S' and HAESTADO = 2
  and HANUMEROHAB in ( select DONUMHABIACION from DETALLEOCUPACION 
  where  res.DRESIDRESERVA = DOIDRESERVA )

union all

SELECT distinct try_CAST(HANUMEROHAB AS INT) as HANUMEROHAB,'SALIDA' as estado,HAESTADO,'No Show' as CONDICION,'?' as Cambio_Sabanas ,CHNOMBRE,TCNOMBRECAMA ,RESOBSERVAPISOS as RESOBSERVACION,EMNOMBRE,DRESIDRESERVA   
 ,(select 'X' from DETALLERESERVAS inner join RESERVAS on DRESIDRESERVA = resid 
where  DRESHABITACION = res.DRESHABITACION  and RESFECHAINI = @fecha  group by DRESHABITACION ) as URG,DRESCUNA,DRESSUPLETORIA,DRESCALENTADOR,DRESOBSERVAPISOS
  FROM SHERCOGESTIONHOTEL.dbo.HABITACIONES
  inner join TIPOCAMA on HAIDCAMA = TCID
  inner join TIPOHABITACION on HATIPOHABITACION = CHID
  inner join DETALLERESERVAS res on DRESHABITACION = HANUMEROHAB
  inner join DETALLEOCUPACION ocp on DONUMHABIACION = HANUMEROHAB
  left join RESERVAS on RESID = DRESIDRESERVA
  LEFT JOIN ASIGNACIONHABITA ON DRESHABITACION = AHHABITACION AND AHIDRESERVA = res.DRESIDRESERVA
  left join EMPLEADOS on AHEMPLEADOASIG = EMID
  where HATIPOESTACIA = 1 and  RESFECHAFIN = @fecha AND DRESLLAVEENTREGADA = 'N' 
  and HANUMEROHAB in ( select DONUMHABIACION from DETALLEOCUPACION 
  where  res.DRESIDRESERVA = DOIDRESERVA )"


        ' In-stay block: @fecha lies inside the reservation but is neither its first nor its last
        ' day. For example, a stay from day 10 to day 14 qualifies on days 11, 12 and 13.
        ' DRESLLAVEENTREGADA 'S' gives 'Sucia' and 'N' gives 'No Show'; sheets and URG are empty
        ' strings.
        ConssiHay4 = "SELECT distinct try_CAST(HANUMEROHAB AS INT) as HANUMEROHAB,'CLIENTE' as estado,HAESTADO,'Sucia' as CONDICION,'' as Cambio_Sabanas ,CHNOMBRE,TCNOMBRECAMA ,RESOBSERVAPISOS as RESOBSERVACION,EMNOMBRE,DRESIDRESERVA   
    ,'' as URG,DRESCUNA,DRESSUPLETORIA,DRESCALENTADOR,DRESOBSERVAPISOS
  FROM SHERCOGESTIONHOTEL.dbo.HABITACIONES
  inner join TIPOCAMA on HAIDCAMA = TCID
  inner join TIPOHABITACION on HATIPOHABITACION = CHID
  inner join DETALLERESERVAS res on DRESHABITACION = HANUMEROHAB
  inner join DETALLEOCUPACION ocp on DONUMHABIACION = HANUMEROHAB
  left join RESERVAS on RESID = DRESIDRESERVA
  LEFT JOIN ASIGNACIONHABITA ON DRESHABITACION = AHHABITACION AND AHIDRESERVA = res.DRESIDRESERVA
  left join EMPLEADOS on AHEMPLEADOASIG = EMID
  where HATIPOESTACIA = 1 and  ( @fecha between RESFECHAINI and RESFECHAFIN ) 
  and RESFECHAINI <> @fecha
  and RESFECHAFIN > @fecha AND DRESLLAVEENTREGADA = 'S'
  and HANUMEROHAB in ( select DONUMHABIACION from DETALLEOCUPACION 
  where  res.DRESIDRESERVA = DOIDRESERVA )

    union all

SELECT distinct try_CAST(HANUMEROHAB AS INT) as HANUMEROHAB,'CLIENTE' as estado,HAESTADO,'No Show' as CONDICION,'' as Cambio_Sabanas ,CHNOMBRE,TCNOMBRECAMA ,RESOBSERVAPISOS as RESOBSERVACION,EMNOMBRE,DRESIDRESERVA   
    ,'' as URG,DRESCUNA,DRESSUPLETORIA,DRESCALENTADOR,DRESOBSERVAPISOS
  FROM SHERCOGESTIONHOTEL.dbo.HABITACIONES
  inner join TIPOCAMA on HAIDCAMA = TCID
  inner join TIPOHABITACION on HATIPOHABITACION = CHID
  inner join DETALLERESERVAS res on DRESHABITACION = HANUMEROHAB
  inner join DETALLEOCUPACION ocp on DONUMHABIACION = HANUMEROHAB
  left join RESERVAS on RESID = DRESIDRESERVA
  LEFT JOIN ASIGNACIONHABITA ON DRESHABITACION = AHHABITACION AND AHIDRESERVA = res.DRESIDRESERVA
  left join EMPLEADOS on AHEMPLEADOASIG = EMID
  where HATIPOESTACIA = 1 and  ( @fecha between RESFECHAINI and RESFECHAFIN ) 
  and RESFECHAINI <> @fecha
  and RESFECHAFIN > @fecha AND DRESLLAVEENTREGADA = 'N'
  and HANUMEROHAB in ( select DONUMHABIACION from DETALLEOCUPACION 
  where  res.DRESIDRESERVA = DOIDRESERVA )"

        Dim ConssiHay15 As String
        ' Leftover block: HAESTADO 2 rooms that appear neither among reservations ending on @fecha
        ' nor among stays in progress, whatever DRESLLAVEENTREGADA holds. These rows are labelled
        ' 'Sucia atr.' and 'Limpiar' with sheets 'SI'. No reservation is joined, so the
        ' reservation columns are empty strings; URG is 'X' when a detail row for the room starts
        ' on @fecha.
        ConssiHay15 = "SELECT distinct try_CAST(HANUMEROHAB AS INT) as HANUMEROHAB,'Sucia atr.' as estado,HAESTADO,'Limpiar' as CONDICION,'SI' as Cambio_Sabanas ,CHNOMBRE,TCNOMBRECAMA ,'' as RESOBSERVACION,'' as EMNOMBRE,'' as DRESIDRESERVA    
        ,(select 'X' from DETALLERESERVAS where  DRESHABITACION = HANUMEROHAB  and DRESFECHAINI = @fecha and haestado = 2  group by DRESHABITACION ) as URG,'' as DRESCUNA,'' as DRESSUPLETORIA,'' as DRESCALENTADOR,'' as DRESOBSERVAPISOS
        FROM SHERCOGESTIONHOTEL.dbo.HABITACIONES
        inner join TIPOCAMA on HAIDCAMA = TCID
        inner join TIPOHABITACION on HATIPOHABITACION = CHID
        where HATIPOESTACIA = 1  and  haestado = 2
and HANUMEROHAB not in (SELECT distinct HANUMEROHAB
  FROM SHERCOGESTIONHOTEL.dbo.HABITACIONES
  inner join TIPOCAMA on HAIDCAMA = TCID
  inner join TIPOHABITACION on HATIPOHABITACION = CHID
  inner join DETALLERESERVAS res on DRESHABITACION = HANUMEROHAB
  inner join DETALLEOCUPACION ocp on DONUMHABIACION = HANUMEROHAB
  left join RESERVAS on RESID = DRESIDRESERVA
  LEFT JOIN ASIGNACIONHABITA ON DRESHABITACION = AHHABITACION AND AHIDRESERVA = res.DRESIDRESERVA
  left join EMPLEADOS on AHEMPLEADOASIG = EMID
  where HATIPOESTACIA = 1 and  RESFECHAFIN = @fecha
  and HANUMEROHAB in ( select DONUMHABIACION from DETALLEOCUPACION 
  where  res.DRESIDRESERVA = DOIDRESERVA ) union SELECT distinct HANUMEROHAB
  FROM SHERCOGESTIONHOTEL.dbo.HABITACIONES
  inner join TIPOCAMA on HAIDCAMA = TCID
  inner join TIPOHABITACION on HATIPOHABITACION = CHID
  inner join DETALLERESERVAS res on DRESHABITACION = HANUMEROHAB
  inner join DETALLEOCUPACION ocp on DONUMHABIACION = HANUMEROHAB
  left join RESERVAS on RESID = DRESIDRESERVA
  LEFT JOIN ASIGNACIONHABITA ON DRESHABITACION = AHHABITACION AND AHIDRESERVA = res.DRESIDRESERVA
  left join EMPLEADOS on AHEMPLEADOASIG = EMID
  where HATIPOESTACIA = 1 and  ( @fecha between RESFECHAINI and RESFECHAFIN ) 
  and RESFECHAINI <> @fecha
  and RESFECHAFIN > @fecha
  and HANUMEROHAB in ( select DONUMHABIACION from DETALLEOCUPACION 
  where  res.DRESIDRESERVA = DOIDRESERVA ))"

        ' The text is assembled only when at least one of the three block variables holds a query.
        If ConssiHay4 = "" And ConssiHay3 = "" And ConssiHay = "" Then
            MsgBox("No has seleccionada nada para ver")
            Exit Sub
        End If

        ' Trace for this handler: ConssiHay3 and ConssiHay4 are both filled and ConssiHay is
        ' empty, so ConssiHay2 becomes ConssiHay3 + " union " + ConssiHay4. The two tests on
        ' ConssiHay leave it unchanged, and the leftover block is appended next.
        If ConssiHay3 <> "" Then ConssiHay2 = ConssiHay3

        If ConssiHay4 <> "" And ConssiHay3 <> "" Then ConssiHay2 = ConssiHay2 + " union " + ConssiHay4
        If ConssiHay4 <> "" And ConssiHay3 = "" Then ConssiHay2 = ConssiHay4

        If (ConssiHay4 <> "" Or ConssiHay3 <> "") And ConssiHay <> "" Then ConssiHay2 = ConssiHay2 + " union " + ConssiHay
        If ConssiHay4 = "" And ConssiHay3 = "" And ConssiHay <> "" Then ConssiHay2 = ConssiHay

        ' UNION also removes rows that are identical across the first three blocks, so a room with
        ' the same values in two blocks appears once.
        ConssiHay2 = ConssiHay2 + " union " + ConssiHay15

        ' Arrivals block, appended with UNION ALL so its rows stay even when the room already
        ' appears above. It takes reservations starting on @fecha with DRESCUNA or DRESSUPLETORIA
        ' above 0, labelled 'AÑADIR' with URG 'X'. The DRESFECHA filter keeps only the earliest
        ' detail row of each reservation, so a multi-night stay adds one row. The closing ORDER BY
        ' sorts the whole union by the first block's try_CAST integer, so 9 comes before 10.
        ConssiHay2 = ConssiHay2 + vbCrLf + "        union all

        SELECT distinct try_CAST(HANUMEROHAB AS INT) as HANUMEROHAB,'AÑADIR' as estado,HAESTADO,'' as CONDICION,'' as Cambio_Sabanas ,CHNOMBRE,TCNOMBRECAMA 
        ,RESOBSERVAPISOS as RESOBSERVACION,'' as EMNOMBRE,DRESIDRESERVA   
        ,'X' as URG,DRESCUNA,DRESSUPLETORIA,DRESCALENTADOR,DRESOBSERVAPISOS
        FROM SHERCOGESTIONHOTEL.dbo.HABITACIONES
        inner join TIPOCAMA on HAIDCAMA = TCID
        inner join TIPOHABITACION on HATIPOHABITACION = CHID
        inner join DETALLERESERVAS res on DRESHABITACION = HANUMEROHAB
        left join RESERVAS on RESID = DRESIDRESERVA
        where HATIPOESTACIA = 1 and RESFECHAINI = @fecha
        AND ([DRESCUNA] > 0 or [DRESSUPLETORIA] >0 )
        and res.DRESFECHA in (select min(DRESFECHA) from DETALLERESERVAS where DRESIDRESERVA = resid )
        order by HANUMEROHAB "

        consult = New SqlCommand(ConssiHay2, conectareadosChsq)
        ' @fecha is sent as text, the first ten characters of the picker value under the current
        ' culture. SQL Server converts it when comparing it with the date columns, so the server
        ' must read that text as the same day.
        consult.Parameters.Add("@fecha", SqlDbType.VarChar).Value = Mid(DateTimePickerconhab.Value, 1, 10)
        da = New SqlDataAdapter(consult)
        dta = New DataTable
        ' Allows up to 100 seconds instead of the default 30.
        consult.CommandTimeout = 100
        Try
            da.Fill(dta)
        Catch ex As Exception
            MsgBox("No se ha podido obtener el control de las habitaciones" + vbLf + ex.Message, MsgBoxStyle.Critical)
            Cursor = Cursors.Default
            Exit Sub
        End Try

        Try
            ' Binding a new table regenerates the data columns; celdapc was not generated from
            ' data, so it stays in the grid.
            DataGridViewconhab.DataSource = dta
            DataGridViewconhab.DefaultCellStyle.WrapMode = DataGridViewTriState.True

            DataGridViewconhab.RowsDefaultCellStyle.BackColor = Color.LightGray
            DataGridViewconhab.AlternatingRowsDefaultCellStyle.BackColor = Color.White

            If contaCOM2 = 0 Then
                DataGridViewconhab.Columns.Insert(0, celdapc)
                contaCOM2 = 1
            End If

            ' Indexes are shifted by one for celdapc: 1 HANUMEROHAB, 2 estado, 3 HAESTADO, 4
            ' CONDICION, 5 Cambio_Sabanas, 6 CHNOMBRE, 7 TCNOMBRECAMA, 8 RESOBSERVACION, 9
            ' EMNOMBRE, 10 DRESIDRESERVA, 11 URG, 12 DRESCUNA, 13 DRESSUPLETORIA, 14
            ' DRESCALENTADOR, 15 DRESOBSERVAPISOS. Reordering the select list of any block moves
            ' these headers onto other data.
            DataGridViewconhab.Columns(1).HeaderText = "Habit"
            DataGridViewconhab.Columns(1).Width = 40
            DataGridViewconhab.Columns(2).HeaderText = "Estado"
            DataGridViewconhab.Columns(2).Width = 140

            ' HAESTADO here, and DRESIDRESERVA below, are hidden but remain in the grid; the
            ' assignment handler reads DRESIDRESERVA by name.
            DataGridViewconhab.Columns(3).Visible = False

            DataGridViewconhab.Columns(4).HeaderText = "Condición"
            DataGridViewconhab.Columns(4).Width = 100
            DataGridViewconhab.Columns(5).HeaderText = "Cambio sábanas"
            DataGridViewconhab.Columns(5).Width = 40
            DataGridViewconhab.Columns(6).HeaderText = "Tipo habit."
            DataGridViewconhab.Columns(6).Width = 180
            DataGridViewconhab.Columns(7).HeaderText = "Tipo cama"
            DataGridViewconhab.Columns(7).Width = 150
            DataGridViewconhab.Columns(8).HeaderText = "Observación general"
            DataGridViewconhab.Columns(8).Width = 280
            DataGridViewconhab.Columns(9).HeaderText = "Asignada"
            DataGridViewconhab.Columns(9).Width = 100
            DataGridViewconhab.Columns(10).Visible = False
            DataGridViewconhab.Columns(11).HeaderText = "URG"
            DataGridViewconhab.Columns(11).Width = 30
            DataGridViewconhab.Columns(12).HeaderText = "CU"
            DataGridViewconhab.Columns(12).Width = 30
            DataGridViewconhab.Columns(13).HeaderText = "SUP"
            DataGridViewconhab.Columns(13).Width = 30
            DataGridViewconhab.Columns(14).HeaderText = "CAL"
            DataGridViewconhab.Columns(14).Width = 30
            DataGridViewconhab.Columns(15).HeaderText = "Observación habitación"
            DataGridViewconhab.Columns(15).Width = 280

        Catch ex As Exception

            MsgBox("No se ha podido obtener los huéspedes con habitación" + vbLf + ex.Message, MsgBoxStyle.Critical)
            Cursor = Cursors.Default
            Exit Sub
        End Try
        conectareadosChsq.Close()
    End Sub

    ''' <summary>
    ''' Assigns every chosen grid row to the employee in ComboBoxAsgTra. It then refills the grid
    ''' from the blocks chosen with CheckBoxVSali, CheckBoxVCli and CheckBoxNoShow, so Asignada
    ''' shows the new names. Each row's delete and insert run as separate commands without a
    ''' transaction, so an error stops the loop with earlier rows already saved.
    ''' </summary>
    Private Sub PictureBoxAsigTra_Click(sender As Object, e As EventArgs) Handles PictureBoxAsigTra.Click

        Dim conellamadas As New SqlConnection(CadenaConexionPrivaviaH)
        Dim da As SqlDataAdapter
        Dim dta As DataTable
        Dim consult As SqlCommand

        Try
            conellamadas.Open()
        Catch ex As Exception
        End Try
        If conellamadas.State = ConnectionState.Open Then
        Else
            MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' An empty Text means no employee was picked or the employee list loaded nothing; this
        ' test runs only after the connection has opened.
        If ComboBoxAsgTra.Text = "" Then
            MsgBox("Sellecciona un trabajador@", MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' Gives the grid focus before its selection is read.
        DataGridViewconhab.Select()
        Dim obserasig As String
        Dim qryasignacion As SqlCommand
        Dim datoadasig As SqlDataAdapter
        Dim dtasig As DataTable

        For Fx As Integer = 0 To DataGridViewconhab.Rows.Count - 1
            ' A row counts if its box is ticked or if its checkbox cell is selected. The grid is
            ' ReadOnly (Designer), so no box can be ticked: a row is chosen by selecting its cell in L.
            If DataGridViewconhab.Rows(Fx).Cells("Selhb").Value = True Or DataGridViewconhab.Rows(Fx).Cells("Selhb").Selected = True Then
                ' Reset for each row so that a note read for one row never carries into the next.
                obserasig = ""
                ' Trim(Convert.ToString(...)) turns DBNull into an empty string, so a missing
                ' value becomes '' instead of an error.
                Dim AHHABITACIONz As String = Trim(Convert.ToString(DataGridViewconhab.Rows(Fx).Cells("HANUMEROHAB").Value))
                ' AHFECHA is the same picker text the list used as @fecha.
                Dim AHFECHAz As String = Mid(DateTimePickerconhab.Value, 1, 10)
                ' The row's CONDICION label, such as 'Sucia' or 'No Show', is stored as AHESTADO.
                Dim AHESTADOz As String = Trim(Convert.ToString(DataGridViewconhab.Rows(Fx).Cells("CONDICION").Value))
                Dim AHCAMBIOSABz As String = Trim(Convert.ToString(DataGridViewconhab.Rows(Fx).Cells("Cambio_Sabanas").Value))
                ' The list queries select no AHOBSERVACION, so the note stays empty unless the grid has one.
                If Not DataGridViewconhab.Columns.Contains("AHOBSERVACION") Then
                Else
                    obserasig = Trim(Convert.ToString(DataGridViewconhab.Rows(Fx).Cells("AHOBSERVACION").Value))
                End If
                ' Leftover rows carry '' in DRESIDRESERVA, so their assignment is saved with an
                ' empty reservation.
                Dim DRESIDRESERVAz As String = Trim(Convert.ToString(DataGridViewconhab.Rows(Fx).Cells("DRESIDRESERVA").Value))
                ' SelectedValue is the EMID of the chosen employee, because the combo is bound
                ' with ValueMember EMID.
                Dim AHEMPLEADOASIG As Object = ComboBoxAsgTra.SelectedValue
                ' Deleting any earlier assignment for the same reservation, room and day first
                ' makes a repeated assignment replace the old one instead of adding a second row.
                qryasignacion = New SqlCommand("delete from ASIGNACIONHABITA where AHIDRESERVA = @reserva and AHHABITACION = @habitacion and AHFECHA = @fecha", conellamadas)
                qryasignacion.Parameters.Add("@reserva", SqlDbType.VarChar).Value = DRESIDRESERVAz
                qryasignacion.Parameters.Add("@habitacion", SqlDbType.VarChar).Value = AHHABITACIONz
                qryasignacion.Parameters.Add("@fecha", SqlDbType.VarChar).Value = AHFECHAz

                ' Fill is used only to run the command; the DELETE returns no result set, so
                ' dtasig stays empty.
                datoadasig = New SqlDataAdapter(qryasignacion)
                dtasig = New DataTable
                qryasignacion.CommandTimeout = 100
                Try
                    datoadasig.Fill(dtasig)
                Catch ex As Exception
                    MsgBox("No se ha podido comprobar si esta asignada" + vbLf + ex.Message, MsgBoxStyle.Critical)
                    Cursor = Cursors.Default
                    Exit Sub
                End Try


                ' The new row records IDEmpleado, the time of assignment, the assigned EMID, the
                ' condition label and the sheets flag, all sent as VarChar.
                qryasignacion = New SqlCommand("INSERT INTO ASIGNACIONHABITA (AHHABITACION,AHFECHA,AHEMPLEADO,AHFECHAASIG,AHOBSERVACION,AHESTADO,AHEMPLEADOASIG,AHCAMBIOSAB,AHIDRESERVA)
                VALUES (@habitacion,@fecha,@empleado,@fechaasig,@observacion,
                @estado,@empleadoasig,@cambiosab,@reserva)", conellamadas)
                qryasignacion.Parameters.Add("@habitacion", SqlDbType.VarChar).Value = AHHABITACIONz
                qryasignacion.Parameters.Add("@fecha", SqlDbType.VarChar).Value = AHFECHAz
                qryasignacion.Parameters.Add("@empleado", SqlDbType.VarChar).Value = Convert.ToString(IDEmpleado)
                ' CStr(Date.Now) writes the timestamp in the current culture's format.
                qryasignacion.Parameters.Add("@fechaasig", SqlDbType.VarChar).Value = CStr(Date.Now)
                qryasignacion.Parameters.Add("@observacion", SqlDbType.VarChar).Value = obserasig
                qryasignacion.Parameters.Add("@estado", SqlDbType.VarChar).Value = AHESTADOz
                qryasignacion.Parameters.Add("@empleadoasig", SqlDbType.VarChar).Value = Convert.ToString(AHEMPLEADOASIG)
                qryasignacion.Parameters.Add("@cambiosab", SqlDbType.VarChar).Value = AHCAMBIOSABz
                qryasignacion.Parameters.Add("@reserva", SqlDbType.VarChar).Value = DRESIDRESERVAz


                datoadasig = New SqlDataAdapter(qryasignacion)
                dtasig = New DataTable
                qryasignacion.CommandTimeout = 100
                Try
                    datoadasig.Fill(dtasig)
                Catch ex As Exception
                    MsgBox("No se ha podido hacer las asignaciones" + vbLf + ex.Message, MsgBoxStyle.Critical)
                    Cursor = Cursors.Default
                    Exit Sub
                End Try

            End If
        Next


        ' The refresh differs from the first list. It is built only from the ticked boxes and
        ' compares DRESFECHAINI and DRESFECHAFIN instead of RESFECHAINI and RESFECHAFIN. It also
        ' leaves HANUMEROHAB uncast and has no leftover or arrivals block.
        Dim ConssiHay As String
        ConssiHay = ""

        Dim ConssiHay2 As String
        ConssiHay2 = ""

        Dim ConssiHay3 As String
        ConssiHay3 = ""

        Dim ConssiHay5 As String
        ConssiHay5 = ""
        ' Salida block: detail rows ending on @fecha with DRESLLAVEENTREGADA 'S', labelled 'Sucia'
        ' with sheets 'SI'. Unlike the first list, it does not test HAESTADO.
        If CheckBoxVSali.Checked = True Then ConssiHay3 = " SELECT distinct HANUMEROHAB,'Salida' as ESTADO,HAESTADO,'Sucia' as CONDICION,'SI' as Cambio_Sabanas ,CHNOMBRE,TCNOMBRECAMA ,RESOBSERVAPISOS as RESOBSERVACION,EMNOMBRE,DRESIDRESERVA 
,(select 'X' from DETALLERESERVAS where  DRESHABITACION = res.DRESHABITACION  and DRESFECHAINI = @fecha  group by DRESHABITACION ) as URG,DRESCUNA,DRESSUPLETORIA,DRESCALENTADOR,DRESOBSERVAPISOS
  FROM SHERCOGESTIONHOTEL.dbo.HABITACIONES
  inner join TIPOCAMA on HAIDCAMA = TCID
  inner join TIPOHABITACION on HATIPOHABITACION = CHID
  inner join DETALLERESERVAS res on DRESHABITACION = HANUMEROHAB
  inner join DETALLEOCUPACION ocp on DONUMHABIACION = HANUMEROHAB
  left join RESERVAS on RESID = DRESIDRESERVA
  LEFT JOIN ASIGNACIONHABITA ON DRESHABITACION = AHHABITACION AND AHIDRESERVA = res.DRESIDRESERVA
  left join EMPLEADOS on AHEMPLEADOASIG = EMID
  where HATIPOESTACIA = 1 and  DRESFECHAFIN = @fecha AND DRESLLAVEENTREGADA = 'S'
  and HANUMEROHAB in ( select DONUMHABIACION from DETALLEOCUPACION 
  where  res.DRESIDRESERVA = DOIDRESERVA )"
        ' Cliente block: @fecha lies strictly inside the detail range, with DRESLLAVEENTREGADA
        ' 'S', labelled 'Sucia'.
        If CheckBoxVCli.Checked = True Then ConssiHay5 = "SELECT distinct HANUMEROHAB,'Cliente' as estado,HAESTADO,'Sucia' as CONDICION,'' as Cambio_Sabanas ,CHNOMBRE,TCNOMBRECAMA ,RESOBSERVAPISOS as RESOBSERVACION,EMNOMBRE,DRESIDRESERVA 
,'' as URG,DRESCUNA,DRESSUPLETORIA,DRESCALENTADOR,DRESOBSERVAPISOS
  FROM SHERCOGESTIONHOTEL.dbo.HABITACIONES
  inner join TIPOCAMA on HAIDCAMA = TCID
  inner join TIPOHABITACION on HATIPOHABITACION = CHID
  inner join DETALLERESERVAS res on DRESHABITACION = HANUMEROHAB
  inner join DETALLEOCUPACION ocp on DONUMHABIACION = HANUMEROHAB
  left join RESERVAS on RESID = DRESIDRESERVA
  LEFT JOIN ASIGNACIONHABITA ON DRESHABITACION = AHHABITACION AND AHIDRESERVA = res.DRESIDRESERVA
  left join EMPLEADOS on AHEMPLEADOASIG = EMID
  where HATIPOESTACIA = 1 and  ( @fecha between DRESFECHAINI and DRESFECHAFIN ) 
  and DRESFECHAINI <> @fecha
  and DRESFECHAFIN > @fecha AND DRESLLAVEENTREGADA = 'S'
  and HANUMEROHAB in ( select DONUMHABIACION from DETALLEOCUPACION 
  where  res.DRESIDRESERVA = DOIDRESERVA )"
        ' No show block: four selects joined by UNION, all labelled 'Revisar'. The first two take
        ' 'N' stays covering @fecha and 'N' stays ending on @fecha. The last two take stays ending
        ' on or covering @fecha whose room has no DETALLEOCUPACION row for the reservation,
        ' whatever DRESLLAVEENTREGADA holds.
        If CheckBoxNoShow.Checked = True Then ConssiHay = "SELECT distinct HANUMEROHAB,'No show' as estado,HAESTADO,'Revisar' as CONDICION,'' as Cambio_Sabanas ,CHNOMBRE,TCNOMBRECAMA ,RESOBSERVAPISOS as RESOBSERVACION,EMNOMBRE ,DRESIDRESERVA
,(select 'X' from DETALLERESERVAS where  DRESHABITACION = res.DRESHABITACION  and DRESFECHAINI = @fecha  group by DRESHABITACION ) as URG,DRESCUNA,DRESSUPLETORIA,DRESCALENTADOR,DRESOBSERVAPISOS
  FROM SHERCOGESTIONHOTEL.dbo.HABITACIONES
  inner join TIPOCAMA on HAIDCAMA = TCID
  inner join TIPOHABITACION on HATIPOHABITACION = CHID
  inner join DETALLERESERVAS res on DRESHABITACION = HANUMEROHAB
  inner join DETALLEOCUPACION ocp on DONUMHABIACION = HANUMEROHAB
  left join RESERVAS on RESID = DRESIDRESERVA
  LEFT JOIN ASIGNACIONHABITA ON DRESHABITACION = AHHABITACION AND AHIDRESERVA = res.DRESIDRESERVA
  left join EMPLEADOS on AHEMPLEADOASIG = EMID
  where HATIPOESTACIA = 1 and  ( @fecha between DRESFECHAINI and DRESFECHAFIN ) 
  and DRESFECHAFIN > @fecha AND DRESLLAVEENTREGADA = 'N'
  and HANUMEROHAB in ( select DONUMHABIACION from DETALLEOCUPACION 
  where  res.DRESIDRESERVA = DOIDRESERVA )

  union 

  SELECT distinct HANUMEROHAB,'No show' as estado,HAESTADO,'Revisar' as CONDICION,'' as Cambio_Sabanas ,CHNOMBRE,TCNOMBRECAMA ,RESOBSERVAPISOS as RESOBSERVACION,EMNOMBRE ,DRESIDRESERVA    
  ,(select 'X' from DETALLERESERVAS where  DRESHABITACION = res.DRESHABITACION  and DRESFECHAINI = @fecha  group by DRESHABITACION ) as URG,DRESCUNA,DRESSUPLETORIA,DRESCALENTADOR,DRESOBSERVAPISOS
  FROM SHERCOGESTIONHOTEL.dbo.HABITACIONES
  inner join TIPOCAMA on HAIDCAMA = TCID
  inner join TIPOHABITACION on HATIPOHABITACION = CHID
  inner join DETALLERESERVAS res on DRESHABITACION = HANUMEROHAB
  inner join DETALLEOCUPACION ocp on DONUMHABIACION = HANUMEROHAB
  left join RESERVAS on RESID = DRESIDRESERVA
  LEFT JOIN ASIGNACIONHABITA ON DRESHABITACION = AHHABITACION AND AHIDRESERVA = res.DRESIDRESERVA
  left join EMPLEADOS on AHEMPLEADOASIG = EMID
  where HATIPOESTACIA = 1 and  DRESFECHAFIN = @fecha AND DRESLLAVEENTREGADA = 'N'
  and HANUMEROHAB in ( select DONUMHABIACION from DETALLEOCUPACION 
  where  res.DRESIDRESERVA = DOIDRESERVA )

  union

  SELECT distinct HANUMEROHAB,'No show' as estado,HAESTADO,'Revisar' as CONDICION,'' as Cambio_Sabanas ,CHNOMBRE,TCNOMBRECAMA ,RESOBSERVAPISOS as RESOBSERVACION,EMNOMBRE,DRESIDRESERVA    
  ,(select 'X' from DETALLERESERVAS where  DRESHABITACION = res.DRESHABITACION  and DRESFECHAINI = @fecha  group by DRESHABITACION ) as URG,DRESCUNA,DRESSUPLETORIA,DRESCALENTADOR,DRESOBSERVAPISOS
  FROM SHERCOGESTIONHOTEL.dbo.HABITACIONES
  inner join TIPOCAMA on HAIDCAMA = TCID
  inner join TIPOHABITACION on HATIPOHABITACION = CHID
  inner join DETALLERESERVAS res on DRESHABITACION = HANUMEROHAB
  left join RESERVAS on RESID = DRESIDRESERVA
  LEFT JOIN ASIGNACIONHABITA ON DRESHABITACION = AHHABITACION AND AHIDRESERVA = res.DRESIDRESERVA
  left join EMPLEADOS on AHEMPLEADOASIG = EMID
  where HATIPOESTACIA = 1 and  DRESFECHAFIN = @fecha
  and HANUMEROHAB not in ( select DONUMHABIACION from DETALLEOCUPACION 
  where   res.DRESIDRESERVA = DOIDRESERVA )

  union 

  SELECT distinct HANUMEROHAB,'No show' as estado,HAESTADO,'Revisar' as CONDICION,'' as Cambio_Sabanas ,CHNOMBRE,TCNOMBRECAMA ,RESOBSERVAPISOS as RESOBSERVACION,EMNOMBRE ,DRESIDRESERVA 
  ,(select 'X' from DETALLERESERVAS where  DRESHABITACION = res.DRESHABITACION  and DRESFECHAINI = @fecha  group by DRESHABITACION ) as URG,DRESCUNA,DRESSUPLETORIA,DRESCALENTADOR,DRESOBSERVAPISOS
  FROM SHERCOGESTIONHOTEL.dbo.HABITACIONES
  inner join TIPOCAMA on HAIDCAMA = TCID
  inner join TIPOHABITACION on HATIPOHABITACION = CHID
  inner join DETALLERESERVAS res on DRESHABITACION = HANUMEROHAB
  left join RESERVAS on RESID = DRESIDRESERVA
  LEFT JOIN ASIGNACIONHABITA ON DRESHABITACION = AHHABITACION AND AHIDRESERVA = res.DRESIDRESERVA
 left join EMPLEADOS on AHEMPLEADOASIG = EMID
  where HATIPOESTACIA = 1 and ( @fecha between res.DRESFECHAINI and res.DRESFECHAFIN ) 
  and res.DRESFECHAFIN > @fecha
  and HANUMEROHAB not in ( select DONUMHABIACION from DETALLEOCUPACION 
  where   res.DRESIDRESERVA = DOIDRESERVA )
"

        Dim ConssiHay15 As String
        ConssiHay15 = ""

        ' When no box is ticked, the assignments above are already saved and only the refresh is
        ' skipped.
        If ConssiHay5 = "" And ConssiHay3 = "" And ConssiHay = "" Then
            MsgBox("No has seleccionada nada para ver")
            Exit Sub
        End If

        ' Example: with Salida and No show ticked, ConssiHay2 starts as ConssiHay3, both tests on
        ' ConssiHay5 do nothing, and the next test appends " union " and ConssiHay. With only
        ' Cliente ticked, ConssiHay2 is ConssiHay5 alone.
        If ConssiHay3 <> "" Then ConssiHay2 = ConssiHay3

        If ConssiHay5 <> "" And ConssiHay3 <> "" Then ConssiHay2 = ConssiHay2 + " union " + ConssiHay5
        If ConssiHay5 <> "" And ConssiHay3 = "" Then ConssiHay2 = ConssiHay5

        If (ConssiHay5 <> "" Or ConssiHay3 <> "") And ConssiHay <> "" Then ConssiHay2 = ConssiHay2 + " union " + ConssiHay
        If ConssiHay5 = "" And ConssiHay3 = "" And ConssiHay <> "" Then ConssiHay2 = ConssiHay


        ' HANUMEROHAB is not cast in these blocks, so ordering casts it here, over the joined
        ' blocks as one derived table: after DISTINCT or UNION, SQL Server only orders by items of
        ' the select list. A non-numeric room number makes this CAST fail, and the fill error box
        ' is shown.
        ConssiHay2 = "SELECT * FROM (" + ConssiHay2 + ") t order by CAST(HANUMEROHAB AS INT)"

        consult = New SqlCommand(ConssiHay2, conellamadas)
        ' The same picker text used for the assignments, so the refreshed list covers the day that
        ' was just assigned.
        consult.Parameters.Add("@fecha", SqlDbType.VarChar).Value = Mid(DateTimePickerconhab.Value, 1, 10)
        da = New SqlDataAdapter(consult)
        dta = New DataTable
        consult.CommandTimeout = 100
        Try
            da.Fill(dta)
        Catch ex As Exception
            MsgBox("No se ha podido obtener el control de las habitaciones" + vbLf + ex.Message, MsgBoxStyle.Critical)
            Cursor = Cursors.Default
            Exit Sub
        End Try

        Try
            DataGridViewconhab.DataSource = dta
            DataGridViewconhab.DefaultCellStyle.WrapMode = DataGridViewTriState.True

            DataGridViewconhab.RowsDefaultCellStyle.BackColor = Color.LightGray
            DataGridViewconhab.AlternatingRowsDefaultCellStyle.BackColor = Color.White

            If contaCOM2 = 0 Then
                DataGridViewconhab.Columns.Insert(0, celdapc)
                contaCOM2 = 1
            End If

            ' Same index layout as the first list; only some widths differ: 50 for the room and
            ' sheets columns, 100 for room type.
            DataGridViewconhab.Columns(1).HeaderText = "Habit"
            DataGridViewconhab.Columns(1).Width = 50
            DataGridViewconhab.Columns(2).HeaderText = "Estado"
            DataGridViewconhab.Columns(2).Width = 140

            DataGridViewconhab.Columns(3).Visible = False

            DataGridViewconhab.Columns(4).HeaderText = "Condición"
            DataGridViewconhab.Columns(4).Width = 100
            DataGridViewconhab.Columns(5).HeaderText = "Cambio sábanas"
            DataGridViewconhab.Columns(5).Width = 50
            DataGridViewconhab.Columns(6).HeaderText = "Tipo habit."
            DataGridViewconhab.Columns(6).Width = 100
            DataGridViewconhab.Columns(7).HeaderText = "Tipo cama"
            DataGridViewconhab.Columns(7).Width = 150
            DataGridViewconhab.Columns(8).HeaderText = "Observación genaral"
            DataGridViewconhab.Columns(8).Width = 280
            DataGridViewconhab.Columns(9).HeaderText = "Asignada"
            DataGridViewconhab.Columns(9).Width = 100
            DataGridViewconhab.Columns(10).Visible = False
            DataGridViewconhab.Columns(11).HeaderText = "URG"
            DataGridViewconhab.Columns(11).Width = 30
            DataGridViewconhab.Columns(12).HeaderText = "CU"
            DataGridViewconhab.Columns(12).Width = 30
            DataGridViewconhab.Columns(13).HeaderText = "SUP"
            DataGridViewconhab.Columns(13).Width = 30
            DataGridViewconhab.Columns(14).HeaderText = "CAL"
            DataGridViewconhab.Columns(14).Width = 30
            DataGridViewconhab.Columns(15).HeaderText = "Observación habitación"
            DataGridViewconhab.Columns(15).Width = 280

        Catch ex As Exception

            MsgBox("No se ha podido obtener los huéspedes con habitación" + vbLf + ex.Message, MsgBoxStyle.Critical)
            Cursor = Cursors.Default
            Exit Sub
        End Try

        conellamadas.Close()
    End Sub

    ''' <summary>
    ''' Writes the grid to a PDF named ListadoLimpieza plus the picker's day, month and year and the
    ''' current time, in a folder the user picks, then opens it. The file holds a twelve-column
    ''' table with one repeated header row and one line per grid row. CHNOMBRE, HAESTADO,
    ''' DRESIDRESERVA and the EMNOMBRE values are not printed.
    ''' </summary>
    Private Sub PictureBoxchpdf_Click(sender As Object, e As EventArgs) Handles PictureBoxchpdf.Click
        Dim FechadiaSiguiente As String
        ' The next day as dd/MM/yyyy is passed to ControlPrevision.TotalDia, and its result is
        ' kept in cuantosmañana.
        FechadiaSiguiente = Mid(DateTimePickerconhab.Value.AddDays(1).ToString("dd/MM/yyyy"), 1, 10)
        cuantosmañana = ControlPrevision.TotalDia(FechadiaSiguiente)


        ' Wait cursor until the export ends; cancelling the dialog restores the default cursor.
        Cursor = Cursors.WaitCursor

        Dim FolderSep As String
        Dim RutaProx As String

        ' Browsing starts at My Computer and may create folders; any result other than OK ends the
        ' export before a file is written.
        FolderBrowserDialogch.RootFolder = Environment.SpecialFolder.MyComputer
        FolderBrowserDialogch.ShowNewFolderButton = True
        If FolderBrowserDialogch.ShowDialog() <> DialogResult.OK Then
            Cursor = Cursors.Default
            Exit Sub
        End If
        RutaProx = FolderBrowserDialogch.SelectedPath

        FECHALISTpta = Mid(DateTimePickerconhab.Value, 1, 10)
        Dim Rutareportes As String = My.Application.Info.DirectoryPath.ToString
        Dim diaDSP As String
        Dim mesDSP As String
        Dim anoDSP As String

        ' Day, month and year are cut at positions 1, 4 and 7 of the picker text, which assumes
        ' the dd/MM/yyyy layout; for text starting 07/03 they give 07 and 03.
        diaDSP = Mid(DateTimePickerconhab.Value, 1, 2)
        mesDSP = Mid(DateTimePickerconhab.Value, 4, 2)
        anoDSP = Mid(DateTimePickerconhab.Value, 7, 4)

        Dim control(300) As Object
        Dim idcontrol As Integer = 0
        Dim conta1 As Integer = 0
        Dim conta2 As Integer = 0
        PDFPorrah = ""

        ' The time is read once and written without zero padding, so different times can give the
        ' same text: 9:05:17 and 9:51:07 both become 9517. An existing file with that name is
        ' deleted below.
        Dim horaDSP As Short = Convert.ToInt16(TimeOfDay.Hour)
        Dim minutoDSP As Short = Convert.ToInt16(TimeOfDay.Minute)
        Dim segundoDSP As Short = Convert.ToInt16(TimeOfDay.Second)
        FolderSep = ""

        ' Each pass of this outer loop rebuilds the whole document from all grid rows, and row2a2
        ' is read only for Trabajadorch. Every pass uses the time read above, so all passes target
        ' the same path, and FileMode.Create replaces the earlier file each time. With an empty
        ' grid no file is made.
        For Each row2a2 As DataGridViewRow In DataGridViewconhab.Rows 'Recorre todas las filas

            'FORMA EL REPORTE PDF  ****************************************************************************
            'SE DEFINE LA RUTA PARA EL REPORTE
            PDFPorrah = "ListadoLimpieza" + diaDSP + mesDSP + anoDSP + CStr(horaDSP) + CStr(minutoDSP) + CStr(segundoDSP)
            ' FolderSep keeps its last value after the loop, and that path is what Process.Start
            ' opens.
            FolderSep = RutaProx + "\" & PDFPorrah & ".pdf"

            Trabajadorch = row2a2.Cells("EMNOMBRE").Value

            'SE DEFINEN LOS COLORES QUE SE VAN A USAR
            Dim colorGris As BaseColor = New BaseColor(218, 141, 27)
            Dim colorVerdeBandera As BaseColor = New BaseColor(0, 74, 75)
            Dim colorRoJo As BaseColor = New BaseColor(139, 18, 2)

            'SE EMPIEZA CON LA CREACIÓN DEL REPORTE, PRIMERO SE CREA EL DOCUMENTO ************************************
            Dim doc As New iTextSharp.text.Document(PageSize.A4.Rotate()) 'Se define el tamaño de la página A4

            ' Any file already at the path is removed first, with errors ignored; the Dir test
            ' tries Kill once more if the file is still there.
            If File.Exists(FolderSep) Then
                If doc.IsOpen() Then Kill(FolderSep)
                Try
                    File.Delete(FolderSep)
                Catch ex As Exception
                End Try
            End If
            If Dir(FolderSep, FileAttribute.Archive) <> "" Then
                Try
                    Kill(FolderSep)
                Catch ex As Exception
                End Try
            End If

            'SE DEFINE UNA FUENTE GENERAL PARA UTILIZAR EN EL REPORTE *************************************************
            Dim fuente As iTextSharp.text.Font = iTextSharp.text.FontFactory.GetFont("Helvetica", 9, iTextSharp.text.Font.NORMAL, iTextSharp.text.BaseColor.BLACK)
            ' fuente, at 9 points, is used only for the general observation cells; fuente2, at 12
            ' points, for every other data cell. The header row uses its own 5-point font.
            Dim fuente2 As iTextSharp.text.Font = iTextSharp.text.FontFactory.GetFont("Helvetica", 12, iTextSharp.text.Font.NORMAL, iTextSharp.text.BaseColor.BLACK)
            Dim fuente3 As iTextSharp.text.Font = iTextSharp.text.FontFactory.GetFont("Helvetica-Bold", 8, iTextSharp.text.Font.NORMAL, colorRoJo)
            Dim fuente4 As iTextSharp.text.Font = iTextSharp.text.FontFactory.GetFont("Helvetica-Bold", 8, iTextSharp.text.Font.NORMAL, colorVerdeBandera)
            Dim fuente5 As iTextSharp.text.Font = iTextSharp.text.FontFactory.GetFont("Helvetica-Bold", 12, iTextSharp.text.Font.NORMAL, iTextSharp.text.BaseColor.BLACK)
            Dim fuente6 As iTextSharp.text.Font = iTextSharp.text.FontFactory.GetFont("Helvetica-Bold", 10, iTextSharp.text.Font.NORMAL, iTextSharp.text.BaseColor.BLACK)

            ' Twelve columns, matching the twelve header cells and the twelve cells added per grid
            ' row; a row with fewer cells would shift every later value into the wrong column.
            Dim tabla As New iTextSharp.text.pdf.PdfPTable(12)
            Dim filas(12)
            'SE DECLARA LA INSTANCIA DE LA CLASE CClassPDFPagertptaCH Y SE ASIGNA AL EVENTO DE PÁGINA DESPUÉS DE CREAR PDF 
            Dim Encabezado As New CClassPDFPagertptaCH()
            'Se le asigna al writer la clase para realizar el encabezado y pie de página
            Dim writer As PdfWriter = PdfWriter.GetInstance(doc, New System.IO.FileStream(FolderSep, System.IO.FileMode.Create, System.IO.FileAccess.Write, System.IO.FileShare.None))
            ' Attached before doc.Open, so the page events of the first page already reach
            ' CClassPDFPagertptaCH.
            writer.PageEvent = Encabezado

            'SE COMIENZA A LLENAR EL DOCUMENTO *************************************************************************
            'SE DEFINEN LOS METADATOS DEL DOCUMENTO E INFORMACIÓN ADICIONAL
            doc.AddTitle("Listado control habitaciones")
            doc.AddAuthor("Gruposherco")
            doc.AddCreationDate()
            doc.AddSubject("Listado control habitaciones")

            'SE ASIGNAN LOS MÁRGENES DE LA PÁGINA
            doc.SetMargins(28.5, 28.5, 57, 57)


            'SE DEFINE UNA TABLA DE 12 COLUMNAS. 
            doc.Open()

            ' A rotated A4 page is 842 points wide; with the 28.5-point left and right margins,
            ' the table spans 785 points.
            tabla.WidthPercentage = 100

            ' Configurar el ancho de las columnas
            Dim columnWidths() As Single = {5.0F, 7.0F, 15.0F, 15.0F, 6.0F, 10.0F, 16.0F, 5.0F, 3.0F, 3.0F, 3.0F, 15.0F}
            ' Widths are relative and sum to 103. The HABT column gets 7/103 of 785 points, about
            ' 53, and each of CU, SUP and CAL gets 3/103, about 23.
            tabla.SetWidths(columnWidths)

            ''SE CREAN LAS CELDAS PARA COLOCAR LOS VALORES DE LOS CAMPOS QUE CORRESPONDEN, UNA POR COLUMNA 

            Dim contadorcnc = 0
            ' Header cells are declared As Object, so the property assignments below are late
            ' bound; the objects are PdfPCell instances.
            Dim celdaok1 As Object = New iTextSharp.text.pdf.PdfPCell(New iTextSharp.text.Phrase("OK", iTextSharp.text.FontFactory.GetFont("Helvetica", 5, iTextSharp.text.BaseColor.BLACK)))

            Dim celdahabt2 As Object = New iTextSharp.text.pdf.PdfPCell(New iTextSharp.text.Phrase("HABT", iTextSharp.text.FontFactory.GetFont("Helvetica", 5, iTextSharp.text.BaseColor.BLACK)))

            Dim celdaestado3 As Object = New iTextSharp.text.pdf.PdfPCell(New iTextSharp.text.Phrase("ESTADO", iTextSharp.text.FontFactory.GetFont("Helvetica", 5, iTextSharp.text.BaseColor.BLACK)))

            Dim celdACONDICION4 As Object = New iTextSharp.text.pdf.PdfPCell(New iTextSharp.text.Phrase("CONDICIÓN", iTextSharp.text.FontFactory.GetFont("Helvetica", 5, iTextSharp.text.BaseColor.BLACK)))

            Dim celdaCambioSab5 As Object = New iTextSharp.text.pdf.PdfPCell(New iTextSharp.text.Phrase("CAMBSAB", iTextSharp.text.FontFactory.GetFont("Helvetica", 5, iTextSharp.text.BaseColor.BLACK)))

            Dim celdaTipoCAMA5 As Object = New iTextSharp.text.pdf.PdfPCell(New iTextSharp.text.Phrase("TIPO CAMA", iTextSharp.text.FontFactory.GetFont("Helvetica", 5, iTextSharp.text.BaseColor.BLACK)))

            Dim celdaOBg6 As Object = New iTextSharp.text.pdf.PdfPCell(New iTextSharp.text.Phrase("OBSERVACIONES GENERALES", iTextSharp.text.FontFactory.GetFont("Helvetica", 5, iTextSharp.text.BaseColor.BLACK)))

            Dim celdaUrg7 As Object = New iTextSharp.text.pdf.PdfPCell(New iTextSharp.text.Phrase("URG", iTextSharp.text.FontFactory.GetFont("Helvetica", 5, iTextSharp.text.BaseColor.BLACK)))

            Dim celdacu8 As Object = New iTextSharp.text.pdf.PdfPCell(New iTextSharp.text.Phrase("CU", iTextSharp.text.FontFactory.GetFont("Helvetica", 5, iTextSharp.text.BaseColor.BLACK)))

            Dim celdasup9 As Object = New iTextSharp.text.pdf.PdfPCell(New iTextSharp.text.Phrase("SUP", iTextSharp.text.FontFactory.GetFont("Helvetica", 5, iTextSharp.text.BaseColor.BLACK)))

            Dim celdacal10 As Object = New iTextSharp.text.pdf.PdfPCell(New iTextSharp.text.Phrase("CAL", iTextSharp.text.FontFactory.GetFont("Helvetica", 5, iTextSharp.text.BaseColor.BLACK)))

            Dim celdaobsh11 As Object = New iTextSharp.text.pdf.PdfPCell(New iTextSharp.text.Phrase("OBSERVACIONES HABITACIÓN", iTextSharp.text.FontFactory.GetFont("Helvetica", 5, iTextSharp.text.BaseColor.BLACK)))

            ' All twelve header cells get the same centered, top-aligned, light gray style.
            celdaok1.HorizontalAlignment = Element.ALIGN_CENTER
            celdaok1.VerticalAlignment = Element.ALIGN_TOP
            celdaok1.BackgroundColor = iTextSharp.text.BaseColor.LightGray

            celdahabt2.HorizontalAlignment = Element.ALIGN_CENTER
            celdahabt2.VerticalAlignment = Element.ALIGN_TOP
            celdahabt2.BackgroundColor = iTextSharp.text.BaseColor.LightGray

            celdaestado3.HorizontalAlignment = Element.ALIGN_CENTER
            celdaestado3.VerticalAlignment = Element.ALIGN_TOP
            celdaestado3.BackgroundColor = iTextSharp.text.BaseColor.LightGray

            celdACONDICION4.HorizontalAlignment = Element.ALIGN_CENTER
            celdACONDICION4.VerticalAlignment = Element.ALIGN_TOP
            celdACONDICION4.BackgroundColor = iTextSharp.text.BaseColor.LightGray

            celdaCambioSab5.HorizontalAlignment = Element.ALIGN_CENTER
            celdaCambioSab5.VerticalAlignment = Element.ALIGN_TOP
            celdaCambioSab5.BackgroundColor = iTextSharp.text.BaseColor.LightGray

            celdaTipoCAMA5.HorizontalAlignment = Element.ALIGN_CENTER
            celdaTipoCAMA5.VerticalAlignment = Element.ALIGN_TOP
            celdaTipoCAMA5.BackgroundColor = iTextSharp.text.BaseColor.LightGray

            celdaOBg6.HorizontalAlignment = Element.ALIGN_CENTER
            celdaOBg6.VerticalAlignment = Element.ALIGN_TOP
            celdaOBg6.BackgroundColor = iTextSharp.text.BaseColor.LightGray

            celdaUrg7.HorizontalAlignment = Element.ALIGN_CENTER
            celdaUrg7.VerticalAlignment = Element.ALIGN_TOP
            celdaUrg7.BackgroundColor = iTextSharp.text.BaseColor.LightGray

            celdacu8.HorizontalAlignment = Element.ALIGN_CENTER
            celdacu8.VerticalAlignment = Element.ALIGN_TOP
            celdacu8.BackgroundColor = iTextSharp.text.BaseColor.LightGray

            celdasup9.HorizontalAlignment = Element.ALIGN_CENTER
            celdasup9.VerticalAlignment = Element.ALIGN_TOP
            celdasup9.BackgroundColor = iTextSharp.text.BaseColor.LightGray

            celdacal10.HorizontalAlignment = Element.ALIGN_CENTER
            celdacal10.VerticalAlignment = Element.ALIGN_TOP
            celdacal10.BackgroundColor = iTextSharp.text.BaseColor.LightGray

            celdaobsh11.HorizontalAlignment = Element.ALIGN_CENTER
            celdaobsh11.VerticalAlignment = Element.ALIGN_TOP
            celdaobsh11.BackgroundColor = iTextSharp.text.BaseColor.LightGray

            tabla.AddCell(celdaok1)
            tabla.AddCell(celdahabt2)
            tabla.AddCell(celdaestado3)
            tabla.AddCell(celdACONDICION4)
            tabla.AddCell(celdaCambioSab5)
            tabla.AddCell(celdaTipoCAMA5)
            tabla.AddCell(celdaOBg6)
            tabla.AddCell(celdaUrg7)
            tabla.AddCell(celdacu8)
            tabla.AddCell(celdasup9)
            tabla.AddCell(celdacal10)
            tabla.AddCell(celdaobsh11)

            'SE CREAN LAS CELDAS CON LOS VALORES OBTENIDOS
            '***************************************************************************************************************************
            tabla.HeaderRows = 1
            Dim contcolor3 As Integer = 1
            Dim COMPATR3 As String = ""

            Dim EMNOMBRE As String = ""
            Dim HANUMEROHAB As Object
            Dim estado As Object
            Dim CONDICION As Object
            Dim Cambio_Sab As Object
            Dim TCNOMBRECAMA As Object
            Dim obserGen As Object
            Dim URG1 As Object
            Dim CUNA As Object
            Dim SUPLE As Object
            Dim CALEF As Object
            Dim OBSPISO As Object

            ' Holds the iText alignment code for the next cell: 1 is ALIGN_CENTER and 0 is
            ' ALIGN_LEFT.
            Dim tipoalin As Integer = 0

            ' Reads every grid row by column name in the grid's current order; the L selection
            ' does not limit what is printed.
            For conta10 = 0 To DataGridViewconhab.Rows.Count - 1 'recorremos todas las filas

                ' After the loop, Trabajadorch holds the last row's EMNOMBRE.
                Trabajadorch = DataGridViewconhab.Rows(conta10).Cells("EMNOMBRE").Value


                ' EMNOMBRE is reset to empty for each row and is never read from the grid, so the
                ' first cell, under the OK header, is always blank.
                EMNOMBRE = ""
                HANUMEROHAB = DataGridViewconhab.Rows(conta10).Cells("HANUMEROHAB").Value
                estado = DataGridViewconhab.Rows(conta10).Cells("estado").Value
                CONDICION = DataGridViewconhab.Rows(conta10).Cells("CONDICION").Value
                Cambio_Sab = DataGridViewconhab.Rows(conta10).Cells("Cambio_Sabanas").Value
                TCNOMBRECAMA = DataGridViewconhab.Rows(conta10).Cells("TCNOMBRECAMA").Value
                obserGen = DataGridViewconhab.Rows(conta10).Cells("RESOBSERVACION").Value
                URG1 = DataGridViewconhab.Rows(conta10).Cells("urg").Value
                CUNA = DataGridViewconhab.Rows(conta10).Cells("DRESCUNA").Value
                SUPLE = DataGridViewconhab.Rows(conta10).Cells("DRESSUPLETORIA").Value
                CALEF = DataGridViewconhab.Rows(conta10).Cells("DRESCALENTADOR").Value
                OBSPISO = DataGridViewconhab.Rows(conta10).Cells("DRESOBSERVAPISOS").Value

                COMPATR3 = EMNOMBRE

                Dim celdaA As New iTextSharp.text.pdf.PdfPCell(New iTextSharp.text.Phrase(COMPATR3, fuente2))

                tipoalin = 1
                celdaA.HorizontalAlignment = tipoalin
                tabla.AddCell(celdaA)

                ' Object values go into the String COMPATR3 by implicit conversion, so a DBNull in
                ' HANUMEROHAB, estado, CONDICION, Cambio_Sabanas or TCNOMBRECAMA raises an
                ' InvalidCastException.
                COMPATR3 = HANUMEROHAB

                Dim celdaC3 As New iTextSharp.text.pdf.PdfPCell(New iTextSharp.text.Phrase(COMPATR3, fuente2))
                tipoalin = 1
                celdaC3.HorizontalAlignment = tipoalin
                tabla.AddCell(celdaC3)

                COMPATR3 = estado

                Dim celdaD3 As New iTextSharp.text.pdf.PdfPCell(New iTextSharp.text.Phrase(COMPATR3, fuente2))
                tipoalin = 0
                celdaD3.HorizontalAlignment = tipoalin
                tabla.AddCell(celdaD3)

                COMPATR3 = CONDICION

                Dim celdaE3 As New iTextSharp.text.pdf.PdfPCell(New iTextSharp.text.Phrase(COMPATR3, fuente2))
                tipoalin = 0
                celdaE3.HorizontalAlignment = tipoalin
                tabla.AddCell(celdaE3)


                COMPATR3 = Cambio_Sab

                Dim celdaF3 As New iTextSharp.text.pdf.PdfPCell(New iTextSharp.text.Phrase(COMPATR3, fuente2))
                tipoalin = 1
                celdaF3.HorizontalAlignment = tipoalin
                tabla.AddCell(celdaF3)


                COMPATR3 = TCNOMBRECAMA

                Dim celdaH3 As New iTextSharp.text.pdf.PdfPCell(New iTextSharp.text.Phrase(COMPATR3, fuente2))
                tipoalin = 0
                celdaH3.HorizontalAlignment = tipoalin
                tabla.AddCell(celdaH3)

                ' Only this conversion is wrapped: a DBNull RESOBSERVACION, which the LEFT JOIN on
                ' RESERVAS can produce, prints as an empty cell.
                Try
                    COMPATR3 = obserGen
                Catch ex As Exception

                    COMPATR3 = ""
                End Try


                Dim celdaI3 As New iTextSharp.text.pdf.PdfPCell(New iTextSharp.text.Phrase(COMPATR3, fuente))
                tipoalin = 0
                celdaI3.HorizontalAlignment = tipoalin
                tabla.AddCell(celdaI3)

                ' URG is NULL when no reservation for the room starts on @fecha, so it is replaced
                ' with "" and prints blank instead of failing the conversion.
                If URG1 Is DBNull.Value Then
                    URG1 = ""
                End If
                COMPATR3 = URG1

                Dim celdaJ3 As New iTextSharp.text.pdf.PdfPCell(New iTextSharp.text.Phrase(COMPATR3, fuente2))
                tipoalin = 1
                celdaJ3.HorizontalAlignment = tipoalin
                tabla.AddCell(celdaJ3)

                ' A count of zero prints blank. The comparison is late bound, so a numeric 0
                ' equals "0". A DBNull makes it throw, and the Catch also prints blank. SUPLE and
                ' CALEF below follow the same rule.
                Try
                    If CUNA = "0" Then CUNA = ""
                Catch ex As Exception
                    CUNA = ""
                End Try
                COMPATR3 = CUNA
                Dim celdaK3 As New iTextSharp.text.pdf.PdfPCell(New iTextSharp.text.Phrase(COMPATR3, fuente2))
                tipoalin = 0
                celdaK3.HorizontalAlignment = tipoalin
                tabla.AddCell(celdaK3)

                Try
                    If SUPLE = "0" Then SUPLE = ""
                Catch ex As Exception
                    SUPLE = ""
                End Try
                COMPATR3 = SUPLE
                Dim celdaK33 As New iTextSharp.text.pdf.PdfPCell(New iTextSharp.text.Phrase(COMPATR3, fuente2))
                tipoalin = 0
                celdaK33.HorizontalAlignment = tipoalin
                tabla.AddCell(celdaK33)

                Try
                    If CALEF = "0" Then CALEF = ""
                Catch ex As Exception

                    CALEF = ""
                End Try
                COMPATR3 = CALEF
                Dim celdaK333 As New iTextSharp.text.pdf.PdfPCell(New iTextSharp.text.Phrase(COMPATR3, fuente2))
                tipoalin = 0
                celdaK333.HorizontalAlignment = tipoalin
                tabla.AddCell(celdaK333)

                ' Convert.ToString turns a DBNull DRESOBSERVAPISOS into an empty string, so no Try
                ' is needed here.
                COMPATR3 = Convert.ToString(OBSPISO)
                Dim celdaK3333 As New iTextSharp.text.pdf.PdfPCell(New iTextSharp.text.Phrase(COMPATR3, fuente2))
                tipoalin = 0
                celdaK3333.HorizontalAlignment = tipoalin
                tabla.AddCell(celdaK3333)

            Next


            'SE AGREGA LA TABLA AL DOCUMENTO *****************************************************
            doc.Add(tabla)

            'SE CIERRA EL DOCUMENTO PARA IMPRIMIRLO *******************************************************************************
            doc.Close()

        Next
        ' With an empty grid FolderSep is still empty, so nothing is opened, yet the success
        ' message below is still shown.
        Cursor = Cursors.Default

        ' Process.Start on a .pdf path opens it with the program registered for that file type.
        If FolderSep <> "" Then Process.Start(FolderSep)
        MsgBox("Documentos creados con éxito")

    End Sub

    ''' <summary>
    ''' Converts the combo text to a Date under the current culture and moves the picker to that
    ''' day. The lists and the export read the picker, so the grid changes only after a list is
    ''' rerun.
    ''' </summary>
    Private Sub ComboBoxFechach_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxFechach.SelectedIndexChanged
        DateTimePickerconhab.Value = ComboBoxFechach.Text
    End Sub

    ''' <summary>
    ''' Removes from Principal.FlowLayoutBotones the control whose Text is exactly "Control de
    ''' Habitaciones", then disposes and closes this form.
    ''' </summary>
    Private Sub PictureBox2_Click(sender As Object, e As EventArgs) Handles PictureBox2.Click
        For Each ctrl As Control In Principal.FlowLayoutBotones.Controls
            If ctrl.Text = "Control de Habitaciones" Then
                ctrl.Dispose()
            End If
        Next
        MyBase.Dispose()
        Me.Close()
    End Sub
End Class
