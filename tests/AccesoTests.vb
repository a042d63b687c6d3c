<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class AccesoTests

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
End Class
