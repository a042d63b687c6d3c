Imports System.Data.SqlClient

Public Class Acceso
    ''' <summary>
    ''' On load, tries an automatic sign-in: it picks a database connection that opens, looks up
    ''' this machine's IP address and host name in ACCESOAUTO, and on a single match loads that
    ''' employee into the shared session values, logs the access, opens Principal and closes this
    ''' form; otherwise the form stays open for manual sign-in.
    ''' </summary>
    Private Sub Acceso_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Dim strHostName As String
        Dim myAssembly As System.Reflection.Assembly = System.Reflection.Assembly.GetExecutingAssembly()
        Dim myVersion As Version = myAssembly.GetName().Version
        LabelVserion.Text = myVersion.ToString
        VERSIONsght = myVersion.ToString
        VERSIONsghtv = myVersion.ToString(3)
        VERSIONsghtr = CStr(myVersion.Revision)

        strHostName = System.Net.Dns.GetHostName()
        ' The first address returned for the host is taken as the machine's IP; it feeds both the
        ' auto-access lookup and the access log.
        strIPAddress = System.Net.Dns.GetHostByName(strHostName).AddressList(0).ToString
        Dim conexion As SqlClient.SqlConnection = New SqlClient.SqlConnection(CadenaConexionPrivaviaH)
        Dim conequipo As SqlClient.SqlConnection = New SqlClient.SqlConnection(CadenaConexionShercohr)
        ' Errors from Open are swallowed here; the outcome is judged afterwards from each
        ' connection's State.
        Try
            conequipo.Open()

        Catch ex As Exception

        End Try

        ' The CadenaConexionShercohr connection is preferred; when it opens it becomes the shared
        ' connection, and CadenaConexionPrivaviaH is replaced with the LAN setting, which
        ' EmpleadosData later uses for its own connection.
        If conequipo.State = ConnectionState.Open Then

            ConexionShercoh = conequipo
            CadenaConexionPrivaviaH = My.Settings.CadenaConexionLan
        Else
            Try
                conexion.Open()

            Catch ex As Exception

            End Try
            If conexion.State = ConnectionState.Open Then
                ConexionShercoh = conexion
            Else
                ' When neither connection opens, the form closes and Exit Sub stops before the
                ' lookup below, which needs an open ConexionShercoh.
                If conequipo.State <> ConnectionState.Open And conexion.State <> ConnectionState.Open Then
                    MsgBox("No se ha podido conectar al servidor por internet ni por lan", MsgBoxStyle.Critical)
                    Me.Cursor = Cursors.Default
                    Me.Close()
                    Exit Sub
                End If

            End If
        End If

        ' Both the trimmed IP and the trimmed host name must match; zero rows or several rows
        ' leave the form open for manual entry.
        Dim Consulta898 As New SqlClient.SqlCommand("select * from ACCESOAUTO where acip = @acip
        and ACNOMPC = @acnompc", ConexionShercoh)
        Consulta898.Parameters.AddWithValue("@acip", Trim(strIPAddress))
        Consulta898.Parameters.AddWithValue("@acnompc", Trim(strHostName))

        Dim MyData As New SqlClient.SqlDataAdapter(Consulta898)
        Dim Datasete As New DataTable



        Try
            MyData.Fill(Datasete)

        Catch ex As Exception
            MsgBox("Error al buscar el autoacceso" + vbLf + ex.Message, MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try


        If Datasete.Rows.Count = 1 Then
            ' ACIDEMP is read as text and passed as the @emid parameter of the employee query.
            Dim IDUSUARIO As Object = Convert.ToString(Datasete.Rows(0)("ACIDEMP"))

            Dim Consulta666 As New SqlClient.SqlCommand("select  EMID,EMNIVELACCESO,EMOKCONDICIONES,EMUSUARIO
                    from EMPLEADOS where EMID = @emid", ConexionShercoh)
            Consulta666.Parameters.AddWithValue("@emid", IDUSUARIO)

            Dim MyData23 As New SqlClient.SqlDataAdapter(Consulta666)
            Dim Datasete23 As New DataTable


            Try
                MyData23.Fill(Datasete23)
            Catch ex As Exception
                MsgBox("Error al buscar el autoacceso" + vbLf + ex.Message, MsgBoxStyle.Critical)
                Me.Cursor = Cursors.Default
                Exit Sub
            End Try
            ' A missing employee row leaves the form open without any message.
            If Datasete23.Rows.Count = 0 Then
                Me.Cursor = Cursors.Default
                Exit Sub
            End If

            Nivelacceso = Convert.ToString(Datasete23.Rows(0)("EMNIVELACCESO"))
            IDEmpleado = Convert.ToString(Datasete23.Rows(0)("EMID"))
            ' IDEmpleado and UsuarioActivo both receive EMID, while UsuarioActivoNombre receives
            ' EMUSUARIO.
            UsuarioActivo = Convert.ToString(Datasete23.Rows(0)("EMID"))
            Dim okcondiciones As String
            okcondiciones = Convert.ToString(Datasete23.Rows(0)("EMOKCONDICIONES"))
            UsuarioActivoNombre = Convert.ToString(Datasete23.Rows(0)("EMUSUARIO"))

            ' The access record stores the employee id, the current time as text from
            ' CStr(Date.Now), the full version string, the IP and the fixed program name
            ' 'Hospederia'; Fill is used only to run the insert.
            Dim oDataSetLog As New SqlClient.SqlCommand("INSERT INTO CONTROLACCESO ([CAUSUARIO],[CAFECHA],[CAVERSION],CAPROGRAMA,CAIP) 
                        VALUES (@causuario, @cafecha, @caversion, 'Hospederia', @caip)", ConexionShercoh)
            oDataSetLog.Parameters.AddWithValue("@causuario", IDEmpleado)
            oDataSetLog.Parameters.AddWithValue("@cafecha", CStr(Date.Now))
            oDataSetLog.Parameters.AddWithValue("@caversion", VERSIONsght)
            oDataSetLog.Parameters.AddWithValue("@caip", strIPAddress)
            Dim oDaLog1 As New SqlClient.SqlDataAdapter(oDataSetLog)
            Dim oDtLog As New DataTable
            oDaLog1.Fill(oDtLog)
            ' The shared connection is closed after logging; Buttonaccent_Click opens it again.
            ConexionShercoh.Close()

            Principal.Show()
            Me.Close()

        End If


    End Sub

    ''' <summary>
    ''' Enter moves focus to the password box only when the name box has text; with an empty box
    ''' every key passes through unhandled.
    ''' </summary>
    Private Sub TextBoxaccnom_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBoxaccnom.KeyPress
        If TextBoxaccnom.Text = Nothing Then
            Exit Sub
        End If

        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Enter) Then
            e.Handled = True

            ActiveControl = TextBoxaccpass

        End If
    End Sub

    Private Sub TextBoxaccpass_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBoxaccpass.KeyPress

        If TextBoxaccpass.Text = Nothing Then
            Exit Sub
        End If

        ' Enter in a non-empty password box moves focus to the sign-in button.
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Enter) Then
            e.Handled = True

            ActiveControl = Buttonaccent

        End If
    End Sub

    ''' <summary>
    ''' Manual sign-in: opens the shared connection, looks up the employee by name and password
    ''' through EmpleadosData, loads the same session values as the automatic path, logs the access
    ''' and opens Principal.
    ''' </summary>
    Private Sub Buttonaccent_Click(sender As Object, e As EventArgs) Handles Buttonaccent.Click
        Application.DoEvents()
        Me.Cursor = Cursors.WaitCursor

        Dim myException As Exception
        Try
            ' If the load handler left the connection open (no single auto-access match), Open
            ' throws; the exception is only stored, and the already open connection is used.
            ConexionShercoh.Open()

        Catch ex As Exception
            myException = ex

        End Try

        If TextBoxaccnom.Text = Nothing Then
            MsgBox("ESCRIBE EL NOMBRE DE USUARIO", MsgBoxStyle.OkOnly)
            Me.Cursor = Cursors.Default

            Exit Sub
        End If


        Dim nombre As String = TextBoxaccnom.Text

        Try

            ' The replacements change the text box itself, so the stored procedure receives and
            ' the error message shows the altered name, for example O'Neil becomes OxxNeil; nombre
            ' keeps the original text.
            TextBoxaccnom.Text = Replace(TextBoxaccnom.Text, "'", "xx")
            TextBoxaccnom.Text = Replace(TextBoxaccnom.Text, "--", "xx")

            Dim datosEmpleados As New EmpleadosData()

            ' Obtener empleado por nombre desde el almacén de datos
            Dim empleado As DataTable = datosEmpleados.ObtenerEmpleadoPorNombre(TextBoxaccnom.Text.Trim, TextBoxaccpass.Text.Trim)

            ' No rows means the name and password pair was not found; otherwise only the first row
            ' is read.
            If empleado.Rows.Count = 0 Then
                MsgBox("DATOS DE ACCESO NO VALIDOS", MsgBoxStyle.Critical)
                Me.Cursor = Cursors.Default
                Exit Sub
            End If
            Dim pass As String = Convert.ToString(empleado.Rows(0)("EMPASS"))
            Nivelacceso = Convert.ToString(empleado.Rows(0)("EMNIVELACCESO"))
            IDEmpleado = Convert.ToString(empleado.Rows(0)("EMID"))
            Dim okcondiciones As String
            okcondiciones = Convert.ToString(empleado.Rows(0)("EMOKCONDICIONES"))


            UsuarioActivo = Convert.ToString(empleado.Rows(0)("EMID"))
            UsuarioActivoNombre = Convert.ToString(empleado.Rows(0)("EMUSUARIO"))

            ' Same access record as the automatic path; any failure from here on, including this
            ' insert, goes to the catch below and its not-found message.
            Dim oDataSetLog As New SqlClient.SqlCommand("INSERT INTO CONTROLACCESO ([CAUSUARIO],[CAFECHA],[CAVERSION],CAPROGRAMA,CAIP) 
                        VALUES (@causuario, @cafecha, @caversion, 'Hospederia', @caip)", ConexionShercoh)
            oDataSetLog.Parameters.AddWithValue("@causuario", IDEmpleado)
            oDataSetLog.Parameters.AddWithValue("@cafecha", CStr(Date.Now))
            oDataSetLog.Parameters.AddWithValue("@caversion", VERSIONsght)
            oDataSetLog.Parameters.AddWithValue("@caip", strIPAddress)
            Dim oDaLog1 As New SqlClient.SqlDataAdapter(oDataSetLog)
            Dim oDtLog As New DataTable
            oDaLog1.Fill(oDtLog)
            ConexionShercoh.Close()


            Principal.Show()
            Me.Close()
        Catch ex As Exception
            MsgBox("No se puede encontrar el usuario: " & TextBoxaccnom.Text, MsgBoxStyle.OkOnly)
            Me.Cursor = Cursors.Default
            ' Focus goes back to the password box for another try.
            ActiveControl = TextBoxaccpass
            Exit Sub
        End Try


        ' Reached only after a successful sign-in, once Close has been called on this form.
        Application.DoEvents()
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Cancel closes the shared connection and this form without signing in.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        ConexionShercoh.Close()
        Me.Close()

    End Sub
    ''' <summary>
    ''' Runs the ObtenerEmpleadoNombre stored procedure on a fresh connection built from
    ''' CadenaConexionPrivaviaH, independent of the shared ConexionShercoh.
    ''' </summary>
    Public Class EmpleadosData
        Public Function ObtenerEmpleadoPorNombre(nombre As String, Pass As String) As DataTable


            Dim empleado As New DataTable()

            Try
                ' Crear una nueva conexión con la base de datos
                Using conexion As New SqlConnection(CadenaConexionPrivaviaH)

                    conexion.Open()

                    ' Ejecutar el procedimiento almacenado para obtener el empleado por nombre
                    Using cmd As New SqlCommand("ObtenerEmpleadoNombre", conexion)
                        cmd.CommandType = CommandType.StoredProcedure
                        cmd.Parameters.AddWithValue("@Nombre", nombre)
                        cmd.Parameters.AddWithValue("@pass", Pass)

                        ' Asignar los datos obtenidos al DataTable
                        Using adaptador As New SqlDataAdapter(cmd)
                            adaptador.Fill(empleado)
                        End Using
                    End Using
                End Using
            Catch ex As Exception
                ' The message is shown and the exception rethrown, so the caller's catch also
                ' shows its own message.
                MessageBox.Show("Error: " & ex.Message)
                Throw
            End Try

            ' The table can be empty; the caller reads zero rows as invalid credentials.
            Return empleado
        End Function

    End Class

End Class
