''' <summary>
''' Control › Control día: the day sheet, the cancelled reservations, the check-out, the meals of the
''' day, closing the restaurant and the Excel export. Rooms 1721-1729 and days of March 2050.
''' </summary>
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class ControlDiaTests

    ''' <summary>
    ''' NUnit runs this after every test, pass or fail, so CerrarTodo is reached even when an
    ''' assertion throws halfway through a test.
    ''' </summary>
    <TearDown>
    Public Sub Cerrar()
        CerrarTodo()
    End Sub

    ''' <summary>
    ''' The form is shown before the date is set, so the change of DateTimePickerdia happens on a
    ''' loaded screen. Responder then runs with no answers before the screen goes back to the test.
    ''' </summary>
    Private Shared Function Abrir(fecha As Date) As ControlDia
        Dim pantalla As New ControlDia()
        pantalla.Show()
        pantalla.DateTimePickerdia.Value = fecha
        Responder()
        Return pantalla
    End Function

    ''' <summary>
    ''' Names are read in grid order and trimmed, so assertions against an array check both the
    ''' exact text and the row order.
    ''' </summary>
    Private Shared Function Nombres(pantalla As ControlDia) As List(Of String)
        Return pantalla.DataGridViewgrreservase.Rows.Cast(Of DataGridViewRow)().Select(Function(r) Trim(CStr(r.Cells("nombre").Value))).ToList()
    End Function

    ''' <summary>
    ''' The selection is cleared first so only the rooms given stay selected. Matching is by exact
    ''' text of DRESHABITACION. A reservation with two rooms gives two rows, and passing both rooms
    ''' selects both.
    ''' </summary>
    Private Shared Sub Elegir(pantalla As ControlDia, ParamArray habitaciones() As String)
        pantalla.DataGridViewgrreservase.ClearSelection()
        For Each r As DataGridViewRow In pantalla.DataGridViewgrreservase.Rows
            If habitaciones.Contains(CStr(r.Cells("DRESHABITACION").Value)) Then r.Selected = True
        Next
    End Sub

    <Test>
    Public Sub ListaQuienLlegaQuienSaleYQuienEstaHospedado()
        ' The three stays sit around the 10th. 1721 arrives on it, 1722 leaves on it, and 1723
        ' runs from the 8th to the 14th. Only the last two get a Huesped, so their rows show the
        ' guest's name, while 1721 shows the reservation's name.
        Habitacion("1721", 1) : Habitacion("1722", 1) : Habitacion("1723", 1)
        Reserva("Entra Marzo", #3/10/2050#, #3/12/2050#, "N", "1721")
        Huesped(Reserva("Sale Marzo", #3/7/2050#, #3/10/2050#, "S", "1722"), "1722", "Sale Huesped", "17220000A")
        Huesped(Reserva("Sigue Marzo", #3/8/2050#, #3/14/2050#, "S", "1723"), "1723", "Sigue Huesped", "17230000B")
        Dim pantalla = Abrir(#3/10/2050#)
        Pulsar(pantalla.PictureBoxgract)
        Assert.That(Nombres(pantalla), [Is].EqualTo({"Entra Marzo"}), Todo())

        ' With CheckBoxsalida ticked the arrival drops out and only the guest leaving on the 10th
        ' is listed.
        pantalla.CheckBoxsalida.Checked = True
        Pulsar(pantalla.PictureBoxgract)
        Assert.That(Nombres(pantalla), [Is].EqualTo({"Sale Huesped"}))

        ' Hospedados lists every stay that covers the 10th, both ends included, so all three
        ' appear. Ticking it also clears CheckBoxsalida: the unticking below leaves no date box
        ' ticked.
        pantalla.CheckBoxhospedados.Checked = True
        Pulsar(pantalla.PictureBoxgract)
        Assert.That(Nombres(pantalla), [Is].EqualTo({"Entra Marzo", "Sale Huesped", "Sigue Huesped"}))
        ' CheckBoxsinch narrows the hospedados list to the one row that has no Huesped.
        pantalla.CheckBoxsinch.Checked = True
        Pulsar(pantalla.PictureBoxgract)
        Assert.That(Nombres(pantalla), [Is].EqualTo({"Entra Marzo"}))

        ' With no date box ticked the lists ask for one instead of sending a WHERE without its first condition.
        pantalla.CheckBoxhospedados.Checked = False
        Responder()
        Pulsar(pantalla.PictureBoxgract)
        Assert.That(Todo(), [Is].EqualTo("Selecciona entrada, salida u hospedados"))
        ' PictureBox1, the button for the cancelled list, gives the same refusal as the refresh,
        ' so both lists keep the rule.
        Responder()
        Pulsar(pantalla.PictureBox1)
        Assert.That(Todo(), [Is].EqualTo("Selecciona entrada, salida u hospedados"))
    End Sub

    <Test>
    Public Sub ListaLasCanceladasSinFactura()
        ' Both reservations are cancelled with the same reason, and only one gets an invoice. This
        ' isolates the single rule under test: a cancelled reservation with an invoice is left out
        ' of the list.
        Habitacion("1728", 1)
        Dim sinFactura = Reserva("Cancela Marzo", #3/15/2050#, #3/16/2050#, "N", "1728")
        Dim conFactura = Reserva("Factura Marzo", #3/15/2050#, #3/17/2050#, "N", "1728")
        Tabla("update RESERVAS set RESESTADO = 1, RESFECHHACANCEL = '01/03/2050 10:00:00', RESUSUARIOCANCEL = 1, RESOBSCANCEL = 'Enfermedad' where RESID in (@p0,@p1)", sinFactura, conFactura)
        Tabla("insert into FACTURAS (FACIDRESERVA,FACFECHA,FACTOTAL) values (@p0,'01/03/2050',10)", conFactura)
        Dim pantalla = Abrir(#3/15/2050#)
        Pulsar(pantalla.PictureBox1)
        ' The list must hold exactly the reservation without an invoice, matched by RESID.
        Assert.That(pantalla.DataGridViewgrreservase.Rows.Cast(Of DataGridViewRow)().Select(Function(r) r.Cells("RESID").Value), [Is].EqualTo({sinFactura}), Todo())
        Assert.That(pantalla.DataGridViewgrreservase.Rows(0).Cells("RESOBSCANCEL").Value, [Is].EqualTo("Enfermedad"))
        ' The check-out button is hidden while the cancelled list is shown.
        Assert.That(pantalla.PictureBoxout.Visible, [Is].False)
    End Sub

    <Test>
    Public Sub HaceElCheckOutYElPagoSinFacturaConInvitacion()
        ' One reservation with a single room, and a group reservation whose two rooms each have
        ' their own guest. Both leave on the 22nd, the day the screen opens on.
        Habitacion("1724", 2) : Habitacion("1725", 2) : Habitacion("1726", 2)
        Dim sale = Reserva("Sale Checkout", #3/20/2050#, #3/22/2050#, "S", "1724")
        Huesped(sale, "1724", "Sale Checkout", "17240000C")
        Dim grupo = Reserva("Grupo Invitado", #3/20/2050#, #3/22/2050#, "S", "1725", "1726")
        Huesped(grupo, "1725", "Invitado Uno", "17250000D")
        Huesped(grupo, "1726", "Invitado Dos", "17260000E")
        ' The active user is set before the screen opens, so the check-out and its TRAZAS row are
        ' written under a known user.
        UsuarioActivo = "1"
        Dim pantalla = Abrir(#3/22/2050#)
        pantalla.CheckBoxsalida.Checked = True
        Pulsar(pantalla.PictureBoxgract)
        ' With nothing selected the check-out refuses and writes nothing.
        pantalla.DataGridViewgrreservase.ClearSelection()
        Pulsar(pantalla.PictureBoxout)
        Assert.That(Todo(), Does.Contain("No se ha seleccionado ninguna reserva"))

        Elegir(pantalla, "1724")
        Pulsar(pantalla.PictureBoxout)
        ' Checking out room 1724 marks its occupancy row and writes exactly one TRAZAS row with
        ' action 24 for that reservation.
        Assert.That(Valor("select DOCHECKOUT from DETALLEOCUPACION where DOIDRESERVA = @p0", sale), [Is].EqualTo("S"), Todo())
        Assert.That(Valor("select count(*) from TRAZAS where TZRESERVA = @p0 and TZIDACCION = 24", sale), [Is].EqualTo(1))
        ' CheckBoxconout lists only the reservation already checked out.
        pantalla.CheckBoxconout.Checked = True
        Pulsar(pantalla.PictureBoxgract)
        Assert.That(Nombres(pantalla), [Is].EqualTo({"Sale Checkout"}), Todo())
        ' CheckBoxsinout lists the group's two guests, who are still in, and the checked-out guest
        ' no longer appears.
        pantalla.CheckBoxsinout.Checked = True
        Pulsar(pantalla.PictureBoxgract)
        Assert.That(Nombres(pantalla), [Is].EqualTo({"Invitado Uno", "Invitado Dos"}), Todo())

        ' Payment without an invoice and an invitation are set together, and the place and the
        ' inviter are filled before the click.
        pantalla.CheckBoxpagsinfac.Checked = True
        pantalla.CheckBoxcdinvitacion.Checked = True
        pantalla.ComboBoxcddondeinv.SelectedItem = "Abadía"
        pantalla.TextBoxquieninv.Text = "Padre Abad"
        Elegir(pantalla, "1725", "1726")
        ' The check-out is written even with no date box ticked; only the list after it asks for one.
        pantalla.CheckBoxsalida.Checked = False
        ' Two identical text answers are queued for the prompts this check-out raises.
        Responder("Invitado por la comunidad", "Invitado por la comunidad")
        Pulsar(pantalla.PictureBoxout)
        ' The last message is the list's own refusal, which shows the check-out ran before the
        ' refresh asked for a date box.
        Assert.That(Todo(), Does.EndWith("Selecciona entrada, salida u hospedados"))
        Dim estado = Tabla("select RESPAGADO,RESCHECKOUT from RESERVAS where RESID = @p0", grupo).Rows(0)
        Assert.That({estado("RESPAGADO"), estado("RESCHECKOUT")}, [Is].EqualTo({"S", "S"}), Todo())
        ' Every row counted must carry both the invited flag and the inviter's name. The expected
        ' 4 spans both selected rooms of the group.
        Assert.That(Valor("select count(*) from DETALLERESERVAS where DRESIDRESERVA = @p0 and DRESINVITADO = 1 and DRESQUIENINVITA = 'Padre Abad'", grupo), [Is].EqualTo(4))
    End Sub

    <Test>
    Public Sub CuentaLasComidasDelRestauranteYDeLasPensiones()
        ' Four restaurant bookings for the 25th differ in number of people, meal type and state.
        ' Only some of them are meant to count.
        For Each r In {(4, 11, DBNull.Value), (6, 11, DBNull.Value), (3, 12, DBNull.Value), (2, 11, CObj("A"))}
            Tabla("insert into RESERVASREST (RESRPAX,RESRNOMBRECOMPLETO,RESRTIPOCOMIDA,RESRFECHARES,RESRHORA,RESREMPLEADO,RESRTESTADO) values (@p0,'Comidas Marzo',@p1,'25/03/2050','14:00',1,@p2)", r.Item1, r.Item2, r.Item3)
        Next
        Habitacion("1729", 1)
        Dim activa = Reserva("Pension Marzo", #3/24/2050#, #3/27/2050#, "S", "1729")
        Dim anulada = Reserva("Anulada Marzo", #3/24/2050#, #3/27/2050#, "N", "1729")
        Dim cliente = Huesped(activa, "1729", "Pension Marzo", "17290000F")
        ' Both reservations get the same client, so the cancelled one differs from the active one
        ' only by RESESTADO = 1, set next.
        Tabla("update RESERVAS set RESIDCLIENTE = @p0 where RESID in (@p1,@p2)", cliente, activa, anulada)
        Tabla("update RESERVAS set RESESTADO = 1 where RESID = @p0", anulada)
        ' The extras vary the product, the reservation (active or cancelled) and the day. The
        ' entry dated the 26th is the only thing left for the second check below.
        For Each e In {(activa, 356, 2, "25/03/2050"), (activa, 363, 3, "25/03/2050"), (anulada, 356, 5, "25/03/2050"), (activa, 356, 2, "26/03/2050")}
            Tabla("insert into EXTRASRESERVA (ARRESERVA,ARHABITACION,ARTIPOPRODICTO,ARCANTIDAD,ARPRECIO,ARFECHA,AREMPLEADO) values (@p0,'1729',@p1,@p2,0,@p3,1)", e.Item1, e.Item2, e.Item3, e.Item4)
        Next
        Dim pantalla = Abrir(#3/25/2050#)
        Pulsar(pantalla.PictureBoxactcomd)
        ' The refresh of meals for the 25th must give 12 from the mix above.
        Assert.That(pantalla.Labeltotcomidas.Text, [Is].EqualTo("12"), Todo())
        ' Without restaurant bookings the day gives no row, and the board meals alone are not counted.
        pantalla.DateTimePickerdia.Value = #3/26/2050#
        ' The 26th has one extra for the active reservation but no restaurant booking, and the
        ' label reads "0".
        Pulsar(pantalla.PictureBoxactcomd)
        Assert.That(pantalla.Labeltotcomidas.Text, [Is].EqualTo("0"))
    End Sub

    <Test>
    Public Sub CierraYAbreLasReservasDelRestauranteDeHoy()
        Dim hoy = Dia(Date.Today)
        ' Any closure of today from an earlier run is removed, so the test starts with the
        ' restaurant open.
        Tabla("delete from CIERRESRESTAURANTE where CRFECHA = @p0", hoy)
        ' Restaurant lunches today and no board meals: opening the form counts them as the refresh does.
        Tabla("insert into RESERVASREST (RESRPAX,RESRNOMBRECOMPLETO,RESRTIPOCOMIDA,RESRFECHARES,RESRHORA,RESREMPLEADO) values (7,'Comidas Hoy',11,@p0,'14:00',1)", hoy)
        ' The access level and user are set before the form is built, so they are in place when it
        ' loads.
        Nivelacceso = "10"
        UsuarioActivo = "1"
        Dim pantalla As New ControlDia()
        pantalla.Show()
        ' The label is read right after Show. It must be non-empty and equal to what the refresh
        ' button then writes, so loading and refreshing count the same way.
        Dim alAbrir = pantalla.Labeltotcomidas.Text
        Pulsar(pantalla.PictureBoxactcomd)
        Assert.That(alAbrir, [Is].Not.Empty.And.EqualTo(pantalla.Labeltotcomidas.Text))
        ' Yes answers the confirmation and Ok the result message. Both are queued before the tick,
        ' because ticking the box is what raises them.
        Responder(MsgBoxResult.Yes, MsgBoxResult.Ok)
        pantalla.CheckBoxcerrarrest.Checked = True
        Assert.That(Todo(), Does.Contain("Reservas restaurante cerrado"))
        ' Exactly one closure row for today. Unticking below must remove it, leaving zero.
        Assert.That(Valor("select count(*) from CIERRESRESTAURANTE where CRFECHA = @p0", hoy), [Is].EqualTo(1))

        Responder(MsgBoxResult.Yes, MsgBoxResult.Ok)
        pantalla.CheckBoxcerrarrest.Checked = False
        Assert.That(Todo(), Does.Contain("Reservas restaurante abierto"))
        Assert.That(Valor("select count(*) from CIERRESRESTAURANTE where CRFECHA = @p0", hoy), [Is].EqualTo(0))

        ' After a date change the first tick closes the new date too.
        Dim manana = Dia(Date.Today.AddDays(1))
        ' Tomorrow's closure is cleared too, so the count below comes only from this tick.
        Tabla("delete from CIERRESRESTAURANTE where CRFECHA = @p0", manana)
        pantalla.DateTimePickerdia.Value = Date.Today.AddDays(1)
        Responder(MsgBoxResult.Yes, MsgBoxResult.Ok)
        pantalla.CheckBoxcerrarrest.Checked = True
        Assert.That(Valor("select count(*) from CIERRESRESTAURANTE where CRFECHA = @p0", manana), [Is].EqualTo(1), Todo())
        ' Changing the date back with the server out of reach shows the connection message, so a
        ' date change queries the server.
        Assert.That(SinServidor(Sub() pantalla.DateTimePickerdia.Value = Date.Today), Does.Contain("No se ha podido conectar al servidor"))
    End Sub

    <Test>
    Public Sub ExportaLaHojaDelDiaAExcel()
        Habitacion("1727", 1)
        Reserva("Excel Marzo", #3/28/2050#, #3/30/2050#, "N", "1727")
        Dim pantalla = Abrir(#3/28/2050#)
        Pulsar(pantalla.PictureBoxgract)
        ' The sheet has its header row at 7 ("HB", "Nombre") and the first data row at 8. The name
        ' cell is trimmed because its value comes padded.
        Dim hoja = ExcelMostrado(Sub() Pulsar(pantalla.PictureBox1CCLI))
        Assert.That({hoja.Cell(7, 1).GetString(), hoja.Cell(7, 2).GetString(), hoja.Cell(8, 1).GetString(), Trim(hoja.Cell(8, 2).GetString())},
                    [Is].EqualTo({"HB", "Nombre", "1727", "Excel Marzo"}))
        ' The title text sits in D4.
        Assert.That(hoja.Cell(4, 4).GetString(), [Is].EqualTo("Listado hospedados"))
    End Sub
End Class
