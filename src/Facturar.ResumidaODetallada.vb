' Keeps CheckBoxfres and CheckBoxfdet mutually exclusive, so checking one clears the other, and
' lets the form accept drops on DataGridVParaFacturar.
Partial Public Class Facturar
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only a check clears the other box, so both may end up unchecked; clearing CheckBoxfdet fires
    ''' its handler, which then does nothing, so the handlers never loop.
    ''' </summary>
    Private Sub CheckBoxfres_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxfres.CheckedChanged
        If CheckBoxfres.Checked = True Then
            CheckBoxfdet.Checked = False
        End If
    End Sub

    Private Sub CheckBoxfdet_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxfdet.CheckedChanged
        If CheckBoxfdet.Checked = True Then
            CheckBoxfres.Checked = False
        End If
    End Sub

    Private Sub Facturar_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Lines dragged from the pending grid are dropped on the draft.
        DataGridVParaFacturar.AllowDrop = True
    End Sub
End Class
