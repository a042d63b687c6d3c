''' <summary>
''' Facturas › Control facturas gestoria: the accountant's list of today's invoices, their lines,
''' Excel, the reprints and the corrective invoice, through the screen's own buttons.
''' </summary>
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class ControlFacturasGestoriaTests

    ''' <summary>
    ''' Setting DialogResult on a form shown modally closes it, so this answers the save dialog a
    ''' reprint opens as accepted.
    ''' </summary>
    Private ReadOnly Aceptar As Action(Of Form) = Sub(f) f.DialogResult = DialogResult.OK

    <SetUp>
    Public Sub Empleado()
        ' Each test starts as employee 1.
        UsuarioActivo = "1"
        IDEmpleado = "1"
    End Sub

    <TearDown>
    Public Sub Cerrar()
        CerrarTodo()
    End Sub

    <Test>
    Public Sub ListaExportaReimprimeNormalYSimplificadaYRectifica()
        ' The pair comes back with the client id at index 0 and the reservation at index 1, as the
        ' inserts and the client checks in these tests use them.
        Dim cli = ClienteConReserva("Rosa", "Gestoria", "10000005G")
        Dim normal = NuevaFactura(cli(1), cli(0), 0, {110D, 0D, 0D, 0D}, "Doble", 1, 100D)
        ' The third argument 1 makes the invoice simplified, which decides the PDF file name used
        ' below.
        Dim simple = NuevaFactura(cli(1), cli(0), 1, {0D, 66D, 0D, 0D}, "Triple", 1, 60D)
        Dim gestoria As New ControlFacturasGestoria()
        gestoria.Show()
        gestoria.TextBoxNomBuscf.Text = "Rosa Gestoria"
        Responder()
        Pulsar(gestoria.PictureBox1)
        ' Numbers carry an "F" prefix and padding, so they are trimmed. Their order is not fixed,
        ' so comparisons use EquivalentTo.
        Dim numeros = gestoria.DataGridViconfac.Rows.Cast(Of DataGridViewRow).Select(Function(r) Trim(r.Cells("Nº Factura").Value)).ToList()
        Assert.That(numeros, [Is].EquivalentTo({"F" & normal, "F" & simple}), Todo())
        ' With the server out of reach, the search and the lines show the screen's own message.
        Assert.That(SinServidor(Sub() Pulsar(gestoria.PictureBox1)), Does.Contain("No se ha podido conectar al servidor"))
        Assert.That(SinServidor(Sub() CabeceraFila(gestoria.DataGridViconfac, 0)), Does.Contain("No se ha podido conectar al servidor"))

        Dim hoja = ExcelMostrado(Sub() Pulsar(gestoria.PictureBox1CCLI))
        ' The two data rows start at 8 and hold the same numbers as the grid, in either order.
        Assert.That({Leido(hoja.Cell(8, 1)), Leido(hoja.Cell(9, 1))}, [Is].EquivalentTo(numeros))
        ' The title in bold at size 24 in its own cell.
        Assert.That({hoja.Cell(4, 4).GetString(), hoja.Cell(4, 4).Style.Font.Bold, hoja.Cell(4, 4).Style.Font.FontSize}, [Is].EqualTo({"Listado facturas", True, 24}))

        ' A fresh empty folder makes the file counts exact. The folder path is set before the
        ' reprints so they write there.
        Dim carpeta = CarpetaVacia("gestoria")
        gestoria.FolderBrowserDialogch.SelectedPath = carpeta
        For Each numero In {normal, simple}
            ' Each invoice is reached through its row header, and each has a single line.
            CabeceraFila(gestoria.DataGridViconfac, numeros.IndexOf("F" & numero))
            Assert.That(gestoria.DataGridViewdetfac.Rows.Count, [Is].EqualTo(1))
            Responder(Aceptar)
            Pulsar(gestoria.PictureBoxAsigTra)
        Next
        ' A normal invoice is written as "Factura" plus its number, and a simplified one as
        ' "FacturaSimplificada" plus its number. Each pattern must match one file.
        Dim pdf = IO.Directory.GetFiles(carpeta, "*Factura" & normal & "_*.pdf")
        Assert.That(pdf, Has.Length.EqualTo(1), Todo())
        Assert.That(TextoPDF(pdf(0)), Does.Contain("Rosa Gestoria").And.Contain("Doble").And.Contain("110,00"))
        pdf = IO.Directory.GetFiles(carpeta, "*FacturaSimplificada" & simple & "_*.pdf")
        Assert.That(pdf, Has.Length.EqualTo(1))
        Assert.That(TextoPDF(pdf(0)), Does.Contain("Triple").And.Contain("66,00"))

        CabeceraFila(gestoria.DataGridViconfac, numeros.IndexOf("F" & simple))
        ' The corrective dialog is filled through BeginInvoke, so the code runs once the modal
        ' form's loop is going. MsgBoxResult.Yes answers the confirmation that follows.
        Responder(CType(Sub(f As Form) f.BeginInvoke(New MethodInvoker(Sub()
                            Dim rect = CType(f, FacturaRectificativa)
                            rect.TextBoxfrporque.Text = "Pagada con otra tarjeta"
                            Pulsar(rect.PictureBoxfrgen)
                        End Sub)), Action(Of Form)), MsgBoxResult.Yes)
        Pulsar(gestoria.PictureBoxgenfacref)
        Assert.That(Todo(), Does.Contain("Creada la factura rectificativa"))
        ' The corrective total is the negative of the simplified invoice's 66.
        Assert.That(Valor("select FACRTOTAL from FACTURASRECTIFICATIVAS where FACRNUMFAC = @p0", simple), [Is].EqualTo(-66D))
    End Sub

    <Test>
    Public Sub ReimprimeLaSimplificadaGrandeEnTicketsYLaRectificativaConSuCabecera()
        Dim cli = ClienteConReserva("Sara", "Tickets", "10000007T")
        Dim grande = NuevaFactura(cli(1), cli(0), 1, {2200D, 0D, 0D, 0D}, "Doble", 20, 100D)
        Dim simple = NuevaFactura(cli(1), cli(0), 1, {0D, 66D, 0D, 0D}, "Triple", 1, 60D)
        ' A simplified corrective invoice is inserted directly, with flag 1, a total of -66 and
        ' its concept. Its number is the next FACRNUM, starting at 1 on an empty table.
        Tabla("insert into FACTURASRECTIFICATIVAS (FACRNUM,FACRNUMFAC,FACRIDRESERVA,FACRIDCLIENTE,FACRFECHA,FACRSUBTOTAL,FACRIVA,FACRTOTAL,FACRSIMPIFICADA,FACREMPLEADO,FACRCONCEPTO)
            values ((select isnull(max(FACRNUM),0) + 1 from FACTURASRECTIFICATIVAS),@p0,@p1,@p2,@p3,-60,-6,-66,1,1,'Anula la triple')", simple, cli(1), cli(0), Date.Today.ToString("dd/MM/yyyy"))
        Dim rect = Valor("select FACRNUM from FACTURASRECTIFICATIVAS where FACRNUMFAC = @p0", simple)
        Dim gestoria As New ControlFacturasGestoria()
        gestoria.Show()
        gestoria.TextBoxNomBuscf.Text = "Sara Tickets"
        Responder()
        Pulsar(gestoria.PictureBox1)
        Dim numeros = gestoria.DataGridViconfac.Rows.Cast(Of DataGridViewRow).Select(Function(r) Trim(r.Cells("Nº Factura").Value)).ToList()

        ' 2200 goes out as three receipts (950, 950 and 300), each in its own file.
        Dim carpeta = CarpetaVacia("gestoria-tickets")
        gestoria.FolderBrowserDialogch.SelectedPath = carpeta
        CabeceraFila(gestoria.DataGridViconfac, numeros.IndexOf("F" & grande))
        Responder(Aceptar)
        Pulsar(gestoria.PictureBoxAsigTra)
        ' Exactly three files for the large simplified invoice.
        Assert.That(IO.Directory.GetFiles(carpeta, "*FacturaSimplificada" & grande & "_*.pdf"), Has.Length.EqualTo(3), Todo())

        ' A corrective simplified invoice under 1000 gets the corrective page.
        carpeta = CarpetaVacia("gestoria-rectificativa")
        gestoria.FolderBrowserDialogch.SelectedPath = carpeta
        ' Corrective invoices show in the list with an "R" prefix, and their only line is the
        ' concept.
        CabeceraFila(gestoria.DataGridViconfac, numeros.IndexOf("R" & rect))
        Assert.That(gestoria.DataGridViewdetfac.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("Concepto").Value)), [Is].EqualTo({"Anula la triple"}))
        Responder(Aceptar)
        Pulsar(gestoria.PictureBoxAsigTra)
        ' Being simplified, the corrective invoice is written under the FacturaSimplificada name,
        ' yet its text says Factura Rectificativa.
        Dim pdf = IO.Directory.GetFiles(carpeta, "*FacturaSimplificada" & rect & "_*.pdf")
        Assert.That(pdf, Has.Length.EqualTo(1), Todo())
        Assert.That(TextoPDF(pdf(0)), Does.Contain("Factura Rectificativa").And.Contain("Anula la triple"))
    End Sub
End Class
