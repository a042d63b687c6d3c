''' <summary>
''' Before any test: the administrator is the user and the program's settings are those of its config file. With
''' SELBEVEL_SQL_PORT set, the program's connection strings (the globals and the LAN setting that the login takes over)
''' point at the SQL Server stand-in on that port instead of 1433, so several runs can share a machine.
''' </summary>
<SetUpFixture>
Public Class Arranque
    <OneTimeSetUp>
    Public Sub Preparar()
        ' Every test works as the administrator that the login sets (src/Database: admin, EMID 1, level 10).
        UsuarioActivo = "1"
        IDEmpleado = "1"
        UsuarioActivoNombre = "admin"
        Nivelacceso = "10"
        ' An exception in an event handler is recorded with the dialogs' texts (without a handler Mono ends the message loop).
        AddHandler Application.ThreadException, Sub(s, e) Textos.Add("Excepción: " & e.Exception.ToString())
        ' The runner's process does not read the program's config file: its settings are taken from it as the program takes them.
        For Each ajuste In Xml.Linq.XDocument.Load(GetType(Acceso).Assembly.Location & ".config")...<setting>
            Global.SelbeVel.My.MySettings.Default(ajuste.@name) = ajuste.<value>.Value
        Next
        Dim puerto = Environment.GetEnvironmentVariable("SELBEVEL_SQL_PORT")
        If String.IsNullOrEmpty(puerto) Then Return
        CadenaConexionPrivaviaH = CadenaConexionPrivaviaH.Replace("127.0.0.1,1433", "127.0.0.1," & puerto)
        CadenaConexionShercohr = CadenaConexionShercohr.Replace("127.0.0.1,1433", "127.0.0.1," & puerto)
        Global.SelbeVel.My.MySettings.Default("CadenaConexionLan") = Global.SelbeVel.My.MySettings.Default.CadenaConexionLan.Replace("127.0.0.1,1433", "127.0.0.1," & puerto)
    End Sub
End Class
