''' <summary>
''' Configuración › Bloqueo web: listing the web room-nights of a range, blocking the chosen ones and
''' unblocking them. Own rooms 2031 and 2032, March 2053.
''' </summary>
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class BloquearPagWebTests

    <TearDown>
    Public Sub Cerrar()
        CerrarTodo()
    End Sub

    <Test>
    Public Sub BloqueaYDesbloqueaNochesElegidas()
        Habitacion("2031", 1, 3, 4, 3) : Noches("2031", 75, #3/20/2053#, #3/21/2053#)
        Habitacion("2032", 1, 3, 4, 3) : Noches("2032", 75, #3/20/2053#, #3/21/2053#)
        Dim w As New BloquearPagWeb()
        w.Show()
        w.DateTimePickerwdesde.Value = #3/20/2053#
        w.DateTimePickerwhasta.Value = #3/21/2053#
        ' With CheckBoxnrsolo unchecked, both rooms' two nights are listed: four rows.
        w.CheckBoxnrsolo.Checked = False
        Pulsar(w.PictureBox5)
        ' The grid is read again on each call because every search reloads it. "203[12]" matches
        ' only 2031 and 2032.
        Dim mias = Function() w.DataGridViewverbloqueoW.Rows.Cast(Of DataGridViewRow)().Where(Function(r) CStr(r.Cells("NumHab").Value) Like "203[12]").ToList()
        Assert.That(mias(), Has.Count.EqualTo(4))
        w.DataGridViewverbloqueoW.ClearSelection()
        Responder()
        Pulsar(w.PictureBox2)
        Assert.That(Todo(), Does.Contain("NO SE HA SELECCIONADO NADA"))

        ' Both nights of room 2031 are chosen; 2032 is left as it is.
        For Each r In mias().Where(Function(f) CStr(f.Cells("NumHab").Value) = "2031")
            r.Selected = True
        Next
        Pulsar(w.PictureBox2)
        Assert.That(Todo(), Does.Contain("Bloqueadas con éxito"))
        w.CheckBoxnrsolo.Checked = True
        ' With the filter on, only the two nights of 2031 are listed.
        Pulsar(w.PictureBox5)
        Assert.That(mias().Select(Function(r) CStr(r.Cells("NumHab").Value)), [Is].EqualTo({"2031", "2031"}))

        w.DataGridViewverbloqueoW.ClearSelection()
        ' Row 0 is the night of 20 March, so only that night is unblocked.
        mias()(0).Selected = True
        Responder()
        Pulsar(w.PictureBox1)
        Assert.That(Todo(), Does.Contain("Desbloqueadas con éxito"))
        ' 2031 ends blocked only on the 21st, and 2032 is never blocked.
        Assert.That(Tabla("select FPNUMHABIT,FPFECHA,FPBLOQUEADAWEB from FECHASCONPRECIO where FPNUMHABIT in ('2031','2032') order by FPNUMHABIT,FPFECHA").Rows.Cast(Of DataRow)().
            Select(Function(r) $"{r(0)} {r(1):dd} {r(2)}"), [Is].EqualTo({"2031 20 0", "2031 21 1", "2032 20 0", "2032 21 0"}))
    End Sub
End Class
