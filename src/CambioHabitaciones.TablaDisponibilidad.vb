' Enforces input rules on the DataGridViewNRdisp grid and keeps two pairs of check boxes acting as
' exclusive switches. CellBeginEdit locks the first two columns, so only columns from index 2
' onward reach the numeric check in CellValidating. The prices/availability pair chooses which of
' the two grids is visible. The wcext/bañcomp pair empties the table bound to DataGridViewNRdisp
' and unbinds it, using the dtLimpia field.
Imports System.Drawing.Printing
Imports iTextSharp.text


Partial Public Class CambioHabitaciones
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Columns 0 and 1 are skipped here because CellBeginEdit never lets them enter edit mode.
    ''' </summary>
    Private Sub DataGridViewNRdisp_CellValidating(sender As Object, e As DataGridViewCellValidatingEventArgs) Handles DataGridViewNRdisp.CellValidating
        If e.ColumnIndex >= 2 Then
            Dim fila As Integer = DataGridViewNRdisp.CurrentCell.RowIndex
            Dim columna As Integer = DataGridViewNRdisp.CurrentCell.ColumnIndex

            Dim cellMM As DataGridViewCell = DataGridViewNRdisp.Rows(fila).Cells(columna)
            Dim cellNR As DataGridViewCell = DataGridViewNRdisp.Rows(fila).Cells(1)

            ' A DBNull stored value with blank typed text cancels validation and sets the cell to 0;
            ' any other typed text is checked below.
            If cellMM.Value Is DBNull.Value AndAlso String.IsNullOrWhiteSpace(e.FormattedValue.ToString()) Then
                e.Cancel = True
                cellMM.Value = 0

                Return
            End If
            ' Obtener el valor ingresado por el usuario
            Dim valorIngresado As String = e.FormattedValue.ToString()

            ' Validar si el valor es un número válido
            If Not EsNumeroValido(valorIngresado) Then
                MessageBox.Show("El valor ingresado no es válido. Debe ser un número válido.", "Error de validación", MessageBoxButtons.OK, MessageBoxIcon.Error)
                e.Cancel = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Double.TryParse follows the current culture, so the accepted decimal separator depends on
    ''' system settings. The parsed value is discarded, and only success is reported.
    ''' </summary>
    Private Function EsNumeroValido(valor As String) As Boolean
        Dim resultado As Double
        Return Double.TryParse(valor, resultado)
    End Function
    Private Sub DataGridViewNRdisp_CellBeginEdit(sender As Object, e As DataGridViewCellCancelEventArgs) Handles DataGridViewNRdisp.CellBeginEdit
        Dim columnaCero As Integer = 0
        Dim columnaUno As Integer = 1
        ' Cancelling here keeps the first two columns read-only while every other column stays
        ' editable.
        If e.ColumnIndex = columnaCero Or e.ColumnIndex = columnaUno Then
            ' Cancelar la edición de la celda
            e.Cancel = True
        End If
    End Sub
    ''' <summary>
    ''' Setting the other box's Checked raises its handler, which sets values that already hold and
    ''' so raises no further events. For example, checking this box unchecks CheckBoxVdipMR, whose
    ''' handler then shows DataGridViewNRdisp again, with the same result.
    ''' </summary>
    Private Sub CheckBoxVpreciosMR_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxVpreciosMR.CheckedChanged
        If CheckBoxVpreciosMR.Checked = True Then
            CheckBoxVpreciosMR.Checked = True
            CheckBoxVdipMR.Checked = False
            DataGridViewNRdisp.Visible = True

            DataGridViewnrdisp2.Visible = False
        ElseIf CheckBoxVpreciosMR.Checked = False Then
            CheckBoxVpreciosMR.Checked = False
            CheckBoxVdipMR.Checked = True
            DataGridViewnrdisp2.Visible = True

            DataGridViewNRdisp.Visible = False
        End If
    End Sub

    Private Sub CheckBoxVdipMR_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxVdipMR.CheckedChanged
        If CheckBoxVdipMR.Checked = True Then
            CheckBoxVpreciosMR.Checked = False
            CheckBoxVdipMR.Checked = True
            DataGridViewnrdisp2.Visible = True
            DataGridViewNRdisp.Visible = False
        ElseIf CheckBoxVdipMR.Checked = False Then

            CheckBoxVpreciosMR.Checked = True
            CheckBoxVdipMR.Checked = False
            DataGridViewNRdisp.Visible = True
            DataGridViewnrdisp2.Visible = False


        End If
    End Sub


    ''' <summary>
    ''' Changing either box flips its partner, so both handlers run and the grid is cleared. The
    ''' second pass finds DataSource already Nothing and skips the row clearing.
    ''' </summary>
    Private Sub CheckBoxwcextMR_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxwcextMR.CheckedChanged
        If CheckBoxwcextMR.Checked = True Then
            CheckBoxwcextMR.Checked = True
            CheckBoxbañcompMR.Checked = False
        ElseIf CheckBoxwcextMR.Checked = False Then
            CheckBoxbañcompMR.Checked = True
            CheckBoxwcextMR.Checked = False

        End If
        ' Rows are cleared before unbinding, so the bound DataTable is emptied too, not just
        ' detached from the grid.
        dtLimpia = CType(DataGridViewNRdisp.DataSource, DataTable)

        If dtLimpia IsNot Nothing Then
            dtLimpia.Rows.Clear()
        End If
        DataGridViewNRdisp.DataSource = Nothing
    End Sub

    ''' <summary>
    ''' Mirrors the wcext handler, keeping exactly one of the two boxes checked and resetting the
    ''' grid data.
    ''' </summary>
    Private Sub CheckBoxbañcompMR_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxbañcompMR.CheckedChanged

        If CheckBoxbañcompMR.Checked = True Then
            CheckBoxwcextMR.Checked = False
            CheckBoxbañcompMR.Checked = True
        ElseIf CheckBoxbañcompMR.Checked = False Then
            CheckBoxbañcompMR.Checked = False
            CheckBoxwcextMR.Checked = True

        End If
        dtLimpia = CType(DataGridViewNRdisp.DataSource, DataTable)

        If dtLimpia IsNot Nothing Then
            dtLimpia.Rows.Clear()
        End If
        DataGridViewNRdisp.DataSource = Nothing
    End Sub


End Class
