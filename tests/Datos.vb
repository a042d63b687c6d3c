Imports System.Data.SqlClient

''' <summary>Reads and writes the test database (the SQL Server stand-in) through the program's own connection string.</summary>
Public Module Datos
    Public Function Tabla(sql As String, ParamArray valores() As Object) As DataTable
        Using conexion As New SqlConnection(CadenaConexionPrivaviaH)
            Dim comando As New SqlCommand(sql, conexion)
            For i = 0 To valores.Length - 1
                comando.Parameters.AddWithValue("@p" & i, valores(i))
            Next
            Dim resultado As New DataTable
            Call New SqlDataAdapter(comando).Fill(resultado)
            Return resultado
        End Using
    End Function

    Public Function Valor(sql As String, ParamArray valores() As Object) As Object
        Dim resultado = Tabla(sql, valores)
        Return If(resultado.Rows.Count = 0, Nothing, resultado.Rows(0)(0))
    End Function

    ''' <summary>Runs a click with the server out of reach and returns the messages shown.</summary>
    Public Function SinServidor(accion As Action) As String
        Dim servidor = CadenaConexionPrivaviaH
        CadenaConexionPrivaviaH = "Data Source=127.0.0.1,9;User ID=sa;password=x;Connection Timeout=1"
        Try
            Responder()
            accion()
        Finally
            CadenaConexionPrivaviaH = servidor
        End Try
        Return Todo()
    End Function

    ''' <summary>
    ''' An invoice of today as Facturar leaves it (all at 10 %, open in the cash register), with one line per
    ''' concept, quantity and price pair given; pagos are cash, card, transfer and Bizum. Returns its number.
    ''' </summary>
    Public Function NuevaFactura(reserva As Integer, cliente As Integer, simplificada As Integer, pagos As Decimal(), ParamArray lineas() As Object) As Integer
        Dim numero = CInt(Valor("select isnull(max(FACNUM),0) + 1 from FACTURAS"))
        Dim total = pagos.Sum(), base = Math.Round(pagos.Sum() / 1.1D, 2)
        Tabla("insert into FACTURAS (FACNUM,FACIDRESERVA,FACIDCLIENTE,FACFECHA,FACSUBTOTAL,FACIVA,FACTOTAL,FACSIMPIFICADA,FACEFECTIVO,FACTARJETA,FACTRANSFERENCIA,FACBIZUM,FACPAGADA,FACFECHAACCION,FACEMPLEADO,FACCAMBIADODATOS,FACSUBTOTAL10,FACIVA10,FACTOTAL10,FACSUBTOTAL21,FACIVA21,FACTOTAL21,FACSUBTOTALX,FACIVAX,FACTOTALX,FACCERRADA,FACTIPOIVA)
            values (@p0,@p1,@p2,@p3,@p4,@p5,@p6,@p7,@p8,@p9,@p10,@p11,'S',@p12,1,'N',@p4,@p5,@p6,0,0,0,0,0,0,0,10)",
            numero, reserva, cliente, Date.Today.ToString("dd/MM/yyyy"), base, total - base, total, simplificada, pagos(0), pagos(1), pagos(2), pagos(3), CStr(Date.Now))
        For i = 0 To lineas.Length - 1 Step 3
            Tabla("insert into DETALLEFACTURAS (DFACFACNUM,DFACCONCEPTO,DFACCANTIDAD,DFACPRECIO) values (@p0,@p1,@p2,@p3)", numero, lineas(i), lineas(i + 1), lineas(i + 2))
        Next
        Return numero
    End Function

    ''' <summary>A client with the given name and NIF, who has a reservation; returns the client and the reservation.</summary>
    Public Function ClienteConReserva(nombre As String, apellido As String, dni As String) As Integer()
        Dim cliente = CInt(Valor("insert into CLIENTES (USNOMBRE,USAPELLIDO1,USAPELLIDO2,USDNI,USDIRECCION,USCP,USMUNICIPIO,USPROVINCIA) values (@p0,@p1,'Caja',@p2,'Calle Real 5','28005','Madrid','Madrid'); select SCOPE_IDENTITY()", nombre, apellido, dni))
        Dim reserva = CInt(Valor("insert into RESERVAS (RESFECHAINI,RESFECHAFIN,RESIDCLIENTE,RESPAX,RESIDTIPOCOMIDA,RESESTADO) values ('01/06/2052','02/06/2052',@p0,1,3,0); select SCOPE_IDENTITY()", cliente))
        Tabla("insert into DETALLEOCUPACION (DOIDCLIENTE,DOIDRESERVA,DONUMHABIACION,DOCHECKOUT,DOPPREFACTURADA) values (@p0,@p1,'951','S',3)", cliente, reserva)
        Return {cliente, reserva}
    End Function

    ''' <summary>Closes every form the program left open.</summary>
    Public Sub CerrarTodo()
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            f.Dispose()
        Next
    End Sub
End Module
