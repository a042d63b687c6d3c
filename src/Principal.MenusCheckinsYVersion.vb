' Extends the main window with menu handlers that host child forms inside its own content panel,
' and with two timers that talk to the database. Every menu handler follows the same sequence:
' refuse if VerFormAbierto reports the form open, embed a new instance in PanelContenedor, then
' add a caption button to FlowLayoutBotones that brings that instance forward, with a context menu
' that closes it and calls cierrame. The shared fields BotonArriba, menuboton and NomForm are
' overwritten by every handler, but each button keeps pointing at its own form because the lambdas
' capture the handler's local newform. Timerchk imports pending check-ins into the client and
' occupancy tables, and Timer1 compares the running version with the one recorded on the server.
Imports System.Data.SqlClient
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Drawing.Text
Imports iTextSharp.text.pdf

Partial Public Class Principal
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens the supplier form inside the main window. The type name passed to VerFormAbierto is
    ''' the same string later given to the top button's Name, so copies of this handler for other
    ''' forms keep both strings equal.
    ''' </summary>
    Private Sub NuevoProveedorToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NuevoProveedorToolStripMenuItem.Click
        ' The instance is built before the open check; on the already-open branch it is dropped
        ' without ever being shown or added anywhere.
        Dim newform As New nuevoProveedor

        If VerFormAbierto("nuevoProveedor") Then
            MsgBox("Ya esta abierto este formulario", MsgBoxStyle.Information)

        Else

            Cursor = Cursors.WaitCursor

            ' TopLevel must be False before the form goes into PanelContenedor.Controls, since
            ' WinForms throws when a top-level form is added as a child control.
            newform.TopLevel = False
            newform.Dock = DockStyle.Fill
            newform.FormBorderStyle = Windows.Forms.FormBorderStyle.None

            PanelContenedor.Controls.Add(newform)

            newform.Show()
            newform.BringToFront()

            ' The caption is read from the VB default instance of nuevoProveedor, not from
            ' newform.
            NomForm = nuevoProveedor.Text
            BotonArriba = New Button()
            BotonArriba.AutoSize = True


            BotonArriba.Text = NomForm
            BotonArriba.Name = "nuevoProveedor"
            BotonArriba.Parent = FlowLayoutBotones
            BotonArriba.Dock = DockStyle.Left
            BotonArriba.Font = New Font("Comic Sans MS", 12)

            ' Each button gets its own ContextMenuStrip, so closing from one button's menu affects
            ' only the form captured below.
            menuboton = New ContextMenuStrip()
            menuboton.Items.Add("Cerrar formulario")

            BotonArriba.ContextMenuStrip = menuboton

            ' The strip carries the child form's Name, and cierrame receives this strip as its
            ' sender.
            menuboton.Name = newform.Name

            FlowLayoutBotones.Controls.Add(BotonArriba)

            ' The handler is on the strip's Click event rather than on the item. Handlers run in
            ' the order they were added, so the form is closed first and cierrame runs after it.
            AddHandler menuboton.Click, Sub()
                                            newform.Close()
                                        End Sub
            ' Clicking the caption button only raises the form within the panel; it never reopens
            ' a closed one.
            AddHandler BotonArriba.Click, Sub()
                                              newform.BringToFront()
                                          End Sub
            AddHandler menuboton.Click, AddressOf cierrame

            Me.Cursor = Cursors.Default


        End If


    End Sub

    ''' <summary>
    ''' Same embedding sequence as the supplier handler, for VerDisponibilidad; the caption again
    ''' comes from the default instance's Text.
    ''' </summary>
    Private Sub GraficoDeOcupaciónPorMesesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles GraficoDeOcupaciónPorMesesToolStripMenuItem.Click

        Dim newform As New VerDisponibilidad

        If VerFormAbierto("VerDisponibilidad") Then
            MsgBox("Ya esta abierto este formulario", MsgBoxStyle.Information)

        Else

            Cursor = Cursors.WaitCursor


            newform.TopLevel = False
            newform.Dock = DockStyle.Fill
            newform.FormBorderStyle = Windows.Forms.FormBorderStyle.None

            PanelContenedor.Controls.Add(newform)

            newform.Show()
            newform.BringToFront()

            NomForm = VerDisponibilidad.Text
            BotonArriba = New Button()
            BotonArriba.AutoSize = True


            BotonArriba.Text = NomForm
            BotonArriba.Name = "VerDisponibilidad"
            BotonArriba.Parent = FlowLayoutBotones
            BotonArriba.Dock = DockStyle.Left
            BotonArriba.Font = New Font("Comic Sans MS", 12)

            menuboton = New ContextMenuStrip()
            menuboton.Items.Add("Cerrar formulario")

            BotonArriba.ContextMenuStrip = menuboton

            menuboton.Name = newform.Name

            FlowLayoutBotones.Controls.Add(BotonArriba)

            AddHandler menuboton.Click, Sub()
                                            newform.Close()
                                        End Sub
            AddHandler BotonArriba.Click, Sub()
                                              newform.BringToFront()
                                          End Sub
            AddHandler menuboton.Click, AddressOf cierrame

            Me.Cursor = Cursors.Default

        End If



    End Sub

    ''' <summary>
    ''' Same embedding sequence, opening ControlReservas with its own caption button and close menu.
    ''' </summary>
    Private Sub ControlAccionesReservasRestauranteToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ControlAccionesReservasRestauranteToolStripMenuItem.Click

        Dim newform As New ControlReservas

        If VerFormAbierto("ControlReservas") Then
            MsgBox("Ya esta abierto este formulario", MsgBoxStyle.Information)

        Else

            Cursor = Cursors.WaitCursor

            newform.TopLevel = False
            newform.Dock = DockStyle.Fill
            newform.FormBorderStyle = Windows.Forms.FormBorderStyle.None

            PanelContenedor.Controls.Add(newform)

            newform.Show()
            newform.BringToFront()

            NomForm = ControlReservas.Text
            BotonArriba = New Button()
            BotonArriba.AutoSize = True


            BotonArriba.Text = NomForm
            BotonArriba.Name = "ControlReservas"
            BotonArriba.Parent = FlowLayoutBotones
            BotonArriba.Dock = DockStyle.Left
            BotonArriba.Font = New Font("Comic Sans MS", 12)

            menuboton = New ContextMenuStrip()
            menuboton.Items.Add("Cerrar formulario")

            BotonArriba.ContextMenuStrip = menuboton

            menuboton.Name = newform.Name

            FlowLayoutBotones.Controls.Add(BotonArriba)

            AddHandler menuboton.Click, Sub()
                                            newform.Close()
                                        End Sub
            AddHandler BotonArriba.Click, Sub()
                                              newform.BringToFront()
                                          End Sub
            AddHandler menuboton.Click, AddressOf cierrame

            Me.Cursor = Cursors.Default

        End If

    End Sub

    ''' <summary>
    ''' Despite the handler's name, this one opens ControlReservasHabit, with the same check,
    ''' embedding and caption button as the others.
    ''' </summary>
    Private Sub ControlAccionesReservasRestauranteToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ControlAccionesReservasRestauranteToolStripMenuItem1.Click

        Dim newform As New ControlReservasHabit

        If VerFormAbierto("ControlReservasHabit") Then
            MsgBox("Ya esta abierto este formulario", MsgBoxStyle.Information)

        Else

            Cursor = Cursors.WaitCursor

            newform.TopLevel = False
            newform.Dock = DockStyle.Fill
            newform.FormBorderStyle = Windows.Forms.FormBorderStyle.None

            PanelContenedor.Controls.Add(newform)

            newform.Show()
            newform.BringToFront()

            NomForm = ControlReservasHabit.Text
            BotonArriba = New Button()
            BotonArriba.AutoSize = True


            BotonArriba.Text = NomForm
            BotonArriba.Name = "ControlReservasHabit"
            BotonArriba.Parent = FlowLayoutBotones
            BotonArriba.Dock = DockStyle.Left
            BotonArriba.Font = New Font("Comic Sans MS", 12)

            menuboton = New ContextMenuStrip()
            menuboton.Items.Add("Cerrar formulario")

            BotonArriba.ContextMenuStrip = menuboton

            menuboton.Name = newform.Name

            FlowLayoutBotones.Controls.Add(BotonArriba)

            AddHandler menuboton.Click, Sub()
                                            newform.Close()
                                        End Sub
            AddHandler BotonArriba.Click, Sub()
                                              newform.BringToFront()
                                          End Sub
            AddHandler menuboton.Click, AddressOf cierrame

            Me.Cursor = Cursors.Default

        End If


    End Sub

    ''' <summary>
    ''' Same embedding sequence, for ListadoPuerta.
    ''' </summary>
    Private Sub ListadoPuertaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ListadoPuertaToolStripMenuItem.Click

        Dim newform As New ListadoPuerta

        If VerFormAbierto("ListadoPuerta") Then
            MsgBox("Ya esta abierto este formulario", MsgBoxStyle.Information)

        Else
            Cursor = Cursors.WaitCursor

            newform.TopLevel = False
            newform.Dock = DockStyle.Fill
            newform.FormBorderStyle = Windows.Forms.FormBorderStyle.None

            PanelContenedor.Controls.Add(newform)

            newform.Show()
            newform.BringToFront()

            NomForm = ListadoPuerta.Text
            BotonArriba = New Button()
            BotonArriba.AutoSize = True


            BotonArriba.Text = NomForm
            BotonArriba.Name = "ListadoPuerta"
            BotonArriba.Parent = FlowLayoutBotones
            BotonArriba.Dock = DockStyle.Left
            BotonArriba.Font = New Font("Comic Sans MS", 12)

            menuboton = New ContextMenuStrip()
            menuboton.Items.Add("Cerrar formulario")

            BotonArriba.ContextMenuStrip = menuboton

            menuboton.Name = newform.Name

            FlowLayoutBotones.Controls.Add(BotonArriba)

            AddHandler menuboton.Click, Sub()
                                            newform.Close()
                                        End Sub
            AddHandler BotonArriba.Click, Sub()
                                              newform.BringToFront()
                                          End Sub
            AddHandler menuboton.Click, AddressOf cierrame

            Me.Cursor = Cursors.Default

        End If

    End Sub
    ''' <summary>
    ''' Each tick reads the check-ins still pending for employee 7. For each one it finds or creates
    ''' the client by DNI, adds an occupancy row when the client has none, and marks the check-in
    ''' validated. All commands share one connection.
    ''' </summary>
    Private Sub Timerchk_Tick(sender As Object, e As EventArgs) Handles Timerchk.Tick

        Dim conn As New SqlConnection(CadenaConexionPrivaviaH)
        ' An open failure is swallowed here; the state check below turns it into a message and
        ' ends the tick.
        Try
            conn.Open()
        Catch ex As Exception
        End Try
        If conn.State = ConnectionState.Open Then
        Else
            MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' Only rows with CHVALIDADO = 0 and CHEMPLEADO = 7 are picked up. Because each processed
        ' row is set to 1 at the end of the loop, it is not read again on later ticks.
        Dim comando As SqlCommand = New SqlCommand("SELECT CHID,CHNOMBRE,CHAPELLIDO1,CHAPELLIDO2,CHDNI,CHTELEFONOMOVIL,CHEMAIL,CHOBSERVACION,CHFECHANACIMIENTO,CHTIPODOC
        ,CHFECHAEXPEDICION,CHFECHACHECK,CHVALIDADO,CHRESERVA,CHHABITACION,CHHUESPED,CHSEXO,CHPAIS,CHCP,CHMUNICIPIO,CHPROVINCIA,CHDIRECCION
        FROM SHERCOGESTIONHOTEL.dbo.CHECKIN where CHVALIDADO = 0 and CHEMPLEADO = 7", conn)
        Dim adaptador As SqlDataAdapter = New SqlDataAdapter(comando)
        Dim detalle As DataTable = New DataTable()
        ' CommandTimeout is in seconds, so each query here may run up to 100 seconds before Fill
        ' throws.
        comando.CommandTimeout = 100
        Try
            adaptador.Fill(detalle)
        Catch ex As Exception
            MsgBox("No se ha podido ver los datos de detalle de la reserva" + vbLf + ex.Message, MsgBoxStyle.Critical)
            Cursor = Cursors.Default

            Exit Sub
        End Try

        If detalle.Rows.Count > 0 Then

            ' Rows are handled one at a time in the order returned. Any failure below exits the
            ' whole tick: rows already handled stay validated, and the failing row and those after
            ' it stay pending for the next tick.
            For i = 0 To detalle.Rows.Count - 1

            ' Each pending row's own reservation supplies the group and dates used for it.
            Dim cn As SqlCommand = New SqlCommand("select * from reservas where resid = @resid", conn)
            cn.Parameters.AddWithValue("@resid", Convert.ToString(detalle.Rows(i)("CHRESERVA")))
            Dim da As SqlDataAdapter = New SqlDataAdapter(cn)
            Dim dt As DataTable = New DataTable
            cn.CommandTimeout = 100
            Try
                da.Fill(dt)
            Catch ex As Exception
                MsgBox("No se ha podido comprobar el nuevo cliente" + vbLf + ex.Message, MsgBoxStyle.Critical)
                Cursor = Cursors.Default

                Exit Sub
            End Try
            ' A check-in whose reservation is not there is skipped and stays pending, so the others
            ' are still imported.
            If dt.Rows.Count = 0 Then Continue For
            ' Only the first reservation row is used. The dates become text in the current culture
            ' and are parsed back by DateDiff further down.
            Dim gruporeserva As String = Convert.ToString(dt.Rows(0)("resgrupo"))
            Dim RESFECHAINI As String = Convert.ToString(dt.Rows(0)("RESFECHAINI"))
            Dim RESFECHAfin As String = Convert.ToString(dt.Rows(0)("RESFECHAfin"))

                ' The DNI is the only key used to match a check-in guest to an existing client.
                Dim CN3 As SqlCommand = New SqlCommand("select * from clientes where usdni = @dni", conn)
                CN3.Parameters.AddWithValue("@dni", Convert.ToString(detalle.Rows(i)("CHDNI")))
                Dim DA3 As SqlDataAdapter = New SqlDataAdapter(CN3)
                Dim DT3 As DataTable = New DataTable
                CN3.CommandTimeout = 100
                Try
                    DA3.Fill(DT3)
                Catch ex As Exception
                    MsgBox("No se ha podido comprobar el nuevo cliente" + vbLf + ex.Message, MsgBoxStyle.Critical)
                    Cursor = Cursors.Default

                    Exit Sub
                End Try
                ' A client is inserted only when no row has this DNI. USESHUESPED is fixed at 1,
                ' and USGRUPO comes from the reservation, not from the check-in.
                If DT3.Rows.Count = 0 Then
                    Dim CN1 As SqlCommand = New SqlCommand("insert into clientes (USNOMBRE,USAPELLIDO1,USAPELLIDO2,USDNI,USTELEFONOMOVIL,USEMAIL,USOBSERVACION,USGRUPO,USTIPODOC,
                    USSEXO,USPAIS,USFECHANACIMIENTO,USFECHAEXPEDICION,USCP,USMUNICIPIO,USPROVINCIA,USDIRECCION,USESHUESPED)
                    values (@nombre,@apellido1,
                    @apellido2,@dni,
                    @telefonomovil,@email,
                    @observacion,@grupo,
                    @tipodoc,@sexo
                    ,@pais,@fechanacimiento
                    ,@fechaexpedicion,@cp
                    ,@municipio,@provincia
                    ,@direccion,1)", conn)
                    ' Text columns go through Convert.ToString, which turns a DBNull into an empty
                    ' string. The two date columns further down are passed as raw values, so a
                    ' missing date reaches the server as NULL.
                    CN1.Parameters.AddWithValue("@nombre", Convert.ToString(detalle.Rows(i)("CHNOMBRE")))
                    CN1.Parameters.AddWithValue("@apellido1", Convert.ToString(detalle.Rows(i)("CHAPELLIDO1")))
                    CN1.Parameters.AddWithValue("@apellido2", Convert.ToString(detalle.Rows(i)("CHAPELLIDO2")))
                    CN1.Parameters.AddWithValue("@dni", Convert.ToString(detalle.Rows(i)("CHDNI")))
                    CN1.Parameters.AddWithValue("@telefonomovil", Convert.ToString(detalle.Rows(i)("CHTELEFONOMOVIL")))
                    CN1.Parameters.AddWithValue("@email", Convert.ToString(detalle.Rows(i)("CHEMAIL")))
                    CN1.Parameters.AddWithValue("@observacion", Convert.ToString(detalle.Rows(i)("CHOBSERVACION")))
                    CN1.Parameters.AddWithValue("@grupo", gruporeserva)
                    CN1.Parameters.AddWithValue("@tipodoc", Convert.ToString(detalle.Rows(i)("CHTIPODOC")))
                    CN1.Parameters.AddWithValue("@sexo", Convert.ToString(detalle.Rows(i)("CHSEXO")))
                    CN1.Parameters.AddWithValue("@pais", Convert.ToString(detalle.Rows(i)("CHPAIS")))
                    CN1.Parameters.AddWithValue("@fechanacimiento", detalle.Rows(i)("CHFECHANACIMIENTO"))
                    CN1.Parameters.AddWithValue("@fechaexpedicion", detalle.Rows(i)("CHFECHAEXPEDICION"))
                    CN1.Parameters.AddWithValue("@cp", Convert.ToString(detalle.Rows(i)("CHCP")))
                    CN1.Parameters.AddWithValue("@municipio", Convert.ToString(detalle.Rows(i)("CHMUNICIPIO")))
                    CN1.Parameters.AddWithValue("@provincia", Convert.ToString(detalle.Rows(i)("CHPROVINCIA")))
                    CN1.Parameters.AddWithValue("@direccion", Convert.ToString(detalle.Rows(i)("CHDIRECCION")))
                    Dim DA1 As SqlDataAdapter = New SqlDataAdapter(CN1)
                    Dim DT1 As DataTable = New DataTable()
                    CN1.CommandTimeout = 100
                    Try
                        ' Fill runs the INSERT. No result set comes back, so DT1 stays empty and
                        ' serves only to execute the command.
                        DA1.Fill(DT1)
                    Catch ex As Exception
                        MsgBox("No se ha podido añadir el nuevo cliente" + vbLf + ex.Message, MsgBoxStyle.Critical)
                        Cursor = Cursors.Default
                        Exit Sub
                    End Try
                End If

                ' Queried again after the possible insert so that a newly created client's usid
                ' can be read as well.
                Dim CN2 As SqlCommand = New SqlCommand("select * from clientes where usdni = @dni", conn)
                CN2.Parameters.AddWithValue("@dni", Convert.ToString(detalle.Rows(i)("CHDNI")))
                Dim DA2 As SqlDataAdapter = New SqlDataAdapter(CN2)
                Dim DT2 As DataTable = New DataTable
                CN2.CommandTimeout = 100
                Try
                    DA2.Fill(DT2)

                Catch ex As Exception
                    MsgBox("No se ha podido comprobar el nuevo cliente" + vbLf + ex.Message, MsgBoxStyle.Critical)
                    Cursor = Cursors.Default

                    Exit Sub
                End Try
                ' With several clients sharing one DNI, the first row returned is the one whose
                ' usid is used.
                Dim huesped As String = Convert.ToString(DT2.Rows(0)("usid"))


                ' The check covers any occupancy row for this client, whatever the reservation, so
                ' a client who already has one gets no new row here.
                Dim CN4 As SqlCommand = New SqlCommand("select * from DETALLEOCUPACION where DOIDCLIENTE = @idcliente", conn)
                CN4.Parameters.AddWithValue("@idcliente", huesped)
                Dim DA4 As SqlDataAdapter = New SqlDataAdapter(CN4)
                Dim DT4 As DataTable = New DataTable
                CN4.CommandTimeout = 100
                Try
                    DA4.Fill(DT4)

                Catch ex As Exception
                    MsgBox("No se ha podido comprobar si el cliente esta en detalle de ocupacion" + vbLf + ex.Message, MsgBoxStyle.Critical)
                    Cursor = Cursors.Default

                    Exit Sub
                End Try
                ' An occupancy row is added only when exactly one client has this DNI and that
                ' client has no occupancy yet. In every other case the check-in is still marked
                ' validated below without one.
                If DT2.Rows.Count = 1 And DT4.Rows.Count = 0 Then


                    ' Under the condition above this lookup returns the same single usid already
                    ' held in huesped.
                    Dim cn5 As SqlCommand = New SqlCommand("SELECT usid FROM clientes WHERE usdni = @dni", conn)
                    cn5.Parameters.AddWithValue("@dni", Convert.ToString(detalle.Rows(i)("CHDNI")))
                    Dim da5 As SqlDataAdapter = New SqlDataAdapter(cn5)
                    Dim dt5 As DataTable = New DataTable
                    cn5.CommandTimeout = 100

                    Try
                        da5.Fill(dt5)
                    Catch ex As Exception
                        MsgBox("No se ha podido verificar el nuevo nº de huesped" + vbLf + ex.Message, MsgBoxStyle.Critical)
                        Cursor = Cursors.Default

                        Exit Sub
                    End Try


                    Dim idCliente As String = Convert.ToString(dt5.Rows(0)("usid"))

                    Dim dias As Long
                    ' The start and end dates are parsed and compared as calendar days; for
                    ' example, a stay from the 10th to the 13th of the same month gives dias = 3.
                    dias = DateDiff("d", RESFECHAINI, RESFECHAfin)


                    ' DOEMPLEADO is fixed at 7, the same employee the pending check-ins were
                    ' filtered by.
                    Dim CN6 As SqlCommand = New SqlCommand("insert into DETALLEOCUPACION (DOIDCLIENTE,DONUMHABIACION,DOIDRESERVA,DOFECHA,DODIAS,DOEMPLEADO,DOFECHAEMP)
                        values (@idcliente,@habitacion,@reserva,
                        @fecha,@dias,7,@fechaemp)", conn)
                    CN6.Parameters.AddWithValue("@idcliente", idCliente)
                    CN6.Parameters.AddWithValue("@habitacion", Convert.ToString(detalle.Rows(i)("CHHABITACION")))
                    CN6.Parameters.AddWithValue("@reserva", Convert.ToString(detalle.Rows(i)("CHRESERVA")))
                    ' The reservation start is passed as the stored value rather than the string
                    ' copy, so it keeps its date type.
                    CN6.Parameters.AddWithValue("@fecha", dt.Rows(0)("RESFECHAINI"))
                    ' The day count is sent as text, and the server converts it to the column's
                    ' type.
                    CN6.Parameters.AddWithValue("@dias", CStr(dias))
                    ' Both dates go as dates, not as text in the current culture, so the server
                    ' reads them the same under any culture.
                    CN6.Parameters.AddWithValue("@fechaemp", Date.Now)
                    Dim DA6 As SqlDataAdapter = New SqlDataAdapter(CN6)
                    Dim detalle2 As DataTable = New DataTable()
                    CN6.CommandTimeout = 100
                    Try
                        DA6.Fill(detalle2)
                    Catch ex As Exception
                        MsgBox("No se ha podido asignar la habitación" + vbLf + ex.Message, MsgBoxStyle.Critical)
                        Cursor = Cursors.Default

                        Exit Sub
                    End Try

                End If

                ' Runs for every row that gets this far, whether or not an occupancy row was just
                ' inserted, which removes the check-in from the pending set.
                Dim CN22 As SqlCommand = New SqlCommand("UPDATE CHECKIN SET CHVALIDADO = 1 WHERE CHID = @chid", conn)
                CN22.Parameters.AddWithValue("@chid", Convert.ToString(detalle.Rows(i)("CHID")))
                Dim DA22 As SqlDataAdapter = New SqlDataAdapter(CN22)
                Dim DT22 As DataTable = New DataTable
                CN22.CommandTimeout = 100
                Try
                    ' As with the inserts, Fill only executes the UPDATE; DT22 receives no rows.
                    DA22.Fill(DT22)

                Catch ex As Exception
                    MsgBox("No se ha podido ACTUALIZAR EL CHECK-IN" + vbLf + ex.Message, MsgBoxStyle.Critical)
                    Cursor = Cursors.Default

                    Exit Sub
                End Try
            Next
        End If

        conn.Close()
    End Sub

    ''' <summary>
    ''' Checks once per tick, until a warning has been shown, whether the running version matches
    ''' the one recorded for platform 4 and app 7.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick

        ' avisado acts as a one-shot flag: once it is 1, later ticks do nothing, so the warning
        ' appears at most once per run.
        If avisado = 0 Then
            Dim cn As SqlConnection = New SqlConnection(CadenaConexionPrivaviaH)
            Try
                cn.Open()
            Catch ex As Exception
            End Try
            If cn.State = ConnectionState.Open Then
            Else
                ' 16 is the numeric value of MsgBoxStyle.Critical. Since avisado is untouched
                ' here, a lost connection is reported again on every tick.
                MsgBox("No se ha podido conectar al servidor", 16)
                Exit Sub
            End If

            Dim versionsHactual As SqlCommand = New SqlCommand("select VERVERSION,VERREVISION from [PRIVAVIA].[dbo].[VERSIONAPP] 
            where VERPLATAFORMA = '4' and verapp = '7'", cn)
            Dim detalle As DataTable = New DataTable()
            Dim adaptador As SqlDataAdapter = New SqlDataAdapter(versionsHactual)
            Try
                adaptador.Fill(detalle)
            Catch ex As Exception
                MsgBox("No se ha podido conectar al servidor para ver la versión", 16)
                Cursor = Cursors.Default
                Exit Sub
            End Try
            Dim zVersion As String
            ' Only the first matching row is read. Both values are compared as text, so they must
            ' match character for character.
            zVersion = Convert.ToString(detalle.Rows(0)("VERVERSION"))
            Dim zRevision As String
            zRevision = Convert.ToString(detalle.Rows(0)("VERREVISION"))
            ' Either part differing triggers the warning; for example, server version 3 and
            ' revision 2 against local 3 and 1 differ in revision. Users with Nivelacceso 10 are
            ' never warned, so for them avisado stays 0 and the query repeats every tick.
            If (zVersion <> VERSIONsghtv Or zRevision <> VERSIONsghtr) And Nivelacceso <> 10 Then
                MsgBox("Versión demasiado antigua, cierre la aplicación y vuélvala a abrir para que se actualice", 16)
                Cursor = Cursors.Default

                ' Setting the flag here is the only thing that stops later ticks from querying the
                ' server again.
                avisado = 1

            End If
            cn.Close()
        End If


    End Sub
End Class
