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

    Private Sub DataGridVParaFacturar_DragEnter(sender As Object, e As DragEventArgs) Handles DataGridVParaFacturar.DragEnter
        If e.Data.GetDataPresent(GetType(DataGridViewRow)) Then     'si el objeto origen es de tipo fila
            ' If Effect stays None, the drop is refused, so only dragged grid rows are accepted.
            e.Effect = DragDropEffects.Move
        End If
    End Sub

    Private Sub DataGridVParaFacturar_DragDrop(sender As Object, e As DragEventArgs) Handles DataGridVParaFacturar.DragDrop
        Dim filaObjeto As DataGridViewRow = CType(e.Data.GetData(GetType(DataGridViewRow)), DataGridViewRow)    'objeto fila
        ' Both grids are bound to the query results, so the dropped line goes onto the draft as the
        ' button does: marked pre-invoiced, taken off the pending grid, and the draft reloaded.
        DataGridPendFact.ClearSelection()
        filaObjeto.Selected = True
        PictureBoxañañ_Click(sender, e)
    End Sub

End Class
