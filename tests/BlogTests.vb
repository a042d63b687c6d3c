''' <summary>
''' Reservas › Tareas pendientes: listing tasks by dates and state with their Excel list, adding a task, and
''' answering it until it is closed. Own tasks of February 2053 and of today.
''' </summary>
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class BlogTests

    <TearDown>
    Public Sub Cerrar()
        CerrarTodo()
    End Sub

    Private Shared Function Tareas(b As Blog) As List(Of String)
        ' Only texts ending in " 2053" are kept, so rows not seeded by these tests are ignored.
        Return b.DataGridVblog.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells("BKTEXTO").Value)).Where(Function(t) t.EndsWith(" 2053")).ToList()
    End Function

    Private Shared Function Abrir(desde As Date, hasta As Date) As Blog
        Dim b As New Blog()
        b.Show()
        b.DateTimePickerccINI.Value = desde
        b.DateTimePickerccFIN.Value = hasta
        Return b
    End Function

    <Test>
    Public Sub ListaPendientesOTodasYLasPasaAExcel()
        Dim empleado = Valor("insert into EMPLEADOS (EMNOMBRE,EMUSUARIO,EMPASS,EMNIVELACCESO) values ('Tareas Veinte','tareas20','t20',1); select SCOPE_IDENTITY()")
        ' Three tasks: 10 February unseen, 11 February seen and answered by user 1, and 20
        ' February outside the first range.
        Tabla("insert into BLOCK (BKFECHA,BKTEXTO,BKUSUARIO,BKVISTO,BKRESPUESTA) values ('10/02/2053 10:00:00','Revisar caldera 2053',1,'N','')")
        Tabla("insert into BLOCK (BKFECHA,BKTEXTO,BKUSUARIO,BKVISTO,BKRESPUESTA,BKUSUARIORESP) values ('11/02/2053 12:00:00','Pintar pasillo 2053',@p0,'S','hecho',1)", empleado)
        Tabla("insert into BLOCK (BKFECHA,BKTEXTO,BKUSUARIO,BKVISTO,BKRESPUESTA) values ('20/02/2053 10:00:00','Podar setos 2053',1,'N','')")
        Dim b = Abrir(#2/10/2053#, #2/11/2053#)
        Pulsar(b.PictureBox1)
        ' By default only unseen tasks within the dates are listed, which leaves just the first
        ' one.
        Assert.That(Tareas(b), [Is].EqualTo({"Revisar caldera 2053"}))
        b.CheckBoxpendientes.Checked = False
        Pulsar(b.PictureBox1)
        Assert.That(Tareas(b), [Is].EqualTo({"Revisar caldera 2053", "Pintar pasillo 2053"}))
        ' Row 1 is Pintar pasillo, written by the new employee and answered by user 1; cell 7 must
        ' read Administrador.
        Assert.That(b.DataGridVblog.Rows(1).Cells(7).Value, [Is].EqualTo("Administrador"))
        ' Ignoring the dates brings in the 20 February task. SupersetOf allows other 2053 rows
        ' besides these.
        b.CheckBoxsinfecha.Checked = True
        Pulsar(b.PictureBox1)
        Assert.That(Tareas(b), [Is].SupersetOf({"Revisar caldera 2053", "Pintar pasillo 2053", "Podar setos 2053"}))

        Dim hoja = ExcelMostrado(Sub() Pulsar(b.PictureBox1CCLI))
        ' The title is expected at D4 and the column header at C7.
        Assert.That({hoja.Cell(4, 4).GetString(), hoja.Cell(7, 3).GetString()}, [Is].EqualTo({"Comentarios", "Comentario"}))
        Assert.That({hoja.Cell(4, 4).Style.Font.Bold, hoja.Cell(4, 4).Style.Font.FontSize}, [Is].EqualTo({True, 24}), "el título lleva su formato")
        ' The sheet's third column must list the same 2053 tasks in the grid's order.
        Assert.That(hoja.Column(3).CellsUsed().Select(Function(c) c.GetString()).Where(Function(t) t.EndsWith(" 2053")), [Is].EqualTo(Tareas(b)))
    End Sub

    <Test>
    Public Sub AñadeUnaTareaPendiente()
        IDEmpleado = "1"
        Dim b = Abrir(Today, Today)
        b.TextBoxacoment.Text = "Cambiar bombilla 2053"
        Responder()
        Pulsar(b.PictureBox3)
        Assert.That(Todo(), Does.Contain("Comentario añadido con éxito"))
        Assert.That(Tareas(b), Has.Member("Cambiar bombilla 2053"))
        ' A new task is saved as user 1's and unseen.
        Assert.That(Tabla("select BKUSUARIO,BKVISTO from BLOCK where BKTEXTO = 'Cambiar bombilla 2053'").Rows(0).ItemArray, [Is].EqualTo({1, "N"}))
    End Sub

    <Test>
    Public Sub ContestaUnaTareaYLaCierra()
        IDEmpleado = "1" : UsuarioActivo = "1" : UsuarioActivoNombre = "admin"
        ' Only date, text and user are given; the pending filter is turned off below to list the
        ' task.
        Dim id = CInt(Valor("insert into BLOCK (BKFECHA,BKTEXTO,BKUSUARIO) values ('15/02/2053 8:00:00','Llamar al fontanero 2053',1); select SCOPE_IDENTITY()"))
        Dim b = Abrir(#2/15/2053#, #2/15/2053#)
        b.CheckBoxpendientes.Checked = False
        Pulsar(b.PictureBox1)
        ' The row is found by its BKID and chosen through its header. This is called again before
        ' each later answer.
        Dim elegir = Sub() CabeceraFila(b.DataGridVblog, b.DataGridVblog.Rows.Cast(Of DataGridViewRow)().Single(Function(r) CInt(r.Cells("BKID").Value) = id).Index)
        elegir()
        Responder()
        Pulsar(b.PictureBox5)
        ' An empty answer is refused before anything is saved.
        Assert.That(Todo(), Does.Contain("no has escrito una respuesta"))

        b.TextBoxResp2.Text = "Avisado, viene el lunes"
        ' Answering No to the closing question saves the answer but leaves BKVISTO at N.
        Responder(MsgBoxResult.No)
        Pulsar(b.PictureBox5)
        Assert.That(Valor("select BKVISTO from BLOCK where BKID = @p0", id), [Is].EqualTo("N"))
        elegir()
        ' Each saved answer line ends in "-admin: " followed by the text, taken from the active
        ' user's name.
        Assert.That(b.TextBoxResp.Text, Does.EndWith("-admin: Avisado, viene el lunes"))
        b.TextBoxResp2.Text = "Arreglado"
        Responder(MsgBoxResult.Yes)
        Pulsar(b.PictureBox5)
        Dim tarea = Tabla("select BKVISTO,BKRESPUESTA,BKUSUARIORESP from BLOCK where BKID = @p0", id).Rows(0)
        Assert.That(tarea(0), [Is].EqualTo("S"))
        ' Answers are separated by a line feed; the text after "-admin: ", 8 characters on, is
        ' compared line by line.
        Assert.That(CStr(tarea(1)).Split(ChrW(10)).Select(Function(l) l.Substring(l.IndexOf("-admin: ") + 8)), [Is].EqualTo({"Avisado, viene el lunes", "Arreglado"}))
        ' Each of the two answers leaves one trace of action 48.
        Assert.That(Valor("select count(*) from TRAZAS where TZIDACCION = 48 and TZRESERVA = @p0", id), [Is].EqualTo(2))

        elegir()
        b.TextBoxResp2.Text = "Otra vez"
        Responder()
        Pulsar(b.PictureBox5)
        ' Once BKVISTO is S, a further answer is refused.
        Assert.That(Todo(), Does.Contain("Esta tarea ya ha sido cerrada"))
    End Sub

    <Test>
    Public Sub ContestaUnaFilaElegidaConElTecladoYGuardaLasRespuestasAnteriores()
        IDEmpleado = "1" : UsuarioActivo = "1" : UsuarioActivoNombre = "admin"
        ' The task already has one answer line, so the new one must be appended after it, not
        ' replace it.
        Dim id = CInt(Valor("insert into BLOCK (BKFECHA,BKTEXTO,BKUSUARIO,BKVISTO,BKRESPUESTA) values ('16/02/2053 8:00:00','Revisar extintores 2053',1,'N','16/02/2053-admin: Pedido presupuesto'); select SCOPE_IDENTITY()"))
        Dim b = Abrir(#2/16/2053#, #2/16/2053#)
        Pulsar(b.PictureBox1)
        b.DataGridVblog.ClearSelection()
        ' The row is chosen by setting Selected, without a header click.
        b.DataGridVblog.Rows.Cast(Of DataGridViewRow)().Single(Function(r) CInt(r.Cells("BKID").Value) = id).Selected = True
        b.TextBoxResp2.Text = "Aceptado"
        Responder(MsgBoxResult.No)
        Pulsar(b.PictureBox5)
        Dim respuestas = CStr(Valor("select BKRESPUESTA from BLOCK where BKID = @p0", id)).Split(ChrW(10))
        Assert.That(respuestas.Select(Function(l) l.Substring(l.IndexOf("-admin: ") + 8)), [Is].EqualTo({"Pedido presupuesto", "Aceptado"}), Todo())
    End Sub
End Class
