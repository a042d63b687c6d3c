Partial Public Class VerHabitaDisp
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Unchecking this box checks the other, so the pair acts like option buttons and exactly one
    ''' floor panel is visible at any time.
    ''' </summary>
    Private Sub CheckBoxverpla1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxverpla1r.CheckedChanged
        If CheckBoxverpla1r.Checked = True Then
            ' This raises the other box's CheckedChanged, which writes this box's current value
            ' back. An unchanged Checked raises no event, so the two handlers stop after one round
            ' trip.
            CheckBoxverpla2r.Checked = False
            ' The nested handler has already run by now, so these two panel settings are the ones
            ' that stick.
            Panel1Planta1r.Visible = True
            PanelPlanta2r.Visible = False ' Proponer visibilidad de Plata1
        Else
            CheckBoxverpla2r.Checked = True
            Panel1Planta1r.Visible = False
            PanelPlanta2r.Visible = True ' Ocultar si desmarca Plata1'
        End If
    End Sub

    ''' <summary>
    ''' This mirrors the handler above. Both must map each box to the same panel, or the outer
    ''' handler's lines would undo the inner one's.
    ''' </summary>
    Private Sub CheckBoxverpla2_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxverpla2r.CheckedChanged
        If CheckBoxverpla2r.Checked = True Then
            CheckBoxverpla1r.Checked = False
            Panel1Planta1r.Visible = False
            PanelPlanta2r.Visible = True
        Else
            CheckBoxverpla1r.Checked = True
            Panel1Planta1r.Visible = True
            PanelPlanta2r.Visible = False
        End If
    End Sub

    Private Sub Panel1arriba1_MouseClick(sender As Object, e As MouseEventArgs)
        For Each item As Control In Me.Controls
            For Each SubItem As System.Windows.Forms.Button In item.Controls
                If TypeOf SubItem Is Button Then
                    Dim nombrehabita As String = SubItem.Text
                End If
            Next
        Next
    End Sub

    Private Sub Panel1arriba2_MouseClick(sender As Object, e As MouseEventArgs)
        For Each item As Control In Me.Controls
            For Each SubItem As System.Windows.Forms.Button In item.Controls
                If TypeOf SubItem Is Button Then
                    Dim nombrehabita As String = SubItem.Text
                End If
            Next
        Next
    End Sub

    Private Sub Panel1dchlat_MouseClick(sender As Object, e As MouseEventArgs)
        For Each item As Control In Me.Controls
            For Each SubItem As System.Windows.Forms.Button In item.Controls
                If TypeOf SubItem Is Button Then
                    Dim nombrehabita As String = SubItem.Text
                End If
            Next
        Next
    End Sub

    Private Sub Panel1izqlat_MouseClick(sender As Object, e As MouseEventArgs)
        For Each item As Control In Me.Controls
            For Each SubItem As System.Windows.Forms.Button In item.Controls
                If TypeOf SubItem Is Button Then
                    Dim nombrehabita As String = SubItem.Text
                End If
            Next
        Next
    End Sub

End Class
