Imports System.Reflection

''' <summary>
''' Gestión de reservas on reservations saved through Nueva reserva, each test on its own nights
''' of April 2048. Rooms and guests are put in as Asignar huéspedes and the room plan leave them.
''' </summary>
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class GestionReservasTests

    ''' <summary>
    ''' Runs before every test, so each one starts from the data Preparar sets up and then adds its
    ''' own reservation on its own April 2048 nights.
    ''' </summary>
    <SetUp>
    Public Sub Datos()
        Preparar()
    End Sub

    <TearDown>
    Public Sub Cerrar()
        ' Runs after every test, including one whose assertions failed, so whatever CerrarTodo
        ' closes is closed before the next test starts.
        CerrarTodo()
    End Sub

    ''' <summary>The reservations of the name, as the user looks for them: clear the filters, type the name, refresh.</summary>
    Private Shared Function Buscar(nombre As String) As GestionReservas
        ' Responder is called before the form is shown and the buttons are pressed, just as the
        ' tests call it before any step that raises a message.
        Responder()
        Dim gestion As New GestionReservas()
        gestion.Show()
        ' Button1 is pressed before the name is typed, so the name in TextBoxNomBus is the one the
        ' PictureBoxgract refresh searches with.
        Pulsar(gestion.Button1)
        gestion.TextBoxNomBus.Text = nombre
        Pulsar(gestion.PictureBoxgract)
        ' Selecting the first row gives the buttons that act on the selected reservation something
        ' to work on. With no rows the selection is skipped, so Rows(0) is never read on an empty
        ' grid.
        If gestion.DataGridViewgrreservas.Rows.Count > 0 Then gestion.DataGridViewgrreservas.Rows(0).Selected = True
        Return gestion
    End Function

    ''' <summary>Gives the reservation's lines of a room type their room and puts the guests in it.</summary>
    Private Shared Sub Alojar(reserva As Integer, tipo As Integer, habitacion As String, ParamArray huespedes() As String)
        ' Every detail line of that room type gets the same room number. If the reservation has no
        ' line of that type, nothing is updated, but the guests below are still inserted.
        Tabla("update DETALLERESERVAS set DRESHABITACION = @p0 where DRESIDRESERVA = @p1 and DRESTIPOHAB = @p2", habitacion, reserva, tipo)
        For Each h In huespedes
            ' Each guest becomes a CLIENTES row tied to the reservation, and SCOPE_IDENTITY
            ' returns its new id. The DNI is built from the length of the name: "BERTA" gives
            ' "51515151X" and "CARLOS" gives "61515151X", so names of the same length share a DNI.
            Dim cliente = Valor("insert into CLIENTES (USNOMBRE,USAPELLIDO1,USAPELLIDO2,USDNI,USRESERVA) values (@p0,'QUINCE','HUESPED',@p1,@p2); select SCOPE_IDENTITY()", h, h.Length & "1515151X", reserva)
            ' The occupancy row takes its date from the reservation's RESFECHAINI and is marked
            ' not checked out ('N'). @p2 serves both as the stored reservation and as the lookup
            ' key.
            Tabla("insert into DETALLEOCUPACION (DOIDCLIENTE,DONUMHABIACION,DOIDRESERVA,DOFECHA,DOCHECKOUT) select @p0,@p1,@p2,RESFECHAINI,'N' from RESERVAS where RESID = @p2", cliente, habitacion, reserva)
        Next
    End Sub

    ''' <summary>A click (or double click) on a row header, which Mono's grid leaves to the program's message filter.</summary>
    Private Shared Sub Cabecera(rejilla As DataGridView, fila As Integer, Optional doble As Boolean = False)
        ' Only the given row is left selected before the handler runs, as a real click on that
        ' header would leave it.
        rejilla.ClearSelection()
        rejilla.Rows(fila).Selected = True
        ' Reflection calls the protected OnRowHeaderMouseClick or OnRowHeaderMouseDoubleClick of
        ' DataGridView, which raise the events the form handles. Column index -1 marks the row
        ' header, and the click count is 2 for a double click and 1 otherwise.
        GetType(DataGridView).GetMethod(If(doble, "OnRowHeaderMouseDoubleClick", "OnRowHeaderMouseClick"), BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(rejilla,
            {New DataGridViewCellMouseEventArgs(-1, fila, 0, 0, New MouseEventArgs(MouseButtons.Left, If(doble, 2, 1), 0, 0, 0))})
    End Sub

    ''' <summary>
    ''' Turns each row into one string of the named columns, trimmed and joined with "|".
    ''' Convert.ToString turns a null or DBNull cell into an empty string, which gives the empty
    ''' field in "N|1511||Estudio prueba".
    ''' </summary>
    Private Shared Function Celdas(rejilla As DataGridView, ParamArray columnas() As String) As String()
        Return rejilla.Rows.Cast(Of DataGridViewRow).Select(Function(r) String.Join("|", columnas.Select(Function(c) Convert.ToString(r.Cells(c).Value).Trim()))).ToArray()
    End Function

    <Test>
    Public Sub BuscaPorNombreYFechaYMarcaLoPagado()
        Dim reserva = Guardada(#4/2/2048#, #4/5/2048#, "Ana")
        Dim gestion = Buscar("ANA QUINCE")
        ' The expected row shows the name in capitals with the surname QUINCE, the stay's start
        ' date, 3 people booked and 3 real, the board type, RESPAGADO "N" and the payment method.
        Assert.That(Celdas(gestion.DataGridViewgrreservas, "RESID", "nombre", "RESFECHAINI", "RESPAX", "DRESPAXREAL", "TCONOMBRE", "RESPAGADO", "pago"),
                    [Is].EqualTo({reserva & "|ANA QUINCE|02/04/2048 0:00:00|3|3|Alojamiento y desayuno (AD)|N|Pago con tarjeta"}), Todo())

        ' One extra charged and the others not leaves it unpaid.
        Tabla("update EXTRASRESERVA set ARPREFACTURADA = 3 where ARID = (select min(ARID) from EXTRASRESERVA where ARRESERVA = @p0)", reserva)
        Pulsar(gestion.Button1)
        ' 04/04/2048 falls inside the stay of 2 to 5 April, so the search by that date finds the
        ' reservation. RESPAGADO is read from the database after the refresh because it is the
        ' search that updates it.
        gestion.MaskedTextBoxCont.Text = "04/04/2048"
        Pulsar(gestion.PictureBoxgract)
        Assert.That(Valor("select RESPAGADO from RESERVAS where RESID = @p0", reserva), [Is].EqualTo("N"))

        ' Everything charged (the stay's extras prefactured) marks it paid on the next search.
        Tabla("update EXTRASRESERVA set ARPREFACTURADA = 3 where ARRESERVA = @p0", reserva)
        Pulsar(gestion.Button1)
        gestion.MaskedTextBoxCont.Text = "04/04/2048"
        Pulsar(gestion.PictureBoxgract)
        ' The reservation is still listed once it is marked paid, so the paid state does not hide
        ' it from the date search.
        Assert.That(Celdas(gestion.DataGridViewgrreservas, "RESID"), Has.Member(CStr(reserva)))
        Assert.That(Valor("select RESPAGADO from RESERVAS where RESID = @p0", reserva), [Is].EqualTo("S"))
    End Sub

    <Test>
    Public Sub MuestraLasHabitacionesYLosHuespedesYEntregaLaLlave()
        Dim reserva = Guardada(#4/6/2048#, #4/8/2048#, "Berta")
        ' Types 15 and 16 get rooms 1501 and 1511, but only 1501 gets guests. The detail grid
        ' therefore shows two rows for 1501 and one row with no name for 1511.
        Alojar(reserva, 15, "1501", "BERTA", "CARLOS")
        Alojar(reserva, 16, "1511")
        ' Both rooms start at state 1. Further down, state 3 blocks the key as a dirty room, and
        ' handing the key over moves 1501 to state 2.
        Tabla("update HABITACIONES set HAESTADO = 1 where HANUMEROHAB in ('1501','1511')")
        Dim gestion = Buscar("BERTA QUINCE")
        ' A click on the reservation's row header fills DataGridViewgrdetalle and the labels for
        ' that reservation.
        Cabecera(gestion.DataGridViewgrreservas, 0)
        Dim detalle = gestion.DataGridViewgrdetalle
        Assert.That(Celdas(detalle, "DRESLLAVEENTREGADA", "DONUMHABIACION", "nombre", "CHNOMBRE"),
                    [Is].EqualTo({"N|1501|BERTA QUINCE HUESPED|Suite prueba", "N|1501|CARLOS QUINCE HUESPED|Suite prueba", "N|1511||Estudio prueba"}), Todo())
        ' 3 is the number of detail rows: the two guests in 1501 plus the empty line of 1511.
        Assert.That(gestion.Labeldrtotal.Text, [Is].EqualTo("3"))
        Assert.That(gestion.Labelresob.Text, [Is].EqualTo(CStr(reserva)))

        Responder()
        ' Row 2 is room 1511, which has no guest, so the key is refused.
        Cabecera(detalle, 2, True)
        Assert.That(Todo(), Does.Contain("No se puede entrgar llaves si no hay huesped"))
        ' With 1501 at state 3 the handover is refused as a dirty room. Once it is set back to 1,
        ' the next try goes through.
        Tabla("update HABITACIONES set HAESTADO = 3 where HANUMEROHAB = '1501'")
        Responder()
        Cabecera(detalle, 0, True)
        Assert.That(Todo(), Does.Contain("la habitación esta sucia"))
        Tabla("update HABITACIONES set HAESTADO = 1 where HANUMEROHAB = '1501'")
        Responder()
        Cabecera(detalle, 0, True)
        Assert.That(Todo(), Does.Contain("Acuerdate de dar el pase de puerta"))
        ' One double click on the first guest row turns both 1501 rows to S, since both guests
        ' share that room's DETALLERESERVAS line. The 1511 row stays N.
        Assert.That(Celdas(detalle, "DRESLLAVEENTREGADA", "DONUMHABIACION"), [Is].EqualTo({"S|1501", "S|1501", "N|1511"}))
        Assert.That(Valor("select HAESTADO from HABITACIONES where HANUMEROHAB = '1501'"), [Is].EqualTo(2))
        ' Handing over the key writes exactly one TRAZAS entry with action 13 for the reservation.
        Assert.That(Valor("select count(*) from TRAZAS where TZRESERVA = @p0 and TZIDACCION = 13", reserva), [Is].EqualTo(1))

        ' A second double click takes the key back.
        Cabecera(detalle, 1, True)
        ' Row 1 (CARLOS, 1501) already has the key, so the double click takes it back. After that,
        ' no line of the reservation is marked S and the room returns to state 1.
        Assert.That(Valor("select count(*) from DETALLERESERVAS where DRESIDRESERVA = @p0 and DRESLLAVEENTREGADA = 'S'", reserva), [Is].EqualTo(0))
        Assert.That(Valor("select HAESTADO from HABITACIONES where HANUMEROHAB = '1501'"), [Is].EqualTo(1))
    End Sub

    <Test>
    Public Sub CancelaLaReservaConSuMotivo()
        Dim reserva = Guardada(#4/9/2048#, #4/11/2048#, "Celia")
        Dim gestion = Buscar("CELIA QUINCE")
        ' Yes confirms the cancellation, and "no" is given as the reason. That reason is refused
        ' and RESESTADO stays 0.
        Responder(MsgBoxResult.Yes, "no")
        Pulsar(gestion.PictureBoxgreli)
        Assert.That(Todo(), Does.Contain("No has puesto el porqué"))
        Assert.That(Valor("select RESESTADO from RESERVAS where RESID = @p0", reserva), [Is].EqualTo(0))

        Responder(MsgBoxResult.Yes, "El cliente no viene")
        Pulsar(gestion.PictureBoxgreli)
        Assert.That(Todo(), Does.Contain("Reserva eliminada con éxito"))
        ' With a real reason, RESESTADO becomes 1 and the reason is kept in RESOBSCANCEL. The
        ' reservation's detail lines and extras are deleted, and one TRAZAS entry with action 4 is
        ' written.
        Assert.That(Tabla("select RESESTADO,RESOBSCANCEL from RESERVAS where RESID = @p0", reserva).Rows(0).ItemArray, [Is].EqualTo(New Object() {1, "El cliente no viene"}))
        Assert.That(Valor("select count(*) from DETALLERESERVAS where DRESIDRESERVA = @p0", reserva), [Is].EqualTo(0))
        Assert.That(Valor("select count(*) from EXTRASRESERVA where ARRESERVA = @p0", reserva), [Is].EqualTo(0))
        Assert.That(Valor("select count(*) from TRAZAS where TZRESERVA = @p0 and TZIDACCION = 4", reserva), [Is].EqualTo(1))

        ' The box is ticked before Button1, and the search still finds the cancelled reservation,
        ' so clearing the filters leaves this box as it was set.
        gestion.CheckBoxcdinvitaccancel.Checked = True
        Pulsar(gestion.Button1)
        gestion.TextBoxNomBus.Text = "CELIA QUINCE"
        Pulsar(gestion.PictureBoxgract)
        Assert.That(Celdas(gestion.DataGridViewgrreservas, "RESID"), [Is].EqualTo({CStr(reserva)}), Todo())
    End Sub

    <Test>
    Public Sub ListaLasNochesQueAunNoTienenHabitacion()
        Dim reserva = Guardada(#4/12/2048#, #4/14/2048#, "Diana")
        ' Only the type 16 line gets a room (1512), which leaves the type 15 line without one.
        Alojar(reserva, 16, "1512")
        Dim gestion = Buscar("DIANA QUINCE")
        gestion.DateTimePickersinasig.Value = #4/13/2048#
        Pulsar(gestion.PictureBox6)
        ' 13 April is a night of the stay. The "reserva|" prefix keeps only this reservation's
        ' rows out of whatever else is unassigned that night, and just the Suite line is expected.
        Assert.That(Celdas(gestion.DataGridViewsinaigth, "Reserva", "Tipo").Where(Function(f) f.StartsWith(reserva & "|")),
                    [Is].EqualTo({reserva & "|Suite prueba-Cama doble prueba"}), Todo())
    End Sub

    <Test>
    Public Sub PreparaOtraReservaParaElMismoClienteYSusHuespedes()
        Dim reserva = Guardada(#4/15/2048#, #4/17/2048#, "Elena")
        Alojar(reserva, 15, "1502", "ELENA", "FELIX")
        Dim gestion = Buscar("ELENA QUINCE")
        ' Yes accepts copying the client and the guests, which the message says are loaded the
        ' next time Nueva reserva opens.
        Responder(MsgBoxResult.Yes)
        Pulsar(gestion.PictureBox8)
        Assert.That(Todo(), Does.Contain("La proxima vez que abras nueva reserva"))

        Responder()
        ' Opening NuevaReserva2 takes up the pending data: the client fields are filled with phone
        ' 600150150 and an empty document, and both guests are attached to the new reservation
        ' number shown in Labelnumres2NR.
        Dim nr As New NuevaReserva2()
        nr.Show()
        Assert.That(Todo(), Does.Contain("Huespedes añadidos con exito"))
        Assert.That({nr.TextBoxNRNOM.Text, nr.TextBoxNR1APE.Text, nr.TextBoxNRTELEF.Text, nr.MaskedTextBox2.Text.Replace(" ", "")}, [Is].EqualTo({"ELENA", "QUINCE", "600150150", ""}))
        Assert.That(Valor("select count(*) from CLIENTES where USRESERVA = @p0", CInt(nr.Labelnumres2NR.Text)), [Is].EqualTo(2))
        ' Both markers are 0 once the form has loaded the copied data.
        Assert.That({VieneDeOtro, VieneDeOtroh}, [Is].EqualTo({0, 0}))
        nr.Close()
    End Sub

    <Test>
    Public Sub ExportaLaListaYElDetalleAExcel()
        Dim reserva = Guardada(#4/18/2048#, #4/20/2048#, "Fausto")
        Alojar(reserva, 15, "1501", "FAUSTO")
        Dim gestion = Buscar("FAUSTO QUINCE")
        ' In the list sheet, the headers are in row 7 and this reservation is in row 8, with its
        ' ID in column 1 and its name in column 3. The bold title sits at D4.
        Dim hoja = Mostrado(Sub() Pulsar(gestion.PictureBox7))
        Assert.That({hoja.Cell(7, 1).Value.ToString(), hoja.Cell(8, 1).Value.ToString(), hoja.Cell(8, 3).Value.ToString().Trim()}, [Is].EqualTo({"ID", CStr(reserva), "FAUSTO QUINCE"}))
        Assert.That({hoja.Cell(4, 4).GetString(), hoja.Cell(4, 4).Style.Font.Bold}, [Is].EqualTo({"Listado hospedados", True}))

        ' The detail export works on the reservation whose header was clicked, so the click must
        ' come before PictureBox1CCLI.
        Cabecera(gestion.DataGridViewgrreservas, 0)
        hoja = Mostrado(Sub() Pulsar(gestion.PictureBox1CCLI))
        ' In the detail sheet, row 8 is the Estudio prueba line, which got no room, and row 9 is
        ' the guest in 1501.
        Assert.That({hoja.Cell(7, 2).Value.ToString(), hoja.Cell(8, 5).Value.ToString(), hoja.Cell(9, 2).Value.ToString(), hoja.Cell(9, 4).Value.ToString()},
                    [Is].EqualTo({"Habit", "Estudio prueba", "1501", "FAUSTO QUINCE HUESPED"}))
        Assert.That({hoja.Cell(4, 4).GetString(), hoja.Cell(4, 4).Style.Font.Bold}, [Is].EqualTo({"Listado hospedados", True}))
    End Sub

    ''' <summary>Runs an export and returns the first sheet of the workbook the Excel stand-in showed.</summary>
    Private Shared Function Mostrado(exportar As Action) As ClosedXML.Excel.IXLWorksheet
        ' The log goes in the folder from CarpetaVacia, and the wait below passes once this file
        ' appears.
        Dim registro = IO.Path.Combine(CarpetaVacia("gestion15"), "xdg-open.log")
        ' The variable is set for the process before the export, so opening the workbook through
        ' xdg-open writes its path to this log.
        Environment.SetEnvironmentVariable("XDG_OPEN_LOG", registro)
        exportar()
        Assert.That(Esperar(Function() IO.File.Exists(registro), 5), "no se ha mostrado el libro")
        ' The last line of the log is taken as the workbook path in case more than one opening was
        ' recorded. Only the first sheet is returned.
        Return New ClosedXML.Excel.XLWorkbook(IO.File.ReadAllLines(registro).Last()).Worksheet(1)
    End Function

    <Test>
    Public Sub AbreLosTicketsDeComidaYElSalonDeLaReserva()
        Dim reserva = Guardada(#4/21/2048#, #4/23/2048#, "Gema")
        Dim gestion = Buscar("GEMA QUINCE")
        gestion.DataGridViewgrreservas.ClearSelection()
        ' With no row selected, PictureBox1 refuses with a message asking for exactly one
        ' reservation.
        Pulsar(gestion.PictureBox1)
        Assert.That(Todo(), Does.Contain("Seleccione una reserva (solo una)"))

        Cabecera(gestion.DataGridViewgrreservas, 0)
        Dim visto = ""
        ' The action receives the next form shown, reads its reservation and name labels, and
        ' closes it so that Pulsar returns.
        Responder(New Action(Of Form)(Sub(f)
                                          visto = f.Name & " " & f.Controls.Find("Labelitres", True)(0).Text & " " & f.Controls.Find("Labelitnom", True)(0).Text
                                          f.Close()
                                      End Sub))
        Pulsar(gestion.PictureBox1)
        Assert.That(visto, [Is].EqualTo("imprimirtickets " & reserva & " GEMA QUINCE"))

        Responder(New Action(Of Form)(Sub(f)
                                          visto = f.Name & " " & f.Controls.Find("Labelrsres", True)(0).Text & " " & f.Controls.Find("TextBoxrsresp", True)(0).Text
                                          f.Close()
                                      End Sub))
        ' PictureBoxNRBOTHABITA opens ReservarSalon with the reservation number and the client's
        ' name as the person responsible.
        Pulsar(gestion.PictureBoxNRBOTHABITA)
        Assert.That(visto, [Is].EqualTo("ReservarSalon " & reserva & " GEMA QUINCE"))
    End Sub
End Class
