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
        ' Vera's lines are as Nueva reserva writes them (no discount, heater or supplements): the plan opens on her room and saves it.
        Dim plano = AbrePlano("Vera Ocupa")
        Assert.That(plano.CheckBoxh256.Checked, [Is].True, Todo())
        Assert.That(plano.LabelresPAXrest.Text, [Is].EqualTo("3"), "her 3 guests once, not once a night")
        Assert.That(plano.DataGridViewrhhabitas.Rows.Cast(Of DataGridViewRow)().Select(Function(f) CStr(f.Cells("DRESHABITACION").Value)), [Is].EqualTo({"256", "256"}))
        ' Unticking her room takes out both its nights and leaves the room ticked after them.
        Pulsar(plano.CheckBoxh156)
        Assert.That(plano.LabelresPAXrest.Text, [Is].EqualTo(CStr(3 + plano.DataGridViewrhhabitas.Rows.Cast(Of DataGridViewRow)().Last().Cells("drespaxreal").Value)))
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
        Tabla("update HABITACIONES set HAVISTACRUZ = 'S' where HANUMEROHAB = '157'")
        plano = AbrePlano("Ursula Web")
        Tabla("update HABITACIONES set HAVISTACRUZ = 'N' where HANUMEROHAB = '157'")
        Assert.That(plano.Labelresid.Text, [Is].EqualTo(CStr(id)), Todo())
        ' The Triple is another reservation's those nights.
        Assert.That(plano.CheckBoxh256.Enabled, [Is].False)
        For Each casilla In {plano.CheckBoxh156, plano.CheckBoxh157, plano.CheckBoxh157, plano.CheckBoxh157}
            Pulsar(casilla)
        Next
        Assert.That(plano.DataGridViewrhhabitas.Rows.Cast(Of DataGridViewRow)().Select(Function(f) CStr(f.Cells("DRESHABITACION").Value)), [Is].EqualTo({"156", "157"}))
        ' 157 looks onto the cross: its view is saved with its new line.
        plano.DataGridViewrhhabitas.Rows(0).Selected = False
        plano.DataGridViewrhhabitas.Rows(1).Selected = True
        plano.CheckBoxvistcruz.Checked = True
        Pulsar(plano.PictureBoxrhmodfa)
        Pulsar(plano.PictureBox2)
        Assert.That(Todo(), Does.Contain("Manda otra vez el correo para el check-in"))
        Assert.That(Valor("select DRESSUPCRUZ from DETALLERESERVAS where DRESIDRESERVA = @p0 and DRESHABITACION = '157'", id), [Is].EqualTo(5))
        ' One line a room for the whole stay, and the breakfast of each night.
        Assert.That(Tabla("select DRESHABITACION from DETALLERESERVAS where DRESIDRESERVA = @p0 and DRESFECHAINI = '05/06/2049' order by DRESHABITACION", id).Rows.Cast(Of DataRow)().Select(Function(r) r(0)),
                    [Is].EqualTo({"156", "157"}))
        Assert.That(Valor("select count(*) from EXTRASRESERVA where ARRESERVA = @p0 and ARTIPOPRODICTO = 339", id), [Is].EqualTo(4))
        Dim codigos = Tabla("select LOHABITACION, LOCODIGO from LOGINWEB where LORESERVA = @p0 order by LOHABITACION", id).Rows.Cast(Of DataRow)().ToList()
        Assert.That(codigos.Select(Function(r) Convert.ToString(r(0))), [Is].EqualTo({"", "156", "157"}))
        Assert.That(CStr(codigos(0)(1)), Does.StartWith("ELOAG"))
        Assert.That(codigos.Select(Function(r) CStr(r(1))).Distinct().Count(), [Is].EqualTo(3))
    End Sub

    ''' <summary>Gestión de reservas › the holder's reservation › Reasignar habitaciones, as the user opens it.</summary>
    Private Function AbrePlano(nombre As String) As ReAsignarHabitaciones
        Nivelacceso = "10"
        UsuarioActivo = "1"
        IDEmpleado = "1"
        Dim principal = Global.SelbeVel.My.MyProject.Forms.Principal
        principal.Show()
        Responder()
        principal.GestionReservas2ToolStripMenuItem.PerformClick()
        Dim gestion = principal.PanelContenedor.Controls.OfType(Of GestionReservas2)().Single()
        gestion.TextBoxNomBus.Text = nombre
        Pulsar(gestion.PictureBoxgract)
        gestion.DataGridViewgrreservas.Rows(0).Selected = True
        Pulsar(gestion.PictureBoxgrreasig)
        Return principal.PanelContenedor.Controls.OfType(Of ReAsignarHabitaciones)().Single()
    End Function

    Private Function Columna(plano As ReAsignarHabitaciones, nombre As String) As List(Of String)
        Return plano.DataGridViewrhhabitas.Rows.Cast(Of DataGridViewRow)().Select(Function(f) Leido(f.Cells(nombre).Value)).ToList()
    End Function

    <Test>
    Public Sub PasaLosHuespedesAOtraHabitacionDeLaReservaSinDuplicarla()
        CreaHabitaciones(#7/12/2057#, 2)
        Dim id = NuevaEstancia("Mara Mueve", #7/12/2057#, #7/14/2057#, 4, {4, 5, 4, 90}, {4, 5, 4, 90})
        Tabla("update DETALLERESERVAS set DRESHABITACION = '156' where DRESIDRESERVA = @p0 and DRES2SUBRES = 0", id)
        Tabla("update DETALLERESERVAS set DRESHABITACION = '157' where DRESIDRESERVA = @p0 and DRES2SUBRES = 1", id)
        Dim cliente = Huesped(id, "156", "Lola Mueve", "11111111H")
        Dim plano = AbrePlano("Mara Mueve")
        ' 156 is unticked and its guest goes to 157, which the reservation already holds: 157 keeps its own two nights.
        Pulsar(plano.CheckBoxh156)
        Responder(MsgBoxResult.Yes, "157")
        Pulsar(plano.PictureBox2)
        Assert.That(Todo(), Does.Contain("¿Quieres pasarlos a otra habitación?").And.Contain("Manda otra vez el correo"))
        Assert.That(Valor("select count(*) from DETALLERESERVAS where DRESIDRESERVA = @p0 and DRESHABITACION = '157'", id), [Is].EqualTo(2))
        Assert.That(Valor("select count(*) from DETALLERESERVAS where DRESIDRESERVA = @p0 and DRESHABITACION = '156'", id), [Is].EqualTo(0))
        Assert.That(Valor("select DONUMHABIACION from DETALLEOCUPACION where DOIDCLIENTE = @p0", cliente), [Is].EqualTo("157"))
    End Sub

    <Test>
    Public Sub NoAñadeUnaHabitacionReservadaDentroDeLaEstancia()
        CreaHabitaciones(#7/20/2057#, 5)
        Dim id = NuevaEstancia("Nico Solapa", #7/20/2057#, #7/23/2057#, 2, {4, 5, 4, 90})
        Tabla("update DETALLERESERVAS set DRESHABITACION = '156' where DRESIDRESERVA = @p0", id)
        Dim plano = AbrePlano("Nico Solapa")
        ' A night's price cleared in the grid: nothing is saved until it is put back.
        plano.DataGridViewrhhabitas.Rows(0).Cells("DRESPRECIO").Value = DBNull.Value
        Responder()
        Pulsar(plano.PictureBox2)
        Assert.That(Todo(), [Is].EqualTo("Falta el precio, el suplemento o los pax de la habitación 156"))
        plano.DataGridViewrhhabitas.Rows(0).Cells("DRESPRECIO").Value = 90
        ' While the plan is open another desk books 157 for a night inside this stay, and 256 from the day this one leaves.
        Dim dentro = NuevaEstancia("Olga Dentro", #7/21/2057#, #7/22/2057#, 2, {4, 5, 4, 90})
        Tabla("update DETALLERESERVAS set DRESHABITACION = '157' where DRESIDRESERVA = @p0", dentro)
        Dim despues = NuevaEstancia("Pablo Despues", #7/23/2057#, #7/25/2057#, 3, {3, 4, 3, 75})
        Tabla("update DETALLERESERVAS set DRESHABITACION = '256' where DRESIDRESERVA = @p0", despues)
        Pulsar(plano.CheckBoxh256)
        Pulsar(plano.CheckBoxh157)
        Responder()
        Pulsar(plano.PictureBox2)
        Assert.That(Todo(), Does.StartWith("La Habitación '157' ya esta reservada"))
        Assert.That(Valor("select count(*) from DETALLERESERVAS where DRESIDRESERVA = @p0 and DRESHABITACION = '157'", id), [Is].EqualTo(0))
        Assert.That(Valor("select count(*) from DETALLERESERVAS where DRESIDRESERVA = @p0 and DRESHABITACION = '256'", id), [Is].EqualTo(1))
    End Sub

    <Test>
    Public Sub ModificaLasHabitacionesSinQuitarDosVecesElDescuento()
        CreaHabitaciones(#8/3/2057#, 2)
        Dim id = NuevaEstancia("Rita Rebaja", #8/3/2057#, #8/5/2057#, 8, {4, 5, 4, 100}, {4, 5, 4, 100})
        Tabla("update DETALLERESERVAS set DRESHABITACION = '156', DRESDESCUENTO = 10 where DRESIDRESERVA = @p0 and DRES2SUBRES = 0", id)
        Tabla("update DETALLERESERVAS set DRESHABITACION = '157', DRESDESCUENTO = 10 where DRESIDRESERVA = @p0 and DRES2SUBRES = 1", id)
        ' 157 takes an extra bed and looks onto the cross, 156 neither.
        Tabla("update HABITACIONES set HASISUPLETORIA = 'S', HAVISTACRUZ = 'S' where HANUMEROHAB = '157'")
        Dim plano = AbrePlano("Rita Rebaja")
        Tabla("update HABITACIONES set HASISUPLETORIA = 'N', HAVISTACRUZ = 'N' where HANUMEROHAB = '157'")
        Assert.That(Columna(plano, "DRESPRECIO"), [Is].EqualTo({"90", "90", "90", "90"}), Todo())
        For Each fila As DataGridViewRow In plano.DataGridViewrhhabitas.Rows
            fila.Selected = True
        Next
        ' A heater: the price keeps the stored 10 % taken off once.
        plano.CheckBoxreCalef.Checked = True
        Responder()
        Pulsar(plano.PictureBoxrhmodfa)
        Assert.That(Todo(), [Is].EqualTo("Modificado con éxito"))
        Assert.That(Columna(plano, "DRESPRECIO"), [Is].EqualTo({"90", "90", "90", "90"}))
        ' A new price of 100 a night takes the stored 10 % off.
        plano.TextBoxresPrecio2.Text = "100"
        Pulsar(plano.PictureBoxrhmodfa)
        Assert.That(Columna(plano, "DRESPRECIO"), [Is].EqualTo({"90", "90", "90", "90"}))
        ' Refused, changing no room: a price that is not a number, an extra bed that 156 has no room for, ten cots,
        ' and the guest count's question cancelled.
        plano.TextBoxresPrecio2.Text = "cien"
        Responder()
        Pulsar(plano.PictureBoxrhmodfa)
        Assert.That(Todo(), [Is].EqualTo("Precio no valido"))
        plano.TextBoxresPrecio2.Text = "0"
        plano.CheckBoxsupletoria.Checked = True
        plano.TextBoxprecamsup.Text = "20"
        Responder()
        Pulsar(plano.PictureBoxrhmodfa)
        Assert.That(Todo(), [Is].EqualTo("En la habitación 156 no cabe una cama supletoria"))
        plano.CheckBoxsupletoria.Checked = False
        plano.CheckBoxCuna.Checked = True
        plano.TextBoxahcuna.Text = "10"
        Responder()
        Pulsar(plano.PictureBoxrhmodfa)
        Assert.That(Todo(), [Is].EqualTo("Cantidad no valida para la cuna"))
        plano.CheckBoxCuna.Checked = False
        plano.CheckBoxUsoRed.Checked = True
        Responder()
        Pulsar(plano.PictureBoxrhmodfa)
        Assert.That(Todo(), [Is].EqualTo("¿Cuantas personas van a esta habitación?"))
        Assert.That(Columna(plano, "DRESPRECIO"), [Is].EqualTo({"90", "90", "90", "90"}))
        Assert.That(Columna(plano, "DRESSUPLETORIA").Concat(Columna(plano, "DRESCUNA")).Distinct(), [Is].EqualTo({"0"}))
        Assert.That(Columna(plano, "DRESPAXREAL"), [Is].EqualTo({"4", "4", "4", "4"}))
        ' 157 takes an extra bed of 20.
        plano.CheckBoxUsoRed.Checked = False
        For Each fila As DataGridViewRow In plano.DataGridViewrhhabitas.Rows
            fila.Selected = CStr(fila.Cells("DRESHABITACION").Value) = "157"
        Next
        plano.CheckBoxsupletoria.Checked = True
        Responder()
        Pulsar(plano.PictureBoxrhmodfa)
        Assert.That(Todo(), [Is].EqualTo("Modificado con éxito"))
        Assert.That(Columna(plano, "DRESPRECIO"), [Is].EqualTo({"90", "90", "110", "110"}))
        ' Edited again for a heater with its extra bed still ticked: the bed is charged once.
        plano.CheckBoxsupletoria.Checked = True
        plano.CheckBoxreCalef.Checked = True
        Responder()
        Pulsar(plano.PictureBoxrhmodfa)
        Assert.That(Todo(), [Is].EqualTo("Modificado con éxito"))
        Assert.That(Columna(plano, "DRESPRECIO"), [Is].EqualTo({"90", "90", "110", "110"}))
        ' A new price of 100 with its extra bed: 120 less the stored 10 %.
        plano.TextBoxresPrecio2.Text = "100"
        plano.CheckBoxsupletoria.Checked = True
        Responder()
        Pulsar(plano.PictureBoxrhmodfa)
        Assert.That(Columna(plano, "DRESPRECIO"), [Is].EqualTo({"90", "90", "108", "108"}))
        Assert.That(Columna(plano, "DRESSUPLETORIA"), [Is].EqualTo({"0", "0", "1", "1"}))
        ' 157's view of the cross at 5 a night, ticked twice: charged once.
        plano.CheckBoxvistcruz.Checked = True
        Responder()
        Pulsar(plano.PictureBoxrhmodfa)
        Assert.That(Todo(), [Is].EqualTo("Modificado con éxito"))
        Assert.That(Columna(plano, "DRESPRECIO"), [Is].EqualTo({"90", "90", "113", "113"}))
        plano.CheckBoxvistcruz.Checked = True
        Responder()
        Pulsar(plano.PictureBoxrhmodfa)
        Assert.That(Columna(plano, "DRESPRECIO"), [Is].EqualTo({"90", "90", "113", "113"}))
        ' Saved with its lines, the view is not charged again once the plan is reopened.
        Responder()
        Pulsar(plano.PictureBox2)
        Assert.That(Valor("select count(*) from DETALLERESERVAS where DRESIDRESERVA = @p0 and DRESHABITACION = '157' and DRESSUPCRUZ = 5 and DRESPRECIO = 113", id), [Is].EqualTo(2), Todo())
        Tabla("update HABITACIONES set HAVISTACRUZ = 'S' where HANUMEROHAB = '157'")
        plano = AbrePlano("Rita Rebaja")
        Tabla("update HABITACIONES set HAVISTACRUZ = 'N' where HANUMEROHAB = '157'")
        Dim reabierto = Columna(plano, "DRESPRECIO")
        For Each fila As DataGridViewRow In plano.DataGridViewrhhabitas.Rows
            fila.Selected = CStr(fila.Cells("DRESHABITACION").Value) = "157"
        Next
        plano.CheckBoxvistcruz.Checked = True
        Responder()
        Pulsar(plano.PictureBoxrhmodfa)
        Assert.That(Todo(), [Is].EqualTo("Modificado con éxito"))
        Assert.That(Columna(plano, "DRESPRECIO"), [Is].EqualTo(reabierto))
        ' A new price of 95 with the view: 100 less the stored 10 %.
        plano.TextBoxresPrecio2.Text = "95"
        plano.CheckBoxvistcruz.Checked = True
        Responder()
        Pulsar(plano.PictureBoxrhmodfa)
        Assert.That(Columna(plano, "DRESPRECIO").Skip(2), [Is].EqualTo({"90", "90"}))
    End Sub
End Class
