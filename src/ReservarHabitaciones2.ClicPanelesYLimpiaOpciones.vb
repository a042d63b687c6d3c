' Handles mouse clicks on four panels of the reservation form and resets its extra-option
' controls; each panel handler scans buttons one level down, while LimpiaOpciones clears three
' checkbox and combo box pairs plus the observations box.
Imports System.Drawing.Printing

Partial Public Class ReservarHabitaciones2
    Inherits System.Windows.Forms.Form

    Private Sub Panel1arriba1_MouseClick(sender As Object, e As MouseEventArgs) Handles Panel1arriba1.MouseClick
        ' Only controls directly inside the form's top-level controls are examined, so buttons
        ' placed straight on the form or nested deeper are not reached.
        For Each C As Control In Me.Controls
            For Each Boton As Control In C.Controls
                If TypeOf Boton Is Button Then
                    Dim texto = Boton.Text
                End If
            Next
        Next
    End Sub

    Private Sub Panel1arriba2_MouseClick(sender As Object, e As MouseEventArgs) Handles Panel1arriba2.MouseClick


        ' Same one-level button scan as the other panel handlers.
        For Each C As Control In Me.Controls
            For Each Boton As Control In C.Controls
                If TypeOf Boton Is Button Then
                    Dim texto = Boton.Text
                End If
            Next
        Next

    End Sub
    Private Sub Panel1dchlat_MouseClick(sender As Object, e As MouseEventArgs) Handles Panel1dchlat.MouseClick
        For Each C As Control In Me.Controls
            For Each Boton As Control In C.Controls
                If TypeOf Boton Is Button Then
                    Dim texto = Boton.Text
                End If
            Next
        Next
    End Sub
    Private Sub Panel1izqlat_MouseClick(sender As Object, e As MouseEventArgs) Handles Panel1izqlat.MouseClick
        For Each C As Control In Me.Controls
            For Each Boton As Control In C.Controls
                If TypeOf Boton Is Button Then
                    Dim texto = Boton.Text
                End If
            Next
        Next
    End Sub

    Private Sub LimpiaOpciones()
        'LIMPIA LOS CHECKED DEL PANEL COMPLETADO
        CheckBoxConUsoRed.Checked = False
        ' Each checkbox is cleared with its paired combo box, so no option keeps a leftover value.
        ComboBoxUsoReducido.Text = ""

        ' Unchecking raises CheckedChanged on any box that was checked.
        CheckBoxconsup.Checked = False
        ComboBoxsup.Text = ""

        CheckBoxConCuna.Checked = False
        ComboBoxcuna.Text = ""
        ' Free-text observations are reset as well.
        TextBoxObservaPis.Text = ""
    End Sub

End Class
