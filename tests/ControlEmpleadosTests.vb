''' <summary>
''' Configuración › Usuarios: the users' list, checking that a user name is free, and adding a user who can
''' then log in.
''' </summary>
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class ControlEmpleadosTests

    <TearDown>
    Public Sub Cerrar()
        CerrarTodo()
    End Sub

    <Test>
    Public Sub AñadeUnUsuarioConNombreLibreQueLuegoEntra()
        Dim c As New ControlEmpleados()
        c.Show()
        ' The list already holds the admin user, and the password column is hidden from the start.
        Assert.That(c.DataGridViewEmple.Rows.Cast(Of DataGridViewRow)().Any(Function(r) CStr(r.Cells("EMUSUARIO").Value) = "admin"))
        Assert.That(c.DataGridViewEmple.Columns("EMPASS").Visible, [Is].False)
        c.TextBoxusuario.Text = "admin"
        Responder()
        ' ButtonNRBUSCANIF checks the user name typed and refuses one that is taken.
        c.ButtonNRBUSCANIF.PerformClick()
        Assert.That(Todo(), Does.Contain("Ya hay un usuario con ese nombre"))

        c.ComboBoxnivacc.Text = "Usuario"
        c.TextBoxNOMem.Text = "Tomás Recepción"
        c.TextBoxusuario.Text = "tomas20"
        c.TextBoxpass1.Text = "t20"
        ' The second password differs on purpose, so the save is refused before anything is
        ' written.
        c.TextBoxpass2.Text = "t21"
        c.TextBoxemailemp.Text = "tomas@example.com"
        c.TextBoxtelefemp.Text = "600202020"
        Responder()
        Pulsar(c.PictureBox1)
        Assert.That(Todo(), Does.Contain("No coinciden las contraseñas"))
        c.TextBoxpass2.Text = "t20"
        Responder()
        Pulsar(c.PictureBox1)
        Assert.That(Todo(), Does.Contain("Usuario añadido con exito"))
        Dim fila = c.DataGridViewEmple.Rows.Cast(Of DataGridViewRow)().Single(Function(r) CStr(r.Cells("EMUSUARIO").Value) = "tomas20")
        ' The level chosen as "Usuario" is stored as EMNIVELACCESO 1, and the password column
        ' stays hidden after the grid reloads.
        Assert.That({fila.Cells("EMNOMBRE").Value, fila.Cells("EMNIVELACCESO").Value}, [Is].EqualTo({"Tomás Recepción", 1}))
        Assert.That(c.DataGridViewEmple.Columns("EMPASS").Visible, [Is].False)
        Responder()
        ' Saving the same form again is refused by name, and the count shows a single row for the
        ' user.
        Pulsar(c.PictureBox1)
        Assert.That(Todo(), Does.Contain("Ya hay un usuario con ese nombre"))
        Assert.That(Valor("select count(*) from EMPLEADOS where EMUSUARIO = 'tomas20'"), [Is].EqualTo(1))

        c.Dispose()
        Dim acceso As New Acceso()
        acceso.Show()
        acceso.TextBoxaccnom.Text = "tomas20"
        acceso.TextBoxaccpass.Text = "t20"
        acceso.Buttonaccent.PerformClick()
        ' A successful login closes Acceso on its own, so the test waits for the form to be
        ' disposed and reads the session values it set.
        Assert.That(Esperar(Function() acceso.IsDisposed), Todo())
        Assert.That({UsuarioActivoNombre, Nivelacceso}, [Is].EqualTo({"tomas20", "1"}))
        ' The session globals are restored to the admin values that the other fixtures set and
        ' rely on.
        UsuarioActivo = "1" : IDEmpleado = "1" : UsuarioActivoNombre = "admin" : Nivelacceso = "10"
    End Sub
End Class
