''' <summary>
''' Rooms, reservations and guests written into the test database as the booking screens leave them:
''' one DETALLERESERVAS row a night (arrival to the night before departure), the room assigned, the key
''' handed over ("S") or not ("N"), and a DETALLEOCUPACION row a checked-in guest.
''' </summary>
Public Module Estancias
    Public Function Dia(fecha As Date) As String
        Return fecha.ToString("dd/MM/yyyy")
    End Function

    ''' <summary>A room of type 2 and bed 2 (or those given), with its state (1 clean, 2 dirty) and capacity.</summary>
    Public Sub Habitacion(numero As String, estado As Integer, Optional tipo As Integer = 2, Optional cama As Integer = 2, Optional capacidad As Integer = 2)
        Tabla("delete from HABITACIONES where HANUMEROHAB = @p0", numero)
        Tabla("insert into HABITACIONES (HANUMEROHAB,HANOMBRE,HATIPOHABITACION,HATIPOESTACIA,HAIDCALEFACCION,HAESTADO,HAIDCAMA,HAPRECIO,HACAPACIDAD,HAPLANTA,HABLOQUEADA)
            values (@p0,@p0,@p1,1,1,@p2,@p3,60,@p4,1,0)", numero, tipo, estado, cama, capacidad)
    End Sub

    ''' <summary>A price row of the room for each night given, with its type and bed, as Creafechas writes them.</summary>
    Public Sub Noches(numero As String, precio As Decimal, ParamArray dias() As Date)
        For Each d In dias
            Tabla("insert into FECHASCONPRECIO (FPFECHA,FPNUMHABIT,FPPRECIO,FPTIPOHAB,FPTIPOCAMA) select @p0,HANUMEROHAB,@p1,HATIPOHABITACION,HAIDCAMA from HABITACIONES where HANUMEROHAB = @p2",
                  Dia(d), precio, numero)
        Next
    End Sub

    ''' <summary>A reservation of the client "nombre apellido" in the rooms given, each with its type and bed from HABITACIONES.</summary>
    Public Function Reserva(nombre As String, entrada As Date, salida As Date, llave As String, ParamArray habitaciones() As String) As Integer
        Dim partes = nombre.Split(" "c)
        Dim cliente = Valor("insert into CLIENTESRESERVA (USNOMBRE,USAPELLIDO1,USAPELLIDO2) values (@p0,@p1,''); select SCOPE_IDENTITY()", partes(0), partes(1))
        Dim id = CInt(Valor("insert into RESERVAS (RESFECHAINI,RESFECHAFIN,RESFECHAFIN2,RESEMPLEADO,RESFECHARESERVA,RESIDCLIENTE,RESPAX,RESIDTIPOCOMIDA,RESPROCEDENCIA,RESGRUPO,RESOBSERVACION)
            values (@p0,@p1,@p2,1,@p0,@p3,2,3,1,'','Prueba'); select SCOPE_IDENTITY()", Dia(entrada), Dia(salida), Dia(salida.AddDays(-1)), cliente))
        For Each h In habitaciones
            Dim noche = entrada
            Do While noche < salida
                Tabla("insert into DETALLERESERVAS (DRESIDRESERVA,DRESFECHA,DRESFECHAINI,DRESFECHAFIN,DRESFECHAFIN2,DRESHABITACION,DRESTIPOHAB,DRESTIPOCAMA,DRESPAXREAL,DRESPRECIO,DRESCUNA,DRESSUPLETORIA,DRESLLAVEENTREGADA)
                    select @p0,@p1,@p2,@p3,@p4,HANUMEROHAB,HATIPOHABITACION,HAIDCAMA,2,60,0,0,@p5 from HABITACIONES where HANUMEROHAB = @p6",
                      id, Dia(noche), Dia(entrada), Dia(salida), Dia(salida.AddDays(-1)), llave, h)
                noche = noche.AddDays(1)
            Loop
        Next
        Return id
    End Function

    ''' <summary>A guest checked into a room of the reservation.</summary>
    Public Function Huesped(reserva As Integer, habitacion As String, nombre As String, dni As String) As Integer
        Dim partes = nombre.Split(" "c)
        Dim cliente = CInt(Valor("insert into CLIENTES (USNOMBRE,USAPELLIDO1,USAPELLIDO2,USDNI,USTIPODOC,USFECHANACIMIENTO,USPAIS,USTELEFONOMOVIL) values (@p0,@p1,'',@p2,2,'01/01/1980','ESP','600000000'); select SCOPE_IDENTITY()",
                                 partes(0), partes(1), dni))
        Tabla("insert into DETALLEOCUPACION (DOIDCLIENTE,DONUMHABIACION,DOIDRESERVA,DOFECHA,DODIAS,DOEMPLEADO) select @p0,@p1,@p2,RESFECHAINI,1,1 from RESERVAS where RESID = @p2", cliente, habitacion, reserva)
        Return cliente
    End Function

    ''' <summary>
    ''' Runs a screen's export and returns the first sheet of the workbook the Excel stand-in showed; with a mark, the
    ''' new workbook whose sheet holds it (other runs on the machine write to the same folder).
    ''' </summary>
    Public Function ExcelMostrado(exportar As Action, Optional marca As String = Nothing) As ClosedXML.Excel.IXLWorksheet
        Dim carpeta = IO.Path.Combine(IO.Path.GetTempPath(), "SelbeVel-excel")
        IO.Directory.CreateDirectory(carpeta)
        Dim antes = IO.Directory.GetFiles(carpeta)
        exportar()
        Dim hojas = IO.Directory.GetFiles(carpeta).Except(antes).Select(Function(f) New ClosedXML.Excel.XLWorkbook(f).Worksheet(1))
        If marca Is Nothing Then Return hojas.Single()
        Return hojas.Single(Function(h) h.CellsUsed().Any(Function(c) c.GetString() = marca))
    End Function
End Module
