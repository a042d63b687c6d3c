Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports iTextSharp.text.pdf
Imports iTextSharp.text
Imports System.Management
Partial Public Class Facturar
    Inherits System.Windows.Forms.Form

    Private Sub DataGridPendFact_MouseDown(sender As Object, e As MouseEventArgs) Handles DataGridPendFact.MouseDown
        If e.Button = MouseButtons.Left Then  'si se ha pulsado el botón izquierdo del mouse...
            Dim hti As DataGridView.HitTestInfo = DataGridPendFact.HitTest(e.X, e.Y)    'obtiene la celda en la que se ha hecho clic
            ' Only cell hits start a drag, because header or blank-area hits give a RowIndex of
            ' -1.
            If hti.Type = DataGridViewHitTestType.Cell Then   'si el lugar donde hemos hecho clic es una celda...
                DataGridPendFact.DoDragDrop(DataGridPendFact.Rows(hti.RowIndex), DragDropEffects.Move)   'inicia el arrastre
            End If
        End If
    End Sub

    Private Sub DataGridVParaFacturar_DragEnter(sender As Object, e As DragEventArgs)
        If e.Data.GetDataPresent(GetType(DataGridViewRow)) Then     'si el objeto origen es de tipo fila
            ' If Effect stays None, the drop is refused, so only dragged grid rows are accepted.
            e.Effect = DragDropEffects.Move
        End If
    End Sub

    Private Sub DataGridVParaFacturar_DragDrop(sender As Object, e As DragEventArgs)
        Dim filaObjeto As DataGridViewRow = CType(e.Data.GetData(GetType(DataGridViewRow)), DataGridViewRow)    'objeto fila
        ' Values are copied by column position, so this grid needs at least as many columns as the
        ' pending grid, in the same order. The dragged row itself stays in the pending grid.
        DataGridVParaFacturar.Rows.Add(filaObjeto.Cells.Cast(Of DataGridViewCell).Select(Function(c) c.Value).ToArray)     'añade la fila en la nueva posición
    End Sub

End Class
