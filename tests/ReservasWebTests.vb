''' <summary>
''' desarollo › Reservas web (issue 20): the bookings of the day the screen asks for (23/4/2024), each with its rooms one
''' per line, and a click on the image cell making the row tall enough to read them.
''' </summary>
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class ReservasWebTests

    <TearDown>
    Public Sub Cerrar()
        CerrarTodo()
    End Sub

    <Test>
    Public Sub CadaReservaDelDiaConSusHabitaciones()
        Dim dos = CInt(Valor("insert into RESERVAS (RESFECHAINI,RESFECHAFIN,RESPAX,RESOBSERVACION) values ('23/04/2024','25/04/2024',4,'web veinte dos'); select SCOPE_IDENTITY()"))
        Dim una = CInt(Valor("insert into RESERVAS (RESFECHAINI,RESFECHAFIN,RESPAX,RESOBSERVACION) values ('23/04/2024','24/04/2024',1,'web veinte una'); select SCOPE_IDENTITY()"))
        For Each d In {({dos, 2041}), ({dos, 2042}), ({una, 2043})}
            Tabla("insert into DETALLERESERVAS (DRESIDRESERVA,DRESIDHABITACION,DRESHABITACION,DRESFECHA,DRESFECHAINI) values (@p0,@p1,@p1,'23/04/2024','23/04/2024')", d(0), d(1))
        Next
        Dim w As New ReservasWeb()
        w.Show()
        Dim fila = Function(obs As String) w.DataGridView1.Rows.Cast(Of DataGridViewRow)().Single(Function(r) CStr(r.Cells("RESOBSERVACION").Value) = obs)
        Assert.That({fila("web veinte dos").Cells("RESID").Value, fila("web veinte una").Cells("RESID").Value}, [Is].EqualTo({"2041" & Environment.NewLine & "2042", "2043"}))

        Dim alto = fila("web veinte dos").Height
        GetType(DataGridView).GetMethod("OnCellClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(w.DataGridView1,
            {New DataGridViewCellEventArgs(w.DataGridView1.Columns("BConfirmar").Index, fila("web veinte dos").Index)})
        Assert.That(fila("web veinte dos").Height, [Is].EqualTo(w.DataGridView1.RowTemplate.Height * 4).And.GreaterThan(alto))
    End Sub
End Class
