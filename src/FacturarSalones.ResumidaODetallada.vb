Partial Public Class FacturarSalones
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Checking either box clears the other, so at most one is ticked; unticking one leaves both
    ''' clear.
    ''' </summary>
    Private Sub CheckBoxfres_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxfres.CheckedChanged
        If CheckBoxfres.Checked = True Then
            CheckBoxfdet.Checked = False
        End If
    End Sub

    Private Sub CheckBoxfdet_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxfdet.CheckedChanged
        If CheckBoxfdet.Checked = True Then
            ' Clearing the other box raises its own handler, which acts only when ticked, so the
            ' events do not loop.
            CheckBoxfres.Checked = False
        End If
    End Sub
End Class
