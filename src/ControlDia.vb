' Runs a daily control form over the hotel database. For the picked date it lists room
' reservations by arrival, departure or stay, lists cancelled reservations, checks out selected
' rooms and exports the grid to Excel. For access level "10" it also shows the day's meal count
' and lets the user close or reopen the restaurant. Each action opens its own SqlConnection,
' builds SQL text from the ticked checkboxes and the picker date, and runs every statement through
' SqlDataAdapter.Fill. The list buttons, the check-out and the export all work on
' DataGridViewgrreservase, and check-out reads the nombre, RESID and DRESHABITACION columns that
' the room query produces. The field primerabr links Load, the meal refresh, the date change and
' the closure checkbox, so that only the user's own ticks write to CIERRESRESTAURANTE.
Imports Microsoft.Office.Core.MsoTriState
Imports Microsoft.Office.Interop

''' <summary>
''' Form state lives in three fields: primerabr arms the closure checkbox, fachantcd keeps the last
''' date text seen by that checkbox, and dtLimpia holds the previous grid table. Every query result
''' is a local table that the grid binds to.
''' </summary>
Public Class ControlDia
    ''' <summary>
    ''' Guard for CheckBoxcerrarrest_CheckedChanged. While it is 0, a change of the box only records
    ''' the state and writes nothing to the database. Load, the handler and the meal refresh set it
    ''' to 1, and a date change sets it back to 0 just before it runs that refresh. This lets Load
    ''' and the refresh tick the box from CIERRESRESTAURANTE without inserting or deleting a closure.
    ''' </summary>
    Dim primerabr = 0
    ''' <summary>
    ''' Set to the picker's ten-character date text at the end of CheckBoxcerrarrest_CheckedChanged,
    ''' but only when that handler runs to its end without an early Exit Sub.
    ''' </summary>
    Dim fachantcd = ""
    ''' <summary>
    ''' Holds the grid's previous DataTable, so the two list buttons can empty its rows before the
    ''' grid gets a new source.
    ''' </summary>
    Dim dtLimpia As New DataTable
    ''' <summary>
    ''' Builds the list of active reservations, one row per room, for the picked date. Each checkbox
    ''' group adds one SQL fragment: the date mode, the paid state, the check-in state and the room
    ''' check-out state. The fragments are joined into the WHERE clause of a two-part UNION ALL
    ''' query, and the result replaces the grid's contents with fixed headers and widths.
    ''' </summary>
    Private Sub PictureBoxgract_Click(sender As Object, e As EventArgs) Handles PictureBoxgract.Click

        Dim filtronombre = ""
        Dim filtropagado = ""
        Dim filtrofecha = ""
        Dim filtrocheckin As String = ""
        Dim filtrocerrados2 As String = ""

        PictureBoxout.Visible = True

        ' Later Ifs overwrite earlier ones, so the last ticked paid box would win. The paid-box
        ' handlers below keep at most one of the three ticked.
        If CheckBoxpagtodos.Checked = True Then

            filtropagado = ""

        End If
        If CheckBoxpagadas.Checked = True Then

            filtropagado = " AND RESPAGADO = 'S'"

        End If
        If CheckBoxsinpagar.Checked = True Then


            ' Unpaid means RESPAGADO 'N' and no FACTURAS row for the reservation. An invoiced
            ' reservation is therefore left out even when its flag is still 'N'.
            filtropagado = " AND RESPAGADO = 'N' and RESID not in (select FACIDRESERVA from [SHERCOGESTIONHOTEL].[dbo].FACTURAS where FACIDRESERVA = RESID)"


        End If

        If CheckBoxsinch.Checked = True Then

            ' Without check-in is tested per reservation: it needs no DETALLEOCUPACION line at
            ' all, for any of its rooms.
            filtrocheckin = " and RESID not in (select DOIDRESERVA from [SHERCOGESTIONHOTEL].[dbo].DETALLEOCUPACION where DOIDRESERVA = RESID)"

        End If
        If CheckBoxconch.Checked = True Then

            ' With check-in is tested per room: this room must have an occupancy line under this
            ' reservation, so one reservation can show one room and hide another.
            filtrocheckin = " and DRESHABITACION in (select DONUMHABIACION from [SHERCOGESTIONHOTEL].[dbo].DETALLEOCUPACION where DOIDRESERVA = RESID) "

        End If

        If CheckBoxentrada.Checked = True Then

            ' Mid takes the first ten characters of the picker value turned into text with the
            ' current culture. That is the date part when the short date format is ten characters
            ' long, and SQL Server has to parse that text as a date for the comparison.
            filtrofecha = " RESFECHAINI = '" & Mid(DateTimePickerdia.Value, 1, 10) & "'"

        End If

        If CheckBoxsalida.Checked = True Then


            filtrofecha =
                " RESFECHAfin = '" & Mid(DateTimePickerdia.Value, 1, 10) & "'"

        End If

        If CheckBoxhospedados.Checked = True Then

            ' BETWEEN includes both ends, so a guest matches on the arrival day, on the departure
            ' day and on every day in between.
            filtrofecha = " '" & Mid(DateTimePickerdia.Value, 1, 10) & "' between RESFECHAINI and RESFECHAFIN "


        End If
        ' The WHERE clause starts with the date fragment. Without one, the SQL would open with "
        ' AND" or "and resestado", so the handler stops here before touching the database.
        If filtrofecha = "" Then
            MsgBox("Selecciona entrada, salida u hospedados", MsgBoxStyle.Critical)
            Exit Sub
        End If
        If CheckBoxsinch.Checked = False And CheckBoxconch.Checked = False Then

            filtrocheckin = ""

        End If

        If CheckBoxsinout.Checked = True Then

            ' Both branches require DOCHECKOUT = 'N', and together they cover reservations with
            ' and without a FACTURAS row. The filter therefore keeps room lines whose occupancy
            ' row is not checked out. Rooms with no occupancy row get DOCHECKOUT NULL from the
            ' LEFT join and drop out.
            filtrocerrados2 = "and ((RESID not in (select FACIDRESERVA from FACTURAS where FACIDRESERVA = RESID) and DOCHECKOUT = 'N' ) or (RESID in (select FACIDRESERVA from FACTURAS where FACIDRESERVA = RESID) and DOCHECKOUT = 'N'))"

        End If

        If CheckBoxconout.Checked = True Then

            ' Same shape with 'S': only room lines whose occupancy row is already checked out
            ' remain.
            filtrocerrados2 = "and ((RESID not in (select FACIDRESERVA from FACTURAS where FACIDRESERVA = RESID) and DOCHECKOUT = 'S' ) or (RESID in (select FACIDRESERVA from FACTURAS where FACIDRESERVA = RESID) and DOCHECKOUT = 'S'))"

        End If

        'abre socket privavia
        Dim ConexionHotel As New SqlClient.SqlConnection(CadenaConexionPrivaviaH)
        ConexionHotel.Open()


        If ConexionHotel.State = ConnectionState.Open Then

        Else

            MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical)
            Exit Sub

        End If
        Me.Cursor = Cursors.WaitCursor
        ' On the first run the grid source is Nothing, which the test below allows for. Clearing
        ' the old table's rows and detaching the source lets the grid build its columns again from
        ' the new table.
        dtLimpia = DataGridViewgrreservase.DataSource

        'LIMPIA DATAGRID

        If Not dtLimpia Is Nothing Then ' DataTable has been previously populated, clear the data
            dtLimpia.Rows.Clear()
        End If
        DataGridViewgrreservase.DataSource = Nothing

        ' Two SELECTs are joined by UNION ALL over active reservations (resestado 0). The first
        ' returns every matching room line with its real RESPAGADO. The second returns again the
        ' room lines of invoiced reservations that still have an occupancy line with
        ' DOPPREFACTURADA other than 3, with '?' in the paid column. Such a room therefore appears
        ' twice, once with its flag and once with '?'. The final ORDER BY sorts both parts
        ' together by room.
        Dim consultaguardarcli As String = "SELECT distinct DRESHABITACION,isnull(rtrim(USNOMBRE) + ' ' + rtrim(USAPELLIDO1) + ' ' + rtrim(USAPELLIDO2),
        (select rtrim(CLIENTESRESERVA.USNOMBRE) + ' ' + rtrim(CLIENTESRESERVA.USAPELLIDO1) + ' ' + rtrim(CLIENTESRESERVA.USAPELLIDO2) 
        from CLIENTESRESERVA where CLIENTESRESERVA.usid = RESIDCLIENTE )) as nombre,HACAPACIDAD,
        (SELECT COUNT(*) from DETALLEOCUPACION where DOIDRESERVA = RESID and DONUMHABIACION = DRESHABITACION) as CHK,resgrupo,    
        RESFECHAINI ,RESFECHAFIN ,RESOBSERVACION,RESPAGADO,DOCHECKOUT,USTELEFONOMOVIL,RESID,PRNOMBRE
        FROM SHERCOGESTIONHOTEL.dbo.RESERVAS   
        inner join DETALLERESERVAS on DRESIDRESERVA = RESID  
        LEFT join DETALLEOCUPACION on DOIDRESERVA = RESID and DONUMHABIACION = DRESHABITACION
        inner join EMPLEADOS on RESEMPLEADO = EMID       
        left join CLIENTES on USID = DOIDCLIENTE   
        inner join TIPOPAGOS on RESIDFORMAPAGO = FPID    
        inner join TIPOCOMIDA on RESIDTIPOCOMIDA = TCOID   
        inner join [HABITACIONES] on HANUMEROHAB = DRESHABITACION
        inner join TIPOPROCEDENCIA on prid = RESPROCEDENCIA
        WHERE " & filtrofecha & " " & filtropagado & " " & filtronombre & " " & filtrocheckin & " " & filtrocerrados2 & " and resestado = 0
        --and ((RESID not in (select FACIDRESERVA from FACTURAS where FACIDRESERVA = RESID) and DOCHECKOUT = 'N' ) or (RESID in (select FACIDRESERVA from FACTURAS where FACIDRESERVA = RESID) and DOCHECKOUT = 'N'))
        group by DRESHABITACION,rtrim(USNOMBRE) + ' ' + rtrim(USAPELLIDO1) + ' ' + rtrim(USAPELLIDO2) ,    
        rtrim(USEMPRESA) ,RESFECHAINI ,RESFECHAFIN ,RESPAX
        ,RESFECHARESERVA,RESOBSERVACION,RESPAGADO,FPNOMBRE,RESFECHAPAGO,RESTOTALPAGADOef,EMUSUARIO
        ,TCONOMBRE,RESPICNIC,RESCONPRECIOGRUPO,RESPRECIOGRUPO,RESFACNUM,RESTOTALPAGADOTRJ,RESTOTALPAGADOTRANS,usid,PRNOMBRE,resgrupo,
        RESFECHAFIN2,USTELEFONOMOVIL,usemail,RESSINFACTURA,RESTARJETA,RESCADUCUDAD,RESCVC, RESID,HACAPACIDAD,DOCHECKOUT,RESIDCLIENTE
        

        union all

        SELECT distinct DRESHABITACION,isnull(rtrim(USNOMBRE) + ' ' + rtrim(USAPELLIDO1) + ' ' + rtrim(USAPELLIDO2),
        (select rtrim(CLIENTESRESERVA.USNOMBRE) + ' ' + rtrim(CLIENTESRESERVA.USAPELLIDO1) + ' ' + rtrim(CLIENTESRESERVA.USAPELLIDO2) 
        from CLIENTESRESERVA where CLIENTESRESERVA.usid = RESIDCLIENTE )) as nombre,HACAPACIDAD,
        (SELECT COUNT(*) from DETALLEOCUPACION where DOIDRESERVA = RESID and DONUMHABIACION = DRESHABITACION) as CHK,resgrupo,    
        RESFECHAINI ,RESFECHAFIN ,RESOBSERVACION,'?' as RESPAGADO,DOCHECKOUT,USTELEFONOMOVIL,RESID,PRNOMBRE
        FROM SHERCOGESTIONHOTEL.dbo.RESERVAS   
        inner join DETALLERESERVAS on DRESIDRESERVA = RESID  
        LEFT join DETALLEOCUPACION on DOIDRESERVA = RESID and DONUMHABIACION = DRESHABITACION
        inner join EMPLEADOS on RESEMPLEADO = EMID       
        left join CLIENTES on USID = DOIDCLIENTE   
        inner join TIPOPAGOS on RESIDFORMAPAGO = FPID    
        inner join TIPOCOMIDA on RESIDTIPOCOMIDA = TCOID   
        inner join [HABITACIONES] on HANUMEROHAB = DRESHABITACION
        inner join TIPOPROCEDENCIA on prid = RESPROCEDENCIA
        WHERE " & filtrofecha & " " & filtropagado & " " & filtronombre & " " & filtrocheckin & " " & filtrocerrados2 & " and resestado = 0
        and RESID in (select FACIDRESERVA from FACTURAS where FACIDRESERVA = RESID)
		and RESID in (select DOIDRESERVA from DETALLEOCUPACION where DOIDRESERVA = RESID and DOPPREFACTURADA <> 3)
        group by DRESHABITACION,rtrim(USNOMBRE) + ' ' + rtrim(USAPELLIDO1) + ' ' + rtrim(USAPELLIDO2) ,    
        rtrim(USEMPRESA) ,RESFECHAINI ,RESFECHAFIN ,RESPAX
        ,RESFECHARESERVA,RESOBSERVACION,RESPAGADO,FPNOMBRE,RESFECHAPAGO,RESTOTALPAGADOef,EMUSUARIO
        ,TCONOMBRE,RESPICNIC,RESCONPRECIOGRUPO,RESPRECIOGRUPO,RESFACNUM,RESTOTALPAGADOTRJ,RESTOTALPAGADOTRANS,usid,PRNOMBRE,resgrupo,
        RESFECHAFIN2,USTELEFONOMOVIL,usemail,RESSINFACTURA,RESTARJETA,RESCADUCUDAD,RESCVC, RESID,HACAPACIDAD,DOCHECKOUT,RESIDCLIENTE
        order by DRESHABITACION"

        ' The name is the occupancy guest from CLIENTES, or the reservation client from
        ' CLIENTESRESERVA when that is NULL. With SQL Server's default null handling, one NULL
        ' name part makes the whole name NULL and triggers the fallback. CHK counts the occupancy
        ' lines for the reservation and room. The inner joins drop any reservation that lacks a
        ' matching employee, payment type, meal type, room or origin row.
        Dim cmdguardarcli As New SqlClient.SqlCommand(consultaguardarcli, ConexionHotel)
        Dim dadaptadorguardarcli As New SqlClient.SqlDataAdapter(cmdguardarcli)
        Dim dstguardarcli As New DataTable

        ' The timeout is in seconds, so the query may run for up to 100 seconds before Fill throws
        ' and the catch shows its message.
        cmdguardarcli.CommandTimeout = 100
        Try
            dadaptadorguardarcli.Fill(dstguardarcli)

        Catch ex As Exception

            MsgBox("No se ha podido obtenerlas reservas" & Chr(10) & ex.Message, MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            Exit Sub

        End Try


        DataGridViewgrreservase.DefaultCellStyle.WrapMode = DataGridViewTriState.[True]
        DataGridViewgrreservase.RowsDefaultCellStyle.BackColor = Color.LightGray
        DataGridViewgrreservase.AlternatingRowsDefaultCellStyle.BackColor = Color.White

        ' Binding a DataTable makes the grid generate one column per query column, in SELECT
        ' order.
        DataGridViewgrreservase.DataSource = dstguardarcli


        ' The indexes follow the SELECT list: 0 DRESHABITACION, 1 nombre, 2 HACAPACIDAD, 3 CHK, 4
        ' resgrupo, 5 and 6 the dates, 7 RESOBSERVACION, 8 RESPAGADO, 9 DOCHECKOUT, 10
        ' USTELEFONOMOVIL, 11 RESID, 12 PRNOMBRE. Reordering the query means renumbering this
        ' block and the matching block in the check-out reload.
        DataGridViewgrreservase.Columns(0).HeaderText = "HB"
        DataGridViewgrreservase.Columns(0).Width = 35
        DataGridViewgrreservase.Columns(1).HeaderText = "Nombre"
        DataGridViewgrreservase.Columns(1).Width = 190
        DataGridViewgrreservase.Columns(2).HeaderText = "PAX"
        DataGridViewgrreservase.Columns(2).Width = 40
        DataGridViewgrreservase.Columns(3).HeaderText = "CHK"
        DataGridViewgrreservase.Columns(3).Width = 40
        DataGridViewgrreservase.Columns(4).HeaderText = "Grupo"
        DataGridViewgrreservase.Columns(4).Width = 150
        DataGridViewgrreservase.Columns(5).HeaderText = "Entrada"
        DataGridViewgrreservase.Columns(5).Width = 70
        DataGridViewgrreservase.Columns(6).HeaderText = "Salida"
        DataGridViewgrreservase.Columns(6).Width = 70
        DataGridViewgrreservase.Columns(7).HeaderText = "Observación"
        DataGridViewgrreservase.Columns(7).Width = 300
        DataGridViewgrreservase.Columns(8).HeaderText = "Pag"
        DataGridViewgrreservase.Columns(8).Width = 30
        DataGridViewgrreservase.Columns(9).HeaderText = "OUT"
        DataGridViewgrreservase.Columns(9).Width = 30
        DataGridViewgrreservase.Columns(10).HeaderText = "Teléfono"
        DataGridViewgrreservase.Columns(10).Width = 90
        DataGridViewgrreservase.Columns(11).HeaderText = "Res"
        DataGridViewgrreservase.Columns(11).Width = 50
        DataGridViewgrreservase.Columns(12).HeaderText = "Procedencia"
        DataGridViewgrreservase.Columns(12).Width = 120

        DataGridViewgrreservase.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridViewgrreservase.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridViewgrreservase.Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridViewgrreservase.Columns(9).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter


        Me.Cursor = Cursors.Default


        ConexionHotel.Close()

    End Sub

    Private Sub CheckBoxpagtodos_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxpagtodos.CheckedChanged
        If CheckBoxpagtodos.Checked = True Then

            CheckBoxsinpagar.Checked = False
            CheckBoxpagadas.Checked = False
            CheckBoxsinch.Checked = False
            CheckBoxconch.Checked = False

        End If
    End Sub

    ''' <summary>
    ''' Entrada, salida and hospedados exclude each other through these three handlers, matching the
    ''' single date fragment the query builders use. Unticking the only ticked one leaves none,
    ''' which the builders reject with a message.
    ''' </summary>
    Private Sub CheckBoxentrada_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxentrada.CheckedChanged
        If CheckBoxentrada.Checked = True Then

            CheckBoxsalida.Checked = False
            CheckBoxhospedados.Checked = False

        End If
    End Sub

    Private Sub CheckBoxsalida_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxsalida.CheckedChanged
        If CheckBoxsalida.Checked = True Then

            CheckBoxentrada.Checked = False
            CheckBoxhospedados.Checked = False

        End If
    End Sub


    Private Sub CheckBoxhospedados_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxhospedados.CheckedChanged
        If CheckBoxhospedados.Checked = True Then

            CheckBoxentrada.Checked = False
            CheckBoxsalida.Checked = False

        End If
    End Sub

    ''' <summary>
    ''' Ticking "pagadas" also resets both check-in boxes, which the user can tick again afterwards.
    ''' Ticking "sinpagar" leaves them as they are.
    ''' </summary>
    Private Sub CheckBoxpagadas_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxpagadas.CheckedChanged
        If CheckBoxpagadas.Checked = True Then

            CheckBoxsinpagar.Checked = False
            CheckBoxpagtodos.Checked = False
            CheckBoxsinch.Checked = False
            CheckBoxconch.Checked = False

        End If
    End Sub

    Private Sub CheckBoxsinpagar_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxsinpagar.CheckedChanged
        If CheckBoxsinpagar.Checked = True Then

            CheckBoxpagadas.Checked = False
            CheckBoxpagtodos.Checked = False

        End If
    End Sub

    ''' <summary>
    ''' Sinch and conch exclude each other. With neither ticked, the builders add no check-in
    ''' fragment.
    ''' </summary>
    Private Sub CheckBoxsinch_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxsinch.CheckedChanged
        If CheckBoxsinch.Checked = True Then

            CheckBoxconch.Checked = False

        End If
    End Sub

    Private Sub CheckBoxconch_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxconch.CheckedChanged
        If CheckBoxconch.Checked = True Then

            CheckBoxsinch.Checked = False

        End If
    End Sub

    ''' <summary>
    ''' Copies the visible grid columns into a new Excel sheet. Headers go in row 7 with a shaded
    ''' bold style, data starts at row 8, a title goes in D4 and the logo sits at the top left.
    ''' Excel is then left visible for the user to save or print.
    ''' </summary>
    Private Sub PictureBox1CCLI_Click(sender As Object, e As EventArgs) Handles PictureBox1CCLI.Click
        Me.Cursor = Cursors.WaitCursor

        Dim excel As New Excel.Application
        Dim libro As Excel.Workbook = excel.Workbooks.Add
        ' Worksheets.Add inserts a fresh sheet into the new workbook, and all output goes to that
        ' sheet.
        Dim pagina As Excel.Worksheet = libro.Worksheets.Add

        Dim NoColumnas As Integer = DataGridViewgrreservase.ColumnCount
        Dim noRegistro As Integer = DataGridViewgrreservase.RowCount

        Dim cola As Integer = 1
        ' Cola advances only on visible columns, so hidden grid columns leave no gap. For example,
        ' with grid columns 0 and 2 visible and 1 hidden, the headers land in sheet columns 1 and
        ' 2.
        For Col As Integer = 1 To NoColumnas

            If DataGridViewgrreservase.Columns(Col - 1).Visible = True Then

                'CELDA SOMBREADA
                pagina.Cells.Item(7, cola) = DataGridViewgrreservase.Columns(Col - 1).HeaderText.ToString()
                pagina.Cells.Item(7, cola).Interior.Color = ColorTranslator.ToOle(Color.LightSeaGreen)
                pagina.Cells.Item(7, cola).Font.Bold = True
                cola = cola + 1
            End If
        Next

        Dim ro As Integer = 1

        ' The data uses the same compaction: ro restarts at 1 for each grid row, and grid row reg
        ' goes to sheet row reg + 8, just below the header row.
        For reg As Integer = 0 To noRegistro - 1
            For Col As Integer = 0 To NoColumnas - 1

                If DataGridViewgrreservase.Columns(Col).Visible = True Then

                    pagina.Cells(reg + 8, ro) = DataGridViewgrreservase.Rows(reg).Cells(Col).Value
                    ro = ro + 1

                End If

            Next
            ro = 1

        Next

        pagina.Rows(7).Font.Bold = 1
        pagina.Rows(7).HorizontalAlignment = 3

        ' AutoFit runs before the title is written, so the large title in D4 does not widen column
        ' D.
        pagina.Columns.AutoFit()

        'titulo
        Dim celda = pagina.Cells(1, 1)
        Dim rng = celda
        Dim anchoRango As Double = rng.Offset(0, 1).Left - rng.Left
        Dim left As Single = rng.Left + anchoRango / 2 + 120
        If left < 1 Then left = 1


        Dim altoRango As Double = rng.Offset(1, 0).Top - rng.Top
        Dim top As Single = rng.Top + altoRango / 2 + 77.5
        If top < 1 Then top = 1

        With pagina.Cells(4, 4)
            .Font.Bold = True
            .Font.Size = 24
            .WrapText = False
        End With
        pagina.Cells(4, 4).value = "Listado hospedados"

        ' Shapes.AddPicture takes a file path, so the embedded logo resource is first saved as a
        ' file in the application's startup folder.
        Dim filename = System.IO.Path.Combine(Application.StartupPath, "logo.PNG")
        My.Resources.Logo.Save(filename)

        ' The picture is placed 5 points from the top-left corner at 100 by 80 points. Both
        ' tri-state arguments are msoCTrue.
        pagina.Shapes.AddPicture(filename, msoCTrue, msoCTrue, 5, 5, 100, 80)

        excel.Application.Visible = True

        ' Only the .NET references are dropped. Excel keeps running with the workbook open.
        pagina = Nothing
        libro = Nothing
        excel = Nothing
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Before closing, it disposes any control in Principal.FlowLayoutBotones whose text is
    ''' "Control Dia", so the main window no longer shows an entry for this form.
    ''' </summary>
    Private Sub PictureBox2_Click(sender As Object, e As EventArgs) Handles PictureBox2.Click

        For Each matar As Control In Principal.FlowLayoutBotones.Controls
            If matar.Text = "Control Dia" Then
                matar.Dispose()
            End If
        Next

        Dispose()

        Close()
    End Sub

    ''' <summary>
    ''' Lists cancelled reservations (resestado 1) for the picked date that have no invoice. Only
    ''' the date fragment is placed into this query, so the paid, check-in and check-out boxes do
    ''' not narrow this list, though a date mode must still be ticked.
    ''' </summary>
    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click

        Dim filtronombre = ""
        Dim filtropagado = ""
        Dim filtrofecha = ""
        Dim filtrocheckin As String = ""
        Dim filtrocerrados As String = ""

        ' The cancelled list has no room column to check out, so the check-out button is hidden over it.
        PictureBoxout.Visible = False

        If CheckBoxpagtodos.Checked = True Then

            filtropagado = ""

        End If
        If CheckBoxpagadas.Checked = True Then

            filtropagado = " AND RESPAGADO = 'S'"

        End If
        If CheckBoxsinpagar.Checked = True Then


            filtropagado = " AND RESPAGADO = 'N' and RESID not in (select FACIDRESERVA from [SHERCOGESTIONHOTEL].[dbo].FACTURAS where FACIDRESERVA = RESID)"


        End If

        If CheckBoxsinch.Checked = True Then

            filtrocheckin = " and RESID not in (select DOIDRESERVA from [SHERCOGESTIONHOTEL].[dbo].DETALLEOCUPACION where DOIDRESERVA = RESID)"

        End If
        If CheckBoxconch.Checked = True Then

            filtrocheckin = " and DRESHABITACION in (select DONUMHABIACION from [SHERCOGESTIONHOTEL].[dbo].DETALLEOCUPACION where DOIDRESERVA = RESID) "

        End If

        If CheckBoxentrada.Checked = True Then

            filtrofecha = " RESFECHAINI = '" & Mid(DateTimePickerdia.Value, 1, 10) & "'"

        End If

        If CheckBoxsalida.Checked = True Then


            filtrofecha =
                " RESFECHAfin = '" & Mid(DateTimePickerdia.Value, 1, 10) & "'"

        End If

        If CheckBoxhospedados.Checked = True Then

            filtrofecha = " '" & Mid(DateTimePickerdia.Value, 1, 10) & "' between RESFECHAINI and RESFECHAFIN "


        End If
        If filtrofecha = "" Then
            MsgBox("Selecciona entrada, salida u hospedados", MsgBoxStyle.Critical)
            Exit Sub
        End If
        If CheckBoxsinch.Checked = False And CheckBoxconch.Checked = False Then

            filtrocheckin = ""

        End If

        If CheckBoxsinout.Checked = True Then

            filtrocerrados =
                " AND RESCHECKOUT = 'N'"

        End If

        If CheckBoxconout.Checked = True Then

            filtrocerrados =
                " AND RESCHECKOUT = 'S'"

        End If


        'abre socket privavia
        Dim ConexionHotel As New SqlClient.SqlConnection(CadenaConexionPrivaviaH)
        ConexionHotel.Open()


        If ConexionHotel.State = ConnectionState.Open Then

        Else

            MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical)
            Exit Sub

        End If

        dtLimpia = DataGridViewgrreservase.DataSource

        'LIMPIA DATAGRID

        If Not dtLimpia Is Nothing Then ' DataTable has been previously populated, clear the data
            dtLimpia.Rows.Clear()
        End If
        DataGridViewgrreservase.DataSource = Nothing

        ' The LEFT join on DETALLERESERVAS keeps reservations that have no room lines. The name
        ' comes from the reservation's own client (RESIDCLIENTE), with the CLIENTESRESERVA
        ' fallback. DISTINCT collapses the duplicate rows that several room lines would otherwise
        ' produce.
        Dim consultaguardarcli As String = "SELECT distinct RESID,isnull(rtrim(USNOMBRE) + ' ' + rtrim(USAPELLIDO1) + ' ' + rtrim(USAPELLIDO2),(select rtrim(CLIENTESRESERVA.USNOMBRE) + ' ' + rtrim(CLIENTESRESERVA.USAPELLIDO1) + ' ' + rtrim(CLIENTESRESERVA.USAPELLIDO2) 
        from CLIENTESRESERVA where CLIENTESRESERVA.usid = RESIDCLIENTE )) as nombre,
        resgrupo,RESFECHAINI ,RESFECHAFIN ,RESOBSERVACION,RESFECHHACANCEL,RESUSUARIOCANCEL,RESOBSCANCEL
        FROM SHERCOGESTIONHOTEL.dbo.RESERVAS   
        left join DETALLERESERVAS on DRESIDRESERVA = RESID  
        LEFT join DETALLEOCUPACION on DOIDRESERVA = RESID and DONUMHABIACION = DRESHABITACION
        inner join EMPLEADOS on RESEMPLEADO = EMID       
        left join CLIENTES on USID = RESIDCLIENTE   
        WHERE  " & filtrofecha & "   
		and resestado = 1
        and RESID not in (select FACIDRESERVA from FACTURAS where FACIDRESERVA = RESID)"

        Dim cmdcli1 As New SqlClient.SqlCommand(consultaguardarcli, ConexionHotel)
        Dim dadaptadorguardarcli As New SqlClient.SqlDataAdapter(cmdcli1)
        Dim dstguardarcli As New DataTable

        cmdcli1.CommandTimeout = 100
        Try
            dadaptadorguardarcli.Fill(dstguardarcli)

        Catch ex As Exception

            MsgBox("No se ha podido obtenerlas reservas" & Chr(10) & ex.Message, MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            Exit Sub

        End Try

        DataGridViewgrreservase.DefaultCellStyle.WrapMode = DataGridViewTriState.[True]
        DataGridViewgrreservase.RowsDefaultCellStyle.BackColor = Color.LightGray
        DataGridViewgrreservase.AlternatingRowsDefaultCellStyle.BackColor = Color.White
        DataGridViewgrreservase.DataSource = dstguardarcli

        ' The columns follow the SELECT list: 0 RESID, 1 nombre, 2 resgrupo, 3 and 4 the dates, 5
        ' observation, 6 cancel date, 7 cancelling user and 8 cancel reason.
        DataGridViewgrreservase.Columns(0).HeaderText = "Res"
        DataGridViewgrreservase.Columns(0).Width = 45
        DataGridViewgrreservase.Columns(1).HeaderText = "Nombre"
        DataGridViewgrreservase.Columns(1).Width = 190
        DataGridViewgrreservase.Columns(2).HeaderText = "Grupo"
        DataGridViewgrreservase.Columns(2).Width = 100
        DataGridViewgrreservase.Columns(3).HeaderText = "Entrada"
        DataGridViewgrreservase.Columns(3).Width = 80
        DataGridViewgrreservase.Columns(4).HeaderText = "Salida"
        DataGridViewgrreservase.Columns(4).Width = 80
        DataGridViewgrreservase.Columns(5).HeaderText = "Observación"
        DataGridViewgrreservase.Columns(5).Width = 150
        DataGridViewgrreservase.Columns(6).HeaderText = "Fecha Cancel"
        DataGridViewgrreservase.Columns(6).Width = 100
        DataGridViewgrreservase.Columns(7).HeaderText = "Usuario"
        DataGridViewgrreservase.Columns(7).Width = 70
        DataGridViewgrreservase.Columns(8).HeaderText = "Causa"
        DataGridViewgrreservase.Columns(8).Width = 150

        ConexionHotel.Close()
    End Sub


    ''' <summary>
    ''' Only access level "10", compared as text, gets the closure box, the meal counter and its
    ''' refresh button. For other users Load does nothing, and those controls keep their designer
    ''' visibility.
    ''' </summary>
    Private Sub ControlDia_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        If LasVariables.Nivelacceso = "10" Then

            CheckBoxigfechacan.Visible = True

            Dim ConexionHotel As New SqlClient.SqlConnection(CadenaConexionPrivaviaH)
            ConexionHotel.Open()


            If ConexionHotel.State = ConnectionState.Open Then

            Else

                MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical)
                Exit Sub

            End If


            ' Meal total for the picked date: the sum of RESRPAX over restaurant reservations with
            ' no RESRTESTADO whose meal type name contains "comida". Through isnull, it adds the
            ' quantity of that date's extras in product category 10 whose product name contains
            ' "comida", counted only for active reservations. For example, 12 restaurant covers
            ' and 5 such extras give 17. The outer GROUP BY returns one row or none, so with no
            ' restaurant reservation the label shows 0 whatever the extras add.
            Dim consultacontarcomi As String = "SELECT SUM(RESRPAX) + ( isnull((SELECT sum(ARCANTIDAD) as ARCANTIDAD
            FROM SHERCOGESTIONHOTEL.dbo.EXTRASRESERVA
            inner join EMPLEADOS on AREMPLEADO = EMID
            inner join [TPVHOSPEDERIA].[dbo].[Productos] on IDProducto  = ARTIPOPRODICTO
		    inner join RESERVAS on RESID = ARRESERVA
            inner join CLIENTES on USID = RESIDCLIENTE
            where ARFECHA = '" & Mid(DateTimePickerdia.Value, 1, 10) & "' " & " and IDCategoria = 10 and resestado = 0
		    and (Productos.Nombre like '%comida%' )
            group by  ARFECHA),0)) as total
            FROM SHERCOGESTIONHOTEL.dbo.RESERVASREST
            inner join EMPLEADOS on RESREMPLEADO = EMID
            left join TIPOCOMIDA on TCOID = RESRTIPOCOMIDA
            where RESRFECHARES = '" & Mid(DateTimePickerdia.Value, 1, 10) & "' and RESRTESTADO IS NULL 
            and (TCONOMBRE like '%comida%')
		    group by  RESRFECHARES"

            Dim cmdconcomi As New SqlClient.SqlCommand(consultacontarcomi, ConexionHotel)
            Dim dadaptadorconcomi As New SqlClient.SqlDataAdapter(cmdconcomi)
            Dim dstnumcomid As New DataTable

            cmdconcomi.CommandTimeout = 100
            Try
                dadaptadorconcomi.Fill(dstnumcomid)

            Catch ex As Exception

                MsgBox("No se ha podido contar las reservas de comidas del dia" & Chr(10) & ex.Message, MsgBoxStyle.Critical)
                Me.Cursor = Cursors.Default
                Exit Sub

            End Try

            ' The next Fill runs on this closed connection. SqlDataAdapter opens a closed
            ' connection itself and closes it again afterwards.
            ConexionHotel.Close()


            ' These controls become visible only after the count query succeeds. A failure above
            ' leaves them hidden.
            CheckBoxcerrarrest.Visible = True
            Label3.Visible = True
            Labeltotcomidas.Visible = True
            PictureBoxactcomd.Visible = True

            If dstnumcomid.Rows.Count = 0 Then
                Labeltotcomidas.Text = "0"
            Else

                Labeltotcomidas.Text = Convert.ToString(dstnumcomid.Rows(0).Item("total"))

            End If


            ' The lookup matches CRFECHA against the same ten-character date text that the closure
            ' insert writes, so both must build the date the same way to find each other.
            Dim consultacerrar As String = "select * from  CIERRESRESTAURANTE where CRFECHA = '" & Mid(DateTimePickerdia.Value, 1, 10) & "'"
            Dim cmdcerrar As New SqlClient.SqlCommand(consultacerrar, ConexionHotel)
            Dim dadaptadorcerrar As New SqlClient.SqlDataAdapter(cmdcerrar)
            Dim dstcerrar As New DataTable

            cmdcerrar.CommandTimeout = 100
            Try
                dadaptadorcerrar.Fill(dstcerrar)

            Catch ex As Exception

                MsgBox("No se ha podido cerrar el restaurante" & Chr(10) & ex.Message, MsgBoxStyle.Critical)
                Me.Cursor = Cursors.Default
                Exit Sub

            End Try

            ' Only a found row changes the box here. With no closure row, the box keeps its
            ' designer state.
            If dstcerrar.Rows.Count > 0 Then

                CheckBoxcerrarrest.Checked = True

            End If

            ' The box now shows the day's state, so the user's first tick closes or opens it.
            primerabr = 1

        End If

    End Sub

    ''' <summary>
    ''' Checks out every selected grid row. It first rejects an empty selection or a room without a
    ''' client. For each row it then marks the occupancy and extras as checked out, optionally
    ''' settles them as paid without invoice, marks the whole reservation checked out once nothing
    ''' of it is left unsettled, and writes a trace. At the end it reloads the room list.
    ''' </summary>
    Private Sub PictureBoxout_Click(sender As Object, e As EventArgs) Handles PictureBoxout.Click

        Dim contadorreservas = 0

        ' This validation pass covers the whole selection before any update. A row whose trimmed
        ' name is "Sin Cliente asignado" stops the batch with nothing written.
        For Each Row As DataGridViewRow In DataGridViewgrreservase.SelectedRows

            contadorreservas = contadorreservas + 1

            Dim suprimenom = Trim(Row.Cells("nombre").Value)

            If suprimenom = "Sin Cliente asignado" Then

                MsgBox("No se puede hacer checkout a una habitacion sin cliente", MsgBoxStyle.Critical)
                Exit Sub

            End If

        Next

        If contadorreservas = 0 Then

            MsgBox("No se ha seleccionado ninguna reserva", MsgBoxStyle.Critical)
            Exit Sub

        End If

        Dim contadorinvitad = 0
        Dim quieninvita = ""
        Dim dondeinvita As String = ""


        ' Invitation data is required only when both boxes are ticked. Contadorinvitad carries
        ' that decision into the loop, which later writes the invitation to DETALLERESERVAS.
        If CheckBoxpagsinfac.Checked = True And CheckBoxcdinvitacion.Checked = True Then

            If ComboBoxcddondeinv.Text.Trim = "" Then

                MsgBox("No se ha seleccionado desde donde se invita", MsgBoxStyle.Critical)
                Exit Sub

            End If

            If TextBoxquieninv.Text.Trim = "" Then

                MsgBox("No se ha escrito quien invita", MsgBoxStyle.Critical)
                Exit Sub

            End If

            contadorinvitad = 1
            quieninvita = TextBoxquieninv.Text.Trim()
            dondeinvita = ComboBoxcddondeinv.Text.Trim

        End If

        'abre socket privavia
        Dim ConexionHotel As New SqlClient.SqlConnection(CadenaConexionPrivaviaH)
        ConexionHotel.Open()


        If ConexionHotel.State = ConnectionState.Open Then

        Else

            MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical)
            Exit Sub

        End If

        ' Each statement runs on its own with no transaction. An Exit Sub on a failure keeps the
        ' updates already made for earlier rows and for earlier steps of the current row.
        For Each Row As DataGridViewRow In DataGridViewgrreservase.SelectedRows
            Dim causaborrar As String = ""
            Dim añadirpre = ""
            Dim añadirprearticulo = ""
            Dim añadirrespago = ""
            Dim pagsinfac = 0
            Dim añadirpredrs = ""

            If CheckBoxpagsinfac.Checked = True Then

                ' The reason is asked once per selected row. A reply shorter than six characters
                ' ends the whole run at this row.
                causaborrar = InputBox("Escribe porque se hace sin factura")
                If Len(causaborrar) < 6 Then

                    MsgBox("Comentario no valido. Operación cancelada", MsgBoxStyle.Critical)
                    Exit Sub

                End If

                ' These fragments extend the updates below: the occupancy and extras rows get
                ' their prefacturada flag set to 3, and the reservation gets RESPAGADO 'S'.
                pagsinfac = 1
                añadirpre = ",DOPPREFACTURADA = 3"
                añadirprearticulo = ",ARPREFACTURADA = 3"
                añadirrespago = ", RESPAGADO = 'S'"
                añadirpredrs = ",DRESPREFACTURADA = 3"

            End If

            ' The cells are read by column name, so this needs the RESID and DRESHABITACION
            ' columns that the room list query returns.
            Dim reserva = Trim(Row.Cells("RESID").Value)
            Dim habi = Trim(Row.Cells("DRESHABITACION").Value)

            ' Occupancy and extras are updated for this room only. The reservation row is updated
            ' only after the check further down.
            Dim consultacheckoutd As String = "update DETALLEOCUPACION set DOCHECKOUT = 'S' " & añadirpre & "
            where DOIDRESERVA = @reserva and DONUMHABIACION = @habi"

            Dim consultacheckoutdrs As String = "update DETALLERESERVAS set DRESPREFACTURADA = 3
            where DRESIDRESERVA = @reserva and DRESHABITACION = @habi"

            Dim consultacheckoutea As String = "update EXTRASRESERVA set ARCHECKOUT = 'S' " & añadirprearticulo & "
            where ARRESERVA = @reserva and ARHABITACION = @habi"

            Dim consultacheckoutr As String = "update RESERVAs set RESCHECKOUT = 'S' " & añadirrespago & "
            where resid = @reserva"

            Dim cmdcheckoutd As New SqlClient.SqlCommand(consultacheckoutd, ConexionHotel)
            cmdcheckoutd.Parameters.AddWithValue("@reserva", reserva)
            cmdcheckoutd.Parameters.AddWithValue("@habi", habi)
            Dim dachekoutd As New SqlClient.SqlDataAdapter(cmdcheckoutd)
            Dim dstcheckoutd As New DataTable

            cmdcheckoutd.CommandTimeout = 100
            Try
                ' Fill executes the UPDATE. No result set comes back, so the DataTable stays
                ' empty, and the adapter only serves to run the statement.
                dachekoutd.Fill(dstcheckoutd)

            Catch ex As Exception

                MsgBox("No se ha podido actualizar tabla ocupación" & Chr(10) & ex.Message, MsgBoxStyle.Critical)
                Me.Cursor = Cursors.Default
                Exit Sub

            End Try

            Dim cmdcheckouts As New SqlClient.SqlCommand(consultacheckoutea, ConexionHotel)
            cmdcheckouts.Parameters.AddWithValue("@reserva", reserva)
            cmdcheckouts.Parameters.AddWithValue("@habi", habi)
            Dim dacheckouts As New SqlClient.SqlDataAdapter(cmdcheckouts)
            Dim dtscheckouts As New DataTable

            cmdcheckouts.CommandTimeout = 100
            Try
                dacheckouts.Fill(dtscheckouts)

            Catch ex As Exception

                MsgBox("No se ha podido actualizar tabla extras" & Chr(10) & ex.Message, MsgBoxStyle.Critical)
                Me.Cursor = Cursors.Default
                Exit Sub

            End Try

            ' Paid without invoice settles the room's nights too, so the reservation can pass the
            ' check below and be marked paid.
            If pagsinfac = 1 Then
                ' Setting this room's DETALLERESERVAS line to 3 is what lets the check below pass
                ' for a reservation settled without invoice.
                Dim cmdcheckoutdrs As New SqlClient.SqlCommand(consultacheckoutdrs, ConexionHotel)
                cmdcheckoutdrs.Parameters.AddWithValue("@reserva", reserva)
                cmdcheckoutdrs.Parameters.AddWithValue("@habi", habi)
                Dim dacheckoutdrs As New SqlClient.SqlDataAdapter(cmdcheckoutdrs)
                Dim dstcheckoutdrs As New DataTable

                cmdcheckoutdrs.CommandTimeout = 100
                Try
                    dacheckoutdrs.Fill(dstcheckoutdrs)

                Catch ex As Exception

                    MsgBox("No se ha podido actualizar tabla detalle reservas" & Chr(10) & ex.Message, MsgBoxStyle.Critical)
                    Me.Cursor = Cursors.Default
                    Exit Sub

                End Try
            End If


            'comprobacion de crear checkour
            Dim consultacheckoutdrst = "select * from RESERVAs where resid = @reserva and
            RESID not in (select DRESIDRESERVA from DETALLERESERVAS where DRESPREFACTURADA <> 3 and RESID = DRESIDRESERVA ) and 
            RESID not in (select ARRESERVA from EXTRASRESERVA where RESID = ARRESERVA and ARHABITACION is not null and ARPREFACTURADA <> 3 group by ARRESERVA having sum(arprecio) > 0)"

            ' The reservation qualifies when none of its DETALLERESERVAS lines has
            ' DRESPREFACTURADA other than 3, and its room extras not flagged 3 add up to zero or
            ' less. NULL flags never satisfy <> 3, so they do not block. For example, with two
            ' rooms where only one has been checked out without invoice, the other line still has
            ' a different flag, no row comes back, and RESCHECKOUT stays as it was.
            Dim cmdcheckoutdrst As New SqlClient.SqlCommand(consultacheckoutdrst, ConexionHotel)
            cmdcheckoutdrst.Parameters.AddWithValue("@reserva", reserva)
            Dim dacheckdrst As New SqlClient.SqlDataAdapter(cmdcheckoutdrst)
            Dim dstcheckdrst As New DataTable

            cmdcheckoutdrst.CommandTimeout = 100
            Try
                dacheckdrst.Fill(dstcheckdrst)

            Catch ex As Exception

                MsgBox("No se ha podido actualizar tabla reservas" & Chr(10) & ex.Message, MsgBoxStyle.Critical)
                Me.Cursor = Cursors.Default
                Exit Sub

            End Try
            ' RESID names a single reservation, so a qualifying reservation yields exactly one
            ' row. Only then does the reservation update run, including RESPAGADO 'S' on the
            ' no-invoice path.
            If dstcheckdrst.Rows.Count = 1 Then

                Dim cmdcheckoutr As New SqlClient.SqlCommand(consultacheckoutr, ConexionHotel)
                cmdcheckoutr.Parameters.AddWithValue("@reserva", reserva)
                Dim dacheckoutr As New SqlClient.SqlDataAdapter(cmdcheckoutr)
                Dim dstcheckoutr As New DataTable

                cmdcheckoutr.CommandTimeout = 100
                Try
                    dacheckoutr.Fill(dstcheckoutr)

                Catch ex As Exception

                    MsgBox("No se ha podido hacer check out tabla reservas" & Chr(10) & ex.Message, MsgBoxStyle.Critical)
                    Me.Cursor = Cursors.Default
                    Exit Sub

                End Try

            End If

            If pagsinfac = 1 Then
                If contadorinvitad = 1 Then

                    ' The invitation marks every DETALLERESERVAS line of the reservation, not only
                    ' the room being checked out.
                    Dim consultacheckoutinvitado As String = "update DETALLERESERVAS set DRESINVITADO = '1', DRESQUIENINVITA = @quieninvita, DRESDONDEINVITA = @dondeinvita
                    where DRESIDRESERVA = @reserva"

                    Dim cmdcheckoutinvitado As New SqlClient.SqlCommand(consultacheckoutinvitado, ConexionHotel)
                    cmdcheckoutinvitado.Parameters.AddWithValue("@reserva", reserva)
                    cmdcheckoutinvitado.Parameters.AddWithValue("@quieninvita", TextBoxquieninv.Text.Trim())
                    cmdcheckoutinvitado.Parameters.AddWithValue("@dondeinvita", ComboBoxcddondeinv.Text.Trim())
                    Dim dacheckoutinv As New SqlClient.SqlDataAdapter(cmdcheckoutinvitado)
                    Dim dstcheckoutinvitado As New DataTable

                    cmdcheckoutinvitado.CommandTimeout = 100
                    Try
                        dacheckoutinv.Fill(dstcheckoutinvitado)

                    Catch ex As Exception

                        MsgBox("No se ha podido actualizar tabla detalle reservas con la invitación" & Chr(10) & ex.Message, MsgBoxStyle.Critical)
                        Me.Cursor = Cursors.Default
                        Exit Sub

                    End Try

                End If
                'TRAZA
                Dim cmdcheckoutrtraza As New SqlClient.SqlCommand("insert into trazas (TZFECHA,TZEMPLEADO,TZRESERVA,TZIDACCION,TZOBSERVACION)
                        values ('" & DateTime.Now & "',@usuario,@reserva,23,
                        'Check-out sin factura de la habitación: ' + @habi + '. Causa: ' + @causa)", ConexionHotel)
                ' The no-invoice trace uses action id 23 and stores the room and the typed reason.
                ' The normal path below uses 24. TZFECHA receives DateTime.Now as text in the
                ' current culture.
                cmdcheckoutrtraza.Parameters.AddWithValue("@usuario", LasVariables.UsuarioActivo)
                cmdcheckoutrtraza.Parameters.AddWithValue("@reserva", reserva)
                cmdcheckoutrtraza.Parameters.AddWithValue("@habi", habi)
                cmdcheckoutrtraza.Parameters.AddWithValue("@causa", causaborrar)

                Dim dacheckoutrtraza As New SqlClient.SqlDataAdapter(cmdcheckoutrtraza)
                Dim dstcheckoutrtraza As New DataTable

                cmdcheckoutrtraza.CommandTimeout = 100
                Try
                    dacheckoutrtraza.Fill(dstcheckoutrtraza)

                Catch ex As Exception

                    ' A failed trace only shows a message, with no Exit Sub, so the loop moves on
                    ' to the next selected row.
                    MsgBox("No se ha podido añadir la traza" & Chr(10) & ex.Message, MsgBoxStyle.Critical)
                    Me.Cursor = Cursors.Default

                End Try

            Else

                Dim cmdcheckoutrtraza As New SqlClient.SqlCommand("insert into trazas (TZFECHA,TZEMPLEADO,TZRESERVA,TZIDACCION,TZOBSERVACION)
                        values ('" & DateTime.Now & "',@usuario,@reserva,24,
                        'Check-out de la habitación: ' + @habi)", ConexionHotel)
                cmdcheckoutrtraza.Parameters.AddWithValue("@usuario", LasVariables.UsuarioActivo)
                cmdcheckoutrtraza.Parameters.AddWithValue("@reserva", reserva)
                cmdcheckoutrtraza.Parameters.AddWithValue("@habi", habi)

                Dim dacheckoutrtraza As New SqlClient.SqlDataAdapter(cmdcheckoutrtraza)
                Dim dstcheckoutrtraza As New DataTable

                cmdcheckoutrtraza.CommandTimeout = 100
                Try
                    dacheckoutrtraza.Fill(dstcheckoutrtraza)

                Catch ex As Exception

                    MsgBox("No se ha podido añadir la traza" & Chr(10) & ex.Message, MsgBoxStyle.Critical)
                    Me.Cursor = Cursors.Default

                End Try

            End If

        Next


        ' Clears five shared values in LasVariables once the batch is done.
        LasVariables.Dato1 = ""
        LasVariables.Dato2 = ""
        LasVariables.Dato3 = ""
        LasVariables.Dato4 = 0
        LasVariables.Dato5 = ""

        ' Reloads the room list with the same date, paid and check-in fragments as the list
        ' button. The check-out fragment differs: here it tests RESCHECKOUT on the reservation,
        ' while the list button tests DOCHECKOUT on each room line. It reuses the connection
        ' opened for the updates.
        Dim filtronombre = ""
        Dim filtropagado = ""
        Dim filtrofecha = ""
        Dim filtrocheckin As String = ""
        Dim filtrocerrados As String = ""

        PictureBoxout.Visible = True

        If CheckBoxpagtodos.Checked = True Then

            filtropagado = ""

        End If
        If CheckBoxpagadas.Checked = True Then

            filtropagado = " AND RESPAGADO = 'S'"

        End If
        If CheckBoxsinpagar.Checked = True Then


            filtropagado = " AND RESPAGADO = 'N' and RESID not in (select FACIDRESERVA from [SHERCOGESTIONHOTEL].[dbo].FACTURAS where FACIDRESERVA = RESID)"


        End If

        If CheckBoxsinch.Checked = True Then

            filtrocheckin = " and RESID not in (select DOIDRESERVA from [SHERCOGESTIONHOTEL].[dbo].DETALLEOCUPACION where DOIDRESERVA = RESID)"

        End If
        If CheckBoxconch.Checked = True Then

            filtrocheckin = " and DRESHABITACION in (select DONUMHABIACION from [SHERCOGESTIONHOTEL].[dbo].DETALLEOCUPACION where DOIDRESERVA = RESID) "

        End If

        If CheckBoxentrada.Checked = True Then

            filtrofecha = " RESFECHAINI = '" & Mid(DateTimePickerdia.Value, 1, 10) & "'"

        End If

        If CheckBoxsalida.Checked = True Then


            filtrofecha =
                " RESFECHAfin = '" & Mid(DateTimePickerdia.Value, 1, 10) & "'"

        End If

        If CheckBoxhospedados.Checked = True Then

            filtrofecha = " '" & Mid(DateTimePickerdia.Value, 1, 10) & "' between RESFECHAINI and RESFECHAFIN "


        End If
        ' The check-outs are already written at this point. This exit only skips the reload.
        If filtrofecha = "" Then
            MsgBox("Selecciona entrada, salida u hospedados", MsgBoxStyle.Critical)
            Exit Sub
        End If
        If CheckBoxsinch.Checked = False And CheckBoxconch.Checked = False Then

            filtrocheckin = ""

        End If

        If CheckBoxsinout.Checked = True Then

            filtrocerrados =
                " AND RESCHECKOUT = 'N'"

        End If

        If CheckBoxconout.Checked = True Then

            filtrocerrados =
                " AND RESCHECKOUT = 'S'"

        End If

        ' Same two-part query as the room list, but filtered by RESCHECKOUT. With "sinout" ticked,
        ' a room that was just checked out stays listed, showing 'S' in OUT, until every room of
        ' its reservation is settled and the reservation itself is closed.
        Dim consultamuestradatos As String = "SELECT distinct DRESHABITACION,isnull(rtrim(USNOMBRE) + ' ' + rtrim(USAPELLIDO1) + ' ' + rtrim(USAPELLIDO2),
        (select rtrim(CLIENTESRESERVA.USNOMBRE) + ' ' + rtrim(CLIENTESRESERVA.USAPELLIDO1) + ' ' + rtrim(CLIENTESRESERVA.USAPELLIDO2) 
        from CLIENTESRESERVA where CLIENTESRESERVA.usid = RESIDCLIENTE )) as nombre,HACAPACIDAD,
        (SELECT COUNT(*) from DETALLEOCUPACION where DOIDRESERVA = RESID and DONUMHABIACION = DRESHABITACION) as CHK,resgrupo,    
        RESFECHAINI ,RESFECHAFIN ,RESOBSERVACION,RESPAGADO,DOCHECKOUT,USTELEFONOMOVIL,RESID,PRNOMBRE
        FROM SHERCOGESTIONHOTEL.dbo.RESERVAS   
        inner join DETALLERESERVAS on DRESIDRESERVA = RESID  
        LEFT join DETALLEOCUPACION on DOIDRESERVA = RESID and DONUMHABIACION = DRESHABITACION
        inner join EMPLEADOS on RESEMPLEADO = EMID       
        left join CLIENTES on USID = DOIDCLIENTE   
        inner join TIPOPAGOS on RESIDFORMAPAGO = FPID    
        inner join TIPOCOMIDA on RESIDTIPOCOMIDA = TCOID   
        inner join [HABITACIONES] on HANUMEROHAB = DRESHABITACION
        inner join TIPOPROCEDENCIA on prid = RESPROCEDENCIA
        WHERE " & filtrofecha & " " & filtropagado & " " & filtronombre & " " & filtrocheckin & " " & filtrocerrados & " and resestado = 0
        --and ((RESID not in (select FACIDRESERVA from FACTURAS where FACIDRESERVA = RESID) and DOCHECKOUT = 'N' ) or (RESID in (select FACIDRESERVA from FACTURAS where FACIDRESERVA = RESID) and DOCHECKOUT = 'N'))
        group by DRESHABITACION,rtrim(USNOMBRE) + ' ' + rtrim(USAPELLIDO1) + ' ' + rtrim(USAPELLIDO2) ,    
        rtrim(USEMPRESA) ,RESFECHAINI ,RESFECHAFIN ,RESPAX
        ,RESFECHARESERVA,RESOBSERVACION,RESPAGADO,FPNOMBRE,RESFECHAPAGO,RESTOTALPAGADOef,EMUSUARIO
        ,TCONOMBRE,RESPICNIC,RESCONPRECIOGRUPO,RESPRECIOGRUPO,RESFACNUM,RESTOTALPAGADOTRJ,RESTOTALPAGADOTRANS,usid,PRNOMBRE,resgrupo,
        RESFECHAFIN2,USTELEFONOMOVIL,usemail,RESSINFACTURA,RESTARJETA,RESCADUCUDAD,RESCVC, RESID,HACAPACIDAD,DOCHECKOUT,RESIDCLIENTE
        

        union all

        SELECT distinct DRESHABITACION,isnull(rtrim(USNOMBRE) + ' ' + rtrim(USAPELLIDO1) + ' ' + rtrim(USAPELLIDO2),
        (select rtrim(CLIENTESRESERVA.USNOMBRE) + ' ' + rtrim(CLIENTESRESERVA.USAPELLIDO1) + ' ' + rtrim(CLIENTESRESERVA.USAPELLIDO2) 
        from CLIENTESRESERVA where CLIENTESRESERVA.usid = RESIDCLIENTE )) as nombre,HACAPACIDAD,
        (SELECT COUNT(*) from DETALLEOCUPACION where DOIDRESERVA = RESID and DONUMHABIACION = DRESHABITACION) as CHK,resgrupo,    
        RESFECHAINI ,RESFECHAFIN ,RESOBSERVACION,'?' as RESPAGADO,DOCHECKOUT,USTELEFONOMOVIL,RESID,PRNOMBRE
        FROM SHERCOGESTIONHOTEL.dbo.RESERVAS   
        inner join DETALLERESERVAS on DRESIDRESERVA = RESID  
        LEFT join DETALLEOCUPACION on DOIDRESERVA = RESID and DONUMHABIACION = DRESHABITACION
        inner join EMPLEADOS on RESEMPLEADO = EMID       
        left join CLIENTES on USID = DOIDCLIENTE   
        inner join TIPOPAGOS on RESIDFORMAPAGO = FPID    
        inner join TIPOCOMIDA on RESIDTIPOCOMIDA = TCOID   
        inner join [HABITACIONES] on HANUMEROHAB = DRESHABITACION
        inner join TIPOPROCEDENCIA on prid = RESPROCEDENCIA
        WHERE " & filtrofecha & " " & filtropagado & " " & filtronombre & " " & filtrocheckin & " " & filtrocerrados & " and resestado = 0
        and RESID in (select FACIDRESERVA from FACTURAS where FACIDRESERVA = RESID)
		and RESID in (select DOIDRESERVA from DETALLEOCUPACION where DOIDRESERVA = RESID and DOPPREFACTURADA <> 3)
        group by DRESHABITACION,rtrim(USNOMBRE) + ' ' + rtrim(USAPELLIDO1) + ' ' + rtrim(USAPELLIDO2) ,    
        rtrim(USEMPRESA) ,RESFECHAINI ,RESFECHAFIN ,RESPAX
        ,RESFECHARESERVA,RESOBSERVACION,RESPAGADO,FPNOMBRE,RESFECHAPAGO,RESTOTALPAGADOef,EMUSUARIO
        ,TCONOMBRE,RESPICNIC,RESCONPRECIOGRUPO,RESPRECIOGRUPO,RESFACNUM,RESTOTALPAGADOTRJ,RESTOTALPAGADOTRANS,usid,PRNOMBRE,resgrupo,
        RESFECHAFIN2,USTELEFONOMOVIL,usemail,RESSINFACTURA,RESTARJETA,RESCADUCUDAD,RESCVC, RESID,HACAPACIDAD,DOCHECKOUT,RESIDCLIENTE
        order by DRESHABITACION"


        Dim cmdcont As New SqlClient.SqlCommand(consultamuestradatos, ConexionHotel)
        Dim dadaptcont As New SqlClient.SqlDataAdapter(cmdcont)
        Dim dstcont As New DataTable

        cmdcont.CommandTimeout = 100
        Try
            dadaptcont.Fill(dstcont)

        Catch ex As Exception

            MsgBox("No se ha podido obtenerlas reservas" & Chr(10) & ex.Message, MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            Exit Sub

        End Try

        DataGridViewgrreservase.DefaultCellStyle.WrapMode = DataGridViewTriState.[True]
        DataGridViewgrreservase.RowsDefaultCellStyle.BackColor = Color.LightGray
        DataGridViewgrreservase.AlternatingRowsDefaultCellStyle.BackColor = Color.White

        DataGridViewgrreservase.DataSource = dstcont


        ' The same column indexes as the room list, because the SELECT list is identical.
        DataGridViewgrreservase.Columns(0).HeaderText = "HB"
        DataGridViewgrreservase.Columns(0).Width = 35
        DataGridViewgrreservase.Columns(1).HeaderText = "Nombre"
        DataGridViewgrreservase.Columns(1).Width = 190
        DataGridViewgrreservase.Columns(2).HeaderText = "PAX"
        DataGridViewgrreservase.Columns(2).Width = 40
        DataGridViewgrreservase.Columns(3).HeaderText = "CHK"
        DataGridViewgrreservase.Columns(3).Width = 40
        DataGridViewgrreservase.Columns(4).HeaderText = "Grupo"
        DataGridViewgrreservase.Columns(4).Width = 150
        DataGridViewgrreservase.Columns(5).HeaderText = "Entrada"
        DataGridViewgrreservase.Columns(5).Width = 70
        DataGridViewgrreservase.Columns(6).HeaderText = "Salida"
        DataGridViewgrreservase.Columns(6).Width = 70
        DataGridViewgrreservase.Columns(7).HeaderText = "Observación"
        DataGridViewgrreservase.Columns(7).Width = 300
        DataGridViewgrreservase.Columns(8).HeaderText = "Pag"
        DataGridViewgrreservase.Columns(8).Width = 30
        DataGridViewgrreservase.Columns(9).HeaderText = "OUT"
        DataGridViewgrreservase.Columns(9).Width = 30
        DataGridViewgrreservase.Columns(10).HeaderText = "Teléfono"
        DataGridViewgrreservase.Columns(10).Width = 90
        DataGridViewgrreservase.Columns(11).HeaderText = "Res"
        DataGridViewgrreservase.Columns(11).Width = 50
        DataGridViewgrreservase.Columns(12).HeaderText = "Procedencia"
        DataGridViewgrreservase.Columns(12).Width = 120

        DataGridViewgrreservase.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridViewgrreservase.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridViewgrreservase.Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridViewgrreservase.Columns(9).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        ConexionHotel.Close()

    End Sub

    ''' <summary>
    ''' Sinout and conout exclude each other. With neither ticked, no check-out fragment is added.
    ''' </summary>
    Private Sub CheckBoxsinout_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxsinout.CheckedChanged
        If CheckBoxsinout.Checked = True Then

            CheckBoxconout.Checked = False

        End If
    End Sub

    Private Sub CheckBoxconout_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxconout.CheckedChanged
        If CheckBoxconout.Checked = True Then

            CheckBoxsinout.Checked = False

        End If
    End Sub


    ''' <summary>
    ''' When armed, ticking inserts a closure row for the picked date and logs action 49. Unticking
    ''' deletes the day's closure rows and logs action 31. Each direction first asks the user to
    ''' confirm.
    ''' </summary>
    Private Sub CheckBoxcerrarrest_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxcerrarrest.CheckedChanged

        ' Only when primerabr is 1 is a change treated as the user's action. At 0 the code skips
        ' down to the two assignments at the end, so the sync of the box after a date change
        ' touches no table.
        If primerabr = 1 Then

            If CheckBoxcerrarrest.Checked = True Then

                Dim mensajeb As MsgBoxResult = MsgBox("¿Seguro que quiere cerrar el restaurante el dia de la fecha?", MsgBoxStyle.YesNo, "¿Cerrar?")

                If mensajeb = MsgBoxResult.No Then

                    MsgBox("Operación Cancelada")

                    Exit Sub

                End If
                'abre socket privavia
                Dim ConexionHotel As New SqlClient.SqlConnection(CadenaConexionPrivaviaH)
                ConexionHotel.Open()


                If ConexionHotel.State = ConnectionState.Open Then

                Else

                    MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical)
                    Exit Sub

                End If

                ' CRFECHA gets the picker's date text and CEFECHAACCON today's date text, both cut
                ' to ten characters in the same way. Only the user is passed as a parameter.
                Dim consultacreaext = "insert into CIERRESRESTAURANTE (CRFECHA,CEUSUARIO,CEFECHAACCON)
                values ('" & Mid(DateTimePickerdia.Value, 1, 10) & "',@usuario,'" &
                Mid(DateTime.Now, 1, 10) & "')"

                Dim cmdcreaext As New SqlClient.SqlCommand(consultacreaext, ConexionHotel)
                cmdcreaext.Parameters.AddWithValue("@usuario", LasVariables.UsuarioActivo)
                Dim dtpladaptcreaext As New SqlClient.SqlDataAdapter(cmdcreaext)
                Dim dstcreaext As New DataTable

                cmdcreaext.CommandTimeout = 100
                Try
                    dtpladaptcreaext.Fill(dstcreaext)

                Catch ex As Exception

                    MsgBox("No se ha podido cerrar el restaurante" & Chr(10) & ex.Message, MsgBoxStyle.Critical)
                    Me.Cursor = Cursors.Default
                    Exit Sub

                End Try

                'TRAZA
                Dim cmdcheckoutrtraza As New SqlClient.SqlCommand("insert into trazas (TZFECHA,TZEMPLEADO,TZIDACCION,TZOBSERVACION)
            values ('" & DateTime.Now & "',@usuario,49,'Cerrado el restaurante el dia " & Mid(DateTimePickerdia.Value, 1, 10) & "')", ConexionHotel)
                ' The closing trace has no reservation, so TZRESERVA is not part of the insert.
                cmdcheckoutrtraza.Parameters.AddWithValue("@usuario", LasVariables.UsuarioActivo)

                Dim dacheckoutrtraza As New SqlClient.SqlDataAdapter(cmdcheckoutrtraza)
                Dim dstcheckoutrtraza As New DataTable

                cmdcheckoutrtraza.CommandTimeout = 100
                Try
                    dacheckoutrtraza.Fill(dstcheckoutrtraza)

                Catch ex As Exception

                    MsgBox("No se ha podido añadir la traza" & Chr(10) & ex.Message, MsgBoxStyle.Critical)
                    Me.Cursor = Cursors.Default
                    Exit Sub

                End Try

                ConexionHotel.Close()
                MsgBox("Reservas restaurante cerrado")

            Else
                Dim mensajeb As MsgBoxResult = MsgBox("¿Seguro que quiere abrir el restaurante el dia de la fecha?", MsgBoxStyle.YesNo, "¿Abrir?")

                If mensajeb = MsgBoxResult.No Then

                    MsgBox("Operación Cancelada")

                    Exit Sub

                End If
                'abre socket privavia
                Dim ConexionHotel As New SqlClient.SqlConnection(CadenaConexionPrivaviaH)
                ConexionHotel.Open()


                If ConexionHotel.State = ConnectionState.Open Then

                Else

                    MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical)
                    Exit Sub

                End If

                ' Removes every closure row for the date, so a day with several rows reopens
                ' fully.
                Dim consultacreaext = "delete from CIERRESRESTAURANTE where CRFECHA =  '" & Mid(DateTimePickerdia.Value, 1, 10) & "'"

                Dim cmdcreaext As New SqlClient.SqlCommand(consultacreaext, ConexionHotel)
                Dim dtpladaptcreaext As New SqlClient.SqlDataAdapter(cmdcreaext)
                Dim dstcreaext As New DataTable

                cmdcreaext.CommandTimeout = 100
                Try
                    dtpladaptcreaext.Fill(dstcreaext)

                Catch ex As Exception

                    MsgBox("No se ha podido abrir el restaurante" & Chr(10) & ex.Message, MsgBoxStyle.Critical)
                    Me.Cursor = Cursors.Default
                    Exit Sub

                End Try

                'TRAZA
                Dim cmdcheckoutrtraza As New SqlClient.SqlCommand("insert into trazas (TZFECHA,TZEMPLEADO,TZIDACCION,TZOBSERVACION)
            values ('" & DateTime.Now & "',@usuario,31,'Abierto el restaurante el dia " & Mid(DateTimePickerdia.Value, 1, 10) & "')", ConexionHotel)
                cmdcheckoutrtraza.Parameters.AddWithValue("@usuario", LasVariables.UsuarioActivo)


                Dim dacheckoutrtraza As New SqlClient.SqlDataAdapter(cmdcheckoutrtraza)
                Dim dstcheckoutrtraza As New DataTable

                cmdcheckoutrtraza.CommandTimeout = 100
                Try
                    dacheckoutrtraza.Fill(dstcheckoutrtraza)

                Catch ex As Exception

                    MsgBox("No se ha podido añadir la traza" & Chr(10) & ex.Message, MsgBoxStyle.Critical)
                    Me.Cursor = Cursors.Default
                    Exit Sub

                End Try

                MsgBox("Reservas restaurante abierto")
                ConexionHotel.Close()

            End If

        End If

        ' Reached on the disarmed path and after a completed action. Any Exit Sub above skips both
        ' assignments.
        fachantcd = Mid(DateTimePickerdia.Value, 1, 10)

        primerabr = 1

    End Sub

    ''' <summary>
    ''' Reloads the meal count and the closure state for the picked date. Open sits inside a Try, so
    ''' a failed connect falls through to the state test and shows the message instead of throwing.
    ''' </summary>
    Private Sub PictureBoxactcomd_Click(sender As Object, e As EventArgs) Handles PictureBoxactcomd.Click

        'abre socket privavia
        Dim ConexionHotel As New SqlClient.SqlConnection(CadenaConexionPrivaviaH)
        Try
            ConexionHotel.Open()
        Catch ex As Exception
        End Try


        If ConexionHotel.State = ConnectionState.Open Then


        Else

            MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical)
            Exit Sub

        End If


        Dim consultacontarcomi As String = "SELECT SUM(RESRPAX) + ( isnull((SELECT sum(ARCANTIDAD) as ARCANTIDAD
            FROM SHERCOGESTIONHOTEL.dbo.EXTRASRESERVA
            inner join EMPLEADOS on AREMPLEADO = EMID
            inner join [TPVHOSPEDERIA].[dbo].[Productos] on IDProducto  = ARTIPOPRODICTO
		    inner join RESERVAS on RESID = ARRESERVA
            inner join CLIENTES on USID = RESIDCLIENTE
            where ARFECHA = '" & Mid(DateTimePickerdia.Value, 1, 10) & "' " & " and IDCategoria = 10 and resestado = 0
		    and (Productos.Nombre like '%comida%' )
            group by  ARFECHA),0)) as total
            FROM SHERCOGESTIONHOTEL.dbo.RESERVASREST
            inner join EMPLEADOS on RESREMPLEADO = EMID
            left join TIPOCOMIDA on TCOID = RESRTIPOCOMIDA
            where RESRFECHARES = '" & Mid(DateTimePickerdia.Value, 1, 10) & "' and RESRTESTADO IS NULL 
            and (TCONOMBRE like '%comida%')
		    group by  RESRFECHARES"

        Dim cmdconcomi As New SqlClient.SqlCommand(consultacontarcomi, ConexionHotel)
        Dim dadaptadorconcomi As New SqlClient.SqlDataAdapter(cmdconcomi)
        Dim dstnumcomid As New DataTable

        cmdconcomi.CommandTimeout = 100
        Try
            dadaptadorconcomi.Fill(dstnumcomid)

        Catch ex As Exception

            MsgBox("No se ha podido contar las reservas de comidas del dia" & Chr(10) & ex.Message, MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            Exit Sub

        End Try

        Dim consultacerrar As String = "select * from  CIERRESRESTAURANTE where CRFECHA = '" & Mid(DateTimePickerdia.Value, 1, 10) & "'"
        Dim cmdcerrar As New SqlClient.SqlCommand(consultacerrar, ConexionHotel)
        Dim dadaptadorcerrar As New SqlClient.SqlDataAdapter(cmdcerrar)
        Dim dstcerrar As New DataTable

        cmdcerrar.CommandTimeout = 100
        Try
            dadaptadorcerrar.Fill(dstcerrar)

        Catch ex As Exception

            MsgBox("No se ha podido cerrar el restaurante" & Chr(10) & ex.Message, MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            Exit Sub

        End Try


        ' Unlike Load, this also unticks the box when the date has no closure row. Either change
        ' fires CheckBoxcerrarrest_CheckedChanged, which writes only if primerabr is 1 at that
        ' moment.
        If dstcerrar.Rows.Count > 0 Then

            CheckBoxcerrarrest.Checked = True

        Else

            CheckBoxcerrarrest.Checked = False

        End If

        ConexionHotel.Close()

        ' Rows(0) throws on an empty result, for example a date without restaurant reservations,
        ' and the catch turns that into "0".
        Try

            Labeltotcomidas.Text = Convert.ToString(dstnumcomid.Rows(0).Item("total"))

        Catch ex As Exception

            Labeltotcomidas.Text = "0"

        End Try

        ' Arms the box so that the user's next tick closes or reopens the restaurant.
        primerabr = 1


    End Sub


    Private Sub DateTimePickerdia_ValueChanged(sender As Object, e As EventArgs) Handles DateTimePickerdia.ValueChanged
        ' A new date invalidates the box state, so the sync from CIERRESRESTAURANTE for that date,
        ' run here at once, must not count as a user action. The user's next tick then acts.
        primerabr = 0
        ' The refresh runs only when its button is visible, which Load arranges for access level
        ' "10". Otherwise primerabr stays 0, and the hidden box is not resynced.
        If PictureBoxactcomd.Visible Then PictureBoxactcomd_Click(sender, e)
    End Sub

    ''' <summary>
    ''' The invitation panel is visible only while pay-without-invoice is ticked, the only case in
    ''' which check-out reads its fields.
    ''' </summary>
    Private Sub CheckBoxpagsinfac_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxpagsinfac.CheckedChanged
        If CheckBoxpagsinfac.Checked = True Then
            Panelinv.Visible = True
        Else
            Panelinv.Visible = False
        End If

    End Sub

    Private Sub Labeltotcomidas_Click(sender As Object, e As EventArgs) Handles Labeltotcomidas.Click

    End Sub

    Private Sub Label3_Click(sender As Object, e As EventArgs) Handles Label3.Click

    End Sub
End Class
