''' <summary>
''' desarollo › Gestión reservas2 › ReAsignar habitaciones: rooms picked on the floor plan for a reservation of
''' June 2049, saved with their nights, meals and web check-in codes.
''' </summary>
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class ReAsignarHabitacionesTests

    <TearDown>
    Public Sub Cerrar()
        CerrarTodo()
    End Sub

    <Test>
    Public Sub GuardaLasHabitacionesElegidasConSusCodigosDeCheckIn()
        CreaHabitaciones(#6/5/2049#, 2)
        Dim otra = NuevaEstancia("Vera Ocupa", #6/5/2049#, #6/7/2049#, 3, {3, 4, 3, 75})
        Tabla("update DETALLERESERVAS set DRESHABITACION = '256' where DRESIDRESERVA = @p0", otra)
        Dim id = NuevaEstancia("Ursula Web", #6/5/2049#, #6/7/2049#, 8)
        Nivelacceso = "10"
        UsuarioActivo = "1"
        IDEmpleado = "1"
        Dim principal = Global.SelbeVel.My.MyProject.Forms.Principal
        principal.Show()
        Responder()
        principal.GestionReservas2ToolStripMenuItem.PerformClick()
        Dim gestion = principal.PanelContenedor.Controls.OfType(Of GestionReservas2)().Single()
        ' Vera's lines are as Nueva reserva writes them (no discount, heater or supplements): the plan opens on her room and saves it.
        gestion.TextBoxNomBus.Text = "Vera Ocupa"
        Pulsar(gestion.PictureBoxgract)
        gestion.DataGridViewgrreservas.Rows(0).Selected = True
        Pulsar(gestion.PictureBoxgrreasig)
        Dim plano = principal.PanelContenedor.Controls.OfType(Of ReAsignarHabitaciones)().Single()
        Assert.That(plano.CheckBoxh256.Checked, [Is].True, Todo())
        Assert.That(plano.DataGridViewrhhabitas.Rows.Cast(Of DataGridViewRow)().Select(Function(f) CStr(f.Cells("DRESHABITACION").Value)), [Is].EqualTo({"256", "256"}))
        ' Unticking her room takes out both its nights and leaves the room ticked after them.
        Pulsar(plano.CheckBoxh156)
        Pulsar(plano.CheckBoxh256)
        Assert.That(plano.DataGridViewrhhabitas.Rows.Cast(Of DataGridViewRow)().Select(Function(f) CStr(f.Cells("DRESHABITACION").Value)), [Is].EqualTo({"156"}))
        Pulsar(plano.CheckBoxh256)
        Pulsar(plano.CheckBoxh156)
        Assert.That(plano.DataGridViewrhhabitas.Rows.Cast(Of DataGridViewRow)().Select(Function(f) CStr(f.Cells("DRESHABITACION").Value)), [Is].EqualTo({"256"}))
        ' Saved: her stored room is written again from the plan.
        Responder()
        Pulsar(plano.PictureBox2)
        Assert.That(Todo(), Does.StartWith("Manda otra vez el correo para el check-in"))
        Assert.That(Valor("select count(*) from DETALLERESERVAS where DRESIDRESERVA = @p0 and DRESHABITACION = '256' and DRESDESCUENTO = 0", otra), [Is].EqualTo(2))
        gestion.TextBoxNomBus.Text = "Ursula Web"
        Pulsar(gestion.PictureBoxgract)
        gestion.DataGridViewgrreservas.Rows(0).Selected = True
        Pulsar(gestion.PictureBoxgrreasig)
        plano = principal.PanelContenedor.Controls.OfType(Of ReAsignarHabitaciones)().Single()
        Assert.That(plano.Labelresid.Text, [Is].EqualTo(CStr(id)), Todo())
        ' The Triple is another reservation's those nights.
        Assert.That(plano.CheckBoxh256.Enabled, [Is].False)
        For Each casilla In {plano.CheckBoxh156, plano.CheckBoxh157, plano.CheckBoxh157, plano.CheckBoxh157}
            Pulsar(casilla)
        Next
        Assert.That(plano.DataGridViewrhhabitas.Rows.Cast(Of DataGridViewRow)().Select(Function(f) CStr(f.Cells("DRESHABITACION").Value)), [Is].EqualTo({"156", "157"}))
        Pulsar(plano.PictureBox2)
        Assert.That(Todo(), Does.Contain("Manda otra vez el correo para el check-in"))
        ' One line a room for the whole stay, and the breakfast of each night.
        Assert.That(Tabla("select DRESHABITACION from DETALLERESERVAS where DRESIDRESERVA = @p0 and DRESFECHAINI = '05/06/2049' order by DRESHABITACION", id).Rows.Cast(Of DataRow)().Select(Function(r) r(0)),
                    [Is].EqualTo({"156", "157"}))
        Assert.That(Valor("select count(*) from EXTRASRESERVA where ARRESERVA = @p0 and ARTIPOPRODICTO = 339", id), [Is].EqualTo(4))
        Dim codigos = Tabla("select LOHABITACION, LOCODIGO from LOGINWEB where LORESERVA = @p0 order by LOHABITACION", id).Rows.Cast(Of DataRow)().ToList()
        Assert.That(codigos.Select(Function(r) Convert.ToString(r(0))), [Is].EqualTo({"", "156", "157"}))
        Assert.That(CStr(codigos(0)(1)), Does.StartWith("ELOAG"))
        Assert.That(codigos.Select(Function(r) CStr(r(1))).Distinct().Count(), [Is].EqualTo(3))
    End Sub
End Class
