''' <summary>
''' Rooms and priced nights of the reservation tests (issue 15), as ConfigHabitaciones and Creafechas leave them: two
''' doubles and one single of their own room and bed types, priced every night of March 2048 (doubles 70, 90 on
''' Saturday and Sunday; the single 45).
''' </summary>
Public Module Reservas15
    Public Const Doble As String = "15152", Individual As String = "16161"

    Public Sub Preparar()
        ' What the login leaves for the administrator (EMID 1).
        UsuarioActivo = "1"
        IDEmpleado = "1"
        Tabla("insert into TIPOHABITACION (CHID,CHNOMBRE) select 15,'Suite prueba' where not exists (select 1 from TIPOHABITACION where CHID = 15)")
        Tabla("insert into TIPOHABITACION (CHID,CHNOMBRE) select 16,'Estudio prueba' where not exists (select 1 from TIPOHABITACION where CHID = 16)")
        Tabla("insert into TIPOCAMA (TCID,TCNOMBRECAMA,TCCAPACIDAD) select 15,'Cama doble prueba',2 where not exists (select 1 from TIPOCAMA where TCID = 15)")
        Tabla("insert into TIPOCAMA (TCID,TCNOMBRECAMA,TCCAPACIDAD) select 16,'Cama sola prueba',1 where not exists (select 1 from TIPOCAMA where TCID = 16)")
        For Each h In {({"1501", 15, 70}), ({"1502", 15, 70}), ({"1511", 16, 45})}
            If Valor("select count(*) from HABITACIONES where HANUMEROHAB = @p0", h(0)) > 0 Then Continue For
            Tabla("insert into HABITACIONES (HANUMEROHAB,HANOMBRE,HATIPOHABITACION,HATIPOESTACIA,HAIDCALEFACCION,HAIDCAMA,HAPRECIO,HACAPACIDAD,
                HABANO,HALAVABO,HADUCHA,HAWC,HAREFORMADO,HAVISTACRUZ,HASISUPLETORIA,HASILLARUEDAS,HABLOQUEADA)
                values (@p0,@p0,@p1,1,1,@p1,@p2,@p3,'N','S','S','S','N','N','N','N',0)", h(0), h(1), h(2), If(h(1) = 15, 2, 1))
            For dia = 1 To 31
                Dim fecha As New Date(2048, 3, dia)
                Dim precio = If(h(1) = 15 And (fecha.DayOfWeek = DayOfWeek.Saturday Or fecha.DayOfWeek = DayOfWeek.Sunday), 90, h(2))
                Tabla("insert into FECHASCONPRECIO (FPFECHA,FPNUMHABIT,FPPRECIO,FPTIPOHAB,FPTIPOCAMA,FPBLOQUEADA) values (@p0,@p1,@p2,@p3,@p3,0)",
                      fecha.ToString("dd/MM/yyyy"), h(0), precio, h(1))
            Next
        Next
    End Sub

    ''' <summary>The row of the availability grid for one room type.</summary>
    Public Function Fila(rejilla As DataGridView, codigo As String) As DataGridViewRow
        Return rejilla.Rows.Cast(Of DataGridViewRow)().SingleOrDefault(Function(r) CStr(r.Cells("codigo").Value) = codigo)
    End Function

    ''' <summary>Selects, as the user does, the price cells of the given nights of one room type.</summary>
    Public Sub Elegir(rejilla As DataGridView, codigo As String, ParamArray noches() As String)
        rejilla.ClearSelection()
        Dim f = Fila(rejilla, codigo)
        rejilla.CurrentCell = f.Cells("D" & noches(noches.Length - 1))
        For Each noche In noches
            f.Cells("D" & noche).Selected = True
        Next
        ' The right click on the last cell leaves it in edit, as under Mono.
        rejilla.BeginEdit(True)
    End Sub
End Module

<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class NuevaReserva2Tests

    <SetUp>
    Public Sub Datos()
        Preparar()
    End Sub

    <TearDown>
    Public Sub Cerrar()
        For Each nr In Application.OpenForms.OfType(Of NuevaReserva2)().ToList()
            nr.Close()
        Next
        CerrarTodo()
    End Sub

    Private Shared Function Abrir() As NuevaReserva2
        Responder()
        Dim nr As New NuevaReserva2()
        nr.Show()
        nr.DateTimePickerNRININR.Value = #3/6/2048#
        nr.DateTimePickerNRFINNR.Value = #3/9/2048#
        Return nr
    End Function

    <Test>
    Public Sub AbreConSuNumeroYMuestraPreciosYDisponibilidadPorNoche()
        Dim nr = Abrir()
        Dim numero = CInt(nr.Labelnumres2NR.Text)
        Assert.That(Valor("select RESFECHAINI from RESERVAS where RESID = @p0", numero), [Is].EqualTo(DBNull.Value), Todo())

        Dim precios = Fila(nr.DataGridViewNRdisp, Doble)
        Assert.That(precios.Cells("Tipo_habitación").Value, [Is].EqualTo("Suite prueba - Cama doble prueba - Pax 2"))
        Assert.That({precios.Cells("D06032048").Value, precios.Cells("D07032048").Value, precios.Cells("D08032048").Value}, [Is].EqualTo({70, 90, 90}))
        Assert.That(nr.DataGridViewNRdisp.Columns.Contains("D09032048"), [Is].False, "la noche de salida no se cuenta")
        Assert.That(Fila(nr.DataGridViewnrdisp2, Doble).Cells("D07032048").Value, [Is].EqualTo(2))
        Assert.That(Fila(nr.DataGridViewnrdisp2, Individual).Cells("D07032048").Value, [Is].EqualTo(1))
    End Sub

    <Test>
    Public Sub AñadeDosTiposDeHabitacionConElPrecioDeCadaNoche()
        Dim nr = Abrir()
        Dim numero = CInt(nr.Labelnumres2NR.Text)
        nr.ToolStripMenuItem1.PerformClick()
        Assert.That(Todo(), Does.Contain("Falta por poner el regimen"))

        nr.CheckBoxnrMPce.Checked = True
        Elegir(nr.DataGridViewNRdisp, Doble, "06032048", "07032048", "08032048")
        Responder("2")
        nr.ToolStripMenuItem1.PerformClick()
        Elegir(nr.DataGridViewNRdisp, Individual, "06032048", "07032048")
        Responder("1")
        nr.ToolStripMenuItem1.PerformClick()

        Dim lineas = Tabla("select DRESTIPOHAB,DRESFECHA,DRESPRECIO,DRES2SUBRES,DRESPAXREAL from DETALLERESERVAS where DRESIDRESERVA = @p0 order by DRES2SUBRES,DRESFECHA", numero)
        Assert.That(lineas.Rows.Count, [Is].EqualTo(8), Todo())
        Assert.That(lineas.Rows.Cast(Of DataRow).Select(Function(r) CInt(r("DRESPRECIO"))), [Is].EqualTo({70, 90, 90, 70, 90, 90, 45, 45}))
        Assert.That(lineas.Rows.Cast(Of DataRow).Select(Function(r) CInt(r("DRES2SUBRES"))).Distinct(), [Is].EqualTo({0, 1, 2}))
        Dim reservadas = nr.DataGridViewreservas.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("codigo").Value & " " & CInt(r.Cells("Precio").Value) & " " & r.Cells("D06032048").Value & r.Cells("D08032048").Value)
        Assert.That(reservadas, [Is].EquivalentTo({"1515 70 20", "1515 90 02", "1616 45 10"}), Todo())
        Assert.That(Fila(nr.DataGridViewnrdisp2, Doble), [Is].Null, "ya no quedan dobles")
        Assert.That(Fila(nr.DataGridViewnrdisp2, Individual).Cells("D08032048").Value, [Is].EqualTo(1))
    End Sub
End Class
