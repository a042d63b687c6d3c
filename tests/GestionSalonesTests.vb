''' <summary>
''' Reservas › Salones: Gestión Salones lists a day's salon bookings, cancels one with its reason, exports
''' the list to Excel and books a new one through Reservar salón; the Cuadrante salones shows the month. Every test
''' keeps to its own days of April and May 2051 and its own names.
''' </summary>
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class GestionSalonesTests

    ''' <summary>
    ''' There is no SetUp in this fixture, so each test builds its own bookings with Salon, and
    ''' CerrarTodo runs after each one, even after a failure.
    ''' </summary>
    <TearDown>
    Public Sub Cerrar()
        CerrarTodo()
    End Sub

    ''' <summary>A salon booking as Reservar salón stores it, with its charge, for a reservation of its own.</summary>
    Private Shared Function Salon(idsalon As Integer, responsable As String, fecha As String, entrada As String, salida As String, Optional estado As Integer = 0) As Integer
        ' The booking gets a reservation of its own whose start and end are both the booking day,
        ' with 10 people and RESESTADO 0.
        Dim reserva = Valor("insert into RESERVAS (RESFECHAINI,RESFECHAFIN,RESPAX,RESESTADO) values (@p0,@p0,10,0); select SCOPE_IDENTITY()", fecha)
        ' The charge is an extra of product 359 on room '0', quantity 1, price 120 and IVA 10. Its
        ' id goes into DSALIDEXTRA, which is how the cancellation finds the charge to delete.
        Dim extra = Valor("insert into EXTRASRESERVA (ARRESERVA,ARHABITACION,ARTIPOPRODICTO,ARCANTIDAD,ARPRECIO,ARFECHA,AREMPLEADO,ARIVA) values (@p0,'0',359,1,120,@p1,1,10); select SCOPE_IDENTITY()", reserva, fecha)
        ' estado 1 stores the booking as cancelled with the cause "Aplazada", while 0 leaves the
        ' cause empty. The function returns the new DSALID.
        Return CInt(Valor("insert into DETALLESALONES (DSALIDSALON,SALIDRESERVA,DSALRESPONSABLE,DSALTELEFRESP,DSALFECHA,DSALHORAENT,DSALHORASAL,DSALPRECIO,DSALOBSERVACION,DSALFECHAACCION,DSALTRABAJADOR,DSALPAGADO,DSALIDEXTRA,DSALESTADO,DSALCAUSA)
            values (@p0,@p1,@p2,'600300300',@p3,@p4,@p5,120,'',@p3,1,0,@p6,@p7,@p8); select SCOPE_IDENTITY()",
            idsalon, reserva, responsable, fecha, entrada, salida, extra, estado, If(estado = 1, "Aplazada", "")))
    End Function

    Private Shared Function Gestion(fecha As Date) As GestionSalones
        Dim pantalla As New GestionSalones()
        pantalla.Show()
        ' The date is set before the refresh, so the grid lists that day's bookings.
        pantalla.DateTimesalfecha.Value = fecha
        Pulsar(pantalla.PictureBoxgract)
        Return pantalla
    End Function

    Private Shared Function Filas(rejilla As DataGridView, ParamArray columnas() As String) As List(Of String)
        ' Like the reservations helper, this gives one "|"-joined string per row, but each cell is
        ' read through Leido.
        Return rejilla.Rows.Cast(Of DataGridViewRow)().Select(Function(r) String.Join("|", columnas.Select(Function(c) Leido(r.Cells(c).Value)))).ToList()
    End Function

    <Test>
    Public Sub ListaLasReservasDelDiaPorSalonYLasCanceladas()
        Salon(2, "BODA ABRIL", "03/04/2051", "17:00", "23:00")
        Salon(1, "CURSO ABRIL", "03/04/2051", "09:00", "14:00")
        ' FIESTA is cancelled, so the default list holds only CURSO and BODA.
        Salon(1, "FIESTA ABRIL", "03/04/2051", "18:00", "20:00", estado:=1)
        Dim pantalla = Gestion(#4/3/2051#)
        Assert.That(Filas(pantalla.DataGridViewgrreservasSal, "SALNOMBRE", "DSALRESPONSABLE", "DSALHORAENT", "Pagado"),
                    [Is].EqualTo({"Salón grande|CURSO ABRIL|09:00|N", "Salón pequeño|BODA ABRIL|17:00|N"}))

        ' Unticking CheckBoxSinSalon lets ComboBoxSalonGS limit the list to one salon.
        pantalla.CheckBoxSinSalon.Checked = False
        pantalla.ComboBoxSalonGS.SelectedIndex = pantalla.ComboBoxSalonGS.FindStringExact("Salón pequeño")
        Pulsar(pantalla.PictureBoxgract)
        Assert.That(Filas(pantalla.DataGridViewgrreservasSal, "DSALRESPONSABLE"), [Is].EqualTo({"BODA ABRIL"}))
        ' The search keeps the chosen room, so searching again lists the same.
        Pulsar(pantalla.PictureBoxgract)
        Assert.That(Filas(pantalla.DataGridViewgrreservasSal, "DSALRESPONSABLE"), [Is].EqualTo({"BODA ABRIL"}))

        ' With both boxes ticked, only the cancelled booking is listed, across every salon.
        pantalla.CheckBoxSinSalon.Checked = True
        pantalla.CheckBoxSalcancel.Checked = True
        Pulsar(pantalla.PictureBoxgract)
        Assert.That(Filas(pantalla.DataGridViewgrreservasSal, "DSALRESPONSABLE", "DSALCAUSA"), [Is].EqualTo({"FIESTA ABRIL|Aplazada"}))
    End Sub

    <Test>
    Public Sub CancelaUnaReservaConSuMotivoYQuitaSuCargo()
        Dim id = Salon(1, "CENA EMPRESA ABRIL", "04/04/2051", "20:00", "23:30")
        Dim extra = Valor("select DSALIDEXTRA from DETALLESALONES where DSALID = @p0", id)
        ' Employee 1 is recorded as the canceller, which is why DSALUSUARIOCANCEL comes out as 1.
        IDEmpleado = "1"
        Dim pantalla = Gestion(#4/4/2051#)
        ' The booking's row is selected first. The confirmation text names its salon, responsible
        ' and date, and the reason "no" is refused with DSALESTADO left at 0.
        CabeceraFila(pantalla.DataGridViewgrreservasSal, 0)
        Responder(MsgBoxResult.Yes, "no")
        Pulsar(pantalla.PictureBoxgreli)
        Assert.That(Todo(), Does.Contain("Salón grande de CENA EMPRESA ABRIL del dia 04/04/2051").And.Contain("No has puesto el porqué"))
        Assert.That(Valor("select DSALESTADO from DETALLESALONES where DSALID = @p0", id), [Is].EqualTo(0))

        Responder(MsgBoxResult.Yes, "Cambio de fecha del cliente")
        Pulsar(pantalla.PictureBoxgreli)
        ' With a real reason, the state becomes 1 with the cause stored and its charge in
        ' EXTRASRESERVA deleted. The grid is then empty because the day's only booking is no
        ' longer live.
        Assert.That(Tabla("select DSALESTADO,DSALCAUSA,DSALUSUARIOCANCEL from DETALLESALONES where DSALID = @p0", id).Rows(0).ItemArray, [Is].EqualTo({1, "Cambio de fecha del cliente", 1}))
        Assert.That(Valor("select count(*) from EXTRASRESERVA where ARID = @p0", extra), [Is].EqualTo(0))
        Assert.That(pantalla.DataGridViewgrreservasSal.Rows.Count, [Is].EqualTo(0))
    End Sub

    <Test>
    Public Sub ExportaLaListaAExcel()
        Salon(2, "COMUNION ABRIL", "05/04/2051", "13:00", "18:00")
        Salon(1, "JUNTA ABRIL", "05/04/2051", "10:00", "12:00")
        Dim pantalla = Gestion(#4/5/2051#)
        ' The sheet has its bold title at D4, headers in row 7 and bookings from row 8 on, with
        ' JUNTA at 10:00 before COMUNION at 13:00.
        Dim hoja = ExcelMostrado(Sub() Pulsar(pantalla.PictureBox7))
        Assert.That({Leido(hoja.Cell(4, 4)), hoja.Cell(4, 4).Style.Font.Bold}, [Is].EqualTo({"Listado Salones", True}))
        Assert.That({Leido(hoja.Cell(7, 1)), Leido(hoja.Cell(7, 2)), Leido(hoja.Cell(7, 6))}, [Is].EqualTo({"Salón", "Nombre", "Entrada"}))
        Assert.That({Leido(hoja.Cell(8, 2)), Leido(hoja.Cell(8, 6)), Leido(hoja.Cell(9, 2)), Leido(hoja.Cell(9, 5))}, [Is].EqualTo({"JUNTA ABRIL", "10:00", "COMUNION ABRIL", "05/04/2051"}))
        ' The paid column is shown and exported after the employee.
        Assert.That({Leido(hoja.Cell(7, 12)), Leido(hoja.Cell(8, 12))}, [Is].EqualTo({"Pagado", "N"}))
    End Sub

    <Test>
    Public Sub NuevaReservaDeSalonSinSolaparseConOtra()
        IDEmpleado = "1"
        Salon(2, "TALLER ABRIL", "06/04/2051", "10:00", "13:00")
        Dim pantalla = Gestion(#4/6/2051#)
        ' EnPantalla runs these steps on ReservarSalon when it opens, with PictureBoxrssal given
        ' as its second argument. A slot of 12:00 to 14:00 overlaps TALLER's 10:00 to 13:00 and is
        ' refused.
        Responder(EnPantalla(Of ReservarSalon)(
            Sub(r)
                r.ComboBoxrssalon.SelectedIndex = r.ComboBoxrssalon.FindStringExact("Salón pequeño")
                r.DateTimePickerrs.Value = #4/6/2051#
                r.MaskedTextBoxrsent.Text = "12:00"
                r.MaskedTextBoxrssal.Text = "14:00"
                ' The price is typed with a comma decimal, and the stored value is checked below
                ' as 80.5.
                r.TextBoxrsprecio.Text = "80,50"
                r.TextBoxrsresp.Text = "Reunion Vecinos"
                r.TextBoxrstel.Text = "611000018"
                Pulsar(r.PictureBoxrsgua)
                Assert.That(Todo(), Does.Contain("El salón ya está reservado ese día de 10:00 a 13:00 (TALLER ABRIL)"))
                ' Starting at 13:00, exactly when TALLER ends, is accepted, so bookings may touch
                ' but not overlap.
                r.MaskedTextBoxrsent.Text = "13:00"
                Pulsar(r.PictureBoxrsgua)
            End Sub, Function(r) r.PictureBoxrssal))
        Pulsar(pantalla.PictureBox8)
        SinFallos()
        Assert.That(Todo(), Does.Contain("Reserva del salón Salón pequeño del dia 06/04/2051 añadida con éxito"))
        ' The responsible is stored in capitals, SALIDRESERVA is 0 for a booking made here, and
        ' its extra carries the same 80.5 under product 359.
        Dim fila = Tabla("select DSALHORAENT,DSALHORASAL,DSALPRECIO,SALIDRESERVA,ARPRECIO,ARTIPOPRODICTO from DETALLESALONES inner join EXTRASRESERVA on ARID = DSALIDEXTRA where DSALRESPONSABLE = 'REUNION VECINOS' and DSALESTADO = 0")
        Assert.That(fila.Rows.Cast(Of DataRow)().Single().ItemArray, [Is].EqualTo({"13:00", "14:00", 80.5D, 0, 80.5D, 359}))
        Pulsar(pantalla.PictureBoxgract)
        Assert.That(Filas(pantalla.DataGridViewgrreservasSal, "DSALRESPONSABLE"), [Is].EqualTo({"TALLER ABRIL", "REUNION VECINOS"}))
        ' The management screen is enabled again after ReservarSalon has been used.
        Assert.That(pantalla.Enabled, [Is].True)
    End Sub

    <Test>
    Public Sub CuadranteDelMesConLasReservasVivasDeCadaSalon()
        Salon(1, "FERIA MAYO", "10/05/2051", "09:00", "19:00")
        Salon(2, "ANULADA MAYO", "10/05/2051", "09:00", "12:00", estado:=1)
        Salon(2, "CATA MAYO", "24/05/2051", "19:00", "21:00")
        Dim cuadrante As New CuadranteSalones()
        cuadrante.Show()
        cuadrante.DateTimePickerdesde.Value = #5/1/2051#
        Pulsar(cuadrante.PictureBoxaccion)
        Dim filas = cuadrante.DataGridViewdatos.Rows.Cast(Of DataGridViewRow)().ToDictionary(Function(r) CStr(r.Cells(0).Value))
        ' There are 32 columns: one for the salon name and one for each of May's 31 days, named
        ' Dia1 onwards.
        Assert.That(cuadrante.DataGridViewdatos.Columns.Count, [Is].EqualTo(32))
        ' Each cell reads "entry-exit responsible". ANULADA is cancelled, so Salón pequeño's day
        ' 10 is DBNull.
        Assert.That({filas("Salón grande").Cells("Dia10").Value, filas("Salón pequeño").Cells("Dia10").Value, filas("Salón pequeño").Cells("Dia24").Value},
                    [Is].EqualTo({"09:00-19:00 FERIA MAYO", DBNull.Value, "19:00-21:00 CATA MAYO"}))
    End Sub
End Class
