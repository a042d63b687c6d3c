''' <summary>
''' Rooms and priced nights of the reservation tests, as ConfigHabitaciones and Creafechas leave them: two
''' doubles and two singles of their own room and bed types, priced every night of March to May 2048 (doubles 70,
''' 90 on Saturday and Sunday; singles 45). Each test keeps to its own nights.
''' </summary>
Public Module Reservas15
    ''' <summary>
    ''' The codes join room type, bed type and guests, as the availability grid builds them: 15+15+2
    ''' for the double and 16+16+1 for the single. The booked grid uses type and bed only, so the
    ''' same rooms appear there as 1515 and 1616.
    ''' </summary>
    Public Const Doble As String = "15152", Individual As String = "16161"

    Public Sub Preparar()
        ' What the login leaves for the administrator (EMID 1).
        UsuarioActivo = "1"
        IDEmpleado = "1"
        ' Each insert is guarded by not exists, so repeated calls add nothing.
        Tabla("insert into TIPOHABITACION (CHID,CHNOMBRE) select 15,'Suite prueba' where not exists (select 1 from TIPOHABITACION where CHID = 15)")
        Tabla("insert into TIPOHABITACION (CHID,CHNOMBRE) select 16,'Estudio prueba' where not exists (select 1 from TIPOHABITACION where CHID = 16)")
        Tabla("insert into TIPOCAMA (TCID,TCNOMBRECAMA,TCCAPACIDAD) select 15,'Cama doble prueba',2 where not exists (select 1 from TIPOCAMA where TCID = 15)")
        Tabla("insert into TIPOCAMA (TCID,TCNOMBRECAMA,TCCAPACIDAD) select 16,'Cama sola prueba',1 where not exists (select 1 from TIPOCAMA where TCID = 16)")
        ' Each entry holds the room number, its type, and its base price. The type number also
        ' serves as the bed id.
        For Each h In {({"1501", 15, 70}), ({"1502", 15, 70}), ({"1511", 16, 45}), ({"1512", 16, 45})}
            ' An existing room is skipped along with its priced nights, so prices are never
            ' inserted twice.
            If Valor("select count(*) from HABITACIONES where HANUMEROHAB = @p0", h(0)) > 0 Then Continue For
            Tabla("insert into HABITACIONES (HANUMEROHAB,HANOMBRE,HATIPOHABITACION,HATIPOESTACIA,HAIDCALEFACCION,HAIDCAMA,HAPRECIO,HACAPACIDAD,
                HABANO,HALAVABO,HADUCHA,HAWC,HAREFORMADO,HAVISTACRUZ,HASISUPLETORIA,HASILLARUEDAS,HABLOQUEADA)
                values (@p0,@p0,@p1,1,1,@p1,@p2,@p3,'N','S','S','S','N','N','N','N',0)", h(0), h(1), h(2), If(h(1) = 15, 2, 1))
            ' 92 days starting on 1 March cover 31 days of March, 30 of April and 31 of May, up to
            ' 31 May.
            For Each fecha In Enumerable.Range(0, 92).Select(Function(d) #3/1/2048#.AddDays(d))
                ' Only doubles cost more at the weekend. For example, 7 March 2048 is a Saturday,
                ' so the double costs 90 that night and the single costs 45.
                Dim precio = If(h(1) = 15 And (fecha.DayOfWeek = DayOfWeek.Saturday Or fecha.DayOfWeek = DayOfWeek.Sunday), 90, h(2))
                ' Dates are written as dd/MM/yyyy, and @p3 fills both the type and the bed type.
                Tabla("insert into FECHASCONPRECIO (FPFECHA,FPNUMHABIT,FPPRECIO,FPTIPOHAB,FPTIPOCAMA,FPBLOQUEADA) values (@p0,@p1,@p2,@p3,@p3,0)",
                      fecha.ToString("dd/MM/yyyy"), h(0), precio, h(1))
            Next
        Next
    End Sub

    ''' <summary>The row of a grid with that code (availability: type+bed+pax; booked: type+bed).</summary>
    Public Function Fila(rejilla As DataGridView, codigo As String) As DataGridViewRow
        ' SingleOrDefault gives Nothing when no row has the code, which the tests use to mean that
        ' the type is gone; it throws if two rows share the code.
        Return rejilla.Rows.Cast(Of DataGridViewRow)().SingleOrDefault(Function(r) CStr(r.Cells("codigo").Value) = codigo)
    End Function

    ''' <summary>Selects, as the user does, the price cells of the given nights (ddMMyyyy) of one room type.</summary>
    Public Sub Elegir(rejilla As DataGridView, codigo As String, ParamArray noches() As String)
        rejilla.ClearSelection()
        Dim f = Fila(rejilla, codigo)
        ' Price columns are named D plus the night as ddMMyyyy. The last night becomes the current
        ' cell, so it is the cell left in edit.
        rejilla.CurrentCell = f.Cells("D" & noches(noches.Length - 1))
        For Each noche In noches
            f.Cells("D" & noche).Selected = True
        Next
        ' The right click on the last cell leaves it in edit, as under Mono.
        rejilla.BeginEdit(True)
    End Sub

    ''' <summary>Adds cuantas rooms of one type for the given nights through the grid's menu "Añadir a la reserva".</summary>
    Public Sub Añadir(nr As NuevaReserva2, codigo As String, cuantas As Integer, ParamArray noches() As String)
        Elegir(nr.DataGridViewNRdisp, codigo, noches)
        ' The count is queued as the answer before the menu item runs, because the menu item asks
        ' how many rooms to add.
        Responder(CStr(cuantas))
        nr.ToolStripMenuItem1.PerformClick()
    End Sub

    ''' <summary>
    ''' A reservation saved through Nueva reserva, as the user makes it: a double and a single every night, bed and
    ''' breakfast unless another régimen is given, three guests, paid by card, in the name of nombre QUINCE.
    ''' </summary>
    Public Function Guardada(desde As Date, hasta As Date, nombre As String, Optional regimen As Func(Of NuevaReserva2, CheckBox) = Nothing) As Integer
        Dim nr = Nueva(desde, hasta)
        ' If no régimen is given, the bed and breakfast box is used; the chosen function is then
        ' applied to the form to get the box to tick.
        Dim casilla = If(regimen, Function(n) n.CheckBoxnrdey)(nr)
        casilla.Checked = True
        ' Nights run from desde up to the day before hasta. For example, 1 to 4 May gives
        ' 01052048, 02052048 and 03052048, so the departure day is never booked.
        Dim noches = Enumerable.Range(0, (hasta - desde).Days).Select(Function(d) desde.AddDays(d).ToString("ddMMyyyy")).ToArray()
        Añadir(nr, Doble, 1, noches)
        Añadir(nr, Individual, 1, noches)
        nr.TextBoxNRPAX.Text = "3"
        nr.ComboBoxnrproced.SelectedIndex = 0
        nr.TextBoxNRNOM.Text = nombre
        nr.TextBoxNR1APE.Text = "Quince"
        nr.TextBoxNRTELEF.Text = "600150150"
        nr.TextBoxNREMAIL.Text = "quince@example.com"
        nr.CheckBoxNRTarj.Checked = True
        ' The number is read before saving, because after a save the screen takes a new number.
        Dim numero = CInt(nr.Labelnumres2NR.Text)
        Responder()
        Pulsar(nr.PictureBoxGuardaRes)
        Assert.That(Todo(), Does.Contain("Reserva guardada con exito"))
        ' Closing the screen after the save leaves the next test without an open Nueva reserva.
        nr.Close()
        Return numero
    End Function

    ''' <summary>A new reservation for the stay.</summary>
    Public Function Nueva(desde As Date, hasta As Date) As NuevaReserva2
        Responder()
        Dim nr As New NuevaReserva2()
        ' The form is shown before the dates are set.
        nr.Show()
        nr.DateTimePickerNRININR.Value = desde
        nr.DateTimePickerNRFINNR.Value = hasta
        Return nr
    End Function
End Module

<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class NuevaReserva2Tests

    <SetUp>
    Public Sub Datos()
        Preparar()
    End Sub

    ''' <summary>Closing the screen, as the user does, drops its unsaved number and rooms.</summary>
    <TearDown>
    Public Sub Cerrar()
        ' The open forms are copied to a list first, because closing a form removes it from
        ' Application.OpenForms while the loop is running.
        For Each nr In Application.OpenForms.OfType(Of NuevaReserva2)().ToList()
            nr.Close()
        Next
        CerrarTodo()
    End Sub

    Private Shared Function Lineas(numero As Integer) As String()
        ' Each line reads as type, day, whole price, then the room if one is set, for example "15
        ' 27 70 1501". Lines are sorted by type, date and subreserva, so the expected arrays
        ' depend on that order.
        Return Tabla("select DRESTIPOHAB,DRESFECHA,DRESPRECIO,DRESHABITACION from DETALLERESERVAS where DRESIDRESERVA = @p0 order by DRESTIPOHAB,DRESFECHA,DRES2SUBRES", numero).
            Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0) & " " & CDate(r(1)).Day & " " & CInt(r(2)) & If(IsDBNull(r(3)), "", " " & r(3)))).ToArray()
    End Function

    <Test>
    Public Sub AbreConSuNumeroYMuestraPreciosYDisponibilidadPorNoche()
        Dim nr = Nueva(#3/6/2048#, #3/9/2048#)
        Dim numero = CInt(nr.Labelnumres2NR.Text)
        ' The number exists as soon as the screen opens, but its reservation has no start date
        ' until it is saved.
        Assert.That(Valor("select RESFECHAINI from RESERVAS where RESID = @p0", numero), [Is].EqualTo(DBNull.Value), Todo())

        Dim precios = Fila(nr.DataGridViewNRdisp, Doble)
        Assert.That(precios.Cells("Tipo_habitación").Value, [Is].EqualTo("Suite prueba - Cama doble prueba - Pax 2"))
        ' The 7th and 8th of March 2048 fall on a weekend, so the double costs 90 on those nights
        ' and 70 on the 6th.
        Assert.That({precios.Cells("D06032048").Value, precios.Cells("D07032048").Value, precios.Cells("D08032048").Value}, [Is].EqualTo({70, 90, 90}))
        Assert.That(nr.DataGridViewNRdisp.Columns.Contains("D09032048"), [Is].False, "la noche de salida no se cuenta")
        ' With nothing booked, both rooms of each type are free.
        Assert.That(Fila(nr.DataGridViewnrdisp2, Doble).Cells("D07032048").Value, [Is].EqualTo(2))
        Assert.That(Fila(nr.DataGridViewnrdisp2, Individual).Cells("D07032048").Value, [Is].EqualTo(2))

        ' Refreshing for a day already past is refused.
        nr.DateTimePickerNRININR.Value = Date.Today.AddDays(-1)
        Responder()
        Pulsar(nr.PictureBox5)
        Assert.That(Todo(), Does.Contain("Fecha no valida"))
    End Sub

    <Test>
    Public Sub OtraPantallaDelMismoEmpleadoTomaOtroNumero()
        Dim primera = Nueva(#4/3/2048#, #4/5/2048#)
        Dim numero = CInt(primera.Labelnumres2NR.Text)
        primera.CheckBoxnrsolo.Checked = True
        Añadir(primera, Doble, 1, "03042048", "04042048")
        ' The same employee opens Nueva reserva on another workstation.
        Dim segunda = Nueva(#4/3/2048#, #4/5/2048#)
        ' Each screen takes its own number even for the same employee, and the first screen's two
        ' double nights stay on its own number.
        Assert.That(CInt(segunda.Labelnumres2NR.Text), [Is].Not.EqualTo(numero))
        Assert.That(Lineas(numero), Has.Length.EqualTo(2), "la primera conserva sus habitaciones")
    End Sub

    <Test>
    Public Sub TrasGuardarConMediaPensionAlmuerzoLaSiguientePideSuRegimen()
        Dim nr = Nueva(#4/10/2048#, #4/11/2048#)
        nr.CheckBoxMPAlmuerzo.Checked = True
        Añadir(nr, Individual, 1, "10042048")
        nr.TextBoxNRPAX.Text = "1"
        nr.ComboBoxnrproced.SelectedIndex = 0
        nr.TextBoxNRNOM.Text = "Marta"
        nr.TextBoxNR1APE.Text = "Quince"
        nr.TextBoxNRTELEF.Text = "600150444"
        nr.TextBoxNREMAIL.Text = "marta@example.com"
        Responder()
        Pulsar(nr.PictureBoxGuardaRes)
        Assert.That(Todo(), Does.Contain("Reserva guardada con exito"))

        ' The save cleared the régimen boxes, so adding a room right after it asks for a régimen
        ' again.
        Responder()
        nr.ToolStripMenuItem1.PerformClick()
        Assert.That(Todo(), Does.Contain("Falta por poner el regimen"))
    End Sub

    <Test>
    Public Sub SinPrecioDeLaCenaLoDiceAlGuardar()
        ' Moving product 363 away makes the dinner price lookup find nothing; the Finally block
        ' moves it back even if the test fails.
        Tabla("update TPVHOSPEDERIA.dbo.Productos set IDProducto = 99363 where IDProducto = 363")
        Try
            Dim nr = Nueva(#4/17/2048#, #4/18/2048#)
            nr.CheckBoxnrMPce.Checked = True
            Añadir(nr, Individual, 1, "17042048")
            nr.TextBoxNRPAX.Text = "1"
            nr.ComboBoxnrproced.SelectedIndex = 0
            nr.TextBoxNRNOM.Text = "Nuria"
            nr.TextBoxNR1APE.Text = "Quince"
            nr.TextBoxNRTELEF.Text = "600150555"
            nr.TextBoxNREMAIL.Text = "nuria@example.com"
            Responder()
            Pulsar(nr.PictureBoxGuardaRes)
            Assert.That(Todo(), Does.Contain("No se ha podido obtener los precios del menu"))
        Finally
            Tabla("update TPVHOSPEDERIA.dbo.Productos set IDProducto = 363 where IDProducto = 99363")
        End Try
    End Sub

    <Test>
    Public Sub AñadeDosTiposDeHabitacionConElPrecioDeCadaNoche()
        Dim nr = Nueva(#3/13/2048#, #3/16/2048#)
        Dim numero = CInt(nr.Labelnumres2NR.Text)
        ' With no régimen ticked, the menu refuses to add rooms.
        nr.ToolStripMenuItem1.PerformClick()
        Assert.That(Todo(), Does.Contain("Falta por poner el regimen"))

        nr.CheckBoxnrMPce.Checked = True
        ' Preparar creates only two doubles, so asking for three is refused and nothing is added.
        Añadir(nr, Doble, 3, "13032048", "14032048", "15032048")
        Assert.That(Todo(), Does.Contain("No hay suficientes habitaciones de este tipo libres"))
        Añadir(nr, Doble, 2, "13032048", "14032048", "15032048")
        Añadir(nr, Individual, 1, "13032048", "14032048")

        ' Two doubles for three nights and one single for two nights give 8 lines. The doubles
        ' cost 70 on the 13th and 90 on the weekend nights of the 14th and 15th.
        Assert.That(Lineas(numero), [Is].EqualTo({"15 13 70", "15 13 70", "15 14 90", "15 14 90", "15 15 90", "15 15 90", "16 13 45", "16 14 45"}), Todo())
        Assert.That(Tabla("select distinct DRES2SUBRES from DETALLERESERVAS where DRESIDRESERVA = @p0", numero).Rows.Count, [Is].EqualTo(3), "una subreserva por habitación")
        Dim reservadas = nr.DataGridViewreservas.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("codigo").Value & " " & CInt(r.Cells("Precio").Value) & " " & r.Cells("D13032048").Value & r.Cells("D15032048").Value)
        ' The booked grid groups the lines by code and price, and each cell counts rooms. The
        ' double at 70 has 2 rooms on the 13th and none on the 15th, while the double at 90 has
        ' the reverse.
        Assert.That(reservadas, [Is].EquivalentTo({"1515 70 20", "1515 90 02", "1616 45 10"}))
        ' No line is invited, so IV is blank like the other flags that are not set.
        Assert.That(nr.DataGridViewreservas.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("IV").Value), [Is].All.EqualTo(DBNull.Value))
        ' The row for doubles leaves the availability grid once both doubles are taken on every
        ' night.
        Assert.That(Fila(nr.DataGridViewnrdisp2, Doble), [Is].Null, "ya no quedan dobles")
        Assert.That(Fila(nr.DataGridViewnrdisp2, Individual).Cells("D14032048").Value, [Is].EqualTo(1))
    End Sub

    <Test>
    Public Sub QuitaHabitacionesSalvoLaQueYaTieneHuespedes()
        ' Another reservation keeps a single without room the night of the 28th.
        Dim otra = Valor("insert into RESERVAS (RESFECHAINI,RESFECHAFIN,RESOBSERVACION) values ('28/03/2048','29/03/2048','Otra quince'); select SCOPE_IDENTITY()")
        Tabla("insert into DETALLERESERVAS (DRESIDRESERVA,DRESFECHA,DRESTIPOHAB,DRESTIPOCAMA,DRESPRECIO,DRESPAXREAL) values (@p0,'28/03/2048',16,16,45,1)", otra)
        Dim nr = Nueva(#3/27/2048#, #3/30/2048#)
        Dim numero = CInt(nr.Labelnumres2NR.Text)
        nr.CheckBoxnrMPce.Checked = True
        Añadir(nr, Doble, 2, "27032048", "28032048", "29032048")
        Añadir(nr, Individual, 1, "27032048", "28032048")
        ' One double already has its room and a guest.
        Tabla("update DETALLERESERVAS set DRESHABITACION = '1501' where DRESIDRESERVA = @p0 and DRES2SUBRES = 0", numero)
        Tabla("insert into DETALLEOCUPACION (DOIDRESERVA,DONUMHABIACION,DOIDCLIENTE) values (@p0,'1501',0)", numero)
        Pulsar(nr.PictureBox5)

        Dim resumen = nr.DataGridViewreservas2
        ' Single throws unless exactly one summary line matches the check-in mark, the type and
        ' the day.
        Dim linea = Function(ckin As String, tipo As Integer, dia As Integer) resumen.Rows.Cast(Of DataGridViewRow).Single(
            Function(r) r.Cells("Ckin").Value = ckin And r.Cells("DRESTIPOHAB").Value = tipo And CDate(r.Cells("DRESFECHA").Value).Day = dia)
        resumen.ClearSelection()
        linea("X", 15, 27).Selected = True
        Responder()
        nr.ToolStripMenuItem3.PerformClick()
        Assert.That(Todo(), Does.Contain("Ya han hecho Check-in en esa habitación"))
        resumen.ClearSelection()
        linea("P", 15, 28).Selected = True
        ' The answers are used in order: Yes for the confirmation, then 1.
        Responder(MsgBoxResult.Yes, "1")
        nr.ToolStripMenuItem3.PerformClick()
        Assert.That(Todo(), Does.Contain("No se puede eliminar, tiene ya huesped asignado"))
        resumen.ClearSelection()
        linea("P", 16, 28).Selected = True
        Responder(MsgBoxResult.Yes, "1")
        nr.ToolStripMenuItem3.PerformClick()
        ' The doubles are unchanged, and the single keeps only the night of the 27th.
        Assert.That(Lineas(numero), [Is].EqualTo({"15 27 70 1501", "15 27 70", "15 28 90 1501", "15 28 90", "15 29 90 1501", "15 29 90", "16 27 45"}), Todo())
        Assert.That(Lineas(otra), [Is].EqualTo({"16 28 45"}), "la de otra reserva sigue")

        ' The whole type goes from the booked grid's menu.
        nr.DataGridViewreservas.ClearSelection()
        ' Choosing the 1616 row of the booked grid removes the single on every night at once.
        Fila(nr.DataGridViewreservas, "1616").Selected = True
        Responder(MsgBoxResult.Yes)
        nr.ToolStripMenuItem2.PerformClick()
        Assert.That(Lineas(numero).Any(Function(l) l.StartsWith("16")), [Is].False, Todo())
        Pulsar(nr.PictureBox5)
        ' After the refresh, both singles are free again on the 27th.
        Assert.That(Fila(nr.DataGridViewnrdisp2, Individual).Cells("D27032048").Value, [Is].EqualTo(2))
    End Sub

    <Test>
    Public Sub BuscaElClientePorNombreTelefonoTextoYGrupo()
        Dim nr = Nueva(#3/6/2048#, #3/7/2048#)
        Pulsar(nr.ButtonNRBUSNOM)
        Assert.That(Todo(), Does.Contain("Falta poner el Nombre"))
        ' The customer already written for this number (a save refused further on leaves it).
        Tabla("insert into CLIENTESRESERVA (USNOMBRE,USAPELLIDO1,USAPELLIDO2,USTELEFONOMOVIL,USEMAIL,USGRUPO,USRESERVA) values ('IRENE','QUINCE','SOTO','699150150','irene@example.com','CORO QUINCE',@p0)", CInt(nr.Labelnumres2NR.Text))

        nr.TextBoxNRNOM.Text = "IRENE"
        nr.TextBoxNR1APE.Text = "QUINCE"
        Pulsar(nr.ButtonNRBUSNOM)
        Assert.That({nr.TextBoxNR2APE.Text, nr.TextBoxNRTELEF.Text, nr.TextBoxNREMAIL.Text}, [Is].EqualTo({"SOTO", "699150150", "irene@example.com"}), Todo())

        nr.TextBoxNRNOM.Text = ""
        nr.TextBoxNRTELEF.Text = "699150150"
        Pulsar(nr.Buttonnrbustelef)
        Assert.That(nr.TextBoxNRNOM.Text, [Is].EqualTo("IRENE"))

        nr.TextBoxNRNOM.Text = ""
        ' Typing into TextBoxbn fills ListBoxbn without a click, and the list must hold just this
        ' customer.
        nr.TextBoxbn.Text = "IRENE QUIN"
        Assert.That(nr.ListBoxbn.Items.Count, [Is].EqualTo(1), Todo())
        nr.ListBoxbn.SelectedIndex = 0
        Pulsar(nr.ListBoxbn)
        Assert.That({nr.TextBoxNRNOM.Text, nr.TextBoxNR1APE.Text}, [Is].EqualTo({"IRENE", "QUINCE"}))

        nr.CheckBoxnrEsGrupo.Checked = True
        nr.TextBoxnrgrupobus.Text = "CORO QUI"
        ' FindStringExact picks the group whose name matches exactly among those listed for the
        ' partial text.
        nr.ListBoxnrgrupo.SelectedIndex = nr.ListBoxnrgrupo.FindStringExact("CORO QUINCE")
        Pulsar(nr.ListBoxnrgrupo)
        Assert.That(nr.TextBoxnrgrupobus.Text, [Is].EqualTo("CORO QUINCE"))
    End Sub

    <Test>
    Public Sub CompruebaLaTarjetaYSuCaducidad()
        Dim nr = Nueva(#3/6/2048#, #3/7/2048#)
        ' This number differs in its last digit from the valid one, and the refusal shows
        ' PictureBoxtno.
        nr.MaskedTextBox2.Text = "4111 1111 1111 1112"
        nr.MaskedTextBox1.Text = "12/29"
        Pulsar(nr.Button2)
        Assert.That(Todo(), Does.Contain("La tarjeta de crédito no es válida."))
        Assert.That(nr.PictureBoxtno.Visible, [Is].True)

        nr.MaskedTextBox2.Text = "4111 1111 1111 1111"
        ' The valid number with an expiry already past is refused for its date.
        nr.MaskedTextBox1.Text = "01/20"
        Responder()
        Pulsar(nr.Button2)
        Assert.That(Todo(), Does.Contain("Fecha caducidad de la tarjeta no valida"))

        nr.MaskedTextBox1.Text = "12/99"
        Responder()
        Pulsar(nr.Button2)
        ' With a valid number and expiry nothing is shown at all, and only PictureBoxtok stays
        ' visible.
        Assert.That(Todo(), [Is].Empty)
        Assert.That({nr.PictureBoxtok.Visible, nr.PictureBoxtno.Visible}, [Is].EqualTo({True, False}))
    End Sub

    <Test>
    Public Sub GuardaLaReservaConClientePagoYLasCenasDeCadaNoche()
        Dim nr = Nueva(#3/20/2048#, #3/23/2048#)
        Dim numero = CInt(nr.Labelnumres2NR.Text)
        nr.CheckBoxnrMPce.Checked = True
        Añadir(nr, Doble, 1, "20032048", "21032048", "22032048")
        Añadir(nr, Individual, 1, "20032048", "21032048")
        nr.TextBoxNRPAX.Text = "3"
        nr.ComboBoxnrproced.SelectedIndex = 1
        Responder()
        Pulsar(nr.PictureBoxGuardaRes)
        Assert.That(Todo(), Does.Contain("Falta poner el Nombre"))

        nr.TextBoxNRNOM.Text = "Lucia"
        nr.TextBoxNR1APE.Text = "Quince"
        nr.TextBoxNR2APE.Text = "Vidal"
        nr.TextBoxNRTELEF.Text = "600 150 222"
        nr.TextBoxNREMAIL.Text = "Lucia.Quince@example.com"
        nr.MaskedTextBox2.Text = "4111 1111 1111 1112"
        nr.MaskedTextBox1.Text = "12/99"
        Responder()
        Pulsar(nr.PictureBoxGuardaRes)
        Assert.That(Todo(), Does.Contain("La tarjeta de crédito no es válida."))
        ' A save refused at the card check leaves the reservation without a start date.
        Assert.That(Valor("select RESFECHAINI from RESERVAS where RESID = @p0", numero), [Is].EqualTo(DBNull.Value))

        nr.MaskedTextBox2.Text = "4111 1111 1111 1111"
        nr.CheckBoxNRTarj.Checked = True
        nr.CheckBoxnrEsGrupo.Checked = True
        nr.TextBoxnrgrupobus.Text = "Coro Quince"
        Responder()
        Pulsar(nr.PictureBoxGuardaRes)
        Assert.That(Todo(), Does.Contain("Reserva guardada con exito"))
        Dim reserva = Tabla("select RESFECHAINI,RESFECHAFIN,RESIDTIPOCOMIDA,RESPAX,RESTIPOPAGO,RESPRECIOPENSION,RESPROCEDENCIA,RESTARJETA,USNOMBRE,USTELEFONOMOVIL,USEMAIL,RESGRUPO,RESESGRUPO
            from RESERVAS inner join CLIENTESRESERVA on USID = RESIDCLIENTE where RESID = @p0", numero).Rows(0)
        ' The name and group are stored upper-case and the e-mail lower-case. Spaces are stripped
        ' from the phone and the card. The régimen, payment and origin are kept as ids.
        Assert.That(reserva.ItemArray, [Is].EqualTo(New Object() {#3/20/2048#, #3/23/2048#, 7, 3, 3, 18D, 2, "4111111111111111", "LUCIA", "600150222", "lucia.quince@example.com", "CORO QUINCE", "S"}))
        Dim cenas = Tabla("select ARFECHA,ARCANTIDAD,ARPRECIO from EXTRASRESERVA where ARRESERVA = @p0 and ARTIPOPRODICTO = 363 order by ARFECHA", numero)
        ' Dinners have one row for each night, with the guest count of 3 as quantity. The price is
        ' 18 on the first night and 20 on the two after it.
        Assert.That(cenas.Rows.Cast(Of DataRow).Select(Function(r) CDate(r(0)).Day & " " & r(1) & " " & CInt(r(2))), [Is].EqualTo({"20 3 18", "21 3 20", "22 3 20"}))
        Assert.That(Valor("select count(*) from TRAZAS where TZRESERVA = @p0 and TZIDACCION = 1", numero), [Is].EqualTo(1))
        ' After saving, the screen takes a higher number and its booked grid is empty.
        Assert.That(CInt(nr.Labelnumres2NR.Text), [Is].GreaterThan(numero), "la pantalla queda con otro número")
        Assert.That(nr.DataGridViewreservas.Rows.Count, [Is].EqualTo(0))
    End Sub

    <Test>
    Public Sub CadaRegimenGuardaSusComidasPorNoche()
        Dim completa = Guardada(#5/15/2048#, #5/17/2048#, "Kike", Function(n) n.CheckBoxnrPCco)
        Dim sola = Guardada(#5/18/2048#, #5/20/2048#, "Luis", Function(n) n.CheckBoxnrsolo)
        Dim comidas = Tabla("select ARTIPOPRODICTO,ARFECHA,ARCANTIDAD,ARPRECIO from EXTRASRESERVA where ARRESERVA = @p0 order by ARFECHA", completa)
        ' Full board stores product 356, with one row for each of the two nights and three guests:
        ' 30 on the 15th and 34 on the 16th.
        Assert.That(comidas.Rows.Cast(Of DataRow).Select(Function(r) r(0) & " " & CDate(r(1)).Day & " " & r(2) & " " & CInt(r(3))), [Is].EqualTo({"356 15 3 30", "356 16 3 34"}))
        Assert.That(Valor("select RESIDTIPOCOMIDA from RESERVAS where RESID = @p0", completa), [Is].EqualTo(13))
        ' Room only stores no meals.
        Assert.That(Valor("select count(*) from EXTRASRESERVA where ARRESERVA = @p0", sola), [Is].EqualTo(0))
    End Sub

    <Test>
    Public Sub LaPuertaAbandonaLaReservaSinGuardar()
        Responder()
        Dim acceso As New Acceso()
        acceso.Show()
        acceso.TextBoxaccnom.Text = "admin"
        acceso.TextBoxaccpass.Text = "admin"
        ' The login opens Principal, and Nueva reserva then opens inside its PanelContenedor, not
        ' as a separate window.
        acceso.Buttonaccent.PerformClick()
        Dim p = DirectCast(Application.OpenForms("Principal"), Principal)
        p.NuevaReservaToolStripMenuItem.PerformClick()
        Dim nr = p.PanelContenedor.Controls.OfType(Of NuevaReserva2).Single()
        nr.DateTimePickerNRININR.Value = #4/24/2048#
        nr.DateTimePickerNRFINNR.Value = #4/26/2048#
        Dim numero = CInt(nr.Labelnumres2NR.Text)
        nr.CheckBoxnrsolo.Checked = True
        Añadir(nr, Doble, 1, "24042048", "25042048")
        Assert.That(Lineas(numero), Has.Length.EqualTo(2), Todo())

        ' PictureBox1 closes the screen and deletes the unsaved reservation row and its lines. The
        ' button for the screen also leaves FlowLayoutBotones.
        Pulsar(nr.PictureBox1)
        Assert.That(nr.IsDisposed, [Is].True)
        Assert.That(Valor("select count(*) from RESERVAS where RESID = @p0", numero), [Is].EqualTo(0))
        Assert.That(Lineas(numero), [Is].Empty)
        Assert.That(p.FlowLayoutBotones.Controls.OfType(Of Button).Any(Function(b) b.Text = "Nueva Reserva"), [Is].False)
    End Sub

    <Test>
    Public Sub AbreLaReservaDeSalonYLaDisponibilidadPorTipologia()
        Dim nr = Nueva(#3/6/2048#, #3/7/2048#)
        Pulsar(nr.PictureBoxNRBOTHABITA)
        Assert.That(Todo(), Does.Contain("No se ha puesto el nombre y/o apellido"))

        nr.TextBoxNRNOM.Text = "Pablo"
        nr.TextBoxNR1APE.Text = "Salas"
        nr.TextBoxNRTELEF.Text = "611150333"
        Dim visto = ""
        Responder(New Action(Of Form)(Sub(f)
                                          ' The salon form is read as it opens: it carries this
                                          ' screen's number and the name as "first name, surname".
                                          visto = f.Name & " " & f.Controls.Find("Labelrsres", True)(0).Text & " " & f.Controls.Find("TextBoxrsresp", True)(0).Text
                                          f.Close()
                                      End Sub))
        Pulsar(nr.PictureBoxNRBOTHABITA)
        Assert.That(visto, [Is].EqualTo("ReservarSalon " & nr.Labelnumres2NR.Text & " Pablo, Salas"))

        Responder(New Action(Of Form)(Sub(f)
                                          visto = f.Name
                                          f.Close()
                                      End Sub))
        Pulsar(nr.PictureBox2)
        Assert.That(visto, [Is].EqualTo("VerDisponibilidadTipologia"))
    End Sub

    <Test>
    Public Sub LaCaducidadConUnMesQueNoExisteNoSeAcepta()
        Dim nr = Nueva(#3/6/2048#, #3/7/2048#)
        nr.MaskedTextBox2.Text = "4111 1111 1111 1111"
        nr.MaskedTextBox1.Text = "13/99"
        Responder()
        Pulsar(nr.Button2)
        Assert.That(Todo(), Does.Contain("Fecha caducidad de la tarjeta no valida"))
        Assert.That(nr.PictureBoxtok.Visible, [Is].False)
    End Sub

    <Test>
    Public Sub QuitaDeUnaVezLasDosLineasDeUnMismoTipo()
        Dim nr = Nueva(#5/22/2048#, #5/25/2048#)
        Dim numero = CInt(nr.Labelnumres2NR.Text)
        nr.CheckBoxnrMPce.Checked = True
        ' The first double has no cot.
        Añadir(nr, Doble, 1, "22052048", "23052048", "24052048")
        ' The other double with a cot: its lines have the same code and only the cot's go.
        nr.CheckBoxcuna.Checked = True
        Añadir(nr, Doble, 1, "22052048", "23052048", "24052048")
        nr.DataGridViewreservas.ClearSelection()
        For Each linea As DataGridViewRow In nr.DataGridViewreservas.Rows
            ' Only lines with a cot have a value in CU, and there are two of them: the cot double
            ' at 70 and at 90.
            linea.Selected = Not IsDBNull(linea.Cells("CU").Value)
        Next
        Assert.That(nr.DataGridViewreservas.SelectedRows.Count, [Is].EqualTo(2), Todo())
        Responder(MsgBoxResult.Yes)
        nr.ToolStripMenuItem2.PerformClick()
        ' Removing those two lines leaves only the plain double for its three nights.
        Assert.That(Lineas(numero), [Is].EqualTo({"15 22 70", "15 23 90", "15 24 90"}), Todo())
        ' Weekday and weekend prices make two lines with the same code.
        nr.DataGridViewreservas.ClearSelection()
        For Each linea As DataGridViewRow In nr.DataGridViewreservas.Rows
            linea.Selected = True
        Next
        ' The plain double now fills two rows with the same code, one at the weekday price and one
        ' at the weekend price, and both go in one removal.
        Assert.That(nr.DataGridViewreservas.SelectedRows.Count, [Is].EqualTo(2))
        Responder(MsgBoxResult.Yes)
        nr.ToolStripMenuItem2.PerformClick()
        Assert.That(Lineas(numero), [Is].Empty, Todo())
        Assert.That(nr.DataGridViewreservas.Rows.Count, [Is].EqualTo(0))
    End Sub

    <Test>
    Public Sub UnPrecioEscritoEnUnaCeldaVaciaSeQueda()
        ' Another reservation takes both doubles the night of the 4th, so that night's double price cell is empty.
        Dim otra = Valor("insert into RESERVAS (RESFECHAINI,RESFECHAFIN,RESOBSERVACION) values ('04/05/2048','05/05/2048','Otra quince'); select SCOPE_IDENTITY()")
        For Each subreserva In {0, 1}
            Tabla("insert into DETALLERESERVAS (DRESIDRESERVA,DRESFECHA,DRESTIPOHAB,DRESTIPOCAMA,DRESPRECIO,DRESPAXREAL,DRES2SUBRES) values (@p0,'04/05/2048',15,15,70,2,@p1)", otra, subreserva)
        Next
        Dim nr = Nueva(#5/4/2048#, #5/6/2048#)
        Dim celda = Fila(nr.DataGridViewNRdisp, Doble).Cells("D04052048")
        ' With both doubles taken on the 4th, the price cell for that night is empty.
        Assert.That(celda.Value, [Is].EqualTo(DBNull.Value), Todo())
        nr.DataGridViewNRdisp.CurrentCell = celda
        nr.DataGridViewNRdisp.BeginEdit(True)
        nr.DataGridViewNRdisp.EditingControl.Text = "80"
        nr.DataGridViewNRdisp.EndEdit()
        ' A price typed into the empty cell is kept as 80 once the edit ends.
        Assert.That(celda.Value, [Is].EqualTo(80), Todo())
    End Sub
End Class
