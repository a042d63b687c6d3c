''' <summary>
''' Pase puerta: the door list of the people the porters (access level 11) entered by hand. May 2050.
''' </summary>
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class ListadoLimitadoPuertaTests

    <TearDown>
    Public Sub Cerrar()
        CerrarTodo()
    End Sub

    Private Shared Function Portero() As Integer
        ' The porter is looked up by the user portero17 and created with access level 11 only if
        ' missing, so both tests share the same row whichever runs first.
        Dim id = Valor("select EMID from EMPLEADOS where EMUSUARIO = 'portero17'")
        If id IsNot Nothing Then Return CInt(id)
        Return CInt(Valor("insert into EMPLEADOS (EMNOMBRE,EMUSUARIO,EMPASS,EMNIVELACCESO) values ('Hermano Portero','portero17','x',11); select SCOPE_IDENTITY()"))
    End Function

    Private Shared Function Nombres(puerta As ListadoLimitadoPuerta) As List(Of String)
        Return puerta.DataGridViewlispta.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells("RESRNOMBRECOMPLETO").Value)).ToList()
    End Function

    <Test>
    Public Sub ListaLosPasesDeLosPorterosDelDia()
        ' Two entries by the porter on 10 May, one by employee 1 on the same day, and one by the
        ' porter on 11 May. Only the porter's entries for 10 May are expected.
        Tabla("insert into ACCESOSAMANO (AMNOMBRE,AMPAX,AMDONDE,AMFECHA,AMEMPEADO,AMFECHASALIDA) values ('CARTERO MAYO',1,'Correo','10/05/2050',@p0,'10/05/2050'),
            ('OBRERO MAYO',3,'Obra','10/05/2050',@p0,'10/05/2050'),('RECEPCION MAYO',1,'Otro','10/05/2050',1,'10/05/2050'),('CARTERO JUNIO',1,'Correo','11/05/2050',@p0,'11/05/2050')", Portero())
        Dim puerta As New ListadoLimitadoPuerta()
        puerta.Show()
        puerta.DateTimePickerlispta.Value = #5/10/2050#
        Responder()
        Pulsar(puerta.PictureBoxaccrt)
        Assert.That(Nombres(puerta), [Is].EqualTo({"CARTERO MAYO", "OBRERO MAYO"}), Todo())
    End Sub

    <Test>
    Public Sub AñadeYQuitaUnaPersonaAMano()
        ' The porter is the current employee, so the entry added here counts as a porter's and
        ' shows in the list.
        IDEmpleado = CStr(Portero())
        Dim puerta As New ListadoLimitadoPuerta()
        puerta.Show()
        puerta.DateTimePickerlispta.Value = #5/20/2050#
        ' People count 2 is filled in first. The name is checked before the place, and each
        ' missing field stops the save with its own message.
        puerta.TextBoxlpax.Text = "2"
        Responder()
        Pulsar(puerta.PictureBox4)
        Assert.That(Todo(), Does.Contain("No has puesto el nombre"))
        puerta.TextBoxNRNOMlis.Text = "Jardinero Mayo"
        Responder()
        Pulsar(puerta.PictureBox4)
        Assert.That(Todo(), Does.Contain("No has puesto el lugar"))

        puerta.TextBoxlislug.Text = "Jardinero"
        Responder()
        Pulsar(puerta.PictureBox4)
        ' The name is stored in capitals, with the picker's date as AMFECHA and 2 people.
        Assert.That(Valor("select AMPAX from ACCESOSAMANO where AMNOMBRE = 'JARDINERO MAYO' and AMFECHA = '20/05/2050'"), [Is].EqualTo(2), Todo())
        Assert.That(Nombres(puerta), [Is].EqualTo({"JARDINERO MAYO"}))

        ' With the row selected, PictureBox5 deletes the entry from ACCESOSAMANO and empties the
        ' grid.
        puerta.DataGridViewlispta.Rows(0).Selected = True
        Pulsar(puerta.PictureBox5)
        Assert.That(Valor("select count(*) from ACCESOSAMANO where AMNOMBRE = 'JARDINERO MAYO'"), [Is].EqualTo(0), Todo())
        Assert.That(puerta.DataGridViewlispta.Rows.Count, [Is].EqualTo(0))
    End Sub
End Class
