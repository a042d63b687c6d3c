' Adds rooms of one type to a reservation from the price grid DataGridViewNRdisp, whose day
' columns are named D followed by ddMMyyyy and whose first two columns hold the room code and
' name. The handler checks the selected cells, the quantity and the options, and compares the
' quantity with the free-room grid DataGridViewnrdisp2. It then writes one DETALLERESERVAS row per
' room and selected day, first creating a RESERVAS row when the number in Labelnumres2NR does not
' exist yet. After that it logs a trazas row and reloads the reservation grids and both
' availability grids. Labelnumres2NR and the two date pickers are the shared state every query
' reads, and the availability grids are refilled only after the inserts, so their counts include
' the new rooms.
Partial Public Class NuevaReserva2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every check that can reject the request runs before the connection is opened, so a rejection
    ''' at that stage shows a message and returns with nothing written to the database.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem1.Click
        'crear reserva
        Dim nomtipavi, codigo As String
        ' nomtipavi and codigo are filled from columns 1 and 0 of the selected row; codigo is
        ' later split into room type, bed type and capacity.
        nomtipavi = ""
        codigo = ""
        ' anterior remembers the row of the previous cell, so a selection that spans two rows, and
        ' therefore two room types, can be refused.
        Dim anterior As Integer = 0
        ' personal keeps the name of whoever authorises a free stay. Once it is set it is not
        ' asked for again, and it is written to every detail row of this run.
        Dim personal As String = ""
        ' The right click that opens this menu leaves the price cell in edit under Mono, which then fails when the
        ' grid is emptied below: the typed price is taken first.
        DataGridViewNRdisp.EndEdit()

        ' At least one of the six regime checkboxes must be ticked. Their values are not read
        ' anywhere else in this handler.
        If CheckBoxnrsolo.Checked = False And CheckBoxnrdey.Checked = False And CheckBoxnrMPce.Checked = False And
            CheckBoxnrPCco.Checked = False And CheckBoxnrPCCe.Checked = False And CheckBoxMPAlmuerzo.Checked = False Then
            MsgBox("Falta por poner el regimen de comida y alojamiento", MsgBoxStyle.Critical)
        Else
            Dim Selecteditem As Integer
            Dim Fechaeligida As Integer
            Try
                Dim colsel As Integer
                colsel = 0
                ' Every selected cell is examined. Day columns (index 2 and up) must hold a price,
                ' and the code and name columns are tolerated only under the rule below.
                If DataGridViewNRdisp.SelectedCells.Count > 0 Then
                    For Each celda As DataGridViewCell In DataGridViewNRdisp.SelectedCells
                        Selecteditem = celda.RowIndex
                        If Selecteditem <> anterior And anterior > 0 Then
                            MsgBox("Selecciona solo un tipo de habitación a la vez")
                            Exit Sub
                        End If
                        anterior = Selecteditem
                        Fechaeligida = celda.ColumnIndex
                        ' Column 0 holds the room code and column 1 the room name. Seeing a code
                        ' cell sets colsel, and a name cell is accepted only when a code cell has
                        ' already come up in the enumeration; otherwise the handler ends.
                        If Fechaeligida = 0 Then
                            colsel = 1
                        End If
                        If Fechaeligida = 1 And colsel = 0 Then
                            MsgBox("Selecciona solo los precios de los dias que quieras añadir a la reserva. Pincha en ver precios")
                            Exit Sub
                        End If

                        If Fechaeligida = 1 Or Fechaeligida = 0 Then
                        Else
                            Dim valor As Double
                            ' The cell value is converted to Double. An empty or non-numeric day
                            ' cell throws, and the Catch below reports it as a wrongly entered
                            ' price.
                            valor = celda.Value
                            ' Accepted prices run from 0 to 999 inclusive. A price of 0 is
                            ' accepted and, with the invitation box ticked, triggers the
                            ' authorisation prompt below.
                            If valor < 0 Or valor > 999 Or Len(valor) = 0 Then
                                If Fechaeligida <> 0 Then
                                    MsgBox("El precio está mal puesto.")
                                    Exit Sub
                                End If
                            End If
                            ' A zero price with the invitation box ticked needs an authoriser. The
                            ' prompt appears at most once because personal is no longer empty
                            ' afterwards. Fewer than three characters abort, and a cancelled
                            ' prompt counts because InputBox then returns an empty string.
                            If valor = 0 And personal = "" And CheckBoxinvitacion.Checked = True Then
                                personal = (InputBox("¿Quien autoriza esta invitación"))
                                If Len(personal) < 3 Then
                                    MsgBox("No se ha puesto quien lo autoriza. Operación cancelada")
                                    Exit Sub
                                Else

                                End If
                            End If
                            ' Only one row is allowed, so every day cell yields the same code and
                            ' name. They feed the quantity prompt and the availability check.
                            nomtipavi = DataGridViewNRdisp.Rows.Item(Selecteditem).Cells.Item(1).Value
                            codigo = DataGridViewNRdisp.Rows.Item(Selecteditem).Cells.Item(0).Value

                        End If
                    Next
                Else
                    MsgBox("No se ha seleccionado ninguna celda.")
                    Exit Sub
                End If
            Catch
                MsgBox("Hay una celda con el precio mal puesto.")
                Exit Sub
            End Try

            Dim cantidadhab As Integer
            cantidadhab = 0
            Try
                ' InputBox returns text that is converted to Integer. An empty answer or a
                ' cancelled box throws and is reported here, while a decimal answer such as 2.6 is
                ' rounded to 3.
                cantidadhab = InputBox("¿cuantas habitaciones quieres reservar de este tipo: " + nomtipavi)
            Catch
                MsgBox("Cantidad no valida. Operación cancelada")
                Exit Sub
            End Try
            ' The quantity must lie between 1 and 50 rooms.
            If cantidadhab < 1 Or cantidadhab > 50 Then
                MsgBox("Cantidad no valida. Operación cancelada")
                Exit Sub
            End If

            Dim a As Integer = DataGridViewnrdisp2.ColumnCount
            Dim cantidaddisponible As Integer
            cantidaddisponible = 0
            Dim nombreColumnaEliminar As String = ""
            ' For each selected day, the DataGridViewnrdisp2 row with the same code is read at the
            ' same column index, provided the column names agree. The request fails if the free
            ' count there is below the quantity; for example, asking for 3 rooms on a day that
            ' shows 2 ends the handler.
            For Each celda As DataGridViewCell In DataGridViewNRdisp.SelectedCells
                nombreColumnaEliminar = DataGridViewNRdisp.Columns.Item(celda.ColumnIndex).Name
                Dim nombreColumnaEliminar2 As Integer = DataGridViewNRdisp.Columns.Item(celda.ColumnIndex).Index
                If nombreColumnaEliminar2 < 2 Then

                Else

                    For Each s As DataGridViewRow In DataGridViewnrdisp2.Rows
                        If s.Cells("codigo").Value = codigo Then
                            ' Matching by index and name works because both grids are built from
                            ' the same date columns, as the reloads at the end of this handler do.
                            If DataGridViewNRdisp.Columns.Item(celda.ColumnIndex).Name = DataGridViewnrdisp2.Columns.Item(celda.ColumnIndex).Name Then
                                'se está mirando en la selección su valor en la tabla de disponibilidad
                                Try
                                    ' An empty availability cell cannot be converted and counts as
                                    ' 0 free rooms, so any quantity of 1 or more is refused for
                                    ' that day.
                                    cantidaddisponible = CInt(s.Cells(DataGridViewnrdisp2.Columns.Item(celda.ColumnIndex).Name).Value)
                                Catch
                                    cantidaddisponible = 0
                                End Try
                                If cantidadhab > cantidaddisponible Then
                                    MsgBox("No hay suficientes habitaciones de este tipo libres para las fechas seleccionadas. Pincha en ver disponibilidad para ver las que tienes libres")
                                    Exit Sub
                                End If
                            End If
                        End If
                    Next
                End If
            Next

            ' With the view option ticked, the text becomes suplcruz, which is stored as
            ' DRESSUPCRUZ and added to each day's price before insertion, while viscruz becomes S
            ' and is stored as DRES2VERCRUZ. For example, a day priced 60 with a supplement of 10
            ' is saved with DRESPRECIO 70.
            Dim viscruz As String
            Dim suplcruz As Double
            viscruz = "N"
            suplcruz = 0
            If CheckBoxviscrz.Checked = True Then
                If TextBoxcantcruz.Text.Trim() < "0" Or TextBoxcantcruz.Text.Trim() > "99" Or TextBoxcantcruz.Text.Trim() = "" Then
                    MsgBox("El suplemento de la cruz no es valido")
                    Exit Sub
                End If
                suplcruz = TextBoxcantcruz.Text.Trim()
                If suplcruz < "0" Or suplcruz > "99" Then
                    MsgBox("El suplemento de la cruz no es valido")
                    Exit Sub
                End If
                viscruz = "S"
            End If
            ' valorinvit is recomputed for each day in the insert loop and stored as DRESINVITADO:
            ' 1 for a free authorised day, 0 otherwise.
            Dim valorinvit As String
            valorinvit = "0"
            Dim tipcu As Integer
            tipcu = 0
            ' tipcu, sup and usored come from ComboBoxcuna, ComboBoxsup and ComboBoxUSORED
            ' converted to Integer, and each stays 0 when its box is unticked. Non-numeric text
            ' aborts before any write. tipcu is stored as DRESCUNA and sup as DRESSUPLETORIA.
            If CheckBoxcuna.Checked = True Then
                Try
                    tipcu = ComboBoxcuna.Text
                Catch
                    MsgBox("Valor no valido. Operación cancelada")
                    Exit Sub
                End Try
            End If
            Dim sup As Integer
            sup = 0
            If CheckBoxconsup.Checked = True Then
                Try
                    sup = ComboBoxsup.Text
                Catch
                    MsgBox("Valor no valido. Operación cancelada")
                    Exit Sub
                End Try
            End If
            ' sill is S or N and goes into the dressilla column.
            Dim sill As String
            sill = "N"
            If CheckBoxsilla.Checked = True Then
                sill = "S"
            End If
            ' usored is stored as DRUSOREDUCIDO. When it is still 0, the insert loop replaces it
            ' with the capacity digit of the room code.
            Dim usored As Integer
            usored = 0
            If CheckBoxusored.Checked = True Then
                Try
                    usored = ComboBoxUSORED.Text
                Catch
                    MsgBox("Valor no valido. Operación cancelada")
                    Exit Sub
                End Try
            End If

            ' One connection is opened and shared by every command below, so all inserts, the
            ' trace and the reloads run on it.
            Dim cdb4 As New SqlClient.SqlConnection(CadenaConexionPrivaviaH)
            Try
            cdb4.Open()

            If cdb4.State = ConnectionState.Open Then

            Else
                MsgBox("No se ha podido conectar al servidor",
           MsgBoxStyle.Critical)
                Exit Sub
            End If

            Dim fechaeliega, Fechaeliegainicial, Fechafinal As String
            fechaeliega = ""
            Fechaeliegainicial = ""
            Fechafinal = ""
            Dim tipohab, tipcam As Integer
            Dim contcol As Integer
            contcol = 0
            For Each celda As DataGridViewCell In DataGridViewNRdisp.SelectedCells
                Dim nombreColumnaEliminar2 As Integer = DataGridViewNRdisp.Columns.Item(celda.ColumnIndex).Index
                If nombreColumnaEliminar2 < 2 Then
                Else
                    If contcol = 0 Then
                        Dim nombreColumnaEliminar3 As String = DataGridViewNRdisp.Columns.Item(celda.ColumnIndex).Name
                        ' Day columns are named D followed by ddMMyyyy, so Mid at positions 2, 4
                        ' and 6 picks the day, month and year and rebuilds them as dd/MM/yyyy.
                        ' CDate then reads that text using the current culture's date order.
                        Fechaeliegainicial = Mid(nombreColumnaEliminar3, 2, 2) + "/" + Mid(nombreColumnaEliminar3, 4, 2) + "/" + Mid(nombreColumnaEliminar3, 6, 4)

                        Dim fec As Date = CDate(Fechaeliegainicial)
                        Fechafinal = DateAdd("d", -1, fec)
                        Fechafinal = Mid(Fechafinal, 1, 10)
                    End If

                    contcol = contcol + 1
                    Dim nombreColumnaEliminar4 As String = DataGridViewNRdisp.Columns.Item(celda.ColumnIndex).Name
                    fechaeliega = Mid(nombreColumnaEliminar4, 2, 2) + "/" + Mid(nombreColumnaEliminar4, 4, 2) + "/" + Mid(nombreColumnaEliminar4, 6, 4)
                End If
            Next
            tipohab = 0
            tipcam = 0
            Dim tipoviaje As Integer = 0
            ' Each room becomes its own sub-reservation. The next free DRES2SUBRES is looked up
            ' before that room's day rows are written, so the next pass sees those rows and gets a
            ' number one higher. For example, existing numbers 1 and 2 give 3 to the first room
            ' and 4 to the second.
            For numhab = 1 To cantidadhab
                Dim constr7 As String
                constr7 = "select max(DRES2SUBRES) + 1 as subreserva from DETALLERESERVAS where DRESIDRESERVA = @idreserva"
                Dim cmd7 As New SqlClient.SqlCommand(constr7, cdb4)
                ' The reservation id is read from the label on every pass, so it reflects a
                ' reservation created during an earlier pass.
                cmd7.Parameters.AddWithValue("@idreserva", Labelnumres2NR.Text.Trim())
                Dim sda7 As New SqlClient.SqlDataAdapter(cmd7)
                Dim dt7 As New DataTable()
                cmd7.CommandTimeout = 100

                Try
                    sda7.Fill(dt7)
                Catch ex As Exception
                    MsgBox("No se ha podido buscar el primer numero libre de subreserva" &
                       vbLf & ex.Message,
                       MsgBoxStyle.Critical)
                    Cursor = Cursors.Default
                    Exit Sub
                End Try
                Dim subreserva As Integer
                Try
                    ' On a reservation with no detail rows, MAX returns NULL and Convert.ToString
                    ' gives an empty string. The conversion to Integer then throws, and subreserva
                    ' falls back to 0.
                    subreserva = Convert.ToString(dt7.Rows(0).Item("subreserva"))
                Catch ex As Exception
                    subreserva = 0
                End Try
                ' The day cells are walked again for each room, and the row and column checks of
                ' the validation pass are repeated.
                For Each celda As DataGridViewCell In DataGridViewNRdisp.SelectedCells
                    Dim nombreColumnaEliminar2 As Integer = DataGridViewNRdisp.Columns.Item(celda.ColumnIndex).Index
                    If nombreColumnaEliminar2 < 2 Then
                    Else
                        Selecteditem = celda.RowIndex
                        If Selecteditem <> anterior And anterior > 0 Then
                            MsgBox("Selecciona solo un tipo de habitación a la vez")
                            Exit Sub
                        End If
                        anterior = Selecteditem
                        Dim columnaelegida As Integer
                        columnaelegida = celda.ColumnIndex
                        If columnaelegida < 2 Then
                            MsgBox("Selecciona solo los precios de los dias que quieras añadir a la reserva. pincha en ver precios")
                            Exit Sub
                        End If
                        Dim valor As Double
                        valor = celda.Value

                        ' The authoriser prompt normally ran during validation; here it appears
                        ' only if personal is still empty.
                        If valor = 0 And personal = "" And CheckBoxinvitacion.Checked = True Then
                            personal = (InputBox("¿Quien autoriza esta invitación"))
                            If Len(personal) < 3 Then
                                MsgBox("No se ha puesto quien lo autoriza. Operación cancelada")
                                Exit Sub
                            Else
                                valorinvit = "1"
                            End If
                        End If
                        ' valorinvit is decided per day. With an authoriser set, a day priced 0 is
                        ' flagged 1 and any other day 0, so a stay that mixes free and paid nights
                        ' flags only the free ones.
                        If valor = 0 And personal <> "" And CheckBoxinvitacion.Checked = True Then valorinvit = "1" Else valorinvit = "0"
                        nomtipavi = DataGridViewNRdisp.Rows.Item(Selecteditem).Cells.Item(1).Value
                        codigo = DataGridViewNRdisp.Rows.Item(Selecteditem).Cells.Item(0).Value
                        Dim col3ab4 As String
                        col3ab4 = celda.ColumnIndex
                        ' The room code is two digits of room type, two of bed type and then the
                        ' capacity, as built by the availability query. So code 03022 gives
                        ' tipohab 3, tipcam 2 and tipoviaje 2, and tipoviaje is stored as
                        ' DRESPAXREAL.
                        tipohab = Mid(codigo, 1, 2)
                        tipcam = Mid(codigo, 3, 2)
                        tipoviaje = Mid(codigo, 5, 1)
                        Dim nombreColumnaEliminar3 = DataGridViewNRdisp.Columns.Item(celda.ColumnIndex).Name
                        Dim fec1 As String
                        ' fec1 is this cell's day rebuilt as dd/MM/yyyy text from the column name
                        ' and sent as @fecha for DRESFECHA.
                        fec1 = Mid(nombreColumnaEliminar3, 2, 2) + "/" + Mid(nombreColumnaEliminar3, 4, 2) + "/" + Mid(nombreColumnaEliminar3, 6, 4)

                        ' The supplement is added after the invitation decision, so a free day
                        ' with a supplement is still flagged as invited but is stored with the
                        ' supplement as its price.
                        valor = valor + suplcruz
                        Dim constr5 As String
                        ' When Labelnumres2NR does not name an existing RESERVAS row, a new one is
                        ' created. After that first insert the label holds the new id, so later
                        ' days and rooms find it and skip this branch.
                        constr5 = "select resid from reservas where resid = @idreserva "
                        Dim cmd5 As New SqlClient.SqlCommand(constr5, cdb4)
                        cmd5.Parameters.AddWithValue("@idreserva", Labelnumres2NR.Text.Trim())
                        Dim sda5 As New SqlClient.SqlDataAdapter(cmd5)
                        Dim dt5 As New DataTable()
                        cmd5.CommandTimeout = 100
                        sda5.Fill(dt5)
                        If dt5.Rows.Count = 0 Then
                            Dim cmd45 As New SqlClient.SqlCommand("insert into RESERVAS (RESOBSERVACION) values (@observacion)", cdb4)
                            ' The observation joins a fixed marker with IDEmpleado so that the
                            ' query below can find the new row again.
                            cmd45.Parameters.AddWithValue("@observacion", "Reservada" + "#" + "#" + "sistema " & IDEmpleado)

                            Dim sda45 As New SqlClient.SqlDataAdapter(cmd45)
                            Dim dt45 As New DataTable()
                            cmd45.CommandTimeout = 100
                            Try
                                sda45.Fill(dt45)
                            Catch ex As Exception
                                MsgBox("No se ha podido reservar el nº de reserva" &
                             vbLf & ex.Message,
                             MsgBoxStyle.Critical)
                                Cursor = Cursors.Default
                                Exit Sub
                            End Try
                            'recupero el id de la reserva
                            Dim cmd46 As New SqlClient.SqlCommand("SELECT max(resid) as resid FROM RESERVAS where RESOBSERVACION = @observacion and RESFECHAINI is null ", cdb4)
                            ' The lookup takes the highest resid that carries this marker and
                            ' still has RESFECHAINI null, which picks the newest such row.
                            cmd46.Parameters.AddWithValue("@observacion", "Reservada" + "#" + "#" + "sistema " & IDEmpleado)

                            Dim sda46 As New SqlClient.SqlDataAdapter(cmd46)
                            Dim dt46 As New DataTable()
                            cmd46.CommandTimeout = 100
                            Try
                                sda46.Fill(dt46)
                            Catch ex As Exception
                                MsgBox("No se ha podido obtener un nuevo nº de reserva" &
                             vbLf & ex.Message,
                             MsgBoxStyle.Critical)
                                Cursor = Cursors.Default

                                Exit Sub
                            End Try
                            ' The label and nridreserva receive the new id, and every later
                            ' command reads the id from the label.
                            Labelnumres2NR.Text = Convert.ToInt32(dt46.Rows(0).Item("resid"))
                            nridreserva = Convert.ToInt32(dt46.Rows(0).Item("resid"))
                        Else

                        End If
                        'grabar la reserva
                        If usored = "0" Then usored = tipoviaje
                        Dim fechafinal2, fechaeliegainicial2, fechaeliega2 As Date
                        ' The stay dates come from the date pickers, not from the selected
                        ' columns: DRESFECHAINI is the start, DRESFECHAFIN the end and
                        ' DRESFECHAFIN2 the day before the end. Mid keeps the first 10 characters
                        ' of the date's text form, which drops the time. For example, a stay from
                        ' day 10 to day 13 stores 13 and 12 as the two end dates.
                        fechafinal2 = DateAdd("d", -1, Mid(DateTimePickerNRFINNR.Value, 1, 10))


                        fechaeliegainicial2 = Mid(DateTimePickerNRININR.Value, 1, 10)
                        fechaeliega2 = Mid(DateTimePickerNRFINNR.Value, 1, 10)
                        ' The price is passed as a Decimal parameter.
                        Dim valordec4 As Decimal = CDec(valor)

                        Dim constr6 As String
                        ' One row is written per room and per selected day. DRES2CANTIDAD repeats
                        ' the requested quantity on every row, and DRES2SUBRES groups the rows of
                        ' one room. The id, day, price and authoriser go in as parameters, and the
                        ' remaining values are written into the command text.
                        constr6 = "insert into SHERCOGESTIONHOTEL.dbo.DETALLERESERVAS (DRESIDRESERVA ,DRESFECHA,DRESTIPOHAB,DRESTIPOCAMA,DRESPAXREAL
                ,DRESPRECIO,DRESSUPCRUZ,DRESINVITADO,DRESQUIENINVITA,DRESCUNA,DRESSUPLETORIA,DRUSOREDUCIDO,DRES2CANTIDAD,DRESFECHAINI,DRESFECHAFIN,DRESFECHAFIN2,DRES2VERCRUZ,DRES2SUBRES,dressilla) 
                values (@idreserva,@fecha,'" + CStr(tipohab) + "','" + CStr(tipcam) + "','" + CStr(tipoviaje) + "',@param4
                ,'" + CStr(suplcruz) + "','" + valorinvit + "',@quieninvita,'" + CStr(tipcu) + "','" + CStr(sup) + "','" + CStr(usored) + "','" + CStr(cantidadhab) + "','" + CStr(fechaeliegainicial2) + "','" + CStr(fechaeliega2) + "'
                ,'" + CStr(fechafinal2) + "','" + viscruz + "','" + CStr(subreserva) + "','" + sill + "')"
                        Dim cmd22 As New SqlClient.SqlCommand(constr6, cdb4)
                        Dim sda22 As New SqlClient.SqlDataAdapter(cmd22)
                        Dim dt22 As New DataTable()
                        cmd22.CommandTimeout = 100
                        Try
                            cmd22.Parameters.AddWithValue("@idreserva", Labelnumres2NR.Text.Trim())
                            cmd22.Parameters.AddWithValue("@fecha", fec1)
                            cmd22.Parameters.AddWithValue("@param4", valordec4)
                            cmd22.Parameters.AddWithValue("@quieninvita", personal)
                            ' Fill executes the insert, and the returned table stays empty.
                            sda22.Fill(dt22)
                        Catch ex As Exception
                            MsgBox("No se ha podido reservar el nº de reserva" &
                       vbLf & ex.Message,
                       MsgBoxStyle.Critical)
                            Cursor = Cursors.Default
                            Exit Sub
                        End Try


                    End If

                Next
            Next

            Dim constr4 As String
            ' The room and bed type names come from the last code handled, joining the new detail
            ' rows to their type tables, and the first row found supplies the trace text.
            constr4 = "select CHNOMBRE,TCNOMBRECAMA from DETALLERESERVAS
                inner join TIPOHABITACION on CHID = DRESTIPOHAB
                inner join TIPOCAMA on TCID = DRESTIPOCAMA
                where DRESIDRESERVA = @idreserva and DRESTIPOHAB = '" + CStr(tipohab) + "' and DRESTIPOCAMA = '" + CStr(tipcam) + "'"
            Dim cmd4 As New SqlClient.SqlCommand(constr4, cdb4)
            cmd4.Parameters.AddWithValue("@idreserva", Labelnumres2NR.Text.Trim())
            Dim sda4 As New SqlClient.SqlDataAdapter(cmd4)
            Dim dt4 As New DataTable()
            cmd4.CommandTimeout = 100

            Try
                sda4.Fill(dt4)
            Catch ex As Exception
                MsgBox("No se ha podido ver los nombres de las habitaciones" &
                   vbLf & ex.Message,
                   MsgBoxStyle.Critical)
                Cursor = Cursors.Default
                Exit Sub
            End Try
            Dim nomtipohab, nomtipcam As String
            nomtipohab = Convert.ToString(dt4.Rows(0).Item("CHNOMBRE"))
            nomtipcam = Convert.ToString(dt4.Rows(0).Item("TCNOMBRECAMA"))
            ' The trace row records action 19 with the employee, the reservation, and a text of
            ' the form Añadido plus the quantity, habitaciones tipo, and the room and bed names.
            Dim cmd3 As New SqlClient.SqlCommand("insert into trazas (TZFECHA,TZEMPLEADO,TZRESERVA,TZIDACCION,TZOBSERVACION)
                        values (@fecha,@empleado,@reserva,19,
                        @observacion)", cdb4)
            cmd3.Parameters.AddWithValue("@fecha", Convert.ToString(DateTime.Now))
            cmd3.Parameters.AddWithValue("@empleado", Convert.ToString(UsuarioActivo))
            cmd3.Parameters.AddWithValue("@reserva", Labelnumres2NR.Text.Trim())
            cmd3.Parameters.AddWithValue("@observacion", "Añadido " & cantidadhab & " habitaciones tipo " & nomtipohab & "-" & nomtipcam)

            Dim sda3 As New SqlClient.SqlDataAdapter(cmd3)
            Dim dt3 As New DataTable()
            cmd3.CommandTimeout = 100
            Try
                sda3.Fill(dt3)
            Catch ex As Exception

                MsgBox("No se ha podido añadir la traza" &
                                   vbLf & ex.Message,
                                   MsgBoxStyle.Critical)
                Cursor = Cursors.Default
                Exit Sub
            End Try

            'ver reserva 
            Dim fechafinal3, fechaeliegainicial3 As Date
            ' The reservation grid covers every night from the start date to the day before the
            ' end date. For example, a stay from day 10 to day 13 gives cont 2 and three columns,
            ' for days 10, 11 and 12.
            fechafinal3 = DateAdd("d", -1, Mid(DateTimePickerNRFINNR.Value, 1, 10))


            fechaeliegainicial3 = Mid(DateTimePickerNRININR.Value, 1, 10)
            'se cogen la fechas de la reserva
            Dim cadfech As String
            cadfech = ""
            Dim cont As Long = DateDiff(DateInterval.Day, fechaeliegainicial3, fechafinal3)
            'recupero cadena de fechas de reserva para traer los precios de las habitaciones
            'Se montan las columnas del data gridview dinamicametne
            Dim cadena99 As String
            cadena99 = ""
            Dim fechaXX As Date
            ' For each night, cadfech gathers the bracketed ddMMyyyy names used in the PIVOT IN
            ' list. cadena99 builds the select list that renames each one to D plus the same
            ' digits, which are the names later decoded with Mid.
            For counter = 0 To cont
                Dim DIAX = ""
                Dim MESY = ""
                Dim AÑO = ""
                fechaXX = DateTimePickerNRININR.Value
                fechaXX = fechaXX.AddDays(counter)
                DIAX = fechaXX.ToString("dd")
                fechaXX = DateTimePickerNRININR.Value
                fechaXX = fechaXX.AddDays(counter)
                MESY = fechaXX.ToString("MM")
                fechaXX = DateTimePickerNRININR.Value
                fechaXX = fechaXX.AddDays(counter)
                AÑO = fechaXX.ToString("yyyy")
                Dim FECHATODOJUNTO = DIAX + MESY + AÑO
                If counter = 0 Then
                    cadfech = "[" + CStr(FECHATODOJUNTO) + "]"
                Else
                    cadfech = cadfech + ",[" + CStr(FECHATODOJUNTO) + "]"
                End If
                cadena99 = cadena99 + ",[" + CStr(FECHATODOJUNTO) + "] as D" + CStr(FECHATODOJUNTO)
            Next
            ' Each detail row of the reservation is pivoted by day. The CASE pads room and bed
            ' types 1 to 9 with a leading zero, so room 3 with bed 12 gives code 0312. PIVOT
            ' groups by every other column of Origen, so rooms that differ in price or options
            ' appear on separate lines, and each day cell counts that line's rows.
            Dim cmd As New SqlClient.SqlCommand(
        "SELECT  case CAST(DRESTIPOHAB AS varchar)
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
        end   as codigo,CHNOMBRE + ' - ' + TCNOMBRECAMA   as Tipo_habitación ,DRESSUPLETORIA AS SP,DRESCUNA AS CU,DRES2VERCRUZ AS CZ,dressilla as SLL
		,DRUSOREDUCIDO as UR,DRESINVITADO as IV,DRESPRECIO as Precio  " + cadena99 + "
		
        FROM (SELECT CHNOMBRE ,TCNOMBRECAMA ,CONCAT(format(day(DRESFECHA),'00'), format(month(DRESFECHA),'00'), CAST(year(DRESFECHA) AS VARCHAR)) as dia 
        ,DRESTIPOHAB,DRESTIPOCAMA,DRESSUPLETORIA,DRESCUNA,DRES2VERCRUZ,DRESSUPCRUZ,DRUSOREDUCIDO,DRESINVITADO,dressilla
		,DRESPRECIO
		, isnull((SELECT COUNT(CONCAT(format(day(DRESFECHA),'00'), format(month(DRESFECHA),'00'), CAST(year(DRESFECHA) AS VARCHAR))) 
        FROM SHERCOGESTIONHOTEL.dbo.DETALLERESERVAS 
        where DRESIDRESERVA = @idreserva 
		and DRESTIPOCAMA = DRESTIPOCAMA
        and DRESTIPOHAB = DRESTIPOHAB 
		AND DRESSUPLETORIA = DRESSUPLETORIA
		AND DRESCUNA = DRESCUNA
		AND DRES2VERCRUZ = DRES2VERCRUZ
		--AND DRESPRECIO = d2.DRESPRECIO
		and DRESFECHA = DRESFECHA),0) as chk
		FROM DETALLERESERVAS d2
        right join TIPOHABITACION on CHID = DRESTIPOHAB  
        right join TIPOCAMA on TCID = DRESTIPOCAMA 
        where  DRESIDRESERVA = @idreserva) AS Origen  
        PIVOT ( count(chk) FOR dia IN (" + cadfech + ")) AS Pivotdia  
        order by Tipo_habitación", cdb4)
            cmd.Parameters.AddWithValue("@idreserva", Labelnumres2NR.Text.Trim())
            Dim cmddia As New SqlClient.SqlDataAdapter(cmd)
            Dim tabladia As New DataTable()

            Try
                cmddia.Fill(tabladia)
            Catch
                MsgBox("No se ha podido recuperar los tipo de habitación", MsgBoxStyle.Critical)
                Cursor = Cursors.Default
                Exit Sub
            End Try

            ' The first eight columns, from the code to IV, stay frozen while the price and day
            ' columns scroll.
            DataGridViewreservas.DataSource = tabladia
            DataGridViewreservas.Columns.Item(0).Frozen = True
            DataGridViewreservas.Columns.Item(1).Frozen = True
            DataGridViewreservas.Columns.Item(2).Frozen = True
            DataGridViewreservas.Columns.Item(3).Frozen = True
            DataGridViewreservas.Columns.Item(4).Frozen = True
            DataGridViewreservas.Columns.Item(5).Frozen = True
            DataGridViewreservas.Columns.Item(6).Frozen = True
            DataGridViewreservas.Columns.Item(7).Frozen = True
            ' The options are cleared before the reloads below. As a result, the filters built
            ' from CheckBoxresreforma, CheckBoxwcext, CheckBoxbañcomp, CheckBoxconsup,
            ' CheckBoxsilla and CheckBoxviscrz come out empty in this handler.
            CheckBoxusored.Checked = False
            CheckBoxconsup.Checked = False
            CheckBoxcuna.Checked = False
            CheckBoxsilla.Checked = False
            CheckBoxresreforma.Checked = False
            CheckBoxbañcomp.Checked = False
            CheckBoxwcext.Checked = False
            CheckBoxviscrz.Checked = False
            ' Flags with value 0 are blanked and the rest are highlighted.
            For Each s As DataGridViewRow In DataGridViewreservas.Rows
                If s.Cells("Sp").Value = "0" Then
                    s.Cells("Sp").Value = DBNull.Value
                Else
                    s.Cells("Sp").Style.BackColor = Color.LightYellow
                End If
                If s.Cells("UR").Value = "0" Then
                    s.Cells("UR").Value = DBNull.Value
                Else
                    s.Cells("UR").Style.BackColor = Color.LightYellow
                End If
                If s.Cells("IV").Value = "0" Then
                    s.Cells("IV").Value = DBNull.Value
                Else
                    s.Cells("IV").Style.BackColor = Color.LightYellow
                End If
                If s.Cells("SLL").Value = "0" Then
                    s.Cells("SLL").Value = DBNull.Value
                Else
                    s.Cells("SLL").Style.BackColor = Color.LightYellow
                End If
                If s.Cells("CU").Value = "0" Then
                    s.Cells("CU").Value = DBNull.Value
                Else
                    s.Cells("CU").Style.BackColor = Color.LightYellow
                End If
            Next

            Dim constr2 As String
            ' The summary counts detail rows by day, type, bed and pax in three groups. X covers
            ' rows whose room also appears in DETALLEOCUPACION for this reservation, A covers rows
            ' with a room that does not, and P covers rows with no room assigned.
            constr2 = "SELECT 'X' as Ckin,   COUNT(DRESFECHA)  as total,DRESFECHA, CHNOMBRE ,TCNOMBRECAMA ,DRESPAXREAL,DRESTIPOHAB,DRESTIPOCAMA
        FROM SHERCOGESTIONHOTEL.dbo.DETALLERESERVAS d2
        inner join TIPOCAMA on DRESTIPOCAMA = TCID
        inner join TIPOHABITACION on DRESTIPOHAB = CHID
		where DRESIDRESERVA = @idreserva and DRESHABITACION is not null
		and DRESHABITACION in ( select DONUMHABIACION from DETALLEOCUPACION where DOIDRESERVA = @idreserva)
		group by DRESFECHA,CHNOMBRE ,TCNOMBRECAMA ,DRESPAXREAL,DRESTIPOHAB,DRESTIPOCAMA
        
	union all

	SELECT 'A' as Ckin,    COUNT(DRESFECHA)  as total,DRESFECHA, CHNOMBRE ,TCNOMBRECAMA ,DRESPAXREAL,DRESTIPOHAB,DRESTIPOCAMA
        FROM SHERCOGESTIONHOTEL.dbo.DETALLERESERVAS d2
        inner join TIPOCAMA on DRESTIPOCAMA = TCID
        inner join TIPOHABITACION on DRESTIPOHAB = CHID
        where DRESIDRESERVA = @idreserva and DRESHABITACION is not null
		and DRESHABITACION not in ( select  isnull(DONUMHABIACION,'')  from DETALLEOCUPACION where DOIDRESERVA = @idreserva)
		group by DRESFECHA,CHNOMBRE ,TCNOMBRECAMA ,DRESPAXREAL,DRESTIPOHAB,DRESTIPOCAMA

union all

	SELECT 'P' as Ckin,    COUNT(DRESFECHA)  as total,DRESFECHA, CHNOMBRE ,TCNOMBRECAMA ,DRESPAXREAL,DRESTIPOHAB,DRESTIPOCAMA
        FROM SHERCOGESTIONHOTEL.dbo.DETALLERESERVAS d2
        inner join TIPOCAMA on DRESTIPOCAMA = TCID
        inner join TIPOHABITACION on DRESTIPOHAB = CHID
        where DRESIDRESERVA = @idreserva  and DRESHABITACION is  null
		group by DRESFECHA,CHNOMBRE ,TCNOMBRECAMA ,DRESPAXREAL,DRESTIPOHAB,DRESTIPOCAMA
		
		order by DRESFECHA,CHNOMBRE ,TCNOMBRECAMA ,DRESPAXREAL"
            Dim cmd2 As New SqlClient.SqlCommand(constr2, cdb4)
            cmd2.Parameters.AddWithValue("@idreserva", Labelnumres2NR.Text.Trim())
            Dim sda2 As New SqlClient.SqlDataAdapter(cmd2)
            Dim dt2 As New DataTable()
            Try
                sda2.Fill(dt2)

            Catch ex As Exception

                MsgBox("No se ha podido recuperar los tipo de habitación", MsgBoxStyle.Critical)
                Cursor = Cursors.Default
                Exit Sub

            End Try

            DataGridViewreservas2.DataSource = dt2
            ' Headers and widths are set by position, so the column order of the query above must
            ' not change. Columns 6 and 7 hold the type ids and are hidden.
            DataGridViewreservas2.Columns.Item(0).HeaderText = "Ckin"
            DataGridViewreservas2.Columns.Item(0).Width = 35
            DataGridViewreservas2.Columns.Item(1).HeaderText = "Total"
            DataGridViewreservas2.Columns.Item(1).Width = 60
            DataGridViewreservas2.Columns.Item(2).HeaderText = "Fecha"
            DataGridViewreservas2.Columns.Item(2).Width = 80
            DataGridViewreservas2.Columns.Item(3).HeaderText = "Tipo habitación"
            DataGridViewreservas2.Columns.Item(3).Width = 150
            DataGridViewreservas2.Columns.Item(4).HeaderText = "Tipo Cama"
            DataGridViewreservas2.Columns.Item(4).Width = 120
            DataGridViewreservas2.Columns.Item(5).HeaderText = "Pax"
            DataGridViewreservas2.Columns.Item(5).Width = 45
            DataGridViewreservas2.Columns.Item(6).Visible = False
            DataGridViewreservas2.Columns.Item(7).Visible = False


            Dim constrresref2ab3, constrwc As String
            constrresref2ab3 = ""
            constrwc = ""
            Dim constr2pregunta As String = ""
            Dim constrsilla As String = ""
            Dim constr2vercruz As String = ""
            ' Each ticked option adds a condition on HABITACIONES to both availability queries.
            If CheckBoxresreforma.Checked = True Then
                constrresref2ab3 = " and HAREFORMADO = 'S'"
            Else
                constrresref2ab3 = ""
            End If

            If CheckBoxwcext.Checked = True Then
                constrwc = " and HAWC = 'N'"
            Else
                constrwc = ""
            End If
            ' With both boxes ticked, the full-bathroom condition replaces the other one because
            ' it is assigned second.
            If CheckBoxbañcomp.Checked = True Then
                constrwc = " and HAWC = 'S' and HALAVABO = 'S'"
            End If

            Dim cadfree As String = ""
            Dim cadfor As String = ""
            ' cadfree and cadfor extend the correlated room count and the grouping so that rooms
            ' are counted per value of the chosen attribute; cadfree2/cadfor2 and cadfree3/cadfor3
            ' do the same for the other two options.
            If CheckBoxconsup.Checked = True Then
                constr2pregunta = " and HASISUPLETORIA = 'S'"
                cadfree = "  and HASISUPLETORIA = ha.HASISUPLETORIA"
                cadfor = ",HASISUPLETORIA"
            Else
                constr2pregunta = ""
            End If
            Dim cadfree2 As String = ""
            Dim cadfor2 As String = ""
            If CheckBoxsilla.Checked = True Then
                constrsilla = " and HASILLARUEDAS = 'S'"
                cadfree2 = "  and HASILLARUEDAS = ha.HASILLARUEDAS"
                cadfor2 = ",HASILLARUEDAS"
            Else
                constrsilla = ""
            End If
            Dim cadfree3 As String = ""
            Dim cadfor3 As String = ""
            If CheckBoxviscrz.Checked = True Then
                constr2vercruz = " and HAVISTACRUZ = 'S'"
                cadfree3 = "  and HAVISTACRUZ = ha.HAVISTACRUZ"
                cadfor3 = ",HAVISTACRUZ"
            Else
                constr2vercruz = ""
            End If
            Dim fechafinal4 As Date
            fechafinal4 = DateAdd("d", -1, DateTimePickerNRFINNR.Value)
            'se cogen la fechas de la reserva
            Dim cadfech3 As String
            cadfech3 = ""
            Dim cont3 As Long = DateDiff(DateInterval.Day, DateTimePickerNRININR.Value, fechafinal4)

            Dim cadena993 As String
            cadena993 = ""
            For counter = 0 To cont3
                Dim DIAX = ""
                Dim MESY = ""
                Dim AÑO = ""
                fechaXX = DateTimePickerNRININR.Value
                fechaXX = fechaXX.AddDays(counter)
                DIAX = fechaXX.ToString("dd")
                fechaXX = DateTimePickerNRININR.Value
                fechaXX = fechaXX.AddDays(counter)
                MESY = fechaXX.ToString("MM")
                fechaXX = DateTimePickerNRININR.Value
                fechaXX = fechaXX.AddDays(counter)
                AÑO = fechaXX.ToString("yyyy")
                Dim FECHATODOJUNTO = DIAX + MESY + AÑO
                If counter = 0 Then
                    cadfech3 = "[" + CStr(FECHATODOJUNTO) + "]"
                Else
                    cadfech3 = cadfech3 + ",[" + CStr(FECHATODOJUNTO) + "]"
                End If
                cadena993 = cadena993 + ",[" + CStr(FECHATODOJUNTO) + "] as D" + CStr(FECHATODOJUNTO)

            Next
            ' The old table is emptied and detached before the new one is bound.
            dtLimpia = DataGridViewNRdisp.DataSource
            If Not dtLimpia Is Nothing Then dtLimpia.Rows.Clear()
            DataGridViewNRdisp.DataSource = Nothing
            Dim CADENAVALOR As String
            ' The price grid lists, for each room type, bed type and capacity, the highest
            ' unblocked price per night from the start date to the last night. It keeps only
            ' nights where rooms with HAESTADO up to 2 outnumber that type's detail rows on that
            ' date: 5 such rooms with 3 booked leave 2 and the night is shown, while 5 with 5
            ' booked leave 0 and it is dropped. The code adds the capacity to the padded type and
            ' bed, the form the insert loop splits.
            CADENAVALOR = "SELECT  case CAST(HATIPOHABITACION AS varchar)
        when '1' then '0' + '1'
        when '2' then '0' + '2'
        when '3' then '0' + '3'
        when '4' then '0' + '4'
        when '5' then '0' + '5'
        when '6' then '0' + '6'
        when '7' then '0' + '7'
        when '8' then '0' + '8'
        when '9' then '0' + '9'
        else CAST(HATIPOHABITACION AS varchar)
        end + case CAST(HAIDCAMA AS varchar)
        when '1' then '0' + '1'
        when '2' then '0' + '2'
        when '3' then '0' + '3'
        when '4' then '0' + '4'
        when '5' then '0' + '5'
        when '6' then '0' + '6'
        when '7' then '0' + '7'
        when '8' then '0' + '8'
        when '9' then '0' + '9'
        else CAST(HAIDCAMA AS varchar)
        end + CAST(HACAPACIDAD AS varchar) as codigo,CHNOMBRE + ' - ' + TCNOMBRECAMA + ' - Pax ' + CAST(HACAPACIDAD AS varchar)  as Tipo_habitación " + cadena99 + "
        FROM (SELECT CHNOMBRE ,TCNOMBRECAMA ,HACAPACIDAD, FPPRECIO,CONCAT(format(day(FPFECHA),'00'), format(month(FPFECHA),'00'), CAST(year(FPFECHA) AS VARCHAR)) as dia ,HATIPOHABITACION,HAIDCAMA
        FROM FECHASCONPRECIO 
        right join HABITACIONES ha on HANUMEROHAB = FPNUMHABIT  
        right join TIPOHABITACION on CHID = HATIPOHABITACION  
        right join TIPOCAMA on TCID = HAIDCAMA 
        where (FPFECHA >= '" + Mid(DateTimePickerNRININR.Value, 1, 10) + "' and FPFECHA <= '" + CStr(fechafinal3) + "') and FPBLOQUEADA = 0 AND HABLOQUEADA = 0
        " + constrresref2ab3 + constrwc + constr2pregunta + constrsilla + " " + constr2vercruz + " 
        group by TCNOMBRECAMA,HATIPOHABITACION,HAIDCAMA,HACAPACIDAD,FPFECHA,CHNOMBRE,FPPRECIO " + cadfor3 + " " + cadfor + " " + cadfor2 + "
        having (select COUNT (*)  FROM SHERCOGESTIONHOTEL.dbo.HABITACIONES 
  where HAESTADO <= 2 and HACAPACIDAD = ha.HACAPACIDAD and HATIPOHABITACION = ha.HATIPOHABITACION and HAIDCAMA = ha.HAIDCAMA " + cadfree3 + " " + cadfree + " " + cadfree2 + "
  group by HATIPOHABITACION,HAIDCAMA,HACAPACIDAD)
   - isnull((SELECT    COUNT(DRESFECHA)
  FROM SHERCOGESTIONHOTEL.dbo.DETALLERESERVAS
  where   ha.HATIPOHABITACION = DRESTIPOHAB and ha.HAIDCAMA = DRESTIPOCAMA
  and DRESFECHA = FPFECHA
  group by DRESFECHA, DRESTIPOHAB,DRESTIPOCAMA),0)  > 0) AS Origen  
        PIVOT ( max(FPPRECIO) FOR dia IN (" + cadfech + ")) AS Pivotdia  
        order by Tipo_habitación"

            Dim cmdano2 As New SqlClient.SqlCommand(CADENAVALOR, cdb4)
            Dim cmdadaptdispo2 As New SqlClient.SqlDataAdapter(cmdano2)
            Dim tabla2 As New DataTable()

            Try
                cmdadaptdispo2.Fill(tabla2)
            Catch
                MsgBox("NO SE HA PODIDO RECUPERAR LAS HABITACIONES DISPONIBLES POR PRECIO", MsgBoxStyle.Critical)


                Cursor = Cursors.Default
                Exit Sub
            End Try

            ' Columns 0 and 1 stay frozen, and the day columns are coloured below.
            DataGridViewNRdisp.DataSource = tabla2
            DataGridViewNRdisp.Columns.Item(0).Frozen = True
            DataGridViewNRdisp.Columns.Item(1).Frozen = True

            Dim totalcol3ab2 As Integer
            totalcol3ab2 = DataGridViewNRdisp.ColumnCount
            ' Each day column name is decoded back to a date. With Sunday as the first day,
            ' Weekday returns 7 for Saturday and 1 for Sunday, and those columns are coloured in
            ' every row.
            For Num4 = 2 To totalcol3ab2 - 1
                Dim nombreColumna As String

                nombreColumna = DataGridViewNRdisp.Columns.Item(Num4).Name
                Dim fecha As String
                fecha = Mid(nombreColumna, 2, 2) + "/" + Mid(nombreColumna, 4, 2) + "/" +
                                Mid(nombreColumna, 6, 4)
                Dim indice As Integer

                indice = Weekday(fecha, FirstDayOfWeek.Sunday)

                For Each row As DataGridViewRow In DataGridViewNRdisp.Rows
                    Select Case indice

                        Case Is = "7" 'sábado
                            row.Cells(nombreColumna).Style.BackColor = Color.LightSeaGreen
                        Case Is = "1" 'domingo
                            row.Cells(nombreColumna).Style.BackColor = Color.LightSeaGreen

                    End Select

                Next
            Next
            '////////////////////////////////////////////////////////////////////////////////////
            '******************************************************************************
            Dim constranocant As String
            ' The count grid uses the same filters and date range but pivots the free count per
            ' night: rooms with HAESTADO up to 2 minus that type's detail rows. These are the
            ' values the quantity check compares against on the next use of this menu.
            constranocant = "SELECT  case CAST(HATIPOHABITACION AS varchar)
        when '1' then '0' + '1'
        when '2' then '0' + '2'
        when '3' then '0' + '3'
        when '4' then '0' + '4'
        when '5' then '0' + '5'
        when '6' then '0' + '6'
        when '7' then '0' + '7'
        when '8' then '0' + '8'
        when '9' then '0' + '9'
        else CAST(HATIPOHABITACION AS varchar)
        end + case CAST(HAIDCAMA AS varchar)
        when '1' then '0' + '1'
        when '2' then '0' + '2'
        when '3' then '0' + '3'
        when '4' then '0' + '4'
        when '5' then '0' + '5'
        when '6' then '0' + '6'
        when '7' then '0' + '7'
        when '8' then '0' + '8'
        when '9' then '0' + '9'
        else CAST(HAIDCAMA AS varchar)
        end + CAST(HACAPACIDAD AS varchar) as codigo,CHNOMBRE + ' - ' + TCNOMBRECAMA + ' - Pax ' + CAST(HACAPACIDAD AS varchar)  as Tipo_habitación " + cadena99 + "
        FROM (
		 select 
  (select COUNT (*)  FROM SHERCOGESTIONHOTEL.dbo.HABITACIONES 
  where HAESTADO <= 2 and HACAPACIDAD = ha.HACAPACIDAD and HATIPOHABITACION = ha.HATIPOHABITACION and HAIDCAMA = ha.HAIDCAMA " + cadfree3 + " " + cadfree + " " + cadfree2 + "
  group by HATIPOHABITACION,HAIDCAMA,HACAPACIDAD)
   - isnull((SELECT    COUNT(DRESFECHA)
  FROM SHERCOGESTIONHOTEL.dbo.DETALLERESERVAS
  where  ha.HATIPOHABITACION = DRESTIPOHAB and ha.HAIDCAMA = DRESTIPOCAMA
  and DRESFECHA = FPFECHA
  group by DRESFECHA, DRESTIPOHAB,DRESTIPOCAMA),0)
  as total, CHNOMBRE ,TCNOMBRECAMA,HATIPOHABITACION,HAIDCAMA,CONCAT(format(day(FPFECHA),'00'), format(month(FPFECHA),'00'), CAST(year(FPFECHA) AS VARCHAR)) as dia,HACAPACIDAD
  FROM FECHASCONPRECIO 
  inner join SHERCOGESTIONHOTEL.dbo.HABITACIONES ha on HANUMEROHAB = FPNUMHABIT
  inner join TIPOCAMA on HAIDCAMA = TCID
  inner join TIPOHABITACION on HATIPOHABITACION = CHID
  where HAESTADO <= 2 and (FPFECHA >= '" + Mid(DateTimePickerNRININR.Value, 1, 10) + "' and FPFECHA <= '" + CStr(fechafinal3) + "') and FPBLOQUEADA = 0 AND HABLOQUEADA = 0
  " + constrresref2ab3 + constrwc + constr2pregunta + constrsilla + constr2vercruz + "
  group by TCNOMBRECAMA,HATIPOHABITACION,HAIDCAMA,HACAPACIDAD,FPFECHA,CHNOMBRE,FPPRECIO " + cadfor3 + " " + cadfor + " " + cadfor2 + "
  having (select COUNT (*)  FROM SHERCOGESTIONHOTEL.dbo.HABITACIONES 
  where HAESTADO <= 2 and HACAPACIDAD = ha.HACAPACIDAD and HATIPOHABITACION = ha.HATIPOHABITACION and HAIDCAMA = ha.HAIDCAMA " + cadfree3 + " " + cadfree + " " + cadfree2 + "
  group by HATIPOHABITACION,HAIDCAMA,HACAPACIDAD" + cadfor3 + " " + cadfor + " " + cadfor2 + ")
   - isnull((SELECT    COUNT(DRESFECHA)
  FROM SHERCOGESTIONHOTEL.dbo.DETALLERESERVAS
  where   ha.HATIPOHABITACION = DRESTIPOHAB and ha.HAIDCAMA = DRESTIPOCAMA
  and DRESFECHA = FPFECHA
  group by DRESFECHA, DRESTIPOHAB,DRESTIPOCAMA),0)  > 0) AS Origen  
        PIVOT ( max(total) FOR dia IN (" + cadfech + ")) AS Pivotdia  
        order by Tipo_habitación"
            Dim cmdanocant As New SqlClient.SqlCommand(constranocant, cdb4)
            Dim cmdadaptanocant As New SqlClient.SqlDataAdapter(cmdanocant)
            Dim tablaanocant As New DataTable()

            Try
                cmdadaptanocant.Fill(tablaanocant)

            Catch
                MsgBox("NO SE HA PODIDO RECUPERAR LAS HABITACIONES DISPONIBLES POR CANTIDAD", MsgBoxStyle.Critical)

                Cursor = Cursors.Default
                Exit Sub

            End Try

            ' This grid is bound last, so the next quantity check uses counts that include the
            ' rooms just added.
            DataGridViewnrdisp2.DataSource = tablaanocant
            DataGridViewnrdisp2.Columns.Item(0).Frozen = True
            DataGridViewnrdisp2.Columns.Item(1).Frozen = True

            Dim totalcol3ab3 As Integer
            totalcol3ab3 = DataGridViewnrdisp2.ColumnCount
            ' Weekend columns are coloured the same way as in the price grid.
            For Num4 = 2 To totalcol3ab3 - 1
                Dim nombreColumna As String

                nombreColumna = DataGridViewnrdisp2.Columns.Item(Num4).Name
                Dim fecha As String
                fecha = Mid(nombreColumna, 2, 2) + "/" + Mid(nombreColumna, 4, 2) + "/" +
                                Mid(nombreColumna, 6, 4)
                Dim indice As Integer

                indice = Weekday(fecha, FirstDayOfWeek.Sunday)

                For Each row As DataGridViewRow In DataGridViewnrdisp2.Rows
                    Select Case indice

                        Case Is = "7" 'sábado
                            row.Cells(nombreColumna).Style.BackColor = Color.LightSeaGreen
                        Case Is = "1" 'domingo
                            row.Cells(nombreColumna).Style.BackColor = Color.LightSeaGreen

                    End Select

                Next
            Next


            Finally
                ' The connection is closed here on every path once it has been opened.
                cdb4.Close()
            End Try

        End If
    End Sub


End Class
