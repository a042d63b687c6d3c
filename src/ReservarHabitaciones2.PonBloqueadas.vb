' Shades and disables the controls of blocked rooms: for each row of miArrayHabitaciones whose
' column 31 is "1", the matching button turns light sky blue and is disabled, and the matching
' check box is disabled and cleared, with control names built from the room number in column 1.
Partial Public Class ReservarHabitaciones2
    Inherits System.Windows.Forms.Form

    Function PonBloqueadas()

        Dim habitacion As String
        Dim bloqueada As Boolean

        For indice = 0 To cuantashabitaciones - 1
            habitacion = miArrayHabitaciones(indice, 1).Trim
            ' Only the exact text "1" counts as blocked; any other value leaves the room's
            ' controls unchanged.
            bloqueada = miArrayHabitaciones(indice, 31) = "1"
            If bloqueada = True Then
                Dim nameCheckBox As String
                Dim nameButton As String

                Dim controlesPadre As Control() = {
                    Panel1arriba1, Panelbarco1, Panelbarco2, Panelbarco3, Panelbarco4, Panel1arriba2, Panel2arriba2, Panel1dchlat, Panel1dchabaj2, Panel1dchabaj, Panel1izqlat, Panel1iqzabaj, Panel1iqzabaj2, Panel2arriba1, Panel2dchlat, Panel2dchabaj, Panel2izqlat, Panel2iqzabaj
                }

                ' Numbers above 30 take the h prefix and others b, so room 45 gives CheckBoxh45
                ' and room 12 gives CheckBoxb12; CDbl raises an error if column 1 isn't numeric.
                nameCheckBox = If(CDbl(habitacion) > 30, "CheckBoxh" & habitacion, "CheckBoxb" & habitacion)
                nameButton = If(CDbl(habitacion) > 30, "Buttonh" & habitacion, "Buttonb" & habitacion)

                For Each contenedor In controlesPadre
                    ' Only each panel's direct children are searched, matching the name without
                    ' regard to case.
                    Dim boton = contenedor.Controls.OfType(Of Button)().FirstOrDefault(Function(b) b.Name.Equals(nameButton, StringComparison.InvariantCultureIgnoreCase))
                    If boton IsNot Nothing Then
                        boton.BackColor = Color.LightSkyBlue
                        boton.Enabled = False
                        Exit For
                    End If
                Next

                ' Check boxes are sought only among Panel1Planta1's direct children.
                Dim checkBox = Panel1Planta1.Controls.OfType(Of CheckBox)().FirstOrDefault(Function(c) c.Name.Equals(nameCheckBox, StringComparison.InvariantCultureIgnoreCase))
                If checkBox IsNot Nothing Then
                    checkBox.Enabled = False
                    checkBox.Checked = False
                End If
            End If
        Next

    End Function

End Class
