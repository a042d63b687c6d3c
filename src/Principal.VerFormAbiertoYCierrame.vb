Partial Public Class Principal
    Inherits System.Windows.Forms.Form

    'PARA SABER QUE FORMULARIOS ESTAN ABIERTOS.....MUY UTIL PARA OPTIMIZAR EL USO DE MEMORIA
    Function VerFormAbierto(ByVal vsNombre As String) As Boolean
        ' SingleOrDefault throws InvalidOperationException if two open forms share this Name. If
        ' none matches, it gives Nothing and the function returns False.
        Dim MiForm As Form = Application.OpenForms().OfType(Of Form).Where(Function(fn) fn.Name = vsNombre).SingleOrDefault()
        If MiForm Is Nothing Then
            'no esta abierto
            Return False
        Else
            'Ya esta cargado
            Return True
        End If
    End Function

    Private Sub HabitacionesToolStripMenuItem1_Click(sender As Object, e As EventArgs)

        Dim NuevoForm = New ConfigHabitaciones

        If VerFormAbierto("ConfigHabitaciones") = True Then
            MsgBox("Ya esta abierto este formulario", MsgBoxStyle.Information)

        Else

            ' The form is made a child (TopLevel False) before Controls.Add, because a top-level
            ' form cannot be added to another control's Controls collection.
            Cursor = Cursors.WaitCursor
            'Vamos a cargar el Formulario en el PanelMenu
            NuevoForm.TopLevel = False
            NuevoForm.Dock = DockStyle.Fill
            NuevoForm.FormBorderStyle = FormBorderStyle.None
            PanelContenedor.Controls.Add(NuevoForm)
            NuevoForm.Show()
            ' Every screen docks Fill in the same panel, so BringToFront decides which one is
            ' seen.
            NuevoForm.BringToFront()
            'Vamos a poner el botonera con submenu.....
            'Botonera
            NomForm = ConfigHabitaciones.Text
            BotonArriba = New Button
            BotonArriba.AutoSize = True
            BotonArriba.Text = NomForm
            ' This Name must equal NuevoForm.Name, which is copied to the menu below, because
            ' cierrame finds the button by comparing the two.
            BotonArriba.Name = "ConfigHabitaciones"
            BotonArriba.Parent = FlowLayoutBotones
            BotonArriba.Dock = DockStyle.Left
            BotonArriba.Font = New Font("Comic Sans MS", 12)
            'ponemos aquí menus contextuales porque depende del boton que hemos hecho......
            menuboton = New ContextMenuStrip
            menuboton.Items.Add("Cerrar formulario")
            BotonArriba.ContextMenuStrip = menuboton
            menuboton.Name = NuevoForm.Name
            Dim comprueba As String = BotonArriba.ContextMenuStrip.Name
            FlowLayoutBotones.Controls.Add(BotonArriba)
            AddHandler menuboton.Click, AddressOf NuevoForm.CierraTabla
            AddHandler BotonArriba.Click, AddressOf NuevoForm.PonMenuContextual2
            AddHandler menuboton.MouseClick, AddressOf cierrame
            Cursor = Cursors.Default
        End If
    End Sub
    ''' <summary>
    ''' The sender must be a ContextMenuStrip, or DirectCast throws InvalidCastException. Only the
    ''' first button whose Name matches is removed. The form itself is not closed here.
    ''' </summary>
    Sub cierrame(ByVal sender As Object, ByVal e As EventArgs)
        Dim menucito As ContextMenuStrip = DirectCast(sender, ContextMenuStrip)
        ' The loop variable is typed Button, so every control in the bar has to be a Button or the
        ' cast fails while iterating.
        For Each ctr As Button In FlowLayoutBotones.Controls
            If TypeOf ctr Is Button Then
                If ctr.Name = menucito.Name Then
                    FlowLayoutBotones.Controls.Remove(ctr)
                    ' Leave right after Remove, because changing the collection while For Each
                    ' walks it breaks the enumeration.
                    Exit For
                End If
            End If
        Next
    End Sub

    Private Sub NuevaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NuevaToolStripMenuItem.Click
        Dim NuevoForm = New Panta1Habitaciones
        If VerFormAbierto("Panta1Habitaciones") = True Then
            MsgBox("Ya esta abierto este formulario", MsgBoxStyle.Information)
        Else
            Cursor = Cursors.WaitCursor
            'Vamos a cargar el Formulario en el PanelMenu
            NuevoForm.TopLevel = False
            NuevoForm.Dock = DockStyle.Fill
            NuevoForm.FormBorderStyle = FormBorderStyle.None
            PanelContenedor.Controls.Add(NuevoForm)
            NuevoForm.Show()
            NuevoForm.BringToFront()
            'Vamos a poner el botonera con submenu.....

            'Botonera
            NomForm = NuevoForm.Text
            BotonArriba = New Button
            BotonArriba.AutoSize = True
            BotonArriba.Text = NomForm
            BotonArriba.Name = "Panta1Habitaciones"
            BotonArriba.Parent = FlowLayoutBotones
            BotonArriba.Dock = DockStyle.Left
            BotonArriba.Font = New Font("Comic Sans MS", 12)
            'ponemos aquí menus contextuales porque depende del boton que hemos hecho......
            menuboton = New ContextMenuStrip
            menuboton.Items.Add("Cerrar formulario")
            BotonArriba.ContextMenuStrip = menuboton
            ' As above, this must equal the button Name "Panta1Habitaciones" for cierrame to
            ' find the button.
            menuboton.Name = NuevoForm.Name
            FlowLayoutBotones.Controls.Add(BotonArriba)
            AddHandler menuboton.Click, AddressOf NuevoForm.Close
            AddHandler BotonArriba.Click, AddressOf NuevoForm.BringToFront
            AddHandler menuboton.Click, AddressOf cierrame
            Cursor = Cursors.Default
        End If
    End Sub

End Class
