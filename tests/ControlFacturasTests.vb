''' <summary>
''' Facturas › Control Facturas: the invoices of a day found by the client's name, their lines,
''' Excel, the reprints and the three dialogs, each through the screen's own buttons. Each test has its own
''' client, so the invoices of other tests do not matter.
''' </summary>
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class ControlFacturasTests

    ''' <summary>
    ''' Closes the reprint's dialog as accepted when passed to Responder.
    ''' </summary>
    Private ReadOnly Aceptar As Action(Of Form) = Sub(f) f.DialogResult = DialogResult.OK

    <SetUp>
    Public Sub Empleado()
        UsuarioActivo = "1"
        IDEmpleado = "1"
    End Sub

    <TearDown>
    Public Sub Cerrar()
        CerrarTodo()
    End Sub

    ''' <summary>Control Facturas listing the invoices of the client, whatever their date.</summary>
    Private Shared Function Buscar(nombre As String) As ControlFacturas
        Dim control As New ControlFacturas()
        control.Show()
        control.CheckBoxigfech.Checked = True
        control.TextBoxNomBuscf.Text = nombre
        Responder()
        Pulsar(control.PictureBox1)
        Return control
    End Function

    Private Shared Function Fila(control As ControlFacturas, numero As String) As Integer
        ' The number is compared without trimming, unlike the gestoria list. First throws if no
        ' row has that number, which fails the test.
        Return control.DataGridViconfac.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells("Nº Factura").Value) = numero).Index
    End Function

    <Test>
    Public Sub ListaFacturasYRectificativasConSusLineasYLasPasaAExcel()
        Dim cli = ClienteConReserva("Nora", "Lista", "10000001L")
        ' The four amounts add to the total shown in the grid: 100 + 144.2 = 244.20. The lines are
        ' the room and the dinner.
        Dim normal = NuevaFactura(cli(1), cli(0), 0, {100D, 144.2D, 0D, 0D}, "Doble", 2, 100D, "Cena", 2, 10D)
        Dim simple = NuevaFactura(cli(1), cli(0), 1, {0D, 0D, 0D, 55D}, "Individual", 1, 50D)
        Tabla("insert into FACTURASRECTIFICATIVAS (FACRNUM,FACRNUMFAC,FACRIDRESERVA,FACRIDCLIENTE,FACRFECHA,FACRSUBTOTAL,FACRIVA,FACRTOTAL,FACRSIMPIFICADA,FACREMPLEADO,FACRCONCEPTO)
            values ((select isnull(max(FACRNUM),0) + 1 from FACTURASRECTIFICATIVAS),@p0,@p1,@p2,@p3,-50,-5,-55,1,1,'Anula la simplificada')", simple, cli(1), cli(0), Date.Today.ToString("dd/MM/yyyy"))
        ' The corrective invoice is listed as "R" plus its FACRNUM, with the negative total -55.
        Dim rect = "R" & Valor("select FACRNUM from FACTURASRECTIFICATIVAS where FACRNUMFAC = @p0", simple)

        Dim control = Buscar("Nora Lista")
        ' Totals go through ToString("0.00"), so the expected text uses the comma the current
        ' culture prints, as in "244,20".
        Assert.That(control.DataGridViconfac.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("Nº Factura").Value) & " " & CDec(r.Cells("Total").Value).ToString("0.00") & " " & CStr(r.Cells("Tipo_Factura").Value)),
                    [Is].EquivalentTo({"F" & normal & " 244,20 Normal", "F" & simple & " 55,00 Simplificada", rect & " -55,00 Simplificada"}), Todo())
        CabeceraFila(control.DataGridViconfac, Fila(control, "F" & normal))
        Assert.That(control.DataGridViewdetfac.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("Concepto").Value)), [Is].EquivalentTo({"Doble", "Cena"}))
        ' Clicking a header with the server out of reach shows the screen's own message instead of
        ' loading lines.
        Assert.That(SinServidor(Sub() CabeceraFila(control.DataGridViconfac, Fila(control, "F" & normal))), Does.Contain("No se ha podido conectar al servidor"))
        CabeceraFila(control.DataGridViconfac, Fila(control, rect))
        ' A corrective invoice has one line, its concept.
        Assert.That(control.DataGridViewdetfac.Rows(0).Cells("Concepto").Value, [Is].EqualTo("Anula la simplificada"))

        Dim hoja = ExcelMostrado(Sub() Pulsar(control.PictureBox1CCLI))
        ' The header row is at 7 and the three invoices fill rows 8 to 10.
        Assert.That(Leido(hoja.Cell(7, 1)), [Is].EqualTo("Nº Factura"))
        Assert.That(Enumerable.Range(8, 3).Select(Function(f) Leido(hoja.Cell(f, 1))), [Is].EquivalentTo({"F" & normal, "F" & simple, rect}))
    End Sub

    <Test>
    Public Sub ConSoloLaFechaFinListaLasFacturasHastaEsaFecha()
        Dim cli = ClienteConReserva("Teresa", "Hasta", "10000008F")
        Dim anterior = NuevaFactura(cli(1), cli(0), 0, {110D, 0D, 0D, 0D}, "Doble", 1, 100D)
        ' The invoice is moved three days back, so it is found only because the end date is today
        ' and the start date is empty.
        Tabla("update FACTURAS set FACFECHA = @p0 where FACNUM = @p1", Date.Today.AddDays(-3).ToString("dd/MM/yyyy"), anterior)
        Dim control As New ControlFacturas()
        control.Show()
        control.MaskedTextBoxinibuscf.Text = ""
        control.ComboBoxrtcontrolgrs.Text = "<="
        control.MaskedTextBoxfinbuscf.Text = Date.Today.ToString("dd/MM/yyyy")
        control.TextBoxNomBuscf.Text = "Teresa Hasta"
        Responder()
        Pulsar(control.PictureBox1)
        Assert.That(control.DataGridViconfac.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("Nº Factura").Value)), [Is].EqualTo({"F" & anterior}), Todo())
    End Sub

    <Test>
    Public Sub ReimprimeLaSimplificadaYLaRectificativaConSusTotales()
        Dim cli = ClienteConReserva("Olivia", "Reimprime", "10000002R")
        Dim simple = NuevaFactura(cli(1), cli(0), 1, {0D, 0D, 0D, 55D}, "Individual", 1, 50D)
        Dim normal = NuevaFactura(cli(1), cli(0), 0, {0D, 0D, 198D, 0D}, "Triple", 3, 60D)
        Tabla("insert into FACTURASRECTIFICATIVAS (FACRNUM,FACRNUMFAC,FACRIDRESERVA,FACRIDCLIENTE,FACRFECHA,FACRSUBTOTAL,FACRIVA,FACRTOTAL,FACRSIMPIFICADA,FACREMPLEADO,FACRCONCEPTO)
            values ((select isnull(max(FACRNUM),0) + 1 from FACTURASRECTIFICATIVAS),@p0,@p1,@p2,@p3,-180,-18,-198,0,1,'Anula la triple')", normal, cli(1), cli(0), Date.Today.ToString("dd/MM/yyyy"))
        Dim rect = Valor("select FACRNUM from FACTURASRECTIFICATIVAS where FACRNUMFAC = @p0", normal)
        Dim control = Buscar("Olivia Reimprime")
        Dim carpeta = CarpetaVacia("controlfacturas")
        control.FolderBrowserDialogch.SelectedPath = carpeta

        ' With no row selected the reprint refuses.
        control.DataGridViconfac.ClearSelection()
        Responder()
        Pulsar(control.PictureBoxAsigTra)
        Assert.That(Todo(), Does.Contain("Selecciona una y solo una factura"))

        ' With the server out of reach, the screen's own message and no PDF.
        CabeceraFila(control.DataGridViconfac, Fila(control, "F" & simple))
        Assert.That(SinServidor(Sub() Pulsar(control.PictureBoxAsigTra)), Does.Contain("No se ha podido conectar al servidor"))
        ' The failed reprint must leave the folder empty.
        Assert.That(IO.Directory.GetFiles(carpeta), [Is].Empty)

        Responder(Aceptar)
        ' The same row, now with the server reachable, writes one simplified PDF with its line and
        ' total.
        Pulsar(control.PictureBoxAsigTra)
        Dim pdf = IO.Directory.GetFiles(carpeta, "*FacturaSimplificada" & simple & "_*.pdf")
        Assert.That(pdf, Has.Length.EqualTo(1), Todo())
        Assert.That(TextoPDF(pdf(0)), Does.Contain("Factura Simplificada").And.Contain("Individual").And.Contain("55,00"))

        ' The corrective invoice after another one: its own totals under the table, not those printed before.
        CabeceraFila(control.DataGridViconfac, Fila(control, "R" & rect))
        Responder(Aceptar)
        Pulsar(control.PictureBoxAsigTra)
        Assert.That(Todo(), Does.Contain("Factura impresa con exito"))
        ' This corrective invoice has flag 0, so it takes the plain Factura name.
        pdf = IO.Directory.GetFiles(carpeta, "*Factura" & rect & "_*.pdf")
        Assert.That(pdf, Has.Length.EqualTo(1))
        Dim texto = TextoPDF(pdf(0))
        Assert.That(texto, Does.Contain("Factura Rectificativa").And.Contain("Anula la triple").And.Contain("-198,00"))
        Assert.That(texto, Does.Not.Contain("55,00"))
    End Sub

    <Test>
    Public Sub RectificaCambiaElClienteYLaFormaDePago()
        ' Both clients share the surname, so searching "Cambia" lists the invoices of both.
        Dim cli = ClienteConReserva("Pablo", "Cambia", "10000003P")
        Dim otro = ClienteConReserva("Quintin", "Cambia", "10000004Q")
        Dim factura = NuevaFactura(cli(1), cli(0), 0, {100D, 10D, 0D, 0D}, "Doble", 1, 100D)
        Dim anulada = NuevaFactura(cli(1), cli(0), 0, {0D, 0D, 66D, 0D}, "Triple", 1, 60D)
        Dim control = Buscar("Cambia")

        ' The corrective invoice of the second one, after a try without the reason.
        CabeceraFila(control.DataGridViconfac, Fila(control, "F" & anulada))
        ' The dialog is first submitted with no reason, then with one. Ok answers the refusal, and
        ' Yes confirms the creation.
        Responder(CType(Sub(f As Form) f.BeginInvoke(New MethodInvoker(Sub()
                            Dim rect = CType(f, FacturaRectificativa)
                            Pulsar(rect.PictureBoxfrgen)
                            rect.TextBoxfrporque.Text = "Facturada a otra reserva"
                            Pulsar(rect.PictureBoxfrgen)
                        End Sub)), Action(Of Form)), MsgBoxResult.Ok, MsgBoxResult.Yes)
        Pulsar(control.PictureBoxgenfacref)
        Assert.That(Todo(), Does.Contain("No has puesto el porqué").And.Contain("Creada la factura rectificativa"))
        Dim hecha = Tabla("select FACRTOTAL, FACRSUBTOTAL, FACRPORQUE from FACTURASRECTIFICATIVAS where FACRNUMFAC = @p0", anulada).Rows(0)
        ' The corrective amounts are the negatives of the cancelled invoice: total 66 becomes -66,
        ' and subtotal 60 (one Triple at 60) becomes -60.
        Assert.That({hecha(0), hecha(1), hecha(2)}, [Is].EqualTo({-66D, -60D, "Facturada a otra reserva"}))
        ' The refreshed list holds the one new corrective row.
        Assert.That(control.DataGridViconfac.Rows.Cast(Of DataGridViewRow).Count(Function(r) CStr(r.Cells("Nº Factura").Value).StartsWith("R")), [Is].EqualTo(1))

        ' The first invoice goes to the other client.
        control = Buscar("Pablo Cambia")
        CabeceraFila(control.DataGridViconfac, Fila(control, "F" & factura))
        ' The Yes is queued first, because the confirmation comes before the DatosFacturaCD
        ' dialog. Inside, the other client is found by NIF and its first row is chosen.
        Responder(MsgBoxResult.Yes, CType(Sub(f As Form) f.BeginInvoke(New MethodInvoker(Sub()
                                              Dim datos = CType(f, DatosFacturaCD)
                                              datos.TextBoxcdbus.Text = "10000004Q"
                                              Pulsar(datos.PictureBoxcdbus)
                                              datos.DataGridViewcdcli.Rows(0).Selected = True
                                              Pulsar(datos.PictureBoxcdcam)
                                          End Sub)), Action(Of Form)))
        Pulsar(control.PictureBoxCD)
        Assert.That(Todo(), Does.Contain("es ahora del cliente " & otro(0)))
        ' The invoice now points to the other client's id and is flagged as having changed data.
        Assert.That(Valor("select FACIDCLIENTE from FACTURAS where FACNUM = @p0", factura), [Is].EqualTo(otro(0)))
        Assert.That(Valor("select FACCAMBIADODATOS from FACTURAS where FACNUM = @p0", factura), [Is].EqualTo("S"))

        ' The payment split, refused while it does not add up to the total.
        Responder(CType(Sub(f As Form) f.BeginInvoke(New MethodInvoker(Sub()
                            Dim modf = CType(f, ModFactura)
                            modf.TextBoxmfnum.Text = "F" & factura
                            Pulsar(modf.PictureBoxmfbus)
                            modf.TextBoxmfefe.Text = "50"
                            Pulsar(modf.PictureBoxmfgua)
                            modf.TextBoxmftar.Text = "60"
                            Pulsar(modf.PictureBoxmfgua)
                        End Sub)), Action(Of Form)))
        Pulsar(control.PictureBox5)
        Assert.That(Todo(), Does.Contain("(60,00) no coincide con el total de la factura (110,00)").And.Contain("cambiada"))
        ' The total is 110, from the 100 and 10 the invoice was created with. The split ends
        ' stored as cash 50 and card 60, which add up to it.
        Assert.That(Valor("select FACEFECTIVO from FACTURAS where FACNUM = @p0", factura), [Is].EqualTo(50D))
        Assert.That(Valor("select FACTARJETA from FACTURAS where FACNUM = @p0", factura), [Is].EqualTo(60D))
    End Sub
End Class
