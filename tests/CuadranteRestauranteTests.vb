''' <summary>
''' Control › Cuadrantes › Ocupación restaurante: a copy of the by-type grid (room kinds, not the
''' restaurant) with its Excel. Room 1745 of a kind of its own (type 5, bed 5, 5 places), August 2050.
''' </summary>
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class CuadranteRestauranteTests

    <TearDown>
    Public Sub Cerrar()
        ' Disposes every open form after each test.
        CerrarTodo()
    End Sub

    <Test>
    Public Sub MuestraLasLibresDelMesYLasExporta()
        Habitacion("1745", 1, 5, 5, 5)
        DiasConPrecio(2050, 8, "1745")
        ' Booked for the nights of 10 and 11 August; the 12th is the departure day and is free
        ' again.
        Reserva("Agosto Uno", #8/10/2050#, #8/12/2050#, "S", "1745")
        Dim pantalla As New CuadranteRestaurante()
        pantalla.Show()
        pantalla.ComboBoxcpmesoR.Text = "AGOSTO"
        pantalla.ComboBoxcpañooR.Text = "2050"
        Responder()
        Pulsar(pantalla.PictureBoxactrecR)
        Dim fila = pantalla.DataGridViewculibR.Rows.Cast(Of DataGridViewRow)().Single(Function(r) CStr(r.Cells("codigo").Value) = "05055")
        ' The single room is free on the 9th (1), booked on the 10th and 11th (DBNull rather than
        ' 0), and free again on the 12th.
        Assert.That({fila.Cells("D9").Value, fila.Cells("D10").Value, fila.Cells("D11").Value, fila.Cells("D12").Value}, [Is].EqualTo({1, DBNull.Value, DBNull.Value, 1}), Todo())

        Dim hoja = ExcelMostrado(Sub() Pulsar(pantalla.PictureBox1CCLIR))
        ' Has.Member only checks that the kind's description appears somewhere in column 2.
        Assert.That(hoja.Column(2).CellsUsed().Select(Function(c) c.GetString()), Has.Member("Barco - Matrimonio y dos camas - Pax 5"))
    End Sub

    <Test>
    Public Sub UnAñoQueNoEsNumeroSeAvisa()
        Dim pantalla As New CuadranteRestaurante()
        pantalla.Show()
        ' A year that is not a number must be reported.
        pantalla.ComboBoxcpañooR.Text = "dos mil"
        Responder()
        Pulsar(pantalla.PictureBoxactrecR)
        Assert.That(Todo(), Does.Contain("El año no es válido"))
        ' After the message the cursor must be back to Default, so the screen is not left showing
        ' a busy cursor.
        Assert.That(pantalla.Cursor, [Is].EqualTo(Cursors.Default))
    End Sub
End Class
