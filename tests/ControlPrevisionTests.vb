''' <summary>
''' Control › Cuadrantes › Previsión comedor: the diners of each day by service, hotel guests on their
''' board and restaurant bookings together.
''' </summary>
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class ControlPrevisionTests

    <TearDown>
    Public Sub Cerrar()
        CerrarTodo()
    End Sub

    <Test>
    Public Sub ComensalesDeCadaDiaPorServicio()
        GestionReservasRestTests.Mesa("COMIDA PREVISION", 4, 11, "28/03/2051", "14:00", 1)
        GestionReservasRestTests.Mesa("CENA PREVISION", 2, 12, "28/03/2051", "21:00", 2)
        GestionReservasRestTests.Mesa("MERIENDA PREVISION", 3, 10, "28/03/2051", "18:00", 3)
        GestionReservasRestTests.Mesa("ANULADA PREVISION", 5, 12, "28/03/2051", "21:00", 2, "A")
        ' Half board (dinner), full board (lunch and dinner) and bed and breakfast; the next day only breakfast.
        GestionReservasRestTests.Huespedes("Media Pension Prevision", "28/03/2051", 363, "P1", 2)
        GestionReservasRestTests.Huespedes("Completa Pension Prevision", "28/03/2051", 356, "P2", 3)
        GestionReservasRestTests.Huespedes("Desayuno Solo Prevision", "29/03/2051", 339, "P3", 2)
        Dim anulada = GestionReservasRestTests.Huespedes("Anulada Pension Prevision", "28/03/2051", 356, "P4", 6)
        Tabla("update RESERVAS set RESESTADO = 1 where RESID = @p0", anulada)

        Dim prevision As New ControlPrevision()
        prevision.Show()
        prevision.DateTimePickerdesde.Value = #3/28/2051#
        prevision.DateTimePickerhasta.Value = #3/27/2051#
        Responder()
        Pulsar(prevision.PictureBoxaccion)
        Assert.That(Todo(), Does.Contain("La fecha hasta no puede ser anterior a la fecha desde"))

        prevision.DateTimePickerhasta.Value = #3/29/2051#
        Pulsar(prevision.PictureBoxaccion)
        Assert.That(prevision.DataGridViewdatos.Rows.Cast(Of DataGridViewRow)().Select(Function(r) String.Join("|", r.Cells.Cast(Of DataGridViewCell)().Select(Function(c) Leido(c.Value)))),
                    [Is].EqualTo({"28/03/2051|0|7|3|7|17", "29/03/2051|2|0|0|0|2"}))
    End Sub
End Class
