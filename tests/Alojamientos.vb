''' <summary>
''' Rooms, bookable nights and reservations for the tests of the room and guest screens, made as
''' the program makes them: rooms as ConfigHabitaciones saves them, a price row per room and night as
''' Creafechas writes it, and reservation lines as Nueva reserva adds them (one sub-reservation per room).
''' Rooms 156 and 157 are Familiar with a double and two single beds for 4, room 256 a Triple for 3.
''' </summary>
Public Module Alojamientos

    Public Sub CreaHabitaciones(desde As Date, noches As Integer)
        For Each h In {({"156", 4, 5, 4, 90}), ({"157", 4, 5, 4, 90}), ({"256", 3, 4, 3, 75})}
            If CInt(Valor("select count(*) from HABITACIONES where HANUMEROHAB = @p0", h(0))) = 0 Then
                Tabla("insert into HABITACIONES (HANUMEROHAB,HANOMBRE,HABANO,HALAVABO,HADUCHA,HAWC,HAREFORMADO,HATIPOHABITACION,HATIPOESTACIA,HAIDCALEFACCION,
                    HAESTADO,HAIDCAMA,HAPRECIO,HACAPACIDAD,HAVISTACRUZ,HASISUPLETORIA,HASILLARUEDAS,HAPLANTA,HABLOQUEADA)
                    values (@p0,'Prueba ' + @p0,'N','S','S','S','S',@p1,1,1,1,@p2,@p4,@p3,'N','N','N',1,0)", h(0), h(1), h(2), h(3), h(4))
            End If
            For d = 0 To noches - 1
                Dim dia = desde.AddDays(d).ToString("dd/MM/yyyy")
                Tabla("insert into FECHAS (dia,semana) select @p0,1 where not exists (select dia from FECHAS where dia = @p0)", dia)
                If CInt(Valor("select count(*) from FECHASCONPRECIO where FPFECHA = @p0 and FPNUMHABIT = @p1", dia, h(0))) = 0 Then
                    Tabla("insert into FECHASCONPRECIO (FPFECHA,FPNUMHABIT,FPPRECIO,FPTIPOHAB,FPTIPOCAMA) values (@p0,@p1,@p2,@p3,@p4)", dia, h(0), h(4), h(1), h(2))
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' A saved reservation from desde to hasta, paid at the hotel, with bed and breakfast; tipos holds
    ''' for each room booked its room type, bed type, capacity and price a night. Returns its number.
    ''' </summary>
    Public Function NuevaEstancia(nombre As String, desde As Date, hasta As Date, pax As Integer, ParamArray tipos()() As Integer) As Integer
        Dim cliente = Valor("insert into CLIENTESRESERVA (USNOMBRE,USAPELLIDO1,USAPELLIDO2,USTELEFONOMOVIL,USEMAIL) values (@p0,'Prueba','Estancia','600000000','prueba@example.com'); select SCOPE_IDENTITY()", nombre)
        Dim id = CInt(Valor("insert into RESERVAS (RESFECHAINI,RESFECHAFIN,RESFECHAFIN2,RESEMPLEADO,RESFECHARESERVA,RESIDCLIENTE,RESIDFORMAPAGO,RESPAX,RESMENORES,
            RESIDTIPOCOMIDA,RESPAGADO,RESESTADO,RESCHECKOUT,RESPROCEDENCIA,RESTIPOPAGO,RESPRECIOPENSION)
            values (@p0,@p1,@p2,1,@p3,@p4,1,@p5,0,8,'N',0,'N',1,1,6); select SCOPE_IDENTITY()",
            desde.ToString("dd/MM/yyyy"), hasta.ToString("dd/MM/yyyy"), hasta.AddDays(-1).ToString("dd/MM/yyyy"), Today.ToString("dd/MM/yyyy"), cliente, pax))
        For s = 0 To tipos.Length - 1
            Dim t = tipos(s)
            For d = 0 To CInt((hasta - desde).TotalDays) - 1
                Tabla("insert into DETALLERESERVAS (DRESIDRESERVA,DRESFECHA,DRESTIPOHAB,DRESTIPOCAMA,DRESPAXREAL,DRESPRECIO,DRESSUPCRUZ,DRESINVITADO,DRESQUIENINVITA,
                    DRESCUNA,DRESSUPLETORIA,DRUSOREDUCIDO,DRES2CANTIDAD,DRESFECHAINI,DRESFECHAFIN,DRESFECHAFIN2,DRES2VERCRUZ,DRES2SUBRES,dressilla)
                    values (@p0,@p1,@p2,@p3,@p4,@p5,0,0,'',0,0,@p4,1,@p6,@p7,@p8,'N',@p9,'N')",
                    id, desde.AddDays(d).ToString("dd/MM/yyyy"), t(0), t(1), t(2), t(3),
                    desde.ToString("dd/MM/yyyy"), hasta.ToString("dd/MM/yyyy"), hasta.AddDays(-1).ToString("dd/MM/yyyy"), s)
            Next
        Next
        Return id
    End Function

    ''' <summary>Gestión de reservas listing the reservations of this holder, the first one selected.</summary>
    Public Function BuscaEnGestion(nombre As String) As GestionReservas
        UsuarioActivo = "1"
        IDEmpleado = "1"
        Dim pantalla As New GestionReservas()
        pantalla.Show()
        ' Opening lists today's stays and leaves today in the stay filter: cleared as the user clears it.
        pantalla.MaskedTextBoxCont.Text = ""
        pantalla.TextBoxNomBus.Text = nombre
        Pulsar(pantalla.PictureBoxgract)
        Assert.That(pantalla.DataGridViewgrreservas.Rows.Count, [Is].GreaterThan(0), nombre)
        pantalla.DataGridViewgrreservas.Rows(0).Selected = True
        Return pantalla
    End Function

    ''' <summary>A grid's or a sheet's value as the user reads it: dates as days, numbers without their trailing zeros.</summary>
    Public Function Leido(valor As Object) As String
        If TypeOf valor Is ClosedXML.Excel.IXLCell Then
            Dim celda = CType(valor, ClosedXML.Excel.IXLCell).Value
            valor = If(celda.IsDateTime, celda.GetDateTime(), If(celda.IsNumber, CObj(celda.GetNumber()), celda.ToString()))
        End If
        Dim numero As Decimal
        If TypeOf valor Is Date Then Return CDate(valor).ToString("dd/MM/yyyy")
        If Decimal.TryParse(Convert.ToString(valor), numero) Then Return numero.ToString("0.##")
        Return Convert.ToString(valor).Trim()
    End Function

    Private Fallo As Exception

    ''' <summary>
    ''' Works a modal screen while it is open: the body's checks run there, a failing one is kept, and the
    ''' screen is left through salir when the body has not closed it. SinFallos rethrows what failed.
    ''' </summary>
    Public Function EnPantalla(Of T As Form)(cuerpo As Action(Of T), salir As Func(Of T, Control)) As Action(Of Form)
        Fallo = Nothing
        ' Run from the screen's own loop, not from the tick that found it, so the dialogs it opens are answered.
        Return Sub(f) f.BeginInvoke(New Action(
            Sub()
                Try
                    cuerpo(CType(f, T))
                Catch ex As Exception
                    Fallo = ex
                Finally
                    If Not f.IsDisposed Then Pulsar(salir(CType(f, T)))
                End Try
            End Sub))
    End Function

    Public Sub SinFallos()
        If Fallo IsNot Nothing Then Throw New Exception(Fallo.Message, Fallo)
    End Sub
End Module
