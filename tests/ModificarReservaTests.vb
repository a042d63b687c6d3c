''' <summary>
''' Modificar reserva, opened from Gestión de reservas on reservations saved through Nueva reserva,
''' each test on its own nights of May 2048. The dialog is worked from a message posted to it, so that its own
''' messages are answered while it stays open.
''' </summary>
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class ModificarReservaTests

    ''' <summary>
    ''' Preparar inserts only the room types, beds and rooms that are missing, and writes a room's
    ''' priced nights only when it inserts that room, so running it before every test leaves one set
    ''' of rooms and prices.
    ''' </summary>
    <SetUp>
    Public Sub Datos()
        Preparar()
    End Sub

    ''' <summary>
    ''' NUnit runs this after every test, including one that failed, so CerrarTodo still runs when
    ''' an assertion stops a test part way.
    ''' </summary>
    <TearDown>
    Public Sub Cerrar()
        CerrarTodo()
    End Sub

    ''' <summary>Opens Modificar reserva on the name's reservation and runs trabajo in it; the answers go to its messages.</summary>
    Private Shared Sub Modificar(nombre As String, trabajo As Action(Of ModificarReserva), ParamArray respuestas() As Object)
        Responder()
        Dim gestion As New GestionReservas()
        gestion.Show()
        Pulsar(gestion.Button1)
        ' The search is by the guest's full name as Guardada saved it, first name then QUINCE, and
        ' the first row of the result is taken as the reservation to modify.
        gestion.TextBoxNomBus.Text = nombre
        Pulsar(gestion.PictureBoxgract)
        gestion.DataGridViewgrreservas.Rows(0).Selected = True
        ' trabajo runs from the dialog's message queue and not from the test's own call, so a
        ' failed assertion inside it is caught and kept here, then rethrown once the click that
        ' opened the dialog has returned.
        Dim fallo As Exception = Nothing
        ' The answer that receives the opened form comes first, and respuestas follow it in the
        ' order given, so the message boxes that trabajo raises get those answers one by one.
        Responder(New Object() {New Action(Of Form)(Sub(f)
                                           Dim m = CType(f, ModificarReserva)
                                           ' The handler only posts the work and returns, and the
                                           ' work then runs from the dialog's own queue while the
                                           ' dialog is open.
                                           m.BeginInvoke(New Action(Sub()
                                                                        Try
                                                                            trabajo(m)
                                                                        Catch ex As Exception
                                                                            fallo = ex
                                                                        End Try
                                                                        ' The dialog is closed even when trabajo failed, so
                                                                        ' that the click on PictureBoxmodres can return; the
                                                                        ' IsDisposed check covers the case where the work
                                                                        ' has already closed it.
                                                                        If Not m.IsDisposed Then m.Close()
                                                                    End Sub))
                                       End Sub)}.Concat(respuestas).ToArray())
        Pulsar(gestion.PictureBoxmodres)
        ' fallo is read only after the click on PictureBoxmodres has returned.
        If fallo IsNot Nothing Then Throw fallo
    End Sub

    <Test>
    Public Sub AcortaLaEstanciaYQuitaLosDesayunosQueSobranSalvoConUnaTarjetaMala()
        ' The stay is 1 to 4 May, so its nights are the 1st, 2nd and 3rd, each with a double and a
        ' single at bed and breakfast.
        Dim reserva = Guardada(#5/1/2048#, #5/4/2048#, "Hugo")
        ' The double has its room, whose breakfasts (one a morning) the room plan added.
        Tabla("update DETALLERESERVAS set DRESHABITACION = '1501' where DRESIDRESERVA = @p0 and DRESTIPOHAB = 15", reserva)
        ' The room's breakfasts are two at 6 each, one row for each morning after a night: the
        ' 2nd, 3rd and 4th.
        For Each mañana In {"02/05/2048", "03/05/2048", "04/05/2048"}
            Tabla("insert into EXTRASRESERVA (ARRESERVA,ARHABITACION,ARTIPOPRODICTO,ARCANTIDAD,ARPRECIO,ARFECHA,AREMPLEADO) values (@p0,'1501',339,2,6,@p1,1)", reserva, mañana)
        Next
        Dim rechazo = ""
        Modificar("HUGO QUINCE", Sub(m)
                                     ' The dialog opens with the first name as saved, three nights
                                     ' and the breakfast box ticked.
                                     Assert.That({m.TextBoxNRNOMMR.Text, m.TextBoxnrdiasMR.Text, m.CheckBoxnrdeyMR.Checked}, [Is].EqualTo(New Object() {"HUGO", "3", True}))
                                     ' Moving the end to the 3rd drops the night of the 3rd, which
                                     ' leaves the 1st and 2nd.
                                     m.DateTimePickerNRFINMR.Value = #5/3/2048#
                                     ' This number differs only in its last digit from the one
                                     ' that is accepted later, so the first save is refused at the
                                     ' card check.
                                     m.MaskedTextBox2.Text = "4111 1111 1111 1112"
                                     m.MaskedTextBox1.Text = "12/99"
                                     Pulsar(m.PictureBox1MR)
                                     ' rechazo keeps what had been shown up to the refused save,
                                     ' so the rejection can be checked apart from the later
                                     ' success.
                                     rechazo = Todo()
                                     m.MaskedTextBox2.Text = "4111 1111 1111 1111"
                                     Pulsar(m.PictureBox1MR)
                                 End Sub, MsgBoxResult.Ok, MsgBoxResult.Ok)
        Assert.That(rechazo, Does.Contain("La tarjeta de crédito no es válida."))
        Assert.That(Todo(), Does.Contain("Reserva modificada con éxito"))
        ' The second save went through, so the new end date is stored.
        Assert.That(Valor("select RESFECHAFIN from RESERVAS where RESID = @p0", reserva), [Is].EqualTo(#5/3/2048#))
        Assert.That(Valor("select count(*) from DETALLERESERVAS where DRESIDRESERVA = @p0 and DRESFECHA = '03/05/2048'", reserva), [Is].EqualTo(0))
        ' The reservation's breakfasts of the night left out go, and so does the room's of the next morning.
        Dim desayunos = Tabla("select ARFECHA,ARHABITACION from EXTRASRESERVA where ARRESERVA = @p0 and ARTIPOPRODICTO = 339 order by ARHABITACION,ARFECHA", reserva)
        ' Rows with no room come first because Convert.ToString turns a null room into an empty
        ' string. The reservation keeps its breakfasts for nights 1 and 2, and room 1501 keeps
        ' those for the mornings of the 2nd and 3rd. Room 1501 loses the 4th, which was the
        ' morning after the night that was dropped.
        Assert.That(desayunos.Rows.Cast(Of DataRow).Select(Function(r) CDate(r(0)).Day & " " & Convert.ToString(r(1))), [Is].EqualTo({"1 ", "2 ", "2 1501", "3 1501"}))
    End Sub

    <Test>
    Public Sub NoAlargaSiLaHabitacionEstaOcupadaEsaNoche()
        ' The stay is 6 to 8 May, so its nights are the 6th and 7th.
        Dim reserva = Guardada(#5/6/2048#, #5/8/2048#, "Ines")
        ' The card and a group price of 25 are stored ahead of time, so that leaving the card
        ' untouched in the dialog can be told apart from a change to it.
        Tabla("update RESERVAS set RESTARJETA = '4111111111111111', RESCADUCUDAD = '1299', RESCONPRECIOGRUPO = 'S', RESPRECIOGRUPO = 25 where RESID = @p0", reserva)
        Tabla("update DETALLERESERVAS set DRESHABITACION = '1502' where DRESIDRESERVA = @p0 and DRESTIPOHAB = 15", reserva)
        Dim otra = Valor("insert into RESERVAS (RESFECHAINI,RESFECHAFIN,RESOBSERVACION) values ('08/05/2048','09/05/2048','Otra quince'); select SCOPE_IDENTITY()")
        ' The other reservation holds room 1502 on the night of the 8th, which is the night that
        ' extending this stay to the 9th would add.
        Tabla("insert into DETALLERESERVAS (DRESIDRESERVA,DRESFECHA,DRESTIPOHAB,DRESTIPOCAMA,DRESPRECIO,DRESHABITACION) values (@p0,'08/05/2048',15,15,70,'1502')", otra)
        Modificar("INES QUINCE", Sub(m)
                                     m.DateTimePickerNRFINMR.Value = #5/9/2048#
                                     m.TextBoxNRPAXMR.Text = "2"
                                     ' The price is written with a decimal comma and is expected
                                     ' to be stored as 30.5.
                                     m.TextBoxnrpreciogrupoMR.Text = "30,5"
                                     Pulsar(m.PictureBox1MR)
                                 End Sub, MsgBoxResult.Ok, MsgBoxResult.Ok)
        Assert.That(Todo(), Does.Contain("No están disponibles para el cambio de fechas las habitaciones 1502"))
        Assert.That(Todo(), Does.Contain("Reserva modificada con éxito salvo el cambio de fecha"))
        ' The end date stays on the 8th, while the guests and the group price from the same save
        ' are stored.
        Assert.That(Tabla("select RESFECHAFIN,RESPAX,RESCONPRECIOGRUPO,RESPRECIOGRUPO from RESERVAS where RESID = @p0", reserva).Rows(0).ItemArray, [Is].EqualTo(New Object() {#5/8/2048#, 2, "S", 30.5D}))
        Assert.That(Valor("select count(*) from TRAZAS where TZRESERVA = @p0 and TZOBSERVACION like '%tarjeta%'", reserva), [Is].EqualTo(0), "la tarjeta no ha cambiado")
    End Sub

    <Test>
    Public Sub NoAlargaSiNoQuedaDelTipoQueSoloTieneLaSegundaNoche()
        ' The stay is 26 to 28 May, so its nights are the 26th and 27th.
        Dim reserva = Guardada(#5/26/2048#, #5/28/2048#, "Rosa")
        ' The single is only booked the second night, and another reservation takes both singles the night added.
        Tabla("delete from DETALLERESERVAS where DRESIDRESERVA = @p0 and DRESTIPOHAB = 16 and DRESFECHA = '26/05/2048'", reserva)
        Tabla("update DETALLERESERVAS set DRESHABITACION = case when DRESTIPOHAB = 15 then '1501' else '1511' end where DRESIDRESERVA = @p0", reserva)
        Dim otra = Valor("insert into RESERVAS (RESFECHAINI,RESFECHAFIN,RESOBSERVACION) values ('28/05/2048','29/05/2048','Otra quince'); select SCOPE_IDENTITY()")
        ' Both singles of Preparar, 1511 and 1512, are taken on the 28th. Extending to the 29th
        ' adds that night, and the type left with no room is the single, Estudio prueba. Room 1502
        ' is still free for the double.
        Tabla("insert into DETALLERESERVAS (DRESIDRESERVA,DRESFECHA,DRESTIPOHAB,DRESTIPOCAMA,DRESPRECIO,DRES2SUBRES) values (@p0,'28/05/2048',16,16,45,0),(@p0,'28/05/2048',16,16,45,1)", otra)
        Modificar("ROSA QUINCE", Sub(m)
                                     m.DateTimePickerNRFINMR.Value = #5/29/2048#
                                     Pulsar(m.PictureBox1MR)
                                 End Sub, MsgBoxResult.Ok, MsgBoxResult.Ok)
        Assert.That(Todo(), Does.Contain("No hay tipo de habitación disponible para el cambio de fechas, tipo Estudio prueba"))
        ' The refused extension leaves the end date on the 28th.
        Assert.That(Valor("select RESFECHAFIN from RESERVAS where RESID = @p0", reserva), [Is].EqualTo(#5/28/2048#))
    End Sub

    <Test>
    Public Sub ConCheckOutSeAbreConElCodigoDeModificacionDeLaConfiguracion()
        Dim reserva = Guardada(#5/13/2048#, #5/14/2048#, "Lola")
        Tabla("update RESERVAS set RESCHECKOUT = 'S' where RESID = @p0", reserva)
        Dim gestion = BuscaEnGestion("LOLA QUINCE")
        ' The configured code is saved before the test changes it, and the Finally block puts it
        ' back even if the click throws.
        Dim codigo = Global.SelbeVel.My.MySettings.Default.CodigoModificacion
        Global.SelbeVel.My.MySettings.Default("CodigoModificacion") = "111222"
        Dim abierta = False
        Try
            ' The code is the first answer, so it goes to the prompt for it; the form action comes
            ' after it and only notes which form opened.
            Responder("111222", New Action(Of Form)(Sub(f)
                                                      abierta = TypeOf f Is ModificarReserva
                                                      ' The close is posted so that it runs from the
                                                      ' form's queue and not inside the handler that
                                                      ' received the form.
                                                      f.BeginInvoke(New Action(AddressOf f.Close))
                                                  End Sub))
            Pulsar(gestion.PictureBoxmodres)
        Finally
            Global.SelbeVel.My.MySettings.Default("CodigoModificacion") = codigo
        End Try
        ' The checked-out notice is shown, and the dialog still opens once the configured code has
        ' been given.
        Assert.That(Todo(), Does.Contain("Reserva ya con check out"))
        Assert.That(abierta, [Is].True)
    End Sub

    <Test>
    Public Sub EnviaElCorreoDeLaReserva()
        Guardada(#5/10/2048#, #5/11/2048#, "Julia")
        ' Mail is looked for in the folder named by MAIL_DIR, or else in a selbevel-mail folder
        ' under the temporary path.
        Dim buzon = If(Environment.GetEnvironmentVariable("MAIL_DIR"), IO.Path.Combine(IO.Path.GetTempPath(), "selbevel-mail"))
        ' Files already in the folder are counted first, so that the test checks for exactly one
        ' new message.
        Dim antes = If(IO.Directory.Exists(buzon), IO.Directory.GetFiles(buzon).Length, 0)
        Dim mal = ""
        Modificar("JULIA QUINCE", Sub(m)
                                      ' After Button2, PictureBox1 must be visible, because
                                      ' PictureBox1 is the button that sends the mail.
                                      Pulsar(m.Button2)
                                      Assert.That(m.PictureBox1.Visible, [Is].True)
                                      m.TextBoxMRCorreo.Text = "julia@"
                                      Pulsar(m.PictureBox1)
                                      mal = Todo()
                                      m.TextBoxMRCorreo.Text = "julia.quince@example.com"
                                      Pulsar(m.PictureBox1)
                                  End Sub, MsgBoxResult.Ok, DialogResult.OK)
        Assert.That(mal, Does.Contain("Correo mal puesto"))
        Assert.That(Todo(), Does.Contain("Su mensaje de correo ha sido enviado."))
        ' The file written last is taken as the mail that this test sent.
        Dim correo = IO.Directory.GetFiles(buzon).OrderBy(Function(f) IO.File.GetLastWriteTime(f)).Last()
        Assert.That(IO.Directory.GetFiles(buzon).Length, [Is].EqualTo(antes + 1))
        Assert.That(IO.File.ReadAllText(correo), Does.Contain("To: julia.quince@example.com"))
    End Sub
End Class
