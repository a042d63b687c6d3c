''' <summary>
''' Proveedores › Control albaranes: searching delivery notes line by line or grouped by note, filtering them,
''' and the Excel list. Own suppliers, products and notes of April 2053.
''' </summary>
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class ControlAlbaranesTests

    <TearDown>
    Public Sub Cerrar()
        CerrarTodo()
    End Sub

    Private Shared Function Proveedor(nombre As String) As Integer
        ' Insert and SCOPE_IDENTITY run in one batch, so the id returned is the supplier just
        ' made.
        Return CInt(Valor("insert into PROVEEDORES (PRONOMBRE,PROCIF,PROIDCATEGORIA,PROFORMAPAGO) values (@p0,'B20534444',1,'3'); select SCOPE_IDENTITY()", nombre))
    End Function

    Private Shared Sub Linea(albaran As String, proveedor As Integer, producto As Integer, cantidad As Decimal, precio As Decimal, fecha As String)
        ' The date is written to both PDFECHA and PDFECHAACCION. The discount is 0 and the user is
        ' 1.
        Tabla("insert into PEDIDOS (PDALBARAN,PDIDPROVEEDOR,PDIDPRODUCTO,PDCANTIDAD,PDPRECIO,PDDESCUENTO,PDFECHA,PDFECHAACCION,PDUSUARIO) values (@p0,@p1,@p2,@p3,@p4,0,@p5,@p5,1)",
              albaran, proveedor, producto, cantidad, precio, fecha)
    End Sub

    <Test>
    Public Sub BuscaPorLineasYPorAlbaranYLoPasaAExcel()
        ' Deleting first lets the fixed PRIDs be inserted again on a rerun.
        Tabla("delete from PEDIDOSPRODUCTOS where PRID in (20531,20532)")
        Tabla("insert into PEDIDOSPRODUCTOS (PRID,PRNOMBRE,PRIDCATEGORIA,PRIDFAMILIA,PRTIPOPESO,PRTIPOUNIDAD,PRPESO,PRIVA) values (20531,'LOMO CONTROL 2053',1,1,1,1,1,10),(20532,'YOGUR CONTROL 2053',1,2,2,2,0.125,4)")
        Dim carnicas = Proveedor("CARNICAS CONTROL 2053"), lacteos = Proveedor("LACTEOS CONTROL 2053")
        Linea("ALB-C1-2053", carnicas, 20531, 2, 10, "10/04/2053")
        Linea("ALB-C1-2053", carnicas, 20532, 1, 3, "10/04/2053")
        Linea("ALB-C2-2053", lacteos, 20532, 6, 0.5D, "12/04/2053")
        ' ALB-C3 falls on 20 April, outside the range 10 to 12.
        Linea("ALB-C3-2053", lacteos, 20531, 1, 9, "20/04/2053")

        Dim c As New ControlAlbaranes()
        c.Show()
        c.DateTimePickeralbdes.Value = #4/10/2053#
        c.DateTimePickeralbhas.Value = #4/12/2053#
        Pulsar(c.PictureBox1)
        Dim filas = Function() c.DataGridViconalb.Rows.Cast(Of DataGridViewRow)().Select(Function(r) String.Join("|", r.Cells("PDALBARAN").Value, r.Cells("PRNOMBRE").Value, r.Cells("total").Value)).ToList()
        ' total is quantity times price: 2 × 10 = 20, 1 × 3 = 3 and 6 × 0.5 = 3. EquivalentTo
        ' ignores the row order.
        Assert.That(filas(), [Is].EquivalentTo({"ALB-C1-2053|LOMO CONTROL 2053|20,00", "ALB-C1-2053|YOGUR CONTROL 2053|3,00", "ALB-C2-2053|YOGUR CONTROL 2053|3,00"}))
        c.TextBoxbprov.Text = "lacteos"
        ' Typing "lacteos" filters the rows already shown without a new search, and lower case
        ' still matches LACTEOS.
        Assert.That(filas(), [Is].EqualTo({"ALB-C2-2053|YOGUR CONTROL 2053|3,00"}))
        Pulsar(c.Button1)
        c.ComboBoxprovc.Text = "CARNICAS CONTROL 2053"
        Pulsar(c.PictureBox1)
        ' Searching with the supplier chosen returns only the two CARNICAS lines.
        Assert.That(filas(), Has.Count.EqualTo(2))

        c.ComboBoxprovc.Text = ""
        c.CheckBoxagrupalba.Checked = True
        Pulsar(c.PictureBox1)
        Dim notas = c.DataGridViconalb.Rows.Cast(Of DataGridViewRow)().Select(Function(r) String.Join("|", r.Cells("PDALBARAN").Value, r.Cells("PRONOMBRE").Value, r.Cells("total").Value)).ToList()
        ' Grouped by note, ALB-C1 adds 20 + 3 = 23 and ALB-C2 stays at 3. ALB-C3 remains outside
        ' the dates.
        Assert.That(notas, [Is].EqualTo({"ALB-C1-2053|CARNICAS CONTROL 2053|23,00", "ALB-C2-2053|LACTEOS CONTROL 2053|3,00"}))

        Dim hoja = ExcelMostrado(Sub() Pulsar(c.PictureBox1CCLI))
        Assert.That({hoja.Cell(7, 1).GetString(), hoja.Cell(7, 3).GetString(), hoja.Cell(4, 4).GetString()}, [Is].EqualTo({"Albaran", "Total", "Listado albaranes"}))
        ' Row 9 is ALB-C2, whose total appears in Excel as "3" with no decimals.
        Assert.That({hoja.Cell(8, 1).GetString(), hoja.Cell(8, 2).GetString(), hoja.Cell(9, 3).GetString()}, [Is].EqualTo({"ALB-C1-2053", "CARNICAS CONTROL 2053", "3"}))
    End Sub

    <Test>
    Public Sub DosLineasIgualesSumanSuCantidad()
        Tabla("delete from PEDIDOSPRODUCTOS where PRID = 20533")
        Tabla("insert into PEDIDOSPRODUCTOS (PRID,PRNOMBRE,PRIDCATEGORIA,PRIDFAMILIA,PRTIPOPESO,PRTIPOUNIDAD,PRPESO,PRIVA) values (20533,'PAN CONTROL 2053',1,1,1,1,1,10)")
        Dim panaderia = Proveedor("PANADERIA CONTROL 2053")
        Linea("ALB-C5-2053", panaderia, 20533, 2, 1.5D, "25/04/2053")
        Linea("ALB-C5-2053", panaderia, 20533, 2, 1.5D, "25/04/2053")
        ' Three lines on one note, two of them the same 2 × 1.5. The two identical lines merge
        ' into quantity 4 with total 6,00, and the third stays 3 with total 4,50.
        Linea("ALB-C5-2053", panaderia, 20533, 3, 1.5D, "25/04/2053")

        Dim c As New ControlAlbaranes()
        c.Show()
        c.DateTimePickeralbdes.Value = #4/25/2053#
        c.DateTimePickeralbhas.Value = #4/25/2053#
        Pulsar(c.PictureBox1)
        Assert.That(c.DataGridViconalb.Rows.Cast(Of DataGridViewRow)().Select(Function(r) $"{r.Cells("PDCANTIDAD").Value:0.##}|{r.Cells("total").Value}"), [Is].EquivalentTo({"4|6,00", "3|4,50"}))
    End Sub
End Class
