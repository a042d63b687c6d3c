''' <summary>
''' Reservas › Cuadrante ocupación: the month grid of the reservation in each room and day, and the free
''' rooms of each kind. Rooms 1741-1742 of a kind of their own (type 5, bed 5, 7 places), June 2050.
''' </summary>
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class CuadranteOcupacionTests

    <TearDown>
    Public Sub Cerrar()
        CerrarTodo()
    End Sub

    <Test>
    Public Sub MuestraCadaReservaEnSusDiasYLasLibresPorTipo()
        Habitacion("1741", 1, 5, 5, 7) : Habitacion("1742", 2, 5, 5, 7)
        DiasConPrecio(2050, 6, "1741", "1742")
        Dim primera = Reserva("Junio Uno", #6/3/2050#, #6/6/2050#, "S", "1741")
        Dim segunda = Reserva("Junio Dos", #6/5/2050#, #6/7/2050#, "N", "1742")
        Dim cuadrante As New CuadranteOcupacion()
        cuadrante.Show()
        cuadrante.ComboBoxcpmeso.Text = "JUNIO"
        cuadrante.ComboBoxcpañoo.Text = "2050"
        Responder()
        Pulsar(cuadrante.PictureBoxactrec)
        Dim fila = Function(h As String) cuadrante.DataGridcuaocup.Rows.Cast(Of DataGridViewRow)().Single(Function(r) CStr(r.Cells("Servicio").Value) = h)
        Assert.That({fila("1741").Cells("Dia2").Value, fila("1741").Cells("Dia3").Value, fila("1741").Cells("Dia5").Value, fila("1741").Cells("Dia6").Value, fila("1741").Cells("Dias").Value},
                    [Is].EqualTo({DBNull.Value, primera, primera, DBNull.Value, 3}), Todo())
        Assert.That({fila("1742").Cells("Dia5").Value, fila("1742").Cells("Dia6").Value, fila("1742").Cells("Dias").Value}, [Is].EqualTo({segunda, segunda, 2}))
        ' 4 June 2050 is a Saturday.
        Assert.That(cuadrante.DataGridcuaocup.Columns("Dia4").HeaderCell.Style.BackColor, [Is].EqualTo(Drawing.Color.LightSalmon))

        Dim libres = cuadrante.DataGridViewculib.Rows.Cast(Of DataGridViewRow)().Single(Function(r) CStr(r.Cells("codigo").Value) = "05057")
        Assert.That({libres.Cells(2).Value, libres.Cells(4).Value, libres.Cells(6).Value, libres.Cells(7).Value}, [Is].EqualTo({2, 1, DBNull.Value, 1}))
    End Sub
End Class
