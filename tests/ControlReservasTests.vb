''' <summary>Trazas › Control Acciones Reservas Restaurante: the traces of a customer's restaurant bookings.</summary>
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class ControlReservasTests

    <TearDown>
    Public Sub Cerrar()
        ' Disposes every open form after each test, even one that failed.
        CerrarTodo()
    End Sub

    <Test>
    Public Sub TrazasDeLasReservasDelRestauranteDeUnCliente()
        ' Mesa returns the booking's id, which the traces below use as TZRESERVA; the second
        ' booking, on the 18th, belongs to the same customer but falls on another date.
        Dim id = GestionReservasRestTests.Mesa("MARIO TRAZADO", 3, 12, "17/03/2051", "21:00", 2)
        GestionReservasRestTests.Mesa("MARIO TRAZADO", 2, 11, "18/03/2051", "14:00", 2)
        ' Dates are inserted as dd/MM/yyyy text, and TZDONDE is 1 on both restaurant traces.
        Tabla("insert into trazas (TZFECHA,TZEMPLEADO,TZRESERVA,TZIDACCION,TZOBSERVACION,TZDONDE) values ('01/03/2051 10:00:00',1,@p0,6,'Creada reserva de restaurante con el cliente: MARIO TRAZADO',1)", id)
        Tabla("insert into trazas (TZFECHA,TZEMPLEADO,TZRESERVA,TZIDACCION,TZOBSERVACION,TZDONDE) values ('02/03/2051 10:00:00',1,@p0,5,'Modificada reserva de restaurante: hora 20:00 -> 21:00;',1)", id)
        ' A room reservation's trace with the same number is not the restaurant's.
        Tabla("insert into trazas (TZFECHA,TZEMPLEADO,TZRESERVA,TZIDACCION,TZOBSERVACION) values ('02/03/2051 12:00:00',1,@p0,5,'Modificar reserva de habitaciones')", id)

        Dim control As New ControlReservas()
        control.Show()
        ' Typing filters the name list; the lowercase text still matches the single customer, even
        ' though that customer has two bookings.
        control.TextBoxahnombusacrt.Text = "mario traz"
        Assert.That(control.ListBoxahnomacrt.Items.Count, [Is].EqualTo(1))
        control.ListBoxahnomacrt.SelectedIndex = 0
        ' Clicking the list copies the selected name into the search box, in the form it is
        ' stored.
        Pulsar(control.ListBoxahnomacrt)
        Assert.That(control.TextBoxahnombusacrt.Text, [Is].EqualTo("MARIO TRAZADO"))
        ' Only the booking of the 17th is asked for; EquivalentTo ignores row order, and the room
        ' trace, which has no TZDONDE, must not appear.
        control.DateTimePickergrrtacrt.Value = #3/17/2051#
        Pulsar(control.PictureBoxaccrt)
        Assert.That(control.DataGridViewgrrtac.Rows.Cast(Of DataGridViewRow)().Select(Function(r) r.Cells("RESRID").Value & "|" & r.Cells("TCONOMBRE").Value & "|" & r.Cells("TZOBSERVACION").Value),
                    [Is].EquivalentTo({id & "|Cena|Creada reserva de restaurante con el cliente: MARIO TRAZADO", id & "|Cena|Modificada reserva de restaurante: hora 20:00 -> 21:00;"}))
    End Sub

    <Test>
    Public Sub PulsarLaListaSinNombreQueCoincidaNoFalla()
        Dim control As New ControlReservas()
        control.Show()
        control.TextBoxahnombusacrt.Text = "nadie con este nombre"
        Assert.That(control.ListBoxahnomacrt.Items.Count, [Is].EqualTo(0))
        ' Any message from clicking the empty list is answered with OK, so the click cannot block
        ' the test.
        Responder()
        Pulsar(control.ListBoxahnomacrt)
        ' With nothing to select, the click leaves the typed text untouched.
        Assert.That(control.TextBoxahnombusacrt.Text, [Is].EqualTo("nadie con este nombre"))
    End Sub
End Class
