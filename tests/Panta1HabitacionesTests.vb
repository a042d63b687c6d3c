Imports System.Drawing

''' <summary>
''' STA apartment is required because the test creates and shows WinForms controls on its own
''' thread.
''' </summary>
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class Panta1HabitacionesTests

    ' Habitaciones de prueba: número, nombre, estado, planta.
    Private ReadOnly Habitaciones As Object(,) = {
        {"141", "Prueba 141", 1, 1}, {"143", "Prueba 143", 2, 1}, {"145", "Prueba 145", 5, 1},
        {"241", "Prueba 241", 2, 2}, {"B7", "Prueba B7", 1, 2}}

    ''' <summary>
    ''' Before every test, makes sure state 5 exists and rewrites the five rooms from Habitaciones.
    ''' Its columns are number, name, HAESTADO and HAPLANTA. Each room is deleted before it is
    ''' inserted, so a row left by an interrupted run cannot clash with the insert.
    ''' </summary>
    <SetUp>
    Public Sub CrearHabitaciones()
        ' The NOT EXISTS guard lets this insert run again without a duplicate. Room 145 uses state
        ' 5, so that state has to exist.
        Tabla("INSERT INTO TIPOESTADO (TEHID, TEHESTADO) SELECT @p0, @p1 WHERE NOT EXISTS (SELECT 1 FROM TIPOESTADO WHERE TEHID = @p0)", 5, "Bloqueada")
        For i = 0 To Habitaciones.GetUpperBound(0)
            Tabla("DELETE FROM HABITACIONES WHERE HANUMEROHAB = @p0", Habitaciones(i, 0))
            ' Only the four values from the array vary. Every other column gets the same fixed
            ' value for all rooms.
            Tabla("INSERT INTO HABITACIONES (HANUMEROHAB, HANOMBRE, HATIPOHABITACION, HATIPOESTACIA, HAIDCALEFACCION, HAESTADO, HAIDCAMA,
                HAPRECIO, HABANO, HALAVABO, HADUCHA, HAWC, HAREFORMADO, HACAPACIDAD, HAVISTACRUZ, HASISUPLETORIA, HASILLARUEDAS, HAPLANTA, HABLOQUEADA)
                VALUES (@p0, @p1, 2, 1, 1, @p2, 2, 60, 'S', 'S', 'S', 'S', 'N', 2, 'N', 'N', 'N', @p3, 0)",
                Habitaciones(i, 0), Habitaciones(i, 1), Habitaciones(i, 2), Habitaciones(i, 3))
        Next
    End Sub

    <TearDown>
    Public Sub BorrarHabitaciones()
        ' Deletes exactly the rooms the setup created, so nothing of this fixture stays in the
        ' shared database.
        For i = 0 To Habitaciones.GetUpperBound(0)
            Tabla("DELETE FROM HABITACIONES WHERE HANUMEROHAB = @p0", Habitaciones(i, 0))
        Next
    End Sub

    ''' <summary>
    ''' Find also searches nested containers. Single throws when the name is missing or repeated, so
    ''' a renamed button fails the test instead of being skipped.
    ''' </summary>
    Private Function Boton(f As Form, nombre As String) As Button
        Return CType(f.Controls.Find(nombre, True).Single(), Button)
    End Function

    <Test>
    Public Sub ColoreaCadaPlantaSegunElEstado()
        Responder()
        Dim plano As New Panta1Habitaciones()
        Try
            plano.Show()
            ' DoEvents lets the messages queued by Show run before colours and visibility are
            ' read.
            Application.DoEvents()
            Assert.That(Todo(), [Is].Empty)
            ' The expected colours tie state 1 to LimeGreen, state 2 to Red and state 5 to Orange.
            Assert.That(Boton(plano, "Buttonh141").BackColor, [Is].EqualTo(Color.LimeGreen))
            Assert.That(Boton(plano, "Buttonh143").BackColor, [Is].EqualTo(Color.Red))
            Assert.That(Boton(plano, "Buttonh145").BackColor, [Is].EqualTo(Color.Orange))
            ' The buttons sit in one container per floor, and the floor 1 container is the one
            ' shown at start.
            Assert.That(Boton(plano, "Buttonh141").Parent.Visible, [Is].True)

            CType(plano.Controls.Find("CheckBoxverpla2", True).Single(), CheckBox).Checked = True
            Application.DoEvents()
            Assert.That(Todo(), [Is].Empty)
            Assert.That(Boton(plano, "Buttonh241").Parent.Visible, [Is].True)
            ' Ticking the floor 2 box shows its container and hides the floor 1 container.
            Assert.That(Boton(plano, "Buttonh141").Parent.Visible, [Is].False)
            Assert.That(Boton(plano, "Buttonh241").BackColor, [Is].EqualTo(Color.Red))
            ' B7, whose number is not all digits, is coloured by its state like the others.
            Assert.That(Boton(plano, "ButtonB7").BackColor, [Is].EqualTo(Color.LimeGreen))
        Finally
            plano.Dispose()
        End Try
    End Sub

    <Test>
    Public Sub CadaHabitacionAbreSuFicha()
        ' Collects "name|state" from each detail form in the order the clicks happen.
        Dim vistas As New List(Of String)
        Dim leer As Action(Of Form) =
            Sub(f)
                Dim rejilla = CType(f.Controls.Find("DataGridViewvhhabita", True).Single(), DataGridView)
                vistas.Add(rejilla.Rows(0).Cells("HANOMBRE").Value & "|" & rejilla.Rows(0).Cells("TEHESTADO").Value)
                ' The form is closed inside the handler, so that window is gone before the next
                ' click.
                f.Close()
            End Sub
        Dim plano As New Panta1Habitaciones()
        Try
            Responder()
            plano.Show()
            Application.DoEvents()
            ' leer is registered before each click so that it receives the form the click opens.
            ' Room 143 (state 2) must read Sucia and room 141 (state 1) must read Limpia.
            Responder(leer)
            Boton(plano, "Buttonh143").PerformClick()
            Assert.That(Todo(), [Is].Empty)
            Responder(leer)
            Boton(plano, "Buttonh141").PerformClick()
            Assert.That(Todo(), [Is].Empty)
            Assert.That(vistas, [Is].EqualTo({"Prueba 143|Sucia", "Prueba 141|Limpia"}))

            ' A click on a panel's empty space opens no room.
            For Each panel In {"Panel1arriba1", "Panel1iqzabaj"}
                ' A detail window for no room would first say it has none.
                Responder(MsgBoxResult.Ok, New Action(Of Form)(Sub(f)
                                                                   vistas.Add(f.Name)
                                                                   f.Close()
                                                               End Sub))
                Pulsar(plano.Controls.Find(panel, True).Single())
                ' Its MouseClick scan of the form's containers goes on without error.
                GetType(Control).GetMethod("OnMouseClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(plano.Controls.Find(panel, True).Single(), {New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0)})
                Assert.That(Todo(), [Is].Empty, panel)
            Next
            ' Only the two button clicks may add entries. A window opened from a panel would add
            ' its Name and raise the count above 2.
            Assert.That(vistas.Count, [Is].EqualTo(2))
        Finally
            ' The form is disposed in Finally, so a failed assertion does not leave it open for
            ' the next test.
            plano.Dispose()
        End Try
    End Sub
End Class
