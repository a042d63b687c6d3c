Imports System.Drawing

''' <summary>
''' The floor plan of Asignar habitaciones (ReservarHabitaciones2), reached as the user reaches it: Gestión de
''' reservas › Control habitaciones › Asignar habitaciones, on reservations of April 2049 with bed and breakfast.
''' </summary>
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class ReservarHabitaciones2Tests

    ''' <summary>
    ''' NUnit calls this before every test in the fixture, so each test starts with its own call to
    ''' CreaHabitaciones with these arguments, ahead of the reservations it then builds.
    ''' </summary>
    <SetUp>
    Public Sub Preparar()
        CreaHabitaciones(#4/1/2049#, 40)
    End Sub

    ''' <summary>
    ''' NUnit runs TearDown after every test whose SetUp succeeded, failed tests included, so
    ''' CerrarTodo is reached even when an assertion stops a test halfway.
    ''' </summary>
    <TearDown>
    Public Sub Cerrar()
        CerrarTodo()
    End Sub

    ''' <summary>Opens the floor plan of the holder's reservation; the other answers follow its own.</summary>
    Private Shared Sub EnElPlano(titular As String, cuerpo As Action(Of ReservarHabitaciones2), ParamArray despues() As Object)
        ' The holder's reservation is looked up before any answer is queued, so the lookup itself
        ' is not handled by the answers meant for the screens that follow.
        Dim gestion = BuscaEnGestion(titular)
        ' The answers are listed in the order the screens appear: first the CambioHabitaciones
        ' screen, where PictureBoxNRBOTHABITA is pressed, then the plan, where the test's own body
        ' runs.
        Dim respuestas As New List(Of Object) From {
            EnPantalla(Of CambioHabitaciones)(Sub(c) Pulsar(c.PictureBoxNRBOTHABITA), Function(c) c.PictureBox1),
            EnPantalla(cuerpo, Function(r) r.PictureBox4)}
        ' Whatever a test passes after its body is appended behind the plan's answer. For example,
        ' the MsgBoxResult.Yes values, the "0" and "2" strings and the Action(Of Form) used by the
        ' tests are handed over in the order written.
        respuestas.AddRange(despues)
        ' The answers are queued before the click because the screens they answer are opened by
        ' that click.
        Responder(respuestas.ToArray())
        Pulsar(gestion.PictureBoxgrreasig)
        ' Called only once the click has returned, after the queued answers have had their turn.
        SinFallos()
    End Sub

    ''' <summary>
    ''' Returns the row index in DataGridViewtotales1 whose "codigo" cell equals the given code. For
    ''' example, Tipo(r, "0405") gives the row that CabeceraFila then selects. First throws
    ''' InvalidOperationException when no row has that code, so a missing type fails the test at
    ''' this point.
    ''' </summary>
    Private Shared Function Tipo(r As ReservarHabitaciones2, codigo As String) As Integer
        Return r.DataGridViewtotales1.Rows.Cast(Of DataGridViewRow)().First(Function(f) CStr(f.Cells("codigo").Value) = codigo).Index
    End Function

    Private Shared Sub Asigna(reserva As Integer, habitacion As String, tipo As Integer)
        Tabla("update DETALLERESERVAS set DRESHABITACION = @p1 where DRESIDRESERVA = @p0 and DRESTIPOHAB = @p2", reserva, habitacion, tipo)
    End Sub

    ''' <summary>
    ''' Returns "count/sum" over the reservation's EXTRASRESERVA rows of product 339 for one room.
    ''' SQL Server's CONCAT turns the NULL sum of an empty set into an empty string, so no rows
    ''' gives "0/", and two rows of 4 each give "2/8".
    ''' </summary>
    Private Shared Function Desayunos(reserva As Integer, habitacion As String) As Object
        Return Valor("select concat(count(*), '/', sum(ARCANTIDAD)) from EXTRASRESERVA where ARRESERVA = @p0 and ARHABITACION = @p1 and ARTIPOPRODICTO = 339", reserva, habitacion)
    End Function

    <Test>
    Public Sub AsignaUnaHabitacionLibreDelTipoReservadoYNoMasDeLasReservadas()
        ' The other stay holds room 256 as type 3 on the same nights, which is why the plan must
        ' later refuse that room.
        Asigna(NuevaEstancia("Olga Ocupa", #4/16/2049#, #4/18/2049#, 3, {3, 4, 3, 75}), "256", 3)
        Dim id = NuevaEstancia("Dario Plano", #4/16/2049#, #4/18/2049#, 7, {4, 5, 4, 90}, {3, 4, 3, 75})
        ' The Triple's lines were written without a view request.
        Tabla("update DETALLERESERVAS set DRES2VERCRUZ = null where DRESIDRESERVA = @p0 and DRESTIPOHAB = 3", id)
        EnElPlano("Dario Plano",
            Sub(r)
                ' Selecting the type's row in the totals grid is what brings rooms 156 and 157
                ' onto the plan, shown LimeGreen while free.
                CabeceraFila(r.DataGridViewtotales1, Tipo(r, "0405"))
                Assert.That({r.Buttonh156.BackColor, r.Buttonh157.BackColor}, [Is].EqualTo({Color.LimeGreen, Color.LimeGreen}))
                ' Reduced use with a quantity that is not a number is refused with its message.
                r.CheckBoxConUsoRed.Checked = True
                r.ComboBoxUsoReducido.Text = "dos"
                ' The click is refused while reduced use is on with "dos"; only after unticking
                ' reduced use does the next click take the room and turn it Yellow.
                Pulsar(r.CheckBoxh156)
                Assert.That(Todo(), Does.Contain("No se ha puesto la cantidad correcta en uso reducido"))
                r.CheckBoxConUsoRed.Checked = False
                Pulsar(r.CheckBoxh156)
                Assert.That(r.Buttonh156.BackColor, [Is].EqualTo(Color.Yellow))
                ' The room's 4 guests count once for its two nights, short of the reservation's 7.
                Assert.That({r.LabelresPAXrest.Text, r.LabelresPAXrest.BackColor.Name}, [Is].EqualTo({"4", "Red"}))
                ' One type-4 room is already taken, so a second one exceeds what was reserved. The
                ' click is undone, which leaves the box unchecked.
                Pulsar(r.CheckBoxh157)
                Assert.That(Todo(), Does.Contain("HAS SELECCIONADO MAS HABITACIONES DE LAS QUE HAS RESERVADO"))
                Assert.That(r.CheckBoxh157.Checked, [Is].False)
                ' The only Triple is taken by another reservation those nights.
                CabeceraFila(r.DataGridViewtotales1, Tipo(r, "0304"))
                ' The box is disabled rather than merely unchecked, so the room cannot be ticked
                ' at all.
                Assert.That(r.CheckBoxh256.Enabled, [Is].False)
                Assert.That(r.Buttonh256.BackColor, [Is].Not.EqualTo(Color.LimeGreen))
                ' With the server out of reach, ticking a room shows its own message.
                Assert.That(SinServidor(Sub() Pulsar(r.CheckBoxh157)), Does.Contain("No se ha podido conectar al servidor"))
            End Sub)
        ' Only the first distinct room is read. It must be 156, the one room ticked on the plan.
        Assert.That(Tabla("select distinct DRESHABITACION from DETALLERESERVAS where DRESIDRESERVA = @p0 and DRESTIPOHAB = 4", id).Rows(0)(0), [Is].EqualTo("156"))
        ' The two nightly type-3 lines stay without a room, since 256 was never available. The
        ' type-4 lines all carry 156.
        Assert.That(Valor("select count(*) from DETALLERESERVAS where DRESIDRESERVA = @p0 and DRESHABITACION is null", id), [Is].EqualTo(2))
        ' Two rows summing to 8 match the room's 4 guests over its two nights.
        Assert.That(Desayunos(id, "156"), [Is].EqualTo("2/8"))
    End Sub

    <Test>
    Public Sub AlCambiarDeHabitacionSeLlevaLosHuespedesYSusComidas()
        ' The stay starts with 156 already assigned, extras attached to 156 and a guest placed in
        ' 156, so the move has something of each kind to carry.
        Dim id = NuevaEstancia("Elena Mueve", #4/20/2049#, #4/22/2049#, 4, {4, 5, 4, 90})
        Asigna(id, "156", 4)
        Funciones.AñadeExtras2(id, "156", "0", "8")
        Dim huesped = Valor("insert into CLIENTES (USNOMBRE,USAPELLIDO1,USDNI) values ('Elena','Mueve','12345678Z'); select SCOPE_IDENTITY()")
        Tabla("insert into DETALLEOCUPACION (DOIDCLIENTE,DONUMHABIACION,DOIDRESERVA,DOFECHA,DODIAS) values (@p0,'156',@p1,'20/04/2049',2)", huesped, id)
        EnElPlano("Elena Mueve",
            Sub(r)
                ' The plan opens with the reservation's assigned room already ticked.
                Assert.That(r.CheckBoxh156.Checked, [Is].True)
                Pulsar(r.CheckBoxh156)
                ' Releasing the only room takes its 4 guests off once, not once a night.
                Assert.That({r.LabelresPAXrest.Text, r.LabelresPAXrest.BackColor.Name}, [Is].EqualTo({"0", "Red"}))
                CabeceraFila(r.DataGridViewtotales1, Tipo(r, "0405"))
                ' Ticking 157 after releasing 156 moves the stay. The Yes queued after the body is
                ' there for the question this move is expected to raise.
                Pulsar(r.CheckBoxh157)
                Assert.That(Todo(), Does.Contain("Huspedes cambiados con éxito"))
                ' With a room held again the count is back to 4, which now fills the reservation's
                ' 4 and turns LightGray instead of Red.
                Assert.That({r.LabelresPAXrest.Text, r.LabelresPAXrest.BackColor.Name}, [Is].EqualTo({"4", "LightGray"}))
            End Sub, MsgBoxResult.Yes)
        ' The guest's occupation row now points to the new room.
        Assert.That(Valor("select DONUMHABIACION from DETALLEOCUPACION where DOIDRESERVA = @p0 and DOIDCLIENTE = @p1", id, huesped), [Is].EqualTo("157"))
        ' Both nights moved, not only the first.
        Assert.That(Valor("select count(*) from DETALLERESERVAS where DRESIDRESERVA = @p0 and DRESHABITACION = '157'", id), [Is].EqualTo(2))
        Assert.That(Desayunos(id, "157"), [Is].EqualTo("2/8"))
        ' No rows are left on 156, so the count is 0 and the empty sum leaves nothing after the
        ' slash.
        Assert.That(Desayunos(id, "156"), [Is].EqualTo("0/"))
    End Sub

    <Test>
    Public Sub QuitaHabitacionesDeLaReservaYAlCerrarSueltaLosHuespedesSinHabitacion()
        ' The stay has lines of type 4 and type 3. Extras are put on 256, and guest 1 is placed in
        ' 157, a room this reservation never holds.
        Dim id = NuevaEstancia("Fausto Quita", #4/23/2049#, #4/25/2049#, 7, {4, 5, 4, 90}, {3, 4, 3, 75})
        Asigna(id, "156", 4)
        Asigna(id, "256", 3)
        Funciones.AñadeExtras2(id, "256", "1", "8")
        Tabla("insert into EXTRASRESERVA (ARRESERVA,ARTIPOPRODICTO,ARCANTIDAD,ARFECHA,ARLISTADO) values (@p0,339,1,'24/04/2049',1)", id)
        Tabla("insert into DETALLEOCUPACION (DOIDCLIENTE,DONUMHABIACION,DOIDRESERVA,DOFECHA,DODIAS) values (1,'157',@p0,'23/04/2049',2)", id)
        EnElPlano("Fausto Quita",
            Sub(r)
                ' Guests are counted once a room, not once a night, against the reservation's 7.
                Assert.That({r.LabelresPAX.Text, r.LabelresPAXrest.Text, r.LabelresPAXrest.BackColor.Name}, [Is].EqualTo({"7", "7", "LightGray"}))
                ' Removal with nothing selected must stop at its message before any row is
                ' touched.
                r.DataGridViewrhhabitas.ClearSelection()
                Pulsar(r.PictureBox5)
                Assert.That(Todo(), Does.Contain("No has seleccionado nunguna"))
                ' Each row's selection is set from the comparison, so rows of 156 are deselected
                ' in the same pass that selects the 256 rows.
                For Each fila As DataGridViewRow In r.DataGridViewrhhabitas.Rows
                    fila.Selected = CStr(fila.Cells("DRESHABITACION").Value) = "256"
                Next
                ' The two queued Yes answers are for the questions the removal raises.
                Pulsar(r.PictureBox5)
                ' The grid held four rows (two rooms by two nights) and keeps the two nightly rows
                ' of 156.
                Assert.That(r.DataGridViewrhhabitas.Rows.Count, [Is].EqualTo(2))
                ' Only 156's 4 guests remain, under the reservation's 7, hence Red.
                Assert.That({r.LabelresPAXrest.Text, r.LabelresPAXrest.BackColor.Name}, [Is].EqualTo({"4", "Red"}))
            End Sub, MsgBoxResult.Yes, MsgBoxResult.Yes)
        ' The database keeps just the two lines of 156.
        Assert.That(Valor("select count(*) from DETALLERESERVAS where DRESIDRESERVA = @p0", id), [Is].EqualTo(2))
        ' The extras on 256 went with the removed room: the count is 0 and the sum is empty.
        Assert.That(Desayunos(id, "256"), [Is].EqualTo("0/"))
        ' The room's guests go back to the reservation's breakfast line, one row a night.
        Assert.That(Valor("select ARCANTIDAD from EXTRASRESERVA where ARRESERVA = @p0 and ARHABITACION is null", id), [Is].EqualTo(7))
        ' Guest 1 sat in 157, which is no room of the reservation, so the plan's closing removes
        ' that occupation row and none remain.
        Assert.That(Valor("select count(*) from DETALLEOCUPACION where DOIDRESERVA = @p0", id), [Is].EqualTo(0))
    End Sub

    <Test>
    Public Sub CambiaLosPreciosDeLasNochesElegidasConSuDescuento()
        Dim id = NuevaEstancia("Gema Precio", #4/26/2049#, #4/28/2049#, 4, {4, 5, 4, 90})
        Asigna(id, "156", 4)
        EnElPlano("Gema Precio",
            Sub(r)
                ' Saving prices with nothing selected must stop at its message.
                r.DataGridViewrhhabitas.ClearSelection()
                Pulsar(r.PictureBox2)
                Assert.That(Todo(), Does.Contain("Nada seleccionado que actualizar"))
                For Each fila As DataGridViewRow In r.DataGridViewrhhabitas.Rows
                    fila.Selected = True
                Next
                ' The extra-bed change is checked against the room before any price is written, so
                ' 156 refuses it.
                r.CheckBoxsupletoria.Checked = True
                Pulsar(r.PictureBoxrhmodf)
                Assert.That(Todo(), Does.Contain("En la habitación 156 no cabe una cama supletoria"))
                r.CheckBoxsupletoria.Checked = False
                r.TextBoxrhdto.Text = "10"
                ' 81 is the 90 of the stay's line less the 10% discount, applied to each selected
                ' night.
                Pulsar(r.PictureBoxrhmodf)
                Assert.That(r.DataGridViewrhhabitas.Rows.Cast(Of DataGridViewRow)().Select(Function(f) CDec(f.Cells("DRESPRECIO").Value)), [Is].EqualTo({81D, 81D}))
                ' Reduced use: 0 guests is refused and asked again, 2 is taken, counted once for the room's two nights.
                r.CheckBoxUsoRed.Checked = True
                ' The strings "0" and "2" passed after the body answer the quantity question in
                ' order: 0 is refused with "Cantidad no valida" and asked again, and 2 is
                ' accepted.
                Pulsar(r.PictureBoxrhmodf)
                Assert.That(Todo(), Does.Contain("Cantidad no valida"))
                ' Both nightly rows take the reduced quantity of 2.
                Assert.That(r.DataGridViewrhhabitas.Rows.Cast(Of DataGridViewRow)().Select(Function(f) CInt(f.Cells("DRESPAXREAL").Value)), [Is].EqualTo({2, 2}))
                Assert.That(r.LabelresPAXrest.Text, [Is].EqualTo("2"))
                ' Cancelling the question leaves the edit.
                r.CheckBoxUsoRed.Checked = True
                Pulsar(r.PictureBoxrhmodf)
                r.CheckBoxUsoRed.Checked = False
                ' PictureBox2 saves the prices shown in the grid and writes their traces.
                Pulsar(r.PictureBox2)
                Assert.That(Todo(), Does.Contain("Precios cambiados y trazados con éxito"))
            End Sub, "0", "2")
        ' Both stored nights keep the discounted 81.
        Assert.That(Tabla("select DRESPRECIO from DETALLERESERVAS where DRESIDRESERVA = @p0", id).Rows.Cast(Of DataRow)().Select(Function(f) f(0)), [Is].EqualTo({81D, 81D}))
        ' Two trace rows with action 37 match the two nightly lines saved.
        Assert.That(Valor("select count(*) from TRAZAS where TZRESERVA = @p0 and TZIDACCION = 37", id), [Is].EqualTo(2))
    End Sub

    <Test>
    Public Sub ExportaLasHabitacionesAExcelYMuestraLaFichaDeUna()
        Dim id = NuevaEstancia("Hugo Excel", #4/29/2049#, #5/1/2049#, 7, {4, 5, 4, 90}, {3, 4, 3, 75})
        ' Two rooms over two nights give the four grid rows the export is compared against.
        Asigna(id, "157", 4)
        Asigna(id, "256", 3)
        Dim ficha As String = Nothing
        EnElPlano("Hugo Excel",
            Sub(r)
                ' ExcelMostrado returns the sheet produced by clicking PictureBox1CCLI.
                Dim hoja = ExcelMostrado(Sub() Pulsar(r.PictureBox1CCLI))
                ' Only visible columns are exported. They are ordered by Index, so sheet column i
                ' + 1 holds the i-th of them.
                Dim columnas = r.DataGridViewrhhabitas.Columns.Cast(Of DataGridViewColumn)().Where(Function(c) c.Visible).OrderBy(Function(c) c.Index).ToList()
                ' The header row is sheet row 7.
                Assert.That(columnas.Select(Function(c, i) hoja.Cell(7, i + 1).GetString()), [Is].EqualTo(columnas.Select(Function(c) c.HeaderText)))
                Assert.That(r.DataGridViewrhhabitas.Rows.Count, [Is].EqualTo(4))
                For Each fila As DataGridViewRow In r.DataGridViewrhhabitas.Rows
                    ' Data starts on sheet row 8, so grid row n sits on row n + 8. Leido is
                    ' applied to both sides so sheet and grid values are compared the same way.
                    Assert.That(columnas.Select(Function(c, i) Leido(hoja.Cell(fila.Index + 8, i + 1))),
                                [Is].EqualTo(columnas.Select(Function(c) Leido(fila.Cells(c.Index).Value))), "fila " & fila.Index)
                Next
                ' Row 12 is 8 + 4, the first row after the data, and must be empty.
                Assert.That(hoja.Cell(12, 1).IsEmpty())
                ' The room card opens from this click and is handled by the Action(Of Form) queued
                ' after the body.
                r.Buttonh256.PerformClick()
            End Sub,
            New Action(Of Form)(Sub(f)
                                    ' The room name is captured into ficha, and the form is closed
                                    ' so the chain of screens can end.
                                    ficha = CStr(CType(f, VerHabitacion).DataGridViewvhhabita.Rows(0).Cells("HANOMBRE").Value)
                                    f.Close()
                                End Sub))
        ' Checked after EnElPlano returns, through the captured variable, since the card form is
        ' already closed.
        Assert.That(ficha, [Is].EqualTo("Prueba 256"))
    End Sub
End Class
