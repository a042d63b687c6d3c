' Opens the program's screens inside the main window from its menu items, each screen hosted as a
' child form in PanelContenedor rather than as a separate window. Every handler follows the same
' order: it refuses a second copy through VerFormAbierto, embeds and shows the new form, then adds
' a tab-like button to FlowLayoutBotones that brings that form back to the front. Each button also
' gets a context strip with a "Cerrar formulario" entry, and cierrame is attached to that strip's
' Click event. The shared fields NomForm, BotonArriba and menuboton are reassigned on every open
' and hold only the most recently created button and strip, so later code cannot use them to reach
' earlier screens.
Imports System.Data.OleDb
Partial Public Class Principal
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens FacturaManualRect and its button. The sibling handlers below repeat this sequence step
    ''' for step and differ only in the form type and the name string, so a change to one usually
    ''' has to be copied to all of them.
    ''' </summary>
    Private Sub FACTURToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FACTURToolStripMenuItem.Click

        ' The instance is constructed before the duplicate check runs, so its constructor runs
        ' even when the click is then refused; it is only parented and shown once the check
        ' passes.
        Dim formu As New FacturaManualRect

        ' The string passed here is the same text later given to the button's Name. Keep both
        ' equal to the form's type name when adding or renaming a screen.
        If VerFormAbierto("FacturaManualRect") Then
            MsgBox("Ya esta abierto este formulario", MsgBoxStyle.Information)
            Exit Sub
        End If

        ' The wait cursor is set only after the guard, so the early Exit Sub above never leaves
        ' the main window showing it.
        Me.Cursor = Cursors.WaitCursor

        ' A form that is still top-level cannot be added to another control's Controls collection;
        ' WinForms raises an error if this line runs after the Add.
        formu.TopLevel = False
        ' Docking to fill with no border makes the child cover the whole panel, so whichever
        ' embedded form is frontmost in z-order is the one the user sees.
        formu.Dock = DockStyle.Fill
        formu.FormBorderStyle = FormBorderStyle.None
        ' The form becomes a child of PanelContenedor here, and Show must follow because an added
        ' form stays hidden until it is shown.
        PanelContenedor.Controls.Add(formu)
        formu.Show()
        ' Several docked forms can overlap in the panel, and this puts the newest one on top of
        ' any already open.
        formu.BringToFront()

        ' The caption is read through the VB default instance of the type, not from the local
        ' formu, so it is the designer-set title that ends up on the button.
        NomForm = FacturaManualRect.Text
        'Prepara aspecto botones
        BotonArriba = New Button
        ' AutoSize lets the button widen to fit captions of different lengths in the larger font
        ' set below.
        BotonArriba.AutoSize = True
        BotonArriba.Text = NomForm
        BotonArriba.Name = "FacturaManualRect"
        ' Setting Parent already places the button in FlowLayoutBotones, so the later Controls.Add
        ' finds it already present there.
        BotonArriba.Parent = FlowLayoutBotones
        BotonArriba.Dock = DockStyle.Left
        BotonArriba.Font = New Font("Comic Sans MS", 12)
        '--------------------------------------------------------------
        ' CONTEXT MENU Cerrar formulario *CORRECTO
        menuboton = New ContextMenuStrip
        ' Only this one item is added. cierrame is attached below to the strip's own Click event,
        ' not to this item's Click.
        menuboton.Items.Add("Cerrar formulario")
        BotonArriba.ContextMenuStrip = menuboton
        ' Tags the strip with the form's Name, so the strip object itself records which screen it
        ' belongs to when it is raised as the sender of Click.
        menuboton.Name = formu.Name

        ' The Click lambda added next captures this call's local formu, not the shared field.
        ' Example: open Blog, then ControlAcceso. BotonArriba now points at the ControlAcceso
        ' button, yet the Blog button still brings Blog forward because its lambda kept its own
        ' formu.
        FlowLayoutBotones.Controls.Add(BotonArriba)
        '-----------------------------------

        AddHandler BotonArriba.Click, Sub() BotonArriba_Click(formu)
        ' AddHandler is evaluated now, so the handler binds to the strip just created; reassigning
        ' menuboton on a later open does not move it.
        AddHandler menuboton.Click, AddressOf cierrame

        ' Restores the normal cursor once the form and its button are both in place.
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Opens AñadirMenus with the same embed-and-button sequence. Its guard and button Name both
    ''' use the text "AñadirMenus", including the ñ, so a rename has to keep the exact spelling in
    ''' both places.
    ''' </summary>
    Private Sub MenusToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MenusToolStripMenuItem.Click

        Dim formu As New AñadirMenus

        ' Guard against a second AñadirMenus; on refusal the user only sees the information box
        ' and nothing is added to either container.
        If VerFormAbierto("AñadirMenus") Then
            MsgBox("Ya esta abierto este formulario", MsgBoxStyle.Information)
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor

        formu.TopLevel = False
        formu.Dock = DockStyle.Fill
        formu.FormBorderStyle = FormBorderStyle.None
        PanelContenedor.Controls.Add(formu)
        formu.Show()
        formu.BringToFront()

        NomForm = AñadirMenus.Text
        'Prepara aspecto botones
        BotonArriba = New Button
        BotonArriba.AutoSize = True
        BotonArriba.Text = NomForm
        BotonArriba.Name = "AñadirMenus"
        BotonArriba.Parent = FlowLayoutBotones
        BotonArriba.Dock = DockStyle.Left
        BotonArriba.Font = New Font("Comic Sans MS", 12)
        '--------------------------------------------------------------
        ' CONTEXT MENU Cerrar formulario *CORRECTO
        menuboton = New ContextMenuStrip
        menuboton.Items.Add("Cerrar formulario")
        BotonArriba.ContextMenuStrip = menuboton
        menuboton.Name = formu.Name

        FlowLayoutBotones.Controls.Add(BotonArriba)
        '-----------------------------------

        AddHandler BotonArriba.Click, Sub() BotonArriba_Click(formu)
        AddHandler menuboton.Click, AddressOf cierrame

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Opens ControlAcceso in the panel and adds its button. The sequence and the shared fields are
    ''' the same as for the invoice screen above.
    ''' </summary>
    Private Sub AccesoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AccesoToolStripMenuItem.Click

        Dim formu As New ControlAcceso

        If VerFormAbierto("ControlAcceso") Then
            MsgBox("Ya esta abierto este formulario", MsgBoxStyle.Information)
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor

        formu.TopLevel = False
        formu.Dock = DockStyle.Fill
        formu.FormBorderStyle = FormBorderStyle.None
        PanelContenedor.Controls.Add(formu)
        formu.Show()
        formu.BringToFront()

        ' As in the other handlers, the caption comes from the ControlAcceso default instance, so
        ' a title changed at run time on formu would not appear on the button.
        NomForm = ControlAcceso.Text
        'Prepara aspecto botones
        BotonArriba = New Button
        BotonArriba.AutoSize = True
        BotonArriba.Text = NomForm
        BotonArriba.Name = "ControlAcceso"
        BotonArriba.Parent = FlowLayoutBotones
        BotonArriba.Dock = DockStyle.Left
        BotonArriba.Font = New Font("Comic Sans MS", 12)
        '--------------------------------------------------------------
        ' CONTEXT MENU Cerrar formulario *CORRECTO
        menuboton = New ContextMenuStrip
        menuboton.Items.Add("Cerrar formulario")
        BotonArriba.ContextMenuStrip = menuboton
        menuboton.Name = formu.Name

        FlowLayoutBotones.Controls.Add(BotonArriba)
        '-----------------------------------

        AddHandler BotonArriba.Click, Sub() BotonArriba_Click(formu)
        AddHandler menuboton.Click, AddressOf cierrame

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Opens ControlAlbaranes the same way. A second click while it is open shows the message and
    ''' leaves the panel and button bar unchanged.
    ''' </summary>
    Private Sub ControlAlbaranesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ControlAlbaranesToolStripMenuItem.Click

        Dim formu As New ControlAlbaranes

        If VerFormAbierto("ControlAlbaranes") Then
            MsgBox("Ya esta abierto este formulario", MsgBoxStyle.Information)
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor

        formu.TopLevel = False
        formu.Dock = DockStyle.Fill
        formu.FormBorderStyle = FormBorderStyle.None
        PanelContenedor.Controls.Add(formu)
        formu.Show()
        formu.BringToFront()

        NomForm = ControlAlbaranes.Text
        'Prepara aspecto botones
        BotonArriba = New Button
        BotonArriba.AutoSize = True
        BotonArriba.Text = NomForm
        BotonArriba.Name = "ControlAlbaranes"
        BotonArriba.Parent = FlowLayoutBotones
        BotonArriba.Dock = DockStyle.Left
        BotonArriba.Font = New Font("Comic Sans MS", 12)
        '--------------------------------------------------------------
        ' CONTEXT MENU Cerrar formulario *CORRECTO
        menuboton = New ContextMenuStrip
        menuboton.Items.Add("Cerrar formulario")
        BotonArriba.ContextMenuStrip = menuboton
        ' The strip's Name comes from formu.Name, while the button's Name above is a literal; they
        ' agree only while the form's Name matches its type name.
        menuboton.Name = formu.Name

        FlowLayoutBotones.Controls.Add(BotonArriba)
        '-----------------------------------

        AddHandler BotonArriba.Click, Sub() BotonArriba_Click(formu)
        AddHandler menuboton.Click, AddressOf cierrame

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Opens ContrlMenus. MenusToolStripMenuItem1_Click further down opens the same form with the
    ''' same guard string, so either entry point finds and refuses an instance opened by the other.
    ''' </summary>
    Private Sub MenúsToolStripMenuItem_Click(sender As Object, e As EventArgs)

        Dim formu As New ContrlMenus

        ' The spelling "ContrlMenus" must match the form type and the duplicate handler below for
        ' the shared guard to work.
        If VerFormAbierto("ContrlMenus") Then
            MsgBox("Ya esta abierto este formulario", MsgBoxStyle.Information)
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor

        formu.TopLevel = False
        formu.Dock = DockStyle.Fill
        formu.FormBorderStyle = FormBorderStyle.None
        PanelContenedor.Controls.Add(formu)
        formu.Show()
        formu.BringToFront()

        NomForm = ContrlMenus.Text
        'Prepara aspecto botones
        BotonArriba = New Button
        BotonArriba.AutoSize = True
        BotonArriba.Text = NomForm
        BotonArriba.Name = "ContrlMenus"
        BotonArriba.Parent = FlowLayoutBotones
        BotonArriba.Dock = DockStyle.Left
        BotonArriba.Font = New Font("Comic Sans MS", 12)
        '--------------------------------------------------------------
        ' CONTEXT MENU Cerrar formulario *CORRECTO
        menuboton = New ContextMenuStrip
        menuboton.Items.Add("Cerrar formulario")
        BotonArriba.ContextMenuStrip = menuboton
        menuboton.Name = formu.Name

        FlowLayoutBotones.Controls.Add(BotonArriba)
        '-----------------------------------

        AddHandler BotonArriba.Click, Sub() BotonArriba_Click(formu)
        AddHandler menuboton.Click, AddressOf cierrame

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Opens CuadranteOcupacion from the first of two menu items that lead to this screen. Both use
    ''' the guard string "CuadranteOcupacion", so only one copy can be embedded at a time.
    ''' </summary>
    Private Sub CuadranteOcupaciónToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles CuadranteOcupaciónToolStripMenuItem1.Click

        Dim formu As New CuadranteOcupacion

        If VerFormAbierto("CuadranteOcupacion") Then
            MsgBox("Ya esta abierto este formulario", MsgBoxStyle.Information)
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor

        formu.TopLevel = False
        formu.Dock = DockStyle.Fill
        formu.FormBorderStyle = FormBorderStyle.None
        PanelContenedor.Controls.Add(formu)
        formu.Show()
        formu.BringToFront()

        ' The button caption is the designer title of CuadranteOcupacion read through its default
        ' instance.
        NomForm = CuadranteOcupacion.Text
        'Prepara aspecto botones
        BotonArriba = New Button
        BotonArriba.AutoSize = True
        BotonArriba.Text = NomForm
        BotonArriba.Name = "CuadranteOcupacion"
        BotonArriba.Parent = FlowLayoutBotones
        BotonArriba.Dock = DockStyle.Left
        BotonArriba.Font = New Font("Comic Sans MS", 12)
        '--------------------------------------------------------------
        ' CONTEXT MENU Cerrar formulario *CORRECTO
        menuboton = New ContextMenuStrip
        menuboton.Items.Add("Cerrar formulario")
        BotonArriba.ContextMenuStrip = menuboton
        menuboton.Name = formu.Name

        FlowLayoutBotones.Controls.Add(BotonArriba)
        '-----------------------------------

        AddHandler BotonArriba.Click, Sub() BotonArriba_Click(formu)
        AddHandler menuboton.Click, AddressOf cierrame

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Opens ControlPrevision inside the panel with its own button and close strip. It follows the
    ''' same order as every other handler: guard, cursor, embed, button, handlers, cursor.
    ''' </summary>
    Private Sub PrevisiónComedorToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles PrevisiónComedorToolStripMenuItem1.Click

        Dim formu As New ControlPrevision

        If VerFormAbierto("ControlPrevision") Then
            MsgBox("Ya esta abierto este formulario", MsgBoxStyle.Information)
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor

        formu.TopLevel = False
        formu.Dock = DockStyle.Fill
        formu.FormBorderStyle = FormBorderStyle.None
        PanelContenedor.Controls.Add(formu)
        formu.Show()
        formu.BringToFront()

        ' NomForm is overwritten here and holds only the caption of the most recently opened
        ' screen.
        NomForm = ControlPrevision.Text
        'Prepara aspecto botones
        BotonArriba = New Button
        BotonArriba.AutoSize = True
        BotonArriba.Text = NomForm
        BotonArriba.Name = "ControlPrevision"
        BotonArriba.Parent = FlowLayoutBotones
        BotonArriba.Dock = DockStyle.Left
        BotonArriba.Font = New Font("Comic Sans MS", 12)
        '--------------------------------------------------------------
        ' CONTEXT MENU Cerrar formulario *CORRECTO
        menuboton = New ContextMenuStrip
        menuboton.Items.Add("Cerrar formulario")
        BotonArriba.ContextMenuStrip = menuboton
        menuboton.Name = formu.Name

        FlowLayoutBotones.Controls.Add(BotonArriba)
        '-----------------------------------

        AddHandler BotonArriba.Click, Sub() BotonArriba_Click(formu)
        AddHandler menuboton.Click, AddressOf cierrame

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Second menu entry for CuadranteOcupacion. It repeats the first handler line for line, so
    ''' both must be kept in step when the screen's setup changes.
    ''' </summary>
    Private Sub CuadranteOcupaciónToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles CuadranteOcupaciónToolStripMenuItem2.Click

        Dim formu As New CuadranteOcupacion

        ' Because the guard text matches the other CuadranteOcupacion handler, opening from one
        ' menu and then the other brings up the information box instead of a second copy.
        If VerFormAbierto("CuadranteOcupacion") Then
            MsgBox("Ya esta abierto este formulario", MsgBoxStyle.Information)
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor

        formu.TopLevel = False
        formu.Dock = DockStyle.Fill
        formu.FormBorderStyle = FormBorderStyle.None
        PanelContenedor.Controls.Add(formu)
        formu.Show()
        formu.BringToFront()

        NomForm = CuadranteOcupacion.Text
        'Prepara aspecto botones
        BotonArriba = New Button
        BotonArriba.AutoSize = True
        BotonArriba.Text = NomForm
        BotonArriba.Name = "CuadranteOcupacion"
        BotonArriba.Parent = FlowLayoutBotones
        BotonArriba.Dock = DockStyle.Left
        BotonArriba.Font = New Font("Comic Sans MS", 12)
        '--------------------------------------------------------------
        ' CONTEXT MENU Cerrar formulario *CORRECTO
        menuboton = New ContextMenuStrip
        menuboton.Items.Add("Cerrar formulario")
        BotonArriba.ContextMenuStrip = menuboton
        menuboton.Name = formu.Name

        FlowLayoutBotones.Controls.Add(BotonArriba)
        '-----------------------------------

        AddHandler BotonArriba.Click, Sub() BotonArriba_Click(formu)
        AddHandler menuboton.Click, AddressOf cierrame

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Opens BloquearWebvb. HabitacionesToolStripMenuItem1_Click_1 below opens the same type with
    ''' the same guard string, so the two entry points share one instance.
    ''' </summary>
    Private Sub CambiarPreciosHabitacionesToolStripMenuItem_Click(sender As Object, e As EventArgs)

        Dim formu As New BloquearWebvb

        If VerFormAbierto("BloquearWebvb") Then
            MsgBox("Ya esta abierto este formulario", MsgBoxStyle.Information)
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor

        formu.TopLevel = False
        formu.Dock = DockStyle.Fill
        formu.FormBorderStyle = FormBorderStyle.None
        PanelContenedor.Controls.Add(formu)
        formu.Show()
        formu.BringToFront()

        ' The caption is taken from the BloquearWebvb default instance rather than from the new
        ' formu.
        NomForm = BloquearWebvb.Text
        'Prepara aspecto botones
        BotonArriba = New Button
        BotonArriba.AutoSize = True
        BotonArriba.Text = NomForm
        BotonArriba.Name = "BloquearWebvb"
        BotonArriba.Parent = FlowLayoutBotones
        BotonArriba.Dock = DockStyle.Left
        BotonArriba.Font = New Font("Comic Sans MS", 12)
        '--------------------------------------------------------------
        ' CONTEXT MENU Cerrar formulario *CORRECTO
        menuboton = New ContextMenuStrip
        menuboton.Items.Add("Cerrar formulario")
        BotonArriba.ContextMenuStrip = menuboton
        menuboton.Name = formu.Name

        FlowLayoutBotones.Controls.Add(BotonArriba)
        '-----------------------------------

        AddHandler BotonArriba.Click, Sub() BotonArriba_Click(formu)
        AddHandler menuboton.Click, AddressOf cierrame

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Opens ConfigHabitaciones embedded in the panel, with a button to bring it forward and a
    ''' strip holding the close entry.
    ''' </summary>
    Private Sub HabitacionesToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles HabitacionesToolStripMenuItem2.Click

        Dim formu As New ConfigHabitaciones

        If VerFormAbierto("ConfigHabitaciones") Then
            MsgBox("Ya esta abierto este formulario", MsgBoxStyle.Information)
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor

        formu.TopLevel = False
        formu.Dock = DockStyle.Fill
        formu.FormBorderStyle = FormBorderStyle.None
        PanelContenedor.Controls.Add(formu)
        formu.Show()
        formu.BringToFront()

        ' As elsewhere, the caption is read from the type's default instance, not from the
        ' instance just shown.
        NomForm = ConfigHabitaciones.Text
        'Prepara aspecto botones
        BotonArriba = New Button
        BotonArriba.AutoSize = True
        BotonArriba.Text = NomForm
        BotonArriba.Name = "ConfigHabitaciones"
        BotonArriba.Parent = FlowLayoutBotones
        BotonArriba.Dock = DockStyle.Left
        BotonArriba.Font = New Font("Comic Sans MS", 12)
        '--------------------------------------------------------------
        ' CONTEXT MENU Cerrar formulario *CORRECTO
        menuboton = New ContextMenuStrip
        menuboton.Items.Add("Cerrar formulario")
        BotonArriba.ContextMenuStrip = menuboton
        menuboton.Name = formu.Name

        FlowLayoutBotones.Controls.Add(BotonArriba)
        '-----------------------------------

        AddHandler BotonArriba.Click, Sub() BotonArriba_Click(formu)
        AddHandler menuboton.Click, AddressOf cierrame

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Second entry point for ContrlMenus, wired by its Handles clause. It shares the guard string
    ''' with MenúsToolStripMenuItem_Click above.
    ''' </summary>
    Private Sub MenusToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles MenusToolStripMenuItem1.Click

        Dim formu As New ContrlMenus

        ' If ContrlMenus was already opened from the other menu entry, this check stops before any
        ' embedding or button work.
        If VerFormAbierto("ContrlMenus") Then
            MsgBox("Ya esta abierto este formulario", MsgBoxStyle.Information)
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor

        formu.TopLevel = False
        formu.Dock = DockStyle.Fill
        formu.FormBorderStyle = FormBorderStyle.None
        PanelContenedor.Controls.Add(formu)
        formu.Show()
        formu.BringToFront()

        NomForm = ContrlMenus.Text
        'Prepara aspecto botones
        BotonArriba = New Button
        BotonArriba.AutoSize = True
        BotonArriba.Text = NomForm
        BotonArriba.Name = "ContrlMenus"
        BotonArriba.Parent = FlowLayoutBotones
        BotonArriba.Dock = DockStyle.Left
        BotonArriba.Font = New Font("Comic Sans MS", 12)
        '--------------------------------------------------------------
        ' CONTEXT MENU Cerrar formulario *CORRECTO
        menuboton = New ContextMenuStrip
        menuboton.Items.Add("Cerrar formulario")
        BotonArriba.ContextMenuStrip = menuboton
        menuboton.Name = formu.Name

        FlowLayoutBotones.Controls.Add(BotonArriba)
        '-----------------------------------

        AddHandler BotonArriba.Click, Sub() BotonArriba_Click(formu)
        AddHandler menuboton.Click, AddressOf cierrame

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Opens ControlEmpleados from the users menu item. The form type and the guard string both say
    ''' ControlEmpleados, and it is embedded with the same steps.
    ''' </summary>
    Private Sub UsuariosToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles UsuariosToolStripMenuItem1.Click

        Dim formu As New ControlEmpleados

        If VerFormAbierto("ControlEmpleados") Then
            MsgBox("Ya esta abierto este formulario", MsgBoxStyle.Information)
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor

        formu.TopLevel = False
        formu.Dock = DockStyle.Fill
        formu.FormBorderStyle = FormBorderStyle.None
        PanelContenedor.Controls.Add(formu)
        formu.Show()
        formu.BringToFront()

        NomForm = ControlEmpleados.Text
        'Prepara aspecto botones
        BotonArriba = New Button
        BotonArriba.AutoSize = True
        BotonArriba.Text = NomForm
        ' The button's Name matches the guard string, which keeps the button bar's names in line
        ' with the form names used for the duplicate check.
        BotonArriba.Name = "ControlEmpleados"
        BotonArriba.Parent = FlowLayoutBotones
        BotonArriba.Dock = DockStyle.Left
        BotonArriba.Font = New Font("Comic Sans MS", 12)
        '--------------------------------------------------------------
        ' CONTEXT MENU Cerrar formulario *CORRECTO
        menuboton = New ContextMenuStrip
        menuboton.Items.Add("Cerrar formulario")
        BotonArriba.ContextMenuStrip = menuboton
        menuboton.Name = formu.Name

        FlowLayoutBotones.Controls.Add(BotonArriba)
        '-----------------------------------

        AddHandler BotonArriba.Click, Sub() BotonArriba_Click(formu)
        AddHandler menuboton.Click, AddressOf cierrame

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Opens BloquearPagWeb. Despite the similar name, this is a different type and guard string
    ''' from BloquearWebvb, so both screens can be open at once, each with its own button.
    ''' </summary>
    Private Sub BolqueoWebToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BolqueoWebToolStripMenuItem.Click

        Dim formu As New BloquearPagWeb

        ' Guard specific to BloquearPagWeb; an open BloquearWebvb does not block this handler.
        If VerFormAbierto("BloquearPagWeb") Then
            MsgBox("Ya esta abierto este formulario", MsgBoxStyle.Information)
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor

        formu.TopLevel = False
        formu.Dock = DockStyle.Fill
        formu.FormBorderStyle = FormBorderStyle.None
        PanelContenedor.Controls.Add(formu)
        formu.Show()
        formu.BringToFront()

        NomForm = BloquearPagWeb.Text
        'Prepara aspecto botones
        BotonArriba = New Button
        BotonArriba.AutoSize = True
        BotonArriba.Text = NomForm
        BotonArriba.Name = "BloquearPagWeb"
        BotonArriba.Parent = FlowLayoutBotones
        BotonArriba.Dock = DockStyle.Left
        BotonArriba.Font = New Font("Comic Sans MS", 12)
        '--------------------------------------------------------------
        ' CONTEXT MENU Cerrar formulario *CORRECTO
        menuboton = New ContextMenuStrip
        menuboton.Items.Add("Cerrar formulario")
        BotonArriba.ContextMenuStrip = menuboton
        menuboton.Name = formu.Name

        FlowLayoutBotones.Controls.Add(BotonArriba)
        '-----------------------------------

        AddHandler BotonArriba.Click, Sub() BotonArriba_Click(formu)
        AddHandler menuboton.Click, AddressOf cierrame

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Opens the Blog screen in the panel and adds its button. The guard string, the button Name
    ''' and the type are all "Blog".
    ''' </summary>
    Private Sub BlogToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BlogToolStripMenuItem.Click

        Dim formu As New Blog

        If VerFormAbierto("Blog") Then
            MsgBox("Ya esta abierto este formulario", MsgBoxStyle.Information)
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor

        formu.TopLevel = False
        formu.Dock = DockStyle.Fill
        formu.FormBorderStyle = FormBorderStyle.None
        PanelContenedor.Controls.Add(formu)
        formu.Show()
        formu.BringToFront()

        ' The caption is read from the Blog default instance for the button text.
        NomForm = Blog.Text
        'Prepara aspecto botones
        BotonArriba = New Button
        BotonArriba.AutoSize = True
        BotonArriba.Text = NomForm
        BotonArriba.Name = "Blog"
        BotonArriba.Parent = FlowLayoutBotones
        BotonArriba.Dock = DockStyle.Left
        BotonArriba.Font = New Font("Comic Sans MS", 12)
        '--------------------------------------------------------------
        ' CONTEXT MENU Cerrar formulario *CORRECTO
        menuboton = New ContextMenuStrip
        menuboton.Items.Add("Cerrar formulario")
        BotonArriba.ContextMenuStrip = menuboton
        menuboton.Name = formu.Name

        FlowLayoutBotones.Controls.Add(BotonArriba)
        '-----------------------------------

        AddHandler BotonArriba.Click, Sub() BotonArriba_Click(formu)
        AddHandler menuboton.Click, AddressOf cierrame

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Second handler for BloquearWebvb, matching the earlier one step for step. The shared guard
    ''' string limits the two entry points to a single embedded copy.
    ''' </summary>
    Private Sub HabitacionesToolStripMenuItem1_Click_1(sender As Object, e As EventArgs) Handles HabitacionesToolStripMenuItem1.Click

        Dim formu As New BloquearWebvb

        ' If BloquearWebvb was already opened through the other handler, this returns after the
        ' message without touching the panel or the button bar.
        If VerFormAbierto("BloquearWebvb") Then
            MsgBox("Ya esta abierto este formulario", MsgBoxStyle.Information)
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor

        formu.TopLevel = False
        formu.Dock = DockStyle.Fill
        formu.FormBorderStyle = FormBorderStyle.None
        PanelContenedor.Controls.Add(formu)
        formu.Show()
        formu.BringToFront()

        NomForm = BloquearWebvb.Text
        'Prepara aspecto botones
        BotonArriba = New Button
        BotonArriba.AutoSize = True
        BotonArriba.Text = NomForm
        BotonArriba.Name = "BloquearWebvb"
        BotonArriba.Parent = FlowLayoutBotones
        BotonArriba.Dock = DockStyle.Left
        BotonArriba.Font = New Font("Comic Sans MS", 12)
        '--------------------------------------------------------------
        ' CONTEXT MENU Cerrar formulario *CORRECTO
        menuboton = New ContextMenuStrip
        menuboton.Items.Add("Cerrar formulario")
        BotonArriba.ContextMenuStrip = menuboton
        menuboton.Name = formu.Name

        FlowLayoutBotones.Controls.Add(BotonArriba)
        '-----------------------------------

        AddHandler BotonArriba.Click, Sub() BotonArriba_Click(formu)
        AddHandler menuboton.Click, AddressOf cierrame

        Me.Cursor = Cursors.Default
    End Sub

    ' Pulsar el botón de arriba trae su formulario al frente del panel.
    Private Sub BotonArriba_Click(formu As Form)
        ' The form passed in is the one captured when its button was created. Bringing it forward
        ' within PanelContenedor makes it visible over the other docked forms without reloading
        ' it.
        formu.BringToFront()
    End Sub
End Class
