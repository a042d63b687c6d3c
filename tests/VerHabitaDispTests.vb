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

    <Test>
    Public Sub MarcaOcupadasLaEstanciaDentroDelPeriodoLa255YLaDelBarco()
        CreaHabitaciones(#7/2/2049#, 1)
        Habitacion("255", 1)
        ' A berth of the boat: room 7 is the button B7, as the booking screens name it.
        Habitacion("7", 1)
        ' 156 leaves on the first day, 157 stays within the period, 255 covers its first night and the berth its last.
        For Each estancia In {({"156", #6/30/2049#, #7/2/2049#}), ({"157", #7/4/2049#, #7/6/2049#}), ({"255", #7/1/2049#, #7/3/2049#}), ({"7", #7/9/2049#, #7/12/2049#})}
            Dim id = NuevaEstancia("Vera " & CStr(estancia(0)), CDate(estancia(1)), CDate(estancia(2)), 2, {2, 2, 2, 60})
            Tabla("update DETALLERESERVAS set DRESHABITACION = @p0 where DRESIDRESERVA = @p1", estancia(0), id)
        Next
        Dim principal = Global.SelbeVel.My.MyProject.Forms.Principal
        principal.Show()
        Responder()
        ' The period of the reservation the plan is opened for, as Gestión de reservas leaves it.
        Dim antes = {rrfechaini, rrfechafin}
        rrfechaini = "02/07/2049"
        rrfechafin = "10/07/2049"
        Try
            principal.VerHabitaDispToolStripMenuItem.PerformClick()
        Finally
            rrfechaini = antes(0)
            rrfechafin = antes(1)
        End Try
        Dim plano = principal.PanelContenedor.Controls.OfType(Of VerHabitaDisp)().Single()
        Assert.That(Todo(), [Is].Empty)
        Assert.That({plano.Buttonh156.BackColor, plano.Buttonh157.BackColor, plano.Buttonh255.BackColor, plano.ButtonB7.BackColor},
                    [Is].EqualTo({Color.LimeGreen, Color.Red, Color.Red, Color.Red}))
        Assert.That({plano.CheckBoxh156.Enabled, plano.CheckBoxh157.Enabled, plano.CheckBoxB7.Enabled}, [Is].EqualTo({True, False, False}))

        plano.DateTimePickerNRINIhd.Value = #7/2/2049#
        plano.DateTimePickerNRFINhd.Value = #7/10/2049#
        Pulsar(plano.PictureBox1)
        Assert.That(Todo(), [Is].Empty)
        Assert.That({plano.Buttonh156.BackColor, plano.Buttonh157.BackColor, plano.Buttonh255.BackColor, plano.ButtonB7.BackColor},
                    [Is].EqualTo({Color.LimeGreen, Color.Red, Color.Red, Color.Red}))
        ' A line a night: 157 two nights of 4, 255 two lines of 2 and the berth three of 2.
        Assert.That(plano.LabelPaxocuphd.Text, [Is].EqualTo("18"))

        ' A day nobody stays: nothing taken, the whole house free.
        plano.DateTimePickerNRINIhd.Value = #8/20/2049#
        Pulsar(plano.PictureBox1)
        Assert.That({plano.LabelPaxocuphd.Text, plano.LabelresPAXhd.Text}, [Is].EqualTo({"0", CStr(Valor("select sum(HACAPACIDAD) from HABITACIONES"))}))
    End Sub
End Class
