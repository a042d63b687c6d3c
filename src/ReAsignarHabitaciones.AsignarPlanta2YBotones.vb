' Handles clicks on room check boxes and room buttons in the reassignment form. Ticking a box
' looks the room up in the shared room array and adds one row for it to the DataTable behind
' DataGridViewrhhabitas, unless the room is already there, then turns the room's button red.
' Unticking deletes the room's rows and turns the button lime green. Both paths then recount
' guests over the grid and colour LabelresPAXrest red when its total is above LabelresPAX. The
' room number passes through LasVariables.VerHabitaNum, which the button handlers also set before
' opening VerHabitacion as a modal dialog.
Imports System.Data.OleDb
Imports System.Runtime.InteropServices
Imports SelbeVel.ModuloFunciones


Partial Public Class ReAsignarHabitaciones
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Takes the room number from the name of the check box that was clicked. It then either adds
    ''' the room to the summary grid and marks its button red, or removes it and marks its button
    ''' lime green. Either way it ends with a guest recount and stores the room in ultimahabitacion.
    ''' </summary>
    Private Sub CheckBoxPlanta2_Click(sender As Object, e As EventArgs)
        'La checkbox una vez chequeada sumas los PAX 
        'de la habitación al campo resumen y cuentas las habitaciones para añadir una fila y el precio habitación al campo res precio


        LasVariables.VerHabitaNum = Mid(sender.name, 10, 3)


        ' A check box raises Click after it has toggled, so Checked already holds the new state.
        If sender.checked = True Then
            'resasigna1
            'Busco el precio de la habitación en programación para colocarlo en el datatable
            Dim preciohabitacion As Decimal = Decimal.Zero
            Dim capacidadhab As Integer = 0
            Dim compartidahab As String = "N"
            ' Column 1 of each array row holds the room number. The first match supplies the price
            ' (column 14), the capacity (column 20) and column 23. With no match in the first
            ' cuantashabitaciones rows, the zero price, zero capacity and "N" set above are kept.
            For i As Object = 0 To cuantashabitaciones - 1
                If LasVariables.VerHabitaNum = LasVariables.miArrayHabitaciones(i, 1) Then
                    preciohabitacion = LasVariables.miArrayHabitaciones(i, 14)
                    capacidadhab = LasVariables.miArrayHabitaciones(i, 20)
                    compartidahab = LasVariables.miArrayHabitaciones(i, 23)
                    ' Exit For means that a room listed twice in the array takes the values of its
                    ' first entry.
                    Exit For
                End If
            Next

            ' The grid is bound to this DataTable, so a row added here shows up in the grid and a
            ' row deleted below disappears from it. Columns 4, 5, 6 and 8 are not set and keep
            ' whatever a new row of the table holds by default.
            Dim DT55 As DataTable = Me.DataGridViewrhhabitas.DataSource
            Dim myrow1a As DataRow = DT55.NewRow()
            ' The row carries LasVariables.rridreserva, the room number, the price and the
            ' capacity. The other columns that are set get "0", except column 15, which is left
            ' empty.
            myrow1a(0) = LasVariables.rridreserva
            myrow1a(1) = LasVariables.VerHabitaNum
            myrow1a(2) = "0"
            myrow1a(3) = preciohabitacion
            myrow1a(7) = capacidadhab
            myrow1a(9) = "0"
            myrow1a(10) = "0"
            myrow1a(11) = "0"
            myrow1a(12) = "0"
            myrow1a(13) = "0"
            myrow1a(14) = "0"
            myrow1a(15) = ""

            ' Counts the grid rows that already hold this room, so a second tick on the same room
            ' cannot add a duplicate. The row is added only when the count is zero.
            Dim myrowsrh As Integer = 0
            For Each eachRow2 As DataGridViewRow In DataGridViewrhhabitas.Rows
                'TEXTO EN EL RESUMEN NUMERO DE HABITACION
                'Comprobamos que el numhabit que viene como parámetro no lo tenga ya guardado

                If eachRow2.Cells("DRESHABITACION").Value = LasVariables.VerHabitaNum Then
                    myrowsrh += 1
                End If
            Next
            If myrowsrh = 0 Then
                'recuento de PAX de las habitaciones elegidas para colocar en el resumen de PAX
                If DataGridViewrhhabitas.Rows.Count = 0 Then
                    LabelresPAXrest.Text = 0
                Else
                    Dim sumapax As Integer = 0
                    For Each Row As DataGridViewRow In DataGridViewrhhabitas.Rows
                        sumapax = sumapax + Row.Cells("drespaxreal").Value + Row.Cells("DRESSUPLETORIA").Value
                    Next
                    LabelresPAXrest.Text = sumapax
                End If
                If LabelresPAXrest.Text < "0" Then
                    LabelresPAXrest.BackColor = Color.Red
                Else
                    LabelresPAXrest.BackColor = Color.LightGray
                End If
                DT55.Rows.Add(myrow1a)
            End If
            '****************
            For Each ctl As Control In Panel2arriba1.Controls
                ' Panels are searched in a fixed order, first for "Buttonh" plus the room number
                ' and then, in the four boat panels, for "ButtonB" plus the number. The first
                ' button found turns red and the search ends. If nothing matches, control falls
                ' through to the recount.
                If ctl.Name = ("Buttonh" & LasVariables.VerHabitaNum) Then
                    Dim btn As Button = ctl
                    btn.BackColor = Color.Red
                    ' The label fuera sits at the end of the Else branch, so jumping to it from
                    ' either branch lands just before End If and continues into the recount.
                    GoTo fuera
                End If
            Next
            For Each ctl As Control In Panel2arriba2.Controls
                If ctl.Name = ("Buttonh" & LasVariables.VerHabitaNum) Then
                    Dim btn As Button = ctl
                    btn.BackColor = Color.Red
                    GoTo fuera
                End If
            Next
            For Each ctl As Control In Panel2izqlat.Controls
                If ctl.Name = ("Buttonh" & LasVariables.VerHabitaNum) Then
                    Dim btn As Button = ctl
                    btn.BackColor = Color.Red
                    GoTo fuera
                End If
            Next
            For Each ctl As Control In Panel2dchlat.Controls
                If ctl.Name = ("Buttonh" & LasVariables.VerHabitaNum) Then
                    Dim btn As Button = ctl
                    btn.BackColor = Color.Red
                    GoTo fuera
                End If
            Next
            For Each ctl As Control In Panel2iqzabaj.Controls
                If ctl.Name = ("Buttonh" & LasVariables.VerHabitaNum) Then
                    Dim btn As Button = ctl
                    btn.BackColor = Color.Red
                    GoTo fuera
                End If
            Next
            For Each ctl As Control In Panel2dchabaj.Controls
                If ctl.Name = ("Buttonh" & LasVariables.VerHabitaNum) Then
                    Dim btn As Button = ctl
                    btn.BackColor = Color.Red
                    GoTo fuera
                End If
            Next
            '**** BARCO 1
            For Each ctl As Control In Panelbarco1.Controls
                ' The boat panels are reached only when none of the six panels above held a
                ' "Buttonh" button for this room.
                If ctl.Name = ("ButtonB" & LasVariables.VerHabitaNum) Then
                    Dim btn As Button = ctl
                    btn.BackColor = Color.Red
                    GoTo fuera
                End If
            Next
            '**** BARCO 2
            For Each ctl As Control In Panelbarco2.Controls
                If ctl.Name = ("ButtonB" & LasVariables.VerHabitaNum) Then
                    Dim btn As Button = ctl
                    btn.BackColor = Color.Red
                    GoTo fuera
                End If
            Next
            '**** BARCO 3
            For Each ctl As Control In Panelbarco3.Controls
                If ctl.Name = ("ButtonB" & LasVariables.VerHabitaNum) Then
                    Dim btn As Button = ctl
                    btn.BackColor = Color.Red
                    GoTo fuera
                End If
            Next
            '**** BARCO 4
            For Each ctl As Control In Panelbarco4.Controls
                If ctl.Name = ("ButtonB" & LasVariables.VerHabitaNum) Then
                    Dim btn As Button = ctl
                    btn.BackColor = Color.Red
                    GoTo fuera
                End If
            Next
        Else

            ' Unticking takes the room's row out of the summary, so its guests drop out of the
            ' recount below.
            ' A copy of the rows is walked, as rows are removed on the way.
            For Each eachRow21b As DataGridViewRow In DataGridViewrhhabitas.Rows.Cast(Of DataGridViewRow).ToList()
                'Buscamos la fila con el número de habitación desmarcada para quitarla del resumen

                If eachRow21b.Cells("DRESHABITACION").Value = LasVariables.VerHabitaNum Then
                    ' Delete on a DataRowView marks the row as deleted in the bound table. The
                    ' grid's default view leaves deleted rows out, so the recount below no longer
                    ' sees this room's guests. Every row holding the room is deleted, not only the
                    ' first.
                    CType(eachRow21b.DataBoundItem, DataRowView).Delete()
                End If
            Next

            '****************
            For Each ctl As Control In Panel2arriba1.Controls
                ' The search order matches the ticking branch, but here the first matching button
                ' goes back to lime green.
                If ctl.Name = ("Buttonh" & LasVariables.VerHabitaNum) Then
                    Dim btn As Button = ctl
                    btn.BackColor = Color.LimeGreen
                    GoTo fuera
                End If
            Next
            For Each ctl As Control In Panel2arriba2.Controls
                If ctl.Name = ("Buttonh" & LasVariables.VerHabitaNum) Then
                    Dim btn As Button = ctl
                    btn.BackColor = Color.LimeGreen
                    GoTo fuera
                End If
            Next
            For Each ctl As Control In Panel2izqlat.Controls
                If ctl.Name = ("Buttonh" & LasVariables.VerHabitaNum) Then
                    Dim btn As Button = ctl
                    btn.BackColor = Color.LimeGreen
                    GoTo fuera
                End If
            Next
            For Each ctl As Control In Panel2dchlat.Controls
                If ctl.Name = ("Buttonh" & LasVariables.VerHabitaNum) Then
                    Dim btn As Button = ctl
                    btn.BackColor = Color.LimeGreen
                    GoTo fuera
                End If
            Next
            For Each ctl As Control In Panel2iqzabaj.Controls
                If ctl.Name = ("Buttonh" & LasVariables.VerHabitaNum) Then
                    Dim btn As Button = ctl
                    btn.BackColor = Color.LimeGreen
                    GoTo fuera
                End If
            Next
            For Each ctl As Control In Panel2dchabaj.Controls
                If ctl.Name = ("Buttonh" & LasVariables.VerHabitaNum) Then
                    Dim btn As Button = ctl
                    btn.BackColor = Color.LimeGreen
                    GoTo fuera
                End If
            Next
            '**** BARCO 1
            For Each ctl As Control In Panelbarco1.Controls
                ' A room with no button in any panel leaves every colour unchanged, but its rows
                ' have still been deleted above.
                If ctl.Name = ("ButtonB" & LasVariables.VerHabitaNum) Then
                    Dim btn As Button = ctl
                    btn.BackColor = Color.LimeGreen
                    GoTo fuera
                End If
            Next
            '**** BARCO 2
            For Each ctl As Control In Panelbarco2.Controls
                If ctl.Name = ("ButtonB" & LasVariables.VerHabitaNum) Then
                    Dim btn As Button = ctl
                    btn.BackColor = Color.LimeGreen
                    GoTo fuera
                End If
            Next
            '**** BARCO 3
            For Each ctl As Control In Panelbarco3.Controls
                If ctl.Name = ("ButtonB" & LasVariables.VerHabitaNum) Then
                    Dim btn As Button = ctl
                    btn.BackColor = Color.LimeGreen
                    GoTo fuera
                End If
            Next
            '**** BARCO 4
            For Each ctl As Control In Panelbarco4.Controls
                If ctl.Name = ("ButtonB" & LasVariables.VerHabitaNum) Then
                    Dim btn As Button = ctl
                    btn.BackColor = Color.LimeGreen
                    GoTo fuera
                End If
            Next

            'resasigna3b
fuera:
        End If

        'RECUENTO PAX DE LAS HABITACIONES A LO LARGO DEL DATATABLE RESUMEN1

        If DataGridViewrhhabitas.Rows.Count = 0 Then
            LabelresPAXrest.Text = 0
        Else
            ' Guests are the sum of drespaxreal and DRESSUPLETORIA over the rows still visible.
            ' For example, rows holding 2+1 and 3+0 give 6, and an empty grid gives 0.
            Dim sumapax As Integer = 0
            For Each Row As DataGridViewRow In DataGridViewrhhabitas.Rows
                sumapax = sumapax + Row.Cells("drespaxreal").Value + Row.Cells("DRESSUPLETORIA").Value
            Next
            LabelresPAXrest.Text = sumapax
        End If

        'MUESTRO SI LOS PAX DEL RESUMEN1 SON IGUAL O MAYOR QUE RESUMEN3(PAX DE HABITACIONES) Y COLOREO DE TONO
        If Val(LabelresPAX.Text) < Val(LabelresPAXrest.Text) Then
            ' Val reads the leading number of each label's text. With LabelresPAX at "4", a
            ' recount of 6 turns the label red, while a recount of 4 or less leaves it light grey.
            LabelresPAXrest.BackColor = Color.Red
        Else
            LabelresPAXrest.BackColor = Color.LightGray
        End If
        'resasigna3b
        ultimahabitacion = LasVariables.VerHabitaNum
    End Sub


    ''' <summary>
    ''' Uses the clicked button's text as the room number, whereas the check box handler reads it
    ''' from the name. The text must therefore be just the room number.
    ''' </summary>
    Private Sub botonHabitacionPanel1arriba1_Click(sender As Object, e As EventArgs)
        ' The number is stored before ShowDialog, so the shared value already names this room when
        ' VerHabitacion opens. ShowDialog is modal, so no other room can be clicked on this form
        ' until that dialog closes.
        LasVariables.VerHabitaNum = sender.text


        VerHabitacion.ShowDialog()
    End Sub
    ''' <summary>
    ''' No handler here has a Handles clause, so each one runs only for buttons it has been attached
    ''' to with AddHandler.
    ''' </summary>
    Private Sub botonHabitacionPanel1arriba2_Click(sender As Object, e As EventArgs)
        LasVariables.VerHabitaNum = sender.text


        VerHabitacion.ShowDialog()
    End Sub
    ''' <summary>
    ''' This handler and the ones that follow repeat the same two steps, each for its own group of
    ''' buttons.
    ''' </summary>
    Private Sub botonHabitacionPanel1dchlat_Click(sender As Object, e As EventArgs)
        LasVariables.VerHabitaNum = sender.text

        VerHabitacion.ShowDialog()
    End Sub

    Private Sub botonHabitacionPanel1iqzabaj_Click(sender As Object, e As EventArgs)
        LasVariables.VerHabitaNum = sender.text

        VerHabitacion.ShowDialog()
    End Sub

    Private Sub botonHabitacionPanel1iqzabaj2_Click(sender As Object, e As EventArgs)
        LasVariables.VerHabitaNum = sender.text

        VerHabitacion.ShowDialog()
    End Sub

    Private Sub botonHabitacionPanel1dchabaj2_Click(sender As Object, e As EventArgs)
        LasVariables.VerHabitaNum = sender.text

        VerHabitacion.ShowDialog()
    End Sub

    Private Sub botonHabitacionPanel1dchabaj_Click(sender As Object, e As EventArgs)
        LasVariables.VerHabitaNum = sender.text

        VerHabitacion.ShowDialog()
    End Sub

    Private Sub botonHabitacionPanel1izqlat_Click(sender As Object, e As EventArgs)
        LasVariables.VerHabitaNum = sender.text

        VerHabitacion.ShowDialog()

    End Sub

    ''' <summary>
    ''' The two steps stay in this order, since opening the dialog first would leave it with the
    ''' previously stored room.
    ''' </summary>
    Private Sub botonHabitacionPanel2abajoextraiqz_Click(sender As Object, e As EventArgs)
        LasVariables.VerHabitaNum = sender.text

        VerHabitacion.ShowDialog()
    End Sub

    Private Sub botonHabitacionPanel2abajoextradch_Click(sender As Object, e As EventArgs)
        LasVariables.VerHabitaNum = sender.text

        VerHabitacion.ShowDialog()

    End Sub

    Private Sub botonHabitacionPanel2arriba1_Click(sender As Object, e As EventArgs)
        LasVariables.VerHabitaNum = sender.text


        VerHabitacion.ShowDialog()
    End Sub

    Private Sub botonHabitacionPanel2arriba2_Click(sender As Object, e As EventArgs)
        LasVariables.VerHabitaNum = sender.text


        VerHabitacion.ShowDialog()
    End Sub

    Private Sub botonHabitacionPanel2dchlat_Click(sender As Object, e As EventArgs)
        LasVariables.VerHabitaNum = sender.text

        VerHabitacion.ShowDialog()

    End Sub

    Private Sub botonHabitacionPanel2iqzabaj_Click(sender As Object, e As EventArgs)
        LasVariables.VerHabitaNum = sender.text

        VerHabitacion.ShowDialog()

    End Sub

    Private Sub botonHabitacionPanel2dchabaj_Click(sender As Object, e As EventArgs)
        LasVariables.VerHabitaNum = sender.text

        VerHabitacion.ShowDialog()

    End Sub

    Private Sub botonHabitacionPanel2izqlat_Click(sender As Object, e As EventArgs)
        LasVariables.VerHabitaNum = sender.text

        VerHabitacion.ShowDialog()

    End Sub

    ''' <summary>
    ''' Serves the first group of boat buttons; the other three boat handlers forward to it.
    ''' </summary>
    Private Sub botonHabitacionPanel2barco1_Click(sender As Object, e As EventArgs)
        LasVariables.VerHabitaNum = sender.text

        VerHabitacion.ShowDialog()

    End Sub

    ' Los otros tres paneles de camarotes hacen lo mismo que el primero.
    Private Sub botonHabitacionPanel2barco2_Click(sender As Object, e As EventArgs)
        ' sender is passed through unchanged, so the text read is that of the button actually
        ' clicked.
        botonHabitacionPanel2barco1_Click(sender, e)
    End Sub

    Private Sub botonHabitacionPanel2barco3_Click(sender As Object, e As EventArgs)
        ' Forwarding also passes e through, although the called handler never reads it.
        botonHabitacionPanel2barco1_Click(sender, e)
    End Sub

    Private Sub botonHabitacionPanel2barco4_Click(sender As Object, e As EventArgs)
        botonHabitacionPanel2barco1_Click(sender, e)
    End Sub

End Class
