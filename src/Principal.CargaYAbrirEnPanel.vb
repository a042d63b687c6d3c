Partial Public Class Principal
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows the user and the version, shows the administrator (level 10) the menus the designer
    ''' hides, and starts the check-in import and the version warning.
    ''' </summary>
    Private Sub Principal_Load(sender As Object, e As EventArgs) Handles Me.Load
        LabelUsuarioConc.Text = UsuarioActivoNombre
        Labelprversion.Text = VERSIONsght

        If Nivelacceso = "10" Then
            For Each item As ToolStripMenuItem In {AccesoToolStripMenuItem, ControlCierresToolStripMenuItem, OcupaciónRestauranteToolStripMenuItem,
                ExtrasToolStripMenuItem, ClientesToolStripMenuItem, MantenimientoToolStripMenuItem, CuadranteOcupaciónToolStripMenuItem2,
                PrevisiónComedorToolStripMenuItem1, AdminisradorToolStripMenuItem, ControlFacturasGestoriaToolStripMenuItem,
                ControlFacturasRectificativasToolStripMenuItem, FacturaManualToolStripMenuItem1, FACTURToolStripMenuItem,
                DesarolloToolStripMenuItem, PasePuertaToolStripMenuItem, CofiguraciónToolStripMenuItem, CambiarPreciosToolStripMenuItem}
                item.Visible = True
            Next
        End If
        ' ListadoLimitadoPuerta lists the passes of the level 11 employees.
        If Nivelacceso = "11" Then PasePuertaToolStripMenuItem.Visible = True

        Timerchk.Start()
        Timer1.Start()
    End Sub

    ''' <summary>
    ''' Closing the main window closes every other open screen, so each runs its own closing, and
    ''' the application ends with its last form.
    ''' </summary>
    Private Sub Principal_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Timerchk.Stop()
        Timer1.Stop()
        For Each formu As Form In Application.OpenForms.OfType(Of Form).ToList()
            If formu IsNot Me Then formu.Close()
        Next
    End Sub

    ''' <summary>
    ''' The steps every menu handler takes: one copy of the screen, docked in PanelContenedor, with
    ''' its button in FlowLayoutBotones; the button brings it to the front and its menu closes it.
    ''' </summary>
    Friend Sub AbrirEnPanel(formu As Form)
        If VerFormAbierto(formu.Name) Then
            MsgBox("Ya esta abierto este formulario", MsgBoxStyle.Information)
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor
        NomForm = formu.Text
        formu.TopLevel = False
        formu.Dock = DockStyle.Fill
        formu.FormBorderStyle = FormBorderStyle.None
        PanelContenedor.Controls.Add(formu)
        formu.Show()
        formu.BringToFront()

        BotonArriba = New Button
        BotonArriba.AutoSize = True
        BotonArriba.Text = NomForm
        BotonArriba.Name = formu.Name
        BotonArriba.Parent = FlowLayoutBotones
        BotonArriba.Dock = DockStyle.Left
        BotonArriba.Font = New Font("Comic Sans MS", 12)
        menuboton = New ContextMenuStrip
        menuboton.Items.Add("Cerrar formulario")
        BotonArriba.ContextMenuStrip = menuboton
        menuboton.Name = formu.Name
        FlowLayoutBotones.Controls.Add(BotonArriba)

        AddHandler BotonArriba.Click, Sub() BotonArriba_Click(formu)
        AddHandler menuboton.Click, Sub() formu.Close()
        AddHandler menuboton.Click, AddressOf cierrame
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub NuevaReservaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NuevaReservaToolStripMenuItem.Click
        AbrirEnPanel(New NuevaReserva2)
    End Sub

    Private Sub GestiónDeReservasToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles GestiónDeReservasToolStripMenuItem.Click
        AbrirEnPanel(New GestionReservas)
    End Sub

    Private Sub ReservaRestauranteToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ReservaRestauranteToolStripMenuItem.Click
        AbrirEnPanel(New GestionReservasRest)
    End Sub

    Private Sub HabitacionesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HabitacionesToolStripMenuItem.Click
        AbrirEnPanel(New ControlHabitaciones)
    End Sub

    Private Sub MantenimientoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MantenimientoToolStripMenuItem.Click
        AbrirEnPanel(New ControlBloqueadas)
    End Sub

    ''' <summary>
    ''' Añadir Extras works on the reservation chosen last in Gestión de reservas (añreserva).
    ''' </summary>
    Private Sub ExtrasToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExtrasToolStripMenuItem.Click
        If String.IsNullOrEmpty(añreserva) Then
            MsgBox("Seleccione antes una reserva en Gestión de reservas", MsgBoxStyle.Information)
            Exit Sub
        End If
        AbrirEnPanel(New AñadirExtras)
    End Sub

    ''' <summary>
    ''' Gestión de Huéspedes works on the reservation chosen last in Gestión de reservas (ah*).
    ''' </summary>
    Private Sub ClientesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ClientesToolStripMenuItem.Click
        If String.IsNullOrEmpty(ahidreserva) Then
            MsgBox("Seleccione antes una reserva en Gestión de reservas", MsgBoxStyle.Information)
            Exit Sub
        End If
        AbrirEnPanel(New AgregarHuespedes)
    End Sub

    Private Sub VerHabitaDispToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VerHabitaDispToolStripMenuItem.Click
        AbrirEnPanel(New VerHabitaDisp)
    End Sub

    Private Sub ListadoHabitacionesOcupadasToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ListadoHabitacionesOcupadasToolStripMenuItem.Click
        AbrirEnPanel(New ListadoHabitacionesOcupadas)
    End Sub

    Private Sub FacturarSalonesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FacturarSalonesToolStripMenuItem.Click
        AbrirEnPanel(New FacturarSalones)
    End Sub

    Private Sub GestionReservas2ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles GestionReservas2ToolStripMenuItem.Click
        AbrirEnPanel(New GestionReservas2)
    End Sub

    Private Sub ReservarHabitaciones3ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ReservarHabitaciones3ToolStripMenuItem.Click
        AbrirEnPanel(New ReservarHabitaciones3)
    End Sub

    Private Sub ReservarPorTipoHabToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ReservarPorTipoHabToolStripMenuItem.Click
        AbrirEnPanel(New ReservarPorTipoHab)
    End Sub

    Private Sub ReservasWebToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ReservasWebToolStripMenuItem.Click
        AbrirEnPanel(New ReservasWeb)
    End Sub

End Class
