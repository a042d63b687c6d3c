''' <summary>
''' Configuración › Habitaciones: adding rooms with a price row for every bookable night, modifying and
''' blocking one with the warning about its reservations, and marking no-show rooms dirty; desarollo › fechas making a
''' month bookable for every room. Own rooms 2001 to 2009 and dates of 2053.
''' </summary>
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class ConfigHabitacionesTests

    <TearDown>
    Public Sub Cerrar()
        CerrarTodo()
        ' Nivelacceso is put back to "10" after every test, since one test lowers it to "1".
        Nivelacceso = "10"
    End Sub

    ''' <summary>
    ''' Sets the combo boxes through Text and fills number, name and price. The same fields serve
    ''' both adding and modifying.
    ''' </summary>
    Private Shared Sub Rellenar(c As ConfigHabitaciones, numero As String, tipo As String, cama As String, precio As String)
        c.ComboBoxHTE.Text = "Habitación"
        c.ComboBoxHTH.Text = tipo
        c.ComboBoxHTC.Text = cama
        c.ComboBoxHBQ.Text = "Radiador"
        c.TextBoxNUMHAB.Text = numero
        c.TextBoxNOMHA.Text = "Prueba " & numero
        c.TextBoxhprecio.Text = precio
    End Sub

    Private Shared Function Precios(numero As String) As Integer
        ' Counts the price rows of one room over all dates.
        Return CInt(Valor("select count(*) from FECHASCONPRECIO where FPNUMHABIT = @p0", numero))
    End Function

    <Test>
    Public Sub FechasDeUnMesYHabitacionesNuevasConSusPrecios()
        Dim f As New Creafechas()
        f.Show()
        f.DateTimePickerdesde.Value = #6/1/2053#
        f.DateTimePickerhasta.Value = #6/30/2053#
        Responder()
        Pulsar(f.PictureBoxaccion)
        Assert.That(Todo(), Does.Contain("Fechas creadas con exito"))
        Dim habitaciones = CInt(Valor("select count(*) from HABITACIONES"))
        ' Creafechas over June gives 30 days for every room in HABITACIONES.
        Assert.That(Valor("select count(*) from FECHASCONPRECIO where FPFECHA between '01/06/2053' and '30/06/2053'"), [Is].EqualTo(30 * habitaciones))
        f.Dispose()

        ' A new room is expected to get one price row for each FECHAS day from today on. noches is
        ' that count.
        Dim noches = CInt(Valor("select count(*) from FECHAS where dia >= @p0", Today))
        Dim c As New ConfigHabitaciones()
        c.Show()
        ' The price "60,5" is written with a comma. It is stored as 60.5 and listed as 60,50.
        Rellenar(c, "2001", "Doble", "Dos camas", "60,5")
        Responder()
        Pulsar(c.PictureBox1)
        Rellenar(c, "2002", "Individual", "Cama individual", "40")
        Pulsar(c.PictureBox1)
        Dim filas = c.DataGridViewHABITA.Rows.Cast(Of DataGridViewRow)().Where(Function(r) CStr(r.Cells("HANUMEROHAB").Value) Like "200[12]").
            Select(Function(r) String.Join("|", r.Cells("HANUMEROHAB").Value, r.Cells("CHNOMBRE").Value, r.Cells("TCNOMBRECAMA").Value, r.Cells("hacapacidad").Value, r.Cells("HAPRECIO").Value)).ToList()
        ' The capacity column shows 2 for the Doble and 1 for the Individual, although the form
        ' has no capacity field.
        Assert.That(filas, [Is].EqualTo({"2001|Doble|Dos camas|2|60,50", "2002|Individual|Cama individual|1|40,00"}), Todo())
        Assert.That({Precios("2001"), Precios("2002")}, [Is].EqualTo({noches, noches}))
        Assert.That(Valor("select count(*) from FECHASCONPRECIO where FPNUMHABIT = '2001' and FPFECHA = '15/06/2053' and FPPRECIO = 60.5 and FPTIPOHAB = 2 and FPTIPOCAMA = 3"), [Is].EqualTo(1))
        ' A newly added room starts with HAESTADO 1.
        Assert.That(Valor("select HAESTADO from HABITACIONES where HANUMEROHAB = '2002'"), [Is].EqualTo(1))

        Rellenar(c, "2001", "Triple", "Tres camas", "70")
        Responder()
        Pulsar(c.PictureBox1)
        Assert.That(Todo(), Does.Contain("Ya hay una habitación con ese numero"))
        ' Adding the duplicate number 2001 is refused, and it adds no price rows.
        Assert.That(Precios("2001"), [Is].EqualTo(noches))
    End Sub

    <Test>
    Public Sub ModificarYBloquearAvisaDeSusReservas()
        Habitacion("2003", 1, 2, 3)
        ' The room has prices on 10 and 11 July, the two nights of the reservation below.
        Tabla("insert into FECHASCONPRECIO (FPFECHA,FPNUMHABIT,FPPRECIO,FPTIPOHAB,FPTIPOCAMA) values ('10/07/2053','2003',60,2,3),('11/07/2053','2003',60,2,3)")
        Reserva("Clara Bloqueo", #7/10/2053#, #7/12/2053#, "N", "2003")
        Dim c As New ConfigHabitaciones()
        c.Show()
        ' Clicking the row header loads room 2003 into the form.
        CabeceraFila(c.DataGridViewHABITA, c.DataGridViewHABITA.Rows.Cast(Of DataGridViewRow)().Single(Function(r) CStr(r.Cells("HANUMEROHAB").Value) = "2003").Index)
        Assert.That({c.TextBoxNUMHAB.Text, c.ComboBoxHTH.Text, c.ComboBoxHBloqueada.Text}, [Is].EqualTo({"2003", "Doble", "NO"}))

        ' Answering No to the blocking warning cancels it. The combo is set back to "NO" so that
        ' the next change to "SI" raises the warning again.
        Responder(MsgBoxResult.No)
        c.ComboBoxHBloqueada.Text = "SI"
        Assert.That(Todo(), Does.Contain("Operación cancelada"))
        c.ComboBoxHBloqueada.Text = "NO"
        Responder(MsgBoxResult.Yes)
        c.ComboBoxHBloqueada.Text = "SI"
        ' Answered Yes, the warning lists both reserved nights.
        Assert.That(Todo(), Does.Contain("Hay conflicto con las siguientes reservas").And.Contain("10/07/2053").And.Contain("11/07/2053"))

        c.ComboBoxHTH.Text = "Triple"
        c.TextBoxhprecio.Text = "75"
        c.TextBoxhizq.Text = "2002" : c.TextBoxhdch.Text = "2004" : c.TextBoxhenf.Text = "0"
        Responder()
        Pulsar(c.PictureBox2)
        Assert.That(Todo(), Does.Contain("Habitación modificada con exito"))
        ' After saving, the room is blocked (1), priced 75 and of type 3. Both of its price rows
        ' follow the new type.
        Assert.That(Tabla("select HABLOQUEADA,HAPRECIO,HATIPOHABITACION from HABITACIONES where HANUMEROHAB = '2003'").Rows(0).ItemArray, [Is].EqualTo({1, 75D, 3}))
        Assert.That(Valor("select count(*) from FECHASCONPRECIO where FPNUMHABIT = '2003' and FPTIPOHAB = 3"), [Is].EqualTo(2))
    End Sub

    <Test>
    Public Sub LasHabitacionesNoShowQuedanSucias()
        Nivelacceso = "1"
        Dim c As New ConfigHabitaciones()
        c.Show()
        ' At access level "1" the cleaning button is hidden.
        Assert.That(c.Buttonlimp.Visible, [Is].False)
        c.Dispose()

        Habitacion("2004", 1)
        Habitacion("2005", 1)
        Habitacion("2006", 1)
        Reserva("Nadie Llega", #5/1/2053#, #5/4/2053#, "N", "2004")
        Reserva("Con Llave", #5/1/2053#, #5/4/2053#, "S", "2005")
        ' The three rooms share dates. 2004 is "N" with no guest, 2005 is "S", and 2006 is "N" but
        ' has a guest.
        Huesped(Reserva("Ya Dentro", #5/1/2053#, #5/4/2053#, "N", "2006"), "2006", "Ya Dentro", "20530006X")
        Nivelacceso = "10"
        c = New ConfigHabitaciones()
        c.Show()
        c.DateTimePickerlimp.Value = #5/2/2053#
        c.Buttonlimp.PerformClick()
        ' On 2 May only 2004 becomes 2. The room marked "S" and the room with a guest stay at 1.
        Assert.That(Tabla("select HANUMEROHAB,HAESTADO from HABITACIONES where HANUMEROHAB in ('2004','2005','2006') order by HANUMEROHAB").Rows.Cast(Of DataRow)().
            Select(Function(r) r(0) & "=" & r(1)), [Is].EqualTo({"2004=2", "2005=1", "2006=1"}))
    End Sub

    <Test>
    Public Sub CambiarElNumeroLlevaSusPreciosSiNoLoTieneOtra()
        Habitacion("2007", 1, 2, 3) : Habitacion("2008", 1, 2, 3)
        Tabla("update HABITACIONES set HAHABIZQ = '0',HAHABDCHA = '0',HAHABENFRENTE = '0' where HANUMEROHAB = '2008'")
        Noches("2008", 60, #8/10/2053#, #8/11/2053#)
        Dim c As New ConfigHabitaciones()
        c.Show()
        CabeceraFila(c.DataGridViewHABITA, c.DataGridViewHABITA.Rows.Cast(Of DataGridViewRow)().Single(Function(r) CStr(r.Cells("HANUMEROHAB").Value) = "2008").Index)
        c.TextBoxNUMHAB.Text = "2007"
        Responder()
        Pulsar(c.PictureBox2)
        ' Renaming 2008 to the existing 2007 is refused, and 2007 is still a single room.
        Assert.That(Todo(), Does.Contain("Ya hay una habitación con ese numero"))
        Assert.That(Valor("select count(*) from HABITACIONES where HANUMEROHAB = '2007'"), [Is].EqualTo(1))

        c.TextBoxNUMHAB.Text = "2009"
        Responder()
        Pulsar(c.PictureBox2)
        Assert.That(Todo(), Does.Contain("Habitación modificada con exito"))
        ' Renaming to the free number 2009 moves both price nights: 2008 is left with 0 and 2009
        ' has 2.
        Assert.That({Precios("2008"), Precios("2009")}, [Is].EqualTo({0, 2}))
        ' After the save the room grid is rebuilt with the header "Blq" in column 24.
        Assert.That(c.DataGridViewHABITA.Columns(24).HeaderText, [Is].EqualTo("Blq"))
    End Sub
End Class
