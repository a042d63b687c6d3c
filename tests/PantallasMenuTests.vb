''' <summary>
''' The menu screens of invoices, door and police lists, each driven through its own
''' buttons. Every test keeps to its own names and dates, so the shared database does not matter.
''' </summary>
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class PantallasMenuTests

    ' Folder dialogs are accepted with the folder the test set in them.
    Private ReadOnly Aceptar As Action(Of Form) = Sub(f) f.DialogResult = DialogResult.OK

    <TearDown>
    Public Sub Cerrar()
        ' Runs after every test, pass or fail, since the forms shown are not disposed by the
        ' tests.
        CerrarTodo()
    End Sub

    ''' <summary>
    ''' Creates a reservation client and a reservation for 2 pax with meal type 3 and state 0, and
    ''' returns the reservation's id. SCOPE_IDENTITY gives the id created by the insert in the same
    ''' batch.
    ''' </summary>
    Private Shared Function Reserva(nombre As String, apellido As String, desde As String, hasta As String) As Integer
        Dim cliente = Valor("insert into CLIENTESRESERVA (USNOMBRE,USAPELLIDO1) values (@p0,@p1); select SCOPE_IDENTITY()", nombre, apellido)
        ' SCOPE_IDENTITY returns a numeric value, hence the CInt before returning.
        Return CInt(Valor("insert into RESERVAS (RESFECHAINI,RESFECHAFIN,RESIDCLIENTE,RESPAX,RESIDTIPOCOMIDA,RESESTADO) values (@p0,@p1,@p2,2,3,0); select SCOPE_IDENTITY()", desde, hasta, cliente))
    End Function

    ''' <summary>A guest of the reservation who slept there the night fecha with the key handed over.</summary>
    Private Shared Sub Huesped(reserva As Integer, fecha As String, nombre As String, dni As String, tipodoc As Object, nacimiento As Object, pais As Object)
        ' tipodoc, nacimiento and pais are Object so that a test can pass DBNull.Value for a
        ' missing value, as it does for one guest's birth date below.
        Dim cliente = Valor("insert into CLIENTES (USNOMBRE,USAPELLIDO1,USDNI,USTIPODOC,USFECHANACIMIENTO,USPAIS) values (@p0,'Prueba',@p1,@p2,@p3,@p4); select SCOPE_IDENTITY()", nombre, dni, tipodoc, nacimiento, pais)
        ' Every guest is placed in room '101' of the reservation.
        Tabla("insert into DETALLEOCUPACION (DOIDCLIENTE,DOIDRESERVA,DONUMHABIACION) values (@p0,@p1,'101')", cliente, reserva)
        ' DRESLLAVEENTREGADA 'S' marks the key as handed over for that night.
        Tabla("insert into DETALLERESERVAS (DRESIDRESERVA,DRESFECHA,DRESLLAVEENTREGADA,DRESHABITACION) values (@p0,@p1,'S','101')", reserva, fecha)
    End Sub

    ''' <summary>
    ''' A pass with no name is refused. A named pass is stored for 2 people between the two dates,
    ''' listed in the grid and printed to exactly one PDF.
    ''' </summary>
    <Test>
    Public Sub PaseManualGuardaElPaseYLoImprime()
        Dim pase As New PaseManual()
        pase.Show()
        Responder()
        Pulsar(pase.PictureBoxAsigTra)
        Assert.That(Todo(), Does.Contain("No has puesto el nombre"))

        ' The name is typed in lower case, while the check below looks for 'JARDINERO PASE', so
        ' the saved name is expected in upper case.
        pase.TextBoxNR2APEMR.Text = "jardinero pase"
        pase.TextBox1.Text = "2"
        pase.DateTimePicker1.Value = #3/1/2031#
        pase.DateTimePickerconhab.Value = #3/4/2031#
        ' Starting from an empty folder makes the single-file count depend only on this save.
        Dim carpeta = CarpetaVacia("pase")
        pase.FolderBrowserDialogch.SelectedPath = carpeta
        ' Aceptar answers the folder dialog that opens while printing.
        Responder(Aceptar)
        Pulsar(pase.PictureBoxAsigTra)
        ' The dates are dd/MM/yyyy strings, matching 1 March and 4 March 2031 set in the pickers.
        Assert.That(Valor("select AMPAX from ACCESOSAMANO where AMNOMBRE = 'JARDINERO PASE' and AMFECHA = '01/03/2031' and AMFECHASALIDA = '04/03/2031'"), [Is].EqualTo(2), Todo())
        Assert.That(pase.DataGridViewconhab.Rows.Count, [Is].EqualTo(1))
        Assert.That(IO.Directory.GetFiles(carpeta, "PaseManual*.pdf"), Has.Length.EqualTo(1))
    End Sub

    ''' <summary>
    ''' On 10 May, Marta is staying (9 to 12), the restaurant group eats that day and the worker's
    ''' pass runs from 8 to 11. Pedro's reservation ends on the 10th and he must not be listed. The
    ''' three names are expected in that order.
    ''' </summary>
    <Test>
    Public Sub ListadoPuertaListaHuespedesRestauranteYPasesDelDia()
        Reserva("Marta", "Puerta", "09/05/2031", "12/05/2031")
        Reserva("Pedro", "Salido", "07/05/2031", "10/05/2031")
        Tabla("insert into RESERVASREST (RESRPAX,RESRNOMBRECOMPLETO,RESRTIPOCOMIDA,RESRFECHARES,RESRHORA) values (5,'GRUPO COMIDA PUERTA',11,'10/05/2031','14:00')")
        Tabla("insert into ACCESOSAMANO (AMNOMBRE,AMPAX,AMDONDE,AMFECHA,AMEMPEADO,AMFECHASALIDA) values ('REPARTIDOR PUERTA',1,'Trabajador','08/05/2031',1,'11/05/2031')")
        Dim listado As New ListadoPuerta()
        listado.Show()
        Responder()
        ' Printing before any day is loaded must be refused.
        Pulsar(listado.PictureBoxpdf)
        Assert.That(Todo(), Does.Contain("No hay nadie en el listado"))

        listado.DateTimePickerlispta.Value = #5/10/2031#
        Pulsar(listado.PictureBoxaccrt)
        ' The second column holds the displayed name.
        Dim nombres = listado.DataGridViewlispta.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells(1).Value)).ToList()
        Assert.That(nombres, [Is].EqualTo({"GRUPO COMIDA PUERTA", "Marta Puerta", "REPARTIDOR PUERTA"}), Todo())

        Dim carpeta = CarpetaVacia("puerta")
        listado.FolderBrowserDialogrt.SelectedPath = carpeta
        Responder(Aceptar)
        Pulsar(listado.PictureBoxpdf)
        ' The file name carries the listed day as ddMMyyyy, followed by a suffix that the wildcard
        ' matches.
        Assert.That(IO.Directory.GetFiles(carpeta, "ListadoPuerta10052031_*.pdf"), Has.Length.EqualTo(1))
    End Sub

    ''' <summary>
    ''' Of the two traces on the reservation, only the one without TZDONDE is expected in the grid.
    ''' </summary>
    <Test>
    Public Sub ControlReservasHabitListaLasTrazasDeLaReservaDeHabitaciones()
        Dim id = Reserva("Carlos", "Trazas", "01/06/2031", "03/06/2031")
        Tabla("insert into trazas (TZFECHA,TZEMPLEADO,TZRESERVA,TZIDACCION,TZOBSERVACION) values (@p0,1,@p1,5,'Modificar reserva, cambiado pax de 2 a 3')", CStr(Now), id)
        Tabla("insert into trazas (TZFECHA,TZEMPLEADO,TZRESERVA,TZIDACCION,TZOBSERVACION,TZDONDE) values (@p0,1,@p1,6,'Traza del restaurante',1)", CStr(Now), id)
        Dim control As New ControlReservasHabit()
        control.Show()
        Responder()
        ' Typing part of the name must narrow the client list to the one match.
        control.TextBoxahnombusacrt.Text = "Carlos Tra"
        Assert.That(control.ListBoxahnomacrt.Items.Count, [Is].EqualTo(1), Todo())

        control.DateTimePickergrrtacrt.Value = #6/1/2031#
        control.TextBoxresvrtacc.Text = CStr(id)
        Pulsar(control.PictureBoxaccrt)
        Assert.That(control.DataGridViewgrrtac.Rows.Count, [Is].EqualTo(1), Todo())
        Assert.That(control.DataGridViewgrrtac.Rows(0).Cells("RESRNOMBRECOMPLETO").Value, [Is].EqualTo("Carlos Trazas"))
        Assert.That(control.DataGridViewgrrtac.Rows(0).Cells("TZOBSERVACION").Value, [Is].EqualTo("Modificar reserva, cambiado pax de 2 a 3"))
    End Sub

    <Test>
    Public Sub FacturaManualSeGuardaSeImprimeYLaCuentanControlFacturasYElCierre()
        ' Makes sure CIERRE has a row before CierreDiario is opened.
        If CInt(Valor("select count(*) from CIERRE")) = 0 Then Tabla("insert into CIERRE (CRRFONDOCAJAHOY) values (0)")
        Dim cierre As New CierreDiario()
        cierre.Show()
        ' Reads the cash figure before the invoice is made. The form is disposed so that a new
        ' instance reads the value again at the end.
        Dim efectivoAntes = CDec(cierre.TextBoxEFPROG.Text)
        cierre.Dispose()
        Tabla("insert into CLIENTES (USNOMBRE,USAPELLIDO1,USAPELLIDO2,USDNI) values ('Rosa','Factura','Manual','11111111H')")

        Dim factura As New FacturaManual()
        factura.Show()
        ' The amounts use a decimal comma, the same format as the expected messages.
        factura.DataGridViewfmlin.Rows.Add("2", "Cena", "20,50")
        factura.DataGridViewfmlin.Rows.Add("1", "Habitación", "59")
        factura.TextBoxfmcli.Text = "Rosa Factura"
        factura.ListBoxfmcli.SelectedIndex = 0
        ' Clicking the list box picks the selected client.
        Pulsar(factura.ListBoxfmcli)
        factura.TextBoxfmefe.Text = "50"
        Responder()
        Pulsar(factura.PictureBoxfmgen)
        Assert.That(Todo(), Does.Contain("Las formas de pago suman 50,00 € y la factura 110,00 €"))

        factura.TextBoxfmtar.Text = "60"
        Dim carpeta = CarpetaVacia("factura")
        factura.FolderBrowserDialogfm.SelectedPath = carpeta
        ' Two answers are given, one for a message box and one for the folder dialog.
        Responder(MsgBoxResult.Ok, Aceptar)
        Pulsar(factura.PictureBoxfmgen)
        ' The highest FACNUM is taken to be the invoice just created.
        Dim numero = CInt(Valor("select max(FACNUM) from FACTURAS"))
        Assert.That(Todo(), Does.Contain("Creada la factura nº " & numero))
        ' FACSIMPIFICADA 2 and FACCERRADA 0 are the stored values this manual invoice must have.
        Assert.That(Valor("select FACSIMPIFICADA from FACTURAS where FACNUM = @p0 and FACTOTAL = 110 and FACCERRADA = 0", numero), [Is].EqualTo(2))
        Assert.That(Valor("select count(*) from DETALLEFACTURAS where DFACFACNUM = @p0", numero), [Is].EqualTo(2))
        Assert.That(IO.Directory.GetFiles(carpeta, "Factura" & numero & "_*.pdf"), Has.Length.EqualTo(1))

        Dim control As New ControlFacturas()
        control.Show()
        control.CheckBoxigfech.Checked = True
        control.TextBoxNomBuscf.Text = "Rosa Factura"
        Pulsar(control.PictureBox1)
        Assert.That(control.DataGridViconfac.Rows.Count, [Is].EqualTo(1), Todo())
        Assert.That(control.DataGridViconfac.Rows(0).Cells("Tipo_Factura").Value, [Is].EqualTo("Normal manual"))

        cierre = New CierreDiario()
        cierre.Show()
        ' Only the cash part counts here, so the 60 paid by card must not show.
        Assert.That(CDec(cierre.TextBoxEFPROG.Text), [Is].EqualTo(efectivoAntes + 50))
    End Sub

    ''' <summary>
    ''' Without a reason the rectificativa is refused. With a reason it is stored with FACRNUMFAC 0,
    ''' and an importe of 20 becomes -22, that is 20 plus 10 % VAT, negated.
    ''' </summary>
    <Test>
    Public Sub FacturaManualRectGuardaLaRectificativaConSuMotivo()
        Tabla("insert into CLIENTES (USNOMBRE,USAPELLIDO1,USDNI) values ('Pablo','Rectifica','22222222J')")
        Dim rectificativa As New FacturaManualRect()
        rectificativa.Show()
        rectificativa.TextBoxfrcli.Text = "Pablo Rectifica"
        rectificativa.ListBoxfrcli.SelectedIndex = 0
        Pulsar(rectificativa.ListBoxfrcli)
        rectificativa.TextBoxfrconcepto.Text = "Devolución de la cena"
        rectificativa.TextBoxfrimporte.Text = "20"
        Responder()
        Pulsar(rectificativa.PictureBoxfrgen)
        Assert.That(Todo(), Does.Contain("No has puesto el porqué"))

        rectificativa.TextBoxfrporque.Text = "Se cobró una cena de más"
        Responder()
        Pulsar(rectificativa.PictureBoxfrgen)
        Dim fila = Tabla("select FACRNUM,FACRNUMFAC,FACRTOTAL,FACRPORQUE from FACTURASRECTIFICATIVAS where FACRCONCEPTO = 'Devolución de la cena'").Rows(0)
        Assert.That(Todo(), Does.Contain("Creada la factura rectificativa nº " & CStr(fila("FACRNUM"))))
        Assert.That(fila("FACRNUMFAC"), [Is].EqualTo(0))
        Assert.That(fila("FACRTOTAL"), [Is].EqualTo(-22D))
    End Sub

    <Test>
    Public Sub ControlfacturasrectificativasMuestraSoloLasRectificativas()
        Dim cliente = Valor("insert into CLIENTES (USNOMBRE,USAPELLIDO1,USAPELLIDO2) values ('Sara','Control','Rect'); select SCOPE_IDENTITY()")
        ' isnull makes the next number 1 when FACTURAS is empty.
        Dim numero = CInt(Valor("select isnull(max(FACNUM),0) + 1 from FACTURAS"))
        Tabla("insert into FACTURAS (FACNUM,FACIDRESERVA,FACIDCLIENTE,FACFECHA,FACSUBTOTAL,FACIVA,FACTOTAL,FACSIMPIFICADA,FACPAGADA,FACEMPLEADO,FACCERRADA) values (@p0,0,@p1,'01/02/2031',10,1,11,2,'S',1,0)", numero, cliente)
        ' The rectificativa reuses the invoice's number, so the grid must show it with an R
        ' prefix; number 57, for example, would show as "R57". Only the rectificativa, not the
        ' normal invoice, may appear.
        Tabla("insert into FACTURASRECTIFICATIVAS (FACRNUM,FACRNUMFAC,FACRIDRESERVA,FACRIDCLIENTE,FACRFECHA,FACRSUBTOTAL,FACRIVA,FACRTOTAL,FACRSIMPIFICADA,FACREMPLEADO,FACRPORQUE,FACRCONCEPTO) values (@p0,0,0,@p1,'02/02/2031',-10,-1,-11,2,1,'Error','Anulación')", numero, cliente)
        Dim control As New Controlfacturasrectificativas()
        control.Show()
        Responder()
        control.CheckBoxigfech.Checked = True
        control.TextBoxNomBuscf.Text = "Sara Control"
        Pulsar(control.PictureBox1)
        Assert.That(control.DataGridViconfac.Rows.Count, [Is].EqualTo(1), Todo())
        Assert.That(control.DataGridViconfac.Rows(0).Cells("Nº Factura").Value, [Is].EqualTo("R" & numero))
    End Sub

    <Test>
    Public Sub EnvioListadoGCEscribeElFicheroConLosHuespedesDelPeriodo()
        ' Two guests of one reservation, staying the nights of 10 and 11 July.
        Dim id = Reserva("Julia", "Envio", "10/07/2031", "12/07/2031")
        Huesped(id, "10/07/2031", "Julia", "33333333P", 2, "06/05/1990", "ESP")
        Huesped(id, "11/07/2031", "Tomas", "X4444444T", 3, "07/08/1985", "FRA")
        Dim envio As New EnvioListadoGC()
        envio.Show()
        Responder()
        ' With the pickers still at their defaults, there is nobody to send.
        Pulsar(envio.PictureBoxfgc)
        Assert.That(Todo(), Does.Contain("No hay huéspedes para el fichero"))

        envio.DateTimePickeegc.Value = #7/1/2031#
        envio.DateTimePickerDHasta.Value = #7/31/2031#
        Pulsar(envio.PictureBoxgract)
        ' After July is loaded, both guests count as pending.
        Assert.That(envio.Labelfgcpend.Text, [Is].EqualTo("2"), Todo())
        Dim carpeta = CarpetaVacia("gc")
        envio.FolderBrowserDialogenv.SelectedPath = carpeta
        ' The folder dialog is answered first, then the message box.
        Responder(Aceptar, MsgBoxResult.Ok)
        Pulsar(envio.PictureBoxfgc)
        ' The file name holds both period dates as yyyyMMdd.
        Dim fichero = IO.File.ReadAllText(IO.Path.Combine(carpeta, "HospedajesGC_20310701_20310731.xml"))
        ' Birth dates go from dd/MM/yyyy in the table to yyyy-MM-dd in the file, so 07/08/1985
        ' becomes 1985-08-07.
        Assert.That(fichero, Does.Contain("<DOC>33333333P</DOC>").And.Contain("<DOC>X4444444T</DOC>").And.Contain("<FechaNac>1985-08-07</FechaNac>"))
    End Sub

    ''' <summary>
    ''' Of the three guests, the one with every field filled is left out. The guest without a birth
    ''' date and the one with an empty document are listed, in any order, and both are counted as
    ''' pending.
    ''' </summary>
    <Test>
    Public Sub ControlListadoGCMuestraLosHuespedesConDatosPendientes()
        Dim id = Reserva("Ana", "Control", "10/08/2031", "12/08/2031")
        Huesped(id, "10/08/2031", "Completo", "55555555K", 2, "01/01/1980", "ESP")
        Huesped(id, "10/08/2031", "SinNacimiento", "66666666Q", 2, DBNull.Value, "ESP")
        Huesped(id, "11/08/2031", "SinDocumento", "", 2, "01/01/1980", "ESP")
        Dim control As New ControlListadoGC()
        control.Show()
        Responder()
        control.DateTimePickeegc.Value = #8/1/2031#
        control.DateTimePickerDHasta.Value = #8/31/2031#
        Pulsar(control.PictureBoxgract)
        Dim nombres = control.DataGridViewcligc.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells("Nombre").Value)).ToList()
        Assert.That(nombres, [Is].EquivalentTo({"SinNacimiento", "SinDocumento"}), Todo())
        Assert.That(control.Labelfgcpend.Text, [Is].EqualTo("2"))
    End Sub
End Class
