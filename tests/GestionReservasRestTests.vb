''' <summary>
''' Reservas › Reservas restaurante: a day's bookings and hotel meals with the totals by service, a new
''' booking, changing one and its history, and the PDF, each through the screen's own handlers. Every test keeps to
''' its own day of March 2051 and its own names.
''' </summary>
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class GestionReservasRestTests

    <TearDown>
    Public Sub Cerrar()
        ' Closes every window left open, so a failing test does not leave dialogs open for the
        ' next one.
        CerrarTodo()
    End Sub

    ''' <summary>A restaurant booking as ReservaRest stores it (service 11 lunch, 12 dinner; dining room 1 Comedor principal, 2 Terraza, 3 Salón comedor).</summary>
    Friend Shared Function Mesa(nombre As String, pax As Integer, servicio As Integer, fecha As String, hora As String, comedor As Integer, Optional estado As Object = Nothing) As Integer
        ' RESREMPLEADO is 1 for every booking, with fixed contact details; a missing status is
        ' stored as NULL, and "A" is passed for the cancelled booking in the first test.
        Return CInt(Valor("insert into RESERVASREST (RESRPAX,RESRNOMBRECOMPLETO,RESRTIPOCOMIDA,RESRFECHARES,RESRHORA,RESREMPLEADO,RESRFECHAACCION,RESROBSERVACION,RESRTELEFONO,RESREMAIL,RESRTIDCOMEDOR,RESRENVIOCORREO,RESRESCARTA,RESENVIADOSMS,RESRTESTADO)
            values (@p0,@p1,@p2,@p3,@p4,1,'01/03/2051','','600000018','mesa@example.com',@p5,0,0,1,@p6); select SCOPE_IDENTITY()",
            pax, nombre, servicio, fecha, hora, comedor, If(estado, DBNull.Value)))
    End Function

    ''' <summary>Hotel guests on a meal plan: a live reservation and its meal line per room (product, room, pax, ...) for the day.</summary>
    Friend Shared Function Huespedes(nombre As String, fecha As String, ParamArray lineas() As Object) As Integer
        ' The name must have at least three words, since they fill the given name and both
        ' surnames.
        Dim partes = nombre.Split(" "c)
        Dim cliente = Valor("insert into CLIENTESRESERVA (USNOMBRE,USAPELLIDO1,USAPELLIDO2) values (@p0,@p1,@p2); select SCOPE_IDENTITY()", partes(0), partes(1), partes(2))
        ' The reservation starts and ends on the given day, with meal plan 7, not a group and not
        ' checked out.
        Dim reserva = CInt(Valor("insert into RESERVAS (RESFECHAINI,RESFECHAFIN,RESIDCLIENTE,RESPAX,RESIDTIPOCOMIDA,RESESGRUPO,RESESTADO,RESCHECKOUT) values (@p1,@p1,@p0,2,7,'N',0,'N'); select SCOPE_IDENTITY()", cliente, fecha))
        ' Each group of three is product, room and pax; every line costs 20 at 10 % VAT on that
        ' day.
        For i = 0 To lineas.Length - 1 Step 3
            Tabla("insert into EXTRASRESERVA (ARRESERVA,ARHABITACION,ARTIPOPRODICTO,ARCANTIDAD,ARPRECIO,ARFECHA,AREMPLEADO,ARFECHAACCION,ARIVA) values (@p0,@p1,@p2,@p3,20,@p4,1,'01/03/2051',10)",
                  reserva, lineas(i + 1), lineas(i), lineas(i + 2), fecha)
        Next
        Return reserva
    End Function

    ''' <summary>
    ''' Opens the list, sets the day and presses refresh, which is the state most tests start from.
    ''' </summary>
    Private Shared Function Lista(fecha As Date) As GestionReservasRest
        Dim pantalla As New GestionReservasRest()
        pantalla.Show()
        pantalla.DateTimePickergrrt.Value = fecha
        Pulsar(pantalla.PictureBoxretact)
        Return pantalla
    End Function

    Private Shared Function Columna(rejilla As DataGridView, nombre As String) As List(Of String)
        ' Convert.ToString turns DBNull cells into "", so empty dining rooms compare as empty
        ' text.
        Return rejilla.Rows.Cast(Of DataGridViewRow)().Select(Function(r) Convert.ToString(r.Cells(nombre).Value)).ToList()
    End Function

    <Test>
    Public Sub ListaDelDiaConLasComidasYCenasYSusTotalesPorServicio()
        Mesa("ROSA LUNES", 4, 11, "06/03/2051", "14:00", 1)
        Mesa("TOMAS LUNES", 2, 12, "06/03/2051", "21:00", 2)
        Mesa("ANULADA LUNES", 5, 12, "06/03/2051", "21:30", 2, "A")
        Huespedes("Ana Media Lunes", "06/03/2051", 363, "L101", 2)
        Dim completa = Huespedes("Luis Completa Lunes", "06/03/2051", 356, "L102", 3, 356, "L103", 1, 412, "L102", 1)

        Responder()
        Dim pantalla As New GestionReservasRest()
        pantalla.Show()
        ' With no comparison chosen, refresh must refuse with a message before it queries
        ' anything.
        pantalla.ComboBoxrtcontrol.Text = ""
        Pulsar(pantalla.PictureBoxretact)
        Assert.That(Todo(), Does.Contain("Falta poner el criterio de la busqueda de la fecha a mostrar"))

        pantalla.ComboBoxrtcontrol.Text = "="
        pantalla.DateTimePickergrrt.Value = #3/6/2051#
        Pulsar(pantalla.PictureBoxretact)
        ' Grouped by reservation: the two rooms of full board count together, the extra dinner on its own line.
        Dim filas = pantalla.DataGridViewgrrt.Rows.Cast(Of DataGridViewRow)().Select(Function(r) r.Cells("RESRNOMBRECOMPLETO").Value & "|" & r.Cells("tipocomida").Value & "|" & r.Cells("RESRPAX").Value & "|" & r.Cells("COMNOMBRE").Value).OrderBy(Function(s) s).ToList()
        ' Luis's lunches in L102 (3) and L103 (1) merge into 4 under one reservation, his extra
        ' dinner (412) stays apart, and the cancelled booking does not appear.
        Assert.That(filas, [Is].EqualTo({"Ana, Media, Lunes|Cena incluida|2|", "Luis, Completa, Lunes|Cena extra|1|", "Luis, Completa, Lunes|Comida incluida|4|",
                                        "ROSA LUNES|Comida|4|Comedor principal", "TOMAS LUNES|Cena|2|Terraza"}), Todo())
        ' Rows whose cantidad is DBNull are dropped so that only services with a total are
        ' compared. The cancelled dinner's 5 pax are not in "cenas", which is 2.
        Dim totales = pantalla.DataGridViewgrtgrupos.Rows.Cast(Of DataGridViewRow)().Where(Function(r) r.Cells("cantidad").Value IsNot DBNull.Value).Select(Function(r) r.Cells("RESGRUPO").Value & "=" & r.Cells("cantidad").Value).ToList()
        Assert.That(totales, [Is].EquivalentTo({"Menus Restaurante comidas=4", "Menus Restaurante cenas=2", "Menus previstos cenas Extras=1"}))
        Assert.That(pantalla.Label1.Text, [Is].EqualTo("06/03/2051"))

        pantalla.CheckBoxVerTCen.Checked = True
        ' With the dinners-only box set, the list keeps Ana's included dinner, Luis's extra dinner
        ' and Tomás's booking.
        Assert.That(Columna(pantalla.DataGridViewgrrt, "RESRNOMBRECOMPLETO").OrderBy(Function(s) s), [Is].EqualTo({"Ana, Media, Lunes", "Luis, Completa, Lunes", "TOMAS LUNES"}))

        ' Not grouped, the restaurant option lists the restaurant bookings only.
        pantalla.CheckBoxVerTTodas.Checked = True
        pantalla.CheckBoxrtagpresv.Checked = False
        pantalla.CheckBoxVerRest.Checked = True
        Assert.That(Columna(pantalla.DataGridViewgrrt, "RESRNOMBRECOMPLETO").OrderBy(Function(s) s), [Is].EqualTo({"ROSA LUNES", "TOMAS LUNES"}), Todo())
        Assert.That(completa, [Is].GreaterThan(0))
    End Sub

    <Test>
    Public Sub TotalDePensionCompletaEnUnaSolaFila()
        ' Full board 413 for 2 + 1 pax in one reservation and 2 in another must add up to a single
        ' total of 5.
        Huespedes("Marta Completa Lunes", "20/03/2051", 413, "L201", 2, 413, "L202", 1)
        Huespedes("Nico Completa Lunes", "20/03/2051", 413, "L203", 2)
        Dim pantalla = Lista(#3/20/2051#)
        Dim totales = Function() pantalla.DataGridViewgrtgrupos.Rows.Cast(Of DataGridViewRow)().Where(Function(r) r.Cells("cantidad").Value IsNot DBNull.Value).Select(Function(r) r.Cells("RESGRUPO").Value & "=" & r.Cells("cantidad").Value).ToList()
        Assert.That(totales(), [Is].EqualTo({"Menus previstos Pensión completa=5"}), Todo())

        ' The same total after the new booking dialog closes and the lists load again.
        pantalla.DataGridViewgrtgrupos.DataSource = Nothing
        ' The ReservaRest dialog is left without changes through the control that the second
        ' function returns.
        Responder(EnPantalla(Of ReservaRest)(Sub(r)
                                             End Sub, Function(r) r.PictureBox2))
        Pulsar(pantalla.PictureBox2)
        SinFallos()
        Assert.That(totales(), [Is].EqualTo({"Menus previstos Pensión completa=5"}), Todo())
    End Sub

    <Test>
    Public Sub NuevaReservaDesdeLaListaQueSeVuelveACargarYSigueActiva()
        ' Set here as well, because this file has no SetUp and the new booking needs the employee.
        IDEmpleado = "1" : UsuarioActivo = "1"
        Mesa("ELENA MARTES", 3, 11, "07/03/2051", "13:30", 1)
        Dim pantalla = Lista(#3/7/2051#)
        Responder(EnPantalla(Of ReservaRest)(
            Sub(r)
                r.DateTimePickerNRINIrt.Value = #3/7/2051#
                r.ComboBoxComrt.Text = "Terraza"
                r.TextBoxpaxrt.Text = "2"
                r.MaskedTextBoxhorart.Text = "21:15"
                r.ComboBoxnivaccrt.Text = "Cena"
                r.TextBoxtelefemprt.Text = "600200300"
                r.TextBoxNOMemrt.Text = "Fermin Martes"
                r.TextBoxemailrt.Text = "fermin.j18@example.com"
                r.CheckBoxcorreoconf.Checked = False
                Pulsar(r.PictureBoxguart)
            End Sub, Function(r) r.PictureBox2))
        Pulsar(pantalla.PictureBox2)
        SinFallos()
        Assert.That(Todo(), Does.Contain("Reserva añadida con exito"))
        ' The name typed as "Fermin Martes" is stored upper-cased, and the existing booking of the
        ' day is still listed after the reload.
        Assert.That(Columna(pantalla.DataGridViewgrrt, "RESRNOMBRECOMPLETO"), Does.Contain("FERMIN MARTES").And.Contain("ELENA MARTES"))
        ' The dialog gives back the windows it disabled while it was open.
        Assert.That(pantalla.Enabled, [Is].True)
    End Sub

    <Test>
    Public Sub CambiaUnaReservaDeLaListaPeroNoAUnDiaCerrado()
        IDEmpleado = "1" : UsuarioActivo = "1"
        Dim id = Mesa("PABLO MIERCOLES", 2, 12, "08/03/2051", "21:00", 3)
        ' The restaurant is marked closed on the 9th, which is the day the first change tries to
        ' move the booking to.
        Tabla("insert into CIERRESRESTAURANTE (CRFECHA,CEUSUARIO,CEFECHAACCON) values ('09/03/2051',1,'01/03/2051')")
        Dim pantalla = Lista(#3/8/2051#)
        Dim mostrado = ""
        Responder(EnPantalla(Of ModificarResRest)(
            Sub(m)
                ' The dialog's fields are captured as it opens, to check that it loads the booking
                ' from the row that was double-clicked.
                mostrado = String.Join("|", m.Labelmrrnum.Text, m.TextBoxmrrnom.Text, m.ComboBoxmrrserv.Text, m.ComboBoxmrrcom.Text, m.MaskedTextBoxmrrhora.Text, m.TextBoxmrrpax.Text)
                m.DateTimePickermrr.Value = #3/9/2051#
                Pulsar(m.PictureBoxmrrgua)
                Assert.That(Todo(), Does.Contain("El restaurante está cerrado ese día"))
                m.DateTimePickermrr.Value = #3/8/2051#
                m.TextBoxmrrpax.Text = "3"
                m.ComboBoxmrrcom.SelectedIndex = m.ComboBoxmrrcom.FindStringExact("Terraza")
                ' Service and dining room are chosen by exact text, so the indexes follow the
                ' combo lists' own order.
                m.ComboBoxmrrserv.SelectedIndex = m.ComboBoxmrrserv.FindStringExact("Desayuno")
                m.MaskedTextBoxmrrhora.Text = "09:00"
                Pulsar(m.PictureBoxmrrgua)
            End Sub, Function(m) m.PictureBoxmrrsal))
        ' The double click goes to the row header of this booking's row, found by its RESRID among
        ' the listed ids.
        CabeceraFila(pantalla.DataGridViewgrrt, Columna(pantalla.DataGridViewgrrt, "RESRID").IndexOf(CStr(id)), doble:=True)
        SinFallos()
        Assert.That(mostrado, [Is].EqualTo(id & "|PABLO MIERCOLES|Cena|Salón comedor|21:00|2"))
        Assert.That(Todo(), Does.Contain("Reserva modificada con éxito"))
        ' Terraza is stored as dining room 2, and the date stays the 8th after the refused move to
        ' the closed day.
        Assert.That(Tabla("select RESRPAX,RESRTIDCOMEDOR,RESRFECHARES from RESERVASREST where RESRID = @p0", id).Rows(0).ItemArray, [Is].EqualTo({3, 2, #3/8/2051#}))
        ' Action 5 with TZDONDE 1 records each changed field as "old -> new".
        Assert.That(Valor("select TZOBSERVACION from TRAZAS where TZRESERVA = @p0 and TZIDACCION = 5 and TZDONDE = 1", id), Does.Contain("pax 2 -> 3").And.Contain("comedor Salón comedor -> Terraza").And.Contain("servicio Cena -> Desayuno"))
        Assert.That(pantalla.Enabled, [Is].True)

        ' A second change (only the pax) starts from the booking as saved, so the first change is kept.
        Responder(EnPantalla(Of ModificarResRest)(
            Sub(m)
                ' The second dialog must open with the saved Desayuno at 09:00 for 3 pax, not with
                ' the values from before the first change.
                mostrado = String.Join("|", m.ComboBoxmrrserv.Text, m.MaskedTextBoxmrrhora.Text, m.TextBoxmrrpax.Text)
                m.TextBoxmrrpax.Text = "4"
                Pulsar(m.PictureBoxmrrgua)
            End Sub, Function(m) m.PictureBoxmrrsal))
        CabeceraFila(pantalla.DataGridViewgrrt, Columna(pantalla.DataGridViewgrrt, "RESRID").IndexOf(CStr(id)), doble:=True)
        SinFallos()
        Assert.That(mostrado, [Is].EqualTo("Desayuno|09:00|3"))
        ' Changing only the pax to 4 keeps dining room 2, service 1 and the hour 09:00 from the
        ' first change.
        Assert.That(Tabla("select RESRPAX,RESRTIDCOMEDOR,RESRTIPOCOMIDA,RESRHORA from RESERVASREST where RESRID = @p0", id).Rows(0).ItemArray, [Is].EqualTo({4, 2, 1, "09:00"}))
    End Sub

    <Test>
    Public Sub HistorialDeUnaReservaDesdeSuCambio()
        Dim id = Mesa("OLGA JUEVES", 6, 11, "16/03/2051", "14:30", 1)
        ' Two history rows are written directly: creation (action 6) and a change (action 5), both
        ' on restaurant bookings.
        Tabla("insert into trazas (TZFECHA,TZEMPLEADO,TZRESERVA,TZIDACCION,TZOBSERVACION,TZDONDE) values ('01/03/2051 10:00:00',1,@p0,6,'Creada reserva de restaurante con el cliente: OLGA JUEVES',1)", id)
        Tabla("insert into trazas (TZFECHA,TZEMPLEADO,TZRESERVA,TZIDACCION,TZOBSERVACION,TZDONDE) values ('02/03/2051 11:00:00',1,@p0,5,'Modificada reserva de restaurante: pax 4 -> 6;',1)", id)
        Dim pantalla = Lista(#3/16/2051#)
        Dim historial As New List(Of String)
        ' The second handler takes the TrazasReserva window; BeginInvoke defers the reading until
        ' the window's own loading has run, and Finally closes it even if reading fails, so the
        ' dialog returns.
        Responder(EnPantalla(Of ModificarResRest)(Sub(m) Pulsar(m.PictureBoxmrrtz), Function(m) m.PictureBoxmrrsal),
                  New Action(Of Form)(Sub(f) f.BeginInvoke(New Action(
                      Sub()
                          Dim t = CType(f, TrazasReserva)
                          Try
                              historial.Add(t.Labelresrttz.Text)
                              historial.AddRange(t.DataGridViewgrrtactz.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells("TTZACCION").Value & "|" & r.Cells("TZOBSERVACION").Value & "|" & r.Cells("COMNOMBRE").Value)))
                          Finally
                              t.Close()
                          End Try
                      End Sub))))
        CabeceraFila(pantalla.DataGridViewgrrt, 0, doble:=True)
        SinFallos()
        ' The history shows the reservation id first, then each action's name, its text and the
        ' booking's dining room, in date order.
        Assert.That(historial, [Is].EqualTo({CStr(id), "Creación de reserva de restaurante|Creada reserva de restaurante con el cliente: OLGA JUEVES|Comedor principal",
                                             "Modificación de reserva|Modificada reserva de restaurante: pax 4 -> 6;|Comedor principal"}), Todo())
    End Sub

    <Test>
    Public Sub ListaDelDiaEnPdf()
        Mesa("SARA VIERNES", 7, 11, "10/03/2051", "13:00", 3)
        Dim pantalla = Lista(#3/10/2051#)
        Dim carpeta = CarpetaVacia("restaurante")
        pantalla.FolderBrowserDialogrt.SelectedPath = carpeta
        ' OK on the folder dialog lets the list be written as a PDF into the empty folder.
        Responder(New Action(Of Form)(Sub(f) f.DialogResult = DialogResult.OK))
        Pulsar(pantalla.PictureBoxrtpdf)
        Assert.That(Todo(), Does.Contain("Documento creado con éxito"))
        Dim texto = TextoPDF(IO.Directory.GetFiles(carpeta, "Reservas*.pdf").Single())
        ' The PDF must contain the booking, its dining room and the day's date in the heading.
        Assert.That(texto, Does.Contain("SARA VIERNES").And.Contain("Salón comedor").And.Contain("Fecha 10/03/2051"))
    End Sub
End Class
