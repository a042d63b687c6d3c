Imports System.Data.SqlClient

''' <summary>
''' Lists the employees stored in the EMPLEADOS table and adds new ones. Each handler opens its own
''' SqlConnection from CadenaConexionPrivaviaH. After a successful insert, the grid is rebuilt by
''' reloading the whole table.
''' </summary>
Public Class ControlEmpleados

    ''' <summary>
    ''' Fills DataGridViewEmple with every employee, sorted by name, and then relabels the grid
    ''' columns by position rather than by name.
    ''' </summary>
    Private Sub ControlEmpleados_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Dim conexion As New SqlConnection(CadenaConexionPrivaviaH)
        ' Any SqlException from Open is discarded here. The state check below then catches the
        ' failure, shows a message and leaves the grid empty.
        Try
            conexion.Open()
        Catch ex As SqlException
        End Try
        ' The Then branch is empty on purpose, because only the failed-connection case needs any
        ' action.
        If conexion.State = ConnectionState.Open Then

        Else
            MsgBox("No se ha podido conectar al servidor", vbCritical)
            Exit Sub
        End If

        ' The order of the selected fields matters. The header setup below addresses columns by
        ' index 0 to 7, so adding or reordering fields would shift every label and hide the wrong
        ' column.
        Dim consulta As New SqlCommand("SELECT EMNOMBRE,EMUSUARIO,EMPASS,EMFECHAALTA,EMNIVELACCESO,
        EMEMAIL,EMTELEFONO,EMOKCONDICIONES
        FROM SHERCOGESTIONHOTEL.dbo.EMPLEADOS order by EMNOMBRE", conexion)
        Dim adaptador As New SqlDataAdapter(consulta)
        Dim tabla As New DataTable
        Try
            ' Finally closes the connection whether Fill succeeds or fails. This includes the Exit
            ' Sub inside Catch, so no path leaves the connection open.
            adaptador.Fill(tabla)
        Catch ex As Exception
            MsgBox("No se ha podido recuperar los usuarios", vbCritical)
            Cursor = Cursors.Default
            Exit Sub
        Finally
            conexion.Close()
        End Try

        DataGridViewEmple.DataSource = tabla


        ' Index 2 is EMPASS. It is bound like the other columns but set invisible a few lines
        ' down, so the grid does not display it.
        DataGridViewEmple.Columns(0).HeaderText = "Nombre"
        DataGridViewEmple.Columns(0).Width = 200
        DataGridViewEmple.Columns(1).HeaderText = "Usuario"
        DataGridViewEmple.Columns(1).Width = 100
        DataGridViewEmple.Columns(2).HeaderText = "Contraseña"
        DataGridViewEmple.Columns(2).Width = 100
        DataGridViewEmple.Columns(2).Visible = False
        DataGridViewEmple.Columns(3).HeaderText = "Fecha alta"
        DataGridViewEmple.Columns(3).Width = 85
        DataGridViewEmple.Columns(4).HeaderText = "Nivel"
        DataGridViewEmple.Columns(4).Width = 50
        DataGridViewEmple.Columns(5).HeaderText = "Email"
        DataGridViewEmple.Columns(5).Width = 200
        DataGridViewEmple.Columns(6).HeaderText = "Telefono"
        DataGridViewEmple.Columns(6).Width = 70
        DataGridViewEmple.Columns(7).HeaderText = "OK"
        DataGridViewEmple.Columns(7).Width = 35

    End Sub

    ''' <summary>
    ''' Validates the inputs, maps the access level to a code, checks that the username is unused,
    ''' inserts the employee and reloads the grid. Each check exits on the first failure, so only
    ''' one message appears per click.
    ''' </summary>
    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click
        If TextBoxNOMem.Text.Trim = "" Then
            MsgBox("No se ha puesto el nombre completo", vbCritical)
            Exit Sub
        End If
        If TextBoxusuario.Text.Trim = "" Then
            MsgBox("No se ha puesto el usuario", vbCritical)
            Exit Sub
        End If
        ' Both password fields are tested for emptiness without trimming but compared after
        ' trimming. For example, a password of three spaces passes this check, then becomes ""
        ' when compared with the trimmed confirmation.
        If TextBoxpass1.Text = "" Then
            MsgBox("No se ha puesto la contraseña", vbCritical)
            Exit Sub
        End If
        If TextBoxpass2.Text = "" Then
            MsgBox("No se ha verificado la contraseña", vbCritical)
            Exit Sub
        End If
        If TextBoxemailemp.Text.Trim = "" Then
            MsgBox("No se ha puesto el email", vbCritical)
            Exit Sub
        End If
        If TextBoxtelefemp.Text.Trim = "" Then
            MsgBox("No se ha puesto el teléfono", vbCritical)
            Exit Sub
        End If
        ' The combo's Text can be any typed value. The Select Case below rejects anything other
        ' than the four listed names.
        If ComboBoxnivacc.Text = "" Then
            MsgBox("No se ha puesto el nivel de acceso", vbCritical)
            Exit Sub
        End If

        If TextBoxpass1.Text.Trim <> TextBoxpass2.Text.Trim Then
            MsgBox("No coinciden las contraseñas", vbCritical)
            TextBoxpass1.Select()
            Exit Sub
        End If

        'Se van a hacer accediendo por tipo de usuario. Cuando se 
        'grabe se deja 1 como standard

        Dim TipoUsuario As String = "1"

        ' Converts the displayed level name into the stored code. For example, "Administrador"
        ' becomes "10" and "Usuario/Proveedores" becomes "3". Case Else exits, so the initial "1"
        ' survives only when "Usuario" is chosen, which also sets "1".
        Select Case ComboBoxnivacc.Text.Trim
            Case "Usuario"
                TipoUsuario = "1"
            Case "Administrador"
                TipoUsuario = "10"
            Case "Proveedores"
                TipoUsuario = "2"
            Case "Usuario/Proveedores"
                TipoUsuario = "3"
            Case Else
                MsgBox("Nivel acceso no valido", vbCritical)
                ComboBoxnivacc.Select()
                Exit Sub
        End Select

        ' This connection stays open through the lookup, the insert and the reload. There is no
        ' Finally block here, so every exit path below closes it explicitly.
        Dim conexion As New SqlConnection(CadenaConexionPrivaviaH)
        Try
            conexion.Open()
        Catch ex As SqlException
        End Try

        If conexion.State = ConnectionState.Open Then

        Else
            MsgBox("No se ha podido conectar al servidor", vbCritical)
            Exit Sub

        End If
        'Mientras que no se encuentre nada empieza a guardar
        Dim consulta As New SqlCommand("SELECT EMNOMBRE,EMUSUARIO,EMPASS,EMFECHAALTA,EMNIVELACCESO,
        EMEMAIL,EMTELEFONO,EMOKCONDICIONES
        FROM SHERCOGESTIONHOTEL.dbo.EMPLEADOS where EMUSUARIO = @usuario", conexion)
        ' The username is trimmed the same way as in the insert, so the uniqueness check and the
        ' stored value match. Whether case matters in the match depends on the column's SQL Server
        ' collation.
        consulta.Parameters.AddWithValue("@usuario", TextBoxusuario.Text.Trim)
        Dim adaptador As New SqlDataAdapter(consulta)
        Dim tabla As New DataTable

        Try
            adaptador.Fill(tabla)
        Catch ex As Exception
            MsgBox("No se ha podido recuperar los usuarios" & ex.Message, vbCritical)
            conexion.Close()
            Cursor = Cursors.Default
            Exit Sub
        End Try

        ' A matching row means the username is taken. The method stops without inserting and
        ' closes the connection here, since no later code runs on this path.
        If tabla.Rows.Count > 0 Then
            'Aqui ya hay un existente por lo tanto no se puede dejar grabar
            MsgBox("Ya hay un usuario con ese nombre, elije otro", vbCritical)
            Cursor = Cursors.Default
            conexion.Close()
        Else


            'Entra se procede a cargar el usuario
            'insertamos el nuevo socio
            Dim strConsultaC1 As String
            ' The table name is unqualified here, while the SELECT statements use
            ' SHERCOGESTIONHOTEL.dbo, so the insert resolves against the connection's default
            ' database. EMOKCONDICIONES is not supplied and receives whatever the table gives it.
            strConsultaC1 = "insert into EMPLEADOS
        (EMNOMBRE,EMUSUARIO,EMPASS,EMFECHAALTA,EMNIVELACCESO,EMUSUARIOALTA,EMEMAIL,EMTELEFONO)
        values (@nombre,@usuario,@pass,
        @fechaalta,@nivel,@usuarioalta,@email,
        @telefono)"
            Dim comandoC1 As New SqlCommand(strConsultaC1, conexion)
            comandoC1.Parameters.AddWithValue("@nombre", TextBoxNOMem.Text.Trim)
            comandoC1.Parameters.AddWithValue("@usuario", TextBoxusuario.Text.Trim)
            comandoC1.Parameters.AddWithValue("@pass", TextBoxpass1.Text.Trim)
            ' The creation date is sent as text from CStr. Its format follows the current culture,
            ' so SQL Server must be able to convert that text into the column's type.
            comandoC1.Parameters.AddWithValue("@fechaalta", CStr(Date.Now))
            comandoC1.Parameters.AddWithValue("@nivel", TipoUsuario)
            ' Stores the current value of LasVariables.IDEmpleado as a string in EMUSUARIOALTA.
            comandoC1.Parameters.AddWithValue("@usuarioalta", CStr(LasVariables.IDEmpleado))
            comandoC1.Parameters.AddWithValue("@email", TextBoxemailemp.Text.Trim)
            comandoC1.Parameters.AddWithValue("@telefono", TextBoxtelefemp.Text.Trim)
            Dim adaptadorC1 As New SqlDataAdapter(comandoC1)
            Dim tablac1 As New DataTable
            Try
                ' Fill is what executes the INSERT here. The insert returns no rows, so tablac1
                ' stays empty, and only the exception path affects the outcome.
                adaptadorC1.Fill(tablac1)
            Catch ex As Exception
                MsgBox("No se ha podido insertar el nuevo usuario" & vbLf & ex.Message, vbCritical)
                conexion.Close()
                Cursor = Cursors.Default
                Exit Sub
            End Try

            ' Reloads the full list so the new employee appears in name order. The column setup
            ' that follows duplicates the one in the Load handler, and the two must be kept
            ' identical.
            Dim consulta3 As New SqlCommand("SELECT EMNOMBRE,EMUSUARIO,EMPASS,EMFECHAALTA,EMNIVELACCESO,
        EMEMAIL,EMTELEFONO,EMOKCONDICIONES
        FROM SHERCOGESTIONHOTEL.dbo.EMPLEADOS order by EMNOMBRE", conexion)
            Dim adaptador3 As New SqlDataAdapter(consulta3)
            Dim tabla3 As New DataTable
            Try
                adaptador3.Fill(tabla3)
            Catch ex As Exception
                MsgBox("No se ha podido recuperar los usuarios", vbCritical)
                conexion.Close()
                Cursor = Cursors.Default
                Exit Sub
            End Try

            ' Rebinding to a fresh DataTable regenerates the columns, which is why headers, widths
            ' and the hidden password column are applied again.
            DataGridViewEmple.DataSource = tabla3


            DataGridViewEmple.Columns(0).HeaderText = "Nombre"
            DataGridViewEmple.Columns(0).Width = 200
            DataGridViewEmple.Columns(1).HeaderText = "Usuario"
            DataGridViewEmple.Columns(1).Width = 100
            DataGridViewEmple.Columns(2).HeaderText = "Contraseña"
            DataGridViewEmple.Columns(2).Width = 100
            DataGridViewEmple.Columns(2).Visible = False
            DataGridViewEmple.Columns(3).HeaderText = "Fecha alta"
            DataGridViewEmple.Columns(3).Width = 85
            DataGridViewEmple.Columns(4).HeaderText = "Nivel"
            DataGridViewEmple.Columns(4).Width = 50
            DataGridViewEmple.Columns(5).HeaderText = "Email"
            DataGridViewEmple.Columns(5).Width = 200
            DataGridViewEmple.Columns(6).HeaderText = "Telefono"
            DataGridViewEmple.Columns(6).Width = 70
            DataGridViewEmple.Columns(7).HeaderText = "OK"
            DataGridViewEmple.Columns(7).Width = 35

            conexion.Close()
            MsgBox("Usuario añadido con exito", vbOKOnly)

        End If
    End Sub

    ''' <summary>
    ''' Only checks whether the typed username already exists, using a connection that Finally
    ''' closes. It shows a message when the name is taken; an available name produces no message at
    ''' all.
    ''' </summary>
    Private Sub ButtonNRBUSCANIF_Click(sender As Object, e As EventArgs) Handles ButtonNRBUSCANIF.Click
        Dim conexion As New SqlConnection(CadenaConexionPrivaviaH)
        Try
            conexion.Open()
        Catch ex As SqlException
        End Try

        If conexion.State = ConnectionState.Open Then

        Else
            MsgBox("No se ha podido conectar al servidor", vbCritical)
            Exit Sub

        End If

        'Comprobar el num nivel existe
        Dim consulta As New SqlCommand("SELECT EMNOMBRE,EMUSUARIO,EMPASS,EMFECHAALTA,EMNIVELACCESO,
        EMEMAIL,EMTELEFONO,EMOKCONDICIONES
        FROM SHERCOGESTIONHOTEL.dbo.EMPLEADOS where EMUSUARIO = @usuario", conexion)
        consulta.Parameters.AddWithValue("@usuario", TextBoxusuario.Text.Trim)
        Dim adaptador As New SqlDataAdapter(consulta)
        Dim tabla As New DataTable
        Try
            adaptador.Fill(tabla)
        Catch ex As Exception
            MsgBox("No se ha podido recuperar los usuarios", vbCritical)
            Cursor = Cursors.Default
            Exit Sub
        Finally
            conexion.Close()
        End Try

        ' The Else branch is empty, so a free username gives no feedback and the user must infer
        ' availability from the silence.
        If tabla.Rows.Count > 0 Then
            'Aqui ya hay un existente por lo tanto no se puede dejar grabar
            MsgBox("Ya hay un usuario con ese nombre, elije otro", vbCritical)
            Cursor = Cursors.Default
            Exit Sub
        Else

        End If

    End Sub
End Class
