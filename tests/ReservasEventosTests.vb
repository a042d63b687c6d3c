''' <summary>
''' Modifying a reservation from Gestión de reservas and the restaurant list's filters, each through the
''' screens' own handlers. Every test keeps to its own names, room and dates.
''' </summary>
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class ReservasEventosTests

    ''' <summary>
    ''' NUnit runs this after every test, failed ones included, so CerrarTodo is always reached.
    ''' </summary>
    <TearDown>
    Public Sub Cerrar()
        CerrarTodo()
    End Sub

    <Test>
    Public Sub ModificarReservaAlargaDosNochesYCambiaElPax()
        ' The room, the client and the reservation are unique to this test, so its searches find
        ' only its own rows.
        Tabla("insert into HABITACIONES (HANUMEROHAB,HATIPOHABITACION,HAIDCAMA,HAESTADO) values ('M901',1,1,1)")
        Dim cliente = Valor("insert into CLIENTESRESERVA (USNOMBRE,USAPELLIDO1,USAPELLIDO2,USEMAIL,USTELEFONOMOVIL) values ('ROSA','MODIFICA','GIL','rosa@example.com','600111222'); select SCOPE_IDENTITY()")
        ' The reservation covers three nights, and its pax of 2 and procedencia of 5 are the
        ' values the dialog must show.
        Dim reserva = CInt(Valor("insert into RESERVAS (RESFECHAINI,RESFECHAFIN,RESFECHAFIN2,RESIDCLIENTE,RESEMPLEADO,RESIDFORMAPAGO,RESPAX,RESIDTIPOCOMIDA,RESESGRUPO,RESCONPRECIOGRUPO,RESPROCEDENCIA,RESESTADO,RESPAGADO,RESCHECKOUT,RESOBSERVACION)
            values ('28/01/2032','31/01/2032','30/01/2032',@p0,1,1,2,8,'N','N',5,0,'N','N','ventana'); select SCOPE_IDENTITY()", cliente))
        ' Each night gets a DETALLERESERVAS line and an extra of product 339, the extra dated on
        ' the following day.
        For Each noche In {"28/01/2032", "29/01/2032", "30/01/2032"}
            Tabla("insert into DETALLERESERVAS (DRESIDRESERVA,DRESFECHA,DRESFECHAINI,DRESFECHAFIN,DRESFECHAFIN2,DRESHABITACION,DRESTIPOHAB,DRESTIPOCAMA,DRUSOREDUCIDO,DRES2SUBRES,DRESPAXREAL,DRESPRECIO)
                values (@p0,@p1,'28/01/2032','31/01/2032','30/01/2032','M901',1,1,0,1,2,50)", reserva, noche)
            Tabla("insert into EXTRASRESERVA (ARRESERVA,ARHABITACION,ARTIPOPRODICTO,ARCANTIDAD,ARPRECIO,ARFECHA,AREMPLEADO) values (@p0,'M901',339,2,6,@p1,1)", reserva, CDate(noche).AddDays(1).ToString("dd/MM/yyyy"))
        Next

        Responder()
        Dim gestion As New GestionReservas()
        gestion.Show()
        ' The search date falls inside the stay, and the name joins first name and surname.
        gestion.MaskedTextBoxCont.Text = "29/01/2032"
        gestion.TextBoxNomBus.Text = "ROSA MODIFICA"
        ' GestionReservas_KeyDown is non-public, so it is invoked by reflection with an Enter key,
        ' as the key press would.
        gestion.GetType().GetMethod("GestionReservas_KeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(gestion, {gestion, New KeyEventArgs(Keys.Enter)})
        Assert.That(gestion.DataGridViewgrreservas.Rows.Count, [Is].EqualTo(1), Todo())
        gestion.DataGridViewgrreservas.Rows(0).Selected = True

        ' The login sets the employee that the save writes in TRAZAS.
        IDEmpleado = "1" : UsuarioActivo = "1"
        Dim mostrado As String = ""
        ' The handler runs when ModificarReserva opens. It records what the dialog shows, extends
        ' the end date by two nights, sets pax to 3 and then saves.
        Responder(New Action(Of Form)(Sub(f)
                                          Dim m = CType(f, ModificarReserva)
                                          ' The values are joined with "|", so Checked and
                                          ' SelectedValue appear as "True" and "5" in the expected
                                          ' string.
                                          mostrado = String.Join("|", m.TextBoxNRNOMMR.Text, m.TextBoxNR1APEMR.Text, m.TextBoxMRCorreo.Text, m.TextBoxNRPAXMR.Text, m.TextBoxnrdiasMR.Text, m.TextBoxnrobservMR.Text, m.CheckBoxnrdeyMR.Checked, m.ComboBoxnrprocedMR.SelectedValue)
                                          m.DateTimePickerNRFINMR.Value = #2/2/2032#
                                          m.TextBoxNRPAXMR.Text = "3"
                                          ' BeginInvoke posts the click to the message loop, so
                                          ' the save runs after this handler returns rather than
                                          ' inside it.
                                          m.BeginInvoke(New Action(Sub() Pulsar(m.PictureBox1MR)))
                                          ' A save that stops on an error leaves the dialog open: close it so the test ends.
                                          Dim guarda As New Timer With {.Interval = 20000}
                                          ' The timer stops itself on its first Tick, so it fires
                                          ' at most once. IsDisposed skips a dialog that a
                                          ' successful save has already closed.
                                          AddHandler guarda.Tick, Sub()
                                                                      guarda.Stop()
                                                                      If Not m.IsDisposed Then m.Close()
                                                                  End Sub
                                          guarda.Start()
                                      End Sub), MsgBoxResult.Ok)
        Pulsar(gestion.PictureBoxmodres)
        ' Esperar keeps checking until the success message appears.
        Assert.That(Esperar(Function() Todo().Contains("Reserva modificada con éxito")), Todo())

        ' The 3 is the number of nights, and "True" and "5" come from the reservation's stored
        ' values.
        Assert.That(mostrado, [Is].EqualTo("ROSA|MODIFICA|rosa@example.com|2|3|ventana|True|5"))
        Assert.That(Valor("select RESFECHAFIN from RESERVAS where RESID = @p0", reserva), [Is].EqualTo(#2/2/2032#))
        Assert.That(Valor("select RESPAX from RESERVAS where RESID = @p0", reserva), [Is].EqualTo(3))
        ' Five lines are the original three nights plus the two added.
        Assert.That(Valor("select count(*) from DETALLERESERVAS where DRESIDRESERVA = @p0", reserva), [Is].EqualTo(5))
        ' Each added night also gets its extra, giving five.
        Assert.That(Valor("select count(*) from EXTRASRESERVA where ARRESERVA = @p0 and ARTIPOPRODICTO = 339", reserva), [Is].EqualTo(5))
        ' The search grid shows the new end date without another search.
        Assert.That(gestion.DataGridViewgrreservas.Rows(0).Cells("RESFECHAFIN").Value, [Is].EqualTo(#2/2/2032#))
    End Sub

    <Test>
    Public Sub ListaDelRestauranteFiltraOrdenaYCuentaLasComidas()
        ' Two restaurant bookings for the same day, with different meal types, times and mail
        ' flags. Their RESRENVIOCORREO values of '1' and '0' decide the colours checked later.
        Tabla("insert into RESERVASREST (RESRPAX,RESRNOMBRECOMPLETO,RESRTIPOCOMIDA,RESRFECHARES,RESRHORA,RESREMPLEADO,RESRTIDCOMEDOR,RESRENVIOCORREO) values (4,'ANA FILTRO',11,'15/03/2032','14:00',1,1,'1')")
        Tabla("insert into RESERVASREST (RESRPAX,RESRNOMBRECOMPLETO,RESRTIPOCOMIDA,RESRFECHARES,RESRHORA,RESREMPLEADO,RESRTIDCOMEDOR,RESRENVIOCORREO) values (2,'BEA FILTRO',12,'15/03/2032','21:00',1,1,'0')")
        Dim cliente = Valor("insert into CLIENTESRESERVA (USNOMBRE,USAPELLIDO1,USAPELLIDO2) values ('CARMEN','FILTRO','HOTEL'); select SCOPE_IDENTITY()")
        ' A hotel reservation spanning that day, with an extra of product 356, supplies the third
        ' name.
        Dim reserva = Valor("insert into RESERVAS (RESFECHAINI,RESFECHAFIN,RESIDCLIENTE,RESPAX,RESIDTIPOCOMIDA,RESESGRUPO,RESESTADO,RESCHECKOUT) values ('14/03/2032','16/03/2032',@p0,2,13,'N',0,'N'); select SCOPE_IDENTITY()", cliente)
        Tabla("insert into EXTRASRESERVA (ARRESERVA,ARHABITACION,ARTIPOPRODICTO,ARCANTIDAD,ARPRECIO,ARFECHA,AREMPLEADO) values (@p0,'F301',356,2,30,'15/03/2032',1)", reserva)

        Dim lista As New GestionReservasRest()
        lista.Show()
        Responder()
        lista.DateTimePickergrrt.Value = #3/15/2032#
        Pulsar(lista.PictureBoxretact)
        ' The lambda reads the grid again on each call and sorts the names, so the checks ignore
        ' row order.
        Dim nombres = Function() lista.DataGridViewgrrt.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells("RESRNOMBRECOMPLETO").Value)).OrderBy(Function(n) n).ToList()
        ' The hotel guest shows as first name and both surnames separated by commas.
        Assert.That(nombres(), [Is].EqualTo({"ANA FILTRO", "BEA FILTRO", "CARMEN, FILTRO, HOTEL"}), Todo())

        ' Ticking VerRest unticks VerTod and leaves only the restaurant bookings.
        lista.CheckBoxVerRest.Checked = True
        Assert.That(lista.CheckBoxVerTod.Checked, [Is].False)
        Assert.That(nombres(), [Is].EqualTo({"ANA FILTRO", "BEA FILTRO"}))
        ' VerTCen narrows the list to the evening booking.
        lista.CheckBoxVerTCen.Checked = True
        Assert.That(nombres(), [Is].EqualTo({"BEA FILTRO"}))
        ' Unticking it falls back to VerTTodas.
        lista.CheckBoxVerTCen.Checked = False
        Assert.That(lista.CheckBoxVerTTodas.Checked, [Is].True)
        Assert.That(nombres(), [Is].EqualTo({"ANA FILTRO", "BEA FILTRO"}))
        ' VerHosp shows only the hotel guest.
        lista.CheckBoxVerHosp.Checked = True
        Assert.That(nombres(), [Is].EqualTo({"CARMEN, FILTRO, HOTEL"}))
        lista.CheckBoxVerHosp.Checked = False
        Assert.That(lista.CheckBoxVerTod.Checked, [Is].True)

        ' A header click sorts the list by name and paints the mail column again.
        GetType(DataGridView).GetMethod("OnColumnHeaderMouseClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(lista.DataGridViewgrrt,
            {New DataGridViewCellMouseEventArgs(lista.DataGridViewgrrt.Columns("RESRNOMBRECOMPLETO").Index, -1, 0, 0, New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))})
        Dim filas = lista.DataGridViewgrrt.Rows.Cast(Of DataGridViewRow)().ToList()
        Assert.That(filas.Select(Function(r) CStr(r.Cells("RESRNOMBRECOMPLETO").Value)), [Is].Ordered)
        ' The '0' mail flag paints red and the '1' flag green.
        Assert.That(filas.First(Function(r) CStr(r.Cells("RESRNOMBRECOMPLETO").Value) = "BEA FILTRO").Cells("ENV").Style.BackColor, [Is].EqualTo(Drawing.Color.Red))
        Assert.That(filas.First(Function(r) CStr(r.Cells("RESRNOMBRECOMPLETO").Value) = "ANA FILTRO").Cells("ENV").Style.BackColor, [Is].EqualTo(Drawing.Color.Green))

        ' The day's lunches: the restaurant's 4 and the hotel's 2 lunch extras.
        Pulsar(lista.PictureBoxactcomd)
        ' 6 is ANA's 4 guests plus the extra's quantity of 2. BEA's evening booking is not
        ' counted.
        Assert.That(lista.Labeltotcomidas.Text, [Is].EqualTo("6"), Todo())
        Assert.That(lista.Labelestado.Text, [Is].EqualTo("Abierto"))

        ' PictureBox1 closes the list, leaving the form disposed.
        Pulsar(lista.PictureBox1)
        Assert.That(lista.IsDisposed, [Is].True)
    End Sub
End Class
