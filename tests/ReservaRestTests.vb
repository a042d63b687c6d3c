''' <summary>
''' Nueva reserva restaurante: book a table, refused on a closed day or without pax; the confirmation
''' mail and the staff alert through the mail stand-in (messages in MAIL_DIR, as stubs/hosts-setup.sh starts it);
''' an earlier customer found by name or phone. Every test keeps to its own day of March 2051 and its own names.
''' </summary>
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class ReservaRestTests

    ''' <summary>
    ''' Every test acts as employee and user 1. The values are module-wide, so they are set again
    ''' before each test.
    ''' </summary>
    <SetUp>
    Public Sub Empleado()
        IDEmpleado = "1" : UsuarioActivo = "1"
    End Sub

    <TearDown>
    Public Sub Cerrar()
        CerrarTodo()
    End Sub

    ''' <summary>The booking form, filled in as the user does, with the confirmation mail unticked.</summary>
    Private Shared Function Formulario(fecha As Date, comedor As String, pax As String, hora As String, servicio As String, nombre As String, Optional telefono As String = "600000018") As ReservaRest
        ' The form is shown before being filled, so its load has run and the filled values are not
        ' overwritten by it.
        Dim r As New ReservaRest()
        r.Show()
        r.DateTimePickerNRINIrt.Value = fecha
        r.ComboBoxComrt.Text = comedor
        r.TextBoxpaxrt.Text = pax
        r.MaskedTextBoxhorart.Text = hora
        r.ComboBoxnivaccrt.Text = servicio
        r.TextBoxtelefemprt.Text = telefono
        r.TextBoxNOMemrt.Text = nombre
        r.TextBoxemailrt.Text = "cliente.j18@example.com"
        ' Left unticked, so only the tests that tick it send a confirmation mail.
        r.CheckBoxcorreoconf.Checked = False
        Return r
    End Function

    ''' <summary>The messages the mail stand-in stored since desde, as text (quoted-printable bodies decoded).</summary>
    Private Shared Function Correos(desde As Date) As List(Of String)
        ' Without MAIL_DIR, the folder named here is read.
        Dim carpeta = If(Environment.GetEnvironmentVariable("MAIL_DIR"), "/tmp/selbevel-mail")
        ' Keeps only files written at or after desde. Callers pass a time one second before their
        ' action, so a mail written in the same second is not missed.
        Return IO.Directory.GetFiles(carpeta, "*.eml").Where(Function(f) IO.File.GetLastWriteTime(f) >= desde).Select(
            Function(f)
                ' Removes quoted-printable soft line breaks, so "Reser=" at a line end followed by
                ' "va" becomes "Reserva".
                Dim texto = Text.RegularExpressions.Regex.Replace(IO.File.ReadAllText(f, Text.Encoding.GetEncoding("iso-8859-1")), "=\r?\n", "")
                ' Each "=XX" becomes the Latin-1 character of that hex value, so "N=FAmero"
                ' becomes "Número". Only capital hex digits match.
                Return Text.RegularExpressions.Regex.Replace(texto, "=([0-9A-F]{2})", Function(m) ChrW(Convert.ToInt32(m.Groups(1).Value, 16)))
            End Function).ToList()
    End Function

    <Test>
    Public Sub ReservaUnaMesaEnElComedorElegidoSoloSiAbreYConPax()
        ' Closes the restaurant on the day the form first tries, so the first save is refused.
        Tabla("insert into CIERRESRESTAURANTE (CRFECHA,CEUSUARIO,CEFECHAACCON) values ('12/03/2051',1,'01/03/2051')")
        Dim r = Formulario(#3/12/2051#, "Salón comedor", "6", "20:30", "Cena", "Lucia Domingo")
        Assert.That(r.ComboBoxComrt.Visible, [Is].True, "the dining room is chosen on the form")
        Responder()
        Pulsar(r.PictureBoxguart)
        ' The form stays open after the refusal, so the same form is changed and saved again.
        Assert.That(Todo(), Does.Contain("Actualmente las reservas restaurante esta cerrado"))

        r.DateTimePickerNRINIrt.Value = #3/13/2051#
        r.TextBoxpaxrt.Text = ""
        Responder()
        Pulsar(r.PictureBoxguart)
        Assert.That(Todo(), Does.Contain("No se ha puesto el pax"))
        ' The name is stored in capitals, so the lookup uses the upper-cased name. A blank pax
        ' saves nothing.
        Assert.That(Valor("select count(*) from RESERVASREST where RESRNOMBRECOMPLETO = 'LUCIA DOMINGO'"), [Is].EqualTo(0))

        r.TextBoxpaxrt.Text = "6"
        Responder()
        Pulsar(r.PictureBoxguart)
        Assert.That(Todo(), Does.Contain("Reserva añadida con exito"))
        Dim fila = Tabla("select RESRID,RESRPAX,RESRTIPOCOMIDA,RESRFECHARES,RESRHORA,RESRTIDCOMEDOR,RESRENVIOCORREO from RESERVASREST where RESRNOMBRECOMPLETO = 'LUCIA DOMINGO'").Rows.Cast(Of DataRow)().Single()
        ' Skip(1) drops the generated id. The remaining columns are compared in order, and the
        ' mail flag is 0 because the box was unticked.
        Assert.That(fila.ItemArray.Skip(1), [Is].EqualTo(New Object() {6, 12, #3/13/2051#, "20:30", 3, 0}))
        ' Creating the reservation also writes one trace with its customer's name.
        Assert.That(Valor("select TZOBSERVACION from TRAZAS where TZRESERVA = @p0 and TZIDACCION = 6 and TZDONDE = 1", fila("RESRID")), [Is].EqualTo("Creada reserva de restaurante con el cliente: LUCIA DOMINGO"))
        ' A successful save closes the form.
        Assert.That(r.IsDisposed, [Is].True)
    End Sub

    <Test>
    Public Sub ConfirmacionPorCorreoAlClienteConSuReserva()
        ' Mails written from one second before this point are counted as this test's.
        Dim inicio = Date.Now.AddSeconds(-1)
        Dim r = Formulario(#3/14/2051#, "Terraza", "4", "14:00", "Comida", "Nuria Correo Jdieciocho")
        r.TextBoxemailrt.Text = "nuria.j18@example.com"
        r.CheckBoxcorreoconf.Checked = True
        Responder()
        Pulsar(r.PictureBoxguart)
        Assert.That(Todo(), Does.Contain("Su mensaje de correo ha sido enviado."))
        ' The mail flag is 1 only when the confirmation was sent.
        Dim id = Valor("select RESRID from RESERVASREST where RESRNOMBRECOMPLETO = 'NURIA CORREO JDIECIOCHO' and RESRENVIOCORREO = 1")
        ' A sent confirmation leaves exactly one trace of action 42.
        Assert.That(Valor("select count(*) from TRAZAS where TZRESERVA = @p0 and TZIDACCION = 42", id), [Is].EqualTo(1))
        ' Single fails if the mail is missing or was sent twice.
        Dim correo = Correos(inicio).Single(Function(c) c.Contains("NURIA CORREO JDIECIOCHO"))
        ' The mail must carry the recipient, the reservation number inside its HTML, the weekday
        ' with the date, the time and the pax.
        Assert.That(correo, Does.Contain("To: nuria.j18@example.com").And.Contain(CStr("Número de Reserva: </strong><font color=""#da8d1b"">" & id & "<")).And _
                            .Contain("Martes 14/03/2051").And.Contain("14:00").And.Contain("4 persona/s."))
    End Sub

    <Test>
    Public Sub SiElCorreoNoSaleLaReservaQuedaSinTrazaDeEnvio()
        Dim r = Formulario(#3/15/2051#, "Terraza", "2", "14:00", "Comida", "Pablo Sin Correo")
        r.CheckBoxcorreoconf.Checked = True
        ' The mail server's certificate is refused, so the send fails.
        Dim anterior = Net.ServicePointManager.ServerCertificateValidationCallback
        ' The callback is process-wide, so refusing every certificate here makes the mail send
        ' fail. Finally restores the earlier callback.
        Net.ServicePointManager.ServerCertificateValidationCallback = Function() False
        Try
            Responder()
            Pulsar(r.PictureBoxguart)
        Finally
            Net.ServicePointManager.ServerCertificateValidationCallback = anterior
        End Try
        ' A failed send still keeps the reservation. No sent message appears and no action-42
        ' trace is written.
        Assert.That(Todo(), Does.Contain("Reserva añadida con exito").And.Not.Contain("Su mensaje de correo ha sido enviado."))
        Dim id = Valor("select RESRID from RESERVASREST where RESRNOMBRECOMPLETO = 'PABLO SIN CORREO'")
        Assert.That(Valor("select count(*) from TRAZAS where TZRESERVA = @p0 and TZIDACCION = 42", id), [Is].EqualTo(0))
        ' Nor when the settings give a password that the mail server refuses.
        r = Formulario(#3/15/2051#, "Terraza", "2", "14:30", "Comida", "Paula Otra Clave")
        r.CheckBoxcorreoconf.Checked = True
        Dim clave = Global.SelbeVel.My.MySettings.Default.ClaveCorreoReservas
        ' The setting is changed through its indexer and restored in Finally, because the settings
        ' object is shared by the whole run.
        Global.SelbeVel.My.MySettings.Default("ClaveCorreoReservas") = "otra clave"
        Try
            Responder()
            Pulsar(r.PictureBoxguart)
        Finally
            Global.SelbeVel.My.MySettings.Default("ClaveCorreoReservas") = clave
        End Try
        Assert.That(Todo(), Does.Contain("Reserva añadida con exito").And.Not.Contain("Su mensaje de correo ha sido enviado."))
        id = Valor("select RESRID from RESERVASREST where RESRNOMBRECOMPLETO = 'PAULA OTRA CLAVE'")
        Assert.That(Valor("select count(*) from TRAZAS where TZRESERVA = @p0 and TZIDACCION = 42", id), [Is].EqualTo(0))
    End Sub

    <Test>
    Public Sub AvisoAlPersonalCuandoLasComidasDelDiaLleganA150()
        ' A Tuesday: the limit is 150 lunches; dinners do not count.
        Dim inicio = Date.Now.AddSeconds(-1)
        ' A helper from the other fixture seeds 140 pax at lunch time and 100 pax at dinner time
        ' on the same day.
        GestionReservasRestTests.Mesa("GRUPO AVISO COMIDA", 140, 11, "21/03/2051", "14:00", 1)
        GestionReservasRestTests.Mesa("GRUPO AVISO CENA", 100, 12, "21/03/2051", "21:00", 1)
        Dim r = Formulario(#3/21/2051#, "Terraza", "9", "14:30", "Comida", "Aviso Antes")
        Responder()
        Pulsar(r.PictureBoxguart)
        ' 140 plus 9 is 149 lunches, below 150, so no alert is sent. Counting the 100 dinners
        ' would already have passed the limit.
        Assert.That(Correos(inicio).Where(Function(c) c.Contains("del día 21/03/2051")), [Is].Empty)

        r = Formulario(#3/21/2051#, "Terraza", "1", "14:30", "Comida", "Aviso Despues")
        Responder()
        Pulsar(r.PictureBoxguart)
        ' One more pax brings lunches to 150, and exactly one alert for that day follows.
        Dim aviso = Correos(inicio).Single(Function(c) c.Contains("del día 21/03/2051"))
        Assert.That(aviso, Does.Contain("Subject: Reservas de comedor alta").And.Contain("To: responsable@hostalmiravista.example").And.Contain("han llegado a 150 y de hospedería 0. Total 150."))
    End Sub

    <Test>
    Public Sub BuscaUnClienteAnteriorPorNombreYPorTelefono()
        ' Each update touches every row with this name, so both earlier bookings end up with the
        ' same phone and email.
        GestionReservasRestTests.Mesa("INES BUSCADA", 2, 11, "01/03/2051", "14:00", 1)
        Tabla("update RESERVASREST set RESRTELEFONO = '677001818', RESREMAIL = 'ines.j18@example.com' where RESRNOMBRECOMPLETO = 'INES BUSCADA'")
        GestionReservasRestTests.Mesa("INES BUSCADA", 5, 12, "11/03/2051", "21:00", 2)
        Tabla("update RESERVASREST set RESRTELEFONO = '677001818', RESREMAIL = 'ines.j18@example.com' where RESRNOMBRECOMPLETO = 'INES BUSCADA'")
        Dim r As New ReservaRest()
        r.Show()
        ' A name nobody has: the list is empty, and a click on it changes nothing.
        r.TextBoxbnR.Text = "nadie asi"
        ' Clicking the empty list leaves the name box empty.
        Pulsar(r.ListBoxbnR)
        Assert.That(r.TextBoxNOMemrt.Text, [Is].EqualTo(""))
        ' The search text matches in the middle of the name. Both bookings carry that name, so two
        ' entries are listed.
        r.TextBoxbnR.Text = "es busc"
        Assert.That(r.ListBoxbnR.Items.Count, [Is].EqualTo(2))
        r.ListBoxbnR.SelectedIndex = 1
        Pulsar(r.ListBoxbnR)
        ' Picking an entry fills name, phone and email from it and hides the list.
        Assert.That({r.TextBoxNOMemrt.Text, r.TextBoxtelefemprt.Text, r.TextBoxemailrt.Text, r.ListBoxbnR.Visible}, [Is].EqualTo({"INES BUSCADA", "677001818", "ines.j18@example.com", False}))

        r.TextBoxtelefemprt.Text = "677009999"
        Responder()
        Pulsar(r.Buttonnrbustelef)
        ' An unknown phone only warns.
        Assert.That(Todo(), Does.Contain("No hay ningun cliente con ese teléfono"))
        r.TextBoxtelefemprt.Text = "677001818"
        r.TextBoxNOMemrt.Text = ""
        ' The name is cleared first, so a filled name can only come from the phone search.
        Pulsar(r.Buttonnrbustelef)
        Assert.That(r.TextBoxNOMemrt.Text, [Is].EqualTo("INES BUSCADA"))
        ' The earlier bookings, newest first.
        Assert.That(r.DataGridViewresant.Rows.Cast(Of DataGridViewRow)().Select(Function(f) f.Cells("Servicio").Value & " " & f.Cells("RESRPAX").Value & " " & f.Cells("COMNOMBRE").Value),
                    [Is].EqualTo({"Cena 5 Terraza", "Comida 2 Comedor principal"}))
    End Sub
End Class
