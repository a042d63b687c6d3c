''' <summary>
''' Configuración › Cambiar precios › Habitaciones: the price of each room type, bed and capacity per night, and
''' a changed price written to every room of that type, bed and capacity. Own rooms 2011 to 2014, March 2053.
''' </summary>
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class BloquearWebvbTests

    <TearDown>
    Public Sub Cerrar()
        CerrarTodo()
    End Sub

    <Test>
    Public Sub CambiaElPrecioDeUnTipoEnUnDia()
        Dim dias = {#3/3/2053#, #3/4/2053#, #3/5/2053#}
        Habitacion("2011", 1, 5, 5, 4) : Noches("2011", 80, dias)
        Habitacion("2012", 1, 5, 5, 4) : Noches("2012", 80, dias)
        Habitacion("2013", 1, 4, 4, 3) : Noches("2013", 70, dias)
        ' Same type and bed as 2011 and 2012, for three: its own row and its own price.
        Habitacion("2014", 1, 5, 5, 3) : Noches("2014", 85, dias)
        Dim w As New BloquearWebvb()
        w.Show()
        w.DateTimePickerwdesde.Value = #3/3/2053#
        w.DateTimePickerwhasta.Value = #3/2/2053#
        Responder()
        Pulsar(w.PictureBox5)
        Assert.That(Todo(), Does.Contain("Error al recuperar"))

        w.DateTimePickerwhasta.Value = #3/5/2053#
        Pulsar(w.PictureBox5)
        Dim fila = Function(codigo As String) w.DataGridViewverbloqueo.Rows.Cast(Of DataGridViewRow)().Single(Function(r) CStr(r.Cells("codigo").Value) = codigo)
        Assert.That({fila("05054").Cells("Tipo_habitación").Value, fila("05054").Cells("D040353").Value, fila("04043").Cells("D050353").Value},
                    [Is].EqualTo({"Barco - Matrimonio y dos camas - Pax 4", 80D, 70D}), Todo())
        fila("05054").Cells("D040353").Value = 95D
        w.DataGridViewverbloqueo.CurrentCell = fila("05054").Cells("D040353")
        Responder()
        Pulsar(w.PictureBox2)
        Assert.That(Todo(), Does.Contain("Cambiados los precios con éxito"))
        Assert.That(Tabla("select FPNUMHABIT,FPPRECIO from FECHASCONPRECIO where FPFECHA = '04/03/2053' and FPNUMHABIT like '201_' order by FPNUMHABIT").Rows.Cast(Of DataRow)().
            Select(Function(r) r(0) & "=" & r(1)), [Is].EqualTo({"2011=95,00", "2012=95,00", "2013=70,00", "2014=85,00"}))
        Assert.That(fila("05054").Cells("D040353").Value, [Is].EqualTo(95D))
        Assert.That(fila("05053").Cells("D040353").Value, [Is].EqualTo(85D))
    End Sub
End Class
