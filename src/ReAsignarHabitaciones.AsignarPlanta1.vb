' Handles a room check box being ticked or cleared on the reassignment form, keeping the
' assigned-rooms grid, the guest-count label and the room's button colour in step. Ticking looks
' the room up in the form's miArrayHabitaciones table, appends a row for it to the DataTable
' behind DataGridViewrhhabitas unless the grid already lists that room, and paints the matching
' Buttonh button red. Clearing deletes the grid rows for that room and paints its button lime
' green. Both paths then recompute LabelresPAXrest from the grid, colour it against LabelresPAX,
' and record the room in ultimahabitacion.
Partial Public Class ReAsignarHabitaciones
    Inherits System.Windows.Forms.Form

    Private Sub CheckBoxPlanta1_Click(sender As Object, e As EventArgs)
        ' Mid counts from 1, so this takes the three characters starting at the tenth of the
        ' sender's name. That text is the key matched against column 1 of miArrayHabitaciones, the
        ' DRESHABITACION cells and the Buttonh button names below. sender is typed Object, so name
        ' and checked are resolved late-bound at run time.
        VerHabitaNum = Mid(sender.name, 10, 3)

        If sender.checked = True Then

            'DATOS DE LA HABITACIÓN IMPUTADOS EN EL GRID rhhabitas
            Dim resplaza As Decimal = 0
            Dim resid As Integer = 0
            Dim idusrsHabita
            Dim REhabitipo = "N"
            ' Linear scan over the first cuantashabitaciones entries, where the first entry whose
            ' column 1 equals the room wins. If none matches, resplaza and resid stay 0 and the
            ' new grid row gets zeros for them.
            For i = 0 To cuantashabitaciones - 1
                If VerHabitaNum = miArrayHabitaciones(i, 1) Then
                    resplaza = miArrayHabitaciones(i, 14)
                    resid = miArrayHabitaciones(i, 20)
                    idusrsHabita = miArrayHabitaciones(i, 20)
                    REhabitipo = miArrayHabitaciones(i, 23)
                    Exit For
                End If
            Next

            'AÑADIR HABITACION AL GRID DESDE EL DURA ########################################################
            Dim datos As DataTable = DataGridViewrhhabitas.DataSource
            ' NewRow only gives a detached row with the table's schema, and columns not set here
            ' keep their defaults. The row enters the table, and so the grid, only if the
            ' duplicate check below finds no row for this room.
            Dim dato As DataRow = datos.NewRow
            dato.Item(0) = rridreserva
            dato.Item(1) = VerHabitaNum
            dato.Item(2) = "0"
            dato.Item(3) = resplaza
            dato.Item(7) = resid
            dato.Item(9) = "0"
            dato.Item(10) = "0"
            dato.Item(11) = "0"
            dato.Item(12) = "0"
            dato.Item(13) = "0"
            dato.Item(14) = "0"
            dato.Item(15) = ""

            'comprobemos not he repetido la misma habitación en la reserva
            Dim existe = 0
            ' The check walks the grid rows, which are what the bound view shows, so rows already
            ' deleted from the table are not counted.
            For Each fila As DataGridViewRow In DataGridViewrhhabitas.Rows
                If fila.Cells("DRESHABITACION").Value = VerHabitaNum Then
                    existe += 1
                End If
            Next

            ' A room already in the grid is not added a second time, but its button is still
            ' painted red below.
            If existe = 0 Then

                If DataGridViewrhhabitas.Rows.Count = 0 Then
                    LabelresPAXrest.Text = 0
                Else
                    ' This running total is taken before the new row is added, and it is replaced
                    ' by the deduplicated total at the end of the handler.
                    Dim suma As Integer = 0
                    For Each fila As DataGridViewRow In DataGridViewrhhabitas.Rows
                        suma = suma + fila.Cells("drespaxreal").Value + fila.Cells("DRESSUPLETORIA").Value
                    Next

                    LabelresPAXrest.Text = suma
                End If

                If LabelresPAXrest.Text < "0" Then
                    LabelresPAXrest.BackColor = Color.Red
                Else
                    LabelresPAXrest.BackColor = Color.LightGray
                End If


                datos.Rows.Add(dato) 'anyadir al grid
            End If

            'LIGHT ON DE LA HABITACION ########################################################################
            For Each ctrlhabita2 As Control In Panel1arriba1.Controls
                ' Panels are searched in a fixed order. The first button named Buttonh plus the
                ' room number gets the colour, and the GoTo skips the remaining panels. If no
                ' panel holds such a button, no colour changes.
                If ctrlhabita2.Name = "Buttonh" & VerHabitaNum Then
                    Dim colorhabitaonarriba1 As Button = ctrlhabita2
                    colorhabitaonarriba1.BackColor = Color.Red
                    GoTo FinEncender
                End If
            Next
            For Each ctrlhabita2 As Control In Panel1arriba2.Controls
                If ctrlhabita2.Name = "Buttonh" & VerHabitaNum Then
                    Dim colorhabitaonarriba2 As Button = ctrlhabita2
                    colorhabitaonarriba2.BackColor = Color.Red
                    GoTo FinEncender
                End If
            Next
            For Each ctrlhabita2 As Control In Panel1izqlat.Controls
                If ctrlhabita2.Name = "Buttonh" & VerHabitaNum Then
                    Dim colorhabitaonizqlat As Button = ctrlhabita2
                    colorhabitaonizqlat.BackColor = Color.Red
                    GoTo FinEncender
                End If
            Next
            For Each ctrlhabita2 As Control In Panel1dchlat.Controls
                If ctrlhabita2.Name = "Buttonh" & VerHabitaNum Then
                    Dim colorhabitaondchlat As Button = ctrlhabita2
                    colorhabitaondchlat.BackColor = Color.Red
                    GoTo FinEncender
                End If
            Next
            For Each ctrlhabita2 As Control In Panel1iqzabaj.Controls
                If ctrlhabita2.Name = "Buttonh" & VerHabitaNum Then
                    Dim colorhabitaonizqlat As Button = ctrlhabita2
                    colorhabitaonizqlat.BackColor = Color.Red
                    GoTo FinEncender
                End If
            Next
            For Each ctrlhabita2 As Control In Panel1dchabaj.Controls
                If ctrlhabita2.Name = "Buttonh" & VerHabitaNum Then
                    Dim colorhabitaondchabaj As Button = ctrlhabita2
                    colorhabitaondchabaj.BackColor = Color.Red
                    GoTo FinEncender
                End If
            Next
            For Each ctrlhabita2 As Control In Panel1dchabaj2.Controls
                If ctrlhabita2.Name = "Buttonh" & VerHabitaNum Then
                    Dim colorhabitaondchabaj2 As Button = ctrlhabita2
                    colorhabitaondchabaj2.BackColor = Color.Red
                    GoTo FinEncender
                End If
            Next
            For Each ctrlhabita2 As Control In Panel1iqzabaj2.Controls
                If ctrlhabita2.Name = "Buttonh" & VerHabitaNum Then
                    Dim colorhabitaonizqlabaj2 As Button = ctrlhabita2
                    colorhabitaonizqlabaj2.BackColor = Color.Red
                    ' In the last panel Exit For is enough, because FinEncender follows directly
                    ' after this loop.
                    Exit For
                End If
            Next
