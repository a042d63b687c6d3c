''' <summary>
''' The configuration and overview screens, each driven through its own buttons on its own
''' names and dates (2041).
''' </summary>
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class PantallasConfiguracionTests

    <TearDown>
    Public Sub Cerrar()
        ' Runs after every test, pass or fail, since the tests show forms without disposing them.
        CerrarTodo()
    End Sub

    ''' <summary>Puts a value in the cell of the grid's row whose first cell holds clave, or of its last row.</summary>
    Private Shared Sub Escribe(rejilla As DataGridView, clave As Object, columna As String, valor As Object)
        ' Object Equals compares both value and type, so clave 3 (an Integer) matches only a cell
        ' holding Integer 3, not Decimal 3. With clave Nothing every row matches and Last picks
        ' the grid's final row. Last throws when no row matches.
        Dim fila = rejilla.Rows.Cast(Of DataGridViewRow)().Last(Function(r) clave Is Nothing OrElse Equals(r.Cells(0).Value, clave))
        ' The cell is made current before its value is set, as a user selects a cell before
        ' typing.
        rejilla.CurrentCell = fila.Cells(columna)
        fila.Cells(columna).Value = valor
    End Sub

    ''' <summary>
    ''' A menu saved without a price must be refused. Once it is priced, both the new menu type and
    ''' the new category must show up in the combo boxes of AñadirMenus.
    ''' </summary>
    <Test>
    Public Sub ContrlMenusAñadeUnTipoYUnaCategoriaQueOfreceAñadirMenus()
        Dim menus As New ContrlMenus()
        menus.Show()
        Escribe(menus.DataGridViewdatos, Nothing, "MEUNOMBRE", "Menu peregrino 2041")
        Escribe(menus.DataGridViewdatos2, Nothing, "CMNOMBRE", "Entrantes 2041")
        Responder()
        Pulsar(menus.PictureBoxaccion)
        Assert.That(Todo(), Does.Contain("Falta poner el precio o es negativo"))

        Escribe(menus.DataGridViewdatos, Nothing, "MEUPRECIO", 12.5D)
        Responder()
        Pulsar(menus.PictureBoxaccion)
        Assert.That(Todo(), Does.Contain("Menús guardados con exito"))

        Dim añadir As New AñadirMenus()
        añadir.Show()
        Assert.That(añadir.ComboBoxtmenu.Items.Cast(Of DataRowView)().Select(Function(r) r("MEUNOMBRE")), Has.Member("Menu peregrino 2041"), Todo())
        Assert.That(añadir.ComboBoxcatpla.Items.Cast(Of DataRowView)().Select(Function(r) r("CMNOMBRE")), Has.Member("Entrantes 2041"))
    End Sub

    <Test>
    Public Sub ControlRegimenCambiaElPrecioQueOfreceLaNuevaReserva()
        Dim regimen As New ControlRegimen()
        regimen.Show()
        Try
            ' The value -5 goes to the row whose first cell is 3, the same TCOID that the Finally
            ' resets.
            Escribe(regimen.DataGridViewdatos, 3, "TCOPRECIO", -5D)
            Responder()
            Pulsar(regimen.PictureBoxaccion)
            Assert.That(Todo(), Does.Contain("Falta poner el precio o es negativo"))

            Escribe(regimen.DataGridViewdatos, 3, "TCOPRECIO", 21.5D)
            Responder()
            Pulsar(regimen.PictureBoxaccion)
            Assert.That(Todo(), Does.Contain("Precios guardados con exito"))

            Dim reserva As New NuevaReserva2()
            reserva.Show()
            reserva.CheckBoxnrMPce.Checked = True
            ' With the meal option ticked, the new reservation's price text must hold the 21.5
            ' just saved. CDec reads that text under the current culture.
            Assert.That(CDec(reserva.TextBoxprecionr2.Text), [Is].EqualTo(21.5D), Todo())
        Finally
            ' Puts TCOPRECIO back to 18 even when an assertion failed, so later tests see that
            ' price.
            Tabla("update TIPOCOMIDA set TCOPRECIO = 18 where TCOID = 3")
        End Try
    End Sub

    <Test>
    Public Sub TotalesHospederiaCuentaHabitacionesYPaxOcupadosYLibres()
        Habitacion("TH41A", 1)
        Habitacion("TH41B", 1, capacidad:=3)
        ' Each day is inserted only if it is missing, so reruns do not duplicate FECHAS rows.
        For Each fecha In {"09/03/2041", "10/03/2041", "11/03/2041"}
            Tabla("insert into FECHAS (dia) select @p0 where not exists (select dia from FECHAS where dia = @p0)", fecha)
        Next
        Tabla("insert into DETALLERESERVAS (DRESFECHA,DRESHABITACION,DRESPAXREAL) values ('10/03/2041','TH41A',2)")
        Dim totales As New TotalesHospederia()
        totales.Show()
        totales.DateTimePickerdesde.Value = #3/11/2041#
        ' A hasta date earlier than desde must be refused.
        totales.DateTimePickerhasta.Value = #3/9/2041#
        Responder()
        Pulsar(totales.PictureBoxaccion)
        Assert.That(Todo(), Does.Contain("La fecha hasta no puede ser anterior a la fecha desde"))

        totales.DateTimePickerdesde.Value = #3/9/2041#
        totales.DateTimePickerhasta.Value = #3/11/2041#
        Pulsar(totales.PictureBoxaccion)
        ' The expected room count is read from the whole table with the same filter, because rooms
        ' from other tests also count. For example, 40 rooms gives {40, 1, 39, 2} for 10/03, where
        ' TH41A is the room occupied by 2 pax.
        Dim habitaciones = CInt(Valor("select count(*) from HABITACIONES where HATIPOESTACIA = 1 and HAESTADO <= 2"))
        Dim filas = totales.DataGridViewdatos.Rows
        ' There is one row per day from 9 to 11 March, so row 0 is the 9th and row 1 is the 10th.
        Assert.That(filas.Count, [Is].EqualTo(3), Todo())
        Assert.That({filas(1).Cells("Habitaciones").Value, filas(1).Cells("Ocupadas").Value, filas(1).Cells("Libres").Value, filas(1).Cells("PAXOcupados").Value},
                    [Is].EqualTo({habitaciones, 1, habitaciones - 1, 2}))
        Assert.That(filas(0).Cells("Ocupadas").Value, [Is].EqualTo(0))
    End Sub

    ''' <summary>
    ''' Two rooms priced on two May days make 4 room-nights. One of them is reserved, so May must
    ''' show 4 rooms, 1 occupied and 25 %.
    ''' </summary>
    <Test>
    Public Sub VerDisponibilidadDaLaOcupacionDeCadaMesDelAño()
        For Each numero In {"VD41A", "VD41B"}
            For Each fecha In {"01/05/2041", "02/05/2041"}
                Tabla("insert into FECHASCONPRECIO (FPFECHA,FPNUMHABIT) values (@p0,@p1)", fecha, numero)
            Next
        Next
        Tabla("insert into DETALLERESERVAS (DRESFECHA,DRESHABITACION) values ('01/05/2041','VD41A')")
        Dim grafico As New VerDisponibilidad()
        grafico.Show()
        grafico.DateTimePickerdesde.Value = #1/1/2041#
        Responder()
        Pulsar(grafico.PictureBoxaccion)
        ' Single fails unless exactly one row belongs to month 5.
        Dim mayo = grafico.DataGridViewdatos.Rows.Cast(Of DataGridViewRow)().Single(Function(r) r.Cells("mes").Value = 5)
        Assert.That({mayo.Cells("nombremes").Value, mayo.Cells("habitaciones").Value, mayo.Cells("ocupadas").Value, mayo.Cells("porcentaje").Value},
                    [Is].EqualTo({"mayo", 4, 1, 25D}), Todo())
        Assert.That(mayo.Cells("grafico").Value, [Is].EqualTo(StrDup(12, "█")))
    End Sub
End Class
