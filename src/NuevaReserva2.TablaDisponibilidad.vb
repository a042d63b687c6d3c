' Validates numeric entry in the availability grid and switches between two views. Cells from the
' third column on must parse as numbers, and the first two columns cannot be edited. Two checkbox
' pairs each act as a pair where exactly one is checked. Toggling one box sets its partner, which
' raises the partner's handler. Changing the second pair also empties and unbinds the first grid.
Imports System.Data.SqlClient

Partial Public Class NuevaReserva2
    Inherits System.Windows.Forms.Form

    Private Sub DataGridViewNRdisp_CellValidating(sender As Object, e As DataGridViewCellValidatingEventArgs) Handles DataGridViewNRdisp.CellValidating
        ' Columns 0 and 1 need no validation, because CellBeginEdit already refuses edits there.
        If e.ColumnIndex >= 2 Then

            Dim filaActual = DataGridViewNRdisp.CurrentCell.RowIndex
            Dim columnaActual = DataGridViewNRdisp.CurrentCell.ColumnIndex
            Dim cellActual = DataGridViewNRdisp.Rows(filaActual).Cells(columnaActual)
            ' An empty cell with blank typed text is reset to 0 and the edit stays open; any other
            ' typed text is checked below.
            If cellActual.Value Is DBNull.Value AndAlso String.IsNullOrWhiteSpace(e.FormattedValue.ToString()) Then

                e.Cancel = True
                cellActual.Value = 0
            Else
                ' Double.TryParse follows the current culture, so whether "12,5" passes depends on
                ' the machine's decimal separator; "abc" always fails.
                Dim valor As String = e.FormattedValue.ToString()
                If Not EsNumeroValido(valor) Then
                    MessageBox.Show("El valor ingresado no es válido. Debe ser un número válido.", "Error de validación", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    ' Cancelling keeps the user in the cell until the text is valid or blank.
                    e.Cancel = True
                End If
            End If


        End If
    End Sub
    Private Function EsNumeroValido(valor As String) As Boolean
        Dim numero As Double
        Return Double.TryParse(valor, numero)

    End Function
    ''' <summary>
    ''' Cancelling at edit start makes columns 0 and 1 read-only without changing the grid's column
    ''' settings.
    ''' </summary>
    Private Sub DataGridViewNRdisp_CellBeginEdit(sender As Object, e As DataGridViewCellCancelEventArgs) Handles DataGridViewNRdisp.CellBeginEdit
        Dim columnaDeshabilitada1 As Integer = 0
        Dim columnaDeshabilitada2 As Integer = 1

        If e.ColumnIndex = columnaDeshabilitada1 Or e.ColumnIndex = columnaDeshabilitada2 Then

            e.Cancel = True

        End If

    End Sub

    Private Sub CheckBoxVprecios_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxVprecios.CheckedChanged
        ' Checking the partner raises its CheckedChanged, which sets this box to the value it
        ' already has; no further event fires, so the chain stops.
        If CheckBoxVprecios.Checked Then
            CheckBoxVprecios.Checked = True
            CheckBoxVdip.Checked = False
            DataGridViewNRdisp.Visible = True
            DataGridViewnrdisp2.Visible = False
        Else
            CheckBoxVprecios.Checked = False
            CheckBoxVdip.Checked = True
            DataGridViewnrdisp2.Visible = True
            DataGridViewNRdisp.Visible = False
        End If

    End Sub


    Private Sub CheckBoxVdip_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxVdip.CheckedChanged
        If CheckBoxVdip.Checked Then
            CheckBoxVprecios.Checked = False
            CheckBoxVdip.Checked = True
            DataGridViewnrdisp2.Visible = True
            DataGridViewNRdisp.Visible = False
        Else
            CheckBoxVprecios.Checked = True
            CheckBoxVdip.Checked = False
            DataGridViewNRdisp.Visible = True
            DataGridViewnrdisp2.Visible = False
        End If

    End Sub

    Private Sub CheckBoxwcext_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxwcext.CheckedChanged
        If CheckBoxwcext.Checked Then
            CheckBoxwcext.Checked = True
            CheckBoxbañcomp.Checked = False

        Else
            CheckBoxbañcomp.Checked = True
            CheckBoxwcext.Checked = False

        End If
        ' Clicking one box runs this clear once, then again through the partner's handler; on the
        ' second pass DataSource is already Nothing, so Rows.Clear is skipped.
        dtLimpia = DataGridViewNRdisp.DataSource
        If dtLimpia IsNot Nothing Then
            dtLimpia.Rows.Clear()
        End If
        DataGridViewNRdisp.DataSource = Nothing
    End Sub

    Private Sub CheckBoxbañcomp_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxbañcomp.CheckedChanged
        If CheckBoxbañcomp.Checked Then
            CheckBoxwcext.Checked = False
            CheckBoxbañcomp.Checked = True
        Else
            CheckBoxbañcomp.Checked = False
            CheckBoxwcext.Checked = True

        End If
        ' The grid stays empty until a new DataSource is assigned.
        dtLimpia = DataGridViewNRdisp.DataSource
        If dtLimpia IsNot Nothing Then
            dtLimpia.Rows.Clear()
        End If
        DataGridViewNRdisp.DataSource = Nothing
    End Sub
End Class
