Imports System.Reflection

''' <summary>
''' Invoicing a stay: the lines go onto the draft and the invoice is generated through the
''' screens' own buttons, then Control Facturas, its reprint and the cash closing read it. Each test
''' keeps to its own rooms and dates.
''' </summary>
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class FacturarTests

    ''' <summary>
    ''' Closes whatever form it is handed with OK; it is passed to Responder after the Yes answer
    ''' wherever an invoice or reprint writes its PDF into the chosen folder.
    ''' </summary>
    Private ReadOnly Aceptar As Action(Of Form) = Sub(f) f.DialogResult = DialogResult.OK

    ''' <summary>
    ''' Runs before every test so that the screens find an active user and employee (both "1")
    ''' without going through the login.
    ''' </summary>
    <SetUp>
    Public Sub Empleado()
        ' What the login leaves for the administrator (EMID 1).
        UsuarioActivo = "1"
        IDEmpleado = "1"
    End Sub

    <TearDown>
    Public Sub Cerrar()
        CerrarTodo()
    End Sub

    ''' <summary>
    ''' Marks every row of the grid as selected, as a user selecting all of them would, so that the
    ''' add and remove buttons act on the whole grid.
    ''' </summary>
    Private Shared Sub Seleccionar(rejilla As DataGridView)
        For Each fila As DataGridViewRow In rejilla.Rows
            fila.Selected = True
        Next
    End Sub

    ''' <summary>
    ''' A reservation with a guest in each given room, its nights at the given price (VAT included),
    ''' none invoiced yet; the guest's second surname is R and the reservation. Returns the reservation
    ''' and the guest.
    ''' </summary>
    Private Shared Function Estancia(nombre As String, dni As String, ParamArray noches() As Object) As Integer()
        ' The booking holder goes to CLIENTESRESERVA, and the guest who is later invoiced goes to
        ' CLIENTES, so the reservation and its occupancy point to different clients.
        Dim titular = Valor("insert into CLIENTESRESERVA (USNOMBRE,USAPELLIDO1) values (@p0,'Factura'); select SCOPE_IDENTITY()", nombre)
        ' The reservation's dates are fixed from 01/03/2032 to 03/03/2032 whatever nights are
        ' passed; only the DETALLERESERVAS rows carry each night's own date.
        Dim reserva = CInt(Valor("insert into RESERVAS (RESFECHAINI,RESFECHAFIN,RESIDCLIENTE,RESPAX,RESIDTIPOCOMIDA,RESESTADO) values ('01/03/2032','03/03/2032',@p0,2,3,0); select SCOPE_IDENTITY()", titular))
        ' The second surname is "R" followed by the reservation id, so that each run gets a guest
        ' name no earlier run has used; for example, reservation 57 gives "R57".
        Dim huesped = CInt(Valor("insert into CLIENTES (USNOMBRE,USAPELLIDO1,USAPELLIDO2,USDNI,USDIRECCION,USCP,USMUNICIPIO,USPROVINCIA) values (@p0,'Factura',@p1,@p2,'Calle Mayor 1','28001','Madrid','Madrid'); select SCOPE_IDENTITY()", nombre, "R" & reserva, dni))
        ' noches: room, room type, date, price, ...
        For i = 0 To noches.Length - 1 Step 4
            ' A room is created only when its number does not exist yet, so reruns and later
            ' groups of four that name the same room reuse it; the room type also serves as its
            ' bed id.
            If CInt(Valor("select count(*) from HABITACIONES where HANUMEROHAB = @p0", noches(i))) = 0 Then
                Tabla("insert into HABITACIONES (HANUMEROHAB,HATIPOHABITACION,HATIPOESTACIA,HAESTADO,HAIDCAMA) values (@p0,@p1,1,1,@p1)", noches(i), noches(i + 1))
            End If
            ' There is one occupancy row per reservation and room, not per night; the first test's
            ' 801, 801, 802 groups therefore leave two DETALLEOCUPACION rows, which it later
            ' checks.
            If CInt(Valor("select count(*) from DETALLEOCUPACION where DOIDRESERVA = @p0 and DONUMHABIACION = @p1", reserva, noches(i))) = 0 Then
                Tabla("insert into DETALLEOCUPACION (DOIDCLIENTE,DOIDRESERVA,DONUMHABIACION,DOCHECKOUT,DOPPREFACTURADA) values (@p0,@p1,@p2,'N',0)", huesped, reserva, noches(i))
            End If
            ' Each group of four values becomes one night line, with the type used for both room
            ' type and bed type and DRESPREFACTURADA 0, so the night starts as pending.
            Tabla("insert into DETALLERESERVAS (DRESIDRESERVA,DRESHABITACION,DRESFECHA,DRESPRECIO,DRESTIPOHAB,DRESTIPOCAMA,DRESPREFACTURADA) values (@p0,@p1,@p2,@p3,@p4,@p4,0)", reserva, noches(i), noches(i + 2), noches(i + 3), noches(i + 1))
        Next
        ' The caller gets the reservation at index 0 and the guest at index 1.
        Return {reserva, huesped}
    End Function

    <Test>
    Public Sub FacturaLaEstanciaYLaListanReimprimenYCuentanControlFacturasYElCierre()
        ' CierreDiario needs a CIERRE row to read, so one with a zero cash float is added only
        ' when the table is empty.
        If CInt(Valor("select count(*) from CIERRE")) = 0 Then Tabla("insert into CIERRE (CRRFONDOCAJAHOY) values (0)")
        Dim cierre As New CierreDiario()
        cierre.Show()
        ' The programmed cash and card amounts are read before invoicing, so the final check
        ' compares differences, not absolute values, with earlier invoices included.
        Dim efectivoAntes = CDec(cierre.TextBoxEFPROG.Text), tarjetaAntes = CDec(cierre.TextBoxTJPROG.Text)
        cierre.Dispose()

        ' Two nights in a double at 110 and one in a single at 55 (10 %), and two meals at 12,10 (21 %).
        Dim datos = Estancia("Lucía", "22222222J", "801", 2, "01/03/2032", 110, "801", 2, "02/03/2032", 110, "802", 1, "01/03/2032", 55)
        Dim reserva = datos(0)
        Tabla("insert into EXTRASRESERVA (ARRESERVA,ARHABITACION,ARTIPOPRODICTO,ARCANTIDAD,ARPRECIO,ARFECHA,ARIVA,ARPREFACTURADA) values (@p0,'801',400,2,12.10,'01/03/2032',21,0)", reserva)

        Dim factura As New Facturar()
        factura.Show()
        factura.TextBoxnumres.Text = reserva.ToString()
        Responder()
        Pulsar(factura.PictureBox1)
        ' The two nights in room 801, the single night in 802 and the meal line show as three
        ' pending rows.
        Assert.That(factura.DataGridPendFact.Rows.Count, [Is].EqualTo(3), Todo())
        ' Generating with an empty draft must stop with a message and must not create an invoice.
        Pulsar(factura.PictureBox7)
        Assert.That(Todo(), Does.Contain("No hay nada para facturar"))

        Seleccionar(factura.DataGridPendFact)
        Pulsar(factura.PictureBoxañañ)
        ' Moving the three pending rows onto the draft gives four draft rows, while the pending
        ' grid is left empty.
        Assert.That(factura.DataGridVParaFacturar.Rows.Count, [Is].EqualTo(4), Todo())
        Assert.That(factura.DataGridPendFact.Rows.Count, [Is].EqualTo(0))

        Responder()
        Pulsar(factura.PictureBox7)
        ' Generating a normal invoice without billing data is refused before any payment check.
        Assert.That(Todo(), Does.Contain("Faltan los datos de facturación"))
        ' The billing data: a company typed over the guest that datosfactura2 offers, with a NIF no client has.
        Dim empresa = "Ferretería Lucía R" & reserva, nif = "B" & (10000000 + reserva)
        ' The handler fills the billing dialog's NIF, name and address and presses accept; the
        ' invoice screen must then show the new NIF.
        Responder(CType(Sub(f As Form)
                            Dim datosf = CType(f, datosfactura2)
                            datosf.TextBoxdfnif.Text = nif : datosf.TextBoxdfnom.Text = empresa : datosf.TextBoxdfdir.Text = "Polígono Sur 4"
                            Pulsar(datosf.PictureBoxdfacep)
                        End Sub, Action(Of Form)))
        Pulsar(factura.PictureBoxcamdatfac)
        Assert.That(factura.Labelfacnif.Text, [Is].EqualTo(nif), Todo())

        factura.CheckBoxgrefectivo.Checked = True
        factura.TextBoxgrpagefec.Text = "100"
        factura.TextBoxgrpagtraj.Text = "50"
        Responder()
        Pulsar(factura.PictureBox7)
        ' 100 in cash plus 50 by card makes 150, while the invoice is 110+110+55 = 275 for the
        ' rooms plus 2 × 12,10 = 24,20 for the meals, so 299,20; the mismatch is refused.
        Assert.That(Todo(), Does.Contain("Las formas de pago suman 150,00 € y la factura 299,20 €"))

        ' Card takes the rest.
        factura.TextBoxgrpagtraj.Text = ""
        Dim carpeta = CarpetaVacia("facturar")
        factura.FolderBrowserDialogfac.SelectedPath = carpeta
        ' There are two answers in order: Yes to the confirmation, then OK on the dialog that
        ' comes before the PDF is written into the chosen folder.
        Responder(MsgBoxResult.Yes, Aceptar)
        Pulsar(factura.PictureBox7)
        ' The newest invoice number is taken to be the one just generated.
        Dim numero = CInt(Valor("select max(FACNUM) from FACTURAS"))
        Assert.That(Todo(), Does.Contain("Factura nº " & numero & " generada"))
        Dim fila = Tabla("select * from FACTURAS where FACNUM = @p0", numero).Rows(0)
        Assert.That(fila("FACIDRESERVA"), [Is].EqualTo(reserva))
        ' The invoice's customer is the billing data, stored as a new client.
        Assert.That(Tabla("select USDNI, USEMPRESA, USDIRECCION, USCP, USMUNICIPIO from CLIENTES where USID = @p0", fila("FACIDCLIENTE")).Rows(0).ItemArray,
                    [Is].EqualTo({nif, empresa, "Polígono Sur 4", "", "28001 Madrid"}))
        Assert.That(fila("FACSIMPIFICADA"), [Is].EqualTo(0))
        ' VAT-included prices are split by rate. At 10 %, 275 gives a base of 250 and VAT of 25.
        ' At 21 %, 24,20 gives 20 and 4,20. Together that is 270 + 29,20 = 299,20.
        Assert.That({fila("FACSUBTOTAL"), fila("FACIVA"), fila("FACTOTAL")}, [Is].EqualTo({270D, 29.2D, 299.2D}))
        Assert.That({fila("FACSUBTOTAL10"), fila("FACIVA10"), fila("FACTOTAL10")}, [Is].EqualTo({250D, 25D, 275D}))
        Assert.That({fila("FACSUBTOTAL21"), fila("FACIVA21"), fila("FACTOTAL21")}, [Is].EqualTo({20D, 4.2D, 24.2D}))
        Assert.That({fila("FACEFECTIVO"), fila("FACTARJETA"), fila("FACTRANSFERENCIA"), fila("FACBIZUM")}, [Is].EqualTo({100D, 199.2D, 0D, 0D}))
        ' The summary invoice: one line per room type and price, and the meals.
        Assert.That(Tabla("select DFACCONCEPTO, DFACCANTIDAD, DFACPRECIO from DETALLEFACTURAS where DFACFACNUM = @p0 order by DFACCONCEPTO", numero).Rows.Cast(Of DataRow).Select(Function(r) r(0) & "|" & CDec(r(1)).ToString("0.##") & "|" & CDec(r(2)).ToString("0.##")),
                    [Is].EqualTo({"Comida (2032-03-01)|2|10", "Doble|2|100", "Individual|1|50"}))
        ' Invoiced lines move to state 3: every night, the meal and both occupancy rows of the
        ' reservation.
        Assert.That(Valor("select count(*) from DETALLERESERVAS where DRESIDRESERVA = @p0 and DRESPREFACTURADA <> 3", reserva), [Is].EqualTo(0))
        Assert.That(Valor("select ARPREFACTURADA from EXTRASRESERVA where ARRESERVA = @p0", reserva), [Is].EqualTo(3))
        Assert.That(Valor("select count(*) from DETALLEOCUPACION where DOIDRESERVA = @p0 and DOPPREFACTURADA = 3", reserva), [Is].EqualTo(2))
        ' Action 20 in TRAZAS records the invoice, with its number, against the reservation.
        Assert.That(Valor("select TZOBSERVACION from TRAZAS where TZRESERVA = @p0 and TZIDACCION = 20", reserva), Does.Contain("nº " & numero))
        Assert.That(factura.DataGridVParaFacturar.Rows.Count, [Is].EqualTo(0))
        ' The file name must contain "Factura" followed by the number and an underscore; exactly
        ' one such PDF must be in the otherwise empty folder.
        Dim pdf = IO.Directory.GetFiles(carpeta, "*Factura" & numero & "_*.pdf")
        Assert.That(pdf, Has.Length.EqualTo(1))
        Dim texto = TextoPDF(pdf(0))
        For Each parte In {"Factura n", CStr(numero), empresa, nif, "Polígono Sur 4", "Doble", "Comida", "250,00", "4,20", "299,20"}
            Assert.That(texto, Does.Contain(parte))
        Next

        Dim control As New ControlFacturas()
        control.Show()
        ' The checkbox is set together with the name search, so the test does not depend on the
        ' invoice's date; the company name alone narrows the list to this invoice.
        control.CheckBoxigfech.Checked = True
        control.TextBoxNomBuscf.Text = empresa
        Pulsar(control.PictureBox1)
        Assert.That(control.DataGridViconfac.Rows.Count, [Is].EqualTo(1), Todo())
        Dim listada = control.DataGridViconfac.Rows(0)
        Assert.That({listada.Cells("Total").Value, listada.Cells("Efectivo").Value, listada.Cells("Tarjeta").Value}, [Is].EqualTo({299.2D, 100D, 199.2D}))
        Assert.That(listada.Cells("Tipo_Factura").Value, [Is].EqualTo("Normal"))
        listada.Selected = True
        ' No public member raises a row header click, so the protected DataGridView handler is
        ' invoked through reflection for row 0, column −1 (the header), with a left click; this
        ' loads the invoice's three detail lines.
        GetType(DataGridView).GetMethod("OnRowHeaderMouseClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(control.DataGridViconfac,
            {New DataGridViewCellMouseEventArgs(-1, 0, 0, 0, New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))})
        Assert.That(control.DataGridViewdetfac.Rows.Count, [Is].EqualTo(3))
        Dim copia = CarpetaVacia("facturar-copia")
        control.FolderBrowserDialogch.SelectedPath = copia
        ' The reprint needs only the OK of its folder dialog, and it writes a second PDF with the
        ' same name pattern into its own empty folder.
        Responder(Aceptar)
        Pulsar(control.PictureBoxAsigTra)
        Assert.That(Todo(), Does.Contain("Factura impresa con exito"))
        Dim reimpresa = IO.Directory.GetFiles(copia, "*Factura" & numero & "_*.pdf")
        Assert.That(reimpresa, Has.Length.EqualTo(1))
        ' The reprinted address line joins the postal code, municipality and province stored on
        ' the billing client.
        Assert.That(TextoPDF(reimpresa(0)), Does.Contain(empresa).And.Contain(nif).And.Contain("Polígono Sur 4").And.Contain("28001 Madrid Madrid"))

        cierre = New CierreDiario()
        cierre.Show()
        ' A fresh CierreDiario must add exactly this invoice's cash 100 and card 199,20 to the
        ' amounts read at the start.
        Assert.That(CDec(cierre.TextBoxEFPROG.Text), [Is].EqualTo(efectivoAntes + 100))
        Assert.That(CDec(cierre.TextBoxTJPROG.Text), [Is].EqualTo(tarjetaAntes + 199.2D))
    End Sub

    <Test>
    Public Sub FacturarSalonesHaceLaFacturaSimplificadaConPagoPartido()
        ' Two nights in a triple at 66 plus the salon charge of 68 come to 132 + 68 = 200.
        Dim datos = Estancia("Salvador", "33333333P", "811", 3, "10/03/2032", 66, "811", 3, "11/03/2032", 66)
        Dim reserva = datos(0)
        ' A salon booked with the stay, as ReservarSalon charges it (product 359 on room 0).
        Tabla("insert into EXTRASRESERVA (ARRESERVA,ARHABITACION,ARTIPOPRODICTO,ARCANTIDAD,ARPRECIO,ARFECHA,AREMPLEADO,ARIVA,ARPREFACTURADA) values (@p0,'0',359,1,68,'10/03/2032',1,10,0)", reserva)

        Dim salones As New FacturarSalones()
        salones.Show()
        salones.TextBoxnumres.Text = reserva.ToString()
        Responder()
        Pulsar(salones.PictureBox1)
        Seleccionar(salones.DataGridPendFact)
        Pulsar(salones.PictureBoxañañ)
        ' The pending room and salon rows become three draft rows, one per night plus the salon.
        Assert.That(salones.DataGridVParaFacturar.Rows.Count, [Is].EqualTo(3), Todo())
        ' Taken back off the draft, and on again.
        Seleccionar(salones.DataGridVParaFacturar)
        ' Removing every draft row empties the draft and brings back the same two pending rows,
        ' after which they are added again.
        Pulsar(salones.PictureBoxañel)
        Assert.That(salones.DataGridVParaFacturar.Rows.Count, [Is].EqualTo(0), Todo())
        Assert.That(salones.DataGridPendFact.Rows.Count, [Is].EqualTo(2))
        Seleccionar(salones.DataGridPendFact)
        Pulsar(salones.PictureBoxañañ)

        salones.CheckBoxgrsimplificada.Checked = True
        ' With card off and Bizum on, Bizum takes the remainder after 100 in cash: 200 − 100 =
        ' 100, and the card stays 0.
        salones.CheckBoxgrtarjeta.Checked = False
        salones.CheckBoxpagbizum.Checked = True
        salones.TextBoxgrpagefec.Text = "100"
        Dim carpeta = CarpetaVacia("facturarsalones")
        salones.FolderBrowserDialogfacS.SelectedPath = carpeta
        Responder(MsgBoxResult.Yes, Aceptar)
        Pulsar(salones.PictureBox7)
        Dim numero = CInt(Valor("select max(FACNUM) from FACTURAS"))
        Assert.That(Todo(), Does.Contain("Factura nº " & numero & " generada"))
        Dim fila = Tabla("select * from FACTURAS where FACNUM = @p0", numero).Rows(0)
        Assert.That(fila("FACIDRESERVA"), [Is].EqualTo(reserva))
        Assert.That(fila("FACSIMPIFICADA"), [Is].EqualTo(1))
        Assert.That({fila("FACTOTAL"), fila("FACEFECTIVO"), fila("FACBIZUM"), fila("FACTARJETA")}, [Is].EqualTo({200D, 100D, 100D, 0D}))
        Assert.That(Valor("select count(*) from DETALLERESERVAS where DRESIDRESERVA = @p0 and DRESPREFACTURADA = 3", reserva), [Is].EqualTo(2))
        ' A simplified invoice's file name uses "FacturaSimplificada" in place of "Factura".
        Dim pdf = IO.Directory.GetFiles(carpeta, "*FacturaSimplificada" & numero & "_*.pdf")
        Assert.That(pdf, Has.Length.EqualTo(1))
        ' The simplified PDF must list the triple and the salon and must not mention "Cuna".
        Assert.That(TextoPDF(pdf(0)), Does.Contain("Factura Simplificada").And.Contain("Triple").And.Contain("Salón").And.Contain("200,00").And.Not.Contain("Cuna"))
    End Sub

    <Test>
    Public Sub PorHabitacionesArrastraYDevuelveSinVolverAFacturarLasNochesFacturadas()
        ' Two stays; the first night of room 821 went on an earlier invoice (3).
        Dim uno = Estancia("Irene", "44444444A", "821", 2, "05/03/2032", 110, "821", 2, "06/03/2032", 110)(0)
        ' A second stay in another room is created so that searching by several rooms returns rows
        ' from two reservations.
        Estancia("Jaime", "55555555B", "822", 1, "05/03/2032", 55)
        ' The first night of 821 is set to state 3 directly, as if an earlier invoice had covered
        ' it.
        Tabla("update DETALLERESERVAS set DRESPREFACTURADA = 3 where DRESIDRESERVA = @p0 and DRESFECHA = '05/03/2032'", uno)

        Dim factura As New Facturar()
        factura.Show()
        factura.TextBoxhabcd.Text = "821,822"
        Responder()
        Pulsar(factura.PictureBox1)
        ' Room 821 shows one pending night, not two, because its invoiced night is excluded.
        Assert.That(factura.DataGridPendFact.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("DONUMHABIACION").Value & " " & r.Cells("CANTIDAD").Value), [Is].EquivalentTo({"821 1", "822 1"}), Todo())

        ' The pending night of 821 dragged onto the draft: the invoiced one stays invoiced.
        Dim fila = factura.DataGridPendFact.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells("DONUMHABIACION").Value) = "821")
        ' The drop is raised by invoking the protected OnDragDrop through reflection, with the
        ' pending row wrapped in a DataObject and a Move effect; only the pending night of 110
        ' must reach the draft.
        GetType(Control).GetMethod("OnDragDrop", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(factura.DataGridVParaFacturar,
            {New DragEventArgs(New DataObject(fila), 0, 0, 0, DragDropEffects.Move, DragDropEffects.Move)})
        Assert.That(factura.DataGridVParaFacturar.Rows.Count, [Is].EqualTo(1), Todo())
        Assert.That(CDec(factura.Labeltotfacf.Text), [Is].EqualTo(110D))
        Assert.That(factura.DataGridPendFact.Rows.Count, [Is].EqualTo(1))

        ' Taken back: pending again, and the invoiced night still invoiced.
        factura.DataGridVParaFacturar.Rows(0).Selected = True
        Pulsar(factura.PictureBoxañel)
        Assert.That(factura.DataGridVParaFacturar.Rows.Count, [Is].EqualTo(0), Todo())
        Assert.That(factura.DataGridPendFact.Rows.Count, [Is].EqualTo(2))
        ' Ordered by date, the invoiced first night keeps state 3 and only the second night
        ' returns to 0.
        Assert.That(Tabla("select DRESPREFACTURADA from DETALLERESERVAS where DRESIDRESERVA = @p0 order by DRESFECHA", uno).Rows.Cast(Of DataRow).Select(Function(r) r(0)), [Is].EqualTo({3, 0}))
    End Sub

    <Test>
    Public Sub DosHuespedesNoDuplicanLasNoches()
        ' A double with two guests (two occupancy rows): two nights at 105 (10 %) and two meals at 12,10 (21 %).
        Dim reserva = Estancia("Marta", "77777777B", "841", 2, "12/03/2032", 105, "841", 2, "13/03/2032", 105)(0)
        ' A second guest is added to room 841 as another occupancy row of the same reservation, so
        ' a join on occupancy could count each night twice.
        Dim otro = Valor("insert into CLIENTES (USNOMBRE,USAPELLIDO1,USDNI) values ('Nuria','Factura','88888888Y'); select SCOPE_IDENTITY()")
        Tabla("insert into DETALLEOCUPACION (DOIDCLIENTE,DOIDRESERVA,DONUMHABIACION,DOCHECKOUT,DOPPREFACTURADA) values (@p0,@p1,'841','N',0)", otro, reserva)
        Tabla("insert into EXTRASRESERVA (ARRESERVA,ARHABITACION,ARTIPOPRODICTO,ARCANTIDAD,ARPRECIO,ARFECHA,ARIVA,ARPREFACTURADA) values (@p0,'841',400,2,12.10,'12/03/2032',21,0)", reserva)
        Dim factura As New Facturar()
        factura.Show()
        factura.TextBoxnumres.Text = reserva.ToString()
        Responder()
        Pulsar(factura.PictureBox1)
        ' The pending total is 105 + 105 + 2 × 12,10 = 234,20; with the nights doubled it would be
        ' 444,20.
        Assert.That(CDec(factura.Labeltotp.Text), [Is].EqualTo(234.2D), Todo())

        ' The meals onto the draft: each night stays pending once.
        factura.DataGridPendFact.ClearSelection()
        factura.DataGridPendFact.Rows.Cast(Of DataGridViewRow).First(Function(r) CInt(r.Cells("ARTIPOPRODICTO").Value) = 400).Selected = True
        Pulsar(factura.PictureBoxañañ)
        ' After the meals leave, each night still shows quantity 1 and the pending total falls to
        ' 210.
        Assert.That(factura.DataGridPendFact.Rows.Cast(Of DataGridViewRow).Select(Function(r) CInt(r.Cells("CANTIDAD").Value)), [Is].EqualTo({1, 1}), Todo())
        Assert.That(CDec(factura.Labeltotp.Text), [Is].EqualTo(210D))
        ' And back off it.
        factura.DataGridVParaFacturar.Rows(0).Selected = True
        Pulsar(factura.PictureBoxañel)
        ' Taking the meals off the draft returns their extra line to state 0.
        Assert.That(Valor("select ARPREFACTURADA from EXTRASRESERVA where ARRESERVA = @p0", reserva), [Is].EqualTo(0), Todo())

        ' All onto the draft: each night is billed once.
        Seleccionar(factura.DataGridPendFact)
        Pulsar(factura.PictureBoxañañ)
        ' The draft total equals the single-guest sum of 234,20, and the stored invoice total must
        ' match it.
        Assert.That(CDec(factura.Labeltotfacf.Text), [Is].EqualTo(234.2D), Todo())
        factura.CheckBoxgrsimplificada.Checked = True
        factura.FolderBrowserDialogfac.SelectedPath = CarpetaVacia("facturar-base")
        Responder(MsgBoxResult.Yes, Aceptar)
        Pulsar(factura.PictureBox7)
        Assert.That(Valor("select FACTOTAL from FACTURAS where FACIDRESERVA = @p0", reserva), [Is].EqualTo(234.2D), Todo())
    End Sub

    <Test>
    Public Sub LaPrefacturaSaleEnLaImpresoraConLasLineasDelBorrador()
        Dim reserva = Estancia("Olga", "66666666K", "831", 3, "07/03/2032", 66)(0)
        Tabla("insert into EXTRASRESERVA (ARRESERVA,ARHABITACION,ARTIPOPRODICTO,ARCANTIDAD,ARPRECIO,ARFECHA,ARIVA,ARPREFACTURADA) values (@p0,'831',401,2,12.10,'07/03/2032',21,0)", reserva)
        Dim factura As New Facturar()
        factura.Show()
        factura.TextBoxnumres.Text = reserva.ToString()
        Responder()
        Pulsar(factura.PictureBox1)
        Seleccionar(factura.DataGridPendFact)
        Pulsar(factura.PictureBoxañañ)
        Assert.That(factura.DataGridVParaFacturar.Rows.Count, [Is].EqualTo(2), Todo())

        ' POS-80B is a queue that writes each job as a PDF in PDF_DIR (stubs/hosts-setup.sh).
        Dim carpeta = If(Environment.GetEnvironmentVariable("PDF_DIR"), "/tmp/selbevel-pdf")
        ' One second is taken off the start time so that a file written in the same second still
        ' counts as new.
        Dim antes = DateTime.Now.AddSeconds(-1)
        Pulsar(factura.PictureBox6)
        Dim texto As String = Nothing
        ' Esperar keeps retrying with 60 as its limit; each pass turns every new PDF into text
        ' with Ghostscript's txtwrite device and keeps the one that mentions "831-Triple".
        Assert.That(Esperar(Function()
                                For Each pdf In New IO.DirectoryInfo(carpeta).GetFiles("*.pdf").Where(Function(f) f.LastWriteTime >= antes)
                                    Dim gs = Diagnostics.Process.Start(New Diagnostics.ProcessStartInfo("gs", "-q -dNOPAUSE -dBATCH -sDEVICE=txtwrite -sOutputFile=- """ & pdf.FullName & """") With {.UseShellExecute = False, .RedirectStandardOutput = True})
                                    Dim salida = gs.StandardOutput.ReadToEnd()
                                    gs.WaitForExit()
                                    If salida.Contains("831-Triple") Then texto = salida
                                Next
                                Return texto IsNot Nothing
                            End Function, 60), "no PDF of the pre-invoice in " & carpeta)
        ' The triple night at 66,00 and 2 × 12,10 = 24,20 of dinner make a total of 90,20, of
        ' which the text must contain "90,2".
        For Each parte In {"831-Triple", "66,00", "831-Cena (2032-03-07)", "12,10", "24,20", "TOTAL", "90,2"}
            Assert.That(texto, Does.Contain(parte))
        Next
    End Sub
End Class