FinEncender:
        Else

            'COLUMNA DE PAX EN EL INTERIOR DEL GRID DE HABITACIONES ASIGNADAS.
            For Each fila As DataGridViewRow In DataGridViewrhhabitas.Rows.Cast(Of DataGridViewRow).ToList()
                ' Every row for this room is removed, not just the first: a copy of the rows is walked.
                If fila.Cells("DRESHABITACION").Value = VerHabitaNum Then
                    LabelresPAXrest.Text += fila.Cells("DRESPAXREAL").Value

                    ' Val reads the leading number in each label's text, so "5" gives 5 and the
                    ' comparison is numeric rather than textual. This colour is set again by the
                    ' check at the end of the handler.
                    If Val(LabelresPAX.Text) < Val(LabelresPAXrest.Text) Then
                        LabelresPAXrest.BackColor = Color.Red
                    Else
                        LabelresPAXrest.BackColor = Color.LightGray
                    End If

                    ' Deleting through the DataRowView deletes the underlying DataRow. A row added
                    ' since the table was loaded leaves the table at once, while a loaded row
                    ' stays in the table marked Deleted. Either way the default view hides it, so
                    ' the grid loses the row.
                    CType(fila.DataBoundItem, DataRowView).Delete()
                End If

            Next

            'LIGHT OFF DE LA HABITACION ########################################################################
            For Each ctrlhabita2 As Control In Panel1arriba1.Controls
                ' Mirrors the light-on search in the same panel order, painting LimeGreen instead
                ' of red.
                If ctrlhabita2.Name = "Buttonh" & VerHabitaNum Then
                    Dim colorhabitaonarriba1 As Button = ctrlhabita2
                    colorhabitaonarriba1.BackColor = Color.LimeGreen
                    GoTo FinApagar
                End If
            Next
            For Each ctrlhabita2 As Control In Panel1arriba2.Controls
                If ctrlhabita2.Name = "Buttonh" & VerHabitaNum Then
                    Dim colorhabitaonarriba2 As Button = ctrlhabita2
                    colorhabitaonarriba2.BackColor = Color.LimeGreen
                    GoTo FinApagar
                End If
            Next
            For Each ctrlhabita2 As Control In Panel1izqlat.Controls
                If ctrlhabita2.Name = "Buttonh" & VerHabitaNum Then
                    Dim colorhabitaonizqlat As Button = ctrlhabita2
                    colorhabitaonizqlat.BackColor = Color.LimeGreen
                    GoTo FinApagar
                End If
            Next
            For Each ctrlhabita2 As Control In Panel1dchlat.Controls
                If ctrlhabita2.Name = "Buttonh" & VerHabitaNum Then
                    Dim colorhabitaondchlat As Button = ctrlhabita2
                    colorhabitaondchlat.BackColor = Color.LimeGreen
                    GoTo FinApagar
                End If
            Next
            For Each ctrlhabita2 As Control In Panel1iqzabaj.Controls
                If ctrlhabita2.Name = "Buttonh" & VerHabitaNum Then
                    Dim colorhabitaonizqlat As Button = ctrlhabita2
                    colorhabitaonizqlat.BackColor = Color.LimeGreen
                    GoTo FinApagar
                End If
            Next
            For Each ctrlhabita2 As Control In Panel1dchabaj.Controls
                If ctrlhabita2.Name = "Buttonh" & VerHabitaNum Then
                    Dim colorhabitaondchabaj As Button = ctrlhabita2
                    colorhabitaondchabaj.BackColor = Color.LimeGreen
                    GoTo FinApagar
                End If
            Next
            For Each ctrlhabita2 As Control In Panel1dchabaj2.Controls
                If ctrlhabita2.Name = "Buttonh" & VerHabitaNum Then
                    Dim colorhabitaondchabaj2 As Button = ctrlhabita2
                    colorhabitaondchabaj2.BackColor = Color.LimeGreen
                    GoTo FinApagar
                End If
            Next
            For Each ctrlhabita2 As Control In Panel1iqzabaj2.Controls
                If ctrlhabita2.Name = "Buttonh" & VerHabitaNum Then
                    Dim colorhabitaonizqlabaj2 As Button = ctrlhabita2
                    colorhabitaonizqlabaj2.BackColor = Color.LimeGreen
                    Exit For
                End If
            Next
