''' <summary>
''' Control habitaciones (CambioHabitaciones), opened from Gestión de reservas on a reservation of April 2049:
''' the free room types with their prices beside the booked ones, adding a type, removing booked lines.
''' </summary>
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class CambioHabitacionesTests

    <SetUp>
    Public Sub Preparar()
        ' This runs before every test in the fixture, so each test builds its reservation on
        ' whatever CreaHabitaciones leaves for April 2049.
        CreaHabitaciones(#4/1/2049#, 30)
    End Sub

    <TearDown>
    Public Sub Cerrar()
        CerrarTodo()
    End Sub

    ''' <summary>
    ''' Single throws when no row, or more than one row, has that codigo. A missing or duplicated
    ''' row therefore fails the test at the lookup.
    ''' </summary>
    Private Shared Function Fila(rejilla As DataGridView, codigo As String) As DataGridViewRow
        Return rejilla.Rows.Cast(Of DataGridViewRow)().Single(Function(r) CStr(r.Cells("codigo").Value) = codigo)
    End Function

    Private Shared Sub Elegir(rejilla As DataGridView, fila As DataGridViewRow, ParamArray columnas() As String)
        ' Clearing the selection first means only the named cells of this row are selected. Cells
        ' left from an earlier selection would otherwise take part in the next menu action.
        rejilla.ClearSelection()
        For Each c In columnas
            fila.Cells(c).Selected = True
        Next
    End Sub

    <Test>
    Public Sub MuestraLoLibreYLoReservadoYAñadeUnTipoSiQuedaLibre()
        ' The stay runs from 5 to 8 April, so its nights are 5, 6 and 7 and its columns are
        ' D05042049 to D07042049.
        Dim id = NuevaEstancia("Ana Cambio", #4/5/2049#, #4/8/2049#, 4, {4, 5, 4, 90})
        Dim gestion = BuscaEnGestion("Ana Cambio")
        ' The answers "2" and "1" are used in order. With two rooms asked for, the first add is
        ' refused; with one, the second add goes through.
        Responder(EnPantalla(Of CambioHabitaciones)(
            Sub(c)
                Assert.That(c.Labelnumres2MR.Text, [Is].EqualTo(CStr(id)))
                Dim libre = Fila(c.DataGridViewNRdisp, "04054")
                Assert.That(libre.Cells("D05042049").Value, [Is].EqualTo(90D))
                ' Before anything is added, the booked grid already shows the reservation's own
                ' single room on the night of 7 April.
                Assert.That(Fila(c.DataGridViewreservas, "0405").Cells("D07042049").Value, [Is].EqualTo(1))
                ' Two more Familiar rooms for two nights: only one is free.
                Elegir(c.DataGridViewNRdisp, libre, "D05042049", "D06042049")
                c.ToolStripMenuItem1.PerformClick()
                Assert.That(Todo(), Does.Contain("No hay suficientes habitaciones"))
                ' The same two nights are selected again for the second attempt, which gets the
                ' answer "1".
                Elegir(c.DataGridViewNRdisp, Fila(c.DataGridViewNRdisp, "04054"), "D05042049", "D06042049")
                c.ToolStripMenuItem1.PerformClick()
                ' One booked room plus the one just added gives 2 on the night of 6 April.
                Assert.That(Fila(c.DataGridViewreservas, "0405").Cells("D06042049").Value, [Is].EqualTo(2), Todo())
            End Sub, Function(c) c.PictureBox1), "2", "1")
        Pulsar(gestion.PictureBoxgrreasig)
        SinFallos()
        ' Three nights of the original line plus two nights of the added room gives 3 + 2 = 5 rows
        ' of type 4.
        Assert.That(Valor("select count(*) from DETALLERESERVAS where DRESIDRESERVA = @p0 and DRESTIPOHAB = 4", id), [Is].EqualTo(5))
        ' The added room is stored as a second subreservation, so there are two distinct
        ' DRES2SUBRES values.
        Assert.That(Valor("select count(distinct DRES2SUBRES) from DETALLERESERVAS where DRESIDRESERVA = @p0", id), [Is].EqualTo(2))
    End Sub

    <Test>
    Public Sub UnPrecioEscritoEnUnaCeldaVaciaSeQueda()
        ' Every Triple is taken both nights, so only the Familiar row is listed; every Familiar room is taken the
        ' first night, so its price cell that night is empty.
        Dim cuantas = Function(tipo As Integer, cama As Integer, pax As Integer) CInt(Valor("select count(*) from HABITACIONES where HATIPOHABITACION = @p0 and HAIDCAMA = @p1 and HACAPACIDAD = @p2 and HAESTADO <= 2", tipo, cama, pax))
        ' cuantas counts the rooms of one type, bed and capacity with HAESTADO <= 2. For the
        ' Familiar line, cuantas(4, 5, 4) - 1 rooms here plus Pedro Vacia's one fill every such
        ' room on 20 April, while 21 April stays open.
        NuevaEstancia("Otro Triple", #4/20/2049#, #4/22/2049#, 3, Enumerable.Repeat({3, 4, 3, 75}, cuantas(3, 4, 3)).ToArray())
        NuevaEstancia("Otra Familiar", #4/20/2049#, #4/21/2049#, 4, Enumerable.Repeat({4, 5, 4, 90}, cuantas(4, 5, 4) - 1).ToArray())
        NuevaEstancia("Pedro Vacia", #4/20/2049#, #4/22/2049#, 4, {4, 5, 4, 90})
        Dim gestion = BuscaEnGestion("Pedro Vacia")
        Responder(EnPantalla(Of CambioHabitaciones)(
            Sub(c)
                Assert.That(c.DataGridViewNRdisp.Rows.Count, [Is].EqualTo(1))
                Dim celda = Fila(c.DataGridViewNRdisp, "04054").Cells("D20042049")
                ' An empty price cell holds DBNull.Value, not zero.
                Assert.That(celda.Value, [Is].EqualTo(DBNull.Value))
                c.DataGridViewNRdisp.CurrentCell = celda
                ' The value is typed through the editing control and committed with EndEdit, the
                ' way a user enters it. The grid's own parsing then has to turn the text "80" into
                ' the Decimal 80.
                c.DataGridViewNRdisp.BeginEdit(True)
                c.DataGridViewNRdisp.EditingControl.Text = "80"
                c.DataGridViewNRdisp.EndEdit()
                Assert.That(celda.Value, [Is].EqualTo(80D), Todo())
            End Sub, Function(c) c.PictureBox1))
        Pulsar(gestion.PictureBoxgrreasig)
        SinFallos()
    End Sub

    <Test>
    Public Sub QuitaLasLineasSinHabitacionPeroNoSiYaHayHuespedes()
        ' Two lines over two nights, 12 and 13 April, give four DETALLERESERVAS rows before
        ' anything is removed.
        Dim id = NuevaEstancia("Bruno Quita", #4/12/2049#, #4/14/2049#, 7, {4, 5, 4, 90}, {3, 4, 3, 75})
        Dim gestion = BuscaEnGestion("Bruno Quita")
        Responder(EnPantalla(Of CambioHabitaciones)(
            Sub(c)
                c.CheckBoxvistresMR.Checked = True
                Dim triple = c.DataGridViewreservas2.Rows.Cast(Of DataGridViewRow)().First(Function(r) CInt(r.Cells("DRESTIPOHAB").Value) = 3)
                ' A Triple line with no room set shows "P". In the next test, once DRESHABITACION
                ' is filled, the same cell shows "A".
                Assert.That(triple.Cells("Ckin").Value, [Is].EqualTo("P"))
                c.DataGridViewreservas2.ClearSelection()
                triple.Selected = True
                c.ToolStripMenuItem3.PerformClick()
                ' Removing one Triple row leaves 3 of the 4, and the table check below finds one
                ' Triple row left.
                Assert.That(c.DataGridViewreservas2.Rows.Count, [Is].EqualTo(3), Todo())
            End Sub, Function(c) c.PictureBox1), MsgBoxResult.Yes)
        Pulsar(gestion.PictureBoxgrreasig)
        SinFallos()
        Assert.That(Valor("select count(*) from DETALLERESERVAS where DRESIDRESERVA = @p0 and DRESTIPOHAB = 3", id), [Is].EqualTo(1))

        ' A guest already in a room of the reservation stops it.
        Tabla("insert into DETALLEOCUPACION (DOIDCLIENTE,DOIDRESERVA,DONUMHABIACION,DOFECHA) values (1,@p0,'156','12/04/2049')", id)
        ' Room '156' now has a guest in DETALLEOCUPACION on 12 April and is set on the type-4
        ' lines of this reservation.
        Tabla("update DETALLERESERVAS set DRESHABITACION = '156' where DRESIDRESERVA = @p0 and DRESTIPOHAB = 4", id)
        Responder(EnPantalla(Of CambioHabitaciones)(
            Sub(c)
                c.CheckBoxvistresMR.Checked = True
                c.DataGridViewreservas2.ClearSelection()
                c.DataGridViewreservas2.Rows.Cast(Of DataGridViewRow)().First(Function(r) CStr(r.Cells("Ckin").Value) = "P").Selected = True
                c.ToolStripMenuItem3.PerformClick()
                Assert.That(Todo(), Does.Contain("Hay gente ya asignadas"))
            End Sub, Function(c) c.PictureBox1), MsgBoxResult.Yes)
        Pulsar(gestion.PictureBoxgrreasig)
        SinFallos()
        ' All three rows remain, so this second removal was refused.
        Assert.That(Valor("select count(*) from DETALLERESERVAS where DRESIDRESERVA = @p0", id), [Is].EqualTo(3))
    End Sub

    <Test>
    Public Sub QuitaUnaHabitacionAsignadaDeSuTipoYSinCantidadNoHaceNada()
        Dim id = NuevaEstancia("Carla Asignada", #4/2/2049#, #4/3/2049#, 7, {4, 5, 4, 90}, {3, 4, 3, 75})
        ' Every line gets a room, '156' for type 4 and '256' for the rest, so the Triple line
        ' shows "A".
        Tabla("update DETALLERESERVAS set DRESHABITACION = case DRESTIPOHAB when 4 then '156' else '256' end where DRESIDRESERVA = @p0", id)
        Dim gestion = BuscaEnGestion("Carla Asignada")
        Responder(EnPantalla(Of CambioHabitaciones)(
            Sub(c)
                c.CheckBoxvistresMR.Checked = True
                Dim triple = c.DataGridViewreservas2.Rows.Cast(Of DataGridViewRow)().First(Function(r) CInt(r.Cells("DRESTIPOHAB").Value) = 3)
                Assert.That(triple.Cells("Ckin").Value, [Is].EqualTo("A"))
                c.DataGridViewreservas2.ClearSelection()
                triple.Selected = True
                ' Cancelling the quantity removes nothing.
                c.ToolStripMenuItem3.PerformClick()
                Assert.That(Todo(), Does.Contain("Cantidad no valida"))
                c.DataGridViewreservas2.Rows.Cast(Of DataGridViewRow)().First(Function(r) CInt(r.Cells("DRESTIPOHAB").Value) = 3).Selected = True
                c.ToolStripMenuItem3.PerformClick()
            End Sub, Function(c) c.PictureBox1), MsgBoxResult.Yes, MsgBoxResult.Ok, MsgBoxResult.Yes, "1")
        Pulsar(gestion.PictureBoxgrreasig)
        SinFallos()
        ' With one night each, the two lines made two rows. Removing the Triple leaves only the
        ' row on '156'.
        Assert.That(Tabla("select DRESHABITACION from DETALLERESERVAS where DRESIDRESERVA = @p0", id).Rows.Cast(Of DataRow)().Select(Function(r) CStr(r(0))), [Is].EqualTo({"156"}))
    End Sub

    <Test>
    Public Sub UnaNocheGratisConInvitacionQuedaInvitada()
        ' A price of 0 on 10 April for room '256' gives a free night inside the stay.
        Tabla("update FECHASCONPRECIO set FPPRECIO = 0 where FPNUMHABIT = '256' and FPFECHA = '10/04/2049'")
        Dim id = NuevaEstancia("Ines Invitada", #4/9/2049#, #4/11/2049#, 4, {4, 5, 4, 90})
        Dim gestion = BuscaEnGestion("Ines Invitada")
        Responder(EnPantalla(Of CambioHabitaciones)(
            Sub(c)
                ' With the invitation box ticked, "Director" is the answer stored as
                ' DRESQUIENINVITA on the added line, beside DRESINVITADO = 1.
                c.CheckBoxinvitacionMR.Checked = True
                Elegir(c.DataGridViewNRdisp, Fila(c.DataGridViewNRdisp, "03043"), "D10042049")
                c.ToolStripMenuItem1.PerformClick()
            End Sub, Function(c) c.PictureBox1), "Director", "1")
        Pulsar(gestion.PictureBoxgrreasig)
        SinFallos()
        Assert.That(Tabla("select DRESINVITADO,DRESQUIENINVITA from DETALLERESERVAS where DRESIDRESERVA = @p0 and DRESTIPOHAB = 3", id).Rows(0).ItemArray, [Is].EqualTo({1, "Director"}), Todo())
    End Sub
End Class
