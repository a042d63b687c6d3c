''' <summary>
''' Control › Habitaciones, the housekeeping list of today (the screen's date is fixed to today): rooms
''' 1701-1711 of these tests.
''' </summary>
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class ControlHabitacionesTests

    ''' <summary>
    ''' Read once when the fixture is built; every stay below is dated relative to it, so the tests
    ''' run on any day.
    ''' </summary>
    Private ReadOnly Hoy As Date = Date.Today

    <TearDown>
    Public Sub Cerrar()
        ' Disposes every form left open, even after a failed assertion.
        CerrarTodo()
    End Sub

    ''' <summary>
    ''' Shows the screen, clears the dialog queue and the recorded texts, then clicks PictureBox1 to
    ''' load the list; Responder runs before the click so any message from the load is recorded.
    ''' </summary>
    Private Shared Function Listar() As ControlHabitaciones
        Dim control As New ControlHabitaciones()
        control.Show()
        Responder()
        Pulsar(control.PictureBox1)
        Return control
    End Function

    ''' <summary>
    ''' Uses First, so if a room has more than one row in the list, the first one is returned.
    ''' </summary>
    Private Shared Function Fila(control As ControlHabitaciones, habitacion As String) As DataGridViewRow
        Return control.DataGridViewconhab.Rows.Cast(Of DataGridViewRow)().First(Function(r) CStr(r.Cells("HANUMEROHAB").Value) = habitacion)
    End Function

    <Test>
    Public Sub ListaSalidasClientesNoShowYLlegadasConCuna()
        ' The second argument is the room's state: 1701, 1702 and 1704 are dirty (2), and 1703 is
        ' clean (1).
        Habitacion("1701", 2) : Habitacion("1702", 2) : Habitacion("1703", 1) : Habitacion("1704", 2)
        ' Leaves today with the key handed over ("S") and a guest checked in; Hoy minus 3 gives
        ' three nights.
        Huesped(Reserva("Sale Limpieza", Hoy.AddDays(-3), Hoy, "S", "1701"), "1701", "Sale Limpieza", "17010000A")
        Huesped(Reserva("Sigue Limpieza", Hoy.AddDays(-1), Hoy.AddDays(2), "S", "1702"), "1702", "Sigue Limpieza", "17020000B")
        ' Key not handed over ("N") and due out today; the row is expected as No Show.
        Huesped(Reserva("Nunca Vino", Hoy.AddDays(-2), Hoy, "N", "1704"), "1704", "Nunca Vino", "17040000C")
        ' Arrives today for two nights; the update marks a cot on both of its DETALLERESERVAS
        ' rows.
        Dim llega = Reserva("Llega Cuna", Hoy, Hoy.AddDays(2), "N", "1703")
        Tabla("update DETALLERESERVAS set DRESCUNA = 1 where DRESIDRESERVA = @p0", llega)

        Dim control = Listar()
        ' Joins six cells of each room into one pipe-separated string; the order of the array
        ' fixes the order of the comparison.
        Dim vista = {"1701", "1702", "1703", "1704"}.Select(Function(h) Fila(control, h)).
            Select(Function(r) String.Join("|", r.Cells("HANUMEROHAB").Value, r.Cells("estado").Value, r.Cells("CONDICION").Value, r.Cells("Cambio_Sabanas").Value, r.Cells("URG").Value, r.Cells("DRESCUNA").Value))
        Assert.That(vista, [Is].EqualTo({"1701|SALIDA|Sucia|SI||0", "1702|CLIENTE|Sucia|||0", "1703|AÑADIR|||X|1", "1704|SALIDA|No Show|?||0"}), Todo())

        ' With the server out of reach, the screen and the list show their own message.
        Assert.That(SinServidor(Sub() Call New ControlHabitaciones().Show()), Does.Contain("No se ha podido conectar al servidor"))
        ' SinServidor points the connection string at a closed local port with a one-second
        ' timeout, puts it back in Finally, and returns the messages shown.
        Assert.That(SinServidor(Sub() Pulsar(control.PictureBox1)), Does.Contain("No se ha podido conectar al servidor"))
    End Sub

    <Test>
    Public Sub AsignaLaLimpiadoraALasHabitacionesElegidas()
        ' The insert and SCOPE_IDENTITY run in one batch, so the id returned is this new
        ' employee's.
        Dim limpiadora = CInt(Valor("insert into EMPLEADOS (EMNOMBRE,EMUSUARIO,EMPASS,EMNIVELACCESO) values ('Limpiadora Diecisiete','limpia17','x',6); select SCOPE_IDENTITY()"))
        Habitacion("1711", 2)
        ' The departing reservation: its id is part of the key of the assignment row checked
        ' below.
        Dim id = Reserva("Asigna Limpieza", Hoy.AddDays(-2), Hoy, "S", "1711")
        Huesped(id, "1711", "Asigna Limpieza", "17110000D")
        ' The next guests of the room arrive today for two nights: two lines starting today, one URG.
        Reserva("Llega Limpieza", Hoy, Hoy.AddDays(2), "N", "1711")
        ' Set before Listar builds the screen; the next assertion expects the assignment combo and
        ' button to be shown with this value.
        IDEmpleado = "1"
        Dim control = Listar()
        ' Uses And rather than AndAlso, so both Visible properties are read.
        Assert.That(control.ComboBoxAsgTra.Visible And control.PictureBoxAsigTra.Visible, "a la vista")
        ' Index -1 leaves no worker chosen, so the assign click must ask for one.
        control.ComboBoxAsgTra.SelectedIndex = -1
        Pulsar(control.PictureBoxAsigTra)
        Assert.That(Todo(), Does.Contain("Sellecciona un trabajador@"))

        control.ComboBoxAsgTra.SelectedValue = limpiadora
        ' Only the Selhb cell of 1711 is selected, so the assignment is limited to that room.
        control.DataGridViewconhab.ClearSelection()
        Fila(control, "1711").Cells("Selhb").Selected = True
        Responder()
        Pulsar(control.PictureBoxAsigTra)
        ' The assignment is stored under the room, the departing reservation and today's date in
        ' dd/MM/yyyy form (Dia).
        Assert.That(Valor("select AHEMPLEADOASIG from ASIGNACIONHABITA where AHHABITACION = '1711' and AHIDRESERVA = @p0 and AHFECHA = @p1", id, Dia(Hoy)), [Is].EqualTo(limpiadora), Todo())
        Assert.That(Fila(control, "1711").Cells("EMNOMBRE").Value, [Is].EqualTo("Limpiadora Diecisiete"))
        Assert.That(Fila(control, "1711").Cells("URG").Value, [Is].EqualTo("X"))
        ' The assign click must report the unreachable server with its own message.
        Assert.That(SinServidor(Sub() Pulsar(control.PictureBoxAsigTra)), Does.Contain("No se ha podido conectar al servidor"))
    End Sub

    <Test>
    Public Sub ImprimeElListadoDeLimpiezaEnPdf()
        Habitacion("1705", 2)
        Dim id = Reserva("Pdf Limpieza", Hoy.AddDays(-1), Hoy, "S", "1705")
        Huesped(id, "1705", "Pdf Limpieza", "17050000E")
        ' A line without a room observation (NULL) is printed with that cell empty.
        Tabla("update DETALLERESERVAS set DRESOBSERVAPISOS = NULL where DRESIDRESERVA = @p0", id)
        Dim control = Listar()
        ' Deletes and re-creates the temp folder, so the PDF counted below is only this run's.
        Dim carpeta = CarpetaVacia("limpieza")
        control.FolderBrowserDialogch.SelectedPath = carpeta
        ' The CType gives the lambda a type, so it is queued as an Action(Of Form); the timer then
        ' runs it on the folder dialog, whose path was set above and is accepted with OK. The
        ' success MsgBox that follows gets OK because the queue is then empty.
        Responder(CType(Sub(f) f.DialogResult = DialogResult.OK, Action(Of Form)))
        Pulsar(control.PictureBoxchpdf)
        Assert.That(Todo(), Does.Contain("Documentos creados con éxito"))
        ' Matches the file name prefix plus today's date as ddMMyyyy, followed by any suffix.
        Dim pdf = IO.Directory.GetFiles(carpeta, "ListadoLimpieza" & Hoy.ToString("ddMMyyyy") & "*.pdf")
        Assert.That(pdf, Has.Length.EqualTo(1))
        ' A size above 1000 bytes shows the file holds more than an empty shell.
        Assert.That(New IO.FileInfo(pdf(0)).Length, [Is].GreaterThan(1000))
    End Sub
End Class
