<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class AccesoTests

    <TearDown>
    Public Sub Cerrar()
        CerrarTodo()
    End Sub

    <Test>
    Public Sub SinServidorAvisaYSeCierra()
        Dim internet = CadenaConexionPrivaviaH, lan = CadenaConexionShercohr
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
    Public Sub ContraseñaErroneaNoEntra()
        Responder()
        Dim acceso As New Acceso()
        acceso.Show()
        acceso.TextBoxaccnom.Text = "admin"
        acceso.TextBoxaccpass.Text = "otra"
        acceso.Buttonaccent.PerformClick()
        Assert.That(Todo(), Does.Contain("DATOS DE ACCESO NO VALIDOS"))
        Assert.That(acceso.IsDisposed, [Is].False)
    End Sub
End Class
