' Controls the floor-plan part of the room availability form: two check boxes switch which floor
' panel is visible, and room buttons open the room view. The two CheckedChanged handlers always
' set each other's box to the opposite value, so the floor boxes behave like a pair of radio
' buttons. Every room button handler forwards to VerHabitacionDelBoton. That routine stores the
' button caption in LasVariables.VerHabitaNum and only then shows VerHabitacion modally. Hidden
' room check boxes store a room number taken from their control name instead.
Partial Public Class VerHabitaDisp
    Inherits System.Windows.Forms.Form

    Private Sub CheckBoxverpla1r_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxverpla1r.CheckedChanged
        If CheckBoxverpla1r.Checked = True Then
            ' Changing the other box runs its handler, which gives this box the value it already
            ' holds, so CheckedChanged does not fire again and the back-and-forth stops after one
            ' step.
            CheckBoxverpla2r.Checked = False
            Panel1Planta1r.Visible = True
            PanelPlanta2r.Visible = False ' Proponer visibilidad de Plata1
        Else
            ' Unchecking floor 1 forces floor 2 on, so the user can never leave both panels
            ' hidden.
            CheckBoxverpla2r.Checked = True
            Panel1Planta1r.Visible = False
            PanelPlanta2r.Visible = True ' Ocultar si desmarca Plata1'
        End If
    End Sub

    ''' <summary>
    ''' Mirrors the floor 1 handler, with the panels and boxes swapped.
    ''' </summary>
    Private Sub CheckBoxverpla2r_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxverpla2r.CheckedChanged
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

    ''' <summary>
    ''' Walks one level below the form's direct controls and reads each button's Text into a local
    ''' variable; no form state or shared variable is changed.
    ''' </summary>
    Private Sub Panel1arriba1_MouseClick(sender As Object, e As MouseEventArgs)
        For Each item As Control In Me.Controls
            For Each SubItem As System.Windows.Forms.Button In item.Controls
                If TypeOf SubItem Is Button Then
                    Dim nombrehabita As String = SubItem.Text
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Same traversal as the other panel MouseClick handlers.
    ''' </summary>
    Private Sub Panel1arriba2_MouseClick(sender As Object, e As MouseEventArgs)
        For Each item As Control In Me.Controls
            For Each SubItem As System.Windows.Forms.Button In item.Controls
                If TypeOf SubItem Is Button Then
                    Dim nombrehabita As String = SubItem.Text
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Same traversal as the other panel MouseClick handlers.
    ''' </summary>
    Private Sub Panel1dchlat_MouseClick(sender As Object, e As MouseEventArgs)
        For Each item As Control In Me.Controls
            For Each SubItem As System.Windows.Forms.Button In item.Controls
                If TypeOf SubItem Is Button Then
                    Dim nombrehabita As String = SubItem.Text
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Same traversal as the other panel MouseClick handlers.
    ''' </summary>
    Private Sub Panel1izqlat_MouseClick(sender As Object, e As MouseEventArgs)
        For Each item As Control In Me.Controls
            For Each SubItem As System.Windows.Forms.Button In item.Controls
                If TypeOf SubItem Is Button Then
                    Dim nombrehabita As String = SubItem.Text
                End If
            Next
        Next
    End Sub

    ' Botones de habitación: como en los otros planos, el texto del botón es el número de la
    ' habitación, que VerHabitacion lee de LasVariables.
    Private Sub VerHabitacionDelBoton(sender As Object, e As EventArgs)
        ' Because sender is typed Object, .text is resolved at run time; a button captioned "105"
        ' sets VerHabitaNum to "105".
        LasVariables.VerHabitaNum = sender.text

        ' ShowDialog blocks until VerHabitacion closes, which is why the room number has to be
        ' stored before this call.
        VerHabitacion.ShowDialog()
    End Sub

    ''' <summary>
    ''' Each room button handler below delegates here, so the room that opens depends only on the
    ''' clicked button's own caption, not on which handler ran.
    ''' </summary>
    Private Sub botonHabitacionPanel1arriba1_Click(sender As Object, e As EventArgs)
        VerHabitacionDelBoton(sender, e)
    End Sub

    Private Sub botonHabitacionPanel1arriba2_Click(sender As Object, e As EventArgs)
        VerHabitacionDelBoton(sender, e)
    End Sub

    Private Sub botonHabitacionPanel1dchlat_Click(sender As Object, e As EventArgs)
        VerHabitacionDelBoton(sender, e)
    End Sub

    Private Sub botonHabitacionPanel1izqlat_Click(sender As Object, e As EventArgs)
        VerHabitacionDelBoton(sender, e)
    End Sub

    Private Sub botonHabitacionPanel1iqzabaj_Click(sender As Object, e As EventArgs)
        VerHabitacionDelBoton(sender, e)
    End Sub

    Private Sub botonHabitacionPanel1iqzabaj2_Click(sender As Object, e As EventArgs)
        VerHabitacionDelBoton(sender, e)
    End Sub

    Private Sub botonHabitacionPanel1dchabaj2_Click(sender As Object, e As EventArgs)
        VerHabitacionDelBoton(sender, e)
    End Sub

    Private Sub botonHabitacionPanel1dchabaj_Click(sender As Object, e As EventArgs)
        VerHabitacionDelBoton(sender, e)
    End Sub

    Private Sub botonHabitacionPanel2arriba1_Click(sender As Object, e As EventArgs)
        VerHabitacionDelBoton(sender, e)
    End Sub

    Private Sub botonHabitacionPanel2arriba2_Click(sender As Object, e As EventArgs)
        VerHabitacionDelBoton(sender, e)
    End Sub

    Private Sub botonHabitacionPanel2dchlat_Click(sender As Object, e As EventArgs)
        VerHabitacionDelBoton(sender, e)
    End Sub

    Private Sub botonHabitacionPanel2izqlat_Click(sender As Object, e As EventArgs)
        VerHabitacionDelBoton(sender, e)
    End Sub

    Private Sub botonHabitacionPanel2dchabaj_Click(sender As Object, e As EventArgs)
        VerHabitacionDelBoton(sender, e)
    End Sub

    Private Sub botonHabitacionPanel2iqzabaj_Click(sender As Object, e As EventArgs)
        VerHabitacionDelBoton(sender, e)
    End Sub

    Private Sub botonHabitacionPanel2abajoextraiqz_Click(sender As Object, e As EventArgs)
        VerHabitacionDelBoton(sender, e)
    End Sub

    Private Sub botonHabitacionPanel2abajoextradch_Click(sender As Object, e As EventArgs)
        VerHabitacionDelBoton(sender, e)
    End Sub

    Private Sub botonHabitacionPanel2barco1_Click(sender As Object, e As EventArgs)
        VerHabitacionDelBoton(sender, e)
    End Sub

    Private Sub botonHabitacionPanel2barco2_Click(sender As Object, e As EventArgs)
        VerHabitacionDelBoton(sender, e)
    End Sub

    Private Sub botonHabitacionPanel2barco3_Click(sender As Object, e As EventArgs)
        VerHabitacionDelBoton(sender, e)
    End Sub

    Private Sub botonHabitacionPanel2barco4_Click(sender As Object, e As EventArgs)
        VerHabitacionDelBoton(sender, e)
    End Sub

    ' Las casillas de habitación de este plano están ocultas y la pantalla no tiene rejilla de
    ' reserva: solo se guarda el número de la habitación, como hacen los otros planos.
    Private Sub CheckBoxPlanta1_Click(sender As Object, e As EventArgs)
        ' Mid is 1-based and takes up to three characters starting at position 10, so a box named
        ' "CheckBoxH101" stores "101"; a shorter name yields fewer characters, or an empty string
        ' if the name has fewer than ten.
        LasVariables.VerHabitaNum = Mid(sender.name, 10, 3)
    End Sub

    Private Sub CheckBoxPlanta2_Click(sender As Object, e As EventArgs)
        ' Floor 2 boxes use the same name-slicing rule, so their names must place the room number
        ' at the same position.
        CheckBoxPlanta1_Click(sender, e)
    End Sub

End Class
