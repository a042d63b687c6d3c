''' <summary>
''' Control › Acceso: the logins of a range of days with the user, and their Excel list. Own logins of
''' February 2053.
''' </summary>
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class ControlAccesoTests

    <TearDown>
    Public Sub Cerrar()
        CerrarTodo()
    End Sub

    <Test>
    Public Sub ListaLosAccesosDeLosDiasYLosPasaAExcel()
        Dim empleado = Valor("insert into EMPLEADOS (EMNOMBRE,EMUSUARIO,EMPASS,EMNIVELACCESO) values ('Acceso Veinte','acceso20','a20',2); select SCOPE_IDENTITY()")
        ' There are three logins. The range 2 to 3 February takes the first two, while the one at
        ' 0:10 on 4 February is left out.
        For Each a In {({"1", "02/02/2053 9:15:00"}), ({CStr(empleado), "03/02/2053 23:50:00"}), ({CStr(empleado), "04/02/2053 0:10:00"})}
            Tabla("insert into CONTROLACCESO (CAUSUARIO,CAFECHA,CAVERSION,CAPROGRAMA,CAIP) values (@p0,@p1,'1.0.0.0','Hospederia','192.0.2.20')", a(0), a(1))
        Next
        Dim c As New ControlAcceso()
        c.Show()
        c.DateTimePickerccINI.Value = #2/2/2053#
        c.DateTimePickerccFIN.Value = #2/3/2053#
        Pulsar(c.PictureBox1)
        ' Each row is read as name, access level and time. User "1" appears as Administrador with
        ' level 10.
        Assert.That(c.DataGridViconcierre.Rows.Cast(Of DataGridViewRow)().Select(Function(r) $"{r.Cells("EMNOMBRE").Value} {r.Cells("EMNIVELACCESO").Value} {r.Cells("CAFECHA").Value:dd/MM HH:mm}"),
                    [Is].EqualTo({"Administrador 10 02/02 09:15", "Acceso Veinte 2 03/02 23:50"}))

        Dim hoja = ExcelMostrado(Sub() Pulsar(c.PictureBox1CCLI))
        ' The title is in row 3, the headers in row 7 and the logins in rows 8 and 9. Column 5
        ' holds the second login's address.
        Assert.That({hoja.Cell(3, 4).GetString(), hoja.Cell(7, 1).GetString(), hoja.Cell(8, 1).GetString(), hoja.Cell(9, 1).GetString(), hoja.Cell(9, 5).GetString()},
                    [Is].EqualTo({"Control acceso", "Nombre", "Administrador", "Acceso Veinte", "192.0.2.20"}))
    End Sub
End Class
