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

    ''' <summary>The calendar days (FECHAS) and the price rows of the rooms (FECHASCONPRECIO) for a month, as desarollo › fechas makes them.</summary>
    Public Sub DiasConPrecio(año As Integer, mes As Integer, ParamArray habitaciones() As String)
        Dim fecha As New Date(año, mes, 1)
        Do While fecha.Month = mes
            Tabla("insert into FECHAS (dia,semana) select @p0,@p1 where not exists (select dia from FECHAS where dia = @p0)", Dia(fecha), Weekday(fecha, FirstDayOfWeek.Monday))
            For Each h In habitaciones
                Tabla("insert into FECHASCONPRECIO (FPFECHA,FPNUMHABIT,FPPRECIO,FPTIPOHAB,FPTIPOCAMA) select @p0,HANUMEROHAB,HAPRECIO,HATIPOHABITACION,HAIDCAMA from HABITACIONES where HANUMEROHAB = @p1", Dia(fecha), h)
            Next
            fecha = fecha.AddDays(1)
        Loop
    End Sub

    ''' <summary>Runs a click and returns what the program opened with the desktop's viewer (the xdg-open stand-in's log).</summary>
    Public Function Abierto(accion As Action) As String
        Dim registro = IO.Path.Combine(CarpetaVacia("abierto" & Process.GetCurrentProcess().Id), "xdg-open.log")
        Environment.SetEnvironmentVariable("XDG_OPEN_LOG", registro)
        accion()
        Esperar(Function() IO.File.Exists(registro), 5)
        Return If(IO.File.Exists(registro), IO.File.ReadAllLines(registro).Last(), "")
    End Function

    ''' <summary>
    ''' Runs a screen's export and returns the first sheet of the workbook the Excel stand-in showed: the one the
    ''' program opened, so other runs writing to the same folder do not matter.
    ''' </summary>
    Public Function ExcelMostrado(exportar As Action) As ClosedXML.Excel.IXLWorksheet
        Return New ClosedXML.Excel.XLWorkbook(Abierto(exportar)).Worksheet(1)
    End Function
End Module
