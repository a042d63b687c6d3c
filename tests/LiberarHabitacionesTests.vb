''' <summary>
''' Reservas › Liberar habitaciones: the dirty rooms and releasing them as clean, today. Rooms 1731-1734.
''' </summary>
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class LiberarHabitacionesTests

    <TearDown>
    Public Sub Cerrar()
        CerrarTodo()
    End Sub

    Private Shared Function Listadas(liberar As LiberarHabitaciones) As List(Of String)
        ' Returns the room numbers now listed in DataGridViewconhab.
        Return liberar.DataGridViewconhab.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells("HANUMEROHAB").Value)).ToList()
    End Function

    <Test>
    Public Sub ListaLasHabitacionesSucias()
        ' 1731 is at state 2 and 1732 at state 1, and only 1731 is expected in the list.
        Habitacion("1731", 2) : Habitacion("1732", 1)
        Responder()
        Dim liberar As New LiberarHabitaciones()
        liberar.Show()
        Assert.That(Listadas(liberar), Has.Member("1731").And.Not.Member("1732"), Todo())

        Tabla("update HABITACIONES set HAESTADO = 2 where HANUMEROHAB = '1732'")
        ' PictureBox2 reloads the list from the database, which picks up 1732 now that it is at
        ' state 2.
        Pulsar(liberar.PictureBox2)
        Assert.That(Listadas(liberar), Has.Member("1731").And.Member("1732"))
    End Sub

    <Test>
    Public Sub LiberaLasElegidasMenosLaDeUnHuespedQueSigue()
        Habitacion("1733", 2) : Habitacion("1734", 2)
        ' Both reservations have their key given ("S"). 1733's guest leaves today, while 1734's
        ' guest stays two more days.
        Huesped(Reserva("Salio Hoy", Date.Today.AddDays(-2), Date.Today, "S", "1733"), "1733", "Salio Hoy", "17330000A")
        Huesped(Reserva("Sigue Aqui", Date.Today.AddDays(-1), Date.Today.AddDays(2), "S", "1734"), "1734", "Sigue Aqui", "17340000B")
        ' UsuarioActivo is set before the release so that it has a user to record.
        UsuarioActivo = "1"
        Responder()
        Dim liberar As New LiberarHabitaciones()
        liberar.Show()
        liberar.DataGridViewconhab.ClearSelection()
        For Each r As DataGridViewRow In liberar.DataGridViewconhab.Rows
            ' Exactly the two test rooms are selected, so the release acts on those two alone.
            r.Selected = {"1733", "1734"}.Contains(CStr(r.Cells("HANUMEROHAB").Value))
        Next
        Pulsar(liberar.PictureBox1)
        Assert.That(Valor("select HAESTADO from HABITACIONES where HANUMEROHAB = '1733'"), [Is].EqualTo(1), Todo())
        Assert.That(Valor("select HAESTADO from HABITACIONES where HANUMEROHAB = '1734'"), [Is].EqualTo(2))
        Assert.That(Listadas(liberar), Has.No.Member("1733").And.Member("1734"))
        ' Only 1733 is freed: it goes to state 1 with one TRAZAS entry of action 14. 1734 stays at
        ' 2, with neither a trace nor a LIBERARHABITACIONES row.
        Assert.That(Valor("select count(*) from TRAZAS where TZIDACCION = 14 and TZHABITACION = '1733'"), [Is].EqualTo(1))
        Assert.That(Valor("select count(*) from TRAZAS where TZIDACCION = 14 and TZHABITACION = '1734'"), [Is].EqualTo(0))
        Assert.That(Valor("select count(*) from LIBERARHABITACIONES where LHHABITACION = '1734'"), [Is].EqualTo(0))
    End Sub
End Class
