' Opens each of fifteen work screens inside the main window from its menu entry, and every handler
' follows the same steps. A handler first asks VerFormAbierto about a fixed name and, if it
' reports the screen as open, shows a message and stops. Otherwise it turns a fresh form instance
' into a borderless child that fills PanelContenedor and raises it to the top. It then adds a
' button to FlowLayoutBotones that shows that instance again, with a context menu whose click
' closes it and then calls cierrame. BotonArriba, menuboton and NomForm are declared outside these
' methods and overwritten by every call, while the attached handlers keep their own form instance.
Imports System.Data.SqlClient
Imports System.Data.Common
Imports System.Drawing.SystemIcons
Imports System.Management
Partial Public Class Principal
    Inherits System.Windows.Forms.Form



    ''' <summary>
    ''' Opens EnvioListadoGC embedded in the main window and registers a button for it. The fourteen
    ''' handlers below repeat this sequence with their own form type and name literal, so a change
    ''' to the steps has to be made in each of them.
    ''' </summary>
    Private Sub CrearFicheroGuardiaCivilToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CrearFicheroGuardiaCivilToolStripMenuItem.Click
        'Cambiamos a EnvioListadoGC
        Dim EnvioListadoGC As New EnvioListadoGC
        ' Miramos a ver si existe el form en el flowbuttons
        If VerFormAbierto("EnvioListadoGC") Then
            ' On a repeat request nothing else runs: the cursor, PanelContenedor and
            ' FlowLayoutBotones stay as they were, and the shared fields keep the values from the
            ' last screen opened.
            MsgBox("Ya esta abierto este formulario", MsgBoxStyle.Information)
            Exit Sub
        End If

        ' The wait cursor is set only after the duplicate check has passed, so the early exit
        ' never has to restore it; the last line of the handler sets it back to Default.
        Me.Cursor = Cursors.WaitCursor
        ' Windows Forms raises an exception when a form that is still top-level is added to
        ' another control's Controls collection, so TopLevel must be cleared before the Add below.
        EnvioListadoGC.TopLevel = False
        ' Filling the panel and removing the border makes the form look like part of the main
        ' window, with no title bar of its own.
        EnvioListadoGC.Dock = DockStyle.Fill
        EnvioListadoGC.FormBorderStyle = FormBorderStyle.None
        PanelContenedor.Controls.Add(EnvioListadoGC)
        EnvioListadoGC.Show()
        ' Every embedded screen is docked to fill the same panel, so they overlap; BringToFront
        ' moves this one to the top of the panel's z-order so it is the one seen.
        EnvioListadoGC.BringToFront()
        ' The caption is read from the My.Forms default instance of EnvioListadoGC, not from the
        ' local instance. My.Forms creates that default instance on first access, so the text is
        ' the caption the form gets when it is constructed.
        NomForm = My.Forms.EnvioListadoGC.Text


        ' BotonArriba is overwritten here, so after this handler it refers only to the newest
        ' button. The handlers attached below do not go through it, so older buttons keep working.
        BotonArriba = New Button
        BotonArriba.AutoSize = True
        BotonArriba.Text = NomForm
        BotonArriba.Name = "EnvioListadoGC"    'En el boton guardamos el name del form q llama
        BotonArriba.Parent = FlowLayoutBotones
        BotonArriba.Dock = DockStyle.Left 'Indicamos que se situe a la izquierda
        BotonArriba.Font = New Font("Comic Sans MS", 12)
        ' Each button gets its own ContextMenuStrip holding the single entry "Cerrar formulario",
        ' which opens when the button is right-clicked.
        menuboton = New ContextMenuStrip
        menuboton.Items.Add("Cerrar formulario")
        BotonArriba.ContextMenuStrip = menuboton
        ' The strip takes the form's Name, so anything that receives the strip as sender, as
        ' cierrame does below, has that name to go on.
        menuboton.Name = EnvioListadoGC.Name
        FlowLayoutBotones.Controls.Add(BotonArriba)
        ' Both handlers are attached to the strip's Click, not to the item's. A click on the strip
        ' runs them in the order they were added: the form is closed first, then cierrame runs.
        AddHandler menuboton.Click, Sub() EnvioListadoGC.Close()
        ' The lambda captures the local EnvioListadoGC variable, so this button keeps showing its
        ' own instance even after later calls replace BotonArriba and menuboton.
        AddHandler BotonArriba.Click, Sub() EnvioListadoGC.Show()
        AddHandler menuboton.Click, AddressOf cierrame
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Opens NuevoProducto in the main panel with its own button in FlowLayoutBotones, using the
    ''' same steps as the handler above.
    ''' </summary>
    Private Sub NuevoProductoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NuevoProductoToolStripMenuItem.Click
        'Cambiamos a NuevoProducto
        Dim NuevoProducto As New NuevoProducto
        ' Miramos a ver si existe el form en el flowbuttons
        If VerFormAbierto("NuevoProducto") Then
            MsgBox("Ya esta abierto este formulario", MsgBoxStyle.Information)
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor
        NuevoProducto.TopLevel = False
        NuevoProducto.Dock = DockStyle.Fill
        NuevoProducto.FormBorderStyle = FormBorderStyle.None
        PanelContenedor.Controls.Add(NuevoProducto)
        NuevoProducto.Show()
        NuevoProducto.BringToFront()
        ' Reading My.Forms.NuevoProducto.Text goes through the default instance, which is a
        ' different object from the one just shown; only its caption is used.
        NomForm = My.Forms.NuevoProducto.Text


        BotonArriba = New Button
        BotonArriba.AutoSize = True
        BotonArriba.Text = NomForm
        ' This literal must stay identical to the one passed to VerFormAbierto above, so that the
        ' check and the button use the same name.
        BotonArriba.Name = "NuevoProducto"    'En el boton guardamos el name del form q llama
        BotonArriba.Parent = FlowLayoutBotones
        BotonArriba.Dock = DockStyle.Left 'Indicamos que se situe a la izquierda
        BotonArriba.Font = New Font("Comic Sans MS", 12)
        menuboton = New ContextMenuStrip
        menuboton.Items.Add("Cerrar formulario")
        BotonArriba.ContextMenuStrip = menuboton
        menuboton.Name = NuevoProducto.Name
        FlowLayoutBotones.Controls.Add(BotonArriba)
        ' The order of registration matters: swapping this line with the cierrame line would run
        ' cierrame before the form is closed.
        AddHandler menuboton.Click, Sub() NuevoProducto.Close()
        AddHandler BotonArriba.Click, Sub() NuevoProducto.Show()
        AddHandler menuboton.Click, AddressOf cierrame
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Opens PedidosProveedores in the main panel and adds its button, using the same sequence as
    ''' the other handlers.
    ''' </summary>
    Private Sub AñadirPedidoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AñadirPedidoToolStripMenuItem.Click
        'Cambiamos a PedidosProveedores
        Dim PedidosProveedores As New PedidosProveedores
        ' Miramos a ver si existe el form en el flowbuttons
        If VerFormAbierto("PedidosProveedores") Then
            MsgBox("Ya esta abierto este formulario", MsgBoxStyle.Information)
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor
        PedidosProveedores.TopLevel = False
        PedidosProveedores.Dock = DockStyle.Fill
        PedidosProveedores.FormBorderStyle = FormBorderStyle.None
        PanelContenedor.Controls.Add(PedidosProveedores)
        PedidosProveedores.Show()
        PedidosProveedores.BringToFront()
        NomForm = My.Forms.PedidosProveedores.Text


        ' A new Button is created on every successful open, so each open screen gets its own
        ' button, added after the existing ones in FlowLayoutBotones.
        BotonArriba = New Button
        BotonArriba.AutoSize = True
        BotonArriba.Text = NomForm
        BotonArriba.Name = "PedidosProveedores"    'En el boton guardamos el name del form q llama
        BotonArriba.Parent = FlowLayoutBotones
        BotonArriba.Dock = DockStyle.Left 'Indicamos que se situe a la izquierda
        BotonArriba.Font = New Font("Comic Sans MS", 12)
        menuboton = New ContextMenuStrip
        menuboton.Items.Add("Cerrar formulario")
        BotonArriba.ContextMenuStrip = menuboton
        menuboton.Name = PedidosProveedores.Name
        FlowLayoutBotones.Controls.Add(BotonArriba)
        AddHandler menuboton.Click, Sub() PedidosProveedores.Close()
        ' The closure holds this call's PedidosProveedores instance, so the button shows the form
        ' it was created with, not a form opened later.
        AddHandler BotonArriba.Click, Sub() PedidosProveedores.Show()
        AddHandler menuboton.Click, AddressOf cierrame
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Opens LiberarHabitaciones in the main panel and adds its button, with the same duplicate
    ''' check as the other handlers.
    ''' </summary>
    Private Sub LiberarHabitacionesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LiberarHabitacionesToolStripMenuItem.Click
        'Cambiamos a LiberarHabitaciones
        Dim LiberarHabitaciones As New LiberarHabitaciones
        ' Miramos a ver si existe el form en el flowbuttons
        If VerFormAbierto("LiberarHabitaciones") Then
            MsgBox("Ya esta abierto este formulario", MsgBoxStyle.Information)
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor
        ' Once TopLevel is cleared, the form is an ordinary child control, so PanelContenedor's
        ' layout sets its size and position instead of the desktop.
        LiberarHabitaciones.TopLevel = False
        LiberarHabitaciones.Dock = DockStyle.Fill
        LiberarHabitaciones.FormBorderStyle = FormBorderStyle.None
        PanelContenedor.Controls.Add(LiberarHabitaciones)
        LiberarHabitaciones.Show()
        LiberarHabitaciones.BringToFront()
        NomForm = My.Forms.LiberarHabitaciones.Text


        BotonArriba = New Button
        BotonArriba.AutoSize = True
        BotonArriba.Text = NomForm
        BotonArriba.Name = "LiberarHabitaciones"    'En el boton guardamos el name del form q llama
        BotonArriba.Parent = FlowLayoutBotones
        BotonArriba.Dock = DockStyle.Left 'Indicamos que se situe a la izquierda
        BotonArriba.Font = New Font("Comic Sans MS", 12)
        menuboton = New ContextMenuStrip
        menuboton.Items.Add("Cerrar formulario")
        BotonArriba.ContextMenuStrip = menuboton
        menuboton.Name = LiberarHabitaciones.Name
        FlowLayoutBotones.Controls.Add(BotonArriba)
        ' Closing goes through the local instance captured here; the strip itself stays attached
        ' to the button.
        AddHandler menuboton.Click, Sub() LiberarHabitaciones.Close()
        AddHandler BotonArriba.Click, Sub() LiberarHabitaciones.Show()
        AddHandler menuboton.Click, AddressOf cierrame
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Opens CierreDiario in the main panel and adds its button, using the shared open sequence.
    ''' </summary>
    Private Sub CierreDiarioToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CierreDiarioToolStripMenuItem.Click
        'Cambiamos a CierreDiario
        Dim CierreDiario As New CierreDiario
        ' Miramos a ver si existe el form en el flowbuttons
        If VerFormAbierto("CierreDiario") Then
            MsgBox("Ya esta abierto este formulario", MsgBoxStyle.Information)
            Exit Sub
        End If

        ' Everything from here to the cursor reset runs only when VerFormAbierto returned False
        ' for "CierreDiario".
        Me.Cursor = Cursors.WaitCursor
        CierreDiario.TopLevel = False
        CierreDiario.Dock = DockStyle.Fill
        CierreDiario.FormBorderStyle = FormBorderStyle.None
        PanelContenedor.Controls.Add(CierreDiario)
        CierreDiario.Show()
        CierreDiario.BringToFront()
        ' NomForm is shared, so it holds this caption only until another handler runs; the button
        ' text is copied from it on the next lines.
        NomForm = My.Forms.CierreDiario.Text


        BotonArriba = New Button
        BotonArriba.AutoSize = True
        BotonArriba.Text = NomForm
        BotonArriba.Name = "CierreDiario"    'En el boton guardamos el name del form q llama
        BotonArriba.Parent = FlowLayoutBotones
        BotonArriba.Dock = DockStyle.Left 'Indicamos que se situe a la izquierda
        BotonArriba.Font = New Font("Comic Sans MS", 12)
        menuboton = New ContextMenuStrip
        menuboton.Items.Add("Cerrar formulario")
        BotonArriba.ContextMenuStrip = menuboton
        menuboton.Name = CierreDiario.Name
        FlowLayoutBotones.Controls.Add(BotonArriba)
        ' As in every handler, the close lambda comes before cierrame, so cierrame runs after this
        ' instance has been closed.
        AddHandler menuboton.Click, Sub() CierreDiario.Close()
        AddHandler BotonArriba.Click, Sub() CierreDiario.Show()
        AddHandler menuboton.Click, AddressOf cierrame
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Opens FacturaManual from the menu item whose name ends in 1, following the same
    ''' embed-and-button steps.
    ''' </summary>
    Private Sub FacturaManualToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles FacturaManualToolStripMenuItem1.Click
        'Cambiamos a FacturaManual
        Dim FacturaManual As New FacturaManual
        ' Miramos a ver si existe el form en el flowbuttons
        If VerFormAbierto("FacturaManual") Then
            MsgBox("Ya esta abierto este formulario", MsgBoxStyle.Information)
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor
        FacturaManual.TopLevel = False
        FacturaManual.Dock = DockStyle.Fill
        FacturaManual.FormBorderStyle = FormBorderStyle.None
        PanelContenedor.Controls.Add(FacturaManual)
        FacturaManual.Show()
        FacturaManual.BringToFront()
        ' The button text comes from the default instance's caption, so a caption changed on the
        ' local instance after construction would not appear on the button.
        NomForm = My.Forms.FacturaManual.Text


        BotonArriba = New Button
        BotonArriba.AutoSize = True
        BotonArriba.Text = NomForm
        BotonArriba.Name = "FacturaManual"    'En el boton guardamos el name del form q llama
        BotonArriba.Parent = FlowLayoutBotones
        BotonArriba.Dock = DockStyle.Left 'Indicamos que se situe a la izquierda
        BotonArriba.Font = New Font("Comic Sans MS", 12)
        menuboton = New ContextMenuStrip
        menuboton.Items.Add("Cerrar formulario")
        BotonArriba.ContextMenuStrip = menuboton
        menuboton.Name = FacturaManual.Name
        FlowLayoutBotones.Controls.Add(BotonArriba)
        ' Each call attaches handlers to a new strip, so handlers never pile up on one strip
        ' across repeated opens.
        AddHandler menuboton.Click, Sub() FacturaManual.Close()
        AddHandler BotonArriba.Click, Sub() FacturaManual.Show()
        AddHandler menuboton.Click, AddressOf cierrame
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Opens ControlFacturas in the main panel and adds its button, following the common sequence.
    ''' </summary>
    Private Sub ControlFacturasToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ControlFacturasToolStripMenuItem.Click
        'Cambiamos a ControlFacturas
        Dim ControlFacturas As New ControlFacturas
        ' Miramos a ver si existe el form en el flowbuttons
        If VerFormAbierto("ControlFacturas") Then
            MsgBox("Ya esta abierto este formulario", MsgBoxStyle.Information)
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor
        ControlFacturas.TopLevel = False
        ControlFacturas.Dock = DockStyle.Fill
        ControlFacturas.FormBorderStyle = FormBorderStyle.None
        ' Adding to PanelContenedor requires the TopLevel change above; the Show call that follows
        ' makes the child visible inside the panel.
        PanelContenedor.Controls.Add(ControlFacturas)
        ControlFacturas.Show()
        ControlFacturas.BringToFront()
        NomForm = My.Forms.ControlFacturas.Text


        BotonArriba = New Button
        BotonArriba.AutoSize = True
        BotonArriba.Text = NomForm
        BotonArriba.Name = "ControlFacturas"    'En el boton guardamos el name del form q llama
        BotonArriba.Parent = FlowLayoutBotones
        BotonArriba.Dock = DockStyle.Left 'Indicamos que se situe a la izquierda
        BotonArriba.Font = New Font("Comic Sans MS", 12)
        menuboton = New ContextMenuStrip
        menuboton.Items.Add("Cerrar formulario")
        BotonArriba.ContextMenuStrip = menuboton
        menuboton.Name = ControlFacturas.Name
        FlowLayoutBotones.Controls.Add(BotonArriba)
        ' Each new open gets a new strip and a new closure, so closing this screen does not affect
        ' other screens' buttons.
        AddHandler menuboton.Click, Sub() ControlFacturas.Close()
        AddHandler BotonArriba.Click, Sub() ControlFacturas.Show()
        AddHandler menuboton.Click, AddressOf cierrame
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Opens Controlfacturasrectificativas, keeping that exact spelling for the type, the check
    ''' literal and the button name.
    ''' </summary>
    Private Sub ControlFacturasRectificativasToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ControlFacturasRectificativasToolStripMenuItem.Click
        'Cambiamos a Controlfacturasrectificativas
        Dim Controlfacturasrectificativas As New Controlfacturasrectificativas
        ' Miramos a ver si existe el form en el flowbuttons
        If VerFormAbierto("Controlfacturasrectificativas") Then
            MsgBox("Ya esta abierto este formulario", MsgBoxStyle.Information)
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor
        Controlfacturasrectificativas.TopLevel = False
        Controlfacturasrectificativas.Dock = DockStyle.Fill
        Controlfacturasrectificativas.FormBorderStyle = FormBorderStyle.None
        PanelContenedor.Controls.Add(Controlfacturasrectificativas)
        Controlfacturasrectificativas.Show()
        Controlfacturasrectificativas.BringToFront()
        NomForm = My.Forms.Controlfacturasrectificativas.Text


        BotonArriba = New Button
        BotonArriba.AutoSize = True
        BotonArriba.Text = NomForm
        ' The name keeps the same lowercase spelling used in the VerFormAbierto call, so the two
        ' stay identical.
        BotonArriba.Name = "Controlfacturasrectificativas"    'En el boton guardamos el name del form q llama
        BotonArriba.Parent = FlowLayoutBotones
        BotonArriba.Dock = DockStyle.Left 'Indicamos que se situe a la izquierda
        BotonArriba.Font = New Font("Comic Sans MS", 12)
        menuboton = New ContextMenuStrip
        menuboton.Items.Add("Cerrar formulario")
        BotonArriba.ContextMenuStrip = menuboton
        menuboton.Name = Controlfacturasrectificativas.Name
        FlowLayoutBotones.Controls.Add(BotonArriba)
        AddHandler menuboton.Click, Sub() Controlfacturasrectificativas.Close()
        AddHandler BotonArriba.Click, Sub() Controlfacturasrectificativas.Show()
        AddHandler menuboton.Click, AddressOf cierrame
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' The Fechas menu entry opens the Creafechas form; the literal used for the check and the
    ''' button is the form's name, not the menu entry's.
    ''' </summary>
    Private Sub FechasToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FechasToolStripMenuItem.Click
        'Cambiamos a Creafechas
        Dim Creafechas As New Creafechas
        ' Miramos a ver si existe el form en el flowbuttons
        If VerFormAbierto("Creafechas") Then
            MsgBox("Ya esta abierto este formulario", MsgBoxStyle.Information)
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor
        Creafechas.TopLevel = False
        Creafechas.Dock = DockStyle.Fill
        Creafechas.FormBorderStyle = FormBorderStyle.None
        PanelContenedor.Controls.Add(Creafechas)
        Creafechas.Show()
        Creafechas.BringToFront()
        NomForm = My.Forms.Creafechas.Text


        BotonArriba = New Button
        BotonArriba.AutoSize = True
        BotonArriba.Text = NomForm
        ' "Creafechas" is the name shared by the check above and this button, so both must change
        ' together.
        BotonArriba.Name = "Creafechas"    'En el boton guardamos el name del form q llama
        BotonArriba.Parent = FlowLayoutBotones
        BotonArriba.Dock = DockStyle.Left 'Indicamos que se situe a la izquierda
        BotonArriba.Font = New Font("Comic Sans MS", 12)
        menuboton = New ContextMenuStrip
        menuboton.Items.Add("Cerrar formulario")
        BotonArriba.ContextMenuStrip = menuboton
        menuboton.Name = Creafechas.Name
        FlowLayoutBotones.Controls.Add(BotonArriba)
        AddHandler menuboton.Click, Sub() Creafechas.Close()
        AddHandler BotonArriba.Click, Sub() Creafechas.Show()
        AddHandler menuboton.Click, AddressOf cierrame
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Opens ControlFacturasGestoria in the main panel and adds its button, following the common
    ''' sequence.
    ''' </summary>
    Private Sub ControlFacturasGestoriaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ControlFacturasGestoriaToolStripMenuItem.Click
        'Cambiamos a ControlFacturasGestoria
        Dim ControlFacturasGestoria As New ControlFacturasGestoria
        ' Miramos a ver si existe el form en el flowbuttons
        If VerFormAbierto("ControlFacturasGestoria") Then
            MsgBox("Ya esta abierto este formulario", MsgBoxStyle.Information)
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor
        ControlFacturasGestoria.TopLevel = False
        ControlFacturasGestoria.Dock = DockStyle.Fill
        ControlFacturasGestoria.FormBorderStyle = FormBorderStyle.None
        PanelContenedor.Controls.Add(ControlFacturasGestoria)
        ControlFacturasGestoria.Show()
        ControlFacturasGestoria.BringToFront()
        NomForm = My.Forms.ControlFacturasGestoria.Text


        BotonArriba = New Button
        BotonArriba.AutoSize = True
        BotonArriba.Text = NomForm
        BotonArriba.Name = "ControlFacturasGestoria"    'En el boton guardamos el name del form q llama
        BotonArriba.Parent = FlowLayoutBotones
        BotonArriba.Dock = DockStyle.Left 'Indicamos que se situe a la izquierda
        ' Each button gets its own Font object at size 12, so its AutoSize width grows with the
        ' caption length.
        BotonArriba.Font = New Font("Comic Sans MS", 12)
        menuboton = New ContextMenuStrip
        menuboton.Items.Add("Cerrar formulario")
        BotonArriba.ContextMenuStrip = menuboton
        menuboton.Name = ControlFacturasGestoria.Name
        FlowLayoutBotones.Controls.Add(BotonArriba)
        ' Closing through the captured local instance affects only the form opened by this call.
        AddHandler menuboton.Click, Sub() ControlFacturasGestoria.Close()
        AddHandler BotonArriba.Click, Sub() ControlFacturasGestoria.Show()
        AddHandler menuboton.Click, AddressOf cierrame
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' The PasePuerta menu entry opens ListadoLimitadoPuerta; the check and the button use the
    ''' form's name.
    ''' </summary>
    Private Sub PasePuertaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PasePuertaToolStripMenuItem.Click
        'Cambiamos a ListadoLimitadoPuerta
        Dim ListadoLimitadoPuerta As New ListadoLimitadoPuerta
        ' Miramos a ver si existe el form en el flowbuttons
        If VerFormAbierto("ListadoLimitadoPuerta") Then
            MsgBox("Ya esta abierto este formulario", MsgBoxStyle.Information)
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor
        ListadoLimitadoPuerta.TopLevel = False
        ListadoLimitadoPuerta.Dock = DockStyle.Fill
        ListadoLimitadoPuerta.FormBorderStyle = FormBorderStyle.None
        PanelContenedor.Controls.Add(ListadoLimitadoPuerta)
        ListadoLimitadoPuerta.Show()
        ListadoLimitadoPuerta.BringToFront()
        NomForm = My.Forms.ListadoLimitadoPuerta.Text


        BotonArriba = New Button
        BotonArriba.AutoSize = True
        BotonArriba.Text = NomForm
        ' Because this literal is ListadoLimitadoPuerta rather than the menu entry's name, that is
        ' the name the duplicate check is about.
        BotonArriba.Name = "ListadoLimitadoPuerta"    'En el boton guardamos el name del form q llama
        BotonArriba.Parent = FlowLayoutBotones
        BotonArriba.Dock = DockStyle.Left 'Indicamos que se situe a la izquierda
        BotonArriba.Font = New Font("Comic Sans MS", 12)
        menuboton = New ContextMenuStrip
        menuboton.Items.Add("Cerrar formulario")
        BotonArriba.ContextMenuStrip = menuboton
        menuboton.Name = ListadoLimitadoPuerta.Name
        FlowLayoutBotones.Controls.Add(BotonArriba)
        AddHandler menuboton.Click, Sub() ListadoLimitadoPuerta.Close()
        AddHandler BotonArriba.Click, Sub() ListadoLimitadoPuerta.Show()
        AddHandler menuboton.Click, AddressOf cierrame
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Opens PaseManual in the main panel and adds its button, following the common sequence.
    ''' </summary>
    Private Sub PaseManualToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PaseManualToolStripMenuItem.Click
        'Cambiamos a PaseManual
        Dim PaseManual As New PaseManual
        ' Miramos a ver si existe el form en el flowbuttons
        If VerFormAbierto("PaseManual") Then
            MsgBox("Ya esta abierto este formulario", MsgBoxStyle.Information)
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor
        PaseManual.TopLevel = False
        PaseManual.Dock = DockStyle.Fill
        PaseManual.FormBorderStyle = FormBorderStyle.None
        PanelContenedor.Controls.Add(PaseManual)
        PaseManual.Show()
        PaseManual.BringToFront()
        NomForm = My.Forms.PaseManual.Text


        BotonArriba = New Button
        BotonArriba.AutoSize = True
        BotonArriba.Text = NomForm
        BotonArriba.Name = "PaseManual"    'En el boton guardamos el name del form q llama
        BotonArriba.Parent = FlowLayoutBotones
        BotonArriba.Dock = DockStyle.Left 'Indicamos que se situe a la izquierda
        BotonArriba.Font = New Font("Comic Sans MS", 12)
        ' Replacing menuboton here leaves the previous strip attached to its own button, since
        ' each button keeps a reference to its strip.
        menuboton = New ContextMenuStrip
        menuboton.Items.Add("Cerrar formulario")
        BotonArriba.ContextMenuStrip = menuboton
        menuboton.Name = PaseManual.Name
        FlowLayoutBotones.Controls.Add(BotonArriba)
        AddHandler menuboton.Click, Sub() PaseManual.Close()
        AddHandler BotonArriba.Click, Sub() PaseManual.Show()
        AddHandler menuboton.Click, AddressOf cierrame
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' The menu entry's name has an accent but the form and the literals do not; ControlDia is the
    ''' name used for the check and the button.
    ''' </summary>
    Private Sub ControlDíaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ControlDíaToolStripMenuItem.Click
        'Cambiamos a ControlDia
        Dim ControlDia As New ControlDia
        ' Miramos a ver si existe el form en el flowbuttons
        If VerFormAbierto("ControlDia") Then
            MsgBox("Ya esta abierto este formulario", MsgBoxStyle.Information)
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor
        ControlDia.TopLevel = False
        ControlDia.Dock = DockStyle.Fill
        ControlDia.FormBorderStyle = FormBorderStyle.None
        PanelContenedor.Controls.Add(ControlDia)
        ControlDia.Show()
        ControlDia.BringToFront()
        NomForm = My.Forms.ControlDia.Text


        BotonArriba = New Button
        BotonArriba.AutoSize = True
        BotonArriba.Text = NomForm
        ' The unaccented "ControlDia" must match the VerFormAbierto literal above exactly.
        BotonArriba.Name = "ControlDia"    'En el boton guardamos el name del form q llama
        BotonArriba.Parent = FlowLayoutBotones
        BotonArriba.Dock = DockStyle.Left 'Indicamos que se situe a la izquierda
        BotonArriba.Font = New Font("Comic Sans MS", 12)
        menuboton = New ContextMenuStrip
        menuboton.Items.Add("Cerrar formulario")
        BotonArriba.ContextMenuStrip = menuboton
        menuboton.Name = ControlDia.Name
        FlowLayoutBotones.Controls.Add(BotonArriba)
        AddHandler menuboton.Click, Sub() ControlDia.Close()
        AddHandler BotonArriba.Click, Sub() ControlDia.Show()
        AddHandler menuboton.Click, AddressOf cierrame
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Opens the Facturar form for billing contracts, with the same duplicate check and button as
    ''' the other screens.
    ''' </summary>
    Private Sub FacturarToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FacturarToolStripMenuItem.Click
        'Cambiamos a Facturar contratos 
        Dim Facturar As New Facturar
        ' Miramos a ver si existe el form en el flowbuttons
        If VerFormAbierto("Facturar") Then
            MsgBox("Ya esta abierto este formulario", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' The cursor change and everything after it are reached only when no Facturar screen is
        ' reported as open.
        Me.Cursor = Cursors.WaitCursor
        Facturar.TopLevel = False
        Facturar.Dock = DockStyle.Fill
        Facturar.FormBorderStyle = FormBorderStyle.None
        PanelContenedor.Controls.Add(Facturar)
        Facturar.Show()
        Facturar.BringToFront()
        NomForm = My.Forms.Facturar.Text


        BotonArriba = New Button
        BotonArriba.AutoSize = True
        BotonArriba.Text = NomForm
        BotonArriba.Name = "Facturar"    'En el boton guardamos el name del form q llama
        BotonArriba.Parent = FlowLayoutBotones
        BotonArriba.Dock = DockStyle.Left 'Indicamos que se situe a la izquierda
        BotonArriba.Font = New Font("Comic Sans MS", 12)
        menuboton = New ContextMenuStrip
        menuboton.Items.Add("Cerrar formulario")
        BotonArriba.ContextMenuStrip = menuboton
        menuboton.Name = Facturar.Name
        FlowLayoutBotones.Controls.Add(BotonArriba)
        ' The strip's Click closes this Facturar instance; a left-click on the button shows it
        ' again through the next handler.
        AddHandler menuboton.Click, Sub() Facturar.Close()
        AddHandler BotonArriba.Click, Sub() Facturar.Show()
        AddHandler menuboton.Click, AddressOf cierrame
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Opens ControlCierres in the main panel and adds its button, the last of the fifteen handlers
    ''' that share this sequence.
    ''' </summary>
    Private Sub ControlCierresToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ControlCierresToolStripMenuItem.Click
        'Cambiamos a ControlCierres
        Dim ControlCierres As New ControlCierres
        ' Miramos a ver si existe el form en el flowbuttons
        If VerFormAbierto("ControlCierres") Then
            MsgBox("Ya esta abierto este formulario", MsgBoxStyle.Information)
            Exit Sub
        End If

        ' From here on the handler changes the shared UI state: the panel contents, the button row
        ' and the three shared fields.
        Me.Cursor = Cursors.WaitCursor
        ControlCierres.TopLevel = False
        ControlCierres.Dock = DockStyle.Fill
        ControlCierres.FormBorderStyle = FormBorderStyle.None
        PanelContenedor.Controls.Add(ControlCierres)
        ControlCierres.Show()
        ControlCierres.BringToFront()
        NomForm = My.Forms.ControlCierres.Text


        BotonArriba = New Button
        BotonArriba.AutoSize = True
        BotonArriba.Text = NomForm
        BotonArriba.Name = "ControlCierres"    'En el boton guardamos el name del form q llama
        BotonArriba.Parent = FlowLayoutBotones
        BotonArriba.Dock = DockStyle.Left 'Indicamos que se situe a la izquierda
        BotonArriba.Font = New Font("Comic Sans MS", 12)
        menuboton = New ContextMenuStrip
        menuboton.Items.Add("Cerrar formulario")
        BotonArriba.ContextMenuStrip = menuboton
        menuboton.Name = ControlCierres.Name
        ' The button is added to FlowLayoutBotones before its handlers are attached; the handlers
        ' are in place before control returns to the message loop, so no click can arrive in
        ' between.
        FlowLayoutBotones.Controls.Add(BotonArriba)
        AddHandler menuboton.Click, Sub() ControlCierres.Close()
        AddHandler BotonArriba.Click, Sub() ControlCierres.Show()
        AddHandler menuboton.Click, AddressOf cierrame
        ' The cursor is reset only at the end; if any earlier step throws, this line is never
        ' reached and the wait cursor stays set.
        Me.Cursor = Cursors.Default
    End Sub


End Class
