''' <summary>
''' desarollo › Reservas web: the day's bookings (today's), each with its rooms one per line,
''' with no card data shown, and a click on the image cell making the row tall enough to read them.
''' </summary>
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class ReservasWebTests

    ''' <summary>
    ''' NUnit runs this after every test, so CerrarTodo is reached even on failure.
    ''' </summary>
    <TearDown>
    Public Sub Cerrar()
        CerrarTodo()
    End Sub

    <Test>
    Public Sub CadaReservaDelDiaConSusHabitaciones()
        Dim hoy = Dia(Date.Today)
        ' Today's two-night reservation carries a card number that must not reach the grid.
        Dim dos = CInt(Valor("insert into RESERVAS (RESFECHAINI,RESFECHAFIN,RESPAX,RESOBSERVACION,RESTARJETA) values (@p0,@p1,4,'web veinte dos','4111111111111111'); select SCOPE_IDENTITY()", hoy, Dia(Date.Today.AddDays(2))))
        Dim una = CInt(Valor("insert into RESERVAS (RESFECHAINI,RESFECHAFIN,RESPAX,RESOBSERVACION) values (@p0,@p1,1,'web veinte una'); select SCOPE_IDENTITY()", hoy, Dia(Date.Today.AddDays(1))))
        ' A past reservation that must not appear in today's list.
        Valor("insert into RESERVAS (RESFECHAINI,RESFECHAFIN,RESPAX,RESOBSERVACION) values ('23/04/2024','24/04/2024',1,'web veinte pasada')")
        ' The pairs give reservation dos rooms 2041 and 2042, and reservation una room 2043, all
        ' dated today.
        For Each d In {({dos, 2041}), ({dos, 2042}), ({una, 2043})}
            Tabla("insert into DETALLERESERVAS (DRESIDRESERVA,DRESIDHABITACION,DRESHABITACION,DRESFECHA,DRESFECHAINI) values (@p0,@p1,@p1,@p2,@p2)", d(0), d(1), hoy)
        Next
        Dim w As New ReservasWeb()
        w.Show()
        ' Single fails on a missing or duplicated observation, so each lookup proves exactly one
        ' row.
        Dim fila = Function(obs As String) w.DataGridView1.Rows.Cast(Of DataGridViewRow)().Single(Function(r) CStr(r.Cells("RESOBSERVACION").Value) = obs)
        ' A reservation's rooms are joined into one cell, one per line.
        Assert.That({fila("web veinte dos").Cells("RESID").Value, fila("web veinte una").Cells("RESID").Value}, [Is].EqualTo({"2041" & Environment.NewLine & "2042", "2043"}))
        Assert.That(w.DataGridView1.Rows.Cast(Of DataGridViewRow)().Count(Function(r) CStr(r.Cells("RESOBSERVACION").Value) = "web veinte pasada"), [Is].EqualTo(0))
        Assert.That(fila("web veinte dos").Cells("RESTARJETA").Value, [Is].EqualTo(DBNull.Value))

        Dim alto = fila("web veinte dos").Height
        ' OnCellClick is protected, so it is invoked by reflection on the BConfirmar cell of the
        ' row.
        GetType(DataGridView).GetMethod("OnCellClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(w.DataGridView1,
            {New DataGridViewCellEventArgs(w.DataGridView1.Columns("BConfirmar").Index, fila("web veinte dos").Index)})
        ' The row grows to four template heights, taller than before the click.
        Assert.That(fila("web veinte dos").Height, [Is].EqualTo(w.DataGridView1.RowTemplate.Height * 4).And.GreaterThan(alto))
    End Sub
End Class
