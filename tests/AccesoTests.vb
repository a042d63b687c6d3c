''' <summary>
''' Drives the Acceso login form on an STA thread, as WinForms needs. Each test calls Responder
''' before showing the form, then acts on its controls or lets it load, and waits with Esperar for
''' the form to dispose itself before checking Principal, the session globals and CONTROLACCESO. All
''' tests share one database and the module-level connection strings and session values. So a test
''' that changes connection strings, ACCESOAUTO rows or the active user puts them back in Finally,
''' and CerrarTodo runs after every test.
''' </summary>
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class AccesoTests

    <TearDown>
    Public Sub Cerrar()
        CerrarTodo()
    End Sub

    <Test>
    Public Sub SinServidorAvisaYSeCierra()
        ' Both connection strings are kept so that Finally can restore them, because the later
        ' tests connect with the same globals.
        Dim internet = CadenaConexionPrivaviaH, lan = CadenaConexionShercohr
        ' Both the internet and the LAN route point at a local port the test expects to be
        ' unanswered, with a one-second timeout, so each attempt fails quickly.
        CadenaConexionPrivaviaH = "Data Source=127.0.0.1,9;User ID=sa;password=x;Connection Timeout=1"
        CadenaConexionShercohr = CadenaConexionPrivaviaH
        Try
            Responder()
            Dim acceso As New Acceso()
            acceso.Show()
            Assert.That(Esperar(Function() acceso.IsDisposed), "Acceso se cierra")
            Assert.That(Todo(), Does.Contain("No se ha podido conectar al servidor por internet ni por lan"))
        Finally
            CadenaConexionPrivaviaH = internet
            CadenaConexionShercohr = lan
        End Try
    End Sub

    <Test>
    Public Sub EntraConUsuarioYContraseñaYAnotaElAcceso()
        ' Counting first means the check at the end expects exactly one more row for user 1,
        ' whatever earlier runs left behind.
        Dim antes = CInt(Valor("select count(*) from CONTROLACCESO where CAUSUARIO = 1"))
        Responder()
        Dim acceso As New Acceso()
        acceso.Show()
        acceso.TextBoxaccnom.Text = "admin"
        acceso.TextBoxaccpass.Text = "admin"
        acceso.Buttonaccent.PerformClick()
        Assert.That(Esperar(Function() acceso.IsDisposed), Todo())
        Assert.That(Application.OpenForms("Principal"), [Is].Not.Null)
        Assert.That(UsuarioActivoNombre, [Is].EqualTo("admin"))
        Assert.That(Valor("select count(*) from CONTROLACCESO where CAUSUARIO = 1"), [Is].EqualTo(antes + 1))
    End Sub

    <Test>
    Public Sub EntraSoloPorElPuestoDeAccesoAuto()
        Dim nombre = Net.Dns.GetHostName()
        ' The machine's first address is the value expected in CAIP once the automatic login has
        ' been recorded.
        Dim ip = Net.Dns.GetHostByName(nombre).AddressList(0).ToString()
        ' A new employee with access level 1, whose id SCOPE_IDENTITY returns, so an automatic
        ' login can't be mistaken for the admin session.
        Dim empleado = Valor("insert into EMPLEADOS (EMNOMBRE,EMUSUARIO,EMPASS,EMNIVELACCESO,EMOKCONDICIONES) values ('Puesto recepción','puesto20','p20',1,1); select SCOPE_IDENTITY()")
        Try
            ' The IP matches but the PC name does not, so the form must stay open and ask for a
            ' user.
            Tabla("insert into ACCESOAUTO (ACIP,ACNOMPC,ACIDEMP) values (@p0,'OTROPUESTO',@p1)", ip, empleado)
            Responder()
            Dim acceso As New Acceso()
            acceso.Show()
            ' Lets the form's load run before checking that it did not close.
            Application.DoEvents()
            Assert.That(acceso.IsDisposed, [Is].False, "otro puesto: se pide usuario")
            acceso.Dispose()

            ' This row matches both the IP and the host name, so the form should close without any
            ' typing.
            Tabla("insert into ACCESOAUTO (ACIP,ACNOMPC,ACIDEMP) values (@p0,@p1,@p2)", ip, nombre, empleado)
            acceso = New Acceso()
            acceso.Show()
            Assert.That(Esperar(Function() acceso.IsDisposed), Todo())
            Assert.That(Application.OpenForms("Principal"), [Is].Not.Null)
            Assert.That({UsuarioActivoNombre, Nivelacceso}, [Is].EqualTo({"puesto20", "1"}))
            Assert.That(Valor("select CAIP from CONTROLACCESO where CAUSUARIO = @p0", empleado), [Is].EqualTo(ip))
        Finally
            ' The other tests log in by user and password on this same machine.
            Tabla("delete from ACCESOAUTO where ACIDEMP = @p0", empleado)
            ' The automatic login left the session globals on the new employee, so they are reset
            ' to admin with level 10.
            UsuarioActivo = "1" : IDEmpleado = "1" : UsuarioActivoNombre = "admin" : Nivelacceso = "10"
        End Try
    End Sub

    <Test>
    Public Sub PuestoDeAccesoAutoDeUnEmpleadoBorradoPideUsuario()
        Dim nombre = Net.Dns.GetHostName()
        Dim ip = Net.Dns.GetHostByName(nombre).AddressList(0).ToString()
        Try
            ' Employee 987654 is given no EMPLEADOS row here, so the matching post points at no
            ' one, and the form must still ask for a user without failing.
            Tabla("insert into ACCESOAUTO (ACIP,ACNOMPC,ACIDEMP) values (@p0,@p1,987654)", ip, nombre)
            Responder()
            Dim acceso As New Acceso()
            acceso.Show()
            Application.DoEvents()
            Assert.That(acceso.IsDisposed, [Is].False, "se pide usuario")
            Assert.That(Todo(), [Is].Empty, "sin fallo al cargar")
            acceso.TextBoxaccnom.Text = "admin"
            acceso.TextBoxaccpass.Text = "admin"
            acceso.Buttonaccent.PerformClick()
            Assert.That(Esperar(Function() acceso.IsDisposed), Todo())
            Assert.That(Application.OpenForms("Principal"), [Is].Not.Null)
        Finally
            Tabla("delete from ACCESOAUTO where ACIDEMP = 987654")
        End Try
    End Sub

    <Test>
    Public Sub ContraseñaErroneaNoEntra()
        Responder()
        Dim acceso As New Acceso()
        acceso.Show()
        acceso.TextBoxaccnom.Text = "admin"
        acceso.TextBoxaccpass.Text = "otra"
        acceso.Buttonaccent.PerformClick()
        ' With a wrong password the form warns and stays open.
        Assert.That(Todo(), Does.Contain("DATOS DE ACCESO NO VALIDOS"))
        Assert.That(acceso.IsDisposed, [Is].False)
    End Sub
End Class
