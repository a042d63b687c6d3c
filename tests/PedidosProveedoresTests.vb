''' <summary>
''' Proveedores › Añadir albaran: the lines of a supplier's delivery note with the note's total, and deleting
''' a line, with products made in Proveedores › Nuevo Producto. Own suppliers, products and notes of 2053.
''' </summary>
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class PedidosProveedoresTests

    <TearDown>
    Public Sub Cerrar()
        ' Runs after every test, pass or fail, because the forms shown here are not all disposed.
        CerrarTodo()
    End Sub

    ''' <summary>A product made in Nuevo Producto: Alimentación, the given family, sold by the bottle in kg, 10 % VAT.</summary>
    Private Shared Sub NuevoProducto(nombre As String, familia As Integer)
        ' Fills every field the screen asks for and stops the test if the save fails. The form is
        ' then disposed so it does not stay open.
        Dim p As New NuevoProducto()
        p.Show()
        p.TextBoxprnom.Text = nombre
        p.ComboBoxprcat.SelectedValue = 1
        p.ComboBoxprfam.SelectedValue = familia
        p.ComboBoxpruni.SelectedValue = 3
        p.ComboBoxprtpeso.SelectedValue = 1
        p.TextBoxprpeso.Text = "1,5"
        p.ComboBoxpriva.Text = "10"
        Responder()
        Pulsar(p.PictureBoxaccion)
        Assert.That(Todo(), Does.Contain("Producto añadido con exito"))
        p.Dispose()
    End Sub

    Private Shared Sub Linea(p As PedidosProveedores, producto As String, cantidad As String, precio As String)
        ' Clears the selection so that only the named product row is selected. Single throws if
        ' that name is missing or repeated.
        p.DataGridViewnprod.ClearSelection()
        p.DataGridViewnprod.Rows.Cast(Of DataGridViewRow)().Single(Function(r) CStr(r.Cells("Nombre").Value) = producto).Selected = True
        p.TextBoxpdcant.Text = cantidad
        p.TextBoxprecio.Text = precio
        Responder()
        Pulsar(p.PictureBoxañañ)
    End Sub

    ''' <summary>
    ''' Each line becomes "name total", with the total formatted to two decimals in the current
    ''' culture, for example "TOMATE ALBARAN 2053 10,00".
    ''' </summary>
    Private Shared Function Lineas(p As PedidosProveedores) As List(Of String)
        Return p.DataGridViewañaped.Rows.Cast(Of DataGridViewRow)().Select(Function(r) $"{r.Cells("PRNOMBRE").Value} {r.Cells("Total").Value:0.00}").ToList()
    End Function

    ''' <summary>
    ''' Each line costs quantity × price: 4 × 2,5 = 10,00 and 3 × 1,20 = 3,60, so the note totals
    ''' 13,6. Removing the second line leaves 10. Each added line leaves a trace with action 26, and
    ''' the removal leaves one with action 27.
    ''' </summary>
    <Test>
    Public Sub AlbaranConDosLineasYSuTotalYBorrarUna()
        Tabla("insert into PROVEEDORES (PRONOMBRE,PROCIF,PROIDCATEGORIA,PROFORMAPAGO) values ('HUERTAS ALBARAN 2053','B20530001',1,'3')")
        Tabla("insert into PROVEEDORES (PRONOMBRE,PROCIF,PROIDCATEGORIA,PROFORMAPAGO) values ('BODEGAS ALBARAN 2053','B20530002',2,'3')")
        NuevoProducto("TOMATE ALBARAN 2053", 2)
        NuevoProducto("ZUMO ALBARAN 2053", 3)

        Dim p As New PedidosProveedores()
        p.Show()
        ' Exactly two products must end with that suffix, the two just made, so any other product
        ' with it makes this fail.
        Assert.That(p.DataGridViewnprod.Rows.Cast(Of DataGridViewRow)().Count(Function(r) CStr(r.Cells("Nombre").Value) Like "* ALBARAN 2053"), [Is].EqualTo(2))
        p.ComboBoxprov.Text = "HUERTAS ALBARAN 2053"
        p.DateTimePickerahnap.Value = #3/5/2053#
        p.TextBoxalbaran.Text = "ALB-2053-1"
        Linea(p, "TOMATE ALBARAN 2053", "", "2,50")
        Assert.That(Todo(), Does.Contain("No se ha puesto la cantidad"))
        Linea(p, "TOMATE ALBARAN 2053", "4", "dos")
        Assert.That(Todo(), Does.Contain("han de ser números"))
        ' Neither refused line reached the grid.
        Assert.That(p.DataGridViewañaped.Rows.Count, [Is].EqualTo(0))

        ' A price written with a point, "2.5", is accepted and gives a line total of 10,00.
        Linea(p, "TOMATE ALBARAN 2053", "4", "2.5")
        Linea(p, "ZUMO ALBARAN 2053", "3", "1,20")
        Assert.That(Lineas(p), [Is].EqualTo({"TOMATE ALBARAN 2053 10,00", "ZUMO ALBARAN 2053 3,60"}), Todo())
        Assert.That(p.DataGridViewtotped.Rows(0).Cells("total").Value, [Is].EqualTo(13.6D))
        Assert.That(p.DataGridViewtotped.Rows(0).Cells("PDFECHA").Value, [Is].EqualTo(#3/5/2053#))
        Assert.That(Valor("select count(*) from TRAZAS where TZIDACCION = 26 and TZOBSERVACION like '% al albarán ALB-2053-1'"), [Is].EqualTo(2))

        ' Products of this supplier: those on its notes.
        Pulsar(p.PictureBox1)
        ' After the click, the product list holds only the products on this supplier's notes, in
        ' this order.
        Assert.That(p.DataGridViewnprod.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells("Nombre").Value)), [Is].EqualTo({"TOMATE ALBARAN 2053", "ZUMO ALBARAN 2053"}))

        p.DataGridViewañaped.ClearSelection()
        Responder()
        Pulsar(p.PictureBoxañel)
        Assert.That(Todo(), Does.Contain("No se ha seleccionado nada"))
        ' Row 1 is the second line, the juice.
        p.DataGridViewañaped.Rows(1).Selected = True
        Pulsar(p.PictureBoxañel)
        Assert.That(Lineas(p), [Is].EqualTo({"TOMATE ALBARAN 2053 10,00"}), Todo())
        Assert.That(p.DataGridViewtotped.Rows(0).Cells("total").Value, [Is].EqualTo(10D))
        Assert.That(Valor("select count(*) from TRAZAS where TZIDACCION = 27 and TZOBSERVACION = 'Eliminado el producto ZUMO ALBARAN 2053 del albarán ALB-2053-1'"), [Is].EqualTo(1))
    End Sub
End Class
