''' <summary>
''' Reservas › Cierre diario and Control › Control cierres: the day's expected amounts against the
''' counted ones, the closing refused with a difference and made without one, and the list of closings.
''' Other tests leave open invoices too, so the expected amounts are checked by what these invoices add.
''' </summary>
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class CierreDiarioTests

    <SetUp>
    Public Sub Empleado()
        ' Both globals are set to "1" before each test, so invoices and closings are made under
        ' employee 1. That employee is listed as Administrador further down.
        UsuarioActivo = "1"
        IDEmpleado = "1"
    End Sub

    <TearDown>
    Public Sub Cerrar()
        CerrarTodo()
    End Sub

    Private Shared Function Previsto(cierre As CierreDiario) As Decimal()
        ' The order is cash, card, Bizum, transfer. CDec throws if any box is empty or not a
        ' number.
        Return {CDec(cierre.TextBoxEFPROG.Text), CDec(cierre.TextBoxTJPROG.Text), CDec(cierre.TextBoxBIPROG.Text), CDec(cierre.TextBoxTRPROG.Text)}
    End Function

    <Test>
    Public Sub CuentaLaCajaDelDiaNoCierraConDescuadreYCierraSinEl()
        Dim cierre As New CierreDiario()
        cierre.Show()
        ' The screen is opened only to read a baseline and is then disposed. Later amounts are
        ' compared by their difference from it.
        Dim antes = Previsto(cierre)
        cierre.Dispose()

        ' The day: cash and card, a simplified one by Bizum, and one by transfer that is rectified.
        Dim cli = ClienteConReserva("Sara", "Caja", "10000006S")
        Dim f1 = NuevaFactura(cli(1), cli(0), 0, {100D, 144.2D, 0D, 0D}, "Doble", 2, 111D)
        Dim f2 = NuevaFactura(cli(1), cli(0), 1, {0D, 0D, 0D, 55D}, "Individual", 1, 50D)
        Dim f3 = NuevaFactura(cli(1), cli(0), 0, {0D, 0D, 198D, 0D}, "Triple", 3, 60D)
        ' FACRNUM is the current maximum plus one, or 1 when the table is empty thanks to isnull.
        ' The total of -198 cancels f3.
        Tabla("insert into FACTURASRECTIFICATIVAS (FACRNUM,FACRNUMFAC,FACRIDRESERVA,FACRIDCLIENTE,FACRFECHA,FACRTOTAL,FACREMPLEADO) values ((select isnull(max(FACRNUM),0) + 1 from FACTURASRECTIFICATIVAS),@p0,@p1,@p2,@p3,-198,1)",
              f3, cli(1), cli(0), Date.Today.ToString("dd/MM/yyyy"))

        cierre = New CierreDiario()
        cierre.Show()
        Dim previstos = Previsto(cierre)
        ' f1 adds 100 cash and 144.2 card, and f2 adds 55 Bizum. f3's 198 is cancelled by the -198
        ' rectifying invoice, so transfer grows by 0.
        Assert.That(Enumerable.Range(0, 4).Select(Function(i) previstos(i) - antes(i)), [Is].EqualTo({100D, 144.2D, 55D, 0D}))
        ' Yesterday's float on the screen has to equal the float stored by the latest closing.
        Dim fondo = CDec(Valor("select CRRFONDOCAJAHOY from CIERRE where CRRID = (select max(CRRID) from CIERRE)"))
        Assert.That(CDec(cierre.TextBoxFONDOAYER.Text), [Is].EqualTo(fondo))

        ' Twenty euros short in cash.
        cierre.TextBoxEFREAL.Text = (previstos(0) - 20).ToString()
        cierre.TextBoxTJREAL.Text = previstos(1).ToString()
        ' The Bizum amount is typed with a dot instead of a comma, and its difference must still
        ' come out as "0".
        cierre.TextBoxBIREAL.Text = previstos(2).ToString().Replace(",", ".")
        cierre.TextBoxFONDOHOY.Text = "150"
        Pulsar(cierre.PictureBox1)
        ' Only cash is 20 short, so both the cash difference and the total are -20. They are
        ' compared within a tolerance because CDbl gives doubles.
        Assert.That({CDbl(cierre.TextBoxDIFEFE.Text), CDbl(cierre.TextBoxDIFTOTAL.Text)}, [Is].EqualTo({-20.0, -20.0}).Within(0.000001))
        Assert.That({cierre.TextBoxDIFTJ.Text, cierre.TextBoxDIFBI.Text}, [Is].EqualTo({"0", "0"}))
        Assert.That(cierre.TextBoxDIFEFE.BackColor, [Is].EqualTo(Drawing.Color.LightPink))
        Dim cierres = CInt(Valor("select count(*) from CIERRE"))
        Responder()
        Pulsar(cierre.PictureBox2)
        Assert.That(Todo(), Does.Contain("No es posible cerrar por descuadre"))
        ' A refused closing writes no CIERRE row.
        Assert.That(Valor("select count(*) from CIERRE"), [Is].EqualTo(cierres))

        ' An invoice made while the screen is open: not in these amounts, so left for the next closing.
        Dim f4 = NuevaFactura(cli(1), cli(0), 0, {30D, 0D, 0D, 0D}, "Doble", 1, 30D)
        ' f4 was made after this screen loaded its amounts, so the expected cash stays
        ' previstos(0). The count now matches it.
        cierre.TextBoxEFREAL.Text = previstos(0).ToString()
        ' The FechaCierre screen that appears during the closing is accepted through its
        ' PictureBoxacepfc.
        Responder(CType(Sub(f As Form) Pulsar(CType(f, FechaCierre).PictureBoxacepfc), Action(Of Form)))
        Pulsar(cierre.PictureBox2)
        Assert.That(Todo(), Does.Contain("Cierre efectuado con exito"))
        Dim fila = Tabla("select * from CIERRE where CRRID = (select max(CRRID) from CIERRE)").Rows(0)
        Assert.That({fila("CRREFECTIVOPROG"), fila("CRREFECTIVOREAL"), fila("CRRTARJETAREAL"), fila("CRRBIZUMREAL"), fila("CRRFONDOCAJAHOY"), fila("CRRFONDPCAJAAYER")},
                    [Is].EqualTo({previstos(0), previstos(0), previstos(1), previstos(2), 150D, fondo}))
        Assert.That(CDate(fila("CRRFECHACIERRE")), [Is].EqualTo(Date.Today))
        ' Only the invoices included in the amounts are marked FACCERRADA = 1. f4 stays open.
        Assert.That(Valor("select count(*) from FACTURAS where FACNUM in (@p0,@p1,@p2) and FACCERRADA = 1", f1, f2, f3), [Is].EqualTo(3))
        Assert.That(Valor("select FACCERRADA from FACTURAS where FACNUM = @p0", f4), [Is].EqualTo(0))

        ' The next day starts from today's float and, of these invoices, only the late one.
        cierre = New CierreDiario()
        cierre.Show()
        ' The next screen expects only f4's 30 in cash, and yesterday's float is the 150 just
        ' entered.
        Assert.That(Previsto(cierre), [Is].EqualTo({30D, 0D, 0D, 0D}))
        Assert.That(CDec(cierre.TextBoxFONDOAYER.Text), [Is].EqualTo(150D))
    End Sub

    <Test>
    Public Sub ControlCierresListaLosCierresDeLasFechasYLosPasaAExcel()
        ' There are two closings, on 14 and 16 March 2052. The range 13 to 15 March takes in only
        ' the first.
        Tabla("insert into CIERRE (CRRFECHACIERRE,CRREMPLEADO,CRRFECHAACCION,CRREFECTIVOPROG,CRREFECTIVOREAL,CRRTARJETAPROG,CRRTARJETAREAL,CRRTRANSFERENCIA,CRRBUZUMPROG,CRRBIZUMREAL,CRRFONDOCAJAHOY,CRRFONDPCAJAAYER)
               values ('14/03/2052',1,'14/03/2052 23:10:00',120,120,124.2,124.2,0,55,55,200,150), ('16/03/2052',1,'16/03/2052 23:10:00',1,1,0,0,0,0,0,200,200)")
        Dim control As New ControlCierres()
        control.Show()
        control.DateTimePickerccINI.Value = #3/13/2052#
        control.DateTimePickerccFIN.Value = #3/15/2052#
        Responder()
        Pulsar(control.PictureBox1)
        Assert.That(control.DataGridViconcierre.Rows.Count, [Is].EqualTo(1), Todo())
        Dim fila = control.DataGridViconcierre.Rows(0)
        ' Cells 1, 3, 5, 8 and 10 hold the employee's name, the counted cash, the counted card,
        ' the counted Bizum and today's float of the 14 March closing.
        Assert.That({fila.Cells(1).Value, fila.Cells(3).Value, fila.Cells(5).Value, fila.Cells(8).Value, fila.Cells(10).Value}, [Is].EqualTo({"Administrador", 120D, 124.2D, 55D, 200D}))

        Dim hoja = ExcelMostrado(Sub() Pulsar(control.PictureBox1CCLI))
        ' The title is in row 5, the headers in row 7 and the first closing in row 8. The counted
        ' card appears as "124,2" with a comma.
        Assert.That({Leido(hoja.Cell(5, 4)), Leido(hoja.Cell(7, 1)), Leido(hoja.Cell(8, 2)), Leido(hoja.Cell(8, 6))}, [Is].EqualTo({"Control cierres", "Fecha cierre", "Administrador", "124,2"}))
    End Sub

    <Test>
    Public Sub ElPrimerCierreEmpiezaSinFondoYPideImportesValidos()
        ' The latest float is saved and every closing is deleted, so the screen opens as for a
        ' very first closing. Finally puts back a row that holds only that float, or 0 if there
        ' was none.
        Dim fondo = Valor("select CRRFONDOCAJAHOY from CIERRE where CRRID = (select max(CRRID) from CIERRE)")
        Tabla("delete from CIERRE")
        Try
            Dim cierre As New CierreDiario()
            Responder()
            cierre.Show()
            Assert.That(Todo(), Does.Not.Contain("Excepción"))
            ' With no earlier closing, yesterday's float shows "0" and no exception message is
            ' raised.
            Assert.That(cierre.TextBoxFONDOAYER.Text, [Is].EqualTo("0"))

            ' The cash counted is left empty.
            cierre.TextBoxEFREAL.Text = ""
            Responder()
            Pulsar(cierre.PictureBox1)
            ' Calculating and then closing with the cash count left empty is refused, and no
            ' CIERRE row is written.
            Pulsar(cierre.PictureBox2)
            Assert.That(Todo(), Does.Contain("Introduzca un importe válido"))
            Assert.That(Valor("select count(*) from CIERRE"), [Is].EqualTo(0))
        Finally
            Tabla("insert into CIERRE (CRRFONDOCAJAHOY) values (@p0)", If(fondo, 0D))
        End Try
    End Sub
End Class
