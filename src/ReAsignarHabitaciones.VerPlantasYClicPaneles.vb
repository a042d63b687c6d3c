' Two checkboxes work as a pair that switches between two floor panels, so that after either one
' changes exactly one panel is visible. Two mouse-click handlers walk the buttons held inside the
' form's child controls.
Imports System.Data.SqlClient
Imports iTextSharp.text.pdf
Imports iTextSharp.text
Imports System.Media
Partial Public Class ReAsignarHabitaciones
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Setting the second checkbox here runs its handler. That handler writes back a value this box
    ''' already has, so no further event fires. Unchecking this box therefore checks the other one.
    ''' </summary>
    Private Sub CheckBoxverpla1r_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxverpla1r.CheckedChanged
        If CheckBoxverpla1r.Checked Then
            CheckBoxverpla2r.Checked = False
            Panel1Planta1r.Visible = True
            PanelPlanta2r.Visible = False
        Else
            CheckBoxverpla2r.Checked = True
            Panel1Planta1r.Visible = False
            PanelPlanta2r.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' This mirrors the handler above: when this box is cleared, the first box is forced on, so
    ''' both boxes can never be unchecked.
    ''' </summary>
    Private Sub CheckBoxverpla2r_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxverpla2r.CheckedChanged
        If CheckBoxverpla2r.Checked = False Then
            CheckBoxverpla1r.Checked = True
            Panel1Planta1r.Visible = True
            PanelPlanta2r.Visible = False
        Else
            CheckBoxverpla1r.Checked = False
            Panel1Planta1r.Visible = False
            PanelPlanta2r.Visible = True
        End If
    End Sub
    Private Sub Panel1arriba1_MouseClick(sender As Object, e As MouseEventArgs)
        ' The loop goes only one level deep, so it skips buttons placed directly on the form and
        ' buttons inside nested containers.
        For Each controlActual As Control In Controls
            For Each botonActual As Control In controlActual.Controls
                If TypeOf botonActual Is Button Then
                    Dim nombreBoton As String
                    nombreBoton = botonActual.Text
                End If
            Next
        Next
    End Sub

    Private Sub Panel1arriba2_MouseClick(sender As Object, e As MouseEventArgs)
        For Each controlActual As Control In Controls
            For Each botonActual As Control In controlActual.Controls
                If TypeOf botonActual Is Button Then
                    Dim nombreBoton As String
                    nombreBoton = botonActual.Text
                End If
            Next
        Next
    End Sub

End Class
