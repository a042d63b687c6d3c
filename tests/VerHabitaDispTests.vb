Imports System.Drawing

''' <summary>
''' Reservas › Ver habitaciones disponibles (VerHabitaDisp): the floor plan of a date in June 2049 with the free
''' and the booked rooms, the feature filter and a room's details.
''' </summary>
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class VerHabitaDispTests

    <TearDown>
    Public Sub Cerrar()
        CerrarTodo()
    End Sub

    <Test>
    Public Sub PintaLasHabitacionesLibresYOcupadasDelDiaYEnseñaUna()
        CreaHabitaciones(#6/2/2049#, 1)
        Dim id = NuevaEstancia("Tomas Ocupa", #6/2/2049#, #6/4/2049#, 4, {4, 5, 4, 90})
        Tabla("update DETALLERESERVAS set DRESHABITACION = '157' where DRESIDRESERVA = @p0", id)
        ' The main window the program opens at login, which the screens reach as Principal.
        Dim principal = Global.SelbeVel.My.MyProject.Forms.Principal
        principal.Show()
        Responder()
        principal.VerHabitaDispToolStripMenuItem.PerformClick()
        Dim plano = principal.PanelContenedor.Controls.OfType(Of VerHabitaDisp)().Single()
        plano.DateTimePickerNRINIhd.Value = #6/3/2049#
        Pulsar(plano.PictureBox1)
        Assert.That(Todo(), [Is].Empty)
        Assert.That({plano.Buttonh156.BackColor, plano.Buttonh157.BackColor}, [Is].EqualTo({Color.LimeGreen, Color.Red}))
        Assert.That(plano.LabelPaxocuphd.Text, [Is].EqualTo("8"))
        Assert.That(plano.LabelresPAXhd.Text, [Is].EqualTo(CStr(CInt(Valor("select sum(HACAPACIDAD) from HABITACIONES")) - 8)))

        plano.CheckBoxresignoraref.Checked = False
        Pulsar(plano.PictureBox2)
        Assert.That(Todo(), Does.Contain("Selecciona que tipo de reforma quieres ver"))

        Dim ficha As String = Nothing
        Responder(New Action(Of Form)(Sub(f)
                                          ficha = CStr(CType(f, VerHabitacion).DataGridViewvhhabita.Rows(0).Cells("CHNOMBRE").Value)
                                          f.Close()
                                      End Sub))
        plano.CheckBoxverpla1r.Checked = True
        plano.Buttonh156.PerformClick()
        Assert.That(ficha, [Is].EqualTo("Familiar"))
    End Sub
End Class
