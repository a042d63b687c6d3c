' Handles the part of the reservation form that chooses the board plan, finds the group and the
' guest, checks card numbers and e-mail addresses, and clears the draft when the form is left. The
' board check boxes behave as a single choice: checking one unchecks the others and writes its
' price into TextBoxprecionr2. The group and guest searches each open their own SqlConnection and
' query CLIENTESRESERVA. The guest searches are limited to the reservation number shown in
' Labelnumres2NR. They copy the first matching row into the text boxes and into the shared
' ElIDCliente. Closing the form, or clicking PictureBox1, deletes that reservation's placeholder,
' detail and extra rows and removes its button from Principal.FlowLayoutBotones.
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports System.Text.RegularExpressions

Partial Public Class NuevaReserva2
    Inherits Form

    ''' <summary>
    ''' Board choice with no meals: the price becomes "0". Each board handler unchecks the other
    ''' boxes. Those boxes then raise their own CheckedChanged, but their handlers act only when
    ''' Checked is True, so the handlers do not loop. Unchecking the selected box leaves no plan
    ''' chosen and keeps the last price.
    ''' </summary>
    Private Sub CheckBoxnrsolo_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxnrsolo.CheckedChanged
        If CheckBoxnrsolo.Checked = True Then
            CheckBoxnrdey.Checked = False
            CheckBoxnrMPce.Checked = False
            CheckBoxnrPCco.Checked = False
            CheckBoxnrPCCe.Checked = False
            CheckBoxMPAlmuerzo.Checked = False
            TextBoxprecionr2.Text = "0"

        End If

    End Sub

    Private Sub CheckBoxnrdey_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxnrdey.CheckedChanged
        If CheckBoxnrdey.Checked = True Then
            CheckBoxnrsolo.Checked = False
            CheckBoxnrMPce.Checked = False
            CheckBoxnrPCco.Checked = False
            CheckBoxnrPCCe.Checked = False
            CheckBoxMPAlmuerzo.Checked = False
            ' Price for this plan comes from predesn, a value set elsewhere in the class.
            TextBoxprecionr2.Text = predesn


        End If
    End Sub

    Private Sub CheckBoxnrMP_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxnrMPce.CheckedChanged
        If CheckBoxnrMPce.Checked = True Then
            CheckBoxnrdey.Checked = False
            CheckBoxnrsolo.Checked = False
            CheckBoxnrPCco.Checked = False
            CheckBoxnrPCCe.Checked = False
            CheckBoxMPAlmuerzo.Checked = False
            ' Price for this plan comes from premedn.
            TextBoxprecionr2.Text = premedn

        End If
    End Sub

    Private Sub CheckBoxnrPCco_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxnrPCco.CheckedChanged
        If CheckBoxnrPCco.Checked = True Then
            CheckBoxnrdey.Checked = False
            CheckBoxnrMPce.Checked = False
            CheckBoxnrsolo.Checked = False
            CheckBoxnrPCCe.Checked = False
            CheckBoxMPAlmuerzo.Checked = False
            TextBoxprecionr2.Text = precompn

        End If
    End Sub

    ''' <summary>
    ''' CheckBoxnrPCCe.CheckedChanged is also handled by CheckBoxPCC_CheckedChanged, so both
    ''' handlers run and both write precompn.
    ''' </summary>
    Private Sub CheckBoxnrPCce_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxnrPCCe.CheckedChanged
        If CheckBoxnrPCCe.Checked = True Then
            CheckBoxnrdey.Checked = False
            CheckBoxnrMPce.Checked = False
            CheckBoxnrsolo.Checked = False
            CheckBoxnrPCco.Checked = False
            CheckBoxMPAlmuerzo.Checked = False
            ' Same price as CheckBoxnrPCco: both plans read precompn.
            TextBoxprecionr2.Text = precompn

        End If
    End Sub
    Private Sub CheckBoxnrMPAlmuerzo_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxMPAlmuerzo.CheckedChanged
        If CheckBoxMPAlmuerzo.Checked = True Then
            CheckBoxnrdey.Checked = False
            CheckBoxnrMPce.Checked = False
            CheckBoxnrsolo.Checked = False
            CheckBoxnrPCCe.Checked = False
            CheckBoxnrPCco.Checked = False
            TextBoxprecionr2.Text = precompn 'lo mismo que el pc con cena porque es un restaurante a la carta

        End If
    End Sub
    ''' <summary>
    ''' The group search box and its label appear only while the group box is checked. Unchecking
    ''' also empties the text, so no group name is left behind.
    ''' </summary>
    Private Sub CheckBoxnrEsGrupo_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxnrEsGrupo.CheckedChanged
        If CheckBoxnrEsGrupo.Checked = True Then

            TextBoxnrgrupobus.Visible = True
            Labelnrgx.Visible = True
        Else
            TextBoxnrgrupobus.Visible = False
            Labelnrgx.Visible = False
            TextBoxnrgrupobus.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Searches from the third character typed onward: "ab" does nothing, "abc" queries. The match
    ''' is a substring of usgrupo, so "ro" also finds "Grupo Norte". The distinct names are listed
    ''' in ListBoxnrgrupo. TopMost keeps the form above other windows while the list is shown.
    ''' </summary>
    Private Sub TextBoxnrgrupobus_TextChanged(sender As Object, e As EventArgs) Handles TextBoxnrgrupobus.TextChanged
        If Len(TextBoxnrgrupobus.Text) > 2 Then
            Cursor = Cursors.Default
            ListBoxnrgrupo.Visible = True
            TopMost = True

            Dim CONN As SqlConnection = New SqlConnection(CadenaConexionPrivaviaH)
            ' A failed Open is ignored here. The State check that follows is what decides whether
            ' to go on.
            Try
                CONN.Open()
            Catch ex As Exception
            End Try
            If CONN.State = ConnectionState.Open Then
            Else
                MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical)
                Exit Sub
            End If

            Dim SqlCommand2 As SqlCommand
            SqlCommand2 = New SqlCommand("SELECT distinct usgrupo FROM SHERCOGESTIONHOTEL.dbo.CLIENTESRESERVA 
            where usgrupo like '%' + @grupo + '%'
            ORDER BY usgrupo ", CONN)
            ' The typed text is passed as a parameter and wrapped in '%' on the server, not
            ' spliced into the SQL.
            SqlCommand2.Parameters.AddWithValue("@grupo", TextBoxnrgrupobus.Text)
            Dim Dt2 As DataTable = New DataTable()
            Dim Da2 As SqlDataAdapter = New SqlDataAdapter(SqlCommand2)

            Try
                Da2.Fill(Dt2)
            Catch ex As Exception
                CONN.Close()
                MsgBox("Error al buscar el grupo", MsgBoxStyle.Critical)
                Cursor = Cursors.Default
                Exit Sub
            End Try

            With ListBoxnrgrupo
                .DataSource = Dt2
                .DisplayMember = "usgrupo"
                .ValueMember = "usgrupo"
            End With
            CONN.Close()
        End If
    End Sub

    ''' <summary>
    ''' Confirms the clicked group exists with an exact match, then puts its name in the search box.
    ''' If nothing is selected, "" is sent, which normally finds no row, and the handler exits with
    ''' the list still open.
    ''' </summary>
    Private Sub ListBoxnrgrupo_Click(sender As Object, e As EventArgs) Handles ListBoxnrgrupo.Click
        Dim variable As Object = ListBoxnrgrupo.SelectedValue
        Dim CONN As SqlConnection = New SqlConnection(CadenaConexionPrivaviaH)
        Try
            CONN.Open()
        Catch ex As Exception
        End Try
        If CONN.State = ConnectionState.Open Then
        Else
            MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical)
            Exit Sub
        End If
        Dim SqlCommand2 As SqlCommand
        SqlCommand2 = New SqlCommand("SELECT distinct USgrupo
            FROM SHERCOGESTIONHOTEL.dbo.CLIENTESRESERVA
            where USgrupo = @grupo", CONN)
        SqlCommand2.Parameters.AddWithValue("@grupo", If(variable, ""))

        Dim Da2 As SqlDataAdapter = New SqlDataAdapter(SqlCommand2)
        Dim Dt2 As DataTable = New DataTable()
        Try
            Da2.Fill(Dt2)
        Catch ex As Exception
            CONN.Close()
            MsgBox("No se ha podido asignar el grupo", MsgBoxStyle.Critical)
            Cursor = Cursors.Default
            Exit Sub
        End Try


        If Dt2.Rows.Count = 0 Then
            CONN.Close()
            Exit Sub
        End If
        ' Setting this text fires TextBoxnrgrupobus_TextChanged, which searches again and makes
        ' the list visible. The list is hidden on the next line so that it ends up closed.
        TextBoxnrgrupobus.Text = Convert.ToString(Dt2.Rows(0).Item("USgrupo"))
        ListBoxnrgrupo.Visible = False
        CONN.Close()

        Dim grupo = Me.TextBoxnrgrupobus.Text.Trim

    End Sub

    ''' <summary>
    ''' Looks up a guest of this reservation by exact first name and first surname. Both are
    ''' required before querying. When several rows match, only the first is used.
    ''' </summary>
    Private Sub ButtonNRBUSNOM_Click(sender As Object, e As EventArgs) Handles ButtonNRBUSNOM.Click
        If TextBoxNRNOM.Text.Trim = "" Then
            MsgBox("Falta poner el Nombre")
            Exit Sub
        End If
        If TextBoxNR1APE.Text.Trim = "" Then
            MsgBox("Falta poner el 1º Apellido")
            Exit Sub
        End If

        Dim CONN As SqlConnection = New SqlConnection(CadenaConexionPrivaviaH)
        Try
            CONN.Open()
        Catch ex As Exception
        End Try
        If CONN.State = ConnectionState.Open Then
        Else
            MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical)
            Exit Sub
        End If


        Dim SqlCommand2 As SqlCommand
        SqlCommand2 = New SqlCommand("select * from CLIENTESRESERVA where USNOMBRE = @nombre and usreserva = @reserva
                AND USAPELLIDO1 =  @apellido1", CONN)
        SqlCommand2.Parameters.AddWithValue("@nombre", Me.TextBoxNRNOM.Text.Trim)
        SqlCommand2.Parameters.AddWithValue("@reserva", Labelnumres2NR.Text)
        SqlCommand2.Parameters.AddWithValue("@apellido1", Me.TextBoxNR1APE.Text.Trim)
        Dim Da2 As SqlDataAdapter = New SqlDataAdapter(SqlCommand2)
        Dim Dt2 As DataTable = New DataTable()
        SqlCommand2.CommandTimeout = 100
        Try
            Da2.Fill(Dt2)
        Catch ex As Exception
            CONN.Close()
            MsgBox("No se ha podido obtener el NIF con ese nombre y apellido" + vbLf + ex.Message, MsgBoxStyle.Critical)
            Cursor = Cursors.Default
            Exit Sub
        End Try

        ' No match clears every guest field and resets the party size to "1". TextBoxNRPAX is
        ' emptied first and then set to "1".
        If Dt2.Rows.Count = 0 Then
            CONN.Close()
            MsgBox("No hay ningun cliente con ese nombre y apellido", MsgBoxStyle.Critical)
            Me.TextBoxNRPAX.Text = ""
            Me.TextBoxNRNOM.Text = ""
            Me.TextBoxNR1APE.Text = ""
            Me.TextBoxNR2APE.Text = ""
            Me.TextBoxNRTELEF.Text = ""
            Me.TextBoxNREMPR.Text = ""
            Me.TextBoxNREMAIL.Text = ""
            Me.TextBoxnrobserv.Text = ""
            Me.TextBoxNRPAX.Text = "1"

        Else

            ' The guest id goes both to the label and to ElIDCliente, which other code in the
            ' class can read.
            Labelnridcliente.Text = Convert.ToString(Dt2.Rows(0).Item("USID")).Trim
            ElIDCliente = Convert.ToString(Dt2.Rows(0).Item("USID")).Trim
            Me.TextBoxNR1APE.Text = Convert.ToString(Dt2.Rows(0).Item("USAPELLIDO1")).Trim
            Me.TextBoxNR2APE.Text = Convert.ToString(Dt2.Rows(0).Item("USAPELLIDO2")).Trim
            Me.TextBoxNRNOM.Text = Convert.ToString(Dt2.Rows(0).Item("USNOMBRE")).Trim
            Me.TextBoxNREMPR.Text = Convert.ToString(Dt2.Rows(0).Item("USEMPRESA")).Trim
            Me.TextBoxNRTELEF.Text = Convert.ToString(Dt2.Rows(0).Item("USTELEFONOMOVIL")).Trim
            Me.TextBoxNREMAIL.Text = Convert.ToString(Dt2.Rows(0).Item("USEMAIL")).Trim

            CONN.Close()
        End If

    End Sub
    ''' <summary>
    ''' Looks up a guest of this reservation by mobile phone only. Unlike the name search, more than
    ''' one match is refused, so the user must narrow the search instead of getting an arbitrary
    ''' first row.
    ''' </summary>
    Private Sub Buttonnrbustelef_Click(sender As Object, e As EventArgs) Handles Buttonnrbustelef.Click
        If TextBoxNRTELEF.Text.Trim = "" Then
            MsgBox("Falta poner el Teléfono")
            Exit Sub
        End If

        Dim CONN As SqlConnection = New SqlConnection(CadenaConexionPrivaviaH)
        Try
            CONN.Open()
        Catch ex As Exception
        End Try
        If CONN.State = ConnectionState.Open Then
        Else
            MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical)
            Exit Sub
        End If


        Dim SqlCommand2 As SqlCommand
        SqlCommand2 = New SqlCommand("select * from CLIENTESRESERVA where USTELEFONOMOVIL  = @telefono and usreserva = @reserva", CONN)
        SqlCommand2.Parameters.AddWithValue("@telefono", Me.TextBoxNRTELEF.Text.Trim)
        SqlCommand2.Parameters.AddWithValue("@reserva", Labelnumres2NR.Text)
        Dim Da2 As SqlDataAdapter = New SqlDataAdapter(SqlCommand2)
        Dim Dt2 As DataTable = New DataTable()
        SqlCommand2.CommandTimeout = 100
        Try
            Da2.Fill(Dt2)
        Catch ex As Exception
            CONN.Close()
            MsgBox("No se ha podido obtener el teléfono" + vbLf + ex.Message, MsgBoxStyle.Critical)
            Cursor = Cursors.Default
            Exit Sub
        End Try

        If Dt2.Rows.Count > 1 Then
            CONN.Close()
            MsgBox("Hay mas de un resultado buscando solo por el teléfono, busca por nombre, apellido y teléfono", MsgBoxStyle.Critical)
            Cursor = Cursors.Default
            Exit Sub
        ElseIf Dt2.Rows.Count = 0 Then
            CONN.Close()
            MsgBox("No hay ningun cliente con ese NIF/CIF", MsgBoxStyle.Critical)
            Me.TextBoxNRPAX.Text = ""
            Me.TextBoxNRNOM.Text = ""
            Me.TextBoxNR1APE.Text = ""
            Me.TextBoxNR2APE.Text = ""
            Me.TextBoxNRTELEF.Text = ""
            Me.TextBoxNREMPR.Text = ""
            Me.TextBoxNREMAIL.Text = ""
            Me.TextBoxnrobserv.Text = ""
            Me.TextBoxNRPAX.Text = "1"

        Else

            Labelnridcliente.Text = Convert.ToString(Dt2.Rows(0).Item("USID")).Trim
            ElIDCliente = Convert.ToString(Dt2.Rows(0).Item("USID")).Trim
            Me.TextBoxNR1APE.Text = Convert.ToString(Dt2.Rows(0).Item("USAPELLIDO1")).Trim
            Me.TextBoxNR2APE.Text = Convert.ToString(Dt2.Rows(0).Item("USAPELLIDO2")).Trim
            Me.TextBoxNRNOM.Text = Convert.ToString(Dt2.Rows(0).Item("USNOMBRE")).Trim
            Me.TextBoxNREMPR.Text = Convert.ToString(Dt2.Rows(0).Item("USEMPRESA")).Trim
            Me.TextBoxNRTELEF.Text = Convert.ToString(Dt2.Rows(0).Item("USTELEFONOMOVIL")).Trim
            Me.TextBoxNREMAIL.Text = Convert.ToString(Dt2.Rows(0).Item("USEMAIL")).Trim

            CONN.Close()
        End If

    End Sub

    ''' <summary>
    ''' Checking the box asks for confirmation. On Yes, CheckBoxSinFac is checked and shown. On No,
    ''' CheckBoxSinDNI stays checked and CheckBoxSinFac is left unchanged. Unchecking it always
    ''' hides and unchecks CheckBoxSinFac.
    ''' </summary>
    Private Sub CheckBoxSinDNI_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxSinDNI.CheckedChanged
        If CheckBoxSinDNI.Checked = True Then
            Dim responseSinFac = MsgBox("En esta reserva no se va a poder generar factura por no tener DNI, ¿esta seguro de ello?. despues no se puede cambiar", MsgBoxStyle.YesNo, "¿Sin factura?")
            If responseSinFac = MsgBoxResult.Yes Then
                Me.CheckBoxSinFac.Checked = True
                Me.CheckBoxSinFac.Visible = True
            Else

            End If
        Else
            Me.CheckBoxSinFac.Checked = False
            Me.CheckBoxSinFac.Visible = False
        End If

    End Sub

    Public Function IsValidEmail(ByVal email As String) As Boolean
        Dim pattern As String = "^[a-zA-Z0-9._%+-]+@[a-zA-Z0-9.-]+\.[a-zA-Z]{2,}$"
        Dim match As Match = Regex.Match(email, pattern)
        Return match.Success
    End Function


    ''' <summary>
    ''' Runs while the form is closing. It deletes the placeholder reservation, then the detail
    ''' rows, then the extras for the reservation number in Labelnumres2NR. e.Cancel is never set,
    ''' so if the server cannot be reached the form still closes and nothing is deleted.
    ''' </summary>
    Private Sub NuevaReserva_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing
        Dim CONN As SqlConnection = New SqlConnection(CadenaConexionPrivaviaH)
        Try
            CONN.Open()
        Catch ex As Exception
        End Try
        If CONN.State = ConnectionState.Open Then
        Else
            MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical)
            Exit Sub
        End If

        Dim updatelaCesionracab As SqlCommand
        ' Only the placeholder whose start date is still null is removed. The observation text
        ' "Reservada##sistema " plus the employee id marks it as belonging to this user.
        updatelaCesionracab = New SqlCommand("delete FROM RESERVAS where RESOBSERVACION = @observacion and RESFECHAINI is null ", CONN)
        updatelaCesionracab.Parameters.AddWithValue("@observacion", "Reservada##sistema " & LasVariables.IDEmpleado)
        Dim datup As SqlDataAdapter = New SqlDataAdapter(updatelaCesionracab)
        Dim dtup As DataTable = New DataTable()
        updatelaCesionracab.CommandTimeout = 100
        Try
            ' Fill is used only to execute the DELETE; the table stays empty. Each step swallows
            ' its own error so the later deletes still run.
            datup.Fill(dtup)
        Catch ex As Exception

        End Try

        Dim updatelaCesionraca As SqlCommand
        updatelaCesionraca = New SqlCommand("Delete FROM DETALLERESERVAS where DRESIDRESERVA =  @reserva ", CONN)
        updatelaCesionraca.Parameters.AddWithValue("@reserva", Me.Labelnumres2NR.Text.Trim)
        Dim dd As SqlDataAdapter = New SqlDataAdapter(updatelaCesionraca)
        Dim dtd As DataTable = New DataTable()
        updatelaCesionraca.CommandTimeout = 100
        Try
            dd.Fill(dtd)
        Catch ex As Exception

        End Try


        Dim sqlextra As String

        sqlextra = "delete FROM SHERCOGESTIONHOTEL.dbo.EXTRASRESERVA where ARRESERVA = @reserva"


        Dim updateextraavailsql As SqlCommand
        updateextraavailsql = New SqlCommand(sqlextra, CONN)
        updateextraavailsql.Parameters.AddWithValue("@reserva", Me.Labelnumres2NR.Text.Trim)
        Dim das As SqlDataAdapter = New SqlDataAdapter(updateextraavailsql)
        Dim dts As DataTable = New DataTable()
        updateextraavailsql.CommandTimeout = 100
        Try
            das.Fill(dts)
        Catch ex As Exception

        End Try

        ' Removes the main window's button captioned "Nueva Reserva2" that belongs to this form.
        For Each controlReserva As Control In Principal.FlowLayoutBotones.Controls
            If controlReserva.Text = "Nueva Reserva2" Then
                controlReserva.Dispose()
            End If
        Next
        CONN.Close()
        Me.Dispose()
        Me.Close()


    End Sub

    ''' <summary>
    ''' Same cleanup as the Closing handler, with two differences. It deletes every RESERVAS row
    ''' with this user's placeholder observation, whatever its start date. It also removes buttons
    ''' captioned "Nueva Reserva" rather than "Nueva Reserva2".
    ''' </summary>
    Private Sub PictureBox1_Click_1(sender As Object, e As EventArgs) Handles PictureBox1.Click
        Dim CONN As SqlConnection = New SqlConnection(CadenaConexionPrivaviaH)
        Try
            CONN.Open()
        Catch ex As Exception
        End Try
        If CONN.State = ConnectionState.Open Then
        Else
            MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical)
            Exit Sub
        End If

        Dim updatelaCesionracab As SqlCommand
        updatelaCesionracab = New SqlCommand("delete FROM RESERVAS where RESOBSERVACION = @observacion ", CONN)
        updatelaCesionracab.Parameters.AddWithValue("@observacion", "Reservada##sistema " & LasVariables.IDEmpleado)
        Dim datup As SqlDataAdapter = New SqlDataAdapter(updatelaCesionracab)
        Dim dtup As DataTable = New DataTable()
        updatelaCesionracab.CommandTimeout = 100
        Try
            datup.Fill(dtup)
        Catch ex As Exception

        End Try

        Dim updatelaCesionraca As SqlCommand
        updatelaCesionraca = New SqlCommand("Delete FROM DETALLERESERVAS where DRESIDRESERVA =  @reserva ", CONN)
        updatelaCesionraca.Parameters.AddWithValue("@reserva", Me.Labelnumres2NR.Text.Trim)
        Dim dd As SqlDataAdapter = New SqlDataAdapter(updatelaCesionraca)
        Dim dtd As DataTable = New DataTable()
        updatelaCesionraca.CommandTimeout = 100
        Try
            dd.Fill(dtd)
        Catch ex As Exception

        End Try


        Dim sqlextra As String

        sqlextra = "delete FROM SHERCOGESTIONHOTEL.dbo.EXTRASRESERVA where ARRESERVA = @reserva"


        Dim updateextraavailsql As SqlCommand
        updateextraavailsql = New SqlCommand(sqlextra, CONN)
        updateextraavailsql.Parameters.AddWithValue("@reserva", Me.Labelnumres2NR.Text.Trim)
        Dim das As SqlDataAdapter = New SqlDataAdapter(updateextraavailsql)
        Dim dts As DataTable = New DataTable()
        updateextraavailsql.CommandTimeout = 100
        Try
            das.Fill(dts)
        Catch ex As Exception

        End Try

        For Each controlReserva As Control In Principal.FlowLayoutBotones.Controls
            If controlReserva.Text = "Nueva Reserva" Then
                controlReserva.Dispose()
            End If
        Next
        CONN.Close()
        Me.Dispose()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Second handler on CheckBoxnrPCCe. It does not uncheck CheckBoxMPAlmuerzo, but the other
    ''' handler for the same event does.
    ''' </summary>
    Private Sub CheckBoxPCC_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxnrPCCe.CheckedChanged
        If CheckBoxnrPCCe.Checked = True Then
            CheckBoxnrdey.Checked = False
            CheckBoxnrMPce.Checked = False
            CheckBoxnrsolo.Checked = False
            CheckBoxnrPCco.Checked = False
            TextBoxprecionr2.Text = precompn

        End If
    End Sub
    ''' <summary>
    ''' Searches guests of this reservation by a substring of "name surname1 surname2", from the
    ''' third character typed onward. Rows are grouped by DNI and names, so duplicate records
    ''' collapse into one entry. For example, records with USID 7 and 12 and the same name and DNI
    ''' give one entry whose value is 12. The display text appends the DNI, or nothing if it is
    ''' null.
    ''' </summary>
    Private Sub TextBoxbn_TextChanged(sender As Object, e As EventArgs) Handles TextBoxbn.TextChanged
        If Len(TextBoxbn.Text) > 2 Then
            Cursor = Cursors.Default
            ListBoxbn.Visible = True
            TopMost = True

            Dim CONN As SqlConnection = New SqlConnection(CadenaConexionPrivaviaH)
            Try
                CONN.Open()
            Catch ex As Exception
            End Try
            If CONN.State = ConnectionState.Open Then
            Else
                MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.Critical)
                Exit Sub
            End If

            Dim SqlCommand2 As SqlCommand
            SqlCommand2 = New SqlCommand("select distinct  rtrim(USNOMBRE) + ' ' + rtrim(USAPELLIDO1) + ' ' + rtrim(USAPELLIDO2) + ' ' + isnull(rtrim(USDNI),'') as nombrecli ,max(USID) as IDCLI
            from CLIENTESRESERVA where rtrim(USNOMBRE) + ' ' + rtrim(USAPELLIDO1) + ' ' + rtrim(USAPELLIDO2) like '%' + @nombre + '%' and usreserva = @reserva
            group by USDNI,USNOMBRE,USAPELLIDO1,USAPELLIDO2
            ORDER BY rtrim(USNOMBRE) + ' ' + rtrim(USAPELLIDO1) + ' ' + rtrim(USAPELLIDO2) + ' ' + isnull(rtrim(USDNI),''),max(USID)", CONN)
            SqlCommand2.Parameters.AddWithValue("@nombre", TextBoxbn.Text.Trim)
            SqlCommand2.Parameters.AddWithValue("@reserva", Labelnumres2NR.Text)
            Dim Dt2 As DataTable = New DataTable()
            Dim Da2 As SqlDataAdapter = New SqlDataAdapter(SqlCommand2)

            Try
                Da2.Fill(Dt2)
            Catch ex As Exception
                CONN.Close()
                MsgBox("Error al buscar el grupo", MsgBoxStyle.Critical)
                Cursor = Cursors.Default
                Exit Sub
            End Try

            With ListBoxbn
                .DataSource = Dt2
                .DisplayMember = "nombrecli"
                .ValueMember = "IDCLI"
            End With
            CONN.Close()
        End If
    End Sub

    ''' <summary>
    ''' Returns the brand name only when both the prefix and length pattern and the Luhn check pass;
    ''' otherwise it returns "Tarjeta incorrecta". In Like, "#" matches a single digit, so spaces or
    ''' dashes make every pattern fail. Lengths accepted: Visa 13 or 16, MasterCard 16, American
    ''' Express 15, Discover 16.
    ''' </summary>
    Function ValidarTarjeta(ByVal numero As String) As String
        Dim marca As String = ""
        Dim esValido As Boolean = False

        ' Verificar el prefijo y longitud para determinar la marca
        If numero Like "4############" Or numero Like "4###############" Then
            marca = "Visa"
            esValido = VerificarLuhn(numero)
        ElseIf numero Like "5[1-5]##############" Then
            marca = "MasterCard"
            esValido = VerificarLuhn(numero)
        ElseIf numero Like "3[47]#############" Then
            marca = "American Express"
            esValido = VerificarLuhn(numero)
        ElseIf numero Like "6[45]##############" Or numero Like "6011############" Then
            marca = "Discover"
            esValido = VerificarLuhn(numero)
        End If

        ' Devolver el resultado
        If marca <> "" And esValido Then
            Return marca
        Else
            Return "Tarjeta incorrecta"
        End If
    End Function

    ''' <summary>
    ''' Luhn check: from the rightmost digit, every second digit is doubled, and 9 is subtracted
    ''' when the result exceeds 9. Example "59": 9 is added, 5 doubles to 10 and becomes 1, the sum
    ''' is 10, so the number is valid. "58" gives 9, so it is invalid.
    ''' </summary>
    Function VerificarLuhn(ByVal numero As String) As Boolean
        Dim suma As Integer = 0
        Dim digito As Integer = 0
        Dim multiplicador As Boolean = False

        ' Recorrer los dígitos del número en orden inverso
        For i As Integer = numero.Length - 1 To 0 Step -1
            ' GetNumericValue returns -1 for a non-digit character. ValidarTarjeta calls this only
            ' after Like has matched digits.
            digito = CInt(Char.GetNumericValue(numero(i)))

            ' Multiplicar el dígito por 2 cada otro dígito
            If multiplicador Then
                digito *= 2
                If digito > 9 Then
                    digito -= 9
                End If
            End If

            ' Sumar los dígitos
            suma += digito
            multiplicador = Not multiplicador
        Next

        ' Si la suma es múltiplo de 10, el número es válido según Luhn
        Return (suma Mod 10) = 0
    End Function

    ''' <summary>
    ''' Clicking a card field moves the caret to its start and hides both the valid and invalid
    ''' markers until the number is checked again.
    ''' </summary>
    Private Sub MaskedTextBox1_Click(sender As Object, e As EventArgs) Handles MaskedTextBox1.Click
        Me.MaskedTextBox1.SelectionStart = 0
        PictureBoxtno.Visible = False
        PictureBoxtok.Visible = False
    End Sub
    Private Sub MaskedTextBox2_Click(sender As Object, e As EventArgs) Handles MaskedTextBox2.Click
        Me.MaskedTextBox2.SelectionStart = 0
        PictureBoxtno.Visible = False
        PictureBoxtok.Visible = False
    End Sub

    ''' <summary>
    ''' Right-click on the availability grid opens ContextMenuañadir at the mouse position, which
    ''' Cursor.Position gives in screen coordinates as Show expects.
    ''' </summary>
    Private Sub DataGridViewNRdisp_MouseDown(sender As Object, e As MouseEventArgs) Handles DataGridViewNRdisp.MouseDown
        If e.Button = MouseButtons.Right Then
            Me.ContextMenuañadir.Show(Cursor.Position)
        End If
    End Sub


End Class
