''' <summary>
''' desarollo › Reservar habitaciones (ReservarHabitaciones3): the room types booked in DETALLERESERVAS2 under
''' reservation 0, each given a free room of its type and taken back, in June 2049.
''' </summary>
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class ReservarHabitaciones3Tests

    <TearDown>
    Public Sub Cerrar()
        CerrarTodo()
    End Sub

    <Test>
    Public Sub DaUnaHabitacionLibreAlTipoReservadoYLaQuita()
        ' Two rooms created for the stay's nights are enough: one of them is blocked and one is
        ' free.
        CreaHabitaciones(#6/10/2049#, 2)
        ' Reservation 0 gets one type-4 line per night, without a room, all under sub-reservation
        ' 77.
        For Each noche In {"10/06/2049", "11/06/2049"}
            Tabla("insert into DETALLERESERVAS2 (DRES2RESERVA,DRES2FECHA,DRES2FECHAINI,DRES2FECHAFIN,DRES2TIPOHAB,DRES2TIPOCAMA,DRES2PAX,DRES2PAXREAL,DRES2PRECIO,
                DRES2DESCUENTO,DRES2SUPLETORIA,DRES2CUNA,DRES2INVITADO,DRES2SUPCRUZ,DRES2VERCRUZ,DRUSOREDUCIDO,DRES2SUBRES)
                values (0,@p0,'10/06/2049','11/06/2049',4,5,4,4,90,0,0,0,0,0,'N',4,77)", noche)
        Next
        ' Another reservation holds 156 from before to after the stay, and 157 until the day the stay begins.
        For Each otra In {("156", "09/06/2049", "12/06/2049"), ("157", "08/06/2049", "10/06/2049")}
            ' Reservation 4901 holds 156 across the whole stay and 157 only until the first night,
            ' so 157 must still count as free.
            Tabla("insert into DETALLERESERVAS2 (DRES2RESERVA,DRES2HABITACION,DRES2FECHA,DRES2FECHAINI,DRES2FECHAFIN,DRES2TIPOHAB,DRES2TIPOCAMA,DRES2PAX,DRES2PAXREAL,DRES2SUBRES)
                values (4901,@p0,@p1,@p1,@p2,4,5,4,4,78)", otra.Item1, otra.Item2, otra.Item3)
        Next
        ' The access level is set before the menu item is clicked.
        Nivelacceso = "10"
        Dim principal = Global.SelbeVel.My.MyProject.Forms.Principal
        principal.Show()
        Responder()
        principal.ReservarHabitaciones3ToolStripMenuItem.PerformClick()
        ' Single fails the test if the form is absent from PanelContenedor or present twice.
        Dim plano = principal.PanelContenedor.Controls.OfType(Of ReservarHabitaciones3)().Single()
        Dim familiar = plano.DataGridViewtotales3.Rows.Cast(Of DataGridViewRow)().Single(Function(f) CStr(f.Cells("codigo").Value) = "04054")
        CabeceraFila(plano.DataGridViewtotales3, familiar.Index)
        Dim libres = plano.DataGridViewhabdisp3.Rows.Cast(Of DataGridViewRow)().Select(Function(f) CStr(f.Cells("HANUMEROHAB").Value)).ToList()
        Assert.That(libres, Has.Member("157"), Todo())
        Assert.That(libres, Has.No.Member("156"))

        plano.DataGridViewhabdisp3.ClearSelection()
        Pulsar(plano.PictureBoxañahab)
        Assert.That(Todo(), Does.Contain("No has seleccionado a que habitación se le va a añadir"))
        ' The list was built from the rows in order, so its index is the row index of 157.
        plano.DataGridViewhabdisp3.Rows(libres.IndexOf("157")).Selected = True
        Pulsar(plano.PictureBoxañahab)
        ' All nightly lines of sub-reservation 77 take 157, and the type leaves the pending
        ' totals.
        Assert.That(Tabla("select distinct DRES2HABITACION from DETALLERESERVAS2 where DRES2SUBRES = 77").Rows(0)(0), [Is].EqualTo("157"), Todo())
        Assert.That(plano.DataGridViewhabañad3.Rows.Count, [Is].EqualTo(2))
        Assert.That(plano.DataGridViewtotales3.Rows.Count, [Is].EqualTo(0))

        ' Selecting one row of the added room is enough: both nights are released, and the type is
        ' pending again.
        plano.DataGridViewhabañad3.Rows(0).Selected = True
        Pulsar(plano.PictureBoxelihab)
        Assert.That(Valor("select count(*) from DETALLERESERVAS2 where DRES2SUBRES = 77 and DRES2HABITACION is null"), [Is].EqualTo(2), Todo())
        ' The released line is pending again.
        Assert.That(plano.DataGridViewtotales3.Rows.Cast(Of DataGridViewRow)().Select(Function(f) CStr(f.Cells("codigo").Value)), [Is].EqualTo({"04054"}))
    End Sub
End Class
