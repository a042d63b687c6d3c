Imports System.Reflection

''' <summary>
''' The main window, reached as the program starts: through Acceso's login. Its menus open
''' their screens in the panel with a tab button, its minute timer imports the online check-ins, and
''' its version timer warns once.
''' </summary>
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class PrincipalTests

    ''' <summary>
    ''' Runs after every test, so a failed assertion still leaves no forms open for the next one.
    ''' </summary>
    <TearDown>
    Public Sub Cerrar()
        CerrarTodo()
    End Sub

    ''' <summary>
    ''' Logs in through the login form as a user would. It returns the main window found by name
    ''' among the open forms, or Nothing if the login did not open it.
    ''' </summary>
    Private Shared Function Entrar(usuario As String, clave As String) As Principal
        ' Responder is called before every action that may show a message box, here the login's.
        Responder()
        Dim acceso As New Acceso()
        acceso.Show()
        acceso.TextBoxaccnom.Text = usuario
        acceso.TextBoxaccpass.Text = clave
        acceso.Buttonaccent.PerformClick()
        Assert.That(Esperar(Function() acceso.IsDisposed), Todo())
        Return DirectCast(Application.OpenForms("Principal"), Principal)
    End Function

    ''' <summary>What the timer does when its interval has passed.</summary>
    Private Shared Sub Pasa(reloj As Timer)
        ' The timer must be running and tick no more often than once a minute. Otherwise a
        ' hand-fired tick would not match one real pass of the interval.
        Assert.That(reloj.Enabled And reloj.Interval <= 60000, reloj.ToString())
        ' Timer.OnTick is protected, so reflection calls it. This raises the Tick handlers at once
        ' on the test thread instead of waiting for the interval.
        GetType(Timer).GetMethod("OnTick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(reloj, {EventArgs.Empty})
    End Sub

    <Test>
    Public Sub ElAdministradorAbreCadaPantallaDesdeSuMenu()
        ' Empties the maintenance table before the menus open the maintenance screen.
        Tabla("delete from MANTENIMIENTO")
        Dim p = Entrar("admin", "admin")
        Assert.That(p.LabelUsuarioConc.Text, [Is].EqualTo("admin"))
        Assert.That(p.Labelprversion.Text, [Is].EqualTo("1.0.0.0"))
        ' Both module values get a value before the loop, so every screen opened below finds them
        ' already set.
        añreserva = "1"
        ahidreserva = "1"
        ' There are sixteen pairs. Each pairs a menu item with the Name of the form it must place
        ' in the container panel.
        Dim menus = {
            (p.NuevaReservaToolStripMenuItem, "NuevaReserva2"), (p.GestiónDeReservasToolStripMenuItem, "GestionReservas"),
            (p.ReservaRestauranteToolStripMenuItem, "GestionReservasRest"), (p.HabitacionesToolStripMenuItem, "ControlHabitaciones"),
            (p.MantenimientoToolStripMenuItem, "ControlBloqueadas"), (p.ExtrasToolStripMenuItem, "AñadirExtras"),
            (p.ClientesToolStripMenuItem, "AgregarHuespedes"), (p.VerHabitaDispToolStripMenuItem, "VerHabitaDisp"),
            (p.NuevaToolStripMenuItem, "Panta1Habitaciones"), (p.ListadoHabitacionesOcupadasToolStripMenuItem, "ListadoHabitacionesOcupadas"),
            (p.FacturarSalonesToolStripMenuItem, "FacturarSalones"), (p.BolqueoWebToolStripMenuItem, "BloquearPagWeb"),
            (p.GestionReservas2ToolStripMenuItem, "GestionReservas2"), (p.ReservarHabitaciones3ToolStripMenuItem, "ReservarHabitaciones3"),
            (p.ReservarPorTipoHabToolStripMenuItem, "ReservarPorTipoHab"), (p.ReservasWebToolStripMenuItem, "ReservasWeb")}
        ' The screens pile up in one panel as the loop goes, so every check is made against the
        ' newest one.
        For Each m In menus
            ' The item and the menu it hangs from must both be available. `And` evaluates both
            ' sides, so a missing OwnerItem would throw here.
            Assert.That(m.Item1.Available And m.Item1.OwnerItem.Available, m.Item2 & " a la vista")
            Responder()
            m.Item1.PerformClick()
            ' SingleOrDefault gives Nothing if the screen did not open and throws if two copies
            ' with that name are hosted.
            Dim pantalla = p.PanelContenedor.Controls.OfType(Of Form).SingleOrDefault(Function(f) f.Name = m.Item2)
            Assert.That(pantalla, [Is].Not.Null, m.Item2 & ": " & Todo())
            ' The panel's first control is the front of its z-order, so the screen just opened
            ' must be on top.
            Assert.That(p.PanelContenedor.Controls(0), [Is].SameAs(pantalla), m.Item2 & " delante")
            ' Exactly one tab button carries the screen's caption as its text.
            Assert.That(p.FlowLayoutBotones.Controls.OfType(Of Button).Count(Function(b) b.Text = pantalla.Text), [Is].EqualTo(1), m.Item2)
        Next
        ' The occupied rooms' grid fills the room the top and side panels leave, not the room under them.
        Dim ocupadas = p.PanelContenedor.Controls.OfType(Of ListadoHabitacionesOcupadas)().Single()
        ' The grid's bounds and the panel's bounds are both in the form's own coordinates, so any
        ' overlap means the grid sits under the panel.
        Assert.That(ocupadas.DataGridViewconhab.Bounds.IntersectsWith(ocupadas.Panel4.Bounds), [Is].False, ocupadas.DataGridViewconhab.Bounds.ToString())

        ' A second click keeps the one copy.
        Responder()
        ' The new-reservation screen is already hosted from the loop. Clicking its menu again must
        ' only warn.
        p.NuevaReservaToolStripMenuItem.PerformClick()
        Assert.That(Todo(), Does.Contain("Ya esta abierto este formulario"))

        ' The tab button brings its screen back to the front; its menu closes screen and button.
        Dim boton = p.FlowLayoutBotones.Controls.OfType(Of Button).Single(Function(b) b.Name = "ControlBloqueadas")
        ' ControlBloqueadas was opened early in the loop and later screens covered it, so coming
        ' to the front proves the button did it.
        boton.PerformClick()
        Assert.That(p.PanelContenedor.Controls(0).Name, [Is].EqualTo("ControlBloqueadas"))
        ' OnClick is raised on the button's ContextMenuStrip itself, not on one of its items. That
        ' click must remove both the screen and its tab button.
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(boton.ContextMenuStrip, {EventArgs.Empty})
        Assert.That(p.PanelContenedor.Controls.OfType(Of Form).Any(Function(f) f.Name = "ControlBloqueadas"), [Is].False)
        Assert.That(p.FlowLayoutBotones.Controls.OfType(Of Button).Any(Function(b) b.Name = "ControlBloqueadas"), [Is].False)
    End Sub

    <Test>
    Public Sub UnUsuarioNoVeLosMenusDelAdministrador()
        ' Creates the access-level-1 user only when missing, so the test can be run again on the
        ' same database.
        If Valor("select count(*) from EMPLEADOS where EMUSUARIO = 'recepcion'") = 0 Then
            Tabla("insert into EMPLEADOS (EMNOMBRE,EMUSUARIO,EMPASS,EMNIVELACCESO,EMOKCONDICIONES) values ('Recepción','recepcion','r1',1,1)")
        End If
        Dim p = Entrar("recepcion", "r1")
        Assert.That(p.LabelUsuarioConc.Text, [Is].EqualTo("recepcion"))
        ' A level-1 user loses the administrator menus but keeps the ordinary ones.
        Assert.That(p.MantenimientoToolStripMenuItem.Available, [Is].False)
        Assert.That(p.CofiguraciónToolStripMenuItem.Available, [Is].False)
        Assert.That(p.NuevaReservaToolStripMenuItem.Available, [Is].True)
    End Sub

    <Test>
    Public Sub ElCheckInDeLaWebQuedaComoHuespedDeSuHabitacion()
        ' Clears all check-ins and any client with this document number, so every row found later
        ' comes from this run's single import.
        Tabla("delete from CHECKIN")
        Tabla("delete from CLIENTES where USDNI = '99999999R'")
        ' Inserts a three-night reservation. SCOPE_IDENTITY in the same batch returns its new id
        ' as a decimal, hence CInt.
        Dim reserva = CInt(Valor("insert into RESERVAS (RESFECHAINI,RESFECHAFIN,RESGRUPO,RESPAX,RESESTADO) values ('10/05/2031','13/05/2031','web',1,0); select SCOPE_IDENTITY()"))
        ' CHVALIDADO 0 marks the check-in as not yet imported. It points at the reservation just
        ' made and at room 101.
        Tabla("insert into CHECKIN (CHNOMBRE,CHAPELLIDO1,CHAPELLIDO2,CHDNI,CHTIPODOC,CHFECHANACIMIENTO,CHVALIDADO,CHRESERVA,CHHABITACION,CHPAIS,CHEMPLEADO)
            values ('Ana','Web','Prueba','99999999R',1,'01/02/1990',0,@p0,'101','ESP',7)", reserva)
        Dim p = Entrar("admin", "admin")

        ' A workstation with month-first dates: the dates still reach the server as the same days.
        Dim cultura = Threading.Thread.CurrentThread.CurrentCulture
        ' Under en-US, day-first text read with the current culture would swap day and month. The
        ' Finally block puts the culture back for the other tests.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")
        Try
            Pasa(p.Timerchk)
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = cultura
        End Try

        ' The import must create exactly one client, carrying the reservation's group.
        Dim cliente = Tabla("select USID,USNOMBRE,USGRUPO,USFECHANACIMIENTO from CLIENTES where USDNI = '99999999R'")
        Assert.That(cliente.Rows.Count, [Is].EqualTo(1), Todo())
        Assert.That(cliente.Rows(0)("USGRUPO"), [Is].EqualTo("web"))
        ' VB date literals are month-first. This one is the day-first birth date text from the
        ' insert, read without swapping.
        Assert.That(cliente.Rows(0)("USFECHANACIMIENTO"), [Is].EqualTo(#2/1/1990#))
        Dim ocupa = Tabla("select DONUMHABIACION,DODIAS,DOFECHA from DETALLEOCUPACION where DOIDCLIENTE = @p0 and DOIDRESERVA = @p1", cliente.Rows(0)("USID"), reserva)
        Assert.That(ocupa.Rows.Count, [Is].EqualTo(1))
        Assert.That(ocupa.Rows(0)("DONUMHABIACION"), [Is].EqualTo("101"))
        ' Three nights: the days between the reservation's start and end dates. The occupancy date
        ' is the reservation's start.
        Assert.That(ocupa.Rows(0)("DODIAS"), [Is].EqualTo(3))
        Assert.That(ocupa.Rows(0)("DOFECHA"), [Is].EqualTo(#5/10/2031#))
        ' The import marks the check-in as validated. The second tick depends on that flag to skip
        ' it.
        Assert.That(Valor("select CHVALIDADO from CHECKIN where CHDNI = '99999999R'"), [Is].EqualTo(1))

        ' Next minute: nothing left to import, and the guest is not added twice.
        Pasa(p.Timerchk)
        ' After the second pass the client still has one occupancy row.
        Assert.That(Valor("select count(*) from DETALLEOCUPACION where DOIDCLIENTE = @p0", cliente.Rows(0)("USID")), [Is].EqualTo(1))
    End Sub

    <Test>
    Public Sub CadaCheckInDeLaWebTomaLasFechasDeSuReserva()
        ' This check-in points to reservation -1, which does not exist. It must stay unvalidated
        ' without stopping the two after it.
        Tabla("delete from CHECKIN")
        ' First, a check-in whose reservation is not there: it waits, and does not stop the others.
        Tabla("insert into CHECKIN (CHNOMBRE,CHDNI,CHVALIDADO,CHRESERVA,CHHABITACION,CHEMPLEADO) values ('Web','17600000Z',0,-1,'1761',7)")
        Dim reservas As New List(Of Integer)
        ' The first reservation spans two nights and the second seven. Each check-in must take its
        ' own reservation's days, not the other's.
        For Each r In {("10/09/2050", "12/09/2050", "uno", "17610000A"), ("20/09/2050", "27/09/2050", "dos", "17620000B")}
            ' Drops clients left by an earlier run under the same document numbers.
            Tabla("delete from CLIENTES where USDNI = @p0", r.Item4)
            reservas.Add(CInt(Valor("insert into RESERVAS (RESFECHAINI,RESFECHAFIN,RESGRUPO,RESPAX,RESESTADO) values (@p0,@p1,@p2,1,0); select SCOPE_IDENTITY()", r.Item1, r.Item2, r.Item3)))
            ' @p0 is the document number, @p1 the reservation just inserted, and @p2 its group
            ' text.
            Tabla("insert into CHECKIN (CHNOMBRE,CHAPELLIDO1,CHAPELLIDO2,CHDNI,CHTIPODOC,CHFECHANACIMIENTO,CHVALIDADO,CHRESERVA,CHHABITACION,CHPAIS,CHEMPLEADO)
                values ('Web',@p2,'Prueba',@p0,1,'01/02/1990',0,@p1,'1761','ESP',7)", r.Item4, reservas.Last(), r.Item3)
        Next
        Dim p = Entrar("admin", "admin")

        ' One tick imports every pending check-in that has a reservation.
        Pasa(p.Timerchk)

        ' Joins occupancy to client by document number and orders by reservation id, so row order
        ' matches the order of the reservations list.
        Dim ocupa = Tabla("select DOIDRESERVA,DOFECHA,DODIAS,USGRUPO from DETALLEOCUPACION inner join CLIENTES on USID = DOIDCLIENTE where USDNI in ('17610000A','17620000B') order by DOIDRESERVA")
        Assert.That(ocupa.Rows.Cast(Of DataRow)().Select(Function(r) String.Join("|", r(0), Format(r(1), "dd/MM/yyyy"), r(2), r(3))),
                    [Is].EqualTo({reservas(0) & "|10/09/2050|2|uno", reservas(1) & "|20/09/2050|7|dos"}), Todo())
        ' The check-in without a reservation is still 0, so a later tick will try it again.
        Assert.That(Valor("select CHVALIDADO from CHECKIN where CHDNI = '17600000Z'"), [Is].EqualTo(0))
    End Sub

    <Test>
    Public Sub AvisaUnaVezCuandoHayVersionNueva()
        If Valor("select count(*) from EMPLEADOS where EMUSUARIO = 'recepcion'") = 0 Then
            Tabla("insert into EMPLEADOS (EMNOMBRE,EMUSUARIO,EMPASS,EMNIVELACCESO,EMOKCONDICIONES) values ('Recepción','recepcion','r1',1,1)")
        End If
        Dim p = Entrar("recepcion", "r1")
        Try
            ' Before the revision changes, a tick must not warn.
            Responder()
            Pasa(p.Timer1)
            Assert.That(Todo(), Does.Not.Contain("Versión demasiado antigua"), "misma versión")

            ' Raising the stored revision for this app row puts the running program behind it.
            Tabla("update PRIVAVIA.dbo.VERSIONAPP set VERREVISION = '1' where VERPLATAFORMA = 4 and verapp = 7")
            Responder()
            ' Two ticks, but the warning text must appear in only one message.
            Pasa(p.Timer1)
            Pasa(p.Timer1)
            Assert.That(Textos.Where(Function(t) t.Contains("Versión demasiado antigua")).Count(), [Is].EqualTo(1), Todo())
        Finally
            ' The revision goes back to its earlier value even if an assertion failed, so other
            ' tests do not see a newer version.
            Tabla("update PRIVAVIA.dbo.VERSIONAPP set VERREVISION = '0' where VERPLATAFORMA = 4 and verapp = 7")
        End Try
    End Sub

    <Test>
    Public Sub MantenimientoAbreTareaBloqueaYResuelve()
        ' Starts from no tasks and from room 901 unblocked, so the task grid and the blocked flag
        ' start at known values.
        Tabla("delete from MANTENIMIENTO")
        Tabla("delete from HABITACIONES where HANUMEROHAB = '901'")
        Tabla("insert into HABITACIONES (HANUMEROHAB,HANOMBRE,HATIPOESTACIA,HAESTADO,HABLOQUEADA) values ('901','Prueba 901',1,1,0)")
        ' The maintenance screen is opened alone, without the main window.
        Dim m As New ControlBloqueadas()
        m.Show()
        Responder()
        ' Saving with no stay chosen is refused before anything is written.
        Pulsar(m.PictureBoxmguar)
        Assert.That(Todo(), Does.Contain("No se ha seleccionado la estancia"))

        m.ComboBoxmest.SelectedValue = 1
        m.ComboBoxmhab.SelectedValue = "901"
        m.ComboBoxmacc.Text = "Reparar"
        m.TextBoxmdetalle.Text = "Grifo del lavabo"
        m.CheckBoxmbloq.Checked = True
        Responder()
        Pulsar(m.PictureBoxmguar)
        ' Saving with the block box ticked blocks the room and lists one new task.
        Assert.That(Valor("select HABLOQUEADA from HABITACIONES where HANUMEROHAB = '901'"), [Is].EqualTo(1), Todo())
        Assert.That(m.DataGridViewmtar.Rows.Count, [Is].EqualTo(1))
        Assert.That(m.DataGridViewmtar.Rows(0).Cells("ESTADO").Value, [Is].EqualTo("Nueva"))

        ' The second save acts on the task whose id is in this label, so it is copied from the
        ' grid.
        m.Labelagid.Text = Convert.ToString(m.DataGridViewmtar.Rows(0).Cells("MAID").Value)
        m.TextBoxmacc.Text = "Cambiado el grifo"
        m.CheckBoxmresuelta.Checked = True
        ' Resolving with the unblock box ticked clears the room's block and sets the task state to
        ' 2.
        m.CheckBoxmddesq.Checked = True
        Responder()
        Pulsar(m.PictureBoxmguar2)
        Assert.That(Valor("select HABLOQUEADA from HABITACIONES where HANUMEROHAB = '901'"), [Is].EqualTo(0), Todo())
        Assert.That(Valor("select MAESTADO from MANTENIMIENTO"), [Is].EqualTo(2))
        Assert.That(m.DataGridViewmdtar.Rows.Count, [Is].EqualTo(1))
        ' Resolved tasks are listed only when asked for.
        Assert.That(m.DataGridViewmtar.Rows.Count, [Is].EqualTo(0))
        ' With the resolved box ticked, refreshing lists the resolved task again.
        m.CheckBoxmres.Checked = True
        m.Buttonmact.PerformClick()
        Assert.That(m.DataGridViewmtar.Rows.Count, [Is].EqualTo(1))
    End Sub

    <Test>
    Public Sub CerrarLaVentanaPrincipalCierraSusPantallas()
        ' Opening the new-reservation screen adds one reservation with this note and no start
        ' date. Closing the screen must remove it.
        Dim p = Entrar("admin", "admin")
        Dim pendientes = "select count(*) from RESERVAS where RESOBSERVACION = 'Reservada##sistema 1' and RESFECHAINI is null"
        ' The count is taken before opening, because rows may already exist.
        Dim antes = CInt(Valor(pendientes))
        Responder()
        p.NuevaReservaToolStripMenuItem.PerformClick()
        Assert.That(Valor(pendientes), [Is].EqualTo(antes + 1), Todo())
        Dim pantalla = p.PanelContenedor.Controls.OfType(Of Form).Single()

        ' Closing the main window must also close the screen hosted in its panel.
        p.Close()

        ' The unsaved reservation is dropped by the screen's own closing.
        Assert.That(pantalla.IsDisposed And p.IsDisposed)
        ' The check is for zero, not for the earlier count, so rows of this kind left from before
        ' must also be gone.
        Assert.That(Valor(pendientes), [Is].EqualTo(0))
        ' Nothing may stay open, not even a hidden form.
        Assert.That(Application.OpenForms.Count, [Is].EqualTo(0))
    End Sub

    ''' <summary>
    ''' Raises OnClick through reflection, so controls without PerformClick, such as picture boxes,
    ''' can be clicked.
    ''' </summary>
    Private Shared Sub Pulsar(boton As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(boton, {EventArgs.Empty})
    End Sub
End Class
