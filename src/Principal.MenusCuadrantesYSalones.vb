' Opens one of fourteen child forms as a page docked inside PanelContenedor rather than as a
' separate window, with one click handler per menu item. Each handler follows the same sequence.
' It asks VerFormAbierto whether a form with that name is already open and shows a message if so.
' Otherwise it embeds a new instance, then adds a caption button to FlowLayoutBotones: a left
' click brings the page forward, and the button's context menu closes the page and calls cierrame.
' The handlers share the class fields NomForm, BotonArriba and menuboton and overwrite them each
' time, so afterwards those fields refer only to the most recently opened page.
Imports System.Data.OleDb
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports System.Net.Mail

Partial Public Class Principal
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Opens ControlRegimen. The new instance is built before the duplicate check. When
    ''' VerFormAbierto reports one already open, this instance is never added or shown, and only the
    ''' message appears. The string given to the check is the same literal later used as the caption
    ''' button's Name.
    ''' </summary>
    Private Sub MenúYRegimenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenúYRegimenToolStripMenuItem.Click
        Dim nForm As New ControlRegimen
        If VerFormAbierto("ControlRegimen") Then
            MsgBox("Ya esta abierto este formulario", MsgBoxStyle.Information)
        Else
            ' The wait cursor covers the embedding and button building below and is reset at the
            ' end of this branch.
            Me.Cursor = Cursors.WaitCursor
            ' A form whose TopLevel is True cannot be added to another control's Controls
            ' collection (WinForms throws), so this must come before PanelContenedor.Controls.Add.
            nForm.TopLevel = False
            nForm.Dock = DockStyle.Fill
            ' Without a border or title bar, the page reads as part of the panel and is closed
            ' through its button's context menu rather than a caption box.
            nForm.FormBorderStyle = Windows.Forms.FormBorderStyle.None
            PanelContenedor.Controls.Add(nForm)
            nForm.Show()
            ' Every embedded page is docked to Fill, so pages overlap. Raising this one to the top
            ' of the panel's z-order is what makes it visible over pages opened earlier.
            nForm.BringToFront()
            ' The caption is read through the class name, which in Visual Basic refers to the
            ' form's default instance, not to nForm.
            NomForm = ControlRegimen.Text
            ' BotonArriba is replaced on each open. Earlier buttons stay alive because
            ' FlowLayoutBotones holds them, and their handlers were already bound to their own
            ' page when they were created.
            BotonArriba = New Button()
            BotonArriba.AutoSize = True
            BotonArriba.Text = NomForm
            BotonArriba.Name = "ControlRegimen"
            BotonArriba.Parent = FlowLayoutBotones
            BotonArriba.Dock = DockStyle.Left
            ' 12.0! is a Single literal, the point size this Font constructor takes.
            BotonArriba.Font = New System.Drawing.Font("Comic Sans MS", 12.0!)
            menuboton = New ContextMenuStrip
            menuboton.Items.Add("Cerrar formulario")
            ' Right-clicking the caption button shows this strip with its single "Cerrar
            ' formulario" item.
            BotonArriba.ContextMenuStrip = menuboton
            ' The strip carries the embedded form's Name, so a handler that receives the strip as
            ' sender can tell which page it belongs to.
            menuboton.Name = nForm.Name
            FlowLayoutBotones.Controls.Add(BotonArriba)
            ' Both close-side handlers are attached to the strip's own Click event, not to an item
            ' event. Event handlers run in the order added, so nForm.Close runs before cierrame.
            ' Close takes no parameters, so AddressOf uses Visual Basic's relaxed delegate
            ' conversion, which drops sender and e.
            AddHandler menuboton.Click, AddressOf nForm.Close
            ' A left click only raises this page above the others; it does not go through
            ' VerFormAbierto again.
            AddHandler BotonArriba.Click, AddressOf nForm.BringToFront
            AddHandler menuboton.Click, AddressOf cierrame
            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Opens CuadranteOcupacion with the same steps as the ControlRegimen handler. The string
    ''' "CuadranteOcupacion" appears both in the VerFormAbierto call and as the button Name, and the
    ''' two literals are kept identical.
    ''' </summary>
    Private Sub OcupaciónHabitacionesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OcupaciónHabitacionesToolStripMenuItem.Click
        Dim nForm As New CuadranteOcupacion
        If VerFormAbierto("CuadranteOcupacion") Then
            MsgBox("Ya esta abierto este formulario", MsgBoxStyle.Information)
        Else
            Me.Cursor = Cursors.WaitCursor
            nForm.TopLevel = False
            nForm.Dock = DockStyle.Fill
            nForm.FormBorderStyle = Windows.Forms.FormBorderStyle.None
            PanelContenedor.Controls.Add(nForm)
            ' Show comes after the page has been added to PanelContenedor, so the form first
            ' appears already inside the panel rather than as a free window.
            nForm.Show()
            nForm.BringToFront()
            NomForm = CuadranteOcupacion.Text
            BotonArriba = New Button()
            BotonArriba.AutoSize = True
            BotonArriba.Text = NomForm
            BotonArriba.Name = "CuadranteOcupacion"
            BotonArriba.Parent = FlowLayoutBotones
            BotonArriba.Dock = DockStyle.Left
            BotonArriba.Font = New System.Drawing.Font("Comic Sans MS", 12.0!)
            menuboton = New ContextMenuStrip
            menuboton.Items.Add("Cerrar formulario")
            BotonArriba.ContextMenuStrip = menuboton
            menuboton.Name = nForm.Name
            FlowLayoutBotones.Controls.Add(BotonArriba)
            AddHandler menuboton.Click, AddressOf nForm.Close
            AddHandler BotonArriba.Click, AddressOf nForm.BringToFront
            AddHandler menuboton.Click, AddressOf cierrame
            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Opens CuadranteRestaurante with the shared sequence, keyed by the literal
    ''' "CuadranteRestaurante".
    ''' </summary>
    Private Sub OcupaciónRestauranteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OcupaciónRestauranteToolStripMenuItem.Click
        Dim nForm As New CuadranteRestaurante
        If VerFormAbierto("CuadranteRestaurante") Then
            MsgBox("Ya esta abierto este formulario", MsgBoxStyle.Information)
        Else
            Me.Cursor = Cursors.WaitCursor
            nForm.TopLevel = False
            nForm.Dock = DockStyle.Fill
            nForm.FormBorderStyle = Windows.Forms.FormBorderStyle.None
            PanelContenedor.Controls.Add(nForm)
            nForm.Show()
            nForm.BringToFront()
            ' Reading Text through the class name creates the CuadranteRestaurante default
            ' instance on first use if none exists yet, so this line can build a second form
            ' object besides nForm.
            NomForm = CuadranteRestaurante.Text
            BotonArriba = New Button()
            BotonArriba.AutoSize = True
            BotonArriba.Text = NomForm
            BotonArriba.Name = "CuadranteRestaurante"
            BotonArriba.Parent = FlowLayoutBotones
            BotonArriba.Dock = DockStyle.Left
            BotonArriba.Font = New System.Drawing.Font("Comic Sans MS", 12.0!)
            menuboton = New ContextMenuStrip
            menuboton.Items.Add("Cerrar formulario")
            BotonArriba.ContextMenuStrip = menuboton
            menuboton.Name = nForm.Name
            FlowLayoutBotones.Controls.Add(BotonArriba)
            AddHandler menuboton.Click, AddressOf nForm.Close
            AddHandler BotonArriba.Click, AddressOf nForm.BringToFront
            AddHandler menuboton.Click, AddressOf cierrame
            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Opens CuadrantePorTipo with the shared sequence, keyed by the literal "CuadrantePorTipo".
    ''' </summary>
    Private Sub PorTipoDeHabitacionToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PorTipoDeHabitacionToolStripMenuItem.Click
        Dim nForm As New CuadrantePorTipo
        If VerFormAbierto("CuadrantePorTipo") Then
            MsgBox("Ya esta abierto este formulario", MsgBoxStyle.Information)
        Else
            Me.Cursor = Cursors.WaitCursor
            nForm.TopLevel = False
            nForm.Dock = DockStyle.Fill
            nForm.FormBorderStyle = Windows.Forms.FormBorderStyle.None
            PanelContenedor.Controls.Add(nForm)
            nForm.Show()
            nForm.BringToFront()
            NomForm = CuadrantePorTipo.Text
            BotonArriba = New Button()
            BotonArriba.AutoSize = True
            BotonArriba.Text = NomForm
            BotonArriba.Name = "CuadrantePorTipo"
            BotonArriba.Parent = FlowLayoutBotones
            BotonArriba.Dock = DockStyle.Left
            BotonArriba.Font = New System.Drawing.Font("Comic Sans MS", 12.0!)
            menuboton = New ContextMenuStrip
            menuboton.Items.Add("Cerrar formulario")
            BotonArriba.ContextMenuStrip = menuboton
            menuboton.Name = nForm.Name
            FlowLayoutBotones.Controls.Add(BotonArriba)

            ' Each page gets its own new strip with its own three handlers, so clicking one page's
            ' strip never reaches another page's Close.
            AddHandler menuboton.Click, AddressOf nForm.Close
            AddHandler BotonArriba.Click, AddressOf nForm.BringToFront
            AddHandler menuboton.Click, AddressOf cierrame

            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Opens ControlPrevision with the shared sequence, keyed by the literal "ControlPrevision".
    ''' </summary>
    Private Sub PrevisiónComedorToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrevisiónComedorToolStripMenuItem2.Click
        Dim nForm As New ControlPrevision
        If VerFormAbierto("ControlPrevision") Then
            MsgBox("Ya esta abierto este formulario", MsgBoxStyle.Information)
        Else
            Me.Cursor = Cursors.WaitCursor
            nForm.TopLevel = False
            nForm.Dock = DockStyle.Fill
            nForm.FormBorderStyle = Windows.Forms.FormBorderStyle.None
            PanelContenedor.Controls.Add(nForm)
            nForm.Show()
            nForm.BringToFront()
            NomForm = ControlPrevision.Text
            BotonArriba = New Button()
            BotonArriba.AutoSize = True
            BotonArriba.Text = NomForm
            BotonArriba.Name = "ControlPrevision"
            BotonArriba.Parent = FlowLayoutBotones
            BotonArriba.Dock = DockStyle.Left
            BotonArriba.Font = New System.Drawing.Font("Comic Sans MS", 12.0!)
            menuboton = New ContextMenuStrip
            menuboton.Items.Add("Cerrar formulario")
            BotonArriba.ContextMenuStrip = menuboton
            menuboton.Name = nForm.Name
            FlowLayoutBotones.Controls.Add(BotonArriba)
            AddHandler menuboton.Click, AddressOf nForm.Close
            AddHandler BotonArriba.Click, AddressOf nForm.BringToFront
            AddHandler menuboton.Click, AddressOf cierrame
            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Opens BloqueoRestaurante with the shared sequence, keyed by the literal
    ''' "BloqueoRestaurante".
    ''' </summary>
    Private Sub LimiteRestauranteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LimiteRestauranteToolStripMenuItem.Click
        Dim nForm As New BloqueoRestaurante
        If VerFormAbierto("BloqueoRestaurante") Then
            MsgBox("Ya esta abierto este formulario", MsgBoxStyle.Information)
        Else
            Me.Cursor = Cursors.WaitCursor
            nForm.TopLevel = False
            nForm.Dock = DockStyle.Fill
            ' Border removal happens before Show, so the page never appears with a title bar, even
            ' briefly.
            nForm.FormBorderStyle = Windows.Forms.FormBorderStyle.None
            PanelContenedor.Controls.Add(nForm)
            nForm.Show()
            nForm.BringToFront()
            NomForm = BloqueoRestaurante.Text
            BotonArriba = New Button()
            BotonArriba.AutoSize = True
            BotonArriba.Text = NomForm
            BotonArriba.Name = "BloqueoRestaurante"
            BotonArriba.Parent = FlowLayoutBotones
            BotonArriba.Dock = DockStyle.Left
            BotonArriba.Font = New System.Drawing.Font("Comic Sans MS", 12.0!)
            menuboton = New ContextMenuStrip
            menuboton.Items.Add("Cerrar formulario")
            BotonArriba.ContextMenuStrip = menuboton
            menuboton.Name = nForm.Name
            FlowLayoutBotones.Controls.Add(BotonArriba)
            AddHandler menuboton.Click, AddressOf nForm.Close
            AddHandler BotonArriba.Click, AddressOf nForm.BringToFront
            AddHandler menuboton.Click, AddressOf cierrame
            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Opens EventoIgnacio with the shared sequence, keyed by the literal "EventoIgnacio".
    ''' </summary>
    Private Sub FerrazToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FerrazToolStripMenuItem.Click
        Dim nForm As New EventoIgnacio
        If VerFormAbierto("EventoIgnacio") Then
            ' On this branch the already open page is not brought forward. The user reaches it
            ' through its existing caption button.
            MsgBox("Ya esta abierto este formulario", MsgBoxStyle.Information)
        Else
            Me.Cursor = Cursors.WaitCursor
            nForm.TopLevel = False
            nForm.Dock = DockStyle.Fill
            nForm.FormBorderStyle = Windows.Forms.FormBorderStyle.None
            PanelContenedor.Controls.Add(nForm)
            nForm.Show()
            nForm.BringToFront()
            NomForm = EventoIgnacio.Text
            BotonArriba = New Button()
            BotonArriba.AutoSize = True
            BotonArriba.Text = NomForm
            BotonArriba.Name = "EventoIgnacio"
            BotonArriba.Parent = FlowLayoutBotones
            BotonArriba.Dock = DockStyle.Left
            BotonArriba.Font = New System.Drawing.Font("Comic Sans MS", 12.0!)
            menuboton = New ContextMenuStrip
            menuboton.Items.Add("Cerrar formulario")
            BotonArriba.ContextMenuStrip = menuboton
            menuboton.Name = nForm.Name
            FlowLayoutBotones.Controls.Add(BotonArriba)
            AddHandler menuboton.Click, AddressOf nForm.Close
            AddHandler BotonArriba.Click, AddressOf nForm.BringToFront
            AddHandler menuboton.Click, AddressOf cierrame
            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Opens ControlListadoGC with the shared sequence, keyed by the literal "ControlListadoGC".
    ''' </summary>
    Private Sub ListadoGuardiaCivilToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListadoGuardiaCivilToolStripMenuItem.Click
        Dim nForm As New ControlListadoGC
        If VerFormAbierto("ControlListadoGC") Then
            MsgBox("Ya esta abierto este formulario", MsgBoxStyle.Information)
        Else
            Me.Cursor = Cursors.WaitCursor
            nForm.TopLevel = False
            nForm.Dock = DockStyle.Fill
            nForm.FormBorderStyle = Windows.Forms.FormBorderStyle.None
            PanelContenedor.Controls.Add(nForm)
            nForm.Show()
            nForm.BringToFront()
            NomForm = ControlListadoGC.Text
            BotonArriba = New Button()
            ' AutoSize lets each caption button widen to fit its own form's text, since captions
            ' differ in length from page to page.
            BotonArriba.AutoSize = True
            BotonArriba.Text = NomForm
            BotonArriba.Name = "ControlListadoGC"
            BotonArriba.Parent = FlowLayoutBotones
            BotonArriba.Dock = DockStyle.Left
            BotonArriba.Font = New System.Drawing.Font("Comic Sans MS", 12.0!)
            menuboton = New ContextMenuStrip
            menuboton.Items.Add("Cerrar formulario")
            BotonArriba.ContextMenuStrip = menuboton
            menuboton.Name = nForm.Name
            FlowLayoutBotones.Controls.Add(BotonArriba)
            AddHandler menuboton.Click, AddressOf nForm.Close
            AddHandler BotonArriba.Click, AddressOf nForm.BringToFront
            AddHandler menuboton.Click, AddressOf cierrame
            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Opens ReservarSalon with the shared sequence, keyed by the literal "ReservarSalon".
    ''' </summary>
    Private Sub ReservarSalónToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReservarSalónToolStripMenuItem.Click
        Dim nForm As New ReservarSalon
        If VerFormAbierto("ReservarSalon") Then
            MsgBox("Ya esta abierto este formulario", MsgBoxStyle.Information)
        Else
            Me.Cursor = Cursors.WaitCursor
            nForm.TopLevel = False
            nForm.Dock = DockStyle.Fill
            nForm.FormBorderStyle = Windows.Forms.FormBorderStyle.None
            PanelContenedor.Controls.Add(nForm)
            nForm.Show()
            nForm.BringToFront()
            NomForm = ReservarSalon.Text
            BotonArriba = New Button()
            BotonArriba.AutoSize = True
            BotonArriba.Text = NomForm
            BotonArriba.Name = "ReservarSalon"
            BotonArriba.Parent = FlowLayoutBotones
            BotonArriba.Dock = DockStyle.Left
            BotonArriba.Font = New System.Drawing.Font("Comic Sans MS", 12.0!)
            menuboton = New ContextMenuStrip
            ' Items.Add with a string creates a menu item showing that text; no handler is
            ' attached to the item itself.
            menuboton.Items.Add("Cerrar formulario")
            BotonArriba.ContextMenuStrip = menuboton
            menuboton.Name = nForm.Name
            FlowLayoutBotones.Controls.Add(BotonArriba)
            AddHandler menuboton.Click, AddressOf nForm.Close
            AddHandler BotonArriba.Click, AddressOf nForm.BringToFront
            AddHandler menuboton.Click, AddressOf cierrame
            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Opens GestionSalones with the shared sequence, keyed by the literal "GestionSalones".
    ''' </summary>
    Private Sub GestiónSalonesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GestiónSalonesToolStripMenuItem.Click
        Dim nForm As New GestionSalones
        If VerFormAbierto("GestionSalones") Then
            MsgBox("Ya esta abierto este formulario", MsgBoxStyle.Information)
        Else
            Me.Cursor = Cursors.WaitCursor
            nForm.TopLevel = False
            nForm.Dock = DockStyle.Fill
            nForm.FormBorderStyle = Windows.Forms.FormBorderStyle.None
            PanelContenedor.Controls.Add(nForm)
            nForm.Show()
            nForm.BringToFront()
            NomForm = GestionSalones.Text
            BotonArriba = New Button()
            BotonArriba.AutoSize = True
            BotonArriba.Text = NomForm
            BotonArriba.Name = "GestionSalones"
            ' Setting Parent already places the button in FlowLayoutBotones. The Controls.Add a
            ' few lines below targets that same parent.
            BotonArriba.Parent = FlowLayoutBotones
            BotonArriba.Dock = DockStyle.Left
            BotonArriba.Font = New System.Drawing.Font("Comic Sans MS", 12.0!)
            menuboton = New ContextMenuStrip
            menuboton.Items.Add("Cerrar formulario")
            BotonArriba.ContextMenuStrip = menuboton
            menuboton.Name = nForm.Name
            FlowLayoutBotones.Controls.Add(BotonArriba)
            AddHandler menuboton.Click, AddressOf nForm.Close
            AddHandler BotonArriba.Click, AddressOf nForm.BringToFront
            AddHandler menuboton.Click, AddressOf cierrame
            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Opens CuadranteSalones with the shared sequence, keyed by the literal "CuadranteSalones".
    ''' </summary>
    Private Sub CuadranteSalonesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CuadranteSalonesToolStripMenuItem.Click
        Dim nForm As New CuadranteSalones
        If VerFormAbierto("CuadranteSalones") Then
            MsgBox("Ya esta abierto este formulario", MsgBoxStyle.Information)
        Else
            Me.Cursor = Cursors.WaitCursor
            nForm.TopLevel = False
            nForm.Dock = DockStyle.Fill
            nForm.FormBorderStyle = Windows.Forms.FormBorderStyle.None
            PanelContenedor.Controls.Add(nForm)
            nForm.Show()
            nForm.BringToFront()
            NomForm = CuadranteSalones.Text
            BotonArriba = New Button()
            BotonArriba.AutoSize = True
            BotonArriba.Text = NomForm
            BotonArriba.Name = "CuadranteSalones"
            BotonArriba.Parent = FlowLayoutBotones
            BotonArriba.Dock = DockStyle.Left
            BotonArriba.Font = New System.Drawing.Font("Comic Sans MS", 12.0!)
            menuboton = New ContextMenuStrip
            menuboton.Items.Add("Cerrar formulario")
            BotonArriba.ContextMenuStrip = menuboton
            menuboton.Name = nForm.Name
            FlowLayoutBotones.Controls.Add(BotonArriba)
            ' AddressOf nForm.Close binds to this specific instance when the handler is added, so
            ' the strip keeps closing this page even after nForm goes out of scope.
            AddHandler menuboton.Click, AddressOf nForm.Close
            AddHandler BotonArriba.Click, AddressOf nForm.BringToFront
            AddHandler menuboton.Click, AddressOf cierrame
            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Opens ControlHabWeb with the shared sequence, keyed by the literal "ControlHabWeb".
    ''' </summary>
    Private Sub BloqueoHabitacionesEnLaWebToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BloqueoHabitacionesEnLaWebToolStripMenuItem.Click
        Dim nForm As New ControlHabWeb
        If VerFormAbierto("ControlHabWeb") Then
            MsgBox("Ya esta abierto este formulario", MsgBoxStyle.Information)
        Else
            ' Me.Cursor is set on the main form, so the wait cursor shows over the whole window,
            ' including PanelContenedor, while the page is built.
            Me.Cursor = Cursors.WaitCursor
            nForm.TopLevel = False
            nForm.Dock = DockStyle.Fill
            nForm.FormBorderStyle = Windows.Forms.FormBorderStyle.None
            PanelContenedor.Controls.Add(nForm)
            nForm.Show()
            nForm.BringToFront()
            NomForm = ControlHabWeb.Text
            BotonArriba = New Button()
            BotonArriba.AutoSize = True
            BotonArriba.Text = NomForm
            BotonArriba.Name = "ControlHabWeb"
            BotonArriba.Parent = FlowLayoutBotones
            BotonArriba.Dock = DockStyle.Left
            BotonArriba.Font = New System.Drawing.Font("Comic Sans MS", 12.0!)
            menuboton = New ContextMenuStrip
            menuboton.Items.Add("Cerrar formulario")
            BotonArriba.ContextMenuStrip = menuboton
            menuboton.Name = nForm.Name
            FlowLayoutBotones.Controls.Add(BotonArriba)
            AddHandler menuboton.Click, AddressOf nForm.Close
            AddHandler BotonArriba.Click, AddressOf nForm.BringToFront
            AddHandler menuboton.Click, AddressOf cierrame
            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Opens TotalesHospederia with the shared sequence, keyed by the literal "TotalesHospederia".
    ''' </summary>
    Private Sub TotalDisponibilidadToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TotalDisponibilidadToolStripMenuItem.Click
        Dim nForm As New TotalesHospederia
        If VerFormAbierto("TotalesHospederia") Then
            MsgBox("Ya esta abierto este formulario", MsgBoxStyle.Information)
        Else
            Me.Cursor = Cursors.WaitCursor
            nForm.TopLevel = False
            nForm.Dock = DockStyle.Fill
            nForm.FormBorderStyle = Windows.Forms.FormBorderStyle.None
            PanelContenedor.Controls.Add(nForm)
            nForm.Show()
            nForm.BringToFront()
            NomForm = TotalesHospederia.Text
            BotonArriba = New Button()
            BotonArriba.AutoSize = True
            BotonArriba.Text = NomForm
            BotonArriba.Name = "TotalesHospederia"
            BotonArriba.Parent = FlowLayoutBotones
            BotonArriba.Dock = DockStyle.Left
            BotonArriba.Font = New System.Drawing.Font("Comic Sans MS", 12.0!)
            menuboton = New ContextMenuStrip
            menuboton.Items.Add("Cerrar formulario")
            BotonArriba.ContextMenuStrip = menuboton
            ' The strip's Name is assigned after the strip is attached to the button. Nothing
            ' reads it until a click, so this order has no effect.
            menuboton.Name = nForm.Name
            FlowLayoutBotones.Controls.Add(BotonArriba)
            AddHandler menuboton.Click, AddressOf nForm.Close
            AddHandler BotonArriba.Click, AddressOf nForm.BringToFront
            AddHandler menuboton.Click, AddressOf cierrame
            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Opens ListadoHospedadosDia with the shared sequence, keyed by the literal
    ''' "ListadoHospedadosDia".
    ''' </summary>
    Private Sub HospedadosPorDiasToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HospedadosPorDiasToolStripMenuItem.Click
        Dim nForm As New ListadoHospedadosDia
        If VerFormAbierto("ListadoHospedadosDia") Then
            ' The message branch never changes the cursor, so only the embedding branch needs to
            ' reset it.
            MsgBox("Ya esta abierto este formulario", MsgBoxStyle.Information)
        Else
            Me.Cursor = Cursors.WaitCursor
            nForm.TopLevel = False
            nForm.Dock = DockStyle.Fill
            nForm.FormBorderStyle = Windows.Forms.FormBorderStyle.None
            PanelContenedor.Controls.Add(nForm)
            nForm.Show()
            nForm.BringToFront()
            NomForm = ListadoHospedadosDia.Text
            BotonArriba = New Button()
            BotonArriba.AutoSize = True
            BotonArriba.Text = NomForm
            BotonArriba.Name = "ListadoHospedadosDia"
            BotonArriba.Parent = FlowLayoutBotones
            BotonArriba.Dock = DockStyle.Left
            BotonArriba.Font = New System.Drawing.Font("Comic Sans MS", 12.0!)
            menuboton = New ContextMenuStrip
            menuboton.Items.Add("Cerrar formulario")
            BotonArriba.ContextMenuStrip = menuboton
            menuboton.Name = nForm.Name
            FlowLayoutBotones.Controls.Add(BotonArriba)
            AddHandler menuboton.Click, AddressOf nForm.Close
            AddHandler BotonArriba.Click, AddressOf nForm.BringToFront
            AddHandler menuboton.Click, AddressOf cierrame
            ' Restores the normal cursor once the page and its caption button are in place.
            Me.Cursor = Cursors.Default
        End If
    End Sub

End Class
