Imports System.Reflection

''' <summary>
''' Configuración › Bloqueo Habitaciones en la web: the room × night grid, a day header blocking every room
''' that night, a price edited, and only the changes saved. Own rooms 2021 and 2022, March 2053.
''' </summary>
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class ControlHabWebTests

    ''' <summary>
    ''' Runs after every test, including one stopped by a failed assertion, and disposes every form
    ''' still open so no screen from this test stays open into the next.
    ''' </summary>
    <TearDown>
    Public Sub Cerrar()
        CerrarTodo()
    End Sub

    <Test>
    Public Sub BloqueaUnDiaYCambiaUnPrecio()
        ' Three nights, 10 to 12 March, each priced at 90 for both rooms; Habitacion deletes and
        ' re-creates the room first, so the room's type, bed and capacity (4, 4, 3) are known on
        ' every run.
        Dim dias = {#3/10/2053#, #3/11/2053#, #3/12/2053#}
        Habitacion("2021", 1, 4, 4, 3) : Noches("2021", 90, dias)
        Habitacion("2022", 1, 4, 4, 3) : Noches("2022", 90, dias)
        Dim w As New ControlHabWeb()
        w.Show()
        ' Desde is later than Hasta, so the load must refuse the range.
        w.DateTimePickerDesde.Value = #3/12/2053#
        w.DateTimePickerHasta.Value = #3/10/2053#
        Responder()
        ' Pulsar calls the protected OnClick by reflection, so the button's own Click handlers run
        ' as if the user had clicked.
        Pulsar(w.btnCargar)
        Assert.That(Todo(), Does.Contain("El rango de fechas no es válido"))

        w.DateTimePickerDesde.Value = #3/10/2053#
        w.DateTimePickerHasta.Value = #3/12/2053#
        Pulsar(w.btnCargar)
        Dim rejilla = w.DataGridViewCuadrante
        ' Finds a room's row by NumHab with Single, so a missing or duplicated room fails the test
        ' here.
        Dim fila = Function(numero As String) rejilla.Rows.Cast(Of DataGridViewRow)().Single(Function(r) CStr(r.Cells("NumHab").Value) = numero)
        ' Each night has its own columns named by the date plus _Precio or _Bloque; a freshly
        ' loaded night shows its price as a Decimal (90D) and is not blocked (False).
        Assert.That({fila("2021").Cells("Tipo").Value, fila("2022").Cells("2053-03-12_Precio").Value, fila("2022").Cells("2053-03-11_Bloque").Value}, [Is].EqualTo({"Familiar", 90D, False}))

        ' Clicking the 11 March block header, with row index -1 for the header row, is expected to
        ' block that night in every room.
        Dim columna = rejilla.Columns("2053-03-11_Bloque").Index
        GetType(DataGridView).GetMethod("OnColumnHeaderMouseClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(rejilla,
            {New DataGridViewCellMouseEventArgs(columna, -1, 0, 0, New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))})
        ' The price of 2021 is edited only for the 12th; the assertion below expects no other row
        ' to change.
        fila("2021").Cells("2053-03-12_Precio").Value = 99D
        Responder()
        Pulsar(w.btnGuardar)
        Assert.That(Todo(), Does.Contain("Se han guardado"))
        ' Both rooms are blocked (1) only on the 11th, and only 2021 on the 12th has the new
        ' price; the expected "90,00" strings need a culture that uses a comma for decimals.
        Assert.That(Tabla("select FPNUMHABIT,FPFECHA,FPBLOQUEADAWEB,FPPRECIO from FECHASCONPRECIO where FPNUMHABIT in ('2021','2022') order by FPNUMHABIT,FPFECHA").Rows.Cast(Of DataRow)().
            Select(Function(r) $"{r(0)} {r(1):dd} {r(2)} {r(3)}"), [Is].EqualTo({"2021 10 0 90,00", "2021 11 1 90,00", "2021 12 0 99,00", "2022 10 0 90,00", "2022 11 1 90,00", "2022 12 0 90,00"}))
    End Sub

    <Test>
    Public Sub UnaNocheSinFilaNoImpideGuardarYDesbloquearTambienSeGuarda()
        ' Room 2023 has price rows for both nights, 20 and 21 June.
        Habitacion("2023", 1, 4, 4, 3) : Noches("2023", 80, #6/20/2054#, #6/21/2054#)
        ' Room 2024 has no row for the night of the 21st.
        Habitacion("2024", 1, 4, 4, 3) : Noches("2024", 80, #6/20/2054#)
        Dim w As New ControlHabWeb()
        w.Show()
        w.DateTimePickerDesde.Value = #6/20/2054#
        w.DateTimePickerHasta.Value = #6/21/2054#
        Pulsar(w.btnCargar)
        Dim rejilla = w.DataGridViewCuadrante
        Dim columna = rejilla.Columns("2054-06-21_Bloque").Index
        ' The header click is kept in a lambda so the same column can be clicked twice to block
        ' the night and then unblock it.
        Dim cabecera = Sub() GetType(DataGridView).GetMethod("OnColumnHeaderMouseClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(rejilla,
            {New DataGridViewCellMouseEventArgs(columna, -1, 0, 0, New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))})
        ' Valor returns Nothing when no row matches, and CInt turns that into 0, so a missing row
        ' would read the same as unblocked.
        Dim bloqueada = Function() CInt(Valor("select FPBLOQUEADAWEB from FECHASCONPRECIO where FPNUMHABIT = '2023' and FPFECHA = @p0", #6/21/2054#))

        cabecera()
        ' Room 2024 has no price row for the 21st, so its cell stays DBNull after the header click
        ' instead of becoming True.
        Assert.That(rejilla.Rows.Cast(Of DataGridViewRow)().Single(Function(r) CStr(r.Cells("NumHab").Value) = "2024").Cells(columna).Value, [Is].EqualTo(DBNull.Value))
        Responder()
        Pulsar(w.btnGuardar)
        Assert.That(Todo(), Does.Contain("Se han guardado"))
        ' The save went through even with the missing night; room 2023's row is now blocked.
        Assert.That(bloqueada(), [Is].EqualTo(1))
        ' Unblocked again without loading the grid again.
        cabecera()
        ' Second save on the same loaded grid: the second header click turned the block off, and
        ' that change must be written too.
        Responder()
        Pulsar(w.btnGuardar)
        Assert.That(Todo(), Does.Contain("Se han guardado"))
        Assert.That(bloqueada(), [Is].EqualTo(0))
    End Sub
End Class
