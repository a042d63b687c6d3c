''' <summary>
''' Control › Hospedados por dias: the guests who slept in a range (the police register), its Excel and,
''' on the police file screen built on it, the SES.Hospedajes link. Room 1751, April 2050.
''' </summary>
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class ListadoHospedadosDiaTests

    <TearDown>
    Public Sub Cerrar()
        CerrarTodo()
    End Sub

    Private Shared Function Listar(desde As Date, hasta As Date) As ListadoHospedadosDia
        ' Builds a reservation with its key given for 10 to 13 April, holding an adult with a
        ' document and one without. It also builds a reservation without a key given, whose guest
        ' is never listed.
        Habitacion("1751", 1)
        Dim llave = Reserva("Policia Abril", #4/10/2050#, #4/13/2050#, "S", "1751")
        Huesped(llave, "1751", "Ines Registro", "17510000A")
        Huesped(llave, "1751", "MENOR Registro", "")
        Huesped(Reserva("Sin Llave", #4/10/2050#, #4/12/2050#, "N", "1751"), "1751", "Nunca Llego", "17510000B")
        Dim listado As New ListadoHospedadosDia()
        listado.Show()
        listado.DateTimePickeegc.Value = desde
        listado.DateTimePickerDHasta.Value = hasta
        Responder()
        Pulsar(listado.PictureBoxgract)
        Return listado
    End Function

    <Test>
    Public Sub ListaQuienDurmioConLlaveEnElPeriodo()
        Dim listado = Listar(#4/1/2050#, #4/30/2050#)
        ' Only Ines is listed, from 10/04 to 12/04, the last night before leaving on the 13th.
        ' MENOR Registro, who has no document, and the guest of the reservation without a key are
        ' not listed.
        Assert.That(listado.DataGridViewcligc.Rows.Cast(Of DataGridViewRow)().Select(Function(r) r.Cells("Nombre").Value & " " & Format(r.Cells("Desde").Value, "dd/MM") & "-" & Format(r.Cells("Hasta").Value, "dd/MM")),
                    [Is].EqualTo({"Ines 10/04-12/04"}), Todo())
        ' Labelfgcpend holds the number of guests listed: 1 here and 0 for the reversed range
        ' below.
        Assert.That(listado.Labelfgcpend.Text, [Is].EqualTo("1"))

        ' A range that ends before it starts lists no one.
        listado.DateTimePickerDHasta.Value = #3/31/2050#
        Pulsar(listado.PictureBoxgract)
        Assert.That(listado.Labelfgcpend.Text, [Is].EqualTo("0"))
    End Sub

    <Test>
    Public Sub ExportaLaListaParaLaPoliciaAExcel()
        ' The single day 11 April falls inside the stay, so Ines is listed. The sheet has a DOC
        ' header, then document type, number and first name in row 8, and a title that repeats the
        ' range.
        Dim listado = Listar(#4/11/2050#, #4/11/2050#)
        Dim hoja = ExcelMostrado(Sub() Pulsar(listado.PictureBox1CCLI))
        Assert.That({hoja.Cell(7, 2).GetString(), hoja.Cell(8, 1).GetString(), hoja.Cell(8, 2).GetString(), hoja.Cell(8, 3).GetString()},
                    [Is].EqualTo({"DOC", "DNI", "17510000A", "Ines"}))
        Assert.That(hoja.Cell(4, 4).GetString(), [Is].EqualTo("Listado hospedados dia 11/04/2050 al 11/04/2050"))
    End Sub

    <Test>
    Public Sub AbreElPortalSesHospedajes()
        Dim envio As New EnvioListadoGC()
        envio.Show()
        ' Abierto returns the address that pressing PictureBox4 opened.
        Assert.That(Abierto(Sub() Pulsar(envio.PictureBox4)), [Is].EqualTo("https://hospedajes.ses.mir.es/hospedajes-sede/#/comunicacion/inicio"))
    End Sub
End Class
