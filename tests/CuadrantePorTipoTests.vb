''' <summary>
''' Control › Cuadrantes › Por tipo de habitación: free or booked rooms of each kind a day, and its Excel.
''' Rooms 1743-1744 of a kind of their own (type 5, bed 5, 6 places), July 2050.
''' </summary>
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class CuadrantePorTipoTests

    <TearDown>
    Public Sub Cerrar()
        ' Disposes every form left open after each test.
        CerrarTodo()
    End Sub

    ''' <summary>
    ''' Builds the shared July setup: two rooms of type 5, bed 5 and 6 places, with price rows for
    ''' the month, and stays of 3 to 5 July in 1743 and 5 to 6 July in 1744. The month and year are
    ''' set through the combo text, and Responder clears the dialog queue before the caller clicks.
    ''' </summary>
    Private Shared Function Cuadrante() As CuadrantePorTipo
        Habitacion("1743", 1, 5, 5, 6) : Habitacion("1744", 1, 5, 5, 6)
        DiasConPrecio(2050, 7, "1743", "1744")
        Reserva("Julio Uno", #7/3/2050#, #7/6/2050#, "S", "1743")
        Reserva("Julio Dos", #7/5/2050#, #7/7/2050#, "S", "1744")
        Dim pantalla As New CuadrantePorTipo()
        pantalla.Show()
        pantalla.ComboBoxcpmeso.Text = "JULIO"
        pantalla.ComboBoxcpañoo.Text = "2050"
        Responder()
        Return pantalla
    End Function

    ''' <summary>
    ''' Reads the named day columns from the single row whose codigo is "05056"; Single fails if
    ''' that row is missing or repeated.
    ''' </summary>
    Private Shared Function Dias(pantalla As CuadrantePorTipo, ParamArray columnas() As String) As Object()
        Dim fila = pantalla.DataGridViewculib.Rows.Cast(Of DataGridViewRow)().Single(Function(r) CStr(r.Cells("codigo").Value) = "05056")
        Return columnas.Select(Function(c) fila.Cells(c).Value).ToArray()
    End Function

    <Test>
    Public Sub CuentaLasLibresOLasOcupadasDeCadaTipo()
        Dim pantalla = Cuadrante()
        Pulsar(pantalla.PictureBoxactrec)
        ' Free rooms by day: D1 and D7 have both rooms free (2), D3 and D6 have one (1), and on D5
        ' both are booked, so the cell is DBNull rather than 0.
        Assert.That(Dias(pantalla, "D1", "D3", "D5", "D6", "D7"), [Is].EqualTo({2, 1, DBNull.Value, 1, 2}), Todo())

        ' Ticking occupied clears the available box, so the counts are reversed: D1 is DBNull, D5
        ' counts both booked rooms.
        pantalla.CheckBoxverocup.Checked = True
        Assert.That(pantalla.CheckBoxverdisp.Checked, [Is].False)
        Pulsar(pantalla.PictureBoxactrec)
        Assert.That(Dias(pantalla, "D1", "D3", "D5", "D6"), [Is].EqualTo({DBNull.Value, 1, 2, 1}), Todo())
    End Sub

    <Test>
    Public Sub ExportaElCuadranteAExcel()
        Dim pantalla = Cuadrante()
        Pulsar(pantalla.PictureBoxactrec)
        ' ExcelMostrado runs the export click and opens the workbook that the program logged as
        ' opened, so files from other runs in the same folder are not read.
        Dim hoja = ExcelMostrado(Sub() Pulsar(pantalla.PictureBox1CCLI))
        ' The code goes into Excel as a number, as Excel reads any numeric text.
        Dim fila = hoja.Column(1).CellsUsed().Single(Function(c) c.GetString() = "5056").Address.RowNumber
        ' The headers are on row 7, with codigo in column 1; the kind's row is found through its
        ' code.
        Assert.That({hoja.Cell(7, 1).GetString(), hoja.Cell(7, 3).GetString(), hoja.Cell(fila, 2).GetString(), hoja.Cell(fila, 3).GetString(), hoja.Cell(fila, 7).GetString()},
                    [Is].EqualTo({"codigo", "D1", "Barco - Matrimonio y dos camas - Pax 6", "2", ""}))
        Assert.That(hoja.Cell(4, 4).GetString(), [Is].EqualTo("Listado ocupación por tipo"))
    End Sub
End Class
