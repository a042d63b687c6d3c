' Manages the room-change form's options for an extra bed, a crib and reduced use, its switch
' between the detailed and summary reservation grids, and the reassignment of the selected
' reservation lines. For each selected line, reassignment copies its dates and guest count into
' form-level fields and then opens ReservarHabitaciones2 as a modal dialog. Changing the extra-bed
' option or the grid view empties the availability grid, so availability has to be searched again.
Partial Public Class CambioHabitaciones
    Inherits System.Windows.Forms.Form

    Private Sub PictureBoxgrreasig_Click(sender As Object, e As EventArgs)
        ' Counts the selected rows only to reject an empty selection before any shared field is
        ' set.
        Dim vecesr As Integer = 0
        For Each rowel As DataGridViewRow In Me.DataGridViewreservas.SelectedRows
            vecesr = vecesr + 1
        Next
        If vecesr = 0 Then
            MsgBox("No hay tipo de habitacion añadida para asignar")
            Exit Sub
        End If

        ' The reservation number comes from the label, so it is the same for every selected row.
        rridreserva = Labelnumres2MR.Text
        For Each row6q As DataGridViewRow In Me.DataGridViewreservas.SelectedRows

            ' Mid keeps the first 10 characters of each date value and drops anything after them.
            rrfechaini = Mid(row6q.Cells("RESFECHAINI").Value, 1, 10)
            rrfechafin = Mid(row6q.Cells("RESFECHAFIN").Value, 1, 10)
            rrfechafin2 = Mid(row6q.Cells("RESFECHAFIN2").Value, 1, 10)
            rrPAX = Trim(row6q.Cells("RESPAX").Value)
            ' Uses ca3fechaini and nrfechafinh rather than the row's own dates, so every row gets
            ' the same day count.
            rrLosDias = DateDiff("d", ca3fechaini, nrfechafinh)
            ' ShowDialog blocks, so the next row's values overwrite the shared fields only after
            ' this dialog closes.
            ReservarHabitaciones2.ShowDialog()
        Next

    End Sub

    Private Sub CheckBoxconsupMR_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxconsupMR.CheckedChanged
        If CheckBoxconsupMR.Checked = True Then
            ComboBoxsup.Visible = True
            ' Shows a quantity of 1 each time the box is checked; unchecking only hides the combo
            ' and leaves its text.
            ComboBoxsup.Text = "1"
        Else
            ComboBoxsup.Visible = False
        End If
        ' Clears the rows and detaches the source, so the availability grid keeps no results from
        ' before the change.
        dtLimpia = DataGridViewNRdisp.DataSource
        If Not dtLimpia Is Nothing Then dtLimpia.Rows.Clear()
        DataGridViewNRdisp.DataSource = Nothing

    End Sub

    Private Sub CheckBoxcunaMR_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxcunaMR.CheckedChanged
        If CheckBoxcunaMR.Checked = True Then
            ComboBoxcuna.Visible = True
            ComboBoxcuna.Text = "1"
        Else
            ComboBoxcuna.Visible = False
        End If
    End Sub

    Private Sub CheckBoxusoredMR_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxusoredMR.CheckedChanged
        If CheckBoxusoredMR.Checked = True Then
            ComboBoxUSORED.Visible = True
            ComboBoxUSORED.Text = "1"
        Else
            ComboBoxUSORED.Visible = False
        End If
    End Sub

    Private Sub CheckBoxvistdetMR_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxvistdetMR.CheckedChanged
        If CheckBoxvistdetMR.Checked = True Then
            DataGridViewreservas.Visible = True
            DataGridViewreservas2.Visible = False
            ' Setting the other box fires its handler, which sets this box again; setting a box to
            ' its current value raises no event, so the pair settles after one round and acts like
            ' radio buttons.
            CheckBoxvistresMR.Checked = False
            CheckBoxvistdetMR.Checked = True
            Labelley.Visible = False
        Else
            DataGridViewreservas.Visible = False
            DataGridViewreservas2.Visible = True
            CheckBoxvistresMR.Checked = True
            CheckBoxvistdetMR.Checked = False
            Labelley.Visible = True
        End If
        dtLimpia = DataGridViewNRdisp.DataSource
        If Not dtLimpia Is Nothing Then dtLimpia.Rows.Clear()
        DataGridViewNRdisp.DataSource = Nothing
    End Sub

    Private Sub CheckBoxvistresMR_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxvistresMR.CheckedChanged
        If CheckBoxvistresMR.Checked = True Then
            DataGridViewreservas2.Visible = True
            DataGridViewreservas.Visible = False
            ' Mirrors the detailed-view handler, so exactly one grid and its matching box stay
            ' active.
            CheckBoxvistresMR.Checked = True
            CheckBoxvistdetMR.Checked = False
            Labelley.Visible = True
        Else
            DataGridViewreservas2.Visible = False
            DataGridViewreservas.Visible = True
            CheckBoxvistresMR.Checked = False
            CheckBoxvistdetMR.Checked = True
            Labelley.Visible = False
        End If
        ' A view change also drops earlier availability results.
        dtLimpia = DataGridViewNRdisp.DataSource
        If Not dtLimpia Is Nothing Then dtLimpia.Rows.Clear()
        DataGridViewNRdisp.DataSource = Nothing
    End Sub

End Class
