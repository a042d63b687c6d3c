''' <summary>Configuración › Límite restaurante: the covers and menus allowed each day, seen and changed for a week of April 2051.</summary>
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class BloqueoRestauranteTests

    ''' <summary>
    ''' TearDown runs after each test, whether it passes or fails, so the screens opened here are
    ''' closed before the next test starts.
    ''' </summary>
    <TearDown>
    Public Sub Cerrar()
        CerrarTodo()
    End Sub

    <Test>
    Public Sub VeYCambiaLosLimitesDeCadaDiaDeUnaSemana()
        ' The calendar rows as Creafechas makes them, Monday 10 to Sunday 16 April (semana 1 to 7).
        For d = 10 To 16
            ' The insert is guarded by "not exists", so a day already in FECHAS keeps the limits
            ' it has. semana is d - 9, which gives 1 for 10 April up to 7 for 16 April.
            Tabla("insert into FECHAS (dia,semana,limitrest,LimiteMenus,LimiteCartas) select @p0,@p1,150,100,50 where not exists (select dia from FECHAS where dia = @p0)",
                  New Date(2051, 4, d).ToString("dd/MM/yyyy"), d - 9)
        Next
        Dim pantalla As New BloqueoRestaurante()
        pantalla.Show()
        pantalla.DateTimePickerwdesder.Value = #4/10/2051#
        pantalla.DateTimePickerwhastar.Value = #4/16/2051#
        Pulsar(pantalla.PictureBox5r)
        Dim rejilla = pantalla.DataGridViewverbloqueoWr
        Assert.That(rejilla.Rows.Count, [Is].EqualTo(7))
        Assert.That({rejilla.Rows(0).Cells("Fecha").Value, rejilla.Rows(5).Cells("Fecha").Value}, [Is].EqualTo({"lunes, 10 abril 2051", "sábado, 15 abril 2051"}))
        ' Only rows 5 and 6, Saturday 15 and Sunday 16, are expected with an IndianRed date cell.
        ' The five weekdays before them are not.
        Assert.That(rejilla.Rows.Cast(Of DataGridViewRow)().Select(Function(r) r.Cells("Fecha").Style.BackColor = Drawing.Color.IndianRed), [Is].EqualTo({False, False, False, False, False, True, True}))

        rejilla.Rows(5).Cells("limite").Value = 300
        rejilla.Rows(5).Cells("Menus").Value = 220
        rejilla.Rows(5).Cells("Cartas").Value = 80
        Responder()
        Pulsar(pantalla.PictureBox1r)
        Assert.That(Todo(), Does.Contain("Actualizado con éxito"))
        ' Only limite and Menus are stored: the Cartas cell set to 80 leaves LimiteCartas at its
        ' inserted 50.
        Assert.That(Tabla("select limitrest,LimiteMenus,LimiteCartas from FECHAS where dia = '15/04/2051'").Rows(0).ItemArray, [Is].EqualTo({300, 220, 50}))
        ' The other six days keep 150 and 100, so the update touched 15 April alone.
        Assert.That(Valor("select count(*) from FECHAS where dia between '10/04/2051' and '16/04/2051' and limitrest = 150 and LimiteMenus = 100"), [Is].EqualTo(6))
        ' After saving, the grid shows the stored 50 again rather than the 80 that was typed.
        Assert.That(rejilla.Rows(5).Cells("Cartas").Value, [Is].EqualTo(50))
    End Sub

    <Test>
    Public Sub CambiaUnLimiteEnUnPuestoConFechasSinCeros()
        For d = 3 To 9
            Tabla("insert into FECHAS (dia,semana,limitrest,LimiteMenus,LimiteCartas) select @p0,@p1,150,100,50 where not exists (select dia from FECHAS where dia = @p0)",
                  New Date(2051, 4, d).ToString("dd/MM/yyyy"), d - 2)
        Next
        ' The short date pattern d/M/yyyy writes 4/4/2051 instead of 04/04/2051. The culture is
        ' cloned so that the thread's own culture object is not changed, and it is restored in
        ' Finally.
        Dim cultura = Threading.Thread.CurrentThread.CurrentCulture
        Dim sinCeros = CType(cultura.Clone(), Globalization.CultureInfo)
        sinCeros.DateTimeFormat.ShortDatePattern = "d/M/yyyy"
        Threading.Thread.CurrentThread.CurrentCulture = sinCeros
        Try
            Dim pantalla As New BloqueoRestaurante()
            pantalla.Show()
            ' The pickers carry a time of day, so the search has to find the days of 3 to 9 April
            ' even though these values are not at midnight.
            pantalla.DateTimePickerwdesder.Value = #4/3/2051 10:30:00 AM#
            pantalla.DateTimePickerwhastar.Value = #4/9/2051 10:30:00 AM#
            Responder()
            Pulsar(pantalla.PictureBox5r)
            Dim rejilla = pantalla.DataGridViewverbloqueoWr
            Assert.That(rejilla.Rows.Count, [Is].EqualTo(7), Todo())
            ' Rows start at 3 April, so row 1 is 4 April, which is the day read back as
            ' '04/04/2051'.
            rejilla.Rows(1).Cells("limite").Value = 120
            Pulsar(pantalla.PictureBox1r)
            Assert.That(Todo(), Does.Contain("Actualizado con éxito"))
            Assert.That(Valor("select limitrest from FECHAS where dia = '04/04/2051'"), [Is].EqualTo(120))
            Assert.That(rejilla.Rows.Count, [Is].EqualTo(7))
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = cultura
        End Try
    End Sub
End Class
