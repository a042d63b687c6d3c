''' <summary>
''' Añadir extras, opened from Gestión de reservas on a reservation of May 2049 with its room given: the POS
''' products by category at the day's price, charged to a room and removed.
''' </summary>
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class AñadirExtrasTests

    ''' <summary>
    ''' CerrarTodo runs after every test, whether it passes or fails, before the next test starts.
    ''' </summary>
    <TearDown>
    Public Sub Cerrar()
        CerrarTodo()
    End Sub

    ''' <summary>
    ''' Single fails the test when no row, or more than one row, carries that product name.
    ''' </summary>
    Private Shared Function Producto(x As AñadirExtras, nombre As String) As DataGridViewRow
        Return x.DataGridViewaprod.Rows.Cast(Of DataGridViewRow)().Single(Function(f) CStr(f.Cells("Nombre").Value) = nombre)
    End Function

    <Test>
    Public Sub CargaExtrasALaHabitacionAlPrecioDelDiaYQuitaUno()
        CreaHabitaciones(#5/21/2049#, 1)
        ' One room of type 4 with bed 5, for 4 guests at 90 a night. 21 to 24 May is three nights,
        ' so this gives three detail lines, all of sub-reservation 0.
        Dim id = NuevaEstancia("Sara Extras", #5/21/2049#, #5/24/2049#, 4, {4, 5, 4, 90})
        Tabla("update DETALLERESERVAS set DRESHABITACION = '156' where DRESIDRESERVA = @p0", id)
        ' The stay is checked out: the extras open with the modification code that the settings give.
        Tabla("update RESERVAS set RESCHECKOUT = 'S' where RESID = @p0", id)
        ' The setting is saved here and put back in the Finally below, so later tests see its own
        ' value again.
        Dim codigo = Global.SelbeVel.My.MySettings.Default.CodigoModificacion
        Global.SelbeVel.My.MySettings.Default("CodigoModificacion") = "111222"
        Dim gestion = BuscaEnGestion("Sara Extras")
        ' The body runs on the extras screen through EnPantalla. A failing check there is only
        ' stored, and PictureBox1 is pressed to leave when the body has not closed the screen.
        Responder("111222", EnPantalla(Of AñadirExtras)(
            Sub(x)
                Assert.That(x.Labelnumresañ.Text, [Is].EqualTo(CStr(id)))
                x.DateTimePickerañfech.Value = #5/22/2049#
                Assert.That(Producto(x, "Cena").Cells("Precio").Value, [Is].EqualTo(18D), "precio de sábado")
                Producto(x, "Cena").Cells("Cant").Value = 2
                Producto(x, "Comida").Cells("Cant").Value = 1
                ' With no room chosen, nothing is charged and only the warning appears.
                x.DataGridViewgrahab.ClearSelection()
                Pulsar(x.PictureBoxañañ)
                Assert.That(Todo(), Does.Contain("No has seleccionado a que habitación se le va a cargar"))
                x.DataGridViewgrahab.Rows(0).Selected = True
                Pulsar(x.PictureBoxañañ)
                Assert.That(x.DataGridViewprodaña.Rows.Count, [Is].EqualTo(2), Todo())

                ' Pressing the product-panel control named 21 lists its products; Desayuno extra
                ' must then show at 6.
                Pulsar(x.FlowLayoutPanelprod.Controls("21"))
                Assert.That(Producto(x, "Desayuno extra").Cells("Precio").Value, [Is].EqualTo(6D))
                x.DateTimePickerañfech.Value = #5/23/2049#
                Assert.That(Producto(x, "Desayuno extra"), [Is].Not.Null, "la fecha deja la categoría elegida")

                x.DataGridViewprodaña.ClearSelection()
                Pulsar(x.PictureBoxañel)
                Assert.That(Todo(), Does.Contain("No se ha seleccionado nada"))
                ' Removing the Comida line leaves only the Cena line of 22 May.
                x.DataGridViewprodaña.Rows.Cast(Of DataGridViewRow)().Single(Function(f) CStr(f.Cells("Nombre").Value) = "Comida").Selected = True
                Pulsar(x.PictureBoxañel)
            End Sub, Function(x) x.PictureBox1), MsgBoxResult.Ok, MsgBoxResult.Yes)
        Try
            Pulsar(gestion.PictureBox3)
        Finally
            Global.SelbeVel.My.MySettings.Default("CodigoModificacion") = codigo
        End Try
        Assert.That(Todo(), Does.Contain("Reserva ya con check out"))
        ' This must come after the screen has closed, because until then a failure inside the body
        ' is only kept in Fallo.
        SinFallos()
        Dim lineas = Tabla("select ARHABITACION,ARTIPOPRODICTO,ARCANTIDAD,ARPRECIO,ARFECHA from EXTRASRESERVA where ARRESERVA = @p0 and ARTIPOPRODICTO in (400,401)", id)
        ' Exactly one line is left: room 156, quantity 2 at 18,00, dated 22 May. The decimal comma
        ' comes from how the value is turned into text.
        Assert.That(lineas.Rows.Cast(Of DataRow)().Select(Function(r) String.Join("|", r.ItemArray)), [Is].EqualTo({"156|401|2|18,00|22/05/2049 0:00:00"}))
        Assert.That(Valor("select count(*) from TRAZAS where TZRESERVA = @p0 and TZIDACCION = 17", id), [Is].EqualTo(3))
    End Sub
End Class