FinApagar:
        End If

        ' The final total is recomputed from the rows left in the grid. It is the real guests plus
        ' extra beds over all assigned rooms, each room once however many nights it has. For
        ' example, rooms with 2+1 and 3+0 give 6. An empty grid shows 0.
        If DataGridViewrhhabitas.Rows.Count = 0 Then
            LabelresPAXrest.Text = 0
        Else
            Dim suma As Integer = 0
            Dim habsSumadas As New List(Of String)
            For Each fila As DataGridViewRow In DataGridViewrhhabitas.Rows
                If Not habsSumadas.Contains(Convert.ToString(fila.Cells("DRESHABITACION").Value)) Then suma = suma + fila.Cells("drespaxreal").Value + fila.Cells("DRESSUPLETORIA").Value
                ' The room is recorded on every row, duplicates included. The Contains test above
                ' is what matters, so the row summed for a room is the first one in grid order.
                habsSumadas.Add(Convert.ToString(fila.Cells("DRESHABITACION").Value))
            Next

            LabelresPAXrest.Text = suma
        End If


        ' Red marks a total above LabelresPAX. For example, LabelresPAX "5" with a total of 6
        ' gives red, while 6 with 6 gives light grey.
        If Val(LabelresPAX.Text) < Val(LabelresPAXrest.Text) Then
            LabelresPAXrest.BackColor = Color.Red
        Else
            LabelresPAXrest.BackColor = Color.LightGray
        End If

        ' Set on both paths, so it holds the room toggled last, whether that room was added or
        ' removed.
        ultimahabitacion = VerHabitaNum
    End Sub

End Class
